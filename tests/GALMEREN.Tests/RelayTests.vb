' GALMEREN's relay and controller-config jobs: the wiring list through the relay stand-in to the
' controller behind it (Relay.vb), and the controller config over the serial stand-in (StandIn.vb).
Imports System.IO
Imports Xunit
Imports GALMEREN.My

Public Class RelayTests

    ''' <summary>
    ''' Polls every 50 ms until a message containing the text appears or the deadline passes, then
    ''' asserts, so a timeout fails the test; the messages are cleared afterwards so a later wait
    ''' for the same text cannot match an old message.
    ''' </summary>
    Private Shared Sub WaitFor(ByVal u As Ui, ByVal text As String, Optional ByVal seconds As Integer = 20)
        Dim t As Date = Now.AddSeconds(seconds)
        While Not u.Messages.Exists(Function(x) x.Contains(text)) And Now < t
            Ui.Pump(50)
        End While
        Assert.Contains(u.Messages, Function(x) x.Contains(text))
        u.Messages.Clear()
    End Sub

    ' Setting 55 "1" selects the relay and the program connects at its next start; controller 0 is
    ' named by its relay ID and password.
    <Fact>
    Public Sub WiringList_WriteThenReadThroughRelay()
        Using u As New Ui(MyProject.Forms), r As New Relay()
            Dim m As Main = u.Start()
            m.SystemSettings(55) = "1" : m.SystemSettings(56) = Relay.ProgramID : m.SystemSettings(57) = Relay.Password
            m.Controller(0) = "Relayed" : m.DeviceID(0) = Relay.ControllerID : m.DevicePassword(0) = Relay.ControllerPassword
            ' The settings above are written before the restart, so the restarted program reads
            ' them when it starts.
            m = u.Restart()
            ' The answer is set before the menu click so that any Yes/No prompt the click raises
            ' gets Yes.
            u.Answer = DialogResult.Yes
            Ui.Call(m, "WiringListToolStripMenuItem_Click")
            m.ReadWiringlistClick()
            WaitFor(u, "Reading Wiring List Success")
            Assert.Equal(Relay.ControllerPort, m.RemotePortId(0))
            Assert.Equal(Color.Green, m.Label_ServerIndication.BackColor)
            ' Each value is (v Mod 20) + 1, so v = 1 to 5 gives 2, 3, 4, 5, 6, and v = 96 gives 16
            ' + 1 = 17, the value checked after the read-back.
            For v = 1 To 96 : m.WiringListBuffers(v) = (v Mod 20) + 1 : Next
            m.WriteWiringlistClick()
            WaitFor(u, "Writing Wiring List Success")
            ' The first two characters of the stored wiring state are skipped, and the rest must
            ' begin with the hex bytes for v = 1 to 5.
            Assert.StartsWith("0203040506", r.State("controller.txt", "wiring").Substring(2))
            ' Clearing the buffers first means the 17 read back can only have come from the
            ' controller.
            Array.Clear(m.WiringListBuffers, 0, m.WiringListBuffers.Length)
            m.ReadWiringlistClick()
            WaitFor(u, "Reading Wiring List Success")
            Assert.Equal(17, CInt(m.WiringListBuffers(96)))
            ' The controller config through the relay: the SSID's Korean letter starts with byte 237.
            Ui.Call(m, "ServerConfigToolStripMenuItem_Click")
            MyProject.Forms.WifiConfig.TextBox_SSID.Text = "Farm 한"
            Ui.Call(MyProject.Forms.WifiConfig, "Button_Write_Click")
            Dim t As Date = Now.AddSeconds(10)
            ' Waits up to 10 seconds for the relay to log the command; asserting exactly one also
            ' fails if it was sent twice.
            While r.Logged("cmd 30 ") = 0 And Now < t
                Ui.Pump(50)
            End While
            Assert.Equal(1, r.Logged("cmd 30 "))
        End Using
    End Sub

    <Fact>
    Public Sub ControllerConfig_KeptBySerialController()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = u.Start()
            m.OpenPort(s.Line, 9600)
            Ui.Call(m, "ServerConfigToolStripMenuItem_Click")
            Dim f = MyProject.Forms.WifiConfig
            f.TextBox_SSID.Text = "FieldNet" : f.TextBox_WifiPasskey.Text = "secret99" : f.TextBox_ServerIP.Text = "127.0.0.1"
            f.TextBox_DeviceID.Text = Relay.ControllerID : f.TextBox_Password.Text = Relay.ControllerPassword
            Ui.Call(f, "Button_Write_Click")
            Dim state As String = Path.Combine(s.Folder, "state.txt"), t As Date = Now.AddSeconds(10)
            ' AndAlso keeps ReadAllText from running before the file exists; the wait ends once
            ' the wifiid line is written.
            While Not (File.Exists(state) AndAlso File.ReadAllText(state).Contains("wifiid=" & Relay.ControllerID)) And Now < t
                Ui.Pump(100)
            End While
            ' The lines are kept in file order and trimmed, and the prefix "wifi" catches both
            ' wifiid and wifipassword, so the assertion fixes both the order and the count of
            ' these five lines.
            Dim kept = File.ReadAllLines(state).Where(Function(l) l.StartsWith("ssid=") Or l.StartsWith("passkey=") Or l.StartsWith("server=") Or l.StartsWith("wifi")).Select(Function(l) l.Trim())
            Assert.Equal({"ssid=FieldNet", "passkey=secret99", "server=127.0.0.1", "wifiid=" & Relay.ControllerID, "wifipassword=" & Relay.ControllerPassword}, kept)
            t = Now.AddSeconds(5)
            While Ui.Fetch(m, "FeedBackNumber") <> 30 And Now < t
                Ui.Pump(50)
            End While
            Assert.Equal(8, CInt(Ui.Fetch(m, "SerialBuffer")(4))) ' the acknowledgement of 30 was read
            ' A 40-character passkey does not fit its 32 bytes: refused, nothing sent.
            f.TextBox_WifiPasskey.Text = New String("k"c, 40)
            Ui.Call(f, "Button_Write_Click")
            ' Pumping for a second gives a wrongly sent command time to reach the log before the
            ' count is checked again.
            Ui.Pump(1000)
            Assert.StartsWith("SSID and passkey take up to 32 bytes", u.Messages.Last())
            Assert.Equal(1, s.Logged("cmd 30 "))
        End Using
    End Sub

End Class
