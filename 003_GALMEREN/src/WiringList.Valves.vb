' Shows and edits a 96-entry wiring list as text boxes, and paints per-valve lamps from the
' controller's TW online reply. AddTextArray runs first on load and binds the designer controls
' into index arrays that every other method walks: TextboxArray and ValveText by 1..96, and the
' two lamp arrays by 0..95. A box edit goes through TextboxArray_TextChanged into duplicate
' highlighting and a copy into Main.WiringListBuffers, and UpdateWiringListBox refills the boxes
' from that buffer. DisplayTwOnline fills LED, LEDOnLine and the valve text colours from a reply
' buffer, and RefreshTimer_Tick requests the online status and repaints the lamps from those
' arrays. Activated and FormClosed switch Main's wiring-list menu items and toolbar buttons on and
' off.
Partial Public Class WiringList
    Inherits Form

    ''' <summary>
    ''' This must run before any other method here, since all of them index these arrays.
    ''' TextboxArray and ValveText are filled at 1..96 and the lamp arrays at 0..95, and slot 0 of
    ''' TextboxArray is left unset.
    ''' </summary>
    Private Sub AddTextArray()
        TextboxArray(1) = TextBox1
        TextboxArray(2) = TextBox2
        TextboxArray(3) = TextBox3
        TextboxArray(4) = TextBox4
        TextboxArray(5) = TextBox5
        TextboxArray(6) = TextBox6
        TextboxArray(7) = TextBox7
        TextboxArray(8) = TextBox8
        TextboxArray(9) = TextBox9
        TextboxArray(10) = TextBox10
        TextboxArray(11) = TextBox11
        TextboxArray(12) = TextBox12
        TextboxArray(13) = TextBox13
        TextboxArray(14) = TextBox14
        TextboxArray(15) = TextBox15
        TextboxArray(16) = TextBox16
        TextboxArray(17) = TextBox17
        TextboxArray(18) = TextBox18
        TextboxArray(19) = TextBox19
        TextboxArray(20) = TextBox20
        TextboxArray(21) = TextBox21
        TextboxArray(22) = TextBox22
        TextboxArray(23) = TextBox23
        TextboxArray(24) = TextBox24
        TextboxArray(25) = TextBox25
        TextboxArray(26) = TextBox26
        TextboxArray(27) = TextBox27
        TextboxArray(28) = TextBox28
        TextboxArray(29) = TextBox29
        TextboxArray(30) = TextBox30
        TextboxArray(31) = TextBox31
        TextboxArray(32) = TextBox32
        TextboxArray(33) = TextBox33
        TextboxArray(34) = TextBox34
        TextboxArray(35) = TextBox35
        TextboxArray(36) = TextBox36
        TextboxArray(37) = TextBox37
        TextboxArray(38) = TextBox38
        TextboxArray(39) = TextBox39
        TextboxArray(40) = TextBox40
        TextboxArray(41) = TextBox41
        TextboxArray(42) = TextBox42
        TextboxArray(43) = TextBox43
        TextboxArray(44) = TextBox44
        TextboxArray(45) = TextBox45
        TextboxArray(46) = TextBox46
        TextboxArray(47) = TextBox47
        TextboxArray(48) = TextBox48
        TextboxArray(49) = TextBox49
        TextboxArray(50) = TextBox50
        TextboxArray(51) = TextBox51
        TextboxArray(52) = TextBox52
        TextboxArray(53) = TextBox53
        TextboxArray(54) = TextBox54
        TextboxArray(55) = TextBox55
        TextboxArray(56) = TextBox56
        TextboxArray(57) = TextBox57
        TextboxArray(58) = TextBox58
        TextboxArray(59) = TextBox59
        TextboxArray(60) = TextBox60
        TextboxArray(61) = TextBox61
        TextboxArray(62) = TextBox62
        TextboxArray(63) = TextBox63
        TextboxArray(64) = TextBox64
        TextboxArray(65) = TextBox65
        TextboxArray(66) = TextBox66
        TextboxArray(67) = TextBox67
        TextboxArray(68) = TextBox68
        TextboxArray(69) = TextBox69
        TextboxArray(70) = TextBox70
        TextboxArray(71) = TextBox71
        TextboxArray(72) = TextBox72
        TextboxArray(73) = TextBox73
        TextboxArray(74) = TextBox74
        TextboxArray(75) = TextBox75
        TextboxArray(76) = TextBox76
        TextboxArray(77) = TextBox77
        TextboxArray(78) = TextBox78
        TextboxArray(79) = TextBox79
        TextboxArray(80) = TextBox80
        TextboxArray(81) = TextBox81
        TextboxArray(82) = TextBox82
        TextboxArray(83) = TextBox83
        TextboxArray(84) = TextBox84
        TextboxArray(85) = TextBox85
        TextboxArray(86) = TextBox86
        TextboxArray(87) = TextBox87
        TextboxArray(88) = TextBox88
        TextboxArray(89) = TextBox89
        TextboxArray(90) = TextBox90
        TextboxArray(91) = TextBox91
        TextboxArray(92) = TextBox92
        TextboxArray(93) = TextBox93
        TextboxArray(94) = TextBox94
        TextboxArray(95) = TextBox95
        TextboxArray(96) = TextBox96

        'PLC PANEL Valve LED ARRAY
        ValveOnLed(0) = LE0
        ValveOnLed(1) = le1
        ValveOnLed(2) = le2
        ValveOnLed(3) = le3
        ValveOnLed(4) = le4
        ValveOnLed(5) = le5
        ValveOnLed(6) = le6
        ValveOnLed(7) = le7
        ' From slot 8 on, each group of eight lamps comes from non-consecutive label numbers. The
        ' index order here, not the label name, decides which valve a lamp shows, so a relocated
        ' label means changing its line here.
        ValveOnLed(8) = Label41
        ValveOnLed(9) = Label38
        ValveOnLed(10) = Label35
        ValveOnLed(11) = Label32
        ValveOnLed(12) = Label30
        ValveOnLed(13) = Label28
        ValveOnLed(14) = Label26
        ValveOnLed(15) = Label24
        ValveOnLed(16) = Label65
        ValveOnLed(17) = Label62
        ValveOnLed(18) = Label59
        ValveOnLed(19) = Label56
        ValveOnLed(20) = Label54
        ValveOnLed(21) = Label52
        ValveOnLed(22) = Label50
        ValveOnLed(23) = Label48
        ValveOnLed(24) = Label139
        ValveOnLed(25) = Label136
        ValveOnLed(26) = Label133
        ValveOnLed(27) = Label130
        ValveOnLed(28) = Label128
        ValveOnLed(29) = Label126
        ValveOnLed(30) = Label124
        ValveOnLed(31) = Label122
        ValveOnLed(32) = Label115
        ValveOnLed(33) = Label112
        ValveOnLed(34) = Label109
        ValveOnLed(35) = Label106
        ValveOnLed(36) = Label104
        ValveOnLed(37) = Label102
        ValveOnLed(38) = Label100
        ValveOnLed(39) = Label96
        ValveOnLed(40) = Label89
        ValveOnLed(41) = Label86
        ValveOnLed(42) = Label83
        ValveOnLed(43) = Label80
        ValveOnLed(44) = Label78
        ValveOnLed(45) = Label76
        ValveOnLed(46) = Label74
        ValveOnLed(47) = Label72
        ValveOnLed(48) = Label211
        ValveOnLed(49) = Label208
        ValveOnLed(50) = Label205
        ValveOnLed(51) = Label202
        ValveOnLed(52) = Label200
        ValveOnLed(53) = Label198
        ValveOnLed(54) = Label196
        ValveOnLed(55) = Label194
        ValveOnLed(56) = Label187
        ValveOnLed(57) = Label184
        ValveOnLed(58) = Label181
        ValveOnLed(59) = Label178
        ValveOnLed(60) = Label176
        ValveOnLed(61) = Label174
        ValveOnLed(62) = Label172
        ValveOnLed(63) = Label170
        ValveOnLed(64) = Label163
        ValveOnLed(65) = Label160
        ValveOnLed(66) = Label157
        ValveOnLed(67) = Label154
        ValveOnLed(68) = Label152
        ValveOnLed(69) = Label150
        ValveOnLed(70) = Label148
        ValveOnLed(71) = Label146
        ValveOnLed(72) = Label275
        ValveOnLed(73) = Label272
        ValveOnLed(74) = Label269
        ValveOnLed(75) = Label266
        ValveOnLed(76) = Label264
        ValveOnLed(77) = Label262
        ValveOnLed(78) = Label260
        ValveOnLed(79) = Label258
        ValveOnLed(80) = Label251
        ValveOnLed(81) = Label248
        ValveOnLed(82) = Label245
        ValveOnLed(83) = Label242
        ValveOnLed(84) = Label240
        ValveOnLed(85) = Label238
        ValveOnLed(86) = Label236
        ValveOnLed(87) = Label234
        ValveOnLed(88) = Label232
        ValveOnLed(89) = Label230
        ValveOnLed(90) = Label228
        ValveOnLed(91) = Label226
        ValveOnLed(92) = Label224
        ValveOnLed(93) = Label222
        ValveOnLed(94) = Label220
        ValveOnLed(95) = Label218

        'TW ON LINE LED ARRAY
        ValveOnLineLed(0) = Label98
        ValveOnLineLed(1) = Label2
        ValveOnLineLed(2) = Label5
        ValveOnLineLed(3) = Label8
        ValveOnLineLed(4) = Label20
        ValveOnLineLed(5) = Label17
        ValveOnLineLed(6) = Label14
        ValveOnLineLed(7) = Label11
        ValveOnLineLed(8) = Label40
        ValveOnLineLed(9) = Label37
        ValveOnLineLed(10) = Label34
        ValveOnLineLed(11) = Label31
        ValveOnLineLed(12) = Label29
        ValveOnLineLed(13) = Label27
        ValveOnLineLed(14) = Label25
        ValveOnLineLed(15) = Label23
        ValveOnLineLed(16) = Label64
        ValveOnLineLed(17) = Label61
        ValveOnLineLed(18) = Label58
        ValveOnLineLed(19) = Label55
        ValveOnLineLed(20) = Label53
        ValveOnLineLed(21) = Label51
        ValveOnLineLed(22) = Label49
        ValveOnLineLed(23) = Label47
        ValveOnLineLed(24) = Label138
        ValveOnLineLed(25) = Label135
        ValveOnLineLed(26) = Label132
        ValveOnLineLed(27) = Label129
        ValveOnLineLed(28) = Label127
        ValveOnLineLed(29) = Label125
        ValveOnLineLed(30) = Label123
        ValveOnLineLed(31) = Label121
        ValveOnLineLed(32) = Label114
        ValveOnLineLed(33) = Label111
        ValveOnLineLed(34) = Label108
        ValveOnLineLed(35) = Label105
        ValveOnLineLed(36) = Label103
        ValveOnLineLed(37) = Label101
        ValveOnLineLed(38) = Label99
        ValveOnLineLed(39) = Label95
        ValveOnLineLed(40) = Label88
        ValveOnLineLed(41) = Label85
        ValveOnLineLed(42) = Label82
        ValveOnLineLed(43) = Label79
        ValveOnLineLed(44) = Label77
        ValveOnLineLed(45) = Label75
        ValveOnLineLed(46) = Label73
        ValveOnLineLed(47) = Label71
        ValveOnLineLed(48) = Label210
        ValveOnLineLed(49) = Label207
        ValveOnLineLed(50) = Label204
        ValveOnLineLed(51) = Label201
        ValveOnLineLed(52) = Label199
        ValveOnLineLed(53) = Label197
        ValveOnLineLed(54) = Label195
        ValveOnLineLed(55) = Label193
        ValveOnLineLed(56) = Label186
        ValveOnLineLed(57) = Label183
        ValveOnLineLed(58) = Label180
        ValveOnLineLed(59) = Label177
        ValveOnLineLed(60) = Label175
        ValveOnLineLed(61) = Label173
        ValveOnLineLed(62) = Label171
        ValveOnLineLed(63) = Label169
        ValveOnLineLed(64) = Label162
        ValveOnLineLed(65) = Label159
        ValveOnLineLed(66) = Label156
        ValveOnLineLed(67) = Label153
        ValveOnLineLed(68) = Label151
        ValveOnLineLed(69) = Label149
        ValveOnLineLed(70) = Label147
        ValveOnLineLed(71) = Label145
        ValveOnLineLed(72) = Label274
        ValveOnLineLed(73) = Label271
        ValveOnLineLed(74) = Label268
        ValveOnLineLed(75) = Label265
        ValveOnLineLed(76) = Label263
        ValveOnLineLed(77) = Label261
        ValveOnLineLed(78) = Label259
        ValveOnLineLed(79) = Label257
        ValveOnLineLed(80) = Label250
        ValveOnLineLed(81) = Label247
        ValveOnLineLed(82) = Label244
        ValveOnLineLed(83) = Label241
        ValveOnLineLed(84) = Label239
        ValveOnLineLed(85) = Label237
        ValveOnLineLed(86) = Label235
        ValveOnLineLed(87) = Label233
        ValveOnLineLed(88) = Label231
        ValveOnLineLed(89) = Label229
        ValveOnLineLed(90) = Label227
        ValveOnLineLed(91) = Label225
        ValveOnLineLed(92) = Label223
        ValveOnLineLed(93) = Label221
        ValveOnLineLed(94) = Label219
        ValveOnLineLed(95) = Label217

        'Valve Text ARRAY
        ValveText(1) = Label1
        ValveText(2) = Label4
        ValveText(3) = Label7
        ValveText(4) = Label10
        ValveText(5) = Label22
        ValveText(6) = Label19
        ValveText(7) = Label16
        ValveText(8) = Label13
        ValveText(9) = Label42
        ValveText(10) = Label39
        ValveText(11) = Label36
        ValveText(12) = Label33
        ValveText(13) = Label45
        ValveText(14) = Label46
        ValveText(15) = Label44
        ValveText(16) = Label43
        ValveText(17) = Label66
        ValveText(18) = Label63
        ValveText(19) = Label60
        ValveText(20) = Label57
        ValveText(21) = Label69
        ValveText(22) = Label70
        ValveText(23) = Label68
        ValveText(24) = Label67
        ValveText(25) = Label140
        ValveText(26) = Label137
        ValveText(27) = Label134
        ValveText(28) = Label131
        ValveText(29) = Label143
        ValveText(30) = Label144
        ValveText(31) = Label142
        ValveText(32) = Label141
        ValveText(33) = Label116
        ValveText(34) = Label113
        ValveText(35) = Label110
        ValveText(36) = Label107
        ValveText(37) = Label119
        ValveText(38) = Label120
        ValveText(39) = Label118
        ValveText(40) = Label117
        ValveText(41) = Label90
        ValveText(42) = Label87
        ValveText(43) = Label84
        ValveText(44) = Label81
        ValveText(45) = Label93
        ValveText(46) = Label94
        ValveText(47) = Label92
        ValveText(48) = Label91
        ValveText(49) = Label212
        ValveText(50) = Label209
        ValveText(51) = Label206
        ValveText(52) = Label203
        ValveText(53) = Label215
        ValveText(54) = Label216
        ValveText(55) = Label214
        ValveText(56) = Label213
        ValveText(57) = Label188
        ValveText(58) = Label185
        ValveText(59) = Label182
        ValveText(60) = Label179
        ValveText(61) = Label191
        ValveText(62) = Label192
        ValveText(63) = Label190
        ValveText(64) = Label189
        ValveText(65) = Label164
        ValveText(66) = Label161
        ValveText(67) = Label158
        ValveText(68) = Label155
        ValveText(69) = Label167
        ValveText(70) = Label168
        ValveText(71) = Label166
        ValveText(72) = Label165
        ValveText(73) = Label276
        ValveText(74) = Label273
        ValveText(75) = Label270
        ValveText(76) = Label267
        ValveText(77) = Label279
        ValveText(78) = Label280
        ValveText(79) = Label278
        ValveText(80) = Label277
        ValveText(81) = Label252
        ValveText(82) = Label249
        ValveText(83) = Label246
        ValveText(84) = Label243
        ValveText(85) = Label255
        ValveText(86) = Label256
        ValveText(87) = Label254
        ValveText(88) = Label253
        ValveText(89) = Label284
        ValveText(90) = Label283
        ValveText(91) = Label282
        ValveText(92) = Label281
        ValveText(93) = Label287
        ValveText(94) = Label288
        ValveText(95) = Label286
        ValveText(96) = Label285
    End Sub

    ''' <summary>
    ''' Uses the shared field value, which DisplayTwOnline also overwrites. Every box is reset to
    ''' white, then every box whose number equals the edited box's number turns yellow, the edited
    ''' box included. For example, entering 12 in box 3 while box 40 holds 12 paints both yellow. A
    ''' value of 0 clears all highlighting; Val also returns 0 for "00", empty or non-numeric text.
    ''' </summary>
    Private Sub ColorChange(ByVal Number As Integer)
        value = Val(TextboxArray(Number).Text)
        For a As Integer = 1 To 96
            TextboxArray(a).BackColor = Color.White
            If (value > 0) Then
                If (Val(TextboxArray(a).Text) = value) Then    ' compare the current added Value to the values present in the Texboxes
                    TextboxArray(a).BackColor = Color.Yellow           ' if same highlight the duplicate Value of the Textbox
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Sets box a to valve a. Each assignment fires TextChanged, which may copy half-updated boxes
    ''' into the buffer. The explicit UpdateWiringListBuffer after the loop is what leaves the
    ''' buffer holding 1..96. Str adds a leading space, which ReArrangeText then removes.
    ''' </summary>
    Private Sub DefaultBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultBtn.Click
        For a As Integer = 1 To 96
            TextboxArray(a).Text = Str(a)
        Next
        UpdateWiringListBuffer()
        ReArrangeText()
        TextboxArray(1).Focus()
    End Sub

    ''' <summary>
    ''' Every box gets "00", which Val reads as 0. So every buffer entry becomes 0 and ColorChange
    ''' highlights nothing.
    ''' </summary>
    Private Sub ClearBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearBtn.Click
        For a As Integer = 1 To 96
            TextboxArray(a).Text = "00"
        Next
        UpdateWiringListBuffer()
        ReArrangeText()
    End Sub

    ''' <summary>
    ''' LED and LEDOnLine are indexed 1..96, while the lamp arrays are indexed 0..95, so lamp a shows
    ''' valve a + 1.
    ''' </summary>
    Private Sub LEDs()
        ' Any error, for example a lamp array not yet filled, jumps to L0 and leaves the remaining
        ' lamps as they were.
        On Error GoTo L0
        For a As Integer = 0 To 95
            ' Both lamps are greyed first so that a lamp whose flag dropped back to 0 goes dark.
            ' Only a flag of exactly 1 turns a lamp on; any other value leaves it grey.
            ValveOnLed(a).BackColor = Color.LightGray
            ValveOnLineLed(a).BackColor = Color.LightGray
            If (LEDOnLine(a + 1) = 1) Then
                ValveOnLineLed(a).BackColor = Color.Red
            End If
            If LED(a + 1) = 1 Then
                ValveOnLed(a).BackColor = Color.LimeGreen
            End If
        Next
L0:
    End Sub
    ''' <summary>
    ''' Greys every lamp and zeroes LEDOnLine but leaves LED as it is. The next LEDs call therefore
    ''' repaints the ON lamps from LED, while the online lamps stay grey until DisplayTwOnline sets
    ''' LEDOnLine again.
    ''' </summary>
    Private Sub ClearLEDs()
        For a As Integer = 0 To 95
            ValveOnLed(a).BackColor = Color.LightGray
            ValveOnLineLed(a).BackColor = Color.LightGray
        Next
        For a As Integer = 1 To 96
            LEDOnLine(a) = 0
        Next
    End Sub


    Private Sub RefreshTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshTimer.Tick
        ' Polling and repainting happen only while both the Read and Write buttons are enabled.
        ' LEDs paints from LED and LEDOnLine as they stand at this point.
        If (ReadBtn.Enabled And WriteBtn.Enabled) Then
            Main.TwOnLineRequest(5)
            LEDs()
        End If
    End Sub
    ''' <summary>
    ''' Reads a reply buffer by fixed byte offsets. Bytes 6..101 are the ON flags of valves 1..96,
    ''' bytes 102..118 list online valve numbers, 128..135 list fault valve numbers and 136..143
    ''' list predict valve numbers. Listed numbers outside 1..96, including 0, are skipped. Only
    ''' arrays and text colours are set here; the lamps change on the next LEDs call.
    ''' </summary>
    Public Sub DisplayTwOnline(ByVal Buffer() As Byte)
        For a As Integer = 1 To 96
            ' Example: Buffer(6) = 1 gives LED(1) = 1, which LEDs shows on ValveOnLed(0). The
            ' online flags and text colours are reset in the same loop, so valves absent from this
            ' reply lose their marks.
            LED(a) = Buffer(a + 5)
            LEDOnLine(a) = 0
            ValveText(a).ForeColor = Color.Black
        Next

        ' The loop covers 17 bytes, 102 to 118 inclusive. For example, Buffer(110) = 5 sets
        ' LEDOnLine(5), so ValveOnLineLed(4) turns red. Because this runs before On Error, a
        ' buffer shorter than 119 bytes raises the error to the caller and Online is not set.
        For a As Integer = 102 To 102 + 16       ' check for the number of parallel batteries which is available in the TW "ON Line" command
            value = Buffer(a)
            If value < 97 And value > 0 Then
                LEDOnLine(value) = 1
            End If
        Next

        ' From here on, an index error, such as a buffer shorter than 144 bytes, skips to L0. The
        ' remaining colours are then not applied, but Online is still set to 1.
        On Error GoTo L0
        For a As Integer = 128 To 128 + 7    ' TW "ft "status" word were the valve that were marked "fault" by the TW are listed
            value = Buffer(a)
            If value < 97 And value > 0 Then
                ValveText(value).ForeColor = Color.Red
            End If
        Next

        On Error GoTo L0
        ' Runs after the fault list, so a valve named in both lists ends up OrangeRed.
        For a As Integer = 128 + 8 To 128 + 15    ' TW "ft "status" word were the valve that were marked "predict" by the TW are listed
            value = Buffer(a)
            If value < 97 And value > 0 Then
                ValveText(value).ForeColor = Color.OrangeRed
            End If
        Next

L0:
        Online = 1
    End Sub

    ''' <summary>
    ''' Clears the flag that DisplayTwOnline sets.
    ''' </summary>
    Private Sub WiringList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Online = 0
    End Sub
    ''' <summary>
    ''' Refills the boxes from Main.WiringListBuffers and trims the leading space Str adds. It then
    ''' titles the window with the current controller entry and greys the lamps. Once handlers are
    ''' attached, duplicate highlighting runs for each box as it is filled.
    ''' </summary>
    Public Sub UpdateWiringListBox()
        For a As Integer = 1 To 96
            TextboxArray(a).Text = Str(Main.WiringListBuffers(a))
        Next
        ReArrangeText()
        Text = "Wiring List @ " + Main.Controller(Main.Address)
        ClearLEDs()
    End Sub
    ''' <summary>
    ''' Val turns each box into a number. "00", empty or non-numeric text give 0, and text like
    ''' "12a" gives 12, so the buffer can hold a number different from what the box shows.
    ''' </summary>
    Private Sub UpdateWiringListBuffer()
        For a As Integer = 1 To 96
            Main.WiringListBuffers(a) = Val(TextboxArray(a).Text)
        Next
    End Sub

    Private Sub ReadBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadBtn.Click
        Main.ReadWiringlistClick()
    End Sub

    Private Sub WriteBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteBtn.Click
        Main.WriteWiringlistClick()
    End Sub

    ''' <summary>
    ''' Drops the leading space Str leaves, so " 7" shows as "7".
    ''' </summary>
    Private Sub ReArrangeText()
        For a As Integer = 1 To 96
            TextboxArray(a).Text = Trim(TextboxArray(a).Text)
        Next
    End Sub

    ''' <summary>
    ''' AddTextArray must come first because UpdateWiringListBox indexes the arrays. The TextChanged
    ''' handlers are attached only after the first fill, so loading neither highlights duplicates
    ''' nor copies into the buffer. The timer starts last, once every array is ready.
    ''' </summary>
    Private Sub WiringList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddTextArray()
        UpdateWiringListBox()
        For a As Integer = 1 To 96
            AddHandler TextboxArray(a).TextChanged, AddressOf TextboxArray_TextChanged
        Next
        RefreshTimer.Start()
    End Sub

    ''' <summary>
    ''' An edited box is highlighted against the others and the boxes are copied into
    ''' Main.WiringListBuffers. A box whose value already equals its buffer entry (as when
    ''' UpdateWiringListBox fills the boxes one by one) copies nothing, since boxes not yet filled
    ''' would overwrite their entries.
    ''' </summary>
    Private Sub TextboxArray_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' IndexOf finds the box's slot, 1..96 as filled by AddTextArray, which is also its index
        ' in the buffer.
        Dim n As Integer = Array.IndexOf(TextboxArray, sender)
        ColorChange(n)
        If Val(TextboxArray(n).Text) <> Main.WiringListBuffers(n) Then UpdateWiringListBuffer()
    End Sub

    ''' <summary>
    ''' Sets Main.FormNumber to 3 and turns on the read, write and export controls, which FormClosed
    ''' turns off again. The two toolbar tooltips are relabelled for the wiring list.
    ''' </summary>
    Private Sub WiringList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Main.FormNumber = 3
        Main.ReadFromControllerToolStripMenuItem.Enabled = True
        Main.WriteToControllerToolStripMenuItem.Enabled = True
        Main.ToolStripButton7.Enabled = True
        Main.ToolStripButton8.Enabled = True
        Main.ExportMenu.Enabled = True
        Main.ToolStripButton7.ToolTipText = "Read Wiring List"
        Main.ToolStripButton8.ToolTipText = "Write Wiring List"
    End Sub

    ''' <summary>
    ''' Copies every box into Main.WiringListBuffers when focus leaves the form, so at that point
    ''' the buffer matches the boxes.
    ''' </summary>
    Private Sub WiringList_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        UpdateWiringListBuffer()
    End Sub

    ''' <summary>
    ''' Reverses the Activated settings and also unchecks the wiring list menu item. It stops the
    ''' timer so that no further online requests or lamp repaints come from this form.
    ''' </summary>
    Private Sub WiringList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.WiringListToolStripMenuItem.Checked = False
        Main.ReadFromControllerToolStripMenuItem.Enabled = False
        Main.WriteToControllerToolStripMenuItem.Enabled = False
        Main.ToolStripButton7.Enabled = False
        Main.ToolStripButton8.Enabled = False
        Main.ExportMenu.Enabled = False
        RefreshTimer.Stop()
    End Sub

End Class
