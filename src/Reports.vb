Public Class Reports

#Region "Form_Events"

    Private Sub Reports_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        'put tooltips on the controls in here
        Call GetTooltips()

    End Sub

    ''' <summary>
    ''' Fires only over the bare form; the pointer over a child control such as GbReport raises that
    ''' control's own MouseMove instead.
    ''' </summary>
    Private Sub Reports_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        MainSelect1.Hide()

    End Sub

#End Region

#Region "Tooltips"

    Private Sub GetTooltips()

        Dim ToolTip1 As New System.Windows.Forms.ToolTip
        With ToolTip1

            ' Delays are in milliseconds: the hint appears after 1 s, stays 5 s, and reshows after
            ' 0.5 s between controls.
            .AutoPopDelay = 5000
            .InitialDelay = 1000
            .ReshowDelay = 500
            .IsBalloon = True

            .SetToolTip(Me.BtnClose, "Close this Form")
            .SetToolTip(Me.BtnRun, "Run the chosen report")
            .SetToolTip(Me.GbReport, "Choose a report to run")

        End With

    End Sub

#End Region

#Region "Buttons"

    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click

        Me.Close()

    End Sub

    Private Sub BtnRun_Click(sender As System.Object, e As System.EventArgs) Handles BtnRun.Click

        Dim ErrorValue As Boolean = False

        ' The buttons share GbReport, so at most one branch runs.
        If Me.RbList0.Checked = True Then
            'specifier for which report to show.......
            ReportCustomerList.MdiParent = Main
            ReportCustomerList.Show()
        ElseIf Me.RbList1.Checked = True Then
            'specifier for which report to show.......
            ReportHistoryList.MdiParent = Main
            ReportHistoryList.Show()
        ElseIf Me.RbList2.Checked = True Then
            'specifier for which report to show.......
            ReportInvoiceList.MdiParent = Main
            ReportInvoiceList.Show()
        ElseIf Me.RbList3.Checked = True Then
            'specifier for which report to show.......
            ReportStatementList.MdiParent = Main
            ReportStatementList.Show()
        End If

    End Sub

#End Region

    Private Sub GbClose_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GbClose.MouseMove, GbReport.MouseMove

        MainSelect1.Hide()

    End Sub

End Class
