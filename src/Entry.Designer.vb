<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Entry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Entry))
        Me.LblProgramVersion = New System.Windows.Forms.Label()
        Me.LblSoftware = New System.Windows.Forms.Label()
        Me.LblDBaseNo = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.LblBuildNo = New System.Windows.Forms.Label()
        Me.pbLogo = New System.Windows.Forms.PictureBox()
        Me.GbLogin = New System.Windows.Forms.GroupBox()
        Me.TbStatus = New System.Windows.Forms.TextBox()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.TbPassword = New System.Windows.Forms.TextBox()
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TBUserID = New System.Windows.Forms.TextBox()
        Me.GBId = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbLogin.SuspendLayout()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBId.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblProgramVersion
        '
        Me.LblProgramVersion.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProgramVersion.Location = New System.Drawing.Point(21, 179)
        Me.LblProgramVersion.Name = "LblProgramVersion"
        Me.LblProgramVersion.Size = New System.Drawing.Size(219, 25)
        Me.LblProgramVersion.TabIndex = 11
        Me.LblProgramVersion.Text = "Service Admin"
        Me.LblProgramVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblSoftware
        '
        Me.LblSoftware.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSoftware.Location = New System.Drawing.Point(1, 16)
        Me.LblSoftware.Name = "LblSoftware"
        Me.LblSoftware.Size = New System.Drawing.Size(295, 45)
        Me.LblSoftware.TabIndex = 14
        Me.LblSoftware.Text = "By continuing, you agree to our standard " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "software licence Terms an" & _
    "d Conditions"
        Me.LblSoftware.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDBaseNo
        '
        Me.LblDBaseNo.Location = New System.Drawing.Point(135, 229)
        Me.LblDBaseNo.Name = "LblDBaseNo"
        Me.LblDBaseNo.Size = New System.Drawing.Size(129, 13)
        Me.LblDBaseNo.TabIndex = 19
        Me.LblDBaseNo.Text = "Database:"
        Me.LblDBaseNo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCopyright
        '
        Me.lblCopyright.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCopyright.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCopyright.Location = New System.Drawing.Point(18, 253)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(180, 16)
        Me.lblCopyright.TabIndex = 18
        Me.lblCopyright.Tag = "20"
        Me.lblCopyright.Text = "Copyright Alvobex Ltd 2018-2025"
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblBuildNo
        '
        Me.LblBuildNo.AutoSize = True
        Me.LblBuildNo.Location = New System.Drawing.Point(18, 229)
        Me.LblBuildNo.Name = "LblBuildNo"
        Me.LblBuildNo.Size = New System.Drawing.Size(36, 13)
        Me.LblBuildNo.TabIndex = 17
        Me.LblBuildNo.Text = "Build: "
        '
        'pbLogo
        '
        Me.pbLogo.Image = CType(resources.GetObject("pbLogo.Image"), System.Drawing.Image)
        Me.pbLogo.Location = New System.Drawing.Point(40, 12)
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.Size = New System.Drawing.Size(180, 158)
        Me.pbLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbLogo.TabIndex = 10
        Me.pbLogo.TabStop = False
        '
        'GbLogin
        '
        Me.GbLogin.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GbLogin.Controls.Add(Me.TbStatus)
        Me.GbLogin.Controls.Add(Me.BtnCancel)
        Me.GbLogin.Controls.Add(Me.BtnOK)
        Me.GbLogin.Controls.Add(Me.TbPassword)
        Me.GbLogin.Controls.Add(Me.LblSoftware)
        Me.GbLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbLogin.Location = New System.Drawing.Point(276, 68)
        Me.GbLogin.Name = "GbLogin"
        Me.GbLogin.Size = New System.Drawing.Size(296, 201)
        Me.GbLogin.TabIndex = 24
        Me.GbLogin.TabStop = False
        Me.GbLogin.Text = "Password"
        '
        'TbStatus
        '
        Me.TbStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TbStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TbStatus.Location = New System.Drawing.Point(4, 83)
        Me.TbStatus.Multiline = True
        Me.TbStatus.Name = "TbStatus"
        Me.TbStatus.Size = New System.Drawing.Size(292, 47)
        Me.TbStatus.TabIndex = 27
        Me.TbStatus.Text = "Invalid password - please re-enter"
        Me.TbStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.Location = New System.Drawing.Point(167, 136)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 54)
        Me.BtnCancel.TabIndex = 26
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Image = CType(resources.GetObject("BtnOK.Image"), System.Drawing.Image)
        Me.BtnOK.Location = New System.Drawing.Point(42, 138)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 54)
        Me.BtnOK.TabIndex = 25
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'TbPassword
        '
        Me.TbPassword.AllowDrop = True
        Me.TbPassword.Location = New System.Drawing.Point(43, 57)
        Me.TbPassword.Name = "TbPassword"
        Me.TbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TbPassword.Size = New System.Drawing.Size(207, 20)
        Me.TbPassword.TabIndex = 24
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TBUserID
        '
        Me.TBUserID.Location = New System.Drawing.Point(42, 19)
        Me.TBUserID.Name = "TBUserID"
        Me.TBUserID.Size = New System.Drawing.Size(200, 20)
        Me.TBUserID.TabIndex = 26
        Me.TBUserID.Text = "Admin"
        '
        'GBId
        '
        Me.GBId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GBId.Controls.Add(Me.TBUserID)
        Me.GBId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBId.Location = New System.Drawing.Point(276, 22)
        Me.GBId.Name = "GBId"
        Me.GBId.Size = New System.Drawing.Size(296, 46)
        Me.GBId.TabIndex = 27
        Me.GBId.TabStop = False
        Me.GBId.Text = "User ID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(93, 229)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Beta"
        Me.Label1.Visible = False
        '
        'Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 284)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GBId)
        Me.Controls.Add(Me.GbLogin)
        Me.Controls.Add(Me.LblDBaseNo)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.LblBuildNo)
        Me.Controls.Add(Me.LblProgramVersion)
        Me.Controls.Add(Me.pbLogo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Entry"
        Me.Text = "Welcome to Service Admin"
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbLogin.ResumeLayout(False)
        Me.GbLogin.PerformLayout()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBId.ResumeLayout(False)
        Me.GBId.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblProgramVersion As Label
    Friend WithEvents pbLogo As PictureBox
    Friend WithEvents LblSoftware As Label
    Friend WithEvents LblDBaseNo As Label
    Friend WithEvents lblCopyright As Label
    Friend WithEvents LblBuildNo As Label
    Friend WithEvents GbLogin As GroupBox
    Friend WithEvents BtnCancel As Button
    Friend WithEvents BtnOK As Button
    Friend WithEvents TbPassword As TextBox
    Friend WithEvents FileSystemWatcher1 As IO.FileSystemWatcher
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents GBId As GroupBox
    Friend WithEvents TBUserID As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TbStatus As TextBox
End Class
