' Shared test helper: the relay stand-in (stubs/Relay) on 127.0.0.1:10001 with a config in a temp
' folder, a controller and a weather station (stubs/Controller --relay, --weather) paired through
' it. The program pairs as ProgramID with its setting 57, Password, which is also the relay host.
' Port 10001 is fixed, so only one Relay may run at a time. Log holds what all three printed.
Imports System.IO

Public Class Relay
    Implements IDisposable

    Public Const ProgramID As String = "PROGRAM-00000001", Password As String = "127.01"
    Public Const ControllerID As String = "CONTROLLER-00001", ControllerPassword As String = "123456"
    Public Const WeatherID As String = "WEATHER-00000001", WeatherPassword As String = "654321"
    Public Const ControllerPort As Integer = 1002, WeatherPort As Integer = 1003
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "relay-" & Path.GetRandomFileName())
    Public ReadOnly Log As New List(Of String)
    Private ReadOnly Running As New List(Of Process)

    ''' <summary>Weather lines ("key=value", as in the stand-in's state file) are the station's state at its start.</summary>
    Public Sub New(ByVal ParamArray weather() As String)
        Directory.CreateDirectory(Folder)
        File.WriteAllLines(Path.Combine(Folder, "weather.txt"), weather)
        File.WriteAllLines(Path.Combine(Folder, "relay.txt"), {ProgramID & "," & Password & ",1001",
            ControllerID & "," & ControllerPassword & "," & ControllerPort, WeatherID & "," & WeatherPassword & "," & WeatherPort})
        Run("stubs/Relay/bin/Debug/net48/Relay.exe", "relay.txt", "relay stand-in on")
        Run("stubs/Controller/bin/Debug/net48/Controller.exe", "--relay 127.0.0.1 " & ControllerID & " " & ControllerPassword & " controller.txt", "bound " & ControllerID)
        Run("stubs/Controller/bin/Debug/net48/Controller.exe", "--relay 127.0.0.1 " & WeatherID & " " & WeatherPassword & " weather.txt --weather", "bound " & WeatherID)
    End Sub

    Private Sub Run(ByVal exe As String, ByVal args As String, ByVal ready As String)
        Dim p As New ProcessStartInfo("mono", """" & Path.Combine(StandIn.Repo, exe) & """ " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Folder}
        Dim pr As Process = Process.Start(p)
        Running.Add(pr)
        AddHandler pr.OutputDataReceived, AddressOf Printed
        pr.BeginOutputReadLine()
        Dim t As Date = Now.AddSeconds(10)
        While Logged(ready) = 0 And Now < t
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Sub Printed(ByVal sender As Object, ByVal e As DataReceivedEventArgs)
        SyncLock Log
            If e.Data IsNot Nothing Then Log.Add(e.Data)
        End SyncLock
    End Sub

    ''' <summary>How many lines the relay and the devices printed that contain the text.</summary>
    Public Function Logged(ByVal text As String) As Integer
        SyncLock Log
            Return Log.FindAll(Function(l) l.Contains(text)).Count
        End SyncLock
    End Function

    ''' <summary>A line of a device's state file (controller.txt or weather.txt), after "key=".</summary>
    Public Function State(ByVal file As String, ByVal key As String) As String
        If Not IO.File.Exists(Path.Combine(Folder, file)) Then Return ""
        For Each l As String In IO.File.ReadAllLines(Path.Combine(Folder, file))
            If l.StartsWith(key & "=") Then Return l.Substring(key.Length + 1)
        Next
        Return ""
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For i = Running.Count - 1 To 0 Step -1
            If Not Running(i).HasExited Then Running(i).Kill()
            Running(i).WaitForExit()
        Next
        Directory.Delete(Folder, True)
    End Sub

End Class
