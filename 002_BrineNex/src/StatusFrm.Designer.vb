Partial Class StatusFrm
    Inherits System.Windows.Forms.Form

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.pauseLabel_1 = New System.Windows.Forms.Label
        Me.rainLabel_1 = New System.Windows.Forms.Label
        Me.optinoLabel_1 = New System.Windows.Forms.Label
        Me.apLabel_1 = New System.Windows.Forms.Label
        Me.mpLabel_1 = New System.Windows.Forms.Label
        Me.percentageLabel_1 = New System.Windows.Forms.Label
        Me.TotalLabel_1 = New System.Windows.Forms.Label
        Me.DaysLabel_1 = New System.Windows.Forms.Label
        Me.CalendarLabel_1 = New System.Windows.Forms.Label
        Me.StartLabel_4 = New System.Windows.Forms.Label
        Me.StartLabel_3 = New System.Windows.Forms.Label
        Me.StartLabel_2 = New System.Windows.Forms.Label
        Me.StartLabel_1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.pauseLabel_2 = New System.Windows.Forms.Label
        Me.rainLabel_2 = New System.Windows.Forms.Label
        Me.optinoLabel_2 = New System.Windows.Forms.Label
        Me.apLabel_2 = New System.Windows.Forms.Label
        Me.mpLabel_2 = New System.Windows.Forms.Label
        Me.percentageLabel_2 = New System.Windows.Forms.Label
        Me.TotalLabel_2 = New System.Windows.Forms.Label
        Me.DaysLabel_2 = New System.Windows.Forms.Label
        Me.CalendarLabel_2 = New System.Windows.Forms.Label
        Me.StartLabel_8 = New System.Windows.Forms.Label
        Me.StartLabel_7 = New System.Windows.Forms.Label
        Me.StartLabel_6 = New System.Windows.Forms.Label
        Me.StartLabel_5 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.pauseLabel_3 = New System.Windows.Forms.Label
        Me.rainLabel_3 = New System.Windows.Forms.Label
        Me.optinoLabel_3 = New System.Windows.Forms.Label
        Me.apLabel_3 = New System.Windows.Forms.Label
        Me.mpLabel_3 = New System.Windows.Forms.Label
        Me.percentageLabel_3 = New System.Windows.Forms.Label
        Me.TotalLabel_3 = New System.Windows.Forms.Label
        Me.DaysLabel_3 = New System.Windows.Forms.Label
        Me.CalendarLabel_3 = New System.Windows.Forms.Label
        Me.StartLabel_12 = New System.Windows.Forms.Label
        Me.StartLabel_11 = New System.Windows.Forms.Label
        Me.StartLabel_10 = New System.Windows.Forms.Label
        Me.StartLabel_9 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.pauseLabel_4 = New System.Windows.Forms.Label
        Me.rainLabel_4 = New System.Windows.Forms.Label
        Me.optinoLabel_4 = New System.Windows.Forms.Label
        Me.apLabel_4 = New System.Windows.Forms.Label
        Me.mpLabel_4 = New System.Windows.Forms.Label
        Me.percentageLabel_4 = New System.Windows.Forms.Label
        Me.TotalLabel_4 = New System.Windows.Forms.Label
        Me.DaysLabel_4 = New System.Windows.Forms.Label
        Me.CalendarLabel_4 = New System.Windows.Forms.Label
        Me.StartLabel_16 = New System.Windows.Forms.Label
        Me.StartLabel_15 = New System.Windows.Forms.Label
        Me.StartLabel_14 = New System.Windows.Forms.Label
        Me.StartLabel_13 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.pauseLabel_5 = New System.Windows.Forms.Label
        Me.rainLabel_5 = New System.Windows.Forms.Label
        Me.optinoLabel_5 = New System.Windows.Forms.Label
        Me.apLabel_5 = New System.Windows.Forms.Label
        Me.mpLabel_5 = New System.Windows.Forms.Label
        Me.percentageLabel_5 = New System.Windows.Forms.Label
        Me.TotalLabel_5 = New System.Windows.Forms.Label
        Me.DaysLabel_5 = New System.Windows.Forms.Label
        Me.CalendarLabel_5 = New System.Windows.Forms.Label
        Me.StartLabel_20 = New System.Windows.Forms.Label
        Me.StartLabel_19 = New System.Windows.Forms.Label
        Me.StartLabel_18 = New System.Windows.Forms.Label
        Me.StartLabel_17 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.pauseLabel_6 = New System.Windows.Forms.Label
        Me.rainLabel_6 = New System.Windows.Forms.Label
        Me.optinoLabel_6 = New System.Windows.Forms.Label
        Me.apLabel_6 = New System.Windows.Forms.Label
        Me.mpLabel_6 = New System.Windows.Forms.Label
        Me.percentageLabel_6 = New System.Windows.Forms.Label
        Me.TotalLabel_6 = New System.Windows.Forms.Label
        Me.DaysLabel_6 = New System.Windows.Forms.Label
        Me.CalendarLabel_6 = New System.Windows.Forms.Label
        Me.StartLabel_24 = New System.Windows.Forms.Label
        Me.StartLabel_23 = New System.Windows.Forms.Label
        Me.StartLabel_22 = New System.Windows.Forms.Label
        Me.StartLabel_21 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.pauseLabel_7 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.rainLabel_7 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.optinoLabel_7 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.apLabel_7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.mpLabel_7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.percentageLabel_7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TotalLabel_7 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.DaysLabel_7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.CalendarLabel_7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.StartLabel_28 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.StartLabel_27 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.StartLabel_26 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.StartLabel_25 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pauseLabel_8 = New System.Windows.Forms.Label
        Me.rainLabel_8 = New System.Windows.Forms.Label
        Me.optinoLabel_8 = New System.Windows.Forms.Label
        Me.apLabel_8 = New System.Windows.Forms.Label
        Me.mpLabel_8 = New System.Windows.Forms.Label
        Me.percentageLabel_8 = New System.Windows.Forms.Label
        Me.TotalLabel_8 = New System.Windows.Forms.Label
        Me.DaysLabel_8 = New System.Windows.Forms.Label
        Me.CalendarLabel_8 = New System.Windows.Forms.Label
        Me.StartLabel_32 = New System.Windows.Forms.Label
        Me.StartLabel_31 = New System.Windows.Forms.Label
        Me.StartLabel_30 = New System.Windows.Forms.Label
        Me.StartLabel_29 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.pauseLabel_1)
        Me.GroupBox1.Controls.Add(Me.rainLabel_1)
        Me.GroupBox1.Controls.Add(Me.optinoLabel_1)
        Me.GroupBox1.Controls.Add(Me.apLabel_1)
        Me.GroupBox1.Controls.Add(Me.mpLabel_1)
        Me.GroupBox1.Controls.Add(Me.percentageLabel_1)
        Me.GroupBox1.Controls.Add(Me.TotalLabel_1)
        Me.GroupBox1.Controls.Add(Me.DaysLabel_1)
        Me.GroupBox1.Controls.Add(Me.CalendarLabel_1)
        Me.GroupBox1.Controls.Add(Me.StartLabel_4)
        Me.GroupBox1.Controls.Add(Me.StartLabel_3)
        Me.GroupBox1.Controls.Add(Me.StartLabel_2)
        Me.GroupBox1.Controls.Add(Me.StartLabel_1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(621, 67)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 47)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "P1"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pauseLabel_1
        '
        Me.pauseLabel_1.BackColor = System.Drawing.Color.White
        Me.pauseLabel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pauseLabel_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pauseLabel_1.Location = New System.Drawing.Point(537, 36)
        Me.pauseLabel_1.Name = "pauseLabel_1"
        Me.pauseLabel_1.Size = New System.Drawing.Size(77, 23)
        Me.pauseLabel_1.TabIndex = 12
        Me.pauseLabel_1.Text = " "
        Me.pauseLabel_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rainLabel_1
        '
        Me.rainLabel_1.BackColor = System.Drawing.Color.White
        Me.rainLabel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rainLabel_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rainLabel_1.Location = New System.Drawing.Point(465, 36)
        Me.rainLabel_1.Name = "rainLabel_1"
        Me.rainLabel_1.Size = New System.Drawing.Size(71, 23)
        Me.rainLabel_1.TabIndex = 11
        Me.rainLabel_1.Text = " "
        Me.rainLabel_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'optinoLabel_1
        '
        Me.optinoLabel_1.BackColor = System.Drawing.Color.White
        Me.optinoLabel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optinoLabel_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optinoLabel_1.Location = New System.Drawing.Point(353, 36)
        Me.optinoLabel_1.Name = "optinoLabel_1"
        Me.optinoLabel_1.Size = New System.Drawing.Size(111, 23)
        Me.optinoLabel_1.TabIndex = 10
        Me.optinoLabel_1.Text = " "
        Me.optinoLabel_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'apLabel_1
        '
        Me.apLabel_1.BackColor = System.Drawing.Color.White
        Me.apLabel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.apLabel_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apLabel_1.Location = New System.Drawing.Point(304, 36)
        Me.apLabel_1.Name = "apLabel_1"
        Me.apLabel_1.Size = New System.Drawing.Size(48, 23)
        Me.apLabel_1.TabIndex = 9
        Me.apLabel_1.Text = " "
        Me.apLabel_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mpLabel_1
        '
        Me.mpLabel_1.BackColor = System.Drawing.Color.White
        Me.mpLabel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mpLabel_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mpLabel_1.Location = New System.Drawing.Point(255, 36)
        Me.mpLabel_1.Name = "mpLabel_1"
        Me.mpLabel_1.Size = New System.Drawing.Size(48, 23)
        Me.mpLabel_1.TabIndex = 8
        Me.mpLabel_1.Text = " "
        Me.mpLabel_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'percentageLabel_1
        '
        Me.percentageLabel_1.BackColor = System.Drawing.Color.White
        Me.percentageLabel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.percentageLabel_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percentageLabel_1.Location = New System.Drawing.Point(177, 36)
        Me.percentageLabel_1.Name = "percentageLabel_1"
        Me.percentageLabel_1.Size = New System.Drawing.Size(77, 23)
        Me.percentageLabel_1.TabIndex = 7
        Me.percentageLabel_1.Text = " "
        Me.percentageLabel_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TotalLabel_1
        '
        Me.TotalLabel_1.BackColor = System.Drawing.Color.White
        Me.TotalLabel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalLabel_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel_1.Location = New System.Drawing.Point(46, 36)
        Me.TotalLabel_1.Name = "TotalLabel_1"
        Me.TotalLabel_1.Size = New System.Drawing.Size(130, 23)
        Me.TotalLabel_1.TabIndex = 6
        Me.TotalLabel_1.Text = " "
        Me.TotalLabel_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DaysLabel_1
        '
        Me.DaysLabel_1.BackColor = System.Drawing.Color.White
        Me.DaysLabel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DaysLabel_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaysLabel_1.Location = New System.Drawing.Point(537, 12)
        Me.DaysLabel_1.Name = "DaysLabel_1"
        Me.DaysLabel_1.Size = New System.Drawing.Size(77, 23)
        Me.DaysLabel_1.TabIndex = 5
        Me.DaysLabel_1.Text = " "
        Me.DaysLabel_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalendarLabel_1
        '
        Me.CalendarLabel_1.BackColor = System.Drawing.Color.White
        Me.CalendarLabel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CalendarLabel_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalendarLabel_1.Location = New System.Drawing.Point(358, 12)
        Me.CalendarLabel_1.Name = "CalendarLabel_1"
        Me.CalendarLabel_1.Size = New System.Drawing.Size(178, 23)
        Me.CalendarLabel_1.TabIndex = 4
        Me.CalendarLabel_1.Text = " "
        Me.CalendarLabel_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_4
        '
        Me.StartLabel_4.BackColor = System.Drawing.Color.White
        Me.StartLabel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_4.Location = New System.Drawing.Point(280, 12)
        Me.StartLabel_4.Name = "StartLabel_4"
        Me.StartLabel_4.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_4.TabIndex = 3
        Me.StartLabel_4.Text = " "
        Me.StartLabel_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_3
        '
        Me.StartLabel_3.BackColor = System.Drawing.Color.White
        Me.StartLabel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_3.Location = New System.Drawing.Point(202, 12)
        Me.StartLabel_3.Name = "StartLabel_3"
        Me.StartLabel_3.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_3.TabIndex = 2
        Me.StartLabel_3.Text = " "
        Me.StartLabel_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_2
        '
        Me.StartLabel_2.BackColor = System.Drawing.Color.White
        Me.StartLabel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_2.Location = New System.Drawing.Point(124, 12)
        Me.StartLabel_2.Name = "StartLabel_2"
        Me.StartLabel_2.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_2.TabIndex = 1
        Me.StartLabel_2.Text = " "
        Me.StartLabel_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_1
        '
        Me.StartLabel_1.BackColor = System.Drawing.Color.White
        Me.StartLabel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_1.Location = New System.Drawing.Point(46, 12)
        Me.StartLabel_1.Name = "StartLabel_1"
        Me.StartLabel_1.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_1.TabIndex = 0
        Me.StartLabel_1.Text = " "
        Me.StartLabel_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.pauseLabel_2)
        Me.GroupBox2.Controls.Add(Me.rainLabel_2)
        Me.GroupBox2.Controls.Add(Me.optinoLabel_2)
        Me.GroupBox2.Controls.Add(Me.apLabel_2)
        Me.GroupBox2.Controls.Add(Me.mpLabel_2)
        Me.GroupBox2.Controls.Add(Me.percentageLabel_2)
        Me.GroupBox2.Controls.Add(Me.TotalLabel_2)
        Me.GroupBox2.Controls.Add(Me.DaysLabel_2)
        Me.GroupBox2.Controls.Add(Me.CalendarLabel_2)
        Me.GroupBox2.Controls.Add(Me.StartLabel_8)
        Me.GroupBox2.Controls.Add(Me.StartLabel_7)
        Me.GroupBox2.Controls.Add(Me.StartLabel_6)
        Me.GroupBox2.Controls.Add(Me.StartLabel_5)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 66)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(621, 67)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 47)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "P2"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pauseLabel_2
        '
        Me.pauseLabel_2.BackColor = System.Drawing.Color.White
        Me.pauseLabel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pauseLabel_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pauseLabel_2.Location = New System.Drawing.Point(537, 36)
        Me.pauseLabel_2.Name = "pauseLabel_2"
        Me.pauseLabel_2.Size = New System.Drawing.Size(77, 23)
        Me.pauseLabel_2.TabIndex = 12
        Me.pauseLabel_2.Text = " "
        Me.pauseLabel_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rainLabel_2
        '
        Me.rainLabel_2.BackColor = System.Drawing.Color.White
        Me.rainLabel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rainLabel_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rainLabel_2.Location = New System.Drawing.Point(465, 36)
        Me.rainLabel_2.Name = "rainLabel_2"
        Me.rainLabel_2.Size = New System.Drawing.Size(71, 23)
        Me.rainLabel_2.TabIndex = 11
        Me.rainLabel_2.Text = " "
        Me.rainLabel_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'optinoLabel_2
        '
        Me.optinoLabel_2.BackColor = System.Drawing.Color.White
        Me.optinoLabel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optinoLabel_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optinoLabel_2.Location = New System.Drawing.Point(353, 36)
        Me.optinoLabel_2.Name = "optinoLabel_2"
        Me.optinoLabel_2.Size = New System.Drawing.Size(111, 23)
        Me.optinoLabel_2.TabIndex = 10
        Me.optinoLabel_2.Text = " "
        Me.optinoLabel_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'apLabel_2
        '
        Me.apLabel_2.BackColor = System.Drawing.Color.White
        Me.apLabel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.apLabel_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apLabel_2.Location = New System.Drawing.Point(304, 36)
        Me.apLabel_2.Name = "apLabel_2"
        Me.apLabel_2.Size = New System.Drawing.Size(48, 23)
        Me.apLabel_2.TabIndex = 9
        Me.apLabel_2.Text = " "
        Me.apLabel_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mpLabel_2
        '
        Me.mpLabel_2.BackColor = System.Drawing.Color.White
        Me.mpLabel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mpLabel_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mpLabel_2.Location = New System.Drawing.Point(255, 36)
        Me.mpLabel_2.Name = "mpLabel_2"
        Me.mpLabel_2.Size = New System.Drawing.Size(48, 23)
        Me.mpLabel_2.TabIndex = 8
        Me.mpLabel_2.Text = " "
        Me.mpLabel_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'percentageLabel_2
        '
        Me.percentageLabel_2.BackColor = System.Drawing.Color.White
        Me.percentageLabel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.percentageLabel_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percentageLabel_2.Location = New System.Drawing.Point(177, 36)
        Me.percentageLabel_2.Name = "percentageLabel_2"
        Me.percentageLabel_2.Size = New System.Drawing.Size(77, 23)
        Me.percentageLabel_2.TabIndex = 7
        Me.percentageLabel_2.Text = " "
        Me.percentageLabel_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TotalLabel_2
        '
        Me.TotalLabel_2.BackColor = System.Drawing.Color.White
        Me.TotalLabel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalLabel_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel_2.Location = New System.Drawing.Point(46, 36)
        Me.TotalLabel_2.Name = "TotalLabel_2"
        Me.TotalLabel_2.Size = New System.Drawing.Size(130, 23)
        Me.TotalLabel_2.TabIndex = 6
        Me.TotalLabel_2.Text = " "
        Me.TotalLabel_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DaysLabel_2
        '
        Me.DaysLabel_2.BackColor = System.Drawing.Color.White
        Me.DaysLabel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DaysLabel_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaysLabel_2.Location = New System.Drawing.Point(537, 12)
        Me.DaysLabel_2.Name = "DaysLabel_2"
        Me.DaysLabel_2.Size = New System.Drawing.Size(77, 23)
        Me.DaysLabel_2.TabIndex = 5
        Me.DaysLabel_2.Text = " "
        Me.DaysLabel_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalendarLabel_2
        '
        Me.CalendarLabel_2.BackColor = System.Drawing.Color.White
        Me.CalendarLabel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CalendarLabel_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalendarLabel_2.Location = New System.Drawing.Point(358, 12)
        Me.CalendarLabel_2.Name = "CalendarLabel_2"
        Me.CalendarLabel_2.Size = New System.Drawing.Size(178, 23)
        Me.CalendarLabel_2.TabIndex = 4
        Me.CalendarLabel_2.Text = " "
        Me.CalendarLabel_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_8
        '
        Me.StartLabel_8.BackColor = System.Drawing.Color.White
        Me.StartLabel_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_8.Location = New System.Drawing.Point(280, 12)
        Me.StartLabel_8.Name = "StartLabel_8"
        Me.StartLabel_8.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_8.TabIndex = 3
        Me.StartLabel_8.Text = " "
        Me.StartLabel_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_7
        '
        Me.StartLabel_7.BackColor = System.Drawing.Color.White
        Me.StartLabel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_7.Location = New System.Drawing.Point(202, 12)
        Me.StartLabel_7.Name = "StartLabel_7"
        Me.StartLabel_7.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_7.TabIndex = 2
        Me.StartLabel_7.Text = " "
        Me.StartLabel_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_6
        '
        Me.StartLabel_6.BackColor = System.Drawing.Color.White
        Me.StartLabel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_6.Location = New System.Drawing.Point(124, 12)
        Me.StartLabel_6.Name = "StartLabel_6"
        Me.StartLabel_6.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_6.TabIndex = 1
        Me.StartLabel_6.Text = " "
        Me.StartLabel_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_5
        '
        Me.StartLabel_5.BackColor = System.Drawing.Color.White
        Me.StartLabel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_5.Location = New System.Drawing.Point(46, 12)
        Me.StartLabel_5.Name = "StartLabel_5"
        Me.StartLabel_5.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_5.TabIndex = 0
        Me.StartLabel_5.Text = " "
        Me.StartLabel_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.pauseLabel_3)
        Me.GroupBox3.Controls.Add(Me.rainLabel_3)
        Me.GroupBox3.Controls.Add(Me.optinoLabel_3)
        Me.GroupBox3.Controls.Add(Me.apLabel_3)
        Me.GroupBox3.Controls.Add(Me.mpLabel_3)
        Me.GroupBox3.Controls.Add(Me.percentageLabel_3)
        Me.GroupBox3.Controls.Add(Me.TotalLabel_3)
        Me.GroupBox3.Controls.Add(Me.DaysLabel_3)
        Me.GroupBox3.Controls.Add(Me.CalendarLabel_3)
        Me.GroupBox3.Controls.Add(Me.StartLabel_12)
        Me.GroupBox3.Controls.Add(Me.StartLabel_11)
        Me.GroupBox3.Controls.Add(Me.StartLabel_10)
        Me.GroupBox3.Controls.Add(Me.StartLabel_9)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 133)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(621, 67)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(4, 12)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(42, 47)
        Me.Label29.TabIndex = 13
        Me.Label29.Text = "P3"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pauseLabel_3
        '
        Me.pauseLabel_3.BackColor = System.Drawing.Color.White
        Me.pauseLabel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pauseLabel_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pauseLabel_3.Location = New System.Drawing.Point(537, 36)
        Me.pauseLabel_3.Name = "pauseLabel_3"
        Me.pauseLabel_3.Size = New System.Drawing.Size(77, 23)
        Me.pauseLabel_3.TabIndex = 12
        Me.pauseLabel_3.Text = " "
        Me.pauseLabel_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rainLabel_3
        '
        Me.rainLabel_3.BackColor = System.Drawing.Color.White
        Me.rainLabel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rainLabel_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rainLabel_3.Location = New System.Drawing.Point(465, 36)
        Me.rainLabel_3.Name = "rainLabel_3"
        Me.rainLabel_3.Size = New System.Drawing.Size(71, 23)
        Me.rainLabel_3.TabIndex = 11
        Me.rainLabel_3.Text = " "
        Me.rainLabel_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'optinoLabel_3
        '
        Me.optinoLabel_3.BackColor = System.Drawing.Color.White
        Me.optinoLabel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optinoLabel_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optinoLabel_3.Location = New System.Drawing.Point(353, 36)
        Me.optinoLabel_3.Name = "optinoLabel_3"
        Me.optinoLabel_3.Size = New System.Drawing.Size(111, 23)
        Me.optinoLabel_3.TabIndex = 10
        Me.optinoLabel_3.Text = " "
        Me.optinoLabel_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'apLabel_3
        '
        Me.apLabel_3.BackColor = System.Drawing.Color.White
        Me.apLabel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.apLabel_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apLabel_3.Location = New System.Drawing.Point(304, 36)
        Me.apLabel_3.Name = "apLabel_3"
        Me.apLabel_3.Size = New System.Drawing.Size(48, 23)
        Me.apLabel_3.TabIndex = 9
        Me.apLabel_3.Text = " "
        Me.apLabel_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mpLabel_3
        '
        Me.mpLabel_3.BackColor = System.Drawing.Color.White
        Me.mpLabel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mpLabel_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mpLabel_3.Location = New System.Drawing.Point(255, 36)
        Me.mpLabel_3.Name = "mpLabel_3"
        Me.mpLabel_3.Size = New System.Drawing.Size(48, 23)
        Me.mpLabel_3.TabIndex = 8
        Me.mpLabel_3.Text = " "
        Me.mpLabel_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'percentageLabel_3
        '
        Me.percentageLabel_3.BackColor = System.Drawing.Color.White
        Me.percentageLabel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.percentageLabel_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percentageLabel_3.Location = New System.Drawing.Point(177, 36)
        Me.percentageLabel_3.Name = "percentageLabel_3"
        Me.percentageLabel_3.Size = New System.Drawing.Size(77, 23)
        Me.percentageLabel_3.TabIndex = 7
        Me.percentageLabel_3.Text = " "
        Me.percentageLabel_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TotalLabel_3
        '
        Me.TotalLabel_3.BackColor = System.Drawing.Color.White
        Me.TotalLabel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalLabel_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel_3.Location = New System.Drawing.Point(46, 36)
        Me.TotalLabel_3.Name = "TotalLabel_3"
        Me.TotalLabel_3.Size = New System.Drawing.Size(130, 23)
        Me.TotalLabel_3.TabIndex = 6
        Me.TotalLabel_3.Text = " "
        Me.TotalLabel_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DaysLabel_3
        '
        Me.DaysLabel_3.BackColor = System.Drawing.Color.White
        Me.DaysLabel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DaysLabel_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaysLabel_3.Location = New System.Drawing.Point(537, 12)
        Me.DaysLabel_3.Name = "DaysLabel_3"
        Me.DaysLabel_3.Size = New System.Drawing.Size(77, 23)
        Me.DaysLabel_3.TabIndex = 5
        Me.DaysLabel_3.Text = " "
        Me.DaysLabel_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalendarLabel_3
        '
        Me.CalendarLabel_3.BackColor = System.Drawing.Color.White
        Me.CalendarLabel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CalendarLabel_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalendarLabel_3.Location = New System.Drawing.Point(358, 12)
        Me.CalendarLabel_3.Name = "CalendarLabel_3"
        Me.CalendarLabel_3.Size = New System.Drawing.Size(178, 23)
        Me.CalendarLabel_3.TabIndex = 4
        Me.CalendarLabel_3.Text = " "
        Me.CalendarLabel_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_12
        '
        Me.StartLabel_12.BackColor = System.Drawing.Color.White
        Me.StartLabel_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_12.Location = New System.Drawing.Point(280, 12)
        Me.StartLabel_12.Name = "StartLabel_12"
        Me.StartLabel_12.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_12.TabIndex = 3
        Me.StartLabel_12.Text = " "
        Me.StartLabel_12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_11
        '
        Me.StartLabel_11.BackColor = System.Drawing.Color.White
        Me.StartLabel_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_11.Location = New System.Drawing.Point(202, 12)
        Me.StartLabel_11.Name = "StartLabel_11"
        Me.StartLabel_11.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_11.TabIndex = 2
        Me.StartLabel_11.Text = " "
        Me.StartLabel_11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_10
        '
        Me.StartLabel_10.BackColor = System.Drawing.Color.White
        Me.StartLabel_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_10.Location = New System.Drawing.Point(124, 12)
        Me.StartLabel_10.Name = "StartLabel_10"
        Me.StartLabel_10.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_10.TabIndex = 1
        Me.StartLabel_10.Text = " "
        Me.StartLabel_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_9
        '
        Me.StartLabel_9.BackColor = System.Drawing.Color.White
        Me.StartLabel_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_9.Location = New System.Drawing.Point(46, 12)
        Me.StartLabel_9.Name = "StartLabel_9"
        Me.StartLabel_9.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_9.TabIndex = 0
        Me.StartLabel_9.Text = " "
        Me.StartLabel_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.pauseLabel_4)
        Me.GroupBox4.Controls.Add(Me.rainLabel_4)
        Me.GroupBox4.Controls.Add(Me.optinoLabel_4)
        Me.GroupBox4.Controls.Add(Me.apLabel_4)
        Me.GroupBox4.Controls.Add(Me.mpLabel_4)
        Me.GroupBox4.Controls.Add(Me.percentageLabel_4)
        Me.GroupBox4.Controls.Add(Me.TotalLabel_4)
        Me.GroupBox4.Controls.Add(Me.DaysLabel_4)
        Me.GroupBox4.Controls.Add(Me.CalendarLabel_4)
        Me.GroupBox4.Controls.Add(Me.StartLabel_16)
        Me.GroupBox4.Controls.Add(Me.StartLabel_15)
        Me.GroupBox4.Controls.Add(Me.StartLabel_14)
        Me.GroupBox4.Controls.Add(Me.StartLabel_13)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 200)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(621, 67)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.White
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(4, 12)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(42, 47)
        Me.Label43.TabIndex = 13
        Me.Label43.Text = "P4"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pauseLabel_4
        '
        Me.pauseLabel_4.BackColor = System.Drawing.Color.White
        Me.pauseLabel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pauseLabel_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pauseLabel_4.Location = New System.Drawing.Point(537, 36)
        Me.pauseLabel_4.Name = "pauseLabel_4"
        Me.pauseLabel_4.Size = New System.Drawing.Size(77, 23)
        Me.pauseLabel_4.TabIndex = 12
        Me.pauseLabel_4.Text = " "
        Me.pauseLabel_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rainLabel_4
        '
        Me.rainLabel_4.BackColor = System.Drawing.Color.White
        Me.rainLabel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rainLabel_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rainLabel_4.Location = New System.Drawing.Point(465, 36)
        Me.rainLabel_4.Name = "rainLabel_4"
        Me.rainLabel_4.Size = New System.Drawing.Size(71, 23)
        Me.rainLabel_4.TabIndex = 11
        Me.rainLabel_4.Text = " "
        Me.rainLabel_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'optinoLabel_4
        '
        Me.optinoLabel_4.BackColor = System.Drawing.Color.White
        Me.optinoLabel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optinoLabel_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optinoLabel_4.Location = New System.Drawing.Point(353, 36)
        Me.optinoLabel_4.Name = "optinoLabel_4"
        Me.optinoLabel_4.Size = New System.Drawing.Size(111, 23)
        Me.optinoLabel_4.TabIndex = 10
        Me.optinoLabel_4.Text = " "
        Me.optinoLabel_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'apLabel_4
        '
        Me.apLabel_4.BackColor = System.Drawing.Color.White
        Me.apLabel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.apLabel_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apLabel_4.Location = New System.Drawing.Point(304, 36)
        Me.apLabel_4.Name = "apLabel_4"
        Me.apLabel_4.Size = New System.Drawing.Size(48, 23)
        Me.apLabel_4.TabIndex = 9
        Me.apLabel_4.Text = " "
        Me.apLabel_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mpLabel_4
        '
        Me.mpLabel_4.BackColor = System.Drawing.Color.White
        Me.mpLabel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mpLabel_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mpLabel_4.Location = New System.Drawing.Point(255, 36)
        Me.mpLabel_4.Name = "mpLabel_4"
        Me.mpLabel_4.Size = New System.Drawing.Size(48, 23)
        Me.mpLabel_4.TabIndex = 8
        Me.mpLabel_4.Text = " "
        Me.mpLabel_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'percentageLabel_4
        '
        Me.percentageLabel_4.BackColor = System.Drawing.Color.White
        Me.percentageLabel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.percentageLabel_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percentageLabel_4.Location = New System.Drawing.Point(177, 36)
        Me.percentageLabel_4.Name = "percentageLabel_4"
        Me.percentageLabel_4.Size = New System.Drawing.Size(77, 23)
        Me.percentageLabel_4.TabIndex = 7
        Me.percentageLabel_4.Text = " "
        Me.percentageLabel_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TotalLabel_4
        '
        Me.TotalLabel_4.BackColor = System.Drawing.Color.White
        Me.TotalLabel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalLabel_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel_4.Location = New System.Drawing.Point(46, 36)
        Me.TotalLabel_4.Name = "TotalLabel_4"
        Me.TotalLabel_4.Size = New System.Drawing.Size(130, 23)
        Me.TotalLabel_4.TabIndex = 6
        Me.TotalLabel_4.Text = " "
        Me.TotalLabel_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DaysLabel_4
        '
        Me.DaysLabel_4.BackColor = System.Drawing.Color.White
        Me.DaysLabel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DaysLabel_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaysLabel_4.Location = New System.Drawing.Point(537, 12)
        Me.DaysLabel_4.Name = "DaysLabel_4"
        Me.DaysLabel_4.Size = New System.Drawing.Size(77, 23)
        Me.DaysLabel_4.TabIndex = 5
        Me.DaysLabel_4.Text = " "
        Me.DaysLabel_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalendarLabel_4
        '
        Me.CalendarLabel_4.BackColor = System.Drawing.Color.White
        Me.CalendarLabel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CalendarLabel_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalendarLabel_4.Location = New System.Drawing.Point(358, 12)
        Me.CalendarLabel_4.Name = "CalendarLabel_4"
        Me.CalendarLabel_4.Size = New System.Drawing.Size(178, 23)
        Me.CalendarLabel_4.TabIndex = 4
        Me.CalendarLabel_4.Text = " "
        Me.CalendarLabel_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_16
        '
        Me.StartLabel_16.BackColor = System.Drawing.Color.White
        Me.StartLabel_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_16.Location = New System.Drawing.Point(280, 12)
        Me.StartLabel_16.Name = "StartLabel_16"
        Me.StartLabel_16.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_16.TabIndex = 3
        Me.StartLabel_16.Text = " "
        Me.StartLabel_16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_15
        '
        Me.StartLabel_15.BackColor = System.Drawing.Color.White
        Me.StartLabel_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_15.Location = New System.Drawing.Point(202, 12)
        Me.StartLabel_15.Name = "StartLabel_15"
        Me.StartLabel_15.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_15.TabIndex = 2
        Me.StartLabel_15.Text = " "
        Me.StartLabel_15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_14
        '
        Me.StartLabel_14.BackColor = System.Drawing.Color.White
        Me.StartLabel_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_14.Location = New System.Drawing.Point(124, 12)
        Me.StartLabel_14.Name = "StartLabel_14"
        Me.StartLabel_14.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_14.TabIndex = 1
        Me.StartLabel_14.Text = " "
        Me.StartLabel_14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_13
        '
        Me.StartLabel_13.BackColor = System.Drawing.Color.White
        Me.StartLabel_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_13.Location = New System.Drawing.Point(46, 12)
        Me.StartLabel_13.Name = "StartLabel_13"
        Me.StartLabel_13.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_13.TabIndex = 0
        Me.StartLabel_13.Text = " "
        Me.StartLabel_13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label57)
        Me.GroupBox5.Controls.Add(Me.pauseLabel_5)
        Me.GroupBox5.Controls.Add(Me.rainLabel_5)
        Me.GroupBox5.Controls.Add(Me.optinoLabel_5)
        Me.GroupBox5.Controls.Add(Me.apLabel_5)
        Me.GroupBox5.Controls.Add(Me.mpLabel_5)
        Me.GroupBox5.Controls.Add(Me.percentageLabel_5)
        Me.GroupBox5.Controls.Add(Me.TotalLabel_5)
        Me.GroupBox5.Controls.Add(Me.DaysLabel_5)
        Me.GroupBox5.Controls.Add(Me.CalendarLabel_5)
        Me.GroupBox5.Controls.Add(Me.StartLabel_20)
        Me.GroupBox5.Controls.Add(Me.StartLabel_19)
        Me.GroupBox5.Controls.Add(Me.StartLabel_18)
        Me.GroupBox5.Controls.Add(Me.StartLabel_17)
        Me.GroupBox5.Location = New System.Drawing.Point(5, 268)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(621, 67)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.White
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(4, 12)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(42, 47)
        Me.Label57.TabIndex = 13
        Me.Label57.Text = "P5"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pauseLabel_5
        '
        Me.pauseLabel_5.BackColor = System.Drawing.Color.White
        Me.pauseLabel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pauseLabel_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pauseLabel_5.Location = New System.Drawing.Point(537, 36)
        Me.pauseLabel_5.Name = "pauseLabel_5"
        Me.pauseLabel_5.Size = New System.Drawing.Size(77, 23)
        Me.pauseLabel_5.TabIndex = 12
        Me.pauseLabel_5.Text = " "
        Me.pauseLabel_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rainLabel_5
        '
        Me.rainLabel_5.BackColor = System.Drawing.Color.White
        Me.rainLabel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rainLabel_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rainLabel_5.Location = New System.Drawing.Point(465, 36)
        Me.rainLabel_5.Name = "rainLabel_5"
        Me.rainLabel_5.Size = New System.Drawing.Size(71, 23)
        Me.rainLabel_5.TabIndex = 11
        Me.rainLabel_5.Text = " "
        Me.rainLabel_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'optinoLabel_5
        '
        Me.optinoLabel_5.BackColor = System.Drawing.Color.White
        Me.optinoLabel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optinoLabel_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optinoLabel_5.Location = New System.Drawing.Point(353, 36)
        Me.optinoLabel_5.Name = "optinoLabel_5"
        Me.optinoLabel_5.Size = New System.Drawing.Size(111, 23)
        Me.optinoLabel_5.TabIndex = 10
        Me.optinoLabel_5.Text = " "
        Me.optinoLabel_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'apLabel_5
        '
        Me.apLabel_5.BackColor = System.Drawing.Color.White
        Me.apLabel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.apLabel_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apLabel_5.Location = New System.Drawing.Point(304, 36)
        Me.apLabel_5.Name = "apLabel_5"
        Me.apLabel_5.Size = New System.Drawing.Size(48, 23)
        Me.apLabel_5.TabIndex = 9
        Me.apLabel_5.Text = " "
        Me.apLabel_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mpLabel_5
        '
        Me.mpLabel_5.BackColor = System.Drawing.Color.White
        Me.mpLabel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mpLabel_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mpLabel_5.Location = New System.Drawing.Point(255, 36)
        Me.mpLabel_5.Name = "mpLabel_5"
        Me.mpLabel_5.Size = New System.Drawing.Size(48, 23)
        Me.mpLabel_5.TabIndex = 8
        Me.mpLabel_5.Text = " "
        Me.mpLabel_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'percentageLabel_5
        '
        Me.percentageLabel_5.BackColor = System.Drawing.Color.White
        Me.percentageLabel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.percentageLabel_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percentageLabel_5.Location = New System.Drawing.Point(177, 36)
        Me.percentageLabel_5.Name = "percentageLabel_5"
        Me.percentageLabel_5.Size = New System.Drawing.Size(77, 23)
        Me.percentageLabel_5.TabIndex = 7
        Me.percentageLabel_5.Text = " "
        Me.percentageLabel_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TotalLabel_5
        '
        Me.TotalLabel_5.BackColor = System.Drawing.Color.White
        Me.TotalLabel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalLabel_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel_5.Location = New System.Drawing.Point(46, 36)
        Me.TotalLabel_5.Name = "TotalLabel_5"
        Me.TotalLabel_5.Size = New System.Drawing.Size(130, 23)
        Me.TotalLabel_5.TabIndex = 6
        Me.TotalLabel_5.Text = " "
        Me.TotalLabel_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DaysLabel_5
        '
        Me.DaysLabel_5.BackColor = System.Drawing.Color.White
        Me.DaysLabel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DaysLabel_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaysLabel_5.Location = New System.Drawing.Point(537, 12)
        Me.DaysLabel_5.Name = "DaysLabel_5"
        Me.DaysLabel_5.Size = New System.Drawing.Size(77, 23)
        Me.DaysLabel_5.TabIndex = 5
        Me.DaysLabel_5.Text = " "
        Me.DaysLabel_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalendarLabel_5
        '
        Me.CalendarLabel_5.BackColor = System.Drawing.Color.White
        Me.CalendarLabel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CalendarLabel_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalendarLabel_5.Location = New System.Drawing.Point(358, 12)
        Me.CalendarLabel_5.Name = "CalendarLabel_5"
        Me.CalendarLabel_5.Size = New System.Drawing.Size(178, 23)
        Me.CalendarLabel_5.TabIndex = 4
        Me.CalendarLabel_5.Text = " "
        Me.CalendarLabel_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_20
        '
        Me.StartLabel_20.BackColor = System.Drawing.Color.White
        Me.StartLabel_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_20.Location = New System.Drawing.Point(280, 12)
        Me.StartLabel_20.Name = "StartLabel_20"
        Me.StartLabel_20.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_20.TabIndex = 3
        Me.StartLabel_20.Text = " "
        Me.StartLabel_20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_19
        '
        Me.StartLabel_19.BackColor = System.Drawing.Color.White
        Me.StartLabel_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_19.Location = New System.Drawing.Point(202, 12)
        Me.StartLabel_19.Name = "StartLabel_19"
        Me.StartLabel_19.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_19.TabIndex = 2
        Me.StartLabel_19.Text = " "
        Me.StartLabel_19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_18
        '
        Me.StartLabel_18.BackColor = System.Drawing.Color.White
        Me.StartLabel_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_18.Location = New System.Drawing.Point(124, 12)
        Me.StartLabel_18.Name = "StartLabel_18"
        Me.StartLabel_18.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_18.TabIndex = 1
        Me.StartLabel_18.Text = " "
        Me.StartLabel_18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_17
        '
        Me.StartLabel_17.BackColor = System.Drawing.Color.White
        Me.StartLabel_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_17.Location = New System.Drawing.Point(46, 12)
        Me.StartLabel_17.Name = "StartLabel_17"
        Me.StartLabel_17.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_17.TabIndex = 0
        Me.StartLabel_17.Text = " "
        Me.StartLabel_17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label71)
        Me.GroupBox6.Controls.Add(Me.pauseLabel_6)
        Me.GroupBox6.Controls.Add(Me.rainLabel_6)
        Me.GroupBox6.Controls.Add(Me.optinoLabel_6)
        Me.GroupBox6.Controls.Add(Me.apLabel_6)
        Me.GroupBox6.Controls.Add(Me.mpLabel_6)
        Me.GroupBox6.Controls.Add(Me.percentageLabel_6)
        Me.GroupBox6.Controls.Add(Me.TotalLabel_6)
        Me.GroupBox6.Controls.Add(Me.DaysLabel_6)
        Me.GroupBox6.Controls.Add(Me.CalendarLabel_6)
        Me.GroupBox6.Controls.Add(Me.StartLabel_24)
        Me.GroupBox6.Controls.Add(Me.StartLabel_23)
        Me.GroupBox6.Controls.Add(Me.StartLabel_22)
        Me.GroupBox6.Controls.Add(Me.StartLabel_21)
        Me.GroupBox6.Location = New System.Drawing.Point(5, 334)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(621, 67)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.White
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(4, 12)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(42, 47)
        Me.Label71.TabIndex = 13
        Me.Label71.Text = "P6"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pauseLabel_6
        '
        Me.pauseLabel_6.BackColor = System.Drawing.Color.White
        Me.pauseLabel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pauseLabel_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pauseLabel_6.Location = New System.Drawing.Point(537, 36)
        Me.pauseLabel_6.Name = "pauseLabel_6"
        Me.pauseLabel_6.Size = New System.Drawing.Size(77, 23)
        Me.pauseLabel_6.TabIndex = 12
        Me.pauseLabel_6.Text = " "
        Me.pauseLabel_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rainLabel_6
        '
        Me.rainLabel_6.BackColor = System.Drawing.Color.White
        Me.rainLabel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rainLabel_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rainLabel_6.Location = New System.Drawing.Point(465, 36)
        Me.rainLabel_6.Name = "rainLabel_6"
        Me.rainLabel_6.Size = New System.Drawing.Size(71, 23)
        Me.rainLabel_6.TabIndex = 11
        Me.rainLabel_6.Text = " "
        Me.rainLabel_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'optinoLabel_6
        '
        Me.optinoLabel_6.BackColor = System.Drawing.Color.White
        Me.optinoLabel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optinoLabel_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optinoLabel_6.Location = New System.Drawing.Point(353, 36)
        Me.optinoLabel_6.Name = "optinoLabel_6"
        Me.optinoLabel_6.Size = New System.Drawing.Size(111, 23)
        Me.optinoLabel_6.TabIndex = 10
        Me.optinoLabel_6.Text = " "
        Me.optinoLabel_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'apLabel_6
        '
        Me.apLabel_6.BackColor = System.Drawing.Color.White
        Me.apLabel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.apLabel_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apLabel_6.Location = New System.Drawing.Point(304, 36)
        Me.apLabel_6.Name = "apLabel_6"
        Me.apLabel_6.Size = New System.Drawing.Size(48, 23)
        Me.apLabel_6.TabIndex = 9
        Me.apLabel_6.Text = " "
        Me.apLabel_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mpLabel_6
        '
        Me.mpLabel_6.BackColor = System.Drawing.Color.White
        Me.mpLabel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mpLabel_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mpLabel_6.Location = New System.Drawing.Point(255, 36)
        Me.mpLabel_6.Name = "mpLabel_6"
        Me.mpLabel_6.Size = New System.Drawing.Size(48, 23)
        Me.mpLabel_6.TabIndex = 8
        Me.mpLabel_6.Text = " "
        Me.mpLabel_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'percentageLabel_6
        '
        Me.percentageLabel_6.BackColor = System.Drawing.Color.White
        Me.percentageLabel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.percentageLabel_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percentageLabel_6.Location = New System.Drawing.Point(177, 36)
        Me.percentageLabel_6.Name = "percentageLabel_6"
        Me.percentageLabel_6.Size = New System.Drawing.Size(77, 23)
        Me.percentageLabel_6.TabIndex = 7
        Me.percentageLabel_6.Text = " "
        Me.percentageLabel_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TotalLabel_6
        '
        Me.TotalLabel_6.BackColor = System.Drawing.Color.White
        Me.TotalLabel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalLabel_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel_6.Location = New System.Drawing.Point(46, 36)
        Me.TotalLabel_6.Name = "TotalLabel_6"
        Me.TotalLabel_6.Size = New System.Drawing.Size(130, 23)
        Me.TotalLabel_6.TabIndex = 6
        Me.TotalLabel_6.Text = " "
        Me.TotalLabel_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DaysLabel_6
        '
        Me.DaysLabel_6.BackColor = System.Drawing.Color.White
        Me.DaysLabel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DaysLabel_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaysLabel_6.Location = New System.Drawing.Point(537, 12)
        Me.DaysLabel_6.Name = "DaysLabel_6"
        Me.DaysLabel_6.Size = New System.Drawing.Size(77, 23)
        Me.DaysLabel_6.TabIndex = 5
        Me.DaysLabel_6.Text = " "
        Me.DaysLabel_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalendarLabel_6
        '
        Me.CalendarLabel_6.BackColor = System.Drawing.Color.White
        Me.CalendarLabel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CalendarLabel_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalendarLabel_6.Location = New System.Drawing.Point(358, 12)
        Me.CalendarLabel_6.Name = "CalendarLabel_6"
        Me.CalendarLabel_6.Size = New System.Drawing.Size(178, 23)
        Me.CalendarLabel_6.TabIndex = 4
        Me.CalendarLabel_6.Text = " "
        Me.CalendarLabel_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_24
        '
        Me.StartLabel_24.BackColor = System.Drawing.Color.White
        Me.StartLabel_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_24.Location = New System.Drawing.Point(280, 12)
        Me.StartLabel_24.Name = "StartLabel_24"
        Me.StartLabel_24.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_24.TabIndex = 3
        Me.StartLabel_24.Text = " "
        Me.StartLabel_24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_23
        '
        Me.StartLabel_23.BackColor = System.Drawing.Color.White
        Me.StartLabel_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_23.Location = New System.Drawing.Point(202, 12)
        Me.StartLabel_23.Name = "StartLabel_23"
        Me.StartLabel_23.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_23.TabIndex = 2
        Me.StartLabel_23.Text = " "
        Me.StartLabel_23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_22
        '
        Me.StartLabel_22.BackColor = System.Drawing.Color.White
        Me.StartLabel_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_22.Location = New System.Drawing.Point(124, 12)
        Me.StartLabel_22.Name = "StartLabel_22"
        Me.StartLabel_22.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_22.TabIndex = 1
        Me.StartLabel_22.Text = " "
        Me.StartLabel_22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_21
        '
        Me.StartLabel_21.BackColor = System.Drawing.Color.White
        Me.StartLabel_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_21.Location = New System.Drawing.Point(46, 12)
        Me.StartLabel_21.Name = "StartLabel_21"
        Me.StartLabel_21.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_21.TabIndex = 0
        Me.StartLabel_21.Text = " "
        Me.StartLabel_21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label85)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.pauseLabel_7)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.rainLabel_7)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.optinoLabel_7)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.apLabel_7)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.mpLabel_7)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.percentageLabel_7)
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.GroupBox7.Controls.Add(Me.TotalLabel_7)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.DaysLabel_7)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.CalendarLabel_7)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.StartLabel_28)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.StartLabel_27)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.StartLabel_26)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.StartLabel_25)
        Me.GroupBox7.Location = New System.Drawing.Point(5, 401)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(621, 67)
        Me.GroupBox7.TabIndex = 7
        Me.GroupBox7.TabStop = False
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.White
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(4, 12)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(42, 47)
        Me.Label85.TabIndex = 13
        Me.Label85.Text = "P7"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(522, -275)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 23)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Pause"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pauseLabel_7
        '
        Me.pauseLabel_7.BackColor = System.Drawing.Color.White
        Me.pauseLabel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pauseLabel_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pauseLabel_7.Location = New System.Drawing.Point(537, 36)
        Me.pauseLabel_7.Name = "pauseLabel_7"
        Me.pauseLabel_7.Size = New System.Drawing.Size(77, 23)
        Me.pauseLabel_7.TabIndex = 12
        Me.pauseLabel_7.Text = " "
        Me.pauseLabel_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(450, -275)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 23)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Rain-Off"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rainLabel_7
        '
        Me.rainLabel_7.BackColor = System.Drawing.Color.White
        Me.rainLabel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rainLabel_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rainLabel_7.Location = New System.Drawing.Point(465, 36)
        Me.rainLabel_7.Name = "rainLabel_7"
        Me.rainLabel_7.Size = New System.Drawing.Size(71, 23)
        Me.rainLabel_7.TabIndex = 11
        Me.rainLabel_7.Text = " "
        Me.rainLabel_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(338, -275)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(111, 23)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Normal Prog."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'optinoLabel_7
        '
        Me.optinoLabel_7.BackColor = System.Drawing.Color.White
        Me.optinoLabel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optinoLabel_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optinoLabel_7.Location = New System.Drawing.Point(353, 36)
        Me.optinoLabel_7.Name = "optinoLabel_7"
        Me.optinoLabel_7.Size = New System.Drawing.Size(111, 23)
        Me.optinoLabel_7.TabIndex = 10
        Me.optinoLabel_7.Text = " "
        Me.optinoLabel_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(289, -275)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 23)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "A 48"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'apLabel_7
        '
        Me.apLabel_7.BackColor = System.Drawing.Color.White
        Me.apLabel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.apLabel_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apLabel_7.Location = New System.Drawing.Point(304, 36)
        Me.apLabel_7.Name = "apLabel_7"
        Me.apLabel_7.Size = New System.Drawing.Size(48, 23)
        Me.apLabel_7.TabIndex = 9
        Me.apLabel_7.Text = " "
        Me.apLabel_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(240, -275)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 23)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "M 48"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mpLabel_7
        '
        Me.mpLabel_7.BackColor = System.Drawing.Color.White
        Me.mpLabel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mpLabel_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mpLabel_7.Location = New System.Drawing.Point(255, 36)
        Me.mpLabel_7.Name = "mpLabel_7"
        Me.mpLabel_7.Size = New System.Drawing.Size(48, 23)
        Me.mpLabel_7.TabIndex = 8
        Me.mpLabel_7.Text = " "
        Me.mpLabel_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(162, -275)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 23)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "150 %"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'percentageLabel_7
        '
        Me.percentageLabel_7.BackColor = System.Drawing.Color.White
        Me.percentageLabel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.percentageLabel_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percentageLabel_7.Location = New System.Drawing.Point(177, 36)
        Me.percentageLabel_7.Name = "percentageLabel_7"
        Me.percentageLabel_7.Size = New System.Drawing.Size(77, 23)
        Me.percentageLabel_7.TabIndex = 7
        Me.percentageLabel_7.Text = " "
        Me.percentageLabel_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(31, -275)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 23)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Total 46:67:45"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TotalLabel_7
        '
        Me.TotalLabel_7.BackColor = System.Drawing.Color.White
        Me.TotalLabel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalLabel_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel_7.Location = New System.Drawing.Point(46, 36)
        Me.TotalLabel_7.Name = "TotalLabel_7"
        Me.TotalLabel_7.Size = New System.Drawing.Size(130, 23)
        Me.TotalLabel_7.TabIndex = 6
        Me.TotalLabel_7.Text = " "
        Me.TotalLabel_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(522, -299)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 23)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Cyclic"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DaysLabel_7
        '
        Me.DaysLabel_7.BackColor = System.Drawing.Color.White
        Me.DaysLabel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DaysLabel_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaysLabel_7.Location = New System.Drawing.Point(537, 12)
        Me.DaysLabel_7.Name = "DaysLabel_7"
        Me.DaysLabel_7.Size = New System.Drawing.Size(77, 23)
        Me.DaysLabel_7.TabIndex = 5
        Me.DaysLabel_7.Text = " "
        Me.DaysLabel_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(343, -299)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(178, 23)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "SMTWTFS  SMTWTFS"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalendarLabel_7
        '
        Me.CalendarLabel_7.BackColor = System.Drawing.Color.White
        Me.CalendarLabel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CalendarLabel_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalendarLabel_7.Location = New System.Drawing.Point(358, 12)
        Me.CalendarLabel_7.Name = "CalendarLabel_7"
        Me.CalendarLabel_7.Size = New System.Drawing.Size(178, 23)
        Me.CalendarLabel_7.TabIndex = 4
        Me.CalendarLabel_7.Text = " "
        Me.CalendarLabel_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(265, -299)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 23)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "12:34:36"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_28
        '
        Me.StartLabel_28.BackColor = System.Drawing.Color.White
        Me.StartLabel_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_28.Location = New System.Drawing.Point(280, 12)
        Me.StartLabel_28.Name = "StartLabel_28"
        Me.StartLabel_28.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_28.TabIndex = 3
        Me.StartLabel_28.Text = " "
        Me.StartLabel_28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(187, -299)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 23)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "12:34:36"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_27
        '
        Me.StartLabel_27.BackColor = System.Drawing.Color.White
        Me.StartLabel_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_27.Location = New System.Drawing.Point(202, 12)
        Me.StartLabel_27.Name = "StartLabel_27"
        Me.StartLabel_27.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_27.TabIndex = 2
        Me.StartLabel_27.Text = " "
        Me.StartLabel_27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(109, -299)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 23)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "12:34:36"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_26
        '
        Me.StartLabel_26.BackColor = System.Drawing.Color.White
        Me.StartLabel_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_26.Location = New System.Drawing.Point(124, 12)
        Me.StartLabel_26.Name = "StartLabel_26"
        Me.StartLabel_26.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_26.TabIndex = 1
        Me.StartLabel_26.Text = " "
        Me.StartLabel_26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, -299)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "12:34:36"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_25
        '
        Me.StartLabel_25.BackColor = System.Drawing.Color.White
        Me.StartLabel_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_25.Location = New System.Drawing.Point(46, 12)
        Me.StartLabel_25.Name = "StartLabel_25"
        Me.StartLabel_25.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_25.TabIndex = 0
        Me.StartLabel_25.Text = " "
        Me.StartLabel_25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label1)
        Me.GroupBox8.Controls.Add(Me.pauseLabel_8)
        Me.GroupBox8.Controls.Add(Me.rainLabel_8)
        Me.GroupBox8.Controls.Add(Me.optinoLabel_8)
        Me.GroupBox8.Controls.Add(Me.apLabel_8)
        Me.GroupBox8.Controls.Add(Me.mpLabel_8)
        Me.GroupBox8.Controls.Add(Me.percentageLabel_8)
        Me.GroupBox8.Controls.Add(Me.TotalLabel_8)
        Me.GroupBox8.Controls.Add(Me.DaysLabel_8)
        Me.GroupBox8.Controls.Add(Me.CalendarLabel_8)
        Me.GroupBox8.Controls.Add(Me.StartLabel_32)
        Me.GroupBox8.Controls.Add(Me.StartLabel_31)
        Me.GroupBox8.Controls.Add(Me.StartLabel_30)
        Me.GroupBox8.Controls.Add(Me.StartLabel_29)
        Me.GroupBox8.Location = New System.Drawing.Point(5, 468)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(621, 67)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 47)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "P8"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pauseLabel_8
        '
        Me.pauseLabel_8.BackColor = System.Drawing.Color.White
        Me.pauseLabel_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pauseLabel_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pauseLabel_8.Location = New System.Drawing.Point(537, 36)
        Me.pauseLabel_8.Name = "pauseLabel_8"
        Me.pauseLabel_8.Size = New System.Drawing.Size(77, 23)
        Me.pauseLabel_8.TabIndex = 12
        Me.pauseLabel_8.Text = " "
        Me.pauseLabel_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rainLabel_8
        '
        Me.rainLabel_8.BackColor = System.Drawing.Color.White
        Me.rainLabel_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rainLabel_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rainLabel_8.Location = New System.Drawing.Point(465, 36)
        Me.rainLabel_8.Name = "rainLabel_8"
        Me.rainLabel_8.Size = New System.Drawing.Size(71, 23)
        Me.rainLabel_8.TabIndex = 11
        Me.rainLabel_8.Text = " "
        Me.rainLabel_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'optinoLabel_8
        '
        Me.optinoLabel_8.BackColor = System.Drawing.Color.White
        Me.optinoLabel_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optinoLabel_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optinoLabel_8.Location = New System.Drawing.Point(353, 36)
        Me.optinoLabel_8.Name = "optinoLabel_8"
        Me.optinoLabel_8.Size = New System.Drawing.Size(111, 23)
        Me.optinoLabel_8.TabIndex = 10
        Me.optinoLabel_8.Text = " "
        Me.optinoLabel_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'apLabel_8
        '
        Me.apLabel_8.BackColor = System.Drawing.Color.White
        Me.apLabel_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.apLabel_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apLabel_8.Location = New System.Drawing.Point(304, 36)
        Me.apLabel_8.Name = "apLabel_8"
        Me.apLabel_8.Size = New System.Drawing.Size(48, 23)
        Me.apLabel_8.TabIndex = 9
        Me.apLabel_8.Text = " "
        Me.apLabel_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mpLabel_8
        '
        Me.mpLabel_8.BackColor = System.Drawing.Color.White
        Me.mpLabel_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mpLabel_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mpLabel_8.Location = New System.Drawing.Point(255, 36)
        Me.mpLabel_8.Name = "mpLabel_8"
        Me.mpLabel_8.Size = New System.Drawing.Size(48, 23)
        Me.mpLabel_8.TabIndex = 8
        Me.mpLabel_8.Text = " "
        Me.mpLabel_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'percentageLabel_8
        '
        Me.percentageLabel_8.BackColor = System.Drawing.Color.White
        Me.percentageLabel_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.percentageLabel_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percentageLabel_8.Location = New System.Drawing.Point(177, 36)
        Me.percentageLabel_8.Name = "percentageLabel_8"
        Me.percentageLabel_8.Size = New System.Drawing.Size(77, 23)
        Me.percentageLabel_8.TabIndex = 7
        Me.percentageLabel_8.Text = " "
        Me.percentageLabel_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TotalLabel_8
        '
        Me.TotalLabel_8.BackColor = System.Drawing.Color.White
        Me.TotalLabel_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalLabel_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLabel_8.Location = New System.Drawing.Point(46, 36)
        Me.TotalLabel_8.Name = "TotalLabel_8"
        Me.TotalLabel_8.Size = New System.Drawing.Size(130, 23)
        Me.TotalLabel_8.TabIndex = 6
        Me.TotalLabel_8.Text = " "
        Me.TotalLabel_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DaysLabel_8
        '
        Me.DaysLabel_8.BackColor = System.Drawing.Color.White
        Me.DaysLabel_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DaysLabel_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaysLabel_8.Location = New System.Drawing.Point(537, 12)
        Me.DaysLabel_8.Name = "DaysLabel_8"
        Me.DaysLabel_8.Size = New System.Drawing.Size(77, 23)
        Me.DaysLabel_8.TabIndex = 5
        Me.DaysLabel_8.Text = " "
        Me.DaysLabel_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalendarLabel_8
        '
        Me.CalendarLabel_8.BackColor = System.Drawing.Color.White
        Me.CalendarLabel_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CalendarLabel_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalendarLabel_8.Location = New System.Drawing.Point(358, 12)
        Me.CalendarLabel_8.Name = "CalendarLabel_8"
        Me.CalendarLabel_8.Size = New System.Drawing.Size(178, 23)
        Me.CalendarLabel_8.TabIndex = 4
        Me.CalendarLabel_8.Text = " "
        Me.CalendarLabel_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_32
        '
        Me.StartLabel_32.BackColor = System.Drawing.Color.White
        Me.StartLabel_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_32.Location = New System.Drawing.Point(280, 12)
        Me.StartLabel_32.Name = "StartLabel_32"
        Me.StartLabel_32.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_32.TabIndex = 3
        Me.StartLabel_32.Text = " "
        Me.StartLabel_32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_31
        '
        Me.StartLabel_31.BackColor = System.Drawing.Color.White
        Me.StartLabel_31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_31.Location = New System.Drawing.Point(202, 12)
        Me.StartLabel_31.Name = "StartLabel_31"
        Me.StartLabel_31.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_31.TabIndex = 2
        Me.StartLabel_31.Text = " "
        Me.StartLabel_31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_30
        '
        Me.StartLabel_30.BackColor = System.Drawing.Color.White
        Me.StartLabel_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_30.Location = New System.Drawing.Point(124, 12)
        Me.StartLabel_30.Name = "StartLabel_30"
        Me.StartLabel_30.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_30.TabIndex = 1
        Me.StartLabel_30.Text = " "
        Me.StartLabel_30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartLabel_29
        '
        Me.StartLabel_29.BackColor = System.Drawing.Color.White
        Me.StartLabel_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StartLabel_29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel_29.Location = New System.Drawing.Point(46, 12)
        Me.StartLabel_29.Name = "StartLabel_29"
        Me.StartLabel_29.Size = New System.Drawing.Size(77, 23)
        Me.StartLabel_29.TabIndex = 0
        Me.StartLabel_29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 539)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "StatusFrm"
        Me.Text = "StatusFrm"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
