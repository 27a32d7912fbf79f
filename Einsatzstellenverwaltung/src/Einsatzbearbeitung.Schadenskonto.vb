' Runs the damage-account tab of the incident editing form. The constructor fills the incident
' fields from its optional arguments, and Load subscribes to Funkruf events and points the shared
' connection at Funkruf.con_text. Opening the tab runs schadenskonto_laden, which builds the
' hazard templates from image folders, lists the damages saved for EinsatzNR in the
' {Einsatz_aktuell}_Schäden table, and shows each assigned vehicle's symbol grouped by its bos.
' Adding or deleting a damage writes to that table and then rebuilds the whole tab. Every query
' shares con and cmd, so db_connection must run before any of them.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO
Imports GMap.NET

Partial Public Class Einsatzbearbeitung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One connection and one command are shared by every query in the form. db_connection sets the
    ''' connection string and runs again whenever Funkruf raises update_DB_Pfad. Each method closes
    ''' and then reopens con before it queries, so a connection left open by an earlier call does
    ''' not make Open fail.
    ''' </summary>
    Public con As New OleDbConnection
    Public cmd As New OleDbCommand
    Dim abbrechenB As Boolean = False

    ''' <summary>
    ''' Set by the constructor's Neu argument; it decides whether the incident number can be edited.
    ''' </summary>
    Dim neuereinsatz As Boolean = False

    ''' <summary>
    ''' Values handed in by the constructor and kept for use after construction.
    ''' </summary>
    Dim alte_fz As New List(Of String)
    Dim alte_EVT As New List(Of String)
    Dim fahrzeug_neu As String = ""
    Dim EVT_Neu As String = ""
    Dim Alarm_ID_aus_Schnittstelle As String = ""
    Dim Status_check_freigabe As Boolean = False

    Dim dt As New DataTable
    Dim ds As New DataSet
    Dim bs As New BindingSource
    Dim Fahrzeuge_printed As Integer = 1
    Dim Seitenbreite As Integer = 0 'Breite der zu druckenden Seite

    Dim zudruckenRTB_newpage As Boolean = True

    ' Die Anzahl der Zeilen, die pro Seite gedruckt werden sollen.
    Dim m_intRowsToPrint As Integer = 0

    ' Eine Liste Schriftarten, Farben & Bürsten für
    ' die Verwendung bei der Druckausgabe.
    Dim m_ftHeaderFont As New Font("Arial", 12)
    Dim m_fttabelleFont As New Font("Arial", 10)
    Dim m_fttimeFont As New Font("Arial", 8)

    Dim zeilen As Integer = 1

    Dim Nachmame As String = ""
    Dim Vorname As String = ""
    Dim Pat_id As String = ""
    Dim PAt_NR As String = ""
    Dim Geschlecht As String = ""
    Dim Anrede As String = ""
    Dim Sichtung As String = ""

    ''' <summary>
    ''' Every argument is optional, so the same constructor serves a blank form, an existing
    ''' incident and an incoming alarm.
    ''' </summary>
    Public Sub New(Optional Einsatznummer As Integer = 0,
                   Optional Neu As Boolean = False,
                   Optional _fahrzeug_neu As String = "",
                   Optional Einsatzstatus As String = "",
                   Optional Einsatzart As String = "",
                   Optional Transportziel As String = "",
                   Optional Einsatzort As String = "",
                   Optional Einsatzstraße As String = "",
                   Optional PatID As String = "",
                   Optional _EVT_neu As String = "",
                   Optional Anfang As Date = Nothing,
                   Optional AlarmID As String = "", Optional lat As String = Nothing, Optional lon As String = Nothing, Optional Alarmstichwort As String = Nothing)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        fahrzeug_neu = _fahrzeug_neu
        EVT_Neu = _EVT_neu
        EinsatzNR = Einsatznummer
        neuereinsatz = Neu
        ' An omitted Date argument is Nothing, which is the default DateTime. In that case the
        ' start time falls back to the current time.
        If Anfang <> Nothing Then
            Anfang_MB.Text = Anfang
        Else
            Anfang_MB.Text = Date.Now.ToString
        End If

        Alarm_ID_aus_Schnittstelle = AlarmID

        ' The alarm panel is shown only when an alarm ID came in; otherwise it keeps its designer
        ' visibility.
        If AlarmID <> "" Then
            Ort_Alarm_LBL.Text = Einsatzort
            Straße_alarm_lbl.Text = Einsatzstraße
            Alarmmeldung_lbl.Text = Alarmstichwort
            AlarmDaten_GB.Visible = True
        End If

        Erstellt_von_TXT.Text = Funkruf.Dispo_Name

        ' The incident number is read-only unless the form was opened for a new incident.
        Einsatznummer_TXT.ReadOnly = Not neuereinsatz
        Einsatzstatus_CB.SelectedItem = Einsatzstatus
        Einsatzart_CB.Text = Einsatzart
        Transportziel_CB.Text = Transportziel
        Einsatzort_txt.Text = Einsatzort
        Straße_TXT.Text = Einsatzstraße
        Lagemeldungen_Drucken_BTN.Enabled = False
        Lat_TXT.Text = lat
        Lng_TXT.Text = lon

        ' Transportziel_Daten is called only when a transport target was passed in.
        If Transportziel_CB.Text <> "" Then
            Transportziel_Daten()
        End If

        If PatID <> "" Then Patient_laden("", PatID)

        Wecker_BTN.Enabled = False

        'Kode auslesen
        Dim dbh As New DbHelper.DBConnection

        ' The query filters on Einsatz_aktuell, not on the Einsatznummer argument. Each row read
        ' overwrites the checkbox, so the last row wins. With no row, the checkbox keeps its
        ' designer value.
        Dim _str = dbh.ExecQuery("Select * from Einsatz Where Einsatznummer = " & Einsatz_aktuell)
        While _str.Read
            Koordinaten_ermitteln_CB.Checked = _str("koord_abfrage")
        End While

    End Sub

    Private Sub Einsatzbearbeitung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mehrfachverwendet.Tasten_durchlassen(Pat_Nr_CB, Schäden_Filter_CB, Transportziel_CB, verfügbar_Funkruf_txt, zugeteilt_Funkruf_txt, verfügbar_Bereitschaft_Funkruf_CB, Zugeteilt_Bereitschaft_Funkruf_CB)
        ' Changing the database path in Funkruf re-targets this form's connection while it is
        ' open. The handlers are removed again in FormClosed.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection

        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        ' Mono's TextBox brings its own ContextMenu (Undo, Cut, Paste …), and Mono shows that one
        ' before a ContextMenuStrip: without it a right click offers "Auf Koordinate warten".
        Lat_TXT.ContextMenu = Nothing
        Lng_TXT.ContextMenu = Nothing

        ' The connection string is set before Daten_laden runs.
        db_connection()
        Daten_laden()
        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
    End Sub

    ''' <summary>
    ''' Detaches every Funkruf handler this form may have added, including get_koordinate and
    ''' EOrtVorlage. Without this, Funkruf's events would keep calling the closed form.
    ''' </summary>
    Private Sub Einsatzbearbeitung_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
        RemoveHandler Funkruf.Einsatzvorlage, AddressOf EOrtVorlage
    End Sub

    Private Sub Hintergrundfarbe(_Hintergrund As Color)
        BackColor = _Hintergrund
    End Sub

    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub TabControl2_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles TabControl2.SelectedIndexChanged

        ' The tab depends on the zeichen\einheiten folder. If the folder is missing, a red notice
        ' appears and the selection jumps back to the incident tab, so the tab never shows
        ' half-loaded.
        If TabControl2.SelectedTab Is Schadenskonto_TP Then
            If Directory.Exists(Application.StartupPath & "\zeichen\einheiten\") = True Then
                schadenskonto_laden()
            Else
                Dim info As New Info_Dialog("Ordner Zeichen\Einheiten fehlt." & vbNewLine & "Schadenskonto kann nicht verwendet werden", Color.Red)
                info.Show()
                TabControl2.SelectedTab = Einsatz_TP
            End If

        End If
    End Sub

    ''' <summary>
    ''' Clears every list and image list first, so repeated calls rebuild from scratch and image
    ''' indices restart at 0. Both the insert and the delete paths depend on this.
    ''' </summary>
    Public Sub schadenskonto_laden()

        Einheiten_LV.Items.Clear()
        Schäden_LV.Items.Clear()
        Vorlage_Schäden_LV.Items.Clear()
        Schäden_Filter_CB.Items.Clear()
        ListEinheiten.Images.Clear()
        List_Vorlage_schäden.Images.Clear()

        ' The header fields are copied from the incident tab each time the tab is loaded.
        Schadenstelle_TXT.Text = Einsatzort_txt.Text & " " & Straße_TXT.Text
        Aufgabe_LBL.Text = Aufgabe_txt.Text
        EL_TXT.Text = Abschnittsleiter_TXT.Text
        Kommunikation_TXT.Text = ""
        S_NR_LBL.Text = EinsatzNR

        ' Running counter for unit symbols. It serves as both the image key and the image index in
        ' ListEinheiten.
        Dim x = 0

        'Vorhanden Schäden anzeigen
        Dim ziel As Integer = 0
        Dim f As Integer = 0
        Dim Files() As String = {}
        Dim Gefahr() As String

        ' A VB Collection keyed by Funkruf & Typ, used to skip duplicate vehicles. Its key lookup
        ' ignores case.
        Dim tp As Collection = New Microsoft.VisualBasic.Collection
        tp.Clear()

        ' Contains compares case-sensitively, so a file ending in ".JPG" is not picked up as a
        ' template.
        Dim dw() As String = {".jpg", ".png", ".gif"}

        ' The first folder found wins. If neither exists, Files stays empty, no templates appear,
        ' and saved damages get no symbol.
        If Directory.Exists(System.Windows.Forms.Application.StartupPath & "\zeichen\einheiten\allgemein\B_Gefahr Schaden\") = True Then
            Files = Directory.GetFiles(System.Windows.Forms.Application.StartupPath & "\zeichen\einheiten\allgemein\B_Gefahr Schaden\")
        ElseIf Directory.Exists(Application.StartupPath & "\zeichen\einheiten\Allgemein\Sonstige Zeichen\Schadensdarstellung\") = True Then
            Files = Directory.GetFiles(Application.StartupPath & "\zeichen\einheiten\Allgemein\Sonstige Zeichen\Schadensdarstellung\")
        End If

        Gefahr = Array.FindAll(Files, Function(_pfad) dw.Contains(Path.GetExtension(_pfad)))

        For Each _Datei As String In Gefahr
            Dim _dateiname As String = Path.GetFileNameWithoutExtension(_Datei)
            Dim ext As String = Path.GetExtension(_Datei)
            ' The symbol gets image key f.ToString and image index f, and f is also stored as
            ' subitem 1. The lookup at 261 reads that subitem back as the key for saved
            ' entries.
            ' Mono's image loader takes the path as it is, without MONO_IOMAP's \ to /: the path is given with /.
            List_Vorlage_schäden.Images.Add(f.ToString, Image.FromFile(_Datei.Replace("\", "/")))
            Schäden_Filter_CB.Items.Add(_dateiname)
            Vorlage_Schäden_LV.Items.Add(
            New ListViewItem(_dateiname, f)).SubItems.Add(f.ToString)

            f += 1
        Next

        con.Close()
        con.Open()
        ' Loads the damages whose Schadenskonto equals this incident's number.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Schäden " _
            & " where Schadenskonto = '" & EinsatzNR & "'"
        reader = cmd.ExecuteReader

        ' Each saved damage stores its template name in Schaden. That name is matched against the
        ' template texts to recover the image key. For example, a damage saved from the third
        ' template file finds key "2". With no match, the key stays "" and the item shows without
        ' a symbol.
        While reader.Read
            Dim FZuordnung As String = ""
            For Each _LVitem As ListViewItem In Vorlage_Schäden_LV.Items

                If _LVitem.SubItems(0).Text = reader("Schaden").ToString Then
                    FZuordnung = _LVitem.SubItems(1).Text
                    Exit For
                End If
            Next

            ' The Tag keeps the database ID, which Schaden_Löschen uses to delete the row.
            Schäden_LV.Items.Add(New ListViewItem(reader("Bemerkung").ToString,
                                                  FZuordnung)).Tag = reader("ID").ToString
        End While
        con.Close()
        reader.Close()

        ' Cell 0 of each assigned-vehicle row holds the Funkruf. bos, Typ and crew strength are
        ' read from the {Einsatz_aktuell}_Fahrzeuge table; if several rows match, the last one
        ' wins.
        For Each ausgabe_Fahrzeuge As DataGridViewRow In Fahrzeuge_zugeteilt_DGV.Rows
            Dim _fz As New Fahrzeuge1
            _fz.Funkruf = ausgabe_Fahrzeuge.Cells(0).Value.ToString
            con.Close()
            con.Open()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge " _
                & " where Funkruf = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Funkruf", _fz.Funkruf)
            reader = cmd.ExecuteReader
            While reader.Read = True

                _fz.bos = reader("bos").ToString
                _fz.Typ = reader("Typ").ToString
                _fz.Stärke = reader("Besatzung").ToString

            End While
            con.Close()
            reader.Close()
            cmd.Parameters.Clear()

            ' For example, Funkruf "1/42" with Typ "HLF" gives the key "1/42HLF". A vehicle with
            ' no matching row keeps an empty Typ and is skipped below.
            Dim such As String = _fz.Funkruf & _fz.Typ

            If _fz.Funkruf <> "" And _fz.Typ <> "" And tp.Contains(such) = False Then
                tp.Add(_fz, such)
            End If
        Next

        ' One list group is created per distinct bos, with the bos as both key and header.
        For Each tpx As Fahrzeuge1 In tp
            Dim group As Boolean = False

            Dim ju As String = tpx.bos
            For Each systemLvG As ListViewGroup In Einheiten_LV.Groups

                If systemLvG.Header = ju Then group = True : Exit For

            Next

            If group = False Then
                Einheiten_LV.Groups.Add(New ListViewGroup(ju, ju))
            End If

            Try
                Dim typ2 As String = tpx.Typ
                Dim fwkr As String = tpx.Funkruf
                ' Slashes in the type are replaced because they cannot appear in file names. Any
                ' file named after the type, with any extension in any subfolder of the bos
                ' folder, becomes one list item, so several matching files give several items for
                ' one vehicle. If the bos folder is missing, GetFiles throws and that vehicle is
                ' skipped.
                typ2 = typ2.Replace("/", "-")
                Dim ww() As String =
                            Directory.GetFiles(
                            System.Windows.Forms.Application.StartupPath & "\zeichen\einheiten\" & tpx.bos,
                            typ2 & ".*", SearchOption.AllDirectories)
                For Each datei As String In ww

                    Dim _img As Image
                    _img = Image.FromFile(datei.Replace("\", "/"))

                    ListEinheiten.Images.Add(x.ToString, _img)

                    Dim _einheit_item As New ListViewItem(fwkr & "  (" & tpx.Stärke & ")", x)
                    ' Subitem 1 holds the symbol path relative to zeichen\einheiten\.
                    _einheit_item.SubItems.Add(datei.Replace(Application.StartupPath & "\zeichen\einheiten\", ""))
                    ' The bos in the Tag is what the loop below uses to find the item's group.
                    _einheit_item.Tag = tpx.bos
                    Einheiten_LV.Items.Add(_einheit_item)
                    x += 1

                Next
            Catch ex As Exception

            End Try
        Next

        ' Each unit item is placed in the group whose header equals its Tag. If no header matches,
        ' gh stays 0 and the item goes into the first group.
        For Each einheit_item As ListViewItem In Einheiten_LV.Items
            Dim gh As Integer = 0

            For x1 = 0 To Einheiten_LV.Groups.Count - 1
                If Einheiten_LV.Groups(x1).Header.ToString = einheit_item.Tag.ToString Then
                    gh = x1
                    Exit For

                End If
            Next

            einheit_item.Group = Einheiten_LV.Groups(gh)
        Next

        ' The reload leaves nothing selected in the damage list, so the delete button starts
        ' disabled.
        Schaden_Löschen_BTN.Enabled = False

    End Sub

    ''' <summary>
    ''' Needs both a selected template and a remark. The template's text is stored as Schaden, and
    ''' that is how schadenskonto_laden later finds the symbol again.
    ''' </summary>
    Private Sub Schaden_eintragen_BTN_Click(sender As Object, e As EventArgs) Handles Schaden_eintragen_BTN.Click
        If Vorlage_Schäden_LV.SelectedItems.Count = 0 Or Schaden_Name_TXT.Text = "" Then
            Dim info As New Info_Dialog("Eingaben überprüfen." & vbNewLine & "Gefahr ausgewählt ? / Info vermerkt ?", Color.Red)
            info.Show()
        Else
            con.Close()
            con.Open()
            cmd.CommandText = "insert into " & Einsatz_aktuell & "_Schäden (Schadenskonto,Schaden,Bemerkung,erstellt_von) VALUES (?, ?, ?, ?)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Schadenskonto", EinsatzNR)
            cmd.Parameters.AddWithValue("@Schaden", Vorlage_Schäden_LV.SelectedItems(0).Text)
            cmd.Parameters.AddWithValue("@Bemerkung", Schaden_Name_TXT.Text)
            cmd.Parameters.AddWithValue("@erstellt_von", Funkruf.Dispo_Kürzel)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            Schaden_Name_TXT.Text = ""
            schadenskonto_laden()
        End If
    End Sub

    ''' <summary>
    ''' Selects and scrolls to every template whose name exactly equals the filter text, then
    ''' empties the filter box.
    ''' </summary>
    Private Sub Schaden_Filter()
        Vorlage_Schäden_LV.SelectedItems.Clear()
        For Each _lvx As ListViewItem In Vorlage_Schäden_LV.Items
            If _lvx.Text = Schäden_Filter_CB.Text Then
                Vorlage_Schäden_LV.Items(_lvx.Index).EnsureVisible()
                Vorlage_Schäden_LV.Items(_lvx.Index).Selected = True
            End If
        Next

        Schäden_Filter_CB.Text = ""

    End Sub

    ''' <summary>
    ''' Enter filters only when there is text; Escape just clears the box.
    ''' </summary>
    Private Sub Schäden_Filter_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Schäden_Filter_CB.KeyDown
        If e.KeyCode = Keys.Enter And Schäden_Filter_CB.Text <> "" Then
            Schaden_Filter()
        End If

        If e.KeyCode = Keys.Escape Then
            Schäden_Filter_CB.Text = ""
        End If
    End Sub

    Private Sub Schäden_Filter_CB_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles Schäden_Filter_CB.SelectedIndexChanged
        Schaden_Filter()
    End Sub

    ''' <summary>
    ''' The caller must ensure one damage is selected: the Delete key checks for exactly one, and
    ''' the button is enabled only while something is selected. No is the default button, so
    ''' pressing Enter does not delete.
    ''' </summary>
    Private Sub Schaden_Löschen()
        If MessageBox.Show("Soll der Schaden " & Schäden_LV.SelectedItems(0).Text & " wirklich gelöscht werden?",
                        "Schaden löschen?",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            con.Close()
            con.Open()
            cmd.CommandText = "delete from  " & Einsatz_aktuell & "_Schäden where ID = " & Schäden_LV.SelectedItems(0).Tag.ToString & ""
            cmd.ExecuteNonQuery()
            schadenskonto_laden()
        Else
            Schaden_Löschen_BTN.Enabled = False
        End If
    End Sub

    Private Sub Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Schaden_Löschen_BTN.Click
        Schaden_Löschen()
    End Sub

    Private Sub Schäden_LV_KeyDown(sender As Object, e As KeyEventArgs) Handles Schäden_LV.KeyDown
        If e.KeyCode = Keys.Delete And Schäden_LV.SelectedItems.Count = 1 Then Schaden_Löschen()
    End Sub

    ''' <summary>
    ''' Keeps the delete button in step with the damage selection.
    ''' </summary>
    Private Sub Schäden_LV_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles Schäden_LV.SelectedIndexChanged
        If Schäden_LV.SelectedItems.Count > 0 Then
            Schaden_Löschen_BTN.Enabled = True
        Else
            Schaden_Löschen_BTN.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A double-click copies the template name into the remark box as a starting text.
    ''' </summary>
    Private Sub Vorlage_Schäden_LV_MouseDoubleClick(sender As Object, e As MouseEventArgs) _
        Handles Vorlage_Schäden_LV.MouseDoubleClick
        If Vorlage_Schäden_LV.SelectedItems.Count > 0 Then
            Schaden_Name_TXT.Text = Vorlage_Schäden_LV.SelectedItems(0).SubItems(0).Text
        End If
    End Sub

    ''' <summary>
    ''' Colours the status cell of each row using the colour that Fahrzeuge.get_farbe gives for its
    ''' digit.
    ''' </summary>
    Public Sub Status_einfärben(dgv As DataGridView)

        ' Cell 2 is read as text. Any value other than a single digit from 0 to 9 leaves the cell
        ' colour unchanged. Afterwards the grid is sorted by column 0 in ascending order, and the
        ' selection is cleared.
        For Each Dgridrow As DataGridViewRow In dgv.Rows
            Select Case Dgridrow.Cells(2).Value.ToString()
                Case ("1")
                    Dgridrow.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("1")
                Case ("2")
                    Dgridrow.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("2")
                Case ("3")
                    Dgridrow.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("3")
                Case ("4")
                    Dgridrow.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("4")
                Case ("5")
                    Dgridrow.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("5")
                Case ("6")
                    Dgridrow.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("6")
                Case ("7")
                    Dgridrow.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("7")
                Case ("8")
                    Dgridrow.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("8")
                Case ("9")
                    Dgridrow.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("9")
                Case ("0")
                    Dgridrow.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("0")
            End Select
        Next

        dgv.Sort(dgv.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        dgv.ClearSelection()

    End Sub

    Private Sub BTNübernehmen_Click(sender As Object, e As EventArgs) _
        Handles BTNübernehmen.Click

        ' The button only forwards to speichern, passing True.
        speichern(True)

    End Sub

End Class
