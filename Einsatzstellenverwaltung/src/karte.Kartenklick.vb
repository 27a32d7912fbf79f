' Handles mouse clicks on the map inside the karte user control. A left click places a tactical
' sign for the selected list entry, and a right click runs whichever map tool button is checked:
' coordinate readout, distance measuring, polygon point, circle or line point. Each placed object
' is written to the per-incident table whose name starts with Einsatz_aktuell. A right click on a
' marker finishes a pending marker move and builds the marker context menu. All database work goes
' through the shared con, cmd and reader fields, so each step opens and closes con itself and
' clears cmd.Parameters around every insert or update.
Imports GMap.NET
Imports GMap.NET.ObjectModel
Imports GMap.NET.WindowsForms
Imports GMap.NET.Internals
Imports System.Data.OleDb
Imports System.Math
Imports GMap.NET.WindowsForms.Markers
Imports GeoUtility.GeoSystem
Imports Einsatzstellenverwaltung.Geocoding
Imports GMap.NET.MapProviders
Imports GMap.NET.Projections

Partial Public Class karte
    Inherits System.Windows.Forms.UserControl

#Region "Variablen"

#End Region

    ''' <summary>
    ''' Click entry point for the map. While a marker is being moved, only the left-button press
    ''' position is recorded; otherwise a new row ID is worked out first and then used by whichever
    ''' left- or right-click action follows.
    ''' </summary>
    Private Sub Lagekarte_map_MouseDown(sender As Object, e As MouseEventArgs) Handles Lagekarte_map.MouseDown
        If isDraggingMarker = True Then
            If e.Button = MouseButtons.Left Then
                ' The press coordinates and dragmap flag are left for other map mouse handlers of
                ' this class to consume while the marker follows the mouse.
                move_x = e.X
                move_y = e.Y
                dragmap = True
            End If
        Else
            'Zuerst geschaut ob Takt zeichen gesetzt worden sind. Wenn nicht zum ersten mal, dann gibt es eine Fehlermeldung und wir setzen, beim ersten mal, die ID auf 0
            Dim ValueTZ As Integer
            ' Next free ID is max(ID)+1. With IDs up to 41 the new object gets 42; an empty table
            ' makes max return DBNull, so the first object gets 0.
            Try
                ' Close before Open so a connection left open by an earlier step does not make
                ' Open throw.
                con.Close()
                con.Open()
                cmd.CommandText = "select max(ID) from " & Einsatz_aktuell & "_tblTaktZeichen"



                If IsDBNull(cmd.ExecuteScalar) = False Then
                    ValueTZ = CInt(cmd.ExecuteScalar()) + 1
                Else
                    ValueTZ = 0
                End If
            Catch ex As System.InvalidCastException

                ' A value that cannot be cast to Integer also falls back to ID 0 instead of
                ' aborting the click.
                ValueTZ = 0
            End Try
            con.Close()

            ' ValueTZ is computed for every click, but only the left-click path and the polygon,
            ' circle and line tools store it.
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                    'Hier kommt das setzen der Takzeichen
                    Dim InsertTZ As Boolean
                    ' Stays False unless a marker was actually added, so the map is only refreshed
                    ' after a real placement.
                    InsertTZ = False

                    Try
                        Dim EZname As String
                        Dim Zeichenpfad As String
                        Dim Type As String
                        Dim Bildname As String
                        EZname = Nothing
                        Zeichenpfad = Nothing
                        Type = Nothing
                        Bildname = Nothing
                        ' The three lists are checked in order and each later match overwrites the
                        ' earlier one, so a selection in the status 3 list wins over status 4, and
                        ' status 4 wins over the general sign catalogue.
                        If LV_Takt_Zeichen.SelectedItems.Count > 0 Then
                            EZname = LV_Takt_Zeichen.SelectedItems(0).Text
                            Zeichenpfad = Taktzeichen_path & LV_Takt_Zeichen.SelectedItems(0).SubItems.Item(1).Text
                            Type = TV_Takt_Zeichen.SelectedNode.Text
                            Bildname = LV_Takt_Zeichen.SelectedItems(0).SubItems.Item(1).Text
                        End If
                        If LV_FzgVorauswahl_Status4.SelectedItems.Count > 0 Then
                            EZname = LV_FzgVorauswahl_Status4.SelectedItems(0).Text
                            Zeichenpfad = Taktzeichen_path & LV_FzgVorauswahl_Status4.SelectedItems(0).SubItems.Item(1).Text
                            Type = "vorhandene Einheiten"
                            Bildname = LV_FzgVorauswahl_Status4.SelectedItems(0).SubItems.Item(1).Text
                        End If

                        If LV_FzgVorauswahl_Status3.SelectedItems.Count > 0 Then


                            EZname = LV_FzgVorauswahl_Status3.SelectedItems(0).Text
                            Zeichenpfad = Taktzeichen_path & LV_FzgVorauswahl_Status3.SelectedItems(0).SubItems.Item(1).Text
                            Type = "vorhandene Einheiten"
                            Bildname = LV_FzgVorauswahl_Status3.SelectedItems(0).SubItems.Item(1).Text
                        End If

                        ' Nothing is placed when no list has a selected entry; the click then only
                        ' consumes the computed ID.
                        If LV_Takt_Zeichen.SelectedItems.Count > 0 Or LV_FzgVorauswahl_Status4.SelectedItems.Count > 0 Or LV_FzgVorauswahl_Status3.SelectedItems.Count > 0 Then

                            Dim Entfernungseinsatzort As Double
                            con.Open()
                            ' Reads every staging-area row of the current incident.
                            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz where Aufgabe='Bereitstellungsraum'"
                            reader = cmd.ExecuteReader

                            Dim lng As Double
                            Dim lat As Double
                            While (reader.Read)
                                Dim strValue11 As String = reader("Lng").ToString()
                                Dim strValue12 As String = reader("Lat").ToString()
                                ' A string compared with Nothing in VB treats Nothing as an empty
                                ' string, so rows whose Lat or Lng is empty or DBNull are skipped.
                                ' Only the value from the last qualifying row remains in
                                ' Entfernungseinsatzort.
                                If strValue11 <> Nothing And strValue12 <> Nothing Then
                                    lat = reader("Lat")
                                    lng = reader("Lng")
                                    Entfernungseinsatzort = Abs(Sqrt((lng - e.X) ^ 2 + (lat - e.Y) ^ 2))
                                End If
                            End While
                            con.Close()
                            ' The click pixel is converted to map latitude/longitude so the marker
                            ' sits exactly where the user clicked.
                            Dim marker = New EigeneMarker.Einheit(Lagekarte_map.FromLocalToLatLng(e.X, e.Y), EZname, Zeichenpfad)

                            Dim Breitengrad As Double
                            Dim Längengrad As Double
                            Breitengrad = Lagekarte_map.FromLocalToLatLng(e.X, e.Y).Lat()
                            Längengrad = Lagekarte_map.FromLocalToLatLng(e.X, e.Y).Lng()
                            marker.ToolTipMode = MarkerTooltipMode.OnMouseOver
                            marker.ToolTipText = EZname
                            ' The Tag carries the database ID; the right-click move logic below
                            ' converts it back with CInt to find the row to update.
                            marker.Tag = ValueTZ
                            overlayTaktZeichen.Markers.Add(marker)
                            ' Set before the insert, so the map refresh still runs when the insert
                            ' fails and only shows the error message.
                            InsertTZ = True
                            Try
                                con.Open()
                                cmd.CommandText = "Insert into " & Einsatz_aktuell & "_tblTaktZeichen (ID, Typ, Name, Bild, lat, lng) values (?, ?, ?, ?, ?, ?)"
                                ' cmd is shared by every query in this class; clearing before and
                                ' after keeps parameters of one statement from binding to the
                                ' next.
                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("?", CStr(ValueTZ))
                                cmd.Parameters.AddWithValue("?", Type)
                                cmd.Parameters.AddWithValue("?", EZname)
                                cmd.Parameters.AddWithValue("?", Bildname)
                                ' Coordinates are stored as strings produced by CStr, so they
                                ' follow the current culture's number format.
                                cmd.Parameters.AddWithValue("?", CStr(Breitengrad))
                                cmd.Parameters.AddWithValue("?", CStr(Längengrad))
                                cmd.ExecuteNonQuery()
                                cmd.Parameters.Clear()

                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                            con.Close()
                            ' Vehicles just placed on the map are removed from their status lists,
                            ' and all selections are cleared so the next click does not place the
                            ' same entry again.
                            For Each item As ListViewItem In LV_FzgVorauswahl_Status4.SelectedItems
                                LV_FzgVorauswahl_Status4.Items.Remove(item)
                            Next
                            For Each item As ListViewItem In LV_FzgVorauswahl_Status3.SelectedItems
                                LV_FzgVorauswahl_Status3.Items.Remove(item)
                            Next
                            LV_Takt_Zeichen.SelectedItems.Clear()
                            LV_FzgVorauswahl_Status3.SelectedItems.Clear()
                            LV_FzgVorauswahl_Status4.SelectedItems.Clear()
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    ' Reloads the map display so the new sign appears together with the stored
                    ' data.
                    If InsertTZ = True Then

                        KarteAktualisieren()
                    End If

                Case Windows.Forms.MouseButtons.Right
                    ' Select Case True runs only the first checked tool button in this order;
                    ' further checked buttons are ignored for that click.
                    Select Case True


                        Case Koordinate_BTN.Checked
                            Dim lato As Double
                            Dim lngo As Double
                            lato = Lagekarte_map.FromLocalToLatLng(e.X, e.Y).Lat()
                            lngo = Lagekarte_map.FromLocalToLatLng(e.X, e.Y).Lng()
                            ' Geographic takes longitude first, then latitude, which is why the
                            ' arguments are in lng, lat order here.
                            Dim g As New Geographic(lngo, lato)

                            Dim Zone As Integer

                            Dim Band As String
                            Dim Easting As Double
                            Dim Northing As Double
                            ' Assigning the Geographic value to UTM and MGRS variables uses
                            ' GeoUtility's conversions, giving zone, band, easting and northing,
                            ' plus the grid square for MGRS.
                            Dim utmKoord As UTM = g
                            Easting = utmKoord.East
                            Northing = utmKoord.North
                            Zone = utmKoord.Zone
                            Band = utmKoord.Band

                            Dim g2 As New Geographic(lngo, lato)
                            Dim _mgrs As MGRS = g2

                            Dim mgrsEast As Double
                            Dim mgrsNorth As Double
                            Dim longZone As Integer
                            Dim mgrsBand As String
                            Dim Grid As String

                            mgrsEast = _mgrs.East
                            mgrsNorth = _mgrs.North
                            longZone = _mgrs.Zone
                            mgrsBand = _mgrs.Band
                            Grid = _mgrs.Grid

                            ' Format "0,0.00000" gives at least two integer digits with grouping
                            ' and five decimals, e.g. 8.123456 becomes 08.12346 with a dot as
                            ' decimal separator.
                            MsgBox("Latitude: " & lato.ToString("0,0.00000") & " Longitude: " & lngo.ToString("0,0.00000") & vbNewLine & vbNewLine & "UTM: " & Zone & Band & " E: " & Easting & " N: " & Northing & vbNewLine & vbNewLine & "MGRS/UTMREF: " & longZone & mgrsBand & " " & Grid & " " & mgrsEast & " " & mgrsNorth & vbNewLine & vbNewLine & "Die Koordinate wurde an wartende Fenster übergeben.")
                            Koordinate_BTN.Checked = False
                            ' The tool is a one-shot: it is unchecked, and the same formatted
                            ' strings are handed to Funkruf as the picked coordinate.
                            Funkruf.set_koordinate(lato.ToString("0,0.00000"), lngo.ToString("0,0.00000"))

                        ' Measuring tool: each right click adds a waypoint; from the second point
                        ' on, the leg length and running total are computed.
                        Case BTN_Abstand_Punkt_setzen.Checked
                            Dim lat As Double
                            Dim lng As Double
                            lat = Lagekarte_map.FromLocalToLatLng(e.X, e.Y).Lat()
                            lng = Lagekarte_map.FromLocalToLatLng(e.X, e.Y).Lng()

                            Dim point As PointLatLng
                            point = New PointLatLng(lat, lng)
                            Dim marker As New GMarkerGoogle(point, GMarkerGoogleType.arrow)

                            marker.ToolTipText = "Startpunkt"
                            ' The first point only gets the "Startpunkt" tooltip, because there is
                            ' no earlier waypoint to measure from.
                            If overlayMessen.Markers.Count > 0 Then

                                'Den Abstand zwischen den Wegpunkten berechnen ?
                                Dim dis As Double = Math.Round(Geocoding.HaversineInKM(overlayMessen.Markers(overlayMessen.Markers.Count - 1).Position.Lat, overlayMessen.Markers(overlayMessen.Markers.Count - 1).Position.Lng, lat, lng), 3) * 1000
                                ' The label stores the running total as text such as "250 m";
                                ' stripping " m" and adding the leg converts the text to a number,
                                ' so 250 plus 123 gives 373.
                                Dim dis2 As Double = LBL_Abstand_Abstand_TXT.Text.Replace(" m", "") + dis

                                marker.ToolTipText = "Abstand zum letzten Wegpunkt: " & dis.ToString() & " m" & vbCrLf & "Strecke bis zum Wegpunkt: " & dis2.ToString() & " m"
                                LB_Abstand.Items.Add(dis & " m")
                                LB_Abstand.SelectedIndex = LB_Abstand.Items.Count - 1
                                ' Writes the new total back in the same "<number> m" form that the
                                ' next click parses again.
                                LBL_Abstand_Abstand_TXT.Text = (LBL_Abstand_Abstand_TXT.Text.Replace(" m", "") + dis).ToString() & " m"
                            End If

                            overlayMessen.Markers.Add(marker)
                            ' The measuring line gets a red 3-pixel pen, the new point is
                            ' appended, and its screen positions are recomputed before Invalidate
                            ' redraws the map.
                            messroute.Stroke = New Pen(Brushes.Red, 3)
                            messroute.Points.Add(point)
                            Lagekarte_map.UpdateRouteLocalPosition(messroute)
                            Lagekarte_map.Invalidate()

                        Case BTN_Polygon_Punkt_setzen.Checked
                            Dim lat As Double
                            Dim lng As Double
                            lat = Lagekarte_map.FromLocalToLatLng(e.X, e.Y).Lat()
                            lng = Lagekarte_map.FromLocalToLatLng(e.X, e.Y).Lng()
                            Dim point As PointLatLng
                            point = New PointLatLng(lat, lng)

                            Dim ID_Polygon As String
                            ' The polygon being drawn is identified by the ID kept in the button's
                            ' Tag; every point of one polygon shares it as Polygon_ID.
                            ID_Polygon = BTN_Polygon_Punkt_setzen.Tag.ToString()

                            'Insert Polygon Punkt
                            con.Close()
                            con.Open()

                            ' Each click stores one corner as its own row with Typ 'Polygon'. The
                            ' description and colours come from the _Beschreibung, _Forecolor and
                            ' _Backcolor fields set before drawing.
                            cmd.CommandText = "Insert into " & Einsatz_aktuell & "_tblTaktZeichen (ID, Polygon_ID, Typ, Name, lat, lng, ForeColor, Backcolor) values (?, ?, 'Polygon', ?, ?, ?, ?, ?)"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("?", CStr(ValueTZ))
                            cmd.Parameters.AddWithValue("?", ID_Polygon)
                            cmd.Parameters.AddWithValue("?", If(_Beschreibung, ""))
                            cmd.Parameters.AddWithValue("?", CStr(lat))
                            cmd.Parameters.AddWithValue("?", CStr(lng))
                            ' Line style is packed as "width$argb", e.g. a 3-pixel opaque black
                            ' pen gives "3$-16777216"; the fill keeps only its ARGB integer.
                            cmd.Parameters.AddWithValue("?", _Forecolor.Width.ToString + "$" + _Forecolor.Color.ToArgb.ToString)
                            cmd.Parameters.AddWithValue("?", _Backcolor.Color.ToArgb.ToString)

                            cmd.ExecuteNonQuery()
                            cmd.Parameters.Clear()
                            con.Close()

                            ' Reloads the whole polygon from the table so the newly added corner
                            ' is drawn at once.
                            load_polygon_by_ID(ID_Polygon)

                            Exit Select

                        Case BTN_Radius.Checked

                            Dim lat As Double
                            Dim lng As Double
                            lat = Lagekarte_map.FromLocalToLatLng(e.X, e.Y).Lat()
                            lng = Lagekarte_map.FromLocalToLatLng(e.X, e.Y).Lng()
                            Dim point As PointLatLng
                            point = New PointLatLng(lat, lng)
                            'Kreis eingeben
                            Dim LW_Kreis As Lagekarte_GEO_werkzeug
                            Dim radius As Integer = 0

                            ' A modal dialog asks for radius, description, line pen and fill; the
                            ' click position becomes the circle centre.
                            LW_Kreis = New Lagekarte_GEO_werkzeug(Lagekarte_GEO_werkzeug.typ.Kreis)
                            LW_Kreis.ShowDialog()

                            ' Only a numeric radius leads to a stored circle. Otherwise nothing is
                            ' written and the Radius button stays checked for another try.
                            If IsNumeric(LW_Kreis.get_Radius) Then
                                radius = LW_Kreis.get_Radius
                                Dim beschreibung As String
                                Dim linie As Pen
                                Dim füllung As Color

                                beschreibung = LW_Kreis.get_Beschreibung
                                linie = LW_Kreis.get_Linie
                                füllung = LW_Kreis.get_füllung

                                'radius eingeben bei einsätzen

                                If LW_Kreis.geschlossenX = True Then
                                    ' Closing the dialog with its X ends the circle tool without
                                    ' saving anything.
                                    BTN_Radius.Checked = False
                                    LW_Kreis.Dispose()
                                    Exit Select
                                End If

                                con.Close()

                                con.Open()

                                ' Circles are stored as one row with Typ 'Kreis', centre lat/lng
                                ' and radius, using the same "width$argb" style packing as
                                ' polygons.
                                cmd.CommandText = "Insert into " & Einsatz_aktuell & "_tblTaktZeichen (ID,Typ, Name, lat, lng, Radius, Forecolor,Backcolor) values (?, 'Kreis', ?, ?, ?, ?, ?, ?)"
                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("?", CStr(ValueTZ))
                                cmd.Parameters.AddWithValue("?", If(beschreibung, ""))
                                cmd.Parameters.AddWithValue("?", CStr(lat))
                                cmd.Parameters.AddWithValue("?", CStr(lng))
                                cmd.Parameters.AddWithValue("?", CStr(radius))
                                cmd.Parameters.AddWithValue("?", linie.Width.ToString + "$" + linie.Color.ToArgb.ToString)
                                cmd.Parameters.AddWithValue("?", füllung.ToArgb.ToString)

                                cmd.ExecuteNonQuery()
                                cmd.Parameters.Clear()
                                con.Close()
                                BTN_Radius.Checked = False
                                LW_Kreis.Dispose()
                                ' The button is unchecked before reload, so each circle needs the
                                ' tool to be armed again.
                                load_Kreise()
                            End If


                        Case BTN_Linie.Checked
                            Dim lat As Double
                            Dim lng As Double
                            lat = Lagekarte_map.FromLocalToLatLng(e.X, e.Y).Lat()
                            lng = Lagekarte_map.FromLocalToLatLng(e.X, e.Y).Lng()
                            Dim point As PointLatLng
                            point = New PointLatLng(lat, lng)

                            Dim ID_Linie As String
                            ' As with polygons, the Tag holds the line ID, and each right click
                            ' adds one vertex row with Typ 'Linie' under that ID.
                            ID_Linie = BTN_Linie.Tag.ToString()

                            'Insert Linienpunkt
                            con.Close()
                            con.Open()

                            cmd.CommandText = "Insert into " & Einsatz_aktuell & "_tblTaktZeichen (ID, Polygon_ID, Typ, Name, lat, lng, ForeColor, Backcolor) values (?, ?, 'Linie', ?, ?, ?, ?, ?)"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("?", CStr(ValueTZ))
                            cmd.Parameters.AddWithValue("?", ID_Linie)
                            cmd.Parameters.AddWithValue("?", If(_Beschreibung, ""))
                            cmd.Parameters.AddWithValue("?", CStr(lat))
                            cmd.Parameters.AddWithValue("?", CStr(lng))
                            cmd.Parameters.AddWithValue("?", _Forecolor.Width.ToString + "$" + _Forecolor.Color.ToArgb.ToString)
                            cmd.Parameters.AddWithValue("?", _Backcolor.Color.ToArgb.ToString)

                            cmd.ExecuteNonQuery()
                            cmd.Parameters.Clear()
                            con.Close()

                            ' Redraws the whole line from the stored vertices, including the one
                            ' just added.
                            linie_laden_by_ID(ID_Linie)

                    End Select


            End Select
        End If

    End Sub



    ''' <summary>
    ''' Builds the context menu for a marker. A left click does nothing; a right click first
    ''' finishes a pending move, then shows only the items that fit the overlay the marker belongs
    ''' to.
    ''' </summary>
    Private Sub Lagekarte_map_OnMarkerClick(ByVal item As GMapMarker, ByVal e As MouseEventArgs) Handles Lagekarte_map.OnMarkerClick

        ' Every item starts hidden, so items shown for an earlier marker never carry over to this
        ' one.
        TaktischeZeichenAnzeigenToolStripMenuItem.Visible = False
        ObjektÖffnenToolStripMenuItem.Visible = False
        TaktischesZeichenUmbenennenToolStripMenuItem.Visible = False
        TaktischesZeichenLöschenToolStripMenuItem.Visible = False
        VerschiebenToolStripMenuItem.Visible = False

        EinsatzÖffnenToolStripMenuItem.Visible = False

        SchadenskontoÖffnenToolStripMenuItem.Visible = False
        VerschiebenToolStripMenuItem.Visible = False

        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
            Case Windows.Forms.MouseButtons.Right
                ' A right click on a marker while moving commits currentmarker's new position to
                ' its row, found through the ID held in Tag. It then ends move mode and unchecks
                ' the move menu item.
                If Me.isDraggingMarker = True Then
                    Me.con.Close()
                    Me.con.Open()

                    Me.cmd.CommandText = "Update " & Einsatz_aktuell & "_tblTaktZeichen set lat = ?, lng= ? where ID = ?"
                    Me.cmd.Parameters.Clear()
                    Me.cmd.Parameters.AddWithValue("?", CStr(currentmarker.Position.Lat))
                    Me.cmd.Parameters.AddWithValue("?", CStr(currentmarker.Position.Lng))
                    Me.cmd.Parameters.AddWithValue("?", CInt(currentmarker.Tag.ToString()))
                    Me.cmd.ExecuteNonQuery()
                    Me.cmd.Parameters.Clear()
                    Me.con.Close()
                    Me.isDraggingMarker = False
                    Me.currentmarker = Nothing
                    VerschiebenToolStripMenuItem.Checked = False
                End If
                ' The overlay checks are independent, so a marker found in several overlays gets
                ' the union of their menu items.
                If overlayObjekte.Markers.Contains(item) Then
                    TaktischeZeichenAnzeigenToolStripMenuItem.Visible = True
                    ObjektÖffnenToolStripMenuItem.Visible = True
                End If
                If overlayTaktZeichen.Markers.Contains(item) Then
                    TaktischesZeichenUmbenennenToolStripMenuItem.Visible = True
                    TaktischesZeichenLöschenToolStripMenuItem.Visible = True
                    VerschiebenToolStripMenuItem.Visible = True
                    TaktischesZeichenLöschenToolStripMenuItem.Text = "Taktisches Zeichen löschen"
                End If
                If overlayEinsätze.Markers.Contains(item) Then
                    EinsatzÖffnenToolStripMenuItem.Visible = True
                End If
                If overlaySchadenskonten.Markers.Contains(item) Then
                    SchadenskontoÖffnenToolStripMenuItem.Visible = True
                End If
                ' Polygon corner markers reuse the delete item and only change its caption; the
                ' later assignment wins over the one set for tactical signs.
                If overlayPolygon.Markers.Contains(item) Then
                    VerschiebenToolStripMenuItem.Visible = True
                    TaktischesZeichenLöschenToolStripMenuItem.Visible = True
                    TaktischesZeichenLöschenToolStripMenuItem.Text = "Polygonpunkt löschen"
                End If
                If overlayKreis.Markers.Contains(item) Then
                    VerschiebenToolStripMenuItem.Visible = True
                End If
                ' The clicked marker is remembered so the context-menu handlers know which marker
                ' to act on.
                lastmarker = item

                ' While polygon or line drawing is active the menu stays hidden, so right clicks
                ' on existing markers do not interrupt drawing.
                If BTN_Polygon_Punkt_setzen.Checked = False And BTN_Linie.Checked = False Then CMS_Marker.Show(MousePosition.X, MousePosition.Y)

        End Select
    End Sub


    'Wird eventuell nicht mehr benötigt
    Private Function tblIsEmpty(Table As String) As Boolean

        ' Expects con to be closed on entry, since it opens without closing first, unlike the
        ' other database steps in this class.
        con.Open()
        cmd.CommandText = "select * from " & Table
        reader = cmd.ExecuteReader()
        ' HasRows alone decides the result. The reader and connection are closed on both paths so
        ' the shared fields can be reused by the next query.
        If reader.HasRows Then
            reader.Close()
            con.Close()
            Return False
        Else
            reader.Close()
            con.Close()
            Return True
        End If

    End Function

End Class
