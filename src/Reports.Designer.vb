<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reports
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Reports))
        Me.GbClose = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.GbReport = New System.Windows.Forms.GroupBox()
        Me.BtnRun = New System.Windows.Forms.Button()
        Me.RbList3 = New System.Windows.Forms.RadioButton()
        Me.RbList2 = New System.Windows.Forms.RadioButton()
        Me.RbList1 = New System.Windows.Forms.RadioButton()
        Me.RbList0 = New System.Windows.Forms.RadioButton()
        Me.GbClose.SuspendLayout()
        Me.GbReport.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbClose
        '
        Me.GbClose.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbClose.Location = New System.Drawing.Point(15, 75)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(70, 70)
        Me.GbClose.TabIndex = 36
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
        Me.BtnClose.TabIndex = 6
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'GbReport
        '
        Me.GbReport.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbReport.Controls.Add(Me.BtnRun)
        Me.GbReport.Controls.Add(Me.RbList3)
        Me.GbReport.Controls.Add(Me.RbList2)
        Me.GbReport.Controls.Add(Me.RbList1)
        Me.GbReport.Controls.Add(Me.RbList0)
        Me.GbReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbReport.Location = New System.Drawing.Point(99, 16)
        Me.GbReport.Name = "GbReport"
        Me.GbReport.Size = New System.Drawing.Size(275, 129)
        Me.GbReport.TabIndex = 0
        Me.GbReport.TabStop = False
        '
        'BtnRun
        '
        Me.BtnRun.Image = My.Resources.Resources.Execute24
        Me.BtnRun.Location = New System.Drawing.Point(207, 49)
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.Size = New System.Drawing.Size(50, 40)
        Me.BtnRun.TabIndex = 5
        Me.BtnRun.UseVisualStyleBackColor = True
        '
        'RbList3
        '
        Me.RbList3.AutoSize = True
        Me.RbList3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbList3.Location = New System.Drawing.Point(24, 94)
        Me.RbList3.Name = "RbList3"
        Me.RbList3.Size = New System.Drawing.Size(109, 20)
        Me.RbList3.TabIndex = 3
        Me.RbList3.Text = "Statement List"
        Me.RbList3.UseVisualStyleBackColor = True
        '
        'RbList2
        '
        Me.RbList2.AutoSize = True
        Me.RbList2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbList2.Location = New System.Drawing.Point(24, 69)
        Me.RbList2.Name = "RbList2"
        Me.RbList2.Size = New System.Drawing.Size(92, 20)
        Me.RbList2.TabIndex = 2
        Me.RbList2.Text = "Invoice List"
        Me.RbList2.UseVisualStyleBackColor = True
        '
        'RbList1
        '
        Me.RbList1.AutoSize = True
        Me.RbList1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbList1.Location = New System.Drawing.Point(24, 44)
        Me.RbList1.Name = "RbList1"
        Me.RbList1.Size = New System.Drawing.Size(91, 20)
        Me.RbList1.TabIndex = 1
        Me.RbList1.Text = "History List"
        Me.RbList1.UseVisualStyleBackColor = True
        '
        'RbList0
        '
        Me.RbList0.AutoSize = True
        Me.RbList0.Checked = True
        Me.RbList0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbList0.Location = New System.Drawing.Point(24, 19)
        Me.RbList0.Name = "RbList0"
        Me.RbList0.Size = New System.Drawing.Size(106, 20)
        Me.RbList0.TabIndex = 0
        Me.RbList0.TabStop = True
        Me.RbList0.Text = "Customer List"
        Me.RbList0.UseVisualStyleBackColor = True
        '
        'Reports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 160)
        Me.Controls.Add(Me.GbReport)
        Me.Controls.Add(Me.GbClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Reports"
        Me.Text = "Reports"
        Me.GbClose.ResumeLayout(False)
        Me.GbReport.ResumeLayout(False)
        Me.GbReport.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbClose As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents GbReport As System.Windows.Forms.GroupBox
    Friend WithEvents RbList3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbList2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbList1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbList0 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnRun As System.Windows.Forms.Button
End Class
