Partial Class Supplier
    Inherits System.Windows.Forms.Form

    Friend WithEvents TbParameter1 As TextBox
    Friend WithEvents GbName As GroupBox
    Friend WithEvents CmbLastName As ComboBox
    Friend WithEvents CmbFirstName As ComboBox
    Friend WithEvents CmbTitle As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TbCompany As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GbRef As GroupBox
    Friend WithEvents TbCentreRef As TextBox
    Friend WithEvents TbAutoRef As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents GbClose As GroupBox
    Friend WithEvents BtnClose As Button
    Friend WithEvents ListView1 As ListView
    Friend WithEvents gbDuplicate As GroupBox
    Friend WithEvents GbAction As GroupBox
    Friend WithEvents BtnAbandon As Button
    Friend WithEvents BtnContinue As Button
    Friend WithEvents LbDuplicate As ListBox
    Friend WithEvents lblDuplicate As Label
    Friend WithEvents TPDocuments As TabPage
    Friend WithEvents GBDocDelete As GroupBox
    Friend WithEvents BtnDocDelete As Button
    Friend WithEvents GBImport As GroupBox
    Friend WithEvents BtnImportFiles As Button
    Friend WithEvents LblFilesFound As Label
    Friend WithEvents GBDocs As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents BtnChooseFolder As Button
    Friend WithEvents DGVDocs As DataGridView
    Friend WithEvents TbDocsPath As TextBox
    Friend WithEvents GBCreate As GroupBox
    Friend WithEvents BtnCreateDocFolder As Button
    Friend WithEvents RTBImport As RichTextBox
    Friend WithEvents TPHistory As TabPage
    Friend WithEvents GbPrintAll As GroupBox
    Friend WithEvents BtnPrintAll As Button
    Friend WithEvents GbPrint As GroupBox
    Friend WithEvents TbCopies As TextBox
    Friend WithEvents RBCopies2 As RadioButton
    Friend WithEvents RBCopies1 As RadioButton
    Friend WithEvents BtnPrint As Button
    Friend WithEvents BtnCalendar As Button
    Friend WithEvents Label20 As Label
    Friend WithEvents GbHistory As GroupBox
    Friend WithEvents DGVHistory As DataGridView
    Friend WithEvents GbAddRecord As GroupBox
    Friend WithEvents BtnHistoryNew As Button
    Friend WithEvents TPAddresses As TabPage
    Friend WithEvents LblAddressAdd As Label
    Friend WithEvents GbCAddress As GroupBox
    Friend WithEvents PnlGeneral As Panel
    Friend WithEvents PnlAddresses As Panel
    Friend WithEvents PnlHistory As Panel
    Friend WithEvents PnlDocuments As Panel

    'Builds the form's controls, menus and dialogs in their containers
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.gbDuplicate = New System.Windows.Forms.GroupBox()
        Me.lblDuplicate = New System.Windows.Forms.Label()
        Me.LbDuplicate = New System.Windows.Forms.ListBox()
        Me.GbAction = New System.Windows.Forms.GroupBox()
        Me.BtnContinue = New System.Windows.Forms.Button()
        Me.BtnAbandon = New System.Windows.Forms.Button()
        Me.TbParameter1 = New System.Windows.Forms.TextBox()
        Me.GbName = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbTitle = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbFirstName = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbLastName = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TbCompany = New System.Windows.Forms.TextBox()
        Me.GbRef = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TbAutoRef = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TbCentreRef = New System.Windows.Forms.TextBox()
        Me.GbClose = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.LblCreateDate = New System.Windows.Forms.Label()
        Me.LblCreated = New System.Windows.Forms.Label()
        Me.LblCreatedBy = New System.Windows.Forms.Label()
        Me.LblCurrentUser = New System.Windows.Forms.Label()
        Me.LblCurrentUser2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TPGeneral = New System.Windows.Forms.TabPage()
        Me.TPAddresses = New System.Windows.Forms.TabPage()
        Me.TPHistory = New System.Windows.Forms.TabPage()
        Me.TPDocuments = New System.Windows.Forms.TabPage()
        Me.PnlGeneral = New System.Windows.Forms.Panel()
        Me.PnlAddresses = New System.Windows.Forms.Panel()
        Me.PnlHistory = New System.Windows.Forms.Panel()
        Me.PnlDocuments = New System.Windows.Forms.Panel()
        Me.GbAddress = New System.Windows.Forms.GroupBox()
        Me.LblAddress1 = New System.Windows.Forms.Label()
        Me.TbAddress1 = New System.Windows.Forms.TextBox()
        Me.LblAddress2 = New System.Windows.Forms.Label()
        Me.TbAddress2 = New System.Windows.Forms.TextBox()
        Me.LblAddress3 = New System.Windows.Forms.Label()
        Me.TbAddress3 = New System.Windows.Forms.TextBox()
        Me.LblCity = New System.Windows.Forms.Label()
        Me.CmbCity = New System.Windows.Forms.ComboBox()
        Me.LblCounty = New System.Windows.Forms.Label()
        Me.CmbCounty = New System.Windows.Forms.ComboBox()
        Me.LblPostcode = New System.Windows.Forms.Label()
        Me.TbPostcode = New System.Windows.Forms.TextBox()
        Me.LblLabelPrint = New System.Windows.Forms.Label()
        Me.GbConnection = New System.Windows.Forms.GroupBox()
        Me.LblPhone = New System.Windows.Forms.Label()
        Me.TbPhone = New System.Windows.Forms.TextBox()
        Me.LblMobile = New System.Windows.Forms.Label()
        Me.TbMobile = New System.Windows.Forms.TextBox()
        Me.BtnSMS = New System.Windows.Forms.Button()
        Me.LblEmail = New System.Windows.Forms.Label()
        Me.TbEmail = New System.Windows.Forms.TextBox()
        Me.BtnEMail = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TbWebsite = New System.Windows.Forms.TextBox()
        Me.LblMMatch = New System.Windows.Forms.Label()
        Me.GbFormat = New System.Windows.Forms.GroupBox()
        Me.LblMatch1 = New System.Windows.Forms.Label()
        Me.LblMatch2 = New System.Windows.Forms.Label()
        Me.BtnEFContinue = New System.Windows.Forms.Button()
        Me.BtnEFRetry = New System.Windows.Forms.Button()
        Me.GbNotes = New System.Windows.Forms.GroupBox()
        Me.TbNotes = New System.Windows.Forms.TextBox()
        Me.GBContact = New System.Windows.Forms.GroupBox()
        Me.LblLastContact = New System.Windows.Forms.Label()
        Me.DtpLastContact = New System.Windows.Forms.DateTimePicker()
        Me.BtnContact = New System.Windows.Forms.Button()
        Me.CbPermission = New System.Windows.Forms.CheckBox()
        Me.GbAdditional = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CmbCTitle = New System.Windows.Forms.ComboBox()
        Me.CmbCFirstName = New System.Windows.Forms.ComboBox()
        Me.CmbCLastName = New System.Windows.Forms.ComboBox()
        Me.CbDifferentAddress = New System.Windows.Forms.CheckBox()
        Me.LblAddressAdd = New System.Windows.Forms.Label()
        Me.GbCAddress = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TbCAddress1 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TbCAddress2 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TbCAddress3 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CmbCCity = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CmbCCounty = New System.Windows.Forms.ComboBox()
        Me.TbCPostcode = New System.Windows.Forms.TextBox()
        Me.GbConnections = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TbCPhone = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TbCMobile = New System.Windows.Forms.TextBox()
        Me.BtnCSMS = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TbCEmail = New System.Windows.Forms.TextBox()
        Me.gbAAction = New System.Windows.Forms.GroupBox()
        Me.BtnANew = New System.Windows.Forms.Button()
        Me.BtnACancel = New System.Windows.Forms.Button()
        Me.GbARecord = New System.Windows.Forms.GroupBox()
        Me.BtnAFirst = New System.Windows.Forms.Button()
        Me.BtnAPrev = New System.Windows.Forms.Button()
        Me.BtnANext = New System.Windows.Forms.Button()
        Me.BtnALast = New System.Windows.Forms.Button()
        Me.GbHistory = New System.Windows.Forms.GroupBox()
        Me.DGVHistory = New System.Windows.Forms.DataGridView()
        Me.GbAddRecord = New System.Windows.Forms.GroupBox()
        Me.BtnHistoryNew = New System.Windows.Forms.Button()
        Me.GbPrint = New System.Windows.Forms.GroupBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.RBCopies1 = New System.Windows.Forms.RadioButton()
        Me.RBCopies2 = New System.Windows.Forms.RadioButton()
        Me.TbCopies = New System.Windows.Forms.TextBox()
        Me.BtnCalendar = New System.Windows.Forms.Button()
        Me.GbPrintAll = New System.Windows.Forms.GroupBox()
        Me.BtnPrintAll = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.GBDocs = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TbDocsPath = New System.Windows.Forms.TextBox()
        Me.BtnChooseFolder = New System.Windows.Forms.Button()
        Me.DGVDocs = New System.Windows.Forms.DataGridView()
        Me.LblFilesFound = New System.Windows.Forms.Label()
        Me.GBCreate = New System.Windows.Forms.GroupBox()
        Me.BtnCreateDocFolder = New System.Windows.Forms.Button()
        Me.GBImport = New System.Windows.Forms.GroupBox()
        Me.BtnImportFiles = New System.Windows.Forms.Button()
        Me.RTBImport = New System.Windows.Forms.RichTextBox()
        Me.GBDocDelete = New System.Windows.Forms.GroupBox()
        Me.BtnDocDelete = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.X90ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.X90ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.X100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFD = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.DGVHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'gbDuplicate
        Me.gbDuplicate.Controls.Add(Me.lblDuplicate)
        Me.gbDuplicate.Controls.Add(Me.LbDuplicate)
        Me.gbDuplicate.Controls.Add(Me.GbAction)
        Me.gbDuplicate.Visible = False
        Me.gbDuplicate.Location = New System.Drawing.Point(200, 150)
        Me.gbDuplicate.Name = "gbDuplicate"
        Me.gbDuplicate.Size = New System.Drawing.Size(480, 230)
        Me.gbDuplicate.TabIndex = 0
        Me.gbDuplicate.Text = "Possible duplicate"
        'lblDuplicate
        Me.lblDuplicate.Location = New System.Drawing.Point(10, 20)
        Me.lblDuplicate.Name = "lblDuplicate"
        Me.lblDuplicate.Size = New System.Drawing.Size(460, 18)
        Me.lblDuplicate.TabIndex = 0
        Me.lblDuplicate.Text = "A Supplier of this name already exists:"
        'LbDuplicate
        Me.LbDuplicate.Location = New System.Drawing.Point(10, 40)
        Me.LbDuplicate.Name = "LbDuplicate"
        Me.LbDuplicate.Size = New System.Drawing.Size(300, 180)
        Me.LbDuplicate.TabIndex = 1
        'GbAction
        Me.GbAction.Controls.Add(Me.BtnContinue)
        Me.GbAction.Controls.Add(Me.BtnAbandon)
        Me.GbAction.Location = New System.Drawing.Point(320, 40)
        Me.GbAction.Name = "GbAction"
        Me.GbAction.Size = New System.Drawing.Size(150, 110)
        Me.GbAction.TabIndex = 2
        Me.GbAction.Text = "Action"
        'BtnContinue
        Me.BtnContinue.Location = New System.Drawing.Point(10, 20)
        Me.BtnContinue.Name = "BtnContinue"
        Me.BtnContinue.Size = New System.Drawing.Size(130, 35)
        Me.BtnContinue.TabIndex = 0
        Me.BtnContinue.Text = "Continue"
        'BtnAbandon
        Me.BtnAbandon.Location = New System.Drawing.Point(10, 62)
        Me.BtnAbandon.Name = "BtnAbandon"
        Me.BtnAbandon.Size = New System.Drawing.Size(130, 35)
        Me.BtnAbandon.TabIndex = 1
        Me.BtnAbandon.Text = "Abandon"
        'TbParameter1
        Me.TbParameter1.Visible = False
        Me.TbParameter1.Location = New System.Drawing.Point(780, 110)
        Me.TbParameter1.Name = "TbParameter1"
        Me.TbParameter1.Size = New System.Drawing.Size(40, 20)
        Me.TbParameter1.TabIndex = 1
        'GbName
        Me.GbName.Controls.Add(Me.Label1)
        Me.GbName.Controls.Add(Me.CmbTitle)
        Me.GbName.Controls.Add(Me.Label2)
        Me.GbName.Controls.Add(Me.CmbFirstName)
        Me.GbName.Controls.Add(Me.Label3)
        Me.GbName.Controls.Add(Me.CmbLastName)
        Me.GbName.Controls.Add(Me.Label6)
        Me.GbName.Controls.Add(Me.TbCompany)
        Me.GbName.Location = New System.Drawing.Point(10, 5)
        Me.GbName.Name = "GbName"
        Me.GbName.Size = New System.Drawing.Size(420, 125)
        Me.GbName.TabIndex = 2
        Me.GbName.Text = "Name"
        'Label1
        Me.Label1.Location = New System.Drawing.Point(10, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Title"
        'CmbTitle
        Me.CmbTitle.Location = New System.Drawing.Point(90, 19)
        Me.CmbTitle.Name = "CmbTitle"
        Me.CmbTitle.Size = New System.Drawing.Size(90, 21)
        Me.CmbTitle.TabIndex = 1
        'Label2
        Me.Label2.Location = New System.Drawing.Point(10, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "First name"
        'CmbFirstName
        Me.CmbFirstName.Location = New System.Drawing.Point(90, 44)
        Me.CmbFirstName.Name = "CmbFirstName"
        Me.CmbFirstName.Size = New System.Drawing.Size(180, 21)
        Me.CmbFirstName.TabIndex = 3
        'Label3
        Me.Label3.Location = New System.Drawing.Point(10, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Surname"
        'CmbLastName
        Me.CmbLastName.Location = New System.Drawing.Point(90, 69)
        Me.CmbLastName.Name = "CmbLastName"
        Me.CmbLastName.Size = New System.Drawing.Size(250, 21)
        Me.CmbLastName.TabIndex = 5
        'Label6
        Me.Label6.Location = New System.Drawing.Point(10, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 18)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Company"
        'TbCompany
        Me.TbCompany.Location = New System.Drawing.Point(90, 94)
        Me.TbCompany.Name = "TbCompany"
        Me.TbCompany.Size = New System.Drawing.Size(320, 20)
        Me.TbCompany.TabIndex = 7
        'GbRef
        Me.GbRef.Controls.Add(Me.Label4)
        Me.GbRef.Controls.Add(Me.TbAutoRef)
        Me.GbRef.Controls.Add(Me.Label5)
        Me.GbRef.Controls.Add(Me.TbCentreRef)
        Me.GbRef.Location = New System.Drawing.Point(440, 5)
        Me.GbRef.Name = "GbRef"
        Me.GbRef.Size = New System.Drawing.Size(230, 75)
        Me.GbRef.TabIndex = 3
        Me.GbRef.Text = "Reference"
        'Label4
        Me.Label4.Location = New System.Drawing.Point(10, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Auto ref"
        'TbAutoRef
        Me.TbAutoRef.ReadOnly = True
        Me.TbAutoRef.Location = New System.Drawing.Point(85, 19)
        Me.TbAutoRef.Name = "TbAutoRef"
        Me.TbAutoRef.Size = New System.Drawing.Size(135, 20)
        Me.TbAutoRef.TabIndex = 1
        'Label5
        Me.Label5.Location = New System.Drawing.Point(10, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 18)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Our ref"
        'TbCentreRef
        Me.TbCentreRef.Location = New System.Drawing.Point(85, 44)
        Me.TbCentreRef.Name = "TbCentreRef"
        Me.TbCentreRef.Size = New System.Drawing.Size(135, 20)
        Me.TbCentreRef.TabIndex = 3
        'GbClose
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Location = New System.Drawing.Point(680, 5)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(110, 60)
        Me.GbClose.TabIndex = 4
        'BtnClose
        Me.BtnClose.Location = New System.Drawing.Point(10, 15)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(90, 35)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.Text = "Close"
        'lblStatus
        Me.lblStatus.Location = New System.Drawing.Point(440, 85)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(230, 18)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.Text = "Viewing Supplier record"
        'LblCreateDate
        Me.LblCreateDate.Location = New System.Drawing.Point(440, 107)
        Me.LblCreateDate.Name = "LblCreateDate"
        Me.LblCreateDate.Size = New System.Drawing.Size(230, 18)
        Me.LblCreateDate.TabIndex = 6
        Me.LblCreateDate.Text = "Record created:"
        'LblCreated
        Me.LblCreated.Location = New System.Drawing.Point(680, 70)
        Me.LblCreated.Name = "LblCreated"
        Me.LblCreated.Size = New System.Drawing.Size(85, 18)
        Me.LblCreated.TabIndex = 7
        Me.LblCreated.Text = "Created by:"
        'LblCreatedBy
        Me.LblCreatedBy.Location = New System.Drawing.Point(770, 70)
        Me.LblCreatedBy.Name = "LblCreatedBy"
        Me.LblCreatedBy.Size = New System.Drawing.Size(100, 18)
        Me.LblCreatedBy.TabIndex = 8
        'LblCurrentUser
        Me.LblCurrentUser.Location = New System.Drawing.Point(680, 90)
        Me.LblCurrentUser.Name = "LblCurrentUser"
        Me.LblCurrentUser.Size = New System.Drawing.Size(85, 18)
        Me.LblCurrentUser.TabIndex = 9
        Me.LblCurrentUser.Text = "Current user:"
        'LblCurrentUser2
        Me.LblCurrentUser2.Location = New System.Drawing.Point(770, 90)
        Me.LblCurrentUser2.Name = "LblCurrentUser2"
        Me.LblCurrentUser2.Size = New System.Drawing.Size(100, 18)
        Me.LblCurrentUser2.TabIndex = 10
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TPGeneral)
        Me.TabControl1.Controls.Add(Me.TPAddresses)
        Me.TabControl1.Controls.Add(Me.TPHistory)
        Me.TabControl1.Controls.Add(Me.TPDocuments)
        Me.TabControl1.Location = New System.Drawing.Point(10, 135)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(860, 470)
        Me.TabControl1.TabIndex = 11
        'TPGeneral
        Me.TPGeneral.Controls.Add(Me.PnlGeneral)
        Me.TPGeneral.Name = "TPGeneral"
        Me.TPGeneral.TabIndex = 0
        Me.TPGeneral.Text = "General"
        'TPAddresses
        Me.TPAddresses.Controls.Add(Me.PnlAddresses)
        Me.TPAddresses.Name = "TPAddresses"
        Me.TPAddresses.TabIndex = 1
        Me.TPAddresses.Text = "Contacts"
        'TPHistory
        Me.TPHistory.Controls.Add(Me.PnlHistory)
        Me.TPHistory.Name = "TPHistory"
        Me.TPHistory.TabIndex = 2
        Me.TPHistory.Text = "History"
        'TPDocuments
        Me.TPDocuments.Controls.Add(Me.PnlDocuments)
        Me.TPDocuments.Name = "TPDocuments"
        Me.TPDocuments.TabIndex = 3
        Me.TPDocuments.Text = "Documents"
        'PnlGeneral
        Me.PnlGeneral.Controls.Add(Me.GbAddress)
        Me.PnlGeneral.Controls.Add(Me.GbConnection)
        Me.PnlGeneral.Controls.Add(Me.GbFormat)
        Me.PnlGeneral.Controls.Add(Me.GbNotes)
        Me.PnlGeneral.Controls.Add(Me.GBContact)
        Me.PnlGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGeneral.Name = "PnlGeneral"
        Me.PnlGeneral.TabIndex = 0
        'PnlAddresses
        Me.PnlAddresses.Controls.Add(Me.GbAdditional)
        Me.PnlAddresses.Controls.Add(Me.LblAddressAdd)
        Me.PnlAddresses.Controls.Add(Me.GbCAddress)
        Me.PnlAddresses.Controls.Add(Me.GbConnections)
        Me.PnlAddresses.Controls.Add(Me.gbAAction)
        Me.PnlAddresses.Controls.Add(Me.GbARecord)
        Me.PnlAddresses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlAddresses.Name = "PnlAddresses"
        Me.PnlAddresses.TabIndex = 0
        'PnlHistory
        Me.PnlHistory.Controls.Add(Me.GbHistory)
        Me.PnlHistory.Controls.Add(Me.GbAddRecord)
        Me.PnlHistory.Controls.Add(Me.GbPrint)
        Me.PnlHistory.Controls.Add(Me.GbPrintAll)
        Me.PnlHistory.Controls.Add(Me.ListView1)
        Me.PnlHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlHistory.Name = "PnlHistory"
        Me.PnlHistory.TabIndex = 0
        'PnlDocuments
        Me.PnlDocuments.Controls.Add(Me.GBDocs)
        Me.PnlDocuments.Controls.Add(Me.GBCreate)
        Me.PnlDocuments.Controls.Add(Me.GBImport)
        Me.PnlDocuments.Controls.Add(Me.GBDocDelete)
        Me.PnlDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDocuments.Name = "PnlDocuments"
        Me.PnlDocuments.TabIndex = 0
        'GbAddress
        Me.GbAddress.Controls.Add(Me.LblAddress1)
        Me.GbAddress.Controls.Add(Me.TbAddress1)
        Me.GbAddress.Controls.Add(Me.LblAddress2)
        Me.GbAddress.Controls.Add(Me.TbAddress2)
        Me.GbAddress.Controls.Add(Me.LblAddress3)
        Me.GbAddress.Controls.Add(Me.TbAddress3)
        Me.GbAddress.Controls.Add(Me.LblCity)
        Me.GbAddress.Controls.Add(Me.CmbCity)
        Me.GbAddress.Controls.Add(Me.LblCounty)
        Me.GbAddress.Controls.Add(Me.CmbCounty)
        Me.GbAddress.Controls.Add(Me.LblPostcode)
        Me.GbAddress.Controls.Add(Me.TbPostcode)
        Me.GbAddress.Controls.Add(Me.LblLabelPrint)
        Me.GbAddress.Location = New System.Drawing.Point(10, 10)
        Me.GbAddress.Name = "GbAddress"
        Me.GbAddress.Size = New System.Drawing.Size(420, 230)
        Me.GbAddress.TabIndex = 0
        Me.GbAddress.Text = "Address"
        'LblAddress1
        Me.LblAddress1.Location = New System.Drawing.Point(10, 22)
        Me.LblAddress1.Name = "LblAddress1"
        Me.LblAddress1.Size = New System.Drawing.Size(75, 18)
        Me.LblAddress1.TabIndex = 0
        Me.LblAddress1.Text = "Address 1"
        'TbAddress1
        Me.TbAddress1.Location = New System.Drawing.Point(90, 19)
        Me.TbAddress1.Name = "TbAddress1"
        Me.TbAddress1.Size = New System.Drawing.Size(320, 20)
        Me.TbAddress1.TabIndex = 1
        'LblAddress2
        Me.LblAddress2.Location = New System.Drawing.Point(10, 47)
        Me.LblAddress2.Name = "LblAddress2"
        Me.LblAddress2.Size = New System.Drawing.Size(75, 18)
        Me.LblAddress2.TabIndex = 2
        Me.LblAddress2.Text = "Address 2"
        'TbAddress2
        Me.TbAddress2.Location = New System.Drawing.Point(90, 44)
        Me.TbAddress2.Name = "TbAddress2"
        Me.TbAddress2.Size = New System.Drawing.Size(320, 20)
        Me.TbAddress2.TabIndex = 3
        'LblAddress3
        Me.LblAddress3.Location = New System.Drawing.Point(10, 72)
        Me.LblAddress3.Name = "LblAddress3"
        Me.LblAddress3.Size = New System.Drawing.Size(75, 18)
        Me.LblAddress3.TabIndex = 4
        Me.LblAddress3.Text = "Address 3"
        'TbAddress3
        Me.TbAddress3.Location = New System.Drawing.Point(90, 69)
        Me.TbAddress3.Name = "TbAddress3"
        Me.TbAddress3.Size = New System.Drawing.Size(320, 20)
        Me.TbAddress3.TabIndex = 5
        'LblCity
        Me.LblCity.Location = New System.Drawing.Point(10, 97)
        Me.LblCity.Name = "LblCity"
        Me.LblCity.Size = New System.Drawing.Size(75, 18)
        Me.LblCity.TabIndex = 6
        Me.LblCity.Text = "Town/City"
        'CmbCity
        Me.CmbCity.Location = New System.Drawing.Point(90, 94)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.Size = New System.Drawing.Size(200, 21)
        Me.CmbCity.TabIndex = 7
        'LblCounty
        Me.LblCounty.Location = New System.Drawing.Point(10, 122)
        Me.LblCounty.Name = "LblCounty"
        Me.LblCounty.Size = New System.Drawing.Size(75, 18)
        Me.LblCounty.TabIndex = 8
        Me.LblCounty.Text = "County"
        'CmbCounty
        Me.CmbCounty.Location = New System.Drawing.Point(90, 119)
        Me.CmbCounty.Name = "CmbCounty"
        Me.CmbCounty.Size = New System.Drawing.Size(200, 21)
        Me.CmbCounty.TabIndex = 9
        'LblPostcode
        Me.LblPostcode.Location = New System.Drawing.Point(10, 147)
        Me.LblPostcode.Name = "LblPostcode"
        Me.LblPostcode.Size = New System.Drawing.Size(75, 18)
        Me.LblPostcode.TabIndex = 10
        Me.LblPostcode.Text = "Postcode"
        'TbPostcode
        Me.TbPostcode.Location = New System.Drawing.Point(90, 144)
        Me.TbPostcode.Name = "TbPostcode"
        Me.TbPostcode.Size = New System.Drawing.Size(100, 20)
        Me.TbPostcode.TabIndex = 11
        'LblLabelPrint
        Me.LblLabelPrint.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LblLabelPrint.Location = New System.Drawing.Point(90, 180)
        Me.LblLabelPrint.Name = "LblLabelPrint"
        Me.LblLabelPrint.Size = New System.Drawing.Size(200, 18)
        Me.LblLabelPrint.TabIndex = 12
        Me.LblLabelPrint.Text = "Address label (right-click)"
        'GbConnection
        Me.GbConnection.Controls.Add(Me.LblPhone)
        Me.GbConnection.Controls.Add(Me.TbPhone)
        Me.GbConnection.Controls.Add(Me.LblMobile)
        Me.GbConnection.Controls.Add(Me.TbMobile)
        Me.GbConnection.Controls.Add(Me.BtnSMS)
        Me.GbConnection.Controls.Add(Me.LblEmail)
        Me.GbConnection.Controls.Add(Me.TbEmail)
        Me.GbConnection.Controls.Add(Me.BtnEMail)
        Me.GbConnection.Controls.Add(Me.Label8)
        Me.GbConnection.Controls.Add(Me.TbWebsite)
        Me.GbConnection.Controls.Add(Me.LblMMatch)
        Me.GbConnection.Location = New System.Drawing.Point(440, 10)
        Me.GbConnection.Name = "GbConnection"
        Me.GbConnection.Size = New System.Drawing.Size(400, 150)
        Me.GbConnection.TabIndex = 1
        Me.GbConnection.Text = "Connection"
        'LblPhone
        Me.LblPhone.Location = New System.Drawing.Point(10, 22)
        Me.LblPhone.Name = "LblPhone"
        Me.LblPhone.Size = New System.Drawing.Size(60, 18)
        Me.LblPhone.TabIndex = 0
        Me.LblPhone.Text = "Phone"
        'TbPhone
        Me.TbPhone.Location = New System.Drawing.Point(75, 19)
        Me.TbPhone.Name = "TbPhone"
        Me.TbPhone.Size = New System.Drawing.Size(150, 20)
        Me.TbPhone.TabIndex = 1
        'LblMobile
        Me.LblMobile.Location = New System.Drawing.Point(10, 47)
        Me.LblMobile.Name = "LblMobile"
        Me.LblMobile.Size = New System.Drawing.Size(60, 18)
        Me.LblMobile.TabIndex = 2
        Me.LblMobile.Text = "Mobile"
        'TbMobile
        Me.TbMobile.Location = New System.Drawing.Point(75, 44)
        Me.TbMobile.Name = "TbMobile"
        Me.TbMobile.Size = New System.Drawing.Size(150, 20)
        Me.TbMobile.TabIndex = 3
        'BtnSMS
        Me.BtnSMS.Location = New System.Drawing.Point(235, 42)
        Me.BtnSMS.Name = "BtnSMS"
        Me.BtnSMS.Size = New System.Drawing.Size(70, 24)
        Me.BtnSMS.TabIndex = 4
        Me.BtnSMS.Text = "SMS"
        'LblEmail
        Me.LblEmail.Location = New System.Drawing.Point(10, 72)
        Me.LblEmail.Name = "LblEmail"
        Me.LblEmail.Size = New System.Drawing.Size(60, 18)
        Me.LblEmail.TabIndex = 5
        Me.LblEmail.Text = "Email"
        'TbEmail
        Me.TbEmail.Location = New System.Drawing.Point(75, 69)
        Me.TbEmail.Name = "TbEmail"
        Me.TbEmail.Size = New System.Drawing.Size(230, 20)
        Me.TbEmail.TabIndex = 6
        'BtnEMail
        Me.BtnEMail.Location = New System.Drawing.Point(315, 67)
        Me.BtnEMail.Name = "BtnEMail"
        Me.BtnEMail.Size = New System.Drawing.Size(70, 24)
        Me.BtnEMail.TabIndex = 7
        Me.BtnEMail.Text = "Email"
        'Label8
        Me.Label8.Location = New System.Drawing.Point(10, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 18)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Website"
        'TbWebsite
        Me.TbWebsite.Location = New System.Drawing.Point(75, 94)
        Me.TbWebsite.Name = "TbWebsite"
        Me.TbWebsite.Size = New System.Drawing.Size(310, 20)
        Me.TbWebsite.TabIndex = 9
        'LblMMatch
        Me.LblMMatch.Location = New System.Drawing.Point(75, 120)
        Me.LblMMatch.Name = "LblMMatch"
        Me.LblMMatch.Size = New System.Drawing.Size(310, 18)
        Me.LblMMatch.TabIndex = 10
        'GbFormat
        Me.GbFormat.Controls.Add(Me.LblMatch1)
        Me.GbFormat.Controls.Add(Me.LblMatch2)
        Me.GbFormat.Controls.Add(Me.BtnEFContinue)
        Me.GbFormat.Controls.Add(Me.BtnEFRetry)
        Me.GbFormat.Visible = False
        Me.GbFormat.Location = New System.Drawing.Point(440, 165)
        Me.GbFormat.Name = "GbFormat"
        Me.GbFormat.Size = New System.Drawing.Size(400, 80)
        Me.GbFormat.TabIndex = 2
        Me.GbFormat.Text = "Format"
        'LblMatch1
        Me.LblMatch1.Location = New System.Drawing.Point(10, 20)
        Me.LblMatch1.Name = "LblMatch1"
        Me.LblMatch1.Size = New System.Drawing.Size(380, 18)
        Me.LblMatch1.TabIndex = 0
        'LblMatch2
        Me.LblMatch2.Location = New System.Drawing.Point(10, 45)
        Me.LblMatch2.Name = "LblMatch2"
        Me.LblMatch2.Size = New System.Drawing.Size(170, 18)
        Me.LblMatch2.TabIndex = 1
        Me.LblMatch2.Text = "Continue or retry?"
        'BtnEFContinue
        Me.BtnEFContinue.Location = New System.Drawing.Point(190, 42)
        Me.BtnEFContinue.Name = "BtnEFContinue"
        Me.BtnEFContinue.Size = New System.Drawing.Size(90, 26)
        Me.BtnEFContinue.TabIndex = 2
        Me.BtnEFContinue.Text = "Continue"
        'BtnEFRetry
        Me.BtnEFRetry.Location = New System.Drawing.Point(290, 42)
        Me.BtnEFRetry.Name = "BtnEFRetry"
        Me.BtnEFRetry.Size = New System.Drawing.Size(90, 26)
        Me.BtnEFRetry.TabIndex = 3
        Me.BtnEFRetry.Text = "Retry"
        'GbNotes
        Me.GbNotes.Controls.Add(Me.TbNotes)
        Me.GbNotes.Location = New System.Drawing.Point(10, 245)
        Me.GbNotes.Name = "GbNotes"
        Me.GbNotes.Size = New System.Drawing.Size(420, 190)
        Me.GbNotes.TabIndex = 3
        Me.GbNotes.Text = "Notes"
        'TbNotes
        Me.TbNotes.Multiline = True
        Me.TbNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TbNotes.Location = New System.Drawing.Point(10, 20)
        Me.TbNotes.Name = "TbNotes"
        Me.TbNotes.Size = New System.Drawing.Size(400, 160)
        Me.TbNotes.TabIndex = 0
        'GBContact
        Me.GBContact.Controls.Add(Me.LblLastContact)
        Me.GBContact.Controls.Add(Me.DtpLastContact)
        Me.GBContact.Controls.Add(Me.BtnContact)
        Me.GBContact.Controls.Add(Me.CbPermission)
        Me.GBContact.Location = New System.Drawing.Point(440, 250)
        Me.GBContact.Name = "GBContact"
        Me.GBContact.Size = New System.Drawing.Size(400, 100)
        Me.GBContact.TabIndex = 4
        Me.GBContact.Text = "Contact"
        'LblLastContact
        Me.LblLastContact.Location = New System.Drawing.Point(10, 25)
        Me.LblLastContact.Name = "LblLastContact"
        Me.LblLastContact.Size = New System.Drawing.Size(90, 18)
        Me.LblLastContact.TabIndex = 0
        Me.LblLastContact.Text = "Last contact"
        'DtpLastContact
        Me.DtpLastContact.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpLastContact.CustomFormat = "dd/MM/yyyy"
        Me.DtpLastContact.Location = New System.Drawing.Point(105, 22)
        Me.DtpLastContact.Name = "DtpLastContact"
        Me.DtpLastContact.Size = New System.Drawing.Size(120, 20)
        Me.DtpLastContact.TabIndex = 1
        'BtnContact
        Me.BtnContact.Location = New System.Drawing.Point(235, 20)
        Me.BtnContact.Name = "BtnContact"
        Me.BtnContact.Size = New System.Drawing.Size(80, 24)
        Me.BtnContact.TabIndex = 2
        Me.BtnContact.Text = "Today"
        'CbPermission
        Me.CbPermission.Location = New System.Drawing.Point(105, 55)
        Me.CbPermission.Name = "CbPermission"
        Me.CbPermission.Size = New System.Drawing.Size(200, 20)
        Me.CbPermission.TabIndex = 3
        Me.CbPermission.Text = "Permission"
        'GbAdditional
        Me.GbAdditional.Controls.Add(Me.Label26)
        Me.GbAdditional.Controls.Add(Me.CmbCTitle)
        Me.GbAdditional.Controls.Add(Me.CmbCFirstName)
        Me.GbAdditional.Controls.Add(Me.CmbCLastName)
        Me.GbAdditional.Controls.Add(Me.CbDifferentAddress)
        Me.GbAdditional.Location = New System.Drawing.Point(10, 10)
        Me.GbAdditional.Name = "GbAdditional"
        Me.GbAdditional.Size = New System.Drawing.Size(420, 130)
        Me.GbAdditional.TabIndex = 0
        Me.GbAdditional.Text = "Person"
        'Label26
        Me.Label26.Location = New System.Drawing.Point(10, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(400, 18)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Title, first name, surname"
        'CmbCTitle
        Me.CmbCTitle.Location = New System.Drawing.Point(10, 42)
        Me.CmbCTitle.Name = "CmbCTitle"
        Me.CmbCTitle.Size = New System.Drawing.Size(70, 21)
        Me.CmbCTitle.TabIndex = 1
        'CmbCFirstName
        Me.CmbCFirstName.Location = New System.Drawing.Point(85, 42)
        Me.CmbCFirstName.Name = "CmbCFirstName"
        Me.CmbCFirstName.Size = New System.Drawing.Size(130, 21)
        Me.CmbCFirstName.TabIndex = 2
        'CmbCLastName
        Me.CmbCLastName.Location = New System.Drawing.Point(220, 42)
        Me.CmbCLastName.Name = "CmbCLastName"
        Me.CmbCLastName.Size = New System.Drawing.Size(190, 21)
        Me.CmbCLastName.TabIndex = 3
        'CbDifferentAddress
        Me.CbDifferentAddress.Location = New System.Drawing.Point(10, 80)
        Me.CbDifferentAddress.Name = "CbDifferentAddress"
        Me.CbDifferentAddress.Size = New System.Drawing.Size(200, 20)
        Me.CbDifferentAddress.TabIndex = 4
        Me.CbDifferentAddress.Text = "Different address"
        'LblAddressAdd
        Me.LblAddressAdd.Location = New System.Drawing.Point(20, 150)
        Me.LblAddressAdd.Name = "LblAddressAdd"
        Me.LblAddressAdd.Size = New System.Drawing.Size(400, 18)
        Me.LblAddressAdd.TabIndex = 1
        Me.LblAddressAdd.Text = "Address as on the General tab"
        'GbCAddress
        Me.GbCAddress.Controls.Add(Me.Label21)
        Me.GbCAddress.Controls.Add(Me.TbCAddress1)
        Me.GbCAddress.Controls.Add(Me.Label22)
        Me.GbCAddress.Controls.Add(Me.TbCAddress2)
        Me.GbCAddress.Controls.Add(Me.Label23)
        Me.GbCAddress.Controls.Add(Me.TbCAddress3)
        Me.GbCAddress.Controls.Add(Me.Label24)
        Me.GbCAddress.Controls.Add(Me.CmbCCity)
        Me.GbCAddress.Controls.Add(Me.Label25)
        Me.GbCAddress.Controls.Add(Me.CmbCCounty)
        Me.GbCAddress.Controls.Add(Me.TbCPostcode)
        Me.GbCAddress.Visible = False
        Me.GbCAddress.Location = New System.Drawing.Point(10, 145)
        Me.GbCAddress.Name = "GbCAddress"
        Me.GbCAddress.Size = New System.Drawing.Size(420, 155)
        Me.GbCAddress.TabIndex = 2
        Me.GbCAddress.Text = "Address"
        'Label21
        Me.Label21.Location = New System.Drawing.Point(10, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 18)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Address 1"
        'TbCAddress1
        Me.TbCAddress1.Location = New System.Drawing.Point(90, 19)
        Me.TbCAddress1.Name = "TbCAddress1"
        Me.TbCAddress1.Size = New System.Drawing.Size(320, 20)
        Me.TbCAddress1.TabIndex = 1
        'Label22
        Me.Label22.Location = New System.Drawing.Point(10, 47)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 18)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Address 2"
        'TbCAddress2
        Me.TbCAddress2.Location = New System.Drawing.Point(90, 44)
        Me.TbCAddress2.Name = "TbCAddress2"
        Me.TbCAddress2.Size = New System.Drawing.Size(320, 20)
        Me.TbCAddress2.TabIndex = 3
        'Label23
        Me.Label23.Location = New System.Drawing.Point(10, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 18)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Address 3"
        'TbCAddress3
        Me.TbCAddress3.Location = New System.Drawing.Point(90, 69)
        Me.TbCAddress3.Name = "TbCAddress3"
        Me.TbCAddress3.Size = New System.Drawing.Size(320, 20)
        Me.TbCAddress3.TabIndex = 5
        'Label24
        Me.Label24.Location = New System.Drawing.Point(10, 97)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(75, 18)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Town/City"
        'CmbCCity
        Me.CmbCCity.Location = New System.Drawing.Point(90, 94)
        Me.CmbCCity.Name = "CmbCCity"
        Me.CmbCCity.Size = New System.Drawing.Size(200, 21)
        Me.CmbCCity.TabIndex = 7
        'Label25
        Me.Label25.Location = New System.Drawing.Point(10, 116)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(75, 30)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "County / Postcode"
        'CmbCCounty
        Me.CmbCCounty.Location = New System.Drawing.Point(90, 119)
        Me.CmbCCounty.Name = "CmbCCounty"
        Me.CmbCCounty.Size = New System.Drawing.Size(200, 21)
        Me.CmbCCounty.TabIndex = 9
        'TbCPostcode
        Me.TbCPostcode.Location = New System.Drawing.Point(300, 119)
        Me.TbCPostcode.Name = "TbCPostcode"
        Me.TbCPostcode.Size = New System.Drawing.Size(100, 20)
        Me.TbCPostcode.TabIndex = 10
        'GbConnections
        Me.GbConnections.Controls.Add(Me.Label14)
        Me.GbConnections.Controls.Add(Me.TbCPhone)
        Me.GbConnections.Controls.Add(Me.Label15)
        Me.GbConnections.Controls.Add(Me.TbCMobile)
        Me.GbConnections.Controls.Add(Me.BtnCSMS)
        Me.GbConnections.Controls.Add(Me.Label16)
        Me.GbConnections.Controls.Add(Me.TbCEmail)
        Me.GbConnections.Location = New System.Drawing.Point(440, 10)
        Me.GbConnections.Name = "GbConnections"
        Me.GbConnections.Size = New System.Drawing.Size(400, 130)
        Me.GbConnections.TabIndex = 3
        Me.GbConnections.Text = "Connection"
        'Label14
        Me.Label14.Location = New System.Drawing.Point(10, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 18)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Phone"
        'TbCPhone
        Me.TbCPhone.Location = New System.Drawing.Point(75, 19)
        Me.TbCPhone.Name = "TbCPhone"
        Me.TbCPhone.Size = New System.Drawing.Size(150, 20)
        Me.TbCPhone.TabIndex = 1
        'Label15
        Me.Label15.Location = New System.Drawing.Point(10, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 18)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Mobile"
        'TbCMobile
        Me.TbCMobile.Location = New System.Drawing.Point(75, 44)
        Me.TbCMobile.Name = "TbCMobile"
        Me.TbCMobile.Size = New System.Drawing.Size(150, 20)
        Me.TbCMobile.TabIndex = 3
        'BtnCSMS
        Me.BtnCSMS.Location = New System.Drawing.Point(235, 42)
        Me.BtnCSMS.Name = "BtnCSMS"
        Me.BtnCSMS.Size = New System.Drawing.Size(70, 24)
        Me.BtnCSMS.TabIndex = 4
        Me.BtnCSMS.Text = "SMS"
        'Label16
        Me.Label16.Location = New System.Drawing.Point(10, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 18)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Email"
        'TbCEmail
        Me.TbCEmail.Location = New System.Drawing.Point(75, 69)
        Me.TbCEmail.Name = "TbCEmail"
        Me.TbCEmail.Size = New System.Drawing.Size(310, 20)
        Me.TbCEmail.TabIndex = 6
        'gbAAction
        Me.gbAAction.Controls.Add(Me.BtnANew)
        Me.gbAAction.Controls.Add(Me.BtnACancel)
        Me.gbAAction.Location = New System.Drawing.Point(440, 150)
        Me.gbAAction.Name = "gbAAction"
        Me.gbAAction.Size = New System.Drawing.Size(150, 80)
        Me.gbAAction.TabIndex = 4
        Me.gbAAction.Text = "Add Person"
        'BtnANew
        Me.BtnANew.Location = New System.Drawing.Point(10, 20)
        Me.BtnANew.Name = "BtnANew"
        Me.BtnANew.Size = New System.Drawing.Size(130, 50)
        Me.BtnANew.TabIndex = 0
        Me.BtnANew.Text = "New"
        'BtnACancel
        Me.BtnACancel.Location = New System.Drawing.Point(10, 85)
        Me.BtnACancel.Name = "BtnACancel"
        Me.BtnACancel.Size = New System.Drawing.Size(130, 45)
        Me.BtnACancel.TabIndex = 1
        Me.BtnACancel.Text = "Cancel"
        'GbARecord
        Me.GbARecord.Controls.Add(Me.BtnAFirst)
        Me.GbARecord.Controls.Add(Me.BtnAPrev)
        Me.GbARecord.Controls.Add(Me.BtnANext)
        Me.GbARecord.Controls.Add(Me.BtnALast)
        Me.GbARecord.Location = New System.Drawing.Point(600, 150)
        Me.GbARecord.Name = "GbARecord"
        Me.GbARecord.Size = New System.Drawing.Size(240, 80)
        Me.GbARecord.TabIndex = 5
        Me.GbARecord.Text = "Record"
        'BtnAFirst
        Me.BtnAFirst.Location = New System.Drawing.Point(10, 25)
        Me.BtnAFirst.Name = "BtnAFirst"
        Me.BtnAFirst.Size = New System.Drawing.Size(50, 35)
        Me.BtnAFirst.TabIndex = 0
        Me.BtnAFirst.Text = "|<"
        'BtnAPrev
        Me.BtnAPrev.Location = New System.Drawing.Point(65, 25)
        Me.BtnAPrev.Name = "BtnAPrev"
        Me.BtnAPrev.Size = New System.Drawing.Size(50, 35)
        Me.BtnAPrev.TabIndex = 1
        Me.BtnAPrev.Text = "<"
        'BtnANext
        Me.BtnANext.Location = New System.Drawing.Point(120, 25)
        Me.BtnANext.Name = "BtnANext"
        Me.BtnANext.Size = New System.Drawing.Size(50, 35)
        Me.BtnANext.TabIndex = 2
        Me.BtnANext.Text = ">"
        'BtnALast
        Me.BtnALast.Location = New System.Drawing.Point(175, 25)
        Me.BtnALast.Name = "BtnALast"
        Me.BtnALast.Size = New System.Drawing.Size(50, 35)
        Me.BtnALast.TabIndex = 3
        Me.BtnALast.Text = ">|"
        'GbHistory
        Me.GbHistory.Controls.Add(Me.DGVHistory)
        Me.GbHistory.Location = New System.Drawing.Point(10, 5)
        Me.GbHistory.Name = "GbHistory"
        Me.GbHistory.Size = New System.Drawing.Size(830, 260)
        Me.GbHistory.TabIndex = 0
        Me.GbHistory.Text = "History"
        'DGVHistory
        Me.DGVHistory.AllowUserToAddRows = False
        Me.DGVHistory.AllowUserToDeleteRows = False
        Me.DGVHistory.ReadOnly = True
        Me.DGVHistory.RowHeadersVisible = True
        Me.DGVHistory.Location = New System.Drawing.Point(10, 20)
        Me.DGVHistory.Name = "DGVHistory"
        Me.DGVHistory.Size = New System.Drawing.Size(810, 230)
        Me.DGVHistory.TabIndex = 0
        'GbAddRecord
        Me.GbAddRecord.Controls.Add(Me.BtnHistoryNew)
        Me.GbAddRecord.Location = New System.Drawing.Point(10, 270)
        Me.GbAddRecord.Name = "GbAddRecord"
        Me.GbAddRecord.Size = New System.Drawing.Size(150, 70)
        Me.GbAddRecord.TabIndex = 1
        Me.GbAddRecord.Text = "Add record"
        'BtnHistoryNew
        Me.BtnHistoryNew.Location = New System.Drawing.Point(10, 20)
        Me.BtnHistoryNew.Name = "BtnHistoryNew"
        Me.BtnHistoryNew.Size = New System.Drawing.Size(130, 40)
        Me.BtnHistoryNew.TabIndex = 0
        Me.BtnHistoryNew.Text = "New record"
        'GbPrint
        Me.GbPrint.Controls.Add(Me.BtnPrint)
        Me.GbPrint.Controls.Add(Me.Label20)
        Me.GbPrint.Controls.Add(Me.RBCopies1)
        Me.GbPrint.Controls.Add(Me.RBCopies2)
        Me.GbPrint.Controls.Add(Me.TbCopies)
        Me.GbPrint.Controls.Add(Me.BtnCalendar)
        Me.GbPrint.Location = New System.Drawing.Point(170, 270)
        Me.GbPrint.Name = "GbPrint"
        Me.GbPrint.Size = New System.Drawing.Size(440, 70)
        Me.GbPrint.TabIndex = 2
        Me.GbPrint.Text = "Print"
        'BtnPrint
        Me.BtnPrint.Location = New System.Drawing.Point(10, 20)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(90, 40)
        Me.BtnPrint.TabIndex = 0
        Me.BtnPrint.Text = "Print"
        'Label20
        Me.Label20.Location = New System.Drawing.Point(110, 30)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 18)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Copies"
        'RBCopies1
        Me.RBCopies1.Checked = True
        Me.RBCopies1.Location = New System.Drawing.Point(160, 28)
        Me.RBCopies1.Name = "RBCopies1"
        Me.RBCopies1.Size = New System.Drawing.Size(40, 20)
        Me.RBCopies1.TabIndex = 2
        Me.RBCopies1.Text = "1"
        'RBCopies2
        Me.RBCopies2.Location = New System.Drawing.Point(205, 28)
        Me.RBCopies2.Name = "RBCopies2"
        Me.RBCopies2.Size = New System.Drawing.Size(40, 20)
        Me.RBCopies2.TabIndex = 3
        Me.RBCopies2.Text = "2"
        'TbCopies
        Me.TbCopies.Location = New System.Drawing.Point(250, 27)
        Me.TbCopies.Name = "TbCopies"
        Me.TbCopies.Size = New System.Drawing.Size(40, 20)
        Me.TbCopies.TabIndex = 4
        'BtnCalendar
        Me.BtnCalendar.Location = New System.Drawing.Point(310, 20)
        Me.BtnCalendar.Name = "BtnCalendar"
        Me.BtnCalendar.Size = New System.Drawing.Size(120, 40)
        Me.BtnCalendar.TabIndex = 5
        Me.BtnCalendar.Text = "Calendar"
        'GbPrintAll
        Me.GbPrintAll.Controls.Add(Me.BtnPrintAll)
        Me.GbPrintAll.Location = New System.Drawing.Point(620, 270)
        Me.GbPrintAll.Name = "GbPrintAll"
        Me.GbPrintAll.Size = New System.Drawing.Size(150, 70)
        Me.GbPrintAll.TabIndex = 3
        Me.GbPrintAll.Text = "Print all"
        'BtnPrintAll
        Me.BtnPrintAll.Location = New System.Drawing.Point(10, 20)
        Me.BtnPrintAll.Name = "BtnPrintAll"
        Me.BtnPrintAll.Size = New System.Drawing.Size(130, 40)
        Me.BtnPrintAll.TabIndex = 0
        Me.BtnPrintAll.Text = "Print all"
        'ListView1
        Me.ListView1.Location = New System.Drawing.Point(10, 345)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(830, 90)
        Me.ListView1.TabIndex = 4
        'GBDocs
        Me.GBDocs.Controls.Add(Me.Label7)
        Me.GBDocs.Controls.Add(Me.TbDocsPath)
        Me.GBDocs.Controls.Add(Me.BtnChooseFolder)
        Me.GBDocs.Controls.Add(Me.DGVDocs)
        Me.GBDocs.Controls.Add(Me.LblFilesFound)
        Me.GBDocs.Location = New System.Drawing.Point(10, 5)
        Me.GBDocs.Name = "GBDocs"
        Me.GBDocs.Size = New System.Drawing.Size(560, 430)
        Me.GBDocs.TabIndex = 0
        Me.GBDocs.Text = "Documents"
        'Label7
        Me.Label7.Location = New System.Drawing.Point(10, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 18)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Folder"
        'TbDocsPath
        Me.TbDocsPath.Location = New System.Drawing.Point(65, 19)
        Me.TbDocsPath.Name = "TbDocsPath"
        Me.TbDocsPath.Size = New System.Drawing.Size(440, 20)
        Me.TbDocsPath.TabIndex = 1
        'BtnChooseFolder
        Me.BtnChooseFolder.Location = New System.Drawing.Point(510, 17)
        Me.BtnChooseFolder.Name = "BtnChooseFolder"
        Me.BtnChooseFolder.Size = New System.Drawing.Size(40, 24)
        Me.BtnChooseFolder.TabIndex = 2
        Me.BtnChooseFolder.Text = "..."
        'DGVDocs
        Me.DGVDocs.AllowUserToAddRows = False
        Me.DGVDocs.AllowUserToDeleteRows = False
        Me.DGVDocs.ReadOnly = True
        Me.DGVDocs.MultiSelect = True
        Me.DGVDocs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVDocs.Location = New System.Drawing.Point(10, 48)
        Me.DGVDocs.Name = "DGVDocs"
        Me.DGVDocs.Size = New System.Drawing.Size(540, 350)
        Me.DGVDocs.TabIndex = 3
        'LblFilesFound
        Me.LblFilesFound.Location = New System.Drawing.Point(10, 405)
        Me.LblFilesFound.Name = "LblFilesFound"
        Me.LblFilesFound.Size = New System.Drawing.Size(300, 18)
        Me.LblFilesFound.TabIndex = 4
        Me.LblFilesFound.Text = "Files found:  0"
        'GBCreate
        Me.GBCreate.Controls.Add(Me.BtnCreateDocFolder)
        Me.GBCreate.Location = New System.Drawing.Point(580, 5)
        Me.GBCreate.Name = "GBCreate"
        Me.GBCreate.Size = New System.Drawing.Size(260, 65)
        Me.GBCreate.TabIndex = 1
        Me.GBCreate.Text = "Folder"
        'BtnCreateDocFolder
        Me.BtnCreateDocFolder.Location = New System.Drawing.Point(10, 20)
        Me.BtnCreateDocFolder.Name = "BtnCreateDocFolder"
        Me.BtnCreateDocFolder.Size = New System.Drawing.Size(240, 35)
        Me.BtnCreateDocFolder.TabIndex = 0
        Me.BtnCreateDocFolder.Text = "Create Supplier folder"
        'GBImport
        Me.GBImport.Controls.Add(Me.BtnImportFiles)
        Me.GBImport.Controls.Add(Me.RTBImport)
        Me.GBImport.Location = New System.Drawing.Point(580, 75)
        Me.GBImport.Name = "GBImport"
        Me.GBImport.Size = New System.Drawing.Size(260, 240)
        Me.GBImport.TabIndex = 2
        Me.GBImport.Text = "Import"
        'BtnImportFiles
        Me.BtnImportFiles.Location = New System.Drawing.Point(10, 20)
        Me.BtnImportFiles.Name = "BtnImportFiles"
        Me.BtnImportFiles.Size = New System.Drawing.Size(240, 35)
        Me.BtnImportFiles.TabIndex = 0
        Me.BtnImportFiles.Text = "Import files"
        'RTBImport
        Me.RTBImport.Location = New System.Drawing.Point(10, 60)
        Me.RTBImport.Name = "RTBImport"
        Me.RTBImport.Size = New System.Drawing.Size(240, 170)
        Me.RTBImport.TabIndex = 1
        'GBDocDelete
        Me.GBDocDelete.Controls.Add(Me.BtnDocDelete)
        Me.GBDocDelete.Location = New System.Drawing.Point(580, 320)
        Me.GBDocDelete.Name = "GBDocDelete"
        Me.GBDocDelete.Size = New System.Drawing.Size(260, 65)
        Me.GBDocDelete.TabIndex = 3
        Me.GBDocDelete.Text = "Delete"
        'BtnDocDelete
        Me.BtnDocDelete.Location = New System.Drawing.Point(10, 20)
        Me.BtnDocDelete.Name = "BtnDocDelete"
        Me.BtnDocDelete.Size = New System.Drawing.Size(240, 35)
        Me.BtnDocDelete.TabIndex = 0
        Me.BtnDocDelete.Text = "Delete selected file(s)"
        'ErrorProvider1
        Me.ErrorProvider1.ContainerControl = Me
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.X90ToolStripMenuItem, Me.X90ToolStripMenuItem1, Me.X100ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Print label"
        'X90ToolStripMenuItem
        Me.X90ToolStripMenuItem.Name = "X90ToolStripMenuItem"
        Me.X90ToolStripMenuItem.Text = "29 x 90"
        'X90ToolStripMenuItem1
        Me.X90ToolStripMenuItem1.Name = "X90ToolStripMenuItem1"
        Me.X90ToolStripMenuItem1.Text = "38 x 90"
        'X100ToolStripMenuItem
        Me.X100ToolStripMenuItem.Name = "X100ToolStripMenuItem"
        Me.X100ToolStripMenuItem.Text = "62 x 100"
        'Supplier
        Me.ClientSize = New System.Drawing.Size(880, 615)
        Me.Controls.Add(Me.gbDuplicate)
        Me.Controls.Add(Me.TbParameter1)
        Me.Controls.Add(Me.GbName)
        Me.Controls.Add(Me.GbRef)
        Me.Controls.Add(Me.GbClose)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.LblCreateDate)
        Me.Controls.Add(Me.LblCreated)
        Me.Controls.Add(Me.LblCreatedBy)
        Me.Controls.Add(Me.LblCurrentUser)
        Me.Controls.Add(Me.LblCurrentUser2)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Supplier"
        Me.Text = "Supplier"
        CType(Me.DGVHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
