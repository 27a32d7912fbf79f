' Stand-in for the GMap.NET map library (no tiles are rendered): the map control. It paints a plain
' background (BackColor) and on it the overlays; Position is the centre of the control and Zoom the level of
' the Web-Mercator tile pyramid, so pixel and coordinate conversions are those of a tiled web map.

Imports GMap.NET.MapProviders
Imports GMap.NET.ObjectModel
Imports GMap.NET.Projections
Imports System.Collections.Specialized

Namespace GMap.NET.WindowsForms

    Public Class GMapControl
        Inherits UserControl

        ''' <summary>Raised on mouse up, for any button, for the topmost marker whose area holds the mouse (not after a drag).</summary>
        Public Event OnMarkerClick(item As GMapMarker, e As MouseEventArgs)

        Private _position As PointLatLng
        Private _zoom As Double = 2
        Private _mapProvider As GMapProvider = GMapProviders.OpenStreetMap
        Private _showTileGridLines As Boolean
        Private _markersEnabled As Boolean = True

        ' Mouse state: panning, ALT selection, whether the mouse moved more than 2 px since the button went down.
        Private _schieben As Boolean
        Private _auswaehlen As Boolean
        Private _bewegt As Boolean
        Private _startPunkt As Point
        Private _letzterPunkt As Point
        Private _auswahlStart As PointLatLng
        Private _markerUnterMaus As GMapMarker

        Public ReadOnly Property Overlays As New ObservableCollectionThreadSafe(Of GMapOverlay)
        Public Property ShowCenter As Boolean = True
        Public Property DragButton As MouseButtons = MouseButtons.Left
        Public Property DisableFocusOnMouseEnter As Boolean
        Public Property MinZoom As Integer = 2
        Public Property MaxZoom As Integer = 20
        ''' <summary>The area last drawn with ALT and the drag button held.</summary>
        Public Property SelectedArea As RectLatLng

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
            BackColor = Color.FromArgb(242, 239, 233)
            AddHandler Overlays.CollectionChanged, AddressOf OverlaysGeaendert
        End Sub

        Public ReadOnly Property Manager As GMaps
            Get
                Return GMaps.Instance
            End Get
        End Property

        Public Property CacheLocation As String
            Get
                Return GMaps.Instance.CacheLocation
            End Get
            Set(value As String)
                GMaps.Instance.CacheLocation = value
            End Set
        End Property

        Public Property MapProvider As GMapProvider
            Get
                Return _mapProvider
            End Get
            Set(value As GMapProvider)
                _mapProvider = value
                Neuzeichnen()
            End Set
        End Property

        ''' <summary>The coordinate at the centre of the control.</summary>
        Public Property Position As PointLatLng
            Get
                Return _position
            End Get
            Set(value As PointLatLng)
                _position = value
                Neuzeichnen()
            End Set
        End Property

        ''' <summary>Zoom level, kept between MinZoom and MaxZoom.</summary>
        Public Property Zoom As Double
            Get
                Return _zoom
            End Get
            Set(value As Double)
                _zoom = Math.Max(MinZoom, Math.Min(MaxZoom, value))
                Neuzeichnen()
            End Set
        End Property

        Public Property ShowTileGridLines As Boolean
            Get
                Return _showTileGridLines
            End Get
            Set(value As Boolean)
                _showTileGridLines = value
                Neuzeichnen()
            End Set
        End Property

        Public Property MarkersEnabled As Boolean
            Get
                Return _markersEnabled
            End Get
            Set(value As Boolean)
                _markersEnabled = value
                Neuzeichnen()
            End Set
        End Property

        Private ReadOnly Property Projektion As PureProjection
            Get
                If _mapProvider Is Nothing Then Return MercatorProjection.Instance
                Return _mapProvider.Projection
            End Get
        End Property

#Region "Conversion"

        ''' <summary>Whole-map pixel of the control's top left corner.</summary>
        Private Sub Ursprung(ByRef x As Double, ByRef y As Double)
            Projektion.FromLatLngToPixel(_position, _zoom, x, y)
            x -= Width / 2
            y -= Height / 2
        End Sub

        Private Function ZuLokal(p As PointLatLng) As Point
            Dim ox, oy, px, py As Double
            Ursprung(ox, oy)
            Projektion.FromLatLngToPixel(p, _zoom, px, py)
            Return New Point(CInt(Math.Round(px - ox)), CInt(Math.Round(py - oy)))
        End Function

        Public Function FromLocalToLatLng(x As Integer, y As Integer) As PointLatLng
            Dim ox, oy As Double
            Ursprung(ox, oy)
            Return Projektion.FromPixelToLatLng(ox + x, oy + y, _zoom)
        End Function

        Public Function FromLatLngToLocal(p As PointLatLng) As GPoint
            Dim lokal As Point = ZuLokal(p)
            Return New GPoint(lokal.X, lokal.Y)
        End Function

        ''' <summary>Moves the map content by x/y pixels (positive x shows more of the west).</summary>
        Public Sub Offset(x As Integer, y As Integer)
            Dim mitteX, mitteY As Double
            Projektion.FromLatLngToPixel(_position, _zoom, mitteX, mitteY)
            Position = Projektion.FromPixelToLatLng(mitteX - x, mitteY - y, _zoom)
        End Sub

        Public Sub UpdateRouteLocalPosition(route As GMapRoute)
            route.LocalPoints.Clear()
            For Each p As PointLatLng In route.Points
                route.LocalPoints.Add(ZuLokal(p))
            Next
        End Sub

        Public Sub UpdatePolygonLocalPosition(polygon As GMapPolygon)
            polygon.LocalPoints.Clear()
            For Each p As PointLatLng In polygon.Points
                polygon.LocalPoints.Add(ZuLokal(p))
            Next
        End Sub

        ''' <summary>The marker's area: pixel of its Position plus Offset, Size.</summary>
        Private Function Flaeche(m As GMapMarker) As Rectangle
            Dim p As Point = ZuLokal(m.Position)
            Return New Rectangle(p.X + m.Offset.X, p.Y + m.Offset.Y, m.Size.Width, m.Size.Height)
        End Function

        ''' <summary>Topmost marker of a visible overlay whose area holds the point; with nurToolTip only markers showing a tooltip on mouse-over.</summary>
        Private Function MarkerAn(punkt As Point, nurToolTip As Boolean) As GMapMarker
            If Not _markersEnabled Then Return Nothing
            For i As Integer = Overlays.Count - 1 To 0 Step -1
                Dim o As GMapOverlay = Overlays(i)
                If Not o.IsVisibile Then Continue For
                For j As Integer = o.Markers.Count - 1 To 0 Step -1
                    Dim m As GMapMarker = o.Markers(j)
                    If nurToolTip AndAlso (m.ToolTip Is Nothing OrElse m.ToolTipMode <> MarkerTooltipMode.OnMouseOver OrElse String.IsNullOrEmpty(m.ToolTipText)) Then Continue For
                    If Flaeche(m).Contains(punkt) Then Return m
                Next
            Next
            Return Nothing
        End Function

#End Region

#Region "Painting"

        ''' <summary>
        ''' This only repaints. GMap.NET's ReloadMap also drops the loaded tiles and requests them
        ''' again, which does nothing here because no tiles exist.
        ''' </summary>
        Public Sub ReloadMap()
            Invalidate()
        End Sub

        Friend Sub Neuzeichnen()
            If IsHandleCreated AndAlso Not InvokeRequired Then Invalidate()
        End Sub

        Private Sub OverlaysGeaendert(sender As Object, e As NotifyCollectionChangedEventArgs)
            If e.NewItems IsNot Nothing Then
                For Each o As GMapOverlay In e.NewItems
                    o.Control = Me
                Next
            End If
            Neuzeichnen()
        End Sub

        ''' <summary>
        ''' Only BackColor, the optional tile grid, the overlays, the centre cross, the ALT
        ''' selection and the tooltip are painted. GMap.NET instead draws map tiles from the
        ''' provider or the cache beneath the overlays, while here no tile is requested or drawn.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            If _showTileGridLines Then Gitter(g)
            OnPaintOverlays(g)
            If ShowCenter Then
                Dim mitteX As Integer = Width \ 2, mitteY As Integer = Height \ 2
                g.DrawLine(Pens.Red, mitteX - 5, mitteY, mitteX + 5, mitteY)
                g.DrawLine(Pens.Red, mitteX, mitteY - 5, mitteX, mitteY + 5)
            End If
            If Not SelectedArea.IsEmpty Then
                Dim a As Point = ZuLokal(New PointLatLng(SelectedArea.Lat, SelectedArea.Lng))
                Dim b As Point = ZuLokal(New PointLatLng(SelectedArea.Lat - SelectedArea.HeightLat, SelectedArea.Lng + SelectedArea.WidthLng))
                Using fuellung As New SolidBrush(Color.FromArgb(40, Color.RoyalBlue))
                    g.FillRectangle(fuellung, a.X, a.Y, b.X - a.X, b.Y - a.Y)
                End Using
                g.DrawRectangle(Pens.RoyalBlue, a.X, a.Y, b.X - a.X, b.Y - a.Y)
            End If
            ' The tooltip of the marker under the mouse, as long as that marker is still shown.
            Dim m As GMapMarker = _markerUnterMaus
            If m IsNot Nothing AndAlso m.ToolTip IsNot Nothing AndAlso _markersEnabled AndAlso m.Overlay IsNot Nothing AndAlso
               m.Overlay.IsVisibile AndAlso Overlays.Contains(m.Overlay) AndAlso m.Overlay.Markers.Contains(m) Then
                m.ToolTip.Zeichnen(g, m.ToolTipText, ZuLokal(m.Position))
            End If
        End Sub

        ''' <summary>Tile borders (no tiles are drawn).</summary>
        Private Sub Gitter(g As Graphics)
            Dim ox, oy As Double
            Ursprung(ox, oy)
            Dim k As Integer = Projektion.TileSize
            Dim x As Double = Math.Ceiling(ox / k) * k - ox
            Do While x < Width
                g.DrawLine(Pens.LightGray, CSng(x), 0, CSng(x), Height)
                x += k
            Loop
            Dim y As Double = Math.Ceiling(oy / k) * k - oy
            Do While y < Height
                g.DrawLine(Pens.LightGray, 0, CSng(y), Width, CSng(y))
                y += k
            Loop
        End Sub

        ''' <summary>Draws the visible overlays in order, each as polygons, routes, then markers (through their OnRender).</summary>
        Protected Overridable Sub OnPaintOverlays(g As Graphics)
            For Each o As GMapOverlay In Overlays
                If Not o.IsVisibile Then Continue For
                For Each polygon As GMapPolygon In o.Polygons
                    UpdatePolygonLocalPosition(polygon)
                    Dim punkte As Point() = polygon.LocalPoints.ToArray()
                    If punkte.Length > 2 AndAlso polygon.Fill IsNot Nothing Then g.FillPolygon(polygon.Fill, punkte)
                    If punkte.Length > 1 AndAlso polygon.Stroke IsNot Nothing Then g.DrawPolygon(polygon.Stroke, punkte)
                Next
                For Each route As GMapRoute In o.Routes
                    UpdateRouteLocalPosition(route)
                    If route.LocalPoints.Count > 1 AndAlso route.Stroke IsNot Nothing Then g.DrawLines(route.Stroke, route.LocalPoints.ToArray())
                Next
                If _markersEnabled Then
                    For Each m As GMapMarker In o.Markers
                        Dim p As Point = ZuLokal(m.Position)
                        m.LocalPosition = New Point(p.X + m.Offset.X, p.Y + m.Offset.Y)
                        m.OnRender(g)
                    Next
                End If
            Next
        End Sub

        ''' <summary>The control as it is painted now.</summary>
        Public Function ToImage() As Image
            Try
                Dim bild As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
                DrawToBitmap(bild, New Rectangle(0, 0, bild.Width, bild.Height))
                Return bild
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

#End Region

#Region "Mouse"

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            If Not DisableFocusOnMouseEnter Then Focus()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _bewegt = False
            _startPunkt = e.Location
            _letzterPunkt = e.Location
            If e.Button = DragButton Then
                If (ModifierKeys And Keys.Alt) = Keys.Alt Then
                    _auswaehlen = True
                    _auswahlStart = FromLocalToLatLng(e.X, e.Y)
                    SelectedArea = Nothing
                Else
                    _schieben = True
                End If
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If (_schieben OrElse _auswaehlen) AndAlso (Math.Abs(e.X - _startPunkt.X) > 2 OrElse Math.Abs(e.Y - _startPunkt.Y) > 2) Then _bewegt = True
            If _schieben Then
                If e.Location <> _letzterPunkt Then Offset(e.X - _letzterPunkt.X, e.Y - _letzterPunkt.Y)
                _letzterPunkt = e.Location
            ElseIf _auswaehlen Then
                Dim p As PointLatLng = FromLocalToLatLng(e.X, e.Y)
                SelectedArea = New RectLatLng(Math.Max(p.Lat, _auswahlStart.Lat), Math.Min(p.Lng, _auswahlStart.Lng),
                                              Math.Abs(p.Lng - _auswahlStart.Lng), Math.Abs(p.Lat - _auswahlStart.Lat))
                Invalidate()
            Else
                Dim m As GMapMarker = MarkerAn(e.Location, True)
                If m IsNot _markerUnterMaus Then
                    _markerUnterMaus = m
                    Invalidate()
                End If
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _schieben = False
            _auswaehlen = False
            If Not _bewegt Then
                Dim m As GMapMarker = MarkerAn(e.Location, False)
                If m IsNot Nothing Then RaiseEvent OnMarkerClick(m, e)
            End If
            _bewegt = False
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            If _markerUnterMaus IsNot Nothing Then
                _markerUnterMaus = Nothing
                Invalidate()
            End If
        End Sub

#End Region

    End Class

End Namespace
