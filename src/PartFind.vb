Imports System.Data
Imports System.Data.OleDb
Public Class PartFind
    Dim m_ConnString As String = Start.gs_Connection
    Dim m_Conn As OleDbConnection
    Dim m_DA As OleDbDataAdapter
    Dim m_DS As DataSet
    Dim m_Tables As DataTableCollection
    Dim m_Source As New BindingSource()

    Private Sub PartFind_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, so it is moved back to this position
        ' every time.
        Me.Top = 0
        Me.Left = 105
    End Sub
    Private Sub PartFind_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Caption As String = "Current Part Load"
        Try
            TbEntry.Text = "Enter part number"
            TbEntry.Select()
            TbEntry.Focus()
            GetTooltips()    '   Intellisense tooltips
            '
            '   Log a successful form load
            '
            Standard.WriteLogFile(Now & "  PartFind Form loaded successfully", 2, 0)    ' Info level only

        Catch     '   Form load error
            Standard.WriteLogFile(Caption & " error in PartFindForm/Load", 2, 1)
        End Try

    End Sub
    Private Sub ClearGrid()
        '
        '   Reinitialises form and DataGridView
        '
        ' Set texbox with posssible selection
        '
        TbEntry.Text = "Enter part number"
        TbEntry.Select()
        TbEntry.Focus()
        '
        '   Empty and disable the DataGridView
        '
        DgvParts.DataSource = Nothing
        BtnContinue.Enabled = False
        TbEntry.SelectionLength = Len(TbEntry.Text)

        lblMatches.Text = "No matches"
    End Sub

    Private Sub FillGrid()
        '
        '   Code from the CreditNoteFind form
        '
        Dim l_strSQL As String

        l_strSQL = "SELECT * FROM Stock ORDER BY StockID DESC"      '   Default but should rarely work so return last part entered
        '
        '   Check for request for entire file
        '
        If TbEntry.Text = "?" Then                                           ' Request for all
            l_strSQL = "SELECT * FROM Stock ORDER BY [PartNo]"
            TbEntry.ForeColor = Color.MidnightBlue
        Else
            ' The ? here is an OleDb positional placeholder, not the show-all entry; it is filled
            ' by the single parameter added below.
            l_strSQL = "SELECT [StockID], [PartNo], [Description], [StockMin], [StockNow], [StockMax], [DateRec], [Trade], [Price] FROM Stock WHERE PartNo Like ? ORDER BY PartNo"
        End If
        '
        '   Actions
        '   Open database and read record as datatable (all records)
        '
        Dim l_Table As New DataTable

        Using myConnection As New OleDbConnection(gs_Connection)
            myConnection.Open()
            Using l_OleDbDataAdapter As New OleDbDataAdapter(l_strSQL, myConnection)
                ' This must follow the SQL choice above: the show-all query has no placeholder, so
                ' only the filtered query gets a parameter.
                If TbEntry.Text <> "?" Then
                    ' OleDb binds parameters by position and ignores the name @PartNo. The
                    ' trailing % makes a prefix match, so typing BR searches for BR% and returns
                    ' part numbers starting with BR.
                    l_OleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@PartNo", TbEntry.Text & "%")
                End If
                l_OleDbDataAdapter.Fill(l_Table)
                l_OleDbDataAdapter.Dispose()
            End Using
            myConnection.Close()
        End Using
        '
        '   Check if data returned
        '
        If l_Table.Rows.Count = 0 Then
            ' An empty result leaves here before the column setup, which would fail on columns
            ' that are not there; ShowMatches then sees zero rows.
            DgvParts.DataSource = Nothing
            Exit Sub
        End If

        With DgvParts
            ' Binding raises DataBindingComplete, which colours the rows before the column layout
            ' below is applied.
            .DataSource = l_Table                                            '   Fill DataGridView event fires for highlighting
            .Font = New Font("Microsoft San Serif", 9, FontStyle.Regular)
            .Columns("StockId").Visible = False                              ' Hide this column - not needed
            .Columns("PartNo").Width = 75
            .Columns("Description").Width = 200
            .Columns("StockMin").Width = 50
            .Columns("StockNow").Width = 50
            .Columns("StockMax").Width = 50
            .Columns("DateRec").Width = 70
            .Columns("Trade").Width = 70
            .Columns("Price").Width = 70

            .Columns("PartNo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Description").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("StockMin").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("StockNow").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("StockMax").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("DateRec").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("StockMin").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("StockNow").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("StockMax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("Trade").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The C format follows the current culture, so the currency symbol and number of
            ' decimals come from the machine's regional settings.
            .Columns("Trade").DefaultCellStyle.Format = "C"                                       '   this gives £ sign and 2 decimals
            .Columns("Price").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Price").DefaultCellStyle.Format = "C"                                       '   this gives £ sign and 2 decimals

            .Columns("PartNo").HeaderText = "Part No"                 ' Override the column names in the display column headers
            .Columns("Description").HeaderText = "Description"
            .Columns("StockMin").HeaderText = "Min Stock"
            .Columns("StockNow").HeaderText = "Stock Now"
            .Columns("StockMax").HeaderText = "Max Stock"
            .Columns("DateRec").HeaderText = "Date Rec"
            .Columns("Trade").HeaderText = "Trade"
            .Columns("Price").HeaderText = "Retail"
        End With

    End Sub

    Private Sub GetTooltips()
        '
        '   Creates the tooltips object
        '
        Dim toolTip1 As New ToolTip()

        ' Set up the delays for the Tooltips.
        toolTip1.AutoPopDelay = 5000
        toolTip1.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        toolTip1.IsBalloon = True         '      Style of tooltip balloon

        ' Set up the ToolTip text for the Buttons, TextBox and grid.
        toolTip1.SetToolTip(BtnNew, "Add a new record")
        toolTip1.SetToolTip(BtnClose, "Close this Form")
        toolTip1.SetToolTip(BtnContinue, "Go to the chosen record")
        toolTip1.SetToolTip(TbEntry, "To start, type something here!")
        toolTip1.SetToolTip(DgvParts, "Records that match the search appear here")
    End Sub

    Private Sub OpenStockForm()
        '
        '   Open Stock Form with selected part
        '
        Dim Caption As String = "OpenStockForm succeeded"        '   For error logging
        ' Rows.Count is zero when the search found nothing, because FillGrid then sets DataSource
        ' to Nothing.
        If DgvParts.Rows.Count > 0 Then
            ' From here any runtime error is passed over and execution goes on with the next
            ' statement.
            On Error Resume Next
            Dim l_Index As Integer = DgvParts.CurrentRow.Index           ' Rows and columns no longer exist after form closes
            '
            '   Reopen Stock with values
            '
            Stock.Close()

            Caption = "Set Stock values"     '   Error capture info
            ' Column 0 is read although it is hidden; it holds StockID only while StockID stays
            ' first in the select list, or first in the table for the show-all query.
            gl_StockId = DgvParts.Item(0, l_Index).Value()               ' first column contains StockId
            Stock.TbParameter1.Text = 0                                ' Send zero to Stock form - indicates no new part required
            '
            '   Open Stock form
            '
            Caption = "Show Stock Form"

            ' MdiParent is set before Show so the Stock form opens inside Main.
            Stock.MdiParent = Main
            Stock.BringToFront()
            Stock.Show()

        Else
            Caption = "No Stock record found"  '   For error logging
            MsgBox("Error - no record found")  ' Correct record should always be found so block failure
        End If
    End Sub

    ''' <summary>
    ''' Rows.Count equals the number of records only because AllowUserToAddRows is False; otherwise
    ''' the blank new row would add one.
    ''' </summary>
    Private Sub ShowMatches()
        '
        '   Displays message
        '   
        Select Case DgvParts.Rows.Count
            Case 0
                lblMatches.Text = "No matches"
                BtnContinue.Enabled = False
            Case 1
                lblMatches.Text = "1 match"
                BtnContinue.Enabled = True
            Case Is > 1
                lblMatches.Text = DgvParts.Rows.Count & " matches"
                BtnContinue.Enabled = True
        End Select
    End Sub
    Private Sub BtnClear_MouseMove(sender As Object, e As MouseEventArgs)
        '
        '   Hide semaphore
        '
        MainSelect1.Hide()                      ' remove semaphore
    End Sub

    Private Sub BtnClose_MouseMove(sender As Object, e As MouseEventArgs) Handles BtnClose.MouseMove
        '
        '   Hide semaphore
        '
        MainSelect1.Hide()                      ' remove semaphore
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnContinue_Click(sender As Object, e As EventArgs) Handles BtnContinue.Click
        OpenStockForm()
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        '
        '   Opens the Stock form when part number not found 
        '
        Stock.BringToFront()
        Stock.TbParameter1.Text = 1                        ' Send 1 to Stock form - indicates new part
        Stock.MdiParent = Main
        Stock.Show()
    End Sub

    Private Sub BtnNew_MouseMove(sender As Object, e As MouseEventArgs) Handles BtnNew.MouseMove
        '
        '   Hide semaphore
        '
        MainSelect1.Hide()      ' remove semaphore
    End Sub

    Private Sub DgvParts_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DgvParts.ColumnHeaderMouseClick
        For l_Row As Integer = 0 To DgvParts.Rows.Count - 1                '   Goes through "rows" looking for insufficient stock      
            ' Columns are read by name, StockMin and StockNow, and coloured with the same scheme
            ' as DgvParts_DataBindingComplete.
            If DgvParts.Rows(l_Row).Cells("StockNow").Value = 0 Then                                          '   Zero stock
                DgvParts.Rows(l_Row).DefaultCellStyle.BackColor = Color.Red
            ElseIf DgvParts.Rows(l_Row).Cells("StockNow").Value < DgvParts.Rows(l_Row).Cells("StockMin").Value Then   '   Check if stock less than min stock
                DgvParts.Rows(l_Row).DefaultCellStyle.BackColor = Color.Orange
            ElseIf DgvParts.Rows(l_Row).Cells("StockNow").Value = DgvParts.Rows(l_Row).Cells("StockMin").Value Then
                DgvParts.Rows(l_Row).DefaultCellStyle.BackColor = Color.Yellow
            Else
                DgvParts.Rows(l_Row).DefaultCellStyle.BackColor = Color.PaleGreen
            End If
        Next
    End Sub

    Private Sub DgvParts_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DgvParts.DataBindingComplete
        '
        '   Colours insufficient stock values
        '
        With DgvParts
            For l_Row As Integer = 0 To .Rows.Count - 1                '   Goes through "rows" looking for insufficient stock
                Select Case True
                    ' The first true case wins, so order matters: zero is tested before the
                    ' minimum, and StockNow 0 with StockMin 0 shows red, not yellow. With StockMin
                    ' 5, StockNow 3 is orange, 5 is yellow and 6 is green.
                    Case .Rows(l_Row).Cells("StockNow").Value = 0                                            '   Zero stock
                        .Rows(l_Row).DefaultCellStyle.BackColor = Color.Red

                    Case .Rows(l_Row).Cells("StockNow").Value < .Rows(l_Row).Cells("StockMin").Value         '   Low stock
                        .Rows(l_Row).DefaultCellStyle.BackColor = Color.Orange

                    Case .Rows(l_Row).Cells("StockNow").Value = .Rows(l_Row).Cells("StockMin").Value         '   Minimum stock
                        .Rows(l_Row).DefaultCellStyle.BackColor = Color.Yellow

                    Case Else                                                                                '   Sufficient stock
                        .Rows(l_Row).DefaultCellStyle.BackColor = Color.PaleGreen
                End Select
            Next
        End With

    End Sub
    Private Sub DgvParts_DoubleClick(sender As Object, e As EventArgs) Handles DgvParts.DoubleClick
        OpenStockForm()
    End Sub
    Private Sub DgvParts_MouseWheel(sender As Object, e As MouseEventArgs) Handles DgvParts.MouseWheel
        If e.Delta < 0 Then ' User is scrolling down.
            ' Each wheel step moves the current row by one instead of scrolling the view; SendKeys
            ' sends the key to whichever control has focus.
            SendKeys.Send("{DOWN}")
        Else
            SendKeys.Send("{UP}")
        End If
    End Sub

    Private Sub DgvParts_MouseMove(sender As Object, e As MouseEventArgs) Handles DgvParts.MouseMove
        '
        '   Hide semaphore
        '
        MainSelect1.Hide()                      ' remove semaphore
    End Sub

    Private Sub GroupBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupBox1.MouseMove
        '
        '   Hide semaphore
        '
        MainSelect1.Hide()                      ' remove semaphore
    End Sub

    Private Sub PartFind_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        '
        '   Hide semaphore
        '
        MainSelect1.Hide()                      ' remove semaphore
    End Sub

    ''' <summary>
    ''' Keys that are not accepted are dropped by setting e.Handled. Chr(8) is backspace; Chr(39),
    ''' the apostrophe, has its own branch though the Else would reject it too.
    ''' </summary>
    Private Sub TbEntry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbEntry.KeyPress
        '
        '   Clean up input
        '   Accept alpha, '?', digit or backspace (8). Rejects "'" and everything else.
        '
        '  Control validation (IsAlpha does its own choice of keys)
        '
        If IsAlpha(e.KeyChar, "?") <> "False" Then
            '   OK do nothing
        ElseIf Standard.IsNumeric(e.KeyChar) Then
            '   OK do nothing
        ElseIf e.KeyChar = Chr(8) Then
            '   OK do nothing (this allows delete to work)

        ElseIf e.KeyChar = Chr(39) Then
            e.Handled = True

        Else
            e.Handled = True
        End If

        '
        '   Check if first key press and if so clear default text
        '
        If InStr(TbEntry.Text, "Enter part number", CompareMethod.Binary) <> 0 Then
            TbEntry.Text = ""                      '   Clear out the initial text
            TbEntry.Select()
            TbEntry.Focus()
            lblMatches.Text = "No matches"
        End If
    End Sub

    Private Sub TbEntry_KeyUp(sender As Object, e As KeyEventArgs) Handles TbEntry.KeyUp
        '
        '   Resize grid and display message for number of matching records  
        '
        If TbEntry.Text = "" Then                  '   If entry not ok reset grid
            '
            ' Set textbox with posssible selection
            '
            TbEntry.Text = "Enter part number"
            TbEntry.Select()
            '
            '   Empty and disable the DataGridView
            '
            DgvParts.DataSource = Nothing
            BtnContinue.Enabled = False
            TbEntry.SelectionLength = Len(TbEntry.Text)

            lblMatches.Text = "No matches"
            '
        Else
            FillGrid()
            ShowMatches()
        End If

    End Sub

End Class
