Imports GMap.NET.MapProviders

' Base maps beyond the map library's own providers (Maps.vb, cboMapStyle "OpenTopoMap", "BaseMap DE",
' "BaseMap DE S/W"). Each names its tile server; {z}/{x}/{y} are zoom, column and row of a Web-Mercator tile.
Namespace CustomMapProviders

    Public Class OpenTopoMap
        Inherits GMapProvider

        Public Overrides ReadOnly Property Name As String
            Get
                Return "OpenTopoMap"
            End Get
        End Property

        Public Overrides ReadOnly Property TileUrl As String
            Get
                Return "https://tile.opentopomap.org/{z}/{x}/{y}.png"
            End Get
        End Property
    End Class

    ''' <summary>basemap.de raster map in colour.</summary>
    Public Class BaseMap_DE
        Inherits GMapProvider

        Public Overrides ReadOnly Property Name As String
            Get
                Return "BaseMap DE"
            End Get
        End Property

        Public Overrides ReadOnly Property TileUrl As String
            Get
                Return "https://sgx.geodatenzentrum.de/wmts_basemapde/tile/1.0.0/de_basemapde_web_raster_farbe/default/GLOBAL_WEBMERCATOR/{z}/{y}/{x}.png"
            End Get
        End Property
    End Class

    ''' <summary>basemap.de raster map in grey.</summary>
    Public Class BaseMap_DE_BW
        Inherits GMapProvider

        Public Overrides ReadOnly Property Name As String
            Get
                Return "BaseMap DE S/W"
            End Get
        End Property

        Public Overrides ReadOnly Property TileUrl As String
            Get
                Return "https://sgx.geodatenzentrum.de/wmts_basemapde/tile/1.0.0/de_basemapde_web_raster_grau/default/GLOBAL_WEBMERCATOR/{z}/{y}/{x}.png"
            End Get
        End Property
    End Class

End Namespace
