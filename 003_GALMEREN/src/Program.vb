Public Class Program
    ''' <summary>
    ''' The selected program, counting from 0; calander edits the header of this program.
    ''' </summary>
    Public CalPrg As Byte
    ''' <summary>
    ''' 1 when program p waters by volume, 0 when by time: a copy of ProgramBuffer(142 + p) made by
    ''' LoadProgramHeader. HydroTimeUpdate reads it.
    ''' </summary>
    Public VolumetricFlg(7) As Byte

    Private Sub Program_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Main.FormNumber = 4
        Main.ReadFromControllerToolStripMenuItem.Enabled = True
        Main.WriteToControllerToolStripMenuItem.Enabled = True
        Main.ToolStripButton7.Enabled = True
        Main.ToolStripButton8.Enabled = True
        Main.ExportMenu.Enabled = False
        Main.ToolStripButton7.ToolTipText = "Read Program List"
        Main.ToolStripButton8.ToolTipText = "Write Program List"
    End Sub

    Private Sub Program_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.ProgramListToolStripMenuItem.Checked = False
        Main.ReadFromControllerToolStripMenuItem.Enabled = False
        Main.WriteToControllerToolStripMenuItem.Enabled = False
        Main.ToolStripButton7.Enabled = False
        Main.ToolStripButton8.Enabled = False
        Me.Dispose()
    End Sub

    Private Sub Program_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim p As Integer
        For p = 1 To 8
            ProgramBox.Items.Add("Program " & Convert.ToString(p))
        Next
        LoadProgramHeader()
        ProgramBox.SelectedIndex = CalPrg
    End Sub

    Private Sub ReadBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadBtn.Click
        Main.ReadProgramlistClick()
    End Sub

    Private Sub WriteBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteBtn.Click
        Main.WriteProgramlistClick()
    End Sub

    Private Sub ProgramBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramBox.SelectedIndexChanged
        If ProgramBox.SelectedIndex < 0 Then Exit Sub
        CalPrg = ProgramBox.SelectedIndex
        HeaderGrid.ClearSelection()
        If HeaderGrid.RowCount > CalPrg Then HeaderGrid.Rows(CalPrg).Selected = True
        LoadWater()
    End Sub

    ''' <summary>
    ''' calander edits the header of program CalPrg in ProgramBuffer. It is shown modeless: it
    ''' disposes itself on closing, which under Mono would leave a modal loop running. When it is
    ''' gone the form shows the result.
    ''' </summary>
    Private Sub HeaderBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeaderBtn.Click
        Dim Editor As New calander
        AddHandler Editor.Disposed, AddressOf Editor_Disposed
        Editor.Show()
    End Sub

    ''' <summary>
    ''' HydroTimeUpdate edits the hydrosector start times and spreads a total over stations for
    ''' every program; it needs VolumetricFlg up to date. Modeless for the same reason as calander.
    ''' </summary>
    Private Sub HydroBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HydroBtn.Click
        Dim Editor As New HydroTimeUpdate
        LoadProgramHeader()
        AddHandler Editor.Disposed, AddressOf Editor_Disposed
        Editor.Show()
    End Sub

    Private Sub Editor_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsDisposed Then Exit Sub
        LoadProgramHeader()
        LoadWater()
    End Sub

    ''' <summary>
    ''' One row per program with its header bytes: starts h/m/s at 4p, 32+4p, 64+4p (an hour over
    ''' 23 is off), week days at 97+p and 106+p (bit 0 Sunday), pumps at 115+p and 124+p (99 off),
    ''' mode 133+p, option 142+p, station delay 151/160+p, pre-wet delay 169/178+p, day option
    ''' 187+p, hydrosector 196+p; the shared hydrosector starts at 204, 208, 212.
    ''' </summary>
    Public Sub LoadProgramHeader()
        Dim Heads() As String = {"Program", "Start 1", "Start 2", "Start 3", "Start 4", "Week 1", "Week 2", "M.Pump", "A.Pump", "Mode", "Option", "Station Delay", "PreWet Delay", "Day Option", "Hydrosector"}
        Dim p, k, v As Integer
        Dim HydroStr As String = "Hydrosector starts:"
        Me.Text = "Program List @ " & Main.Controller(Main.Address)
        With HeaderGrid
            If .ColumnCount = 0 Then
                .ColumnCount = 15
                For k = 0 To 14
                    .Columns(k).HeaderText = Heads(k)
                    .Columns(k).Width = 62
                Next
                .RowCount = 8
            End If
            For p = 0 To 7
                .Rows(p).Cells(0).Value = p + 1
                For k = 0 To 3
                    v = Main.ProgramBuffer(4 * p + k)
                    If v > 23 Then
                        .Rows(p).Cells(1 + k).Value = "Off"
                    Else
                        .Rows(p).Cells(1 + k).Value = Format(v, "00") & ":" & Format(Main.ProgramBuffer(32 + 4 * p + k), "00") & ":" & Format(Main.ProgramBuffer(64 + 4 * p + k), "00")
                    End If
                Next
                .Rows(p).Cells(5).Value = DayString(Main.ProgramBuffer(97 + p))
                .Rows(p).Cells(6).Value = DayString(Main.ProgramBuffer(106 + p))
                .Rows(p).Cells(7).Value = PumpString(Main.ProgramBuffer(115 + p))
                .Rows(p).Cells(8).Value = PumpString(Main.ProgramBuffer(124 + p))
                If Main.ProgramBuffer(133 + p) = 0 Then .Rows(p).Cells(9).Value = "Normal" Else .Rows(p).Cells(9).Value = "Loop"
                VolumetricFlg(p) = Main.ProgramBuffer(142 + p)
                If VolumetricFlg(p) = 0 Then .Rows(p).Cells(10).Value = "Time" Else .Rows(p).Cells(10).Value = "Volumetric"
                .Rows(p).Cells(11).Value = Format(Main.ProgramBuffer(151 + p), "00") & ":" & Format(Main.ProgramBuffer(160 + p), "00")
                .Rows(p).Cells(12).Value = Format(Main.ProgramBuffer(169 + p), "00") & ":" & Format(Main.ProgramBuffer(178 + p), "00")
                Select Case Main.ProgramBuffer(187 + p)
                    Case 0 : .Rows(p).Cells(13).Value = "Standard"
                    Case 1 : .Rows(p).Cells(13).Value = "Odd"
                    Case 2 : .Rows(p).Cells(13).Value = "Even"
                    Case 3 : .Rows(p).Cells(13).Value = "Cyclic"
                    Case Else : .Rows(p).Cells(13).Value = Main.ProgramBuffer(187 + p)
                End Select
                If Main.ProgramBuffer(196 + p) = 1 Then .Rows(p).Cells(14).Value = "Enabled" Else .Rows(p).Cells(14).Value = "Disabled"
            Next
            .ClearSelection()
            .Rows(CalPrg).Selected = True
        End With
        For k = 0 To 3
            v = Main.ProgramBuffer(204 + k)
            If v > 24 Then
                HydroStr = HydroStr & "   Off"
            Else
                HydroStr = HydroStr & "   " & Format(v, "00") & ":" & Format(Main.ProgramBuffer(208 + k), "00") & ":" & Format(Main.ProgramBuffer(212 + k), "00")
            End If
        Next
        HydroLabel.Text = HydroStr
    End Sub

    ' Day letters Sunday to Saturday, "-" where the bit is clear: 5 gives "S-T----".
    Private Function DayString(ByVal v As Integer) As String
        Dim b As Integer
        DayString = ""
        For b = 0 To 6
            If (v And (1 << b)) <> 0 Then DayString = DayString & Mid("SMTWTFS", b + 1, 1) Else DayString = DayString & "-"
        Next
    End Function

    Private Function PumpString(ByVal v As Integer) As String
        If v > 98 Then Return "Off"
        Return Format(v, "00")
    End Function

    ''' <summary>
    ''' Station s of program CalPrg keeps three bytes at 216 + 288 * CalPrg + 3 * (s - 1): hours,
    ''' minutes, seconds, or for a volumetric program the volume split as ÷10000, ÷100 mod 100 and
    ''' mod 100 (as HydroTimeUpdate stores it).
    ''' </summary>
    Public Sub LoadWater()
        Dim s, k As Integer
        With WaterGrid
            If .ColumnCount = 0 Then
                .ColumnCount = 4
                .Columns(0).HeaderText = "Station"
                .Columns(0).ReadOnly = True
                .RowCount = 96
            End If
            If VolumetricFlg(CalPrg) = 0 Then
                .Columns(1).HeaderText = "Hours"
                .Columns(2).HeaderText = "Minutes"
                .Columns(3).HeaderText = "Seconds"
            Else
                .Columns(1).HeaderText = "Vol x10000"
                .Columns(2).HeaderText = "Vol x100"
                .Columns(3).HeaderText = "Vol x1"
            End If
            For s = 1 To 96
                .Rows(s - 1).Cells(0).Value = s
                For k = 0 To 2
                    .Rows(s - 1).Cells(k + 1).Value = Main.ProgramBuffer(216 + 288 * CalPrg + 3 * (s - 1) + k)
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' An edited cell goes back into ProgramBuffer. Each part is 0 to 99, minutes and seconds of a
    ''' timed program 0 to 59; anything else puts the stored value back.
    ''' </summary>
    Private Sub WaterGrid_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles WaterGrid.CellEndEdit
        Dim BufAddress As Integer
        Dim Limit As Integer = 99
        Dim v As Double
        If e.ColumnIndex < 1 Then Exit Sub
        BufAddress = 216 + 288 * CalPrg + 3 * e.RowIndex + e.ColumnIndex - 1
        If VolumetricFlg(CalPrg) = 0 And e.ColumnIndex > 1 Then Limit = 59
        v = Val(WaterGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value & "")
        If v < 0 Or v > Limit Or v <> Int(v) Then
            MsgBox("Value between 0 to " & Convert.ToString(Limit))
        Else
            Main.ProgramBuffer(BufAddress) = v
        End If
        WaterGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Main.ProgramBuffer(BufAddress)
    End Sub

End Class
