''' <summary>
''' Fills two grids from arrays on Main: one row per named weather slot and one per named
''' controller. On load, both grids are sized before they are filled, controllers first and then
''' weather. The two Update methods are public and can be called again to refresh the grids. Each
''' writes rows from the top down, so rows left over from an earlier, longer fill are not cleared.
''' </summary>
Public NotInheritable Class WeatherBroadCastingFrm
    Dim Timeformat As String = "dd MMM yyyy HH:mm"
    Private Sub WeatherBroadCastingFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormatDatagridWeather()
        FormatDataGridController()
        UpdateControllerWeatherStatus()
        UpdateWeatherGrid()
    End Sub
    Private Sub FormatDatagridWeather()

        ' Four rows, one for each weather slot that UpdateWeatherGrid reads; the seven columns
        ' must already exist, since no column count is set here.
        DataGridView_Weather.RowCount = 4
        DataGridView_Weather.Columns(0).Width = 225
        DataGridView_Weather.Columns(1).Width = 100
        DataGridView_Weather.Columns(2).Width = 100
        DataGridView_Weather.Columns(3).Width = 150
        DataGridView_Weather.Columns(4).Width = 100
        DataGridView_Weather.Columns(5).Width = 100
        DataGridView_Weather.Columns(6).Width = 150
        Dim TotWidth As Integer
        For column As Integer = 0 To 6
            TotWidth = TotWidth + DataGridView_Weather.Columns(column).Width
        Next
        ' The grid is as wide as its columns plus a small margin: 925 + 3 = 928.
        DataGridView_Weather.Width = TotWidth + 3
    End Sub
    Private Sub FormatDataGridController()
        ControllerDataView.RowCount = 30
        ControllerDataView.ColumnCount = 5
        ControllerDataView.Columns(0).Width = 325
        ControllerDataView.Columns(1).Width = 150
        ControllerDataView.Columns(2).Width = 150
        ControllerDataView.Columns(3).Width = 150
        ControllerDataView.Columns(4).Width = 150
        Dim TotWidth As Integer
        For Counter As Integer = 0 To 4
            TotWidth = TotWidth + ControllerDataView.Columns(Counter).Width
        Next
        ' The width is 325 + 4 × 150 = 925, plus 2.
        ControllerDataView.Width = TotWidth + 2
    End Sub
    Public Sub UpdateWeatherGrid()
        Dim rownumber As Integer = 0
        For counter As Integer = 0 To 3
            ' Setting 59 + counter holds the slot's name, and a name of one character or less
            ' skips the slot. Named slots fill consecutive rows, so if only slots 0 and 2 are
            ' named, they land in rows 0 and 1.
            If Not Main.SystemSettings(59 + counter).Length <= 1 Then
                rownumber = rownumber + 1
                DataGridView_Weather.Rows(rownumber - 1).Cells(0).Value = Main.SystemSettings(59 + counter)
                DataGridView_Weather.Rows(rownumber - 1).Cells(1).Value = Main.CurrentRainFall(counter).ToString & " mm"
                DataGridView_Weather.Rows(rownumber - 1).Cells(2).Value = Main.CurrentET(counter).ToString & " mm"
                DataGridView_Weather.Rows(rownumber - 1).Cells(3).Value = Main.LastUpdated(counter).ToString(Timeformat)
                DataGridView_Weather.Rows(rownumber - 1).Cells(4).Value = Main.PreviousRainFall(counter).ToString & " mm"
                DataGridView_Weather.Rows(rownumber - 1).Cells(5).Value = Main.PreviousET(counter).ToString & " mm"
                DataGridView_Weather.Rows(rownumber - 1).Cells(6).Value = Main.previousUpdated(counter).ToString(Timeformat)
            End If
        Next
    End Sub
    Public Sub UpdateControllerWeatherStatus()
        Dim rownumber As Integer = 0
        ' Update times earlier than this date are shown as "None" instead of a date.
        Dim zeroDate As DateTime = New DateTime(2013, 11, 23)
        ' Covers indices 0 to 200, so each Controller array needs at least 201 entries.
        For ControllerCounter As Integer = 0 To 200
            If Main.Controller(ControllerCounter).Length > 1 Then
                rownumber = rownumber + 1
                ' Past the initial 30 rows the grid grows as needed, always keeping one spare row.
                If ControllerDataView.RowCount < rownumber Then ControllerDataView.RowCount = (rownumber + 1)
                ControllerDataView.Rows(rownumber - 1).Cells(0).Value = Main.Controller(ControllerCounter)
                ' The "00.00" format pads to two integer digits, so 3.5 shows as "03.50 mm".
                ControllerDataView.Rows(rownumber - 1).Cells(1).Value = Main.ControllerRainfallBalance(ControllerCounter).ToString("00.00") + " mm"
                ControllerDataView.Rows(rownumber - 1).Cells(2).Value = Main.ControllerETBalance(ControllerCounter).ToString("00.00") & " mm"
                ControllerDataView.Rows(rownumber - 1).Cells(3).Value = Main.ControllerEtUpdateTime(ControllerCounter)
                If Main.ControllerEtUpdateTime(ControllerCounter) < zeroDate Then ControllerDataView.Rows(rownumber - 1).Cells(3).Value = "None"
                ControllerDataView.Rows(rownumber - 1).Cells(4).Value = Main.ControllerEtresult(ControllerCounter)
            End If
        Next
    End Sub
End Class
