Imports System.Drawing.Printing
Imports System.Text.RegularExpressions

''' <summary>
''' Prints text as one print job, a line to each line of the text. Tags in a line: &lt;ST=n&gt;
''' moves the text on to n (hundredths of an inch from the page's left edge) and &lt;B&gt;…&lt;/B&gt;
''' prints in bold.
''' </summary>
Public Class VBPrint
    Public Font As New Font("Times New Roman", 12)
    Private mText As String
    Private WithEvents mDoc As New PrintDocument

    Public Sub New(Text As String, PrinterName As String)
        mText = Text
        mDoc.PrinterSettings.PrinterName = PrinterName
    End Sub

    Public Sub Print()
        mDoc.Print()
    End Sub

    Private Sub mDoc_PrintPage(sender As Object, e As PrintPageEventArgs) Handles mDoc.PrintPage
        Dim y As Single = e.MarginBounds.Top
        Using BoldFont As New Font(Font, FontStyle.Bold)
            For Each Line As String In Split(Replace(mText, vbCrLf, vbLf), vbLf)
                Dim x As Single = e.MarginBounds.Left
                Dim Fnt As Font = Font
                For Each Part As String In Regex.Split(Line, "(<[^>]*>)")
                    If Part = "<B>" Then
                        Fnt = BoldFont
                    ElseIf Part = "</B>" Then
                        Fnt = Font
                    ElseIf Part.StartsWith("<ST=") Then
                        x = CSng(Val(Mid(Part, 5)))
                    ElseIf Len(Part) > 0 Then
                        e.Graphics.DrawString(Part, Fnt, Brushes.Black, x, y)
                        x += e.Graphics.MeasureString(Part, Fnt).Width
                    End If
                Next
                y += Font.GetHeight(e.Graphics)
            Next
        End Using
    End Sub
End Class
