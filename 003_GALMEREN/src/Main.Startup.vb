Imports SDScommunication

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Not used in any of the code shown here.
    ''' </summary>
    Dim ResendCnt As Integer
    Dim BulkReadFlg As Boolean
    Public DeviceID(), DevicePassword() As String
    Public DataBase(), Reference(), LastDataDatabase() As String
    Public DataBaseBuffer() As Byte
    ' Cleared by the shared UpdateFirmware form when it closes.
    Public FirmwareUpdateFlg As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sec_Timer waits for the countdowns below, since the first-run message box lets timers tick.
        Sec_Timer.Stop()
        ' byteData gets 1024 bytes, and every relay receive in UpdateSerialDataTimer_Tick reads
        ' into it. ProgramBuffer gets 6000 bytes, addressed as controller memory 1056 onward.
        ReDim TxBuffer(255), BulkReadCntBuffer(185), ProgramString(1000), RxBuffer(511), byteData(1023)
        ' These arrays use indexes 0 to 200, which matches the 0-to-200 RemotePortId scan that
        ' ExecuteDataReceived runs on a scan reply.
        ReDim Controller(200), SIMnumber(200), IPaddress(200), DeviceID(200), DevicePassword(200)
        ReDim GroupA(200), GroupB(200), GroupC(200), GroupD(200), MapPointerLat(200), MapPointerLng(200)
        ReDim ControllerNotes(200), RemotePortId(200), SystemSettings(99), WiringListBuffers(96)
        ReDim InputSettingBuffer(43), ProgramBuffer(5999), PortActiveTimer(255), PortErrorRecovery(255), sourcePort(1)
        ' DataBaseBuffer holds two pages of 168 bytes. Page 0 fills 0 to 167 and page 1 fills 168
        ' to 335.
        ReDim DataBase(201), Reference(201), LastDataDatabase(201), DataBaseBuffer(335)
        DRABETRO_PORT = New DRABETRO_PORT

        MakeCheckDirectory()
        LoadSystemsettings()
        ' The defaults are applied only after LoadSystemsettings, so they fill just the entries
        ' that were saved empty.
        If SystemSettings(55) = "" Then SystemSettings(55) = "0"
        If SystemSettings(48) = "" Then SystemSettings(48) = "0"
        If SystemSettings(1) = "" Then SystemSettings(1) = "9600"
        For i As Integer = 0 To 3
            ' Chr(65 + i) gives entries 40 to 43 the names "Group A" to "Group D".
            If SystemSettings(40 + i) = "" Then SystemSettings(40 + i) = "Group " + Chr(65 + i)
        Next

        LoadControllers()
        ControllerCombo_MouseClick(ControllerCombo, EventArgs.Empty)
        LoadCntrPosition()
        LoadControllerNotes()
        LoadETlog()
        OpenDatabase()
        OpenReference()
        LastDateinDatabase()

        Address = 0
        LoadAllList()

        ' Setting 1 is read with Val, so the default "9600" gives 9600 baud.
        If SystemSettings(0) <> "" Then
            DRABETRO_PORT.OpenPorts(SystemSettings(0), Val(SystemSettings(1)))
        Else
            CheckPort()
        End If
        ' The relay server is contacted only when setting 55 is "1". The default "0" leaves the
        ' link closed.
        If SystemSettings(55) = "1" Then ConnectSDSserver("192.168.1.12", 10001)

        ' Setting 48 maps 1 to 4 hours, 2 to 8 and 3 to 24. Any other value keeps 1.
        ControllerRead_Hour = 1
        If SystemSettings(48) = "1" Then ControllerRead_Hour = 4
        If SystemSettings(48) = "2" Then ControllerRead_Hour = 8
        If SystemSettings(48) = "3" Then ControllerRead_Hour = 24
        ' For example, a start at 10:xx gives 15, and a start at 23:xx gives 2.
        DataBaseRead_Hour = 25 - Now.Hour
        Sec_Timer.Start()
    End Sub

    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Everything is saved before the serial port and the relay link are closed.
        SaveAll()
        SaveDatabase()
        SaveReference()
        DRABETRO_PORT.ClosePort()
        Dis_ConnectSDSserver()
    End Sub

    Public Sub SaveAll()
        SaveControllers()
        SaveSystemSettings()
        SaveCntrPosition()
        SaveControllerNotes()
        SaveEtlog()
        SaveALLList()
    End Sub

    Public Sub OpenPort(ByVal PortName As String, ByVal BaudRate As Integer)
        If DRABETRO_PORT.OpenPorts(PortName, BaudRate) Then
            MsgBox(PortName + " Connected")
        Else
            MsgBox(PortName + " not Connected", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' FormNumber is set by the Activated handler of the active child form; for example, the wiring
    ''' list sets 3 and the program list sets 4. A value not handled here does nothing.
    ''' </summary>
    Private Sub ReadFromControllerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadFromControllerToolStripMenuItem.Click, ToolStripButton7.Click
        If FormNumber = 3 Then ReadWiringlistClick()
        If FormNumber = 4 Then ReadProgramlistClick()
        If FormNumber = 5 Then ReadInputlistClick()
        If FormNumber = 6 Then ReadLogClick()
    End Sub

    Private Sub InputListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputListToolStripMenuItem.Click, ToolStripButton4.Click
        ' Checked records that the form is already shown. In that case it only gets focus, the
        ' same pattern ExecuteDataReceived follows on a code 24 reply.
        If InputListToolStripMenuItem.Checked = False Then
            InputFrm.MdiParent = Me
            InputFrm.Show()
            InputListToolStripMenuItem.Checked = True
        Else
            InputFrm.Focus()
        End If
    End Sub

End Class
