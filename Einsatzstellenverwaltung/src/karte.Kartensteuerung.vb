' Event handlers of the map user control that connect its buttons, tabs, text fields and list
' views to the GMap.NET map Lagekarte_map and its marker overlays. The handlers share state kept
' on the class: the overlays, the database objects con, cmd and reader, the measuring route
' messroute, and the drawing fields _Forecolor, _Backcolor and _Beschreibung. Typed coordinates in
' one of five formats are turned into a PointLatLng and shown as a single cross marker. Symbol
' lists are filled from vehicle rows of the current operation and from image files under
' Taktzeichen_path. The measuring and polygon modes are check buttons that switch each other off
' and signal the active mode through a hand cursor and a red background.
Imports System.IO
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Partial Public Class karte
    Inherits UserControl

#Region "Lagekarte/Kartensteuerung"

    ''' <summary>
    ''' Six radio buttons share this handler, and Select Case True picks the tab of the button that
    ''' raised the event, with TP_Funktionen as the default. CheckedChanged fires twice per switch,
    ''' once for the button losing the check and once for the one gaining it, so only the checked
    ''' button selects its tab, while the other one gets its normal background back.
    ''' </summary>
    Private Sub Lagekarte_Menü(sender As Object, e As EventArgs) Handles Zeichen_BTN.CheckedChanged, Schadenskonten_BTN.CheckedChanged, _
         Koordinaten_BTN.CheckedChanged, Funktion_BTN.CheckedChanged, Werkzeuge_BTN.CheckedChanged, Ansicht_BTN.CheckedChanged
        Dim tab As TabPage = TP_Funktionen
        Select Case True
            Case sender Is Zeichen_BTN
                tab = TP_Takt_Zeichen
            Case sender Is Ansicht_BTN
                tab = TP_Ansicht
            Case sender Is Funktion_BTN
                tab = TP_Funktionen
            Case sender Is Koordinaten_BTN
                tab = TP_Koordinaten
            Case sender Is Schadenskonten_BTN
                tab = TP_Schadenskonten
            Case sender Is Werkzeuge_BTN
                tab = TP_Werkzeuge
        End Select
        ' Every sender listed in Handles is cast to RadioButton, so any control added to that list
        ' must be a RadioButton.
        If CType(sender, RadioButton).Checked Then
            tabKarte.SelectedTab = tab
            CType(sender, RadioButton).BackColor = Drawing.Color.LightBlue
        Else
            CType(sender, RadioButton).BackColor = Drawing.SystemColors.Control
        End If
    End Sub

    Private Sub Straße_Ort_KeyDown(sender As Object, e As KeyEventArgs) Handles txtStraße.KeyDown, txtOrt.KeyDown
        ' The street directory is opened with True before anfliegen is called, and anfliegen reads
        ' both text fields, whichever of the two fields got the Enter key.
        If e.KeyCode = Keys.Enter Then
            straßenverzeichnis_aufrufen(True)
            anfliegen(txtStraße.Text, txtOrt.Text)
        End If
    End Sub

    Private Sub txtOrt_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles txtOrt.MouseDoubleClick, txtStraße.MouseDoubleClick
        ' Both fields open the street directory with False, unlike the Enter path above, and no
        ' fly-to follows.
        straßenverzeichnis_aufrufen(False)
    End Sub

    Private Sub btn_home_Click(sender As Object, e As EventArgs) Handles btn_home.Click
        GoHome()
    End Sub

    Private Sub btnKarteNeuLaden_Click(sender As Object, e As EventArgs) Handles btnKarteNeuLaden.Click
        KarteAktualisieren()
    End Sub

    Private Sub btnLeeren_Click(sender As Object, e As EventArgs) Handles btnLeeren.Click
        ' Only the free markers, the coordinate cross and the tactical symbols are removed.
        ' Objects, hydrants, operations, lines and measurements stay on their overlays.
        overlayMarker.Markers.Clear()
        overlayUTM.Markers.Clear()
        Lagekarte_map.ReloadMap()
        overlayTaktZeichen.Markers.Clear()
    End Sub

    ''' <summary>
    ''' Saves a PNG snapshot of the map view through a save dialog.
    ''' </summary>
    Private Sub btnBildSpeichern_Click(sender As Object, e As EventArgs) Handles Bildspeichern_BTN.Click
        Try
            Using sfd As New SaveFileDialog
                sfd.Filter = "PNG (*.png)|*.png"
                ' The proposed file name is "Karte " followed by the current time in
                ' day_month_year hour_minute form, with underscores because colons are not allowed
                ' in file names.
                sfd.FileName = "Karte " & System.DateTime.Now.ToString("dd_MM_yyyy HH_mm")
                sfd.RestoreDirectory = True
                ' The two vehicle preselection panels lie over the map, so they are hidden and
                ' Me.Refresh repaints before ToImage, which keeps them out of the picture. They
                ' are shown again before the dialog opens.
                FzgVorauswahl_PNL.Visible = False
                FzgVorauswahl_Hilfs_PNL.Visible = False
                Me.Refresh()
                Dim imag As System.Drawing.Image = Lagekarte_map.ToImage
                FzgVorauswahl_PNL.Visible = True
                FzgVorauswahl_Hilfs_PNL.Visible = True
                If imag IsNot Nothing Then
                    ' The Using disposes the captured bitmap whether the user saves or cancels.
                    Using img As Image = imag
                        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                            img.Save(sfd.FileName)
                            MessageBox.Show("Bild gespeichert", "Karte", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End If
            End Using
        Catch ex As Exception
            ' Any failure while capturing or writing the image ends up here as a message box.
            MessageBox.Show("Speichern fehlgeschlagen: " & ex.Message, "Karte", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnGeheZu_Click(sender As Object, e As EventArgs) Handles btnGeheZu.Click
        anfliegen(txtStraße.Text, txtOrt.Text)
    End Sub

    Private Sub GET_UTM_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Koordinate_BTN.CheckedChanged
        ' Koordinate_BTN is a check button for the coordinate pick mode. The hand cursor and red
        ' background show the mode is active, and unchecking restores both.
        If Koordinate_BTN.CheckState = CheckState.Checked Then
            Me.Cursor = Cursors.Hand
            Koordinate_BTN.BackColor = Drawing.Color.Red
        Else
            Me.Cursor = Cursors.Default
            Koordinate_BTN.BackColor = Drawing.SystemColors.Control
        End If
    End Sub

    Private Sub Einsatzübersicht_BTN_Click(sender As Object, e As EventArgs) Handles Einsatzübersicht_BTN.Click
        ' The operation chooser opens non-modally with this control as owner, passing "Karte",
        ' False and three empty strings.
        Dim frm As Einsatz_wahl = New Einsatz_wahl("Karte", False, "", "", "")
        frm.Show(Me)
    End Sub

    Private Sub BTN_Marker_Click(sender As Object, e As EventArgs) Handles BTN_Marker.Click
        ' textmarker is shown without an owner or a modal wait.
        textmarker.Show()
    End Sub

    Private Sub btnPrefetch_Click(sender As Object, e As EventArgs) Handles btnPrefetch.Click
        ' SelectedArea stays empty until the user marks a rectangle with ALT held down, as the
        ' message in the Else branch says.
        Dim area As GMap.NET.RectLatLng = Lagekarte_map.SelectedArea
        If Not area.IsEmpty Then
            ' A separate TilePrefetcher is started for every zoom level from MinZoom to MaxZoom.
            ' Each level has about four times the tiles of the one before, so a large area at the
            ' top levels means many downloads.
            For z As Integer = Lagekarte_map.MinZoom To Lagekarte_map.MaxZoom
                Dim pf As GMap.NET.TilePrefetcher = New GMap.NET.TilePrefetcher()

                pf.ShowCompleteMessage = False
                pf.Start(area, z, Lagekarte_map.MapProvider, 100, 1)
            Next
        Else
            MessageBox.Show("Kartenareal mit ALT auswählen", "Karte", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' Writes the map tile cache to a .gmdb file chosen by the user. The dialog opens in
        ' Startpfad with map_export.gmdb filled in.
        With dlgExport
            .DefaultExt = ".gmdb"
            .Filter = "MapDatabase (*.gmdb)|*.gmdb"
            .FileName = "map_export.gmdb"
            .RestoreDirectory = True
            .Title = "Export"
            .InitialDirectory = Startpfad
        End With
        If dlgExport.ShowDialog() = DialogResult.OK Then
            Lagekarte_map.Manager.ExportToGMDB(dlgExport.FileName)
        End If
    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        ' Loads tiles from a .gmdb file into the map cache. The dialog starts out the same way as
        ' the export dialog, including the same proposed file name.
        With dlgImport
            .DefaultExt = ".gmdb"
            .Filter = "MapDatabase (*.gmdb)|*.gmdb"
            .FileName = "map_export.gmdb"
            .RestoreDirectory = True
            .Title = "Import"
            .InitialDirectory = Startpfad
        End With
        If dlgImport.ShowDialog() = DialogResult.OK Then
            Lagekarte_map.Manager.ImportFromGMDB(dlgImport.FileName)
        End If
    End Sub

    Private Sub cboCacheMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCacheMode.SelectedIndexChanged
        Select Case cboCacheMode.SelectedItem.ToString
            Case "Server only"

                ' The two server modes are set only when check_online returns True. Otherwise
                ' Manager.Mode keeps its earlier value even though the combo box shows the new
                ' choice.
                If check_online() Then
                    Lagekarte_map.Manager.Mode = AccessMode.ServerOnly
                End If

            Case "Cache only"

                Lagekarte_map.Manager.Mode = AccessMode.CacheOnly

            Case "Server+Cache"

                If check_online() Then
                    Lagekarte_map.Manager.Mode = AccessMode.ServerAndCache
                End If
        End Select
        ' VB's And does not short-circuit, so Netzwerk.internet(False) runs on every selection.
        ' The search panel and prefetch are disabled only when the map reads from the cache and no
        ' internet is found. In every other combination they are turned back on.
        If Lagekarte_map.Manager.Mode = AccessMode.CacheOnly And Netzwerk.internet(False) = False Then
            Ort_Straße_PNL.Enabled = False
            Ort_Straße_Info_LBL.Visible = True
            Cache_info_LBL.Visible = True
            btnPrefetch.Enabled = False
        Else
            Ort_Straße_PNL.Enabled = True
            Ort_Straße_Info_LBL.Visible = False
            btnPrefetch.Enabled = True
            Cache_info_LBL.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Public and bound to every layer checkbox and to the zoom threshold, so calling it directly
    ''' reapplies the visibility rules. With the hide option on and Zoom_TB below the threshold,
    ''' seven overlays are hidden whatever their checkboxes say. For example, with a threshold of 14
    ''' and zoom 12 they are hidden, while at zoom 15 each follows its checkbox.
    ''' </summary>
    Public Sub overlays() Handles chkEinsätze.CheckedChanged, chkObjekte.CheckedChanged, chkHydranten.CheckedChanged, chkSchadenskonten.CheckedChanged, chk_Linien.CheckedChanged, chk_Marker.CheckedChanged, CBX_Objekte_ausblenden.CheckedChanged, NUPDOWN_Zoom_Grenze.ValueChanged
        If CBX_Objekte_ausblenden.Checked = True And Zoom_TB.Value < NUPDOWN_Zoom_Grenze.Value Then
            overlayObjekte.IsVisibile = False
            overlayHydranten.IsVisibile = False
            overlaySchadenskonten.IsVisibile = False
            overlayTaktZeichen.IsVisibile = False
            overlayMarker.IsVisibile = False
            overlayTaktZeichenObjekt.IsVisibile = False
            overlayLinie.IsVisibile = False
        Else
            ' Above the threshold, or with the hide option off, both tactical symbol overlays are
            ' forced visible because they have no checkbox of their own.
            overlayTaktZeichen.IsVisibile = True
            overlayTaktZeichenObjekt.IsVisibile = True
            overlayObjekte.IsVisibile = chkObjekte.Checked
            overlayHydranten.IsVisibile = chkHydranten.Checked
            overlaySchadenskonten.IsVisibile = chkSchadenskonten.Checked
            overlayMarker.IsVisibile = chk_Marker.Checked
            overlayLinie.IsVisibile = chk_Linien.Checked
        End If
        ' The operations overlay is outside the zoom rule and only follows chkEinsätze.
        overlayEinsätze.IsVisibile = chkEinsätze.Checked

        Lagekarte_map.Refresh()
    End Sub

    Private Sub CBX_Gitter_CheckedChanged(sender As Object, e As EventArgs) Handles CBX_Gitter.CheckedChanged
        Lagekarte_map.ShowTileGridLines = CBX_Gitter.Checked
    End Sub
#End Region

#Region "Taktische Zeichen"
    Private Sub TV_Takt_Zeichen_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TV_Takt_Zeichen.AfterSelect
        ' The list view, its image list and the filter combo are emptied first, so image keys and
        ' indexes start again at 0 for every selection.
        LV_Takt_Zeichen.Items.Clear()
        ListSonstige.Images.Clear()
        Filter_CB.Items.Clear()
        ' A "vorhandene Einheiten" node lists the vehicles of the organisation named by its parent
        ' node. Any other node lists the image files in the folder that matches the node path.
        If TV_Takt_Zeichen.SelectedNode.Text = "vorhandene Einheiten" Then
            Dim BOS As String = TV_Takt_Zeichen.SelectedNode.Parent.Text
            Dim i = 0
            ' For Wasserrettung the value is built as a fragment that, once placed between the
            ' quotes of the query below, turns the filter into bos = 'DLRG' or bos =
            ' 'Wasserwacht'.
            If TV_Takt_Zeichen.SelectedNode.Parent.Text = "Wasserrettung" Then BOS = "DLRG' or bos ='Wasserwacht"
            Dim fzg_list As New Collection
            fzg_list.Clear()
            con.Open()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge where bos ='" & BOS & "' order by Funkruf"
            reader = cmd.ExecuteReader()
            While reader.Read()
                Dim _fzg As New Fahrzeuge
                _fzg.Funkruf = reader.Item("Funkruf").ToString
                _fzg.Typ = reader.Item("Typ").ToString
                ' The Collection key joins call sign and type, for example "12/1" and "HLF" give
                ' "12/1HLF". Repeated rows and rows with an empty call sign or type are skipped.
                Dim _unique As String = _fzg.Funkruf & _fzg.Typ
                If _fzg.Funkruf <> "" And _fzg.Typ <> "" And fzg_list.Contains(_unique) = False Then fzg_list.Add(_fzg, _unique)
            End While
            reader.Close()
            con.Close()
            ' After the query the organisation name goes back to Wasserrettung, because it is now
            ' used as the folder name under Taktzeichen_path.
            If BOS = "DLRG' or bos ='Wasserwacht" Then BOS = "Wasserrettung"
            For Each _fzg_obj As Fahrzeuge In fzg_list
                Try
                    Dim _Unterordner As String = _fzg_obj.Typ
                    Dim _Funkruf As String = _fzg_obj.Funkruf
                    ' A slash in the vehicle type cannot appear in a file name, so it is replaced
                    ' with a hyphen before the files are searched.
                    _Unterordner = _Unterordner.Replace("/", "-")
                    ' Every file named after the type, with any extension in any subfolder, counts
                    ' as a match. One vehicle can therefore add several entries, and its call sign
                    ' is added to Filter_CB once per file.
                    Dim _Unterordner_Files() As String = Directory.GetFiles(Taktzeichen_path & BOS, _Unterordner & ".*", SearchOption.AllDirectories)
                    For Each _File_Pfad As String In _Unterordner_Files
                        Filter_CB.Items.Add(_Funkruf)
                        ' Mono's Image.FromFile hands the path to libgdiplus, which does not map "\"; read through File.
                        Dim _icon As Image = System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(_File_Pfad)))
                        ' The counter i runs on across all vehicles, so the image key, the
                        ' image-list index and the ListViewItem image index stay the same number.
                        ListSonstige.Images.Add(i.ToString, _icon)
                        ' The subitem holds the file path relative to Taktzeichen_path.
                        LV_Takt_Zeichen.Items.Add(New ListViewItem(_Funkruf, i)).SubItems.Add(_File_Pfad.Replace(Taktzeichen_path, ""))
                        i += 1
                    Next
                Catch ex As Exception

                End Try
            Next
        Else
            Dim allowedExtensions = New String() {".jpg", ".png", ".gif"}
            Dim _Unterordner_Files() As String = Directory.GetFiles(Taktzeichen_path & TV_Takt_Zeichen.SelectedNode.FullPath)
            ' Only files directly in the folder are read. EndsWith compares case-sensitively here,
            ' so names ending in ".PNG" or ".JPG" are left out.
            Dim matchingFiles As String() = Array.FindAll(_Unterordner_Files, Function(filename) allowedExtensions.Any(Function(extension) filename.EndsWith(extension)))

            Dim iconIndex As Integer = 0
            For Each filePath As String In matchingFiles
                Dim fileName As String = Path.GetFileNameWithoutExtension(filePath)
                Dim extension As String = Path.GetExtension(filePath)
                ListSonstige.Images.Add(iconIndex.ToString, System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(filePath))))
                Filter_CB.Items.Add(fileName)
                ' The subitem is the node path plus the file name, which gives the same form
                ' relative to Taktzeichen_path as in the vehicle branch.
                LV_Takt_Zeichen.Items.Add(New ListViewItem(fileName, iconIndex)).SubItems.Add(TV_Takt_Zeichen.SelectedNode.FullPath & "\" & fileName & extension)
                iconIndex += 1
            Next
        End If
    End Sub

    Private Sub Filter_CB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Filter_CB.KeyDown
        ' Enter filters only when text is present. Escape clears the text but does not filter
        ' again.
        If e.KeyCode = Keys.Enter And Filter_CB.Text <> "" Then Taktiche_Zeichen_Filter()
        If e.KeyCode = Keys.Escape Then Filter_CB.Text = ""
    End Sub

    Private Sub Filter_CB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter_CB.SelectedIndexChanged
        Taktiche_Zeichen_Filter()
    End Sub

    Private Sub btnKartenZeichen_Click(sender As Object, e As EventArgs) Handles btnKartenZeichen.Click
        karte_taktzeichen.ShowDialog()
    End Sub
#End Region

#Region "Koordinaten"

    Private Sub CB_Koordinaten_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Koordinaten.SelectedIndexChanged
        ' All five input panels are hidden first, and then only the one for the chosen format is
        ' shown. With no selection (index -1) all five stay hidden.
        PNL_GEO_DDD.Visible = False
        PNL_GEO_DMM.Visible = False
        PNL_GEO_DMS.Visible = False
        PNL_GEO_UTM.Visible = False
        PNL_GEO_MGRS.Visible = False
        Select Case CB_Koordinaten.SelectedIndex
            Case 0
                PNL_GEO_DDD.Visible = True
            Case 1
                PNL_GEO_DMM.Visible = True
            Case 2
                PNL_GEO_DMS.Visible = True
            Case 3
                PNL_GEO_UTM.Visible = True
            Case 4
                PNL_GEO_MGRS.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Turns the typed coordinate into a PointLatLng and places a cross marker there. Every failed
    ''' input check leaves through Exit Sub before the map is touched.
    ''' </summary>
    Private Sub btnUTM2GPS_Click(sender As Object, e As EventArgs) Handles btnUTM2GPS.Click
        Dim dd As PointLatLng
        Dim marker As GMapMarker
        If CB_Koordinaten.Text = "" Then
            Dim info As New Info_Dialog("Eingabeart wählen", Drawing.Color.Red)
            info.Show()
            Exit Sub
        Else
            Select Case CB_Koordinaten.SelectedIndex
                Case 0 'DDD
                    If MTB_DDD_DN.MaskCompleted And MTB_DDD_DE.MaskCompleted Then
                        ' The degree sign is removed before CDbl, which reads the decimal
                        ' separator of the current culture. The hemisphere controls then set the
                        ' sign, so 48.1375 with S gives -48.1375.
                        Dim pointLon As Double = CDbl(MTB_DDD_DE.Text.Trim.Replace("°", ""))
                        Dim pointLat As Double = CDbl(MTB_DDD_DN.Text.Trim.Replace("°", ""))

                        If UPDOWN_DDD_NS.Text = "S" Then
                            pointLat = -pointLat
                        End If
                        If UPDOWN_DDD_EW.Text = "W" Then
                            pointLon = -pointLon
                        End If

                        dd = New PointLatLng(pointLat, pointLon)
                    Else
                        Dim info As New Info_Dialog("Eingaben überprüfen", Drawing.Color.Red)
                        info.Show()
                        Exit Sub
                    End If

                Case 1 'DMM

                    If MTB_DMM_DE.MaskCompleted And MTB_DMM_DN.MaskCompleted And MTB_DMM_MN.MaskCompleted And MTB_DMM_ME.MaskCompleted Then
                        Dim [mE] As Double = CDbl(MTB_DMM_ME.Text.Trim.Replace("'", ""))
                        Dim mN As Double = CDbl(MTB_DMM_MN.Text.Trim.Replace("'", ""))
                        ' Minutes are divided by 60 and added to the degrees. For example, 48°
                        ' 8.25' gives 48 + 0.1375 = 48.1375. The N/S sign is applied to the whole
                        ' sum afterwards.
                        Dim pointLat As Double = mN / 60 + CDbl(MTB_DMM_DN.Text.Trim.Replace("°", ""))
                        Dim pointLon As Double = [mE] / 60 + CDbl(MTB_DMM_DE.Text.Trim.Replace("°", ""))

                        If UPDOWN_DMM_NS.Text = "S" Then
                            pointLat = -pointLat
                        End If
                        If UPDOWN_DMM_EW.Text = "W" Then
                            pointLon = -pointLon
                        End If

                        dd = New PointLatLng(pointLat, pointLon)
                    Else
                        Dim info As New Info_Dialog("Eingaben überprüfen!", Drawing.Color.Red)
                        info.Show()
                        Exit Sub
                    End If
                Case 2 'DMS
                    If MTB_DMS_ME.MaskCompleted And MTB_DMS_MN.MaskCompleted And MTB_DMS_SE.MaskCompleted And MTB_DMS_SN.MaskCompleted And MTB_DMS_DN.MaskCompleted And MTB_DMS_DE.MaskCompleted Then
                        Dim [mE] As Double = CDbl(MTB_DMS_ME.Text.Trim.Replace("'", ""))
                        Dim mN As Double = CDbl(MTB_DMS_MN.Text.Trim.Replace("'", ""))
                        Dim sE As Double = CDbl(MTB_DMS_SE.Text.Trim.Replace("""", ""))
                        Dim sN As Double = CDbl(MTB_DMS_SN.Text.Trim.Replace("""", ""))
                        ' Degrees, minutes and seconds are summed before the sign is applied. For
                        ' example, 48° 8' 15" gives 48 + 8/60 + 15/3600 = 48.1375.
                        Dim pointLat As Double = mN / 60 + sN / 3600 + CDbl(MTB_DMS_DN.Text.Trim.Replace("°", ""))
                        Dim pointLon As Double = [mE] / 60 + sE / 3600 + CDbl(MTB_DMS_DE.Text.Trim.Replace("°", ""))

                        If UPDOWN_DMS_NS.Text = "S" Then
                            pointLat = -pointLat
                        End If
                        If UPDOWN_DMS_EW.Text = "W" Then
                            pointLon = -pointLon
                        End If

                        dd = New PointLatLng(pointLat, pointLon)
                    Else
                        Dim info As New Info_Dialog("Eingaben überprüfen!", Drawing.Color.Red)
                        info.Show()
                        Exit Sub
                    End If
                Case 3 'UTM
                    If MTB_UTM_ZONE.MaskCompleted And MTB_UTM_EAST.MaskCompleted And MTB_UTM_NORTH.MaskCompleted Then
                        ' The zone text is split into a two-digit zone number and a band letter,
                        ' so "32U" gives 32 and "U". Easting and northing are read with CDbl.
                        Dim GeoSystem_UTM As New GeoUtility.GeoSystem.UTM(CInt(MTB_UTM_ZONE.Text.Substring(0, 2)), MTB_UTM_ZONE.Text.Substring(2, 1).ToUpper, CDbl(MTB_UTM_EAST.Text), CDbl(MTB_UTM_NORTH.Text))
                        ' The geographic coordinate comes from the CType conversion between the
                        ' two GeoUtility types.
                        Dim GeoSystem_Geographic As GeoUtility.GeoSystem.Geographic = CType(GeoSystem_UTM, GeoUtility.GeoSystem.Geographic)
                        Dim Longitude_UTM As Double = GeoSystem_Geographic.Longitude
                        Dim Latitude_UTM As Double = GeoSystem_Geographic.Latitude
                        dd = New PointLatLng(Latitude_UTM, Longitude_UTM)
                    Else
                        Dim info As New Info_Dialog("Eingaben überprüfen!", Drawing.Color.Red)
                        info.Show()
                        Exit Sub
                    End If
                Case 4 'MGRS

                    If txt_MGRS_Zone.MaskCompleted And txt_MGRS_Ostwert.Text <> "" And txt_MGRS_Nordwert.Text <> "" Then
                        ' Characters 0–1 are the zone number, 2 is the band letter and 4–5 are the
                        ' 100 km square, so the character at index 3 is skipped.
                        Dim ZoneNumber As Integer = Convert.ToInt32(txt_MGRS_Zone.Text.Substring(0, 2))
                        Dim ZoneLetter As String = txt_MGRS_Zone.Text.Substring(2, 1)
                        Dim Square As String = txt_MGRS_Zone.Text.Substring(4, 2)
                        ' Shorter values are padded with zeros to five digits, so "123" is read as
                        ' 12300. Fewer digits therefore stand for a coarser position inside the
                        ' square.
                        Dim FalseEasting As Double = Convert.ToDouble(txt_MGRS_Ostwert.Text.PadRight(5, "0"c))
                        Dim FalseNorthing As Double = Convert.ToDouble(txt_MGRS_Nordwert.Text.PadRight(5, "0"c))
                        Dim GeoSystem_MGRS As New GeoUtility.GeoSystem.MGRS(ZoneNumber, ZoneLetter.ToUpper, Square.ToUpper, FalseEasting, FalseNorthing)
                        Dim GeoSystem_Geographic As GeoUtility.GeoSystem.Geographic = CType(GeoSystem_MGRS, GeoUtility.GeoSystem.Geographic)
                        Dim Longitude_MGRS As Double = GeoSystem_Geographic.Longitude
                        Dim Latitude_MGRS As Double = GeoSystem_Geographic.Latitude
                        dd = New PointLatLng(Latitude_MGRS, Longitude_MGRS)
                        ' Only the MGRS branch clears its inputs, ends the pick mode and resets
                        ' the format choice after a successful conversion.
                        txt_MGRS_Zone.Text = ""
                        txt_MGRS_Ostwert.Text = ""
                        txt_MGRS_Nordwert.Text = ""
                        Koordinate_BTN.Checked = False
                        CB_Koordinaten.Text = ""
                    Else
                        Dim info As New Info_Dialog("Eingaben überprüfen!", Drawing.Color.Red)
                        info.Show()
                        Exit Sub
                    End If
            End Select

            marker = New GMarkerCross(dd)
            ' The coordinate overlay is cleared before the new cross is added, so it holds at most
            ' one marker.
            overlayUTM.Markers.Clear()
            Lagekarte_map.Position = dd
            ' The zoom goes through the Zoom_TB track bar rather than being set directly on the
            ' map.
            Zoom_TB.Value = 17
            overlayUTM.Markers.Add(marker)
        End If
    End Sub

    Private Sub txtZone_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles txt_MGRS_Zone.MouseDoubleClick
        ' Puts the caret at the start of the masked zone field after a double-click.
        txt_MGRS_Zone.SelectionStart = 0
    End Sub

    Private Sub GPS_Tracker_Datei_wählen_BTN_Click(sender As Object, e As EventArgs) Handles GPS_Tracker_Datei_wählen_BTN.Click
        ' A tracker must be chosen first, because its name goes to GPS_auslesen together with the
        ' chosen file path.
        If GPS_Tracker_CB.Text = "" Then
            Dim info As New Info_Dialog("GPS Tracker wählen", Drawing.Color.Red)
            info.Show()
            Exit Sub
        End If
        Using Datei_wählen As New OpenFileDialog
            Datei_wählen.InitialDirectory = Application.StartupPath
            Datei_wählen.FilterIndex = 1
            Datei_wählen.Title = "Datei wählen"
            Datei_wählen.RestoreDirectory = True
            If Datei_wählen.ShowDialog() = DialogResult.OK Then
                If Datei_wählen.FileName IsNot Nothing Then GPS_auslesen(GPS_Tracker_CB.Text, Datei_wählen.FileName)
            End If
        End Using
    End Sub

#End Region

#Region "Schadenskonto"
    ''' <summary>
    ''' Although named as a double-click handler, this runs on MouseDown and treats a left press
    ''' with Clicks = 2 as the double-click. It acts only when exactly one row is selected and
    ''' passes the first cell's value to schadenkonto_öffnen.
    ''' </summary>
    Private Sub Schadenskonto_DGV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Schadenskonto_DGV.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And e.Clicks = 2 Then
            If Schadenskonto_DGV.SelectedRows.Count = 1 Then
                schadenkonto_öffnen(Schadenskonto_DGV.SelectedRows(0).Cells(0).Value.ToString)
                Schadenskonto_DGV.ClearSelection()
            End If
        End If
    End Sub
#End Region

#Region "messen"
    Private Sub BTN_Abstand_Punkt_setzen_CheckedChanged(sender As Object, e As EventArgs) Handles BTN_Abstand_Punkt_setzen.CheckedChanged
        ' Checking the distance mode unchecks the polygon and radius modes, so only one placement
        ' mode is active at a time.
        If BTN_Abstand_Punkt_setzen.CheckState = CheckState.Checked Then
            Me.Cursor = Cursors.Hand
            BTN_Abstand_Punkt_setzen.BackColor = Drawing.Color.Red
            BTN_Polygon_Punkt_setzen.Checked = False
            BTN_Radius.Checked = False
        Else
            Me.Cursor = Cursors.Default
            BTN_Abstand_Punkt_setzen.BackColor = Drawing.SystemColors.Control
        End If
    End Sub

    Private Sub BTN_Abstand_Löschen_Click(sender As Object, e As EventArgs) Handles BTN_Abstand_Löschen.Click
        ' Answering No keeps the measured route untouched.
        If MsgBox("Wollen Sie die Messstrecke wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        LB_Abstand.Items.Clear()
        LBL_Abstand_Abstand_TXT.Text = "0 m"
        overlayMessen.Markers.Clear()
        ' The route's point list is emptied in place, and UpdateRouteLocalPosition then recomputes
        ' its screen positions so the empty route is drawn before Invalidate repaints.
        messroute.Clear()

        Lagekarte_map.UpdateRouteLocalPosition(messroute)
        Lagekarte_map.Invalidate()
        BTN_Abstand_Löschen.Enabled = False
    End Sub

    Private Sub LB_Abstand_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LB_Abstand.SelectedIndexChanged
        ' Deleting is possible only while an entry of the distance list is selected.
        If LB_Abstand.SelectedItems.Count > 0 Then
            BTN_Abstand_Löschen.Enabled = True
        Else
            BTN_Abstand_Löschen.Enabled = False
        End If
    End Sub

    Private Sub BTN_Polygon_Punkt_setzen_CheckedChanged(sender As Object, e As EventArgs) Handles BTN_Polygon_Punkt_setzen.CheckedChanged
        If BTN_Polygon_Punkt_setzen.CheckState = CheckState.Checked Then
            BTN_Abstand_Punkt_setzen.Checked = False
            BTN_Radius.Checked = False
            BTN_Linie.Checked = False
            ' The Tag holds the ID of the polygon that placed points belong to. It stays empty
            ' while the polygon is being set up and after the style dialog is closed.
            BTN_Polygon_Punkt_setzen.Tag = ""
            Dim Max_ID As Integer
            'Neues Polygon oder vorhandenes beschreiben
            If LV_Polygon.SelectedItems.Count = 1 Then
                Max_ID = LV_Polygon.SelectedItems(0).Tag
                cmd.CommandText = "select * from " & Einsatz_aktuell & "_tblTaktZeichen where Typ ='Polygon' and Polygon_ID= " & Max_ID & ""
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader()
                While reader.Read()
                    ' The Forecolor column stores "width$argb". Part 1 is the ARGB colour and part
                    ' 0 the pen width, so "3$-65536" gives an opaque red pen of width 3.
                    _Forecolor = New Pen(Color.FromArgb(reader("Forecolor").ToString.Split("$")(1)), reader("Forecolor").ToString.Split("$")(0))
                    _Backcolor = New SolidBrush(Drawing.Color.FromArgb(reader("BackColor")))
                    _Beschreibung = reader.Item("name").ToString
                End While
                reader.Close()
                con.Close()
            Else
                Try
                    con.Close()
                    con.Open()
                    ' The new polygon ID is the largest stored ID plus one. It is 0 when the table
                    ' has no ID yet (DBNull) or when the value cannot be cast.
                    cmd.CommandText = "select max(Polygon_ID) from " & Einsatz_aktuell & "_tblTaktZeichen"
                    If Not IsDBNull(cmd.ExecuteScalar) Then
                        Max_ID = CInt(cmd.ExecuteScalar) + 1
                    Else
                        Max_ID = 0
                    End If
                    con.Close()
                Catch ex As InvalidCastException
                    Max_ID = 0
                End Try
                Dim form As Lagekarte_GEO_werkzeug = New Lagekarte_GEO_werkzeug(Lagekarte_GEO_werkzeug.typ.Polygon)
                form.ShowDialog()
                _Beschreibung = form.get_Beschreibung
                _Backcolor = New SolidBrush(form.get_füllung)
                _Forecolor = form.get_Linie
                ' If the style dialog was closed with its X, the mode is switched off again.
                ' Unchecking raises this handler once more and runs the Else branch, and the Tag
                ' stays empty.
                If form.geschlossenX = True Then
                    BTN_Polygon_Punkt_setzen.Checked = False
                    Me.Cursor = Cursors.Default
                    BTN_Polygon_Punkt_setzen.BackColor = Drawing.SystemColors.Control
                    BTN_Polygon_Punkt_setzen.Text = "neues Polygon"
                    Exit Sub
                End If

            End If
            ' The ID is stored in the Tag only after the style is known, and the other modes are
            ' unchecked again in case the dialog changed them.
            BTN_Polygon_Punkt_setzen.Tag = Max_ID.ToString
            Me.Cursor = Cursors.Hand
            BTN_Polygon_Punkt_setzen.BackColor = Drawing.Color.Red
            BTN_Abstand_Punkt_setzen.Checked = False
            BTN_Radius.Checked = False
            BTN_Linie.Checked = False
        Else
            ' Leaving the mode restores the cursor and background and sets the button caption back
            ' to "neues Polygon".
            Me.Cursor = Cursors.Default
            BTN_Polygon_Punkt_setzen.BackColor = Drawing.SystemColors.Control
            BTN_Polygon_Punkt_setzen.Text = "neues Polygon"
        End If
    End Sub

#End Region

End Class
