' Wraps one shared SerialPort for talking to a device over a COM port, with a WMI lookup that
' finds the port by its reported name. OpenPorts sets a fixed 8-N-1 frame with no handshake and
' opens the port. The write and read methods act only while that same port is open. When it is
' closed, writes return False and reads return an empty result.
Imports System.Management
Imports System.IO.Ports

Public Class DRABETRO_PORT
    Public serialPort As New System.IO.Ports.SerialPort()

    Function OpenPorts(ByVal Portname As String, ByVal BaudRate As Integer) As Boolean

        ' Closing first lets a repeated call reopen the port with new settings; ClosePort
        ' suppresses its own errors.
        ClosePort()
        ' Any failure while configuring or opening, such as a missing or busy port, jumps to L0
        ' and returns False instead of throwing.
        On Error GoTo L0


        With serialPort
            .PortName = Portname
            .BaudRate = BaudRate
            .Parity = Parity.None
            .DataBits = 8
            .StopBits = StopBits.One
            .ReadBufferSize = 1024
            .WriteBufferSize = 1024
            .RtsEnable = False
            .Handshake = Handshake.None
            ' Reads or writes that stall longer than 500 ms raise a timeout rather than blocking.
            .ReadTimeout = 500
            .WriteTimeout = 500
        End With
        serialPort.Open()
        Return True

L0:
        Return False
    End Function

    Function CheckPortOpen() As Boolean
        On Error GoTo L0
        If serialPort.IsOpen = True Then
            Return True
        Else
            Return False
        End If

L0:
        Return False
    End Function
    Function ClosePort() As Boolean

        ' Errors from Close are ignored, so this always reports True.
        On Error GoTo L0

        If serialPort.IsOpen = True Then
            serialPort.Close()
        End If
L0:
        Return True

    End Function
    ''' <summary>
    ''' ControllerAddress does not affect the write; only the first Length bytes of Message are
    ''' sent.
    ''' </summary>
    Function PortWrite(ByVal Message As Byte(), ByVal Length As Integer, ByVal ControllerAddress As Integer) As Boolean

        If serialPort.IsOpen = True Then
            serialPort.Write(Message, 0, Length)
            PortWrite = True
        Else
            PortWrite = False
        End If
    End Function
    Function PortRead(ByVal ControllerAddress As Integer) As Byte()
        Dim BytesToRead As Integer
        Dim IncomingByte As Integer
        Dim i As Integer
        Dim MyCounter As Integer = 0
        ' Byte 0 holds the count of stored bytes and bytes 1 onward hold the data. With 5 bytes
        ' waiting, slots 1 to 5 are filled and slot 0 becomes 5.
        Dim ReceivePacket(300) As Byte

        On Error GoTo L0
        If serialPort.IsOpen Then
            BytesToRead = serialPort.BytesToRead
        End If
        If BytesToRead > 0 Then
            For i = 0 To BytesToRead - 1
                ' At most 254 data bytes are kept. With 300 waiting, 254 are stored and the
                ' remaining bytes are discarded by ReadExisting.
                If MyCounter < 254 Then
                    MyCounter = MyCounter + 1
                Else
                    serialPort.ReadExisting()
                    Exit For
                End If
                IncomingByte = serialPort.ReadByte
                ReceivePacket(MyCounter) = IncomingByte
            Next
        End If
L0:
        ' Errors also land here, so the count is written on both the normal and the error path.
        ReceivePacket(0) = MyCounter

        Return ReceivePacket

    End Function
    Function CheckDRABETROPort() As String
        Dim device As ManagementObject
        Using Searcher As New ManagementObjectSearcher("Select * from Win32_SerialPort")

        Dim dev As String
        Dim com As String
        Using Collection As ManagementObjectCollection = Searcher.Get
        For Each device In Collection
            dev = device.Properties("DeviceID").value
            com = device.Properties("Name").value
            ' Returns the DeviceID, such as COM3, of the first device whose name starts with
            ' DRABETRO50. Returns an empty string when none match.
            If Mid(com, 1, 10) = "DRABETRO50" Then
                Return dev
            End If
        Next
        End Using
        End Using
        Return ""
    End Function
    Function DirectWrite(ByVal Message As Byte(), ByVal Length As Integer) As Boolean


        If serialPort.IsOpen = True Then
            serialPort.Write(Message, 0, Length)
            DirectWrite = True
        Else
            DirectWrite = False
        End If
    End Function

    Function DirectRead() As String
        Dim IncomingString As String = ""
        ' Returns all buffered data as text in one call, or an empty string when the port is
        ' closed or idle.
        If serialPort.IsOpen AndAlso serialPort.BytesToRead > 0 Then
            IncomingString = serialPort.ReadExisting()
        End If
        Return IncomingString

    End Function
End Class
