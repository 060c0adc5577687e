''' <summary>
''' A text message to the mobile number in TbMobile; the opener fills TbName and TbMobile before
''' Show. Send hands the message to the system's sms: handler, as the e-mail buttons hand an
''' address to its mailto: handler.
''' </summary>
Public Class SendSMS

    Private Sub BtnSend_Click(sender As Object, e As EventArgs) Handles BtnSend.Click
        If Len(TbMobile.Text) = 0 Then
            AutohideMsg("No mobile number to send to", 0)
            Exit Sub
        End If
        Try
            Process.Start(String.Format("sms:{0}?body={1}", Replace(TbMobile.Text, " ", ""), Uri.EscapeDataString(TbMessage.Text)))
            Me.Close()
        Catch
            MessageBox.Show("No application is set up to send text messages.", "Send SMS")
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
