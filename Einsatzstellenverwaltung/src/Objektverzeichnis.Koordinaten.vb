' Maintains the address, contact, capacity, file-link and coordinate parts of the object directory
' control. Street and city can be corrected through a street directory dialog. Postal code and
' coordinates come from online lookups that run only after a connectivity check, and coordinates
' can also arrive through an event on Funkruf. File links and coordinates are stored in the
' Verweise and Objektverzeichnis tables through the shared con, cmd and reader members. Each
' method closes and reopens con before its query so that it starts from a known connection state.
Imports System.IO
Imports System.Data.OleDb
Imports GMap.NET
Imports GMap.NET.MapProviders
Partial Public Class Objektverzeichnis
    Inherits System.Windows.Forms.UserControl

    Private Sub Straße_Ort(sender As Object, e As MouseEventArgs) Handles Straße_TXT.MouseDoubleClick, Ort_TXT.MouseDoubleClick
        straßenverzeichnis_aufrufen(False)
    End Sub

    Public Sub straßenverzeichnis_aufrufen(autocomplete As Boolean)
        Dim Straßenkartei As New Straßenverzeichnis
        Straßenkartei.Straße = Straße_TXT.Text
        Straßenkartei.Stadt = Ort_TXT.Text
        ' VB's And binds tighter than Or, so this reads (autocomplete And not completed) Or not
        ' autocomplete. A double-click therefore always opens the dialog. An autocomplete call
        ' opens it only when Check_Autovervollständigung returns False.
        If autocomplete = True And Straßenkartei.Check_Autovervollständigung() = False Or autocomplete = False Then
            Straßenkartei.ShowDialog(Me)
        End If
        ' Results are copied back only when both city and street are non-empty, so leaving the
        ' dialog with an empty field keeps the textboxes as they were.
        If Straßenkartei.Stadt <> "" And Straßenkartei.Straße <> "" Then
            Ort_TXT.Text = Straßenkartei.Stadt
            Straße_TXT.Text = Straßenkartei.Straße
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        Straßenkartei.Dispose()
    End Sub

    ''' <summary>
    ''' Only empty count fields are changed. Text already present, including non-digits pasted in,
    ''' stays as it is.
    ''' </summary>
    Private Sub Zahlen_abfrage()
        If sitzend_TXT.Text = "" Then sitzend_TXT.Text = "0"
        If liegend_TXT.Text = "" Then liegend_TXT.Text = "0"
        If intensiv_TXT.Text = "" Then intensiv_TXT.Text = "0"
        If Mitarbeiter_TXt.Text = "" Then Mitarbeiter_TXt.Text = "0"
        If Bewohner_TXT.Text = "" Then Bewohner_TXT.Text = "0"
        If Pat_TXT.Text = "" Then Pat_TXT.Text = "0"
    End Sub

    Private Sub liegend_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles liegend_TXT.KeyPress, intensiv_TXT.KeyPress, sitzend_TXT.KeyPress, Bewohner_TXT.KeyPress, Mitarbeiter_TXt.KeyPress, Pat_TXT.KeyPress, Telefon1_TXT.KeyPress, Telefon2_TXT.KeyPress, Handy_TXT.KeyPress
        ' Only digits and Backspace get through, and any other key is swallowed by setting
        ' Handled. Clipboard paste raises no KeyPress, so it is not filtered. The phone fields
        ' share this filter, so "+" or spaces cannot be typed there.
        If Not "1234567890".Contains(e.KeyChar) And e.KeyChar <> ControlChars.Back Then
            ' Ungültiges Zeichen
            e.Handled = True
        End If
    End Sub
    Private Sub Koordinaten_Text_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Lat_TXT.KeyPress, Lng_TXT.KeyPress
        ' Coordinates also allow a comma as decimal separator. A minus sign or period cannot be
        ' typed, so such values reach these fields only from code, as in get_koordinate.
        If Not "1234567890,".Contains(e.KeyChar) And e.KeyChar <> ControlChars.Back Then
            ' Ungültiges Zeichen
            e.Handled = True
        End If
    End Sub
    Private Sub Notunterkunft_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Notunterkunft_CB.CheckedChanged
        If Notunterkunft_CB.Checked = True Then
            Me.Notunterkunft_bearbeitung_PNL.Visible = True
        Else
            Me.Notunterkunft_bearbeitung_PNL.Visible = False

        End If
    End Sub

    Private Sub Gefahrgut_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Gefahrgut_CB.CheckedChanged
        ' The rich text box is made read-only as well as hidden, so its content is kept but cannot
        ' be edited while the box is unchecked.
        If Gefahrgut_CB.Checked = True Then
            Me.gefahrstoff_GB.Visible = True
            Me.Gefahrstoff_RB.ReadOnly = False
        Else
            Me.Gefahrstoff_RB.ReadOnly = True
            Me.gefahrstoff_GB.Visible = False
        End If
    End Sub

    Private Sub PLZ_BTN_Click(sender As Object, e As EventArgs) Handles PLZ_BTN.Click
        ' Nothing happens when Netzwerk.internet reports no connection.
        If Netzwerk.internet(False) = False Then Exit Sub
        If Straße_TXT.Text <> "" And Ort_TXT.Text <> "" Then
            ' The current postal code is passed along, and whatever Geocoding.PLZ_suchen returns
            ' replaces it.
            PLZ_TXT.Text = Geocoding.PLZ_suchen(Straße_TXT.Text, Ort_TXT.Text, PLZ_TXT.Text)
        Else
            Dim Textbox As New Info_Dialog("Straße / Ort überprüfen", Color.Red) : Textbox.Show()
            ' Missing fields get the mandatory-field red, which pflichtfelder_Text_TextChanged
            ' removes once text is entered.
            If Ort_TXT.Text = "" Then Ort_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            If Straße_TXT.Text = "" Then Straße_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
        End If
    End Sub

#Region "Verweise"

    ''' <summary>
    ''' OleDb binds "?" placeholders by position, so the parameter names are only labels and their
    ''' order must match the query. A Nothing ID is sent as an empty string.
    ''' </summary>
    Private Sub Verweis_laden(objekt_ID As String)
        Me.Dateien_LB.Items.Clear()
        con.Close() : con.Open()
        cmd.CommandText = "select Name from Verweise where Objekt_ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Objekt_ID", If(objekt_ID, ""))
        reader = cmd.ExecuteReader
        Do While reader.Read
            Me.Dateien_LB.Items.Add(reader("Name").ToString)
        Loop
        cmd.Parameters.Clear()
        con.Close()
    End Sub
    Private Sub Dateien_LB_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Dateien_LB.MouseDoubleClick
        If Dateien_LB.SelectedItems.Count <> 0 Then
            con.Close() : con.Open()
            ' The path is looked up by display name, not by object. If several rows share a name,
            ' the loop leaves Pfad holding the last row read.
            cmd.CommandText = "select Pfad from Verweise where Name = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Name", Dateien_LB.SelectedItem.ToString)
            reader = cmd.ExecuteReader
            Do While reader.Read
                Pfad = reader("Pfad").ToString
            Loop
            cmd.Parameters.Clear()
            con.Close()
            If File.Exists(Pfad.ToString) Then
                ' Process.Start opens the file with the program associated with its type.
                Process.Start(Pfad.ToString)

            Else
                Dim Textbox As New Info_Dialog("Datei konnte nicht gefunden werden", Color.Red)
                Textbox.Show()
            End If
            con.Close()
            ' Clearing the selection and Pfad makes the next double-click start from an empty
            ' state.
            Dateien_LB.SelectedItem = Nothing
            Pfad = ""
        End If
    End Sub

    Private Sub Dateien_LB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Dateien_LB.SelectedIndexChanged
        If Dateien_LB.SelectedItems.Count <> 0 Then
            Me.Datei_löschen_BTN.Enabled = True
        Else
            Me.Datei_löschen_BTN.Enabled = False
        End If
    End Sub

    Private Sub Datei_löschen_BTN_Click(sender As Object, e As EventArgs) Handles Datei_löschen_BTN.Click
        If Dateien_LB.SelectedItems.Count > 0 Then
            con.Close() : con.Open()
            ' The row ID is found by name first and then used for the delete. Reloading afterwards
            ' requires an item selected in Objekt_LV, because SelectedItems(0) throws when none
            ' is.
            cmd.CommandText = "select ID from Verweise where Name = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Name", Dateien_LB.SelectedItem.ToString)
            reader = cmd.ExecuteReader
            Do While reader.Read
                ID = reader("ID").ToString
            Loop
            cmd.Parameters.Clear()
            con.Close()
            con.Close()
            con.Open()
            cmd.CommandText = "delete from  Verweise where ID = " & ID.ToString & ""
            cmd.ExecuteNonQuery()
            Dim msg_del As New Info_Dialog("Verweis gelöscht", Color.Green)
            msg_del.Show()
            Verweis_laden(Objekt_LV.SelectedItems(0).Text)
        End If
        ' The button is disabled on every path, since the selection is gone after the reload or
        ' was empty.
        Datei_löschen_BTN.Enabled = False
    End Sub

    Private Sub Datei_hinzufügen_BTN_Click(sender As Object, e As EventArgs) Handles Datei_hinzufügen_BTN.Click
        Using OpenFile As New OpenFileDialog
            OpenFile.InitialDirectory = Application.StartupPath
            ' An empty filter string applies no filter, so every file type is listed.
            OpenFile.Filter = ""
            OpenFile.FilterIndex = 1
            OpenFile.Title = "Datei wählen"
            OpenFile.RestoreDirectory = True
            If OpenFile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                con.Close() : con.Open()
                cmd.CommandText = "insert into Verweise (Name, Objekt_ID, Pfad) values (?, ?, ?)"
                cmd.Parameters.Clear()
                ' Only the file name is stored as Name, for display in Dateien_LB. The full path
                ' goes into Pfad for opening.
                cmd.Parameters.AddWithValue("@Name", OpenFile.SafeFileName)
                cmd.Parameters.AddWithValue("@Objekt_ID", Objekt_LV.SelectedItems(0).Text)
                cmd.Parameters.AddWithValue("@Pfad", OpenFile.FileName.ToString)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                Dim Textbox As New Info_Dialog("Datei erfolgreich hinzugefügt", Color.Green)
                Textbox.Show()
                Verweis_laden(Objekt_LV.SelectedItems(0).Text)
            End If
        End Using
    End Sub
#End Region

#Region "löschen rot"
    Private Sub pflichtfelder_Text_TextChanged(sender As Object, e As EventArgs) Handles Ort_TXT.TextChanged, Objekt_TXT.TextChanged, Straße_TXT.TextChanged, Hausnummer_TXT.TextChanged
        Dim Textbox As TextBox = CType(sender, TextBox)
        ' The colour is reset only when the field is currently mandatory-red and now has text, so
        ' fields that were never flagged keep their own colour.
        If Textbox.Text <> "" And Textbox.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Textbox.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    Private Sub Objektart_CB_TextChanged(sender As Object, e As EventArgs) Handles Objektart_CB.TextChanged
        If Objektart_CB.Text <> "" And Objektart_CB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Objektart_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
#End Region

#Region "Geocoding"
    Private Sub AlleObjekteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleObjekteToolStripMenuItem.Click
        ' Geocoding requires GeoUtility.dll beside the executable. Without it, Funkruf offers the
        ' download instead.
        If File.Exists(Application.StartupPath & "\GeoUtility.dll") Then
            If Netzwerk.internet(False) = True Then
                If MessageBox.Show("Wollen Sie von allen Objekten die Koordinaten ermitteln?" & vbCrLf & "Bitte beachten Sie, das Sie in dieser Zeit die Software NICHT nutzen können.", "Alle Koordinaten ermitteln ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                    lbl_geocode_warning.Visible = True
                    ' Every object is geocoded one after another on the UI thread, hence the
                    ' warning that the program is unusable meanwhile. Afterwards alle_prüfen
                    ' colours the rows from the stored coordinates, not from the geocode return
                    ' values.
                    For Each itm As ListViewItem In Objekt_LV.Items
                        geocode(itm.SubItems(0).Text)
                    Next
                    alle_prüfen()
                    lbl_geocode_warning.Visible = False
                End If
            End If
        Else
            Funkruf.DLL_Download_Geo_Code()
        End If
    End Sub

    Private Sub AktuellesObjektToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AktuellesObjektToolStripMenuItem.Click
        If File.Exists(Application.StartupPath & "\GeoUtility.dll") Then
            If Netzwerk.internet(False) = True Then
                If Objekt_LV.SelectedItems.Count > 0 Then
                    ' Only the first subitem is coloured here, whereas alle_prüfen colours the
                    ' whole item.
                    If geocode(Objekt_LV.SelectedItems(0).SubItems(0).Text) = True Then
                        Objekt_LV.SelectedItems(0).SubItems(0).BackColor = Color.LimeGreen
                    Else
                        Objekt_LV.SelectedItems(0).SubItems(0).BackColor = Color.Red
                    End If
                Else
                    Dim msg As New Info_Dialog("Objekt auswählen und dann auf ""Geocoding""""aktuelles Objekt"" klicken", Color.Red)
                    msg.Show()
                End If
            End If
        Else
            Funkruf.DLL_Download_Geo_Code()
        End If
    End Sub

    ''' <summary>
    ''' Reads street plus house number and city for the ID and asks the GMap.NET Google provider for
    ''' "Straße Hausnummer,Ort", for example "Hauptstr 5,Musterstadt". It returns False and leaves
    ''' the row untouched when no point comes back or the status is not OK.
    ''' </summary>
    Public Function geocode(ID As String) As Boolean
        Dim street, city, lat_db, lng_db As String
        street = "" : city = "" : lat_db = "" : lng_db = ""
        con.Close() : con.Open()
        cmd.CommandText = "select * from Objektverzeichnis where  ID = " & ID & ""
        reader = cmd.ExecuteReader
        Do While reader.Read
            street = reader("Straße").ToString & " " & reader("Hausnummer").ToString
            city = reader("Ort").ToString
            lat_db = reader("lat").ToString
            lng_db = reader("lng").ToString
        Loop
        reader.Close()
        con.Close()

        Dim status As GeoCoderStatusCode
        Dim pointlatlng As Nullable(Of PointLatLng) = GMapProviders.GoogleMap.GetPoint(street & "," & city, status)
        If pointlatlng.HasValue AndAlso status = GeoCoderStatusCode.OK Then
            con.Close() : con.Open()
            ' Concatenating a Double into the string uses the current culture, so on a German
            ' system 50.5 is written as "50,5". This matches the comma accepted in Lat_TXT.
            cmd.CommandText = "update Objektverzeichnis set lat = '" & pointlatlng.Value.Lat & "', lng = '" & pointlatlng.Value.Lng & "' where ID = " & ID & ""
            cmd.ExecuteNonQuery()
            con.Close()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Great-circle distance by the spherical law of cosines. Takes degrees and returns metres on a
    ''' sphere of radius 6378.137 km. Example: (0, 0) to (0, 1) gives 1° = 0.017453 rad × 6378.137 ≈
    ''' 111.32 km, so about 111319 m. For identical points the Acos argument is 1; a value pushed
    ''' slightly above 1 by rounding is limited to 1, giving zero.
    ''' </summary>
    Public Function entfernung(a_lat As Double, a_long As Double, b_lat As Double, b_long As Double) As Double
        Dim erdradius As Double = 6378.137
        Dim distanz_km As Double = Math.Acos(Math.Min(1.0, Math.Sin(b_lat / 180 * Math.PI) * Math.Sin(a_lat / 180 * Math.PI) + Math.Cos(b_lat / 180 * Math.PI) * Math.Cos(a_lat / 180 * Math.PI) * Math.Cos(b_long / 180 * Math.PI - a_long / 180 * Math.PI))) * erdradius
        Return distanz_km * 1000
    End Function
#End Region

#Region "Überprüfungen"
    Private Sub ÜberprüfungAllerObjekteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜberprüfungAllerObjekteToolStripMenuItem.Click
        alle_prüfen()
    End Sub

    Public Sub alle_prüfen()
        For Each itm As ListViewItem In Objekt_LV.Items
            ' Each row turns green when its stored record has both coordinates and red otherwise,
            ' including when no record is found.
            If Objekte_überpüfen(itm.SubItems(0).Text) = True Then
                itm.BackColor = Color.LimeGreen
            Else
                itm.BackColor = Color.Red
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True only if the first matching row has non-empty lat and lng. Exit Do stops after
    ''' that row, and when no row matches the result stays False.
    ''' </summary>
    Private Function Objekte_überpüfen(ID As String) As Boolean
        Dim ergebnis As Boolean = False
        con.Close() : con.Open()
        cmd.CommandText = "select * from Objektverzeichnis where  ID = " & ID & ""
        reader = cmd.ExecuteReader
        Do While reader.Read
            If reader("lat").ToString = "" Or reader("lng").ToString = "" Then
                ergebnis = False
            Else
                ergebnis = True
            End If
            Exit Do
        Loop
        reader.Close()
        con.Close()
        Return ergebnis
    End Function

    Private Sub AufKoordinateWartenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AufKoordinateWartenToolStripMenuItem.Click
        ' The menu item toggles itself. Checked shows a red placeholder and subscribes to
        ' Funkruf.Event_get_koordinate; unchecked clears both fields and unsubscribes. The
        ' placeholder letters are set from code, so the KeyPress filter does not apply.
        AufKoordinateWartenToolStripMenuItem.Checked = Not AufKoordinateWartenToolStripMenuItem.Checked
        If AufKoordinateWartenToolStripMenuItem.Checked = True Then
            Lat_TXT.BackColor = Color.Red
            Lng_TXT.BackColor = Color.Red
            Lat_TXT.Text = "warte auf Koordinate"
            Lng_TXT.Text = "warte auf Koordinate"
            AddHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
        Else
            Lat_TXT.BackColor = SystemColors.Window
            Lng_TXT.BackColor = SystemColors.Window
            Lat_TXT.Text = ""
            Lng_TXT.Text = ""
            RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
        End If
    End Sub

    ''' <summary>
    ''' Calls with either value empty, including calls that use the defaults, are ignored and the
    ''' handler stays subscribed. The first complete pair fills the fields and unsubscribes, so one
    ''' wait accepts one coordinate.
    ''' </summary>
    Public Sub get_koordinate(Optional lat As String = "", Optional lng As String = "")
        If lat <> "" And lng <> "" Then
            Lat_TXT.Text = lat
            Lng_TXT.Text = lng
            Lat_TXT.BackColor = SystemColors.Window
            Lng_TXT.BackColor = SystemColors.Window
            RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
            ' Setting Checked from code does not raise Click, so the toggle handler does not run
            ' and the just-filled coordinates are not cleared.
            AufKoordinateWartenToolStripMenuItem.Checked = False
            Me.Focus()
        End If
    End Sub
#End Region
    Private Sub Taktische_Zeichen_BTN_Click(sender As Object, e As EventArgs) Handles Taktische_Zeichen_BTN.Click
        ' The dialog opens only while Objektvariabel_BTN shows "Ändern". Otherwise the user is
        ' told and nothing opens.
        If Objektvariabel_BTN.Text <> "Ändern" Then
            Dim msg As New Info_Dialog("Diese Funktion kann nur bei vorhandenen Objekten genutzt werden.", Color.Red)
            msg.Show()
            Exit Sub
        End If
        ' CInt throws if the selected item's text is not an integer. The coordinates are handed
        ' over as the raw text of the fields.
        Dim Taktische_zeichen_Objekt As New Taktische_Objektzeichen(CInt(Objekt_LV.SelectedItems(0).Text.ToString), Objektart_CB.Text, Objekt_TXT.Text, Lat_TXT.Text, Lng_TXT.Text)
        Taktische_zeichen_Objekt.Show(Me)
    End Sub
End Class
