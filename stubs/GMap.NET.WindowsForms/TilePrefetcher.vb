' Stand-in for the GMap.NET map library (no tiles are rendered): the prefetch window. It counts the tiles of
' the area at one zoom level and ends at once, as there is no tile source to load them from.

Imports GMap.NET.MapProviders

Namespace GMap.NET

    Public Class TilePrefetcher
        Inherits Form

        Public ShowCompleteMessage As Boolean = True

        Private ReadOnly _hinweis As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
        Private ReadOnly _fortschritt As New ProgressBar With {.Dock = DockStyle.Bottom}
        Private _anzahl As Double

        Public Sub New()
            Text = "Kacheln vorladen"
            ClientSize = New Size(360, 80)
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.CenterScreen
            Controls.Add(_hinweis)
            Controls.Add(_fortschritt)
        End Sub

        ''' <summary>Runs over the area at this zoom in a modal window that closes when done; sleep and retry are not needed.</summary>
        Public Sub Start(area As RectLatLng, zoom As Integer, provider As GMapProvider, sleep As Integer, retry As Integer)
            Dim projektion As PureProjection = provider.Projection
            Dim x1, y1, x2, y2 As Double
            projektion.FromLatLngToPixel(New PointLatLng(area.Lat, area.Lng), zoom, x1, y1)
            projektion.FromLatLngToPixel(New PointLatLng(area.Lat - area.HeightLat, area.Lng + area.WidthLng), zoom, x2, y2)
            Dim k As Integer = projektion.TileSize
            _anzahl = (Math.Floor(x2 / k) - Math.Floor(x1 / k) + 1) * (Math.Floor(y2 / k) - Math.Floor(y1 / k) + 1)
            _hinweis.Text = provider.Name & ", Zoom " & zoom & ": " & _anzahl & " Kacheln" & vbNewLine & "keine Kachelquelle, nichts zu laden"
            ShowDialog()
            Dispose()
        End Sub

        Protected Overrides Sub OnShown(e As EventArgs)
            MyBase.OnShown(e)
            _fortschritt.Value = _fortschritt.Maximum
            If ShowCompleteMessage Then MessageBox.Show(Me, "Vorladen beendet: " & _anzahl & " Kacheln", Text)
            Close()
        End Sub
    End Class

End Namespace
