Option Strict On
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Invoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for designer-created components; disposing the container disposes every component
    ''' it holds, so non-control items are released along with the form.
    ''' </summary>
    Private components As IContainer

    ''' <summary>
    ''' Because these are WithEvents, putting a different control in any of these fields moves its
    ''' Handles-bound event handlers to that control.
    ''' </summary>
    Friend WithEvents GbMatching As System.Windows.Forms.GroupBox
    Friend WithEvents DgvMatches As System.Windows.Forms.DataGridView
    Friend WithEvents BtnDescClose As System.Windows.Forms.Button
    Friend WithEvents GbAction As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents GbQI1 As System.Windows.Forms.GroupBox
    Friend WithEvents TbCustom4 As System.Windows.Forms.TextBox
    Friend WithEvents TbInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents LblInvNo As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker's Value is always a valid DateTime and is never Nothing, so an unset due
    ''' date can only be detected through the Checked property, and only when ShowCheckBox is turned
    ''' on.
    ''' </summary>
    Friend WithEvents DTPDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblCustom4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DtpInvDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblCustom3 As System.Windows.Forms.Label
    Friend WithEvents LblCustom2 As System.Windows.Forms.Label
    Friend WithEvents LblCustom1 As System.Windows.Forms.Label
    Friend WithEvents LblInvDate As System.Windows.Forms.Label
    Friend WithEvents GbName As System.Windows.Forms.GroupBox
    Friend WithEvents ChkPaid As System.Windows.Forms.CheckBox
    Friend WithEvents CmbLastName As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' From here the declarations drop the System.Windows.Forms prefix but name the same types, so
    ''' the two spellings can be mixed freely.
    ''' </summary>
    Friend WithEvents CmbFirstName As ComboBox
    Friend WithEvents CmbTitle As ComboBox
    Friend WithEvents TbAddress As TextBox
    Friend WithEvents TbPhone As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TbParameter1 As TextBox
    Friend WithEvents GbOutput As GroupBox
    Friend WithEvents BtnPrintInv As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TbNotes As TextBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TbComments As TextBox
    Friend WithEvents GbVAT As GroupBox
    ''' <summary>
    ''' Amounts in these text boxes are strings, so any total worked from them must be parsed back.
    ''' Decimal.Parse reads the separator from the current culture: "1,50" is one and a half under a
    ''' comma-decimal culture but 150 under an English one.
    ''' </summary>
    Friend WithEvents TbVATTotal As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TbBalance As TextBox
    Friend WithEvents TbPayments As TextBox
    Friend WithEvents TbTotal As TextBox
    Friend WithEvents TbOther As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents TbSubTotal As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents GbClose As GroupBox
    Friend WithEvents BtnClose As Button
    Friend WithEvents GbLineEntry As GroupBox
    Friend WithEvents Panel1 As Panel
    ''' <summary>
    ''' When AllowUserToAddRows is on, the grid's last row is an uncommitted placeholder that
    ''' Rows.Count includes, so loops that total or save lines need to skip rows whose IsNewRow is
    ''' True.
    ''' </summary>
    Friend WithEvents DgvInvoice As DataGridView
    Friend WithEvents CbLock As CheckBox
    ''' <summary>
    ''' A ContextMenuStrip opens only on controls whose ContextMenuStrip property refers to it, so
    ''' one menu can be shared by several controls.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents PrintAddressLabelToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' X90ToolStripMenuItem and X90ToolStripMenuItem1 are separate items; a Handles clause naming
    ''' one does not fire for clicks on the other.
    ''' </summary>
    Friend WithEvents X90ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents X90ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents X100ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents CustomLabelsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CustomLabel1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CustomLabel2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CustomLabel3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CustomLabel4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GbRename As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TbRename As TextBox
    Friend WithEvents GbRename2 As GroupBox
    Friend WithEvents BtnRenameCancel As Button
    Friend WithEvents BtnContinue As Button
    Friend WithEvents CmsLineEntry As ContextMenuStrip
    Friend WithEvents CurrentRowDeleteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TbCustom2 As TextBox
    Friend WithEvents TbCustom1 As TextBox
    Friend WithEvents TbCustom3 As TextBox
    Friend WithEvents GbQI As GroupBox
    Friend WithEvents RbQI2 As RadioButton
    ''' <summary>
    ''' Radio buttons that share a parent and have AutoCheck on clear each other, so if RbQI1 and
    ''' RbQI2 sit in one container, at most one of them is checked at a time.
    ''' </summary>
    Friend WithEvents RbQI1 As RadioButton
    Friend WithEvents GbTemplate As GroupBox
    Friend WithEvents CmbTemplate As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents GBPMatching As GroupBox
    Friend WithEvents DGVPMatches As DataGridView
    Friend WithEvents Button1 As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BtnPaid As Button

    '
    ' Data components
    '
    Private m_DA As OleDbDataAdapter
    ''' <summary>
    ''' The builder derives the insert, update and delete commands from the adapter's select
    ''' command. That works only for a single-table select that returns a primary key or unique
    ''' column.
    ''' </summary>
    Private m_CB As OleDbCommandBuilder
    Private m_DS As DataSet
    ''' <summary>
    ''' A DataTableCollection is the live Tables collection of its DataSet, so if this refers to
    ''' m_DS.Tables it sees tables that a later Fill adds without being fetched again.
    ''' </summary>
    Private m_Tables As DataTableCollection
    '
    '
    Private mLastInvNo As Long
    ''' <summary>
    ''' Under Option Strict, storing a Decimal or Long here needs an explicit CInt, which rounds
    ''' halves to even (CInt(2.5) gives 2, CInt(3.5) gives 4) and throws OverflowException above
    ''' 2,147,483,647.
    ''' </summary>
    Private m_LineQty As Integer

    ''' <summary>
    ''' Decimal holds amounts such as 0.10 exactly, so adding up line prices picks up no binary
    ''' rounding error.
    ''' </summary>
    Private mLastPrice As Decimal

End Class
