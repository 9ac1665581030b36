''' <summary>
''' A settings form that copies entries of Main.SystemSettings into its controls and writes edited
''' values back. UpdateTools fills the group-name boxes (slots 40 to 43) and the scan-interval
''' buttons (slot 48), and closing the form writes them back. Device ID and password (slots 56, 57)
''' load on Load but are saved only by Button1. The version flag (slot 55) is written at once on
''' each toggle.
''' </summary>
Public Class SystemSettingForm

    Private Sub SystemSettingForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, whatever the controls hold, so UpdateTools should run before the
        ' form is shown or the controls' initial contents replace the buffered values.
        LoadGroupNameToBuffer()
        LoadScanIntervalToBuffer()
        LoadEvaporativeSettToBuffer()
        Main.SettingsToolStripMenuItem.Checked = False
    End Sub

    Private Sub SystemSettingForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any value other than "0" shows the "Version > 5" caption.
        If Main.SystemSettings(55) = "0" Then Me.Button_version.Text = "Version < 5" Else Me.Button_version.Text = "Version > 5"
        Me.TextBox_DeviceID.Text = Main.SystemSettings(56)
        Me.TextBox_DevicePAssword.Text = Main.SystemSettings(57)
    End Sub
    Public Sub UpdateTools()
        LoadGroupNameToTools()
        LoadScanIntervalToTools()
        LoadEvaporativeSettToTools()
    End Sub
    'Group Name
    Private Sub LoadGroupNameToTools()
        Me.GroupTextBoxA.Text = Main.SystemSettings(40)
        Me.GroupTextBoxB.Text = Main.SystemSettings(41)
        Me.GroupTextBoxC.Text = Main.SystemSettings(42)
        Me.GroupTextBoxD.Text = Main.SystemSettings(43)
    End Sub
    Private Sub LoadGroupNameToBuffer()
        Main.SystemSettings(40) = Me.GroupTextBoxA.Text
        Main.SystemSettings(41) = Me.GroupTextBoxB.Text
        Main.SystemSettings(42) = Me.GroupTextBoxC.Text
        Main.SystemSettings(43) = Me.GroupTextBoxD.Text
    End Sub
    'Scan Interval
    'Every Hour        =  0
    'Every 4 Hours     =  1
    'Every 8 Hours     =  2
    'Every 24 Hours    =  3

    Private Sub LoadScanIntervalToTools()
        Dim zInt As Integer = 0
        Try
            ' If parsing fails, slot 48 is reset to "0" and zInt stays 0, so the first button is
            ' selected.
            zInt = Convert.ToInt32(Main.SystemSettings(48))
        Catch
            Main.SystemSettings(48) = "0"
        End Try

        ' A value such as "7" selects RadioButton1 but the slot keeps "7", while a negative value
        ' such as "-1" checks no button.
        If zInt > 3 Then zInt = 0

        If zInt = 0 Then Me.RadioButton1.Checked = True
        If zInt = 1 Then Me.RadioButton2.Checked = True
        If zInt = 2 Then Me.RadioButton3.Checked = True
        If zInt = 3 Then Me.RadioButton4.Checked = True

    End Sub
    Private Sub LoadScanIntervalToBuffer()
        Dim zInt As Integer
        ' If no button is checked, zInt keeps its default 0, so "0" is stored.
        If Me.RadioButton1.Checked = True Then zInt = 0
        If Me.RadioButton2.Checked = True Then zInt = 1
        If Me.RadioButton3.Checked = True Then zInt = 2
        If Me.RadioButton4.Checked = True Then zInt = 3
        Main.SystemSettings(48) = Convert.ToString(zInt)
    End Sub
    ''' <summary>
    ''' The parsed numbers go nowhere; the only effect is resetting an unparsable slot 49 or 50 to
    ''' "0".
    ''' </summary>
    Private Sub LoadEvaporativeSettToTools()
        Dim zInt As Integer
        Try
            zInt = Convert.ToInt32(Main.SystemSettings(49))
        Catch
            Main.SystemSettings(49) = "0"
        End Try
        Try
            zInt = Convert.ToInt32(Main.SystemSettings(50))
        Catch
            Main.SystemSettings(50) = "0"
            zInt = 0
        End Try

    End Sub
    Private Sub LoadEvaporativeSettToBuffer()
        Dim zInt As Integer = 0
        ' Str puts a leading space before non-negative numbers, so slot 50 receives " 0" rather
        ' than "0".
        Main.SystemSettings(50) = Str(zInt)
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Main.SystemSettings(56) = TextBox_DeviceID.Text
        Main.SystemSettings(57) = TextBox_DevicePAssword.Text
        ' Closing here also triggers the FormClosed write-back of group names and scan interval.
        Me.Close()
    End Sub

    Private Sub GroupTextBoxA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupTextBoxA.TextChanged

    End Sub

    Private Sub Button_version_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_version.Click
        ' The caption doubles as the state, so "Version < 5" pairs with "0" and "Version > 5" with
        ' "1".
        If Me.Button_version.Text = "Version < 5" Then
            Me.Button_version.Text = "Version > 5"
            Main.SystemSettings(55) = "1"
        Else
            Me.Button_version.Text = "Version < 5"
            Main.SystemSettings(55) = "0"
        End If

    End Sub
End Class
