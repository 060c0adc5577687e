Partial Class Supplier
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer


    Private toolTip1 As System.Windows.Forms.ToolTip = New System.Windows.Forms.ToolTip()

    Private m_DataTable As DataTable = New DataTable()
    Private m_RowPosition As Integer = 0

    Private m_DataTable2 As DataTable = New DataTable()
    Private m_RowPosition2 As Integer = 0
    Private m_AddressCount As Integer = 1

    Private m_DataTable3 As DataTable = New DataTable()
    Private m_RowPosition3 As Integer = 0

    Private m_Source As BindingSource = New BindingSource()

    Private mTbl As New DataTable
    Private mCol1 As New DataColumn
    Private mCol2 As New DataColumn
    Private mCol3 As New DataColumn


    Protected Ratio As Single = 0.0
    Protected CurrRow As Integer = 0

    Dim pf As New PrintingFormat

End Class
