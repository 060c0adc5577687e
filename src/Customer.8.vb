' Handles the customer form's tab switching, input filtering and printing. Tab Enter handlers set
' the status and help text and refill the matching grid. Leave handlers use m_Editstate to offer
' to save pending edits and then return it to Ready. Print and PrintPreview each build a fresh
' PrintDocument and reset Ratio and CurrRow, and Pd_PrintPage then draws the service sheet from
' ListView1, the selected DGVHistory row, earlier history rows and the notes. The label menu items
' write a template name to the registry before calling LabelPrint, so that value is always set
' first.
Imports System.Drawing.Printing

Partial Public Class Customer
    Inherits System.Windows.Forms.Form

    'Address printing from listview (default settings)
    Private WithEvents Pd As System.Drawing.Printing.PrintDocument
    Public Property PaperSize As PaperSize

#Region "Edit code"
    Private Sub TbNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNotes.TextChanged
        ' The control's Tag serves as the notes-changed flag. Any change sets it, including text
        ' assigned in code, because that also raises TextChanged.
        TbNotes.Tag = True
    End Sub

    Private Sub TbNotes_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNotes.Validated

    End Sub

#End Region

    ''' <summary>
    ''' Only three kinds of key reach the box: digits, backspace and the decimal point. Every other
    ''' key is swallowed by setting Handled, so nothing else reaches the box by typing.
    ''' </summary>
    Private Sub TbPayment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbPayment.KeyPress
        'Allow numeric entry with decimal point and backspace
        If IsNumeric(e.KeyChar) Then
            Exit Sub
        ElseIf e.KeyChar = Chr(Keys.Back) Then
            Exit Sub
        ElseIf e.KeyChar = "." Then
            Exit Sub
        Else
            'All others bin'd
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Both conditions must hold: an amount must be present and at least one row must be in
    ''' DGVPayment. Only then is Apply enabled and focus moved to the grid, so the user picks the
    ''' invoice to credit. With an empty grid, the button that TextChanged enabled is disabled again
    ''' here.
    ''' </summary>
    Private Sub TbPayment_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbPayment.Leave
        'Money entered, bring in invocie grid
        If Len(TbPayment.Text) > 0 And DGVPayment.RowCount > 0 Then
            'Bring up text
            LblUnpaidStatus.Text = "Choose which invoice to credit, then click Apply"
            BtnPaymentAdd.Enabled = True
            DGVPayment.Focus()
        Else
            BtnPaymentAdd.Enabled = False
        End If
    End Sub

    Private Sub TbPayment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbPayment.TextChanged
        ' Apply is enabled as soon as any text exists, and the paid date is reset to today on
        ' every change. Clearing the box disables Apply.
        If Len(TbPayment.Text) > 0 Then
            BtnPaymentAdd.Enabled = True
            DtpDatePaid.Value = Today
        Else
            BtnPaymentAdd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Digits, backspace and space pass through. Keys pressed while Ctrl is held are never marked
    ''' handled, so they reach the box whether or not they match a case below.
    ''' </summary>
    Private Sub TbPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbPhone.KeyPress
        If IsNumeric(e.KeyChar) Then
            'Do nothing, allow to pass
        ElseIf e.KeyChar = Chr(Keys.Back) Then
            'allow backspace
        ElseIf e.KeyChar = Chr(Keys.Space) Then
            'Allow spaces
        ElseIf My.Computer.Keyboard.CtrlKeyDown Then
            Select Case e.KeyChar
                Case "x"           'Ctrl+X  Cut to the clipboard
                    ' Cut takes the whole box content, not just the selection. The empty check
                    ' matters because Clipboard.SetText throws on an empty or null string.
                    If Not String.IsNullOrEmpty(TbPhone.Text) Then
                        Clipboard.SetText(TbPhone.Text)
                        TbPhone.Text = ""
                    End If
                Case "c"           'Ctrl+C Copy to the clipboard
                    If Not String.IsNullOrEmpty(TbPhone.Text) Then Clipboard.SetText(TbPhone.Text)
                Case "v"
            End Select
        Else
            'Bin all others
            e.Handled = True
        End If
    End Sub

    Private Sub TbPhone_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbPhone.KeyUp
        ' Only the Ready state moves to TextChanged, which makes TPGeneral_Leave offer a save. The
        ' Adding and Editing states are left as they are.
        If m_Editstate = Edit_Data.Ready Then SetMode(Edit_Data.TextChanged)
    End Sub

    Private Sub TbPhone_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbPhone.Leave
        'Check format is either xxxx xxxxxxxx or xxxxx xxxxxx
        If IsRegexMatch(TbPhone.Text, Format_String.Phone) Then
            ' A match hides the GbFormat warning. A mismatch shows it only when the box is not
            ' empty, so an empty phone leaves the warning as it was.
            GbFormat.Visible = False
        Else
            If Len(TbPhone.Text) > 0 Then
                GbFormat.Visible = True
                LblMatch1.Text = "Phone entry format looks wrong"
            End If
        End If
    End Sub

    Private Sub TbPhone_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbPhone.TextChanged
        'Check it's all numeric
        If Len(TbPhone.Text) < 1 Then Exit Sub
        ' Empty text returns early. Text that fails IsNumeric2 shows an auto-hiding message as a
        ' child of Main, then selects the whole entry so the next keystroke replaces it.
        If IsNumeric2(TbPhone.Text) Then

        Else
            AutohideMsg("Not numeric!", 40)
            Message.MdiParent = Main
            Message.Show()
            TbPhone.Focus()
            TbPhone.SelectionStart = 0
            TbPhone.SelectionLength = Len(TbPhone.Text)
        End If
    End Sub

    Private Sub TbPostcode_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbPostcode.Enter
        ' gc_Action is raised on entering an empty postcode and again by every key typed.
        If Len(TbPostcode.Text) = 0 Then gc_Action = True
    End Sub

    Private Sub TbPostcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbPostcode.KeyPress
        'Force inputs to uppercase only to be consisent
        gc_Action = True
        ' The typed character is replaced by whatever Standard.GetChar returns, so the box only
        ' ever receives the converted character.
        e.KeyChar = Standard.GetChar(e.KeyChar)
    End Sub

    Private Sub TbPostcode_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbPostcode.KeyUp
        If m_Editstate = Edit_Data.Ready Then SetMode(Edit_Data.TextChanged)
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' No PrinterFile value is written here, so LabelPrint uses whichever template name was
        ' last stored by the X90/X100 items.
        LabelPrint()
    End Sub

    Private Sub TPAddresses_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPAddresses.Enter
        'Display first address
        lblStatus.Text = "Viewing additional addresses"
        ' The first address is shown by calling the first-record button handler directly, passing
        ' on the tab's own sender and arguments.
        BtnAFirst_Click(sender, e)
        Help.TbParameter.Text = "C2:2"
    End Sub

    Private Sub TPAddresses_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPAddresses.Leave
        If m_Editstate = Edit_Data.Ready Then
            '0 ready
        ElseIf m_Editstate = Edit_Data.Adding Then
            ' In Adding, Yes saves the new address and restores the record group and the action
            ' panel height of 80. No drops the pending add without saving.
            If MessageBox.Show("Save new address record?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                AddressSaveNew()
                GbARecord.Enabled = True
                SetMode(Edit_Data.Ready)
                lblStatus.Text = "New address record saved"
                gbAAction.Height = 80
            End If
        ElseIf m_Editstate = Edit_Data.Editing Then
            If MessageBox.Show("Update address record?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then AddressUpdate(2)  'call refresh for additional addresses
        End If
        ' Every branch, including TextChanged, ends here, so leaving the tab always returns the
        ' edit state to Ready and re-enables the record group.
        SetMode(Edit_Data.Ready)
        GbARecord.Enabled = True
    End Sub

    Private Sub TPDocuments_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPDocuments.Enter
        Dim lsProgress As String
        Dim lsDocsPath As String
        lsProgress = "1 Initialize TpDocuments_Enter"

        lsProgress = "2 Get Path TpDocuments_Enter"
        ' From here on, any runtime error skips to the next line. A failed query therefore leaves
        ' the path box and grids drawn with whatever data they received.
        On Error Resume Next
        DGVDocs.Refresh()
        Dim sSql As String
        ' The customer id from gl_CUId is concatenated straight into the query text.
        sSql = "SELECT [FolderPath], [CuID] FROM Customer WHERE [CuID] = " & gl_CUId

        lsDocsPath = GetField(sSql, "FolderPath", "string", False)
        lsProgress = "3 Write tbDocsPath TpDocuments_Enter"
        ' A path of two characters or fewer counts as no folder. For example "C:" clears the box,
        ' while "C:\D" is shown.
        If Len(lsDocsPath) > 2 Then
            TbDocsPath.Text = lsDocsPath
        Else
            TbDocsPath.Text = ""
        End If

        'Write titles
        lsProgress = "4 Call DocsGridWriteHeader"

        ' The header is written before the data, so the grid's columns exist when rows are added.
        DocsGridWriteHeader()

        lsProgress = "5 Call DocsGridWriteData"

        DocsGridWriteData()

        lblStatus.Text = "Viewing Documents"
        Help.TbParameter.Text = "C7:15"
    End Sub

    Private Sub TPGeneral_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPGeneral.Enter
        lblStatus.Text = "Viewing General information"
        Help.TbParameter.Text = "C1:1"
    End Sub

    Private Sub TPGeneral_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPGeneral.Leave
        ' Only the TextChanged state prompts. CustomerUpdate(1) runs on Yes, and either answer
        ' resets the state so the prompt does not repeat on the next tab change.
        If m_Editstate = Edit_Data.TextChanged Then 'Edited
            If MessageBox.Show("Update customer record?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then CustomerUpdate(1)
            m_Editstate = Edit_Data.Ready
        End If
    End Sub

    Private Sub TPHistory_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPHistory.Enter
        'Populate History.
        lblStatus.Text = "Viewing history records"
        ' The copy count resets to one each time the tab is entered. BtnPrint prints a second time
        ' only when RBCopies2 is checked.
        RBCopies1.Checked = True
        Help.TbParameter.Text = "C3:9"
        HistoryGridFill()
    End Sub

    Private Sub TPInvoices_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPInvoices.Enter
        lblStatus.Text = "Viewing Invoices"
        ' gs_QIMode is set before the grid is filled, and the Payments tab uses the same "Invoice"
        ' value.
        gs_QIMode = "Invoice"
        InvoiceGridFill()        'Populate invoices.
    End Sub

    Private Sub TPQuotes_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TpQuotes.Enter
        lblStatus.Text = "Viewing Quotes"
        gs_QIMode = "Quote"
        QuoteGridFill()        'Populate quotes.
    End Sub

    Private Sub TPPayments_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPPayments.Enter
        lblStatus.Text = "Viewing payments"
        gs_QIMode = "Invoice"
        PaymentGridFill()     'Populate invoices for payment matching
        Help.TbParameter.Text = "C6:14"
        ' Focus goes to the amount box, and leaving it with an amount moves focus on to the
        ' invoice grid.
        TbPayment.Focus()
    End Sub

    'Address labelmaker from listview (default settings)
    Private Sub X90ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles X90ToolStripMenuItem.Click
        ' The menu items differ only in the template file name written to PrinterFile under the
        ' application's current-user registry key.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address1.lbx")
        LabelPrint()
    End Sub

    Private Sub X90ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles X90ToolStripMenuItem1.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address2.lbx")
        LabelPrint()
    End Sub

    Private Sub X100ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles X100ToolStripMenuItem.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address3.lbx")
        LabelPrint()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' Pd_PrintPage reads Title and Description from DGVHistory.CurrentRow, so printing needs a
        ' selected history row.
        If DGVHistory.CurrentRow Is Nothing Then Exit Sub
        Dim ls As String = "Print this Client Sheet?"
        If MsgBox(ls, MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
            ' SetListView runs before each print, and Pd_PrintPage draws its table from ListView1.
            SetListView()
            Print()
            If RBCopies2.Checked Then
                'Second copy
                Print()
            End If
            AutohideMsg("Form(s) sent to the printer", 40)
        Else
            AutohideMsg("Print cancelled by user", 40)
        End If
    End Sub

    Private Sub BtnPrintAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintAll.Click
        Dim ls As String = "Print all History records?"
        If MsgBox(ls, MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
            'Load the form
            HistoryListPrint.MdiParent = Main
            ' Printing every history record is handed to the HistoryListPrint form, shown as a
            ' child of Main.
            HistoryListPrint.Show()
        Else
            AutohideMsg("Print cancelled by user", 40)
        End If
    End Sub


    ' Simplifying the Print() and PrintPreview() methods
    Public Sub Print()
        ' Assigning a new document to the WithEvents field attaches Pd_PrintPage to it. Resetting
        ' CurrRow to 0 makes each copy start from the first ListView row, so calling Print twice
        ' gives two full copies.
        Pd = New PrintDocument() With {.DocumentName = "Service Sheet Printout"}
        Ratio = 1.0F
        CurrRow = 0
        Pd.Print()
    End Sub
    Public Sub PrintPreview()
        Pd = New PrintDocument() With {.DocumentName = "Service Sheet Printout"}
        Ratio = 1.0F
        CurrRow = 0
        ' The preview dialog renders the same pages through Pd_PrintPage, with the same reset of
        ' Ratio and CurrRow.
        Dim ppd As New PrintPreviewDialog() With {
            .Document = Pd
        }
        ppd.ShowDialog()
    End Sub

    Private Sub TSMAttachToEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMAttachToEmail.Click

        'Crude check on valid address
        If TbEmail.Text = "" Then
            AutohideMsg("No address entry available" & vbNewLine &
                        "Please correct and retry", 0)
            Exit Sub
        End If

        If Len(TbEmail.Text) < 9 Then
            AutohideMsg("Invalid address - too short to be valid" & vbNewLine &
                        "Please correct and retry", 0)
            Exit Sub
        End If

        If TbEmail.Text.Contains("@") Then
            ' Ok
        Else
            AutohideMsg("Invalid address - no '@'" & vbNewLine &
                        "Please correct and retry", 0)
            Exit Sub
        End If

        ' Process.Start with a mailto: URI hands the address to the system's default mail handler.
        System.Diagnostics.Process.Start([String].Format("mailto:{0}", TbEmail.Text))
    End Sub

    Private Sub Pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Pd.PrintPage
        ' Each page is laid out top to bottom. First come the header lines from the registry, then
        ' the ListView1 table, the selected history Title and Description, up to three history
        ' entries, and, unless mPrintAll is set, the notes and handwritten-work sections.
        Dim g As Graphics = e.Graphics
        Dim y As Integer = 125
        Dim h As Integer = 0
        Dim f As Font = Me.ListView1.Font
        Dim b As Brush = Brushes.Black
        Dim s As Integer = 0   ' Spacer
        Dim w As Integer = 0
        Dim l As Integer = 1

        Dim ch As ColumnHeader
        Dim si As ListViewItem.ListViewSubItem
        Dim numofcols As Integer = Me.ListView1.Columns.Count
        Dim xi(numofcols) As Integer
        Dim si2(numofcols) As Integer
        Dim d As Integer = 0
        Dim n As Integer
        Dim ln2print As String = ""
        Dim nl As Integer

        'Vars for paperextension
        Dim stpPaper As Printing.PageSettings
        Dim plen As Integer
        Dim defsizefactor As Printing.PaperSize

        'Assume this is the last page
        e.HasMorePages = False
        'Count the number of entries
        Dim rcount As Integer = Me.ListView1.Items.Count
        'Create a new variable paper size
        stpPaper = Pd.DefaultPageSettings
        'Adds required length to default height
        'Standard margins should be 15 at top and bottom (350 - 20 = 330)
        'So assuming font at 14 (20 approx?) should SetVariable this to 350 -20 for this page
        'So this should scale to set the paper size to n entries rounded up
        plen = rcount * 20 + 350
        'Declare new paper size
        defsizefactor = New Printing.PaperSize("Cust", 800, CInt(plen))     'Tested for max 7
        'Update paper length if number of entries change
        stpPaper.Margins.Top = 15
        stpPaper.Margins.Bottom = 20
        stpPaper.PaperSize = defsizefactor
        ' stpPaper refers to Pd.DefaultPageSettings, so the margins and the custom size are set on
        ' the document itself. Height is 20 per ListView item plus 350, so 5 items give 800 by 450
        ' in hundredths of an inch. Setting stpPaper to Nothing only drops the local reference.
        stpPaper = Nothing

        'Logo section
        Dim MyFont As New Font("Courier New", 16, FontStyle.Bold)
        Dim offsetx As Integer = Pd.DefaultPageSettings.Margins.Left
        ' The top margin was just set to 15, so the header starts 20 below the page edge.
        Dim offsety As Integer = Pd.DefaultPageSettings.Margins.Top + 5

        'Name
        Dim LogoText As String = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "TName", ""))
        ' The name is roughly centred by subtracting 6 per character from 350. A 20-character name
        ' starts at x 230.
        Dim LogoTextMarginX As Integer = 350 - (Len(LogoText) * 6)
        e.Graphics.DrawString(LogoText, MyFont, Brushes.Blue, CSng(LogoTextMarginX), CSng(offsety))

        'Phone
        LogoText = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "TPhone", ""))
        LogoTextMarginX = 350 - (Len(LogoText) * 6)
        e.Graphics.DrawString(LogoText, MyFont, Brushes.Blue, CSng(LogoTextMarginX), CSng(offsety + 25))

        offsety = offsety + 55 'to bring below address block
        'Header 1
        LogoText = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "THeader1", "Service Visit Sheet"))
        ' When THeader1 is not in the registry, "Service Visit Sheet" is printed, offset 135 from
        ' the left margin.
        e.Graphics.DrawString(LogoText, MyFont, Brushes.Black, CSng(offsetx + 135), CSng(offsety))

        'Header 2
        LogoText = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "THeader2", ""))
        ' Header 2 uses a smaller font, so it uses a narrower per-character shift: 30 characters
        ' give 368 − 132 = 236.
        LogoTextMarginX = CInt(368 - (Len(LogoText) * 4.4))
        ' f first pointed at ListView1's own font. It is replaced here before any Dispose call, so
        ' only fonts created in this method are disposed.
        f = New Font("Courier New", 10, FontStyle.Regular)
        e.Graphics.DrawString(LogoText, f, Brushes.Black, CSng(LogoTextMarginX), CSng(offsety + 20))

        'Draw a line to separate elements
        offsety = offsety + 40
        Dim stp As Printing.PageSettings
        stp = Pd.DefaultPageSettings
        e.Graphics.DrawLine(Pens.Black, 0, offsety, e.PageBounds.Width, offsety)
        stp = Nothing

        'Size object
        'Start of main region
        offsety = offsety + 40
        ' The table always starts at the fixed y of 125, whatever header offsets were computed
        ' above.
        y = 125                                     'Comes from end of above region
        f.Dispose()
        f = New Font("Courier New", 12, FontStyle.Bold)
        ' Each column records its left x (the running sum of earlier widths) in xi and its width
        ' in si2. Widths 100 and 150 give x values 0 and 100. The arrays have an upper bound of
        ' the column count, so every index fits.
        For Each ch In Me.ListView1.Columns()
            ' Calculate the Y offset
            ' Use the current Font
            h = CInt(Math.Max(CSng(h), g.MeasureString(ch.Text, f, ch.Width).Height))
            ' Store the X offset of the column
            xi(d) = s
            si2(d) = ch.Width
            ' Create a RectangleF object and set the common properties
            Dim r As New System.Drawing.RectangleF()
            r.Y = y
            ' X and Width properties are set here    
            r.X = xi(d)
            r.Width = si2(d)
            r.Height = h
            ' If we don't do this, HeaderText and text with zero
            ' Width will be painted on the paper!!! 
            If r.Width > 0 Then g.DrawString(ch.Text, f, b, r, pf.MidLeft)

            ' Increment spacer with column width to move
            ' Onto the next column
            s += ch.Width
            ' Increment the value of the loop
            d += 1
        Next

        ' Set a font for the items
        f.Dispose()
        f = New Font("Courier New", 12, FontStyle.Regular)
        ' Set the Y offset to a value which includes also a blank line between the
        ' Header and the items
        Dim stp2 As Printing.PageSettings
        stp2 = Pd.DefaultPageSettings
        stp2 = Nothing

        '(h + l) 
        y = y + (h + l)
        w = Me.ListView1.Items.Count - 1
        ' Starting at CurrRow lets a continuation page resume at the first row not yet printed.
        For n = CurrRow To w
            ' When fewer than two row heights remain, the next row index is saved and HasMorePages
            ' requests another page. That page redraws the header and resumes the table at row n.
            If (y + h + h) > e.PageBounds.Height Then
                CurrRow = n
                e.HasMorePages = True
                Exit For
            End If
            ' Reset the spacer
            s = 0
            ' Reset the height
            h = 0
            ' Reset the loop counter
            d = 0

            ' Subitems are matched to columns by position through d. The row advances by the
            ' tallest cell measured at its column width.
            For Each si In Me.ListView1.Items(n).SubItems
                h = CInt(Math.Max(CSng(h), g.MeasureString(si.Text, f, si2(d)).Height))
                Dim r As New System.Drawing.RectangleF()
                r.Y = y
                ' X and Width properties are set here  
                r.X = xi(d)
                r.Width = si2(d)
                r.Height = h
                If r.Width > 0 Then g.DrawString(si.Text, f, b, r, pf.MidLeft)

                ' Increment the value of the loop
                d += 1
            Next
            ' Y offset
            y = y + (h + l)
        Next

        ' One less than the grid's row count. Below, this is capped at 3 and rows 1 upward are
        ' printed, so 6 rows give entries at indexes 1, 2 and 3.
        Dim histrowcount As Integer = Me.DGVHistory.RowCount - 1

        Dim Slines As Integer
        ' Set a font for the items
        s = 10
        MyFont.Dispose()
        MyFont = New Font("Courier New", 12, FontStyle.Bold)
        e.Graphics.DrawString("Title", MyFont, Brushes.Black, s, y)
        ' Set a font for the items
        MyFont.Dispose()
        MyFont = New Font("Courier New", 10, FontStyle.Regular)
        y = y + 20
        s = 500
        ' The current row's Title is indented by four spaces and drawn at the left edge.
        Dim txt As String = "    " & Me.DGVHistory.Item("Title", Me.DGVHistory.CurrentRow.Index).Value
        e.Graphics.DrawString(txt, MyFont, Brushes.Black, 1, y)
        Slines = GetCharCount(txt, vbLf)

        y = y + 30

        s = 10
        y = y + 20
        ' Set a font for the items
        MyFont.Dispose()
        MyFont = New Font("Courier New", 12, FontStyle.Bold)
        e.Graphics.DrawString("Description", MyFont, Brushes.Black, s, y)
        ' Set a font for the items
        MyFont.Dispose()
        MyFont = New Font("Courier New", 10, FontStyle.Regular)
        y = y + 30
        ' Appending "" turns an empty cell into an empty string before drawing.
        txt = Me.DGVHistory.Item("Description", Me.DGVHistory.CurrentRow.Index).Value & ""
        e.Graphics.DrawString(txt, MyFont, Brushes.Black, 1, y)
        Slines = GetCharCount(txt, vbLf)
        ' Space grows by 18 per line feed in the description. Three line feeds advance y by 30 +
        ' 54 = 84.
        y = y + 30 + (Slines * 18)

        e.Graphics.DrawLine(Pens.Black, 0, y, e.PageBounds.Width, y)

        ' Spacer line next to History list
        s = 10
        y = y + 20
        ' Set a font for the items
        MyFont.Dispose()
        MyFont = New Font("Courier New", 12, FontStyle.Bold)
        e.Graphics.DrawString("History List (Last 3)", MyFont, Brushes.Black, s, y)

        'Limit to last 3 entries
        If histrowcount > 3 Then histrowcount = 3

        MyFont.Dispose()
        MyFont = New Font("Courier New", 10, FontStyle.Regular)

        ' A count of 0 prints a placeholder line instead of entries.
        If histrowcount = 0 Then
            y = y + 18
            e.Graphics.DrawString("No records available", MyFont, Brushes.Black, 1, y)
            y = y + 18
        Else
            ' Each entry takes three 18-point steps, then 20 plus 20 per CR-LF pair in its
            ' description. The loop stops early once fewer than 200 units remain above the page
            ' bottom.
            For n = 1 To histrowcount
                y = y + 18
                e.Graphics.DrawString("Visit Date:   " & Me.DGVHistory.Item("VisitDate", n).Value & ", " & Me.DGVHistory.Item("VisitTime", n).Value, MyFont, Brushes.Black, 1, y)
                y = y + 18
                e.Graphics.DrawString("Title:   " & Me.DGVHistory.Item("Title", n).Value, MyFont, Brushes.Black, 1, y)
                y = y + 18
                txt = Me.DGVHistory.Item("Description", n).Value & ""
                e.Graphics.DrawString("Description:   " & txt, MyFont, Brushes.Black, 1, y)
                Slines = GetCharCount(txt, vbNewLine)
                y = y + 20 + (Slines * 20)
                If y + 200 > e.PageBounds.Height Then Exit For
            Next
        End If

        'Don't print these 2 on address list - only available on current notes
        If mPrintAll Then

        Else
            ' This block runs only when mPrintAll is False. It adds the notes, the further-actions
            ' header and the ruled work area.
            y = y + 20
            MyFont.Dispose()
            MyFont = New Font("Courier New", 12, FontStyle.Bold)
            e.Graphics.DrawString("Notes", MyFont, Brushes.Black, s, y)
            y = y + 18
            MyFont.Dispose()
            MyFont = New Font("Courier New", 12, FontStyle.Regular)
            If Len(TbNotes.Text) > 0 Then
                e.Graphics.DrawString(TbNotes.Text, MyFont, Brushes.Black, 1, y)
            Else
                e.Graphics.DrawString("No notes available", MyFont, Brushes.Black, 1, y)
            End If

            y = y + 40
            MyFont.Dispose()
            MyFont = New Font("Courier New", 12, FontStyle.Bold)
            e.Graphics.DrawString("Further actions", MyFont, Brushes.Black, s, y)
            MyFont.Dispose()
            MyFont = New Font("Courier New", 12, FontStyle.Regular)
            ' The workshop and status tick line is printed only when gs_User equals one specific
            ' user name.
            If gs_User = "Morgan" Then
                y = y + 40
                ln2print = "Workshop: Yes  No  |  Status: Started  Progressing  Waiting  Complete"
                e.Graphics.DrawString(ln2print, MyFont, Brushes.Black, 1, y)
            End If

            y = y + 40
            e.Graphics.DrawLine(Pens.Black, 0, y, e.PageBounds.Width, y)
            y = y + 20
            MyFont.Dispose()
            MyFont = New Font("Courier New", 12, FontStyle.Bold)
            e.Graphics.DrawString("Work carried out", MyFont, Brushes.Black, s, y)
            MyFont.Dispose()
            MyFont = New Font("Courier New", 12, FontStyle.Regular)
            y = y + 20
            ' Two blank ruled lines, 40 apart, leave room for handwritten notes on the work
            ' carried out.
            For nl = 1 To 2
                y = y + 40
                e.Graphics.DrawLine(Pens.Black, 0, y, e.PageBounds.Width, y)
            Next
        End If
        y = y + 40
        MyFont.Dispose()
        MyFont = New Font("Courier New", 9, FontStyle.Bold)
        ' A small blue footer line closes every page.
        e.Graphics.DrawString("Printed by ServiceAdmin software (www.software-vendor.example)", MyFont, Brushes.Blue, s, y)
        ' Both the last footer font and the last table font are released. Earlier fonts were each
        ' disposed just before being replaced.
        MyFont.Dispose()
        f.Dispose()

    End Sub

End Class
