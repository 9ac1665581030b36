Imports System.Net.Sockets

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ' The reply record: 4 reply code, 5 feedback or page, 6 on data, less the offset of 20.
    Dim SerialBuffer(1023) As Byte
    ' Relay port of the sender, 0 for a frame from the serial line.
    Dim ReceivedAddress As Integer
    ' Length of a weather text reply, set by the shared parser.
    Dim WeatherInputLength As Integer
    ' Set by OnReceive on the socket thread; the chunk is handled here on the UI thread, and so is
    ' the server lamp that OnConnect and OnReceive leave to ServerConnectFlg.
    Dim ServerDataAvailableFlg As Boolean
    Dim ServerDataLen As Integer

    ''' <summary>
    ''' Hands a received relay chunk to ProcessServerData and arms the next receive (an empty chunk
    ''' means the server closed the link), then reads what the serial line holds.
    ''' </summary>
    Private Sub UpdateSerialDataTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateSerialDataTimer.Tick
        Dim rxData() As Byte
        Try
            Label_ServerIndication.BackColor = If(ServerConnectFlg, Color.Green, Color.Red)
            If ServerDataAvailableFlg = True Then
                ServerDataAvailableFlg = False
                If ServerDataLen = 0 Then
                    Dis_ConnectSDSserver()
                Else
                    ProcessServerData(byteData, ServerDataLen)
                    clientSocket.BeginReceive(byteData, 0, byteData.Length, SocketFlags.None, New AsyncCallback(AddressOf OnReceive), clientSocket)
                End If
            End If
            ' Read once two bytes wait: a last index of 0 means a relay frame.
            If DRABETRO_PORT.CheckPortOpen() AndAlso DRABETRO_PORT.serialPort.BytesToRead > 1 Then
                rxData = DRABETRO_PORT.PortRead(Address)
                serialPort1_OnComm(rxData.Skip(1).ToArray(), rxData(0) - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the reply code in byte 4 for the codes this program asks for. Acknowledgements
    ''' and scans are handled for any sender, the rest only for the selected controller.
    ''' </summary>
    Private Sub ExecuteDataReceived()
        Dim CMDID As Integer
        If SerialBuffer(4) = 8 Then
            FeedBackNumber = SerialBuffer(5)
            If ReceivedAddress = RemotePortId(Address) Then
                ReceiveData = 1
                Rx_FeedBack = 1
                Try
                    If ActiveMdiChild.Name = "SendCommand" Then SendCommand.FeedBackExecute()
                Catch ex As Exception

                End Try
            End If
        End If

        ' Byte 0 goes to ScanData(0), then bytes 6 to 169 fill ScanData 1 to 164.
        If SerialBuffer(4) = &H19 Then
            PictureFrm.ScanData(0) = SerialBuffer(0)
            For i = 1 To 164
                PictureFrm.ScanData(i) = SerialBuffer(i + 5)
            Next
            For AddressCounter = 0 To 200
                If ReceivedAddress = RemotePortId(AddressCounter) Then
                    PictureFrm.DataLoader(AddressCounter)
                End If
            Next
        End If

        If ReceivedAddress = RemotePortId(Address) Then
            If SerialBuffer(4) = 12 Then
                Try
                    If Keyboard.Enabled Then
                        Keyboard.Display(SerialBuffer)
                    End If
                Catch ex As Exception

                End Try
            End If
            If SerialBuffer(4) = 13 Then
                If WiringListToolStripMenuItem.Checked Then
                    WiringList.DisplayTwOnline(SerialBuffer)
                End If
            End If
            ' Bytes 6 to 101 fill entries 1 to 96; a value of 97 or more is not stored.
            If SerialBuffer(4) = 15 Then
                For i = 1 To 96
                    CMDID = SerialBuffer(i + 5)
                    If CMDID < 97 Then
                        WiringListBuffers(i) = Convert.ToByte(CMDID)
                    End If
                Next
                If WiringListToolStripMenuItem.Checked = False Then
                    WiringList.MdiParent = Me
                    WiringList.Show()
                    WiringListToolStripMenuItem.Checked = True
                End If
                WiringList.UpdateWiringListBox()
                ReceiveData = 1
                ' 18 is the command byte WriteWiringList sends.
                FeedBackNumber = 18
            End If
            ' Bytes 6 to 39 fill slots 1 to 34.
            If SerialBuffer(4) = 24 Then
                ReadWriteFlg = 0
                For i = 1 To 34
                    InputSettingBuffer(i) = SerialBuffer(i + 5)
                Next
                If InputListToolStripMenuItem.Checked = False Then
                    InputFrm.MdiParent = Me
                    InputFrm.Show()
                    InputListToolStripMenuItem.Checked = True
                End If
                InputFrm.UpdateInputSettingBoxes()
                ReceiveData = 1
                ' 23 is the command byte WriteInputSetting sends.
                FeedBackNumber = 23
            End If
            ' Only the page named in EEPROM_Page is stored. Page p lands at (p-4)*224-160 onward,
            ' so ProgramBuffer(k) is controller memory 1056+k, as WriteProgramLists writes it.
            If SerialBuffer(4) = 20 Then
                Temp = SerialBuffer(5)
                If (Temp > 1) And (Temp < 27) Then
                    If Temp = EEPROM_Page Then
                        ReceiveData = 1
                        Temp = (Temp - 4) * 224 - 161
                        For i = 0 To 223
                            Temp += 1
                            If (Temp > -1) Then ProgramBuffer(Temp) = SerialBuffer(i + 6)
                        Next
                    End If
                End If
            End If
            ' Log page p fills p*224 to p*224+223.
            If SerialBuffer(4) = 22 Then
                Temp = SerialBuffer(5)
                If Temp < 28 Then
                    If Temp = EEPROM_Page Then
                        ReceiveData = 1
                        Temp = Temp * 224
                        For i = 0 To 223
                            LogFile.LogFileBuffer(i + Temp) = SerialBuffer(i + 6)
                        Next
                    End If
                End If
            End If
            ' Page 0 fills database slots 0 to 167 and page 1 fills 168 to 335; MemoryReadFinish
            ' stores them once both are in.
            If SerialBuffer(4) = 26 Then
                Temp = SerialBuffer(5)
                If Temp = EEPROM_Page Then
                    ReceiveData = 1
                    If Temp = 1 Then Temp = 168
                    For i = 0 To 167
                        DataBaseBuffer(i + Temp) = SerialBuffer(i + 6)
                    Next
                End If
            End If
        End If
    End Sub

End Class
