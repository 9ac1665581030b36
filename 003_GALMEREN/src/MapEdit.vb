Imports System.IO.Ports

Public Class MapEdit
    ''' <summary>
    ''' This is used as the tooltip of markers dropped by a click.
    ''' </summary>
    Private controllerName As String 'holds the name of the selected controller
    Private Address As Integer = 0 'Holds the selected controller information
    Private MapType As Integer      'holds the current map type Sat or map view
    Private zoom As Double          'holds the zoom level
    Private MapCenterLat As Double  'holds the Latitude information of the map Centre point
    Private MapCenterLng As Double  'holds the longitude information of the map centre point
    Private overlayOne As New GMap.NET.WindowsForms.GMapOverlay 'Overlay used to add pointers to the maps.

    'close the map control
    Private Sub MapEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DRABETROMapp.Dispose()
    End Sub

    'Startup loading of the map form initiate the map components
    Private Sub MapEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiseMAP() 'Initialise the map control
        DataGridView1.Columns.Item(0).Width = 170 'set the size of the controller column
        DataGridView1.RowCount = 200 'set number of rows in the controller column
        LoadController() 'populate the controller List
        SetMapFocus() 'setup the map motor to focus on a particular pointer
    End Sub

    'load controllers to the datagrid
    Private Sub LoadController()
        On Error GoTo errorExit
        Dim TotalCount As Integer = 0
        ' 250 marks "none found yet", since real slot indices stop at 200.
        Dim FirstController As Integer = 250
        ' Slots 0 to 200 are scanned, while the grid gets 200 rows. On Error sends any failure
        ' straight to the end label, which skips focusing the first controller.
        For i As Integer = 0 To 200
            ' Names of zero or one character count as empty slots and get no row.
            If Main.Controller(i).Length > 1 Then
                DataGridView1.Rows(TotalCount).Cells(0).Value = Main.Controller(i)
                ' Only the first used slot is kept, so the map opens on it.
                If FirstController = 250 Then FirstController = i
                TotalCount += 1
            End If
        Next

        If FirstController < 250 Then
            Address = FirstController
            SetMapFocus()
        End If

errorExit:
    End Sub

    ' initialise the map control
    Private Sub InitialiseMAP()
        'Show Map
        'Configure the map motor to display SAT or Road Map with various set fixed parameters
        If MapType = 0 Then
            DRABETROMapp.MapProvider = GMap.NET.MapProviders.GMapProviders.GoogleMap
        Else
            DRABETROMapp.MapProvider = GMap.NET.MapProviders.GMapProviders.GoogleSatelliteMap
        End If
        ' These limits replace the designer's values of 2.
        DRABETROMapp.MinZoom = 3
        DRABETROMapp.MaxZoom = 17
        ' Zero means no zoom has been captured yet, so 12 is used.
        If zoom = 0 Then zoom = 12
        DRABETROMapp.Zoom = zoom
        DRABETROMapp.Manager.Mode = GMap.NET.AccessMode.ServerOnly
        DRABETROMapp.ShowCenter = False
        DRABETROMapp.CanDragMap = True
        DRABETROMapp.DragButton = MouseButtons.Left

        ' A saved centre is restored only when both values are nonzero, so a centre exactly on the
        ' equator or the prime meridian falls back to Perth.
        If MapCenterLat <> 0 And MapCenterLng <> 0 Then 'Go to the last Map focus position
            DRABETROMapp.Position = New GMap.NET.PointLatLng(MapCenterLat, MapCenterLng)
        Else
            DRABETROMapp.SetCurrentPositionByKeywords("Perth,WA,Australia")
        End If
        ' This Id must match the name passed to ZoomAndCenterMarkers in SetMapFocus.
        overlayOne.Id = "OverlayOne"
    End Sub


    'Button to switch between sat and road view
    Private Sub MapButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MapButton.Click
        If MapType = 0 Then
            MapType = 1
            MapButton.Text = "Map"
        Else
            MapType = 0
            MapButton.Text = "Satellite"
        End If
        ' Reapplying the map keeps the centre and zoom captured by the drag and zoom handlers, so
        ' switching view stays in place.
        InitialiseMAP()
    End Sub


    'startup routine that occurs after map load
    Private Sub DRABETROMapp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DRABETROMapp.Load
    End Sub

    'Drop a pointer on the map for the controller selected.
    Private Sub DRABETROMapp_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DRABETROMapp.MouseClick
        ' A click stores a location only for slots 0 to 199.
        If Address < 200 Then
            Dim _marker As New GMap.NET.WindowsForms.Markers.GMarkerGoogle _
                    (DRABETROMapp.FromLocalToLatLng(e.X, e.Y), GMap.NET.WindowsForms.Markers.GMarkerGoogleType.red_pushpin)
            _marker.ToolTipText = controllerName

            Dim pos As New GMap.NET.PointLatLng
            pos = _marker.Position
            ' Clearing first leaves a single marker on the overlay.
            overlayOne.Clear()
            overlayOne.Markers.Add(_marker)
            DRABETROMapp.Overlays.Add(overlayOne)
            Main.MapPointerLat(Address) = pos.Lat.ToString
            Main.MapPointerLng(Address) = pos.Lng.ToString
        End If
    End Sub

    'updates the current lat and lunitude information once the map has been moved
    Private Sub DRABETROMapp_OnMapDrag() Handles DRABETROMapp.OnMapDrag
        Dim pos As New GMap.NET.PointLatLng
        pos = DRABETROMapp.Position
        ' This is kept so InitialiseMAP can restore the view after a map type switch.
        MapCenterLat = pos.Lat
        MapCenterLng = pos.Lng
    End Sub

    'updates the current zoom level, and the location information once zoom changed
    Private Sub DRABETROMapp_OnMapZoomChanged() Handles DRABETROMapp.OnMapZoomChanged
        Dim pos As New GMap.NET.PointLatLng
        pos = DRABETROMapp.Position
        zoom = DRABETROMapp.Zoom
        MapCenterLat = pos.Lat
        MapCenterLng = pos.Lng
    End Sub


    'close the map control
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
        PictureFrm.MdiParent = Main
        PictureFrm.Show()
        Main.ControllerSettingsToolStripMenuItem.Checked = True
        PictureFrm.DataGridView1.Item(0, PictureFrm.DataGridView1.RowCount - 1).Selected = True
    End Sub

    'once the map screen is loaded send the focus to the selected controller
    Private Sub SetMapFocus()
        controllerName = Main.Controller(Address) 'update the current rooom id(Controller)
        ' Blank text means no stored location, so Perth is shown at zoom 6.
        If Main.MapPointerLat(Address) <> "" And Main.MapPointerLng(Address) <> "" Then
            'load the lat and lunitude information for this controller
            Dim latValue As Double = Convert.ToDouble(Main.MapPointerLat(Address))
            Dim lngValue As Double = Convert.ToDouble(Main.MapPointerLng(Address))

            'Setup the Google Maps pointer object that will be add to the maps
            Dim pos As New GMap.NET.PointLatLng(latValue, lngValue)
            Dim _marker As New GMap.NET.WindowsForms.Markers.GMarkerGoogle _
                    (pos, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.red_pushpin)

            'Add the pointer to the map control
            overlayOne.Clear()
            overlayOne.Markers.Add(_marker)
            DRABETROMapp.Overlays.Add(overlayOne)
            'displace the pointer on the screen
            DRABETROMapp.ZoomAndCenterMarkers("OverlayOne")
            ' Setting the zoom after centring overrides the zoom fitted to the marker but keeps
            ' the marker centred.
            DRABETROMapp.Zoom = 12 'fix the zoom on the map to a specific value
        Else
            'Display the default Perth location should the controller have no GPS pointer
            DRABETROMapp.SetCurrentPositionByKeywords("Perth,WA,Australia")
            DRABETROMapp.Zoom = 6 'Set the zoom level
        End If
        DRABETROMapp.Focus()
    End Sub

    'Mouse cleck event from the controller datagrid to move the pointer to the new controller
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub 'ignore clicks on the column header
        'should imply the same code as the picture screen add functionality
        Address = e.RowIndex 'update the datagrid value

        ' Grid rows skip empty slots, so the row index is not the slot index. The loop maps the
        ' name back to its slot, and the last slot with that name wins.
        controllerName = DataGridView1.Rows(Address).Cells(0).Value.ToString 'update the controller ID 
        For i As Integer = 0 To 200 'loop through and find the controller
            If Main.Controller(i) = controllerName Then
                Address = i
            End If
        Next
        SetMapFocus() 'update the map with the new focus
    End Sub

End Class
