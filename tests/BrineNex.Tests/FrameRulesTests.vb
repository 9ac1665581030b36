' The frame rules the controller jobs rest on, through the receive parser both programs share
' (serialPort1_OnComm): serial and relay frames built by hand, byte for byte.
Imports System.Reflection
Imports Xunit
Imports BrineNex.My

<Collection("BrineNex")>
Public Class FrameRulesTests

    Private Shared Sub Feed(ByVal m As Main, ByVal ParamArray wire() As Byte)
        Ui.Call(m, "serialPort1_OnComm", wire, wire.Length - 1)
    End Sub

    ' An SDS wiring-list reply (code 15) with entry v = v Mod 50; bad adds 1 to the low sum byte.
    Private Shared Function WiringReply(ByVal bad As Integer) As Byte()
        Dim raw As New List(Of Integer) From {63, 48, 63, 1, 15, 0}
        For v = 1 To 96
            raw.Add(v Mod 50)
        Next
        Dim sum As Integer = raw.Sum()
        Dim wire As List(Of Byte) = raw.Select(Function(x) CByte(x + 20)).ToList()
        wire.AddRange({CByte(sum \ 200 + 20), CByte(sum Mod 200 + 20 + bad), 254, 254})
        Return wire.ToArray()
    End Function

    <Fact>
    Public Sub SdsFrame_SumWithCarryChecked_OffsetRemoved_SplitReadJoined()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            ' Serial frame: raw 63 48 63 5 12 0 0 15 0 8, sum 214 = carry 1, low 14; a stray byte before it.
            Feed(m, 7, 83, 68, 83, 25, 32, 20, 20, 35, 20, 28, 21, 34, 254, 254)
            Dim sb() As Byte = Ui.Fetch(m, "SerialBuffer")
            Assert.Equal(New Byte() {63, 48, 63, 5, 12, 0, 0, 15, 0, 8, 0}, sb.Take(11))
            Assert.Equal(0, CInt(Ui.Fetch(m, "ReceivedAddress")))
            Feed(m, WiringReply(1))
            Assert.Equal(0, m.WiringListBuffers(1))
            Dim f() As Byte = WiringReply(0)
            Feed(m, f.Take(60).ToArray())
            Assert.Equal(0, m.WiringListBuffers(1))
            Feed(m, f.Skip(60).ToArray())
            Assert.Equal(1, m.WiringListBuffers(1))
            Assert.Equal(46, m.WiringListBuffers(96))
        End Using
    End Sub

    <Fact>
    Public Sub Frame253_SenderPortRead_OnlySelectedControllerFilled_RelayFlagsCleared()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            ' Relay frame: port 1234, payload 15 0 8 (sum 23) as a wiring reply; its first entry is 8.
            Dim f() As Byte = {253, 22, 32, 54, 30, 41, 43, 20, 35, 20, 28, 254}
            Feed(m, f.Take(5).ToArray())
            Feed(m, f.Skip(5).ToArray())
            Assert.Equal(1234, CInt(Ui.Fetch(m, "ReceivedAddress")))
            Assert.Equal(New Byte() {63, 48, 63, 0, 15, 0, 8, 0}, CType(Ui.Fetch(m, "SerialBuffer"), Byte()).Take(8))
            Assert.Equal(0, m.WiringListBuffers(1))
            ' Through the relay (last index 0) from the selected controller's port: taken, and the
            ' relay buffer is free again.
            m.RemotePortId(0) = 1234
            Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
            m.GetType().GetField("RxBufferCnt", flags).SetValue(m, 11)
            m.GetType().GetField("ServerDataPacketFlg", flags).SetValue(m, True)
            Ui.Call(m, "serialPort1_OnComm", f, 0)
            Assert.Equal(8, m.WiringListBuffers(1))
            Assert.Equal(0, CInt(Ui.Fetch(m, "RxBufferCnt")))
            Assert.False(CBool(Ui.Fetch(m, "ServerDataPacketFlg")))
        End Using
    End Sub

End Class
