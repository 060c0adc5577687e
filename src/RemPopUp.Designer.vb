<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class RemPopUp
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RemPopUp))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GbReply = New System.Windows.Forms.GroupBox()
        Me.BtnReply = New System.Windows.Forms.Button()
        Me.LblSnooze = New System.Windows.Forms.Label()
        Me.tbSubject = New System.Windows.Forms.TextBox()
        Me.LblMessage = New System.Windows.Forms.Label()
        Me.LblSubject = New System.Windows.Forms.Label()
        Me.cbSnooze = New System.Windows.Forms.ComboBox()
        Me.tbMessage = New System.Windows.Forms.TextBox()
        Me.lblReminder = New System.Windows.Forms.Label()
        Me.gbMessage = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbFrom = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnDismiss = New System.Windows.Forms.Button()
        Me.gbTime = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTime = New System.Windows.Forms.Label()
        Me.GbReply.SuspendLayout()
        Me.gbMessage.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbTime.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 30000
        '
        'GbReply
        '
        Me.GbReply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GbReply.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GbReply.Controls.Add(Me.BtnReply)
        Me.GbReply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbReply.Location = New System.Drawing.Point(13, 306)
        Me.GbReply.Name = "GbReply"
        Me.GbReply.Size = New System.Drawing.Size(70, 70)
        Me.GbReply.TabIndex = 9
        Me.GbReply.TabStop = False
        Me.GbReply.Text = "Reply"
        '
        'BtnReply
        '
        Me.BtnReply.Image = My.Resources.Resources.WritetoDatabase24
        Me.BtnReply.Location = New System.Drawing.Point(10, 18)
        Me.BtnReply.Name = "BtnReply"
        Me.BtnReply.Size = New System.Drawing.Size(50, 40)
        Me.BtnReply.TabIndex = 0
        Me.BtnReply.UseVisualStyleBackColor = True
        '
        'LblSnooze
        '
        Me.LblSnooze.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LblSnooze.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSnooze.Location = New System.Drawing.Point(19, 21)
        Me.LblSnooze.Name = "LblSnooze"
        Me.LblSnooze.Size = New System.Drawing.Size(67, 13)
        Me.LblSnooze.TabIndex = 1
        Me.LblSnooze.Text = "Snooze for:"
        Me.LblSnooze.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbSubject
        '
        Me.tbSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSubject.Location = New System.Drawing.Point(69, 14)
        Me.tbSubject.Name = "tbSubject"
        Me.tbSubject.Size = New System.Drawing.Size(232, 24)
        Me.tbSubject.TabIndex = 1
        Me.tbSubject.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblMessage
        '
        Me.LblMessage.AutoSize = True
        Me.LblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMessage.ForeColor = System.Drawing.Color.Blue
        Me.LblMessage.Location = New System.Drawing.Point(7, 44)
        Me.LblMessage.Name = "LblMessage"
        Me.LblMessage.Size = New System.Drawing.Size(57, 13)
        Me.LblMessage.TabIndex = 9
        Me.LblMessage.Text = "Message"
        '
        'LblSubject
        '
        Me.LblSubject.AutoSize = True
        Me.LblSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSubject.ForeColor = System.Drawing.Color.Blue
        Me.LblSubject.Location = New System.Drawing.Point(7, 17)
        Me.LblSubject.Name = "LblSubject"
        Me.LblSubject.Size = New System.Drawing.Size(50, 13)
        Me.LblSubject.TabIndex = 8
        Me.LblSubject.Text = "Subject"
        '
        'cbSnooze
        '
        Me.cbSnooze.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cbSnooze.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSnooze.FormattingEnabled = True
        Me.cbSnooze.Items.AddRange(New Object() {"5 mins", "10 mins", "15 mins", "30 mins", "45 mins", "1 hour", "2 hours", "4 hours", "1 day", "1 week"})
        Me.cbSnooze.Location = New System.Drawing.Point(13, 37)
        Me.cbSnooze.Name = "cbSnooze"
        Me.cbSnooze.Size = New System.Drawing.Size(90, 26)
        Me.cbSnooze.TabIndex = 5
        '
        'tbMessage
        '
        Me.tbMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMessage.Location = New System.Drawing.Point(69, 44)
        Me.tbMessage.Multiline = True
        Me.tbMessage.Name = "tbMessage"
        Me.tbMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbMessage.Size = New System.Drawing.Size(232, 71)
        Me.tbMessage.TabIndex = 2
        '
        'lblReminder
        '
        Me.lblReminder.Font = New System.Drawing.Font("Mistral", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReminder.ForeColor = System.Drawing.Color.Red
        Me.lblReminder.Location = New System.Drawing.Point(23, 15)
        Me.lblReminder.Name = "lblReminder"
        Me.lblReminder.Size = New System.Drawing.Size(170, 53)
        Me.lblReminder.TabIndex = 6
        Me.lblReminder.Text = "Splat!"
        Me.lblReminder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbMessage
        '
        Me.gbMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbMessage.BackColor = System.Drawing.Color.LemonChiffon
        Me.gbMessage.Controls.Add(Me.tbSubject)
        Me.gbMessage.Controls.Add(Me.LblMessage)
        Me.gbMessage.Controls.Add(Me.LblSubject)
        Me.gbMessage.Controls.Add(Me.tbMessage)
        Me.gbMessage.Location = New System.Drawing.Point(13, 157)
        Me.gbMessage.Name = "gbMessage"
        Me.gbMessage.Size = New System.Drawing.Size(316, 127)
        Me.gbMessage.TabIndex = 8
        Me.gbMessage.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(6, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "From"
        '
        'tbFrom
        '
        Me.tbFrom.Enabled = False
        Me.tbFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFrom.Location = New System.Drawing.Point(50, 11)
        Me.tbFrom.Name = "tbFrom"
        Me.tbFrom.Size = New System.Drawing.Size(105, 24)
        Me.tbFrom.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GroupBox3.Controls.Add(Me.BtnDismiss)
        Me.GroupBox3.Controls.Add(Me.cbSnooze)
        Me.GroupBox3.Controls.Add(Me.LblSnooze)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(101, 296)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(192, 80)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Action"
        '
        'BtnDismiss
        '
        Me.BtnDismiss.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnDismiss.Image = My.Resources.Resources.Delete241
        Me.BtnDismiss.Location = New System.Drawing.Point(126, 23)
        Me.BtnDismiss.Name = "BtnDismiss"
        Me.BtnDismiss.Size = New System.Drawing.Size(50, 40)
        Me.BtnDismiss.TabIndex = 6
        Me.BtnDismiss.UseVisualStyleBackColor = True
        '
        'gbTime
        '
        Me.gbTime.BackColor = System.Drawing.Color.LemonChiffon
        Me.gbTime.Controls.Add(Me.Label4)
        Me.gbTime.Controls.Add(Me.tbFrom)
        Me.gbTime.Location = New System.Drawing.Point(23, 108)
        Me.gbTime.Name = "gbTime"
        Me.gbTime.Size = New System.Drawing.Size(170, 40)
        Me.gbTime.TabIndex = 7
        Me.gbTime.TabStop = False
        Me.gbTime.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(209, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 120)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'LblTime
        '
        Me.LblTime.AutoSize = True
        Me.LblTime.Location = New System.Drawing.Point(20, 84)
        Me.LblTime.Name = "LblTime"
        Me.LblTime.Size = New System.Drawing.Size(44, 13)
        Me.LblTime.TabIndex = 11
        Me.LblTime.Text = "LblTime"
        '
        'RemPopUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 387)
        Me.Controls.Add(Me.LblTime)
        Me.Controls.Add(Me.GbReply)
        Me.Controls.Add(Me.gbMessage)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.gbTime)
        Me.Controls.Add(Me.lblReminder)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RemPopUp"
        Me.Text = "Splat Pop-up"
        Me.GbReply.ResumeLayout(False)
        Me.gbMessage.ResumeLayout(False)
        Me.gbMessage.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.gbTime.ResumeLayout(False)
        Me.gbTime.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Timer1 As Timer
    Friend WithEvents GbReply As GroupBox
    Friend WithEvents LblSnooze As Label
    Friend WithEvents tbSubject As TextBox
    Friend WithEvents LblMessage As Label
    Friend WithEvents LblSubject As Label
    Friend WithEvents BtnDismiss As Button
    Friend WithEvents cbSnooze As ComboBox
    Friend WithEvents tbMessage As TextBox
    Friend WithEvents lblReminder As Label
    Friend WithEvents gbMessage As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents tbFrom As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents gbTime As GroupBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents BtnReply As Button
    Friend WithEvents LblTime As Label
End Class
