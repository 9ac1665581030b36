''' <summary>
''' Builds a fixed-layout settings request from the form's five text boxes and hands it to
''' Main.MakeSumCheckAndsend when the Write button is clicked. Write space-fills a buffer, sets the
''' controller address and header bytes, copies each UTF-8 field to its fixed offset, and sends
''' nothing if a length-checked field is too long.
''' </summary>
Public Class WifiConfig

    Private Sub WifiConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Write()
        Dim senddata() As Byte
        ' Upper bound 200 gives 201 bytes; only bytes 0 to 122 are later space-filled.
        ReDim senddata(200)

        Dim i As Integer

        ' Bytes 0 to 122 start as spaces, so a field shorter than its slot is space-padded; byte 3
        ' is the active controller's address, as in the other requests.
        For i = 0 To 122
            senddata(i) = &H20
        Next
        senddata(3) = Main.Address

        senddata(7) = &H1E
        senddata(8) = &H0
        senddata(9) = &H1


        ' Lengths are checked in UTF-8 bytes, not characters, so a 20-character SSID with accented
        ' letters can exceed 32 bytes.
        Dim SSID_Str() As Byte = System.Text.Encoding.UTF8.GetBytes(TextBox_SSID.Text)
        Dim Passkey_Str() As Byte = System.Text.Encoding.UTF8.GetBytes(TextBox_WifiPasskey.Text)
        Dim ServerIP_Str() As Byte = System.Text.Encoding.UTF8.GetBytes(TextBox_ServerIP.Text)
        Dim DeviceID_Str() As Byte = System.Text.Encoding.UTF8.GetBytes(TextBox_DeviceID.Text)
        Dim DevicePassword_Str() As Byte = System.Text.Encoding.UTF8.GetBytes(TextBox_Password.Text)


        ' Each field has a fixed slot; a longer one would run into the next field, so nothing is sent.
        If SSID_Str.Length > 32 Or Passkey_Str.Length > 32 Or ServerIP_Str.Length > 26 Or DeviceID_Str.Length > 16 Then
            MsgBox("SSID and passkey take up to 32 bytes, server 26 and device ID 16")
            Exit Sub
        End If

        Dim Index As Integer

        ' Slots are consecutive: SSID 9–40, passkey 41–72, server 73–98, device ID 99–114,
        ' password from 115. For example, a 5-byte SSID fills 9–13, and 14–40 stay spaces.
        Index = 9
        For i = 0 To SSID_Str.Length - 1
            senddata(Index + i) = SSID_Str(i)
        Next

        Index = 41
        For i = 0 To Passkey_Str.Length - 1
            senddata(Index + i) = Passkey_Str(i)
        Next

        Index = 73
        For i = 0 To ServerIP_Str.Length - 1
            senddata(Index + i) = ServerIP_Str(i)
        Next

        Index = 99
        For i = 0 To DeviceID_Str.Length - 1
            senddata(Index + i) = DeviceID_Str(i)
        Next

        Index = 115
        For i = 0 To DevicePassword_Str.Length - 1
            senddata(Index + i) = DevicePassword_Str(i)
        Next

        ' Called only after every field is copied, so the buffer is complete when handed over.
        Main.MakeSumCheckAndsend(senddata, 121, Main.Address)

    End Sub

    Public Sub UpdateControls()

    End Sub

    Private Sub Button_Write_Click(sender As Object, e As EventArgs) Handles Button_Write.Click
        ' Write is called only from this click handler.
        Write()
    End Sub

    Private Sub TextBox_ServerIP_TextChanged(sender As Object, e As EventArgs) Handles TextBox_ServerIP.TextChanged

    End Sub
End Class
