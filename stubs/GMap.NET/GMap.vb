' Stand-in for the GMap.NET map control: the types and members that the MapEdit forms call.
' A plain control, not a map renderer: it keeps its position, zoom and markers, converts a click
' point to latitude/longitude around its position (Web Mercator, 256-pixel tiles), and draws a
' blank background with its markers. No map tiles and no network.

Namespace GMap.NET

    Public Structure PointLatLng
        Public Lat As Double
        Public Lng As Double
        Public Sub New(ByVal lat As Double, ByVal lng As Double)
            Me.Lat = lat
            Me.Lng = lng
        End Sub
    End Structure

    Public Enum AccessMode
        ServerOnly
        ServerAndCache
        CacheOnly
    End Enum

    Public Enum MouseWheelZoomType
        MousePositionAndCenter
        MousePositionWithoutCenter
        ViewCenter
    End Enum

    Public Class GMaps
        Public Mode As AccessMode
    End Class

End Namespace

Namespace GMap.NET.MapProviders

    Public Class GMapProvider
        Public ReadOnly Name As String
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class GMapProviders
        Public Shared ReadOnly GoogleMap As New GMapProvider("GoogleMap")
        Public Shared ReadOnly GoogleSatelliteMap As New GMapProvider("GoogleSatelliteMap")
    End Class

End Namespace

Namespace GMap.NET.WindowsForms

    Public Class GMapMarker
        Public Position As GMap.NET.PointLatLng
        Public ToolTipText As String
        Public Sub New(ByVal pos As GMap.NET.PointLatLng)
            Position = pos
        End Sub
    End Class

    Public Class GMapOverlay
        Public Id As String
        Public ReadOnly Markers As New List(Of GMapMarker)
        Public Sub Clear()
            Markers.Clear()
        End Sub
    End Class

    Public Class GMapControl
        Inherits UserControl

        Public Event OnMapDrag()
        Public Event OnMapZoomChanged()

        Public ReadOnly Manager As New GMap.NET.GMaps
        Public ReadOnly Overlays As New List(Of GMapOverlay)
        Public MapProvider As GMap.NET.MapProviders.GMapProvider
        Public Bearing As Single
        Public CanDragMap As Boolean
        Public EmptyTileColor As Color = Color.Navy
        Public GrayScaleMode As Boolean
        Public LevelsKeepInMemmory As Integer
        Public MarkersEnabled As Boolean = True
        Public MaxZoom As Integer = 17
        Public MinZoom As Integer = 2
        Public MouseWheelZoomType As GMap.NET.MouseWheelZoomType
        Public NegativeMode As Boolean
        Public PolygonsEnabled As Boolean
        Public RetryLoadTile As Integer
        Public RoutesEnabled As Boolean
        Public SelectedAreaFillColor As Color
        Public ShowTileGridLines As Boolean
        Public ShowCenter As Boolean
        Public DragButton As MouseButtons = MouseButtons.Left

        Private _position As GMap.NET.PointLatLng
        Private _zoom As Double
        Private dragStart As Point
        Private dragging As Boolean

        Public Property Position As GMap.NET.PointLatLng
            Get
                Return _position
            End Get
            Set(ByVal value As GMap.NET.PointLatLng)
                _position = value
                Invalidate()
            End Set
        End Property

        Public Property Zoom As Double
            Get
                Return _zoom
            End Get
            Set(ByVal value As Double)
                value = Math.Max(MinZoom, Math.Min(MaxZoom, value))
                If value <> _zoom Then
                    _zoom = value
                    Invalidate()
                    RaiseEvent OnMapZoomChanged()
                End If
            End Set
        End Property

        ' Pixel coordinates of the whole world at the current zoom (Web Mercator).
        Private Function WorldSize() As Double
            Return 256.0 * Math.Pow(2.0, _zoom)
        End Function

        Private Function ToWorld(ByVal p As GMap.NET.PointLatLng) As PointF
            Dim size As Double = WorldSize()
            Dim sinLat As Double = Math.Sin(Math.Max(-85.0511, Math.Min(85.0511, p.Lat)) * Math.PI / 180.0)
            Dim x As Double = (p.Lng + 180.0) / 360.0 * size
            Dim y As Double = (0.5 - Math.Log((1 + sinLat) / (1 - sinLat)) / (4 * Math.PI)) * size
            Return New PointF(CSng(x), CSng(y))
        End Function

        Public Function FromLocalToLatLng(ByVal x As Integer, ByVal y As Integer) As GMap.NET.PointLatLng
            Dim size As Double = WorldSize()
            Dim centre As PointF = ToWorld(_position)
            Dim wx As Double = centre.X + (x - Width / 2.0)
            Dim wy As Double = centre.Y + (y - Height / 2.0)
            Dim lng As Double = wx / size * 360.0 - 180.0
            Dim n As Double = Math.PI - 2.0 * Math.PI * wy / size
            Dim lat As Double = 180.0 / Math.PI * Math.Atan(Math.Sinh(n))
            Return New GMap.NET.PointLatLng(lat, lng)
        End Function

        Private Function FromLatLngToLocal(ByVal p As GMap.NET.PointLatLng) As Point
            Dim centre As PointF = ToWorld(_position)
            Dim w As PointF = ToWorld(p)
            Return New Point(CInt(w.X - centre.X + Width / 2.0), CInt(w.Y - centre.Y + Height / 2.0))
        End Function

        ' No geocoder is reachable: the position stays as it is.
        Public Function SetCurrentPositionByKeywords(ByVal keys As String) As Boolean
            Return False
        End Function

        ''' <summary>
        ''' Centres on the plain average of the matching overlays' marker positions and always sets
        ''' MaxZoom, however far apart the markers lie; GMap.NET instead fits the zoom to the
        ''' rectangle that bounds the markers.
        ''' </summary>
        Public Function ZoomAndCenterMarkers(ByVal overlayId As String) As Boolean
            Dim found As New List(Of GMapMarker)
            For Each o As GMapOverlay In Overlays
                If o.Id = overlayId Then found.AddRange(o.Markers)
            Next
            If found.Count = 0 Then Return False
            Dim lat As Double = 0, lng As Double = 0
            For Each m As GMapMarker In found
                lat += m.Position.Lat
                lng += m.Position.Lng
            Next
            Position = New GMap.NET.PointLatLng(lat / found.Count, lng / found.Count)
            Zoom = MaxZoom
            Return True
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If CanDragMap AndAlso e.Button = DragButton Then
                dragStart = e.Location
                dragging = True
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If dragging AndAlso (e.X <> dragStart.X OrElse e.Y <> dragStart.Y) Then
                _position = FromLocalToLatLng(Width \ 2 - (e.X - dragStart.X), Height \ 2 - (e.Y - dragStart.Y))
                dragStart = e.Location
                Invalidate()
                RaiseEvent OnMapDrag()
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            dragging = False
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            ' Each wheel event moves the zoom by exactly one level in the direction of Delta and
            ' keeps the centre, ignoring MouseWheelZoomType; GMap.NET reads that setting to decide
            ' whether to zoom about the mouse position.
            Zoom = _zoom + Math.Sign(e.Delta)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.Clear(EmptyTileColor)
            If Not MarkersEnabled Then Return
            For Each o As GMapOverlay In Overlays
                For Each m As GMapMarker In o.Markers
                    Dim p As Point = FromLatLngToLocal(m.Position)
                    e.Graphics.FillEllipse(Brushes.Red, p.X - 5, p.Y - 5, 10, 10)
                    If m.ToolTipText <> "" Then e.Graphics.DrawString(m.ToolTipText, Font, Brushes.White, p.X + 6, p.Y - 6)
                Next
            Next
        End Sub

    End Class

End Namespace

Namespace GMap.NET.WindowsForms.Markers

    Public Enum GMarkerGoogleType
        red_pushpin
        green_pushpin
        yellow_pushpin
    End Enum

    Public Class GMarkerGoogle
        Inherits GMap.NET.WindowsForms.GMapMarker
        Public ReadOnly Type As GMarkerGoogleType
        Public Sub New(ByVal pos As GMap.NET.PointLatLng, ByVal type As GMarkerGoogleType)
            MyBase.New(pos)
            Me.Type = type
        End Sub
    End Class

End Namespace

Namespace GMap.NET.WindowsForms.ToolTips
End Namespace
