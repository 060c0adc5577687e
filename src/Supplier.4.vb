' Handles the field, grid and tab-page events of the Supplier form. Keyboard and mouse handlers
' filter typed characters through GetChar or digit-only checks, and move the form out of
' m_Editstate 0 by calling SetMode with 11 for supplier fields or 12 for contact fields. Leave and
' Return handlers then ask whether to write the changed value back with SetField, using a query
' keyed on the shared gl_SUId. The shared gc_Action flag is raised when a field is entered empty
' or the caret is released at position 0, and several controls use their Tag as a "typed since
' entering" marker. Tab Enter handlers set the status text and the Help topic and fill their
' grids, while the Leave handlers offer to save or update depending on m_Editstate.
Partial Public Class Supplier
    Inherits System.Windows.Forms.Form

    'Data Entry and display controls

    Private Sub CmbCounty_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCounty.MouseUp
        ' gc_Action is set True only when the mouse is released with the caret at the very start
        ' of the text, and is cleared otherwise, so clicking into the middle of existing text
        ' resets it.
        If CmbCounty.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
    End Sub

    '>>>>>>>>>>>>>>>>>
    'Contact details>
    '>>>>>>>>>>>>>>>>>

    Private Sub CmbCLastName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCLastName.Enter
        ' This handler only ever sets the flag and never clears it: entering an empty box raises
        ' gc_Action, and it stays raised until a MouseUp elsewhere with the caret past position 0
        ' clears it.
        If Len(CmbCLastName.Text) = 0 Then gc_Action = True
    End Sub

    Private Sub CmbCLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCLastName.KeyPress
        ' Every typed character is replaced by whatever GetChar returns before the box receives
        ' it, and the same filter is applied to the other name and address boxes.
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbCLastName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCLastName.KeyUp
        ' Contact fields move the form to mode 12 rather than 11, and 12 is the state
        ' TPAddresses_Leave checks before offering an address update. AddressMode runs on every
        ' key release whatever the state.
        If m_Editstate = 0 Then SetMode(12)
        AddressMode()
    End Sub

    Private Sub CmbCLastName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbCLastName.MouseClick
        ' A click alone, without any typing, is enough to take the form out of state 0.
        If m_Editstate = 0 Then SetMode(12)
    End Sub

    Private Sub CmbCLastName_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCLastName.MouseUp
        If CmbCLastName.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
    End Sub

    ''' <summary>
    ''' Contact title follows the same pattern as the contact surname, with an empty-on-entry flag,
    ''' the GetChar filter, mode 12 on key or click, and the caret-position flag on MouseUp.
    ''' </summary>
    Private Sub CmbCTitle_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCTitle.Enter
        If Len(CmbCTitle.Text) = 0 Then gc_Action = True
    End Sub

    Private Sub CmbCTitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCTitle.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbCTitle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCTitle.KeyUp
        If m_Editstate = 0 Then SetMode(12)
        AddressMode()
    End Sub

    Private Sub CmbCTitle_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbCTitle.MouseClick
        If m_Editstate = 0 Then SetMode(12)
    End Sub

    Private Sub CmbCTitle_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCTitle.MouseUp
        If CmbCTitle.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
    End Sub

    Private Sub CmbFirstName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFirstName.Enter
        ' Tag is reset to False on entry and set to True by KeyUp, so Leave only prompts when a
        ' key was released in this box during the current visit, even if the text ends up
        ' unchanged.
        CmbFirstName.Tag = False
        If Len(CmbFirstName.Text) = 0 Then gc_Action = True
    End Sub

    Private Sub CmbFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbFirstName.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbFirstName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbFirstName.KeyDown
        ' In state 0 a key only switches the form to mode 11, and Return is not acted on. In any
        ' other state Return moves focus to the surname box, which fires this box's Leave prompt.
        If m_Editstate = 0 Then
            SetMode(11)
        ElseIf e.KeyCode = Keys.Return Then
            CmbLastName.Focus()
        End If
    End Sub

    Private Sub CmbFirstName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbFirstName.KeyUp
        If m_Editstate = 0 Then SetMode(11)
        CmbFirstName.Tag = True
    End Sub

    Private Sub CmbFirstName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFirstName.Leave
        ' Both conditions are required: mode 11 alone would also be true after edits in other
        ' fields. The update is addressed by gl_SUId, so that id must belong to the supplier on
        ' screen.
        If m_Editstate = 11 And CmbFirstName.Tag = True Then
            If MessageBox.Show("Update First Name?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                Dim sql As String = "SELECT * FROM Supplier WHERE SUId = " & gl_SUId
                SetField(sql, "FirstName", CmbFirstName.Text, False, False)
            Else
            End If
            ' Whatever the answer, the dirty tag is cleared and the form goes back to mode 0, so
            ' answering No skips the database write but leaves the typed text on screen.
            CmbFirstName.Tag = False
            SetMode(0)
        End If
    End Sub

    Private Sub CmbFirstName_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbFirstName.MouseUp
        If CmbFirstName.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
    End Sub

    Private Sub CmbLastName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbLastName.Enter
        If Len(CmbLastName.Text) = 0 Then gc_Action = True
    End Sub

    Private Sub CmbLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbLastName.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbLastName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbLastName.KeyDown
        ' Surname is mandatory: Return on an empty box shows an error icon and keeps focus there.
        ' With text, state 11 updates only the LastName column, while state 1 asks whether to save
        ' the new record (calling GetDuplicates) or abandon it and close the form.
        If e.KeyCode = Keys.Return Then
            If Len(CmbLastName.Text) = 0 Then
                ErrorProvider1.SetError(CmbLastName, "Surname required - please enter Surname or Company Manager's Name")
                CmbLastName.Focus()
            Else
                If m_Editstate = 11 Then
                    If MessageBox.Show("Update Surname?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        Dim sql As String = "SELECT * FROM Supplier WHERE SUId = " & gl_SUId
                        SetField(sql, "LastName", CmbLastName.Text, False, False)
                    Else
                    End If
                ElseIf m_Editstate = 1 Then
                    If MessageBox.Show("Save new record?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        GetDuplicates()
                    Else

                        SetMode(0)
                        AutohideMsg("Abandoning new record and closing Form", 0)
                        Me.Close()
                    End If
                End If
                ' Runs after the update and save branches alike, so a Return with a surname always
                ' ends with SetMode(0).
                SetMode(0)
            End If
        End If
    End Sub

    Private Sub CmbLastName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbLastName.KeyUp

        If m_Editstate = 0 Then SetMode(11)

    End Sub

    Private Sub CmbLastName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbLastName.Leave

        ' Mirrors the Return handling in KeyDown. When a new record is saved here, it also enables
        ' TabControl1 and moves focus to TbAddress1 so the address can be entered next.
        If Len(CmbLastName.Text) = 0 Then
            ErrorProvider1.SetError(CmbLastName, "Surname is required - please enter Surname or Company Contact Name")
            ' Refocusing the box from inside its own Leave keeps the user in the field until a
            ' surname is typed.
            CmbLastName.Focus()
        Else
            If m_Editstate = 11 Then
                If MessageBox.Show("Update Surname?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Dim sql As String = "SELECT * FROM Supplier WHERE SUId = " & gl_SUId
                    SetField(sql, "LastName", CmbLastName.Text, False, False)
                Else
                End If
            ElseIf m_Editstate = 1 Then
                If MessageBox.Show("Save new record?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    TabControl1.Enabled = True
                    GetDuplicates()
                    TbAddress1.Focus()
                Else
                    SetMode(0)
                    AutohideMsg("Abandoning new record and closing Form", 0)
                    Me.Close()
                End If
            End If
            SetMode(0)
        End If

    End Sub

    Private Sub CmbLastName_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbLastName.MouseUp
        If CmbLastName.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
    End Sub

    'Change routines

    Private Sub CmbTitle_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTitle.Enter
        ' When the form was opened with TbParameter1 set to 0, as LbDuplicate_DoubleClick does for
        ' the new instance, entering the title box sets m_Editstate to 0 directly instead of going
        ' through SetMode.
        If TbParameter1.Text = 0 Then m_Editstate = 0

        If Len(CmbTitle.Text) = 0 Then gc_Action = True
    End Sub

    Private Sub CmbTitle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTitle.KeyDown
        ' Return moves through the name fields in order: title, then first name, then surname.
        If e.KeyCode = Keys.Return Then
            CmbFirstName.Focus()
        End If
    End Sub

    Private Sub CmbTitle_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTitle.KeyUp

        If m_Editstate = 0 Then SetMode(11)

    End Sub

    Private Sub CmbTitle_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTitle.Leave
        ' Unlike first name and company, Title has no Tag check, so leaving it in mode 11 prompts
        ' even when only another field was edited.
        If m_Editstate = 11 Then
            If MessageBox.Show("Update Title?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                Dim sql As String = "SELECT * FROM Supplier WHERE SUId = " & gl_SUId
                SetField(sql, "Title", CmbTitle.Text, False, False)
            Else
            End If
            SetMode(0)
        End If
    End Sub

    Private Sub CmbTitle_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbTitle.MouseClick
        If m_Editstate = 0 Then SetMode(11)

    End Sub

    Private Sub CmbTitle_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbTitle.MouseUp
        If CmbTitle.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
        ' MouseUp both updates gc_Action and leaves state 0, so merely clicking into the title
        ' starts an edit.
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub DGVDocs_DoubleClick(sender As Object, e As EventArgs) Handles DGVDocs.DoubleClick
        ' Guards against a double-click on an empty grid.
        If DGVDocs.CurrentRow Is Nothing Then Exit Sub
        ' The file name is read from the second column (index 1) and joined to the folder in
        ' TbDocsPath with a backslash. For example, "C:\Docs" and "quote.pdf" give
        ' "C:\Docs\quote.pdf".
        Dim sWork As String = TbDocsPath.Text & "\" & DGVDocs.CurrentRow.Cells(1).Value

        If DGVDocs.SelectedCells.Count <> 0 Then
            ' With no folder path, the current cell's own value is launched wrapped in double
            ' quotes, so that cell must hold a complete path.
            If TbDocsPath.Text <> vbNullString Then
                Try
                    ' Process.Start opens the file with the program the system associates with its
                    ' extension. Any exception is reported only as a generic message.
                    Process.Start(sWork)
                Catch
                    MessageBox.Show("There was an error loading your file", "File Error")
                End Try
            Else
                Try
                    Process.Start("""" & DGVDocs.CurrentCell.Value & """")
                Catch
                    MessageBox.Show("No application is set up for this file. Please go to option settings and choose an editor for this file.", "No Default Application")
                End Try
            End If

        End If

    End Sub

    Private Sub DGVHistory_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DGVHistory.DataBindingComplete
        'Make the rows with past visit dates have a different background colour

        Dim Row As Integer
        ' Today has no time part, so a visit dated today counts as not past and is coloured
        ' LightPink together with future visits. The loop runs again after every rebind of the
        ' grid.
        For Row = 0 To DGVHistory.Rows.Count - 1
            If DGVHistory.Rows(Row).Cells("VisitDate").Value < Today Then
                DGVHistory.Rows(Row).DefaultCellStyle.BackColor = Color.PaleGreen
            Else
                DGVHistory.Rows(Row).DefaultCellStyle.BackColor = Color.LightPink
            End If

        Next
    End Sub

    ' The cell mouse events are joined too, as Mono's grid raises no row-header mouse events.
    Private Sub DGVHistory_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGVHistory.RowHeaderMouseClick, DGVHistory.CellMouseClick
        ' Reads the grid's current row rather than the event's row index. WinForms raises the
        ' click before the double-click, so gl_HistoryID is already stored when the History form
        ' is opened.
        Dim iRow As Integer = DGVHistory.CurrentRow.Index
        gl_HistoryID = DGVHistory.Item("HistoryId", iRow).Value
    End Sub

    Private Sub DGVHistory_RowHeaderMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGVHistory.RowHeaderMouseDoubleClick, DGVHistory.CellMouseDoubleClick
        ' Opens the shared History form as an MDI child of Main, with this form as its Opener and
        ' its TbParameter1 set to 0.
        History.TbParameter1.Text = 0
        History.Opener = Me
        History.MdiParent = Main
        History.Show()
    End Sub

    Private Sub DtpLastContact_ValueChanged(sender As Object, e As EventArgs) Handles DtpLastContact.ValueChanged
        ' The day/month/year custom format is applied on the first value change, and any change
        ' also takes the form out of state 0.
        DtpLastContact.CustomFormat = "dd/MM/yyyy"
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub LbDuplicate_DoubleClick(sender As Object, e As EventArgs) Handles LbDuplicate.DoubleClick
        Dim lc_SelectedSupplier As String
        Dim lnPosition As Integer

        ' Items read "Address1, Postcode (SUId)": the id is taken from between the first "(" and
        ' the closing ")".
        If LbDuplicate.SelectedItem Is Nothing Then Exit Sub
        ' Worked example: "Unit 4, XX1 (57)" loses its last character to become "Unit 4, XX1 (57".
        ' IndexOf finds the "(" at position p, and Right keeps the last Len-(p+1) characters,
        ' which is "57". Val then turns that into 57.
        lc_SelectedSupplier = LbDuplicate.SelectedItem
        lc_SelectedSupplier = Strings.Left(lc_SelectedSupplier, Len(lc_SelectedSupplier) - 1)
        lnPosition = lc_SelectedSupplier.IndexOf("(")
        lc_SelectedSupplier = Strings.Right(lc_SelectedSupplier, Len(lc_SelectedSupplier) - (lnPosition + 1))

        ' gl_SUId is changed before the new Supplier form is created and shown. The same shared id
        ' is used by every SetField and GetField query in this form, and the current form closes
        ' once the new one is shown.
        gl_SUId = Val(lc_SelectedSupplier)
        Dim newInstance As Supplier = New Supplier
        newInstance.TbParameter1.Text = 0
        newInstance.MdiParent = Main
        newInstance.BringToFront()
        newInstance.Show()
        Me.Close()
    End Sub

    Private Sub TbAddress1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbAddress1.Enter
        If Len(TbAddress1.Text) = 0 Then gc_Action = True
    End Sub


    Private Sub TbAddress1_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbAddress1.KeyPress

        e.KeyChar = GetChar(e.KeyChar)

    End Sub

    Private Sub TbAddress1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbAddress1.KeyUp

        If m_Editstate = 0 And Len(TbAddress1.Text) > 0 Then SetMode(11)

    End Sub

    Private Sub TbAddress1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TbAddress1.MouseUp
        If m_Editstate = 0 And Len(TbAddress1.Text) > 0 Then SetMode(11)

    End Sub

    Private Sub TbAddress2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbAddress2.Enter
        If Len(TbAddress2.Text) = 0 Then gc_Action = True
    End Sub

    Private Sub TbAddress2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbAddress2.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub TbAddress3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbAddress3.Enter
        If Len(TbAddress3.Text) = 0 Then gc_Action = True
    End Sub

    Private Sub TbAddress3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbAddress3.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub


    '>>>>>>>>>>>
    'Addresses>
    '>>>>>>>>>>>

    Private Sub TbCAddress1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbCAddress1.KeyUp

        ' Once Backspace is pressed, the flag stays True because this code never resets it, and
        ' AutoCaps stops rewriting the line. Until then every key release reapplies AutoCaps to
        ' the whole text and moves the caret to the end, since replacing Text moves the caret.
        If e.KeyCode = Keys.Back Then CAddress1KeyFlag = True

        If CAddress1KeyFlag = False Then
            TbCAddress1.Text = AutoCaps(TbCAddress1.Text)
            TbCAddress1.SelectionStart = Len(TbCAddress1.Text)
        End If

        AddressMode()
    End Sub

    Private Sub TbCAddress2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbCAddress2.KeyUp

        If e.KeyCode = Keys.Back Then CAddress2KeyFlag = True

        If CAddress2KeyFlag = False Then
            TbCAddress2.Text = AutoCaps(TbCAddress2.Text)
            TbCAddress2.SelectionStart = Len(TbCAddress2.Text)
        End If

        AddressMode()
    End Sub
    Private Sub TbCAddress3_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbCAddress3.KeyUp

        If e.KeyCode = Keys.Back Then CAddress3KeyFlag = True

        If CAddress3KeyFlag = False Then
            TbCAddress3.Text = AutoCaps(TbCAddress3.Text)
            TbCAddress3.SelectionStart = Len(TbCAddress3.Text)
        End If

        AddressMode()
    End Sub

    Private Sub TbCEmail_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbCEmail.KeyUp
        AddressMode()
    End Sub
    Private Sub TbCentreRef_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbCentreRef.KeyUp
    End Sub
    Private Sub TbCMobile_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbCMobile.KeyPress

        ' Accepts digits, Backspace (8) and space (32); every other character is discarded by
        ' setting Handled.
        If IsNumeric(e.KeyChar) = True Then Exit Sub

        If e.KeyChar = Chr(8) Then Exit Sub

        If e.KeyChar = Chr(32) Then Exit Sub

        e.Handled = True

    End Sub

    Private Sub TbCMobile_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbCMobile.KeyUp
        AddressMode()
    End Sub

    Private Sub TbCompany_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbCompany.Enter
        ' Company uses the same Tag dirty marker as the first name: cleared on entry and set by
        ' KeyUp.
        TbCompany.Tag = False
    End Sub

    Private Sub TbCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbCompany.KeyDown
        If e.KeyCode = Keys.Return Then
            If m_Editstate = 11 And TbCompany.Tag = True Then
                If MessageBox.Show("Update Company?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Dim sql As String = "SELECT * FROM Supplier WHERE SUId = " & gl_SUId
                    SetField(sql, "Company", TbCompany.Text, False, False)
                Else
                End If

            End If
            TbCompany.Tag = False
            SetMode(0)
            TbAddress1.Focus()
        End If
    End Sub

    Private Sub TbCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbCompany.KeyUp

        ' Same Backspace latch and AutoCaps rewrite as the contact address lines. In addition the
        ' keystroke starts an edit and marks the company as changed.
        If e.KeyCode = Keys.Back Then CompanyKeyFlag = True

        If CompanyKeyFlag = False Then
            TbCompany.Text = AutoCaps(TbCompany.Text)
            TbCompany.SelectionStart = Len(TbCompany.Text)
        End If

        If m_Editstate = 0 Then SetMode(11)
        TbCompany.Tag = True
    End Sub

    Private Sub TbCompany_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbCompany.Leave
        ' Unlike the first name, SetMode(0) runs on every leave here, even when nothing was typed.
        If m_Editstate = 11 And TbCompany.Tag = True Then
            If MessageBox.Show("Update Company?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                Dim sql As String = "SELECT * FROM Supplier WHERE SUId = " & gl_SUId
                SetField(sql, "Company", TbCompany.Text, False, False)
            Else
            End If
        End If
        TbCompany.Tag = False
        SetMode(0)
    End Sub
    Private Sub TbCPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbCPhone.KeyPress

        If IsNumeric(e.KeyChar) = True Then Exit Sub

        If e.KeyChar = Chr(8) Then Exit Sub

        If e.KeyChar = Chr(32) Then Exit Sub

        e.Handled = True

    End Sub

    Private Sub TbCPhone_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbCPhone.KeyUp
        AddressMode()
    End Sub

    Private Sub TbCPostcode_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbCPostcode.KeyUp
        ' The contact postcode is upper-cased on every key release, and the caret is put back at
        ' the end because replacing Text moves it.
        TbCPostcode.Text = UCase(TbCPostcode.Text)
        TbCPostcode.SelectionStart = Len(TbCPostcode.Text)

        AddressMode()
    End Sub


    '>>>>>>>>>>>>>
    'Supplier tab>
    '>>>>>>>>>>>>>

    Private Sub TbEmail_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbEmail.KeyUp
        If m_Editstate = 0 Then SetMode(11)
    End Sub
    Private Sub TbEmail_Leave(sender As Object, e As EventArgs) Handles TbEmail.Leave
        ' IsRegexMatch is called with a format selector: 3 here, 2 for mobile and 1 for phone. A
        ' match hides GbFormat, while a mismatch shows it only for non-empty text, so an empty
        ' field leaves the panel as it was. LblMatch1 is shared by all three checks and shows the
        ' most recent failure.
        If IsRegexMatch(TbEmail.Text, 3) = True Then
            GbFormat.Visible = False
        Else
            If Len(TbEmail.Text) > 0 Then
                GbFormat.Visible = True
                LblMatch1.Text = "email entry format looks wrong"
            End If
        End If
    End Sub

    Private Sub TbMobile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbMobile.KeyPress

        If IsNumeric(e.KeyChar) = True Then Exit Sub

        If e.KeyChar = Chr(8) Then Exit Sub

        If e.KeyChar = Chr(32) Then Exit Sub

        e.Handled = True

    End Sub

    Private Sub TbMobile_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbMobile.KeyUp
        If m_Editstate = 0 Then SetMode(11)
    End Sub
    Private Sub TbMobile_Leave(sender As Object, e As EventArgs) Handles TbMobile.Leave
        If IsRegexMatch(TbMobile.Text, 2) = True Then
            GbFormat.Visible = False
        Else
            If Len(TbMobile.Text) > 0 Then
                GbFormat.Visible = True
                LblMatch1.Text = "Mobile entry format looks wrong"
            End If
        End If
    End Sub

    'Notes

    Private Sub TbNotes_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNotes.KeyUp
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub TbNotes_MouseUp(sender As Object, e As MouseEventArgs) Handles TbNotes.MouseUp
        ' Ctrl+click puts a header line at the top of the notes: today's date, then the UserID
        ' value read from the current user's registry settings, then a colon. Tag is set to mark
        ' the notes as changed.
        If My.Computer.Keyboard.CtrlKeyDown Then
            Dim sDate As String = Today & " - " & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "UserID", "") & ":  "
            TbNotes.SelectionStart = 0
            TbNotes.Text = sDate & vbNewLine & TbNotes.Text
            TbNotes.Tag = True
            ' Len(sDate) puts the caret at the end of the header, before the line break, so typing
            ' continues on the header line.
            TbNotes.SelectionStart = Len(sDate)
        End If
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub TbNotes_TextChanged(sender As Object, e As EventArgs) Handles TbNotes.TextChanged
        ' TextChanged is also raised by assignments made in code, so a True Tag here does not by
        ' itself mean the user typed.
        TbNotes.Tag = True
    End Sub

    Private Sub TbNotes_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbNotes.Validated
    End Sub

    Private Sub TbPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbPhone.KeyPress

        ' Digits, Backspace and space always pass. When Ctrl is held the character is never marked
        ' handled, so it reaches the box; without Ctrl every other character is blocked.
        If IsNumeric(e.KeyChar) = True Then Exit Sub

        If e.KeyChar = Chr(8) Then Exit Sub

        If e.KeyChar = Chr(32) Then Exit Sub

        If My.Computer.Keyboard.CtrlKeyDown = True Then
            If e.KeyChar = "x" Then
                If Not String.IsNullOrEmpty(TbPhone.Text) Then
                    Clipboard.SetText(TbPhone.Text)
                    TbPhone.Text = ""
                End If
            ElseIf e.KeyChar = "c" Then 'Copy
                If Not String.IsNullOrEmpty(TbPhone.Text) Then Clipboard.SetText(TbPhone.Text)
            ElseIf e.KeyChar = "v" Then 'Paste
            End If
        Else
            e.Handled = True
        End If

    End Sub


    Private Sub TbPhone_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbPhone.KeyUp
        If m_Editstate = 0 Then SetMode(11)
    End Sub
    Private Sub TbPhone_Leave(sender As Object, e As EventArgs) Handles TbPhone.Leave
        If IsRegexMatch(TbPhone.Text, 1) = True Then
            GbFormat.Visible = False
        Else
            If Len(TbPhone.Text) > 0 Then
                GbFormat.Visible = True
                LblMatch1.Text = "Phone entry format looks wrong"
            End If
        End If
    End Sub

    Private Sub TbPhone_TextChanged(sender As Object, e As EventArgs) Handles TbPhone.TextChanged
        If Len(TbPhone.Text) = 0 Then Exit Sub
        ' IsNumeric2 checks the whole text after every change. On failure it shows an auto-hiding
        ' message form, refocuses the box and selects all its text, so the next keystroke replaces
        ' the entry.
        If IsNumeric2(TbPhone.Text) = False Then
            AutohideMsg("Not numeric!", 40)
            Message.MdiParent = Main
            Message.Show()
            TbPhone.Focus()
            TbPhone.SelectionStart = 0
            TbPhone.SelectionLength = Len(TbPhone.Text)
            Exit Sub
        End If
    End Sub

    Private Sub TbPostcode_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbPostcode.Enter
        If Len(TbPostcode.Text) = 0 Then gc_Action = True
    End Sub

    Private Sub TbPostcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbPostcode.KeyPress
        ' Unlike the other fields, every keypress here raises gc_Action before GetChar transforms
        ' the character.
        gc_Action = True


        e.KeyChar = GetChar(e.KeyChar)

    End Sub

    Private Sub TbPostcode_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbPostcode.KeyUp
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub TbWebsite_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbWebsite.KeyUp
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        LabelPrint()
    End Sub

    Private Sub TPAddresses_Enter(sender As Object, e As EventArgs) Handles TPAddresses.Enter
        lblStatus.Text = "Viewing additional addresses"
        ' Entering the addresses tab runs the first-record button handler, so the tab opens on the
        ' first address, and sets the Help topic code.
        BtnAFirst_Click(sender, e)
        Help.TbParameter.Text = "C2:2"
    End Sub

    Private Sub TPAddresses_Leave(sender As Object, e As EventArgs) Handles TPAddresses.Leave
        ' In state 2 the prompt offers to save a new address through AddressSaveNew and re-enables
        ' the record panel. In state 12, set by contact-field edits, it offers AddressUpdate(2).
        ' Whatever the answer, the form ends in mode 0 with GbARecord enabled.
        If m_Editstate = 0 Then
        ElseIf m_Editstate = 2 Then
            If MessageBox.Show("Save new address record?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                'Save new record
                AddressSaveNew()
                GbARecord.Enabled = True
                SetMode(0)
                lblStatus.Text = "New address record saved"
                gbAAction.Height = 80
            Else
            End If
        ElseIf m_Editstate = 12 Then
            If MessageBox.Show("Update address record?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                AddressUpdate(2)
            Else
            End If
        End If
        SetMode(0)
        GbARecord.Enabled = True
    End Sub

    Private Sub TPDocuments_Enter(sender As Object, e As EventArgs) Handles TPDocuments.Enter
        Dim slPath As String
        ' The folder path is read from this supplier's row. A value of two characters or fewer is
        ' treated as no folder and leaves TbDocsPath empty, which makes a double-click in the
        ' documents grid launch the cell value directly.
        Dim sql As String = "SELECT [FolderPath], [SuID] FROM Supplier WHERE [SuID] = " & gl_SUId
        Dim path As String = CStr(GetField(sql, "FolderPath", "string", False))
        slPath = path

        ' From here on, any runtime error skips to the next statement, so a failure while filling
        ' the documents grid does not stop the status and Help text from being set.
        On Error Resume Next

        If Len(slPath) > 2 Then
            TbDocsPath.Text = slPath
        Else
            TbDocsPath.Text = ""
        End If

        DocsGridWriteHeader()
        DocsGridWriteData()

        lblStatus.Text = "Viewing Documents"
        Help.TbParameter.Text = "C7:15"
    End Sub

    'Enter and Leave routines for toggling and updating
    Private Sub TPGeneral_Enter(sender As Object, e As EventArgs) Handles TPGeneral.Enter
        lblStatus.Text = "Viewing General information"
        Help.TbParameter.Text = "C1:1"

    End Sub

    Private Sub TPGeneral_Leave(sender As Object, e As EventArgs) Handles TPGeneral.Leave
        ' Leaving the General tab in state 11 offers SupplierUpdate(1). m_Editstate is then set to
        ' 0 directly, without calling SetMode.
        If m_Editstate = 11 Then
            If MessageBox.Show("Update Supplier record?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                SupplierUpdate(1)
            Else
            End If

            m_Editstate = 0
        End If
    End Sub

    Private Sub TPHistory_Enter(sender As Object, e As EventArgs) Handles TPHistory.Enter
        lblStatus.Text = "Viewing history records"
        ' RBCopies1 is checked before HistoryGridFill rebinds the grid, and the rebind triggers
        ' the row colouring in DataBindingComplete.
        RBCopies1.Checked = True
        Help.TbParameter.Text = "C3:9"
        HistoryGridFill()
    End Sub

    Private Sub X90ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles X90ToolStripMenuItem.Click
        ' The two X90 menu items differ only in the file name written to the PrinterFile registry
        ' value before LabelPrint runs. ToolStripMenuItem1 prints with whatever value is already
        ' stored.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address1.lbx")
        LabelPrint()
    End Sub

    Private Sub X90ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles X90ToolStripMenuItem1.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address2.lbx")
        LabelPrint()
    End Sub

End Class
