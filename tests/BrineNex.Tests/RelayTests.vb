' BrineNex's relay jobs against the relay stand-in and the controller and weather station behind
' it (Relay.vb), from the program's own start, and the rules they rest on.
Imports System.Net
Imports System.Net.Sockets
Imports Xunit
Imports BrineNex.My

<Collection("BrineNex")>
Public Class RelayTests

    ' Setting 55 "1" selects the relay; controller 0 is named by its relay ID and password, weather
    ' station 0 by settings 59 (name), 63 (ID), 67 (password) and 71 (group). The program connects
    ' at its next start.
    Private Shared Function Paired(ByVal u As Ui) As Main
        Dim m As Main = u.Start()
        m.SystemSettings(55) = "1" : m.SystemSettings(56) = Relay.ProgramID : m.SystemSettings(57) = Relay.Password
        m.SystemSettings(59) = "Station" : m.SystemSettings(63) = Relay.WeatherID : m.SystemSettings(67) = Relay.WeatherPassword : m.SystemSettings(71) = "A"
        m.Controller(0) = "Relayed" : m.DeviceID(0) = Relay.ControllerID : m.DevicePassword(0) = Relay.ControllerPassword : m.GroupA(0) = "A"
        m = u.Restart()
        u.Answer = DialogResult.Yes
        Return m
    End Function

    Private Shared Sub WaitFor(ByVal u As Ui, ByVal text As String, Optional ByVal seconds As Integer = 20)
        Dim t As Date = Now.AddSeconds(seconds)
        While Not u.Messages.Exists(Function(x) x.Contains(text)) And Now < t
            Ui.Pump(50)
        End While
        Assert.Contains(u.Messages, Function(x) x.Contains(text))
        u.Messages.Clear()
    End Sub

    ' Runs the action once a second until done() holds: the first sends only pair through the relay.
    Private Shared Sub Until(ByVal done As Func(Of Boolean), ByVal action As Action, Optional ByVal seconds As Integer = 20)
        Dim t As Date = Now.AddSeconds(seconds)
        While Not done() And Now < t
            action()
            Ui.Pump(1000)
        End While
        Assert.True(done())
    End Sub

    ' A 253/22 frame from the relay: the sender's port, two source-port bytes, low and carry of the
    ' payload sum, the payload (reply code first) plus 20, and 254.
    Private Shared Function FromRelay(ByVal port As Integer, ByVal ParamArray payload() As Integer) As Byte()
        Dim f As New List(Of Byte) From {253, 22, port \ 100 + 20, port Mod 100 + 20, 20, 20, payload.Sum() Mod 200 + 20, (payload.Sum() \ 200) Mod 200 + 20}
        For Each b In payload : f.Add(b + 20) : Next
        f.Add(254)
        Return f.ToArray()
    End Function

    Private Shared Sub Receive(ByVal m As Main, ByVal f() As Byte)
        Ui.Call(m, "ProcessServerData", f, f.Length)
    End Sub

    <Fact>
    Public Sub WiringList_WriteThenReadThroughRelay()
        Using u As New Ui(MyProject.Forms), r As New Relay()
            Dim m As Main = Paired(u)
            Ui.Call(m, "WiringListToolStripMenuItem_Click")
            m.ReadWiringlistClick()
            WaitFor(u, "Reading Wiring List Success")
            Assert.Equal(Relay.ControllerPort, m.RemotePortId(0))
            For v = 1 To 96 : m.WiringListBuffers(v) = (v Mod 20) + 1 : Next
            m.WriteWiringlistClick()
            WaitFor(u, "Writing Wiring List Success")
            Assert.StartsWith("0203040506", r.State("controller.txt", "wiring").Substring(2))
            Array.Clear(m.WiringListBuffers, 0, m.WiringListBuffers.Length)
            m.ReadWiringlistClick()
            WaitFor(u, "Reading Wiring List Success")
            Assert.Equal(17, CInt(m.WiringListBuffers(96)))
        End Using
    End Sub

    <Fact>
    Public Sub ControllerConfig_KeptByRelayedController()
        Using u As New Ui(MyProject.Forms), r As New Relay()
            Dim m As Main = Paired(u)
            Ui.Call(m, "ServerConfigToolStripMenuItem_Click")
            Dim f = MyProject.Forms.WifiConfig
            f.TextBox_SSID.Text = "FieldNet" : f.TextBox_WifiPasskey.Text = "secret99" : f.TextBox_ServerIP.Text = "127.0.0.1"
            f.TextBox_DeviceID.Text = Relay.ControllerID : f.TextBox_Password.Text = Relay.ControllerPassword
            Until(Function() r.State("controller.txt", "ssid") <> "", Sub() Ui.Call(f, "Button_Write_Click"))
            Assert.Equal({"FieldNet", "secret99", "127.0.0.1", Relay.ControllerID},
                         {r.State("controller.txt", "ssid").Trim(), r.State("controller.txt", "passkey").Trim(), r.State("controller.txt", "server").Trim(), r.State("controller.txt", "wifiid")})
            Assert.Equal(1, r.Logged("-> FD 16 1E 16 ")) ' the controller's acknowledgement to the program
            Assert.Equal(Color.Green, m.Label_ServerIndications.BackColor)
            ' The SSID's Korean letter starts with byte 237, which goes out as zero.
            f.TextBox_SSID.Text = "Farm 한"
            Until(Function() r.State("controller.txt", "ssid").StartsWith("Farm"), Sub() Ui.Call(f, "Button_Write_Click"))
        End Using
    End Sub

    <Fact>
    Public Sub WeatherTerminal_KeySentReplyShown()
        Using u As New Ui(MyProject.Forms), r As New Relay()
            Dim m As Main = Paired(u)
            Ui.Call(m, "WeatherTerminalToolStripMenuItem_Click")
            Dim f = MyProject.Forms.WTfrm
            f.WeatherCombo.SelectedIndex = 0
            Until(Function() f.TextBox1.Text.Contains("RAIN="), Sub() f.Button9.PerformClick()) ' Set Clock
            Assert.Contains("MENU 2", f.TextBox1.Text)
            Assert.Equal(Relay.WeatherPort, m.WeatherPort(0))
        End Using
    End Sub

    ' The station's totals stand at 1.50 mm ET and 0.40 mm rain, against 0 at the last reading.
    <Fact>
    Public Sub WeatherBroadcast_StationToGroupToControllerAndAcknowledged()
        Using u As New Ui(MyProject.Forms), r As New Relay("et=150", "rain=40")
            Dim m As Main = Paired(u)
            m.previousUpdated(0) = Now
            m.TimerWeather.Interval = 100 ' 1 s in the program, which asks on the third tick
            ' The controller is paired as any send to it pairs it; otherwise the first ET frame would
            ' go out as the pairing request and the next only when the station's totals rise.
            Until(Function() m.ControllerEtresult(0) = "Success", Sub()
                                                                       If m.RemotePortId(0) = 0 Then m.RequestRemoteDevice(Relay.ControllerID, Relay.ControllerPassword)
                                                                       m.SendWeatherRequest()
                                                                   End Sub, 30)
            Assert.Equal({"150", "40"}, {r.State("controller.txt", "et"), r.State("controller.txt", "rain")})
            Assert.Equal({0.0, 0.0}, {m.ControllerETBalance(0), m.ControllerRainfallBalance(0)})
            Ui.Call(m, "Button2_Click_2")
            Dim f = MyProject.Forms.WeatherBroadCastingFrm
            Assert.Equal({"Station", "0.4 mm", "1.5 mm"}, {f.DataGridView_Weather.Rows(0).Cells(0).Value, f.DataGridView_Weather.Rows(0).Cells(1).Value, f.DataGridView_Weather.Rows(0).Cells(2).Value})
            Assert.Equal({"Relayed", "00.00 mm", "00.00 mm", "Success"}, {f.ControllerDataView.Rows(0).Cells(0).Value, f.ControllerDataView.Rows(0).Cells(1).Value, f.ControllerDataView.Rows(0).Cells(2).Value, f.ControllerDataView.Rows(0).Cells(4).Value})
        End Using
    End Sub

    ' Rules: the relay's remote-device reply gives the port, which the next frame splits into its
    ' hundreds and remainder with the payload sum low first; a reply from that port is accepted
    ' only with the right sum.
    <Fact>
    Public Sub RelayFrame_PortSplitRejoinedAndChecksum()
        Using u As New Ui(MyProject.Forms)
            Dim l As New TcpListener(IPAddress.Loopback, 0)
            Dim m As Main = u.Start()
            m.SystemSettings(55) = "1" : m.DeviceID(0) = Relay.ControllerID : m.DevicePassword(0) = Relay.ControllerPassword
            Dim reply As New List(Of Byte) From {253, 25, 63, 41, 30, 41, 20}
            reply.AddRange(Text.Encoding.ASCII.GetBytes(Relay.ControllerID)) : reply.Add(254)
            Receive(m, reply.ToArray())
            Assert.Equal(4321, m.RemotePortId(0))
            l.Start()
            Dim s As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            s.Connect(CType(l.LocalEndpoint, IPEndPoint))
            Using c As Socket = l.AcceptSocket()
                For Each f In {"clientSocket", "ServerConnectFlg"}
                    GetType(Main).GetField(f, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(m, If(f = "ServerConnectFlg", CObj(True), s))
                Next
                Dim tx(255) As Byte
                tx(7) = 18
                For i = 9 To 104 : tx(i) = 200 : Next
                m.MakeSumCheckAndsend(tx, 106, 0)
                Dim got(255) As Byte, n As Integer = c.Receive(got)
                Assert.Equal({253, 22, 63, 41, 30, 41}, got.Take(6).Select(Function(b) CInt(b)))
                Dim sum As Integer = 18 + 96 * 200 ' 19218: carry 96, low 18
                Assert.Equal({sum Mod 200 + 20, sum \ 200 + 20, 18 + 20, 20, 220, 254}, {got(6), got(7), got(8), got(9), got(10), got(n - 1)}.Select(Function(b) CInt(b)))
                Assert.Equal(109, n) ' 8 header bytes, payload raw 7..106, 254
            End Using
            s.Close() : l.Stop()
            Dim ack() As Byte = FromRelay(4321, 8, 18)
            ack(6) += 1
            Receive(m, ack)
            Assert.Equal(0, m.ReceiveData)
            Receive(m, FromRelay(4321, 8, 18))
            Assert.Equal({1, 18}, {CInt(m.ReceiveData), CInt(Ui.Fetch(m, "FeedBackNumber"))})
        End Using
    End Sub

    ' Rules: a station's text gives rain from line 17 and ET from line 18; a text too short for them
    ' is shown in the terminal and changes no reading.
    <Fact>
    Public Sub WeatherText_Lines17And18ReadShortTextOnlyShown()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            m.WeatherPort(0) = 1003 : m.previousUpdated(0) = Now
            Dim lines As New List(Of String)
            For i = 0 To 16 : lines.Add("line " & i) : Next
            lines.AddRange({"RAIN=02.25", "ET=01.75", ""})
            Dim text As String = String.Join(vbCrLf, lines)
            Receive(m, FromRelay(1003, {36, 1}.Concat(text.Select(Function(ch) AscW(ch))).ToArray()))
            Assert.Equal({2.25, 1.75}, {m.CurrentRainFall(0), m.CurrentET(0)})
            text = String.Join(vbCrLf, lines.Take(18)) & vbCrLf
            Receive(m, FromRelay(1003, {36, 1}.Concat(text.Replace("02.25", "09.00").Select(Function(ch) AscW(ch))).ToArray()))
            Assert.Equal({2.25, 1.75}, {m.CurrentRainFall(0), m.CurrentET(0)})
            Assert.Contains("RAIN=09.00", MyProject.Forms.WTfrm.TextBox1.Text)
        End Using
    End Sub

    ' Rules: the acknowledgement 29 takes what was sent off the balance once; a repeated one takes
    ' nothing, and a balance rounded to 0.00 is not sent again.
    <Fact>
    Public Sub WeatherBalance_NotSentTwiceAfterAcknowledgement()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            m.Controller(0) = "Serial" : m.ControllerETBalance(0) = 1.234 : m.ControllerRainfallBalance(0) = 0.5
            Ui.Call(m, "SendWeatherETandRainFall")
            Assert.Equal({"None", "1.23"}, {m.ControllerEtresult(0), m.ControllerETSendBuffer(0).ToString()})
            Dim ack() As Byte = {83, 68, 83, 21, 28, 49, 21, 32, 254, 254} ' SDS: address 1, code 8, 29
            For k = 1 To 2
                Ui.Call(m, "serialPort1_OnComm", ack, ack.Length - 1)
                Assert.Equal({0.004, 0.0}, {Math.Round(m.ControllerETBalance(0), 6), m.ControllerRainfallBalance(0)})
            Next
            Assert.Equal("Success", m.ControllerEtresult(0))
            Ui.Call(m, "SendWeatherETandRainFall")
            Assert.Equal("Success", m.ControllerEtresult(0))
            ' Each controller's frame is addressed to it, also with a balance of 100 or more.
            m.ControllerETBalance(7) = 150.5 : m.ControllerRainfallBalance(7) = 2
            Ui.Call(m, "SendWeatherETandRainFall")
            Dim tx() As Byte = Ui.Fetch(m, "TxBuffer")
            Assert.Equal({7, 29, 2, 0, 150, 50}, {tx(3), tx(7), tx(9), tx(10), tx(11), tx(12)}.Select(Function(v) CInt(v)))
            Assert.Equal("None", m.ControllerEtresult(7))
        End Using
    End Sub

End Class
