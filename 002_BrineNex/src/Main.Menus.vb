' Handles the main window's menu commands: Exit closes the form, which runs Main_FormClosing's
' save and port close; Save calls SaveAll; Options shows comsettings as an MDI child; the Windows
' items rearrange or close the MDI children. CreateTextFileOfWiringList turns WiringListBuffers,
' which maps each valve to a station, into a per-station text report, writes it to
' c:\WiringList.txt and opens it in Notepad.
Imports System.IO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ' The File, Options and Windows menu items and the wiring list export of both programs (this file is linked into GALMEREN).

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        SaveAll()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click, ToolStripButton9.Click
        comsettings.MdiParent = Me
        comsettings.Show()
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub CreateTextFileOfWiringList()
        Dim FirstDevice As Boolean
        Dim WL_TextFile As String = ""
        WL_TextFile = "      * Wiring List of " & Controller(Address) & " *" & vbCrLf & vbCrLf

        Dim NewLineCount As Integer = 0

        ' A blank line goes in before stations 9, 18, 27 and so on: the counter reaches 9 at
        ' station 9 and resets to 0, then counts 1 to 9 again up to station 18.
        For StationCount = 1 To 96
            NewLineCount = NewLineCount + 1
            If NewLineCount > 8 Then
                NewLineCount = 0
                WL_TextFile = WL_TextFile & vbCrLf
            End If
            WL_TextFile = WL_TextFile & "Station " & StationCount.ToString("00") & " = "
            For ValveCount = 1 To 96

                ' WiringListBuffers(v) is the station that valve v is wired to, so scanning all 96
                ' valves inverts the map. Valves 3 and 7 set to 12 give "Station 12 = V03, V07",
                ' and a valve holding 0 or more than 96 appears under no station.
                If (WiringListBuffers(ValveCount) = StationCount) Then

                    If (FirstDevice) Then
                        WL_TextFile = WL_TextFile & ", " & "V" & ValveCount.ToString("00")
                    Else
                        WL_TextFile = WL_TextFile & "V" & ValveCount.ToString("00")
                    End If
                    FirstDevice = True
                End If
            Next

            If FirstDevice = False Then
                WL_TextFile = WL_TextFile & "Nothing Connected"
            End If
            ' Reset here so the next station starts without a leading comma.
            FirstDevice = False
            WL_TextFile = WL_TextFile & vbCrLf
        Next


        Dim path As String = "c:\WiringList.txt"
        ' The writer is opened with append False, so each export replaces the previous report.
        Dim Str As StreamWriter
        ' create a writer and open the file
        Str = New StreamWriter(path, False)
        ' write the text
        Str.Write(WL_TextFile)

        Str.Close()
        ' A failure to start Notepad is ignored, because the file is already written.
        Try
            Process.Start("notepad.exe", "c:\WiringList.txt")
        Catch
        End Try

    End Sub

End Class
