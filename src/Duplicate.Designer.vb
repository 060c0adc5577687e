<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Duplicate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Duplicate))
        Me.GbClose = New System.Windows.Forms.GroupBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.GbName = New System.Windows.Forms.GroupBox()
        Me.LblRecord1 = New System.Windows.Forms.Label()
        Me.BtnDelete1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TbPostcode = New System.Windows.Forms.TextBox()
        Me.TbCounty = New System.Windows.Forms.TextBox()
        Me.TbCity = New System.Windows.Forms.TextBox()
        Me.TbAddress3 = New System.Windows.Forms.TextBox()
        Me.TbAddress2 = New System.Windows.Forms.TextBox()
        Me.TbAddress1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TbLastName = New System.Windows.Forms.TextBox()
        Me.TbFirstName = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Lblrecord2 = New System.Windows.Forms.Label()
        Me.BtnDelete2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TbPostcode2 = New System.Windows.Forms.TextBox()
        Me.TbCounty2 = New System.Windows.Forms.TextBox()
        Me.TbCity2 = New System.Windows.Forms.TextBox()
        Me.TbAddress32 = New System.Windows.Forms.TextBox()
        Me.TbAddress22 = New System.Windows.Forms.TextBox()
        Me.TbAddress12 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TbLastName2 = New System.Windows.Forms.TextBox()
        Me.TbFirstName2 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnContinue = New System.Windows.Forms.Button()
        Me.GbClose.SuspendLayout()
        Me.GbName.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbClose
        '
        Me.GbClose.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbClose.Controls.Add(Me.BtnClose)
        Me.GbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbClose.Location = New System.Drawing.Point(12, 253)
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
        Me.BtnClose.Image = My.Resources.Resources.Close24
        Me.BtnClose.Location = New System.Drawing.Point(10, 17)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(50, 36)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'GbName
        '
        Me.GbName.BackColor = System.Drawing.Color.LemonChiffon
        Me.GbName.Controls.Add(Me.LblRecord1)
        Me.GbName.Controls.Add(Me.BtnDelete1)
        Me.GbName.Controls.Add(Me.Label2)
        Me.GbName.Controls.Add(Me.Label1)
        Me.GbName.Controls.Add(Me.TbPostcode)
        Me.GbName.Controls.Add(Me.TbCounty)
        Me.GbName.Controls.Add(Me.TbCity)
        Me.GbName.Controls.Add(Me.TbAddress3)
        Me.GbName.Controls.Add(Me.TbAddress2)
        Me.GbName.Controls.Add(Me.TbAddress1)
        Me.GbName.Controls.Add(Me.Label13)
        Me.GbName.Controls.Add(Me.Label12)
        Me.GbName.Controls.Add(Me.Label11)
        Me.GbName.Controls.Add(Me.Label10)
        Me.GbName.Controls.Add(Me.Label9)
        Me.GbName.Controls.Add(Me.Label7)
        Me.GbName.Controls.Add(Me.TbLastName)
        Me.GbName.Controls.Add(Me.TbFirstName)
        Me.GbName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GbName.Location = New System.Drawing.Point(88, 12)
        Me.GbName.Name = "GbName"
        Me.GbName.Size = New System.Drawing.Size(306, 301)
        Me.GbName.TabIndex = 9
        Me.GbName.TabStop = False
        Me.GbName.Text = "Record 1"
        '
        'LblRecord1
        '
        Me.LblRecord1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRecord1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblRecord1.Location = New System.Drawing.Point(234, 22)
        Me.LblRecord1.Name = "LblRecord1"
        Me.LblRecord1.Size = New System.Drawing.Size(59, 13)
        Me.LblRecord1.TabIndex = 28
        Me.LblRecord1.Text = "Ref"
        Me.LblRecord1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BtnDelete1
        '
        Me.BtnDelete1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnDelete1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete1.Image = My.Resources.Resources.Delete24
        Me.BtnDelete1.Location = New System.Drawing.Point(76, 258)
        Me.BtnDelete1.Name = "BtnDelete1"
        Me.BtnDelete1.Size = New System.Drawing.Size(50, 36)
        Me.BtnDelete1.TabIndex = 27
        Me.BtnDelete1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Surname"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "First Name"
        '
        'TbPostcode
        '
        Me.TbPostcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbPostcode.Location = New System.Drawing.Point(76, 215)
        Me.TbPostcode.MaxLength = 12
        Me.TbPostcode.Name = "TbPostcode"
        Me.TbPostcode.Size = New System.Drawing.Size(99, 20)
        Me.TbPostcode.TabIndex = 19
        '
        'TbCounty
        '
        Me.TbCounty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbCounty.Location = New System.Drawing.Point(76, 189)
        Me.TbCounty.MaxLength = 100
        Me.TbCounty.Name = "TbCounty"
        Me.TbCounty.Size = New System.Drawing.Size(99, 20)
        Me.TbCounty.TabIndex = 17
        '
        'TbCity
        '
        Me.TbCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbCity.Location = New System.Drawing.Point(76, 163)
        Me.TbCity.MaxLength = 100
        Me.TbCity.Name = "TbCity"
        Me.TbCity.Size = New System.Drawing.Size(217, 20)
        Me.TbCity.TabIndex = 16
        '
        'TbAddress3
        '
        Me.TbAddress3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbAddress3.Location = New System.Drawing.Point(76, 137)
        Me.TbAddress3.MaxLength = 100
        Me.TbAddress3.Name = "TbAddress3"
        Me.TbAddress3.Size = New System.Drawing.Size(217, 20)
        Me.TbAddress3.TabIndex = 15
        '
        'TbAddress2
        '
        Me.TbAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbAddress2.Location = New System.Drawing.Point(76, 111)
        Me.TbAddress2.MaxLength = 100
        Me.TbAddress2.Name = "TbAddress2"
        Me.TbAddress2.Size = New System.Drawing.Size(217, 20)
        Me.TbAddress2.TabIndex = 14
        '
        'TbAddress1
        '
        Me.TbAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbAddress1.Location = New System.Drawing.Point(76, 85)
        Me.TbAddress1.MaxLength = 100
        Me.TbAddress1.Name = "TbAddress1"
        Me.TbAddress1.Size = New System.Drawing.Size(217, 20)
        Me.TbAddress1.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(14, 218)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Postcode"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(14, 192)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "County"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 166)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "City"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Address 3"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Address 2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Address 1"
        '
        'TbLastName
        '
        Me.TbLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbLastName.Location = New System.Drawing.Point(76, 19)
        Me.TbLastName.Name = "TbLastName"
        Me.TbLastName.Size = New System.Drawing.Size(148, 22)
        Me.TbLastName.TabIndex = 2
        '
        'TbFirstName
        '
        Me.TbFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbFirstName.Location = New System.Drawing.Point(76, 59)
        Me.TbFirstName.Name = "TbFirstName"
        Me.TbFirstName.Size = New System.Drawing.Size(134, 20)
        Me.TbFirstName.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox1.Controls.Add(Me.Lblrecord2)
        Me.GroupBox1.Controls.Add(Me.BtnDelete2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TbPostcode2)
        Me.GroupBox1.Controls.Add(Me.TbCounty2)
        Me.GroupBox1.Controls.Add(Me.TbCity2)
        Me.GroupBox1.Controls.Add(Me.TbAddress32)
        Me.GroupBox1.Controls.Add(Me.TbAddress22)
        Me.GroupBox1.Controls.Add(Me.TbAddress12)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TbLastName2)
        Me.GroupBox1.Controls.Add(Me.TbFirstName2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(400, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(306, 301)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Record 2"
        '
        'Lblrecord2
        '
        Me.Lblrecord2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblrecord2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblrecord2.Location = New System.Drawing.Point(234, 22)
        Me.Lblrecord2.Name = "Lblrecord2"
        Me.Lblrecord2.Size = New System.Drawing.Size(59, 13)
        Me.Lblrecord2.TabIndex = 29
        Me.Lblrecord2.Text = "Ref"
        Me.Lblrecord2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BtnDelete2
        '
        Me.BtnDelete2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnDelete2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete2.Image = My.Resources.Resources.Delete24
        Me.BtnDelete2.Location = New System.Drawing.Point(76, 258)
        Me.BtnDelete2.Name = "BtnDelete2"
        Me.BtnDelete2.Size = New System.Drawing.Size(50, 36)
        Me.BtnDelete2.TabIndex = 28
        Me.BtnDelete2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Surname"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "First Name"
        '
        'TbPostcode2
        '
        Me.TbPostcode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbPostcode2.Location = New System.Drawing.Point(76, 215)
        Me.TbPostcode2.MaxLength = 12
        Me.TbPostcode2.Name = "TbPostcode2"
        Me.TbPostcode2.Size = New System.Drawing.Size(99, 20)
        Me.TbPostcode2.TabIndex = 19
        '
        'TbCounty2
        '
        Me.TbCounty2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbCounty2.Location = New System.Drawing.Point(76, 189)
        Me.TbCounty2.MaxLength = 100
        Me.TbCounty2.Name = "TbCounty2"
        Me.TbCounty2.Size = New System.Drawing.Size(99, 20)
        Me.TbCounty2.TabIndex = 17
        '
        'TbCity2
        '
        Me.TbCity2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbCity2.Location = New System.Drawing.Point(76, 163)
        Me.TbCity2.MaxLength = 100
        Me.TbCity2.Name = "TbCity2"
        Me.TbCity2.Size = New System.Drawing.Size(217, 20)
        Me.TbCity2.TabIndex = 16
        '
        'TbAddress32
        '
        Me.TbAddress32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbAddress32.Location = New System.Drawing.Point(76, 137)
        Me.TbAddress32.MaxLength = 100
        Me.TbAddress32.Name = "TbAddress32"
        Me.TbAddress32.Size = New System.Drawing.Size(217, 20)
        Me.TbAddress32.TabIndex = 15
        '
        'TbAddress22
        '
        Me.TbAddress22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbAddress22.Location = New System.Drawing.Point(76, 111)
        Me.TbAddress22.MaxLength = 100
        Me.TbAddress22.Name = "TbAddress22"
        Me.TbAddress22.Size = New System.Drawing.Size(217, 20)
        Me.TbAddress22.TabIndex = 14
        '
        'TbAddress12
        '
        Me.TbAddress12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbAddress12.Location = New System.Drawing.Point(76, 85)
        Me.TbAddress12.MaxLength = 100
        Me.TbAddress12.Name = "TbAddress12"
        Me.TbAddress12.Size = New System.Drawing.Size(217, 20)
        Me.TbAddress12.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 218)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Postcode"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "County"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 166)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "City"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(14, 140)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Address 3"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(14, 114)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 13)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "Address 2"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(14, 88)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Address 1"
        '
        'TbLastName2
        '
        Me.TbLastName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbLastName2.Location = New System.Drawing.Point(76, 19)
        Me.TbLastName2.Name = "TbLastName2"
        Me.TbLastName2.Size = New System.Drawing.Size(148, 22)
        Me.TbLastName2.TabIndex = 2
        '
        'TbFirstName2
        '
        Me.TbFirstName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbFirstName2.Location = New System.Drawing.Point(76, 59)
        Me.TbFirstName2.Name = "TbFirstName2"
        Me.TbFirstName2.Size = New System.Drawing.Size(134, 20)
        Me.TbFirstName2.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox2.Controls.Add(Me.BtnContinue)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 105)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(70, 60)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Next"
        '
        'BtnContinue
        '
        Me.BtnContinue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContinue.Image = My.Resources.Resources.Execute24
        Me.BtnContinue.Location = New System.Drawing.Point(10, 17)
        Me.BtnContinue.Name = "BtnContinue"
        Me.BtnContinue.Size = New System.Drawing.Size(50, 36)
        Me.BtnContinue.TabIndex = 0
        Me.BtnContinue.UseVisualStyleBackColor = True
        '
        'Duplicate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 323)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GbName)
        Me.Controls.Add(Me.GbClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Duplicate"
        Me.Text = "Find Duplicates"
        Me.GbClose.ResumeLayout(False)
        Me.GbName.ResumeLayout(False)
        Me.GbName.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbClose As GroupBox
    Friend WithEvents BtnClose As Button
    Friend WithEvents GbName As GroupBox
    Friend WithEvents TbLastName As TextBox
    Friend WithEvents TbFirstName As TextBox
    Friend WithEvents TbPostcode As TextBox
    Friend WithEvents TbCounty As TextBox
    Friend WithEvents TbCity As TextBox
    Friend WithEvents TbAddress3 As TextBox
    Friend WithEvents TbAddress2 As TextBox
    Friend WithEvents TbAddress1 As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents LblRecord1 As Label
    Friend WithEvents BtnDelete1 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BtnDelete2 As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TbPostcode2 As TextBox
    Friend WithEvents TbCounty2 As TextBox
    Friend WithEvents TbCity2 As TextBox
    Friend WithEvents TbAddress32 As TextBox
    Friend WithEvents TbAddress22 As TextBox
    Friend WithEvents TbAddress12 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents TbLastName2 As TextBox
    Friend WithEvents TbFirstName2 As TextBox
    Friend WithEvents Lblrecord2 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents BtnContinue As Button
End Class
