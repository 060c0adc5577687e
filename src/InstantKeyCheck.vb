''' <summary>
''' Wraps a native protection library that ships as a 32-bit and a 64-bit DLL with identically
''' aliased entry points, picking the matching one at run time from the process pointer size.
''' Callers set KeyID, ProgramID, ModuleID, SystemImageFile and AppPath, usually through the
''' constructor, then call InstantProtection, which hands those fields to the native check. Failures
''' are reported through the shared ErrCode and ErrStr members. Exceptions, and a native code equal
''' to EXCEPTION_ERR, are recorded there as EXCEPTION_ERR with a message.
''' </summary>
Public Class InstantKeyCheck
    Public Const SUCCESS = 0
    Public Const EXCEPTION_ERR = 90

    '/********General******/
    Protected m_strInitLicenseKey As String
    Protected m_lKeyID As Integer
    Protected m_nProgramID As Integer
    Protected m_nModuleID As Integer

    Protected m_strAppPath As String
    Protected m_lInternalFlag As Integer
    Protected m_strSystemImageFile As String

    '/******Result*********/
    Protected m_nErrCode As Integer
    Protected m_strErrStr As String

    ' The native procedure declarations
    Private Declare Function fncInstantProtection32 Lib "EKC3220.DLL" Alias "H81" (ByVal hWnd As Integer, ByRef AppPath As String, ByVal KeyID As Integer, ByVal ProgramID As Short, ByVal ModuleID As Short, ByRef SystemImageFile As String) As Boolean
    Private Declare Function fncInstantProtection64 Lib "EKC6420.DLL" Alias "H81" (ByVal hWnd As Integer, ByRef AppPath As String, ByVal KeyID As Integer, ByVal ProgramID As Short, ByVal ModuleID As Short, ByRef SystemImageFile As String) As Boolean
    Private Declare Sub fncSetAppPath32 Lib "EKC3220.DLL" Alias "H9A" (ByRef AppPath As String)
    Private Declare Sub fncSetAppPath64 Lib "EKC6420.DLL" Alias "H9A" (ByRef AppPath As String)
    Private Declare Function fncGetInstantLastErrCode32 Lib "EKC3220.DLL" Alias "H03" () As UShort
    Private Declare Function fncGetInstantLastErrCode64 Lib "EKC6420.DLL" Alias "H03" () As UShort
    Private Declare Sub fncGetInstantLastErrStr32 Lib "EKC3220.DLL" Alias "H04" (ByVal ErrStrOut As System.Text.StringBuilder)
    Private Declare Sub fncGetInstantLastErrStr64 Lib "EKC6420.DLL" Alias "H04" (ByVal ErrStrOut As System.Text.StringBuilder)

    ''' <summary>
    ''' Clears ErrCode and ErrStr first so they describe only this call. ProgramID and ModuleID are
    ''' narrowed to Short on the way in; with default overflow checking a value such as 40000 throws
    ''' OverflowException, which is caught and returns False with ErrCode 90.
    ''' </summary>
    Public Function InstantProtection(ByVal hWnd As Integer) As Boolean
        Try
            'Initializes the members associated with the results
            InitResProp()

            'Calls the Instant protection
            If isProcess64() Then
                InstantProtection = fncInstantProtection64(hWnd, m_strAppPath, m_lKeyID, m_nProgramID, m_nModuleID, m_strSystemImageFile)
            Else
                InstantProtection = fncInstantProtection32(hWnd, m_strAppPath, m_lKeyID, m_nProgramID, m_nModuleID, m_strSystemImageFile)
            End If

            ' On failure the code is fetched only for its side effect: a code equal to
            ' EXCEPTION_ERR is stored with the native message, while any other code leaves ErrCode
            ' at 0 and must be read by calling GetInstantLastErrCode directly.
            If InstantProtection = False Then GetInstantLastErrCode()
        Catch ex As Exception
            HandleException(ex.Message)
            InstantProtection = False
        End Try
    End Function

    ''' <summary>
    ''' If the native call itself throws, for example because the DLL cannot be loaded, the result
    ''' is EXCEPTION_ERR and ErrCode and ErrStr stay unchanged.
    ''' </summary>
    Public Function GetInstantLastErrCode() As Integer
        Try
            'Returns the last error code
            If isProcess64() Then
                GetInstantLastErrCode = fncGetInstantLastErrCode64()
            Else
                GetInstantLastErrCode = fncGetInstantLastErrCode32()
            End If
            If GetInstantLastErrCode = EXCEPTION_ERR Then
                HandleException(GetInstantLastErrStr())
            End If
        Catch
            GetInstantLastErrCode = EXCEPTION_ERR
        End Try
    End Function

    Public Function GetInstantLastErrStr() As String
        Try
            'Return the error message of the last function call
            Dim ErrStrOut As System.Text.StringBuilder = New System.Text.StringBuilder(128)
            If isProcess64() Then
                fncGetInstantLastErrStr64(ErrStrOut)
            Else
                fncGetInstantLastErrStr32(ErrStrOut)
            End If
            GetInstantLastErrStr = ErrStrOut.ToString
        Catch ex As Exception
            ' The exception text replaces the native message, so callers always receive a string.
            GetInstantLastErrStr = ex.Message()
        End Try
    End Function

    Public ReadOnly Property ErrStr() As String
        Get
            ErrStr = m_strErrStr
        End Get
    End Property

    Public ReadOnly Property ErrCode() As Integer
        Get
            ErrCode = m_nErrCode
        End Get
    End Property

    Public Property AppPath() As String
        Get
            AppPath = m_strAppPath
        End Get
        Set(ByVal Value As String)
            ' The native library is told the path first. The field changes only if that call does
            ' not throw, and errors are swallowed, so a failed set silently keeps the previous
            ' AppPath.
            Try
                If isProcess64() Then
                    fncSetAppPath64(Value)
                Else
                    fncSetAppPath32(Value)
                End If
                m_strAppPath = Value
            Catch
            End Try
        End Set
    End Property

    Public Property SystemImageFile() As String
        Get
            SystemImageFile = m_strSystemImageFile
        End Get
        Set(ByVal Value As String)
            m_strSystemImageFile = Value
        End Set
    End Property

    Public Property ModuleID() As Integer
        Get
            ModuleID = m_nModuleID
        End Get
        Set(ByVal Value As Integer)
            m_nModuleID = Value
        End Set
    End Property

    Public Property ProgramID() As Integer
        Get
            ProgramID = m_nProgramID
        End Get
        Set(ByVal Value As Integer)
            m_nProgramID = Value
        End Set
    End Property

    Public Property KeyID() As Integer
        Get
            KeyID = m_lKeyID
        End Get
        Set(ByVal Value As Integer)
            m_lKeyID = Value
        End Set
    End Property

    Protected Sub HandleException(ByVal strMessage As String)
        'Updates the members nErrorCode and strErrorMessage with the exception information
        m_nErrCode = EXCEPTION_ERR
        m_strErrStr = strMessage
    End Sub

    Protected Sub InitProp()
        'Initializes the input and output members
        m_lKeyID = 0
        m_nProgramID = 0                                        'ProgramID
        m_nModuleID = 0                                         'ModuleID
        m_strInitLicenseKey = ""                                'initial License key
        m_strSystemImageFile = ""                               'Fullpath and filename of system file or eKey 2 service
        m_strAppPath = ""                                       'Localpath for ekey support file or eKey 3 service
    End Sub

    Protected Sub InitResProp()
        'Initializes the members associated with the result
        m_nErrCode = 0
        m_strErrStr = ""
    End Sub

    ''' <summary>
    ''' IntPtr.Size is 8 in a 64-bit process and 4 in a 32-bit one.
    ''' </summary>
    Private Function isProcess64() As Boolean
        If IntPtr.Size = 8 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Resets all members, then assigns through the properties. AppPath comes last, so the native
    ''' library receives the path during construction, even when it is the empty default.
    ''' </summary>
    Public Sub New(Optional lKeyID As Integer = 0, Optional nProgramID As Integer = 0, Optional nModuleID As Integer = 0,
                   Optional strSystemImageFile As String = "", Optional strAppPath As String = "")
        'Set the minimum properties
        InitProp()
        InitResProp()
        KeyID = lKeyID
        ProgramID = nProgramID
        ModuleID = nModuleID
        SystemImageFile = strSystemImageFile
        AppPath = strAppPath
    End Sub
End Class
