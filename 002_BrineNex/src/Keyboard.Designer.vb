<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Keyboard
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
        Me.LcdLabel = New System.Windows.Forms.Label()
        Me.Key1 = New System.Windows.Forms.Button()
        Me.Key2 = New System.Windows.Forms.Button()
        Me.Key3 = New System.Windows.Forms.Button()
        Me.Key4 = New System.Windows.Forms.Button()
        Me.Key5 = New System.Windows.Forms.Button()
        Me.Key6 = New System.Windows.Forms.Button()
        Me.Key7 = New System.Windows.Forms.Button()
        Me.Key8 = New System.Windows.Forms.Button()
        Me.Key9 = New System.Windows.Forms.Button()
        Me.KeyStar = New System.Windows.Forms.Button()
        Me.Key0 = New System.Windows.Forms.Button()
        Me.KeyHash = New System.Windows.Forms.Button()
        Me.DisplayTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'LcdLabel
        '
        Me.LcdLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LcdLabel.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LcdLabel.Location = New System.Drawing.Point(12, 12)
        Me.LcdLabel.Name = "LcdLabel"
        Me.LcdLabel.Size = New System.Drawing.Size(224, 52)
        Me.LcdLabel.TabIndex = 0
        Me.LcdLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Key1
        '
        Me.Key1.Location = New System.Drawing.Point(24, 80)
        Me.Key1.Name = "Key1"
        Me.Key1.Size = New System.Drawing.Size(60, 40)
        Me.Key1.TabIndex = 1
        Me.Key1.Tag = "49"
        Me.Key1.Text = "1"
        Me.Key1.UseVisualStyleBackColor = True
        '
        'Key2
        '
        Me.Key2.Location = New System.Drawing.Point(94, 80)
        Me.Key2.Name = "Key2"
        Me.Key2.Size = New System.Drawing.Size(60, 40)
        Me.Key2.TabIndex = 2
        Me.Key2.Tag = "50"
        Me.Key2.Text = "2"
        Me.Key2.UseVisualStyleBackColor = True
        '
        'Key3
        '
        Me.Key3.Location = New System.Drawing.Point(164, 80)
        Me.Key3.Name = "Key3"
        Me.Key3.Size = New System.Drawing.Size(60, 40)
        Me.Key3.TabIndex = 3
        Me.Key3.Tag = "51"
        Me.Key3.Text = "3"
        Me.Key3.UseVisualStyleBackColor = True
        '
        'Key4
        '
        Me.Key4.Location = New System.Drawing.Point(24, 128)
        Me.Key4.Name = "Key4"
        Me.Key4.Size = New System.Drawing.Size(60, 40)
        Me.Key4.TabIndex = 4
        Me.Key4.Tag = "52"
        Me.Key4.Text = "4"
        Me.Key4.UseVisualStyleBackColor = True
        '
        'Key5
        '
        Me.Key5.Location = New System.Drawing.Point(94, 128)
        Me.Key5.Name = "Key5"
        Me.Key5.Size = New System.Drawing.Size(60, 40)
        Me.Key5.TabIndex = 5
        Me.Key5.Tag = "53"
        Me.Key5.Text = "5"
        Me.Key5.UseVisualStyleBackColor = True
        '
        'Key6
        '
        Me.Key6.Location = New System.Drawing.Point(164, 128)
        Me.Key6.Name = "Key6"
        Me.Key6.Size = New System.Drawing.Size(60, 40)
        Me.Key6.TabIndex = 6
        Me.Key6.Tag = "54"
        Me.Key6.Text = "6"
        Me.Key6.UseVisualStyleBackColor = True
        '
        'Key7
        '
        Me.Key7.Location = New System.Drawing.Point(24, 176)
        Me.Key7.Name = "Key7"
        Me.Key7.Size = New System.Drawing.Size(60, 40)
        Me.Key7.TabIndex = 7
        Me.Key7.Tag = "55"
        Me.Key7.Text = "7"
        Me.Key7.UseVisualStyleBackColor = True
        '
        'Key8
        '
        Me.Key8.Location = New System.Drawing.Point(94, 176)
        Me.Key8.Name = "Key8"
        Me.Key8.Size = New System.Drawing.Size(60, 40)
        Me.Key8.TabIndex = 8
        Me.Key8.Tag = "56"
        Me.Key8.Text = "8"
        Me.Key8.UseVisualStyleBackColor = True
        '
        'Key9
        '
        Me.Key9.Location = New System.Drawing.Point(164, 176)
        Me.Key9.Name = "Key9"
        Me.Key9.Size = New System.Drawing.Size(60, 40)
        Me.Key9.TabIndex = 9
        Me.Key9.Tag = "57"
        Me.Key9.Text = "9"
        Me.Key9.UseVisualStyleBackColor = True
        '
        'KeyStar
        '
        Me.KeyStar.Location = New System.Drawing.Point(24, 224)
        Me.KeyStar.Name = "KeyStar"
        Me.KeyStar.Size = New System.Drawing.Size(60, 40)
        Me.KeyStar.TabIndex = 10
        Me.KeyStar.Tag = "42"
        Me.KeyStar.Text = "*"
        Me.KeyStar.UseVisualStyleBackColor = True
        '
        'Key0
        '
        Me.Key0.Location = New System.Drawing.Point(94, 224)
        Me.Key0.Name = "Key0"
        Me.Key0.Size = New System.Drawing.Size(60, 40)
        Me.Key0.TabIndex = 11
        Me.Key0.Tag = "48"
        Me.Key0.Text = "0"
        Me.Key0.UseVisualStyleBackColor = True
        '
        'KeyHash
        '
        Me.KeyHash.Location = New System.Drawing.Point(164, 224)
        Me.KeyHash.Name = "KeyHash"
        Me.KeyHash.Size = New System.Drawing.Size(60, 40)
        Me.KeyHash.TabIndex = 12
        Me.KeyHash.Tag = "35"
        Me.KeyHash.Text = "#"
        Me.KeyHash.UseVisualStyleBackColor = True
        '
        'DisplayTimer
        '
        Me.DisplayTimer.Interval = 1000
        '
        'Keyboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(248, 280)
        Me.Controls.Add(Me.LcdLabel)
        Me.Controls.Add(Me.Key1)
        Me.Controls.Add(Me.Key2)
        Me.Controls.Add(Me.Key3)
        Me.Controls.Add(Me.Key4)
        Me.Controls.Add(Me.Key5)
        Me.Controls.Add(Me.Key6)
        Me.Controls.Add(Me.Key7)
        Me.Controls.Add(Me.Key8)
        Me.Controls.Add(Me.Key9)
        Me.Controls.Add(Me.KeyStar)
        Me.Controls.Add(Me.Key0)
        Me.Controls.Add(Me.KeyHash)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Keyboard"
        Me.Text = "Keypad"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LcdLabel As System.Windows.Forms.Label
    Friend WithEvents Key1 As System.Windows.Forms.Button
    Friend WithEvents Key2 As System.Windows.Forms.Button
    Friend WithEvents Key3 As System.Windows.Forms.Button
    Friend WithEvents Key4 As System.Windows.Forms.Button
    Friend WithEvents Key5 As System.Windows.Forms.Button
    Friend WithEvents Key6 As System.Windows.Forms.Button
    Friend WithEvents Key7 As System.Windows.Forms.Button
    Friend WithEvents Key8 As System.Windows.Forms.Button
    Friend WithEvents Key9 As System.Windows.Forms.Button
    Friend WithEvents KeyStar As System.Windows.Forms.Button
    Friend WithEvents Key0 As System.Windows.Forms.Button
    Friend WithEvents KeyHash As System.Windows.Forms.Button
    Friend WithEvents DisplayTimer As System.Windows.Forms.Timer
End Class
