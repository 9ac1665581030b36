Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ' The receive parser of both programs (this file is linked into GALMEREN).

    ' Serial bytes kept across calls until a frame is complete.
    Dim SerialRx(1023) As Byte
    Dim SerialRxCnt As Integer

    ''' <summary>
    ''' lastIndex 0: a relay frame gathered by ProcessServerData in RxBuffer(1..RxBufferCnt), handled
    ''' by its type byte. Otherwise rx(0..lastIndex) are serial bytes: 253 starts a frame that ends
    ''' at the next 254, "SDS" (83 68 83) one that ends at 254 254; bytes between frames are dropped.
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
        For i As Integer = 0 To lastIndex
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
    ''' 20, the reply code at 4 as ExecuteDataReceived reads it, and zeros after the last byte T.
    ''' A frame with a wrong sum is dropped and the timers ask again.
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
            WeatherInputLength = T - 5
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

End Class
