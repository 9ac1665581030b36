Imports System.Net.Sockets

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ' The reply record: 4 reply code, 5 feedback or page, 6 on data, less the offset of 20.
    Dim SerialBuffer(1023) As Byte
    ' Relay port of the sender, 0 for a frame from the serial line.
    Dim ReceivedAddress As Integer
    ' Serial bytes kept across calls until a frame is complete.
    Dim SerialRx(1023) As Byte
    Dim SerialRxCnt As Integer
    ' Set by OnRecieve on the socket thread; the chunk is handled here on the UI thread.
    Dim ServerDataAvailableFlg As Boolean
    Dim ServerDataLen As Integer

    ''' <summary>
    ''' Hands a received relay chunk to ProcessServerData and arms the next receive (an empty chunk
    ''' means the server closed the link), then reads what the serial line holds.
    ''' </summary>
    Private Sub UpdateSerialDataTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateSerialDataTimer.Tick
        Dim rxData() As Byte
        Try
            If ServerDataAvailableFlg = True Then
                ServerDataAvailableFlg = False
                If ServerDataLen = 0 Then
                    Dis_ConnectSDSserver()
                Else
                    ProcessServerData(byteData, ServerDataLen)
                    clientSocket.BeginReceive(byteData, 0, byteData.Length, SocketFlags.None, New AsyncCallback(AddressOf OnRecieve), clientSocket)
                End If
            End If
            If DRABETRO_PORT.CheckPortOpen() Then
                rxData = DRABETRO_PORT.PortRead(Address)
                If rxData(0) > 0 Then serialPort1_OnComm(rxData, rxData(0))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' lastIndex 0: a relay frame gathered by ProcessServerData in RxBuffer(1..RxBufferCnt), handled
    ''' by its type byte. Otherwise rx(1..lastIndex) are serial bytes as PortRead returns them: 253
    ''' starts a frame that ends at the next 254, "SDS" (83 68 83) one that ends at 254 254; bytes
    ''' between frames are dropped.
    ''' </summary>
    Private Sub serialPort1_OnComm(ByVal rx As Byte(), ByVal lastIndex As Integer)
        If lastIndex = 0 Then
            If rx(1) = 25 Then getRemotePort()
            If rx(1) = 20 Then makePasskey()
            If rx(1) = 22 Then FrameReceived(rx, RxBufferCnt)
            ServerDataPacketFlg = False
            RxBufferCnt = 0
            Exit Sub
        End If
        For i As Integer = 1 To lastIndex
            If SerialRxCnt > 0 And SerialRxCnt < 3 And SerialRx(0) = 83 Then
                If rx(i) <> If(SerialRxCnt = 1, 68, 83) Then SerialRxCnt = 0
            End If
            If SerialRxCnt > 0 Or rx(i) = 253 Or rx(i) = 83 Then
                SerialRx(SerialRxCnt) = rx(i)
                SerialRxCnt = SerialRxCnt + 1
                If rx(i) = 254 AndAlso (SerialRx(0) = 253 Or SerialRx(SerialRxCnt - 2) = 254) Then
                    FrameReceived(SerialRx, SerialRxCnt - 1)
                    SerialRxCnt = 0
                End If
                If SerialRxCnt > 1023 Then SerialRxCnt = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' X(E) is the frame's last 254. A 253/22 frame has the sender's port at 2 and 3, low and carry
    ''' at 6 and 7 and the payload from 8; an SDS frame has the carry and low after the payload and
    ''' comes from address 0. With a matching sum the bytes go to SerialBuffer less the offset of
    ''' 20, the reply code at 4, and zeros after the last byte T. A frame with a wrong sum is
    ''' dropped and the timers ask again.
    ''' </summary>
    Private Sub FrameReceived(ByVal X() As Byte, ByVal E As Integer)
        Dim T, Sum, Low, Carry As Integer
        Try
            Array.Clear(SerialBuffer, 0, SerialBuffer.Length)
            If X(1) = 22 Then
                T = E - 5
                SerialBuffer(0) = 63 : SerialBuffer(1) = 48 : SerialBuffer(2) = 63
                For k As Integer = 4 To T
                    SerialBuffer(k) = X(k + 4) - 20
                    Sum = Sum + SerialBuffer(k)
                Next
                Low = X(6) - 20
                Carry = X(7) - 20
            ElseIf X(1) = 68 Then
                T = E - 4
                For k As Integer = 0 To T
                    SerialBuffer(k) = X(k) - 20
                    Sum = Sum + SerialBuffer(k)
                Next
                Carry = X(T + 1) - 20
                Low = X(T + 2) - 20
            End If
            If T < 5 Or Low <> Sum Mod 200 Or Carry <> (Sum \ 200) Mod 200 Then Exit Sub
            ReceivedAddress = 0
            If X(1) = 22 Then ReceivedAddress = (X(2) - 20) * 100 + X(3) - 20
            ' Bootloader replies while the firmware upload runs: code 8 for 27, stage at 6.
            If MasterProcess And SerialBuffer(4) = 8 And SerialBuffer(5) = 27 Then
                If SerialBuffer(6) = 1 Then FWstatus = 1
                If SerialBuffer(6) = 2 Then ResendFlg = 1
                If SerialBuffer(6) = 3 Then
                    ' The page sum as 4 hex digits at 7 to 10, high first.
                    If Convert.ToInt32(System.Text.Encoding.ASCII.GetString(SerialBuffer, 7, 4), 16) = TxSumcheck2 * 256 + TxSumcheck1 Then
                        SumCheckError = 0
                        ResendFlg = 1
                    Else
                        SumCheckError = 1
                        ResendFlg = 2
                    End If
                End If
            End If
            ExecuteDataReceived()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the reply code in byte 4, as BrineNex's ExecuteDataReceived does for the codes
    ''' this program asks for. Acknowledgements and scans are handled for any sender, the rest only
    ''' for the selected controller.
    ''' </summary>
    Private Sub ExecuteDataReceived()
        Dim CMDID As Integer
        If SerialBuffer(4) = 8 Then
            FeedBackNumber = SerialBuffer(5)
            If ReceivedAddress = RemotePortId(Address) Then
                ReceveData = 1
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
                ReceveData = 1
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
                InputFrm.UpdateInputSettingBoxs()
                ReceveData = 1
                ' 23 is the command byte WriteInputSetting sends.
                FeedBackNumber = 23
            End If
            ' Only the page named in EEPROM_Page is stored. Page p lands at (p-4)*224-160 onward,
            ' so ProgramBuffer(k) is controller memory 1056+k, as WriteProgramLists writes it.
            If SerialBuffer(4) = 20 Then
                Temp = SerialBuffer(5)
                If (Temp > 1) And (Temp < 27) Then
                    If Temp = EEPROM_Page Then
                        ReceveData = 1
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
                        ReceveData = 1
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
                    ReceveData = 1
                    If Temp = 1 Then Temp = 168
                    For i = 0 To 167
                        DataBaseBuffer(i + Temp) = SerialBuffer(i + 6)
                    Next
                End If
            End If
        End If
    End Sub

End Class
