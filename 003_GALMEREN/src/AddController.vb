''' <summary>
''' Edits a table of up to 201 controllers (name, password and device ID) held in parallel arrays on
''' Main, and assigns them to four groups whose names come from Main.SystemSettings(40) to (43). On
''' load the main grid is filled from those arrays, and two side lists are built from it:
''' DataGridView1 lists each controller with a non-blank name, and DataGridView2 lists the members
''' of the group chosen in ComboBox1. Membership lives in Main.GroupA to GroupD, where "A" marks a
''' member; clicking a source row adds it and pressing space on a group row removes it. Each
''' validated edit is written back and both lists rebuilt, and closing saves once more before
''' calling Main.SaveAll.
''' </summary>
Public Class AddController

    Private Sub AddController_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Copies the grid into Main's arrays first so that Main.SaveAll sees the latest edits,
        ' whichever way the form is closed.
        SaveController()

        Main.SaveAll()

    End Sub

    Private Sub AddController_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim row As Integer
        Dim ex As Exception
        Dim exc As Exception
        ' The main grid has number, name, password and device ID columns; 201 rows match array
        ' indexes 0 to 200.
        DataGridView.ColumnCount = 4
        DataGridView.RowCount = 201
        DataGridView.Columns.Item(0).Width = 50
        DataGridView.Columns.Item(1).Width = 207
        DataGridView.Columns.Item(2).Width = 100
        DataGridView.Columns.Item(3).Width = 120


        DataGridView1.ColumnCount = 2
        DataGridView1.RowCount = 201

        DataGridView1.Columns.Item(0).Width = 50
        DataGridView1.Columns.Item(1).Width = 170
        DataGridView1.GridColor = Color.Green

        DataGridView2.RowCount = 201

        DataGridView2.Columns.Item(0).Width = 50
        DataGridView2.Columns.Item(1).Width = 170
        DataGridView2.GridColor = Color.Red


        ' The four group names come from SystemSettings slots 40 to 43, and each combo position
        ' maps to one slot; a failing slot is skipped and the rest are still added.
        ComboBox1.Items.Clear()

        For row = 0 To 3
            Try
                ComboBox1.Items.Add(Main.SystemSettings(40 + row))
            Catch ex
            End Try
        Next
        ComboBox1.Text = Main.SystemSettings(40)


        For row = 0 To 200

            Try
                ' Str adds a leading space for non-negative numbers, so row 5 shows " 5"; this
                ' column is display only, and the lists store the row index itself.
                DataGridView.Rows(row).Cells(0).Value = Str(row)
                DataGridView.Rows(row).Height = 30
            Catch exc

            End Try
        Next

        Left = 0
        Top = 0

        ' Order matters: the source list reads the names just loaded into the main grid, so
        ' LoadController must run first.
        LoadController()
        LoadControllerSource()
        LoadControllerToGroup()


    End Sub
    Private Sub LoadController()
        'load default Controller data at firsttime
        On Error GoTo h

        For r = 0 To 200

            DataGridView.Rows.Item(r).Cells(1).Value = Main.Controller(r)
            DataGridView.Rows.Item(r).Cells(2).Value = Main.DevicePassword(r)
            DataGridView.Rows.Item(r).Cells(3).Value = Main.DeviceID(r)

        Next
h:
    End Sub
    Private Sub LoadControllerSource()

        On Error GoTo h
        Dim tempString As String
        Dim targetRow As Integer

        targetRow = 0

        For i = 0 To 200
            DataGridView1.Rows(i).Cells(0).Value = ""
            DataGridView1.Rows(i).Cells(1).Value = ""

            ' Empty cells are Nothing, and calling ToString on them would fail, so they are set to
            ' "" first.
            If DataGridView.Rows(i).Cells(1).Value Is Nothing Then
                DataGridView.Rows(i).Cells(1).Value = ""
            End If
            tempString = DataGridView.Rows(i).Cells(1).Value.ToString

            ' Names that are "" or a single space count as blank and are left out; others are
            ' packed upward with their original index, so names in rows 0 and 5 fill list rows 0
            ' and 1 with 0 and 5.
            If tempString = "" Or tempString = " " Then

            Else
                DataGridView1.Rows(targetRow).Cells(0).Value = (i)
                DataGridView1.Rows(targetRow).Cells(1).Value = tempString
                targetRow += 1

            End If


        Next

h:
    End Sub
    Private Sub LoadControllerToGroup()
        On Error GoTo h

        Dim targetRow As Integer
        targetRow = 0
        'clear data in viewer
        For i = 0 To 200
            DataGridView2.Rows(i).Cells(0).Value = ""
            DataGridView2.Rows(i).Cells(1).Value = ""

        Next

        ' Each of the four blocks is tested on its own; if two group names were equal, both blocks
        ' would append to the same list through the shared targetRow.
        If ComboBox1.Text = Main.SystemSettings(40) Then 'groupA
            For i = 0 To 200
                ' Only an uppercase "A" means membership; the lowercase values written on removal
                ' or on clearing a controller do not match.
                If Main.GroupA(i) = "A" Then

                    DataGridView2.Rows(targetRow).Cells(0).Value = i
                    DataGridView2.Rows(targetRow).Cells(1).Value = Main.Controller(i)
                    targetRow += 1

                End If
            Next

        End If


        'group B
        If ComboBox1.Text = Main.SystemSettings(41) Then 'groupB
            For i = 0 To 200
                If Main.GroupB(i) = "A" Then

                    DataGridView2.Rows(targetRow).Cells(0).Value = i
                    DataGridView2.Rows(targetRow).Cells(1).Value = Main.Controller(i)
                    targetRow += 1

                End If
            Next

        End If
        'groupc
        If ComboBox1.Text = Main.SystemSettings(42) Then 'groupc
            For i = 0 To 200
                If Main.GroupC(i) = "A" Then

                    DataGridView2.Rows(targetRow).Cells(0).Value = i
                    DataGridView2.Rows(targetRow).Cells(1).Value = Main.Controller(i)
                    targetRow += 1

                End If
            Next

        End If

        'groupd
        If ComboBox1.Text = Main.SystemSettings(43) Then 'group D
            For i = 0 To 200
                If Main.GroupD(i) = "A" Then

                    DataGridView2.Rows(targetRow).Cells(0).Value = i
                    DataGridView2.Rows(targetRow).Cells(1).Value = Main.Controller(i)
                    targetRow += 1

                End If
            Next

        End If


h:
    End Sub
    Private Sub SaveGroupControllertoBuffer(ByVal RowNumber As Integer)
        ' A header click gives RowIndex -1, and the resulting error ends the method without
        ' changing any group.
        On Error GoTo h

        If DataGridView1.SelectedCells.ToString = "" Or DataGridView1.SelectedCells.ToString = " " Then
            Return 'don't save empty data.
        End If
        Dim tempstring As String
        Dim i As Integer
        ' Column 0 of the source list holds the controller's index in the main grid, so that
        ' index, not the list row, is what gets flagged.
        tempstring = DataGridView1.Rows(RowNumber).Cells(0).Value.ToString

        i = Convert.ToInt32(Val(tempstring))


        ' Only the flag array of the group currently shown in ComboBox1 is changed.
        If ComboBox1.Text = Main.SystemSettings(40) Then 'group A
            Main.GroupA(i) = "A"
        End If

        If ComboBox1.Text = Main.SystemSettings(41) Then 'group B
            Main.GroupB(i) = "A"
        End If

        If ComboBox1.Text = Main.SystemSettings(42) Then 'group C
            Main.GroupC(i) = "A"
        End If

        If ComboBox1.Text = Main.SystemSettings(43) Then 'group D
            Main.GroupD(i) = "A"
        End If
h:
    End Sub

    Private Sub SaveController()


        'save to buffer :only when go back to main form
        For r = 0 To 200
            'save to buffer :only when go back to main form
            If DataGridView.Rows(r).Cells(1).Value Is Nothing Then
                DataGridView.Rows(r).Cells(1).Value = ""
            End If

            If DataGridView.Rows(r).Cells(2).Value Is Nothing Then
                DataGridView.Rows(r).Cells(2).Value = ""
            End If

            'device id
            If DataGridView.Rows(r).Cells(3).Value Is Nothing Then
                DataGridView.Rows(r).Cells(3).Value = ""
            End If


            ' Column 2 (Password) is stored in Main.DevicePassword and column 3 (DeviceID) in
            ' Main.DeviceID.
            Main.Controller(r) = DataGridView.Rows(r).Cells(1).Value.ToString
            Main.DevicePassword(r) = DataGridView.Rows(r).Cells(2).Value.ToString
            Main.DeviceID(r) = DataGridView.Rows(r).Cells(3).Value.ToString


            ' Blanking a controller's name drops it from all four groups and clears its password
            ' and device ID, so a later name typed into that row starts with no stale data.
            If Main.Controller(r) = "" Or Main.Controller(r) = " " Then

                Main.GroupA(r) = "a"
                Main.GroupB(r) = "b"
                Main.GroupC(r) = "c"
                Main.GroupD(r) = "d"
                Main.DevicePassword(r) = ""
                Main.DeviceID(r) = ""


            End If
        Next
    End Sub

    Private Sub DataGridView_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellValidated
        ' Writing to the buffers first lets both side lists be rebuilt from the edited names, so a
        ' renamed or blanked controller shows up or drops out at once.
        SaveController()
        LoadControllerSource()
        LoadControllerToGroup()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' After the flag is set the group list is rebuilt, so the new member appears at once.
        SaveGroupControllertoBuffer(e.RowIndex)

        LoadControllerToGroup()


    End Sub

    Private Sub DataGridView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView2.KeyPress
        On Error GoTo h

        Dim selectedIndex As String
        Dim i As Integer
        Dim KeySelectRemove As Integer

        ' The key code is compared numerically; only 32 (space) removes, and any other key just
        ' refreshes the group list.
        i = Asc(e.KeyChar) 'to incase keychar is space =32

        If i = 32 Then 'key remove

            ' The row's first column holds the controller's index (empty on a blank row).
            selectedIndex = DataGridView2.CurrentRow.Cells(0).Value.ToString

            ' 300 is a not-found marker; any index of 201 or more skips the removal.
            KeySelectRemove = 300
            For i = 0 To 200 'search for the index
                ' Both sides are compared as text, so a blank row's "" matches no index and leaves
                ' the not-found marker in place.
                If selectedIndex = i.ToString Then
                    KeySelectRemove = i
                End If
            Next

            If KeySelectRemove < 201 Then
                ' Only the group currently selected is changed; the controller keeps its
                ' membership in the other groups.
                If ComboBox1.Text = Main.SystemSettings(40) Then 'group A
                    Main.GroupA(KeySelectRemove) = "a"
                End If

                If ComboBox1.Text = Main.SystemSettings(41) Then 'group B
                    Main.GroupB(KeySelectRemove) = "a"
                End If

                If ComboBox1.Text = Main.SystemSettings(42) Then 'group C
                    Main.GroupC(KeySelectRemove) = "a"
                End If

                If ComboBox1.Text = Main.SystemSettings(43) Then 'group D
                    Main.GroupD(KeySelectRemove) = "a"
                End If

            End If


        End If

        ' If no current row exists, the error above jumps past this line and the list is not
        ' refreshed.
        LoadControllerToGroup()
h:
    End Sub

    Private Sub ComboBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox1.MouseClick

        Dim row As Integer
        ' Each click rebuilds the items from the settings and resets the text to the first group
        ' name, so names changed elsewhere show up.
        ComboBox1.Items.Clear()
        For row = 0 To 3

            ComboBox1.Items.Add(Main.SystemSettings(40 + row))

        Next
        ComboBox1.Text = Main.SystemSettings(40)


    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Switching groups only rebuilds the member list; no flags change.
        LoadControllerToGroup()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing raises FormClosing, which saves again and then persists.
        SaveController()

        Me.Close()
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub
End Class
