<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Weather_Frm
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox_Name1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox_UpdateOption1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox_Group1 = New System.Windows.Forms.ComboBox()
        Me.TextBox_StnPassword1 = New System.Windows.Forms.TextBox()
        Me.TextBox_StationId1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox_Name2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox_UpdateOption2 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox_Group2 = New System.Windows.Forms.ComboBox()
        Me.TextBox_StnPassword2 = New System.Windows.Forms.TextBox()
        Me.TextBox_StationId2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox_Name3 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox_UpdateOption3 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox_Group3 = New System.Windows.Forms.ComboBox()
        Me.TextBox_StnPassword3 = New System.Windows.Forms.TextBox()
        Me.TextBox_StationId3 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBox_Name4 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox_UpdateOption4 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox_Group4 = New System.Windows.Forms.ComboBox()
        Me.TextBox_StnPassword4 = New System.Windows.Forms.TextBox()
        Me.TextBox_StationId4 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox_Name1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ComboBox_UpdateOption1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Group1)
        Me.GroupBox1.Controls.Add(Me.TextBox_StnPassword1)
        Me.GroupBox1.Controls.Add(Me.TextBox_StationId1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(369, 214)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Weather Station 1"
        '
        'TextBox_Name1
        '
        Me.TextBox_Name1.Location = New System.Drawing.Point(165, 35)
        Me.TextBox_Name1.Name = "TextBox_Name1"
        Me.TextBox_Name1.Size = New System.Drawing.Size(176, 22)
        Me.TextBox_Name1.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Name"
        '
        'ComboBox_UpdateOption1
        '
        Me.ComboBox_UpdateOption1.FormattingEnabled = True
        Me.ComboBox_UpdateOption1.Location = New System.Drawing.Point(166, 168)
        Me.ComboBox_UpdateOption1.Name = "ComboBox_UpdateOption1"
        Me.ComboBox_UpdateOption1.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox_UpdateOption1.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 174)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Update Option"
        '
        'ComboBox_Group1
        '
        Me.ComboBox_Group1.FormattingEnabled = True
        Me.ComboBox_Group1.Location = New System.Drawing.Point(166, 136)
        Me.ComboBox_Group1.Name = "ComboBox_Group1"
        Me.ComboBox_Group1.Size = New System.Drawing.Size(176, 24)
        Me.ComboBox_Group1.TabIndex = 5
        '
        'TextBox_StnPassword1
        '
        Me.TextBox_StnPassword1.Location = New System.Drawing.Point(166, 102)
        Me.TextBox_StnPassword1.Name = "TextBox_StnPassword1"
        Me.TextBox_StnPassword1.Size = New System.Drawing.Size(176, 22)
        Me.TextBox_StnPassword1.TabIndex = 4
        '
        'TextBox_StationId1
        '
        Me.TextBox_StationId1.Location = New System.Drawing.Point(166, 66)
        Me.TextBox_StationId1.Name = "TextBox_StationId1"
        Me.TextBox_StationId1.Size = New System.Drawing.Size(176, 22)
        Me.TextBox_StationId1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Connected Group"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Station Password"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Station ID"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox_Name2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ComboBox_UpdateOption2)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Group2)
        Me.GroupBox2.Controls.Add(Me.TextBox_StnPassword2)
        Me.GroupBox2.Controls.Add(Me.TextBox_StationId2)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(395, 20)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(369, 214)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Weather Station 2"
        '
        'TextBox_Name2
        '
        Me.TextBox_Name2.Location = New System.Drawing.Point(165, 35)
        Me.TextBox_Name2.Name = "TextBox_Name2"
        Me.TextBox_Name2.Size = New System.Drawing.Size(176, 22)
        Me.TextBox_Name2.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Name"
        '
        'ComboBox_UpdateOption2
        '
        Me.ComboBox_UpdateOption2.FormattingEnabled = True
        Me.ComboBox_UpdateOption2.Location = New System.Drawing.Point(166, 168)
        Me.ComboBox_UpdateOption2.Name = "ComboBox_UpdateOption2"
        Me.ComboBox_UpdateOption2.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox_UpdateOption2.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Update Option"
        '
        'ComboBox_Group2
        '
        Me.ComboBox_Group2.FormattingEnabled = True
        Me.ComboBox_Group2.Location = New System.Drawing.Point(166, 136)
        Me.ComboBox_Group2.Name = "ComboBox_Group2"
        Me.ComboBox_Group2.Size = New System.Drawing.Size(176, 24)
        Me.ComboBox_Group2.TabIndex = 5
        '
        'TextBox_StnPassword2
        '
        Me.TextBox_StnPassword2.Location = New System.Drawing.Point(166, 102)
        Me.TextBox_StnPassword2.Name = "TextBox_StnPassword2"
        Me.TextBox_StnPassword2.Size = New System.Drawing.Size(176, 22)
        Me.TextBox_StnPassword2.TabIndex = 4
        '
        'TextBox_StationId2
        '
        Me.TextBox_StationId2.Location = New System.Drawing.Point(166, 66)
        Me.TextBox_StationId2.Name = "TextBox_StationId2"
        Me.TextBox_StationId2.Size = New System.Drawing.Size(176, 22)
        Me.TextBox_StationId2.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 140)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(113, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Connected Group"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 105)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 16)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Station Password"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Station ID"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox_Name3)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.ComboBox_UpdateOption3)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.ComboBox_Group3)
        Me.GroupBox3.Controls.Add(Me.TextBox_StnPassword3)
        Me.GroupBox3.Controls.Add(Me.TextBox_StationId3)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(20, 240)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(369, 214)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Weather Station 3"
        '
        'TextBox_Name3
        '
        Me.TextBox_Name3.Location = New System.Drawing.Point(165, 35)
        Me.TextBox_Name3.Name = "TextBox_Name3"
        Me.TextBox_Name3.Size = New System.Drawing.Size(176, 22)
        Me.TextBox_Name3.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(15, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 16)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Name"
        '
        'ComboBox_UpdateOption3
        '
        Me.ComboBox_UpdateOption3.FormattingEnabled = True
        Me.ComboBox_UpdateOption3.Location = New System.Drawing.Point(166, 168)
        Me.ComboBox_UpdateOption3.Name = "ComboBox_UpdateOption3"
        Me.ComboBox_UpdateOption3.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox_UpdateOption3.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(15, 174)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 16)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Update Option"
        '
        'ComboBox_Group3
        '
        Me.ComboBox_Group3.FormattingEnabled = True
        Me.ComboBox_Group3.Location = New System.Drawing.Point(166, 136)
        Me.ComboBox_Group3.Name = "ComboBox_Group3"
        Me.ComboBox_Group3.Size = New System.Drawing.Size(176, 24)
        Me.ComboBox_Group3.TabIndex = 5
        '
        'TextBox_StnPassword3
        '
        Me.TextBox_StnPassword3.Location = New System.Drawing.Point(166, 102)
        Me.TextBox_StnPassword3.Name = "TextBox_StnPassword3"
        Me.TextBox_StnPassword3.Size = New System.Drawing.Size(176, 22)
        Me.TextBox_StnPassword3.TabIndex = 4
        '
        'TextBox_StationId3
        '
        Me.TextBox_StationId3.Location = New System.Drawing.Point(166, 66)
        Me.TextBox_StationId3.Name = "TextBox_StationId3"
        Me.TextBox_StationId3.Size = New System.Drawing.Size(176, 22)
        Me.TextBox_StationId3.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 140)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 16)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Connected Group"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 105)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 16)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Station Password"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 69)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 16)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Station ID"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox_Name4)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.ComboBox_UpdateOption4)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.ComboBox_Group4)
        Me.GroupBox4.Controls.Add(Me.TextBox_StnPassword4)
        Me.GroupBox4.Controls.Add(Me.TextBox_StationId4)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(396, 240)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(369, 214)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Weather Station 4"
        '
        'TextBox_Name4
        '
        Me.TextBox_Name4.Location = New System.Drawing.Point(165, 35)
        Me.TextBox_Name4.Name = "TextBox_Name4"
        Me.TextBox_Name4.Size = New System.Drawing.Size(176, 22)
        Me.TextBox_Name4.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(15, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 16)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Name"
        '
        'ComboBox_UpdateOption4
        '
        Me.ComboBox_UpdateOption4.FormattingEnabled = True
        Me.ComboBox_UpdateOption4.Location = New System.Drawing.Point(166, 168)
        Me.ComboBox_UpdateOption4.Name = "ComboBox_UpdateOption4"
        Me.ComboBox_UpdateOption4.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox_UpdateOption4.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(15, 174)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 16)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Update Option"
        '
        'ComboBox_Group4
        '
        Me.ComboBox_Group4.FormattingEnabled = True
        Me.ComboBox_Group4.Location = New System.Drawing.Point(166, 136)
        Me.ComboBox_Group4.Name = "ComboBox_Group4"
        Me.ComboBox_Group4.Size = New System.Drawing.Size(176, 24)
        Me.ComboBox_Group4.TabIndex = 5
        '
        'TextBox_StnPassword4
        '
        Me.TextBox_StnPassword4.Location = New System.Drawing.Point(166, 102)
        Me.TextBox_StnPassword4.Name = "TextBox_StnPassword4"
        Me.TextBox_StnPassword4.Size = New System.Drawing.Size(176, 22)
        Me.TextBox_StnPassword4.TabIndex = 4
        '
        'TextBox_StationId4
        '
        Me.TextBox_StationId4.Location = New System.Drawing.Point(166, 66)
        Me.TextBox_StationId4.Name = "TextBox_StationId4"
        Me.TextBox_StationId4.Size = New System.Drawing.Size(176, 22)
        Me.TextBox_StationId4.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(16, 140)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(113, 16)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Connected Group"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(16, 105)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(112, 16)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Station Password"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(16, 69)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 16)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Station ID"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(334, 471)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(121, 29)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Weather_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(776, 512)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Weather_Frm"
        Me.Text = "Weather Station Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_Group1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_StnPassword1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_StationId1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_UpdateOption1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Name1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Name2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_UpdateOption2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Group2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_StnPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_StationId2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Name3 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_UpdateOption3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Group3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_StnPassword3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_StationId3 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Name4 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_UpdateOption4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Group4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_StnPassword4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_StationId4 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
