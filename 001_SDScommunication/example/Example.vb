' The library's example: open a port, write a frame (read the wiring list of controller 5), read the reply.
' Usage: mono Example.exe <port>, e.g. /tmp/ttyCTL0 with the controller stand-in on /tmp/ttyCTL1.
Module Example
    Sub Main(ByVal args() As String)
        Dim port As New SDScommunication.DRABETRO_PORT
        If Not port.OpenPorts(args(0), 9600) Then
            Console.WriteLine("cannot open " & args(0))
            Return
        End If
        Dim frame() As Byte = {83, 68, 83, 25, 32, 20, 20, 35, 20, 28, 21, 34, 254, 254}
        port.PortWrite(frame, frame.Length, 5)
        Threading.Thread.Sleep(500)
        Dim reply() As Byte = port.PortRead(5)
        Console.WriteLine("read " & reply(0) & " bytes: " & String.Join(" ", reply.Skip(1).Take(reply(0))))
        port.ClosePort()
    End Sub
End Module
