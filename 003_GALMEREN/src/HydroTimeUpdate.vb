''' <summary>
''' Provides a form for editing up to four daily start times and eight per-channel run amounts, all
''' stored in the shared Main.ProgramBuffer. On Load, ControlArray first groups the designer
''' controls into arrays and attaches handlers, and LoadHydrosector then fills the fields from the
''' buffer. Start times are held in the buffer in 24-hour form and shown as 12-hour text with an
''' AM/PM label. Button1 writes the start times back and closes the form. Button2 splits each
''' enabled channel's total across the wiring entries in its From–To range and writes one slot per
''' entry.
''' </summary>
Public Class HydroTimeUpdate
    Private StartHour(4) As TextBox : Private StartMinute(6) As TextBox : Private StartSecond(6) As TextBox
    Private StartTimeCheck(4) As CheckBox : Private HydroLabel(4) As Label : Private AmPm(4) As Label : Private FormatText As String : Private temp As Integer
    ''' <summary>
    ''' Stays 0 until the form's first Activated event, so the Leave validators do nothing while the
    ''' form is still loading.
    ''' </summary>
    Private ActivateFlg As Byte
    Private FromCombo(8) As ComboBox : Private ToCombo(8) As ComboBox : Private Hour(8) As TextBox : Private Minute(8) As TextBox : Private Second(8) As TextBox

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        UpdateHydrosector()
        Dispose()
    End Sub
    ''' <summary>
    ''' Must run before LoadHydrosector, because that method reaches the controls only through these
    ''' arrays. Index k of StartHour, StartMinute, StartSecond, AmPm, HydroLabel and StartTimeCheck
    ''' always refers to the same start-time row.
    ''' </summary>
    Private Sub ControlArray()
        StartHour(0) = htxt1 : StartHour(1) = htxt2 : StartHour(2) = htxt3 : StartHour(3) = htxt4
        StartMinute(0) = mtxt1 : StartMinute(1) = mtxt2 : StartMinute(2) = mtxt3 : StartMinute(3) = mtxt4
        StartSecond(0) = stxt1 : StartSecond(1) = stxt2 : StartSecond(2) = stxt3 : StartSecond(3) = stxt4
        'Time 
        Hour(0) = HrTxt1 : Hour(1) = HrTxt2 : Hour(2) = HrTxt3 : Hour(3) = HrTxt4 : Hour(4) = HrTxt5 : Hour(5) = HrTxt6 : Hour(6) = HrTxt7 : Hour(7) = HrTxt8
        Minute(0) = MiTxt1 : Minute(1) = MiTxt2 : Minute(2) = MiTxt3 : Minute(3) = MiTxt4
        Minute(4) = MiTxt5 : Minute(5) = MiTxt6 : Minute(6) = MiTxt7 : Minute(7) = MiTxt8
        Second(0) = SeTxt1 : Second(1) = SeTxt2 : Second(2) = SeTxt3 : Second(3) = SeTxt4
        Second(4) = SeTxt5 : Second(5) = SeTxt6 : Second(6) = SeTxt7 : Second(7) = SeTxt8
        AmPm(0) = aml1 : AmPm(1) = aml2 : AmPm(2) = aml3 : AmPm(3) = aml4
        HydroLabel(0) = Label1 : HydroLabel(1) = Label3 : HydroLabel(2) = Label6 : HydroLabel(3) = Label8
        StartTimeCheck(0) = CheckBox1 : StartTimeCheck(1) = CheckBox2 : StartTimeCheck(2) = CheckBox3 : StartTimeCheck(3) = CheckBox4
        FromCombo(0) = ComboBox1 : FromCombo(1) = ComboBox4 : FromCombo(2) = ComboBox6 : FromCombo(3) = ComboBox8
        FromCombo(4) = ComboBox10 : FromCombo(5) = ComboBox12 : FromCombo(6) = ComboBox14 : FromCombo(7) = ComboBox16
        ToCombo(0) = ComboBox2 : ToCombo(1) = ComboBox3 : ToCombo(2) = ComboBox5 : ToCombo(3) = ComboBox7
        ToCombo(4) = ComboBox9 : ToCombo(5) = ComboBox11 : ToCombo(6) = ComboBox13 : ToCombo(7) = ComboBox15
        Dim I, j, K As Integer
        ' Each channel's From and To lists offer the numbers 1 to 96, which matches the 1 to 96
        ' range of WiringListBuffers scanned in RewriteProgram.
        For I = 0 To 7
            For J = 1 To 96
                FromCombo(I).Items.Add(j) : ToCombo(I).Items.Add(j)
            Next
        Next
        For K = 0 To 3
            AddHandler StartHour(K).Leave, AddressOf LeaveTextboxHour : AddHandler StartMinute(K).Leave, AddressOf LeaveTextboxMinute : AddHandler StartSecond(K).Leave, AddressOf LeaveTextboxSecond
            AddHandler StartHour(K).Click, AddressOf TextFocus : AddHandler StartMinute(K).Click, AddressOf TextFocus : AddHandler StartSecond(K).Click, AddressOf TextFocus
        Next
        For k = 0 To 7
            AddHandler Hour(K).Click, AddressOf TextFocus : AddHandler Minute(K).Click, AddressOf TextFocus : AddHandler Second(K).Click, AddressOf TextFocus

        Next
        For K = 0 To 3
            AddHandler StartTimeCheck(K).CheckedChanged, AddressOf StartCheckChanged
            AddHandler AmPm(K).Click, AddressOf AmpmClick
            AddHandler AmPm(K).MouseMove, AddressOf AmpmMouseMove
            AddHandler AmPm(K).MouseLeave, AddressOf AmpmMouseLeave

        Next
    End Sub
    ''' <summary>
    ''' Accepts 1 to 12 only. Zero, including empty or non-numeric text that Val reads as 0, is
    ''' rejected, and focus is returned to the box.
    ''' </summary>
    Private Sub LeaveTextboxHour(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim textboxCurrent As Control : textboxCurrent = CType(sender, Control)
        If ActivateFlg = 1 Then
            If (Val(textboxCurrent.Text) > 12 Or Val(textboxCurrent.Text) = 0) Then
                MsgBox("Hour value between 0 to 13")
                textboxCurrent.Focus()
                textboxCurrent.Select()
            Else
                temp = Val(textboxCurrent.Text)
                FormatTemp()
                textboxCurrent.Text = FormatText
            End If
        End If
    End Sub
    ''' <summary>
    ''' Empty text reads as 0 through Val, so it passes the check and is written back as "00".
    ''' </summary>
    Private Sub LeaveTextboxMinute(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim textboxCurrent As Control : textboxCurrent = CType(sender, Control)
        If ActivateFlg = 1 Then
            If Val(textboxCurrent.Text) > 59 Then
                MsgBox("Minute value should be less than 60")
                textboxCurrent.Focus()
                textboxCurrent.Select()
            Else
                temp = Val(textboxCurrent.Text)
                FormatTemp()
                textboxCurrent.Text = FormatText
            End If
        End If
    End Sub
    Private Sub LeaveTextboxSecond(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim textboxCurrent As Control : textboxCurrent = CType(sender, Control)
        If ActivateFlg = 1 Then
            If Val(textboxCurrent.Text) > 59 Then
                MsgBox("Second value should be less than 60")
                textboxCurrent.Focus()
                textboxCurrent.Select()
            Else
                temp = Val(textboxCurrent.Text)
                FormatTemp()
                textboxCurrent.Text = FormatText
            End If
        End If
    End Sub
    Private Sub TextFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim textboxCurrent As Control : textboxCurrent = CType(sender, Control)
        textboxCurrent.Select()
    End Sub
    ''' <summary>
    ''' Any checkbox change refreshes all four rows. Re-checking a row resets that row's hour to "12".
    ''' </summary>
    Private Sub StartCheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Integer
        For i = 0 To 3
            If StartTimeCheck(i).Checked = False Then
                StartHour(i).Enabled = False : StartMinute(i).Enabled = False : StartSecond(i).Enabled = False : HydroLabel(i).Visible = True
            Else
                HydroLabel(i).Visible = False : StartHour(i).Enabled = True : If StartTimeCheck(i) Is sender Then StartHour(i).Text = "12"
                StartMinute(i).Enabled = True : StartSecond(i).Enabled = True : AmPm(i).Visible = True
            End If
        Next
    End Sub
    Private Sub AmpmClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim labelCurrent As Control : labelCurrent = CType(sender, Control)
        If labelCurrent.Text = "AM" Then labelCurrent.Text = "PM" Else labelCurrent.Text = "AM"
    End Sub
    ''' <summary>
    ''' Writes the result to FormatText from the shared temp field. Values 0 to 9 get a leading
    ''' zero, e.g. 7 becomes "07". For any other value, Str puts a leading space in front of
    ''' non-negative numbers, so 15 becomes " 15".
    ''' </summary>
    Private Sub FormatTemp()
        FormatText = Str(temp)
        If temp = 0 Then FormatText = "00"
        If temp = 1 Then FormatText = "01"
        If temp = 2 Then FormatText = "02"
        If temp = 3 Then FormatText = "03"
        If temp = 4 Then FormatText = "04"
        If temp = 5 Then FormatText = "05"
        If temp = 6 Then FormatText = "06"
        If temp = 7 Then FormatText = "07"
        If temp = 8 Then FormatText = "08"
        If temp = 9 Then FormatText = "09"
    End Sub
    ''' <summary>
    ''' Bytes 204–207 hold the four start hours, 208–211 the minutes and 212–215 the seconds. Bytes
    ''' 196–203 hold one enable flag per channel.
    ''' </summary>
    Private Sub LoadHydrosector()
        Dim AmFlag As Byte
        Dim i, k As Integer
        For k = 0 To 3
            temp = Main.ProgramBuffer(k + 204)
            ' An hour above 24 marks the row as off. UpdateHydrosector writes &H1A for an
            ' unchecked row, which lands in this branch.
            If temp > 24 Then
                StartTimeCheck(k).Checked = 0 : StartHour(k).Enabled = False
                StartMinute(k).Enabled = False : StartSecond(k).Enabled = False : HydroLabel(k).Enabled = True
            Else
                ' Setting Checked raises StartCheckChanged, which sets the hour to "12". The
                ' stored hour is written after that, so the loaded value is the one that stays.
                StartTimeCheck(k).Checked = 1 : StartHour(k).Enabled = True : StartMinute(k).Enabled = True : StartSecond(k).Enabled = True : AmPm(k).Visible = True : HydroLabel(k).Enabled = False
                AmFlag = 0
                ' Converts from 24-hour to 12-hour form. 0 becomes 12 AM, 12 stays 12 PM, and 13
                ' becomes 1 PM.
                If temp = 0 Then temp = 12 Else If temp > 11 Then AmFlag = 1
                If temp > 12 Then temp = temp - 12
                FormatTemp() : StartHour(k).Text = FormatText
                temp = Main.ProgramBuffer(k + 208)
                FormatTemp() : StartMinute(k).Text = FormatText
                temp = Main.ProgramBuffer(k + 212)
                FormatTemp() : StartSecond(k).Text = FormatText
                If AmFlag = 1 Then AmPm(k).Text = "PM" Else AmPm(k).Text = "AM"
            End If
        Next
        For i = 0 To 7

            If Main.ProgramBuffer(i + 196) = 1 Then
                FromCombo(i).Enabled = 1
                ToCombo(i).Enabled = 1
                Hour(i).Enabled = 1
                Minute(i).Enabled = 1
                Second(i).Enabled = 1

                ' When a channel is volumetric, the widened hour box holds a single value of up to
                ' 8 characters, and the minute and second boxes are disabled.
                If Program.VolumetricFlg(i) = 1 Then

                    Hour(i).Width = 79

                    Hour(i).MaxLength = 8
                    Minute(i).Enabled = 0
                    Second(i).Enabled = 0
                Else
                    Hour(i).Width = 23

                    Hour(i).MaxLength = 2
                    Minute(i).Enabled = 1
                    Second(i).Enabled = 1
                End If
            Else
                FromCombo(i).Enabled = 0
                ToCombo(i).Enabled = 0
                Hour(i).Enabled = 0
                Minute(i).Enabled = 0
                Second(i).Enabled = 0
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reverses the conversion done on load. 12 AM is stored as 0, 1 PM as 13 and 12 PM as 12. Only
    ''' the four start-time rows are written here; the channel amounts are handled by
    ''' RewriteProgram.
    ''' </summary>
    Private Sub UpdateHydrosector()
        Dim i As Integer
        For i = 0 To 3


            If StartTimeCheck(i).Checked = False Then
                Main.ProgramBuffer(i + 204) = &H1A 'disabled flg
            Else
                temp = Val(StartHour(i).Text)
                If AmPm(i).Text = "PM" Then
                    If temp < 12 Then temp = temp + 12
                Else
                    If temp = 12 Then temp = 0
                End If
                Main.ProgramBuffer(i + 204) = temp : Main.ProgramBuffer(i + 208) = Val(StartMinute(i).Text) : Main.ProgramBuffer(i + 212) = Val(StartSecond(i).Text)
            End If
        Next
    End Sub
    Private Sub HydroTimeUpdate_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ActivateFlg = 1
    End Sub

    Private Sub HydroTimeUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ControlArray()
        LoadHydrosector()
    End Sub
    ''' <summary>
    ''' For each enabled channel, the total amount is divided evenly among all wiring entries whose
    ''' value lies in the From–To range. Each number in that range then receives its entry count
    ''' times that share.
    ''' </summary>
    Private Sub RewriteProgram()
        Dim hour As Long
        Dim min As Long
        Dim sec As Long
        Dim totalvalue As Double
        Dim Totaltime As Long
        Dim startIndex As Integer
        Dim v, J As Long
        Dim k As Integer
        Dim Cnt As Integer
        Dim f As Integer
        Dim PerEntry As Long
        For f = 0 To 7
            If FromCombo(f).Enabled Then
                v = Val(FromCombo(f).Text)
                J = Val(ToCombo(f).Text)
                Cnt = 0
                For k = 1 To 96
                    ' Counts every k from 1 to 96 whose wiring value falls anywhere in v..J. Each
                    ' value in the range is tried in turn, so this gives the total number of
                    ' matching entries.
                    For i = v To J
                        If i = Main.WiringListBuffers(k) Then Cnt = Cnt + 1
                    Next
                Next
                ' For a timed channel, the total is converted to seconds, e.g. 1 h 30 m 0 s gives
                ' 5400. For a volumetric channel, the hour box value is used as the total
                ' directly.
                If Program.VolumetricFlg(f) = 0 Then Totaltime = (Val(Me.Hour(f).Text) * 3600) + (Val(Minute(f).Text) * 60) + Val(Second(f).Text) Else Totaltime = Val(Me.Hour(f).Text)
                ' Leaving PerEntry unassigned when no entry matches avoids a division by zero.
                ' With a total of 5400 and 3 matching entries, PerEntry is 1800.
                If Cnt > 0 Then PerEntry = Totaltime / Cnt
                ' Clears the channel's 96 three-byte slots in the block starting at 216 + 288·f,
                ' which is the same range written below. It also clears the matching slots in the
                ' block starting at 2520 + 288·f.
                For i = 0 To 95
                    startIndex = f * 288 + i * 3 + 216
                    Main.ProgramBuffer(startIndex) = Nothing : Main.ProgramBuffer(startIndex + 1) = 0 : Main.ProgramBuffer(startIndex + 2) = 0

                    startIndex = f * 288 + i * 3 + 2520
                    Main.ProgramBuffer(startIndex) = Nothing : Main.ProgramBuffer(startIndex + 1) = 0 : Main.ProgramBuffer(startIndex + 2) = 0
                Next
                v = Val(FromCombo(f).Text)
                J = Val(ToCombo(f).Text)

                If Program.VolumetricFlg(f) = 0 Then
                    For i = v To J
                        Cnt = 0
                        For k = 1 To 96
                            If i = Main.WiringListBuffers(k) Then Cnt = Cnt + 1
                        Next
                        ' Continuing the example, a number wired to 2 of the 3 entries gets 3600
                        ' seconds. That splits into hour 1, minute 0 and second 0.
                        totalvalue = Cnt * PerEntry
                        hour = totalvalue \ 3600
                        totalvalue = totalvalue - hour * 3600
                        min = totalvalue \ 60
                        sec = totalvalue - min * 60
                        ' Number i is stored at 213 + 3i inside the channel's block, so number 1
                        ' lands at 216, the first slot cleared above.
                        startIndex = ((i * 3) + 213) + (288 * f)
                        Main.ProgramBuffer(startIndex) = hour : Main.ProgramBuffer(startIndex + 1) = min : Main.ProgramBuffer(startIndex + 2) = sec
                    Next
                End If

                If Program.VolumetricFlg(f) = 1 Then
                    For i = v To J
                        Cnt = 0
                        For k = 1 To 96
                            If i = Main.WiringListBuffers(k) Then Cnt = Cnt + 1
                        Next
                        totalvalue = Cnt * PerEntry
                        ' Splits the volumetric amount by decimal digit pairs rather than by 3600
                        ' and 60. For example, 12345 is stored as 1, 23 and 45.
                        hour = totalvalue \ 10000
                        totalvalue = totalvalue - hour * 10000
                        min = totalvalue \ 100
                        sec = totalvalue - min * 100
                        startIndex = ((i * 3) + 213) + (288 * f)
                        Main.ProgramBuffer(startIndex) = hour : Main.ProgramBuffer(startIndex + 1) = min : Main.ProgramBuffer(startIndex + 2) = sec
                    Next
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' The program bytes are rewritten before Program.LoadWater is called, so that call works on
    ''' the updated buffer.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        RewriteProgram()
        Program.LoadWater()
    End Sub

    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    ''' <summary>
    ''' The AM/PM toggle for this label is provided by AmpmClick, which ControlArray attaches.
    ''' </summary>
    Private Sub aml1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aml1.Click

    End Sub
    ''' <summary>
    ''' The label turns red while the pointer is over it, and AmpmMouseLeave sets it back to black.
    ''' </summary>
    Private Sub AmpmMouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim labelCurrent As Control : labelCurrent = CType(sender, Control) : labelCurrent.ForeColor = Color.Red
    End Sub
    Private Sub AmpmMouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim labelCurrent As Control : labelCurrent = CType(sender, Control) : labelCurrent.ForeColor = Color.Black
    End Sub
End Class
