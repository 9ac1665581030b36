' Drives the main window's exchange of wiring, input, program, log and database data with a
' controller, and keeps per-controller data in text files under a fixed folder. Each Read/Write
' click handler asks for confirmation, then sets shared fields (ReadWriteFlg, EEPROM_Page,
' EEPROM_Max, ReceiveData, WriteListStatus, WrRdCounter) and enables one of the timers, so these
' fields must be in place before the timer runs. Frame builders fill TxBuffer from index 3 or 7
' onward and pass it to MakingTxBuffer or MakeSumCheckAndsend. Load/Save pairs write fixed-width
' text that the matching loader reads back at the same offsets, keyed by Address for the list
' files.
Imports System.IO
Imports SDScommunication
Imports System.Drawing.Printing
Imports System.Threading


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Outgoing frame: bytes 3 to 6 carry address, length code and the two password bytes, byte 7
    ''' the command, byte 8 a sub-field, and the payload starts at index 9.
    ''' </summary>
    Dim TxBuffer() As Byte
    Dim Temp As Integer
    Dim RxBufferCnt As Integer
    Dim j As Integer
    ''' <summary>
    ''' Set to -7 when a program write starts.
    ''' </summary>
    Dim LastInPage As Integer
    Dim FeedBackNumber As Integer
    Public FormNumber As Integer
    Dim SerialData As String


    ''' <summary>
    ''' Low byte of the running checksum kept by SumCheckCal and seeded by WriteFW.
    ''' </summary>
    Dim TxSumcheck1 As Integer
    ''' <summary>
    ''' High byte of the running checksum, bumped on each carry out of TxSumcheck1 and wrapped to 0
    ''' past 255.
    ''' </summary>
    Dim TxSumcheck2 As Integer

    ''' <summary>
    ''' Page index for bulk transfers; ReadDatabase sends it as the page byte and WriteProgramLists
    ''' uses it to pick 32-byte blocks of ProgramBuffer.
    ''' </summary>
    Dim EEPROM_Page As Integer
    Dim WritePointer As Integer
    Dim TempString As String
    Dim segment As Integer
    Dim BlockMax As Integer
    Dim HeaderCounter As Integer
    Dim lastPage As Integer
    Dim DataF As Integer
    Dim WrRdCounter As Integer
    Dim ResendFlg As Byte
    Dim FWstatus As Byte
    Dim SumCheckError As Byte
    ''' <summary>
    ''' Upper page bound for the current transfer, also used as the progress bar maximum: 23 for a
    ''' program read, 27 for the log, 2 for the database and 181 for a program write.
    ''' </summary>
    Dim EEPROM_Max As Byte
    ''' <summary>
    ''' Selects the read kind: 0 for the program list, 1 for the log and 2 for the database.
    ''' </summary>
    Dim LogEEPROM_Flg As Byte
    ''' <summary>
    ''' 1 when the list operation is for the wiring list, 2 for input settings.
    ''' </summary>
    Dim WriteListStatus As Byte
    ''' <summary>
    ''' Cleared from index 32 to 185 by ReadStartup before each program read.
    ''' </summary>
    Dim BulkReadCntBuffer() As Byte
    Public Address As Byte
    Public Password1 As Byte
    Public Password2 As Byte
    Public Rx_FeedBack As Byte
    Public ReadWriteFlg As Byte
    Public DRABETRO_PORT As DRABETRO_PORT
    Public ReceiveData As Byte
    'string buffers
    Public ProgramString() As String
    Public Controller() As String
    Public SIMnumber() As String
    Public IPaddress() As String
    Public GroupA() As String
    Public GroupB() As String
    Public GroupC() As String
    Public GroupD() As String
    Public SystemSettings() As String
    Public MapPointerLat() As String
    Public MapPointerLng() As String
    Public WiringListBuffers() As Byte
    Public InputSettingBuffer() As Byte
    Public ProgramBuffer() As Byte

    Public ControllerNotes() As String
    Public MasterProcess As Boolean
    Public Etlogstr As String

    Friend WithEvents Header_Timer As System.Windows.Forms.Timer
    Friend WithEvents WiringListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents keyboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadTimer As System.Windows.Forms.Timer
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Protected WithEvents ControllerCombo As System.Windows.Forms.ComboBox
    Friend WithEvents WriteListTimer As System.Windows.Forms.Timer
    Friend WithEvents WriteTimer As System.Windows.Forms.Timer
    Friend WithEvents StopButton As System.Windows.Forms.Button
    Friend WithEvents ReadListTimer As System.Windows.Forms.Timer

    ''' <summary>
    ''' Routes the shared Write button by the active child form: 3 wiring list, 4 program list, 5
    ''' input settings; any other FormNumber does nothing.
    ''' </summary>
    Private Sub WriteToControllerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteToControllerToolStripMenuItem.Click, ToolStripButton8.Click
        If FormNumber = 3 Then WriteWiringlistClick()
        If FormNumber = 5 Then WriteInputlistClick()
        If FormNumber = 4 Then WriteProgramlistClick()
    End Sub

    Public Sub ReadProgramlistClick()
        ' Both timers must be idle so a program read cannot overlap a running read or write.
        If WriteTimer.Enabled = False And ReadTimer.Enabled = False Then
            j = MsgBox("Do you want read Program List from the Controller", MsgBoxStyle.YesNo, "Read " & Program.Text)
            If j = DialogResult.Yes Then
                If keyboardToolStripMenuItem.Checked = True Then
                End If
                ReadWriteFlg = 1
                LogEEPROM_Flg = 0
                StopButton.Visible = True
                ' The read covers pages 3 to 23, and ReadStartup copies these bounds onto the
                ' progress bar.
                EEPROM_Page = 3
                EEPROM_Max = 23
                ReceiveData = 1
                ReadTimer.Enabled = True
                Program.ReadBtn.Enabled = False
                Program.WriteBtn.Enabled = False
                ReadStartup()
            End If
        Else
            MsgBox("Doing another operation")
        End If
    End Sub
    ''' <summary>
    ''' Resets the read counters and shows progress using the page range the caller set.
    ''' </summary>
    Private Sub ReadStartup()
        Dim i As Byte
        ' i is a Byte, which is enough because the upper bound 185 stays below 256.
        For i = 32 To 185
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
    ''' Starts a list read: WriteListStatus 2 picks input settings, and WrRdCounter 1 marks it as a
    ''' read, while the list writes use 0.
    ''' </summary>
    Public Sub ReadInputlistClick()
        j = MsgBox("Do you want read Input Settings from the Controller", MsgBoxStyle.YesNo, "Read " & InputFrm.Text)
        If j = DialogResult.Yes Then
            InputFrm.ReadBtn.Enabled = False
            InputFrm.WriteBtn.Enabled = False
            ReadListTimer.Start()
            ReceiveData = 0
            WriteListStatus = 2
            WrRdCounter = 1
        End If
    End Sub
    Public Sub ReadLogClick()
        If WriteTimer.Enabled = False And ReadTimer.Enabled = False Then
            j = MsgBox("Do you want read Log File from the Controller", MsgBoxStyle.YesNo, "Read " & LogFile.Text)
            If j = DialogResult.Yes Then
                ' The keyboard form is closed and unchecked so it is not open during the transfer.
                If keyboardToolStripMenuItem.Checked = True Then
                    Keyboard.Close()
                    keyboardToolStripMenuItem.Checked = False
                End If
                ReadWriteFlg = 1
                LogEEPROM_Flg = 1
                ProgressBar1.Visible = True
                StopButton.Visible = True
                ' Starts one page before 0, and the progress bar minimum is 0.
                EEPROM_Page = -1

                EEPROM_Max = 27
                ReceiveData = 1
                ReadTimer.Enabled = True
                ProgressBar1.Maximum = EEPROM_Max
                ProgressBar1.Minimum = 0
            End If
        Else
            MsgBox("Doing another Operation ")
        End If
    End Sub
    Public Sub ReadWiringlistClick()

        j = MsgBox("Do you want read Wiring List from the Controller", MsgBoxStyle.YesNo, "Read " & WiringList.Text)
        If j = DialogResult.Yes Then
            WiringList.ReadBtn.Enabled = False
            WiringList.WriteBtn.Enabled = False
            ReadListTimer.Start()
            ReceiveData = 0
            WrRdCounter = 1
            ' WriteListStatus 1 picks the wiring list, and WrRdCounter 1 marks a read.
            WriteListStatus = 1
        End If
    End Sub
    Public Sub WriteWiringlistClick()

        j = MsgBox("Do You want write Wiring List to the Controller?", MsgBoxStyle.YesNo, "Write " & WiringList.Text)
        If j = DialogResult.Yes Then
            ReadWriteFlg = 1
            ' Refreshes the wiring list form before the timer starts the transfer.
            WiringList.Update()
            WriteListStatus = 1

            WrRdCounter = 0

            ReceiveData = 0
            WriteListTimer.Start()
            WiringList.ReadBtn.Enabled = False
            WiringList.WriteBtn.Enabled = False
        End If
    End Sub
    Public Sub WriteProgramlistClick()
        If WriteTimer.Enabled = False And ReadTimer.Enabled = False Then
            j = MsgBox("Do You want write Program List to the Controller?", MsgBoxStyle.YesNo, "Write " & Program.Text)
            If j = DialogResult.Yes Then
                If keyboardToolStripMenuItem.Checked = True Then
                    Keyboard.Close()
                    keyboardToolStripMenuItem.Checked = False
                End If
                ReadWriteFlg = 1
                ' Write start values: feedback expected, FeedBackNumber 21, page -1, LastInPage -7
                ' and up to 181 pages.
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
            MsgBox("Doing another operation")
        End If

    End Sub
    Public Sub WriteInputlistClick()

        ' UpdateBuffer is called before the prompt and again after confirmation, so
        ' InputSettingBuffer holds the form's current values when the frame is built.
        InputFrm.UpdateBuffer()
        j = MsgBox("Do You want write InputSettings to the Controller?", MsgBoxStyle.YesNo, "Write " & InputFrm.Text)
        If j = DialogResult.Yes Then
            ReadWriteFlg = 1
            InputFrm.UpdateBuffer()
            WriteListStatus = 2
            WrRdCounter = 0
            ReceiveData = 0
            WriteListTimer.Start()
            InputFrm.ReadBtn.Enabled = False
            InputFrm.WriteBtn.Enabled = False
            ' The first input-settings frame is sent at once, in addition to starting
            ' WriteListTimer.
            WriteInputSetting()
        End If
    End Sub
    Private Sub ReadWiringList()

        ' Read requests set only command, sub-field and page bytes; MakingTxBuffer completes the
        ' frame.
        TxBuffer(7) = &HF
        TxBuffer(8) = 0
        TxBuffer(9) = 8
        MakingTxBuffer()

    End Sub

    Private Sub ReadInputSettings()

        TxBuffer(7) = &H18
        TxBuffer(8) = 0
        TxBuffer(9) = 8
        MakingTxBuffer()

    End Sub

    ''' <summary>
    ''' Selects the scanned address through ChangeAddress before building the request, so the frame
    ''' goes to that controller.
    ''' </summary>
    Public Sub PrimaryScan(ByVal AddressScan As Integer)


        ChangeAddress(AddressScan)
        TxBuffer(7) = &H19
        TxBuffer(8) = 0
        TxBuffer(9) = 8
        MakingTxBuffer()

    End Sub

    Private Sub ReadDatabase()

        TxBuffer(7) = &H1A
        TxBuffer(8) = 0
        ' The page byte comes from EEPROM_Page, unlike the other read requests, which send a fixed
        ' 8.
        TxBuffer(9) = EEPROM_Page
        MakingTxBuffer()

    End Sub
    ''' <summary>
    ''' Unlike the other read starters, nothing happens when a timer is already running, and no
    ''' message is shown.
    ''' </summary>
    Public Sub DataBaseCall(ByVal AddressScan As Byte)

        If WriteTimer.Enabled = False And ReadTimer.Enabled = False Then
            If keyboardToolStripMenuItem.Checked = True Then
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

        TxBuffer(7) = &H1C
        TxBuffer(8) = 0
        TxBuffer(9) = 8
        MakingTxBuffer()


    End Sub

    ''' <summary>
    ''' Builds a full wiring-list frame: header bytes 3 to 8, then WiringListBuffers(1..96) at
    ''' indices 9 to 104, so the last payload index equals the length 104 passed to
    ''' MakeSumCheckAndsend.
    ''' </summary>
    Private Sub WriteWiringList()

        TxBuffer(3) = Address
        TxBuffer(4) = &H6A
        TxBuffer(5) = Password1
        TxBuffer(6) = Password2
        TxBuffer(7) = &H12
        TxBuffer(8) = 0
        For x = 1 To 96
            TxBuffer(x + 8) = WiringListBuffers(x)
        Next
        MakeSumCheckAndsend(TxBuffer, 104)


    End Sub
    ''' <summary>
    ''' Same layout as WriteWiringList with 34 input bytes at indices 9 to 42, matching the length
    ''' argument 42.
    ''' </summary>
    Private Sub WriteInputSetting()

        TxBuffer(3) = Address
        TxBuffer(4) = &H29
        TxBuffer(5) = Password1
        TxBuffer(6) = Password2
        TxBuffer(7) = &H17
        TxBuffer(8) = 0
        For x = 1 To 34
            TxBuffer(x + 8) = InputSettingBuffer(x)
        Next

        MakeSumCheckAndsend(TxBuffer, 42)


    End Sub

    ''' <summary>
    ''' Packs seven pages per frame, each being a tag byte EEPROM_Page+33 followed by 32 bytes from
    ''' ProgramBuffer at EEPROM_Page*32. That gives 7*33 = 231 bytes at indices 9 to 239, matching
    ''' the length 239.
    ''' </summary>
    Private Sub WriteProgramLists()

        TxBuffer(3) = Address
        TxBuffer(4) = &H2B
        TxBuffer(5) = Password1
        TxBuffer(6) = Password2
        TxBuffer(7) = &H15
        TxBuffer(8) = &H1
        Dim SegDtl As Integer
        ' The local segment and Temp hide the class fields of the same name, so the fields are not
        ' changed here.
        Dim segment As Integer
        Dim Temp As Integer
        segment = 8
        For SegDtl = 1 To 7
            segment = segment + 1
            TxBuffer(segment) = EEPROM_Page + 33
            WritePointer = EEPROM_Page * 32
            For y = 0 To 31
                Temp = ProgramBuffer(y + WritePointer)
                ' Values above 170 are sent as 0, which also keeps each value within a Byte.
                If Temp > 170 Then Temp = 0
                segment = segment + 1
                TxBuffer(segment) = Temp
            Next
            EEPROM_Page = EEPROM_Page + 1
        Next
        ' The page steps seven times and then back once, so it ends on the last page sent.
        ' Starting at page 0, tags 33 to 39 are sent, ProgramBuffer 0 to 223 is covered and
        ' EEPROM_Page ends at 6.
        EEPROM_Page = EEPROM_Page - 1
        MakeSumCheckAndsend(TxBuffer, 239)


    End Sub

    ''' <summary>
    ''' Prepares a firmware update by disposing the enabled child forms, resetting the controller,
    ''' then deriving the block count and starting Header_Timer.
    ''' </summary>
    Public Sub UpdateFirmwareRun()
        MasterProcess = True
        If Keyboard.Enabled = True Then Keyboard.Dispose()
        If WiringList.Enabled = True Then WiringList.Dispose()
        If InputFrm.Enabled = True Then InputFrm.Dispose()
        If comsettings.Enabled = True Then comsettings.Dispose()

        ResetController()
        ' Characters 3 to 5 of the first program line are converted to a number. For example "123"
        ' gives segment 123 and BlockMax 25.
        segment = Mid(ProgramString(1), 3, 3)
        BlockMax = segment - 98
        ' HeaderCounter and lastPage both start at the block count, and the status, resend and
        ' checksum-error flags are cleared.
        HeaderCounter = BlockMax
        lastPage = BlockMax
        FWstatus = 0
        ResendFlg = 0
        SumCheckError = 0
        Header_Timer.Start()
        UpdateFirmware.ProgressBar1.Value = 0
        UpdateFirmware.ProgressBarLow.Value = 0
        UpdateFirmware.Label2.Text = "S"

    End Sub
    ''' <summary>
    ''' Sends a fixed 9-byte command directly on the port, reads the reply and reseeds the checksum
    ''' before the blocks are sent.
    ''' </summary>
    Private Sub WriteFW()
        TxBuffer(0) = &H44
        TxBuffer(1) = &H65
        TxBuffer(2) = &H6C
        TxBuffer(3) = &H65
        TxBuffer(4) = &H74
        TxBuffer(5) = &H65
        TxBuffer(6) = &H46
        TxBuffer(7) = &H57
        TxBuffer(8) = &H57
        ' Any failure in the port calls jumps to Err1, which skips the progress setup and the
        ' checksum reseed.
        On Error GoTo Err1

        DRABETRO_PORT.DirectWrite(TxBuffer, 9)
        ' The bar maximum is the block count plus three.
        UpdateFirmware.ProgressBar1.Maximum = BlockMax + 3 'write all o rec +3 segment cmd
        TempString = DRABETRO_PORT.DirectRead()

        RxBufferCnt = 0
        TxSumcheck2 = &H3
        ' TxSumcheck1 alternates between &H43 and &H47 on each call, and any value other than &H43
        ' becomes &H43. TxSumcheck2 always restarts at 3.
        If TxSumcheck1 = &H43 Then
            TxSumcheck1 = &H47
        Else
            TxSumcheck1 = &H43
        End If
        DataF = BlockMax
Err1:

    End Sub

    ''' <summary>
    ''' Adds Data to a two-byte sum: TxSumcheck1 keeps the low byte and each carry adds 1 to
    ''' TxSumcheck2. For example, 200 + 100 = 300 gives low byte 44 and carries 1.
    ''' </summary>
    Private Sub SumCheckCal(ByVal Data As Integer)
        TxSumcheck1 = TxSumcheck1 + Data
        If TxSumcheck1 > 255 Then
            TxSumcheck1 = TxSumcheck1 - 256
            TxSumcheck2 = TxSumcheck2 + 1
            If TxSumcheck2 > 255 Then TxSumcheck2 = 0
        End If

        ' A second carry step covers sums up to 767, so Data up to 512 is handled when TxSumcheck1
        ' starts at 255 or less.
        If TxSumcheck1 > 255 Then
            TxSumcheck1 = TxSumcheck1 - 256
            TxSumcheck2 = TxSumcheck2 + 1
            If TxSumcheck2 > 255 Then TxSumcheck2 = 0
        End If

    End Sub

    Private Sub WiringListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WiringListToolStripMenuItem.Click, ToolStripButton2.Click

        ' The menu check mark records whether the child form is already open. The first click
        ' shows it as an MDI child, and later clicks only focus it.
        If WiringListToolStripMenuItem.Checked = False Then
            WiringList.MdiParent = Me
            WiringList.Show()
            WiringListToolStripMenuItem.Checked = True
        Else
            WiringList.Focus()
        End If

    End Sub

    Private Sub keyboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles keyboardToolStripMenuItem.Click, ToolStripButton1.Click
        KeyboardFrmEnable()
    End Sub
    Public Sub KeyboardFrmEnable()
        If keyboardToolStripMenuItem.Checked = False Then
            Keyboard.MdiParent = Me
            Keyboard.Show()
            keyboardToolStripMenuItem.Checked = True
        Else
            Keyboard.Focus()
        End If
        ' The title uses Controller(Address), so LoadControllers must have filled Controller and
        ' Address must be 0 to 200.
        Keyboard.Text = "KeyBoard @ " + Controller(Address)
    End Sub

    ''' <summary>
    ''' Fills the 201 controller slots from a semicolon-separated file and falls back to a "Default"
    ''' entry if no name in the file is longer than 2 characters.
    ''' </summary>
    Private Sub LoadControllers()
        Dim FieldText As String
        Dim i As Integer
        Dim charStr As String
        Dim posCC As Integer
        Dim controllerFlG As Integer
        Dim filenames As String
        controllerFlG = 1
        filenames = "c:\SDScontroller\controller.txt"
        ' Blanks every slot first, so a missing file still leaves empty strings rather than
        ' Nothing.
        For i = 0 To 200
            FieldText = ""
            posCC = 0
            Controller(i) = ""
            DevicePassword(i) = ""
            DeviceID(i) = ""
            GroupA(i) = ""
            GroupB(i) = ""
            GroupC(i) = ""
            GroupD(i) = ""
            MapPointerLat(i) = ""
            MapPointerLng(i) = ""
        Next
        Dim myStreamReader As StreamReader
        Try
            myStreamReader = New StreamReader(filenames, False)
        Catch ex As Exception

            ' If the file cannot be opened, all slots stay blank and controllerFlG stays 1, so the
            ' default entry is written.
            GoTo NoFile
        End Try

        For i = 0 To 200

            ' After the last line, ReadLine returns Nothing and Len gives 0, so the remaining
            ' slots get empty fields and "a" groups.
            TempString = myStreamReader.ReadLine()
            FieldText = ""
            posCC = 0
            Controller(i) = ""
            DevicePassword(i) = ""
            DeviceID(i) = ""
            GroupA(i) = ""
            GroupB(i) = ""
            GroupC(i) = ""
            GroupD(i) = ""
            ' Each ';' closes a field in the order name, password, ID, groups A to D. Text after
            ' the last ';' and any field past the seventh is dropped. For example "Pump;12;7;;"
            ' sets name "Pump", password "12", ID "7" and an empty GroupA.
            For cx = 1 To Len(TempString)
                charStr = Mid(TempString, cx, 1)
                If charStr = ";" Then
                    If posCC = 0 Then
                        ' Any name longer than 2 characters marks the file as already holding
                        ' controllers, which skips the default entry.
                        If Len(FieldText) > 2 Then controllerFlG = 0
                        Controller(i) = FieldText
                        FieldText = ""

                    End If
                    If posCC = 1 Then
                        DevicePassword(i) = FieldText
                        FieldText = ""
                    End If
                    If posCC = 2 Then
                        DeviceID(i) = FieldText
                        FieldText = ""
                    End If
                    If posCC = 3 Then
                        GroupA(i) = FieldText
                        FieldText = ""
                    End If
                    If posCC = 4 Then
                        GroupB(i) = FieldText
                        FieldText = ""
                    End If
                    If posCC = 5 Then
                        GroupC(i) = FieldText
                        FieldText = ""
                    End If
                    If posCC = 6 Then
                        GroupD(i) = FieldText
                        FieldText = ""
                    End If
                    posCC = posCC + 1
                Else
                    FieldText = FieldText & charStr
                End If
            Next

            ' Empty groups are stored as "a".
            If GroupA(i) = "" Then GroupA(i) = "a"
            If GroupB(i) = "" Then GroupB(i) = "a"
            If GroupC(i) = "" Then GroupC(i) = "a"
            If GroupD(i) = "" Then GroupD(i) = "a"
        Next i
        myStreamReader.Close()
        myStreamReader.Close()
NoFile:
        If controllerFlG = 1 Then
            'is first time to save controller
            Controller(0) = "Default"
            MapPointerLat(0) = 32.2589
            MapPointerLng(0) = 32
        End If

        ControllerCombo.Text = Controller(0)
        For a = 0 To 200
            ' Any entry still Nothing becomes a single space, so later concatenations such as
            ' window titles never see Nothing.
            If MapPointerLat(a) Is Nothing = True Then MapPointerLat(a) = " "
            If MapPointerLng(a) Is Nothing = True Then MapPointerLng(a) = " "
            If Controller(a) Is Nothing = True Then Controller(a) = " "
            If DevicePassword(a) Is Nothing = True Then DevicePassword(a) = " "
            If DeviceID(a) Is Nothing = True Then DeviceID(a) = " "
        Next

    End Sub
    Private Sub SaveControllers()
        Dim filenames As String
        filenames = "c:\SDScontroller\controller.txt"
        TempString = ""
        For i = 0 To 200
            ' Each field gets a trailing ';', so LoadControllers reads every field back, including
            ' the seventh. Map positions are stored separately by SaveCntrPosition.
            TempString = TempString & Controller(i) & ";" & DevicePassword(i) & ";" & DeviceID(i) & ";" & GroupA(i) & ";" & GroupB(i) & ";" & GroupC(i) & ";" & GroupD(i) & ";"
            TempString = TempString + vbCrLf
        Next
        Dim myStream As New StreamWriter(filenames, False)
        myStream.Write(TempString)
        myStream.Close()

    End Sub

    Private Sub SaveSystemSettings()
        Dim filenames As String
        filenames = "c:\SDScontroller\ControllerSettings.ini"
        TempString = ""
        ' Writes exactly 100 lines, one per SystemSettings entry, in the order LoadSystemsettings
        ' reads them.
        For i = 0 To 99
            TempString = TempString & SystemSettings(i)
            TempString = TempString + vbCrLf
        Next
        Dim myStream As New StreamWriter(filenames, False)
        myStream.Write(TempString)
        myStream.Close()

    End Sub

    Private Sub SaveCntrPosition()
        Dim filenames As String
        filenames = "c:\SDScontroller\Controllerpositions.ini"
        If File.Exists("c:\SDScontroller\Controllerpositions.ini") Then
            File.Delete("c:\SDScontroller\Controllerpositions.ini")
        End If

        TempString = ""
        ' All 201 latitudes are written before all 201 longitudes, and LoadCntrPosition reads them
        ' back in the same two passes.
        For i = 0 To 200
            TempString = TempString & MapPointerLat(i)
            TempString = TempString + vbCrLf
        Next
        For i = 0 To 200
            TempString = TempString & MapPointerLng(i)
            TempString = TempString + vbCrLf
        Next
        Dim myStream As New StreamWriter(filenames, False)
        myStream.Write(TempString)
        myStream.Close()

    End Sub

    Private Sub SaveEtlog()
        Dim filenames As String
        filenames = "c:\SDScontroller\etLog.ini"
        If File.Exists("c:\SDScontroller\etLog.ini") Then
            File.Delete("c:\SDScontroller\etLog.ini")
        End If
        Dim myStream As New StreamWriter(filenames, False)
        myStream.Write(Etlogstr)
        myStream.Close()
    End Sub

    Private Sub LoadSystemsettings()

        Dim filenames As String
        filenames = "c:\SDScontroller\ControllerSettings.ini"
        ' Any error ends the load silently, leaving entries read so far in place. A short file
        ' sets the remaining entries to Nothing.
        On Error GoTo Err
        Dim myStreamReader As New StreamReader(filenames, False)

        For i = 0 To 99
            TempString = myStreamReader.ReadLine()
            SystemSettings(i) = TempString
        Next
        myStreamReader.Close()
Err:
    End Sub


    Private Sub LoadCntrPosition()
        Dim filenames As String
        filenames = "c:\SDScontroller\Controllerpositions.ini"
        On Error GoTo ErrL

        Dim myStreamReader As New StreamReader(filenames, False)
        For i = 0 To 200
            TempString = myStreamReader.ReadLine()
            MapPointerLat(i) = TempString
        Next
        For i = 0 To 200
            TempString = myStreamReader.ReadLine()
            MapPointerLng(i) = TempString
        Next

        myStreamReader.Close()
ErrL:
    End Sub

    Private Sub LoadETlog()
        Dim filenames As String
        filenames = "c:\SDScontroller\etLog.ini"
        On Error GoTo ErrL
        Dim myStreamReader As New StreamReader(filenames, False)
        Etlogstr = myStreamReader.ReadToEnd()
        myStreamReader.Close()
ErrL:
    End Sub

    Public Sub SaveALLList()
        SaveWiringList()
        SaveProgramList()
        SaveInputList()
    End Sub
    ''' <summary>
    ''' Reloads the three list files for the current Address, then updates whichever child forms are
    ''' visible. Errors while updating forms are ignored.
    ''' </summary>
    Public Sub LoadAllList()
        LoadWiringList()
        LoadProgramList()
        LoadInputList()
        Try
            If Keyboard.Visible = True Then
                Keyboard.Text = "KeyBoard @ " + Controller(Address)
                Keyboard.BlankMessage()
            End If
            If LogFile.Visible = True Then LogFile.Close()
            If CommandList.Visible = True Then CommandList.Text = "Command List @ " + Controller(Address)
            If DatabaseFrm.Visible = True Then DatabaseFrm.ReadDataBase()
            If PictureFrm.Visible = True Then PictureFrm.RichTextBox_note.Text = ControllerNotes(Address)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub LoadWiringList()

        Dim filenames As String

        ' Str adds a leading space, so address 5 gives "WiringList 5.swl". A missing file leaves
        ' WiringListBuffers empty.
        filenames = "c:\SDScontroller\LastData\WiringList" & Str(Address) & ".swl"
        ' The buffer is cleared first so a missing or short file leaves zeros instead of the
        ' previous controller's data.
        Array.Clear(WiringListBuffers, 0, WiringListBuffers.Length)
        On Error GoTo ErrLB
        Dim myStreamReader As New StreamReader(filenames, False)
        TempString = myStreamReader.ReadToEnd()
        Temp = 1

        ' Each entry takes 4 characters, a space plus 3 digits, so the digits start at offsets 2,
        ' 6 and so on up to 382, giving 96 values in indices 1 to 96. Values above 99 lose the
        ' +100 added by SaveWiringList, so " 107" is read back as 7.
        For sp = 2 To 382 Step 4
            j = Val(Mid(TempString, sp, 3))
            If j > 99 Then j = j - 100
            WiringListBuffers(Temp) = j
            Temp = Temp + 1
        Next
        myStreamReader.Close()

ErrLB:
        ' The form is refreshed on both success and failure because the error label falls through
        ' to it.
        If WiringList.Visible = True Then WiringList.UpdateWiringListBox()
    End Sub

    Sub SaveWiringList()
        Dim filenames As String


        filenames = "c:\SDScontroller\LastData\WiringList" & Str(Address) & ".swl"

        TempString = ""
        ' Each byte is offset by 100 so Str always gives a space and three digits. For example 7
        ' becomes " 107", which keeps the 4-character spacing the loader expects.
        For x = 1 To 96
            Temp = WiringListBuffers(x) + 100
            SerialData = Str(Temp)
            TempString = TempString & SerialData
        Next

        ' Write errors are ignored, so a failed save leaves the previous file as it was.
        Try
            Dim myStream As New StreamWriter(filenames, False)
            myStream.Write(TempString)
            myStream.Close()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub LoadControllerNotes()
        Dim filenames As String
        For x = 0 To 200
            ' Str puts a space before the number, so slot 3 is read from "CN 3.txt".
            filenames = "c:\SDScontroller\ControllerNotes\CN" & Str(x) & ".txt"
            ' The first file that cannot be read stops the loop and goes to MakeCheckDirectory, so
            ' later notes are not loaded; the Return skips that step when all 201 files load.
            On Error GoTo errL
            Dim myStreamReader As New StreamReader(filenames, False)
            TempString = myStreamReader.ReadToEnd()
            ControllerNotes(x) = TempString
            myStreamReader.Close()
        Next
        Return
errL:
        MakeCheckDirectory()

    End Sub

    Private Sub SaveControllerNotes()
        Dim filenames As String
        ' Writes all 201 note files, overwriting any that exist, including empty notes.
        For x = 0 To 200
            filenames = "c:\SDScontroller\ControllerNotes\CN" & Str(x) & ".txt"
            TempString = ControllerNotes(x)
            Dim myStream As New StreamWriter(filenames, False)
            myStream.Write(TempString)
            myStream.Close()
        Next
    End Sub

    Sub LoadProgramList()

        Dim filenames As String
        filenames = "c:\SDScontroller\LastData\ProgramList" & Str(Address) & ".spl"
        On Error GoTo ErrLB
        Dim myStreamReader As New StreamReader(filenames, False)
        TempString = myStreamReader.ReadToEnd()
        Temp = 0
        ' Same 4-character layout as the wiring list, covering offsets 2 to 23998 and giving 6000
        ' values in indices 0 to 5999. The buffer is not cleared first, so a missing file keeps
        ' the earlier values.
        For sp = 2 To 23998 Step 4
            j = Val(Mid(TempString, sp, 3))
            If j > 99 Then j = j - 100
            ProgramBuffer(Temp) = j
            Temp = Temp + 1
        Next
        myStreamReader.Close()
ErrLB:
        ' The Program form reloads its header and water data even when the file could not be read.
        If Program.Visible = True Then Program.LoadProgramHeader() : Program.LoadWater()

    End Sub

    Sub SaveProgramList()
        Dim filenames As String


        filenames = "c:\SDScontroller\LastData\ProgramList" & Str(Address) & ".spl"
        TempString = ""
        ' Writes all 6000 program bytes with the +100 offset, giving 24000 characters that
        ' LoadProgramList reads back at the same offsets.
        For x = 0 To 5999
            Temp = ProgramBuffer(x) + 100
            SerialData = Str(Temp)
            TempString = TempString & SerialData
        Next

        Try
            Dim myStream As New StreamWriter(filenames, False)
            myStream.Write(TempString)
            myStream.Close()

        Catch ex As Exception

        End Try

    End Sub

End Class
