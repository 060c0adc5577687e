Imports System.Data.OleDb
Imports System.Drawing.Printing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Supplier
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer


    Friend WithEvents BtnSMS As System.Windows.Forms.Button
    ''' <summary>
    ''' WithEvents lets methods of this partial class attach to these controls' events through
    ''' Handles clauses. TbEmail, TbMobile and TbPhone are plain text boxes, so nothing in their
    ''' declaration restricts what format is typed into them.
    ''' </summary>
    Friend WithEvents TbEmail As System.Windows.Forms.TextBox
    Friend WithEvents TbMobile As System.Windows.Forms.TextBox
    Friend WithEvents TbPhone As System.Windows.Forms.TextBox
    Friend WithEvents LblEmail As System.Windows.Forms.Label
    Friend WithEvents LblMobile As System.Windows.Forms.Label
    Friend WithEvents LblPhone As System.Windows.Forms.Label
    ''' <summary>
    ''' CmbCity and CmbCounty are combo boxes, so those values can be chosen from a list or typed.
    ''' The address lines and postcode are free-text boxes.
    ''' </summary>
    Friend WithEvents GbAddress As System.Windows.Forms.GroupBox
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCounty As System.Windows.Forms.ComboBox
    Friend WithEvents LblLabelPrint As System.Windows.Forms.Label
    Friend WithEvents TbPostcode As System.Windows.Forms.TextBox
    Friend WithEvents TbAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents TbAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents TbAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents LblPostcode As System.Windows.Forms.Label
    Friend WithEvents LblCounty As System.Windows.Forms.Label
    Friend WithEvents LblCity As System.Windows.Forms.Label
    Friend WithEvents LblAddress3 As System.Windows.Forms.Label
    Friend WithEvents LblAddress2 As System.Windows.Forms.Label
    Friend WithEvents LblAddress1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' An ErrorProvider shows an icon with a tooltip beside whichever control it is given a message
    ''' for. One instance can serve every input on the form.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Two separate OpenFileDialog fields are declared, this one and OpenFileDialog1.
    ''' FolderBrowserDialog1 picks a folder rather than a file.
    ''' </summary>
    Friend WithEvents OpenFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents LblCreated As System.Windows.Forms.Label
    Friend WithEvents LblCurrentUser2 As System.Windows.Forms.Label
    Friend WithEvents LblCurrentUser As System.Windows.Forms.Label
    Friend WithEvents LblCreateDate As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents X90ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents X90ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents X100ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TbWebsite As TextBox
    Friend WithEvents Label8 As Label

    Private m_Editstate As Integer

    Private m_MouseIsDown As Boolean

    Private m_ContactID As Integer

    Private m_ContactLock As Boolean

    ' Set when Backspace is pressed in TbCAddress1, TbCAddress2, TbCAddress3 or TbCompany, which
    ' stops AutoCaps for that box.
    Private CAddress1KeyFlag, CAddress2KeyFlag, CAddress3KeyFlag, CompanyKeyFlag As Boolean

    ''' <summary>
    ''' Each adapter below is paired with its own OleDbCommandBuilder and DataTable. The builder
    ''' derives insert, update and delete commands from its adapter's select command. That only
    ''' works when the select reads a single table and returns a primary key or unique column.
    ''' </summary>
    Private m_DA As OleDbDataAdapter    'Main record Supplier
    Private m_CB As OleDbCommandBuilder

    Private m_DA2 As OleDbDataAdapter    ' Access table supphistory
    Private m_CB2 As OleDbCommandBuilder

    Private m_DA3 As OleDbDataAdapter   'Additional Address
    Private m_CB3 As OleDbCommandBuilder

    Private mPrintAll As Boolean
    ''' <summary>
    ''' Unlike m_DA, m_DA2 and m_DA3, neither m_DA5 nor m_DA4 has an OleDbCommandBuilder field
    ''' beside it. m_DA5 is grouped with its own DataSet, m_DS2, which is kept apart from m_DS.
    ''' </summary>
    Private m_DA5 As OleDbDataAdapter
    Private m_DS2 As DataSet

    Private m_DA4 As OleDbDataAdapter
    Private m_DS As DataSet
    ''' <summary>
    ''' DataTableCollection is the type of DataSet.Tables, so this field can hold a dataset's table
    ''' collection and reach its tables by name or index.
    ''' </summary>
    Private m_Tables As Data.DataTableCollection

    ''' <summary>
    ''' PageSettings holds the margins, paper size and orientation used when printing through
    ''' System.Drawing.Printing.
    ''' </summary>
    Private PS As System.Drawing.Printing.PageSettings

    ''' <summary>
    ''' These integers are class fields rather than locals, so their values persist between calls to
    ''' any method of the form.
    ''' </summary>
    Private PWArea As Integer
    Private PHArea As Integer
    Private xZero As Integer
    Private yZero As Integer
    Private iPage As Integer
    Private mRow As Integer

End Class
