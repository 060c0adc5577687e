' Options dialog that loads the program's per-user settings from one HKEY_CURRENT_USER registry
' key into its controls when it opens, and writes them back when the user picks a folder, database
' or template. Each file choice goes through OpenFileDialog1, and the full path is split into a
' folder (ending in a backslash) and a file name, held in shared gs_ globals that other code
' reads. Database selection takes two steps: GetDbase validates the file and updates the globals,
' and only when it returns True do SetDBase or SetDBaseR save them and rebuild the Jet connection
' string. The template pickers take a Mode of 0, 2 or 3, which chooses one of three global
' path/name pairs and its text box.
Imports System.IO
Imports System.Drawing.Printing

Partial Public Class Options
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every control from the registry, using the default given to each GetValue call when
    ''' the value is missing. Comparisons such as RateI = 0 rely on late-bound conversion of the
    ''' stored string to a number, so a non-numeric stored value raises a cast error here.
    ''' </summary>
    Private Sub Options_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        GetToolTips()
        TbRoot.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "RootFolder", "")
        ' The rate is kept as a string. For example, "20" selects RbVAT2 and "0" selects RbVAT1,
        ' while "17.5" selects RbVAT3 and puts 17.5 into TbVATRate. The free-text box is filled
        ' only in that third case.
        Dim RateI As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "VATRate", "20")
        If RateI = 0 Then
            RbVAT1.Checked = True
        ElseIf RateI = 20 Then
            RbVAT2.Checked = True
        Else
            RbVAT3.Checked = True
            TbVATRate.Text = RateI
        End If
        TbAutoMsgS.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "AutoMsgS", 0)
        TbAutoMsgL.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "AutoMsg", 40)
        ' The stored value is compared with the text "True". When the value is missing, the
        ' Boolean default True converts to "True" and the box is checked.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "BackupOnExit", True) = "True" Then
            CbBackup.Checked = True
        Else
            CbBackup.Checked = False
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "HelpShow", True) = "True" Then
            CbHelp.Checked = True
        Else
            CbHelp.Checked = False
        End If
        CbLock.Checked = (My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LockOnMinimize", False) = "True")
        ' Any stored value other than 0 selects RbMinimize1.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "Minimize", 0) = 0 Then
            RbMinimize0.Checked = True
        Else
            RbMinimize1.Checked = True
        End If
        ' RateI is reused for several unrelated numeric settings. Here 0 and 1 pick their own
        ' buttons, and any other number falls to the third button. The same pattern holds for
        ' RemLanding and StockLevel below.
        RateI = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LogLevel", 0)
        If RateI = 0 Then
            RbLog0.Checked = True
        ElseIf RateI = 1 Then
            RbLog1.Checked = True
        Else
            RbLog2.Checked = True
        End If
        RateI = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "RemLanding", 0)
        If RateI = 0 Then
            RbRemLanding0.Checked = True
        ElseIf RateI = 1 Then
            RbRemLanding1.Checked = True
        Else
            RbRemLanding2.Checked = True
        End If

        ' The label-printer list holds only the installed printers whose upper-cased name contains
        ' the fixed search text, so the match ignores case. InStr returns a position, and any
        ' non-zero position counts as True.
        For Each prt As String In PrinterSettings.InstalledPrinters
            If InStr(UCase(prt), "BROTHER") Then
                CbLblPrinter.Items.Add(prt)
            End If
        Next
        ' The printer name is restored and the combo enabled only when the feature flag is on.
        ' When it is off, the combo stays empty and disabled.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "EnableLblPrinter", True) Then
            CbBrother.Checked = True
            CbLblPrinter.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LabelPrinter", "")
            CbLblPrinter.Enabled = True
        Else
            CbBrother.Checked = False
            CbLblPrinter.Enabled = False
        End If

        RateI = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StockLevel", 0)
        If RateI = 0 Then
            RBStockLevel1.Checked = True
        ElseIf RateI = 1 Then
            RBStockLevel2.Checked = True
        Else
            RBStockLevel3.Checked = True
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "NegStock", True) Then
            CBStock.Checked = True
        Else
            CBStock.Checked = False
        End If

        ' These reads overwrite the shared globals with the registry values before they are shown.
        ' The defaults are C:\Service Admin\Data\ and SA.mdb, so a first run displays C:\Service
        ' Admin\Data\SA.mdb.
        gs_DataPath = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "DataPath", "C:\Service Admin\Data\")
        gs_CFName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CFName", "")
        gs_DBName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "DBName", "SA.mdb")
        TbClient.Text = gs_CFName
        TbDBase.Text = gs_DataPath & gs_DBName
        ' The reminder path is shown from the shared globals as they stand. This method does not
        ' read DataPathR or DBNameR from the registry.
        TbReminder.Text = gs_DataPathR & gs_DBNameR

        ' The template and ID boxes are filled from the globals as they are when the form opens.
        ' The registry reads of the same globals further down only refresh the globals; these
        ' boxes are not filled again.
        TbInvoice.Text = gs_InvPath & gs_InvName
        TbInvoice2.Text = gs_InvPath2 & gs_InvName2
        TbInvoice3.Text = gs_InvPath3 & gs_InvName3
        TbInvoiceID.Text = gs_InvID
        TbInvoiceID2.Text = gs_InvID2
        TbInvoiceID3.Text = gs_InvID3
        TbStatement.Text = gs_StPath & gs_StName
        TbStatement2.Text = gs_StPath2 & gs_StName2
        TbStatement3.Text = gs_StPath3 & gs_StName3
        TbStatementID.Text = gs_StID
        TbStatementID2.Text = gs_StID2
        TbStatementID3.Text = gs_StID3

        ' CF1 also sets the caption of GbCF2. A value of 0 gives "Last Name" and any other value
        ' gives "First Name".
        RateI = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF1", 0)
        If RateI = 0 Then
            RbCF1.Checked = True
            GbCF2.Text = "Last Name"
        Else
            RbCF2.Checked = True
            GbCF2.Text = "First Name"
        End If
        RateI = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF2", 0)
        If RateI = 0 Then
            RbCF3.Checked = True
        Else
            RbCF4.Checked = True
        End If
        RateI = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF3", 0)
        If RateI = 0 Then
            RbCF5.Checked = True
        Else
            RbCF6.Checked = True
        End If

        ' The folder defaults end in a backslash, so joining a path and a name needs no separator.
        gs_InvPath = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvPath", "C:\Service Admin\Templates\")
        gs_InvPath2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvPath2", "C:\Service Admin\Templates\")
        gs_InvPath3 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvPath3", "C:\Service Admin\Templates\")
        gs_InvName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvName", "Invoice.dotx")
        gs_InvName2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvName2", "")
        gs_InvName3 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvName3", "")
        gs_InvID = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvID", "Template1")
        gs_InvID2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvID2", "Template2")
        gs_InvID3 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvID3", "Template3")
        gs_StPath = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StPath", "C:\Service Admin\Templates\")
        gs_StPath2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StPath2", "C:\Service Admin\Templates\")
        gs_StName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StName", "Statement.dotx")
        gs_StName2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StName2", "")
        gs_StID = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StID", "Template3")
        gs_StID2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StID2", "Template4")

        TbTName.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "TName", "")
        TbTAddress.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "TAddress", "")
        TbTPhone.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "TPhone", "")
        TbTHeader1.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "THeader1", "")
        TbTHeader2.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "THeader2", "")
        TbContact.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "ContactText", "Client Contract")
    End Sub

    ''' <summary>
    ''' Has no declared return type. It returns True for a valid pick and False for an invalid one.
    ''' On cancel it falls through and returns Nothing, which fails the "= True" test in the
    ''' callers, so nothing is saved.
    ''' </summary>
    Private Function GetDbase(Optional Reminder As Boolean = False)

        Dim DBasename As String = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            DBasename = Path.GetFullPath(OpenFileDialog1.FileName)
            ' A file is accepted only when TestField returns True for it with these table and
            ' field arguments. A rejected file leaves all the globals unchanged.
            If TestField(DBasename, "Staff", "FirstName") = True Then
                If Reminder Then
                    gs_DBNameR = Path.GetFileName(OpenFileDialog1.FileName)
                    ' The folder is the full path minus the length of the file name. For example,
                    ' C:\Data\SA.mdb minus SA.mdb (6 characters) leaves C:\Data\, with its
                    ' trailing backslash kept.
                    gs_DataPathR = Strings.Left(DBasename, Len(DBasename) - Len(gs_DBNameR))
                    Return True
                Else
                    gs_DBName = Path.GetFileName(OpenFileDialog1.FileName)
                    gs_DataPath = Strings.Left(DBasename, Len(DBasename) - Len(gs_DBName))
                    Return True
                End If
            Else
                Dim i As String = MsgBox("Not a valid Service Admin database - please reselect", MsgBoxStyle.Exclamation, "Selection problem")
                Return False
            End If
        Else
            ' no change
        End If
    End Function

    ''' <summary>
    ''' Saves the current gs_CFName under CFName and confirms it to the user. It does not change
    ''' TbClient.
    ''' </summary>
    Private Sub SetCFName()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CFName", gs_CFName)
        MsgBox(" New folder path chosen.", MsgBoxStyle.Information, "Information")
    End Sub

    ''' <summary>
    ''' Must run only after GetDbase(False) has set gs_DataPath and gs_DBName. It closes the
    ''' Invoice, Customer and CustomerFind forms before saving and replacing the connection string.
    ''' </summary>
    Private Sub SetDBase()

        Call Invoice.Close()
        Call Customer.Close()
        Call CustomerFind.Close()

        Dim x As Integer
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "DataPath", gs_DataPath)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "DBName", gs_DBName)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CFName", gs_CFName)

        ' Every later database access that uses gs_Connection now points at the newly chosen file
        ' through the Jet 4.0 OLE DB provider.
        gs_Connection = "Provider=Microsoft.jet.OLEDB.4.0; Data Source=" & gs_DataPath & gs_DBName

        TbDBase.Text = gs_DataPath & gs_DBName
        ' Main's status strip is updated right away, and Main is refreshed so the new path shows
        ' at once.
        Main.TssDBase.Text = "Current Database: " & gs_DataPath & gs_DBName
        Main.Refresh()

        ' CheckVersion's result decides whether tables are updated. A value of 0 (vbFalse) or a
        ' negative value does nothing, and only a positive value is passed to UpdateTables.
        x = CheckVersion()

        If x = vbFalse Then
        ElseIf x < 0 Then
        Else
            UpdateTables(x)
        End If

        ' The user is asked to restart the program after the change is saved.
        MsgBox(" New database chosen - (" & TbDBase.Text & ")" & (vbCrLf) &
               "Please restart the program", MsgBoxStyle.Information, "Information")

    End Sub

    ''' <summary>
    ''' The reminder counterpart of SetDBase. It saves the R globals set by GetDbase(True) and
    ''' rebuilds gs_ConnectionR, but does not close forms or check the version.
    ''' </summary>
    Private Sub SetDBaseR()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "DataPathR", gs_DataPathR)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "DBNameR", gs_DBNameR)
        gs_ConnectionR = "Provider=Microsoft.jet.OLEDB.4.0; Data Source=" & gs_DataPathR & gs_DBNameR
        TbReminder.Text = gs_DataPathR & gs_DBNameR
        MsgBox(" New Reminder database chosen - (" & TbReminder.Text & ")", MsgBoxStyle.Information, "Information")
    End Sub

    ''' <summary>
    ''' Mode 0 handles the first template, and Modes 2 and 3 the others. Mode 1 and any other value
    ''' do nothing.
    ''' </summary>
    Private Sub SetInvoice(Optional Mode As Integer = 0)
        Dim InvName As String = ""
        If Mode = 0 Then
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                gs_InvName = Path.GetFileName(OpenFileDialog1.FileName)
                InvName = Path.GetFullPath(OpenFileDialog1.FileName)
                gs_InvPath = Strings.Left(InvName, Len(InvName) - Len(gs_InvName))
            End If
            ' The registry write and the text box refresh happen even when the dialog is
            ' cancelled. In that case the current global values are simply written back unchanged.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvPath", gs_InvPath)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvName", gs_InvName)
            TbInvoice.Text = gs_InvPath & gs_InvName
        ElseIf Mode = 2 Then
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                gs_InvName2 = Path.GetFileName(OpenFileDialog1.FileName)
                InvName = Path.GetFullPath(OpenFileDialog1.FileName)
                gs_InvPath2 = Strings.Left(InvName, Len(InvName) - Len(gs_InvName2))
            End If
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvPath2", gs_InvPath2)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvName2", gs_InvName2)
            TbInvoice2.Text = gs_InvPath2 & gs_InvName2
        ElseIf Mode = 3 Then
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                gs_InvName3 = Path.GetFileName(OpenFileDialog1.FileName)
                InvName = Path.GetFullPath(OpenFileDialog1.FileName)
                gs_InvPath3 = Strings.Left(InvName, Len(InvName) - Len(gs_InvName3))
            End If
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvPath3", gs_InvPath3)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvName3", gs_InvName3)
            TbInvoice3.Text = gs_InvPath3 & gs_InvName3
        Else
        End If
    End Sub

    ''' <summary>
    ''' Works like SetInvoice for the statement templates, writing the StPath and StName values for
    ''' each mode.
    ''' </summary>
    Private Sub SetStatement(Optional Mode As Integer = 0)
        Dim InvName As String = ""
        If Mode = 0 Then
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                gs_StName = Path.GetFileName(OpenFileDialog1.FileName)
                InvName = Path.GetFullPath(OpenFileDialog1.FileName)
                gs_StPath = Strings.Left(InvName, Len(InvName) - Len(gs_StName))
            End If
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StPath", gs_StPath)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StName", gs_StName)
            TbStatement.Text = gs_StPath & gs_StName
        ElseIf Mode = 2 Then
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                gs_StName2 = Path.GetFileName(OpenFileDialog1.FileName)
                InvName = Path.GetFullPath(OpenFileDialog1.FileName)
                gs_StPath2 = Strings.Left(InvName, Len(InvName) - Len(gs_StName2))
            End If
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StPath2", gs_StPath2)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StName2", gs_StName2)
            TbStatement2.Text = gs_StPath2 & gs_StName2
        ElseIf Mode = 3 Then
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                gs_StName3 = Path.GetFileName(OpenFileDialog1.FileName)
                InvName = Path.GetFullPath(OpenFileDialog1.FileName)
                gs_StPath3 = Strings.Left(InvName, Len(InvName) - Len(gs_StName3))
            End If
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StPath3", gs_StPath3)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StName3", gs_StName3)
            TbStatement3.Text = gs_StPath3 & gs_StName3
        Else
            ' An unknown mode changes no settings and is reported through AutohideMsg.
            Call AutohideMsg("Mode error in SerStatement", 0)
        End If
    End Sub

    ''' <summary>
    ''' Builds one balloon ToolTip for the form's buttons and fields. It is called once from Load,
    ''' so each control gets a single tip.
    ''' </summary>
    Private Sub GetToolTips()
        Dim X As New ToolTip
        ' Delays are in milliseconds. A tip appears after 1 second, stays for 5 seconds, and
        ' reappears after 0.5 seconds when the pointer moves to another control.
        X.AutoPopDelay = 5000
        X.InitialDelay = 1000
        X.ReshowDelay = 500
        X.IsBalloon = True
        X.SetToolTip(Me.BtnClose, "Close this Form")

        X.SetToolTip(Me.TbRoot, "Top folder for files, normally the Program folder")
        X.SetToolTip(Me.BtnChooseFolder, "Choose the top folder for files etc.")
        X.SetToolTip(Me.TbClient, "Current location of the default Customer Folder")
        X.SetToolTip(Me.TbDBase, "Current location of the main Access database")
        X.SetToolTip(Me.BtnChooseClient, "Choose a different Customer folder.")
        X.SetToolTip(Me.BtnChooseDBase, "Choose a different database file.")
        X.SetToolTip(Me.BtnChooseInvoice, "Choose a different Invoice template.")
        X.SetToolTip(Me.BtnChooseInvoice2, "Choose a different Invoice 2 template.")
        X.SetToolTip(Me.BtnChooseInvoice3, "Choose a different Invoice 3 template.")
        X.SetToolTip(Me.BtnChooseStatement, "Choose a different Statement template.")
        X.SetToolTip(Me.BtnChooseStatement2, "Choose a different Statement 2 template.")
        X.SetToolTip(Me.BtnChooseStatement3, "Choose a different Statement 3 template.")
        X.SetToolTip(Me.CbLblPrinter, "Choose the default label printer to use.")
        X.SetToolTip(Me.CbBackup, "Choose whether to backup the database when closing the program.")
        X.SetToolTip(Me.RbMinimize0, "Minimize the program to the taskbar.")
        X.SetToolTip(Me.RbMinimize1, "Minimize the program to the system tray.")

    End Sub

    ''' <summary>
    ''' The folder is saved at once and gs_CFName is updated to match.
    ''' </summary>
    Private Sub BtnChooseClient_Click(sender As Object, e As EventArgs) Handles BtnChooseClient.Click
        ' Cancelling the dialog leaves the text box, global and registry untouched.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TbClient.Text = FolderBrowserDialog1.SelectedPath
            gs_CFName = TbClient.Text
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CFName", TbClient.Text)
        End If
    End Sub

    Private Sub BtnChooseDBase_Click(sender As Object, e As EventArgs) Handles BtnChooseDBase.Click
        ' SetDBase runs only when GetDbase returns exactly True, so an invalid or cancelled choice
        ' saves nothing.
        If GetDbase(False) = True Then SetDBase()
    End Sub

    Private Sub BtnChooseDBaseR_Click(sender As Object, e As EventArgs) Handles BtnChooseDBaseR.Click
        If GetDbase(True) = True Then SetDBaseR()
    End Sub

    Private Sub BtnChooseFolder_Click(sender As Object, e As EventArgs) Handles BtnChooseFolder.Click
        ' The root folder is saved straight away without further checks, and no global is updated
        ' here.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TbRoot.Text = FolderBrowserDialog1.SelectedPath
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "RootFolder", TbRoot.Text)
        End If
    End Sub

    ''' <summary>
    ''' Each template button passes the mode that selects its own path/name pair and text box. The
    ''' two template selectors use the same Mode numbers, 0, 2 and 3.
    ''' </summary>
    Private Sub BtnChooseInvoice_Click(sender As Object, e As EventArgs) Handles BtnChooseInvoice.Click
        SetInvoice(0)
    End Sub

    Private Sub BtnChooseInvoice2_Click(sender As Object, e As EventArgs) Handles BtnChooseInvoice2.Click
        SetInvoice(2)
    End Sub

    Private Sub BtnChooseInvoice3_Click(sender As Object, e As EventArgs) Handles BtnChooseInvoice3.Click
        SetInvoice(3)
    End Sub

    Private Sub BtnChooseStatement_Click(sender As Object, e As EventArgs) Handles BtnChooseStatement.Click
        SetStatement(0)
    End Sub

    Private Sub BtnChooseStatement2_Click(sender As Object, e As EventArgs) Handles BtnChooseStatement2.Click
        SetStatement(2)
    End Sub

    Private Sub BtnChooseStatement3_Click(sender As Object, e As EventArgs) Handles BtnChooseStatement3.Click
        SetStatement(3)
    End Sub

    ''' <summary>
    ''' Closing the form discards nothing, because each choice is saved to the registry when it is
    ''' made.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
