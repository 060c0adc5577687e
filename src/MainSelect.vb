''' <summary>
''' Side menu shown as an MDI child of Main. Each button's Tag is a mode of the pop-up strip
''' MainSelect1 (1 customers, 2 suppliers, 3 invoices, 4 parts, 5 Splat!); pointing at a button
''' sets that mode and shows the strip beside the button.
''' </summary>
Public Class MainSelect

    Private Sub Button_MouseEnter(sender As Object, e As EventArgs) Handles Button1.MouseEnter, Button2.MouseEnter, Button3.MouseEnter, Button4.MouseEnter, Button5.MouseEnter
        Dim Target As Button = sender
        MainSelect1.TbParameter1.Text = Target.Tag
        MainSelect1.Show()
        ' Set after Show, because MainSelect1_Load sets the strip's Left when it first loads.
        MainSelect1.Location = Target.PointToScreen(New Point(Target.Width, 0))
    End Sub
End Class
