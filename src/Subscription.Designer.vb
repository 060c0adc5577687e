<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Subscription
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
        Me.TbParameter = New System.Windows.Forms.TextBox()
        Me.GbInfo = New System.Windows.Forms.GroupBox()
        Me.TbInfo = New System.Windows.Forms.TextBox()
        Me.GbClose = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GbInfo.SuspendLayout()
        Me.GbClose.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TbParameter
        '
        Me.TbParameter.Location = New System.Drawing.Point(0, 0)
        Me.TbParameter.Name = "TbParameter"
        Me.TbParameter.Size = New System.Drawing.Size(100, 20)
        Me.TbParameter.TabIndex = 0
        Me.TbParameter.Visible = False
        '
        'GbInfo
        '
        Me.GbInfo.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbInfo.Controls.Add(Me.TbInfo)
        Me.GbInfo.Location = New System.Drawing.Point(12, 26)
        Me.GbInfo.Name = "GbInfo"
        Me.GbInfo.Size = New System.Drawing.Size(460, 129)
        Me.GbInfo.TabIndex = 4
        Me.GbInfo.TabStop = False
        Me.GbInfo.Text = "Information"
        '
        'TbInfo
        '
        Me.TbInfo.BackColor = System.Drawing.Color.LemonChiffon
        Me.TbInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TbInfo.CausesValidation = False
        Me.TbInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbInfo.ForeColor = System.Drawing.Color.Blue
        Me.TbInfo.Location = New System.Drawing.Point(6, 31)
        Me.TbInfo.Multiline = True
        Me.TbInfo.Name = "TbInfo"
        Me.TbInfo.Size = New System.Drawing.Size(448, 75)
        Me.TbInfo.TabIndex = 5
        Me.TbInfo.TabStop = False
        Me.TbInfo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GbClose
        '
        Me.GbClose.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbClose.Location = New System.Drawing.Point(12, 187)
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
        Me.BtnClose.Image = Global.ServiceAdmin.My.Resources.Resources.Close24
        Me.BtnClose.Location = New System.Drawing.Point(10, 17)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(50, 36)
        Me.BtnClose.TabIndex = 1
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = Global.ServiceAdmin.My.Resources.Resources.Close24
        Me.Button1.Location = New System.Drawing.Point(63, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 36)
        Me.Button1.TabIndex = 0
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(213, 176)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(191, 79)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Upgrade now"
        '
        'Subscription
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Wheat
        Me.ClientSize = New System.Drawing.Size(486, 275)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GbClose)
        Me.Controls.Add(Me.GbInfo)
        Me.Controls.Add(Me.TbParameter)
        Me.Name = "Subscription"
        Me.Text = "Subscription"
        Me.TopMost = True
        Me.GbInfo.ResumeLayout(False)
        Me.GbInfo.PerformLayout()
        Me.GbClose.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TbParameter As TextBox
    Friend WithEvents GbInfo As GroupBox
    Friend WithEvents TbInfo As TextBox
    Friend WithEvents GbClose As GroupBox
    Friend WithEvents BtnClose As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents GroupBox1 As GroupBox
End Class
