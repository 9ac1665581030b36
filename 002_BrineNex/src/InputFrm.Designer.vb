<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputFrm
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
        Me.ReadBtn = New System.Windows.Forms.Button()
        Me.WriteBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ReadBtn
        '
        Me.ReadBtn.Location = New System.Drawing.Point(12, 460)
        Me.ReadBtn.Name = "ReadBtn"
        Me.ReadBtn.Size = New System.Drawing.Size(75, 25)
        Me.ReadBtn.TabIndex = 0
        Me.ReadBtn.Text = "Read"
        Me.ReadBtn.UseVisualStyleBackColor = True
        '
        'WriteBtn
        '
        Me.WriteBtn.Location = New System.Drawing.Point(100, 460)
        Me.WriteBtn.Name = "WriteBtn"
        Me.WriteBtn.Size = New System.Drawing.Size(75, 25)
        Me.WriteBtn.TabIndex = 1
        Me.WriteBtn.Text = "Write"
        Me.WriteBtn.UseVisualStyleBackColor = True
        '
        'InputFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(350, 497)
        Me.Controls.Add(Me.ReadBtn)
        Me.Controls.Add(Me.WriteBtn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "InputFrm"
        Me.Text = "Input Settings"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReadBtn As System.Windows.Forms.Button
    Friend WithEvents WriteBtn As System.Windows.Forms.Button
End Class
