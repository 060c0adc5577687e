' Stands in for the Google APIs client libraries (Google.Apis.Auth, Google.Apis.Calendar.v3), which
' can't be had here, and for Google's sign-in and calendar servers: only the members ClsCalendar.vb
' calls. Signing in reads the client secrets (stubs/client_secrets.json, copied beside SA.exe)
' and opens the FileDataStore folder (under ~/.config); a user's calendar is the file <user>.xml in
' that folder, so an event inserted there is listed by a later List.
Imports System.IO
Imports System.Threading
Imports System.Xml.Serialization

Namespace Global.Google.Apis.Http
    Public Interface IConfigurableHttpClientInitializer
    End Interface
End Namespace

Namespace Global.Google.Apis.Util.Store
    Public Class FileDataStore
        Public ReadOnly Property FolderPath As String

        Public Sub New(folder As String, Optional fullPath As Boolean = False)
            FolderPath = If(fullPath, folder, Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), folder))
            Directory.CreateDirectory(FolderPath)
        End Sub
    End Class
End Namespace

Namespace Global.Google.Apis.Auth.OAuth2
    Public Class ClientSecrets
        Public Property ClientId As String
        Public Property ClientSecret As String
    End Class

    Public Class GoogleClientSecrets
        Public Property Secrets As New ClientSecrets

        Public Shared Function FromStream(stream As Stream) As GoogleClientSecrets
            Dim Json As String = New StreamReader(stream).ReadToEnd()
            FromStream = New GoogleClientSecrets
            ' Takes the first client_id and client_secret found anywhere in the text by pattern,
            ' where the library parses the JSON and reads them from its installed or web section.
            FromStream.Secrets.ClientId = Text.RegularExpressions.Regex.Match(Json, """client_id""\s*:\s*""([^""]*)""").Groups(1).Value
            FromStream.Secrets.ClientSecret = Text.RegularExpressions.Regex.Match(Json, """client_secret""\s*:\s*""([^""]*)""").Groups(1).Value
        End Function
    End Class

    Public Class UserCredential
        Implements Google.Apis.Http.IConfigurableHttpClientInitializer
        Public ReadOnly Property UserId As String
        Public ReadOnly Property DataStore As Google.Apis.Util.Store.FileDataStore

        Public Sub New(user As String, store As Google.Apis.Util.Store.FileDataStore)
            UserId = user
            DataStore = store
        End Sub
    End Class

    Public Class GoogleWebAuthorizationBroker
        Public Shared Function AuthorizeAsync(clientSecrets As ClientSecrets, scopes As IEnumerable(Of String), user As String,
                                              taskCancellationToken As CancellationToken, Optional dataStore As Google.Apis.Util.Store.FileDataStore = Nothing,
                                              Optional codeReceiver As Object = Nothing) As Task(Of UserCredential)
            ' Signs no one in: there is no browser, consent or token, and the secrets, scopes and
            ' cancellation token go unused. The library asks the user to authorize on first use
            ' and keeps the token in the data store.
            Return Task.FromResult(New UserCredential(user, dataStore))
        End Function
    End Class
End Namespace

Namespace Global.Google.Apis.Services
    Public Class BaseClientService
        Public Class Initializer
            Public Property HttpClientInitializer As Google.Apis.Http.IConfigurableHttpClientInitializer
            Public Property ApplicationName As String
        End Class
    End Class
End Namespace

Namespace Global.Google.Apis.Calendar.v3.Data
    Public Class EventDateTime
        Public Property DateTime As Global.System.DateTime?
    End Class

    Public Class [Event]
        Public Property Id As String
        Public Property Description As String
        Public Property Start As EventDateTime
        Public Property [End] As EventDateTime
    End Class

    Public Class Events
        Public Property Items As IList(Of [Event])
        Public Property NextPageToken As String
    End Class

    Public Class CalendarListEntry
        Public Property Id As String
    End Class

    Public Class CalendarList
        Public Property Items As IList(Of CalendarListEntry)
    End Class
End Namespace

Namespace Global.Google.Apis.Calendar.v3
    Public Class CalendarService
        Public Class Scope
            Public Const Calendar As String = "https://www.googleapis.com/auth/calendar"
        End Class

        Public ReadOnly Property CalendarList As CalendarListResource
        Public ReadOnly Property Events As EventsResource

        Public Sub New(initializer As Google.Apis.Services.BaseClientService.Initializer)
            ' ApplicationName is not used. An initializer that is not a UserCredential fails this
            ' conversion, where the library accepts any initializer.
            Dim Credential As Google.Apis.Auth.OAuth2.UserCredential = initializer.HttpClientInitializer
            CalendarList = New CalendarListResource With {.UserId = Credential.UserId}
            Events = New EventsResource With {.UserId = Credential.UserId, .Folder = Credential.DataStore.FolderPath}
        End Sub
    End Class

    Public Class CalendarListResource
        Friend UserId As String

        Public Function List() As ListRequest
            Return New ListRequest With {.UserId = UserId}
        End Function

        Public Class ListRequest
            Friend UserId As String

            ' The user's own (primary) calendar is the one calendar kept.
            Public Function Execute() As Data.CalendarList
                Return New Data.CalendarList With {.Items = New List(Of Data.CalendarListEntry) From {New Data.CalendarListEntry With {.Id = UserId}}}
            End Function
        End Class
    End Class

    Public Class EventsResource
        Friend UserId, Folder As String

        Public Function List(calendarId As String) As ListRequest
            Return New ListRequest With {.Owner = Me, .CalendarId = calendarId}
        End Function

        Public Function Insert(body As Data.Event, calendarId As String) As InsertRequest
            Return New InsertRequest With {.Owner = Me, .CalendarId = calendarId, .Body = body}
        End Function

        Friend Function FilePath(calendarId As String) As String
            Return Path.Combine(Folder, If(calendarId = "primary", UserId, calendarId) & ".xml")
        End Function

        Friend Function Load(calendarId As String) As List(Of Data.Event)
            If Not File.Exists(FilePath(calendarId)) Then Return New List(Of Data.Event)
            Using Reader As New StreamReader(FilePath(calendarId))
                Return New XmlSerializer(GetType(List(Of Data.Event))).Deserialize(Reader)
            End Using
        End Function

        Public Class ListRequest
            Friend Owner As EventsResource
            Friend CalendarId As String
            Public Property TimeMin As Global.System.DateTime?
            Public Property TimeMax As Global.System.DateTime?
            Public Property PageToken As String

            ' Lists the events that end after TimeMin and start before TimeMax, all in one page, so
            ' NextPageToken stays Nothing.
            Public Function Execute() As Data.Events
                Return New Data.Events With {.Items = Owner.Load(CalendarId).Where(
                    Function(ev) (TimeMin Is Nothing OrElse ev.End.DateTime.Value > TimeMin.Value) AndAlso (TimeMax Is Nothing OrElse ev.Start.DateTime.Value < TimeMax.Value)).ToList()}
            End Function
        End Class

        Public Class InsertRequest
            Friend Owner As EventsResource
            Friend CalendarId As String
            Friend Body As Data.Event

            Public Function Execute() As Data.Event
                ' The event is stored and returned as given, so Id stays whatever the caller set;
                ' the service gives each inserted event its own id and returns the created
                ' resource.
                Dim Kept = Owner.Load(CalendarId)
                Kept.Add(Body)
                Using Writer As New StreamWriter(Owner.FilePath(CalendarId))
                    Call New XmlSerializer(GetType(List(Of Data.Event))).Serialize(Writer, Kept)
                End Using
                Return Body
            End Function
        End Class
    End Class
End Namespace
