Imports System.Data.OleDb

''' <summary>
''' Shows customers with identical surname and first name one pair at a time, from a table read once
''' when the form loads.
''' </summary>
Public Class Duplicate
    Dim toolTip1 As New ToolTip
    Dim m_DA As OleDbDataAdapter
    Dim m_CB As OleDbCommandBuilder
    ' m_DataTable contains the values of the control
    Dim m_DataTable As New DataTable
    ' M_RowPosition is the current row being displayed on the form
    Dim m_RowPosition As Integer = 0
    Dim mRowNo As Integer
    Dim m_DA2 As OleDbDataAdapter
    Dim m_CB2 As OleDbCommandBuilder
    ''' <summary>
    ''' Holds only the rows fetched for deletion; m_DataTable is the one scanned for matches.
    ''' </summary>
    Dim m_DataTable2 As New DataTable

    Private Sub Duplicate_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Top = 0
        Me.Left = 240

        GetTooltips()
        ' Start at the first duplicate
        m_RowPosition = 0
        ' The table must be filled before the search, which reads it directly.
        OpenDatatable()
        FindDuplicate()

        WriteLogFile("Duplicate Form loaded successfully", 3, 0)
    End Sub

    Private Sub ClearForm()
        ' Clear the screen in preparation for the next record
        LblRecord1.Text = ""
        TbFirstName.Text = ""
        TbLastName.Text = ""
        TbAddress1.Text = ""
        TbAddress2.Text = ""
        TbAddress3.Text = ""
        TbCity.Text = ""
        TbCounty.Text = ""
        TbPostcode.Text = ""
        Lblrecord2.Text = ""
        TbFirstName2.Text = ""
        TbLastName2.Text = ""
        TbAddress12.Text = ""
        TbAddress22.Text = ""
        TbAddress32.Text = ""
        TbCity2.Text = ""
        TbCounty2.Text = ""
        TbPostcode2.Text = ""
    End Sub

    ''' <summary>
    ''' Returns True only when exactly one row with that CuID is found and deleted; zero or several
    ''' rows show a message and change nothing.
    ''' </summary>
    Private Function DeleteRow(Target As Integer)
        ' Delete the specified customer from the database

        Dim lsSQL As String = "SELECT [CuID], [FirstNAme], [LastName], [Address1], [Address2], [Address3], [City], [County], [PostCode] FROM Customer WHERE [CuID] = " & Target
        m_DA2 = New OleDbDataAdapter(lsSQL, gs_Connection)
        ' The command builder makes the DELETE from this SELECT, so the key column CuID has to
        ' stay in it.
        m_CB2 = New OleDbCommandBuilder(m_DA2)
        m_DA2.Fill(m_DataTable2)

        ' should only find one row!
        If m_DataTable2.Rows.Count = 1 Then
            Dim rowCrnr = m_DataTable2.Rows(0)
            ' Delete current row
            rowCrnr.Delete()
            ' Update data source with updated dataTable
            m_DA2.Update(m_DataTable2)
            ' The scanned table loses the row too, and the search steps back one row, so the next
            ' pair is the one the deleted row's neighbours now make.
            m_DataTable.Rows.Remove(m_DataTable.Select("CuID = " & Target)(0))
            m_RowPosition -= 1
            Return True
        ElseIf m_DataTable2.Rows.Count = 0 Then
            AutohideMsg("Database row not found)", 0)
            Return False
        Else
            AutohideMsg("Can't continue - multiple rows found", 0)
            Return False
        End If

    End Function


    Private Sub FindDuplicate()

        Dim lErrorMessage As String = ""
        Dim RowNo As Integer = 0
        Dim Firstname As String = ""
        Dim Lastname As String = ""
        Dim Firstname2 As String = ""
        Dim Lastname2 As String = ""


        Try

            Dim lCount As Integer = m_DataTable.Rows.Count

            ' A pair needs at least two rows; with zero or one the search is skipped.
            If lCount > 1 Then

                ' look for a pair of records where the Lastname and first name match
                lErrorMessage = "Show Dups"
                lErrorMessage = "Perform loop"

                ' Stops at Rows.Count - 2 because each pass also reads the following row; with 10
                ' rows the last pair checked is rows 8 and 9. Only neighbouring rows are compared,
                ' so this relies on the ORDER BY LastName, FirstName in OpenDatatable.
                For RowNo = m_RowPosition To m_DataTable.Rows.Count - 2
                    ' Get the Lastname and firstname for the first record
                    Lastname = m_DataTable.Rows(RowNo).Item("LastName").ToString
                    Firstname = m_DataTable.Rows(RowNo).Item("FirstName").ToString
                    ' Now test the next row
                    Lastname2 = m_DataTable.Rows(RowNo + 1).Item("LastName").ToString
                    Firstname2 = m_DataTable.Rows(RowNo + 1).Item("FirstName").ToString

                    ' Set before the test so m_RowPosition is left on the first row of the shown
                    ' pair, which BtnContinue then steps past.
                    m_RowPosition = RowNo   ' Where are we in the table?

                    If Lastname = Lastname2 Then
                        If Firstname = Firstname2 Then
                            ShowMatch(m_RowPosition)
                            ' stop at the first match, which stays shown even when it is the last pair
                            Exit Sub
                        End If
                    End If
                Next


                ' With no match up to the last pair (index Rows.Count - 2), the form shows a
                ' message and closes.
                If m_RowPosition >= m_DataTable.Rows.Count - 2 Then
                    ' at end of table
                    m_RowPosition = m_DataTable.Rows.Count
                    AutohideMsg("No more matches!", 0)
                    ' Closed once Load has finished: Mono fails on a form closed inside its Load.
                    BeginInvoke(New MethodInvoker(AddressOf Close))
                End If

            Else
                ' table is empty
                m_DA = Nothing
                m_DA = Nothing
                AutohideMsg("No matching records found", 0)
            End If


        Catch ex As Exception
            WriteLogFile("Error in in Duplicate/FindDuplicate" & lErrorMessage, 2, 1)
        End Try

    End Sub

    Private Sub GetTooltips()

        ' Set up the ToolTip text for the Object.
        ' 5000 milliseconds to display tooltip as the default is too short - not enough time allowed to read it!
        toolTip1.AutoPopDelay = 5000
        toolTip1.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        ' showing the ToolTip as a balloon 
        toolTip1.IsBalloon = True
        toolTip1.SetToolTip(BtnClose, "Close this Form")
        toolTip1.SetToolTip(BtnContinue, "Find the next match")
        toolTip1.SetToolTip(BtnDelete1, "Delete this record?")
        toolTip1.SetToolTip(BtnDelete2, "Delete this record?")

    End Sub

    Private Sub OpenDatatable()
        '      Fill the dataTable

        Dim sql As String = "SELECT [CuID], [FirstName], [LastName], [Address1], [Address2], [Address3], [City], [County], [PostCode] FROM Customer ORDER BY LastName, FirstName"

        ' The sort order here is what puts identical names in neighbouring rows for FindDuplicate.
        Using connection As OleDbConnection = New OleDbConnection(gs_Connection)
            connection.Open()
            Using adapter As OleDbDataAdapter = New OleDbDataAdapter(sql, connection)
                adapter.Fill(m_DataTable)
                adapter.Dispose()
            End Using
            connection.Close()
        End Using

    End Sub

    ''' <summary>
    ''' RowNo + 1 must be a valid row, so RowNo can be at most Rows.Count - 2.
    ''' </summary>
    Private Sub ShowMatch(ByVal RowNo As Integer)
        ' show first record
        LblRecord1.Text = m_DataTable.Rows(RowNo).Item("CuId").ToString
        TbFirstName.Text = m_DataTable.Rows(RowNo).Item("FirstName").ToString
        TbLastName.Text = m_DataTable.Rows(RowNo).Item("LastName").ToString
        TbAddress1.Text = m_DataTable.Rows(RowNo).Item("Address1").ToString
        TbAddress2.Text = m_DataTable.Rows(RowNo).Item("Address2").ToString
        TbAddress3.Text = m_DataTable.Rows(RowNo).Item("Address3").ToString
        TbCity.Text = m_DataTable.Rows(RowNo).Item("City").ToString
        TbCounty.Text = m_DataTable.Rows(RowNo).Item("County").ToString
        TbPostcode.Text = m_DataTable.Rows(RowNo).Item("Postcode").ToString

        ' show next record
        Lblrecord2.Text = m_DataTable.Rows(RowNo + 1).Item("CuId").ToString
        TbFirstName2.Text = m_DataTable.Rows(RowNo + 1).Item("FirstName").ToString
        TbLastName2.Text = m_DataTable.Rows(RowNo + 1).Item("LastName").ToString
        TbAddress12.Text = m_DataTable.Rows(RowNo + 1).Item("Address1").ToString
        TbAddress22.Text = m_DataTable.Rows(RowNo + 1).Item("Address2").ToString
        TbAddress32.Text = m_DataTable.Rows(RowNo + 1).Item("Address3").ToString
        TbCity2.Text = m_DataTable.Rows(RowNo + 1).Item("City").ToString
        TbCounty2.Text = m_DataTable.Rows(RowNo + 1).Item("County").ToString
        TbPostcode2.Text = m_DataTable.Rows(RowNo + 1).Item("Postcode").ToString

    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClose.Click
        m_DA = Nothing
        m_CB = Nothing
        m_DA = Nothing
        Me.Close()

    End Sub

    Private Sub BtnContinue_Click(sender As Object, e As EventArgs) Handles BtnContinue.Click
        ' move down one row
        m_RowPosition = m_RowPosition + 1
        ClearForm()
        FindDuplicate()
    End Sub

    Private Sub BtnDelete1_Click(sender As Object, e As EventArgs) Handles BtnDelete1.Click
        If MsgBox("Delete this record - are you sure?", vbYesNo, "Question") = vbYes Then
            If IsNumeric(LblRecord1.Text) AndAlso DeleteRow(LblRecord1.Text) = True Then
                AutohideMsg("Entry deleted", 0)
            Else
                ' do nothing
            End If
            ' Moves on to the next pair whether or not the delete succeeded.
            BtnContinue.PerformClick()
        Else
            AutohideMsg("Command cancelled", 0)
        End If
    End Sub

    Private Sub BtnDelete2_Click(sender As Object, e As EventArgs) Handles BtnDelete2.Click
        If MsgBox("Delete this record - are you sure?", vbYesNo, "Question") = vbYes Then
            If IsNumeric(Lblrecord2.Text) AndAlso DeleteRow(Lblrecord2.Text) = True Then
                AutohideMsg("Entry deleted", 0)
            Else
                ' do nothing
            End If
            ' Moves on to the next pair whether or not the delete succeeded.
            BtnContinue.PerformClick()
        Else
            AutohideMsg("Command cancelled", 0)
        End If
    End Sub

End Class
