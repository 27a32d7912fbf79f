' Event handlers for the map user control: deleting, selecting and flying to polygons, circles and
' lines; the drawing-mode toggles; the marker context menu; zoom; and mouse tracking. Polygons,
' circles, lines and tactical symbols are rows in the table named Einsatz_aktuell &
' "_tblTaktZeichen". Each list view item keeps that row's ID or Polygon_ID in its Tag, which links
' the list entry, the database rows and the overlay objects. Every handler shares the fields con,
' cmd and reader, and closes the connection before reopening it. Context-menu handlers act on
' lastmarker, and Zoom_TB drives the map zoom.
Imports System.IO
Imports System.Data.OleDb
Imports GMap.NET
Imports GMap.NET.ObjectModel
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System
Imports Microsoft.VisualBasic
Imports System.Windows

Partial Public Class karte
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Deletes in a fixed order: first the rows with Typ='Polygon' and the selected Polygon_ID,
    ''' then the polygon shape, then its vertex markers, and last the list item, because every step
    ''' before it reads the item's Tag.
    ''' </summary>
    Private Sub BTN_Polygon_Löschen_Click(sender As Object, e As EventArgs) Handles BTN_Polygon_Löschen.Click
        If LV_Polygon.SelectedItems.Count = 1 Then
            If MsgBox("Wollen Sie den ausgewählten Polygon " & LV_Polygon.SelectedItems(0).Text.ToString & "  wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            Else

                ' Closing first means Open never runs on a connection that another handler left
                ' open, which OleDbConnection would reject.
                con.Close()
                con.Open()
                cmd.CommandText = "Delete from " & Einsatz_aktuell & "_tblTaktZeichen where Typ='Polygon' and Polygon_ID = " & LV_Polygon.SelectedItems(0).Tag.ToString & ""
                cmd.ExecuteNonQuery()
                con.Close()


                ' Exit For directly after Remove is required, because going on with a For Each
                ' over a collection that just changed would fail; only the first polygon whose Tag
                ' matches is removed.
                For Each p In overlayPolygon.Polygons
                    If p.Tag.ToString = LV_Polygon.SelectedItems(0).Tag.ToString Then
                        overlayPolygon.Polygons.Remove(p)
                        Exit For
                    End If
                Next
                ' Walks backwards so that RemoveAt does not shift markers still to be checked, and
                ' removes every vertex of the polygon. Every marker in overlayPolygon must be a
                ' PolyPunkt, or the CType throws.
                For i As Integer = overlayPolygon.Markers.Count - 1 To 0 Step -1
                    If CType(overlayPolygon.Markers(i), EigeneMarker.PolyPunkt).Polygon_ID.ToString = LV_Polygon.SelectedItems(0).Tag.ToString Then
                        overlayPolygon.Markers.RemoveAt(i)
                    End If
                Next
                LV_Polygon.SelectedItems(0).Remove()
                Lagekarte_map.Refresh()
                Lagekarte_map.Invalidate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flies to the selected polygon. Each row overwrites Lat and Lng, so the last row returned
    ''' wins. The query does not filter on Typ, so rows of any type with this Polygon_ID count. With
    ''' no rows, empty strings are passed on.
    ''' </summary>
    Private Sub LV_Polygon_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles LV_Polygon.MouseDoubleClick
        If LV_Polygon.SelectedItems.Count = 1 Then
            Dim Lat As String = ""
            Dim Lng As String = ""
            con.Close()
            con.Open()
            cmd.CommandText = "Select distinct * from " & Einsatz_aktuell & "_tblTaktZeichen where Polygon_ID = " & LV_Polygon.SelectedItems(0).Tag.ToString & ""
            reader = cmd.ExecuteReader
            Do While reader.Read
                Lat = reader.Item("lat").ToString
                Lng = reader.Item("lng").ToString
            Loop
            reader.Close()
            con.Close()
            anfliegen_koordinate(Lat, Lng)
        Else

        End If
    End Sub

    ''' <summary>
    ''' A selection changes the point button to edit the selected polygon; with no selection the
    ''' caption goes back to starting a new polygon and delete is disabled.
    ''' </summary>
    Private Sub LV_Polygon_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LV_Polygon.SelectedIndexChanged
        If LV_Polygon.SelectedItems.Count > 0 Then
            BTN_Polygon_Löschen.Enabled = True
            BTN_Polygon_Punkt_setzen.Text = "bearbeiten"
        Else
            BTN_Polygon_Löschen.Enabled = False
            BTN_Polygon_Punkt_setzen.Text = "neuesPolygon"
        End If

    End Sub

    ''' <summary>
    ''' Radius mode shows a cross cursor and a red button and unchecks the other drawing tools, so
    ''' only one mode is active; each uncheck runs that tool's own CheckedChanged handler.
    ''' </summary>
    Private Sub BTN_Radius_CheckedChanged(sender As Object, e As EventArgs) Handles BTN_Radius.CheckedChanged
        If BTN_Radius.CheckState = CheckState.Checked Then
            Me.Cursor = Cursors.Cross
            BTN_Radius.BackColor = Color.Red
            BTN_Abstand_Punkt_setzen.Checked = False
            BTN_Polygon_Punkt_setzen.Checked = False
            BTN_Linie.Checked = False

        Else
            Me.Cursor = Cursors.Default
            BTN_Radius.BackColor = Control.DefaultBackColor
        End If
    End Sub

    ''' <summary>
    ''' A circle is one row, found by ID with Typ='Kreis', and one marker in overlayKreis whose Tag
    ''' holds the same ID.
    ''' </summary>
    Private Sub BTN_Kreis_Löschen_Click(sender As Object, e As EventArgs) Handles BTN_Kreis_Löschen.Click
        If LV_Kreis.SelectedItems.Count = 1 Then
            If MsgBox("Wollen Sie den ausgewählten Kreis " & LV_Kreis.SelectedItems(0).Text.ToString & "  wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            Else

                con.Close()
                con.Open()
                cmd.CommandText = "Delete from " & Einsatz_aktuell & "_tblTaktZeichen where Typ='Kreis' and ID = " & LV_Kreis.SelectedItems(0).Tag.ToString & ""
                cmd.ExecuteNonQuery()
                con.Close()

                ' The forward loop with RemoveAt is fine here because Exit For leaves right after
                ' the first match, so no shifted index is read.
                For i As Integer = 0 To overlayKreis.Markers.Count - 1 Step 1
                    If overlayKreis.Markers(i).Tag.ToString = LV_Kreis.SelectedItems(0).Tag.ToString Then
                        overlayKreis.Markers.RemoveAt(i)
                        Exit For
                    End If
                Next

                LV_Kreis.SelectedItems(0).Remove()
                Lagekarte_map.Refresh()
                Lagekarte_map.Invalidate()

            End If
        End If
    End Sub

    ''' <summary>
    ''' The ID filter should match one row, but anfliegen_koordinate is called for every row read,
    ''' so the map ends up at the last one.
    ''' </summary>
    Private Sub LV_Kreis_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles LV_Kreis.MouseDoubleClick
        If LV_Kreis.SelectedItems.Count = 1 Then

            con.Close()
            con.Open()
            cmd.CommandText = "Select * from " & Einsatz_aktuell & "_tblTaktZeichen where Typ='Kreis' and ID = " & LV_Kreis.SelectedItems(0).Tag.ToString & ""
            reader = cmd.ExecuteReader
            Do While reader.Read
                anfliegen_koordinate(reader.Item("lat").ToString, reader.Item("lng").ToString)
            Loop
            reader.Close()
            con.Close()

        End If
    End Sub

    Private Sub LV_Kreis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LV_Kreis.SelectedIndexChanged
        If LV_Kreis.SelectedItems.Count > 0 Then

            BTN_Kreis_Löschen.Enabled = True
        Else
            BTN_Kreis_Löschen.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Line mode. BTN_Linie.Tag carries the Polygon_ID for the line: a selected line is continued
    ''' under its own ID and style, otherwise a new ID is chosen as max(Polygon_ID)+1 over the whole
    ''' table. Polygons and lines share this ID space, so if the highest existing ID is 7 the new
    ''' line gets 8.
    ''' </summary>
    Private Sub BTN_Linie_CheckedChanged(sender As Object, e As EventArgs) Handles BTN_Linie.CheckedChanged
        If BTN_Linie.CheckState = CheckState.Checked Then
            BTN_Abstand_Punkt_setzen.Checked = False
            BTN_Radius.Checked = False
            BTN_Polygon_Punkt_setzen.Checked = False
            ' Clears the Tag first, so a cancelled dialog or a failed lookup leaves no stale ID
            ' from an earlier line.
            BTN_Linie.Tag = ""
            Dim Gesamt As Integer

            If LV_Linie.SelectedItems.Count = 1 Then
                Gesamt = CInt(LV_Linie.SelectedItems(0).Tag)
                cmd.CommandText = "select * from " & Einsatz_aktuell & "_tblTaktZeichen where Typ ='Linie' and Polygon_ID= " & Gesamt & ""
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader
                Do While reader.Read
                    ' Forecolor is stored as "width$argb": part 0 becomes the pen width and part 1
                    ' the ARGB integer. For example, "2$255" gives a 2-pixel pen of
                    ' Color.FromArgb(255).
                    _Forecolor = New Pen(Color.FromArgb(CInt(reader.Item("Forecolor").ToString.Split("$"c)(1))), CSng(reader.Item("Forecolor").ToString.Split("$"c)(0)))
                    ' BackColor holds the ARGB integer directly, with no width part.
                    _Backcolor = New SolidBrush(Color.FromArgb(CInt(reader.Item("BackColor"))))
                    _Beschreibung = reader.Item("name").ToString
                Loop
                reader.Close()
                con.Close()
            Else
                Try
                    con.Close()
                    con.Open()
                    ' On an empty table MAX returns DBNull and numbering starts at 0.
                    ' ExecuteScalar runs twice: once for the DBNull test and once for the value.
                    cmd.CommandText = "select max(Polygon_ID) from " & Einsatz_aktuell & "_tblTaktZeichen"
                    If Not IsDBNull(cmd.ExecuteScalar) Then
                        Gesamt = CInt(cmd.ExecuteScalar) + 1
                    Else
                        Gesamt = 0
                    End If
                    con.Close()
                Catch ex As InvalidCastException
                    Gesamt = 0
                End Try


                ' The dialog supplies the description, fill and pen for the new line. If it was
                ' closed with the window's X, the mode is abandoned. Setting Checked to False
                ' re-enters this handler through its Else branch, which resets the cursor and sets
                ' the Tag to Nothing.
                Dim dia As New Lagekarte_GEO_werkzeug(Lagekarte_GEO_werkzeug.typ.Linie)
                dia.ShowDialog()
                _Beschreibung = dia.get_Beschreibung
                _Backcolor = New SolidBrush(dia.get_füllung)
                _Forecolor = dia.get_Linie
                If dia.geschlossenX = True Then
                    Me.Cursor = Cursors.Default
                    BTN_Linie.BackColor = DefaultBackColor
                    BTN_Linie.Checked = False
                    Gesamt = 0
                    Exit Sub
                End If
            End If
            ' The Tag holds the ID as text only while the mode is active, and is Nothing when it
            ' is off.
            BTN_Linie.Tag = Gesamt.ToString
            Me.Cursor = Cursors.Hand
            BTN_Linie.BackColor = Color.Red
            BTN_Abstand_Punkt_setzen.Checked = False
            BTN_Radius.Checked = False
        Else
            Me.Cursor = Cursors.Default
            BTN_Linie.BackColor = DefaultBackColor
            BTN_Linie.Tag = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Same lookup as for polygons: the last row with this Polygon_ID gives the target, whatever
    ''' its Typ.
    ''' </summary>
    Private Sub LV_Linie_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles LV_Linie.MouseDoubleClick
        If LV_Linie.SelectedItems.Count = 1 Then
            Dim Lat As String = ""
            Dim Lng As String = ""
            con.Close()
            con.Open()
            cmd.CommandText = "Select distinct * from " & Einsatz_aktuell & "_tblTaktZeichen where Polygon_ID = " & LV_Linie.SelectedItems(0).Tag.ToString & ""
            reader = cmd.ExecuteReader
            Do While reader.Read
                Lat = reader.Item("lat").ToString
                Lng = reader.Item("lng").ToString
            Loop
            reader.Close()
            con.Close()
            anfliegen_koordinate(Lat, Lng)
        Else

        End If
    End Sub

    Private Sub LV_Linie_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LV_Linie.SelectedIndexChanged

        If LV_Linie.SelectedItems.Count > 0 Then
            Linie_löschen_BTN.Enabled = True
        Else
            Linie_löschen_BTN.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same delete order as for polygons, except that a line is a route in overlayLinie.Routes
    ''' rather than a polygon. Its vertex markers are PolyPunkt markers carrying the line's
    ''' Polygon_ID.
    ''' </summary>
    Private Sub Linie_löschen_BTN_Click(sender As Object, e As EventArgs) Handles Linie_löschen_BTN.Click
        If LV_Linie.SelectedItems.Count = 1 Then
            If MsgBox("Wollen Sie die ausgewählte Linie " & LV_Linie.SelectedItems(0).Text.ToString & "  wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            Else

                con.Close()
                con.Open()
                cmd.CommandText = "Delete from " & Einsatz_aktuell & "_tblTaktZeichen where Typ='Linie' and Polygon_ID = " & LV_Linie.SelectedItems(0).Tag.ToString & ""
                cmd.ExecuteNonQuery()
                con.Close()

                ' Exit For right after Remove again keeps the For Each from going on over a
                ' changed collection.
                For Each p In overlayLinie.Routes
                    If p.Tag.ToString = LV_Linie.SelectedItems(0).Tag.ToString Then
                        overlayLinie.Routes.Remove(p)
                        Exit For
                    End If
                Next
                For i As Integer = overlayLinie.Markers.Count - 1 To 0 Step -1
                    If CType(overlayLinie.Markers(i), EigeneMarker.PolyPunkt).Polygon_ID.ToString = LV_Linie.SelectedItems(0).Tag.ToString Then
                        overlayLinie.Markers.RemoveAt(i)
                    End If
                Next
                LV_Linie.SelectedItems(0).Remove()
                Lagekarte_map.Refresh()
                Lagekarte_map.Invalidate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the tactical symbols stored for the object behind lastmarker, but only when a
    ''' "zeichen" folder exists beside the executable; otherwise it clears that overlay. Each row
    ''' becomes an Einheit marker whose image path is Taktzeichen_path plus the Bild column and
    ''' whose Tag is the row ID.
    ''' </summary>
    Private Sub TaktischeZeichenAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TaktischeZeichenAnzeigenToolStripMenuItem.Click
        If Directory.Exists(Application.StartupPath & "\zeichen") Then
            Dim marker As GMapMarker
            cmd.CommandText = "select * from Objektzeichen where Objektid =""" & lastmarker.Tag.ToString & """"
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader
            Do While reader.Read

                point.Lat = reader.Item("lat")
                point.Lng = reader.Item("lng")
                marker = New EigeneMarker.Einheit(point, reader.Item("Name"), Taktzeichen_path & CStr(reader.Item("Bild")))
                marker.Tag = reader.Item("ID")
                marker.ToolTipText = reader.Item("Name")
                marker.ToolTipMode = MarkerTooltipMode.OnMouseOver
                overlayTaktZeichenObjekt.Markers.Add(marker)
                ' The zoom is set to 18 only when at least one row exists, and setting it runs
                ' Zoom_TB_ValueChanged.
                Zoom_TB.Value = 18
            Loop
            reader.Close()
            con.Close()
        Else
            Me.overlayTaktZeichenObjekt.Markers.Clear()
        End If
    End Sub

    Private Sub InfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoToolStripMenuItem.Click
        MessageBox.Show(lastmarker.ToolTipText.ToString, "Information")
    End Sub

    ''' <summary>
    ''' Works as a two-click toggle. The first click arms dragging with lastmarker as currentmarker,
    ''' and Lagekarte_map_MouseMove then moves it with the cursor. The second click writes the final
    ''' lat and lng to the row whose ID is the marker's Tag and ends dragging.
    ''' </summary>
    Private Sub VerschiebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerschiebenToolStripMenuItem.Click
        If VerschiebenToolStripMenuItem.Checked = False Then
            VerschiebenToolStripMenuItem.Checked = True
            isDraggingMarker = True
            currentmarker = lastmarker
        Else

            con.Close()
            con.Open()
            cmd.CommandText = "Update " & Einsatz_aktuell & "_tblTaktZeichen set lat = '" & currentmarker.Position.Lat & "', lng= '" & currentmarker.Position.Lng & "' where ID = " & currentmarker.Tag.ToString
            cmd.ExecuteNonQuery()
            con.Close()
            isDraggingMarker = False
            currentmarker = Nothing
            VerschiebenToolStripMenuItem.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Markers from overlayObjekte are shown at zoom 18 and all other markers at 17.
    ''' </summary>
    Private Sub GeheZuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeheZuToolStripMenuItem.Click
        Lagekarte_map.Position = lastmarker.Position
        If overlayObjekte.Markers.Contains(lastmarker) Then
            Zoom_TB.Value = 18
        Else
            Zoom_TB.Value = 17
        End If
    End Sub

    ''' <summary>
    ''' Keeps a single Objektverzeichnis window. The new form is built first, then
    ''' Application.OpenForms is searched by name, ignoring case. If a form with that name is open
    ''' it gets the focus, and the new form is never shown.
    ''' </summary>
    Private Sub ObjektÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ObjektÖffnenToolStripMenuItem.Click
        Dim form3 As New Form
        Dim Objektverzeichnis As New Objektverzeichnis(lastmarker.Tag.ToString)
        Objektverzeichnis.Dock = DockStyle.Fill
        form3.Controls.Add(Objektverzeichnis)
        form3.Name = "Objektverzeichnis"
        form3.Size = New System.Drawing.Size(965, 630)
        form3.FormBorderStyle = FormBorderStyle.Fixed3D
        Dim Opend As Boolean = False


        For Each offenesFormular As Form In Application.OpenForms
            If offenesFormular.Name.ToLower = form3.Name.ToLower Then
                Opend = True
                offenesFormular.Focus()
                Exit For
            End If
        Next
        If Opend = False Then
            form3.Text = "Objektverzeichnis"
            form3.Icon = Funkruf.Icon
            form3.MaximizeBox = False
            form3.Show()
            form3.KeyPreview = True
            form3.Focus()
        End If
    End Sub

    Private Sub SchadenskontoÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchadenskontoÖffnenToolStripMenuItem.Click
        schadenkonto_öffnen(lastmarker.Tag.ToString)
    End Sub

    Private Sub EinsatzÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinsatzÖffnenToolStripMenuItem.Click
        ' Tag must parse as an Integer, or CInt throws before the dialog is created.
        Dim einsatzbearbeitungsdialog As New Einsatzbearbeitung(CInt(lastmarker.Tag.ToString), False, "", "", "", "", "", "", "", "", Date.MinValue, "", Nothing, Nothing, Nothing)
        einsatzbearbeitungsdialog.Show(Me)
    End Sub

    ''' <summary>
    ''' An empty input, whether from Cancel or a cleared box, changes nothing.
    ''' </summary>
    Private Sub TaktischesZeichenUmbenennenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TaktischesZeichenUmbenennenToolStripMenuItem.Click
        Dim alte_bezeichnung As String = lastmarker.ToolTipText
        Dim neuer_name As String = InputBox("Neuen Namen für " & alte_bezeichnung & " eingeben.", "Taktisches Zeichen umbenennen", alte_bezeichnung)
        If neuer_name = "" Then
        Else
            con.Close()
            con.Open()
            ' OleDb binds "?" parameters by position, so "@Name" only labels the value. Clearing
            ' the parameters before and after means the shared cmd carries no parameter into the
            ' next query.
            cmd.CommandText = "Update " & Einsatz_aktuell & "_tblTaktZeichen set Name = ? where ID = " & lastmarker.Tag.ToString
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Name", neuer_name)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()
            ' Reloads the renamed symbol so the map shows the new name.
            takt_zeichen_aktualisieren(lastmarker.Tag.ToString)

        End If
    End Sub


    ''' <summary>
    ''' Only the database row is deleted here; Funkruf.DB_Update_Senden("Lagekarte") is sent
    ''' afterwards.
    ''' </summary>
    Private Sub TaktischesZeichenLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TaktischesZeichenLöschenToolStripMenuItem.Click
        If MessageBox.Show("Wollen Sie die ausgewählten Datensätze wirklich löschen?", "Löschen", MessageBoxButtons.YesNo) = DialogResult.No Then
        Else
            con.Close()
            con.Open()
            cmd.CommandText = "delete from " & Einsatz_aktuell & "_tblTaktZeichen where ID =" & lastmarker.Tag.ToString
            cmd.ExecuteNonQuery()
            con.Close()
            Funkruf.DB_Update_Senden("Lagekarte")
        End If
    End Sub

    ''' <summary>
    ''' A wheel notch down gives a negative Delta such as -120, which lowers Zoom_TB by 1; a notch
    ''' up raises it by 1. A Delta of -1 changes nothing, and 0 counts as up. Going past the
    ''' TrackBar's minimum or maximum throws ArgumentOutOfRangeException, which is caught with a
    ''' beep.
    ''' </summary>
    Private Sub Lagekarte_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        Try
            If e.Delta < -1 Then
                Zoom_TB.Value -= 1
            End If
            If e.Delta > -1 Then
                Zoom_TB.Value += 1
            End If
        Catch ex As Exception
            Beep()
        End Try
    End Sub

    Private Sub Lagekarte_map_MouseEnter(sender As Object, e As EventArgs) Handles Lagekarte_map.MouseEnter
        ' Mono's X11 driver gives the wheel to the control with the focus, not to the one under the
        ' mouse as Windows does: the map takes the focus, unless the map tab holds it already
        ' (DisableFocusOnMouseEnter), so that the wheel over it reaches Lagekarte_MouseWheel.
        If Not ContainsFocus Then Lagekarte_map.Focus()
    End Sub

    ''' <summary>
    ''' Zoom_TB is the one source of the zoom level: each change sets the map zoom, updates the
    ''' status text and calls overlays().
    ''' </summary>
    Private Sub Zoom_TB_ValueChanged(sender As Object, e As EventArgs) Handles Zoom_TB.ValueChanged
        Lagekarte_map.Zoom = CDbl(Zoom_TB.Value)
        stZoom.Text = "Zoom: " & Zoom_TB.Value
        overlays()
    End Sub

    ''' <summary>
    ''' Toggles the side panel, and the cursor arrow points the way the next click will move it.
    ''' </summary>
    Private Sub MENU_Ein_Aus_PNL_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MENU_Ein_Aus_PNL.MouseClick
        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            Hintergrunds_PNL.Visible = Not Hintergrunds_PNL.Visible
            If Hintergrunds_PNL.Visible Then
                MENU_Ein_Aus_PNL.Cursor = Cursors.PanEast
            Else
                MENU_Ein_Aus_PNL.Cursor = Cursors.PanWest
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the map update notice and shows a green confirmation dialog.
    ''' </summary>
    Private Sub aktualisieren_BTN_Click(sender As Object, e As EventArgs) Handles aktualisieren_BTN.Click
        Funkruf.DB_Update_Senden("Lagekarte")
        Dim ausgabe As New Info_Dialog("Lagekarten Update ausgeführt", Color.Green)
        ausgabe.Show()
    End Sub

    ''' <summary>
    ''' Updates the clock in two formats, the second a compact "ddHHmmMMMyy" pattern: day, hour,
    ''' minute, abbreviated month and two-digit year. It also resets the zoom text.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        stZeit.Text = Format(Now, "dd.MM.yyyy, HH:mm:ss") & "  |  " & Format(Now, "ddHHmmMMMyy") & "  |  "
        stZoom.Text = "Zoom: " & Zoom_TB.Value.ToString
    End Sub

    ''' <summary>
    ''' One handler serves both status labels and the split panel. It toggles the vehicle
    ''' preselection panel and sets all four cursors north when the panel is visible and south when
    ''' it is hidden.
    ''' </summary>
    Private Sub Fahrzeugvorauswahl(sender As Object, e As MouseEventArgs) Handles labStatus_3.MouseDown, labStatus_4.MouseDown, Split_Hilfs_PNL.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            FzgVorauswahl_PNL.Visible = Not FzgVorauswahl_PNL.Visible
            If FzgVorauswahl_PNL.Visible Then
                labStatus_3.Cursor = Cursors.PanNorth
                labStatus_4.Cursor = Cursors.PanNorth
                Split_Hilfs_PNL.Panel1.Cursor = Cursors.PanNorth
                Split_Hilfs_PNL.Panel2.Cursor = Cursors.PanNorth
            Else
                labStatus_3.Cursor = Cursors.PanSouth
                labStatus_4.Cursor = Cursors.PanSouth
                Split_Hilfs_PNL.Panel1.Cursor = Cursors.PanSouth
                Split_Hilfs_PNL.Panel2.Cursor = Cursors.PanSouth
            End If
        End If
    End Sub

    Private Sub Lagekarte_map_Load(sender As Object, e As EventArgs) Handles Lagekarte_map.Load
    End Sub

    ''' <summary>
    ''' Does three jobs. While dragmap is set it pans the map; otherwise it moves a grabbed marker.
    ''' In every case it then writes the cursor position to the status bar.
    ''' </summary>
    Private Sub Lagekarte_map_MouseMove(sender As Object, e As MouseEventArgs) Handles Lagekarte_map.MouseMove

        If dragmap = True Then
            ' move it
            Dim dx As Integer = 0
            Dim dy As Integer = 0
            ' The offset is the movement since the last event, and storing e.X and e.Y afterwards
            ' keeps the next offset incremental. For example, with move_x at 100 and e.X at 110,
            ' the map moves 10 pixels.
            dx = e.X - move_x
            dy = e.Y - move_y
            Lagekarte_map.Offset(dx, dy)
            move_x = e.X
            move_y = e.Y
        Else
            If Not currentmarker Is Nothing Then
                ' Mit der Maus gegriffene Markierung verschieben!                
                If isDraggingMarker Then
                    currentmarker.Position = Lagekarte_map.FromLocalToLatLng(e.X, e.Y)
                    Lagekarte_map.Refresh()
                    'Damit man nicht jedesmal drüberfahren muss!
                    If overlayPolygon.Markers.Contains(currentmarker) Then
                        ' Marker_ID is the vertex index inside the polygon whose Tag matches
                        ' Polygon_ID. The Nothing test and the Points.Count test stop an index
                        ' outside the point list from throwing.
                        For Each p As GMapPolygon In overlayPolygon.Polygons
                            Dim pup As EigeneMarker.PolyPunkt = CType(currentmarker, EigeneMarker.PolyPunkt)
                            If p.Tag.ToString = pup.Polygon_ID.ToString Then
                                Dim i As Integer? = pup.Marker_ID
                                If i IsNot Nothing AndAlso i < p.Points.Count Then
                                    p.Points(pup.Marker_ID) = currentmarker.Position
                                    Lagekarte_map.UpdatePolygonLocalPosition(p)
                                End If
                                Lagekarte_map.Refresh()
                            End If
                        Next
                    End If
                End If
            End If
        End If
        ' Converts the cursor position into WGS84 decimal degrees, UTM and MGRS through
        ' GeoUtility, whose Geographic constructor takes longitude first. The degree values are
        ' formatted with group separators and five decimals.
        With Lagekarte_map.FromLocalToLatLng(e.X, e.Y)
            Dim lat As Double = .Lat
            Dim lng As Double = .Lng

            Dim w84 As New GeoUtility.GeoSystem.Geographic(lng, lat)
            Dim utm As GeoUtility.GeoSystem.UTM = CType(w84, GeoUtility.GeoSystem.UTM)

            Dim utmEast As Double = utm.East
            Dim utmNorth As Double = utm.North
            Dim utmZone As Integer = utm.Zone
            Dim utmBand As String = utm.Band


            Dim tempMGRS1 As New GeoUtility.GeoSystem.Geographic(lng, lat)


            Dim tempMGRS1a As GeoUtility.GeoSystem.MGRS = CType(tempMGRS1, GeoUtility.GeoSystem.MGRS)
            Dim East As Double = tempMGRS1a.East
            Dim North As Double = tempMGRS1a.North
            Dim Zone As Integer = tempMGRS1a.Zone
            Dim Band As String = tempMGRS1a.Band
            Dim Grid As String = tempMGRS1a.Grid


            stPos.Text = "Latitude: " & lat.ToString("0,0.00000") & " Longitude: " & lng.ToString("0,0.00000") _
                & " | UTM: " & utmZone & utmBand & " E: " & utmEast & " N: " & utmNorth _
                & " | MGRS: " & Zone & Band & " " & Grid & " " & East & " " & North
        End With
    End Sub

    ''' <summary>
    ''' Ends map panning on a left-button release, but only when isDraggingMarker and dragmap are
    ''' both set.
    ''' </summary>
    Private Sub Lagekarte_map_MouseUp(sender As Object, e As MouseEventArgs) Handles Lagekarte_map.MouseUp
        If isDraggingMarker = True And dragmap = True Then
            If e.Button = MouseButtons.Left Then
                dragmap = False
            End If
        End If
    End Sub

End Class
