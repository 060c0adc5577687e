<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Note
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.RtbText = New System.Windows.Forms.RichTextBox()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'RtbText
        '
        Me.RtbText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RtbText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RtbText.Location = New System.Drawing.Point(0, 20)
        Me.RtbText.Size = New System.Drawing.Size(234, 141)
        Me.RtbText.Name = "RtbText"
        Me.RtbText.TabIndex = 0
        '
        'lblPriority
        '
        Me.lblPriority.BackColor = System.Drawing.Color.Silver
        Me.lblPriority.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPriority.Location = New System.Drawing.Point(0, 0)
        Me.lblPriority.Size = New System.Drawing.Size(234, 20)
        Me.lblPriority.Text = "Medium"
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.TabIndex = 1
        '
        'Note
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(234, 161)
        Me.Controls.Add(Me.RtbText)
        Me.Controls.Add(Me.lblPriority)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Note"
        Me.Name = "Note"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RtbText As RichTextBox
    Friend WithEvents lblPriority As Label
End Class
