''' <summary>
''' Remote keypad and the controller's 2 x 16 display. Each key sends the number in its Tag with
''' Main.SendKeyNumber (the character code of its caption, as the weather terminal keys send);
''' while the window is open DisplayTimer asks for the display, and the code-12 reply comes back
''' through Display.
''' </summary>
Public Class Keyboard

    Private Sub Keyboard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BlankMessage()
        DisplayTimer.Start()
    End Sub

    Private Sub Keyboard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DisplayTimer.Stop()
        Main.keyboardToolStripMenuItem.Checked = False
    End Sub

    Private Sub Key_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Key1.Click, Key2.Click, Key3.Click, Key4.Click, Key5.Click, Key6.Click, Key7.Click, Key8.Click, Key9.Click, KeyStar.Click, Key0.Click, KeyHash.Click
        Main.SendKeyNumber(CType(sender, Button).Tag)
    End Sub

    Private Sub DisplayTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayTimer.Tick
        Main.DisplayRequest(5)
    End Sub

    ''' <summary>
    ''' Buffer is the reply record: bytes 6 to 21 hold the first line and 22 to 37 the second.
    ''' </summary>
    Public Sub Display(ByVal Buffer() As Byte)
        Dim Line1 As String = ""
        Dim Line2 As String = ""
        For i As Integer = 0 To 15
            Line1 = Line1 & Chr(Buffer(i + 6))
            Line2 = Line2 & Chr(Buffer(i + 22))
        Next
        LcdLabel.Text = Line1 & vbCrLf & Line2
    End Sub

    Public Sub BlankMessage()
        LcdLabel.Text = ""
    End Sub
End Class
