''' <summary>
''' The data engine as the program joins it: Standard's field routines, Update's table upgrade
''' and Entry's login, all through the OLE DB stand-in on SQLite.
''' </summary>
Public Class DataTests
    ''' <summary>
    ''' xUnit builds a new instance for every test, so Init runs before each one and each test
    ''' starts from the same prepared program state.
    ''' </summary>
    Public Sub New()
        Init()
    End Sub

    <Fact>
    Public Sub SetFieldAddsAndUpdatesARowThatGetFieldReadsBack()
        ' CUId = -1 matches no row, and with its last argument True SetField is expected to add a
        ' row holding the surname and return True.
        Assert.True(SetField("SELECT * FROM Customer WHERE CUId = -1", "LastName", "Fieldtest", True))
        ' Text comparisons ignore case, as Jet's do.
        Dim Id As Integer = GetField("SELECT * FROM Customer WHERE LastName = 'FIELDTEST'", "CUId", "Numeric")
        Assert.True(Id > 0)
        ' The date goes in as day-first text; the next assertion expects it back as a Date of 15
        ' December 2026.
        Assert.True(SetField("SELECT * FROM Customer WHERE CUId = " & Id, "DateLastContact", "15/12/2026"))
        Assert.Equal(#12/15/2026#, GetField("SELECT * FROM Customer WHERE CUId = " & Id, "DateLastContact", "Numeric"))
        ' With no matching row GetField is expected to give 0.
        Assert.Equal(0, GetField("SELECT * FROM Customer WHERE CUId = -1", "LastName"))
    End Sub

    <Fact>
    Public Sub UpdateTablesBringsAVersion101DatabaseTo113()
        Dim Old As String = DataDir & "SA101.mdb"
        ' The old copy is removed first so MakeDatabase builds it afresh from the script.
        If IO.File.Exists(Old) Then IO.File.Delete(Old)
        MakeDatabase(Old, "SA.sql")
        ' Version 101 came before Stock, History, Supplier and the columns steps 103-113 add.
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Old)
            cn.Open()
            Dim cmd As Mono.Data.Sqlite.SqliteCommand = cn.CreateCommand()
            cmd.CommandText = "DROP TABLE Stock; DROP TABLE History; DROP TABLE Supplier; UPDATE Version SET DBVersion = 101;"
            cmd.ExecuteNonQuery()
            For Each Col As String In {"Contact.Title", "Contact.DifferentAddress", "Contact.SuID", "Invoice.Notes", "Invoice.Comments",
                    "Invoice.Custom1", "Invoice.Custom2", "Invoice.Custom3", "Invoice.Custom4", "Invoice.InvTitle", "Invoice.Template",
                    "Customer.DateLastContact", "Customer.Permission", "Customer.Stop"}
                ' Each entry is Table.Column, so "Invoice.Notes" becomes ALTER TABLE Invoice DROP
                ' COLUMN Notes.
                cmd.CommandText = "ALTER TABLE " & Col.Split("."c)(0) & " DROP COLUMN " & Col.Split("."c)(1)
                cmd.ExecuteNonQuery()
            Next
        End Using
        ' The connection globals are shared by all tests, so they are saved here and put back in
        ' Finally even when an assertion fails.
        Dim SavedConnection As String = gs_Connection
        gs_Connection = "Provider=Microsoft.jet.OLEDB.4.0; Data Source=" & Old
        gc_CN.ConnectionString = gs_Connection
        Try
            Dim Version = CheckVersion()
            ' CheckVersion reports the old version as the text "101", which UpdateTables takes as
            ' its starting point; steps 104 to 113 give the ten prompts counted next.
            Assert.Equal("101", Version)
            ' Each step from 104 on asks before it runs.
            Assert.Equal(10, Answering(Sub() UpdateTables(Version)).Count)
            Assert.Equal(0, CheckVersion())
            ' Each insert touches a table or column the upgrade had to put back, such as
            ' History.SuID, so it fails if that step was skipped.
            Assert.True(SetField("SELECT * FROM Supplier WHERE SUID = -1", "LastName", "Upgraded", True))
            Assert.True(SetField("SELECT * FROM History WHERE HistoryID = -1", "SuID", "1", True))
            Assert.True(SetField("SELECT * FROM Stock WHERE StockID = -1", "Trade", "2.50", True))
            Assert.Equal("Upgraded", GetField("SELECT * FROM Supplier", "LastName"))
        Finally
            gs_Connection = SavedConnection
            gc_CN.ConnectionString = SavedConnection
        End Try
    End Sub

    <Fact>
    Public Sub LoginLetsAdminInAndRefusesAWrongPassword()
        Dim Entry = Forms.Entry, Main = Forms.Main
        Entry.Show()
        Entry.TBUserID.Text = "admin"
        Entry.TbPassword.Text = "wrong"
        Entry.BtnOK.PerformClick()
        Assert.Equal("Incorrect password - please re-enter", Entry.TbStatus.Text)
        Assert.False(Entry.IsDisposed)
        ' An empty password is what lets admin in on this test database.
        Entry.TbPassword.Text = ""
        Entry.BtnOK.PerformClick()
        ' A good login shows Main and closes Entry.
        Assert.True(Entry.IsDisposed)
        Assert.True(Main.Visible)
    End Sub
End Class
