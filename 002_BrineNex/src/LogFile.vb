' Shows a controller event log, held in a raw byte buffer, as rows in a four-column grid, and can
' copy those rows into a new Excel workbook. LoadtoFrame reads the big-endian record pointer in
' the first two bytes. When the pointer's low byte is zero it may take a pointer from
' OverflowLogNumberChecking instead. It then walks the 6-byte records downward, handing each
' usable one to CreateCells, which fills the next grid row and formats numbers through
' FormatString and the shared ForStr field. ExportFlg and the Activated, LostFocus and MouseEnter
' handlers keep the main form's menu and toolbar items in step with this form, and ExportExcel
' copies whatever the grid holds, so it follows LoadtoFrame.
Imports Microsoft.Office.Interop

Public Class LogFile
    ''' <summary>
    ''' Set to 0 on load and to 2 after LoadtoFrame. MouseEnter re-enables the export menu only when
    ''' it is 2, so export stays off until a log has been shown.
    ''' </summary>
    Dim ExportFlg As Byte
    ''' <summary>
    ''' Index of the next grid row CreateCells will fill. LoadtoFrame resets it to 0 before each
    ''' rebuild, so it equals the number of rows written so far.
    ''' </summary>
    Dim RowCount As Integer
    ''' <summary>
    ''' Record index chosen by OverflowLogNumberChecking, or 0 when it found none. LoadtoFrame uses
    ''' it only when it is above zero.
    ''' </summary>
    Dim newLogPointer As Integer
    ''' <summary>
    ''' Two-digit text left by FormatString. CreateCells reads it right after each call, because the
    ''' next call overwrites it.
    ''' </summary>
    Dim ForStr As String
    ''' <summary>
    ''' Holds indices 0 to 8000. Bytes 0 and 1 hold the record pointer and byte 2 marks a buffer
    ''' holding more data. Records are 6 bytes each, starting at index times 6, and the highest
    ''' record read is 999, ending at byte 5999. Nothing in this class writes it.
    ''' </summary>
    Public LogFileBuffer(8000) As Byte           'Storage Buffers

    Private Sub LogFile_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Marks this form as the active one on the main form and enables reading from the
        ' controller and export, while open, save and write stay disabled.
        My.Forms.Main.FormNumber = 6
        My.Forms.Main.OpenToolStripMenuItem.Enabled = False
        My.Forms.Main.SaveToolStripMenuItem.Enabled = False
        My.Forms.Main.OpenToolStripButton.Enabled = False
        My.Forms.Main.SaveToolStripButton.Enabled = False
        My.Forms.Main.ReadFromControllerToolStripMenuItem.Enabled = True
        My.Forms.Main.WriteToControllerToolStripMenuItem.Enabled = False
        My.Forms.Main.ToolStripButton7.Enabled = True
        My.Forms.Main.ToolStripButton8.Enabled = False
        My.Forms.Main.ExportMenu.Enabled = True
        My.Forms.Main.ToolStripButton7.ToolTipText = "Read Log file"
    End Sub

    Private Sub LogFile_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Unchecks the main menu entry for this window, then disposes the form, so it cannot be
        ' shown again.
        My.Forms.Main.LogFileToolStripMenuItem.Checked = False
        Me.Dispose()
    End Sub

    Private Sub LogFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Export stays unavailable from MouseEnter until LoadtoFrame sets the flag to 2.
        ExportFlg = 0
        With DataGridView
            .ColumnCount = 4
            ' Starts with 36 blank rows, and the Rows.Add below makes 37. LoadtoFrame sets the
            ' count back to 36 before filling.
            .RowCount = 36

            .Columns(0).Width = 50
            .Columns(1).Width = 365
            .Columns(2).Width = 75
            .Columns(3).Width = 110
            .GridColor = Color.Green
            .ColumnHeadersHeight = 21
            .Rows.Add()
            .RowHeadersVisible = False
        End With
        Me.Left = 0
        Me.Top = 0
    End Sub

    'load the bufer

    Public Sub LoadtoFrame()

        Dim LogVerb As Integer              'to store and process      which all we need
        Dim LogSub As Integer
        Dim Day As Integer
        Dim Month As Integer
        Dim Hour As Integer
        Dim Minute As Integer
        Dim logpntr As Integer
        Dim lgstart As Integer
        Dim i As Integer
        Dim z As Integer
        Rem-- find the top of buffer
        LogVerb = 0
        ' Big-endian record index. For example, bytes 1 and 44 give 1 * 256 + 44 = 300.
        logpntr = (LogFileBuffer(0) * 256) + LogFileBuffer(1)

        lgstart = 0
        ' With the more-data flag set, the downward walk stops at record 2 instead of record 0.
        If LogFileBuffer(2) > 0 Then lgstart = 2 ' log buffer start


        ' Grid rows are refilled from the top on each call.
        RowCount = 0
        ' A low pointer byte of zero sends the pointer search to OverflowLogNumberChecking. Its
        ' result is used only when it found a record.
        If LogFileBuffer(1) = 0 Then
            OverflowLogNumberChecking()
            If newLogPointer > 0 Then
                logpntr = newLogPointer
            End If
        End If
        With DataGridView
            ' Cuts away rows left from an earlier, longer load and blanks the first 36 before
            ' refilling.
            .RowCount = 36
            For i = 0 To 35
                .Rows(i).Cells(0).Value = ""
                .Rows(i).Cells(1).Value = ""
                .Rows(i).Cells(2).Value = ""
                .Rows(i).Cells(3).Value = ""
            Next


            ' A pointer of 0 or 1 takes the Else branch, which walks only from the pointer down to
            ' the start. A larger pointer may also read the upper part of the buffer.
            If logpntr > 1 Then ' this is not the first time using the system
                .RowCount = 36
                'first load the top part of the buffer
                For i = logpntr To lgstart Step -1
                    ' A record holds the day, month, hour, minute, event code and sub value, in
                    ' that order. For example, record 10 starts at byte 60.
                    z = i * 6
                    Day = LogFileBuffer(z) : Month = LogFileBuffer(z + 1) : Hour = LogFileBuffer(z + 2) : Minute = LogFileBuffer(z + 3) : LogVerb = LogFileBuffer(z + 4) : LogSub = LogFileBuffer(z + 5)
                    ' Event codes 60 to 69 are shown as 1. For example, 65 becomes 1.
                    If LogVerb > 59 And LogVerb < 70 Then LogVerb = 1
                    ' Only event codes 1 to 39 make a row. A zero or out-of-range byte is treated
                    ' as an empty slot and skipped.
                    If LogVerb > 0 And LogVerb < 40 Then CreateCells(LogVerb, LogSub, Hour, Minute, Day, Month)
                Next
                'now check or take remaining part of buffer 
                If LogFileBuffer(2) > 0 Then           ' is buffer loaded with more data
                    ' Re-reads the stored pointer, except when the low byte is zero. In that case
                    ' logpntr keeps the value from OverflowLogNumberChecking, or the raw pointer
                    ' if none was found.
                    If LogFileBuffer(1) > 0 Then logpntr = (LogFileBuffer(0) * 256) + LogFileBuffer(1)
                    ' The second walk runs from record 999 down to one past the pointer, so the
                    ' pointer's own record is not shown twice. For example, pointer 300 reads 300
                    ' down to 2 first, then 999 down to 301.
                    logpntr = logpntr + 1
                    For i = 999 To logpntr Step -1
                        z = i * 6
                        Day = LogFileBuffer(z) : Month = LogFileBuffer(z + 1) : Hour = LogFileBuffer(z + 2) : Minute = LogFileBuffer(z + 3) : LogVerb = LogFileBuffer(z + 4) : LogSub = LogFileBuffer(z + 5)
                        If LogVerb > 59 And LogVerb < 70 Then LogVerb = 1
                        If LogVerb > 0 And LogVerb < 40 Then CreateCells(LogVerb, LogSub, Hour, Minute, Day, Month)
                    Next
                End If
            Else
                ' With lgstart at 2 and a pointer of 0 or 1, the start is below the end, so the
                ' Step -1 loop runs no times and the grid stays blank. With lgstart 0 it reads
                ' record 1 then record 0, or only record 0.
                For i = logpntr To lgstart Step -1
                    z = i * 6
                    Day = LogFileBuffer(z) : Month = LogFileBuffer(z + 1) : Hour = LogFileBuffer(z + 2) : Minute = LogFileBuffer(z + 3) : LogVerb = LogFileBuffer(z + 4) : LogSub = LogFileBuffer(z + 5)
                    If LogVerb > 59 And LogVerb < 70 Then LogVerb = 1
                    If LogVerb > 0 And LogVerb < 40 Then CreateCells(LogVerb, LogSub, Hour, Minute, Day, Month)
                Next
            End If
        End With

        ' Enables export and arms ExportFlg, so MouseEnter can enable export again after LostFocus
        ' turns it off.
        My.Forms.Main.ExportMenu.Enabled = True
        ExportFlg = 2
    End Sub

    Private Sub RearrangeBuffer()

    End Sub

    ''' <summary>
    ''' Scans a 56-record window chosen by the high pointer byte: 0 gives records 200 to 255, 1
    ''' gives 455 to 510, and 2 gives 710 to 765. Any other value leaves newLogPointer at 0. Only
    ''' day and month are checked, and K holds the last accepted month.
    ''' </summary>
    Private Sub OverflowLogNumberChecking()
        Dim Day As Integer
        Dim Month As Integer
        Dim bufloc As Integer
        Dim X, Y, Z, K As Integer
        K = 0
        Rem-- find the top of buffer
        newLogPointer = 0
        If LogFileBuffer(0) = 0 Then
            Rem-- High Number Scann
            For X = 200 To 255
                bufloc = X * 6
                Day = LogFileBuffer(bufloc) : Month = LogFileBuffer(bufloc + 1)
                ' An invalid day or month adds 256, which pushes X past 255, so the loop ends
                ' after this record. The record itself then fails the validity test below.
                If Day = 0 Or Day > 31 Then X += 256
                If Month = 0 Or Month > 12 Then X += 256
                ' Any invalid record ends the scan, so the first valid record is always the window
                ' start, and newLogPointer is set to 200 directly. Later records with a month
                ' lower than K are passed over without stopping the scan.
                If Month >= K And Month < 13 And Day < 32 And Day > 0 Then
                    If K = 0 Then
                        K = Month
                        newLogPointer = 200
                    Else
                        ' A month more than one above K stops the scan by setting X to 255, which
                        ' Next carries past the limit. For example, months 3, 3, 4, 6 leave
                        ' newLogPointer at 202.
                        If Month > K + 1 Then
                            X = 255
                        Else
                            K = Month
                            newLogPointer = X
                        End If
                    End If
                End If
            Next
        End If


        If LogFileBuffer(0) = 1 Then
            Rem-- High Number Scann
            For Y = 455 To 510
                bufloc = Y * 6
                Day = LogFileBuffer(bufloc) : Month = LogFileBuffer(bufloc + 1)
                ' Adding 511 moves Y past 510, ending this scan the same way as in the first
                ' window.
                If Day = 0 Or Day > 31 Then Y = Y + 511
                If Month = 0 Or Month > 12 Then Y = Y + 511
                If Month >= K And Month < 13 And Day < 32 And Day > 0 Then
                    If K = 0 Then
                        K = Month
                        newLogPointer = 455
                    Else
                        If Month > K + 1 Then
                            Y = 510
                        Else
                            K = Month
                            newLogPointer = Y
                        End If
                    End If
                End If
            Next
        End If

        If LogFileBuffer(0) = 2 Then
            Rem-- High Number Scann
            For Z = 710 To 765
                bufloc = Z * 6
                Day = LogFileBuffer(bufloc) : Month = LogFileBuffer(bufloc + 1)
                ' Adding 256 takes Z to at least 966, past 765, which ends the scan.
                If Day = 0 Or Day > 31 Then Z = Z + 256
                If Month = 0 Or Month > 12 Then Z = Z + 256
                If Month >= K And Month < 13 And Day < 32 And Day > 0 Then
                    If K = 0 Then
                        K = Month
                        newLogPointer = 710
                    Else
                        If Month > K + 1 Then
                            Z = 765
                        Else
                            K = Month
                            newLogPointer = Z
                        End If
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Writes one grid row at index RowCount from a decoded record, then advances RowCount.
    ''' </summary>
    Private Sub CreateCells(ByVal LogVerb As Integer, ByVal LogSub As Integer, ByVal Hour As Integer, ByVal Minute As Integer, ByVal Day As Integer, ByVal Month As Integer)
        Dim Temp As Integer
        Dim TimeStr As String
        Dim CellStr As String
        Dim Color1 As Color
        CellStr = ""


        Temp = DataGridView.RowCount
        Temp -= 2
        ' Keeps two spare rows ahead. For example, with 36 rows, writing row 35 first grows the
        ' grid to 38.
        If Temp < RowCount Then
            DataGridView.RowCount += 2
        End If

        ' The serial number is one-based, so grid row 0 shows 1.
        DataGridView.Rows(RowCount).Cells(0).Value = RowCount + 1 ' Sno

        Color1 = System.Drawing.Color.Black
        ' Event codes 34 to 39 pass the filter in LoadtoFrame but fall to Case Else, giving an
        ' empty event text in black.
        Select Case LogVerb
            Case 1
                ' Str puts a leading space before a non-negative number, so sub value 5 shows as
                ' "Program  5 Started" with two spaces.
                CellStr = "Program " & Str(LogSub) & " Started"
                Color1 = Color.Green
            Case 2
                CellStr = "Program " & Str(LogSub) & " Finished"
                Color1 = Color.Orange
            Case 3
                CellStr = "Paused Programs"
                Color1 = Color.Violet

            Case 4
                CellStr = "Unpaused Programs"
            Case 5
                CellStr = "Manual Start Program " & Str(LogSub)
            Case 6
                CellStr = "Manual Stop Program " & Str(LogSub)
            Case 7
                CellStr = "High Pressure @ " & Str(LogSub)
                Color1 = Color.Red
            Case 8
                CellStr = "Low Pressure @ " & Str(LogSub)
                Color1 = Color.Red
            Case 9
                CellStr = "Skip Pressure @" & Str(LogSub)
                Color1 = Color.Red
            Case 10
                CellStr = "Over Flow @" & Str(LogSub)
                Color1 = Color.Red
            Case 11
                CellStr = "Flow Skip @" & Str(LogSub)
                Color1 = Color.Red

            Case 12
                CellStr = "Water Meter Error @" & Str(LogSub)
                Color1 = Color.Red

            Case 13
                CellStr = "Power Off"
                Color1 = Color.Red
            Case 14
                CellStr = "Power On"
                Color1 = Color.Blue
            Case 15
                CellStr = "Program Start Switch Activated"
                Color1 = Color.Blue
            Case 16
                CellStr = "Rain-Off switch ON"
                Color1 = Color.Blue

            Case 17
                CellStr = "Moisture Sensor Activated"
            Case 18
                CellStr = "T.W. SHORT !"
                Color1 = Color.Red

            Case 19
                CellStr = "Frost1 Enabled "
                Color1 = Color.Blue

            Case 20
                CellStr = "Frost2 Enabled "
                Color1 = Color.Blue

            Case 21
                CellStr = "Frost1 Disabled"

            Case 22
                CellStr = "Frost2 Disabled"

            Case 23
                CellStr = "Switch-On Data Valve"

            Case 24
                CellStr = "Manual Station Started"
            Case 25
                CellStr = "Manual Station End "
            Case 26
                CellStr = "Modified Program " & Str(LogSub)

            Case 27
                CellStr = "Log on Operator " & Str(LogSub)
                ' A sub value of 0 shows as M instead of a number. The same rule holds for codes
                ' 28 to 33.
                If LogSub = 0 Then
                    CellStr = "Log on Operator M"
                End If

            Case 28
                CellStr = "Remote Pause PIN " & Str(LogSub)
                If LogSub = 0 Then
                    CellStr = "Remote Pause PIN M"
                End If
            Case 29
                CellStr = "Remote Un-Pause PIN " & Str(LogSub)
                If LogSub = 0 Then
                    CellStr = "Remote Un-Pause PIN M"
                End If

            Case 30
                CellStr = "Remote Rain-Off PIN " & Str(LogSub)
                If LogSub = 0 Then
                    CellStr = "Remote Rain-Off PIN M"
                End If

            Case 31
                CellStr = "Remote Rain-On PIN " & Str(LogSub)
                If LogSub = 0 Then
                    CellStr = "Remote Rain-On PIN M"
                End If
            Case 32
                CellStr = "Remote Percentage Change PIN " & Str(LogSub)
                If LogSub = 0 Then
                    CellStr = "Remote Percentage Change PIN M"
                End If
            Case 33
                CellStr = "Remote WiringList Update PIN " & Str(LogSub)
                If LogSub = 0 Then
                    CellStr = "Remote WiringList Update PIN M"
                End If


            Case Else

        End Select

        DataGridView.Rows(RowCount).Cells(1).Value = CellStr
        'Time Row
        Temp = Hour
        ' Converts the 24-hour byte to 12-hour form: hour 0 becomes 12 AM, 12 stays 12 PM, and 15
        ' becomes 3 PM. For example, hour 15 and minute 7 give 03:07PM, with no space before the
        ' suffix.
        TimeStr = "AM"
        If Temp = 12 Then TimeStr = "PM"
        If Temp = 0 Then
            Temp = 12
        End If

        If Temp > 12 Then
            Temp -= 12
            TimeStr = "PM"
        End If
        CellStr = ""
        FormatString(Temp)
        CellStr = ForStr & ":"
        FormatString(Minute)

        DataGridView.Rows(RowCount).Cells(2).Value = CellStr & ForStr & TimeStr

        'Date Row
        If Month = 1 Then CellStr = " January "
        If Month = 2 Then CellStr = " February "
        If Month = 3 Then CellStr = " March "
        If Month = 4 Then CellStr = " April "
        If Month = 5 Then CellStr = " May "
        If Month = 6 Then CellStr = " June "
        If Month = 7 Then CellStr = " July "
        If Month = 8 Then CellStr = " August "
        If Month = 9 Then CellStr = " September "
        If Month = 10 Then CellStr = " October "
        If Month = 11 Then CellStr = " November "
        If Month = 12 Then CellStr = " December "
        ' Gives the month name, then the day with no padding. For example, month 4 and day 9 give
        ' " April 9" with a leading space.
        CellStr = CellStr & Convert.ToString(Day)
        DataGridView.Rows(RowCount).Cells(3).Value = CellStr


        ' The colour chosen by the event code applies to the whole row, including time and date.
        ' Codes without a colour stay black.
        DataGridView.Rows(RowCount).DefaultCellStyle.ForeColor = Color1
        RowCount += 1

    End Sub

    ''' <summary>
    ''' Pads a value below 10 with one leading zero into ForStr. For example, 7 becomes 07 and 12
    ''' stays 12.
    ''' </summary>
    Private Sub FormatString(ByVal data As Integer)

        ForStr = Convert.ToString(data)
        If data < 10 Then
            ForStr = "0" & ForStr
        End If
    End Sub

    ''' <summary>
    ''' Starts a visible Excel instance with a new workbook and writes headers in row 1. It then
    ''' copies each grid row j into sheet row j + 2.
    ''' </summary>
    Public Sub ExportExcel()
        Cursor = Cursors.WaitCursor

        Dim Excel As New Excel.ApplicationClass                  '' create excel object 
        Dim Workbook As Excel.Workbook = Excel.Workbooks.Add()
        Dim HeadStr As String
        Dim startterm As String
        Dim j, terms, x As Integer
        With Excel

            .Visible = True
            .Application.ScreenUpdating = True

            For terms = 0 To 3

                Select Case terms

                    Case 0
                        startterm = "A1"
                        HeadStr = "SNo."
                    Case 1
                        startterm = "B1"
                        HeadStr = "Events"
                    Case 2
                        startterm = "C1"
                        HeadStr = "Time"
                    Case 3
                        startterm = "D1"
                        HeadStr = "Date"
                End Select
                .Range(startterm).Select() : .ActiveCell.FormulaR1C1 = HeadStr

            Next

            .Range("B1").Select()


            .Range("A1").Select()

            ' RowCount includes the blank and spare rows, so empty rows after the last record are
            ' exported too.
            For j = 0 To DataGridView.RowCount - 1

                ' Any error from here jumps to finish, skipping the remaining rows and
                ' SaveWorkspace. The cursor is still restored.
                On Error GoTo finish

                x = j + 2
                ' Column A gets j + 1 computed here, not the grid's serial cell, so blank rows
                ' also receive a number.
                .Range("A" & Format(j + 2, "")).Select() : .ActiveCell.FormulaR1C1 = j + 1

                .Range("B" & Format(x, "")).Select() : .ActiveCell.FormulaR1C1 = DataGridView.Rows(j).Cells(1).Value
                .Range("C" & Format(x, "")).Select() : .ActiveCell.FormulaR1C1 = DataGridView.Rows(j).Cells(2).Value
                .Range("D" & Format(x, "")).Select() : .ActiveCell.FormulaR1C1 = DataGridView.Rows(j).Cells(3).Value
            Next
            .SaveWorkspace()
finish:
        End With
        Cursor = Cursors.Arrow
    End Sub


    Private Sub LogFile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        ' Disables every main-form item this form enables on activation, including export.
        ' MouseEnter later re-enables only export, and only after a load.
        My.Forms.Main.ExportMenu.Enabled = False
        My.Forms.Main.ReadFromControllerToolStripMenuItem.Enabled = False
        My.Forms.Main.ToolStripButton7.Enabled = False
        My.Forms.Main.ToolStripButton7.ToolTipText = "Not Activated"
        My.Forms.Main.OpenToolStripMenuItem.Enabled = False
        My.Forms.Main.SaveToolStripMenuItem.Enabled = False
        My.Forms.Main.OpenToolStripButton.Enabled = False
        My.Forms.Main.SaveToolStripButton.Enabled = False
        My.Forms.Main.ReadFromControllerToolStripMenuItem.Enabled = False
        My.Forms.Main.WriteToControllerToolStripMenuItem.Enabled = False
        My.Forms.Main.ToolStripButton7.Enabled = False
        My.Forms.Main.ToolStripButton8.Enabled = False
        My.Forms.Main.ExportMenu.Enabled = False
    End Sub

    Private Sub LogFile_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        If ExportFlg = 2 Then My.Forms.Main.ExportMenu.Enabled = True
    End Sub

    Private Sub DataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellContentClick

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Rebuilds the grid from the buffer's current contents.
        LoadtoFrame()
    End Sub

End Class
