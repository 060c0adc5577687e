<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerFind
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomerFind))
        Me.lblCurrentRecord = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBSearch5 = New System.Windows.Forms.RadioButton()
        Me.RBSearch4 = New System.Windows.Forms.RadioButton()
        Me.RBSearch3 = New System.Windows.Forms.RadioButton()
        Me.RBSearch2 = New System.Windows.Forms.RadioButton()
        Me.RBSearch1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnContinue = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMatches = New System.Windows.Forms.Label()
        Me.GbResult = New System.Windows.Forms.GroupBox()
        Me.DgvCustomer = New System.Windows.Forms.DataGridView()
        Me.GbTextEntry = New System.Windows.Forms.GroupBox()
        Me.TbEntry = New System.Windows.Forms.TextBox()
        Me.GBFilter = New System.Windows.Forms.GroupBox()
        Me.RBFilter1 = New System.Windows.Forms.RadioButton()
        Me.RBFilter0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GbResult.SuspendLayout()
        CType(Me.DgvCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbTextEntry.SuspendLayout()
        Me.GBFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCurrentRecord
        '
        Me.lblCurrentRecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentRecord.ForeColor = System.Drawing.Color.Blue
        Me.lblCurrentRecord.Location = New System.Drawing.Point(0, 10)
        Me.lblCurrentRecord.Name = "lblCurrentRecord"
        Me.lblCurrentRecord.Size = New System.Drawing.Size(825, 22)
        Me.lblCurrentRecord.TabIndex = 1
        Me.lblCurrentRecord.Text = "Current Customer: None"
        Me.lblCurrentRecord.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox1.Controls.Add(Me.BtnClose)
        Me.GroupBox1.Controls.Add(Me.BtnNew)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(70, 124)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Action"
        '
        'BtnClose
        '
        Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Image = My.Resources.Resources.Cancel24
        Me.BtnClose.Location = New System.Drawing.Point(10, 69)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(50, 40)
        Me.BtnClose.TabIndex = 6
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnNew
        '
        Me.BtnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = My.Resources.Resources.Add32
        Me.BtnNew.Location = New System.Drawing.Point(10, 19)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(50, 40)
        Me.BtnNew.TabIndex = 2
        Me.BtnNew.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox2.Controls.Add(Me.RBSearch5)
        Me.GroupBox2.Controls.Add(Me.RBSearch4)
        Me.GroupBox2.Controls.Add(Me.RBSearch3)
        Me.GroupBox2.Controls.Add(Me.RBSearch2)
        Me.GroupBox2.Controls.Add(Me.RBSearch1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(117, 43)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(138, 124)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search by"
        '
        'RBSearch5
        '
        Me.RBSearch5.AutoSize = True
        Me.RBSearch5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBSearch5.Location = New System.Drawing.Point(15, 101)
        Me.RBSearch5.Name = "RBSearch5"
        Me.RBSearch5.Size = New System.Drawing.Size(69, 17)
        Me.RBSearch5.TabIndex = 6
        Me.RBSearch5.Text = "Company"
        Me.RBSearch5.UseVisualStyleBackColor = True
        '
        'RBSearch4
        '
        Me.RBSearch4.AutoSize = True
        Me.RBSearch4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBSearch4.Location = New System.Drawing.Point(15, 82)
        Me.RBSearch4.Name = "RBSearch4"
        Me.RBSearch4.Size = New System.Drawing.Size(56, 17)
        Me.RBSearch4.TabIndex = 5
        Me.RBSearch4.Text = "Phone"
        Me.RBSearch4.UseVisualStyleBackColor = True
        '
        'RBSearch3
        '
        Me.RBSearch3.AutoSize = True
        Me.RBSearch3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBSearch3.Location = New System.Drawing.Point(15, 55)
        Me.RBSearch3.Name = "RBSearch3"
        Me.RBSearch3.Size = New System.Drawing.Size(70, 17)
        Me.RBSearch3.TabIndex = 4
        Me.RBSearch3.Text = "Postcode"
        Me.RBSearch3.UseVisualStyleBackColor = True
        '
        'RBSearch2
        '
        Me.RBSearch2.AutoSize = True
        Me.RBSearch2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBSearch2.Location = New System.Drawing.Point(15, 36)
        Me.RBSearch2.Name = "RBSearch2"
        Me.RBSearch2.Size = New System.Drawing.Size(75, 17)
        Me.RBSearch2.TabIndex = 3
        Me.RBSearch2.Text = "First Name"
        Me.RBSearch2.UseVisualStyleBackColor = True
        '
        'RBSearch1
        '
        Me.RBSearch1.AutoSize = True
        Me.RBSearch1.Checked = True
        Me.RBSearch1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBSearch1.Location = New System.Drawing.Point(15, 17)
        Me.RBSearch1.Name = "RBSearch1"
        Me.RBSearch1.Size = New System.Drawing.Size(106, 17)
        Me.RBSearch1.TabIndex = 2
        Me.RBSearch1.TabStop = True
        Me.RBSearch1.Text = "Surname/Autoref"
        Me.RBSearch1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox3.Controls.Add(Me.BtnContinue)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.lblMatches)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(606, 43)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 124)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Status"
        '
        'BtnContinue
        '
        Me.BtnContinue.Enabled = False
        Me.BtnContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContinue.Image = My.Resources.Resources.Launch24
        Me.BtnContinue.Location = New System.Drawing.Point(76, 75)
        Me.BtnContinue.Name = "BtnContinue"
        Me.BtnContinue.Size = New System.Drawing.Size(50, 40)
        Me.BtnContinue.TabIndex = 1
        Me.BtnContinue.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(0, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(205, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "or ? to show all entries"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(0, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(205, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter partial Surname, Reference,"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMatches
        '
        Me.lblMatches.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatches.ForeColor = System.Drawing.Color.Blue
        Me.lblMatches.Location = New System.Drawing.Point(0, 54)
        Me.lblMatches.Name = "lblMatches"
        Me.lblMatches.Size = New System.Drawing.Size(205, 20)
        Me.lblMatches.TabIndex = 3
        Me.lblMatches.Text = "No matches"
        Me.lblMatches.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GbResult
        '
        Me.GbResult.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbResult.Controls.Add(Me.DgvCustomer)
        Me.GbResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbResult.Location = New System.Drawing.Point(12, 183)
        Me.GbResult.Name = "GbResult"
        Me.GbResult.Size = New System.Drawing.Size(799, 266)
        Me.GbResult.TabIndex = 6
        Me.GbResult.TabStop = False
        Me.GbResult.Text = "Result"
        '
        'DgvCustomer
        '
        Me.DgvCustomer.AllowUserToAddRows = False
        Me.DgvCustomer.AllowUserToDeleteRows = False
        Me.DgvCustomer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvCustomer.Location = New System.Drawing.Point(15, 19)
        Me.DgvCustomer.Name = "DgvCustomer"
        Me.DgvCustomer.RowHeadersWidth = 25
        Me.DgvCustomer.ShowEditingIcon = False
        Me.DgvCustomer.Size = New System.Drawing.Size(772, 229)
        Me.DgvCustomer.TabIndex = 7
        '
        'GbTextEntry
        '
        Me.GbTextEntry.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbTextEntry.Controls.Add(Me.TbEntry)
        Me.GbTextEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbTextEntry.Location = New System.Drawing.Point(289, 103)
        Me.GbTextEntry.Name = "GbTextEntry"
        Me.GbTextEntry.Size = New System.Drawing.Size(273, 64)
        Me.GbTextEntry.TabIndex = 7
        Me.GbTextEntry.TabStop = False
        Me.GbTextEntry.Text = "Find"
        '
        'TbEntry
        '
        Me.TbEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbEntry.ForeColor = System.Drawing.Color.Blue
        Me.TbEntry.Location = New System.Drawing.Point(18, 21)
        Me.TbEntry.Name = "TbEntry"
        Me.TbEntry.Size = New System.Drawing.Size(238, 29)
        Me.TbEntry.TabIndex = 0
        Me.TbEntry.Text = "Enter text to find"
        '
        'GBFilter
        '
        Me.GBFilter.BackColor = System.Drawing.Color.LemonChiffon
        Me.GBFilter.Controls.Add(Me.RBFilter1)
        Me.GBFilter.Controls.Add(Me.RBFilter0)
        Me.GBFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBFilter.Location = New System.Drawing.Point(289, 43)
        Me.GBFilter.Name = "GBFilter"
        Me.GBFilter.Size = New System.Drawing.Size(185, 44)
        Me.GBFilter.TabIndex = 8
        Me.GBFilter.TabStop = False
        Me.GBFilter.Text = "Search For"
        '
        'RBFilter1
        '
        Me.RBFilter1.AutoSize = True
        Me.RBFilter1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBFilter1.Location = New System.Drawing.Point(115, 18)
        Me.RBFilter1.Name = "RBFilter1"
        Me.RBFilter1.Size = New System.Drawing.Size(63, 17)
        Me.RBFilter1.TabIndex = 8
        Me.RBFilter1.Text = "Supplier"
        Me.RBFilter1.UseVisualStyleBackColor = True
        '
        'RBFilter0
        '
        Me.RBFilter0.AutoSize = True
        Me.RBFilter0.Checked = True
        Me.RBFilter0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBFilter0.Location = New System.Drawing.Point(15, 18)
        Me.RBFilter0.Name = "RBFilter0"
        Me.RBFilter0.Size = New System.Drawing.Size(69, 17)
        Me.RBFilter0.TabIndex = 7
        Me.RBFilter0.TabStop = True
        Me.RBFilter0.Text = "Customer"
        Me.RBFilter0.UseVisualStyleBackColor = True
        '
        'CustomerFind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ClientSize = New System.Drawing.Size(826, 484)
        Me.Controls.Add(Me.GBFilter)
        Me.Controls.Add(Me.GbTextEntry)
        Me.Controls.Add(Me.GbResult)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblCurrentRecord)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(105, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(840, 500)
        Me.Name = "CustomerFind"
        Me.Text = "Customer Find"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GbResult.ResumeLayout(False)
        CType(Me.DgvCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbTextEntry.ResumeLayout(False)
        Me.GbTextEntry.PerformLayout()
        Me.GBFilter.ResumeLayout(False)
        Me.GBFilter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCurrentRecord As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnContinue As System.Windows.Forms.Button
    Friend WithEvents lblMatches As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RBSearch1 As System.Windows.Forms.RadioButton
    Friend WithEvents GbResult As System.Windows.Forms.GroupBox
    Friend WithEvents DgvCustomer As System.Windows.Forms.DataGridView
    Friend WithEvents RBSearch2 As System.Windows.Forms.RadioButton
    Friend WithEvents GbTextEntry As System.Windows.Forms.GroupBox
    Friend WithEvents TbEntry As System.Windows.Forms.TextBox
    Friend WithEvents RBSearch3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBSearch4 As System.Windows.Forms.RadioButton
    Friend WithEvents RBSearch5 As System.Windows.Forms.RadioButton
    Friend WithEvents GBFilter As System.Windows.Forms.GroupBox
    Friend WithEvents RBFilter1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBFilter0 As System.Windows.Forms.RadioButton
End Class
