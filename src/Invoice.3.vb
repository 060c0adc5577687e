' Runs the invoice form's interaction logic. It handles editing of the line-item grid and drives
' two autocomplete panels from what the user types. It keeps the Other and Payments totals in step
' with the stored invoice record, and it prints address labels or a direct header. The grid events
' share form-level state: mRowsLocked marks an active cell edit, mCellContent buffers the
' description text being typed, m_LineQty holds the stored quantity, and mMatchFound links a pick
' in the first panel to the second panel opening in the next column. The total boxes write to
' mInvTotals and to the Invoice row through SetField, then refresh with InvTotalsDisplay.
Imports System.ComponentModel
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Util.Store
Imports Google.Apis.Services
Imports Google.Apis.Calendar.v3.Data
Partial Public Class Invoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the four custom-label handlers shows the same rename group box and clears its entry
    ''' box, so the group box caption is the only thing that records which custom slot is being
    ''' renamed.
    ''' </summary>
    Private Sub CustomLabel1ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        GbRename.Visible = True
        GbRename.Text = "Rename Custom 1"
        TbRename.Text = ""
    End Sub

    Private Sub CustomLabel2ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        GbRename.Visible = True
        GbRename.Text = "Rename Custom 2"
        TbRename.Text = ""

    End Sub

    Private Sub CustomLabel3ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        GbRename.Visible = True
        GbRename.Text = "Rename Custom 3"
        TbRename.Text = ""

    End Sub

    Private Sub CustomLabel4ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        GbRename.Visible = True
        GbRename.Text = "Rename Custom 4"
        TbRename.Text = ""

    End Sub



    Private Sub CurrentRowDeleteToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Selected on the current row is true only when the whole row is selected, so a single
        ' highlighted cell is rejected here before the confirmation prompt.
        If Not DgvInvoice.CurrentRow.Selected Then
            AutohideMsg("Please select a complete row to continue", 0)
            Exit Sub
        End If
        Dim Response As MsgBoxResult = MsgBox("Delete current row - are you sure?", MsgBoxStyle.YesNo, "Question")
        If Response = MsgBoxResult.Yes Then
            CurrentRowDelete()
        Else
            AutohideMsg("Action cancelled", 0)
        End If

    End Sub


    Private Sub DgvInvoice_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)
        ' The flag stays set from the start of a cell edit until CellEndEdit clears it.
        mRowsLocked = True
    End Sub

    Private Sub DgvInvoice_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
        ' Setting the WithEvents field to Nothing detaches the KeyDown handler, so keystrokes
        ' outside an edit no longer feed mCellContent.
        EditingTextBox = Nothing
        mRowsLocked = False
    End Sub

    Private Sub DgvInvoice_CellEnter(sender As Object, e As DataGridViewCellEventArgs)
        GbMatching.Visible = False
        GBPMatching.Visible = False
        ' Any failure from here on, such as CInt on a non-numeric invoice number, moves on to the
        ' next statement instead of leaving the handler.
        On Error Resume Next
        With DgvInvoice
            If .Columns(e.ColumnIndex).ReadOnly Then 'attempt to allow running total to be read only
                SendKeys.Send("{TAB}")
                Exit Sub
            End If
            ' Column 2 always shows the one-based line number, so row index 0 shows 1.
            .CurrentRow.Cells(2).Value = .CurrentRow.Index + 1
            m_LineEdit = True
            If DgvInvoice.CurrentCell.ColumnIndex = 3 Then
                gl_InvoiceId = CInt(Me.TbInvoiceNo.Text)
                ' The query selects this line's stored entry, so for invoice 42 and row index 2 it
                ' selects LineNo 3.
                Dim SQL As String = "SELECT * FROM LineEntry WHERE InvNo = " & gl_InvoiceId & " AND LineNo = " & DgvInvoice.CurrentRow.Index + 1
                If .CurrentRow.Cells(3).Value Is DBNull.Value Then
                    m_LineQty = 0
                Else
                    If Len(SQL) > 20 Then
                        ' m_LineQty takes the quantity saved in LineEntry, not the value currently
                        ' shown in the grid.
                        m_LineQty = CInt(GetField(SQL, "Qty", "string", False))
                    End If
                End If
            End If
            If .CurrentCell.ColumnIndex = 4 Then
                If .CurrentRow.Cells(3).Value Is DBNull.Value Then
                    ' Entering column 4 with no quantity defaults the quantity to 1.
                    .CurrentRow.Cells(3).Value = 1
                End If
                ' The buffer is seeded from the cell's existing text so that
                ' Editingtextbox_KeyDown appends to what is already there.
                If .CurrentRow.Cells(4).Value Is DBNull.Value Then
                    mCellContent = ""
                Else
                    If Len(.CurrentRow.Cells(4).Value) > 0 Then
                        mCellContent = .CurrentRow.Cells(4).Value
                    Else
                        mCellContent = ""
                    End If
                End If
            End If
            ' This block runs only after a pick in the first match panel. The picked Desc value
            ' becomes the search text for ShowPMatches, and the flag is reset so the second panel
            ' opens once per pick.
            If .CurrentCell.ColumnIndex = 5 And mMatchFound Then
                If DgvInvoice.CurrentCell.ColumnIndex = 5 Then
                    mCellContent = DgvMatches.CurrentRow.Cells("Desc").Value
                End If
                If Len(mCellContent) > 0 Then
                    GBPMatching.Visible = True
                    ShowPMatches()
                Else
                    GBPMatching.Visible = False
                End If
                mMatchFound = False
            End If
        End With
    End Sub

    Private Sub DgvInvoice_CellValidated(sender As Object, e As DataGridViewCellEventArgs)
        On Error Resume Next
        ' The extension is recalculated only when both Qty and Price hold values.
        If Not DgvInvoice.CurrentRow.Cells("Qty").Value Is DBNull.Value And Not DgvInvoice.CurrentRow.Cells("Price").Value Is DBNull.Value Then
            SetExtension()
        End If
    End Sub

    Private Sub DgvInvoice_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs)
        On Error Resume Next
        ' Every bound row is repainted pale green after each data binding pass.
        For i As Integer = 0 To DgvInvoice.Rows.Count - 1
            DgvInvoice.Rows(i).DefaultCellStyle.BackColor = Color.PaleGreen
        Next
    End Sub

    ''' <summary>
    ''' Holds whichever TextBox the grid is currently using as its editor, so the KeyDown handler
    ''' below follows it.
    ''' </summary>
    Private WithEvents EditingTextBox As TextBox

    Private Sub DgvInvoice_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
        ' TryCast yields Nothing for an editor that is not a TextBox, which leaves no keystroke
        ' handling attached.
        EditingTextBox = TryCast(e.Control, TextBox)
    End Sub

    Private Sub Editingtextbox_KeyDown(sender As Object, e As KeyEventArgs) Handles EditingTextBox.KeyDown
        ' ETB records how far the handler got, so the log and message can name the failing step.
        Dim ETB As String = "ETB is Not Nil"
        Try
            If EditingTextBox IsNot Nothing Then
                ' While the invoice is locked, the last buffered character is dropped and the
                ' method exits without refreshing the matches.
                If CbLock.Checked Then
                    AutohideMsg("Can't edit invoice whilst locked", 0)
                    If Len(mCellContent) > 0 Then
                        mCellContent = Microsoft.VisualBasic.Left(mCellContent, Len(mCellContent) - 1)
                    End If
                    Exit Sub
                End If
                If DgvInvoice.CurrentCell.ColumnIndex = 4 Then
                    If e.KeyCode = Keys.Back Then
                        ETB = "Keys.Back"
                        If Len(mCellContent) > 0 Then
                            mCellContent = Microsoft.VisualBasic.Left(mCellContent, Len(mCellContent) - 1)
                        End If
                    ElseIf e.KeyCode = Keys.Delete Then
                        mCellContent = ""
                        DgvInvoice.CurrentCell.Value = ""
                    ElseIf e.KeyCode = Keys.Space Then    ' I2013/110      'v1.1.0.006
                        mCellContent = mCellContent & " "  ' I2013/110      'v1.1.0.006
                    Else
                        ' KeyCode values below 32, such as Enter (13) and Escape (27), are
                        ' skipped. Other keys append their key name, so Keys.A adds "A" and
                        ' Keys.D5 adds "D5", whatever the shift state.
                        If e.KeyCode > 31 Then
                            mCellContent &= e.KeyCode.ToString
                        End If
                    End If
                    ETB = "DAutofill"
                    ' The description match panel stays visible only while the buffer holds text.
                    If Len(mCellContent) > 0 Then
                        GbMatching.Visible = True
                        ShowDMatches()
                    Else
                        GbMatching.Visible = False
                    End If
                End If
            End If
        Catch ex As Exception
            WriteLogFile("Error in Editingtextbox_KeyDown - " & ETB, 2, 1)
            MessageBox.Show(String.Format("Error: {0}", ex.Message))
            MsgBox("Error in Editingtextbox_KeyDown - " & ETB, MsgBoxStyle.Information, "Ooops")
        End Try
    End Sub

    Private Sub DgvInvoice_RowEnter(sender As Object, e As DataGridViewCellEventArgs)
        ' Entering a new row clears the typing buffer and the per-line totals.
        mCellContent = ""
        LineTotalsClear()
    End Sub
    Private Sub DgvInvoice_RowLeave(sender As Object, e As DataGridViewCellEventArgs)
        On Error Resume Next
        If Not DgvInvoice.CurrentRow.Cells("Qty").Value Is DBNull.Value And Not DgvInvoice.CurrentRow.Cells("Price").Value Is DBNull.Value Then
            SetExtension()
        End If

    End Sub

    Private Sub DgvMatches_Click(sender As Object, e As EventArgs)
        With DgvInvoice
            ' The clicked match is copied into the current grid cell, editing reopens, and the
            ' subtotal is recalculated. mMatchFound then lets CellEnter open the second panel.
            .CurrentCell.Value = DgvMatches.CurrentCell.Value
            DgvInvoice.BeginEdit(False)
            SetSubTotal()
        End With
        GbMatching.Visible = False
        mMatchFound = True
    End Sub
    Private Sub DgvpMatches_Click(sender As Object, e As EventArgs)
        With DgvInvoice
            ' Works like the first panel's click handler, but takes its value from the second
            ' match grid.
            .CurrentCell.Value = DGVPMatches.CurrentCell.Value
            DgvInvoice.BeginEdit(False)
            SetSubTotal()
        End With
        GBPMatching.Visible = False
        mMatchFound = True
    End Sub

    Private Sub DtpInvDate_TextChanged(sender As Object, e As EventArgs)
        ' The due date is reset to the invoice date whenever the invoice date text changes.
        DTPDueDate.Text = DtpInvDate.Text
    End Sub

    Private Sub PrintAddressLabelToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Customer.LabelPrint()
    End Sub

    Private Sub TbBalance_TextChanged(sender As Object, e As EventArgs)
        ' This compares formatted text, so any balance other than exactly "£0.00", including a
        ' negative one, enables the Paid button.
        If TbBalance.Text <> "£0.00" Then
            BtnPaid.Enabled = True
        Else
            BtnPaid.Enabled = False
        End If
    End Sub

    Private Sub TbInvoiceNo_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Only digits and Backspace reach the invoice number box.
        If e.KeyChar = ControlChars.Back Then
            ' Allow the Backspace key
        ElseIf "0123456789".IndexOf(e.KeyChar) = -1 Then
            ' Ignore this invalid character

            ' Mark the event status as already handled
            e.Handled = True
        End If
    End Sub
    Private Sub TbOther_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Back Then
            ' Allow the Backspace key
        ElseIf "0123456789.-".IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub
    Private Sub TbOther_Leave(sender As Object, e As EventArgs)
        ' Slot 2 of mInvTotals holds Other. The value is also saved to the Invoice row matching
        ' the current customer and invoice, then the totals are redisplayed.
        Dim OtherValue As Decimal = StripGBP(TbOther)
        Dim SQL As String = "SELECT * FROM [Invoice] WHERE CuID = " & gl_CUId & " AND InvNo = " & gl_InvoiceId
        mInvTotals(2) = OtherValue
        SetField(SQL, "Other", OtherValue, False, False)
        InvTotalsDisplay()
    End Sub
    Private Sub TbPayments_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Back Then
            ' Allow the Backspace key
        ElseIf "0123456789.".IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub
    Private Sub TbPayments_Leave(sender As Object, e As EventArgs)
        Dim PayValue As Decimal = StripGBP(TbPayments)
        Dim SQL As String = "SELECT * FROM [Invoice] WHERE CuID = " & gl_CUId & " AND InvNo = " & gl_InvoiceId
        ' Slot 4 of mInvTotals holds payments, saved the same way as Other.
        mInvTotals(4) = PayValue
        SetField(SQL, "Payments", StripGBP(TbPayments), False, False)
        InvTotalsDisplay()
    End Sub
    Private Sub TbPayments_Validating(sender As Object, e As CancelEventArgs)
        ' Validating fires after Leave, so this stores the same payment value a second time
        ' without refreshing the display.
        Dim PayValue As Decimal = StripGBP(TbPayments)
        Dim SQL As String = "SELECT * FROM [Invoice] WHERE CuID = " & gl_CUId & " AND InvNo = " & gl_InvoiceId
        mInvTotals(4) = PayValue
        SetField(SQL, "Payments", PayValue, False, False)
    End Sub

    Private Sub X90ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Label printing reads the template file name from PrinterFile, so each of the three size
        ' options differs only in the file it writes before calling LabelPrint.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address1.lbx")
        Customer.LabelPrint()
    End Sub


    Private Sub X90ToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address2.lbx")
        Customer.LabelPrint()
    End Sub

    Private Sub X100ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address3.lbx")
        Customer.LabelPrint()
    End Sub

    Private Sub PrintDirect()                               'v1.1.0.026   
        Dim printer As String
        printer = GetDefaultPrinter()                       'v1.1.0.019
        ' The header goes to the default printer as its own print job at 14 point.
        Dim textToPrint As New VBPrint(InvoiceHeaderText(), printer)
        textToPrint.Font = New Font("Times New Roman", 14)
        textToPrint.Print()

        ' A second, separate job follows at 12 point on the same printer.
        textToPrint = New VBPrint("Hello World", printer)
        textToPrint.Font = New Font("Times New Roman", 12)
        textToPrint.Print()
    End Sub

    Private Function InvoiceHeaderText()
        Dim TextToPrint As String
        ' The angle-bracket tags are inline markup embedded in the text handed to VBPrint.
        TextToPrint = "<ST=275>Alvobex Ltd" & vbNewLine
        TextToPrint &= "<ST=300><B>Invoice</B>"
        Return TextToPrint
    End Function
End Class
