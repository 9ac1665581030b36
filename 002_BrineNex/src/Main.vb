' Decodes frames received from the controllers over the serial link and builds the frames sent
' back to them. ExecuteDataReceived looks at the command byte SerialBuffer(4) and copies the
' payload into shared buffers such as WiringListBuffers, InputSettingBuffer, ProgramBuffer,
' LogFileBuffer and DataBaseBuffer, then refreshes the MDI child form that shows that buffer.
' Outgoing frames are built in TxBuffer, with the command at index 7, a sub-byte at 8 and the
' payload from 9, and are sent by MakeSumCheckAndsend or MakingTxBuffer. The read and write
' handlers ask the user to confirm, set shared state (ReadWriteFlg, WriteListStatus, WrRdCounter,
' ReceiveData, EEPROM_Page, EEPROM_Max), then start ReadTimer, WriteTimer or ReadListTimer. Paged
' replies are accepted only when their page number equals EEPROM_Page, and accepting one sets
' ReceiveData back to 1.
Imports System.IO.Ports
Imports System.Text
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Partial Public Class Main
    Inherits Form

#Region "Serial Port Interface"
    ''' <summary>
    ''' The command checks are separate Ifs, not ElseIf, so every matching block runs for a frame.
    ''' Weather, key feedback and scan replies are handled from any sender, while the block further
    ''' down needs ReceivedAddress to equal RemotePortId(Address).
    ''' </summary>
    Private Sub ExecuteDataReceived()
        Dim CMDID As Integer
        ' The weather text starts at SerialBuffer(6) and is WeatherInputLength bytes long.
        If SerialBuffer(4) = &H24 Then '$
            ' The array has WeatherInputLength+2 slots and the loop copies WeatherInputLength+1
            ' bytes. For example, a length of 20 copies SerialBuffer(6..26) into
            ' WeatherBuffer(0..20).
            Dim WeatherBuffer(WeatherInputLength + 1) As Byte
            For j = 0 To WeatherInputLength
                WeatherBuffer(j) = SerialBuffer(j + 6)
            Next
            If WeatherInputLength > 10 Then
                ' Only the first WeatherInputLength bytes are decoded, so the extra copied byte is
                ' not part of the string.
                Dim WeatherInput As String = Encoding.UTF8.GetString(WeatherBuffer, 0, WeatherInputLength)
                Dim NewLine() As String = WeatherInput.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
                ' A missing line, a missing '=' or an unparsable number throws and is swallowed,
                ' so that frame updates no weather slot.
                Try
                    Dim First() As String = NewLine(17).Split("="c)
                    Dim Second() As String = NewLine(18).Split("="c)
                    If WeatherPort(0) = ReceivedAddress Then
                        CMDID = 0
                    End If

                    ' Each of the four WeatherPort slots that matches the sender gets the same
                    ' pair of values.
                    For i = 0 To 3
                        If WeatherPort(i) = ReceivedAddress Then
                            updateWeatherData(i, Double.Parse(First(1)), Double.Parse(Second(1)))
                        End If
                    Next
                Catch ex As Exception

                End Try
            Else
            End If
            ' WTfrm gets the raw bytes whether or not the text was long enough or parsed.
            WTfrm.UpdateResult(WeatherBuffer)
        End If
        ' SerialBuffer(5) carries the feedback code.
        If SerialBuffer(4) = 8 Then ' SendKeyNumber
            FeedBackNumber = SerialBuffer(5)
            ' Code 29 settles weather sends. For each of the 201 slots whose port id matches the
            ' sender, the pending amounts are taken off the balances and then cleared. For
            ' example, an ET balance of 10 with 3 pending becomes 7, with 0 pending.
            If FeedBackNumber = 29 Then
                For Weather = 0 To 200
                    If ReceivedAddress = RemotePortId.Item(Weather) Then
                        ControllerETBalance(Weather) = ControllerETBalance(Weather) - ControllerETSendBuffer(Weather)
                        ControllerRainfallBalance(Weather) = ControllerRainfallBalance(Weather) - ControllerRainfallSendBuffer(Weather)
                        ControllerETSendBuffer(Weather) = 0
                        ControllerRainfallSendBuffer(Weather) = 0
                        ControllerEtresult(Weather) = "Success"
                    End If
                Next
                WeatherBroadCastingFrm.UpdateControllerWeatherStatus()
            End If
            ' Any code-8 frame from the selected controller sets both acknowledge flags, whatever
            ' the code.
            If ReceivedAddress = RemotePortId.Item(Address) Then
                ReceiveData = 1
                Rx_FeedBack = 1
            End If
            ' ActiveMdiChild is checked for Nothing first because no child may be open.
            If ActiveMdiChild IsNot Nothing AndAlso ActiveMdiChild.Name = "SendCommand" Then
                For CommandFeedBack = 0 To 200
                    If ReceivedAddress = RemotePortId.Item(CommandFeedBack) Then
                        SendCommand.FeedBackExecute(CommandFeedBack)
                    End If
                Next
            End If
        End If


        ' ScanData(0) takes SerialBuffer(0), and ScanData(1..164) take SerialBuffer(6..169).
        ' DataLoader then runs once for every slot index whose port id equals the sender.
        If SerialBuffer(4) = &H19 Then ' Primary Scan version 2  &H19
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


        If ReceivedAddress = RemotePortId.Item(Address) Then
            If SerialBuffer(4) = 12 Then
                Try
                    ' Exceptions raised while displaying the keyboard frame are swallowed.
                    If Keyboard.Enabled Then
                        Keyboard.Display(SerialBuffer)
                    End If
                Catch ex As Exception

                End Try
            End If
            If SerialBuffer(4) = 13 Then ' TwOnline
                ' The menu item's Checked state is used as the flag that the form is open.
                If WiringListToolStripMenuItem.Checked Then
                    WiringList.DisplayTwOnline(SerialBuffer)
                End If
            End If
            ' SerialBuffer(6..101) fills WiringListBuffers(1..96). A byte of 97 or more is not
            ' stored, so the old entry stays, and ReadFlg drops to 0. ReadFlg therefore ends at 1
            ' only if all 96 bytes are below 97.
            If SerialBuffer(4) = 15 Then ' wiring list sending
                ReadFlg = 1
                For i = 1 To 96
                    CMDID = SerialBuffer(i + 5)
                    If CMDID < 97 Then
                        WiringListBuffers(i) = Convert.ToByte(CMDID)
                    Else
                        ReadFlg = 0
                    End If
                Next
                If WiringListToolStripMenuItem.Checked = False Then
                    WiringList.MdiParent = Me
                    WiringList.Show()
                    WiringListToolStripMenuItem.Checked = True
                End If
                WiringList.UpdateWiringListBox()
                ReceiveData = 1
                FeedBackNumber = 18
            End If
            ' SerialBuffer(6..39) fills InputSettingBuffer(1..34). The Read and Write buttons,
            ' disabled when the transfer started, are re-enabled here.
            If SerialBuffer(4) = 24 Then ' Input Setting Read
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
                ReadFlg = 2
                InputFrm.ReadBtn.Enabled = True
                InputFrm.WriteBtn.Enabled = True
                ReceiveData = 1
                FeedBackNumber = 23
            End If
            ' SerialBuffer(6..246) fills ProgramStatusBuffer(0..240).
            If SerialBuffer(4) = 34 Then ' Program Status
                FeedBackNumber = 34
                ReadWriteFlg = 0
                For i = 0 To 240
                    ProgramStatusBuffer(i) = SerialBuffer(i + 6)
                Next
                If Me.ProgramStatusToolStripMenuItem.Checked = False Then
                    StatusFrm.MdiParent = Me
                    StatusFrm.Show()
                    ProgramStatusToolStripMenuItem.Checked = True
                Else
                    StatusFrm.Focus()
                End If
                StatusFrm.UpdateControls()
                ReadFlg = 2
                ReceiveData = 1
            End If
            ' The two 16-byte lists come from SerialBuffer(6..21) and SerialBuffer(23..38), so
            ' SerialBuffer(22) is skipped.
            If SerialBuffer(4) = 35 Then ' Password List
                For i = 0 To 15
                    PasswordList1(i) = SerialBuffer(i + 6)
                Next
                For i = 0 To 15
                    PasswordList2(i) = SerialBuffer(i + 23)
                Next
                PasswordListFrm.UpdateControls()
                ReadFlg = 2
                ReceiveData = 1
                FeedBackNumber = 35
            End If
            If SerialBuffer(4) = 20 Then  ' Program
                Temp = SerialBuffer(5)
                ' Only pages 2 to 26 that equal the requested EEPROM_Page are stored, so stale or
                ' repeated pages are ignored.
                If (Temp > 1) And (Temp < 27) Then
                    If Temp = EEPROM_Page Then
                        ReceiveData = 1
                        ' The target index starts at (page-4)*224-160. For page 4 the first 160
                        ' bytes are dropped and ProgramBuffer(0..63) gets SerialBuffer(166..229).
                        ' Page 5 fills 64..287, and pages 2 and 3 write nothing.
                        Temp = Temp - 4
                        Temp = Temp * 224 - 161
                        For i = 0 To 223
                            Temp += 1
                            If (Temp > -1) Then ProgramBuffer(Temp) = SerialBuffer(i + 6)
                        Next
                    End If
                End If
            End If
            If SerialBuffer(4) = 22 Then   ' LogFile
                Temp = SerialBuffer(5)
                ' Pages 0 to 27 are accepted. Page n fills LogFileBuffer(n*224 .. n*224+223), so
                ' page 2 fills 448..671.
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
            If SerialBuffer(4) = 26 Then   ' DataBase
                Temp = SerialBuffer(5)
                If Temp = EEPROM_Page Then
                    ReceiveData = 1
                    ' Each page holds 168 bytes. Page 1 is moved to offset 168
                    ' (DataBaseBuffer(168..335)), and any other page number is used as the offset
                    ' itself.
                    If Temp = 1 Then Temp = 168
                    For i = 0 To 167
                        DataBaseBuffer(i + Temp) = SerialBuffer(i + 6)
                    Next
                    DatabaseFrm.ReadDataBase()
                End If
            End If
            ' Command bytes 40 and 42 are rewritten to 2 in SerialBuffer after all the checks
            ' above, so no block in this method acts on them.
            If SerialBuffer(4) = 40 Then SerialBuffer(4) = 2 ' Provision for IO connectivity
            If SerialBuffer(4) = 42 Then SerialBuffer(4) = 2
        End If

    End Sub

    ''' <summary>
    ''' MemoryReadFinish runs only when every BulkReadCntBuffer entry from 33 to 185 is nonzero; a
    ''' single zero holds it back. ReadStartup clears from 32, but index 32 is not checked here.
    ''' </summary>
    Private Sub CheckBulkReadOk()
        Dim x As Byte
        Dim Mask As Byte
        Mask = 1
        For x = 33 To 185
            If BulkReadCntBuffer(x) = 0 Then Mask = 0
        Next
        If Mask = 1 Then
            MemoryReadFinish()
        End If
    End Sub

#End Region

#Region "Send One Frame"


    ''' <summary>
    ''' The Programs array must have at least eight elements, which go to TxBuffer(9..16). The frame
    ''' is sent to the selected Address with 16 as the last index.
    ''' </summary>
    Public Sub CommandSet(ByVal CommandNumber As Byte, ByVal Programs() As Byte)
        TxBuffer(4) = 18
        TxBuffer(5) = Password1
        TxBuffer(6) = Password2
        TxBuffer(7) = 104
        TxBuffer(8) = CommandNumber
        TxBuffer(9) = Programs(0)
        TxBuffer(10) = Programs(1)
        TxBuffer(11) = Programs(2)
        TxBuffer(12) = Programs(3)
        TxBuffer(13) = Programs(4)
        TxBuffer(14) = Programs(5)
        TxBuffer(15) = Programs(6)
        TxBuffer(16) = Programs(7)
        MakeSumCheckAndsend(TxBuffer, 16, Address)
    End Sub
    Public Sub SendWeatherCMD(Keynumber As String)
        TxBuffer(7) = 36
        TxBuffer(8) = 0
        ' A Keynumber that is not a number from 0 to 255 makes Convert.ToByte throw.
        TxBuffer(9) = Convert.ToByte(Keynumber)
        MakingTxBuffer()
    End Sub
#End Region

#Region "Read And Write"

#End Region


    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        WiringList.MdiParent = Me
        WiringList.Show()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RxCounter = 0
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ReadButtonClick()
    End Sub
    ''' <summary>
    ''' An MDI child must be active. Its Name picks which read starts, and any other name does
    ''' nothing.
    ''' </summary>
    Private Sub ReadButtonClick()
        If ActiveMdiChild.Name = "WiringList" Then
            ReadWiringlistClick()
        End If
        If ActiveMdiChild.Name = "InputFrm" Then
            ReadInputlistClick()
        End If
        If ActiveMdiChild.Name = "ProgramSettings" Then
            ReadProgramSettingClick()
        End If
        If ActiveMdiChild.Name = "Program" Then
            ReadProgramlistClick()
        End If
        If ActiveMdiChild.Name = "LogFile" Then
            ReadLogClick()
        End If
        If ActiveMdiChild.Name = "StatusFrm" Then
            ' The status controls are cleared before the new request is sent.
            StatusFrm.resetControls()
            ReadStatus()
        End If
    End Sub
    ''' <summary>
    ''' This handler serves both the menu item and ToolStripButton4.
    ''' </summary>
    Private Sub InputListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputListToolStripMenuItem.Click, ToolStripButton4.Click
        If InputListToolStripMenuItem.Checked = False Then
            InputFrm.MdiParent = Me
            InputFrm.Show()
            InputListToolStripMenuItem.Checked = True
        Else
            InputFrm.Focus()
        End If
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        writeToControllerClick()
    End Sub
    ''' <summary>
    ''' Writes are only wired up for the wiring list, input settings and program forms.
    ''' </summary>
    Private Sub writeToControllerClick()
        If ActiveMdiChild.Name = "WiringList" Then
            WriteWiringlistClick()
        End If
        If ActiveMdiChild.Name = "InputFrm" Then
            WriteInputlistClick()
        End If
        If ActiveMdiChild.Name = "Program" Then
            WriteProgramlistClick()
        End If
    End Sub
    Public Sub ReadProgramlistClick()
        ' Refuses to start while a paged read or write is running. MsgBox returns 6 when Yes is
        ' chosen.
        If Not WriteTimer.Enabled And Not ReadTimer.Enabled Then
            Dim MessageBoxAns As Integer
            MessageBoxAns = MsgBox("Do you want read Program List from the Controller", MsgBoxStyle.YesNo, "Read " & Program.Text)
            If MessageBoxAns = 6 Then
                If keyboardToolStripMenuItem.Checked Then
                End If
                ReadWriteFlg = 1
                LogEEPROM_Flg = 0
                StopButton.Visible = True
                ' Program reads ask for pages 4 to 22: the timer adds 1 before each request and stops
                ' at 23. These must be set before ReadStartup, which copies them into the progress bar.
                EEPROM_Page = 3
                EEPROM_Max = 23
                ReceiveData = 1
                ReadTimer.Enabled = True
                Program.ReadBtn.Enabled = False
                Program.WriteBtn.Enabled = False
                ReadStartup()
            End If
        Else
            MsgBox("Doing another operation", vbOKOnly)
        End If
    End Sub

    ''' <summary>
    ''' Clears the bulk-read counters so that CheckBulkReadOk starts fresh. The progress bar range
    ''' comes from the page settings, for example 3 to 23 for a program read.
    ''' </summary>
    Private Sub ReadStartup()
        For i As Byte = 32 To 185
            BulkReadCntBuffer(i) = 0
        Next
        ProgressBar1.Visible = True
        ProgressBar1.Maximum = EEPROM_Max
        ProgressBar1.Minimum = EEPROM_Page
    End Sub

    Public Sub ReadProgramSettingClick()
        ReadProgramSetting()
    End Sub

    ''' <summary>
    ''' List reads run on ReadListTimer at 20 ms. WriteListStatus selects the list: 1 for the wiring
    ''' list, 2 for input settings, 4 for passwords. This read does not check whether ReadTimer or
    ''' WriteTimer is running.
    ''' </summary>
    Public Sub ReadInputlistClick()
        Dim MessageBoxAns As Integer
        MessageBoxAns = MsgBox("Do you want read Input Settings from the Controller", MsgBoxStyle.YesNo, "Read " & InputFrm.Text)
        If MessageBoxAns = 6 Then
            InputFrm.ReadBtn.Enabled = False
            InputFrm.WriteBtn.Enabled = False
            ReadListTimer.Interval = 20
            ReadListTimer.Start()
            ReceiveData = 0
            WriteListStatus = 2
            WrRdCounter = 1
        End If
    End Sub

    Public Sub ReadLogClick()
        If Not WriteTimer.Enabled And Not ReadTimer.Enabled Then
            Dim MessageBoxAns As Integer
            MessageBoxAns = MsgBox("Do you want read Log File from the Controller", MsgBoxStyle.YesNo, "Read " & LogFile.Text)
            If MessageBoxAns = 6 Then
                If keyboardToolStripMenuItem.Checked Then
                    Keyboard.Close()
                    keyboardToolStripMenuItem.Checked = False
                End If
                ' LogEEPROM_Flg 1 marks a log read, 0 a program read and 2 a database read. The
                ' pages run from -1 up to 27.
                ReadWriteFlg = 1
                LogEEPROM_Flg = 1
                ProgressBar1.Visible = True
                StopButton.Visible = True
                EEPROM_Page = -1
                EEPROM_Max = 27
                ReceiveData = 1
                ReadTimer.Enabled = True
                ProgressBar1.Maximum = EEPROM_Max
                ProgressBar1.Minimum = 0
            End If
        Else
            MsgBox("Doing another Operation ", vbOKOnly)
        End If
    End Sub

    '*******************************************************************************
    '*  Wiring List
    '*******************************************************************************
    Public Sub ReadWiringlistClick()
        ' Sets up the same ReadListTimer sequence as the input read, but with WriteListStatus 1.
        Dim MessageBoxAns As Integer
        MessageBoxAns = MsgBox("Do you want read Wiring List from the Controller", MsgBoxStyle.YesNo, "Read " & WiringList.Text)
        If MessageBoxAns = 6 Then
            WiringList.ReadBtn.Enabled = False
            WiringList.WriteBtn.Enabled = False
            ReadListTimer.Interval = 20
            ReadListTimer.Start()
            ReceiveData = 0
            WrRdCounter = 1
            WriteListStatus = 1
        End If
    End Sub
    Public Sub ReadPasswordlistClick()
        Dim MessageBoxAns As Integer
        MessageBoxAns = MsgBox("Do you want read Password List from the Controller", MsgBoxStyle.YesNo, "Read " & PasswordListFrm.Text)
        If MessageBoxAns = 6 Then
            PasswordListFrm.ReadBtn.Enabled = False
            PasswordListFrm.WriteBtn.Enabled = False
            ReadListTimer.Interval = 20
            ReadListTimer.Start()
            ReceiveData = 0
            WrRdCounter = 1
            WriteListStatus = 4
            ' Unlike the wiring and input reads, this one also sends its request frame at once.
            ReadPasswordList()
        End If
    End Sub
    Public Sub WriteWiringlistClick()
        Dim MessageBoxAns As Integer
        MessageBoxAns = MsgBox("Do You want write Wiring List to the Controller?", MsgBoxStyle.YesNo, "Write " & WiringList.Text)
        If MessageBoxAns = 6 Then
            ' The list writes start WriteListTimer with WrRdCounter 0, while the reads use 1.
            ReadWriteFlg = 1
            WiringList.Update()
            WriteListStatus = 1
            WrRdCounter = 0
            ReceiveData = 0
            WriteListTimer.Start()
            WiringList.ReadBtn.Enabled = False
            WiringList.WriteBtn.Enabled = False
        End If
    End Sub
    Public Sub WritePasswordlistClick()
        Dim MessageBoxAns As Integer
        MessageBoxAns = MsgBox("Do You want write Password List to the Controller?", MsgBoxStyle.YesNo, "Write " & PasswordListFrm.Text)
        If MessageBoxAns = 6 Then
            ReadWriteFlg = 1
            WriteListStatus = 4
            WrRdCounter = 0
            ReceiveData = 0
            WriteListTimer.Start()
            PasswordListFrm.ReadBtn.Enabled = False
            PasswordListFrm.WriteBtn.Enabled = False
            ' The password frame is sent right after WriteListTimer starts.
            WritePasswordListSetting()
        End If
    End Sub
    '*******************************************************************************
    '*  Program
    '*******************************************************************************
    Public Sub WriteProgramlistClick()
        If Not WriteTimer.Enabled And Not ReadTimer.Enabled Then
            Dim MessageBoxAns As Integer
            MessageBoxAns = MsgBox("Do You want write Program List to the Controller?", MsgBoxStyle.YesNo, "Write " & Program.Text)
            If MessageBoxAns = 6 Then
                If keyboardToolStripMenuItem.Checked Then
                    Keyboard.Close()
                    keyboardToolStripMenuItem.Checked = False
                End If
                ' FeedBackNumber 21 matches the command byte used by WriteProgramLists. The pages
                ' run from -1 up to 181.
                ReadWriteFlg = 1
                Rx_FeedBack = 1
                FeedBackNumber = 21
                EEPROM_Page = -1
                LastInPage = -7
                EEPROM_Max = 181
                WriteTimer.Start()
                ProgressBar1.Visible = True
                StopButton.Visible = True
                ProgressBar1.Maximum = EEPROM_Max
                ProgressBar1.Minimum = 0
                Program.ReadBtn.Enabled = False
                Program.WriteBtn.Enabled = False
            End If
        Else
            MsgBox("Doing another operation", vbOKOnly)
        End If

    End Sub
    '*******************************************************************************
    '*  Input
    '*******************************************************************************
    Public Sub WriteInputlistClick()
        ' UpdateBuffer runs before the prompt and again after Yes. The frame is sent only after
        ' WriteListTimer has started.
        InputFrm.UpdateBuffer()
        Dim MessageBoxAns As Integer
        MessageBoxAns = MsgBox("Do You want write InputSettings to the Controller?", MsgBoxStyle.YesNo, "Write " & InputFrm.Text)
        If MessageBoxAns = 6 Then
            ReadWriteFlg = 1
            InputFrm.UpdateBuffer()
            WriteListStatus = 2
            WrRdCounter = 0
            ReceiveData = 0
            WriteListTimer.Start()
            InputFrm.ReadBtn.Enabled = False
            InputFrm.WriteBtn.Enabled = False
        End If
        If MessageBoxAns = 6 Then WriteInputSetting()
    End Sub

    ''' <summary>
    ''' Read requests put the command at byte 7, 0 at byte 8 and 8 at byte 9, and leave the rest of
    ''' the frame to MakingTxBuffer.
    ''' </summary>
    Private Sub ReadWiringList()
        TxBuffer(7) = 15
        TxBuffer(8) = 0
        TxBuffer(9) = 8
        MakingTxBuffer()
    End Sub

    Private Sub ReadPasswordList()
        TxBuffer(7) = 35
        TxBuffer(8) = 0
        TxBuffer(9) = 8
        MakingTxBuffer()

    End Sub
    Private Sub ReadInputSettings()
        TxBuffer(7) = 24
        TxBuffer(8) = 0
        TxBuffer(9) = 8
        MakingTxBuffer()
    End Sub
    Private Sub ReadProgramStatus()
        TxBuffer(7) = 34
        TxBuffer(8) = 0
        TxBuffer(9) = 8
        MakingTxBuffer()
    End Sub


    ''' <summary>
    ''' The scan goes to AddressScan rather than Address, and TxBuffer(3) keeps that value after the
    ''' call.
    ''' </summary>
    Public Sub PrimaryScan(ByVal AddressScan As Integer)

        TxBuffer(7) = 25
        TxBuffer(8) = 0
        TxBuffer(9) = 8
        TxBuffer(3) = AddressScan
        TxBuffer(4) = 12
        TxBuffer(5) = Password1
        TxBuffer(6) = Password2
        MakeSumCheckAndsend(TxBuffer, 9, AddressScan)
    End Sub


    Private Sub ReadDatabase()
        TxBuffer(7) = 26
        TxBuffer(8) = 0
        ' A negative EEPROM_Page, such as the starting -1, makes Convert.ToByte throw. On Error
        ' Resume Next skips that error, so byte 9 keeps its previous value and the frame is still
        ' sent.
        On Error Resume Next
        TxBuffer(9) = Convert.ToByte(EEPROM_Page)
        MakingTxBuffer()
    End Sub
    Public Sub DataBaseCall(ByVal AddressScan As Byte)

        ' Does nothing, and shows no message, while ReadTimer or WriteTimer is running. Reads
        ' database pages -1 to 2.
        If Not WriteTimer.Enabled And Not ReadTimer.Enabled Then
            If keyboardToolStripMenuItem.Checked Then
                Keyboard.Close()
                keyboardToolStripMenuItem.Checked = False
            End If

            ReadWriteFlg = 1
            LogEEPROM_Flg = 2
            EEPROM_Page = -1
            EEPROM_Max = 2
            ReceiveData = 1
            ReadTimer.Enabled = True
            ProgressBar1.Maximum = EEPROM_Max
            ProgressBar1.Minimum = 0
        End If
    End Sub

    Private Sub ReadProgramSetting()
        TxBuffer(7) = 28
        TxBuffer(8) = 0
        TxBuffer(9) = 8
        MakingTxBuffer()
    End Sub

    ''' <summary>
    ''' The 96 wiring entries go to TxBuffer(9..104), and the first entry of each password list goes
    ''' to bytes 105 and 106.
    ''' </summary>
    Private Sub WriteWiringList()

        TxBuffer(4) = 106
        TxBuffer(5) = Password1
        TxBuffer(6) = Password2
        TxBuffer(106) = CByte(PasswordList1(0))
        TxBuffer(105) = CByte(PasswordList2(0))

        TxBuffer(7) = 18
        TxBuffer(8) = 0
        For i = 1 To 96
            TxBuffer(i + 8) = WiringListBuffers(i)
        Next
        MakeSumCheckAndsend(TxBuffer, 106, Address)
    End Sub

    Private Sub WritePasswordListSetting()
        TxBuffer(4) = 106
        TxBuffer(5) = Password1
        TxBuffer(6) = Password2
        TxBuffer(7) = 28
        TxBuffer(8) = 0
        ' PasswordList1 goes to TxBuffer(9..24) and PasswordList2 to TxBuffer(25..40). Each value
        ' must fit in a byte.
        For i = 0 To 15
            TxBuffer(i + 9) = Convert.ToByte(PasswordList1(i))
        Next
        For i = 0 To 15
            TxBuffer(i + 25) = Convert.ToByte(PasswordList2(i))
        Next
        MakeSumCheckAndsend(TxBuffer, 40, Address) ' address
    End Sub

    Private Sub WriteInputSetting()
        TxBuffer(4) = 41
        TxBuffer(5) = Password1
        TxBuffer(6) = Password2
        TxBuffer(7) = 23
        TxBuffer(8) = 0
        ' InputSettingBuffer(1..34) goes to TxBuffer(9..42).
        For i = 1 To 34
            TxBuffer(i + 8) = InputSettingBuffer(i)
        Next
        MakeSumCheckAndsend(TxBuffer, 42, Address)
    End Sub

    ''' <summary>
    ''' Packs seven blocks of 33 bytes into TxBuffer(9..239). Each block is a page marker,
    ''' EEPROM_Page+33, followed by ProgramBuffer(page*32 .. page*32+31), with any value above 170
    ''' sent as 0. Starting at page 0, the markers are 33 to 39, ProgramBuffer(0..223) is sent, and
    ''' EEPROM_Page ends at 6, the last page sent.
    ''' </summary>
    Private Sub WriteProgramLists()
        TxBuffer(4) = 43
        TxBuffer(5) = Password1
        TxBuffer(6) = Password2
        TxBuffer(7) = 21
        TxBuffer(8) = 1
        Dim TxPointer As Integer = 8
        Dim ProgramValue As Integer
        For y = 1 To 7
            TxPointer += 1
            TxBuffer(TxPointer) = Convert.ToByte(EEPROM_Page + 33)
            WritePointer = EEPROM_Page * 32
            For x = 0 To 31
                ProgramValue = ProgramBuffer(x + WritePointer)
                If ProgramValue > 170 Then ProgramValue = 0
                TxPointer += 1
                TxBuffer(TxPointer) = Convert.ToByte(ProgramValue)
            Next
            EEPROM_Page += 1
        Next
        EEPROM_Page -= 1
        MakeSumCheckAndsend(TxBuffer, 239, Address)
    End Sub

    ''' <summary>
    ''' Uses the same layout as CommandSet with command number 7 and eight values of 100, but the
    ''' password bytes are sent as 0.
    ''' </summary>
    Private Sub writePercentage()
        TxBuffer(4) = 18
        TxBuffer(5) = 0
        TxBuffer(6) = 0
        TxBuffer(7) = 104
        TxBuffer(8) = 7
        TxBuffer(9) = 100
        TxBuffer(10) = 100
        TxBuffer(11) = 100
        TxBuffer(12) = 100
        TxBuffer(13) = 100
        TxBuffer(14) = 100
        TxBuffer(15) = 100
        TxBuffer(16) = 100
        MakeSumCheckAndsend(TxBuffer, 16, Address)
    End Sub

End Class
