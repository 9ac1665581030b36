<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class calander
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
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ModeBox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.OptionBox = New System.Windows.Forms.ComboBox()
        Me.MasterPumpBox = New System.Windows.Forms.ComboBox()
        Me.ApumpBox = New System.Windows.Forms.ComboBox()
        Me.HydrosectorBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.aml1 = New System.Windows.Forms.Label()
        Me.htxt1 = New System.Windows.Forms.TextBox()
        Me.stxt1 = New System.Windows.Forms.TextBox()
        Me.mtxt1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.aml2 = New System.Windows.Forms.Label()
        Me.htxt2 = New System.Windows.Forms.TextBox()
        Me.stxt2 = New System.Windows.Forms.TextBox()
        Me.mtxt2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.aml3 = New System.Windows.Forms.Label()
        Me.htxt3 = New System.Windows.Forms.TextBox()
        Me.stxt3 = New System.Windows.Forms.TextBox()
        Me.mtxt3 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.aml4 = New System.Windows.Forms.Label()
        Me.htxt4 = New System.Windows.Forms.TextBox()
        Me.stxt4 = New System.Windows.Forms.TextBox()
        Me.mtxt4 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox_dayOption = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Location = New System.Drawing.Point(6, 25)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(251, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "S  M  T  W  T  F  S    S  M  T  W  T  F  S"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox14)
        Me.GroupBox1.Controls.Add(Me.CheckBox13)
        Me.GroupBox1.Controls.Add(Me.CheckBox12)
        Me.GroupBox1.Controls.Add(Me.CheckBox11)
        Me.GroupBox1.Controls.Add(Me.CheckBox10)
        Me.GroupBox1.Controls.Add(Me.CheckBox9)
        Me.GroupBox1.Controls.Add(Me.CheckBox8)
        Me.GroupBox1.Controls.Add(Me.CheckBox7)
        Me.GroupBox1.Controls.Add(Me.CheckBox6)
        Me.GroupBox1.Controls.Add(Me.CheckBox5)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(521, 22)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(259, 40)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox14.Location = New System.Drawing.Point(242, 25)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox14.TabIndex = 20
        Me.CheckBox14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox13.Location = New System.Drawing.Point(225, 25)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox13.TabIndex = 19
        Me.CheckBox13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox12.Location = New System.Drawing.Point(209, 25)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox12.TabIndex = 18
        Me.CheckBox12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox11.Location = New System.Drawing.Point(190, 25)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox11.TabIndex = 17
        Me.CheckBox11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox10.Location = New System.Drawing.Point(172, 25)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox10.TabIndex = 16
        Me.CheckBox10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox9.Location = New System.Drawing.Point(154, 25)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox9.TabIndex = 15
        Me.CheckBox9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox8.Location = New System.Drawing.Point(136, 25)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox8.TabIndex = 14
        Me.CheckBox8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox7.Location = New System.Drawing.Point(111, 25)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox7.TabIndex = 13
        Me.CheckBox7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox6.Location = New System.Drawing.Point(94, 25)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox6.TabIndex = 12
        Me.CheckBox6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox5.Location = New System.Drawing.Point(78, 25)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox5.TabIndex = 11
        Me.CheckBox5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox4.Location = New System.Drawing.Point(60, 25)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox4.TabIndex = 10
        Me.CheckBox4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox3.Location = New System.Drawing.Point(42, 25)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox3.TabIndex = 9
        Me.CheckBox3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox2.Location = New System.Drawing.Point(24, 25)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox2.TabIndex = 8
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Location = New System.Drawing.Point(728, 82)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 26)
        Me.Button1.TabIndex = 41
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ModeBox
        '
        Me.ModeBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ModeBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ModeBox.BackColor = System.Drawing.Color.White
        Me.ModeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeBox.ForeColor = System.Drawing.Color.Black
        Me.ModeBox.FormattingEnabled = True
        Me.ModeBox.Items.AddRange(New Object() {"Normal", "Loop"})
        Me.ModeBox.Location = New System.Drawing.Point(6, 36)
        Me.ModeBox.Name = "ModeBox"
        Me.ModeBox.Size = New System.Drawing.Size(72, 21)
        Me.ModeBox.TabIndex = 1
        Me.ModeBox.Text = "Normal"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(265, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Mode           Option          Hydrosector "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(302, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "M.Pump      A.Pump"
        '
        'OptionBox
        '
        Me.OptionBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.OptionBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.OptionBox.BackColor = System.Drawing.Color.White
        Me.OptionBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionBox.ForeColor = System.Drawing.Color.Black
        Me.OptionBox.FormattingEnabled = True
        Me.OptionBox.Items.AddRange(New Object() {"Time", "Volumetric"})
        Me.OptionBox.Location = New System.Drawing.Point(96, 36)
        Me.OptionBox.Name = "OptionBox"
        Me.OptionBox.Size = New System.Drawing.Size(89, 21)
        Me.OptionBox.TabIndex = 2
        Me.OptionBox.Text = "Time"
        '
        'MasterPumpBox
        '
        Me.MasterPumpBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.MasterPumpBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.MasterPumpBox.BackColor = System.Drawing.Color.White
        Me.MasterPumpBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MasterPumpBox.ForeColor = System.Drawing.Color.Black
        Me.MasterPumpBox.FormattingEnabled = True
        Me.MasterPumpBox.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "OFF"})
        Me.MasterPumpBox.Location = New System.Drawing.Point(305, 36)
        Me.MasterPumpBox.Name = "MasterPumpBox"
        Me.MasterPumpBox.Size = New System.Drawing.Size(48, 21)
        Me.MasterPumpBox.TabIndex = 4
        Me.MasterPumpBox.Text = "49"
        '
        'ApumpBox
        '
        Me.ApumpBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ApumpBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ApumpBox.BackColor = System.Drawing.Color.White
        Me.ApumpBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApumpBox.ForeColor = System.Drawing.Color.Black
        Me.ApumpBox.FormattingEnabled = True
        Me.ApumpBox.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "OFF"})
        Me.ApumpBox.Location = New System.Drawing.Point(377, 36)
        Me.ApumpBox.Name = "ApumpBox"
        Me.ApumpBox.Size = New System.Drawing.Size(44, 21)
        Me.ApumpBox.TabIndex = 5
        Me.ApumpBox.Text = "50"
        '
        'HydrosectorBox
        '
        Me.HydrosectorBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.HydrosectorBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.HydrosectorBox.BackColor = System.Drawing.Color.White
        Me.HydrosectorBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HydrosectorBox.ForeColor = System.Drawing.Color.Black
        Me.HydrosectorBox.FormattingEnabled = True
        Me.HydrosectorBox.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.HydrosectorBox.Location = New System.Drawing.Point(204, 36)
        Me.HydrosectorBox.Name = "HydrosectorBox"
        Me.HydrosectorBox.Size = New System.Drawing.Size(75, 21)
        Me.HydrosectorBox.TabIndex = 3
        Me.HydrosectorBox.Text = "Disabled"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBox_dayOption)
        Me.GroupBox2.Controls.Add(Me.CheckBox17)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.CheckBox16)
        Me.GroupBox2.Controls.Add(Me.CheckBox18)
        Me.GroupBox2.Controls.Add(Me.CheckBox15)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.HydrosectorBox)
        Me.GroupBox2.Controls.Add(Me.ApumpBox)
        Me.GroupBox2.Controls.Add(Me.MasterPumpBox)
        Me.GroupBox2.Controls.Add(Me.OptionBox)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.ModeBox)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(795, 122)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox17.Location = New System.Drawing.Point(372, 68)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox17.TabIndex = 44
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(435, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 16)
        Me.Label17.TabIndex = 403
        Me.Label17.Text = "Day Option"
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox16.Location = New System.Drawing.Point(235, 69)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox16.TabIndex = 43
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox18.Location = New System.Drawing.Point(513, 68)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox18.TabIndex = 45
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox15.Location = New System.Drawing.Point(93, 68)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox15.TabIndex = 42
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(554, 65)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(169, 13)
        Me.Label9.TabIndex = 402
        Me.Label9.Text = "Station Delay  PreWet Delay"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TextBox2)
        Me.GroupBox8.Controls.Add(Me.TextBox4)
        Me.GroupBox8.Controls.Add(Me.Label5)
        Me.GroupBox8.Location = New System.Drawing.Point(645, 76)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(72, 32)
        Me.GroupBox8.TabIndex = 400
        Me.GroupBox8.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(6, 11)
        Me.TextBox2.MaxLength = 2
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(23, 15)
        Me.TextBox2.TabIndex = 39
        Me.TextBox2.Text = "99"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(35, 11)
        Me.TextBox4.MaxLength = 2
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(23, 15)
        Me.TextBox4.TabIndex = 40
        Me.TextBox4.Text = "99"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 20)
        Me.Label5.TabIndex = 394
        Me.Label5.Text = ":     "
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBox1)
        Me.GroupBox7.Controls.Add(Me.TextBox3)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Location = New System.Drawing.Point(562, 76)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(72, 32)
        Me.GroupBox7.TabIndex = 399
        Me.GroupBox7.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(6, 11)
        Me.TextBox1.MaxLength = 2
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(23, 15)
        Me.TextBox1.TabIndex = 37
        Me.TextBox1.Text = "99"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(35, 11)
        Me.TextBox3.MaxLength = 2
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(23, 15)
        Me.TextBox3.TabIndex = 38
        Me.TextBox3.Text = "99"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(25, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 20)
        Me.Label7.TabIndex = 394
        Me.Label7.Text = ":     "
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 68)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(507, 13)
        Me.Label12.TabIndex = 398
        Me.Label12.Text = "Start Time 1                  Start Time 2                 Start Time 3                 Start Time 4    "
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.aml1)
        Me.GroupBox3.Controls.Add(Me.htxt1)
        Me.GroupBox3.Controls.Add(Me.stxt1)
        Me.GroupBox3.Controls.Add(Me.mtxt1)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 76)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(113, 32)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 16)
        Me.Label13.TabIndex = 396
        Me.Label13.Text = "HYDROSECTOR"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'aml1
        '
        Me.aml1.BackColor = System.Drawing.Color.Transparent
        Me.aml1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aml1.Location = New System.Drawing.Point(89, 12)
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
        Me.htxt1.Text = "04"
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
        Me.stxt1.Text = "99"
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
        Me.mtxt1.Text = "99"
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.aml2)
        Me.GroupBox4.Controls.Add(Me.htxt2)
        Me.GroupBox4.Controls.Add(Me.stxt2)
        Me.GroupBox4.Controls.Add(Me.mtxt2)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(145, 76)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(116, 32)
        Me.GroupBox4.TabIndex = 396
        Me.GroupBox4.TabStop = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 15)
        Me.Label14.TabIndex = 397
        Me.Label14.Text = "HYDROSECTOR"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'aml2
        '
        Me.aml2.BackColor = System.Drawing.Color.Transparent
        Me.aml2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aml2.Location = New System.Drawing.Point(90, 12)
        Me.aml2.Name = "aml2"
        Me.aml2.Size = New System.Drawing.Size(26, 14)
        Me.aml2.TabIndex = 28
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
        Me.htxt2.TabIndex = 24
        Me.htxt2.Text = "99"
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
        Me.stxt2.TabIndex = 27
        Me.stxt2.Text = "99"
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
        Me.mtxt2.TabIndex = 25
        Me.mtxt2.Text = "99"
        Me.mtxt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(25, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 20)
        Me.Label6.TabIndex = 394
        Me.Label6.Text = ":     :"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.aml3)
        Me.GroupBox5.Controls.Add(Me.htxt3)
        Me.GroupBox5.Controls.Add(Me.stxt3)
        Me.GroupBox5.Controls.Add(Me.mtxt3)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Location = New System.Drawing.Point(284, 76)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(113, 32)
        Me.GroupBox5.TabIndex = 396
        Me.GroupBox5.TabStop = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 16)
        Me.Label15.TabIndex = 397
        Me.Label15.Text = "HYDROSECTOR"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'aml3
        '
        Me.aml3.BackColor = System.Drawing.Color.Transparent
        Me.aml3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aml3.Location = New System.Drawing.Point(89, 12)
        Me.aml3.Name = "aml3"
        Me.aml3.Size = New System.Drawing.Size(26, 14)
        Me.aml3.TabIndex = 32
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
        Me.htxt3.TabIndex = 29
        Me.htxt3.Text = "99"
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
        Me.stxt3.TabIndex = 31
        Me.stxt3.Text = "99"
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
        Me.mtxt3.TabIndex = 30
        Me.mtxt3.Text = "99"
        Me.mtxt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(25, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 20)
        Me.Label8.TabIndex = 394
        Me.Label8.Text = ":     :"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.aml4)
        Me.GroupBox6.Controls.Add(Me.htxt4)
        Me.GroupBox6.Controls.Add(Me.stxt4)
        Me.GroupBox6.Controls.Add(Me.mtxt4)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Location = New System.Drawing.Point(423, 76)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(116, 32)
        Me.GroupBox6.TabIndex = 397
        Me.GroupBox6.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(-27, -8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 398
        Me.Label18.Text = "          "
        Me.Label18.Visible = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 16)
        Me.Label16.TabIndex = 397
        Me.Label16.Text = "HYDROSECTOR"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'aml4
        '
        Me.aml4.BackColor = System.Drawing.Color.Transparent
        Me.aml4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aml4.Location = New System.Drawing.Point(90, 12)
        Me.aml4.Name = "aml4"
        Me.aml4.Size = New System.Drawing.Size(26, 14)
        Me.aml4.TabIndex = 36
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
        Me.htxt4.TabIndex = 33
        Me.htxt4.Text = "99"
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
        Me.stxt4.TabIndex = 35
        Me.stxt4.Text = "99"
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
        Me.mtxt4.TabIndex = 34
        Me.mtxt4.Text = "99"
        Me.mtxt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(25, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 20)
        Me.Label10.TabIndex = 394
        Me.Label10.Text = ":     :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(360, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 16)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Program 1"
        '
        'ComboBox_dayOption
        '
        Me.ComboBox_dayOption.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox_dayOption.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox_dayOption.BackColor = System.Drawing.Color.White
        Me.ComboBox_dayOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_dayOption.ForeColor = System.Drawing.Color.Black
        Me.ComboBox_dayOption.FormattingEnabled = True
        Me.ComboBox_dayOption.Items.AddRange(New Object() {"Standard", "Odd", "Even", "Cyclic"})
        Me.ComboBox_dayOption.Location = New System.Drawing.Point(437, 36)
        Me.ComboBox_dayOption.Name = "ComboBox_dayOption"
        Me.ComboBox_dayOption.Size = New System.Drawing.Size(73, 21)
        Me.ComboBox_dayOption.TabIndex = 404
        Me.ComboBox_dayOption.Text = "Standard"
        '
        'calander
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(799, 136)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "calander"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Header"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ModeBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OptionBox As System.Windows.Forms.ComboBox
    Friend WithEvents MasterPumpBox As System.Windows.Forms.ComboBox
    Friend WithEvents ApumpBox As System.Windows.Forms.ComboBox
    Friend WithEvents HydrosectorBox As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents htxt1 As System.Windows.Forms.TextBox
    Friend WithEvents stxt1 As System.Windows.Forms.TextBox
    Friend WithEvents mtxt1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents aml1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents aml4 As System.Windows.Forms.Label
    Friend WithEvents htxt4 As System.Windows.Forms.TextBox
    Friend WithEvents stxt4 As System.Windows.Forms.TextBox
    Friend WithEvents mtxt4 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents aml3 As System.Windows.Forms.Label
    Friend WithEvents htxt3 As System.Windows.Forms.TextBox
    Friend WithEvents stxt3 As System.Windows.Forms.TextBox
    Friend WithEvents mtxt3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents aml2 As System.Windows.Forms.Label
    Friend WithEvents htxt2 As System.Windows.Forms.TextBox
    Friend WithEvents stxt2 As System.Windows.Forms.TextBox
    Friend WithEvents mtxt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_dayOption As System.Windows.Forms.ComboBox
End Class
