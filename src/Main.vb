' Main MDI window of the program. On load it lays out the status strip, shows the start form as a
' child, and applies table updates when CheckVersion reports them. It then downloads a text file
' and opens the update form if a build number read from that file is newer. Two timers drive the
' work while it runs: one keeps the clock current and one pops up due reminders for the current
' user. Minimizing can send the window to the tray and lock it, depending on registry settings,
' and the menu items open other forms as children of this window.
Imports System.Text
Imports System.IO

Public Class Main

    ''' <summary>
    ''' Becomes True with the first tray balloon and is never reset in this class, so the balloon
    ''' and the lock it sets happen once per run.
    ''' </summary>
    Private SuppressBalloon As Boolean = False
    Private UpdaterUpdate As Boolean

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Height = 800
        Me.Width = 1200
        Me.CenterToScreen()
        ' g receives CheckVersion's result; any value above zero is passed on to UpdateTables.
        Dim g As Integer, f As Boolean = True
        Me.Text = "Service Admin Pro"
        Entry.Hide()
        MainSelect.MdiParent = Me
        MainSelect.Show()
        MainSelect.BringToFront()
        StatusStrip1.Show()
        TssUser.Enabled = True
        TssDBase.Enabled = True
        ' These indicators are seeded from the real keyboard state here; after that Main_KeyDown
        ' only flips them on each key press.
        TssCapsLock.Enabled = My.Computer.Keyboard.CapsLock
        TssNumLock.Enabled = My.Computer.Keyboard.NumLock
        TssInsMode.Enabled = My.Computer.Keyboard.ScrollLock
        TssUser.Text = "Current User: " & Start.UserRef.UserID
        TssDBase.Text = "Current Database: " & Start.gs_DataPath & Start.gs_DBName
        TssInsMode.Text = "INS"
        ' When the value is missing the default True is used, so help is shown unless the setting
        ' has been stored as something other than "True".
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "HelpShow", True) = "True" Then
            Help.MdiParent = Me
            Help.TbParameter.Text = "M1:0"
        Else
            Help.Visible = False
        End If
        SetShowDateTime()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "MyPath", Start.gs_AppPath)
        g = CheckVersion()
        If g > 0 Then UpdateTables(g)
        GetVisibleNotes()
        ' A WebException (no network, missing file) is swallowed, so start-up carries on without
        ' the update check; only GetUBuildNo decides whether the update form opens.
        Try
            TbFileContent.Text = New Net.WebClient().DownloadString(gs_UBuildSource)
            If GetUBuildNo() Then
                CorrectTB()
                GetUpdate.MdiParent = Me
                GetUpdate.Show()
            End If
        Catch ex As Net.WebException
        End Try
        ' The reminder timer starts only after everything above has run, so no reminder query runs
        ' during load.
        TimerRem.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies the downloaded text into gs_UpdateText, replacing each LF with CRLF and copying every
    ''' other character as is. i counts from 1 while the string is indexed from 0, which is why i -
    ''' 1 is used.
    ''' </summary>
    Private Sub CorrectTB()
        Dim v_String As String
        Dim v_StringB As StringBuilder
        v_String = TbFileContent.Text
        v_StringB = New StringBuilder()
        Dim i As Integer = 1
        Do While i <= Len(v_String)
            If v_String(i - 1) = vbLf Then
                v_StringB.Append(vbCrLf)
                i += 1
            Else
                v_StringB.Append(v_String(i - 1))
                i += 1
            End If
        Loop
        gs_UpdateText = v_StringB.ToString
    End Sub

    Private Sub ExportToExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        ExcelExport.MdiParent = Me
        ExcelExport.Show()

    End Sub

    ''' <summary>
    ''' Reads characters 6 to 12 of the downloaded text, keeps those IsNumeric accepts and joins
    ''' them into one number. For example "1.02.34" in those positions gives 10234. Seven digits at
    ''' most fit in Int32, so the conversion cannot overflow. The result is stored in
    ''' gi_UpdateBuildNo, and the function returns True only when it is greater than gi_Build.
    ''' </summary>
    Private Function GetBuildNo()
        Dim s As String = ""
        'Checking build version
        Dim g As Integer = 6
        Do
            If IsNumeric(Mid(TbFileContent.Text, g, 1)) Then s &= Mid(TbFileContent.Text, g, 1)
            g += 1
        Loop Until g > 12
        If Len(s) > 0 Then
            gi_UpdateBuildNo = Convert.ToInt32(s)
            If gi_UpdateBuildNo > gi_Build Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Uses the same digit scan as GetBuildNo, but stores the number in gi_UpdaterBuildNo and
    ''' compares it with gi_UBuild. Text shorter than six characters makes Mid return empty strings,
    ''' so s stays empty and the result is False. Any exception shows a fixed message and returns
    ''' False.
    ''' </summary>
    Private Function GetUBuildNo()
        'checks revision, getting updater version in Start table
        Dim s As String = ""
        Try
            Dim g As Integer = 6
            Do
                If IsNumeric(Mid(TbFileContent.Text, g, 1)) Then s &= Mid(TbFileContent.Text, g, 1)
                g += 1
            Loop Until g > 12
            If Len(s) > 0 Then
                gi_UpdaterBuildNo = Convert.ToInt32(s)
                If gi_UpdaterBuildNo > gi_UBuild Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show($"Error: {"Error in Main/GetUBuildNo"}")
            Return False
        End Try
    End Function

    Private Sub SetShowDateTime()
        ' Now is read once, so the date and time shown come from the same moment; the time is
        ' 12-hour, such as "3:07 PM".
        Dim td As DateTime = DateTime.Now
        TssDate.Text = FormatDateTime(td, DateFormat.ShortDate)
        TssTime.Text = Format(td, "h:mm tt")
    End Sub

    Private Sub Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only closes started by the user are cancelled and sent to EndProgram; closes for other
        ' reasons go ahead normally.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            EndProgram()
        End If
    End Sub

    Private Sub Main_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'show Caps Lock, Num Lock and Insert Mode
        Select Case e.KeyCode
            Case Keys.CapsLock
                TssCapsLock.Enabled = Not TssCapsLock.Enabled
                If TssCapsLock.Enabled Then
                    TssCapsLock.BackColor = Color.LightPink
                Else
                    TssCapsLock.BackColor = Color.Aquamarine
                End If
            Case Keys.NumLock
                TssNumLock.Enabled = Not TssNumLock.Enabled
                If TssNumLock.Enabled Then
                    TssNumLock.BackColor = Color.Aquamarine
                Else
                    TssNumLock.BackColor = Color.LightPink
                End If
            Case Keys.Insert
                ' Each Insert press switches the text between INS and OVR, and the colour follows
                ' the new text.
                TssInsMode.Text = IIf(TssInsMode.Text = "OVR", "INS", "OVR")
                If TssInsMode.Text = "INS" Then
                    TssInsMode.BackColor = Color.Aquamarine
                Else
                    TssInsMode.BackColor = Color.LightPink
                End If
        End Select
    End Sub

    Private Sub Main_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        MainSelect1.Hide()
    End Sub

    Private Sub Main_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        MainSelect1.Hide()
    End Sub

    Private Sub Main_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Minimize value 1 means tray mode. The tooltip shows GetRef(1) to GetRef(3) only when
        ' GetRef(3) is longer than one character. The first balloon also sets g_FormLocked, so
        ' restoring afterwards goes through the Lock form.
        If WindowState = FormWindowState.Minimized And My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "Minimize", 0) = 1 Then
            Try
                If Len(GetRef(3)) > 1 Then
                    NotifyIcon1.Text = "SA: " & GetRef(1) & " " & GetRef(2) & " " & GetRef(3)
                Else
                    NotifyIcon1.Text = "No customer selected"
                End If
                NotifyIcon1.Visible = True
                If SuppressBalloon = False Then
                    SuppressBalloon = True
                    NotifyIcon1.BalloonTipTitle = "Service Admin"
                    NotifyIcon1.BalloonTipText = "Click this tray icon to restore the program."
                    NotifyIcon1.ShowBalloonTip(5000)
                    g_FormLocked = True
                End If
                Me.Hide()
            Catch ex As Exception
                MessageBox.Show($"Error: {ex.Message}")
            End Try
        ElseIf g_FormLocked Then
            Lock.Show()
            Lock.BringToFront()
        ElseIf WindowState = FormWindowState.Minimized And My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "Minimize", 0) = 0 Then
            ' The default "a" has length 1, so this branch needs a stored password longer than
            ' three characters. With LockOnMinimize set, the user is asked; without it, the lock
            ' flag is cleared.
            If Len(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "Password", "a")) > 3 Then
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LockOnMinimize", False) = True Then
                    If MsgBox("Lock the program?", MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then g_FormLocked = True
                Else
                    g_FormLocked = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A locked window is not restored; the Lock form is shown instead. Otherwise the window comes
    ''' back in normal state and the tray icon is hidden.
    ''' </summary>
    Private Sub NotifyIcon1_MouseClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseClick
        Try
            If g_FormLocked Then
                Lock.Show()
                Lock.BringToFront()
            Else
                Me.Show()
                WindowState = FormWindowState.Normal
                NotifyIcon1.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show($"Error: {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' Behaves the same as a single click.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Try
            If g_FormLocked Then
                Lock.Show()
                Lock.BringToFront()
            Else
                Me.Show()
                WindowState = FormWindowState.Normal
                NotifyIcon1.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show($"Error: {ex.Message}")
        End Try
    End Sub

    Private Sub TimerRem_Tick(sender As Object, e As EventArgs) Handles TimerRem.Tick
        ' With Resume Next, a failing query, conversion or form call skips that statement and the
        ' tick carries on.
        On Error Resume Next

        Dim td As Date = Date.Today
        Dim nt = DateAndTime.Now.ToString("HH:mm")
        ' The current hour and minute come from the first two and last two characters of the time
        ' written as HH:mm, whatever the culture's short time.
        Dim ch = Strings.Left(nt, 2)
        Dim cm = Strings.Right(nt, 2)
        'Showing a reminder
        Dim str As String
        ' Reminders are read in RDate order and the loop stops at the first due one, so each tick
        ' shows at most one popup, the earliest.
        str = "SELECT * FROM Reminder WHERE [For] = ? AND [Done] = False ORDER BY [RDate]"
        Using daR = New OleDb.OleDbDataAdapter(str, gs_ConnectionR)
            ' OleDb places ? parameters by position, not by name. A Nothing gs_User becomes an
            ' empty string, so the query still runs.
            daR.SelectCommand.Parameters.AddWithValue("@For", If(gs_User, ""))
            Dim btr As New OleDb.OleDbCommandBuilder(daR)
            btr.QuotePrefix = "["
            btr.QuoteSuffix = "]"
            Dim dtR As New DataTable()
            daR.Fill(dtR)
            If dtR.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dtR.Rows.Count - 1
                    ' The dates compare as dates; the hours and minutes compare as text, so RTime
                    ' needs two-digit hours and minutes, as HH:mm has. For example, RTime "0930"
                    ' gives rh "09" and rm "30".
                    Dim rd = Strings.Left(dtR.Rows(i).Item("RDate"), 10)
                    Dim rh = Strings.Left(dtR.Rows(i).Item("RTime"), 2)
                    Dim rm = Strings.Right(dtR.Rows(i).Item("RTime"), 2)
                    ' A reminder is due when its date has passed, or when it is today and its hour
                    ' has passed, or when it is this hour and its minute has been reached. For
                    ' example, today with ch "09", cm "25" against rh "09", rm "30" is not yet
                    ' due, but ch "14" is.
                    If td >= rd Then
                        If td > rd Or ch >= rh Then
                            If td > rd Or ch > rh Or cm >= rm Then
                                ' The reminder's ID goes into gd_RemID and into the popup's Tag
                                ' before the popup is shown.
                                gd_RemID = dtR.Rows(i).Item("RemID")
                                With RemPopUp
                                    .tbFrom.Text = dtR.Rows(i).Item("User")
                                    .tbSubject.Text = dtR.Rows(i).Item("Subject")
                                    .tbMessage.Text = dtR.Rows(i).Item("Comment")
                                    .Tag = gd_RemID
                                    .Show()
                                    .BringToFront()
                                End With
                                Exit Sub
                            End If
                        End If
                    End If
                Next
            End If
        End Using
        If IsFormOpen(Manager) And Not gb_Busy Then
        End If
    End Sub

    Private Sub TimerTss_Tick(sender As Object, e As EventArgs) Handles TimerTss.Tick
        SetShowDateTime()
    End Sub

    Private Sub Main_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        MainSelect1.Hide()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        About.MdiParent = Me
        About.Show()
        About.BringToFront()
    End Sub

    Private Sub FindDuplicatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FindDuplicatesToolStripMenuItem.Click
        Dim CloseForm As Boolean = False
        Duplicate.MdiParent = Me
        Duplicate.Show()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionsToolStripMenuItem.Click
        Options.MdiParent = Me
        Options.Show()
    End Sub

    Private Sub QuitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitToolStripMenuItem.Click
        EndProgram()
    End Sub

    Private Sub ReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Reports.MdiParent = Me
        Reports.Show()
    End Sub

    Private Sub SelectFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectFormToolStripMenuItem.Click
        ' Toggles the start form without closing it, so its state is kept.
        If MainSelect.Visible Then
            MainSelect.Visible = False
        Else
            MainSelect.Visible = True
        End If
    End Sub

    Private Sub StaffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StaffToolStripMenuItem.Click
        Dim CloseForm As Boolean = False
        Staff.MdiParent = Me
        Staff.Show()

    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusBarToolStripMenuItem.Click
        If StatusStrip1.Visible Then
            StatusStrip1.Visible = False
        Else
            StatusStrip1.Visible = True
        End If
    End Sub

    Private Sub Updatetoolstripmenuitem_click(sender As Object, e As EventArgs) Handles UpdateToolStripMenuItem.Click
        ' When Updater.exe is not found in gs_AppPath, a message is shown through AutohideMsg
        ' instead of starting it.
        If File.Exists(gs_AppPath & "\Updater.exe") Then
            Process.Start("Updater.exe")
        Else
            AutohideMsg("Updater.exe is missing - please download SA.zip from our download page", 0)
        End If
    End Sub

    Private Sub ChangePasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangePasswordToolStripMenuItem.Click
        ChangePassword.MdiParent = Me
        ChangePassword.Show()
    End Sub

End Class
