' Stand-in for the relay server that the programs reach on TCP port 10001 (SystemSettings(55) = "1",
' host name SystemSettings(57)). A server that commands
' other machines is not rebuilt: this is a plain stand-in that listens on 127.0.0.1:10001 only,
' pairs the devices named in its config file and passes 253/22 frames between their connections.
' Every frame received and sent is logged in hex to stdout.
' Start:
'   mono stubs/Relay/bin/Debug/net48/Relay.exe [config file]        (default: relay.txt)
' Config file, one device a line, "ID,password,port" (lines starting with # are skipped):
'   16-character ID, 6-character password, the device's stable port (1001..4999; the relay gives
'   each new connection an ephemeral port from 5001 up until it is paired). Example:
'     PROGRAM-00000001,127.01,1001     the program's own ID (its setting 56). Its password is
'                                      setting 57, which is also the relay host name, so 127.01.
'     CONTROLLER-00001,123456,1002     Controller.exe --relay 127.0.0.1 CONTROLLER-00001 123456
'     WEATHER-00000001,654321,1003     Controller.exe --relay 127.0.0.1 WEATHER-00000001 654321 w.txt --weather
Imports System.Net
Imports System.Net.Sockets

Module Program
    Public Passwords As New Dictionary(Of String, String), StablePorts As New Dictionary(Of String, Integer)
    Public Online As New Dictionary(Of Integer, Connection) ' port -> connection
    Public Lock As New Object, Rand As New Random, NextPort As Integer = 5000

    Sub Main(ByVal args() As String)
        Dim Path As String = If(args.Length > 0, args(0), "relay.txt")
        If Not File.Exists(Path) Then
            Console.WriteLine("usage: mono Relay.exe [config file], lines ID,password,port (" & Path & " not found)")
            Environment.Exit(2)
        End If
        For Each Line As String In File.ReadAllLines(Path)
            Dim p() As String = Line.TrimEnd().Split(","c)
            If Line.StartsWith("#") Or Line.Trim() = "" Then Continue For
            If p.Length <> 3 OrElse p(0).Length <> 16 Or p(1).Length <> 6 Or Val(p(2)) < 1 Or Val(p(2)) > 4999 Then
                Console.WriteLine("config line skipped: " & Line)
                Continue For
            End If
            Passwords(p(0)) = p(1) : StablePorts(p(0)) = CInt(Val(p(2)))
        Next
        Dim Listener As New TcpListener(IPAddress.Loopback, 10001)
        Listener.Start()
        Console.WriteLine("relay stand-in on 127.0.0.1:10001, " & Passwords.Count & " devices from " & Path)
        Console.Out.Flush()
        Do
            Dim c As New Connection With {.Client = Listener.AcceptTcpClient()}
            Dim t As New Thread(AddressOf c.Run)
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    Public Sub Say(ByVal port As Integer, ByVal s As String)
        Console.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff") & " " & port & " " & s)
        Console.Out.Flush()
    End Sub

    Public Function Enc(ByVal port As Integer) As Byte()
        Return New Byte() {CByte(port \ 100 + 20), CByte(port Mod 100 + 20)}
    End Function

    Private Function Field(ByVal f() As Byte, ByVal start As Integer, ByVal count As Integer) As String
        Dim s As String = ""
        For i = start To start + count - 1
            s &= ChrW(f(i))
        Next
        Return s
    End Function

    Private Function Known(ByVal id As String, ByVal password As String) As Boolean
        Return Passwords.ContainsKey(id) AndAlso Passwords(id) = password
    End Function

    ' The connection leaves its current port for the ID's stable port; the latest binding wins.
    Private Sub Bind(ByVal c As Connection, ByVal id As String)
        If Online.ContainsKey(c.Port) AndAlso Online(c.Port) Is c Then Online.Remove(c.Port)
        c.ID = id : c.Port = StablePorts(id)
        Online(c.Port) = c
        Say(c.Port, "bound " & id)
    End Sub

    ' Called under Lock for each complete frame 253 .. 254 that a connection received.
    Public Sub Handle(ByVal c As Connection, ByVal f() As Byte)
        Say(c.Port, "<- " & BitConverter.ToString(f).Replace("-", " "))
        If f.Length < 3 Then Return
        Select Case f(1)
            Case 20 ' passkey: own ID, password and the response to this connection's challenge
                If f.Length < 43 Then Return
                Dim Id As String = Field(f, 2, 16), Ok As Boolean = Known(Id, Field(f, 19, 6))
                For k = 0 To 7
                    If f(26 + 2 * k) <> 2 * c.Challenge(9 - k) Or f(27 + 2 * k) <> 2 * c.Challenge(10 + k) Then Ok = False
                Next
                If Ok Then Bind(c, Id) Else Say(c.Port, "passkey rejected for " & Id)
            Case 25 ' request for a remote device, the requester names itself in bytes 26..48
                If f.Length < 50 Then Return
                Dim Remote As String = Field(f, 2, 16), Id As String = Field(f, 26, 16)
                If Not Known(Id, Field(f, 43, 6)) Then
                    Say(c.Port, "request rejected: " & Id & " unknown or wrong password")
                    Return
                End If
                Bind(c, Id)
                Dim RemotePort As Integer = If(StablePorts.ContainsKey(Remote), StablePorts(Remote), 0)
                If Known(Remote, Field(f, 19, 6)) AndAlso Online.ContainsKey(RemotePort) AndAlso Online(RemotePort).ID = Remote Then
                    Dim r As New List(Of Byte) From {253, 25}
                    r.AddRange(Enc(RemotePort)) : r.AddRange(Enc(c.Port)) : r.Add(20)
                    r.AddRange(Encoding.ASCII.GetBytes(Remote)) : r.Add(254)
                    c.Send(r.ToArray())
                Else
                    Say(c.Port, "remote " & Remote & " not online or wrong password: no reply")
                End If
            Case 22 ' data: to the destination port, with the sender's port in place of it
                If f.Length < 7 Then Return
                Dim Dest As Integer = (f(2) - 20) * 100 + (f(3) - 20)
                If Online.ContainsKey(Dest) Then
                    Dim g() As Byte = CType(f.Clone(), Byte())
                    Enc(c.Port).CopyTo(g, 2) : Enc(Dest).CopyTo(g, 4)
                    Online(Dest).Send(g)
                Else
                    Say(c.Port, "dropped: port " & Dest & " not online")
                End If
        End Select
    End Sub

End Module

Public Class Connection
    Public Client As TcpClient, Port As Integer, ID As String = "", Challenge(17) As Byte

    Public Sub Send(ByVal f() As Byte)
        Say(Port, "-> " & BitConverter.ToString(f).Replace("-", " "))
        Try
            Client.GetStream().Write(f, 0, f.Length)
        Catch ex As Exception
            Say(Port, "send failed: " & ex.Message)
        End Try
    End Sub

    Public Sub Run()
        SyncLock Lock
            Do
                NextPort = If(NextPort >= 9999, 5001, NextPort + 1)
            Loop While Online.ContainsKey(NextPort)
            Port = NextPort
            Online(Port) = Me
            Say(Port, "connected from " & Client.Client.RemoteEndPoint.ToString())
            Challenge(0) = 253 : Challenge(1) = 20
            For i = 2 To 17 : Challenge(i) = CByte(Rand.Next(1, 127)) : Next
            Dim f(18) As Byte
            Array.Copy(Challenge, f, 18) : f(18) = 254
            Send(f)
        End SyncLock
        Dim Buf(4095) As Byte, Frame As New List(Of Byte), n As Integer
        Try
            Do
                n = Client.GetStream().Read(Buf, 0, Buf.Length)
                For i = 0 To n - 1
                    If Buf(i) = 253 Then Frame.Clear()
                    If Buf(i) = 253 Or Frame.Count > 0 Then Frame.Add(Buf(i))
                    If Buf(i) = 254 And Frame.Count > 0 Then
                        SyncLock Lock
                            Handle(Me, Frame.ToArray())
                        End SyncLock
                        Frame.Clear()
                    End If
                Next
            Loop While n > 0
        Catch ex As Exception
        End Try
        SyncLock Lock
            If Online.ContainsKey(Port) AndAlso Online(Port) Is Me Then Online.Remove(Port)
            Say(Port, "disconnected " & ID)
        End SyncLock
        Client.Close()
    End Sub
End Class
