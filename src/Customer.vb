' Declares the controls and fields of a Windows Forms customer form. The controls cover title,
' name, phone, mobile and address entry, grids for invoices, history and documents, a
' duplicate-match list with continue and abandon buttons, contact and calendar controls, and
' print, file and folder dialogs. Besides the designer controls, the form holds OLE DB data
' adapters paired with command builders, datasets, page-settings and print-layout integers, and
' flags for edit state, mouse-down dragging, contact locking and changed data.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Customer
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls Friend WithEvents lets any part of this partial class attach event
    ''' handlers to them with Handles clauses.
    ''' </summary>
    Friend WithEvents TbCMobile As TextBox
    Friend WithEvents TbCPhone As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents GbCAddress As GroupBox
    Friend WithEvents TbCPostcode As TextBox
    Friend WithEvents TbCAddress3 As TextBox
    Friend WithEvents TbCAddress2 As TextBox
    Friend WithEvents TbCAddress1 As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents LblCreateDate As Label
    Friend WithEvents LblCurrentUser As Label
    Friend WithEvents LblCurrentUser2 As Label
    Friend WithEvents LblCreated As Label
    Friend WithEvents LblCreatedBy As Label
    Friend WithEvents BtnACancel As Button
    Friend WithEvents GbAdditional As GroupBox
    Friend WithEvents CbDifferentAddress As CheckBox
    Friend WithEvents CmbCTitle As ComboBox
    Friend WithEvents Label26 As Label
    Friend WithEvents LblCurrentInvoice As Label
    Friend WithEvents GbInvoices As GroupBox
    Friend WithEvents DGVInvoice As DataGridView
    Friend WithEvents GbInvoiceAdd As GroupBox
    Friend WithEvents BtnInvoiceAdd As Button
    Friend WithEvents Label20 As Label
    Friend WithEvents GbHistory As GroupBox
    Friend WithEvents DGVHistory As DataGridView
    Friend WithEvents GbAddRecord As GroupBox
    Friend WithEvents BtnHistoryNew As Button
    ''' <summary>
    ''' An ErrorProvider shows its icon beside a control only while SetError has given that control
    ''' non-empty text, and clears it when the text is set to empty.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As ErrorProvider
    Friend WithEvents GBContact As GroupBox
    Friend WithEvents BtnContact As Button
    Friend WithEvents LblLastContact As Label
    Friend WithEvents CbPermission As CheckBox
    Friend WithEvents DtpLastContact As DateTimePicker
    Friend WithEvents BtnCalendar As Button
    ''' <summary>
    ''' Each context menu strip shows only when assigned to a control's ContextMenuStrip property or
    ''' opened explicitly.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents LblLabelPrint As Label
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents X90ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents X90ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents X100ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents gbDuplicate As GroupBox
    Friend WithEvents GbAction As GroupBox
    Friend WithEvents BtnAbandon As Button
    Friend WithEvents BtnContinue As Button
    Friend WithEvents LbDuplicate As ListBox
    Friend WithEvents lblDuplicate As Label
    Friend WithEvents GbStatement As GroupBox
    Friend WithEvents BtnStatement As Button
    Friend WithEvents CmbCFirstName As ComboBox
    Friend WithEvents GbPrintAll As GroupBox
    Friend WithEvents BtnPrintAll As Button
    Friend WithEvents LblAddressAdd As Label
    Friend WithEvents TPDocuments As TabPage
    Friend WithEvents GBDocs As GroupBox
    Friend WithEvents GBCreate As GroupBox
    Friend WithEvents BtnCreateDocFolder As Button
    Friend WithEvents DGVDocs As DataGridView
    Friend WithEvents LblFilesFound As Label
    Friend WithEvents GBImport As GroupBox
    Friend WithEvents BtnImportFiles As Button
    ''' <summary>
    ''' There are two OpenFileDialog fields, so each keeps its own filter, folder and selection
    ''' between uses.
    ''' </summary>
    Friend WithEvents OpenFD As OpenFileDialog
    Friend WithEvents RTBImport As RichTextBox
    Friend WithEvents GBDocDelete As GroupBox
    Friend WithEvents BtnDocDelete As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents BtnEMail As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TbDocsPath As TextBox
    Friend WithEvents BtnChooseFolder As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents LblGridKey As Label
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents TSMAttachToEmail As ToolStripMenuItem

    ''' <summary>
    ''' PageSettings starts as Nothing, so it must be assigned before any of its margins or bounds
    ''' are read.
    ''' </summary>
    Dim PS As Printing.PageSettings

    ''' <summary>
    ''' Dim at class level declares private fields, so these integers start at zero when the form is
    ''' created and keep their values between method calls until something resets them.
    ''' </summary>
    Dim PWArea As Integer
    Dim PHArea, xZero, yZero, iPage, mRow As Integer

    Private m_Editstate As Integer

    ' adding mouse down state machine for drag and drop
    Private m_MouseIsDown As Boolean

    ''' <summary>
    ''' The contact ID starts at zero and the lock starts at False until code assigns them.
    ''' </summary>
    Private m_ContactID As Integer
    Private m_ContactLock As Boolean

    ''' <summary>
    ''' An OleDbCommandBuilder attached to an adapter generates that adapter's insert, update and
    ''' delete commands from a single-table select, so each adapter here has a builder beside it.
    ''' </summary>
    Dim m_DA As OleDb.OleDbDataAdapter
    Private m_CB As OleDb.OleDbCommandBuilder

    Dim m_DA2 As OleDb.OleDbDataAdapter
    Private m_CB2 As OleDb.OleDbCommandBuilder

    Dim m_DA3 As OleDb.OleDbDataAdapter
    Private m_CB3 As OleDb.OleDbCommandBuilder

    ''' <summary>
    ''' Starts False, like every Boolean field here.
    ''' </summary>
    Private mPrintAll As Boolean

    ' setting up datasets for combo box
    Dim m_DA5 As OleDb.OleDbDataAdapter
    Dim m_DS2 As DataSet
    Dim m_DA4 As OleDb.OleDbDataAdapter
    Dim m_DS As DataSet

    ''' <summary>
    ''' DataTableCollection has no public constructor, so this field can only hold the Tables
    ''' collection of some DataSet.
    ''' </summary>
    Dim m_Tables As DataTableCollection

    ''' <summary>
    ''' Holds Nothing until assigned, so string operations on it need a prior assignment.
    ''' </summary>
    Dim m_DocsPath As String
    Private m_DataChanged As Boolean

    ' Set when Backspace is pressed in TbCAddress1, TbCAddress2, TbCAddress3 or TbCompany, which
    ' stops AutoCaps for that box.
    Private ae, af, ag, ah As Boolean

End Class
