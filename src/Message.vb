''' <summary>
''' Shows the messages queued as rows of Main.DgvAutotext one at a time, with a countdown on the
''' close button. When the countdown ends or the button is clicked, DgvDelete removes row 0 and
''' DgvStart shows the next row, closing the form once the grid reports one row or fewer. Clicking
''' LblMsg or the picture stops the countdown so the current message stays open. mTimeLeft and
''' mRowCount are shared by these handlers.
''' </summary>
Public Class Message
    Private mTimeLeft As Integer = 40                                                'Time while this form is open
    Private mRowCount As Integer = 0                                                 'test for empty dgv

#Region "Form events"
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        DgvDelete()
    End Sub

    ''' <summary>
    ''' The row's Time cell chooses the countdown: 0 reads the AutoMsg registry value (default 40),
    ''' a negative value reads AutoMsgS (default 5), and a positive value is used as is, so Time 25
    ''' gives 25. DgvStart then repeats this for row 0.
    ''' </summary>
    Private Sub Message_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim btime As Integer
        btime = CInt(Main.DgvAutotext.Rows(0).Cells("Time").Value)
        GetTooltips()

        'Deal with prior messages at startup
        LblMessage.Text = CStr(Main.DgvAutotext.Rows(0).Cells("Msg").Value)
        If btime = 0 Then
            mTimeLeft = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "AutoMsg", 40))
        Else
            If btime < 0 Then
                mTimeLeft = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "AutoMsgS", 5))
            Else
                mTimeLeft = btime
            End If
        End If

        'Default window parameters
        TopMost = True
        DgvStart()
    End Sub

    ''' <summary>
    ''' Depends on mRowCount having been set by DgvStart. Removing row 0 makes the next queued
    ''' message the new row 0.
    ''' </summary>
    Private Sub DgvDelete()
        If mRowCount > 0 Then
            Main.DgvAutotext.Rows.RemoveAt(0)
            mRowCount = Main.DgvAutotext.RowCount

            If mRowCount > 1 Then
                DgvStart()
            Else
                Me.Close()
            End If
            DgvStart()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub DgvStart()
        ' Any failing line, such as a missing cell, is skipped and execution continues with the
        ' next line.
        On Error Resume Next
        Dim btime As Integer

        ' Get/set the time for the rowcount+1
        mRowCount = Main.DgvAutotext.RowCount
        ' At least two rows must be present; with one row or none, the form closes.
        If mRowCount > 1 Then
            btime = CInt(Main.DgvAutotext.Rows(0).Cells("Time").Value)
            LblMessage.Text = CStr(Main.DgvAutotext.Rows(0).Cells("Msg").Value)

            If btime = 0 Then
                mTimeLeft = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "AutoMsg", 40))
            Else
                If btime < 0 Then
                    mTimeLeft = CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "AutoMsgS", 5))
                Else
                    mTimeLeft = btime
                End If
            End If

            ' A zero time, for example a registry value of 0, skips the countdown and moves
            ' straight to the next message.
            If mTimeLeft = 0 Then
                Timer1.Enabled = False
                DgvDelete()
            Else
                Timer1.Enabled = True
                BtnClose.Text = "Ok  [ " & mTimeLeft & " ]"
            End If
        Else
            Me.Close()
        End If
    End Sub
#End Region

#Region "Form Cosmetics"
    Private Sub GetTooltips()
        Dim ToolTip1 As New ToolTip With {
             .AutoPopDelay = 5000,
             .InitialDelay = 1000,
             .ReshowDelay = 500,
             .IsBalloon = True
         }
        ToolTip1.SetToolTip(LblMessage, "Information appears here")
        ToolTip1.SetToolTip(BtnClose, "Click this button to close the Form")
        ToolTip1.SetToolTip(LblMsg, "Click here to prevent the Form from closing")
        ToolTip1.SetToolTip(PictureBox1, "This Form autohides." & vbCrLf & "Please specify delay in the Options Form")
    End Sub

    Private Sub LblMsg_Click(sender As Object, e As EventArgs) Handles LblMsg.Click
        Timer1.Enabled = False                                                      'Form stays open
        BtnClose.Text = "Close"
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        mTimeLeft -= 1

        ' The button text is refreshed only when the count's last digit is 5 or 0, and it is shown
        ' divided by ten to one decimal: 35 gives "Ok  [ 3.5 ]", while 34 leaves the text
        ' unchanged.
        If Strings.Right(CStr(mTimeLeft), 1) = 5 Or Strings.Right(CStr(mTimeLeft), 1) = 0 Then BtnClose.Text = "Ok  [ " & FormatNumber(mTimeLeft / 10, 1, TriState.True, TriState.UseDefault, TriState.UseDefault) & " ]"
        ' The timer is stopped before DgvDelete so it cannot tick again while the next message is
        ' being loaded.
        If mTimeLeft <= 0 Then
            Timer1.Enabled = False
            DgvDelete()
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Timer1.Enabled = False                                                      'Form stays open
        BtnClose.Text = "Close"
    End Sub
#End Region
End Class
