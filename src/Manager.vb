Imports System.Data.OleDb

''' <summary>
''' Notes and Splat! manager for the current user: DgvNotes lists the user's notes from the main
''' database, DgvRem the Splat!s addressed to the user from the reminder database.
''' </summary>
Public Class Manager

    Private Sub Manager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillNotes()
        FillReminders()
    End Sub

    Private Sub FillNotes()
        Using Da As New OleDbDataAdapter("SELECT [ID], [Title], [Priority], [Created] FROM Notes WHERE [User] = ? ORDER BY [Created]", gc_CN)
            Da.SelectCommand.Parameters.AddWithValue("@User", UserRef.UserID)
            Dim Dt As New DataTable
            Da.Fill(Dt)
            DgvNotes.DataSource = Dt
        End Using
    End Sub

    ''' <summary>
    ''' Called by Utility and RemPopUp whenever a Splat! changes, whether or not this form is open.
    ''' </summary>
    Public Sub FillReminders()
        Using Da As New OleDbDataAdapter("SELECT [RemID], [Subject], [RDate], [RTime], [User], [Done], [Comment] FROM Reminder WHERE [For] = ? ORDER BY [RDate]", gs_ConnectionR)
            Da.SelectCommand.Parameters.AddWithValue("@For", gs_User)
            Dim Dt As New DataTable
            Da.Fill(Dt)
            DgvRem.DataSource = Dt
        End Using
    End Sub

    ''' <summary>
    ''' AddNoteRecord sets gd_NotesID; EditBox then titles that note and opens it.
    ''' </summary>
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        AddNoteRecord()
        Using Box As New EditBox
            Box.ShowDialog()
        End Using
        FillNotes()
    End Sub

    Private Sub BtnOpen_Click(sender As Object, e As EventArgs) Handles BtnOpen.Click
        If DgvNotes.CurrentRow IsNot Nothing Then OpenNote(DgvNotes.CurrentRow.Cells("ID").Value)
    End Sub

    ''' <summary>
    ''' OpenNote(0) needs the shared note's row, so it is made on first use.
    ''' </summary>
    Private Sub BtnShared_Click(sender As Object, e As EventArgs) Handles BtnShared.Click
        Dim SQL As String = "SELECT * FROM Notes WHERE Title = 'SHARED NOTES'"
        If GetCount(SQL) = 0 Then SetField(SQL, "Title", "SHARED NOTES", True)
        OpenNote(0)
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        If DgvNotes.CurrentRow Is Nothing Then Exit Sub
        DeleteRow("SELECT * FROM Notes WHERE [ID] = ?", DgvNotes.CurrentRow.Cells("ID").Value)
        FillNotes()
    End Sub

    Private Sub BtnClearDone_Click(sender As Object, e As EventArgs) Handles BtnClearDone.Click
        DeleteDone("SELECT * FROM Reminder WHERE [For] = ? AND [Done] = True", gs_User)
        FillReminders()
    End Sub

    ''' <summary>
    ''' Opens the Splat! in Reminder as transaction 1, addressed to the current user.
    ''' </summary>
    Private Sub DgvRem_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvRem.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim Row As DataGridViewRow = DgvRem.Rows(e.RowIndex)
        gd_RemID = Row.Cells("RemID").Value
        Reminder.TbTransaction.Text = 1
        Reminder.MdiParent = Main
        Reminder.Show()
        Reminder.BringToFront()
        Reminder.TbFrom.Text = Row.Cells("User").Value.ToString
        Reminder.TbSubject.Text = Row.Cells("Subject").Value.ToString
        Reminder.TbMessage.Text = Row.Cells("Comment").Value.ToString
        Reminder.CbDone.Checked = Row.Cells("Done").Value
        Reminder.RbLater.Checked = True
        Reminder.DtpDate.Value = Row.Cells("RDate").Value
        Reminder.MtbTime.Text = Row.Cells("RTime").Value.ToString
    End Sub
End Class
