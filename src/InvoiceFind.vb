''' <summary>
''' Searches invoices joined to their customers, lists the matches in DgvInvoice, and opens the
''' Customer and Invoice forms at a chosen row. Each key release in TbEntry and each click on one of
''' the first three radio buttons runs FillGrid and then ShowMatches; an empty entry runs ClearGrid
''' instead. FillGrid builds a query from the checked radio button and the entry, fills a new
''' DataSet and binds it. The binding raises DgvInvoice_DataBindingComplete, which colours the rows.
''' Continue and double-click pass the row's CUId and InvNo to the other forms through CustomerRef
''' and the gl_ globals.
''' </summary>
Public Class InvoiceFind
    ' This is the code for Invoice Find form
    ' This form is accessible from MainSelect

    'Define variables for accessing the database table
    ' Uses routines: Text to Invoice, Customer and MainSelect

    Dim m_Conn As OleDb.OleDbConnection
    Dim m_DA As oledb.oledbdataadapter
    ''' <summary>
    ''' A new DataSet is created on every FillGrid call, so it only ever holds the latest query's
    ''' single table.
    ''' </summary>
    Dim m_DS As DataSet
    ''' <summary>
    ''' Points at the Tables collection of the current m_DS and is reassigned with it in FillGrid,
    ''' so index 0 is always the latest result.
    ''' </summary>
    Dim m_Tables As DataTableCollection
    ''' <summary>
    ''' Receives the same DataView that FillGrid binds to the grid.
    ''' </summary>
    Dim m_Source As New System.Windows.Forms.BindingSource

    'Code procedure begins here
    '-------------------------------------------------
    Private Sub InvoiceFind_Activated(ByVal sender As Object, _
              ByVal e As System.EventArgs) Handles Me.Activated

        ' Runs on every activation, so the form moves back to this position whenever it regains
        ' focus.
        Me.Top = 0
        Me.Left = 105
    End Sub

    Private Sub InvoiceFind_Load(Sender As System.Object, _
                    e As System.EventArgs) Handles MyBase.Load

        Dim CurrentProcedure As String = "Current Invoice Load"
        Try
            ' Called before anything else in Load; the Catch logs CurrentProcedure if this or any
            ' later step throws.
            SetRef(0, 0)
            '-----------------------------------------------
            GetTooltips()
            ' The prompt text doubles as a marker: TbEntry_Enter looks for it and clears the box
            ' when focus arrives.
            TbEntry.Text = "Enter text to find"
            TbEntry.Select()
            TbEntry.Focus()
            '-----------------------------------------------
            WriteLogFile(Now & _
                "  InvoiceFind Form loaded successfully", 3)
        Catch
            WriteLogFile(CurrentProcedure & _
                " error in Load/InvoiceFindForm", 2, 1)
        End Try
    End Sub


    Private Sub ClearGrid()
        ' Restores the prompt after the user empties the box, then highlights it so the next
        ' keystroke types over it instead of appending to it.
        TbEntry.Text = "Enter text to find"
        TbEntry.Select()
        TbEntry.Focus()
        ' Unbinding leaves the grid with no rows, and BtnContinue is disabled to match, because
        ' there is no row to open.
        DgvInvoice.Datasource = Nothing
        BtnContinue.Enabled = False
        TbEntry.SelectionLength = Len(TbEntry.Text)
    End Sub

    Private Sub FillGrid()
        ' Customer routines for coding reference: FillGrid, ViewDgv, 
        ' AddNewRecord, FindRecord and Customer_LostFocus
        ' Get the required records
        ' Connect the data to the DataGridView

        Dim lr_SQLStr As String = "SELECT * FROM Invoice ORDER BY InvNo"
        ' A fresh DataSet per search prevents Fill from appending to rows left over from the
        ' previous query.
        m_DS = New DataSet
        m_Tables = m_DS.Tables

        ' The first checked button chooses the query. A lone "?" lists every joined row, and any
        ' other entry becomes a prefix match. The starting SELECT on Invoice is kept only when
        ' none of the three buttons is checked.
        If RadioButton1.Checked Then
            'Search by invoice number
            If TbEntry.Text = "?" Then
                ' Produce whole index - descending
                lr_SQLStr = "SELECT Customer.LastName, Invoice.InvNo, " & _
                    "Invoice.DateInv, Invoice.DateDue, Invoice.Paid, " & _
                    "Invoice.Balance, Customer.Phone, Customer.CUId " & _
                    "FROM Customer INNER JOIN Invoice " & _
                    "ON Customer.CUId = Invoice.CUId " & _
                    "ORDER BY Invoice.InvNo DESC"
            Else
                ' Produce selected index
                lr_SQLStr = "SELECT Customer.LastName, Invoice.InvNo, " & _
                    "Invoice.DateInv, Invoice.DateDue, Invoice.Paid, " & _
                    "Invoice.Balance, Customer.Phone, Customer.CUId " & _
                    "FROM Customer INNER JOIN Invoice " & _
                    "ON Customer.CUId = Invoice.CUId " & _
                    "WHERE Invoice.InvNo Like ? " & _
                    "ORDER BY Invoice.InvNo DESC"
            End If
        ElseIf RadioButton2.Checked Then
            ' Search by customer last name
            If TbEntry.Text = "?" Then
                ' Produce whole index - ordered by last name normal
                lr_SQLStr = "SELECT Customer.LastName, Invoice.InvNo, " & _
                    "Invoice.DateInv, Invoice.DateDue, Invoice.Paid, " & _
                    "Invoice.Balance, Customer.Phone, Customer.CUId " & _
                    "FROM Customer INNER JOIN Invoice " & _
                    "ON Customer.CUId = Invoice.CUId " & _
                    "ORDER BY Customer.LastName"
            Else
                ' Produce selected parts depending on entry
                lr_SQLStr = "SELECT Customer.LastName, Invoice.InvNo, " & _
                    "Invoice.DateInv, Invoice.DateDue, Invoice.Paid, " & _
                    "Invoice.Balance, Customer.Phone, Customer.CUId " & _
                    "FROM Customer INNER JOIN Invoice " & _
                    "ON Customer.CUId = Invoice.CUId " & _
                    "WHERE Customer.LastName Like ? " & _
                    "ORDER BY Customer.LastName, Invoice.InvNo"
            End If
        ElseIf RadioButton3.Checked Then
            ' Search by Company
            If TbEntry.Text = "?" Then
                ' Produce whole index - ordered by company
                lr_SQLStr = "SELECT Customer.Company, Invoice.InvNo, " & _
                    "Invoice.DateInv, Invoice.DateDue, Invoice.Paid, " & _
                    "Invoice.Balance, Customer.Phone, Customer.CUId " & _
                    "FROM Customer INNER JOIN Invoice " & _
                    "ON Customer.CUId = Invoice.CUId " & _
                    "ORDER BY Customer.Company"
            Else
                ' Produce selected parts depending on entry
                lr_SQLStr = "SELECT Customer.Company, Invoice.InvNo, " & _
                    "Invoice.DateInv, Invoice.DateDue, Invoice.Paid, " & _
                    "Invoice.Balance, Customer.Phone, Customer.CUId " & _
                    "FROM Customer INNER JOIN Invoice " & _
                    "ON Customer.CUId = Invoice.CUId " & _
                    "WHERE Customer.Company Like ? " & _
                    "ORDER BY Customer.Company, Invoice.InvNo"
            End If
        End If

        ' The query text is built only from fixed strings; the user's entry reaches the database
        ' only through the parameter added below.
        m_DA = New oledb.oledbdataadapter(lr_SQLStr, gs_Connection)
        ' Only the filtered variants contain the placeholder, so the "?" list queries run with no
        ' parameters.
        If lr_SQLStr.Contains("Like ?") Then
            ' Appending "%" turns the entry into a starts-with match. Typing "Sm" binds "Sm%",
            ' which matches "Smith" and "Smart" but not "Osmond".
            m_DA.SelectCommand.Parameters.AddWithValue("@Find", TbEntry.Text & "%")
        End If
        ' Naming the table "1" does not matter, because it is read back by index 0 from the newly
        ' created DataSet.
        m_DA.Fill(m_DS, "1")

        Dim lr_DV As New DataView(m_Tables(0))

        m_Source.DataSource = lr_DV

        ' Bind the data to the grid
        With DgvInvoice
            .DataSource = lr_DV

            .Font = New System.Drawing.Font("Microsoft San Serif", 9, _
                    System.Drawing.FontStyle.Regular)

            ' Only one of LastName and Company is present in the result, so only that column is
            ' sized; naming the absent one would throw.
            If RadioButton3.Checked Then
                .Columns("Company").Width = 200
            Else
                .Columns("LastName").Width = 120
            End If

            .Columns("InvNo").Width = 50
            .Columns("DateInv").Width = 80
            .Columns("DateDue").Width = 80
            .Columns("Paid").Width = 40
            .Columns("Balance").Width = 80
            .Columns("Phone").Width = 100
            ' The grid looks up this name without regard to case, so "Cuid" finds the CUId column.
            ' It is hidden but still read by OpenCustomerForm and OpenInvoiceForm.
            .Columns("Cuid").Visible = False
            ' "C" formats the value as currency in the current culture.
            .Columns("Balance").DefaultCellStyle.Format = "C"
            .Columns("Balance").DefaultCellStyle.Alignment = _
                DataGridViewContentAlignment.MiddleRight
        End With

    End Sub

    Private Sub GetTooltips()

        ' A new ToolTip is created on each call, and Load calls this only once.
        Dim lr_Tips As New ToolTip()

        lr_Tips.AutoPopDelay = 5000
        lr_Tips.InitialDelay = 1000
        lr_Tips.ReshowDelay = 500
        lr_Tips.IsBalloon = True
        lr_Tips.SetToolTip(BtnNew, _
          "Add a new record")
        lr_Tips.SetToolTip(BtnClose, _
          "Close this Form")
        lr_Tips.SetToolTip(BtnContinue, _
          "Go to the chosen record")

        lr_Tips.SetToolTip(TbEntry, _
          "To start, type something here!")
        lr_Tips.SetToolTip(DgvInvoice, _
          "Records that match the search appear here")
    End Sub

    Private Sub OpenCustomerForm()
        ' CurrentStep is advanced before each risky step, so the Catch logs the name of the step
        ' that failed.
        Dim CurrentStep As String = "OpenCustomerForm succeeded"
        ' Get the selected row and leave the control
        ' flag row alone
        If DgvInvoice.Rows.Count > 0 Then
            Try
            Dim li_RowIndex As Integer = 0
            ' Uses the grid's current row, which is the row last clicked or moved to with the
            ' arrow keys or mouse wheel.
            li_RowIndex = DgvInvoice.CurrentRow.Index

            'Close the current customer form so that
            'it can be opened fresh at the chosen customer
            Customer.Close()

            'Set reference to null to cause fresh read of data
            CurrentStep = "Clear CustomerRef"
            ' Runs after the form is closed and before CustomerRef is filled, so the new Customer
            ' form starts from the reference values written below.
            SetRef(0, 0)

            ' Copy DataGridView values to the title behind the
            ' CustomerDetails - CustomerRef.CUId
            CurrentStep = "Set CustomerRef values"
            ' The same CUId goes into CustomerRef and into gl_CUId; OpenInvoiceForm overwrites
            ' gl_CUId again from the same row.
            CustomerRef.CUId = DgvInvoice("Cuid", li_RowIndex).Value
            gl_CUId = DgvInvoice("Cuid", li_RowIndex).Value
            'Collect the last Title etc. from the chosen record
            CustomerRef.Title = ""
            CustomerRef.FirstName = ""
            CustomerRef.LastName = ""
            ' Takes column 0, which is LastName or Company depending on the search mode. GetRef(3)
            ' then reads it back for the label.
            SetRef(3, DgvInvoice(0, li_RowIndex).Value)

            CurrentStep = "Load lblCurrentCustomer.text"
            lblCurrentCustomer.Text = "Current Customer: " & GetRef(3)
            CurrentStep = "Rename MainSelect_Button1 legend"
            MainSelect.LblCurrent.Visible = True
            ' Assigning 0 to a Text property relies on VB converting it to the string "0".
            Customer.TbParameter1.Text = 0
            ' Show the customer form
            CurrentStep = "Show Customer Form"
            ' Setting the MDI parent before Show makes the form open as a child of Main.
            Customer.MdiParent = Main
            Customer.BringToFront()
            Customer.Show()
            Catch
                WriteLogFile(CurrentStep & _
                    " error in OpenCustomerForm/InvoiceFindForm", 2, 1)
            End Try
        Else
            CurrentStep = "No Customer record found"
            MsgBox("Error - no customer record selected")
        End If
    End Sub

    Private Sub OpenInvoiceForm()
        Dim CurrentStep As String = "OpenInvoiceForm succeeded"
        ' Get the selected row and leave the control
        ' flag row alone
        If DgvInvoice.Rows.Count > 0 Then
            ' No Try block here, so an exception in this method passes up to whichever handler
            ' called it.
            Dim li_RowIndex As Integer = DgvInvoice.CurrentRow.Index
            gl_CUId = DgvInvoice("Cuid", li_RowIndex).Value
            ' Both globals come from the same row, so the invoice and its customer stay paired.
            gl_InvoiceId = DgvInvoice("InvNo", li_RowIndex).Value
            gl_Parameter = 0
            CurrentStep = "Show Invoice Form"
            ' Closing first makes the next Show create a new Invoice form rather than re-show the
            ' old one.
            Invoice.Close()
            Invoice.MdiParent = Main
            Invoice.BringToFront()
            Invoice.Show()
        Else
            CurrentStep = "No invoice record found"
            MsgBox("Error - no invoice record found")
        End If
    End Sub

    Private Sub ShowMatches()
        Dim li_Count As Integer = DgvInvoice.Rows.Count
        ' Select Case True runs the first case whose condition is true. For example, 3 rows fails
        ' the first two cases and shows "3 matches" with Continue enabled.
        Select Case True
            Case li_Count = 0
                lblMatches.Text = "No matches"
                BtnContinue.Enabled = False
            Case li_Count = 1
                lblMatches.Text = "1 match"
                BtnContinue.Enabled = True
            Case li_Count > 1
                lblMatches.Text = DgvInvoice.Rows.Count & " matches"
                BtnContinue.Enabled = True
        End Select
    End Sub

    Private Sub BtnClear_MouseMove(sender As Object, _
            e As System.Windows.Forms.MouseEventArgs)
        ' Not attached to any event by a Handles clause, so it runs only if wired up elsewhere.
        MainSelect1.Hide()
    End Sub

#Region "Button routines"
    '=====================================================
    ' Button routines

    Private Sub BtnClose_Click(sender As System.Object, _
            e As System.EventArgs) Handles BtnClose.Click
        Close()
    End Sub


    Private Sub BtnClose_MouseMove(sender As System.Object, _
            e As System.Windows.Forms.MouseEventArgs) Handles BtnClose.MouseMove
        MainSelect1.Hide()
    End Sub

    Private Sub BtnContinue_Click(sender As System.Object, _
            e As System.EventArgs) Handles BtnContinue.Click

        ' Select the show invoice tab and open the Invoice form
        OpenCustomerForm()
        ' The order matters. The Customer form is opened first so this tab index applies to it,
        ' and the Invoice form is shown last so it ends up on top. Index 4 needs the tab control
        ' to have at least five tabs.
        Customer.TabControl1.SelectedIndex = 4
        OpenInvoiceForm()
    End Sub

    Private Sub BtnNew_Click(sender As System.Object, _
            e As System.EventArgs) Handles BtnNew.Click
        ' The New button reuses the customer path without opening an invoice.
        OpenCustomerForm()
    End Sub

    Private Sub BtnNew_MouseMove(sender As System.Object, _
            e As System.Windows.Forms.MouseEventArgs) Handles BtnNew.MouseMove
        MainSelect1.Hide()
    End Sub

#End Region

    Private Sub DgvInvoice_DataBindingComplete(sender As System.Object, _
            e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) _
        Handles DgvInvoice.DataBindingComplete
        With DgvInvoice
            For rowIndex As Integer = 0 To .Rows.Count - 1
                ' Runs after every binding, so row colours follow each new search. A Paid value of
                ' 0 gives pink, and any other value gives green.
                If .Rows(rowIndex).Cells("Paid").Value = 0 Then
                    .Rows(rowIndex).DefaultCellStyle.BackColor = _
                        Color.LightPink
                Else
                    .Rows(rowIndex).DefaultCellStyle.BackColor = _
                        Color.PaleGreen
                End If
            Next
        End With
    End Sub

    Private Sub DgvInvoice_DoubleClick(sender As Object, _
            e As System.EventArgs) Handles DgvInvoice.DoubleClick
        OpenCustomerForm()
        Customer.TabControl1.SelectedIndex = 4
        OpenInvoiceForm()
    End Sub

    Private Sub DgvInvoice_MouseMove(sender As Object, _
            e As System.Windows.Forms.MouseEventArgs) Handles DgvInvoice.MouseMove
        MainSelect1.Hide()
    End Sub

    Private Sub DgvInvoice_MouseWheel(sender As Object, _
            e As System.Windows.Forms.MouseEventArgs) _
            Handles DgvInvoice.MouseWheel
        ' A negative Delta means the wheel turned toward the user. Each wheel event sends one
        ' arrow keystroke, so the current row moves one line per event instead of the grid
        ' scrolling a page.
        If e.Delta < 0 Then
            SendKeys.Send("{DOWN}")
        Else
            SendKeys.Send("{UP}")
        End If
    End Sub

    Private Sub GroupBox1_MouseMove(sender As System.Object, _
            e As System.Windows.Forms.MouseEventArgs) Handles GroupBox1.MouseMove
        MainSelect1.Hide()
    End Sub

    Private Sub GroupBox2_MouseMove(sender As System.Object, _
                e As System.Windows.Forms.MouseEventArgs) Handles GroupBox2.MouseMove
        MainSelect1.Hide()
    End Sub

    Private Sub InvoiceFind_MouseMove(sender As Object, _
            e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        MainSelect1.Hide()
    End Sub

    Private Sub RadioButton1_Click(sender As System.Object, _
            e As System.EventArgs) Handles RadioButton1.Click
        ' The three radio button handlers repeat the KeyUp logic, so changing the search mode
        ' re-runs the current entry at once.
        If TbEntry.Text = "" Then
            ClearGrid()
        Else
            FillGrid()
            ShowMatches()
        End If
    End Sub

    Private Sub RadioButton2_Click(sender As System.Object, _
            e As System.EventArgs) Handles RadioButton2.Click
        If TbEntry.Text = "" Then
            ClearGrid()
        Else
            FillGrid()
            ShowMatches()
        End If
    End Sub

    Private Sub RadioButton3_Click(sender As System.Object, _
            e As System.EventArgs) Handles RadioButton3.Click
        If TbEntry.Text = "" Then
            ClearGrid()
        Else
            FillGrid()
            ShowMatches()
        End If
    End Sub

    Private Sub RadioButton4_Click(sender As System.Object, _
            e As System.EventArgs)
        ' This handler has no Handles clause.
        If TbEntry.Text = "" Then
            ClearGrid()
        Else
            FillGrid()
            ShowMatches()
        End If
    End Sub

    Private Sub TbEntry_Enter(sender As System.Object, _
                e As System.EventArgs) Handles TbEntry.Enter
        ' InStr returns 0 when the prompt is absent, so typed text survives re-entry and only the
        ' prompt is wiped.
        If InStr(TbEntry.Text, "Enter text to find") <> 0 Then
            TbEntry.Text = ""
            TbEntry.Select()
            TbEntry.Focus()
        End If
    End Sub


    Private Sub TbEntry_KeyPress(sender As System.Object, _
            e As System.Windows.Forms.KeyPressEventArgs)
        ' This handler has no Handles clause, so only TbEntry_Enter clears the prompt.
        If InStr(TbEntry.Text, "Enter text to find") <> 0 Then
            TbEntry.Text = ""
            TbEntry.Select()
            TbEntry.Focus()
        End If


    End Sub


    Private Sub TbEntry_KeyUp(sender As System.Object, _
            e As System.Windows.Forms.KeyEventArgs) Handles TbEntry.KeyUp

        ' Every key release, including arrows and Shift, re-queries the database. Deleting the
        ' last character goes through ClearGrid, which puts the prompt back.
        If TbEntry.Text = "" Then
            ClearGrid()
        Else
            FillGrid()
            ShowMatches()
        End If
    End Sub

    Private Sub DgvInvoice_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvInvoice.CellContentClick

    End Sub
End Class
