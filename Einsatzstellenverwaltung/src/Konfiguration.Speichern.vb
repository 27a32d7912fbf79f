' Handles the settings form's MANV stage thresholds, the checks run before saving, the saving
' itself and the status colours. Stage values come from the XML settings store in Manv_laden and
' are kept numeric by the KeyPress filters. While auto-calculation is on, berechnen derives each
' stage's upper bound from the next stage's lower bound. Clicking save runs an ordered chain of
' checks in speichernBtn_Click, and only when every check passes does speichern write each
' control's value through XML_Verarbeitung.XML_Speichern and make the Funkruf form and others
' reload. Status colours are chosen per label, stored as ARGB integers and mirrored onto the day
' and night preview labels by Farben_aktualisieren.
Partial Public Class Konfiguration
    Inherits Form

    ''' <summary>
    ''' Loads the four stage lower bounds and three checkbox flags from the settings store, then
    ''' derives the upper bounds. The text boxes are filled before the auto-calculate checkbox, so
    ''' their TextChanged handlers see the checkbox's previous state. The explicit berechnen call at
    ''' the end makes the derived values match the loaded ones either way. CBool accepts the
    ''' "True"/"False" strings that speichern writes.
    ''' </summary>
    Private Sub Manv_laden()
        Stufe1ersterWert.Text = XML_Verarbeitung.XML_lesen("Manv1", False)
        Stufe2ersterWert.Text = XML_Verarbeitung.XML_lesen("Manv2", False)
        Stufe3ersterWert.Text = XML_Verarbeitung.XML_lesen("Manv3", False)
        Stufe4ersterWert.Text = XML_Verarbeitung.XML_lesen("Manv4", False)
        MANV_vermisst_CB.Checked = CBool(XML_Verarbeitung.XML_lesen("vermisste", True))
        MANV_tote_CB.Checked = CBool(XML_Verarbeitung.XML_lesen("tote", True))
        MANV_autoberechnen_CB.Checked = CBool(XML_Verarbeitung.XML_lesen("autoberechnen", True))
        berechnen()

    End Sub
    ''' <summary>
    ''' Shared key filter for the four lower-bound boxes. A key is swallowed by setting Handled
    ''' unless it is one of the ten digits or backspace, so "a" or "-" is rejected while "7" and
    ''' backspace pass through.
    ''' </summary>
    Private Sub ersterWert_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Stufe2ersterWert.KeyPress, Stufe4ersterWert.KeyPress, Stufe3ersterWert.KeyPress, Stufe1ersterWert.KeyPress
        If Not ("1234567890").Contains(CStr(e.KeyChar)) And Not e.KeyChar = Chr(Keys.Back) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Each edit of a lower bound re-derives the upper bounds while auto-calculation is checked.
    ''' With it unchecked, the upper-bound boxes keep whatever the user typed.
    ''' </summary>
    Private Sub ersterWert_TextChanged(sender As Object, e As EventArgs) Handles Stufe2ersterWert.TextChanged, Stufe4ersterWert.TextChanged, Stufe3ersterWert.TextChanged, Stufe1ersterWert.TextChanged
        If MANV_autoberechnen_CB.Checked Then
            berechnen()
        End If
    End Sub
    ''' <summary>
    ''' Runs on any change to an upper bound, including the writes berechnen itself makes, and
    ''' recalculates only while auto-calculation is checked.
    ''' </summary>
    Private Sub zweiterWert_TextChanged(sender As Object, e As EventArgs) Handles Stufe2zweiterWert.TextChanged, Stufe3zweiterWert.TextChanged, Stufe1zweiterWert.TextChanged
        If MANV_autoberechnen_CB.Checked Then
            berechnen()
        End If
    End Sub
    ''' <summary>
    ''' Same digit-and-backspace filter as for the lower bounds, applied to the three upper-bound
    ''' boxes; stage 4 has no upper-bound box.
    ''' </summary>
    Private Sub zweiterWert_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Stufe2zweiterWert.KeyPress, Stufe3zweiterWert.KeyPress, Stufe1zweiterWert.KeyPress
        If Not ("1234567890").Contains(CStr(e.KeyChar)) And Not e.KeyChar = Chr(Keys.Back) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Derives each stage's upper bound as the next stage's lower bound minus one, so consecutive
    ''' stages meet without a gap or an overlap. For example, with stage 2 starting at 50, stage 1
    ''' ends at 49. Stage 4 has no upper bound and is left open-ended.
    ''' </summary>
    Public Sub berechnen()
        ' If a lower-bound box is empty or too large for an Integer, CInt throws and the catch
        ' discards the error. Assignments made before the failure keep their new values and the
        ' rest keep their old ones. For example, an empty stage 3 box still updates stage 1's
        ' upper bound but leaves stages 2 and 3 untouched.
        Try
            Stufe1zweiterWert.Text = (CInt(Stufe2ersterWert.Text) - 1).ToString
            Stufe2zweiterWert.Text = (CInt(Stufe3ersterWert.Text) - 1).ToString
            Stufe3zweiterWert.Text = (CInt(Stufe4ersterWert.Text) - 1).ToString
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Locks the three upper-bound boxes while auto-calculation is on, so derived values can't be
    ''' edited by hand; unchecking unlocks them. Toggling alone does not recalculate; the next
    ''' lower-bound edit does.
    ''' </summary>
    Private Sub autoberechnen_CheckedChanged(sender As Object, e As EventArgs) Handles MANV_autoberechnen_CB.CheckedChanged
        If MANV_autoberechnen_CB.Checked Then
            Stufe1zweiterWert.Enabled = False
            Stufe2zweiterWert.Enabled = False
            Stufe3zweiterWert.Enabled = False
        Else
            Stufe1zweiterWert.Enabled = True
            Stufe2zweiterWert.Enabled = True
            Stufe3zweiterWert.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the save checks in a fixed order and stops at the first that fails. A failing check
    ''' shows an error, switches to the tab holding the field and mostly marks the field yellow and
    ''' focuses it. Only when every branch is passed does speichern run, so nothing is written after
    ''' a failed check.
    ''' </summary>
    Private Sub speichernBtn_Click(sender As Object, e As EventArgs) Handles speichern_BTN.Click
        ' In VB, comparing a String with = Nothing is also true for an empty string, so an empty
        ' box counts as missing here and in the checks below.
        If KonfigPW_TXT.Text = Nothing Then
            MessageBox.Show("Bitte tragen Sie ein Passwort ein !", "Passwort eingeben!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = Passwörter
            KonfigPW_TXT.BackColor = Color.Yellow
            KonfigPW_TXT.Focus()
        ElseIf EinsatzleitungPW_TXT.Text = Nothing Then
            MessageBox.Show("Bitte tragen Sie ein Passwort ein !", "Passwort eingeben!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = Passwörter
            EinsatzleitungPW_TXT.BackColor = Color.Yellow
            EinsatzleitungPW_TXT.Focus()
        ElseIf Mailadresse_txt.Text <> Nothing And Not Mailadresse_txt.Text.Contains("@") Then
            MessageBox.Show("Bitte E-Mail Adresse überprüfen !", "E-Mail Adresse überprüfen!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = Internet
            Mailadresse_txt.BackColor = Color.Yellow
            Mailadresse_txt.Focus()
        ElseIf Lagekarte_Lat_TXT.Text = "warte auf Koordinate" Or Lagekarte_Lng_TXT.Text = "warte auf Koordinate" Or
               Lagekarte_Lat_TXT.Text <> "" And Lagekarte_Lng_TXT.Text = "" Or Lagekarte_Lat_TXT.Text = "" And Lagekarte_Lng_TXT.Text <> "" Then
            MessageBox.Show("Bitte tragen Sie Koordinaten ein !", " Koordinaten überprüfen!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = Lagekarte
        ElseIf Stufe1ersterWert.Text = Nothing Or Stufe1zweiterWert.Text = Nothing Or Stufe2ersterWert.Text = Nothing Or Stufe2zweiterWert.Text = Nothing Or Stufe3ersterWert.Text = Nothing Or Stufe3zweiterWert.Text = Nothing Or Stufe4ersterWert.Text = Nothing Then
            MessageBox.Show("Bitte überprüfen Sie die MANV Werte !", "MANV Werte überprüfen !", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = MANV
        ElseIf Stufe1ersterWert.Text = "0" Or Stufe1zweiterWert.Text = "0" Or Stufe2ersterWert.Text = "0" Or Stufe2zweiterWert.Text = "0" Or Stufe3ersterWert.Text = "0" Or Stufe3zweiterWert.Text = "0" Or Stufe4ersterWert.Text = "0" Then
            MessageBox.Show("Bitte überprüfen Sie die MANV Werte !" & vbCrLf & "Wert = ""0"" nicht zulässig. ", "MANV Werte überprüfen !", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = MANV


        ElseIf FMS32ProverwendenCB.Checked And eigenerComputer_RB.Checked = False And fremderPC_RB.Checked = False Then
            MessageBox.Show("Bitte wählen Sie Ihre Verbindungsoption !", "Verbindungsoption festlegen!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fremderPC_RB.BackColor = Color.Yellow
            eigenerComputer_RB.BackColor = Color.Yellow
            TabControlKonfig.SelectedTab = FMS

        ElseIf FMS32ProverwendenCB.Checked And fremderPC_RB.Checked And FMS_IP_TXT.Text = Nothing Then
            MessageBox.Show("Bitte tragen Sie eine IP Adresse ein !", "IP Adresse eingeben!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = FMS
            FMS_IP_TXT.Focus()
            FMS_IP_TXT.BackColor = Color.Yellow
        ElseIf FMS32ProverwendenCB.Checked And FMS32ProverwendenCB.Checked And FMS_Port_TXT.Text = Nothing Then
            MessageBox.Show("Bitte tragen Sie einen Port ein !", "Port  eingeben!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = FMS
            FMS_Port_TXT.Focus()
            FMS_Port_TXT.BackColor = Color.Yellow


        ElseIf Backup_verwenden_CB.Checked And Computer_RB.Checked = False And Local_RB.Checked = False Then
            MessageBox.Show("Bitte wählen Sie Ihre Backup Option !", "Backup Optionen festlegen!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Computer_RB.BackColor = Color.Yellow
            Local_RB.BackColor = Color.Yellow
            TabControlKonfig.SelectedTab = Me.Backup
        ElseIf Backup_verwenden_CB.Checked And Backup_interval_TXT.Text = Nothing Then
            MessageBox.Show("Bitte Backupinterval eingeben !", "Backupinterval festlegen!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = Me.Backup
            Backup_interval_TXT.BackColor = Color.Yellow
            Backup_interval_TXT.Focus()
        ElseIf Backup_verwenden_CB.Checked And Backup_interval_TXT.Text = "0" Then
            MessageBox.Show("Bitte Backupinterval überprüfen." & vbCrLf & "Wert ""0"" ist nicht zulässig  !", "Backupinterval überprüfen!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = Me.Backup
            Backup_interval_TXT.BackColor = Color.Yellow
            Backup_interval_TXT.Focus()
        ElseIf Backup_verwenden_CB.Checked And Computer_RB.Checked And Computerpfad_TXT.Text = Nothing Then
            MessageBox.Show("Bitte tragen Sie einen Pfad ein !", " Pfad eingeben!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = Me.Backup
            Computerpfad_TXT.BackColor = Color.Yellow
            Computerpfad_TXT.Focus()
        ElseIf Benutersystem_CB.Text.ToString = "Einzelbenutzer" And Einzelbenutzer_Pfad_DB_RTB.Text = Nothing Then
            MessageBox.Show("Bitte Einzelbenutzer Datenbank auswählen !", " Einzelbenutzer Datenbank auswählen!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = Benutzersystem

        ElseIf Benutersystem_CB.Text.ToString = "Mehrbenutzer" And Server_RB.Checked = True And Mehrbenutzer_Pfad_DB_RTB.Text = "" Then
            MessageBox.Show("Bitte Mehrbenutzer Datenbank auswählen !", " Mehrbenutzer Datenbank auswählen!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TabControlKonfig.SelectedTab = Benutzersystem
        Else
            speichern()
        End If
    End Sub

    ''' <summary>
    ''' Writes every setting through XML_Speichern, one key per control, then refreshes the
    ''' dependent forms; it relies on speichernBtn_Click having checked the input first. Checkbox
    ''' values are stored as "True"/"False" via Boolean.ToString, which the loaders read back with
    ''' CBool.
    ''' </summary>
    Private Sub speichern()

        ' The beta-update flag is written only while its group is visible; otherwise the stored
        ' value is left as it was.
        If GB_Updates.Visible = True Then
            XML_Verarbeitung.XML_Speichern("betaupdate", CBX_Beta_Updates_laden.Checked.ToString)
        End If
        XML_Verarbeitung.XML_Speichern("StadtaktCB", Stadtfilter_aktiv_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("fahrzeugegruppieren", Fahrzeuge_gruppieren_CB.Text)
        XML_Verarbeitung.XML_Speichern("Durchsagen", Anwender_Durchsagen_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("vermisste", MANV_vermisst_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("tote", MANV_tote_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("autoberechnen", MANV_autoberechnen_CB.Checked.ToString)
        ' Only the four lower bounds are stored. The upper bounds are rebuilt from them by
        ' berechnen when Manv_laden runs.
        XML_Verarbeitung.XML_Speichern("Manv1", Stufe1ersterWert.Text)
        XML_Verarbeitung.XML_Speichern("Manv2", Stufe2ersterWert.Text)
        XML_Verarbeitung.XML_Speichern("Manv3", Stufe3ersterWert.Text)
        XML_Verarbeitung.XML_Speichern("Manv4", Stufe4ersterWert.Text)
        XML_Verarbeitung.XML_Speichern("Checklist", Checkliste_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("Standortdruck", Standortdrucken_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("Stärkedruck", stärkedrucken_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("Statusdruck", Statusdrucken_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("Atemschutzdruck", Atemschutzdrucken_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("Einsatzdruck", Einsatzdrucken_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("Infodruck", Sonstigesdrucken_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("Hundedruck", Hunde_drucken_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("Taucherdruck", Taucher_drucken_CB.Checked.ToString)
        ' Each radio pair is stored as a single Boolean key. If neither button of a pair is
        ' checked, neither branch runs and the previously stored value stays; the same holds for
        ' eigenerComp and client below.
        If StandarddruckerRB.Checked = True Then
            XML_Verarbeitung.XML_Speichern("Standarddrucker", "True")
        End If
        If manuellDruckerRB.Checked = True Then
            XML_Verarbeitung.XML_Speichern("Standarddrucker", "False")
        End If
        XML_Verarbeitung.XML_Speichern("Karte", Lagekarte_TXT.Text)
        XML_Verarbeitung.XML_Speichern("Kartelat", Lagekarte_Lat_TXT.Text)
        XML_Verarbeitung.XML_Speichern("Kartelng", Lagekarte_Lng_TXT.Text)
        XML_Verarbeitung.XML_Speichern("Kartenmaterial", Lagekarte_Kartenmaterial_CB.Text)
        XML_Verarbeitung.XML_Speichern("EinsatzleitungPW", EinsatzleitungPW_TXT.Text.ToString)
        XML_Verarbeitung.XML_Speichern("KonfigurationPW", KonfigPW_TXT.Text.ToString)
        XML_Verarbeitung.XML_Speichern("FMS32", FMS32ProverwendenCB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("fmsstatus5", FMS_Status5_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("ip", FMS_IP_TXT.Text.ToString)
        XML_Verarbeitung.XML_Speichern("Port", FMS_Port_TXT.Text.ToString)
        If eigenerComputer_RB.Checked = True Then
            XML_Verarbeitung.XML_Speichern("eigenerComp", "True")
        End If
        If fremderPC_RB.Checked = True Then
            XML_Verarbeitung.XML_Speichern("eigenerComp", "False")
        End If
        XML_Verarbeitung.XML_Speichern("einsatzoffeninfo", einsatzoffeninfo_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("Email", Mailadresse_txt.Text)
        XML_Verarbeitung.XML_Speichern("Stadt", Stadtfilter_CB.Text)
        ' An empty city filter hides the Funkruf menu entry and switches its örtlich flag off. A
        ' filled one shows the entry, labelled with the city name, but leaves örtlich as it is.
        If Stadtfilter_CB.Text = Nothing Then
            My.Forms.Funkruf.NurStadtToolStripMenuItem.Visible = False
            My.Forms.Funkruf.örtlich = False
        Else
            My.Forms.Funkruf.NurStadtToolStripMenuItem.Visible = True
            My.Forms.Funkruf.NurStadtToolStripMenuItem.Text = "Nur Fahrzeuge aus " & Stadtfilter_CB.Text & " anzeigen"
        End If
        XML_Verarbeitung.XML_Speichern("vorlauf", vorlauf_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("pausenzeit", pausenZeit_TXT.Text)
        XML_Verarbeitung.XML_Speichern("Funkstille", Funkstille_Pfad_TXT.Text)
        XML_Verarbeitung.XML_Speichern("backupverwenden", Backup_verwenden_CB.Checked.ToString)
        ' Each branch writes both backup-target keys, so one save sets computer and local to
        ' opposite values. If neither option is checked, both keys keep their stored values.
        If Computer_RB.Checked = True Then
            XML_Verarbeitung.XML_Speichern("computer", "True")
            XML_Verarbeitung.XML_Speichern("local", "False")
        End If
        If Local_RB.Checked = True Then
            XML_Verarbeitung.XML_Speichern("local", "True")
            XML_Verarbeitung.XML_Speichern("computer", "False")
        End If
        XML_Verarbeitung.XML_Speichern("computerpfad", Computerpfad_TXT.Text)
        XML_Verarbeitung.XML_Speichern("backupinterval", Backup_interval_TXT.Text)

        XML_Verarbeitung.XML_Speichern("benutzersystem", Benutersystem_CB.Text)


        XML_Verarbeitung.XML_Speichern("ip-adresse", IP_TXT.Text)
        If Anwender_RB.Checked = True Then
            XML_Verarbeitung.XML_Speichern("client", "True")
        End If
        If Server_RB.Checked = True Then
            XML_Verarbeitung.XML_Speichern("client", "False")
        End If

        XML_Verarbeitung.XML_Speichern("pfadeb", Einzelbenutzer_Pfad_DB_RTB.Text)
        XML_Verarbeitung.XML_Speichern("pfadmb", Mehrbenutzer_Pfad_DB_RTB.Text)

        XML_Verarbeitung.XML_Speichern("modulverwaltung", Modulverwaltung_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("abrollbehälter", Abrollbehälter_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("gefahrstoffdatenbank", Gefahrstoffdatenbank_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("lagemeldung", Lagemeldung_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("voranmeldungRD", Voranmeldung_RD_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("telefonnummern", Telefonnummern_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("rettungskarten", Rettungskarten_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("unwetterwarnung", Unwetterwarnung_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("fahrzeuguebersicht", Fahrzeugübersicht_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("funkprotokoll", Funkprotokoll_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("einsatzübersicht", Einsatzübersicht_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("verbrauch", Modul_verbrauch_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("alarmierung", Alarmierung_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("durchsagen", Durchsagen_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("atemschutzüberwachung", Atemschutzüberwachung_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("patientendokumentation", Patienetendokumentation_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("betroffenendokumentation", Betroffenendokumentation_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("hunde", Hunde_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("objektverzeichnis", Objektverzeichnis_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("telefon", Telefon_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("nachrichtenverlauf", Nachrichtenverlauf_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("lagekarte", Lagekarte_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("einsatzkräfteregistrierung", Einsatzkräfte_Registrierung_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("wecker", Wecker_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("taucher", Taucher_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("sanitätswachdienst", Sanitätswachdienst_CB.Checked.ToString)
        ' Status colours are stored as the signed 32-bit ARGB value in decimal; for example,
        ' opaque pure red becomes -65536. Statusfarben_laden turns the number back into a colour
        ' with Color.FromArgb.
        XML_Verarbeitung.XML_Speichern("Status1", Status1_LBL.BackColor.ToArgb.ToString)
        XML_Verarbeitung.XML_Speichern("Status2", Status2_LBL.BackColor.ToArgb.ToString)
        XML_Verarbeitung.XML_Speichern("Status3", Status3_LBL.BackColor.ToArgb.ToString)
        XML_Verarbeitung.XML_Speichern("Status4", Status4_LBL.BackColor.ToArgb.ToString)
        XML_Verarbeitung.XML_Speichern("Status5", Status5_LBL.BackColor.ToArgb.ToString)
        XML_Verarbeitung.XML_Speichern("Status6", Status6_LBL.BackColor.ToArgb.ToString)
        XML_Verarbeitung.XML_Speichern("Status7", Status7_LBL.BackColor.ToArgb.ToString)
        XML_Verarbeitung.XML_Speichern("Status8", Status8_LBL.BackColor.ToArgb.ToString)
        XML_Verarbeitung.XML_Speichern("Status9", Status9_LBL.BackColor.ToArgb.ToString)
        XML_Verarbeitung.XML_Speichern("Status0", Status0_LBL.BackColor.ToArgb.ToString)
        XML_Verarbeitung.XML_Speichern("alarmberechtigung", Alarmberechtigung_CB.Text)

        XML_Verarbeitung.XML_Speichern("ELAlarmadressen", Alarmadressen_Einsatzleitung_CB.Checked.ToString)
        XML_Verarbeitung.XML_Speichern("AlarmUebernahme", Alarmadressen_AlarmUebernahme_CB.Checked.ToString)

        ' The reload calls come after every write, so anything they read from the settings store
        ' already sees the new values.
        Dim Info As New Info_Dialog("Alle Daten wurden erfolgreich gespeichert", Color.Green)
        Info.Show()
        Fahrzeuge.farbe_neu_laden()
        My.Forms.Funkruf.Fahrzeugübersicht_laden()
        My.Forms.Funkruf.Menü_und_Module_laden()
        My.Forms.Funkruf.FuPro_Druckeinstellungen()
        ProgrammCheck()
        My.Forms.Funkruf.Backup_einstellungen()
    End Sub
    ''' <summary>
    ''' Restores the ten status colours from their stored ARGB integers and copies them to the
    ''' preview labels, after first setting the night preview panel to olive. CInt throws if a
    ''' stored value is empty or not a number, and nothing here catches it.
    ''' </summary>
    Private Sub Statusfarben_laden()
        Statusfarben_Nacht_PNL.BackColor = Color.Olive
        Status1_LBL.BackColor = Color.FromArgb(CInt(XML_Verarbeitung.XML_lesen("Status1", False)))
        Status2_LBL.BackColor = Color.FromArgb(CInt(XML_Verarbeitung.XML_lesen("Status2", False)))
        Status3_LBL.BackColor = Color.FromArgb(CInt(XML_Verarbeitung.XML_lesen("Status3", False)))
        Status4_LBL.BackColor = Color.FromArgb(CInt(XML_Verarbeitung.XML_lesen("Status4", False)))
        Status5_LBL.BackColor = Color.FromArgb(CInt(XML_Verarbeitung.XML_lesen("Status5", False)))
        Status6_LBL.BackColor = Color.FromArgb(CInt(XML_Verarbeitung.XML_lesen("Status6", False)))
        Status7_LBL.BackColor = Color.FromArgb(CInt(XML_Verarbeitung.XML_lesen("Status7", False)))
        Status8_LBL.BackColor = Color.FromArgb(CInt(XML_Verarbeitung.XML_lesen("Status8", False)))
        Status9_LBL.BackColor = Color.FromArgb(CInt(XML_Verarbeitung.XML_lesen("Status9", False)))
        Status0_LBL.BackColor = Color.FromArgb(CInt(XML_Verarbeitung.XML_lesen("Status0", False)))
        Farben_aktualisieren()
    End Sub
    ''' <summary>
    ''' Shared click handler for all ten status labels, with sender as the clicked label. The colour
    ''' dialog reopens until a colour other than pure white or pure black is picked. Cancelling at
    ''' any point leaves the label's colour unchanged.
    ''' </summary>
    Private Sub statusLB_click(sender As Object, e As EventArgs) Handles Status0_LBL.Click, Status9_LBL.Click, Status8_LBL.Click, Status7_LBL.Click, Status6_LBL.Click, Status5_LBL.Click, Status4_LBL.Click, Status3_LBL.Click, Status2_LBL.Click, Status1_LBL.Click
        Dim status As Label
        status = CType(sender, Label)
        Do
            If Statusfarben_CD.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If
            ' For white or black, a warning is shown and the loop returns to the colour dialog
            ' instead of applying the colour.
            If Statusfarben_CD.Color = Color.White Or Statusfarben_CD.Color = Color.Black Then
                Dim InfoDialog As New Info_Dialog("Farbe " & Statusfarben_CD.Color.ToString & " soll nicht verwendet werden.", Color.Red)
                InfoDialog.Show()
            Else
                Exit Do
            End If
        Loop
        Statusfarbe_aktualisieren(status, Statusfarben_CD.Color)
    End Sub
    ''' <summary>
    ''' Applies the chosen colour to one status label, then refreshes every preview so the day and
    ''' night views match it.
    ''' </summary>
    Private Sub Statusfarbe_aktualisieren(ByVal Status As Label, ByVal Farbe As Color)
        Status.BackColor = Farbe
        Farben_aktualisieren()
    End Sub
    ''' <summary>
    ''' Copies each status label's colour onto its day and night preview labels, so the previews
    ''' follow Status0 to Status9. It has to run after any change to those labels, as
    ''' Statusfarben_laden and Statusfarbe_aktualisieren do.
    ''' </summary>
    Private Sub Farben_aktualisieren()
        Status1_Tag_LBL.BackColor = Status1_LBL.BackColor
        Status1_Nacht_LBL.BackColor = Status1_LBL.BackColor
        Status2_Tag_LBL.BackColor = Status2_LBL.BackColor
        Status2_Nacht_LBL.BackColor = Status2_LBL.BackColor
        Status3_Tag_LBL.BackColor = Status3_LBL.BackColor
        Status3_Nacht_LBL.BackColor = Status3_LBL.BackColor
        Status4_Tag_LBL.BackColor = Status4_LBL.BackColor
        Status4_Nacht_LBL.BackColor = Status4_LBL.BackColor
        Status5_Tag_LBL.BackColor = Status5_LBL.BackColor
        Status5_Nacht_LBL.BackColor = Status5_LBL.BackColor
        Status6_Tag_LBL.BackColor = Status6_LBL.BackColor
        Status6_Nacht_LBL.BackColor = Status6_LBL.BackColor
        Status7_Tag_LBL.BackColor = Status7_LBL.BackColor
        Status7_Nacht_LBL.BackColor = Status7_LBL.BackColor
        Status8_Tag_LBL.BackColor = Status8_LBL.BackColor
        Status8_Nacht_LBL.BackColor = Status8_LBL.BackColor
        Status9_Tag_LBL.BackColor = Status9_LBL.BackColor
        Status9_Nacht_LBL.BackColor = Status9_LBL.BackColor
        Status0_Tag_LBL.BackColor = Status0_LBL.BackColor
        Status0_Nacht_LBL.BackColor = Status0_LBL.BackColor

    End Sub
End Class
