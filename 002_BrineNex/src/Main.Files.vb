' Keeps per-controller settings on disk for the main window, copying them between text files and
' the arrays and buffers declared here; it also opens child forms from menu clicks and runs
' firmware-update and paged memory-read sequences. Controller names, credentials and groups sit in
' parallel arrays indexed 0 to 200, and Address picks the controller whose wiring, program and
' input files are loaded or saved. Byte buffers are stored as runs of four-character fields, each
' holding a byte value plus 100 as formatted by Str, and the loaders read them back by stepping
' through the text four characters at a time. Every loader traps a missing or unreadable file, and
' the list loaders then refresh their child form if it is visible. ReadTimer ticks poll
' ReceiveData to advance or resend paged memory reads.
Imports System.IO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WriteFW writes indices 0 to 8, so this must be allocated with at least nine elements before
    ''' WriteFW runs.
    ''' </summary>
    Dim TxBuffer() As Byte
    Dim Temp As Integer
    Dim RxBufferCnt As Integer
    Dim SerialData As String
    ''' <summary>
    ''' TxSumcheck1 and TxSumcheck2 form a running checksum updated by SumCheckCal: TxSumcheck1
    ''' holds the sum modulo 256 and TxSumcheck2 counts carries, wrapping to 0 after 255.
    ''' </summary>
    Dim TxSumcheck1 As Integer
    Dim TxSumcheck2 As Integer
    ''' <summary>
    ''' Page index that ReadTimer_Tick advances, compares with EEPROM_Max and shows on ProgressBar1.
    ''' </summary>
    Dim EEPROM_Page As Integer
    Dim TempString As String
    Dim segment As Integer
    Dim BlockMax As Integer
    Dim HeaderCounter As Integer
    Dim lastPage As Integer
    Dim DataF As Integer
    Dim ResendFlg As Byte
    Dim FWstatus As Byte
    Dim SumCheckError As Byte
    Dim EEPROM_Max As Byte
    Dim LogEEPROM_Flg As Byte
    Dim ResendCnt As Integer
    Public Address As Integer
    ''' <summary>
    ''' ReadTimer_Tick treats 1 as a received reply and resets it to 0 after handling it.
    ''' </summary>
    Public ReceiveData As Byte
    Public ProgramString() As String
    ''' <summary>
    ''' These arrays run in parallel with the map pointer arrays: one index from 0 to 200 describes
    ''' one controller, and Address selects the current one.
    ''' </summary>
    Public Controller() As String
    Public DevicePassword() As String
    Public DeviceID() As String
    Public GroupA() As String
    Public GroupB() As String
    Public GroupC() As String
    Public GroupD() As String
    ''' <summary>
    ''' Saved and loaded as 100 lines, indices 0 to 99.
    ''' </summary>
    Public SystemSettings() As String
    Public MapPointerLat() As String
    Public MapPointerLng() As String
    ''' <summary>
    ''' The file code uses WiringListBuffers indices 1 to 96, InputSettingBuffer 0 to 43 and
    ''' ProgramBuffer 0 to 5999, so the arrays must be at least that large.
    ''' </summary>
    Public WiringListBuffers() As Byte
    Public InputSettingBuffer() As Byte
    Public ProgramBuffer() As Byte

    Public ControllerNotes() As String
    Public MasterProcess As Boolean
    Public Etlogstr As String
    Dim password As String
    ''' <summary>
    ''' PasswordList1, PasswordList2 and PasswordOperator pair up by index 0 to 15.
    ''' </summary>
    Public PasswordList1() As Integer
    Public PasswordList2() As Integer
    Public PasswordOperator() As String

    Friend WithEvents ProgramListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommandListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Header_Timer As System.Windows.Forms.Timer
    Friend WithEvents WiringListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents keyboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public Sub UpdateFirmwareRun()
        MasterProcess = True

        If Keyboard.Enabled Then Keyboard.Dispose()
        If WiringList.Enabled Then WiringList.Dispose()
        If InputFrm.Enabled Then InputFrm.Dispose()
        If comsettings.Enabled Then comsettings.Dispose()
        ResetController()

        ' Characters 3 to 5 of ProgramString(1) give the segment value; non-numeric text makes
        ' Convert.ToInt32 throw, and this method has no handler.
        segment = Convert.ToInt32(Mid(ProgramString(1), 3, 3))


        ' Example: with "120" in those characters, segment is 120 and BlockMax, HeaderCounter and
        ' lastPage all start at 22.
        BlockMax = segment - 98
        HeaderCounter = BlockMax
        lastPage = BlockMax

        FWstatus = 0
        ResendFlg = 0

        SumCheckError = 0
        Header_Timer.Start()

        ' Both bars start at 0; WriteFW later sets ProgressBar1.Maximum to BlockMax + 3.
        UpdateFirmware.ProgressBar1.Value = 0
        UpdateFirmware.ProgressBarLow.Value = 0
        UpdateFirmware.Label2.Text = "S"

    End Sub

    ''' <summary>
    ''' Sends the nine-byte command in TxBuffer, reads one reply, then seeds the checksum pair and
    ''' DataF. TxSumcheck2 restarts at 3, while TxSumcheck1 alternates between 67 and 71, so two
    ''' calls in a row start from different seeds.
    ''' </summary>
    Private Sub WriteFW()


        TxBuffer(0) = Asc("D")
        TxBuffer(1) = Asc("e")
        TxBuffer(2) = Asc("l")
        TxBuffer(3) = Asc("e")
        TxBuffer(4) = Asc("t")
        TxBuffer(5) = Asc("e")
        TxBuffer(6) = Asc("F")
        TxBuffer(7) = Asc("W")
        TxBuffer(8) = Asc("W")

        ' The handler is set after TxBuffer is filled, so an unallocated buffer still raises out
        ' of this method. A failure in DirectWrite or DirectRead skips every later step, leaving
        ' the checksums and DataF unchanged.
        On Error GoTo L0
        DirectWrite(TxBuffer, 9)
        UpdateFirmware.ProgressBar1.Maximum = BlockMax + 3

        ' The reply is only stored in TempString; this method does not inspect it.
        TempString = DirectRead()
        RxBufferCnt = 0

        TxSumcheck2 = 3
        If TxSumcheck1 = 67 Then
            TxSumcheck1 = 71
        Else
            TxSumcheck1 = 67
        End If


        ' DataF starts at the BlockMax that UpdateFirmwareRun derived from ProgramString(1).
        DataF = BlockMax

L0:
    End Sub

    ''' <summary>
    ''' Adds one value with a single carry step. Example: TxSumcheck1 250 plus Data 10 gives 260,
    ''' which becomes 4 while TxSumcheck2 rises by 1. Since 256 is subtracted at most once,
    ''' TxSumcheck1 stays within 0 to 255 only for Data of 0 to 256.
    ''' </summary>
    Private Sub SumCheckCal(ByVal Data As Integer)
        TxSumcheck1 = TxSumcheck1 + Data
        If TxSumcheck1 > 255 Then
            TxSumcheck1 = TxSumcheck1 - 256
            TxSumcheck2 = TxSumcheck2 + 1
            If TxSumcheck2 > 255 Then
                TxSumcheck2 = 0
            End If
        End If
    End Sub


    ''' <summary>
    ''' The item's Checked state records that the form was shown: the first click attaches the form
    ''' to this MDI window and shows it, and later clicks only focus it.
    ''' </summary>
    Private Sub WiringListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WiringListToolStripMenuItem.Click

        If WiringListToolStripMenuItem.Checked = False Then
            WiringList.MdiParent = Me
            WiringList.Show()
            WiringListToolStripMenuItem.Checked = True
        Else
            WiringList.Focus()
        End If

    End Sub


    Private Sub keyboardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles keyboardToolStripMenuItem.Click, ToolStripButton1.Click
        KeyboardFrmEnable()
    End Sub


    ''' <summary>
    ''' Shows or focuses the keypad form; on every call, including a refocus, it retitles the form
    ''' and requests the device with the ID and password stored at Address.
    ''' </summary>
    Public Sub KeyboardFrmEnable()

        If keyboardToolStripMenuItem.Checked = False Then
            Keyboard.MdiParent = Me
            Keyboard.Show()
            keyboardToolStripMenuItem.Checked = True

        Else
            Keyboard.Focus()
        End If
        Keyboard.Text = "Keypad @ " & Controller(Address)
        RequestRemoteDevice(DeviceID(Address), DevicePassword(Address))

    End Sub


    ''' <summary>
    ''' Rebuilds the controller table from a semicolon-separated file of up to 201 lines. Fields are
    ''' name, password, ID and groups A to D; text after the last ';' and fields past the seventh
    ''' are dropped. Example: "Pump;1234;77;x;;;;" gives name Pump, password 1234, ID 77, GroupA x,
    ''' and "a" for GroupB to GroupD.
    ''' </summary>
    Private Sub LoadControllers()
        Dim Data As Integer
        Dim TempD As String
        Dim TempC As String
        Dim sr As System.IO.StreamReader
        Dim FieldText As String

        Dim cntr As Integer
        ' Stays 1 unless some name is longer than two characters; at 1, entry 0 becomes the
        ' Default controller.
        cntr = 1

        TempC = "c:\SDScontroller\controller.txt"

        ' This pass also clears the map pointers, which the parsing loop does not touch, so a
        ' missing file leaves no stale values.
        For i As Integer = 0 To 200

            FieldText = ""
            Data = 0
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
        Try
            sr = New StreamReader(TempC, False)
        Catch ex As Exception
            ' A file that can't be opened skips parsing and goes straight to the default and
            ' combo-box steps.
            GoTo L2
        End Try

        For i As Integer = 0 To 200

            ' Past the end of the file ReadLine gives Nothing, whose Len is 0, so the remaining
            ' entries keep empty fields and get group "a".
            TempString = sr.ReadLine()

            FieldText = ""
            Data = 0
            Controller(i) = ""
            DevicePassword(i) = ""
            DeviceID(i) = ""
            GroupA(i) = ""
            GroupB(i) = ""
            GroupC(i) = ""
            GroupD(i) = ""

            For k As Integer = 1 To Len(TempString)
                TempD = Mid(TempString, k, 1)

                If TempD = ";" Then
                    If Data = 0 Then
                        If Len(FieldText) > 2 Then cntr = 0
                        Controller(i) = FieldText
                        FieldText = ""

                    End If

                    If Data = 1 Then
                        DevicePassword(i) = FieldText
                        FieldText = ""

                    End If

                    If Data = 2 Then
                        DeviceID(i) = FieldText
                        FieldText = ""
                    End If

                    If Data = 3 Then
                        GroupA(i) = FieldText
                        FieldText = ""
                    End If

                    If Data = 4 Then
                        GroupB(i) = FieldText
                        FieldText = ""
                    End If

                    If Data = 5 Then
                        GroupC(i) = FieldText
                        FieldText = ""
                    End If

                    If Data = 6 Then
                        GroupD(i) = FieldText
                        FieldText = ""
                    End If

                    ' Data counts separators seen on this line, so it picks which field the next
                    ' ';' closes.
                    Data = Data + 1

                Else
                    FieldText = FieldText & TempD
                End If


            Next

            If GroupA(i) = "" Then GroupA(i) = "a"
            If GroupB(i) = "" Then GroupB(i) = "a"
            If GroupC(i) = "" Then GroupC(i) = "a"
            If GroupD(i) = "" Then GroupD(i) = "a"
        Next
        sr.Close()
        sr.Close()
L2:
        If cntr = 1 Then

            Controller(0) = "Default"
            MapPointerLat(0) = Convert.ToString(32.2589)
            MapPointerLng(0) = Convert.ToString(32)
        End If


        For i As Integer = 0 To 200
            ' Controller.Length is the array size, not a name length. When the combo text starts
            ' shorter than two characters, it takes successive names until it reaches two, so
            ' Address ends at the first index whose name has at least two characters, or at 200 if
            ' none does.
            If Controller.Length > 2 Then

                If ControllerCombo.Text.Length < 2 Then
                    ControllerCombo.Text = Controller(i)
                    Address = i
                End If
            End If

            If MapPointerLat(i) Is Nothing Then
                MapPointerLat(i) = " "
            End If

            If MapPointerLng(i) Is Nothing Then
                MapPointerLng(i) = " "
            End If

            If Controller(i) Is Nothing Then
                Controller(i) = " "
            End If

            If DevicePassword(i) Is Nothing Then
                DevicePassword(i) = " "
            End If

            If DeviceID(i) Is Nothing Then
                DeviceID(i) = " "
            End If

        Next


    End Sub
    ''' <summary>
    ''' Writes 201 lines in the field order and ';' separators that LoadControllers parses, each
    ''' field closed by ';'; map pointers and notes go to their own files.
    ''' </summary>
    Private Sub SaveControllers()

        Dim sr As System.IO.StreamWriter
        Dim FileName As String


        FileName = "c:\SDScontroller\controller.txt"
        TempString = ""
        For i As Integer = 0 To 200
            TempString = TempString & Controller(i) & ";" & DevicePassword(i) & ";" & DeviceID(i) & ";" & GroupA(i) & ";" & GroupB(i) & ";" & GroupC(i) & ";" & GroupD(i) & ";"
            TempString += vbCrLf
        Next

        sr = New StreamWriter(FileName, False)
        sr.Write(TempString)

        sr.Close()
    End Sub

    ''' <summary>
    ''' One line per entry, read back in the same order by LoadSystemsettings.
    ''' </summary>
    Private Sub SaveSystemSettings()

        Dim sr As System.IO.StreamWriter
        Dim FileName As String

        FileName = "c:\SDScontroller\ControllerSettings.ini"
        TempString = ""
        For i As Integer = 0 To 99

            TempString = TempString & SystemSettings(i)
            TempString += vbCrLf
        Next


        sr = New StreamWriter(FileName, False)
        sr.Write(TempString)

        sr.Close()
    End Sub


    ''' <summary>
    ''' All 201 latitudes are written before all 201 longitudes; LoadCntrPosition relies on this
    ''' order, taking the first 201 lines as latitudes.
    ''' </summary>
    Private Sub SaveCntrPosition()

        Dim sr As System.IO.StreamWriter
        Dim FileName As String

        FileName = "c:\SDScontroller\Controllerpositions.ini"

        If File.Exists(FileName) Then

            File.Delete(FileName)

        End If
        TempString = ""
        For i As Integer = 0 To 200

            TempString = TempString & MapPointerLat(i)
            TempString += vbCrLf
        Next
        For i As Integer = 0 To 200

            TempString = TempString & MapPointerLng(i)
            TempString += vbCrLf
        Next


        sr = New StreamWriter(FileName, False)
        sr.Write(TempString)

        sr.Close()
    End Sub
    Private Sub SaveEtlog()

        Dim sr As System.IO.StreamWriter
        Dim FileName As String

        FileName = "c:\SDScontroller\etLog.ini"

        If File.Exists(FileName) Then

            File.Delete(FileName)

        End If

        sr = New StreamWriter(FileName, False)
        sr.Write(Etlogstr)

        sr.Close()
    End Sub
    Private Sub LoadSystemsettings()

        Dim sr As System.IO.StreamReader
        Dim FileName As String

        FileName = "c:\SDScontroller\ControllerSettings.ini"
        ' A missing file jumps to L0 and leaves SystemSettings as it was; past the end of a short
        ' file, ReadLine gives Nothing for the remaining entries.
        On Error GoTo L0
        sr = New StreamReader(FileName, False)


        For i As Integer = 0 To 99

            TempString = sr.ReadLine()
            SystemSettings(i) = TempString

        Next
        sr.Close()
L0:

    End Sub

    Private Sub LoadCntrPosition()

        Dim sr As System.IO.StreamReader
        Dim FileName As String

        FileName = "c:\SDScontroller\Controllerpositions.ini"
        ' Same handling as LoadSystemsettings: no file leaves both arrays unchanged, and a short
        ' file leaves Nothing in later entries.
        On Error GoTo L0
        sr = New StreamReader(FileName, False)


        For i As Integer = 0 To 200

            TempString = sr.ReadLine()
            MapPointerLat(i) = TempString

        Next
        For i As Integer = 0 To 200

            TempString = sr.ReadLine()
            MapPointerLng(i) = TempString

        Next
        sr.Close()
L0:

    End Sub

    Private Sub LoadETlog()

        Dim sr As System.IO.StreamReader
        Dim FileName As String

        FileName = "c:\SDScontroller\etLog.ini"
        ' A missing file leaves Etlogstr unchanged.
        On Error GoTo L0
        sr = New StreamReader(FileName, False)
        Etlogstr = sr.ReadToEnd()


        sr.Close()
L0:

    End Sub

    ''' <summary>
    ''' Writes the three files named by the current Address, so Address must still be the controller
    ''' whose buffers are in memory.
    ''' </summary>
    Public Sub SaveALLList()

        SaveWiringList()
        SaveProgramList()
        SaveInputList()


    End Sub

    ''' <summary>
    ''' Loads the three buffers and the PIN list for Address, then retitles and refreshes each
    ''' visible child form. An exception in the refresh part is caught and ignored, which skips the
    ''' forms after the failing one.
    ''' </summary>
    Public Sub LoadAllList()

        LoadWiringList()
        LoadProgramList()
        LoadInputList()
        LoadControllerPasswordList()

        Try

            If Keyboard.Visible Then
                Keyboard.Text = "KeyPad @ " & Controller(Address)
                Keyboard.BlankMessage()

            End If

            ' The log form is closed rather than refreshed.
            If LogFile.Visible Then LogFile.Close()

            If CommandList.Visible Then CommandList.Text = "Command List @ " & Controller(Address)

            If DatabaseFrm.Visible Then
                DatabaseFrm.Text = "View Reading @ " & Controller(Address)
                DatabaseFrm.ReadDataBase()
            End If

            If PictureFrm.Visible Then

                PictureFrm.RichTextBox_note.Text = ControllerNotes(Address)
                PictureFrm.LoadImg()

            End If

            If WifiConfig.Visible Then WifiConfig.Text = "Controller Config @ " & Controller(Address)

            If StatusFrm.Visible Then
                StatusFrm.Text = "Program Status @ " & Controller(Address)
                ReadStatus()


                StatusFrm.resetControls()

            End If

            If PasswordListFrm.Visible Then

                PasswordListFrm.Text = "PIN List @ " & Controller(Address)
                PasswordListFrm.Label4.Text = Controller(Address)
            End If

        Catch ex As Exception
            Dim success As Integer

            success = 1
        End Try

    End Sub

    Public Sub LoadWiringList()

        Dim sr As System.IO.StreamReader
        Dim FileName As String
        Dim Data As Integer

        ' Str puts a leading space before a non-negative number, so Address 3 gives the file name
        ' "WiringList 3.swl"; SaveWiringList builds the same name.
        FileName = "c:\SDScontroller\LastData\WiringList" & Str(Address) & ".swl"
        ' A controller without a file gets an empty list, not the last controller's.
        Array.Clear(WiringListBuffers, 0, WiringListBuffers.Length)
        ' A missing file jumps to L0, so the cleared buffer is kept and a visible WiringList is
        ' still refreshed.
        On Error GoTo L0
        sr = New StreamReader(FileName, False)
        TempString = sr.ReadToEnd()

        Temp = 1
        ' Each byte takes four characters: Str's space and three digits of the value plus 100.
        ' Starting at 2 and stepping by 4 reads 96 fields (2 to 382) into indices 1 to 96.
        ' Example: " 105" gives 105, minus 100 gives 5; past the end of a short file, Val of empty
        ' text gives 0.
        For i As Integer = 2 To 382 Step 4

            Data = Convert.ToInt32(Val(Mid(TempString, i, 3)))

            If Data > 99 Then Data = Data - 100
            ' A value above 255 makes Convert.ToByte throw, which jumps to L0 and leaves the later
            ' entries cleared.
            WiringListBuffers(Temp) = Convert.ToByte(Data)
            Temp += 1
        Next
        sr.Close()
L0:
        If WiringList.Visible = True Then
            WiringList.UpdateWiringListBox()

        End If


    End Sub


    Public Sub SaveWiringList()


        Dim sr As System.IO.StreamWriter
        Dim FileName As String
        Dim success As Integer
        FileName = "c:\SDScontroller\LastData\WiringList" & Str(Address) & ".swl"

        TempString = ""
        ' Adding 100 puts every byte in 100 to 355, so each field is always four characters; write
        ' errors are swallowed by the Catch.
        For i As Integer = 1 To 96

            Temp = WiringListBuffers(i) + 100

            SerialData = Str(Temp)
            TempString = TempString & SerialData
        Next
        Try
            sr = New StreamWriter(FileName, False)
            sr.Write(TempString)
            sr.Close()

        Catch ex As Exception

            success = 1
        End Try

    End Sub
    ''' <summary>
    ''' Reads one note file per controller, 0 to 200. The first file that can't be read jumps to L0,
    ''' leaving later notes unread, and calls MakeCheckDirectory; Return skips that call when all
    ''' 201 files load.
    ''' </summary>
    Private Sub LoadControllerNotes()

        Dim sr As System.IO.StreamReader
        Dim FileName As String


        For i As Integer = 0 To 200

            FileName = "c:\SDScontroller\ControllerNotes\CN" & Str(i) & ".txt"
            On Error GoTo L0
            sr = New StreamReader(FileName, False)


            TempString = sr.ReadToEnd()
            ControllerNotes(i) = TempString
            sr.Close()
        Next
        Return
L0:
        MakeCheckDirectory()

    End Sub
    ''' <summary>
    ''' Overwrites all 201 note files; there is no handler, so a write error raises from here.
    ''' </summary>
    Private Sub SaveControllerNotes()

        Dim sr As System.IO.StreamWriter
        Dim FileName As String

        For i As Integer = 0 To 200

            FileName = "c:\SDScontroller\ControllerNotes\CN" & Str(i) & ".txt"
            TempString = ControllerNotes(i)

            sr = New StreamWriter(FileName, False)
            sr.Write(TempString)

            sr.Close()
        Next

    End Sub

    ''' <summary>
    ''' password.txt holds 16 pairs of four-character fields, PasswordList1 then PasswordList2 per
    ''' index, 128 characters in all; values 0 to 899 keep three digits. operator.txt holds 16
    ''' names, each closed by ';'.
    ''' </summary>
    Private Sub SaveControllerPasswordList()

        Dim sr As System.IO.StreamWriter
        Dim FileName As String

        FileName = "c:\SDScontroller\Password\password.txt"


        TempString = ""
        For i As Integer = 0 To 15
            Temp = PasswordList1(i) + 100
            SerialData = Str(Temp)
            TempString = TempString & SerialData

            Temp = PasswordList2(i) + 100
            SerialData = Str(Temp)
            TempString = TempString & SerialData

        Next
        sr = New StreamWriter(FileName, False)
        sr.Write(TempString)

        sr.Close()

        FileName = "c:\SDScontroller\Password\operator.txt"


        TempString = ""
        For i As Integer = 0 To 15

            ' A Nothing or empty name is saved as a space, so each slot yields a non-empty piece
            ' and keeps its position when the loader skips empty pieces.
            If PasswordOperator(i) = Nothing Then PasswordOperator(i) = " "
            TempString = TempString & PasswordOperator(i) & ";"

        Next
        sr = New StreamWriter(FileName, False)
        sr.Write(TempString)

        sr.Close()

    End Sub

    Private Sub LoadControllerPasswordList()

        Dim sr As System.IO.StreamReader
        Dim FileName As String
        Dim Data As Integer

        ' Any error in either file jumps to L0; if only operator.txt is missing, the PIN values
        ' are loaded but the operators stay as they were.
        On Error GoTo L0
        FileName = "c:\SDScontroller\Password\password.txt"
        sr = New StreamReader(FileName, False)
        TempString = sr.ReadToEnd()
        sr.Close()
        Temp = 0
        ' Stepping by 8 walks 16 pairs: i reads the first value's digits and i + 4 the second's.
        ' Example: " 112 134" gives 12 and 34.
        For i As Integer = 2 To 128 Step 8
            Data = Convert.ToInt32(Val(Mid(TempString, i, 3)))

            If Data > 99 Then Data = Data - 100
            PasswordList1(Temp) = Convert.ToByte(Data)


            Data = Convert.ToInt32(Val(Mid(TempString, i + 4, 3)))

            If Data > 99 Then Data = Data - 100
            PasswordList2(Temp) = Convert.ToByte(Data)
            Temp += 1
        Next

        FileName = "c:\SDScontroller\Password\operator.txt"
        sr = New StreamReader(FileName, False)
        TempString = sr.ReadToEnd()
        sr.Close()

        ' Text of 10 characters or fewer leaves the operators unchanged. Data stops at 15, so any
        ' names after the sixteenth overwrite entry 15.
        If TempString.Length > 10 Then
            Data = 0
            Dim TempString1 As String
            Dim splitChar() As Char = {Convert.ToChar(";")}
            Dim opstr() As String = TempString.Split(splitChar)

            For Each TempString1 In opstr
                If TempString1.Length > 0 Then
                    PasswordOperator(Data) = TempString1

                    If Data < 15 Then Data = Data + 1

                End If

            Next

        End If

L0:


    End Sub


    Public Sub LoadProgramList()

        Dim sr As System.IO.StreamReader
        Dim FileName As String
        Dim Data As Integer

        FileName = "c:\SDScontroller\LastData\ProgramList" & Str(Address) & ".spl"
        ' Unlike the wiring and input loaders, ProgramBuffer is not cleared first, so a missing
        ' file keeps the previous contents, and a visible Program form is refreshed with them.
        On Error GoTo L0
        sr = New StreamReader(FileName, False)

        TempString = sr.ReadToEnd()

        Temp = 0

        ' 6000 fields at positions 2 to 23998 fill indices 0 to 5999, the 24000 characters
        ' SaveProgramList writes.
        For i As Integer = 2 To 23998 Step 4
            Data = Convert.ToInt32(Val(Mid(TempString, i, 3)))
            If Data > 99 Then Data = Data - 100
            ProgramBuffer(Temp) = Convert.ToByte(Data)
            Temp += 1
        Next

        sr.Close()

L0:

        If Program.Visible = True Then

            Program.LoadProgramHeader()
            Program.LoadWater()

        End If
    End Sub
    Public Sub SaveProgramList()

        Dim sr As System.IO.StreamWriter
        Dim FileName As String
        Dim success As Integer
        FileName = "c:\SDScontroller\LastData\ProgramList" & Str(Address) & ".spl"

        TempString = ""
        For i As Integer = 0 To 5999

            Temp = ProgramBuffer(i) + 100

            SerialData = Str(Temp)
            TempString = TempString & SerialData
        Next
        Try
            sr = New StreamWriter(FileName, False)
            sr.Write(TempString)
            sr.Close()

        Catch ex As Exception

            success = 1
        End Try

    End Sub
    Public Sub LoadInputList()


        Dim sr As System.IO.StreamReader
        Dim FileName As String
        Dim Data As Integer
        FileName = "c:\SDScontroller\LastData\InputList" & Str(Address) & ".sil"
        ' Clearing first makes a missing file give all zeros.
        Array.Clear(InputSettingBuffer, 0, InputSettingBuffer.Length)
        On Error GoTo L0
        sr = New StreamReader(FileName, False)
        TempString = sr.ReadToEnd()
        Temp = 0

        ' 44 fields at positions 2 to 174 fill indices 0 to 43, matching SaveInputList.
        For i As Integer = 2 To 174 Step 4

            Data = Convert.ToInt32(Val(Mid(TempString, i, 3)))

            If Data > 99 Then Data = Data - 100
            InputSettingBuffer(Temp) = Convert.ToByte(Data)
            Temp += 1
        Next
        sr.Close()
L0:

        If InputFrm.Visible Then InputFrm.UpdateInputSettingBoxes()


    End Sub
    Public Sub SaveInputList()
        Dim sr As System.IO.StreamWriter
        Dim FileName As String
        Dim success As Integer
        FileName = "c:\SDScontroller\LastData\InputList" & Str(Address) & ".sil"

        TempString = ""
        For i As Integer = 0 To 43

            Temp = InputSettingBuffer(i) + 100

            SerialData = Str(Temp)
            TempString = TempString & SerialData
        Next
        Try
            sr = New StreamWriter(FileName, False)
            sr.Write(TempString)
            sr.Close()

        Catch ex As Exception

            success = 1
        End Try

    End Sub

    Private Sub ProgramListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgramListToolStripMenuItem.Click, ToolStripButton3.Click

        If ProgramListToolStripMenuItem.Checked = False Then
            Program.MdiParent = Me
            Program.Show()
            ProgramListToolStripMenuItem.Checked = True
        Else
            Program.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every click retitles the log form and calls ReadLogClick, even when the form is already
    ''' open.
    ''' </summary>
    Private Sub LogFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LogFileToolStripMenuItem.Click, ToolStripButton5.Click

        If LogFileToolStripMenuItem.Checked = False Then
            LogFile.MdiParent = Me
            LogFile.Show()
            LogFileToolStripMenuItem.Checked = True
        Else
            LogFile.Focus()
        End If
        LogFile.Text = "LogFile @ " & Controller(Address)
        ReadLogClick()


    End Sub

    Private Sub CommandListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click, CommandListToolStripMenuItem.Click

        If CommandListToolStripMenuItem.Checked = False Then
            CommandList.MdiParent = Me
            CommandList.Show()
            CommandListToolStripMenuItem.Checked = True

        Else
            CommandList.Focus()
        End If
        CommandList.Text = "Command List @ " & Controller(Address)
    End Sub

    ''' <summary>
    ''' No Checked tracking here, so each click calls Show again.
    ''' </summary>
    Private Sub ETsettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ETsettings.Click

        ETfunction.MdiParent = Me
        ETfunction.Show()
    End Sub

    ''' <summary>
    ''' Toggles by ToolStripMenuItem2.Checked: the first call shows the form and selects column 0 of
    ''' the grid's last row, and a later call closes the form.
    ''' </summary>
    Private Sub PictureClick()
        If ToolStripMenuItem2.Checked = False Then
            PictureFrm.MdiParent = Me
            PictureFrm.Show()
            ToolStripMenuItem2.Checked = True
            PictureFrm.DataGridView1.Item(0, PictureFrm.DataGridView1.RowCount - 1).Selected = True


        Else
            PictureFrm.Close()
        End If

    End Sub

    ''' <summary>
    ''' Drives paged memory reads by polling. When a reply has arrived (ReceiveData = 1), the next
    ''' page is requested in the mode set by LogEEPROM_Flg (0, 1 or 2) until EEPROM_Max is reached.
    ''' With no reply, it waits 10 ticks and then retries. For example, if page 5 is requested and
    ''' no reply comes, the page drops to 4 after the countdown. ReceiveData is then forced to 1, so
    ''' the next tick steps back to 5 and sends it again.
    ''' </summary>
    Private Sub ReadTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadTimer.Tick

        If ReceiveData = 1 Then

            EEPROM_Page = EEPROM_Page + 1
            ' Reaching EEPROM_Max ends the sequence through MemoryReadFinish; the resets below
            ' still run.
            If EEPROM_Page < EEPROM_Max Then

                If LogEEPROM_Flg = 0 Then
                    EEPROM_Request()
                End If
                If LogEEPROM_Flg = 1 Then
                    Read_Log()
                End If
                If LogEEPROM_Flg = 2 Then
                    ReadDatabase()
                End If
                If EEPROM_Page > 0 Then
                    ProgressBar1.Value = EEPROM_Page
                End If

            Else
                MemoryReadFinish()

            End If
            ' These resets run on every pass through this branch, including the forced one after a
            ' timeout, so each timeout steps the page back once and gets a fresh 10-tick
            ' countdown.
            ResendFlg = 0
            ResendCnt = 10
            ReceiveData = 0

        Else

            If ResendCnt > 0 Then

                ResendCnt = ResendCnt - 1

            Else
                If ResendFlg = 0 Then EEPROM_Page = EEPROM_Page - 1
                ResendFlg = 1

                ResendCnt = 10
                ReceiveData = 1

            End If
        End If
    End Sub


End Class
