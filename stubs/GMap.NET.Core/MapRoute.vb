' Stand-in for the GMap.NET map library (no tiles are rendered): the point list behind routes and polygons,
' and the collection type of overlays, markers, routes and polygons.

Namespace GMap.NET

    Public Class MapRoute
        ''' <summary>The constructor copies the points passed in; later changes go through Points.</summary>
        Public ReadOnly Property Points As New List(Of PointLatLng)
        Public Property Name As String
        Public Property Tag As Object

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Sub New(points As IEnumerable(Of PointLatLng), name As String)
            Me.Points.AddRange(points)
            Me.Name = name
        End Sub

        Public Sub Clear()
            Points.Clear()
        End Sub
    End Class

End Namespace

Namespace GMap.NET.ObjectModel

    ''' <summary>An observable list; its change events let the map repaint. Changes are expected on the UI thread.</summary>
    Public Class ObservableCollectionThreadSafe(Of T)
        Inherits System.Collections.ObjectModel.ObservableCollection(Of T)
    End Class

End Namespace
