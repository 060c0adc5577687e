' Manages the customer form: one Customer record on the General tab, that customer's secondary
' contacts on the Addresses tab, a documents file list, and the history grid. CustomerDataLoad
' reads the row for gl_CUId into the controls and stores comparison values through
' StandardWA.SetRef. AddressDataLoad reads the customer's Contact rows into m_DataTable2, and
' AddressShowCurrent displays the row at m_RowPosition2. New customers go through GetDuplicates,
' which either lists same-named customers or calls CustomerSave. Edits go through CustomerUpdate
' and AddressUpdate, which reselect the row, write the controls back only when m_Editstate matches
' the tab, update the database and return to SetMode(0).
Imports System.IO
Imports System.Data.OleDb

Partial Public Class Customer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blanks the Addresses-tab inputs so a new contact can be typed in. It leaves m_DataTable2,
    ''' m_RowPosition2 and m_AddressCount as they are, so the record buttons still refer to the
    ''' loaded contacts.
    ''' </summary>
    Private Sub AddressClear()
        CmbCTitle.Text = ""
        CmbCFirstName.Text = ""
        CmbCLastName.Text = ""
        ' Unticked box, hidden group and visible LblAddressAdd are the same trio
        ' AddressShowCurrent sets for a contact without a separate address.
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
    ''' Builds a new table on each call rather than refilling the old one, so stale rows never
    ''' survive a reload. With no contacts the table is empty and AddressShowCurrent takes its empty
    ''' branch.
    ''' </summary>
    Private Sub AddressDataLoad()
        ' The contact rows of the current customer, read by AddressShowCurrent and the record buttons.
        m_DataTable2 = New DataTable
        Using cn As New OleDbConnection(gs_Connection)
            cn.Open()
            ' Ordering by ContactID is what lets AddressSaveNew treat the last row as the contact
            ' it just inserted, provided new IDs are larger than existing ones.
            Using da As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM Contact WHERE CuID = ? ORDER BY ContactID", cn)
                ' OleDb parameters bind by position, so this value fills the single ? whatever
                ' name is given.
                da.SelectCommand.Parameters.AddWithValue("@CuID", gl_CUId)
                da.Fill(m_DataTable2)
            End Using
            cn.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Once the state becomes Editing, later calls from further typing change nothing.
    ''' </summary>
    Private Sub AddressMode()
        ' A contact field edited on an unchanged record starts a contact edit; adding stays adding.
        If m_Editstate = Edit_Data.Ready Then SetMode(Edit_Data.Editing)
    End Sub
    ''' <summary>
    ''' Fills a command-builder adapter with this customer's contacts mainly to get the table schema
    ''' and the generated INSERT, then appends one row taken from the controls. m_DA3 and m_CB3 are
    ''' shared with AddressUpdate, and each call replaces them. Unlike AddressDataLoad, this uses
    ''' the shared gc_CN connection.
    ''' </summary>
    Private Sub AddressSaveNew()
        Dim DTable As New DataTable
        m_DA3 = New OleDbDataAdapter("SELECT * FROM Contact WHERE CuID = ?", gc_CN)
        m_DA3.SelectCommand.Parameters.AddWithValue("@CuID", gl_CUId)
        m_CB3 = New OleDbCommandBuilder(m_DA3)
        m_DA3.Fill(DTable)
        Dim datarow As DataRow = DTable.NewRow
        datarow("CuID") = gl_CUId
        ' Appending "" makes each value a String, so text columns get empty strings instead of
        ' nulls.
        datarow("Title") = CmbCTitle.Text & ""
        datarow("Contact") = CmbCFirstName.Text & ""
        datarow("LastName") = CmbCLastName.Text & ""
        ' AddressShowCurrent compares this column with True to decide whether the address group is
        ' shown.
        datarow("DifferentAddress") = CbDifferentAddress.Checked
        datarow("Address1") = TbCAddress1.Text & ""
        datarow("Address2") = TbCAddress2.Text & ""
        datarow("Address3") = TbCAddress3.Text & ""
        datarow("City") = CmbCCity.Text & ""
        datarow("County") = CmbCCounty.Text & ""
        datarow("Postcode") = TbCPostcode.Text & ""
        datarow("Phone") = TbCPhone.Text & ""
        datarow("Mobile") = TbCMobile.Text & ""
        datarow("Email") = TbCEmail.Text & ""
        DTable.Rows.Add(datarow)
        ' ContactID is never set on the new row, so its key is only known after the reload below.
        m_DA3.Update(DTable)
        ' Reload and point at the new contact, the last row.
        AddressDataLoad()
        ' With three contacts after the insert, the position becomes 2 and the count 3, so
        ' AddressShowCurrent would show "Record 3 Of 3".
        m_RowPosition2 = m_DataTable2.Rows.Count - 1
        m_AddressCount = m_DataTable2.Rows.Count
        AutohideMsg("New address record saved", -1)
    End Sub
    ''' <summary>
    ''' Shows row m_RowPosition2 of m_DataTable2. When rows exist, the caller must keep
    ''' m_RowPosition2 between 0 and Count - 1, or Rows() throws. m_AddressCount is a separate
    ''' one-based number used only for the caption, and callers keep it in step with the position.
    ''' </summary>
    Private Sub AddressShowCurrent()
        If m_DataTable2.Rows.Count = 0 Then
            ' With no contacts, only the name combos are disabled. The address, phone and email
            ' fields keep whatever text they held.
            SetRef(0, 0)
            CmbCTitle.Enabled = False
            CmbCFirstName.Enabled = False
            CmbCLastName.Enabled = False
        Else
            CmbCTitle.Enabled = True
            CmbCFirstName.Enabled = True
            CmbCLastName.Enabled = True
            With m_DataTable2
                ' The & "" turns a DBNull column into an empty string before it reaches the
                ' control.
                CmbCTitle.Text = .Rows(m_RowPosition2)("Title") & ""
                CmbCFirstName.Text = .Rows(m_RowPosition2)("Contact") & ""
                CmbCLastName.Text = .Rows(m_RowPosition2)("LastName") & ""
                ' One flag drives the group's visibility, the checkbox and the hint label
                ' together.
                If .Rows(m_RowPosition2)("DifferentAddress") = True Then
                    GbCAddress.Visible = True
                    CbDifferentAddress.Checked = True
                    LblAddressAdd.Visible = False
                Else
                    GbCAddress.Visible = False
                    CbDifferentAddress.Checked = False
                    LblAddressAdd.Visible = True
                End If
                ' The address fields are filled even when the group is hidden, so ticking the box
                ' shows the stored values.
                TbCAddress1.Text = .Rows(m_RowPosition2)("Address1") & ""
                TbCAddress2.Text = .Rows(m_RowPosition2)("Address2") & ""
                TbCAddress3.Text = .Rows(m_RowPosition2)("Address3") & ""
                CmbCCity.Text = .Rows(m_RowPosition2)("City") & ""
                CmbCCounty.Text = .Rows(m_RowPosition2)("County") & ""
                TbCPostcode.Text = .Rows(m_RowPosition2)("Postcode") & ""
                TbCPhone.Text = .Rows(m_RowPosition2)("Phone") & ""
                TbCMobile.Text = .Rows(m_RowPosition2)("Mobile") & ""
                TbCEmail.Text = .Rows(m_RowPosition2)("Email") & ""
                ' For example, m_AddressCount 2 with 5 rows gives "Record 2 Of 5".
                GbARecord.Text = "Record " & m_AddressCount & " Of " & .Rows.Count
            End With
        End If
    End Sub
    ''' <summary>
    ''' Reselects the single contact by CuID and m_ContactID. Only in state 12 on tab 2 are the
    ''' controls written into it. In any other state the table passed to Update has no changes, so
    ''' nothing is written, but the mode is still reset and the contacts reloaded.
    ''' </summary>
    Private Sub AddressUpdate(ByVal CurrentTab As Integer)
        ' Selects the contact being edited, whose ID GetContactID found on entering state 12.
        m_DA3 = New OleDbDataAdapter("SELECT * FROM Contact WHERE CuID = ? AND ContactID = ?", gc_CN)
        m_DA3.SelectCommand.Parameters.AddWithValue("@CuID", gl_CUId)
        m_DA3.SelectCommand.Parameters.AddWithValue("@ContactID", m_ContactID)
        m_CB3 = New OleDbCommandBuilder(m_DA3)
        m_DataTable3 = New DataTable
        m_DA3.Fill(m_DataTable3)
        ' Rows(0) needs the select to have found the contact; if m_ContactID matches none, this
        ' indexing throws.
        If m_Editstate = 12 And CurrentTab = 2 Then
            With m_DataTable3
                .Rows(0)("Title") = CmbCTitle.Text & ""
                .Rows(0)("Contact") = CmbCFirstName.Text & ""
                .Rows(0)("LastName") = CmbCLastName.Text & ""
                .Rows(0)("DifferentAddress") = CbDifferentAddress.CheckState
                ' Address columns are written only while the box is ticked. Unticking keeps the
                ' old address in the row while the flag turns off, and AddressShowCurrent then
                ' hides it.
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
        ' The modified row becomes an UPDATE generated by m_CB3 from the select, whose columns
        ' include the key.
        m_DA3.Update(m_DataTable3)
        SetMode(0)
        ' AddressShowCurrent is not called here; the controls already hold the values just saved.
        AddressDataLoad()
        AutohideMsg("Address record updated", -1)
    End Sub
    ''' <summary>
    ''' Fills the General-tab combos and then the Addresses-tab combos with distinct values,
    ''' clearing each list first. Both sets draw on Customer columns, so contact name suggestions
    ''' come from customer names, not from the Contact table.
    ''' </summary>
    Private Sub CombosFill()
        CmbTitle.Items.Clear()
        CmbFirstName.Items.Clear()
        CmbLastName.Items.Clear()
        CmbCity.Items.Clear()
        CmbCounty.Items.Clear()
        FillCombo("SELECT DISTINCT [Title] FROM Customer ORDER BY [Title]", "Title", CmbTitle, True)
        FillCombo("SELECT DISTINCT [FirstName] FROM Customer ORDER BY [FirstName]", "FirstName", CmbFirstName, True)
        FillCombo("SELECT DISTINCT [LastName] FROM Customer ORDER BY [LastName]", "LastName", CmbLastName, True)
        FillCombo("SELECT DISTINCT [City] FROM Customer ORDER BY [City]", "City", CmbCity, True)
        FillCombo("SELECT DISTINCT [County] FROM Customer ORDER BY [County]", "County", CmbCounty, True)

        ' Names on Addresses tab
        CmbCTitle.Items.Clear()
        CmbCFirstName.Items.Clear()
        CmbCLastName.Items.Clear()
        CmbCCity.Items.Clear()
        CmbCCounty.Items.Clear()
        FillCombo("SELECT DISTINCT [Title] FROM Customer ORDER BY [Title]", "Title", CmbCTitle, True)
        FillCombo("SELECT DISTINCT [FirstName] FROM Customer ORDER BY [FirstName]", "FirstName", CmbCFirstName, True)
        FillCombo("SELECT DISTINCT [LastName] FROM Customer ORDER BY [LastName]", "LastName", CmbCLastName, True)
        FillCombo("SELECT DISTINCT [City] FROM Customer ORDER BY [City]", "City", CmbCCity, True)
        FillCombo("SELECT DISTINCT [County] FROM Customer ORDER BY [County]", "County", CmbCCounty, True)
        AutohideMsg("Combos filled", -1)
    End Sub
    '06/09/09 -  Headers changed
    Private Sub CustomerDataLoad()

        ' gl_CUId goes straight into the SQL text as a number; CustomerSave sets it with CInt.
        Dim sSql As String = "SELECT * FROM Customer WHERE CUId = " & gl_CUId
        Dim dataTable As New DataTable
        Dim sMode As String = ""

        'Use a Using statement (instead of just a Dispose) when the object implements IDisposable.
        Using cn As New OleDbConnection(gs_Connection)

            cn.Open()
            Using da As OleDbDataAdapter = New OleDbDataAdapter(sSql, cn)
                da.Fill(dataTable)

                ' release resources help prevent memory leaks
                da.Dispose()
            End Using
            cn.Close()
        End Using

        ' While the controls are filled, any handler that reads m_Editstate sees -1 rather than a
        ' user state. The state goes to 0 at the end whether or not a row was found.
        m_Editstate = -1

        sMode = "No Data"

        ' Only the listed text fields are cleared and the creation label hidden. DtpLastContact,
        ' CbPermission and CbStop keep their previous values.
        If dataTable.Rows.Count = 0 Then
            '*** No data -empty textboxes
            Call StandardWA.SetRef(0, 0)
            CmbTitle.Text = ""
            CmbFirstName.Text = ""
            CmbLastName.Text = ""
            TbAutoRef.Text = ""
            TbCentreRef.Text = ""
            TbEmail.Text = ""
            TbAddress1.Text = ""
            TbAddress2.Text = ""
            TbAddress3.Text = ""
            CmbCity.Text = ""
            TbCompany.Text = ""
            CmbCounty.Text = ""
            TbPostcode.Text = ""
            TbPhone.Text = ""
            TbMobile.Text = ""
            TbNotes.Text = ""
            LblCreateDate.Visible = False

        Else
            '*** Data exists -write to textboxes
            sMode = "Load Data"

            With dataTable
                '06/09/09 -a couple of crashes occurred - hard to fathom why. These changes should help
                gl_CUId = (.Rows(0).Item("CUId") & "")
                CmbTitle.Text = (.Rows(0).Item("Title") & "")
                CmbFirstName.Text = (.Rows(0).Item("FirstName") & "")
                ' A null LastName becomes "" before CStr runs. GetQuote
                ' pairs with the SetQuote used when saving; change both together.
                CmbLastName.Text = (GetQuote(CStr(.Rows(0).Item("LastName") & "")) & "")
                ' The shown reference is "ARef" followed by the ID, for example CUId 42 gives
                ' "ARef42". CustomerSave builds it the same way.
                TbAutoRef.Text = "ARef" & .Rows(0).Item("CUId")
                TbCentreRef.Text = .Rows(0).Item("OurRef") & ""
                TbEmail.Text = .Rows(0).Item("Email") & ""
                TbAddress1.Text = .Rows(0).Item("Address1") & ""
                TbAddress2.Text = .Rows(0).Item("Address2") & ""
                TbAddress3.Text = .Rows(0).Item("Address3") & ""
                CmbCity.Text = .Rows(0).Item("City") & ""
                TbCompany.Text = .Rows(0).Item("Company") & ""
                CmbCounty.Text = .Rows(0).Item("County") & ""
                TbPostcode.Text = .Rows(0).Item("Postcode") & ""
                TbPhone.Text = .Rows(0).Item("Phone") & ""
                TbMobile.Text = .Rows(0).Item("Mobile") & ""
                TbNotes.Text = .Rows(0).Item("CNotes") & ""
                ' Takes the first ten characters of the date's string form, which covers a
                ' two-digit day and month with a four-digit year.
                LblCreateDate.Text = "Record created:  " & Strings.Left(CStr(.Rows(0).Item("DateCreated")), 10)
                LblCreatedBy.Text = .Rows(0).Item("CreatedBy") & ""

                ' A null date shows as a blank picker by using a custom format of one space.
                ' CustomerSave and CustomerUpdate test for that " " format to decide whether to
                ' write the date, so it doubles as the no-date marker.
                If .Rows(0).Item("DateLastContact") Is DBNull.Value Then
                    DtpLastContact.CustomFormat = " "
                    DtpLastContact.Format = DateTimePickerFormat.Custom
                Else
                    DtpLastContact.CustomFormat = "dd/MM/yyyy"
                    DtpLastContact.Value = CDate(.Rows(0).Item("DateLastContact"))
                End If

                CbPermission.Checked = CBool(.Rows(0).Item("Permission"))

                '26.10.20
                CbStop.Checked = CBool(.Rows(0).Item("Stop"))
                ' A stopped customer is marked with a red checkbox. ResetBackColor undoes the red
                ' when a later record is not stopped.
                If CbStop.Checked Then
                    CbStop.BackColor = Color.Red
                Else
                    CbStop.ResetBackColor()
                End If

                'Fields for comparisons
                Call StandardWA.SetRef(1, CmbTitle.Text)
                Call StandardWA.SetRef(2, CmbFirstName.Text)
                Call StandardWA.SetRef(3, CmbLastName.Text)
                Call StandardWA.SetRef(4, TbPhone.Text)
                Call StandardWA.SetRef(5, TbEmail.Text)
                Call StandardWA.SetRef(6, TbCentreRef.Text)
            End With
        End If

        '*** Ending message
        m_Editstate = 0
        AutohideMsg("Customer data loaded", -1)

    End Sub
    Private Sub Customer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Openers set TbParameter1 before Show: "1" adds a new customer, "0" shows gl_CUId.
        CombosFill()
        GetTooltips()
        ' Mono rebinds a grid when its handle is made, dropping the styling its tab's Enter gave it
        ' on the first visit, so the grids get their handles now.
        For Each Grid As DataGridView In {DGVHistory, DGVInvoice, DGVQuote, DGVPayment, DGVDocs}
            ' Reading Handle is enough to create it; the variable is not used again.
            Dim Made As IntPtr = Grid.Handle
        Next
        ' Adding skips both loads, so no customer or contact rows are read for this form.
        If TbParameter1.Text = "1" Then
            SetMode(1)
        Else
            CustomerDataLoad()
            AddressDataLoad()
        End If
    End Sub
    ''' <summary>
    ''' Hiding an already hidden form changes nothing, so repeated MouseMove calls only repeat the
    ''' same request.
    ''' </summary>
    Private Sub Customer_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        My.Forms.MainSelect1.Hide()
    End Sub
    Private Sub Customer_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        My.Forms.MainSelect1.Hide()
    End Sub
    '26/10/10  - SaveNewCustomer renamed
    Private Sub CustomerSave()

        ' Inserts a new Customer row from the General tab, reloads the table, shows the new row
        ' and switches gl_CUId to it. sCnt records the step reached, so the log entry in the Catch
        ' names where a failure happened.
        Dim sSql As String
        Dim sCnt As String = ""

        Try
            sCnt = "Select Customer"

            '*** Get new ListID
            sSql = "Select * FROM Customer ORDER BY CUId DESC"
            Dim DTable As New DataTable
            ' All customers are read only to give the command builder a schema and an INSERT to
            ' generate.
            m_DA = New OleDbDataAdapter(sSql, gc_CN)
            m_CB = New OleDbCommandBuilder(m_DA)
            m_DA.Fill(DTable)

            sCnt = "SaveID"
            '*** Prepare new record
            Dim datarow As DataRow = DTable.NewRow

            ' Only title, names, creation fields, last-contact date and permission go into the new
            ' row. The address, phone, email, notes and company fields are not written by this
            ' insert.
            datarow("Title") = CmbTitle.Text
            datarow("FirstName") = CmbFirstName.Text
            ' SetQuote here pairs with GetQuote in CustomerDataLoad. GetDuplicates applies
            ' SetQuote to its LastName parameter too, so the duplicate search compares against the
            ' stored form.
            datarow("LastName") = SetQuote(CmbLastName.Text)

            ' The first ten characters of Now's string form give the date without the time.
            datarow("DateCreated") = Strings.Left(CStr(Now), 10)
            LblCreateDate.Text = "Record created: " & Strings.Left(CStr(Now), 10)
            ' Registry.GetValue returns the default "" when the value is absent and Nothing when
            ' the key itself is absent.
            datarow("CreatedBy") = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "UserID", "")
            ' The one-space format is the no-date marker set by CustomerDataLoad, so a blank
            ' picker leaves the column unset.
            If DtpLastContact.CustomFormat <> " " Then
                ' Converting to a string and back keeps only the date part of the picker's value.
                datarow("DateLastContact") = Convert.ToDateTime(Strings.Left(CStr(DtpLastContact.Value), 10))
            End If
            If CbPermission.Checked Then
                datarow("Permission") = True
            Else
                datarow("Permission") = False
            End If

            '*** Update database
            sCnt = "Update database"
            DTable.Rows.Add(datarow)
            m_DA.Update(DTable)
            m_CB = Nothing
            m_DA = Nothing

            sCnt = "Reset Table"
            DTable = New DataTable

            '07/09/09 -  Reload record before updating display
            '*** Reload data
            sCnt = "Reload record"
            ' Sorting by CUId descending puts the highest ID first. With IDs 1 to 41 plus a new
            ' 42, row 0 is customer 42, so the new record is shown when m_RowPosition is 0.
            sSql = "SELECT * FROM Customer ORDER BY CUId DESC"

            Using cn As New OleDbConnection(gs_Connection)

                cn.Open()
                Using da As OleDbDataAdapter = New OleDbDataAdapter(sSql, cn)
                    da.Fill(DTable)

                    ' release resources help prevent memory leaks
                    da.Dispose()
                End Using
                cn.Close()
            End Using

            sCnt = "Load data"

            '*** Reset textboxes with most recent data
            CmbTitle.Text = DTable.Rows(m_RowPosition).Item("Title").ToString
            CmbFirstName.Text = DTable.Rows(m_RowPosition).Item("FirstName").ToString
            CmbLastName.Text = DTable.Rows(m_RowPosition).Item("LastName").ToString
            TbAutoRef.Text = "ARef" & DTable.Rows(m_RowPosition).Item("CUId").ToString
            LblCreateDate.Text = Strings.Left(DTable.Rows(m_RowPosition).Item("DateCreated").ToString, 10)
            LblCurrentUser2.Text = UserRef.UserID
            LblCreatedBy.Text = DTable.Rows(m_RowPosition).Item("CreatedBy").ToString
            DtpLastContact.Value = CDate(DTable.Rows(m_RowPosition).Item("DateLastContact"))
            CbPermission.Checked = CBool(DTable.Rows(m_RowPosition).Item("Permission"))

            '07/09/09- Addition so change mode AFTER new data is reloaded
            '*** Change mode
            Call StandardWA.SetRef(0, 0)
            gl_CUId = CInt(DTable.Rows(m_RowPosition).Item("CUId"))
            Call StandardWA.SetRef(2, CmbFirstName.Text)
            Call StandardWA.SetRef(3, CmbLastName.Text)

            Call SetMode(0)
            AutohideMsg("New Customer record saved", -1)


        Catch EX As Exception
            ' The log gets the step name from sCnt, and the user sees only the exception message.
            WriteLogFile("Error in in Customer/SaveNewCustomer - " & sCnt, 2, 1)
            MessageBox.Show(System.String.Format("Error: {0}", EX.Message))
        End Try

    End Sub
    '20/09/09 Whole section changed
    Private Sub CustomerUpdate(ByVal CurrentTab As Integer)

        ' Reselects the customer's row and writes the General-tab controls into it only in state
        ' 11 on tab 1. Title, names, company and centre ref are not written here. In other states
        ' the update sends no changes, but the mode still returns to 0.
        Dim sSql As String

        sSql = "SELECT * FROM Customer WHERE CUId = " & gl_CUId
        m_DA = New OleDbDataAdapter(sSql, gc_CN)
        m_CB = New OleDbCommandBuilder(m_DA)

        m_DataTable = New DataTable
        ' Rows(0) below requires a Customer row with this ID to exist.
        m_DA.Fill(m_DataTable)

        '*** Save changes on Tab 1 -Contact details Tab 
        If m_Editstate = 11 And CurrentTab = 1 Then

            With m_DataTable
                .Rows(0).Item("Address1") = TbAddress1.Text & ""
                .Rows(0).Item("Address2") = TbAddress2.Text & ""
                .Rows(0).Item("Address3") = TbAddress3.Text & ""
                .Rows(0).Item("City") = CmbCity.Text & ""
                .Rows(0).Item("County") = CmbCounty.Text & ""
                .Rows(0).Item("Postcode") = TbPostcode.Text & ""
                .Rows(0).Item("Phone") = TbPhone.Text & ""
                .Rows(0).Item("Mobile") = TbMobile.Text & ""
                .Rows(0).Item("Email") = TbEmail.Text & ""
                .Rows(0).Item("CNotes") = TbNotes.Text & ""

                ' A blank picker leaves the stored last-contact date as it was; it is not cleared.
                If DtpLastContact.CustomFormat <> " " Then
                    .Rows(0).Item("DateLastContact") = Convert.ToDateTime(Strings.Left(CStr(DtpLastContact.Value), 10))
                End If

                If CbPermission.Checked Then
                    .Rows(0).Item("Permission") = True
                Else
                    .Rows(0).Item("Permission") = False
                End If
            End With
        End If
        '*** Save the datatable
        m_DA.Update(m_DataTable)

        Call SetMode(0)
        AutohideMsg("Customer record updated", -1)

    End Sub
    ''' <summary>
    ''' Lists the files in the TbDocsPath folder into mTbl, which DocsGridWriteHeader has already
    ''' bound to DGVDocs with its three columns. Any exception is swallowed, so the grid and label
    ''' keep whatever they showed when it occurred.
    ''' </summary>
    Private Sub DocsGridWriteData()

        Dim sFs As String = ""
        Dim fInfo As FileInfo
        Dim DInfo As DirectoryInfo = New DirectoryInfo(TbDocsPath.Text)

        Try

            If HasFilesInFolder(DInfo) Then

                Dim MyFiles As FileInfo() = DInfo.GetFiles("*.*")
                mTbl.Clear()
                ' mTbl is already cleared at this point, so a short path such as "C:\" (length 3)
                ' leaves an empty grid with the label unchanged.
                If Len(TbDocsPath.Text) < 4 Then Exit Sub
                LblFilesFound.Text = "Files found:  0"

                For Each fInfo In MyFiles
                    ' Math.Round uses banker's rounding. 1536 bytes is 1.5 and gives "2 kb", while
                    ' 2560 bytes is 2.5 and also gives "2 kb". The result is stored as text.
                    sFs = Math.Round((fInfo.Length / 1024)).ToString & " kb"
                    Dim mRow As DataRow = mTbl.NewRow
                    ' Keeps the date part of the last write time. The column holds dates, so the
                    ' sort below is chronological.
                    mRow("Filedate") = fInfo.LastWriteTime.Date
                    mRow("Filename") = fInfo.Name
                    mRow("Filesize") = sFs
                    mTbl.Rows.Add(mRow)
                Next

                ' Filedate is a DateTime column, so this ascending sort is by date, not by text.
                DGVDocs.Sort(DGVDocs.Columns("Filedate"), System.ComponentModel.ListSortDirection.Ascending)
                DGVDocs.Columns("Filesize").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                LblFilesFound.Text = "Files found:  " & DGVDocs.RowCount
                ' Cells(1) is the file name column, the second one added in DocsGridWriteHeader.
                DGVDocs.CurrentCell = DGVDocs.Rows(0).Cells(1)

                For i As Integer = 0 To DGVDocs.Rows.Count - 1
                    DGVDocs.Rows(i).DefaultCellStyle.BackColor = Color.PaleGreen
                Next
            Else
                LblFilesFound.Text = "Files found:  0"
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds the date, name and size columns to mTbl, binds the grid and sets widths. With On Error
    ''' Resume Next, a repeat call where Columns.Add raises for an already-added column still
    ''' carries on to the width settings.
    ''' </summary>
    Private Sub DocsGridWriteHeader()

        On Error Resume Next

        mCol1.DataType = Type.GetType("System.DateTime")
        mCol1.ColumnName = "Filedate"
        mCol1.Caption = "File date"
        mCol1.ReadOnly = True
        mTbl.Columns.Add(mCol1)

        mCol2.DataType = Type.GetType("System.String")
        mCol2.ColumnName = "Filename"
        mCol2.Caption = "File name"
        mCol2.ReadOnly = True
        mTbl.Columns.Add(mCol2)

        mCol3.DataType = Type.GetType("System.String")
        mCol3.ColumnName = "Filesize"
        mCol3.Caption = "File size"
        mCol3.ReadOnly = True
        mTbl.Columns.Add(mCol3)

        DGVDocs.DataSource = mTbl
        DGVDocs.Columns("Filedate").Width = 90
        ' "d" shows the short date pattern of the current culture.
        DGVDocs.Columns("Filedate").DefaultCellStyle.Format = "d"
        DGVDocs.Columns("Filename").Width = 320
        DGVDocs.Columns("Filesize").Width = 60

    End Sub
    Private Sub GetContactID()

        Dim sSql As String

        ' While m_ContactLock is set, m_ContactID keeps its earlier value.
        If Not m_ContactLock Then

            ' Matches the contact by customer, title, first name and last name. Quotes are doubled
            ' so a name like O'Neil is sent as O''Neil.
            sSql = "SELECT * FROM Contact WHERE CuID = " & gl_CUId _
            & " And [Title] = '" & Replace(CmbCTitle.Text, "'", "''") & "'" _
            & " AND [Contact] = '" & Replace(CmbCFirstName.Text, "'", "''") & "'" _
            & " AND [LastName] = '" & Replace(CmbCLastName.Text, "'", "''") & "'"
            m_ContactID = CInt(GetField(sSql, "ContactID", "string", False))

        End If
    End Sub
    Private Sub GetDuplicates()

        ' Finds existing customers with the same first and last name. If any exist, they are
        ' listed in gbDuplicate and nothing is saved. If none exist, CustomerSave runs.
        Dim sSql As String = "Select [Address1], [Postcode], [CUId] FROM Customer WHERE FirstName = ?" _
        & " AND LastName = ?" _
        & " ORDER BY Address1, Postcode"
        Dim sCnt As String = "Open Datatable"
        Dim iPos As Integer = 0

        Try
            Dim dataTable As New DataTable
            Using cn As New OleDbConnection(gs_Connection)
                cn.Open()
                Using da As OleDbDataAdapter = New OleDbDataAdapter(sSql, cn)
                    da.SelectCommand.Parameters.AddWithValue("@FirstName", CmbFirstName.Text)
                    da.SelectCommand.Parameters.AddWithValue("@LastName", SetQuote(CmbLastName.Text))
                    da.Fill(dataTable)
                    da.Dispose()
                End Using
                cn.Close()
            End Using

            If dataTable.Rows.Count > 0 Then
                sCnt = "Show Dups"
                gbDuplicate.Visible = True
                LbDuplicate.Items.Clear()
                Dim I As Integer
                Dim sAdd1 As String = ""
                Dim sPost As String = ""
                Dim sCuid As String = ""

                sCnt = "Perform loop"
                ' iPos advances with I, so each row is read once, in Address1 then Postcode order.
                For I = 0 To dataTable.Rows.Count - 1
                    sAdd1 = dataTable.Rows(iPos).Item("Address1").ToString
                    sPost = dataTable.Rows(iPos).Item("Postcode").ToString
                    sCuid = dataTable.Rows(iPos).Item("CUId").ToString

                    ' Each line reads "Address1, Postcode (CUId)", with "[None]" in place of an
                    ' empty first address line.
                    If Len(sAdd1) = 0 Then
                        LbDuplicate.Items.Add("[None], " & sPost & " (" & sCuid & ")")
                    Else
                        LbDuplicate.Items.Add(sAdd1 & ", " & sPost & " (" & sCuid & ")")

                    End If
                    iPos = iPos + 1
                Next I

            Else
                Call CustomerSave()

            End If

        Catch EX As Exception
            ' Errors are only logged. No message is shown and CustomerSave is not called.
            WriteLogFile("Error in in Customer/GetDuplicates - " & sCnt, 2, 1)
        End Try
    End Sub
    Private Sub GetTooltips()

        '*** Display tooltips
        toolTip1.AutoPopDelay = 4000
        toolTip1.InitialDelay = 500
        toolTip1.ReshowDelay = 200
        toolTip1.IsBalloon = True

        toolTip1.SetToolTip(TPGeneral, "Contact details for primary customer")
        toolTip1.SetToolTip(LbDuplicate, "Double-click a line to see existing Customer record")
        toolTip1.SetToolTip(LblLabelPrint, "Print an address label")
        toolTip1.SetToolTip(TbNotes, "<Ctrl>-Click to enter User/Date")

        '*** Detailed tooltips
        toolTip1.SetToolTip(BtnClose, "Close this Form")
        toolTip1.SetToolTip(BtnCSMS, "Send an SMS message")
        toolTip1.SetToolTip(BtnEMail, "Start a new email message")
        toolTip1.SetToolTip(BtnSMS, "Send an SMS message")
        toolTip1.SetToolTip(BtnContact, "Set Date below to today's date")
        toolTip1.SetToolTip(BtnContinue, "Save today's new Customer record anyway")
        toolTip1.SetToolTip(BtnAbandon, "Abandon the new Customer record")

        toolTip1.SetToolTip(TPAddresses, "Contact details for secondary customer(s)")
        toolTip1.SetToolTip(BtnACancel, "Cancel the Person addition")
        toolTip1.SetToolTip(BtnAFirst, "Go to first record")
        toolTip1.SetToolTip(BtnALast, "Go to last record")
        toolTip1.SetToolTip(BtnANew, "Add a new Person")
        toolTip1.SetToolTip(BtnANext, "Go to next record")
        toolTip1.SetToolTip(BtnAPrev, "Go to previous record")

        toolTip1.SetToolTip(BtnCalendar, "Write an event to Google calendar")

        toolTip1.SetToolTip(TPHistory, "View the contact history for this customer")
        toolTip1.SetToolTip(BtnHistoryNew, "Add a new History record")
        toolTip1.SetToolTip(BtnPrint, "Print the selected record to the printer")
        toolTip1.SetToolTip(BtnPrintAll, "Print this Customer's History summary to the printer")

        toolTip1.SetToolTip(TpQuotes, "View all Quotes for this customer")
        toolTip1.SetToolTip(BtnQuoteAdd, "Add a new Quotation")
        toolTip1.SetToolTip(BtnConvertQ, "Convert selected Quotation to Invoice")
        toolTip1.SetToolTip(TPInvoices, "View all invoices for this customer")
        toolTip1.SetToolTip(GbInvoiceAdd, "Add a new Invoice")
        toolTip1.SetToolTip(BtnInvoiceAdd, "Add a new Invoice")
        toolTip1.SetToolTip(GbStatement, "View the Statement for this customer")
        toolTip1.SetToolTip(BtnStatement, "View the Statement for this customer")

        toolTip1.SetToolTip(TPPayments, "View all unpaid invoices for this customer")
        toolTip1.SetToolTip(GbPaymentAdd, "Apply this payment to the selected invoice")
        toolTip1.SetToolTip(BtnPaymentAdd, "Apply this payment to the selected invoice")
        toolTip1.SetToolTip(GbPaymentView, "Apply this payment to the selected invoice")
        toolTip1.SetToolTip(GbPaymentView, "Apply this payment to the selected invoice")
        toolTip1.SetToolTip(GbPayment, "Enter payment amount")
        toolTip1.SetToolTip(TbPayment, "Enter payment amount")
        toolTip1.SetToolTip(GbDatePaid, "Enter payment date")
        toolTip1.SetToolTip(DtpDatePaid, "Enter payment date")
        toolTip1.SetToolTip(BtnChooseFolder, "Create or choose custom Client document folder")
        toolTip1.SetToolTip(BtnCreateDocFolder, "Create default client folder. (Root folder must be set in Options/Locations)")

        toolTip1.SetToolTip(TPDocuments, "View all files for this client")
        toolTip1.SetToolTip(BtnImportFiles, "Transfer files to the client's document folder")
        toolTip1.SetToolTip(BtnDocDelete, "Delete selscted line(s) (disc files)")
        toolTip1.SetToolTip(TbDocsPath, "Path to client's document folder")
        toolTip1.SetToolTip(TPDocuments, "View all files for this client")

    End Sub

    '21/09/09 - replaces FILL subroutine
    Public Sub HistoryGridFill()


        ' Build sql string with most recent visit date first
        Dim sSql As String = "SELECT [VisitDate]" _
        & ", [VisitTime]" _
        & ", [Type]" _
        & ", [Title]" _
        & ", [Description]" _
        & ", [CUId]" _
        & ", [Flag]" _
        & ", [HistoryID] " _
        & "FROM History WHERE [CUId] = " & gl_CUId & " ORDER BY [VisitDate] DESC"

        ' Builds a new DataSet on each call, fills a "History" table, and binds one DataView to
        ' both m_Source and DGVHistory. The adapter is given a connection string, so Fill opens
        ' and closes its own connection.
        Try
            m_DS = New DataSet
            m_Tables = m_DS.Tables

            m_DA4 = New OleDbDataAdapter(sSql, gs_Connection)
            m_DA4.Fill(m_DS, "History")
            Dim DataView1 As DataView = New DataView(CType(m_Tables(0), DataTable))
            m_Source.DataSource = DataView1

            With DGVHistory
                .DataSource = DataView1
                .Font = New Font("Microsoft San Serif", 9, FontStyle.Regular)
                .Columns("VisitDate").Width = 70
                .Columns("VisitTime").Width = 70
                .Columns("Type").Width = 75
                .Columns("Title").Width = 120
                .Columns("Description").Width = 150

                'Change column header properties
                Dim iPtr As Integer = 0
                ' Styles the headers of the first six columns, VisitDate through CUId. Flag and
                ' HistoryID headers keep the default style, and HistoryID stays visible.
                Do
                    .Columns(iPtr).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(iPtr).HeaderCell.Style.BackColor = Color.PaleGreen
                    iPtr = iPtr + 1
                Loop Until iPtr = 6
                .Columns("VisitDate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("VisitTime").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("Type").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns("Title").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns("Description").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                'Alter text of column header text
                .Columns("VisitDate").HeaderText = "Visit Date"
                .Columns("VisitTime").HeaderText = "Visit Time"
                .Columns("Type").HeaderText = "Type"
                .Columns("Title").HeaderText = "Title"
                .Columns("Description").HeaderText = "Description"

                'Hide unwanted columns
                .Columns("CUId").Visible = False
                .Columns("Flag").Visible = False
                ' Only an empty history grid sets the Help form's parameter box, and the value is
                ' used as it stands.
                If .RowCount = 0 Then
                    My.Forms.Help.TbParameter.Text = "C3:10"
                End If
            End With

            AutohideMsg("History Grid filled", -1)

        Catch EX As Exception
            ' Any failure while filling or formatting is logged and its message shown. The grid
            ' keeps whatever binding it had reached.
            WriteLogFile("Error in Customer/HistoryGridFill", 2, 1)
            MessageBox.Show(System.String.Format("Error: {0}", EX.Message))
        End Try
    End Sub

End Class
