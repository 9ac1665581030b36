''' <summary>
''' PIN list editor. Each of the 16 PINs has four digits kept as two halves of 0 to 99:
''' PasswordList1(i) holds the first two digits and PasswordList2(i) the last two. Row 0 is the
''' master PIN, shown as M as the log file shows it; PasswordOperator(i) names the operator.
''' </summary>
Public Class PasswordListFrm

    Private Sub PasswordListFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label4.Text = Main.Controller(Main.Address)
        ComboBox1.SelectedIndex = 0
        UpdateControls()
    End Sub

    Private Sub PasswordListFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.PasswordListToolStripMenuItem.Checked = False
    End Sub

    Public Sub UpdateControls()
        DataGridView1.RowCount = 16
        For i As Integer = 0 To 15
            If i = 0 Then
                DataGridView1.Item(0, i).Value = "M"
            Else
                DataGridView1.Item(0, i).Value = Str(i)
            End If
            DataGridView1.Item(1, i).Value = Main.PasswordOperator(i)
            DataGridView1.Item(2, i).Value = Format(Main.PasswordList1(i), "00") & Format(Main.PasswordList2(i), "00")
        Next
    End Sub

    ''' <summary>
    ''' An edited row goes straight back into the buffers, so Write and the group sends use it.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Dim Pin As String
        Main.PasswordOperator(e.RowIndex) = DataGridView1.Item(1, e.RowIndex).Value
        Pin = Format(Val(DataGridView1.Item(2, e.RowIndex).Value), "0000")
        Main.PasswordList1(e.RowIndex) = Val(Mid(Pin, 1, 2))
        Main.PasswordList2(e.RowIndex) = Val(Mid(Pin, 3, 2))
        DataGridView1.Item(2, e.RowIndex).Value = Pin
    End Sub

    Private Sub ReadBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadBtn.Click
        Main.ReadPasswordlistClick()
    End Sub

    Private Sub WriteBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteBtn.Click
        Main.WritePasswordlistClick()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SendPINlist(0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SendPINlist(ComboBox1.SelectedIndex + 1)
    End Sub

    ''' <summary>
    ''' Group 0 is this controller, 1 to 4 are groups A to D. The buttons stay off until
    ''' SendCommand finishes or closes, which turns them back on.
    ''' </summary>
    Private Sub SendPINlist(ByVal Group As Integer)
        ReadBtn.Enabled = False
        WriteBtn.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        SendCommand.MdiParent = Main
        SendCommand.Show()
        SendCommand.sendPINlist(Group)
    End Sub
End Class
