<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Help))
        Me.LblText = New System.Windows.Forms.Label()
        Me.TbParameter = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'LblText
        '
        Me.LblText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblText.ForeColor = System.Drawing.Color.Navy
        Me.LblText.Location = New System.Drawing.Point(-4, -1)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(234, 78)
        Me.LblText.TabIndex = 3
        Me.LblText.Text = "LblText"
        Me.LblText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbParameter
        '
        Me.TbParameter.Location = New System.Drawing.Point(8, 8)
        Me.TbParameter.Name = "TbParameter"
        Me.TbParameter.Size = New System.Drawing.Size(38, 20)
        Me.TbParameter.TabIndex = 4
        Me.TbParameter.Visible = False
        '
        'Help
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(230, 72)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblText)
        Me.Controls.Add(Me.TbParameter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Help"
        Me.Text = "Help"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblText As Label
    Friend WithEvents TbParameter As TextBox
End Class
