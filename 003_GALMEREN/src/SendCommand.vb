''' <summary>
''' Sends one command frame, or a database request, to a list of controller addresses in turn, paced
''' by two form timers. SendCommandList or UpdateDataBaseAll fills ControllerAddress, resets the
''' shared counters and starts its timer. Each tick advances SendCnt, and every 41st tick makes one
''' attempt for the current address. An address gets up to three attempts, each unanswered one
''' marked Failed, before the index moves on. FeedBackExecute makes the next slot log Success and
''' advance instead. Addressing and transmission go through Main.
''' </summary>
Public Class SendCommand

    ''' <summary>
    ''' Attempt number for the current address; reaching 4 advances after three tries, and reaching
    ''' 11 through FeedBackExecute logs Success.
    ''' </summary>
    Dim SendRepeat As Integer
    ''' <summary>
    ''' Tick counter reset to 0 once it passes 40, so attempts fall 41 ticks apart; setting it to
    ''' 401 makes the next tick act at once.
    ''' </summary>
    Dim SendCnt As Integer
    ''' <summary>
    ''' Index into ControllerAddress of the address being served.
    ''' </summary>
    Dim ControllerAdCnt As Integer
    Dim RequestAddress As Integer
    ''' <summary>
    ''' Set to 1 once a frame goes out for the current address, so the next slot treats it as
    ''' unanswered; cleared when the index advances.
    ''' </summary>
    Dim ResendMessage As Integer
    ''' <summary>
    ''' In command mode holds the index of the last failed address; update mode only ever sets it to
    ''' 1.
    ''' </summary>
    Dim FaultFlag As Integer
    Dim CommandNumber As Byte
    ''' <summary>
    ''' Target addresses in send order; 254 marks the end of the list.
    ''' </summary>
    Dim ControllerAddress(251) As Byte
    Dim Programs(9) As Byte
    Private Sub SendCommand_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        CommandList.Button1.Enabled = True
    End Sub

    Private Sub SendCommand_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case True
            Case True
                Me.Select()
                Me.Focus()
                ' Only SendCommandList starts this timer.
                SendCommandTimer.Stop()
        End Select

    End Sub
    Public Sub SendCommandList(ByVal CommandBuffer() As Byte, ByVal CommandNo As Byte, ByVal Group As Integer)
        Dim i As Integer
        Dim ga As Integer
        Dim gb As Integer
        Dim gc As Integer
        Dim gd As Integer
        Dim j As Integer
        FaultFlag = 0
        Me.Text = "Sending Command"
        j = 0
        CommandNumber = CommandNo
        ' Programs refers to the CommandBuffer array itself, not a copy.
        Programs = CommandBuffer
        ' Filling with 254 makes the timer stop at the first slot not written below.
        For i = 0 To 200
            ControllerAddress(i) = 254
        Next

        ' Group 0 targets only Main.Address; groups 1 to 4 take, in ascending order, each index 0
        ' to 200 whose entry in the matching group array is "A".
        If Group = 0 Then
            ControllerAddress(0) = Main.Address
        End If


        If Group = 1 Then
            For ga = 0 To 200
                If Main.GroupA(ga) = "A" Then
                    ControllerAddress(j) = Convert.ToByte(ga)
                    j = j + 1
                End If

            Next

        End If

        If Group = 2 Then
            For gb = 0 To 200

                If Main.GroupB(gb) = "A" Then
                    ControllerAddress(j) = Convert.ToByte(gb)
                    j = j + 1
                End If

            Next

        End If
        If Group = 3 Then
            For gc = 0 To 200
                If Main.GroupC(gc) = "A" Then
                    ControllerAddress(j) = Convert.ToByte(gc)
                    j = j + 1
                End If

            Next

        End If

        If Group = 4 Then
            For gd = 0 To 200
                If Main.GroupD(gd) = "A" Then
                    ControllerAddress(j) = Convert.ToByte(gd)
                    j = j + 1
                End If

            Next

        End If

        ResultText.Text = ""
        ' 401 is above 40, so the first tick sends to the first address without waiting 41 ticks.
        SendCnt = 401
        SendRepeat = 0
        ControllerAdCnt = 0
        SendCommandTimer.Enabled = True
        SendCommandTimer.Start()
    End Sub
    Public Sub UpdateDataBaseAll()
        Dim i As Integer
        Dim ga As Integer
        Dim j As Integer
        Me.Text = "Updating Database"
        j = 0

        For i = 0 To 200
            ControllerAddress(i) = 254

        Next


        For ga = 0 To 200
            ' Each index whose Controller name is neither empty nor a single space is queued.
            If Main.Controller(ga) = "" Or Main.Controller(ga) = " " Then
            Else
                ControllerAddress(j) = Convert.ToByte(ga)
                j = j + 1
            End If
        Next

        ResultText.Text = ""
        SendCnt = 401
        SendRepeat = 0
        ControllerAdCnt = 0
        UpdateDataBaseTimer.Enabled = True
        UpdateDataBaseTimer.Start()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub SendCommandTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendCommandTimer.Tick
        SendCnt = SendCnt + 1
        Me.Focus()
        Me.CenterToScreen()
        If SendCnt > 40 Then
            SendCnt = 0
            SendRepeat = SendRepeat + 1
            If SendRepeat > 3 Then
                ' Trace: slot 1 sends (SendRepeat 1); slots 2 and 3 log Failed and resend; slot 4
                ' logs Failed, records the index and advances, and the next address is sent in
                ' that same slot as attempt 1.
                If SendRepeat = 4 Then
                    ResultText.Text = ResultText.Text & " Failed ! "
                    FaultFlag = ControllerAdCnt
                End If
                If SendRepeat = 11 Then
                    ' Clears the fault only when it belongs to the address now succeeding.
                    If FaultFlag = ControllerAdCnt Then
                        FaultFlag = 0
                    End If
                    ResultText.Text = ResultText.Text & " Success. "

                End If
                ControllerAdCnt = ControllerAdCnt + 1
                SendRepeat = 1
                ResendMessage = 0

            End If

            If ResendMessage > 0 Then

                ResultText.SelectionStart = 0
                ResultText.Text = ResultText.Text & " Failed ! "
                FaultFlag = ControllerAdCnt
                ' " Failed ! " is 10 characters, so only the text just appended turns red.
                ResultText.Select(ResultText.TextLength - 10, 10)
                ResultText.SelectionColor = Color.Red
            End If


            ' Stops at the 254 end marker or after index 200.
            If ControllerAdCnt < 201 And ControllerAddress(ControllerAdCnt) < 251 Then

                RequestAddress = ControllerAddress(ControllerAdCnt)
                CommandSet()
                ResendMessage = 1

            Else
                SendCommandTimer.Stop()
            End If


        End If
    End Sub
    Private Sub CommandSet()
        ' Byte 3 holds the address, 4 a fixed 18, 7 &H68, 8 the command number, and 9 to 16 the
        ' first eight Programs bytes, so Programs needs at least eight elements; the rest stay 0
        ' here.
        Dim SendBuffer(18) As Byte

        Main.ChangeAddress(RequestAddress)
        SendBuffer(3) = Convert.ToByte(RequestAddress)
        SendBuffer(4) = 18
        SendBuffer(5) = 0
        SendBuffer(6) = 0
        SendBuffer(7) = &H68
        SendBuffer(8) = CommandNumber
        SendBuffer(9) = Programs(0)
        SendBuffer(10) = Programs(1)
        SendBuffer(11) = Programs(2)
        SendBuffer(12) = Programs(3)
        SendBuffer(13) = Programs(4)
        SendBuffer(14) = Programs(5)
        SendBuffer(15) = Programs(6)
        SendBuffer(16) = Programs(7)
        ' Both branches log the same line, so every attempt is logged.
        If ResendMessage = 0 Then
            ResultText.Text = ResultText.Text & vbCrLf & "Sending Command to " & Main.Controller(RequestAddress) & "......"
        End If
        If ResendMessage = 1 Then
            ResultText.Text = ResultText.Text & vbCrLf & "Sending Command to " & Main.Controller(RequestAddress) & "......"
        End If
        Main.MakeSumCheckAndsend(SendBuffer, 16)

    End Sub

    Private Sub RequestDataBase()
        Main.ChangeAddress(RequestAddress)


        If ResendMessage = 0 Then
            ResultText.Text = ResultText.Text & vbCrLf & "Request Data From " & Main.Controller(RequestAddress) & "......"
        End If
        If ResendMessage = 1 Then
            ResultText.Text = ResultText.Text & vbCrLf & "Request Data From " & Main.Controller(RequestAddress) & "......"
        End If
        Main.DataBaseCall(0)

    End Sub

    ''' <summary>
    ''' Makes the next tick pass 40 at once with SendRepeat at 11, logging Success and advancing;
    ''' ResendMessage is reset first, so no Failed mark follows.
    ''' </summary>
    Public Sub FeedBackExecute()
        SendCnt = 401
        SendRepeat = 10
    End Sub


    Private Sub UpdateDataBaseTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateDataBaseTimer.Tick
        SendCnt = SendCnt + 1
        Me.Focus()
        Me.CenterToScreen()
        If SendCnt > 40 Then
            SendCnt = 0
            SendRepeat = SendRepeat + 1
            If SendRepeat > 3 Then
                If SendRepeat = 4 Then
                    ResultText.Text = ResultText.Text & " Failed ! "
                    ' Unlike command mode, records only that some address failed.
                    FaultFlag = 1
                End If
                If SendRepeat = 11 Then

                    ResultText.Text = ResultText.Text & " Success. "

                End If
                ControllerAdCnt = ControllerAdCnt + 1
                SendRepeat = 1
                ResendMessage = 0

            End If

            If ResendMessage > 0 Then
                ResultText.SelectionStart = 0
                ResultText.Text = ResultText.Text & " Failed ! "
                FaultFlag = 1
                ResultText.Select(ResultText.TextLength - 10, 10)
                ResultText.SelectionColor = Color.Red
            End If


            ' Bound is 201 rather than 251, but the queued addresses never exceed 200, so the 254
            ' marker ends the run.
            If ControllerAdCnt < 201 And ControllerAddress(ControllerAdCnt) < 201 Then

                RequestAddress = ControllerAddress(ControllerAdCnt)
                RequestDataBase()
                ResendMessage = 1
            Else
                UpdateDataBaseTimer.Stop()
            End If

        End If

    End Sub
End Class
