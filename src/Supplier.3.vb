' Runs the Supplier form's address, documents and history tabs around one edit state, m_Editstate,
' which is set mostly through SetMode and read by the button and field handlers: 0 is viewing, 1
' to 6 are adds, 11 to 16 are edits, and 20 only warns. AddressDataLoad reads the contacts of
' supplier gl_SUId into m_DataTable2, and ShowCurrentAddress shows one of them at m_RowPosition2.
' The navigation buttons keep m_AddressCount one above m_RowPosition2 as the 1-based record number
' they test. Contact saves go through a new OleDb adapter and command builder on gc_CN (m_DA3,
' m_CB3, m_DataTable3), and the contacts are reloaded afterwards. The documents tab works on a
' folder built from the root folder, the upper-cased company name and the supplier id, while key,
' mouse and click events on the entry boxes move the form from viewing into the matching edit
' mode.
Imports System.ComponentModel    'required by BackgroundWorker
Imports System.Drawing.Drawing2D    'needed for LinearGradientBrush
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Http
Imports Google.Apis.Services
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Util.Store
Imports System.IO
Imports System.Net.Mail
Imports System.Security.Cryptography

Partial Public Class Supplier
    Inherits System.Windows.Forms.Form

#Region "Address Tab"

#Region "Load / Close"
    ''' <summary>
    ''' The callers set TbParameter1 before Show: 1 opens a new Supplier, 0 shows the Supplier gl_SUId.
    ''' </summary>
    Private Sub Supplier_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Mono makes a grid's automatic columns again when its handle is made, which would drop the
        ' styling its tab's Enter gives them; the handles are made here, before any fill.
        Dim GridHandles() As IntPtr = {DGVHistory.Handle, DGVDocs.Handle}
        ' Both runs before the branch on TbParameter1, so they run for a new supplier and for an
        ' existing one.
        CombosFill()
        GetTooltips()
        ' The box's text is compared with the number 1, so Visual Basic converts it to a number
        ' first; any other number takes the display branch.
        If TbParameter1.Text = 1 Then
            ' SetMode(1) ends by closing Find itself, so this branch needs no BeginInvoke.
            SetMode(1)
        Else
            ' The supplier is loaded before its contacts. AddressDataLoad only fills m_DataTable2;
            ' the contact boxes show nothing until ShowCurrentAddress runs.
            SupplierDataLoad()
            AddressDataLoad()
            ' Find is closed as soon as its click is done, as SetMode(1) closes it for a new supplier:
            ' Mono, closing it at the first edit, raises the edited box's Leave (and its question) in
            ' the middle of the close.
            BeginInvoke(Sub() CustomerFind.Close())
        End If
    End Sub

#Region "screen build / update"
    ''' <summary>
    ''' Builds a fixed summary of the supplier and the selected visit. Column 0 holds the name and
    ''' address lines, column 1 the labels and column 2 the values. It expects DGVHistory to have a
    ''' current row, because both visit values are read through CurrentRow.Index.
    ''' </summary>
    Private Sub SetListView()
        ' Clear removes the columns as well as the items, so adding the three columns again on
        ' each call does not duplicate them.
        ListView1.Clear()
        ListView1.View = View.Details
        ListView1.GridLines = True
        ListView1.FullRowSelect = True
        ListView1.Columns.Add("    Supplier", 280)
        ListView1.Columns.Add("    Details", 175)
        ListView1.Columns.Add("    ", 350)
        ' One array is reused for every row. Each New ListViewItem builds its subitems from the
        ' array's strings at that moment, so overwriting Buff afterwards does not change rows
        ' already added.
        Dim Buff(3) As String
        Buff(0) = (" | ") & CmbTitle.Text & " " & CmbFirstName.Text & " " & CmbLastName.Text
        Buff(1) = ("| Visit Date:")
        ' Weekday is taken from the day before the visit, counting Sunday as 1, and WeekdayName
        ' then counts from the system's first day. For a Monday visit, the day before is Sunday,
        ' giving 1, and on a system whose week starts on Monday WeekdayName(1) is "Monday". The
        ' name matches the visit's own day where the system week begins on Monday.
        Buff(2) = CDate(DGVHistory("VisitDate", DGVHistory.CurrentRow.Index).Value) & " (" &
                  WeekdayName(Weekday((CDate(DGVHistory("VisitDate", DGVHistory.CurrentRow.Index).Value)).AddDays(-1), vbSunday), False, FirstDayOfWeek.System) & ")"
        Dim Itm As ListViewItem
        Itm = New ListViewItem(Buff)
        ListView1.Items.Add(Itm)
        Buff(0) = (" | ") & TbAddress1.Text
        Buff(1) = ("| Visit Time:")
        ' Concatenating with " " turns a DBNull time into text instead of failing.
        Buff(2) = DGVHistory("VisitTime", DGVHistory.CurrentRow.Index).Value & " "
        Itm = New ListViewItem(Buff)
        ListView1.Items.Add(Itm)
        Buff(0) = (" | ") & TbAddress2.Text
        Buff(1) = ("| Phone: ")
        Buff(2) = (TbPhone.Text) & ""
        Itm = New ListViewItem(Buff)
        ListView1.Items.Add(Itm)
        Buff(0) = (" | ") & TbAddress3.Text
        Buff(1) = ("| Mobile: ")
        Buff(2) = (TbMobile.Text) & ""
        Itm = New ListViewItem(Buff)
        ListView1.Items.Add(Itm)
        Buff(0) = (" | ") & CmbCity.Text & ""
        Buff(1) = ("| email: ")
        Buff(2) = (TbEmail.Text) & ""
        Itm = New ListViewItem(Buff)
        ListView1.Items.Add(Itm)
        Buff(0) = (" | ") & CmbCounty.Text & " " & TbPostcode.Text
        Buff(1) = ("| Our Ref: ")
        Buff(2) = (TbAutoRef.Text)
        Itm = New ListViewItem(Buff)
        ListView1.Items.Add(Itm)
        ' The voucher row is added only for the two user names tested here, so those users see
        ' seven rows and everyone else sees six.
        If gs_User = "Dana" Or gs_User = "Kim" Then
            Buff(0) = ("")
            Buff(1) = ("| Voucher   ")
            Buff(2) = "Yes   |   No"
            Itm = New ListViewItem(Buff)
            ListView1.Items.Add(Itm)
        End If
    End Sub

    ''' <summary>
    ''' The only case that leaves m_Editstate unchanged on purpose is 20, so lblStatus still names
    ''' the unfinished operation in its message. Cases 3 and 13, and any value not listed, change
    ''' nothing but still reach the Find close at the end.
    ''' </summary>
    Private Sub SetMode(ByVal Mode As Integer)
        '*************************************************************************
        '   Purpose:    Handles GUI changes needed with changes management
        '   Inputs:     Mode = new mode
        '   Returns:    Nothing
        '   Modified:   29Jun22
        '**************************************************************************
        Dim whatever As System.Reflection.Assembly
        ' The assembly is needed to load BtnANew's images from embedded resources.
        ' GetManifestResourceStream(Me.GetType, name) looks the name up in Supplier's namespace.
        whatever = System.Reflection.Assembly.GetExecutingAssembly

        Select Case Mode
            Case 0                  'record displayed
                ' Guarded so that SetMode(0) while already viewing does nothing. AddressUpdate and
                ' the add-save path both rely on this case to reset the button, the status and the
                ' group boxes.
                If m_Editstate > 0 Then
                    BtnANew.Image = System.Drawing.Image.FromStream(whatever.GetManifestResourceStream(Me.GetType, "New24.png"))
                    lblStatus.Text = "Viewing " & CmbFirstName.Text & " " & CmbLastName.Text & " record"
                    m_Editstate = 0
                    ' This is the only place that enables TabControl1 again after mode 1 disables
                    ' it.
                    TabControl1.Enabled = True
                    LblCurrentUser2.Text = Start.UserRef.UserID
                    gbAAction.Text = "Add Person"
                    GbARecord.Enabled = True
                    gbAAction.Height = 80
                    Me.ActiveControl = TabControl1
                    toolTip1.SetToolTip(BtnANew, "Add a New Person")
                    toolTip1.SetToolTip(BtnACancel, "Cancel the Person addition")
                End If
            Case 1                  'Adding new Supplier
                lblStatus.Text = "Adding New Supplier record"
                m_Editstate = 1
                ' The tabs stay locked for the whole of a new-supplier add, until a later
                ' SetMode(0) unlocks them.
                TabControl1.Enabled = False
                LblCurrentUser2.Text = Start.UserRef.UserID
                SetRef(0, 0)
            Case 2                  'Adding new Address
                ' BtnANew both starts an add and saves it, and BtnANew_Click chooses between them
                ' from m_Editstate. The Save image marks the second role.
                BtnANew.Image = System.Drawing.Image.FromStream(whatever.GetManifestResourceStream(Me.GetType, "Save242.png"))
                lblStatus.Text = "Adding New Person record"
                GbARecord.Text = "Adding record"
                m_Editstate = 2
                gbAAction.Text = "Save record"
                toolTip1.SetToolTip(BtnANew, "Save this New Person")
                gbAAction.Height = 140              'show Cancel button
                ' GbARecord stays disabled until SetMode(0) or BtnACancel_Click enables it again.
                GbARecord.Enabled = False
                CmbCTitle.Enabled = True
                CmbCFirstName.Enabled = True
                CmbCLastName.Enabled = True
            Case 3                  'viewing/edit address record
                'not applicable? - Address as such is not used now
            Case 4                  'Adding new Job
                lblStatus.Text = "Adding New Job record"
                m_Editstate = 4
            Case 5                  'Adding new invoice
                lblStatus.Text = "Adding New Invoice"
                m_Editstate = 5
            Case 6                  'Adding new note
                lblStatus.Text = "Adding New Note"
                m_Editstate = 6

            Case 11                 'Editing current record
                lblStatus.Text = "Editing current Supplier record"
                m_Editstate = 11
            Case 12                 'Editing current address record
                BtnANew.Image = System.Drawing.Image.FromStream(whatever.GetManifestResourceStream(Me.GetType, "Save242.png"))
                lblStatus.Text = "Editing current Person record"
                m_Editstate = 12
                ' This runs once, when the contact edit begins. AddressUpdate later selects the
                ' row to change by m_ContactID.
                GetContactID()
                GbARecord.Enabled = False
            Case 13                 'edit address record
                'not applicable? - Address as such is not used now
            Case 14                 'editing current job
                lblStatus.Text = "Editing current Job"
                m_Editstate = 14
            Case 15                 'Editing current invoice
                lblStatus.Text = "Editing current Invoice"
                m_Editstate = 15
            Case 16                 'Editing current note
                lblStatus.Text = "Editing current Note"
                m_Editstate = 16

            Case 20                 'error trap
                MsgBox("Please finish " & lblStatus.Text & vbCrLf & " before starting this operation", vbInformation Or vbOKOnly, "User Error")
        End Select

        ' Runs for every mode, including 0 and 20.
        CustomerFind.Close()            'close FIND for now

    End Sub
    ''' <summary>
    ''' Shows row m_RowPosition2 of m_DataTable2 in the contact boxes. On an empty table the boxes
    ''' are disabled but keep whatever text they had.
    ''' </summary>
    Private Sub ShowCurrentAddress()
        Dim strFind As String = "No Data"
        If m_DataTable2.Rows.Count = 0 Then
            SetRef(0, 0)
            CmbCTitle.Enabled = False
            CmbCFirstName.Enabled = False
            CmbCLastName.Enabled = False
        Else
            strFind = "Load Data"
            CmbCTitle.Enabled = True
            CmbCFirstName.Enabled = True
            CmbCLastName.Enabled = True
            With m_DataTable2
                ' Appending "" turns a DBNull column into an empty string. The same idiom is used
                ' on every read and write below.
                CmbCTitle.Text = .Rows(m_RowPosition2)("Title") & ""
                CmbCFirstName.Text = .Rows(m_RowPosition2)("Contact") & ""
                CmbCLastName.Text = .Rows(m_RowPosition2)("LastName") & ""
                ' The checkbox and the address group follow the stored flag, and LblAddressAdd is
                ' shown in place of the group when the flag is off.
                If .Rows(m_RowPosition2)("DifferentAddress") = True Then
                    GbCAddress.Visible = True
                    CbDifferentAddress.Checked = True
                    LblAddressAdd.Visible = False
                Else
                    GbCAddress.Visible = False
                    CbDifferentAddress.Checked = False
                    LblAddressAdd.Visible = True
                End If
                TbCAddress1.Text = .Rows(m_RowPosition2)("Address1") & ""
                TbCAddress2.Text = .Rows(m_RowPosition2)("Address2") & ""
                TbCAddress3.Text = .Rows(m_RowPosition2)("Address3") & ""
                CmbCCity.Text = .Rows(m_RowPosition2)("City") & ""
                CmbCCounty.Text = .Rows(m_RowPosition2)("County") & ""
                TbCPostcode.Text = .Rows(m_RowPosition2)("Postcode") & ""
                TbCPhone.Text = .Rows(m_RowPosition2)("Phone") & ""
                TbCMobile.Text = .Rows(m_RowPosition2)("Mobile") & ""
                TbCEmail.Text = .Rows(m_RowPosition2)("Email") & ""
                ' For example, the second of five contacts shows "Record 2 Of 5"; this relies on
                ' the navigation buttons keeping m_AddressCount in step with m_RowPosition2.
                GbARecord.Text = "Record " & m_AddressCount & " Of " & .Rows.Count
            End With
        End If
    End Sub
#End Region

#Region "Added customer code"
    ''' <summary>
    ''' Reloads the one contact being edited and writes the screen values into it, but only in mode
    ''' 12 and when CurrentTab is 2. BtnClose_Click passes SelectedIndex + 1, so the values are
    ''' written only if the second tab (index 1) is selected; on any other tab, Update finds no
    ''' changes and writes nothing. Rows(0) requires the query to return a row.
    ''' </summary>
    Private Sub AddressUpdate(ByVal CurrentTab As Integer)
        Dim strFind As String = "Load database"
        Dim strSave As String = "Select * FROM Contact WHERE [SUId] = " & gl_SUId & " And ContactID = " & m_ContactID
        m_DA3 = New OleDb.OleDbDataAdapter(strSave, gc_CN)
        ' The command builder creates the UPDATE from this SELECT when Update runs, which needs
        ' the table's key among the selected columns.
        m_CB3 = New OleDb.OleDbCommandBuilder(m_DA3)
        m_DataTable3 = New DataTable
        m_DA3.Fill(m_DataTable3)
        If m_Editstate = 12 And CurrentTab = 2 Then
            With m_DataTable3
                .Rows(0)("Title") = CmbCTitle.Text & ""
                .Rows(0)("Contact") = CmbCFirstName.Text & ""
                .Rows(0)("LastName") = CmbCLastName.Text & ""
                ' This stores the CheckState value (Unchecked 0, Checked 1), whereas
                ' AddressSaveNew stores the Boolean Checked.
                .Rows(0)("DifferentAddress") = CbDifferentAddress.CheckState
                ' When the box is unchecked, the stored address columns keep their earlier values,
                ' and only the flag changes.
                If CbDifferentAddress.Checked Then
                    .Rows(0)("Address1") = TbCAddress1.Text & ""
                    .Rows(0)("Address2") = TbCAddress2.Text & ""
                    .Rows(0)("Address3") = TbCAddress3.Text & ""
                    .Rows(0)("City") = CmbCCity.Text & ""
                    .Rows(0)("County") = CmbCCounty.Text & ""
                    .Rows(0)("Postcode") = TbCPostcode.Text & ""
                End If
                .Rows(0)("Phone") = TbCPhone.Text & ""
                .Rows(0)("Mobile") = TbCMobile.Text & ""
                .Rows(0)("Email") = TbCEmail.Text & ""
            End With
        End If
        m_DA3.Update(m_DataTable3)
        ' m_Editstate is still 12 here, so SetMode(0) passes its guard and resets the button
        ' image, status and group boxes.
        SetMode(0)              'wait for next action
        ' The contacts are reloaded but not redisplayed, and m_RowPosition2 is left where it was.
        AddressDataLoad()       're-populate
        AutoHideMsg("Address record updated", -1)
    End Sub

    ''' <summary>
    ''' Fills m_DataTable2 with this supplier's contacts (SuID = gl_SUId), in the order they were added.
    ''' </summary>
    Private Sub AddressDataLoad()
        ' Uses its own connection from gs_Connection, opened and disposed here, unlike the save
        ' paths, which use gc_CN. m_DataTable2 is replaced only after the fill succeeds, so a
        ' failed query leaves the old rows in place.
        Dim dt As New DataTable
        Using cn = New OleDb.OleDbConnection(gs_Connection)
            cn.Open()
            Using da = New OleDb.OleDbDataAdapter("SELECT * FROM Contact WHERE SuID = ? ORDER BY ContactID", cn)
                ' OleDb binds "?" markers by position, so the name given here plays no part.
                da.SelectCommand.Parameters.AddWithValue("?", gl_SUId)
                da.Fill(dt)
            End Using
            cn.Close()
        End Using
        m_DataTable2 = dt
    End Sub

    ''' <summary>
    ''' Blanks the contact boxes for a new person.
    ''' </summary>
    Private Sub AddressClear()
        ' Setting Text from code raises no KeyUp or MouseClick, so clearing the boxes does not
        ' start an edit mode.
        CmbCTitle.Text = ""
        CmbCFirstName.Text = ""
        CmbCLastName.Text = ""
        ' Setting Checked from code raises CheckedChanged but not Click, so
        ' CbDifferentAddress_Click and its AddressMode call do not run.
        CbDifferentAddress.Checked = False
        GbCAddress.Visible = False
        LblAddressAdd.Visible = True
        TbCAddress1.Text = ""
        TbCAddress2.Text = ""
        TbCAddress3.Text = ""
        CmbCCity.Text = ""
        CmbCCounty.Text = ""
        TbCPostcode.Text = ""
        TbCPhone.Text = ""
        TbCMobile.Text = ""
        TbCEmail.Text = ""
    End Sub

    ''' <summary>
    ''' Adds the new person as a Contact row of this supplier, with the columns AddressUpdate writes,
    ''' then reloads the contacts and points at the new one, the last row.
    ''' </summary>
    Private Sub AddressSaveNew()
        ' Every contact of the supplier is loaded only to give the adapter and the table the
        ' Contact schema. The command builder then makes the INSERT for the one added row.
        m_DA3 = New OleDb.OleDbDataAdapter("SELECT * FROM Contact WHERE SuID = ?", gc_CN)
        m_DA3.SelectCommand.Parameters.AddWithValue("?", gl_SUId)
        m_CB3 = New OleDb.OleDbCommandBuilder(m_DA3)
        m_DataTable3 = New DataTable
        m_DA3.Fill(m_DataTable3)
        Dim row As DataRow = m_DataTable3.NewRow()
        row("SuID") = gl_SUId
        row("Title") = CmbCTitle.Text & ""
        row("Contact") = CmbCFirstName.Text & ""
        row("LastName") = CmbCLastName.Text & ""
        row("DifferentAddress") = CbDifferentAddress.Checked
        ' The address columns are written even when the box is unchecked, unlike in AddressUpdate.
        row("Address1") = TbCAddress1.Text & ""
        row("Address2") = TbCAddress2.Text & ""
        row("Address3") = TbCAddress3.Text & ""
        row("City") = CmbCCity.Text & ""
        row("County") = CmbCCounty.Text & ""
        row("Postcode") = TbCPostcode.Text & ""
        row("Phone") = TbCPhone.Text & ""
        row("Mobile") = TbCMobile.Text & ""
        row("Email") = TbCEmail.Text & ""
        m_DataTable3.Rows.Add(row)
        ' Only the added row is sent as an INSERT; the loaded rows are unchanged and produce no
        ' commands.
        m_DA3.Update(m_DataTable3)
        AddressDataLoad()
        ' For example, with three contacts before the save the reload gives four rows, so the
        ' position becomes 3 and the count 4. This relies on AddressDataLoad's ORDER BY ContactID
        ' putting the new row last.
        m_RowPosition2 = m_DataTable2.Rows.Count - 1
        m_AddressCount = m_DataTable2.Rows.Count
        AutoHideMsg("New address record saved", -1)
    End Sub

    ''' <summary>
    ''' A contact field was edited: a displayed person moves to editing (12); an add (2) stays as it is.
    ''' </summary>
    Private Sub AddressMode()
        ' Other states, such as 11 during a supplier edit, are left as they are, so a contact
        ' change made then does not switch to mode 12.
        If m_Editstate = 0 Then SetMode(12)
    End Sub


#End Region 'unchanged CustomerAdmin code

#Region "Buttons - Add record"

    ''' <summary>
    ''' Closes without looking at m_Editstate, so unlike BtnClose_Click it never offers to save.
    ''' </summary>
    Private Sub BtnAbandon_Click(sender As Object, e As EventArgs) Handles BtnAbandon.Click
        AutoHideMsg("Abandoning record And closing Form", 40)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The add never moves m_RowPosition2, so ShowCurrentAddress brings back the contact shown
    ''' before it. The view-mode fields are set here directly instead of through SetMode(0).
    ''' </summary>
    Private Sub BtnACancel_Click(sender As Object, e As EventArgs) Handles BtnACancel.Click
        lblStatus.Text = "New address record abandoned"
        ShowCurrentAddress()
        GbARecord.Enabled = True
        m_Editstate = 0                     'return to neutral
        gbAAction.Height = 80               'hide Cancel button
        gbAAction.Text = "Add Person"
        AutoHideMsg("New address record abandoned", -1)
    End Sub

#End Region

#Region "Buttons - Address Tab"
    ''' <summary>
    ''' On an empty table, ShowCurrentAddress takes its empty branch and reads no row.
    ''' </summary>
    Private Sub BtnAFirst_Click(sender As Object, e As EventArgs) Handles BtnAFirst.Click
        m_RowPosition2 = 0
        m_AddressCount = 1
        ShowCurrentAddress()
    End Sub

    ''' <summary>
    ''' On an empty table this sets -1 and 0. ShowCurrentAddress then reads no row, and BtnANext
    ''' finds 0 &lt; 0 false.
    ''' </summary>
    Private Sub BtnALast_Click(sender As Object, e As EventArgs) Handles BtnALast.Click
        m_RowPosition2 = m_DataTable2.Rows.Count - 1
        m_AddressCount = m_DataTable2.Rows.Count
        ShowCurrentAddress()
    End Sub

    ''' <summary>
    ''' Acts only in three states: from viewing (0) it starts an add, while adding (2) it saves, and
    ''' while editing a contact (12) it asks first and then starts an add. In any other state it
    ''' does nothing.
    ''' </summary>
    Private Sub BtnANew_Click(sender As Object, e As EventArgs) Handles BtnANew.Click
        Dim whatever As System.Reflection.Assembly
        whatever = System.Reflection.Assembly.GetExecutingAssembly
        If m_Editstate = 0 Then
            ' An empty supplier last name is taken to mean there is no current supplier to attach
            ' a person to.
            If Len(CmbLastName.Text) = 0 Then
                AutoHideMsg("Can't add - no current Supplier record", 0)
            Else
                ' SetMode(2) replaces this image with Save242 straight after, so the button shows
                ' Save while adding.
                BtnANew.Image = System.Drawing.Image.FromStream(whatever.GetManifestResourceStream(Me.GetType, "New24.png"))
                AddressClear()
                SetMode(2)
            End If
        ElseIf m_Editstate = 2 Then     'Adding record and save pressed
            ' AddressSaveNew moves m_RowPosition2 to the new row before ShowCurrentAddress runs,
            ' so the saved person is the one shown. SetMode(0) sets a "Viewing" status, which the
            ' next lines replace.
            AddressSaveNew()
            GbARecord.Enabled = True
            SetMode(0)
            lblStatus.Text = "New address record saved"
            gbAAction.Height = 80       'hide Cancel button
            ShowCurrentAddress()
        ElseIf m_Editstate = 12 Then    'editing address record cancel (start address)
            ' Edits in mode 12 exist only in the boxes, so AddressClear discards them.
            If MessageBox.Show("Adding a new address record now will lose your current edit." & vbCrLf & "Continue anyway?", "Question", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                BtnANew.Image = System.Drawing.Image.FromStream(whatever.GetManifestResourceStream(Me.GetType, "Save242.png"))
                AddressClear()
                SetMode(2)
            Else
                Exit Sub
            End If
        Else                        'not neutral - prevent action from being taken

        End If
    End Sub

    Private Sub BtnANext_Click(sender As Object, e As EventArgs) Handles BtnANext.Click
        ' Position and count always move together, so the count stays one above the position and
        ' the last row cannot be passed.
        If m_AddressCount < m_DataTable2.Rows.Count Then
            m_RowPosition2 = m_RowPosition2 + 1
            m_AddressCount = m_AddressCount + 1
            ShowCurrentAddress()
        End If
    End Sub

    Private Sub BtnAPrev_Click(sender As Object, e As EventArgs) Handles BtnAPrev.Click
        ' Stops at the first record, where the count is 1 and the position 0.
        If m_AddressCount > 1 Then
            m_RowPosition2 = m_RowPosition2 - 1
            m_AddressCount = m_AddressCount - 1
            ShowCurrentAddress()
        End If
    End Sub

#End Region 'screen address tab

#Region "Buttons - Documents tab"
    ''' <summary>
    ''' Cancelling the dialog changes nothing. Otherwise the chosen path goes into TbDocsPath and is
    ''' passed to SetField with the Supplier query for the FolderPath column.
    ''' </summary>
    Private Sub BtnChooseFolder_Click(sender As Object, e As EventArgs) Handles BtnChooseFolder.Click
        Dim strDB As String = "SELECT [FolderPath], [SUId] FROM Supplier WHERE SuID = " & gl_SUId
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TbDocsPath.Text = FolderBrowserDialog1.SelectedPath
            SetField(strDB, "FolderPath", TbDocsPath.Text, False, False)
        End If
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Only states 1, 2, 11 and 12 offer to save; every other state closes without asking.
        Select Case m_Editstate
            Case 0                  'no changes taking place
            Case 1                  'adding supplier
                If MsgBox("Save Supplier record before closing?", vbYesNo, "Question") = vbYes Then
                    SupplierSave()
                End If
            Case 2                  'adding address
                If MsgBox("Save Person record before closing?", vbYesNo, "Question") = vbYes Then
                    AddressSaveNew()
                End If
            Case 3                  'viewing/edit address record
            Case 4                  'Adding new Job
            Case 5                  'Adding new invoice
            Case 6                  'Adding new note

            Case 11                 'Editing current record
                If MsgBox("Update Supplier record before closing?", vbYesNo, "Question") = vbYes Then
                    ' SupplierUpdate gets the same tab number that AddressUpdate gets on the next
                    ' branch.
                    SupplierUpdate(TabControl1.SelectedIndex + 1)
                End If
            Case 12                 'Editing current address record
                If MsgBox("Update Person record before closing?", vbYesNo, "Question") = vbYes Then
                    AddressUpdate(TabControl1.SelectedIndex + 1)
                End If
            Case 13                 'edit address record
        End Select

        m_DA = Nothing
        m_CB = Nothing
        Me.Close()
    End Sub

    Private Sub BtnContinue_Click(sender As Object, e As EventArgs) Handles BtnContinue.Click
        ' The duplicate panel is hidden before either choice, and both choices end it: save, or
        ' close the form.
        gbDuplicate.Visible = False
        If MessageBox.Show("Save new record?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            SupplierSave()
        Else
            AutohideMsg("Abandoning record and closing Form", 0)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds root + "\Suppliers\" + the upper-case company + "-" + the id; for example, root
    ''' "C:\Data", company "Acme Tools" and id 42 give "C:\Data\Suppliers\ACME TOOLS-42".
    ''' BtnDocDelete and BtnImportFiles build the same path, so a change to the company name changes
    ''' the folder all three use.
    ''' </summary>
    Private Sub BtnCreateDocFolder_Click(sender As Object, e As EventArgs) Handles BtnCreateDocFolder.Click
        Const cst_Folder As String = "\Suppliers\"
        Dim strBaseFolder As String = gs_RootFolder
        Dim strDB As String = "SELECT [FolderPath], [SuID] FROM Supplier WHERE SuID = " & gl_SUId
        If strBaseFolder = "" Then
            AutoHideMsg("Please choose Options/Locations/RootFolder first", 0)
            Exit Sub
        End If
        Dim FullPath As String = strBaseFolder & cst_Folder & UCase(TbCompany.Text) & "-" & gl_SUId

        'Check whether existing 
        If System.IO.Directory.Exists(FullPath) Then
            AutoHideMsg("Folder already exists!", 0)
        Else
            If MsgBox("Copy folder path to folder path box?", vbYesNo, "Question") = vbYes Then
                TbDocsPath.Text = FullPath
                SetField(strDB, "FolderPath", FullPath, False, False)
                DGVDocs.Refresh()
            End If
            ' CreateDirectory also creates any missing parent folders, such as Suppliers under the
            ' root.
            System.IO.Directory.CreateDirectory(FullPath)
            TbDocsPath.Text = FullPath
            AutoHideMsg("Folder created", 0)
            SetField(strDB, "FolderPath", FullPath, False, False)
        End If
    End Sub

    Private Sub BtnCSMS_Click(sender As Object, e As EventArgs) Handles BtnCSMS.Click
        ' InStr returns 0 when there is no "@", so an empty contact email also takes this branch.
        If InStr(TbCEmail.Text, "@") = 0 Then
            AutoHideMsg("No valid email address to use", 40)
            TbEmail.Focus()
        Else
        End If
    End Sub

    Private Sub BtnDocDelete_Click(sender As Object, e As EventArgs) Handles BtnDocDelete.Click
        Dim txtName As String
        Const cst_Folder As String = "\Suppliers\"
        Dim strBaseFolder As String = gs_RootFolder
        ' Ends with a separator, so a bare file name can be appended to it.
        Dim FullPath As String = strBaseFolder & cst_Folder & UCase(TbCompany.Text) & "-" & gl_SUId & "\"
        If MsgBox("Delete the selected file(s), are you sure?", vbYesNo, "Question") = vbYes Then
            For Each row As DataGridViewRow In DGVDocs.SelectedRows
                txtName = row.Cells("Filename").Value
                ' Path.GetFileName keeps only the name from the grid value, so each delete stays
                ' inside the supplier folder. File.Delete does not fail when the file is already
                ' gone.
                File.Delete(FullPath & Path.GetFileName(txtName))
            Next
            ' The grid is rewritten once, after all the selected files are deleted.
            DocsGridWriteData()
        Else
        End If
    End Sub

    Private Sub BtnEFContinue_Click(sender As Object, e As EventArgs) Handles BtnEFContinue.Click
        GbFormat.Visible = False
        ' The first five letters of LblMatch1 say which box failed its format check. Continue
        ' keeps the entered value and moves on: Phone goes to Mobile, and Mobile goes to Email.
        ' After an email warning the focus stays where it is.
        If Strings.Left(LblMatch1.Text, 5) = "Phone" Then
            TbMobile.Focus()
        ElseIf Strings.Left(LblMatch1.Text, 5) = "Mobil" Then
            TbEmail.Focus()
        End If
    End Sub

    Private Sub BtnEFRetry_Click(sender As Object, e As EventArgs) Handles BtnEFRetry.Click
        GbFormat.Visible = False
        ' Retry returns to the box that failed and selects all its text, so typing replaces it.
        If Strings.Left(LblMatch1.Text, 5) = "Phone" Then
            TbPhone.Focus()
            TbPhone.SelectionStart = 0
            TbPhone.SelectionLength = Len(TbPhone.Text)
        ElseIf Strings.Left(LblMatch1.Text, 5) = "Mobil" Then
            TbMobile.Focus()
            TbMobile.SelectionStart = 0
            TbMobile.SelectionLength = Len(TbMobile.Text)
        ElseIf Strings.Left(LblMatch1.Text, 5) = "email" Then
            TbEmail.Focus()
            TbEmail.SelectionStart = 0
            TbEmail.SelectionLength = Len(TbEmail.Text)
        End If
    End Sub

    Private Sub BtnEMail_Click(sender As Object, e As EventArgs) Handles BtnEMail.Click
        If TbEmail.Text = "" Then
            AutoHideMsg("No address entry available" & vbCrLf & "Please correct and retry", 0)
        ElseIf Len(TbEmail.Text) < 9 Then
            AutoHideMsg("Invalid address - too short to be valid" & vbCrLf & "Please correct and retry", 0)
        ElseIf TbEmail.Text.Contains("@") Then
            ' Process.Start on a mailto: link hands the address to the system's default mail
            ' handler.
            Process.Start(String.Format("mailto:{0}", TbEmail.Text))
        Else
            AutoHideMsg("Invalid address - no '@'" & vbCrLf & "Please correct and retry", 0)
        End If
    End Sub

#End Region 'screen documents tab

#Region "Click events - supplier history tab"

    Private Sub BtnHistoryNew_Click(sender As Object, e As EventArgs) Handles BtnHistoryNew.Click
        ' TbParameter1 = 1 tells History to open a new record, the same convention Supplier_Load
        ' uses.
        History.TbParameter1.Text = 1
        History.Opener = Me
        History.MdiParent = Main
        History.Show()
    End Sub

    ''' <summary>
    ''' Writes the selected visit (its date and time, with its title) to the calendar.
    ''' </summary>
    Private Sub BtnCalendar_Click(sender As Object, e As EventArgs) Handles BtnCalendar.Click
        If DGVHistory.CurrentRow Is Nothing Then Exit Sub
        Dim iRow As Integer = DGVHistory.CurrentRow.Index
        Try
            ' The short date text and the VisitTime text are joined with a space and converted
            ' back to a Date in the current culture, for example "<short date> 10:30". An empty
            ' date, an unreadable time or a calendar failure all land in the Catch.
            Dim StartPoint As Date = CDate(DGVHistory("VisitDate", iRow).Value).ToShortDateString & " " & DGVHistory("VisitTime", iRow).Value
            Dim Calendar As New ClsCalendar
            Calendar.UpdateCalendarEvent(StartPoint, DGVHistory("Title", iRow).Value & "")
            AutoHideMsg("Visit written to the calendar", 0)
        Catch ex As Exception
            WriteLogFile("Error in Supplier/BtnCalendar_Click", 2, 1)
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
        End Try
    End Sub

#End Region

#Region "Document Import"

    ''' <summary>
    ''' Copies each chosen file into the supplier's folder. A name that already exists there is
    ''' overwritten only if the user agrees, and after each copy the user can delete the source. A
    ''' skipped file leaves both copies as they were.
    ''' </summary>
    Private Sub BtnImportFiles_Click(sender As Object, e As EventArgs) Handles BtnImportFiles.Click
        Dim strMessage As String = ""
        Dim strBaseFolder As String = gs_RootFolder
        Const cst_Folder As String = "\Suppliers\"
        Dim strDB As String = "SELECT [FolderPath], [SuID] FROM Supplier WHERE SuID = " & gl_SUId
        Dim s As String
        If strBaseFolder = "" Then
            AutoHideMsg("Please choose Options/Locations/RootFolder first", 0)
            Exit Sub
        End If
        ' The target folder is not created here. Without it nothing is imported.
        Dim FullPath As String = strBaseFolder & cst_Folder & UCase(TbCompany.Text) & "-" & gl_SUId
        If Not Directory.Exists(FullPath) Then
            AutoHideMsg("Please create the document folder first", 0)
            Exit Sub
        End If
        OpenFD.Multiselect = True       'allow multi-select
        If OpenFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' RTBImport lists every chosen file, including any that end up skipped.
            RTBImport.Text = ""
            For Each txtFile As String In OpenFD.FileNames
                RTBImport.Text += txtFile & Environment.NewLine
                s = FullPath & "\" & Path.GetFileName(txtFile)
                If File.Exists(s) Then
                    If MsgBox(Path.GetFileName(txtFile) & " already exists! Overwrite?", vbYesNo, "Question") = vbYes Then
                        ' The old copy is deleted first because File.Copy without the overwrite
                        ' flag fails when the target exists.
                        File.Delete(s)
                        File.Copy(txtFile, s)
                        ' The grid is rewritten after each copy, so it is current before the
                        ' delete-source question, and once more after the loop.
                        DocsGridWriteData()
                        If MsgBox("Delete " & txtFile & "?", vbYesNo, "Question") = vbYes Then
                            File.Delete(txtFile)
                        End If
                    Else
                        MsgBox("File skipped", vbInformation + vbOKOnly, "Information")
                    End If
                Else
                    File.Copy(txtFile, s)
                    DocsGridWriteData()
                    If MsgBox("Delete " & txtFile & "?", vbYesNo, "Question") = vbYes Then
                        File.Delete(txtFile)
                    End If
                End If
            Next
            DocsGridWriteData()
        End If
    End Sub


#Region "SMS Buttons"

    Private Sub BtnSMS_Click(sender As Object, e As EventArgs) Handles BtnSMS.Click
        ' The name and mobile come from the supplier boxes, not from the contact shown on the
        ' address tab.
        SendSMS.MdiParent = Main
        SendSMS.TbName.Text = CmbFirstName.Text & " " & CmbLastName.Text
        SendSMS.TbMobile.Text = TbMobile.Text
        SendSMS.Show()
    End Sub

#End Region 'SMS buttons

#End Region 'screen documents import tab

#Region "Change events - same as CustomerAdmin"

#Region "screen all tabs"
#Region "comboboxes"

    ''' <summary>
    ''' Click fires only for user clicks, so the assignments in ShowCurrentAddress and AddressClear
    ''' change the box without entering an edit mode.
    ''' </summary>
    Private Sub CbDifferentAddress_Click(sender As Object, e As EventArgs) Handles CbDifferentAddress.Click
        If CbDifferentAddress.Checked Then
            GbCAddress.Visible = True
            LblAddressAdd.Visible = False
        Else
            GbCAddress.Visible = False
            LblAddressAdd.Visible = True
        End If
        AddressMode()
    End Sub

    ''' <summary>
    ''' CheckedChanged, unlike Click, also fires when code sets Checked, so any such assignment made
    ''' while m_Editstate is 0 switches the form to mode 11.
    ''' </summary>
    Private Sub CbPermission_CheckedChanged(sender As Object, e As EventArgs) Handles CbPermission.CheckedChanged
        If m_Editstate = 0 Then
            SetMode(11)
        End If
    End Sub
#End Region

#Region "text entry boxes"


#End Region
#End Region

#Region "screen address tab"
#Region "combo boxes common address set"
    Private Sub CmbCCity_Enter(sender As Object, e As EventArgs) Handles CmbCCity.Enter
        ' gc_Action is set here only when the box is empty on entry; it is cleared only by the
        ' MouseUp handlers.
        If Len(CmbCCity.Text) = 0 Then
            gc_Action = True
        End If
    End Sub

    Private Sub CmbCCity_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCCity.KeyPress
        ' Every typed key is replaced by whatever GetChar returns for it.
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbCCity_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCCity.KeyUp
        ' AddressMode alone makes the switch to 12. The county and first-name handlers test
        ' m_Editstate first as well, and AddressMode then finds 12 and does nothing.
        AddressMode()
    End Sub

    Private Sub CmbCCity_MouseClick(sender As Object, e As MouseEventArgs) Handles CmbCCity.MouseClick
        ' A click in the box is enough to start a contact edit, even if nothing is typed.
        If m_Editstate = 0 Then
            SetMode(12)         'Refdate - editing address record
        End If
    End Sub

    Private Sub CmbCCity_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCCity.MouseUp
        ' gc_Action is True when the caret is at the start of the box after the click, and False
        ' anywhere else.
        If CmbCCity.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
    End Sub

    Private Sub CmbCCounty_Enter(sender As Object, e As EventArgs) Handles CmbCCounty.Enter
        If Len(CmbCCounty.Text) = 0 Then
            gc_Action = True
        End If
    End Sub

    Private Sub CmbCCounty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCCounty.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbCCounty_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCCounty.KeyUp
        ' Any key released here counts as an edit, including the arrow keys.
        If m_Editstate = 0 Then
            SetMode(12)         'Refdate - editing address record
        End If
        AddressMode()
    End Sub

    Private Sub CmbCCounty_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCCounty.MouseUp
        If CmbCCounty.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
    End Sub
#End Region

#Region "combo boxes specific to the address tab"

    Private Sub CmbCFirstName_Enter(sender As Object, e As EventArgs) Handles CmbCFirstName.Enter
        If Len(CmbCFirstName.Text) = 0 Then
            gc_Action = True
        End If
    End Sub


    Private Sub CmbCFirstName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCFirstName.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbCFirstName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCFirstName.KeyUp
        ' Same double check as the county box: SetMode(12) first, then AddressMode finds nothing
        ' left to do.
        If m_Editstate = 0 Then
            SetMode(12)         'Refdate - editing address record
        End If
        AddressMode()
    End Sub


    Private Sub CmbCFirstName_MouseClick(sender As Object, e As MouseEventArgs) Handles CmbCFirstName.MouseClick
        If m_Editstate = 0 Then
            SetMode(12)         'Refdate - editing address record
        End If
    End Sub

    Private Sub CmbCFirstName_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCFirstName.MouseUp
        ' Same rule as the city box: the caret at position 0 sets gc_Action, and any other
        ' position clears it.
        If CmbCFirstName.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
    End Sub

#End Region
#End Region

#Region "screen details tab - left side"
    ''' <summary>
    ''' The boxes on this side belong to the supplier itself, so their handlers switch to mode 11
    ''' instead of the contact mode 12.
    ''' </summary>
    Private Sub CmbCity_Enter(sender As Object, e As EventArgs) Handles CmbCity.Enter
        If Len(CmbCity.Text) = 0 Then
            gc_Action = True
        End If
    End Sub

    Private Sub CmbCity_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCity.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbCity_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCity.KeyUp
        ' Any key released in the box, arrows included, moves a displayed supplier into editing.
        ' Any other state is left alone.
        If m_Editstate = 0 Then
            SetMode(11)         'Refdate - editing current record
        End If

    End Sub

    Private Sub CmbCity_MouseUp(sender As Object, e As MouseEventArgs) Handles CmbCity.MouseUp
        If CmbCity.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
    End Sub

    Private Sub CmbCounty_Enter(sender As Object, e As EventArgs) Handles CmbCounty.Enter
        If Len(CmbCounty.Text) = 0 Then
            gc_Action = True
        End If
    End Sub

    Private Sub CmbCounty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCounty.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbCounty_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCounty.KeyUp
        If m_Editstate = 0 Then
            SetMode(11)         'Refdate - editing current record
        End If
    End Sub

    ''' <summary>
    ''' A click alone starts a supplier edit, as for the contact boxes on the address tab.
    ''' </summary>
    Private Sub CmbCounty_MouseClick(sender As Object, e As MouseEventArgs) Handles CmbCounty.MouseClick
        If m_Editstate = 0 Then
            SetMode(11)         'Refdate - editing current record 
        End If
    End Sub


#End Region

#End Region

#End Region

#End Region

End Class
