<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportCustomerList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportCustomerList))
        Me.DgvReport = New System.Windows.Forms.DataGridView()
        Me.GbClose = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.GbGrid = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblTotals = New System.Windows.Forms.Label()
        Me.GbSort = New System.Windows.Forms.GroupBox()
        Me.RbList3 = New System.Windows.Forms.RadioButton()
        Me.RbList2 = New System.Windows.Forms.RadioButton()
        Me.RbList1 = New System.Windows.Forms.RadioButton()
        Me.lblStatus = New System.Windows.Forms.Label()
        CType(Me.DgvReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbClose.SuspendLayout()
        Me.GbGrid.SuspendLayout()
        Me.GbSort.SuspendLayout()
        Me.SuspendLayout()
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
        'GbClose
        '
        Me.GbClose.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbClose.Location = New System.Drawing.Point(25, 326)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(70, 70)
        Me.GbClose.TabIndex = 51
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
        Me.GbGrid.Controls.Add(Me.Label1)
        Me.GbGrid.Controls.Add(Me.LblTotals)
        Me.GbGrid.Controls.Add(Me.DgvReport)
        Me.GbGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbGrid.Location = New System.Drawing.Point(150, 42)
        Me.GbGrid.Name = "GbGrid"
        Me.GbGrid.Size = New System.Drawing.Size(650, 381)
        Me.GbGrid.TabIndex = 52
        Me.GbGrid.TabStop = False
        Me.GbGrid.Text = "Matching Records"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(441, 360)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(194, 13)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "On-stop records are coloured red"
        '
        'LblTotals
        '
        Me.LblTotals.AutoSize = True
        Me.LblTotals.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotals.ForeColor = System.Drawing.Color.Blue
        Me.LblTotals.Location = New System.Drawing.Point(13, 360)
        Me.LblTotals.Name = "LblTotals"
        Me.LblTotals.Size = New System.Drawing.Size(160, 13)
        Me.LblTotals.TabIndex = 41
        Me.LblTotals.Text = "No matching records found"
        '
        'GbSort
        '
        Me.GbSort.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbSort.Controls.Add(Me.RbList3)
        Me.GbSort.Controls.Add(Me.RbList2)
        Me.GbSort.Controls.Add(Me.RbList1)
        Me.GbSort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbSort.Location = New System.Drawing.Point(16, 155)
        Me.GbSort.Name = "GbSort"
        Me.GbSort.Size = New System.Drawing.Size(118, 94)
        Me.GbSort.TabIndex = 53
        Me.GbSort.TabStop = False
        Me.GbSort.Text = "Sort"
        '
        'RbList3
        '
        Me.RbList3.AutoSize = True
        Me.RbList3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbList3.Location = New System.Drawing.Point(19, 67)
        Me.RbList3.Name = "RbList3"
        Me.RbList3.Size = New System.Drawing.Size(99, 17)
        Me.RbList3.TabIndex = 2
        Me.RbList3.Text = "by Last Contact"
        Me.RbList3.UseVisualStyleBackColor = True
        '
        'RbList2
        '
        Me.RbList2.AutoSize = True
        Me.RbList2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbList2.Location = New System.Drawing.Point(19, 44)
        Me.RbList2.Name = "RbList2"
        Me.RbList2.Size = New System.Drawing.Size(56, 17)
        Me.RbList2.TabIndex = 1
        Me.RbList2.Text = "by City"
        Me.RbList2.UseVisualStyleBackColor = True
        '
        'RbList1
        '
        Me.RbList1.AutoSize = True
        Me.RbList1.Checked = True
        Me.RbList1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbList1.Location = New System.Drawing.Point(19, 21)
        Me.RbList1.Name = "RbList1"
        Me.RbList1.Size = New System.Drawing.Size(90, 17)
        Me.RbList1.TabIndex = 0
        Me.RbList1.TabStop = True
        Me.RbList1.Text = "by Last Name"
        Me.RbList1.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Location = New System.Drawing.Point(150, 16)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(650, 18)
        Me.lblStatus.TabIndex = 54
        Me.lblStatus.Text = "Ready"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ReportCustomerList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 435)
        Me.Controls.Add(Me.GbClose)
        Me.Controls.Add(Me.GbGrid)
        Me.Controls.Add(Me.GbSort)
        Me.Controls.Add(Me.lblStatus)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportCustomerList"
        Me.Text = "Customer Report"
        CType(Me.DgvReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbClose.ResumeLayout(False)
        Me.GbGrid.ResumeLayout(False)
        Me.GbGrid.PerformLayout()
        Me.GbSort.ResumeLayout(False)
        Me.GbSort.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DgvReport As System.Windows.Forms.DataGridView
    Friend WithEvents GbClose As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents GbGrid As System.Windows.Forms.GroupBox
    Friend WithEvents LblTotals As System.Windows.Forms.Label
    Friend WithEvents GbSort As System.Windows.Forms.GroupBox
    Friend WithEvents RbList3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbList2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbList1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
