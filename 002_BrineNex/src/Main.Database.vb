' Runs the data side of the main MDI form. It finishes paged EEPROM reads, builds read and log
' requests, and polls timers for list writes, list reads and program-list writes. It also keeps a
' per-controller text database on disk. Controller records in DataBaseBuffer are filtered by date
' against LastDataDatabase, appended to DataBase and written to 201 files under
' c:\SDScontroller\DB, and LastDateinDatabase rebuilds the last dates from that text. The timers
' share fields such as ReceiveData, FeedBackNumber, WrRdCounter, WriteListStatus and ReadWriteFlg,
' and the save methods rely on the folders MakeCheckDirectory creates.
Imports System.IO
Imports System.Math
Imports GMap.NET.MapProviders
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LogEEPROM_Flg chooses how a finished bulk read is used: 0 shows the program list, 1 shows
    ''' the log file, and 2 merges a database page for the current Address; any other value only
    ''' clears BulkReadFlg.
    ''' </summary>
    Private Sub MemoryReadFinish()

        BulkReadFlg = False

        If (LogEEPROM_Flg = 0) Then
            ReadTimer.Stop()
            ProgressBar1.Value = ProgressBar1.Minimum
            ProgressBar1.Visible = False
            StopButton.Visible = False
            ' The child form is attached and shown only while its menu item is unchecked, so an
            ' already open Program form is reused and just reloaded.
            If (ProgramListToolStripMenuItem.Checked = False) Then
                Program.MdiParent = Me
                Program.Show()
                ProgramListToolStripMenuItem.Checked = True
            End If

            Program.LoadProgramHeader() ' put header values on Form.

            Program.LoadWater() ' puts all info to water grid.

            MsgBox("Reading Program List Success!", MsgBoxStyle.Exclamation, "Success")
            Program.ReadBtn.Enabled = True
            Program.WriteBtn.Enabled = True
            ReadWriteFlg = 0
        End If



        If (LogEEPROM_Flg = 1) Then

            ReadTimer.Stop()
            ProgressBar1.Value = ProgressBar1.Minimum
            ProgressBar1.Visible = False
            StopButton.Visible = False

            If (LogFileToolStripMenuItem.Checked = False) Then
                LogFile.MdiParent = Me
                LogFile.Show()
                LogFileToolStripMenuItem.Checked = True
            End If

            LogFile.LoadtoFrame()


            MsgBox("Reading Log File Success!", MsgBoxStyle.Exclamation, "Success")

            ReadWriteFlg = 0

        End If

        ' Unlike the other two cases, no progress bar, message box or ReadWriteFlg change is made
        ' here, so a database poll finishes without user interaction.
        If (LogEEPROM_Flg = 2) Then
            ReadTimer.Stop()
            UpdateDatabaseMain(Address)
            ' The poll moves to the next controller only once both pages of this one are stored.
            If ActiveMdiChild IsNot Nothing AndAlso ActiveMdiChild.Name = "SendCommand" Then SendCommand.FeedBackExecuteDatabase()
        End If

    End Sub

    ''' <summary>
    ''' Fills command 20 with the page number in byte 9, and MakingTxBuffer completes the frame;
    ''' Convert.ToByte throws an OverflowException if EEPROM_Page is outside 0–255.
    ''' </summary>
    Private Sub EEPROM_Request()


        TxBuffer(7) = 20 'command
        TxBuffer(8) = 0 'Data 1 Value
        TxBuffer(9) = Convert.ToByte(EEPROM_Page) ' Data 2 Value
        MakingTxBuffer()

    End Sub

    ''' <summary>
    ''' Uses the same byte layout as EEPROM_Request but with command 22, for log pages.
    ''' </summary>
    Public Sub Read_Log()

        TxBuffer(7) = 22 'command
        TxBuffer(8) = 0 'Data 1 Value
        TxBuffer(9) = Convert.ToByte(EEPROM_Page) ' Data 2 Value
        MakingTxBuffer()

    End Sub

    Private Sub Main_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Both positions are tied to the form height, so the labels stay 90 pixels above the
        ' bottom edge after every resize.
        Label_ControllerUpdate.Location = New Point(20, Size.Height - 90)
        Label_DataBaseUpdate.Location = New Point(320, Size.Height - 90)
    End Sub

    Private Sub ExportMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportMenu.Click

        ' The export depends on the Name of the active child form; with none open there is nothing
        ' to export.
        If ActiveMdiChild Is Nothing Then Exit Sub
        If (ActiveMdiChild.Name = "DatabaseFrm") Then
            DatabaseFrm.ExportExcel()
        End If

        If (ActiveMdiChild.Name = "LogFile") Then
            LogFile.ExportExcel()
        End If

        If (ActiveMdiChild.Name = "WiringList") Then
            CreateTextFileOfWiringList()
        End If
    End Sub

    Private Sub AddControllerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click, AddControllerToolStripMenuItem.Click

        Dim tmp_int As Integer

        ' Each child is closed inside its own Try, so a failure closing one form does not stop the
        ' rest from closing before AddController is shown.
        For Each form As Form In Me.MdiChildren
            Try

                form.Close()


            Catch ex As Exception
                tmp_int = 1
            End Try
        Next

        AddController.MdiParent = Me
        AddController.Show()

    End Sub

    Private Sub ControllerCombo_MouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControllerCombo.MouseClick, ControllerCombo.DropDown
        Dim Counter As Integer

        ControllerCombo.Items.Clear()

        ' All 201 slots (0–200) are scanned and empty names are skipped, so list positions do not
        ' match controller indexes; this is why SelectedIndexChanged looks the name up again.
        For Counter = 0 To 200
            TempString = Controller(Counter)
            If TempString <> "" Then ControllerCombo.Items.Add(TempString)
        Next

    End Sub

    Private Sub ControllerCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControllerCombo.SelectedIndexChanged
        Dim Counter As Byte = 0
        Dim TempByte As Byte

        ' Counter is a Byte and the loop stops at 201, which stays inside Byte range. Every slot
        ' is checked, so the last slot with a matching name wins, and if no name matches, TempByte
        ' stays 0 and controller 0 is chosen.
        Do
            If Controller(Counter) = ControllerCombo.Text Then TempByte = Counter
            Counter = Counter + 1
        Loop Until Counter = 201

        ChangeAddress(TempByte)
        RxBufferCnt = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        SaveDatabase()
    End Sub

    Private Sub ControllerCombo_TextUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControllerCombo.TextUpdate
        ' Any typed text is replaced by the active controller's name, so the selection can only
        ' change through the list.
        ControllerCombo.Text = Controller(Address)
    End Sub

    Private Sub UpdateFirmwareToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateFirmwareToolStripMenuItem1.Click
        Dim tmp_int As Integer

        ' Runs only while the item is unchecked. It closes every child, disables the View and
        ' Tools menus and leaves the item checked, so later clicks do nothing.
        If UpdateFirmwareToolStripMenuItem1.Checked = False Then

            For Each form As Form In Me.MdiChildren
                Try

                    form.Close()


                Catch ex As Exception
                    tmp_int = 1
                End Try
            Next
            UpdateFirmware.MdiParent = Me
            UpdateFirmware.Show()
            ViewMenu.Enabled = False
            ToolsMenu.Enabled = False

            UpdateFirmwareToolStripMenuItem1.Checked = True
            FirmwareUpdateFlg = True
        End If
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
    End Sub

    ''' <summary>
    ''' DataBaseBuffer holds 7 records of 48 bytes each: 3 date bytes followed by 45 values. A
    ''' record is added only if its date is later than LastDataDatabase for this address.
    ''' </summary>
    Private Sub UpdateDatabaseMain(ByVal DatabaseAddress As Integer)

        Dim TempString As String
        Dim TempInteger, cnt, yy, mm, dd, i, j As Integer
        Dim varstring As Integer
        Dim TempVector, ptr As Integer
        Dim TempStr2, NewData, SearchString As String
        Dim dates(7) As Date
        Dim DateSub(316) As Integer
        Dim ptr1, yy1, mm1 As Integer
        Dim MatchTrue(7) As Boolean

        TempString = LastDataDatabase(DatabaseAddress)

        ' The stored last date has the form "AA/BB/20CC" built below, so characters 1–2, 4–5 and
        ' 9–10 are the three date bytes; "0000000000" gives zeros, and non-digit text makes
        ' Convert.ToInt32 throw.
        yy = Convert.ToInt32(Mid(TempString, 1, 2))
        mm = Convert.ToInt32(Mid(TempString, 4, 2))
        dd = Convert.ToInt32(Mid(TempString, 9, 2))


        ptr = 0

        For i = 0 To 6
            MatchTrue(i) = False
            TempInteger = 0
            ptr1 = Convert.ToInt32(DataBaseBuffer(ptr))
            yy1 = Convert.ToInt32(DataBaseBuffer(ptr + 1))
            mm1 = Convert.ToInt32(DataBaseBuffer(ptr + 2))
            ptr = ptr + 48


            ' These three tests treat the third byte as most significant, then the second, then
            ' the first. Example: the last date "05/03/2024" gives yy=5, mm=3, dd=24. A record
            ' 06,03,24 passes the first test, 01,04,24 passes the second, and 28,02,24 passes none
            ' and is skipped.
            If (yy < ptr1 And yy1 = mm And mm1 = dd) Then
                TempInteger = 1
            End If
            If (mm < yy1 And mm1 = dd) Then
                TempInteger = 1
            End If
            If (dd < mm1) Then
                TempInteger = 1
            End If

            ' A first byte above 31 or a second byte above 12 cancels the match whatever the tests
            ' above decided.
            If ptr1 > 31 Then TempInteger = 0
            If yy1 > 12 Then TempInteger = 0

            If TempInteger = 1 Then
                MatchTrue(i) = True
            End If
        Next

        NewData = DataBase(DatabaseAddress)
        ' Walking from record 6 down to 0 appends matches in that order, so LastDataDatabase ends
        ' as the date of the lowest-index match. That record is appended last, which is the one
        ' LastDateinDatabase reads back from the end of the text.
        For i = 6 To 0 Step -1
            If MatchTrue(i) = True Then


                ptr = 48 * i

                ' Each byte becomes two digits and the third gets a "20" prefix; for example 5, 3,
                ' 24 becomes "05/03/2024".
                TempStr2 = DataBaseBuffer(ptr).ToString("00") & "/" & DataBaseBuffer(ptr + 1).ToString("00") & "/20" & DataBaseBuffer(ptr + 2).ToString("00")
                LastDataDatabase(DatabaseAddress) = TempStr2

                ptr = ptr + 3

                For j = 0 To 44
                    TempVector = DataBaseBuffer(ptr + j)
                    ' Adding 100 turns a byte 0–255 into 100–355, and Str adds a leading space, so
                    ' every value takes exactly 4 characters; for example 7 becomes " 107".
                    ' LastDateinDatabase depends on this fixed width.
                    TempVector = TempVector + 100
                    TempStr2 = TempStr2 & Str(TempVector)
                Next
                ' Each appended record is "?", the 10-character date and 180 value characters, 191
                ' characters in all, and earlier text is kept, so the entry only grows.
                NewData = NewData & "?" & TempStr2

            End If
        Next

        DataBase(DatabaseAddress) = NewData

        TempInteger = Len(NewData)
        cnt = TempInteger - varstring
        If cnt < 1 Then cnt = 1

        SearchString = Mid(NewData, cnt, 10)
        TempStr2 = Format(Today, "MM/dd/yyyy")

        If SearchString = TempStr2 Then
            NewData = Mid(NewData, 1, cnt - 1)
        End If
        SearchString = "?"



        ' The grid is refreshed only while ToolStripMenuItem1 is checked, and every address file
        ' is rewritten, not only this one.
        If ToolStripMenuItem1.Checked Then
            DatabaseFrm.ReadDataBase()
        End If

        SaveDatabase()

    End Sub

    ''' <summary>
    ''' Writes each of the 201 entries to its own file, replacing its content. Str puts a leading
    ''' space before the number, so Str(5) gives "Address 5.xml"; OpenDatabase and
    ''' MakeCheckDirectory build the same names. There is no error handler, so a missing folder or
    ''' locked file raises to the caller.
    ''' </summary>
    Private Sub SaveDatabase()
        Dim Counter As Integer
        Dim path As String
        Dim Writer As StreamWriter

        For Counter = 0 To 200

            path = "c:\SDScontroller\DB\Address" & Str(Counter) & ".xml"

            ' create a writer and open the file
            Writer = New StreamWriter(path, False)

            ' write a line of text to the file
            Writer.Write(DataBase(Counter))

            ' close the stream
            Writer.Close()

        Next

    End Sub

    Private Sub OpenDatabase()
        ' The first file that cannot be opened or read ends the loop, and entries from that index
        ' on keep their previous values.
        On Error GoTo Endline
        Dim Counter As Integer
        Dim path As String
        Dim Reader As StreamReader

        For Counter = 0 To 200

            path = "c:\SDScontroller\DB\Address" & Str(Counter) & ".xml"

            ' create a reader and open the file
            Reader = New StreamReader(path, False)

            ' read the text of the file
            DataBase(Counter) = Reader.ReadToEnd

            ' close the stream
            Reader.Close()

        Next

Endline:
        Exit Sub

    End Sub

    ''' <summary>
    ''' Uses the same naming as SaveDatabase with the prefix "Refferance", which OpenReference must
    ''' spell identically.
    ''' </summary>
    Public Sub SaveReference()
        Dim Counter As Integer
        Dim path As String
        Dim Writer As StreamWriter

        For Counter = 0 To 200

            path = "c:\SDScontroller\DB\Refferance" & Str(Counter) & ".xml"

            ' create a writer and open the file
            Writer = New StreamWriter(path, False)

            ' write a line of text to the file
            Writer.Write(Reference(Counter))

            ' close the stream
            Writer.Close()

        Next

    End Sub

    Private Sub OpenReference()
        On Error GoTo Endline
        Dim Counter As Integer
        Dim path As String
        Dim Reader As StreamReader

        For Counter = 0 To 200

            path = "c:\SDScontroller\DB\Refferance" & Str(Counter) & ".xml"

            ' create a reader and open the file
            Reader = New StreamReader(path, False)

            ' read the text of the file
            Reference(Counter) = Reader.ReadToEnd

            ' close the stream
            Reader.Close()

        Next
' Both the finished loop and the first error land here, so the reference files are rewritten after
' every load. This recreates any missing file, and an entry that is Nothing is written as an empty
' file.
Endline:
        SaveReference()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Each slot starts as "0000000000", which UpdateDatabaseMain reads as zeros, so any record
    ''' with a third byte above zero and valid first two bytes counts as new.
    ''' </summary>
    Private Sub LastDateinDatabase()
        Dim length As Integer
        Dim Counter As Integer
        Dim TempString As String

        For Counter = 0 To 200

            TempString = DataBase(Counter)

            LastDataDatabase(Counter) = "0000000000"

            ' Nothing is replaced by " " so Len works; its length of 1 fails the length test and
            ' keeps the zero date.
            If TempString = Nothing Then TempString = " "

            length = Len(TempString)
            If length > 189 Then
                ' Each record added by UpdateDatabaseMain is "?" plus a 10-character date plus 45
                ' values of 4 characters, so the last record's date starts 190 characters from the
                ' end (10 + 45 × 4 = 190), hence length - 189. Needing more than 189 characters
                ' keeps that start at 1 or above.
                LastDataDatabase(Counter) = Mid(TempString, length - 189, 10)
            End If
        Next

    End Sub


    ''' <summary>
    ''' Each tick checks for a reply to the last list write. Feedback 18, 23 and 28 end the wiring,
    ''' input and password writes, with the message and buttons only when WriteListStatus is 1, 2 or
    ''' 4. A tick with no reply, or with another feedback number, counts as a miss and resends the
    ''' list for the current status.
    ''' </summary>
    Private Sub WriteListTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteListTimer.Tick

        Dim TempBoolean As Integer = 1
        ' Any runtime error jumps to Endline and ends this tick silently, while the timer keeps
        ' running.
        On Error GoTo Endline

        If ReceiveData = 1 Then
            ReceiveData = 0

            If FeedBackNumber = 18 Then
                WriteListTimer.Stop()

                If (WriteListStatus = 1) Then

                    MsgBox("Writing Wiring List Success!", MsgBoxStyle.Exclamation, "Success")
                    WiringList.ReadBtn.Enabled = True
                    WiringList.WriteBtn.Enabled = True

                End If
                TempBoolean = 0

            End If

            If FeedBackNumber = 23 Then
                WriteListTimer.Stop()
                If (WriteListStatus = 2) Then
                    MsgBox("Writing Input List Success!", MsgBoxStyle.Exclamation, "Success")
                    InputFrm.ReadBtn.Enabled = True
                    InputFrm.WriteBtn.Enabled = True
                End If
                TempBoolean = 0
            End If


            If FeedBackNumber = 28 Then
                WriteListTimer.Stop()
                If (WriteListStatus = 4) Then
                    MsgBox("Writing Password List Success!", MsgBoxStyle.Exclamation, "Success")
                    PasswordListFrm.ReadBtn.Enabled = True
                    PasswordListFrm.WriteBtn.Enabled = True
                End If
                TempBoolean = 0
            End If

            ' Cleared after any reply so the same feedback is not handled again on a later tick.
            FeedBackNumber = 0

        End If

        If TempBoolean = 1 Then
            WrRdCounter = WrRdCounter + 1
            ' The fifth miss in a row (WrRdCounter 5 > 4) stops the timer, re-enables the buttons
            ' for the current status and clears WriteListStatus and ReadWriteFlg.
            If WrRdCounter > 4 Then
                WriteListTimer.Stop()
                MsgBox("Time-out- Communication Error!", MsgBoxStyle.Critical)
                If (WriteListStatus = 1) Then
                    WiringList.ReadBtn.Enabled = True
                    WiringList.WriteBtn.Enabled = True
                End If

                If (WriteListStatus = 2) Then
                    InputFrm.ReadBtn.Enabled = True
                    InputFrm.WriteBtn.Enabled = True
                End If


                If (WriteListStatus = 4) Then
                    PasswordListFrm.ReadBtn.Enabled = True
                    PasswordListFrm.WriteBtn.Enabled = True
                End If
                WriteListStatus = 0
                ReadWriteFlg = 0

            Else

                If (WriteListStatus = 1) Then

                    WriteWiringList()
                End If

                If (WriteListStatus = 2) Then

                    WriteInputSetting()
                End If

                If (WriteListStatus = 4) Then

                    WritePasswordListSetting()
                End If


            End If
        End If
Endline:

    End Sub
    ''' <summary>
    ''' A missing root folder is treated as a first run and sets the read hours to 2 and 12. Each
    ''' subfolder is created only if absent.
    ''' </summary>
    Private Sub MakeCheckDirectory()
        Dim Counter As Integer
        Dim path As String
        Dim Writer As StreamWriter

        If Not System.IO.Directory.Exists("c:\SDScontroller") Then
            ControllerRead_Hour = 2
            DataBaseRead_Hour = 12
            MsgBox("DRABETRO Software running on first time")
            System.IO.Directory.CreateDirectory("c:\SDScontroller")
        End If

        If Not System.IO.Directory.Exists("c:\SDScontroller\map") Then
            System.IO.Directory.CreateDirectory("c:\SDScontroller\map")
        End If

        If Not System.IO.Directory.Exists("c:\SDScontroller\LastData") Then
            System.IO.Directory.CreateDirectory("c:\SDScontroller\LastData")
        End If

        If Not System.IO.Directory.Exists("c:\SDScontroller\Image") Then
            System.IO.Directory.CreateDirectory("c:\SDScontroller\Image")
        End If

        If Not System.IO.Directory.Exists("c:\SDScontroller\ControllerNotes") Then
            System.IO.Directory.CreateDirectory("c:\SDScontroller\ControllerNotes")
        End If


        ' When the DB folder is created here, it is seeded with all 201 Address files from
        ' DataBase, so OpenDatabase finds a file for every slot.
        If Not System.IO.Directory.Exists("c:\SDScontroller\DB") Then
            System.IO.Directory.CreateDirectory("c:\SDScontroller\DB")
            For Counter = 0 To 200
                path = "c:\SDScontroller\DB\Address" & Str(Counter) & ".xml"
                ' create a writer and open the file
                Writer = New StreamWriter(path, False)

                ' write a line of text to the file
                Writer.Write(DataBase(Counter))

                ' close the stream
                Writer.Close()
            Next

        End If
        If Not System.IO.Directory.Exists("c:\SDScontroller\Password") Then
            System.IO.Directory.CreateDirectory("c:\SDScontroller\Password")
        End If

    End Sub

    ''' <summary>
    ''' Writes the program list one page per acknowledgement, where an acknowledgement is
    ''' Rx_FeedBack 1 with FeedBackNumber 21, until EEPROM_Page reaches EEPROM_Max.
    ''' </summary>
    Private Sub WriteTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteTimer.Tick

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
                MsgBox("All programs set to 100%. Use Quick Commands to make alterations.", MsgBoxStyle.Exclamation, "Program Percentage")
                writePercentage()
                Program.ReadBtn.Enabled = True
                Program.WriteBtn.Enabled = True
                ReadWriteFlg = 0
                writePercentage()
                writePercentage()


            End If

            ' Any acknowledgement, real or set below, clears ResendFlg and restarts the 10-tick
            ' wait.
            ResendFlg = 0
            ResendCnt = 10

        Else

            ' ResendCnt counts 10 quiet ticks, so the eleventh starts a resend. Above page 5 it
            ' steps back 7, and the acknowledgement set here makes the next tick add 1. Example: a
            ' timeout at page 10 gives 3, and then page 4 is written. At page 5 or below there is
            ' no step-back.
            If ResendCnt > 0 Then
                ResendCnt = ResendCnt - 1
            Else
                If ResendFlg = 0 Then

                    If EEPROM_Page > 5 Then
                        EEPROM_Page = EEPROM_Page - 7
                    End If
                End If
                ResendFlg = 1
                ResendCnt = 10
                Rx_FeedBack = 1
                FeedBackNumber = 21
            End If

        End If

    End Sub

    Private Sub AddMapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddMapToolStripMenuItem.Click
        PictureFrm.Close()
        MapEdit.MdiParent = Me
        MapEdit.Show()

    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WiringList.UpdateWiringListBox()
    End Sub

    ''' <summary>
    ''' Stops both the read and write timers, whichever is running, but leaves the list timers
    ''' alone.
    ''' </summary>
    Private Sub StopButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopButton.Click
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


    ''' <summary>
    ''' Copies grid rows 1–10, cells 1–3, into sheet rows 2–11 with the row number in column A, then
    ''' saves the Excel workspace.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i As Integer
        Dim TempInteger As Integer
        Me.Cursor = Cursors.WaitCursor

        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim oBook As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

        'Start Excel and get Application object.

        'Get a new workbook.
        oBook = oExcel.Workbooks.Add
        oSheet = oBook.Worksheets(1)

        'Add table headers going cell by cell.
        oExcel.Visible = True


        With oExcel
            .Range("A1").Select()
            .ActiveCell.FormulaR1C1 = "Sl."
            .Range("B1").Select()
            .ActiveCell.FormulaR1C1 = "Events"
            .Range("C1").Select()
            .ActiveCell.FormulaR1C1 = "Time"
            .Range("D1").Select()
            .ActiveCell.FormulaR1C1 = "Date"

            For i = 1 To 10

                ' An error, such as a grid with fewer rows, jumps past the loop to Endline, so the
                ' remaining rows are skipped but the workspace is still saved and the cursor
                ' restored.
                On Error GoTo Endline
                TempInteger = i + 1
                .Range("A" & Format(i + 1, "")).Select()
                .ActiveCell.FormulaR1C1 = i

                .Range("B" & Format(TempInteger, "")).Select()
                .ActiveCell.FormulaR1C1 = DatabaseFrm.DataGridView.Rows(i).Cells(1).Value

                .Range("C" & Format(TempInteger, "")).Select()
                .ActiveCell.FormulaR1C1 = DatabaseFrm.DataGridView.Rows(i).Cells(2).Value

                .Range("D" & Format(TempInteger, "")).Select()
                .ActiveCell.FormulaR1C1 = DatabaseFrm.DataGridView.Rows(i).Cells(3).Value

            Next
Endline:

        End With

        oExcel.SaveWorkspace()
        Me.Cursor = Cursors.Arrow


    End Sub
    ''' <summary>
    ''' Ignored unless the new address is below TotalController. The current lists are saved even
    ''' when the same address is chosen again, and Convert.ToByte throws for values outside 0–255.
    ''' </summary>
    Public Sub ChangeAddress(ByVal AddressNew As Integer)
        If AddressNew < TotalController Then

            SaveALLList()

            If Address = Convert.ToByte(AddressNew) Then Exit Sub

            ControllerCombo.Text = Controller(Address)
            Address = Convert.ToByte(AddressNew) ' set the new address
            LoadAllList()   ' load all list of new address

            ControllerCombo.Text = Controller(Address)
            ' A remote device is requested only when the password is exactly 6 characters, the ID
            ' exactly 16, and no remote port is recorded yet (RemotePortId 0).
            If DevicePassword(Address).Length = 6 And DeviceID(Address).Length = 16 Then
                If RemotePortId(Address) = 0 Then
                    RequestRemoteDevice(DeviceID(Address), DevicePassword(Address))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same scheme as WriteListTimer_Tick for read replies. Feedback 18, 23 and 35 end the
    ''' wiring, input and password reads, and 34 only stops the timer; status 3 resends
    ''' ReadProgramStatus. WrRdCounter is reset only when the feedback matches the current status.
    ''' </summary>
    Private Sub ReadListTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadListTimer.Tick

        Dim TempBoolean As Integer = 1
        ' Set on every tick, so only the first tick can use another interval. The 81st miss times
        ' out, about 162 seconds at 2000 ms.
        ReadListTimer.Interval = 2000
        On Error GoTo Endline

        If ReceiveData = 1 Then
            ReceiveData = 0

            If FeedBackNumber = 18 Then
                ReadListTimer.Stop()
                If (WriteListStatus = 1) Then
                    MsgBox("Reading Wiring List Success!", MsgBoxStyle.Exclamation, "Success")
                    WiringList.ReadBtn.Enabled = True
                    WiringList.WriteBtn.Enabled = True
                    WrRdCounter = 0
                End If
                TempBoolean = 0

            End If

            If FeedBackNumber = 23 Then
                ReadListTimer.Stop()
                If (WriteListStatus = 2) Then
                    MsgBox("Reading Input List Success!", MsgBoxStyle.Exclamation, "Success")
                    InputFrm.ReadBtn.Enabled = True
                    InputFrm.WriteBtn.Enabled = True
                    WrRdCounter = 0
                End If
                TempBoolean = 0
            End If

            If FeedBackNumber = 34 Then
                ReadListTimer.Stop()
                TempBoolean = 0
            End If

            If FeedBackNumber = 35 Then
                ReadListTimer.Stop()
                If (WriteListStatus = 4) Then
                    MsgBox("Reading Password List Success!", MsgBoxStyle.Exclamation, "Success")
                    PasswordListFrm.ReadBtn.Enabled = True
                    PasswordListFrm.WriteBtn.Enabled = True
                    WrRdCounter = 0
                End If
                TempBoolean = 0
            End If

            FeedBackNumber = 0

        End If

        If TempBoolean = 1 Then
            WrRdCounter = WrRdCounter + 1
            If WrRdCounter > 80 Then
                ReadListTimer.Stop()
                MsgBox("Time-out- Communication Error!", MsgBoxStyle.Critical)
                If (WriteListStatus = 1) Then
                    WiringList.ReadBtn.Enabled = True
                    WiringList.WriteBtn.Enabled = True
                End If

                If (WriteListStatus = 2) Then
                    InputFrm.ReadBtn.Enabled = True
                    InputFrm.WriteBtn.Enabled = True
                End If


                If (WriteListStatus = 4) Then
                    PasswordListFrm.ReadBtn.Enabled = True
                    PasswordListFrm.WriteBtn.Enabled = True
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

                If (WriteListStatus = 3) Then

                    ReadProgramStatus()
                End If

                If (WriteListStatus = 4) Then

                    ReadPasswordList()
                End If


            End If
        End If
Endline:

    End Sub
End Class
