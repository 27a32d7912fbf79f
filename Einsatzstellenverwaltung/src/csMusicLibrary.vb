Imports System.IO
Imports System.Media

''' <summary>
''' The program's player for the announcement files (Durchsagen). It plays WAV files through
''' System.Media.SoundPlayer, which can neither pause, seek nor set a volume: positions are
''' counted with a Stopwatch from where playback began, durations come from the WAV header, and
''' pausing stops the sound and keeps the position. Resuming or changePosition starts a copy of
''' the file that begins at that position. volumeLevel is only stored. A file that is no WAV
''' (e.g. .mp3) has duration 0 and counts as ended at once.
''' currentStatus gives "playing", "paused" or "stopped".
''' </summary>
Public Class csMusicLibrary

    Private player As SoundPlayer
    Private m_filename As String = Nothing
    Private m_status As String = "stopped"
    Private ReadOnly uhr As New Stopwatch
    ''' <summary>Position in ms at which the running (or paused) part began.</summary>
    Private startMS As Integer = 0

    ' From the WAV header of the current file.
    Private wavDaten As Byte() = Nothing
    Private datenStart As Integer = 0
    Private datenLänge As Integer = 0
    Private bytesProSekunde As Integer = 0
    Private blockGröße As Integer = 1

    Public Property volumeLevel As Integer

    Public Property filename As String
        Get
            Return m_filename
        End Get
        Set(value As String)
            stopPlay()
            m_filename = value
            Kopf_lesen()
        End Set
    End Property

    Public ReadOnly Property durationInMS As Integer
        Get
            If bytesProSekunde = 0 Then Return 0
            Return CInt(CLng(datenLänge) * 1000 \ bytesProSekunde)
        End Get
    End Property

    Public ReadOnly Property positionInMS As Integer
        Get
            Return CInt(Math.Min(startMS + uhr.ElapsedMilliseconds, durationInMS))
        End Get
    End Property

    Public ReadOnly Property endOfSong As Boolean
        Get
            Return m_status = "playing" AndAlso positionInMS >= durationInMS
        End Get
    End Property

    Public ReadOnly Property currentStatus As String
        Get
            If endOfSong Then Return "stopped"
            Return m_status
        End Get
    End Property

    Public ReadOnly Property isPlaying As Boolean
        Get
            Return currentStatus = "playing"
        End Get
    End Property

    Public ReadOnly Property formatPosition As String
        Get
            Return Zeit_formatieren(positionInMS)
        End Get
    End Property

    Public ReadOnly Property formatDuration As String
        Get
            Return Zeit_formatieren(durationInMS)
        End Get
    End Property

    Public Sub playMusic()
        Abspielen_ab(0)
    End Sub

    Public Sub pausePlay()
        If Not isPlaying Then Exit Sub
        startMS = positionInMS
        uhr.Reset()
        If player IsNot Nothing Then player.Stop()
        m_status = "paused"
    End Sub

    Public Sub resumePlay()
        If m_status = "paused" Then Abspielen_ab(startMS)
    End Sub

    Public Sub stopPlay()
        If player IsNot Nothing Then player.Stop()
        uhr.Reset()
        startMS = 0
        m_status = "stopped"
    End Sub

    ''' <summary>Jumps to the given second: while playing it plays on from there, while paused resume starts there.</summary>
    Public Sub changePosition(seconds As Integer)
        Dim ziel As Integer = Math.Max(0, Math.Min(seconds * 1000, durationInMS))
        If isPlaying Then
            Abspielen_ab(ziel)
        ElseIf m_status = "paused" Then
            startMS = ziel
        End If
    End Sub

    ''' <summary>
    ''' Plays the file from the given position: SoundPlayer gets a copy of the header followed by
    ''' the sound data from that point on.
    ''' </summary>
    Private Sub Abspielen_ab(positionMS As Integer)
        If player IsNot Nothing Then player.Stop()
        If durationInMS > 0 Then
            Dim versatz As Integer = CInt(CLng(positionMS) * bytesProSekunde \ 1000)
            versatz -= versatz Mod blockGröße
            Dim rest As Integer = datenLänge - versatz
            Dim teil(datenStart + rest - 1) As Byte
            Array.Copy(wavDaten, 0, teil, 0, datenStart)
            Array.Copy(wavDaten, datenStart + versatz, teil, datenStart, rest)
            BitConverter.GetBytes(teil.Length - 8).CopyTo(teil, 4)
            BitConverter.GetBytes(rest).CopyTo(teil, datenStart - 4)
            player = New SoundPlayer(New MemoryStream(teil))
            player.Play()
        End If
        startMS = positionMS
        uhr.Restart()
        m_status = "playing"
    End Sub

    ''' <summary>Reads format and data chunk of a RIFF/WAVE file; anything else leaves the duration at 0.</summary>
    Private Sub Kopf_lesen()
        wavDaten = Nothing
        datenStart = 0
        datenLänge = 0
        bytesProSekunde = 0
        blockGröße = 1
        If m_filename Is Nothing OrElse Not File.Exists(m_filename) Then Exit Sub

        Dim daten As Byte() = File.ReadAllBytes(m_filename)
        If daten.Length < 12 OrElse System.Text.Encoding.ASCII.GetString(daten, 0, 4) <> "RIFF" OrElse System.Text.Encoding.ASCII.GetString(daten, 8, 4) <> "WAVE" Then Exit Sub

        Dim pos As Integer = 12
        Dim bps As Integer = 0
        Do While pos + 8 <= daten.Length
            Dim kennung As String = System.Text.Encoding.ASCII.GetString(daten, pos, 4)
            Dim größe As Integer = BitConverter.ToInt32(daten, pos + 4)
            If größe < 0 OrElse größe > daten.Length - pos - 8 Then größe = daten.Length - pos - 8
            If kennung = "fmt " AndAlso pos + 22 <= daten.Length Then
                bps = BitConverter.ToInt32(daten, pos + 16)
                blockGröße = Math.Max(1, CInt(BitConverter.ToInt16(daten, pos + 20)))
            ElseIf kennung = "data" Then
                datenStart = pos + 8
                datenLänge = größe
                Exit Do
            End If
            pos += 8 + größe + (größe And 1)
        Loop
        If datenStart = 0 OrElse bps <= 0 Then Exit Sub
        bytesProSekunde = bps
        wavDaten = daten
    End Sub

    Private Function Zeit_formatieren(ms As Integer) As String
        Return TimeSpan.FromMilliseconds(ms).ToString("mm\:ss")
    End Function
End Class
