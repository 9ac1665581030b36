' The list jobs of BrineNex against the controller stand-in on a pseudo-terminal, from the
' program's own start: what the program writes, the stand-in keeps, and a read brings it back.
Imports System.IO
Imports Xunit
Imports BrineNex.My

<Collection("BrineNex")>
Public Class ListJobsTests

    Private Shared Function Connect(ByVal u As Ui, ByVal s As StandIn) As Main
        Dim m As Main = u.Start()
        m.OpenPort(s.Line, 9600)
        u.Answer = DialogResult.Yes
        Return m
    End Function

    Private Shared Sub WaitFor(ByVal u As Ui, ByVal text As String, Optional ByVal seconds As Integer = 15)
        Dim t As Date = Now.AddSeconds(seconds)
        While Not u.Messages.Exists(Function(x) x.Contains(text)) And Now < t
            Ui.Pump(50)
        End While
        Assert.Contains(u.Messages, Function(x) x.Contains(text))
    End Sub

    <Fact>
    Public Sub WiringList_WriteThenReadBringsItBack()
        Using u As New Ui(MyProject.Forms), s As New StandIn()
            Dim m As Main = Connect(u, s)
            Ui.Call(m, "ToolStripMenuItem1_Click")
            For v = 1 To 96
                m.WiringListBuffers(v) = (v Mod 20) + 1
            Next
            m.WriteWiringlistClick()
            WaitFor(u, "Writing Wiring List Success")
            Array.Clear(m.WiringListBuffers, 0, m.WiringListBuffers.Length)
            m.ReadWiringlistClick()
            WaitFor(u, "Reading Wiring List Success")
            Assert.Equal(7, m.WiringListBuffers(6))
            Assert.Equal(17, m.WiringListBuffers(96))
        End Using
    End Sub

End Class
