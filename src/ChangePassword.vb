Imports System.Data.OleDb

''' <summary>
''' The current user changes their password. Both stored forms are Crypt's: Staff.UserPassword,
''' which Entry checks at login, and the registry value Password, which Entry and Lock compare
''' against.
''' </summary>
Public Class ChangePassword

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim Da As New OleDbDataAdapter("SELECT * FROM Staff WHERE [UserName] = ?", gc_CN)
        Da.SelectCommand.Parameters.AddWithValue("@UserName", UserRef.UserID)
        Dim Cb As New OleDbCommandBuilder(Da)
        Dim Dt As New DataTable
        Da.Fill(Dt)
        If Dt.Rows.Count = 0 OrElse Crypt(TbOld.Text) <> Dt.Rows(0)("UserPassword").ToString Then
            LblStatus.Text = "Incorrect password - please re-enter"
        ElseIf Len(TbNew.Text) < 4 Then
            LblStatus.Text = "Password must be at least 4 characters long!"
        ElseIf TbNew.Text <> TbNew2.Text Then
            LblStatus.Text = "Passwords don't match - please re-enter"
        Else
            Dt.Rows(0)("UserPassword") = Crypt(TbNew.Text)
            Da.Update(Dt)
            My.Computer.Registry.SetValue(c_STRKEYNAME, "Password", Crypt(TbNew.Text))
            AutohideMsg("Password changed", 40)
            Me.Close()
        End If
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
