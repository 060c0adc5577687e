Imports System.Data.OleDb

Partial Public Class Customer
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private toolTip1 As New ToolTip() ' This Class provides a small quick window in which text is displayed. The control is usually used to describe the purpose of another control on a form. ToolTip can also be used to display helpful hints about a particular part of your application, or to provide a pop-up window that contains links to related resources.
    Private m_DataTable As New DataTable ' This Class represents the ADO.NET DataTable object
    Private m_RowPosition As Integer = 0
    Private m_DataTable2 As New DataTable ' This Class represents the ADO.NET DataTable object
    Private m_RowPosition2 As Integer = 0
    Private m_AddressCount As Integer = 1
    Private m_DataTable3 As New DataTable ' This Class represents the ADO.NET DataTable object
    Private m_RowPosition3 As Integer = 0
    Private m_VehicleCount As Integer = 1
    Private m_VehicleAdd As Boolean = False
    Private m_Source As New BindingSource
    Private mTbl As New DataTable
    Private mCol1 As New DataColumn
    Private mCol2 As New DataColumn
    Private mCol3 As New DataColumn

    Protected Ratio As Single = 0
    Protected CurrRow As Integer = 0
    Private pf As New PrintingFormat

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects are
            ' left alone; components stays Nothing when the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base cleanup sits in Finally so the form's own handle and resources are still
            ' released if disposing the component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
