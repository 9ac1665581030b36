' Fills the status form's labels from Main.ProgramStatusBuffer, a flat array that holds eight
' programs' settings in fixed index blocks. UpdateControls reads each block and writes text into
' the label arrays and the numbered labels. It gives a burlywood background to labels whose values
' are zero. binaryConverter turns one calendar byte into a string of day letters. A local flag per
' program records whether the program has a start time at or below hour 23 and a nonzero total,
' and flagged programs get a green PrgLabel at the end. The buffer must already be filled before
' UpdateControls runs, because the method only reads it.
Partial Public Class StatusFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every status label from the buffer in one pass. The program index y (0 to 7) picks
    ''' the buffer slot in each per-program block, for example block base + y, or 4 * y + x for
    ''' start times.
    ''' </summary>
    Sub UpdateControls()
        Dim Slot As Integer = 0, StartHour As Integer
        Dim tempString As String = ""
        ' Background used to mark totals, calendars and percentages whose buffer values are all
        ' zero.
        Dim ZeroBack As Drawing.Color = Drawing.Color.BurlyWood
        ' Per-program flag, indexed 0 to 7, that decides the green PrgLabel at the end. It is set
        ' by a valid start time and cleared again by an all-zero total.
        Dim IrriCheck(8) As Boolean

        For k = 0 To 7
            IrriCheck(0) = False
        Next

        ' Each program owns four consecutive start slots, so Slot = 4 * y + x. For example,
        ' program 2's third start is slot 10 and StartTimeLabel(10).
        For y = 0 To 7
            For x = 0 To 3
                ' Buffer 0 to 31 holds the first field of each start time. Buffer 32 to 63 holds
                ' the second field and 64 to 95 the third, each at the same slot offset.
                StartHour = Main.ProgramStatusBuffer(Slot)
                ' A stored hour of 0 is shown as 12, so a start at hour 0, minute 30 reads
                ' "12:30:00".
                If StartHour = 0 Then
                    StartHour = 12
                End If

                ' Any hour above 23 marks the slot as unused. It shows dashes and does not count
                ' as a start for the program.
                If StartHour > 23 Then
                    tempString = "-:-:-"
                Else
                    ' Each field is padded to two digits, so 7, 5 and 0 become "07:05:00". Only a
                    ' slot that reaches this branch sets the program's flag.
                    tempString = StartHour.ToString("00") & ":" & Main.ProgramStatusBuffer(32 + Slot).ToString("00") _
                        & ":" & Main.ProgramStatusBuffer(64 + Slot).ToString("00")
                    IrriCheck(y) = True
                End If
                ' StartTimeLabel is indexed by the same Slot counter, so the label array must hold
                ' at least 32 entries in program-major order.
                StartTimeLabel(Slot).Text = tempString

                Slot = Slot + 1
            Next
        Next

        ' Buffer 200 to 207 each hold a marker that must equal its program number, 1 to 8. For
        ' example, buffer 203 must be 4. When it matches, all four start labels of that program
        ' are overwritten with "HydroSector", after the time text was already written.
        If Main.ProgramStatusBuffer(200) = 1 Then
            StartTimeLabel(0).Text = "HydroSector" : StartTimeLabel(1).Text = "HydroSector" : StartTimeLabel(2).Text = "HydroSector" : StartTimeLabel(3).Text = "HydroSector"
        End If
        If Main.ProgramStatusBuffer(201) = 2 Then
            StartTimeLabel(4).Text = "HydroSector" : StartTimeLabel(5).Text = "HydroSector" : StartTimeLabel(6).Text = "HydroSector" : StartTimeLabel(7).Text = "HydroSector"
        End If
        If Main.ProgramStatusBuffer(202) = 3 Then
            StartTimeLabel(8).Text = "HydroSector" : StartTimeLabel(9).Text = "HydroSector" : StartTimeLabel(10).Text = "HydroSector" : StartTimeLabel(11).Text = "HydroSector"
        End If
        If Main.ProgramStatusBuffer(203) = 4 Then
            StartTimeLabel(12).Text = "HydroSector" : StartTimeLabel(13).Text = "HydroSector" : StartTimeLabel(14).Text = "HydroSector" : StartTimeLabel(15).Text = "HydroSector"
        End If
        If Main.ProgramStatusBuffer(204) = 5 Then
            StartTimeLabel(16).Text = "HydroSector" : StartTimeLabel(17).Text = "HydroSector" : StartTimeLabel(18).Text = "HydroSector" : StartTimeLabel(19).Text = "HydroSector"
        End If
        If Main.ProgramStatusBuffer(205) = 6 Then
            StartTimeLabel(20).Text = "HydroSector" : StartTimeLabel(21).Text = "HydroSector" : StartTimeLabel(22).Text = "HydroSector" : StartTimeLabel(23).Text = "HydroSector"
        End If
        If Main.ProgramStatusBuffer(206) = 7 Then
            StartTimeLabel(24).Text = "HydroSector" : StartTimeLabel(25).Text = "HydroSector" : StartTimeLabel(26).Text = "HydroSector" : StartTimeLabel(27).Text = "HydroSector"
        End If
        If Main.ProgramStatusBuffer(207) = 8 Then
            StartTimeLabel(28).Text = "HydroSector" : StartTimeLabel(29).Text = "HydroSector" : StartTimeLabel(30).Text = "HydroSector" : StartTimeLabel(31).Text = "HydroSector"
        End If

        ' Totals sit in three blocks of eight: buffer 96 + y, 104 + y and 112 + y. These form the
        ' first, second and third fields of program y's total.
        For y = 0 To 7
            tempString = "Total " & Main.ProgramStatusBuffer(96 + y).ToString("00") & ":" & Main.ProgramStatusBuffer(104 + y).ToString("00") _
                        & ":" & Main.ProgramStatusBuffer(112 + y).ToString("00")
            TotalTimeLabel(y).Text = tempString
            ' The total label goes back to white on every call, so a program whose total becomes
            ' nonzero loses the zero tint.
            TotalTimeLabel(y).BackColor = Drawing.Color.White
            ' An all-zero total cancels any start time found earlier, so that program's PrgLabel
            ' is not turned green.
            If Main.ProgramStatusBuffer(96 + y) = 0 And Main.ProgramStatusBuffer(104 + y) = 0 And Main.ProgramStatusBuffer(112 + y) = 0 Then
                IrriCheck(y) = False
                TotalTimeLabel(y).BackColor = ZeroBack
            End If
        Next


        ' Each calendar label joins two day-mask bytes for the same program. Buffer 120 + y gives
        ' the first half and 128 + y the second, each decoded by binaryConverter.
        CalendarLabel_1.Text = binaryConverter(Main.ProgramStatusBuffer(120)) + binaryConverter(Main.ProgramStatusBuffer(128))
        CalendarLabel_2.Text = binaryConverter(Main.ProgramStatusBuffer(121)) + binaryConverter(Main.ProgramStatusBuffer(129))
        CalendarLabel_3.Text = binaryConverter(Main.ProgramStatusBuffer(122)) + binaryConverter(Main.ProgramStatusBuffer(130))
        CalendarLabel_4.Text = binaryConverter(Main.ProgramStatusBuffer(123)) + binaryConverter(Main.ProgramStatusBuffer(131))
        CalendarLabel_5.Text = binaryConverter(Main.ProgramStatusBuffer(124)) + binaryConverter(Main.ProgramStatusBuffer(132))
        CalendarLabel_6.Text = binaryConverter(Main.ProgramStatusBuffer(125)) + binaryConverter(Main.ProgramStatusBuffer(133))
        CalendarLabel_7.Text = binaryConverter(Main.ProgramStatusBuffer(126)) + binaryConverter(Main.ProgramStatusBuffer(134))
        CalendarLabel_8.Text = binaryConverter(Main.ProgramStatusBuffer(127)) + binaryConverter(Main.ProgramStatusBuffer(135))

        ' The zero tint is applied only when both day-mask bytes of the program are 0. The
        ' background is not set back to another colour here.
        If Main.ProgramStatusBuffer(120) = 0 And Main.ProgramStatusBuffer(128) = 0 Then CalendarLabel_1.BackColor = ZeroBack
        If Main.ProgramStatusBuffer(121) = 0 And Main.ProgramStatusBuffer(129) = 0 Then CalendarLabel_2.BackColor = ZeroBack
        If Main.ProgramStatusBuffer(122) = 0 And Main.ProgramStatusBuffer(130) = 0 Then CalendarLabel_3.BackColor = ZeroBack
        If Main.ProgramStatusBuffer(123) = 0 And Main.ProgramStatusBuffer(131) = 0 Then CalendarLabel_4.BackColor = ZeroBack
        If Main.ProgramStatusBuffer(124) = 0 And Main.ProgramStatusBuffer(132) = 0 Then CalendarLabel_5.BackColor = ZeroBack
        If Main.ProgramStatusBuffer(125) = 0 And Main.ProgramStatusBuffer(133) = 0 Then CalendarLabel_6.BackColor = ZeroBack
        If Main.ProgramStatusBuffer(126) = 0 And Main.ProgramStatusBuffer(134) = 0 Then CalendarLabel_7.BackColor = ZeroBack
        If Main.ProgramStatusBuffer(127) = 0 And Main.ProgramStatusBuffer(135) = 0 Then CalendarLabel_8.BackColor = ZeroBack

        'days labels
        tempString = ""
        ' Buffer 136 to 143 hold one day-mode code per program: 1 is Odd, 2 is Even and 3 is
        ' Cyclic. Any other value leaves the days label empty.
        If Main.ProgramStatusBuffer(136) = 1 Then tempString = "Odd"
        If Main.ProgramStatusBuffer(136) = 2 Then tempString = "Even"
        If Main.ProgramStatusBuffer(136) = 3 Then tempString = "Cyclic"
        DaysLabel_1.Text = tempString

        tempString = ""
        If Main.ProgramStatusBuffer(137) = 1 Then tempString = "Odd"
        If Main.ProgramStatusBuffer(137) = 2 Then tempString = "Even"
        If Main.ProgramStatusBuffer(137) = 3 Then tempString = "Cyclic"
        DaysLabel_2.Text = tempString

        tempString = ""
        If Main.ProgramStatusBuffer(138) = 1 Then tempString = "Odd"
        If Main.ProgramStatusBuffer(138) = 2 Then tempString = "Even"
        If Main.ProgramStatusBuffer(138) = 3 Then tempString = "Cyclic"
        DaysLabel_3.Text = tempString

        tempString = ""
        If Main.ProgramStatusBuffer(139) = 1 Then tempString = "Odd"
        If Main.ProgramStatusBuffer(139) = 2 Then tempString = "Even"
        If Main.ProgramStatusBuffer(139) = 3 Then tempString = "Cyclic"
        DaysLabel_4.Text = tempString

        tempString = ""
        If Main.ProgramStatusBuffer(140) = 1 Then tempString = "Odd"
        If Main.ProgramStatusBuffer(140) = 2 Then tempString = "Even"
        If Main.ProgramStatusBuffer(140) = 3 Then tempString = "Cyclic"
        DaysLabel_5.Text = tempString

        tempString = ""
        If Main.ProgramStatusBuffer(141) = 1 Then tempString = "Odd"
        If Main.ProgramStatusBuffer(141) = 2 Then tempString = "Even"
        If Main.ProgramStatusBuffer(141) = 3 Then tempString = "Cyclic"
        DaysLabel_6.Text = tempString

        tempString = ""
        If Main.ProgramStatusBuffer(142) = 1 Then tempString = "Odd"
        If Main.ProgramStatusBuffer(142) = 2 Then tempString = "Even"
        If Main.ProgramStatusBuffer(142) = 3 Then tempString = "Cyclic"
        DaysLabel_7.Text = tempString

        tempString = ""
        If Main.ProgramStatusBuffer(143) = 1 Then tempString = "Odd"
        If Main.ProgramStatusBuffer(143) = 2 Then tempString = "Even"
        If Main.ProgramStatusBuffer(143) = 3 Then tempString = "Cyclic"
        DaysLabel_8.Text = tempString

        'pause labels
        If Main.ProgramStatusBuffer(176) = 1 Then
            ' Buffer 176 to 183 hold a pause flag per program. Only the value 1 shows "Pause" on
            ' yellow; any other value just clears the text and keeps the current background.
            pauseLabel_1.Text = "Pause" : pauseLabel_1.BackColor = Drawing.Color.Yellow
        Else
            pauseLabel_1.Text = ""
        End If

        If Main.ProgramStatusBuffer(177) = 1 Then
            pauseLabel_2.Text = "Pause" : pauseLabel_2.BackColor = Drawing.Color.Yellow
        Else
            pauseLabel_2.Text = ""
        End If

        If Main.ProgramStatusBuffer(178) = 1 Then
            pauseLabel_3.Text = "Pause" : pauseLabel_3.BackColor = Drawing.Color.Yellow
        Else
            pauseLabel_3.Text = ""
        End If

        If Main.ProgramStatusBuffer(179) = 1 Then
            pauseLabel_4.Text = "Pause" : pauseLabel_4.BackColor = Drawing.Color.Yellow
        Else
            pauseLabel_4.Text = ""
        End If

        If Main.ProgramStatusBuffer(180) = 1 Then
            pauseLabel_5.Text = "Pause" : pauseLabel_5.BackColor = Drawing.Color.Yellow
        Else
            pauseLabel_5.Text = ""
        End If

        If Main.ProgramStatusBuffer(181) = 1 Then
            pauseLabel_6.Text = "Pause" : pauseLabel_6.BackColor = Drawing.Color.Yellow
        Else
            pauseLabel_6.Text = ""
        End If

        If Main.ProgramStatusBuffer(182) = 1 Then
            pauseLabel_7.Text = "Pause" : pauseLabel_7.BackColor = Drawing.Color.Yellow
        Else
            pauseLabel_7.Text = ""
        End If

        If Main.ProgramStatusBuffer(183) = 1 Then
            pauseLabel_8.Text = "Pause" : pauseLabel_8.BackColor = Drawing.Color.Yellow
        Else
            pauseLabel_8.Text = ""
        End If

        'rain labels
        If Main.ProgramStatusBuffer(184) = 1 Then
            ' Buffer 184 to 191 hold the rain flag per program. A value of 1 shows "Rain-Off" on
            ' red, and any other value only clears the text.
            rainLabel_1.Text = "Rain-Off" : rainLabel_1.BackColor = Drawing.Color.Red
        Else
            rainLabel_1.Text = ""
        End If

        If Main.ProgramStatusBuffer(185) = 1 Then
            rainLabel_2.Text = "Rain-Off" : rainLabel_2.BackColor = Drawing.Color.Red
        Else
            rainLabel_2.Text = ""
        End If

        If Main.ProgramStatusBuffer(186) = 1 Then
            rainLabel_3.Text = "Rain-Off" : rainLabel_3.BackColor = Drawing.Color.Red
        Else
            rainLabel_3.Text = ""
        End If

        If Main.ProgramStatusBuffer(187) = 1 Then
            rainLabel_4.Text = "Rain-Off" : rainLabel_4.BackColor = Drawing.Color.Red
        Else
            rainLabel_4.Text = ""
        End If

        If Main.ProgramStatusBuffer(188) = 1 Then
            rainLabel_5.Text = "Rain-Off" : rainLabel_5.BackColor = Drawing.Color.Red
        Else
            rainLabel_5.Text = ""
        End If

        If Main.ProgramStatusBuffer(189) = 1 Then
            rainLabel_6.Text = "Rain-Off" : rainLabel_6.BackColor = Drawing.Color.Red
        Else
            rainLabel_6.Text = ""
        End If

        If Main.ProgramStatusBuffer(190) = 1 Then
            rainLabel_7.Text = "Rain-Off" : rainLabel_7.BackColor = Drawing.Color.Red
        Else
            rainLabel_7.Text = ""
        End If

        If Main.ProgramStatusBuffer(191) = 1 Then
            rainLabel_8.Text = "Rain-Off" : rainLabel_8.BackColor = Drawing.Color.Red
        Else
            rainLabel_8.Text = ""
        End If

        ' Buffer 168 to 175 choose the option text: 1 gives "Loop Prog." and every other value
        ' gives "Normal Prog.".
        If Main.ProgramStatusBuffer(168) = 1 Then
            optinoLabel_1.Text = "Loop Prog."
        Else
            optinoLabel_1.Text = "Normal Prog."
        End If

        If Main.ProgramStatusBuffer(169) = 1 Then
            optinoLabel_2.Text = "Loop Prog."
        Else
            optinoLabel_2.Text = "Normal Prog."
        End If

        If Main.ProgramStatusBuffer(170) = 1 Then
            optinoLabel_3.Text = "Loop Prog."
        Else
            optinoLabel_3.Text = "Normal Prog."
        End If

        If Main.ProgramStatusBuffer(171) = 1 Then
            optinoLabel_4.Text = "Loop Prog."
        Else
            optinoLabel_4.Text = "Normal Prog."
        End If

        If Main.ProgramStatusBuffer(172) = 1 Then
            optinoLabel_5.Text = "Loop Prog."
        Else
            optinoLabel_5.Text = "Normal Prog."
        End If

        If Main.ProgramStatusBuffer(173) = 1 Then
            optinoLabel_6.Text = "Loop Prog."
        Else
            optinoLabel_6.Text = "Normal Prog."
        End If

        If Main.ProgramStatusBuffer(174) = 1 Then
            optinoLabel_7.Text = "Loop Prog."
        Else
            optinoLabel_7.Text = "Normal Prog."
        End If

        If Main.ProgramStatusBuffer(175) = 1 Then
            optinoLabel_8.Text = "Loop Prog."
        Else
            optinoLabel_8.Text = "Normal Prog."
        End If


        'percentage labels
        percentageLabel_1.Text = Main.ProgramStatusBuffer(144).ToString("000") & " %"
        ' Percentages come from buffer 144 to 151, padded to three digits, so 5 shows as "005 %"
        ' and 120 as "120 %".
        percentageLabel_2.Text = Main.ProgramStatusBuffer(145).ToString("000") & " %"
        percentageLabel_3.Text = Main.ProgramStatusBuffer(146).ToString("000") & " %"
        percentageLabel_4.Text = Main.ProgramStatusBuffer(147).ToString("000") & " %"
        percentageLabel_5.Text = Main.ProgramStatusBuffer(148).ToString("000") & " %"
        percentageLabel_6.Text = Main.ProgramStatusBuffer(149).ToString("000") & " %"
        percentageLabel_7.Text = Main.ProgramStatusBuffer(150).ToString("000") & " %"
        percentageLabel_8.Text = Main.ProgramStatusBuffer(151).ToString("000") & " %"


        ' Zero percentages get the zero tint. Nonzero values leave the background as it was.
        If Main.ProgramStatusBuffer(144) = 0 Then
            percentageLabel_1.BackColor = ZeroBack
        End If
        If Main.ProgramStatusBuffer(145) = 0 Then
            percentageLabel_2.BackColor = ZeroBack
        End If
        If Main.ProgramStatusBuffer(146) = 0 Then
            percentageLabel_3.BackColor = ZeroBack
        End If
        If Main.ProgramStatusBuffer(147) = 0 Then
            percentageLabel_4.BackColor = ZeroBack
        End If
        If Main.ProgramStatusBuffer(148) = 0 Then
            percentageLabel_5.BackColor = ZeroBack
        End If
        If Main.ProgramStatusBuffer(149) = 0 Then
            percentageLabel_6.BackColor = ZeroBack
        End If
        If Main.ProgramStatusBuffer(150) = 0 Then
            percentageLabel_7.BackColor = ZeroBack
        End If
        If Main.ProgramStatusBuffer(151) = 0 Then
            percentageLabel_8.BackColor = ZeroBack
        End If


        'mp labels
        mpLabel_1.Text = "M:" & Main.ProgramStatusBuffer(152).ToString("00")
        ' Buffer 152 to 159 feed the "M:" labels with two-digit padding, so 3 shows as "M:03".
        mpLabel_2.Text = "M:" & Main.ProgramStatusBuffer(153).ToString("00")
        mpLabel_3.Text = "M:" & Main.ProgramStatusBuffer(154).ToString("00")
        mpLabel_4.Text = "M:" & Main.ProgramStatusBuffer(155).ToString("00")
        mpLabel_5.Text = "M:" & Main.ProgramStatusBuffer(156).ToString("00")
        mpLabel_6.Text = "M:" & Main.ProgramStatusBuffer(157).ToString("00")
        mpLabel_7.Text = "M:" & Main.ProgramStatusBuffer(158).ToString("00")
        mpLabel_8.Text = "M:" & Main.ProgramStatusBuffer(159).ToString("00")

        'ap labels ###############################################################################################
        apLabel_1.Text = "A:" & Main.ProgramStatusBuffer(160).ToString("00")
        ' Buffer 160 to 167 feed the "A:" labels in the same two-digit form.
        apLabel_2.Text = "A:" & Main.ProgramStatusBuffer(161).ToString("00")
        apLabel_3.Text = "A:" & Main.ProgramStatusBuffer(162).ToString("00")
        apLabel_4.Text = "A:" & Main.ProgramStatusBuffer(163).ToString("00")
        apLabel_5.Text = "A:" & Main.ProgramStatusBuffer(164).ToString("00")
        apLabel_6.Text = "A:" & Main.ProgramStatusBuffer(165).ToString("00")
        apLabel_7.Text = "A:" & Main.ProgramStatusBuffer(166).ToString("00")
        apLabel_8.Text = "A:" & Main.ProgramStatusBuffer(167).ToString("00")


        ' Runs after the start-time and total passes, so green marks only programs with at least
        ' one start at or below hour 23 and a nonzero total. Unflagged programs keep their current
        ' background.
        For k = 0 To 7
            If IrriCheck(k) = True Then PrgLabel(k).BackColor = Drawing.Color.Green
        Next

    End Sub

    ''' <summary>
    ''' Decodes one day-mask byte into seven positions, one for each day letter S M T W T F S. A set
    ''' bit gives the letter and a clear bit gives "- ".
    ''' </summary>
    Private Function binaryConverter(ByVal data As Byte) As String
        Dim DayString, tempBinary As String

        ' Adding 128 to a value below 128 gives an eight-digit binary string with a leading 1.
        ' Character positions 8 down to 2 then line up with bits 0 to 6. For example, 5 becomes
        ' 133, which is "10000101".
        tempBinary = Convert.ToString(data + 128, 2)

        DayString = ""
        ' Position 8 is bit 0, which maps to the first S. Each later check moves one bit higher
        ' and one day further.
        If Mid(tempBinary, 8, 1) = "1" Then
            DayString = DayString & "S"
        Else
            DayString = DayString & "- "
        End If

        If Mid(tempBinary, 7, 1) = "1" Then
            DayString = DayString & "M"
        Else
            DayString = DayString & "- "
        End If

        If Mid(tempBinary, 6, 1) = "1" Then
            DayString = DayString & "T"
        Else
            DayString = DayString & "- "
        End If

        If Mid(tempBinary, 5, 1) = "1" Then
            DayString = DayString & "W"
        Else
            DayString = DayString & "- "
        End If

        If Mid(tempBinary, 4, 1) = "1" Then
            DayString = DayString & "T"
        Else
            DayString = DayString & "- "
        End If

        If Mid(tempBinary, 3, 1) = "1" Then
            DayString = DayString & "F"
        Else
            DayString = DayString & "- "
        End If

        ' The last day adds a trailing space either way, so the two halves joined by
        ' UpdateControls stay apart. Tracing data = 5 gives "S- T- - - -  ".
        If Mid(tempBinary, 2, 1) = "1" Then
            DayString = DayString & "S "
        Else
            DayString = DayString & "-  "
        End If

        ' The result is assigned through the function name rather than a Return statement.
        binaryConverter = DayString

    End Function

    Private Sub StatusFrm_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus
    End Sub
End Class
