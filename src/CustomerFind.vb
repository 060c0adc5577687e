Imports System.Data.OleDb

Public Class CustomerFind

    ' INITIALISATION

    Private m_Conn As OleDbConnection
    Private m_DA As OleDbDataAdapter
    Private m_DS As DataSet
    Private m_Tables As DataTableCollection

    Private m_Source As New BindingSource
    Private m_Help As String

    ' FORM PROCEDURES

    Private Sub CustomerFind_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        'Position Form
        Top = 0
        ' This runs on every activation, so a form moved by the user snaps back to 105,0 whenever
        ' it regains focus.
        Left = 105

    End Sub

    Private Sub CustomerFind_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim lsDataError As String

        lsDataError = "Current Customer Load"

        Try

            ' Reset CustomerRef
            SetRef(0, 0)

            ' Set up form for use
            TbEntry.Text = "Enter text to find"
            TbEntry.Select()
            TbEntry.Focus()

            ' Get tooltips
            GetTooltips()

            ' Each search mode sets its own help code before OpenHelpForm, and this is the one for
            ' Surname/Autoref.
            m_Help = "F:20"
            OpenHelpForm()

            WriteLogFile(Now() & "  CustomerFind Form loaded successfully", 3, 0)

        Catch

            WriteLogFile(lsDataError + " error in Load/CustomerFindForm", 2, 1)

        End Try

    End Sub

    Private Sub ClearGrid()

        ' Clear query results (from Txt_BookingSearch.Leave)
        TbEntry.Text = "Enter text to find"
        TbEntry.ForeColor = Color.Blue
        TbEntry.Select()
        ' The whole prompt is then selected, so typing replaces it instead of adding to it.
        TbEntry.Focus()

        ' Stop existing returns from being active
        DgvCustomer.DataSource = Nothing

        ' Dont offer to transfer record as there are no records
        BtnContinue.Enabled = False

        ' Set cursor to left hand corner
        TbEntry.SelectionLength = Len(TbEntry.Text)

    End Sub

    Private Sub FillCGrid()

        ' Fill Returns Grid
        Dim sSql As String = "SELECT * FROM Customer ORDER BY LastName, FirstName"
        ' Values for the ? placeholders, in order
        Dim lFind As New List(Of String)

        m_Conn = New OleDbConnection
        m_Conn.ConnectionString = gs_Connection

        ' A new DataSet on every fill means m_Tables(0) is always the table from this query, never
        ' rows left from an earlier search.
        m_DS = New DataSet
        m_Tables = m_DS.Tables

        ' If radio_button is checked, update index field and entry box to suit
        If RBSearch1.Checked Then

            ' Check for Cancel command from ClearGrid
            If TbEntry.Text = "?" Then

                ' "?" lists every row. No value is added to lFind, so the command carries no
                ' parameters.
                sSql = "Select CUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Customer ORDER BY LastName, FirstName"
                ' Turn off Enter Text and return colour to usual
                TbEntry.ForeColor = Color.MidnightBlue

            ElseIf IsNumeric(Strings.Left(TbEntry.Text, 1)) Then

                ' Get searched for characters
                sSql = "Select CUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Customer WHERE CUID Like ?  ORDER BY CUId"
                ' This branch runs when the first character is numeric, so "12a" still searches
                ' CUID. "12" becomes "12%" and matches references starting with 12, ordered by
                ' CUId.
                lFind.Add(TbEntry.Text & "%")

                ' Turn off Enter Text and return colour to usual
                TbEntry.ForeColor = Color.MidnightBlue

            Else

                ' Get searched for characters
                sSql = "Select CUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Customer WHERE LastName Like ? ORDER BY LastName, FirstName"
                lFind.Add(TbEntry.Text & "%")

            End If


        ElseIf RBSearch2.Checked Then

            ' Check for Cancel command from ClearGrid
            If TbEntry.Text = "?" Then

                sSql = "Select CUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Customer ORDER BY FirstName, LastName"

                ' Turn off Enter Text and return colour to usual
                TbEntry.ForeColor = Color.MidnightBlue

            Else
                ' Get searched for characters
                sSql = "Select CUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Customer WHERE FirstName Like ? ORDER BY FirstName, LastName"
                lFind.Add(TbEntry.Text & "%")

            End If

        ElseIf RBSearch3.Checked Then

            ' Check for Cancel command from ClearGrid
            If TbEntry.Text = "?" Then

                sSql = "Select CUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Customer ORDER BY Postcode"

                ' Turn off Enter Text and return colour to usual
                TbEntry.ForeColor = Color.MidnightBlue

            Else
                ' Get searched for characters
                sSql = "Select CUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Customer WHERE Postcode Like ? ORDER BY Postcode"
                lFind.Add(TbEntry.Text & "%")

            End If


        ElseIf RBSearch4.Checked Then

            ' Check for Cancel command from ClearGrid
            If TbEntry.Text = "?" Then

                sSql = "Select CUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Customer ORDER BY Phone"

                ' Turn off Enter Text and return colour to usual
                TbEntry.ForeColor = Color.MidnightBlue

            Else

                ' Get searched for characters
                sSql = "Select CUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Customer WHERE Phone Like ? OR Mobile Like ? ORDER BY Phone"
                ' The phone search has two placeholders, Phone and Mobile, so the same value is
                ' added twice. Wildcards on both sides match digits anywhere in the number, e.g.
                ' "456" becomes "%456%" and matches "01234 456789".
                lFind.Add("%" & TbEntry.Text & "%")
                lFind.Add("%" & TbEntry.Text & "%")

            End If

        ElseIf RBSearch5.Checked Then

            ' Check for Cancel command from ClearGrid
            If TbEntry.Text = "?" Then
                sSql = "Select CUID, FirstName, LastName, Company, Postcode, Phone, Mobile, Stop FROM Customer"
                ' Turn off Enter Text and return colour to usual
                TbEntry.ForeColor = Color.MidnightBlue

            Else
                ' Get searched for characters
                sSql = "Select CUID, FirstName, LastName, Company, Postcode, Phone, Mobile, Stop FROM Customer WHERE [Company] Like ?"
                lFind.Add(TbEntry.Text & "%")

            End If
            ' Both company queries end without an ORDER BY, and it is added here. A clause added
            ' to either query must come before this suffix.
            sSql += " ORDER BY Company"
        End If

        m_DA = New OleDbDataAdapter(sSql, m_Conn)
        For Each lsValue As String In lFind
            ' OLE DB ignores the parameter name, so the "?" placeholders are filled strictly in
            ' the order values were added to lFind. Keep lFind in step with the placeholders in
            ' sSql.
            m_DA.SelectCommand.Parameters.AddWithValue("?", lsValue)
        Next
        ' The adapter opens the closed connection for the fill and closes it again afterwards, so
        ' m_Conn is never left open here.
        m_DA.Fill(m_DS, "Customer")

        Dim l_view As DataView = New DataView(m_Tables(0))

        ' The grid binds directly to the same view, not through m_Source.
        m_Source.DataSource = l_view
        With DgvCustomer
            .DataSource = l_view
            .Font = New Font("Microsoft San Serif", 9, FontStyle.Regular)

            If RBSearch1.Checked Then
                ' Each name must be a column returned by this branch's query. A missing name gives
                ' no column, and setting its Width then fails.
                .Columns("Cuid").Width = 50
                .Columns("FirstName").Width = 80
                .Columns("LastName").Width = 120
                .Columns("Address1").Width = 160
                .Columns("Postcode").Width = 70
                .Columns("Phone").Width = 100
                .Columns("Mobile").Width = 100
                .Columns("Stop").Width = 50
            ElseIf RBSearch2.Checked Then
                .Columns("Cuid").Width = 50
                .Columns("FirstName").Width = 80
                .Columns("LastName").Width = 120
                .Columns("Postcode").Width = 70
                .Columns("Phone").Width = 100
                .Columns("Mobile").Width = 100
                .Columns("Stop").Width = 50
            ElseIf RBSearch3.Checked Then
                .Columns("Cuid").Width = 50
                .Columns("FirstName").Width = 80
                .Columns("LastName").Width = 120
                .Columns("Address1").Width = 160
                .Columns("Postcode").Width = 70
                .Columns("Phone").Width = 100
                .Columns("Mobile").Width = 100
                .Columns("Stop").Width = 50
            ElseIf RBSearch4.Checked Then
                .Columns("Cuid").Width = 50
                .Columns("FirstName").Width = 80
                .Columns("LastName").Width = 120
                .Columns("Address1").Width = 160
                .Columns("Postcode").Width = 70
                .Columns("Phone").Width = 100
                .Columns("Mobile").Width = 100
                .Columns("Stop").Width = 50
            ElseIf RBSearch5.Checked Then
                .Columns("Cuid").Width = 50
                .Columns("FirstName").Width = 80
                .Columns("LastName").Width = 120
                .Columns("Company").Width = 160
                .Columns("Postcode").Width = 70
                .Columns("Phone").Width = 100
                .Columns("Mobile").Width = 100
                .Columns("Stop").Width = 50
            End If
        End With

    End Sub

    Private Sub FillSGrid()

        ' Fill Returns Grid
        Dim sSql As String = "SELECT * FROM Supplier ORDER BY LastName, FirstName"
        ' Values for the ? placeholders, in order
        Dim lFind As New List(Of String)

        m_Conn = New OleDbConnection
        m_Conn.ConnectionString = gs_Connection

        m_DS = New DataSet
        m_Tables = m_DS.Tables

        ' If radio_button is checked, update index field and entry box to suit
        If RBSearch1.Checked Then

            ' Check for Cancel command from ClearGrid
            If TbEntry.Text = "?" Then

                sSql = "Select SUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Supplier ORDER BY LastName, FirstName"
                ' Turn off Enter Text and return colour to usual
                TbEntry.ForeColor = Color.MidnightBlue

            ElseIf IsNumeric(Strings.Left(TbEntry.Text, 1)) Then

                ' Get searched for characters
                sSql = "Select SUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Supplier WHERE SUID Like ?  ORDER BY SUID"
                lFind.Add(TbEntry.Text & "%")

                ' Turn off Enter Text and return colour to usual
                TbEntry.ForeColor = Color.MidnightBlue

            Else

                ' Get searched for characters
                sSql = "Select SUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Supplier WHERE LastName Like ? ORDER BY LastName, FirstName"
                lFind.Add(TbEntry.Text & "%")

            End If

        ElseIf RBSearch2.Checked Then

            ' Check for Cancel command from ClearGrid
            If TbEntry.Text = "?" Then

                sSql = "Select SUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Supplier ORDER BY FirstName, LastName"

                ' Turn off Enter Text and return colour to usual
                TbEntry.ForeColor = Color.MidnightBlue

            Else
                ' Get searched for characters
                sSql = "Select SUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Supplier WHERE FirstName Like ? ORDER BY FirstName, LastName"
                lFind.Add(TbEntry.Text & "%")

            End If

        ElseIf RBSearch3.Checked Then

            ' Check for Cancel command from ClearGrid
            If TbEntry.Text = "?" Then

                sSql = "Select SUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Supplier ORDER BY Postcode"

                ' Turn off Enter Text and return colour to usual
                TbEntry.ForeColor = Color.MidnightBlue

            Else
                ' Get searched for characters
                sSql = "Select SUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Supplier WHERE Postcode Like ? ORDER BY Postcode"
                lFind.Add(TbEntry.Text & "%")

            End If


        ElseIf RBSearch4.Checked Then

            ' Check for Cancel command from ClearGrid
            If TbEntry.Text = "?" Then

                sSql = "Select SUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Supplier ORDER BY Phone"

                ' Turn off Enter Text and return colour to usual
                TbEntry.ForeColor = Color.MidnightBlue

            Else

                ' Get searched for characters
                sSql = "Select SUID, FirstName, LastName, Address1, Postcode, Phone, Mobile, Stop FROM Supplier WHERE Phone Like ? OR Mobile Like ? ORDER BY Phone"
                ' The phone search has two placeholders, so the value is added twice, once for
                ' Phone and once for Mobile, in that order.
                lFind.Add("%" & TbEntry.Text & "%")
                lFind.Add("%" & TbEntry.Text & "%")

            End If

        ElseIf RBSearch5.Checked Then

            ' Check for Cancel command from ClearGrid
            If TbEntry.Text = "?" Then
                ' This query returns no Stop column, so the company branch below sets no Stop
                ' width. The supplier colouring never reads Stop.
                sSql = "Select SUID, FirstName, LastName, Company, Postcode, Phone, Mobile FROM Supplier"
                ' Turn off Enter Text and return colour to usual
                TbEntry.ForeColor = Color.MidnightBlue

            Else
                ' Get searched for characters
                sSql = "Select SUID, FirstName, LastName, Company, Address1, Postcode, Phone, Mobile, SNotes FROM Supplier WHERE [Company] Like ? "
                lFind.Add(TbEntry.Text & "%")

            End If
            ' Both supplier company queries get this ORDER BY, so neither string may end with its
            ' own ORDER BY.
            sSql += " ORDER BY Company"
        End If

        m_DA = New OleDbDataAdapter(sSql, m_Conn)
        For Each lsValue As String In lFind
            m_DA.SelectCommand.Parameters.AddWithValue("?", lsValue)
        Next
        m_DA.Fill(m_DS, "Supplier")

        Dim l_view As DataView = New DataView(m_Tables(0))

        m_Source.DataSource = l_view
        With DgvCustomer
            .DataSource = l_view
            .Font = New Font("Microsoft San Serif", 9, FontStyle.Regular)

            If RBSearch1.Checked Then
                .Columns("SUID").Width = 50
                .Columns("FirstName").Width = 80
                .Columns("LastName").Width = 120
                .Columns("Address1").Width = 160
                .Columns("Postcode").Width = 70
                .Columns("Phone").Width = 100
                .Columns("Mobile").Width = 100
                .Columns("Stop").Width = 50
            ElseIf RBSearch2.Checked Then
                .Columns("SUID").Width = 50
                .Columns("FirstName").Width = 80
                .Columns("LastName").Width = 120
                .Columns("Postcode").Width = 70
                .Columns("Phone").Width = 100
                .Columns("Mobile").Width = 100
                .Columns("Stop").Width = 50
            ElseIf RBSearch3.Checked Then
                .Columns("SUID").Width = 50
                .Columns("FirstName").Width = 80
                .Columns("LastName").Width = 120
                .Columns("Address1").Width = 160
                .Columns("Postcode").Width = 70
                .Columns("Phone").Width = 100
                .Columns("Mobile").Width = 100
                .Columns("Stop").Width = 50
            ElseIf RBSearch4.Checked Then
                .Columns("SUID").Width = 50
                .Columns("FirstName").Width = 80
                .Columns("LastName").Width = 120
                .Columns("Address1").Width = 160
                .Columns("Postcode").Width = 70
                .Columns("Phone").Width = 100
                .Columns("Mobile").Width = 100
                .Columns("Stop").Width = 50
            ElseIf RBSearch5.Checked Then
                ' No Stop width here, because the supplier company queries do not return Stop.
                .Columns("SUID").Width = 50
                .Columns("FirstName").Width = 80
                .Columns("LastName").Width = 120
                .Columns("Company").Width = 160
                .Columns("Postcode").Width = 70
                .Columns("Phone").Width = 100
                .Columns("Mobile").Width = 100
            End If
        End With

    End Sub

    Private Sub GetTooltips()

        Dim tip As ToolTip = New ToolTip
        tip.AutoPopDelay = 5000
        tip.InitialDelay = 1000
        tip.ReshowDelay = 500
        tip.IsBalloon = True

        tip.SetToolTip(BtnNew, "Add a new customer record")
        tip.SetToolTip(BtnClose, "Close this Form")
        tip.SetToolTip(BtnContinue, "Open the chosen record")

        tip.SetToolTip(RBSearch1, "Type letters for Surname matches or numbers for Autoref matches")
        tip.SetToolTip(RBSearch2, "Show First Name matches")
        tip.SetToolTip(RBSearch3, "Show Postcode matches")
        tip.SetToolTip(RBSearch4, "Show Phone or Mobile matches")
        tip.SetToolTip(RBSearch5, "Show Company matches")
        tip.SetToolTip(TbEntry, "To start, just type something here!")
        tip.SetToolTip(DgvCustomer, "Records that match your search appear here")

    End Sub

    Private Sub OpenCustomerForm()

        Dim lsDataError As String
        Dim rowNum As Integer

        lsDataError = "OpenCustomerForm succeeded"

        ' Load customer add/find form with selected record
        If DgvCustomer.Rows.Count > 0 Then

            ' From here a statement that fails is skipped and the next one runs, so the form can
            ' still be shown with partly set references.
            On Error Resume Next

            ' Get current datagrid row
            rowNum = DgvCustomer.CurrentRow.Index

            ' Close CustomerAdd form if open
            Customer.Close()

            ' Set CUId reference in Customer.Close() to ensure it shows later when selected
            lsDataError = "Clear CustomerRef"
            SetRef(0, 0)

            lsDataError = "Set CustomerRef values"

            ' Column 0 is CUID in every customer query, so the reference is read by position, not
            ' by name.
            CustomerRef.CUId = DgvCustomer.Item(0, rowNum).Value
            gl_CUId = DgvCustomer.Item(0, rowNum).Value

            CustomerRef.Title = ""
            CustomerRef.FirstName = DgvCustomer.Item(1, rowNum).Value & ""
            CustomerRef.LastName = DgvCustomer.Item(2, rowNum).Value & ""

            SetRef(1, CustomerRef.Title)
            SetRef(2, DgvCustomer.Item(1, rowNum).Value)
            SetRef(3, DgvCustomer.Item(2, rowNum).Value)

            lsDataError = "Load lblCurrentRecord.text"
            lblCurrentRecord.Text = "Current Customer: " & GetRef(3) & ", " & GetRef(2)

            'Update Mainselect Button 1 to Customer Record
            lsDataError = "Rename MainSelect_Button1 legend"
            MainSelect.LblCurrent.Visible = True

            ' Show Customer Record
            Customer.TbParameter1.Text = 0

            lsDataError = "Show Customer Form"
            Customer.MdiParent = Main
            Customer.BringToFront()
            Customer.Show()
        Else
            lsDataError = "No Customer record found"
            MsgBox("Error - no record found")
        End If

    End Sub

    Private Sub OpenSupplierForm()

        Dim lsDataError As String
        Dim rowNum As Integer

        lsDataError = "OpenSupplierForm succeeded"

        ' Load customer add/find form with selected record
        If DgvCustomer.Rows.Count > 0 Then

            On Error Resume Next

            ' Get current datagrid row
            rowNum = DgvCustomer.CurrentRow.Index

            ' Close SupplierAdd form if open
            Supplier.Close()

            ' Set CUId reference in Supplier.Close() to ensure it shows later when selected
            lsDataError = "Clear SupplierRef"
            SetRef(0, 0)

            lsDataError = "Set CustomerRef values"

            ' Column 0 is SUID in every supplier query.
            gl_SUId = DgvCustomer.Item(0, rowNum).Value

            lsDataError = "Load lblCurrentRecord.text"
            lblCurrentRecord.Text = "Current Supplier"

            'Update Mainselect Button 1 to Supplier Record
            lsDataError = "Rename MainSelect_Button1 legend"
            MainSelect.LblCurrent.Visible = True

            ' Show Supplier Record
            Supplier.TbParameter1.Text = 0

            lsDataError = "Show Supplier Form"
            Supplier.MdiParent = Main
            Supplier.BringToFront()
            Supplier.Show()
        Else
            lsDataError = "No Supplier record found"
            MsgBox("Error - no record found")
        End If

    End Sub

    Private Sub OpenHelpForm()

        ' Bring up instruction sheet
        Help.Close()
        Help.MdiParent = Main
        Help.TbParameter.Text = m_Help

    End Sub

    Private Sub ShowMatches()

        ' The count comes from the grid rows. AllowUserToAddRows is off, so there is no new-row
        ' line to subtract, e.g. 12 rows show "12 matches".
        Select Case DgvCustomer.Rows.Count
            Case 0
                lblMatches.Text = "No matches"
                BtnContinue.Enabled = False
            Case 1
                lblMatches.Text = "1 match"
                BtnContinue.Enabled = True
            Case Is > 1
                lblMatches.Text = DgvCustomer.Rows.Count & " matches"
                BtnContinue.Enabled = True

        End Select

    End Sub

    Private Sub BtnClear_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Put help button above help box

        MainSelect1.Hide()

    End Sub

    Private Sub BtnClose_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnClose.MouseMove
        ' Put help button above help box
        MainSelect1.Hide()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnContinue.Click
        ' Find which record is selected and 'open' it if active
        If RBFilter0.Checked Then
            OpenCustomerForm()
        Else
            OpenSupplierForm()
        End If

    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        ' Add a new Customer or Supplier

        If RBFilter0.Checked Then
            Customer.Close()
            Customer.BringToFront()
            ' New records pass 1 here. Opening a chosen record passes 0.
            Customer.TbParameter1.Text = 1
            Customer.MdiParent = Main
            Customer.Show()
        Else
            Supplier.Close()
            Supplier.BringToFront()
            Supplier.TbParameter1.Text = 1
            Supplier.MdiParent = Main
            Supplier.Show()
        End If

    End Sub

    Private Sub BtnNew_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnNew.MouseMove
        ' Put help button above help box

        MainSelect1.Hide()

    End Sub

    Private Sub CustomerFind_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        MainSelect1.Hide()
    End Sub

    Private Sub CustomerFind_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' 0 for LHS off screen and Rhs stretches the other side

        GbResult.Height = Me.Height - 240
        ' At the 840×500 minimum size the result box is 797×260. GbResult_Resize then makes the
        ' grid 770×230.
        GbResult.Width = Me.Width - 43

    End Sub

    ''' <summary>
    ''' This fires after every change of DataSource, so the colours are reapplied on each refill and
    ''' after clearing.
    ''' </summary>
    Private Sub DgvCustomer_DataBindingComplete(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DgvCustomer.DataBindingComplete

        ' Check for Customer or Supplier to select correct column to highlight Stop

        Dim ix As Integer

        If RBFilter0.Checked Then

            For ix = 0 To DgvCustomer.Rows.Count - 1
                ' Only customer queries are coloured by Stop, and every customer query returns it.
                ' Salmon marks a stopped customer and green marks all others.
                If DgvCustomer.Rows(ix).Cells("Stop").Value = True Then
                    DgvCustomer.Rows(ix).DefaultCellStyle.BackColor = Color.Salmon
                Else
                    DgvCustomer.Rows(ix).DefaultCellStyle.BackColor = Color.PaleGreen
                End If
            Next

        Else

            ' Supplier rows are all coloured green without reading Stop, because the supplier
            ' company queries do not return that column.
            For ix = 0 To DgvCustomer.Rows.Count - 1
                DgvCustomer.Rows(ix).DefaultCellStyle.BackColor = Color.PaleGreen
            Next

        End If

    End Sub

    Private Sub DgvCustomer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvCustomer.DoubleClick
        ' Doubleclick opens chosen customer/supplier	

        If RBFilter0.Checked Then
            OpenCustomerForm()
        Else
            OpenSupplierForm()
        End If
    End Sub

    ''' <summary>
    ''' Black marks that the user has moved on to the grid, so the entry is no longer shown as in
    ''' progress.
    ''' </summary>
    Private Sub DgvCustomer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvCustomer.KeyDown
        ' If user goes to the grid, turn off the incomplete entry indicator

        TbEntry.ForeColor = Color.Black
    End Sub

    Private Sub DgvCustomer_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvCustomer.MouseMove
        ' Put help button above help box

        MainSelect1.Hide()

    End Sub

    Private Sub DgvCustomer_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvCustomer.MouseWheel

        ' Fix mousewheel behaviour

        If (e.Delta < 0) Then
            ' Each wheel event moves the current row by one. A negative Delta means the wheel
            ' turned toward the user. A Delta of 0 counts as up.
            System.Windows.Forms.SendKeys.Send("{DOWN}") ' Scrolling down 
        Else
            System.Windows.Forms.SendKeys.Send("{UP}") ' Scrolling up 
        End If

    End Sub

    Private Sub GbResult_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GbResult.Resize
        ' The 30 and 27 margins keep the grid inside the group box border and caption.
        DgvCustomer.Height = GbResult.Height - 30
        DgvCustomer.Width = GbResult.Width - 27
    End Sub

    Private Sub GroupBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox1.MouseMove
        ' Put help button above help box

        MainSelect1.Hide()

    End Sub

    Private Sub GroupBox2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox2.MouseMove
        ' Put help button above help box

        MainSelect1.Hide()

    End Sub

    Private Sub RBFilter0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFilter0.CheckedChanged

        ' Select Customer as default and toggle Field 1 to Surname

        ' If radio_button is checked, update index field and entry box to suit
        If RBFilter0.Checked Then
            ' Setting Checked in code raises CheckedChanged, not Click, so no query runs until the
            ' next key release.
            RBSearch1.Checked = True
            lblCurrentRecord.Text = "Current Customer: " & GetRef(3) & ", " & GetRef(2)
        Else
            RBSearch5.Checked = True
            lblCurrentRecord.Text = "Current Supplier"
        End If

    End Sub

    Private Sub RBFilter1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFilter1.CheckedChanged

        ' Select Supplier and toggle Field 1 to Company

        ' If radio_button is checked, update index field and entry box to suit
        If RBFilter1.Checked Then
            ' One switch raises this handler and RBFilter0's, and both must leave the same search
            ' mode and label text.
            RBSearch5.Checked = True
            lblCurrentRecord.Text = "Current Supplier"
        Else
            RBSearch1.Checked = True
            lblCurrentRecord.Text = "Current Customer: " & GetRef(3) & ", " & GetRef(2)
        End If

    End Sub

    Private Sub RBSearch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSearch1.Click

        ' Load Help
        m_Help = "F:20"
        OpenHelpForm()

        ' Call search routine if first field is checked and an entry has been made
        If TbEntry.Text = "" Then
            ClearGrid()
        Else
            ' With Supplier selected, the click re-queries nothing, and the grid keeps its rows
            ' until the next key release in TbEntry.
            If RBFilter0.Checked Then
                FillCGrid()
                ShowMatches()
            Else
            End If
        End If

    End Sub

    Private Sub RBSearch1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RBSearch1.MouseUp
        Label1.Text = "Enter partial Surname, Reference,"
    End Sub

    Private Sub RBSearch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSearch2.Click

        ' Load Help
        m_Help = "F:21"
        OpenHelpForm()

        ' Call search routine if first field is checked and an entry has been made
        If TbEntry.Text = "" Then
            ClearGrid()
        Else
            If RBFilter0.Checked Then
                FillCGrid()
                ShowMatches()
            Else
            End If
        End If
    End Sub

    Private Sub RBSearch2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RBSearch2.MouseUp
        Label1.Text = "Enter partial First Name,"
    End Sub

    Private Sub RBSearch3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSearch3.Click

        ' Load Help
        m_Help = "F:22"
        OpenHelpForm()

        ' Call search routine if first field is checked and an entry has been made
        If TbEntry.Text = "" Then
            ClearGrid()
        Else
            If RBFilter0.Checked Then
                FillCGrid()
                ShowMatches()
            Else
            End If
        End If
    End Sub

    Private Sub RBSearch3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RBSearch3.MouseUp
        Label1.Text = "Enter partial Postcode,"
    End Sub

    Private Sub RBSearch4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSearch4.Click

        ' Load Help
        m_Help = "F:23"
        OpenHelpForm()

        ' Call search routine if first field is checked and an entry has been made
        If TbEntry.Text = "" Then
            ClearGrid()
        Else
            If RBFilter0.Checked Then
                FillCGrid()
                ShowMatches()
            Else
            End If
        End If
    End Sub

    Private Sub RBSearch4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RBSearch4.MouseUp
        Label1.Text = "Enter partial Phone or Mobile number,"
    End Sub

    Private Sub RBSearch5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSearch5.Click

        ' Load Help
        m_Help = "F:24"
        OpenHelpForm()

        ' Call search routine if first field is checked and an entry has been made
        If TbEntry.Text = "" Then
            ClearGrid()
        Else
            If RBFilter0.Checked Then
                FillCGrid()
                ShowMatches()
            Else
            End If
        End If
    End Sub

    Private Sub RBSearch5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RBSearch5.MouseUp
        Label1.Text = "Enter partial Company name,"
    End Sub

    Private Sub RBSearch6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Load Help
        m_Help = "F:25"
        OpenHelpForm()

        ' Call search routine if first field is checked and an entry has been made
        If TbEntry.Text = "" Then
            ClearGrid()
        Else
            If RBFilter0.Checked Then
                FillCGrid()
                ShowMatches()
            Else
            End If
        End If
    End Sub

    Private Sub RBSearch6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label1.Text = "Enter partial Reg Number,"
    End Sub


    Private Sub TbEntry_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbEntry.Enter
        ' Get rid of Enter name message on entry into text box
        If InStr(TbEntry.Text, "Enter text to find") Then
            TbEntry.Text = ""
            TbEntry.Select()
            TbEntry.Focus()
        End If
    End Sub

    Private Sub TbEntry_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbEntry.KeyDown

        ' Enter moves focus to the grid and opens the current row just as a double-click would.
        If e.KeyCode = Keys.Enter Then
            DgvCustomer.Focus()
            DgvCustomer_DoubleClick(sender, e)
        End If

    End Sub

    Private Sub TbEntry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbEntry.KeyPress

        ' Get rid of prompt when user starts to type
        If InStr(TbEntry.Text, "Enter text to find") Then
            TbEntry.Text = ""
            TbEntry.Select()
            TbEntry.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Every key release re-runs the query, so each typed character gives a fresh database round
    ''' trip.
    ''' </summary>
    Private Sub TbEntry_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbEntry.KeyUp

        ' Allow this entry to show results
        If TbEntry.Text = "" Then
            ' Set all grid appearance as missing to show that it is not active now
            ClearGrid()
            ' ClearGrid has set DataSource to Nothing, so the row count is 0. This shows "No
            ' matches" and disables Continue.
            ShowMatches()
        Else
            ' Typing re-queries for both customers and suppliers. The search-mode clicks below
            ' only re-query when Customer is selected.
            If RBFilter0.Checked Then
                FillCGrid()
                ShowMatches()
            Else
                FillSGrid()
                ShowMatches()
            End If
        End If

        ' Keep focus on input text after datagrid is filled so user can change mind about Enter Name text
        TbEntry.Focus()

    End Sub

    Private Sub TbEntry_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbEntry.TextChanged
        ' Leave blank
    End Sub

End Class
