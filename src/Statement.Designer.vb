<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Statement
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Statement))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.LblCurrent = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TbParameter1 = New System.Windows.Forms.TextBox()
        Me.GbOutput = New System.Windows.Forms.GroupBox()
        Me.CmbLastName = New System.Windows.Forms.ComboBox()
        Me.CmbTitle = New System.Windows.Forms.ComboBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrintAddressLabelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.X90ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.X90ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.X100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CustomLabelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomLabel1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomLabel2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomLabel3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomLabel4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DgvStatement = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GbLineEntry = New System.Windows.Forms.GroupBox()
        Me.GbClose = New System.Windows.Forms.GroupBox()
        Me.CmbFirstName = New System.Windows.Forms.ComboBox()
        Me.TbAddress = New System.Windows.Forms.TextBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.GbVehicle = New System.Windows.Forms.GroupBox()
        Me.TbRef = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DtpStDate = New System.Windows.Forms.DateTimePicker()
        Me.InvDate = New System.Windows.Forms.Label()
        Me.TbPhone = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GbName = New System.Windows.Forms.GroupBox()
        Me.GbReport = New System.Windows.Forms.GroupBox()
        Me.DtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RbList2 = New System.Windows.Forms.RadioButton()
        Me.RbList1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Lbl30 = New System.Windows.Forms.Label()
        Me.Lbl90 = New System.Windows.Forms.Label()
        Me.Lbl60 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BtnPrintInv = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.GbTemplate = New System.Windows.Forms.GroupBox()
        Me.CmbTemplate = New System.Windows.Forms.ComboBox()
        Me.GroupBox2.SuspendLayout()
        Me.GbOutput.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.DgvStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GbLineEntry.SuspendLayout()
        Me.GbClose.SuspendLayout()
        Me.GbVehicle.SuspendLayout()
        Me.GbName.SuspendLayout()
        Me.GbReport.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GbTemplate.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox2.Controls.Add(Me.LblTotal)
        Me.GroupBox2.Controls.Add(Me.LblCurrent)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Location = New System.Drawing.Point(491, 423)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(208, 63)
        Me.GroupBox2.TabIndex = 90
        Me.GroupBox2.TabStop = False
        '
        'LblTotal
        '
        Me.LblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotal.Location = New System.Drawing.Point(112, 31)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(80, 20)
        Me.LblTotal.TabIndex = 71
        Me.LblTotal.Text = "£0.00"
        Me.LblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCurrent
        '
        Me.LblCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCurrent.Location = New System.Drawing.Point(11, 31)
        Me.LblCurrent.Name = "LblCurrent"
        Me.LblCurrent.Size = New System.Drawing.Size(80, 20)
        Me.LblCurrent.TabIndex = 70
        Me.LblCurrent.Text = "£0.00"
        Me.LblCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(136, 14)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(31, 13)
        Me.Label35.TabIndex = 35
        Me.Label35.Text = "Total"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(31, 14)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(41, 13)
        Me.Label36.TabIndex = 33
        Me.Label36.Text = "Current"
        '
        'TbParameter1
        '
        Me.TbParameter1.Location = New System.Drawing.Point(10, 10)
        Me.TbParameter1.Name = "TbParameter1"
        Me.TbParameter1.Size = New System.Drawing.Size(30, 20)
        Me.TbParameter1.TabIndex = 80
        Me.TbParameter1.Visible = False
        '
        'GbOutput
        '
        Me.GbOutput.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbOutput.Controls.Add(Me.BtnPrintInv)
        Me.GbOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbOutput.Location = New System.Drawing.Point(13, 309)
        Me.GbOutput.Name = "GbOutput"
        Me.GbOutput.Size = New System.Drawing.Size(70, 70)
        Me.GbOutput.TabIndex = 85
        Me.GbOutput.TabStop = False
        Me.GbOutput.Text = "Output"
        '
        'CmbLastName
        '
        Me.CmbLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbLastName.FormattingEnabled = True
        Me.CmbLastName.Location = New System.Drawing.Point(233, 20)
        Me.CmbLastName.Name = "CmbLastName"
        Me.CmbLastName.Size = New System.Drawing.Size(96, 21)
        Me.CmbLastName.TabIndex = 3
        Me.CmbLastName.TabStop = False
        '
        'CmbTitle
        '
        Me.CmbTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTitle.FormattingEnabled = True
        Me.CmbTitle.Location = New System.Drawing.Point(76, 20)
        Me.CmbTitle.Name = "CmbTitle"
        Me.CmbTitle.Size = New System.Drawing.Size(46, 21)
        Me.CmbTitle.TabIndex = 1
        Me.CmbTitle.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(40, 40)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintAddressLabelToolStripMenuItem, Me.ToolStripMenuItem1, Me.CustomLabelsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(199, 54)
        '
        'PrintAddressLabelToolStripMenuItem
        '
        Me.PrintAddressLabelToolStripMenuItem.BackColor = System.Drawing.Color.Lime
        Me.PrintAddressLabelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.X90ToolStripMenuItem, Me.X90ToolStripMenuItem1, Me.X100ToolStripMenuItem})
        Me.PrintAddressLabelToolStripMenuItem.Name = "PrintAddressLabelToolStripMenuItem"
        Me.PrintAddressLabelToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.PrintAddressLabelToolStripMenuItem.Text = "Print Address Label"
        '
        'X90ToolStripMenuItem
        '
        Me.X90ToolStripMenuItem.BackColor = System.Drawing.Color.Lime
        Me.X90ToolStripMenuItem.Name = "X90ToolStripMenuItem"
        Me.X90ToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.X90ToolStripMenuItem.Text = "29 x 90"
        '
        'X90ToolStripMenuItem1
        '
        Me.X90ToolStripMenuItem1.BackColor = System.Drawing.Color.Lime
        Me.X90ToolStripMenuItem1.Name = "X90ToolStripMenuItem1"
        Me.X90ToolStripMenuItem1.Size = New System.Drawing.Size(116, 22)
        Me.X90ToolStripMenuItem1.Text = "38 x 90"
        '
        'X100ToolStripMenuItem
        '
        Me.X100ToolStripMenuItem.BackColor = System.Drawing.Color.Lime
        Me.X100ToolStripMenuItem.Name = "X100ToolStripMenuItem"
        Me.X100ToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.X100ToolStripMenuItem.Text = "62 x 100"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(195, 6)
        '
        'CustomLabelsToolStripMenuItem
        '
        Me.CustomLabelsToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomLabelsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomLabel1ToolStripMenuItem, Me.CustomLabel2ToolStripMenuItem, Me.CustomLabel3ToolStripMenuItem, Me.CustomLabel4ToolStripMenuItem})
        Me.CustomLabelsToolStripMenuItem.Name = "CustomLabelsToolStripMenuItem"
        Me.CustomLabelsToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.CustomLabelsToolStripMenuItem.Text = "Rename Custom Labels"
        '
        'CustomLabel1ToolStripMenuItem
        '
        Me.CustomLabel1ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomLabel1ToolStripMenuItem.Name = "CustomLabel1ToolStripMenuItem"
        Me.CustomLabel1ToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.CustomLabel1ToolStripMenuItem.Text = "Custom Label 1"
        '
        'CustomLabel2ToolStripMenuItem
        '
        Me.CustomLabel2ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomLabel2ToolStripMenuItem.Name = "CustomLabel2ToolStripMenuItem"
        Me.CustomLabel2ToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.CustomLabel2ToolStripMenuItem.Text = "Custom Label 2"
        '
        'CustomLabel3ToolStripMenuItem
        '
        Me.CustomLabel3ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomLabel3ToolStripMenuItem.Name = "CustomLabel3ToolStripMenuItem"
        Me.CustomLabel3ToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.CustomLabel3ToolStripMenuItem.Text = "Custom Label 3"
        '
        'CustomLabel4ToolStripMenuItem
        '
        Me.CustomLabel4ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CustomLabel4ToolStripMenuItem.Name = "CustomLabel4ToolStripMenuItem"
        Me.CustomLabel4ToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.CustomLabel4ToolStripMenuItem.Text = "Custom Label 4"
        '
        'DgvStatement
        '
        Me.DgvStatement.AllowUserToAddRows = False
        Me.DgvStatement.AllowUserToDeleteRows = False
        Me.DgvStatement.CausesValidation = False
        Me.DgvStatement.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvStatement.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DgvStatement.Location = New System.Drawing.Point(4, 5)
        Me.DgvStatement.MultiSelect = False
        Me.DgvStatement.Name = "DgvStatement"
        Me.DgvStatement.ReadOnly = True
        Me.DgvStatement.RowHeadersWidth = 20
        Me.DgvStatement.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvStatement.RowTemplate.Height = 25
        Me.DgvStatement.RowTemplate.ReadOnly = True
        Me.DgvStatement.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvStatement.ShowEditingIcon = False
        Me.DgvStatement.Size = New System.Drawing.Size(520, 159)
        Me.DgvStatement.TabIndex = 0
        Me.DgvStatement.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.DgvStatement)
        Me.Panel1.Location = New System.Drawing.Point(13, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(535, 164)
        Me.Panel1.TabIndex = 32
        Me.Panel1.TabStop = True
        '
        'GbLineEntry
        '
        Me.GbLineEntry.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbLineEntry.Controls.Add(Me.Panel1)
        Me.GbLineEntry.Enabled = False
        Me.GbLineEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbLineEntry.Location = New System.Drawing.Point(144, 218)
        Me.GbLineEntry.Name = "GbLineEntry"
        Me.GbLineEntry.Size = New System.Drawing.Size(555, 191)
        Me.GbLineEntry.TabIndex = 88
        Me.GbLineEntry.TabStop = False
        Me.GbLineEntry.Text = "Invoices"
        '
        'GbClose
        '
        Me.GbClose.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbClose.Location = New System.Drawing.Point(13, 416)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(70, 70)
        Me.GbClose.TabIndex = 89
        Me.GbClose.TabStop = False
        Me.GbClose.Text = "Form"
        '
        'CmbFirstName
        '
        Me.CmbFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbFirstName.FormattingEnabled = True
        Me.CmbFirstName.Location = New System.Drawing.Point(128, 20)
        Me.CmbFirstName.Name = "CmbFirstName"
        Me.CmbFirstName.Size = New System.Drawing.Size(96, 21)
        Me.CmbFirstName.TabIndex = 2
        Me.CmbFirstName.TabStop = False
        '
        'TbAddress
        '
        Me.TbAddress.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TbAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbAddress.Location = New System.Drawing.Point(76, 47)
        Me.TbAddress.Multiline = True
        Me.TbAddress.Name = "TbAddress"
        Me.TbAddress.Size = New System.Drawing.Size(253, 81)
        Me.TbAddress.TabIndex = 3
        Me.TbAddress.TabStop = False
        '
        'ListView1
        '
        Me.ListView1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(29, 32)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(93, 40)
        Me.ListView1.TabIndex = 81
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Navy
        Me.lblStatus.Location = New System.Drawing.Point(144, 10)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(346, 23)
        Me.lblStatus.TabIndex = 84
        Me.lblStatus.Text = "Viewing Statement"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GbVehicle
        '
        Me.GbVehicle.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbVehicle.ContextMenuStrip = Me.ContextMenuStrip1
        Me.GbVehicle.Controls.Add(Me.TbRef)
        Me.GbVehicle.Controls.Add(Me.Label8)
        Me.GbVehicle.Controls.Add(Me.Label10)
        Me.GbVehicle.Controls.Add(Me.DtpStDate)
        Me.GbVehicle.Controls.Add(Me.InvDate)
        Me.GbVehicle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbVehicle.Location = New System.Drawing.Point(501, 39)
        Me.GbVehicle.Name = "GbVehicle"
        Me.GbVehicle.Size = New System.Drawing.Size(198, 79)
        Me.GbVehicle.TabIndex = 83
        Me.GbVehicle.TabStop = False
        Me.GbVehicle.Text = "Details"
        '
        'TbRef
        '
        Me.TbRef.Enabled = False
        Me.TbRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbRef.Location = New System.Drawing.Point(96, 47)
        Me.TbRef.Name = "TbRef"
        Me.TbRef.Size = New System.Drawing.Size(91, 20)
        Me.TbRef.TabIndex = 28
        Me.TbRef.TabStop = False
        Me.TbRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Our Ref"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.PapayaWhip
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(30, 285)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Mileage"
        '
        'DtpStDate
        '
        Me.DtpStDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpStDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpStDate.Location = New System.Drawing.Point(96, 21)
        Me.DtpStDate.Name = "DtpStDate"
        Me.DtpStDate.Size = New System.Drawing.Size(91, 20)
        Me.DtpStDate.TabIndex = 0
        '
        'InvDate
        '
        Me.InvDate.AutoSize = True
        Me.InvDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvDate.Location = New System.Drawing.Point(6, 24)
        Me.InvDate.Name = "InvDate"
        Me.InvDate.Size = New System.Drawing.Size(81, 13)
        Me.InvDate.TabIndex = 0
        Me.InvDate.Text = "Statement Date"
        '
        'TbPhone
        '
        Me.TbPhone.Enabled = False
        Me.TbPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbPhone.Location = New System.Drawing.Point(80, 137)
        Me.TbPhone.Name = "TbPhone"
        Me.TbPhone.Size = New System.Drawing.Size(148, 20)
        Me.TbPhone.TabIndex = 2
        Me.TbPhone.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 141)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Phone"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Address"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'GbName
        '
        Me.GbName.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbName.Controls.Add(Me.CmbLastName)
        Me.GbName.Controls.Add(Me.CmbFirstName)
        Me.GbName.Controls.Add(Me.CmbTitle)
        Me.GbName.Controls.Add(Me.TbAddress)
        Me.GbName.Controls.Add(Me.TbPhone)
        Me.GbName.Controls.Add(Me.Label3)
        Me.GbName.Controls.Add(Me.Label2)
        Me.GbName.Controls.Add(Me.Label1)
        Me.GbName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbName.Location = New System.Drawing.Point(144, 39)
        Me.GbName.Name = "GbName"
        Me.GbName.Size = New System.Drawing.Size(346, 167)
        Me.GbName.TabIndex = 82
        Me.GbName.TabStop = False
        Me.GbName.Text = "Customer Details"
        '
        'GbReport
        '
        Me.GbReport.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbReport.Controls.Add(Me.DtpEndDate)
        Me.GbReport.Controls.Add(Me.Label4)
        Me.GbReport.Controls.Add(Me.DtpStartDate)
        Me.GbReport.Controls.Add(Me.Label5)
        Me.GbReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbReport.Location = New System.Drawing.Point(10, 78)
        Me.GbReport.Name = "GbReport"
        Me.GbReport.Size = New System.Drawing.Size(118, 128)
        Me.GbReport.TabIndex = 92
        Me.GbReport.TabStop = False
        Me.GbReport.Text = "Timeframe"
        Me.GbReport.Visible = False
        '
        'DtpEndDate
        '
        Me.DtpEndDate.Checked = False
        Me.DtpEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpEndDate.Location = New System.Drawing.Point(10, 92)
        Me.DtpEndDate.Name = "DtpEndDate"
        Me.DtpEndDate.Size = New System.Drawing.Size(95, 20)
        Me.DtpEndDate.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "End"
        '
        'DtpStartDate
        '
        Me.DtpStartDate.Checked = False
        Me.DtpStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpStartDate.Location = New System.Drawing.Point(10, 38)
        Me.DtpStartDate.Name = "DtpStartDate"
        Me.DtpStartDate.Size = New System.Drawing.Size(95, 20)
        Me.DtpStartDate.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Start"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox1.Controls.Add(Me.RbList2)
        Me.GroupBox1.Controls.Add(Me.RbList1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 218)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(118, 76)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter"
        Me.GroupBox1.Visible = False
        '
        'RbList2
        '
        Me.RbList2.AutoSize = True
        Me.RbList2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbList2.Location = New System.Drawing.Point(19, 45)
        Me.RbList2.Name = "RbList2"
        Me.RbList2.Size = New System.Drawing.Size(74, 17)
        Me.RbList2.TabIndex = 2
        Me.RbList2.Text = "Timeframe"
        Me.RbList2.UseVisualStyleBackColor = True
        '
        'RbList1
        '
        Me.RbList1.AutoSize = True
        Me.RbList1.Checked = True
        Me.RbList1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbList1.Location = New System.Drawing.Point(19, 21)
        Me.RbList1.Name = "RbList1"
        Me.RbList1.Size = New System.Drawing.Size(82, 17)
        Me.RbList1.TabIndex = 0
        Me.RbList1.TabStop = True
        Me.RbList1.Text = "Outstanding"
        Me.RbList1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Wheat
        Me.GroupBox3.Controls.Add(Me.Lbl30)
        Me.GroupBox3.Controls.Add(Me.Lbl90)
        Me.GroupBox3.Controls.Add(Me.Lbl60)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Location = New System.Drawing.Point(148, 423)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(307, 63)
        Me.GroupBox3.TabIndex = 93
        Me.GroupBox3.TabStop = False
        '
        'Lbl30
        '
        Me.Lbl30.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl30.Location = New System.Drawing.Point(216, 31)
        Me.Lbl30.Name = "Lbl30"
        Me.Lbl30.Size = New System.Drawing.Size(80, 20)
        Me.Lbl30.TabIndex = 71
        Me.Lbl30.Text = "£0.00"
        Me.Lbl30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl90
        '
        Me.Lbl90.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl90.Location = New System.Drawing.Point(14, 31)
        Me.Lbl90.Name = "Lbl90"
        Me.Lbl90.Size = New System.Drawing.Size(80, 20)
        Me.Lbl90.TabIndex = 70
        Me.Lbl90.Text = "£0.00"
        Me.Lbl90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl60
        '
        Me.Lbl60.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl60.Location = New System.Drawing.Point(115, 31)
        Me.Lbl60.Name = "Lbl60"
        Me.Lbl60.Size = New System.Drawing.Size(80, 20)
        Me.Lbl60.TabIndex = 69
        Me.Lbl60.Text = "£0.00"
        Me.Lbl60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(28, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = ">90 Days"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(226, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 13)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "> 30 Days"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(128, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = ">60 Days"
        '
        'BtnPrintInv
        '
        Me.BtnPrintInv.Image = My.Resources.Resources.PrintDialog24
        Me.BtnPrintInv.Location = New System.Drawing.Point(9, 20)
        Me.BtnPrintInv.Name = "BtnPrintInv"
        Me.BtnPrintInv.Size = New System.Drawing.Size(50, 40)
        Me.BtnPrintInv.TabIndex = 7
        Me.BtnPrintInv.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Image = My.Resources.Resources.Close24
        Me.BtnClose.Location = New System.Drawing.Point(9, 20)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(50, 40)
        Me.BtnClose.TabIndex = 72
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'GbTemplate
        '
        Me.GbTemplate.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GbTemplate.Controls.Add(Me.CmbTemplate)
        Me.GbTemplate.Location = New System.Drawing.Point(497, 160)
        Me.GbTemplate.Name = "GbTemplate"
        Me.GbTemplate.Size = New System.Drawing.Size(195, 46)
        Me.GbTemplate.TabIndex = 94
        Me.GbTemplate.TabStop = False
        Me.GbTemplate.Text = "Use template"
        '
        'CmbTemplate
        '
        Me.CmbTemplate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbTemplate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbTemplate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTemplate.FormattingEnabled = True
        Me.CmbTemplate.Location = New System.Drawing.Point(10, 18)
        Me.CmbTemplate.Name = "CmbTemplate"
        Me.CmbTemplate.Size = New System.Drawing.Size(171, 21)
        Me.CmbTemplate.TabIndex = 0
        '
        'Statement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(715, 495)
        Me.Controls.Add(Me.GbTemplate)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GbReport)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TbParameter1)
        Me.Controls.Add(Me.GbOutput)
        Me.Controls.Add(Me.GbLineEntry)
        Me.Controls.Add(Me.GbClose)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.GbVehicle)
        Me.Controls.Add(Me.GbName)
        Me.Controls.Add(Me.ListView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Statement"
        Me.Text = "Statement"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GbOutput.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.DgvStatement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GbLineEntry.ResumeLayout(False)
        Me.GbClose.ResumeLayout(False)
        Me.GbVehicle.ResumeLayout(False)
        Me.GbVehicle.PerformLayout()
        Me.GbName.ResumeLayout(False)
        Me.GbName.PerformLayout()
        Me.GbReport.ResumeLayout(False)
        Me.GbReport.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GbTemplate.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents BtnPrintInv As System.Windows.Forms.Button
    Friend WithEvents TbParameter1 As System.Windows.Forms.TextBox
    Friend WithEvents GbOutput As System.Windows.Forms.GroupBox
    Friend WithEvents CmbLastName As System.Windows.Forms.ComboBox
    Friend WithEvents CmbTitle As System.Windows.Forms.ComboBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrintAddressLabelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents X90ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents X90ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents X100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CustomLabelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomLabel1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomLabel2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomLabel3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomLabel4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DgvStatement As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GbLineEntry As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents GbClose As System.Windows.Forms.GroupBox
    Friend WithEvents CmbFirstName As System.Windows.Forms.ComboBox
    Friend WithEvents TbAddress As System.Windows.Forms.TextBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents GbVehicle As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DtpStDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents InvDate As System.Windows.Forms.Label
    Friend WithEvents TbPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GbName As System.Windows.Forms.GroupBox
    Friend WithEvents TbRef As System.Windows.Forms.TextBox
    Friend WithEvents GbReport As System.Windows.Forms.GroupBox
    Friend WithEvents DtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RbList2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbList1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Lbl60 As System.Windows.Forms.Label
    Friend WithEvents Lbl30 As System.Windows.Forms.Label
    Friend WithEvents Lbl90 As System.Windows.Forms.Label
    Friend WithEvents LblTotal As System.Windows.Forms.Label
    Friend WithEvents LblCurrent As System.Windows.Forms.Label
    Friend WithEvents GbTemplate As System.Windows.Forms.GroupBox
    Friend WithEvents CmbTemplate As System.Windows.Forms.ComboBox

End Class
