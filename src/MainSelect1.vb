''' <summary>
''' A pop-out strip of three buttons beside MainSelect whose actions depend on a mode number held in
''' TbParameter1: 1 customer, 2 supplier, 3 invoice, 4 part, 5 Splat! and locking. Changing
''' TbParameter1 swaps the button images, pointer entry sets matching tooltips, and a click opens
''' the chosen form as an MDI child of Main and then hides the strip. Every handler reads
''' TbParameter1 when its event fires, so the mode must be set before the buttons are used. The
''' strip also hides itself when the pointer reaches its margin.
''' </summary>
Public Class MainSelect1
    Dim ToolTip1 As New ToolTip

    Private Sub MainSelect1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Places the strip's left edge exactly at the right edge of MainSelect's Button1, so it
        ' appears to extend from that button.
        Me.Left = MainSelect.Button1.Right
        gb_DBaseNotOpenYet = False
        ' The tooltip stays up for 5 seconds, waits 1 second before first showing, and waits 0.5
        ' seconds before showing again when moving between buttons.
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.InitialDelay = 1000
        ToolTip1.ReshowDelay = 500
        ToolTip1.IsBalloon = True
    End Sub

    ''' <summary>
    ''' The buttons cover all but a 6-pixel top and bottom margin and 5 pixels on the right, so this
    ''' fires only when the pointer reaches that margin on its way out. Mono also raises it when the
    ''' pointer enters a button from outside the strip, hence the test for a button under the point.
    ''' </summary>
    Private Sub MainSelect1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        ' e.Location is in this form's client coordinates, which is what GetChildAtPoint expects.
        If GetChildAtPoint(e.Location) Is Nothing Then Me.Hide()
    End Sub

    ''' <summary>
    ''' Closes the default instances of these five forms so that a find or add action starts without
    ''' them open. Only the Button1 and Button2 clicks call this; locking through Button3 leaves
    ''' open forms in place.
    ''' </summary>
    Private Sub CloseForms()
        Customer.Close()
        Invoice.Close()
        InvoiceFind.Close()
        PartFind.Close()
        Manager.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call CloseForms()
        ' TbParameter1 holds text but is compared with numbers, so it must contain a numeric
        ' value. Values outside 1 to 5 open nothing, and the strip still hides.
        Select Case TbParameter1.Text
            Case 1          'find customer
                CustomerFind.MdiParent = Main
                CustomerFind.Show()
            Case 2          'find supplier
                CustomerFind.MdiParent = Main
                ' Supplier search reuses CustomerFind, with RBFilter1 checked before Show so the
                ' form opens already filtered.
                CustomerFind.RBFilter1.Checked = True
                CustomerFind.Show()
            Case 3          'find invoice
                InvoiceFind.MdiParent = Main
                InvoiceFind.Show()
            Case 4          'find part
                PartFind.MdiParent = Main
                PartFind.Show()
            Case 5          'new Splat!
                ' Descending order puts the highest RemID in the first row. The value read through
                ' Standard.GetField is stored in gd_RemID before Reminder is shown.
                Dim SQLa = "SELECT [RemID] From Reminder ORDER By [RemID] DESC"
                gd_RemID = Standard.GetField(SQLa, "RemID", "string", False)
                Reminder.MdiParent = Main
                ' Centres Reminder in Main's client area. For example, a 1000x700 client area and
                ' a 400x300 form give the point (300, 200). Odd differences produce halves that
                ' are converted implicitly to Integer.
                Reminder.Location = New System.Drawing.Point(((Main.ClientSize.Width) - (Reminder.Width)) / 2, ((Main.ClientSize.Height) - (Reminder.Height)) / 2)
                ' Reminder's TbTransaction is reset to 0 on every open, before Show, so Reminder
                ' sees that value when it first appears.
                Reminder.TbTransaction.Text = 0
                Reminder.Show()
                Reminder.BringToFront()
        End Select
        ' Runs after every case, including unmatched modes, so each click closes the strip.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The tooltip text follows the same mode mapping as Button1_Click, so the hint always names
    ''' the action a click would perform.
    ''' </summary>
    Private Sub Button1_MouseEnter(sender As Object, e As EventArgs) Handles Button1.MouseEnter
        ToolTip1.IsBalloon = True
        Select Case TbParameter1.Text
            Case 1          'find customer
                ToolTip1.SetToolTip(Button1, "Find a customer")
            Case 2          'find supplier
                ToolTip1.SetToolTip(Button1, "Find a supplier")
            Case 3          'find invoice
                ToolTip1.SetToolTip(Button1, "Find an invoice")
            Case 4          'find part
                ToolTip1.SetToolTip(Button1, "Find a part")
            Case 5          'new Splat!
                ToolTip1.SetToolTip(Button1, "New Splat!")
            Case Else
                ToolTip1.SetToolTip(Button1, "")
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same mapping as Button1_MouseEnter and declares no Handles clause.
    ''' </summary>
    Private Sub Button1_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.IsBalloon = True
        Select Case TbParameter1.Text
            Case 1          'find customer
                ToolTip1.SetToolTip(Button1, "Find a customer")
            Case 2          'find supplier
                ToolTip1.SetToolTip(Button1, "Find a supplier")
            Case 3          'find invoice
                ToolTip1.SetToolTip(Button1, "Find an invoice")
            Case 4          'find part
                ToolTip1.SetToolTip(Button1, "Find a part")
            Case 5          'new Splat!
                ToolTip1.SetToolTip(Button1, "New Splat!")
            Case Else
                ToolTip1.SetToolTip(Button1, "")
        End Select
    End Sub

    ''' <summary>
    ''' Add actions follow the same close, then open, then hide sequence as Button1_Click.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call CloseForms()
        Select Case TbParameter1.Text
            Case 1          'add customer
                Customer.BringToFront()
                ' Each add case sets the target form's own TbParameter1 to 1 before showing it,
                ' the same way this strip is steered by its TbParameter1.
                Customer.TbParameter1.Text = 1
                Customer.MdiParent = Main
                Customer.Show()
            Case 2          'add supplier
                Supplier.BringToFront()
                Supplier.TbParameter1.Text = 1
                Supplier.MdiParent = Main
                Supplier.Show()
            Case 2          'add invoice

            Case 4          'add part
                Stock.BringToFront()
                Stock.TbParameter1.Text = 1
                Stock.MdiParent = Main
                Stock.Show()
            Case 5          'Splat! manager
                Manager.MdiParent = Main
                Manager.Show()
                Manager.BringToFront()
                Manager.BringToFront()
            Case Else
                'do nothing 
        End Select
        Me.Hide()
    End Sub

    Private Sub Button2_MouseEnter(sender As Object, e As EventArgs) Handles Button2.MouseEnter
        ToolTip1.IsBalloon = True
        Select Case TbParameter1.Text
            Case 1          'add customer
                ToolTip1.SetToolTip(Button2, "Add a new customer")
            Case 2          'add supplier
                ToolTip1.SetToolTip(Button2, "Add a new supplier")
            Case 3          'add invoice
                ToolTip1.SetToolTip(Button2, "Add a new invoice")
            Case 4          'add part
                ToolTip1.SetToolTip(Button2, "Add a new part")
            Case 5          'Splat! manager
                ToolTip1.SetToolTip(Button2, "Open Notes/Splat! manager")
            Case Else
                ToolTip1.SetToolTip(Button2, "")
        End Select
    End Sub

    Private Sub Button2_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.IsBalloon = True
        Select Case TbParameter1.Text
            Case 1          'add customer
                ToolTip1.SetToolTip(Button2, "Add a new customer")
            Case 2          'add supplier
                ToolTip1.SetToolTip(Button2, "Add a new supplier")
            Case 3          'add invoice
                ToolTip1.SetToolTip(Button2, "Add a new invoice")
            Case 4          'add part
                ToolTip1.SetToolTip(Button2, "Add a new part")
            Case 5          'Splat! manager
                ToolTip1.SetToolTip(Button2, "Open Notes/Splat! manager")
            Case Else
                ToolTip1.SetToolTip(Button2, "")
        End Select
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Select Case TbParameter1.Text
            Case 1

            Case 2

            Case 3

            Case 4

            Case 5          'lock the program
                ' Only a Yes answer sets g_FormLocked and minimizes Main. A No answer shows a
                ' brief message through AutohideMsg, and the strip hides either way.
                If MsgBox("This action will lock and minimize the program -- continue?", MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
                    g_FormLocked = True
                    Main.WindowState = FormWindowState.Minimized
                Else
                    Call AutohideMsg("Action cancelled by user", 40)
                End If
            Case Else
                'do nothing 
        End Select
        Me.Hide()
    End Sub

    Private Sub Button3_MouseEnter(sender As Object, e As EventArgs) Handles Button3.MouseEnter
        ' Only mode 5 assigns a tooltip here. In every other mode, Button3's tooltip keeps
        ' whatever text it last had.
        Select Case TbParameter1.Text
            Case 1
            Case 5          'lock the program
                ToolTip1.SetToolTip(Button3, "Lock the program")
        End Select
    End Sub

    Private Sub Button3_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(Button3, "Lock the program")
    End Sub

    ''' <summary>
    ''' The PNGs are embedded resources looked up relative to this form's type, so their names must
    ''' match resources in the same namespace. Mode 3 replaces only Button1's image, leaving Button2
    ''' with its previous picture. Any value outside 1 to 5 changes neither image.
    ''' </summary>
    Private Sub TbParameter1_TextChanged(sender As Object, e As EventArgs) Handles TbParameter1.TextChanged
        Dim MyAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        ' The previous images are captured before replacement so they can be released afterwards.
        Dim oldImage1 As Image = Button1.Image
        Dim oldImage2 As Image = Button2.Image
        If TbParameter1.Text = 1 Then
            Button1.Image = Image.FromStream(MyAssembly.GetManifestResourceStream(Me.GetType(), "Find.png"))
            Button2.Image = Image.FromStream(MyAssembly.GetManifestResourceStream(Me.GetType(), "Add.png"))
        ElseIf TbParameter1.Text = 2 Then
            Button1.Image = Image.FromStream(MyAssembly.GetManifestResourceStream(Me.GetType(), "Find.png"))
            Button2.Image = Image.FromStream(MyAssembly.GetManifestResourceStream(Me.GetType(), "Add.png"))
        ElseIf TbParameter1.Text = 3 Then
            Button1.Image = Image.FromStream(MyAssembly.GetManifestResourceStream(Me.GetType(), "Find.png"))
        ElseIf TbParameter1.Text = 4 Then
            Button1.Image = Image.FromStream(MyAssembly.GetManifestResourceStream(Me.GetType(), "Find.png"))
            Button2.Image = Image.FromStream(MyAssembly.GetManifestResourceStream(Me.GetType(), "Add.png"))
        ElseIf TbParameter1.Text = 5 Then
            Button1.Image = Image.FromStream(MyAssembly.GetManifestResourceStream(Me.GetType(), "Password.png"))
            Button2.Image = Image.FromStream(MyAssembly.GetManifestResourceStream(Me.GetType(), "Diary.png"))
        End If
        ' An old image is disposed only when it has been replaced. If it is still the button's
        ' image, as with Button2 in mode 3, it stays alive because disposing it would break the
        ' button's painting.
        If oldImage1 IsNot Nothing AndAlso oldImage1 IsNot Button1.Image Then oldImage1.Dispose()
        If oldImage2 IsNot Nothing AndAlso oldImage2 IsNot Button2.Image Then oldImage2.Dispose()
    End Sub
End Class
