''' <summary>
''' Shows the program's about box: on load it puts the version text and the gi_Build value into the
''' status label, then fixes the form's position and size. The two link labels open the product web
''' page and a new support mail through the default shell handlers.
''' </summary>
Public Class About

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub About_Load(sender As Object, e As EventArgs) Handles Me.Load
        CenterToParent()
        LblStatus.Text = "Service Admin V1.0. This build:  " & gi_Build
        Me.Left = 200
        Me.Top = 50
        Me.Width = 625
        Me.Height = 340
    End Sub

    Private Sub LinkLabel1_Click(sender As Object, e As EventArgs) Handles LinkLabel1.Click
        LinkLabel1.LinkVisited = True
        System.Diagnostics.Process.Start("http://product-site.example")
    End Sub

    Private Sub LinkLabel2_Click(sender As Object, e As EventArgs) Handles LinkLabel2.Click
        LinkLabel2.LinkVisited = True
        System.Diagnostics.Process.Start(String.Format("mailto:{0}", "support@product-site.example"))
    End Sub
End Class
