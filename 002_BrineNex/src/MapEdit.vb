' Lets the user pick a controller from a grid and place or view its single map pin. Each pin is
' stored as text in Main.MapPointerLat and Main.MapPointerLng at the index held in Address. On
' load, the map is set up, the grid is filled from Main.Controller, Address moves to the first
' named controller, and SetMapFocus shows its pin or a default view. A map click replaces the
' marker in overlayOne and writes its coordinates for the current Address, while drag and zoom
' handlers keep the view for InitialiseMAP.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips


Public Class MapEdit
    Dim controllerName As String
    ''' <summary>
    ''' Index into the Main arrays; it stays 0 until LoadController or a grid click changes it.
    ''' </summary>
    Dim Address As Integer = 0
    Dim MapType As Integer
    Dim zoom As Double
    Dim MapCenterLat As Double
    Dim MapCenterLng As Double
    ''' <summary>
    ''' One overlay is reused, and it is cleared before each marker is added, so it holds at most
    ''' one pin.
    ''' </summary>
    Dim overlayOne As New GMapOverlay()
    Private Sub MapEdit_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DRABETROMapp.Dispose()
    End Sub
    Private Sub MapEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiseMAP()
        Me.DataGridView1.Columns(0).Width = 170
        Me.DataGridView1.RowCount = 200
        LoadController()
        SetMapFocus()
    End Sub
    Private Sub LoadController()
        ' Any error jumps to the end label, leaving Address and the filled rows as they are.
        On Error GoTo SETIT
        Dim count As Integer = 0
        Dim addr As Integer
        ' 250 marks that no name has been found yet; with names at addresses 3 and 7, rows 0 and 1
        ' are filled and FirstAddress becomes 3.
        Dim FirstAddress As Integer = 250
        For addr = 0 To 200
            ' Names must be longer than one character to be listed.
            If Main.Controller(addr).Length > 1 Then
                DataGridView1.Rows(count).Cells(0).Value = Main.Controller(addr)
                If FirstAddress = 250 Then
                    FirstAddress = addr
                End If
                count = count + 1
            End If
        Next
        If FirstAddress < 250 Then
            Address = FirstAddress
            SetMapFocus()
        End If
SETIT:
    End Sub
    Private Sub InitialiseMAP()
        ' MapType 0 gives the road map, and any other value gives satellite.
        If MapType = 0 Then
            DRABETROMapp.MapProvider = GMapProviders.GoogleMap
        Else
            DRABETROMapp.MapProvider = GMapProviders.GoogleSatelliteMap
        End If
        DRABETROMapp.MinZoom = 3
        DRABETROMapp.MaxZoom = 17
        ' A zoom of 0 means no zoom has been kept yet, so 12 is used.
        If zoom = 0 Then
            zoom = 12
        End If
        DRABETROMapp.Zoom = zoom
        DRABETROMapp.Manager.Mode = GMap.NET.AccessMode.ServerOnly
        DRABETROMapp.ShowCenter = False
        DRABETROMapp.CanDragMap = True
        DRABETROMapp.DragButton = Windows.Forms.MouseButtons.Left
        ' Both coordinates must be non-zero; if either is 0, the view falls back to the keyword
        ' search.
        If Not MapCenterLat = 0 And Not MapCenterLng = 0 Then
            DRABETROMapp.Position = New GMap.NET.PointLatLng(MapCenterLat, MapCenterLng)
        Else
            DRABETROMapp.SetCurrentPositionByKeywords("Perth,WA,Australia")
        End If
        overlayOne.Id = "OverlayOne" '' after this added to map it will be called "OverlayOne"
    End Sub
    Private Sub MapButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MapType = 0
        InitialiseMAP()
    End Sub
    Private Sub DRABETROMapp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DRABETROMapp.Load

    End Sub
    ''''  GPS LOCALISATION ADDITION  '''
    Private Sub DRABETROMapp_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DRABETROMapp.MouseClick
        ' Addresses 200 and above get no pin.
        If Address < 200 Then   ''Limit to 200 sites
            Dim marker As GMarkerGoogle = New GMarkerGoogle(DRABETROMapp.FromLocalToLatLng(e.X, e.Y), GMarkerGoogleType.red_pushpin)
            marker.ToolTipText = controllerName
            Dim addingPoint As PointLatLng = marker.Position
            overlayOne.Clear()
            overlayOne.Markers.Add(marker)
            DRABETROMapp.Overlays.Add(overlayOne)
            Main.MapPointerLat(Address) = addingPoint.Lat.ToString
            Main.MapPointerLng(Address) = addingPoint.Lng.ToString
        End If
    End Sub
    Private Sub DRABETROMapp_OnMapDrag() Handles DRABETROMapp.OnMapDrag
        Dim MapPosition As PointLatLng = DRABETROMapp.Position
        ' The centre and zoom are kept so a later InitialiseMAP call restores the same view.
        MapCenterLat = MapPosition.Lat
        MapCenterLng = MapPosition.Lng
    End Sub
    Private Sub DRABETROMapp_OnMapZoomChanged() Handles DRABETROMapp.OnMapZoomChanged
        Dim MapPosition As PointLatLng = DRABETROMapp.Position
        ' Zoom and centre are both kept so InitialiseMAP can restore this view.
        zoom = DRABETROMapp.Zoom
        MapCenterLat = MapPosition.Lat
        MapCenterLng = MapPosition.Lng
    End Sub
    ''' <summary>
    ''' Closes this form, then shows PictureFrm under Main and selects the first cell of its last
    ''' grid row.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
        PictureFrm.MdiParent = Main
        PictureFrm.Show()
        Main.ToolStripMenuItem2.Checked = True
        PictureFrm.DataGridView1(0, PictureFrm.DataGridView1.RowCount - 1).Selected = True

    End Sub
    Private Sub SetMapFocus()
        controllerName = Main.Controller(Address)
        ' An empty latitude or longitude means no pin is saved, so the region search is shown at
        ' zoom 6.
        If Not Main.MapPointerLat(Address) = "" And Not Main.MapPointerLng(Address) = "" Then
            Dim latitude As Double = Convert.ToDouble(Main.MapPointerLat(Address))
            Dim longitude As Double = Convert.ToDouble(Main.MapPointerLng(Address))
            Dim latLongPosition As PointLatLng = New PointLatLng(latitude, longitude)
            Dim mapMarker As GMarkerGoogle = New GMarkerGoogle(latLongPosition, GMarkerGoogleType.red_pushpin)
            overlayOne.Clear()
            overlayOne.Markers.Add(mapMarker)
            DRABETROMapp.Overlays.Add(overlayOne)
            ' This name must match the Id set on overlayOne in InitialiseMAP.
            DRABETROMapp.ZoomAndCenterMarkers("OverlayOne")
            ' Sets the zoom to 12 after ZoomAndCenterMarkers has centred on the pin.
            DRABETROMapp.Zoom = 12
        Else
            DRABETROMapp.SetCurrentPositionByKeywords("Perth,WA,Australia")
            DRABETROMapp.Zoom = 6
        End If
        DRABETROMapp.Focus()
    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' The row index is used first, then replaced by the address whose name matches; with
        ' duplicate names the highest matching address wins, and with no match the row index
        ' stays.
        Address = e.RowIndex
        controllerName = DataGridView1.Rows(Address).Cells(0).Value.ToString
        Dim count As Integer
        For count = 0 To 200
            If Main.Controller(count) = controllerName Then
                Address = count
            End If
        Next
        SetMapFocus()
    End Sub
    ''' <summary>
    ''' While this form is validated, Main's open, save and controller read/write commands are
    ''' disabled.
    ''' </summary>
    Private Sub MapEdit_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Validated
        Main.OpenToolStripMenuItem.Enabled = False
        Main.SaveToolStripMenuItem.Enabled = False
        Main.OpenToolStripButton.Enabled = False
        Main.SaveToolStripButton.Enabled = False
        Main.ReadFromControllerToolStripMenuItem.Enabled = False
        Main.WriteToControllerToolStripMenuItem.Enabled = False
        Main.ToolStripButton7.Enabled = False
        Main.ToolStripButton8.Enabled = False
        Main.ToolStripButton7.ToolTipText = "Not Activated"
        Main.ToolStripButton8.ToolTipText = "Not Activated"
    End Sub
End Class
