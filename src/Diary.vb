' Loads every diary record through OleDb, ordered by date and person, and collapses each run of
' consecutive records sharing a date and person into one grid row holding that run's count.
' LoadData reads the table and detects where runs break, FlexWrite appends one row per run, and
' NumberGrid then numbers the rows in column 0. The mGridRow and blnUpdatingGrid fields are shared
' state that LoadData resets or guards on each call, and the tab handlers only change the status
' text.
Imports System.Data.OleDb
Public Class Diary
    Private mStartDate, mEndDate As String

    ''' <summary>
    ''' Index of the last grid row written, where -1 means none; FlexWrite advances it before
    ''' writing and LoadData resets it.
    ''' </summary>
    Private mGridRow As Integer = -1

    Private m_DA As OleDbDataAdapter
    Private m_CB As OleDbCommandBuilder

    Private ShowFilter As Integer

    ''' <summary>
    ''' Guards LoadData against re-entry, since its DoEvents calls can run queued events that
    ''' trigger another load.
    ''' </summary>
    Private blnUpdatingGrid As Boolean = False
    ''' <summary>
    ''' Counts rows written by FlexWrite and is never reset here, so it keeps adding up across
    ''' reloads.
    ''' </summary>
    Private DisplayCounter As Integer


    Private Sub Diary_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadData()

    End Sub


    ''' <summary>
    ''' Tab is late-bound, so the grid members are resolved at run time. Each cell goes through a
    ''' begin, commit and end edit cycle, and column 0 is left for NumberGrid.
    ''' </summary>
    Private Sub FlexWrite(DateAppt As String, TimeAppt As String, Person As String, DateUpdated As Date, Count As Integer, Tab As Object)
        Dim strTest As String = ""
        Static strLastEntry As String = ""

        mGridRow += 1
        ' Growing RowCount creates the new row; on the first write it sets RowCount to 1, which
        ' drops rows left from a previous load.
        Tab.RowCount = mGridRow + 1

        DisplayCounter += 1

        With Tab
            .CurrentCell = .Rows(mGridRow).Cells(1)
            .BeginEdit(True)
            .CurrentCell.Value = DateAppt
            .CommitEdit(True)
            .EndEdit()

            .CurrentCell = .Rows(mGridRow).Cells(2)
            .BeginEdit(True)
            .CurrentCell.Value = TimeAppt
            .CommitEdit(True)
            .EndEdit()

            .CurrentCell = .Rows(mGridRow).Cells(3)
            .BeginEdit(True)
            .CurrentCell.Value = Person
            .CommitEdit(True)
            .EndEdit()

            .CurrentCell = .Rows(mGridRow).Cells(4)
            .BeginEdit(True)
            .CurrentCell.Value = DateUpdated
            .CommitEdit(True)
            .EndEdit()

            .CurrentCell = .Rows(mGridRow).Cells(5)
            .BeginEdit(True)
            .CurrentCell.Value = Count
            .CommitEdit(True)
            .EndEdit()

            .CurrentCell = .Rows(mGridRow).Cells(1)
            ' After the values are written, the date cell is tinted pink and the time and person
            ' cells lime.
            .CurrentCell.Style.BackColor = Color.FromArgb(245, 177, 177)

            Dim line As Integer
            For line = 2 To 3
                .CurrentCell = .Rows(mGridRow).Cells(line)
                .CurrentCell.Style.BackColor = Color.Lime
            Next
        End With

    End Sub

    Private Sub LoadData()

        ' A call made while a load is running returns at once instead of rebuilding the grid
        ' twice.
        If blnUpdatingGrid = True Then Exit Sub

        Application.DoEvents()
        blnUpdatingGrid = True
        Try

        Dim dtResults As New DataTable
        Dim strCommand As String = "SELECT [DateAppt], [TimeAppt], [Person], [Data], [RRef], [DateUpdated], [BackColour], [CUId] FROM Diary Order BY DateAppt, Person"
        Dim FlexDate As Date
        Dim FlexRow As Integer = 0
        Dim FlexItem As Integer = 0
        Dim FlexPerson As String = ""

        mGridRow = -1

        dgvReport.Refresh()

        'Fill datatable
        Using oleCon As New OleDb.OleDbConnection(Start.gs_Connection)
            oleCon.Open()
            Using oleDA As New OleDb.OleDbDataAdapter(strCommand, oleCon)
                oleDA.Fill(dtResults)
                oleDA.Dispose()
            End Using
            oleCon.Close()
        End Using

        ' An empty table skips all writes, so Rows(0) is never read.
        If dtResults.Rows.Count > 0 Then
            ' FlexPerson starts empty, so the first record nearly always opens a new run; FlexItem
            ' starts at 0, so either branch leaves it at 1 after that record.
            FlexDate = Trim(dtResults.Rows(0)("DateAppt").ToString)
            For Each dr As DataRow In dtResults.Rows

                With dtResults
                    ' Rows are read by the FlexRow index, not by dr, so that a run break can look
                    ' back at the previous row.
                    If FlexDate = Trim(dtResults.Rows(FlexRow)("DateAppt").ToString) And FlexPerson = Trim(dtResults.Rows(FlexRow)("Person").ToString) Then
                        FlexItem += 1
                    Else
                        If FlexRow > 0 Then
                            ' The finished run is written using the values of its last record,
                            ' FlexRow - 1. For example, with (D1,A), (D1,A), (D1,B), reaching the
                            ' third record writes the second record with a count of 2.
                            FlexWrite(Trim(.Rows(FlexRow - 1).Item("DateAppt")), _
                                      Trim(.Rows(FlexRow - 1).Item("TimeAppt")), _
                                      Trim(.Rows(FlexRow - 1).Item("Person")), _
                                      Trim(.Rows(FlexRow - 1).Item("DateUpdated")), _
                                      FlexItem, dgvReport)
                        End If
                        FlexItem = 1
                        FlexDate = Trim(dtResults.Rows(FlexRow)("DateAppt").ToString)
                        FlexPerson = Trim(dtResults.Rows(FlexRow)("Person").ToString)
                    End If
                End With
                FlexRow += 1
            Next

            With dtResults
                'Write last line
                FlexWrite(Trim(.Rows(FlexRow - 1).Item("DateAppt")), _
                          Trim(.Rows(FlexRow - 1).Item("TimeAppt")), _
                          Trim(.Rows(FlexRow - 1).Item("Person")), _
                          Trim(.Rows(FlexRow - 1).Item("DateUpdated")), _
                          FlexItem, dgvReport)
            End With
            ' Reports database records, not grid rows, so this can exceed the number of rows
            ' shown.
            lblStatus.Text = " Results complete - " & dtResults.Rows.Count & " records found."
        Else
            dgvReport.Rows.Clear()
            lblStatus.Text = " Results complete - 0 records found."
        End If
        Me.Refresh()

        dtResults.Dispose()
        dtResults = Nothing
        ' Numbering runs inside the Try, so the Finally block clears the guard even if the load
        ' fails.
        NumberGrid(dgvReport)

        Finally
        ' Clearing the flag in Finally keeps a failed load from blocking every later call.
        blnUpdatingGrid = False
        End Try

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Writes 1-based row numbers into column 0 of each row in order; any failure is logged and not
    ''' rethrown.
    ''' </summary>
    Private Sub NumberGrid(objGrid As Object)

        Try
            Dim intCounter As Integer = 0
            Dim dr As DataGridViewRow
            With objGrid
                For Each dr In objGrid.Rows
                    .CurrentCell = .Rows(intCounter).Cells(0)
                    .BeginEdit(True)
                    .CurrentCell.Value = intCounter + 1
                    .CommitEdit(True)
                    .EndEdit()
                    intCounter += 1

                Next
            End With

        Catch ex As Exception
            Standard.WriteLogFile(Now & "  Error in SetControlBoxes procedure", 2, 1)
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Click and Enter set the same text, so the status updates however the tab is reached.
    ''' </summary>
    Private Sub TpAgenda_Click(sender As Object, e As EventArgs) Handles TpAgenda.Click

        lblStatus.Text = "Viewing the Agenda"
    End Sub

    Private Sub TpAgenda_Enter(sender As Object, e As EventArgs) Handles TpAgenda.Enter

        lblStatus.Text = "Viewing the Agenda"
    End Sub

    Private Sub TpDay_Click(sender As Object, e As EventArgs) Handles TpDay.Click

        lblStatus.Text = "Viewing events for <Date>"
    End Sub

    Private Sub TpDay_Enter(sender As Object, e As EventArgs) Handles TpDay.Enter

        lblStatus.Text = "Viewing events for <Date>"
    End Sub

    Private Sub TpMonth_Click(sender As Object, e As EventArgs) Handles TpMonth.Click

        lblStatus.Text = "Viewing events for <Month>"
    End Sub

    Private Sub TpMonth_Enter(sender As Object, e As EventArgs) Handles TpMonth.Enter

        lblStatus.Text = "Viewing events for <Month>"
    End Sub

    Private Sub TpWeek_Click(sender As Object, e As EventArgs) Handles TpWeek.Click

        lblStatus.Text = "Viewing eventss for week ending <Week>"
    End Sub

    Private Sub TpWeek_Enter(sender As Object, e As EventArgs) Handles TpWeek.Enter

        lblStatus.Text = "Viewing eventss for week ending <Week>"
    End Sub
End Class
