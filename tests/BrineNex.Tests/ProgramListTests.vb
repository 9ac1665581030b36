' The program list of both programs (this file is linked into GALMEREN.Tests): the Program form and its calendar and hydro-time dialogs edit
' ProgramBuffer; a write to the controller stand-in and a read back bring the same values. A read
' covers ProgramBuffer 0..4095 only (pages 4..22), a write 0..5823, so the values tested lie below
' 4096.
Imports System.Reflection
Imports Xunit

Public Class ProgramListTests

    Private Shared Sub SetField(ByVal m As Object, ByVal name As String, ByVal v As Object)
        ' Public and non-public instance fields are searched, and Convert.ChangeType turns the
        ' value into the field's own type, so an Integer literal can set a narrower numeric field;
        ' the name must match a field of the runtime type.
        Dim f = m.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        f.SetValue(m, Convert.ChangeType(v, f.FieldType))
    End Sub

    Private Shared Sub WaitFor(ByVal u As Ui, ByVal text As String)
        ' Polls for up to 60 seconds, pumping the UI in 50 ms steps so timers and handlers can
        ' run; the Assert after the loop turns a timeout into a failure that names the awaited
        ' text.
        Dim t As Date = Now.AddSeconds(60)
        While Not u.Messages.Exists(Function(x) x.Contains(text)) And Now < t
            Ui.Pump(50)
        End While
        Assert.Contains(u.Messages, Function(x) x.Contains(text))
    End Sub

    ''' <summary>Clicks a Program form button that opens a dialog, then works the dialog.</summary>
    Private Shared Sub WithDialog(ByVal p As Form, ByVal button As String, ByVal name As String, ByVal act As Action(Of Form))
        Ui.Call(p, button)
        ' Single needs exactly one open form with that Name, so the button must have opened the
        ' dialog and no earlier copy may still be open.
        act(Windows.Forms.Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Name = name))
        ' Pumping lets the dialog's close and the Program form's refresh finish before the next
        ' step.
        Ui.Pump(50)
    End Sub

    ''' <summary>Program 2 gets a calendar day, a hydrosector start, an hour spread over stations 7 and 8, and a station time in the grid.</summary>
    Private Shared Function EditProgram2(ByVal m As Main) As Program
        ' Wiring entries 1 and 2 hold stations 7 and 8 for the hour spread over them; they are set
        ' before the Program form is opened.
        m.WiringListBuffers(1) = 7 : m.WiringListBuffers(2) = 8
        Ui.Call(m, "ProgramListToolStripMenuItem_Click")
        Dim p As Program = MyProject.Forms.Program
        ' The list is zero-based, so index 1 is program 2.
        p.ProgramBox.SelectedIndex = 1
        WithDialog(p, "HeaderBtn_Click", "calander", Sub(c)
                                             Ui.Fetch(c, "CheckBox3").Checked = True
                                             Ui.Fetch(c, "CheckBox1").Checked = True
                                             Ui.Fetch(c, "HydrosectorBox").SelectedIndex = 1
                                             Ui.Call(c, "Button1_Click")
                                         End Sub)
        WithDialog(p, "HydroBtn_Click", "HydroTimeUpdate", Sub(h)
                                            Ui.Fetch(h, "CheckBox1").Checked = True
                                            ' 3:15 PM is entered here and checked later as
                                            ' 15:15:00 on HydroLabel.
                                            Ui.Fetch(h, "htxt1").Text = "3"
                                            Ui.Fetch(h, "mtxt1").Text = "15"
                                            Ui.Fetch(h, "aml1").Text = "PM"
                                            Ui.Fetch(h, "ComboBox4").SelectedIndex = 6
                                            Ui.Fetch(h, "ComboBox3").SelectedIndex = 7
                                            Ui.Fetch(h, "HrTxt2").Text = "1"
                                            Ui.Call(h, "Button2_Click")
                                            Ui.Call(h, "Button1_Click")
                                        End Sub)
        ' Setting Value in code does not raise CellEndEdit, so the handler is called directly;
        ' DataGridViewCellEventArgs takes the column (2) first, then the row (4).
        p.WaterGrid.Rows(4).Cells(2).Value = "42"
        Ui.Call(p, "WaterGrid_CellEndEdit", p.WaterGrid, New DataGridViewCellEventArgs(2, 4))
        Return p
    End Function

    Private Shared Sub AssertProgram2(ByVal m As Main, ByVal p As Program)
        ' Row 4, column 2 of WaterGrid lands at ProgramBuffer 517, that is 216 + 288 + 12 + 1.
        Assert.Equal(42, m.ProgramBuffer(216 + 288 + 12 + 1))
        Assert.Equal(5, m.ProgramBuffer(98))
        Assert.Equal(1, m.ProgramBuffer(197))
        ' Both cells hold 15, as 3:15 PM becomes 15:15.
        Assert.Equal({15, 15}, {m.ProgramBuffer(204), m.ProgramBuffer(208)})
        Assert.Equal("S-T----", p.HeaderGrid.Rows(1).Cells(5).Value)
        Assert.Equal("Enabled", p.HeaderGrid.Rows(1).Cells(14).Value)
        Assert.Contains("15:15:00", p.HydroLabel.Text)
        Assert.Equal(42, p.WaterGrid.Rows(4).Cells(2).Value)
        ' Of ProgramBuffer 522..524 only 523 is set, to the 30 that WaterGrid shows in row 7,
        ' while row 4 keeps the 42 typed in.
        Assert.Equal({0, 30, 0}, {m.ProgramBuffer(216 + 288 + 18), m.ProgramBuffer(216 + 288 + 19), m.ProgramBuffer(216 + 288 + 20)})
        Assert.Equal(30, p.WaterGrid.Rows(7).Cells(2).Value)
    End Sub

    <Fact>
    Public Sub ProgramForm_EditsGoToBufferAndShow()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Dim p = EditProgram2(m)
            AssertProgram2(m, p)
            p.WaterGrid.Rows(4).Cells(2).Value = "60"
            Ui.Call(p, "WaterGrid_CellEndEdit", p.WaterGrid, New DataGridViewCellEventArgs(2, 4))
            ' 60 lies outside 0..59, so the handler shows this message and ProgramBuffer keeps the
            ' earlier 42.
            Assert.Equal("Value between 0 to 59", u.Messages.Last())
            Assert.Equal(42, m.ProgramBuffer(216 + 288 + 12 + 1))
        End Using
    End Sub

    <Fact>
    Public Sub WriteClearRead_BringsTheEditedProgramBack()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = u.Start()
            m.OpenPort(s.Line, 9600)
            ' Yes answers each confirmation the write and the read ask for.
            u.Answer = DialogResult.Yes
            Dim p = EditProgram2(m)
            ' 170 in the last byte a read covers checks the top of the read range, and 170 is the
            ' highest value a write sends unchanged, as PageMapping_AndOver170Rule shows.
            m.ProgramBuffer(4095) = 170
            Ui.Call(p, "WriteBtn_Click")
            Ui.Pump(500)
            ' After 500 ms the first write is still running, so it can be stopped part way.
            Assert.True(m.StopButton.Visible And m.ProgressBar1.Visible)
            Ui.Call(m, "StopButton_Click")
            Assert.Equal("Process Stopped!", u.Messages.Last())
            Assert.True(p.WriteBtn.Enabled And Not m.WriteTimer.Enabled)
            Ui.Pump(300)
            Dim sent = s.Logged("cmd 21 len 244 ")
            Ui.Call(p, "WriteBtn_Click")
            WaitFor(u, "Writing Program List Success")
            Ui.Pump(500)
            ' A full write sends 26 frames of 224 bytes, and 26 × 224 = 5824 covers ProgramBuffer
            ' 0..5823.
            Assert.Equal(sent + 26, s.Logged("cmd 21 len 244 "))
            ' BrineNex follows a program write with the 100 % command three times; GALMEREN never had it.
            Assert.Equal(If(GetType(Main).Namespace = "BrineNex", 3, 0), s.Logged("cmd 104/7 len 21 "))
            ' Clearing the buffer and reloading the header grid means only the read can bring the
            ' edited values back.
            Array.Clear(m.ProgramBuffer, 0, m.ProgramBuffer.Length)
            p.LoadProgramHeader()
            Ui.Call(p, "ReadBtn_Click")
            WaitFor(u, "Reading Program List Success")
            ' Pages 4..22 are 19 requests; page 22 ends at 224 × 22 − 1056 + 223 = 4095.
            Assert.Equal(19, s.Logged("cmd 20 len 14 "))
            Assert.False(m.StopButton.Visible Or m.ProgressBar1.Visible)
            AssertProgram2(m, p)
            Assert.Equal(170, m.ProgramBuffer(4095))
        End Using
    End Sub

    ''' <summary>A reply page p lands at ProgramBuffer(224p - 1056), only for the page asked; values over 170 go out as 0.</summary>
    <Fact>
    Public Sub PageMapping_AndOver170Rule()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Dim sb As Byte() = Ui.Fetch(m, "SerialBuffer")
            ' The reply carries the read command 20 in byte 4, the page in byte 5 and data from
            ' byte 6, so page 5 puts byte 6 at 224 × 5 − 1056 = 64 and byte 229, its 224th, at
            ' 287.
            sb(4) = 20 : sb(5) = 5 : sb(6) = 11 : sb(229) = 12
            SetField(m, "EEPROM_Page", 5)
            Ui.Call(m, "ExecuteDataReceived")
            Assert.Equal({11, 12}, {m.ProgramBuffer(64), m.ProgramBuffer(287)})
            sb(5) = 4 : sb(6 + 159) = 21 : sb(6 + 160) = 22
            ' A page 4 reply while page 5 is asked is dropped, so ProgramBuffer(0) stays 0.
            Ui.Call(m, "ExecuteDataReceived")
            Assert.Equal(0, m.ProgramBuffer(0))
            SetField(m, "EEPROM_Page", 4)
            Ui.Call(m, "ExecuteDataReceived")
            ' Page 4 starts at 224 × 4 − 1056 = −160, so its data byte 160 is ProgramBuffer(0) and
            ' byte 159, the 21, falls before the buffer.
            Assert.Equal(22, m.ProgramBuffer(0))
            m.ProgramBuffer(224) = 171 : m.ProgramBuffer(225) = 170
            SetField(m, "EEPROM_Page", 7)
            Ui.Call(m, "WriteProgramLists")
            Dim tx As Byte() = Ui.Fetch(m, "TxBuffer")
            ' After command 21 in tx(7), ProgramBuffer 224 and 225 go out in tx(10) and tx(11):
            ' 171 as 0, 170 as it is.
            Assert.Equal({21, 40, 0, 170}, {tx(7), tx(9), tx(10), tx(11)})
        End Using
    End Sub

    ''' <summary>With no acknowledgement for 10 ticks the write goes back 7 blocks and resends; a read asks for the same page again.</summary>
    <Fact>
    Public Sub LostAcknowledgement_Resends()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Dim tx As Byte() = Ui.Fetch(m, "TxBuffer")
            SetField(m, "EEPROM_Page", 20)
            SetField(m, "EEPROM_Max", 181)
            SetField(m, "ResendCnt", 10)
            m.Rx_FeedBack = 0
            ' Twelve ticks with Rx_FeedBack 0 pass the 10 counted by ResendCnt, so the frame is
            ' built again.
            For i = 0 To 11 : Ui.Call(m, "WriteTimer_Tick") : Next
            Assert.Equal({21, 47}, {tx(7), tx(9)})
            SetField(m, "EEPROM_Page", 9)
            SetField(m, "EEPROM_Max", 23)
            SetField(m, "ResendCnt", 10)
            SetField(m, "ReceiveData", 0)
            For i = 0 To 11 : Ui.Call(m, "ReadTimer_Tick") : Next
            ' With ReceiveData 0 the read sends command 20 for page 9 once more.
            Assert.Equal({20, 9}, {tx(7), tx(9)})
            ' Stopping both timers keeps them from ticking after the test ends.
            m.WriteTimer.Stop() : m.ReadTimer.Stop()
        End Using
    End Sub

End Class
