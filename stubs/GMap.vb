' Stand-in for the GMap.NET map control, which can't be had here (no package is served and this
' machine has no network). It holds only the members that Phototagger calls and fetches no tiles:
' it paints a plain background, the provider's name, and the routes and markers of its overlays at
' their places in Web Mercator around Position at Zoom. ToImage returns what it paints.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports GMap.NET.MapProviders

Namespace GMap.NET
    Public Structure PointLatLng
        Public Sub New(lat As Double, lng As Double)
            Me.Lat = lat
            Me.Lng = lng
        End Sub
        Public Property Lat As Double
        Public Property Lng As Double
    End Structure

    Public Enum MouseWheelZoomType
        MousePositionAndCenter
    End Enum
End Namespace

Namespace GMap.NET.MapProviders
    Public Class GMapProvider
        Public Shared WebProxy As System.Net.IWebProxy
        Public ReadOnly Name As String
        Protected Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class OpenCycleMapProvider
        Inherits GMapProvider
        Public Shared ReadOnly Instance As New OpenCycleMapProvider
        Private Sub New()
            MyBase.New("OpenCycleMap")
        End Sub
    End Class

    Public Class OpenStreet4UMapProvider
        Inherits GMapProvider
        Public Shared ReadOnly Instance As New OpenStreet4UMapProvider
        Private Sub New()
            MyBase.New("OpenStreet4UMap")
        End Sub
    End Class

    Public Class BingHybridMapProvider
        Inherits GMapProvider
        Public Shared ReadOnly Instance As New BingHybridMapProvider
        Private Sub New()
            MyBase.New("BingHybridMap")
        End Sub
    End Class

    Public Class GoogleMapProvider
        Inherits GMapProvider
        Public Shared ReadOnly Instance As New GoogleMapProvider
        Private Sub New()
            MyBase.New("GoogleMap")
        End Sub
    End Class
End Namespace

Namespace GMap.NET.WindowsForms
    Public Enum HelperLineOptions
        DontShow
    End Enum

    Public Enum ScaleModes
        [Integer]
    End Enum

    Public MustInherit Class GMapMarker
        Public Property Position As PointLatLng
        Protected Sub New(position As PointLatLng)
            Me.Position = position
        End Sub
        Public MustOverride Sub OnRender(g As Graphics, p As Point)
    End Class

    Public Class GMapRoute
        Public ReadOnly Points As New List(Of PointLatLng)
        Public ReadOnly Stroke As New Pen(Color.MidnightBlue, 3)
        Public ReadOnly Name As String
        Public Sub New(points As IEnumerable(Of PointLatLng), name As String)
            Me.Points.AddRange(points)
            Me.Name = name
        End Sub
    End Class

    ''' <summary>
    ''' A layer of markers and routes. A change to either list repaints the map that shows it.
    ''' </summary>
    Public Class GMapOverlay
        Public ReadOnly Id As String
        Public ReadOnly Markers As New ObservableCollection(Of GMapMarker)
        Public ReadOnly Routes As New ObservableCollection(Of GMapRoute)
        Friend Control As GMapControl
        Public Sub New(id As String)
            Me.Id = id
            AddHandler Markers.CollectionChanged, AddressOf Changed
            AddHandler Routes.CollectionChanged, AddressOf Changed
        End Sub
        Private Sub Changed(sender As Object, e As NotifyCollectionChangedEventArgs)
            If Control IsNot Nothing Then Control.Invalidate()
        End Sub
    End Class

    Public Class GMapControl
        Inherits UserControl

        ''' <summary>
        ''' Bearing, GrayScaleMode, NegativeMode and the other settings down to CacheLocation are
        ''' only stored in this stub and nothing here reads them. GMap.NET rotates the map by
        ''' Bearing and applies the gray-scale and negative modes to its tiles.
        ''' </summary>
        Public Property Bearing As Single
        Public Property CanDragMap As Boolean
        Public Property EmptyTileColor As Color = Color.Navy
        Public Property GrayScaleMode As Boolean
        Public Property HelperLineOption As HelperLineOptions
        Public Property LevelsKeepInMemmory As Integer
        Public Property MarkersEnabled As Boolean
        Public Property MouseWheelZoomType As MouseWheelZoomType
        Public Property NegativeMode As Boolean
        Public Property PolygonsEnabled As Boolean
        Public Property RetryLoadTile As Integer
        Public Property RoutesEnabled As Boolean
        Public Property ScaleMode As ScaleModes
        Public Property SelectedAreaFillColor As Color
        Public Property ShowTileGridLines As Boolean
        Public Property CacheLocation As String
        Public Property MinZoom As Integer = 2
        Public Property MaxZoom As Integer = 19
        Public ReadOnly Overlays As New ObservableCollection(Of GMapOverlay)

        Private _provider As GMapProvider
        Private _position As PointLatLng
        Private _zoom As Double

        Public Sub New()
            DoubleBuffered = True
            AddHandler Overlays.CollectionChanged, AddressOf OverlaysChanged
        End Sub

        Public Property MapProvider As GMapProvider
            Get
                Return _provider
            End Get
            Set(value As GMapProvider)
                _provider = value
                Invalidate()
            End Set
        End Property

        Public Property Position As PointLatLng
            Get
                Return _position
            End Get
            Set(value As PointLatLng)
                _position = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Kept within MinZoom..MaxZoom.</summary>
        Public Property Zoom As Double
            Get
                Return _zoom
            End Get
            Set(value As Double)
                _zoom = Math.Max(MinZoom, Math.Min(MaxZoom, value))
                Invalidate()
            End Set
        End Property

        Private Sub OverlaysChanged(sender As Object, e As NotifyCollectionChangedEventArgs)
            For Each o In Overlays
                o.Control = Me
            Next
            Invalidate()
        End Sub

        ' Web Mercator: the whole world is a square of 256 * 2^Zoom pixels, x from 180° W, y from
        ' the north edge.
        Private Function WorldSize() As Double
            Return 256 * 2 ^ Zoom
        End Function

        Private Function WorldX(lng As Double) As Double
            Return (lng + 180) / 360 * WorldSize()
        End Function

        Private Function WorldY(lat As Double) As Double
            Dim s = Math.Sin(lat * Math.PI / 180)
            Return (0.5 - Math.Log((1 + s) / (1 - s)) / (4 * Math.PI)) * WorldSize()
        End Function

        Private Function FromWorld(x As Double, y As Double) As PointLatLng
            Return New PointLatLng(360 / Math.PI * Math.Atan(Math.Exp((0.5 - y / WorldSize()) * 2 * Math.PI)) - 90, x / WorldSize() * 360 - 180)
        End Function

        ' Position is the centre of the control.
        Private Function ToLocal(p As PointLatLng) As Point
            Return New Point(CInt(WorldX(p.Lng) - WorldX(Position.Lng) + Width / 2), CInt(WorldY(p.Lat) - WorldY(Position.Lat) + Height / 2))
        End Function

        Public Function FromLocalToLatLng(x As Integer, y As Integer) As PointLatLng
            Return FromWorld(WorldX(Position.Lng) + x - Width / 2, WorldY(Position.Lat) + y - Height / 2)
        End Function

        ''' <summary>
        ''' Takes the highest zoom at which the route's points fit into the control and centres
        ''' the map on them.
        ''' </summary>
        Public Function ZoomAndCenterRoute(route As GMapRoute) As Boolean
            If route.Points.Count = 0 Then Return False
            For z = MaxZoom To MinZoom Step -1
                Zoom = z
                Dim xs = route.Points.Select(Function(p) WorldX(p.Lng)).ToList(), ys = route.Points.Select(Function(p) WorldY(p.Lat)).ToList()
                If (xs.Max - xs.Min <= Width AndAlso ys.Max - ys.Min <= Height) OrElse z = MinZoom Then
                    Position = FromWorld((xs.Max + xs.Min) / 2, (ys.Max + ys.Min) / 2)
                    Exit For
                End If
            Next
            Return True
        End Function

        Public Function ToImage() As Image
            Dim bmp As New Bitmap(Width, Height)
            Using g = Graphics.FromImage(bmp)
                Render(g)
            End Using
            Return bmp
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Render(e.Graphics)
        End Sub

        ''' <summary>
        ''' Routes and markers are drawn whatever RoutesEnabled and MarkersEnabled hold, unlike
        ''' GMap.NET, which draws them only while those flags are on.
        ''' </summary>
        Private Sub Render(g As Graphics)
            g.Clear(EmptyTileColor)
            If _provider IsNot Nothing Then g.DrawString(_provider.Name, Font, Brushes.White, 4, 4)
            For Each o In Overlays
                For Each r In o.Routes
                    If r.Points.Count > 1 Then g.DrawLines(r.Stroke, r.Points.Select(AddressOf ToLocal).ToArray())
                Next
                For Each m In o.Markers
                    m.OnRender(g, ToLocal(m.Position))
                Next
            Next
        End Sub
    End Class
End Namespace

Namespace GMap.NET.WindowsForms.Markers
    Public Enum GMarkerGoogleType
        blue
        red_big_stop
    End Enum

    Public Class GMarkerGoogle
        Inherits GMapMarker
        Public ReadOnly Type As GMarkerGoogleType
        Public Sub New(position As PointLatLng, type As GMarkerGoogleType)
            MyBase.New(position)
            Me.Type = type
        End Sub

        ' A dot in the type's colour with a white ring, centred on the point.
        Public Overrides Sub OnRender(g As Graphics, p As Point)
            Dim r = If(Type = GMarkerGoogleType.blue, 6, 9)
            g.FillEllipse(If(Type = GMarkerGoogleType.blue, Brushes.Blue, Brushes.Red), p.X - r, p.Y - r, 2 * r, 2 * r)
            g.DrawEllipse(Pens.White, p.X - r, p.Y - r, 2 * r, 2 * r)
        End Sub
    End Class
End Namespace
