' Shows a pop-up for one reminder record, whose RemID is taken from the form's Tag, so Tag must be
' set before the form loads. On load it places the form by a registry setting, plays a sound or
' beeps, reads the time and date through GetField and chooses which panels to show. The user
' leaves by dismissing, replying, picking a snooze period or clicking the picture for a fixed
' 15-minute snooze. Each of these writes the record through SetField, asks Manager to refill its
' reminder list and then closes the form.
Imports System.IO

Public Class RemPopUp

    Private mBeep As Boolean = True
    ''' <summary>
    ''' Optional sound file in the data folder; when it is absent the system beep is used instead,
    ''' both here and on each timer tick.
    ''' </summary>
    Dim MusicPath As String = gs_DataPath & "RemSound.wav"
    Private Sub RemPopUp_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' RemLanding 0 puts the form bottom-left and 1 centres it; any other value puts it
        ' bottom-right. A missing value reads as 0.
        Dim landing As Short = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "RemLanding", 0)
        ' These offsets put the form's far edges on the working area's edges, clear of the
        ' taskbar. A 1920x1040 area and a 300x200 form give 1620,840.
        Dim xpos As Integer = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        Dim ypos As Integer = Screen.PrimaryScreen.WorkingArea.Height - Me.Height

        If landing = 0 Then
            Me.Location = New Point(0, ypos)
        ElseIf landing = 1 Then
            Me.CenterToScreen()
        Else
            Me.Location = New Point(xpos, ypos)
        End If


        If File.Exists(MusicPath) Then
            My.Computer.Audio.Play(MusicPath)
        Else
            Beep()
        End If

        'apply tooltips 
        GetTooltips()

        ' From here each tick replays the alert and raises the form until it closes.
        Timer1.Enabled = True

        Dim SQL = "SELECT * FROM Reminder WHERE RemID = " & Me.Tag

        ' Only the first ten characters of RDate are shown, dropping anything stored after the
        ' date.
        LblTime.Text = "Timed for: " & GetField(SQL, "RTime", "string", True) & " on " & Strings.Left(GetField(SQL, "RDate", "string", True), 10)

        ' The originator group is hidden when the User and For fields match, that is, when the
        ' reminder was set for oneself.
        If GetField(SQL, "User", "string", True) = GetField(SQL, "For", "string", True) Then
            gbTime.Visible = False
        Else
            gbTime.Visible = True
        End If

        ' No reply is offered when the sender is the current user.
        If tbFrom.Text = gs_User Then
            GbReply.Visible = False
        Else
            GbReply.Visible = True
        End If

    End Sub
    Private Sub GetTooltips()
        Dim tip As New ToolTip()
        tip.AutoPopDelay = 5000
        tip.InitialDelay = 1000
        tip.ReshowDelay = 500
        tip.IsBalloon = True
        tip.SetToolTip(BtnDismiss, "Mark this Splat! as Done")
        ' The reply tip takes the sender name as it stands when load runs.
        tip.SetToolTip(BtnReply, "Reply to " & tbFrom.Text & ", or Forward")
        tip.SetToolTip(gbTime, "States who originated the Splat!")
        tip.SetToolTip(gbMessage, "Main body of the Splat!")
        tip.SetToolTip(PictureBox1, "Click to snooze for 15 minutes")
    End Sub
    ''' <summary>
    ''' Builds the new due time from the current clock plus the period picked in cbSnooze. At 23:50
    ''' with "15 " the minutes become 65, then 5, and the hour becomes 24, then 0. The date moves to
    ''' tomorrow and the time is written as "00:05".
    ''' </summary>
    Private Sub Snooze()
        Dim SQL As String

        Dim wHour As Integer
        Dim wMin As Integer

        Dim wDay As Integer
        Dim NewDate As Date
        Dim NewTime As String
        SQL = "SELECT * FROM Reminder WHERE RemID = " & Me.Tag

        wHour = Format(Now.TimeOfDay.Hours, "00")
        wMin = Format(Now.TimeOfDay.Minutes, "00")
        wDay = 0

        ' Three characters are enough to tell the choices apart, such as "5 m" and "1 h". Text
        ' that matches no case leaves the time at now, with today's date.
        Select Case Strings.Left(cbSnooze.Text, 3)
            Case "5 m"
                wMin = wMin + 5
            Case "10 "
                wMin = wMin + 10
            Case "15 "
                wMin = wMin + 15
            Case "30 "
                wMin = wMin + 30
            Case "45 "
                wMin = wMin + 45
            Case "1 h"
                wHour = wHour + 1
            Case "2 h"
                wHour = wHour + 2
            Case "4 h"
                wHour = wHour + 4
            Case "1 d"
                wDay = 1
            Case "1 w"
                wDay = 7
        End Select

        ' Only one hour can carry, because the largest minute step is 45.
        If wMin > 59 Then
            wMin = wMin - 60
            wHour = wHour + 1
        End If
        ' A wrap past midnight sets tomorrow's date, so the day and week choices apply only when
        ' there is no wrap.
        If wHour > 23 Then
            wHour = wHour - 24

            Dim snoozeDate As String = Format(Date.Today.AddDays(1), "yyyy-MM-dd")
            'Set date
            Call SetField(SQL, "RDate", snoozeDate, False, True)
        Else
            If wDay = 1 Then
                NewDate = Today.AddDays(1)
                Dim snoozeDate As String = Format(NewDate, "yyyy-MM-dd")

                'Set date
                Call SetField(SQL, "RDate", snoozeDate, False, True)
            ElseIf wDay = 7 Then
                NewDate = Today.AddDays(7)
                Dim snoozeDate As String = Format(NewDate, "yyyy-MM-dd")
                Call SetField(SQL, "RDate", snoozeDate, False, True)
            Else
                Dim snoozeDate As String = Format(Date.Today, "yyyy-MM-dd")
                Call SetField(SQL, "RDate", snoozeDate, False, True)
            End If
        End If

        ' Done is reset to False so the rescheduled reminder is picked up again.
        NewTime = Format(wHour, "00") & ":" & Format(wMin, "00")
        Call SetField(SQL, "RTime", NewTime, False, True)
        Call SetField(SQL, "Done", "False", False, True)

        'update the display
        Manager.FillReminders()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fixed 15-minute snooze for the picture click. At 10:50 it writes 11:05 with today's date.
    ''' </summary>
    Private Sub Snooze2()

        Dim SQL As String

        Dim wHour As Integer
        Dim wMin As Integer

        Dim wDay As Integer
        Dim NewDate As Date
        Dim NewTime As String
        SQL = "SELECT * FROM Reminder WHERE RemID = " & Me.Tag

        wHour = Format(Now.TimeOfDay.Hours, "00")
        wMin = Format(Now.TimeOfDay.Minutes, "00")
        wDay = 0
        wMin = wMin + 15


        If wMin > 59 Then
            wMin = wMin - 60
            wHour = wHour + 1
        End If
        If wHour > 23 Then
            wHour = wHour - 24

            Dim snoozeDate As String = Format(Date.Today.AddDays(1), "yyyy-MM-dd")
            'Set date
            Call SetField(SQL, "RDate", snoozeDate, False, True)
        Else
            If wDay = 1 Then
                NewDate = Today.AddDays(1)
                Dim snoozeDate As String = Format(NewDate, "yyyy-MM-dd")

                'Set date
                Call SetField(SQL, "RDate", snoozeDate, False, True)
            ElseIf wDay = 7 Then
                NewDate = Today.AddDays(7)
                Dim snoozeDate As String = Format(NewDate, "yyyy-MM-dd")
                Call SetField(SQL, "RDate", snoozeDate, False, True)
            Else
                Dim snoozeDate As String = Format(Date.Today, "yyyy-MM-dd")
                Call SetField(SQL, "RDate", snoozeDate, False, True)
            End If
        End If

        NewTime = Format(wHour, "00") & ":" & Format(wMin, "00")
        Call SetField(SQL, "RTime", NewTime, False, True)
        Call SetField(SQL, "Done", "False", False, True)

        'update the display
        Manager.FillReminders()
        Me.Close()
    End Sub

    Private Sub BtnDismiss_Click(sender As Object, e As EventArgs) Handles BtnDismiss.Click
        Dim SQL As String = "SELECT * FROM Reminder WHERE RemID = " & Me.Tag
        ' Dismissing only marks the record done; the list is then refreshed so it no longer shows
        ' as pending.
        Call SetField(SQL, "Done", "True", False, True)
        Manager.FillReminders()
        Me.Close()
    End Sub

    Private Sub BtnReply_Click(sender As Object, e As EventArgs) Handles BtnReply.Click
        ' Opens the Reminder form beside this one, prefilled with the sender as recipient and a
        ' "Re: " subject. The original is then marked done.
        With Reminder
            .TbTransaction.Text = 2
            .Top = Me.Top - 100
            .Left = Me.Left + 100
            .Show()
            .BringToFront()
            .CbUser.Text = tbFrom.Text
            .TbSubject.Text = "Re: " & tbSubject.Text
        End With

        Dim SQL As String = "SELECT * FROM Reminder WHERE RemID = " & Me.Tag
        Call SetField(SQL, "Done", "True", False, True)
        Manager.FillReminders()
        Me.Close()
    End Sub

    Private Sub cbSnooze_TextChanged(sender As Object, e As EventArgs) Handles cbSnooze.TextChanged
        ' Snooze closes this form, so it runs only once the combo box has finished its change.
        BeginInvoke(New MethodInvoker(AddressOf Snooze))
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Call Snooze2()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Me.BringToFront()

        If File.Exists(MusicPath) Then
            My.Computer.Audio.Play(MusicPath)
        Else
            Beep()
        End If

    End Sub
End Class
