Public Class Entry

    ''' <summary>
    ''' Read once when the form is created, before Load runs. When no Password value is stored under
    ''' the key, the default "" gives a length of 0, which Entry_Load treats as "no password set".
    ''' </summary>
    Private mPassword As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "Password", "")
    Dim toolTip1 As New ToolTip()

    ''' <summary>
    ''' Sizes and centres the form, fills the build and database labels, and pre-fills the user ID
    ''' saved by the last successful BtnOK_Click. It then uses the password read at construction to
    ''' choose between the password box and the status message.
    ''' </summary>
    Private Sub Entry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        Me.Width = 612
        Me.Height = 323
        CenterToScreen()
        Me.Show()

        LblBuildNo.Text = "Build:  1.1." & gi_Build
        LblDBaseNo.Text = "Database Version:  " & gi_DatabaseVersion
        TBUserID.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "UserID", "")

        GetTooltips()
        Dim live As Boolean = True
        LblProgramVersion.Text = "Service Admin Pro"

        ' With nothing stored, the password box is hidden. The status text (whose tooltip says a
        ' password can be created inside the program) takes its place.
        If Len(mPassword) = 0 Then
            TbStatus.Visible = True
            TbStatus.Text = "No password Set"
            TbPassword.Visible = False
        Else
            TbStatus.Visible = False
            TbPassword.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Reports whether any running process has the executable's name without its extension.
    ''' </summary>
    Public Function CheckForExistingInstance()
        Dim oProcess As New Process

        Dim strPath As String = gs_AppPath & "\SA.exe"
        Dim strName As String = System.IO.Path.GetFileName(strPath)
        ' Example: gs_AppPath & "\SA.exe" gives file name "SA.exe". The last "." is at index 2, so
        ' the process name searched for is "SA".
        Dim strProcessName As String = strName.Substring(0, strName.LastIndexOf("."c))
        Dim aProcess() As Process = Process.GetProcessesByName(strProcessName)
        If aProcess.Length > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Keeps showing the file dialog until TestField accepts the chosen file. It fills gs_DBName,
    ''' gs_DataPath and gs_Connection, and saves the path and name to the registry. It returns only
    ''' with an accepted file; otherwise it ends the program.
    ''' </summary>
    Private Sub ChooseDBase()
        Dim count As Integer
        Dim FilePathName As String = ""

        While True
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                gs_DBName = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                FilePathName = System.IO.Path.GetFullPath(OpenFileDialog1.FileName)
                ' Removes the file name from the full path, so the trailing separator stays.
                ' Example: "C:\Data\sa.mdb" (14 chars) minus "sa.mdb" (6) gives "C:\Data\". This
                ' is why gs_DataPath & gs_DBName needs no separator elsewhere.
                gs_DataPath = Strings.Left(FilePathName, Len(FilePathName) - Len(gs_DBName))
                gs_Connection = "Provider=Microsoft.jet.OLEDB.4.0; Data Source=" & gs_DataPath & gs_DBName
            End If

            ' If the dialog is cancelled, FilePathName keeps the previous pass's value, which is
            ' "" on the first pass. That value is tested again and can count as a strike.
            If TestField(FilePathName, "Version", "Type") <> False Then Exit While

            Dim dummy As String = MsgBox("Not a valid SA database - please reselect", MsgBoxStyle.Exclamation, "Selection problem")
            count += 1
            ' The third rejected pass sets count to 3, and End then terminates the whole
            ' application at once.
            If count = 3 Then
                Call MsgBox("3 strikes And you're out!", MsgBoxStyle.Exclamation, "Closing Program")
                End
            End If
        End While

        ' Reached only after TestField has accepted a file, so only validated locations are saved.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "DataPath", gs_DataPath)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "DBName", gs_DBName)
    End Sub

    Private Sub GetTooltips()

        ' Set up the ToolTip text for the Object.
        toolTip1.AutoPopDelay = 5000
        ' Delays are in milliseconds: a tip appears after 1 s, stays 5 s, and takes 0.5 s when
        ' moving between controls.
        toolTip1.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        toolTip1.IsBalloon = True

        toolTip1.SetToolTip(BtnOK, "Launch the program now")
        toolTip1.SetToolTip(BtnCancel, "Close the program now")
        toolTip1.SetToolTip(pbLogo, "www.product-site.example")
        toolTip1.SetToolTip(TbPassword, "Enter your password")
        toolTip1.SetToolTip(GbLogin, "Making life easier!")
        toolTip1.SetToolTip(LblProgramVersion, "www.product-site.example")
        toolTip1.SetToolTip(lblCopyright, "www.product-site.example")
        toolTip1.SetToolTip(TbStatus, "A password can be created inside the program")
        toolTip1.SetToolTip(LblBuildNo, "Build number for this version of the program")
        toolTip1.SetToolTip(LblDBaseNo, "Current database build number")
        toolTip1.SetToolTip(LblSoftware, "Just so you know...")
        toolTip1.SetToolTip(Me, "Making life easier!")
    End Sub

    ''' <summary>
    ''' Looks up the typed user name in Staff. It compares Crypt of the typed password with the
    ''' first matching row's UserPassword. If the database cannot be read, it offers to reselect the
    ''' file and retries with the new connection. Cancelling leaves the loop without a return value,
    ''' which the caller's If treats as failure.
    ''' </summary>
    Private Function LoginSucceeded()
        While True

            Dim sqlstring As String
            sqlstring = "Select * FROM Staff WHERE UserName = ?"
            Dim StaffAdapter As New OleDb.OleDbDataAdapter(sqlstring, gs_Connection)
            ' OleDb parameters are positional, so the "?" name does not matter, only the order of
            ' the placeholders.
            StaffAdapter.SelectCommand.Parameters.AddWithValue("?", TBUserID.Text)
            Dim sqlBuilder As New OleDb.OleDbCommandBuilder(StaffAdapter)
            Dim sqlDataset As New DataSet
            ' Errors from Fill (for example, a moved or missing file) jump to Err instead of
            ' escaping to the caller.
            On Error GoTo Err
            StaffAdapter.Fill(sqlDataset, "Staff")

            If sqlDataset.Tables("Staff").Rows.Count = 0 Then
                TbStatus.Text = "Incorrect username - please re-enter"
                TbStatus.Visible = True
                TbPassword.Text = ""
                Return (False)

            Else
                TbStatus.Visible = False
                ' Only Rows(0) is checked, so if user names are duplicated, only the first
                ' returned row counts.
                If Crypt(TbPassword.Text) = sqlDataset.Tables("Staff").Rows(0).Item("UserPassword").ToString Then
                    UserRef.UserID = TBUserID.Text
                Else
                    TbStatus.Text = "Incorrect password - please re-enter"
                    TbPassword.Visible = True
                    TbStatus.Visible = True
                    TbPassword.Text = ""
                    TbPassword.Focus()
                    Return (False)
                End If
            End If
            ' Saving the encrypted entry means the next Entry_Load finds a stored password and
            ' shows the password box.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "Password", Crypt(TbPassword.Text)) 'LOGIN SUCCEEDS HERE
            Return (True)

Err:
            ' Clears the active error so that On Error GoTo Err can catch a failure again on the
            ' next loop pass.
            On Error GoTo -1
            If MsgBox("Current datafile (" & gs_DataPath & gs_DBName & ") was moved or removed -" & vbCrLf &
                            "Please reselect to continue.", MsgBoxStyle.OkCancel, "Can't open datafile") <> MsgBoxResult.Ok Then Exit While
            ChooseDBase()
        End While
    End Function

    Private Function PasswordSucceeded()

        ' Read again here rather than using the field, so it sees a value written after the form
        ' loaded.
        Dim mPassword As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "Password", "")

        TbStatus.Visible = True

        If Crypt(TbPassword.Text) = mPassword Then
            gs_Password = TbPassword.Text
            TbStatus.Text = "Login accepted"
            Return (True)

        Else
            TbStatus.Text = "Invalid Password - please re-enter"
            toolTip1.SetToolTip(TbStatus, "A typo perhaps, or maybe Caps Lock is on?")
            TbPassword.Text = ""
            TbPassword.Focus()
            Return (False)
        End If
    End Function

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        End
    End Sub

    ''' <summary>
    ''' Only a successful login gets past the first If. The file check then guards against the
    ''' database vanishing since login. Both branches save the user ID, set UserRef.UserID and
    ''' gs_User, open Main and close this form.
    ''' </summary>
    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Dim live As Boolean = True

        If LoginSucceeded() Then
            If FileIO.FileSystem.FileExists(gs_DataPath + gs_DBName) Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "UserID", TBUserID.Text)
                UserRef.UserID = TBUserID.Text
                gs_User = TBUserID.Text
                Main.Show()
                Me.Close()
            Else
                If MsgBox("Current datafile (" & gs_DataPath + gs_DBName & ") was moved or removed." & vbCrLf &
                   "Please reselect to continue.", MsgBoxStyle.OkCancel, "Can't open datafile") = MsgBoxResult.Ok Then
                    ' ChooseDBase returns only with an accepted file, so the lines after it always
                    ' run with a valid selection.
                    ChooseDBase()
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "UserID", TBUserID.Text)
                    UserRef.UserID = TBUserID.Text
                    gs_User = TBUserID.Text
                    Main.Show()
                    Me.Close()
                End If
            End If
        End If

    End Sub

    Private Sub TbPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles TbPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the password box follows the same path as clicking OK. The sender argument
            ' is not used by the handler.
            BtnOK_Click("", e)
        End If
    End Sub

    Private Sub TbPassword_KeyUp(sender As Object, e As KeyEventArgs) Handles TbPassword.KeyUp
        ' Hides any earlier error message as soon as the user starts typing.
        If Len(TbPassword.Text) > 0 Then
            TbStatus.Visible = False
        End If
    End Sub

End Class
