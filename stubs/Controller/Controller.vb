' Stand-in for an irrigation controller on the serial line.
' A device is not rebuilt: this is a plain stand-in that reads request frames from the other end
' of a pseudo-terminal pair, answers each from the state it keeps (Device.vb), and logs one line
' per request to stdout.
' Start (the line opens through System.IO.Ports.SerialPort, 9600 8N1, which under Mono needs the
' modem-line shim stubs/ptyline/libptyline.so):
'   socat pty,raw,echo=0,link=/tmp/ttyCTL0 pty,raw,echo=0,link=/tmp/ttyCTL1 &
'   LD_PRELOAD=stubs/ptyline/libptyline.so mono stubs/Controller/bin/Debug/net48/Controller.exe /tmp/ttyCTL1 [state file]
' Relay mode: the device connects to the relay server (stubs/Relay) on port
' 10001, answers its challenge with 253/20 as the programs' makePasskey builds it, and answers each
' 253/22 frame. The ID and password must be listed in the relay's config file. With --weather it
' answers cmd 36 as a weather station (default state file then weather-state.txt):
'   mono stubs/Controller/bin/Debug/net48/Controller.exe --relay 127.0.0.1 <16-char ID> <6-char password> [state file] [--weather]
Imports System.IO.Ports
Imports System.Net.Sockets

Module Program

    Sub Main(ByVal args() As String)
        If args.Length >= 1 AndAlso args(0) = "--relay" Then
            RelayMode(New List(Of String)(args))
            Return
        End If
        If args.Length < 1 Then
            Console.WriteLine("usage: mono Controller.exe <serial device path> [state file]")
            Console.WriteLine("   or: mono Controller.exe --relay <relay host> <16-char ID> <6-char password> [state file] [--weather]")
            Environment.Exit(2)
        End If
        Dim Dev As New Device(If(args.Length > 1, args(1), "controller-state.txt"))
        Dim Port As New SerialPort(args(0), 9600, Parity.None, 8, StopBits.One)
        Port.Handshake = Handshake.None
        Port.ReadTimeout = 200
        Port.Open()
        Console.WriteLine("controller stand-in on " & args(0) & ", state " & Dev.StatePath)
        Dim Buf(1023) As Byte
        Do
            Dim n As Integer = 0
            Try
                n = Port.Read(Buf, 0, Buf.Length)
            Catch ex As TimeoutException
            End Try
            ' Each reply waits 80 ms, so the firmware stages come well after the program's
            ' read-and-discard that follows its last byte.
            For Each Frame As Byte() In If(n > 0, Dev.Receive(Buf, n), Dev.Idle())
                Thread.Sleep(80)
                Port.Write(Frame, 0, Frame.Length)
            Next
        Loop
    End Sub

    Sub RelayMode(ByVal args As List(Of String))
        Dim Weather As Boolean = args.Remove("--weather")
        If args.Count < 4 OrElse args(2).Length <> 16 Or args(3).Length <> 6 Then
            Console.WriteLine("usage: mono Controller.exe --relay <relay host> <16-char ID> <6-char password> [state file] [--weather]")
            Environment.Exit(2)
        End If
        Dim Id As String = args(2), Password As String = args(3)
        Dim Dev As New Device(If(args.Count > 4, args(4), If(Weather, "weather-state.txt", "controller-state.txt")))
        Dev.Weather = Weather
        Dim Buf(4095) As Byte, Frame As New List(Of Byte)
        Console.WriteLine(If(Weather, "weather station", "controller") & " stand-in " & Id & " via relay " & args(1) & ":10001, state " & Dev.StatePath)
        Console.Out.Flush()
        Do ' connects again a second after the relay is gone or not yet there
            Try
                Using Client As New TcpClient(args(1), 10001)
                    Dim Stream As NetworkStream = Client.GetStream()
                    Console.WriteLine("connected to the relay") : Console.Out.Flush()
                    Frame.Clear()
                    Do
                        Dim Replies As New List(Of Byte())
                        If Client.Client.Poll(200000, SelectMode.SelectRead) Then
                            Dim n As Integer = Stream.Read(Buf, 0, Buf.Length)
                            If n <= 0 Then Exit Do
                            For i = 0 To n - 1
                                If Buf(i) = 253 Then Frame.Clear()
                                If Buf(i) = 253 Or Frame.Count > 0 Then Frame.Add(Buf(i))
                                If Buf(i) = 254 And Frame.Count > 2 Then
                                    Dim f() As Byte = Frame.ToArray()
                                    Frame.Clear()
                                    If f(1) = 20 Then Replies.Add(Passkey(f, Id, Password))
                                    If f(1) = 22 Then Replies.AddRange(Dev.Receive(f, f.Length))
                                End If
                            Next
                        Else
                            Replies.AddRange(Dev.Idle())
                        End If
                        For Each r As Byte() In Replies
                            If r IsNot Nothing Then Stream.Write(r, 0, r.Length)
                        Next
                    Loop
                End Using
            Catch ex As Exception
                Console.WriteLine("relay: " & ex.Message) : Console.Out.Flush()
            End Try
            Thread.Sleep(1000)
        Loop
    End Sub

    ' The 43-byte answer to the relay's challenge f = 253 20 c2..c17 254, built as makePasskey builds
    ' it: 253 20, ID, ",", password, " ", then for i = 2..9 the doubled
    ' challenge bytes f(11-i) and f(i+8), then 254. A challenge byte over 127 overflows: no answer.
    Private Function Passkey(ByVal f() As Byte, ByVal id As String, ByVal password As String) As Byte()
        If f.Length < 19 Then Return Nothing
        Dim P As New List(Of Byte) From {253, 20}
        Try
            For i = 1 To 16 : P.Add(Convert.ToByte(Convert.ToChar(Mid(id, i, 1)))) : Next
            P.Add(44)
            For i = 1 To 6 : P.Add(Convert.ToByte(Convert.ToChar(Mid(password, i, 1)))) : Next
            P.Add(32)
            For i = 2 To 9
                P.Add(f(11 - i) + f(11 - i))
                P.Add(f(i + 8) + f(i + 8))
            Next
            P.Add(254)
        Catch
            Return Nothing
        End Try
        Console.WriteLine("challenge answered as " & id) : Console.Out.Flush()
        Return P.ToArray()
    End Function

End Module
