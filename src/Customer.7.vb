' Event handlers for the Customer form. They move the form between edit states through SetMode and
' m_Editstate: typing in a field while the state is 0 switches it to 11, and leaving or pressing
' Enter asks the user whether to write that one column to the Customer row chosen by gl_CUId, then
' returns to 0. State 1 is the new-record path, where confirming the surname runs GetDuplicates
' and declining closes the form. The grid handlers colour rows after each binding and copy the
' selected invoice, payment flag or history id into shared variables before opening the Invoice or
' History forms.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Runtime.InteropServices


Partial Public Class Customer
    Inherits System.Windows.Forms.Form

    Private Sub CmbFirstName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbFirstName.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    ''' <summary>
    ''' While the state is 0 any key, Enter included, only switches to edit mode. Enter moves on to
    ''' the surname box only once the state is already non-zero.
    ''' </summary>
    Private Sub CmbFirstName_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbFirstName.KeyDown
        If m_Editstate = 0 Then
            SetMode(11)
        Else
            If e.KeyCode = Keys.Enter Then
                CmbLastName.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any key release, arrows and Tab included, sets Tag to True. Tag is the changed-flag that the
    ''' Leave handler checks before asking anything.
    ''' </summary>
    Private Sub CmbFirstName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbFirstName.KeyUp
        If m_Editstate = 0 Then
            SetMode(11)
        End If
        CmbFirstName.Tag = True
    End Sub

    Private Sub CmbFirstName_Leave(sender As Object, e As EventArgs) Handles CmbFirstName.Leave
        Dim lc_Sql As String
        ' The user is asked only in edit state 11 and only when Tag was set. Tag is cleared and
        ' the state returns to 0 whether the answer is Yes or No, so the next Leave stays silent
        ' until another key is released.
        If m_Editstate = 11 And CmbFirstName.Tag = True Then
            If MessageBox.Show("Update First Name?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The query selects the one Customer row whose CUId equals gl_CUId. SetField
                ' receives that query, the column name and the new text.
                lc_Sql = "SELECT * FROM Customer WHERE CUId = " & gl_CUId
                SetField(lc_Sql, "FirstName", CmbFirstName.Text, False, False)
            End If
            CmbFirstName.Tag = False
            SetMode(0)
        End If
    End Sub

    Private Sub CmbFirstName_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles CmbFirstName.MouseUp
        ' gc_Action is set to True when the caret sits at the very start of the text and False
        ' otherwise. The other MouseUp handlers repeat this pattern for their own boxes.
        If CmbFirstName.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
    End Sub

    Private Sub CmbLastName_Enter(ByVal sender As Object, e As EventArgs) Handles CmbLastName.Enter
        If Len(CmbLastName.Text) = 0 Then
            gc_Action = True
        End If
    End Sub

    Private Sub CmbLastName_KeyPress(ByVal Sender As Object, ByVal e As KeyPressEventArgs) Handles CmbLastName.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub CmbLastName_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbLastName.KeyDown
        Dim lc_Sql As String

        ' Key code 13 is Enter. With an empty surname the Return skips the SetMode(0) at the end,
        ' so the form keeps its current state and focus until a surname is typed.
        If e.KeyCode = 13 Then
            If Len(CmbLastName.Text) = 0 Then
                ErrorProvider1.SetError(CmbLastName, "Surname required - please enter Surname or Company Manager's Name")
                CmbLastName.Focus()
                Return
            Else
                ' In state 11 the surname is written to the existing row. In state 1 the Enter key
                ' decides whether the new record is kept.
                If m_Editstate = 11 Then
                    If MessageBox.Show("Update Surname?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        lc_Sql = "SELECT * FROM Customer WHERE CUId = " & gl_CUId
                        SetField(lc_Sql, "LastName", CmbLastName.Text, False, False)
                    End If
                ElseIf m_Editstate = 1 Then
                    If MessageBox.Show("Save new record?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        GetDuplicates()
                    Else
                        ' Declining abandons the new record: the state is reset, a message is
                        ' shown and the form is closed.
                        SetMode(0)
                        AutohideMsg("Abandoning new record and closing Form", 0)
                        Me.Close()
                    End If
                End If
            End If
            ' This runs after every non-empty Enter, including after Me.Close in the abandon
            ' branch.
            SetMode(0)
        End If
    End Sub

    Private Sub CmbLastName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbLastName.KeyUp
        ' Enter is excluded because KeyDown has just reset the state to 0 on that key. Without
        ' this check, releasing Enter would put the form straight back into edit mode.
        If m_Editstate = 0 And e.KeyCode <> Keys.Enter Then
            SetMode(11)
        End If
    End Sub

    Private Sub CmbLastName_Leave(ByVal sender As Object, e As EventArgs) Handles CmbLastName.Leave
        Dim lc_Sql As String

        ' This mirrors the Enter handling, but a Yes to saving also enables TabControl1 and sends
        ' focus to TbAddress1. If Enter already reset the state to 0, leaving only checks that the
        ' surname is not empty.
        If Len(CmbLastName.Text) = 0 Then
            ErrorProvider1.SetError(CmbLastName, "Surname is required - please enter Surname or Company Contact Name")
            CmbLastName.Focus()
        Else
            ' m_Editstate is shared by the whole form and the surname has no changed-flag. Leaving
            ' this box in state 11 therefore asks about the surname even when another field was
            ' the one edited.
            If m_Editstate = 11 Then
                If MessageBox.Show("Update Surname?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    lc_Sql = "SELECT * FROM Customer WHERE CUId = " & gl_CUId
                    SetField(lc_Sql, "LastName", CmbLastName.Text, False, False)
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

    Private Sub CmbLastName_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles CmbLastName.MouseUp
        If CmbLastName.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
    End Sub

    Private Sub CmbTitle_Enter(ByVal sender As Object, e As EventArgs) Handles CmbTitle.Enter
        ' When TbParameter1 holds 0, as set before a Customer or History form is shown, entering
        ' the title resets the edit state to 0. The comparison relies on converting the text box
        ' value to a number.
        If TbParameter1.Text = 0 Then m_Editstate = 0
        If Len(CmbTitle.Text) = 0 Then
            gc_Action = True
        End If
    End Sub

    Private Sub CmbTitle_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbTitle.KeyDown
        If e.KeyCode = 13 Then CmbFirstName.Focus()
    End Sub

    Private Sub CmbTitle_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbTitle.KeyUp
        If m_Editstate = 0 Then
            SetMode(11)
        End If
    End Sub

    Private Sub CmbTitle_Leave(ByVal sender As Object, e As EventArgs) Handles CmbTitle.Leave
        Dim lc_Sql As String

        ' Like the surname, the title has no changed-flag, so any state 11 leads to the prompt
        ' when focus leaves this box.
        If m_Editstate = 11 Then
            If MessageBox.Show("Update Title?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                lc_Sql = "SELECT * FROM Customer WHERE CUId = " & gl_CUId
                SetField(lc_Sql, "Title", CmbTitle.Text, False, False)
            End If
            SetMode(0)
        End If
    End Sub

    Private Sub CmbTitle_MouseClick(ByVal sender As Object, e As MouseEventArgs) Handles CmbTitle.MouseClick
        ' A click alone is enough to enter edit mode, even if the title is never changed.
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub CmbTitle_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles CmbTitle.MouseUp
        If CmbTitle.SelectionStart = 0 Then
            gc_Action = True
        Else
            gc_Action = False
        End If
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub DGVDocs_DoubleClick(ByVal sender As Object, e As EventArgs) Handles DGVDocs.DoubleClick
        Dim lc_Uri As String

        ' Nothing happens unless the grid has a selected cell and a current row.
        If DGVDocs.SelectedCells.Count <> 0 AndAlso DGVDocs.CurrentRow IsNot Nothing Then
            ' The path is the folder box plus a backslash plus the file name in column 1. For
            ' example, "C:\Docs" and "a.pdf" give "C:\Docs\a.pdf".
            lc_Uri = TbDocsPath.Text & "\" & DGVDocs.CurrentRow.Cells(1).Value
            ' Process.Start opens the file with the program registered for its type. Any failure
            ' is reported with a message box instead of being raised.
            If TbDocsPath.Text <> Nothing Then
                Try
                    System.Diagnostics.Process.Start(lc_Uri)
                Catch

                    MessageBox.Show("There was an error loading your file", "File Error")
                End Try

            Else
                Try
                    ' With no folder set, the value of the current cell is started on its own,
                    ' wrapped in double quotes so that names with spaces stay one argument.
                    System.Diagnostics.Process.Start(Chr(34) & DGVDocs.CurrentCell.Value & Chr(34))
                Catch
                    MessageBox.Show("No application is set up for this file. Please go to option settings and choose an editor for this file.", "No Default Application")
                End Try
            End If
        End If
    End Sub

    Private Sub DGVHistory_DataBindingComplete(ByVal sender As System.Object, e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DGVHistory.DataBindingComplete
        Dim lnTotalRows As Integer
        Dim lnCount As Integer

        ' When the grid is empty, lnTotalRows is -1 and the loop body never runs.
        lnTotalRows = DGVHistory.Rows.Count - 1
        For lnCount = 0 To lnTotalRows
            ' A flagged row is goldenrod even when its visit date is today. Only unflagged rows
            ' get the pink "today" or the green default colour.
            If DGVHistory.Rows(lnCount).Cells("Flag").Value = True Then
                DGVHistory.Rows(lnCount).DefaultCellStyle.BackColor = Color.Goldenrod
            ElseIf DGVHistory.Rows(lnCount).Cells("VisitDate").Value = Today Then
                DGVHistory.Rows(lnCount).DefaultCellStyle.BackColor = Color.LightPink
            Else
                DGVHistory.Rows(lnCount).DefaultCellStyle.BackColor = Color.PaleGreen
            End If
        Next
    End Sub

    ' The cell mouse events are joined too, as Mono's grid raises no row-header mouse events.
    Private Sub DGVHistory_RowHeaderMouseClick(ByVal sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVHistory.RowHeaderMouseClick, DGVHistory.CellMouseClick
        Dim lnRowIndex As Integer
        ' The id comes from CurrentRow, not from e.RowIndex. A single click stores HistoryId in
        ' gl_HistoryID, and that click event is raised before the double-click handler opens the
        ' History form.
        lnRowIndex = DGVHistory.CurrentRow.Index
        gl_HistoryID = CInt(DGVHistory.Item("HistoryId", lnRowIndex).Value)
    End Sub

    Private Sub DGVHistory_RowHeaderMouseDoubleClick(ByVal sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVHistory.RowHeaderMouseDoubleClick, DGVHistory.CellMouseDoubleClick
        ' The History form is given the parameter 0, this form as its Opener and Main as its MDI
        ' parent before it is shown.
        History.TbParameter1.Text = 0
        History.Opener = Me
        History.MdiParent = Main
        History.Show()
    End Sub

    Private Sub DGVInvoice_CellMouseUp(ByVal sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVInvoice.CellMouseUp
        ' On any error, such as a missing current cell, the handler jumps to ExitHere and does
        ' nothing.
        On Error GoTo ExitHere
        ' Only a click in column 7 (Paid) toggles payment. Gb_Paid is set to the inverse of the row's
        ' Paid value, because it holds the state being applied.
        If DGVInvoice.CurrentCell.ColumnIndex = 7 Then
            ' Here the invoice number is captured only for a click in the Paid column, unlike the
            ' quote grid, which captures it for any cell.
            gl_InvoiceId = DGVInvoice.Item("InvNo", DGVInvoice.CurrentRow.Index).Value
            If DGVInvoice.Item("Paid", DGVInvoice.CurrentRow.Index).Value = True Then
                Gb_Paid = False
                SetPayment(False)
            Else
                Gb_Paid = True
                SetPayment(True)
            End If
        End If
ExitHere:
    End Sub

    Private Sub DGVInvoice_DataBindingComplete(ByVal sender As Object, e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DGVInvoice.DataBindingComplete
        ' Formats the Invoice Grid

        Dim lnTotalRows, lnCount As Integer
        Dim lc_Type As String
        ' On Error Resume Next lets a row whose cells cannot be read skip the failing statement
        ' without stopping the colouring of later rows.
        On Error Resume Next
        lnTotalRows = DGVInvoice.Rows.Count - 1
        For lnCount = 0 To lnTotalRows
            ' Appending an empty string turns a null title into "", so the Len and "Quote" tests
            ' below never meet a DBNull.
            lc_Type = DGVInvoice.Rows(lnCount).Cells("InvTitle").Value & ""
            If Len(lc_Type) = 0 Then Me.Text = "False"
            ' Paid rows are green whatever their title. Unpaid quotes are yellow and every other
            ' unpaid row is pink.
            If DGVInvoice.Rows(lnCount).Cells("Paid").Value = True Then
                DGVInvoice.Rows(lnCount).DefaultCellStyle.BackColor = Color.PaleGreen
            Else
                If lc_Type = "Quote" Then
                    DGVInvoice.Rows(lnCount).DefaultCellStyle.BackColor = Color.Yellow
                Else
                    DGVInvoice.Rows(lnCount).DefaultCellStyle.BackColor = Color.LightPink
                End If
            End If
        Next
    End Sub

    Private Sub DGVInvoice_DoubleClick(ByVal sender As Object, e As EventArgs) Handles DGVInvoice.DoubleClick
        gl_InvoiceId = DGVInvoice.Item("InvNo", DGVInvoice.CurrentRow.Index).Value
        ' The row's invoice number and Paid value are stored in shared variables before the
        ' Invoice form is opened in "Invoice" mode.
        Gb_Paid = DGVInvoice.Item("Paid", DGVInvoice.CurrentRow.Index).Value
        InvoiceFormOpen("Invoice")
    End Sub

    Private Sub DGVQuote_CellMouseUp(ByVal sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVQuote.CellMouseUp
        On Error GoTo ExitHere

        ' The invoice number is captured on every cell click in this grid. The Paid column, at
        ' index 7, also toggles the payment state, as in the invoice grid.
        gl_InvoiceId = DGVQuote.Item("InvNo", DGVQuote.CurrentRow.Index).Value
        If DGVQuote.CurrentCell.ColumnIndex = 7 Then
            If DGVQuote.Item("Paid", DGVQuote.CurrentRow.Index).Value = True Then
                Gb_Paid = False
                SetPayment(False)
            Else
                Gb_Paid = True
                SetPayment(True)
            End If
        End If
ExitHere:
    End Sub

    Private Sub DGVQuote_DataBindingComplete(ByVal sender As System.Object, e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DGVQuote.DataBindingComplete
        ' Formats the Quote Grid

        Dim lnTotalRows As Integer
        Dim lnCount As Integer
        Dim lc_Type As String
        ' The quote grid is coloured by title alone: "Quote" rows are yellow and all others pink,
        ' with no check of the Paid value.
        lnTotalRows = DGVQuote.Rows.Count - 1
        For lnCount = 0 To lnTotalRows
            lc_Type = DGVQuote.Rows(lnCount).Cells("InvTitle").Value & ""
            If lc_Type = "Quote" Then
                DGVQuote.Rows(lnCount).DefaultCellStyle.BackColor = Color.Yellow
            Else
                DGVQuote.Rows(lnCount).DefaultCellStyle.BackColor = Color.LightPink
            End If
        Next
    End Sub

    Private Sub DGVQuote_DoubleClick(ByVal sender As Object, e As EventArgs) Handles DGVQuote.DoubleClick
        gl_InvoiceId = DGVQuote.Item("InvNo", DGVQuote.CurrentRow.Index).Value
        Gb_Paid = DGVQuote.Item("Paid", DGVQuote.CurrentRow.Index).Value

        InvoiceFormOpen("Quote")
    End Sub

    Private Sub DGVQuote_RowHeaderMouseClick(ByVal sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVQuote.RowHeaderMouseClick
        Dim lnRowIndex As Integer
        lnRowIndex = DGVQuote.CurrentRow.Index
        gl_InvoiceId = CInt(DGVQuote.Item("InvNo", lnRowIndex).Value)
    End Sub

    Private Sub DGVPayment_CellMouseClick(ByVal sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVPayment.CellMouseClick
        ' The clicked row's balance is copied into the payment box with two decimals. For example,
        ' 5 becomes "5.00" and 0.5 becomes ".50", because "##" forces no leading digit.
        TbPayment.Text = Format(DGVPayment.CurrentRow.Cells("Balance").Value, "##.00")
    End Sub

    Private Sub DGVPayment_DataBindingComplete(ByVal sender As System.Object, e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DGVPayment.DataBindingComplete
        ' Formats the Payment Grid

        Dim lnTotalRows As Integer
        Dim lnCount As Integer
        On Error Resume Next
        ' With RbFilter1 checked (unpaid view), rows are coloured by due date: due after today is
        ' green, and today or earlier is pink. Otherwise a zero balance is green and anything else
        ' is pink.
        If RbFilter1.Checked = True Then
            lnTotalRows = DGVPayment.Rows.Count - 1
            For lnCount = 0 To lnTotalRows
                If DGVPayment.Rows(lnCount).Cells("DateDue").Value > Today Then
                    DGVPayment.Rows(lnCount).DefaultCellStyle.BackColor = Color.PaleGreen
                Else
                    DGVPayment.Rows(lnCount).DefaultCellStyle.BackColor = Color.LightPink
                End If
            Next
        Else
            lnTotalRows = DGVPayment.Rows.Count - 1
            For lnCount = 0 To lnTotalRows
                If DGVPayment.Rows(lnCount).Cells("Balance").Value = 0 Then
                    DGVPayment.Rows(lnCount).DefaultCellStyle.BackColor = Color.PaleGreen
                Else
                    DGVPayment.Rows(lnCount).DefaultCellStyle.BackColor = Color.LightPink
                End If
            Next
        End If
    End Sub

    Private Sub DGVPayment_DoubleClick(ByVal sender As Object, e As EventArgs) Handles DGVPayment.DoubleClick
        gl_InvoiceId = DGVPayment.Item("InvNo", DGVPayment.CurrentRow.Index).Value
        InvoiceFormOpen("Payment")
    End Sub

    Private Sub DGVPayment_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVPayment.RowEnter
    End Sub

    Private Sub DtpLastContact_ValueChanged(sender As Object, e As EventArgs) Handles DtpLastContact.ValueChanged
        DtpLastContact.CustomFormat = "dd/MM/yyyy"
        If m_Editstate = 0 Then
            SetMode(11)
        End If
    End Sub

    Private Sub LbDuplicate_DoubleClick(ByVal sender As Object, e As EventArgs) Handles LbDuplicate.DoubleClick
        Dim lc_Selectedcustomer As String
        Dim lnPosition As Integer

        If LbDuplicate.SelectedItem Is Nothing Then Exit Sub
        lc_Selectedcustomer = LbDuplicate.SelectedItem
        ' The list item is expected to end in "(id)". For example, "Smith John (42)" loses its
        ' last character to give "Smith John (42", the first "(" is found at index 11, and Right
        ' keeps the last 14 - 12 = 2 characters, "42". If the name itself contains "(", the first
        ' one found is used.
        lc_Selectedcustomer = Strings.Left(lc_Selectedcustomer, Len(lc_Selectedcustomer) - 1)
        lnPosition = lc_Selectedcustomer.IndexOf("(")
        lc_Selectedcustomer = Strings.Right(lc_Selectedcustomer, Len(lc_Selectedcustomer) - (lnPosition + 1))

        ' Val reads the leading digits, so a non-numeric tail yields 0.
        gl_CUId = Val(lc_Selectedcustomer)
        ' A fresh Customer form is opened for the chosen id with parameter 0 as an MDI child of
        ' Main, and this form then closes itself.
        Dim newInstance As Customer = New Customer
        newInstance.TbParameter1.Text = 0
        newInstance.MdiParent = Main
        newInstance.BringToFront()
        newInstance.Show()
        Me.Close()
    End Sub

    Private Sub RbFilter1_Click(ByVal sender As Object, e As EventArgs) Handles RbFilter1.Click
        ' The grid is refilled and the legend text is updated to match the colouring rule that
        ' DGVPayment_DataBindingComplete applies for the chosen filter.
        PaymentGridFill()
        LblUnpaidStatus.Text = "Viewing unpaid invoice(s)"
        LblPink.Text = "Lines in pink are overdue"
    End Sub

    Private Sub RbFilter2_Click(ByVal sender As Object, e As EventArgs) Handles RbFilter2.Click
        PaymentGridFill()
        LblUnpaidStatus.Text = "Viewing all invoices"
        LblPink.Text = "Lines in pink are unpaid"
    End Sub

    Private Sub TbAddress1_Enter(ByVal sender As Object, e As EventArgs) Handles TbAddress1.Enter
        If Len(TbAddress1.Text) = 0 Then
            gc_Action = True
        End If
    End Sub

    Private Sub TbAddress1_keypress(ByVal Sender As Object, ByVal e As KeyPressEventArgs) Handles TbAddress1.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub TbAddress1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbAddress1.KeyUp
        ' Edit mode is entered only when the first address line already has text, so keys pressed
        ' in an empty box leave the state at 0.
        If m_Editstate = 0 And Len(TbAddress1.Text) > 0 Then
            SetMode(11)
        End If
    End Sub

    Private Sub TbAddress1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TbAddress1.MouseUp
        If m_Editstate = 0 And Len(TbAddress1.Text) > 0 Then
            SetMode(11)
        End If
    End Sub

    Private Sub TbAddress2_Enter(sender As Object, e As EventArgs) Handles TbAddress2.Enter
        If Len(TbAddress2.Text) = 0 Then
            gc_Action = True
        End If
    End Sub

    Private Sub TbAddress2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbAddress2.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub

    Private Sub TbAddress3_Enter(ByVal sender As Object, e As EventArgs) Handles TbAddress3.Enter
        If Len(TbAddress3.Text) = 0 Then gc_Action = True
    End Sub

    Private Sub TbAddress3_KeyPress(ByVal Sender As Object, ByVal e As KeyPressEventArgs) Handles TbAddress3.KeyPress
        e.KeyChar = GetChar(e.KeyChar)
    End Sub
    Private Sub TbCAddress1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbCAddress1.KeyUp
        If e.KeyCode = Keys.Back Then ae = True
        If ae = False Then
            ' Setting Text moves the caret to the start, so it is put back at the end to let
            ' typing continue. AddressMode is called after every key release in these boxes.
            TbCAddress1.Text = AutoCaps(TbCAddress1.Text)
            TbCAddress1.SelectionStart = Len(TbCAddress1.Text)
        End If
        AddressMode()
    End Sub

    Private Sub TbCAddress2_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbCAddress2.KeyUp
        If e.KeyCode = Keys.Back Then af = True
        If af = False Then
            TbCAddress2.Text = AutoCaps(TbCAddress2.Text)
            TbCAddress2.SelectionStart = Len(TbCAddress2.Text)
        End If
        AddressMode()
    End Sub

    Private Sub TbCAddress3_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbCAddress3.KeyUp
        If e.KeyCode = Keys.Back Then ag = True
        If ag = False Then
            TbCAddress3.Text = AutoCaps(TbCAddress3.Text)
            TbCAddress3.SelectionStart = Len(TbCAddress3.Text)
        End If
        AddressMode()
    End Sub
    Private Sub TbCEmail_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbCEmail.KeyUp
        AddressMode()
    End Sub

    Private Sub TbCentreRef_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbCentreRef.KeyUp
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub TbCMobile_KeyPress(ByVal sender As Object, e As KeyPressEventArgs) Handles TbCMobile.KeyPress
        ' Digits, Backspace and Space pass through; the empty first branch lets digits reach the
        ' box. Any other character is swallowed by setting Handled.
        If IsNumeric(e.KeyChar) Then
        ElseIf e.KeyChar = vbBack Then
            Exit Sub
        ElseIf e.KeyChar = Chr(Keys.Space) Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TbCMobile_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbCMobile.KeyUp
        AddressMode()
    End Sub

    Private Sub TbCompany_Enter(sender As Object, e As EventArgs) Handles TbCompany.Enter
        ' The changed-flag is cleared on entry, so only keys released in this visit can trigger
        ' the update prompt.
        TbCompany.Tag = False
    End Sub

    Private Sub TbCompany_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbCompany.KeyDown
        Dim lc_Sql As String
        If e.KeyCode = Keys.Enter Then
            If m_Editstate = 11 And TbCompany.Tag = True Then
                If MessageBox.Show("Update Company?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    lc_Sql = "SELECT * FROM Customer WHERE CUId = " & gl_CUId
                    SetField(lc_Sql, "Company", TbCompany.Text, False, False)
                End If
            End If
            ' Tag is cleared after the Enter path so that the Leave caused by the focus move to
            ' TbAddress1 does not ask the same question a second time.
            TbCompany.Tag = False
            SetMode(0)
            TbAddress1.Focus()
        End If
    End Sub

    Private Sub TbCompany_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbCompany.KeyUp
        If e.KeyCode = Keys.Back Then
            ah = True
        End If
        If ah = False Then
            TbCompany.Text = AutoCaps(TbCompany.Text)
            TbCompany.SelectionStart = Len(TbCompany.Text)
        End If
        If m_Editstate = 0 Then
            SetMode(11)
        End If
        TbCompany.Tag = True
    End Sub

    Private Sub TbCompany_Leave(ByVal sender As Object, e As EventArgs) Handles TbCompany.Leave
        Dim lc_Sql As String
        ' The same prompt as on Enter. Here SetMode(0) runs on every leave, even when nothing was
        ' edited.
        If m_Editstate = 11 And TbCompany.Tag = True Then
            If MessageBox.Show("Update Company?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                lc_Sql = "SELECT * FROM Customer WHERE CUId = " & gl_CUId
                SetField(lc_Sql, "Company", TbCompany.Text, False, False)
            End If
        End If
        TbCompany.Tag = False
        SetMode(0)
    End Sub

    Private Sub TbCPhone_KeyPress(ByVal sender As Object, e As KeyPressEventArgs) Handles TbCPhone.KeyPress
        If IsNumeric(e.KeyChar) Then
        ElseIf e.KeyChar = vbBack Then
            Exit Sub
        ElseIf e.KeyChar = Chr(Keys.Space) Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TbCPhone_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbCPhone.KeyUp
        AddressMode()
    End Sub


    Private Sub TbCPostcode_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbCPostcode.KeyUp
        ' The postcode is uppercased on each key release, and the caret is returned to the end
        ' after Text is replaced.
        TbCPostcode.Text = UCase(TbCPostcode.Text)
        TbCPostcode.SelectionStart = Len(TbCPostcode.Text)
        AddressMode()
    End Sub

    Private Sub TbDocsPath_Enter(ByVal sender As Object, e As EventArgs) Handles TbDocsPath.Enter
        ' m_DataChanged is cleared on entry and set by any text change, so the Leave handler asks
        ' only when the path was edited during this visit.
        m_DataChanged = False
    End Sub
    Private Sub TbDocsPath_TextChanged(ByVal sender As Object, e As EventArgs) Handles TbDocsPath.TextChanged
        m_DataChanged = True
    End Sub
    Private Sub TbDocsPath_Leave(ByVal sender As Object, e As EventArgs) Handles TbDocsPath.Leave
        Dim lc_sql As String

        ' This query selects just the FolderPath and CuID columns of the current customer row.
        lc_sql = "SELECT [FolderPath], [CuID] FROM Customer WHERE CuID = " & gl_CUId
        If m_DataChanged = True Then
            If MsgBox("Folder path changed - update?", vbYesNo, "Question") = MsgBoxResult.Yes Then
                m_DocsPath = TbDocsPath.Text
                ' The new path is written to the database only when SetDocsPath(True) succeeds.
                ' Otherwise the user sees "Operation cancelled" and m_DocsPath keeps the typed
                ' text.
                If SetDocsPath(True) Then
                    SetField(lc_sql, "FolderPath", m_DocsPath, False, False)
                    DGVDocs.Refresh()
                    TabControl1.SelectedIndex = 0
                    AutohideMsg("Operation completed", 0)
                Else
                    AutohideMsg("Operation cancelled", 0)
                End If
            End If
        End If
    End Sub
    Private Sub TbEmail_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbEmail.KeyUp
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub TbEmail_Leave(ByVal sender As Object, e As EventArgs) Handles TbEmail.Leave
        ' If the check passes, the format warning is hidden. An empty box that fails the check
        ' leaves the warning panel as it was.
        If IsRegexMatch(TbEmail.Text, 3) Then
            GbFormat.Visible = False
        Else
            If Len(TbEmail.Text) > 0 Then
                GbFormat.Visible = True
                LblMatch1.Text = "email entry format looks wrong"
            End If
        End If
    End Sub

    Private Sub TbMobile_KeyPress(ByVal sender As Object, e As KeyPressEventArgs) Handles TbMobile.KeyPress
        If IsNumeric(e.KeyChar) Then
        ElseIf e.KeyChar = vbBack Then
            Exit Sub
        ElseIf e.KeyChar = Chr(Keys.Space) Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TbMobile_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TbMobile.KeyUp
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub TbMobile_Leave(ByVal sender As Object, e As EventArgs) Handles TbMobile.Leave
        ' This is the same pattern as the email check, with its own pattern number and message.
        If IsRegexMatch(TbMobile.Text, 2) Then
            GbFormat.Visible = False
        Else
            If Len(TbMobile.Text) > 0 Then
                GbFormat.Visible = True
                LblMatch1.Text = "Mobile entry format looks wrong"
            End If
        End If
    End Sub

    Private Sub TbNotes_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNotes.KeyUp
        If m_Editstate = 0 Then SetMode(11)
    End Sub

    Private Sub TbNotes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TbNotes.MouseUp
        Dim lc_Temp As String
        ' This adds date and UserID to notes when Ctrl and click are pressed together
        If My.Computer.Keyboard.CtrlKeyDown = True Then
            ' The stamp holds today's date and the UserID read from the current user's registry
            ' key, which becomes empty when the value is missing. It is put on its own line above
            ' the existing notes.
            lc_Temp = Today & " - " & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "UserID", "") & ":  "
            TbNotes.SelectionStart = 0
            TbNotes.Text = lc_Temp & vbNewLine & TbNotes.Text
            TbNotes.Tag = True
            ' The caret is placed at the end of the stamp text, before the line break, and Tag
            ' marks the notes as changed.
            TbNotes.SelectionStart = Len(lc_Temp)
        End If
        If m_Editstate = 0 Then SetMode(11)
    End Sub

End Class
