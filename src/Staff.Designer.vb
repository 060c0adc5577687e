<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Staff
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Staff))
        Me.GbUser = New System.Windows.Forms.GroupBox()
        Me.GbComment = New System.Windows.Forms.GroupBox()
        Me.TbComment = New System.Windows.Forms.TextBox()
        Me.GbRecord = New System.Windows.Forms.GroupBox()
        Me.BtnLast = New System.Windows.Forms.Button()
        Me.BtnNext = New System.Windows.Forms.Button()
        Me.BtnPrev = New System.Windows.Forms.Button()
        Me.BtnFirst = New System.Windows.Forms.Button()
        Me.GbPermissions = New System.Windows.Forms.GroupBox()
        Me.CmbStatus = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ChkVI = New System.Windows.Forms.CheckBox()
        Me.ChkEI = New System.Windows.Forms.CheckBox()
        Me.ChkCI = New System.Windows.Forms.CheckBox()
        Me.ChkVP = New System.Windows.Forms.CheckBox()
        Me.ChkEP = New System.Windows.Forms.CheckBox()
        Me.ChkCP = New System.Windows.Forms.CheckBox()
        Me.ChkVJ = New System.Windows.Forms.CheckBox()
        Me.ChkEJ = New System.Windows.Forms.CheckBox()
        Me.ChkCJ = New System.Windows.Forms.CheckBox()
        Me.ChkVC = New System.Windows.Forms.CheckBox()
        Me.ChkEC = New System.Windows.Forms.CheckBox()
        Me.ChkCC = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GbPassword = New System.Windows.Forms.GroupBox()
        Me.TbPassword2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TbPassword = New System.Windows.Forms.TextBox()
        Me.TbEmail = New System.Windows.Forms.TextBox()
        Me.TbMobile = New System.Windows.Forms.TextBox()
        Me.TbPhone = New System.Windows.Forms.TextBox()
        Me.TbPostcode = New System.Windows.Forms.TextBox()
        Me.TbCounty = New System.Windows.Forms.TextBox()
        Me.TbCity = New System.Windows.Forms.TextBox()
        Me.TbAddress3 = New System.Windows.Forms.TextBox()
        Me.TbAddress2 = New System.Windows.Forms.TextBox()
        Me.TbAddress1 = New System.Windows.Forms.TextBox()
        Me.TbLastName = New System.Windows.Forms.TextBox()
        Me.TbFirstName = New System.Windows.Forms.TextBox()
        Me.TbLogin = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GbAdd = New System.Windows.Forms.GroupBox()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.GbClose = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.GbDelete = New System.Windows.Forms.GroupBox()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.GbUser.SuspendLayout()
        Me.GbComment.SuspendLayout()
        Me.GbRecord.SuspendLayout()
        Me.GbPermissions.SuspendLayout()
        Me.GbPassword.SuspendLayout()
        Me.GbAdd.SuspendLayout()
        Me.GbClose.SuspendLayout()
        Me.GbDelete.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbUser
        '
        Me.GbUser.BackColor = System.Drawing.Color.Wheat
        Me.GbUser.Controls.Add(Me.GbComment)
        Me.GbUser.Controls.Add(Me.GbRecord)
        Me.GbUser.Controls.Add(Me.GbPermissions)
        Me.GbUser.Controls.Add(Me.GbPassword)
        Me.GbUser.Controls.Add(Me.TbEmail)
        Me.GbUser.Controls.Add(Me.TbMobile)
        Me.GbUser.Controls.Add(Me.TbPhone)
        Me.GbUser.Controls.Add(Me.TbPostcode)
        Me.GbUser.Controls.Add(Me.TbCounty)
        Me.GbUser.Controls.Add(Me.TbCity)
        Me.GbUser.Controls.Add(Me.TbAddress3)
        Me.GbUser.Controls.Add(Me.TbAddress2)
        Me.GbUser.Controls.Add(Me.TbAddress1)
        Me.GbUser.Controls.Add(Me.TbLastName)
        Me.GbUser.Controls.Add(Me.TbFirstName)
        Me.GbUser.Controls.Add(Me.TbLogin)
        Me.GbUser.Controls.Add(Me.Label12)
        Me.GbUser.Controls.Add(Me.Label11)
        Me.GbUser.Controls.Add(Me.Label10)
        Me.GbUser.Controls.Add(Me.Label9)
        Me.GbUser.Controls.Add(Me.Label8)
        Me.GbUser.Controls.Add(Me.Label7)
        Me.GbUser.Controls.Add(Me.Label6)
        Me.GbUser.Controls.Add(Me.Label5)
        Me.GbUser.Controls.Add(Me.Label4)
        Me.GbUser.Controls.Add(Me.Label3)
        Me.GbUser.Controls.Add(Me.Label2)
        Me.GbUser.Controls.Add(Me.Label1)
        Me.GbUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbUser.Location = New System.Drawing.Point(20, 12)
        Me.GbUser.Name = "GbUser"
        Me.GbUser.Size = New System.Drawing.Size(631, 342)
        Me.GbUser.TabIndex = 0
        Me.GbUser.TabStop = False
        Me.GbUser.Text = "User Details"
        '
        'GbComment
        '
        Me.GbComment.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbComment.Controls.Add(Me.TbComment)
        Me.GbComment.Location = New System.Drawing.Point(18, 245)
        Me.GbComment.Name = "GbComment"
        Me.GbComment.Size = New System.Drawing.Size(212, 86)
        Me.GbComment.TabIndex = 5
        Me.GbComment.TabStop = False
        Me.GbComment.Text = "Notes"
        '
        'TbComment
        '
        Me.TbComment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbComment.Location = New System.Drawing.Point(12, 19)
        Me.TbComment.Multiline = True
        Me.TbComment.Name = "TbComment"
        Me.TbComment.Size = New System.Drawing.Size(190, 56)
        Me.TbComment.TabIndex = 25
        '
        'GbRecord
        '
        Me.GbRecord.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbRecord.Controls.Add(Me.BtnLast)
        Me.GbRecord.Controls.Add(Me.BtnNext)
        Me.GbRecord.Controls.Add(Me.BtnPrev)
        Me.GbRecord.Controls.Add(Me.BtnFirst)
        Me.GbRecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbRecord.Location = New System.Drawing.Point(245, 268)
        Me.GbRecord.Name = "GbRecord"
        Me.GbRecord.Size = New System.Drawing.Size(156, 52)
        Me.GbRecord.TabIndex = 33
        Me.GbRecord.TabStop = False
        Me.GbRecord.Text = "Record"
        '
        'BtnLast
        '
        Me.BtnLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLast.Location = New System.Drawing.Point(114, 16)
        Me.BtnLast.Name = "BtnLast"
        Me.BtnLast.Size = New System.Drawing.Size(35, 23)
        Me.BtnLast.TabIndex = 4
        Me.BtnLast.Text = ">>"
        Me.BtnLast.UseVisualStyleBackColor = True
        '
        'BtnNext
        '
        Me.BtnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNext.Location = New System.Drawing.Point(77, 16)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(35, 23)
        Me.BtnNext.TabIndex = 3
        Me.BtnNext.Text = ">"
        Me.BtnNext.UseVisualStyleBackColor = True
        '
        'BtnPrev
        '
        Me.BtnPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrev.Location = New System.Drawing.Point(40, 16)
        Me.BtnPrev.Name = "BtnPrev"
        Me.BtnPrev.Size = New System.Drawing.Size(35, 23)
        Me.BtnPrev.TabIndex = 2
        Me.BtnPrev.Text = "<"
        Me.BtnPrev.UseVisualStyleBackColor = True
        '
        'BtnFirst
        '
        Me.BtnFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFirst.Location = New System.Drawing.Point(3, 16)
        Me.BtnFirst.Name = "BtnFirst"
        Me.BtnFirst.Size = New System.Drawing.Size(35, 23)
        Me.BtnFirst.TabIndex = 1
        Me.BtnFirst.Text = "<<"
        Me.BtnFirst.UseVisualStyleBackColor = True
        '
        'GbPermissions
        '
        Me.GbPermissions.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbPermissions.Controls.Add(Me.CmbStatus)
        Me.GbPermissions.Controls.Add(Me.Label24)
        Me.GbPermissions.Controls.Add(Me.ChkVI)
        Me.GbPermissions.Controls.Add(Me.ChkEI)
        Me.GbPermissions.Controls.Add(Me.ChkCI)
        Me.GbPermissions.Controls.Add(Me.ChkVP)
        Me.GbPermissions.Controls.Add(Me.ChkEP)
        Me.GbPermissions.Controls.Add(Me.ChkCP)
        Me.GbPermissions.Controls.Add(Me.ChkVJ)
        Me.GbPermissions.Controls.Add(Me.ChkEJ)
        Me.GbPermissions.Controls.Add(Me.ChkCJ)
        Me.GbPermissions.Controls.Add(Me.ChkVC)
        Me.GbPermissions.Controls.Add(Me.ChkEC)
        Me.GbPermissions.Controls.Add(Me.ChkCC)
        Me.GbPermissions.Controls.Add(Me.Label22)
        Me.GbPermissions.Controls.Add(Me.Label21)
        Me.GbPermissions.Controls.Add(Me.Label20)
        Me.GbPermissions.Controls.Add(Me.Label19)
        Me.GbPermissions.Controls.Add(Me.Label18)
        Me.GbPermissions.Controls.Add(Me.Label17)
        Me.GbPermissions.Controls.Add(Me.Label16)
        Me.GbPermissions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbPermissions.Location = New System.Drawing.Point(420, 23)
        Me.GbPermissions.Name = "GbPermissions"
        Me.GbPermissions.Size = New System.Drawing.Size(191, 206)
        Me.GbPermissions.TabIndex = 1
        Me.GbPermissions.TabStop = False
        Me.GbPermissions.Text = "Permissions"
        '
        'CmbStatus
        '
        Me.CmbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbStatus.FormattingEnabled = True
        Me.CmbStatus.Items.AddRange(New Object() {"Active", "Inactive"})
        Me.CmbStatus.Location = New System.Drawing.Point(84, 164)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(81, 21)
        Me.CmbStatus.TabIndex = 54
        Me.CmbStatus.Text = "Active"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(14, 167)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 13)
        Me.Label24.TabIndex = 53
        Me.Label24.Tag = ""
        Me.Label24.Text = "Status"
        '
        'ChkVI
        '
        Me.ChkVI.AutoSize = True
        Me.ChkVI.Location = New System.Drawing.Point(151, 119)
        Me.ChkVI.Name = "ChkVI"
        Me.ChkVI.Size = New System.Drawing.Size(15, 14)
        Me.ChkVI.TabIndex = 52
        Me.ChkVI.UseVisualStyleBackColor = True
        '
        'ChkEI
        '
        Me.ChkEI.AutoSize = True
        Me.ChkEI.Location = New System.Drawing.Point(118, 119)
        Me.ChkEI.Name = "ChkEI"
        Me.ChkEI.Size = New System.Drawing.Size(15, 14)
        Me.ChkEI.TabIndex = 51
        Me.ChkEI.UseVisualStyleBackColor = True
        '
        'ChkCI
        '
        Me.ChkCI.AutoSize = True
        Me.ChkCI.Location = New System.Drawing.Point(84, 119)
        Me.ChkCI.Name = "ChkCI"
        Me.ChkCI.Size = New System.Drawing.Size(15, 14)
        Me.ChkCI.TabIndex = 50
        Me.ChkCI.UseVisualStyleBackColor = True
        '
        'ChkVP
        '
        Me.ChkVP.AutoSize = True
        Me.ChkVP.Location = New System.Drawing.Point(151, 93)
        Me.ChkVP.Name = "ChkVP"
        Me.ChkVP.Size = New System.Drawing.Size(15, 14)
        Me.ChkVP.TabIndex = 49
        Me.ChkVP.UseVisualStyleBackColor = True
        '
        'ChkEP
        '
        Me.ChkEP.AutoSize = True
        Me.ChkEP.Location = New System.Drawing.Point(118, 93)
        Me.ChkEP.Name = "ChkEP"
        Me.ChkEP.Size = New System.Drawing.Size(15, 14)
        Me.ChkEP.TabIndex = 48
        Me.ChkEP.UseVisualStyleBackColor = True
        '
        'ChkCP
        '
        Me.ChkCP.AutoSize = True
        Me.ChkCP.Location = New System.Drawing.Point(84, 93)
        Me.ChkCP.Name = "ChkCP"
        Me.ChkCP.Size = New System.Drawing.Size(15, 14)
        Me.ChkCP.TabIndex = 47
        Me.ChkCP.UseVisualStyleBackColor = True
        '
        'ChkVJ
        '
        Me.ChkVJ.AutoSize = True
        Me.ChkVJ.Location = New System.Drawing.Point(151, 67)
        Me.ChkVJ.Name = "ChkVJ"
        Me.ChkVJ.Size = New System.Drawing.Size(15, 14)
        Me.ChkVJ.TabIndex = 46
        Me.ChkVJ.UseVisualStyleBackColor = True
        '
        'ChkEJ
        '
        Me.ChkEJ.AutoSize = True
        Me.ChkEJ.Location = New System.Drawing.Point(118, 67)
        Me.ChkEJ.Name = "ChkEJ"
        Me.ChkEJ.Size = New System.Drawing.Size(15, 14)
        Me.ChkEJ.TabIndex = 45
        Me.ChkEJ.UseVisualStyleBackColor = True
        '
        'ChkCJ
        '
        Me.ChkCJ.AutoSize = True
        Me.ChkCJ.Location = New System.Drawing.Point(84, 67)
        Me.ChkCJ.Name = "ChkCJ"
        Me.ChkCJ.Size = New System.Drawing.Size(15, 14)
        Me.ChkCJ.TabIndex = 44
        Me.ChkCJ.UseVisualStyleBackColor = True
        '
        'ChkVC
        '
        Me.ChkVC.AutoSize = True
        Me.ChkVC.Location = New System.Drawing.Point(151, 41)
        Me.ChkVC.Name = "ChkVC"
        Me.ChkVC.Size = New System.Drawing.Size(15, 14)
        Me.ChkVC.TabIndex = 43
        Me.ChkVC.UseVisualStyleBackColor = True
        '
        'ChkEC
        '
        Me.ChkEC.AutoSize = True
        Me.ChkEC.Location = New System.Drawing.Point(118, 41)
        Me.ChkEC.Name = "ChkEC"
        Me.ChkEC.Size = New System.Drawing.Size(15, 14)
        Me.ChkEC.TabIndex = 42
        Me.ChkEC.UseVisualStyleBackColor = True
        '
        'ChkCC
        '
        Me.ChkCC.AutoSize = True
        Me.ChkCC.Location = New System.Drawing.Point(84, 41)
        Me.ChkCC.Name = "ChkCC"
        Me.ChkCC.Size = New System.Drawing.Size(15, 14)
        Me.ChkCC.TabIndex = 41
        Me.ChkCC.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(14, 119)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 13)
        Me.Label22.TabIndex = 40
        Me.Label22.Tag = ""
        Me.Label22.Text = "Invoices"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(14, 93)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(31, 13)
        Me.Label21.TabIndex = 39
        Me.Label21.Tag = ""
        Me.Label21.Text = "Parts"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(14, 67)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 13)
        Me.Label20.TabIndex = 38
        Me.Label20.Tag = ""
        Me.Label20.Text = "Jobs"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(14, 41)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 13)
        Me.Label19.TabIndex = 37
        Me.Label19.Tag = ""
        Me.Label19.Text = "Customers"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(143, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 13)
        Me.Label18.TabIndex = 36
        Me.Label18.Tag = ""
        Me.Label18.Text = "View"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(113, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 13)
        Me.Label17.TabIndex = 35
        Me.Label17.Tag = ""
        Me.Label17.Text = "Edit"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(71, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 34
        Me.Label16.Tag = ""
        Me.Label16.Text = "Create"
        '
        'GbPassword
        '
        Me.GbPassword.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbPassword.Controls.Add(Me.TbPassword2)
        Me.GbPassword.Controls.Add(Me.Label15)
        Me.GbPassword.Controls.Add(Me.Label14)
        Me.GbPassword.Controls.Add(Me.TbPassword)
        Me.GbPassword.Location = New System.Drawing.Point(420, 245)
        Me.GbPassword.Name = "GbPassword"
        Me.GbPassword.Size = New System.Drawing.Size(191, 86)
        Me.GbPassword.TabIndex = 29
        Me.GbPassword.TabStop = False
        Me.GbPassword.Text = "Password"
        '
        'TbPassword2
        '
        Me.TbPassword2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbPassword2.Location = New System.Drawing.Point(84, 51)
        Me.TbPassword2.Name = "TbPassword2"
        Me.TbPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TbPassword2.Size = New System.Drawing.Size(91, 26)
        Me.TbPassword2.TabIndex = 34
        Me.TbPassword2.Text = "*****"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(14, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 13)
        Me.Label15.TabIndex = 33
        Me.Label15.Tag = ""
        Me.Label15.Text = "Re-enter"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(14, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Enter"
        '
        'TbPassword
        '
        Me.TbPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbPassword.Location = New System.Drawing.Point(84, 17)
        Me.TbPassword.Name = "TbPassword"
        Me.TbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TbPassword.Size = New System.Drawing.Size(91, 26)
        Me.TbPassword.TabIndex = 31
        Me.TbPassword.Text = "*****"
        '
        'TbEmail
        '
        Me.TbEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbEmail.Location = New System.Drawing.Point(77, 209)
        Me.TbEmail.Name = "TbEmail"
        Me.TbEmail.Size = New System.Drawing.Size(291, 20)
        Me.TbEmail.TabIndex = 27
        '
        'TbMobile
        '
        Me.TbMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbMobile.Location = New System.Drawing.Point(268, 183)
        Me.TbMobile.Name = "TbMobile"
        Me.TbMobile.Size = New System.Drawing.Size(100, 20)
        Me.TbMobile.TabIndex = 26
        '
        'TbPhone
        '
        Me.TbPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbPhone.Location = New System.Drawing.Point(77, 183)
        Me.TbPhone.Name = "TbPhone"
        Me.TbPhone.Size = New System.Drawing.Size(100, 20)
        Me.TbPhone.TabIndex = 25
        '
        'TbPostcode
        '
        Me.TbPostcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbPostcode.Location = New System.Drawing.Point(268, 139)
        Me.TbPostcode.Name = "TbPostcode"
        Me.TbPostcode.Size = New System.Drawing.Size(100, 20)
        Me.TbPostcode.TabIndex = 23
        '
        'TbCounty
        '
        Me.TbCounty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbCounty.Location = New System.Drawing.Point(77, 139)
        Me.TbCounty.Name = "TbCounty"
        Me.TbCounty.Size = New System.Drawing.Size(100, 20)
        Me.TbCounty.TabIndex = 22
        '
        'TbCity
        '
        Me.TbCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbCity.Location = New System.Drawing.Point(268, 113)
        Me.TbCity.Name = "TbCity"
        Me.TbCity.Size = New System.Drawing.Size(100, 20)
        Me.TbCity.TabIndex = 21
        '
        'TbAddress3
        '
        Me.TbAddress3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbAddress3.Location = New System.Drawing.Point(76, 113)
        Me.TbAddress3.Name = "TbAddress3"
        Me.TbAddress3.Size = New System.Drawing.Size(100, 20)
        Me.TbAddress3.TabIndex = 20
        '
        'TbAddress2
        '
        Me.TbAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbAddress2.Location = New System.Drawing.Point(268, 86)
        Me.TbAddress2.Name = "TbAddress2"
        Me.TbAddress2.Size = New System.Drawing.Size(100, 20)
        Me.TbAddress2.TabIndex = 19
        '
        'TbAddress1
        '
        Me.TbAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbAddress1.Location = New System.Drawing.Point(76, 86)
        Me.TbAddress1.Name = "TbAddress1"
        Me.TbAddress1.Size = New System.Drawing.Size(100, 20)
        Me.TbAddress1.TabIndex = 18
        '
        'TbLastName
        '
        Me.TbLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbLastName.Location = New System.Drawing.Point(268, 60)
        Me.TbLastName.Name = "TbLastName"
        Me.TbLastName.Size = New System.Drawing.Size(100, 20)
        Me.TbLastName.TabIndex = 17
        '
        'TbFirstName
        '
        Me.TbFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbFirstName.Location = New System.Drawing.Point(76, 60)
        Me.TbFirstName.Name = "TbFirstName"
        Me.TbFirstName.Size = New System.Drawing.Size(100, 20)
        Me.TbFirstName.TabIndex = 16
        '
        'TbLogin
        '
        Me.TbLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbLogin.Location = New System.Drawing.Point(76, 20)
        Me.TbLogin.Name = "TbLogin"
        Me.TbLogin.Size = New System.Drawing.Size(100, 20)
        Me.TbLogin.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 212)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Email"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(206, 186)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Mobile"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(15, 186)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Phone"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(205, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Postcode"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 142)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "County"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(206, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "City"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Address 3"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(206, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Address 2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Address 1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(206, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Last Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "First Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "UserID"
        '
        'GbAdd
        '
        Me.GbAdd.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbAdd.Controls.Add(Me.BtnCancel)
        Me.GbAdd.Controls.Add(Me.BtnNew)
        Me.GbAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbAdd.Location = New System.Drawing.Point(129, 368)
        Me.GbAdd.Name = "GbAdd"
        Me.GbAdd.Size = New System.Drawing.Size(92, 90)
        Me.GbAdd.TabIndex = 30
        Me.GbAdd.TabStop = False
        Me.GbAdd.Text = "Record"
        '
        'BtnCancel
        '
        Me.BtnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.Location = New System.Drawing.Point(93, 19)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(70, 62)
        Me.BtnCancel.TabIndex = 2
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnNew
        '
        Me.BtnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.Location = New System.Drawing.Point(11, 19)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(70, 62)
        Me.BtnNew.TabIndex = 1
        Me.BtnNew.UseVisualStyleBackColor = True
        '
        'GbClose
        '
        Me.GbClose.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbClose.Location = New System.Drawing.Point(20, 368)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(95, 90)
        Me.GbClose.TabIndex = 31
        Me.GbClose.TabStop = False
        Me.GbClose.Text = "Form"
        '
        'BtnClose
        '
        Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Image = CType(resources.GetObject("BtnClose.Image"), System.Drawing.Image)
        Me.BtnClose.Location = New System.Drawing.Point(10, 19)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 62)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'LblStatus
        '
        Me.LblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblStatus.Location = New System.Drawing.Point(440, 387)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(211, 62)
        Me.LblStatus.TabIndex = 33
        Me.LblStatus.Text = "Ready"
        Me.LblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GbDelete
        '
        Me.GbDelete.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbDelete.Controls.Add(Me.BtnDelete)
        Me.GbDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbDelete.Location = New System.Drawing.Point(342, 370)
        Me.GbDelete.Name = "GbDelete"
        Me.GbDelete.Size = New System.Drawing.Size(95, 90)
        Me.GbDelete.TabIndex = 34
        Me.GbDelete.TabStop = False
        Me.GbDelete.Text = "Delete"
        '
        'BtnDelete
        '
        Me.BtnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.Image = CType(resources.GetObject("BtnDelete.Image"), System.Drawing.Image)
        Me.BtnDelete.Location = New System.Drawing.Point(10, 19)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(75, 62)
        Me.BtnDelete.TabIndex = 0
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Staff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 472)
        Me.Controls.Add(Me.GbDelete)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.GbClose)
        Me.Controls.Add(Me.GbAdd)
        Me.Controls.Add(Me.GbUser)
        Me.Name = "Staff"
        Me.Text = "Staff"
        Me.GbUser.ResumeLayout(False)
        Me.GbUser.PerformLayout()
        Me.GbComment.ResumeLayout(False)
        Me.GbComment.PerformLayout()
        Me.GbRecord.ResumeLayout(False)
        Me.GbPermissions.ResumeLayout(False)
        Me.GbPermissions.PerformLayout()
        Me.GbPassword.ResumeLayout(False)
        Me.GbPassword.PerformLayout()
        Me.GbAdd.ResumeLayout(False)
        Me.GbClose.ResumeLayout(False)
        Me.GbDelete.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbUser As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TbEmail As System.Windows.Forms.TextBox
    Friend WithEvents TbMobile As System.Windows.Forms.TextBox
    Friend WithEvents TbPhone As System.Windows.Forms.TextBox
    Friend WithEvents TbPostcode As System.Windows.Forms.TextBox
    Friend WithEvents TbCounty As System.Windows.Forms.TextBox
    Friend WithEvents TbCity As System.Windows.Forms.TextBox
    Friend WithEvents TbAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents TbAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents TbAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents TbLastName As System.Windows.Forms.TextBox
    Friend WithEvents TbFirstName As System.Windows.Forms.TextBox
    Friend WithEvents TbLogin As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GbPassword As System.Windows.Forms.GroupBox
    Friend WithEvents TbPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TbPassword As System.Windows.Forms.TextBox
    Friend WithEvents GbPermissions As System.Windows.Forms.GroupBox
    Friend WithEvents ChkVI As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEI As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCI As System.Windows.Forms.CheckBox
    Friend WithEvents ChkVP As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEP As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCP As System.Windows.Forms.CheckBox
    Friend WithEvents ChkVJ As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEJ As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCJ As System.Windows.Forms.CheckBox
    Friend WithEvents ChkVC As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEC As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCC As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GbAdd As System.Windows.Forms.GroupBox
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents GbClose As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents CmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GbComment As System.Windows.Forms.GroupBox
    Friend WithEvents TbComment As System.Windows.Forms.TextBox
    Friend WithEvents GbRecord As System.Windows.Forms.GroupBox
    Friend WithEvents BtnLast As System.Windows.Forms.Button
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents BtnPrev As System.Windows.Forms.Button
    Friend WithEvents BtnFirst As System.Windows.Forms.Button
    Friend WithEvents GbDelete As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
End Class
