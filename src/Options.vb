' Options is the settings form: each control's event handler writes that control's current choice
' straight to a value under the application's key in HKEY_CURRENT_USER, so every change is kept as
' soon as the user acts, with no separate save step. Check boxes and text boxes mostly write on
' Leave or MouseUp, and radio groups write a small integer per button on Click. Some handlers also
' update shared gs_ globals so the running session sees the new value at once. Two pairs of
' handlers also drive other controls on this form: the label-printer check box enables its combo
' box, and the VAT option buttons enable the rate text box.
Partial Public Class Options
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handling Leave rather than a click means the value is written once focus moves away, so
    ''' mouse and keyboard toggles are both saved; a Boolean passed to SetValue is stored as the
    ''' string "True" or "False", not as a DWORD.
    ''' </summary>
    Private Sub CbBackup_Leave(sender As Object, e As EventArgs) Handles CbBackup.Leave
        If CbBackup.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "BackupOnExit", True)
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "BackupOnExit", False)
        End If
    End Sub

    ''' <summary>
    ''' Checked is read in MouseUp, after the click has toggled it. Turning the option on enables
    ''' the printer combo box and stores any name already shown there; turning it off clears both
    ''' the combo box and the stored LabelPrinter, so no stale printer stays saved while the option
    ''' is disabled.
    ''' </summary>
    Private Sub CbBrother_MouseUp(sender As Object, e As MouseEventArgs) Handles CbBrother.MouseUp
        If CbBrother.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "EnableLblPrinter", True)
            CbLblPrinter.Enabled = True
            ' An empty combo box is not written, so a printer saved earlier is kept until
            ' CbLblPrinter_Leave writes a new name.
            If Len(CbLblPrinter.Text) > 0 Then
                Dim s As String = CbLblPrinter.Text
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LabelPrinter", s)
            End If
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "EnableLblPrinter", False)
            CbLblPrinter.Enabled = False
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LabelPrinter", "")
            CbLblPrinter.Text = ""
        End If
    End Sub

    Private Sub CbLock_Leave(sender As Object, e As EventArgs) Handles CbLock.Leave
        If CbLock.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LockOnMinimize", True)
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LockOnMinimize", False)
        End If
    End Sub

    ''' <summary>
    ''' Besides saving the flag, checking the box shows the Help form as an MDI child of Main and
    ''' passes it the parameter text "M1:0" through its TbParameter box; unchecking only hides it.
    ''' </summary>
    Private Sub CbHelp_MouseUp(sender As Object, e As MouseEventArgs) Handles CbHelp.MouseUp
        If CbHelp.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "HelpShow", True)
            Help.MdiParent = Main
            Help.TbParameter.Text = "M1:0"
            Help.Visible = True
            ' Brings Options back in front, because making Help visible would otherwise leave it
            ' covering this form.
            Me.BringToFront()
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "HelpShow", False)
            Help.Visible = False
        End If
    End Sub

    Private Sub CbLblPrinter_MouseClick(sender As Object, e As MouseEventArgs) Handles CbLblPrinter.MouseClick
    End Sub

    Private Sub CbLblPrinter_MouseUp(sender As Object, e As MouseEventArgs) Handles CbLblPrinter.MouseUp

    End Sub

    ''' <summary>
    ''' This writes on every Leave, including an empty name, so clearing the combo box also clears
    ''' the stored LabelPrinter.
    ''' </summary>
    Private Sub CbLblPrinter_Leave(sender As Object, e As EventArgs) Handles CbLblPrinter.Leave
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LabelPrinter", CbLblPrinter.Text)
    End Sub

    Private Sub CBStock_MouseUp(sender As Object, e As MouseEventArgs) Handles CBStock.MouseUp
        If CBStock.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "NegStock", True)
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "NegStock", False)
        End If
    End Sub

    ''' <summary>
    ''' Each radio handler checks its own Checked state, so only the button that ends up selected
    ''' writes its integer; integers are stored as DWORD values.
    ''' </summary>
    Private Sub RBCF1_Click(sender As Object, e As EventArgs) Handles RbCF1.Click
        If RbCF1.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF1", 0)
            ' Choosing the first CF1 option (value 0) relabels the GbCF2 group "Last Name", and
            ' the second option (value 1) relabels it "First Name".
            GbCF2.Text = "Last Name"
        End If
    End Sub

    Private Sub RBCF2_Click(sender As Object, e As EventArgs) Handles RbCF2.Click
        If RbCF2.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF1", 1)
            GbCF2.Text = "First Name"
        End If
    End Sub

    Private Sub RBCF3_Click(sender As Object, e As EventArgs) Handles RbCF3.Click
        If RbCF3.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF2", 0)
    End Sub

    Private Sub RBCF4_Click(sender As Object, e As EventArgs) Handles RbCF4.Click
        If RbCF4.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF2", 1)
    End Sub

    Private Sub RBCF5_Click(sender As Object, e As EventArgs) Handles RbCF5.Click
        If RbCF5.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF3", 0)
    End Sub

    Private Sub RBCF6_Click(sender As Object, e As EventArgs) Handles RbCF6.Click
        If RbCF6.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "CF3", 1)
    End Sub

    Private Sub RbLog0_MouseClick(sender As Object, e As MouseEventArgs) Handles RbLog0.MouseClick
        If RbLog0.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LogLevel", 0)
    End Sub

    Private Sub RbLog1_MouseClick(sender As Object, e As MouseEventArgs) Handles RbLog1.MouseClick
        If RbLog1.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LogLevel", 1)
    End Sub

    Private Sub RbLog2_MouseClick(sender As Object, e As MouseEventArgs) Handles RbLog2.MouseClick
        If RbLog2.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "LogLevel", 2)
    End Sub

    Private Sub RbMinimize0_Click(sender As Object, e As EventArgs) Handles RbMinimize0.Click
        If RbMinimize0.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "Minimize", 0)
    End Sub

    Private Sub RbMinimize1_Click(sender As Object, e As EventArgs) Handles RbMinimize1.Click
        If RbMinimize1.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "Minimize", 1)
    End Sub

    Private Sub RbRemLanding0_Click(sender As Object, e As EventArgs) Handles RbRemLanding0.Click
        If RbRemLanding0.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "RemLanding", 0)
    End Sub

    Private Sub RbRemLanding1_Click(sender As Object, e As EventArgs) Handles RbRemLanding1.Click
        If RbRemLanding1.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "RemLanding", 1)
    End Sub

    Private Sub RbRemLanding2_Click(sender As Object, e As EventArgs) Handles RbRemLanding2.Click
        If RbRemLanding2.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "RemLanding", 2)
    End Sub

    ''' <summary>
    ''' These three stock-level handlers write on Click without testing Checked, so the value
    ''' written is always that of the last button clicked: 0, 1 or 2.
    ''' </summary>
    Private Sub RBStockLevel1_Click(sender As Object, e As EventArgs) Handles RBStockLevel1.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StockLevel", 0)
    End Sub
    Private Sub RBStockLevel2_Click(sender As Object, e As EventArgs) Handles RBStockLevel2.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StockLevel", 1)
    End Sub
    Private Sub RBStockLevel3_Click(sender As Object, e As EventArgs) Handles RBStockLevel3.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StockLevel", 2)
    End Sub

    ''' <summary>
    ''' The fixed rates clear and disable the custom rate box and store the rate as an integer (0 or
    ''' 20), whereas TbVATRate_LostFocus stores the typed rate as a string, so VATRate may be a
    ''' DWORD or a string depending on which control last wrote it.
    ''' </summary>
    Private Sub RbVAT1_MouseClick(sender As Object, e As MouseEventArgs) Handles RbVAT1.MouseClick
        If RbVAT1.Checked Then
            TbVATRate.Text = ""
            TbVATRate.Enabled = False
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "VATRate", 0)
        End If
    End Sub
    Private Sub RbVAT2_MouseClick(sender As Object, e As MouseEventArgs) Handles RbVAT2.MouseClick
        If RbVAT2.Checked Then
            TbVATRate.Text = ""
            TbVATRate.Enabled = False
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "VATRate", 20)
        End If
    End Sub

    ''' <summary>
    ''' The custom option writes nothing itself; it enables and focuses TbVATRate, and the rate is
    ''' saved when that box loses focus.
    ''' </summary>
    Private Sub RbVAT3_MouseClick(sender As Object, e As MouseEventArgs) Handles RbVAT3.MouseClick
        If RbVAT3.Checked Then
            TbVATRate.Text = ""
            TbVATRate.Enabled = True
            TbVATRate.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Drops any key that is not a digit, except Backspace, so ordinary typing can only produce
    ''' digits; the Leave handler still checks the whole text with IsNumeric2.
    ''' </summary>
    Private Sub TbAutoMsgL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbAutoMsgL.KeyPress
        If IsNumeric(e.KeyChar) = False Then
            If e.KeyChar <> vbBack Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' On valid input the text is stored as a string, not converted to a number. Otherwise the user
    ''' is told, the box is reset to 40, and focus returns to it with all text selected, so the next
    ''' keystroke replaces the default.
    ''' </summary>
    Private Sub TbAutoMsgL_Leave(sender As Object, e As EventArgs) Handles TbAutoMsgL.Leave
        If IsNumeric2(TbAutoMsgL.Text) = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "AutoMsg", TbAutoMsgL.Text)
        Else
            AutohideMsg("Not numeric!" + vbNewLine + "please re-enter", 0)
            TbAutoMsgL.Text = CStr(40)
            TbAutoMsgL.Focus()
            TbAutoMsgL.SelectionStart = 0
            TbAutoMsgL.SelectionLength = Len(TbAutoMsgL.Text)
        End If
    End Sub
    Private Sub TbAutoMsgS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbAutoMsgS.KeyPress
        If IsNumeric(e.KeyChar) = False Then
            If e.KeyChar <> vbBack Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Works as TbAutoMsgL_Leave does, but stores AutoMsgS and resets to 10 on invalid input.
    ''' </summary>
    Private Sub TbAutoMsgS_Leave(sender As Object, e As EventArgs) Handles TbAutoMsgS.Leave
        If IsNumeric2(TbAutoMsgS.Text) = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "AutoMsgS", TbAutoMsgS.Text)
        Else
            AutohideMsg("Not numeric!" + vbNewLine + "please re-enter", 0)
            TbAutoMsgS.Text = CStr(10)
            TbAutoMsgS.Focus()
            TbAutoMsgS.SelectionStart = 0
            TbAutoMsgS.SelectionLength = Len(TbAutoMsgS.Text)
        End If
    End Sub

    ''' <summary>
    ''' Validated fires only after validation has passed, so gs_CFName is set and SetCFName runs
    ''' only for text the form has accepted.
    ''' </summary>
    Private Sub TbClient_Validated(sender As Object, e As EventArgs) Handles TbClient.Validated
        gs_CFName = TbClient.Text
        SetCFName()
    End Sub

    ''' <summary>
    ''' Empty text is skipped, so clearing the box keeps the previously saved contact text.
    ''' </summary>
    Private Sub TbContact_LostFocus(sender As Object, e As EventArgs) Handles TbContact.LostFocus
        If Len(TbContact.Text) > 0 Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "ContactText", TbContact.Text)
    End Sub

    ''' <summary>
    ''' The path is accepted only if TestField returns True for it with the table "Staff" and the
    ''' field "FirstName".
    ''' </summary>
    Private Sub TbDBase_Validated(sender As Object, e As EventArgs) Handles TbDBase.Validated
        If TestField(TbDBase.Text, "Staff", "FirstName") = True Then
            gs_DBName = System.IO.Path.GetFileName(TbDBase.Text)
            ' The folder is the full path minus the file name, keeping the trailing separator; for
            ' "C:\Data\SA.mdb" (14 characters) the file name "SA.mdb" has 6, so Left keeps 8,
            ' giving "C:\Data\".
            gs_DataPath = Microsoft.VisualBasic.Left(TbDBase.Text, Len(TbDBase.Text) - Len(gs_DBName))
        Else
            Dim s As String = MsgBox("Not a valid Service Admin database - please reselect", MsgBoxStyle.Exclamation, "Selection problem")
        End If
        ' SetDBase runs in both branches, so after a rejected choice it works with the gs_DBName
        ' and gs_DataPath values from before.
        SetDBase()
    End Sub

    ''' <summary>
    ''' Each invoice and statement ID is written both to its global, for the current session, and to
    ''' the registry, for later starts; the text is stored as typed, even when empty.
    ''' </summary>
    Private Sub TbInvoiceID_Leave(sender As Object, e As EventArgs) Handles TbInvoiceID.Leave
        gs_InvID = TbInvoiceID.Text
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvID", TbInvoiceID.Text)
    End Sub
    Private Sub TbInvoiceID2_Leave(sender As Object, e As EventArgs) Handles TbInvoiceID2.Leave
        gs_InvID2 = TbInvoiceID2.Text
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvID2", TbInvoiceID2.Text)
    End Sub
    Private Sub TbInvoiceID3_Leave(sender As Object, e As EventArgs) Handles TbInvoiceID3.Leave
        gs_InvID3 = TbInvoiceID3.Text
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "InvID3", TbInvoiceID3.Text)
    End Sub

    Private Sub TbRoot_Leave(sender As Object, e As EventArgs) Handles TbRoot.Leave
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "RootFolder", TbRoot.Text)
    End Sub

    Private Sub TbStatementID_Leave(sender As Object, e As EventArgs) Handles TbStatementID.Leave
        gs_StID = TbStatementID.Text
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StID", gs_StID)
    End Sub
    Private Sub TbStatementID2_Leave(sender As Object, e As EventArgs) Handles TbStatementID2.Leave
        gs_StID2 = TbStatementID2.Text
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StID2", gs_StID2)
    End Sub
    Private Sub TbStatementID3_Leave(sender As Object, e As EventArgs) Handles TbStatementID3.Leave
        gs_StID3 = TbStatementID3.Text
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "StID3", gs_StID3)
    End Sub

    Private Sub TbTAddress_Leave(sender As Object, e As EventArgs) Handles TbTAddress.Leave
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "TAddress", TbTAddress.Text)
    End Sub

    Private Sub TbTHeader1_Leave(sender As Object, e As EventArgs) Handles TbTHeader1.Leave
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "THeader1", TbTHeader1.Text)
    End Sub

    Private Sub TbTHeader2_Leave(sender As Object, e As EventArgs) Handles TbTHeader2.Leave
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "THeader2", TbTHeader2.Text)
    End Sub

    Private Sub TbTName_Leave(sender As Object, e As EventArgs) Handles TbTName.Leave
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "TName", TbTName.Text)
    End Sub

    Private Sub TbTPhone_Leave(sender As Object, e As EventArgs) Handles TbTPhone.Leave
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "TPhone", TbTPhone.Text)
    End Sub

    ''' <summary>
    ''' Focusing the rate box by click or Tab selects the custom-rate option, so a typed rate always
    ''' goes with RbVAT3 being checked.
    ''' </summary>
    Private Sub TbVATRate_GotFocus(sender As Object, e As EventArgs) Handles TbVATRate.GotFocus
        RbVAT3.Checked = True
    End Sub

    ''' <summary>
    ''' An empty box is not saved, so leaving it blank keeps the previous VATRate value in the
    ''' registry.
    ''' </summary>
    Private Sub TbVATRate_LostFocus(sender As Object, e As EventArgs) Handles TbVATRate.LostFocus
        If Len(TbVATRate.Text) > 0 Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "VATRate", TbVATRate.Text)
        End If
    End Sub
End Class
