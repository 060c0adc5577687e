Imports System.Data.OleDb
''' <summary>
''' Customers who owe money: each customer's outstanding invoice balances added up.
''' </summary>
Public Class ReportStatementList

    Private Sub ReportStatementList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FillStatementGrid()
    End Sub

    Private Sub FillStatementGrid()
        Dim Owing As New DataTable
        ' Times 1.0 so that every sum is read as an amount with pence, whatever the first row holds.
        Using DA As New OleDbDataAdapter("SELECT Customer.CuID, Customer.LastName, Customer.FirstName, Customer.Company, Customer.Phone, " &
                "SUM(Invoice.Balance * 1.0) AS Owed FROM Customer INNER JOIN Invoice ON Customer.CuID = Invoice.CuID " &
                "WHERE Invoice.Balance > 0 GROUP BY Customer.CuID, Customer.LastName, Customer.FirstName, Customer.Company, Customer.Phone " &
                "ORDER BY Customer.LastName", Start.gs_Connection)
            DA.Fill(Owing)
        End Using
        With DgvReport
            .DataSource = Owing
            .Font = New Font("Microsoft San Serif", 9, FontStyle.Regular)
            .Columns("Cuid").Visible = False
            .Columns("LastName").HeaderText = "Last Name"
            .Columns("FirstName").HeaderText = "First Name"
            .Columns("Owed").DefaultCellStyle.Format = "c"
            .Columns("Owed").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        If DgvReport.Rows.Count > 0 Then
            Dim Total As Decimal = Aggregate row As DataRow In Owing.Rows Into Sum(CDec(row("Owed")))
            LblTotals.Text = CStr(DgvReport.Rows.Count) & " customers owe " & FormatCurrency(Total)
        Else
            LblTotals.Text = "No matching records found"
        End If
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' As in ReportInvoiceList, closing this form also closes the Reports form.
        Reports.Close()
        Me.Close()
    End Sub

End Class
