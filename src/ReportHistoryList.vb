''' <summary>
''' Lists customer history records whose visit date falls in a range picked with two date controls,
''' in a data grid. On load, SetDates picks a default range, SetSQL builds the parameterised query
''' and its date values, and FillHistoryGrid runs it and lays out the grid. Each text change or
''' focus loss on either date picker repeats the SetSQL then FillHistoryGrid pair, so the query
''' always uses the dates stored by the latest SetSQL. Double-clicking a row passes that row's
''' customer ID to the Customer form and shows it inside the Main window.
''' </summary>
Public Class ReportHistoryList
    ''' <summary>
    ''' Text of the start picker, copied in by SetDates and the picker handlers, then parsed back to
    ''' a Date by SetSQL.
    ''' </summary>
    Private mStartDate As String = Now()
    Private mEndDate As String = Now()
    Private blnUpdatingGrid As Boolean = False
    Private DisplayCounter As Integer ' Counter for selecting which set of records
    Private mGridRow As Integer = 0    ' holds selected grid row


#Region "DataAdapter variables"
    Dim m_SQL As String = "" ' used for SQL text
    Dim m_DA As OleDb.OleDbDataAdapter ' used for data adaptor
    Dim m_CB As OleDb.OleDbCommandBuilder ' data command builder
    Dim m_DataTable As New DataTable ' used as copy of connected DBase dataset
    Dim m_DS As DataSet
    Dim m_Tables As DataTableCollection
    Dim m_Source As New BindingSource
    Dim m_SQLStartDate As Date ' start date parameter for the SQL text
    Dim m_SQLEndDate As Date ' end date parameter for the SQL text
#End Region

    ''' <summary>
    ''' Order matters: SetSQL reads the dates SetDates leaves in the pickers, and FillHistoryGrid
    ''' needs m_SQL and both date fields set by SetSQL.
    ''' </summary>
    Private Sub ReportHistoryList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetDates(False)
        SetSQL()
        FillHistoryGrid()
        GetTooltips()

    End Sub

    Private Sub FillHistoryGrid()

        ' assign records to the dataset
        Dim I As Integer = 0
        ' A new DataSet is made on every call, so each refresh replaces the grid's rows rather
        ' than adding to them.
        m_DS = New DataSet
        m_Tables = m_DS.Tables
        m_DA = New OleDb.OleDbDataAdapter(m_SQL, gs_Connection)
        ' OleDb binds parameters by position, not by name, so the start date must be added before
        ' the end date to match the two ? marks in order.
        m_DA.SelectCommand.Parameters.Add("@StartDate", OleDb.OleDbType.Date).Value = m_SQLStartDate
        m_DA.SelectCommand.Parameters.Add("@EndDate", OleDb.OleDbType.Date).Value = m_SQLEndDate
        m_DA.Fill(m_DS, "History")

        ' Create dataview
        Dim m_DataView As New DataView(m_Tables(0))
        ' The grid binds to the view directly; m_Source gets the same view but the grid does not
        ' read from it.
        m_Source.DataSource = m_DataView
        With DgvReport
            .DataSource = m_DataView
            .Font = New Font("Microsoft San Serif", 9, FontStyle.Regular)

            ' Column indexes follow the field order of the SELECT in SetSQL; reordering that list
            ' shifts every width, alignment and header below.
            .Columns(0).Visible = False ' CuID
            .Columns(1).Visible = False ' CuID
            .Columns(2).Width = 75      ' Last Name
            .Columns(3).Width = 75      ' Date
            .Columns(4).Width = 75      ' Time 
            .Columns(5).Width = 85      ' Type
            .Columns(6).Width = 150     ' Title
            .Columns(7).Width = 120     ' Description
            .Columns(8).Width = 75      ' Updated
            .Columns(9).Width = 50      ' Flag

            For I = 2 To 9
                .Columns(I).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(I).HeaderCell.Style.BackColor = Color.PaleGreen
            Next

            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(2).HeaderText = "Last Name"
            .Columns(3).HeaderText = "Visit Date"
            .Columns(4).HeaderText = "Visit Time"
            .Columns(5).HeaderText = "Type"
            .Columns(6).HeaderText = "Title"
            .Columns(7).HeaderText = "Description"
            .Columns(8).HeaderText = "Updated"
            .Columns(9).HeaderText = "Flag"

            If DgvReport.Rows.Count = 0 Then
                LblTotals.Text = "No matching records found"
            Else
                LblTotals.Text = CStr(DgvReport.Rows.Count) + " records found."
            End If
        End With

    End Sub
    Private Sub GetTooltips()
        Dim ToolTip1 As New ToolTip()
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.InitialDelay = 1000
        ToolTip1.ReshowDelay = 500
        ToolTip1.IsBalloon = True

        ToolTip1.SetToolTip(BtnClose, "Close this Form")
        ToolTip1.SetToolTip(DtpStartDate, "Set the Start date")
        ToolTip1.SetToolTip(DtpEndDate, "Set the End date")

    End Sub
    Private Sub OpenCustomerForm()
        ' Open the Customer form
        Dim mMsg As String = "OpenCustomerForm succeeded"
        Dim I As Integer

        ' The CuID is read from the current row by column name, so an empty grid gets a message
        ' instead.
        If DgvReport.Rows.Count > 0 Then
            ' From here any failing statement is skipped and the next one runs, so a missing form
            ' or bad cell value does not stop the rest of the steps.
            On Error Resume Next
            I = DgvReport.CurrentRow.Index

            Customer.Close() ' close if open (Note: no reference used)
            mMsg = "Clear CustomerRef"
            ' The reference values are cleared before the new customer ID is written, so only the
            ' selected customer's ID is held.
            Call StandardWA.SetRef(0, 0) ' clear values for CustomerRef

            mMsg = "Set CustomerRef values"
            CustomerRef.CUId = CLng(DgvReport.Item("Customer.CuID", I).Value)

            ' Set invoice globals
            gl_CUId = CInt(DgvReport.Item("Customer.CuID", I).Value)


            mMsg = "Rename MainSelect_Button1 legend"
            MainSelect.LblCurrent.Visible = True

            Customer.TbParameter1.Text = 0 ' Update Items grid
            mMsg = "Show Customer Form"
            ' The Customer form was closed above, so it is shown again as a child of Main with the
            ' parameter box set to 0.
            Customer.MdiParent = Main
            Customer.BringToFront()
            Customer.Show()
            mMsg = "Show Selected Invoice"

        Else
            mMsg = "No Customer record found"
            MsgBox("Error - no record found")
        End If

    End Sub
    Private Sub SetDates(ByVal Mode As Boolean)

        Dim Temp As String

        ' Only a False Mode resets the pickers; with True, the dates the user set are kept and
        ' just copied into mStartDate and mEndDate.
        If Not Mode Then
            'set Start to the first day of last month and End to the end of that month

            DtpStartDate.Value = CDate((Year(Now().AddMonths(-1))).ToString() + "-" + (Month(Now().AddMonths(-1))).ToString() + "-01")

            ' The end date is the first day of the month after the start, less one day. With a
            ' start in month 12 the next first day is month 1 of the next year, so the end becomes
            ' the 31st of month 12; with a start in month 4 the next first day is in month 5,
            ' giving the 30th.
            If DtpStartDate.Value.Month = 12 Then
                Temp = New DateTime(DtpStartDate.Value.Year + 1, 1, 1)
                DtpEndDate.Text = Temp
                DtpEndDate.Text = DtpEndDate.Value.AddDays(-1)
            Else
                Temp = New DateTime(DtpStartDate.Value.Year, DtpStartDate.Value.Month + 1, 1)
                DtpEndDate.Text = Temp
                DtpEndDate.Text = DtpEndDate.Value.AddDays(-1)
            End If
        End If

        mStartDate = DtpStartDate.Text ' dd/mm/yyyy
        mEndDate = DtpEndDate.Text

    End Sub
    Private Sub SetGrid(Optional Updating As Boolean = True)
        Dim blnUpdating As Boolean

    End Sub
    Private Sub SetSQL(Optional Updating As Boolean = True)
        ' select data within the date range selected by the user

        SetDates(Updating) ' sets mStartDate and mEndate

        ' When the end comes before the start, m_SQL and the date fields keep their earlier
        ' values, so the next fill reruns the last valid range.
        If (DtpEndDate.Value.Date < DtpStartDate.Value.Date) Then
            ErrorProvider1.SetError(DtpEndDate, "Invalid date range - please retry")
            DtpEndDate.Focus()

        Else
            ErrorProvider1.SetError(DtpEndDate, "")

            ' Dates are valid. Rebuild filtered SQL statement
            Dim SS As Date ' Start date
            Dim SE As Date ' End date
            ' CDate parses the picker text using the current culture's date format.
            SS = CDate(mStartDate)
            SE = CDate(mEndDate)

            ' Customer and History are joined on CuID, and both bounds are inclusive: a visit on
            ' the start or end date is listed.
            m_SQL = "SELECT [Customer.CuID], [History.CuID], [Customer.LastName], [History.VisitDate], [History.VisitTime], " +
                    "[History.Type], [History.Title], [History.Description], [History.DateUpdated], [History.Flag] " +
                    "FROM Customer, History " +
                    "WHERE [Customer.CuID] = [History.CuID] AND [History.VisitDate] >= ? " +
                    "AND [History.VisitDate] <= ? " +
                    "ORDER BY [History.VisitDate]"
            m_SQLStartDate = SS
            m_SQLEndDate = SE

        End If

    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Close this form

        Reports.Close()
        Me.Close()

    End Sub
    ''' <summary>
    ''' Every change of the end picker's text re-queries, including the changes SetDates makes in
    ''' code.
    ''' </summary>
    Private Sub DtpEndDate_TextChanged(sender As Object, e As EventArgs) Handles DtpEndDate.TextChanged

        mEndDate = DtpEndDate.Text
        SetSQL()
        FillHistoryGrid()

    End Sub
    Private Sub DtpStartDate_TextChanged(sender As Object, e As EventArgs) Handles DtpStartDate.TextChanged

        mStartDate = DtpStartDate.Text
        SetSQL()
        FillHistoryGrid()

    End Sub
    Private Sub GbSort_MouseMove(sender As Object, e As MouseEventArgs)

        MainSelect1.Hide()

    End Sub
    Private Sub GbClose_MouseMove(sender As Object, e As MouseEventArgs) Handles GbClose.MouseMove

        MainSelect1.Hide()

    End Sub
    Private Sub RbList1_MouseUp(sender As Object, e As MouseEventArgs)

        Call SetGrid()

    End Sub
    Private Sub RbList2_MouseUp(sender As Object, e As MouseEventArgs)

        Call SetGrid()

    End Sub
    Private Sub RbList3_MouseUp(sender As Object, e As MouseEventArgs)

        Call SetGrid()

    End Sub
    ''' <summary>
    ''' The Customer form is opened first, then its tab at index 5 is selected.
    ''' </summary>
    Private Sub DgvReport_DoubleClick(sender As Object, e As EventArgs) Handles DgvReport.DoubleClick

        Call OpenCustomerForm()
        Customer.TabControl1.SelectedIndex = 5 ' make Invoice active
    End Sub
    ''' <summary>
    ''' Runs after each binding, so every refresh paints all rows pale green again.
    ''' </summary>
    Private Sub DgvReport_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DgvReport.DataBindingComplete
        ' prepare cells for coloring
        Dim I As Integer

        With DgvReport
            For I = 0 To .Rows.Count - 1
                .Rows(I).DefaultCellStyle.BackColor = Color.PaleGreen
            Next

        End With

    End Sub
    Private Sub DtpEndDate_LostFocus(sender As Object, e As EventArgs) Handles DtpEndDate.LostFocus

        ' Only the first 10 characters of the picker text are kept as the end date before the
        ' query is rebuilt.
        mEndDate = Microsoft.VisualBasic.Left(DtpEndDate.Text, 10).ToString()
        SetSQL()
        FillHistoryGrid()

    End Sub

    Private Sub DtpStartDate_LostFocus(sender As Object, e As EventArgs) Handles DtpStartDate.LostFocus

        mStartDate = DtpStartDate.Text
        SetSQL()
        FillHistoryGrid()
    End Sub

End Class
