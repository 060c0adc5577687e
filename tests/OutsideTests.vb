Imports System.IO
Imports System.Net
Imports Microsoft.Win32
Imports Mono.Data.Sqlite

''' <summary>
''' The jobs that end in an outside program or server: the Excel export, address labels, the
''' calendar and the update check, each through the program's own forms and classes.
''' </summary>
Public Class OutsideTests

    Public Sub New()
        TestSupport.Init()
    End Sub

    ''' <summary>
    ''' Values are bound in order to the ? placeholders as positional parameters, so dates and text
    ''' need no quoting.
    ''' </summary>
    Private Shared Sub Exec(Sql As String, ParamArray Values() As Object)
        Using cn As New SqliteConnection("Data Source=" & DataDir & "SA.mdb")
            cn.Open()
            Using cmd As SqliteCommand = cn.CreateCommand()
                cmd.CommandText = Sql
                For Each Value In Values
                    cmd.Parameters.Add(New SqliteParameter With {.Value = Value})
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared ReadOnly Property MergeFile As String
        Get
            Return DataDir & "Reports/MergeFile.xls"
        End Get
    End Property

    Private Shared Function ExportForm(Target As String, StartDate As Date, EndDate As Date) As ExcelExport
        ' Assigning to the function name sets its result; the program's shared ExcelExport form is
        ' reused, so settings left from earlier use carry over, which the header test relies on.
        ExportForm = Forms.ExcelExport
        ExportForm.Show()
        ExportForm.CmbTarget.Text = Target
        ExportForm.dtpStartDate.Value = StartDate
        ExportForm.dtpEndDate.Value = EndDate
    End Function

    <Fact>
    Public Sub ExportWritesCustomersAndVisitsOfTheRange()
        ' Only Exportone's last contact, 10 March 2031, falls inside the March range; Exporttwo's
        ' in April does not.
        Exec("INSERT INTO Customer (FirstName, LastName, City, DateLastContact) VALUES (?, ?, ?, ?)", "Xena", "Exportone", "Bath", #3/10/2031#)
        Exec("INSERT INTO Customer (FirstName, LastName, City, DateLastContact) VALUES (?, ?, ?, ?)", "Yuri", "Exporttwo", "Leeds", #4/10/2031#)
        Exec("INSERT INTO History (LastName, VisitDate, VisitTime, Title) VALUES (?, ?, ?, ?)", "Exportone", #3/31/2031#, "10:30", "Boiler service")
        Dim F = ExportForm("Customer", #3/1/2031#, #3/31/2031#)
        F.chkHeaderRow.Checked = True
        Answering(Sub() F.cmdContinue.PerformClick(), DialogResult.Yes)
        Dim Sheet = File.ReadAllLines(MergeFile)
        ' A header line plus the one customer in range.
        Assert.Equal(2, Sheet.Length)
        Assert.StartsWith("First Name" & vbTab & "Last Name", Sheet(0))
        ' Three empty fields lie between the surname and Bath, hence four tabs.
        Assert.StartsWith("Xena" & vbTab & "Exportone" & vbTab & vbTab & vbTab & vbTab & "Bath", Sheet(1))

        F.CmbTarget.Text = "History"
        F.chkHeaderRow.Checked = False
        Answering(Sub() F.cmdContinue.PerformClick(), DialogResult.Yes)
        ' Without the header the sheet is one visit line: the date is written day-first with a
        ' time, one field is empty before the title, and the line ends in a tab.
        Assert.Equal({"Exportone" & vbTab & "31/03/2031 00:00:00" & vbTab & "10:30" & vbTab & vbTab & "Boiler service" & vbTab}, File.ReadAllLines(MergeFile))
        F.Close()
    End Sub

    <Fact>
    Public Sub ExportReportsEmptyRangeAsksBeforeReplacingAndKeepsHeaderChoice()
        Dim F = ExportForm("Customer", #1/1/2040#, #1/2/2040#)
        ' Nothing was contacted in this range of 2040.
        Assert.Contains("Query returned no results!", Answering(Sub() F.cmdContinue.PerformClick(), DialogResult.Yes))

        File.WriteAllText(MergeFile, "kept")
        ' With a file already there, answering No must leave it untouched.
        Dim Seen = Answering(Sub() F.cmdContinue.PerformClick(), DialogResult.No)
        Assert.Contains(Seen, Function(s) s.EndsWith("MergeFile.xls already exists - overwrite?"))
        Assert.Equal("kept", File.ReadAllText(MergeFile))
        ' Replacing it with an empty range leaves it too.
        Assert.Contains("Query returned no results!", Answering(Sub() F.cmdContinue.PerformClick(), DialogResult.Yes))
        Assert.Equal("kept", File.ReadAllText(MergeFile))

        F.chkHeaderRow.Checked = False
        F.cmdClose.PerformClick()
        ' The header choice cleared before Close is expected to survive reopening the form.
        Assert.False(ExportForm("Customer", Today, Today).chkHeaderRow.Checked)
        Forms.ExcelExport.Close()
    End Sub

    <Fact>
    Public Sub AMissingLabelTemplateIsReported()
        Registry.SetValue(KeyName, "LabelPrinter", "Brother QL-700")
        ' The label printer is named but its template removed, so printing labels must fail.
        File.Delete(DataDir & "Templates/Address3.lbx")
        Answering(Sub() Forms.Customer.X100ToolStripMenuItem.PerformClick())
        ' The error is expected as a row in Main's DgvAutotext grid.
        Assert.Contains(Forms.Main.DgvAutotext.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(0).Value) = "Label file Address3.lbx not found or incorrect label type chosen!")
    End Sub

    <Fact>
    Public Sub CalendarListsAVisitWrittenEarlier()
        ' A second ClsCalendar reads back what the first wrote, so the event has to outlive the
        ' object that wrote it.
        Call New ClsCalendar().UpdateCalendarEvent(#5/1/2031 10:30:00 AM#, "Boiler service")
        Dim Later As New ClsCalendar
        Later.GetCalendar(#5/1/2031#, #5/2/2031#)
        Assert.Contains(Later.CalEvents, Function(e) e.Description = "Boiler service" AndAlso e.Start.DateTime = #5/1/2031 10:30:00 AM#)
    End Sub

    <Fact>
    Public Sub StartShowsANewerUpdaterAndDownloadsIt()
        gs_UBuildSource = "http://localhost:8357/Download/UChangeList.txt"
        gs_UFileSource = "http://localhost:8357/Download/UpDater.exe"
        gs_AppPath = DataDir
        ' No server answering: Main opens with no message and no update form. A message left open
        ' by an earlier test would count down into the new Main's empty queue, so it goes first.
        Forms.Message.Dispose()
        Forms.Main.Dispose()
        ' With nothing on port 8357, Main must show without any message.
        Assert.Empty(Answering(Sub() Forms.Main.Show()))
        Assert.False(Forms.GetUpdate.Visible)
        Forms.Main.Dispose()

        Using Server As New HttpListener
            Server.Prefixes.Add("http://localhost:8357/Download/")
            Server.Start()
            Threading.Tasks.Task.Run(Sub()
                                         Do
                                             ' The loop never returns on its own; GetContext
                                             ' throws once the listener is disposed at End Using,
                                             ' which ends the task.
                                             Dim Ctx = Server.GetContext()
                                             ' Paths ending .txt get the change list, any other
                                             ' path the body "updater"; lines end in LF, and the
                                             ' form is expected to show them with CRLF.
                                             Dim Body = Text.Encoding.ASCII.GetBytes(If(Ctx.Request.Url.AbsolutePath.EndsWith(".txt"), "Build 9 of the UpDater" & vbLf & "- faster" & vbLf, "updater"))
                                             Ctx.Response.ContentLength64 = Body.Length
                                             Ctx.Response.OutputStream.Write(Body, 0, Body.Length)
                                             Ctx.Response.Close()
                                         Loop
                                     End Sub)
            Forms.Main.Show()
            Assert.True(Forms.GetUpdate.Visible)
            Assert.Equal("Build 9 of the UpDater" & vbCrLf & "- faster" & vbCrLf, Forms.GetUpdate.TbFileContent.Text)
            Forms.GetUpdate.BtnStartDownload.PerformClick()
            ' The download finishes on later events, so messages are pumped for up to 20 seconds
            ' until the status reads Download Complete.
            Dim Until = Now.AddSeconds(20)
            Do While Forms.GetUpdate.LblStatus.Text <> "Download Complete" AndAlso Now < Until
                Application.DoEvents()
            Loop
        End Using
        Assert.Equal(100, Forms.GetUpdate.ProgressBar.Value)
        Assert.Equal("updater", File.ReadAllText(DataDir & "UpDater.exe"))
        ' The build number 9 is expected to come from "Build 9" in the change list.
        Assert.Equal(9, Registry.GetValue(KeyName, "UpdaterBuild", 0))
        Forms.Main.Hide()
    End Sub
End Class
