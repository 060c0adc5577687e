<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ChangePassword
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LblOld = New System.Windows.Forms.Label()
        Me.TbOld = New System.Windows.Forms.TextBox()
        Me.LblNew = New System.Windows.Forms.Label()
        Me.TbNew = New System.Windows.Forms.TextBox()
        Me.LblNew2 = New System.Windows.Forms.Label()
        Me.TbNew2 = New System.Windows.Forms.TextBox()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblOld
        '
        Me.LblOld.Location = New System.Drawing.Point(12, 15)
        Me.LblOld.Size = New System.Drawing.Size(110, 20)
        Me.LblOld.Text = "Current password"
        Me.LblOld.Name = "LblOld"
        Me.LblOld.TabIndex = 0
        '
        'TbOld
        '
        Me.TbOld.Location = New System.Drawing.Point(130, 12)
        Me.TbOld.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TbOld.Size = New System.Drawing.Size(150, 20)
        Me.TbOld.Name = "TbOld"
        Me.TbOld.TabIndex = 1
        '
        'LblNew
        '
        Me.LblNew.Location = New System.Drawing.Point(12, 42)
        Me.LblNew.Size = New System.Drawing.Size(110, 20)
        Me.LblNew.Text = "New password"
        Me.LblNew.Name = "LblNew"
        Me.LblNew.TabIndex = 2
        '
        'TbNew
        '
        Me.TbNew.Location = New System.Drawing.Point(130, 39)
        Me.TbNew.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TbNew.Size = New System.Drawing.Size(150, 20)
        Me.TbNew.Name = "TbNew"
        Me.TbNew.TabIndex = 3
        '
        'LblNew2
        '
        Me.LblNew2.Location = New System.Drawing.Point(12, 69)
        Me.LblNew2.Size = New System.Drawing.Size(110, 20)
        Me.LblNew2.Text = "Confirm new"
        Me.LblNew2.Name = "LblNew2"
        Me.LblNew2.TabIndex = 4
        '
        'TbNew2
        '
        Me.TbNew2.Location = New System.Drawing.Point(130, 66)
        Me.TbNew2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TbNew2.Size = New System.Drawing.Size(150, 20)
        Me.TbNew2.Name = "TbNew2"
        Me.TbNew2.TabIndex = 5
        '
        'LblStatus
        '
        Me.LblStatus.ForeColor = System.Drawing.Color.Red
        Me.LblStatus.Location = New System.Drawing.Point(12, 96)
        Me.LblStatus.Size = New System.Drawing.Size(268, 20)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.TabIndex = 6
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(124, 122)
        Me.BtnSave.Size = New System.Drawing.Size(75, 28)
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.TabIndex = 7
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(205, 122)
        Me.BtnCancel.Size = New System.Drawing.Size(75, 28)
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.TabIndex = 8
        '
        'ChangePassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 162)
        Me.Controls.Add(Me.LblOld)
        Me.Controls.Add(Me.TbOld)
        Me.Controls.Add(Me.LblNew)
        Me.Controls.Add(Me.TbNew)
        Me.Controls.Add(Me.LblNew2)
        Me.Controls.Add(Me.TbNew2)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Text = "Change Password"
        Me.Name = "ChangePassword"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblOld As Label
    Friend WithEvents TbOld As TextBox
    Friend WithEvents LblNew As Label
    Friend WithEvents TbNew As TextBox
    Friend WithEvents LblNew2 As Label
    Friend WithEvents TbNew2 As TextBox
    Friend WithEvents LblStatus As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnCancel As Button
End Class
