' A customer statement form that shows that customer's invoices with a non-zero balance, takes the
' customer's name, address and phone from the open Customer form, and totals the balances into age
' bands. Load clears the grid, copies the customer details, fills the name combos and then calls
' FillGrid in outstanding mode. FillGrid rebuilds the data set on each call and ends by calling
' SetTotals, which reads the bound grid rows. The radio buttons and date pickers switch between
' all outstanding invoices and a date-limited list. A stored setting chooses between sending the
' statement to Word and printing directly.
Imports System.Data.OleDb
Public Class Statement
    Private m_DA As OleDbDataAdapter ' Data Access Object
    Private m_CB As OleDbCommandBuilder ' for filling from multiple tables
    Private m_DS As DataSet ' for filling from multiple tables
    Private m_Tables As DataTableCollection
    ''' <summary>
    ''' Gets the same view the grid is bound to on each fill; the grid itself binds to the view
    ''' directly.
    ''' </summary>
    Private m_Source As New BindingSource
    Private mStartDate As String = Now
    Private mEndDate As String = Now

    Private m_SQL As String = ""

    Private Sub Statement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opens the form 50 pixels down and right of the Customer form, which must already be
        ' loaded.
        Top = Customer.Top + 50
        Left = Customer.Left + 50
        ' A new DataSet has no tables, so Tables("Invoice") gives Nothing and the grid starts
        ' empty until FillGrid binds real data.
        Dim Calc As New DataSet
        DgvStatement.DataSource = Calc.Tables("Invoice")
        GetCustomerInfo()
        lblStatus.Text = "Viewing current Statement record"
        FormatForm()
        FillGrid() 'default to mode 1 - outstanding

        ' Both stored template IDs are offered, with an empty string when a value is missing.
        CmbTemplate.Items.Add(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StID", ""))
        CmbTemplate.Items.Add(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StID2", ""))
        CmbTemplate.Text = gs_StID
        ' A current ID of "0" means none is set, so the first stored ID is shown, or the fallback
        ' text if that is missing too.
        If CmbTemplate.Text = "0" Then
            CmbTemplate.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StID", "No Template chosen")
        End If
    End Sub

    ''' <summary>
    ''' Counts by removing every Ch and comparing lengths; for "a-b-c" and '-', 5 - 3 = 2, which is
    ''' more than 1, so it returns True. A single occurrence returns False.
    ''' </summary>
    Private Function CountCharacter(ByVal Target As String, ByVal Ch As Char)
        If Len(Target) - Len(Replace(Target, Ch, "")) > 1 Then
            Return (True)
        Else
            Return (False)
        End If
    End Function

    ''' <summary>
    ''' Mode 1 lists all of the customer's invoices with a non-zero balance; any other mode adds the
    ''' date picker range.
    ''' </summary>
    Private Sub FillGrid(Optional ByVal Mode As Integer = 1)
        Dim Sql As String = "SELECT [DateInv], [InvNo], [InvoiceTotal], [Payments], [Balance], [CuID] FROM Invoice " &
            "WHERE [Balance] <> 0 AND [CuId] = ? "
        If Mode = 1 Then
            ' do nothing here
        Else
            Sql &= " AND DateInv >= ? AND DateInv <= ?"

        End If
        Sql &= " ORDER BY [InvNo]"
        'Statement list:
        'DateInv       InvNo  InvoiceTotal  Payments            Balance
        'So "Credit" column becomes "Payments" and shows as negative. Extra column "Balance" is a calculated column "InvoiceTotal + Payments" which will be 0 if fully paid. Payments that are credit/discounts also show here as payments but become separate files (invoice no unknown till paid)
        m_DS = New System.Data.DataSet
        m_Tables = m_DS.Tables
        m_DA = New OleDbDataAdapter(Sql, gs_Connection)
        ' OleDb parameters are matched by position, not name, so they must be added in the same
        ' order as the ? marks: customer first, then start, then end.
        m_DA.SelectCommand.Parameters.Add("@CuId", OleDbType.Integer).Value = gl_CUId
        If Mode <> 1 Then
            ' The start date is cut to midnight, but the end date keeps the picker's time of day.
            m_DA.SelectCommand.Parameters.Add("@StartDate", OleDbType.Date).Value = DtpStartDate.Value.Date
            m_DA.SelectCommand.Parameters.Add("@EndDate", OleDbType.Date).Value = DtpEndDate.Value
        End If
        m_DA.Fill(m_DS, "Invoice")

        Dim dataView2 As New DataView(m_Tables(0))
        m_Source.DataSource = dataView2

        With DgvStatement
            .DataSource = dataView2
            .Font = New Font("Microsoft San Serif", 9, FontStyle.Regular)
            ' Columns(4) and Columns(5) below are Balance and CuID only because of their place in
            ' the SELECT list; reordering the query changes which columns these index lines
            ' format.
            .Columns("DateInv").Width = 80
            .Columns("InvNo").Width = 50
            .Columns("InvoiceTotal").Width = 90
            .Columns("Payments").Width = 90
            .Columns("Balance").Width = 90
            .Columns(5).Width = 90
            .Columns("InvoiceTotal").DefaultCellStyle.Format = "C"
            .Columns("Payments").DefaultCellStyle.Format = "C"
            .Columns(4).DefaultCellStyle.Format = "C"
            .Columns("DateInv").HeaderText = "Invoice Date"
            .Columns("InvNo").HeaderText = "Invoice No"
            .Columns("InvoiceTotal").HeaderText = "Invoice Total"
            .Columns("Payments").HeaderText = "Credit"
            .Columns("Balance").HeaderText = "Outstanding"
            .Columns(5).HeaderText = "CuID"
            For i As Integer = 0 To 5
                .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next

            ' The totals must be worked out after binding, because SetTotals reads the grid rows
            ' and not the data table.
            SetTotals()

        End With
    End Sub

    Private Sub FormatForm()
        GetTooltips()
        CmbTitle.Items.Clear()
        FillCombo("SELECT DISTINCT [Title] FROM Customer ORDER BY [Title]", "Title", CmbTitle, True)
        CmbFirstName.Items.Clear()
        FillCombo("SELECT DISTINCT [FirstName] FROM Customer ORDER BY [FirstName]", "FirstName", CmbFirstName, True)
        CmbLastName.Items.Clear()
        FillCombo("SELECT DISTINCT [LastName] FROM Customer ORDER BY [LastName]", "LastName", CmbLastName, True)
        ' Shows the current customer ID from the shared global as the reference.
        TbRef.Text = gl_CUId
    End Sub

    Private Sub FormatTotals()
        ' If a label holds text that cannot be read as a number, that label keeps its text and the
        ' remaining labels are still formatted.
        On Error Resume Next
        Lbl90.Text = FormatCurrency(Lbl90.Text)
        Lbl60.Text = FormatCurrency(Lbl60.Text)
        Lbl30.Text = FormatCurrency(Lbl30.Text)
        LblCurrent.Text = FormatCurrency(LblCurrent.Text)
        LblTotal.Text = FormatCurrency(LblTotal.Text)
    End Sub

    ' SUBS
    Private Sub GetCustomerInfo()
        With Customer
            CmbTitle.Text = .CmbTitle.Text
            CmbFirstName.Text = .CmbFirstName.Text
            CmbLastName.Text = .CmbLastName.Text
            ' Builds one multi-line address, leaving out blank lines; county and postcode follow
            ' the city on the same line, separated by spaces.
            If Len(Trim(.TbAddress2.Text)) > 0 Then
                TbAddress.Text = .TbAddress1.Text & vbCrLf & .TbAddress2.Text
            Else
                TbAddress.Text = .TbAddress1.Text
            End If
            If Len(Trim(.TbAddress3.Text)) > 0 Then
                TbAddress.Text &= vbCrLf & .TbAddress3.Text
            End If
            If Len(Trim(.CmbCity.Text)) > 0 Then
                TbAddress.Text &= vbCrLf & .CmbCity.Text
            End If
            If Len(Trim(.CmbCounty.Text)) > 0 Then
                TbAddress.Text &= " " & .CmbCounty.Text
            End If
            If Len(Trim(.TbPostcode.Text)) > 0 Then
                TbAddress.Text &= " " & .TbPostcode.Text
            End If

            TbPhone.Text = .TbPhone.Text
        End With
    End Sub

    ' These are hard-coded to give the same tooltip for each appearance of a button.  
    Private Sub GetTooltips()
        Dim ToolTip1 As New ToolTip()
        ' Set up ToolTip to be displayed for 5 seconds, with a wait
        ' of 1 second before it appears, and with a shorter pause
        '(half sec) before every subsequent tooltip (if moved to another button).
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.InitialDelay = 1000
        ToolTip1.ReshowDelay = 500
        ToolTip1.IsBalloon = True ' appearance

        ' Set up the ToolTip text for the buttons.
        ToolTip1.SetToolTip(BtnClose, "Close this Form")
        ToolTip1.SetToolTip(Lbl90, "Total of items over 90 days old")
        ToolTip1.SetToolTip(Lbl60, "Total of items over 60 days old")
        ToolTip1.SetToolTip(Lbl30, "Total of items over 30 days old")
        ToolTip1.SetToolTip(LblCurrent, "Total of current items")
        ToolTip1.SetToolTip(LblTotal, "Total outstanding currently")
        ' Uses the same WordPrint setting as the print button, so the tooltip matches what the
        ' button will do. True is the default when the value is missing.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "WordPrint", True) = "True" Then
            ToolTip1.SetToolTip(BtnPrintInv, "Send this Statement to Word")
        Else
            ToolTip1.SetToolTip(BtnPrintInv, "Print this Statement")
        End If
    End Sub

    Private Sub SetDates(ByVal Mode As Boolean)
        On Error Resume Next
        ' With Mode False both pickers are reset to the current calendar month. The end date is
        ' the first day of the next month minus one day, so December rolls to January of the next
        ' year and steps back to the 31st.
        If Mode = False Then
            DtpStartDate.Value = CDate(Year(DateAndTime.Now) & "-" & Month(DateAndTime.Now) & "-01")
            If DtpStartDate.Value.Month = 12 Then
                DtpEndDate.Value = New DateTime(DtpStartDate.Value.Year + 1, 1, 1)
                DtpEndDate.Value = DtpEndDate.Value.AddDays(-1)
            Else
                DtpEndDate.Value = New DateTime(DtpStartDate.Value.Year, DtpStartDate.Value.Month + 1, 1)
                DtpEndDate.Value = DtpEndDate.Value.AddDays(-1)
            End If
        End If
        ' Both fields are always refreshed as yyyy-MM-dd text, even when the picker values were
        ' left alone.
        mStartDate = Format(DtpStartDate.Value, "yyyy-MM-dd")
        mEndDate = Format(DtpEndDate.Value, "yyyy-MM-dd")
    End Sub

    Private Sub SetTotals()
        'Write totals for 90 day, 60 day, 30 day overdue; plus current balance and total balance

        Dim DaysOld As Integer
        Dim CurrentBal As Decimal
        Dim N As Decimal
        Dim TotalBal As Decimal
        Dim PayDate As Date

        ' Bands are counted back from today. An invoice 100 days old goes to the 90 band, one 45
        ' days old is not before Date60 but is before Date30 and so goes to the 30 band, and one
        ' exactly 30 days old is current.
        Dim CurrentDate As DateTime = DateTime.Today
        Dim Date90 As DateTime = CurrentDate.AddDays(-90)
        Dim Date60 As DateTime = CurrentDate.AddDays(-60)
        Dim Date30 As DateTime = CurrentDate.AddDays(-30)
        Dim x As Integer = 0
        ' The band labels are reset to zero because the loop below adds to their existing text.
        Lbl90.Text = 0
        Lbl60.Text = 0
        Lbl30.Text = 0
        LblCurrent.Text = 0
        For Each Row As DataGridViewRow In DgvStatement.Rows
            ' N keeps this row's balance and is reused for the current band. The grand total only
            ' counts balances that parse as numbers.
            If Decimal.TryParse(Row.Cells("Balance").Value, N) Then TotalBal += N
            ' Branches are tested oldest first, so each row lands in exactly one band. A row whose
            ' date does not parse falls through to current.
            If Date.TryParse(Row.Cells("DateInv").Value, PayDate) AndAlso PayDate < Date90 Then
                ' Rows(x) is the same row as Row, because x goes up by one on each pass.
                Lbl90.Text += DgvStatement.Rows(x).Cells("Balance").Value
            ElseIf Date.TryParse(Row.Cells("DateInv").Value, PayDate) AndAlso PayDate < Date60 Then
                Lbl60.Text += DgvStatement.Rows(x).Cells("Balance").Value
            ElseIf Date.TryParse(Row.Cells("DateInv").Value, PayDate) AndAlso PayDate < Date30 Then
                Lbl30.Text += DgvStatement.Rows(x).Cells("Balance").Value
            Else
                LblCurrent.Text = CDbl(LblCurrent.Text) + CDbl(N)
            End If
            x += 1
        Next

        ' Currency formatting is applied last, after all label sums are complete.
        LblTotal.Text = TotalBal
        FormatTotals()
    End Sub

    ' BUTTONS
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Close()
    End Sub

    Private Sub BtnPrintInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintInv.Click
        ' With Word printing on, a confirmation is asked before sending; otherwise the statement
        ' prints straight to the default printer.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "WordPrint", True) = "True" Then
            If MsgBox("Send this Statement to Word?", MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
                AutohideMsg("Form sent to Word", 0)
                PrintStatement()
            Else
                AutohideMsg("Print cancelled", 0)
            End If
        Else
            PrintDirect()
        End If
    End Sub

    Private Sub PrintAddressLabelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAddressLabelToolStripMenuItem.Click
        Customer.LabelPrint()
    End Sub

    Private Sub RbList1_MouseUp(sender As Object, e As MouseEventArgs) Handles RbList1.MouseUp
        FillGrid(1)
    End Sub

    Private Sub RbList2_MouseUp(sender As Object, e As MouseEventArgs) Handles RbList2.MouseUp
        ' An end date on or before the start date is rejected. The list switches back to RbList1
        ' without fetching again, so the grid keeps what it showed before.
        If DtpEndDate.Value <= DtpStartDate.Value Then
            RbList1.Checked = True
            MsgBox("Invalid date range - please retry", MsgBoxStyle.Information, "Input error")
            DtpStartDate.Focus()
        Else
            FillGrid(2)
        End If
    End Sub

    ' Context menu selection for label print
    Private Sub X90ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles X90ToolStripMenuItem.Click
        ' Each label menu item saves its label file name under PrinterFile before calling
        ' Customer.LabelPrint.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address1.lbx")
        Customer.LabelPrint()
    End Sub

    Private Sub X90ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles X90ToolStripMenuItem1.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address2.lbx")
        Customer.LabelPrint()
    End Sub

    Private Sub X100ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles X100ToolStripMenuItem.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address3.lbx")
        Customer.LabelPrint()
    End Sub

    Private Sub PrintDirect()
        ' Sends two separate jobs to the default printer: the header text in 14 point, then a
        ' fixed line of text in 12 point.
        Dim PrinterName As String = GetDefaultPrinter()
        Dim Printer As VBPrint
        Printer = New VBPrint(InvoiceHeaderText, PrinterName)
        Printer.Font = New System.Drawing.Font("Times New Roman", 14)
        Printer.Print() 'this in VBPrint
        Printer = New VBPrint("Hello World", PrinterName)
        Printer.Font = New System.Drawing.Font("Times New Roman", 12)
        Printer.Print() 'this in VBPrint
    End Sub

    Private Function InvoiceHeaderText()
        ' The angle-bracket tags are left in the text for VBPrint to interpret.
        Dim Text As String = "<ST=275>Alvobex Ltd" & vbCrLf
        Text &= "<ST=300><B>Invoice</B>"
        Return Text
    End Function

    ''' <summary>
    ''' Runs after each rebind. Rows with a positive Payments value turn green, zero or negative
    ''' ones turn pink, and null values keep the default colour.
    ''' </summary>
    Private Sub DgvStatement_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DgvStatement.DataBindingComplete
        'Changes appearance according to content measured in cell 3
        Dim x As Integer = DgvStatement.Rows.Count - 1
        For i As Integer = 0 To x
            If Not DgvStatement.Rows(i).Cells("Payments").Value Is DBNull.Value Then
                If DgvStatement.Rows(i).Cells("Payments").Value > 0 Then
                    DgvStatement.Rows(i).DefaultCellStyle.BackColor = Color.PaleGreen
                Else
                    DgvStatement.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                End If
            End If
        Next
    End Sub

    Private Sub DtpStartDate_Enter(sender As Object, e As EventArgs) Handles DtpStartDate.Enter
        ' Entering either date picker moves the choice to RbList1, so the user must click RbList2
        ' again, and pass its range check, to fetch with the new dates. Setting Checked here does
        ' not raise MouseUp, so the grid is not refilled.
        RbList1.Checked = True
    End Sub

    Private Sub DtpEndDate_Enter(sender As Object, e As EventArgs) Handles DtpEndDate.Enter
        RbList1.Checked = True
    End Sub
End Class
