' Runs DRABETRO_PORT against a pseudo-terminal pair made by socat: the port under test opens one
' end, the test reads and writes the other end through a second SerialPort. Mono needs
' LD_PRELOAD=stubs/ptyline/libptyline.so to open a pseudo-terminal; without it the tests fail.
Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports Xunit

Public Class DRABETRO_PORT_Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own random folder and its
    ''' own socat pair.
    ''' </summary>
    Private Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private LineA As String = Path.Combine(Folder, "ttyA")
    Private LineB As String = Path.Combine(Folder, "ttyB")
    Private Socat As Process
    Private Port As New DRABETRO_PORT()
    Private Other As SerialPort

    Public Sub New()
        Directory.CreateDirectory(Folder)
        ' socat joins two raw pseudo-terminals with echo off and links them as ttyA and ttyB
        ' inside the folder.
        Socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & LineA & " pty,raw,echo=0,link=" & LineB) With {.UseShellExecute = False})
        Dim t As Date = Now.AddSeconds(5)
        ' Waits up to 5 seconds for both links to appear; if they don't, opening the other end
        ' below fails.
        While Not (File.Exists(LineA) And File.Exists(LineB)) And Now < t
            Threading.Thread.Sleep(20)
        End While
        Other = New SerialPort(LineB, 9600) With {.ReadTimeout = 2000}
        ' A constructor that throws leaves no object to dispose, so the cleanup runs here before
        ' the error is rethrown.
        Try
            Other.Open()
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Both ports are closed before socat is killed, and the folder holding the links is deleted
    ''' last.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Port.ClosePort()
        If Other.IsOpen Then Other.Close()
        Socat.Kill()
        Socat.WaitForExit()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Returns silently after 2 seconds, so a shortfall shows up as a failed assertion in the
    ''' caller.
    ''' </summary>
    Private Sub WaitForBytes(ByVal Count As Integer)
        Dim t As Date = Now.AddSeconds(2)
        While Port.serialPort.BytesToRead < Count And Now < t
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Private Function ReadOther(ByVal Count As Integer) As Byte()
        Dim b(Count - 1) As Byte, n As Integer
        While n < Count
            ' Read can return fewer bytes than asked for, so the loop keeps reading until Count
            ' bytes arrive; ReadTimeout makes a stall throw after 2 seconds.
            n += Other.Read(b, n, Count - n)
        End While
        Return b
    End Function

    <Fact>
    Public Sub OpenPorts_OpensALine()
        Assert.True(Port.OpenPorts(LineA, 9600))
    End Sub

    <Fact>
    Public Sub PortWrite_BytesArriveAtOtherEnd()
        Port.OpenPorts(LineA, 9600)
        ' Only the first three of the four bytes are expected at the other end.
        Assert.True(Port.PortWrite(New Byte() {1, 2, 250, 3}, 3, 0))
        Assert.Equal(New Byte() {1, 2, 250}, ReadOther(3))
    End Sub

    <Fact>
    Public Sub PortRead_ReturnsBytesWithCountFirst()
        Port.OpenPorts(LineA, 9600)
        Other.Write(New Byte() {9, 0, 200}, 0, 3)
        WaitForBytes(3)
        Dim r As Byte() = Port.PortRead(0)
        ' The result starts with the count 3, followed by the data; Take(4) ignores anything after
        ' that.
        Assert.Equal(New Byte() {3, 9, 0, 200}, r.Take(4).ToArray())
    End Sub

    <Fact>
    Public Sub DirectWriteAndDirectRead_PassText()
        Port.OpenPorts(LineA, 9600)
        Assert.True(Port.DirectWrite(Encoding.ASCII.GetBytes("HELLO"), 5))
        Assert.Equal("HELLO", Encoding.ASCII.GetString(ReadOther(5)))
        Other.Write("WORLD")
        WaitForBytes(5)
        Assert.Equal("WORLD", Port.DirectRead())
    End Sub

    <Fact>
    Public Sub ClosePort_LeavesPortClosed()
        Port.OpenPorts(LineA, 9600)
        Port.ClosePort()
        Assert.False(Port.CheckPortOpen())
    End Sub

    <Fact>
    Public Sub OpenPorts_MissingLine_ReturnsFalse()
        Assert.False(Port.OpenPorts(Path.Combine(Folder, "ttyNone"), 9600))
    End Sub
End Class
