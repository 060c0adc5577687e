''' <summary>
''' The Splat! form. Callers set TbTransaction before Show and fill the boxes after it: 0 a new
''' Splat! (MainSelect1), 1 one opened from Manager's list (gd_RemID), 2 a reply (RemPopUp).
''' </summary>
Public Class Reminder

    Private Sub Reminder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillCombo("SELECT [UserName] FROM Staff ORDER BY [UserName]", "UserName", CbUser)
        CbUser.Text = gs_User
        TbFrom.Text = gs_User
        MtbTime.Text = Format(Now, "HH:mm")
    End Sub

    ''' <summary>
    ''' An opened Splat! left addressed to the current user is updated; addressed to another user it
    ''' is sent on as a new one, marked as forwarded when someone else wrote it.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Select Case TbTransaction.Text
            Case 0          'new Splat!
                AddReminderRecord(0)
            Case 1          'opened from Manager
                If CbUser.Text = gs_User Then
                    UpdateRemRecord()
                Else
                    AddReminderRecord(1)
                End If
            Case 2          'reply
                AddRemRecord(CbUser.Text)
        End Select
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
