' Stand-in for the updater controller (updateSystemDotNet.Controller.dll), which is not available
' here. It only looks for an update and reports it; it downloads and installs nothing.
' Format read from updateUrl: plain text, one release per line, "<version> [alpha|beta|final]",
' e.g. "1.2.3.4 final". A line without a channel word counts as final; lines without a version
' are skipped. The highest version among the channels switched on in releaseFilter is compared
' with the version of the host program (the entry assembly).
' projectId, publicKey, restartApplication, autoCloseHostApplication and retrieveHostVersion are
' kept but have no effect.

Imports System.Text.RegularExpressions

Namespace updateSystemDotNet.Controller

    ''' <summary>Which release channels count as updates.</summary>
    Public Class ReleaseFilterOptions
        Public Property checkForAlpha As Boolean
        Public Property checkForBeta As Boolean
        Public Property checkForFinal As Boolean
    End Class

End Namespace

Namespace updateSystemDotNet

    Public Class updateController
        Public Property updateUrl As String
        Public Property projectId As String
        Public Property publicKey As String
        Public ReadOnly Property releaseFilter As New Controller.ReleaseFilterOptions
        Public Property restartApplication As Boolean
        Public Property autoCloseHostApplication As Boolean
        Public Property retrieveHostVersion As Boolean

        ''' <summary>True when the update information names a newer version; False also when it can't be read.</summary>
        Public Function checkForUpdates() As Boolean
            Try
                Return NeuereVersion() IsNot Nothing
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Looks for an update and shows the outcome in a message box.</summary>
        Public Sub updateInteractive()
            Try
                Dim neu As Version = NeuereVersion()
                If neu Is Nothing Then
                    MessageBox.Show("Keine neuere Version gefunden (installiert: " & HostVersion.ToString & ").", "Update")
                Else
                    MessageBox.Show("Neue Version verfügbar: " & neu.ToString & " (installiert: " & HostVersion.ToString & ").", "Update")
                End If
            Catch ex As Exception
                MessageBox.Show("Updateinformationen konnten nicht gelesen werden: " & ex.Message, "Update")
            End Try
        End Sub

        Private Function HostVersion() As Version
            Dim host As Reflection.Assembly = If(Reflection.Assembly.GetEntryAssembly, Reflection.Assembly.GetCallingAssembly)
            Return host.GetName.Version
        End Function

        ''' <summary>The highest allowed version above the host's, or Nothing.</summary>
        Private Function NeuereVersion() As Version
            Dim text As String
            Using client As New Net.WebClient
                text = client.DownloadString(updateUrl)
            End Using
            Dim beste As Version = HostVersion()
            Dim gefunden As Version = Nothing
            For Each zeile As String In text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim m As Match = Regex.Match(zeile, "(\d+(\.\d+){1,3})\s*(\w*)")
                If Not m.Success Then Continue For
                Dim kanal As String = m.Groups(3).Value.ToLower
                If kanal = "alpha" And Not releaseFilter.checkForAlpha Then Continue For
                If kanal = "beta" And Not releaseFilter.checkForBeta Then Continue For
                If kanal <> "alpha" And kanal <> "beta" And Not releaseFilter.checkForFinal Then Continue For
                Dim v As New Version(m.Groups(1).Value)
                If v > beste Then
                    beste = v
                    gefunden = v
                End If
            Next
            Return gefunden
        End Function
    End Class

End Namespace
