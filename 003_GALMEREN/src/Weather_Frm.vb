''' <summary>
''' Edits four rows of settings held in Main.SystemSettings, each row having a name, a station ID, a
''' station password, a group choice and an update interval. On load, the combo boxes are filled
''' first and then every control is set from the settings array, with single letters translated into
''' the texts the combos show. Button1 reverses that mapping, writes the values back into the same
''' array slots and closes the form. Any close, saved or not, unchecks Main.Menu_WifiConfig, so the
''' form and that menu item share state across the two forms.
''' </summary>
Public Class Weather_Frm
    ''' <summary>
    ''' This runs on every close, whether from Button1 or the window's close box. It writes no
    ''' settings, so closing any other way than Button1 leaves Main.SystemSettings unchanged and
    ''' drops the user's edits.
    ''' </summary>
    Private Sub Weather_Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.Menu_WifiConfig.Checked = False
    End Sub

    ''' <summary>
    ''' The lists are filled before Load_Variables so that the texts it assigns match items already
    ''' in each combo box.
    ''' </summary>
    Private Sub Weather_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboLists()
        Load_Variables()
    End Sub
    ''' <summary>
    ''' Each group combo gets the same four entries from SystemSettings(40) to (43), in that order,
    ''' so item positions 0 to 3 correspond to the codes A to D that Load_Variables and
    ''' Save_Variables translate. If one of those settings changes while the form is open, the
    ''' combos keep the old text.
    ''' </summary>
    Private Sub FillComboLists()
        ComboBox_Group1.Items.Add(Main.SystemSettings(40))
        ComboBox_Group1.Items.Add(Main.SystemSettings(41))
        ComboBox_Group1.Items.Add(Main.SystemSettings(42))
        ComboBox_Group1.Items.Add(Main.SystemSettings(43))

        ComboBox_Group2.Items.Add(Main.SystemSettings(40))
        ComboBox_Group2.Items.Add(Main.SystemSettings(41))
        ComboBox_Group2.Items.Add(Main.SystemSettings(42))
        ComboBox_Group2.Items.Add(Main.SystemSettings(43))

        ComboBox_Group3.Items.Add(Main.SystemSettings(40))
        ComboBox_Group3.Items.Add(Main.SystemSettings(41))
        ComboBox_Group3.Items.Add(Main.SystemSettings(42))
        ComboBox_Group3.Items.Add(Main.SystemSettings(43))

        ComboBox_Group4.Items.Add(Main.SystemSettings(40))
        ComboBox_Group4.Items.Add(Main.SystemSettings(41))
        ComboBox_Group4.Items.Add(Main.SystemSettings(42))
        ComboBox_Group4.Items.Add(Main.SystemSettings(43))

        ' These literal texts are also matched word for word in Load_Variables and Save_Variables,
        ' so changing the wording here means changing all three places. Otherwise the stored codes
        ' A to C no longer map to an item.
        ComboBox_UpdateOption1.Items.Add("Every 12 hours")
        ComboBox_UpdateOption1.Items.Add("Every 24 hours")
        ComboBox_UpdateOption1.Items.Add("Every 48 hours")

        ComboBox_UpdateOption2.Items.Add("Every 12 hours")
        ComboBox_UpdateOption2.Items.Add("Every 24 hours")
        ComboBox_UpdateOption2.Items.Add("Every 48 hours")

        ComboBox_UpdateOption3.Items.Add("Every 12 hours")
        ComboBox_UpdateOption3.Items.Add("Every 24 hours")
        ComboBox_UpdateOption3.Items.Add("Every 48 hours")

        ComboBox_UpdateOption4.Items.Add("Every 12 hours")
        ComboBox_UpdateOption4.Items.Add("Every 24 hours")
        ComboBox_UpdateOption4.Items.Add("Every 48 hours")
    End Sub
    ''' <summary>
    ''' The array slots run in blocks of four, one per row: 59–62 names, 63–66 station IDs, 67–70
    ''' passwords, 71–74 group codes and 75–78 update codes.
    ''' </summary>
    Private Sub Load_Variables()
        TextBox_Name1.Text = Main.SystemSettings(59)
        TextBox_Name2.Text = Main.SystemSettings(60)
        TextBox_Name3.Text = Main.SystemSettings(61)
        TextBox_Name4.Text = Main.SystemSettings(62)

        TextBox_StationId1.Text = Main.SystemSettings(63)
        TextBox_StationId2.Text = Main.SystemSettings(64)
        TextBox_StationId3.Text = Main.SystemSettings(65)
        TextBox_StationId4.Text = Main.SystemSettings(66)

        TextBox_StnPassword1.Text = Main.SystemSettings(67)
        TextBox_StnPassword2.Text = Main.SystemSettings(68)
        TextBox_StnPassword3.Text = Main.SystemSettings(69)
        TextBox_StnPassword4.Text = Main.SystemSettings(70)

        ' The stored letter selects which of SystemSettings(40) to (43) is shown. For example, if
        ' slot 71 holds "C", the combo shows the text in slot 42. A letter other than A to D
        ' matches no test and leaves the combo blank.
        If Main.SystemSettings(71) = "A" Then ComboBox_Group1.Text = Main.SystemSettings(40)
        If Main.SystemSettings(71) = "B" Then ComboBox_Group1.Text = Main.SystemSettings(41)
        If Main.SystemSettings(71) = "C" Then ComboBox_Group1.Text = Main.SystemSettings(42)
        If Main.SystemSettings(71) = "D" Then ComboBox_Group1.Text = Main.SystemSettings(43)

        If Main.SystemSettings(72) = "A" Then ComboBox_Group2.Text = Main.SystemSettings(40)
        If Main.SystemSettings(72) = "B" Then ComboBox_Group2.Text = Main.SystemSettings(41)
        If Main.SystemSettings(72) = "C" Then ComboBox_Group2.Text = Main.SystemSettings(42)
        If Main.SystemSettings(72) = "D" Then ComboBox_Group2.Text = Main.SystemSettings(43)

        If Main.SystemSettings(73) = "A" Then ComboBox_Group3.Text = Main.SystemSettings(40)
        If Main.SystemSettings(73) = "B" Then ComboBox_Group3.Text = Main.SystemSettings(41)
        If Main.SystemSettings(73) = "C" Then ComboBox_Group3.Text = Main.SystemSettings(42)
        If Main.SystemSettings(73) = "D" Then ComboBox_Group3.Text = Main.SystemSettings(43)

        If Main.SystemSettings(74) = "A" Then ComboBox_Group4.Text = Main.SystemSettings(40)
        If Main.SystemSettings(74) = "B" Then ComboBox_Group4.Text = Main.SystemSettings(41)
        If Main.SystemSettings(74) = "C" Then ComboBox_Group4.Text = Main.SystemSettings(42)
        If Main.SystemSettings(74) = "D" Then ComboBox_Group4.Text = Main.SystemSettings(43)

        ' The interval code maps A, B and C to 12, 24 and 48 hours. For example, "B" in slot 75
        ' shows "Every 24 hours". Any other value leaves the combo blank.
        If Main.SystemSettings(75) = "A" Then ComboBox_UpdateOption1.Text = "Every 12 hours"
        If Main.SystemSettings(75) = "B" Then ComboBox_UpdateOption1.Text = "Every 24 hours"
        If Main.SystemSettings(75) = "C" Then ComboBox_UpdateOption1.Text = "Every 48 hours"

        If Main.SystemSettings(76) = "A" Then ComboBox_UpdateOption2.Text = "Every 12 hours"
        If Main.SystemSettings(76) = "B" Then ComboBox_UpdateOption2.Text = "Every 24 hours"
        If Main.SystemSettings(76) = "C" Then ComboBox_UpdateOption2.Text = "Every 48 hours"

        If Main.SystemSettings(77) = "A" Then ComboBox_UpdateOption3.Text = "Every 12 hours"
        If Main.SystemSettings(77) = "B" Then ComboBox_UpdateOption3.Text = "Every 24 hours"
        If Main.SystemSettings(77) = "C" Then ComboBox_UpdateOption3.Text = "Every 48 hours"

        If Main.SystemSettings(78) = "A" Then ComboBox_UpdateOption4.Text = "Every 12 hours"
        If Main.SystemSettings(78) = "B" Then ComboBox_UpdateOption4.Text = "Every 24 hours"
        If Main.SystemSettings(78) = "C" Then ComboBox_UpdateOption4.Text = "Every 48 hours"
    End Sub
    ''' <summary>
    ''' Mirrors Load_Variables slot for slot. Text boxes are copied as they stand, so an emptied box
    ''' stores an empty string.
    ''' </summary>
    Private Sub Save_Variables()
        Main.SystemSettings(59) = TextBox_Name1.Text
        Main.SystemSettings(60) = TextBox_Name2.Text
        Main.SystemSettings(61) = TextBox_Name3.Text
        Main.SystemSettings(62) = TextBox_Name4.Text

        Main.SystemSettings(63) = TextBox_StationId1.Text
        Main.SystemSettings(64) = TextBox_StationId2.Text
        Main.SystemSettings(65) = TextBox_StationId3.Text
        Main.SystemSettings(66) = TextBox_StationId4.Text

        Main.SystemSettings(67) = TextBox_StnPassword1.Text
        Main.SystemSettings(68) = TextBox_StnPassword2.Text
        Main.SystemSettings(69) = TextBox_StnPassword3.Text
        Main.SystemSettings(70) = TextBox_StnPassword4.Text

        ' The tests run from A to D and all of them are evaluated. If two of slots 40 to 43 hold
        ' equal text, the later letter wins, so D would overwrite A. If the combo text matches
        ' none of them, for example blank or typed by hand, slot 71 keeps its previous letter.
        If ComboBox_Group1.Text = Main.SystemSettings(40) Then Main.SystemSettings(71) = "A"
        If ComboBox_Group1.Text = Main.SystemSettings(41) Then Main.SystemSettings(71) = "B"
        If ComboBox_Group1.Text = Main.SystemSettings(42) Then Main.SystemSettings(71) = "C"
        If ComboBox_Group1.Text = Main.SystemSettings(43) Then Main.SystemSettings(71) = "D"

        If ComboBox_Group2.Text = Main.SystemSettings(40) Then Main.SystemSettings(72) = "A"
        If ComboBox_Group2.Text = Main.SystemSettings(41) Then Main.SystemSettings(72) = "B"
        If ComboBox_Group2.Text = Main.SystemSettings(42) Then Main.SystemSettings(72) = "C"
        If ComboBox_Group2.Text = Main.SystemSettings(43) Then Main.SystemSettings(72) = "D"

        If ComboBox_Group3.Text = Main.SystemSettings(40) Then Main.SystemSettings(73) = "A"
        If ComboBox_Group3.Text = Main.SystemSettings(41) Then Main.SystemSettings(73) = "B"
        If ComboBox_Group3.Text = Main.SystemSettings(42) Then Main.SystemSettings(73) = "C"
        If ComboBox_Group3.Text = Main.SystemSettings(43) Then Main.SystemSettings(73) = "D"

        If ComboBox_Group4.Text = Main.SystemSettings(40) Then Main.SystemSettings(74) = "A"
        If ComboBox_Group4.Text = Main.SystemSettings(41) Then Main.SystemSettings(74) = "B"
        If ComboBox_Group4.Text = Main.SystemSettings(42) Then Main.SystemSettings(74) = "C"
        If ComboBox_Group4.Text = Main.SystemSettings(43) Then Main.SystemSettings(74) = "D"

        ' As with the groups, a blank or unmatched combo text leaves slot 75 unchanged rather than
        ' clearing it. Example: choosing "Every 48 hours" stores "C".
        If ComboBox_UpdateOption1.Text = "Every 12 hours" Then Main.SystemSettings(75) = "A"
        If ComboBox_UpdateOption1.Text = "Every 24 hours" Then Main.SystemSettings(75) = "B"
        If ComboBox_UpdateOption1.Text = "Every 48 hours" Then Main.SystemSettings(75) = "C"

        If ComboBox_UpdateOption2.Text = "Every 12 hours" Then Main.SystemSettings(76) = "A"
        If ComboBox_UpdateOption2.Text = "Every 24 hours" Then Main.SystemSettings(76) = "B"
        If ComboBox_UpdateOption2.Text = "Every 48 hours" Then Main.SystemSettings(76) = "C"

        If ComboBox_UpdateOption3.Text = "Every 12 hours" Then Main.SystemSettings(77) = "A"
        If ComboBox_UpdateOption3.Text = "Every 24 hours" Then Main.SystemSettings(77) = "B"
        If ComboBox_UpdateOption3.Text = "Every 48 hours" Then Main.SystemSettings(77) = "C"

        If ComboBox_UpdateOption4.Text = "Every 12 hours" Then Main.SystemSettings(78) = "A"
        If ComboBox_UpdateOption4.Text = "Every 24 hours" Then Main.SystemSettings(78) = "B"
        If ComboBox_UpdateOption4.Text = "Every 48 hours" Then Main.SystemSettings(78) = "C"
    End Sub

    ''' <summary>
    ''' Saving comes before Close because the FormClosed handler writes nothing, so this button is
    ''' the only path that puts the edits back into Main.SystemSettings.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Save_Variables()
        Me.Close()
    End Sub
End Class
