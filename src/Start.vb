''' <summary>
''' Holds the application's shared global state: user and customer records, build numbers, update
''' download locations, and settings read from the current user's registry key with built-in
''' fallbacks. The module initialises its fields in textual order on first use of any member. Later
''' fields such as the log paths, connection strings and the two OleDb connections are built from
''' the registry-derived values above them. Those derived values are computed once, so changing a
''' path field afterwards does not rebuild the connection strings or connections.
''' </summary>
Module Start
    ''' <summary>
    ''' Fields declared with Dim inside a Structure are public, and because it is a value type,
    ''' assigning a CustomerDetail copies every field.
    ''' </summary>
    Public Structure CustomerDetail
        Dim Title As String
        Dim FirstName As String
        Dim LastName As String
        Dim Phone As String
        Dim Email As String
        Dim CentreRef As String
        Dim CUId As Long
    End Structure
    ''' <summary>
    ''' The Admin, Create, Edit and Delete flags all start as False until code sets them.
    ''' </summary>
    Public Structure UserDetail
        Dim LogID As String
        Dim Admin As Boolean
        Dim Create As Boolean
        Dim Edit As Boolean
        Dim Delete As Boolean
        Dim UserID As String
    End Structure
    Public UserRef As UserDetail
    Public CustomerRef As CustomerDetail
    ''' <summary>
    ''' Full key paths including the hive, which is the form My.Computer.Registry.GetValue expects.
    ''' </summary>
    Public Const c_STRKEYNAME As String = "HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin"
    Public Const c_STRUKEYNAME As String = "HKEY_CURRENT_USER\Software\Alvobex\UpDater"

    Public Kc As InstantKeyCheck
    Public Const VBINFORMATION As MsgBoxStyle = MsgBoxStyle.Information

    Public gi_Build As Integer = 144
    Public gi_DatabaseVersion As Integer = 113
    Public Const PROGRAMVERSION As Integer = 3

    Public gs_FileSource As String = "http://updates.example/Download/SANew.exe"
    Public gs_BuildSource As String = "http://updates.example/Download/SAChangeList.txt"
    Public gi_UpdateBuildNo As Integer
    Public gs_UpdateText As String = ""

    ''' <summary>
    ''' GetValue returns the given default when the value name is missing but Nothing when the key
    ''' itself is absent, so If() supplies the fallback a second time; either way a fresh machine
    ''' gets 2.
    ''' </summary>
    Public gi_UBuild As Integer = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "UpdaterBuild", 2), 2)
    Public gs_UFileSource As String = "http://updates.example/Download/UpDater.exe"
    Public gs_UBuildSource As String = "http://updates.example/Download/UChangeList.txt"
    Public gi_UpdaterBuildNo As Integer
    Public gs_UpdaterText As String = ""
    Public gb_DBaseNotOpenYet As Boolean = False
    Public g_FormLocked As Boolean = False
    Public gb_Busy As Boolean = False
    Public gb_SNOpen As Boolean = False

    Public gl_CUId As Integer
    Public gl_SUId As Integer
    Public gl_JobId As Integer
    Public gl_InvoiceId As Integer
    Public gl_StockId As Integer
    Public gl_HistoryID As Integer
    Public gl_Parameter As Integer
    Public Gb_Paid As Boolean
    Public gs_QIMode As String = "Invoice" 'To specify Invoice or Estimate to new updated Invoice form.
    Public gc_Action As Boolean = True
    Public gs_AppPath As String = Application.StartupPath 'Path of application directory
    ''' <summary>
    ''' Relies on gs_AppPath being initialised on the line above; if this line ran first, the
    ''' fallback would be built from an empty path and give just "\".
    ''' </summary>
    Public gs_RootFolder As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "RootFolder", gs_AppPath & "\"), gs_AppPath & "\") 'Path of root folder
    Public gs_CFName As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "CFName", ""), "")

    ''' <summary>
    ''' Each template setting below follows the same rule: the registry value if present, otherwise
    ''' the same literal whether the value or the whole key is missing.
    ''' </summary>
    Public gs_InvID As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "InvID", "Template1"), "Template1") 'Inv Template
    Public gs_InvID2 As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "InvID2", "Template2"), "Template2") 'Inv Template
    Public gs_InvID3 As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "InvID3", "Template3"), "Template3") 'Inv Template
    Public gs_InvName As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "InvName", "Invoice.dotx"), "Invoice.dotx") 'Inv filename
    Public gs_InvName2 As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "InvName2", ""), "") 'Inv filename
    Public gs_InvName3 As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "InvName3", ""), "") 'Inv filename
    Public gs_InvPath As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "InvPath", "C:\ServiceAdmin\Template\"), "C:\ServiceAdmin\Template\") 'Inv path
    Public gs_InvPath2 As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "InvPath2", "C:\ServiceAdmin\Template\"), "C:\ServiceAdmin\Template\") 'Inv path
    Public gs_InvPath3 As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "InvPath3", "C:\ServiceAdmin\Template\"), "C:\ServiceAdmin\Template\") 'Inv path
    Public gs_StID As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "StID", "Template3"), "Template3") 'St Template
    Public gs_StID2 As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "StID2", "Template4"), "Template4") 'St Template
    Public gs_StID3 As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "StID3", "Template4"), "Template4") 'St Template

    Public gs_StName As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "StName", "Statement.dotx"), "Statement.dotx") 'St filename
    Public gs_StName2 As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "StName2", "Statement.dotx"), "Statement.dotx") 'St filename
    Public gs_StName3 As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "StName3", "Statement.dotx"), "Statement.dotx") 'St filename
    Public gs_StPath As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "StPath", "C:\ServiceAdmin\Template\"), "C:\ServiceAdmin\Template\") 'St path
    Public gs_StPath2 As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "StPath2", "C:\ServiceAdmin\Template\"), "C:\ServiceAdmin\Template\") 'St path
    Public gs_StPath3 As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "StPath3", "C:\ServiceAdmin\Template\"), "C:\ServiceAdmin\Template\") 'St path

    ''' <summary>
    ''' This value needs a trailing separator, because gs_Connection appends the database file name
    ''' directly.
    ''' </summary>
    Public gs_DataPath As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "DataPath", "C:\ServiceAdmin\Data\"), "C:\ServiceAdmin\Data\") 'Path of data file directory

    ''' <summary>
    ''' These are fixed when the module initialises; a later change to gs_DataPath does not update
    ''' them.
    ''' </summary>
    Public gs_LogFilePath As String = gs_DataPath & "\SALog.txt"
    Public gs_ErrorFilePath As String = gs_DataPath & "\SAErrorLog.txt"

    Public gs_User As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "UserID", ""), "")
    ''' <summary>
    ''' Has no initializer, so it stays Nothing until assigned.
    ''' </summary>
    Public gs_Password As String


    Public gs_DBName As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "DBName", "SA.mdb"), "SA.mdb")
    ''' <summary>
    ''' With the defaults, the Data Source is C:\ServiceAdmin\Data\SA.mdb, opened through the Jet
    ''' 4.0 OLE DB provider.
    ''' </summary>
    Public gs_Connection As String = "Provider=Microsoft.jet.OLEDB.4.0; Data Source=" & gs_DataPath & gs_DBName

    ''' <summary>
    ''' Constructing an OleDbConnection does not open it, and its connection string is taken from
    ''' gs_Connection at this moment.
    ''' </summary>
    Public gc_CN As New OleDb.OleDbConnection(gs_Connection)


    Public gs_DataPathR As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "DataPathR", "C:\ServiceAdmin\Data\"), "C:\ServiceAdmin\Data\") 'Path of data file directory
    Public gs_DBNameR As String = If(My.Computer.Registry.GetValue(c_STRKEYNAME, "DBNameR", "Reminder.mdb"), "Reminder.mdb")
    ''' <summary>
    ''' Built the same way as gs_Connection; the defaults give C:\ServiceAdmin\Data\Reminder.mdb.
    ''' </summary>
    Public gs_ConnectionR As String = "Provider=Microsoft.jet.OLEDB.4.0; Data Source=" & gs_DataPathR & gs_DBNameR

    Public gb_Restart As Boolean
    Public gb_MsgFormOpen As Boolean

    Public CustomerJRCount As Integer
    ''' <summary>
    ''' Declared after gs_ConnectionR so it receives the finished string; it is a separate
    ''' connection from gc_CN, one for each database file.
    ''' </summary>
    Public gc_RN As New OleDb.OleDbConnection(gs_ConnectionR)
    Public gd_NotesID As Double
    Public gd_RemID As Double

End Module
