' Stand-in for the GMap.NET map library (no tiles are rendered): the cache manager. There are no tiles, so
' the cache is one file in the map's cache folder, which export copies out and import copies in.

Imports GMap.NET.Internals

Namespace GMap.NET

    Public Class GMaps
        Public Shared ReadOnly Instance As New GMaps

        Public UseMemoryCache As Boolean = True
        Public UseGeocoderCache As Boolean
        Public UseDirectionsCache As Boolean
        Public UsePlacemarkCache As Boolean

        Public Property Mode As AccessMode = AccessMode.ServerAndCache

        ''' <summary>Cache folder; set through GMapControl.CacheLocation.</summary>
        Public Property CacheLocation As String = ""

        Private Sub New()
        End Sub

        Public Function ExportToGMDB(file As String) As Boolean
            Try
                Dim cache As String = CacheDatei.Pfad(CacheLocation)
                If Not IO.File.Exists(cache) Then IO.File.WriteAllBytes(cache, New Byte() {})
                If IO.Path.GetFullPath(cache) <> IO.Path.GetFullPath(file) Then IO.File.Copy(cache, file, True)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function ImportFromGMDB(file As String) As Boolean
            Try
                If Not IO.File.Exists(file) Then Return False
                Dim cache As String = CacheDatei.Pfad(CacheLocation)
                If IO.Path.GetFullPath(cache) <> IO.Path.GetFullPath(file) Then IO.File.Copy(file, cache, True)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

End Namespace

Namespace GMap.NET.Internals

    ''' <summary>Where the cache file lies.</summary>
    Public NotInheritable Class CacheDatei
        Private Sub New()
        End Sub

        ''' <summary>TileCache.gmdb in the folder (the program's folder when none is set); the folder is created.</summary>
        Public Shared Function Pfad(ordner As String) As String
            If String.IsNullOrEmpty(ordner) Then ordner = AppDomain.CurrentDomain.BaseDirectory
            ordner = ordner.Replace("\"c, IO.Path.DirectorySeparatorChar)
            IO.Directory.CreateDirectory(ordner)
            Return IO.Path.Combine(ordner, "TileCache.gmdb")
        End Function
    End Class

End Namespace
