Imports System.IO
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
End Module
