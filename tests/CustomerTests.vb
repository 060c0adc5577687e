Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Mono.Data.Sqlite

''' <summary>
''' The Customer form's jobs with History, and the rules its jobs rest on. Each
''' test opens its own customer and puts the settings and the program's globals back as they were.
''' </summary>
Public Class CustomerTests
    Inherits ProgramTest

    ''' <summary>
    ''' The main form is shown before any test runs, since Open makes it the MdiParent of every
    ''' Customer form it opens.
    ''' </summary>
    Public Sub New()
        Forms.Main.Show()
    End Sub

    Public Overrides Sub Dispose()
        ' The matching forms are copied to a list first, because disposing a form removes it from
        ' Application.OpenForms, and changing that collection while enumerating it would throw.
        For Each F As Form In Application.OpenForms.Cast(Of Form).Where(Function(O) TypeOf O Is Customer Or TypeOf O Is History).ToList()
            F.Dispose()
        Next
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the Customer form as its callers do: TbParameter1 "1" for a new customer, "0" for
    ''' gl_CUId.
    ''' </summary>
    Private Function Open(Parameter As String) As Customer
        ' TbParameter1 is set before Show, so it is already in place when Show raises the form's
        ' Load event.
        Dim C As Customer = Forms.Customer
        C.TbParameter1.Text = Parameter
        C.MdiParent = Forms.Main
        C.Show()
        Return C
    End Function

    ''' <summary>
    ''' Adds a customer: names typed, then the surname left and the save question answered Yes.
    ''' </summary>
    Private Function Added(Title As String, First As String, Last As String) As Customer
        ' Leaving the surname box is what raises the save question; after Yes, gl_CUId holds the
        ' new customer's id, which the tests read straight after calling this.
        Dim C As Customer = Open("1")
        C.CmbTitle.Text = Title : C.CmbFirstName.Text = First : C.CmbLastName.Text = Last
        Answering(Sub() Raise(C.CmbLastName, "OnLeave"), DialogResult.Yes)
        Return C
    End Function

    ''' <summary>
    ''' An invoice's Payments, Balance and Paid as stored.
    ''' </summary>
    Private Function Payment(InvNo As Integer) As Object()
        ' Each field is read by its own query, giving an array in the order Payments, Balance,
        ' Paid, e.g. {30D, 70D, False}, to compare whole.
        Return {"Payments", "Balance", "Paid"}.Select(Function(F) Run("SA.mdb", "SELECT [" & F & "] FROM Invoice WHERE [InvNo] = ?", InvNo)).ToArray()
    End Function

    Private Sub AddInvoice(InvNo As Integer, Total As Decimal, Payments As Decimal, Title As String)
        ' The row belongs to the current gl_CUId and falls due 30 days from today; Balance is
        ' stored as Total - Payments, so a total of 80 with 30 paid gives 50.
        Run("SA.mdb", "INSERT INTO Invoice ([InvNo], [CUId], [DateInv], [DateDue], [InvoiceTotal], [Payments], [Balance], [InvTitle]) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            InvNo, gl_CUId, Today, Today.AddDays(30), Total, Payments, Total - Payments, Title)
    End Sub

    ''' <summary>
    ''' Runs Action, choosing Names in the file dialog it opens (typed into its file name box, then
    ''' Open), and gives Answer (No unless told) to the message boxes it shows.
    ''' </summary>
    Private Sub Choosing(Action As Action, Names As String, Optional Answer As DialogResult = DialogResult.No)
        ' A timer polls every 100 ms because the file dialog is modal and Action does not return
        ' until it closes. The dialog is found by its "Open" caption and by a type outside the
        ' ServiceAdmin namespace, so a program form with that caption is not taken.
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               Dim Dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.Text = "Open" And F.GetType().Namespace <> "ServiceAdmin")
                               If Dialog Is Nothing Then Return
                               ' The timer stops as soon as the dialog is found, so the names are
                               ' typed and Open is clicked only once.
                               T.Stop()
                               Dim Label As Control = Dialog.Controls.OfType(Of Label).First(Function(L) L.Text = "File name:")
                               ' The file name box is the combo box whose Top is within 10 pixels
                               ' of the "File name:" label; several names go in quoted and
                               ' space-separated.
                               Dialog.Controls.OfType(Of ComboBox).First(Function(B) Math.Abs(B.Top - Label.Top) < 10).Text = Names
                               Dialog.Controls.OfType(Of Button).First(Function(B) B.Text = "Open").PerformClick()
                           End Sub
        T.Start()
        ' The timer is started before Action runs and handles the dialog while Answering deals
        ' with the message boxes; it is disposed once Action returns.
        Answering(Action, Answer)
        T.Dispose()
    End Sub

    <Fact>
    Public Sub A_new_customer_is_saved_and_found_again_a_namesake_shows_the_duplicate_box()
        ' The id is kept to check the stored row, the find form's current-record label, and the
        ' "ARef" plus id reference shown when the customer is reopened with "0".
        Dim C As Customer = Added("Mr", "Ann", "Addtest")
        Dim Id As Integer = gl_CUId
        Assert.Equal("Addtest", Run("SA.mdb", "SELECT [LastName] FROM Customer WHERE [Cuid] = ?", Id))
        Dim F = Forms.CustomerFind
        F.Show()
        F.RBFilter0.Checked = True : F.RBSearch1.Checked = True
        ' A key up in the entry box runs the search on the typed text; Continue then takes the
        ' customer found.
        F.TbEntry.Text = "Addtest" : Raise(F.TbEntry, "OnKeyUp", New KeyEventArgs(Keys.T))
        Answering(Sub() F.BtnContinue.PerformClick())
        Assert.Equal("Current Customer: Addtest, Ann", F.lblCurrentRecord.Text)
        F.Close()
        C.Dispose()
        C = Open("0")
        Assert.Equal("ARef" & Id, C.TbAutoRef.Text)
        Assert.Equal("Ann", C.CmbFirstName.Text)
        C.Dispose()
        ' Adding the same names again shows the duplicate box, with the first customer listed by
        ' its id. The count staying at 1 shows the namesake was not stored.
        C = Added("Mr", "Ann", "Addtest")
        Assert.True(C.gbDuplicate.Visible)
        Assert.Equal("[None],  (" & Id & ")", C.LbDuplicate.Items(0))
        Assert.Equal(1L, Run("SA.mdb", "SELECT COUNT(*) FROM Customer WHERE [LastName] = ?", "Addtest"))
        C.Dispose()
        ' A new customer whose surname is left empty gets an error on the surname box instead of a
        ' save question.
        C = Open("1")
        Raise(C.CmbLastName, "OnLeave")
        Assert.StartsWith("Surname is required", C.ErrorProvider1.GetError(C.CmbLastName))
    End Sub

    <Fact>
    Public Sub General_tab_edits_are_saved_on_leaving_the_tab_and_a_bad_phone_shows_the_format_box()
        Dim C As Customer = Added("Ms", "Gen", "Generaltest")
        Dim Id As Integer = gl_CUId
        C.TbAddress1.Text = "1 Mill Lane" : Raise(C.TbAddress1, "OnKeyUp", New KeyEventArgs(Keys.E))
        ' A three-digit phone shows the format box on leaving the field, yet "123" is still saved,
        ' as the read-back after reopening shows.
        C.TbPhone.Text = "123" : Raise(C.TbPhone, "OnLeave")
        Assert.True(C.GbFormat.Visible)
        C.TbEmail.Text = "gen@example.com" : C.TbNotes.Text = "Side door" : C.CbPermission.Checked = True
        C.DtpLastContact.Value = Today.AddDays(-3)
        ' BtnContact replaces the date three days back with today, which is the date read back
        ' after reopening.
        C.BtnContact.PerformClick()
        Answering(Sub() Raise(C.TPGeneral, "OnLeave"), DialogResult.Yes)
        C.Dispose()
        ' gl_CUId is set to this customer's id again before reopening with "0", so that this
        ' customer is the one loaded.
        gl_CUId = Id
        C = Open("0")
        Assert.Equal({"1 Mill Lane", "123", "gen@example.com", "Side door"}, {C.TbAddress1.Text, C.TbPhone.Text, C.TbEmail.Text, C.TbNotes.Text})
        Assert.True(C.CbPermission.Checked)
        Assert.Equal(Today, C.DtpLastContact.Value.Date)
        ' A blank last-contact date stays blank when another field is saved.
        Run("SA.mdb", "UPDATE Customer SET [DateLastContact] = NULL WHERE [Cuid] = ?", Id)
        C.Dispose()
        C = Open("0")
        ' DateLastContact is now NULL in the table; saving an address edit must leave it DBNull
        ' rather than write the picker's date.
        C.TbAddress1.Text = "2 Mill Lane" : Raise(C.TbAddress1, "OnKeyUp", New KeyEventArgs(Keys.E))
        Answering(Sub() Raise(C.TPGeneral, "OnLeave"), DialogResult.Yes)
        Assert.Equal("2 Mill Lane", Run("SA.mdb", "SELECT [Address1] FROM Customer WHERE [Cuid] = ?", Id))
        Assert.Equal(DBNull.Value, Run("SA.mdb", "SELECT [DateLastContact] FROM Customer WHERE [Cuid] = ?", Id))
    End Sub

    <Fact>
    Public Sub Two_contacts_are_added_browsed_and_one_edited_an_add_is_cancelled()
        Dim C As Customer = Added("Mr", "Con", "Contacttest")
        Dim Id As Integer = gl_CUId
        C.TabControl1.SelectedTab = C.TPAddresses
        ' BtnANew is clicked twice per person: first to start an add, then, after the names are
        ' typed, to store the contact.
        For Each Person In {({"Mrs", "Ann", "One"}), ({"Mr", "Bob", "Two"})}
            C.BtnANew.PerformClick()
            C.CmbCTitle.Text = Person(0) : C.CmbCFirstName.Text = Person(1) : C.CmbCLastName.Text = Person(2)
            C.BtnANew.PerformClick()
        Next
        ' Browsing from the first contact gives Ann, then Bob as record 2 of 2, in the order they
        ' were added.
        C.BtnAFirst.PerformClick()
        Assert.Equal("Ann", C.CmbCFirstName.Text)
        C.BtnANext.PerformClick()
        Assert.Equal({"Bob", "Record 2 Of 2"}, {C.CmbCFirstName.Text, C.GbARecord.Text})
        C.TbCEmail.Text = "bob@example.com" : Raise(C.TbCEmail, "OnKeyUp", New KeyEventArgs(Keys.M))
        Answering(Sub() Raise(C.TPAddresses, "OnLeave"), DialogResult.Yes)
        Assert.Equal("bob@example.com", Run("SA.mdb", "SELECT [Email] FROM Contact WHERE [CuID] = ? AND [Contact] = 'Bob'", Id))
        ' Only Bob's row takes the email; Ann's is read back as an empty string, not DBNull.
        Assert.Equal("", Run("SA.mdb", "SELECT [Email] FROM Contact WHERE [CuID] = ? AND [Contact] = 'Ann'", Id))
        ' An add cancelled before it is stored leaves the count at two.
        C.BtnANew.PerformClick()
        C.CmbCFirstName.Text = "Cy"
        C.BtnACancel.PerformClick()
        Assert.Equal(2L, Run("SA.mdb", "SELECT COUNT(*) FROM Contact WHERE [CuID] = ?", Id))
    End Sub

    <Fact>
    Public Sub A_visit_is_added_opened_from_the_grid_written_to_the_calendar_both_listed_and_printed()
        Dim C As Customer = Added("Mr", "His", "Historytest")
        C.TabControl1.SelectedTab = C.TPHistory
        ' With no visit there is no sheet to print, and nothing is asked.
        Assert.Empty(Answering(Sub() C.BtnPrint.PerformClick(), DialogResult.Yes))
        ' The history grid keeps its CUId column hidden.
        Assert.False(C.DGVHistory.Columns("CUId").Visible)
        C.BtnHistoryNew.PerformClick()
        Forms.History.MtbTime.Text = "09:30" : Forms.History.TbTitle.Text = "First visit"
        Forms.History.BtnSave.PerformClick()
        Assert.Equal(1, C.DGVHistory.RowCount)
        ' The arguments give column 0, row 0 and a left button with two clicks; the click selects
        ' the row before the double click opens it in the History form.
        Dim Cell As New DataGridViewCellMouseEventArgs(0, 0, 1, 1, New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
        Raise(C.DGVHistory, "OnCellMouseClick", Cell)
        Raise(C.DGVHistory, "OnCellMouseDoubleClick", Cell)
        Assert.Equal({"First visit", "09:30"}, {Forms.History.TbTitle.Text, Forms.History.MtbTime.Text})
        Forms.History.BtnClose.PerformClick()
        ' A client credentials file is written to the working folder before BtnCalendar is
        ' clicked.
        File.WriteAllText("client_secrets.json", "{""installed"":{""client_id"":""t"",""client_secret"":""s""}}")
        C.BtnCalendar.PerformClick()
        ' A new ClsCalendar reads today's events back. The visit must appear with its title as the
        ' description and a start of today at 09:30, i.e. Today.AddHours(9.5).
        Dim Calendar As New ClsCalendar
        Calendar.GetCalendar(Today)
        Assert.Contains(Calendar.CalEvents, Function(E) E.Description = "First visit" And E.Start.DateTime = Today.AddHours(9.5))
        ' A second visit is saved with no time typed, so both the grid and the History table then
        ' hold two rows for this customer.
        C.BtnHistoryNew.PerformClick()
        Forms.History.TbTitle.Text = "Second visit"
        Forms.History.BtnSave.PerformClick()
        Assert.Equal(2, C.DGVHistory.RowCount)
        Assert.Equal(2L, Run("SA.mdb", "SELECT COUNT(*) FROM History WHERE [CUId] = ? AND [LastName] = 'Historytest'", gl_CUId))
        Answering(Sub() C.BtnPrint.PerformClick(), DialogResult.Yes)
        ' The private _Pd field is read by reflection to check that printing used a paper size
        ' named Cust.
        Dim Pd As Drawing.Printing.PrintDocument = GetType(Customer).GetField("_Pd", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(C)
        Assert.Equal("Cust", Pd.DefaultPageSettings.PaperSize.PaperName)
    End Sub

    <Fact>
    Public Sub Invoice_grids_toggle_Paid_a_quote_converts_and_the_invoice_forms_open()
        Dim C As Customer = Added("Mr", "Inv", "Invoicetest")
        ' Both rows belong to this customer and are unpaid: 7001 is an invoice of 120, and 7002 is
        ' a quote of 80.
        AddInvoice(7001, 120, 0, "Invoice") : AddInvoice(7002, 80, 0, "Quote")
        C.TabControl1.SelectedTab = C.TPInvoices
        ' Column 7 of the first row is made current and a mouse up is raised on it. That marks
        ' 7001 paid, stored as Payments 120, Balance 0 and Paid True.
        C.DGVInvoice.CurrentCell = C.DGVInvoice(7, 0)
        Raise(C.DGVInvoice, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(7, 0, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
        Assert.Equal(New Object() {120D, 0D, True}, Payment(7001))
        Answering(Sub() C.BtnStatement.PerformClick())
        Assert.True(Forms.Statement.Visible)
        Forms.Statement.Close()
        C.TabControl1.SelectedTab = C.TpQuotes
        ' Converting the quote with Yes changes its stored InvTitle from Quote to Invoice.
        Answering(Sub() C.BtnConvertQ.PerformClick(), DialogResult.Yes)
        Assert.Equal("Invoice", Run("SA.mdb", "SELECT [InvTitle] FROM Invoice WHERE [InvNo] = 7002"))
        Answering(Sub() C.BtnQuoteAdd.PerformClick())
        Assert.True(Forms.Invoice.Visible)
        Forms.Invoice.Close()
    End Sub

    <Fact>
    Public Sub A_part_payment_then_the_rest_pays_the_invoice_off()
        Dim C As Customer = Added("Mr", "Pay", "Paymenttest")
        AddInvoice(7101, 100, 0, "Invoice")
        C.TabControl1.SelectedTab = C.TPPayments
        ' Paying 30 against 100 leaves Balance 70 and Paid False. A further 70 brings Payments to
        ' 100 and Balance to 0, sets Paid, and stamps DatePaid with today.
        C.TbPayment.Text = "30"
        Answering(Sub() C.BtnPaymentAdd.PerformClick(), DialogResult.Yes)
        Assert.Equal(New Object() {30D, 70D, False}, Payment(7101))
        C.TbPayment.Text = "70"
        ' This click is not wrapped in Answering, so no message box is expected here; a box would
        ' wait for an answer.
        C.BtnPaymentAdd.PerformClick()
        Assert.Equal(New Object() {100D, 0D, True}, Payment(7101))
        Assert.Equal(Today, CDate(Run("SA.mdb", "SELECT [DatePaid] FROM Invoice WHERE [InvNo] = 7101")).Date)
    End Sub

    <Fact>
    Public Sub An_over_payment_adds_the_balance_to_earlier_payments_and_keeps_the_rest()
        Dim C As Customer = Added("Mr", "Over", "Overpaytest")
        AddInvoice(7201, 80, 30, "Invoice")
        C.TabControl1.SelectedTab = C.TPPayments
        ' The balance is 50, so paying 100 adds 50 to the earlier 30, giving Payments 80 and Paid
        ' True. The remaining 50 is left in TbPayment.
        C.TbPayment.Text = "100"
        Answering(Sub() C.BtnPaymentAdd.PerformClick(), DialogResult.Yes)
        Assert.Equal(New Object() {80D, 0D, True}, Payment(7201))
        Assert.Equal("50", C.TbPayment.Text)
    End Sub

    <Fact>
    Public Sub Documents_folder_is_created_files_imported_listed_and_one_deleted()
        Dim C As Customer = Added("Mr", "Doc", "Doctest")
        Dim Source As String = DataDir & "import/"
        Directory.CreateDirectory(Source)
        File.WriteAllText(Source & "a.txt", "a") : File.WriteAllText(Source & "b.txt", "b")
        ' gs_CFName sets the clients folder under DataDir. The create button makes this customer's
        ' folder there and stores its path in FolderPath.
        gs_CFName = DataDir & "Clients"
        C.TabControl1.SelectedTab = C.TPDocuments
        Answering(Sub() C.BtnCreateDocFolder.PerformClick(), DialogResult.Yes)
        Assert.True(Directory.Exists(C.TbDocsPath.Text))
        Assert.Equal(C.TbDocsPath.Text, Run("SA.mdb", "SELECT [FolderPath] FROM Customer WHERE [Cuid] = ?", gl_CUId))
        C.OpenFD.InitialDirectory = Source
        Choosing(Sub() C.BtnImportFiles.PerformClick(), """a.txt"" ""b.txt""")
        Assert.Equal("Files found:  2", C.LblFilesFound.Text)
        C.DGVDocs.ClearSelection()
        ' Only the row for a.txt is selected before deleting, so one file remains listed.
        C.DGVDocs.Rows.Cast(Of DataGridViewRow).First(Function(R) R.Cells("Filename").Value = "a.txt").Selected = True
        Answering(Sub() C.BtnDocDelete.PerformClick(), DialogResult.Yes)
        Assert.Equal("Files found:  1", C.LblFilesFound.Text)
        Assert.False(File.Exists(C.TbDocsPath.Text & "/a.txt"))
        ' A folder gone missing takes no copy, and the file is not offered for deletion.
        Directory.Delete(C.TbDocsPath.Text, True)
        ' The customer's folder has been deleted, so importing c.txt with Yes given to every
        ' message must leave the source file where it is.
        File.WriteAllText(Source & "c.txt", "c")
        Choosing(Sub() C.BtnImportFiles.PerformClick(), """c.txt""", DialogResult.Yes)
        Assert.True(File.Exists(Source & "c.txt"))
    End Sub

    <Fact>
    Public Sub The_label_menu_prints_the_customer_name_and_address()
        Dim C As Customer = Added("Mrs", "Lab", "Labeltest")
        C.TbAddress1.Text = "2 Quay St" : C.TbPostcode.Text = "BS1 1AA"
        ' A label printer is named in the registry and an empty Address3 template is put under
        ' Templates before the menu item is clicked.
        Registry.SetValue(KeyName, "LabelPrinter", "Brother QL-700")
        Directory.CreateDirectory(DataDir & "Templates")
        File.WriteAllText(DataDir & "Templates/Address3.lbx", "")
        C.X100ToolStripMenuItem.PerformClick()
        ' The label text is read back from Labels.txt in the personal folder and must hold the
        ' title and names, then the address and postcode.
        Dim Labels As String = File.ReadAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Labels.txt"))
        Assert.Contains("Mrs Lab Labeltest", Labels)
        Assert.Contains("2 Quay St BS1 1AA", Labels)
    End Sub

    <Fact>
    Public Sub Close_saves_a_new_customer_once_and_updates_an_edited_one()
        Dim C As Customer = Open("1")
        C.CmbTitle.Text = "Mr" : C.CmbFirstName.Text = "Close" : C.CmbLastName.Text = "Closetest"
        ' Closing a new customer with Yes stores it. Reopening with "0" and closing again after an
        ' edit updates that same row, so the count stays at 1.
        Answering(Sub() C.BtnClose.PerformClick(), DialogResult.Yes)
        Assert.Equal(1L, Run("SA.mdb", "SELECT COUNT(*) FROM Customer WHERE [LastName] = 'Closetest'"))
        C = Open("0")
        C.TbAddress1.Text = "3 Close Rd" : Raise(C.TbAddress1, "OnKeyUp", New KeyEventArgs(Keys.D))
        Answering(Sub() C.BtnClose.PerformClick(), DialogResult.Yes)
        Assert.Equal(1L, Run("SA.mdb", "SELECT COUNT(*) FROM Customer WHERE [LastName] = 'Closetest'"))
        Assert.Equal("3 Close Rd", Run("SA.mdb", "SELECT [Address1] FROM Customer WHERE [LastName] = 'Closetest'"))
    End Sub

    <Fact>
    Public Sub A_contact_field_edit_starts_a_contact_edit_but_leaves_an_add_as_it_is()
        Dim C As Customer = Added("Mr", "Mode", "Modetest")
        C.TabControl1.SelectedTab = C.TPAddresses
        ' A key up in a contact field with no add under way switches the status to editing. After
        ' BtnANew starts an add, the same key leaves the status at adding.
        Raise(C.TbCPhone, "OnKeyUp", New KeyEventArgs(Keys.D1))
        Assert.Equal("Editing current Person record", C.lblStatus.Text)
        Answering(Sub() C.BtnANew.PerformClick(), DialogResult.Yes)
        Raise(C.TbCPhone, "OnKeyUp", New KeyEventArgs(Keys.D1))
        Assert.Equal("Adding New Person record", C.lblStatus.Text)
    End Sub

End Class
