' Creates, loads, updates and deletes rows in the Notes and Reminder tables through OleDb adapters
' and commands, and shows note rows as Note forms. Reminder inserts and updates take their values
' straight from the Reminder form's controls and end by calling Manager.FillReminders.
' AddNoteRecord gets the new note's key back through HandleRowUpdated, which leaves it in
' gd_NotesID. HandleRowUpdated reads the module field cmdGetIdentity, so that field must be set
' before the adapter update that raises RowUpdated.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

''' <summary>
''' Data access for the Notes and Reminder tables. DeleteDone and DeleteRow replace m_DA2, so
''' AddNoteRecord sets it back to the Notes query before it fills and updates through it.
''' </summary>
Module Utility
    ''' <summary>
    ''' Holds a command only while AddNoteRecord's update runs; HandleRowUpdated reads it.
    ''' </summary>
    Private cmdGetIdentity As OleDbCommand
    Private m_DA2 As OleDbDataAdapter = New OleDbDataAdapter("Select * from Notes", gc_RN)


    Public Sub AddNoteRecord()
        Dim cmdInsert As New OleDbCommand()

        ' Access reads # date literals month first, so the invariant MM/dd/yyyy format keeps day
        ' and month from swapping under other cultures. The values are literals plus one
        ' positional parameter, not bound to dr2's columns, so the stored row comes from this
        ' text.
        cmdInsert.CommandText = "INSERT INTO Notes ([Title], [Created], [Priority], [State], [User]) " &
               "VALUES('New Note', #" & Now().ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#, 'Medium', 'Visible', ?)"
        cmdInsert.Parameters.AddWithValue("@User", UserRef.UserID)

        cmdInsert.Connection = gc_CN

        m_DA2 = New OleDbDataAdapter("Select * from Notes", gc_RN)
        m_DA2.InsertCommand = cmdInsert

        Dim dt2 As New DataTable
        ' Fill loads every Notes row only to give dt2 the table's columns; those rows stay
        ' Unchanged, so Update does not send them.
        m_DA2.Fill(dt2)

        'Adding the new record
        Try
        ' The Finally detaches the handler even when Update throws, so a later call cannot attach
        ' a second copy.
        Dim dr2 As DataRow = dt2.NewRow
        dr2("Title") = "New Note"
        dr2("Created") = Now()
        dr2("Priority") = "Medium"
        dr2("State") = "Visible"
        dr2("User") = UserRef.UserID

        dt2.Rows.Add(dr2)
        ' Uses gc_CN, the insert's connection, because @@IDENTITY returns the last key generated
        ' on that connection.
        cmdGetIdentity = New OleDbCommand()
        cmdGetIdentity.CommandText = "SELECT @@IDENTITY"
        cmdGetIdentity.Connection = gc_CN

        'Assign a RowUpdated event handler for the data adapter
        AddHandler m_DA2.RowUpdated, AddressOf HandleRowUpdated
        ' Only the added row is sent; its RowUpdated event fires after the INSERT and writes the
        ' real ID into it.
        m_DA2.Update(dt2)
        Finally
            RemoveHandler m_DA2.RowUpdated, AddressOf HandleRowUpdated
        End Try
        cmdGetIdentity.Dispose()
        cmdGetIdentity = Nothing
        Manager.DgvNotes.Refresh()
    End Sub

    ''' <summary>
    ''' Inserts one reminder from the Reminder form; with Mode above zero and a sender in TbFrom
    ''' other than the current user, the message is marked as forwarded.
    ''' </summary>
    Public Sub AddReminderRecord(Mode As Integer)
        Try
            Dim Da As New OleDbDataAdapter("Select * from Reminder", gc_RN)

            Dim RemTime As String
            Dim RemDate As String
            Dim StoredUser As String = Reminder.CbUser.Text

            If Reminder.RbDate.Checked = True Then
                ' Date and time are sliced from the current time's text: if it reads MM/dd/yyyy
                ' HH:mm:ss, characters 1 to 10 are the date and 12 to 16 are HH:mm. A culture with
                ' another layout gives other slices.
                RemDate = Left(CStr(Now), 10)
                RemTime = Mid(CStr(Now), 12, 5)
            Else
                RemDate = Left(CStr(Reminder.DtpDate.Value), 10)
                RemTime = Reminder.MtbTime.Text
            End If


            ' The result is spliced into the INSERT between # signs rather than bound as a
            ' parameter.
            RemDate = SQLConvert(RemDate)
            If Mode > 0 And UserRef.UserID <> Reminder.TbFrom.Text Then
                Reminder.TbMessage.Text = "Forwarded from " & Reminder.TbFrom.Text & ":" & vbCrLf & Reminder.TbMessage.Text
                Reminder.CbUser.Text = StoredUser
            End If

            ' The five ? markers take the parameters in the order they are added below.
            Dim CmdInsert As New OleDbCommand With {
                .CommandText = "INSERT INTO Reminder ([Subject], [Comment], [RTime], [User], [For], [RDate], " & "[Done]) VALUES(?, ?, ?, ?, ?, #" & RemDate & "#, False)",
                .Connection = gc_RN
            }
            With CmdInsert.Parameters
                .AddWithValue("@Subject", Reminder.TbSubject.Text)
                .AddWithValue("@Comment", Reminder.TbMessage.Text)
                .AddWithValue("@RTime", RemTime)
                .AddWithValue("@User", UserRef.UserID)
                .AddWithValue("@For", Reminder.CbUser.Text)
            End With

            Da.InsertCommand = CmdInsert

            Dim Dt As New DataTable
            Da.Fill(Dt)

            ' These values only mirror the command; its parameters hold fixed values, so Update
            ' inserts what was read from the form above.
            Dim Dr As DataRow = Dt.NewRow
            Dr("User") = UserRef.UserID
            Dr("For") = Reminder.CbUser.Text
            Dr("Comment") = Reminder.TbMessage.Text
            Dr("Subject") = Reminder.TbSubject.Text
            Dr("RDate") = RemDate
            Dr("RTime") = RemTime
            Dr("Comment") = Reminder.TbMessage.Text
            Dr("Done") = False

            Dt.Rows.Add(Dr)
            Da.Update(Dt)

            Debug.Print(Dt.Rows.Count)

            Manager.FillReminders()
            AutohideMsg("New Splat! added", 40)
        Catch ex As Exception
            ' Any failure, from Fill to FillReminders, is only shown and not rethrown, so the
            ' caller cannot tell whether the row was inserted.
            MessageBox.Show(ex.Message & " - " & ex.Source)
        End Try
    End Sub


    ''' <summary>
    ''' Inserts a reminder for ForwardName on its own connection, which Using closes even when the
    ''' insert throws.
    ''' </summary>
    Public Sub AddRemRecord(ForwardName As String)
        Try
            Dim CmdInsert As New OleDbCommand()
            Using conn2 As New OleDbConnection(gs_ConnectionR)
            Dim da2 As New OleDbDataAdapter("Select * from Reminder", conn2)
            conn2.Open()

            Dim RemTime As String
            Dim RemDate As Date

            If Reminder.RbDate.Checked = True Then
                ' With Option Strict Off, the date text is converted to Date under the current
                ' culture.
                RemDate = Left(CStr(Now), 10)
                RemTime = Mid(CStr(Now), 12, 5)

            Else
                RemDate = Left(CStr(Reminder.DtpDate.Value), 10)
                RemTime = Reminder.MtbTime.Text
            End If
            Dim nl As String = Environment.NewLine


            ' Parameters bind by position, so they are added in the INSERT's column order:
            ' Subject, Comment, RDate, RTime, User, For, Done.
            With CmdInsert.Parameters
                .Add(CmdInsert.CreateParameter()).ParameterName = "Subject"
                .Item("Subject").Value = Reminder.TbSubject.Text

                .Add(CmdInsert.CreateParameter()).ParameterName = "Comment"
                .Item("Comment").Value = Reminder.TbMessage.Text

                .Add(CmdInsert.CreateParameter()).ParameterName = "RDate"
                .Item("RDate").Value = RemDate

                .Add(CmdInsert.CreateParameter()).ParameterName = "RTime"
                .Item("RTime").Value = RemTime

                .Add(CmdInsert.CreateParameter()).ParameterName = "User"
                .Item("User").Value = gs_User

                .Add(CmdInsert.CreateParameter()).ParameterName = "For"
                If gs_User = ForwardName Then
                    .Item("For").Value = gs_User
                Else
                    .Item("For").Value = ForwardName
                End If

                .Add(CmdInsert.CreateParameter()).ParameterName = "Done"
                .Item("Done").Value = 0
            End With

            CmdInsert.CommandText =
        "INSERT INTO Reminder ([Subject], [Comment], [RDate], [RTime], [User], [For], [Done]) " &
                "VALUES (?, ?, ?, ?, ?, ?, ?);"
            CmdInsert.CommandType = CommandType.Text
            CmdInsert.Connection = conn2
            CmdInsert.ExecuteNonQuery()
            Manager.FillReminders()
            AutohideMsg("Splat!.", 40)
            End Using
        Catch ex As Exception
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
        End Try
    End Sub


    ''' <summary>
    ''' Deletes every row the query returns and returns False when there are none. The query must
    ''' include the key column so the command builder can generate the DELETE. Value, when given,
    ''' fills the query's one ? parameter.
    ''' </summary>
    Public Function DeleteDone(SQLQuery As String, Optional Value As Object = Nothing)

        Dim conn2 As New OleDbConnection(gs_ConnectionR)
        Dim ds As System.Data.DataSet
        m_DA2 = New OleDbDataAdapter(SQLQuery, conn2)
        If Value IsNot Nothing Then m_DA2.SelectCommand.Parameters.AddWithValue("?", Value)
        ds = New DataSet("Target")

        m_DA2.Fill(ds, "Target")
        ' The builder attaches to m_DA2 and supplies the DeleteCommand that Update runs below.
        Dim cb As New OleDbCommandBuilder(m_DA2)

        If ds.Tables("Target").Rows.Count = 0 Then
            Return False
        End If
        ' Walks backward because each Update accepts the deletion and drops that row from the
        ' collection; with three rows, removing index 2 leaves indexes 0 and 1 in place.
        For n = ds.Tables("Target").Rows.Count - 1 To 0 Step -1
            ds.Tables("Target").Rows(n).Delete()
            m_DA2.Update(ds, "Target")
        Next n

        Manager.DgvRem.Refresh()
        Return True
    End Function
    ''' <summary>
    ''' Deletes only the first row the query returns, from the main database, where notes are kept.
    ''' Value, when given, fills the query's one ? parameter.
    ''' </summary>
    Public Function DeleteRow(SQLQuery As String, Optional Value As Object = Nothing)

        ' Works on gc_CN, whereas DeleteDone opens a new connection from gs_ConnectionR.
        m_DA2 = New OleDbDataAdapter(SQLQuery, gc_CN)
        If Value IsNot Nothing Then m_DA2.SelectCommand.Parameters.AddWithValue("?", Value)
        Dim ds As DataSet
        ds = New DataSet("Target")

        m_DA2.Fill(ds, "Target")
        Dim cb As New OleDbCommandBuilder(m_DA2)

        If ds.Tables("Target").Rows.Count = 0 Then
            Return False
        End If
        ds.Tables("Target").Rows(0).Delete()
        m_DA2.Update(ds, "Target")
        Manager.DgvNotes.Refresh()
        Return True
    End Function
    ''' <summary>
    ''' Opens one Note form for each of the current user's Visible notes, restoring caption,
    ''' priority, text, position and size.
    ''' </summary>
    Public Sub GetVisibleNotes()
        Dim Sql As String = "Select * FROM Notes WHERE User = ? AND State = 'Visible'"
        Dim index As Integer
        Dim da3 As New OleDbDataAdapter(Sql, gc_CN)
        da3.SelectCommand.Parameters.AddWithValue("@User", UserRef.UserID)

        Using da3
            Dim cb3 As New OleDbCommandBuilder(da3)
            cb3.QuotePrefix = "["
            cb3.QuoteSuffix = "]"

            Dim dt3 As New DataTable
            da3.Fill(dt3)

            If dt3.Rows.Count > 0 Then
                For index = 0 To dt3.Rows.Count - 1

                    Dim frm3 As New Note
                    ' The form is shown before its fields are set, so its Load handler runs before
                    ' Tag or text hold the row's values.
                    frm3.Show()

                    frm3.Tag = dt3.Rows(index)("ID")
                    frm3.Text = dt3.Rows(index)("Title")
                    ' Any Priority other than High or Medium is shown as Low in aqua.
                    If dt3.Rows(index)("Priority") = "High" Then
                        frm3.lblPriority.BackColor = Drawing.Color.Orange
                        frm3.lblPriority.Text = "High"
                    ElseIf dt3.Rows(index)("Priority") = "Medium" Then
                        frm3.lblPriority.BackColor = Drawing.Color.Silver
                        frm3.lblPriority.Text = "Medium"
                    Else
                        frm3.lblPriority.BackColor = Drawing.Color.Aqua
                        frm3.lblPriority.Text = "Low"
                    End If
                    If Not IsDBNull(dt3.Rows(index)("Content")) Then
                        frm3.RtbText.Text = dt3.Rows(index)("Content")
                    End If
                    ' YPos is read whenever XPos is present, and YDim whenever XDim is; no lower
                    ' bounds are applied here, unlike OpenNote.
                    If Not IsDBNull(dt3.Rows(index)("XPos")) Then
                        frm3.Left = dt3.Rows(index)("XPos")
                        frm3.Top = dt3.Rows(index)("YPos")
                    End If
                    If Not IsDBNull(dt3.Rows(index)("XDim")) Then
                        frm3.Width = dt3.Rows(index)("XDim")
                        frm3.Height = dt3.Rows(index)("YDim")
                    End If
                Next index
            End If
        End Using
    End Sub

    Private Sub HandleRowUpdated(ByVal sender As Object,
        ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs)

        If e.Status = UpdateStatus.Continue AndAlso e.StatementType = StatementType.Insert Then
            ' Get the Identity column value and store it in the row
            e.Row("ID") = CInt(Int32.Parse(cmdGetIdentity.ExecuteScalar().ToString()))
            ' Leaves the new key in gd_NotesID, which EditBox reads.
            gd_NotesID = e.Row("ID")
            ' Marks the row unchanged so the ID write is not held as a pending edit.
            e.Row.AcceptChanges()
        End If
    End Sub


    ''' <summary>
    ''' Shows a Note form for NoteID, or for the note titled SHARED NOTES when NoteID is 0.
    ''' </summary>
    Public Sub OpenNote(NoteID As Integer)
        Dim MySql As Object

        If NoteID = 0 Then
            ' gb_SNOpen lets the shared note open only once; it is set before the query, and this
            ' module never clears it.
            If gb_SNOpen Then Exit Sub
            MySql = "SELECT * FROM Notes WHERE Title = 'SHARED NOTES'"
            gb_SNOpen = True
        Else
            MySql = "SELECT * FROM Notes WHERE ID = " & NoteID
        End If
        Using nda As New OleDb.OleDbDataAdapter(CStr(MySql), gc_CN)
            Dim ncb As New OleDb.OleDbCommandBuilder(nda)
            ncb.QuotePrefix = "["
            ncb.QuoteSuffix = "]"
            Dim ndt As New DataTable
            Dim frm As Note
            nda.Fill(ndt)
            frm = New Note
            frm.Show()

            ' Rows(0) needs the query to find a row; an empty result throws here, after the blank
            ' form is shown.
            frm.Tag = ndt.Rows(0)("ID")
            frm.Text = ndt.Rows(0)("Title")

            If Not IsDBNull(ndt.Rows(0)("Content")) Then
                frm.RtbText.Text = ndt.Rows(0)("Content")
            End If
            If Not IsDBNull(ndt.Rows(0)("XPos")) Then
                frm.Left = ndt.Rows(0)("XPos")
                frm.Top = ndt.Rows(0)("YPos")
                ' Position is clamped to at least 0: a stored XPos of -20 opens at 0.
                If frm.Left < 0 Then frm.Left = 0
                If frm.Top < 0 Then frm.Top = 0
            End If
            If Not IsDBNull(ndt.Rows(0)("XDim")) Then
                frm.Width = ndt.Rows(0)("XDim")
                ' Width is raised to at least 150 and height to at least 80, so a stored XDim of
                ' 100 opens 150 wide.
                If frm.Width < 150 Then frm.Width = 150
            End If
            If Not IsDBNull(ndt.Rows(0)("YDim")) Then
                frm.Height = ndt.Rows(0)("YDim")
                If frm.Height < 80 Then frm.Height = 80
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Writes subject, comment, date and time from the Reminder form to the reminder whose RemID is
    ''' gd_RemID.
    ''' </summary>
    Public Sub UpdateRemRecord(Optional ReplyState As Boolean = False)
        Dim Cmd As New OleDbCommand()
        Dim RemId As Double = gd_RemID
        Dim RSubject As String
        Dim RContent As String
        Dim RDone As Boolean
        Dim RTime As String
        Dim RDate As String
        Dim RemUser As String
        Dim RemFor As String

        RSubject = Reminder.TbSubject.Text
        RContent = Reminder.TbMessage.Text
        RDone = Reminder.CbDone.CheckState

        RemUser = Reminder.CbUser.Text
        RemFor = Reminder.TbFrom.Text

        If Reminder.RbDate.Checked = True Then
            RDate = Left(CStr(Now), 10)
            RTime = Mid(CStr(Now), 12, 5)
        Else
            RDate = Left(CStr(Reminder.DtpDate.Value), 10)
            RTime = Reminder.MtbTime.Text
        End If

        If ReplyState Then
        End If

        ' OleDb ignores the @names and binds by position, so the Add calls below follow the order
        ' the names appear here.
        Cmd.CommandText =
        "UPDATE [Reminder] SET Subject = @Subject, Comment = @Comment, RDate = @RDate, " &
        "RTime = @RTime WHERE RemID = @RemId"

        With Cmd.Parameters
            .Add("@Subject", OleDbType.VarChar).Value = RSubject
            .Add("@Comment", OleDbType.VarChar).Value = RContent
            .Add("@RDate", OleDbType.VarChar).Value = RDate
            .Add("@RTime", OleDbType.VarChar).Value = RTime
            .Add("@RemId", OleDbType.Double).Value = RemId
        End With
        Cmd.Connection = gc_RN
        ' Open throws if gc_RN is already open; the Finally closes it even when the UPDATE fails.
        gc_RN.Open()
        Try
            Cmd.ExecuteNonQuery()
        Finally
            gc_RN.Close()
        End Try
        Manager.FillReminders()
    End Sub

End Module
