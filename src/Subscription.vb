''' <summary>
''' Form that centers on its parent, then hides and closes itself as soon as it loads; its close
''' button also hides and closes it.
''' </summary>
Public Class Subscription

    Private Sub Subscription_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.CenterToParent

        Me.Hide
        Me.Close

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        Me.Hide
        Me.Close

    End Sub

End Class
