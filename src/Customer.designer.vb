Partial Class Customer
    Inherits System.Windows.Forms.Form

    Friend WithEvents TbParameter1 As System.Windows.Forms.TextBox
    Friend WithEvents GbName As System.Windows.Forms.GroupBox
    Friend WithEvents TbCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GbRef As System.Windows.Forms.GroupBox
    Friend WithEvents TbCentreRef As System.Windows.Forms.TextBox
    Friend WithEvents TbAutoRef As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GbClose As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TPGeneral As System.Windows.Forms.TabPage
    Friend WithEvents TPAddresses As TabPage
    Friend WithEvents TPInvoices As TabPage
    Friend WithEvents TPHistory As System.Windows.Forms.TabPage
    Friend WithEvents CmbTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblAddress1 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents GbAddress As GroupBox
    Friend WithEvents GbNotes As System.Windows.Forms.GroupBox
    Friend WithEvents TbNotes As System.Windows.Forms.TextBox
    Friend WithEvents GbConnection As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSMS As System.Windows.Forms.Button
    Friend WithEvents TbEmail As System.Windows.Forms.TextBox
    Friend WithEvents TbMobile As System.Windows.Forms.TextBox
    Friend WithEvents TbPhone As System.Windows.Forms.TextBox
    Friend WithEvents LblEmail As System.Windows.Forms.Label
    Friend WithEvents LblMobile As System.Windows.Forms.Label
    Friend WithEvents LblPhone As System.Windows.Forms.Label
    Friend WithEvents TbPostcode As System.Windows.Forms.TextBox
    Friend WithEvents TbAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents TbAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents TbAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents LblPostcode As System.Windows.Forms.Label
    Friend WithEvents LblCounty As System.Windows.Forms.Label
    Friend WithEvents LblCity As System.Windows.Forms.Label
    Friend WithEvents LblAddress3 As System.Windows.Forms.Label
    Friend WithEvents LblAddress2 As System.Windows.Forms.Label
    Friend WithEvents gbAAction As System.Windows.Forms.GroupBox
    Friend WithEvents BtnANew As System.Windows.Forms.Button
    Friend WithEvents GbARecord As System.Windows.Forms.GroupBox
    Friend WithEvents BtnALast As System.Windows.Forms.Button
    Friend WithEvents BtnANext As System.Windows.Forms.Button
    Friend WithEvents BtnAPrev As System.Windows.Forms.Button
    Friend WithEvents BtnAFirst As System.Windows.Forms.Button
    Friend WithEvents GbConnections As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCSMS As System.Windows.Forms.Button
    Friend WithEvents TbCEmail As System.Windows.Forms.TextBox

    ' Each tab page holds its groups in one panel: Mono raises a page's Enter again whenever the
    ' focus moves between two of the page's groups, and the panel between them stops that.
    Friend WithEvents PnlGeneral As System.Windows.Forms.Panel
    Friend WithEvents PnlAddresses As System.Windows.Forms.Panel
    Friend WithEvents PnlHistory As System.Windows.Forms.Panel
    Friend WithEvents PnlQuotes As System.Windows.Forms.Panel
    Friend WithEvents PnlInvoices As System.Windows.Forms.Panel
    Friend WithEvents PnlPayments As System.Windows.Forms.Panel
    Friend WithEvents PnlDocuments As System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GbName = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbTitle = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbFirstName = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbLastName = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TbCompany = New System.Windows.Forms.TextBox()
        Me.GbRef = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TbAutoRef = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TbCentreRef = New System.Windows.Forms.TextBox()
        Me.GbClose = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.gbDuplicate = New System.Windows.Forms.GroupBox()
        Me.lblDuplicate = New System.Windows.Forms.Label()
        Me.LbDuplicate = New System.Windows.Forms.ListBox()
        Me.GbAction = New System.Windows.Forms.GroupBox()
        Me.BtnContinue = New System.Windows.Forms.Button()
        Me.BtnAbandon = New System.Windows.Forms.Button()
        Me.TbParameter1 = New System.Windows.Forms.TextBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.LblCreateDate = New System.Windows.Forms.Label()
        Me.LblCreated = New System.Windows.Forms.Label()
        Me.LblCreatedBy = New System.Windows.Forms.Label()
        Me.LblCurrentUser = New System.Windows.Forms.Label()
        Me.LblCurrentUser2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TPGeneral = New System.Windows.Forms.TabPage()
        Me.PnlGeneral = New System.Windows.Forms.Panel()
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
        Me.LblMMatch = New System.Windows.Forms.Label()
        Me.LblMobile = New System.Windows.Forms.Label()
        Me.TbMobile = New System.Windows.Forms.TextBox()
        Me.BtnSMS = New System.Windows.Forms.Button()
        Me.LblEmail = New System.Windows.Forms.Label()
        Me.TbEmail = New System.Windows.Forms.TextBox()
        Me.BtnEMail = New System.Windows.Forms.Button()
        Me.GBContact = New System.Windows.Forms.GroupBox()
        Me.LblLastContact = New System.Windows.Forms.Label()
        Me.DtpLastContact = New System.Windows.Forms.DateTimePicker()
        Me.BtnContact = New System.Windows.Forms.Button()
        Me.CbPermission = New System.Windows.Forms.CheckBox()
        Me.CbStop = New System.Windows.Forms.CheckBox()
        Me.GbFormat = New System.Windows.Forms.GroupBox()
        Me.LblMatch1 = New System.Windows.Forms.Label()
        Me.LblMatch2 = New System.Windows.Forms.Label()
        Me.BtnEFRetry = New System.Windows.Forms.Button()
        Me.BtnEFContinue = New System.Windows.Forms.Button()
        Me.GbNotes = New System.Windows.Forms.GroupBox()
        Me.TbNotes = New System.Windows.Forms.TextBox()
        Me.TPAddresses = New System.Windows.Forms.TabPage()
        Me.PnlAddresses = New System.Windows.Forms.Panel()
        Me.GbAdditional = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CmbCTitle = New System.Windows.Forms.ComboBox()
        Me.CmbCFirstName = New System.Windows.Forms.ComboBox()
        Me.CmbCLastName = New System.Windows.Forms.ComboBox()
        Me.CbDifferentAddress = New System.Windows.Forms.CheckBox()
        Me.GbConnections = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TbCPhone = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TbCMobile = New System.Windows.Forms.TextBox()
        Me.BtnCSMS = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TbCEmail = New System.Windows.Forms.TextBox()
        Me.GbCAddress = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TbCAddress1 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TbCAddress2 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TbCAddress3 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CmbCCity = New System.Windows.Forms.ComboBox()
        Me.CmbCCounty = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TbCPostcode = New System.Windows.Forms.TextBox()
        Me.gbAAction = New System.Windows.Forms.GroupBox()
        Me.BtnANew = New System.Windows.Forms.Button()
        Me.BtnACancel = New System.Windows.Forms.Button()
        Me.GbARecord = New System.Windows.Forms.GroupBox()
        Me.BtnAFirst = New System.Windows.Forms.Button()
        Me.BtnAPrev = New System.Windows.Forms.Button()
        Me.BtnANext = New System.Windows.Forms.Button()
        Me.BtnALast = New System.Windows.Forms.Button()
        Me.LblAddressAdd = New System.Windows.Forms.Label()
        Me.TPHistory = New System.Windows.Forms.TabPage()
        Me.PnlHistory = New System.Windows.Forms.Panel()
        Me.GbAddRecord = New System.Windows.Forms.GroupBox()
        Me.BtnHistoryNew = New System.Windows.Forms.Button()
        Me.GbPrint = New System.Windows.Forms.GroupBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.TbCopies = New System.Windows.Forms.TextBox()
        Me.RBCopies1 = New System.Windows.Forms.RadioButton()
        Me.RBCopies2 = New System.Windows.Forms.RadioButton()
        Me.GbPrintAll = New System.Windows.Forms.GroupBox()
        Me.BtnPrintAll = New System.Windows.Forms.Button()
        Me.BtnCalendar = New System.Windows.Forms.Button()
        Me.GbHistory = New System.Windows.Forms.GroupBox()
        Me.DGVHistory = New System.Windows.Forms.DataGridView()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblGridKey = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.TpQuotes = New System.Windows.Forms.TabPage()
        Me.PnlQuotes = New System.Windows.Forms.Panel()
        Me.GbQuoteAdd = New System.Windows.Forms.GroupBox()
        Me.BtnQuoteAdd = New System.Windows.Forms.Button()
        Me.GbConvert = New System.Windows.Forms.GroupBox()
        Me.BtnConvertQ = New System.Windows.Forms.Button()
        Me.LblCurrentQuote = New System.Windows.Forms.Label()
        Me.GbQuotes = New System.Windows.Forms.GroupBox()
        Me.DGVQuote = New System.Windows.Forms.DataGridView()
        Me.TPInvoices = New System.Windows.Forms.TabPage()
        Me.PnlInvoices = New System.Windows.Forms.Panel()
        Me.GbInvoiceAdd = New System.Windows.Forms.GroupBox()
        Me.BtnInvoiceAdd = New System.Windows.Forms.Button()
        Me.GbStatement = New System.Windows.Forms.GroupBox()
        Me.BtnStatement = New System.Windows.Forms.Button()
        Me.LblCurrentInvoice = New System.Windows.Forms.Label()
        Me.GbInvoices = New System.Windows.Forms.GroupBox()
        Me.DGVInvoice = New System.Windows.Forms.DataGridView()
        Me.TPPayments = New System.Windows.Forms.TabPage()
        Me.PnlPayments = New System.Windows.Forms.Panel()
        Me.GbPayment = New System.Windows.Forms.GroupBox()
        Me.LblPaymentAmount = New System.Windows.Forms.Label()
        Me.TbPayment = New System.Windows.Forms.TextBox()
        Me.GbDatePaid = New System.Windows.Forms.GroupBox()
        Me.DtpDatePaid = New System.Windows.Forms.DateTimePicker()
        Me.GbPaymentAdd = New System.Windows.Forms.GroupBox()
        Me.BtnPaymentAdd = New System.Windows.Forms.Button()
        Me.GbFilter = New System.Windows.Forms.GroupBox()
        Me.RbFilter1 = New System.Windows.Forms.RadioButton()
        Me.RbFilter2 = New System.Windows.Forms.RadioButton()
        Me.GbPaymentView = New System.Windows.Forms.GroupBox()
        Me.BtnPaymentView = New System.Windows.Forms.Button()
        Me.LblUnpaidStatus = New System.Windows.Forms.Label()
        Me.GbPaymentInvoices = New System.Windows.Forms.GroupBox()
        Me.DGVPayment = New System.Windows.Forms.DataGridView()
        Me.LblPaymentStatus = New System.Windows.Forms.Label()
        Me.LblPink = New System.Windows.Forms.Label()
        Me.TPDocuments = New System.Windows.Forms.TabPage()
        Me.PnlDocuments = New System.Windows.Forms.Panel()
        Me.GBCreate = New System.Windows.Forms.GroupBox()
        Me.BtnCreateDocFolder = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TbDocsPath = New System.Windows.Forms.TextBox()
        Me.BtnChooseFolder = New System.Windows.Forms.Button()
        Me.GBDocs = New System.Windows.Forms.GroupBox()
        Me.DGVDocs = New System.Windows.Forms.DataGridView()
        Me.LblFilesFound = New System.Windows.Forms.Label()
        Me.GBImport = New System.Windows.Forms.GroupBox()
        Me.BtnImportFiles = New System.Windows.Forms.Button()
        Me.RTBImport = New System.Windows.Forms.RichTextBox()
        Me.GBDocDelete = New System.Windows.Forms.GroupBox()
        Me.BtnDocDelete = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.X90ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.X90ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.X100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMAttachToEmail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFD = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.GbName.SuspendLayout()
        Me.GbRef.SuspendLayout()
        Me.GbClose.SuspendLayout()
        Me.gbDuplicate.SuspendLayout()
        Me.GbAction.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TPGeneral.SuspendLayout()
        Me.PnlGeneral.SuspendLayout()
        Me.GbAddress.SuspendLayout()
        Me.GbConnection.SuspendLayout()
        Me.GBContact.SuspendLayout()
        Me.GbFormat.SuspendLayout()
        Me.GbNotes.SuspendLayout()
        Me.TPAddresses.SuspendLayout()
        Me.PnlAddresses.SuspendLayout()
        Me.GbAdditional.SuspendLayout()
        Me.GbConnections.SuspendLayout()
        Me.GbCAddress.SuspendLayout()
        Me.gbAAction.SuspendLayout()
        Me.GbARecord.SuspendLayout()
        Me.TPHistory.SuspendLayout()
        Me.PnlHistory.SuspendLayout()
        Me.GbAddRecord.SuspendLayout()
        Me.GbPrint.SuspendLayout()
        Me.GbPrintAll.SuspendLayout()
        Me.GbHistory.SuspendLayout()
        Me.TpQuotes.SuspendLayout()
        Me.PnlQuotes.SuspendLayout()
        Me.GbQuoteAdd.SuspendLayout()
        Me.GbConvert.SuspendLayout()
        Me.GbQuotes.SuspendLayout()
        Me.TPInvoices.SuspendLayout()
        Me.PnlInvoices.SuspendLayout()
        Me.GbInvoiceAdd.SuspendLayout()
        Me.GbStatement.SuspendLayout()
        Me.GbInvoices.SuspendLayout()
        Me.TPPayments.SuspendLayout()
        Me.PnlPayments.SuspendLayout()
        Me.GbPayment.SuspendLayout()
        Me.GbDatePaid.SuspendLayout()
        Me.GbPaymentAdd.SuspendLayout()
        Me.GbFilter.SuspendLayout()
        Me.GbPaymentView.SuspendLayout()
        Me.GbPaymentInvoices.SuspendLayout()
        Me.TPDocuments.SuspendLayout()
        Me.PnlDocuments.SuspendLayout()
        Me.GBCreate.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GBDocs.SuspendLayout()
        Me.GBImport.SuspendLayout()
        Me.GBDocDelete.SuspendLayout()
        CType(Me.DGVHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVQuote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GbName
        '
        Me.GbName.Controls.Add(Me.Label6)
        Me.GbName.Controls.Add(Me.CmbTitle)
        Me.GbName.Controls.Add(Me.Label1)
        Me.GbName.Controls.Add(Me.CmbFirstName)
        Me.GbName.Controls.Add(Me.Label2)
        Me.GbName.Controls.Add(Me.CmbLastName)
        Me.GbName.Controls.Add(Me.Label3)
        Me.GbName.Controls.Add(Me.TbCompany)
        Me.GbName.Location = New System.Drawing.Point(8, 4)
        Me.GbName.Name = "GbName"
        Me.GbName.Size = New System.Drawing.Size(300, 128)
        Me.GbName.Text = "Name"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 15)
        Me.Label6.Text = "Title"
        '
        'CmbTitle
        '
        Me.CmbTitle.Location = New System.Drawing.Point(80, 19)
        Me.CmbTitle.Name = "CmbTitle"
        Me.CmbTitle.Size = New System.Drawing.Size(90, 21)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 15)
        Me.Label1.Text = "First name"
        '
        'CmbFirstName
        '
        Me.CmbFirstName.Location = New System.Drawing.Point(80, 46)
        Me.CmbFirstName.Name = "CmbFirstName"
        Me.CmbFirstName.Size = New System.Drawing.Size(210, 21)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 15)
        Me.Label2.Text = "Surname"
        '
        'CmbLastName
        '
        Me.CmbLastName.Location = New System.Drawing.Point(80, 73)
        Me.CmbLastName.Name = "CmbLastName"
        Me.CmbLastName.Size = New System.Drawing.Size(210, 21)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 15)
        Me.Label3.Text = "Company"
        '
        'TbCompany
        '
        Me.TbCompany.Location = New System.Drawing.Point(80, 100)
        Me.TbCompany.Name = "TbCompany"
        Me.TbCompany.Size = New System.Drawing.Size(210, 20)
        '
        'GbRef
        '
        Me.GbRef.Controls.Add(Me.Label4)
        Me.GbRef.Controls.Add(Me.TbAutoRef)
        Me.GbRef.Controls.Add(Me.Label5)
        Me.GbRef.Controls.Add(Me.TbCentreRef)
        Me.GbRef.Location = New System.Drawing.Point(314, 4)
        Me.GbRef.Name = "GbRef"
        Me.GbRef.Size = New System.Drawing.Size(190, 74)
        Me.GbRef.Text = "Reference"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 15)
        Me.Label4.Text = "Our Ref"
        '
        'TbAutoRef
        '
        Me.TbAutoRef.Location = New System.Drawing.Point(88, 19)
        Me.TbAutoRef.Name = "TbAutoRef"
        Me.TbAutoRef.Size = New System.Drawing.Size(94, 20)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 15)
        Me.Label5.Text = "Centre Ref"
        '
        'TbCentreRef
        '
        Me.TbCentreRef.Location = New System.Drawing.Point(88, 45)
        Me.TbCentreRef.Name = "TbCentreRef"
        Me.TbCentreRef.Size = New System.Drawing.Size(94, 20)
        '
        'GbClose
        '
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Location = New System.Drawing.Point(510, 4)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(70, 74)
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(10, 20)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(50, 40)
        Me.BtnClose.Text = "Close"
        '
        'gbDuplicate
        '
        Me.gbDuplicate.Controls.Add(Me.lblDuplicate)
        Me.gbDuplicate.Controls.Add(Me.LbDuplicate)
        Me.gbDuplicate.Controls.Add(Me.GbAction)
        Me.gbDuplicate.Location = New System.Drawing.Point(586, 4)
        Me.gbDuplicate.Name = "gbDuplicate"
        Me.gbDuplicate.Size = New System.Drawing.Size(196, 128)
        Me.gbDuplicate.Text = "Duplicate?"
        Me.gbDuplicate.Visible = False
        '
        'lblDuplicate
        '
        Me.lblDuplicate.Location = New System.Drawing.Point(6, 16)
        Me.lblDuplicate.Name = "lblDuplicate"
        Me.lblDuplicate.Size = New System.Drawing.Size(184, 15)
        Me.lblDuplicate.Text = "Name already on file:"
        '
        'LbDuplicate
        '
        Me.LbDuplicate.Location = New System.Drawing.Point(6, 32)
        Me.LbDuplicate.Name = "LbDuplicate"
        Me.LbDuplicate.Size = New System.Drawing.Size(184, 54)
        '
        'GbAction
        '
        Me.GbAction.Controls.Add(Me.BtnContinue)
        Me.GbAction.Controls.Add(Me.BtnAbandon)
        Me.GbAction.Location = New System.Drawing.Point(6, 86)
        Me.GbAction.Name = "GbAction"
        Me.GbAction.Size = New System.Drawing.Size(184, 38)
        '
        'BtnContinue
        '
        Me.BtnContinue.Location = New System.Drawing.Point(6, 10)
        Me.BtnContinue.Name = "BtnContinue"
        Me.BtnContinue.Size = New System.Drawing.Size(83, 24)
        Me.BtnContinue.Text = "Continue"
        '
        'BtnAbandon
        '
        Me.BtnAbandon.Location = New System.Drawing.Point(95, 10)
        Me.BtnAbandon.Name = "BtnAbandon"
        Me.BtnAbandon.Size = New System.Drawing.Size(83, 24)
        Me.BtnAbandon.Text = "Abandon"
        '
        'TbParameter1
        '
        Me.TbParameter1.Location = New System.Drawing.Point(314, 84)
        Me.TbParameter1.Name = "TbParameter1"
        Me.TbParameter1.Size = New System.Drawing.Size(60, 20)
        Me.TbParameter1.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(8, 138)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(290, 16)
        Me.lblStatus.Text = ""
        '
        'LblCreateDate
        '
        Me.LblCreateDate.Location = New System.Drawing.Point(300, 138)
        Me.LblCreateDate.Name = "LblCreateDate"
        Me.LblCreateDate.Size = New System.Drawing.Size(170, 16)
        Me.LblCreateDate.Text = ""
        '
        'LblCreated
        '
        Me.LblCreated.Location = New System.Drawing.Point(472, 138)
        Me.LblCreated.Name = "LblCreated"
        Me.LblCreated.Size = New System.Drawing.Size(66, 16)
        Me.LblCreated.Text = "Created by:"
        '
        'LblCreatedBy
        '
        Me.LblCreatedBy.Location = New System.Drawing.Point(540, 138)
        Me.LblCreatedBy.Name = "LblCreatedBy"
        Me.LblCreatedBy.Size = New System.Drawing.Size(70, 16)
        Me.LblCreatedBy.Text = ""
        '
        'LblCurrentUser
        '
        Me.LblCurrentUser.Location = New System.Drawing.Point(612, 138)
        Me.LblCurrentUser.Name = "LblCurrentUser"
        Me.LblCurrentUser.Size = New System.Drawing.Size(80, 16)
        Me.LblCurrentUser.Text = "Current user:"
        '
        'LblCurrentUser2
        '
        Me.LblCurrentUser2.Location = New System.Drawing.Point(694, 138)
        Me.LblCurrentUser2.Name = "LblCurrentUser2"
        Me.LblCurrentUser2.Size = New System.Drawing.Size(88, 16)
        Me.LblCurrentUser2.Text = ""
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TPGeneral)
        Me.TabControl1.Controls.Add(Me.TPAddresses)
        Me.TabControl1.Controls.Add(Me.TPHistory)
        Me.TabControl1.Controls.Add(Me.TpQuotes)
        Me.TabControl1.Controls.Add(Me.TPInvoices)
        Me.TabControl1.Controls.Add(Me.TPPayments)
        Me.TabControl1.Controls.Add(Me.TPDocuments)
        Me.TabControl1.Location = New System.Drawing.Point(8, 158)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(774, 396)
        '
        'TPGeneral
        '
        Me.TPGeneral.Controls.Add(Me.PnlGeneral)
        Me.TPGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TPGeneral.Name = "TPGeneral"
        Me.TPGeneral.Size = New System.Drawing.Size(766, 370)
        Me.TPGeneral.Text = "General"
        '
        'PnlGeneral
        '
        Me.PnlGeneral.Controls.Add(Me.GbAddress)
        Me.PnlGeneral.Controls.Add(Me.GbConnection)
        Me.PnlGeneral.Controls.Add(Me.GBContact)
        Me.PnlGeneral.Controls.Add(Me.CbStop)
        Me.PnlGeneral.Controls.Add(Me.GbFormat)
        Me.PnlGeneral.Controls.Add(Me.GbNotes)
        Me.PnlGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGeneral.Location = New System.Drawing.Point(0, 0)
        Me.PnlGeneral.Name = "PnlGeneral"
        Me.PnlGeneral.Size = New System.Drawing.Size(766, 370)
        '
        'GbAddress
        '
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
        Me.GbAddress.Location = New System.Drawing.Point(6, 6)
        Me.GbAddress.Name = "GbAddress"
        Me.GbAddress.Size = New System.Drawing.Size(330, 222)
        Me.GbAddress.Text = "Address"
        '
        'LblAddress1
        '
        Me.LblAddress1.Location = New System.Drawing.Point(8, 22)
        Me.LblAddress1.Name = "LblAddress1"
        Me.LblAddress1.Size = New System.Drawing.Size(75, 15)
        Me.LblAddress1.Text = "Address 1"
        '
        'TbAddress1
        '
        Me.TbAddress1.Location = New System.Drawing.Point(86, 19)
        Me.TbAddress1.Name = "TbAddress1"
        Me.TbAddress1.Size = New System.Drawing.Size(234, 20)
        '
        'LblAddress2
        '
        Me.LblAddress2.Location = New System.Drawing.Point(8, 48)
        Me.LblAddress2.Name = "LblAddress2"
        Me.LblAddress2.Size = New System.Drawing.Size(75, 15)
        Me.LblAddress2.Text = "Address 2"
        '
        'TbAddress2
        '
        Me.TbAddress2.Location = New System.Drawing.Point(86, 45)
        Me.TbAddress2.Name = "TbAddress2"
        Me.TbAddress2.Size = New System.Drawing.Size(234, 20)
        '
        'LblAddress3
        '
        Me.LblAddress3.Location = New System.Drawing.Point(8, 74)
        Me.LblAddress3.Name = "LblAddress3"
        Me.LblAddress3.Size = New System.Drawing.Size(75, 15)
        Me.LblAddress3.Text = "Address 3"
        '
        'TbAddress3
        '
        Me.TbAddress3.Location = New System.Drawing.Point(86, 71)
        Me.TbAddress3.Name = "TbAddress3"
        Me.TbAddress3.Size = New System.Drawing.Size(234, 20)
        '
        'LblCity
        '
        Me.LblCity.Location = New System.Drawing.Point(8, 100)
        Me.LblCity.Name = "LblCity"
        Me.LblCity.Size = New System.Drawing.Size(75, 15)
        Me.LblCity.Text = "City"
        '
        'CmbCity
        '
        Me.CmbCity.Location = New System.Drawing.Point(86, 97)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.Size = New System.Drawing.Size(234, 21)
        '
        'LblCounty
        '
        Me.LblCounty.Location = New System.Drawing.Point(8, 127)
        Me.LblCounty.Name = "LblCounty"
        Me.LblCounty.Size = New System.Drawing.Size(75, 15)
        Me.LblCounty.Text = "County"
        '
        'CmbCounty
        '
        Me.CmbCounty.Location = New System.Drawing.Point(86, 124)
        Me.CmbCounty.Name = "CmbCounty"
        Me.CmbCounty.Size = New System.Drawing.Size(234, 21)
        '
        'LblPostcode
        '
        Me.LblPostcode.Location = New System.Drawing.Point(8, 154)
        Me.LblPostcode.Name = "LblPostcode"
        Me.LblPostcode.Size = New System.Drawing.Size(75, 15)
        Me.LblPostcode.Text = "Postcode"
        '
        'TbPostcode
        '
        Me.TbPostcode.Location = New System.Drawing.Point(86, 151)
        Me.TbPostcode.Name = "TbPostcode"
        Me.TbPostcode.Size = New System.Drawing.Size(100, 20)
        '
        'LblLabelPrint
        '
        Me.LblLabelPrint.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LblLabelPrint.Location = New System.Drawing.Point(8, 188)
        Me.LblLabelPrint.Name = "LblLabelPrint"
        Me.LblLabelPrint.Size = New System.Drawing.Size(312, 15)
        Me.LblLabelPrint.Text = "Print address label (right-click)"
        '
        'GbConnection
        '
        Me.GbConnection.Controls.Add(Me.LblPhone)
        Me.GbConnection.Controls.Add(Me.TbPhone)
        Me.GbConnection.Controls.Add(Me.LblMMatch)
        Me.GbConnection.Controls.Add(Me.LblMobile)
        Me.GbConnection.Controls.Add(Me.TbMobile)
        Me.GbConnection.Controls.Add(Me.BtnSMS)
        Me.GbConnection.Controls.Add(Me.LblEmail)
        Me.GbConnection.Controls.Add(Me.TbEmail)
        Me.GbConnection.Controls.Add(Me.BtnEMail)
        Me.GbConnection.Location = New System.Drawing.Point(342, 6)
        Me.GbConnection.Name = "GbConnection"
        Me.GbConnection.Size = New System.Drawing.Size(418, 106)
        Me.GbConnection.Text = "Phone and Email"
        '
        'LblPhone
        '
        Me.LblPhone.Location = New System.Drawing.Point(8, 22)
        Me.LblPhone.Name = "LblPhone"
        Me.LblPhone.Size = New System.Drawing.Size(60, 15)
        Me.LblPhone.Text = "Phone"
        '
        'TbPhone
        '
        Me.TbPhone.Location = New System.Drawing.Point(70, 19)
        Me.TbPhone.Name = "TbPhone"
        Me.TbPhone.Size = New System.Drawing.Size(150, 20)
        '
        'LblMMatch
        '
        Me.LblMMatch.Location = New System.Drawing.Point(228, 22)
        Me.LblMMatch.Name = "LblMMatch"
        Me.LblMMatch.Size = New System.Drawing.Size(182, 15)
        Me.LblMMatch.Text = ""
        '
        'LblMobile
        '
        Me.LblMobile.Location = New System.Drawing.Point(8, 48)
        Me.LblMobile.Name = "LblMobile"
        Me.LblMobile.Size = New System.Drawing.Size(60, 15)
        Me.LblMobile.Text = "Mobile"
        '
        'TbMobile
        '
        Me.TbMobile.Location = New System.Drawing.Point(70, 45)
        Me.TbMobile.Name = "TbMobile"
        Me.TbMobile.Size = New System.Drawing.Size(150, 20)
        '
        'BtnSMS
        '
        Me.BtnSMS.Location = New System.Drawing.Point(228, 43)
        Me.BtnSMS.Name = "BtnSMS"
        Me.BtnSMS.Size = New System.Drawing.Size(60, 24)
        Me.BtnSMS.Text = "SMS"
        '
        'LblEmail
        '
        Me.LblEmail.Location = New System.Drawing.Point(8, 74)
        Me.LblEmail.Name = "LblEmail"
        Me.LblEmail.Size = New System.Drawing.Size(60, 15)
        Me.LblEmail.Text = "Email"
        '
        'TbEmail
        '
        ' Mono gives a TextBox its own edit menu, which it shows instead of a ContextMenuStrip.
        Me.TbEmail.ContextMenu = Nothing
        Me.TbEmail.ContextMenuStrip = Me.ContextMenuStrip2
        Me.TbEmail.Location = New System.Drawing.Point(70, 71)
        Me.TbEmail.Name = "TbEmail"
        Me.TbEmail.Size = New System.Drawing.Size(220, 20)
        '
        'BtnEMail
        '
        Me.BtnEMail.Location = New System.Drawing.Point(296, 69)
        Me.BtnEMail.Name = "BtnEMail"
        Me.BtnEMail.Size = New System.Drawing.Size(60, 24)
        Me.BtnEMail.Text = "Email"
        '
        'GBContact
        '
        Me.GBContact.Controls.Add(Me.LblLastContact)
        Me.GBContact.Controls.Add(Me.DtpLastContact)
        Me.GBContact.Controls.Add(Me.BtnContact)
        Me.GBContact.Controls.Add(Me.CbPermission)
        Me.GBContact.Location = New System.Drawing.Point(342, 118)
        Me.GBContact.Name = "GBContact"
        Me.GBContact.Size = New System.Drawing.Size(418, 56)
        Me.GBContact.Text = "Contact"
        '
        'LblLastContact
        '
        Me.LblLastContact.Location = New System.Drawing.Point(8, 24)
        Me.LblLastContact.Name = "LblLastContact"
        Me.LblLastContact.Size = New System.Drawing.Size(80, 15)
        Me.LblLastContact.Text = "Last contact"
        '
        'DtpLastContact
        '
        Me.DtpLastContact.CustomFormat = "dd/MM/yyyy"
        Me.DtpLastContact.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpLastContact.Location = New System.Drawing.Point(90, 20)
        Me.DtpLastContact.Name = "DtpLastContact"
        Me.DtpLastContact.Size = New System.Drawing.Size(100, 20)
        '
        'BtnContact
        '
        Me.BtnContact.Location = New System.Drawing.Point(196, 18)
        Me.BtnContact.Name = "BtnContact"
        Me.BtnContact.Size = New System.Drawing.Size(60, 24)
        Me.BtnContact.Text = "Today"
        '
        'CbPermission
        '
        Me.CbPermission.Location = New System.Drawing.Point(266, 21)
        Me.CbPermission.Name = "CbPermission"
        Me.CbPermission.Size = New System.Drawing.Size(140, 20)
        Me.CbPermission.Text = "Permission"
        '
        'CbStop
        '
        Me.CbStop.Location = New System.Drawing.Point(350, 182)
        Me.CbStop.Name = "CbStop"
        Me.CbStop.Size = New System.Drawing.Size(140, 20)
        Me.CbStop.Text = "Stop"
        '
        'GbFormat
        '
        Me.GbFormat.Controls.Add(Me.LblMatch1)
        Me.GbFormat.Controls.Add(Me.LblMatch2)
        Me.GbFormat.Controls.Add(Me.BtnEFRetry)
        Me.GbFormat.Controls.Add(Me.BtnEFContinue)
        Me.GbFormat.Location = New System.Drawing.Point(342, 210)
        Me.GbFormat.Name = "GbFormat"
        Me.GbFormat.Size = New System.Drawing.Size(418, 96)
        Me.GbFormat.Text = "Format"
        Me.GbFormat.Visible = False
        '
        'LblMatch1
        '
        Me.LblMatch1.Location = New System.Drawing.Point(8, 20)
        Me.LblMatch1.Name = "LblMatch1"
        Me.LblMatch1.Size = New System.Drawing.Size(400, 15)
        Me.LblMatch1.Text = ""
        '
        'LblMatch2
        '
        Me.LblMatch2.Location = New System.Drawing.Point(8, 38)
        Me.LblMatch2.Name = "LblMatch2"
        Me.LblMatch2.Size = New System.Drawing.Size(400, 15)
        Me.LblMatch2.Text = "Retry to correct it, or Continue to keep it"
        '
        'BtnEFRetry
        '
        Me.BtnEFRetry.Location = New System.Drawing.Point(8, 60)
        Me.BtnEFRetry.Name = "BtnEFRetry"
        Me.BtnEFRetry.Size = New System.Drawing.Size(80, 26)
        Me.BtnEFRetry.Text = "Retry"
        '
        'BtnEFContinue
        '
        Me.BtnEFContinue.Location = New System.Drawing.Point(96, 60)
        Me.BtnEFContinue.Name = "BtnEFContinue"
        Me.BtnEFContinue.Size = New System.Drawing.Size(80, 26)
        Me.BtnEFContinue.Text = "Continue"
        '
        'GbNotes
        '
        Me.GbNotes.Controls.Add(Me.TbNotes)
        Me.GbNotes.Location = New System.Drawing.Point(6, 234)
        Me.GbNotes.Name = "GbNotes"
        Me.GbNotes.Size = New System.Drawing.Size(330, 128)
        Me.GbNotes.Text = "Notes"
        '
        'TbNotes
        '
        Me.TbNotes.Location = New System.Drawing.Point(8, 18)
        Me.TbNotes.Multiline = True
        Me.TbNotes.Name = "TbNotes"
        Me.TbNotes.Size = New System.Drawing.Size(314, 102)
        '
        'TPAddresses
        '
        Me.TPAddresses.Controls.Add(Me.PnlAddresses)
        Me.TPAddresses.Location = New System.Drawing.Point(4, 22)
        Me.TPAddresses.Name = "TPAddresses"
        Me.TPAddresses.Size = New System.Drawing.Size(766, 370)
        Me.TPAddresses.Text = "Addresses"
        '
        'PnlAddresses
        '
        Me.PnlAddresses.Controls.Add(Me.GbAdditional)
        Me.PnlAddresses.Controls.Add(Me.GbConnections)
        Me.PnlAddresses.Controls.Add(Me.GbCAddress)
        Me.PnlAddresses.Controls.Add(Me.gbAAction)
        Me.PnlAddresses.Controls.Add(Me.GbARecord)
        Me.PnlAddresses.Controls.Add(Me.LblAddressAdd)
        Me.PnlAddresses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlAddresses.Location = New System.Drawing.Point(0, 0)
        Me.PnlAddresses.Name = "PnlAddresses"
        Me.PnlAddresses.Size = New System.Drawing.Size(766, 370)
        '
        'GbAdditional
        '
        Me.GbAdditional.Controls.Add(Me.Label26)
        Me.GbAdditional.Controls.Add(Me.CmbCTitle)
        Me.GbAdditional.Controls.Add(Me.CmbCFirstName)
        Me.GbAdditional.Controls.Add(Me.CmbCLastName)
        Me.GbAdditional.Controls.Add(Me.CbDifferentAddress)
        Me.GbAdditional.Location = New System.Drawing.Point(6, 6)
        Me.GbAdditional.Name = "GbAdditional"
        Me.GbAdditional.Size = New System.Drawing.Size(500, 78)
        Me.GbAdditional.Text = "Person"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 15)
        Me.Label26.Text = "Name"
        '
        'CmbCTitle
        '
        Me.CmbCTitle.Location = New System.Drawing.Point(60, 19)
        Me.CmbCTitle.Name = "CmbCTitle"
        Me.CmbCTitle.Size = New System.Drawing.Size(70, 21)
        '
        'CmbCFirstName
        '
        Me.CmbCFirstName.Location = New System.Drawing.Point(136, 19)
        Me.CmbCFirstName.Name = "CmbCFirstName"
        Me.CmbCFirstName.Size = New System.Drawing.Size(150, 21)
        '
        'CmbCLastName
        '
        Me.CmbCLastName.Location = New System.Drawing.Point(292, 19)
        Me.CmbCLastName.Name = "CmbCLastName"
        Me.CmbCLastName.Size = New System.Drawing.Size(200, 21)
        '
        'CbDifferentAddress
        '
        Me.CbDifferentAddress.Location = New System.Drawing.Point(60, 48)
        Me.CbDifferentAddress.Name = "CbDifferentAddress"
        Me.CbDifferentAddress.Size = New System.Drawing.Size(200, 20)
        Me.CbDifferentAddress.Text = "Different address"
        '
        'GbConnections
        '
        Me.GbConnections.Controls.Add(Me.Label14)
        Me.GbConnections.Controls.Add(Me.TbCPhone)
        Me.GbConnections.Controls.Add(Me.Label15)
        Me.GbConnections.Controls.Add(Me.TbCMobile)
        Me.GbConnections.Controls.Add(Me.BtnCSMS)
        Me.GbConnections.Controls.Add(Me.Label16)
        Me.GbConnections.Controls.Add(Me.TbCEmail)
        Me.GbConnections.Location = New System.Drawing.Point(6, 90)
        Me.GbConnections.Name = "GbConnections"
        Me.GbConnections.Size = New System.Drawing.Size(500, 106)
        Me.GbConnections.Text = "Phone and Email"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 15)
        Me.Label14.Text = "Phone"
        '
        'TbCPhone
        '
        Me.TbCPhone.Location = New System.Drawing.Point(70, 19)
        Me.TbCPhone.Name = "TbCPhone"
        Me.TbCPhone.Size = New System.Drawing.Size(150, 20)
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 15)
        Me.Label15.Text = "Mobile"
        '
        'TbCMobile
        '
        Me.TbCMobile.Location = New System.Drawing.Point(70, 45)
        Me.TbCMobile.Name = "TbCMobile"
        Me.TbCMobile.Size = New System.Drawing.Size(150, 20)
        '
        'BtnCSMS
        '
        Me.BtnCSMS.Location = New System.Drawing.Point(228, 43)
        Me.BtnCSMS.Name = "BtnCSMS"
        Me.BtnCSMS.Size = New System.Drawing.Size(60, 24)
        Me.BtnCSMS.Text = "SMS"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 15)
        Me.Label16.Text = "Email"
        '
        'TbCEmail
        '
        Me.TbCEmail.Location = New System.Drawing.Point(70, 71)
        Me.TbCEmail.Name = "TbCEmail"
        Me.TbCEmail.Size = New System.Drawing.Size(250, 20)
        '
        'GbCAddress
        '
        Me.GbCAddress.Controls.Add(Me.Label21)
        Me.GbCAddress.Controls.Add(Me.TbCAddress1)
        Me.GbCAddress.Controls.Add(Me.Label22)
        Me.GbCAddress.Controls.Add(Me.TbCAddress2)
        Me.GbCAddress.Controls.Add(Me.Label23)
        Me.GbCAddress.Controls.Add(Me.TbCAddress3)
        Me.GbCAddress.Controls.Add(Me.Label24)
        Me.GbCAddress.Controls.Add(Me.CmbCCity)
        Me.GbCAddress.Controls.Add(Me.CmbCCounty)
        Me.GbCAddress.Controls.Add(Me.Label25)
        Me.GbCAddress.Controls.Add(Me.TbCPostcode)
        Me.GbCAddress.Location = New System.Drawing.Point(6, 202)
        Me.GbCAddress.Name = "GbCAddress"
        Me.GbCAddress.Size = New System.Drawing.Size(500, 150)
        Me.GbCAddress.Text = "Address"
        Me.GbCAddress.Visible = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 15)
        Me.Label21.Text = "Address 1"
        '
        'TbCAddress1
        '
        Me.TbCAddress1.Location = New System.Drawing.Point(86, 19)
        Me.TbCAddress1.Name = "TbCAddress1"
        Me.TbCAddress1.Size = New System.Drawing.Size(300, 20)
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 47)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(76, 15)
        Me.Label22.Text = "Address 2"
        '
        'TbCAddress2
        '
        Me.TbCAddress2.Location = New System.Drawing.Point(86, 44)
        Me.TbCAddress2.Name = "TbCAddress2"
        Me.TbCAddress2.Size = New System.Drawing.Size(300, 20)
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(76, 15)
        Me.Label23.Text = "Address 3"
        '
        'TbCAddress3
        '
        Me.TbCAddress3.Location = New System.Drawing.Point(86, 69)
        Me.TbCAddress3.Name = "TbCAddress3"
        Me.TbCAddress3.Size = New System.Drawing.Size(300, 20)
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 98)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(76, 15)
        Me.Label24.Text = "City, County"
        '
        'CmbCCity
        '
        Me.CmbCCity.Location = New System.Drawing.Point(86, 95)
        Me.CmbCCity.Name = "CmbCCity"
        Me.CmbCCity.Size = New System.Drawing.Size(150, 21)
        '
        'CmbCCounty
        '
        Me.CmbCCounty.Location = New System.Drawing.Point(242, 95)
        Me.CmbCCounty.Name = "CmbCCounty"
        Me.CmbCCounty.Size = New System.Drawing.Size(144, 21)
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 124)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 15)
        Me.Label25.Text = "Postcode"
        '
        'TbCPostcode
        '
        Me.TbCPostcode.Location = New System.Drawing.Point(86, 121)
        Me.TbCPostcode.Name = "TbCPostcode"
        Me.TbCPostcode.Size = New System.Drawing.Size(100, 20)
        '
        'gbAAction
        '
        Me.gbAAction.Controls.Add(Me.BtnANew)
        Me.gbAAction.Controls.Add(Me.BtnACancel)
        Me.gbAAction.Location = New System.Drawing.Point(512, 6)
        Me.gbAAction.Name = "gbAAction"
        Me.gbAAction.Size = New System.Drawing.Size(120, 80)
        Me.gbAAction.Text = "Add Person"
        '
        'BtnANew
        '
        Me.BtnANew.Location = New System.Drawing.Point(10, 20)
        Me.BtnANew.Name = "BtnANew"
        Me.BtnANew.Size = New System.Drawing.Size(100, 50)
        Me.BtnANew.Text = "Add / Save"
        Me.BtnANew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'BtnACancel
        '
        Me.BtnACancel.Location = New System.Drawing.Point(10, 85)
        Me.BtnACancel.Name = "BtnACancel"
        Me.BtnACancel.Size = New System.Drawing.Size(100, 45)
        Me.BtnACancel.Text = "Cancel"
        '
        'GbARecord
        '
        Me.GbARecord.Controls.Add(Me.BtnAFirst)
        Me.GbARecord.Controls.Add(Me.BtnAPrev)
        Me.GbARecord.Controls.Add(Me.BtnANext)
        Me.GbARecord.Controls.Add(Me.BtnALast)
        Me.GbARecord.Location = New System.Drawing.Point(638, 6)
        Me.GbARecord.Name = "GbARecord"
        Me.GbARecord.Size = New System.Drawing.Size(122, 58)
        Me.GbARecord.Text = "Record"
        '
        'BtnAFirst
        '
        Me.BtnAFirst.Location = New System.Drawing.Point(6, 22)
        Me.BtnAFirst.Name = "BtnAFirst"
        Me.BtnAFirst.Size = New System.Drawing.Size(26, 26)
        Me.BtnAFirst.Text = "<<"
        '
        'BtnAPrev
        '
        Me.BtnAPrev.Location = New System.Drawing.Point(34, 22)
        Me.BtnAPrev.Name = "BtnAPrev"
        Me.BtnAPrev.Size = New System.Drawing.Size(26, 26)
        Me.BtnAPrev.Text = "<"
        '
        'BtnANext
        '
        Me.BtnANext.Location = New System.Drawing.Point(62, 22)
        Me.BtnANext.Name = "BtnANext"
        Me.BtnANext.Size = New System.Drawing.Size(26, 26)
        Me.BtnANext.Text = ">"
        '
        'BtnALast
        '
        Me.BtnALast.Location = New System.Drawing.Point(90, 22)
        Me.BtnALast.Name = "BtnALast"
        Me.BtnALast.Size = New System.Drawing.Size(26, 26)
        Me.BtnALast.Text = ">>"
        '
        'LblAddressAdd
        '
        Me.LblAddressAdd.Location = New System.Drawing.Point(512, 206)
        Me.LblAddressAdd.Name = "LblAddressAdd"
        Me.LblAddressAdd.Size = New System.Drawing.Size(248, 15)
        Me.LblAddressAdd.Text = "Same address as the customer"
        '
        'TPHistory
        '
        Me.TPHistory.Controls.Add(Me.PnlHistory)
        Me.TPHistory.Location = New System.Drawing.Point(4, 22)
        Me.TPHistory.Name = "TPHistory"
        Me.TPHistory.Size = New System.Drawing.Size(766, 370)
        Me.TPHistory.Text = "History"
        '
        'PnlHistory
        '
        Me.PnlHistory.Controls.Add(Me.GbAddRecord)
        Me.PnlHistory.Controls.Add(Me.GbPrint)
        Me.PnlHistory.Controls.Add(Me.GbPrintAll)
        Me.PnlHistory.Controls.Add(Me.BtnCalendar)
        Me.PnlHistory.Controls.Add(Me.GbHistory)
        Me.PnlHistory.Controls.Add(Me.Label20)
        Me.PnlHistory.Controls.Add(Me.LblGridKey)
        Me.PnlHistory.Controls.Add(Me.ListView1)
        Me.PnlHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlHistory.Location = New System.Drawing.Point(0, 0)
        Me.PnlHistory.Name = "PnlHistory"
        Me.PnlHistory.Size = New System.Drawing.Size(766, 370)
        '
        'GbAddRecord
        '
        Me.GbAddRecord.Controls.Add(Me.BtnHistoryNew)
        Me.GbAddRecord.Location = New System.Drawing.Point(6, 6)
        Me.GbAddRecord.Name = "GbAddRecord"
        Me.GbAddRecord.Size = New System.Drawing.Size(110, 66)
        Me.GbAddRecord.Text = "Add Record"
        '
        'BtnHistoryNew
        '
        Me.BtnHistoryNew.Location = New System.Drawing.Point(10, 18)
        Me.BtnHistoryNew.Name = "BtnHistoryNew"
        Me.BtnHistoryNew.Size = New System.Drawing.Size(90, 40)
        Me.BtnHistoryNew.Text = "New"
        '
        'GbPrint
        '
        Me.GbPrint.Controls.Add(Me.BtnPrint)
        Me.GbPrint.Controls.Add(Me.TbCopies)
        Me.GbPrint.Controls.Add(Me.RBCopies1)
        Me.GbPrint.Controls.Add(Me.RBCopies2)
        Me.GbPrint.Location = New System.Drawing.Point(122, 6)
        Me.GbPrint.Name = "GbPrint"
        Me.GbPrint.Size = New System.Drawing.Size(250, 66)
        Me.GbPrint.Text = "Print"
        '
        'BtnPrint
        '
        Me.BtnPrint.Location = New System.Drawing.Point(10, 18)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(70, 40)
        Me.BtnPrint.Text = "Print"
        '
        'TbCopies
        '
        Me.TbCopies.Location = New System.Drawing.Point(88, 27)
        Me.TbCopies.Name = "TbCopies"
        Me.TbCopies.Size = New System.Drawing.Size(60, 20)
        Me.TbCopies.Text = "Copies"
        '
        'RBCopies1
        '
        Me.RBCopies1.Location = New System.Drawing.Point(156, 16)
        Me.RBCopies1.Name = "RBCopies1"
        Me.RBCopies1.Size = New System.Drawing.Size(86, 20)
        Me.RBCopies1.Text = "1"
        '
        'RBCopies2
        '
        Me.RBCopies2.Location = New System.Drawing.Point(156, 40)
        Me.RBCopies2.Name = "RBCopies2"
        Me.RBCopies2.Size = New System.Drawing.Size(86, 20)
        Me.RBCopies2.Text = "2"
        '
        'GbPrintAll
        '
        Me.GbPrintAll.Controls.Add(Me.BtnPrintAll)
        Me.GbPrintAll.Location = New System.Drawing.Point(378, 6)
        Me.GbPrintAll.Name = "GbPrintAll"
        Me.GbPrintAll.Size = New System.Drawing.Size(110, 66)
        Me.GbPrintAll.Text = "Print All"
        '
        'BtnPrintAll
        '
        Me.BtnPrintAll.Location = New System.Drawing.Point(10, 18)
        Me.BtnPrintAll.Name = "BtnPrintAll"
        Me.BtnPrintAll.Size = New System.Drawing.Size(90, 40)
        Me.BtnPrintAll.Text = "Print All"
        '
        'BtnCalendar
        '
        Me.BtnCalendar.Location = New System.Drawing.Point(494, 24)
        Me.BtnCalendar.Name = "BtnCalendar"
        Me.BtnCalendar.Size = New System.Drawing.Size(100, 40)
        Me.BtnCalendar.Text = "Calendar"
        '
        'GbHistory
        '
        Me.GbHistory.Controls.Add(Me.DGVHistory)
        Me.GbHistory.Location = New System.Drawing.Point(6, 78)
        Me.GbHistory.Name = "GbHistory"
        Me.GbHistory.Size = New System.Drawing.Size(754, 214)
        Me.GbHistory.Text = "History"
        '
        'DGVHistory
        '
        Me.DGVHistory.AllowUserToAddRows = False
        Me.DGVHistory.AllowUserToDeleteRows = False
        Me.DGVHistory.Location = New System.Drawing.Point(8, 18)
        Me.DGVHistory.Name = "DGVHistory"
        Me.DGVHistory.Size = New System.Drawing.Size(738, 188)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 298)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(380, 15)
        Me.Label20.Text = "Double-click a row header to open the record"
        '
        'LblGridKey
        '
        Me.LblGridKey.Location = New System.Drawing.Point(392, 298)
        Me.LblGridKey.Name = "LblGridKey"
        Me.LblGridKey.Size = New System.Drawing.Size(368, 15)
        Me.LblGridKey.Text = "Gold: flagged    Pink: today"
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(6, 318)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(754, 46)
        '
        'TpQuotes
        '
        Me.TpQuotes.Controls.Add(Me.PnlQuotes)
        Me.TpQuotes.Location = New System.Drawing.Point(4, 22)
        Me.TpQuotes.Name = "TpQuotes"
        Me.TpQuotes.Size = New System.Drawing.Size(766, 370)
        Me.TpQuotes.Text = "Quotes"
        '
        'PnlQuotes
        '
        Me.PnlQuotes.Controls.Add(Me.GbQuoteAdd)
        Me.PnlQuotes.Controls.Add(Me.GbConvert)
        Me.PnlQuotes.Controls.Add(Me.LblCurrentQuote)
        Me.PnlQuotes.Controls.Add(Me.GbQuotes)
        Me.PnlQuotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlQuotes.Location = New System.Drawing.Point(0, 0)
        Me.PnlQuotes.Name = "PnlQuotes"
        Me.PnlQuotes.Size = New System.Drawing.Size(766, 370)
        '
        'GbQuoteAdd
        '
        Me.GbQuoteAdd.Controls.Add(Me.BtnQuoteAdd)
        Me.GbQuoteAdd.Location = New System.Drawing.Point(6, 6)
        Me.GbQuoteAdd.Name = "GbQuoteAdd"
        Me.GbQuoteAdd.Size = New System.Drawing.Size(110, 66)
        Me.GbQuoteAdd.Text = "Add Quote"
        '
        'BtnQuoteAdd
        '
        Me.BtnQuoteAdd.Location = New System.Drawing.Point(10, 18)
        Me.BtnQuoteAdd.Name = "BtnQuoteAdd"
        Me.BtnQuoteAdd.Size = New System.Drawing.Size(90, 40)
        Me.BtnQuoteAdd.Text = "New Quote"
        '
        'GbConvert
        '
        Me.GbConvert.Controls.Add(Me.BtnConvertQ)
        Me.GbConvert.Location = New System.Drawing.Point(122, 6)
        Me.GbConvert.Name = "GbConvert"
        Me.GbConvert.Size = New System.Drawing.Size(150, 66)
        Me.GbConvert.Text = "Convert"
        '
        'BtnConvertQ
        '
        Me.BtnConvertQ.Location = New System.Drawing.Point(10, 18)
        Me.BtnConvertQ.Name = "BtnConvertQ"
        Me.BtnConvertQ.Size = New System.Drawing.Size(130, 40)
        Me.BtnConvertQ.Text = "Convert to Invoice"
        '
        'LblCurrentQuote
        '
        Me.LblCurrentQuote.Location = New System.Drawing.Point(280, 30)
        Me.LblCurrentQuote.Name = "LblCurrentQuote"
        Me.LblCurrentQuote.Size = New System.Drawing.Size(300, 15)
        Me.LblCurrentQuote.Text = "Quotes for this customer"
        '
        'GbQuotes
        '
        Me.GbQuotes.Controls.Add(Me.DGVQuote)
        Me.GbQuotes.Location = New System.Drawing.Point(6, 78)
        Me.GbQuotes.Name = "GbQuotes"
        Me.GbQuotes.Size = New System.Drawing.Size(754, 286)
        Me.GbQuotes.Text = "Quotes"
        '
        'DGVQuote
        '
        Me.DGVQuote.AllowUserToAddRows = False
        Me.DGVQuote.AllowUserToDeleteRows = False
        Me.DGVQuote.Location = New System.Drawing.Point(8, 18)
        Me.DGVQuote.Name = "DGVQuote"
        Me.DGVQuote.Size = New System.Drawing.Size(738, 260)
        '
        'TPInvoices
        '
        Me.TPInvoices.Controls.Add(Me.PnlInvoices)
        Me.TPInvoices.Location = New System.Drawing.Point(4, 22)
        Me.TPInvoices.Name = "TPInvoices"
        Me.TPInvoices.Size = New System.Drawing.Size(766, 370)
        Me.TPInvoices.Text = "Invoices"
        '
        'PnlInvoices
        '
        Me.PnlInvoices.Controls.Add(Me.GbInvoiceAdd)
        Me.PnlInvoices.Controls.Add(Me.GbStatement)
        Me.PnlInvoices.Controls.Add(Me.LblCurrentInvoice)
        Me.PnlInvoices.Controls.Add(Me.GbInvoices)
        Me.PnlInvoices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlInvoices.Location = New System.Drawing.Point(0, 0)
        Me.PnlInvoices.Name = "PnlInvoices"
        Me.PnlInvoices.Size = New System.Drawing.Size(766, 370)
        '
        'GbInvoiceAdd
        '
        Me.GbInvoiceAdd.Controls.Add(Me.BtnInvoiceAdd)
        Me.GbInvoiceAdd.Location = New System.Drawing.Point(6, 6)
        Me.GbInvoiceAdd.Name = "GbInvoiceAdd"
        Me.GbInvoiceAdd.Size = New System.Drawing.Size(110, 66)
        Me.GbInvoiceAdd.Text = "Add Invoice"
        '
        'BtnInvoiceAdd
        '
        Me.BtnInvoiceAdd.Location = New System.Drawing.Point(10, 18)
        Me.BtnInvoiceAdd.Name = "BtnInvoiceAdd"
        Me.BtnInvoiceAdd.Size = New System.Drawing.Size(90, 40)
        Me.BtnInvoiceAdd.Text = "New Invoice"
        '
        'GbStatement
        '
        Me.GbStatement.Controls.Add(Me.BtnStatement)
        Me.GbStatement.Location = New System.Drawing.Point(122, 6)
        Me.GbStatement.Name = "GbStatement"
        Me.GbStatement.Size = New System.Drawing.Size(110, 66)
        Me.GbStatement.Text = "Statement"
        '
        'BtnStatement
        '
        Me.BtnStatement.Location = New System.Drawing.Point(10, 18)
        Me.BtnStatement.Name = "BtnStatement"
        Me.BtnStatement.Size = New System.Drawing.Size(90, 40)
        Me.BtnStatement.Text = "Statement"
        '
        'LblCurrentInvoice
        '
        Me.LblCurrentInvoice.Location = New System.Drawing.Point(240, 30)
        Me.LblCurrentInvoice.Name = "LblCurrentInvoice"
        Me.LblCurrentInvoice.Size = New System.Drawing.Size(300, 15)
        Me.LblCurrentInvoice.Text = "Invoices for this customer"
        '
        'GbInvoices
        '
        Me.GbInvoices.Controls.Add(Me.DGVInvoice)
        Me.GbInvoices.Location = New System.Drawing.Point(6, 78)
        Me.GbInvoices.Name = "GbInvoices"
        Me.GbInvoices.Size = New System.Drawing.Size(754, 286)
        Me.GbInvoices.Text = "Invoices"
        '
        'DGVInvoice
        '
        Me.DGVInvoice.AllowUserToAddRows = False
        Me.DGVInvoice.AllowUserToDeleteRows = False
        Me.DGVInvoice.Location = New System.Drawing.Point(8, 18)
        Me.DGVInvoice.Name = "DGVInvoice"
        Me.DGVInvoice.Size = New System.Drawing.Size(738, 260)
        '
        'TPPayments
        '
        Me.TPPayments.Controls.Add(Me.PnlPayments)
        Me.TPPayments.Location = New System.Drawing.Point(4, 22)
        Me.TPPayments.Name = "TPPayments"
        Me.TPPayments.Size = New System.Drawing.Size(766, 370)
        Me.TPPayments.Text = "Payments"
        '
        'PnlPayments
        '
        Me.PnlPayments.Controls.Add(Me.GbPayment)
        Me.PnlPayments.Controls.Add(Me.GbDatePaid)
        Me.PnlPayments.Controls.Add(Me.GbPaymentAdd)
        Me.PnlPayments.Controls.Add(Me.GbFilter)
        Me.PnlPayments.Controls.Add(Me.GbPaymentView)
        Me.PnlPayments.Controls.Add(Me.GbPaymentInvoices)
        Me.PnlPayments.Controls.Add(Me.LblPaymentStatus)
        Me.PnlPayments.Controls.Add(Me.LblPink)
        Me.PnlPayments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlPayments.Location = New System.Drawing.Point(0, 0)
        Me.PnlPayments.Name = "PnlPayments"
        Me.PnlPayments.Size = New System.Drawing.Size(766, 370)
        '
        'GbPayment
        '
        Me.GbPayment.Controls.Add(Me.LblPaymentAmount)
        Me.GbPayment.Controls.Add(Me.TbPayment)
        Me.GbPayment.Location = New System.Drawing.Point(6, 6)
        Me.GbPayment.Name = "GbPayment"
        Me.GbPayment.Size = New System.Drawing.Size(170, 56)
        Me.GbPayment.Text = "Payment"
        '
        'LblPaymentAmount
        '
        Me.LblPaymentAmount.Location = New System.Drawing.Point(8, 24)
        Me.LblPaymentAmount.Name = "LblPaymentAmount"
        Me.LblPaymentAmount.Size = New System.Drawing.Size(58, 15)
        Me.LblPaymentAmount.Text = "Amount £"
        '
        'TbPayment
        '
        Me.TbPayment.Location = New System.Drawing.Point(68, 21)
        Me.TbPayment.Name = "TbPayment"
        Me.TbPayment.Size = New System.Drawing.Size(94, 20)
        '
        'GbDatePaid
        '
        Me.GbDatePaid.Controls.Add(Me.DtpDatePaid)
        Me.GbDatePaid.Location = New System.Drawing.Point(182, 6)
        Me.GbDatePaid.Name = "GbDatePaid"
        Me.GbDatePaid.Size = New System.Drawing.Size(220, 56)
        Me.GbDatePaid.Text = "Date paid"
        '
        'DtpDatePaid
        '
        Me.DtpDatePaid.Location = New System.Drawing.Point(8, 21)
        Me.DtpDatePaid.Name = "DtpDatePaid"
        Me.DtpDatePaid.Size = New System.Drawing.Size(204, 20)
        '
        'GbPaymentAdd
        '
        Me.GbPaymentAdd.Controls.Add(Me.BtnPaymentAdd)
        Me.GbPaymentAdd.Location = New System.Drawing.Point(408, 6)
        Me.GbPaymentAdd.Name = "GbPaymentAdd"
        Me.GbPaymentAdd.Size = New System.Drawing.Size(100, 56)
        Me.GbPaymentAdd.Text = "Apply"
        '
        'BtnPaymentAdd
        '
        Me.BtnPaymentAdd.Location = New System.Drawing.Point(10, 16)
        Me.BtnPaymentAdd.Name = "BtnPaymentAdd"
        Me.BtnPaymentAdd.Size = New System.Drawing.Size(80, 32)
        Me.BtnPaymentAdd.Text = "Apply"
        '
        'GbFilter
        '
        Me.GbFilter.Controls.Add(Me.RbFilter1)
        Me.GbFilter.Controls.Add(Me.RbFilter2)
        Me.GbFilter.Location = New System.Drawing.Point(514, 6)
        Me.GbFilter.Name = "GbFilter"
        Me.GbFilter.Size = New System.Drawing.Size(246, 56)
        Me.GbFilter.Text = "Show"
        '
        'RbFilter1
        '
        Me.RbFilter1.Checked = True
        Me.RbFilter1.Location = New System.Drawing.Point(10, 24)
        Me.RbFilter1.Name = "RbFilter1"
        Me.RbFilter1.Size = New System.Drawing.Size(100, 20)
        Me.RbFilter1.Text = "Unpaid"
        '
        'RbFilter2
        '
        Me.RbFilter2.Location = New System.Drawing.Point(120, 24)
        Me.RbFilter2.Name = "RbFilter2"
        Me.RbFilter2.Size = New System.Drawing.Size(116, 20)
        Me.RbFilter2.Text = "All invoices"
        '
        'GbPaymentView
        '
        Me.GbPaymentView.Controls.Add(Me.BtnPaymentView)
        Me.GbPaymentView.Controls.Add(Me.LblUnpaidStatus)
        Me.GbPaymentView.Location = New System.Drawing.Point(6, 68)
        Me.GbPaymentView.Name = "GbPaymentView"
        Me.GbPaymentView.Size = New System.Drawing.Size(754, 46)
        Me.GbPaymentView.Text = "View"
        '
        'BtnPaymentView
        '
        Me.BtnPaymentView.Location = New System.Drawing.Point(8, 14)
        Me.BtnPaymentView.Name = "BtnPaymentView"
        Me.BtnPaymentView.Size = New System.Drawing.Size(70, 26)
        Me.BtnPaymentView.Text = "View"
        '
        'LblUnpaidStatus
        '
        Me.LblUnpaidStatus.Location = New System.Drawing.Point(86, 20)
        Me.LblUnpaidStatus.Name = "LblUnpaidStatus"
        Me.LblUnpaidStatus.Size = New System.Drawing.Size(660, 15)
        Me.LblUnpaidStatus.Text = "Viewing unpaid invoice(s)"
        '
        'GbPaymentInvoices
        '
        Me.GbPaymentInvoices.Controls.Add(Me.DGVPayment)
        Me.GbPaymentInvoices.Location = New System.Drawing.Point(6, 120)
        Me.GbPaymentInvoices.Name = "GbPaymentInvoices"
        Me.GbPaymentInvoices.Size = New System.Drawing.Size(754, 216)
        Me.GbPaymentInvoices.Text = "Invoices"
        '
        'DGVPayment
        '
        Me.DGVPayment.AllowUserToAddRows = False
        Me.DGVPayment.AllowUserToDeleteRows = False
        Me.DGVPayment.Location = New System.Drawing.Point(8, 18)
        Me.DGVPayment.Name = "DGVPayment"
        Me.DGVPayment.Size = New System.Drawing.Size(738, 190)
        '
        'LblPaymentStatus
        '
        Me.LblPaymentStatus.Location = New System.Drawing.Point(6, 342)
        Me.LblPaymentStatus.Name = "LblPaymentStatus"
        Me.LblPaymentStatus.Size = New System.Drawing.Size(370, 15)
        Me.LblPaymentStatus.Text = ""
        '
        'LblPink
        '
        Me.LblPink.Location = New System.Drawing.Point(390, 342)
        Me.LblPink.Name = "LblPink"
        Me.LblPink.Size = New System.Drawing.Size(370, 15)
        Me.LblPink.Text = "Lines in pink are overdue"
        '
        'TPDocuments
        '
        Me.TPDocuments.Controls.Add(Me.PnlDocuments)
        Me.TPDocuments.Location = New System.Drawing.Point(4, 22)
        Me.TPDocuments.Name = "TPDocuments"
        Me.TPDocuments.Size = New System.Drawing.Size(766, 370)
        Me.TPDocuments.Text = "Documents"
        '
        'PnlDocuments
        '
        Me.PnlDocuments.Controls.Add(Me.GBCreate)
        Me.PnlDocuments.Controls.Add(Me.GroupBox1)
        Me.PnlDocuments.Controls.Add(Me.GBDocs)
        Me.PnlDocuments.Controls.Add(Me.LblFilesFound)
        Me.PnlDocuments.Controls.Add(Me.GBImport)
        Me.PnlDocuments.Controls.Add(Me.GBDocDelete)
        Me.PnlDocuments.Controls.Add(Me.Label8)
        Me.PnlDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDocuments.Location = New System.Drawing.Point(0, 0)
        Me.PnlDocuments.Name = "PnlDocuments"
        Me.PnlDocuments.Size = New System.Drawing.Size(766, 370)
        '
        'GBCreate
        '
        Me.GBCreate.Controls.Add(Me.BtnCreateDocFolder)
        Me.GBCreate.Location = New System.Drawing.Point(6, 6)
        Me.GBCreate.Name = "GBCreate"
        Me.GBCreate.Size = New System.Drawing.Size(130, 66)
        Me.GBCreate.Text = "Create"
        '
        'BtnCreateDocFolder
        '
        Me.BtnCreateDocFolder.Location = New System.Drawing.Point(10, 18)
        Me.BtnCreateDocFolder.Name = "BtnCreateDocFolder"
        Me.BtnCreateDocFolder.Size = New System.Drawing.Size(110, 40)
        Me.BtnCreateDocFolder.Text = "Create Folder"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TbDocsPath)
        Me.GroupBox1.Controls.Add(Me.BtnChooseFolder)
        Me.GroupBox1.Location = New System.Drawing.Point(142, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(618, 66)
        Me.GroupBox1.Text = "Client folder"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 15)
        Me.Label7.Text = "Path"
        '
        'TbDocsPath
        '
        Me.TbDocsPath.Location = New System.Drawing.Point(50, 25)
        Me.TbDocsPath.Name = "TbDocsPath"
        Me.TbDocsPath.Size = New System.Drawing.Size(440, 20)
        '
        'BtnChooseFolder
        '
        Me.BtnChooseFolder.Location = New System.Drawing.Point(498, 18)
        Me.BtnChooseFolder.Name = "BtnChooseFolder"
        Me.BtnChooseFolder.Size = New System.Drawing.Size(110, 34)
        Me.BtnChooseFolder.Text = "Choose Folder"
        '
        'GBDocs
        '
        Me.GBDocs.Controls.Add(Me.DGVDocs)
        Me.GBDocs.Location = New System.Drawing.Point(6, 78)
        Me.GBDocs.Name = "GBDocs"
        Me.GBDocs.Size = New System.Drawing.Size(560, 262)
        Me.GBDocs.Text = "Documents"
        '
        'DGVDocs
        '
        Me.DGVDocs.AllowUserToAddRows = False
        Me.DGVDocs.AllowUserToDeleteRows = False
        Me.DGVDocs.Location = New System.Drawing.Point(8, 18)
        Me.DGVDocs.Name = "DGVDocs"
        Me.DGVDocs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVDocs.Size = New System.Drawing.Size(544, 236)
        '
        'LblFilesFound
        '
        Me.LblFilesFound.Location = New System.Drawing.Point(6, 346)
        Me.LblFilesFound.Name = "LblFilesFound"
        Me.LblFilesFound.Size = New System.Drawing.Size(200, 15)
        Me.LblFilesFound.Text = "Files found:  0"
        '
        'GBImport
        '
        Me.GBImport.Controls.Add(Me.BtnImportFiles)
        Me.GBImport.Controls.Add(Me.RTBImport)
        Me.GBImport.Location = New System.Drawing.Point(572, 78)
        Me.GBImport.Name = "GBImport"
        Me.GBImport.Size = New System.Drawing.Size(188, 170)
        Me.GBImport.Text = "Import"
        '
        'BtnImportFiles
        '
        Me.BtnImportFiles.Location = New System.Drawing.Point(10, 18)
        Me.BtnImportFiles.Name = "BtnImportFiles"
        Me.BtnImportFiles.Size = New System.Drawing.Size(168, 32)
        Me.BtnImportFiles.Text = "Import Files"
        '
        'RTBImport
        '
        Me.RTBImport.Location = New System.Drawing.Point(10, 56)
        Me.RTBImport.Name = "RTBImport"
        Me.RTBImport.Size = New System.Drawing.Size(168, 106)
        Me.RTBImport.Text = ""
        '
        'GBDocDelete
        '
        Me.GBDocDelete.Controls.Add(Me.BtnDocDelete)
        Me.GBDocDelete.Location = New System.Drawing.Point(572, 254)
        Me.GBDocDelete.Name = "GBDocDelete"
        Me.GBDocDelete.Size = New System.Drawing.Size(188, 60)
        Me.GBDocDelete.Text = "Delete"
        '
        'BtnDocDelete
        '
        Me.BtnDocDelete.Location = New System.Drawing.Point(10, 18)
        Me.BtnDocDelete.Name = "BtnDocDelete"
        Me.BtnDocDelete.Size = New System.Drawing.Size(168, 32)
        Me.BtnDocDelete.Text = "Delete"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(572, 322)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(188, 30)
        Me.Label8.Text = "Double-click a file to open it"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.X90ToolStripMenuItem, Me.X90ToolStripMenuItem1, Me.X100ToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Print Address Label"
        '
        'X90ToolStripMenuItem
        '
        Me.X90ToolStripMenuItem.Name = "X90ToolStripMenuItem"
        Me.X90ToolStripMenuItem.Text = "29 x 90"
        '
        'X90ToolStripMenuItem1
        '
        Me.X90ToolStripMenuItem1.Name = "X90ToolStripMenuItem1"
        Me.X90ToolStripMenuItem1.Text = "38 x 90"
        '
        'X100ToolStripMenuItem
        '
        Me.X100ToolStripMenuItem.Name = "X100ToolStripMenuItem"
        Me.X100ToolStripMenuItem.Text = "62 x 100"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMAttachToEmail})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        '
        'TSMAttachToEmail
        '
        Me.TSMAttachToEmail.Name = "TSMAttachToEmail"
        Me.TSMAttachToEmail.Text = "Attach to Email"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Customer
        '
        Me.ClientSize = New System.Drawing.Size(790, 562)
        Me.Controls.Add(Me.GbName)
        Me.Controls.Add(Me.GbRef)
        Me.Controls.Add(Me.GbClose)
        Me.Controls.Add(Me.gbDuplicate)
        Me.Controls.Add(Me.TbParameter1)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.LblCreateDate)
        Me.Controls.Add(Me.LblCreated)
        Me.Controls.Add(Me.LblCreatedBy)
        Me.Controls.Add(Me.LblCurrentUser)
        Me.Controls.Add(Me.LblCurrentUser2)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Customer"
        Me.Text = "Customer"
        Me.GbName.ResumeLayout(False)
        Me.GbName.PerformLayout()
        Me.GbRef.ResumeLayout(False)
        Me.GbRef.PerformLayout()
        Me.GbClose.ResumeLayout(False)
        Me.gbDuplicate.ResumeLayout(False)
        Me.gbDuplicate.PerformLayout()
        Me.GbAction.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TPGeneral.ResumeLayout(False)
        Me.TPGeneral.PerformLayout()
        Me.PnlGeneral.ResumeLayout(False)
        Me.PnlGeneral.PerformLayout()
        Me.GbAddress.ResumeLayout(False)
        Me.GbAddress.PerformLayout()
        Me.GbConnection.ResumeLayout(False)
        Me.GbConnection.PerformLayout()
        Me.GBContact.ResumeLayout(False)
        Me.GBContact.PerformLayout()
        Me.GbFormat.ResumeLayout(False)
        Me.GbFormat.PerformLayout()
        Me.GbNotes.ResumeLayout(False)
        Me.GbNotes.PerformLayout()
        Me.TPAddresses.ResumeLayout(False)
        Me.TPAddresses.PerformLayout()
        Me.PnlAddresses.ResumeLayout(False)
        Me.PnlAddresses.PerformLayout()
        Me.GbAdditional.ResumeLayout(False)
        Me.GbAdditional.PerformLayout()
        Me.GbConnections.ResumeLayout(False)
        Me.GbConnections.PerformLayout()
        Me.GbCAddress.ResumeLayout(False)
        Me.GbCAddress.PerformLayout()
        Me.gbAAction.ResumeLayout(False)
        Me.GbARecord.ResumeLayout(False)
        Me.TPHistory.ResumeLayout(False)
        Me.TPHistory.PerformLayout()
        Me.PnlHistory.ResumeLayout(False)
        Me.PnlHistory.PerformLayout()
        Me.GbAddRecord.ResumeLayout(False)
        Me.GbPrint.ResumeLayout(False)
        Me.GbPrint.PerformLayout()
        Me.GbPrintAll.ResumeLayout(False)
        Me.GbHistory.ResumeLayout(False)
        CType(Me.DGVHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TpQuotes.ResumeLayout(False)
        Me.TpQuotes.PerformLayout()
        Me.PnlQuotes.ResumeLayout(False)
        Me.PnlQuotes.PerformLayout()
        Me.GbQuoteAdd.ResumeLayout(False)
        Me.GbConvert.ResumeLayout(False)
        Me.GbQuotes.ResumeLayout(False)
        CType(Me.DGVQuote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TPInvoices.ResumeLayout(False)
        Me.TPInvoices.PerformLayout()
        Me.PnlInvoices.ResumeLayout(False)
        Me.PnlInvoices.PerformLayout()
        Me.GbInvoiceAdd.ResumeLayout(False)
        Me.GbStatement.ResumeLayout(False)
        Me.GbInvoices.ResumeLayout(False)
        CType(Me.DGVInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TPPayments.ResumeLayout(False)
        Me.TPPayments.PerformLayout()
        Me.PnlPayments.ResumeLayout(False)
        Me.PnlPayments.PerformLayout()
        Me.GbPayment.ResumeLayout(False)
        Me.GbPayment.PerformLayout()
        Me.GbDatePaid.ResumeLayout(False)
        Me.GbDatePaid.PerformLayout()
        Me.GbPaymentAdd.ResumeLayout(False)
        Me.GbFilter.ResumeLayout(False)
        Me.GbFilter.PerformLayout()
        Me.GbPaymentView.ResumeLayout(False)
        Me.GbPaymentView.PerformLayout()
        Me.GbPaymentInvoices.ResumeLayout(False)
        CType(Me.DGVPayment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TPDocuments.ResumeLayout(False)
        Me.TPDocuments.PerformLayout()
        Me.PnlDocuments.ResumeLayout(False)
        Me.PnlDocuments.PerformLayout()
        Me.GBCreate.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GBDocs.ResumeLayout(False)
        CType(Me.DGVDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBImport.ResumeLayout(False)
        Me.GBImport.PerformLayout()
        Me.GBDocDelete.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
