''' <summary>
''' ET settings: shows Main.Etlogstr, the text Main keeps in c:\SDScontroller\etLog.ini, and
''' hands any edit back to Main.Etlogstr when the window closes.
''' </summary>
Public Class ETfunction

    Private Sub ETfunction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = Main.Etlogstr
    End Sub

    Private Sub ETfunction_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.Etlogstr = TextBox1.Text
    End Sub
End Class
