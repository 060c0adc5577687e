''' <summary>
''' A disability report form that counts completed History records in a chosen date range and shows
''' one grid row per group. A group is a Venue or an Assessor, picked by RadioButton1, paired with a
''' Disability. On load, SetDates fills in the current month and LoadData runs the query. The
''' matching rows are grouped by FlexWrite into the dgvReport grid, and NumberGrid then numbers the
''' rows. The Continue button checks the range, reformats the dates through SetDates and reloads the
''' grid.
''' </summary>
Public Class ReportDisability

#Region " Variable Definitions "

    ''' <summary>
    ''' Holds the query bounds as yyyy-MM-dd text, set only by SetDates, so SetDates must run before
    ''' LoadData.
    ''' </summary>
    Private mStartDate As String
    Private mEndDate As String
    ''' <summary>
    ''' Index of the last grid row written, where -1 means none. LoadData resets it, and FlexWrite
    ''' moves it forward.
    ''' </summary>
    Private mGridRow As Integer = -1
    Private m_DA As OleDb.OleDbDataAdapter
    Private m_CB As OleDb.OleDbCommandBuilder
    Private ShowFilter As Integer
    Private blnUpdatingGrid As Boolean = False
    Private DisplayCounter As Integer

#End Region

#Region " System Events "

    Private Sub ReportDisability_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetDates(False)
        LoadData()
    End Sub

#End Region

#Region " Procedures "

    ''' <summary>
    ''' Appends one result row by growing RowCount to mGridRow + 1. Because RowCount is set rather
    ''' than added to, the first write after a reset cuts the grid down to one row, which drops rows
    ''' from an earlier run. Column 0 is left for NumberGrid.
    ''' </summary>
    Private Sub FlexWrite(ByVal Venue As String, ByVal Disability As String, ByVal Count As Integer, ByVal Tab As Object)
        Static strMessage As String = ""

        mGridRow += 1
        Tab.RowCount = mGridRow + 1
        DisplayCounter += 1

        ' Write to grid
        With Tab
            .CurrentCell = .Rows(mGridRow).Cells(1)
            .BeginEdit(True)
            .CurrentCell.Value = Venue
            .CommitEdit(True)
            .EndEdit()

            .CurrentCell = .Rows(mGridRow).Cells(2)
            .BeginEdit(True)
            .CurrentCell.Value = Disability
            .CommitEdit(True)
            .EndEdit()

            .CurrentCell = .Rows(mGridRow).Cells(3)
            .BeginEdit(True)
            .CurrentCell.Value = Count
            .CommitEdit(True)
            .EndEdit()

            ' Venue or Assessor cells are shaded pink, while the Disability and count cells are
            ' shaded lime.
            .CurrentCell = .Rows(mGridRow).Cells(1)
            .CurrentCell.Style.BackColor = Color.FromArgb(245, 177, 177)

            For I = 2 To 3
                .CurrentCell = .Rows(mGridRow).Cells(I)
                .CurrentCell.Style.BackColor = Color.Lime
            Next

        End With

    End Sub

    Private Sub LoadData()
        ' Blocks a nested reload, for example from a click handled during DoEvents. The Finally
        ' block always clears the flag.
        If blnUpdatingGrid Then Exit Sub
        System.Windows.Forms.Application.DoEvents()

        blnUpdatingGrid = True
        Try

        Dim oRS As New DataTable
        Dim I As Integer = 0
        Dim strSQL As String
        Dim strV, strU, strD As String
        Dim intC As Integer = 0

        ' OleDb parameters are matched by position, not by name, so the start date must be added
        ' before the end date to fit the two ? markers.
        strSQL = "SELECT * FROM History WHERE Date >= ? AND Date <= ? AND Status = 'Complete'"

        ' Need to know which order we will be using so that the header row can be updated accordingly.
        mGridRow = -1

        If RadioButton1.Checked Then
            dgvReport.Columns(1).HeaderText = "Venue"
        Else
            dgvReport.Columns(1).HeaderText = "Assessor"
        End If

        dgvReport.Refresh()

        ' Grouping below only works if rows with equal keys are next to each other, which this
        ' ORDER BY guarantees.
        If RadioButton1.Checked Then
            strSQL &= " ORDER BY Venue, Disability"
        Else
            strSQL &= " ORDER BY Assessor, Disability"
        End If


        Using SQLcon As New OleDb.OleDbConnection(Start.gs_Connection)
            SQLcon.Open()
            Using SQLcmd As New OleDb.OleDbDataAdapter(strSQL, SQLcon)
                SQLcmd.SelectCommand.Parameters.AddWithValue("@StartDate", mStartDate)
                SQLcmd.SelectCommand.Parameters.AddWithValue("@EndDate", mEndDate)

                SQLcmd.Fill(oRS)
                SQLcmd.Dispose()
            End Using

            SQLcon.Close()
        End Using


        If oRS.Rows.Count > 0 Then

            ' Prime the value to check against
            strV = Trim(oRS.Rows(0)("Venue").ToString)
            strU = Trim(oRS.Rows(0)("Assessor").ToString)
            strD = Trim(oRS.Rows(0)("Disability").ToString)

            For Each row In oRS.Rows

                With oRS

                    If RadioButton1.Checked Then
                        ' This is a control break. While Venue and Disability match the previous
                        ' key, the count grows. When they change, the finished group is written
                        ' using row I - 1, and the new group starts at 1. Example: rows A/Deaf,
                        ' A/Deaf, A/Blind and B/Blind write A/Deaf 2 and A/Blind 1 inside the
                        ' loop.
                        If strV = Trim(oRS.Rows(I)("Venue").ToString) And strD = Trim(oRS.Rows(I)("Disability").ToString) Then
                            intC += 1
                        Else
                            FlexWrite(Trim(.Rows(I - 1)("Venue")), Trim(.Rows(I - 1)("Disability")), intC, dgvReport)
                            intC = 1
                            strV = Trim(oRS.Rows(I)("Venue").ToString)  ' Update the check variable
                            strD = Trim(oRS.Rows(I)("Disability").ToString)  ' Update the check variable
                        End If
                    Else ' By Assessor
                        If strU = Trim(oRS.Rows(I)("Assessor").ToString) And strD = Trim(oRS.Rows(I)("Disability").ToString) Then
                            intC += 1
                        Else
                            FlexWrite(Trim(.Rows(I - 1)("Assessor")), Trim(.Rows(I - 1)("Disability")), intC, dgvReport)
                            intC = 1
                            strU = Trim(oRS.Rows(I)("Assessor").ToString)  ' Update the check variable
                            strD = Trim(oRS.Rows(I)("Disability").ToString)  ' Update the check variable
                        End If
                    End If

                End With

                I += 1
            Next

            ' The loop only writes a group when the next group starts, so the last group is
            ' written here. In the example, that is B/Blind 1.
            If RadioButton1.Checked Then
                FlexWrite(oRS.Rows(I - 1)("Venue"), oRS.Rows(I - 1)("Disability"), intC, dgvReport)
            Else
                FlexWrite(oRS.Rows(I - 1)("Assessor"), oRS.Rows(I - 1)("Disability"), intC, dgvReport)
            End If

            ' The status shows the number of raw records, not the number of grid rows.
            lblStatus.Text = " Results complete - " & oRS.Rows.Count & " records found."

        Else
            ' With no results FlexWrite never runs, so the old rows have to be cleared here.
            dgvReport.Rows.Clear()
            lblStatus.Text = " Results complete - 0 records found."
        End If

        Me.Refresh()

        oRS.Dispose()
        oRS = Nothing

        NumberGrid(dgvReport)
        Finally
        blnUpdatingGrid = False
        End Try
        System.Windows.Forms.Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3 and so on into column 0 of every grid row. Any error is written to the log
    ''' file instead of being raised.
    ''' </summary>
    Private Sub NumberGrid(ByVal objGrid As Object)
        ' Number the grid records in sequence
        Dim rowIndex As Integer

        Try
            rowIndex = 0

            With objGrid
                For Each row In objGrid.Rows

                    .CurrentCell = .Rows(rowIndex).Cells(0)
                    .BeginEdit(True)
                    .CurrentCell.Value = rowIndex + 1
                    .CommitEdit(True)
                    .EndEdit()

                    rowIndex = rowIndex + 1
                Next

            End With

        Catch
            WriteLogFile(Now & "  Error in SetControlBoxes procedure", 2, 1)
        End Try

    End Sub

#End Region

#Region " Buttons "

    Private Sub SetDates(ByVal Mode As Boolean)
        ' Mode = False - When called from load sub
        ' Mode = True  - When called from user specified time period

        If Mode = False Then    ' Set default dates for start and end
            ' Default range is the current month. The start is day 1. The end is the first day of
            ' the next month minus one day, so for December it rolls into January of the next year
            ' and then back to 31 December.
            dtpStartDate.Value = CDate(Year(Now) & "-" & Month(Now) & "-01")

            If dtpStartDate.Value.Month = 12 Then
                dtpEndDate.Value = New DateTime(dtpStartDate.Value.Year + 1, 1, 1)
                dtpEndDate.Value = dtpEndDate.Value.AddDays(-1)
            Else
                dtpEndDate.Value = New DateTime(dtpStartDate.Value.Year, dtpStartDate.Value.Month + 1, 1)
                dtpEndDate.Value = dtpEndDate.Value.AddDays(-1)
            End If

        End If

        ' Runs in both modes, so values the user picked in the date pickers become the query
        ' bounds.
        mStartDate = Format(dtpStartDate.Value, "yyyy-MM-dd")
        mEndDate = Format(dtpEndDate.Value, "yyyy-MM-dd")

    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        ' Rejects an end date earlier than the start date and leaves the grid and stored dates
        ' unchanged.
        If dtpEndDate.Value < dtpStartDate.Value Then
            MsgBox("Invalid date range - please retry", MsgBoxStyle.Information, "Input error")
            dtpEndDate.Focus()
            Exit Sub
        End If

        SetDates(True)
        LoadData()

        Me.Text = "Disability Report for the period " & dtpStartDate.Value & " to " & dtpEndDate.Value

    End Sub

#End Region

End Class
