' Shared test helper: a socat pseudo-terminal pair with the controller stand-in
' (stubs/Controller) on one end. The program under test opens Line, the other end. The stand-in
' keeps its state in a file of the test's folder; Log holds what it printed, one line a request.
Imports System.IO

Public Class StandIn
    Implements IDisposable

    Public Shared ReadOnly Repo As String = FindRepo()
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "si-" & Path.GetRandomFileName())
    Public ReadOnly Line As String = Path.Combine(Folder, "ttyProgram")
    Public ReadOnly Log As New List(Of String)
    Private ReadOnly Socat, Device As Process

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Dim Other As String = Path.Combine(Folder, "ttyController")
        Socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & Line & " pty,raw,echo=0,link=" & Other) With {.UseShellExecute = False})
        Dim t As Date = Now.AddSeconds(5)
        While Not (File.Exists(Line) And File.Exists(Other)) And Now < t
            Threading.Thread.Sleep(20)
        End While
        Dim p As New ProcessStartInfo("mono", """" & Path.Combine(Repo, "stubs/Controller/bin/Debug/net48/Controller.exe") & """ """ & Other & """ """ & Path.Combine(Folder, "state.txt") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        p.EnvironmentVariables("LD_PRELOAD") = Path.Combine(Repo, "stubs/ptyline/libptyline.so")
        Device = Process.Start(p)
        AddHandler Device.OutputDataReceived, AddressOf Printed
        Device.BeginOutputReadLine()
        t = Now.AddSeconds(10)
        While Logged("controller stand-in") = 0 And Now < t
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Sub Printed(ByVal sender As Object, ByVal e As DataReceivedEventArgs)
        SyncLock Log
            If e.Data IsNot Nothing Then Log.Add(e.Data)
        End SyncLock
    End Sub

    ''' <summary>How many lines the stand-in printed that contain the text.</summary>
    Public Function Logged(ByVal text As String) As Integer
        SyncLock Log
            Return Log.FindAll(Function(l) l.Contains(text)).Count
        End SyncLock
    End Function

    Private Shared Function FindRepo() As String
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(d, "stubs"))
            d = Path.GetDirectoryName(d.TrimEnd("/"c))
        End While
        Return d
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each pr As Process In {Device, Socat}
            If Not pr.HasExited Then pr.Kill()
            pr.WaitForExit()
        Next
        Directory.Delete(Folder, True)
    End Sub

End Class
