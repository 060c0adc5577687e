<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportStatementList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GbClose = New System.Windows.Forms.GroupBox
        Me.BtnClose = New System.Windows.Forms.Button
        Me.GbGrid = New System.Windows.Forms.GroupBox
        Me.LblTotals = New System.Windows.Forms.Label
        Me.DgvReport = New System.Windows.Forms.DataGridView
        Me.lblStatus = New System.Windows.Forms.Label
        Me.GbClose.SuspendLayout()
        Me.GbGrid.SuspendLayout()
        CType(Me.DgvReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GbClose
        '
        Me.GbClose.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Location = New System.Drawing.Point(35, 348)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(70, 70)
        Me.GbClose.TabIndex = 1
        Me.GbClose.TabStop = False
        Me.GbClose.Text = "Form"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(10, 19)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(50, 40)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'GbGrid
        '
        Me.GbGrid.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbGrid.Controls.Add(Me.LblTotals)
        Me.GbGrid.Controls.Add(Me.DgvReport)
        Me.GbGrid.Location = New System.Drawing.Point(150, 42)
        Me.GbGrid.Name = "GbGrid"
        Me.GbGrid.Size = New System.Drawing.Size(650, 381)
        Me.GbGrid.TabIndex = 0
        Me.GbGrid.TabStop = False
        Me.GbGrid.Text = "Customers owing"
        '
        'LblTotals
        '
        Me.LblTotals.AutoSize = True
        Me.LblTotals.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblTotals.Location = New System.Drawing.Point(14, 358)
        Me.LblTotals.Name = "LblTotals"
        Me.LblTotals.Text = "No matching records found"
        '
        'DgvReport
        '
        Me.DgvReport.AllowUserToAddRows = False
        Me.DgvReport.AllowUserToDeleteRows = False
        Me.DgvReport.ReadOnly = True
        Me.DgvReport.Location = New System.Drawing.Point(17, 19)
        Me.DgvReport.Name = "DgvReport"
        Me.DgvReport.Size = New System.Drawing.Size(619, 328)
        Me.DgvReport.TabIndex = 0
        '
        'lblStatus
        '
        Me.lblStatus.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblStatus.Location = New System.Drawing.Point(150, 16)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(650, 18)
        Me.lblStatus.Text = "Statement Report: customers with an outstanding balance"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ReportStatementList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 435)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.GbGrid)
        Me.Controls.Add(Me.GbClose)
        Me.Name = "ReportStatementList"
        Me.Text = "Statement Report"
        Me.GbClose.ResumeLayout(False)
        Me.GbGrid.ResumeLayout(False)
        Me.GbGrid.PerformLayout()
        CType(Me.DgvReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbClose As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents GbGrid As System.Windows.Forms.GroupBox
    Friend WithEvents DgvReport As System.Windows.Forms.DataGridView
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents LblTotals As System.Windows.Forms.Label
End Class
