''' <summary>
''' Drives a progress window that sends a command frame or a PIN list frame to one controller or a
''' whole group, and polls each named controller in turn for its database. The send routines mark
''' each target's ControllerAddress slot with its own index as pending, send once, then let a timer
''' resend. Acknowledgements through FeedBackExecute turn a pending slot into 254; when retries run
''' out, StopSendCommand or StopSendPINlist turns it into 253. WriteMessage redraws ResultText from
''' StringResult and those markers after each change. The database poll reuses ControllerAddress as
''' a packed address list stepped by UpdateDataBaseTimer, with FeedBackExecuteDatabase reporting
''' each reply.
''' </summary>
Public Class SendCommand
    '*******************************************************************************************
    '
    Dim SendRepeat, SendCnt, ControllerAdCnt, RequestAddress, ResendMessage As Integer
    ''' <summary>
    ''' Command code copied by SendCommandList and written into byte 8 of every frame built by
    ''' CommandSet.
    ''' </summary>
    Dim CommandNumber As Byte
    ''' <summary>
    ''' During command and PIN sends each slot holds its own index while waiting, 254 once
    ''' acknowledged or not targeted, and 253 after the retries fail. UpdateDataBaseAll instead
    ''' packs the addresses of named controllers from slot 0 upward and fills the rest with 254.
    ''' </summary>
    Dim ControllerAddress(Main.TotalController) As Integer
    ''' <summary>
    ''' Replaced by a reference to the caller's buffer in SendCommandList, so CommandSet reads the
    ''' caller's array. That buffer needs at least eight elements.
    ''' </summary>
    Dim Programs(9) As Byte
    ''' <summary>
    ''' One status line per controller address; WriteMessage skips entries of two characters or
    ''' fewer, so clearing a slot to "" hides it.
    ''' </summary>
    Dim StringResult(Main.TotalController) As String
    ''' <summary>
    ''' Gives the calling forms their buttons back whether the window closes through Button1 or
    ''' otherwise, and stops the resend timer so no frame goes out after closing.
    ''' </summary>
    Private Sub SendCommand_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CommandList.Button1.Enabled = True
        SendCommandTimer.Stop()
        PasswordListFrm.WriteBtn.Enabled = True
        PasswordListFrm.ReadBtn.Enabled = True
        PasswordListFrm.Button1.Enabled = True
        PasswordListFrm.Button2.Enabled = True
    End Sub

    '*******************************************************************  Form Load  *********************************************************
    Private Sub SendCommand_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Select()
        Me.Focus()
        SendCommandTimer.Stop()       ' stop send command timer
        ' Starts with an empty status list so WriteMessage shows nothing from a previous session.
        For i = 0 To 200
            StringResult(i) = ""
        Next
    End Sub
    '
    Public Sub SendCommandList(ByVal CommandBuffer() As Byte, ByVal CommandNo As Byte, ByVal Group As Integer)
        Dim GrpA, GrpB, GrpC, GrpD As Integer
        Dim ControllerCnt As Integer
        ControllerCnt = 0
        CommandNumber = CommandNo
        Programs = CommandBuffer
        ' Resets every slot to 254 first, so only the controllers picked below count as pending
        ' and get frames.
        For i = 0 To 200
            ControllerAddress(i) = 254
            StringResult(i) = ""
        Next
        '
        If Group = 0 Then
            ' Group 0 targets only the single controller at Main.Address. A Group value outside 0
            ' to 4 selects nobody and ends in the message below.
            ControllerAddress(Main.Address) = Main.Address
            ControllerCnt = 1
        End If
        '
        If Group = 1 Then
            For GrpA = 0 To 200
                ' A controller joins group A only when its flag is "A" and its name is longer than
                ' one character, so blank or one-character names are skipped. Groups B to D below
                ' use the same test on their own flags.
                If Main.GroupA(GrpA) = "A" And Main.Controller(GrpA).Length > 1 Then
                    ControllerAddress(GrpA) = GrpA
                    ControllerCnt = ControllerCnt + 1
                End If
            Next
        End If
        '
        If Group = 2 Then
            For GrpB = 0 To 200
                If Main.GroupB(GrpB) = "A" And Main.Controller(GrpB).Length > 1 Then
                    ControllerAddress(GrpB) = GrpB
                    ControllerCnt = ControllerCnt + 1
                End If
            Next
        End If
        '
        If Group = 3 Then
            For GrpC = 0 To 200
                If Main.GroupC(GrpC) = "A" And Main.Controller(GrpC).Length > 1 Then
                    ControllerAddress(GrpC) = GrpC
                    ControllerCnt = ControllerCnt + 1
                End If
            Next
        End If
        '
        If Group = 4 Then
            For GrpD = 0 To 200
                If Main.GroupD(GrpD) = "A" And Main.Controller(GrpD).Length > 1 Then
                    ControllerAddress(GrpD) = GrpD
                    ControllerCnt = ControllerCnt + 1
                End If
            Next
        End If
        '
        If ControllerCnt > 0 Then ' Any controller assign to this group
            ' This sends once immediately. With SendRepeat at 4 and a 4000 ms timer, four more
            ' resends follow. The fifth tick, about 20 s after the start, marks everything still
            ' waiting as Error.
            SendCommandToAll()      ' load feed back to controller send list
            SendCommandTimer.Enabled = True
            SendRepeat = 4                    ' repeat time = 4
            SendCommandTimer.Start()    ' start send command timer
        Else
            Me.Text = "There is no controller assigned with this group"
        End If
    End Sub
    Public Sub sendPINlist(ByVal Group As Integer)
        Dim GrpA, GrpB, GrpC, GrpD As Integer
        Dim ControllerCnt As Integer
        ControllerCnt = 0
        ' Same target selection as SendCommandList, but it ends by sending the PIN list and
        ' starting SendPinListTimer.
        For i = 0 To 200
            ControllerAddress(i) = 254
            StringResult(i) = ""
        Next
        '
        If Group = 0 Then
            ControllerAddress(Main.Address) = Main.Address
            ControllerCnt = 1
        End If
        '
        If Group = 1 Then
            For GrpA = 0 To 200
                If Main.GroupA(GrpA) = "A" And Main.Controller(GrpA).Length > 1 Then
                    ControllerAddress(GrpA) = GrpA
                    ControllerCnt = ControllerCnt + 1
                End If
            Next
        End If
        '
        If Group = 2 Then
            For GrpB = 0 To 200
                If Main.GroupB(GrpB) = "A" And Main.Controller(GrpB).Length > 1 Then
                    ControllerAddress(GrpB) = GrpB
                    ControllerCnt = ControllerCnt + 1
                End If
            Next
        End If
        '
        If Group = 3 Then
            For GrpC = 0 To 200
                If Main.GroupC(GrpC) = "A" And Main.Controller(GrpC).Length > 1 Then
                    ControllerAddress(GrpC) = GrpC
                    ControllerCnt = ControllerCnt + 1
                End If
            Next
        End If
        '
        If Group = 4 Then
            For GrpD = 0 To 200
                If Main.GroupD(GrpD) = "A" And Main.Controller(GrpD).Length > 1 Then
                    ControllerAddress(GrpD) = GrpD
                    ControllerCnt = ControllerCnt + 1
                End If
            Next
        End If
        '
        If ControllerCnt > 0 Then ' Any controller assign to this group
            SendPINlistToAll()      ' load PIN list to controller send list
            SendPinListTimer.Enabled = True
            ' Four resends follow the first send; the fifth tick of SendPinListTimer calls
            ' StopSendPINlist to mark remaining targets as Error.
            SendRepeat = 4                    ' repeat time = 4
            SendPinListTimer.Start()    ' start send PIN list timer
        Else
            Me.Text = "There is no controller assigned with this group"
        End If
        '
    End Sub
    '
    Public Sub UpdateDataBaseAll()
        '
        Dim Cnt As Integer
        Dim ControllerCnt As Integer
        Me.Text = "Updating Database"
        ControllerCnt = 0
        For Cnt = 0 To 200
            ' Unlike the send routines, this list is packed: the loop below writes the address of
            ' the nth named controller into slot n, so slots after the last named controller stay
            ' 254.
            ControllerAddress(Cnt) = 254  ' initial controller and controller information address to 254 = off line
        Next
        '
        For Cnt = 0 To 200
            ' Names that are empty or a single space are skipped and leave no gap in the packed
            ' list.
            If Main.Controller(Cnt) = "" Or Main.Controller(Cnt) = " " Then GoTo NextCnt0  ' no name then skip it
            ControllerAddress(ControllerCnt) = Cnt
            ControllerCnt = ControllerCnt + 1
NextCnt0:
        Next
        ResultText.Text = ""
        ' Starting above 40 makes the first timer tick act at once, and SendRepeat 0 becomes 1
        ' there, so the first controller is requested on that tick.
        SendCnt = 401
        SendRepeat = 0
        ControllerAdCnt = 0
        UpdateDataBaseTimer.Enabled = True
        UpdateDataBaseTimer.Start()
        '
    End Sub
    '
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both timers are stopped before closing so neither tick handler touches the form
        ' afterwards.
        SendCommandTimer.Stop()         ' stop send command timer
        UpdateDataBaseTimer.Stop()
        Me.Close()
    End Sub
    '
    Private Sub SendCommandTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendCommandTimer.Tick
        Me.Focus()
        Me.CenterToScreen()
        ' SendRepeat counts remaining resends. Each tick with a count above zero resends to every
        ' slot still pending; when it reaches zero the leftovers are marked as failed.
        If SendRepeat > 0 Then
            SendRepeat = SendRepeat - 1
            SendCommandToAll()
        Else
            SendCommandTimer.Stop()         ' stop send command timer
            StopSendCommand()
        End If
        '
    End Sub
    '
    Private Sub SendCommandToAll()
        '
        For Cnt = 0 To 200
            ' Only slots still holding an address count as pending. Once acknowledged (254) or
            ' failed (253) they receive no further frames, as long as both markers are not below
            ' Main.TotalController.
            If ControllerAddress(Cnt) < Main.TotalController Then
                CommandSet(Cnt)
                StringResult(Cnt) = "Sending command to " & Main.Controller(Cnt) & " ..."
            End If
        Next
        WriteMessage()
        '
    End Sub
    '
    Private Sub SendUpdateWaterMeterAll()
        '

    End Sub
    '
    Private Sub StopSendCommand()
        '
        For Cnt = 0 To 200
            ' Catches every slot not yet acknowledged, pending or already failed, and labels it as
            ' Error with marker 253. WriteMessage then shows it in red, and FeedBackExecute
            ' ignores any later reply from it.
            If ControllerAddress(Cnt) < 254 Then
                StringResult(Cnt) = "Sending command to " & Main.Controller(Cnt) & " Error!"
                ControllerAddress(Cnt) = 253
            End If
        Next
        WriteMessage()
        ResultText.AppendText("******** Section End *********")
        '
    End Sub
    '
    Private Sub WriteMessage()
        '
        ResultText.Text = "          Please wait" & vbNewLine
        For Cnt = 0 To 200
            If StringResult(Cnt).Length > 2 Then
                If ControllerAddress(Cnt) = 254 Then
                    ' Moving the caret to the end before setting the colour makes only the
                    ' appended line green. The two lines after it restore the normal font and
                    ' colour for following text.
                    ResultText.Select(ResultText.TextLength, 0)
                    ResultText.SelectionColor = Color.Green
                    ResultText.AppendText(StringResult(Cnt) & vbNewLine)
                    ResultText.Select(ResultText.TextLength, 0)
                    ResultText.SelectionFont = ResultText.Font
                    ResultText.SelectionColor = ResultText.ForeColor
                Else
                    If ControllerAddress(Cnt) = 253 Then
                        ResultText.Select(ResultText.TextLength, 0)
                        ResultText.SelectionColor = Color.Red
                        ResultText.AppendText(StringResult(Cnt) & vbNewLine)
                        ResultText.Select(ResultText.TextLength, 0)
                        ResultText.SelectionFont = ResultText.Font
                        ResultText.SelectionColor = ResultText.ForeColor
                    Else
                        ' Still-pending lines are appended in whatever colour the selection has,
                        ' which the green and red branches reset to the normal colour.
                        ResultText.AppendText(StringResult(Cnt) & vbNewLine)
                        ResultText.Select(ResultText.TextLength, 0)
                    End If
                End If
            End If
            '
        Next
        '
    End Sub
    '   *********************************************       commend set  ***************************************
    '
    Private Sub CommandSet(ByVal sendAddress As Integer)
        ' Bytes 0 to 2 are left zero here. Byte 3 is the target address, byte 4 the value 18,
        ' bytes 5 and 6 the password, byte 7 the fixed code &H68, byte 8 the command, and bytes 9
        ' to 16 eight program bytes.
        Dim txData(18) As Byte

        txData(3) = CByte(sendAddress)
        txData(4) = 18
        txData(5) = Main.Password1
        txData(6) = Main.Password2
        txData(7) = &H68
        txData(8) = CommandNumber
        txData(9) = Programs(0)
        txData(10) = Programs(1)
        txData(11) = Programs(2)
        txData(12) = Programs(3)
        txData(13) = Programs(4)
        txData(14) = Programs(5)
        txData(15) = Programs(6)
        txData(16) = Programs(7)
        ' The first entries of the two password lists go in reverse order, list 2 before list 1.
        ' CByte throws OverflowException if either value lies outside 0 to 255.
        txData(17) = CByte(Main.PasswordList2(0))
        txData(18) = CByte(Main.PasswordList1(0))
        Main.MakeSumCheckAndsend(txData, 18, sendAddress)
        '
    End Sub
    '   ************************************     PIN List set  *************************************
    '
    Private Sub PinListSet(ByVal sendAddress As Integer)
        ' Same header layout as CommandSet with code &H1C and a zero in byte 8. Bytes 9 to 24
        ' carry the sixteen entries of PasswordList1 and bytes 25 to 40 the sixteen of
        ' PasswordList2.
        Dim txData(106) As Byte
        Dim cnt As Integer
        txData(3) = CByte(sendAddress)
        txData(4) = 106
        txData(5) = Main.Password1
        txData(6) = Main.Password2
        txData(7) = &H1C
        txData(8) = 0
        For cnt = 0 To 15
            txData(cnt + 9) = CByte(Main.PasswordList1(cnt))
        Next
        '
        For cnt = 0 To 15
            txData(cnt + 25) = CByte(Main.PasswordList2(cnt))
        Next
        Main.MakeSumCheckAndsend(txData, 40, sendAddress)
    End Sub
    '   ****************************************************** Date base *****************************************
    '
    Private Sub RequestDataBase()
        ' Points Main at the controller being polled before DataBaseCall, so the request goes to
        ' RequestAddress.
        Main.ChangeAddress(RequestAddress)
        ' The header line is written only for ResendMessage 0 or 1, the only values the timer
        ' assigns.
        If ResendMessage = 0 Or ResendMessage = 1 Then
            ResultText.AppendText(vbNewLine & "Request Data From " & Main.Controller(RequestAddress) & " ......    ")
        End If
        Main.DataBaseCall(0)
    End Sub
    '
    '
    Public Sub FeedBackExecute(ByVal add As Integer)
        Dim Cnt As Integer
        ' Keeps the acknowledged address because add is reused below as a flag for whether any
        ' controller is still pending.
        Dim FeedAddress As Integer = add
        ' An acknowledgement counts only for a controller still waiting: on one serial line it
        ' comes from address 0 and is offered to every controller without a relay port.
        If ControllerAddress(add) > 200 Then Exit Sub
        ControllerAddress(add) = 254
        StringResult(FeedAddress) = "Command sent to " & Main.Controller(FeedAddress) & "."

        add = 0
        For Cnt = 0 To 200
            If ControllerAddress(Cnt) < 254 Then add = 1
        Next
        ' When the last pending controller answers, the retries end early. StopSendCommand then
        ' finds nothing below 254, so it only redraws the list and appends the section end.
        If add = 0 Then
            SendCommandTimer.Stop()         ' stop send command timer
            StopSendCommand()
        Else
            WriteMessage()
        End If
        '
    End Sub
    '
    Public Sub FeedBackExecuteDatabase()
        ' Setting SendCnt above 40 makes the very next database tick act instead of waiting out
        ' the 8.2 s window.
        SendCnt = 401
        SendRepeat = 10
    End Sub
    '
    Private Sub UpdateDataBaseTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateDataBaseTimer.Tick
        ' Each attempt waits 41 ticks of 200 ms, about 8.2 s. SendRepeat counts attempts: 1 to 3
        ' are tries, and reaching 4 means a third timeout, so the controller is reported Failed.
        ' FeedBackExecuteDatabase sets it to 10, so the next tick makes it 11 and reports Success.
        SendCnt = SendCnt + 1
        Me.Focus()
        Me.CenterToScreen()
        ' Example: after a request with SendRepeat 1, no reply for 41 ticks makes it 2.
        ' ResendMessage is 1, so " Failed ! " is appended and the same controller is asked again;
        ' the same happens at 3.
        If SendCnt > 40 Then
            SendCnt = 0
            SendRepeat = SendRepeat + 1
            If SendRepeat > 3 Then
                If SendRepeat = 4 Then
                    ResultText.Select(ResultText.TextLength, 0)
                    ResultText.SelectionColor = Color.Red
                    ResultText.AppendText(" Failed ! ")
                    ResultText.Select(ResultText.TextLength, 0)
                    ResultText.SelectionColor = ResultText.ForeColor
                End If
                If SendRepeat = 11 Then
                    ResultText.Select(ResultText.TextLength, 0)
                    ResultText.SelectionColor = Color.Green
                    ResultText.AppendText(" Success. ")
                    ResultText.Select(ResultText.TextLength, 0)
                    ResultText.SelectionColor = ResultText.ForeColor
                End If
                '
                ControllerAdCnt = ControllerAdCnt + 1
                SendRepeat = 1
                ResendMessage = 0
            End If
            If ResendMessage > 0 Then
                ResultText.SelectionStart = 0
                ResultText.AppendText(" Failed ! ")
                ResultText.Select(ResultText.TextLength, 0)
                ResultText.SelectionColor = ResultText.ForeColor
            End If
            ' Polling ends once the index reaches Main.TotalController, or the slot there does not
            ' hold an address below Main.TotalController.
            If ControllerAdCnt < Main.TotalController And ControllerAddress(ControllerAdCnt) < Main.TotalController Then
                RequestAddress = ControllerAddress(ControllerAdCnt)
                RequestDataBase()
                ResendMessage = 1
            Else
                UpdateDataBaseTimer.Stop()         ' stop update database timer
            End If
        End If
    End Sub
    '
    Private Sub SendCommand_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Validated
        '
        Main.ReadFromControllerToolStripMenuItem.Enabled = False
        ' Disables two Main controls once this window is validated.
        Main.ToolStripButton7.Enabled = False
        '
    End Sub
    '
    Private Sub SendPINlistToAll()
        '
        For Cnt = 0 To 200
            ' A slot holding its own index below Main.TotalController is still waiting, so it gets
            ' the PIN list again on each call.
            If ControllerAddress(Cnt) < Main.TotalController Then
                StringResult(Cnt) = "Sending PIN List to " & Main.Controller(Cnt) & " ..."
                PinListSet(Cnt)
            End If

        Next
        WriteMessage()
        '
    End Sub
    '
    Private Sub StopSendPINlist()
        '
        For Cnt = 0 To 200
            ' Marks every target still waiting as failed with 253, as StopSendCommand does. It
            ' also re-enables the PasswordListFrm buttons, since this path, unlike a command send,
            ' ends inside this window.
            If ControllerAddress(Cnt) < 254 Then
                StringResult(Cnt) = "Sending PIN List to " & Main.Controller(Cnt) & " Error!"
                ControllerAddress(Cnt) = 253
            End If
        Next
        WriteMessage()
        ResultText.AppendText("******** Section End *********")
        PasswordListFrm.WriteBtn.Enabled = True
        PasswordListFrm.ReadBtn.Enabled = True
        PasswordListFrm.Button1.Enabled = True
        PasswordListFrm.Button2.Enabled = True
        '
    End Sub


    Private Sub SendPinListTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendPinListTimer.Tick
        Me.Focus()
        Me.CenterToScreen()
        ' Same countdown as SendCommandTimer_Tick: resend while SendRepeat is above zero, then
        ' mark the remaining targets as Error.
        If SendRepeat > 0 Then
            SendRepeat = SendRepeat - 1
            SendPINlistToAll()
        Else
            SendPinListTimer.Stop()         ' stop send PIN list timer
            StopSendPINlist()
        End If
        '
    End Sub
    '
    Private Sub SendCommand_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Centres the window once it is displayed; the tick handlers also re-centre it on every
        ' tick.
        CenterToScreen()
    End Sub
End Class
