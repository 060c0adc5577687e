<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Stock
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblPartNo = New System.Windows.Forms.Label
        Me.TbPartNo = New System.Windows.Forms.TextBox
        Me.LblDescription = New System.Windows.Forms.Label
        Me.TbDescription = New System.Windows.Forms.TextBox
        Me.LblStockMin = New System.Windows.Forms.Label
        Me.TbStockMin = New System.Windows.Forms.TextBox
        Me.LblStockNow = New System.Windows.Forms.Label
        Me.TbStockNow = New System.Windows.Forms.TextBox
        Me.LblStockMax = New System.Windows.Forms.Label
        Me.TbStockMax = New System.Windows.Forms.TextBox
        Me.LblPrice = New System.Windows.Forms.Label
        Me.TbPrice = New System.Windows.Forms.TextBox
        Me.LblTrade = New System.Windows.Forms.Label
        Me.TbTrade = New System.Windows.Forms.TextBox
        Me.LblDateRec = New System.Windows.Forms.Label
        Me.DtpDateRec = New System.Windows.Forms.DateTimePicker
        Me.TbParameter1 = New System.Windows.Forms.TextBox
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LblPartNo
        '
        Me.LblPartNo.AutoSize = True
        Me.LblPartNo.Location = New System.Drawing.Point(12, 18)
        Me.LblPartNo.Name = "LblPartNo"
        Me.LblPartNo.Text = "Part No"
        '
        'TbPartNo
        '
        Me.TbPartNo.Location = New System.Drawing.Point(90, 15)
        Me.TbPartNo.Name = "TbPartNo"
        Me.TbPartNo.Size = New System.Drawing.Size(100, 20)
        Me.TbPartNo.TabIndex = 0
        '
        'LblDescription
        '
        Me.LblDescription.AutoSize = True
        Me.LblDescription.Location = New System.Drawing.Point(12, 46)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Text = "Description"
        '
        'TbDescription
        '
        Me.TbDescription.Location = New System.Drawing.Point(90, 43)
        Me.TbDescription.Name = "TbDescription"
        Me.TbDescription.Size = New System.Drawing.Size(250, 20)
        Me.TbDescription.TabIndex = 1
        '
        'LblStockMin
        '
        Me.LblStockMin.AutoSize = True
        Me.LblStockMin.Location = New System.Drawing.Point(12, 74)
        Me.LblStockMin.Name = "LblStockMin"
        Me.LblStockMin.Text = "Min Stock"
        '
        'TbStockMin
        '
        Me.TbStockMin.Location = New System.Drawing.Point(90, 71)
        Me.TbStockMin.Name = "TbStockMin"
        Me.TbStockMin.Size = New System.Drawing.Size(100, 20)
        Me.TbStockMin.TabIndex = 2
        '
        'LblStockNow
        '
        Me.LblStockNow.AutoSize = True
        Me.LblStockNow.Location = New System.Drawing.Point(12, 102)
        Me.LblStockNow.Name = "LblStockNow"
        Me.LblStockNow.Text = "Stock Now"
        '
        'TbStockNow
        '
        Me.TbStockNow.Location = New System.Drawing.Point(90, 99)
        Me.TbStockNow.Name = "TbStockNow"
        Me.TbStockNow.Size = New System.Drawing.Size(100, 20)
        Me.TbStockNow.TabIndex = 3
        '
        'LblStockMax
        '
        Me.LblStockMax.AutoSize = True
        Me.LblStockMax.Location = New System.Drawing.Point(12, 130)
        Me.LblStockMax.Name = "LblStockMax"
        Me.LblStockMax.Text = "Max Stock"
        '
        'TbStockMax
        '
        Me.TbStockMax.Location = New System.Drawing.Point(90, 127)
        Me.TbStockMax.Name = "TbStockMax"
        Me.TbStockMax.Size = New System.Drawing.Size(100, 20)
        Me.TbStockMax.TabIndex = 4
        '
        'LblPrice
        '
        Me.LblPrice.AutoSize = True
        Me.LblPrice.Location = New System.Drawing.Point(12, 158)
        Me.LblPrice.Name = "LblPrice"
        Me.LblPrice.Text = "Retail"
        '
        'TbPrice
        '
        Me.TbPrice.Location = New System.Drawing.Point(90, 155)
        Me.TbPrice.Name = "TbPrice"
        Me.TbPrice.Size = New System.Drawing.Size(100, 20)
        Me.TbPrice.TabIndex = 5
        '
        'LblTrade
        '
        Me.LblTrade.AutoSize = True
        Me.LblTrade.Location = New System.Drawing.Point(12, 186)
        Me.LblTrade.Name = "LblTrade"
        Me.LblTrade.Text = "Trade"
        '
        'TbTrade
        '
        Me.TbTrade.Location = New System.Drawing.Point(90, 183)
        Me.TbTrade.Name = "TbTrade"
        Me.TbTrade.Size = New System.Drawing.Size(100, 20)
        Me.TbTrade.TabIndex = 6
        '
        'LblDateRec
        '
        Me.LblDateRec.AutoSize = True
        Me.LblDateRec.Location = New System.Drawing.Point(12, 214)
        Me.LblDateRec.Name = "LblDateRec"
        Me.LblDateRec.Text = "Date Rec"
        '
        'DtpDateRec
        '
        Me.DtpDateRec.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDateRec.Location = New System.Drawing.Point(90, 211)
        Me.DtpDateRec.Name = "DtpDateRec"
        Me.DtpDateRec.Size = New System.Drawing.Size(100, 20)
        Me.DtpDateRec.TabIndex = 7
        '
        'TbParameter1
        '
        Me.TbParameter1.Location = New System.Drawing.Point(300, 15)
        Me.TbParameter1.Name = "TbParameter1"
        Me.TbParameter1.Size = New System.Drawing.Size(20, 20)
        Me.TbParameter1.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(90, 244)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 8
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(200, 244)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 30)
        Me.BtnClose.TabIndex = 9
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Stock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 289)
        Me.Controls.Add(Me.LblPartNo)
        Me.Controls.Add(Me.TbPartNo)
        Me.Controls.Add(Me.LblDescription)
        Me.Controls.Add(Me.TbDescription)
        Me.Controls.Add(Me.LblStockMin)
        Me.Controls.Add(Me.TbStockMin)
        Me.Controls.Add(Me.LblStockNow)
        Me.Controls.Add(Me.TbStockNow)
        Me.Controls.Add(Me.LblStockMax)
        Me.Controls.Add(Me.TbStockMax)
        Me.Controls.Add(Me.LblPrice)
        Me.Controls.Add(Me.TbPrice)
        Me.Controls.Add(Me.LblTrade)
        Me.Controls.Add(Me.TbTrade)
        Me.Controls.Add(Me.LblDateRec)
        Me.Controls.Add(Me.DtpDateRec)
        Me.Controls.Add(Me.TbParameter1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Stock"
        Me.Text = "Part"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblPartNo As System.Windows.Forms.Label
    Friend WithEvents TbPartNo As System.Windows.Forms.TextBox
    Friend WithEvents LblDescription As System.Windows.Forms.Label
    Friend WithEvents TbDescription As System.Windows.Forms.TextBox
    Friend WithEvents LblStockMin As System.Windows.Forms.Label
    Friend WithEvents TbStockMin As System.Windows.Forms.TextBox
    Friend WithEvents LblStockNow As System.Windows.Forms.Label
    Friend WithEvents TbStockNow As System.Windows.Forms.TextBox
    Friend WithEvents LblStockMax As System.Windows.Forms.Label
    Friend WithEvents TbStockMax As System.Windows.Forms.TextBox
    Friend WithEvents LblPrice As System.Windows.Forms.Label
    Friend WithEvents TbPrice As System.Windows.Forms.TextBox
    Friend WithEvents LblTrade As System.Windows.Forms.Label
    Friend WithEvents TbTrade As System.Windows.Forms.TextBox
    Friend WithEvents LblDateRec As System.Windows.Forms.Label
    Friend WithEvents DtpDateRec As System.Windows.Forms.DateTimePicker
    Friend WithEvents TbParameter1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
