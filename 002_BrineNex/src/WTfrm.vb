''' <summary>
''' Sends one-character commands to a weather station picked in a combo box, and shows the station's
''' reply in the text box. On load, the combo is filled from four system settings, and remote
''' devices are requested for any settings that hold a 16-character address. Each button writes its
''' command byte at index 14 and a carriage return at index 15 of the shared TxBuffer, then calls
''' SetPacketAndSend. SetPacketAndSend fills the fixed header bytes, picks a port number and passes
''' the buffer to Main for checksum and sending. UpdateResult replaces the text box with the decoded
''' reply.
''' </summary>
Public Class WTfrm
    ''' <summary>
    ''' Holds 19 bytes, indices 0 to 18; this form never writes indices 0 to 2 or 16 to 18.
    ''' </summary>
    Dim TxBuffer(18) As Byte
    Private Sub SetPacketAndSend()
        ' Stays 0 if the combo text matches none of settings 59 to 62.
        Dim comport As Integer = 0 'set it to sdi12 port
        TxBuffer(3) = Convert.ToByte(Main.Address)
        TxBuffer(4) = 18
        TxBuffer(5) = 0
        TxBuffer(6) = 0
        TxBuffer(7) = 36   '$
        TxBuffer(8) = 1
        TxBuffer(9) = 13 'fills
        TxBuffer(10) = 13
        TxBuffer(11) = 13
        TxBuffer(12) = 13
        TxBuffer(13) = 13

        ' The combo text is matched against settings 59 to 62, giving ports 0 to 3; for example,
        ' text equal to setting 61 gives comport 2. If two settings hold the same text, the later
        ' match wins.
        If WeatherCombo.Text = Main.SystemSettings(59) Then comport = 0
        If WeatherCombo.Text = Main.SystemSettings(60) Then comport = 1
        If WeatherCombo.Text = Main.SystemSettings(61) Then comport = 2
        If WeatherCombo.Text = Main.SystemSettings(62) Then comport = 3

        ' Bytes 14 and 15 must already be set by the calling button, because this routine does not
        ' touch them.
        Main.MakeSumCheckAndsendWeatherPort(TxBuffer, 15, comport)
        TextBox1.Text = "Please wait..."
    End Sub

    Private Sub WTfrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.WeatherTerminalToolStripMenuItem.Checked = False
    End Sub

    Private Sub WTfrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AddweatherStn()
        requestremoteAddress()
    End Sub
    Sub AddweatherStn()
        WeatherCombo.Items.Clear()
        ' Only settings longer than two characters are listed, so short entries get no combo item.
        If Main.SystemSettings(59).Length > 2 Then WeatherCombo.Items.Add(Main.SystemSettings(59))
        If Main.SystemSettings(60).Length > 2 Then WeatherCombo.Items.Add(Main.SystemSettings(60))
        If Main.SystemSettings(61).Length > 2 Then WeatherCombo.Items.Add(Main.SystemSettings(61))
        If Main.SystemSettings(62).Length > 2 Then WeatherCombo.Items.Add(Main.SystemSettings(62))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The buttons differ only in the command byte: Button1 sends &H31, Button9 sends &H32, and
        ' Buttons 2 to 8 send &H33 to &H39.
        TxBuffer(14) = &H31
        TxBuffer(15) = 13
        SetPacketAndSend()

    End Sub
    Private Sub requestremoteAddress()
        Dim I As Integer
        For I = 0 To 3
            If Main.SystemSettings(63 + I).Length = 16 Then 'we have remote device
                Main.RequestRemoteDevice(Main.SystemSettings(63 + I), Main.SystemSettings(67 + I)) 'address, logincode
            End If
        Next


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TxBuffer(14) = &H33
        TxBuffer(15) = 13
        SetPacketAndSend()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TxBuffer(14) = &H34
        TxBuffer(15) = 13
        SetPacketAndSend()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        TxBuffer(14) = &H35
        TxBuffer(15) = 13
        SetPacketAndSend()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TxBuffer(14) = &H36
        TxBuffer(15) = 13
        SetPacketAndSend()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        TxBuffer(14) = &H37
        TxBuffer(15) = 13
        SetPacketAndSend()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        TxBuffer(14) = &H38
        TxBuffer(15) = 13
        SetPacketAndSend()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        TxBuffer(14) = &H39
        TxBuffer(15) = 13
        SetPacketAndSend()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        TxBuffer(14) = &H32
        TxBuffer(15) = 13
        SetPacketAndSend()
    End Sub
    Public Sub UpdateResult(ByVal data() As Byte)
        ' Decodes the whole array as ASCII, so any byte above 127 shows as '?'.
        TextBox1.Text = System.Text.Encoding.ASCII.GetString(data)
    End Sub

End Class
