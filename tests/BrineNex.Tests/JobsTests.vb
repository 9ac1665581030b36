' One test per offline job of BrineNex, each going through Main's handlers and its forms' handlers
' as the program joins them, from the program's own start in a fresh working folder.
Imports System.IO
Imports Xunit
Imports BrineNex.My

''' <summary>
''' xUnit runs classes of one collection one after another, never in parallel; each class here
''' shares the Root working folder and the MyProject.Forms instances, so all of them must stay in
''' the "BrineNex" collection.
''' </summary>
<Collection("BrineNex")>
Public Class JobsTests
    ''' <summary>
    ''' Root is joined to relative names by plain concatenation, as in Root &amp; "DB\Address
    ''' 200.xml", so it has to end in a path separator.
    ''' </summary>
    Const Root As String = Ui.Root

    <Fact>
    Public Sub FirstStart_TellsOnceAndCreatesFolders()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Assert.Single(u.Messages)
            Assert.Contains("running on first time", u.Messages(0))
            ' The folder name is passed as the assertion message, so a failure names the folder
            ' that was not created.
            For Each d In {"map", "LastData", "Image", "ControllerNotes", "DB", "Password"}
                Assert.True(Directory.Exists(Root & d), d)
            Next
            Assert.True(File.Exists(Root & "DB\Address 200.xml"))
            Assert.True(File.Exists(Root & "DB\Refferance 200.xml"))
            ' With no controller list in the fresh folder, controller 0 is named "Default".
            Assert.Equal("Default", m.Controller(0))
            ' The second start runs over the folders and files the first start made, and the
            ' message count is checked again against that state.
            u.Restart()
            Assert.Single(u.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ControllerCombo_SavesOldListsAndLoadsNew()
        Using u As New Ui(MyProject.Forms)
            File.WriteAllText(Root & "controller.txt", "Alpha;;;;;;;" & vbCrLf & String.Concat(Enumerable.Repeat(vbCrLf, 4)) & "Echo;;;;;;;" & vbCrLf)
            ' There are 96 space-led fields, and the program subtracts 100 from each on load, so "
            ' 142" becomes 42 and " 100" becomes 0.
            File.WriteAllText(Root & "LastData\WiringList 5.swl", " 142" & String.Concat(Enumerable.Repeat(" 100", 95)))
            Dim m As Main = u.Start()
            ' This marks controller 0's buffer so the test can see it written out on the switch
            ' and read back on the return.
            m.WiringListBuffers(1) = 9
            Dim combo As ComboBox = Ui.Fetch(m, "ControllerCombo")
            ' Items are read only after the drop-down opens, so the list checked is the one the
            ' program holds for the open combo.
            combo.DroppedDown = True
            Assert.Equal({"Alpha", "Echo"}, combo.Items.Cast(Of String))
            combo.SelectedIndex = 1
            Assert.Equal(5, m.Address)
            Assert.Equal(42, m.WiringListBuffers(1))
            ' Leaving controller 0 saved its buffer with the same +100 offset: entry 1 = 9 is
            ' written as " 109", and the empty entry 2 as " 100".
            Assert.StartsWith(" 109 100", File.ReadAllText(Root & "LastData\WiringList 0.swl"))
            combo.SelectedIndex = 0
            Assert.Equal(0, m.Address)
            ' Returning to index 0 sets Address back to 0 and brings entry 1 back as 9.
            Assert.Equal(9, m.WiringListBuffers(1))
        End Using
    End Sub

    <Fact>
    Public Sub AddController_NamesIdsGroupsSavedAndLoadedNextStart()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "AddControllerToolStripMenuItem_Click")
            Dim f = MyProject.Forms.AddController, g = f.DataGridView
            g.Rows(1).Cells(1).Value = "Beta"
            ' Column 2 holds the device password and column 3 the device ID, as the read-back in
            ' the last assertion maps them.
            g.Rows(1).Cells(2).Value = "123456"
            g.Rows(1).Cells(3).Value = "0123456789ABCDEF"
            ' Setting Value from code raises no CellValidated event, so the handler is called by
            ' hand for column 1, row 1.
            Ui.Call(f, "DataGridView_CellValidated", g, New DataGridViewCellEventArgs(1, 1))
            ' Row 1 of the source list is Beta; the group chosen is the first (A).
            Ui.Call(f, "DataGridView1_CellContentClick", f.DataGridView1, New DataGridViewCellEventArgs(1, 1))
            Assert.Equal("Beta", f.DataGridView2.Rows(0).Cells(1).Value)
            f.Button1.PerformClick()
            ' The line has eight ;-separated fields (name, password, ID, group and four empty
            ' ones), the same width as the hand-written "Alpha;;;;;;;" lines.
            Assert.Equal("Beta;123456;0123456789ABCDEF;A;;;;", File.ReadAllLines(Root & "controller.txt")(1))
            Dim combo As ComboBox = Ui.Fetch(m, "ControllerCombo")
            combo.DroppedDown = True
            Assert.Equal({"Default", "Beta"}, combo.Items.Cast(Of String))
            m = u.Restart()
            ' These values are read after the restart, so they come from controller.txt; GroupB
            ' comes back as "a" even though the saved line holds only "A".
            Assert.Equal({"Beta", "123456", "0123456789ABCDEF", "A", "a"}, {m.Controller(1), m.DevicePassword(1), m.DeviceID(1), m.GroupA(1), m.GroupB(1)})
        End Using
    End Sub

    <Fact>
    Public Sub SystemSettings_SavedAndLoadedNextStart()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            ' &H100 is the Windows WM_KEYDOWN message, and the key data carries Ctrl+Alt+S.
            Ui.Call(m, "ProcessCmdKey", Message.Create(m.Handle, &H100, IntPtr.Zero, IntPtr.Zero), Keys.Control Or Keys.Alt Or Keys.S) ' its own shortcut, not Save's
            ' The menu item stays checked while SystemSettingForm is open; Button1 closes the form
            ' and clears the check.
            Assert.True(m.SettingsToolStripMenuItem.Checked)
            Dim f = MyProject.Forms.SystemSettingForm
            f.GroupTextBoxA.Text = "North"
            f.RadioButton3.Checked = True
            f.TextBox_DeviceID.Text = "PC-ONE"
            f.Button1.PerformClick()
            Assert.False(m.SettingsToolStripMenuItem.Checked)
            m = u.Restart()
            ' Slot 40 keeps group A's name, slot 48 the radio choice (RadioButton3 is saved as
            ' "2") and slot 56 the device ID.
            Assert.Equal({"North", "2", "PC-ONE"}, {m.SystemSettings(40), m.SystemSettings(48), m.SystemSettings(56)})
            Assert.InRange(m.ControllerRead_Hour, 7, 8)
        End Using
    End Sub

    <Fact>
    Public Sub WeatherStationConfig_SavedAndShownNextStart()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "Menu_WifiConfig_Click")
            Dim f = MyProject.Forms.Weather_Frm
            f.TextBox_Name1.Text = "Hill"
            f.TextBox_StationId1.Text = "S1"
            ' Index 1 picks the second group, which after the restart reads back as
            ' SystemSettings(41), the slot after group A's 40.
            f.ComboBox_Group1.SelectedIndex = 1
            ' Update option index 1 shows as "Every 24 hours" when the form opens again.
            f.ComboBox_UpdateOption1.SelectedIndex = 1
            f.Button1.PerformClick()
            Assert.False(m.Menu_WifiConfig.Checked)
            m = u.Restart()
            Ui.Call(m, "Menu_WifiConfig_Click")
            f = MyProject.Forms.Weather_Frm
            Assert.Equal({"Hill", "S1", m.SystemSettings(41), "Every 24 hours"}, {f.TextBox_Name1.Text, f.TextBox_StationId1.Text, f.ComboBox_Group1.Text, f.ComboBox_UpdateOption1.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Mapping_ClickPlacesMarkerSavedAndShownNextStart()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "AddMapToolStripMenuItem_Click")
            Dim map = MyProject.Forms.MapEdit.DRABETROMapp
            ' The expected point comes from the same pixel (30, 40) before the click, so the
            ' marker must sit exactly where the map converts that pixel.
            Dim p = map.FromLocalToLatLng(30, 40)
            Ui.Call(map, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 30, 40, 0))
            Assert.Equal(p.Lat, map.Overlays.Last().Markers.Single().Position.Lat)
            ' MapPointerLng(0) stores the longitude as text, in its default ToString form.
            Assert.Equal(p.Lng.ToString(), m.MapPointerLng(0))
            m = u.Restart()
            Ui.Call(m, "AddMapToolStripMenuItem_Click")
            Dim shown = MyProject.Forms.MapEdit.DRABETROMapp.Overlays.Last().Markers.Single().Position
            ' The reloaded position is parsed back from stored text, so it is compared to 9
            ' decimal places rather than exactly.
            Assert.Equal(p.Lat, shown.Lat, 9)
            Assert.Equal(p.Lng, shown.Lng, 9)
        End Using
    End Sub

    <Fact>
    Public Sub ControllersWindow_NoteAndImageKeptForNextStart()
        Using u As New Ui(MyProject.Forms)
            ' A PNG under a name the dialog's picture filter hides: with no picture listed, Mono's
            ' thumbnail thread cannot deadlock the Open click.
            u.PickFile = Path.Combine(Directory.CreateDirectory("pick").FullName, "site.dat")
            ' A real 2×2 PNG is saved under the .dat name, so its content, not its extension, has
            ' to load as an image.
            Using b As New Bitmap(2, 2)
                b.Save(u.PickFile, Imaging.ImageFormat.Png)
            End Using
            Dim m As Main = u.Start()
            Ui.Call(m, "ToolStripMenuItem2_Click")
            MyProject.Forms.PictureFrm.RichTextBox_note.Text = "pump at gate"
            Ui.Call(m, "AddImageToolStripMenuItem_Click")
            MyProject.Forms.AddImageFrm.OpenFileDialog1.InitialDirectory = Path.GetDirectoryName(u.PickFile)
            MyProject.Forms.AddImageFrm.Button1.PerformClick()
            ' After Button1 the chosen picture is shown in PictureFrm.
            Assert.NotNull(MyProject.Forms.PictureFrm.PictureBox1.Image)
            m = u.Restart()
            Ui.Call(m, "ToolStripMenuItem2_Click")
            Assert.Equal("pump at gate", MyProject.Forms.PictureFrm.RichTextBox_note.Text)
            Assert.NotNull(MyProject.Forms.PictureFrm.PictureBox1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub WiringList_EditDefaultClearAndExport()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "WiringListToolStripMenuItem_Click")
            Dim w = MyProject.Forms.WiringList
            ' Editing TextBox5 writes entry 5 of the buffer at once, with no save step.
            w.TextBox5.Text = "7"
            Assert.Equal(7, m.WiringListBuffers(5))
            w.DefaultBtn.PerformClick()
            ' Default fills entry v with v for v = 1 to 96; index 0 lies outside the list and is
            ' skipped.
            Assert.Equal(Enumerable.Range(1, 96), m.WiringListBuffers.Skip(1).Select(Function(b) CInt(b)))
            Ui.Call(m, "ExportMenu_Click")
            ' Export writes to a fixed path; after Default, entry 1 = 1 gives "Station 01 = V01",
            ' with two-digit numbers and CRLF endings.
            Dim text = File.ReadAllText("c:\WiringList.txt")
            Assert.Contains("Station 01 = V01" & vbCrLf, text)
            Assert.Contains("Station 96 = V96" & vbCrLf, text)
            w.ClearBtn.PerformClick()
            ' Clear zeroes all 96 entries; index 0 is again left out of the check.
            Assert.All(m.WiringListBuffers.Skip(1), Sub(b) Assert.Equal(0, b))
        End Using
    End Sub

    <Fact>
    Public Sub ComSettings_ListsPortsAndSavesChoice()
        Using u As New Ui(MyProject.Forms)
            Dim a = Path.Combine(u.Folder, "ttyA")
            ' socat makes two linked pseudo-terminals named a and a & "B", so a can be opened as a
            ' serial port with no device attached.
            Dim socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & a & " pty,raw,echo=0,link=" & a & "B") With {.UseShellExecute = False})
            Try
                Dim t = Now.AddSeconds(5)
                ' The loop allows up to five seconds for socat to create the link before the
                ' program starts and lists its ports.
                While Not File.Exists(a) And Now < t
                    Ui.Pump(20)
                End While
                Dim m As Main = u.Start()
                Ui.Call(m, "OptionsToolStripMenuItem_Click")
                Dim c = MyProject.Forms.comsettings
                ' Button1 with no port open yields the "not Connected" message.
                c.Button1.PerformClick()
                Assert.Equal("DRABETRO50 not Connected", u.Messages.Last())
                ' The combo lists exactly the names that SerialPort.GetPortNames returns, in the
                ' same order.
                Assert.Equal(IO.Ports.SerialPort.GetPortNames(), c.cbbCOMPorts.Items.Cast(Of String))
                c.cbbCOMPorts.Text = a
                c.btnConnect.PerformClick()
                Assert.True(m.SerialPort1.IsOpen)
                m = u.Restart()
                ' The chosen port is kept in SystemSettings(0) and opened again on the next start.
                Assert.Equal(a, m.SystemSettings(0))
                Assert.True(m.SerialPort1.IsOpen)
                u.Stop()
            Finally
                ' socat is killed in Finally, so the pty pair does not outlive a failed assertion,
                ' and WaitForExit blocks until it has gone.
                socat.Kill()
                socat.WaitForExit()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub About_ShowsNameAndVersionAndCloses()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "AboutToolStripMenuItem_Click")
            Dim a = MyProject.Forms.AboutFrm
            ' Label2 is "Version " plus the assembly's full version string.
            Assert.Equal({"BrineNex", "Version " & GetType(BrineNex.Main).Assembly.GetName().Version.ToString()}, {a.Label1.Text, a.Label2.Text})
            Assert.NotNull(a.PictureBox1.Image)
            a.OKButton.PerformClick()
            ' OK disposes the form rather than hiding it.
            Assert.True(a.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub EtSettings_EditKeptForNextStart()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "ETsettings_Click")
            MyProject.Forms.ETfunction.TextBox1.Text = "rain 4mm"
            ' Closing the form is the only step after the edit, yet the text must be back after
            ' the restart.
            MyProject.Forms.ETfunction.Close()
            m = u.Restart()
            Ui.Call(m, "ETsettings_Click")
            Assert.Equal("rain 4mm", MyProject.Forms.ETfunction.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WindowsMenu_TileCascadeCloseAll()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Ui.Call(m, "WiringListToolStripMenuItem_Click")
            Ui.Call(m, "ETsettings_Click")
            ' Tile vertical puts the two MDI children side by side, with the same Top and
            ' different Left.
            Ui.Call(m, "TileVerticalToolStripMenuItem_Click")
            Dim k = m.MdiChildren
            Assert.Equal(k(0).Top, k(1).Top)
            Assert.NotEqual(k(0).Left, k(1).Left)
            ' Cascade offsets each child, so their tops differ.
            Ui.Call(m, "CascadeToolStripMenuItem_Click")
            Assert.NotEqual(k(0).Top, k(1).Top)
            Ui.Call(m, "CloseAllToolStripMenuItem_Click")
            Assert.Empty(m.MdiChildren)
            ' Closing all children also clears the wiring list menu check.
            Assert.False(m.WiringListToolStripMenuItem.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub Exit_ClosesAndSaves()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            ' A fresh start writes no controller.txt; the exit is what writes it, with controller
            ' 0 "Default" on the first line.
            Assert.False(File.Exists(Root & "controller.txt"))
            Ui.Call(m, "ExitToolStripMenuItem_Click")
            Assert.True(m.IsDisposed)
            Assert.StartsWith("Default;", File.ReadAllText(Root & "controller.txt"))
        End Using
    End Sub

End Class
