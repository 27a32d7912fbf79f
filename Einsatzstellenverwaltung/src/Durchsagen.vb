' Shows the .mp3 and .wav files found in the "Durchsagen" folder under the program directory and
' plays them one at a time or as a playlist through a shared csMusicLibrary player. laden fills
' the file list, and the click handlers pass the chosen file's path to the player. TrackbarTMR
' polls the player to move the position bar and to start the next playlist entry when a track
' ends. The handlers share the fields modus, i and playlist_aktiv, which decide whether a click
' starts a new track or toggles pause and which playlist entry plays next.
Imports System.IO
Imports ESV1_Core.cls_XML_Verarbeitung
Public Class Durchsagen
#Region "Variablen"
    ''' <summary>
    ''' Path of the current track relative to Application.StartupPath, built as "\Durchsagen\" plus
    ''' name plus extension.
    ''' </summary>
    Dim Datei As String = Nothing
    ''' <summary>
    ''' Holds "start", "normal", "add" or "remove". Every value except "normal" makes the play
    ''' buttons start a fresh track instead of toggling pause.
    ''' </summary>
    Dim modus As String = "start"
    ''' <summary>
    ''' Index of the playlist entry now playing. -1 means before the first entry, because play()
    ''' increments before it reads.
    ''' </summary>
    Dim i As Integer = -1
    Public player As New csMusicLibrary
    ''' <summary>
    ''' Set only while a playlist runs, so the timer knows to move on to the next entry when a song
    ''' ends.
    ''' </summary>
    Dim playlist_aktiv As Boolean = False
#End Region
#Region "Ausführen_beim_Start"
    Private Sub Durchsagen_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Re-runs the permission check whenever the login state changes, not only on load.
        AddHandler funkruf.angemeldet_event, AddressOf angemeldet
        laden()
        angemeldet()
    End Sub
    Private Sub laden()
        If playlistbox.Items.Count <> 0 Then
            schleife.Enabled = True
        Else
            schleife.Enabled = False
        End If
        ' The menu is shown if a user is logged in or the XML setting "Durchsagen" is true.
        If funkruf.angemeldet = True Or CBool(XML_lesen("Durchsagen", False)) = True Then
            DurchsagenMenüStrip.Visible = True
        ElseIf funkruf.angemeldet = False And CBool(XML_lesen("Durchsagen", False)) = False Then
            DurchsagenMenüStrip.Visible = False
        End If

        zeit.Text = Nothing
        DateiLBL.Text = Nothing
        Dim Extension As String = Nothing
        ' Does not clear Dateiübersicht first, so callers that reload must clear it themselves or
        ' entries appear twice.
        If Directory.Exists(Application.StartupPath & "\Durchsagen") Then
            Dim dirinfo As New IO.DirectoryInfo(Application.StartupPath & "\Durchsagen" & "\")
            For Each Datei As FileInfo In dirinfo.GetFiles()
                Extension = Datei.Extension.ToLower
                If Extension = ".mp3" Or Extension = ".wav" Then
                    ' Splits the name into two columns, for example "Alarm.mp3" becomes "Alarm"
                    ' and ".mp3". The play handlers join them again to rebuild the path.
                    Dateiübersicht.Items.Add(Datei.Name.Replace(Extension, "")).SubItems.Add(Extension)
                End If
            Next
        Else
            Directory.CreateDirectory(Application.StartupPath & "\Durchsagen")
            ' The folder exists after CreateDirectory, so this second call reads the (empty)
            ' folder and does not recurse again.
            laden()
        End If
        If Dateiübersicht.Items.Count > 0 Then
            Dateiübersicht.Items.Item(0).Selected = True
        Else
            ' With no files there is nothing to select, and the handlers below read
            ' SelectedItems(0), so they stay disabled.
            VariabelBTN.Enabled = False
            PlaylistabspielenBTN.Enabled = False
            Playbtn.Enabled = False
            stopbtn.Enabled = False
        End If
    End Sub
    Private Sub angemeldet()
        ' Only a user with the Konfigurator flag may delete all announcements. Everyone else sees
        ' the tooltip explaining why the entry is greyed out.
        If funkruf.Konfigurator = True Then
            Me.AlleEinträgeLöschenToolStripMenuItem.Enabled = True
            Me.AlleEinträgeLöschenToolStripMenuItem.ToolTipText = Nothing
        Else
            Me.AlleEinträgeLöschenToolStripMenuItem.ToolTipText = "Sie haben keine Berechtigung, diese Aktion auszuführen!"
            Me.AlleEinträgeLöschenToolStripMenuItem.Enabled = False
        End If
    End Sub
#End Region
#Region "Steuerung"
    Private Sub Playbtn_Click(sender As Object, e As EventArgs) Handles Playbtn.Click
        ' Needs a selected entry. SelectedItems(0) throws if none exists.
        Datei = "\Durchsagen\" & Me.Dateiübersicht.SelectedItems(0).SubItems(0).Text.ToString & Me.Dateiübersicht.SelectedItems(0).SubItems(1).Text.ToString

        DateiLBL.Text = "Aktuelle Wiedergabe: " & Me.Dateiübersicht.SelectedItems(0).SubItems(0).Text.ToString
        ' A new file starts when the player is stopped or another file was just selected (modus
        ' not "normal"). Otherwise the click toggles between pause and resume on the same track.
        If player.currentStatus.StartsWith("stopped") Or modus = "start" Or modus = "add" Or modus = "remove" Then
            ' Switching to "normal" makes the next click on this button pause the track instead of
            ' restarting it.
            modus = "normal"
            player.filename = Application.StartupPath & Datei

            player.playMusic()
            Track.Maximum = player.durationInMS
            Playbtn.Text = "Pause"
            TrackbarTMR.Start()
        ElseIf player.currentStatus.StartsWith("playing") Then
            player.pausePlay()
            Playbtn.Text = "Play"
        ElseIf player.currentStatus.StartsWith("paused") Then
            player.resumePlay()
            Playbtn.Text = "Pause"
        End If
    End Sub

    Private Sub stopbtn_Click(sender As Object, e As EventArgs) Handles stopbtn.Click
        Try
            Track.Enabled = False
            Volume.Enabled = False
            playlist_aktiv = False
            player.stopPlay()
            Playbtn.Text = "Play"
            ' Resetting to -1 makes the next playlist start begin at the first entry. Clearing
            ' playlist_aktiv keeps the timer from advancing.
            i = -1
            Track.Value = 0
            zeit.Text = Nothing
            DateiLBL.Text = Nothing
            PlaylistabspielenBTN.Text = "Playlist abspielen"
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Dateiübersicht_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Dateiübersicht.SelectedIndexChanged
        If Dateiübersicht.Items.Count > 0 Then
            VariabelBTN.Enabled = True
            Playbtn.Enabled = True
            stopbtn.Enabled = True
        End If
        modus = "add"
        Me.VariabelBTN.Text = "zur Playlist hinzufügen"
        Try
            ' SelectionChanged also fires when the selection is removed. Reading SelectedItems(0)
            ' then throws, and the Try absorbs that. The button reads "Pause" only when the
            ' selected file is the one shown as playing.
            If Dateiübersicht.SelectedItems(0).SubItems(0).Text.ToString <> DateiLBL.Text.Replace("Aktuelle Wiedergabe: ", "") Then
                Playbtn.Text = "Play"
            Else
                Playbtn.Text = "Pause"
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Über diesen Button wird unser Track hinzugefügt oder entfernt.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub VariabelBTN_Click(sender As Object, e As EventArgs) Handles VariabelBTN.Click
        ' Duplicates are allowed, and the same file can be added several times.
        If modus = "add" Then
            playlistbox.Items.Add(Dateiübersicht.SelectedItems(0).SubItems(0).Text.ToString).SubItems.Add(Dateiübersicht.SelectedItems(0).SubItems(1).Text.ToString)
        End If
        If modus = "remove" Then
            playlistbox.Items.Remove(playlistbox.SelectedItems(0))
            VariabelBTN.Text = "zur Playlist hinzufügen"
        End If
        ' Playlist controls are enabled only while at least one entry remains.
        If playlistbox.Items.Count <> 0 Then
            PlaylistabspielenBTN.Enabled = True
            schleife.Enabled = True
        Else
            PlaylistabspielenBTN.Enabled = False
            schleife.Enabled = False
            PlaylistabspielenBTN.Text = "Playlist abspielen"
        End If
    End Sub
    Private Sub playlistbox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles playlistbox.SelectedIndexChanged
        ' Selecting in the playlist switches the shared button to removal, and selecting in the
        ' file list switches it back.
        modus = "remove"
        Me.VariabelBTN.Text = "aus Playlist entfernen"
    End Sub
    ''' <summary>
    ''' Diese Funktion übernimmt das auslesen und starten von hinzugefügten tracks.
    ''' </summary>
    Sub play()
        ' Handles a playlist emptied while it was running: the UI is reset and the user is told,
        ' and nothing is played.
        If playlistbox.Items.Count = 0 Then
            Playbtn.Text = "Play"
            i = -1
            dateienLBL.Text = Nothing
            PlaylistabspielenBTN.Text = "Playlist abspielen"
            Track.Value = 0
            zeit.Text = Nothing
            schleife.Checked = False
            Dim newFrm_System_Message As New Info_Dialog("Playlistwiedergabe abgebrochen. Bitte fügen Sie Dateien hinzu", Color.Red)
            newFrm_System_Message.Show()
            PlaylistabspielenBTN.Text = "Playlist abspielen"
            Exit Sub
        End If
        i += 1

        ' Wraps past the end. With 3 entries and i = 2, i becomes 3, which is greater than 2, so
        ' it resets to 0.
        If i > playlistbox.Items.Count - 1 Then i = 0
        Datei = "\Durchsagen\" & playlistbox.Items(i).SubItems(0).Text.ToString & playlistbox.Items(i).SubItems(1).Text.ToString
        player.filename = Application.StartupPath & Datei
        DateiLBL.Text = "Aktuelle Wiedergabe: " & playlistbox.Items(i).SubItems(0).Text.ToString
        ' Set before playback starts. The timer sets it again on each tick while playing.
        Track.Maximum = player.durationInMS

        player.playMusic()
        playlistbox.Items(i).Selected = True
    End Sub
    Private Sub PlaylistabspielenBTN_Click(sender As Object, e As EventArgs) Handles PlaylistabspielenBTN.Click
        If player.currentStatus.StartsWith("playing") Then
            player.pausePlay()
            PlaylistabspielenBTN.Text = "Playlist pausieren"
        ElseIf player.currentStatus.StartsWith("paused") Then
            player.resumePlay()
            PlaylistabspielenBTN.Text = "Playlist abspielen"
        ElseIf player.currentStatus.StartsWith("stopped") Or modus = "start" Or modus = "add" Or modus = "remove" Then
            playlist_aktiv = True
            play()
            PlaylistabspielenBTN.Text = "Playlist pausieren"
        End If
    End Sub
    Private Sub Volume_Scroll(sender As Object, e As EventArgs) Handles Volume.Scroll
        player.volumeLevel = Volume.Value
    End Sub
    Private Sub Track_Scroll(sender As Object, e As EventArgs) Handles Track.Scroll
        ' The track bar works in milliseconds and the player is given seconds. For example, 45500
        ' gives 45.5, which CInt rounds to even, so 46.
        player.changePosition(CInt(Track.Value / 1000))
    End Sub
    Private Sub TrackbarTMR_Tick(sender As Object, e As EventArgs) Handles TrackbarTMR.Tick
        ' Three cases: update progress while playing, reset the UI after a single track ends, or
        ' move on within an active playlist.
        If player.isPlaying Then
            Track.Maximum = player.durationInMS
            Track.Enabled = True
            Volume.Enabled = True
            Track.Value = player.positionInMS
            zeit.Text = player.formatPosition & " / " & player.formatDuration
        ElseIf player.endOfSong = True And playlist_aktiv = False Then
            Track.Enabled = False
            Volume.Enabled = False
            Playbtn.Text = "Play"
            dateienLBL.Text = Nothing
            Track.Value = 0
            zeit.Text = Nothing
        ElseIf player.endOfSong = True And playlist_aktiv = True Then
            ' On the last entry with loop on, -1 makes play() start again at entry 0.
            If i = playlistbox.Items.Count - 1 And schleife.Checked = True Then
                i = -1
            ElseIf i = playlistbox.Items.Count - 1 And schleife.Checked = False Then
                i = -1
                dateienLBL.Text = Nothing
                PlaylistabspielenBTN.Text = "Playlist abspielen"
                Track.Value = 0
                zeit.Text = Nothing
                stopbtn.PerformClick()
                Exit Sub
            End If
            play()
        End If
    End Sub
#End Region
#Region "Button_2"
    ''' <summary>
    ''' Öffnet den Ordner mit den Audiodateien.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub OrdnerÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrdnerÖffnenToolStripMenuItem.Click
        MsgBox("Ordner ""Durchsagen"" wird geöffnet" & vbCrLf & vbCrLf & "Bitte achten Sie darauf, nur "" .mp3 "" oder "" .wav "" Dateien zu verwenden." & vbCrLf & vbCrLf & "Wenn Sie die Änderung durchgeführt haben, klicken Sie auf den Button in der Mitte des Fensters, um zu aktualiseren.")
        ' The folder can be changed outside the program, so the reload button is shown to pick up
        ' those changes.
        Me.Übersicht_neu_laden_BTN.Visible = True
        Process.Start(Application.StartupPath & "\" & "Durchsagen")
    End Sub
    ''' <summary>
    ''' Fügt einzelne Dateien in den Ordner "Durchsagen" ein.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub EinzelneDateiEinfügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinzelneDateiEinfügenToolStripMenuItem.Click
        Using ofd As New OpenFileDialog
            ofd.InitialDirectory = Application.StartupPath
            ofd.Filter = "Sound Dateien(*.mp3) (.*wav) |*.mp3; *.wav"
            ofd.FilterIndex = 1
            ofd.Title = "Sounddatei wählen"
            ofd.RestoreDirectory = True
            If ofd.ShowDialog = DialogResult.OK Then
                ' File.Copy does not overwrite, so copying a file whose name already exists in the
                ' folder throws an IOException.
                File.Copy(ofd.FileName, Application.StartupPath & "\Durchsagen\" & ofd.SafeFileName)
                Dim newFrm_System_Message As New Info_Dialog("Sounddatei erfolgreich eingefügt", Color.Green)
                newFrm_System_Message.Show()
                ' Cleared first because laden appends to the list.
                Dateiübersicht.Items.Clear()
                laden()
            End If
        End Using

    End Sub
    ''' <summary>
    ''' Wird nur aktiviert, wenn der Ordner "durchsagen" geöffnet wurde.
    ''' Bewirkt ein Neuladen der Audiodateien.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Übersicht_neu_laden_BTN_Click(sender As Object, e As EventArgs) Handles Übersicht_neu_laden_BTN.Click
        Dateiübersicht.Items.Clear()
        laden()
        Übersicht_neu_laden_BTN.Visible = False
    End Sub
    Private Sub AlleEinträgeLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleEinträgeLöschenToolStripMenuItem.Click
        ' The default button is No, so pressing Enter does not delete.
        If MessageBox.Show("Wollen Sie ALLE Durchsagen wirklich löschen?" & "", "Durchsagen löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            ' The user must also pass the Konfigurator login. A Result of "False" cancels.
            Dim newFrm_Anmeldung = New Anmelden("Konfigurator", 0)
            newFrm_Anmeldung.ShowDialog()
            If newFrm_Anmeldung.Result = "False" Then
                Dim newFrm_System_Message As New Info_Dialog("Das Löschen aller Durchsagen ist nicht möglich", Color.Red)
                newFrm_System_Message.Show()
                Exit Sub
            End If
            Dim count As Integer = 0
            ' Deletes every file in the folder and its subfolders, of any extension, permanently
            ' and without using the recycle bin.
            For Each strFileName As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Durchsagen\", Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.*")
                My.Computer.FileSystem.DeleteFile(strFileName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                count += 1
            Next
            ' Only the file list is cleared. It is not refilled, because the folder now holds no
            ' files.
            If count > 0 Then
                Dim newFrm_System_Message As New Info_Dialog("Es wurden " & count & " Durchsagen gelöscht", Color.Green)
                newFrm_System_Message.Show()
                Dateiübersicht.Items.Clear()
            End If
        End If
    End Sub
#End Region

End Class
