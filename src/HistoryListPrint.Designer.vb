<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HistoryListPrint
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
        Me.HistoryList = New System.Drawing.Printing.PrintDocument()
        Me.GbClose = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.GbPrintAll = New System.Windows.Forms.GroupBox()
        Me.BtnPrintAll = New System.Windows.Forms.Button()
        Me.GbClose.SuspendLayout()
        Me.GbPrintAll.SuspendLayout()
        Me.SuspendLayout()
        '
        'HistoryList
        '
        '
        'GbClose
        '
        Me.GbClose.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbClose.Location = New System.Drawing.Point(12, 85)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(70, 60)
        Me.GbClose.TabIndex = 7
        Me.GbClose.TabStop = False
        Me.GbClose.Text = "Form"
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Image = My.Resources.Resources.Close24
        Me.BtnClose.Location = New System.Drawing.Point(10, 17)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(50, 36)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblStatus.Location = New System.Drawing.Point(95, 35)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(184, 17)
        Me.LblStatus.TabIndex = 8
        Me.LblStatus.Text = "Printing all records for client"
        '
        'GbPrintAll
        '
        Me.GbPrintAll.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbPrintAll.Controls.Add(Me.BtnPrintAll)
        Me.GbPrintAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbPrintAll.Location = New System.Drawing.Point(12, 12)
        Me.GbPrintAll.Name = "GbPrintAll"
        Me.GbPrintAll.Size = New System.Drawing.Size(70, 60)
        Me.GbPrintAll.TabIndex = 9
        Me.GbPrintAll.TabStop = False
        Me.GbPrintAll.Text = "Print"
        '
        'BtnPrintAll
        '
        Me.BtnPrintAll.Image = My.Resources.Resources.Print24
        Me.BtnPrintAll.Location = New System.Drawing.Point(10, 17)
        Me.BtnPrintAll.Name = "BtnPrintAll"
        Me.BtnPrintAll.Size = New System.Drawing.Size(50, 36)
        Me.BtnPrintAll.TabIndex = 9
        Me.BtnPrintAll.UseVisualStyleBackColor = True
        '
        'HistoryListPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(397, 154)
        Me.Controls.Add(Me.GbPrintAll)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.GbClose)
        Me.Name = "HistoryListPrint"
        Me.Text = "Print History List"
        Me.GbClose.ResumeLayout(False)
        Me.GbPrintAll.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents HistoryList As System.Drawing.Printing.PrintDocument
    Friend WithEvents GbClose As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents GbPrintAll As System.Windows.Forms.GroupBox
    Friend WithEvents BtnPrintAll As System.Windows.Forms.Button
End Class
