<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SendCommand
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
        Me.components = New System.ComponentModel.Container
        Me.Button1 = New System.Windows.Forms.Button
        Me.SendCommandTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ResultText = New System.Windows.Forms.RichTextBox
        Me.UpdateDataBaseTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(123, 235)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(103, 29)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'SendCommandTimer
        '
        Me.SendCommandTimer.Interval = 200
        '
        'ResultText
        '
        Me.ResultText.AutoWordSelection = True
        Me.ResultText.HideSelection = False
        Me.ResultText.Location = New System.Drawing.Point(10, 13)
        Me.ResultText.Name = "ResultText"
        Me.ResultText.ReadOnly = True
        Me.ResultText.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.ResultText.Size = New System.Drawing.Size(328, 216)
        Me.ResultText.TabIndex = 2
        Me.ResultText.Text = ""
        '
        'UpdateDataBaseTimer
        '
        Me.UpdateDataBaseTimer.Interval = 200
        '
        'SendCommand
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(348, 272)
        Me.Controls.Add(Me.ResultText)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SendCommand"
        Me.Text = "SendCommand"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SendCommandTimer As System.Windows.Forms.Timer
    Friend WithEvents ResultText As System.Windows.Forms.RichTextBox
    Friend WithEvents UpdateDataBaseTimer As System.Windows.Forms.Timer
End Class
