' Stands in for the Microsoft Excel interop (Microsoft.Office.Interop.Excel), which can't be had
' here: only the members ExcelExport.vb calls. SaveAs writes the sheet's cells to the file as plain
' text, one line a row, the cells of a row separated by tabs.
Imports System.IO

Namespace Global.Microsoft.Office.Interop.Excel

    <Global.System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return Workbooks.Items(Workbooks.Items.Count - 1).Sheet
            End Get
        End Property

        Public Sub Quit()
            For Each wb In Workbooks.Items.ToArray()
                wb.Close(False)
            Next
        End Sub
    End Class

    Public Class Workbooks
        Friend Items As New List(Of Workbook)

        Public Function Add() As Workbook
            Add = New Workbook With {.Owner = Me}
            Items.Add(Add)
        End Function
    End Class

    Public Class Workbook
        Friend Owner As Workbooks
        Friend Sheet As New Worksheet

        Public Sub SaveAs(Filename As String)
            Dim Lines As New List(Of String)
            For r = 1 To Sheet.LastRow
                Dim Cells As New List(Of String)
                For c = 1 To Sheet.LastColumn
                    Cells.Add(Sheet.Cells(r, c))
                Next
                Lines.Add(String.Join(vbTab, Cells))
            Next
            File.WriteAllLines(Filename, Lines)
        End Sub

        Public Sub Close(SaveChanges As Boolean)
            Owner.Items.Remove(Me)
        End Sub
    End Class

    Public Class Worksheet
        Private Values As New Dictionary(Of String, Object)
        Friend LastRow, LastColumn As Integer

        Public Property Cells(Row As Integer, Column As Integer) As Object
            Get
                Dim Value As Object = Nothing
                Values.TryGetValue(Row & "," & Column, Value)
                Return Convert.ToString(Value)
            End Get
            Set(value As Object)
                Values(Row & "," & Column) = value
                LastRow = Math.Max(LastRow, Row)
                LastColumn = Math.Max(LastColumn, Column)
            End Set
        End Property

        Public ReadOnly Property Columns As New Range
    End Class

    Public Class Range
        ' A plain-text sheet keeps no column widths, so there is nothing to fit.
        Public Sub AutoFit()
        End Sub
    End Class

End Namespace
