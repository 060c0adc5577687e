''' <summary>
''' Fills Word templates with the data shown on the open Invoice, Statement and Customer forms.
''' PrintInvoice and PrintStatement each pick a template path from their form's CmbTemplate and pass
''' it to WordFill, along with a list of bookmark names and a lookup function. WordFill opens a new
''' document from the template and, for each listed name the document has as a bookmark, asks the
''' lookup (GetInvoiceText or GetStatementText) for its text. The lookups read the form controls at
''' call time, so the forms must already hold the record to print when a Print method runs.
''' </summary>
Module Automation

    ''' <summary>
    ''' Sends the open statement to Word: a new document from the statement template chosen in
    ''' Statement's CmbTemplate, each field GetStatementText answers filled in.
    ''' </summary>
    Public Sub PrintStatement()
        ' Default template; the path and name are joined with no separator added, so the stored
        ' path has to end in one.
        Dim Template As String = gs_StPath & gs_StName
        ' Compared against the combo's text exactly; text matching neither ID2 nor ID3 keeps the
        ' default, e.g. an empty selection prints with gs_StPath & gs_StName.
        If Statement.CmbTemplate.Text = gs_StID2 Then
            Template = gs_StPath2 & gs_StName2
        ElseIf Statement.CmbTemplate.Text = gs_StID3 Then
            Template = gs_StPath3 & gs_StName3
        End If
        ' Each name here must match both a bookmark in the template and a Case in
        ' GetStatementText; the statement uses First and Last where the invoice list uses
        ' FirstName and LastName.
        WordFill(Template, AddressOf GetStatementText, {"InvTitle", "Title", "First", "Last", "Company", "Address1", "Address2", "Address3",
            "City", "County", "Postcode", "SDate", "Ref", "T90", "T60", "T30", "Current", "Total"})
    End Sub

    ''' <summary>
    ''' Sends the open invoice or quote to Word, from the invoice template chosen in Invoice's
    ''' CmbTemplate, each field GetInvoiceText answers filled in.
    ''' </summary>
    Public Sub PrintInvoice()
        ' Same selection rule as PrintStatement: the default template is used unless the combo
        ' text equals gs_InvID2 or gs_InvID3.
        Dim Template As String = gs_InvPath & gs_InvName
        If Invoice.CmbTemplate.Text = gs_InvID2 Then
            Template = gs_InvPath2 & gs_InvName2
        ElseIf Invoice.CmbTemplate.Text = gs_InvID3 Then
            Template = gs_InvPath3 & gs_InvName3
        End If
        ' Bookmarks are filled in the order of this list; a name with no matching Case in
        ' GetInvoiceText comes back empty and blanks its bookmark.
        WordFill(Template, AddressOf GetInvoiceText, {"InvTitle", "Title", "FirstName", "LastName", "Company", "Address1", "Address2",
            "Address3", "City", "County", "Postcode", "InvoiceNo", "InvoiceDate", "DueDate", "CustomLabel1", "Custom1", "CustomLabel2",
            "Custom2", "CustomLabel3", "Custom3", "CustomLabel4", "Custom4", "SubTotal", "Other", "InvTotal", "Payments", "Balance", "Notes"})
    End Sub

    ''' <summary>
    ''' Word is started late-bound, as ExcelExport starts Excel. Each name that is a bookmark of the
    ''' new document gets the text GetText answers for it; Word is then shown with the document.
    ''' </summary>
    Private Sub WordFill(Template As String, GetText As Func(Of String, String), Names() As String)
        Try
            ' Late binding (CreateObject with Object variables) needs no Word interop reference,
            ' but member names are only checked at run time, so a misspelt member surfaces as an
            ' exception caught below.
            Dim oWord As Object = CreateObject("Word.Application")
            Dim oDoc As Object = oWord.Documents.Add(Template)
            ' Names the template lacks are skipped by the Exists test, so one list can serve
            ' templates that carry only some of the bookmarks.
            For Each Name As String In Names
                If oDoc.Bookmarks.Exists(Name) Then oDoc.Bookmarks.Item(Name).Range.Text = GetText(Name)
            Next
            ' Shown only after every bookmark is filled, leaving the document open for the user to
            ' print or save.
            oWord.Visible = True
        Catch ex As Exception
            ' Any failure, from Word not starting to a bad template path, ends the fill at that
            ' point; it is logged with the template path and its message is shown.
            WriteLogFile("Error in Automation/WordFill - " & Template, 2, 1)
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Maps a bookmark name from PrintInvoice's list to text from the Invoice and Customer forms;
    ''' unknown names return the empty initial value.
    ''' </summary>
    Private Function GetInvoiceText(ByVal TextToGet As String) As String

            Dim lString As String = ""

            Select Case TextToGet
                Case "InvTitle"
                    ' RbQI1 checked means the document is titled Quote; otherwise it is titled
                    ' Invoice.
                    lString = If(Invoice.RbQI1.Checked = True, "Quote", "Invoice")

                Case "Title"
                    ' Most fields need more than one character to print: Len > 1 turns a
                    ' one-letter entry such as "A" into an empty string, while InvoiceNo and the
                    ' Custom fields use Len > 0 and keep it.
                    lString = If(Len(Customer.CmbTitle.Text) > 1, Customer.CmbTitle.Text, "")

                Case "FirstName"
                    lString = If(Len(Invoice.CmbFirstName.Text) > 1, Invoice.CmbFirstName.Text, "")

                Case "LastName"
                    lString = If(Len(Invoice.CmbLastName.Text) > 1, Invoice.CmbLastName.Text, "")

                Case "Company"
                    lString = If(Len(Customer.TbCompany.Text) > 1, Customer.TbCompany.Text, "")

                Case "Address1"
                    lString = If(Len(Customer.TbAddress1.Text) > 1, Customer.TbAddress1.Text, "")

                Case "Address2"
                    lString = If(Len(Customer.TbAddress2.Text) > 1, Customer.TbAddress2.Text, "")

                Case "Address3"
                    lString = If(Len(Customer.TbAddress3.Text) > 1, Customer.TbAddress3.Text, "")

                Case "City"
                    lString = If(Len(Customer.CmbCity.Text) > 1, Customer.CmbCity.Text, "")

                Case "County"
                    lString = If(Len(Customer.CmbCounty.Text) > 1, Customer.CmbCounty.Text, "")

                Case "Postcode"
                    lString = If(Len(Customer.TbPostcode.Text) > 1, Customer.TbPostcode.Text, "")

                Case "InvoiceNo"
                    lString = If(Len(Invoice.TbInvoiceNo.Text) > 0, Invoice.TbInvoiceNo.Text, "")

                Case "InvoiceDate"
                    lString = If(Len(Invoice.DtpInvDate.Text) > 1, Invoice.DtpInvDate.Text, "")

                Case "DueDate"
                    lString = If(Len(Invoice.DTPDueDate.Text) > 1, Invoice.DTPDueDate.Text, "")

                Case "CustomLabel1"
                    ' Custom labels come from a per-user registry value rather than a form; the
                    ' third argument is the default returned when the value name is absent.
                    Dim lOut As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CustomLabel1", "")
                    lString = lOut
                Case "Custom1"
                    lString = If(Len(Invoice.TbCustom1.Text) > 0, Invoice.TbCustom1.Text, "")

                Case "CustomLabel2"
                    Dim lOut As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CustomLabel2", "")
                    lString = lOut
                Case "Custom2"
                    lString = If(Len(Invoice.TbCustom2.Text) > 0, Invoice.TbCustom2.Text, "")

                Case "CustomLabel3"
                    Dim lOut As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CustomLabel3", "")
                    lString = lOut
                Case "Custom3"
                    lString = If(Len(Invoice.TbCustom3.Text) > 0, Invoice.TbCustom3.Text, "")

                Case "CustomLabel4"
                    Dim lOut As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CustomLabel4", "")
                    lString = lOut
                Case "Custom4"
                    lString = If(Len(Invoice.TbCustom4.Text) > 0, Invoice.TbCustom4.Text, "")

                Case "SubTotal"
                    lString = If(Len(Invoice.TbSubTotal.Text) > 1, Invoice.TbSubTotal.Text, "")

                Case "Other"
                    lString = If(Len(Invoice.TbOther.Text) > 1, Invoice.TbOther.Text, "")

                Case "InvTotal"
                    lString = If(Len(Invoice.TbTotal.Text) > 1, Invoice.TbTotal.Text, "")

                Case "Payments"
                    lString = If(Len(Invoice.TbPayments.Text) > 1, Invoice.TbPayments.Text, "")

                Case "Balance"
                    lString = If(Len(Invoice.TbBalance.Text) > 1, Invoice.TbBalance.Text, "")

                Case "Notes"
                    lString = If(Len(Invoice.TbNotes.Text) > 1, Invoice.TbNotes.Text, "")
            End Select

            ' Single exit: every Case only assigns lString.
            Return lString

        End Function

    ''' <summary>
    ''' Statement counterpart of GetInvoiceText: the names and address come from the Statement and
    ''' Customer forms, and the aged totals come from Statement's labels.
    ''' </summary>
    Private Function GetStatementText(ByVal TextToGet As String) As String

            Dim lString As String = ""

            Select Case TextToGet
                Case "InvTitle"
                    lString = If(Invoice.RbQI1.Checked = True, "Quote", "Invoice")

                Case "Title"
                    lString = If(Len(Customer.CmbTitle.Text) > 1, Customer.CmbTitle.Text, "")

                Case "First"
                    lString = If(Len(Statement.CmbFirstName.Text) > 1, Statement.CmbFirstName.Text, "")

                Case "Last"
                    lString = If(Len(Statement.CmbLastName.Text) > 1, Statement.CmbLastName.Text, "")

                Case "Company"
                    lString = If(Len(Customer.TbCompany.Text) > 1, Customer.TbCompany.Text, "")

                Case "Address1"
                    lString = If(Len(Customer.TbAddress1.Text) > 1, Customer.TbAddress1.Text, "")

                Case "Address2"
                    lString = If(Len(Customer.TbAddress2.Text) > 1, Customer.TbAddress2.Text, "")

                Case "Address3"
                    lString = If(Len(Customer.TbAddress3.Text) > 1, Customer.TbAddress3.Text, "")

                Case "City"
                    lString = If(Len(Customer.CmbCity.Text) > 1, Customer.CmbCity.Text, "")

                Case "County"
                    lString = If(Len(Customer.CmbCounty.Text) > 1, Customer.CmbCounty.Text, "")

                Case "Postcode"
                    lString = If(Len(Customer.TbPostcode.Text) > 1, Customer.TbPostcode.Text, "")

            Case "SDate"
                ' The date and reference keep any non-empty text, including a single character.
                lString = If(Len(Statement.DtpStDate.Text) > 0, Statement.DtpStDate.Text, "")

            Case "Ref"
                lString = If(Len(Statement.TbRef.Text) > 0, Statement.TbRef.Text, "")

            Case "T90"
                ' The aged-balance labels (T90, T60, T30, Current, Total) are copied as displayed,
                ' so their on-screen formatting appears in the document; a one-character label
                ' such as "0" prints as empty.
                lString = If(Len(Statement.Lbl90.Text) > 1, Statement.Lbl90.Text, "")

            Case "T60"
                lString = If(Len(Statement.Lbl60.Text) > 1, Statement.Lbl60.Text, "")

            Case "T30"
                lString = If(Len(Statement.Lbl30.Text) > 1, Statement.Lbl30.Text, "")

            Case "Current"
                lString = If(Len(Statement.LblCurrent.Text) > 1, Statement.LblCurrent.Text, "")

            Case "Total"
                lString = If(Len(Statement.LblTotal.Text) > 1, Statement.LblTotal.Text, "")

        End Select

            ' An unmatched name, such as one added to PrintStatement's list without a Case here,
            ' returns empty and blanks its bookmark.
            Return lString

        End Function

    End Module
