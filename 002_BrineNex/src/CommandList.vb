''' <summary>
''' Quick commands: a command number and one value for each of programs 1 to 8 go to this
''' controller or to a group through SendCommand.SendCommandList. Command 7 sets the percentages
''' of programs 1 to 8, as Main sends 100 each after a program write.
''' </summary>
Public Class CommandList
    Dim ProgramBox(7) As NumericUpDown

    Private Sub CommandList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ProgramLabel As Label
        For i As Integer = 0 To 7
            ProgramLabel = New Label()
            ProgramLabel.Text = "Program" & Str(i + 1)
            ProgramLabel.Location = New Point(12, 72 + i * 26)
            ProgramLabel.Size = New Size(80, 20)
            ProgramBox(i) = New NumericUpDown()
            ProgramBox(i).Maximum = 200
            ProgramBox(i).Value = 100
            ProgramBox(i).Location = New Point(100, 70 + i * 26)
            ProgramBox(i).Size = New Size(70, 20)
            Me.Controls.Add(ProgramLabel)
            Me.Controls.Add(ProgramBox(i))
        Next
        GroupCombo.SelectedIndex = 0
    End Sub

    Private Sub CommandList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.CommandListToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' GroupCombo index 0 is this controller and 1 to 4 are groups A to D, the group numbers
    ''' SendCommandList takes. Button1 stays off until SendCommand closes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim CommandBuffer(7) As Byte
        For i As Integer = 0 To 7
            CommandBuffer(i) = ProgramBox(i).Value
        Next
        Button1.Enabled = False
        SendCommand.MdiParent = Main
        SendCommand.Show()
        SendCommand.SendCommandList(CommandBuffer, CommandBox.Value, GroupCombo.SelectedIndex)
    End Sub
End Class
