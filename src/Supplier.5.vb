' Prints a service sheet for the selected history record. Each print action builds a fresh
' PrintDocument in Pd, resets CurrRow and Ratio, and starts the job. The PrintPage handler then
' draws, in order: a header read from the current user's registry, the ListView1 table, the
' selected record's title and description, up to three history entries, and, unless mPrintAll is
' set, notes and blank work sections. When the table overflows a page, CurrRow carries the next
' row into the following PrintPage call, so it must be zero before each new job.
Imports System.Drawing.Printing

Partial Public Class Supplier
    Inherits System.Windows.Forms.Form

    Private n As Boolean

#Region "printing"

    ''' <summary>
    ''' Because Pd is declared WithEvents, assigning a new PrintDocument to it re-attaches
    ''' Pd_PrintPage, so the handler always serves the current job.
    ''' </summary>
    Private WithEvents Pd As Printing.PrintDocument
    Property PaperSize As Printing.PaperSize

    Private Sub X100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles X100ToolStripMenuItem.Click
        ' The PrinterFile value is written to the current user's registry before LabelPrint is
        ' called, so the setting is already in place when LabelPrint runs.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "PrinterFile", "Address3.lbx")
        LabelPrint()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        ' The page handler reads DGVHistory.CurrentRow.Index, so printing is refused when no
        ' history row is selected.
        If DGVHistory.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Print this Service Sheet?", vbYesNo, "Question") = vbYes Then
            SetListView()

            Print()
            ' The second copy is a complete second job, and Print resets CurrRow so it starts
            ' again from the first table row.
            If RBCopies2.Checked Then Print()    'we are printing 2 copies

            Standard.AutohideMsg("Form(s) sent to the printer", 40)
        Else
            Standard.AutohideMsg("Print cancelled by user", 40)
        End If
    End Sub

    Private Sub BtnPrintAll_Click(sender As Object, e As EventArgs) Handles BtnPrintAll.Click
        If MsgBox("Print all History records?", vbYesNo, "Question") = vbYes Then

            ' Printing all records is left to the HistoryListPrint form, shown inside Main, rather
            ' than done by this form's PrintPage handler.
            HistoryListPrint.MdiParent = Main
            HistoryListPrint.Show()
        Else
            Standard.AutohideMsg("Print cancelled by user", 40)
        End If
    End Sub

    ''' <summary>
    ''' Pd.Print raises PrintPage once per page and keeps going while the handler sets HasMorePages
    ''' to True.
    ''' </summary>
    Sub Print()
        Pd = New Printing.PrintDocument
        Pd.DocumentName = "Service Sheet Printout"

        ' CurrRow must be zero here, because the handler starts its table loop at CurrRow and a
        ' value left from an earlier job would skip rows.
        Ratio = 1 'starting Ratio and Y
        CurrRow = 0

        Pd.Print()

    End Sub
    ''' <summary>
    ''' Uses the same setup as Print, but the preview dialog drives the PrintPage calls to render
    ''' the pages on screen.
    ''' </summary>
    Sub PrintPreview()
        Pd = New Printing.PrintDocument
        Pd.DocumentName = "Service Sheet Printout"

        Ratio = 1 'starting Ratio and Y
        CurrRow = 0

        Dim frmPrintPreview As New PrintPreviewDialog
        frmPrintPreview.Document = Pd
        frmPrintPreview.ShowDialog()
    End Sub

    Private Sub Pd_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles Pd.PrintPage        'this handles the printing of the full form onto the page
        Dim Header As ColumnHeader
        Dim grfx As Graphics = e.Graphics
        Dim X As Integer = 0
        Dim LastRow As Integer
        Dim Font As System.Drawing.Font = ListView1.Font
        Dim Brush As System.Drawing.Brush = Brushes.Black
        Dim Y As Integer = 0             ' start position on form
        Dim RowHeight As Integer = 0
        Dim Drift As Integer = 1
        Dim subitem As ListViewItem.ListViewSubItem
        ' A VB array bound is the upper index, so each array has one slot more than there are
        ' columns. ColX and ColWidth keep each header's left edge and width so that the data cells
        ' line up under it.
        Dim ColX(ListView1.Columns.Count) As Integer
        Dim ColWidth(ListView1.Columns.Count) As Integer
        Dim ColPos As Integer = 0
        Dim Row As Integer
        Dim rect As RectangleF
        Dim Str As String = ""

        '*****define start new page below*******************
        e.HasMorePages = False
        Dim RowCount As Integer = ListView1.Items.Count        'no of rows in listview

        '********Set up the page details****************************

        Dim My_Page_Size As PageSettings = Pd.DefaultPageSettings
        ' The paper height grows 20 units per table row on top of a 350-unit base, so 10 rows give
        ' 550. The size and margins are set on Pd's DefaultPageSettings.
        Dim Length As Double = RowCount * 20 + 350
        Dim PaperSize As New PaperSize("Cust", 800, Length)
        My_Page_Size.Margins.Top = 15
        My_Page_Size.Margins.Bottom = 20         'this works!
        My_Page_Size.PaperSize = PaperSize    'sets the page size
        ' Clearing the local variable only drops this reference; the size and margins stay on
        ' Pd.DefaultPageSettings.
        My_Page_Size = Nothing

        '*********************first print headers in colTitles position********************

        Dim hFont As Font = New Font("Courier New", 16, FontStyle.Bold)

        Dim lm As Integer = Pd.DefaultPageSettings.Margins.Left
        Dim tm As Integer = Pd.DefaultPageSettings.Margins.Top + 5

        Dim hstr As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "TName", "")
        ' The start x moves 6 units left per character, so a 20-character name starts at 350 - 120
        ' = 230.
        Dim spflen As Integer = 350 - Len(hstr) * 6
        e.Graphics.DrawString(hstr, hFont, Brushes.Blue, spflen, tm)
        hstr = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "TPhone", "")
        spflen = 350 - Len(hstr) * 6           'right justify
        e.Graphics.DrawString(hstr, hFont, Brushes.Blue, spflen, tm + 25)

        tm += 55  'new row

        hstr = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "THeader1", "Service Visit Sheet")
        e.Graphics.DrawString(hstr, hFont, Brushes.Black, lm + 135, tm)

        hstr = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Alvobex\ServiceAdmin", "THeader2", "")
        ' At 10pt the shift is 4.4 units per character: 30 characters start at 368 - 132 = 236,
        ' and the result is rounded into an Integer.
        spflen = 368 - Len(hstr) * 4.4                    'right justify
        Font = New Font("Courier New", 10, FontStyle.Regular)
        e.Graphics.DrawString(hstr, Font, Brushes.Black, spflen, tm + 20)

        tm += 40                    'adjust line for 2 line head
        Dim pgset As PageSettings = Pd.DefaultPageSettings
        e.Graphics.DrawLine(Pens.Black, 0, tm, e.PageBounds.Width, tm)
        pgset = Nothing
        tm += 40               'end of header section

        ' The table's top is fixed at 125 and is not derived from tm.
        Y = 125                                '125 is the position on the page that the Listview will start being printed from
        Font.Dispose()
        Font = New Font("Courier New", 12, FontStyle.Bold)

        For Each Header In ListView1.Columns
            ' RowHeight becomes the tallest header text measured with wrapping to its column
            ' width, and each rect uses the running maximum at that point.
            RowHeight = CInt(Math.Max(CSng(RowHeight), grfx.MeasureString(Header.Text, Font, Header.Width).Height))
            ColX(ColPos) = X
            ColWidth(ColPos) = Header.Width
            rect = New RectangleF(ColX(ColPos), Y, ColWidth(ColPos), RowHeight)
            ' Columns of zero width draw nothing, but they still get a slot in ColX and ColWidth.
            If rect.Width > 0 Then
                grfx.DrawString(Header.Text, Font, Brush, rect, pf.MidLeft) 'this should print the column header above the row
            End If
            X += Header.Width
            ColPos += 1
        Next

        '********************next set ot the price per packet section in font 10********************
        Font.Dispose()
        Font = New Font("Courier New", 12, FontStyle.Regular)
        Dim pgset1 As PageSettings = Pd.DefaultPageSettings
        pgset1 = Nothing
        ' Drift leaves a 1-unit gap below each row.
        Y += RowHeight + Drift
        LastRow = ListView1.Items.Count - 1

        ' Starting at CurrRow lets a continued page resume exactly where the previous page
        ' stopped.
        For Row = CurrRow To LastRow           'row 0 is the column headings

            ' The check uses the previous row's height twice as headroom. For example, with Y =
            ' 1000, RowHeight = 20 and a page height of 1030, 1040 > 1030, so the row moves to the
            ' next page and HasMorePages makes PrintPage run again.
            If Y + RowHeight + RowHeight > e.PageBounds.Height Then
                CurrRow = Row
                e.HasMorePages = True
                Exit For
            End If

            X = 0                                             'set start point to left margin
            ' The height is reset so that each row is measured only from its own cells.
            RowHeight = 0

            Dim Col As Integer = 0
            For Each subitem In ListView1.Items(Row).SubItems
                RowHeight = CInt(Math.Max(CSng(RowHeight), grfx.MeasureString(subitem.Text, Font, ColWidth(Col)).Height))
                rect = New RectangleF(ColX(Col), Y, ColWidth(Col), RowHeight)
                If rect.Width > 0 Then
                    grfx.DrawString(subitem.Text, Font, Brush, rect, pf.MidLeft)
                End If
                Col += 1
            Next
            Y += RowHeight + Drift
        Next

        ' *************************add history list to the page

        LastRow = DGVHistory.RowCount - 1
        ' LastRow is now reused for the history grid, holding its row count minus one, and X goes
        ' back to the left edge for the section titles.
        X = 10
        Font.Dispose()
        Font = New Font("Courier New", 12, FontStyle.Bold)
        e.Graphics.DrawString("Title", Font, Brushes.Black, X, Y)
        Font.Dispose()
        Font = New Font("Courier New", 10, FontStyle.Regular)
        Y += 20
        X = 500
        ' The title comes from the grid's selected row, is indented by four spaces and is drawn at
        ' x = 1.
        Str = "    " & DGVHistory.Item("Title", DGVHistory.CurrentRow.Index).Value
        e.Graphics.DrawString(Str, Font, Brushes.Black, 1, Y)
        Dim NoOfLines As Integer = GetCharCount(Str, vbLf)
        Y += 30
        X = 10

        ' *************************Description***************************************************
        Y += 20
        Font.Dispose()
        Font = New Font("Courier New", 12, FontStyle.Bold)
        e.Graphics.DrawString("Description", Font, Brushes.Black, X, Y)
        Font.Dispose()
        Font = New Font("Courier New", 10, FontStyle.Regular)

        Y += 30
        ' Concatenating "" turns an empty cell value into an empty string before it is drawn and
        ' counted.
        Str = DGVHistory.Item("Description", DGVHistory.CurrentRow.Index).Value & ""
        e.Graphics.DrawString(Str, Font, Brushes.Black, 1, Y)
        NoOfLines = GetCharCount(Str, vbLf)
        ' Each line feed adds 18 units, so three line feeds give 30 + 54 = 84.
        Y += 30 + NoOfLines * 18

        grfx.DrawLine(Pens.Black, 0, Y, e.PageBounds.Width, Y)


        '*************************history**********************************************************
        X = 10
        Y += 20
        Font.Dispose()
        Font = New Font("Courier New", 12, FontStyle.Bold)
        e.Graphics.DrawString("History List (Last 3)", Font, Brushes.Black, X, Y)

        ' The loop below runs from row 1, so at most rows 1 to 3 are listed and row 0 is never
        ' part of the history list.
        If LastRow > 3 Then LastRow = 3      'fix for maximum of 3 lines printed
        Font.Dispose()
        Font = New Font("Courier New", 10, FontStyle.Regular)

        ' LastRow is 0 when the grid has exactly one row; with an empty grid it is -1, and the
        ' loop below then runs no times.
        If LastRow = 0 Then
            'no history to be printed - just leave space for entries
            Y += 18
            e.Graphics.DrawString("No records available", Font, Brushes.Black, 1, Y)
            Y += 18
        Else
            For Row = 1 To LastRow
                Y += 18
                e.Graphics.DrawString("Visit Date:   " & DGVHistory.Item("VisitDate", Row).Value & ", " & DGVHistory.Item("VisitTime", Row).Value, Font, Brushes.Black, 1, Y)
                Y += 18
                e.Graphics.DrawString("Title:   " & DGVHistory.Item("Title", Row).Value, Font, Brushes.Black, 1, Y)
                Y += 18
                Str = DGVHistory.Item("Description", Row).Value & ""
                e.Graphics.DrawString("Description:   " & Str, Font, Brushes.Black, 1, Y)
                ' Here line breaks are counted as CR-LF pairs at 20 units each, so two breaks give
                ' 20 + 40 = 60.
                NoOfLines = GetCharCount(Str, vbNewLine)
                Y += 20 + NoOfLines * 20

                ' The list stops once fewer than 200 units are left below Y.
                If Y + 200 > e.PageBounds.Height Then Exit For

            Next
        End If

        ' When mPrintAll is True, the sheet ends after the history list and only the footer
        ' follows.
        If mPrintAll Then
            'don't print the notes and workshop and other info if we are printing all the history
        Else

            '****************************************NOTES ***************************
            Y += 20
            Font.Dispose()
            Font = New Font("Courier New", 12, FontStyle.Bold)
            e.Graphics.DrawString("Notes", Font, Brushes.Black, X, Y)

            Y += 18
            Font.Dispose()
            Font = New Font("Courier New", 12, FontStyle.Regular)
            ' Empty notes are replaced by a placeholder, so the section is never blank.
            If Len(TbNotes.Text) > 0 Then
                e.Graphics.DrawString(TbNotes.Text, Font, Brushes.Black, 1, Y)
            Else
                e.Graphics.DrawString("No notes available", Font, Brushes.Black, 1, Y)
            End If
            Y += 40

            '****************************************WORKSHOP details***************************

            Font.Dispose()
            Font = New Font("Courier New", 12, FontStyle.Bold)
            e.Graphics.DrawString("Further actions", Font, Brushes.Black, X, Y)
            Font.Dispose()
            Font = New Font("Courier New", 12, FontStyle.Regular)
            ' The workshop and leads line appears only for two particular gs_User values; for
            ' everyone else only the spacing and rule below are drawn.
            If gs_User = "Alex" Or gs_User = "Sam" Then
                Y += 40
                Str = "Workshop   Yes    No      |     Leads:   0    1    2"
                e.Graphics.DrawString(Str, Font, Brushes.Black, 1, Y)
            End If


            'draw a line under the workshop
            Y += 40
            grfx.DrawLine(Pens.Black, 0, Y, e.PageBounds.Width, Y)

            '****************************work carried out*************************
            Y += 20
            Font.Dispose()
            Font = New Font("Courier New", 12, FontStyle.Bold)
            e.Graphics.DrawString("Work carried out", Font, Brushes.Black, X, Y)
            Font.Dispose()
            Font = New Font("Courier New", 12, FontStyle.Regular)

            Y += 20

            ' This draws two empty ruled lines, 40 units apart, across the full page width.
            For Lines = 1 To 2
                Y += 40
                grfx.DrawLine(Pens.Black, 0, Y, e.PageBounds.Width, Y)
            Next
        End If

        '**************************print another twice below at tm************************************
        Y += 40  'vertical spacing for the copies
        Font.Dispose()
        Font = New Font("Courier New", 9, FontStyle.Bold)
        ' The footer goes at the final Y, with X still at 10 from the earlier sections.
        e.Graphics.DrawString("Printed by ServiceAdmin software (vendor-site.example)", Font, Brushes.Blue, X, Y)
        Font.Dispose()
        ' The fonts created in this handler are disposed here, while the shared Brushes and Pens
        ' are left alone.
        hFont.Dispose()
    End Sub

#End Region

    Private Sub BtnContact_Click(sender As Object, e As EventArgs) Handles BtnContact.Click
        ' Sets the last-contact picker to today's date.
        DtpLastContact.Text = Today
    End Sub

End Class
