<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Lock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lock))
        Me.GbAction = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnContinue = New System.Windows.Forms.Button()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.GbPassword = New System.Windows.Forms.GroupBox()
        Me.TbPassword = New System.Windows.Forms.TextBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.GbAction.SuspendLayout()
        Me.GbPassword.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbAction
        '
        Me.GbAction.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbAction.Controls.Add(Me.BtnClose)
        Me.GbAction.Controls.Add(Me.BtnContinue)
        Me.GbAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbAction.Location = New System.Drawing.Point(12, 14)
        Me.GbAction.Name = "GbAction"
        Me.GbAction.Size = New System.Drawing.Size(73, 120)
        Me.GbAction.TabIndex = 14
        Me.GbAction.TabStop = False
        Me.GbAction.Text = "Action"
        '
        'BtnClose
        '
        Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Image = CType(resources.GetObject("BtnClose.Image"), System.Drawing.Image)
        Me.BtnClose.Location = New System.Drawing.Point(10, 69)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(50, 40)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnContinue
        '
        Me.BtnContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContinue.Image = CType(resources.GetObject("BtnContinue.Image"), System.Drawing.Image)
        Me.BtnContinue.Location = New System.Drawing.Point(10, 19)
        Me.BtnContinue.Name = "BtnContinue"
        Me.BtnContinue.Size = New System.Drawing.Size(50, 40)
        Me.BtnContinue.TabIndex = 1
        Me.BtnContinue.UseVisualStyleBackColor = True
        '
        'LblStatus
        '
        Me.LblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.ForeColor = System.Drawing.Color.Blue
        Me.LblStatus.Location = New System.Drawing.Point(103, 111)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(208, 23)
        Me.LblStatus.TabIndex = 15
        Me.LblStatus.Text = "Program locked"
        Me.LblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GbPassword
        '
        Me.GbPassword.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbPassword.Controls.Add(Me.TbPassword)
        Me.GbPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbPassword.Location = New System.Drawing.Point(103, 49)
        Me.GbPassword.Name = "GbPassword"
        Me.GbPassword.Size = New System.Drawing.Size(208, 57)
        Me.GbPassword.TabIndex = 16
        Me.GbPassword.TabStop = False
        Me.GbPassword.Text = "Password"
        '
        'TbPassword
        '
        Me.TbPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbPassword.Location = New System.Drawing.Point(17, 24)
        Me.TbPassword.Name = "TbPassword"
        Me.TbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TbPassword.Size = New System.Drawing.Size(176, 20)
        Me.TbPassword.TabIndex = 0
        '
        'LblInfo
        '
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Blue
        Me.LblInfo.Location = New System.Drawing.Point(100, 9)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(211, 45)
        Me.LblInfo.TabIndex = 1
        Me.LblInfo.Text = "Enter password and click the <Launch> button to resume"
        Me.LblInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Lock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(327, 147)
        Me.Controls.Add(Me.GbPassword)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.GbAction)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Lock"
        Me.Text = "SA Locked"
        Me.GbAction.ResumeLayout(False)
        Me.GbPassword.ResumeLayout(False)
        Me.GbPassword.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbAction As GroupBox
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnContinue As Button
    Friend WithEvents LblStatus As Label
    Friend WithEvents GbPassword As GroupBox
    Friend WithEvents TbPassword As TextBox
    Friend WithEvents LblInfo As Label
End Class
