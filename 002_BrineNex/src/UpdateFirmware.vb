''' <summary>
''' Firmware update. Button2 loads the firmware text file into Main.ProgramString, line 1 of the
''' file at index 1, in the layout Main's header and block timers read; Button1 starts
''' Main.UpdateFirmwareRun. Those timers move ProgressBar1 (pages), ProgressBarLow (bytes of a
''' page, up to 1024) and Label2 (pages left, S before the start).
''' </summary>
Public Class UpdateFirmware

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Lines() As String
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Lines = System.IO.File.ReadAllLines(OpenFileDialog1.FileName)
            ReDim Main.ProgramString(Lines.Length)
            For i As Integer = 0 To Lines.Length - 1
                Main.ProgramString(i + 1) = Lines(i)
            Next
            Me.Text = "Update Firmware - " & OpenFileDialog1.SafeFileName
            Button1.Enabled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Main.UpdateFirmwareRun()
    End Sub

    ''' <summary>
    ''' Main turns View and Tools off while this form is open; closing it gives them back.
    ''' </summary>
    Private Sub UpdateFirmware_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.ViewMenu.Enabled = True
        Main.ToolsMenu.Enabled = True
        Main.UpdateFirmwareToolStripMenuItem1.Checked = False
        Main.FirmwareUpdateFlg = False
    End Sub
End Class
