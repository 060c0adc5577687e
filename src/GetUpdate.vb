Imports System.Net
Imports System.ComponentModel

Public Class GetUpdate
  ''' <summary>
  ''' Starts True so the form can close without a prompt before any download; it is set False when a
  ''' download starts and back to True only on success, so a failed download still makes Close ask.
  ''' </summary>
  Private DownloadComplete As Boolean = True

#Region "Form Functions"
  Private Sub GetUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Width = 650
    Me.Height = 340
    Me.Left = 250
    Me.Top = 100
    GetToolTips()
    LblBuildNo.Text = "Updater Build No.:  " & gi_UpdaterBuildNo
    TbFileContent.Text = gs_UpdateText
  End Sub

  Private Sub GetUpdate_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    ' Keeps the text box 130 px narrower and 125 px shorter than the form as it resizes.
    TbFileContent.Width = Me.Width - 130
    TbFileContent.Height = Me.Height - 125
  End Sub

#End Region
#Region "Download Functions"

  Private Sub Client_DownloadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    ' Disposes the WebClient that raised this event, since each click creates a new one.
    DirectCast(sender, WebClient).Dispose()
    ' On cancel or error the button is re-enabled for a retry and DownloadComplete stays False.
    If e.Cancelled OrElse e.Error IsNot Nothing Then
      LblStatus.Text = "Download Failed"
      BtnStartDownload.Enabled = True
      Standard.AutohideMsg("The Updater program could not be downloaded", 0)
      Return
    End If
    LblStatus.Text = "Download Complete"
    BtnStartDownload.Enabled = True
    DownloadComplete = True
    GbAction.Enabled = False
    Standard.AutohideMsg("The Updater program has been updated", 0)
    ' The build number is written to the registry only after a successful download.
    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "UpdaterBuild", gi_UpdaterBuildNo)
  End Sub

  Private Sub Client_ProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
    Dim bytesIn As Double = Double.Parse(e.BytesReceived.ToString())
    Dim totalBytes As Double = Double.Parse(e.TotalBytesToReceive.ToString())
    ' TotalBytesToReceive is -1 when the server sends no length, so this skips the update and
    ' avoids a bad division.
    If totalBytes <= 0 Then Return
    ' For example, 512 of 2048 bytes gives 25, shown as "25%" with the bar at 25.
    Dim percentage As Double = bytesIn / totalBytes * 100
    LblProgress.Text = Int(percentage) & "%"
    ProgressBar.Value = Int32.Parse(Math.Truncate(percentage).ToString())
  End Sub
#End Region
#Region "Button Functions"

  Private Sub GetToolTips()
    Dim SAToolTip As New ToolTip
    SAToolTip.AutoPopDelay = 10000
    SAToolTip.InitialDelay = 1000
    SAToolTip.ReshowDelay = 500
    SAToolTip.IsBalloon = True
    SAToolTip.SetToolTip(BtnClose, "Close this Form now")
    SAToolTip.SetToolTip(BtnStartDownload, "Download the update")
    SAToolTip.SetToolTip(TbFileContent, "What's in the update")
  End Sub

  Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
    If DownloadComplete = False Then
      If MsgBox("Download didnt complete - close anyway?", vbYesNo, "Question") = vbYes Then
        Close()
      Else
        Standard.AutohideMsg("Operation cancelled", 0)
      End If
    Else
      Close()
    End If
  End Sub

  Private Sub BtnStartDownload_Click(sender As Object, e As EventArgs) Handles BtnStartDownload.Click
    Dim Client As New Net.WebClient
    ' The form grows 40 px while the text box loses 40 px (165 instead of 125), leaving room for
    ' the progress label and bar below it.
    Me.Height += 40
    TbFileContent.Height = Me.Height - 165
    LblProgress.Top = TbFileContent.Bottom + 20
    ProgressBar.Top = LblProgress.Top - 5
    LblProgress.Visible = True
    ProgressBar.Visible = True
    DownloadComplete = False
    AddHandler Client.DownloadProgressChanged, AddressOf Client_ProgressChanged
    AddHandler Client.DownloadFileCompleted, AddressOf Client_DownloadCompleted
    Client.DownloadFileAsync(New Uri(gs_UFileSource), gs_AppPath & "\" & "UpDater.exe")
    LblStatus.Text = "Download in Progress"
    ' Disabling the button prevents a second download while one is running; the completion handler
    ' re-enables it.
    BtnStartDownload.Enabled = False
  End Sub
#End Region
End Class
