Partial Class Invoice
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Invoice))
        Me.GbMatching = New System.Windows.Forms.GroupBox
        Me.DgvMatches = New System.Windows.Forms.DataGridView
        Me.BtnDescClose = New System.Windows.Forms.Button
        Me.GbAction = New System.Windows.Forms.GroupBox
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnNew = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.lblStatus = New System.Windows.Forms.Label
        Me.GbQI1 = New System.Windows.Forms.GroupBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrintAddressLabelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.X90ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.X90ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.X100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.CustomLabelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomLabel1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomLabel2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomLabel3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomLabel4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GbTemplate = New System.Windows.Forms.GroupBox
        Me.CmbTemplate = New System.Windows.Forms.ComboBox
        Me.GbQI = New System.Windows.Forms.GroupBox
        Me.RbQI2 = New System.Windows.Forms.RadioButton
        Me.RbQI1 = New System.Windows.Forms.RadioButton
        Me.TbCustom2 = New System.Windows.Forms.TextBox
        Me.TbCustom1 = New System.Windows.Forms.TextBox
        Me.TbCustom3 = New System.Windows.Forms.TextBox
        Me.TbCustom4 = New System.Windows.Forms.TextBox
        Me.TbInvoiceNo = New System.Windows.Forms.TextBox
        Me.LblInvNo = New System.Windows.Forms.Label
        Me.DTPDueDate = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.LblCustom4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.DtpInvDate = New System.Windows.Forms.DateTimePicker
        Me.LblCustom3 = New System.Windows.Forms.Label
        Me.LblCustom2 = New System.Windows.Forms.Label
        Me.LblCustom1 = New System.Windows.Forms.Label
        Me.LblInvDate = New System.Windows.Forms.Label
        Me.GbName = New System.Windows.Forms.GroupBox
        Me.ChkPaid = New System.Windows.Forms.CheckBox
        Me.CmbLastName = New System.Windows.Forms.ComboBox
        Me.CmbFirstName = New System.Windows.Forms.ComboBox
        Me.CmbTitle = New System.Windows.Forms.ComboBox
        Me.TbAddress = New System.Windows.Forms.TextBox
        Me.TbPhone = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TbParameter1 = New System.Windows.Forms.TextBox
        Me.GbOutput = New System.Windows.Forms.GroupBox
        Me.BtnPrintInv = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TbNotes = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TbComments = New System.Windows.Forms.TextBox
        Me.GbVAT = New System.Windows.Forms.GroupBox
        Me.TbVATTotal = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CbLock = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TbBalance = New System.Windows.Forms.TextBox
        Me.TbPayments = New System.Windows.Forms.TextBox
        Me.TbTotal = New System.Windows.Forms.TextBox
        Me.TbOther = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TbSubTotal = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.GbClose = New System.Windows.Forms.GroupBox
        Me.BtnClose = New System.Windows.Forms.Button
        Me.GbLineEntry = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DgvInvoice = New System.Windows.Forms.DataGridView
        Me.CmsLineEntry = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CurrentRowDeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GbRename = New System.Windows.Forms.GroupBox
        Me.GbRename2 = New System.Windows.Forms.GroupBox
        Me.BtnRenameCancel = New System.Windows.Forms.Button
        Me.BtnContinue = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TbRename = New System.Windows.Forms.TextBox
        Me.GBPMatching = New System.Windows.Forms.GroupBox
        Me.DGVPMatches = New System.Windows.Forms.DataGridView
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.BtnPaid = New System.Windows.Forms.Button
        Me.GbMatching.SuspendLayout()
        CType(Me.DgvMatches, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbAction.SuspendLayout()
        Me.GbQI1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GbTemplate.SuspendLayout()
        Me.GbQI.SuspendLayout()
        Me.GbName.SuspendLayout()
        Me.GbOutput.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GbVAT.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GbClose.SuspendLayout()
        Me.GbLineEntry.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DgvInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmsLineEntry.SuspendLayout()
        Me.GbRename.SuspendLayout()
        Me.GbRename2.SuspendLayout()
        Me.GBPMatching.SuspendLayout()
        CType(Me.DGVPMatches, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbMatching
        '
        Me.GbMatching.BackColor = System.Drawing.Color.LightGreen
        Me.GbMatching.Controls.Add(Me.DgvMatches)
        Me.GbMatching.Controls.Add(Me.BtnDescClose)
        Me.GbMatching.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GbMatching.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbMatching.Location = New System.Drawing.Point(181, 83)
        Me.GbMatching.Name = "GbMatching"
        Me.GbMatching.Size = New System.Drawing.Size(395, 168)
        Me.GbMatching.TabIndex = 43
        Me.GbMatching.TabStop = False
        Me.GbMatching.Text = "Matching entries"
        Me.GbMatching.Visible = False
        '
        'DgvMatches
        '
        Me.DgvMatches.AllowUserToAddRows = False
        Me.DgvMatches.AllowUserToDeleteRows = False
        Me.DgvMatches.CausesValidation = False
        Me.DgvMatches.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvMatches.ColumnHeadersVisible = False
        Me.DgvMatches.Cursor = System.Windows.Forms.Cursors.Default
        Me.DgvMatches.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DgvMatches.Location = New System.Drawing.Point(10, 25)
        Me.DgvMatches.MultiSelect = False
        Me.DgvMatches.Name = "DgvMatches"
        Me.DgvMatches.ReadOnly = True
        Me.DgvMatches.RowHeadersVisible = False
        Me.DgvMatches.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvMatches.ShowEditingIcon = False
        Me.DgvMatches.Size = New System.Drawing.Size(373, 137)
        Me.DgvMatches.TabIndex = 7
        '
        'BtnDescClose
        '
        Me.BtnDescClose.BackColor = System.Drawing.Color.Red
        Me.BtnDescClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDescClose.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnDescClose.Location = New System.Drawing.Point(393, -1)
        Me.BtnDescClose.Name = "BtnDescClose"
        Me.BtnDescClose.Size = New System.Drawing.Size(32, 23)
        Me.BtnDescClose.TabIndex = 9
        Me.BtnDescClose.Text = "X"
        Me.BtnDescClose.UseVisualStyleBackColor = False
        '
        'GbAction
        '
        Me.GbAction.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbAction.Controls.Add(Me.BtnCancel)
        Me.GbAction.Controls.Add(Me.BtnNew)
        Me.GbAction.Enabled = False
        Me.GbAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbAction.Location = New System.Drawing.Point(13, 15)
        Me.GbAction.Name = "GbAction"
        Me.GbAction.Size = New System.Drawing.Size(70, 118)
        Me.GbAction.TabIndex = 36
        Me.GbAction.TabStop = False
        Me.GbAction.Text = "Action"
        Me.GbAction.Visible = False
        '
        'BtnCancel
        '
        Me.BtnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.Image = My.Resources.Resources.Cancel24
        Me.BtnCancel.Location = New System.Drawing.Point(10, 69)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(50, 40)
        Me.BtnCancel.TabIndex = 9
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnNew
        '
        Me.BtnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = My.Resources.Resources.Save24
        Me.BtnNew.Location = New System.Drawing.Point(10, 19)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(50, 40)
        Me.BtnNew.TabIndex = 6
        Me.BtnNew.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(125, -11)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(93, 40)
        Me.ListView1.TabIndex = 38
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Navy
        Me.lblStatus.Location = New System.Drawing.Point(312, 11)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(224, 23)
        Me.lblStatus.TabIndex = 41
        Me.lblStatus.Text = "Viewing current invoice"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GbQI1
        '
        Me.GbQI1.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbQI1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.GbQI1.Controls.Add(Me.GbTemplate)
        Me.GbQI1.Controls.Add(Me.GbQI)
        Me.GbQI1.Controls.Add(Me.TbCustom2)
        Me.GbQI1.Controls.Add(Me.TbCustom1)
        Me.GbQI1.Controls.Add(Me.TbCustom3)
        Me.GbQI1.Controls.Add(Me.TbCustom4)
        Me.GbQI1.Controls.Add(Me.TbInvoiceNo)
        Me.GbQI1.Controls.Add(Me.LblInvNo)
        Me.GbQI1.Controls.Add(Me.DTPDueDate)
        Me.GbQI1.Controls.Add(Me.Label8)
        Me.GbQI1.Controls.Add(Me.LblCustom4)
        Me.GbQI1.Controls.Add(Me.Label10)
        Me.GbQI1.Controls.Add(Me.DtpInvDate)
        Me.GbQI1.Controls.Add(Me.LblCustom3)
        Me.GbQI1.Controls.Add(Me.LblCustom2)
        Me.GbQI1.Controls.Add(Me.LblCustom1)
        Me.GbQI1.Controls.Add(Me.LblInvDate)
        Me.GbQI1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbQI1.Location = New System.Drawing.Point(478, 40)
        Me.GbQI1.Name = "GbQI1"
        Me.GbQI1.Size = New System.Drawing.Size(355, 190)
        Me.GbQI1.TabIndex = 40
        Me.GbQI1.TabStop = False
        Me.GbQI1.Text = "Invoice Details"
        '
        'ContextMenuStrip1
        '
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
        'GbTemplate
        '
        Me.GbTemplate.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GbTemplate.Controls.Add(Me.CmbTemplate)
        Me.GbTemplate.Location = New System.Drawing.Point(145, 132)
        Me.GbTemplate.Name = "GbTemplate"
        Me.GbTemplate.Size = New System.Drawing.Size(191, 46)
        Me.GbTemplate.TabIndex = 8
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
        'GbQI
        '
        Me.GbQI.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GbQI.Controls.Add(Me.RbQI2)
        Me.GbQI.Controls.Add(Me.RbQI1)
        Me.GbQI.Location = New System.Drawing.Point(10, 132)
        Me.GbQI.Name = "GbQI"
        Me.GbQI.Size = New System.Drawing.Size(120, 46)
        Me.GbQI.TabIndex = 34
        Me.GbQI.TabStop = False
        Me.GbQI.Text = "Form type"
        '
        'RbQI2
        '
        Me.RbQI2.AutoSize = True
        Me.RbQI2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbQI2.Location = New System.Drawing.Point(60, 20)
        Me.RbQI2.Name = "RbQI2"
        Me.RbQI2.Size = New System.Drawing.Size(60, 17)
        Me.RbQI2.TabIndex = 1
        Me.RbQI2.TabStop = True
        Me.RbQI2.Text = "Invoice"
        Me.RbQI2.UseVisualStyleBackColor = True
        '
        'RbQI1
        '
        Me.RbQI1.AutoSize = True
        Me.RbQI1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbQI1.Location = New System.Drawing.Point(3, 20)
        Me.RbQI1.Name = "RbQI1"
        Me.RbQI1.Size = New System.Drawing.Size(54, 17)
        Me.RbQI1.TabIndex = 0
        Me.RbQI1.TabStop = True
        Me.RbQI1.Text = "Quote"
        Me.RbQI1.UseVisualStyleBackColor = True
        '
        'TbCustom2
        '
        Me.TbCustom2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TbCustom2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbCustom2.Location = New System.Drawing.Point(246, 73)
        Me.TbCustom2.Name = "TbCustom2"
        Me.TbCustom2.Size = New System.Drawing.Size(96, 20)
        Me.TbCustom2.TabIndex = 33
        Me.TbCustom2.TabStop = False
        '
        'TbCustom1
        '
        Me.TbCustom1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TbCustom1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbCustom1.Location = New System.Drawing.Point(78, 73)
        Me.TbCustom1.Name = "TbCustom1"
        Me.TbCustom1.Size = New System.Drawing.Size(96, 20)
        Me.TbCustom1.TabIndex = 32
        Me.TbCustom1.TabStop = False
        '
        'TbCustom3
        '
        Me.TbCustom3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TbCustom3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbCustom3.Location = New System.Drawing.Point(79, 98)
        Me.TbCustom3.Name = "TbCustom3"
        Me.TbCustom3.Size = New System.Drawing.Size(96, 20)
        Me.TbCustom3.TabIndex = 31
        Me.TbCustom3.TabStop = False
        '
        'TbCustom4
        '
        Me.TbCustom4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TbCustom4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbCustom4.Location = New System.Drawing.Point(246, 97)
        Me.TbCustom4.Name = "TbCustom4"
        Me.TbCustom4.Size = New System.Drawing.Size(96, 20)
        Me.TbCustom4.TabIndex = 30
        Me.TbCustom4.TabStop = False
        '
        'TbInvoiceNo
        '
        Me.TbInvoiceNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbInvoiceNo.Location = New System.Drawing.Point(246, 20)
        Me.TbInvoiceNo.Name = "TbInvoiceNo"
        Me.TbInvoiceNo.Size = New System.Drawing.Size(74, 20)
        Me.TbInvoiceNo.TabIndex = 28
        Me.TbInvoiceNo.TabStop = False
        Me.TbInvoiceNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblInvNo
        '
        Me.LblInvNo.AutoSize = True
        Me.LblInvNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInvNo.Location = New System.Drawing.Point(178, 22)
        Me.LblInvNo.Name = "LblInvNo"
        Me.LblInvNo.Size = New System.Drawing.Size(62, 13)
        Me.LblInvNo.TabIndex = 29
        Me.LblInvNo.Text = "Invoice No."
        '
        'DTPDueDate
        '
        Me.DTPDueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPDueDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDueDate.Location = New System.Drawing.Point(78, 44)
        Me.DTPDueDate.Name = "DTPDueDate"
        Me.DTPDueDate.Size = New System.Drawing.Size(91, 20)
        Me.DTPDueDate.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Due Date"
        '
        'LblCustom4
        '
        Me.LblCustom4.AutoSize = True
        Me.LblCustom4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LblCustom4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustom4.Location = New System.Drawing.Point(177, 101)
        Me.LblCustom4.Name = "LblCustom4"
        Me.LblCustom4.Size = New System.Drawing.Size(51, 13)
        Me.LblCustom4.TabIndex = 24
        Me.LblCustom4.Text = "Custom 4"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.PapayaWhip
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(26, 279)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Mileage"
        '
        'DtpInvDate
        '
        Me.DtpInvDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpInvDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpInvDate.Location = New System.Drawing.Point(78, 20)
        Me.DtpInvDate.Name = "DtpInvDate"
        Me.DtpInvDate.Size = New System.Drawing.Size(91, 20)
        Me.DtpInvDate.TabIndex = 0
        '
        'LblCustom3
        '
        Me.LblCustom3.AutoSize = True
        Me.LblCustom3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LblCustom3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustom3.Location = New System.Drawing.Point(7, 101)
        Me.LblCustom3.Name = "LblCustom3"
        Me.LblCustom3.Size = New System.Drawing.Size(51, 13)
        Me.LblCustom3.TabIndex = 3
        Me.LblCustom3.Text = "Custom 3"
        '
        'LblCustom2
        '
        Me.LblCustom2.AutoSize = True
        Me.LblCustom2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LblCustom2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustom2.Location = New System.Drawing.Point(178, 76)
        Me.LblCustom2.Name = "LblCustom2"
        Me.LblCustom2.Size = New System.Drawing.Size(51, 13)
        Me.LblCustom2.TabIndex = 3
        Me.LblCustom2.Text = "Custom 2"
        '
        'LblCustom1
        '
        Me.LblCustom1.AutoSize = True
        Me.LblCustom1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LblCustom1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustom1.Location = New System.Drawing.Point(7, 76)
        Me.LblCustom1.Name = "LblCustom1"
        Me.LblCustom1.Size = New System.Drawing.Size(51, 13)
        Me.LblCustom1.TabIndex = 2
        Me.LblCustom1.Text = "Custom 1"
        '
        'LblInvDate
        '
        Me.LblInvDate.AutoSize = True
        Me.LblInvDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInvDate.Location = New System.Drawing.Point(7, 23)
        Me.LblInvDate.Name = "LblInvDate"
        Me.LblInvDate.Size = New System.Drawing.Size(68, 13)
        Me.LblInvDate.TabIndex = 0
        Me.LblInvDate.Text = "Invoice Date"
        '
        'GbName
        '
        Me.GbName.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbName.Controls.Add(Me.ChkPaid)
        Me.GbName.Controls.Add(Me.CmbLastName)
        Me.GbName.Controls.Add(Me.CmbFirstName)
        Me.GbName.Controls.Add(Me.CmbTitle)
        Me.GbName.Controls.Add(Me.TbAddress)
        Me.GbName.Controls.Add(Me.TbPhone)
        Me.GbName.Controls.Add(Me.Label3)
        Me.GbName.Controls.Add(Me.Label2)
        Me.GbName.Controls.Add(Me.Label1)
        Me.GbName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbName.Location = New System.Drawing.Point(123, 40)
        Me.GbName.Name = "GbName"
        Me.GbName.Size = New System.Drawing.Size(346, 190)
        Me.GbName.TabIndex = 39
        Me.GbName.TabStop = False
        Me.GbName.Text = "Customer Details"
        '
        'ChkPaid
        '
        Me.ChkPaid.AutoSize = True
        Me.ChkPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPaid.Location = New System.Drawing.Point(282, 154)
        Me.ChkPaid.Name = "ChkPaid"
        Me.ChkPaid.Size = New System.Drawing.Size(47, 17)
        Me.ChkPaid.TabIndex = 71
        Me.ChkPaid.Text = "Paid"
        Me.ChkPaid.UseVisualStyleBackColor = True
        '
        'CmbLastName
        '
        Me.CmbLastName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbLastName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbLastName.FormattingEnabled = True
        Me.CmbLastName.Location = New System.Drawing.Point(233, 20)
        Me.CmbLastName.Name = "CmbLastName"
        Me.CmbLastName.Size = New System.Drawing.Size(96, 21)
        Me.CmbLastName.TabIndex = 3
        Me.CmbLastName.TabStop = False
        '
        'CmbFirstName
        '
        Me.CmbFirstName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbFirstName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbFirstName.FormattingEnabled = True
        Me.CmbFirstName.Location = New System.Drawing.Point(128, 20)
        Me.CmbFirstName.Name = "CmbFirstName"
        Me.CmbFirstName.Size = New System.Drawing.Size(96, 21)
        Me.CmbFirstName.TabIndex = 2
        Me.CmbFirstName.TabStop = False
        '
        'CmbTitle
        '
        Me.CmbTitle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbTitle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTitle.FormattingEnabled = True
        Me.CmbTitle.Location = New System.Drawing.Point(76, 20)
        Me.CmbTitle.Name = "CmbTitle"
        Me.CmbTitle.Size = New System.Drawing.Size(46, 21)
        Me.CmbTitle.TabIndex = 1
        Me.CmbTitle.TabStop = False
        '
        'TbAddress
        '
        Me.TbAddress.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TbAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbAddress.Location = New System.Drawing.Point(76, 55)
        Me.TbAddress.Multiline = True
        Me.TbAddress.Name = "TbAddress"
        Me.TbAddress.Size = New System.Drawing.Size(253, 81)
        Me.TbAddress.TabIndex = 3
        Me.TbAddress.TabStop = False
        '
        'TbPhone
        '
        Me.TbPhone.Enabled = False
        Me.TbPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbPhone.Location = New System.Drawing.Point(76, 151)
        Me.TbPhone.Name = "TbPhone"
        Me.TbPhone.Size = New System.Drawing.Size(148, 20)
        Me.TbPhone.TabIndex = 2
        Me.TbPhone.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Phone"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 85)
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
        'TbParameter1
        '
        Me.TbParameter1.Location = New System.Drawing.Point(10, 0)
        Me.TbParameter1.Name = "TbParameter1"
        Me.TbParameter1.Size = New System.Drawing.Size(30, 20)
        Me.TbParameter1.TabIndex = 37
        Me.TbParameter1.Visible = False
        '
        'GbOutput
        '
        Me.GbOutput.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbOutput.Controls.Add(Me.BtnPrintInv)
        Me.GbOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbOutput.Location = New System.Drawing.Point(13, 139)
        Me.GbOutput.Name = "GbOutput"
        Me.GbOutput.Size = New System.Drawing.Size(70, 70)
        Me.GbOutput.TabIndex = 42
        Me.GbOutput.TabStop = False
        Me.GbOutput.Text = "Output"
        '
        'BtnPrintInv
        '
        Me.BtnPrintInv.Image = My.Resources.Resources.PrintDialog24
        Me.BtnPrintInv.Location = New System.Drawing.Point(10, 19)
        Me.BtnPrintInv.Name = "BtnPrintInv"
        Me.BtnPrintInv.Size = New System.Drawing.Size(50, 40)
        Me.BtnPrintInv.TabIndex = 7
        Me.BtnPrintInv.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(102, 479)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(391, 90)
        Me.TabControl1.TabIndex = 70
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LemonChiffon
        Me.TabPage1.Controls.Add(Me.TbNotes)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(383, 64)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Notes"
        '
        'TbNotes
        '
        Me.TbNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbNotes.Location = New System.Drawing.Point(11, 11)
        Me.TbNotes.Multiline = True
        Me.TbNotes.Name = "TbNotes"
        Me.TbNotes.Size = New System.Drawing.Size(362, 44)
        Me.TbNotes.TabIndex = 70
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.PaleGreen
        Me.TabPage2.Controls.Add(Me.TbComments)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(383, 64)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Private comments"
        '
        'TbComments
        '
        Me.TbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbComments.Location = New System.Drawing.Point(11, 11)
        Me.TbComments.Multiline = True
        Me.TbComments.Name = "TbComments"
        Me.TbComments.Size = New System.Drawing.Size(362, 44)
        Me.TbComments.TabIndex = 73
        Me.TbComments.TabStop = False
        '
        'GbVAT
        '
        Me.GbVAT.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GbVAT.Controls.Add(Me.TbVATTotal)
        Me.GbVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbVAT.Location = New System.Drawing.Point(475, 424)
        Me.GbVAT.Name = "GbVAT"
        Me.GbVAT.Size = New System.Drawing.Size(109, 44)
        Me.GbVAT.TabIndex = 74
        Me.GbVAT.TabStop = False
        Me.GbVAT.Text = "VAT Content"
        '
        'TbVATTotal
        '
        Me.TbVATTotal.Enabled = False
        Me.TbVATTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbVATTotal.Location = New System.Drawing.Point(17, 18)
        Me.TbVATTotal.Name = "TbVATTotal"
        Me.TbVATTotal.Size = New System.Drawing.Size(81, 20)
        Me.TbVATTotal.TabIndex = 67
        Me.TbVATTotal.TabStop = False
        Me.TbVATTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.CbLock)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.TbBalance)
        Me.GroupBox2.Controls.Add(Me.TbPayments)
        Me.GroupBox2.Controls.Add(Me.TbTotal)
        Me.GroupBox2.Controls.Add(Me.TbOther)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.TbSubTotal)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Location = New System.Drawing.Point(598, 414)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(235, 151)
        Me.GroupBox2.TabIndex = 73
        Me.GroupBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(36, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "Less"
        '
        'CbLock
        '
        Me.CbLock.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbLock.AutoSize = True
        Me.CbLock.BackColor = System.Drawing.Color.LemonChiffon
        Me.CbLock.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbLock.Location = New System.Drawing.Point(8, 117)
        Me.CbLock.Name = "CbLock"
        Me.CbLock.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CbLock.Size = New System.Drawing.Size(41, 23)
        Me.CbLock.TabIndex = 68
        Me.CbLock.Text = "Lock"
        Me.CbLock.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(36, 94)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 13)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Less"
        '
        'TbBalance
        '
        Me.TbBalance.Enabled = False
        Me.TbBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbBalance.Location = New System.Drawing.Point(130, 117)
        Me.TbBalance.Name = "TbBalance"
        Me.TbBalance.Size = New System.Drawing.Size(81, 20)
        Me.TbBalance.TabIndex = 72
        Me.TbBalance.TabStop = False
        Me.TbBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TbPayments
        '
        Me.TbPayments.Enabled = False
        Me.TbPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbPayments.Location = New System.Drawing.Point(131, 91)
        Me.TbPayments.Name = "TbPayments"
        Me.TbPayments.Size = New System.Drawing.Size(80, 20)
        Me.TbPayments.TabIndex = 69
        Me.TbPayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TbTotal
        '
        Me.TbTotal.Enabled = False
        Me.TbTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbTotal.Location = New System.Drawing.Point(131, 65)
        Me.TbTotal.Name = "TbTotal"
        Me.TbTotal.Size = New System.Drawing.Size(80, 20)
        Me.TbTotal.TabIndex = 68
        Me.TbTotal.TabStop = False
        Me.TbTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TbOther
        '
        Me.TbOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbOther.Location = New System.Drawing.Point(131, 37)
        Me.TbOther.Name = "TbOther"
        Me.TbOther.Size = New System.Drawing.Size(80, 20)
        Me.TbOther.TabIndex = 67
        Me.TbOther.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(76, 14)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(46, 13)
        Me.Label34.TabIndex = 36
        Me.Label34.Text = "Subtotal"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(76, 120)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(46, 13)
        Me.Label35.TabIndex = 35
        Me.Label35.Text = "Balance"
        '
        'TbSubTotal
        '
        Me.TbSubTotal.Enabled = False
        Me.TbSubTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbSubTotal.Location = New System.Drawing.Point(131, 10)
        Me.TbSubTotal.Name = "TbSubTotal"
        Me.TbSubTotal.Size = New System.Drawing.Size(80, 20)
        Me.TbSubTotal.TabIndex = 66
        Me.TbSubTotal.TabStop = False
        Me.TbSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(75, 94)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(53, 13)
        Me.Label36.TabIndex = 33
        Me.Label36.Text = "Payments"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(76, 67)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(31, 13)
        Me.Label37.TabIndex = 34
        Me.Label37.Text = "Total"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(76, 37)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(33, 13)
        Me.Label38.TabIndex = 32
        Me.Label38.Text = "Other"
        '
        'GbClose
        '
        Me.GbClose.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbClose.Location = New System.Drawing.Point(13, 497)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(70, 70)
        Me.GbClose.TabIndex = 72
        Me.GbClose.TabStop = False
        Me.GbClose.Text = "Form"
        '
        'BtnClose
        '
        Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Image = My.Resources.Resources.Close24
        Me.BtnClose.Location = New System.Drawing.Point(10, 19)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(50, 40)
        Me.BtnClose.TabIndex = 72
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'GbLineEntry
        '
        Me.GbLineEntry.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbLineEntry.Controls.Add(Me.Panel1)
        Me.GbLineEntry.Enabled = False
        Me.GbLineEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbLineEntry.Location = New System.Drawing.Point(47, 236)
        Me.GbLineEntry.Name = "GbLineEntry"
        Me.GbLineEntry.Size = New System.Drawing.Size(787, 237)
        Me.GbLineEntry.TabIndex = 71
        Me.GbLineEntry.TabStop = False
        Me.GbLineEntry.Text = "Line Details"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.DgvInvoice)
        Me.Panel1.Location = New System.Drawing.Point(12, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 161)
        Me.Panel1.TabIndex = 32
        Me.Panel1.TabStop = True
        '
        'DgvInvoice
        '
        Me.DgvInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvInvoice.ContextMenuStrip = Me.CmsLineEntry
        Me.DgvInvoice.Location = New System.Drawing.Point(3, 3)
        Me.DgvInvoice.MultiSelect = False
        Me.DgvInvoice.Name = "DgvInvoice"
        Me.DgvInvoice.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvInvoice.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvInvoice.Size = New System.Drawing.Size(750, 148)
        Me.DgvInvoice.TabIndex = 0
        '
        'CmsLineEntry
        '
        Me.CmsLineEntry.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CurrentRowDeleteToolStripMenuItem})
        Me.CmsLineEntry.Name = "CmsLineEntry"
        Me.CmsLineEntry.Size = New System.Drawing.Size(177, 26)
        '
        'CurrentRowDeleteToolStripMenuItem
        '
        Me.CurrentRowDeleteToolStripMenuItem.BackColor = System.Drawing.Color.Salmon
        Me.CurrentRowDeleteToolStripMenuItem.Name = "CurrentRowDeleteToolStripMenuItem"
        Me.CurrentRowDeleteToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.CurrentRowDeleteToolStripMenuItem.Text = "Delete Current Row"
        '
        'GbRename
        '
        Me.GbRename.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GbRename.Controls.Add(Me.GbRename2)
        Me.GbRename.Controls.Add(Me.Label5)
        Me.GbRename.Controls.Add(Me.TbRename)
        Me.GbRename.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbRename.Location = New System.Drawing.Point(588, 226)
        Me.GbRename.Name = "GbRename"
        Me.GbRename.Size = New System.Drawing.Size(184, 137)
        Me.GbRename.TabIndex = 78
        Me.GbRename.TabStop = False
        Me.GbRename.Text = "Rename Custom Label 1"
        Me.GbRename.Visible = False
        '
        'GbRename2
        '
        Me.GbRename2.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbRename2.Controls.Add(Me.BtnRenameCancel)
        Me.GbRename2.Controls.Add(Me.BtnContinue)
        Me.GbRename2.Location = New System.Drawing.Point(11, 60)
        Me.GbRename2.Name = "GbRename2"
        Me.GbRename2.Size = New System.Drawing.Size(127, 62)
        Me.GbRename2.TabIndex = 5
        Me.GbRename2.TabStop = False
        Me.GbRename2.Text = "Action"
        '
        'BtnRenameCancel
        '
        Me.BtnRenameCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRenameCancel.Image = My.Resources.Resources.Cancel24
        Me.BtnRenameCancel.Location = New System.Drawing.Point(67, 15)
        Me.BtnRenameCancel.Name = "BtnRenameCancel"
        Me.BtnRenameCancel.Size = New System.Drawing.Size(50, 40)
        Me.BtnRenameCancel.TabIndex = 4
        Me.BtnRenameCancel.UseVisualStyleBackColor = True
        '
        'BtnContinue
        '
        Me.BtnContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContinue.Image = My.Resources.Resources.Save24
        Me.BtnContinue.Location = New System.Drawing.Point(7, 15)
        Me.BtnContinue.Name = "BtnContinue"
        Me.BtnContinue.Size = New System.Drawing.Size(50, 40)
        Me.BtnContinue.TabIndex = 3
        Me.BtnContinue.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "New label:"
        '
        'TbRename
        '
        Me.TbRename.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbRename.Location = New System.Drawing.Point(70, 23)
        Me.TbRename.Name = "TbRename"
        Me.TbRename.Size = New System.Drawing.Size(100, 20)
        Me.TbRename.TabIndex = 0
        '
        'GBPMatching
        '
        Me.GBPMatching.BackColor = System.Drawing.Color.LightGreen
        Me.GBPMatching.Controls.Add(Me.DGVPMatches)
        Me.GBPMatching.Controls.Add(Me.Button1)
        Me.GBPMatching.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GBPMatching.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBPMatching.Location = New System.Drawing.Point(530, 90)
        Me.GBPMatching.Name = "GBPMatching"
        Me.GBPMatching.Size = New System.Drawing.Size(120, 168)
        Me.GBPMatching.TabIndex = 79
        Me.GBPMatching.TabStop = False
        Me.GBPMatching.Text = "Matching entries"
        Me.GBPMatching.Visible = False
        '
        'DGVPMatches
        '
        Me.DGVPMatches.AllowUserToAddRows = False
        Me.DGVPMatches.AllowUserToDeleteRows = False
        Me.DGVPMatches.CausesValidation = False
        Me.DGVPMatches.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVPMatches.ColumnHeadersVisible = False
        Me.DGVPMatches.Cursor = System.Windows.Forms.Cursors.Default
        Me.DGVPMatches.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGVPMatches.Location = New System.Drawing.Point(10, 25)
        Me.DGVPMatches.MultiSelect = False
        Me.DGVPMatches.Name = "DGVPMatches"
        Me.DGVPMatches.ReadOnly = True
        Me.DGVPMatches.RowHeadersVisible = False
        Me.DGVPMatches.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVPMatches.ShowEditingIcon = False
        Me.DGVPMatches.Size = New System.Drawing.Size(100, 137)
        Me.DGVPMatches.TabIndex = 7
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Red
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button1.Location = New System.Drawing.Point(393, -1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 23)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "X"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox1.Controls.Add(Me.BtnPaid)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(514, 496)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(70, 70)
        Me.GroupBox1.TabIndex = 80
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Paid?"
        '
        'BtnPaid
        '
        Me.BtnPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPaid.Image = CType(resources.GetObject("BtnPaid.Image"), System.Drawing.Image)
        Me.BtnPaid.Location = New System.Drawing.Point(10, 19)
        Me.BtnPaid.Name = "BtnPaid"
        Me.BtnPaid.Size = New System.Drawing.Size(50, 40)
        Me.BtnPaid.TabIndex = 72
        Me.BtnPaid.UseVisualStyleBackColor = True
        '
        'Invoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 573)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GBPMatching)
        Me.Controls.Add(Me.GbRename)
        Me.Controls.Add(Me.GbMatching)
        Me.Controls.Add(Me.GbVAT)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GbClose)
        Me.Controls.Add(Me.GbLineEntry)
        Me.Controls.Add(Me.GbAction)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.GbQI1)
        Me.Controls.Add(Me.GbName)
        Me.Controls.Add(Me.TbParameter1)
        Me.Controls.Add(Me.GbOutput)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Invoice"
        Me.Text = "Invoice Form"
        Me.GbMatching.ResumeLayout(False)
        CType(Me.DgvMatches, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbAction.ResumeLayout(False)
        Me.GbQI1.ResumeLayout(False)
        Me.GbQI1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GbTemplate.ResumeLayout(False)
        Me.GbQI.ResumeLayout(False)
        Me.GbQI.PerformLayout()
        Me.GbName.ResumeLayout(False)
        Me.GbName.PerformLayout()
        Me.GbOutput.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GbVAT.ResumeLayout(False)
        Me.GbVAT.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GbClose.ResumeLayout(False)
        Me.GbLineEntry.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DgvInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmsLineEntry.ResumeLayout(False)
        Me.GbRename.ResumeLayout(False)
        Me.GbRename.PerformLayout()
        Me.GbRename2.ResumeLayout(False)
        Me.GBPMatching.ResumeLayout(False)
        CType(Me.DGVPMatches, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
