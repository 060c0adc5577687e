''' <summary>
''' Dialog that saves TbEntry's text as the Title of the note whose ID is in gd_NotesID, then
''' reopens that note.
''' </summary>
Public Class EditBox

    Private Sub EditBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TbEntry.Focus()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        Dim NoteSql As String = "SELECT * FROM Notes WHERE ID = " & gd_NotesID
        SetField(NoteSql, "Title", TbEntry.Text, False, False)
        ' Opens a fresh Note form, so the saved title shows as its caption.
        OpenNote(CInt(gd_NotesID))
        Me.Close()
    End Sub
End Class
