Imports System.Drawing
Imports System.Reflection
Imports Microsoft.Win32
Imports Mono.Data.Sqlite

''' <summary>
''' The shell (jobs 2-7 and 9): Main and its side menu, Splat!s and notes, passwords, Lock, Staff,
''' Find Duplicates. Each test puts the settings and the program's globals back as they were.
''' </summary>
Public Class ShellTests
    Inherits ProgramTest

    ''' <summary>
    ''' The base ProgramTest constructor runs first, so Init has already pointed the program at the
    ''' test databases and the settings and Start globals are saved before this row update touches
    ''' Reminder.mdb. Main is shown for every test; ProgramTest.Dispose hides it again.
    ''' </summary>
    Public Sub New()
        ' The timer pops up the first due Splat! of the user, so none of admin's is left due.
        Run("Reminder.mdb", "UPDATE Reminder SET [Done] = 1 WHERE [For] = ?", "admin")
        Forms.Main.Show()
    End Sub

    ''' <summary>
    ''' Runs a form's handler for something no control raises here: the timer's tick, a tray click.
    ''' </summary>
    Private Sub Handler(F As Form, Name As String, Optional E As EventArgs = Nothing)
        ' Handlers take (sender, e). The sender is passed as Nothing, and e falls back to
        ' EventArgs.Empty, so a handler that needs a MouseEventArgs must be given one. GetMethod
        ' finds only non-public instance methods, so a misspelt name leaves Nothing and the Invoke
        ' call throws. An exception inside the handler comes back wrapped in a
        ' TargetInvocationException.
        F.GetType().GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F, {Nothing, If(E, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Rows are written straight into Reminder.mdb. From goes to [User], ForUser goes to [For], and
    ''' Comment is always "About " plus the subject, which the forwarding test checks. RTime is text
    ''' in the "HH:mm" form, and For defaults to admin, the user Init logs in.
    ''' </summary>
    Private Sub AddSplat(Subject As String, From As String, RDate As Date, RTime As String, Optional ForUser As String = "admin", Optional Done As Boolean = False)
        ' Run adds one unnamed parameter per value in order, so the seven values must follow the
        ' order of the column list.
        Run("Reminder.mdb", "INSERT INTO Reminder ([Subject], [Comment], [RDate], [RTime], [User], [For], [Done]) VALUES (?, ?, ?, ?, ?, ?, ?)",
            Subject, "About " & Subject, RDate, RTime, From, ForUser, Done)
    End Sub

    ''' <summary>
    ''' Field is pasted into the SQL between brackets, so it must be a plain column name, while
    ''' Subject goes in as a parameter. ExecuteScalar gives Nothing when no row matches, and only
    ''' one row's value when several share the subject, so each test uses its own "Shell …" subject.
    ''' </summary>
    Private Function Splat(Subject As String, Field As String) As Object
        Return Run("Reminder.mdb", "SELECT [" & Field & "] FROM Reminder WHERE [Subject] = ?", Subject)
    End Function

    <Fact>
    Public Sub Main_shows_the_side_menu_whose_buttons_show_the_strip_in_their_mode()
        ' Forms hands out the program's default instances, so a form closed in one test comes back
        ' as a new instance on its next use.
        Dim Main = Forms.Main, MainSelect = Forms.MainSelect, Strip = Forms.MainSelect1
        Assert.Equal("Current User: admin", Main.TssUser.Text)
        ' The menu item toggles the side menu, and the two clicks are asserted to leave it hidden
        ' and then visible.
        Main.SelectFormToolStripMenuItem.PerformClick()
        Assert.False(MainSelect.Visible)
        Main.SelectFormToolStripMenuItem.PerformClick()
        Assert.True(MainSelect.Visible)
        ' Raise calls the protected OnMouseEnter, so the form's own MouseEnter handler runs.
        ' Hovering Button3 should write "3" into the strip and put the strip at the button's
        ' top-right corner in screen coordinates.
        Raise(MainSelect.Button3, "OnMouseEnter")
        Assert.True(Strip.Visible)
        Assert.Equal("3", Strip.TbParameter1.Text)
        Assert.Equal(MainSelect.Button3.PointToScreen(New Point(MainSelect.Button3.Width, 0)), Strip.Location)
        ' Button5 sets the strip's mode before its Button1 is clicked. The test expects that pair
        ' to open Reminder with TbTransaction "0" and to hide the strip.
        Raise(MainSelect.Button5, "OnMouseEnter")
        Strip.Button1.PerformClick()
        Assert.False(Strip.Visible)
        Assert.True(Forms.Reminder.Visible)
        Assert.Equal("0", Forms.Reminder.TbTransaction.Text)
        ' Closing Reminder lets the next test get a fresh instance from Forms.
        Forms.Reminder.Close()
    End Sub

    <Fact>
    Public Sub The_strip_hides_when_the_pointer_reaches_its_margin_not_its_buttons()
        Dim Strip = Forms.MainSelect1
        Strip.Show()
        ' The MouseEventArgs arguments are button, clicks, x, y and delta. A point at y 30 keeps
        ' the strip shown, while y 2, at its edge, hides it.
        Raise(Strip, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, 30, 0))
        Assert.True(Strip.Visible)
        Raise(Strip, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, 2, 0))
        Assert.False(Strip.Visible)
    End Sub

    <Fact>
    Public Sub A_Splat_due_in_a_minute_waits_under_a_12_hour_clock()
        ' CurrentCulture can be read-only, and Clone gives a writable copy whose short time
        ' pattern can be changed to the 12-hour form.
        Dim Clock = CType(Globalization.CultureInfo.CurrentCulture.Clone(), Globalization.CultureInfo)
        Clock.DateTimeFormat.ShortTimePattern = "h:mm tt"
        Dim Due = Now.AddMinutes(1)
        ' Suppose the test runs at 14:05. The row is stored for today at "14:06", while the cloned
        ' culture would show that time as "2:06 PM". The assertion requires the popup to stay
        ' hidden because the time has not yet come.
        AddSplat("Shell in a minute", "carol", Due.Date, Format(Due, "HH:mm"))
        ' The culture is put back in Finally because ProgramTest.Dispose restores only the
        ' registry values and Start fields, not the thread culture.
        Dim Saved = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = Clock
        ' A popup left open by an earlier test would decide the Visible assertion for the wrong
        ' reason, so it is closed first.
        Forms.RemPopUp.Close()
        Try
            Handler(Forms.Main, "TimerRem_Tick")
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Saved
        End Try
        Assert.False(Forms.RemPopUp.Visible)
        ' The row becomes due a minute later, so it is marked done to keep a later timer tick from
        ' popping it up.
        Run("Reminder.mdb", "UPDATE Reminder SET [Done] = 1 WHERE [Subject] = ?", "Shell in a minute")
    End Sub

    <Fact>
    Public Sub A_new_Splat_due_now_pops_up_and_Dismiss_marks_it_done()
        ' Assigning the integer 5 stores the text "5", the mode the first test saw Button5 give
        ' before Button1 opened Reminder.
        Forms.MainSelect1.TbParameter1.Text = 5
        Forms.MainSelect1.Show()
        Forms.MainSelect1.Button1.PerformClick()
        Dim Reminder = Forms.Reminder
        Reminder.TbSubject.Text = "Shell due now"
        Reminder.TbMessage.Text = "Ring back"
        ' An empty list from Answering means the save showed no message box. The new Splat's For
        ' then defaults to the logged-in admin.
        Assert.Empty(Answering(Sub() Reminder.BtnSave.PerformClick()))
        Assert.Equal("admin", Splat("Shell due now", "For"))
        Handler(Forms.Main, "TimerRem_Tick")
        Dim PopUp = Forms.RemPopUp
        Assert.True(PopUp.Visible)
        Assert.Equal("Shell due now", PopUp.tbSubject.Text)
        PopUp.BtnDismiss.PerformClick()
        Assert.Equal(True, Splat("Shell due now", "Done"))
    End Sub

    <Fact>
    Public Sub Reply_goes_back_to_the_sender_and_snooze_moves_the_time()
        ' A time of "00:00" today is always already due, so the next tick pops this row up.
        AddSplat("Shell reply me", "carol", Today, "00:00")
        Handler(Forms.Main, "TimerRem_Tick")
        ' Reply opens Reminder addressed back to carol with "Re: " in front of the subject. Saving
        ' adds a row For carol and marks the original done.
        Forms.RemPopUp.BtnReply.PerformClick()
        Dim Reminder = Forms.Reminder
        Assert.Equal("carol", Reminder.CbUser.Text)
        Assert.Equal("Re: Shell reply me", Reminder.TbSubject.Text)
        Assert.Empty(Answering(Sub() Reminder.BtnSave.PerformClick()))
        Assert.Equal("carol", Splat("Re: Shell reply me", "For"))
        Assert.Equal(True, Splat("Shell reply me", "Done"))

        AddSplat("Shell snooze me", "carol", Today, "00:00")
        Handler(Forms.Main, "TimerRem_Tick")
        Dim PopUp = Forms.RemPopUp
        ' Soon is taken before the snooze is chosen, and a second time is formatted after it. If
        ' the minute turns between them, for example 10:44:59 giving "10:59" and then 11:00:00
        ' giving "11:00", one of the two still matches.
        Dim Soon As String = Format(Now.AddMinutes(15), "HH:mm")
        PopUp.cbSnooze.Text = "15 mins"
        ' Choosing the snooze by its text runs the combo's handler, and DoEvents processes pending
        ' messages before the row is read back.
        Application.DoEvents()
        Assert.Contains(CStr(Splat("Shell snooze me", "RTime")), {Soon, Format(Now.AddMinutes(15), "HH:mm")})
        Assert.False(PopUp.Visible)
    End Sub

    <Fact>
    Public Sub The_timer_pops_up_only_Splats_whose_day_and_time_have_come()
        ' Only the rows made below are For duetest, so only they can be due. gs_User is a Start
        ' field, so ProgramTest.Dispose puts it back.
        gs_User = "duetest"
        Forms.RemPopUp.Close()
        AddSplat("Shell tomorrow", "admin", Today.AddDays(1), "00:00", "duetest")
        ' Neither row is due yet, except when the test runs during the day's last minute, when
        ' 23:59 would have come.
        AddSplat("Shell tonight", "admin", Today, "23:59", "duetest")
        Handler(Forms.Main, "TimerRem_Tick")
        Assert.False(Forms.RemPopUp.Visible)
        ' Last year's 31 December reads later than most of this year's dates as text.
        AddSplat("Shell last year", "admin", New Date(Today.Year - 1, 12, 31), "23:59", "duetest")
        Handler(Forms.Main, "TimerRem_Tick")
        Assert.True(Forms.RemPopUp.Visible)
        Assert.Equal("Shell last year", Forms.RemPopUp.tbSubject.Text)
        ' Dismiss marks the row done, so it does not pop up for duetest again.
        Forms.RemPopUp.BtnDismiss.PerformClick()
    End Sub

    <Fact>
    Public Sub Manager_titles_keeps_opens_and_deletes_notes_and_clears_done_Splats()
        Dim Manager = Forms.Manager
        Manager.Show()
        AddSplat("Shell done", "admin", Today, "00:00", Done:=True)
        Manager.BtnClearDone.PerformClick()
        ' When no row matches, Splat returns Nothing, so a cleared row gives Null.
        Assert.Null(Splat("Shell done", "RemID"))
        ' EditBox asks for the new note's title as a modal box.
        Dim T As New Timer With {.Interval = 50}
        ' ShowDialog runs its own message loop, so this tick fires while BtnNew.PerformClick is
        ' still blocked on the box. The timer is stopped before the box is filled so that it acts
        ' only once.
        AddHandler T.Tick, Sub()
                               Dim Box = Application.OpenForms.OfType(Of EditBox).FirstOrDefault()
                               If Box Is Nothing Then Return
                               T.Stop()
                               Box.TbEntry.Text = "Shell note"
                               Box.btnContinue.PerformClick()
                           End Sub
        T.Start()
        Manager.BtnNew.PerformClick()
        ' Single throws unless exactly one Note window has this title.
        Dim Note = Application.OpenForms.OfType(Of Note).Single(Function(N) N.Text = "Shell note")
        Note.RtbText.Text = "Milk and eggs"
        ' Reopening the note later shows "Milk and eggs", so closing the note keeps its text.
        Note.Close()
        ' Making a cell of the note's row current selects the note that BtnOpen and BtnDelete act
        ' on.
        Manager.DgvNotes.CurrentCell = Manager.DgvNotes.Rows.Cast(Of DataGridViewRow).Single(Function(R) R.Cells("Title").Value = "Shell note").Cells(1)
        Manager.BtnOpen.PerformClick()
        Note = Application.OpenForms.OfType(Of Note).Single(Function(N) N.Text = "Shell note")
        Assert.Equal("Milk and eggs", Note.RtbText.Text)
        Note.Close()
        Manager.BtnDelete.PerformClick()
        ' The assertion expects GetField to give 0 once no row has this title.
        Assert.Equal(0, GetField("SELECT * FROM Notes WHERE Title = 'Shell note'", "ID"))
        Manager.BtnShared.PerformClick()
        Application.OpenForms.OfType(Of Note).Single(Function(N) N.Text = "SHARED NOTES").Close()
        ' Closing the shared notes window is expected to clear gb_SNOpen.
        Assert.False(gb_SNOpen)
    End Sub

    <Fact>
    Public Sub A_Splat_opened_from_Manager_is_updated_for_yourself_and_forwarded_to_another()
        ' The Splat is dated tomorrow, so it is never due during the test.
        AddSplat("Shell opened", "carol", Today.AddDays(1), "09:00")
        Dim Manager = Forms.Manager
        Manager.Show()
        ' Both passes open the same row. The first pass leaves it For admin and changes its time
        ' in place. The second pass sets For to dave, which is expected to add a forwarded copy.
        ' FillReminders reloads the grid each time so the row index is current.
        For Each NewFor In {"admin", "dave"}
            Manager.FillReminders()
            Dim Row = Manager.DgvRem.Rows.Cast(Of DataGridViewRow).Single(Function(R) R.Cells("Subject").Value = "Shell opened")
            Raise(Manager.DgvRem, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, Row.Index))
            Dim Reminder = Forms.Reminder
            Assert.Equal("carol", Reminder.TbFrom.Text)
            Reminder.CbUser.Text = NewFor
            Reminder.MtbTime.Text = "10:30"
            Assert.Empty(Answering(Sub() Reminder.BtnSave.PerformClick()))
        Next
        Assert.Equal("10:30", Splat("Shell opened", "RTime"))
        ' Two rows now share the subject, so dave's row is picked by For as well.
        Assert.Equal("Forwarded from carol:" & vbCrLf & "About Shell opened",
            Run("Reminder.mdb", "SELECT [Comment] FROM Reminder WHERE [Subject] = ? AND [For] = ?", "Shell opened", "dave"))
    End Sub

    <Fact>
    Public Sub A_changed_password_logs_in_and_the_old_one_is_refused()
        ' The password is stored through the program's own Crypt, so the test does not depend on
        ' the encoding. UserRef.UserID chooses whose password ChangePassword changes.
        Run("SA.mdb", "INSERT INTO Staff ([UserName], [LastName], [UserPassword]) VALUES (?, ?, ?)", "pwtest", "Pwtest", Crypt("oldpw1"))
        UserRef.UserID = "pwtest"
        Dim F = Forms.ChangePassword
        F.Show()
        F.TbOld.Text = "wrong" : F.TbNew.Text = "newpw1" : F.TbNew2.Text = "newpw1"
        F.BtnSave.PerformClick()
        Assert.Equal("Incorrect password - please re-enter", F.LblStatus.Text)
        F.TbOld.Text = "oldpw1"
        F.BtnSave.PerformClick()
        ' The new password is checked in the registry's Password value, which ProgramTest.Dispose
        ' restores.
        Assert.Equal(Crypt("newpw1"), Registry.GetValue(KeyName, "Password", ""))
        Dim Entry = Forms.Entry
        Entry.Show()
        Entry.TBUserID.Text = "pwtest" : Entry.TbPassword.Text = "oldpw1"
        Entry.BtnOK.PerformClick()
        Assert.Equal("Incorrect password - please re-enter", Entry.TbStatus.Text)
        Entry.TbPassword.Text = "newpw1"
        Entry.BtnOK.PerformClick()
        Assert.Equal("pwtest", gs_User)
    End Sub

    <Fact>
    Public Sub Lock_refuses_a_wrong_password_and_the_right_one_restores_Main()
        Dim Main = Forms.Main, Strip = Forms.MainSelect1
        ' Lock is expected to check the registry's Password value, so that value is written
        ' directly.
        Registry.SetValue(KeyName, "Password", Crypt("lockpw1"))
        Strip.TbParameter1.Text = 5
        Strip.Show()
        ' The strip's Button3 in mode 5 asks a question, and answering Yes locks the program.
        Answering(Sub() Strip.Button3.PerformClick(), DialogResult.Yes)
        Assert.True(g_FormLocked)
        Dim Lock = Forms.Lock
        Lock.Show()
        Lock.TbPassword.Text = "wrongpw"
        ' Exactly one box is expected for a wrong password.
        Assert.Equal({"Incorrect password"}, Answering(Sub() Lock.BtnContinue.PerformClick()))
        Lock.TbPassword.Text = "lockpw1"
        Lock.BtnContinue.PerformClick()
        Assert.False(g_FormLocked)
        Assert.True(Main.Visible)
        Assert.False(Lock.Visible)
        ' Restoring from the tray keeps the tray's icon for the next minimise.
        Handler(Main, "NotifyIcon1_MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.NotNull(Main.NotifyIcon1.Icon)
    End Sub

    <Fact>
    Public Sub Staff_adds_a_user_with_rights_edits_keeping_the_password_and_deletes()
        Dim Staff = Forms.Staff
        Staff.Show()
        ' BtnNew starts a blank record, and the second click on it saves the record.
        Staff.BtnNew.PerformClick()
        Staff.TbLogin.Text = "stafftest" : Staff.TbFirstName.Text = "Sam" : Staff.TbLastName.Text = "Zzstaff"
        Staff.TbPassword.Text = "staffpw" : Staff.TbPassword2.Text = "staffpw"
        Staff.ChkCC.Checked = True : Staff.ChkEP.Checked = True
        Staff.BtnNew.PerformClick()
        Staff.Close()
        ' Forms gives a new instance after the Close, so the record is read back from the
        ' database. The test expects BtnLast to land on stafftest.
        Staff = Forms.Staff
        Staff.Show()
        Staff.BtnLast.PerformClick()
        Assert.Equal("stafftest", Staff.TbLogin.Text)
        Assert.True(Staff.ChkCC.Checked And Staff.ChkEP.Checked)
        Assert.False(Staff.ChkEC.Checked Or Staff.ChkVI.Checked)
        Staff.TbAddress1.Text = "1 Test Road"
        ' The raised KeyUp marks the address as edited, and closing with Yes saves it. The stored
        ' password must still equal Crypt("staffpw") afterwards, and logging in with it must work.
        Raise(Staff.TbAddress1, "OnKeyUp", New KeyEventArgs(Keys.D))
        Answering(Sub() Staff.BtnClose.PerformClick(), DialogResult.Yes)
        Assert.Equal(Crypt("staffpw"), GetField("SELECT * FROM Staff WHERE UserName = 'stafftest'", "UserPassword"))
        Dim Entry = Forms.Entry
        Entry.Show()
        Entry.TBUserID.Text = "stafftest" : Entry.TbPassword.Text = "staffpw"
        Entry.BtnOK.PerformClick()
        Assert.Equal("stafftest", gs_User)
        ' Yes confirms the delete, and then no Staff row for stafftest is expected.
        Answering(Sub() Staff.BtnDelete.PerformClick(), DialogResult.Yes)
        Assert.Equal(0, GetField("SELECT * FROM Staff WHERE UserName = 'stafftest'", "UserName"))
    End Sub

    <Fact>
    Public Sub Staff_starts_a_new_record_blank_and_goes_on_browsing_and_editing_after_saving_it()
        ' The test expects Staff to open on this row, with its VC flag checked. A new record must
        ' then clear that flag and the comment.
        Run("SA.mdb", "INSERT INTO Staff ([UserName], [LastName], [UserComment], [VC]) VALUES (?, ?, ?, 1)", "vctest", "Aaavctest", "Van keys")
        Dim Staff = Forms.Staff
        Staff.Show()
        Assert.True(Staff.ChkVC.Checked)
        Staff.BtnNew.PerformClick()
        Assert.False(Staff.ChkVC.Checked)
        Assert.Equal("", Staff.TbComment.Text)
        Staff.TbLogin.Text = "newtest" : Staff.TbLastName.Text = "Newtest"
        Staff.BtnNew.PerformClick()
        ' Moving back and then forward must return to the record just saved, and that record must
        ' still be editable.
        Staff.BtnPrev.PerformClick()
        Staff.BtnNext.PerformClick()
        Assert.Equal("newtest", Staff.TbLogin.Text)
        Staff.TbAddress1.Text = "2 Test Road"
        Raise(Staff.TbAddress1, "OnKeyUp", New KeyEventArgs(Keys.D))
        Answering(Sub() Staff.BtnClose.PerformClick(), DialogResult.Yes)
        Assert.Equal("2 Test Road", GetField("SELECT * FROM Staff WHERE UserName = 'newtest'", "Address1"))
        Staff.Close()
    End Sub

    <Fact>
    Public Sub Find_Duplicates_shows_two_customers_of_the_same_name_and_About_opens()
        ' Three customers share the name Ann Zzzdupe with different addresses, so the form has a
        ' pair to show.
        For Each Address In {"1 Dupe Lane", "1 Dupe Ln", "1 Dupe Road"}
            Run("SA.mdb", "INSERT INTO Customer ([FirstName], [LastName], [Address1]) VALUES (?, ?, ?)", "Ann", "Zzzdupe", Address)
        Next
        Forms.Main.FindDuplicatesToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Dim D = Forms.Duplicate
        Assert.True(D.Visible)
        Assert.Equal({"Zzzdupe", "Zzzdupe"}, {D.TbLastName.Text, D.TbLastName2.Text})
        ' Deleting the second of three namesakes pairs the first with the third.
        Dim First = D.LblRecord1.Text, Second = D.Lblrecord2.Text
        Answering(Sub() D.BtnDelete2.PerformClick(), DialogResult.Yes)
        ' COUNT(*) comes back as Long, hence 0L.
        Assert.Equal(0L, Run("SA.mdb", "SELECT COUNT(*) FROM Customer WHERE [CuID] = ?", Second))
        Assert.Equal(First, D.LblRecord1.Text)
        Assert.Equal("Zzzdupe", D.TbLastName2.Text)
        D.Close()
        ' A database without customers shows no pair, and a delete there does nothing.
        MakeDatabase(DataDir & "Empty.mdb", "SA.sql")
        ' The empty database has the SA schema and no customers. gs_Connection is a Start field,
        ' so ProgramTest.Dispose restores it.
        gs_Connection = "Provider=Microsoft.jet.OLEDB.4.0; Data Source=" & DataDir & "Empty.mdb"
        D = Forms.Duplicate
        D.Show()
        Answering(Sub() D.BtnDelete1.PerformClick(), DialogResult.Yes)
        Assert.Equal("", D.LblRecord1.Text)
        D.Close()
        Forms.Main.AboutToolStripMenuItem.PerformClick()
        Assert.True(Forms.About.Visible)
        Forms.About.Close()
    End Sub

    <Fact>
    Public Sub Help_shows_the_message_of_each_new_parameter()
        Dim Help = Forms.Help
        Help.TbParameter.Text = "M1:5"
        ' Setting the parameter text alone is expected to show Help with the matching message.
        Assert.True(Help.Visible)
        Assert.Contains("Surname", Help.LblText.Text)
    End Sub

    <Fact>
    Public Sub Crypt_encodes_and_a_second_pass_restores_the_text()
        Assert.NotEqual("secret1", Crypt("secret1"))
        ' Crypt applied twice returns the original text.
        Assert.Equal("secret1", Crypt(Crypt("secret1")))
    End Sub
End Class
