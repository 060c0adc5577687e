Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Mono.Data.Sqlite

''' <summary>
''' The invoice jobs through the forms' own handlers: invoices and quotes, Word, finding an invoice,
''' the statement, parts and the reports; then the rules they rest on.
''' </summary>
Public Class InvoiceTests
    Implements IDisposable

    ''' <summary>
    ''' Runs before each test: Init, then the VAT rate and Word printing are set, so the rate test
    ''' that changes VATRate cannot leak into the totals of the others.
    ''' </summary>
    Public Sub New()
        Init()
        Registry.SetValue(KeyName, "VATRate", 20)
        Registry.SetValue(KeyName, "WordPrint", "True")
        ' The forms open as children of Main, as the program's do.
        Forms.Main.Show()
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test; Main is only hidden, so the next constructor can show
    ''' the same form again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.Main.Hide()
    End Sub

    Private Shared Sub Fire(Target As Object, Handler As String, Optional E As EventArgs = Nothing)
        ' Fire finds a private instance handler by name and calls it with the form itself as
        ' sender, and EventArgs.Empty when no E is given; a misspelt name makes GetMethod return
        ' Nothing and the call fail.
        Target.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Target, If(E, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Runs SQL on the test database and returns the last id it inserted.
    ''' </summary>
    Private Shared Function Exec(Sql As String) As Integer
        ' Exec goes straight to the SQLite file, past the program's own connection, to seed rows
        ' the forms then read.
        Using cn As New SqliteConnection("Data Source=" & DataDir & "SA.mdb")
            cn.Open()
            ' The appended SELECT last_insert_rowid() supplies the scalar returned, the rowid of
            ' the row the INSERT just made.
            Using cmd As New SqliteCommand(Sql & "; SELECT last_insert_rowid()", cn)
                Return CInt(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    Private Shared Function NewCustomer(LastName As String, Company As String) As Integer
        ' The surname is reused in Address1, so "Quigley" gives "1 Quigley Road", which the Word
        ' test checks; the values are pasted into the SQL, so none may contain a single quote.
        Return Exec("INSERT INTO Customer (Title, FirstName, LastName, Company, Address1, City, Postcode, DateCreated, CreatedBy) VALUES ('Mr', 'Sam', '" &
                    LastName & "', '" & Company & "', '1 " & LastName & " Road', 'Leeds', 'LS1 1AA', '2026-01-02 00:00:00', 'admin')")
    End Function

    ''' <summary>
    ''' Types a line as the user does under Mono: a click on the new row makes an empty line
    ''' above it, whose cells are then typed into; leaving the price works out the line.
    ''' </summary>
    Private Shared Sub AddLine(G As DataGridView, Qty As String, Desc As String, Price As String)
        Dim R As Integer = NewRow(G)
        ' Each pair is a column name and its text; typing into the editing control leaves the
        ' value uncommitted until the current cell moves on.
        For Each Cell In {New String() {"Qty", Qty}, New String() {"Desc", Desc}, New String() {"Price", Price}}
            G.CurrentCell = G.Rows(R).Cells(Cell(0))
            G.BeginEdit(True)
            G.EditingControl.Text = Cell(1)
        Next
        ' Moving back to Qty commits the typed price by leaving its cell.
        G.CurrentCell = G.Rows(R).Cells("Qty")
    End Sub

    Private Shared Function NewRow(G As DataGridView) As Integer
        ' Selecting the Qty cell of the last row, the grid's new row, makes the empty line; it is
        ' then found as the bound row whose Qty is still DBNull.
        G.CurrentCell = G.Rows(G.Rows.Count - 1).Cells("Qty")
        Return G.Rows.Cast(Of DataGridViewRow).First(Function(X) X.DataBoundItem IsNot Nothing AndAlso IsDBNull(X.Cells("Qty").Value)).Index
    End Function

    Private Shared Function ShownCustomer(CuId As Integer) As Customer
        ' The customer id is set and any open Customer form closed first, so the form shown loads
        ' that customer afresh as a child of Main.
        gl_CUId = CuId
        Forms.Customer.Close()
        Forms.Customer.TbParameter1.Text = "0"
        Forms.Customer.MdiParent = Forms.Main
        Forms.Customer.Show()
        Return Forms.Customer
    End Function

    Private Shared Function Totals(F As Invoice) As String
        ' Six boxes joined by spaces in this order let one string assertion check subtotal, other,
        ' total, payments, balance and VAT together.
        Return String.Join(" ", F.TbSubTotal.Text, F.TbOther.Text, F.TbTotal.Text, F.TbPayments.Text, F.TbBalance.Text, F.TbVATTotal.Text)
    End Function

    Private Shared Function LastWordDocument() As String
        ' The newest file by write time in the Word folder under the user's documents is taken as
        ' the one just printed; an empty folder makes Last throw.
        Return File.ReadAllText(New DirectoryInfo(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Word")).
                                GetFiles().OrderBy(Function(X) X.LastWriteTimeUtc).Last().FullName)
    End Function

    <Fact>
    Public Sub NewInvoiceKeepsItsTotalsAndTheyFollowADeletedLine()
        gl_CUId = NewCustomer("Linesby", "Lines Ltd")
        Fire(Forms.Customer, "BtnInvoiceAdd_Click")
        Dim F As Invoice = Forms.Invoice
        ' Lines of 2 × £10 and 1 × £30 give a subtotal of £50.
        AddLine(F.DgvInvoice, "2", "Widget", "10")
        AddLine(F.DgvInvoice, "1", "Gadget", "30")
        F.TbOther.Text = "5" : Raise(F.TbOther, "OnLeave")
        Dim InvNo As Integer = F.TbInvoiceNo.Text
        Dim C As Customer = ShownCustomer(gl_CUId)
        C.TabControl1.SelectedTab = C.TPPayments
        Fire(C, "TPPayments_Enter")
        C.TbPayment.Text = "20"
        ' The £20 payment is confirmed by answering its prompt Yes.
        Answering(Sub() Fire(C, "BtnPaymentAdd_Click"), DialogResult.Yes)
        C.TabControl1.SelectedTab = C.TPInvoices
        Fire(C, "TPInvoices_Enter")
        ' The invoice is reopened from the Customer list, so the totals checked below are the
        ' saved ones.
        C.DGVInvoice.CurrentCell = C.DGVInvoice.Rows.Cast(Of DataGridViewRow).First(Function(X) X.Cells("InvNo").Value = InvNo).Cells("InvNo")
        Fire(C, "DGVInvoice_DoubleClick")
        F = Forms.Invoice
        ' 50 + 5 other = 55, less the £20 paid leaves 35; VAT is the share of 55 at 20% inclusive,
        ' 55 × 20 / 120 = 9.17.
        Assert.Equal("£50.00 £5.00 £55.00 £20.00 £35.00 £9.17", Totals(F))
        F.DgvInvoice.CurrentCell = F.DgvInvoice.Rows(0).Cells("Qty") : F.DgvInvoice.Rows(0).Selected = True
        Answering(Sub() F.CurrentRowDeleteToolStripMenuItem.PerformClick(), DialogResult.Yes)
        ' Deleting the Widget line removes £20: 30 + 5 = 35, less 20 leaves 15, and 35 × 20 / 120
        ' = 5.83.
        Assert.Equal("£30.00 £5.00 £35.00 £20.00 £15.00 £5.83", Totals(F))
        Assert.Equal(15D, GetField("SELECT * FROM Invoice WHERE InvNo = " & InvNo, "Balance", "Numeric"))
        ' The remaining Gadget line is renumbered from 2 to 1.
        Assert.Equal(1, GetField("SELECT * FROM LineEntry WHERE [Desc] = 'Gadget' AND InvNo = " & InvNo, "LineNo", "Numeric"))
        F.Close()
        C.Close()
    End Sub

    <Fact>
    Public Sub PickersOfferTheDescriptionsAndPricesUsedBefore()
        gl_CUId = NewCustomer("Pickard", "Pick Ltd")
        Fire(Forms.Customer, "BtnInvoiceAdd_Click")
        Dim F As Invoice = Forms.Invoice
        Dim G As DataGridView = F.DgvInvoice
        ' This line puts Spanner at 7.5 on record for the pickers to offer.
        AddLine(G, "1", "Spanner", "7.5")
        Dim R As Integer = NewRow(G)
        G.CurrentCell = G.Rows(R).Cells("Desc")
        G.BeginEdit(True)
        G.EditingControl.Text = "S"
        ' Typing S into the description and raising KeyDown on the editing control is expected to
        ' open the description matches.
        Raise(G.EditingControl, "OnKeyDown", New KeyEventArgs(Keys.S))
        Assert.True(F.GbMatching.Visible)
        Assert.Contains("Spanner", F.DgvMatches.Rows.Cast(Of DataGridViewRow).Select(Function(X) CStr(X.Cells("Desc").Value)))
        F.DgvMatches.CurrentCell = F.DgvMatches.Rows.Cast(Of DataGridViewRow).First(Function(X) X.Cells("Desc").Value = "Spanner").Cells(0)
        ' The edit is ended before the match is clicked, as the click is expected to fill the Desc
        ' cell.
        G.EndEdit()
        Raise(F.DgvMatches, "OnClick")
        ' Entering the price cell is expected to show the prices used before for Spanner, 7.5
        ' first.
        G.CurrentCell = G.Rows(R).Cells("Price")
        Assert.Equal("Spanner", G.Rows(R).Cells("Desc").Value)
        Assert.True(F.GBPMatching.Visible)
        Assert.Equal(7.5D, CDec(F.DGVPMatches.Rows(0).Cells("Price").Value))
        F.Close()
    End Sub

    <Fact>
    Public Sub QuoteIsListedUnderQuotesAndGoesToWordFromItsTemplate()
        gl_CUId = NewCustomer("Quigley", "Quote Co")
        Fire(Forms.Customer, "BtnQuoteAdd_Click")
        Dim F As Invoice = Forms.Invoice
        AddLine(F.DgvInvoice, "1", "Survey", "80")
        Assert.True(F.RbQI1.Checked)
        Dim C As Customer = ShownCustomer(gl_CUId)
        Fire(C, "TPQuotes_Enter")
        Assert.Contains(CInt(F.TbInvoiceNo.Text), C.DGVQuote.Rows.Cast(Of DataGridViewRow).Select(Function(X) CInt(X.Cells("InvNo").Value)))
        ' Each bracketed name in the template is expected to be replaced by the invoice's value,
        ' as the assertion below shows.
        File.WriteAllText(DataDir & "Quote.txt", "[InvTitle] [InvoiceNo] for [FirstName] [LastName], [Address1]: [SubTotal] [InvTotal]")
        gs_InvPath = DataDir : gs_InvName = "Quote.txt"
        Answering(Sub() Fire(F, "BtnPrintInv_Click"), DialogResult.Yes)
        ' One £80 line gives subtotal and total both £80, and InvTitle is "Quote".
        Assert.Equal("Quote " & F.TbInvoiceNo.Text & " for Sam Quigley, 1 Quigley Road: £80.00 £80.00", LastWordDocument())
        F.Close()
        C.Close()
    End Sub

    <Fact>
    Public Sub FindsAnInvoiceByNumberSurnameAndCompanyAndOpensIt()
        Dim CuId As Integer = NewCustomer("Findlater", "Findco Ltd")
        ' A fixed number, 9301, lets each search below pick this invoice out from rows left by
        ' other tests.
        Exec("INSERT INTO Invoice (InvNo, CUId, DateInv, InvTitle, InvoiceTotal, Balance) VALUES (9301, " & CuId & ", '2026-01-05 00:00:00', 'Invoice', 12, 12)")
        ' Another invoice is open already: the one found must replace it.
        gl_CUId = CuId : gl_Parameter = 1
        Forms.Invoice.Show()
        Dim Find As InvoiceFind = Forms.InvoiceFind
        Find.Show()
        ' Each pair is a search mode and a prefix: "930" of the number, "Findl" of the surname and
        ' "Findco" of the company, each expected to list 9301.
        For Each Search In {New Object() {Find.RadioButton1, "930"}, New Object() {Find.RadioButton2, "Findl"}, New Object() {Find.RadioButton3, "Findco"}}
            CType(Search(0), RadioButton).Checked = True
            Find.TbEntry.Text = Search(1)
            ' KeyUp is raised by hand, as setting Text does not fire it.
            Raise(Find.TbEntry, "OnKeyUp", New KeyEventArgs(Keys.O))
            Assert.Contains(9301, Find.DgvInvoice.Rows.Cast(Of DataGridViewRow).Select(Function(X) CInt(X.Cells("InvNo").Value)))
        Next
        Find.DgvInvoice.CurrentCell = Find.DgvInvoice.Rows.Cast(Of DataGridViewRow).First(Function(X) X.Cells("InvNo").Value = 9301).Cells("InvNo")
        Fire(Find, "BtnContinue_Click")
        Assert.Equal("9301", Forms.Invoice.TbInvoiceNo.Text)
        Assert.Equal("Findlater", Forms.Invoice.CmbLastName.Text)
        Forms.Invoice.Close()
        Forms.Customer.Close()
        Find.Close()
    End Sub

    <Fact>
    Public Sub StatementAgesTheBalancesAndGoesToWord()
        gl_CUId = NewCustomer("Ageing", "Old Debts Ltd")
        ' Ages 10, 40, 70 and 100 days hold balances 1, 2, 4 and 8, so each bucket's sum shows
        ' which invoice landed where: 100 days gives over 90 = £8, 70 gives £4, 40 gives £2, 10
        ' gives current £1, total £15.
        For Each Age In {New Integer() {10, 1}, New Integer() {40, 2}, New Integer() {70, 4}, New Integer() {100, 8}}
            Exec("INSERT INTO Invoice (CUId, DateInv, InvTitle, InvoiceTotal, Payments, Balance) VALUES (" & gl_CUId & ", '" &
                 Format(Today.AddDays(-Age(0)), "yyyy-MM-dd HH:mm:ss") & "', 'Invoice', " & Age(1) & ", 0, " & Age(1) & ")")
        Next
        Dim C As Customer = ShownCustomer(gl_CUId)
        Fire(C, "TPInvoices_Enter")
        Fire(C, "BtnStatement_Click")
        Dim S As Statement = Forms.Statement
        Assert.Equal({"£8.00", "£4.00", "£2.00", "£1.00", "£15.00"}, {S.Lbl90.Text, S.Lbl60.Text, S.Lbl30.Text, S.LblCurrent.Text, S.LblTotal.Text})
        File.WriteAllText(DataDir & "Statement.txt", "[First] [Last], [Postcode]: [T90] [T60] [T30] [Current] [Total]")
        gs_StPath = DataDir : gs_StName = "Statement.txt"
        Answering(Sub() Fire(S, "BtnPrintInv_Click"), DialogResult.Yes)
        Assert.Equal("Sam Ageing, LS1 1AA: £8.00 £4.00 £2.00 £1.00 £15.00", LastWordDocument())
        ' A range picked at midday still takes in the invoice of its first day.
        S.DtpStartDate.Value = Today.AddDays(-40).AddHours(12) : S.DtpEndDate.Value = Today
        ' From 40 days back at noon to today takes in the invoices of 40 and 10 days, so two rows
        ' are expected.
        Raise(S.RbList2, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        Assert.Equal(2, S.DgvStatement.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
        S.Close()
        Forms.Customer.Close()
    End Sub

    <Fact>
    Public Sub PartIsAddedFoundAndColouredByItsStockLevel()
        Dim P As PartFind = Forms.PartFind
        P.Show()
        Fire(P, "BtnNew_Click")
        Dim S As Stock = Forms.Stock
        ' Stock of 3 under a minimum of 5 is expected to colour the row Orange; a blank stock
        ' level gives Red, and stock equal to the minimum gives Yellow.
        S.TbPartNo.Text = "ZQ-100" : S.TbDescription.Text = "Filter" : S.TbStockMin.Text = "5" : S.TbStockNow.Text = "3" : S.TbPrice.Text = "2.50"
        Fire(S, "BtnSave_Click")
        P.TbEntry.Text = "ZQ"
        Raise(P.TbEntry, "OnKeyUp", New KeyEventArgs(Keys.Q))
        Assert.Equal({"ZQ-100", "Orange"}, {P.DgvParts.Rows(0).Cells("PartNo").Value, P.DgvParts.Rows(0).DefaultCellStyle.BackColor.Name})
        Fire(P, "DgvParts_DoubleClick")
        Assert.Equal("Filter", Forms.Stock.TbDescription.Text)
        Forms.Stock.TbStockNow.Text = "" : Fire(Forms.Stock, "BtnSave_Click")
        Raise(P.TbEntry, "OnKeyUp", New KeyEventArgs(Keys.Q))
        Assert.Equal("Red", P.DgvParts.Rows(0).DefaultCellStyle.BackColor.Name)
        Forms.Stock.TbStockNow.Text = "5" : Fire(Forms.Stock, "BtnSave_Click")
        Raise(P.TbEntry, "OnKeyUp", New KeyEventArgs(Keys.Q))
        Assert.Equal("Yellow", P.DgvParts.Rows(0).DefaultCellStyle.BackColor.Name)
        Forms.Stock.Close()
        P.Close()
    End Sub

    <Fact>
    Public Sub CustomerAndHistoryListsSortCountAndOpenTheCustomer()
        Dim CuId As Integer = NewCustomer("Historian", "History Ltd")
        ' Today.AddDays(1 - Today.Day) is the first of this month: on the 17th, AddDays(-16) gives
        ' the 1st, and AddMonths(-1) then gives the first of last month.
        Exec("INSERT INTO History (CUId, VisitDate, Type, Title) VALUES (" & CuId & ", '" & Format(Today.AddDays(1 - Today.Day).AddMonths(-1), "yyyy-MM-dd HH:mm:ss") & "', 'Visit', 'Last month')")
        Exec("INSERT INTO History (CUId, VisitDate, Type, Title) VALUES (" & CuId & ", '" & Format(Today, "yyyy-MM-dd HH:mm:ss") & "', 'Visit', 'This month')")
        Dim R As Reports = Forms.Reports
        R.Show()
        R.RbList0.Checked = True : Fire(R, "BtnRun_Click")
        Dim L As ReportCustomerList = Forms.ReportCustomerList
        For Each Sort In {New Object() {L.RbList1, "LastName"}, New Object() {L.RbList2, "City"}}
            CType(Sort(0), RadioButton).Checked = True
            ' The list is expected to reload on MouseUp, so it is raised after Checked is set.
            Raise(Sort(0), "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
            Dim Values = L.DgvReport.Rows.Cast(Of DataGridViewRow).Select(Function(X) X.Cells(Sort(1)).Value & "").ToList()
            ' The listed values must equal their own ordinal, case-blind sort; empty cells count
            ' as "" through the & "".
            Assert.Equal(Values.OrderBy(Function(X) X, StringComparer.OrdinalIgnoreCase), Values)
            Assert.Equal(L.DgvReport.Rows.Count & " records found.", L.LblTotals.Text)
        Next
        R.RbList1.Checked = True : Fire(R, "BtnRun_Click")
        Dim H As ReportHistoryList = Forms.ReportHistoryList
        Dim Titles = H.DgvReport.Rows.Cast(Of DataGridViewRow).Select(Function(X) X.Cells("History.Title").Value).ToList()
        Assert.Contains("Last month", Titles)
        ' The history report is expected to hold last month's visit and not this month's.
        Assert.DoesNotContain("This month", Titles)
        H.DgvReport.CurrentCell = H.DgvReport.Rows(Titles.IndexOf("Last month")).Cells("History.Title")
        ' Clearing the id first means only the double-click can set it to the customer's.
        gl_CUId = 0
        Fire(H, "DgvReport_DoubleClick")
        Assert.Equal(CuId, gl_CUId)
        Forms.Customer.Close()
        H.Close() : L.Close() : R.Close()
    End Sub

    <Fact>
    Public Sub InvoiceAndStatementListsFilterPayAndTotal()
        Dim CuId As Integer = NewCustomer("Owens", "Owing Ltd")
        Dim Day As String = Format(Today, "yyyy-MM-dd HH:mm:ss")
        ' Three invoices dated today: 9401 owes 30, 9402 owes 12.5, and 9403 is paid with nothing
        ' owing.
        Exec("INSERT INTO Invoice (InvNo, CUId, DateInv, InvTitle, InvoiceTotal, Balance, Paid) VALUES (9401, " & CuId & ", '" & Day & "', 'Invoice', 30, 30, 0)")
        Exec("INSERT INTO Invoice (InvNo, CUId, DateInv, InvTitle, InvoiceTotal, Balance, Paid) VALUES (9402, " & CuId & ", '" & Day & "', 'Invoice', 12.5, 12.5, 0)")
        Exec("INSERT INTO Invoice (InvNo, CUId, DateInv, InvTitle, InvoiceTotal, Balance, Paid) VALUES (9403, " & CuId & ", '" & Day & "', 'Invoice', 20, 0, 1)")
        Dim R As Reports = Forms.Reports
        R.Show()
        R.RbList2.Checked = True : Fire(R, "BtnRun_Click")
        Dim L As ReportInvoiceList = Forms.ReportInvoiceList
        Dim Listed = Function(Rb As RadioButton) As List(Of Integer)
                         Rb.Checked = True
                         Raise(Rb, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                         ' Only 9401 to 9403 are kept, so invoices seeded by other tests do not
                         ' upset the lists compared.
                         Return L.DgvReport.Rows.Cast(Of DataGridViewRow).Select(Function(X) CInt(X.Cells("Invoice.InvNo").Value)).Where(Function(N) N > 9400 And N < 9404).ToList()
                     End Function
        ' RbList1 lists all three, highest number first; RbList3 only the paid one; RbList2 the
        ' two unpaid ones.
        Assert.Equal({9403, 9402, 9401}, Listed(L.RbList1))
        Assert.Equal({9403}, Listed(L.RbList3))
        Assert.Equal({9402, 9401}, Listed(L.RbList2))
        R.RbList3.Checked = True : Fire(R, "BtnRun_Click")
        Dim S As ReportStatementList = Forms.ReportStatementList
        Dim Owing = S.DgvReport.Rows.Cast(Of DataGridViewRow).First(Function(X) X.Cells("LastName").Value = "Owens")
        ' The statement list adds the customer's balances: 30 + 12.5 = 42.5.
        Assert.Equal(42.5D, CDec(Owing.Cells("Owed").Value))
        L.DgvReport.CurrentCell = L.DgvReport.Rows.Cast(Of DataGridViewRow).First(Function(X) X.Cells("Invoice.InvNo").Value = 9402).Cells("Invoice.InvNo")
        Fire(L, "DgvReport_DoubleClick")
        Assert.Equal("9402", Forms.Invoice.TbInvoiceNo.Text)
        ' The row is picked again before Pay, which then acts on 9402.
        L.DgvReport.CurrentCell = L.DgvReport.Rows.Cast(Of DataGridViewRow).First(Function(X) X.Cells("Invoice.InvNo").Value = 9402).Cells("Invoice.InvNo")
        Answering(Sub() Fire(L, "BtnPay_Click"), DialogResult.Yes)
        ' With 9402 paid, only 9401 is left among the unpaid.
        Assert.Equal({9401}, Listed(L.RbList2))
        ' A range with no invoice: Pay and a double-click find no row to act on.
        L.DtpEndDate.Value = #1/2/2090# : Raise(L.DtpEndDate, "OnTextChanged")
        ' The end date is moved first, so the start never lies after the end while both change.
        L.DtpStartDate.Value = #1/1/2090# : Raise(L.DtpStartDate, "OnTextChanged")
        Assert.Equal(0, L.DgvReport.RowCount)
        ' An empty list is expected to raise no prompt at all.
        Assert.Empty(Answering(Sub() Fire(L, "BtnPay_Click"), DialogResult.Yes))
        Fire(L, "DgvReport_DoubleClick")
        Forms.Invoice.Close() : Forms.Customer.Close()
        S.Close() : L.Close() : R.Close()
    End Sub

    <Fact>
    Public Sub TotalsTakeTheVatRateAsSetAndPaidClearsTheBalance()
        gl_CUId = NewCustomer("Vatman", "Rates Ltd")
        Fire(Forms.Customer, "BtnInvoiceAdd_Click")
        Dim F As Invoice = Forms.Invoice
        ' On £47: 0% gives £0.00, 47 × 17.5 / 117.5 = £7.00 and 47 × 20 / 120 = £7.83; with the
        ' value deleted £7.83 again, so 20% is expected when none is set.
        For Each VAT In {New Object() {0, "£0.00"}, New Object() {"17.5", "£7.00"}, New Object() {20, "£7.83"}, New Object() {Nothing, "£7.83"}}
            If VAT(0) Is Nothing Then
                ' DeleteValue with False does not throw if the value is already gone.
                Registry.CurrentUser.OpenSubKey("Software\Alvobex\ServiceAdmin", True).DeleteValue("VATRate", False)
            Else
                Registry.SetValue(KeyName, "VATRate", VAT(0))
            End If
            F.TbOther.Text = "£47.00" : Raise(F.TbOther, "OnLeave")
            Assert.Equal(VAT(1), F.TbVATTotal.Text)
        Next
        Assert.True(F.BtnPaid.Enabled)
        ' Paid is expected to set payments to the total, clear the balance to £0.00 and disable
        ' itself.
        F.BtnPaid.PerformClick()
        Assert.Equal("£0.00 £47.00 £47.00 £47.00 £0.00 £7.83", Totals(F))
        Assert.False(F.BtnPaid.Enabled)
        ' The invoice row must also record Paid and today's date.
        Assert.True(GetField("SELECT * FROM Invoice WHERE InvNo = " & F.TbInvoiceNo.Text, "Paid", "Numeric"))
        Assert.Equal(Today, GetField("SELECT * FROM Invoice WHERE InvNo = " & F.TbInvoiceNo.Text, "DatePaid", "Numeric"))
        Fire(F, "X100ToolStripMenuItem_Click")
        ' This menu item is expected to store Address3.lbx as the printer file.
        Assert.Equal("Address3.lbx", Registry.GetValue(KeyName, "PrinterFile", ""))
        F.Close()
    End Sub

    <Fact>
    Public Sub StripGBPReadsTheAmountOfABox()
        Dim F As New Invoice
        ' Each pair is box text and the amount expected: a thousands comma, a minus before the
        ' pound sign, and an empty box read as 0.
        For Each Amount In {New Object() {"£1,234.50", 1234.5D}, New Object() {"-£5.00", -5D}, New Object() {"", 0D}}
            F.TbOther.Text = Amount(0)
            Assert.Equal(Amount(1), F.StripGBP(F.TbOther))
        Next
    End Sub
End Class
