' Staff maintenance form that shows one row at a time from the Staff table and lets the user edit,
' add or delete rows, writing each change back through an OleDb adapter and command builder.
' LoadStaffData fills m_DataTable once when the form loads. The navigation buttons move
' m_RowPosition, and ShowCurrentStaff copies that row into the text boxes and permission check
' boxes. A key press in view mode switches m_Editstate to 2, and moving away or closing in that
' state asks whether to save through UpdateUserRecord. BtnNew toggles between starting an add and
' saving it with SaveNewUserRecord, and passwords pass through Crypt before they are stored.
Imports System.Data.OleDb
Imports System.ComponentModel
Public Class Staff

#Region "Declarations"
    ''' <summary>
    ''' Adapter whose command builder supplies the INSERT, UPDATE and DELETE commands used by every
    ''' Update call in this form; it is replaced whenever LoadStaffData or SaveNewUserRecord runs.
    ''' </summary>
    Private m_da As OleDbDataAdapter
    Private m_CB As OleDbCommandBuilder
    ''' <summary>
    ''' Local copy of the Staff rows, ordered by LastName; all navigation indexes refer to positions
    ''' in this table.
    ''' </summary>
    Private m_DataTable As New DataTable
    ''' <summary>
    ''' Zero-based index of the displayed row in m_DataTable; ShowCurrentStaff assumes it lies
    ''' between 0 and Rows.Count - 1 whenever the table is not empty.
    ''' </summary>
    Private m_RowPosition As Integer = 0
    ''' <summary>
    ''' One-based position of the displayed row, kept equal to m_RowPosition + 1 by the navigation
    ''' buttons and used for their bounds checks.
    ''' </summary>
    Private m_StaffCount As Integer
    ''' <summary>
    ''' Holds the mode last set by SetMode: 0 view, 1 add, 2 edit; the save prompts in navigation
    ''' and close test only for 2.
    ''' </summary>
    Private m_Editstate As Integer
    ''' <summary>
    ''' True from the first BtnNew click until the record is saved or BtnCancel is pressed; BtnNew
    ''' uses it to decide whether a click starts or finishes an add.
    ''' </summary>
    Private m_AddingRecord As Boolean = False
    Private ToolTip1 As New ToolTip
#End Region

#Region "Navigation Buttons"
    Private Sub BtnFirst_Click(sender As Object, e As EventArgs) Handles BtnFirst.Click
        ' Answering Yes writes the boxes into the current row before moving; answering No leaves
        ' the row untouched, so the typed changes are lost when ShowCurrentStaff refills the
        ' boxes.
        If m_Editstate = 2 Then
            Dim response As DialogResult
            response = MsgBox("Save changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Update record?")
            If response = DialogResult.Yes Then
                UpdateUserRecord()
            Else
                SetMode(0)
            End If
        End If
        SetMode(0)
        ' Moving to the first row resets both counters together so that m_StaffCount stays
        ' m_RowPosition + 1.
        m_RowPosition = 0
        m_StaffCount = 1
        ShowCurrentStaff()
    End Sub
    ''' <summary>
    ''' Blanks every field and unticks every permission box; used both for an empty table and for
    ''' starting a new record.
    ''' </summary>
    Private Sub ClearStaffData()
        TbLogin.Text = ""
        TbFirstName.Text = ""
        TbLastName.Text = ""
        TbAddress1.Text = ""
        TbAddress2.Text = ""
        TbAddress3.Text = ""
        TbCity.Text = ""
        TbCounty.Text = ""
        TbPostcode.Text = ""
        TbPhone.Text = ""
        TbMobile.Text = ""
        TbEmail.Text = ""
        CmbStatus.Text = ""
        TbPassword.Text = ""
        TbPassword2.Text = ""
        TbComment.Text = ""
        ChkCC.Checked = False
        ChkEC.Checked = False
        ChkVC.Checked = False
        ChkCJ.Checked = False
        ChkEJ.Checked = False
        ChkVJ.Checked = False
        ChkCP.Checked = False
        ChkEP.Checked = False
        ChkVP.Checked = False
        ChkCI.Checked = False
        ChkEI.Checked = False
        ChkVI.Checked = False

        ' In add mode BtnNew overwrites this caption with "Adding new record" after SetMode(1)
        ' returns.
        GbRecord.Text = "No records found"
    End Sub
    Private Sub LoadStaffData()
        Dim strSql As String
        ' Ordering by LastName fixes the row order the navigation buttons walk through and the
        ' index that SaveNewUserRecord later looks up.
        strSql = "SELECT * FROM Staff ORDER BY LastName"
        m_da = New OleDbDataAdapter(strSql, gs_Connection)
        ' The command builder derives its insert, update and delete commands from this SELECT, so
        ' the Staff table needs a primary key for updates and deletes to be generated.
        m_CB = New OleDbCommandBuilder(m_da)
        ' Fill appends to m_DataTable, and this method runs only once from Admin_Load, so the
        ' table is not cleared first.
        m_da.Fill(m_DataTable)
        ' m_RowPosition keeps its initial value of 0 here, so the form opens on the first row by
        ' LastName.
        m_StaffCount = 1
        ShowCurrentStaff()
    End Sub
    Private Sub SetMode(Mode As Integer) '0=view 1=add 2=edit
        Select Case Mode
            Case 0
                ' The status text is built from whatever the name boxes hold at the moment, so
                ' call this after ShowCurrentStaff has filled them.
                LblStatus.Text = "Viewing " + TbFirstName.Text + " " + TbLastName.Text + " record"
                m_Editstate = 0
                m_AddingRecord = False
                GbRecord.Enabled = True
            Case 1
                LblStatus.Text = "Adding new staff record"
                m_Editstate = 1
                ' Disabling GbRecord also disables every control inside it while a new record is
                ' being typed.
                GbRecord.Enabled = False
                ClearStaffData()
            Case 2
                LblStatus.Text = "Editing current staff record"
                m_Editstate = 2
        End Select
    End Sub
    Private Sub ShowCurrentStaff()
        ' With an empty table no row is indexed; the form only shows blank fields and the "No
        ' records found" caption.
        If m_DataTable.Rows.Count = 0 Then
            ClearStaffData()
        Else
            TbLogin.Text = m_DataTable.Rows(m_RowPosition).Item("UserName").ToString
            TbFirstName.Text = m_DataTable.Rows(m_RowPosition).Item("FirstName").ToString
            TbLastName.Text = m_DataTable.Rows(m_RowPosition).Item("LastName").ToString
            TbAddress1.Text = m_DataTable.Rows(m_RowPosition).Item("Address1").ToString
            TbAddress2.Text = m_DataTable.Rows(m_RowPosition).Item("Address2").ToString
            TbAddress3.Text = m_DataTable.Rows(m_RowPosition).Item("Address3").ToString
            TbCity.Text = m_DataTable.Rows(m_RowPosition).Item("City").ToString
            TbCounty.Text = m_DataTable.Rows(m_RowPosition).Item("County").ToString
            TbPostcode.Text = m_DataTable.Rows(m_RowPosition).Item("Postcode").ToString
            TbPhone.Text = m_DataTable.Rows(m_RowPosition).Item("Phone").ToString
            TbMobile.Text = m_DataTable.Rows(m_RowPosition).Item("Mobile").ToString
            TbEmail.Text = m_DataTable.Rows(m_RowPosition).Item("email").ToString
            CmbStatus.Text = m_DataTable.Rows(m_RowPosition).Item("UserStatus").ToString
            TbComment.Text = m_DataTable.Rows(m_RowPosition).Item("UserComment").ToString
            ' Both password boxes receive the stored, already encoded value, which lets
            ' UpdateUserRecord tell an untouched password from a newly typed one.
            TbPassword.Text = m_DataTable.Rows(m_RowPosition).Item("UserPassword").ToString
            TbPassword2.Text = m_DataTable.Rows(m_RowPosition).Item("UserPassword").ToString
            ' Permission columns are stored as -1 or 0 by the save methods; -1 equals the numeric
            ' value of True in Visual Basic, so it compares equal and ticks the box.
            If m_DataTable.Rows(m_RowPosition).Item("CC") = True Then
                ChkCC.Checked = True
            Else
                ChkCC.Checked = False
            End If
            If m_DataTable.Rows(m_RowPosition).Item("EC") = True Then
                ChkEC.Checked = True
            Else
                ChkEC.Checked = False
            End If
            If m_DataTable.Rows(m_RowPosition).Item("VC") = True Then
                ChkVC.Checked = True
            Else
                ChkVC.Checked = False
            End If
            If m_DataTable.Rows(m_RowPosition).Item("CJ") = True Then
                ChkCJ.Checked = True
            Else
                ChkCJ.Checked = False
            End If
            If m_DataTable.Rows(m_RowPosition).Item("EJ") = True Then
                ChkEJ.Checked = True
            Else
                ChkEJ.Checked = False
            End If
            If m_DataTable.Rows(m_RowPosition).Item("VJ") = True Then
                ChkVJ.Checked = True
            Else
                ChkVJ.Checked = False
            End If
            If m_DataTable.Rows(m_RowPosition).Item("CP") = True Then
                ChkCP.Checked = True
            Else
                ChkCP.Checked = False
            End If
            If m_DataTable.Rows(m_RowPosition).Item("EP") = True Then
                ChkEP.Checked = True
            Else
                ChkEP.Checked = False
            End If
            If m_DataTable.Rows(m_RowPosition).Item("VP") = True Then
                ChkVP.Checked = True
            Else
                ChkVP.Checked = False
            End If
            If m_DataTable.Rows(m_RowPosition).Item("CI") = True Then
                ChkCI.Checked = True
            Else
                ChkCI.Checked = False
            End If
            If m_DataTable.Rows(m_RowPosition).Item("EI") = True Then
                ChkEI.Checked = True
            Else
                ChkEI.Checked = False
            End If
            If m_DataTable.Rows(m_RowPosition).Item("VI") = True Then
                ChkVI.Checked = True
            Else
                ChkVI.Checked = False
            End If
            ' The caption converts the zero-based index to a one-based count; for example, index 4
            ' in a 5-row table shows "Record 5 of 5".
            GbRecord.Text = "Record " + CStr(m_RowPosition + 1) + " of " + CStr(m_DataTable.Rows.Count)
            LblStatus.Text = "Viewing record for " + TbFirstName.Text + " " + TbLastName.Text
        End If
    End Sub

    Private Sub BtnPrev_Click(sender As Object, e As EventArgs) Handles BtnPrev.Click
        If m_Editstate = 2 Then
            Dim response As DialogResult
            response = MsgBox("Save changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Update record?")
            If response = DialogResult.Yes Then
                UpdateUserRecord()
            Else
                SetMode(0)
            End If
        End If
        ' At the first row (m_StaffCount 1) nothing moves and the same row is simply shown again.
        If m_StaffCount > 1 Then
            m_RowPosition -= 1
            m_StaffCount -= 1
        End If
        ShowCurrentStaff()
    End Sub

    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        If m_Editstate = 2 Then
            Dim response As DialogResult
            response = MsgBox("Save changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Update record?")
            If response = DialogResult.Yes Then
                UpdateUserRecord()
            Else
                SetMode(0)
            End If
        End If
        ' With 5 rows and m_StaffCount already 5 the test fails and the last row stays displayed.
        If m_StaffCount < m_DataTable.Rows.Count Then
            m_RowPosition += 1
            m_StaffCount += 1

        End If
        ShowCurrentStaff()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' A pending add is checked before an edit; answering No closes the form without saving,
        ' and answering Yes saves but leaves the form open.
        If m_AddingRecord = True Then
            Dim response As DialogResult
            response = MsgBox("Save changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Save new record?")
            If response = DialogResult.No Then
                Me.Close()
            Else
                SaveNewUserRecord()
                SetMode(0)
            End If
        Else

            ' Same choice for an edited record: No closes and discards the typed changes, Yes
            ' writes them and keeps the form open.
            If m_Editstate = 2 Then
                Dim response As DialogResult
                response = MsgBox("Save changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Update record?")
                If response = DialogResult.No Then
                    Me.Close()
                Else
                    UpdateUserRecord()
                    SetMode(0)
                End If
            Else
                Me.Close()
            End If
        End If
    End Sub
    Private Sub Me_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    Private Sub Admin_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CenterToParent()

        ' Set up the ToolTips
        ToolTip1 = New ToolTip
        ' Delays are in milliseconds: each tip appears after 1 second, stays for 5 seconds, and
        ' reappears after 0.5 seconds when moving between controls.
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.InitialDelay = 1000
        ToolTip1.ReshowDelay = 500
        ToolTip1.IsBalloon = True
        ToolTip1.SetToolTip(BtnClose, "Close this Form")
        ToolTip1.SetToolTip(BtnNew, "Add new User")
        ToolTip1.SetToolTip(BtnCancel, "Cancel the User addition")
        ToolTip1.SetToolTip(BtnDelete, "Delete this user record")

        ' Loading must come before SetMode(0), because SetMode builds its status text from the
        ' name boxes that ShowCurrentStaff fills.
        LoadStaffData()
        SetMode(0)
        WriteLogFile(CStr(Now) + "  Admin form loaded successfully", 2, 0)
    End Sub

    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles BtnLast.Click
        If m_Editstate = 2 Then
            Dim response As DialogResult
            response = MsgBox("Save changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Update record?")
            If response = DialogResult.Yes Then
                UpdateUserRecord()
            Else
                SetMode(0)
            End If
        End If
        ' With an empty table this sets position -1 and count 0; ShowCurrentStaff then takes its
        ' empty branch and never indexes the table.
        m_RowPosition = m_DataTable.Rows.Count - 1
        m_StaffCount = m_DataTable.Rows.Count
        ShowCurrentStaff()
    End Sub

#End Region

#Region "Individual Field Change Code - Set Edit Mode"
    ''' <summary>
    ''' Each KeyUp handler in this region only moves from view to edit mode, so typing during an add
    ''' (mode 1) or an edit already in progress leaves the mode unchanged.
    ''' </summary>
    Private Sub TbLogin_KeyUp(sender As Object, e As KeyEventArgs) Handles TbLogin.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub

    Private Sub TbFirstName_KeyUp(sender As Object, e As KeyEventArgs) Handles TbFirstName.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub

    Private Sub TbAddress2_KeyUp(sender As Object, e As KeyEventArgs) Handles TbAddress2.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub

    Private Sub TbAddress3_KeyUp(sender As Object, e As KeyEventArgs) Handles TbAddress3.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub

    Private Sub TbCity_KeyUp(sender As Object, e As KeyEventArgs) Handles TbCity.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub

    Private Sub TbCounty_KeyUp(sender As Object, e As KeyEventArgs) Handles TbCounty.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub

    Private Sub TbPostcode_KeyUp(sender As Object, e As KeyEventArgs) Handles TbPostcode.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
        ' Setting Text moves the caret back to the start, so it is put back at the end to let the
        ' user keep typing, e.g. "sw1a" becomes "SW1A" with the caret after the "A".
        TbPostcode.Text = UCase(TbPostcode.Text)
        TbPostcode.SelectionStart = Len(TbPostcode.Text)
    End Sub

    Private Sub TbLastName_KeyUp(sender As Object, e As KeyEventArgs) Handles TbLastName.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub

    Private Sub TbPhone_KeyUp(sender As Object, e As KeyEventArgs) Handles TbPhone.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub TbMobile_KeyUp(sender As Object, e As KeyEventArgs) Handles TbMobile.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub Tbemail_KeyUp(sender As Object, e As KeyEventArgs) Handles TbEmail.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub TbComment_KeyUp(sender As Object, e As KeyEventArgs) Handles TbComment.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub TbPassword_KeyUp(sender As Object, e As KeyEventArgs) Handles TbPassword.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub TbPassword2_KeyUp(sender As Object, e As KeyEventArgs) Handles TbPassword2.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub

#End Region

#Region "Buttons - New, Cancel, Delete"
    ''' <summary>
    ''' The same button both starts and finishes an add; its icon and tooltip are swapped to show
    ''' which of the two the next click will do.
    ''' </summary>
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        Dim thisAssembly As System.Reflection.Assembly
        thisAssembly = System.Reflection.Assembly.GetExecutingAssembly()
        If m_AddingRecord = True Then      ' Saving new record
            BtnNew.Image = Image.FromStream(thisAssembly.GetManifestResourceStream(Me.GetType, "Add.png"))
            ToolTip1.SetToolTip(BtnNew, "Add a new User")  ' new tool tip 
            m_AddingRecord = False
            ' m_AddingRecord is cleared before saving, so an exception inside SaveNewUserRecord
            ' leaves the form no longer in add mode.
            SaveNewUserRecord()
            SetMode(0)
        Else
            BtnNew.Image = Image.FromStream(thisAssembly.GetManifestResourceStream(Me.GetType, "Save.png"))
            ToolTip1.SetToolTip(BtnNew, "Save the new record")  ' new tool tip
            ' SetMode(1) clears the fields and writes its own status and caption, which the next
            ' lines then replace with the add-record wording.
            SetMode(1)
            LblStatus.Text = "Adding new record"
            GbRecord.Text = "Adding new record"
            GbRecord.Enabled = False
            ' GbAdd is widened here and set back to 92 when the add is saved or cancelled.
            GbAdd.Width = 175
            m_AddingRecord = True
        End If
    End Sub
    ''' <summary>
    ''' Reloads Staff into a new local table and inserts the form's values as one row. m_da and m_CB
    ''' are replaced here, so later Update calls on m_DataTable go through this adapter, which also
    ''' reads m_DataTable again with the new row.
    ''' </summary>
    Private Sub SaveNewUserRecord()

        Dim sql As String, sSaveID As String = "Select User"
        sql = "SELECT * FROM Staff ORDER BY [LastName]"
        Dim conn As New OleDbConnection(gs_Connection)
        Dim dt As New DataTable
        m_da = New OleDbDataAdapter(sql, conn)
        m_CB = New OleDbCommandBuilder(m_da)
        ' The new row is added to this separate table dt rather than to m_DataTable, and the
        ' adapter's Update sends it as an INSERT.
        m_da.Fill(dt)
        sSaveID = "SaveID"
        Dim newRow As DataRow = dt.NewRow()
        newRow("UserName") = TbLogin.Text
        newRow("FirstName") = TbFirstName.Text
        newRow("LastName") = TbLastName.Text
        newRow("Address1") = TbAddress1.Text
        newRow("Address2") = TbAddress2.Text
        newRow("Address3") = TbAddress3.Text
        newRow("City") = TbCity.Text
        newRow("County") = TbCounty.Text
        newRow("Postcode") = TbPostcode.Text
        newRow("Phone") = TbPhone.Text
        newRow("Mobile") = TbMobile.Text
        newRow("email") = TbEmail.Text
        newRow("UserStatus") = CmbStatus.Text
        newRow("UserComment") = TbComment.Text

        ' A password is stored only when it is non-empty and both boxes match; otherwise
        ' UserPassword is left unset on the new row.
        If Len(TbPassword.Text) > 0 And TbPassword.Text = TbPassword2.Text Then
            newRow("UserPassword") = Crypt(TbPassword.Text)
        End If
        If ChkCC.Checked = True Then
            ' Ticked boxes are written as -1 and unticked ones as 0, the same values
            ' UpdateUserRecord writes and ShowCurrentStaff reads back.
            newRow("CC") = -1
        Else
            newRow("CC") = 0
        End If
        If ChkEC.Checked = True Then
            newRow("EC") = -1
        Else
            newRow("EC") = 0
        End If
        If ChkVC.Checked = True Then
            newRow("VC") = -1
        Else
            newRow("VC") = 0
        End If
        If ChkCJ.Checked = True Then
            newRow("CJ") = -1
        Else
            newRow("CJ") = 0
        End If
        If ChkEJ.Checked = True Then
            newRow("EJ") = -1
        Else
            newRow("EJ") = 0
        End If
        If ChkVJ.Checked = True Then
            newRow("VJ") = -1
        Else
            newRow("VJ") = 0
        End If
        If ChkCP.Checked = True Then
            newRow("CP") = -1
        Else
            newRow("CP") = 0
        End If
        If ChkEP.Checked = True Then
            newRow("EP") = -1
        Else
            newRow("EP") = 0
        End If
        If ChkVP.Checked = True Then
            newRow("VP") = -1
        Else
            newRow("VP") = 0
        End If
        If ChkCI.Checked = True Then
            newRow("CI") = -1
        Else
            newRow("CI") = 0
        End If
        If ChkEI.Checked = True Then
            newRow("EI") = -1
        Else
            newRow("EI") = 0
        End If
        If ChkVI.Checked = True Then
            newRow("VI") = -1
        Else
            newRow("VI") = 0
        End If

        dt.Rows.Add(newRow)
        m_da.Update(dt)
        ' m_DataTable is read again, so the new row has its StaffID, and the record buttons go on
        ' from that row, the newest.
        m_DataTable.Clear()
        m_da.Fill(m_DataTable)
        ' Select with descending StaffID puts the largest ID first, and IndexOf finds where that
        ' row sits in the LastName order; for example, new row "Brown" with ID 7 between "Adams"
        ' and "Clark" gives index 1, so m_StaffCount becomes 2.
        m_RowPosition = m_DataTable.Rows.IndexOf(m_DataTable.Select("", "StaffID DESC")(0))
        m_StaffCount = m_RowPosition + 1
        GbRecord.Text = "Record " + CStr(m_RowPosition + 1) + " of " + CStr(dt.Rows.Count)
        GbRecord.Enabled = True
        ' Restoring the GbAdd width matches what BtnCancel does, returning the add controls to
        ' their view-mode size.
        GbAdd.Width = 92
        SetMode(0)
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click

        ' At least one staff row must remain, so deleting the only row is refused with a message.
        If m_DataTable.Rows.Count = 1 Then
            MessageBox.Show("Can't delete last Staff record", "Information", MessageBoxButtons.OK)
        Else
            If m_DataTable.Rows.Count > 1 Then
                If MessageBox.Show("Delete record for " + TbFirstName.Text + " " + TbLastName.Text + "?", "Question", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    ' Delete only marks the row; the following Update sends the DELETE through the
                    ' command builder and then removes the row from m_DataTable.
                    m_DataTable.Rows(m_RowPosition).Delete()
                    m_da.Update(m_DataTable)
                    ' After a deletion the view returns to the first row, e.g. deleting row 3 of 3
                    ' then shows "Record 1 of 2".
                    m_RowPosition = 0
                    m_StaffCount = 1

                    ShowCurrentStaff()
                Else
                    MessageBox.Show("Operation cancelled by user", "Information", MessageBoxButtons.OK)
                End If
            End If
        End If

    End Sub
    Private Sub TbPassword2_Validating(sender As Object, e As CancelEventArgs) Handles TbPassword2.Validating
        ' A mismatch clears both boxes and returns focus to the first one, so both must be typed
        ' again.
        If TbPassword.Text <> TbPassword2.Text Then
            MsgBox("Passwords don't match - please re-enter", MsgBoxStyle.Information, "Problem")
            TbPassword.Text = ""
            TbPassword.Focus()
            TbPassword2.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Copies every box and check box back into the current row of m_DataTable and sends the change
    ''' with Update; an empty table is left untouched.
    ''' </summary>
    Private Sub UpdateUserRecord()
        If m_DataTable.Rows.Count = 0 Then
            Exit Sub
        End If
        ' Values are written into the row that m_RowPosition points to, so navigation must not
        ' move before this method runs.
        m_DataTable.Rows(m_RowPosition).Item("UserName") = TbLogin.Text
        m_DataTable.Rows(m_RowPosition).Item("FirstName") = TbFirstName.Text
        m_DataTable.Rows(m_RowPosition).Item("LastName") = TbLastName.Text
        m_DataTable.Rows(m_RowPosition).Item("Address1") = TbAddress1.Text
        m_DataTable.Rows(m_RowPosition).Item("Address2") = TbAddress2.Text
        m_DataTable.Rows(m_RowPosition).Item("Address3") = TbAddress3.Text
        m_DataTable.Rows(m_RowPosition).Item("City") = TbCity.Text
        m_DataTable.Rows(m_RowPosition).Item("County") = TbCounty.Text
        m_DataTable.Rows(m_RowPosition).Item("Postcode") = TbPostcode.Text
        m_DataTable.Rows(m_RowPosition).Item("Phone") = TbPhone.Text
        m_DataTable.Rows(m_RowPosition).Item("Mobile") = TbMobile.Text
        m_DataTable.Rows(m_RowPosition).Item("email") = TbEmail.Text
        m_DataTable.Rows(m_RowPosition).Item("UserStatus") = CmbStatus.Text
        m_DataTable.Rows(m_RowPosition).Item("UserComment") = TbComment.Text
        ' Here matching boxes are enough to store a password, including two empty boxes. Boxes
        ' still holding the stored (encoded) password leave it as it is.
        If TbPassword.Text = TbPassword2.Text And TbPassword.Text <> m_DataTable.Rows(m_RowPosition).Item("UserPassword").ToString Then
            m_DataTable.Rows(m_RowPosition).Item("UserPassword") = Crypt(TbPassword.Text)
        End If
        If ChkCC.Checked = True Then
            ' Same -1 and 0 encoding as SaveNewUserRecord, so a value read back by
            ' ShowCurrentStaff ticks the box again.
            m_DataTable.Rows(m_RowPosition).Item("CC") = -1
        Else
            m_DataTable.Rows(m_RowPosition).Item("CC") = 0
        End If
        If ChkEC.Checked = True Then
            m_DataTable.Rows(m_RowPosition).Item("EC") = -1
        Else
            m_DataTable.Rows(m_RowPosition).Item("EC") = 0
        End If
        If ChkVC.Checked = True Then
            m_DataTable.Rows(m_RowPosition).Item("VC") = -1
        Else
            m_DataTable.Rows(m_RowPosition).Item("VC") = 0
        End If
        If ChkCJ.Checked = True Then
            m_DataTable.Rows(m_RowPosition).Item("CJ") = -1
        Else
            m_DataTable.Rows(m_RowPosition).Item("CJ") = 0
        End If
        If ChkEJ.Checked = True Then
            m_DataTable.Rows(m_RowPosition).Item("EJ") = -1
        Else
            m_DataTable.Rows(m_RowPosition).Item("EJ") = 0
        End If
        If ChkVJ.Checked = True Then
            m_DataTable.Rows(m_RowPosition).Item("VJ") = -1
        Else
            m_DataTable.Rows(m_RowPosition).Item("VJ") = 0
        End If
        If ChkCP.Checked = True Then
            m_DataTable.Rows(m_RowPosition).Item("CP") = -1
        Else
            m_DataTable.Rows(m_RowPosition).Item("CP") = 0
        End If
        If ChkEP.Checked = True Then
            m_DataTable.Rows(m_RowPosition).Item("EP") = -1
        Else
            m_DataTable.Rows(m_RowPosition).Item("EP") = 0
        End If
        If ChkVP.Checked = True Then
            m_DataTable.Rows(m_RowPosition).Item("VP") = -1
        Else
            m_DataTable.Rows(m_RowPosition).Item("VP") = 0
        End If
        If ChkCI.Checked = True Then
            m_DataTable.Rows(m_RowPosition).Item("CI") = -1
        Else
            m_DataTable.Rows(m_RowPosition).Item("CI") = 0
        End If
        If ChkEI.Checked = True Then
            m_DataTable.Rows(m_RowPosition).Item("EI") = -1
        Else
            m_DataTable.Rows(m_RowPosition).Item("EI") = 0
        End If
        If ChkVI.Checked = True Then
            m_DataTable.Rows(m_RowPosition).Item("VI") = -1
        Else
            m_DataTable.Rows(m_RowPosition).Item("VI") = 0
        End If
        ' Update sends an UPDATE only for rows whose values changed, using the adapter last built
        ' by LoadStaffData or SaveNewUserRecord.
        m_da.Update(m_DataTable)
        GbRecord.Enabled = True
        SetMode(0)
    End Sub

#End Region

#Region "Permissions"

    Private Sub CmbStatus_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbStatus.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub

    Private Sub TbPassword_Leave(sender As Object, e As EventArgs) Handles TbPassword.Leave
        ' Check that password is at least 4 characters
        If Len(TbPassword.Text) >= 4 Then
            ' A valid first password always clears the confirmation box and moves focus to it, so
            ' the second box has to be retyped to match.
            TbPassword2.Text = ""
            TbPassword2.Focus()
        Else
            ' A too-short entry, e.g. "abc" with 3 characters, clears both boxes and sends focus
            ' back to the first box.
            MsgBox("Password must be at least 4 characters long!", MsgBoxStyle.Information, "Problem")
            TbPassword2.Text = ""
            TbPassword.Text = ""
            TbPassword.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only KeyUp is handled for the permission boxes, so a tick changed by the keyboard switches
    ''' to edit mode while a mouse click on the box does not.
    ''' </summary>
    Private Sub ChkCC_KeyUp(sender As Object, e As KeyEventArgs) Handles ChkCC.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub ChkCI_KeyUp(sender As Object, e As KeyEventArgs) Handles ChkCI.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub ChkCJ_KeyUp(sender As Object, e As KeyEventArgs) Handles ChkCJ.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub ChkCP_KeyUp(sender As Object, e As KeyEventArgs) Handles ChkCP.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub ChkEC_KeyUp(sender As Object, e As KeyEventArgs) Handles ChkEC.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub ChkEI_KeyUp(sender As Object, e As KeyEventArgs) Handles ChkEI.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub ChkEJ_KeyUp(sender As Object, e As KeyEventArgs) Handles ChkEJ.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub ChkEP_KeyUp(sender As Object, e As KeyEventArgs) Handles ChkEP.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub ChkVC_KeyUp(sender As Object, e As KeyEventArgs) Handles ChkVC.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub ChkVI_KeyUp(sender As Object, e As KeyEventArgs) Handles ChkVI.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub ChkVJ_KeyUp(sender As Object, e As KeyEventArgs) Handles ChkVJ.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    Private Sub ChkVP_KeyUp(sender As Object, e As KeyEventArgs) Handles ChkVP.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub
    ''' <summary>
    ''' Leaves add mode without writing anything: the icon, tooltip and GbAdd width are set back to
    ''' their view-mode state.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Dim thisAssembly As System.Reflection.Assembly
        thisAssembly = System.Reflection.Assembly.GetExecutingAssembly()
        BtnNew.Image = Image.FromStream(thisAssembly.GetManifestResourceStream(Me.GetType, "Add.png"))
        ToolTip1.SetToolTip(BtnNew, "Add a new User")  ' new tool tip
        m_AddingRecord = False
        GbAdd.Width = 92
        ' SetMode(0) builds its status from the name boxes as they stand, which still hold any
        ' partly typed new record, until a navigation button refills them.
        SetMode(0)
        GbRecord.Enabled = True
    End Sub
    Private Sub TbAddress1_KeyUp(sender As Object, e As KeyEventArgs) Handles TbAddress1.KeyUp
        If m_Editstate = 0 Then
            SetMode(2)
        End If
    End Sub

#End Region

End Class
