Imports Microsoft.Office.Interop

Public Class DatabaseFrm

    Private Sub DatabaseFrm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Only exporting is offered while the readings are in front.
        Main.FormNumber = 9
        Main.ReadFromControllerToolStripMenuItem.Enabled = False
        Main.WriteToControllerToolStripMenuItem.Enabled = False
        Main.ToolStripButton7.Enabled = False
        Main.ToolStripButton8.Enabled = False
        Main.ExportMenu.Enabled = True
    End Sub

    Private Sub DatabaseFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main.ControllerScanToolStripMenuItem.Checked = False
        Main.ExportMenu.Enabled = False
        Me.Dispose()
    End Sub

    Private Sub DatabaseFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReadDataBase()
    End Sub

    ''' <summary>
    ''' DataBase(Address) is a run of records, each "?" + the date "dd/mm/20yy" + 45 values written
    ''' as Str(v + 100), 4 characters each. One grid row per record: the date in column 0 and the
    ''' values, less 100, in columns 1 to 45.
    ''' </summary>
    Public Sub ReadDataBase()
        Dim Records() As String
        Dim Rec As String
        Dim i, r As Integer
        With DataGridView
            If .ColumnCount = 0 Then
                .ColumnCount = 46
                .Columns(0).HeaderText = "Date"
                .Columns(0).Width = 80
                For i = 1 To 45
                    .Columns(i).HeaderText = Convert.ToString(i)
                    .Columns(i).Width = 40
                Next
            End If
            .Rows.Clear()
            Me.Text = "View Reading @ " & Main.Controller(Main.Address)
            If Main.DataBase(Main.Address) Is Nothing Then Exit Sub
            Records = Split(Main.DataBase(Main.Address), "?")
            For Each Rec In Records
                If Len(Rec) >= 10 Then
                    r = .Rows.Add()
                    .Rows(r).Cells(0).Value = Mid(Rec, 1, 10)
                    For i = 1 To 45
                        If Len(Rec) >= 10 + i * 4 Then .Rows(r).Cells(i).Value = Val(Mid(Rec, 7 + i * 4, 4)) - 100
                    Next
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Header row 1, then grid row j on sheet row j + 2, one sheet column per grid column.
    ''' </summary>
    Public Sub ExportExcel()
        Cursor = Cursors.WaitCursor

        Dim Excel As New Excel.ApplicationClass                  '' create excel object 
        Dim Workbook As Excel.Workbook = Excel.Workbooks.Add()
        Dim i, j As Integer
        With Excel
            .Visible = True
            .Application.ScreenUpdating = True

            On Error GoTo finish
            For i = 0 To DataGridView.ColumnCount - 1
                .Range(ColumnName(i) & "1").Select() : .ActiveCell.FormulaR1C1 = DataGridView.Columns(i).HeaderText
            Next
            For j = 0 To DataGridView.RowCount - 1
                For i = 0 To DataGridView.ColumnCount - 1
                    .Range(ColumnName(i) & Format(j + 2, "")).Select() : .ActiveCell.FormulaR1C1 = DataGridView.Rows(j).Cells(i).Value
                Next
            Next
            .SaveWorkspace()
finish:
        End With
        Cursor = Cursors.Arrow
    End Sub

    ' Sheet column letters for grid column c: 0 is "A", 25 is "Z", 26 is "AA".
    Private Function ColumnName(ByVal c As Integer) As String
        If c < 26 Then Return Chr(65 + c)
        Return Chr(64 + c \ 26) & Chr(65 + c Mod 26)
    End Function

End Class
