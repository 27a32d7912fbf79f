' Stand-in for the GMap.NET map library (no tiles are rendered): overlays and the routes and polygons they hold.

Imports GMap.NET.ObjectModel
Imports System.Collections.Specialized

Namespace GMap.NET.WindowsForms

    ''' <summary>One layer of the map: polygons, then routes, then markers are drawn, each in list order.</summary>
    Public Class GMapOverlay
        Public Property Id As String
        Public ReadOnly Property Markers As New ObservableCollectionThreadSafe(Of GMapMarker)
        Public ReadOnly Property Routes As New ObservableCollectionThreadSafe(Of GMapRoute)
        Public ReadOnly Property Polygons As New ObservableCollectionThreadSafe(Of GMapPolygon)
        ''' <summary>(sic) False leaves the whole layer out of the paint and of mouse hits.</summary>
        Public Property IsVisibile As Boolean = True

        Public Property Control As GMapControl
            Get
                Return _control
            End Get
            Friend Set(value As GMapControl)
                _control = value
            End Set
        End Property
        Private _control As GMapControl

        Public Sub New(id As String)
            Me.Id = id
            AddHandler Markers.CollectionChanged, AddressOf MarkersGeaendert
            AddHandler Routes.CollectionChanged, AddressOf Geaendert
            AddHandler Polygons.CollectionChanged, AddressOf Geaendert
        End Sub

        Private Sub MarkersGeaendert(sender As Object, e As NotifyCollectionChangedEventArgs)
            If e.NewItems IsNot Nothing Then
                For Each m As GMapMarker In e.NewItems
                    m.Overlay = Me
                Next
            End If
            Geaendert(sender, e)
        End Sub

        Private Sub Geaendert(sender As Object, e As NotifyCollectionChangedEventArgs)
            If _control IsNot Nothing Then _control.Neuzeichnen()
        End Sub
    End Class

    Public Class GMapRoute
        Inherits MapRoute

        Public Stroke As New Pen(Color.FromArgb(160, Color.MidnightBlue), 4)
        ''' <summary>Pixel positions of Points, set by the map before each paint.</summary>
        Friend ReadOnly LocalPoints As New List(Of Point)

        Public Sub New(name As String)
            MyBase.New(name)
        End Sub

        Public Sub New(points As IEnumerable(Of PointLatLng), name As String)
            MyBase.New(points, name)
        End Sub
    End Class

    Public Class GMapPolygon
        Inherits MapRoute

        Public Stroke As New Pen(Color.FromArgb(160, Color.MidnightBlue), 4)
        Public Fill As Brush = New SolidBrush(Color.FromArgb(50, Color.MidnightBlue))
        Friend ReadOnly LocalPoints As New List(Of Point)

        Public Sub New(points As List(Of PointLatLng), name As String)
            MyBase.New(points, name)
        End Sub
    End Class

End Namespace
