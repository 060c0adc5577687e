<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Reminder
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
        Me.TbTransaction = New System.Windows.Forms.TextBox()
        Me.LblUser = New System.Windows.Forms.Label()
        Me.CbUser = New System.Windows.Forms.ComboBox()
        Me.LblFrom = New System.Windows.Forms.Label()
        Me.TbFrom = New System.Windows.Forms.TextBox()
        Me.LblSubject = New System.Windows.Forms.Label()
        Me.TbSubject = New System.Windows.Forms.TextBox()
        Me.LblMessage = New System.Windows.Forms.Label()
        Me.TbMessage = New System.Windows.Forms.TextBox()
        Me.RbDate = New System.Windows.Forms.RadioButton()
        Me.RbLater = New System.Windows.Forms.RadioButton()
        Me.DtpDate = New System.Windows.Forms.DateTimePicker()
        Me.MtbTime = New System.Windows.Forms.MaskedTextBox()
        Me.CbDone = New System.Windows.Forms.CheckBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TbTransaction
        '
        Me.TbTransaction.Location = New System.Drawing.Point(300, 8)
        Me.TbTransaction.Size = New System.Drawing.Size(20, 20)
        Me.TbTransaction.Visible = False
        Me.TbTransaction.Name = "TbTransaction"
        Me.TbTransaction.TabIndex = 0
        '
        'LblUser
        '
        Me.LblUser.Location = New System.Drawing.Point(12, 15)
        Me.LblUser.Size = New System.Drawing.Size(60, 20)
        Me.LblUser.Text = "For"
        Me.LblUser.Name = "LblUser"
        Me.LblUser.TabIndex = 1
        '
        'CbUser
        '
        Me.CbUser.Location = New System.Drawing.Point(80, 12)
        Me.CbUser.Size = New System.Drawing.Size(200, 21)
        Me.CbUser.Name = "CbUser"
        Me.CbUser.TabIndex = 2
        '
        'LblFrom
        '
        Me.LblFrom.Location = New System.Drawing.Point(12, 42)
        Me.LblFrom.Size = New System.Drawing.Size(60, 20)
        Me.LblFrom.Text = "From"
        Me.LblFrom.Name = "LblFrom"
        Me.LblFrom.TabIndex = 3
        '
        'TbFrom
        '
        Me.TbFrom.Location = New System.Drawing.Point(80, 39)
        Me.TbFrom.ReadOnly = True
        Me.TbFrom.Size = New System.Drawing.Size(200, 20)
        Me.TbFrom.Name = "TbFrom"
        Me.TbFrom.TabIndex = 4
        '
        'LblSubject
        '
        Me.LblSubject.Location = New System.Drawing.Point(12, 69)
        Me.LblSubject.Size = New System.Drawing.Size(60, 20)
        Me.LblSubject.Text = "Subject"
        Me.LblSubject.Name = "LblSubject"
        Me.LblSubject.TabIndex = 5
        '
        'TbSubject
        '
        Me.TbSubject.Location = New System.Drawing.Point(80, 66)
        Me.TbSubject.Size = New System.Drawing.Size(290, 20)
        Me.TbSubject.Name = "TbSubject"
        Me.TbSubject.TabIndex = 6
        '
        'LblMessage
        '
        Me.LblMessage.Location = New System.Drawing.Point(12, 96)
        Me.LblMessage.Size = New System.Drawing.Size(60, 20)
        Me.LblMessage.Text = "Message"
        Me.LblMessage.Name = "LblMessage"
        Me.LblMessage.TabIndex = 7
        '
        'TbMessage
        '
        Me.TbMessage.Location = New System.Drawing.Point(80, 93)
        Me.TbMessage.Multiline = True
        Me.TbMessage.Size = New System.Drawing.Size(290, 90)
        Me.TbMessage.Name = "TbMessage"
        Me.TbMessage.TabIndex = 8
        '
        'RbDate
        '
        Me.RbDate.Checked = True
        Me.RbDate.Location = New System.Drawing.Point(80, 193)
        Me.RbDate.Size = New System.Drawing.Size(60, 20)
        Me.RbDate.Text = "Now"
        Me.RbDate.Name = "RbDate"
        Me.RbDate.TabIndex = 9
        '
        'RbLater
        '
        Me.RbLater.Location = New System.Drawing.Point(80, 219)
        Me.RbLater.Size = New System.Drawing.Size(40, 20)
        Me.RbLater.Text = "At"
        Me.RbLater.Name = "RbLater"
        Me.RbLater.TabIndex = 10
        '
        'DtpDate
        '
        Me.DtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpDate.Location = New System.Drawing.Point(125, 218)
        Me.DtpDate.Size = New System.Drawing.Size(100, 20)
        Me.DtpDate.Name = "DtpDate"
        Me.DtpDate.TabIndex = 11
        '
        'MtbTime
        '
        Me.MtbTime.Mask = "00:00"
        Me.MtbTime.Location = New System.Drawing.Point(235, 218)
        Me.MtbTime.Size = New System.Drawing.Size(45, 20)
        Me.MtbTime.Name = "MtbTime"
        Me.MtbTime.TabIndex = 12
        '
        'CbDone
        '
        Me.CbDone.Location = New System.Drawing.Point(300, 193)
        Me.CbDone.Size = New System.Drawing.Size(70, 20)
        Me.CbDone.Text = "Done"
        Me.CbDone.Name = "CbDone"
        Me.CbDone.TabIndex = 13
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(214, 252)
        Me.BtnSave.Size = New System.Drawing.Size(75, 28)
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.TabIndex = 14
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(295, 252)
        Me.BtnCancel.Size = New System.Drawing.Size(75, 28)
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.TabIndex = 15
        '
        'Reminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 292)
        Me.Controls.Add(Me.TbTransaction)
        Me.Controls.Add(Me.LblUser)
        Me.Controls.Add(Me.CbUser)
        Me.Controls.Add(Me.LblFrom)
        Me.Controls.Add(Me.TbFrom)
        Me.Controls.Add(Me.LblSubject)
        Me.Controls.Add(Me.TbSubject)
        Me.Controls.Add(Me.LblMessage)
        Me.Controls.Add(Me.TbMessage)
        Me.Controls.Add(Me.RbDate)
        Me.Controls.Add(Me.RbLater)
        Me.Controls.Add(Me.DtpDate)
        Me.Controls.Add(Me.MtbTime)
        Me.Controls.Add(Me.CbDone)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Text = "Splat!"
        Me.Name = "Reminder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TbTransaction As TextBox
    Friend WithEvents LblUser As Label
    Friend WithEvents CbUser As ComboBox
    Friend WithEvents LblFrom As Label
    Friend WithEvents TbFrom As TextBox
    Friend WithEvents LblSubject As Label
    Friend WithEvents TbSubject As TextBox
    Friend WithEvents LblMessage As Label
    Friend WithEvents TbMessage As TextBox
    Friend WithEvents RbDate As RadioButton
    Friend WithEvents RbLater As RadioButton
    Friend WithEvents DtpDate As DateTimePicker
    Friend WithEvents MtbTime As MaskedTextBox
    Friend WithEvents CbDone As CheckBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnCancel As Button
End Class
