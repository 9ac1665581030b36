Public Class PictureFrm
    ''' <summary>
    ''' Filled by the receive path from a primary scan reply (command &amp;H19): byte 0 is frame byte
    ''' 0 and bytes 1 to 164 are frame bytes 6 to 169. DataLoader then shows them.
    ''' </summary>
    Public ScanData(200) As Byte
    ' The controller index the scan timer asks next, and the address selected before the scan.
    Dim ScanIndex As Integer
    Dim ScanStartAddress As Integer

    Private Sub PictureFrm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Nothing is read, written or exported from this window.
        Main.ReadFromControllerToolStripMenuItem.Enabled = False
        Main.WriteToControllerToolStripMenuItem.Enabled = False
        Main.ToolStripButton7.Enabled = False
        Main.ToolStripButton8.Enabled = False
        Main.ExportMenu.Enabled = False
    End Sub

    Private Sub PictureFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A scan cut short still gives back the controller selected before it.
        If ScanTimer.Enabled Then
            ScanTimer.Stop()
            If Main.Address <> ScanStartAddress Then Main.ChangeAddress(ScanStartAddress)
        End If
        Main.ControllerSettingsToolStripMenuItem.Checked = False
        Me.Dispose()
    End Sub

    Private Sub PictureFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGrid()
        RichTextBox_note.Text = Main.ControllerNotes(Main.Address)
        LoadImg()
    End Sub

    ''' <summary>
    ''' One row per named controller (a name longer than one character, as SendCommand counts
    ''' them); the row's Tag holds the controller index. An empty list still gets one blank row,
    ''' because the callers select a cell in the last row.
    ''' </summary>
    Private Sub LoadGrid()
        Dim i As Integer
        Dim r As Integer
        Dim Groups As String
        DataGridView1.Rows.Clear()
        For i = 0 To 200
            If Main.Controller(i) IsNot Nothing AndAlso Main.Controller(i).Length > 1 Then
                Groups = ""
                If Main.GroupA(i) = "A" Then Groups = Groups & "A "
                If Main.GroupB(i) = "A" Then Groups = Groups & "B "
                If Main.GroupC(i) = "A" Then Groups = Groups & "C "
                If Main.GroupD(i) = "A" Then Groups = Groups & "D "
                r = DataGridView1.Rows.Add(Main.Controller(i), Main.DeviceID(i), Groups, "", "")
                DataGridView1.Rows(r).Tag = i
            End If
        Next
        If DataGridView1.RowCount = 0 Then DataGridView1.Rows.Add()
    End Sub

    ''' <summary>
    ''' The picture is the file AddImageFrm saves for the selected controller; no file leaves the
    ''' box blank. The file is read into memory so that it is not kept locked.
    ''' </summary>
    Public Sub LoadImg()
        Dim FileName As String
        FileName = "c:\SDScontroller\Image\" & Main.Controller(Main.Address) & ".jpg"
        PictureBox1.Image = Nothing
        If System.IO.File.Exists(FileName) Then
            PictureBox1.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(FileName)))
        End If
    End Sub

    Private Sub RichTextBox_note_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox_note.TextChanged
        Main.ControllerNotes(Main.Address) = RichTextBox_note.Text
    End Sub

    ''' <summary>
    ''' Shows a scan reply in the row of controller idx: the time it came and ScanData 1 to 16 as
    ''' raw numbers (their meaning is not known here).
    ''' </summary>
    Public Sub DataLoader(ByVal idx As Integer)
        Dim r, i As Integer
        Dim DataStr As String = ""
        If DataGridView1.RowCount = 0 Then LoadGrid()
        For i = 1 To 16
            DataStr = DataStr & Str(ScanData(i))
        Next
        For r = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(r).Tag IsNot Nothing AndAlso DataGridView1.Rows(r).Tag = idx Then
                DataGridView1.Rows(r).Cells(3).Value = "Scanned " & Format(Now, "HH:mm:ss")
                DataGridView1.Rows(r).Cells(4).Value = DataStr
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts a scan of every named controller: the timer asks one controller per tick. A call
    ''' while a scan runs lets that scan go on.
    ''' </summary>
    Public Sub InitialiseScan()
        If ScanTimer.Enabled Then Exit Sub
        If DataGridView1.RowCount = 0 Then LoadGrid()
        ScanIndex = 0
        ScanStartAddress = Main.Address
        ScanTimer.Start()
    End Sub

    Private Sub ScanTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanTimer.Tick
        Dim r As Integer
        Do While ScanIndex <= 200
            If Main.Controller(ScanIndex) IsNot Nothing AndAlso Main.Controller(ScanIndex).Length > 1 Then Exit Do
            ScanIndex += 1
        Loop
        If ScanIndex > 200 Then
            ' All asked: the controller selected before the scan is selected again.
            ScanTimer.Stop()
            If Main.Address <> ScanStartAddress Then Main.ChangeAddress(ScanStartAddress)
            Exit Sub
        End If
        For r = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(r).Tag IsNot Nothing AndAlso DataGridView1.Rows(r).Tag = ScanIndex Then
                DataGridView1.Rows(r).Cells(3).Value = "Requested " & Format(Now, "HH:mm:ss")
            End If
        Next
        Main.PrimaryScan(ScanIndex)
        ScanIndex += 1
    End Sub

End Class
