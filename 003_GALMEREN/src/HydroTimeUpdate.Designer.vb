<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HydroTimeUpdate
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.aml1 = New System.Windows.Forms.Label
        Me.htxt1 = New System.Windows.Forms.TextBox
        Me.stxt1 = New System.Windows.Forms.TextBox
        Me.mtxt1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.aml2 = New System.Windows.Forms.Label
        Me.htxt2 = New System.Windows.Forms.TextBox
        Me.stxt2 = New System.Windows.Forms.TextBox
        Me.mtxt2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.aml3 = New System.Windows.Forms.Label
        Me.htxt3 = New System.Windows.Forms.TextBox
        Me.stxt3 = New System.Windows.Forms.TextBox
        Me.mtxt3 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.aml4 = New System.Windows.Forms.Label
        Me.htxt4 = New System.Windows.Forms.TextBox
        Me.stxt4 = New System.Windows.Forms.TextBox
        Me.mtxt4 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.HrTxt8 = New System.Windows.Forms.TextBox
        Me.SeTxt8 = New System.Windows.Forms.TextBox
        Me.MiTxt8 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.HrTxt7 = New System.Windows.Forms.TextBox
        Me.SeTxt7 = New System.Windows.Forms.TextBox
        Me.MiTxt7 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.HrTxt6 = New System.Windows.Forms.TextBox
        Me.SeTxt6 = New System.Windows.Forms.TextBox
        Me.MiTxt6 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.HrTxt5 = New System.Windows.Forms.TextBox
        Me.HrTxt4 = New System.Windows.Forms.TextBox
        Me.SeTxt5 = New System.Windows.Forms.TextBox
        Me.SeTxt4 = New System.Windows.Forms.TextBox
        Me.MiTxt5 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.MiTxt4 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.HrTxt3 = New System.Windows.Forms.TextBox
        Me.SeTxt3 = New System.Windows.Forms.TextBox
        Me.MiTxt3 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.HrTxt2 = New System.Windows.Forms.TextBox
        Me.SeTxt2 = New System.Windows.Forms.TextBox
        Me.MiTxt2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.HrTxt1 = New System.Windows.Forms.TextBox
        Me.SeTxt1 = New System.Windows.Forms.TextBox
        Me.MiTxt1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboBox15 = New System.Windows.Forms.ComboBox
        Me.ComboBox16 = New System.Windows.Forms.ComboBox
        Me.PrgLabel8 = New System.Windows.Forms.Label
        Me.ComboBox13 = New System.Windows.Forms.ComboBox
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me.PrgLabel7 = New System.Windows.Forms.Label
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.PrgLabel6 = New System.Windows.Forms.Label
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.PrgLabel5 = New System.Windows.Forms.Label
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.PrgLabel4 = New System.Windows.Forms.Label
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.PrgLabel3 = New System.Windows.Forms.Label
        Me.PrgLabel2 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.PrgLabel1 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.aml1)
        Me.GroupBox3.Controls.Add(Me.htxt1)
        Me.GroupBox3.Controls.Add(Me.stxt1)
        Me.GroupBox3.Controls.Add(Me.mtxt1)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 18)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(133, 32)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 15)
        Me.Label1.TabIndex = 395
        Me.Label1.Text = "NONE"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Location = New System.Drawing.Point(115, 13)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox1.TabIndex = 42
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'aml1
        '
        Me.aml1.BackColor = System.Drawing.Color.Transparent
        Me.aml1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aml1.Location = New System.Drawing.Point(90, 12)
        Me.aml1.Name = "aml1"
        Me.aml1.Size = New System.Drawing.Size(26, 14)
        Me.aml1.TabIndex = 24
        Me.aml1.Text = "AM"
        '
        'htxt1
        '
        Me.htxt1.BackColor = System.Drawing.Color.White
        Me.htxt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.htxt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.htxt1.ForeColor = System.Drawing.Color.Black
        Me.htxt1.Location = New System.Drawing.Point(6, 11)
        Me.htxt1.MaxLength = 2
        Me.htxt1.Name = "htxt1"
        Me.htxt1.Size = New System.Drawing.Size(23, 15)
        Me.htxt1.TabIndex = 21
        Me.htxt1.Text = "12"
        Me.htxt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'stxt1
        '
        Me.stxt1.BackColor = System.Drawing.Color.White
        Me.stxt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.stxt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stxt1.ForeColor = System.Drawing.Color.Black
        Me.stxt1.Location = New System.Drawing.Point(64, 11)
        Me.stxt1.MaxLength = 2
        Me.stxt1.Name = "stxt1"
        Me.stxt1.Size = New System.Drawing.Size(23, 15)
        Me.stxt1.TabIndex = 23
        Me.stxt1.Text = "00"
        Me.stxt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mtxt1
        '
        Me.mtxt1.BackColor = System.Drawing.Color.White
        Me.mtxt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mtxt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mtxt1.ForeColor = System.Drawing.Color.Black
        Me.mtxt1.Location = New System.Drawing.Point(35, 11)
        Me.mtxt1.MaxLength = 2
        Me.mtxt1.Name = "mtxt1"
        Me.mtxt1.Size = New System.Drawing.Size(23, 15)
        Me.mtxt1.TabIndex = 22
        Me.mtxt1.Text = "00"
        Me.mtxt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(25, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 20)
        Me.Label4.TabIndex = 394
        Me.Label4.Text = ":     :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.aml2)
        Me.GroupBox1.Controls.Add(Me.htxt2)
        Me.GroupBox1.Controls.Add(Me.stxt2)
        Me.GroupBox1.Controls.Add(Me.mtxt2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(154, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(133, 32)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox2.Location = New System.Drawing.Point(115, 13)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox2.TabIndex = 42
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 15)
        Me.Label3.TabIndex = 396
        Me.Label3.Text = "NONE"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'aml2
        '
        Me.aml2.BackColor = System.Drawing.Color.Transparent
        Me.aml2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aml2.Location = New System.Drawing.Point(90, 12)
        Me.aml2.Name = "aml2"
        Me.aml2.Size = New System.Drawing.Size(26, 14)
        Me.aml2.TabIndex = 24
        Me.aml2.Text = "AM"
        '
        'htxt2
        '
        Me.htxt2.BackColor = System.Drawing.Color.White
        Me.htxt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.htxt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.htxt2.ForeColor = System.Drawing.Color.Black
        Me.htxt2.Location = New System.Drawing.Point(6, 11)
        Me.htxt2.MaxLength = 2
        Me.htxt2.Name = "htxt2"
        Me.htxt2.Size = New System.Drawing.Size(23, 15)
        Me.htxt2.TabIndex = 21
        Me.htxt2.Text = "12"
        Me.htxt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'stxt2
        '
        Me.stxt2.BackColor = System.Drawing.Color.White
        Me.stxt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.stxt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stxt2.ForeColor = System.Drawing.Color.Black
        Me.stxt2.Location = New System.Drawing.Point(64, 11)
        Me.stxt2.MaxLength = 2
        Me.stxt2.Name = "stxt2"
        Me.stxt2.Size = New System.Drawing.Size(23, 15)
        Me.stxt2.TabIndex = 23
        Me.stxt2.Text = "00"
        Me.stxt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mtxt2
        '
        Me.mtxt2.BackColor = System.Drawing.Color.White
        Me.mtxt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mtxt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mtxt2.ForeColor = System.Drawing.Color.Black
        Me.mtxt2.Location = New System.Drawing.Point(35, 11)
        Me.mtxt2.MaxLength = 2
        Me.mtxt2.Name = "mtxt2"
        Me.mtxt2.Size = New System.Drawing.Size(23, 15)
        Me.mtxt2.TabIndex = 22
        Me.mtxt2.Text = "00"
        Me.mtxt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 20)
        Me.Label2.TabIndex = 394
        Me.Label2.Text = ":     :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox3)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.aml3)
        Me.GroupBox2.Controls.Add(Me.htxt3)
        Me.GroupBox2.Controls.Add(Me.stxt3)
        Me.GroupBox2.Controls.Add(Me.mtxt3)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(293, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(133, 32)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox3.Location = New System.Drawing.Point(115, 13)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox3.TabIndex = 42
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 15)
        Me.Label6.TabIndex = 396
        Me.Label6.Text = "NONE"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'aml3
        '
        Me.aml3.BackColor = System.Drawing.Color.Transparent
        Me.aml3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aml3.Location = New System.Drawing.Point(90, 12)
        Me.aml3.Name = "aml3"
        Me.aml3.Size = New System.Drawing.Size(26, 14)
        Me.aml3.TabIndex = 24
        Me.aml3.Text = "AM"
        '
        'htxt3
        '
        Me.htxt3.BackColor = System.Drawing.Color.White
        Me.htxt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.htxt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.htxt3.ForeColor = System.Drawing.Color.Black
        Me.htxt3.Location = New System.Drawing.Point(6, 11)
        Me.htxt3.MaxLength = 2
        Me.htxt3.Name = "htxt3"
        Me.htxt3.Size = New System.Drawing.Size(23, 15)
        Me.htxt3.TabIndex = 21
        Me.htxt3.Text = "12"
        Me.htxt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'stxt3
        '
        Me.stxt3.BackColor = System.Drawing.Color.White
        Me.stxt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.stxt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stxt3.ForeColor = System.Drawing.Color.Black
        Me.stxt3.Location = New System.Drawing.Point(64, 11)
        Me.stxt3.MaxLength = 2
        Me.stxt3.Name = "stxt3"
        Me.stxt3.Size = New System.Drawing.Size(23, 15)
        Me.stxt3.TabIndex = 23
        Me.stxt3.Text = "00"
        Me.stxt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mtxt3
        '
        Me.mtxt3.BackColor = System.Drawing.Color.White
        Me.mtxt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mtxt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mtxt3.ForeColor = System.Drawing.Color.Black
        Me.mtxt3.Location = New System.Drawing.Point(35, 11)
        Me.mtxt3.MaxLength = 2
        Me.mtxt3.Name = "mtxt3"
        Me.mtxt3.Size = New System.Drawing.Size(23, 15)
        Me.mtxt3.TabIndex = 22
        Me.mtxt3.Text = "00"
        Me.mtxt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 20)
        Me.Label5.TabIndex = 394
        Me.Label5.Text = ":     :"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.CheckBox4)
        Me.GroupBox4.Controls.Add(Me.aml4)
        Me.GroupBox4.Controls.Add(Me.htxt4)
        Me.GroupBox4.Controls.Add(Me.stxt4)
        Me.GroupBox4.Controls.Add(Me.mtxt4)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Location = New System.Drawing.Point(432, 18)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(133, 32)
        Me.GroupBox4.TabIndex = 14
        Me.GroupBox4.TabStop = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 15)
        Me.Label8.TabIndex = 396
        Me.Label8.Text = "NONE"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox4.Location = New System.Drawing.Point(115, 13)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox4.TabIndex = 42
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'aml4
        '
        Me.aml4.BackColor = System.Drawing.Color.Transparent
        Me.aml4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aml4.Location = New System.Drawing.Point(90, 12)
        Me.aml4.Name = "aml4"
        Me.aml4.Size = New System.Drawing.Size(26, 14)
        Me.aml4.TabIndex = 24
        Me.aml4.Text = "AM"
        '
        'htxt4
        '
        Me.htxt4.BackColor = System.Drawing.Color.White
        Me.htxt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.htxt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.htxt4.ForeColor = System.Drawing.Color.Black
        Me.htxt4.Location = New System.Drawing.Point(6, 11)
        Me.htxt4.MaxLength = 2
        Me.htxt4.Name = "htxt4"
        Me.htxt4.Size = New System.Drawing.Size(23, 15)
        Me.htxt4.TabIndex = 21
        Me.htxt4.Text = "12"
        Me.htxt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'stxt4
        '
        Me.stxt4.BackColor = System.Drawing.Color.White
        Me.stxt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.stxt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stxt4.ForeColor = System.Drawing.Color.Black
        Me.stxt4.Location = New System.Drawing.Point(64, 11)
        Me.stxt4.MaxLength = 2
        Me.stxt4.Name = "stxt4"
        Me.stxt4.Size = New System.Drawing.Size(23, 15)
        Me.stxt4.TabIndex = 23
        Me.stxt4.Text = "00"
        Me.stxt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mtxt4
        '
        Me.mtxt4.BackColor = System.Drawing.Color.White
        Me.mtxt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mtxt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mtxt4.ForeColor = System.Drawing.Color.Black
        Me.mtxt4.Location = New System.Drawing.Point(35, 11)
        Me.mtxt4.MaxLength = 2
        Me.mtxt4.Name = "mtxt4"
        Me.mtxt4.Size = New System.Drawing.Size(23, 15)
        Me.mtxt4.TabIndex = 22
        Me.mtxt4.Text = "00"
        Me.mtxt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(25, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 20)
        Me.Label7.TabIndex = 394
        Me.Label7.Text = ":     :"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(500, 229)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(57, 24)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(15, 229)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(165, 24)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "Re-Program Station Water"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.HrTxt8)
        Me.GroupBox5.Controls.Add(Me.SeTxt8)
        Me.GroupBox5.Controls.Add(Me.MiTxt8)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.HrTxt7)
        Me.GroupBox5.Controls.Add(Me.SeTxt7)
        Me.GroupBox5.Controls.Add(Me.MiTxt7)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.HrTxt6)
        Me.GroupBox5.Controls.Add(Me.SeTxt6)
        Me.GroupBox5.Controls.Add(Me.MiTxt6)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.HrTxt5)
        Me.GroupBox5.Controls.Add(Me.HrTxt4)
        Me.GroupBox5.Controls.Add(Me.SeTxt5)
        Me.GroupBox5.Controls.Add(Me.SeTxt4)
        Me.GroupBox5.Controls.Add(Me.MiTxt5)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.MiTxt4)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.HrTxt3)
        Me.GroupBox5.Controls.Add(Me.SeTxt3)
        Me.GroupBox5.Controls.Add(Me.MiTxt3)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.HrTxt2)
        Me.GroupBox5.Controls.Add(Me.SeTxt2)
        Me.GroupBox5.Controls.Add(Me.MiTxt2)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.HrTxt1)
        Me.GroupBox5.Controls.Add(Me.SeTxt1)
        Me.GroupBox5.Controls.Add(Me.MiTxt1)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.ComboBox15)
        Me.GroupBox5.Controls.Add(Me.ComboBox16)
        Me.GroupBox5.Controls.Add(Me.PrgLabel8)
        Me.GroupBox5.Controls.Add(Me.ComboBox13)
        Me.GroupBox5.Controls.Add(Me.ComboBox14)
        Me.GroupBox5.Controls.Add(Me.PrgLabel7)
        Me.GroupBox5.Controls.Add(Me.ComboBox11)
        Me.GroupBox5.Controls.Add(Me.ComboBox12)
        Me.GroupBox5.Controls.Add(Me.PrgLabel6)
        Me.GroupBox5.Controls.Add(Me.ComboBox9)
        Me.GroupBox5.Controls.Add(Me.ComboBox10)
        Me.GroupBox5.Controls.Add(Me.PrgLabel5)
        Me.GroupBox5.Controls.Add(Me.ComboBox7)
        Me.GroupBox5.Controls.Add(Me.ComboBox8)
        Me.GroupBox5.Controls.Add(Me.PrgLabel4)
        Me.GroupBox5.Controls.Add(Me.ComboBox5)
        Me.GroupBox5.Controls.Add(Me.ComboBox3)
        Me.GroupBox5.Controls.Add(Me.ComboBox6)
        Me.GroupBox5.Controls.Add(Me.ComboBox4)
        Me.GroupBox5.Controls.Add(Me.PrgLabel3)
        Me.GroupBox5.Controls.Add(Me.PrgLabel2)
        Me.GroupBox5.Controls.Add(Me.ComboBox2)
        Me.GroupBox5.Controls.Add(Me.ComboBox1)
        Me.GroupBox5.Controls.Add(Me.PrgLabel1)
        Me.GroupBox5.Location = New System.Drawing.Point(15, 56)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(550, 167)
        Me.GroupBox5.TabIndex = 17
        Me.GroupBox5.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(292, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(240, 13)
        Me.Label11.TabIndex = 425
        Me.Label11.Text = "Programs   From        To       Total Water"
        '
        'HrTxt8
        '
        Me.HrTxt8.BackColor = System.Drawing.Color.White
        Me.HrTxt8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HrTxt8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HrTxt8.ForeColor = System.Drawing.Color.Black
        Me.HrTxt8.Location = New System.Drawing.Point(456, 132)
        Me.HrTxt8.MaxLength = 2
        Me.HrTxt8.Name = "HrTxt8"
        Me.HrTxt8.Size = New System.Drawing.Size(23, 15)
        Me.HrTxt8.TabIndex = 421
        Me.HrTxt8.Text = "00"
        Me.HrTxt8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SeTxt8
        '
        Me.SeTxt8.BackColor = System.Drawing.Color.White
        Me.SeTxt8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SeTxt8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeTxt8.ForeColor = System.Drawing.Color.Black
        Me.SeTxt8.Location = New System.Drawing.Point(514, 132)
        Me.SeTxt8.MaxLength = 2
        Me.SeTxt8.Name = "SeTxt8"
        Me.SeTxt8.Size = New System.Drawing.Size(23, 15)
        Me.SeTxt8.TabIndex = 423
        Me.SeTxt8.Text = "00"
        Me.SeTxt8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MiTxt8
        '
        Me.MiTxt8.BackColor = System.Drawing.Color.White
        Me.MiTxt8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MiTxt8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiTxt8.ForeColor = System.Drawing.Color.Black
        Me.MiTxt8.Location = New System.Drawing.Point(485, 132)
        Me.MiTxt8.MaxLength = 2
        Me.MiTxt8.Name = "MiTxt8"
        Me.MiTxt8.Size = New System.Drawing.Size(23, 15)
        Me.MiTxt8.TabIndex = 422
        Me.MiTxt8.Text = "00"
        Me.MiTxt8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(475, 129)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 20)
        Me.Label18.TabIndex = 424
        Me.Label18.Text = ":     :"
        '
        'HrTxt7
        '
        Me.HrTxt7.BackColor = System.Drawing.Color.White
        Me.HrTxt7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HrTxt7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HrTxt7.ForeColor = System.Drawing.Color.Black
        Me.HrTxt7.Location = New System.Drawing.Point(456, 102)
        Me.HrTxt7.MaxLength = 2
        Me.HrTxt7.Name = "HrTxt7"
        Me.HrTxt7.Size = New System.Drawing.Size(23, 15)
        Me.HrTxt7.TabIndex = 417
        Me.HrTxt7.Text = "00"
        Me.HrTxt7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SeTxt7
        '
        Me.SeTxt7.BackColor = System.Drawing.Color.White
        Me.SeTxt7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SeTxt7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeTxt7.ForeColor = System.Drawing.Color.Black
        Me.SeTxt7.Location = New System.Drawing.Point(514, 102)
        Me.SeTxt7.MaxLength = 2
        Me.SeTxt7.Name = "SeTxt7"
        Me.SeTxt7.Size = New System.Drawing.Size(23, 15)
        Me.SeTxt7.TabIndex = 419
        Me.SeTxt7.Text = "00"
        Me.SeTxt7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MiTxt7
        '
        Me.MiTxt7.BackColor = System.Drawing.Color.White
        Me.MiTxt7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MiTxt7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiTxt7.ForeColor = System.Drawing.Color.Black
        Me.MiTxt7.Location = New System.Drawing.Point(485, 102)
        Me.MiTxt7.MaxLength = 2
        Me.MiTxt7.Name = "MiTxt7"
        Me.MiTxt7.Size = New System.Drawing.Size(23, 15)
        Me.MiTxt7.TabIndex = 418
        Me.MiTxt7.Text = "00"
        Me.MiTxt7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(475, 99)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(44, 20)
        Me.Label17.TabIndex = 420
        Me.Label17.Text = ":     :"
        '
        'HrTxt6
        '
        Me.HrTxt6.BackColor = System.Drawing.Color.White
        Me.HrTxt6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HrTxt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HrTxt6.ForeColor = System.Drawing.Color.Black
        Me.HrTxt6.Location = New System.Drawing.Point(456, 73)
        Me.HrTxt6.MaxLength = 2
        Me.HrTxt6.Name = "HrTxt6"
        Me.HrTxt6.Size = New System.Drawing.Size(23, 15)
        Me.HrTxt6.TabIndex = 413
        Me.HrTxt6.Text = "00"
        Me.HrTxt6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SeTxt6
        '
        Me.SeTxt6.BackColor = System.Drawing.Color.White
        Me.SeTxt6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SeTxt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeTxt6.ForeColor = System.Drawing.Color.Black
        Me.SeTxt6.Location = New System.Drawing.Point(514, 73)
        Me.SeTxt6.MaxLength = 2
        Me.SeTxt6.Name = "SeTxt6"
        Me.SeTxt6.Size = New System.Drawing.Size(23, 15)
        Me.SeTxt6.TabIndex = 415
        Me.SeTxt6.Text = "00"
        Me.SeTxt6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MiTxt6
        '
        Me.MiTxt6.BackColor = System.Drawing.Color.White
        Me.MiTxt6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MiTxt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiTxt6.ForeColor = System.Drawing.Color.Black
        Me.MiTxt6.Location = New System.Drawing.Point(485, 73)
        Me.MiTxt6.MaxLength = 2
        Me.MiTxt6.Name = "MiTxt6"
        Me.MiTxt6.Size = New System.Drawing.Size(23, 15)
        Me.MiTxt6.TabIndex = 414
        Me.MiTxt6.Text = "00"
        Me.MiTxt6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(475, 70)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 20)
        Me.Label16.TabIndex = 416
        Me.Label16.Text = ":     :"
        '
        'HrTxt5
        '
        Me.HrTxt5.BackColor = System.Drawing.Color.White
        Me.HrTxt5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HrTxt5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HrTxt5.ForeColor = System.Drawing.Color.Black
        Me.HrTxt5.Location = New System.Drawing.Point(456, 44)
        Me.HrTxt5.MaxLength = 2
        Me.HrTxt5.Name = "HrTxt5"
        Me.HrTxt5.Size = New System.Drawing.Size(23, 15)
        Me.HrTxt5.TabIndex = 399
        Me.HrTxt5.Text = "00"
        Me.HrTxt5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HrTxt4
        '
        Me.HrTxt4.BackColor = System.Drawing.Color.White
        Me.HrTxt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HrTxt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HrTxt4.ForeColor = System.Drawing.Color.Black
        Me.HrTxt4.Location = New System.Drawing.Point(166, 135)
        Me.HrTxt4.MaxLength = 2
        Me.HrTxt4.Name = "HrTxt4"
        Me.HrTxt4.Size = New System.Drawing.Size(23, 15)
        Me.HrTxt4.TabIndex = 409
        Me.HrTxt4.Text = "00"
        Me.HrTxt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SeTxt5
        '
        Me.SeTxt5.BackColor = System.Drawing.Color.White
        Me.SeTxt5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SeTxt5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeTxt5.ForeColor = System.Drawing.Color.Black
        Me.SeTxt5.Location = New System.Drawing.Point(514, 44)
        Me.SeTxt5.MaxLength = 2
        Me.SeTxt5.Name = "SeTxt5"
        Me.SeTxt5.Size = New System.Drawing.Size(23, 15)
        Me.SeTxt5.TabIndex = 401
        Me.SeTxt5.Text = "00"
        Me.SeTxt5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SeTxt4
        '
        Me.SeTxt4.BackColor = System.Drawing.Color.White
        Me.SeTxt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SeTxt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeTxt4.ForeColor = System.Drawing.Color.Black
        Me.SeTxt4.Location = New System.Drawing.Point(224, 135)
        Me.SeTxt4.MaxLength = 2
        Me.SeTxt4.Name = "SeTxt4"
        Me.SeTxt4.Size = New System.Drawing.Size(23, 15)
        Me.SeTxt4.TabIndex = 411
        Me.SeTxt4.Text = "00"
        Me.SeTxt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MiTxt5
        '
        Me.MiTxt5.BackColor = System.Drawing.Color.White
        Me.MiTxt5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MiTxt5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiTxt5.ForeColor = System.Drawing.Color.Black
        Me.MiTxt5.Location = New System.Drawing.Point(485, 44)
        Me.MiTxt5.MaxLength = 2
        Me.MiTxt5.Name = "MiTxt5"
        Me.MiTxt5.Size = New System.Drawing.Size(23, 15)
        Me.MiTxt5.TabIndex = 400
        Me.MiTxt5.Text = "00"
        Me.MiTxt5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(475, 41)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 20)
        Me.Label15.TabIndex = 402
        Me.Label15.Text = ":     :"
        '
        'MiTxt4
        '
        Me.MiTxt4.BackColor = System.Drawing.Color.White
        Me.MiTxt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MiTxt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiTxt4.ForeColor = System.Drawing.Color.Black
        Me.MiTxt4.Location = New System.Drawing.Point(195, 135)
        Me.MiTxt4.MaxLength = 2
        Me.MiTxt4.Name = "MiTxt4"
        Me.MiTxt4.Size = New System.Drawing.Size(23, 15)
        Me.MiTxt4.TabIndex = 410
        Me.MiTxt4.Text = "00"
        Me.MiTxt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(185, 132)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 20)
        Me.Label14.TabIndex = 412
        Me.Label14.Text = ":     :"
        '
        'HrTxt3
        '
        Me.HrTxt3.BackColor = System.Drawing.Color.White
        Me.HrTxt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HrTxt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HrTxt3.ForeColor = System.Drawing.Color.Black
        Me.HrTxt3.Location = New System.Drawing.Point(166, 105)
        Me.HrTxt3.MaxLength = 2
        Me.HrTxt3.Name = "HrTxt3"
        Me.HrTxt3.Size = New System.Drawing.Size(23, 15)
        Me.HrTxt3.TabIndex = 405
        Me.HrTxt3.Text = "00"
        Me.HrTxt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SeTxt3
        '
        Me.SeTxt3.BackColor = System.Drawing.Color.White
        Me.SeTxt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SeTxt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeTxt3.ForeColor = System.Drawing.Color.Black
        Me.SeTxt3.Location = New System.Drawing.Point(224, 105)
        Me.SeTxt3.MaxLength = 2
        Me.SeTxt3.Name = "SeTxt3"
        Me.SeTxt3.Size = New System.Drawing.Size(23, 15)
        Me.SeTxt3.TabIndex = 407
        Me.SeTxt3.Text = "00"
        Me.SeTxt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MiTxt3
        '
        Me.MiTxt3.BackColor = System.Drawing.Color.White
        Me.MiTxt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MiTxt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiTxt3.ForeColor = System.Drawing.Color.Black
        Me.MiTxt3.Location = New System.Drawing.Point(195, 105)
        Me.MiTxt3.MaxLength = 2
        Me.MiTxt3.Name = "MiTxt3"
        Me.MiTxt3.Size = New System.Drawing.Size(23, 15)
        Me.MiTxt3.TabIndex = 406
        Me.MiTxt3.Text = "00"
        Me.MiTxt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(185, 102)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 20)
        Me.Label13.TabIndex = 408
        Me.Label13.Text = ":     :"
        '
        'HrTxt2
        '
        Me.HrTxt2.BackColor = System.Drawing.Color.White
        Me.HrTxt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HrTxt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HrTxt2.ForeColor = System.Drawing.Color.Black
        Me.HrTxt2.Location = New System.Drawing.Point(165, 73)
        Me.HrTxt2.MaxLength = 2
        Me.HrTxt2.Name = "HrTxt2"
        Me.HrTxt2.Size = New System.Drawing.Size(23, 15)
        Me.HrTxt2.TabIndex = 401
        Me.HrTxt2.Text = "00"
        Me.HrTxt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SeTxt2
        '
        Me.SeTxt2.BackColor = System.Drawing.Color.White
        Me.SeTxt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SeTxt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeTxt2.ForeColor = System.Drawing.Color.Black
        Me.SeTxt2.Location = New System.Drawing.Point(223, 73)
        Me.SeTxt2.MaxLength = 2
        Me.SeTxt2.Name = "SeTxt2"
        Me.SeTxt2.Size = New System.Drawing.Size(23, 15)
        Me.SeTxt2.TabIndex = 403
        Me.SeTxt2.Text = "00"
        Me.SeTxt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MiTxt2
        '
        Me.MiTxt2.BackColor = System.Drawing.Color.White
        Me.MiTxt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MiTxt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiTxt2.ForeColor = System.Drawing.Color.Black
        Me.MiTxt2.Location = New System.Drawing.Point(194, 73)
        Me.MiTxt2.MaxLength = 2
        Me.MiTxt2.Name = "MiTxt2"
        Me.MiTxt2.Size = New System.Drawing.Size(23, 15)
        Me.MiTxt2.TabIndex = 402
        Me.MiTxt2.Text = "00"
        Me.MiTxt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(184, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 20)
        Me.Label12.TabIndex = 404
        Me.Label12.Text = ":     :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(240, 13)
        Me.Label10.TabIndex = 399
        Me.Label10.Text = "Programs   From        To       Total Water"
        '
        'HrTxt1
        '
        Me.HrTxt1.BackColor = System.Drawing.Color.White
        Me.HrTxt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HrTxt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HrTxt1.ForeColor = System.Drawing.Color.Black
        Me.HrTxt1.Location = New System.Drawing.Point(166, 44)
        Me.HrTxt1.MaxLength = 2
        Me.HrTxt1.Name = "HrTxt1"
        Me.HrTxt1.Size = New System.Drawing.Size(23, 15)
        Me.HrTxt1.TabIndex = 395
        Me.HrTxt1.Text = "00"
        Me.HrTxt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SeTxt1
        '
        Me.SeTxt1.BackColor = System.Drawing.Color.White
        Me.SeTxt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SeTxt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeTxt1.ForeColor = System.Drawing.Color.Black
        Me.SeTxt1.Location = New System.Drawing.Point(222, 44)
        Me.SeTxt1.MaxLength = 2
        Me.SeTxt1.Name = "SeTxt1"
        Me.SeTxt1.Size = New System.Drawing.Size(23, 15)
        Me.SeTxt1.TabIndex = 397
        Me.SeTxt1.Text = "00"
        Me.SeTxt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MiTxt1
        '
        Me.MiTxt1.BackColor = System.Drawing.Color.White
        Me.MiTxt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MiTxt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiTxt1.ForeColor = System.Drawing.Color.Black
        Me.MiTxt1.Location = New System.Drawing.Point(193, 44)
        Me.MiTxt1.MaxLength = 2
        Me.MiTxt1.Name = "MiTxt1"
        Me.MiTxt1.Size = New System.Drawing.Size(23, 15)
        Me.MiTxt1.TabIndex = 396
        Me.MiTxt1.Text = "00"
        Me.MiTxt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(183, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 20)
        Me.Label9.TabIndex = 398
        Me.Label9.Text = ":     :"
        '
        'ComboBox15
        '
        Me.ComboBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(410, 129)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox15.TabIndex = 35
        Me.ComboBox15.Text = "01"
        '
        'ComboBox16
        '
        Me.ComboBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(354, 129)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox16.TabIndex = 34
        Me.ComboBox16.Text = "01"
        '
        'PrgLabel8
        '
        Me.PrgLabel8.AutoSize = True
        Me.PrgLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrgLabel8.Location = New System.Drawing.Point(321, 132)
        Me.PrgLabel8.Name = "PrgLabel8"
        Me.PrgLabel8.Size = New System.Drawing.Size(14, 13)
        Me.PrgLabel8.TabIndex = 33
        Me.PrgLabel8.Text = "8"
        Me.PrgLabel8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBox13
        '
        Me.ComboBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(410, 99)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox13.TabIndex = 32
        Me.ComboBox13.Text = "01"
        '
        'ComboBox14
        '
        Me.ComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(354, 99)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox14.TabIndex = 31
        Me.ComboBox14.Text = "01"
        '
        'PrgLabel7
        '
        Me.PrgLabel7.AutoSize = True
        Me.PrgLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrgLabel7.Location = New System.Drawing.Point(321, 102)
        Me.PrgLabel7.Name = "PrgLabel7"
        Me.PrgLabel7.Size = New System.Drawing.Size(18, 13)
        Me.PrgLabel7.TabIndex = 30
        Me.PrgLabel7.Text = "7 "
        Me.PrgLabel7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBox11
        '
        Me.ComboBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(410, 70)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox11.TabIndex = 29
        Me.ComboBox11.Text = "01"
        '
        'ComboBox12
        '
        Me.ComboBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(354, 70)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox12.TabIndex = 28
        Me.ComboBox12.Text = "01"
        '
        'PrgLabel6
        '
        Me.PrgLabel6.AutoSize = True
        Me.PrgLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrgLabel6.Location = New System.Drawing.Point(321, 73)
        Me.PrgLabel6.Name = "PrgLabel6"
        Me.PrgLabel6.Size = New System.Drawing.Size(18, 13)
        Me.PrgLabel6.TabIndex = 27
        Me.PrgLabel6.Text = "6 "
        Me.PrgLabel6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBox9
        '
        Me.ComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(410, 41)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox9.TabIndex = 26
        Me.ComboBox9.Text = "01"
        '
        'ComboBox10
        '
        Me.ComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(354, 41)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox10.TabIndex = 25
        Me.ComboBox10.Text = "01"
        '
        'PrgLabel5
        '
        Me.PrgLabel5.AutoSize = True
        Me.PrgLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrgLabel5.Location = New System.Drawing.Point(321, 44)
        Me.PrgLabel5.Name = "PrgLabel5"
        Me.PrgLabel5.Size = New System.Drawing.Size(14, 13)
        Me.PrgLabel5.TabIndex = 24
        Me.PrgLabel5.Text = "5"
        Me.PrgLabel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBox7
        '
        Me.ComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(121, 131)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox7.TabIndex = 23
        Me.ComboBox7.Text = "01"
        '
        'ComboBox8
        '
        Me.ComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(64, 130)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox8.TabIndex = 22
        Me.ComboBox8.Text = "01"
        '
        'PrgLabel4
        '
        Me.PrgLabel4.AutoSize = True
        Me.PrgLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrgLabel4.Location = New System.Drawing.Point(26, 134)
        Me.PrgLabel4.Name = "PrgLabel4"
        Me.PrgLabel4.Size = New System.Drawing.Size(18, 13)
        Me.PrgLabel4.TabIndex = 21
        Me.PrgLabel4.Text = "4 "
        Me.PrgLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBox5
        '
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(121, 101)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox5.TabIndex = 20
        Me.ComboBox5.Text = "01"
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(121, 70)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox3.TabIndex = 5
        Me.ComboBox3.Text = "01"
        '
        'ComboBox6
        '
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(64, 101)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox6.TabIndex = 19
        Me.ComboBox6.Text = "01"
        '
        'ComboBox4
        '
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(64, 70)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox4.TabIndex = 4
        Me.ComboBox4.Text = "01"
        '
        'PrgLabel3
        '
        Me.PrgLabel3.AutoSize = True
        Me.PrgLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrgLabel3.Location = New System.Drawing.Point(26, 104)
        Me.PrgLabel3.Name = "PrgLabel3"
        Me.PrgLabel3.Size = New System.Drawing.Size(14, 13)
        Me.PrgLabel3.TabIndex = 18
        Me.PrgLabel3.Text = "3"
        Me.PrgLabel3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PrgLabel2
        '
        Me.PrgLabel2.AutoSize = True
        Me.PrgLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrgLabel2.Location = New System.Drawing.Point(26, 75)
        Me.PrgLabel2.Name = "PrgLabel2"
        Me.PrgLabel2.Size = New System.Drawing.Size(18, 13)
        Me.PrgLabel2.TabIndex = 3
        Me.PrgLabel2.Text = "2 "
        Me.PrgLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(121, 43)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox2.TabIndex = 2
        Me.ComboBox2.Text = "01"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(64, 43)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox1.TabIndex = 1
        Me.ComboBox1.Text = "01"
        '
        'PrgLabel1
        '
        Me.PrgLabel1.AutoSize = True
        Me.PrgLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrgLabel1.Location = New System.Drawing.Point(26, 46)
        Me.PrgLabel1.Name = "PrgLabel1"
        Me.PrgLabel1.Size = New System.Drawing.Size(14, 13)
        Me.PrgLabel1.TabIndex = 0
        Me.PrgLabel1.Text = "1"
        Me.PrgLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GroupBox5)
        Me.GroupBox6.Controls.Add(Me.Button2)
        Me.GroupBox6.Controls.Add(Me.Button1)
        Me.GroupBox6.Controls.Add(Me.GroupBox4)
        Me.GroupBox6.Controls.Add(Me.GroupBox2)
        Me.GroupBox6.Controls.Add(Me.GroupBox1)
        Me.GroupBox6.Controls.Add(Me.GroupBox3)
        Me.GroupBox6.Location = New System.Drawing.Point(1, -5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(580, 260)
        Me.GroupBox6.TabIndex = 18
        Me.GroupBox6.TabStop = False
        '
        'HydroTimeUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(583, 257)
        Me.Controls.Add(Me.GroupBox6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HydroTimeUpdate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TimeUpdate"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents aml1 As System.Windows.Forms.Label
    Friend WithEvents htxt1 As System.Windows.Forms.TextBox
    Friend WithEvents stxt1 As System.Windows.Forms.TextBox
    Friend WithEvents mtxt1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents aml2 As System.Windows.Forms.Label
    Friend WithEvents htxt2 As System.Windows.Forms.TextBox
    Friend WithEvents stxt2 As System.Windows.Forms.TextBox
    Friend WithEvents mtxt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents aml3 As System.Windows.Forms.Label
    Friend WithEvents htxt3 As System.Windows.Forms.TextBox
    Friend WithEvents stxt3 As System.Windows.Forms.TextBox
    Friend WithEvents mtxt3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents aml4 As System.Windows.Forms.Label
    Friend WithEvents htxt4 As System.Windows.Forms.TextBox
    Friend WithEvents stxt4 As System.Windows.Forms.TextBox
    Friend WithEvents mtxt4 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents PrgLabel1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents PrgLabel8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents PrgLabel7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents PrgLabel6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents PrgLabel5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents PrgLabel4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents PrgLabel3 As System.Windows.Forms.Label
    Friend WithEvents PrgLabel2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents HrTxt1 As System.Windows.Forms.TextBox
    Friend WithEvents SeTxt1 As System.Windows.Forms.TextBox
    Friend WithEvents MiTxt1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents HrTxt8 As System.Windows.Forms.TextBox
    Friend WithEvents SeTxt8 As System.Windows.Forms.TextBox
    Friend WithEvents MiTxt8 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents HrTxt7 As System.Windows.Forms.TextBox
    Friend WithEvents SeTxt7 As System.Windows.Forms.TextBox
    Friend WithEvents MiTxt7 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents HrTxt6 As System.Windows.Forms.TextBox
    Friend WithEvents SeTxt6 As System.Windows.Forms.TextBox
    Friend WithEvents MiTxt6 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents HrTxt5 As System.Windows.Forms.TextBox
    Friend WithEvents HrTxt4 As System.Windows.Forms.TextBox
    Friend WithEvents SeTxt5 As System.Windows.Forms.TextBox
    Friend WithEvents SeTxt4 As System.Windows.Forms.TextBox
    Friend WithEvents MiTxt5 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents MiTxt4 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents HrTxt3 As System.Windows.Forms.TextBox
    Friend WithEvents SeTxt3 As System.Windows.Forms.TextBox
    Friend WithEvents MiTxt3 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents HrTxt2 As System.Windows.Forms.TextBox
    Friend WithEvents SeTxt2 As System.Windows.Forms.TextBox
    Friend WithEvents MiTxt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
