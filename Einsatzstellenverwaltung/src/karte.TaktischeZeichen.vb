' The karte control reads the tactical symbols of the current operation from the table named
' Einsatz_aktuell plus "_tblTaktZeichen" and draws them on the map overlays. Polygons and lines
' are rebuilt one ID at a time from their vertex rows, and circles are rebuilt all at once. Every
' query shares the fields cmd, con and Reader, so each step closes the reader and connection
' before the next query reuses them. Vorauswahl lists vehicles in status 3 and 4 that have no
' symbol yet, with their images taken from Taktzeichen_path. The remaining routines centre the
' map, build the symbol folder tree, zoom on Ctrl+plus/minus, check connectivity and open a
' Schadenskonten window.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal
Imports System.Collections.ObjectModel
Imports System.Globalization.CultureInfo
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text.Json
Imports System.Text.Json.Serialization
Imports System.Net.Mail
Imports System.Threading.WaitHandle
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.Xml.XPath
Imports System.Xml.Linq
Imports Newtonsoft.Json
Imports Einsatzstellenverwaltung.JSON_to_Class
Imports Einsatzstellenverwaltung.Mannschaft
Imports GMap.NET
Imports GMap.NET.ObjectModel
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.MapProviders

Partial Public Class karte
    Inherits UserControl

    ''' <summary>
    ''' Centres the map on the given coordinate at zoom level 17 and marks it with a cross in
    ''' overlayUTM.
    ''' </summary>
    Public Sub anfliegen_koordinate(ByVal lat As String, ByVal lng As String)
        With Lagekarte_map
            ' The coordinate strings use a dot. Swapping it for the current culture's decimal separator
            ' lets VB's culture-aware string-to-Double conversion read them. For example, "51.23"
            ' becomes "51,23" under a German culture and still yields 51.23.
            .Position = New PointLatLng(lat.ToString.Replace(".", CurrentCulture.NumberFormat.NumberDecimalSeparator), lng.ToString.Replace(".", CurrentCulture.NumberFormat.NumberDecimalSeparator))
            Zoom_TB.Value = 17
            .FromLatLngToLocal(.Position)
            ' The shared field point takes the parsed position so the cross marker sits exactly
            ' where the map was centred.
            point.Lat = .Position.Lat
            point.Lng = .Position.Lng
            Dim marker As GMapMarker = New GMarkerCross(point)
            ' Clearing first keeps at most one cross in overlayUTM, so each new call replaces the
            ' previous mark.
            overlayUTM.Markers.Clear()
            overlayUTM.Markers.Add(marker)
        End With
    End Sub
#Region "Taktische Zeichen"

#Region "Polygone"
    ''' <summary>
    ''' Collects the polygon IDs first and only then loads each one, because load_polygon_by_ID runs
    ''' its own query on the same cmd, con and Reader.
    ''' </summary>
    Public Sub load_Polygone()
        overlayPolygon.Polygons.Clear()
        Dim Polygone As New List(Of String)
        ' DISTINCT covers the pair of ID and name, so an ID whose rows carry two different names
        ' is listed twice. The second load_polygon_by_ID call then simply rebuilds it, because
        ' that method removes the existing polygon first.
        cmd.CommandText = "select distinct Polygon_ID, Name from " & Einsatz_aktuell & "_tblTaktZeichen where Typ ='Polygon'"
        con.Open()
        Reader = cmd.ExecuteReader
        While Reader.Read
            Polygone.Add(Reader("Polygon_ID").ToString)
        End While
        ' The reader and connection must be closed here, or the per-ID query below could not
        ' execute on the shared connection.
        Reader.Close()
        con.Close()
        For Each Polygon_ID As String In Polygone
            load_polygon_by_ID(Polygon_ID)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds one polygon. It removes the old shape and its vertex markers, reads every vertex
    ''' row for the ID, adds one draggable PolyPunkt marker per vertex, and then adds the polygon
    ''' with the style of the last row read.
    ''' </summary>
    Public Sub load_polygon_by_ID(polygon_ID As String)
        Dim Polypoint As List(Of PointLatLng)
        Dim Color As String
        Dim Fillcolor As String
        ' Exit For right after Remove stops the enumeration before it continues over the changed
        ' collection, so only the first polygon tagged with this ID is removed.
        For Each MyPolyListe In overlayPolygon.Polygons
            If MyPolyListe.Tag.ToString = polygon_ID Then overlayPolygon.Polygons.Remove(MyPolyListe) : Exit For
        Next
        ' Walking backwards keeps RemoveAt from shifting markers that the loop has not checked
        ' yet.
        For i As Integer = overlayPolygon.Markers.Count - 1 To 0 Step -1
            ' The cast expects every marker in overlayPolygon to be a PolyPunkt. Any other marker
            ' type there raises InvalidCastException.
            If CType(overlayPolygon.Markers(i), EigeneMarker.PolyPunkt).Polygon_ID.ToString = polygon_ID Then
                overlayPolygon.Markers.RemoveAt(i)
            End If
        Next
        Polypoint = New List(Of PointLatLng)
        Dim myPolygon As New GMapPolygon(Polypoint, polygon_ID)
        Color = ""
        Fillcolor = ""
        myPolygon.Tag = polygon_ID
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_tblTaktZeichen where Typ ='Polygon' and Polygon_ID= @Polygon_ID"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Polygon_ID", polygon_ID)
        ' Closing before opening lets the call succeed even if an earlier step left the shared
        ' connection open.
        con.Close()
        con.Open()
        Reader = cmd.ExecuteReader
        While Reader.Read
            point.Lat = Reader("lat")
            point.Lng = Reader("lng")
            ' Forecolor holds the pen width and ARGB colour separated by "$". For example,
            ' "3$-65536" gives a pen of width 3 in opaque red. Backcolor is a single ARGB integer.
            Color = Reader("Forecolor").ToString
            Fillcolor = Reader("Backcolor").ToString
            Dim marker As New EigeneMarker.PolyPunkt(point, New System.Drawing.Pen(
                                                   Drawing.Color.FromArgb(CInt(Color.Split(CType("$", Char))(1))),
                                                   CSng(Color.Split(CType("$", Char))(0))), New SolidBrush(Drawing.Color.FromArgb(CInt(Fillcolor))), True)
            marker.ToolTipText = Reader("name").ToString
            marker.Polygon_ID = polygon_ID
            ' Marker_ID is the count before the point is added, so the vertices are numbered 0, 1,
            ' 2 in read order.
            marker.Marker_ID = Polypoint.Count
            marker.Tag = Reader("ID").ToString
            overlayPolygon.Markers.Add(marker)
            Polypoint.Add(point)
            myPolygon.Points.Add(point)
            ' Every vertex row carries the name, but this check adds only one list entry per ID,
            ' taken from the first row.
            Dim drin As Boolean = False
            For Each li As ListViewItem In LV_Polygon.Items
                If li.Tag.ToString = polygon_ID Then drin = True
            Next
            If drin = False Then
                LV_Polygon.Items.Add(New ListViewItem(Reader("Name").ToString) With {.Tag = polygon_ID})
            End If
        End While
        Reader.Close()
        con.Close()
        cmd.Parameters.Clear()
        ' The stroke and fill come from the last row read. If no row matched, Color stays "",
        ' Split returns a single element, and index 1 raises IndexOutOfRangeException.
        myPolygon.Stroke = New Pen(Drawing.Color.FromArgb(Color.Split(CType("$", Char))(1)), Color.Split(CType("$", Char))(0))
        myPolygon.Fill = New SolidBrush(Drawing.Color.FromArgb(CInt(Fillcolor)))
        overlayPolygon.Polygons.Add(myPolygon)
        ' Computing local positions lets the new shape draw at once, and Invalidate repaints the
        ' map.
        Lagekarte_map.UpdatePolygonLocalPosition(myPolygon)
        Lagekarte_map.Invalidate()
    End Sub
#End Region
#Region "Linien"
    ''' <summary>
    ''' Works like load_Polygone for rows of type Linie: it gathers the IDs first and then rebuilds
    ''' each route through linie_laden_by_ID.
    ''' </summary>
    Public Sub load_Linien()
        overlayLinie.Routes.Clear()
        Dim Polygone As New List(Of String)
        cmd.CommandText = "select distinct Polygon_ID, Name from " & Einsatz_aktuell & "_tblTaktZeichen where Typ ='Linie'"
        con.Open()
        Reader = cmd.ExecuteReader
        While Reader.Read
            Polygone.Add(Reader("Polygon_ID").ToString)
        End While
        Reader.Close()
        con.Close()
        For Each Polygon_ID As String In Polygone
            linie_laden_by_ID(Polygon_ID)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds one line the same way as load_polygon_by_ID. It removes the old route and its
    ''' markers, then adds one PolyPunkt marker per vertex row.
    ''' </summary>
    Public Sub linie_laden_by_ID(Linien_ID As String)
        Dim Polyline As List(Of PointLatLng)
        Dim Color As String
        Dim Fillcolor As String
        ' As with polygons, Exit For ends the loop right after Remove, so only the first route
        ' with this tag is removed.
        For Each MyLine In overlayLinie.Routes
            If MyLine.Tag.ToString = Linien_ID Then overlayLinie.Routes.Remove(MyLine) : Exit For
        Next

        ' The loop runs backwards for safe RemoveAt, and the cast again expects only PolyPunkt
        ' markers in overlayLinie.
        For i As Integer = overlayLinie.Markers.Count - 1 To 0 Step -1
            If CType(overlayLinie.Markers(i), EigeneMarker.PolyPunkt).Polygon_ID.ToString = Linien_ID Then
                overlayLinie.Markers.RemoveAt(i)
            End If
        Next

        Polyline = New List(Of PointLatLng)
        Dim MyRoute As New GMapRoute(Polyline, Linien_ID)
        Color = ""
        Fillcolor = ""
        MyRoute.Tag = Linien_ID
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_tblTaktZeichen where Typ ='Linie' and Polygon_ID= @Polygon_ID"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Polygon_ID", Linien_ID)
        con.Close()
        con.Open()
        Reader = cmd.ExecuteReader
        While Reader.Read
            point.Lat = Reader("lat")
            point.Lng = Reader("lng")
            Color = Reader("Forecolor").ToString
            Fillcolor = Reader("Backcolor").ToString
            Dim marker As New EigeneMarker.PolyPunkt(point, New System.Drawing.Pen(
                                                   Drawing.Color.FromArgb(CInt(Color.Split(CType("$", Char))(1))),
                                                   CSng(Color.Split(CType("$", Char))(0))), New SolidBrush(Drawing.Color.FromArgb(CInt(Fillcolor))), True)
            marker.ToolTipText = Reader("name").ToString
            marker.Polygon_ID = Linien_ID
            ' Vertex numbering starts at 0 and follows the read order, which also sets the order
            ' in which the route is drawn.
            marker.Marker_ID = Polyline.Count
            marker.Tag = Reader("ID").ToString
            overlayLinie.Markers.Add(marker)
            Polyline.Add(point)
            MyRoute.Points.Add(point)
            ' Adds one list entry per line ID, named after its first row.
            Dim drin As Boolean = False
            For Each li As ListViewItem In LV_Linie.Items
                If li.Tag.ToString = Linien_ID Then drin = True
            Next
            If drin = False Then
                LV_Linie.Items.Add(New ListViewItem(Reader("Name").ToString) With {.Tag = Linien_ID})
            End If
        End While
        Reader.Close()
        con.Close()
        cmd.Parameters.Clear()
        ' A route gets only a stroke. Fillcolor is used just for the vertex markers, and an empty
        ' result set fails here just as it does for polygons.
        MyRoute.Stroke = New Pen(Drawing.Color.FromArgb(Color.Split(CType("$", Char))(1)), Color.Split(CType("$", Char))(0))
        overlayLinie.Routes.Add(MyRoute)
        Lagekarte_map.UpdateRouteLocalPosition(MyRoute)
        Lagekarte_map.Invalidate()
    End Sub

#End Region
#Region "Kreise"
    ''' <summary>
    ''' Rebuilds all circles from scratch. The markers and list entries are cleared, and then each
    ''' Kreis row becomes one circle with centre, radius in metres, pen and fill.
    ''' </summary>
    Public Sub load_Kreise()
        overlayKreis.Markers.Clear()
        LV_Kreis.Items.Clear()
        Dim Color As String = ""
        Dim Fillcolor As String = ""
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_tblTaktZeichen where Typ ='Kreis'"
        con.Open()
        Reader = cmd.ExecuteReader
        While Reader.Read
            ' The radius is converted from its string form, so "150" becomes 150. A non-numeric
            ' value throws and stops the loop with the reader still open.
            Dim Radius As Integer = Reader("Radius").ToString
            Dim Bemerkung As String = Reader("Name").ToString
            ' Pen width and colour come from the same "width$argb" format used for polygons.
            Dim Stiftfarbe As New Pen(Drawing.Color.FromArgb(Reader("Forecolor").ToString.Split(CType("$", Char))(1)), Reader("Forecolor").ToString.Split(CType("$", Char))(0))
            Dim Hintergrundfarbe As Drawing.Color = Drawing.Color.FromArgb(Reader("Backcolor").ToString)
            ' The list text combines name and radius, for example "Zone: 150 m ".
            Dim itm As ListViewItem = New ListViewItem(Bemerkung & ": " & Radius.ToString & " m ")
            Dim ID As Integer = Reader("ID")
            ' The list item and the marker both carry the row ID as an Integer, which ties a list
            ' entry to its circle. Polygon and line tags hold strings instead.
            itm.Tag = ID
            LV_Kreis.Items.Add(itm)
            Dim Kreis As EigeneMarker.Kreis = New EigeneMarker.Kreis(New PointLatLng(Reader("lat"), Reader("lng")), Radius, Stiftfarbe, New SolidBrush(Hintergrundfarbe), True, Bemerkung)
            Kreis.Tag = ID
            Kreis.ToolTipText = "Bemerkung: " & Bemerkung & vbNewLine & "Radius: " & Radius & " m"
            overlayKreis.Markers.Add(Kreis)
        End While
        Reader.Close()
        con.Close()
    End Sub

#End Region

#Region "Taktische Zeichen Filter"

    ''' <summary>
    ''' Selects every item whose text exactly matches Filter_CB and scrolls to each one, so the last
    ''' match ends up visible. The filter text is then cleared even when nothing matched.
    ''' </summary>
    Private Sub Taktiche_Zeichen_Filter()
        LV_Takt_Zeichen.SelectedItems.Clear()
        For Each Elm As ListViewItem In LV_Takt_Zeichen.Items
            If Elm.Text = Filter_CB.Text Then
                LV_Takt_Zeichen.Items.Item(Elm.Index).EnsureVisible()
                LV_Takt_Zeichen.Items.Item(Elm.Index).Selected = True
            End If
        Next
        Filter_CB.Text = ""
    End Sub

#End Region

#Region "Pfad rekursiv"

    ''' <summary>
    ''' Adds one root node per top-level symbol folder and fills its subfolders recursively.
    ''' </summary>
    Public Sub ShowTree(ByVal Path As String)
        Dim minDir As New DirectoryInfo(Path)

        For Each dir As DirectoryInfo In minDir.GetDirectories
            Dim rootnode As New TreeNode(dir.Name)
            TV_Takt_Zeichen.Nodes.Add(rootnode)

            ' The placeholder child is added before FillTreeNode runs, so it appears above the
            ' subfolders. The six listed folders get no placeholder.
            If Not (rootnode.Text = "Allgemein" Or rootnode.Text = "Sonstige" Or rootnode.Text = "Behörden" Or rootnode.Text = "Führung" Or rootnode.Text = "Nordrhein-Westfalen" Or rootnode.Text = "Österreich") Then
                rootnode.Nodes.Add("vorhandene Einheiten")
            End If

            FillTreeNode(rootnode, dir.FullName)
        Next
    End Sub

    ''' <summary>
    ''' Mirrors the folder hierarchy below path into dNode. The path built from path and the node
    ''' text is the same as dir.FullName.
    ''' </summary>
    Private Sub FillTreeNode(ByVal dNode As TreeNode, ByVal path As String)
        Try
            Dim di As New DirectoryInfo(path)
            For Each dir As DirectoryInfo In di.GetDirectories
                Dim node As New TreeNode(dir.Name)
                dNode.Nodes.Add(node)
                FillTreeNode(node, path & "\" & node.Text)
            Next
        Catch
        End Try

    End Sub

#End Region
#End Region
#Region "Taktische Zeichen automatisch fahrzeuge hinzufügen"
    ''' <summary>
    ''' Fills two preselection lists with vehicles in status 4 and status 3 whose call sign is not
    ''' yet used as a symbol name. Each vehicle gets one entry per matching symbol image, or a cross
    ''' image when there is none.
    ''' </summary>
    Private Sub Vorauswahl()
        labStatus_3.Visible = False
        labStatus_4.Visible = False
        Dim Fzg3 As Collection = New Collection
        Dim Fzg4 As Collection = New Collection
        LV_FzgVorauswahl_Status4.Items.Clear()
        LV_FzgVorauswahl_Status3.Items.Clear()
        con.Close()
        con.Open()
        Dim test2 As String
        ' Ordering by Funkruf determines the order in which the vehicles appear in the lists.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge where Status ='3' order by Funkruf"
        Reader = cmd.ExecuteReader
        While Reader.Read
            Dim Fzg As Fahrzeuge = New Fahrzeuge
            Fzg.Funkruf = Reader("Funkruf").ToString
            Fzg.Typ = Reader("Typ").ToString
            Fzg.Status = Reader("Status").ToString
            Fzg.bos = Reader("BOS").ToString
            test2 = Fzg.Funkruf & Fzg.Typ
            ' The key Funkruf & Typ lets the Collection skip duplicate rows. A row is also skipped
            ' if its call sign, type or status is empty.
            If Fzg.Funkruf <> "" And Fzg.Typ <> "" And Fzg.Status <> "" And Fzg3.Contains(test2) = False Then Fzg3.Add(Fzg, test2)
        End While
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge where Status ='4' order by Funkruf"
        ' The first reader must be closed before the shared cmd can run the status 4 query.
        Reader.Close()
        Reader = cmd.ExecuteReader
        While Reader.Read
            Dim Fzg As Fahrzeuge = New Fahrzeuge
            Fzg.Funkruf = Reader("Funkruf").ToString
            Fzg.Typ = Reader("Typ").ToString
            Fzg.Status = Reader("Status").ToString
            Fzg.bos = Reader("BOS").ToString
            test2 = Fzg.Funkruf & Fzg.Typ
            If Fzg.Funkruf <> "" And Fzg.Typ <> "" And Fzg.Status <> "" And Fzg4.Contains(test2) = False Then Fzg4.Add(Fzg, test2)
        End While
        Reader.Close()
        ' Joins every symbol name into one string such as "Florian 11;ELW;" for the membership
        ' checks below.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_tblTaktZeichen"
        Dim test As String = ""
        Reader = cmd.ExecuteReader
        While Reader.Read
            test = test & Reader("Name").ToString & ";"
        End While
        con.Close()
        ' Clearing the image lists lets the string keys restart at zaehler 0 without clashing with
        ' keys from an earlier call.
        ListFzgVorauswahl_4.Images.Clear()
        LIstFzgVorauswahl_3.Images.Clear()
        ' zaehler serves as both the image key and the image index of the list item. It rises with
        ' each added image, so the two stay aligned.
        Dim zaehler As Integer = 0
        For Each Fzg_4 As Fahrzeuge In Fzg4
            ' A vehicle counts as placed only if a symbol name equals its call sign. For example,
            ' "Florian 1" is not hidden just because "Florian 11" exists.
            If (";" & test).Contains(";" & Fzg_4.Funkruf & ";") = False Then
                labStatus_4.Visible = True
                FzgVorauswahl_PNL.Visible = True
                labStatus_4.BackColor = Global.Einsatzstellenverwaltung.Fahrzeuge.get_farbe("4")
                Try
                    Dim dieDatei As String
                    Dim Datei As String()
                    ' This folder check decides whether Wasserwacht and DLRG vehicles
                    ' share the Wasserrettung symbol folder.
                    If Directory.Exists(Taktzeichen_path & "Wasserrettung\") Then
                        If Fzg_4.bos.ToString = "Wasserwacht" Or Fzg_4.bos.ToString = "DLRG" Then Fzg_4.bos = "Wasserrettung"
                    End If
                    ' Searches the bos folder and all its subfolders for any file named after the
                    ' type, with "/" replaced by "-". For example, "TLF 16/25" matches "TLF
                    ' 16-25.png". Each match adds a separate entry for the vehicle.
                    Datei = Directory.GetFiles(Taktzeichen_path & Fzg_4.bos, Fzg_4.Typ.Replace("/", "-") & ".*", SearchOption.AllDirectories)
                    If Datei.Length > 0 Then
                        For Each dieDatei In Datei
                            Dim img As System.Drawing.Image
                            ' The image is copied into a new Bitmap before the stream is disposed,
                            ' so the file is not held open after loading.
                            Using str As Stream = New FileStream(dieDatei, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                                Using tmpZeichen As System.Drawing.Image = System.Drawing.Image.FromStream(str)
                                    img = New Bitmap(tmpZeichen)
                                End Using
                            End Using
                            ListFzgVorauswahl_4.Images.Add(zaehler.ToString, img)
                            With LV_FzgVorauswahl_Status4.Items
                                Dim itm As New ListViewItem(Fzg_4.Funkruf, zaehler)
                                ' The subitem stores the image path relative to Taktzeichen_path.
                                itm.SubItems.Add(dieDatei.Replace(Taktzeichen_path, ""))
                                .Add(itm)
                            End With
                            zaehler += 1
                        Next
                    Else
                        ' When no image is found, the kreuz resource is shown and the subitem
                        ' holds the call sign instead of a path.
                        Dim img As System.Drawing.Image = My.Resources.kreuz
                        ListFzgVorauswahl_4.Images.Add(zaehler.ToString, img)
                        With LV_FzgVorauswahl_Status4.Items
                            Dim itm As New ListViewItem(Fzg_4.Funkruf, zaehler)
                            itm.SubItems.Add(Fzg_4.Funkruf)
                            .Add(itm)
                        End With
                        zaehler += 1
                    End If
                Catch ex As Exception

                End Try
            End If
        Next
        ' Status 3 uses its own image list, so the index starts again at 0.
        zaehler = 0
        For Each Fzg_3 As Fahrzeuge In Fzg3
            If (";" & test).Contains(";" & Fzg_3.Funkruf & ";") = False Then
                labStatus_3.Visible = True
                FzgVorauswahl_PNL.Visible = True
                labStatus_3.BackColor = Global.Einsatzstellenverwaltung.Fahrzeuge.get_farbe("3")
                Try
                    If Directory.Exists(Taktzeichen_path & "Wasserrettung\") Then
                        If Fzg_3.bos.ToString = "Wasserwacht" Or Fzg_3.bos.ToString = "DLRG" Then Fzg_3.bos = "Wasserrettung"
                    End If
                    Dim dieDatei As String
                    Dim Datei As String()
                    Datei = Directory.GetFiles(Taktzeichen_path & Fzg_3.bos, Fzg_3.Typ.Replace("/", "-") & ".*", SearchOption.AllDirectories)
                    If Datei.Length > 0 Then
                        For Each dieDatei In Datei
                            Dim img As System.Drawing.Image
                            Using str As Stream = New FileStream(dieDatei, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                                Using tmpZeichen As System.Drawing.Image = System.Drawing.Image.FromStream(str)
                                    img = New Bitmap(tmpZeichen)
                                End Using
                            End Using
                            LIstFzgVorauswahl_3.Images.Add(zaehler.ToString, img)
                            With LV_FzgVorauswahl_Status3.Items
                                Dim itm As New ListViewItem(Fzg_3.Funkruf, zaehler)
                                itm.SubItems.Add(dieDatei.Replace(Taktzeichen_path, ""))
                                .Add(itm)
                            End With
                            zaehler += 1
                        Next
                    Else
                        Dim img As System.Drawing.Image = My.Resources.kreuz
                        LIstFzgVorauswahl_3.Images.Add(zaehler.ToString, img)
                        With LV_FzgVorauswahl_Status3.Items
                            Dim itm As New ListViewItem(Fzg_3.Funkruf, zaehler)
                            itm.SubItems.Add(Fzg_3.Funkruf)
                            .Add(itm)
                        End With
                        zaehler += 1
                    End If
                Catch ex As Exception

                End Try
            End If
        Next
    End Sub


#Region "Tastendruck abfangen"
    ''' <summary>
    ''' Calls PeekMessage with the remove flag (PM_REMOVE) until no message in the range remains,
    ''' which discards queued messages of that type for this control.
    ''' </summary>
    Private Sub RemovePendingMessages(msgMin As Integer, msgMax As Integer)
        ' Reading Handle on a disposed control would fail, so the method returns first.
        If Me.IsDisposed Then Exit Sub
        Dim m = New MSG()
        Dim hwnd As IntPtr = Me.Handle
        While (PeekMessage(m, New HandleRef(Me, hwnd), msgMin, msgMax, 1))
        End While
    End Sub

    ''' <summary>
    ''' Character messages go straight to the base class. For every other message, a KeyEventArgs is
    ''' built from WParam plus the current modifier keys, and only key-down messages are passed to
    ''' TrappedKeyDown.
    ''' </summary>
    Protected Overrides Function ProcessKeyPreview(ByRef m As System.Windows.Forms.Message) As Boolean
        Dim kea As KeyEventArgs = Nothing
        ' It seems that when the KeyDown Msg occurs for a key for which the handler demands
        '  more time, DefWndProc executes the key anyway...
        '  The trick is to remove the pending character msgs.
        ' &H102 = WM_CHAR, &H106 = WM_SYSCHAR, &H286 = WM_IME_CHAR
        If m.Msg = &H102 OrElse m.Msg = &H106 OrElse m.Msg = &H286 Then
        Else
            kea = New KeyEventArgs(CType(CInt(CLng(m.WParam)), System.Windows.Forms.Keys) Or Control.ModifierKeys)
            ' &H100 = WM_KEYDOWN, &H104 = WM_SYSKEYDOWN
            If m.Msg = &H100 OrElse m.Msg = &H104 Then
                TrappedKeyDown(kea)
            End If
            ' Discarding the queued character messages keeps a suppressed key from also arriving
            ' as typed text.
            If kea.SuppressKeyPress Then
                RemovePendingMessages(&H102, &H102)
                RemovePendingMessages(&H106, &H106)
                RemovePendingMessages(&H286, &H286)
            End If
            ' Returning True marks the message as handled, so the base preview is skipped.
            If kea.Handled Then
                Return kea.Handled
            End If
        End If
        Return MyBase.ProcessKeyPreview(m)
    End Function

    ''' <summary>
    ''' With Ctrl held, plus or minus on the numpad or the main row moves Zoom_TB one step, clamped
    ''' to its range. For example, at Value 18 with Maximum 18 the value stays 18.
    ''' </summary>
    Private Sub TrappedKeyDown(ByVal e As KeyEventArgs)
        If My.Computer.Keyboard.CtrlKeyDown Then
            If e.KeyCode = Keys.Add Or e.KeyCode = Keys.Oemplus Then Zoom_TB.Value = Math.Min(Zoom_TB.Value + 1, Zoom_TB.Maximum)
            If e.KeyCode = Keys.Subtract Or e.KeyCode = Keys.OemMinus Then Zoom_TB.Value = Math.Max(Zoom_TB.Value - 1, Zoom_TB.Minimum)
        End If
    End Sub
#End Region
#Region "Internetverbindung prüfen"

    ''' <summary>
    ''' Besides returning the result, an offline check switches cboCacheMode to "Cache only".
    ''' </summary>
    Public Function check_online() As Boolean
        If Netzwerk.internet(False) = False Then
            cboCacheMode.SelectedItem = "Cache only"
            Return False
        Else
            Return True
        End If
    End Function

#End Region
#End Region

#Region "Schadenskonto öffnen"
    ''' <summary>
    ''' Opens the Schadenskonten control for the given number in its own fixed-size form, unless a
    ''' form with the same name is already open.
    ''' </summary>
    Private Sub schadenkonto_öffnen(ByVal Schadenskonto_NR As String)
        Dim newForm As New Form
        Dim sc As New Schadenskonten(Schadenskonto_NR)
        sc.Dock = DockStyle.Fill
        newForm.Controls.Add(sc)
        ' The form name "Schaden" plus the number is the key used for duplicate detection.
        newForm.Name = "Schaden" & Schadenskonto_NR
        newForm.Size = New Size(600, 600)
        newForm.FormBorderStyle = FormBorderStyle.Fixed3D
        Dim exists As Boolean = False
        Dim open As Form
        For Each open In Application.OpenForms
            ' The comparison ignores case. On a match the existing form gets the focus, and the
            ' new form is never shown.
            If open.Name.ToLower = newForm.Name.ToLower Then exists = True : open.Focus() : Exit For
        Next
        If exists = False Then
            newForm.Text = "Schadenskonto " & Schadenskonto_NR
            ' The window reuses the icon of Funkruf.
            newForm.Icon = Funkruf.Icon
            newForm.MaximizeBox = False
            newForm.Show()
            newForm.Focus()
        End If
    End Sub

#End Region

End Class
