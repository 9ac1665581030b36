' The controller jobs of GALMEREN (log file, WM readings database, quick commands, controllers
' scan, firmware update) against the controller stand-in, from the program's own start.
Imports System.IO
Imports Xunit
Imports GALMEREN.My

''' <summary>
''' Joins the GALMEREN collection, so these tests run one after another. They share the program's
''' default form instances, the current folder and the pseudo-terminal helpers, so they must not
''' overlap.
''' </summary>
<Collection("GALMEREN")>
Public Class ControllerJobsTests

    Private Shared Function Connect(ByVal u As Ui, ByVal s As StandIn) As Main
        Dim m As Main = u.Start()
        m.OpenPort(s.Line, 9600)
        u.Answer = DialogResult.Yes
        Return m
    End Function

    ''' <summary>
    ''' Pumps messages in 50 ms steps so the program's timers and serial handlers keep running, then
    ''' asserts the condition once more, so a timeout fails the test instead of passing quietly.
    ''' </summary>
    Private Shared Sub WaitUntil(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim t As Date = Now.AddSeconds(seconds)
        While Not done() And Now < t
            Ui.Pump(50)
        End While
        Assert.True(done())
    End Sub

    ' Command 104/3, which the controller logs as "Log on Operator M" and counts in today's record.
    Private Shared Sub Command(ByVal m As Main)
        ' Indexes 0 to 18, all zero except the three set below; MakeSumCheckAndsend gets the
        ' buffer and 16 and sends it through the program's own send path.
        Dim b(18) As Byte
        b(4) = 18 : b(7) = 104 : b(8) = 3
        m.MakeSumCheckAndsend(b, 16)
    End Sub

    ''' <summary>
    ''' Gives slot i a name and its group A letter; an empty letter keeps the slot out of group A,
    ''' which the quick command test relies on.
    ''' </summary>
    Private Shared Sub Named(ByVal m As Main, ByVal i As Integer, ByVal name As String, ByVal groupA As String)
        m.Controller(i) = name : m.GroupA(i) = groupA
    End Sub

    <Fact>
    Public Sub LogFile_ReadShowsTheEventsAndExportWritesThem()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Command(m)
            WaitUntil(Function() s.Logged("cmd 104/3") = 1)
            Ui.Call(m, "LogFileToolStripMenuItem_Click")
            WaitUntil(Function() u.Messages.Contains("Reading Log File Success!"))
            ' The trailing space keeps longer numbers such as 220 out of the count; one log read
            ' must make exactly 27 command 22 requests.
            Assert.Equal(27, s.Logged("cmd 22 "))
            Dim g As DataGridView = MyProject.Forms.LogFile.DataGridView
            Assert.Equal("Log on Operator M", g.Rows(0).Cells(1).Value)
            Assert.Equal("", g.Rows(1).Cells(1).Value)
            Ui.Call(m, "ExportMenu_Click")
            ' Workbook1.csv is a relative name, so it lands in the Ui's fresh working folder and
            ' cannot be left over from another test.
            Assert.StartsWith("SNo.,Events,Time,Date", File.ReadAllText("Workbook1.csv"))
            Assert.Contains("Log on Operator M", File.ReadAllText("Workbook1.csv"))
        End Using
    End Sub

    <Fact>
    Public Sub Database_UpdateAllStoresTodayPerControllerShowsExportsAndAddsNoDuplicate()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Named(m, 3, "Third", "")
            Command(m)
            WaitUntil(Function() s.Logged("cmd 104/3") = 1)
            Ui.Pump(300) ' the acknowledgement
            Dim Today As String = Format(Now, "dd/MM/yyyy")
            Ui.Call(m, "ToolStripButton14_Click")
            ' The update-all runs on timers, so the record of slot 3 is awaited for up to 40
            ' seconds before the job is checked for its end.
            WaitUntil(Function() m.DataBase(3) IsNot Nothing AndAlso m.DataBase(3).Contains(Today), 40)
            WaitUntil(Function() Not MyProject.Forms.SendCommand.UpdateDataBaseTimer.Enabled And Not m.ReadTimer.Enabled)
            ' Split gives one more piece than there are matches: "a Success b Success" yields
            ' three pieces, so 2 means one success each for slots 0 and 3.
            Assert.Equal(2, Split(MyProject.Forms.SendCommand.ResultText.Text, "Success").Length - 1)
            For Each i In {0, 3}
                Assert.StartsWith("?" & Today, m.DataBase(i))
                ' Str puts a space before a non-negative number, so Str(3) gives " 3" and the file
                ' is DB\Address 3.xml; its text must equal the record held in memory.
                Assert.Equal(m.DataBase(i), File.ReadAllText(Ui.Root & "DB\Address" & Str(i) & ".xml"))
            Next
            Dim Stored As String = m.DataBase(3)
            Ui.Call(m, "ControllerScanToolStripMenuItem_Click")
            m.ChangeAddress(3)
            ' ChangeAddress(3) selects slot 3, so ReadDataBase fills the grid from that slot's
            ' stored record.
            MyProject.Forms.DatabaseFrm.ReadDataBase()
            Dim g As DataGridView = MyProject.Forms.DatabaseFrm.DataGridView
            Assert.Equal(Today, g.Rows(0).Cells(0).Value)
            Assert.Equal(1.0, g.Rows(0).Cells(5).Value) ' value 4: the commands the controller executed today
            Assert.Equal(100.0, g.Rows(0).Cells(6).Value) ' value 5: program 1's percentage
            Ui.Call(m, "ExportMenu_Click")
            Assert.Contains(Today, File.ReadAllText("Workbook1.csv"))
            Ui.Call(MyProject.Forms.SendCommand, "Button1_Click")
            Ui.Call(m, "ToolStripButton14_Click")
            ' The second update-all runs until command 26 has been logged eight times over both
            ' runs; the record must then equal the copy taken before, so today is not added twice.
            WaitUntil(Function() s.Logged("cmd 26 ") = 8, 40)
            WaitUntil(Function() Not MyProject.Forms.SendCommand.UpdateDataBaseTimer.Enabled And Not m.ReadTimer.Enabled)
            Assert.Equal(Stored, m.DataBase(3))
        End Using
    End Sub

    <Fact>
    Public Sub QuickCommand_ToGroupSentToEachMemberInTurnAndAcknowledged()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Named(m, 2, "Two", "A") : Named(m, 5, "Five", "A") : Named(m, 6, "Six", "")
            Ui.Call(m, "CommandListToolStripMenuItem_Click")
            Dim f = MyProject.Forms.CommandList
            f.CommandBox.Value = 7
            f.GroupCombo.SelectedIndex = 1
            Ui.Call(f, "Button1_Click")
            WaitUntil(Function() Not MyProject.Forms.SendCommand.SendCommandTimer.Enabled)
            Dim r As String = MyProject.Forms.SendCommand.ResultText.Text
            Assert.Equal(2, Split(r, "Success").Length - 1)
            Assert.Contains("Two", r)
            Assert.Contains("Five", r)
            Assert.DoesNotContain("Failed", r)
            Assert.DoesNotContain("Six", r)
            Assert.DoesNotContain("Default", r)
            Assert.Equal(2, s.Logged("cmd 104/7"))
        End Using
    End Sub

    <Fact>
    Public Sub ControllersScan_CountdownScansEachControllerOnceAndReloadsInterval()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Named(m, 1, "One", "")
            m.SystemSettings(48) = "2"
            m.ControllerRead_Hour = 0 : m.ControllerRead_Minute = 0 : m.ControllerRead_Sec = 0
            ' With setting 48 at "2" and the countdown at zero, one tick starts a scan and reloads
            ' the countdown; the next line expects its hour part to be 8.
            Ui.Call(m, "Sec_Timer_Tick")
            Assert.Equal(8, m.ControllerRead_Hour)
            ' Two scans are expected, one for the Default slot and one for One, and the scan timer
            ' must have stopped.
            WaitUntil(Function() s.Logged("cmd 25 ") = 2 And Not MyProject.Forms.PictureFrm.ScanTimer.Enabled)
            Ui.Pump(500)
            ' A second tick after the reload must start no further scan, so the count of command
            ' 25 stays at 2.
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
            ' The header number is 98 + n, plus l on every line but the first: with n = 3 the
            ' lines start S0101, S0103 and S0104.
            Dim sb As New Text.StringBuilder("S0" & (98 + n + If(l = 1, 0, l)).ToString("000"))
            For k = 1 To 1024
                ' Mod binds tighter than +, so each value is 100 + (k × l) Mod 150, from 100 to
                ' 249; for k = 1024 and l = 3, 3072 Mod 150 = 72 gives " 172".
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
            ' PickFile is set before the dialog opens, because the Ui timer types it into the
            ' dialog on the first tick after the dialog appears.
            u.PickFile = FirmwareFile(3)
            Ui.Call(m, "UpdateFirmwareToolStripMenuItem1_Click")
            ' The menu handler has created the UpdateFirmware form; its dialog is pointed at the
            ' pick folder before Button2 opens it.
            MyProject.Forms.UpdateFirmware.OpenFileDialog1.InitialDirectory = Path.GetDirectoryName(u.PickFile)
            Ui.Call(MyProject.Forms.UpdateFirmware, "Button2_Click")
            ' The upload starts only once ProgramString holds four entries from the three-line
            ' file.
            WaitUntil(Function() m.ProgramString IsNot Nothing AndAlso m.ProgramString.Length = 4)
            Ui.Call(MyProject.Forms.UpdateFirmware, "Button1_Click")
            WaitUntil(Function() u.Messages.Contains("Updated Firmware Successfully!"), 30)
            Assert.Equal(1, s.Logged("DeleteFWW"))
            Assert.Equal(2, s.Logged("bootloader: page"))
            Assert.False(m.MasterProcess)
        End Using
    End Sub

End Class
