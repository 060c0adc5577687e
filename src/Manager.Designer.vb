<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Manager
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
        Me.LblNotes = New System.Windows.Forms.Label()
        Me.DgvNotes = New System.Windows.Forms.DataGridView()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnOpen = New System.Windows.Forms.Button()
        Me.BtnShared = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.LblRem = New System.Windows.Forms.Label()
        Me.DgvRem = New System.Windows.Forms.DataGridView()
        Me.BtnClearDone = New System.Windows.Forms.Button()
        CType(Me.DgvNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvRem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblNotes
        '
        Me.LblNotes.Location = New System.Drawing.Point(12, 9)
        Me.LblNotes.Size = New System.Drawing.Size(60, 20)
        Me.LblNotes.Text = "Notes"
        Me.LblNotes.Name = "LblNotes"
        Me.LblNotes.TabIndex = 0
        '
        'DgvNotes
        '
        Me.DgvNotes.AllowUserToAddRows = False
        Me.DgvNotes.AllowUserToDeleteRows = False
        Me.DgvNotes.Location = New System.Drawing.Point(12, 30)
        Me.DgvNotes.MultiSelect = False
        Me.DgvNotes.ReadOnly = True
        Me.DgvNotes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvNotes.Size = New System.Drawing.Size(460, 150)
        Me.DgvNotes.Name = "DgvNotes"
        Me.DgvNotes.TabIndex = 1
        '
        'BtnNew
        '
        Me.BtnNew.Location = New System.Drawing.Point(12, 186)
        Me.BtnNew.Size = New System.Drawing.Size(90, 28)
        Me.BtnNew.Text = "New note"
        Me.BtnNew.UseVisualStyleBackColor = True
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.TabIndex = 2
        '
        'BtnOpen
        '
        Me.BtnOpen.Location = New System.Drawing.Point(108, 186)
        Me.BtnOpen.Size = New System.Drawing.Size(90, 28)
        Me.BtnOpen.Text = "Open"
        Me.BtnOpen.UseVisualStyleBackColor = True
        Me.BtnOpen.Name = "BtnOpen"
        Me.BtnOpen.TabIndex = 3
        '
        'BtnShared
        '
        Me.BtnShared.Location = New System.Drawing.Point(204, 186)
        Me.BtnShared.Size = New System.Drawing.Size(90, 28)
        Me.BtnShared.Text = "Shared notes"
        Me.BtnShared.UseVisualStyleBackColor = True
        Me.BtnShared.Name = "BtnShared"
        Me.BtnShared.TabIndex = 4
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(300, 186)
        Me.BtnDelete.Size = New System.Drawing.Size(90, 28)
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.UseVisualStyleBackColor = True
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.TabIndex = 5
        '
        'LblRem
        '
        Me.LblRem.Location = New System.Drawing.Point(12, 226)
        Me.LblRem.Size = New System.Drawing.Size(60, 20)
        Me.LblRem.Text = "Splat!s"
        Me.LblRem.Name = "LblRem"
        Me.LblRem.TabIndex = 6
        '
        'DgvRem
        '
        Me.DgvRem.AllowUserToAddRows = False
        Me.DgvRem.AllowUserToDeleteRows = False
        Me.DgvRem.Location = New System.Drawing.Point(12, 247)
        Me.DgvRem.MultiSelect = False
        Me.DgvRem.ReadOnly = True
        Me.DgvRem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvRem.Size = New System.Drawing.Size(460, 150)
        Me.DgvRem.Name = "DgvRem"
        Me.DgvRem.TabIndex = 7
        '
        'BtnClearDone
        '
        Me.BtnClearDone.Location = New System.Drawing.Point(12, 403)
        Me.BtnClearDone.Size = New System.Drawing.Size(90, 28)
        Me.BtnClearDone.Text = "Clear done"
        Me.BtnClearDone.UseVisualStyleBackColor = True
        Me.BtnClearDone.Name = "BtnClearDone"
        Me.BtnClearDone.TabIndex = 8
        '
        'Manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 443)
        Me.Controls.Add(Me.LblNotes)
        Me.Controls.Add(Me.DgvNotes)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.BtnOpen)
        Me.Controls.Add(Me.BtnShared)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.LblRem)
        Me.Controls.Add(Me.DgvRem)
        Me.Controls.Add(Me.BtnClearDone)
        Me.Text = "Notes and Splat! manager"
        Me.Name = "Manager"
        CType(Me.DgvNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvRem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblNotes As Label
    Friend WithEvents DgvNotes As DataGridView
    Friend WithEvents BtnNew As Button
    Friend WithEvents BtnOpen As Button
    Friend WithEvents BtnShared As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents LblRem As Label
    Friend WithEvents DgvRem As DataGridView
    Friend WithEvents BtnClearDone As Button
End Class
