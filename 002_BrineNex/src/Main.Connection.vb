' Links the main form to controllers over a serial port and over a TCP server on port 10001 of the
' host in SystemSettings(57). Outgoing commands are framed with every byte shifted up by 20 and a
' base-200 two-digit sum, then written to the port or, for remote devices, sent through the socket
' after the server has supplied a port number. Socket callbacks only store a length and raise
' ServerDataAvailableFlg; CommTimer later copies the data into RxBuffer on the form's thread and
' hands whole packets to serialPort1_OnComm. Sec_Timer drives the scan, database, weather and
' server-idle countdowns, while Header_Timer and Block_Timer take turns sending firmware pages
' byte by byte.
Imports System.IO
Imports System.Net.Mail

Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Windows

Imports System.Management
Imports System.Net.Sockets
Imports System.Net
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets USBid to the DeviceID of a WMI serial port whose Name starts with "DRABETRO50"; if
    ''' several match, the last one listed wins.
    ''' </summary>
    Sub CheckDRABETROPortUSB()
        Dim searcher As ManagementObjectSearcher
        searcher = New System.Management.ManagementObjectSearcher("Select * from Win32_SerialPort")
        Dim devicespassword As String
        Dim devicesName As String

        Dim deviceCollection As ManagementObjectCollection = searcher.Get

        ' Cleared first so that an empty USBid means no matching port was found.
        USBid = ""
        For Each device As ManagementObject In deviceCollection
            devicespassword = device.Properties("DeviceID").Value
            devicesName = device.Properties("Name").Value

            If Mid(devicesName, 1, 10) = "DRABETRO50" Then
                USBid = devicespassword
            End If


        Next
    End Sub

    ''' <summary>
    ''' Sends 32 data bytes of page HeaderCounter per tick. Each value is a three-digit decimal
    ''' field, and fields sit four characters apart: FooterCounter 1 reads characters 7 to 9,
    ''' FooterCounter 2 reads 11 to 13.
    ''' </summary>
    Private Sub Block_Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Block_Timer.Tick
        blockTimerFlg = False
        Temp = Len(ProgramString(HeaderCounter)) - 1
        Dim DataP As Integer
        For txCnt As Integer = 1 To 32

            DataP = FooterCounter * 4 + 3
            ' A field must start before the last character of the page string. With length 15,
            ' Temp is 14, so fields at 7 and 11 are read, and the field at 15 and all later ones
            ' are padded with 355.
            If (DataP < Temp) = True Then
                segment = Convert.ToInt32(Mid(ProgramString(HeaderCounter), DataP, 3))

            Else
                segment = 355
            End If

            ' Data fields carry 100 more than the byte: "123" sends 23. Anything outside 0 to 255,
            ' including the 355 padding, goes out as 255.
            DataF = segment - 100

            If DataF < 0 Then
                DataF = 255
            End If
            If DataF > 255 Then
                DataF = 255
            End If
            TxBuffer(0) = Convert.ToByte(DataF)
            DirectWrite(TxBuffer, 1)
            ' Each byte sent is also passed to SumCheckCal, which uses the TxSumcheck1 and
            ' TxSumcheck2 totals that HeaderSubroutine clears before each page.
            SumCheckCal(TxBuffer(0))
            FooterCounter = FooterCounter + 1
            If FooterCounter < 1025 Then
                UpdateFirmware.ProgressBarLow.Value = FooterCounter
            End If

            ' Any serial text that arrived after this byte is drained into TempString, and the
            ' receive count is reset.
            TempString = DirectRead()
            RxBufferCnt = 0
        Next
        ' FooterCounter starts at 1 and rises by 32 per tick, so it first passes 1023 after 32
        ' ticks (1025), which is 1024 data bytes. Control then returns to Header_Timer, which
        ' waits for ResendFlg.
        If (FooterCounter > 1023) Then
            Block_Timer.Stop()
            Header_Timer.Start()
        End If


    End Sub
    Private Sub Header_Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header_Timer.Tick
        HeaderSubroutine()
    End Sub
    ''' <summary>
    ''' Runs on each Header_Timer tick. It starts a page once ResendFlg is raised, and otherwise
    ''' counts FWcounter down before calling WriteFW.
    ''' </summary>
    Private Sub HeaderSubroutine()
        If ResendFlg > 0 Then
            If FWstatus = 0 Then
                ' ResendFlg 1 moves on to the page below, recording lastPage if the checksum held.
                ' Any other non-zero value sends the same HeaderCounter page again. Pages
                ' therefore go from the highest index down to 1.
                If ResendFlg = 1 Then
                    UpdateFirmware.Button1.Enabled = False

                    If SumCheckError = 0 Then
                        lastPage = HeaderCounter
                    End If
                    HeaderCounter = HeaderCounter - 1
                End If
                FooterCounter = 1
                TxSumcheck1 = 0
                TxSumcheck2 = 0
                If HeaderCounter > 0 Then
                    ' Progress counts pages done: with BlockMax 40 and HeaderCounter 37, the bar
                    ' shows 3.
                    UpdateFirmware.ProgressBar1.Value = BlockMax - HeaderCounter
                    UpdateFirmware.Label2.Text = Str(HeaderCounter)
                    ' The header field is at characters 3 to 5 and is offset by 99, not 100 as the
                    ' data fields are: "150" sends 51.
                    segment = Convert.ToInt32(Mid(ProgramString(HeaderCounter), 3, 3))
                    DataF = segment - 99

                    If DataF < 0 Then
                        DataF = 255
                    End If
                    If DataF > 255 Then
                        DataF = 255
                    End If
                    TxBuffer(0) = Convert.ToByte(DataF)
                    DirectWrite(TxBuffer, 1)
                    SumCheckCal(TxBuffer(0))

                    Header_Timer.Stop()
                    ' Block_Timer now sends the 1024 data bytes of this page.
                    Block_Timer.Start()


                Else
                    ' HeaderCounter reaching 0 means page 1 was accepted, so the update ends and
                    ' the keyboard window is shown again.
                    Header_Timer.Stop()
                    UpdateFirmware.ProgressBar1.Value = 0
                    UpdateFirmware.ProgressBarLow.Value = 0
                    UpdateFirmware.Label2.Text = "S"
                    Temp = MsgBox("Updated Firmware Successfully!", MsgBoxStyle.Exclamation, "Success")
                    UpdateFirmware.Close()
                    MasterProcess = False
                    Keyboard.MdiParent = Me
                    Keyboard.Show()
                    keyboardToolStripMenuItem.Checked = True
                End If
            End If
            ' Cleared here, so the next page waits for ResendFlg to be raised again.
            ResendFlg = 0

        Else
            If FWcounter > 0 Then
                FWcounter = FWcounter - 1
            Else


                If FWstatus = 1 Then
                    WriteFW()
                    FWstatus = 0
                End If

            End If


        End If


    End Sub


    ''' <summary>
    ''' Builds one frame from TxBu and sends it. With SystemSettings(55) "0" it builds a serial
    ''' frame over TxBu(0..Total); with "1" it builds a server frame over TxBu(7..Total). Any value
    ''' other than "1" takes the serial write.
    ''' </summary>
    Sub MakeSumCheckAndsend(ByVal TxBu() As Byte, ByVal Total As Integer, ByVal AddressCmd As Integer)
        Dim TempTxBu(255) As Byte
        Dim ByteOffset As Byte = 20
        Dim segment, i As Integer
        Dim TxSumcheck1, TxSumcheck2 As Integer
        Dim ControllerAddress As Integer

        ' Any send keeps the server link open for another 60 Sec_Timer ticks.
        ServerDisconnectTimer = 60
        If SystemSettings(55) = "0" Then
            TxBu(0) = 63
            TxBu(1) = 48
            TxBu(2) = 63

            TxSumcheck1 = 0
            TxSumcheck2 = 0


            ' The sum keeps low digits 0 to 199 in TxSumcheck1 and counts each carry in
            ' TxSumcheck2. The three prefix bytes alone add to 174; a following 30 makes 204,
            ' leaving 4 with one carry.
            For i = 0 To Total

                segment = TxBu(i)
                ' Bytes above 235 do not fit a byte with the offset: they count as 0 in the sum and
                ' go out as 20.
                If segment > 235 Then
                    segment = 0
                End If
                TxSumcheck1 = TxSumcheck1 + segment
                If TxSumcheck1 > 199 Then
                    TxSumcheck1 = TxSumcheck1 - 200
                    TxSumcheck2 = TxSumcheck2 + 1
                End If
                TempTxBu(i) = Convert.ToByte(segment + ByteOffset)
            Next
            ' The serial frame ends with the high digit, the low digit and two 254 bytes, so it is
            ' Total+5 bytes long.
            TempTxBu(Total + 1) = Convert.ToByte(TxSumcheck2 + ByteOffset)
            TempTxBu(Total + 2) = Convert.ToByte(TxSumcheck1 + ByteOffset)
            TempTxBu(Total + 3) = 254
            TempTxBu(Total + 4) = 254
            ' The controller number is the unshifted value of TxBu(3).
            ControllerAddress = TempTxBu(3) - ByteOffset
        End If

        If SystemSettings(55) = "1" Then
            TempTxBu(0) = 253
            TempTxBu(1) = 22
            ' The server port is split into hundreds and the remainder, each shifted by 20: port
            ' 1234 gives bytes 32 and 54. getRemotePort reverses this split.
            ControllerAddress = RemotePortId(AddressCmd)
            segment = ControllerAddress \ 100

            If segment > 100 Then
                segment = 0
            End If
            TempTxBu(2) = Convert.ToByte(segment + ByteOffset)
            segment = segment * 100
            ControllerAddress = ControllerAddress - segment
            If ControllerAddress > 100 Then
                ControllerAddress = 0
            End If
            TempTxBu(3) = Convert.ToByte(ControllerAddress + ByteOffset)
            ' These are the two source-port bytes last stored by getRemotePort.
            TempTxBu(4) = sourcePort(0)
            TempTxBu(5) = sourcePort(1)


            TxSumcheck1 = 0
            TxSumcheck2 = 0

            ' Payload TxBu(7..Total) moves up one place to 8..Total+1, which leaves room for the
            ' sum at 6 and 7.
            For i = 7 To Total

                ' As in the serial frame, bytes above 235 go out as 20.
                segment = TxBu(i)
                If segment > 235 Then segment = 0
                TempTxBu(i + 1) = segment + ByteOffset

            Next
            ' After this, Total points at the closing 254, and the frame is Total+1 bytes long.
            Total = Total + 2


            For i = 8 To Total - 1
                TxSumcheck1 = TxSumcheck1 + TempTxBu(i) - ByteOffset
                If TxSumcheck1 > 199 Then
                    TxSumcheck1 = TxSumcheck1 - 200
                    TxSumcheck2 = TxSumcheck2 + 1
                    If TxSumcheck2 > 199 Then
                        TxSumcheck2 = 0
                    End If
                End If

            Next


            ' The low digit comes before the high digit here, which is the reverse of the serial
            ' frame. The high digit wraps to 0 after 199.
            TempTxBu(6) = Convert.ToByte(TxSumcheck1 + ByteOffset)
            TempTxBu(7) = Convert.ToByte(TxSumcheck2 + ByteOffset)
            TempTxBu(Total) = 254
            ' A known server port sends at once, connecting first if needed. Otherwise, stored
            ' credentials (a 6-character password and a 16-character ID) only ask the server for
            ' the port, and this frame is not sent.
            If RemotePortId(AddressCmd) > 0 Then

                If ServerConnectFlg = False Then
                    ConnectSDSserverThread()
                End If
                SendDataSdserver(TempTxBu, Total + 1)

            Else
                If (DevicePassword(AddressCmd).Length = 6 And DeviceID(AddressCmd).Length = 16) Then

                    If ServerConnectFlg = False Then
                        ConnectSDSserverThread()


                    End If
                    RequestRemoteDevice(DeviceID(AddressCmd), DevicePassword(AddressCmd))


                Else
                    If PortErrorRecovery(ControllerAddress) = 0 Then
                        ' On a write error, execution jumps to portError, which ends the Sub
                        ' without running ClosePort.
                        On Error GoTo portError
                        If PortWrite(TempTxBu, Total + 1, ControllerAddress) Then
                            PortActiveTimer(ControllerAddress) = 10

                        End If

                    End If

                End If


            End If
        Else

            If PortErrorRecovery(ControllerAddress) = 0 Then
                On Error GoTo portError
                ' A successful write marks the port active for 10 and returns. If the write fails,
                ' the port is closed unless this controller has a DeviceID longer than 5
                ' characters.
                If PortWrite(TempTxBu, Total + 5, ControllerAddress) Then
                    PortActiveTimer(ControllerAddress) = 10
                    Exit Sub
                End If


                If Len(DeviceID(ControllerAddress)) > 5 Then
                    Exit Sub

                End If
                ClosePort()
portError:
            End If

        End If

    End Sub

    ''' <summary>
    ''' Sends a server frame to weather station WeAddress, laid out as the "1" branch of
    ''' MakeSumCheckAndsend. Nothing goes to the serial port from here.
    ''' </summary>
    Sub MakeSumCheckAndsendWeatherPort(ByVal TxBu() As Byte, ByVal Total As Integer, ByVal WeAddress As Integer)
        Dim TempTxBu(255) As Byte
        Dim ByteOffset As Byte = 20

        Dim segment As Integer
        Dim TxSumcheck1, TxSumcheck2 As Integer
        Dim PortNumber As Integer

        ServerDisconnectTimer = 60

        TempTxBu(0) = 253
        TempTxBu(1) = 22
        PortNumber = WeatherPort(WeAddress)
        segment = PortNumber \ 100

        If segment > 100 Then
            segment = 0
        End If
        TempTxBu(2) = CByte(segment + ByteOffset)
        segment = segment * 100
        PortNumber = PortNumber - segment
        If PortNumber > 100 Then
            PortNumber = 0
        End If
        TempTxBu(3) = CByte(PortNumber + ByteOffset)
        TempTxBu(4) = sourcePort(0)
        TempTxBu(5) = sourcePort(1)


        TxSumcheck1 = 0
        TxSumcheck2 = 0

        For i As Integer = 7 To Total

            ' Unlike MakeSumCheckAndsend, bytes are not clamped here, and the Byte sum requires
            ' each payload byte to be at most 235.
            TempTxBu(i + 1) = TxBu(i) + ByteOffset

        Next
        Total = Total + 2

        For i As Integer = 8 To Total - 1
            TxSumcheck1 = TxSumcheck1 + TempTxBu(i) - ByteOffset
            If TxSumcheck1 > 199 Then
                TxSumcheck1 = TxSumcheck1 - 200
                TxSumcheck2 = TxSumcheck2 + 1
                If TxSumcheck2 > 199 Then
                    TxSumcheck2 = 0
                End If
            End If

        Next


        TempTxBu(6) = Convert.ToByte(TxSumcheck1 + ByteOffset)
        TempTxBu(7) = Convert.ToByte(TxSumcheck2 + ByteOffset)
        TempTxBu(Total) = 254
        If WeatherPort(WeAddress) > 0 Then

            If ServerConnectFlg = False Then
                ConnectSDSserverThread()
            End If
            SendDataSdserver(TempTxBu, Total + 1)

        Else
            ' Weather credentials sit in SystemSettings 63 to 66 (16-character ID) and 67 to 70
            ' (6-character password). Without both, nothing is sent.
            If (SystemSettings(67 + WeAddress).Length = 6 And SystemSettings(63 + WeAddress).Length = 16) Then
                If ServerConnectFlg = False Then
                    ConnectSDSserverThread()


                End If
                RequestRemoteDevice(SystemSettings(63 + WeAddress), SystemSettings(67 + WeAddress))


            End If

        End If
    End Sub


    Private Sub ToolStripButton14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        SendCommand.MdiParent = Me
        SendCommand.Show()
        ' Opens the command window and refreshes its database, as updateDatabase does, but without
        ' moving the next scheduled update.
        SendCommand.UpdateDataBaseAll()

    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        ' Checked marks the settings window as open, so further clicks do nothing until it is
        ' cleared.
        If SettingsToolStripMenuItem.Checked = False Then
            SystemSettingForm.MdiParent = Me
            SystemSettingForm.Show()
            SystemSettingForm.UpdateTools()
            SettingsToolStripMenuItem.Checked = True
        End If

    End Sub
    ''' <summary>
    ''' Runs the periodic work of the form: a start-up step, countdowns for controller scans,
    ''' database updates and weather requests, and the server idle disconnect.
    ''' </summary>
    Private Sub Sec_Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sec_Timer.Tick
        ' The server lamp follows ServerConnectFlg here, on the UI thread, since OnConnect and
        ' OnReceive run on socket threads.
        Label_ServerIndications.BackColor = If(ServerConnectFlg, Color.Green, Color.Red)

        If StartUpTimer < 60 Then
            StartUpTimer = StartUpTimer + 1
            Try

                ' The weather address request is made once, eight ticks after start-up, and any
                ' error it raises is ignored.
                If StartUpTimer = 8 Then
                    RequestremoteWeatherAddress()
                End If

            Catch ex As Exception
            End Try
        End If


        ' Hours, minutes and seconds are counted down as one clock. At 0:0:0 a scan starts, and
        ' LoadScanInterval sets the next interval.
        If ControllerRead_Sec > 0 Then
            ControllerRead_Sec = ControllerRead_Sec - 1
        Else

            If ControllerRead_Minute > 0 Then
                ControllerRead_Minute = ControllerRead_Minute - 1
                ControllerRead_Sec = 59
            Else

                If ControllerRead_Hour > 0 Then
                    ControllerRead_Hour = ControllerRead_Hour - 1
                    ControllerRead_Sec = 59
                    ControllerRead_Minute = 59
                Else
                    If ToolStripMenuItem2.Checked = False Then
                        PictureFrm.MdiParent = Me
                        PictureFrm.Show()
                        ToolStripMenuItem2.Checked = True
                        ' Selects the last row of the scan grid before the scan starts.
                        PictureFrm.DataGridView1.Item(0, PictureFrm.DataGridView1.RowCount - 1).Selected = True

                    End If
                    PictureFrm.InitialiseScan()
                    ControllerRead_Minute = 0
                    ControllerRead_Sec = 0
                    LoadScanInterval()
                End If
            End If

        End If

        If ServerDisconnectTimer > 0 Then
            ServerDisconnectTimer = ServerDisconnectTimer - 1
            ' ServerDisconnectTimer is reset to 60 by each send or connect attempt, so the socket
            ' closes after about 59 idle ticks.
            If ServerDisconnectTimer = 1 Then
                Dis_ConnectSDSserver()
            End If


        End If

        If DataBaseRead_Sec > 0 Then
            DataBaseRead_Sec = DataBaseRead_Sec - 1
        Else
            If DataBaseRead_Minute > 0 Then
                DataBaseRead_Minute = DataBaseRead_Minute - 1
                DataBaseRead_Sec = 59

            Else

                If DataBaseRead_Hour > 0 Then
                    DataBaseRead_Hour = DataBaseRead_Hour - 1
                    DataBaseRead_Minute = 59
                    DataBaseRead_Sec = 59
                Else

                    ' When the countdown is done, updateDatabase runs and sets only the hour count
                    ' for the next run.
                    updateDatabase()
                End If
            End If
        End If
        ' The two weather counters run one after the other rather than as minutes and seconds, so
        ' 4 and 59 give a request every 64 ticks.
        If WeatherUpdateMinute > 0 Then
            WeatherUpdateMinute = WeatherUpdateMinute - 1
        Else

            If WeatherUpdateSec > 0 Then
                WeatherUpdateSec = WeatherUpdateSec - 1
            Else
                WeatherUpdateMinute = 4
                WeatherUpdateSec = 59
                SendWeatherRequest()

            End If
        End If

        ' Str pads non-negative numbers with a leading space, so the label reads like " 1: 5: 9".
        Label_ControllerUpdate.Text = "Next controller updates after: " + Str(ControllerRead_Hour) + ":" + Str(ControllerRead_Minute) + ":" + Str(ControllerRead_Sec)
        Label_DataBaseUpdate.Text = "Next database update after: " + Str(DataBaseRead_Hour) + ":" + Str(DataBaseRead_Minute) + ":" + Str(DataBaseRead_Sec)

    End Sub


    Private Sub updateDatabase()
        SendCommand.MdiParent = Me
        SendCommand.Show()
        SendCommand.UpdateDataBaseAll()

        ' Schedules the next update into the hour after midnight: started at 14:30, Hour becomes
        ' 11, and the next update comes near 01:30.
        DataBaseRead_Hour = 25 - Now.Hour

    End Sub
    Private Sub Button1_Click_3(ByVal sender As Object, ByVal e As System.EventArgs)
        SystemSettings(55) = "1"
    End Sub

    ''' <summary>
    ''' Runs the connect on its own thread. MakeSumCheckAndsend calls ConnectSDSserverThread
    ''' directly instead, and waits for it.
    ''' </summary>
    Private Sub ConnectSDSserver()

        Dim serverThread As New Thread(New ThreadStart(AddressOf ConnectSDSserverThread))
        serverThread.Start()

    End Sub
    Private Sub ConnectSDSserverThread()
        ServerDisconnectTimer = 60
        Try
            Dim IpHostInfo As String
            Dim port As Integer
            Dim serverAddress As Net.IPAddress

            ' Only the first address that DNS returns for the host in SystemSettings(57) is used.
            IpHostInfo = Net.Dns.GetHostAddresses(SystemSettings(57))(0).ToString
            serverAddress = Net.IPAddress.Parse(IpHostInfo)
            port = 10001
            Dim remoteEndPoint As New IPEndPoint(serverAddress, port)
            clientSocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            ' The send that follows a call from MakeSumCheckAndsend needs the connection open, so
            ' this waits for it up to 2 s, the resend interval of the list reads.
            clientSocket.BeginConnect(remoteEndPoint, New AsyncCallback(AddressOf OnConnect), Nothing).AsyncWaitHandle.WaitOne(2000)
        Catch e As Exception
            Dim g As Integer

            g = 1

        End Try
    End Sub


    ''' <summary>
    ''' Socket callback. On success it sets ServerConnectFlg and posts a receive into the shared
    ''' byteData buffer.
    ''' </summary>
    Private Sub OnConnect(ByVal ar As IAsyncResult)
        Try
            clientSocket.EndConnect(ar)
            ServerConnectFlg = True
            clientSocket.BeginReceive(byteData, 0, byteData.Length, SocketFlags.None, New AsyncCallback(AddressOf OnReceive), clientSocket)
        Catch ex As Exception
            ServerConnectFlg = False

        End Try

    End Sub

    ''' <summary>
    ''' Only records the length and sets ServerDataAvailableFlg. CommTimer processes the data and
    ''' posts the next receive, so one receive is outstanding at a time and byteData is not
    ''' overwritten before it is read.
    ''' </summary>
    Private Sub OnReceive(ByVal ar As IAsyncResult)
        Dim recvSocket As Socket = CType(ar.AsyncState, Socket)
        Try
            ServerDataLen = recvSocket.EndReceive(ar)
            ServerDataAvailableFlg = True
        Catch ex As Exception
            ServerConnectFlg = False

        End Try
    End Sub

    ''' <summary>
    ''' Collects bytes into RxBuffer, with 253 restarting at index 0. Bytes are dropped while a
    ''' firmware update runs.
    ''' </summary>
    Private Sub ProcessServerData(ByVal data() As Byte, ByVal DataLength As Integer)
        Dim KeyBuffer As Byte
        If FirmwareUpdateFlg = False Then
            For i As Integer = 0 To DataLength - 1
                KeyBuffer = data(i)
                RxBuffer(RxBufferCnt) = KeyBuffer
                If KeyBuffer = 253 Then
                    RxBufferCnt = 0
                End If
                ' The count stops at 1022, so overlong packets keep overwriting the last slot
                ' instead of overrunning RxBuffer.
                If RxBufferCnt < 1022 Then
                    RxBufferCnt = RxBufferCnt + 1
                End If
                If ServerDataPacketFlg = False Then
                    If (KeyBuffer = 254) Then
                        ServerDataPacketFlg = True
                        ' The count then equals the index of the 254: for 253, 22, 254 it ends at
                        ' 2. Nothing here clears ServerDataPacketFlg, so later 254 bytes are only
                        ' stored until it is reset.
                        If (RxBufferCnt > 1) Then
                            RxBufferCnt = RxBufferCnt - 1
                        End If
                        serialPort1_OnComm(RxBuffer, 0)
                    End If
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Polls both links each tick: pending socket data first, then serial bytes.
    ''' </summary>
    Private Sub CommTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommTimer.Tick
        Try
            If ServerDataAvailableFlg = True Then
                ServerDataAvailableFlg = False
                ProcessServerData(byteData, ServerDataLen)
                clientSocket.BeginReceive(byteData, 0, byteData.Length, SocketFlags.None, New AsyncCallback(AddressOf OnReceive), clientSocket)
            End If

            If SerialPort1.IsOpen Then
                SerialdataLen = SerialPort1.BytesToRead
            End If
            ' A single waiting serial byte is left for a later tick; only two or more are read and
            ' passed on.
            If (SerialdataLen > 1) Then
                Dim rxData(SerialdataLen - 1) As Byte
                SerialPort1.Read(rxData, 0, SerialdataLen)
                serialPort1_OnComm(rxData, SerialdataLen - 1)

            End If
        Catch ex As Exception


        End Try

        ' The timer stops after 500 ticks without a fresh send, and this countdown runs even when
        ' the Try above failed.
        If (ComTimerExpire > 0) Then
            ComTimerExpire = ComTimerExpire - 1
        Else
            CommTimer.Stop()
        End If
    End Sub


    Private Sub Dis_ConnectSDSserver()
        Try
            ServerConnectFlg = False
            ' If clientSocket is already Nothing, the exception skips the lamp update, but
            ' Sec_Timer sets the lamp from ServerConnectFlg anyway.
            clientSocket.Close()
            clientSocket = Nothing
            Label_ServerIndications.BackColor = Color.Red
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sends only the first Length bytes, and only while connected. The timer restart keeps polling
    ''' for the reply.
    ''' </summary>
    Private Sub SendDataSdserver(ByVal Message() As Byte, ByVal Length As Integer)
        ' This local buffer hides the byteData field, so the receive buffer is not touched by a
        ' send.
        Dim byteData As Byte() = New Byte(Length - 1) {}
        For i As Integer = 0 To (Length - 1)
            byteData(i) = Message(i)
        Next
        Dim k As Integer
        Try
            If (clientSocket.Connected) Then
                clientSocket.Send(byteData)
            End If
        Catch
            k = 1

        End Try
        CommTimer.Start()
        ComTimerExpire = 500
    End Sub

    ''' <summary>
    ''' Sends a 43-byte frame: 253, 20, the 16-character ID in SystemSettings(56), a comma, six
    ''' characters of SystemSettings(57), a space, then 16 bytes taken from RxBuffer and a closing
    ''' 254.
    ''' </summary>
    Private Sub makePasskey()


        DeviceTempId = SystemSettings(56)
        password = SystemSettings(57)

        TxBuffer(0) = 253
        TxBuffer(1) = 20
        Dim buffer As Byte
        Try

            Dim a As Char
            For i As Integer = 1 To 16
                ' An ID shorter than 16 characters gives an empty Mid, Convert.ToChar throws, and
                ' the Catch drops the whole frame.
                a = Convert.ToChar(Mid(DeviceTempId, i, 1))
                TxBuffer(i + 1) = Convert.ToByte(a)

            Next
            TxBuffer(18) = 44

            For i As Integer = 1 To 6
                a = Convert.ToChar(Mid(password, i, 1))
                TxBuffer(i + 18) = Convert.ToByte(a)


            Next
            TxBuffer(25) = 32
            Dim j As Integer
            j = 9
            Dim k As Integer
            k = 26
            ' Builds pairs from RxBuffer read from both ends, each value doubled: the first pair
            ' is RxBuffer(9)*2 then RxBuffer(10)*2, and the last is RxBuffer(2)*2 then
            ' RxBuffer(17)*2. A value above 127 overflows the Byte, and nothing is sent.
            For i As Integer = 2 To 9
                TxBuffer(k) = RxBuffer(j) + RxBuffer(j)
                k = k + 1
                TxBuffer(k) = RxBuffer(i + 8) + RxBuffer(i + 8)
                k = k + 1
                j = j - 1
            Next
            TxBuffer(k) = 254
            k = k + 1
            SendDataSdserver(TxBuffer, k)

        Catch
            buffer = 1
        End Try
    End Sub

    ''' <summary>
    ''' Asks the server for the port of a remote device with a 50-byte frame. It carries the remote
    ''' ID and password, then this station's ID and password from SystemSettings 56 and 57. It
    ''' overwrites TxBuffer 0 to 49.
    ''' </summary>
    Sub RequestRemoteDevice(ByVal RemoteDeviceID As String, ByVal RemoteDevicePassword As String)
        ' Cleared here; getRemotePort sets it again when the server's answer arrives.
        RemoteServerEn = False
        TxBuffer(0) = 253
        TxBuffer(1) = 25
        Dim a As Char

        Dim buffer As Byte

        Try
            For i As Integer = 1 To 16
                a = Convert.ToChar(Mid(RemoteDeviceID, i, 1))
                TxBuffer(i + 1) = Convert.ToByte(a)

            Next
            TxBuffer(18) = 44

            For i As Integer = 1 To 6
                a = Convert.ToChar(Mid(RemoteDevicePassword, i, 1))
                TxBuffer(i + 18) = Convert.ToByte(a)
            Next

            TxBuffer(25) = 32
            For i As Integer = 1 To 16
                a = Convert.ToChar(Mid(SystemSettings(56), i, 1))
                TxBuffer(i + 25) = Convert.ToByte(a)
            Next
            TxBuffer(42) = 44

            For i As Integer = 1 To 6
                a = Convert.ToChar(Mid(SystemSettings(57), i, 1))
                TxBuffer(i + 42) = Convert.ToByte(a)
            Next
            TxBuffer(49) = 254
            SendDataSdserver(TxBuffer, 50)


        Catch


            buffer = 1


        End Try
    End Sub

    ''' <summary>
    ''' Sends the shortest frame: a start byte, command 0 and an end byte.
    ''' </summary>
    Sub keep_alive()


        TxBuffer(0) = 253
        TxBuffer(1) = 0

        TxBuffer(2) = 254
        SendDataSdserver(TxBuffer, 3)

    End Sub

    ''' <summary>
    ''' Reads the server's answer: the port from bytes 2 and 3 (32 and 54 give 1234) and the
    ''' 16-character ID from bytes 7 to 22.
    ''' </summary>
    Private Sub getRemotePort()
        Dim remoteId As String = ""
        Dim ByteOffset As Byte = 20
        Dim port As Integer

        port = (RxBuffer(2) - ByteOffset) * 100 + RxBuffer(3) - ByteOffset
        For i As Integer = 7 To 22
            remoteId = remoteId + Convert.ToChar(RxBuffer(i))
        Next
        ' Every controller slot 0 to 200 and every weather slot 0 to 3 with that ID takes the
        ' port, so duplicate IDs share it.
        For i As Integer = 0 To 200
            If (DeviceID(i) = remoteId) Then
                RemotePortId(i) = port
            End If
        Next

        For i As Integer = 0 To 3
            If (SystemSettings(63 + i) = remoteId) Then
                WeatherPort(i) = port
            End If
        Next

        ' The source-port bytes are copied unchanged into bytes 4 and 5 of every later server
        ' frame.
        sourcePort(0) = RxBuffer(4)
        sourcePort(1) = RxBuffer(5)
        RemoteServerEn = True

    End Sub

    Private Sub ServerConfigToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ServerConfigToolStripMenuItem.Click
        WifiConfig.MdiParent = Me
        WifiConfig.Show()
        WifiConfig.Text = "Controller Config. @ " + Controller(Address)
    End Sub

    Private Sub Menu_WifiConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_WifiConfig.Click
        If Menu_WifiConfig.Checked = False Then
            Weather_Frm.MdiParent = Me
            Weather_Frm.Show()
            Menu_WifiConfig.Checked = True
        Else
            Weather_Frm.Focus()
        End If
    End Sub

    Private Sub ResetControllerPasswordToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetControllerPasswordToolStripMenuItem.Click
        ' Command 33 with two zero arguments sits at index 7, where server frames start their
        ' payload.
        TxBuffer(7) = 33
        TxBuffer(8) = 0
        TxBuffer(9) = 0
        MakingTxBuffer()
    End Sub

    ''' <summary>
    ''' Opens the port on a worker thread.
    ''' </summary>
    Sub OpenPorts()
        Dim PortThread As New Thread(New ThreadStart(AddressOf StartOpenSerialPort))
        PortThread.Start()

    End Sub

    Private Sub StartOpenSerialPort()
        If SerialPort1.IsOpen() Then
            SerialPort1.Close()
        End If

        ' Any error while setting up or opening the port jumps to the end, leaving the port closed
        ' without notice.
        On Error GoTo errortrap


        With SerialPort1
            .BaudRate = 9600
            .PortName = SystemSettings(0)
            .Parity = System.IO.Ports.Parity.None
            .DataBits = 8
            .StopBits = System.IO.Ports.StopBits.One
            .ReadBufferSize = 4096
            .Handshake = System.IO.Ports.Handshake.None
            .RtsEnable = False
            .DtrEnable = False
            .WriteTimeout = 100
            .ReadTimeout = 100
        End With
        SerialPort1.Open()
errortrap:

    End Sub

    Public Sub ClosePort()

        Try
            If SerialPort1.IsOpen Then
                ' Closing from a worker thread is posted to the form's thread. Only a
                ' TimeoutException is caught here.
                If InvokeRequired Then
                    BeginInvoke(New DoMainDelegate(AddressOf ClosePortDelegate))
                Else
                    ClosePortDelegate()

                End If

            End If

        Catch ex As TimeoutException
            Dim f As Integer
            f = 1

        Finally
        End Try
    End Sub

    Private Sub ClosePortDelegate()

        Try
            SerialPort1.Close()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Does not block: it returns the text already waiting, or an empty string when the port is
    ''' closed or has nothing waiting.
    ''' </summary>
    Function DirectRead() As String
        Dim received As String = ""


        If SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0 Then
            received = SerialPort1.ReadExisting
        End If
        Return received

    End Function

    ''' <summary>
    ''' Returns False without writing when the port is closed. A write rearms CommTimer for 500
    ''' ticks so that the reply is polled.
    ''' </summary>
    Public Function DirectWrite(ByVal Message() As Byte, ByVal Length As Integer) As Boolean
        If SerialPort1.IsOpen Then
            SerialPort1.Write(Message, 0, Length)
            ComTimerExpire = 500
            CommTimer.Start()
            Return True
        End If
        Return False
    End Function


End Class
