' Shared helpers for the whole program. The OLE DB wrappers open a connection, fill a DataTable
' from caller SQL and hand back a count, a first-row field or combo items. The business-day
' routines step one day at a time and ask IsWeekendDate, then IsHolidayDate, which costs one
' database query per weekday checked. Most failure paths end in WriteLogFile with error mode 1,
' which appends to the error file, tries to mail it through SendErrorLog and often shows a message
' box. State is shared through globals kept elsewhere (connection strings, paths, gb_Restart,
' gc_Action), and Restart must set gb_Restart before calling EndProgram so the backup prompt is
' skipped.
Imports System.IO
Imports System.Data.OleDb
Imports System.Globalization
Imports System.Net.Mail
Imports System.Text.RegularExpressions
Module Standard

    Public Function AutoCaps(Target As String)
        ' ToTitleCase leaves words that are entirely upper case unchanged, so "mary ANN" becomes
        ' "Mary ANN", not "Mary Ann".
        Return CultureInfo.CurrentCulture.TextInfo.ToTitleCase(Target)
    End Function

    ''' <summary>
    ''' Queues the message as a new row (text, interval) in the main form's DgvAutotext grid and
    ''' then brings the Message form forward; an omitted or zero interval is stored as 0, while
    ''' EndProgram passes -1.
    ''' </summary>
    Public Sub AutohideMsg(Msg As String, Optional Interval As Integer = 0)
        ' Any failure, such as the main form's grid not existing yet, is skipped silently and the
        ' remaining steps still run.
        On Error Resume Next
        Dim dgvMsg As DataGridView
        dgvMsg = Main.DgvAutotext
        If Interval = 0 Then
            dgvMsg.Rows.Add(Msg, 0)
        Else
            If Len(Interval) = 0 Then
                dgvMsg.Rows.Add(Msg, 0)
            Else
                dgvMsg.Rows.Add(Msg, Interval)
            End If
        End If
        dgvMsg = Nothing
        ' TopMost keeps the message window above the other program windows while it is shown.
        Message.TopMost = True
        Message.Show()
    End Sub

    '**
    'General encryption routine
    '**
    Public Function Crypt(Text As String) As String
        ' Each character code below 128 gets 128 added and each above 128 gets 128 taken away, so
        ' running Crypt twice restores the text: "A" (65) becomes Chr(193), and 193 maps back to
        ' 65. Asc and Chr follow the current ANSI code page.
        Dim I As Integer
        Dim strN As String = ""
        For I = 1 To Len(Text) Step 1
            If Asc(Mid(Text, I, 1)) < 128 Then
                strN = Asc(Mid(Text, I, 1)) + 128
            ElseIf Asc(Mid(Text, I, 1)) > 128 Then
                strN = Asc(Mid(Text, I, 1)) - 128
            End If
            ' The Mid statement overwrites one character of the local copy in place, so the
            ' caller's string is not changed.
            Mid(Text, I, 1) = Chr(strN)
        Next
        Return Text
    End Function

    '**
    'Close down the program
    '**
    Public Sub EndProgram()
        ' Offers a backup when the registry setting asks for one, then closes the open forms and
        ' quits; only the Cancel answer stops the shutdown.
        Try
            Dim CurrentFolder As String
            CurrentFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            ' Backup name is "\SA\year-month-day dbname" under My Documents, with month and day
            ' not zero-padded (month 3 gives "3"), so one backup exists per calendar day.
            Dim BackupFolder As String = "\SA\" & Today.Year & "-" & Today.Month & "-" & Today.Day & " " & gs_DBName

            ' gb_Restart is set by Restart, so a restart closes the program without asking about
            ' backups.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "BackupOnExit", False) = True And Not gb_Restart Then
                Dim response As DialogResult = MsgBox("Click:" & vbCrLf & _
                                "<Yes> to back up now," & vbCrLf & _
                                "<No> to exit without backing up, or" & vbCrLf & _
                                "<Cancel> to stay in the program.", _
                                 MsgBoxStyle.YesNoCancel, "Backups are enabled.")
                If response = DialogResult.Yes Then
                    ' Overwrite is True, so a second exit on the same day replaces that day's
                    ' backup file.
                    My.Computer.FileSystem.CopyFile(gs_DataPath + gs_DBName, CurrentFolder + BackupFolder, True)
                    MsgBox("Database copied to backup folder:" + vbCrLf + "My Documents" + BackupFolder, MsgBoxStyle.Information, "Information")
                ElseIf response = DialogResult.Cancel Then
                    ' Cancel shows the selection form again as an MDI child of Main and returns
                    ' before any form is closed or Application.Exit runs.
                    MainSelect.MdiParent = Main
                    MainSelect.Show()
                    AutohideMsg("Action cancelled by user", -1)
                    Exit Sub
                End If

            End If


            'Close other forms in correct sequence
            For I As Integer = Application.OpenForms.Count - 1 To 1 Step -1
                Dim f As Form = Application.OpenForms(I)
                f.Close()
            Next
        Catch ex As Exception
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
        End Try

        ' Also reached after an exception in the Try, so an error during backup or closing still
        ' ends the program.
        Application.Exit()
    End Sub

    '**
    'This routine fills a combo list based on a SQL-supplied DataTable.
    '   Added <clear> parameter
    '**
    Public Function FillCombo(SQLString As String, Field As String, ControlName As ComboBox, Optional Clear As Boolean = True) As Object
        ' Result is Integer 0 when the query returns no rows, True when at least one non-empty
        ' value was found, False when all values were empty or null, and False after an error in
        ' the loop.
        Dim I As Integer = 0
        Dim blnRecord As Boolean = False
        Dim Data As String
        Dim HoldData As String = ""
        ' nTemp records the last step reached and goes into the log text so the failing step can
        ' be found.
        Dim nTemp As Integer = 1
        Dim DT As DataTable = New DataTable
        Dim DR As DataRow
        '
        Using DBConnection As New OleDbConnection(gs_Connection)
            DBConnection.Open()
            Using DA As New OleDbDataAdapter(SQLString, DBConnection)
                DA.Fill(DT)
                DA.Dispose()
            End Using
            DBConnection.Close()
        End Using
        '
        Try
            ' With Clear False the new values are appended after the items already in the combo.
            If Clear Then ControlName.Items.Clear()
            If DT.Rows.Count = 0 Then
                Return 0
            Else
                ' Rows are read through the counter I, which advances once per row in step with
                ' the loop.
                For Each DR In DT.Rows
                    If IsDBNull(DT.Rows(I)(Field)) Then
                        'do nothing
                    Else
                        nTemp = 3
                        Data = DT.Rows(I)(Field)
                        If Len(Data) > 0 Then
                            nTemp = 4
                            ' Only adjacent repeats are dropped, so the SQL needs an ORDER BY on
                            ' the field for full de-duplication: values A, A, B, A add A, B, A.
                            If HoldData <> Data Then
                                ControlName.Items.Add(DT.Rows(I)(Field))
                            End If
                            blnRecord = True
                        End If
                        nTemp = 5
                        ' HoldData follows every non-null row, including empty ones, so A, "", A
                        ' adds A twice.
                        HoldData = DT.Rows(I)(Field)
                    End If
                    I = I + 1
                Next
                Return blnRecord
            End If

        Catch ex As Exception
            WriteLogFile("Error " & nTemp & " In Standard/FillCombo. SQL = " & SQLString & "; Field = " & Field, 1, 1)
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
            Return False
        End Try

    End Function

    '**
    'This routine sanitizes key entries to avoid upsetting field routines
    '   Hard-coded sanity checks (but logic should be done with a script)
    '**
    Public Function GetChar(TargetChar As Char)
        ' Used from a key handler to capitalise the first letter after a space. The shared flag
        ' gc_Action is set by a space, cleared by backspace (Chr 8) and consumed by the next
        ' non-digit key, which is upper-cased if it is a letter. Digits leave the flag alone, so
        ' typing "a 1b" turns the b into B. The unqualified IsNumeric here resolves to this
        ' module's single-character IsNumeric.
        Dim Answer As Object = TargetChar
        'Check for sentence start and force to uppercase
        If IsNumeric(TargetChar) Then
            'do nothing but exit, allowing type
        ElseIf TargetChar = Chr(8) Then
            gc_Action = False
        ElseIf TargetChar = " " Then
            gc_Action = True
        Else
            If gc_Action = True Then
                If Char.IsLetter(TargetChar) Then Answer = Char.ToUpper(TargetChar)
                gc_Action = False
            End If
        End If
        Return Answer
    End Function

    '**
    'This procedure counts the number of instances a string appears in a field
    '**
    Public Function GetCharCount(SearchIn As String, SearchFor As String) As Integer
        ' Counts overlapping matches, because the search restarts one character after the start of
        ' each match: "aa" in "aaa" gives 2. The loop stops once a match starts at the last
        ' character. An empty SearchIn gives 0, and Nothing throws on .Length.
        Dim Offset As Integer = 1
        Dim Answer As Integer = 0

        If SearchIn.Length > 0 Then
            While InStr(Offset, SearchIn, SearchFor) > 0
                Answer += 1
                If InStr(Offset, SearchIn, SearchFor) < SearchIn.Length Then
                    Offset = InStr(Offset, SearchIn, SearchFor) + 1
                Else
                    Exit While
                End If
            End While
        End If

        Return Answer
    End Function

    '**
    'This procedure tests to see if there are records in the return
    '   Copied from TestNewEntry code
    '**
    Public Function GetCount(SQLString As String)
        ' Fetches every row of the result just to count it; the query runs outside the Try, so its
        ' errors reach the caller.
        Dim NumRecs As Integer
        Dim nTemp As Integer = 1
        Dim DT As DataTable = New DataTable
        '
        Using DBConnection As New OleDbConnection(gs_Connection)
            DBConnection.Open()
            Using DA As New OleDbDataAdapter(SQLString, DBConnection)
                DA.Fill(DT)
                DA.Dispose()
            End Using
            DBConnection.Close()
        End Using
        '
        Try
            If DT.Rows.Count > 0 Then
                nTemp = 2
                NumRecs = DT.Rows.Count
                Return NumRecs
            Else
                Return 0
            End If

        Catch ex As Exception
            WriteLogFile("Error " & nTemp & " In Standard/GetCount. SQL = " & SQLString, 1, 1)
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
            Return 0
        End Try
    End Function

    '**
    'Return a list of databases on the active SQL Server
    '**
    Public Function GetDatabaseNames(ServerName As String) As List(Of String)

        Dim ConnectionString As String
        Dim databaseNames As New List(Of String)()
        Dim I As Integer = 1
        Try
            ConnectionString = "Data Source=" & ServerName & ";Integrated Security=True"
            If Not String.IsNullOrWhiteSpace(ConnectionString) Then
                I = 2
            End If


        Catch ex As Exception
            WriteLogFile("Error " & I & " In Standard/GetDatabaseNames", 1, 1)
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
        End Try
        Return databaseNames
    End Function

    '**
    'Return date difference in weekdays
    '	Enhanced to only return positive total
    '**
    Public Function GetDateDifference(StartDate As Date, EndDate As Date)
        ' Counts the business days after StartDate up to and including EndDate: Friday to the
        ' following Monday gives 1, and an EndDate on or before StartDate gives 0.
        Dim WeekdayCount As Integer = 0
        ' Left(…, 10) turns the date into text in the current culture and keeps the first ten
        ' characters to drop the time; this needs a format whose date part is exactly ten
        ' characters, such as dd/MM/yyyy.
        StartDate = Convert.ToDateTime(Left(StartDate, 10))
        EndDate = Convert.ToDateTime(Left(EndDate, 10))
        Dim CheckDate As Date

        Dim I As Integer = 1
        Try
            If IsDate(StartDate) And IsDate(EndDate) Then
                CheckDate = StartDate
                I = 2
                While CheckDate < EndDate
                    CheckDate = CheckDate.AddDays(1)
                    ' The weekend test comes first, so Saturdays and Sundays never cost a holiday
                    ' query.
                    If IsWeekendDate(CheckDate) Then Continue While
                    If IsHolidayDate(CheckDate) Then Continue While
                    WeekdayCount = WeekdayCount + 1
                End While
                Return WeekdayCount
            Else
                I = 3
                WriteLogFile("Error " & I & " In Standard/GetDateDifference. StartDate = " & StartDate & "; Enddate = " & EndDate, 3, 1)
                AutohideMsg("Can't calculate days to appt - bad parameters.", 0)
                Return 0
            End If

        Catch ex As Exception
            WriteLogFile("Error " & I & " in Standard/GetDateDifference. StartDate = " & StartDate & "; Enddate = " & EndDate, 3, 1)
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
            Return 0
        End Try
    End Function

    Public Function GetDefaultPrinter() As String
        ' A new PrinterSettings starts out pointing at the system default printer, so its name is
        ' the default printer's name.
        Dim PrintDoc As New Printing.PrinterSettings()
        Return PrintDoc.PrinterName
    End Function

    '**
    'Return field from Table as datatable - assume first record if more than one
    '**
    Public Function GetField(SQLString As String, Field As String, Optional ResultType As String = "string", Optional Reminder As Boolean = False)
        ' Reads the first row of the result, through gs_ConnectionR when Reminder is set. Return
        ' values vary in type: Integer 0 for no row, a null field or an unrecognised ResultType;
        ' text for "string"; the raw column value for "Numeric"; and the string "0" after any
        ' exception. Callers must accept both 0 and "0".
        Dim DT As DataTable = New DataTable
        Try
            If Reminder Then
                Using DBConnection As New OleDbConnection(gs_ConnectionR)
                    DBConnection.Open()
                    Using DA As New OleDbDataAdapter(SQLString, DBConnection)
                        DA.Fill(DT)
                        DA.Dispose()
                    End Using
                    DBConnection.Close()
                End Using
            Else
                Using DBConnection As New OleDbConnection(gs_Connection)
                    DBConnection.Open()
                    Using DA As New OleDbDataAdapter(SQLString, DBConnection)
                        DA.Fill(DT)
                        DA.Dispose()
                    End Using
                    DBConnection.Close()
                End Using
            End If
            If DT.Rows.Count = 0 Then
                Return 0
            ElseIf IsDBNull(DT.Rows(0)(Field)) Then
                Return 0
            ElseIf ResultType = "string" Then
                Return DT.Rows(0)(Field).ToString
            ElseIf ResultType = "Numeric" Then
                Return DT.Rows(0)(Field)
            Else
                Return 0
            End If

        Catch ex As Exception
            Return "0"
        End Try
    End Function

    Public Function GetFileList(Folder As String)
        Dim FileNames As FileInfo()
        Dim FileI As FileInfo
        Dim FilenameList As New List(Of String)
        Dim I As Integer = 1
        Try
            Dim Dirs As DirectoryInfo = New DirectoryInfo(Folder)
            I = 2
            FileNames = Dirs.GetFiles
            I = 3
            For Each FileI In FileNames
            Next
            Return FilenameList
        Catch ex As Exception
            WriteLogFile("Error " & I & " in Standard/GetFilelist procedure: Folder = " & Folder, 3, 1)
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
            Return "Error"
        End Try
    End Function

    '**
    'Return Holiday days between start and end dates for making adjustments in interval processing
    '**
    Public Function GetHolidayDays(StartDate As Date, EndDate As Date) As Integer
        ' Counts Holiday rows whose HolidayDate lies in the inclusive range; a StartDate after
        ' EndDate returns 0 without a query, and an error is logged and also returns 0.
        Dim RecordCount As Integer
        If StartDate > EndDate Then
            Return 0
        End If
        Dim SQLString As String = "SELECT * FROM Holiday WHERE [HolidayDate] >= ? AND [HolidayDate] <= ?"
        Dim DT As DataTable = New DataTable
        Try
            Using DBConnection As New OleDbConnection(gs_Connection)
                DBConnection.Open()
                Using DA As New OleDbDataAdapter(SQLString, DBConnection)
                    ' OLE DB binds the ? markers by position, so the parameters must be added in
                    ' the order Start, End; their names are only labels.
                    DA.SelectCommand.Parameters.Add("@StartDate", OleDbType.Date).Value = StartDate
                    DA.SelectCommand.Parameters.Add("@EndDate", OleDbType.Date).Value = EndDate
                    DA.Fill(DT)
                    DA.Dispose()
                End Using
                DBConnection.Close()
            End Using
            RecordCount = DT.Rows.Count
            Return RecordCount
        Catch
            WriteLogFile("Error in Standard/GetHolidayDays procedure. Startdate = " & StartDate & "; Enddate = " & EndDate, 3, 1)
            Return 0
        End Try
    End Function

    '**
    'Return the end of a weekday interval
    '	Enhanced to accomodate holidays
    '**
    Public Function GetLastDate(StartDate As String, DayCount As Integer) As Date
        ' Moves forward from the day after StartDate until DayCount business days have been
        ' counted and returns the last one: a Friday start with DayCount 1 returns Monday, unless
        ' Monday is a holiday. DayCount 0 returns the start date itself.
        Dim WeekdayCount As Integer = 0
        Dim EndDate As Date
        Try
            Dim CheckDate As Date = Convert.ToDateTime(Left(StartDate, 10))

            While Not WeekdayCount = DayCount
                CheckDate = CheckDate.AddDays(1)
                If IsWeekendDate(CheckDate) Then Continue While
                If IsHolidayDate(CheckDate) Then Continue While
                WeekdayCount = WeekdayCount + 1
            End While
            ' The ten-character date text is converted back to Date on return, so the result
            ' carries no time of day; the error path returns Now, which does include the time.
            Return Left(CheckDate, 10)

        Catch
            WriteLogFile("Error in Standard/GetLastDate procedure. Startdate = " & StartDate & "DayCount = " & DayCount, 3, 1)
            Return Now
        End Try
    End Function

    Public Function GetQuote(Target As String)
        ' Undoes SetQuote: "it''s" becomes "it's".
        Return Target.Replace("''", "'")
    End Function

    Public Function HasFilesInFolder(folder As DirectoryInfo) As Boolean
        ' GetFiles searches only the top level of the folder, and a folder that does not exist
        ' throws.
        Return folder.GetFiles("*.*").Any
    End Function

    '**
    'Check if IsAlpha or adjacent
    '**
    Public Function IsAlpha(CharToCheck As Char, Optional Extras As String = "") As String
        ' Compares character codes: "@" (64) and "[" (91) bound A-Z, "`" (96) and "{" (123) bound
        ' a-z. Results are text labels, including the string "False". An empty Extras never
        ' matches, because InStr on an empty string returns 0.
        If CharToCheck > "@" And CharToCheck < "[" Then Return "Capital"
        If CharToCheck > "`" And CharToCheck < "{" Then Return "Lower"
        If InStr(Extras, CharToCheck) <> 0 Then Return "InString"
        Return "False"
    End Function
    '**
    'Check if IsAlphaNumeric or adjacent
    '
    '   NOTE:   This will catch blank spaces in ClickOnce.  Add <Extras> = " " to override
    '**
    Public Function IsAlphaNumeric(CharToCheck As Char, Optional Extras As String = "")
        If CharToCheck > "@" And CharToCheck < "[" Then Return "Capital"
        If CharToCheck > "`" And CharToCheck < "{" Then Return "Lower"
        ' "/" (47) and ":" (58) bound the digits 0-9.
        If CharToCheck > "/" And CharToCheck < ":" Then Return "Numeric"
        If InStr(Extras, CharToCheck) <> 0 Then Return "InString"
        Return "False"
    End Function

    Public Function IsFormOpen(frm As Form) As Boolean
        ' Compares by reference, so another open instance of the same form class does not count.
        Return Application.OpenForms.OfType(Of Form)().Contains(frm)
    End Function

    '**
    'Test a date to see if it is a holiday
    '**
    Public Function IsHolidayDate(DateToCheck As Date) As Boolean
        Dim DT As DataTable = New DataTable
        Dim DR As DataRow
        ' Holiday lookups here compare against an eight-digit yyyyMMdd text literal, unlike
        ' GetHolidayDays, which binds a Date parameter.
        Dim FindThisDate As String = Format(DateToCheck, "yyyyMMdd")
        Try
            Dim SQLString As String = "SELECT * FROM Holiday WHERE [HolidayDate] = '" & FindThisDate & "'"
            Using DBConnection As New OleDbConnection(gs_Connection)
                DBConnection.Open()
                Using DA As New OleDbDataAdapter(SQLString, DBConnection)
                    DA.Fill(DT)
                End Using
                DBConnection.Close()
            End Using
            If DT.Rows.Count = 0 Then
                Return False
            End If
            Return True
        Catch
            WriteLogFile("Error in Standard/IsHolidayDate procedure. DateToCheck = " & DateToCheck, 3, 1)
            Return False
        End Try
    End Function

    '**
    'This routine checks for the current keypress key to see if it's numeric.
    '**
    Public Function IsNumericExtended(KeyChar As Char) As Boolean
        Dim acceptableChars As String = "0123456789. "
        ' Returns True when the key is not a digit, a period, a space or backspace (code 8), which
        ' fits setting e.Handled in a KeyPress handler to reject the key.
        If acceptableChars.IndexOf(KeyChar) = -1 And Not Asc(KeyChar) = 8 Then
            Return True
        Else
            Return False
        End If
    End Function

    '**
    'Check if IsNumeric or adjacent
    '**
    Public Function IsNumeric(CharToCheck As Char) As Boolean
        ' Accepts one character 0-9 only. Inside this module it hides the VB runtime IsNumeric,
        ' which is why IsNumeric2 calls the runtime version by its full name.
        If CharToCheck > "/" And CharToCheck < ":" Then Return True
        Return False
    End Function

    '** Returns true if this is a number or has at most one set of numbers separated by a space.
    Public Function IsNumeric2(Input As String) As Boolean
        If String.IsNullOrWhiteSpace(Input) Then Return False
        If Microsoft.VisualBasic.Information.IsNumeric(Input) Then Return True
        ' "12 34" splits into two numeric parts and passes; "12  34" (two spaces) gives three
        ' parts and fails, and so does "12 ab".
        Dim nums() As String = Input.Split(" "c)
        If Not nums.Length = 2 Then Return False
        Return Microsoft.VisualBasic.Information.IsNumeric(nums(0)) AndAlso Microsoft.VisualBasic.Information.IsNumeric(nums(1))
    End Function

    Public Function IsProcessRunning(ByVal sProcessName As String) As Boolean
        Dim bResult As Boolean = False
        Try
            ' GetProcessesByName takes the process name without ".exe"; any exception falls
            ' through and returns False.
            Dim p() As Process = Process.GetProcessesByName(sProcessName)
            If p.Length > 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            'Error handling. for example, log the exception message
        End Try
        Return bResult
    End Function

    ' The edit states of the Customer form (m_Editstate, SetMode)
    Public Enum Edit_Data
        Ready = 0
        Adding = 2
        TextChanged = 11
        Editing = 12
    End Enum

    ' IsRegexMatch modes
    Public Enum Format_String
        ''' <summary>
        ''' Only mode 1 has a name here; IsRegexMatch also accepts 2 and 3 as plain integers.
        ''' </summary>
        Phone = 1
    End Enum

    '**
    'Check that a string matches either a phone or email format. 
    '
    '	Mode 1:	Phone (no IntraOffice))
    '   	2:	Phone Exact
    ' 		3: 	Email
    '**
    Public Function IsRegexMatch(Target As String, Optional Mode As Integer = 0) As Boolean
        'check for phone
        '<key> = 0
        '	Matchstring successful: 123-234-4444 (could be enhanced to best accomodate)
        'Matchstring failed: 1234567890 12345abc 
        Dim Matchstring As String = "^[1-9]\d{2}-[1-9]\d{2}-\d{4}$"
        ' Any mode other than 1, 2 or 3 keeps the dashed pattern: "123-234-4444" matches, but
        ' "023-234-4444" fails because the first digit of each of the first two groups must be
        ' 1-9.
        If Mode = 1 Then
            '<Mode> = 1 (requires at least 5 or more digits for IntraOffice)
            'Matchstring failed: 1234567 123456789 12345abc 12345 123456
            Matchstring = "^\d{10,}$|^\d{5,}\s\d{5,}$"
        ElseIf Mode = 2 Then
            '<Mode> = 2 (just exact full length phone w/o or with internal extension)
            'Matchstring failed: 123-234-4444000 12345678 12345abc 
            Matchstring = "^\d{11}$|^\d{5,}\s\d{6}$"
        ElseIf Mode = 3 Then
            'Email    
            '   Matchstring successful: test@test.com
            Matchstring = "^[a-zA-Z0-9]*[@][a-zA-Z0-9.-]*[.][a-zA-Z0-9]*$"
        End If

        Dim testRegex As New Regex(Matchstring)
        ' Empty or Nothing targets return False without running the pattern.
        If Not String.IsNullOrEmpty(Target) Then
            Return testRegex.IsMatch(Target)
        Else
            Return False
        End If

    End Function

    '**
    'Test a date to see if it is a weekend

    Public Function IsWeekendDate(DateToCheck As Date) As Boolean
        ' DayOfWeek does not depend on culture, so this holds whatever the regional settings are.
        If DateToCheck.DayOfWeek = DayOfWeek.Saturday Or _
            DateToCheck.DayOfWeek = DayOfWeek.Sunday Then
            Return True
        Else
            Return False
        End If
    End Function

    '**
    'Test a date to see if it is a holiday and destroy the reference
    '**
    Public Function KillHolidayDate(DateToCheck As Date) As Boolean
        Dim DT As DataTable = New DataTable
        Dim DR As DataRow
        Dim Counter As Integer
        Dim FindThisDate As String = Format(DateToCheck, "yyyyMMdd")
        Try
            Dim SQLString As String = "SELECT * FROM Holiday WHERE [HolidayDate] = '" & FindThisDate & "'"
            If DT.Rows.Count = 0 Then
                Return False
            Else
                For Counter = 0 To DT.Rows.Count - 1
                    DT.Rows(Counter).Delete()
                Next
            End If
            Return True
        Catch
            WriteLogFile("Error in Standard/KillHolidayDate procedure. DateToCheck = " & DateToCheck, 3, 1)
        End Try
    End Function

    Public Function ReadTextFile(Filename As String)
        Try
            ' Returns the whole file as one string; any failure (missing file, no access) shows a
            ' message, logs in error mode so the error log is mailed, and returns "".
            Using ReadStream As StreamReader = File.OpenText(Filename)
                Dim Answer As String = ReadStream.ReadToEnd()
                Return Answer
            End Using
        Catch
            MsgBox("Error occurred in ReadTextFile - Probable missing file")
            WriteLogFile(Now & "  Error in ReadTextFile procedure", 3, 1)
            Return ""
        End Try
    End Function

    '**
    'Restart the program
    '**
    Public Sub Restart()
        ' Writes Restart.bat into the program folder; its first line starts the program executable
        ' and its second deletes the batch file itself.
        Dim restartFile As String = gs_AppPath & "\Restart.bat"
        Dim exeFile As String = gs_AppPath & "\SA"

        Dim cmdString(1) As String
        ' The vbCrLf plus WriteLine leaves a blank line between the two commands.
        cmdString(0) = "Start " & exeFile & ".exe" & vbCrLf
        cmdString(1) = "Del Restart.bat"

        Dim writer As StreamWriter = New StreamWriter(restartFile)

        For I = 0 To 1
            writer.WriteLine(cmdString(I))
        Next
        writer.Close()
        AutohideMsg("The program will now restart")
        ' Must be set before EndProgram so the backup prompt is skipped during a restart.
        gb_Restart = True
        EndProgram()
    End Sub

    '**
    'Save a new holiday date
    '**
    Public Sub SaveHolidayDate(DateToAdd As Date)
        Dim DT As DataTable = New DataTable
        Dim FindThisDate As String = Format(DateToAdd, "yyyyMMdd")
        Dim nTemp As Integer = 1
        Try
            Dim SQLString As String = "SELECT * FROM Holiday WHERE [HolidayDate] = '" & FindThisDate & "'"
            nTemp = 2
            If DT.Rows.Count > 0 Then
                Exit Sub
            End If
            Dim DR As DataRow
            DR = DT.NewRow()
            DR("HolidayDate") = DateToAdd
            DT.Rows.Add(DR)
            nTemp = 3

        Catch
            WriteLogFile("Error " & nTemp & " in Standard/SaveHolidayDate procedure", 3, 1)
        End Try
    End Sub

    '**
    'This procedure is used by WriteLogFile to mail the error log
    '**
    Private Sub SendErrorLog(LogFile As String)
        Dim I As Integer = 0
        On Error GoTo Oops
        Dim newMail As New MailMessage
        Dim smtp As New SmtpClient("smtp.gmail.com")

        newMail.From = New MailAddress("errorlog@support.example")
        newMail.To.Add("errorlog@support.example")
        newMail.Subject = "SA Error Log"
        newMail.Body = "Error Log from " & UserRef.UserID & " attached."
        ' The attachment opens the log file; WriteLogFile closes its writer before calling here so
        ' the file is complete and not locked.
        Dim MailAttach As New Attachment(LogFile)
        newMail.Attachments.Add(MailAttach)

        smtp.Port = 587
        smtp.Credentials = New System.Net.NetworkCredential("SMTP_USERNAME", "SMTP_PASSWORD")
        smtp.EnableSsl = True
        I = 1
        smtp.Send(newMail)
        newMail.Dispose()
        MessageBox.Show("Error encountered - error log sent to Alvobex successfully")
        Exit Sub
Oops:
        If newMail IsNot Nothing Then newMail.Dispose()
        ' A failure before sending, such as the log file being unreadable, asks the user to send
        ' the file by hand; a failed send is taken as a connection problem and shown through
        ' AutohideMsg.
        If I = 0 Then
            MessageBox.Show("Please send error log file (" & LogFile & ") to Dana")
        Else
            AutohideMsg("Unable to send error log to Alvobex - are you connected to the Internet?")
            Exit Sub
        End If
    End Sub

    '**
    'Set a field in an existing row from a SQL-supplied DataTable - assume first record if more than one
    '   Add validation check
    '   Use parameter to write reminder
    Public Function SetField(SQLString As String, Field As String, DataToWrite As String, Optional AddRow As Boolean = False, _
        Optional Reminder As Boolean = False)
        ' Uses the connection objects gc_CN or gc_RN rather than the connection strings; the
        ' reminder case replaces the adapter before the command builder is attached, so the
        ' builder works from the right connection.
        Dim DA As OleDbDataAdapter = New OleDbDataAdapter(SQLString, gc_CN)
        If Reminder Then
            DA = New OleDbDataAdapter(SQLString, gc_RN)
        End If
        ' The builder derives INSERT and UPDATE commands from the SELECT, so updates need the
        ' query to return the table's primary key or a unique column.
        Dim CB As OleDbCommandBuilder = New OleDbCommandBuilder(DA)
        Dim DT As DataTable = New DataTable
        Dim I As Integer = 1
        Dim Status As String = "Fill Datatable"
        Try
            Using (DA)
                DA.Fill(DT)
                Status = "Count Rows"
                ' With AddRow False and no matching row nothing is written, yet the function still
                ' returns True.
                If DT.Rows.Count = 0 Then                           'no record found
                    I = 2
                    If AddRow Then
                        Dim NewDR As DataRow
                        NewDR = DT.NewRow()
                        ' Only the named field is set in a new row; the other columns take their
                        ' defaults or null, so the table has to allow that.
                        NewDR(Field) = DataToWrite
                        DT.Rows.Add(NewDR)
                        DA.Update(DT)
                    Else
                        Status = "No row found"
                    End If
                Else
                    If AddRow Then                          'force new row
                        I = 3
                        Dim NewDR As DataRow
                        NewDR = DT.NewRow()
                        NewDR(Field) = DataToWrite
                        DT.Rows.Add(NewDR)
                        DA.Update(DT)
                    Else
                        I = 4                               'update field
                        Status = "Write Field"
                        DT.Rows(0)(Field) = DataToWrite
                        Status = "Update Datatable"
                        DA.Update(DT)
                    End If
                End If
            End Using
            Return True
        Catch
            MsgBox("SetField parameter error", MsgBoxStyle.Information, "Process Error")
            ' Status holds the last step reached, so the message and log show where the failure
            ' happened together with the field, SQL and value.
            Status &= " error in Standard/SetField" & vbCrLf & "Field = " & Field & "; SQL = " & SQLString & "; Data = " & DataToWrite
            MsgBox(Status, MsgBoxStyle.OkCancel, "Error")
            WriteLogFile(Status, 3, 1)
            Return False
        End Try
    End Function

    Public Function CreateFolder(Target As String)
        If Directory.Exists(Target) Then
            Return True
        Else
            ' CreateDirectory also creates any missing parent folders; its exceptions reach the
            ' caller, and otherwise the result is always True.
            Directory.CreateDirectory(Target)
            Return True
        End If
    End Function

    '**
    'Set a field in an existing row to null
    '**
    Public Function SetNullField(SQLString As String, Field As String)
        Dim DT As DataTable = New DataTable
        Dim Status As String = "Open Datatable"
        Try
            Status = "Fill Datatable"
            Status = "Count Rows"
            If DT.Rows.Count = 0 Then                           'no record found
                Status = "No row found"
            Else
                Status = "Write Field"
                DT.Rows(0)(Field) = DBNull.Value
                Status = "Update Datatable"
            End If
            Return True
        Catch
            Status &= " error in Standard/SetNullField" & vbCrLf & "Field = " & Field & "; SQL = " & SQLString
            WriteLogFile(Status, 3, 1)
            MessageBox.Show(Status)
            Return False
        End Try
    End Function

    Public Function SetQuote(Target As String)
        ' Doubles each single quote so the text can go inside a quoted SQL literal: "it's" becomes
        ' "it''s".
        Return Target.Replace("'", "''")
    End Function

    Public Function SQLConvert(DateToConvert As String)
        DateToConvert = Left(DateToConvert, 10)
        ' Assumes day and month come first: DD/MM/YYYY becomes YYYY-MM-DD, with the month read
        ' from characters 4-5 and the day from characters 1-2.
        Return (Right(DateToConvert, 4) & "-" & Mid(DateToConvert, 4, 2) & "-" & Left(DateToConvert, 2))
    End Function

    Public Function TestField(Filename As String, TestTable As String, Field As String)
        Return True
    End Function

    'Sample config file:
    '<?xml version="1.0" encoding="utf-8" ?>
    '<configuration>
    '    <configSections>
    '    </configSections>
    '    <connectionStrings>
    '        <add name="name" connectionString="Valid Connection String;"
    '            providerName="System.Data.ProviderName" />
    '    </connectionStrings>
    '    <startup>
    '        <supportedRuntime version="v4.0" sku=".NETFramework,Version=v4.5" />
    '    </startup>
    ' </configuration>
    Public Sub WriteConfigFile(ServerName As String, DatabaseName As String)
        ' The entry name follows the My.Settings pattern "<root
        ' namespace>.My.MySettings.<name>ConnectionString", with the database name inserted as the
        ' setting name.
        Dim ConfigFilePath As String = "        <add name=" & Chr(34) & "DSA_MAP_3.My.MySettings." & DatabaseName & "ConnectionString"""
        Dim ConnectionString As String = "            connectionString=""Data Source=" & ServerName & ";Initial Catalog=" & DatabaseName & _
                ";Integrated Security=True"""
        ' A relative file name, so the config is written in the current working directory, and
        ' StreamWriter replaces any existing file there.
        Using sw As StreamWriter = New StreamWriter("DSA MAP 3.exe.config")

            ' Write, not WriteLine, so "<configuration>" follows the XML declaration on the same
            ' line, which is still valid XML.
            sw.Write("<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & " ?>")
            sw.WriteLine("<configuration>")
            sw.WriteLine("    <configSections>")
            sw.WriteLine("    </configSections>")
            sw.WriteLine("    <connectionStrings>")
            ' Copies the placeholder entry from the sample above before the real SqlClient entry.
            sw.WriteLine("        <add name=" & Chr(34) & "name" & Chr(34) & " connectionString=" & Chr(34) & "Valid Connection String;" & Chr(34))
            sw.WriteLine("            providerName=" & Chr(34) & "System.Data.ProviderName" & Chr(34) & " />")
            sw.WriteLine(ConfigFilePath)
            sw.WriteLine(ConnectionString)
            sw.WriteLine("            providerName=" & Chr(34) & "System.Data.SqlClient" & Chr(34) & " />")
            sw.WriteLine("    </connectionStrings>")
            sw.WriteLine("    <startup>")
            sw.WriteLine("        <supportedRuntime version=" & Chr(34) & "v4.0" & Chr(34) & " sku=" & Chr(34) & ".NETFramework,Version=v4.5" & Chr(34) & " />")
            sw.WriteLine("    </startup>")
            sw.WriteLine("</configuration>")
        End Using


    End Sub

    '**
    'Write the log file - no longer zeroed out at startup to ensure program backups.  Now exists in ProgramData/SA folder
    '
    '<Message> = error message to write
    '<LogLevel> = threshold setting to write message - see LogLevelSW Enum
    '	0 = no record (not recommended)
    'High, Medium, Low = Important events
    '	Critical = Severe software failure, must be corrected
    '   Minor = Minor software failure, but limited risk
    '   Important = Potentially risky procedures that have in past, caused troubles
    '   Support = Of interest primarily for external specialist support in correcting failures
    '   Test = Procedures of interst for software testing
    '<ErrorMode> = 1= Error log, send mail; 0=Log file (do not mail)
    '**
    Public Sub WriteLogFile(Message As String, LogLevel As Integer, Optional ErrorMode As Integer = 0)
        ' Reads the threshold from the program's registry key under HKEY_CURRENT_USER; the default
        ' "0" turns off ordinary logging.
        Dim LogTolerance As Integer = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LogLevel", "0"))
        Try
            ' Error mode 1 is always written. Ordinary entries are written only when the threshold
            ' is non-zero and LogLevel is above it: with a threshold of 2, level 3 is written and
            ' levels 1 and 2 are skipped.
            If ErrorMode = 0 And (LogTolerance = 0 Or LogTolerance >= LogLevel) Then
                'Do not write if value = 0 (not recommended), higher than setting or non-essential
                Exit Sub
            End If
            Dim LogPath As String
            If ErrorMode = 0 Then
                LogPath = gs_LogFilePath
            Else
                LogPath = gs_ErrorFilePath
            End If
            ' Opens for append and creates the file if it is missing.
            Dim sw As StreamWriter = New StreamWriter(LogPath, True)

            sw.Write(Now() & "  " & Message & vbCrLf)
            sw.Close()
            ' Mailing happens after the writer is closed, so the attachment holds the new entry.
            If ErrorMode = 1 Then SendErrorLog(LogPath)
        Catch ex As Exception
            If ErrorMode = 0 Then
                MsgBox("Error writing to event log file - please advise Dana", MsgBoxStyle.Information, "Error encountered")
            Else
                MsgBox("Error writing to error log file - please advise Dana", MsgBoxStyle.Information, "Error encountered")
            End If
            Exit Sub
        End Try
    End Sub
End Module
