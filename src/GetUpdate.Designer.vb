<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GetUpdate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GetUpdate))
        Me.TbFileContent = New System.Windows.Forms.TextBox()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.GbAction = New System.Windows.Forms.GroupBox()
        Me.BtnStartDownload = New System.Windows.Forms.Button()
        Me.GbClose = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.LblBuildNo = New System.Windows.Forms.Label()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.LblProgress = New System.Windows.Forms.Label()
        Me.GbAction.SuspendLayout()
        Me.GbClose.SuspendLayout()
        Me.SuspendLayout()
        '
        'TbFileContent
        '
        Me.TbFileContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbFileContent.Location = New System.Drawing.Point(97, 78)
        Me.TbFileContent.Margin = New System.Windows.Forms.Padding(1)
        Me.TbFileContent.Multiline = True
        Me.TbFileContent.Name = "TbFileContent"
        Me.TbFileContent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TbFileContent.Size = New System.Drawing.Size(490, 216)
        Me.TbFileContent.TabIndex = 0
        Me.TbFileContent.TabStop = False
        '
        'LblStatus
        '
        Me.LblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.ForeColor = System.Drawing.Color.Navy
        Me.LblStatus.Location = New System.Drawing.Point(97, 20)
        Me.LblStatus.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(490, 31)
        Me.LblStatus.TabIndex = 1
        Me.LblStatus.Text = "An update is available for your program"
        Me.LblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GbAction
        '
        Me.GbAction.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbAction.Controls.Add(Me.BtnStartDownload)
        Me.GbAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbAction.Location = New System.Drawing.Point(13, 78)
        Me.GbAction.Name = "GbAction"
        Me.GbAction.Size = New System.Drawing.Size(70, 60)
        Me.GbAction.TabIndex = 18
        Me.GbAction.TabStop = False
        Me.GbAction.Text = "Fetch"
        '
        'BtnStartDownload
        '
        Me.BtnStartDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStartDownload.Image = CType(resources.GetObject("BtnStartDownload.Image"), System.Drawing.Image)
        Me.BtnStartDownload.Location = New System.Drawing.Point(10, 15)
        Me.BtnStartDownload.Name = "BtnStartDownload"
        Me.BtnStartDownload.Size = New System.Drawing.Size(50, 40)
        Me.BtnStartDownload.TabIndex = 0
        Me.BtnStartDownload.UseVisualStyleBackColor = True
        '
        'GbClose
        '
        Me.GbClose.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbClose.Location = New System.Drawing.Point(13, 234)
        Me.GbClose.Name = "GbClose"
        Me.GbClose.Size = New System.Drawing.Size(70, 60)
        Me.GbClose.TabIndex = 19
        Me.GbClose.TabStop = False
        Me.GbClose.Text = "Form"
        '
        'BtnClose
        '
        Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Image = CType(resources.GetObject("BtnClose.Image"), System.Drawing.Image)
        Me.BtnClose.Location = New System.Drawing.Point(10, 15)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(50, 40)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'LblBuildNo
        '
        Me.LblBuildNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBuildNo.ForeColor = System.Drawing.Color.Navy
        Me.LblBuildNo.Location = New System.Drawing.Point(97, 50)
        Me.LblBuildNo.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.LblBuildNo.Name = "LblBuildNo"
        Me.LblBuildNo.Size = New System.Drawing.Size(490, 26)
        Me.LblBuildNo.TabIndex = 20
        Me.LblBuildNo.Text = "Build:"
        Me.LblBuildNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(175, 308)
        Me.ProgressBar.Margin = New System.Windows.Forms.Padding(1)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(311, 25)
        Me.ProgressBar.TabIndex = 1
        Me.ProgressBar.Visible = False
        '
        'LblProgress
        '
        Me.LblProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblProgress.Location = New System.Drawing.Point(124, 312)
        Me.LblProgress.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.LblProgress.Name = "LblProgress"
        Me.LblProgress.Size = New System.Drawing.Size(35, 18)
        Me.LblProgress.TabIndex = 21
        Me.LblProgress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblProgress.Visible = False
        '
        'GetUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Wheat
        Me.ClientSize = New System.Drawing.Size(602, 364)
        Me.Controls.Add(Me.LblProgress)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.LblBuildNo)
        Me.Controls.Add(Me.GbClose)
        Me.Controls.Add(Me.GbAction)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.TbFileContent)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(450, 380)
        Me.Name = "GetUpdate"
        Me.Text = "Update Available"
        Me.GbAction.ResumeLayout(False)
        Me.GbClose.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TbFileContent As System.Windows.Forms.TextBox
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents GbAction As System.Windows.Forms.GroupBox
    Friend WithEvents BtnStartDownload As System.Windows.Forms.Button
    Friend WithEvents GbClose As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents LblBuildNo As System.Windows.Forms.Label
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents LblProgress As System.Windows.Forms.Label
End Class
