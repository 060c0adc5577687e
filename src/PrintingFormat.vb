Imports System.Drawing.Printing

''' <summary>
''' Fonts, alignments and the wrapped cell text that the list printouts (HistoryListPrint) draw.
''' </summary>
Public Class PrintingFormat
    Public FntTitle As New Font("Arial", 14, FontStyle.Bold)
    Public FntTableHeader As New Font("Arial", 10, FontStyle.Bold)
    Public FntTableCell As New Font("Arial", 9, FontStyle.Regular)
    ' NoClip: Mono places printed text further out than it measures it, and would cut it off at the cell.
    Public MidCenter As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoClip}
    Public MidLeft As New StringFormat With {.Alignment = StringAlignment.Near, .LineAlignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoClip}

    ''' <summary>
    ''' Draws Text wrapped to Width with its top at y and returns the y below it. With MeasureOnly
    ''' nothing is drawn.
    ''' </summary>
    Public Function PrintCellText(Text As String, x As Integer, y As Integer, Width As Integer, e As PrintPageEventArgs,
                                  Fnt As Font, Format As StringFormat, MeasureOnly As Boolean) As Integer
        Dim Height As Integer = CInt(Math.Ceiling(e.Graphics.MeasureString(Text, Fnt, Width, Format).Height)) + 4
        If Not MeasureOnly Then e.Graphics.DrawString(Text, Fnt, Brushes.Black, New RectangleF(x, y, Width, Height), Format)
        Return y + Height
    End Function
End Class
