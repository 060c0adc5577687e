' Backs the customer form's invoice payment flag, client document folder naming and creation, file
' import and deletion, address record navigation, and the buttons that open related child forms.
' Form-level state is shared throughout: m_Editstate decides what a button does and whether
' closing prompts to save, m_RowPosition2 and m_AddressCount track the shown row of m_DataTable2,
' and the globals gl_CUId and gl_InvoiceId pick the customer and invoice that SQL strings and
' child forms act on. The combo box handlers move the form from state 0 into an edit state on the
' first key or click: 11 for the customer address boxes and 12 for the contact boxes. Database
' writes go either through SetField or through an adapter with a command builder, and the row is
' selected by a WHERE on its id.
Imports System.Data.OleDb
Imports System.IO
Imports System.Reflection

Partial Public Class Customer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the Invoice row for gl_InvoiceId and sets it fully paid or fully unpaid, then writes
    ''' it back. With InvoiceTotal 120, InvPaid True gives Paid True, Payments 120 and Balance 0,
    ''' while False gives Paid False, Balance 120 and Payments 0. gl_InvoiceId must name an existing
    ''' invoice, because row 0 is used without a row count check.
    ''' </summary>
    Private Sub SetPayment(ByVal InvPaid As Boolean)
        Dim SelectString As String = "Select * FROM Invoice WHERE InvNo = " & gl_InvoiceId
        ' m_DataTable is a form field, and it is replaced with a fresh table on every call.
        m_DataTable = New DataTable
        Using Connection As New OleDbConnection(gs_Connection)
            Connection.Open()
            Using DataAdapter As New OleDbDataAdapter(SelectString, Connection)
                DataAdapter.Fill(m_DataTable)
                DataAdapter.Dispose()
            End Using
            Connection.Close()
        End Using
        With m_DataTable
            If InvPaid Then
                .Rows(0)("Paid") = True
                .Rows(0)("Payments") = .Rows(0)("InvoiceTotal")
                .Rows(0)("Balance") = 0
            Else
                .Rows(0)("Paid") = False
                .Rows(0)("Balance") = .Rows(0)("InvoiceTotal")
                .Rows(0)("Payments") = 0
            End If
        End With
        ' The write goes through m_DA, set here on the same Invoice select. The local adapter above
        ' only reads and is gone by this point.
        m_DA = New OleDbDataAdapter(SelectString, gc_CN)
        ' The command builder generates the UPDATE from the adapter's Select *, which brings back
        ' the table's key column that it needs to do so.
        m_CB = New OleDbCommandBuilder(m_DA)
        ' Update sends only modified rows, and the three assignments above mark row 0 as modified.
        m_DA.Update(m_DataTable)
        DGVInvoice.Refresh()

    End Sub
    ''' <summary>
    ''' Builds the client folder name from the name boxes, choosing order and case from three flags
    ''' in the application's current-user registry key. Each flag reads as 0 when it is absent. CF1
    ''' = 0 puts the last name first, and any other value puts the first name first. CF2 = 0
    ''' upper-cases only the leading name. CF3 = 0 appends "-" and gl_CUId. For example, last
    ''' "smith", first "Ann" and id 42 give "SMITH Ann-42" with all flags at 0, and "Ann smith" with
    ''' all flags at 1. With no As clause, the function returns the string as Object.
    ''' </summary>
    Private Function SetCFSuffix()
        Dim DirName As String
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF1", 0) = 0 Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF2", 0) = 0 Then
                DirName = Trim(UCase(CmbLastName.Text)) & " " & Trim(CmbFirstName.Text)
            Else
                DirName = Trim(CmbLastName.Text) & " " & Trim(CmbFirstName.Text)
            End If
        Else
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF2", 0) = 0 Then
                DirName = Trim(UCase(CmbFirstName.Text)) & " " & Trim(CmbLastName.Text)
            Else
                DirName = Trim(CmbFirstName.Text) & " " & Trim(CmbLastName.Text)
            End If
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF3", 0) = 0 Then
            DirName &= "-" & gl_CUId
        End If
        Return DirName
    End Function
    ''' <summary>
    ''' Copies the customer id from the current invoice grid row into gl_CUId and sets gl_Parameter
    ''' to 0 before showing Statement as an MDI child of Main. strStep holds the last step reached,
    ''' so the log entry names where an exception occurred.
    ''' </summary>
    Private Sub StatementFormOpen()
        Dim strStep As String = "OpenStatementForm succeeded"
        Try
            If DGVInvoice.Rows.Count > 0 Then
                Dim RowNo As Integer = DGVInvoice.CurrentRow.Index
                gl_CUId = DGVInvoice.Item("CUId", RowNo).Value
                gl_Parameter = 0
                strStep = "Show Statement Form"
                Statement.MdiParent = Main
                Statement.BringToFront()
                Statement.Show()
            Else
                strStep = "No invoice record found"
                MsgBox("Error - no invoice record found")
            End If
        Catch
            WriteLogFile(strStep & " error in Customer/OpenStatementForm", 2, 1)
        End Try
        ' Runs after both success and failure, so a caught exception writes the error entry and
        ' then this one as well.
        WriteLogFile("Customer/OpenStatementForm" & strStep, 2, 0)
    End Sub
    Private Sub BtnAbandon_Click(sender As Object, e As EventArgs) Handles BtnAbandon.Click
        AutohideMsg("Abandoning record And closing Form", 40)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Discards a new address entry: redisplays the current address row, re-enables the record
    ''' group, returns to state 0 and restores the action group's height and caption.
    ''' </summary>
    Private Sub BtnACancel_Click(sender As Object, e As EventArgs) Handles BtnACancel.Click
        lblStatus.Text = "New address record abandoned"
        AddressShowCurrent()
        GbARecord.Enabled = True
        m_Editstate = 0
        gbAAction.Height = 80
        gbAAction.Text = "Add Person"
        AutohideMsg("New address record abandoned", -1)
    End Sub
    ''' <summary>
    ''' m_RowPosition2 is the zero-based row index and m_AddressCount the one-based position shown
    ''' to the user, so the two always move together with count = index + 1.
    ''' </summary>
    Private Sub BtnAFirst_Click(sender As Object, e As EventArgs) Handles BtnAFirst.Click
        m_RowPosition2 = 0
        m_AddressCount = 1
        AddressShowCurrent()
    End Sub
    Private Sub BtnALast_Click(sender As Object, e As EventArgs) Handles BtnALast.Click
        ' With 3 rows this sets index 2 and count 3. With no address rows it sets -1 and 0.
        m_RowPosition2 = m_DataTable2.Rows.Count - 1
        m_AddressCount = m_DataTable2.Rows.Count
        AddressShowCurrent()
    End Sub
    ''' <summary>
    ''' The same button acts according to m_Editstate. In state 0 it starts adding a person, which
    ''' needs a customer last name. In state 2 it saves the new person and returns to state 0. In
    ''' state 12 it asks before discarding the current edit and then starts adding. Any other state
    ''' does nothing.
    ''' </summary>
    Private Sub BtnANew_Click(sender As Object, e As EventArgs) Handles BtnANew.Click
        Dim Executing_Assemly As Assembly = Assembly.GetExecutingAssembly()
        '<New record> - enter 'add' mode; <Save> save new record - return to 'view' mode
        If m_Editstate = 0 Then
            If Len(CmbLastName.Text) = 0 Then
                AutohideMsg("Can't add - no current customer record", 0)
            Else
                ' The (Type, name) overload looks up the resource in the namespace of this form's
                ' type.
                BtnANew.Image = Image.FromStream(Executing_Assemly.GetManifestResourceStream(Me.GetType(), "New24.png"))
                AddressClear()
                SetMode(2)
            End If
        ElseIf m_Editstate = 2 Then
            AddressSaveNew()
            GbARecord.Enabled = True
            SetMode(0)
            lblStatus.Text = "New address record saved"
            gbAAction.Height = 80
            AddressShowCurrent()
        ElseIf m_Editstate = 12 Then
            If MessageBox.Show("Adding a new address record now will lose your current edit." & vbCrLf & "Continue anyway?",
                               "Question", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
            BtnANew.Image = Image.FromStream(Executing_Assemly.GetManifestResourceStream(Me.GetType(), "Save242.png"))
            AddressClear()
            SetMode(2)
        Else
        End If
    End Sub
    Private Sub BtnANext_Click(sender As Object, e As EventArgs) Handles BtnANext.Click
        ' The bound keeps m_AddressCount within 1 to the row count. With 3 rows and count 3, Next
        ' does nothing.
        If m_AddressCount < m_DataTable2.Rows.Count Then
            m_RowPosition2 += 1
            m_AddressCount += 1
            AddressShowCurrent()
        End If
    End Sub
    Private Sub BtnAPrev_Click(sender As Object, e As EventArgs) Handles BtnAPrev.Click
        If m_AddressCount > 1 Then
            m_RowPosition2 -= 1
            m_AddressCount -= 1
            AddressShowCurrent()
        End If
    End Sub
    Private Sub BtnCalendar_Click(sender As Object, e As EventArgs) Handles BtnCalendar.Click
        ' Writes the selected history visit (date and time, title) to the calendar.
        If DGVHistory.CurrentRow Is Nothing Then Exit Sub
        Dim iRow As Integer = DGVHistory.CurrentRow.Index
        Try
            ' The date cell is cut to its short date text, the time cell is appended, and the
            ' combined string is converted back to Date. A time that can't be parsed throws, and
            ' the Catch below handles it.
            Dim StartPoint As Date = CDate(DGVHistory("VisitDate", iRow).Value).ToShortDateString & " " & DGVHistory("VisitTime", iRow).Value
            Dim Calendar As New ClsCalendar
            ' Appending "" turns a null title cell into an empty string.
            Calendar.UpdateCalendarEvent(StartPoint, DGVHistory("Title", iRow).Value & "")
            AutohideMsg("Visit written to the calendar", 0)
        Catch EX As Exception
            WriteLogFile("Error in Customer/BtnCalendar_Click", 2, 1)
            MessageBox.Show(System.String.Format("Error: {0}", EX.Message))
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user pick a parent folder, starting at gs_CFName, and optionally adds the
    ''' SetCFSuffix name below it. For example, picking C:\Clients and answering Yes gives
    ''' C:\Clients\SMITH Ann-42. The customer's FolderPath is written only when SetDocsPath(False)
    ''' returns True.
    ''' </summary>
    Private Sub BtnChooseFolder_Click(sender As Object, e As EventArgs) Handles BtnChooseFolder.Click
        Dim RootF As String = gs_CFName
        Dim strSQL As String = "SELECT [FolderPath], [CuID] FROM Customer WHERE CuID = " & gl_CUId
        With FolderBrowserDialog1
            ' Computed before the dialog opens so that the prompt can show the suffix to be added.
            Dim strTFS As String = SetCFSuffix()
            .SelectedPath = RootF
            .ShowNewFolderButton = True
            .Description = "Choose the folder to put the client folder into"
            If .ShowDialog = DialogResult.OK Then
                Dim sTFS As String = FolderBrowserDialog1.SelectedPath
                Dim sPrompt As String = "Now pointing to " & sTFS & ";" & vbNewLine & "Add '" & strTFS & "'" & vbNewLine & "below this?"
                If MsgBox(sPrompt, MsgBoxStyle.YesNo, "Question") = vbYes Then
                    m_DocsPath = sTFS & "\" & strTFS
                Else
                    m_DocsPath = sTFS
                End If
                If SetDocsPath(False) Then
                    SetField(strSQL, "FolderPath", m_DocsPath, False, False)
                    TabControl1.SelectedIndex = 0
                    AutohideMsg("Operation completed", 0)
                Else
                    AutohideMsg("Operation cancelled", 0)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' After the optional save, clears the shared adapter and command builder and closes Invoice
    ''' before closing this form.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Only states 1, 2, 11 and 12 prompt to keep changes. 1 and 2 save a new customer or
        ' person, and 11 and 12 update an existing one. Every other state closes without asking.
        Select Case m_Editstate
            Case 0
            Case 1
                If MsgBox("Save Customer record before closing?", vbYesNo, "Question") = vbYes Then CustomerSave()
            Case 2
                If MsgBox("Save Person record before closing?", vbYesNo, "Question") = vbYes Then AddressSaveNew()
            Case 3
            Case 4
            Case 5
            Case 6
            Case 11
                ' CustomerUpdate and AddressUpdate receive the selected tab index plus one, so the
                ' first tab passes 1.
                If MsgBox("Update Customer record before closing?", MsgBoxStyle.YesNo, "Question") = vbYes Then CustomerUpdate(TabControl1.SelectedIndex + 1)
            Case 12
                If MsgBox("Update Person record before closing?", vbYesNo, "Question") = vbYes Then AddressUpdate(TabControl1.SelectedIndex + 1)
            Case 13
        End Select
        m_DA = Nothing
        m_CB = Nothing
        Invoice.Close()
        Me.Close()

    End Sub
    Private Sub BtnContact_Click(sender As Object, e As EventArgs) Handles BtnContact.Click
        DtpLastContact.Text = Today
    End Sub
    ''' <summary>
    ''' Hides the duplicate warning group. The user either saves the new record anyway or the form
    ''' closes and the record is dropped.
    ''' </summary>
    Private Sub BtnContinue_Click(sender As Object, e As EventArgs) Handles BtnContinue.Click
        gbDuplicate.Visible = False
        If MessageBox.Show("Save new record?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Call CustomerSave()
        Else
            AutohideMsg("Abandoning record and closing Form", 0)
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Converts the selected quote by rewriting its invTitle field to "Invoice". The invoice number
    ''' stays the same. gl_InvoiceId and gs_QIMode are set before QuoteGridFill refills the grid.
    ''' </summary>
    Private Sub BtnConvertQ_Click(sender As Object, e As EventArgs) Handles BtnConvertQ.Click
        If DGVQuote.Rows.Count > 0 Then
            Dim strSQL As String
            Dim RowNo As Integer = DGVQuote.CurrentRow.Index
            If MsgBox("Convert Quote " & DGVQuote.Item("InvNo", RowNo).Value & " to Invoice - are you sure?", MsgBoxStyle.YesNo, "Question") = vbYes Then
                gl_InvoiceId = DGVQuote.Item("InvNo", RowNo).Value
                strSQL = "SELECT * FROM Invoice WHERE [InvNo] = " & gl_InvoiceId

                SetField(strSQL, "invTitle", "Invoice", False, False)
                gs_QIMode = "Invoice"
                QuoteGridFill()
            End If
        Else
            AutohideMsg("No quotes to convert!", 0)
        End If
    End Sub
    ''' <summary>
    ''' Builds the folder path with no dialog, as gs_CFName plus the SetCFSuffix name. It stops
    ''' early when no root is configured.
    ''' </summary>
    Private Sub BtnCreateDocFolder_Click(sender As Object, e As EventArgs) Handles BtnCreateDocFolder.Click
        Dim RootF As String = gs_CFName
        Dim strSQL As String = "SELECT [FolderPath], [CuID] FROM Customer WHERE CuID = " & gl_CUId
        If RootF = "" Then
            AutohideMsg("Please choose Options/Locations/ClientFolder first", 0)
            Exit Sub
        End If
        ' A missing trailing backslash is added, so "C:\Clients" becomes "C:\Clients\SMITH
        ' Ann-42".
        If Strings.Right(RootF, 1) <> "\" Then RootF &= "\"
        Dim strTFS As String = SetCFSuffix()
        m_DocsPath = RootF & strTFS
        If MsgBox("Autogenerated path is: " & m_DocsPath & vbCrLf & "Proceed?", MsgBoxStyle.YesNo, "Question") = vbYes Then
            If SetDocsPath(False) Then
                SetField(strSQL, "FolderPath", m_DocsPath, False, False)
                DGVDocs.Refresh()
                AutohideMsg("Operation completed", 0)
            Else
                AutohideMsg("Operation cancelled", 0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Acts only when TbCEmail has no "@": it warns and moves focus to TbEmail. Otherwise it
    ''' returns without doing anything.
    ''' </summary>
    Private Sub BtnCSMS_Click(sender As Object, e As EventArgs) Handles BtnCSMS.Click
        If InStr(TbCEmail.Text, "@") = 0 Then
            AutohideMsg("No valid email address to use", 40)
            TbEmail.Focus()
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Deletes the file of each selected grid row, then rebuilds the document grid, header first
    ''' and then data.
    ''' </summary>
    Private Sub BtnDocDelete_Click(sender As Object, e As EventArgs) Handles BtnDocDelete.Click
        Dim strFiles As String
        If MsgBox("Delete the selected file(s), are you sure?", vbYesNo, "Question") <> vbYes Then Exit Sub
        For Each row As DataGridViewRow In DGVDocs.SelectedRows
            strFiles = row.Cells("Filename").Value
            ' Only the file name part of the Filename cell is used, so the folder always comes
            ' from TbDocsPath. File.Delete does not throw for a file that isn't there.
            File.Delete(TbDocsPath.Text & "\" & Path.GetFileName(strFiles))
        Next
        DocsGridWriteHeader()
        DocsGridWriteData()
    End Sub
    ''' <summary>
    ''' The first five characters of LblMatch1 tell which field the format panel is about. Continue
    ''' moves focus on to the next field, from phone to mobile and from mobile to email.
    ''' </summary>
    Private Sub BtnEFContinue_Click(sender As Object, e As EventArgs) Handles BtnEFContinue.Click
        GbFormat.Visible = False
        If Strings.Left(LblMatch1.Text, 5) = "Phone" Then
            TbMobile.Focus()
        ElseIf Strings.Left(LblMatch1.Text, 5) = "Mobil" Then
            TbEMail.Focus()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Focuses the flagged field and selects all of its text, so that typing replaces the entry.
    ''' </summary>
    Private Sub BtnEFRetry_Click(sender As Object, e As EventArgs) Handles BtnEFRetry.Click
        GbFormat.Visible = False
        If Strings.Left(LblMatch1.Text, 5) = "Phone" Then
            TbPhone.Focus()
            TbPhone.SelectionStart = 0
            TbPhone.SelectionLength = Len(TbPhone.Text)
        ElseIf Strings.Left(LblMatch1.Text, 5) = "Mobil" Then
            TbMobile.Focus()
            TbMobile.SelectionStart = 0
            TbMobile.SelectionLength = Len(TbMobile.Text)
        ElseIf Strings.Left(LblMatch1.Text, 5) = "email" Then
            TbEMail.Focus()
            TbEMail.SelectionStart = 0
            TbEMail.SelectionLength = Len(TbEMail.Text)
        Else
        End If
    End Sub
    Private Sub BtnEMail_Click(sender As Object, e As EventArgs) Handles BtnEMail.Click
        If TbEMail.Text = "" Then
            AutohideMsg("No address entry available" & vbCrLf & "Please correct and retry", 0)
            Exit Sub
        End If
        If Len(TbEMail.Text) < 9 Then
            AutohideMsg("Invalid address - too short to be valid" & vbCrLf & "Please correct and retry", 0)
            Exit Sub
        End If
        If TbEMail.Text.Contains("@") Then
            Process.Start(String.Format("mailto:{0}", TbEMail.Text))
        Else
            AutohideMsg("Invalid address - no '@'" & vbCrLf & "Please correct and retry", 0)
        End If
    End Sub
    Private Sub BtnHistoryNew_Click(sender As Object, e As EventArgs) Handles BtnHistoryNew.Click
        ' Passes 1 through TbParameter1 and sets Opener to this form before History is shown as an
        ' MDI child.
        History.TbParameter1.Text = 1
        History.Opener = Me
        History.MdiParent = Main
        History.Show()
    End Sub
    ''' <summary>
    ''' Lists each chosen file in RTBImport and copies it into the client folder under its own name,
    ''' rebuilding the document grid after each copy and again at the end.
    ''' </summary>
    Private Sub btnImportFiles_Click(sender As Object, e As EventArgs) Handles BtnImportFiles.Click
        Dim MoveTo As String = ""
        Dim RootF As String = gs_RootFolder
        Dim strSQL As String = "SELECT [FolderPath], [CuID] FROM Customer WHERE CuID = " & gl_CUId
        If RootF = "" Then
            AutohideMsg("Please choose Options/Locations/RootFolder first", 0)
            Exit Sub
        End If
        ' Files go into the client folder shown in TbDocsPath, which is the one listed. The folder
        ' is not created here.
        Dim ClientFolder As String = TbDocsPath.Text
        With OpenFD
            .Multiselect = True
            If .ShowDialog() = DialogResult.OK Then
                RTBImport.Text = ""
                Dim sf As String
                For Each sf In .FileNames
                    RTBImport.Text &= sf & Environment.NewLine
                    MoveTo = ClientFolder & "\" & Path.GetFileName(sf)
                    ' From here on, a runtime error moves on to the next statement, so a failed
                    ' copy or delete does not stop the loop. The File.Exists checks after copying
                    ' decide whether deletion of the source is offered.
                    On Error Resume Next
                    ' A name clash asks before overwriting. The source file is offered for
                    ' deletion only when its copy is there.
                    If File.Exists(MoveTo) Then
                        If (MsgBox(Path.GetFileName(sf) & " already exists! Overwrite?", vbYesNo, "Question") = vbYes) Then
                            File.Delete(MoveTo)
                            File.Copy(sf, MoveTo)
                            DocsGridWriteHeader()
                            DocsGridWriteData()
                            If File.Exists(MoveTo) AndAlso (MsgBox("Delete " & sf & "?", vbYesNo, "Question") = vbYes) Then
                                File.Delete(sf)
                            End If
                        Else
                            MsgBox("File skipped", MsgBoxStyle.Information, "Information")
                        End If
                    Else
                        File.Copy(sf, MoveTo)
                        DocsGridWriteHeader()
                        DocsGridWriteData()
                        If File.Exists(MoveTo) AndAlso (MsgBox("Delete " & sf & "?", vbYesNo, "Question") = vbYes) Then
                            File.Delete(sf)
                        End If
                    End If
                Next
                DocsGridWriteHeader()
                DocsGridWriteData()
            End If
        End With
    End Sub
    ''' <summary>
    ''' gl_Parameter is 1 here and 3 for a quote. Closing the default instance first means Show
    ''' works on a newly created instance, with gl_Parameter already set.
    ''' </summary>
    Private Sub BtnInvoiceAdd_Click(sender As Object, e As EventArgs) Handles BtnInvoiceAdd.Click
        gl_Parameter = 1
        Invoice.Close()
        Invoice.MdiParent = Main
        Invoice.Show()
    End Sub

    Private Sub BtnPaymentAdd_Click(sender As Object, e As EventArgs) Handles BtnPaymentAdd.Click
        ' Any non-empty text calls InvoicePay. The amount is not checked to be numeric here.
        If Len(TbPayment.Text) > 0 Then
            Call InvoicePay()
        Else
            AutohideMsg("Please enter Amount to continue", 0)
            TbPayment.Focus()
        End If
    End Sub

    Private Sub BtnQuoteAdd_Click(sender As Object, e As EventArgs) Handles BtnQuoteAdd.Click
        gl_Parameter = 3
        Invoice.Close()
        Invoice.MdiParent = Main
        Invoice.Show()
    End Sub

    Private Sub BtnSMS_Click(sender As Object, e As EventArgs) Handles BtnSMS.Click
        SendSMS.MdiParent = Main
        ' Fills the SMS form's name and mobile boxes before it is shown.
        SendSMS.TbName.Text = CmbFirstName.Text & " " & CmbLastName.Text
        SendSMS.TbMobile.Text = TbMobile.Text
        SendSMS.Show()
    End Sub
    Private Sub BtnStatement_Click(sender As Object, e As EventArgs) Handles BtnStatement.Click
        Dim SaveAudio As Boolean = False
        StatementFormOpen()
    End Sub
    ''' <summary>
    ''' Shows either the separate contact address group or its label, then lets AddressMode
    ''' recompute from the new state.
    ''' </summary>
    Private Sub CbDifferentAddress_Click(sender As Object, e As EventArgs) Handles CbDifferentAddress.Click
        If CbDifferentAddress.Checked Then
            GbCAddress.Visible = True
            LblAddressAdd.Visible = False
        Else
            GbCAddress.Visible = False
            LblAddressAdd.Visible = True
        End If
        AddressMode()
    End Sub

    ''' <summary>
    ''' The first click while viewing enters state 13, which the close prompt passes over without
    ''' asking.
    ''' </summary>
    Private Sub CbMOTBooked_Click(sender As Object, e As EventArgs)
        If m_Editstate = 0 Then
            SetMode(13)
        End If
    End Sub
    ''' <summary>
    ''' CheckedChanged also fires when code sets the box, so loading a stopped customer disables
    ''' adding invoices without writing anything.
    ''' </summary>
    Private Sub CbStop_CheckedChanged(sender As Object, e As EventArgs) Handles CbStop.CheckedChanged
        If CbStop.Checked Then
            BtnInvoiceAdd.Enabled = False
        Else
            BtnInvoiceAdd.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Click fires only for user clicks. It colours the box and writes the Stop field to the
    ''' customer row at once.
    ''' </summary>
    Private Sub CbStop_Click(sender As Object, e As EventArgs) Handles CbStop.Click
        Dim strSQL As String = "SELECT * FROM Customer WHERE CuID = " & gl_CUId
        If CbStop.Checked Then
            CbStop.BackColor = Color.Red
            SetField(strSQL, "Stop", True, False, False)
        Else
            CbStop.BackColor = Color.LemonChiffon
            SetField(strSQL, "Stop", False, False, False)
        End If
    End Sub
    Private Sub CbPermission_CheckedChanged(sender As Object, e As EventArgs) Handles CbPermission.CheckedChanged
        If m_Editstate = 0 Then
            SetMode(11)
        End If
    End Sub
    ''' <summary>
    ''' The combo handlers from here on follow one pattern. gc_Action is set True when a box is
    ''' entered empty. MouseUp sets it True or False according to whether the caret is at position
    ''' 0. Each typed key passes through GetChar before it is inserted.
    ''' </summary>
    Private Sub CmbCCity_Enter(sender As Object, e As EventArgs) Handles CmbCCity.Enter
        If Len(CmbCCity.Text) = 0 Then gc_Action = True
    End Sub
    Private Sub CmbCCity_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCCity.KeyPress
        ' Assigning e.KeyChar replaces the typed character with whatever GetChar returns.
        e.KeyChar = GetChar(e.KeyChar)
    End Sub
    Private Sub CmbCCity_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCCity.KeyUp
        Call AddressMode()
    End Sub

    Private Sub CmbCCity_MouseClick(sender As Object, e As MouseEventArgs) Handles CmbCCity.MouseClick
        If m_Editstate = 0 Then
            SetMode(12)
        End If
    End Sub
    Private Sub CmbCCity_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCCity.MouseUp
        If CmbCCity.SelectionStart = 0 Then gc_Action = True Else gc_Action = False
    End Sub
    Private Sub CmbCCounty_Enter(sender As Object, e As EventArgs) Handles CmbCCounty.Enter
        If Len(CmbCCounty.Text) = 0 Then gc_Action = True
    End Sub
    Private Sub CmbCCounty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCCounty.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbCCounty_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbCCounty.KeyUp
        ' The first key while viewing enters state 12. AddressMode then runs on every key, not
        ' only the first one.
        If m_Editstate = 0 Then SetMode(12)
        Call AddressMode()
    End Sub

    Private Sub CmbCCounty_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCCounty.MouseUp
        If CmbCCounty.SelectionStart = 0 Then gc_Action = True Else gc_Action = False
    End Sub
    Private Sub CmbCFirstName_Enter(sender As Object, e As EventArgs) Handles CmbCFirstName.Enter
        If Len(CmbCFirstName.Text) = 0 Then gc_Action = True
    End Sub
    Private Sub CmbCFirstName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCFirstName.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbCFirstName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbCFirstName.KeyUp
        If m_Editstate = 0 Then SetMode(12)
        AddressMode()
    End Sub

    Private Sub CmbCFirstName_MouseClick(sender As Object, e As MouseEventArgs) Handles CmbCFirstName.MouseClick
        If m_Editstate = 0 Then
            SetMode(12)
        End If
    End Sub
    Private Sub CmbCFirstName_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCFirstName.MouseUp
        If CmbCFirstName.SelectionStart = 0 Then gc_Action = True Else gc_Action = False
    End Sub
    Private Sub CmbCity_Enter(sender As Object, e As EventArgs) Handles CmbCity.Enter
        If Len(CmbCity.Text) = 0 Then gc_Action = True
    End Sub
    Private Sub CmbCity_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCity.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub
    Private Sub CmbCity_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCity.KeyUp
        ' The customer address boxes enter state 11 instead of 12, which the close prompt treats
        ' as a customer update.
        If m_Editstate = 0 Then SetMode(11)
    End Sub
    Private Sub CmbCity_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCity.MouseUp
        If CmbCity.SelectionStart = 0 Then gc_Action = True Else gc_Action = False
    End Sub
    Private Sub CmbCounty_Enter(sender As Object, e As EventArgs) Handles CmbCounty.Enter
        If Len(CmbCounty.Text) = 0 Then gc_Action = True
    End Sub
    Private Sub CmbCounty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCounty.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub
    Private Sub CmbCounty_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCounty.KeyUp
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub CmbCounty_MouseClick(sender As Object, e As MouseEventArgs) Handles CmbCounty.MouseClick
        If m_Editstate = 0 Then
            SetMode(11)
        End If
    End Sub
    Private Sub CmbCounty_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCounty.MouseUp
        If CmbCounty.SelectionStart = 0 Then gc_Action = True Else gc_Action = False
    End Sub
    Private Sub CmbCLastName_Enter(sender As Object, e As EventArgs) Handles CmbCLastName.Enter
        If Len(CmbCLastName.Text) = 0 Then gc_Action = True
    End Sub
    Private Sub CmbCLastName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCLastName.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbCLastName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbCLastName.KeyUp
        If m_Editstate = 0 Then SetMode(12)
        AddressMode()
    End Sub

    Private Sub CmbCLastName_MouseClick(sender As Object, e As MouseEventArgs) Handles CmbCLastName.MouseClick
        If m_Editstate = 0 Then
            SetMode(12)
        End If
    End Sub
    Private Sub CmbCLastName_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCLastName.MouseUp
        If CmbCLastName.SelectionStart = 0 Then gc_Action = True Else gc_Action = False
    End Sub
    Private Sub CmbCTitle_Enter(sender As Object, e As EventArgs) Handles CmbCTitle.Enter
        If Len(CmbCTitle.Text) = 0 Then gc_Action = True
    End Sub
    Private Sub CmbCTitle_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCTitle.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbCTitle_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbCTitle.KeyUp
        If m_Editstate = 0 Then SetMode(12)
        AddressMode()
    End Sub

    Private Sub CmbCTitle_MouseClick(sender As Object, e As MouseEventArgs) Handles CmbCTitle.MouseClick
        If m_Editstate = 0 Then
            SetMode(12)
        End If
    End Sub

    Private Sub CmbCTitle_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCTitle.MouseUp
        If CmbCTitle.SelectionStart = 0 Then gc_Action = True Else gc_Action = False
    End Sub
    Private Sub CmbFirstName_Enter(sender As Object, e As EventArgs) Handles CmbFirstName.Enter
        ' CmbFirstName also resets its Tag to False on every entry, whether or not the box is
        ' empty.
        CmbFirstName.Tag = False
        If Len(CmbFirstName.Text) = 0 Then gc_Action = True
    End Sub
End Class
