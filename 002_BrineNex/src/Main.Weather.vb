' Handles the main window's menu commands, opening child windows inside it, and runs the weather
' cycle. SendWeatherRequest marks which of the four stations are configured and starts
' TimerWeather, whose third tick sends each configured station a request through SetPAckGo.
' updateWeatherData turns a station's rainfall and ET reading into a rise since the last one.
' AddDifferenceToGroup adds that rise to the balances of the controllers in the station's group,
' and SendWeatherETandRainFall sends every controller with a nonzero balance a frame. Per-station
' arrays and per-controller balance arrays carry the state between these steps, and the file also
' holds a ClickOnce update check.
Imports System.Deployment.Application
Imports System.Threading


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AddDifferenceToGroup loops from 0 to this value inclusive, which is 202 indices, while
    ''' SendWeatherETandRainFall stops at 200.
    ''' </summary>
    Public Const TotalController As Integer = 201
    Dim restartFlg As Boolean
    Dim WrRdCounter As Integer
    ''' <summary>
    ''' Set to 3 by ReadStatus, together with WrRdCounter = 1, to select the step sequence that
    ''' ReadListTimer drives.
    ''' </summary>
    Dim WriteListStatus As Byte
    Dim Message As String
    ''' <summary>
    ''' Reloaded with 500 on each successful PortWrite, when CommTimer is also restarted.
    ''' </summary>
    Dim ComTimerExpire As Integer
    ''' <summary>
    ''' These four arrays are indexed by station number: Current holds the latest accepted reading
    ''' and Previous the one it replaced.
    ''' </summary>
    Public CurrentET() As Double
    Public PreviousET() As Double
    Public CurrentRainFall() As Double
    Public PreviousRainFall() As Double

    ''' <summary>
    ''' Writes only the first Length bytes of Message, and only while the port is open; a closed
    ''' port returns False and leaves the timer untouched.
    ''' </summary>
    Public Function PortWrite(Message() As Byte, ByVal Length As Integer, ByVal ControllerAddress As Integer) As Boolean
        If (SerialPort1.IsOpen) Then
            SerialPort1.Write(Message, 0, Length)
            ComTimerExpire = 500
            CommTimer.Start()
            Return True
        Else
            Return False
        End If

    End Function




    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutFrm.MdiParent = Me
        AboutFrm.Show()
    End Sub

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' A failure to start the browser is swallowed by the empty Catch.
    ''' </summary>
    Private Sub ContactsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactsToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example/page/contact.html")
        Catch
        Finally

        End Try

    End Sub

    Private Sub IndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example/item/computer-control-and-monitoring-software-2.html")
        Catch
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other window items, a click while checked does nothing here, so the window is not
    ''' brought to the front.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If ToolStripMenuItem1.Checked = False Then
            DatabaseFrm.MdiParent = Me
            DatabaseFrm.Show()
            ToolStripMenuItem1.Checked = True
            DatabaseFrm.Text = "View Reading @ " + Controller(Address)
        End If
    End Sub


    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PictureClick()
    End Sub

    Private Sub ReadFromControllerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadFromControllerToolStripMenuItem.Click
        ReadButtonClick()
    End Sub

    Private Sub WriteToControllerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteToControllerToolStripMenuItem.Click
        writeToControllerClick()
    End Sub

    Private Sub Button1_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        restart()
    End Sub

    ''' <summary>
    ''' The flag is set before Application.Restart, which closes the forms and launches a new
    ''' instance.
    ''' </summary>
    Private Sub restart()
        restartFlg = True
        Application.Restart()
    End Sub

    Private Sub ToolStripSeparator16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the window or focuses it, then always refreshes its title and starts a fresh status
    ''' read.
    ''' </summary>
    Private Sub ProgramStatusToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ProgramStatusToolStripMenuItem.Click
        If ProgramStatusToolStripMenuItem.Checked = False Then
            StatusFrm.MdiParent = Me
            StatusFrm.Show()
            ProgramStatusToolStripMenuItem.Checked = True
        Else
            StatusFrm.Focus()
        End If
        StatusFrm.Text = "Program Status @ " + Controller(Address)

        ReadStatus()
    End Sub

    ''' <summary>
    ''' The 20 ms timer drives the read sequence from step 1 in state 3. ReceiveData is cleared so
    ''' the read starts fresh.
    ''' </summary>
    Private Sub ReadStatus()
        ReadListTimer.Interval = 20
        ReadListTimer.Start()
        ReceiveData = 0
        WrRdCounter = 1
        WriteListStatus = 3
    End Sub

    Private Sub PasswordListToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PasswordListToolStripMenuItem.Click
        If PasswordListToolStripMenuItem.Checked = False Then
            PasswordListFrm.MdiParent = Me
            PasswordListFrm.Show()
            PasswordListToolStripMenuItem.Checked = True
        Else
            PasswordListFrm.Focus()
        End If
        PasswordListFrm.Text = "PIN List @ " + Controller(Address)

    End Sub

    Private Sub WeatherTerminalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles WeatherTerminalToolStripMenuItem.Click
        If WeatherTerminalToolStripMenuItem.Checked = False Then
            WTfrm.MdiParent = Me
            WTfrm.Show()

            WeatherTerminalToolStripMenuItem.Checked = True
        Else
            WTfrm.Focus()

        End If


    End Sub

    Private Sub Button2_Click_2(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        WeatherBroadCastingFrm.MdiParent = Me
        WeatherBroadCastingFrm.Show()
    End Sub


    ''' <summary>
    ''' Tick countdown for TimerWeather: SendWeatherRequest sets it to 10, the tick that brings it
    ''' to 7 sends the requests, and a tick that finds it at 0 stops the timer.
    ''' </summary>
    Dim prescaler As Integer
    ''' <summary>
    ''' One flag per station, 0 to 3, true when both of that station's settings have the expected
    ''' lengths; updateWeatherData stops the timer once none are true.
    ''' </summary>
    Dim WeatherStatusFlg() As Boolean
    ''' <summary>
    ''' Rolling counter stamped into byte 8 of each controller frame, kept in the range 1 to 200.
    ''' </summary>
    Dim WeatherUpdateToken As Integer
    ''' <summary>
    ''' A station whose previousUpdated is older than the fixed cut-off date is treated as new, so
    ''' its reading becomes the baseline and nothing is sent. Otherwise a drop is taken as a counter
    ''' reset and re-bases that value, and a rise sends a difference. For example, with Current rain
    ''' 5.5 and Previous 5.0, a repeat reading of 5.5 still passes the test against Previous but
    ''' sends a difference of 0, after which Previous becomes 5.5.
    ''' </summary>
    Private Sub updateWeatherData(ByVal StnNumber As Integer, ByVal rainfall As Double, ByVal et As Double)
        Dim ET_difference As Double = 0
        Dim RF_difference As Double = 0
        Dim cutDate As Date
        cutDate = #11/23/2013#
        Dim foundResult As Boolean

        If cutDate > previousUpdated(StnNumber) Then
            PreviousRainFall(StnNumber) = rainfall
            CurrentRainFall(StnNumber) = rainfall
            PreviousET(StnNumber) = et
            CurrentET(StnNumber) = et
            previousUpdated(StnNumber) = Date.Now
            LastUpdated(StnNumber) = Date.Now
        Else

            ' A reading below Previous re-bases both Previous and Current, so the later rise test
            ' cannot fire on this value for the same call.
            If et < PreviousET(StnNumber) Then
                PreviousET(StnNumber) = et

                CurrentET(StnNumber) = et
                previousUpdated(StnNumber) = LastUpdated(StnNumber)
                LastUpdated(StnNumber) = Date.Now
            End If
            If rainfall < PreviousRainFall(StnNumber) Then
                CurrentRainFall(StnNumber) = rainfall
                PreviousRainFall(StnNumber) = rainfall
                previousUpdated(StnNumber) = LastUpdated(StnNumber)
                LastUpdated(StnNumber) = Date.Now
            End If

            ' The test compares against Previous, but the difference is taken from Current. Both
            ' rainfall and ET are shifted together even when only one of them rose.
            If et > PreviousET(StnNumber) Or rainfall > PreviousRainFall(StnNumber) Then
                RF_difference = rainfall - CurrentRainFall(StnNumber)
                PreviousRainFall(StnNumber) = CurrentRainFall(StnNumber)
                CurrentRainFall(StnNumber) = rainfall

                ET_difference = et - CurrentET(StnNumber)
                PreviousET(StnNumber) = CurrentET(StnNumber)
                CurrentET(StnNumber) = et
                previousUpdated(StnNumber) = LastUpdated(StnNumber)
                ' The station's group letter is read from setting 71 plus the station number, so
                ' station 0 uses setting 71.
                AddDifferenceToGroup(SystemSettings(71 + StnNumber), RF_difference, ET_difference)

            End If
        End If
        ' Stamped on every call, including calls that change nothing.
        LastUpdated(StnNumber) = Date.Now
        WeatherBroadCastingFrm.UpdateWeatherGrid()
        foundResult = False
        ' Ends the request cycle early when no station is flagged; otherwise the prescaler
        ' countdown ends it.
        For i = 0 To 3
            If WeatherStatusFlg(i) = True Then foundResult = True
        Next
        If foundResult = False Then StopRequestWeatherInfo()

    End Sub

    ''' <summary>
    ''' GrpNumber picks one of GroupA to GroupD, and controller i is included when its entry in that
    ''' array equals "A". A letter other than A to D adds nothing, but the send below still runs.
    ''' </summary>
    Private Sub AddDifferenceToGroup(ByVal GrpNumber As String, ByVal rain As Double, ByVal et As Double)

        If GrpNumber = "A" Then
            For i = 0 To TotalController

                If GroupA(i) = "A" And Controller.Length > 1 Then
                    ControllerETBalance(i) = ControllerETBalance(i) + et
                    ControllerRainfallBalance(i) = ControllerRainfallBalance(i) + rain
                End If
            Next

        End If
        If GrpNumber = "B" Then
            For i = 0 To TotalController

                If GroupB(i) = "A" And Controller.Length > 1 Then
                    ControllerETBalance(i) = ControllerETBalance(i) + et
                    ControllerRainfallBalance(i) = ControllerRainfallBalance(i) + rain

                End If
            Next

        End If
        If GrpNumber = "C" Then
            For i = 0 To TotalController

                If GroupC(i) = "A" And Controller.Length > 1 Then
                    ControllerETBalance(i) = ControllerETBalance(i) + et
                    ControllerRainfallBalance(i) = ControllerRainfallBalance(i) + rain
                End If
            Next
        End If
        If GrpNumber = "D" Then
            For i = 0 To TotalController

                If GroupD(i) = "A" And Controller.Length > 1 Then
                    ControllerETBalance(i) = ControllerETBalance(i) + et
                    ControllerRainfallBalance(i) = ControllerRainfallBalance(i) + rain
                End If
            Next
        End If
        ' Called on every update, so all nonzero balances are sent again, not only those in the
        ' changed group.
        SendWeatherETandRainFall()

    End Sub

    ''' <summary>
    ''' Does nothing while TimerWeather is already enabled, so repeated calls cannot restart a cycle
    ''' in progress.
    ''' </summary>
    Public Sub SendWeatherRequest()
        If TimerWeather.Enabled = False Then
            TimerWeather.Enabled = True
            For i = 0 To 3
                WeatherStatusFlg(i) = False
                ' A station counts as configured when setting 63+i has 16 characters and setting
                ' 67+i has 6.
                If SystemSettings(63 + i).Length = 16 And SystemSettings(67 + i).Length = 6 Then WeatherStatusFlg(i) = True
            Next
            ' With 10, ticks 1 to 10 count down to 0, the requests go out on tick 3, and tick 11
            ' stops the timer unless updateWeatherData stops it sooner.
            prescaler = 10
            TimerWeather.Start()

        End If

    End Sub
    ''' <summary>
    ''' Builds a 19-byte frame with the station index in byte 3 and constant bytes after it, leaving
    ''' bytes 0 to 2 zero. It passes the frame with length 15 to MakeSumCheckAndsendWeatherPort,
    ''' using the index as the address.
    ''' </summary>
    Private Sub SetPAckGo(ByVal add As Integer)
        Dim msg(18) As Byte

        msg(3) = Convert.ToByte(add)
        msg(4) = 18
        msg(5) = 0
        msg(6) = 0
        msg(7) = 36
        msg(8) = 1
        msg(9) = &HD
        msg(10) = &HD
        msg(11) = &HD
        msg(12) = &HD
        msg(13) = &HD
        msg(14) = &H35
        msg(15) = &HD
        MakeSumCheckAndsendWeatherPort(msg, 15, add)
    End Sub

    Private Sub StopRequestWeatherInfo()
        TimerWeather.Stop()
    End Sub

    Private Sub TimerWeather_Tick(sender As System.Object, e As System.EventArgs) Handles TimerWeather.Tick
        If prescaler > 0 Then
            prescaler = prescaler - 1
            ' Exceptions from the request are dropped so that the countdown still reaches 0 and
            ' stops the timer.
            Try
                If prescaler = 7 Then requestWeatherData()
            Catch ex As Exception
            End Try

        Else
            StopRequestWeatherInfo()
        End If

    End Sub

    ''' <summary>
    ''' Port per station; 0 means no address is known yet, which makes RequestremoteWeatherAddress
    ''' ask for one.
    ''' </summary>
    Public WeatherPort() As Integer

    ''' <summary>
    ''' Slots start at 3000, and a flagged station is skipped when its WeatherPort equals a slot
    ''' already filled by an earlier station. For example, if stations 0 and 2 share port 5, only
    ''' station 0 is sent SetPAckGo.
    ''' </summary>
    Private Sub requestWeatherData()
        Dim BFoundFlag As Boolean
        Dim TempWeatherPort(4) As Integer
        For i = 0 To 3
            TempWeatherPort(i) = 3000
        Next
        RequestremoteWeatherAddress()
        For i = 0 To 3
            If WeatherStatusFlg(i) = True Then
                BFoundFlag = False
                For j = 0 To 3
                    If TempWeatherPort(j) = WeatherPort(i) Then BFoundFlag = True
                Next
                If BFoundFlag = False Then
                    TempWeatherPort(i) = WeatherPort(i)
                    SetPAckGo(i)
                End If

            End If
        Next
    End Sub

    Private Sub RequestremoteWeatherAddress()
        For i = 0 To 3

            ' This check tests only the 16-character setting, not the 6-character one required by
            ' SendWeatherRequest.
            If SystemSettings(63 + i).Length = 16 And WeatherPort(i) = 0 Then
                RequestRemoteDevice(SystemSettings(63 + i), SystemSettings(67 + i))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Per-station times; updateWeatherData compares previousUpdated with its cut-off to decide
    ''' whether a station is new.
    ''' </summary>
    Public LastUpdated() As Date
    Public previousUpdated() As Date

    ''' <summary>
    ''' The token is increased before the frames are built, and all frames of one call share it;
    ''' after 200 it wraps to 1, so CByte never overflows.
    ''' </summary>
    Private Sub SendWeatherETandRainFall()

        WeatherUpdateToken = WeatherUpdateToken + 1
        Dim sending_val As String

        If WeatherUpdateToken > 200 Then
            WeatherUpdateToken = 1
        End If

        Dim RF_2, RF_1, ET_2, ET_1 As Integer
        For tmp = 0 To 200
            ' Rounding goes through the "00.00" text: the whole part is what stands before the
            ' last three characters. For example, 3.456 becomes "03.46", giving RF_1 = 3 and
            ' RF_2 = 46, and 123.4 gives 123 and 40.
            sending_val = ControllerETBalance(tmp).ToString("00.00")
            ControllerETSendBuffer(tmp) = Double.Parse(sending_val)
            sending_val = ControllerRainfallBalance(tmp).ToString("00.00")
            ControllerRainfallSendBuffer(tmp) = Double.Parse(sending_val)
            sending_val = ControllerRainfallSendBuffer(tmp).ToString("00.00")

            RF_2 = Convert.ToInt32(sending_val.Substring(sending_val.Length - 2, 2))
            RF_1 = Convert.ToInt32(sending_val.Substring(0, sending_val.Length - 3))


            sending_val = ControllerETSendBuffer(tmp).ToString("00.00")

            ET_2 = Convert.ToInt32((sending_val.Substring(sending_val.Length - 2, 2)))
            ET_1 = Convert.ToInt32(sending_val.Substring(0, sending_val.Length - 3))
            ' Controllers whose rounded ET and rainfall are both zero get no frame.
            If RF_2 > 0 Or RF_1 > 0 Or ET_2 > 0 Or ET_1 > 0 Then
                ' Each frame carries its controller's index tmp in byte 3.
                TxBuffer(3) = Convert.ToByte(tmp)
                TxBuffer(4) = &H12
                TxBuffer(5) = 0
                TxBuffer(6) = 0
                TxBuffer(7) = &H1D

                TxBuffer(8) = CByte(WeatherUpdateToken)

                ' Convert.ToByte throws OverflowException for a whole part above 255, which ends
                ' the loop for the remaining controllers.
                TxBuffer(9) = Convert.ToByte(RF_1)
                TxBuffer(10) = Convert.ToByte(RF_2)

                TxBuffer(11) = Convert.ToByte(ET_1)
                TxBuffer(12) = Convert.ToByte(ET_2)
                ' The frame carries its content up to byte 12, and the controller index is used as
                ' the address.
                MakeSumCheckAndsend(TxBuffer, 12, tmp)
                ControllerEtUpdateTime(tmp) = Date.Now
                ' Sending resets the shown result to "None" until a reply changes it.
                ControllerEtresult(tmp) = "None"
            End If
        Next

        ' The status grid is refreshed once, after all controllers are handled.
        WeatherBroadCastingFrm.UpdateControllerWeatherStatus()
    End Sub

    ''' <summary>
    ''' Running totals per controller, increased by AddDifferenceToGroup; each frame carries the
    ''' balance as it stands, not just the latest difference.
    ''' </summary>
    Public ControllerETBalance() As Double
    Public ControllerRainfallBalance() As Double

    ''' <summary>
    ''' Balances rounded to two decimals, as last prepared for sending.
    ''' </summary>
    Public ControllerETSendBuffer() As Double
    Public ControllerRainfallSendBuffer() As Double
    Public ControllerEtUpdateTime() As Date
    Public ControllerEtresult() As String


    Private Sub AddImageToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddImageToolStripMenuItem.Click
        AddImageFrm.MdiParent = Me
        AddImageFrm.Show()

    End Sub

    ''' <summary>
    ''' Only a network-deployed copy checks for updates; a failed check shows its error and returns.
    ''' An optional update asks OK or Cancel, while a required one only informs the user. A
    ''' successful install restarts the application.
    ''' </summary>
    Public Sub InstallUpdateSyncWithInfo()
        Dim info As UpdateCheckInfo = Nothing

        If (ApplicationDeployment.IsNetworkDeployed) Then
            Dim ad As ApplicationDeployment = ApplicationDeployment.CurrentDeployment

            Try
                info = ad.CheckForDetailedUpdate()

            Catch dde As DeploymentDownloadException
                MessageBox.Show("The new version of the application cannot be downloaded at this time. " & vbLf & vbLf & _
                    "Please check your network connection, or try again later. Error: " & dde.Message)
                Return

            Catch ioe As InvalidOperationException
                MessageBox.Show("This application cannot be updated. It is likely not a ClickOnce application. Error: " & ioe.Message)
                Return
            End Try

            ' When no update is available, nothing is shown.
            If info.UpdateAvailable Then
                Dim doUpdate As Boolean = True

                If Not info.IsUpdateRequired Then
                    Dim dr As DialogResult = MessageBox.Show("An update is available. Would you like to update the application now?", "Update Available", MessageBoxButtons.OKCancel)
                    If DialogResult.OK <> dr Then
                        doUpdate = False
                    End If
                Else
                    ' Display a message that the app MUST reboot. Display the minimum required version.
                    MessageBox.Show("This application has detected a mandatory update from your current " & _
                        "version to version " & info.MinimumRequiredVersion.ToString() & _
                        ". The application will now install the update and restart.", _
                        "Update Available", MessageBoxButtons.OK, _
                        MessageBoxIcon.Information)
                End If

                If doUpdate Then
                    Try
                        ad.Update()
                        MessageBox.Show("The application has been upgraded, and will now restart.")
                        Application.Restart()
                    Catch dde As DeploymentDownloadException
                        MessageBox.Show("Cannot install the latest version of the application. " & vbLf & vbLf & _
                            "Please check your network connection, or try again later.")
                        Return
                    End Try

                End If
            End If
        Else

            MessageBox.Show("There is no update!")
        End If

    End Sub

    Private Delegate Sub DoMainDelegate()
    Private Delegate Sub DoSerialDataDelegate(ByVal SerialData() As Byte, ByVal total_bytes As Integer)
End Class
