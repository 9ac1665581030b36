' Stand-in for an irrigation controller: the state it keeps and its frame handling.
' A device is not rebuilt. Receive takes the bytes read
' from any byte stream (serial line, or the 253/22 frames of the relay mode in Controller.vb) and
' returns the reply frames, so the transport is left to the caller. Every reply is computed from
' what was received and kept. With Weather set it answers cmd 36 as the weather station.

Public Class Device
    Public StatePath As String
    Public Address As Integer = 1
    Public Wiring(96), Inputs(34), Pin1(15), Pin2(15), Eeprom(8191), LogBuf(6047), Db(335), Status(240) As Integer
    Public Valves(95), Fault(7), Predict(7), Cmd104(8) As Integer
    Public Lcd1 As String = "CONTROLLER", Lcd2 As String = "READY"
    Public LastKey, Token, RainTotal, EtTotal As Integer ' totals in hundredths
    Public Ssid, Passkey, Server, WifiID, WifiPassword As String
    Public Firmware As New Dictionary(Of Integer, Byte()) ' page header byte -> 1024 bytes
    Public Weather As Boolean, WeatherStart As DateTime, RainBase, EtBase As Integer

    Private Frame As New List(Of Byte)
    Private CurSds As Boolean, CurPorts() As Byte = {20, 20, 0, 0}
    Private FwSds As Boolean, FwPorts() As Byte
    Private Boot, BootErased As Boolean, BootBuf As New List(Of Byte), LastByte As DateTime

    Public Sub New(ByVal path As String)
        StatePath = path
        For i = 0 To 31 : Status(i) = 24 : Next ' start hour > 23: none
        For i = 144 To 151 : Status(i) = 100 : Next
        LogBuf(1) = 1 ' record pointer: no record yet
        Ssid = "" : Passkey = "" : Server = "" : WifiID = "" : WifiPassword = ""
        If File.Exists(path) Then Load()
        WeatherStart = DateTime.Now : RainBase = RainTotal : EtBase = EtTotal
    End Sub

    ' ---------------------------------------------------------------- framing

    Public Function Receive(ByVal data() As Byte, ByVal count As Integer) As List(Of Byte())
        Dim Replies As New List(Of Byte())
        For i = 0 To count - 1
            Dim b As Byte = data(i)
            If Boot AndAlso (DateTime.Now - LastByte).TotalSeconds >= 3 Then LeaveBoot()
            LastByte = DateTime.Now
            If Boot Then
                BootByte(b, Replies)
            ElseIf Frame.Count = 0 Then
                If b = 253 Or b = 83 Then Frame.Add(b)
            ElseIf Frame(0) = 83 And Frame.Count < 3 Then
                If b = If(Frame.Count = 1, 68, 83) Then
                    Frame.Add(b)
                Else
                    Frame.Clear()
                    If b = 253 Or b = 83 Then Frame.Add(b)
                End If
            Else
                Frame.Add(b)
                If b = 254 And (Frame(0) = 253 Or Frame(Frame.Count - 2) = 254) Then
                    Dim f() As Byte = Frame.ToArray()
                    Frame.Clear()
                    Replies.AddRange(Request(f))
                ElseIf Frame.Count > 300 Then
                    Frame.Clear()
                End If
            End If
        Next
        Return Replies
    End Function

    ' Called when the line has been quiet for a while: ends the bootloader mode after 3 s.
    Public Function Idle() As List(Of Byte())
        If Boot AndAlso (DateTime.Now - LastByte).TotalSeconds >= 3 Then LeaveBoot()
        Return New List(Of Byte())
    End Function

    ' One complete frame: checksum as the programs compute it, then the request record
    ' R (R(7) = command, T = index of its last byte) and the reply.
    Private Function Request(ByVal f() As Byte) As List(Of Byte())
        Dim R(300) As Integer, T, Sum As Integer, Ok As Boolean
        Dim Replies As New List(Of Byte())
        CurSds = (f(0) = 83)
        If CurSds Then
            T = f.Length - 5
            If T < 7 Then Return Replies
            For k = 0 To T
                R(k) = f(k) - 20 : Sum += R(k)
            Next
            Ok = (f(T + 1) - 20 = Sum \ 200) And (f(T + 2) - 20 = Sum Mod 200)
        Else
            If f.Length < 10 Then Return Replies
            T = f.Length - 3
            CurPorts = New Byte() {f(2), f(3), f(4), f(5)}
            For j = 0 To T - 7
                R(7 + j) = f(8 + j) - 20 : Sum += R(7 + j)
            Next
            Ok = (f(6) - 20 = Sum Mod 200) And (f(7) - 20 = (Sum \ 200) Mod 200)
        End If
        If Not Ok Then
            Console.WriteLine("cmd " & R(7) & " len " & f.Length & ": checksum mismatch, no reply")
            Console.Out.Flush()
            Return Replies
        End If
        Dim Code As Integer = Execute(R, T, Replies)
        Console.WriteLine("cmd " & R(7) & If(R(7) = 104, "/" & R(8), "") & " len " & f.Length & " " & If(CurSds, "SDS", "253") & _
                          " reply " & If(Code < 0, "none", Code.ToString()))
        Console.Out.Flush()
        Return Replies
    End Function

    ' Builds a reply frame in the format of the request, raw values <= 232.
    Private Function Reply(ByVal code As Integer, ByVal page As Integer, ByVal data As IEnumerable(Of Integer)) As Byte()
        Dim Q As New List(Of Integer) From {63, 48, 63, Address, code, page}
        For Each v In data
            Q.Add(v)
        Next
        Dim Out As New List(Of Byte), Sum As Integer
        For k = 3 To Q.Count - 1
            Q(k) = Math.Max(0, Math.Min(232, Q(k)))
        Next
        If CurSds Then
            For Each v In Q
                Sum += v : Out.Add(CByte(v + 20))
            Next
            Out.Add(CByte((Sum \ 200) Mod 200 + 20)) : Out.Add(CByte(Sum Mod 200 + 20))
            Out.Add(254) : Out.Add(254)
        Else
            Out.Add(253) : Out.Add(22) : Out.AddRange(CurPorts)
            For k = 4 To Q.Count - 1
                Sum += Q(k)
            Next
            Out.Add(CByte(Sum Mod 200 + 20)) : Out.Add(CByte((Sum \ 200) Mod 200 + 20))
            For k = 4 To Q.Count - 1
                Out.Add(CByte(Q(k) + 20))
            Next
            Out.Add(254)
        End If
        Return Out.ToArray()
    End Function

    Private Function Part(ByVal a() As Integer, ByVal start As Integer, ByVal count As Integer) As List(Of Integer)
        Dim L As New List(Of Integer)
        For i = start To start + count - 1
            L.Add(If(i >= 0 And i < a.Length, a(i), 0))
        Next
        Return L
    End Function

    Private Function Text(ByVal s As String) As List(Of Integer)
        Dim L As New List(Of Integer)
        For Each c As Char In s
            L.Add(AscW(c))
        Next
        Return L
    End Function

    Private Function Field(ByVal R() As Integer, ByVal start As Integer, ByVal count As Integer) As String
        Dim s As String = ""
        For i = start To start + count - 1
            s &= ChrW(Math.Max(0, R(i)))
        Next
        Return s.Trim()
    End Function

    ' ---------------------------------------------------------------- commands

    Private Function Execute(ByVal R() As Integer, ByVal T As Integer, ByVal Replies As List(Of Byte())) As Integer
        Dim Cmd As Integer = R(7), Page As Integer = R(9), Ack As Boolean = False
        Dim Answer As Byte() = Nothing
        NewDay()
        Select Case Cmd
            Case 12
                Answer = Reply(12, 0, Text((Lcd1.PadRight(16) & Lcd2.PadRight(16)).Substring(0, 32)))
            Case 13
                Dim D As List(Of Integer) = Part(Valves, 0, 96)
                D.AddRange(Online())
                For i = 119 To 127 : D.Add(0) : Next
                D.AddRange(Fault) : D.AddRange(Predict)
                Answer = Reply(13, 0, D)
            Case 15
                Answer = Reply(15, 0, Part(Wiring, 1, 96))
            Case 17
                LastKey = R(9) : Lcd2 = "KEY " & R(9) : Ack = True
            Case 18
                For i = 1 To 96 : Wiring(i) = Math.Min(232, R(8 + i)) : Next
                AddLog(33, 0) : Ack = True
            Case 20
                Answer = Reply(20, Page, Part(Eeprom, 224 * Page, 224))
            Case 21
                For b = 0 To 6
                    Dim m As Integer = R(9 + 33 * b)
                    If 41 + 33 * b > T Or 32 * m + 31 > 8191 Then Exit For
                    For i = 0 To 31 : Eeprom(32 * m + i) = Math.Min(232, R(10 + 33 * b + i)) : Next
                Next
                If R(9) = 33 Then AddLog(26, 1) ' the first frame of a program write
                Ack = True
            Case 22
                Answer = Reply(22, Page, Part(LogBuf, 224 * Page, 224))
            Case 23
                For i = 1 To 34 : Inputs(i) = Math.Min(232, R(8 + i)) : Next
                AddLog(27, 0) : Ack = True
            Case 24
                Answer = Reply(24, 0, Part(Inputs, 1, 34))
            Case 25
                Dim D As List(Of Integer) = Part(Valves, 0, 96)
                D.AddRange(Part(Status, 144, 8)) : D.AddRange(Fault) : D.AddRange(Predict) : D.AddRange(Part(Status, 0, 32))
                For i = D.Count To 163 : D.Add(0) : Next
                Answer = Reply(25, 0, D)
            Case 26
                Answer = Reply(26, Page, Part(Db, 168 * Page, 168))
            Case 27
                If Field(R, 9, 8) = "UpdateFW" Then
                    Replies.Add(Reply(8, 27, New Integer() {}))
                    Replies.Add(Reply(8, 27, New Integer() {1}))
                    FwSds = CurSds : FwPorts = CurPorts
                    Boot = True : BootErased = False : BootBuf.Clear() : LastByte = DateTime.Now
                    AddLog(13, 0) : Save()
                    Return 8
                End If
            Case 28
                If T >= 40 Then ' the PIN lists; a short frame (read program setting) gets no reply
                    For i = 0 To 15
                        Pin1(i) = Math.Min(232, R(9 + i)) : Pin2(i) = Math.Min(232, R(25 + i))
                    Next
                    AddLog(27, 0) : Ack = True
                End If
            Case 29
                If R(8) <> Token Then
                    Token = R(8)
                    RainTotal += R(9) * 100 + R(10) : EtTotal += R(11) * 100 + R(12)
                    AddDay(0, R(9) * 100 + R(10)) : AddDay(2, R(11) * 100 + R(12))
                End If
                Ack = True
            Case 30
                Ssid = Field(R, 9, 32) : Passkey = Field(R, 41, 32) : Server = Field(R, 73, 26)
                WifiID = Field(R, 99, 16) : WifiPassword = Field(R, 115, Math.Min(7, T - 114))
                AddLog(27, 0) : Ack = True
            Case 33
                Array.Clear(Pin1, 0, 16) : Array.Clear(Pin2, 0, 16)
                AddLog(27, 0) : Ack = True
            Case 34
                Answer = Reply(34, 0, Status)
            Case 35
                Dim D As List(Of Integer) = Part(Pin1, 0, 16)
                D.Add(0) : D.AddRange(Pin2)
                Answer = Reply(35, 0, D)
            Case 36
                If Weather Then ' the totals grow with wall-clock time: ET 0.01 per 10 s, rain 0.01 per 30 s
                    Dim Secs As Integer = CInt((DateTime.Now - WeatherStart).TotalSeconds)
                    EtTotal = EtBase + Secs \ 10 : RainTotal = RainBase + Secs \ 30 : Save()
                    Dim Key As String = If(R(14) > 32, ChrW(R(14)), "?") ' the request to the station holds the key at R(14)
                    Dim w As String = "WEATHER STATION" & vbCrLf & If(Key = "5", "AUTO", "MENU " & Key) & vbCrLf & _
                                      "TIME " & DateTime.Now.ToString("HH:mm:ss") & vbCrLf
                    For i = 3 To 16 : w &= Key & "." & i.ToString("00") & vbCrLf : Next
                    w &= "RAIN=" & Hundredths(RainTotal) & vbCrLf & "ET=" & Hundredths(EtTotal) & vbCrLf
                    Answer = Reply(36, R(8), Text(w))
                    Exit Select
                End If
                Dim s As String = "CONTROLLER" & vbCrLf & "KEY " & R(9) & vbCrLf
                For i = 0 To 7 : s &= "P" & (i + 1) & " " & Status(144 + i) & "%" & vbCrLf : Next
                For i = 10 To 16 : s &= "-" & vbCrLf : Next
                s &= "RAIN=" & Hundredths(RainTotal) & vbCrLf & "ET=" & Hundredths(EtTotal) & vbCrLf
                Answer = Reply(36, R(8), Text(s))
            Case 104
                For i = 0 To 8 : Cmd104(i) = Math.Min(232, R(8 + i)) : Next
                If R(8) = 7 Then
                    For i = 0 To 7 : Status(144 + i) = Math.Min(232, R(9 + i)) : Next
                    AddLog(32, 0)
                Else
                    AddLog(27, 0)
                End If
                Ack = True
        End Select
        If Ack Then
            Answer = Reply(8, Cmd, New Integer() {})
            Count()
            Save()
        End If
        If Answer Is Nothing Then Return -1
        Replies.Add(Answer)
        Return Answer(If(CurSds, 4, 8)) - 20
    End Function

    Private Function Online() As List(Of Integer)
        Dim L As New List(Of Integer)
        For i = 1 To 96
            If Wiring(i) <> 0 And L.Count < 17 Then L.Add(i)
        Next
        Do While L.Count < 17 : L.Add(0) : Loop
        Return L
    End Function

    Private Function Hundredths(ByVal v As Integer) As String
        Return ((v \ 100) Mod 100).ToString("00") & "." & (v Mod 100).ToString("00")
    End Function

    ' Log record (as LogFile.LoadtoFrame reads it): [day, month, hour, minute, verb, sub].
    ' Header: byte 0/1 = pointer hi/lo to the last record, byte 2 = wrapped. Records run 2..232,
    ' so the pointer stays below 233 (hi = 0, lo never 0) and every byte stays a legal value.
    Private Sub AddLog(ByVal verb As Integer, ByVal subValue As Integer)
        Dim p As Integer = LogBuf(0) * 256 + LogBuf(1) + 1
        If p > 232 Then p = 2 : LogBuf(2) = 1
        If p < 2 Then p = 2
        Dim n As DateTime = DateTime.Now
        Dim Rec() As Integer = {n.Day, n.Month, n.Hour, n.Minute, verb, subValue}
        Array.Copy(Rec, 0, LogBuf, p * 6, 6)
        LogBuf(0) = 0 : LogBuf(1) = p
    End Sub

    ' Database: 7 records of 48 = [day, month, yy] + 45 values, record 0 = today. Values:
    ' 0/1 rain int/hundredths, 2/3 ET int/hundredths (from cmd 29), 4 commands executed,
    ' 5..12 the program percentages, the rest 0.
    Private Sub NewDay()
        Dim n As DateTime = DateTime.Now
        If Db(0) = n.Day And Db(1) = n.Month And Db(2) = n.Year Mod 100 Then Return
        Array.Copy(Db, 0, Db, 48, 288)
        Array.Clear(Db, 0, 48)
        Db(0) = n.Day : Db(1) = n.Month : Db(2) = n.Year Mod 100
    End Sub

    Private Sub AddDay(ByVal k As Integer, ByVal hundredths As Integer)
        Dim v As Integer = Db(3 + k) * 100 + Db(4 + k) + hundredths
        Db(3 + k) = Math.Min(232, v \ 100) : Db(4 + k) = v Mod 100
    End Sub

    Private Sub Count()
        Db(7) = Math.Min(232, Db(7) + 1)
        For i = 0 To 7 : Db(8 + i) = Status(144 + i) : Next
    End Sub

    ' ---------------------------------------------------------------- firmware

    Private Sub BootByte(ByVal b As Byte, ByVal Replies As List(Of Byte()))
        BootBuf.Add(b)
        If Not BootErased Then
            If BootBuf.Count > 9 Then BootBuf.RemoveAt(0)
            If Encoding.ASCII.GetString(BootBuf.ToArray()) = "DeleteFWW" Then
                Firmware.Clear() : BootErased = True : BootBuf.Clear()
                Replies.Add(Stage(2, ""))
                Console.WriteLine("bootloader: DeleteFWW, stage 2") : Console.Out.Flush()
            End If
        ElseIf BootBuf.Count = 1025 Then
            Dim Sum As Integer = 0
            For Each v In BootBuf
                Sum += v
            Next
            Sum = Sum And &HFFFF
            Firmware(BootBuf(0)) = BootBuf.GetRange(1, 1024).ToArray()
            Replies.Add(Stage(3, Sum.ToString("X4") & BootBuf(0).ToString("X2")))
            Console.WriteLine("bootloader: page " & BootBuf(0) & " sum " & Sum.ToString("X4") & ", stage 3") : Console.Out.Flush()
            BootBuf.Clear()
        End If
    End Sub

    Private Function Stage(ByVal n As Integer, ByVal s As String) As Byte()
        CurSds = FwSds : CurPorts = FwPorts
        Dim D As New List(Of Integer) From {n}
        D.AddRange(Text(s))
        Return Reply(8, 27, D)
    End Function

    Private Sub LeaveBoot()
        Boot = False : BootBuf.Clear()
        AddLog(14, 0) : Save()
        Console.WriteLine("bootloader: 3 s silence, " & Firmware.Count & " pages kept, back to frames") : Console.Out.Flush()
    End Sub

    ' ---------------------------------------------------------------- state file (key=value lines)

    Private Shared Function ToHex(ByVal a() As Integer) As String
        Dim sb As New StringBuilder()
        For Each v In a
            sb.Append(v.ToString("X2"))
        Next
        Return sb.ToString()
    End Function

    Private Shared Sub FromHex(ByVal s As String, ByVal a() As Integer)
        For i = 0 To Math.Min(a.Length, s.Length \ 2) - 1
            a(i) = Convert.ToInt32(s.Substring(2 * i, 2), 16)
        Next
    End Sub

    Public Sub Save()
        Dim L As New List(Of String) From {
            "address=" & Address, "wiring=" & ToHex(Wiring), "input=" & ToHex(Inputs), "pin1=" & ToHex(Pin1), "pin2=" & ToHex(Pin2),
            "status=" & ToHex(Status), "valves=" & ToHex(Valves), "fault=" & ToHex(Fault), "predict=" & ToHex(Predict),
            "cmd104=" & ToHex(Cmd104), "db=" & ToHex(Db), "log=" & ToHex(LogBuf), "eeprom=" & ToHex(Eeprom),
            "lcd1=" & Lcd1, "lcd2=" & Lcd2, "lastkey=" & LastKey, "token=" & Token, "rain=" & RainTotal, "et=" & EtTotal,
            "ssid=" & Ssid, "passkey=" & Passkey, "server=" & Server, "wifiid=" & WifiID, "wifipassword=" & WifiPassword}
        File.WriteAllLines(StatePath, L.ToArray())
    End Sub

    Private Sub Load()
        For Each Line As String In File.ReadAllLines(StatePath)
            Dim k As Integer = Line.IndexOf("="c)
            If k < 1 Then Continue For
            Dim v As String = Line.Substring(k + 1)
            Select Case Line.Substring(0, k)
                Case "address" : Address = Val(v)
                Case "wiring" : FromHex(v, Wiring)
                Case "input" : FromHex(v, Inputs)
                Case "pin1" : FromHex(v, Pin1)
                Case "pin2" : FromHex(v, Pin2)
                Case "status" : FromHex(v, Status)
                Case "valves" : FromHex(v, Valves)
                Case "fault" : FromHex(v, Fault)
                Case "predict" : FromHex(v, Predict)
                Case "cmd104" : FromHex(v, Cmd104)
                Case "db" : FromHex(v, Db)
                Case "log" : FromHex(v, LogBuf)
                Case "eeprom" : FromHex(v, Eeprom)
                Case "lcd1" : Lcd1 = v
                Case "lcd2" : Lcd2 = v
                Case "lastkey" : LastKey = Val(v)
                Case "token" : Token = Val(v)
                Case "rain" : RainTotal = Val(v)
                Case "et" : EtTotal = Val(v)
                Case "ssid" : Ssid = v
                Case "passkey" : Passkey = v
                Case "server" : Server = v
                Case "wifiid" : WifiID = v
                Case "wifipassword" : WifiPassword = v
            End Select
        Next
    End Sub

End Class
