' Keeps the main MDI window's controller data in step with files on disk and with a serial link.
' It loads and saves per-controller input lists, database strings and reference strings under a
' fixed folder tree, and opens child forms from menu and toolbar clicks. Paged memory reads and
' writes are driven by timers: a request helper fills TxBuffer, a reply flag (ReceiveData or
' Rx_FeedBack) lets the timer move to the next page, and a countdown resends when no reply comes.
' A finished database read merges new dated records into that address's string and rewrites every
' file. The shared Address picks which of the 201 slots (0 to 200) all of this acts on, so
' ChangeAddress saves before switching and loads after.
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Public Sub LoadInputList()
        Dim FILE_NAME As String

        ' Str puts a leading space before a positive number, so address 5 gives "InputList 5.sil";
        ' SaveInputList builds the same name, so the two must change together.
        FILE_NAME = "c:\SDScontroller\LastData\InputList" & Str(Address) & ".sil"
        ' A missing or unreadable file skips the rest of the parsing but still refreshes the input
        ' form, a missing file with an empty list.
        Array.Clear(InputSettingBuffer, 0, InputSettingBuffer.Length)
        On Error GoTo Line1
        Dim FileReader As New System.IO.StreamReader(FILE_NAME, False)
        TempString = FileReader.ReadToEnd
        Temp = 0
        ' Reads 44 fields at positions 2, 6, ..., 174. SaveInputList writes each value as
        ' Str(value + 100), which is four characters with a leading space, so starting at 2 and
        ' stepping 4 lands on the three digits. Example: 7 is saved as " 107", Mid reads "107"
        ' here, and 7 is stored.
        For I As Integer = 2 To 174 Step 4
            j = Val(Mid(TempString, I, 3))
            ' Undoes the +100 offset; a field reading 99 or less, such as the empty tail of a
            ' short file where Val gives 0, is kept as it is.
            If j > 99 Then j = j - 100
            InputSettingBuffer(Temp) = j
            Temp += 1
        Next
        FileReader.Close()
Line1:

        If InputFrm.Visible = True Then
            InputFrm.UpdateInputSettingBoxes()
        End If

    End Sub
    Public Sub SaveInputList()
        Dim FILE_NAME As String

        FILE_NAME = "c:\SDScontroller\LastData\InputList" & Str(Address) & ".sil"
        TempString = ""
        ' Slots 0 to 43 match the 44 fields LoadInputList reads; each value must stay between 0
        ' and 899 so that value + 100 has three digits and the fixed four-character layout holds.
        For I As Integer = 0 To 43
            Temp = InputSettingBuffer(I) + 100
            SerialData = Str(Temp)
            TempString = TempString & SerialData
        Next
        ' Any write error is caught and dropped, so the caller is not told when the file was not
        ' saved.
        Try
            Dim FileReader As New System.IO.StreamWriter(FILE_NAME, False)
            FileReader.Write(TempString)
            FileReader.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ProgramListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgramListToolStripMenuItem.Click, ToolStripButton3.Click
        ' The menu item's Checked flag stands for "window open": the first click shows the child
        ' and sets it, and later clicks only focus it.
        If ProgramListToolStripMenuItem.Checked = False Then
            Program.MdiParent = Me
            Program.Show()
            ProgramListToolStripMenuItem.Checked = True
        Else
            Program.Focus()
        End If

    End Sub

    Private Sub LogFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LogFileToolStripMenuItem.Click, ToolStripButton5.Click
        If LogFileToolStripMenuItem.Checked = False Then
            LogFile.MdiParent = Me
            LogFile.Show()
            LogFileToolStripMenuItem.Checked = True
        Else
            LogFile.Focus()
        End If
        ' The title and the log read run on every click, whether or not the window was already
        ' open, so each click re-reads the log for the current Address.
        LogFile.Text = "LogFile @ " + Controller(Address)
        ReadLogClick()

    End Sub

    Private Sub CommandListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandListToolStripMenuItem.Click, ToolStripButton6.Click
        If CommandListToolStripMenuItem.Checked = False Then
            CommandList.MdiParent = Me
            CommandList.Show()
            CommandListToolStripMenuItem.Checked = True
        Else
            CommandList.Focus()
        End If
        CommandList.Text = "Command List @ " + Controller(Address)

    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' Only ever sets the item to checked; a click while it is already checked does nothing.
        If ConnectController.Checked = False Then
            ConnectController.Checked = True
        End If
    End Sub

    Private Sub ETsettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ETsettings.Click
        ETfunction.MdiParent = Me
        ETfunction.Show()

    End Sub

    Private Sub PictureClick()
        If ControllerSettingsToolStripMenuItem.Checked = False Then
            PictureFrm.MdiParent = Me
            PictureFrm.Show()
            ControllerSettingsToolStripMenuItem.Checked = True
            ' Selects the first cell of the grid's last row; with an empty grid RowCount - 1 is -1
            ' and the indexer throws.
            PictureFrm.DataGridView1.Item(0, PictureFrm.DataGridView1.RowCount - 1).Selected = True
        Else
            PictureFrm.Close()
        End If
    End Sub
    Private Sub ReadTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadTimer.Tick

        ' ReceiveData = 1 means the last page was answered, so the next page is requested for the
        ' current mode: 0 program, 1 log, 2 database.
        If ReceiveData = 1 Then
            ' The read ends on the tick where the incremented page equals EEPROM_Max, so the last
            ' page requested is EEPROM_Max - 1.
            EEPROM_Page = EEPROM_Page + 1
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
                ProgressBar1.Value = EEPROM_Page
            Else
                MemoryReadFinish()
            End If

            ' After an answer, the retry countdown restarts at 10 and the resend flag is cleared
            ' for the next page.
            ResendFlg = 0
            ResendCnt = 10
            ReceiveData = 0
        Else
            ' With no answer, 10 silent ticks are counted down and the 11th triggers a resend.
            If ResendCnt > 0 Then
                ResendCnt -= 1
            Else
                If ResendFlg = 0 Then
                    ' Stepping back one page and faking an answer makes the next tick increment to
                    ' the same page and request it again. That tick also clears ResendFlg, so
                    ' every later timeout repeats the same page again.
                    EEPROM_Page = EEPROM_Page - 1
                End If
                ResendFlg = 1
                ResendCnt = 10
                ReceiveData = 1
            End If
        End If

    End Sub

    Private Sub MemoryReadFinish()
        ' BulkReadFlg is cleared in every mode. Modes 0 and 1 also hide the progress UI and clear
        ' ReadWriteFlg, while mode 2 only stops the timer.
        BulkReadFlg = False
        If LogEEPROM_Flg = 0 Then
            ReadTimer.Stop()
            ProgressBar1.Value = ProgressBar1.Minimum
            ProgressBar1.Visible = False
            StopButton.Visible = False

            If ProgramListToolStripMenuItem.Checked = False Then
                Program.MdiParent = Me
                Program.Show()
                ProgramListToolStripMenuItem.Checked = True
            End If
            ' The program form is shown first if it is closed, then its header and water data are
            ' loaded from what was read.
            Program.LoadProgramHeader()
            Program.LoadWater()
            MsgBox("Reading Program List Success!", MsgBoxStyle.Exclamation, "Success")

            Program.ReadBtn.Enabled = True
            Program.WriteBtn.Enabled = True

            ReadWriteFlg = 0

        End If

        If LogEEPROM_Flg = 1 Then
            ReadTimer.Stop()
            ProgressBar1.Value = ProgressBar1.Minimum
            ProgressBar1.Visible = False
            StopButton.Visible = False

            If LogFileToolStripMenuItem.Checked = False Then
                LogFile.MdiParent = Me
                LogFile.Show()
                LogFileToolStripMenuItem.Checked = True
            End If
            LogFile.LoadtoFrame()
            MsgBox("Reading Log File Success!", MsgBoxStyle.Exclamation, "Success")
            ReadWriteFlg = 0
        End If

        If LogEEPROM_Flg = 2 Then
            ReadTimer.Stop()
            ' Merges the pages just read for the current Address into its database string and
            ' saves all the files.
            UpdateDatabase(Address)
            ' Tells SendCommand's database run that this controller is done, so it moves on.
            Try
                If ActiveMdiChild.Name = "SendCommand" Then SendCommand.FeedBackExecute()
            Catch ex As Exception
            End Try

        End If

    End Sub

    Private Sub EEPROM_Request()
        ' Puts a command byte at index 7, a zero at 8 and the page at 9, then hands the buffer to
        ' MakingTxBuffer.
        TxBuffer(7) = &H14

        TxBuffer(8) = &H0
        TxBuffer(9) = EEPROM_Page
        MakingTxBuffer()

    End Sub

    Public Sub Read_Log()
        ' Same frame layout as EEPROM_Request, with a different command byte.
        TxBuffer(7) = &H16

        TxBuffer(8) = &H0
        TxBuffer(9) = EEPROM_Page

        MakingTxBuffer()

    End Sub


    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Keeps the stop button 29 pixels in from the right edge and the two status labels 90
        ' pixels above the bottom.
        ProgressBar1.Width = Me.Width
        StopButton.Left = Me.Width - 29

        Label_ControllerUpdate.Location = New System.Drawing.Point(20, Me.Size.Height - 90)
        Label_DataBaseUpdate.Location = New System.Drawing.Point(320, Me.Size.Height - 90)

    End Sub

    Private Sub ExportMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportMenu.Click
        ' FormNumber picks the export: 9 the database form, 6 the log file, 3 the wiring list text
        ' file; any other value does nothing.
        If FormNumber = 9 Then
            DatabaseFrm.ExportExcel()
        End If
        If FormNumber = 6 Then
            LogFile.ExportExcel()
        End If
        If FormNumber = 3 Then
            CreateTextFileOfWiringList()
        End If
    End Sub
    Private Sub AddControllerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddControllerToolStripMenuItem.Click, ToolStripButton13.Click
        ' Every open child is closed before the add-controller form opens; a close that throws is
        ' ignored so the rest still close.
        For Each mdichild As Form In Me.MdiChildren
            Try
                mdichild.Close()
            Catch ex As Exception
            End Try
        Next
        AddController.MdiParent = Me
        AddController.Show()
    End Sub
    Private Sub ControllerCombo_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ControllerCombo.MouseClick, ControllerCombo.DropDown
        ControllerCombo.Items.Clear()

        ' Rebuilt on each click or drop-down from the 201 name slots, skipping empty names, so
        ' list positions need not match slot numbers.
        For C As Integer = 0 To 200
            TempString = Controller(C)
            If TempString = "" Then
            Else
                ControllerCombo.Items.Add(TempString)
            End If

        Next

    End Sub

    Private Sub ControllerCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ControllerCombo.SelectedIndexChanged
        Dim addr As Byte
        ' Matches by name over all slots. The last matching slot wins, so duplicate names pick the
        ' higher address; if no name matches, addr stays 0 and controller 0 is selected.
        For i As Byte = 0 To 200
            If Controller(i) = ControllerCombo.Text Then
                addr = i
            End If
        Next
        ChangeAddress(addr)
        RxBufferCnt = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DayTimer.Start()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DayTimer.Stop()
        SaveDatabase()

    End Sub

    Private Sub ControllerCombo_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ControllerCombo.TextUpdate
        ' Typed text is replaced at once by the active controller's name, so the combo only accepts
        ' names chosen from the list.
        ControllerCombo.Text = Controller(Address)
    End Sub

    Private Sub UpdateFirmwareToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateFirmwareToolStripMenuItem1.Click
        ' Checked keeps the firmware view from opening twice; the View and Tools menus stay
        ' disabled while it is open.
        If UpdateFirmwareToolStripMenuItem1.Checked = False Then
            For Each mdichild As Form In Me.MdiChildren
                Try
                    mdichild.Close()
                Catch ex As Exception
                End Try
            Next
            UpdateFirmware.MdiParent = Me
            UpdateFirmware.Show()
            ViewMenu.Enabled = False
            ToolsMenu.Enabled = False
            UpdateFirmwareToolStripMenuItem1.Checked = True
        End If
    End Sub
    Private Sub ControllerScanToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ControllerScanToolStripMenuItem.Click, ToolStripButton12.Click
        If ControllerScanToolStripMenuItem.Checked = False Then
            DatabaseFrm.MdiParent = Me
            DatabaseFrm.Show()
            ControllerScanToolStripMenuItem.Checked = True
        End If
    End Sub

    Private Sub DayTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DayTimer.Tick
        ' Each tick reopens the serial port if it is closed and retries the server connection
        ' while ServerConnectFlg is false.
        If DRABETRO_PORT.CheckPortOpen() = True Then
        Else
            CheckPort()
        End If
        If ServerConnectFlg = False Then
            ConnectSDSserver("192.168.1.12", 10001)
        End If

    End Sub

    Private Sub CheckPort()
        Dim PortName As String
        ' Any error while finding or opening the port jumps to ErrP and ends the sub silently; an
        ' empty port name means no port was found.
        On Error GoTo ErrP
        PortName = DRABETRO_PORT.CheckDRABETROPort()
        If PortName = "" Then Exit Sub
        SystemSettings(0) = PortName
        ' The port name is stored in SystemSettings(0) before the port is opened at 9600 baud.
        DRABETRO_PORT.OpenPorts(PortName, 9600)
ErrP:
    End Sub


    Private Sub UpdateDatabase(ByVal DatabaseAddress As Byte)
        Dim d1 As Integer
        Dim D2 As Integer
        Dim d3 As Integer
        Dim Ncolumn As Integer
        Dim Oldest_D As Integer
        Dim Oldest_M As Integer
        Dim Oldest_Y As Integer
        Dim LatestDate As String
        Dim sc As Integer
        Dim BufNum As Integer
        Dim Erasecolumn(7) As Boolean
        Dim Erase_Mflg As Integer
        Dim tempSTR() As String
        Dim dbstring As String
        Dim start As Integer

        ' LastDataDatabase holds the newest stored date as "DD/MM/20YY", the form built below, so
        ' day, month and two-digit year are read at positions 1, 4 and 9; other characters there
        ' make Convert.ToInt32 throw. A slot with no records holds "0000000000", which gives 0, 0
        ' and 0.
        LatestDate = LastDataDatabase(DatabaseAddress)
        d1 = Convert.ToInt32(Mid(LatestDate, 1, 2))
        D2 = Convert.ToInt32(Mid(LatestDate, 4, 2))
        d3 = Convert.ToInt32(Mid(LatestDate, 9, 2))

        ' DataBaseBuffer holds seven 48-byte columns: day, month, two-digit year, then 45 values.
        BufNum = 0 'DataBaseBuffer index
        For Ncolumn = 0 To 6
            Erasecolumn(Ncolumn) = False
            Erase_Mflg = 0
            Oldest_D = Convert.ToInt32(DataBaseBuffer(BufNum))
            Oldest_M = Convert.ToInt32(DataBaseBuffer(BufNum + 1))
            Oldest_Y = Convert.ToInt32(DataBaseBuffer(BufNum + 2))
            BufNum += 48
            ' A column is marked when its date is later than the stored date, compared by year,
            ' then month, then day; a day over 31 or a month over 12 cancels the mark. Example:
            ' with the same month and year, stored day 10 and column day 12 marks the column, and
            ' column day 5 does not.
            If d1 < Oldest_D And D2 = Oldest_M And d3 = Oldest_Y Then
                Erase_Mflg = 1
            End If
            If D2 < Oldest_M And d3 = Oldest_Y Then Erase_Mflg = 1
            If d3 < Oldest_Y Then Erase_Mflg = 1
            If Oldest_D > 31 Then Erase_Mflg = 0
            If Oldest_M > 12 Then Erase_Mflg = 0
            If Erase_Mflg = 1 Then Erasecolumn(Ncolumn) = True
        Next
        dbstring = DataBase(DatabaseAddress)

        ' Walks columns 6 down to 0 and appends each marked one as "?", a 10-character date, and
        ' 45 values written as Str(value + 100) at four characters each, for 191 characters per
        ' record. LastDataDatabase ends up with the date of the lowest-numbered marked column.
        For Ncolumn = 6 To 0 Step -1
            If Erasecolumn(Ncolumn) = True Then
                BufNum = 48 * Ncolumn
                ' The date is rebuilt as DD/MM/20YY so it matches what this method and
                ' LastDateinDatabase read back.
                tempSTR = New String() {DataBaseBuffer(BufNum).ToString("00"), "/", DataBaseBuffer(BufNum + 1).ToString("00"), "/20", DataBaseBuffer(BufNum + 2).ToString("00")}
                LatestDate = String.Concat(tempSTR)
                LastDataDatabase(DatabaseAddress) = LatestDate
                BufNum += 3
                For i As Integer = 0 To 44
                    Oldest_D = DataBaseBuffer(BufNum + i)
                    Oldest_D += 100
                    LatestDate = LatestDate & (Str(Oldest_D))
                Next

                dbstring = dbstring + "?" + LatestDate
            End If
        Next
        DataBase(DatabaseAddress) = dbstring
        sc = Len(dbstring)
        Ncolumn = sc - start
        If Ncolumn < 1 Then Ncolumn = 1
        Dim tailDate As String = Mid(dbstring, Ncolumn, 10)
        LatestDate = Format(Today, "MM/dd/yyyy")
        If tailDate = LatestDate Then
            dbstring = Mid(dbstring, 1, Ncolumn - 1)

        End If

        ' The database form is refreshed only when its menu flag shows it is open.
        If ControllerScanToolStripMenuItem.Checked = True Then
            DatabaseFrm.ReadDataBase()

        End If
        SaveDatabase()
    End Sub

    Private Sub SaveDatabase()
        Dim FILE_NAME As String
        ' Writes one file per slot 0 to 200, named "Address N.xml" with Str's leading space; each
        ' file is overwritten with that slot's raw string.
        For i As Integer = 0 To 200
            FILE_NAME = "c:\SDScontroller\DB\Address" & Str(i) & ".xml"
            Dim FileReader As New System.IO.StreamWriter(FILE_NAME, False)
            FileReader.Write(DataBase(i))

            FileReader.Close()
        Next
    End Sub
    Private Sub OpenDatabase()
        Dim FILE_NAME As String

        For i As Integer = 0 To 200
            FILE_NAME = "c:\SDScontroller\DB\Address" & Str(i) & ".xml"
            ' The first file that can't be opened jumps to Line1 and ends the loop, so that slot
            ' and every higher slot keep whatever they held.
            On Error GoTo Line1
            Dim FileReader As New System.IO.StreamReader(FILE_NAME, False)
            DataBase(i) = FileReader.ReadToEnd
            FileReader.Close()

        Next
Line1:

    End Sub

    Public Sub SaveReference()
        Dim FILE_NAME As String
        For i As Integer = 0 To 200
            ' Uses the "Refferance" spelling, which OpenReference must match to find the files.
            FILE_NAME = "c:\SDScontroller\DB\Refferance" & Str(i) & ".xml"
            Dim FileReader As New System.IO.StreamWriter(FILE_NAME, False)
            FileReader.Write(Reference(i))

            FileReader.Close()
        Next

    End Sub

    Private Sub OpenReference()
        Dim FILE_NAME As String

        For i As Integer = 0 To 200
            FILE_NAME = "c:\SDScontroller\DB\Refferance" & Str(i) & ".xml"
            ' As in OpenDatabase, the first unreadable file stops loading for the remaining slots.
            On Error GoTo Line1
            Dim FileReader As New System.IO.StreamReader(FILE_NAME, False)
            Reference(i) = FileReader.ReadToEnd
            FileReader.Close()

        Next
Line1:

    End Sub

    Private Sub LastDateinDatabase()
        Dim length As Integer
        Dim dbRecord As String
        For i As Integer = 0 To 200
            dbRecord = DataBase(i)
            LastDataDatabase(i) = "0000000000"
            ' Nothing becomes a single space so Len and Mid work on slots that were never filled.
            If dbRecord = Nothing Then dbRecord = " "
            length = Len(dbRecord)
            ' Finds the date of the last record. Records are 191 characters, so in a string of
            ' length L the last "?" is at L - 190 and its date starts at L - 189. Example: a
            ' single record has L = 191 and its date starts at position 2.
            If length > 189 Then LastDataDatabase(i) = Mid(dbRecord, length - 189, 10)

        Next

    End Sub

    Private Sub WriteListTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteListTimer.Tick
        Dim NextLine As Integer = 1
        ' Any runtime error in the tick jumps to Line1 and ends it without further changes.
        On Error GoTo Line1
        ' When a reply arrives, feedback 18 ends a wiring list write and 23 ends an input list
        ' write; the success message and button reset happen only when WriteListStatus matches.
        ' Any other feedback is cleared and counts as a retry.
        If ReceiveData = 1 Then
            ReceiveData = 0
            If FeedBackNumber = 18 Then
                WriteListTimer.Stop()

                If WriteListStatus = 1 Then
                    MsgBox("Writing Wiring List Success!", MsgBoxStyle.Exclamation, "Success")
                    WiringList.ReadBtn.Enabled = True
                    WiringList.WriteBtn.Enabled = True
                End If
                NextLine = 0
            End If
            If FeedBackNumber = 23 Then
                WriteListTimer.Stop()

                If WriteListStatus = 2 Then
                    MsgBox("Writing Input List Success!", MsgBoxStyle.Exclamation, "Success")

                    InputFrm.ReadBtn.Enabled = True
                    InputFrm.WriteBtn.Enabled = True
                End If
                NextLine = 0
            End If
            FeedBackNumber = 0
        End If
        If NextLine = 1 Then

            ' Each tick without a final feedback bumps WrRdCounter and resends the current list,
            ' and the write is abandoned once the counter passes 4. Starting from 0, ticks 1 to 4
            ' resend and tick 5 times out.
            WrRdCounter += 1
            If WrRdCounter > 4 Then
                WriteListTimer.Stop()
                MsgBox("Time-out- Communication Error!", MsgBoxStyle.Critical)
                If WriteListStatus = 1 Then
                    WiringList.ReadBtn.Enabled = True
                    WiringList.WriteBtn.Enabled = True
                End If
                If WriteListStatus = 2 Then
                    InputFrm.ReadBtn.Enabled = True
                    InputFrm.WriteBtn.Enabled = True
                End If
                WriteListStatus = 0
                ReadWriteFlg = 0
            Else
                If WriteListStatus = 1 Then
                    WriteWiringList()
                End If

                If WriteListStatus = 2 Then
                    WriteInputSetting()
                End If

            End If
        End If
Line1:

    End Sub
    Private Sub MakeCheckDirectory()
        Dim FILE_NAME As String

        ' A first run is detected by the missing root folder; each subfolder is created only if it
        ' is absent.
        If Not System.IO.Directory.Exists("c:\SDScontroller") Then
            MsgBox("DRABETRO Software running on first time")
            System.IO.Directory.CreateDirectory("c:\SDScontroller")
        End If
        If Not System.IO.Directory.Exists("c:\SDScontroller\map") Then
            System.IO.Directory.CreateDirectory("c:\SDScontroller\map")
        End If
        If Not System.IO.Directory.Exists("c:\SDScontroller\LastData") Then
            System.IO.Directory.CreateDirectory("c:\SDScontroller\LastData")
        End If
        If Not System.IO.Directory.Exists("c:\SDScontroller\ControllerNotes") Then
            System.IO.Directory.CreateDirectory("c:\SDScontroller\ControllerNotes")
        End If
        If Not System.IO.Directory.Exists("c:\SDScontroller\DB") Then
            System.IO.Directory.CreateDirectory("c:\SDScontroller\DB")

            ' The DB files are seeded from the DataBase array only when the DB folder was just
            ' created.
            For i As Integer = 0 To 200
                FILE_NAME = "c:\SDScontroller\DB\Address" & Str(i) & ".xml"
                Dim FileReader As New System.IO.StreamWriter(FILE_NAME, False)
                FileReader.Write(DataBase(i))

                FileReader.Close()
            Next

        End If

    End Sub


    Private Sub WriteTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteTimer.Tick
        ' Feedback 21 with Rx_FeedBack set confirms a written page; the next page is written until
        ' EEPROM_Page reaches EEPROM_Max.
        If Rx_FeedBack = 1 And FeedBackNumber = 21 Then
            FeedBackNumber = 0
            Rx_FeedBack = 0
            EEPROM_Page = EEPROM_Page + 1
            If EEPROM_Page < EEPROM_Max Then
                ProgressBar1.Value = EEPROM_Page
                WriteProgramLists()
            Else
                WriteTimer.Stop()
                ProgressBar1.Value = ProgressBar1.Minimum
                ProgressBar1.Visible = False
                StopButton.Visible = False
                ReadWriteFlg = 0
                MsgBox("Writing Program List Success!", MsgBoxStyle.Exclamation, "Success")

                Program.ReadBtn.Enabled = True
                Program.WriteBtn.Enabled = True
                ReadWriteFlg = 0

            End If
            ResendFlg = 0
            ResendCnt = 10
        Else
            If ResendCnt > 0 Then
                ResendCnt -= 1
            Else
                If ResendFlg = 0 Then
                    ' On a timeout the page moves back 7 and a confirmation is faked, so the next
                    ' tick writes from 6 pages back. Example: a timeout at page 20 sets 13, and
                    ' the next tick makes it 14 and rewrites from there. At page 5 or lower there
                    ' is no step back, so the next tick moves on to the following page.
                    If EEPROM_Page > 5 Then EEPROM_Page = EEPROM_Page - 7
                End If
                ResendFlg = 1
                ResendCnt = 10
                Rx_FeedBack = 1
                FeedBackNumber = 21
            End If
        End If
    End Sub

    Private Sub AddMapToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddMapToolStripMenuItem.Click
        ' The picture form is closed before the map editor opens.
        PictureFrm.Close()
        MapEdit.MdiParent = Me
        MapEdit.Show()
    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WiringList.UpdateWiringListBox()
    End Sub

    Private Sub StopButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopButton.Click
        ' Stops both paged transfers, resets the progress UI and re-enables the program list
        ' buttons.
        ReadTimer.Stop()
        WriteTimer.Stop()
        ProgressBar1.Value = ProgressBar1.Minimum
        ProgressBar1.Visible = False
        StopButton.Visible = False
        MsgBox("Process Stopped!", MsgBoxStyle.Critical)
        ReadWriteFlg = 0

        Program.ReadBtn.Enabled = True
        Program.WriteBtn.Enabled = True


    End Sub

    Private Sub ExportExcel()
        Me.Cursor = Cursors.WaitCursor

        ' Starts Excel and makes it visible, then fills the header row in row 1.
        Dim Ap As New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim wk As Microsoft.Office.Interop.Excel.Workbook = Ap.Workbooks.Add
        Dim sh As Microsoft.Office.Interop.Excel.Worksheet = wk.Worksheets(1)
        Dim d As Integer
        Ap.Visible = True
        With Ap
            .Range("A1").Select()
            .ActiveCell.FormulaR1C1 = "Sl."
            .Range("B1").Select()
            .ActiveCell.FormulaR1C1 = "Events"
            .Range("C1").Select()
            .ActiveCell.FormulaR1C1 = "Time"
            .Range("D1").Select()
            .ActiveCell.FormulaR1C1 = "Date"

            ' Grid rows 1 to 10 go to sheet rows 2 to 11, so R = 1 fills row 2 and grid row 0 is
            ' not copied. The first error, such as a grid with fewer rows, jumps to Line1 and
            ' skips the remaining rows.
            For R As Integer = 1 To 10
                d = R + 1

                On Error GoTo Line1
                .Range("A" & Format((R + 1), "")).Select()
                .ActiveCell.FormulaR1C1 = R
                .Range("B" & Format((d), "")).Select()

                .ActiveCell.FormulaR1C1 = DatabaseFrm.DataGridView.Rows(R).Cells(1).Value
                .Range("C" & Format((d), "")).Select()

                .ActiveCell.FormulaR1C1 = DatabaseFrm.DataGridView.Rows(R).Cells(2).Value
                .Range("D" & Format((d), "")).Select()
                .ActiveCell.FormulaR1C1 = DatabaseFrm.DataGridView.Rows(R).Cells(3).Value


            Next
Line1:


            .SaveWorkspace()
        End With
        Me.Cursor = Cursors.Arrow

    End Sub

    Public Sub ChangeAddress(ByVal AddressNew As Integer)

        ' Addresses of 201 and above are ignored; a negative value passes this test, but CByte
        ' throws on it.
        If AddressNew < 201 Then
            ' The current lists are saved even when the address does not change, because the save
            ' comes before the equality exit.
            SaveALLList()
            If Address = CByte(AddressNew) Then Exit Sub
            ControllerCombo.Text = Controller(Address)
            ToolStripLabel1.Text = "                                                           Address" + Str(AddressNew)
            ' Address must change between SaveALLList and LoadAllList so that each runs against
            ' the correct controller.
            Address = CByte(AddressNew)
            LoadAllList()
            ControllerCombo.Text = Controller(Address)
            ' A remote device is requested only when the password has 6 characters, the ID has 16
            ' and RemotePortId for that address is 0.
            If DevicePassword(Address).Length = 6 And DeviceID(Address).Length = 16 Then
                If RemotePortId(Address) = 0 Then
                    RequestRemoteDevice(DeviceID(Address), DevicePassword(Address))
                End If
            End If
        End If
    End Sub

End Class
