<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ManageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindDuplicatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangePasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TssUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TssDBase = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TssCapsLock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TssNumLock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TssInsMode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TssDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TssTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TimerRem = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTss = New System.Windows.Forms.Timer(Me.components)
        Me.DgvAutotext = New System.Windows.Forms.DataGridView()
        Me.Msg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TbFileContent = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DgvAutotext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(40, 40)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ManageToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(818, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'QuitToolStripMenuItem
        '
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        Me.QuitToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.QuitToolStripMenuItem.Text = "&Quit"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectFormToolStripMenuItem, Me.StatusBarToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'SelectFormToolStripMenuItem
        '
        Me.SelectFormToolStripMenuItem.Name = "SelectFormToolStripMenuItem"
        Me.SelectFormToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.SelectFormToolStripMenuItem.Text = "Select Form"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.StatusBarToolStripMenuItem.Text = "Status Bar"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 6)
        '
        'ManageToolStripMenuItem
        '
        Me.ManageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.StaffToolStripMenuItem, Me.UpdateToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ExportToExcelToolStripMenuItem, Me.FindDuplicatesToolStripMenuItem, Me.ChangePasswordToolStripMenuItem})
        Me.ManageToolStripMenuItem.Name = "ManageToolStripMenuItem"
        Me.ManageToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ManageToolStripMenuItem.Text = "&Manage"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options..."
        '
        'StaffToolStripMenuItem
        '
        Me.StaffToolStripMenuItem.Name = "StaffToolStripMenuItem"
        Me.StaffToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.StaffToolStripMenuItem.Text = "Staff..."
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.UpdateToolStripMenuItem.Text = "&Update..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(174, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(177, 22)
        Me.ToolStripMenuItem3.Text = "Reports..."
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(174, 6)
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ExportToExcelToolStripMenuItem.Text = "Export to Excel"
        '
        'FindDuplicatesToolStripMenuItem
        '
        Me.FindDuplicatesToolStripMenuItem.Name = "FindDuplicatesToolStripMenuItem"
        Me.FindDuplicatesToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.FindDuplicatesToolStripMenuItem.Text = "Find Duplicates"
        '
        'ChangePasswordToolStripMenuItem
        '
        Me.ChangePasswordToolStripMenuItem.Name = "ChangePasswordToolStripMenuItem"
        Me.ChangePasswordToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ChangePasswordToolStripMenuItem.Text = "Change Password..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.AboutToolStripMenuItem.Text = "About..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(40, 40)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TssUser, Me.TssDBase, Me.TssCapsLock, Me.TssNumLock, Me.TssInsMode, Me.TssDate, Me.TssTime})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 628)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(818, 24)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TssUser
        '
        Me.TssUser.AutoSize = False
        Me.TssUser.Name = "TssUser"
        Me.TssUser.Size = New System.Drawing.Size(200, 19)
        Me.TssUser.Text = "User:"
        '
        'TssDBase
        '
        Me.TssDBase.Name = "TssDBase"
        Me.TssDBase.Size = New System.Drawing.Size(403, 19)
        Me.TssDBase.Spring = True
        Me.TssDBase.Text = "Current Database: "
        '
        'TssCapsLock
        '
        Me.TssCapsLock.BackColor = System.Drawing.Color.Aquamarine
        Me.TssCapsLock.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.TssCapsLock.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.TssCapsLock.Name = "TssCapsLock"
        Me.TssCapsLock.Size = New System.Drawing.Size(37, 19)
        Me.TssCapsLock.Text = "Caps"
        '
        'TssNumLock
        '
        Me.TssNumLock.BackColor = System.Drawing.Color.Aquamarine
        Me.TssNumLock.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.TssNumLock.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.TssNumLock.Name = "TssNumLock"
        Me.TssNumLock.Size = New System.Drawing.Size(38, 19)
        Me.TssNumLock.Text = "Num"
        '
        'TssInsMode
        '
        Me.TssInsMode.BackColor = System.Drawing.Color.Aquamarine
        Me.TssInsMode.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.TssInsMode.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.TssInsMode.Name = "TssInsMode"
        Me.TssInsMode.Size = New System.Drawing.Size(26, 19)
        Me.TssInsMode.Text = "Ins"
        '
        'TssDate
        '
        Me.TssDate.BackColor = System.Drawing.Color.Aquamarine
        Me.TssDate.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.TssDate.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.TssDate.Name = "TssDate"
        Me.TssDate.Size = New System.Drawing.Size(35, 19)
        Me.TssDate.Text = "Date"
        '
        'TssTime
        '
        Me.TssTime.BackColor = System.Drawing.Color.Aquamarine
        Me.TssTime.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.TssTime.Name = "TssTime"
        Me.TssTime.Size = New System.Drawing.Size(33, 19)
        Me.TssTime.Text = "Time"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'TimerRem
        '
        Me.TimerRem.Interval = 5000
        '
        'TimerTss
        '
        Me.TimerTss.Enabled = True
        Me.TimerTss.Interval = 60000
        '
        'DgvAutotext
        '
        Me.DgvAutotext.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvAutotext.ColumnHeadersVisible = False
        Me.DgvAutotext.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Msg, Me.Time})
        Me.DgvAutotext.Location = New System.Drawing.Point(0, 333)
        Me.DgvAutotext.Name = "DgvAutotext"
        Me.DgvAutotext.RowHeadersVisible = False
        Me.DgvAutotext.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DgvAutotext.Size = New System.Drawing.Size(194, 150)
        Me.DgvAutotext.TabIndex = 11
        Me.DgvAutotext.TabStop = False
        Me.DgvAutotext.Visible = False
        '
        'Msg
        '
        Me.Msg.HeaderText = "Msg"
        Me.Msg.MaxInputLength = 100
        Me.Msg.Name = "Msg"
        Me.Msg.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Msg.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Time
        '
        Me.Time.HeaderText = "Time"
        Me.Time.MaxInputLength = 4
        Me.Time.Name = "Time"
        Me.Time.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Time.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Time.Width = 50
        '
        'TbFileContent
        '
        Me.TbFileContent.Location = New System.Drawing.Point(322, 27)
        Me.TbFileContent.Name = "TbFileContent"
        Me.TbFileContent.Size = New System.Drawing.Size(100, 20)
        Me.TbFileContent.TabIndex = 15
        Me.TbFileContent.Visible = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(818, 652)
        Me.Controls.Add(Me.TbFileContent)
        Me.Controls.Add(Me.DgvAutotext)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Main"
        Me.Text = "Service Admin"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.DgvAutotext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QuitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ManageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UpdateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents TimerRem As Timer
    Friend WithEvents TssDBase As ToolStripStatusLabel
    Friend WithEvents TssCapsLock As ToolStripStatusLabel
    Friend WithEvents TssNumLock As ToolStripStatusLabel
    Friend WithEvents TssInsMode As ToolStripStatusLabel
    Friend WithEvents TssDate As ToolStripStatusLabel
    Friend WithEvents TssTime As ToolStripStatusLabel
    Friend WithEvents TimerTss As Timer
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents ExportToExcelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FindDuplicatesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents SelectFormToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DgvAutotext As DataGridView
    Friend WithEvents Msg As DataGridViewTextBoxColumn
    Friend WithEvents Time As DataGridViewTextBoxColumn
    Friend WithEvents TbFileContent As TextBox
    Friend WithEvents StaffToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TssUser As ToolStripStatusLabel
    Friend WithEvents ChangePasswordToolStripMenuItem As ToolStripMenuItem
End Class
