' One test per offline job of GALMEREN, each going through Main's handlers and its forms' handlers as
' the program joins them, from the program's own start in a fresh working folder; then the rules
' those jobs rest on where GALMEREN differs from BrineNex.
Imports System.IO
Imports Xunit
Imports GALMEREN.My

''' <summary>
''' Each test builds its own Ui, so the program starts in an empty working folder and every Root
''' path below is relative to it.
''' </summary>
Public Class JobsTests
    Const Root As String = Ui.Root

    <Fact>
    Public Sub FirstStart_TellsOnceAndCreatesFolders()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Assert.Equal({"DRABETRO Software running on first time"}, u.Messages)
            ' The first start creates these folders under Root and a record file for slot 200,
            ' named with a space before the number.
            For Each d In {"map", "LastData", "ControllerNotes", "DB"}
                Assert.True(Directory.Exists(Root & d), d)
            Next
            Assert.True(File.Exists(Root & "DB\Address 200.xml"))
            Assert.Equal("Default", Ui.Fetch(m, "ControllerCombo").Text)
            ' After a restart in the same folder the list still holds only the first start's
            ' message, so the first-start box is not shown again.
            u.Restart()
            Assert.Single(u.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ControllerCombo_SavesOldListsAndLoadsNew()
        Using u As New Ui(MyProject.Forms)
            Directory.CreateDirectory(Root & "LastData")
            ' Two controllers whose other fields are empty; their names fill the combo in file
            ' order.
            File.WriteAllText(Root & "controller.txt", "Alpha;;;;;;;" & vbCrLf & "Beta;;;;;;;" & vbCrLf)
            ' Slot 1's program list is stored as value plus 100, so the last entry " 103" must
            ' load as 3 when Beta is chosen.
            File.WriteAllText(Root & "LastData\ProgramList 1.spl", String.Concat(Enumerable.Repeat(" 100", 5999)) & " 103")
            Dim m As Main = u.Start()
            ' Slot 0's buffers are changed before the switch so that the save and the later reload
            ' can be seen.
            m.ProgramBuffer(5999) = 7
            m.WiringListBuffers(96) = 9
            Dim combo As ComboBox = Ui.Fetch(m, "ControllerCombo")
            combo.DroppedDown = True
            Assert.Equal({"Alpha", "Beta"}, combo.Items.Cast(Of String))
            combo.SelectedIndex = 1
            Assert.Equal(1, m.Address)
            Assert.EndsWith("Address 1", m.ToolStripLabel1.Text)
            Assert.Equal(3, m.ProgramBuffer(5999))
            ' Switching away saves slot 0's wiring list with the same offset, so the 9 at entry 96
            ' is written as " 109".
            Assert.EndsWith(" 109", File.ReadAllText(Root & "LastData\WiringList 0.swl"))
            combo.SelectedIndex = 0
            Assert.Equal(0, m.Address)
            ' Returning to slot 0 brings back the 7 set before the switch, so each slot's lists
            ' are kept apart.
            Assert.Equal(7, m.ProgramBuffer(5999))
        End Using
    End Sub

    <Fact>
    Public Sub AddController_NameIdsAndGroupSavedAndLoadedNextStart()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "AddControllerToolStripMenuItem_Click")
            Dim f = MyProject.Forms.AddController, g = f.DataGridView
            g.Rows(1).Cells(1).Value = "Beta"
            g.Rows(1).Cells(2).Value = "123456"
            g.Rows(1).Cells(3).Value = "0123456789ABCDEF"
            ' The validation handler is called by hand for column 1, row 1, as the grid would
            ' raise it when the user leaves the cell.
            Ui.Call(f, "DataGridView_CellValidated", g, New DataGridViewCellEventArgs(1, 1))
            CType(Ui.Fetch(f, "ComboBox1"), ComboBox).SelectedIndex = 3
            ' Row 1 of the source list is Beta; the group chosen is the fourth (D).
            Ui.Call(f, "DataGridView1_CellContentClick", f.DataGridView1, New DataGridViewCellEventArgs(1, 1))
            Assert.Equal("Beta", f.DataGridView2.Rows(0).Cells(1).Value)
            f.Button1.PerformClick()
            ' Fields are name, password, device ID and four group letters; group D holds A and
            ' group A stays empty in the file.
            Assert.Equal("Beta;123456;0123456789ABCDEF;;;;A;", File.ReadAllLines(Root & "controller.txt")(1))
            Dim combo As ComboBox = Ui.Fetch(m, "ControllerCombo")
            combo.DroppedDown = True
            Assert.Equal({"Default", "Beta"}, combo.Items.Cast(Of String))
            m = u.Restart()
            ' The empty group A field reads back as lowercase a, while group D keeps the
            ' upper-case A.
            Assert.Equal({"Beta", "123456", "0123456789ABCDEF", "a", "A"}, {m.Controller(1), m.DevicePassword(1), m.DeviceID(1), m.GroupA(1), m.GroupD(1)})
        End Using
    End Sub

    <Fact>
    Public Sub SystemSettings_SavedAndLoadedNextStart()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "SettingsToolStripMenuItem_Click")
            Dim f = MyProject.Forms.SystemSettingForm
            f.GroupTextBoxD.Text = "South"
            f.RadioButton3.Checked = True
            f.TextBox_DeviceID.Text = "PC-ONE"
            f.Button1.PerformClick()
            Assert.False(m.SettingsToolStripMenuItem.Checked)
            m = u.Restart()
            ' The three inputs are kept in SystemSettings at 43, 48 and 56; radio button 3 is
            ' stored as "2".
            Assert.Equal({"South", "2", "PC-ONE"}, {m.SystemSettings(43), m.SystemSettings(48), m.SystemSettings(56)})
            ' With setting 48 at "2" the loaded countdown hour lies from 7 to 8; the scan test
            ' sees a reload with the same setting give 8.
            Assert.InRange(m.ControllerRead_Hour, 7, 8)
        End Using
    End Sub

    <Fact>
    Public Sub WeatherStationConfig_SavedAndShownNextStart()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "Menu_WifiConfig_Click")
            Dim f = MyProject.Forms.Weather_Frm
            f.TextBox_Name4.Text = "Hill"
            f.TextBox_StnPassword4.Text = "654321"
            f.ComboBox_Group4.SelectedIndex = 3
            f.ComboBox_UpdateOption4.SelectedIndex = 2
            f.Button1.PerformClick()
            Assert.False(m.Menu_WifiConfig.Checked)
            m = u.Restart()
            Ui.Call(m, "Menu_WifiConfig_Click")
            f = MyProject.Forms.Weather_Frm
            ' Group index 3 comes back as the group name held in SystemSettings(43), and update
            ' option index 2 comes back as "Every 48 hours".
            Assert.Equal({"Hill", "654321", m.SystemSettings(43), "Every 48 hours"}, {f.TextBox_Name4.Text, f.TextBox_StnPassword4.Text, f.ComboBox_Group4.Text, f.ComboBox_UpdateOption4.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Mapping_ClickPlacesPinSavedAndShownNextStart()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "AddMapToolStripMenuItem_Click")
            Dim f = MyProject.Forms.MapEdit, map = f.DRABETROMapp
            ' The expected point is converted from the same pixel before the click, so the test
            ' holds no fixed coordinates.
            Dim p = map.FromLocalToLatLng(30, 40)
            Ui.Call(map, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 30, 40, 0))
            ' The click stores the latitude as text in MapPointerLat(0).
            Assert.Equal(p.Lat.ToString(), m.MapPointerLat(0))
            f.Button3.PerformClick()
            Assert.True(m.ControllerSettingsToolStripMenuItem.Checked)
            m = u.Restart()
            Ui.Call(m, "AddMapToolStripMenuItem_Click")
            ' After the restart the editor shows the pin as the only marker on its last overlay;
            ' nine decimal places allow for the text round trip.
            Dim shown = MyProject.Forms.MapEdit.DRABETROMapp.Overlays.Last().Markers.Single().Position
            Assert.Equal(p.Lat, shown.Lat, 9)
            Assert.Equal(p.Lng, shown.Lng, 9)
        End Using
    End Sub

    <Fact>
    Public Sub ControllersWindow_NoteKeptForNextStart()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            ' The menu handler toggles the window: the first call opens it, and the second closes
            ' it and unticks the item.
            Ui.Call(m, "ControllerSettingsToolStripMenuItem_Click")
            MyProject.Forms.PictureFrm.RichTextBox_note.Text = "pump at gate"
            Ui.Call(m, "ControllerSettingsToolStripMenuItem_Click")
            Assert.False(m.ControllerSettingsToolStripMenuItem.Checked)
            m = u.Restart()
            Ui.Call(m, "ControllerSettingsToolStripMenuItem_Click")
            Assert.Equal("pump at gate", MyProject.Forms.PictureFrm.RichTextBox_note.Text)
        End Using
    End Sub

    ' Program 1: master pump OFF (99), hydrosector on with its first start off (25), hydrosector
    ' starts 1 and 2 on at 3 PM and 8 AM.
    <Fact>
    Public Sub ProgramDialogs_PumpOffAndLoadedHoursKept_TickedStartEditable()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            m.ProgramBuffer(115) = 99 : m.ProgramBuffer(196) = 1 : m.ProgramBuffer(0) = 25
            m.ProgramBuffer(204) = 15 : m.ProgramBuffer(205) = 8 : m.ProgramBuffer(206) = 26 : m.ProgramBuffer(207) = 26
            Ui.Call(m, "ProgramListToolStripMenuItem_Click")
            Dim p = MyProject.Forms.Program
            Ui.Call(p, "HeaderBtn_Click")
            ' The header dialog is not a default instance, so it is found among the open forms;
            ' Single also proves that only one was opened.
            Dim c = Application.OpenForms.OfType(Of calander)().Single()
            Assert.Equal("OFF", c.MasterPumpBox.Text)
            ' OnClick takes one argument, so Ui.Call is given EventArgs.Empty and does not
            ' substitute sender and EventArgs; this raises the click as a user would.
            Ui.Call(c.CheckBox15, "OnClick", EventArgs.Empty)
            Assert.True(c.CheckBox15.Checked And c.htxt1.Enabled And c.mtxt1.Enabled And c.stxt1.Enabled)
            Ui.Call(c, "Button1_Click")
            ' Ticking the first start turns entry 0 from 25 to 0, while the pump's 99 is kept
            ' through OK.
            Assert.Equal({99, 0}, {m.ProgramBuffer(115), m.ProgramBuffer(0)})
            Ui.Call(p, "HydroBtn_Click")
            Dim h = Application.OpenForms.OfType(Of HydroTimeUpdate)().Single()
            ' Hours 15 and 8 are shown on a 12-hour clock with two digits, as "03" and "08".
            Assert.Equal({"03", "08"}, {h.htxt1.Text, h.htxt2.Text})
            h.CheckBox3.Checked = True
            Ui.Call(h, "Button1_Click")
            ' Ticking start 2 turns entry 206 from 26 to 0 and keeps both loaded hours.
            Assert.Equal({15, 8, 0}, {m.ProgramBuffer(204), m.ProgramBuffer(205), m.ProgramBuffer(206)})
        End Using
    End Sub

    <Fact>
    Public Sub WiringList_EditMarksDuplicatesAndSaves()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "WiringListToolStripMenuItem_Click")
            Dim w = MyProject.Forms.WiringList
            ' The default list puts valve n at position n, so 12 already sits at position 12.
            w.DefaultBtn.PerformClick()
            w.TextBox5.Text = "12"
            Assert.Equal(12, m.WiringListBuffers(5))
            ' Entering 12 at position 5 updates the buffer at once and marks both boxes holding 12
            ' yellow; other boxes stay white.
            Assert.Equal({Color.Yellow, Color.Yellow, Color.White}, {w.TextBox5.BackColor, w.TextBox12.BackColor, w.TextBox6.BackColor})
            Ui.Call(m, "SaveToolStripMenuItem_Click")
            Dim text = File.ReadAllText(Root & "LastData\WiringList 0.swl")
            ' Each entry is written as a space and its value plus 100, four characters each: the
            ' first six take 24 characters with 112 at position 5, and entry 96 ends the file as "
            ' 196".
            Assert.Equal(" 101 102 103 104 112 106", text.Substring(0, 24))
            Assert.EndsWith(" 196", text)
        End Using
    End Sub

    <Fact>
    Public Sub ComSettings_SearchThenConnectSavedForNextStart()
        Using u As New Ui(MyProject.Forms)
            Dim a = Path.Combine(u.Folder, "ttyA")
            ' socat links ttyA to ttyAB inside the test folder, giving the program a real
            ' pseudo-terminal to open.
            Dim socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & a & " pty,raw,echo=0,link=" & a & "B") With {.UseShellExecute = False})
            Try
                Dim t = Now.AddSeconds(5)
                While Not File.Exists(a) And Now < t
                    Ui.Pump(20)
                End While
                Dim m As Main = u.Start()
                Ui.Call(m, "OptionsToolStripMenuItem_Click")
                Dim c = MyProject.Forms.comsettings
                ' Button1's search reports no controller, since nothing answers on the other end
                ' of the pair.
                c.Button1.PerformClick()
                Assert.Equal("DRABETRO50 not Connected", u.Messages.Last())
                c.cbbCOMPorts.Text = a
                c.btnConnect.PerformClick()
                Assert.Equal(a & " Connected", u.Messages.Last())
                Assert.True(m.DRABETRO_PORT.CheckPortOpen())
                m = u.Restart()
                ' The port name is saved as SystemSettings(0), and the next start opens that port
                ' again.
                Assert.Equal(a, m.SystemSettings(0))
                Assert.True(m.DRABETRO_PORT.CheckPortOpen())
                ' Stopping inside Try closes the program and its port while socat still runs;
                ' Finally then kills socat even when an assertion fails.
                u.Stop()
            Finally
                socat.Kill()
                socat.WaitForExit()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub WindowsMenu_TileCascadeCloseAll()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "WiringListToolStripMenuItem_Click")
            Ui.Call(m, "SettingsToolStripMenuItem_Click")
            ' Tiling vertically puts the two MDI children side by side: equal tops, different
            ' lefts.
            Ui.Call(m, "TileVerticalToolStripMenuItem_Click")
            Dim k = m.MdiChildren
            Assert.Equal(k(0).Top, k(1).Top)
            Assert.NotEqual(k(0).Left, k(1).Left)
            Ui.Call(m, "CascadeToolStripMenuItem_Click")
            Assert.NotEqual(k(0).Top, k(1).Top)
            Ui.Call(m, "CloseAllToolStripMenuItem_Click")
            ' Close all leaves no MDI child and unticks both menu items.
            Assert.Empty(m.MdiChildren)
            Assert.False(m.WiringListToolStripMenuItem.Checked Or m.SettingsToolStripMenuItem.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub Exit_ClosesAndSaves()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "ExitToolStripMenuItem_Click")
            Assert.True(m.IsDisposed)
            ' Exit disposes the main form and leaves each of these files under Root.
            For Each f In {"controller.txt", "ControllerSettings.ini", "Controllerpositions.ini", "LastData\ProgramList 0.spl", "ControllerNotes\CN 200.txt"}
                Assert.True(File.Exists(Root & f), f)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub DayTimer_NoPortSet_PortSearchAndServerCheckPassQuietly()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            ' With no port set, the day tick must leave the setting empty and the port closed; an
            ' exception raised in it would be collected by Ui and fail the test at Dispose.
            Ui.Call(m, "DayTimer_Tick")
            Assert.True(String.IsNullOrEmpty(m.SystemSettings(0)))
            Assert.False(m.DRABETRO_PORT.CheckPortOpen())
        End Using
    End Sub

End Class

Public Class RulesTests
    Const Root As String = Ui.Root

    <Fact>
    Public Sub ControllerFile_SevenFieldsWithAllFourGroupsRoundTrip()
        Using u As New Ui(MyProject.Forms)
            Directory.CreateDirectory(Root)
            ' Upper and lower case letters are mixed in all four group fields to test that each
            ' field keeps its case.
            Dim lines = {"Alpha;654321;0123456789ABCDEF;A;a;A;a;", "Beta;;;a;A;a;A;"}
            File.WriteAllLines(Root & "controller.txt", lines)
            Dim m As Main = u.Start()
            Assert.Equal({"Alpha", "654321", "0123456789ABCDEF", "A", "a", "A", "a"}, {m.Controller(0), m.DevicePassword(0), m.DeviceID(0), m.GroupA(0), m.GroupB(0), m.GroupC(0), m.GroupD(0)})
            Assert.Equal({"a", "A", "a", "A"}, {m.GroupA(1), m.GroupB(1), m.GroupC(1), m.GroupD(1)})
            Ui.Call(m, "SaveToolStripMenuItem_Click")
            ' Saving without changes must write the first two lines exactly as they were read;
            ' only those two are compared.
            Assert.Equal(lines, File.ReadAllLines(Root & "controller.txt").Take(2))
        End Using
    End Sub

End Class
