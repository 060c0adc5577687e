<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportHistoryList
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportHistoryList))
        Me.GbClose = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.GbGrid = New System.Windows.Forms.GroupBox()
        Me.LblTotals = New System.Windows.Forms.Label()
        Me.DgvReport = New System.Windows.Forms.DataGridView()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.GbReport = New System.Windows.Forms.GroupBox()
        Me.DtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GbClose.SuspendLayout()
        Me.GbGrid.SuspendLayout()
        CType(Me.DgvReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbReport.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GbClose
        '
        Me.GbClose.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbClose.Location = New System.Drawing.Point(25, 348)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(70, 70)
        Me.GbClose.TabIndex = 47
        Me.GbClose.TabStop = False
        Me.GbClose.Text = "Form"
        '
        'BtnClose
        '
        Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Image = Global.ServiceAdmin.My.Resources.Resources.Close24
        Me.BtnClose.Location = New System.Drawing.Point(10, 19)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(50, 40)
        Me.BtnClose.TabIndex = 4
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'GbGrid
        '
        Me.GbGrid.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbGrid.Controls.Add(Me.LblTotals)
        Me.GbGrid.Controls.Add(Me.DgvReport)
        Me.GbGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbGrid.Location = New System.Drawing.Point(150, 42)
        Me.GbGrid.Name = "GbGrid"
        Me.GbGrid.Size = New System.Drawing.Size(650, 381)
        Me.GbGrid.TabIndex = 48
        Me.GbGrid.TabStop = False
        Me.GbGrid.Text = "Matching Records"
        '
        'LblTotals
        '
        Me.LblTotals.AutoSize = True
        Me.LblTotals.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotals.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblTotals.Location = New System.Drawing.Point(13, 360)
        Me.LblTotals.Name = "LblTotals"
        Me.LblTotals.Size = New System.Drawing.Size(160, 13)
        Me.LblTotals.TabIndex = 41
        Me.LblTotals.Text = "No matching records found"
        '
        'DgvReport
        '
        Me.DgvReport.AllowUserToAddRows = False
        Me.DgvReport.AllowUserToDeleteRows = False
        Me.DgvReport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvReport.Location = New System.Drawing.Point(16, 22)
        Me.DgvReport.Name = "DgvReport"
        Me.DgvReport.Size = New System.Drawing.Size(619, 328)
        Me.DgvReport.TabIndex = 3
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblStatus.Location = New System.Drawing.Point(150, 16)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(650, 18)
        Me.lblStatus.TabIndex = 50
        Me.lblStatus.Text = "Ready"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GbReport
        '
        Me.GbReport.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbReport.Controls.Add(Me.DtpEndDate)
        Me.GbReport.Controls.Add(Me.Label2)
        Me.GbReport.Controls.Add(Me.DtpStartDate)
        Me.GbReport.Controls.Add(Me.Label1)
        Me.GbReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbReport.Location = New System.Drawing.Point(12, 44)
        Me.GbReport.Name = "GbReport"
        Me.GbReport.Size = New System.Drawing.Size(118, 128)
        Me.GbReport.TabIndex = 52
        Me.GbReport.TabStop = False
        Me.GbReport.Text = "Timeframe"
        '
        'DtpEndDate
        '
        Me.DtpEndDate.Checked = False
        Me.DtpEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpEndDate.Location = New System.Drawing.Point(10, 92)
        Me.DtpEndDate.Name = "DtpEndDate"
        Me.DtpEndDate.Size = New System.Drawing.Size(95, 20)
        Me.DtpEndDate.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "End"
        '
        'DtpStartDate
        '
        Me.DtpStartDate.Checked = False
        Me.DtpStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpStartDate.Location = New System.Drawing.Point(10, 38)
        Me.DtpStartDate.Name = "DtpStartDate"
        Me.DtpStartDate.Size = New System.Drawing.Size(95, 20)
        Me.DtpStartDate.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Start"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ReportHistoryList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 435)
        Me.Controls.Add(Me.GbReport)
        Me.Controls.Add(Me.GbClose)
        Me.Controls.Add(Me.GbGrid)
        Me.Controls.Add(Me.lblStatus)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportHistoryList"
        Me.Text = "History Report"
        Me.GbClose.ResumeLayout(False)
        Me.GbGrid.ResumeLayout(False)
        Me.GbGrid.PerformLayout()
        CType(Me.DgvReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbReport.ResumeLayout(False)
        Me.GbReport.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbClose As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents GbGrid As System.Windows.Forms.GroupBox
    Friend WithEvents LblTotals As System.Windows.Forms.Label
    Friend WithEvents DgvReport As System.Windows.Forms.DataGridView
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents GbReport As System.Windows.Forms.GroupBox
    Friend WithEvents DtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
