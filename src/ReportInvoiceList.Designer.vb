<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportInvoiceList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportInvoiceList))
        Me.GbReport = New System.Windows.Forms.GroupBox
        Me.DtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.DtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.GbClose = New System.Windows.Forms.GroupBox
        Me.BtnClose = New System.Windows.Forms.Button
        Me.GbGrid = New System.Windows.Forms.GroupBox
        Me.LblTotals = New System.Windows.Forms.Label
        Me.DgvReport = New System.Windows.Forms.DataGridView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.BtnPay = New System.Windows.Forms.Button
        Me.RbList2 = New System.Windows.Forms.RadioButton
        Me.RbList3 = New System.Windows.Forms.RadioButton
        Me.RbList1 = New System.Windows.Forms.RadioButton
        Me.lblStatus = New System.Windows.Forms.Label
        Me.GbReport.SuspendLayout()
        Me.GbClose.SuspendLayout()
        Me.GbGrid.SuspendLayout()
        CType(Me.DgvReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbReport
        '
        Me.GbReport.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbReport.Controls.Add(Me.DtpEndDate)
        Me.GbReport.Controls.Add(Me.Label2)
        Me.GbReport.Controls.Add(Me.DtpStartDate)
        Me.GbReport.Controls.Add(Me.Label1)
        Me.GbReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbReport.Location = New System.Drawing.Point(16, 21)
        Me.GbReport.Name = "GbReport"
        Me.GbReport.Size = New System.Drawing.Size(118, 128)
        Me.GbReport.TabIndex = 37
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
        'GbClose
        '
        Me.GbClose.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbClose.Location = New System.Drawing.Point(35, 348)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(70, 70)
        Me.GbClose.TabIndex = 38
        Me.GbClose.TabStop = False
        Me.GbClose.Text = "Form"
        '
        'BtnClose
        '
        Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Image = My.Resources.Resources.Close24
        Me.BtnClose.Location = New System.Drawing.Point(10, 19)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(50, 40)
        Me.BtnClose.TabIndex = 7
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
        Me.GbGrid.TabIndex = 39
        Me.GbGrid.TabStop = False
        Me.GbGrid.Text = "Matching Records"
        '
        'LblTotals
        '
        Me.LblTotals.AutoSize = True
        Me.LblTotals.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotals.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblTotals.Location = New System.Drawing.Point(14, 358)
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
        Me.DgvReport.Location = New System.Drawing.Point(17, 19)
        Me.DgvReport.Name = "DgvReport"
        Me.DgvReport.Size = New System.Drawing.Size(619, 328)
        Me.DgvReport.TabIndex = 6
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox2.Controls.Add(Me.BtnPay)
        Me.GroupBox2.Controls.Add(Me.RbList2)
        Me.GroupBox2.Controls.Add(Me.RbList3)
        Me.GroupBox2.Controls.Add(Me.RbList1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 155)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(118, 152)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filter"
        '
        'BtnPay
        '
        Me.BtnPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPay.Image = CType(resources.GetObject("BtnPay.Image"), System.Drawing.Image)
        Me.BtnPay.Location = New System.Drawing.Point(34, 71)
        Me.BtnPay.Name = "BtnPay"
        Me.BtnPay.Size = New System.Drawing.Size(30, 40)
        Me.BtnPay.TabIndex = 8
        Me.BtnPay.UseVisualStyleBackColor = True
        '
        'RbList2
        '
        Me.RbList2.AutoSize = True
        Me.RbList2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbList2.Location = New System.Drawing.Point(19, 45)
        Me.RbList2.Name = "RbList2"
        Me.RbList2.Size = New System.Drawing.Size(59, 17)
        Me.RbList2.TabIndex = 2
        Me.RbList2.Text = "Unpaid"
        Me.RbList2.UseVisualStyleBackColor = True
        '
        'RbList3
        '
        Me.RbList3.AutoSize = True
        Me.RbList3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbList3.Location = New System.Drawing.Point(19, 118)
        Me.RbList3.Name = "RbList3"
        Me.RbList3.Size = New System.Drawing.Size(46, 17)
        Me.RbList3.TabIndex = 1
        Me.RbList3.Text = "Paid"
        Me.RbList3.UseVisualStyleBackColor = True
        '
        'RbList1
        '
        Me.RbList1.AutoSize = True
        Me.RbList1.Checked = True
        Me.RbList1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbList1.Location = New System.Drawing.Point(19, 21)
        Me.RbList1.Name = "RbList1"
        Me.RbList1.Size = New System.Drawing.Size(36, 17)
        Me.RbList1.TabIndex = 0
        Me.RbList1.TabStop = True
        Me.RbList1.Text = "All"
        Me.RbList1.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblStatus.Location = New System.Drawing.Point(150, 16)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(650, 18)
        Me.lblStatus.TabIndex = 41
        Me.lblStatus.Text = "Ready"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ReportInvoiceList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 435)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GbGrid)
        Me.Controls.Add(Me.GbReport)
        Me.Controls.Add(Me.GbClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportInvoiceList"
        Me.Text = "Invoice Report"
        Me.GbReport.ResumeLayout(False)
        Me.GbReport.PerformLayout()
        Me.GbClose.ResumeLayout(False)
        Me.GbGrid.ResumeLayout(False)
        Me.GbGrid.PerformLayout()
        CType(Me.DgvReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbReport As System.Windows.Forms.GroupBox
    Friend WithEvents GbClose As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents DtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GbGrid As System.Windows.Forms.GroupBox
    Friend WithEvents DgvReport As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents RbList2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbList3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbList1 As System.Windows.Forms.RadioButton
    Friend WithEvents LblTotals As System.Windows.Forms.Label

    Friend WithEvents BtnPay As System.Windows.Forms.Button
End Class
