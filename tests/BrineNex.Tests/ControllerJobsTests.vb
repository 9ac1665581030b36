' The controller jobs of BrineNex (log file, WM readings database, quick commands, controllers
' scan, firmware update) against the controller stand-in, from the program's own start, and the
' rules those jobs rest on.
Imports System.IO
Imports Xunit
Imports BrineNex.My

<Collection("BrineNex")>
Public Class ControllerJobsTests

    ''' <summary>
    ''' Answer is set only after the port is open, so the Yes applies to questions asked from here
    ''' on, not to start-up or to opening the line.
    ''' </summary>
    Private Shared Function Connect(ByVal u As Ui, ByVal s As StandIn) As Main
        Dim m As Main = u.Start()
        m.OpenPort(s.Line, 9600)
        u.Answer = DialogResult.Yes
        Return m
    End Function

    ''' <summary>
    ''' Pumps the UI in 50 ms steps until done is true or the deadline passes, then asserts done
    ''' once more, so a timeout fails the test instead of returning quietly.
    ''' </summary>
    Private Shared Sub WaitUntil(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim t As Date = Now.AddSeconds(seconds)
        While Not done() And Now < t
            Ui.Pump(50)
        End While
        Assert.True(done())
    End Sub

    ''' <summary>
    ''' The last test relies on a controller with an empty name never being taken into its group.
    ''' </summary>
    Private Shared Sub Named(ByVal m As Main, ByVal i As Integer, ByVal name As String, ByVal groupA As String)
        m.Controller(i) = name : m.GroupA(i) = groupA
    End Sub

    <Fact>
    Public Sub LogFile_ReadShowsTheEventsAndExportWritesThem()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            m.CommandSet(3, New Byte(7) {}) ' logged by the controller as "Log on Operator M"
            WaitUntil(Function() s.Logged("cmd 104/3") = 1)
            Ui.Call(m, "LogFileToolStripMenuItem_Click")
            WaitUntil(Function() u.Messages.Contains("Reading Log File Success!"))
            Assert.Equal(27, s.Logged("cmd 22 "))
            Dim g As DataGridView = MyProject.Forms.LogFile.DataGridView
            Assert.Equal("Log on Operator M", g.Rows(0).Cells(1).Value)
            Assert.Equal("", g.Rows(1).Cells(1).Value)
            Ui.Call(m, "ExportMenu_Click")
            Assert.StartsWith("SNo.,Events,Time,Date", File.ReadAllText("Workbook1.csv"))
            Assert.Contains("Log on Operator M", File.ReadAllText("Workbook1.csv"))
        End Using
    End Sub

    <Fact>
    Public Sub Database_UpdateAllStoresTodayPerControllerShowsExportsAndAddsNoDuplicate()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Named(m, 3, "Third", "")
            m.CommandSet(3, New Byte(7) {})
            WaitUntil(Function() s.Logged("cmd 104/3") = 1)
            Ui.Pump(300) ' the acknowledgement
            Dim Today As String = Format(Now, "dd/MM/yyyy")
            Ui.Call(m, "ToolStripButton14_Click")
            WaitUntil(Function() m.DataBase(3) IsNot Nothing AndAlso m.DataBase(3).Contains(Today), 40)
            ' Both timers must have stopped before results are read, so no late reply can still
            ' change them.
            WaitUntil(Function() Not MyProject.Forms.SendCommand.UpdateDataBaseTimer.Enabled And Not m.ReadTimer.Enabled)
            ' Splitting on "Success" gives one part more than it has occurrences: two, one for
            ' each controller checked below, 0 and 3.
            Assert.Equal(2, Split(MyProject.Forms.SendCommand.ResultText.Text, "Success").Length - 1)
            For Each i In {0, 3}
                Assert.StartsWith("?" & Today, m.DataBase(i))
                ' Str puts a space before a non-negative number, so controller 3's file is
                ' "DB\Address 3.xml", the same form a later test reads as "Address 7.xml".
                Assert.Equal(m.DataBase(i), File.ReadAllText(Ui.Root & "DB\Address" & Str(i) & ".xml"))
            Next
            Dim Stored As String = m.DataBase(3)
            Ui.Call(m, "ToolStripMenuItem1_Click")
            m.ChangeAddress(3)
            MyProject.Forms.DatabaseFrm.ReadDataBase()
            Dim g As DataGridView = MyProject.Forms.DatabaseFrm.DataGridView
            Assert.Equal(Today, g.Rows(0).Cells(0).Value)
            Assert.Equal(1.0, g.Rows(0).Cells(5).Value) ' value 4: the commands the controller executed today
            Assert.Equal(100.0, g.Rows(0).Cells(6).Value) ' value 5: program 1's percentage
            Ui.Call(m, "ExportMenu_Click")
            Assert.Contains(Today, File.ReadAllText("Workbook1.csv"))
            Ui.Call(MyProject.Forms.SendCommand, "Button1_Click")
            Ui.Call(m, "ToolStripButton14_Click")
            WaitUntil(Function() s.Logged("cmd 26 ") = 8, 40)
            WaitUntil(Function() Not MyProject.Forms.SendCommand.UpdateDataBaseTimer.Enabled And Not m.ReadTimer.Enabled)
            ' Today's record was already stored, so the second update must leave the string as it
            ' was kept above.
            Assert.Equal(Stored, m.DataBase(3))
        End Using
    End Sub

    <Fact>
    Public Sub QuickCommand_ToGroupSentToEachMemberAndAcknowledged()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            ' Two and Five share group A while Six has none, so only two commands are expected.
            Named(m, 2, "Two", "A") : Named(m, 5, "Five", "A") : Named(m, 6, "Six", "")
            Ui.Call(m, "CommandListToolStripMenuItem_Click")
            Dim f = MyProject.Forms.CommandList
            f.CommandBox.Value = 7
            f.GroupCombo.SelectedIndex = 1
            Ui.Call(f, "Button1_Click")
            WaitUntil(Function() MyProject.Forms.SendCommand.ResultText.Text.Contains("Section End"))
            Dim r As String = MyProject.Forms.SendCommand.ResultText.Text
            Assert.Contains("Command sent to Two.", r)
            Assert.Contains("Command sent to Five.", r)
            Assert.DoesNotContain("Error", r)
            Assert.DoesNotContain("Six", r)
            Assert.DoesNotContain("Default", r)
            Assert.Equal(2, s.Logged("cmd 104/7"))
        End Using
    End Sub

    <Fact>
    Public Sub PinList_SendToGroupAcknowledged()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Named(m, 4, "Four", "A")
            m.PasswordList1(0) = 12 : m.PasswordList2(0) = 34
            Ui.Call(m, "PasswordListToolStripMenuItem_Click")
            MyProject.Forms.PasswordListFrm.ComboBox1.SelectedIndex = 0 ' group A
            Ui.Call(MyProject.Forms.PasswordListFrm, "Button2_Click")
            WaitUntil(Function() MyProject.Forms.SendCommand.ResultText.Text.Contains("Section End"))
            Assert.DoesNotContain("Error", MyProject.Forms.SendCommand.ResultText.Text)
            Assert.Contains("Command sent to Four.", MyProject.Forms.SendCommand.ResultText.Text)
            Assert.Equal(1, s.Logged("cmd 28 len"))
        End Using
    End Sub

    <Fact>
    Public Sub ControllersScan_CountdownScansEachControllerOnceAndReloadsInterval()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Named(m, 1, "One", "")
            ' With setting 48 at "2" and the countdown at zero, one tick is expected to start a
            ' scan and reload the countdown with its hour at 8.
            m.SystemSettings(48) = "2"
            m.ControllerRead_Hour = 0 : m.ControllerRead_Minute = 0 : m.ControllerRead_Sec = 0
            Ui.Call(m, "Sec_Timer_Tick")
            Assert.Equal(8, m.ControllerRead_Hour)
            WaitUntil(Function() s.Logged("cmd 25 ") = 2 And Not MyProject.Forms.PictureFrm.ScanTimer.Enabled)
            Ui.Pump(500)
            ' A second tick after the scan finds the reloaded countdown, so no further "cmd 25"
            ' frame may follow.
            Ui.Call(m, "Sec_Timer_Tick")
            Ui.Pump(1000)
            Assert.Equal(2, s.Logged("cmd 25 "))
            Dim g As DataGridView = MyProject.Forms.PictureFrm.DataGridView1
            For r = 0 To 1
                Assert.StartsWith("Scanned", g.Rows(r).Cells(3).Value)
                Assert.StartsWith(" 0 0 0", g.Rows(r).Cells(4).Value)
            Next
        End Using
    End Sub

    ''' <summary>A firmware file of n lines: 2-character prefix, header field, then 1024 fields of v + 100.</summary>
    Private Shared Function FirmwareFile(ByVal n As Integer) As String
        Dim Lines As New List(Of String)
        For l = 1 To n
            ' The header is 98 + n on the first line and 98 + n + l after it, so a 3-line file has
            ' headers 101, 103 and 104.
            Dim sb As New Text.StringBuilder("S0" & (98 + n + If(l = 1, 0, l)).ToString("000"))
            For k = 1 To 1024
                ' Mod binds tighter than +, so each field is 100 + (k × l) Mod 150, between 100
                ' and 249; for l = 2 and k = 80 it is "110".
                sb.Append(" " & (100 + (k * l) Mod 150).ToString("000"))
            Next
            Lines.Add(sb.ToString())
        Next
        ' Under a name the dialog's filter hides, in a folder of its own (see JobsTests' image pick).
        Dim p As String = Path.Combine(Directory.CreateDirectory("pick").FullName, "fw.dat")
        File.WriteAllLines(p, Lines)
        Return p
    End Function

    <Fact>
    Public Sub UpdateFirmware_UploadsEveryPageUntilSuccess()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            u.PickFile = FirmwareFile(3)
            Ui.Call(m, "UpdateFirmwareToolStripMenuItem1_Click")
            MyProject.Forms.UpdateFirmware.OpenFileDialog1.InitialDirectory = Path.GetDirectoryName(u.PickFile)
            Ui.Call(MyProject.Forms.UpdateFirmware, "Button2_Click")
            ' ProgramString keeps slot 0 empty and one entry per file line, as the later firmware
            ' test builds it, so the 3-line file gives length 4.
            WaitUntil(Function() m.ProgramString IsNot Nothing AndAlso m.ProgramString.Length = 4)
            Ui.Call(MyProject.Forms.UpdateFirmware, "Button1_Click")
            WaitUntil(Function() u.Messages.Contains("Updated Firmware Successfully!"), 30)
            Assert.Equal(1, s.Logged("DeleteFWW"))
            Assert.Equal(2, s.Logged("bootloader: page"))
            Assert.False(m.MasterProcess)
        End Using
    End Sub

    Private Shared Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        ' Finds the instance field whether public or not; a name that doesn't exist leaves f
        ' Nothing and the next line throws.
        Dim f = target.GetType().GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
        ' Convert.ChangeType turns the Integer argument into the field's own type.
        f.SetValue(target, Convert.ChangeType(value, f.FieldType))
    End Sub

    <Fact>
    Public Sub DatabaseRecords_OnlyValidOnesNewerThanTheLastStoredAreAdded_OnceEach()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            ' Controller order: newest first. The last stored day is 15/06/25.
            Dim Dates(,) As Integer = {{2, 1, 26}, {1, 1, 26}, {31, 12, 25}, {40, 12, 25}, {1, 13, 25}, {15, 6, 25}, {16, 5, 25}}
            For r = 0 To 6
                For k = 0 To 2 : m.DataBaseBuffer(48 * r + k) = Dates(r, k) : Next
                ' Each row's values are its own number, so the expected string tells the records
                ' apart: row r shows as 100 + r.
                For k = 3 To 47 : m.DataBaseBuffer(48 * r + k) = r : Next
            Next
            m.LastDataDatabase(7) = "15/06/2025" : m.DataBase(7) = ""
            Ui.Call(m, "UpdateDatabaseMain", 7)
            ' Appended oldest first: row 2 (31/12/2025, 102), row 1 (01/01/2026, 101), row 0
            ' (02/01/2026, 100), each with 45 values.
            Dim Added As String = "?31/12/2025" & String.Concat(Enumerable.Repeat(" 102", 45)) & "?01/01/2026" & String.Concat(Enumerable.Repeat(" 101", 45)) & "?02/01/2026" & String.Concat(Enumerable.Repeat(" 100", 45))
            Assert.Equal(Added, m.DataBase(7))
            Assert.Equal("02/01/2026", m.LastDataDatabase(7))
            ' Run again on the same buffer, nothing newer than 02/01/2026 remains, so the file
            ' keeps exactly three records.
            Ui.Call(m, "UpdateDatabaseMain", 7)
            Assert.Equal(Added, File.ReadAllText(Ui.Root & "DB\Address 7.xml"))
        End Using
    End Sub

    <Fact>
    Public Sub LogFile_NewestRecordsFirstThenTheOlderPartWhenWrapped()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "LogFileToolStripMenuItem_Click") ' the read question is answered No
            Dim f = MyProject.Forms.LogFile, b = f.LogFileBuffer
            ' Records [day, month, hour, minute, verb, sub]; the pointer (bytes 0, 1) names record 4.
            Dim Rec = Sub(i As Integer, verb As Byte, hour As Byte) Array.Copy(New Byte() {1, 2, hour, 5, verb, 1}, 0, b, i * 6, 6)
            Rec(2, 1, 2) : Rec(3, 2, 2) : Rec(4, 13, 2) : Rec(5, 4, 2) : Rec(998, 3, 2) : Rec(999, 14, 14)
            ' Pointer 0/4 is record 4 and byte 2 at 1 marks the buffer wrapped, so the rows are
            ' records 4, 3, 2, then 999, 998 and 5; records with no data give no row.
            b(0) = 0 : b(1) = 4 : b(2) = 1
            f.LoadtoFrame()
            Dim Rows = Function() Enumerable.Range(0, 7).Select(Function(k) CStr(f.DataGridView.Rows(k).Cells(1).Value)).ToArray()
            Assert.Equal({"Power Off", "Program  1 Finished", "Program  1 Started", "Power On", "Paused Programs", "Unpaused Programs", ""}, Rows())
            ' Row 3 is record 999: hour 14, minute 5 show as "02:05PM", day 1 of month 2 as "
            ' February 1".
            Assert.Equal("02:05PM", f.DataGridView.Rows(3).Cells(2).Value)
            Assert.Equal(" February 1", f.DataGridView.Rows(3).Cells(3).Value)
            b(2) = 0
            f.LoadtoFrame()
            Assert.Equal({"Power Off", "Program  1 Finished", "Program  1 Started", "", "", "", ""}, Rows())
            ' Pointer 1/4 is record 260. Pointers with a low byte 0 are found by the month run in the
            ' records below the next high-byte step; a month jump ends that run.
            Array.Clear(b, 0, b.Length) : Rec(259, 1, 2) : Rec(260, 13, 2) : b(0) = 1 : b(1) = 4
            f.LoadtoFrame()
            Assert.Equal("Power Off", Rows()(0))
            Array.Clear(b, 0, b.Length) : b(0) = 1
            For i = 256 To 300 : Rec(i, 1, 2) : Next
            For i = 455 To 460 : Rec(i, 13, 2) : Next
            ' Record 460's month becomes 4, a jump that ends the run, so the newest is 459:
            ' records 455 to 459 (verb 13) lead, then record 300 (verb 1).
            b(460 * 6 + 1) = 4
            f.LoadtoFrame()
            Assert.Equal({"Power Off", "Power Off", "Power Off", "Power Off", "Power Off", "Program  1 Started"}, Rows().Take(6))
            ' Pointer 2/0 is found the same way: record 712 is empty, a month change, so record
            ' 711 is the newest.
            Array.Clear(b, 0, b.Length) : Rec(710, 1, 2) : Rec(711, 13, 2) : b(0) = 2
            f.LoadtoFrame()
            Assert.Equal("Power Off", Rows()(0))
            b(2) = 1 ' wrapped: the older part follows once, from record 999 down to 712
            f.LoadtoFrame()
            Assert.Equal({"Power Off", "Program  1 Started", ""}, Rows().Take(3))
            f.Close() : Ui.Pump(100)
            m.ExportMenu.PerformClick() ' still enabled, with no window open: nothing to export
            Assert.False(File.Exists("Workbook1.csv"))
        End Using
    End Sub

    ' A bootloader stage-3 reply with the given page sum, as the stand-in frames it.
    Private Shared Function Stage3(ByVal sum As Integer) As Byte()
        Dim Q As New List(Of Integer) From {63, 48, 63, 0, 8, 27, 3}
        Q.AddRange((sum.ToString("X4") & "02").Select(Function(c) AscW(c)))
        Dim T As Integer = Q.Sum()
        ' Each value goes out plus 20; the check bytes carry the total T as T \ 200 and T Mod 200,
        ' each plus 20. For sum 258, "010202" adds 293 to the fixed 212, so T = 505 and the check
        ' bytes are 22 and 125.
        Dim W As List(Of Byte) = Q.Select(Function(v) CByte(v + 20)).ToList()
        W.AddRange({CByte(T \ 200 + 20), CByte(T Mod 200 + 20), 254, 254})
        Return W.ToArray()
    End Function

    <Fact>
    Public Sub Firmware_FieldsParsedPageSummedAndResentOnAMismatch()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "UpdateFirmwareToolStripMenuItem1_Click")
            ' Page 2: header field 101 (byte 2), fields 142, 999 (out of range: 255), 100, then the
            ' line ends (missing fields: 255).
            m.ProgramString = {Nothing, "S0101", "S0101 142 999 100", "S0101"}
            m.MasterProcess = True
            For Each v In {"BlockMax", "HeaderCounter", "lastPage"} : SetField(m, v, 3) : Next
            SetField(m, "ResendFlg", 1)
            ' One value per byte, 16-bit wrap: header 2, fields 42, 255 and 0, then 255 for each
            ' of the 1021 missing fields of 1024; 260654 And &HFFFF = 64046.
            Dim Sum As Integer = (2 + 42 + 255 + 0 + 1021 * 255) And &HFFFF
            ' TxSumcheck2 is the high byte and TxSumcheck1 the low byte of the sum sent.
            Dim Sent = Function() Ui.Fetch(m, "TxSumcheck2") * 256 + Ui.Fetch(m, "TxSumcheck1")
            Ui.Call(m, "HeaderSubroutine")
            WaitUntil(Function() Not m.Block_Timer.Enabled)
            Assert.Equal(Sum, Sent())
            ' A reply one below the sent sum is a mismatch, which the test expects to flag and to
            ' answer by sending the same page again.
            Dim f As Byte() = Stage3(Sum - 1)
            Ui.Call(m, "FrameReceived", f, f.Length - 1)
            Assert.Equal(1, CInt(Ui.Fetch(m, "SumCheckError")))
            WaitUntil(Function() Not m.Block_Timer.Enabled And CInt(Ui.Fetch(m, "ResendFlg")) = 0)
            Assert.Equal(2, CInt(Ui.Fetch(m, "HeaderCounter"))) ' the same page again
            Assert.Equal(Sum, Sent())
            f = Stage3(Sum)
            Ui.Call(m, "FrameReceived", f, f.Length - 1)
            WaitUntil(Function() Not m.Block_Timer.Enabled And CInt(Ui.Fetch(m, "ResendFlg")) = 0)
            Assert.Equal(1, CInt(Ui.Fetch(m, "HeaderCounter")))
            Assert.Equal(2, CInt(Ui.Fetch(m, "lastPage")))
            m.MasterProcess = False
        End Using
    End Sub

    <Fact>
    Public Sub SendCommand_GroupTakesNamedMembersOnly_UnansweredRetriedThenError()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            ' Controller 6 has group entries but no name, so it must never count; Eight is the one
            ' named controller.
            Named(m, 6, "", "A") : m.GroupB(6) = "A"
            Named(m, 8, "Eight", "A")
            Dim f = MyProject.Forms.SendCommand
            f.MdiParent = m : f.Show()
            f.SendCommandList(New Byte(7) {}, 7, 2)
            Assert.Equal("There is no controller assigned with this group", f.Text)
            Assert.False(f.SendCommandTimer.Enabled)
            f.SendCommandTimer.Interval = 50
            f.SendCommandList(New Byte(7) {}, 7, 1)
            WaitUntil(Function() f.ResultText.Text.Contains("Section End"))
            Assert.Contains("Sending command to Eight Error!", f.ResultText.Text)
            Assert.Equal(3, Split(f.ResultText.Text, vbLf).Length) ' "Please wait", the one controller, the end
        End Using
    End Sub

End Class
