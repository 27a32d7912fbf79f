' A user control that shows vehicle tile views (Fahrzeugpanel instances) as tab pages. A view is
' opened from a filter the user builds, from a saved favourite, or as a new numbered page. On Load
' it subscribes to three Funkruf events: the database path change, favourite opening and alarm
' checks. Disposed removes the same three handlers. Every query shares one connection and one
' command, which db_connection points at Funkruf.con_text. Each query closes and reopens the
' connection around its own work. Favourites live in the KachelnFavoriten table with a kind code
' W, L or P, and tab headers can be reordered by dragging.
Imports System.Data.OleDb

Public Class Fahrzeugpanel_Tabcontrol
    ''' <summary>
    ''' Shared by every method here; cmd is only bound to con inside db_connection, so that must run
    ''' before any query. Open on an already open OleDbConnection throws, which is why each method
    ''' calls Close before Open.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Typ1 and Typ2 hold the resolved column name, not the display text. Bezeichnung1 and
    ''' Bezeichnung2 hold the value or LIKE pattern. They keep their values between calls, so
    ''' übernehmen sees Typ1 as left by the last Bezeichnung_1_Laden.
    ''' </summary>
    Dim Typ1 As String
    Dim Bezeichnung1 As String
    Dim Typ2 As String
    Dim Bezeichnung2 As String
    ''' <summary>
    ''' Screen-independent client point of the last mouse press on the tab strip; Point.Empty after
    ''' a drag has been started.
    ''' </summary>
    Private DragStartPosition As Point = Point.Empty
    Private Sub Fahrzeugpanel_Tabcontrol_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' These three handlers must match the RemoveHandler calls in Disposed, or Funkruf would
        ' keep calling into a disposed control.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Fahrzeug_Favoriten, AddressOf Tabpage_öffnen
        AddHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        ' Connect immediately so queries work even if update_DB_Pfad never fires.
        db_connection()
    End Sub

    Private Sub Fahrzeugpanel_Tabcontrol_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

        RemoveHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Fahrzeug_Favoriten, AddressOf Tabpage_öffnen
    End Sub

    Private Sub db_connection()
        ' Re-run on each update_DB_Pfad event, so later queries go to the new database path.
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub Hauptform_MouseDown(ByVal sender As Object,
        ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles TabControl1.MouseDown
        ' Gewisses Verschieben verhindern
        DragStartPosition = New Point(e.X, e.Y)
    End Sub

    Private Sub TabControl1_MouseMove(ByVal sender As Object,
        ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles TabControl1.MouseMove
        ' Only a left-button drag moves tabs.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        ' Dynamische Größe der Rechteckberechnung
        Dim dragBoxFromMouseDown As Rectangle =
        New Rectangle(DragStartPosition, Size.Empty)
        ' Inflate(Size) grows the empty rectangle by the drag size on every side. With a 4 by 4
        ' drag size and a press at (10,10), the box spans 6 to 14 on both axes. Moving to (15,10)
        ' leaves the box and starts the drag.
        dragBoxFromMouseDown.Inflate(SystemInformation.DragSize)
        ' Betroffene Seite erfassen
        Dim tabPage As TabPage = HoverTab()
        ' HoverTab reads Cursor.Position rather than e, so it finds whichever header lies under
        ' the pointer now.
        If Not tabPage Is Nothing Then
            ' Ziehbox verlassen?
            If Not dragBoxFromMouseDown.Contains(e.X, e.Y) Then
                ' DoDragDrop runs until the drop ends; the reordering itself happens in DragOver
                ' while the drag is in progress.
                TabControl1.DoDragDrop(tabPage, DragDropEffects.All)
                ' Aufräumen
                DragStartPosition = Point.Empty
            End If
        End If
    End Sub

    Private Sub Hauptform_DragOver(ByVal sender As Object,
        ByVal e As System.Windows.Forms.DragEventArgs) _
    Handles TabControl1.DragOver
        ' Reports no drop target unless the pointer is over a header.
        Dim nowTabPage As TabPage = HoverTab()
        ' Kein Drop directly
        If nowTabPage Is Nothing Then
            e.Effect = DragDropEffects.None
        Else
            ' Das gewünschte noch vorhanden?
            If e.Data.GetDataPresent(GetType(TabPage)) Then
                ' Only a dragged TabPage is accepted; any other data keeps the default effect.
                e.Effect = DragDropEffects.Move
                ' TabPages umsortieren
                Dim moveTabPage = _
                DirectCast(e.Data.GetData(GetType(TabPage)), TabPage)
                ' Wirklich "schieben"?
                If nowTabPage Is moveTabPage Then
                    ' Hovering over the dragged page's own header does nothing.
                    Return
                End If
                Dim nowTabRect As Rectangle = _
                TabControl1.GetTabRect(TabControl1.TabPages.IndexOf(nowTabPage))
                ' Shrinking by 3 pixels per side means a swap fires only once the pointer is
                ' inside the target header, not on its edge. An 80 by 20 header becomes a 74 by 14
                ' target.
                nowTabRect.Inflate(-3, -3)
                ' Don' t Trash Panel aka "Nachbarland"
                If nowTabRect.Contains(TabControl1.PointToClient( _
                New Point(e.X, e.Y))) Then
                    ' Umtun
                    SwapTabPages(moveTabPage, nowTabPage)
                    ' Die Aktion erfordert SelectedTab (sonst AppInternal)
                    TabControl1.SelectedTab = moveTabPage
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the page whose header rectangle contains the pointer, or Nothing when the pointer is
    ''' over page content or the empty part of the strip.
    ''' </summary>
    Private Function HoverTab() As TabPage
        For i As Integer = 0 To TabControl1.TabCount - 1
            Dim tabrect As Rectangle = TabControl1.GetTabRect(i)
            If tabrect.Contains(TabControl1.PointToClient(Cursor.Position)) Then
                Return TabControl1.TabPages.Item(i)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Both indexes are read before either assignment, so the second write still targets the
    ''' original slot. With pages at 0 and 2, slot 0 receives tp2 and slot 2 receives tp1.
    ''' </summary>
    Private Sub SwapTabPages(ByVal tp1 As TabPage, ByVal tp2 As TabPage)
        Dim swapTabIndex1 As Integer = TabControl1.TabPages.IndexOf(tp1)
        Dim swapTabIndex2 As Integer = TabControl1.TabPages.IndexOf(tp2)
        TabControl1.TabPages(swapTabIndex1) = tp2
        TabControl1.TabPages(swapTabIndex2) = tp1
    End Sub

    ''' <summary>
    ''' Maps display text to a column name: "Wehr / OV" becomes Ortswehr and "Organisation" becomes
    ''' BOS. Any other text is used verbatim as the column name. The box is filled with that
    ''' column's distinct non-null values from the current operation's table.
    ''' </summary>
    Private Sub Bezeichnung_1_Laden()
        Bezeichnung1_CB.Items.Clear()

        Typ1 = Typ1_CB.Text

        If Typ1 = "Wehr / OV" Then Typ1 = "Ortswehr"
        If Typ1 = "Organisation" Then Typ1 = "BOS"
        con.Close()
        con.Open()
        ' "Einsatz" reads ENR from the _Einsatz table instead of _Fahrzeuge. The favourite and
        ' second-filter boxes are hidden because übernehmen's Einsatz branch uses neither.
        If Typ1 = "Einsatz" Then
            Typ1 = "ENR"
            ' Table names are prefixed with Einsatz_aktuell, so the lists reflect only the current
            ' operation.
            cmd.CommandText = "select distinct " & Typ1 & " from " & Einsatz_aktuell & "_Einsatz " & " where " & Typ1 & " IS NOT NULL order by " & Typ1 & ""
            Filter_als_Favorit_CB.Visible = False
            weiterer_FIlter_CB.Visible = False
        Else
            Filter_als_Favorit_CB.Visible = True
            weiterer_FIlter_CB.Visible = True
            cmd.CommandText = "select distinct " & Typ1 & " from " & Einsatz_aktuell & "_Fahrzeuge" & " where " & Typ1 & " IS NOT NULL order by " & Typ1 & ""
        End If
        reader = cmd.ExecuteReader

        While reader.Read
            ' The column is read back by the same name used in the select.
            Bezeichnung1_CB.Items.Add(reader(Typ1).ToString)
        End While

        reader.Close()
        con.Close()
        ' The description box stays disabled until a list has been loaded for it.
        Bezeichnung1_CB.Enabled = True
    End Sub

    Private Sub Typ_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Typ1_CB.KeyDown
        ' Loading happens only on Enter with non-empty text, not on selection change.
        If e.KeyCode = Keys.Enter And Typ1_CB.Text <> "" Then
            Bezeichnung_1_Laden()
        End If
    End Sub

    ''' <summary>
    ''' Same lookup for the second filter, always from the _Fahrzeuge table and without the Einsatz
    ''' mapping.
    ''' </summary>
    Private Sub Bezeichnung_2_Laden()
        Bezeichnung2_CB.Items.Clear()

        Typ2 = Typ2_CB.Text

        If Typ2 = "Wehr / OV" Then Typ2 = "Ortswehr"
        If Typ2 = "Organisation" Then Typ2 = "BOS"
        con.Close()
        con.Open()
        cmd.CommandText = "select distinct " & Typ2 & " from " & Einsatz_aktuell & "_Fahrzeuge" & " where " & Typ2 & " IS NOT NULL order by " & Typ2 & ""
        reader = cmd.ExecuteReader

        While reader.Read
            Bezeichnung2_CB.Items.Add(reader(Typ2).ToString)
        End While

        reader.Close()
        con.Close()
        Bezeichnung2_CB.Enabled = True
    End Sub

    Private Sub Typ2_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Typ2_CB.KeyDown
        If e.KeyCode = Keys.Enter And Typ2_CB.Text <> "" Then
            Bezeichnung_2_Laden()
        End If
    End Sub

    Private Sub übernehmen_BTN_Click(sender As Object, e As EventArgs) Handles übernehmen_normal_BTN.Click
        übernehmen("normal")
    End Sub


    Private Sub übernehmen_erweitert_BTN_Click(sender As Object, e As EventArgs) Handles übernehmen_erweitert_BTN.Click
        übernehmen("erweitert")
    End Sub

    ''' <summary>
    ''' Validates the first pair and, for "erweitert", the second pair. It then opens a tab with a
    ''' new Fahrzeugpanel and resets the input controls.
    ''' </summary>
    Private Sub übernehmen(Anzeige As String)
        ' Typ1 is Nothing until Bezeichnung_1_Laden has run, and in VB Nothing compares equal to
        ' "".
        If Typ1 = "" Or Bezeichnung1_CB.Text = "" Then
            Dim infodialog_1 As New Info_Dialog("Eingaben überprüfen", Color.Red)
            infodialog_1.Show()
            Exit Sub
        Else
            If Not Bezeichnung1_CB.Items.Contains(Bezeichnung1_CB.Text) Then
                ' Free text outside the list is allowed only for the Typ column. It is wrapped in
                ' % for a substring match, so "LF" becomes "%LF%" and matches "HLF 20". A listed
                ' value goes into LIKE without wildcards and matches exactly.
                If Typ1 = "Typ" Then
                    Bezeichnung1 = "%" + Bezeichnung1_CB.Text + "%"
                Else
                    MessageBox.Show("Bitte eine vorgegebene Bezeichnung auswählen!")
                    Exit Sub
                End If
            Else
                Bezeichnung1 = Bezeichnung1_CB.Text
            End If
            If Anzeige = "erweitert" Then
                If Typ2 = "" Or Bezeichnung2_CB.Text = "" Then
                    Dim infodialog_2 As New Info_Dialog("Eingaben überprüfen", Color.Red)
                    infodialog_2.Show()
                    Exit Sub
                Else
                    ' Compares resolved column names, so "Wehr / OV" twice is rejected as well.
                    If Typ1 = Typ2 Then
                        Dim infodialog_3 As New Info_Dialog("Es müssen unterschiedliche Typen gewählt werden", Color.Red)
                        infodialog_3.Show()
                        Exit Sub
                    Else
                        If Not Bezeichnung2_CB.Items.Contains(Bezeichnung2_CB.Text) Then
                            If Typ2 = "Typ" Then
                                Bezeichnung2 = "%" + Bezeichnung2_CB.Text + "%"
                            Else
                                Dim infodialog_4 As New Info_Dialog("Bitte eine vorgegebene Bezeichnung auswählen", Color.Red)
                                infodialog_4.Show()
                                Exit Sub
                            End If
                        Else
                            Bezeichnung2 = Bezeichnung2_CB.Text
                        End If
                    End If
                End If
            End If

            Dim bezeichnung As String = ""
            Dim where As String = ""
            Dim page As String = ""
            Dim Tabpage As TabPage

            Dim Fahrzeugpanel As New Fahrzeugpanel
            ' Branches on the combo text, not on Typ1. The Einsatz branch passes the operation
            ' number directly and ignores any second filter.
            Select Case Typ1_CB.Text
                Case "Einsatz"
                    bezeichnung = Typ1_CB.Text & " " & Bezeichnung1_CB.Text
                    Tabpage = New TabPage(bezeichnung)
                    Tabpage.Name = bezeichnung
                    TabControl1.TabPages.Add(Tabpage)

                    ' Size is set before Dock Fill takes over.
                    Fahrzeugpanel.Size = Tabpage.Size
                    Fahrzeugpanel.Einsatz = Bezeichnung1_CB.Text
                    Fahrzeugpanel.parameter = Fahrzeugpanel.e_parameter.einsatz
                Case Else
                    If Anzeige = "normal" Then
                        bezeichnung = Typ1_CB.Text & " " & Bezeichnung1_CB.Text
                        ' For Typ1 Ortswehr and value Nord this gives: Ortswehr like 'Nord'.
                        ' Sql_Textwert doubles any quote inside the value.
                        where = Typ1 & " like '" & Sql_Textwert(Bezeichnung1) & "'"
                    Else
                        bezeichnung = Typ1_CB.Text & " " & Bezeichnung1_CB.Text & " + " & Typ2_CB.Text & " " & Bezeichnung2_CB.Text
                        where = Typ1 & " like '" & Sql_Textwert(Bezeichnung1) & "' and " & Typ2 & " like '" & Sql_Textwert(Bezeichnung2) & "'"
                    End If
                    If Filter_als_Favorit_CB.Checked Then
                        ' Stored with kind W and the condition as Daten, so double-clicking the
                        ' favourite reopens the same condition through Tabpage_öffnen.
                        Favorit_speichern(bezeichnung, "W", where)
                        Log.Adminlog("Fahrzeug Kacheln", "Favorit " & bezeichnung & " hinzugefügt")
                    End If
                    Tabpage = New TabPage(bezeichnung)
                    Tabpage.Name = bezeichnung
                    TabControl1.TabPages.Add(Tabpage)

                    Fahrzeugpanel.Size = Tabpage.Size
                    Fahrzeugpanel.Where = where
                    Fahrzeugpanel.parameter = Fahrzeugpanel.e_parameter.where
            End Select

            Fahrzeugpanel.Dock = DockStyle.Fill
            Tabpage.Controls.Add(Fahrzeugpanel)
            TabControl1.SelectedTab = Tabpage

            ' Unchecking raises the CheckedChanged handlers: BTN_Neu hides and clears the input
            ' panel, and weiterer_FIlter_CB restores the normal apply button. This happens only if
            ' they were checked.
            weiterer_FIlter_CB.Checked = False
            Filter_als_Favorit_CB.Checked = False
            BTN_Neu.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote for use inside a quoted SQL literal, so O'Neil becomes O''Neil.
    ''' Nothing becomes "".
    ''' </summary>
    Private Shared Function Sql_Textwert(Wert As String) As String
        If Wert Is Nothing Then Return ""
        Return Wert.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Clears both filter rows whenever the toggle changes, in either direction; the Typ1 and Typ2
    ''' fields keep their last values.
    ''' </summary>
    Private Sub BTN_Neu_CheckedChanged(sender As Object, e As EventArgs) Handles BTN_Neu.CheckedChanged
        normale_Ansicht_PNL.Visible = BTN_Neu.Checked
        Typ1_CB.SelectedItem = Nothing
        Bezeichnung1_CB.Text = ""
        Bezeichnung1_CB.Enabled = False
        Typ2_CB.SelectedItem = Nothing
        Bezeichnung2_CB.Text = ""
        Bezeichnung2_CB.Enabled = False
        Filter_als_Favorit_CB.Visible = True
        weiterer_FIlter_CB.Visible = True

        ' The new-page button is shown only for a logged-in user and is never hidden here.
        If Funkruf.angemeldet Then
            neue_dynamische_Seite_BTN.Visible = True
        End If
    End Sub

    Private Sub BTN_Schließen_Click(sender As Object, e As EventArgs) Handles BTN_Schließen.Click
        ' True when a tab is selected.
        If TabControl1.SelectedTab Is Nothing = False Then
            Dim Tabpage As TabPage = TabControl1.SelectedTab
            Dim result = MessageBox.Show("Soll die ausgewählte Ansicht " & Tabpage.Text.ToString & " geschlossen werden ?", "Ansicht schließen ?",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If result = DialogResult.Yes Then
                TabControl1.TabPages.Remove(Tabpage)
                ' Disposing the page also disposes the Fahrzeugpanel it contains.
                Tabpage.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' While the second filter is shown, the normal apply button is hidden and the checkbox turns
    ''' red as a marker.
    ''' </summary>
    Private Sub weiterer_FIlter_CB_CheckedChanged(sender As Object, e As EventArgs) Handles weiterer_FIlter_CB.CheckedChanged
        Erweiterte_Ansicht_PNL.Visible = weiterer_FIlter_CB.Checked
        If weiterer_FIlter_CB.Checked Then
            übernehmen_normal_BTN.Visible = False
            weiterer_FIlter_CB.BackColor = Color.Red
        Else
            übernehmen_normal_BTN.Visible = True
            weiterer_FIlter_CB.BackColor = SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' Public and also the handler for Funkruf.Fahrzeug_Favoriten. It passes every option through
    ''' to the panel and sets parameter last, after the data it selects is in place.
    ''' </summary>
    Public Sub Tabpage_öffnen(_Bezeichnung As String, _Typ As Fahrzeugpanel.e_parameter, Optional _where As String = "", Optional _list As List(Of String) = Nothing, Optional _page As String = "", Optional _einsatz As String = "", Optional _bearbeiten As Boolean = False)
        Dim Tabpage As New TabPage(_Bezeichnung)
        Tabpage.Name = _Bezeichnung
        TabControl1.TabPages.Add(Tabpage)

        Dim Fahrzeugpanel As New Fahrzeugpanel
        Fahrzeugpanel.Size = Tabpage.Size
        Fahrzeugpanel.Where = _where
        Fahrzeugpanel.List = _list
        Fahrzeugpanel.Page = _page
        Fahrzeugpanel.Einsatz = _einsatz
        Fahrzeugpanel.bearbeiten = _bearbeiten
        Fahrzeugpanel.parameter = _Typ

        If Fahrzeugpanel Is Nothing = False Then
            Fahrzeugpanel.Dock = DockStyle.Fill
            Tabpage.Controls.Add(Fahrzeugpanel)
            TabControl1.SelectedTab = Tabpage
        End If
    End Sub

    Private Sub Wecker_Alarm(ByVal _WeckerID As String, ByVal ID As String)
        ' Only alarm IDs containing "Fahrzeug" are forwarded, always with False as the third
        ' argument.
        If _WeckerID.Contains("Fahrzeug") Then Wecker_code.Wecker_alarm(_WeckerID, ID, False)
    End Sub

    Private Sub Favoriten_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Favoriten_CB.CheckedChanged

        ' Reloads the favourites each time the list is shown. The edit panel appears only for a
        ' logged-in user, and hiding the list also turns edit mode off.
        If Favoriten_CB.Checked Then
            Favoriten_CB.BackColor = Color.Red
            Favoriten_DGV.Visible = True
            Fahrzeugpanel_Favoriten_Load()
            If Funkruf.angemeldet Then
                Bearbeiten_PNL.Visible = True
            End If
        Else
            Favoriten_CB.BackColor = SystemColors.Control
            Favoriten_DGV.Visible = False
            bearbeiten_CB.Checked = False
            Bearbeiten_PNL.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The grid columns are filled in the order ID, Bezeichnung, Typ, Daten; the handlers below
    ''' read them as cells 0 to 3.
    ''' </summary>
    Private Sub Fahrzeugpanel_Favoriten_Load()
        Favoriten_DGV.Rows.Clear()

        cmd.CommandText = "select * from KachelnFavoriten order by Typ, Bezeichnung;"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        While reader.Read
            Favoriten_DGV.Rows.Add(reader("ID").ToString, reader("Bezeichnung").ToString, reader("Typ").ToString,
                                reader("Daten").ToString)
        End While
        reader.Close()
        con.Close()
        Favoriten_DGV.ClearSelection()
    End Sub

    Private Sub Favoriten_DGV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Favoriten_DGV.MouseDoubleClick
        If Favoriten_DGV.SelectedRows.Count = 1 Then
            ' Dispatches on the kind in cell 2 and passes Daten in cell 3 in the form each kind
            ' needs.
            Select Case Favoriten_DGV.SelectedRows(0).Cells(2).Value.ToString
                Case "W"
                    Tabpage_öffnen(Favoriten_DGV.SelectedRows(0).Cells(1).Value.ToString,
                                                            Fahrzeugpanel.e_parameter.where,
                                                            Favoriten_DGV.SelectedRows(0).Cells(3).Value.ToString, Nothing, "", "")

                Case "L"
                    Dim Liste As New List(Of String)
                    ' A list favourite stores its entries joined by $, so "A$B" opens a list of
                    ' two entries.
                    Liste = Favoriten_DGV.SelectedRows(0).Cells(3).Value.ToString.Split("$"c).ToList
                    Tabpage_öffnen(Favoriten_DGV.SelectedRows(0).Cells(1).Value.ToString,
                                                            Fahrzeugpanel.e_parameter.list,
                                                            "", Liste, "", "")

                Case "P"
                    ' A page favourite passes its page number and opens in edit mode only if
                    ' bearbeiten_CB is checked.
                    Tabpage_öffnen(Favoriten_DGV.SelectedRows(0).Cells(1).Value.ToString,
                                                             Fahrzeugpanel.e_parameter.page, "", Nothing,
                                                             Favoriten_DGV.SelectedRows(0).Cells(3).Value.ToString, "", bearbeiten_CB.Checked)

            End Select
        End If
        ' Closes the favourites list after every double click, which through its handler also
        ' unchecks edit mode.
        Favoriten_CB.Checked = False
    End Sub

    ''' <summary>
    ''' OleDb binds parameters by position, not by name. The AddWithValue order must match the order
    ''' of the placeholders: Typ, Bezeichnung, Daten.
    ''' </summary>
    Public Sub Favorit_speichern(Bezeichnung As String, Typ As String, Daten As String)
        con.Close()
        con.Open()
        ' cmd is shared, so parameters left from an earlier call must go first.
        cmd.Parameters.Clear()
        cmd.CommandText = "insert into KachelnFavoriten (Typ, Bezeichnung, Daten) values (@Typ,@Bezeichnung,@Daten)"
        cmd.Parameters.AddWithValue("Typ", Typ)
        cmd.Parameters.AddWithValue("Bezeichnung", Bezeichnung)
        cmd.Parameters.AddWithValue("Daten", Daten)
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub

    Private Sub Löschen_BTN_Click_1(sender As Object, e As EventArgs) Handles Löschen_BTN.Click
        If Favoriten_DGV.SelectedRows.Count = 1 Then
            Dim result = MessageBox.Show("Soll der ausgewählte Favorit " & Favoriten_DGV.SelectedRows(0).Cells(1).Value.ToString & " gelöscht werden ?", "Favorit löschen ?",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If result = DialogResult.Yes Then
                ' A page favourite also owns rows in FahrzeugKacheln under the SiteID kept in
                ' Daten; those are deleted before the favourite row.
                If Favoriten_DGV.SelectedRows(0).Cells(2).Value.ToString = "P" Then
                    con.Close()
                    con.Open()
                    cmd.CommandText = "delete from FahrzeugKacheln where SiteID =" & Favoriten_DGV.SelectedRows(0).Cells(3).Value.ToString & ""
                    cmd.ExecuteNonQuery()
                    con.Close()
                End If

                con.Close()
                con.Open()
                cmd.CommandText = "delete from Kachelnfavoriten where ID =" & Favoriten_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
                cmd.ExecuteNonQuery()
                con.Close()


                ' The name is read from the grid before Fahrzeugpanel_Favoriten_Load clears its
                ' rows.
                Log.Adminlog("Fahrzeug Kacheln", "Favorit " & Favoriten_DGV.SelectedRows(0).Cells(1).Value.ToString & " gelöscht")

                Fahrzeugpanel_Favoriten_Load()
            End If

        End If
    End Sub

    Private Sub bearbeiten_CB_CheckedChanged(sender As Object, e As EventArgs) Handles bearbeiten_CB.CheckedChanged
        If bearbeiten_CB.Checked Then
            bearbeiten_CB.BackColor = Color.Red
        Else
            bearbeiten_CB.BackColor = SystemColors.Control
        End If
    End Sub

    Private Sub umbennen_BTN_Click(sender As Object, e As EventArgs) Handles umbennen_BTN.Click

        If Favoriten_DGV.SelectedRows.Count = 1 Then
            ' Only kind P favourites can be renamed.
            If Favoriten_DGV.SelectedRows(0).Cells(2).Value.ToString = "P" Then

                ' PageName does not return until a non-empty name has been entered.
                Dim new_title As String = Me.PageName()
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                cmd.CommandText = "update Kachelnfavoriten set Bezeichnung = @Bezeichnung where ID =" & Favoriten_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
                cmd.Parameters.AddWithValue("Bezeichnung", new_title)
                cmd.ExecuteNonQuery()
                ' Cleared again so later commands on the shared cmd carry no stale parameter.
                cmd.Parameters.Clear()
                con.Close()
                Dim info As New Info_Dialog("Favorit umbenannt", Color.Green)
                info.Show()
                Fahrzeugpanel_Favoriten_Load()
            Else
                Dim info As New Info_Dialog("Es können nur dynamische Seiten umbenannt werden", Color.Red)
                info.Show()
            End If
        Else
            Dim info As New Info_Dialog("Favorit auswählen", Color.Red)
            info.Show()
        End If
    End Sub

    Private Sub neue_dynamische_Seite_BTN_Click(sender As Object, e As EventArgs) Handles neue_dynamische_Seite_BTN.Click

        Dim fieldCarrafs As Integer = 0
        Dim bezeichnung As String = ""
        con.Close()
        con.Open()
        ' The next page number is max SiteID + 1. If the table is empty, max returns DBNull, the
        ' value stays 0 and the page becomes 1; if the max is 7, the page becomes 8.
        cmd.CommandText = "SELECT max(SiteID) FROM Fahrzeugkacheln"
        If Not IsDBNull(cmd.ExecuteScalar) Then Integer.TryParse(cmd.ExecuteScalar, fieldCarrafs)
        con.Close()
        fieldCarrafs = fieldCarrafs + 1

        Dim Eingabe As String = ""
        Eingabe = InputBox("Bezeichnung der Ansicht", "Name?")

        ' InputBox returns "" on Cancel as well as on empty input, and both abort.
        If Eingabe = "" Then
            Dim info As New Info_Dialog("Abbruch gedrückt", Color.Red)
            info.Show()
        Else
            bezeichnung = Eingabe
            ' The favourite stores the page number as Daten, which double-click and delete later
            ' use as SiteID.
            Favorit_speichern(bezeichnung, "P", fieldCarrafs.ToString)

            Dim Tabpage As New TabPage(bezeichnung)
            Tabpage.Name = bezeichnung
            TabControl1.TabPages.Add(Tabpage)

            Dim Fahrzeugpanel As New Fahrzeugpanel
            Fahrzeugpanel.Size = Tabpage.Size
            Fahrzeugpanel.Page = fieldCarrafs.ToString
            ' A freshly created page opens in edit mode.
            Fahrzeugpanel.bearbeiten = True
            Fahrzeugpanel.Dock = DockStyle.Fill

            Fahrzeugpanel.parameter = Fahrzeugpanel.e_parameter.page
            Tabpage.Controls.Add(Fahrzeugpanel)
            TabControl1.SelectedTab = Tabpage

            con.Close()
            con.Open()
            ' Inserting a row with the new SiteID reserves that number, so the next max query
            ' yields a higher one.
            cmd.CommandText = "insert into FahrzeugKacheln (SiteID) VALUES('" & fieldCarrafs & "');"
            cmd.ExecuteNonQuery()
            con.Close()


            Log.Adminlog("Fahrzeug Kacheln", "Favorit " & bezeichnung & " hinzugefügt")

        End If

    End Sub

    ''' <summary>
    ''' Asks recursively until a non-empty name comes back. Cancel also returns "", so the prompt
    ''' reappears along with both notices.
    ''' </summary>
    Public Function PageName() As String
        Dim Ergebnis = ""
        Ergebnis = InputBox("Bezeichnung der Ansicht", "Name?")

        If Ergebnis = "" Then
            MsgBox("Neuen Namen eingeben.")
            Dim info As New Info_Dialog("Neuen Namen eingeben", Color.Red)
            info.Show()

            Ergebnis = PageName()

        End If
        Return Ergebnis
    End Function

End Class
