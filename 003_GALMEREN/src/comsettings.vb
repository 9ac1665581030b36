''' <summary>
''' A settings form that lists serial ports and baud rates, preselects the port saved in
''' Main.SystemSettings(0), and opens or closes the port through Main. Load fills the baud list and
''' calls SearchPorts. Connect opens the chosen port, stores port and baud in SystemSettings(0) and
''' (1), then saves. Button1 asks the port object to find a DRABETRO50 port and, if one is found,
''' opens it.
''' </summary>
Public Class comsettings
    ''' <summary>
    ''' Port count from the last scan; SearchPorts stops early when the count has not changed.
    ''' </summary>
    Private portCnt As Integer
    Private Sub comsettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub comsettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Reset so the first scan fills the list whenever any serial port exists.
        portCnt = 0
        BaudCombo.Text = "9600"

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

        'Search all comport


        SearchPorts()


    End Sub

    Private Sub SearchPorts()
        Dim Portfound As Integer
        Dim portText As String = ""

        cbbCOMPorts.Items.Clear()

        If portCnt = My.Computer.Ports.SerialPortNames.Count Then
            Exit Sub
        Else
            portCnt = My.Computer.Ports.SerialPortNames.Count
        End If

        If portCnt > 0 Then
            For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1

                cbbCOMPorts.Items.Add(My.Computer.Ports.SerialPortNames.Item(i))
                ' portText is set only on a name match. For example, with a saved COM3 and ports
                ' COM1 and COM3, COM3 is selected.
                If Main.SystemSettings(0) = My.Computer.Ports.SerialPortNames.Item(i) Then portText = My.Computer.Ports.SerialPortNames.Item(i)

                If (Portfound = 0 And portText = Main.SystemSettings(0)) Then
                    cbbCOMPorts.Text = portText
                    Portfound = 1
                End If

            Next

            ' With no match, portText is still empty, so the selection is cleared.
            If Portfound = 0 Then
                cbbCOMPorts.Text = portText
            End If

        End If

    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click

        ' Convert.ToInt32 throws if the baud text is not numeric.
        Main.OpenPort(cbbCOMPorts.Text, Convert.ToInt32(BaudCombo.Text))
        Main.SystemSettings(0) = cbbCOMPorts.Text
        Main.SystemSettings(1) = BaudCombo.Text
        Me.Close()
        Main.SaveAll()

    End Sub

    Private Sub DisconnectBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisconnectBtn.Click

        Main.DRABETRO_PORT.ClosePort()

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim tempPort As String
        ' With this set, errors from the check or from opening the port do not stop the handler.
        On Error Resume Next
        tempPort = Main.DRABETRO_PORT.CheckDRABETROPort()

        ' An empty result means no DRABETRO50 was found.
        If tempPort = "" Then
            MsgBox("DRABETRO50 not Connected")
        Else
            MsgBox("DRABETRO50 Connected")
            cbbCOMPorts.Text = tempPort
            Main.SystemSettings(0) = tempPort

            Main.DRABETRO_PORT.OpenPorts(cbbCOMPorts.Text, Convert.ToInt32(BaudCombo.Text))
            Main.KeyboardFrmEnable()

            Me.Close()
        End If


    End Sub

End Class
