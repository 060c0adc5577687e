<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class History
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
        Me.TbParameter1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DtpVisitDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MtbTime = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TbTitle = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TbDescription = New System.Windows.Forms.TextBox()
        Me.CbFlag = New System.Windows.Forms.CheckBox()
        Me.CbVoucher = New System.Windows.Forms.CheckBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TbParameter1
        '
        Me.TbParameter1.Location = New System.Drawing.Point(330, 12)
        Me.TbParameter1.Name = "TbParameter1"
        Me.TbParameter1.Size = New System.Drawing.Size(30, 20)
        Me.TbParameter1.TabIndex = 14
        Me.TbParameter1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Visit date"
        '
        'DtpVisitDate
        '
        Me.DtpVisitDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpVisitDate.Location = New System.Drawing.Point(90, 12)
        Me.DtpVisitDate.Name = "DtpVisitDate"
        Me.DtpVisitDate.Size = New System.Drawing.Size(100, 20)
        Me.DtpVisitDate.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(200, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Time"
        '
        'MtbTime
        '
        Me.MtbTime.Location = New System.Drawing.Point(240, 12)
        Me.MtbTime.Mask = "00:00"
        Me.MtbTime.Name = "MtbTime"
        Me.MtbTime.Size = New System.Drawing.Size(50, 20)
        Me.MtbTime.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Type"
        '
        'CmbType
        '
        Me.CmbType.Location = New System.Drawing.Point(90, 42)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(200, 21)
        Me.CmbType.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Title"
        '
        'TbTitle
        '
        Me.TbTitle.Location = New System.Drawing.Point(90, 72)
        Me.TbTitle.Name = "TbTitle"
        Me.TbTitle.Size = New System.Drawing.Size(270, 20)
        Me.TbTitle.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Description"
        '
        'TbDescription
        '
        Me.TbDescription.Location = New System.Drawing.Point(90, 102)
        Me.TbDescription.Multiline = True
        Me.TbDescription.Name = "TbDescription"
        Me.TbDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TbDescription.Size = New System.Drawing.Size(270, 100)
        Me.TbDescription.TabIndex = 9
        '
        'CbFlag
        '
        Me.CbFlag.AutoSize = True
        Me.CbFlag.Location = New System.Drawing.Point(90, 212)
        Me.CbFlag.Name = "CbFlag"
        Me.CbFlag.Size = New System.Drawing.Size(46, 17)
        Me.CbFlag.TabIndex = 10
        Me.CbFlag.Text = "Flag"
        '
        'CbVoucher
        '
        Me.CbVoucher.AutoSize = True
        Me.CbVoucher.Location = New System.Drawing.Point(160, 212)
        Me.CbVoucher.Name = "CbVoucher"
        Me.CbVoucher.Size = New System.Drawing.Size(66, 17)
        Me.CbVoucher.TabIndex = 11
        Me.CbVoucher.Text = "Voucher"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(204, 240)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 12
        Me.BtnSave.Text = "Save"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(285, 240)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 30)
        Me.BtnClose.TabIndex = 13
        Me.BtnClose.Text = "Close"
        '
        'History
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 282)
        Me.Controls.Add(Me.TbParameter1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DtpVisitDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MtbTime)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CmbType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TbTitle)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TbDescription)
        Me.Controls.Add(Me.CbFlag)
        Me.Controls.Add(Me.CbVoucher)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "History"
        Me.Text = "History"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TbParameter1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DtpVisitDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MtbTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TbTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TbDescription As System.Windows.Forms.TextBox
    Friend WithEvents CbFlag As System.Windows.Forms.CheckBox
    Friend WithEvents CbVoucher As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
