<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SendSMS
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TbName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TbMobile = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TbMessage = New System.Windows.Forms.TextBox()
        Me.BtnSend = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'TbName
        '
        Me.TbName.Location = New System.Drawing.Point(70, 12)
        Me.TbName.Name = "TbName"
        Me.TbName.ReadOnly = True
        Me.TbName.Size = New System.Drawing.Size(230, 20)
        Me.TbName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Mobile"
        '
        'TbMobile
        '
        Me.TbMobile.Location = New System.Drawing.Point(70, 42)
        Me.TbMobile.Name = "TbMobile"
        Me.TbMobile.Size = New System.Drawing.Size(230, 20)
        Me.TbMobile.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Message"
        '
        'TbMessage
        '
        Me.TbMessage.Location = New System.Drawing.Point(70, 72)
        Me.TbMessage.Multiline = True
        Me.TbMessage.Name = "TbMessage"
        Me.TbMessage.Size = New System.Drawing.Size(230, 90)
        Me.TbMessage.TabIndex = 5
        '
        'BtnSend
        '
        Me.BtnSend.Location = New System.Drawing.Point(144, 172)
        Me.BtnSend.Name = "BtnSend"
        Me.BtnSend.Size = New System.Drawing.Size(75, 30)
        Me.BtnSend.TabIndex = 6
        Me.BtnSend.Text = "Send"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(225, 172)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 30)
        Me.BtnClose.TabIndex = 7
        Me.BtnClose.Text = "Close"
        '
        'SendSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(314, 214)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TbName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TbMobile)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TbMessage)
        Me.Controls.Add(Me.BtnSend)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "SendSMS"
        Me.Text = "Send SMS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TbName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TbMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TbMessage As System.Windows.Forms.TextBox
    Friend WithEvents BtnSend As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
