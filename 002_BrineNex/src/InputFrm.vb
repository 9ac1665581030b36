''' <summary>
''' Input settings editor: one box for each of InputSettingBuffer(1) to (34). The boxes are
''' made in Load, so UpdateInputSettingBoxes and UpdateBuffer run only once the form is shown.
''' </summary>
Public Class InputFrm
    Dim InputBox(34) As NumericUpDown

    Private Sub InputFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim InputLabel As Label
        ' Two columns of 17: inputs 1 to 17 on the left, 18 to 34 on the right.
        For i As Integer = 1 To 34
            InputLabel = New Label()
            InputLabel.Text = "Input" & Str(i)
            InputLabel.Location = New Point(12 + ((i - 1) \ 17) * 170, 14 + ((i - 1) Mod 17) * 26)
            InputLabel.Size = New Size(70, 20)
            InputBox(i) = New NumericUpDown()
            InputBox(i).Maximum = 232
            InputBox(i).Location = New Point(85 + ((i - 1) \ 17) * 170, 12 + ((i - 1) Mod 17) * 26)
            InputBox(i).Size = New Size(70, 20)
            Me.Controls.Add(InputLabel)
            Me.Controls.Add(InputBox(i))
        Next
        UpdateInputSettingBoxes()
    End Sub

    ''' <summary>
    ''' Main reads and writes through its own menu and toolbar while this form is active, choosing
    ''' the input list by FormNumber 5 or by the form name.
    ''' </summary>
    Private Sub InputFrm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Main.FormNumber = 5
        Main.ReadFromControllerToolStripMenuItem.Enabled = True
        Main.WriteToControllerToolStripMenuItem.Enabled = True
        Main.ToolStripButton7.Enabled = True
        Main.ToolStripButton8.Enabled = True
        Main.ToolStripButton7.ToolTipText = "Read Input Settings"
        Main.ToolStripButton8.ToolTipText = "Write Input Settings"
    End Sub

    Private Sub InputFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.InputListToolStripMenuItem.Checked = False
        Main.ReadFromControllerToolStripMenuItem.Enabled = False
        Main.WriteToControllerToolStripMenuItem.Enabled = False
        Main.ToolStripButton7.Enabled = False
        Main.ToolStripButton8.Enabled = False
        Main.ToolStripButton7.ToolTipText = "None"
        Main.ToolStripButton8.ToolTipText = "None"
    End Sub

    Public Sub UpdateInputSettingBoxes()
        For i As Integer = 1 To 34
            InputBox(i).Value = Main.InputSettingBuffer(i)
        Next
    End Sub

    Public Sub UpdateBuffer()
        For i As Integer = 1 To 34
            Main.InputSettingBuffer(i) = InputBox(i).Value
        Next
    End Sub

    Private Sub ReadBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadBtn.Click
        Main.ReadInputlistClick()
    End Sub

    Private Sub WriteBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteBtn.Click
        Main.WriteInputlistClick()
    End Sub
End Class
