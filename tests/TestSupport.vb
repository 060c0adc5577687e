Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: fresh databases made from the schema files the program ships
''' (src/Data), the registry values the program reads pointed at them (HOME is the test
''' output's own, see test.runsettings), and answers for the program's message boxes.
''' </summary>
Public Module TestSupport
    Public Const KeyName As String = "HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin"
    Public DataDir As String

    ''' <summary>
    ''' The program's default form instances (what its code calls Customer, Main …).
    ''' </summary>
    Friend ReadOnly Property Forms As Global.ServiceAdmin.My.MyProject.MyForms
        Get
            Return Global.ServiceAdmin.My.MyProject.Forms
        End Get
    End Property
    Private mReady As Boolean

    ''' <summary>
    ''' Called first by every test class, before the program's Start module is read.
    ''' </summary>
    Public Sub Init()
        Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("en-GB")
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.DefaultThreadCurrentCulture
        If mReady Then Return
        mReady = True
        DataDir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data") & "/"
        If Directory.Exists(DataDir) Then Directory.Delete(DataDir, True)
        Directory.CreateDirectory(DataDir)
        MakeDatabase(DataDir & "SA.mdb", "SA.sql")
        MakeDatabase(DataDir & "Reminder.mdb", "Reminder.sql")
        Registry.CurrentUser.DeleteSubKeyTree("Software\Alvobex", False)
        Registry.SetValue(KeyName, "DataPath", DataDir)
        Registry.SetValue(KeyName, "DBName", "SA.mdb")
        Registry.SetValue(KeyName, "DataPathR", DataDir)
        Registry.SetValue(KeyName, "DBNameR", "Reminder.mdb")
        Registry.SetValue(KeyName, "RootFolder", DataDir)
        Registry.SetValue(KeyName, "UserID", "admin")
        LogIn()
    End Sub

    ''' <summary>
    ''' The first touch of the Start module, kept out of Init: Mono runs a module's initialiser
    ''' when a method that names it is compiled, and it must read the registry written above.
    ''' </summary>
    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Private Sub LogIn()
        Start.UserRef.UserID = "admin"
        Start.gs_User = "admin"
    End Sub

    ''' <summary>
    ''' A SQLite database made from one of the schema files copied beside the tests.
    ''' </summary>
    Public Sub MakeDatabase(FileName As String, Schema As String)
        Using cn As New SqliteConnection("Data Source=" & FileName)
            cn.Open()
            Using cmd As SqliteCommand = cn.CreateCommand()
                cmd.CommandText = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Schema))
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Runs Action, answering each message box it shows with the next of Answers (the last one
    ''' repeats, OK when none is given), and returns the texts of the boxes it showed.
    ''' </summary>
    Public Function Answering(Action As Action, ParamArray Answers() As DialogResult) As List(Of String)
        Dim Seen As New List(Of String)
        Dim T As New Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               For Each F As Form In Application.OpenForms
                                   If F.GetType().Name.Contains("MessageBox") Then
                                       Seen.Add(F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F))
                                       F.DialogResult = If(Answers.Length = 0, DialogResult.OK, Answers(Math.Min(Seen.Count, Answers.Length) - 1))
                                       Exit For
                                   End If
                               Next
                           End Sub
        T.Start()
        Try
            Action()
        Finally
            T.Stop()
            T.Dispose()
        End Try
        Return Seen
    End Function

    ''' <summary>
    ''' Raises a control's event the way the user's action does (Leave, KeyUp, CellMouseUp …), so
    ''' the form's own joined handler runs.
    ''' </summary>
    Public Sub Raise(C As Object, OnEvent As String, Optional E As EventArgs = Nothing)
        C.GetType().GetMethod(OnEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C, {If(E, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Runs one statement on a test database (SA.mdb, Reminder.mdb) and returns the first value it
    ''' reads, if any.
    ''' </summary>
    Public Function Run(Db As String, Sql As String, ParamArray Values() As Object) As Object
        Using Cn As New SqliteConnection("Data Source=" & DataDir & Db)
            Cn.Open()
            Using Cmd As SqliteCommand = Cn.CreateCommand()
                Cmd.CommandText = Sql
                For Each V In Values : Cmd.Parameters.Add(New SqliteParameter With {.Value = V}) : Next
                Return Cmd.ExecuteScalar()
            End Using
        End Using
    End Function
End Module

''' <summary>
''' A test class whose tests change the settings or the program's globals: after each test they
''' are put back as they were, as all the tests of a run share them, and Main is hidden again.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Private ReadOnly SettingsKey As RegistryKey
    Private ReadOnly SavedValues As Dictionary(Of String, Object)
    Private ReadOnly SavedGlobals As Dictionary(Of FieldInfo, Object)

    Protected Sub New()
        Init()
        SettingsKey = Registry.CurrentUser.OpenSubKey("Software\Alvobex\ServiceAdmin", True)
        SavedValues = SettingsKey.GetValueNames().ToDictionary(Function(N) N, Function(N) SettingsKey.GetValue(N))
        SavedGlobals = GetType(Start).GetFields().Where(Function(F) Not F.IsLiteral).ToDictionary(Function(F) F, Function(F) F.GetValue(Nothing))
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each N As String In SettingsKey.GetValueNames()
            If Not SavedValues.ContainsKey(N) Then SettingsKey.DeleteValue(N)
        Next
        For Each V In SavedValues : SettingsKey.SetValue(V.Key, V.Value) : Next
        For Each G In SavedGlobals : G.Key.SetValue(Nothing, G.Value) : Next
        Forms.Main.Hide()
    End Sub
End Class
