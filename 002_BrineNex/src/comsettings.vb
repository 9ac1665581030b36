''' <summary>
''' A form for choosing and opening the serial connection, which shares state with Main through
''' Main.SystemSettings (index 0 is the port name, index 1 the baud rate). On load it fills the baud
''' list, with 9600 as the default, and lists the serial ports, preselecting the stored port.
''' Connect passes the chosen port and baud to Main.OpenPort, writes both back into SystemSettings,
''' closes the form and calls Main.SaveAll. The DRABETRO50 button instead lets Main detect the USB
''' port; when Main.USBid is set, it stores that port, opens the ports and enables the keyboard
''' form. Disconnect calls Main.ClosePort.
''' </summary>
Public Class comsettings
    ''' <summary>
    ''' Holds the serial port count from the last SearchPorts call. Load resets it to 0, so the
    ''' first search fills the list unless no ports exist.
    ''' </summary>
    Dim portCnt As Integer
    Private Sub comsettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub comsettings_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
    End Sub

    Private Sub comsettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        portCnt = 0
        BaudCombo.Text = 9600
        BaudCombo.Items.Add(4800)
        BaudCombo.Items.Add(9600)
        BaudCombo.Items.Add(14400)
        BaudCombo.Items.Add(19200)
        BaudCombo.Items.Add(38400)
        BaudCombo.Items.Add(56000)
        BaudCombo.Items.Add(57600)
        BaudCombo.Items.Add(115200)

        Me.Left = 0
        Me.Top = 0
        SearchPorts()
    End Sub
    Private Sub SearchPorts()
        Dim Found As Boolean
        Dim FoundPort As String
        FoundPort = ""
        Found = False
        cbbCOMPorts.Items.Clear()
        ' The check compares only counts, not names, so swapping one port for another with the
        ' same count counts as no change. Items.Clear has already run before this return.
        If portCnt = My.Computer.Ports.SerialPortNames.Count Then
            Exit Sub
        Else
            portCnt = My.Computer.Ports.SerialPortNames.Count
        End If

        If portCnt > 0 Then
            For i As Integer = 0 To My.Computer.Ports.SerialPortNames.Count - 1
                cbbCOMPorts.Items.Add(My.Computer.Ports.SerialPortNames(i))
                If Main.SystemSettings(0) = My.Computer.Ports.SerialPortNames(i) Then
                    FoundPort = My.Computer.Ports.SerialPortNames(i)
                End If
                ' Found makes sure the combo text is set only once, on the first name that matches
                ' the stored port.
                If Found = False And FoundPort = Main.SystemSettings(0) Then
                    cbbCOMPorts.Text = FoundPort
                    Found = True
                End If
            Next
            ' When the stored port is not in the list, FoundPort keeps its initial empty value, so
            ' the displayed port text is empty.
            If Found = False Then
                cbbCOMPorts.Text = FoundPort
            End If
        End If

    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        
        ' Convert.ToInt32 throws on non-numeric baud text before any setting is changed. The
        ' settings hold the exact values passed to OpenPort.
        Main.OpenPort(cbbCOMPorts.Text, Convert.ToInt32(BaudCombo.Text))
        Main.SystemSettings(0) = cbbCOMPorts.Text
        Main.SystemSettings(1) = BaudCombo.Text
        Me.Close()
        Main.SaveAll()

    End Sub

    Private Sub DisconnectBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisconnectBtn.Click
        Main.ClosePort()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Any error in detection or opening is skipped, and the next statement runs.
        On Error Resume Next
        Call Main.CheckDRABETROPortUSB()
        If Main.USBid = "" Then
            MsgBox("DRABETRO50 not Connected")
        Else
            MsgBox("DRABETRO50 Connected")

            cbbCOMPorts.Text = Main.USBid
            Main.SystemSettings(0) = Main.USBid
            Main.SystemSettings(0) = cbbCOMPorts.Text
            Main.OpenPorts()
            Main.KeyboardFrmEnable()
            Me.Close()
        End If

    End Sub

    Private Sub comsettings_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Validated


        ' Disables Main's file and controller commands and both toolbar buttons, and sets their
        ' tooltips to "Not Activated".
        Main.OpenToolStripMenuItem.Enabled = False
        Main.SaveToolStripMenuItem.Enabled = False
        Main.OpenToolStripButton.Enabled = False
        Main.SaveToolStripButton.Enabled = False
        Main.ReadFromControllerToolStripMenuItem.Enabled = False
        Main.WriteToControllerToolStripMenuItem.Enabled = False
        Main.ToolStripButton7.Enabled = False
        Main.ToolStripButton8.Enabled = False
        Main.ToolStripButton7.ToolTipText = "Not Activated"
        Main.ToolStripButton8.ToolTipText = "Not Activated"

    End Sub
End Class
