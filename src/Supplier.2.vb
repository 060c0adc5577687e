' Loads, creates and updates one Supplier row in an Access database through OleDb, copying columns
' between a DataTable row and the form's combo boxes and text boxes. A new person goes through
' GetDuplicates, which lists suppliers with the same first and last name and calls SupplierSave
' only when none match. SupplierUpdate later writes the General tab's address fields back to the
' row whose SUId is gl_SUId. m_Editstate is -1 while SupplierDataLoad fills controls and 0
' afterwards, and SupplierUpdate writes fields only when it is 11. DocsGridWriteHeader must run
' before DocsGridWriteData, because the latter adds rows to the columns it creates on mTbl.
Imports System.Data.OleDb
Imports System.ComponentModel
Partial Public Class Supplier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds two sets of five lookup lists, one on the main tab and one on the Contacts tab,
    ''' from the distinct values already stored in the Supplier table; each list is emptied before
    ''' FillCombo runs for it.
    ''' </summary>
    Private Sub CombosFill()

        ' Misc combos
        CmbTitle.Items.Clear()
        CmbFirstName.Items.Clear()
        CmbLastName.Items.Clear()
        CmbCity.Items.Clear()
        CmbCounty.Items.Clear()


        FillCombo("SELECT DISTINCT [Title] FROM Supplier ORDER BY [Title]", "Title", CmbTitle, True)
        FillCombo("SELECT DISTINCT [FirstName] FROM Supplier ORDER BY [FirstName]", "FirstName", CmbFirstName, True)
        FillCombo("SELECT DISTINCT [LastName] FROM Supplier ORDER BY [LastName]", "LastName", CmbLastName, True)
        FillCombo("SELECT DISTINCT [City] FROM Supplier ORDER BY [City]", "City", CmbCity, True)
        FillCombo("SELECT DISTINCT [County] FROM Supplier ORDER BY [County]", "County", CmbCounty, True)

        ' Names on Contacts tab
        CmbCTitle.Items.Clear()
        CmbCFirstName.Items.Clear()
        CmbCLastName.Items.Clear()
        CmbCCity.Items.Clear()
        CmbCCounty.Items.Clear()

        ' The Contacts tab lists are filled from the same Supplier columns as the main lists, not
        ' from the Contact table.
        FillCombo("SELECT DISTINCT [Title] FROM Supplier ORDER BY [Title]", "Title", CmbCTitle, True)
        FillCombo("SELECT DISTINCT [FirstName] FROM Supplier ORDER BY [FirstName]", "FirstName", CmbCFirstName, True)
        FillCombo("SELECT DISTINCT [LastName] FROM Supplier ORDER BY [LastName]", "LastName", CmbCLastName, True)
        FillCombo("SELECT DISTINCT [City] FROM Supplier ORDER BY [City]", "City", CmbCCity, True)
        FillCombo("SELECT DISTINCT [County] FROM Supplier ORDER BY [County]", "County", CmbCCounty, True)

        AutohideMsg("Combos filled", -1)

    End Sub

    ''' <summary>
    ''' Reads the supplier whose SUId equals Start.gl_SUId and shows only the first returned row;
    ''' the id is concatenated into the SQL as a number.
    ''' </summary>
    Private Sub SupplierDataLoad()

        ' Extracts suppliers from Access mdb

        Dim sSql As String = "SELECT * FROM Supplier WHERE SUId = " & Start.gl_SUId
        Dim dt As New DataTable

        ' A fresh connection is built from gs_Connection for this read, and the Using blocks close
        ' it even if Fill throws.
        Using cn = New OleDbConnection(gs_Connection)
            With cn
                .Open()
                Using da = New OleDbDataAdapter(sSql, cn)
                    da.Fill(dt)
                    da.Dispose()
                End Using
                .Close()
            End With
        End Using

        Dim stage As String = ""
        ' m_Editstate stays -1 for every control write in both branches and is set to 0 only after
        ' the whole load has finished.
        m_Editstate = -1
        stage = "No Data"

        ' With no matching row, SetRef(0, 0) runs and every field is blanked, so nothing from a
        ' previously shown supplier is left on screen.
        If dt.Rows.Count = 0 Then        'Empty Supplier Table
            ' no records to handle
            SetRef(0, 0)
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
            TbWebsite.Text = ""
            LblCreateDate.Visible = False
        Else
            stage = "Load Data"
            With dt
                ' Appending "" turns a DBNull column into an empty string, so a null field gives a
                ' blank control instead of an assignment error.
                gl_SUId = dt.Rows(0).Item("SUId") & ""
                CmbTitle.Text = dt.Rows(0).Item("Title") & ""
                CmbFirstName.Text = dt.Rows(0).Item("FirstName") & ""
                ' LastName is written through SetQuote in SupplierSave and GetDuplicates, and is
                ' read back here through GetQuote.
                CmbLastName.Text = GetQuote(dt.Rows(0).Item("LastName") & "") & ""
                ' The automatic reference is the literal prefix followed by the id, so SUId 42
                ' shows as "ARef42".
                TbAutoRef.Text = "ARef" & dt.Rows(0).Item("SUId")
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
                TbNotes.Text = .Rows(0).Item("SNotes") & ""
                TbWebsite.Text = .Rows(0).Item("Website") & ""
                ' Only the first ten characters of the creation value's text are kept, which drops
                ' the time part when the date prints in a ten-character form.
                LblCreateDate.Text = "Record created:    " & Strings.Left(.Rows(0).Item("DateCreated"), 10)
                LblCreatedBy.Text = .Rows(0).Item("CreatedBy") & ""
                ' A null last-contact date blanks the picker by giving it a single-space custom
                ' format; SupplierSave and SupplierUpdate test for that same " " to skip writing
                ' the date.
                If .Rows(0).Item("DateLastContact") Is System.DBNull.Value Then
                    ' we have a null value for DateLastContact
                    ' Set a custom property indicating that the control is empty
                    DtpLastContact.CustomFormat = " "
                    DtpLastContact.Format = DateTimePickerFormat.Custom
                Else
                    DtpLastContact.CustomFormat = "dd/MM/yyyy"
                    DtpLastContact.Value = .Rows(0).Item("DateLastContact")
                End If

            End With
        End If
        m_Editstate = 0
        AutohideMsg("Supplier data loaded", -1)

    End Sub

    ''' <summary>
    ''' Moving the pointer onto or over the form hides MainSelect1.
    ''' </summary>
    Private Sub Supplier_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        MainSelect1.Hide()
    End Sub

    Private Sub Supplier_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        MainSelect1.Hide()

    End Sub

    ''' <summary>
    ''' Inserts a new supplier by filling a DataTable from a full Supplier select, adding one new
    ''' row and letting the command builder generate the INSERT. It then re-reads the table and
    ''' shows the row at m_RowPosition.
    ''' </summary>
    Private Sub SupplierSave()

        ' Save a Supplier record

        Dim sSql As String
        Dim Stage As String = ""
        Stage = "Select Supplier"

        sSql = "Select * FROM Supplier ORDER BY SUId DESC"
        Dim m_DT As New DataTable()
        ' m_DA and m_CB are form-level fields that SupplierUpdate also reassigns, and this adapter
        ' runs on the shared gc_CN connection instead of a Using block.
        m_DA = New OleDb.OleDbDataAdapter(sSql, gc_CN)
        m_CB = New OleDb.OleDbCommandBuilder(m_DA)
        m_DA.Fill(m_DT)

        Stage = "SaveID"

        Dim row As DataRow = m_DT.NewRow()
        row("Title") = CmbTitle.Text
        row("FirstName") = CmbFirstName.Text
        row("LastName") = SetQuote(CmbLastName.Text)
        ' DateCreated is stored as the first ten characters of the current date-time text, so the
        ' stored value has no time part.
        row("DateCreated") = Strings.Left(Now, 10)
        LblCreateDate.Text = "Record created: " & Strings.Left(Now, 10)
        ' CreatedBy comes from the UserID value under the current user's registry key, with "" as
        ' the default when the value is missing.
        row("CreatedBy") = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "UserID", "")
        ' DateLastContact is left unset on the new row while the picker shows the blank
        ' single-space format.
        If DtpLastContact.CustomFormat <> " " Then row("DateLastContact") = Convert.ToDateTime(Strings.Left(DtpLastContact.Value, 10))

        Stage = "Update database"
        ' add the newly created row to Access
        m_DT.Rows.Add(row)
        ' Only the row added just above has the Added state, so Update sends a single INSERT.
        m_DA.Update(m_DT)

        ' //Release resources
        m_CB = Nothing
        m_DA = Nothing

        Stage = "Reset Table"
        m_DT = New DataTable()

        ' now reload the updated record

        Stage = "Reload record"
        ' The list is ordered by SUId descending so the newest record is row 0; values are read
        ' from row m_RowPosition, which selects the new record when it is 0.
        sSql = "SELECT * FROM Supplier ORDER BY SUId DESC"      ' get reversed list - latest entry first
        Using cn = New OleDbConnection(gs_Connection)
            cn.Open()
            Using da = New OleDbDataAdapter(sSql, cn)
                da.Fill(m_DT)
                da.Dispose()
            End Using
            cn.Close()
        End Using

        Stage = "Load data"
        CmbTitle.Text = m_DT.Rows(m_RowPosition).Item("Title").ToString
        CmbFirstName.Text = m_DT.Rows(m_RowPosition).Item("FirstName").ToString
        CmbLastName.Text = m_DT.Rows(m_RowPosition).Item("LastName").ToString
        TbAutoRef.Text = "ARef" & (m_DT.Rows(m_RowPosition).Item("SUId").ToString)
        LblCreateDate.Text = Strings.Left(m_DT.Rows(m_RowPosition).Item("DateCreated").ToString, 10)
        LblCurrentUser2.Text = Start.UserRef.UserID
        LblCreatedBy.Text = m_DT.Rows(m_RowPosition).Item("CreatedBy").ToString
        DtpLastContact.Value = m_DT.Rows(m_RowPosition).Item("DateLastContact")
        SetRef(0, 0)

        ' gl_SUId now holds the new record's id, so later update, history and contact queries use
        ' it.
        gl_SUId = CInt(m_DT.Rows(m_RowPosition).Item("SUId"))

        ' Update Edit State

        SetMode(0)
        AutohideMsg("New Supplier record saved", -1)

    End Sub

    ''' <summary>
    ''' Re-reads the row for gl_SUId and copies the General tab's address, contact, notes and date
    ''' fields into it only when m_Editstate is 11 and CurrentTab is 1. Title, names and Company are
    ''' not written here. When the condition fails, no row is changed, so Update sends nothing.
    ''' </summary>
    Private Sub SupplierUpdate(CurrentTab As Integer)

        ' BE CAREFUL HERE !!!!!
        'Update a current Supplier record - row update. CurrentTab identifies which record is to be updated

        Dim sSQL As String = "SELECT * FROM Supplier WHERE SUId = " & gl_SUId        ' where SUId is the current record
        ' OleDbCommandBuilder derives the UPDATE from this single-table SELECT * and needs the
        ' table's key column in the result to build it.
        m_DA = New OleDbDataAdapter(sSQL, gc_CN)
        m_CB = New OleDbCommandBuilder(m_DA)
        m_DataTable = New DataTable
        m_DA.Fill(m_DataTable)

        If m_Editstate = 11 And CurrentTab = 1 Then
            With m_DataTable
                ' Address data on General tab
                .Rows(0).Item("Address1") = TbAddress1.Text & ""
                .Rows(0).Item("Address2") = TbAddress2.Text & ""
                .Rows(0).Item("Address3") = TbAddress3.Text & ""
                .Rows(0).Item("City") = CmbCity.Text & ""
                .Rows(0).Item("County") = CmbCounty.Text & ""
                .Rows(0).Item("Postcode") = TbPostcode.Text & ""
                .Rows(0).Item("Phone") = TbPhone.Text & ""
                .Rows(0).Item("Mobile") = TbMobile.Text & ""
                .Rows(0).Item("Email") = TbEmail.Text & ""
                .Rows(0).Item("Website") = TbWebsite.Text & ""
                .Rows(0).Item("SNotes") = TbNotes.Text & ""
                ' A blank picker leaves the stored DateLastContact untouched instead of clearing
                ' it.
                If DtpLastContact.CustomFormat <> " " Then .Rows(0).Item("DateLastContact") = Convert.ToDateTime(Strings.Left(DtpLastContact.Value, 10))
            End With
        End If

        m_DA.Update(m_DataTable)

        ' Update Edit State
        SetMode(0)

        AutohideMsg("Supplier record updated", -1)

    End Sub

    ''' <summary>
    ''' Lists the files in the folder named in TbDocsPath into mTbl, which DocsGridWriteHeader has
    ''' bound to DGVDocs. Each file becomes one row of date, name and size, the grid is sorted
    ''' oldest first, and every row is coloured PaleGreen. Any exception inside the Try ends the
    ''' routine without a message.
    ''' </summary>
    Private Sub DocsGridWriteData()

        ' Fill dataview with files in Supplier folder and set filters

        Dim filesize As String = ""

        Dim dir As New IO.DirectoryInfo(TbDocsPath.Text)
        Try
            If HasFilesInFolder(dir) = True Then
                Dim filstr As IO.FileInfo() = dir.GetFiles("*.*")
                Dim fil As IO.FileInfo
                Dim dr As DataRow
                mTbl.Clear()

                ' A path shorter than four characters exits after mTbl has been cleared, leaving
                ' an empty grid and the label unchanged.
                If Len(TbDocsPath.Text) < 4 Then Exit Sub
                LblFilesFound.Text = "Files found:  0"

                For Each fil In filstr
                    ' The size is the length divided by 1024 and rounded by Math.Round, which
                    ' rounds halves to even: 1536 bytes gives 1.5, shown as "2 kb"; 2560 bytes
                    ' gives 2.5, shown as "2 kb"; anything under 512 bytes shows "0 kb".
                    filesize = Math.Round(fil.Length / 1024).ToString + " kb"
                    dr = mTbl.NewRow()
                    ' Filedate holds the date of the last write, so the sort below is chronological.
                    dr.Item("Filedate") = fil.LastWriteTime.Date
                    dr.Item("Filename") = fil.Name
                    dr.Item("Filesize") = filesize
                    mTbl.Rows.Add(dr)
                Next

                ' set up and sort datagrid

                DGVDocs.Sort(DGVDocs.Columns("Filedate"), ListSortDirection.Ascending)
                DGVDocs.Columns("Filesize").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The count comes from the grid after the rows were added, so it matches what the
                ' grid shows.
                LblFilesFound.Text = "Files found:  " & DGVDocs.RowCount
                DGVDocs.CurrentCell = DGVDocs.Rows(0).Cells(1)

                With DGVDocs
                    ' Colour is set row by row, so it has to be applied again each time the table
                    ' is refilled.
                    For i = 0 To DGVDocs.Rows.Count - 1
                        .Rows(i).DefaultCellStyle.BackColor = Color.PaleGreen
                    Next
                End With
            Else
                LblFilesFound.Text = "Files found:  " & "0"
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Defines three read-only columns on mTbl and binds the table to DGVDocs. If this runs a
    ''' second time, Columns.Add fails because the columns already belong to mTbl; On Error Resume
    ''' Next lets it carry on to the width settings.
    ''' </summary>
    Private Sub DocsGridWriteHeader()

        ' Set up headings and properties for document list view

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
        ' The "d" short-date format shows no time, which matches the Filedate values:
        ' DocsGridWriteData stores LastWriteTime.Date.
        DGVDocs.Columns("Filedate").DefaultCellStyle.Format = "d"
        DGVDocs.Columns("Filename").Width = 320
        DGVDocs.Columns("Filesize").Width = 60
    End Sub

    ''' <summary>
    ''' While m_ContactLock is False, m_ContactID is set from the Contact row for the current
    ''' supplier that matches the three Contacts tab combos. Single quotes are doubled so a name
    ''' such as O'Neil stays inside its SQL literal.
    ''' </summary>
    Private Sub GetContactID()

        ' Obtain ID for a contact - assumes that combo box contains a contact name

        If m_ContactLock = False Then
            ' The first-name combo is matched against the Contact table's [Contact] column, not a
            ' FirstName column.
            Dim sSql As String = "SELECT * FROM Contact WHERE SuID = " & gl_SUId & " And [Title] = '" & Replace(CmbCTitle.Text, "'", "''") & "' AND [Contact] = '" & Replace(CmbCFirstName.Text, "'", "''") & "' AND [LastName] = '" & Replace(CmbCLastName.Text, "'", "''") & "'"
            m_ContactID = GetField(sSql, "ContactID", "string", False)
        End If
    End Sub

    ''' <summary>
    ''' Looks for existing suppliers with the same first and last name. The last name goes through
    ''' SetQuote, as it does when it is stored, so the two forms compare alike. Matches are listed
    ''' for the user in gbDuplicate; when there are none, the record is saved. Failures are logged
    ''' with the stage reached.
    ''' </summary>
    Private Sub GetDuplicates()

        ' Check if person being added is already a supplier

        Dim sSql As String = "Select [Address1], [Postcode], [SUId] FROM Supplier WHERE FirstName = '" & Replace(CmbFirstName.Text, "'", "''") & "' AND LastName = '" & SetQuote(CmbLastName.Text) & "' ORDER BY Address1, Postcode"   ' Set duplicate orders together
        Dim stage As String = "Open Datatable"
        Dim i As Integer = 0
        Try
            Dim dt As New DataTable

            Using cn = New OleDbConnection(gs_Connection)
                cn.Open()
                Using da = New OleDbDataAdapter(sSql, cn)
                    da.Fill(dt)
                    da.Dispose()
                End Using
                cn.Close()
            End Using

            If dt.Rows.Count > 0 Then

                stage = "Show Dups"
                gbDuplicate.Visible = True
                LbDuplicate.Items.Clear()
                Dim j As Integer
                Dim Address As String = ""
                Dim Postcode As String = ""
                Dim OrderID As String = ""
                stage = "Perform loop"
                ' j drives the loop, but rows are read through i, which starts at 0 and is
                ' increased once per pass, so both indexes point at the same row.
                For j = 0 To dt.Rows.Count - 1
                    Address = dt.Rows(i).Item("Address1").ToString
                    Postcode = dt.Rows(i).Item("Postcode").ToString
                    OrderID = dt.Rows(i).Item("SUId").ToString
                    If Len(Address) = 0 Then
                        ' An empty Address1 is shown as a placeholder, so Postcode "AB1 2CD" with
                        ' SUId 17 gives "[None], AB1 2CD (17)".
                        LbDuplicate.Items.Add("[None], " & Postcode & " (" & OrderID & ")")
                    Else
                        LbDuplicate.Items.Add(Address & ", " & Postcode & " (" & OrderID & ")")
                    End If
                    i = i + 1
                Next
            Else
                ' SupplierSave runs only when no name match was found; otherwise the user decides
                ' from the duplicate list.
                SupplierSave()              ' No duplicates, so save this supplier
            End If

        Catch ex As Exception
            WriteLogFile("Error in in Supplier/GetDuplicates - " & stage, 2, 1)
        End Try

    End Sub

    Private Sub GetTooltips()

        ' The delays are in milliseconds: a tip appears after 500, stays for 2000, and takes 200
        ' to show when moving to another control.
        toolTip1.AutoPopDelay = 2000
        toolTip1.InitialDelay = 500
        toolTip1.ReshowDelay = 200
        toolTip1.IsBalloon = True
        toolTip1.SetToolTip(TPGeneral, "Contact details for primary Supplier")
        toolTip1.SetToolTip(LbDuplicate, "Double-click a line to see existing Supplier record")
        toolTip1.SetToolTip(LblLabelPrint, "Print an address label")
        toolTip1.SetToolTip(TbNotes, "<Ctrl>-Click to enter User/Date")
        toolTip1.SetToolTip(BtnClose, "Close this Form")
        toolTip1.SetToolTip(BtnCSMS, "Send an SMS message")
        toolTip1.SetToolTip(BtnEMail, "Start a new email message")
        toolTip1.SetToolTip(BtnSMS, "Send an SMS message")
        toolTip1.SetToolTip(BtnContact, "Set Date below to today's date")
        toolTip1.SetToolTip(BtnContinue, "Save today's new Supplier record anyway")
        toolTip1.SetToolTip(BtnAbandon, "Abandon the new Supplier record")

        ' Contacts tab

        toolTip1.SetToolTip(TPAddresses, "Contact details for secondary Supplier(s)")
        toolTip1.SetToolTip(BtnACancel, "Cancel the Person addition")
        toolTip1.SetToolTip(BtnAFirst, "Go to first record")
        toolTip1.SetToolTip(BtnALast, "Go to last record")

        toolTip1.SetToolTip(BtnANew, "Add a new Person")
        toolTip1.SetToolTip(BtnANext, "Go to next record")
        toolTip1.SetToolTip(BtnAPrev, "Go to previous record")

        toolTip1.SetToolTip(BtnCalendar, "Write an event to Google calendar")

        ' History tab

        toolTip1.SetToolTip(TPHistory, "View the contact history for this Supplier")
        toolTip1.SetToolTip(BtnHistoryNew, "Add a new History record")
        toolTip1.SetToolTip(BtnPrint, "Print the selected record to the printer")
        toolTip1.SetToolTip(BtnPrintAll, "Print this Supplier's History summary to the printer")


        toolTip1.SetToolTip(BtnChooseFolder, "Choose Supplier documents folder")
        toolTip1.SetToolTip(BtnCreateDocFolder, "Create Supplier folder. (Root folder must be set in Options/Locations)")
        toolTip1.SetToolTip(BtnDocDelete, "Delete selected file(s) from Suppliers folder")
        toolTip1.SetToolTip(BtnImportFiles, "Transfer files to the Suppliers document folder")
        toolTip1.SetToolTip(TbDocsPath, "Path to Suppliers document folder")
        toolTip1.SetToolTip(TPDocuments, "View all files for this Supplier")

    End Sub

    ''' <summary>
    ''' Loads this supplier's History rows, newest VisitDate first, into table "History" of a new
    ''' m_DS. It shows them in DGVHistory through a DataView set on m_Source, then sets column
    ''' widths, header colours, alignment and header text. Errors are logged and shown in a message
    ''' box.
    ''' </summary>
    Public Sub HistoryGridFill()

        ' Shows Supplier History table, with corresponding marker records, so that Reminders
        ' already written can be seen ' If Supplier record was written from a Job record, it can be viewed there also

        Dim sSql As String = "SELECT [VisitDate], [VisitTime], [Type], [Title], [Description], [SUId], [HistoryID] FROM History WHERE [SUId] = " & gl_SUId & " ORDER BY [VisitDate] DESC"
        Try

            m_DS = New DataSet()
            m_Tables = m_DS.Tables()

            ' The adapter is given the connection string, so it opens and closes its own
            ' connection around Fill.
            m_DA4 = New OleDb.OleDbDataAdapter(sSql, gs_Connection)
            m_DA4.Fill(m_DS, "History")

            Dim dv As New DataView(m_Tables(0))
            m_Source.DataSource = dv
            With DGVHistory
                .DataSource = m_Source.DataSource
                .Font = New System.Drawing.Font("Microsoft San Serif", 9, FontStyle.Regular)

                .Columns("VisitDate").Width = 70
                .Columns("VisitTime").Width = 70
                .Columns("Type").Width = 75
                .Columns("Title").Width = 120
                .Columns("Description").Width = 150

                Dim i As Integer
                ' Indexes 0 to 5 cover VisitDate through SUId in the SELECT order, so HistoryID,
                ' the seventh column, keeps the default header style.
                For i = 0 To 5
                    .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(i).HeaderCell.Style.BackColor = Color.PaleGreen
                Next

                .Columns("VisitDate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("VisitTime").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("Type").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns("Title").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns("Description").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns("VisitDate").HeaderText = "Visit Date"
                .Columns("VisitTime").HeaderText = "Visit Time"
                .Columns("Type").HeaderText = "Type"
                .Columns("Title").HeaderText = "Title"
                .Columns("Description").HeaderText = "Description"
                ' When the supplier has no history rows, a fixed key is put into the Help form's
                ' parameter box.
                If .RowCount = 0 Then
                    'Help without a job record open
                    Help.TbParameter.Text = "C3:10"
                End If
            End With
            AutohideMsg("History Grid filled", -1)

        Catch ex As Exception

            WriteLogFile("Error in Supplier/HistoryGridFill", 2, 1)
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
        End Try

    End Sub

    ''' <summary>
    ''' Builds a multi-line address and sends it to BrotherPrint with a "Title First Last" name
    ''' line. This happens only when the LabelPrinter registry value contains the expected printer
    ''' name; otherwise a message asks for setup. Any error in the print branch jumps to Errhand.
    ''' </summary>
    Public Sub LabelPrint()

        ' Writes an address label

        Dim sLabelPrinter As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LabelPrinter", "")
        If sLabelPrinter.Contains("Brother") Then

            On Error GoTo Errhand
            Dim LblAddress As String

            ' Company, when present, goes above Address1; Address2, Address3, City and County each
            ' add a line only if non-blank after trimming. Postcode is joined to the last line
            ' with a space, so a record with only a company, Address1 "1 High St", City "Town" and
            ' Postcode "AB1 2CD" gives three lines ending in "Town AB1 2CD".
            LblAddress = TbAddress1.Text
            If Len(TbCompany.Text) > 0 Then
                LblAddress = TbCompany.Text & vbNewLine & LblAddress
            End If
            If Len(Trim(TbAddress2.Text)) > 0 Then
                LblAddress = LblAddress & vbNewLine & TbAddress2.Text
            End If

            If Len(Trim(TbAddress3.Text)) > 0 Then
                LblAddress = (LblAddress & vbNewLine & TbAddress3.Text)
            End If
            If Len(Trim(CmbCity.Text)) > 0 Then
                LblAddress = (LblAddress & vbNewLine & CmbCity.Text)
            End If

            If Len(Trim(CmbCounty.Text)) > 0 Then
                LblAddress = (LblAddress & vbNewLine & CmbCounty.Text)
            End If
            If Len(Trim(TbPostcode.Text)) > 0 Then
                LblAddress = (LblAddress & " " & TbPostcode.Text)
            End If
            BrotherPrint(LblAddress, CmbTitle.Text & " " & CmbFirstName.Text & " " & CmbLastName.Text)
        Else
            AutohideMsg("Printer Not found - please Set up In Options Form", 0)
        End If
        ' Exit Sub keeps the normal path from falling through into the error message below.
        Exit Sub
Errhand:
        MsgBox("Suspect label has incorrect format", MsgBoxStyle.Information, "Printing error")

    End Sub

    ''' <summary>
    ''' Opens the system's default mail handler through a mailto URI addressed to TbEmail. Answering
    ''' Yes shows a file picker and then starts the message with the fixed subject; answering No
    ''' starts it with the address only.
    ''' </summary>
    Private Sub MailStart()

        ' Start email to supplier, with subject line

        Dim msgSubject As String = "Our recent visit"
        Dim attachmentPath As String = ""
        If MsgBox("Add attachment?", MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                attachmentPath = System.IO.Path.GetFullPath(OpenFileDialog1.FileName)
            End If
            System.Diagnostics.Process.Start(String.Format("mailto:{0}?subject={1}", TbEmail.Text, msgSubject))
        Else
            System.Diagnostics.Process.Start(String.Format("mailto:{0}", TbEmail.Text))

        End If
    End Sub

End Class
