' Exports customer or visit-history records from the database into a new Excel workbook, for a
' date range and a target chosen on the form. Clicking Continue runs WriteExcelFile. That method
' first asks SetEFilePath for a target path, which may prompt the user and return an empty string
' to cancel. It then asks SetQuery for the SQL, fills a DataTable through the gc_CN connection,
' writes the rows into the worksheet cell by cell, saves the workbook and releases the COM
' objects. The header-row checkbox is loaded from user settings when the form loads and written
' back when it closes.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop  'This requires the .NET tab of Browse included in Project | References...

Public Class ExcelExport
    Dim m_DA As OleDbDataAdapter
    Dim m_CB As OleDbCommandBuilder
    Dim m_Datatable As DataTable
    Dim m_RowPosition As Integer = 0
    Dim RowCounter As Integer = 0

    Private Sub ExcelExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If reading WriteHeaderRow raises an error, control jumps to L0, which warns the user and
        ' falls back to writing a header row.
        On Error GoTo L0
        chkHeaderRow.Checked = My.Settings.WriteHeaderRow
        WriteLogFile(Now & "  Export to Excel Form loaded successfully", 2, 0)

        Exit Sub
L0:
        MsgBox("The user setting WriteHeaderRow was not found!", vbExclamation)
        chkHeaderRow.Checked = True
        WriteLogFile(Now & "  Export to Excel Form loaded successfully", 2, 0)

    End Sub
    ''' <summary>
    ''' Returns True only if both opens succeed; any exception gives False. The first open needs
    ''' read access. The second needs read-write with no sharing, so it fails while another process,
    ''' such as Excel, holds the file open.
    ''' </summary>
    Private Function HasAccess(ltFullPath As String)
        Try
            ' open the file at the end of the path
            Using stream As New IO.StreamReader(ltFullPath)
                stream.Close()
            End Using
            Using stream As System.IO.FileStream = System.IO.File.Open(ltFullPath, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                stream.Close() ' close the file at the end of the path
                Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Releases an Excel COM reference and then forces a garbage collection whether or not the
    ''' release threw.
    ''' </summary>
    Private Sub ReleaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the workbook path as RootFolder\Reports\MergeFile.xls, asking the user before
    ''' creating the folder or overwriting the file. Returns an empty string whenever the export
    ''' should stop, and WriteExcelFile tests for that with Len.
    ''' </summary>
    Private Function SetEFilePath()
        Dim ltRootFolder As String
        ' Two spaces is the default the registry read returns when the value is missing, so the
        ' next test treats it as "not configured".
        ltRootFolder = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "RootFolder", "  ")
        If (ltRootFolder = "  ") Then
            AutohideMsg("Local Folder '" & ltRootFolder & "' not defined in Options - " & vbCrLf & "please create it and retry", 0)
            lblStatus.Text = "Operation abandoned"
            Return ""
        End If

        ' This avoids a doubled separator: "C:\Data\" and "C:\Data" both become "C:\Data\Reports".
        If (Microsoft.VisualBasic.Strings.Right(ltRootFolder, 1) = "\") Then
            ltRootFolder &= "Reports"
        Else
            ltRootFolder &= "\Reports"
        End If

        If Not System.IO.Directory.Exists(ltRootFolder) Then
            If MsgBox("Local Folder '" & ltRootFolder & "'not defined in Options - " & vbCrLf & "create specified folder?", vbYesNo, "Problem") = vbYes Then
                System.IO.Directory.CreateDirectory(ltRootFolder)
            Else
                lblStatus.Text = "Operation abandoned"
                AutohideMsg("Operation cancelled", 0)
                Return ""
            End If
        End If

        ltRootFolder &= "\MergeFile.xls"

        If System.IO.File.Exists(ltRootFolder) Then
            If MsgBox(ltRootFolder & " already exists - overwrite?", MsgBoxStyle.YesNo, "Question") = vbYes Then
                If (HasAccess(ltRootFolder) = True) Then
                    ' The existing file is deleted just before SaveAs, so SaveAs never meets a file
                    ' already at this path.
                    Return ltRootFolder
                Else
                    AutohideMsg("Target file exists and is locked - Is it open?" & vbCrLf & "Please fix and retry.", 0)
                    Return ""
                End If
            Else
                AutohideMsg("Operation cancelled", 0)
                Return ""
            End If
        Else
            Return ltRootFolder
        End If
    End Function
    ''' <summary>
    ''' Returns the SELECT for the chosen target, filtered on the date pickers. Any target other
    ''' than Customer or History leaves the query empty.
    ''' </summary>
    Private Function SetQuery()
        Dim ltQuery As String = ""
        ' Taking .Date drops the pickers' time of day, so each bound is midnight of the chosen
        ' day.
        Dim ldStartDate As Date = dtpStartDate.Value.Date
        Dim ldENDDate As Date = dtpEndDate.Value.Date
        If (CmbTarget.Text = "Customer") Then
            ' Dates go into the SQL as #yyyy/MM/dd# literals, which does not depend on the
            ' machine's regional date order.
            ltQuery = "SELECT FirstName, LastName, Address1, Address2, Address3, City, County, Postcode, Phone, Mobile, email, DateLastContact FROM Customer WHERE DateLastContact >= #" & Format(ldStartDate, "yyyy/MM/dd") & "# AND DateLastContact <= #" & Format(ldENDDate, "yyyy/MM/dd") & "# ORDER BY LastName"
        ElseIf (CmbTarget.Text = "History") Then
            ltQuery = "SELECT [LastName], [VisitDate], [VisitTime], [Type], [Title], [Description] FROM History WHERE VisitDate >= #" & Format(ldStartDate, "yyyy/MM/dd") & "# AND VisitDate <= #" & Format(ldENDDate, "yyyy/MM/dd") & "# ORDER BY VisitDate"
        Else

        End If
        Return ltQuery
    End Function
    ''' <summary>
    ''' Resolves the path before running the query, so a cancelled or locked target stops the export
    ''' before any data is read. Each early Exit Sub returns before the save and the COM cleanup.
    ''' </summary>
    Private Sub WriteExcelFile()
        Dim xlApp As New Excel.Application
        Dim eFilePath As String

        eFilePath = SetEFilePath()
        If Len(eFilePath) = 0 Then
            Exit Sub
        End If

        Dim objXLApp As Excel.Application
        Dim objWBk As Excel.Workbook
        Dim objWSh As Excel.Worksheet

        ' The workbook, the sheet and all writes go through this late-created instance;
        ' ActiveSheet is the first sheet of the new workbook.
        objXLApp = CreateObject("Excel.Application")
        objWBk = objXLApp.Workbooks.Add
        objWSh = objXLApp.ActiveSheet

        Dim ltQuery As String
        ltQuery = SetQuery()

        Dim iRow As Integer = 0

        Dim ExcelRowCounter As Integer = 1
        Dim ltResultSet As New DataTable
        Dim ltDA As OleDbDataAdapter

        ' The adapter uses the command to fill ltResultSet. The Using block disposes the command
        ' once the table holds the rows.
        Using ltCmd As OleDbCommand = New OleDbCommand(ltQuery, gc_CN)
            ltDA = New OleDbDataAdapter(ltCmd)
            ltDA.Fill(ltResultSet)
        End Using

        If (ltResultSet.Rows.Count = 0) Then
            MsgBox("Query returned no results!", vbCritical)
            lblStatus.Text = "No data found"
            Exit Sub
        Else
            If (CmbTarget.Text = "Customer") Then
                ' The header takes row 1 and moves data down a row. With the header on and three
                ' result rows, the data fills rows 2 to 4; with it off, rows 1 to 3.
                If (chkHeaderRow.Checked = True) Then
                    objWSh.Cells(1, 1) = "First Name"
                    objWSh.Cells(1, 2) = "Last Name"
                    objWSh.Cells(1, 3) = "Address 1"
                    objWSh.Cells(1, 4) = "Address 2"
                    objWSh.Cells(1, 5) = "Address 3"
                    objWSh.Cells(1, 6) = "City"
                    objWSh.Cells(1, 7) = "County"
                    objWSh.Cells(1, 8) = "Postcode"
                    objWSh.Cells(1, 9) = "Phone"
                    objWSh.Cells(1, 10) = "Mobile"
                    objWSh.Cells(1, 11) = "email"
                    objWSh.Cells(1, 12) = "Last Contact"
                    ExcelRowCounter += 1
                End If
                ' rw is not read. iRow indexes the table from 0 while ExcelRowCounter tracks the
                ' sheet row, and both advance by one per record.
                For Each rw In ltResultSet.Rows
                    lblStatus.Text = "Processing row " & ExcelRowCounter
                    objWSh.Cells(ExcelRowCounter, 1) = ltResultSet.Rows(iRow)("FirstName")
                    objWSh.Cells(ExcelRowCounter, 2) = ltResultSet.Rows(iRow)("LastName")
                    objWSh.Cells(ExcelRowCounter, 3) = ltResultSet.Rows(iRow)("Address1")
                    objWSh.Cells(ExcelRowCounter, 4) = ltResultSet.Rows(iRow)("Address2")
                    objWSh.Cells(ExcelRowCounter, 5) = ltResultSet.Rows(iRow)("Address3")
                    objWSh.Cells(ExcelRowCounter, 6) = ltResultSet.Rows(iRow)("City")
                    objWSh.Cells(ExcelRowCounter, 7) = ltResultSet.Rows(iRow)("County")
                    objWSh.Cells(ExcelRowCounter, 8) = ltResultSet.Rows(iRow)("PostCode")
                    objWSh.Cells(ExcelRowCounter, 9) = ltResultSet.Rows(iRow)("Phone")
                    objWSh.Cells(ExcelRowCounter, 10) = ltResultSet.Rows(iRow)("Mobile")
                    objWSh.Cells(ExcelRowCounter, 11) = ltResultSet.Rows(iRow)("email")
                    objWSh.Cells(ExcelRowCounter, 12) = ltResultSet.Rows(iRow)("DateLastContact")

                    iRow += 1
                    ExcelRowCounter += 1
                Next '=========================================================================================================
                ' AutoFit runs after every cell is filled, so column widths match the longest
                ' value written.
                objWSh.Columns.AutoFit()

            ElseIf (CmbTarget.Text = "History") Then
                If (chkHeaderRow.Checked = True) Then
                    objWSh.Cells(1, 1) = "Last Name"
                    objWSh.Cells(1, 2) = "Visit Date"
                    objWSh.Cells(1, 3) = "Visit Time"
                    objWSh.Cells(1, 4) = "Type"
                    objWSh.Cells(1, 5) = "Title"
                    objWSh.Cells(1, 6) = "Description"

                    ExcelRowCounter += 1
                End If
                For Each rw In ltResultSet.Rows
                    lblStatus.Text = "Processing row " & ExcelRowCounter
                    objWSh.Cells(ExcelRowCounter, 1) = ltResultSet.Rows(iRow)("LastName")
                    objWSh.Cells(ExcelRowCounter, 2) = ltResultSet.Rows(iRow)("VisitDate")
                    objWSh.Cells(ExcelRowCounter, 3) = ltResultSet.Rows(iRow)("VisitTime")
                    objWSh.Cells(ExcelRowCounter, 4) = ltResultSet.Rows(iRow)("Type")
                    objWSh.Cells(ExcelRowCounter, 5) = ltResultSet.Rows(iRow)("Title")
                    objWSh.Cells(ExcelRowCounter, 6) = ltResultSet.Rows(iRow)("Description")

                    iRow += 1
                    ExcelRowCounter += 1
                Next
                objWSh.Columns.AutoFit()
            Else
                AutohideMsg("Please choose standard entry in Target box and try again", 10)
                Exit Sub
            End If            '================================================================================================================
        End If

        ' The user already agreed to overwrite in SetEFilePath, and HasAccess confirmed the file
        ' was not locked, so deleting it here lets SaveAs write to a free path.
        If System.IO.File.Exists(eFilePath) Then System.IO.File.Delete(eFilePath)
        objWBk.SaveAs(eFilePath)
        ' Collecting and waiting twice lets finalizers of stray COM wrappers run before the
        ' explicit releases below.
        GC.Collect() 'Make sure to release all opened Excel procceses.
        GC.WaitForPendingFinalizers()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        ReleaseObject(objWSh)
        ' Close(False) discards changes because SaveAs has already written the file.
        objWBk.Close(False)
        ReleaseObject(objWBk)
        xlApp.Quit()
        ReleaseObject(xlApp)
        objXLApp.Quit()
        ReleaseObject(objXLApp)

        AutohideMsg("Excel file created successfully." & vbCrLf & "You can find it here: " & vbCrLf & eFilePath, 0)
        lblStatus.Text = "Operation complete"
    End Sub
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' The checkbox state is stored to My.Settings on close, and the Load handler reads it back
        ' the next time the form opens.
        If chkHeaderRow.Checked = True Then
            My.Settings.WriteHeaderRow = True
        Else
            My.Settings.WriteHeaderRow = False
        End If
        Me.Close()
    End Sub

    Private Sub cmdContinue_Click(sender As Object, e As EventArgs) Handles cmdContinue.Click
        WriteExcelFile()
    End Sub

    ''' <summary>
    ''' Changing either date resets the status text left over from a previous run to the prompt to
    ''' continue.
    ''' </summary>
    Private Sub dtpStartDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpStartDate.ValueChanged
        lblStatus.Text = "Click <Continue> to create the file"
    End Sub

    Private Sub dtpEndDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpEndDate.ValueChanged
        lblStatus.Text = "Click <Continue> to create the file"
    End Sub
End Class
