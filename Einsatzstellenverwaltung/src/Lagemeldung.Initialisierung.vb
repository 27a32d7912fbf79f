' Sets up the situation-report entry form and checks it before saving. The constructor clears the
' fields and stores the incident number and an optional sender. The Load handler subscribes to the
' main window's events and fills the keyword, incident and sender lists from the database. It then
' either starts a new report at once or waits for one to be loaded. Every query shares the
' connection con and command cmd: it opens con, reads through reader and closes con again; MANV
' derives a casualty level from the counts and configured thresholds, and Übernehmen_Click
' validates the input before calling speichern.
Imports System.Drawing.Printing
Imports Einsatzstellenverwaltung.AutoCompleteComboBox

Partial Public Class Lagemeldung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query of the form reuses this connection and command. db_connection must assign the
    ''' connection string and bind cmd before any Open, which is why the constructor and Load both
    ''' call it, and it runs again whenever the main window raises update_DB_Pfad.
    ''' </summary>
    Dim con As New System.Data.OleDb.OleDbConnection
    Dim cmd As New System.Data.OleDb.OleDbCommand
    Dim Nachalarm As New List(Of String)
    Dim einsatzbezeichnung As String = "" 'wird nicht mehr benötigt, da eindeutige einsatznummer. wird vorerst übernommen
    Dim aufgenommenvon As String = ""
    Dim lesen As Boolean = False 'wenn lagemeldung aus DB gelesen wird keine kontrolle ob leer
    'Ein vorher ausgewählter Einsatz
    Dim meldung_VON As String = "" 'Für Schnellmeldung
    ''' <summary>
    ''' If this is non-empty when Load runs, that report is loaded directly; otherwise the form
    ''' subscribes to event_meldung and waits for a report to be pushed in.
    ''' </summary>
    Dim Meldung_ID As String = "" 'Wird von aussen übergeben um spezielle meldung zu öffnen

    ''' <summary>
    ''' Both parameters are optional, so a plain New() gives incident number 0 and no preset sender.
    ''' A non-empty _Meldungvontxt is kept in meldung_VON, so Load pre-fills the sender and calls
    ''' neu() instead of leaving the form idle.
    ''' </summary>
    Public Sub New(Optional ByVal Einsatznummer As Integer = 0,
              Optional _Meldungvontxt As String = "")


        ' Dieser Aufruf ist erforderlich für den Designer.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        db_connection()
        leeren()

        EinsatzNR = Einsatznummer
        If _Meldungvontxt <> "" Then
            leeren()
            meldung_VON = _Meldungvontxt
        End If

        Me.Meldungvon_CB.BackColor = Funkruf.Pflichtfeldbackground
        Me.Stichwort_CB.BackColor = Funkruf.Pflichtfeldbackground

    End Sub
    ''' <summary>
    ''' Undoes each AddHandler made in Load. The main window's events outlive this form, and their
    ''' delegates would otherwise keep calling into the disposed form. Removing event_meldung when
    ''' it was never added, because Meldung_ID was set, has no effect.
    ''' </summary>
    Private Sub Lagemeldung_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Verweis_Abfrage, AddressOf ext_laden
        RemoveHandler Me.event_meldung, AddressOf meldung_laden
        RemoveHandler CBX_E_Offen.CheckedChanged, AddressOf CBX_E_STATUS_CheckedChanged
        RemoveHandler CBX_E_LAUFEND.CheckedChanged, AddressOf CBX_E_STATUS_CheckedChanged
        RemoveHandler CBX_E_ABGESCHLOSSEN.CheckedChanged, AddressOf CBX_E_STATUS_CheckedChanged

    End Sub
    Private Sub Lagemeldung_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'automatische stichwörter aus db bis bessere datenbank
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Verweis_Abfrage, AddressOf ext_laden

        db_connection()
        ' The night colour is applied here only if night view is already on when the form opens;
        ' later switches arrive through the Ansicht event bound to Hintergrundfarbe.
        If Funkruf.NachtAnsichtToolStripMenuItem.Checked Then
            Hintergrundfarbe(
                Funkruf.Hintergrundsfarbe)
        End If
        'einsatzstichworte laden

        con.Close()
        ' Closing an already closed connection does nothing, so the preceding Close guarantees
        ' that Open does not fail on a connection left open.
        con.Open()
        cmd.CommandText = "select Alarmstichwort from  Alarmstichworte order by alarmstichwort"
        reader = cmd.ExecuteReader
        Stichwort_CB.Items.Clear()
        Do While reader.Read
            Stichwort_CB.Items.Add(reader.Item("Alarmstichwort").ToString)
        Loop
        reader.Close()
        con.Close()

        ' These fixed keywords are appended after the sorted database list, so they stay at the
        ' end. Übernehmen_Click accepts only entries of this list, so they count as valid keywords
        ' too.
        Stichwort_CB.Items.Add("Behandlungsplatz")
        Stichwort_CB.Items.Add("Bereitstellungsraum")
        Stichwort_CB.Items.Add("Betreuungsstelle")
        Stichwort_CB.Items.Add("Transportauftrag")
        Stichwort_CB.Items.Add("Sucheinsatz")


        ' The handler is detached while the three status boxes are set, so setting them does not
        ' fire CBX_E_STATUS_CheckedChanged once per box; einsätze_laden is then called a single
        ' time explicitly.
        RemoveHandler CBX_E_Offen.CheckedChanged, AddressOf CBX_E_STATUS_CheckedChanged
        RemoveHandler CBX_E_LAUFEND.CheckedChanged, AddressOf CBX_E_STATUS_CheckedChanged
        RemoveHandler CBX_E_ABGESCHLOSSEN.CheckedChanged, AddressOf CBX_E_STATUS_CheckedChanged
        CBX_E_Offen.Checked = True
        CBX_E_LAUFEND.Checked = True
        CBX_E_ABGESCHLOSSEN.Checked = True
        AddHandler CBX_E_Offen.CheckedChanged, AddressOf CBX_E_STATUS_CheckedChanged
        AddHandler CBX_E_LAUFEND.CheckedChanged, AddressOf CBX_E_STATUS_CheckedChanged
        AddHandler CBX_E_ABGESCHLOSSEN.CheckedChanged, AddressOf CBX_E_STATUS_CheckedChanged

        einsätze_laden()
        ' Items are read as "number:name". For example, "12:Brand Halle" splits into "12" and
        ' "Brand Halle", so with EinsatzNR 12 that item is selected. If several items match, the
        ' last one wins, and with the default 0 only an item beginning "0:" is chosen.
        For i = 0 To Einsatz_CB.Items.Count - 1

            Dim Teile As String()
            Teile = Einsatz_CB.Items(i).ToString.Split(":"c)
            ' Erster Teil: Einsatznr, zweiter Teil: Einsatzname
            If EinsatzNR = Teile(0) Then
                Einsatz_CB.SelectedIndex = i
            End If
        Next

        Lagemeldung_aufgenommen_von_LBL.Text = "Lagemeldung aufgenommen von " & Funkruf.Dispo_Kürzel

        con.Close()


        con.Open()

        cmd.Parameters.Clear()
        ' When Funkruf.örtlich is set, only call signs of the city stored in the "Stadt" setting
        ' are listed; If(...,"") turns a missing setting into an empty string. OleDb binds the ?
        ' placeholders by position, so the parameter name is only a label.
        If Funkruf.örtlich Then
            cmd.CommandText = "select * from Funkruf where Stadt = ? order by Funkruf"
            cmd.Parameters.AddWithValue("@Stadt", If(CStr(XML_Verarbeitung.XML_lesen("Stadt", False)), ""))
        Else
            cmd.CommandText = "select * from Funkruf order by Funkruf"
        End If
        reader = cmd.ExecuteReader

        Do While (reader.Read())

            Me.Meldungvon_CB.Items.Add(reader("Funkruf"))


        Loop
        reader.Close()
        cmd.Parameters.Clear()
        con.Close()
        con.Close()

        con.Open()

        ' These names are appended to the same sender list as the call signs above. DISTINCT
        ' removes repeats within this query only, so a name found in both sources appears twice.
        ' The filter uses Variable.Einsatz_aktuell, not the incident number passed to the
        ' constructor.
        cmd.CommandText = "select distinct Rufname from San_UHS_EVT where Einsatz_ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Einsatz_ID", If(CStr(Variable.Einsatz_aktuell), ""))

        reader = cmd.ExecuteReader

        Do While (reader.Read())

            Me.Meldungvon_CB.Items.Add(reader("Rufname").ToString)


        Loop
        reader.Close()
        cmd.Parameters.Clear()
        con.Close()

        ' A sender passed to the constructor starts a new report immediately. Otherwise the
        ' controls are put into the controls_status(False) state, the same state Übernehmen_Click
        ' leaves after saving.
        If meldung_VON <> "" Then
            Meldungvon_CB.Text = meldung_VON


            neu()
        Else
            controls_status(False)
        End If

        ' The event_meldung subscription lets another part of the program push a report into this
        ' already open form.
        If Meldung_ID = "" Then
            AddHandler Me.event_meldung, AddressOf meldung_laden
        Else
            meldung_laden(Meldung_ID)
        End If

    End Sub
    ''' <summary>
    ''' Initialisiert die Datenbankverbindung für die Anwendung.
    ''' </summary>
    Private Sub db_connection()
        ' Only assigns the string and binds the command and never opens the connection. Because it
        ' is also called from update_DB_Pfad, it relies on con being closed at that moment, which
        ' the open-read-close pattern of the queries keeps.
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    ''' <summary>
    ''' Setzt die Hintergrundfarbe der Anwendung.
    ''' </summary>
    ''' <param name="_Hintergrund">Die Farbe, die als Hintergrund gesetzt werden soll.</param>
    Private Sub Hintergrundfarbe(_Hintergrund As System.Drawing.Color)
        ' Used both at Load and as the handler for Funkruf.Ansicht.
        Me.BackColor = _Hintergrund
    End Sub
    ''' <summary>
    ''' Ermittelt die MANV-Stufe (Massenanfall von Verletzten),
    ''' basierend auf der Anzahl der Verletzten, Toten, Vermissten und Geretteten.
    ''' </summary>
    Public Sub MANV()
        ' Empty count fields are written back as "0", so the CInt conversions below receive a
        ' number and the form shows zeros. After leeren this turns every cleared count into 0.
        If verletzt_TXT.Text = "" Then
            verletzt_TXT.Text = "0"
        End If
        If tote_TXT.Text = "" Then
            tote_TXT.Text = "0"
        End If
        If vermisst_TXT.Text = "" Then
            vermisst_TXT.Text = "0"
        End If
        If gerettet_TXT.Text = "" Then
            gerettet_TXT.Text = "0"
        End If
        ' The total starts with the injured, adds the dead if the "tote" setting is on, and adds
        ' missing minus rescued if "vermisste" is on. For example, 10 injured, 2 dead, 5 missing
        ' and 3 rescued with both settings on give 10 + 2 + (5 − 3) = 14. More rescued than
        ' missing lowers the total.
        Dim manv As Integer
        If verletzt_TXT.Text = "" Then
            manv = 0
        Else
            manv = CInt(verletzt_TXT.Text)
        End If

        If XML_Verarbeitung.XML_lesen("tote", False) Then
            manv = manv + CInt(tote_TXT.Text)
        End If
        If XML_Verarbeitung.XML_lesen("vermisste", False) Then
            manv = manv + (CInt(vermisst_TXT.Text) - CInt(gerettet_TXT.Text))
        End If

        ' Wenn eine Einstellung leer ist nicht Prüfen (as the main window's manvAuslesen)
        If XML_Verarbeitung.XML_lesen("Manv1", False) = Nothing Or XML_Verarbeitung.XML_lesen("Manv2", False) = Nothing Or XML_Verarbeitung.XML_lesen("Manv3", False) = Nothing Or XML_Verarbeitung.XML_lesen("Manv4", False) = Nothing Then Exit Sub
        ' Only when the selected entry's text starts with "0" is Manv_status set and the level
        ' sent via DB_Update_Senden; every other entry only updates the picture and box.
        ' With no entry selected, only the picture and box are updated.
        If Einsatz_CB.SelectedItem IsNot Nothing AndAlso Einsatz_CB.SelectedItem.ToString.StartsWith("0") Then

            ' Each level includes its lower threshold and excludes the next one. With thresholds
            ' 10, 20, 50 and 100, a total of 14 gives MANV 1, 20 gives MANV 2, 100 or more gives
            ' MANV 4, and 9 falls to the last branch, which clears Manv_status and sends "MANV0".
            If manv >= XML_Verarbeitung.XML_lesen("Manv1", False) And manv < XML_Verarbeitung.XML_lesen("Manv2", False) Then
                Manv_status = "MANV 1"

                MANVlage_PB.Image = My.Resources.MANV1
                Funkruf.DB_Update_Senden("MANV1")
                Manvbox.Visible = True
            ElseIf (manv >= XML_Verarbeitung.XML_lesen("Manv2", False) And manv < XML_Verarbeitung.XML_lesen("Manv3", False)) Then
                Manv_status = "MANV 2"

                MANVlage_PB.Image = My.Resources.MANV2
                Funkruf.DB_Update_Senden("MANV2")
                Manvbox.Visible = True
            ElseIf (manv >= XML_Verarbeitung.XML_lesen("Manv3", False) And manv < XML_Verarbeitung.XML_lesen("Manv4", False)) Then
                Manv_status = "MANV 3"

                MANVlage_PB.Image = My.Resources.MANV3
                Funkruf.DB_Update_Senden("MANV3")
                Manvbox.Visible = True
            ElseIf (manv > XML_Verarbeitung.XML_lesen("Manv4", False) - 1) Then
                Manv_status = "MANV 4"

                MANVlage_PB.Image = My.Resources.MANV4
                Funkruf.DB_Update_Senden("MANV4")
                Manvbox.Visible = True
            Else
                Manv_status = Nothing
                MANVlage_PB.Image = Nothing
                Funkruf.DB_Update_Senden("MANV0")
                Manvbox.Visible = False
            End If
        Else        'Normaler Manv ohne DB update
            If manv >= XML_Verarbeitung.XML_lesen("Manv1", False) And manv < XML_Verarbeitung.XML_lesen("Manv2", False) Then
                MANVlage_PB.Image = My.Resources.MANV1
                Manvbox.Visible = True
            ElseIf manv >= XML_Verarbeitung.XML_lesen("Manv2", False) And manv < XML_Verarbeitung.XML_lesen("Manv3", False) Then
                MANVlage_PB.Image = My.Resources.MANV2
                Manvbox.Visible = True
            ElseIf manv >= XML_Verarbeitung.XML_lesen("Manv3", False) And manv < XML_Verarbeitung.XML_lesen("Manv4", False) Then
                MANVlage_PB.Image = My.Resources.MANV3
                Manvbox.Visible = True
            ElseIf manv >= XML_Verarbeitung.XML_lesen("Manv4", False) Then
                MANVlage_PB.Image = My.Resources.MANV4
                Manvbox.Visible = True
            Else
                MANVlage_PB.Image = Nothing
                Manvbox.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Leert alle Eingabefelder nach Bestätigung durch den Benutzer.
    ''' </summary>
    ''' <param name="sender">Das Objekt, das das Ereignis ausgelöst hat.</param>
    ''' <param name="e">Die Ereignisargumente.</param>
    Private Sub Felderleeren_Click(sender As Object, e As EventArgs) Handles Felder_leeren_BTN.Click
        ' No is the default button, so pressing Enter does not clear the form by accident.
        Dim result As DialogResult = MessageBox.Show("Sollen alle Felder geleert werden?", "Alle Felder leeren ?",
                                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                                     MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            leeren()
            ' Recomputes the level from the emptied counts, which MANV first sets to 0. If the
            ' selected incident's text starts with "0", this also sends a new level through
            ' DB_Update_Senden.
            MANV()
            Dim neuinfo As New Info_Dialog("Alle Felder geleert", Color.Black)
            neuinfo.Show()
        End If
    End Sub
    ''' <summary>
    ''' Leert alle Felder, also wie Neu öffnen aber ohne zusätzliche Meldung
    ''' </summary>
    Public Sub leeren()
        ' Resets input fields only. The incident selection, meldung_VON and Meldung_ID are left
        ' unchanged, so the form stays on the same incident.
        Meldungvon_CB.Text = ""
        Meldungzeit_MB.Text = ""


        Datum_MB.Text = ""


        Stichwort_CB.SelectedItem = Nothing
        ' Default state is "situation as reported" checked and "no triage" selected.
        Lagewiegemeldet_CB.Checked = True
        GSGEinsatz_CB.Checked = False
        GSG_Freitext_TXT.Text = ""
        verletzt_TXT.Text = ""
        vermisst_TXT.Text = ""
        tote_TXT.Text = ""
        gerettet_TXT.Text = ""


        Feuerwehr_CB.Checked = False
        RD_CB.Checked = False
        Polizei_CB.Checked = False
        THW_CB.Checked = False
        DLRG_CB.Checked = False
        Energieversorger_CB.Checked = False
        DBNot_CB.Checked = False
        KMRD_CB.Checked = False
        Notfallseelsorge_CB.Checked = False
        Rettungshundestaffel_CB.Checked = False
        Wasserwacht_CB.Checked = False
        Gefahrstoffnummer_txt.Text = ""
        UnNummer_txt.Text = ""
        Lagetext_TXT.Text = ""

        NA_RB.Checked = False
        RA_RB.Checked = False
        FW_RB.Checked = False
        LNA_CB.Checked = False
        keine_Sichtung_RB.Checked = True
        erste_Sichtung_RB.Checked = False
        zweite_Sichtung_RB.Checked = False
        schwarz2_TXT.Text = ""
        rot2_TXT.Text = ""
        gelb2_TXT.Text = ""
        grün2_TXT.Text = ""
        blau2_TXT.Text = ""
        schwarz1_txt.Text = ""
        rot1_txt.Text = ""
        gelb1_txt.Text = ""
        grün1_txt.Text = ""
        blau1_txt.Text = ""
        WerteLBL.Visible = False
        ' Restores the required-field colour and the window colour of the time field, undoing the
        ' red marking that Übernehmen_Click applies.
        Me.Meldungvon_CB.BackColor = Funkruf.Pflichtfeldbackground
        Me.Stichwort_CB.BackColor = Funkruf.Pflichtfeldbackground
        Me.Meldungzeit_MB.BackColor = System.Drawing.SystemColors.Window
        ' Übernehmen_Click refuses to save while a transfer button is red; resetting both to
        ' transparent lifts that block.
        Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent
        Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent
        Patdoku1_CB.Checked = False
        Patdoku2_CB.Checked = False
        Betroffene_TXT.Text = ""
        Nachforderung_TXT.Text = ""
    End Sub
    ''' <summary>
    ''' Dient zum Schließen der Bearbeitungsmaske und zum Übertragen in die Tabelle_Einsatzstellen
    ''' </summary>
    Private Sub Übernehmen_Click(sender As Object, e As EventArgs) Handles übernehmen_BTN.Click
        ' Checks run in a fixed order, and each one stops at the first failure: first a sender and
        ' a keyword must be present, then the keyword must be in the list, then a time must be
        ' given, then the triage rules apply. Only when all pass are speichern and
        ' controls_status(False) called.
        If Meldungvon_CB.Text = "" Or Stichwort_CB.Text = "" Then
            Dim neuinfo As New Info_Dialog("Eingaben überprüfen", Color.Red)
            neuinfo.Show()
            If Meldungvon_CB.Text = "" Then
                Meldungvon_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Stichwort_CB.Text = "" Then
                Stichwort_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            Exit Sub
        End If
        ' The typed text must equal a list entry exactly, so free text in the keyword box is
        ' rejected.
        If Stichwort_CB.Items.Contains(Stichwort_CB.Text) Then
        Else
            Dim neuinfo As New Info_Dialog("Bitte ein vorgegebenes Alarmstichwort auswählen", Color.Red)
            neuinfo.Show()
            Stichwort_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            Exit Sub
        End If


        ' The masked time field counts as empty when its text is only the mask separators "  :
        ' :".
        If Meldungzeit_MB.Text = "  :  :" Or Stichwort_CB.Text = "" Then
            Dim neuinfo As New Info_Dialog("Eingaben überprüfen", Color.Red)
            neuinfo.Show()
            If Meldungzeit_MB.Text = "  :  :" Then
                Meldungzeit_MB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Stichwort_CB.Text = "" Then
                Stichwort_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            Exit Sub
        End If
        ' First triage requires one triage role (NA, RA or FW) to be selected, and its values must
        ' not still be marked red as untransferred.
        If erste_Sichtung_RB.Checked = True And NA_RB.Checked = False And RA_RB.Checked = False And FW_RB.Checked = False Then
            Dim neuinfo As New Info_Dialog(" Sichter in ""1.Sichtung"" auswählen""", Color.Red)
            neuinfo.Show()
            Exit Sub
        End If
        If erste_Sichtung_RB.Checked = True And Werte1Sichtungübertragen_BTN.BackColor = Color.Red Then
            Dim neuinfo As New Info_Dialog("Werte aus ""1.Sichtung"" übertragen""", Color.Red)
            neuinfo.Show()
            Exit Sub
        End If
        ' Second triage requires LNA_CB to be checked, and its values must likewise have been
        ' transferred.
        If zweite_Sichtung_RB.Checked = True And LNA_CB.Checked = False Then
            Dim neuinfo As New Info_Dialog(" Sichter in ""2.Sichtung"" auswählen""", Color.Red)
            neuinfo.Show()
            Exit Sub
        End If
        If zweite_Sichtung_RB.Checked = True And Werte2Sichtungübertragen_BTN.BackColor = Color.Red Then
            Dim neuinfo As New Info_Dialog("Werte aus ""2.Sichtung"" übertragen""", Color.Red)
            neuinfo.Show()
            Exit Sub
        End If
        speichern()
        controls_status(False)
    End Sub

End Class
