' The rules BrineNex's jobs rest on: the saved files read back as written at the next start, the
' controller list is parsed field by field, and the combo reaches every controller slot.
Imports System.IO
Imports Xunit
Imports BrineNex.My

''' <summary>
''' Tests in one xUnit collection run one after another, which these need as they share the files
''' under Root and MyProject.Forms.
''' </summary>
<Collection("BrineNex")>
Public Class RulesTests
    Const Root As String = Ui.Root

    <Fact>
    Public Sub SavedLists_EveryByteValueBackAtNextStart()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            ' i Mod 256 puts every byte value 0..255 into the buffer many times over;
            ' PasswordList1 reaches 255 at i = 15.
            For i = 0 To 5999 : m.ProgramBuffer(i) = i Mod 256 : Next
            For i = 1 To 96 : m.WiringListBuffers(i) = 255 - i : Next
            For i = 0 To 43 : m.InputSettingBuffer(i) = i * 5 : Next
            For i = 0 To 15
                m.PasswordList1(i) = i * 17
                m.PasswordList2(i) = 99 - i
                m.PasswordOperator(i) = If(i = 3, "", "Op" & i)
            Next
            Dim lists = {m.ProgramBuffer.Clone(), m.WiringListBuffers.Clone(), m.InputSettingBuffer.Clone(), m.PasswordList1.Clone(), m.PasswordList2.Clone()}
            ' Clones are taken first because Restart gives a new Main that loads the lists from
            ' the saved files.
            m = u.Restart()
            Assert.Equal(lists, {m.ProgramBuffer, m.WiringListBuffers, m.InputSettingBuffer, m.PasswordList1, m.PasswordList2})
            ' A blank name keeps its slot, so the names after it stay in place.
            Assert.Equal({"Op2", " ", "Op4", "Op15"}, {m.PasswordOperator(2), m.PasswordOperator(3), m.PasswordOperator(4), m.PasswordOperator(15)})
        End Using
    End Sub

    <Fact>
    Public Sub ControllerFile_FieldsPerLineAndDefaultWithoutLongName()
        Using u As New Ui(MyProject.Forms)
            Dim first = "Alpha;654321;ABCDEFGHIJKLMNOP;A;a;A;A;"
            ' Fields are name, password, ID and groups A to D; the empty line leaves slot 1 with
            ' an empty name and group A "a", and "tail" on the third line gives no ID.
            File.WriteAllLines(Root & "controller.txt", {first, "", "Delta;9;tail"})
            Dim m As Main = u.Start()
            Assert.Equal({"Alpha", "654321", "ABCDEFGHIJKLMNOP", "A", "a", "A", "A"}, {m.Controller(0), m.DevicePassword(0), m.DeviceID(0), m.GroupA(0), m.GroupB(0), m.GroupC(0), m.GroupD(0)})
            Assert.Equal({"", "a"}, {m.Controller(1), m.GroupA(1)})
            Assert.Equal({"Delta", "9", ""}, {m.Controller(2), m.DevicePassword(2), m.DeviceID(2)})
            u.Stop()
            ' Stopping saves the list again, and the first line comes back exactly as written.
            Assert.Equal(first, File.ReadAllLines(Root & "controller.txt")(0))
            File.WriteAllLines(Root & "controller.txt", {"Bo;;;;;;;"})
            ' A name as short as "Bo" is read as "Default".
            Assert.Equal("Default", CType(u.Start(), Main).Controller(0))
        End Using
    End Sub

    <Fact>
    Public Sub Database_SavedAtExitAndLastDateFoundAtStart()
        Using u As New Ui(MyProject.Forms)
            Dim m As Main = u.Start()
            Dim rec = Function(d As String) "?" & d & String.Concat(Enumerable.Repeat(" 142", 45))
            m.DataBase(4) = rec("01/03/2024") & rec("02/03/2024")
            m = u.Restart()
            Assert.Equal(rec("01/03/2024") & rec("02/03/2024"), m.DataBase(4))
            ' The later record's date becomes slot 4's last date; slot 5, with no records, gets
            ' "0000000000".
            Assert.Equal({"02/03/2024", "0000000000"}, {m.LastDataDatabase(4), m.LastDataDatabase(5)})
        End Using
    End Sub

    <Fact>
    Public Sub ControllerCombo_ReachesLastSlotAndReselectSaves()
        Using u As New Ui(MyProject.Forms)
            ' 200 empty lines put "Last" in slot 200, so the combo's first entry selects address
            ' 200.
            File.WriteAllText(Root & "controller.txt", String.Concat(Enumerable.Repeat(vbCrLf, 200)) & "Last;;;;;;;" & vbCrLf)
            Dim m As Main = u.Start()
            Dim combo As ComboBox = Ui.Fetch(m, "ControllerCombo")
            combo.DroppedDown = True
            combo.SelectedIndex = 0
            Assert.Equal(200, m.Address)
            m.WiringListBuffers(3) = 77
            Ui.Call(m, "ControllerCombo_SelectedIndexChanged")
            ' The wiring file holds each value plus 100 after a space: entries 1 and 2 are 0 and
            ' give 100, and entry 3's 77 gives 177.
            Assert.StartsWith(" 100 100 177", File.ReadAllText(Root & "LastData\WiringList 200.swl"))
        End Using
    End Sub

End Class
