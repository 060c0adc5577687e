' Holds the invoice form's state fields, builds its designer controls in the constructor, and on
' disposal releases the designer components before the base form.
Partial Public Class Invoice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private m_Source As New BindingSource
    Private mRowsLocked As Boolean = False
    Private m_AddingNewRecord As Boolean = False
    Private m_LineEdit As Boolean = False
    Private m_EditState As Integer = 0
    Private mCellContent As String = ""
    Private mMatchFound As Boolean = False
    Private m_HandlerAdded As Boolean = False
    Private mLineDeleted As Boolean = False
    ''' <summary>
    ''' The bound is the upper index, so this holds four Decimals.
    ''' </summary>
    Private mLineTotals(3) As Decimal
    Private mInvTotals(5) As Decimal

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
