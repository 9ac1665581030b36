''' <summary>
''' Edits the header of one stored program inside the shared array Main.ProgramBuffer, picking the
''' program from Program.CalPrg when the form loads. Loading copies each field from the buffer into
''' the controls, turning 24-hour start hours into 12-hour text with an AM/PM label and seven-bit
''' day masks into check boxes. Pressing Button1 runs the reverse conversion, writes everything back
''' and closes the form. HydroFlg and ModeFlg mirror two combo boxes and steer both directions; mode
''' 1 gives rows 2 and 3 a different meaning. Numeric text passes through the shared temp field and
''' FormatTemp, so callers set temp first and then read FormatText.
''' </summary>
Public Class calander
    ''' <summary>
    ''' Fifteen slots, of which 0 to 13 are used: 0 to 6 match the first day mask bit for bit, and 7
    ''' to 13 match the second.
    ''' </summary>
    Dim CheckBoxArray(14) As CheckBox
    ''' <summary>
    ''' Only slots 0 to 3 are filled, one per start-time row.
    ''' </summary>
    Dim StartHour(4) As TextBox
    ''' <summary>
    ''' Slots 0 to 3 belong to the time rows; slots 4 and 5 are the extra minute boxes saved at
    ''' offsets 151 and 169.
    ''' </summary>
    Dim StartMinute(6) As TextBox
    ''' <summary>
    ''' Slots 4 and 5 are the extra second boxes saved at offsets 160 and 178.
    ''' </summary>
    Dim StartSecond(6) As TextBox
    Dim StartTimeCheck(4) As CheckBox
    Dim HydroLabel(4) As Label
    Dim AmPm(4) As Label

    ''' <summary>
    ''' 1 when the hydrosector setting is on. It mirrors HydrosectorBox.SelectedIndex and is written
    ''' back unchanged at offset 196.
    ''' </summary>
    Dim HydroFlg As Integer
    ''' <summary>
    ''' 0 gives four independent start times and 1 gives the start/end/loop-delay layout. It mirrors
    ''' ModeBox.SelectedIndex.
    ''' </summary>
    Dim ModeFlg As Integer
    Dim PrgNo As Byte
    Dim DecimalToBinary As String
    Dim FormatText As String
    ''' <summary>
    ''' Scratch value shared by loading, saving, the Leave handlers and FormatTemp, so its value
    ''' does not survive from one call to the next.
    ''' </summary>
    Dim temp As Integer

    ''' <summary>
    ''' SaveProgramHeader is called only from this handler in this class, so closing the window any
    ''' other way keeps none of the edits.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveProgramHeader()
        Me.Close()
    End Sub

    Private Sub calander_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    Private Sub calander_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ControlArray must run first, because every later step reaches the controls through the
        ' arrays it fills.
        ControlArray()
        PrgNo = Program.CalPrg

        ' Str puts a space before non-negative numbers, so PrgNo 0 gives "Program  1" with two
        ' spaces.
        Label11.Text = "Program " & Str(PrgNo + 1)
        LoadProgramHeader()
        Me.Height = 168
    End Sub

    ''' <summary>
    ''' Gathers the designer controls into indexable arrays and wires shared handlers. AddHandler is
    ''' never undone here, so a second call would run each handler twice per event.
    ''' </summary>
    Private Sub ControlArray()
        CheckBoxArray(0) = CheckBox1
        CheckBoxArray(1) = CheckBox2
        CheckBoxArray(2) = CheckBox3
        CheckBoxArray(3) = CheckBox4
        CheckBoxArray(4) = CheckBox5
        CheckBoxArray(5) = CheckBox6
        CheckBoxArray(6) = CheckBox7
        CheckBoxArray(7) = CheckBox8
        CheckBoxArray(8) = CheckBox9
        CheckBoxArray(9) = CheckBox10
        CheckBoxArray(10) = CheckBox11
        CheckBoxArray(11) = CheckBox12
        CheckBoxArray(12) = CheckBox13
        CheckBoxArray(13) = CheckBox14

        StartHour(0) = htxt1
        StartHour(1) = htxt2
        StartHour(2) = htxt3
        StartHour(3) = htxt4

        StartMinute(0) = mtxt1
        StartMinute(1) = mtxt2
        StartMinute(2) = mtxt3
        StartMinute(3) = mtxt4
        StartMinute(4) = TextBox1
        StartMinute(5) = TextBox2

        StartSecond(0) = stxt1
        StartSecond(1) = stxt2
        StartSecond(2) = stxt3
        StartSecond(3) = stxt4
        StartSecond(4) = TextBox3
        StartSecond(5) = TextBox4

        HydroLabel(0) = Label13
        HydroLabel(1) = Label14
        HydroLabel(2) = Label15
        HydroLabel(3) = Label16

        AmPm(0) = aml1
        AmPm(1) = aml2
        AmPm(2) = aml3
        AmPm(3) = aml4

        StartTimeCheck(0) = CheckBox15
        StartTimeCheck(1) = CheckBox16
        StartTimeCheck(2) = CheckBox17
        StartTimeCheck(3) = CheckBox18

        For i = 0 To 3
            AddHandler StartHour(i).Leave, AddressOf LeaveTextboxHour
            AddHandler StartMinute(i).Leave, AddressOf LeaveTextboxMinute
            AddHandler StartSecond(i).Leave, AddressOf LeaveTextboxSecond

            AddHandler StartHour(i).Click, AddressOf TextFocus
            AddHandler StartMinute(i).Click, AddressOf TextFocus
            AddHandler StartSecond(i).Click, AddressOf TextFocus
        Next

        ' The extra minute and second boxes get the same range checks as the rows. They have no
        ' hour box because no hour is stored for them.
        For i = 4 To 5
            AddHandler StartSecond(i).Leave, AddressOf LeaveTextboxSecond
            AddHandler StartMinute(i).Leave, AddressOf LeaveTextboxMinute

            AddHandler StartMinute(i).Click, AddressOf TextFocus
            AddHandler StartSecond(i).Click, AddressOf TextFocus
        Next

        For i = 0 To 3
            AddHandler AmPm(i).Click, AddressOf AmpmClick
            AddHandler AmPm(i).MouseMove, AddressOf AmpmMouseMove
            AddHandler AmPm(i).MouseLeave, AddressOf AmpmMouseLeave
        Next

        ' Each row's check box gets its own handler, because the handlers address their row by a
        ' fixed index and not by the sender.
        AddHandler StartTimeCheck(0).Click, AddressOf StartCheckChanged0
        AddHandler StartTimeCheck(1).Click, AddressOf StartCheckChanged1
        AddHandler StartTimeCheck(2).Click, AddressOf StartCheckChanged2
        AddHandler StartTimeCheck(3).Click, AddressOf StartCheckChanged3
    End Sub

    ''' <summary>
    ''' Offsets follow one layout. Time rows sit in 32-byte blocks at PrgNo*4 plus 0, 32 or 64, and
    ''' each single byte per program sits in a run of nine starting at 97, 106, 115 and so on up to
    ''' 196. PrgNo 0 to 7 keeps the time blocks apart; PrgNo 8 would place its hours at 32, inside
    ''' the minute block.
    ''' </summary>
    Private Sub LoadProgramHeader()
        Dim UnitAddress As Integer
        Dim Counter As Integer
        Dim Counter1 As Integer
        Dim Counter2 As Integer
        Dim Counter3 As Integer

        UnitAddress = PrgNo + 196
        ' Setting SelectedIndex on these combo boxes can raise their SelectedIndexChanged
        ' handlers. Those copy the same index back into HydroFlg or ModeFlg and set the other
        ' box's Enabled state.
        If Main.ProgramBuffer(UnitAddress) = 1 Then
            HydroFlg = 1
            HydroLabel(0).Text = "HYDROSECTOR"
            HydroLabel(1).Text = "HYDROSECTOR"
            HydroLabel(2).Text = "HYDROSECTOR"
            HydroLabel(3).Text = "HYDROSECTOR"
            HydrosectorBox.SelectedIndex = 1
        Else
            HydroFlg = 0
            HydroLabel(0).Text = "NONE"
            HydroLabel(1).Text = "NONE"
            HydroLabel(2).Text = "NONE"
            HydroLabel(3).Text = "NONE"
            HydrosectorBox.SelectedIndex = 0
        End If


        'Mode
        UnitAddress = PrgNo + 133
        ' Any non-zero byte counts as mode 1. Selecting it can already run loadmode through
        ' ModeBox's handler, before the rows are filled.
        If Main.ProgramBuffer(UnitAddress) = 0 Then
            ModeFlg = 0
            ModeBox.SelectedIndex = 0
        Else
            ModeFlg = 1
            ModeBox.SelectedIndex = 1
        End If

        aml3.Text = "SD"

        'Start Time
        UnitAddress = PrgNo * 4
        ' An hour above 23 marks a row as unused, so the row is unticked and its boxes disabled.
        ' SaveProgramHeader writes 25 for an unticked row.
        For Counter = 0 To 3
            temp = Main.ProgramBuffer(UnitAddress + Counter)
            If (temp > 23) Then
                StartTimeCheck(Counter).Checked = False
                StartHour(Counter).Enabled = False
                StartMinute(Counter).Enabled = False
                StartSecond(Counter).Enabled = False
                HydroLabel(Counter).Text = "NONE"
                HydroLabel(Counter).Visible = True

            Else
                StartTimeCheck(Counter).Checked = True
                StartHour(Counter).Enabled = True
                StartMinute(Counter).Enabled = True
                StartSecond(Counter).Enabled = True
                HydroLabel(Counter).Visible = False
                If HydroFlg = 1 Then
                    HydroLabel(Counter).Text = "HYDROSECTOR"

                End If

                ' Converts the stored 24-hour value to 12-hour text. 0 becomes 12 AM, 12 stays 12
                ' PM, and 13 to 23 drop by 12 with PM, so 15 shows as 3 PM.
                AmPm(Counter).Text = "AM"


                ' The empty branch keeps the raw number for rows 2 and 3 in mode 1, with no AM/PM
                ' conversion.
                If Counter > 1 And ModeFlg = 1 Then
                ElseIf temp = 0 Then
                    temp = 12
                ElseIf temp > 11 Then
                    AmPm(Counter).Text = "PM"
                    If temp > 12 Then
                        temp = temp - 12
                    End If
                End If
            End If
            ' An unused row still shows its raw stored hour, such as 25, until the user ticks it,
            ' which resets the hour to 12.
            StartHour(Counter).Text = Str(temp)

        Next

        ' In hydrosector mode every row's label is shown, including the rows in use.
        If HydroFlg = 1 Then
            HydroLabel(0).Visible = True
            HydroLabel(1).Visible = True
            HydroLabel(2).Visible = True
            HydroLabel(3).Visible = True
        End If




        'Minute value should be less than 60
        UnitAddress = PrgNo * 4 + 32
        ' Minutes and seconds are copied without a range check. They are only checked when the
        ' user leaves a box.
        For Counter1 = 0 To 3
            StartMinute(Counter1).Text = Str(Main.ProgramBuffer(UnitAddress + Counter1))

        Next

        'second value should be less than 60
        UnitAddress = PrgNo * 4 + 64
        For Counter2 = 0 To 3
            StartSecond(Counter2).Text = Str(Main.ProgramBuffer(UnitAddress + Counter2))
        Next

        ' Called after the row loop so that mode 1's settings for row 2 win over what the loop
        ' set: enabled boxes, blank AM/PM and a hidden label.
        loadmode()
        'Day

        UnitAddress = PrgNo + 97
        ' Values above 127 are clamped in the buffer itself, so just opening the form can change
        ' stored data.
        If Main.ProgramBuffer(UnitAddress) > 127 Then
            Main.ProgramBuffer(UnitAddress) = 127
        End If
        ' Adding 128 always gives an eight-character binary string starting with 1, so Mid at
        ' Counter3+2 reads bit 6-Counter3. For example, 5 becomes 133, "10000101", which ticks
        ' boxes 0 and 2. Box i therefore matches bit i, the same weight SaveProgramHeader gives
        ' it.
        temp = Main.ProgramBuffer(UnitAddress) + 128
        DecimalToBinary = Convert.ToString(temp, 2)
        For Counter3 = 0 To 6
            If Mid(DecimalToBinary, Counter3 + 2, 1) = "1" Then
                CheckBoxArray(6 - Counter3).Checked = True
            Else
                CheckBoxArray(6 - Counter3).Checked = False
            End If
        Next

        UnitAddress = PrgNo + 106
        If Main.ProgramBuffer(UnitAddress) > 127 Then
            Main.ProgramBuffer(UnitAddress) = 127
        End If
        temp = Main.ProgramBuffer(UnitAddress) + 128
        DecimalToBinary = Convert.ToString(temp, 2)
        ' Same decoding for the second mask, with bit i going to box 7+i.
        For Counter3 = 0 To 6
            If Mid(DecimalToBinary, Counter3 + 2, 1) = "1" Then
                CheckBoxArray(13 - Counter3).Checked = True
            Else
                CheckBoxArray(13 - Counter3).Checked = False
            End If
        Next

        'Master Pump  0 to 98 / 99 OFF
        UnitAddress = PrgNo + 115
        ' The lists hold 00 to 98 and OFF, so the index equals the stored value. Above 99 the box
        ' keeps whatever it already had.
        If (Main.ProgramBuffer(UnitAddress) < 100) Then
            MasterPumpBox.SelectedIndex = Main.ProgramBuffer(UnitAddress)
        End If

        'Add Pump   0 to 98 / 99 OFF        
        UnitAddress = PrgNo + 124
        If (Main.ProgramBuffer(UnitAddress) < 100) Then
            ApumpBox.SelectedIndex = Main.ProgramBuffer(UnitAddress)
        End If


        'Option
        UnitAddress = PrgNo + 142
        ' Only indices 0 and 1 are applied; any other stored value leaves OptionBox as it was.
        temp = Main.ProgramBuffer(UnitAddress)
        If temp < 2 Then
            OptionBox.SelectedIndex = temp
        End If

        UnitAddress = PrgNo + 151
        StartMinute(4).Text = Str(Main.ProgramBuffer(UnitAddress))

        UnitAddress = PrgNo + 160
        StartSecond(4).Text = Str(Main.ProgramBuffer(UnitAddress))

        UnitAddress = PrgNo + 169
        StartMinute(5).Text = Str(Main.ProgramBuffer(UnitAddress))

        UnitAddress = PrgNo + 178
        StartSecond(5).Text = Str(Main.ProgramBuffer(UnitAddress))

        UnitAddress = PrgNo + 187
        ' This index is set without a range check, so the stored byte must already be a valid
        ' index of the list.
        ComboBox_dayOption.SelectedIndex = Main.ProgramBuffer(UnitAddress)

        ' A second pass re-reads every numeric box with Val, which drops the space that Str added,
        ' and pads 0 to 9 through FormatTemp, so " 7" becomes "07".
        For Counter = 0 To 3

            temp = Val(StartHour(Counter).Text)
            FormatTemp()
            StartHour(Counter).Text = FormatText
            temp = Val(StartMinute(Counter).Text)
            FormatTemp()
            StartMinute(Counter).Text = FormatText
            temp = Val(StartSecond(Counter).Text)
            FormatTemp()
            StartSecond(Counter).Text = FormatText
        Next

        temp = Val(StartMinute(4).Text)
        FormatTemp()
        StartMinute(4).Text = FormatText

        temp = Val(StartSecond(4).Text)
        FormatTemp()
        StartSecond(4).Text = FormatText

        temp = Val(StartMinute(5).Text)
        FormatTemp()
        StartMinute(5).Text = FormatText

        temp = Val(StartSecond(5).Text)
        FormatTemp()
        StartSecond(5).Text = FormatText

        ' Hydrosector and mode 1 exclude each other: each one, when set, disables the other's box.
        If ModeFlg = 1 Then
            HydrosectorBox.Enabled = False
        Else
            HydrosectorBox.Enabled = True
        End If

        If HydroFlg = 0 Then
            ModeBox.Enabled = True
        Else
            ModeBox.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Writes the controls back at the same offsets LoadProgramHeader reads. It turns 12-hour text
    ''' back into 24-hour values and check boxes back into bit masks.
    ''' </summary>
    Private Sub SaveProgramHeader()

        Dim UnitAddress As Integer
        Dim Counter As Integer
        Dim Counter1 As Integer
        Dim Counter2 As Integer
        Dim CounterLimit As Integer

        UnitAddress = PrgNo + 196
        Main.ProgramBuffer(UnitAddress) = HydroFlg
        'Mode
        UnitAddress = PrgNo + 133
        temp = ModeFlg
        Main.ProgramBuffer(UnitAddress) = temp
        UnitAddress = PrgNo * 4
        ' In mode 1, row 2's hour is stored exactly as typed and the loop stops after row 1, so
        ' row 3's hour byte keeps its old value.
        If temp = 1 Then
            CounterLimit = 1
            temp = Val(StartHour(2).Text)
            Main.ProgramBuffer(UnitAddress + 2) = temp
        Else
            CounterLimit = 3
        End If

        ' Unticked rows store 25, so a reload sees a value above 23. Otherwise PM adds 12 to hours
        ' 1 to 11, and AM turns 12 into 0. So 3 PM gives 15, 12 PM stays 12 and 12 AM gives 0.
        For Counter = 0 To CounterLimit

            temp = Val(StartHour(Counter).Text)
            If Not StartTimeCheck(Counter).Checked Then
                temp = 25

            ElseIf Counter > 1 And ModeFlg = 1 Then
            ElseIf AmPm(Counter).Text = "PM" Then
                If temp < 12 Then temp = temp + 12
            ElseIf temp = 12 Then
                temp = 0

            End If
            Main.ProgramBuffer(UnitAddress + Counter) = temp

        Next

        ' Minutes and seconds of all four rows are written, even for unticked rows and in mode 1.
        UnitAddress = PrgNo * 4 + 32
        For Counter1 = 0 To 3
            temp = Val(StartMinute(Counter1).Text)
            Main.ProgramBuffer(UnitAddress + Counter1) = temp
        Next

        UnitAddress = PrgNo * 4 + 64
        For Counter2 = 0 To 3
            temp = Val(StartSecond(Counter2).Text)
            Main.ProgramBuffer(UnitAddress + Counter2) = temp
        Next

        ' Box i adds 2^i, so the mask ranges from 0 to 127.
        UnitAddress = PrgNo + 97
        temp = 0
        If CheckBoxArray(0).Checked = True Then temp = temp + 1
        If CheckBoxArray(1).Checked = True Then temp = temp + 2
        If CheckBoxArray(2).Checked = True Then temp = temp + 4
        If CheckBoxArray(3).Checked = True Then temp = temp + 8
        If CheckBoxArray(4).Checked = True Then temp = temp + 16
        If CheckBoxArray(5).Checked = True Then temp = temp + 32
        If CheckBoxArray(6).Checked = True Then temp = temp + 64
        Main.ProgramBuffer(UnitAddress) = temp

        UnitAddress = PrgNo + 106
        temp = 0
        If CheckBoxArray(7).Checked = True Then temp = temp + 1
        If CheckBoxArray(8).Checked = True Then temp = temp + 2
        If CheckBoxArray(9).Checked = True Then temp = temp + 4
        If CheckBoxArray(10).Checked = True Then temp = temp + 8
        If CheckBoxArray(11).Checked = True Then temp = temp + 16
        If CheckBoxArray(12).Checked = True Then temp = temp + 32
        If CheckBoxArray(13).Checked = True Then temp = temp + 64
        Main.ProgramBuffer(UnitAddress) = temp

        ' Stored as the list index, the reverse of how LoadProgramHeader selects it.
        UnitAddress = PrgNo + 115
        Main.ProgramBuffer(UnitAddress) = MasterPumpBox.SelectedIndex

        UnitAddress = PrgNo + 124
        Main.ProgramBuffer(UnitAddress) = ApumpBox.SelectedIndex

        'Option
        UnitAddress = PrgNo + 142
        Main.ProgramBuffer(UnitAddress) = OptionBox.SelectedIndex

        ' The extra pairs are saved through Val, so an empty box stores 0.
        UnitAddress = PrgNo + 151
        Main.ProgramBuffer(UnitAddress) = Val(StartMinute(4).Text)

        UnitAddress = PrgNo + 160
        Main.ProgramBuffer(UnitAddress) = Val(StartSecond(4).Text)

        UnitAddress = PrgNo + 169
        Main.ProgramBuffer(UnitAddress) = Val(StartMinute(5).Text)

        UnitAddress = PrgNo + 178
        Main.ProgramBuffer(UnitAddress) = Val(StartSecond(5).Text)

        UnitAddress = PrgNo + 187
        Main.ProgramBuffer(UnitAddress) = ComboBox_dayOption.SelectedIndex

    End Sub

    ''' <summary>
    ''' Switches the form between the two layouts. Mode 1 relabels the rows, hides GroupBox6 and row
    ''' 3's check box. For row 2 it blanks the AM/PM label, hides the hydro label, and unticks and
    ''' disables the check box (CheckBox17 is StartTimeCheck(2)), while keeping the three time boxes
    ''' enabled.
    ''' </summary>
    Private Sub loadmode()
        If ModeFlg = 0 Then
            Label12.Text = "Start Time 1                  Start Time 2                 Start Time 3                 Start Time 4 "
            GroupBox6.Visible = True
            Label18.Visible = False
            ' From here on, any runtime error jumps to L0 and skips the remaining steps without a
            ' message.
            On Error GoTo L0
            StartTimeCheck(3).Visible = True
            CheckBox17.Enabled = True
        Else
            Label12.Text = " Start Time                     End Time                    Loop Delay        "
            GroupBox6.Visible = False
            Label18.Visible = True
            On Error GoTo L0
            AmPm(2).Text = ""
            StartTimeCheck(3).Visible = False
            CheckBox17.Enabled = False
            CheckBox17.Checked = False
            Label15.Visible = False
            StartHour(2).Enabled = True
            StartMinute(2).Enabled = True
            StartSecond(2).Enabled = True
        End If
L0:
    End Sub

    ''' <summary>
    ''' Runs when focus leaves an hour box. Values 1 to 12 are padded and kept. Anything else,
    ''' including a blank box (Val returns 0), shows a message and takes focus back. In mode 1 the
    ''' box with TabIndex 29 skips the check.
    ''' </summary>
    Private Sub LeaveTextboxHour(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim obj As Windows.Forms.Control


        obj = sender
        If ModeFlg = 1 And obj.TabIndex = 29 Then Exit Sub

        If (Val(obj.Text) > 12 Or Val(obj.Text) = 0) Then
            MsgBox("Hour value between 1 to 12")
            obj.Focus()
            obj.Select()
        Else
            temp = Val(obj.Text)
            FormatTemp()
            obj.Text = FormatText
        End If
    End Sub

    ''' <summary>
    ''' Accepts up to 59; a blank box becomes "00".
    ''' </summary>
    Private Sub LeaveTextboxMinute(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim obj As Windows.Forms.Control

        obj = sender
        If (Val(obj.Text)) > 59 Then
            MsgBox("Minute value should be less than 60")
            obj.Focus()
            obj.Select()
        Else
            temp = Val(obj.Text)
            FormatTemp()
            obj.Text = FormatText
        End If
    End Sub

    Private Sub LeaveTextboxSecond(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim obj As Windows.Forms.Control

        obj = sender
        If (Val(obj.Text)) > 59 Then
            MsgBox("Second alue should be less than 60")
            obj.Focus()
            obj.Select()
        Else
            temp = Val(obj.Text)
            FormatTemp()
            obj.Text = FormatText
        End If
    End Sub

    ''' <summary>
    ''' Clicking a time box gives it focus, so leaving it later runs its range check.
    ''' </summary>
    Private Sub TextFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim obj As Windows.Forms.Control

        obj = sender
        obj.Focus()
        obj.Select()
    End Sub

    ''' <summary>
    ''' Runs after the click has toggled the box. Unticking only shows the NONE label and leaves the
    ''' time boxes as they are. Ticking resets the hour to 12 and enables the row.
    ''' </summary>
    Private Sub StartCheckChanged0(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not StartTimeCheck(0).Checked Then
            HydroLabel(0).Text = "NONE"
            HydroLabel(0).Visible = True
        ElseIf HydroFlg = 1 Then
            HydroLabel(0).Text = "HYDROSECTOR"
            HydroLabel(0).Visible = True
            StartHour(0).Text = "12"
            StartHour(0).Enabled = True : StartMinute(0).Enabled = True : StartSecond(0).Enabled = True
        Else
            HydroLabel(0).Visible = False
            StartHour(0).Enabled = True
            StartHour(0).Text = "12"
            StartMinute(0).Enabled = True
            StartSecond(0).Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same as StartCheckChanged0, for row 1.
    ''' </summary>
    Private Sub StartCheckChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not StartTimeCheck(1).Checked Then
            HydroLabel(1).Text = "NONE"
            HydroLabel(1).Visible = True
        ElseIf HydroFlg = 1 Then
            HydroLabel(1).Text = "HYDROSECTOR"
            HydroLabel(1).Visible = True
            StartHour(1).Text = "12"
            StartHour(1).Enabled = True : StartMinute(1).Enabled = True : StartSecond(1).Enabled = True
        Else
            HydroLabel(1).Visible = False
            StartHour(1).Enabled = True
            StartHour(1).Text = "12"
            StartMinute(1).Enabled = True
            StartSecond(1).Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same as StartCheckChanged0, for row 2.
    ''' </summary>
    Private Sub StartCheckChanged2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not StartTimeCheck(2).Checked Then
            HydroLabel(2).Text = "NONE"
            HydroLabel(2).Visible = True
        ElseIf HydroFlg = 1 Then
            HydroLabel(2).Text = "HYDROSECTOR"
            HydroLabel(2).Visible = True
            StartHour(2).Text = "12"
            StartHour(2).Enabled = True : StartMinute(2).Enabled = True : StartSecond(2).Enabled = True
        Else
            HydroLabel(2).Visible = False
            StartHour(2).Enabled = True
            StartHour(2).Text = "12"
            StartMinute(2).Enabled = True
            StartSecond(2).Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same as StartCheckChanged0, for row 3.
    ''' </summary>
    Private Sub StartCheckChanged3(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not StartTimeCheck(3).Checked Then
            HydroLabel(3).Text = "NONE"
            HydroLabel(3).Visible = True
        ElseIf HydroFlg = 1 Then
            HydroLabel(3).Text = "HYDROSECTOR"
            HydroLabel(3).Visible = True
            StartHour(3).Text = "12"
            StartHour(3).Enabled = True : StartMinute(3).Enabled = True : StartSecond(3).Enabled = True
        Else
            HydroLabel(3).Visible = False
            StartHour(3).Enabled = True
            StartHour(3).Text = "12"
            StartMinute(3).Enabled = True
            StartSecond(3).Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Turns an AM/PM label red while the pointer is over it; AmpmMouseLeave sets it back to black.
    ''' </summary>
    Private Sub AmpmMouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim obj As Windows.Forms.Control
        obj = sender

        obj.ForeColor = Color.Red
    End Sub
    Private Sub AmpmMouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim obj As Windows.Forms.Control
        obj = sender

        obj.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Only updates the flag and ModeBox's Enabled state. The rows' hydro labels are not refreshed
    ''' here.
    ''' </summary>
    Private Sub HydrosectorBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HydrosectorBox.SelectedIndexChanged
        HydroFlg = HydrosectorBox.SelectedIndex
        If HydroFlg = 0 Then
            ModeBox.Enabled = True
        Else
            ModeBox.Enabled = False
        End If

        On Error GoTo L0
L0:

    End Sub

    ''' <summary>
    ''' Pads 0 to 9 to two digits. Any other value keeps Str's form, which puts a space before
    ''' non-negative numbers, so 15 gives " 15".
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
    ''' Also reruns loadmode so the layout follows the choice. Going back to mode 0 re-enables
    ''' CheckBox17 but leaves row 2's AM/PM text and label as mode 1 left them.
    ''' </summary>
    Private Sub ModeBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModeBox.SelectedIndexChanged
        ModeFlg = ModeBox.SelectedIndex
        If ModeFlg = 1 Then
            HydrosectorBox.Enabled = False
        Else
            HydrosectorBox.Enabled = True
        End If
        loadmode()

    End Sub

    ''' <summary>
    ''' Toggles between AM and PM; a blank label, such as row 2 in mode 1, becomes AM.
    ''' </summary>
    Private Sub AmpmClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim obj As Windows.Forms.Control

        obj = sender
        If obj.Text = "AM" Then
            obj.Text = "PM"
        Else
            obj.Text = "AM"
        End If
    End Sub

End Class
