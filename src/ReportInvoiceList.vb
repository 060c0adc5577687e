Imports System.Data.OleDb
Public Class ReportInvoiceList
    'Timeframe controls
    Dim mStartDate As String = CStr(Now)
    Dim mEndDate As String = CStr(Now)
    Dim blnUpdatingGrid As Boolean = False                                  'Screen updating controller
    Dim DisplayCounter As Integer                                           'Display Counter variable
    Dim mGridRow As Integer = 0                                             'Datagrid selected row
    Dim m_SQL As String = ""

    Dim m_DA As OleDbDataAdapter                                            'DA is the channel between the Database and Dataset
    Dim m_CB As OleDbCommandBuilder                                         'CB is used to manage the updates to the Database
    Dim m_DataTable As New DataTable                                        'DataTable to hold the Dataset data
    Dim m_DS As DataSet                                                     'Define the Dataset object
    Dim m_Tables As DataTableCollection                                     'Define the Tables object
    Dim m_Source As New BindingSource                                       'BindingSource controls the link between the Form and the Dataset
    Dim m_CuID As Integer

''' <summary>
''' SetDates runs first so that SetUpSQL checks and formats the default month rather than the
''' designer's dates.
''' </summary>
Private Sub ReportInvList_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    SetDates(False)
    SetUpSQL()
    FillInvoiceGrid()
    GetTooltips()
End Sub
Private Sub FillInvoiceGrid()
    'Purpose:           Fills the report grid with the invoices matching the current SQL
    'Side effects:      None
    'Calls:             SetRowColour/SetOutstanding/SetTotal
    'Arguments:         None
    'Returns:           Nothing

    Try
        m_DS = New DataSet
        m_Tables = m_DS.Tables
        ' A new DataSet and adapter are built on every refresh, so the grid always shows the
        ' latest query and no state is carried over.
        m_DA = New OleDbDataAdapter(m_SQL, Start.gs_Connection)
        m_DA.Fill(m_DS, "Invoice")
        Dim m_DV As New DataView(m_Tables(0))
        m_Source.DataSource = m_DV
        With DgvReport
            .DataSource = m_DV
            .Font = New Font("Microsoft San Serif", 9, FontStyle.Regular)
            .Columns("Invoice.CuID").Width = 50
            .Columns("Invoice.InvNo").Width = 50
            .Columns("Customer.LastName").Width = 100
            .Columns("Invoice.DateInv").Width = 70
            .Columns("Invoice.DateDue").Width = 70
            .Columns("Invoice.InvoiceTotal").Width = 75
            .Columns("Invoice.Balance").Width = 75
            .Columns("Invoice.Paid").Width = 50
            ' Paid and CuID are hidden but must stay in the query: the row colouring, BtnPay and
            ' the double-click read them.
            .Columns("Invoice.Paid").Visible = False
            .Columns("Invoice.CuID").Visible = False
            .Columns("Invoice.InvNo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Customer.LastName").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Invoice.DateInv").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Invoice.DateDue").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Invoice.InvoiceTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Invoice.Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Invoice.InvoiceTotal").DefaultCellStyle.Format = "c"
            .Columns("Invoice.Balance").DefaultCellStyle.Format = "c"
            .Columns("Invoice.InvNo").HeaderText = "Inv No"
            .Columns("Customer.LastName").HeaderText = "Last Name"
            .Columns("Invoice.DateInv").HeaderText = "Inv Date"
            .Columns("Invoice.DateDue").HeaderText = "Date Due"
            .Columns("Invoice.InvoiceTotal").HeaderText = "InvTotal"
            .Columns("Invoice.Balance").HeaderText = "Balance"
        End With
        lblStatus.Text = "Invoice Report for the period " & DtpStartDate.Value & " to " & DtpEndDate.Value & ". "
        ' AllowUserToAddRows is False, so Rows.Count counts only data rows.
        If DgvReport.Rows.Count > 0 Then
            SetRowColour()
            ' The Paid filter shows only the grand total. The other filters also sum Balance as
            ' the outstanding amount.
            If RbList3.Checked Then
                LblTotals.Text = CStr(DgvReport.Rows.Count) & " records found totslling " & SetTotal()
            Else
                LblTotals.Text = CStr(DgvReport.Rows.Count) & " records found: " & SetOutstanding() & " outstanding from a total of " & SetTotal()
            End If
        Else
            LblTotals.Text = "No matching records found"
        End If
    Catch
        WriteLogFile("Error in ReportInvoiceList/FillInvoiceGrid", 2, 1)
    End Try
End Sub
Private Sub GetTooltips()
    Dim toolTip1 As New ToolTip()
    toolTip1.AutoPopDelay = 5000
    toolTip1.InitialDelay = 1000
    toolTip1.ReshowDelay = 500
    toolTip1.IsBalloon = True
    toolTip1.SetToolTip(BtnPay, "Mark the selected invoice as paid")
    toolTip1.SetToolTip(BtnClose, "Close this Form")
    toolTip1.SetToolTip(RbList1, "Show all invoices in the date range")
    toolTip1.SetToolTip(RbList2, "Show unpaid invoices in the date range")
    toolTip1.SetToolTip(RbList3, "Show paid invoices in the date range")
    toolTip1.SetToolTip(DtpStartDate, "Set the Start date")
    toolTip1.SetToolTip(DtpEndDate, "Set the End date")
End Sub
Private Sub OpenCustomerForm()
    'Purpose:           Open and show the Customer form with an Invoice
    'Side effects:      None
    'Calls:             StandardWA/SetRef
    'Arguments:         None
    'Returns:           Nothing

    Dim mError As String = "OpenCustomerForm succeeded"
    If DgvReport.Rows.Count > 0 Then
        ' From here a failing step is skipped and the following steps still run, so the form can
        ' open with only part of the setup done.
        On Error Resume Next
        Dim item As Integer = DgvReport.CurrentRow.Index                'Get index for displayed item
        ' Closing the default Customer instance disposes it, so the next reference below creates a
        ' fresh form for the chosen customer.
        Customer.Close()                                                'Close Customer form
        mError = "Clear CustomerRef"
        SetRef(0, 0)                                                   'Clear CustomerRef
        mError = "Set CustomerRef values"
        CustomerRef.CUId = DgvReport("Invoice.CuID", item).Value       'put passed item.ID into the ref table
        gl_CUId = DgvReport("Invoice.CuID", item).Value                'also for the customer Id
        mError = "Rename MainSelect_Button1 legend"
        MainSelect.LblCurrent.Visible = True
        Customer.TbParameter1.Text = 0
        mError = "Show Customer Form"
        Customer.MdiParent = Main
        Customer.BringToFront()
        Customer.Show()                                                 'Show Customer form
        mError = "Show Selected Invoice"
    Else
        mError = "No Customer record found"
        MsgBox("Error - no record found")
    End If
End Sub
Private Sub OpenInvoiceForm()
    'Purpose:           Open and show the Invoice form
    'Side effects:      None
    'Calls:             StandardWA/SetRef
    'Arguments:         None
    'Returns:           Nothing

    Dim mError As String = "OpenInvoiceForm succeeded"
    Try
        If DgvReport.Rows.Count > 0 Then
            Dim item As Integer = DgvReport.CurrentRow.Index            'Get index for displayed item
            gl_Parameter = 0
            mError = "Show Invoice Form"
            Invoice.Close()
            Invoice.MdiParent = Main
            Invoice.BringToFront()
            Invoice.Show()                                              'Show Invoice form
        Else
            mError = "No invoice record found"
            MsgBox("Error - no invoice record found")
        End If
    Catch
        WriteLogFile(mError & " error in ReportInvoiceList/OpenInvoiceForm", 2, 1)
    End Try
End Sub
Private Sub SetDates(ByVal Mode As Boolean)
    'Purpose:           Sets the default dates for the Report period
    'Called from:       Menu Click/MainReports Click
    'Side effects:      None
    'Arguments:         Mode - Whether Init or user scroll. False = Init
    'Returns:           Nothing

    'Initialise dates for the Record search
    On Error Resume Next
    ' Mode False resets the range to the whole current month. Load calls this with False. SetUpSQL
    ' passes True by default, which keeps the user's dates and only reformats them.
    If Mode = False Then
        'Sets the start and end dates for the report 
        DtpStartDate.Value = Year(Now) & "-" & Month(Now) & "-01"                   'Set the Start date to the 1st of this month
        ' Month + 1 would be 13 for December, which New Date rejects, so December rolls to 1
        ' January of the next year and steps back one day.
        If DtpStartDate.Value.Month = 12 Then                                       'Set end date to 1 month hence less one day
            DtpEndDate.Value = New Date(DtpStartDate.Value.Year + 1, 1, 1)                    'If December then move to Jan of next year
            DtpEndDate.Value = DtpEndDate.Value.AddDays(-1)                                    'Less one day to make it the end of December
        Else
            DtpEndDate.Value = New Date(DtpStartDate.Value.Year, DtpStartDate.Value.Month + 1, 1)                     'Move to Start of next month
            DtpEndDate.Value = DtpEndDate.Value.AddDays(-1)                                    'Less one day to make it the end of that month
        End If
    End If
    ' yyyy-MM-dd inside #...# gives Jet a date literal that does not depend on the regional date
    ' format.
    mStartDate = Format(DtpStartDate.Value, "yyyy-MM-dd")
    mEndDate = Format(DtpEndDate.Value, "yyyy-MM-dd")                               'Used for writing to the (MDB) database File

End Sub
Private Sub SetUpSQL(Optional ByVal Updating As Boolean = True)
    'Purpose:           Sets up the SQL statement based on the required timeframe from this and All
    'Called from:       Init, SELECT, MainReports/Click
    'Side effects:      None
    'Arguments:         Updating - passed on to SetDates
    'Returns:           Nothing

    If DtpEndDate.Value < DtpStartDate.Value Then                       'End date must always be > Start date - so check
        MsgBox("Invalid date range - please retry", 64, "Input error")
        DtpEndDate.Focus()
        Exit Sub
    End If
    SetDates(Updating)
    ' The bracketed names make Jet return columns called "Invoice.InvNo" and so on, which is why
    ' FillInvoiceGrid, the colouring and the totals look columns up by these qualified names.
    ' Rename a column here and every lookup must change too. The date string is left without its
    ' closing # because each branch below appends it.
    m_SQL = "SELECT [Customer.LastName], [Invoice.InvNo], [Invoice.DateInv], [Invoice.DateDue], [Invoice.InvoiceTotal], [Invoice.Balance], [Invoice.Paid], [Invoice.CuID] FROM Customer, Invoice WHERE [Customer.CuID] = [Invoice.CuID] AND [Invoice.DateInv] >= #" & mStartDate & "# AND [Invoice.DateInv] <= #" & mEndDate
    If RbList1.Checked Then
        m_SQL &= "# ORDER BY [Invoice.InvNo] DESC"
    ElseIf RbList3.Checked Then
        m_SQL &= "# AND [Invoice.Paid] = True ORDER BY [Invoice.InvNo] DESC"
    ElseIf RbList2.Checked Then
        m_SQL &= "# AND [Invoice.Paid] = False ORDER BY [Invoice.InvNo] DESC"
    Else
        MsgBox("Oops - something went wrong - the Form will now close", MsgBoxStyle.Information, "System error")
        Me.Close()
    End If
End Sub
Private Sub SetRowColour()
    'Purpose:           Changes the row colours based on paid/unpaid.
    'Side effects:      None
    'Arguments:         None
    'Returns:           Nothing

    'Also see DGVReport_DataBindingComplete
    With DgvReport
        For Index = 0 To .Rows.Count - 1
            ' Same rule as DgvReport_DataBindingComplete, so keep the two colour tests in step.
            If .Rows(Index).Cells("Invoice.Paid").Value = True Then
                .Rows(Index).DefaultCellStyle.BackColor = Color.PaleGreen
            Else
                .Rows(Index).DefaultCellStyle.BackColor = Color.LightPink
            End If
        Next Index

    End With
End Sub
Private Function SetOutstanding()
    'Purpose:           Sum the Invoice.Balance column values 
    'Side effects:      None
    'Arguments:         None
    'Returns:           The sum formatted as currency

    Dim balance As Decimal = Aggregate row As DataGridViewRow In DgvReport.Rows Into Sum(CDec(row.Cells("Invoice.Balance").Value()))
    Return FormatCurrency(balance, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
End Function
Private Function SetTotal()
    'Purpose:           Sum the Invoice.InvoiceTotal column values 
    'Side effects:      None
    'Arguments:         None
    'Returns:           The sum formatted as currency

    Dim balance As Decimal = Aggregate row As DataGridViewRow In DgvReport.Rows Into Sum(CDec(row.Cells("Invoice.InvoiceTotal").Value()))
    Return FormatCurrency(balance, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
End Function
Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click

    ' Closing this form also closes the Reports form.
    Reports.Close()
    Me.Close()

End Sub
Private Sub BtnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPay.Click
    Dim mSQL As String

    If DgvReport.CurrentRow Is Nothing Then Exit Sub
    ' Only unpaid rows can be marked. A paid row just produces a message.
    If DgvReport.CurrentRow.Cells("Invoice.Paid").Value = False Then
        If MsgBox("Mark this item paid now?", MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
            mSQL = "SELECT * FROM Invoice WHERE [InvNo] = " & DgvReport.CurrentRow.Cells("Invoice.InvNo").Value
            SetField(mSQL, "Paid", CStr(True), False, False)
            ' The message reads CurrentRow before the reload, because after the refresh the
            ' current row may be a different invoice.
            AutohideMsg("Invoice " & DgvReport.CurrentRow.Cells("Invoice.InvNo").Value & " has been marked 'Paid'", 10)
            ' Rebuilding the query and grid recolours the row and updates the totals. Under the
            ' Unpaid filter the invoice drops out of the list.
            SetUpSQL(True)
            FillInvoiceGrid()
        Else
            AutohideMsg("Action cancelled", 10)
        End If
    Else
        AutohideMsg("Invoice " & DgvReport.CurrentRow.Cells("Invoice.InvNo").Value & " is already paid!", 10)
    End If
End Sub
Private Sub DgvReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvReport.Click

End Sub
Private Sub DgvReport_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DgvReport.DataBindingComplete
    'Purpose:           Colour the rows by paid/unpaid once the grid is bound
    'Side effects:      None
    'Arguments:         sender/e
    'Returns:           Nothing

    'Also see SetRowColour
    With DgvReport
        For Index = 0 To .Rows.Count - 1
            If .Rows(Index).Cells("Invoice.Paid").Value = True Then
                .Rows(Index).DefaultCellStyle.BackColor = Color.PaleGreen
            Else
                .Rows(Index).DefaultCellStyle.BackColor = Color.LightPink
            End If
        Next Index

    End With
End Sub
Private Sub DgvReport_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvReport.DoubleClick
    'Purpose:           Open the selected invoice
    'Called from:       DoubleClicking on a Grid row
    'Side effects:      None
    'Calls:             OpenCustomerForm/OpenInvoiceForm
    'Arguments:         None
    'Returns:           Nothing

    If DgvReport.CurrentRow Is Nothing Then Exit Sub
    gl_InvoiceId = DgvReport("Invoice.InvNo", DgvReport.CurrentRow.Index).Value             'Set InvNo
    gl_CUId = DgvReport("Invoice.CuID", DgvReport.CurrentRow.Index).Value             'Set customer Id
    Gb_Paid = DgvReport("Invoice.Paid", DgvReport.CurrentRow.Index).Value            'Set Paid flag
    OpenCustomerForm()                                                             'Start Customer form
    ' This is set after OpenCustomerForm because that call recreates the Customer form, and a tab
    ' chosen earlier would be lost.
    Customer.TabControl1.SelectedIndex = 4                                         'Make invoice records tab the active one
    OpenInvoiceForm()
End Sub
''' <summary>
''' Each date change rebuilds the query and reloads the grid straight away.
''' </summary>
Private Sub DtpEndDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpEndDate.TextChanged
    'Rebuild the Invoice grid after Date changes
    SetUpSQL()
    FillInvoiceGrid()
End Sub
Private Sub DtpStartDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpStartDate.TextChanged
    'Rebuild the Invoice grid after Date changes
    SetUpSQL()
    FillInvoiceGrid()
End Sub
Private Sub GbReport_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GbReport.MouseMove

    MainSelect1.Hide()

End Sub
Private Sub GroupBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox2.MouseMove

    MainSelect1.Hide()

End Sub
Private Sub RbList1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbList1.Click
    If RbList1.Checked Then
        BtnPay.Enabled = True
    End If
End Sub
Private Sub RbList1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbList1.MouseUp

    SetUpSQL()
    FillInvoiceGrid()

End Sub
Private Sub RbList2_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbList2.Click
    If RbList2.Checked Then
        BtnPay.Enabled = True
    End If
End Sub
''' <summary>
''' This handles RbList3.MouseUp despite its name, and RbList3_MouseUp handles RbList2. All three
''' MouseUp handlers do the same work, so the pairing has no effect. Only a mouse release refreshes
''' the grid. Changing the option with the keyboard does not.
''' </summary>
Private Sub RbList2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbList3.MouseUp

    SetUpSQL()
    FillInvoiceGrid()

End Sub
''' <summary>
''' The Paid filter lists only paid invoices, so BtnPay is disabled there. The other two filters
''' enable it again.
''' </summary>
Private Sub RbList3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbList3.Click
    If RbList3.Checked Then
        BtnPay.Enabled = False
    End If
End Sub
Private Sub RbList3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbList2.MouseUp

    SetUpSQL()
    FillInvoiceGrid()

End Sub
Private Sub ReportInvList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

    MainSelect1.Hide()

End Sub
End Class
