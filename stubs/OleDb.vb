' Stands in for System.Data.OleDb with the Microsoft Jet 4.0 provider (Access .mdb files): Mono's
' OleDb throws NotImplementedException and Jet does not exist off Windows. The same types hand on
' to Mono.Data.Sqlite: the file named by "Data Source=" (SA.mdb, Reminder.mdb) is a SQLite database
' made from src/Data/*.sql. Only the members the program calls are here. OleDbJetSql turns the Jet
' SQL the program sends into SQLite's; parameters are bound by position, whatever their names, as
' OLE DB binds them; integer columns read as Integer, as Jet's Long Integer and AutoNumber do.
Imports System.Data.Common
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
        [Double] = 5
        [Date] = 7
        VarChar = 200
    End Enum

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private m_ConnectionString As String = ""
        Friend Inner As SqliteConnection
        ''' <summary>Jet's @@IDENTITY: the last autonumber an INSERT on this connection gave.</summary>
        Friend LastIdentity As Long

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            m_ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return m_ConnectionString
            End Get
            Set(value As String)
                m_ConnectionString = value
            End Set
        End Property

        ''' <summary>The file named by Data Source=, its Windows separators turned to /.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim m = Regex.Match(m_ConnectionString, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
                Return m.Groups(1).Value.Trim().Replace("\"c, "/"c)
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' This is a fixed text whether the connection is open or closed. The real property
                ' gives the provider's version and throws InvalidOperationException while the
                ' connection is closed.
                Return "SQLite"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            ' Jet opens only a file that is there; SQLite would make an empty one.
            Dim cn As New SqliteConnection("Data Source=" & DataSource & ";FailIfMissing=True")
            cn.Open()
            Inner = cn
        End Sub

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then Inner.Dispose()
            Inner = Nothing
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            ' Gives a SqliteTransaction rather than an OleDbTransaction. While the connection is
            ' closed, Inner is Nothing and this throws NullReferenceException, where the real
            ' connection throws InvalidOperationException.
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>The declared type of a column, or "" when the table has no such column.</summary>
        Friend Function ColumnType(table As String, column As String) As String
            Using cmd As New SqliteCommand("PRAGMA table_info([" & table & "])", Inner)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        If String.Equals(Convert.ToString(r(1)), column, StringComparison.OrdinalIgnoreCase) Then Return Convert.ToString(r(2))
                    End While
                End Using
            End Using
            Return ""
        End Function
    End Class

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private m_Connection As OleDbConnection
        Private ReadOnly m_Parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            m_Connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        ''' <summary>
        ''' Defaults to 0 and is never passed on, where the real command defaults to 30 seconds.
        ''' </summary>
        Public Overrides Property CommandTimeout As Integer
        ''' <summary>
        ''' Never read: every command runs as text, StoredProcedure and TableDirect included.
        ''' </summary>
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        ''' <summary>
        ''' Kept but never handed to SQLite. The real command throws when its connection has a
        ''' pending local transaction that the command has not been given.
        ''' </summary>
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows Property Connection As OleDbConnection
            Get
                Return m_Connection
            End Get
            Set(value As OleDbConnection)
                m_Connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return m_Connection
            End Get
            Set(value As DbConnection)
                m_Connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        ''' <summary>
        ''' Does nothing, so a running command is not stopped.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing, not even the open-connection check that the real Prepare makes.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd = ToSqlite()
                Dim n = cmd.ExecuteNonQuery()
                NoteIdentity()
                Return n
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r = ExecuteDbDataReader(CommandBehavior.Default)
                If r.Read() Then Return r.GetValue(0)
                Return Nothing
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Dim cmd = ToSqlite()
            Dim r = cmd.ExecuteReader(behavior)
            NoteIdentity()
            Return New OleDbDataReader(r, cmd)
        End Function

        ''' <summary>
        ''' The SQLite command for this Jet text. The values go in by position. Text headed for a
        ''' date column becomes a date, read in the current culture, as Jet converts it.
        ''' </summary>
        Private Function ToSqlite() As SqliteCommand
            If m_Connection Is Nothing OrElse m_Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command requires an open and available Connection.")
            End If
            Dim targets As New List(Of String)
            Dim table As String = Nothing
            Dim cmd As New SqliteCommand(OleDbJetSql.Rewrite(CommandText, m_Connection.LastIdentity, targets, table), m_Connection.Inner)
            If targets.Count > m_Parameters.Count Then
                ' The real provider reports this as an OleDbException from Jet, not as
                ' InvalidOperationException, so a Catch for OleDbException does not see it here.
                Throw New InvalidOperationException("No value given for one or more required parameters.")
            End If
            For i = 0 To targets.Count - 1
                Dim v = m_Parameters(i).Value
                ' A Value of Nothing goes in as NULL, where the real provider fails, saying the
                ' parameter has no default value.
                If v Is Nothing Then v = DBNull.Value
                Dim d As Date
                If TypeOf v Is String AndAlso targets(i) IsNot Nothing AndAlso
                        m_Connection.ColumnType(table, targets(i)).StartsWith("DATE", StringComparison.OrdinalIgnoreCase) AndAlso
                        Date.TryParse(CStr(v), CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then
                    v = d
                End If
                ' The parameter's OleDbType, DbType and Size play no part. SQLite stores the .NET
                ' value as it comes, where the real provider converts it to the declared type.
                cmd.Parameters.Add(New SqliteParameter() With {.Value = v})
            Next
            Return cmd
        End Function

        Private Sub NoteIdentity()
            If Not CommandText.TrimStart().StartsWith("INSERT", StringComparison.OrdinalIgnoreCase) Then Exit Sub
            Using cmd As New SqliteCommand("SELECT last_insert_rowid()", m_Connection.Inner)
                m_Connection.LastIdentity = CLng(cmd.ExecuteScalar())
            End Using
        End Sub
    End Class

    ''' <summary>Reads through a SQLite reader, giving 64-bit integers as Integer.</summary>
    Friend NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly m_Reader As SqliteDataReader
        Private ReadOnly m_Command As SqliteCommand

        Friend Sub New(reader As SqliteDataReader, command As SqliteCommand)
            m_Reader = reader
            m_Command = command
        End Sub

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Dim t = m_Reader.GetFieldType(ordinal)
            If t Is GetType(Long) Then Return GetType(Integer)
            Return t
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Dim v = m_Reader.GetValue(ordinal)
            If TypeOf v Is Long Then Return CInt(v)
            Return v
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim n = Math.Min(values.Length, FieldCount)
            For i = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            ' Converts whatever the column holds, so a Double or numeric text is accepted, where
            ' the real reader throws InvalidCastException unless the value is already an Int32.
            Return Convert.ToInt32(m_Reader.GetValue(ordinal))
        End Function

        Public Overrides Sub Close()
            m_Reader.Close()
            m_Command.Dispose()
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return m_Reader.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return m_Reader.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return m_Reader.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return m_Reader.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return m_Reader.RecordsAffected
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return m_Reader.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return m_Reader.NextResult()
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Return m_Reader.GetSchemaTable()
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return m_Reader.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return m_Reader.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return m_Reader.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return m_Reader.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return m_Reader.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return m_Reader.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return m_Reader.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return m_Reader.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return m_Reader.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return m_Reader.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return m_Reader.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return m_Reader.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return m_Reader.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return m_Reader.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return m_Reader.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return m_Reader.GetInt64(ordinal)
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return m_Reader.GetString(ordinal)
        End Function
    End Class

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        ''' <summary>
        ''' OleDbType and DbType are kept apart, so setting one leaves the other as it was. The real
        ''' parameter sets each from the other and infers both from Value.
        ''' </summary>
        Public Property OleDbType As OleDbType
        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly m_List As New List(Of OleDbParameter)

        Public Overloads Function Add(value As OleDbParameter) As OleDbParameter
            ' Takes Nothing, and a parameter already in another collection, without complaint; the
            ' real Add throws ArgumentNullException or ArgumentException.
            m_List.Add(value)
            Return value
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, Nothing) With {.OleDbType = oleDbType})
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Default Public Shadows Property Item(index As Integer) As OleDbParameter
            Get
                Return m_List(index)
            End Get
            Set(value As OleDbParameter)
                m_List(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(parameterName As String) As OleDbParameter
            Get
                ' An unknown name gives index -1, so the List throws ArgumentOutOfRangeException,
                ' where the real collection throws IndexOutOfRangeException.
                Return m_List(IndexOf(parameterName))
            End Get
            Set(value As OleDbParameter)
                m_List(IndexOf(parameterName)) = value
            End Set
        End Property

        Public Overloads Overrides Function Add(value As Object) As Integer
            m_List.Add(CType(value, OleDbParameter))
            Return m_List.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            m_List.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return m_List.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(m_List, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return m_List
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return m_List.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return m_List(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return m_List(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return m_List.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return m_List.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            m_List.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            m_List.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            m_List.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            m_List.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            m_List(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            m_List(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

    Public NotInheritable Class OleDbRowUpdatedEventArgs
        Inherits RowUpdatedEventArgs

        Public Sub New(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping)
            MyBase.New(dataRow, command, statementType, tableMapping)
        End Sub
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Event RowUpdated(sender As Object, e As OleDbRowUpdatedEventArgs)
        ''' <summary>Lets an OleDbCommandBuilder hand in the command for each changed row.</summary>
        Friend Event RowUpdating(sender As Object, e As RowUpdatingEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            Me.New(New OleDbCommand(selectCommandText, selectConnection))
        End Sub

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            Me.New(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Protected Overrides Function CreateRowUpdatedEvent(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping) As RowUpdatedEventArgs
            Return New OleDbRowUpdatedEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Sub OnRowUpdated(value As RowUpdatedEventArgs)
            RaiseEvent RowUpdated(Me, CType(value, OleDbRowUpdatedEventArgs))
        End Sub

        Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
            ' Program code cannot handle RowUpdating here, as the event is Friend; the real
            ' adapter makes it public.
            RaiseEvent RowUpdating(Me, value)
        End Sub
    End Class

    ''' <summary>
    ''' Makes the INSERT, UPDATE and DELETE for a one-table SELECT that returns the key, with names
    ''' in [ ]. Rows are found again by their key alone.
    ''' </summary>
    Public NotInheritable Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New(adapter As OleDbDataAdapter)
            QuotePrefix = "["
            QuoteSuffix = "]"
            ' The real builder defaults to CompareAllSearchableValues, which puts each original
            ' value in the WHERE, so a row changed meanwhile makes Update throw
            ' DBConcurrencyException. With OverwriteChanges the last save wins.
            ConflictOption = ConflictOption.OverwriteChanges
            DataAdapter = adapter
        End Sub

        ''' <summary>
        ''' Sets no type, precision or scale on the parameters it makes, where the real builder
        ''' takes these from the column schema.
        ''' </summary>
        Protected Overrides Sub ApplyParameterInfo(parameter As DbParameter, datarow As DataRow, statementType As StatementType, whereClause As Boolean)
        End Sub

        Protected Overrides Function GetParameterName(parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal
        End Function

        Protected Overrides Function GetParameterName(parameterName As String) As String
            Return "@" & parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
            Return "?"
        End Function

        Protected Overrides Sub SetRowUpdatingHandler(adapter As DbDataAdapter)
            If adapter Is DataAdapter Then
                RemoveHandler CType(adapter, OleDbDataAdapter).RowUpdating, AddressOf OnRowUpdating
            Else
                AddHandler CType(adapter, OleDbDataAdapter).RowUpdating, AddressOf OnRowUpdating
            End If
        End Sub

        Private Sub OnRowUpdating(sender As Object, e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub
    End Class

    ''' <summary>Turns the Jet SQL the program sends into SQLite's.</summary>
    Friend NotInheritable Class OleDbJetSql
        ''' <summary>The column a ? is compared with or set to: "[C] = ?", "C LIKE ?".</summary>
        Private Shared ReadOnly Compared As New Regex("(\[[^\]]*\]|\w+)\s*(=|<>|<=|>=|<|>|\bLIKE)\s*$", RegexOptions.IgnoreCase)
        Private Shared ReadOnly QualifiedName As String = "(?:\[[^\]]*\]|\w+)(?:\.(?:\[[^\]]*\]|\w+))*"

        ''' <summary>
        ''' Rewrites outside '…' literals: #date# to an ISO date; [Table.Column] to
        ''' [Table].[Column], named [Table.Column] in a select list; @name to ?; @@IDENTITY to the
        ''' connection's last autonumber; in CREATE and ALTER TABLE, COUNTER PRIMARY KEY to an
        ''' autonumber, BIT to Jet's never-null Yes/No and TEXT to text compared without case.
        ''' Gives the column each ? stands for in targets, and the first table named.
        ''' </summary>
        Friend Shared Function Rewrite(jet As String, identity As Long, targets As List(Of String), ByRef table As String) As String
            Dim sb As New StringBuilder()
            Dim depth As Integer
            Dim selectList As Boolean
            Dim i As Integer
            While i < jet.Length
                Dim c = jet(i)
                Dim j As Integer = i + 1
                If c = "'"c Then
                    Do
                        j = jet.IndexOf("'"c, j) + 1
                        If j = 0 Then j = jet.Length
                        If j < jet.Length AndAlso jet(j) = "'"c Then j += 1 Else Exit Do
                    Loop
                    sb.Append(jet, i, j - i)
                ElseIf c = "["c Then
                    j = jet.IndexOf("]"c, i) + 1
                    Dim part = jet.Substring(i + 1, j - i - 2)
                    Dim dot = part.IndexOf("."c)
                    If dot > 0 Then
                        sb.Append("[" & part.Substring(0, dot) & "].[" & part.Substring(dot + 1) & "]")
                        If selectList AndAlso depth = 0 AndAlso Not Regex.IsMatch(jet.Substring(j), "^\s*AS\b", RegexOptions.IgnoreCase) Then sb.Append(" AS [" & part & "]")
                    Else
                        sb.Append("[" & part & "]")
                    End If
                ElseIf c = "#"c Then
                    j = jet.IndexOf("#"c, i + 1) + 1
                    sb.Append("'" & JetDate(jet.Substring(i + 1, j - i - 2)).ToString("yyyy-MM-dd HH:mm:ss.FFFFFFF", CultureInfo.InvariantCulture) & "'")
                ElseIf c = "@"c OrElse c = "?"c Then
                    Dim m = Regex.Match(jet.Substring(i), "^(\?|@@\w+|@\w+)")
                    j = i + m.Length
                    If m.Value.StartsWith("@@") Then
                        sb.Append(If(m.Value.ToUpperInvariant() = "@@IDENTITY", identity.ToString(CultureInfo.InvariantCulture), m.Value))
                    Else
                        Dim col = Compared.Match(sb.ToString())
                        targets.Add(If(col.Success, col.Groups(1).Value.Trim("["c, "]"c), Nothing))
                        sb.Append("?")
                    End If
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    Dim w = Regex.Match(jet.Substring(i), "^\w+").Value
                    j = i + w.Length
                    If depth = 0 AndAlso w.Equals("SELECT", StringComparison.OrdinalIgnoreCase) Then selectList = True
                    If depth = 0 AndAlso w.Equals("FROM", StringComparison.OrdinalIgnoreCase) Then selectList = False
                    sb.Append(w)
                Else
                    If c = "("c Then depth += 1
                    If c = ")"c Then depth -= 1
                    sb.Append(c)
                End If
                i = j
            End While
            Dim sql = sb.ToString()

            If Regex.IsMatch(sql, "^\s*(CREATE|ALTER)\s+TABLE\b", RegexOptions.IgnoreCase) Then
                sql = Regex.Replace(sql, "\bCOUNTER\s+PRIMARY\s+KEY\b", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
                sql = Regex.Replace(sql, "(?<!\[)\bBIT\b(?!\])", "BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0", RegexOptions.IgnoreCase)
                sql = Regex.Replace(sql, "(?<!\[)\bTEXT\b(\s*\(\d+\))?(?!\])", "TEXT$1 COLLATE NOCASE", RegexOptions.IgnoreCase)
            End If

            Dim t = Regex.Match(sql, "\b(?:INTO|UPDATE|FROM)\s+(" & QualifiedName & ")", RegexOptions.IgnoreCase)
            If t.Success Then table = Regex.Match(t.Groups(1).Value, "(?:\[([^\]]*)\]|(\w+))$").Value.Trim("["c, "]"c)

            ' INSERT … (columns) VALUES (…): each ? stands for the column in its place.
            Dim ins = Regex.Match(sql, "^\s*INSERT\s+INTO\s+" & QualifiedName & "\s*\(([^)]*)\)\s*VALUES\s*\((.*)\)\s*;?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If ins.Success Then
                Dim cols = ins.Groups(1).Value.Split(","c)
                Dim vals = Regex.Split(ins.Groups(2).Value, ",(?=(?:[^']*'[^']*')*[^']*$)")
                Dim k As Integer
                For v = 0 To Math.Min(cols.Length, vals.Length) - 1
                    If vals(v).Trim() = "?" AndAlso k < targets.Count Then
                        targets(k) = cols(v).Trim().Trim("["c, "]"c)
                        k += 1
                    End If
                Next
            End If
            Return sql
        End Function

        ''' <summary>A Jet date literal: year first (yyyy/MM/dd, yyyy-MM-dd) or month first (MM/dd/yyyy), whatever the culture.</summary>
        Private Shared Function JetDate(text As String) As Date
            If Regex.IsMatch(text.Trim(), "^\d{4}[-/]") Then Return Date.Parse(text.Trim().Replace("/"c, "-"c), CultureInfo.InvariantCulture)
            Return Date.Parse(text, CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
