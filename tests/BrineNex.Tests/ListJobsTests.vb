' The controller jobs of BrineNex against the controller stand-in on a pseudo-terminal, from the
' program's own start: what the program writes, the stand-in keeps, and a read brings it back.
Imports System.IO
Imports Xunit
Imports BrineNex.My

''' <summary>
''' This class is in the same collection as the offline tests, so its runs never overlap with theirs
''' on the shared folder and forms.
''' </summary>
<Collection("BrineNex")>
Public Class ListJobsTests

    ''' <summary>
    ''' The helper starts the program, opens the StandIn's line directly at 9600 baud, and sets
    ''' Answer to Yes before any job starts.
    ''' </summary>
    Private Shared Function Connect(ByVal u As Ui, ByVal s As StandIn) As Main
        Dim m As Main = u.Start()
        m.OpenPort(s.Line, 9600)
        u.Answer = DialogResult.Yes
        Return m
    End Function

    Private Shared Sub WaitFor(ByVal u As Ui, ByVal text As String, Optional ByVal seconds As Integer = 15)
        WaitUntil(Function() u.Messages.Exists(Function(x) x.Contains(text)), seconds)
    End Sub

    ''' <summary>
    ''' The helper polls done every 50 ms until it holds or the deadline passes, then asserts it
    ''' once more, so a timeout fails the test instead of passing.
    ''' </summary>
    Private Shared Sub WaitUntil(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 15)
        Dim t As Date = Now.AddSeconds(seconds)
        While Not done() And Now < t
            Ui.Pump(50)
        End While
        Assert.True(done())
    End Sub

    <Fact>
    Public Sub Keypad_ComsettingsOpensPort_DisplayShownAndKeyReachesController()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = u.Start()
            Ui.Call(m, "OptionsToolStripMenuItem_Click")
            Dim c = MyProject.Forms.comsettings
            CType(Ui.Fetch(c, "cbbCOMPorts"), ComboBox).Text = s.Line
            Ui.Call(c, "btnConnect_Click")
            Assert.True(m.SerialPort1.IsOpen)
            Assert.Equal(s.Line, m.SystemSettings(0))
            Ui.Call(m, "keyboardToolStripMenuItem_Click")
            Dim k = MyProject.Forms.Keyboard
            ' The display text is two 16-character lines joined by CRLF, and it has to arrive from
            ' the controller before a key is pressed.
            WaitUntil(Function() k.LcdLabel.Text = "CONTROLLER      " & vbCrLf & "READY           ")
            Ui.Call(k, "Key_Click", k.Key5, EventArgs.Empty)
            ' Key 5 comes back from the controller as its character code, since '5' is 53.
            WaitUntil(Function() k.LcdLabel.Text.EndsWith("KEY 53          "))
        End Using
    End Sub

    <Fact>
    Public Sub WiringList_WriteThenReadBringsItBack()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Ui.Call(m, "WiringListToolStripMenuItem_Click")
            For v = 1 To 96
                ' The values run from 1 to 20: v = 6 gives 7, and v = 96 gives 96 Mod 20 + 1 = 17,
                ' the two entries checked after the read.
                m.WiringListBuffers(v) = (v Mod 20) + 1
            Next
            m.WriteWiringlistClick()
            WaitFor(u, "Writing Wiring List Success")
            ' Clearing the buffer first means the values asserted can only have come from the
            ' read.
            Array.Clear(m.WiringListBuffers, 0, m.WiringListBuffers.Length)
            m.ReadWiringlistClick()
            WaitFor(u, "Reading Wiring List Success")
            Assert.Equal(7, m.WiringListBuffers(6))
            Assert.Equal(17, m.WiringListBuffers(96))
            ' The on-line reply lists the first 17 wired valves: their lamps turn red.
            Dim lamps() As Label = Ui.Fetch(MyProject.Forms.WiringList, "ValveOnLineLed")
            WaitUntil(Function() lamps(16).BackColor = Color.Red)
            Assert.Equal(Color.LightGray, lamps(17).BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub WiringList_WriteWithPortClosedTimesOut()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            u.Answer = DialogResult.Yes
            Ui.Call(m, "WiringListToolStripMenuItem_Click")
            ' No port is open here, so the write must end in the time-out message with WriteBtn
            ' enabled again.
            Ui.Call(MyProject.Forms.WiringList, "WriteBtn_Click")
            WaitFor(u, "Time-out- Communication Error!")
            Assert.True(MyProject.Forms.WiringList.WriteBtn.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InputList_NoSendsNothing_WriteThenReadBringsItBack()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Ui.Call(m, "InputListToolStripMenuItem_Click")
            Dim f = MyProject.Forms.InputFrm
            Dim boxes() As NumericUpDown = Ui.Fetch(f, "InputBox")
            For i = 1 To 34
                boxes(i).Value = i + 100
            Next
            ' Maximum reads back as 232, and with the frame offset of 20 that makes 252, below the
            ' 253 and 254 frame markers.
            boxes(34).Value = boxes(34).Maximum ' the highest value a frame byte carries
            ' With No the write sends nothing: after 1.5 s the StandIn has logged no command 23.
            u.Answer = DialogResult.No
            Ui.Call(f, "WriteBtn_Click")
            Ui.Pump(1500)
            Assert.Equal(0, s.Logged("cmd 23 "))
            u.Answer = DialogResult.Yes
            Ui.Call(f, "WriteBtn_Click")
            WaitFor(u, "Writing Input List Success")
            ' Zeroing every box first means 101 and 232 can only come back from the read.
            For i = 1 To 34
                boxes(i).Value = 0
            Next
            Ui.Call(f, "ReadBtn_Click")
            WaitFor(u, "Reading Input List Success")
            Assert.Equal(101D, boxes(1).Value)
            Assert.Equal(232D, boxes(34).Value)
        End Using
    End Sub

    <Fact>
    Public Sub ProgramStatus_ReadFillsStatusFrm()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Ui.Call(m, "ProgramStatusToolStripMenuItem_Click")
            Dim f = MyProject.Forms.StatusFrm
            ' The status form is filled from a single command 34 reply, and an unset start time
            ' shows as "-:-:-".
            WaitUntil(Function() f.percentageLabel_1.Text = "100 %")
            Assert.Equal("-:-:-", f.StartLabel_1.Text)
            Assert.Equal(1, s.Logged("cmd 34 "))
        End Using
    End Sub

    <Fact>
    Public Sub PinList_WriteThenReadBringsItBack()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Ui.Call(m, "PasswordListToolStripMenuItem_Click")
            Dim f = MyProject.Forms.PasswordListFrm, g = f.DataGridView1
            g.Item(2, 3).Value = "1234"
            ' Setting Value from code raises no CellEndEdit, so the handler is called by hand for
            ' column 2, row 3.
            Ui.Call(f, "DataGridView1_CellEndEdit", g, New DataGridViewCellEventArgs(2, 3))
            Ui.Call(f, "WriteBtn_Click")
            WaitFor(u, "Writing Password List Success")
            ' Entry 3 is held in both PasswordList1 and PasswordList2; both are zeroed and the
            ' grid is refreshed, so "1234" can only return through the read.
            m.PasswordList1(3) = 0 : m.PasswordList2(3) = 0
            f.UpdateControls()
            Ui.Call(f, "ReadBtn_Click")
            WaitFor(u, "Reading Password List Success")
            Assert.Equal("1234", g.Item(2, 3).Value)
        End Using
    End Sub

    <Fact>
    Public Sub ResetControllerPassword_ReachesControllerAndIsAcknowledged()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Ui.Call(m, "ResetControllerPasswordToolStripMenuItem_Click")
            ' FeedBackNumber reaching 33 shows that the reply to command 33 was taken.
            WaitUntil(Function() CInt(Ui.Fetch(m, "FeedBackNumber")) = 33)
            Assert.Equal(1, s.Logged("cmd 33 len 14 SDS reply 8"))
        End Using
    End Sub

    <Fact>
    Public Sub SwitchingControllers_KeepsEachControllersListsApart()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            ' LastData exists before the start so that switching controllers can save and load
            ' each controller's wiring list file.
            Directory.CreateDirectory(Ui.Root & "LastData")
            File.WriteAllText(Ui.Root & "controller.txt", "Alpha;;;;;;;" & vbCrLf & "Beta;;;;;;;" & vbCrLf)
            Dim m As Main = Connect(u, s)
            Ui.Call(m, "WiringListToolStripMenuItem_Click")
            Dim combo As ComboBox = Ui.Fetch(m, "ControllerCombo")
            combo.DroppedDown = True
            m.WiringListBuffers(5) = 42
            m.WriteWiringlistClick()
            WaitFor(u, "Writing Wiring List Success")
            combo.SelectedIndex = 1
            ' Beta has no saved list, so its entry 5 is 0, and the wiring list window title
            ' follows the selected controller.
            Assert.Equal(0, m.WiringListBuffers(5))
            Assert.EndsWith("Beta", MyProject.Forms.WiringList.Text)
            combo.SelectedIndex = 0
            ' Back on Alpha, the 42 written before the switch returns.
            Assert.Equal(42, m.WiringListBuffers(5))
            Assert.EndsWith("Alpha", MyProject.Forms.WiringList.Text)
        End Using
    End Sub

End Class
