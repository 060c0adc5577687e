' Wraps a Google Calendar service for the program. The constructor runs the OAuth authorization,
' so every instance has a working service before any other method is called. GetCalendar reads
' events page by page into the public CalEvents list. The two update methods each insert a
' one-hour event into the primary calendar.
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Services
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Util.Store
Imports Google.Apis.Requests
Imports Google.Apis.Http
Imports System.Threading
Imports System.IO

Public Class ClsCalendar

    Dim scopes As IList(Of String) = New List(Of String)()
    Dim Service As CalendarService
    Public CalEvents As List(Of [Event]) = New List(Of [Event])

    Public Sub New()
        Authenticate()
    End Sub

    Public Function Authenticate()
        ' Asks for full read and write calendar access; the scope list is a field, so each call to
        ' Authenticate adds another entry.
        scopes.Add(CalendarService.Scope.Calendar)

        Dim credential As UserCredential

        Using stream As FileStream = New FileStream("client_secrets.json", FileMode.Open, FileAccess.Read)
            ' Result blocks until the OAuth flow finishes; the FileDataStore keeps the granted
            ' token so later runs can reuse it.
            credential = GoogleWebAuthorizationBroker. _
                AuthorizeAsync(GoogleClientSecrets.FromStream(stream).Secrets, scopes,
                "calendar.user@mail.example",
                CancellationToken.None, New FileDataStore("Calendar.VB.Sample", False), Nothing).Result
        End Using

        Dim Initializer = New BaseClientService.Initializer()

        Initializer.HttpClientInitializer = credential
        Initializer.ApplicationName = "VB.NET Calendar Sample"

        Service = New CalendarService(Initializer)
        Return 0

    End Function

    Public Sub GetCalendar(MinDate As Date, Optional MaxDate As Date = Nothing)

        ' Events are read from the first calendar in the returned list, which need not be the
        ' primary calendar the insert methods write to.
        Dim calendars = Service.CalendarList.List.Execute()
        Dim events = Service.Events.List(calendars.Items.Item(0).Id)
        events.TimeMin = MinDate
        ' A Date left at Nothing holds its default value, so leaving out MaxDate sends the query
        ' with no upper bound.
        If Not MaxDate = Nothing Then events.TimeMax = MaxDate

        Do
            Dim events_page = events.Execute()
            Using events_enumerator = events_page.Items.GetEnumerator()
                While events_enumerator.MoveNext()
                    Dim this_event = events_enumerator.Current
                    CalEvents.Add(this_event)
                End While
            End Using
            ' Each page's NextPageToken drives the next request, and the loop ends when no token
            ' comes back. Events are appended, so a second call without clearing CalEvents keeps
            ' the earlier results.
            events.PageToken = events_page.NextPageToken
        Loop While events.PageToken IsNot Nothing

    End Sub

    Public Function Getevent_id(testo As String, data As String, ora As String)


        Dim daconv As String = data.ToString + " " + ora.ToString

        Return 0

    End Function

    Public Sub UpdateCalendar()
        Dim event1 As New [Event]()
        Dim newStart As New EventDateTime()
        ' The date and time text from the History form are joined and then converted implicitly to
        ' Date, so text that cannot be parsed throws here.
        Dim thisDate As Date = History.DtpVisitDate.Text & " " & History.MtbTime.Text
        newStart.DateTime = thisDate
        ' The event lasts one hour: a start of 14:30 gives an end of 15:30.
        Dim newEnd = thisDate.AddHours(1)
        Dim newEndCal As New EventDateTime()
        newEndCal.DateTime = newEnd
        event1.Start = newStart
        event1.End = newEndCal
        event1.Description = "Test"
        Service.Events.Insert(event1, "primary").Execute()
    End Sub

    Public Sub UpdateCalendarEvent(StartPoint As Date, Message As String)
        Dim event1 As New [Event]()
        Dim newStart As New EventDateTime()
        newStart.DateTime = StartPoint
        Dim newEnd = StartPoint.AddHours(1)
        Dim newEndCal As New EventDateTime()
        newEndCal.DateTime = newEnd
        event1.Start = newStart
        event1.End = newEndCal
        ' The "N" format gives 32 hex digits with no hyphens.
        event1.Id = Guid.NewGuid().ToString("N")
        event1.Description = Message
        Service.Events.Insert(event1, "primary").Execute()
    End Sub


End Class
