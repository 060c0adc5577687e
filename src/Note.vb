Imports System.Data.OleDb

''' <summary>
''' A note's window, filled by Utility.OpenNote and GetVisibleNotes; Tag holds its Notes.ID. On
''' closing, the text, position and size go back to that row.
''' </summary>
Public Class Note

    Private Sub Note_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim Cmd As New OleDbCommand With {
            .CommandText = "UPDATE Notes SET [Content] = ?, [XPos] = ?, [YPos] = ?, [XDim] = ?, [YDim] = ? WHERE [ID] = ?",
            .Connection = gc_CN
        }
        With Cmd.Parameters
            .AddWithValue("@Content", RtbText.Text)
            .AddWithValue("@XPos", Me.Left)
            .AddWithValue("@YPos", Me.Top)
            .AddWithValue("@XDim", Me.Width)
            .AddWithValue("@YDim", Me.Height)
            .AddWithValue("@ID", Me.Tag)
        End With
        gc_CN.Open()
        Cmd.ExecuteNonQuery()
        gc_CN.Close()
        ' OpenNote(0) opens the shared note again only once this flag is cleared.
        If Me.Text = "SHARED NOTES" Then gb_SNOpen = False
    End Sub
End Class
