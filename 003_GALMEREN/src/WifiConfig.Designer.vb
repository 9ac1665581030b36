<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WifiConfig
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox_SSID = New System.Windows.Forms.TextBox()
        Me.TextBox_WifiPasskey = New System.Windows.Forms.TextBox()
        Me.TextBox_ServerIP = New System.Windows.Forms.TextBox()
        Me.TextBox_DeviceID = New System.Windows.Forms.TextBox()
        Me.TextBox_Password = New System.Windows.Forms.TextBox()
        Me.Button_Read = New System.Windows.Forms.Button()
        Me.Button_Write = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(34, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Wi-Fi SSID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(34, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Server Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(34, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Device ID"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(34, 196)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Password"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(34, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Wi-Fi Passkey"
        '
        'TextBox_SSID
        '
        Me.TextBox_SSID.Location = New System.Drawing.Point(143, 31)
        Me.TextBox_SSID.Name = "TextBox_SSID"
        Me.TextBox_SSID.Size = New System.Drawing.Size(344, 20)
        Me.TextBox_SSID.TabIndex = 5
        '
        'TextBox_WifiPasskey
        '
        Me.TextBox_WifiPasskey.Location = New System.Drawing.Point(143, 73)
        Me.TextBox_WifiPasskey.Name = "TextBox_WifiPasskey"
        Me.TextBox_WifiPasskey.Size = New System.Drawing.Size(344, 20)
        Me.TextBox_WifiPasskey.TabIndex = 6
        '
        'TextBox_ServerIP
        '
        Me.TextBox_ServerIP.Location = New System.Drawing.Point(143, 109)
        Me.TextBox_ServerIP.Name = "TextBox_ServerIP"
        Me.TextBox_ServerIP.Size = New System.Drawing.Size(344, 20)
        Me.TextBox_ServerIP.TabIndex = 7
        '
        'TextBox_DeviceID
        '
        Me.TextBox_DeviceID.Location = New System.Drawing.Point(143, 153)
        Me.TextBox_DeviceID.Name = "TextBox_DeviceID"
        Me.TextBox_DeviceID.Size = New System.Drawing.Size(187, 20)
        Me.TextBox_DeviceID.TabIndex = 8
        '
        'TextBox_Password
        '
        Me.TextBox_Password.Location = New System.Drawing.Point(143, 196)
        Me.TextBox_Password.Name = "TextBox_Password"
        Me.TextBox_Password.Size = New System.Drawing.Size(187, 20)
        Me.TextBox_Password.TabIndex = 9
        '
        'Button_Read
        '
        Me.Button_Read.Location = New System.Drawing.Point(38, 245)
        Me.Button_Read.Name = "Button_Read"
        Me.Button_Read.Size = New System.Drawing.Size(105, 26)
        Me.Button_Read.TabIndex = 10
        Me.Button_Read.Text = "Read"
        Me.Button_Read.UseVisualStyleBackColor = True
        '
        'Button_Write
        '
        Me.Button_Write.Location = New System.Drawing.Point(395, 245)
        Me.Button_Write.Name = "Button_Write"
        Me.Button_Write.Size = New System.Drawing.Size(105, 26)
        Me.Button_Write.TabIndex = 11
        Me.Button_Write.Text = "Write"
        Me.Button_Write.UseVisualStyleBackColor = True
        '
        'WifiConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(523, 281)
        Me.Controls.Add(Me.Button_Write)
        Me.Controls.Add(Me.Button_Read)
        Me.Controls.Add(Me.TextBox_Password)
        Me.Controls.Add(Me.TextBox_DeviceID)
        Me.Controls.Add(Me.TextBox_ServerIP)
        Me.Controls.Add(Me.TextBox_WifiPasskey)
        Me.Controls.Add(Me.TextBox_SSID)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "WifiConfig"
        Me.Text = "WifiConfig"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_SSID As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_WifiPasskey As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_ServerIP As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_DeviceID As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Password As System.Windows.Forms.TextBox
    Friend WithEvents Button_Read As System.Windows.Forms.Button
    Friend WithEvents Button_Write As System.Windows.Forms.Button
End Class
