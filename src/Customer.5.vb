' Fills the customer form's invoice, quote and payment grids from the Invoice table, applies a
' typed payment to the chosen unpaid invoice, and opens the invoice form, mail, label printing and
' a visit summary list. Each grid fill builds a SQL string from gl_CUId, fills a new DataSet
' through an OleDbDataAdapter on gc_CN, and binds a DataView to both its grid and m_Source. So
' whichever fill ran last decides what m_Source and m_Tables show. InvoicePay reads the current
' DGVPayment row and the payment box, writes the new totals, then calls PaymentGridFill so the
' next outstanding invoice can take any remainder. InvoiceFormOpen hands the selected row to the
' Invoice form through gl_CUId and gl_InvoiceId, and SetMode switches the form between viewing,
' adding and editing states kept in m_Editstate.
Imports System.Data.OleDb
Imports System.Data
Imports System.Environment
Imports System.Data.Common
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.IO
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Customer
    Inherits System.Windows.Forms.Form

#Region " Private/public Routines "
    ''' <summary>
    ''' Loads the customer's invoices (not quotes) into DGVInvoice, newest first, and styles the
    ''' columns by name, so a column renamed in the SQL must also be renamed below.
    ''' </summary>
    Private Sub InvoiceGridFill()
        ' AND binds tighter than OR, so the rows kept are this customer's with InvTitle 'Invoice'
        ' plus this customer's with no InvTitle; gl_CUId is joined into the text without quotes,
        ' so it has to hold a numeric id.
        Dim SqlStr As String = "SELECT [InvNo], [DateInv], [DateDue], [GoodsTotal]," _
            & " [InvoiceTotal], [Payments], [Balance], [Paid], [CUId], [InvTitle]" _
            & " FROM Invoice WHERE [CUId] = " & gl_CUId _
            & " AND [InvTitle] = 'Invoice' OR [CUId] = " & gl_CUId _
            & " AND [InvTitle] Is Null" _
            & " ORDER BY [InvNo] Desc"

        Try
            ' A new DataSet each call keeps rows from an earlier fill out of the grid; m_Tables
            ' then points at this set's tables, where index 0 is the "Invoice" table just filled.
            m_DS = New DataSet
            m_Tables = m_DS.Tables
            m_DA4 = New OleDbDataAdapter(SqlStr, gc_CN)
            m_DA4.Fill(m_DS, "Invoice")

            Dim dvSource As New DataView(m_Tables(0))
            ' m_Source gets the same view as the grid, replacing whatever the quote or payment
            ' fill bound to it before.
            m_Source.DataSource = dvSource

            With DGVInvoice
                .DataSource = dvSource

                ' RowCount is read right after binding, so it reports the rows the query returned.
                AutohideMsg(.RowCount & " rows found", -1)

                .Font = New Font("Microsoft San Serif", 9, FontStyle.Regular)
                .Columns("InvNo").Width = 50
                .Columns("DateInv").Width = 70
                .Columns("DateDue").Width = 70
                .Columns("GoodsTotal").Width = 68
                .Columns("InvoiceTotal").Width = 68
                .Columns("Payments").Width = 68
                .Columns("Balance").Width = 68
                .Columns("Paid").Width = 40
                .Columns("InvTitle").Visible = False
                .Columns("CUId").Visible = False

                ' Indexes 0 to 7 are the eight visible columns in query order, InvNo through Paid;
                ' CUId and InvTitle at 8 and 9 are hidden above and left unstyled.
                For i = 0 To 7
                    .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(i).HeaderCell.Style.BackColor = System.Drawing.Color.PaleGreen
                Next

                .Columns("InvNo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("DateInv").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("DateDue").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("GoodsTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("InvoiceTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("Payments").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("Paid").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' The "c" format shows these amounts as currency in the current culture.
                .Columns("GoodsTotal").DefaultCellStyle.Format = "c"
                .Columns("InvoiceTotal").DefaultCellStyle.Format = "c"
                .Columns("Payments").DefaultCellStyle.Format = "c"
                .Columns("Balance").DefaultCellStyle.Format = "c"

                .Columns("InvNo").HeaderText = "Inv No"
                .Columns("DateInv").HeaderText = "Inv Date"
                .Columns("DateDue").HeaderText = "Date Due"
                .Columns("GoodsTotal").HeaderText = "Goods Total"
                .Columns("InvoiceTotal").HeaderText = "InvTotal"
                .Columns("Payments").HeaderText = "Payments"
                .Columns("Balance").HeaderText = "Balance"
                .Columns("Paid").HeaderText = "Paid"

                ' The Help form's parameter text depends on whether the customer has any invoices
                ' at all.
                If .RowCount = 0 Then
                    Help.TbParameter.Text = "C5:10"
                Else
                    Help.TbParameter.Text = "C5:9"
                End If

            End With

            AutohideMsg("Invoice Grid filled", -1)

        Catch ex As Exception
            ' Errors from the query or from a column name not found land here; they are logged and
            ' shown, and the grid keeps whatever styling was reached.
            WriteLogFile("Error in Customer/InvoiceGridFill", 2, 1)
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
        End Try
    End Sub
    ''' <summary>
    ''' Works on the current DGVPayment row only; an amount left over stays in TbPayment, and the
    ''' refill at the end lets the next outstanding row take it on the next call.
    ''' </summary>
    Private Sub InvoicePay()
        ' Processes payments against outstanding invoices for credit customers only

        If DGVPayment.RowCount > 0 Then ' there are outstanding payments to process

            ' Assign the display to viariables
            Dim decPayments As Decimal = DGVPayment.CurrentRow.Cells("Payments").Value + 0 'Force conversion to decimal for blank fields
            ' The outstanding amount is taken as InvoiceTotal minus Payments rather than read from
            ' the Balance column; for a total of 100 and payments of 40 it is 60.
            Dim decInvoiceTotal As Decimal = DGVPayment.CurrentRow.Cells("InvoiceTotal").Value
            Dim decBalance As Decimal = decInvoiceTotal - decPayments

            ' The box text is compared as a number, so "0" and "0.00" both stop here before
            ' anything is written.
            If TbPayment.Text = 0 Then
                AutohideMsg("No amount to process!", 0)
                TbPayment.Focus()
                Exit Sub

            ' apply the payment
            ElseIf CDbl(TbPayment.Text) > decInvoiceTotal - decPayments Then
                ' pay more than total outstanding
                If MsgBox("Clear balance on chosen invoice?", MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
                    ' achieve the balance of this invoice
                    decPayments = decBalance + decPayments
                    ' Overpayment example: with 60 outstanding and 80 entered, Payments becomes
                    ' 100, Balance 0, and 20 stays in TbPayment for the next invoice.
                    TbPayment.Text = CStr(CDbl(TbPayment.Text) - CDbl(decBalance))
                    decBalance = 0
                Else
                    TbPayment.Focus()
                    ' Declining leaves the box and the invoice untouched.
                    AutohideMsg("Action cancelled", 0)
                    Exit Sub
                End If
            ElseIf CDbl(TbPayment.Text) < decInvoiceTotal - decPayments Then
                ' Payment entered less than total outstanding
                If MsgBox("Balance of chosen invoice won't be cleared - continue?", MsgBoxStyle.YesNo, "Question") _
                    = MsgBoxResult.Yes Then
                    ' Part payment example: with 60 outstanding and 25 entered, Payments becomes
                    ' 65, Balance 35, and the box is set to 0.
                    decPayments = decPayments + TbPayment.Text
                    decBalance = decBalance - TbPayment.Text
                    TbPayment.Text = CStr(0)
                Else
                    Exit Sub
                End If
            ElseIf CDbl(TbPayment.Text) = decInvoiceTotal - decPayments Then

                ' payment same as balance on this invoice
                decPayments = decBalance + decPayments
                ' Exact payment example: with 60 outstanding and 60 entered, Payments becomes 100
                ' and Balance 0.
                decBalance = 0
                TbPayment.Text = CStr(0)
            End If

            ' Update the dataset
            Dim SqlStr As String = "Select [Payments], [Balance], [InvNo], [DatePaid], [Paid] FROM Invoice WHERE [InvNo] = " _
                & DGVPayment.CurrentRow.Cells("InvNo").Value

            ' Both new amounts go through SetField as CStr text, using the same query that picks
            ' out the current invoice by its InvNo.
            SetField(SqlStr, "Balance", CStr(decBalance), False, False)
            SetField(SqlStr, "Payments", CStr(decPayments), False, False)


            ' Paid and DatePaid are set only when the invoice is fully settled, taking the date
            ' from DtpDatePaid.
            If decBalance = 0 Then
                SetField(SqlStr, "Paid", CStr(True), False, False) ' Default value False set when Invoice is opened.
                SetField(SqlStr, "DatePaid", CStr(DtpDatePaid.Value), False, False)
                AutohideMsg("This invoice paid.", -1)
            Else
                AutohideMsg("Payment applied", -1)
            End If

        Else ' there are no outstanding payments to process

            ' With no outstanding rows, whatever is left in the box is reported as unused and the
            ' box is emptied.
            AutohideMsg("No more invoices to process!" & vbCrLf & "Balance of £" & TbPayment.Text & " unused.", 0)
            TbPayment.Text = ""

        End If

        ' The log line and refill run on every path that reaches the end, including the no-rows
        ' branch; the earlier Exit Sub returns skip both.
        WriteLogFile("Customer/PayInvoice completed successfully", 2, 0)
        PaymentGridFill()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Builds the address from the form fields and sends it to the label printer, but only when the
    ''' LabelPrinter value read from the current user's registry names the expected printer.
    ''' </summary>
    Public Sub LabelPrint()

        ' GetValue returns the empty default when the value is absent, so the Contains test fails
        ' and the "not found" message shows.
        Dim hkey As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LabelPrinter", "")
        If hkey.Contains("Brother") Then
            'Retrieve address string from fields, starting from the top 
            On Error GoTo ErrHand

            ' Company goes first when given, then Address1, then Address2, Address3, city and
            ' county each on its own line when not blank after trimming; the postcode joins the
            ' last line after a space, as in "Town AB1 2CD".
            Dim strAddress As String = TbAddress1.Text
            If Len(TbCompany.Text) > 0 Then strAddress = TbCompany.Text & vbNewLine & strAddress
            If Len(Trim(TbAddress2.Text)) > 0 Then strAddress = strAddress & vbNewLine & TbAddress2.Text
            If Len(Trim(TbAddress3.Text)) > 0 Then strAddress = strAddress & vbNewLine & TbAddress3.Text
            If Len(Trim(CmbCity.Text)) > 0 Then strAddress = strAddress & vbNewLine & CmbCity.Text
            If Len(Trim(CmbCounty.Text)) > 0 Then strAddress = strAddress & vbNewLine & CmbCounty.Text
            If Len(Trim(TbPostcode.Text)) > 0 Then strAddress = strAddress & " " & TbPostcode.Text

            BrotherPrint(strAddress)
            Standard.AutohideMsg("Address has been sent to the printer", 0)

        Else
            Standard.AutohideMsg("Printer Not found - please Set up In Options Form", 0)

        End If

        ' Leaving here keeps the error message from showing after a successful print.
        Exit Sub
ErrHand:
        MsgBox("Suspect label has incorrect format", vbInformation, "Printing error")
    End Sub

    ''' <summary>
    ''' Starts a new email to TbEmail through the system's mailto handler; answering Yes to the
    ''' question also puts the subject text in the link.
    ''' </summary>
    Private Sub MailStart()
        ' Create a new email
        Dim strMessage As String = "Our recent visit"
        Dim strName As String = ""

        'Add attachment if required
        If MsgBox("Add attachment?", MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                strName = Path.GetFullPath(OpenFileDialog1.FileName)
            End If

            ' Process.Start on a mailto link hands it to whatever program the system has
            ' registered for mailto.
            Process.Start(String.Format("mailto:{0}?subject={1}", TbEmail.Text, strMessage))
        Else
            Process.Start(String.Format("mailto:{0}", TbEmail.Text))
        End If

    End Sub

    ''' <summary>
    ''' Takes the current row of the grid picked by Mode and opens the Invoice form on it; "Quote"
    ''' uses DGVQuote, "Payment" uses DGVPayment, and any other value uses DGVInvoice.
    ''' </summary>
    Private Sub InvoiceFormOpen(ByVal Mode As String)

        Dim strRoutine As String = "OpenInvoiceForm succeeded"

        Try
            Dim DR As Integer
            If Mode = "Quote" Then
                If DGVQuote.Rows.Count > 0 Then
                    DR = DGVQuote.CurrentRow.Index
                    ' The customer and invoice numbers are set here, before the Invoice form is
                    ' shown further down.
                    gl_CUId = DGVQuote("CUId", DR).Value
                    gl_InvoiceId = DGVQuote("InvNo", DR).Value
                Else
                    ' An empty grid jumps straight to the message at NoQ, bypassing the form and
                    ' the closing log line.
                    GoTo NoQ
                End If
            Else
                Dim DGV As DataGridView = If(Mode = "Payment", DGVPayment, DGVInvoice)
                If DGV.Rows.Count > 0 Then
                    DR = DGV.CurrentRow.Index
                    gl_CUId = DGV("CUId", DR).Value
                    gl_InvoiceId = DGV("InvNo", DR).Value
                Else
                    GoTo NoQ
                End If
            End If

            gl_Parameter = 0 'Reset to show a single record only.
            strRoutine = "Show Invoice Form"

            ' Close runs before Show, so an Invoice form that is already open is shut and shown
            ' again after the globals above are set; MdiParent places it inside Main.
            Invoice.Close()
            Invoice.MdiParent = Main
            Invoice.BringToFront()
            Invoice.Show()

        Catch
            ' The failure is logged with the step reached in strRoutine, which tells whether it
            ' failed picking the row or showing the form.
            WriteLogFile(strRoutine & " error in Customer/OpenInvoiceForm", 2, 1)
        End Try

        ' This line also runs after the Catch, so a failure writes both the error entry and this
        ' one.
        WriteLogFile("Customer/OpenInvoiceForm" & strRoutine, 2, 0)
        Exit Sub
NoQ:
        strRoutine = "No " & Mode & " record found"
        MsgBox("Error - no " & Mode & " record found")
    End Sub
    ''' <summary>
    ''' Same fill and styling as InvoiceGridFill, but keeps only this customer's rows with InvTitle
    ''' 'Quote', binds DGVQuote, and relabels the number, date and total headers for quotes.
    ''' </summary>
    Private Sub QuoteGridFill()
        Dim SqlStr As String = "SELECT [InvNo], [DateInv], [DateDue], [GoodsTotal]," _
            & " [InvoiceTotal], [Payments], [Balance], [Paid], [CUId], [InvTitle]" _
            & " FROM Invoice WHERE [CUId] = " & gl_CUId _
            & " AND [InvTitle] = 'Quote'" _
            & " ORDER BY [InvNo] DESC"

        Try
            ' Replaces m_DS and m_DA4, which InvoiceGridFill also uses, so after this call they
            ' hold the quote rows.
            m_DS = New DataSet
            m_Tables = m_DS.Tables
            m_DA4 = New OleDbDataAdapter(SqlStr, gc_CN)
            m_DA4.Fill(m_DS, "Invoice")

            Dim dvSource As New DataView(m_Tables(0))
            m_Source.DataSource = dvSource

            With DGVQuote
                .DataSource = dvSource

                AutohideMsg(.RowCount & " rows found", -1)

                .Font = New Font("Microsoft San Serif", 9, FontStyle.Regular)
                .Columns("InvNo").Width = 50
                .Columns("DateInv").Width = 70
                .Columns("DateDue").Width = 70
                .Columns("GoodsTotal").Width = 68
                .Columns("InvoiceTotal").Width = 68
                .Columns("Payments").Width = 68
                .Columns("Balance").Width = 68
                .Columns("Paid").Width = 40
                .Columns("InvTitle").Visible = False
                .Columns("CUId").Visible = False

                ' As in the invoice grid, indexes 0 to 7 style InvNo through Paid, leaving the
                ' hidden CUId and InvTitle alone.
                For i = 0 To 7
                    .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(i).HeaderCell.Style.BackColor = System.Drawing.Color.PaleGreen

                Next
                .Columns("InvNo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("DateInv").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("DateDue").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("GoodsTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("InvoiceTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("Payments").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("Paid").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns("GoodsTotal").DefaultCellStyle.Format = "c"
                .Columns("InvoiceTotal").DefaultCellStyle.Format = "c"
                .Columns("Payments").DefaultCellStyle.Format = "c"
                .Columns("Balance").DefaultCellStyle.Format = "c"


                .Columns("InvNo").HeaderText = "Quote No"
                .Columns("DateInv").HeaderText = "Quote Date"
                .Columns("DateDue").HeaderText = "Date Due"
                .Columns("GoodsTotal").HeaderText = "Goods Total"
                .Columns("InvoiceTotal").HeaderText = "Quote Total"
                .Columns("Payments").HeaderText = "Payments"
                .Columns("Balance").HeaderText = "Balance"
                .Columns("Paid").HeaderText = "Paid"

                ' The Help parameter text depends on whether any quotes were found.
                If .RowCount = 0 Then
                    Help.TbParameter.Text = "C4:10"
                Else
                    Help.TbParameter.Text = "C4:9"
                End If

            End With

            AutohideMsg("Quote Grid filled", -1)

        Catch ex As Exception
            WriteLogFile("Error in CustomerFind/FillQuoteGrid", 2, 1)
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
        End Try
    End Sub
    ''' <summary>
    ''' Loads the customer's invoices into DGVPayment in ascending number order and shows the sum of
    ''' their balances in lblPaymentStatus; RbFilter1 limits the list to rows with a balance above
    ''' zero.
    ''' </summary>
    Private Sub PaymentGridFill()
        Dim SqlStr As String

        If RbFilter1.Checked Then
            ' Both queries select the same columns, so the styling below fits either filter.
            SqlStr = "SELECT [InvNo], [DateInv], [DateDue], [InvoiceTotal]," _
                 & " [Payments], [DatePaid], [Balance], [CUId] FROM Invoice WHERE" _
                 & " [CUId] = " & gl_CUId _
                 & " And [Balance] > 0" _
                 & " ORDER BY [InvNo]"
        Else
            SqlStr = "SELECT [InvNo], [DateInv], [DateDue], [InvoiceTotal]," _
                & " [Payments], [DatePaid], [Balance], [CUId] FROM Invoice WHERE" _
                & " [CUId] = " & gl_CUId _
                & " ORDER BY [InvNo]"
        End If
        Try
            ' Uses its own DataSet m_DS2 and adapter m_DA5, so the invoice and quote sets are
            ' kept, though m_Tables and m_Source are re-pointed at the payment rows.
            m_DS2 = New DataSet
            m_Tables = m_DS2.Tables
            m_DA5 = New OleDbDataAdapter(SqlStr, gc_CN)
            m_DA5.Fill(m_DS2, "Invoice")

            Dim dvSource As New DataView(m_Tables(0))

            m_Source.DataSource = dvSource

            With DGVPayment
                .DataSource = dvSource

                AutohideMsg(.RowCount & " rows found", -1)

                ' Styling and the total are done only when rows exist; an empty grid just shows a
                ' zero total.
                If DGVPayment.RowCount > 0 Then

                    .Font = New Font("Microsoft San Serif", 9, FontStyle.Regular)
                    .Columns("InvNo").Width = 50
                    .Columns("DateInv").Width = 70
                    .Columns("DateDue").Width = 70
                    .Columns("InvoiceTotal").Width = 65
                    .Columns("Payments").Width = 65
                    .Columns("Balance").Width = 65
                    .Columns("DatePaid").Width = 70
                    .Columns("CUId").Visible = False

                    ' Indexes 0 to 5 cover InvNo, DateInv, DateDue, InvoiceTotal, Payments and
                    ' DatePaid in query order; Balance at 6 keeps its default header style.
                    For i = 0 To 5
                        .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(i).HeaderCell.Style.BackColor = System.Drawing.Color.PaleGreen
                    Next

                    .Columns("InvNo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("DateInv").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("DateDue").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("InvoiceTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("Payments").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("DatePaid").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("InvoiceTotal").DefaultCellStyle.Format = "c"
                    .Columns("Payments").DefaultCellStyle.Format = "c"
                    .Columns("Balance").DefaultCellStyle.Format = "c"

                    .Columns("InvNo").HeaderText = "Inv No"
                    .Columns("DateInv").HeaderText = "Inv Date"
                    .Columns("InvoiceTotal").HeaderText = "InvTotal"
                    .Columns("Payments").HeaderText = "Payments"
                    .Columns("Balance").HeaderText = "Balance"
                    .Columns("DatePaid").HeaderText = "Date Paid"

                    ' The total adds Balance over every row of the filled table and skips nulls;
                    ' with balances 60, null and 15 it shows "£75.00".
                    Dim balTotal As Decimal = 0
                    For I = 0 To m_DS2.Tables(0).Rows.Count - 1
                        If m_DS2.Tables(0).Rows.Count = 0 Then
                            balTotal = 0
                        Else
                            If m_DS2.Tables(0).Rows(I)("Balance") Is System.DBNull.Value Then
                                Continue For
                            Else
                                balTotal = balTotal + m_DS2.Tables(0).Rows(I)("Balance")
                            End If
                        End If
                    Next
                    ' "N2" gives two decimals with group separators, so 1234.5 shows as
                    ' "1,234.50".
                    lblPaymentStatus.Text = "Total outstanding is £" & Format(balTotal, "N2")
                Else
                    lblPaymentStatus.Text = "Total outstanding is £0.00"
                End If

            End With

            AutohideMsg("Payment Grid filled", -1)

        Catch ex As Exception
            WriteLogFile("Error in CustomerFind/FillGrid", 2, 1)
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Puts m_DocsPath in TbDocsPath, creating the folder when needed, and returns True, or False
    ''' if the user declines to reuse an existing folder; passing Mode as True skips the question.
    ''' </summary>
    Private Function SetDocsPath(Optional ByVal Mode As Object = False)

        ' With Mode True an existing folder also takes the Else branch, where CreateDirectory
        ' leaves a folder that already exists as it is.
        If Directory.Exists(m_DocsPath) And Mode = False Then
            If MsgBox("Folder path " & m_DocsPath & " already exists" & vbCrLf & "Continue?", MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
                TbDocsPath.Text = m_DocsPath
                Return True
            Else
                Return False
            End If
        Else
            Directory.CreateDirectory(m_DocsPath)
            TbDocsPath.Text = m_DocsPath
            AutohideMsg("Folder created", 0)
            Return True
        End If

    End Function

    ''' <summary>
    ''' Fills ListView1 with a three-column summary of the customer's name, address and contact
    ''' details beside the visit date and time from the current DGVHistory row.
    ''' </summary>
    Private Sub SetListView()
        ListView1.Clear()

        ListView1.View = View.Details
        ListView1.GridLines = True
        ListView1.FullRowSelect = True
        ListView1.Columns.Add("    Customer", 280)
        ListView1.Columns.Add("    Details", 175)
        ListView1.Columns.Add("    ", 350)

        ' rowd holds four entries but only the first three are filled; the same array is refilled
        ' for each line before a new ListViewItem is built from it.
        Dim rowd(3) As String
        rowd(0) = " | " + CmbTitle.Text + " " + CmbFirstName.Text + " " + CmbLastName.Text
        rowd(1) = "| Visit Date: "

        ' Reading CurrentRow needs DGVHistory to have a selected row.
        Dim dt As Date = DGVHistory("VisitDate", _
                          DGVHistory.CurrentRow.Index).Value ' this to work out day of the week for display 
        ' Weekday of the day before, counted from Sunday, gives 1 for Sunday up to 7 for Saturday,
        ' and WeekdayName reads that number from the system's first day; where weeks start on
        ' Monday, a Wednesday visit gives Tuesday, index 3, which names Wednesday.
        rowd(2) = dt & " (" & WeekdayName(Weekday((dt.AddDays(-1)), FirstDayOfWeek.Sunday), False, FirstDayOfWeek.System) & ")"

        Dim lvitem As New ListViewItem(rowd)
        ' The item is added to the ListView object.
        ListView1.Items.Add(lvitem)

        rowd(0) = " | " + TbAddress1.Text
        rowd(1) = "| Visit Time:"
        rowd(2) = DGVHistory("VisitTime", DGVHistory.CurrentRow.Index).Value & " "
        lvitem = New ListViewItem(rowd)
        ' The item is added to the ListView object.
        ListView1.Items.Add(lvitem)


        rowd(0) = " | " + TbAddress2.Text
        rowd(1) = "| Phone: "
        rowd(2) = (TbPhone.Text) & ""

        lvitem = New ListViewItem(rowd)
        ' The item is added to the ListView object.
        ListView1.Items.Add(lvitem)

        rowd(0) = " | " + TbAddress3.Text
        rowd(1) = "| Mobile: "
        rowd(2) = (TbMobile.Text) & ""

        lvitem = New ListViewItem(rowd)
        ' The item is added to the ListView object.
        ListView1.Items.Add(lvitem)

        rowd(0) = " | " + CmbCity.Text

        rowd(1) = "| email: "
        rowd(2) = (TbEmail.Text) & ""

        lvitem = New ListViewItem(rowd)
        ' The item is added to the ListView object.
        ListView1.Items.Add(lvitem)

        rowd(0) = " | " + CmbCounty.Text + " " + TbPostcode.Text
        rowd(1) = "| Our Ref: "
        rowd(2) = TbAutoRef.Text

        lvitem = New ListViewItem(rowd)
        ' The item is added to the ListView object.
        ListView1.Items.Add(lvitem)

        ' option to include client voucher section
        If gs_User = "Dana" Or gs_User = "Morgan" Then
            rowd(0) = ""
            rowd(1) = "| Voucher   "
            rowd(2) = "Yes   |   No"

            lvitem = New ListViewItem(rowd)
            ' The item is added to the ListView object.
            ListView1.Items.Add(lvitem)
        End If
    End Sub
    ''' <summary>
    ''' Switches the form into the state given by Mode and stores it in m_Editstate; codes 1 to 6
    ''' add and 11 to 16 edit the same record kinds, 0 returns to viewing, and 20 only warns that
    ''' another operation is under way.
    ''' </summary>
    Private Sub SetMode(ByVal Mode As Integer)
        ' The executing assembly supplies the embedded button images, looked up by name in the
        ' namespace of this form's type.
        Dim assembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()

        Select Case Mode
            Case 0
                ' Default mode when opens
                If m_Editstate > 0 Then

                    Me.BtnANew.Image = Image.FromStream(assembly.GetManifestResourceStream(Me.GetType(), "New24.png"))
                    lblStatus.Text = "Viewing " & CmbFirstName.Text & " " & CmbLastName.Text & " record"
                    m_Editstate = 0
                    Me.TabControl1.Enabled = True
                    LblCurrentUser2.Text = Start.UserRef.UserID
                    gbAAction.Text = "Add Person"
                    GbARecord.Enabled = True
                    gbAAction.Height = 80

                    ' Return the focus to the customer tab
                    Me.ActiveControl = TabControl1
                    toolTip1.SetToolTip(Me.BtnANew, "Add a New Person")
                    toolTip1.SetToolTip(Me.BtnACancel, "Cancel the Person addition")
                End If

            Case 1
                ' Adding new customer record
                lblStatus.Text = "Adding New Customer record"
                m_Editstate = 1
                ' Mode 1 locks TabControl1 while a new customer is entered; mode 0 unlocks it.
                Me.TabControl1.Enabled = False
                LblCurrentUser2.Text = Start.UserRef.UserID
                SetRef(0, 0)

            Case 2

                ' Adding new Agent record
                Me.BtnANew.Image = Image.FromStream(assembly.GetManifestResourceStream(Me.GetType(), "Save242.png"))

                lblStatus.Text = "Adding New Person record"
                Me.GbARecord.Text = "Adding record"
                m_Editstate = 2
                gbAAction.Text = "Save record"
                toolTip1.SetToolTip(Me.BtnANew, "Save this New Person")
                ' The action group grows to fit the person-entry fields and shrinks back to 80 in
                ' mode 0.
                gbAAction.Height = 140
                GbARecord.Enabled = False
                CmbCTitle.Enabled = True
                CmbCFirstName.Enabled = True
                CmbCLastName.Enabled = True

            Case 3

                ' Adding new search record

            Case 4
                ' Adding new Job record
                lblStatus.Text = "Adding New Job record"
                m_Editstate = 4

            Case 5
                ' Adding new Invoice record
                lblStatus.Text = "Adding New Invoice"
                m_Editstate = 5

            Case 6
                ' Adding new Note record
                lblStatus.Text = "Adding New Note"
                m_Editstate = 6

            Case 11
                ' Editing current customer record
                lblStatus.Text = "Editing current Customer record"
                m_Editstate = 11

            Case 12
                ' Editing current Agent record
                Me.BtnANew.Image = Image.FromStream(assembly.GetManifestResourceStream(Me.GetType(), "Save242.png"))

                lblStatus.Text = "Editing current Person record"
                m_Editstate = 12
                GetContactID()
                GbARecord.Enabled = False

            Case 13
                ' Editing current search
            Case 14
                ' Editing current Job record
                lblStatus.Text = "Editing current Job"
                m_Editstate = 14

            Case 15
                ' Editing current Invoice
                lblStatus.Text = "Editing current Invoice"
                m_Editstate = 15

            Case 16
                ' Editing current Note
                lblStatus.Text = "Editing current Note"
                m_Editstate = 16

            Case 20
                ' Mode 20 leaves m_Editstate as it is, so the current operation carries on.
                MsgBox("Please finish " & lblStatus.Text _
                  & vbCrLf & " before starting this operation", MsgBoxStyle.Information, "User Error")

        End Select

        ' CustomerFind is closed after every mode, including 3, 13 and 20, which change nothing
        ' else.
        CustomerFind.Close()

    End Sub

#End Region

End Class
