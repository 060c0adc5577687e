' Lists every customer in a grid, sorted by one of three radio-button choices, and opens the
' customer on a double-clicked row in the Customer form. Each sort choice goes through SetGrid,
' which picks the SQL and the status text, then calls FillCustomerGrid. FillCustomerGrid reloads
' the data from the shared connection string, binds it through a DataView, and sets column widths,
' visibility, alignment and headers. Each time binding completes, every row is coloured by its
' Stop flag. Opening a customer copies the row's Cuid into CustomerRef and gl_CUId, then shows the
' Customer form as an MDI child of Main.
Imports System.Data.OleDb

Public Class ReportCustomerList

    Private mStartDate As Date = Now
    Private mEndDate As Date = Now
    Private blnUpdatingGrid As Boolean = False
    Private DisplayCounter As Integer
    Private mGridRow As Integer = 0

    ''' <summary>
    ''' SetGrid writes this query and FillCustomerGrid reads it, so SetGrid must run before each
    ''' fill.
    ''' </summary>
    Private m_SQL As String = ""
    Private m_DA As OleDbDataAdapter
    Private m_CB As OleDbCommandBuilder
    Private m_DataTable As DataTable = New DataTable
    Private m_DS As DataSet
    Private m_Tables As DataTableCollection
    Private m_Source As BindingSource = New BindingSource

    Private Sub ReportCustomerList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' RbList1 is checked before SetGrid runs, so one option is always selected and the report
        ' first opens sorted by last name.
        RbList1.Checked = True
        SetGrid(False)

    End Sub

    Private Sub FillCustomerGrid()

        ' A fresh DataSet is built on each call, so a re-sort replaces the earlier rows instead of
        ' adding to them; the filled "Customer" table is the first table, m_Tables(0).
        m_DS = New DataSet
        m_Tables = m_DS.Tables
        m_DA = New OleDbDataAdapter(m_SQL, Start.gs_Connection)
        m_DA.Fill(m_DS, "Customer")

        Dim m_Table1 As DataTable = m_Tables(0) 'main table
        Dim custView As DataView = New DataView(m_Table1)

        ' The grid and m_Source share the same view, so both see the same rows in the same order.
        m_Source.DataSource = custView

        With DgvReport
            .DataSource = custView
            .Font = New Font("Microsoft San Serif", 9, FontStyle.Regular)

            .Columns("LastName").Width = 75
            .Columns("Company").Width = 130
            .Columns("Phone").Width = 90
            .Columns("City").Width = 115
            .Columns("Postcode").Width = 70
            .Columns("DateLastContact").Width = 75

            'hide the rest
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).Visible = False
            .Columns(16).Visible = False
            .Columns(18).Visible = False
            .Columns(19).Visible = False
            .Columns(20).Visible = False
            .Columns(22).Visible = False

            'hide address
            For n As Integer = 6 To 14
                .Columns(n).Visible = False
            Next
            ' Header styling covers positions 2 to 21, hidden columns included, so position 22
            ' keeps the default header look.
            For n As Integer = 2 To 21
                .Columns(n).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(n).HeaderCell.Style.BackColor = Color.PaleGreen
            Next
            .Columns("LastName").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Company").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Phone").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("email").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("City").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Postcode").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("DateLastContact").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            '
            .Columns("LastName").HeaderText = "Last Name"
            .Columns("Company").HeaderText = "Company"
            .Columns("Phone").HeaderText = "Phone"
            .Columns("email").HeaderText = "email"
            .Columns("City").HeaderText = "City"
            .Columns("Postcode").HeaderText = "Postcode"
            .Columns("DateLastContact").HeaderText = "Last Contact"
            '
            If DgvReport.Rows.Count > 0 Then
                LblTotals.Text = DgvReport.Rows.Count & " records found."
            Else
                LblTotals.Text = "No matching records found"
            End If

        End With


    End Sub

    Private Sub OpenCustomerForm()
        'opens the selected customerID Record
        Dim MyMessage As String = "OpenCustomerForm succeeded"
        Dim SR As Integer

        If DgvReport.Rows.Count > 0 Then

            ' From here on, a failing step is skipped and the next one still runs; MyMessage only
            ' records which step was last reached.
            On Error Resume Next
            SR = DgvReport.CurrentRow.Index
            MyMessage = "You have selected vehicle mileage record No. " & DgvReport.Item(0, SR).Value
            ' Any open Customer form is closed before the references change, so the form is shown
            ' again for the newly selected customer.
            Customer.Close()

            MyMessage = "Clear CustomerRef"
            ' The references are cleared first and then set from the row, so values from an
            ' earlier customer cannot remain.
            StandardWA.SetRef(0, 0)

            MyMessage = "Set CustomerRef values"
            ' Cuid is read by column name from the current row, so this holds even though the
            ' column is hidden or moved.
            CustomerRef.CUId = DgvReport.Item("Cuid", SR).Value
            gl_CUId = DgvReport.Item("Cuid", SR).Value

            MyMessage = "Rename MainSelect_Button1 legend"
            MainSelect.LblCurrent.Visible = True

            Customer.TbParameter1.Text = 0 ' new customer
            MyMessage = "Show Customer Form"
            Customer.MdiParent = Main
            Customer.BringToFront()
            Customer.Show()

            MyMessage = "Show Selected Invoice"
        Else
            MyMessage = "No Customer record found"
            MsgBox("Error - no record found")

        End If

    End Sub

    Private Sub SetGrid(Optional ByVal Updating As Boolean = True)

        ' The options are checked in order; the last-contact sort is descending, so the most
        ' recent contact comes first.
        If RbList1.Checked Then
            m_SQL = "SELECT * FROM Customer ORDER BY [LastName]"
            lblStatus.Text = "Customer Report sorted by Last Name."
        ElseIf RbList2.Checked Then
            m_SQL = "SELECT * FROM Customer ORDER BY [City]"
            lblStatus.Text = "Customer Report sorted by City"
        ElseIf RbList3.Checked Then
            m_SQL = "SELECT * FROM Customer ORDER BY [DateLastContact] DESC"
            lblStatus.Text = "Customer Report sorted by Last Contact."

        Else
            MsgBox("Oops - something went wrong - the Form will now close", MsgBoxStyle.Information, "System error")
            Me.Close()
        End If

        FillCustomerGrid()

    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click

        ' Closing the report also closes the Reports form.
        Reports.Close()

        Me.Close()

    End Sub

    Private Sub ReportVehicleList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        ' Moving the mouse over the form or either group box hides MainSelect1.
        MainSelect1.Hide()

    End Sub
    Private Sub GbSort_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GbSort.MouseMove

        MainSelect1.Hide()

    End Sub
    Private Sub GbClose_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GbClose.MouseMove

        MainSelect1.Hide()

    End Sub
    Private Sub RbList1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbList1.MouseUp
        ' SetGrid reads which option is checked when the button is released and reloads the grid
        ' for that sort.
        SetGrid()
    End Sub

    Private Sub RbList2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbList2.MouseUp
        SetGrid()
    End Sub

    Private Sub RbList3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbList3.MouseUp
        SetGrid()
    End Sub

    Private Sub DgvReport_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvReport.DoubleClick
        'Open the Customer Form
        OpenCustomerForm()
    End Sub

    Private Sub DgvReport_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DgvReport.DataBindingComplete
        'colour the on-stop (check-box) records
        With DgvReport
            ' Binding completes again after every reload, so the colours are reapplied for each
            ' new sort; rows whose Stop value is True are coloured salmon and all other rows pale
            ' green.
            For n = 0 To .Rows.Count - 1
                If .Rows(n).Cells("Stop").Value = True Then
                    .Rows(n).DefaultCellStyle.BackColor = Color.Salmon
                Else
                    .Rows(n).DefaultCellStyle.BackColor = Color.PaleGreen
                End If
            Next
        End With
    End Sub
End Class
