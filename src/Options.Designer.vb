<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Me.TcOptions = New System.Windows.Forms.TabControl()
        Me.GbClose = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.TpGeneral = New System.Windows.Forms.TabPage()
        Me.TpLocation = New System.Windows.Forms.TabPage()
        Me.TpUser = New System.Windows.Forms.TabPage()
        Me.TpPreference = New System.Windows.Forms.TabPage()
        Me.TpInvoice = New System.Windows.Forms.TabPage()
        Me.TpStatement = New System.Windows.Forms.TabPage()
        Me.GbVAT = New System.Windows.Forms.GroupBox()
        Me.RbVAT1 = New System.Windows.Forms.RadioButton()
        Me.RbVAT2 = New System.Windows.Forms.RadioButton()
        Me.RbVAT3 = New System.Windows.Forms.RadioButton()
        Me.TbVATRate = New System.Windows.Forms.TextBox()
        Me.GbLogLevel = New System.Windows.Forms.GroupBox()
        Me.RbLog0 = New System.Windows.Forms.RadioButton()
        Me.RbLog1 = New System.Windows.Forms.RadioButton()
        Me.RbLog2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RbMinimize0 = New System.Windows.Forms.RadioButton()
        Me.RbMinimize1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RbRemLanding0 = New System.Windows.Forms.RadioButton()
        Me.RbRemLanding1 = New System.Windows.Forms.RadioButton()
        Me.RbRemLanding2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TbAutoMsgL = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TbAutoMsgS = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBStockLevel1 = New System.Windows.Forms.RadioButton()
        Me.RBStockLevel2 = New System.Windows.Forms.RadioButton()
        Me.RBStockLevel3 = New System.Windows.Forms.RadioButton()
        Me.CBStock = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CbBackup = New System.Windows.Forms.CheckBox()
        Me.CbHelp = New System.Windows.Forms.CheckBox()
        Me.CbLock = New System.Windows.Forms.CheckBox()
        Me.GbRoot = New System.Windows.Forms.GroupBox()
        Me.LblRoot2 = New System.Windows.Forms.Label()
        Me.TbRoot = New System.Windows.Forms.TextBox()
        Me.BtnChooseFolder = New System.Windows.Forms.Button()
        Me.GBClient = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TbClient = New System.Windows.Forms.TextBox()
        Me.BtnChooseClient = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TbDBase = New System.Windows.Forms.TextBox()
        Me.BtnChooseDBase = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TbReminder = New System.Windows.Forms.TextBox()
        Me.BtnChooseDBaseR = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TbTName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TbTAddress = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TbTPhone = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TbTHeader1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TbTHeader2 = New System.Windows.Forms.TextBox()
        Me.GbCF1 = New System.Windows.Forms.GroupBox()
        Me.RbCF1 = New System.Windows.Forms.RadioButton()
        Me.RbCF2 = New System.Windows.Forms.RadioButton()
        Me.GbCF2 = New System.Windows.Forms.GroupBox()
        Me.RbCF3 = New System.Windows.Forms.RadioButton()
        Me.RbCF4 = New System.Windows.Forms.RadioButton()
        Me.GbCF3 = New System.Windows.Forms.GroupBox()
        Me.RbCF5 = New System.Windows.Forms.RadioButton()
        Me.RbCF6 = New System.Windows.Forms.RadioButton()
        Me.GBContact = New System.Windows.Forms.GroupBox()
        Me.TbContact = New System.Windows.Forms.TextBox()
        Me.GbLabel = New System.Windows.Forms.GroupBox()
        Me.CbBrother = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CbLblPrinter = New System.Windows.Forms.ComboBox()
        Me.GbTemplate1 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TbInvoiceID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TbInvoice = New System.Windows.Forms.TextBox()
        Me.BtnChooseInvoice = New System.Windows.Forms.Button()
        Me.GbTemplate2 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TbInvoiceID2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TbInvoice2 = New System.Windows.Forms.TextBox()
        Me.BtnChooseInvoice2 = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TbInvoiceID3 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TbInvoice3 = New System.Windows.Forms.TextBox()
        Me.BtnChooseInvoice3 = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TbStatementID = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TbStatement = New System.Windows.Forms.TextBox()
        Me.BtnChooseStatement = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TbStatementID2 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TbStatement2 = New System.Windows.Forms.TextBox()
        Me.BtnChooseStatement2 = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TbStatementID3 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TbStatement3 = New System.Windows.Forms.TextBox()
        Me.BtnChooseStatement3 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        'TcOptions
        Me.TcOptions.Controls.AddRange(New System.Windows.Forms.Control() {Me.TpGeneral, Me.TpLocation, Me.TpUser, Me.TpPreference, Me.TpInvoice, Me.TpStatement})
        Me.TcOptions.Location = New System.Drawing.Point(12, 12)
        Me.TcOptions.Name = "TcOptions"
        Me.TcOptions.Size = New System.Drawing.Size(576, 360)
        'GbClose
        Me.GbClose.Controls.AddRange(New System.Windows.Forms.Control() {Me.BtnClose})
        Me.GbClose.Location = New System.Drawing.Point(508, 378)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(80, 56)
        Me.GbClose.Text = "Action"
        'BtnClose
        Me.BtnClose.Location = New System.Drawing.Point(10, 20)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(60, 26)
        Me.BtnClose.Text = "Close"
        'TpGeneral
        Me.TpGeneral.Controls.AddRange(New System.Windows.Forms.Control() {Me.GbVAT, Me.GbLogLevel, Me.GroupBox3, Me.GroupBox4, Me.GroupBox5, Me.GroupBox1, Me.GroupBox2})
        Me.TpGeneral.Name = "TpGeneral"
        Me.TpGeneral.Text = "General"
        'TpLocation
        Me.TpLocation.Controls.AddRange(New System.Windows.Forms.Control() {Me.GbRoot, Me.GBClient, Me.Label1, Me.TbDBase, Me.BtnChooseDBase, Me.Label2, Me.Label19, Me.TbReminder, Me.BtnChooseDBaseR, Me.Label20})
        Me.TpLocation.Name = "TpLocation"
        Me.TpLocation.Text = "Locations"
        'TpUser
        Me.TpUser.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox6, Me.GroupBox7})
        Me.TpUser.Name = "TpUser"
        Me.TpUser.Text = "User"
        'TpPreference
        Me.TpPreference.Controls.AddRange(New System.Windows.Forms.Control() {Me.GbCF1, Me.GbCF2, Me.GbCF3, Me.GBContact, Me.GbLabel})
        Me.TpPreference.Name = "TpPreference"
        Me.TpPreference.Text = "Preferences"
        'TpInvoice
        Me.TpInvoice.Controls.AddRange(New System.Windows.Forms.Control() {Me.GbTemplate1, Me.GbTemplate2, Me.GroupBox10})
        Me.TpInvoice.Name = "TpInvoice"
        Me.TpInvoice.Text = "Invoice"
        'TpStatement
        Me.TpStatement.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox8, Me.GroupBox9, Me.GroupBox11})
        Me.TpStatement.Name = "TpStatement"
        Me.TpStatement.Text = "Statement"
        'GbVAT
        Me.GbVAT.Controls.AddRange(New System.Windows.Forms.Control() {Me.RbVAT1, Me.RbVAT2, Me.RbVAT3, Me.TbVATRate})
        Me.GbVAT.Location = New System.Drawing.Point(6, 6)
        Me.GbVAT.Name = "GbVAT"
        Me.GbVAT.Size = New System.Drawing.Size(180, 110)
        Me.GbVAT.Text = "VAT rate"
        'RbVAT1
        Me.RbVAT1.Location = New System.Drawing.Point(10, 20)
        Me.RbVAT1.Name = "RbVAT1"
        Me.RbVAT1.Size = New System.Drawing.Size(100, 20)
        Me.RbVAT1.Text = "No VAT"
        'RbVAT2
        Me.RbVAT2.Location = New System.Drawing.Point(10, 44)
        Me.RbVAT2.Name = "RbVAT2"
        Me.RbVAT2.Size = New System.Drawing.Size(100, 20)
        Me.RbVAT2.Text = "20%"
        'RbVAT3
        Me.RbVAT3.Location = New System.Drawing.Point(10, 68)
        Me.RbVAT3.Name = "RbVAT3"
        Me.RbVAT3.Size = New System.Drawing.Size(60, 20)
        Me.RbVAT3.Text = "Other"
        'TbVATRate
        Me.TbVATRate.Location = New System.Drawing.Point(80, 68)
        Me.TbVATRate.Name = "TbVATRate"
        Me.TbVATRate.Size = New System.Drawing.Size(60, 20)
        'GbLogLevel
        Me.GbLogLevel.Controls.AddRange(New System.Windows.Forms.Control() {Me.RbLog0, Me.RbLog1, Me.RbLog2})
        Me.GbLogLevel.Location = New System.Drawing.Point(192, 6)
        Me.GbLogLevel.Name = "GbLogLevel"
        Me.GbLogLevel.Size = New System.Drawing.Size(180, 110)
        Me.GbLogLevel.Text = "Log level"
        'RbLog0
        Me.RbLog0.Location = New System.Drawing.Point(10, 20)
        Me.RbLog0.Name = "RbLog0"
        Me.RbLog0.Size = New System.Drawing.Size(150, 20)
        Me.RbLog0.Text = "Off"
        'RbLog1
        Me.RbLog1.Location = New System.Drawing.Point(10, 44)
        Me.RbLog1.Name = "RbLog1"
        Me.RbLog1.Size = New System.Drawing.Size(150, 20)
        Me.RbLog1.Text = "Level 1"
        'RbLog2
        Me.RbLog2.Location = New System.Drawing.Point(10, 68)
        Me.RbLog2.Name = "RbLog2"
        Me.RbLog2.Size = New System.Drawing.Size(150, 20)
        Me.RbLog2.Text = "Level 2"
        'GroupBox3
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.RbMinimize0, Me.RbMinimize1})
        Me.GroupBox3.Location = New System.Drawing.Point(378, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(180, 110)
        Me.GroupBox3.Text = "Minimize to"
        'RbMinimize0
        Me.RbMinimize0.Location = New System.Drawing.Point(10, 20)
        Me.RbMinimize0.Name = "RbMinimize0"
        Me.RbMinimize0.Size = New System.Drawing.Size(150, 20)
        Me.RbMinimize0.Text = "Taskbar"
        'RbMinimize1
        Me.RbMinimize1.Location = New System.Drawing.Point(10, 44)
        Me.RbMinimize1.Name = "RbMinimize1"
        Me.RbMinimize1.Size = New System.Drawing.Size(150, 20)
        Me.RbMinimize1.Text = "System tray"
        'GroupBox4
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.RbRemLanding0, Me.RbRemLanding1, Me.RbRemLanding2})
        Me.GroupBox4.Location = New System.Drawing.Point(6, 122)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(180, 110)
        Me.GroupBox4.Text = "Reminder position"
        'RbRemLanding0
        Me.RbRemLanding0.Location = New System.Drawing.Point(10, 20)
        Me.RbRemLanding0.Name = "RbRemLanding0"
        Me.RbRemLanding0.Size = New System.Drawing.Size(150, 20)
        Me.RbRemLanding0.Text = "Bottom left"
        'RbRemLanding1
        Me.RbRemLanding1.Location = New System.Drawing.Point(10, 44)
        Me.RbRemLanding1.Name = "RbRemLanding1"
        Me.RbRemLanding1.Size = New System.Drawing.Size(150, 20)
        Me.RbRemLanding1.Text = "Centre"
        'RbRemLanding2
        Me.RbRemLanding2.Location = New System.Drawing.Point(10, 68)
        Me.RbRemLanding2.Name = "RbRemLanding2"
        Me.RbRemLanding2.Size = New System.Drawing.Size(150, 20)
        Me.RbRemLanding2.Text = "Bottom right"
        'GroupBox5
        Me.GroupBox5.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label11, Me.TbAutoMsgL, Me.Label5, Me.Label12, Me.TbAutoMsgS, Me.Label13})
        Me.GroupBox5.Location = New System.Drawing.Point(192, 122)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(180, 110)
        Me.GroupBox5.Text = "Message display"
        'Label11
        Me.Label11.Location = New System.Drawing.Point(10, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 20)
        Me.Label11.Text = "Long"
        'TbAutoMsgL
        Me.TbAutoMsgL.Location = New System.Drawing.Point(60, 22)
        Me.TbAutoMsgL.Name = "TbAutoMsgL"
        Me.TbAutoMsgL.Size = New System.Drawing.Size(45, 20)
        'Label5
        Me.Label5.Location = New System.Drawing.Point(110, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 20)
        Me.Label5.Text = "seconds"
        'Label12
        Me.Label12.Location = New System.Drawing.Point(10, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 20)
        Me.Label12.Text = "Short"
        'TbAutoMsgS
        Me.TbAutoMsgS.Location = New System.Drawing.Point(60, 52)
        Me.TbAutoMsgS.Name = "TbAutoMsgS"
        Me.TbAutoMsgS.Size = New System.Drawing.Size(45, 20)
        'Label13
        Me.Label13.Location = New System.Drawing.Point(110, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 20)
        Me.Label13.Text = "seconds"
        'GroupBox1
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.RBStockLevel1, Me.RBStockLevel2, Me.RBStockLevel3, Me.CBStock})
        Me.GroupBox1.Location = New System.Drawing.Point(378, 122)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 110)
        Me.GroupBox1.Text = "Stock level"
        'RBStockLevel1
        Me.RBStockLevel1.Location = New System.Drawing.Point(10, 20)
        Me.RBStockLevel1.Name = "RBStockLevel1"
        Me.RBStockLevel1.Size = New System.Drawing.Size(150, 20)
        Me.RBStockLevel1.Text = "Level 1"
        'RBStockLevel2
        Me.RBStockLevel2.Location = New System.Drawing.Point(10, 40)
        Me.RBStockLevel2.Name = "RBStockLevel2"
        Me.RBStockLevel2.Size = New System.Drawing.Size(150, 20)
        Me.RBStockLevel2.Text = "Level 2"
        'RBStockLevel3
        Me.RBStockLevel3.Location = New System.Drawing.Point(10, 60)
        Me.RBStockLevel3.Name = "RBStockLevel3"
        Me.RBStockLevel3.Size = New System.Drawing.Size(150, 20)
        Me.RBStockLevel3.Text = "Level 3"
        'CBStock
        Me.CBStock.Location = New System.Drawing.Point(10, 82)
        Me.CBStock.Name = "CBStock"
        Me.CBStock.Size = New System.Drawing.Size(160, 20)
        Me.CBStock.Text = "Allow negative stock"
        'GroupBox2
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.CbBackup, Me.CbHelp, Me.CbLock})
        Me.GroupBox2.Location = New System.Drawing.Point(6, 238)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(366, 90)
        Me.GroupBox2.Text = "Program"
        'CbBackup
        Me.CbBackup.Location = New System.Drawing.Point(10, 20)
        Me.CbBackup.Name = "CbBackup"
        Me.CbBackup.Size = New System.Drawing.Size(300, 20)
        Me.CbBackup.Text = "Backup the database on exit"
        'CbHelp
        Me.CbHelp.Location = New System.Drawing.Point(10, 42)
        Me.CbHelp.Name = "CbHelp"
        Me.CbHelp.Size = New System.Drawing.Size(300, 20)
        Me.CbHelp.Text = "Show help"
        'CbLock
        Me.CbLock.Location = New System.Drawing.Point(10, 64)
        Me.CbLock.Name = "CbLock"
        Me.CbLock.Size = New System.Drawing.Size(300, 20)
        Me.CbLock.Text = "Lock on minimize"
        'GbRoot
        Me.GbRoot.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblRoot2, Me.TbRoot, Me.BtnChooseFolder})
        Me.GbRoot.Location = New System.Drawing.Point(6, 6)
        Me.GbRoot.Name = "GbRoot"
        Me.GbRoot.Size = New System.Drawing.Size(552, 56)
        Me.GbRoot.Text = "Root folder"
        'LblRoot2
        Me.LblRoot2.Location = New System.Drawing.Point(10, 25)
        Me.LblRoot2.Name = "LblRoot2"
        Me.LblRoot2.Size = New System.Drawing.Size(80, 20)
        Me.LblRoot2.Text = "Folder"
        'TbRoot
        Me.TbRoot.Location = New System.Drawing.Point(95, 22)
        Me.TbRoot.Name = "TbRoot"
        Me.TbRoot.Size = New System.Drawing.Size(375, 20)
        'BtnChooseFolder
        Me.BtnChooseFolder.Location = New System.Drawing.Point(478, 20)
        Me.BtnChooseFolder.Name = "BtnChooseFolder"
        Me.BtnChooseFolder.Size = New System.Drawing.Size(60, 24)
        Me.BtnChooseFolder.Text = "..."
        'GBClient
        Me.GBClient.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label17, Me.TbClient, Me.BtnChooseClient, Me.Label18})
        Me.GBClient.Location = New System.Drawing.Point(6, 68)
        Me.GBClient.Name = "GBClient"
        Me.GBClient.Size = New System.Drawing.Size(552, 76)
        Me.GBClient.Text = "Customer folder"
        'Label17
        Me.Label17.Location = New System.Drawing.Point(10, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 20)
        Me.Label17.Text = "Folder"
        'TbClient
        Me.TbClient.Location = New System.Drawing.Point(95, 22)
        Me.TbClient.Name = "TbClient"
        Me.TbClient.Size = New System.Drawing.Size(375, 20)
        'BtnChooseClient
        Me.BtnChooseClient.Location = New System.Drawing.Point(478, 20)
        Me.BtnChooseClient.Name = "BtnChooseClient"
        Me.BtnChooseClient.Size = New System.Drawing.Size(60, 24)
        Me.BtnChooseClient.Text = "..."
        'Label18
        Me.Label18.Location = New System.Drawing.Point(95, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(375, 20)
        Me.Label18.Text = "Default folder for customer files"
        'Label1
        Me.Label1.Location = New System.Drawing.Point(16, 163)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.Text = "Database"
        'TbDBase
        Me.TbDBase.Location = New System.Drawing.Point(101, 160)
        Me.TbDBase.Name = "TbDBase"
        Me.TbDBase.Size = New System.Drawing.Size(375, 20)
        'BtnChooseDBase
        Me.BtnChooseDBase.Location = New System.Drawing.Point(484, 158)
        Me.BtnChooseDBase.Name = "BtnChooseDBase"
        Me.BtnChooseDBase.Size = New System.Drawing.Size(60, 24)
        Me.BtnChooseDBase.Text = "..."
        'Label2
        Me.Label2.Location = New System.Drawing.Point(101, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(375, 20)
        Me.Label2.Text = "Main database file"
        'Label19
        Me.Label19.Location = New System.Drawing.Point(16, 223)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 20)
        Me.Label19.Text = "Reminders"
        'TbReminder
        Me.TbReminder.Location = New System.Drawing.Point(101, 220)
        Me.TbReminder.Name = "TbReminder"
        Me.TbReminder.Size = New System.Drawing.Size(375, 20)
        'BtnChooseDBaseR
        Me.BtnChooseDBaseR.Location = New System.Drawing.Point(484, 218)
        Me.BtnChooseDBaseR.Name = "BtnChooseDBaseR"
        Me.BtnChooseDBaseR.Size = New System.Drawing.Size(60, 24)
        Me.BtnChooseDBaseR.Text = "..."
        'Label20
        Me.Label20.Location = New System.Drawing.Point(101, 244)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(375, 20)
        Me.Label20.Text = "Reminder database file"
        'GroupBox6
        Me.GroupBox6.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label8, Me.TbTName, Me.Label7, Me.TbTAddress, Me.Label6, Me.TbTPhone})
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(552, 110)
        Me.GroupBox6.Text = "Trading details"
        'Label8
        Me.Label8.Location = New System.Drawing.Point(10, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 20)
        Me.Label8.Text = "Name"
        'TbTName
        Me.TbTName.Location = New System.Drawing.Point(90, 22)
        Me.TbTName.Name = "TbTName"
        Me.TbTName.Size = New System.Drawing.Size(450, 20)
        'Label7
        Me.Label7.Location = New System.Drawing.Point(10, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 20)
        Me.Label7.Text = "Address"
        'TbTAddress
        Me.TbTAddress.Location = New System.Drawing.Point(90, 49)
        Me.TbTAddress.Name = "TbTAddress"
        Me.TbTAddress.Size = New System.Drawing.Size(450, 20)
        'Label6
        Me.Label6.Location = New System.Drawing.Point(10, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 20)
        Me.Label6.Text = "Phone"
        'TbTPhone
        Me.TbTPhone.Location = New System.Drawing.Point(90, 76)
        Me.TbTPhone.Name = "TbTPhone"
        Me.TbTPhone.Size = New System.Drawing.Size(450, 20)
        'GroupBox7
        Me.GroupBox7.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label9, Me.TbTHeader1, Me.Label10, Me.TbTHeader2})
        Me.GroupBox7.Location = New System.Drawing.Point(6, 122)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(552, 84)
        Me.GroupBox7.Text = "Headers"
        'Label9
        Me.Label9.Location = New System.Drawing.Point(10, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 20)
        Me.Label9.Text = "Header 1"
        'TbTHeader1
        Me.TbTHeader1.Location = New System.Drawing.Point(90, 22)
        Me.TbTHeader1.Name = "TbTHeader1"
        Me.TbTHeader1.Size = New System.Drawing.Size(450, 20)
        'Label10
        Me.Label10.Location = New System.Drawing.Point(10, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 20)
        Me.Label10.Text = "Header 2"
        'TbTHeader2
        Me.TbTHeader2.Location = New System.Drawing.Point(90, 49)
        Me.TbTHeader2.Name = "TbTHeader2"
        Me.TbTHeader2.Size = New System.Drawing.Size(450, 20)
        'GbCF1
        Me.GbCF1.Controls.AddRange(New System.Windows.Forms.Control() {Me.RbCF1, Me.RbCF2})
        Me.GbCF1.Location = New System.Drawing.Point(6, 6)
        Me.GbCF1.Name = "GbCF1"
        Me.GbCF1.Size = New System.Drawing.Size(180, 76)
        Me.GbCF1.Text = "Folder name starts with"
        'RbCF1
        Me.RbCF1.Location = New System.Drawing.Point(10, 20)
        Me.RbCF1.Name = "RbCF1"
        Me.RbCF1.Size = New System.Drawing.Size(150, 20)
        Me.RbCF1.Text = "Last Name"
        'RbCF2
        Me.RbCF2.Location = New System.Drawing.Point(10, 44)
        Me.RbCF2.Name = "RbCF2"
        Me.RbCF2.Size = New System.Drawing.Size(150, 20)
        Me.RbCF2.Text = "First Name"
        'GbCF2
        Me.GbCF2.Controls.AddRange(New System.Windows.Forms.Control() {Me.RbCF3, Me.RbCF4})
        Me.GbCF2.Location = New System.Drawing.Point(192, 6)
        Me.GbCF2.Name = "GbCF2"
        Me.GbCF2.Size = New System.Drawing.Size(180, 76)
        Me.GbCF2.Text = "Last Name"
        'RbCF3
        Me.RbCF3.Location = New System.Drawing.Point(10, 20)
        Me.RbCF3.Name = "RbCF3"
        Me.RbCF3.Size = New System.Drawing.Size(150, 20)
        Me.RbCF3.Text = "Upper case"
        'RbCF4
        Me.RbCF4.Location = New System.Drawing.Point(10, 44)
        Me.RbCF4.Name = "RbCF4"
        Me.RbCF4.Size = New System.Drawing.Size(150, 20)
        Me.RbCF4.Text = "As typed"
        'GbCF3
        Me.GbCF3.Controls.AddRange(New System.Windows.Forms.Control() {Me.RbCF5, Me.RbCF6})
        Me.GbCF3.Location = New System.Drawing.Point(378, 6)
        Me.GbCF3.Name = "GbCF3"
        Me.GbCF3.Size = New System.Drawing.Size(180, 76)
        Me.GbCF3.Text = "Customer ID"
        'RbCF5
        Me.RbCF5.Location = New System.Drawing.Point(10, 20)
        Me.RbCF5.Name = "RbCF5"
        Me.RbCF5.Size = New System.Drawing.Size(150, 20)
        Me.RbCF5.Text = "Add to folder name"
        'RbCF6
        Me.RbCF6.Location = New System.Drawing.Point(10, 44)
        Me.RbCF6.Name = "RbCF6"
        Me.RbCF6.Size = New System.Drawing.Size(150, 20)
        Me.RbCF6.Text = "Leave out"
        'GBContact
        Me.GBContact.Controls.AddRange(New System.Windows.Forms.Control() {Me.TbContact})
        Me.GBContact.Location = New System.Drawing.Point(6, 88)
        Me.GBContact.Name = "GBContact"
        Me.GBContact.Size = New System.Drawing.Size(552, 52)
        Me.GBContact.Text = "Contact text"
        'TbContact
        Me.TbContact.Location = New System.Drawing.Point(10, 20)
        Me.TbContact.Name = "TbContact"
        Me.TbContact.Size = New System.Drawing.Size(530, 20)
        'GbLabel
        Me.GbLabel.Controls.AddRange(New System.Windows.Forms.Control() {Me.CbBrother, Me.Label4, Me.CbLblPrinter})
        Me.GbLabel.Location = New System.Drawing.Point(6, 146)
        Me.GbLabel.Name = "GbLabel"
        Me.GbLabel.Size = New System.Drawing.Size(552, 80)
        Me.GbLabel.Text = "Label printer"
        'CbBrother
        Me.CbBrother.Location = New System.Drawing.Point(10, 20)
        Me.CbBrother.Name = "CbBrother"
        Me.CbBrother.Size = New System.Drawing.Size(250, 20)
        Me.CbBrother.Text = "Print labels"
        'Label4
        Me.Label4.Location = New System.Drawing.Point(10, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 20)
        Me.Label4.Text = "Printer"
        'CbLblPrinter
        Me.CbLblPrinter.Location = New System.Drawing.Point(90, 47)
        Me.CbLblPrinter.Name = "CbLblPrinter"
        Me.CbLblPrinter.Size = New System.Drawing.Size(300, 21)
        'GbTemplate1
        Me.GbTemplate1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label14, Me.TbInvoiceID, Me.Label3, Me.TbInvoice, Me.BtnChooseInvoice})
        Me.GbTemplate1.Location = New System.Drawing.Point(6, 6)
        Me.GbTemplate1.Name = "GbTemplate1"
        Me.GbTemplate1.Size = New System.Drawing.Size(552, 80)
        Me.GbTemplate1.Text = "Invoice template 1"
        'Label14
        Me.Label14.Location = New System.Drawing.Point(10, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 20)
        Me.Label14.Text = "ID"
        'TbInvoiceID
        Me.TbInvoiceID.Location = New System.Drawing.Point(90, 22)
        Me.TbInvoiceID.Name = "TbInvoiceID"
        Me.TbInvoiceID.Size = New System.Drawing.Size(150, 20)
        'Label3
        Me.Label3.Location = New System.Drawing.Point(10, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 20)
        Me.Label3.Text = "Template"
        'TbInvoice
        Me.TbInvoice.Location = New System.Drawing.Point(90, 49)
        Me.TbInvoice.Name = "TbInvoice"
        Me.TbInvoice.Size = New System.Drawing.Size(380, 20)
        'BtnChooseInvoice
        Me.BtnChooseInvoice.Location = New System.Drawing.Point(478, 47)
        Me.BtnChooseInvoice.Name = "BtnChooseInvoice"
        Me.BtnChooseInvoice.Size = New System.Drawing.Size(60, 24)
        Me.BtnChooseInvoice.Text = "..."
        'GbTemplate2
        Me.GbTemplate2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label15, Me.TbInvoiceID2, Me.Label16, Me.TbInvoice2, Me.BtnChooseInvoice2})
        Me.GbTemplate2.Location = New System.Drawing.Point(6, 92)
        Me.GbTemplate2.Name = "GbTemplate2"
        Me.GbTemplate2.Size = New System.Drawing.Size(552, 80)
        Me.GbTemplate2.Text = "Invoice template 2"
        'Label15
        Me.Label15.Location = New System.Drawing.Point(10, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 20)
        Me.Label15.Text = "ID"
        'TbInvoiceID2
        Me.TbInvoiceID2.Location = New System.Drawing.Point(90, 22)
        Me.TbInvoiceID2.Name = "TbInvoiceID2"
        Me.TbInvoiceID2.Size = New System.Drawing.Size(150, 20)
        'Label16
        Me.Label16.Location = New System.Drawing.Point(10, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 20)
        Me.Label16.Text = "Template"
        'TbInvoice2
        Me.TbInvoice2.Location = New System.Drawing.Point(90, 49)
        Me.TbInvoice2.Name = "TbInvoice2"
        Me.TbInvoice2.Size = New System.Drawing.Size(380, 20)
        'BtnChooseInvoice2
        Me.BtnChooseInvoice2.Location = New System.Drawing.Point(478, 47)
        Me.BtnChooseInvoice2.Name = "BtnChooseInvoice2"
        Me.BtnChooseInvoice2.Size = New System.Drawing.Size(60, 24)
        Me.BtnChooseInvoice2.Text = "..."
        'GroupBox10
        Me.GroupBox10.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label25, Me.TbInvoiceID3, Me.Label26, Me.TbInvoice3, Me.BtnChooseInvoice3})
        Me.GroupBox10.Location = New System.Drawing.Point(6, 178)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(552, 80)
        Me.GroupBox10.Text = "Invoice template 3"
        'Label25
        Me.Label25.Location = New System.Drawing.Point(10, 25)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(75, 20)
        Me.Label25.Text = "ID"
        'TbInvoiceID3
        Me.TbInvoiceID3.Location = New System.Drawing.Point(90, 22)
        Me.TbInvoiceID3.Name = "TbInvoiceID3"
        Me.TbInvoiceID3.Size = New System.Drawing.Size(150, 20)
        'Label26
        Me.Label26.Location = New System.Drawing.Point(10, 52)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(75, 20)
        Me.Label26.Text = "Template"
        'TbInvoice3
        Me.TbInvoice3.Location = New System.Drawing.Point(90, 49)
        Me.TbInvoice3.Name = "TbInvoice3"
        Me.TbInvoice3.Size = New System.Drawing.Size(380, 20)
        'BtnChooseInvoice3
        Me.BtnChooseInvoice3.Location = New System.Drawing.Point(478, 47)
        Me.BtnChooseInvoice3.Name = "BtnChooseInvoice3"
        Me.BtnChooseInvoice3.Size = New System.Drawing.Size(60, 24)
        Me.BtnChooseInvoice3.Text = "..."
        'GroupBox8
        Me.GroupBox8.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label21, Me.TbStatementID, Me.Label22, Me.TbStatement, Me.BtnChooseStatement})
        Me.GroupBox8.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(552, 80)
        Me.GroupBox8.Text = "Statement template 1"
        'Label21
        Me.Label21.Location = New System.Drawing.Point(10, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 20)
        Me.Label21.Text = "ID"
        'TbStatementID
        Me.TbStatementID.Location = New System.Drawing.Point(90, 22)
        Me.TbStatementID.Name = "TbStatementID"
        Me.TbStatementID.Size = New System.Drawing.Size(150, 20)
        'Label22
        Me.Label22.Location = New System.Drawing.Point(10, 52)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 20)
        Me.Label22.Text = "Template"
        'TbStatement
        Me.TbStatement.Location = New System.Drawing.Point(90, 49)
        Me.TbStatement.Name = "TbStatement"
        Me.TbStatement.Size = New System.Drawing.Size(380, 20)
        'BtnChooseStatement
        Me.BtnChooseStatement.Location = New System.Drawing.Point(478, 47)
        Me.BtnChooseStatement.Name = "BtnChooseStatement"
        Me.BtnChooseStatement.Size = New System.Drawing.Size(60, 24)
        Me.BtnChooseStatement.Text = "..."
        'GroupBox9
        Me.GroupBox9.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label23, Me.TbStatementID2, Me.Label24, Me.TbStatement2, Me.BtnChooseStatement2})
        Me.GroupBox9.Location = New System.Drawing.Point(6, 92)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(552, 80)
        Me.GroupBox9.Text = "Statement template 2"
        'Label23
        Me.Label23.Location = New System.Drawing.Point(10, 25)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 20)
        Me.Label23.Text = "ID"
        'TbStatementID2
        Me.TbStatementID2.Location = New System.Drawing.Point(90, 22)
        Me.TbStatementID2.Name = "TbStatementID2"
        Me.TbStatementID2.Size = New System.Drawing.Size(150, 20)
        'Label24
        Me.Label24.Location = New System.Drawing.Point(10, 52)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(75, 20)
        Me.Label24.Text = "Template"
        'TbStatement2
        Me.TbStatement2.Location = New System.Drawing.Point(90, 49)
        Me.TbStatement2.Name = "TbStatement2"
        Me.TbStatement2.Size = New System.Drawing.Size(380, 20)
        'BtnChooseStatement2
        Me.BtnChooseStatement2.Location = New System.Drawing.Point(478, 47)
        Me.BtnChooseStatement2.Name = "BtnChooseStatement2"
        Me.BtnChooseStatement2.Size = New System.Drawing.Size(60, 24)
        Me.BtnChooseStatement2.Text = "..."
        'GroupBox11
        Me.GroupBox11.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label27, Me.TbStatementID3, Me.Label28, Me.TbStatement3, Me.BtnChooseStatement3})
        Me.GroupBox11.Location = New System.Drawing.Point(6, 178)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(552, 80)
        Me.GroupBox11.Text = "Statement template 3"
        'Label27
        Me.Label27.Location = New System.Drawing.Point(10, 25)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 20)
        Me.Label27.Text = "ID"
        'TbStatementID3
        Me.TbStatementID3.Location = New System.Drawing.Point(90, 22)
        Me.TbStatementID3.Name = "TbStatementID3"
        Me.TbStatementID3.Size = New System.Drawing.Size(150, 20)
        'Label28
        Me.Label28.Location = New System.Drawing.Point(10, 52)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(75, 20)
        Me.Label28.Text = "Template"
        'TbStatement3
        Me.TbStatement3.Location = New System.Drawing.Point(90, 49)
        Me.TbStatement3.Name = "TbStatement3"
        Me.TbStatement3.Size = New System.Drawing.Size(380, 20)
        'BtnChooseStatement3
        Me.BtnChooseStatement3.Location = New System.Drawing.Point(478, 47)
        Me.BtnChooseStatement3.Name = "BtnChooseStatement3"
        Me.BtnChooseStatement3.Size = New System.Drawing.Size(60, 24)
        Me.BtnChooseStatement3.Text = "..."
        'Options
        Me.ClientSize = New System.Drawing.Size(600, 446)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TcOptions, Me.GbClose})
        Me.Name = "Options"
        Me.Text = "Options"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GbClose As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TcOptions As System.Windows.Forms.TabControl
    Friend WithEvents TpGeneral As System.Windows.Forms.TabPage
    Friend WithEvents TpLocation As System.Windows.Forms.TabPage
    Friend WithEvents GbRoot As System.Windows.Forms.GroupBox
    Friend WithEvents BtnChooseFolder As System.Windows.Forms.Button
    Friend WithEvents LblRoot2 As System.Windows.Forms.Label
    Friend WithEvents TbRoot As System.Windows.Forms.TextBox
    Friend WithEvents GbVAT As System.Windows.Forms.GroupBox
    Friend WithEvents TbVATRate As System.Windows.Forms.TextBox
    Friend WithEvents RbVAT3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbVAT2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbVAT1 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnChooseDBase As System.Windows.Forms.Button
    Friend WithEvents TbDBase As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GbLogLevel As System.Windows.Forms.GroupBox
    Friend WithEvents RbLog2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbLog1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbLog0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CbBackup As System.Windows.Forms.CheckBox
    Friend WithEvents GbLabel As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CbBrother As System.Windows.Forms.CheckBox
    Friend WithEvents CbLblPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RbMinimize1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbMinimize0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RbRemLanding2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbRemLanding1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbRemLanding0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TbAutoMsgL As System.Windows.Forms.TextBox
    Friend WithEvents TpUser As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TbTPhone As System.Windows.Forms.TextBox
    Friend WithEvents TbTAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TbTName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TbTHeader2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TbTHeader1 As System.Windows.Forms.TextBox
    Friend WithEvents TbAutoMsgS As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBStockLevel1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBStockLevel2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBStockLevel3 As System.Windows.Forms.RadioButton
    Friend WithEvents CBStock As CheckBox
    Friend WithEvents CbHelp As CheckBox
    Friend WithEvents CbLock As CheckBox
    Friend WithEvents TpPreference As TabPage
    Friend WithEvents GBContact As GroupBox
    Friend WithEvents TbContact As TextBox
    Friend WithEvents TpInvoice As TabPage
    Friend WithEvents GbTemplate1 As GroupBox
    Friend WithEvents TbInvoiceID As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents BtnChooseInvoice As Button
    Friend WithEvents TbInvoice As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents GbTemplate2 As GroupBox
    Friend WithEvents TbInvoiceID2 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents BtnChooseInvoice2 As Button
    Friend WithEvents TbInvoice2 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents GBClient As GroupBox
    Friend WithEvents Label18 As Label
    Friend WithEvents TbClient As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents BtnChooseClient As Button
    Friend WithEvents GbCF1 As GroupBox
    Friend WithEvents RbCF2 As RadioButton
    Friend WithEvents RbCF1 As RadioButton
    Friend WithEvents GbCF3 As GroupBox
    Friend WithEvents RbCF6 As RadioButton
    Friend WithEvents RbCF5 As RadioButton
    Friend WithEvents GbCF2 As GroupBox
    Friend WithEvents RbCF4 As RadioButton
    Friend WithEvents RbCF3 As RadioButton
    Friend WithEvents BtnChooseDBaseR As Button
    Friend WithEvents Label19 As Label
    Friend WithEvents TbReminder As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents TpStatement As TabPage
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents TbInvoiceID3 As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents BtnChooseInvoice3 As Button
    Friend WithEvents TbInvoice3 As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents TbStatementID2 As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents BtnChooseStatement2 As Button
    Friend WithEvents TbStatement2 As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents TbStatementID As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents BtnChooseStatement As Button
    Friend WithEvents TbStatement As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents TbStatementID3 As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents BtnChooseStatement3 As Button
    Friend WithEvents TbStatement3 As TextBox
    Friend WithEvents Label28 As Label
End Class
