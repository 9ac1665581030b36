' Handles the main form's device communication: timer-driven list reads, page-by-page firmware
' transfer, framing outgoing commands for either a local port or a TCP server, and collecting
' server bytes into frames. Header_Timer sends a page's first byte and starts Block_Timer.
' Block_Timer sends 32 bytes per tick until the page is done, then hands back. Server traffic runs
' ConnectSDSserver, then OnConnect, then OnReceive, which only raises flags for later processing.
' ProcessServerData cuts frames between 0xFD and 0xFE in RxBuffer. Sec_Timer keeps two countdowns
' that trigger the periodic controller scan and database update.
Imports System.Management
Imports SDScommunication
Imports System.Net
Imports System.Net.Sockets
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private clientSocket As Socket
    Private byteData As Byte()
    Public DataBaseRead_Sec, DataBaseRead_Minute, DataBaseRead_Hour As Integer
    Public ControllerRead_Sec, ControllerRead_Minute, ControllerRead_Hour As Integer
    ''' <summary>
    ''' Holds incoming frames. ProcessServerData caps its index at 511, so the array needs at least
    ''' 512 entries, and getRemotePort reads up to index 22.
    ''' </summary>
    Private RxBuffer() As Byte
    Private DataLength As Integer
    Private EndPoint As Byte
    Private FooterCounter As Integer
    Private FWcounter As Integer
    Private Message As String
    ''' <summary>
    ''' Indexed by port address. MakeSumCheckAndsend skips the write while PortErrorRecovery is
    ''' nonzero and loads PortActiveTimer with 10 after a successful write.
    ''' </summary>
    Private PortActiveTimer(), PortErrorRecovery() As Integer
    Public USBid As String
    ''' <summary>
    ''' Two bytes taken from the server's reply in getRemotePort and copied into bytes 4 and 5 of
    ''' every network frame.
    ''' </summary>
    Public sourcePort() As Byte
    Private RemoteServerEn As Boolean

    Friend WithEvents ControllerSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Block_Timer As System.Windows.Forms.Timer
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label_ControllerUpdate As System.Windows.Forms.Label
    Friend WithEvents Label_DataBaseUpdate As System.Windows.Forms.Label
    Friend WithEvents Label_ServerIndication As System.Windows.Forms.Label
    Friend WithEvents Menu_WifiConfig As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Polls for the reply to a list read. WriteListStatus 1 means the wiring list and 2 means the
    ''' input list. Reply 18 or 23 stops the timer even when the status does not match, and then no
    ''' message is shown. Any other tick counts toward a time-out and repeats the read request. A
    ''' runtime error skips the rest of the tick without notice.
    ''' </summary>
    Private Sub ReadListTimer_Tick(sender As System.Object, e As System.EventArgs) Handles ReadListTimer.Tick
        Dim Flg As Integer = 1
        On Error GoTo Error1
        If (ReceiveData = 1) Then
            ReceiveData = 0
            If (FeedBackNumber = 18) Then
                ReadListTimer.Stop()
                If (WriteListStatus = 1) Then
                    MsgBox("Reading Wiring List Success!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Success")
                    WiringList.ReadBtn.Enabled = True
                    WiringList.WriteBtn.Enabled = True
                    WrRdCounter = 0
                End If
                Flg = 0
            End If
            If (FeedBackNumber = 23) Then
                ReadListTimer.Stop()
                If (WriteListStatus = 2) Then
                    MsgBox("Reading Input List Success!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Success")
                    InputFrm.ReadBtn.Enabled = True
                    InputFrm.WriteBtn.Enabled = True
                    WrRdCounter = 0
                End If
                Flg = 0
            End If
            ' The feedback number is cleared after every reply, so a reply with another number is
            ' treated as a miss.
            FeedBackNumber = 0
        End If
        If (Flg = 1) Then
            WrRdCounter += 1
            ' The counter is compared after incrementing, so the time-out fires on the tick that
            ' brings WrRdCounter to 81.
            If (WrRdCounter > 80) Then
                ReadListTimer.Stop()
                MsgBox("Time-out- Communication Error!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Nothing)
                If (WriteListStatus = 1) Then
                    WiringList.ReadBtn.Enabled = True
                    WiringList.WriteBtn.Enabled = True
                End If
                If (WriteListStatus = 2) Then
                    InputFrm.ReadBtn.Enabled = True
                    InputFrm.WriteBtn.Enabled = True
                End If
                WriteListStatus = 0
                ReadWriteFlg = 0
            Else
                If (WriteListStatus = 1) Then
                    ReadWiringList()
                End If
                If (WriteListStatus = 2) Then
                    ReadInputSettings()
                End If
            End If
        End If
Error1:
    End Sub
    '*****************************************
    Private Sub CheckDRABETROPortUSB()
        Dim mos As New ManagementObjectSearcher("Select * from Win32_SerialPort")
        Dim DeviceID, Name As String
        Dim CtrlBd As ManagementObject
        Dim CtrlBdList As ManagementObjectCollection = mos.Get
        USBid = ""
        ' The last serial port whose name starts with "DRABETRO50" wins, and USBid stays empty when
        ' none does.
        For Each CtrlBd In CtrlBdList
            DeviceID = CtrlBd.Properties("DeviceID").Value
            Name = CtrlBd.Properties("Name").Value
            If Mid(Name, 1, 10) = "DRABETRO50" Then
                USBid = DeviceID
            End If
        Next
    End Sub
    '------------------------------------------------------------------------------
    Private Sub Block_Timer_Tick(sender As System.Object, e As System.EventArgs) Handles Block_Timer.Tick
        Dim No, temp1 As Integer
        Temp = Len(ProgramString(HeaderCounter)) - 1
        For temp1 = 1 To 32
            No = FooterCounter * 4 + 3
            ' Comparing with length minus one ensures all three digits exist; slots past the text
            ' become 355, which is sent as 255.
            If (No < Temp) Then
                segment = Convert.ToInt32(Mid(ProgramString(HeaderCounter), No, 3))
            Else
                segment = (355)
            End If
            DataF = segment - 100
            If (DataF < 0) Then
                DataF = 255
            End If
            If (DataF > 255) Then
                DataF = 255
            End If
            TxBuffer(0) = DataF
            DRABETRO_PORT.DirectWrite(TxBuffer, 1)
            SumCheckCal(TxBuffer(0))
            FooterCounter += 1
            If (FooterCounter < 1025) Then
                UpdateFirmware.ProgressBarLow.Value = FooterCounter
            End If
            ' The port is read after every single byte, and RxBufferCnt is reset, so no reply
            ' bytes collect during the block.
            TempString = DRABETRO_PORT.DirectRead()
            RxBufferCnt = 0
        Next
        If (FooterCounter > 1023) Then
            Block_Timer.Stop()
            Header_Timer.Start()
        End If
    End Sub
    '-----------------------------------------------
    Private Sub Header_Timer_Tick(sender As System.Object, e As System.EventArgs) Handles Header_Timer.Tick
        If (ResendFlg > 0) Then
            If (FWstatus = 0) Then
                If (ResendFlg = 1) Then
                    UpdateFirmware.Button1.Enabled = False
                    If (SumCheckError = 0) Then
                        lastPage = HeaderCounter
                    End If
                    HeaderCounter -= 1
                    Header_Timer.Interval = 1
                End If
                FooterCounter = 1
                TxSumcheck1 = 0
                TxSumcheck2 = 0
                If (HeaderCounter > 0) Then
                    UpdateFirmware.ProgressBar1.Value = BlockMax - HeaderCounter
                    UpdateFirmware.Label2.Text = Str(HeaderCounter)
                    segment = Convert.ToInt32(Mid(ProgramString(HeaderCounter), 3, 3))
                    ' The header byte uses an offset of 99, not the 100 used by data bytes.
                    DataF = segment - 99
                    If (DataF < 0) Then
                        DataF = 255
                    End If
                    If (DataF > 255) Then
                        DataF = 255
                    End If
                    TxBuffer(0) = DataF
                    DRABETRO_PORT.DirectWrite(TxBuffer, 1)
                    SumCheckCal(TxBuffer(0))
                    Header_Timer.Stop()
                    Block_Timer.Start()
                Else
                    Header_Timer.Stop()
                    UpdateFirmware.ProgressBar1.Value = 0
                    UpdateFirmware.ProgressBarLow.Value = 0
                    UpdateFirmware.Label2.Text = "S"
                    Temp = MsgBox("Updated Firmware Successfully!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Success")
                    UpdateFirmware.Close()
                    MasterProcess = False
                    Keyboard.MdiParent = Me
                    Keyboard.Show()
                    keyboardToolStripMenuItem.Checked = True
                End If
            End If
            ResendFlg = 0
        Else
            If (FWcounter > 0) Then
                FWcounter -= 1
            Else
                If (FWstatus = 1) Then
                    WriteFW()
                    FWstatus = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Frames TxBu by SystemSettings(55). Setting "0" gives the serial format, while "1" gives the
    ''' network format. The Else branch runs for any value other than "1", so an unknown setting
    ''' writes an empty buffer to address 0. Errors after On Error end the method silently.
    ''' </summary>
    Public Sub MakeSumCheckAndsend(ByVal TxBu() As Byte, ByVal Total As Integer, Optional ByVal AddressCmd As Integer = 0)
        Dim tempB As Byte, tempI, Address As Integer
        Dim sumchk1, sumchk2 As Integer
        Dim TxBfst(255) As Byte
        Dim i, k As Integer
        tempB = 20
        ' Serial frame: bytes 0-2 become "?0?", and bytes 0..Total are sent plus 20, followed by a
        ' base-200 checksum (high, then low, each plus 20) and two 0xFE. That makes Total+5 bytes.
        ' Example: 63+48+63+5+30 = 209, which wraps to low 9 and high 1.
        If (SystemSettings(55) = "0") Then
            TxBu(0) = Asc("?")
            TxBu(1) = Asc("0")
            TxBu(2) = Asc("?")
            sumchk1 = 0
            sumchk2 = 0
            For i = 0 To Total Step 1
                tempI = TxBu(i)
                ' Values above 235 do not fit a byte with the offset: they are counted and sent as zero.
                If tempI > 235 Then
                    tempI = 0
                End If
                sumchk1 = sumchk1 + tempI
                If (sumchk1 > 199) Then
                    sumchk1 = sumchk1 - 200
                    sumchk2 = sumchk2 + 1
                End If
                TxBfst(i) = tempI + 20
            Next
            TxBfst(Total + 1) = sumchk2 + 20
            TxBfst(Total + 2) = sumchk1 + 20
            TxBfst(Total + 3) = &HFE
            TxBfst(Total + 4) = &HFE
            ' The target address is byte 3 of the payload, recovered by removing the offset.
            Address = TxBfst(3) - 20
        End If
        ' Network frame: 0xFD, 0x16, the remote id split into hundreds and units plus 20, and
        ' sourcePort. Payload bytes 7..Total move up one index, with the checksum at 6 (low) and 7
        ' (high) and 0xFE last. That makes Total+3 bytes. Example: id 1234 gives bytes 32 and 54.
        If (SystemSettings(55) = "1") Then
            TxBfst(0) = &HFD
            TxBfst(1) = &H16
            Address = RemotePortId(Me.Address)
            sumchk1 = Address \ 100
            If sumchk1 > 100 Then
                sumchk1 = 0
            End If
            TxBfst(2) = sumchk1 + 20
            sumchk1 = sumchk1 * 100
            Address = Address - sumchk1
            If Address > 100 Then
                Address = 0
            End If
            TxBfst(3) = Address + 20
            TxBfst(4) = sourcePort(0)
            TxBfst(5) = sourcePort(1)
            sumchk1 = 0
            sumchk2 = 0
            For i = 7 To Total
                ' As in the serial frame, values above 235 go out as zero.
                tempI = TxBu(i)
                If tempI > 235 Then tempI = 0
                TxBfst(i + 1) = tempI + tempB
            Next
            Total = Total + 2
            ' The checksum covers the shifted payload at TxBfst(8..Total+1), with the offset
            ' removed again. The high count wraps to 0 past 199.
            For k = 8 To Total - 1
                sumchk1 = sumchk1 + TxBfst(k) - 20
                If (sumchk1 > 199) Then
                    sumchk1 = sumchk1 - 200
                    sumchk2 = sumchk2 + 1
                    If (sumchk2 > 199) Then
                        sumchk2 = 0
                    End If
                End If
            Next
            TxBfst(6) = sumchk1 + 20
            TxBfst(7) = sumchk2 + 20
            TxBfst(Total) = &HFE
            ' A known remote id sends through the server. Otherwise a complete 16-character ID
            ' with a 6-character password asks the server for a route, and this frame is not sent.
            ' Otherwise the frame goes to the local port at the units part of the id.
            If (RemotePortId(Me.Address) > 0) Then
                SendDataSdserver(TxBfst, Total + 1)
            Else
                If (DevicePassword(Me.Address).Length = 6 And DeviceID(Me.Address).Length = 16) Then
                    RequestRemoteDevice(DeviceID(Me.Address), DevicePassword(Me.Address))
                Else
                    If (PortErrorRecovery(Address) = 0) Then
                        On Error GoTo Error1
                        If (DRABETRO_PORT.PortWrite(TxBfst, Total + 1, Address)) Then
                            PortActiveTimer(Address) = 10
                        End If
                    End If
                End If
            End If
        Else
            If (PortErrorRecovery(Address) = 0) Then
                On Error GoTo Error1
                If (DRABETRO_PORT.PortWrite(TxBfst, Total + 5, Address)) Then
                    PortActiveTimer(Address) = 10
                Else
                    ' A failed write closes the port only for devices whose stored ID is at most 5
                    ' characters.
                    If (Len(DeviceID(Address)) <= 5) Then
                        DRABETRO_PORT.ClosePort()
                    End If
                End If
            End If
        End If
Error1:
    End Sub
    ''' <summary>
    ''' Shows SendCommand and runs the same full database update that Sec_Timer triggers when its
    ''' countdown ends.
    ''' </summary>
    Private Sub ToolStripButton14_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton14.Click
        SendCommand.MdiParent = Me
        SendCommand.Show()
        Call SendCommand.UpdateDataBaseAll()
    End Sub
    '-----------------------------
    Private Sub SettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        ' The menu check mark keeps the settings form from being reopened while it is marked open.
        If (SettingsToolStripMenuItem.Checked = False) Then
            SystemSettingForm.MdiParent = Me
            SystemSettingForm.Show()
            SystemSettingForm.UpdateTools()
            SettingsToolStripMenuItem.Checked = True
        End If
    End Sub
    '---------------------
    Private Sub Sec_Timer_Tick(sender As System.Object, e As System.EventArgs) Handles Sec_Timer.Tick
        If (ControllerRead_Sec > 0) Then
            ControllerRead_Sec -= 1
        Else
            If (ControllerRead_Minute > 0) Then
                ControllerRead_Minute -= 1
                ControllerRead_Sec = 59
            Else
                If (ControllerRead_Hour > 0) Then
                    ControllerRead_Hour -= 1
                    ControllerRead_Sec = 59
                    ControllerRead_Minute = 59
                Else
                    ' Controller countdown ended: the picture form is shown if needed, its last
                    ' row selected and a scan started. SystemSettings(48) "0" to "3" reloads 1, 4,
                    ' 8 or 24 hours. Any other value leaves all zero, so the scan repeats on the
                    ' next tick.
                    If (ControllerSettingsToolStripMenuItem.Checked = False) Then
                        PictureFrm.MdiParent = Me
                        PictureFrm.Show()
                        ControllerSettingsToolStripMenuItem.Checked = True
                        PictureFrm.DataGridView1.Item(0, PictureFrm.DataGridView1.RowCount - 1).Selected = True
                    End If
                    PictureFrm.InitialiseScan()
                    ControllerRead_Minute = 0
                    ControllerRead_Sec = 0
                    If (SystemSettings(48) = "0") Then
                        ControllerRead_Hour = 1
                    End If
                    If (SystemSettings(48) = "1") Then
                        ControllerRead_Hour = 4
                    End If
                    If (SystemSettings(48) = "2") Then
                        ControllerRead_Hour = 8
                    End If
                    If (SystemSettings(48) = "3") Then
                        ControllerRead_Hour = 24
                    End If
                End If
            End If
        End If
        If (DataBaseRead_Sec > 0) Then
            DataBaseRead_Sec = DataBaseRead_Sec - 1
        Else
            If (DataBaseRead_Minute > 0) Then
                DataBaseRead_Minute -= 1
                DataBaseRead_Sec = 59
            Else
                If (DataBaseRead_Hour > 0) Then
                    DataBaseRead_Hour -= 1
                    DataBaseRead_Minute = 59
                    DataBaseRead_Sec = 59
                Else
                    SendCommand.MdiParent = Me
                    SendCommand.Show()
                    Call SendCommand.UpdateDataBaseAll()
                    ' The database countdown reloads to 25 minus the current hour. At 14:30 this
                    ' gives 11 hours, which ends near 01:30 if the timer ticks once a second.
                    DataBaseRead_Hour = 25 - Now.Hour
                End If
            End If
        End If
        ' Str puts a leading space before non-negative numbers, so the labels show spaces around
        ' the colons.
        Label_ControllerUpdate.Text = "Next controller updates after: " + Str(ControllerRead_Hour) + ":" + Str(ControllerRead_Minute) + ":" + Str(ControllerRead_Sec)
        Label_DataBaseUpdate.Text = "Next database update after: " + Str(DataBaseRead_Hour) + ":" + Str(DataBaseRead_Minute) + ":" + Str(DataBaseRead_Sec)
    End Sub

    Private Sub ControllerSettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ControllerSettingsToolStripMenuItem.Click
        Call PictureClick()
    End Sub

    Private Sub Button1_Click_3(sender As System.Object, e As System.EventArgs)
        SystemSettings(55) = "1"
    End Sub

#Region " DRABETRO server connection"
    ''' <summary>
    ''' The IPAddress argument is replaced by the first DNS address of SystemSettings(57).
    ''' Connecting is asynchronous, and exceptions here are dropped without touching
    ''' ServerConnectFlg.
    ''' </summary>
    Private Sub ConnectSDSserver(ByVal IPAddress As String, ByVal portNumber As Int32)
        Dim remoteEP As IPEndPoint
        Try
            IPAddress = Dns.GetHostAddresses(SystemSettings(57))(0).ToString
            Dim ipAdd As System.Net.IPAddress = System.Net.IPAddress.Parse(IPAddress)
            remoteEP = New IPEndPoint(ipAdd, portNumber)
            clientSocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            clientSocket.BeginConnect(remoteEP, New AsyncCallback(AddressOf OnConnect), Nothing)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs on a thread-pool thread. byteData must already be allocated, or the Catch leaves
    ''' ServerConnectFlg False.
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
    ''' EndReceive returns 0 when the remote side closes, and the flag is still raised with a length
    ''' of 0.
    ''' </summary>
    Private Sub OnReceive(ByVal ar As IAsyncResult)
        Dim socket As Socket = ar.AsyncState()
        Try
            ' UpdateSerialDataTimer handles the chunk and re-arms receiving into byteData.
            ServerDataLen = socket.EndReceive(ar)
            ServerDataAvailableFlg = True
        Catch ex As Exception
            ServerConnectFlg = False
        End Try
    End Sub
    ''' <summary>
    ''' Filled by makePasskey from SystemSettings(56) and (57).
    ''' </summary>
    Dim DeviceTempId, password As String
    ''' <summary>
    ''' While True, further 0xFE bytes start no new frame.
    ''' </summary>
    Private ServerDataPacketFlg As Boolean
    ''' <summary>
    ''' Each byte is stored before it is examined. 0xFD is written at the old position and the count
    ''' restarts at 1, so the next byte lands at index 1. Example: FD a b FE puts a at 1, b at 2 and
    ''' FE at 3, with the count ending at 3.
    ''' </summary>
    Private Sub ProcessServerData(ByVal data As Byte(), ByVal DataLength As Integer)
        Dim tempI, i As Integer
        Dim tempB As Byte
        tempI = DataLength - 1
        For i = 0 To tempI
            tempB = data(i)
            RxBuffer(RxBufferCnt) = tempB
            If (tempB = &HFD) Then
                RxBufferCnt = 0
            End If
            If (RxBufferCnt < 511) Then
                RxBufferCnt += 1
            End If
            If (ServerDataPacketFlg = False) Then
                If (tempB = &HFE) Then

                    ServerDataPacketFlg = True
                    ' On 0xFE the count steps back to the end marker's index, and the frame is
                    ' handled at once; serialPort1_OnComm clears the flag and the count.
                    If (RxBufferCnt > 1) Then
                        RxBufferCnt = RxBufferCnt - 1
                    End If
                    serialPort1_OnComm(RxBuffer, 0)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' The flag and the red indicator change before Close, so they update even when the socket is
    ''' already Nothing.
    ''' </summary>
    Private Sub Dis_ConnectSDSserver()
        Try
            ServerConnectFlg = False
            Label_ServerIndication.BackColor = Color.Red
            clientSocket.Close()
            clientSocket = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SendDataSdserver(ByVal Message As Byte(), ByVal Length As Integer)
        Dim Buffer As Byte()
        Dim i As Integer
        ReDim Buffer(Length - 1)
        ' Only the first Length bytes are copied, because callers pass larger buffers. Nothing is
        ' sent when the socket is not connected, and send errors are dropped.
        For i = 0 To Length - 1
            Buffer(i) = Message(i)
        Next
        Try
            ' A socket that is Nothing throws here and is caught like any send error.
            If (clientSocket.Connected) Then
                clientSocket.Send(Buffer)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds command 20: ID characters at 2-17, a comma, password characters at 19-24, and a
    ''' space. Bytes 26-41 then alternate doubled RxBuffer values, with RxBuffer(9) down to (2)
    ''' against RxBuffer(10) up to (17). 0xFE goes at 42, and 43 bytes are sent. A shorter ID or
    ''' password makes Convert.ToChar fail on an empty string, and nothing is sent.
    ''' </summary>
    Private Sub makePasskey()
        Dim a As Char
        DeviceTempId = SystemSettings(56)
        password = SystemSettings(57)
        TxBuffer(0) = &HFD
        TxBuffer(1) = 20
        Try
            For i = 1 To 16
                a = Convert.ToChar(Mid(DeviceTempId, i, 1))
                TxBuffer(i + 1) = Convert.ToByte(a)
            Next
            TxBuffer(18) = 44
            For i = 1 To 6
                a = Convert.ToChar(Mid(password, i, 1))
                TxBuffer(i + 18) = Convert.ToByte(a)
            Next
            TxBuffer(25) = 32
            Dim k, j, cnt As Integer
            j = 9
            cnt = 26
            For k = 2 To 9
                TxBuffer(cnt) = RxBuffer(j) + RxBuffer(j)
                cnt = cnt + 1
                TxBuffer(cnt) = RxBuffer(k + 8) + RxBuffer(k + 8)
                cnt = cnt + 1
                j = j - 1
            Next
            TxBuffer(cnt) = &HFE
            cnt = cnt + 1
            SendDataSdserver(TxBuffer, cnt)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds command 25: the remote ID and password, a space, then this station's ID and password
    ''' from settings 56 and 57, separated by commas, with 0xFE at 49 (50 bytes). RemoteServerEn
    ''' stays False until getRemotePort handles the reply.
    ''' </summary>
    Public Sub RequestRemoteDevice(ByVal RemoteDeviceID As String, ByVal RemoteDevicePassword As String)
        Dim a As Char
        RemoteServerEn = False
        TxBuffer(0) = &HFD
        TxBuffer(1) = 25
        Try
            For i = 1 To 16
                a = Convert.ToChar(Mid(RemoteDeviceID, i, 1))
                TxBuffer(i + 1) = Convert.ToByte(a)
            Next
            TxBuffer(18) = 44
            For i = 1 To 6
                a = Convert.ToChar(Mid(RemoteDevicePassword, i, 1))
                TxBuffer(i + 18) = Convert.ToByte(a)
            Next
            TxBuffer(25) = 32
            For i = 1 To 16
                a = Convert.ToChar(Mid(SystemSettings(56), i, 1))
                TxBuffer(i + 25) = Convert.ToByte(a)
            Next
            TxBuffer(42) = 44
            For i = 1 To 6
                a = Convert.ToChar(Mid(SystemSettings(57), i, 1))
                TxBuffer(i + 42) = Convert.ToByte(a)
            Next
            TxBuffer(49) = &HFE
            SendDataSdserver(TxBuffer, 50)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The shortest frame: start, command 0 and end marker, three bytes.
    ''' </summary>
    Public Sub keep_alive()
        TxBuffer(0) = &HFD
        TxBuffer(1) = 0
        TxBuffer(2) = &HFE
        SendDataSdserver(TxBuffer, 3)
    End Sub
    ''' <summary>
    ''' Reverses the id split used in MakeSumCheckAndsend. Bytes 32 and 54 give (12)*100+34 = 1234.
    ''' The 16 characters at 7-22 pick the matching DeviceID slots, and bytes 4-5 become sourcePort.
    ''' </summary>
    Private Sub getRemotePort()
        Dim i, TEMPN, RemoteId As Integer
        Dim remotePort As String = ""
        Dim TempB As Byte = 20
        RemoteId = (RxBuffer(2) - TempB) * 100 + RxBuffer(3) - TempB
        For i = 7 To 22
            remotePort = remotePort + Convert.ToChar(RxBuffer(i))
        Next
        ' Every DeviceID entry matching the 16-character ID gets the id, so the array needs at
        ' least 201 entries.
        For TEMPN = 0 To 200
            If (DeviceID(TEMPN) = remotePort) Then
                RemotePortId(TEMPN) = RemoteId
            End If
        Next
        sourcePort(0) = RxBuffer(4)
        sourcePort(1) = RxBuffer(5)
        RemoteServerEn = True
    End Sub
#End Region
    ''' <summary>
    ''' Set and cleared from socket callbacks as well as from Dis_ConnectSDSserver.
    ''' </summary>
    Private ServerConnectFlg As Boolean
    ''' <summary>
    ''' Indexed by device slot. Zero means no server route, so MakeSumCheckAndsend uses the remote
    ''' request or the local port instead.
    ''' </summary>
    Public RemotePortId() As Integer
    Private Sub ServerConfigToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ServerConfigToolStripMenuItem.Click
        WifiConfig.MdiParent = Me
        WifiConfig.Show()
    End Sub
    Private Sub Menu_WifiConfig_Click(sender As System.Object, e As System.EventArgs) Handles Menu_WifiConfig.Click
        ' The first click shows the form and sets the check mark. Later clicks only focus it.
        If (Menu_WifiConfig.Checked = False) Then
            Weather_Frm.MdiParent = Me
            Weather_Frm.Show()
            Menu_WifiConfig.Checked = True
        Else
            Weather_Frm.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Puts 0x21 at payload index 7 and zeros at 8 and 9 before MakingTxBuffer builds the outgoing
    ''' command.
    ''' </summary>
    Private Sub ResetControllerPasswordToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResetControllerPasswordToolStripMenuItem.Click
        TxBuffer(7) = &H21
        TxBuffer(8) = 0
        TxBuffer(9) = 0
        MakingTxBuffer()
    End Sub
End Class
