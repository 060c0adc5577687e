''' <summary>
''' Brings the tables of an OleDb database forward to the schema version held in gi_DatabaseVersion.
''' UpdateTables compares the stored version with that constant and, when the stored one is older,
''' runs each AddNNNFields step numbered above it, in ascending order, then writes the target
''' version. Each step opens its own connection from gs_Connection, runs its CREATE or ALTER
''' statements, and calls RecordVersion to write its number and the current date into the Version
''' table through SetField. CheckVersion reads DBVersion back through GetField and returns a code or
''' the stored value.
''' </summary>
Module Update
    ''' <summary>
    ''' CurrentVersion is the stored version. If it equals gi_DatabaseVersion, nothing happens. If
    ''' it is higher, only a message is shown, with no schema change and no version write. For
    ''' example, with CurrentVersion 108 and gi_DatabaseVersion 113, Add109Fields through
    ''' Add113Fields run, each after its prompt, and then ChangeVersion writes 113.
    ''' </summary>
    Public Sub UpdateTables(CurrentVersion As Long)
        If Not CurrentVersion = gi_DatabaseVersion Then
            If CurrentVersion > gi_DatabaseVersion Then
                MsgBox("Don't understand this database - please phone Alvobex for support", MsgBoxStyle.Information, "Database update")
            Else
                ' These are separate If tests, not ElseIf, so a database below 102 also passes
                ' every later test and gets every step in order. Each later step depends on tables
                ' created by earlier ones, such as History and Stock. Steps 102 and 103 run
                ' without a prompt.
                If CurrentVersion < 102 Then Add102Fields()
                If CurrentVersion < 103 Then Add103Fields()
                If CurrentVersion < 104 Then
                    ' The SystemModal box shows only an OK button, so the step runs as soon as the
                    ' user closes it. The prompt cannot cancel the step.
                    MsgBox("Ready to create History table" & vbCrLf & "Click OK to continue", MsgBoxStyle.SystemModal, "Database update")
                    Add104Fields()
                End If
                If CurrentVersion < 105 Then
                    MsgBox("Ready to add fields to Invoice table" & vbCrLf & "Click OK to continue", MsgBoxStyle.SystemModal, "Database update")
                    Add105Fields()
                End If
                If CurrentVersion < 106 Then
                    MsgBox("Ready to add fields to History table" & vbCrLf & "Click OK to continue", MsgBoxStyle.SystemModal, "Database update")
                    Add106Fields()
                End If
                If CurrentVersion < 107 Then
                    MsgBox("Ready to add field to Customer table" & vbCrLf & "Click OK to continue", MsgBoxStyle.SystemModal, "Database update")
                    Add107Fields()
                End If
                If CurrentVersion < 108 Then
                    MsgBox("Ready to add field to Customer table" & vbCrLf & "Click OK to continue", MsgBoxStyle.SystemModal, "Database update")
                    Add108Fields()
                End If
                If CurrentVersion < 109 Then
                    MsgBox("Ready to add field to Stock table" & vbCrLf & "Click OK to continue", MsgBoxStyle.SystemModal, "Database update")
                    Add109Fields()
                End If
                If CurrentVersion < 110 Then
                    MsgBox("Ready to add fields to Invoice table" & vbCrLf & "Click OK to continue", MsgBoxStyle.SystemModal, "Database update")
                    Add110Fields()
                End If
                If CurrentVersion < 111 Then
                    MsgBox("Ready to add fields to Invoice table" & vbCrLf & "Click OK to continue", MsgBoxStyle.SystemModal, "Database update")
                    Add111Fields()
                End If
                If CurrentVersion < 112 Then
                    MsgBox("Ready to add fields to History table" & vbCrLf & "Click OK to continue", MsgBoxStyle.SystemModal, "Database update")
                    Add112Fields()
                End If
                If CurrentVersion < 113 Then
                    MsgBox("Ready to add Supplier table" & vbCrLf & "Click OK to continue", MsgBoxStyle.SystemModal, "Database update")
                    Add113Fields()
                End If
                ' Writes gi_DatabaseVersion as the final stored value, whatever step number was
                ' recorded last, so the Version table ends up matching the program's constant.
                ChangeVersion()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Creates the Stock table. Open sits outside the Try, so a connection failure propagates to
    ''' UpdateTables and stops the chain. Failures of the statement or of RecordVersion are caught
    ''' and dropped, and the next step still runs.
    ''' </summary>
    Private Sub Add102Fields()
        Dim objConn As New OleDb.OleDbConnection(gs_Connection)
        objConn.Open()
        Using objCmd As New OleDb.OleDbCommand
            objCmd.Connection = objConn
            ' COUNTER is the Jet/Access auto-increment type. Here it gives Stock an automatic
            ' StockID key.
            objCmd.CommandText = "CREATE TABLE Stock ([StockID] COUNTER PRIMARY KEY, [PartNo] TEXT(50), [Description] TEXT(255), [StockMin] INTEGER, [StockNow] INTEGER, [StockMax] INTEGER, [DateRec] DATE, [Price] Currency)"
            Dim ex As Exception
            Try
                objCmd.ExecuteNonQuery()
                ' Reached only if the CREATE succeeded, so version 102 is recorded only after the
                ' table exists.
                RecordVersion(102)
            Catch ex
                Exit Try
            End Try

        End Using
        If Not objConn Is Nothing Then objConn.Dispose()
    End Sub
    ''' <summary>
    ''' Adds Title and DifferentAddress to Contact. If the first ALTER fails, the second ALTER and
    ''' RecordVersion(103) are skipped and the error is discarded.
    ''' </summary>
    Private Sub Add103Fields()
        Dim objConn As New OleDb.OleDbConnection(gs_Connection)
        objConn.Open()
        Using objCmd As New OleDb.OleDbCommand
            objCmd.Connection = objConn
            Dim ex As Exception
            Try
                objCmd.CommandText = "ALTER TABLE Contact ADD Title TEXT(20);"
                objCmd.ExecuteNonQuery()
                objCmd.CommandText = "ALTER TABLE Contact ADD DifferentAddress Bit;"
                objCmd.ExecuteNonQuery()
                RecordVersion(103)
            Catch ex
                Exit Try
            End Try
        End Using
        If Not objConn Is Nothing Then objConn.Dispose()
    End Sub
    ''' <summary>
    ''' Creates History. There is no Catch, so any failure, including Open, propagates out of
    ''' UpdateTables and skips every later step and ChangeVersion. Finally still disposes the
    ''' connection.
    ''' </summary>
    Private Sub Add104Fields()
        Dim objConn As New OleDb.OleDbConnection(gs_Connection)
        Try
        objConn.Open()
        Using objCmd As New OleDb.OleDbCommand
            objCmd.Connection = objConn
            objCmd.CommandText = "CREATE TABLE History ([CuID] INTEGER, [HistoryID] COUNTER PRIMARY KEY, [VisitDate] DATE,  [Type] TEXT(50),  [Title] TEXT(100), [Description] TEXT(255))"
            objCmd.ExecuteNonQuery()
            RecordVersion(104)
        End Using
        Finally
        If Not objConn Is Nothing Then objConn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' On Error GoTo is set after Open, so an Open failure propagates to the caller. A later
    ''' failure jumps straight to L0, which skips the remaining ALTER and RecordVersion(105) but
    ''' still disposes the connection.
    ''' </summary>
    Private Sub Add105Fields()
        Dim objConn As New OleDb.OleDbConnection(gs_Connection)
        objConn.Open()
        On Error GoTo L0
        Using objCmd As New OleDb.OleDbCommand
            objCmd.Connection = objConn
            objCmd.CommandText = "ALTER TABLE Invoice ADD COLUMN Notes TEXT(255);"
            objCmd.ExecuteNonQuery()
            objCmd.CommandText = "ALTER TABLE Invoice ADD COLUMN Comments TEXT(255);"
            objCmd.ExecuteNonQuery()
            RecordVersion(105)
        End Using
L0:
        If Not objConn Is Nothing Then
            objConn.Dispose()
            objConn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Adds DateUpdated, Flag and Lock to History, which Add104Fields created. The first failing
    ''' ALTER jumps to L0, so columns before it stay added and those after it are not.
    ''' </summary>
    Private Sub Add106Fields()
        Dim objConn As New OleDb.OleDbConnection(gs_Connection)
        objConn.Open()
        On Error GoTo L0
        Using objCmd As New OleDb.OleDbCommand
            objCmd.Connection = objConn
            objCmd.CommandText = "ALTER TABLE History ADD COLUMN DateUpdated Date;"
            objCmd.ExecuteNonQuery()
            objCmd.CommandText = "ALTER TABLE History ADD COLUMN Flag Bit;"
            objCmd.ExecuteNonQuery()
            objCmd.CommandText = "ALTER TABLE History ADD COLUMN Lock Bit;"
            objCmd.ExecuteNonQuery()
            RecordVersion(106)
        End Using
L0:
        If Not objConn Is Nothing Then
            objConn.Dispose()
            objConn = Nothing
        End If
    End Sub
    Private Sub Add107Fields()
        Dim objConn As New OleDb.OleDbConnection(gs_Connection)
        objConn.Open()
        ' With Resume Next, each failing statement is skipped and execution continues.
        ' RecordVersion(107) is therefore reached whether or not either ALTER succeeded.
        On Error Resume Next
        Using objCmd As New OleDb.OleDbCommand
            objCmd.Connection = objConn
            objCmd.CommandText = "ALTER TABLE Customer ADD COLUMN DateLastContact Date;"
            objCmd.ExecuteNonQuery()
            objCmd.CommandText = "ALTER TABLE Customer ADD COLUMN Permission Bit;"
            objCmd.ExecuteNonQuery()
            RecordVersion(107)
        End Using
        If Not objConn Is Nothing Then
            objConn.Dispose()
            objConn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Adds a single Stop bit column to Customer. Under Resume Next, version 108 is recorded even
    ''' if the ALTER fails.
    ''' </summary>
    Private Sub Add108Fields()
        Dim objConn As New OleDb.OleDbConnection(gs_Connection)
        objConn.Open()
        On Error Resume Next
        Using objCmd As New OleDb.OleDbCommand
            objCmd.Connection = objConn
            objCmd.CommandText = "ALTER TABLE Customer ADD COLUMN Stop Bit;"
            objCmd.ExecuteNonQuery()
            RecordVersion(108)
        End Using
        If Not objConn Is Nothing Then
            objConn.Dispose()
            objConn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Adds a Trade currency column to the Stock table from Add102Fields. The error handling
    ''' matches Add107Fields.
    ''' </summary>
    Private Sub Add109Fields()
        Dim objConn As New OleDb.OleDbConnection(gs_Connection)
        objConn.Open()
        On Error Resume Next
        Using objCmd As New OleDb.OleDbCommand
            objCmd.Connection = objConn
            objCmd.CommandText = "ALTER TABLE Stock ADD COLUMN Trade Currency;"
            objCmd.ExecuteNonQuery()
            RecordVersion(109)
        End Using
        If Not objConn Is Nothing Then
            objConn.Dispose()
            objConn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Adds four 50-character Custom columns to Invoice. Each ALTER succeeds or fails on its own,
    ''' so a partial set is possible, and version 110 is recorded in either case.
    ''' </summary>
    Private Sub Add110Fields()
        Dim objConn As New OleDb.OleDbConnection(gs_Connection)
        objConn.Open()
        On Error Resume Next
        Using objCmd As New OleDb.OleDbCommand
            objCmd.Connection = objConn
            objCmd.CommandText = "ALTER TABLE Invoice ADD COLUMN Custom1 text(50);"
            objCmd.ExecuteNonQuery()
            objCmd.CommandText = "ALTER TABLE Invoice ADD COLUMN Custom2 text(50);"
            objCmd.ExecuteNonQuery()
            objCmd.CommandText = "ALTER TABLE Invoice ADD COLUMN Custom3 text(50);"
            objCmd.ExecuteNonQuery()
            objCmd.CommandText = "ALTER TABLE Invoice ADD COLUMN Custom4 text(50);"
            objCmd.ExecuteNonQuery()
            RecordVersion(110)
        End Using
        If Not objConn Is Nothing Then
            objConn.Dispose()
            objConn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Adds InvTitle (10 characters) and Template (50 characters) to Invoice, following the same
    ''' Resume Next pattern.
    ''' </summary>
    Private Sub Add111Fields()
        Dim objConn As New OleDb.OleDbConnection(gs_Connection)
        objConn.Open()
        On Error Resume Next
        Using objCmd As New OleDb.OleDbCommand
            objCmd.Connection = objConn
            objCmd.CommandText = "ALTER TABLE Invoice ADD COLUMN InvTitle text(10);"
            objCmd.ExecuteNonQuery()

            objCmd.CommandText = "ALTER TABLE Invoice ADD COLUMN Template text(50);"
            objCmd.ExecuteNonQuery()
            RecordVersion(111)
        End Using
        If Not objConn Is Nothing Then
            objConn.Dispose()
            objConn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Adds LastName and Voucher to History. Both are attempted and 112 is recorded regardless of
    ''' their outcome.
    ''' </summary>
    Private Sub Add112Fields()
        Dim objConn As New OleDb.OleDbConnection(gs_Connection)
        objConn.Open()
        On Error Resume Next
        Using objCmd As New OleDb.OleDbCommand
            objCmd.Connection = objConn
            objCmd.CommandText = "ALTER TABLE History ADD COLUMN LastName text(100);"
            objCmd.ExecuteNonQuery()
            objCmd.CommandText = "ALTER TABLE History ADD COLUMN Voucher bit;"
            objCmd.ExecuteNonQuery()
            RecordVersion(112)
        End Using
        If Not objConn Is Nothing Then
            objConn.Dispose()
            objConn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Creates Supplier with an auto-increment SUID key, then adds a SuID integer column to both
    ''' Contact and History. The first failure propagates, which skips the remaining statements and
    ''' RecordVersion(113). Finally disposes the connection either way.
    ''' </summary>
    Private Sub Add113Fields()
        Dim objConn As New OleDb.OleDbConnection(gs_Connection)
        Try
        objConn.Open()
        Using objCmd As New OleDb.OleDbCommand
            objCmd.Connection = objConn
            objCmd.CommandText = "CREATE TABLE Supplier ([SUID] COUNTER PRIMARY KEY, [Title] TEXT(10),  [FirstName] TEXT(50),  [LastName] TEXT(50), [Company] TEXT(100), [Phone] TEXT(20), [Mobile] TEXT(20), [email] TEXT(100), [OurRef] TEXT(20), [DateCreated] DATE, [CreatedBy] TEXT(30), [FolderPath] TEXT(100), [Address1] TEXT(100), [Address2] TEXT(100), [Address3] TEXT(100), [City] TEXT(100), [County] TEXT(100), [Postcode] TEXT(12), [SendTo] INTEGER, [SNotes] TEXT(100), [DateUpdated] DATE, [DateLastContact] DATE, [Website] TEXT(100))"
            objCmd.ExecuteNonQuery()
            objCmd.CommandText = "ALTER TABLE Contact ADD COLUMN SuID Integer;"
            objCmd.ExecuteNonQuery()
            objCmd.CommandText = "ALTER TABLE History ADD COLUMN SuID Integer;"
            objCmd.ExecuteNonQuery()
            RecordVersion(113)
        End Using
        Finally
        If Not objConn Is Nothing Then
            objConn.Dispose()
            objConn = Nothing
        End If
        End Try

    End Sub

    Private Sub ChangeVersion()
        RecordVersion(gi_DatabaseVersion)
    End Sub

    ''' <summary>
    ''' Both SetField calls use the same query on the Version table, so they write into whatever row
    ''' that query returns. DBVersion is stored as text, for example "110".
    ''' </summary>
    Private Sub RecordVersion(ByVal DBVersion As Long)
        Dim s_SQL As String = "SELECT * FROM [Version]"
        SetField(s_SQL, "DBVersion", CStr(DBVersion), False, False)
        ' Keeps the first ten characters of the culture-formatted current date, without the time.
        SetField(s_SQL, "DBDate", Left(Now.ToShortDateString(), 10), False, False)
    End Sub


    ''' <summary>
    ''' The return type is undeclared, so the result is an Object. GetField is called again for each
    ''' test, re-reading DBVersion each time. A stored "-100" or "-200" is returned as that number.
    ''' A value equal to gi_DatabaseVersion gives 0, through VB's string-to-number comparison.
    ''' Otherwise the raw string is returned, so with a stored "110" and a constant of 113 the
    ''' result is "110".
    ''' </summary>
    Public Function CheckVersion()
        Dim s_SQL As String = "SELECT * FROM Version"
        If GetField(s_SQL, "DBVersion", "string", False) = "-100" Then
            CheckVersion = -100
        ElseIf GetField(s_SQL, "DBVersion", "string", False) = "-200" Then
            CheckVersion = -200
        ElseIf gi_DatabaseVersion = GetField(s_SQL, "DBVersion", "string", False) Then
            CheckVersion = 0
        Else
            CheckVersion = GetField(s_SQL, "DBVersion", "string", False)
        End If

    End Function
End Module
