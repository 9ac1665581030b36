Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ' Frame bytes 5 and 6 of every request.
    Public Password1 As Byte
    Public Password2 As Byte
    Public ReadWriteFlg As Byte
    Public Rx_FeedBack As Byte
    Dim FeedBackNumber As Integer
    Dim ReadFlg As Byte
    Dim LastInPage As Integer
    Dim WritePointer As Integer
    Dim BulkReadCntBuffer(185) As Byte
    Dim BulkReadFlg As Boolean
    Public ProgramStatusBuffer(240) As Byte
    Dim SerialBuffer(1023) As Byte
    Dim ReceivedAddress As Integer
    Dim WeatherInputLength As Integer
    ' Relay port of each controller, 0 while it has none.
    Public RemotePortId As New List(Of Integer)(New Integer(TotalController) {})
    Dim RemoteServerEn As Boolean
    Dim RxBuffer(1023) As Byte
    Dim byteData(1023) As Byte
    Dim clientSocket As System.Net.Sockets.Socket
    Dim ServerConnectFlg As Boolean
    Dim ServerDataAvailableFlg As Boolean
    Dim ServerDataLen As Integer
    Dim ServerDataPacketFlg As Boolean
    Dim ServerDisconnectTimer As Integer
    Dim StartUpTimer As Integer
    Dim SerialdataLen As Integer
    Dim sourcePort(1) As Byte
    Dim DeviceTempId As String
    Dim RxCounter As Integer
    Public ControllerRead_Hour, ControllerRead_Minute, ControllerRead_Sec As Integer
    Public DataBaseRead_Hour, DataBaseRead_Minute, DataBaseRead_Sec As Integer
    Dim WeatherUpdateMinute As Integer
    Dim WeatherUpdateSec As Integer
    Dim FWcounter As Integer
    Dim FooterCounter As Integer
    Dim blockTimerFlg As Boolean
    Public FirmwareUpdateFlg As Boolean
    ' Indexed by the address byte of a frame.
    Dim PortActiveTimer(255) As Integer
    Dim PortErrorRecovery(255) As Integer
    Public USBid As String
    ' Water meter database of each controller, and 2 pages of 7 records x 48 bytes as read.
    Public DataBase(TotalController) As String
    Public Reference(TotalController) As String
    Public LastDataDatabase(TotalController) As String
    Public DataBaseBuffer(335) As Byte
    ' Set by each child form on Activated: 3 WiringList, 4 Program, 5 InputFrm, 6 LogFile, 9 DatabaseFrm.
    Public FormNumber As Integer

    ' Names the shared forms use for "WM Readings" and "Controllers".
    Friend ReadOnly Property ControllerScanToolStripMenuItem As ToolStripMenuItem
        Get
            Return ToolStripMenuItem1
        End Get
    End Property

    Friend ReadOnly Property ControllerSettingsToolStripMenuItem As ToolStripMenuItem
        Get
            Return ToolStripMenuItem2
        End Get
    End Property

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReDim TxBuffer(255)
        ReDim Controller(TotalController), DevicePassword(TotalController), DeviceID(TotalController)
        ReDim GroupA(TotalController), GroupB(TotalController), GroupC(TotalController), GroupD(TotalController)
        ReDim MapPointerLat(TotalController), MapPointerLng(TotalController), ControllerNotes(TotalController)
        ReDim ControllerETBalance(TotalController), ControllerRainfallBalance(TotalController)
        ReDim ControllerETSendBuffer(TotalController), ControllerRainfallSendBuffer(TotalController)
        ReDim ControllerEtUpdateTime(TotalController), ControllerEtresult(TotalController)
        ReDim SystemSettings(99), WiringListBuffers(96), InputSettingBuffer(43), ProgramBuffer(5999)
        ReDim PasswordList1(15), PasswordList2(15), PasswordOperator(15)
        ReDim WeatherPort(3), WeatherStatusFlg(3), CurrentET(3), PreviousET(3), CurrentRainFall(3), PreviousRainFall(3)
        ReDim LastUpdated(3), previousUpdated(3)

        LoadSystemsettings()
        ' Missing lines become "". Link, scan interval, baud and the four group names get defaults,
        ' as an empty value there stops a job.
        For i As Integer = 0 To 99
            If SystemSettings(i) Is Nothing Then SystemSettings(i) = ""
        Next
        If SystemSettings(55) = "" Then SystemSettings(55) = "0"
        If SystemSettings(48) = "" Then SystemSettings(48) = "0"
        If SystemSettings(1) = "" Then SystemSettings(1) = "9600"
        For i As Integer = 0 To 3
            If SystemSettings(40 + i) = "" Then SystemSettings(40 + i) = "Group " & Chr(65 + i)
        Next

        LoadControllers()
        ControllerCombo_MouseClick(ControllerCombo, EventArgs.Empty)
        LoadCntrPosition()
        LoadControllerNotes()
        LoadETlog()
        LoadAllList()
        OpenDatabase()
        OpenReference()
        LastDateinDatabase()

        LoadScanInterval()
        DataBaseRead_Hour = 25 - Now.Hour
        WeatherUpdateMinute = 4
        WeatherUpdateSec = 59

        If SystemSettings(55) = "0" And SystemSettings(0) <> "" Then OpenPort(SystemSettings(0), Val(SystemSettings(1)))
        If SystemSettings(55) = "1" Then ConnectSDSserver()
    End Sub

    ''' <summary>
    ''' Settings "0" to "3" give 1, 4, 8 or 24 hours to the next controller scan.
    ''' </summary>
    Private Sub LoadScanInterval()
        If SystemSettings(48) = "0" Then ControllerRead_Hour = 1
        If SystemSettings(48) = "1" Then ControllerRead_Hour = 4
        If SystemSettings(48) = "2" Then ControllerRead_Hour = 8
        If SystemSettings(48) = "3" Then ControllerRead_Hour = 24
    End Sub

    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveAll()
        ClosePort()
        Dis_ConnectSDSserver()
    End Sub

    Public Sub SaveAll()
        SaveControllers()
        SaveSystemSettings()
        SaveCntrPosition()
        SaveControllerNotes()
        SaveEtlog()
        SaveControllerPasswordList()
        SaveALLList()
        SaveDatabase()
    End Sub

    ''' <summary>
    ''' Opens the serial line with the given name and baud rate. As with OpenPorts, a failure
    ''' leaves the port closed without a message.
    ''' </summary>
    Public Sub OpenPort(ByVal name As String, ByVal baud As Integer)
        ClosePortDelegate()
        On Error GoTo errortrap
        SerialPort1.PortName = name
        SerialPort1.BaudRate = baud
        SerialPort1.ReadBufferSize = 4096
        SerialPort1.WriteTimeout = 100
        SerialPort1.ReadTimeout = 100
        SerialPort1.Open()
errortrap:
    End Sub

End Class
