<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EditBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditBox))
        Me.gbAction = New System.Windows.Forms.GroupBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.gbTitle = New System.Windows.Forms.GroupBox()
        Me.TbEntry = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbAction.SuspendLayout()
        Me.gbTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbAction
        '
        Me.gbAction.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.gbAction.Controls.Add(Me.btnCancel)
        Me.gbAction.Controls.Add(Me.btnContinue)
        Me.gbAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAction.Location = New System.Drawing.Point(11, 11)
        Me.gbAction.Name = "gbAction"
        Me.gbAction.Size = New System.Drawing.Size(66, 116)
        Me.gbAction.TabIndex = 3
        Me.gbAction.TabStop = False
        Me.gbAction.Text = "Action"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(7, 66)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(50, 40)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnContinue
        '
        Me.btnContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinue.Image = CType(resources.GetObject("btnContinue.Image"), System.Drawing.Image)
        Me.btnContinue.Location = New System.Drawing.Point(7, 15)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(50, 40)
        Me.btnContinue.TabIndex = 1
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'gbTitle
        '
        Me.gbTitle.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.gbTitle.Controls.Add(Me.TbEntry)
        Me.gbTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbTitle.Location = New System.Drawing.Point(91, 76)
        Me.gbTitle.Name = "gbTitle"
        Me.gbTitle.Size = New System.Drawing.Size(225, 51)
        Me.gbTitle.TabIndex = 4
        Me.gbTitle.TabStop = False
        Me.gbTitle.Text = "Title text"
        '
        'TbEntry
        '
        Me.TbEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbEntry.Location = New System.Drawing.Point(6, 19)
        Me.TbEntry.Name = "TbEntry"
        Me.TbEntry.Size = New System.Drawing.Size(213, 20)
        Me.TbEntry.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(91, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(225, 41)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Type the new text then click the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<Save> button to final" &
    "ize it" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'EditBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(332, 143)
        Me.Controls.Add(Me.gbAction)
        Me.Controls.Add(Me.gbTitle)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "EditBox"
        Me.Text = "Edit Box"
        Me.gbAction.ResumeLayout(False)
        Me.gbTitle.ResumeLayout(False)
        Me.gbTitle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbAction As GroupBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnContinue As Button
    Friend WithEvents gbTitle As GroupBox
    Friend WithEvents TbEntry As TextBox
    Friend WithEvents Label1 As Label
End Class
