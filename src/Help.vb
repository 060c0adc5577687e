''' <summary>
''' Shows a small help window whose title, message, size and position are chosen by a "Form:Number"
''' code placed in TbParameter, such as "C2:3". Load and every activation read a registry flag to
''' decide whether the window may be visible, then rebuild the text from the code. The text before
''' the colon picks the title and where the window sits: under the Customer, History or Invoice
''' form, at a fixed spot, or centred in the parent. The number after it picks the message and the
''' width. Double-clicking the form or its label writes the flag off and hides the window, so it
''' stays hidden on later loads until the flag is set back.
''' </summary>
Public Class Help

#Region "Form handlers and Calls"

    Private Sub Help_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The third argument makes a missing value count as shown. HelpHide stores a Boolean,
        ' which the registry keeps as the text "False", so comparing with that string is what
        ' detects Help being turned off.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "HelpShow", True) = "False" Then
            Me.Visible = False
        Else
            Me.Visible = True
        End If
        'initialise ToolTip
        Dim TipBox As New ToolTip() ' makes a dynamic control with multi-lines
        With TipBox
            .AutoPopDelay = 5000
            .InitialDelay = 1000
            .ReshowDelay = 500
            .IsBalloon = True
            .SetToolTip(LblText, "Click to hide this Form" + vbNewLine + "Double-Click to turn off Help")
        End With

        ' Position must be set before the text, because SetText brings the window to the front
        ' after the code has placed it.
        SetPosition()
        SetText()

        ' Code "C9:5" is the customer-find prompt. Focus goes back to the find box so typing
        ' continues there while the help window is open.
        If TbParameter.Text = "C9:5" Then
            CustomerFind.TbEntry.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every call first resets the size to 250 x 120, so a wider message never carries its width
    ''' over to the next one. Cases 7, 9, 10 and 14 to 17 then widen it to 300 or 320. Cases 14/16
    ''' and 15/17 return identical text. Numbers with no case, such as 18, 19 or anything above 25,
    ''' return an empty message.
    ''' </summary>
    Private Function FetchMessage(Choice As Integer)
        Me.Width = 250
        Me.Height = 120
        Select Case Choice
            Case 0 ' Help trigger
                Return "Click here to hide this Form or " + vbCrLf + "double-click to turn off Help." +
                        vbCrLf + "Reactivate Help in the Options Form"

            Case 1 'Customer form
                Return "View or edit customer address details here." + vbCrLf +
                        "Click another tab to change your view" + vbCrLf +
                        "or Click <Close> to quit the form"
            Case 2 'Customer Form Addresses section
                Return "Click any row of the grid to view details." + vbCrLf +
                        "Click <Add> to add a new record"
            Case 3 'Insert surname here functions
                Return "Fill in the name then press <Enter> or <Tab> on your keyboard." + vbCrLf +
                       "You MUST enter a Surname"
            Case 4 'Insert reference here functions
                Return "Viewing contact details" + vbCrLf +
                        "Enter text to update, or click another tab to continue"
            Case 5 'Customer find Form
                Return "Enter the first few characters of the Surname" + vbCrLf +
                        "to search for a customer"
            Case 6 'no results
                Return "No results found" + vbCrLf +
                    "Clear the input box to try again" + vbCrLf +
                    "or click <Add> to add a new customer"
            Case 7 'action results grid shows
                Me.Width = 300
                Return "Double-click the name in the Results grid," + vbCrLf +
                        "click the Status button to open the Customer Form," + vbCrLf +
                        "or click <Add> to add a new customer"
            Case 8 'lost focus on entry
                Return "Enter more characters to refine the results" + vbCrLf +
                        " or double-click a name in the Results grid to open the Customer Form"
            Case 9
                Me.Width = 320
                Return "Double-click a row in the grid to view/edit a record" + vbCrLf +
                        "Click <Add> to add a new record"
            Case 10
                Me.Width = 320
                Return "Click <Add> to add a new record" + vbCrLf +
                        "or click another tab to change your view"
            Case 11
                Return "Fill in the Form and click <Save>" + vbCrLf +
                        "or click <Cancel> to abandon the addition"
            Case 12 'new/edit production lines
                Return "Edit any fields as required" + vbCrLf +
                        "then click <Close> to finish the edit"
            Case 13
                Return "Click <Close> to close the Form"
            Case 14 'Payments Grid formatted full
                Me.Width = 320
                Return "Enter an amount in the box or click a row in the grid" + vbCrLf +
                        "then click <Apply> to enter a payment," + vbCrLf +
                        "or click another tab to continue"
            Case 15 'historygrid formatted full
                Me.Width = 320
                Return "Double-click a row in the grid to open a file," + vbCrLf +
                        "click an Action button," + vbCrLf +
                        "or click another tab to continue"
            Case 16 'Payments Grid formatted full
                Me.Width = 320
                Return "Enter an amount in the box or click a row in the grid" + vbCrLf +
                        "then click <Apply> to enter a payment," + vbCrLf +
                        "or click another tab to continue"
            Case 17 'historygrid formatted full
                Me.Width = 320
                Return "Double-click a row in the grid to open a file," + vbCrLf +
                        "click an Action button," + vbCrLf +
                        "or click another tab to continue"
            Case 20
                Return "Start typing a Customer surname ," + vbCrLf +
                       "enter a reference number," + vbCrLf +
                       "or click another radio button for a different search"
            Case 21
                Return "Start typing a Customer first name ," + vbCrLf +
                       "or click another radio button for a different search"
            Case 22
                Return "Start typing a Postcode ," + vbCrLf +
                       "or click another radio button for a different search"
            Case 23
                Return "Start typing a phone number," + vbCrLf +
                       "enter a reference number," + vbCrLf +
                       "or click another radio button for a different search"
            Case 24
                Return "Start typing a Company name ," + vbCrLf +
                       "or click another radio button for a different search"
            Case 25
                Return "Start typing a Customer surname ," + vbCrLf +
                       "or click another radio button for a different search"

            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Only the first letter is checked, except for "C" and "M" codes, which must match exactly.
    ''' For example, "C4" gives "Customer Quotes tab", "C9" gives an empty title, and any "H..."
    ''' gives "History Form" whatever follows.
    ''' </summary>
    Private Function FetchTitle(Choice As String)

        If Microsoft.VisualBasic.Left(Choice, 1) = "C" Then
            Select Case Choice
                Case "C0"
                    Return "Customer Form"
                Case "C1"
                    Return "Customer General tab"
                Case "C2"
                    Return "Customer Addresses tab"
                Case "C3"
                    Return "Customer History tab"
                Case "C4"
                    Return "Customer Quotes tab"
                Case "C5"
                    Return "Customer Invoices tab"
                Case "C6"
                    Return "Customer Payments tab"
                Case "C7"
                    Return "Customer Documents tab"
                Case "C8"
                    Return "Adding a new customer"

                Case Else
                    Return ""
            End Select
        ElseIf Microsoft.VisualBasic.Left(Choice, 1) = "F" Then
            Return "Customer Find Form"
        ElseIf Microsoft.VisualBasic.Left(Choice, 1) = "H" Then
            Return "History Form"
        ElseIf Microsoft.VisualBasic.Left(Choice, 1) = "I" Then
            Return "Invoice Form"
        ElseIf Microsoft.VisualBasic.Left(Choice, 1) = "M" Then
            Select Case Choice
                Case "M1"
                    If Me.Parent IsNot Nothing Then
                        ' This centres the window in its parent's client area using the size in
                        ' effect before FetchMessage resets it. For example, a 800 x 600 parent
                        ' and a 250 x 120 window give (400 - 125, 300 - 60) = (275, 240). When
                        ' there is no parent, the location is left as it is.
                        Dim Ex As Integer = Me.Parent.ClientRectangle.Width / 2 - Me.Width / 2
                        Dim Ey As Integer = Me.Parent.ClientRectangle.Height / 2 - Me.Height / 2

                        Me.Location = New Point(Ex, Ey)
                    End If
                    Return "This Help Form"
            End Select
            Return ""
        Else
            Return ""
        End If

    End Function

    Private Sub HelpHide()
        ' This persists the choice, so both Help_Load and Help_Activated keep the window invisible
        ' until the value is changed back elsewhere.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "HelpShow", False)
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The window is hidden while it moves and shown again afterwards. "C", "H" and "I" place its
    ''' top-left corner just below the named form with the left edges aligned, so the help appears
    ''' beneath the form it describes. "F" uses fixed screen coordinates. "M" leaves placement to
    ''' FetchTitle.
    ''' </summary>
    Private Sub SetPosition()
        'determine where to position myself
        Dim Limit As String = Microsoft.VisualBasic.Left(TbParameter.Text, 1)

        Me.Hide()

        Select Case Limit
            Case "C"
                Me.Top = Customer.Top + Customer.Height
                Me.Left = Customer.Left
            Case "F"
                Me.Top = 523
                Me.Left = 105
            Case "H"
                Me.Top = History.Top + History.Height
                Me.Left = History.Left
            Case "I"
                Me.Top = Invoice.Top + Invoice.Height
                Me.Left = Invoice.Left
            Case "M"
        End Select

        MyBase.Show()
    End Sub

    Private Sub SetText()
        Dim Phrase As String

        ' The part before ":" selects the title and the part after it selects the message. An
        ' empty parameter means the form was opened on its own, which gives the "This Help Form"
        ' title, centring and message 3.
        Phrase = TbParameter.Text 'name of form:number of message
        If Len(Phrase) = 0 Then
            Phrase = "M1:3" 'Form is started directly
        End If
        Dim Phrases() As String = Phrase.Split(":"c)

        Me.Text = FetchTitle(Phrases(0))
        ' The text after the colon is converted to the Integer that FetchMessage expects. For
        ' example, "F1:7" gives 7, which selects the results-grid message and a width of 300.
        LblText.Text = FetchMessage(Phrases(1))
        Me.BringToFront()
    End Sub

    Private Sub Help_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' The flag is re-read on every activation, so turning Help off from another form takes
        ' effect the next time this window is activated. The text is also refreshed in case
        ' TbParameter has changed.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "HelpShow", True) = "False" Then
            Me.Visible = False
        Else
            Me.Visible = True
        End If
        SetText()
        Me.BringToFront()
    End Sub


    ''' <summary>
    ''' Double-clicking either the form or its label turns Help off permanently, not just for this
    ''' session.
    ''' </summary>
    Private Sub Help_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        HelpHide()
    End Sub

    Private Sub Help_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick

    End Sub

    Private Sub LblText_Click(sender As Object, e As EventArgs) Handles LblText.Click

    End Sub

    Private Sub LblText_DoubleClick(sender As Object, e As EventArgs) Handles LblText.DoubleClick
        HelpHide()
    End Sub

    ''' <summary>
    ''' Writing a new code into TbParameter reruns the whole load sequence: it checks visibility,
    ''' rebuilds the tooltip, repositions the window and resets the text. This lets callers steer
    ''' the help window just by setting this text.
    ''' </summary>
    Private Sub TbParameter_TextChanged(sender As Object, e As EventArgs) Handles TbParameter.TextChanged
        Help_Load(sender, e)
    End Sub


#End Region

End Class
