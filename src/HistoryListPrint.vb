Imports System.Drawing.Printing

Public Class HistoryListPrint

    Dim toolTip1 As New ToolTip
    Dim pf As New PrintingFormat
    Dim PS As PageSettings
    Dim PWArea As Integer
    Dim PHArea As Integer
    Dim xZero As Integer
    Dim yZero As Integer
    Dim iPage As Integer
    Dim mRow As Integer

    Private Sub HistoryListPrint_Load(sender As Object, e As EventArgs) Handles Me.Load

        LblStatus.Text = "Print History List for " + Customer.CmbTitle.Text + " " + Customer.CmbFirstName.Text + " " + Customer.CmbLastName.Text

        Dim NewSize As Size = TextRenderer.MeasureText(LblStatus.Text, LblStatus.Font)

        LblStatus.Width = NewSize.Width
        ' The extra 130 pixels leave room for the button column to the left of the label.
        Me.Width = NewSize.Width + 130

        CenterToParent()
        GetTooltips()

        Exit Sub

    End Sub

    Private Sub GetTooltips()

        ' Set up the ToolTip text for the Object.
        toolTip1.AutoPopDelay = 5000
        toolTip1.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        toolTip1.IsBalloon = True

        toolTip1.SetToolTip(GbPrintAll, "<Print All> button")
        toolTip1.SetToolTip(BtnPrintAll, "Print all matching records")

        toolTip1.SetToolTip(GbClose, "<Close> button")
        toolTip1.SetToolTip(BtnClose, "Close this Form now")

        Exit Sub

    End Sub

    Private Sub HistoryList_BeginPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles HistoryList.BeginPrint
        ' Set the default page settings, margin sizes and text area
        PS = Me.HistoryList.DefaultPageSettings
        ' Printable width is the paper width minus the left and right margins, in hundredths of an
        ' inch; for example, 850 - (100 + 100) = 650.
        PWArea = PS.PaperSize.Width - (PS.Margins.Left + PS.Margins.Right)
        PHArea = PS.PaperSize.Height - (PS.Margins.Left + PS.Margins.Right)
        xZero = PS.Margins.Left
        yZero = PS.Margins.Top
        ' BeginPrint resets the page and row counters, so every Print() call starts again at the
        ' first grid row with the title page.
        iPage = 0
        mRow = 0
        Exit Sub

    End Sub

    Private Sub HistoryList_PrintPage(sender As Object,
           e As System.Drawing.Printing.PrintPageEventArgs) _
           Handles HistoryList.PrintPage

        ' Description: Use the Graphics coordinates to output data text for each
        ' cell. The PrintPage event computes text and relies on the justification
        ' style to anchor the text. Pass current cell values into the reporting engine

        Dim stReportHead As String
        Dim yPosn As Integer
        Dim i As Integer, mcol As Integer
        Dim ColWidth() As Integer
        Dim ColPosn() As Integer
        Dim iStart As Integer
        Dim Newyposn As Integer
        Dim RowPosn As Integer
        Dim MaxPosn As Integer

        stReportHead = "History List for " + Customer.CmbTitle.Text + " " + Customer.CmbFirstName.Text + " " + Customer.CmbLastName.Text

        yPosn = yZero
        If iPage = 0 Then
            ' Output the report title as a header and center it. Adjust yPosning.
            yPosn = pf.PrintCellText(stReportHead, xZero, yPosn, PWArea, e, pf.FntTitle,
                          pf.MidCenter, False)
        End If
        yPosn += 10
        ' Only the first page carries the title and the extra 10-unit gap.
        If iPage > 0 Then
            yPosn = yZero
        End If

        ' Table starts here
        ' Column Headings start here
        Dim dgvHeaders() As String = {"Date", "Title", "Description"}
        ReDim ColWidth(dgvHeaders.Length - 1)
        ReDim ColPosn(dgvHeaders.Length - 1)
        ' The fractions add up to 1.0, so the three columns fill the printable width. With PWArea
        ' 600 they are 78, 120 and 402.
        ColWidth(0) = 0.13 * PWArea
        ColWidth(1) = 0.2 * PWArea
        ColWidth(2) = 0.67 * PWArea

        iStart = xZero
        ' ColPosn keeps each column's left edge, and the data rows reuse it. The header order must
        ' match the order of the row cells.
        For i = 0 To dgvHeaders.Length - 1
            ColPosn(i) = iStart
            iStart = iStart + ColWidth(i)
            Newyposn = pf.PrintCellText(dgvHeaders(i), ColPosn(i), yPosn, ColWidth(i), e, pf.FntTableHeader,
                                    pf.MidCenter, False)

        Next i
        ' Draw boxes for column heading
        For i = 0 To dgvHeaders.Length - 1
            ' Boxes are drawn only after the text, because the height comes from the last heading
            ' printed.
            e.Graphics.DrawRectangle(Pens.Black, ColPosn(i), yPosn, ColWidth(i), Newyposn - yPosn)
        Next i

        yPosn = Newyposn
        MaxPosn = 0

        With Customer.DGVHistory
            If .RowCount > 0 Then
                ' Continue na
            Else
                ' By this point the title and headings are already on the page.
                AutohideMsg("No records available to print!", 0)
                Exit Sub
            End If

            While mRow <= .RowCount - 1
                ' Moving CurrentCell makes .CurrentRow point to row mRow. It also moves the
                ' selection in the customer grid.
                Customer.DGVHistory.CurrentCell = Customer.DGVHistory.Rows(mRow).Cells(0)
                ' Insert columns here
                On Error Resume Next
                RowPosn = pf.PrintCellText(.CurrentRow.Cells("VisitDate").Value, ColPosn(0), yPosn, ColWidth(0), e, pf.FntTableCell,
                            pf.MidCenter, False)
                ' Save the maximum printed yPosition
                If RowPosn > MaxPosn Then MaxPosn = RowPosn
                ' Follow with another Cell of text data all on one line.
                RowPosn = pf.PrintCellText(.CurrentRow.Cells("Title").Value, ColPosn(1), yPosn, ColWidth(1), e, pf.FntTableCell,
                            pf.MidLeft, False)
                ' Save the maximum printed yPosition
                If RowPosn > MaxPosn Then MaxPosn = RowPosn
                ' Follow with another Description cell of text data.
                RowPosn = pf.PrintCellText(.CurrentRow.Cells("Description").Value, ColPosn(2), yPosn, ColWidth(2), e, pf.FntTableCell,
                            pf.MidLeft, False)
                ' Save the maximum printed yPosition
                If RowPosn > MaxPosn Then MaxPosn = RowPosn
                ' So now the row height is the largest of the columns
                ' Print out the boxes for THIS ROW
                For mcol = 0 To dgvHeaders.Length - 1
                    e.Graphics.DrawRectangle(Pens.Black, ColPosn(mcol), yPosn, ColWidth(mcol), MaxPosn - yPosn)
                Next mcol

                yPosn = MaxPosn

                ' The break is tested only after a whole row is drawn, so a tall row may run past
                ' the limit. With PHArea 1000, a new page starts once yPosn reaches 950.
                If yPosn >= 0.95 * PHArea Then
                    ' There is to be another page
                    e.HasMorePages = True
                    iPage += 1
                    ' The row just drawn is counted before leaving, so the next page starts with
                    ' the following row instead of repeating it.
                    mRow += 1
                    Exit Sub
                End If
                mRow += 1
            End While
            If mRow = .RowCount Then e.HasMorePages = False

        End With


        Exit Sub

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Exit Sub

    End Sub

    Private Sub BtnPrintAll_Click(sender As Object, e As EventArgs) Handles BtnPrintAll.Click

        ' Checking for rows here keeps an empty grid from reaching PrintPage.
        If Customer.DGVHistory.RowCount > 0 Then
            HistoryList.Print()
            LblStatus.Text = "Matching Record(s) sent to the printer"
            Dim NewSize As Size = TextRenderer.MeasureText(LblStatus.Text, LblStatus.Font)

            LblStatus.Width = NewSize.Width
            Me.Width = NewSize.Width + 130
            CenterToParent()
        Else
            LblStatus.Text = "No records to print!"
        End If

    End Sub

End Class
