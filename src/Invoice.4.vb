Imports System.Data.OleDb

Partial Public Class Invoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' gl_Parameter 0 opens invoice gl_InvoiceId of customer gl_CUId; 1 makes a new invoice and 3 a
    ''' new quote for gl_CUId first. The handlers of Invoice.3.vb are added once the form is filled,
    ''' so filling it writes nothing back.
    ''' </summary>
    Private Sub Invoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The three template names come first; if the invoice row has no Template, the box falls
        ' back to gs_InvID further down.
        CmbTemplate.Items.AddRange(New Object() {gs_InvID, gs_InvID2, gs_InvID3})
        For N As Integer = 1 To 4
            ' Each of the four custom labels may be renamed in the registry under CustomLabel1 to
            ' CustomLabel4. An empty or missing value keeps the label's caption from the designer.
            Dim Label As String = My.Computer.Registry.GetValue(c_STRKEYNAME, "CustomLabel" & N, "") & ""
            If Len(Label) > 0 Then GbQI1.Controls("LblCustom" & N).Text = Label
        Next
        ' A new invoice or quote is numbered one past the largest InvNo; for example, if the
        ' highest is 1041 the new row gets 1042. It starts with zero totals and Paid False, and
        ' InvTotalsDisplay overwrites the totals once the lines are summed.
        If gl_Parameter = 1 Or gl_Parameter = 3 Then
            gs_QIMode = If(gl_Parameter = 3, "Quote", "Invoice")
            mLastInvNo = CLng(GetField("SELECT MAX([InvNo]) AS LastNo FROM Invoice", "LastNo", "Numeric"))
            gl_InvoiceId = CInt(mLastInvNo + 1)
            InvoiceExecute("INSERT INTO [Invoice] ([InvNo], [CuID], [DateInv], [DateDue], [InvTitle], [Template], [GoodsTotal], [Other], [InvoiceTotal], [Payments], [Balance], [Paid]) " &
                "VALUES (?, ?, ?, ?, ?, ?, 0, 0, 0, 0, 0, False)", gl_InvoiceId, gl_CUId, Today, Today, gs_QIMode, gs_InvID)
            ' Cleared once the row exists, so a later load of the form opens this record instead
            ' of inserting another.
            gl_Parameter = 0
        End If

        Dim Inv As DataTable = InvoiceTable("SELECT * FROM [Invoice] WHERE [InvNo] = ?", gl_InvoiceId)
        ' Without a row the load stops here, so the line grid is never bound and no handlers are
        ' added.
        If Inv.Rows.Count = 0 Then
            MsgBox("Error - no invoice record found")
            Exit Sub
        End If
        With Inv.Rows(0)
            ' The customer is taken from the invoice row, so the customer lookup below and the
            ' line entry follow the invoice, whatever gl_CUId held before.
            gl_CUId = CInt(.Item("CuID"))
            TbInvoiceNo.Text = .Item("InvNo")
            If Not IsDBNull(.Item("DateInv")) Then DtpInvDate.Value = .Item("DateInv")
            If Not IsDBNull(.Item("DateDue")) Then DTPDueDate.Value = .Item("DateDue")
            ' Only the exact title "Quote" selects the quote button; anything else, including an
            ' empty value, counts as an invoice.
            RbQI1.Checked = (.Item("InvTitle") & "" = "Quote")
            RbQI2.Checked = Not RbQI1.Checked
            CmbTemplate.Text = If(IsDBNull(.Item("Template")), gs_InvID, .Item("Template"))
            TbNotes.Text = .Item("Notes") & ""
            TbComments.Text = .Item("Comments") & ""
            TbCustom1.Text = .Item("Custom1") & ""
            TbCustom2.Text = .Item("Custom2") & ""
            TbCustom3.Text = .Item("Custom3") & ""
            TbCustom4.Text = .Item("Custom4") & ""
            ' Other and Payments are read from the row, but the subtotal is not: SetSubTotal works
            ' it out again from the lines. Val turns an empty value into 0.
            mInvTotals(2) = CDec(Val(.Item("Other") & ""))
            mInvTotals(4) = CDec(Val(.Item("Payments") & ""))
            ChkPaid.Checked = CBool(.Item("Paid"))
        End With

        Dim Cust As DataTable = InvoiceTable("SELECT * FROM [Customer] WHERE [CuID] = ?", gl_CUId)
        If Cust.Rows.Count > 0 Then
            With Cust.Rows(0)
                CmbTitle.Text = .Item("Title") & ""
                CmbFirstName.Text = .Item("FirstName") & ""
                CmbLastName.Text = .Item("LastName") & ""
                TbAddress.Text = .Item("Address1") & ""
                ' Address1 always starts the box; each later part is added on a new line only when
                ' it holds more than spaces.
                For Each Field As String In {"Address2", "Address3", "City", "County", "Postcode"}
                    If Len(Trim(.Item(Field) & "")) > 0 Then TbAddress.Text &= vbCrLf & .Item(Field)
                Next
                TbPhone.Text = .Item("Phone") & ""
            End With
        End If

        ' The builder writes the lines through m_DA, so the select returns the key LineID.
        m_DA = New OleDbDataAdapter("SELECT * FROM [LineEntry] WHERE [InvNo] = ? ORDER BY [LineNo]", gs_Connection)
        ' The adapter fills, and later saves, only this invoice's lines, in LineNo order.
        m_DA.SelectCommand.Parameters.AddWithValue("@InvNo", gl_InvoiceId)
        m_CB = New OleDbCommandBuilder(m_DA)
        ' Lets each inserted line pick up its generated LineID during Update.
        AddHandler m_DA.RowUpdated, AddressOf LineRowUpdated
        m_DS = New DataSet
        m_DA.Fill(m_DS, "LineEntry")
        m_Tables = m_DS.Tables
        ' Rows added in the grid take this invoice's number without the user typing it.
        m_Tables(0).Columns("InvNo").DefaultValue = gl_InvoiceId
        m_Source.DataSource = m_Tables(0)
        With DgvInvoice
            .DataSource = m_Source
            .Columns("LineID").Visible = False
            .Columns("InvNo").Visible = False
            ' LineNo and Extension are set by code (CurrentRowDelete and SetExtension), so they
            ' are read-only in the grid.
            .Columns("LineNo").ReadOnly = True
            .Columns("Extension").ReadOnly = True
            .Columns("LineNo").HeaderText = "Line"
            .Columns("Desc").HeaderText = "Description"
            .Columns("Extension").HeaderText = "Total"
            .Columns("LineNo").Width = 40
            .Columns("Desc").Width = 450
            .Columns("Price").DefaultCellStyle.Format = "C"
            .Columns("Extension").DefaultCellStyle.Format = "C"
        End With
        GbLineEntry.Enabled = True
        ' Payments is shown here, not typed (the box is disabled). Mono validates every box as the form
        ' closes, which would write this shown amount back over a payment made since on Customer.
        TbPayments.CausesValidation = False
        ' Sums the lines, shows the totals and writes GoodsTotal, InvoiceTotal and Balance back to
        ' the invoice row on every load.
        SetSubTotal()

        ' The flag keeps a second load of the same form instance from adding every handler again,
        ' which would make each event run twice. CmbTemplate_SelectedIndexChanged and
        ' DTPDueDate_ValueChanged also check it, so the values set during the first load are not
        ' written back.
        If Not m_HandlerAdded Then
            AddHandler CustomLabel1ToolStripMenuItem.Click, AddressOf CustomLabel1ToolStripMenuItem_Click
            AddHandler CustomLabel2ToolStripMenuItem.Click, AddressOf CustomLabel2ToolStripMenuItem_Click
            AddHandler CustomLabel3ToolStripMenuItem.Click, AddressOf CustomLabel3ToolStripMenuItem_Click
            AddHandler CustomLabel4ToolStripMenuItem.Click, AddressOf CustomLabel4ToolStripMenuItem_Click
            AddHandler CurrentRowDeleteToolStripMenuItem.Click, AddressOf CurrentRowDeleteToolStripMenuItem_Click
            AddHandler DgvInvoice.CellBeginEdit, AddressOf DgvInvoice_CellBeginEdit
            AddHandler DgvInvoice.CellEndEdit, AddressOf DgvInvoice_CellEndEdit
            AddHandler DgvInvoice.CellEnter, AddressOf DgvInvoice_CellEnter
            AddHandler DgvInvoice.CellValidated, AddressOf DgvInvoice_CellValidated
            AddHandler DgvInvoice.DataBindingComplete, AddressOf DgvInvoice_DataBindingComplete
            AddHandler DgvInvoice.EditingControlShowing, AddressOf DgvInvoice_EditingControlShowing
            AddHandler DgvInvoice.RowEnter, AddressOf DgvInvoice_RowEnter
            AddHandler DgvInvoice.RowLeave, AddressOf DgvInvoice_RowLeave
            AddHandler DgvMatches.Click, AddressOf DgvMatches_Click
            AddHandler DGVPMatches.Click, AddressOf DgvpMatches_Click
            AddHandler DtpInvDate.TextChanged, AddressOf DtpInvDate_TextChanged
            AddHandler PrintAddressLabelToolStripMenuItem.Click, AddressOf PrintAddressLabelToolStripMenuItem_Click
            AddHandler TbBalance.TextChanged, AddressOf TbBalance_TextChanged
            AddHandler TbInvoiceNo.KeyPress, AddressOf TbInvoiceNo_KeyPress
            AddHandler TbOther.KeyPress, AddressOf TbOther_KeyPress
            AddHandler TbOther.Leave, AddressOf TbOther_Leave
            AddHandler TbPayments.KeyPress, AddressOf TbPayments_KeyPress
            AddHandler TbPayments.Leave, AddressOf TbPayments_Leave
            AddHandler TbPayments.Validating, AddressOf TbPayments_Validating
            AddHandler X90ToolStripMenuItem.Click, AddressOf X90ToolStripMenuItem_Click
            AddHandler X90ToolStripMenuItem1.Click, AddressOf X90ToolStripMenuItem1_Click
            AddHandler X100ToolStripMenuItem.Click, AddressOf X100ToolStripMenuItem_Click
            m_HandlerAdded = True
        End If
        ' TbBalance changed before its handler was added, so the handler is run once by hand for
        ' the loaded balance.
        TbBalance_TextChanged(TbBalance, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A new line gets its LineID in the database only; the builder's later UPDATE and DELETE of
    ''' the line need it in the row too (as Utility's HandleRowUpdated does for a note).
    ''' </summary>
    Private Sub LineRowUpdated(sender As Object, e As OleDbRowUpdatedEventArgs)
        ' Only inserts that succeeded are handled. @@IDENTITY is read on the connection that ran
        ' the insert, so it returns the key that insert generated.
        If e.Status = UpdateStatus.Continue AndAlso e.StatementType = StatementType.Insert Then
            Using Cmd As New OleDbCommand("SELECT @@IDENTITY", e.Command.Connection)
                e.Row("LineID") = CInt(Cmd.ExecuteScalar())
            End Using
            ' Setting LineID marks the row as modified; AcceptChanges returns it to unchanged so
            ' it is not sent again as an update.
            e.Row.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Runs SQL with a ? for each value, in order.
    ''' </summary>
    Private Sub InvoiceExecute(SQL As String, ParamArray Values() As Object)
        ' Each call opens and closes its own connection, separate from gc_CN.
        Using Cn As New OleDbConnection(gs_Connection)
            Cn.Open()
            Using Cmd As New OleDbCommand(SQL, Cn)
                For Each Value As Object In Values
                    ' OLE DB binds parameters by position and ignores the name, so Values must be
                    ' in the same order as the question marks in SQL.
                    Cmd.Parameters.AddWithValue("?", Value)
                Next
                Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function InvoiceTable(SQL As String, ParamArray Values() As Object) As DataTable
        Dim DT As New DataTable
        ' Uses the same positional binding as InvoiceExecute; the adapter opens and closes the
        ' connection itself for Fill.
        Using DA As New OleDbDataAdapter(SQL, gs_Connection)
            For Each Value As Object In Values
                DA.SelectCommand.Parameters.AddWithValue("?", Value)
            Next
            DA.Fill(DT)
        End Using
        Return DT
    End Function

    ''' <summary>
    ''' Writes one column of this invoice's row.
    ''' </summary>
    Private Sub InvoiceFieldSave(Field As String, Value As Object)
        ' Only the value is a parameter. The column name is placed into the SQL text, so Field
        ' must be a column of Invoice.
        InvoiceExecute("UPDATE [Invoice] SET [" & Field & "] = ? WHERE [InvNo] = ?", Value, gl_InvoiceId)
    End Sub

    ''' <summary>
    ''' The box's amount without the £ sign and thousands separators; an empty box is 0.
    ''' </summary>
    Friend Function StripGBP(Box As TextBox) As Decimal
        ' For example, "£1,234.50" becomes "1234.50" and then 1234.5. Val stops at the first
        ' character it cannot read and gives 0 for an empty box.
        Return CDec(Val(Replace(Replace(Box.Text, "£", ""), ",", "")))
    End Function

    ''' <summary>
    ''' Qty × Price of the current line into its line total; the lines are saved and the totals
    ''' worked out again.
    ''' </summary>
    Private Sub SetExtension()
        With DgvInvoice.CurrentRow
            ' The mLineTotals slots are 0 quantity, 1 price and 2 line total. For example, Qty 3
            ' at a Price of 12.50 gives 37.50.
            mLineTotals(0) = CDec(.Cells("Qty").Value)
            mLineTotals(1) = CDec(.Cells("Price").Value)
            mLineTotals(2) = mLineTotals(0) * mLineTotals(1)
            .Cells("Extension").Value = mLineTotals(2)
        End With
        ' Commits the grid's pending edit to the table; without it Update would not send the
        ' change.
        m_Source.EndEdit()
        ' The command builder's insert, update and delete commands save every changed line. Each
        ' insert also runs LineRowUpdated.
        m_DA.Update(m_Tables(0))
        SetSubTotal()
    End Sub

    Private Sub SetSubTotal()
        mInvTotals(1) = 0
        For Each Row As DataRow In m_Tables(0).Rows
            ' Fields of a deleted row cannot be read, so those rows are skipped. A line with no
            ' Extension yet adds nothing.
            If Row.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(Row("Extension")) Then mInvTotals(1) += CDec(Row("Extension"))
        Next
        InvTotalsDisplay()
    End Sub

    ''' <summary>
    ''' Slots of mInvTotals: 0 VAT content, 1 subtotal, 2 Other, 3 total, 4 Payments, 5 balance.
    ''' Prices include VAT at the registry's VATRate (0, 20 or a typed rate; 20 when missing, as
    ''' Options shows), so the VAT content is total × rate / (100 + rate).
    ''' </summary>
    Friend Sub InvTotalsDisplay()
        ' A missing VATRate reads as 20, and a value Val cannot read gives 0. At 20, a total of
        ' 120 holds 120 × 20 / 120 = 20.00 VAT; at 0 there is no VAT.
        Dim Rate As Decimal = CDec(Val(My.Computer.Registry.GetValue(c_STRKEYNAME, "VATRate", "20") & ""))
        ' Total is subtotal plus Other, and balance is total minus Payments. For example, a
        ' subtotal of 100, Other of 20 and Payments of 50 give a total of 120 and a balance of 70.
        mInvTotals(3) = mInvTotals(1) + mInvTotals(2)
        mInvTotals(5) = mInvTotals(3) - mInvTotals(4)
        mInvTotals(0) = Math.Round(mInvTotals(3) * Rate / (100 + Rate), 2)
        TbSubTotal.Text = FormatCurrency(mInvTotals(1))
        TbOther.Text = FormatCurrency(mInvTotals(2))
        TbTotal.Text = FormatCurrency(mInvTotals(3))
        TbPayments.Text = FormatCurrency(mInvTotals(4))
        TbBalance.Text = FormatCurrency(mInvTotals(5))
        TbVATTotal.Text = FormatCurrency(mInvTotals(0))
        ' The invoice row follows each change to the lines. Other and Payments are not written
        ' here; BtnPaid_Click saves Payments itself.
        InvoiceFieldSave("GoodsTotal", mInvTotals(1))
        InvoiceFieldSave("InvoiceTotal", mInvTotals(3))
        InvoiceFieldSave("Balance", mInvTotals(5))
    End Sub

    Private Sub LineTotalsClear()
        ' Sets the quantity, price and line-total slots back to zero.
        Array.Clear(mLineTotals, 0, mLineTotals.Length)
    End Sub

    ''' <summary>
    ''' Deletes the current line, numbers the rest from 1 and saves them.
    ''' </summary>
    Private Sub CurrentRowDelete()
        m_Source.RemoveCurrent()
        For Each Row As DataGridViewRow In DgvInvoice.Rows
            If Not Row.IsNewRow Then Row.Cells("LineNo").Value = Row.Index + 1
        Next
        m_Source.EndEdit()
        m_DA.Update(m_Tables(0))
        mLineDeleted = True
        SetSubTotal()
    End Sub

    ''' <summary>
    ''' Descriptions already used that start with the text typed so far.
    ''' </summary>
    Private Sub ShowDMatches()
        ' The text typed so far becomes a prefix pattern; for example, "Ser" matches "Service" and
        ' "Servicing". Earlier descriptions are offered only once each.
        DgvMatches.DataSource = InvoiceTable("SELECT DISTINCT [Desc] FROM [LineEntry] WHERE [Desc] LIKE ? ORDER BY [Desc]", mCellContent & "%")
        DgvMatches.Columns("Desc").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    ''' <summary>
    ''' Prices already used for the picked description.
    ''' </summary>
    Private Sub ShowPMatches()
        ' Matches the description exactly and lists each price used with it once, lowest first.
        DGVPMatches.DataSource = InvoiceTable("SELECT DISTINCT [Price] FROM [LineEntry] WHERE [Desc] = ? ORDER BY [Price]", mCellContent)
        DGVPMatches.Columns("Price").DefaultCellStyle.Format = "C"
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnPrintInv_Click(sender As Object, e As EventArgs) Handles BtnPrintInv.Click
        ' When WordPrint is "True", the document goes to Word only after the user confirms; any
        ' other value prints directly.
        If My.Computer.Registry.GetValue(c_STRKEYNAME, "WordPrint", True) = "True" Then
            If MsgBox("Send this " & If(RbQI1.Checked, "Quote", "Invoice") & " to Word?", MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
                AutohideMsg("Form sent to Word", 0)
                PrintInvoice()
            Else
                AutohideMsg("Print cancelled", 0)
            End If
        Else
            PrintDirect()
        End If
    End Sub

    ''' <summary>
    ''' Paid pays off the balance: Payments becomes the total and the invoice is marked paid.
    ''' </summary>
    Private Sub BtnPaid_Click(sender As Object, e As EventArgs) Handles BtnPaid.Click
        ' Payments becomes the whole total, so the balance shown and saved drops to 0. For
        ' example, a total of 120 gives Payments 120 and Balance 0.
        mInvTotals(4) = mInvTotals(3)
        InvoiceFieldSave("Payments", mInvTotals(4))
        InvTotalsDisplay()
        ChkPaid.Checked = True
        ' Setting Checked in code does not raise Click, so the handler is called to save Paid and
        ' DatePaid.
        ChkPaid_Click(ChkPaid, e)
    End Sub

    Private Sub ChkPaid_Click(sender As Object, e As EventArgs) Handles ChkPaid.Click
        InvoiceFieldSave("Paid", ChkPaid.Checked)
        ' DatePaid is today while the invoice is marked paid and empty once it is unmarked.
        InvoiceFieldSave("DatePaid", If(ChkPaid.Checked, CObj(Today), DBNull.Value))
        AutohideMsg(If(ChkPaid.Checked, "This invoice paid.", "Invoice marked unpaid"), -1)
    End Sub

    Private Sub RbQI_Click(sender As Object, e As EventArgs) Handles RbQI1.Click, RbQI2.Click
        ' RbQI1 is the quote button; the mode is saved as the invoice's title.
        gs_QIMode = If(RbQI1.Checked, "Quote", "Invoice")
        InvoiceFieldSave("InvTitle", gs_QIMode)
    End Sub

    Private Sub CbLock_CheckedChanged(sender As Object, e As EventArgs) Handles CbLock.CheckedChanged
        ' While locked, neither the lines nor Other can be edited.
        DgvInvoice.ReadOnly = CbLock.Checked
        TbOther.ReadOnly = CbLock.Checked
    End Sub

    Private Sub CmbTemplate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTemplate.SelectedIndexChanged
        ' The Text set during the first load also raises this event; the flag stops that value
        ' from being written back.
        If m_HandlerAdded Then InvoiceFieldSave("Template", CmbTemplate.Text)
    End Sub

    Private Sub TbNotes_Leave(sender As Object, e As EventArgs) Handles TbNotes.Leave, TbComments.Leave, TbCustom1.Leave, TbCustom2.Leave, TbCustom3.Leave, TbCustom4.Leave
        Dim Box As TextBox = CType(sender, TextBox)
        ' The box name without its first two letters is the column, so TbNotes saves Notes and
        ' TbCustom1 saves Custom1.
        InvoiceFieldSave(Mid(Box.Name, 3), Box.Text)
    End Sub

    Private Sub DTPDueDate_ValueChanged(sender As Object, e As EventArgs) Handles DTPDueDate.ValueChanged, DtpInvDate.ValueChanged
        ' Both dates are written whichever picker changed; the dates set during the first load are
        ' not saved.
        If Not m_HandlerAdded Then Exit Sub
        InvoiceFieldSave("DateInv", DtpInvDate.Value.Date)
        InvoiceFieldSave("DateDue", DTPDueDate.Value.Date)
    End Sub

    ''' <summary>
    ''' The new name of the custom label that GbRename's caption names goes to the registry, where
    ''' Automation reads it, and onto the form.
    ''' </summary>
    Private Sub BtnContinue_Click(sender As Object, e As EventArgs) Handles BtnContinue.Click
        ' The last character of GbRename's caption is the label number, and it picks both the
        ' registry value and the label. For example, a caption ending in 3 renames CustomLabel3
        ' and LblCustom3.
        Dim N As String = Strings.Right(GbRename.Text, 1)
        My.Computer.Registry.SetValue(c_STRKEYNAME, "CustomLabel" & N, TbRename.Text)
        GbQI1.Controls("LblCustom" & N).Text = TbRename.Text
        GbRename.Visible = False
    End Sub

    Private Sub BtnRenameCancel_Click(sender As Object, e As EventArgs) Handles BtnRenameCancel.Click
        GbRename.Visible = False
    End Sub

End Class
