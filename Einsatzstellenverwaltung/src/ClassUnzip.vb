Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Extracts a zip file into target, relative to the zip's folder ("" = the zip's folder itself),
''' overwriting existing files. UnzipNow works synchronously and raises UnzipFinishd at the end.
''' </summary>
Public Class ClassUnzip
    Private ReadOnly Zipdatei As String
    Private ReadOnly Ziel As String

    Public Event UnzipFinishd()

    Public Sub New(zipPath As String, target As String)
        Zipdatei = zipPath
        Ziel = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(zipPath)), target))
        If Not Ziel.EndsWith(Path.DirectorySeparatorChar) Then Ziel &= Path.DirectorySeparatorChar
    End Sub

    Public Sub UnzipNow()
        Using Archiv As ZipArchive = ZipFile.OpenRead(Zipdatei)
            For Each Eintrag As ZipArchiveEntry In Archiv.Entries
                Dim Datei As String = Path.GetFullPath(Path.Combine(Ziel, Eintrag.FullName))
                ' Entries pointing outside the target folder are skipped.
                If Not Datei.StartsWith(Ziel, StringComparison.OrdinalIgnoreCase) Then Continue For
                If Eintrag.Name = "" Then
                    Directory.CreateDirectory(Datei)
                Else
                    Directory.CreateDirectory(Path.GetDirectoryName(Datei))
                    Eintrag.ExtractToFile(Datei, True)
                End If
            Next
        End Using
        RaiseEvent UnzipFinishd()
    End Sub
End Class
