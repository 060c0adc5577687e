''' <summary>
''' Keeps the program behind a password: loading minimizes Main, hides MainSelect1 and waits for
''' input. PCheck passes the typed text through Standard.Crypt and compares it with the registry
''' Password value. A match clears g_FormLocked, restores Main and closes this form; a mismatch
''' clears the box for another try. Continue and the Enter key both run PCheck, while Close exits
''' the program after confirmation.
''' </summary>
Public Class Lock
    Private Sub Lock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        Me.CenterToScreen()
        Main.WindowState = FormWindowState.Minimized
        MainSelect1.Hide()
        Me.BringToFront()
        TbPassword.Text = ""
        TbPassword.Focus()
    End Sub

    Private Sub PCheck()
        If Standard.Crypt(TbPassword.Text) = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "Password", "") Then
            g_FormLocked = False
            Main.Show()
            Main.WindowState = FormWindowState.Normal
            Main.NotifyIcon1.Visible = False
            Me.Close()
        Else
            MsgBox("Incorrect password")
            TbPassword.Text = ""
            TbPassword.Focus()
        End If
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        If MsgBox("Close the program - are you sure?", vbOKCancel) = vbOK Then
            ' End stops the process at once if Application.Exit has not already ended it.
            Application.Exit()
            End
        Else
            'continue as normal
        End If
    End Sub

    Private Sub BtnContinue_Click(sender As Object, e As EventArgs) Handles BtnContinue.Click
        PCheck()
    End Sub

    Private Sub TbPassword_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbPassword.KeyPress
        If e.KeyChar = Chr(13) Then  'return
            PCheck()
        End If
    End Sub

    Private Sub TbPassword_TextChanged(sender As Object, e As EventArgs) Handles TbPassword.TextChanged
        ' At least four characters are needed before Continue is enabled.
        If Len(TbPassword.Text) > 3 Then
            BtnContinue.Enabled = True
        Else
            BtnContinue.Enabled = False
        End If
    End Sub

End Class
