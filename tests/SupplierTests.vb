Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Mono.Data.Sqlite

''' <summary>
''' The Supplier form: its jobs from Suppliers > Find or Add, through the form's own
''' joined handlers, then the rules they rest on.
''' </summary>
Public Class SupplierTests
    Implements IDisposable

    ''' <summary>
    ''' The same KeyEventArgs serves every raised KeyUp in these tests.
    ''' </summary>
    Private Shared ReadOnly Key As New KeyEventArgs(Keys.A)

    ''' <summary>
    ''' This class does not inherit ProgramTest, so the globals and registry values it changes, such
    ''' as gl_SUId, gc_Action and LabelPrinter, are not put back. Init resets the culture each time
    ''' and sets up the data only once per run.
    ''' </summary>
    Public Sub New()
        Init()
        Forms.Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Every box shown by the close is answered No.
        Answering(Sub() Forms.Supplier.Close(), DialogResult.No)
        Forms.Main.Hide()
    End Sub

    Private Shared Function EditState(S As Supplier) As Integer
        ' m_Editstate is private and is read through reflection. Its Object value is converted to
        ' Integer on return.
        Return GetType(Supplier).GetField("m_Editstate", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(S)
    End Function

    Private Shared Function NewSupplier(LastName As String, Optional Company As String = "") As Integer
        ' The fixed title, name and address are what the label test expects. Because
        ' last_insert_rowid() runs in the same command and connection as the INSERT, ExecuteScalar
        ' returns the new row's id.
        Return CInt(Run("SA.mdb", "INSERT INTO Supplier (Title, FirstName, LastName, Company, Address1, City, County, Postcode, DateCreated, CreatedBy) VALUES ('Mr', 'Sam', ?, ?, '1 Mill Lane', 'Bath', 'Somerset', 'BA1 1LL', '2026-01-02 00:00:00', 'admin'); SELECT last_insert_rowid()", LastName, Company))
    End Function

    ''' <summary>
    ''' The Supplier form as its callers open it: "1" for a new supplier, "0" for gl_SUId.
    ''' </summary>
    Private Shared Function Opened(Parameter As String, Optional SuId As Integer = 0) As Supplier
        ' Closing first gives a new instance, so its load runs again and reads gl_SUId and the
        ' parameter set before Show.
        Forms.Supplier.Close()
        gl_SUId = SuId
        Forms.Supplier.TbParameter1.Text = Parameter
        Forms.Supplier.MdiParent = Forms.Main
        Answering(Sub() Forms.Supplier.Show())
        Return Forms.Supplier
    End Function

    Private Shared Function Added(Title As String, FirstName As String, LastName As String) As Supplier
        Dim S = Opened("1")
        S.CmbTitle.Text = Title : S.CmbFirstName.Text = FirstName : S.CmbLastName.Text = LastName
        ' Leaving the surname box adds the supplier, answered Yes, and leaves its id in gl_SUId.
        Answering(Sub() Raise(S.CmbLastName, "OnLeave"), DialogResult.Yes)
        Return S
    End Function

    <Fact>
    Public Sub Job1_a_new_supplier_is_found_again_and_one_of_the_same_name_saves_after_the_duplicate_box()
        Dim S = Added("Mr", "Ted", "Findley")
        Dim Id As Integer = gl_SUId
        ' With an id of 7, for example, the reference reads "ARef7".
        Assert.Equal("ARef" & Id, S.TbAutoRef.Text)
        S.TbCompany.Text = "Findley Fixings" : Raise(S.TbCompany, "OnKeyUp", Key)
        Answering(Sub() Raise(S.TbCompany, "OnLeave"), DialogResult.Yes)
        S.TbPostcode.Text = "FN1 2AB" : Raise(S.TbPostcode, "OnKeyUp", Key)
        S.TbPhone.Text = "01234 567890"
        ' Leaving the General tab, answered Yes, saves the fields edited on it.
        Answering(Sub() Raise(S.TPGeneral, "OnLeave"), DialogResult.Yes)

        Dim F = Forms.CustomerFind
        F.Show()
        F.RBFilter1.Checked = True
        ' Each pair matches a search button with a prefix of a saved value: the surname, the
        ' company, the postcode and the phone. The supplier must come first in the grid each time.
        For Each Search In {Tuple.Create(F.RBSearch1, "Findley"), Tuple.Create(F.RBSearch5, "Findley Fix"), Tuple.Create(F.RBSearch3, "FN1 2"), Tuple.Create(F.RBSearch4, "01234 5")}
            Search.Item1.Checked = True
            F.TbEntry.Text = Search.Item2
            Raise(F.TbEntry, "OnKeyUp", Key)
            Assert.Equal(Id, CInt(F.DgvCustomer(0, 0).Value))
        Next
        F.Close()

        S = Added("Mr", "Ted", "Findley")
        ' A second supplier with the same name shows the duplicate list, which names the first
        ' supplier with its id in brackets. Continue with Yes saves it anyway.
        Assert.True(S.gbDuplicate.Visible)
        Assert.Contains("(" & Id & ")", S.LbDuplicate.Items(0).ToString)
        Answering(Sub() S.BtnContinue.PerformClick(), DialogResult.Yes)
        Assert.Equal(2L, Run("SA.mdb", "SELECT COUNT(*) FROM Supplier WHERE LastName = 'Findley'"))
    End Sub

    <Fact>
    Public Sub Job2_general_tab_edits_are_saved_on_leaving_the_tab_and_shown_when_reopened()
        Dim Id = NewSupplier("Editson")
        Dim S = Opened("0", Id)
        S.TbAddress1.Text = "5 Quay Street" : Raise(S.TbAddress1, "OnKeyUp", Key)
        S.TbPhone.Text = "01225 111222"
        S.TbMobile.Text = "07700 900777"
        S.TbEmail.Text = "sales@editson.example"
        S.TbWebsite.Text = "www.editson.example"
        S.TbNotes.Text = "Trade prices"
        S.DtpLastContact.Value = New Date(2026, 3, 4)
        Answering(Sub() Raise(S.TPGeneral, "OnLeave"), DialogResult.Yes)

        S = Opened("0", Id)
        ' The date reads dd/MM/yyyy under the en-GB culture Init sets. Only Address1 gets a KeyUp,
        ' yet every field is expected to be saved.
        Assert.Equal({"5 Quay Street", "01225 111222", "07700 900777", "sales@editson.example", "www.editson.example", "Trade prices", "04/03/2026"},
                     {S.TbAddress1.Text, S.TbPhone.Text, S.TbMobile.Text, S.TbEmail.Text, S.TbWebsite.Text, S.TbNotes.Text, S.DtpLastContact.Value.ToString("dd/MM/yyyy")})
    End Sub

    <Fact>
    Public Sub Job3_two_contacts_are_added_browsed_and_each_edited_for_this_supplier()
        Dim Id = NewSupplier("Contactson")
        Dim S = Opened("0", Id)
        S.TabControl1.SelectedTab = S.TPAddresses
        For Each P In {({"Mrs", "Jane", "Ames"}), ({"Mr", "Tom", "Baker"})}
            ' The first BtnANew click starts a blank contact and the second saves it, so two
            ' passes give "Record 2 Of 2".
            S.BtnANew.PerformClick()
            S.CmbCTitle.Text = P(0) : S.CmbCFirstName.Text = P(1) : S.CmbCLastName.Text = P(2)
            S.BtnANew.PerformClick()
        Next
        Assert.Equal("Record 2 Of 2", S.GbARecord.Text)
        S.BtnAFirst.PerformClick()
        Assert.Equal("Jane", S.CmbCFirstName.Text)
        S.BtnANext.PerformClick()
        Assert.Equal("Tom", S.CmbCFirstName.Text)

        For Each Contact In {S.BtnAFirst, S.BtnALast}
            S.TabControl1.SelectedTab = S.TPAddresses
            Contact.PerformClick()
            S.TbCEmail.Text = S.CmbCFirstName.Text & "@contactson.example" : Raise(S.TbCEmail, "OnKeyUp", Key)
            ' Leaving the Addresses tab, answered Yes, saves the contact's email. The tab is
            ' selected again at the start of each pass.
            Answering(Sub() S.TabControl1.SelectedTab = S.TPGeneral, DialogResult.Yes)
        Next
        Assert.Equal(2L, Run("SA.mdb", "SELECT COUNT(*) FROM Contact WHERE SuID = ?", Id))
        Assert.Equal("Jane@contactson.example", Run("SA.mdb", "SELECT Email FROM Contact WHERE SuID = ? AND Contact = 'Jane'", Id))
        Assert.Equal("Tom@contactson.example", Run("SA.mdb", "SELECT Email FROM Contact WHERE SuID = ? AND Contact = 'Tom'", Id))
    End Sub

    <Fact>
    Public Sub Job4_a_visit_is_added_for_the_supplier_shown_opened_printed_and_written_to_the_calendar()
        Dim Id = NewSupplier("Historia")
        Dim S = Opened("0", Id)
        S.TabControl1.SelectedTab = S.TPHistory
        ' Printing with no visits yet shows no box.
        Assert.Empty(Answering(Sub() S.BtnPrint.PerformClick(), DialogResult.Yes))
        S.BtnHistoryNew.PerformClick()
        Dim H = Forms.History
        H.DtpVisitDate.Value = New Date(2026, 1, 5) : H.MtbTime.Text = "10:30" : H.TbTitle.Text = "Stock check" : H.TbDescription.Text = "Counted"
        Answering(Sub() H.BtnSave.PerformClick())
        Assert.Equal(CLng(Id), Run("SA.mdb", "SELECT SuID FROM History WHERE Title = 'Stock check'"))
        Assert.Equal("Stock check", S.DGVHistory("Title", 0).Value)
        ' The arguments are column 0, row 0, a point in the cell, and a left button with two
        ' clicks. The click selects the row and the double-click reopens the visit.
        Dim Cell As New DataGridViewCellMouseEventArgs(0, 0, 1, 1, New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
        Raise(S.DGVHistory, "OnCellMouseClick", Cell)
        Raise(S.DGVHistory, "OnCellMouseDoubleClick", Cell)
        Assert.Equal("Counted", Forms.History.TbDescription.Text)
        Forms.History.BtnClose.PerformClick()

        Answering(Sub() S.BtnPrint.PerformClick(), DialogResult.Yes)
        ' _Pd is private and is read through reflection to check the paper size chosen.
        Dim Pd As Drawing.Printing.PrintDocument = GetType(Supplier).GetField("_Pd", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(S)
        Assert.Equal("Cust", Pd.DefaultPageSettings.PaperSize.PaperName)

        Answering(Sub() S.BtnCalendar.PerformClick())
        Dim Calendar = File.ReadAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Calendar.VB.Sample", "calendar.user@mail.example.xml"))
        Assert.Contains("<Description>Stock check</Description>", Calendar)
        ' The visit date and the time of 10:30 are combined into the calendar entry's date and
        ' time.
        Assert.Contains("2026-01-05T10:30:00", Calendar)
    End Sub

    <Fact>
    Public Sub Job5_the_supplier_folder_is_made_files_imported_listed_and_one_deleted()
        Dim Id = NewSupplier("Docsworth", "Docs Ltd")
        Dim S = Opened("0", Id)
        S.TabControl1.SelectedTab = S.TPDocuments
        Dim Early = Path.Combine(DataDir, "early.txt")
        File.WriteAllText(Early, "early")
        Importing(Early, Sub() S.BtnImportFiles.PerformClick())
        ' Before the supplier's folder exists, an import lists no files.
        Assert.Equal(0, S.DGVDocs.RowCount)
        Answering(Sub() S.BtnCreateDocFolder.PerformClick(), DialogResult.Yes)
        Dim Folder = S.TbDocsPath.Text
        Assert.True(Directory.Exists(Folder))

        Dim Source = Path.Combine(DataDir, "import")
        Directory.CreateDirectory(Source)
        For Each Name In {"quote.txt", "invoice.txt"}
            File.WriteAllText(Path.Combine(Source, Name), Name)
            Importing(Path.Combine(Source, Name), Sub() S.BtnImportFiles.PerformClick())
        Next
        Assert.Equal("Files found:  2", S.LblFilesFound.Text)

        ' Clearing the selection first means only the quote row is deleted.
        S.DGVDocs.ClearSelection()
        Dim Row = S.DGVDocs.Rows.Cast(Of DataGridViewRow).First(Function(R) R.Cells("Filename").Value = "quote.txt")
        Row.Selected = True
        Answering(Sub() S.BtnDocDelete.PerformClick(), DialogResult.Yes)
        Assert.Equal({"invoice.txt"}, Directory.GetFiles(Folder).Select(Function(F) Path.GetFileName(F)).ToArray())
        Assert.Equal("Files found:  1", S.LblFilesFound.Text)
    End Sub

    ''' <summary>
    ''' Runs Action, choosing FileName in the file dialog it opens and answering No to the
    ''' message boxes after it.
    ''' </summary>
    Private Shared Sub Importing(FileName As String, Action As Action)
        Dim T As New Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               ' The file dialog appears here as an ordinary form in
                               ' Application.OpenForms. Its name box is the ComboBox within 10
                               ' pixels of the height of the "File name:" label. Only one dialog
                               ' is handled per tick.
                               For Each F As Form In Application.OpenForms
                                   Dim Parts = AllControls(F).ToList()
                                   Dim Caption = Parts.OfType(Of Label).FirstOrDefault(Function(L) L.Text = "File name:")
                                   If Caption IsNot Nothing Then
                                       Parts.OfType(Of ComboBox).First(Function(C) Math.Abs(C.Top - Caption.Top) < 10).Text = FileName
                                       Parts.OfType(Of Button).First(Function(B) B.Text = "Open").PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        T.Start()
        Try
            Answering(Action, DialogResult.No)
        Finally
            ' The timer keeps polling until the action returns, so any later dialog also gets
            ' FileName.
            T.Stop()
        End Try
    End Sub

    Private Shared Function AllControls(C As Control) As IEnumerable(Of Control)
        ' Every descendant is returned depth-first, each control before its children. A form
        ' holding a panel that holds a button yields the panel, then the button.
        Return C.Controls.Cast(Of Control).SelectMany(Function(X) {X}.Concat(AllControls(X)))
    End Function

    <Fact>
    Public Sub Job6_the_address_label_carries_the_company_above_the_address()
        Registry.SetValue(KeyName, "LabelPrinter", "Brother QL-700")
        Directory.CreateDirectory(Path.Combine(DataDir, "Templates"))
        File.WriteAllText(Path.Combine(DataDir, "Templates", "Address1.lbx"), "")
        Dim Labels = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Labels.txt")
        ' The old Labels.txt is deleted so that the assertion reads only this test's output.
        File.Delete(Labels)
        Dim S = Opened("0", NewSupplier("Labeller", "Label Co"))
        Answering(Sub() S.X90ToolStripMenuItem.PerformClick())
        ' The label carries the supplier's own name, and the company above the address.
        Assert.Contains("FullName: Mr Sam Labeller" & vbLf & "Address: Label Co" & vbNewLine & "1 Mill Lane" & vbNewLine & "Bath" & vbNewLine & "Somerset BA1 1LL", File.ReadAllText(Labels))
    End Sub

    <Fact>
    Public Sub Edit_states_follow_the_opening_mode_the_general_fields_and_the_contact_fields()
        Dim S = Opened("1")
        ' The test pins the edit states: 1 for a new supplier with the tabs disabled, 0 when an
        ' existing supplier opens, 11 after a General edit, and back to 0 after a tab change
        ' answered No. It then expects 2 for a key in a new contact and 12 for a key after Cancel.
        Assert.Equal(1, EditState(S))
        Assert.False(S.TabControl1.Enabled)

        S = Opened("0", NewSupplier("Stateman"))
        Assert.Equal(0, EditState(S))
        Raise(S.TbWebsite, "OnKeyUp", Key)
        Assert.Equal(11, EditState(S))
        Answering(Sub() S.TabControl1.SelectedTab = S.TPAddresses, DialogResult.No)
        Assert.Equal(0, EditState(S))

        S.BtnANew.PerformClick()
        Raise(S.TbCPhone, "OnKeyUp", Key)
        Assert.Equal(2, EditState(S))
        S.BtnACancel.PerformClick()
        Raise(S.TbCPhone, "OnKeyUp", Key)
        Assert.Equal(12, EditState(S))
    End Sub

    <Fact>
    Public Sub Closing_saves_a_new_supplier_and_updates_an_edited_one_without_adding_a_row()
        Dim S = Opened("1")
        S.CmbTitle.Text = "Ms" : S.CmbFirstName.Text = "Cara" : S.CmbLastName.Text = "Closer"
        ' Closing with Yes inserts the new supplier. Closing again after an edit must update that
        ' row rather than add a second one.
        Answering(Sub() S.BtnClose.PerformClick(), DialogResult.Yes)
        Dim Id = CInt(Run("SA.mdb", "SELECT SUId FROM Supplier WHERE LastName = 'Closer'"))

        S = Opened("0", Id)
        S.TbAddress1.Text = "2 Shut Lane" : Raise(S.TbAddress1, "OnKeyUp", Key)
        Answering(Sub() S.BtnClose.PerformClick(), DialogResult.Yes)
        Assert.Equal(1L, Run("SA.mdb", "SELECT COUNT(*) FROM Supplier WHERE LastName = 'Closer'"))
        Assert.Equal("2 Shut Lane", Run("SA.mdb", "SELECT Address1 FROM Supplier WHERE SUId = ?", Id))
    End Sub

    <Fact>
    Public Sub A_double_click_on_a_listed_duplicate_opens_that_supplier()
        Dim Id = NewSupplier("Twinning", "Twin Works")
        Dim S = Added("Mr", "Sam", "Twinning")
        ' The listed line that ends with this supplier's id is selected before the double-click.
        S.LbDuplicate.SelectedIndex = S.LbDuplicate.Items.Cast(Of String).ToList().FindIndex(Function(L) L.EndsWith("(" & Id & ")"))
        Answering(Sub() Raise(S.LbDuplicate, "OnDoubleClick"))
        ' Single throws unless exactly one Supplier form is visible, and that form must show the
        ' listed supplier's company.
        Dim Shown = Application.OpenForms.OfType(Of Supplier).Single(Function(F) F.Visible)
        Assert.Equal("Twin Works", Shown.TbCompany.Text)
        Shown.Close()
    End Sub

    <Fact>
    Public Sub Capitals_start_an_empty_contact_surname_but_not_a_click_after_the_title()
        Dim S = Opened("0", NewSupplier("Capper"))
        S.TabControl1.SelectedTab = S.TPAddresses
        S.BtnANew.PerformClick()
        gc_Action = False
        ' Entering an empty contact surname is expected to set gc_Action.
        Raise(S.CmbCLastName, "OnEnter")
        Assert.True(gc_Action)
        S.BtnACancel.PerformClick()

        S.TabControl1.SelectedTab = S.TPGeneral
        S.CmbTitle.Text = "Mr"
        S.CmbTitle.SelectionStart = 2
        Answering(Sub() Raise(S.CmbTitle, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 40, 5, 0)))
        ' The first part leaves gc_Action True, so the cancel, the tab change or the click after
        ' the title must set it back to False.
        Assert.False(gc_Action)
    End Sub
End Class
