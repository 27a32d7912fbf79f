Imports System.Windows.Forms

Partial Class Konfiguration
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Fahrzeugtypen_IL As ImageList
    Friend WithEvents Betatester_Infolabel As Label
    Friend WithEvents speichern_BTN As Button
    Friend WithEvents unteresPNL As Panel
    Friend WithEvents FolderBrowser_Computer_Pfad As FolderBrowserDialog
    Friend WithEvents Funk_Funktionskontrolle_BTN As Button
    Friend WithEvents Funk_Bytes_TXT As TextBox
    Friend WithEvents Funk_Typ_TXT As TextBox
    Friend WithEvents Funk_SRN_TXT As TextBox
    Friend WithEvents Funk_Int_Anzahl_TXT As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Funkgerät3_aktiviert_CB As CheckBox
    Friend WithEvents Funkgerät2_aktiviert_CB As CheckBox
    Friend WithEvents Funkgerät1_aktiviert_CB As CheckBox
    Friend WithEvents Funkgerät4_Kanal_TXT As TextBox
    Friend WithEvents Funkgerät3_Kanal_TXT As TextBox
    Friend WithEvents Funkgerät2_Kanal_TXT As TextBox
    Friend WithEvents Funkgerät1_Kanal_TXT As TextBox
    Friend WithEvents Funkgerät4_Typ_CB As ComboBox
    Friend WithEvents Funkgerät3_Typ_CB As ComboBox
    Friend WithEvents Funkgerät2_Typ_CB As ComboBox
    Friend WithEvents Funkgerät1_Typ_CB As ComboBox
    Friend WithEvents Funkgerät4_LBL As Label
    Friend WithEvents Funkgerät3_LBL As Label
    Friend WithEvents Funkgerät1_LBL As Label
    Friend WithEvents Funkgerät2_LBL As Label
    Friend WithEvents Funkgerät4_aktiviert_CB As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Funkgerät4_Bemerkung_TXT As TextBox
    Friend WithEvents Funkgerät3_Bemerkung_TXT As TextBox
    Friend WithEvents Funkgerät2_Bemerkung_TXT As TextBox
    Friend WithEvents Funkgerät1_Bemerkung_TXT As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents verstanden_löschen_BTN As Button
    Friend WithEvents verstanden_TXT As TextBox
    Friend WithEvents verstanden_Browse_BTN As Button
    Friend WithEvents verstanden_Ende_löschen_BTN As Button
    Friend WithEvents verstanden_Ende_TXT As TextBox
    Friend WithEvents verstanden_Ende_Browse_BTN As Button
    Friend WithEvents kommen_löschen_BTN As Button
    Friend WithEvents kommen_TXT As TextBox
    Friend WithEvents kommen_Browse_BTN As Button
    Friend WithEvents warten_löschen_BTN As Button
    Friend WithEvents warten_TXT As TextBox
    Friend WithEvents warten_Browse_BTN As Button
    Friend WithEvents Label24 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents DB_import_OFD As OpenFileDialog
    Friend WithEvents Koordinate_Hydranten_CMS As ContextMenuStrip
    Friend WithEvents Hydranten_AufKoordinateWartenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DB_export_OFD As OpenFileDialog
    Friend WithEvents Verbrauch As TabPage
    Friend WithEvents Verbrauch_DGV As DataGridView
    Friend WithEvents Verbrauch_bearbeitung_PNL As Panel
    Friend WithEvents Verbrauch_Einheit_CB As ComboBox
    Friend WithEvents Label43 As Label
    Friend WithEvents Verbrauch_CB As ComboBox
    Friend WithEvents Verbrauch_Abbrechen_BTN As Button
    Friend WithEvents Verbrauch_var_BTN As Button
    Friend WithEvents Verbrauch_LBL As Label

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Bundeswehr", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("DLRG", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Feuerwehr", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Polizei", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup5 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Rettungsdienst", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup6 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Rettungshundestaffel", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup7 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("THW", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup8 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Bergwacht", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup9 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Wasserwacht", System.Windows.Forms.HorizontalAlignment.Left)
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Fahrzeugtypen_IL = New System.Windows.Forms.ImageList(Me.components)
        Me.Betatester_Infolabel = New System.Windows.Forms.Label()
        Me.speichern_BTN = New System.Windows.Forms.Button()
        Me.unteresPNL = New System.Windows.Forms.Panel()
        Me.FolderBrowser_Computer_Pfad = New System.Windows.Forms.FolderBrowserDialog()
        Me.Funk_Funktionskontrolle_BTN = New System.Windows.Forms.Button()
        Me.Funk_Bytes_TXT = New System.Windows.Forms.TextBox()
        Me.Funk_Typ_TXT = New System.Windows.Forms.TextBox()
        Me.Funk_SRN_TXT = New System.Windows.Forms.TextBox()
        Me.Funk_Int_Anzahl_TXT = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Funkgerät3_aktiviert_CB = New System.Windows.Forms.CheckBox()
        Me.Funkgerät2_aktiviert_CB = New System.Windows.Forms.CheckBox()
        Me.Funkgerät1_aktiviert_CB = New System.Windows.Forms.CheckBox()
        Me.Funkgerät4_Kanal_TXT = New System.Windows.Forms.TextBox()
        Me.Funkgerät3_Kanal_TXT = New System.Windows.Forms.TextBox()
        Me.Funkgerät2_Kanal_TXT = New System.Windows.Forms.TextBox()
        Me.Funkgerät1_Kanal_TXT = New System.Windows.Forms.TextBox()
        Me.Funkgerät4_Typ_CB = New System.Windows.Forms.ComboBox()
        Me.Funkgerät3_Typ_CB = New System.Windows.Forms.ComboBox()
        Me.Funkgerät2_Typ_CB = New System.Windows.Forms.ComboBox()
        Me.Funkgerät1_Typ_CB = New System.Windows.Forms.ComboBox()
        Me.Funkgerät4_LBL = New System.Windows.Forms.Label()
        Me.Funkgerät3_LBL = New System.Windows.Forms.Label()
        Me.Funkgerät1_LBL = New System.Windows.Forms.Label()
        Me.Funkgerät2_LBL = New System.Windows.Forms.Label()
        Me.Funkgerät4_aktiviert_CB = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Funkgerät4_Bemerkung_TXT = New System.Windows.Forms.TextBox()
        Me.Funkgerät3_Bemerkung_TXT = New System.Windows.Forms.TextBox()
        Me.Funkgerät2_Bemerkung_TXT = New System.Windows.Forms.TextBox()
        Me.Funkgerät1_Bemerkung_TXT = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.verstanden_löschen_BTN = New System.Windows.Forms.Button()
        Me.verstanden_TXT = New System.Windows.Forms.TextBox()
        Me.verstanden_Browse_BTN = New System.Windows.Forms.Button()
        Me.verstanden_Ende_löschen_BTN = New System.Windows.Forms.Button()
        Me.verstanden_Ende_TXT = New System.Windows.Forms.TextBox()
        Me.verstanden_Ende_Browse_BTN = New System.Windows.Forms.Button()
        Me.kommen_löschen_BTN = New System.Windows.Forms.Button()
        Me.kommen_TXT = New System.Windows.Forms.TextBox()
        Me.kommen_Browse_BTN = New System.Windows.Forms.Button()
        Me.warten_löschen_BTN = New System.Windows.Forms.Button()
        Me.warten_TXT = New System.Windows.Forms.TextBox()
        Me.warten_Browse_BTN = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.DB_import_OFD = New System.Windows.Forms.OpenFileDialog()
        Me.Koordinate_Hydranten_CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Hydranten_AufKoordinateWartenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DB_export_OFD = New System.Windows.Forms.OpenFileDialog()
        Me.Verbrauch = New System.Windows.Forms.TabPage()
        Me.Verbrauch_DGV = New System.Windows.Forms.DataGridView()
        Me.Verbrauch_bearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.Verbrauch_Einheit_CB = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Verbrauch_CB = New System.Windows.Forms.ComboBox()
        Me.Verbrauch_Abbrechen_BTN = New System.Windows.Forms.Button()
        Me.Verbrauch_var_BTN = New System.Windows.Forms.Button()
        Me.Verbrauch_LBL = New System.Windows.Forms.Label()
        Me.Verbauch_TSM = New System.Windows.Forms.MenuStrip()
        Me.Verbrauch_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Verbrauch_Neu_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Verbrauch_Ändern_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Verbrauch_Löschen_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Verbrauch_ALLE_Löschen_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Unwetterwarnung = New System.Windows.Forms.TabPage()
        Me.DWD_Code_RTB = New System.Windows.Forms.RichTextBox()
        Me.UnwetterPN = New System.Windows.Forms.Panel()
        Me.DWD_Übernehmen_BTN = New System.Windows.Forms.Button()
        Me.DWD_abbruch_BTN = New System.Windows.Forms.Button()
        Me.DWDKonfiguration_BTN = New System.Windows.Forms.Button()
        Me.ton_Alarmierung = New System.Windows.Forms.TabPage()
        Me.Pausen_LBL = New System.Windows.Forms.Label()
        Me.pausenZeit_TXT = New System.Windows.Forms.TextBox()
        Me.AAO_Name_TXT = New System.Windows.Forms.TextBox()
        Me.vorlauf_CB = New System.Windows.Forms.CheckBox()
        Me.Funkstille_GB = New System.Windows.Forms.GroupBox()
        Me.Funkstille_löschen_BTN = New System.Windows.Forms.Button()
        Me.Funkstille_Pfad_TXT = New System.Windows.Forms.TextBox()
        Me.Browse_Funkstille_BTN = New System.Windows.Forms.Button()
        Me.Berechtigungen_GB = New System.Windows.Forms.GroupBox()
        Me.Berechtigungen2_LBL = New System.Windows.Forms.Label()
        Me.BerechtigungAlarm_CB = New System.Windows.Forms.ComboBox()
        Me.Schleife_LBL = New System.Windows.Forms.Label()
        Me.Name_LBL = New System.Windows.Forms.Label()
        Me.alarm_ansicht_GB = New System.Windows.Forms.GroupBox()
        Me.AAO_RB = New System.Windows.Forms.RadioButton()
        Me.Schleifen_RB = New System.Windows.Forms.RadioButton()
        Me.AAO_LBL = New System.Windows.Forms.Label()
        Me.AAO_abbrechen_BTN = New System.Windows.Forms.Button()
        Me.AAO_var_BTN = New System.Windows.Forms.Button()
        Me.Schleifenübersicht_LV = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.Name_TXT = New System.Windows.Forms.TextBox()
        Me.Schleifen_TXT = New System.Windows.Forms.TextBox()
        Me.Alarmstichwort_CB = New System.Windows.Forms.ComboBox()
        Me.alarmierungsübersichtString = New System.Windows.Forms.MenuStrip()
        Me.SchleifeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Schleife_Neu_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Schleife_Ändern_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Schleife_Löschen_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alle_Schleifen_löschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.AAOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AAO_HinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AAO_ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AAO_LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alle_AAO_löschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.alarmierung_var_BTN = New System.Windows.Forms.Button()
        Me.alarmierung_abbrechen_BTN = New System.Windows.Forms.Button()
        Me.Straßenverzeichnis_TC = New System.Windows.Forms.TabPage()
        Me.Straße_txt = New System.Windows.Forms.ComboBox()
        Me.Stadt_txt = New System.Windows.Forms.ComboBox()
        Me.StadtLB = New System.Windows.Forms.Label()
        Me.StraßeLBL = New System.Windows.Forms.Label()
        Me.Straßenverzeichnis_abbrechen_BTN = New System.Windows.Forms.Button()
        Me.StraßenverzeichnisString = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Straßenverzeichnis_Neu_Menü = New System.Windows.Forms.ToolStripMenuItem()
        Me.Straßenverzeichnis_Ändern_Menü = New System.Windows.Forms.ToolStripMenuItem()
        Me.Straßenverzeichnis_Löschen_Menü = New System.Windows.Forms.ToolStripMenuItem()
        Me.Straßenverzeichnis_ALLEEinträgeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Statistik = New System.Windows.Forms.TabPage()
        Me.Statistik_Objekte_GB = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Objekte_Zahl_LBL = New System.Windows.Forms.Label()
        Me.Statistik_Helfer_GB = New System.Windows.Forms.GroupBox()
        Me.Helfer_LB = New System.Windows.Forms.Label()
        Me.Helfer_Zahl_LBL = New System.Windows.Forms.Label()
        Me.Statistik_Ton_Alarmierung_GB = New System.Windows.Forms.GroupBox()
        Me.Schleifen_Zahl_LB = New System.Windows.Forms.Label()
        Me.AAOLBL = New System.Windows.Forms.Label()
        Me.SchleifenLB = New System.Windows.Forms.Label()
        Me.AAO_Zahl_LB = New System.Windows.Forms.Label()
        Me.Statistik_Hydranten_GB = New System.Windows.Forms.GroupBox()
        Me.HydrantenLB = New System.Windows.Forms.Label()
        Me.HydrantenzahlLB = New System.Windows.Forms.Label()
        Me.Statistik_Rettungskarten_GB = New System.Windows.Forms.GroupBox()
        Me.RettungskartenLB = New System.Windows.Forms.Label()
        Me.RettungskartenzahlLB = New System.Windows.Forms.Label()
        Me.Statistik_FunkschlüsselRD_GB = New System.Windows.Forms.GroupBox()
        Me.FunkschlüsselRDLB = New System.Windows.Forms.Label()
        Me.FunkschlüsselZahlLBl = New System.Windows.Forms.Label()
        Me.Statistik_Datenbank_GB = New System.Windows.Forms.GroupBox()
        Me.DatenbankauslastungLBL = New System.Windows.Forms.Label()
        Me.DB_Größe_PB = New NeroBar()
        Me.DB_Größe_LBL = New System.Windows.Forms.Label()
        Me.Statistik_Straßenverzeichnis_GB = New System.Windows.Forms.GroupBox()
        Me.StraßenverzeichnisLBL = New System.Windows.Forms.Label()
        Me.Straßenverzeichnistxt = New System.Windows.Forms.Label()
        Me.Statistik_Durchsagen_GB = New System.Windows.Forms.GroupBox()
        Me.DurchsagenLBL = New System.Windows.Forms.Label()
        Me.DurchsagenZahlLBL = New System.Windows.Forms.Label()
        Me.Statistik_Alarmstichworte_GB = New System.Windows.Forms.GroupBox()
        Me.AlarmstichworteLBL = New System.Windows.Forms.Label()
        Me.alarmstichworteZahlLBL = New System.Windows.Forms.Label()
        Me.Statistik_Disponenten_GB = New System.Windows.Forms.GroupBox()
        Me.DisponentenLBL = New System.Windows.Forms.Label()
        Me.DispoZahlLBL = New System.Windows.Forms.Label()
        Me.Statsitik_Einsatz_GB = New System.Windows.Forms.GroupBox()
        Me.EinsätzteLBL = New System.Windows.Forms.Label()
        Me.EinsätzeZahlLBL = New System.Windows.Forms.Label()
        Me.Statistik_Telefonbuch_GB = New System.Windows.Forms.GroupBox()
        Me.TelefonZahlgesammtLBL = New System.Windows.Forms.Label()
        Me.TelefongesammtLBL = New System.Windows.Forms.Label()
        Me.Statistik_Fahrzeuge_GB = New System.Windows.Forms.GroupBox()
        Me.WWZahlLBL = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Statistik_nicht_zugeordnet_PNL = New System.Windows.Forms.Panel()
        Me.FZnichtzugeordnetZahlLBL = New System.Windows.Forms.Label()
        Me.FZnichtzugeordnetLBL = New System.Windows.Forms.Label()
        Me.gesamtLBL = New System.Windows.Forms.Label()
        Me.RHS_ZahL_LBL = New System.Windows.Forms.Label()
        Me.StrichLBL = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.BWZahlLBL = New System.Windows.Forms.Label()
        Me.GesamtZahlLBL = New System.Windows.Forms.Label()
        Me.DLRGZahlLBL = New System.Windows.Forms.Label()
        Me.THWZahlLBL = New System.Windows.Forms.Label()
        Me.PolZahlLBL = New System.Windows.Forms.Label()
        Me.RDZahlLBL = New System.Windows.Forms.Label()
        Me.FWZahlLBL = New System.Windows.Forms.Label()
        Me.FeuerwehrLBL = New System.Windows.Forms.Label()
        Me.RettungsdienstLBL = New System.Windows.Forms.Label()
        Me.PolizeiLBL = New System.Windows.Forms.Label()
        Me.BundeswehrLBL = New System.Windows.Forms.Label()
        Me.THWLB = New System.Windows.Forms.Label()
        Me.DLRGLBL = New System.Windows.Forms.Label()
        Me.Passwörter = New System.Windows.Forms.TabPage()
        Me.PWBox = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PW_Hinweis_CB = New System.Windows.Forms.CheckBox()
        Me.PWELändernLabel = New System.Windows.Forms.Label()
        Me.HinweisLabel = New System.Windows.Forms.Label()
        Me.EinsatzleitungPW_TXT = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PWKonändernLabel = New System.Windows.Forms.Label()
        Me.KonfigPW_TXT = New System.Windows.Forms.TextBox()
        Me.Kontaktdatenbox = New System.Windows.Forms.GroupBox()
        Me.Mailadresse_txt = New System.Windows.Forms.TextBox()
        Me.EmailAdresseLBL = New System.Windows.Forms.Label()
        Me.Menü = New System.Windows.Forms.TabPage()
        Me.Modulverwaltung_GB = New System.Windows.Forms.GroupBox()
        Me.Einsatzkräfte_Registrierung_CB = New System.Windows.Forms.CheckBox()
        Me.Fahrzeugübersicht_CB = New System.Windows.Forms.CheckBox()
        Me.Telefon_CB = New System.Windows.Forms.CheckBox()
        Me.Nachrichtenverlauf_CB = New System.Windows.Forms.CheckBox()
        Me.Modul_verbrauch_CB = New System.Windows.Forms.CheckBox()
        Me.Objektverzeichnis_CB = New System.Windows.Forms.CheckBox()
        Me.Hunde_CB = New System.Windows.Forms.CheckBox()
        Me.Betroffenendokumentation_CB = New System.Windows.Forms.CheckBox()
        Me.Patienetendokumentation_CB = New System.Windows.Forms.CheckBox()
        Me.Lagekarte_CB = New System.Windows.Forms.CheckBox()
        Me.Atemschutzüberwachung_CB = New System.Windows.Forms.CheckBox()
        Me.Durchsagen_CB = New System.Windows.Forms.CheckBox()
        Me.Alarmierung_CB = New System.Windows.Forms.CheckBox()
        Me.Einsatzübersicht_CB = New System.Windows.Forms.CheckBox()
        Me.Funkprotokoll_CB = New System.Windows.Forms.CheckBox()
        Me.Modul_alle_deaktivieren_BTN = New System.Windows.Forms.Button()
        Me.Modul_alle_aktivieren_BTN = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Rettungskarten_CB = New System.Windows.Forms.CheckBox()
        Me.Modulverwaltung_CB = New System.Windows.Forms.CheckBox()
        Me.Voranmeldung_RD_CB = New System.Windows.Forms.CheckBox()
        Me.Abrollbehälter_CB = New System.Windows.Forms.CheckBox()
        Me.Unwetterwarnung_CB = New System.Windows.Forms.CheckBox()
        Me.Gefahrstoffdatenbank_CB = New System.Windows.Forms.CheckBox()
        Me.Lagemeldung_CB = New System.Windows.Forms.CheckBox()
        Me.Telefonnummern_CB = New System.Windows.Forms.CheckBox()
        Me.MANV = New System.Windows.Forms.TabPage()
        Me.MANVHinweisLBL = New System.Windows.Forms.Label()
        Me.ManVbox = New System.Windows.Forms.GroupBox()
        Me.MANV_autoberechnen_CB = New System.Windows.Forms.CheckBox()
        Me.MANV_vermisst_CB = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.MANV_tote_CB = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.AnzahlderVerletzten = New System.Windows.Forms.Label()
        Me.Stufe2ersterWert = New System.Windows.Forms.TextBox()
        Me.Stufe2zweiterWert = New System.Windows.Forms.TextBox()
        Me.Stufe4ersterWert = New System.Windows.Forms.TextBox()
        Me.Stufe3ersterWert = New System.Windows.Forms.TextBox()
        Me.Stufe3zweiterWert = New System.Windows.Forms.TextBox()
        Me.maxLabel = New System.Windows.Forms.Label()
        Me.minLabel = New System.Windows.Forms.Label()
        Me.Bindestrich = New System.Windows.Forms.Label()
        Me.Stufe4Label = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Stufe3Label = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Stufe2Label = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Stufe1zweiterWert = New System.Windows.Forms.TextBox()
        Me.Stufe1ersterWert = New System.Windows.Forms.TextBox()
        Me.Stufe1Label = New System.Windows.Forms.Label()
        Me.Logfile = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Backuplogfile_löschen_BTN = New System.Windows.Forms.Button()
        Me.Backuplogfile_öffnen_BTN = New System.Windows.Forms.Button()
        Me.ServerlogGB = New System.Windows.Forms.GroupBox()
        Me.Serverlog_löschen_BTN = New System.Windows.Forms.Button()
        Me.Serverlogfile_öffnen_BTN = New System.Windows.Forms.Button()
        Me.FehlerlogGB = New System.Windows.Forms.GroupBox()
        Me.LogZeilenLBL = New System.Windows.Forms.Label()
        Me.letzterLogeintragLBL = New System.Windows.Forms.Label()
        Me.Fehlermelden_BTN = New System.Windows.Forms.Button()
        Me.Fehler_Logfile_RTB = New System.Windows.Forms.RichTextBox()
        Me.Logfile_Öffnen_BTN = New System.Windows.Forms.Button()
        Me.Logfile_Löschen_BTN = New System.Windows.Forms.Button()
        Me.Lagekarte = New System.Windows.Forms.TabPage()
        Me.GoogleMapsGB = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Lagekarte_TXT = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Lagekarte_hinweis_RTB = New System.Windows.Forms.RichTextBox()
        Me.Lagekarte_Ordneröffnen_BTN = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Lagekarte_Zielordner_LBL = New System.Windows.Forms.Label()
        Me.Lagekarte_Datei_wählen_BTN = New System.Windows.Forms.Button()
        Me.Lagekarte_neuladen_BTN = New System.Windows.Forms.Button()
        Me.Lagekarte_LV = New System.Windows.Forms.ListView()
        Me.Internet = New System.Windows.Forms.TabPage()
        Me.Hydrantenübersicht = New System.Windows.Forms.TabPage()
        Me.Hydranten_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Info = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hydrantenübersicht_Bearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.Hydrantenübersicht_abbrechen_BTN = New System.Windows.Forms.Button()
        Me.Hydrant_Durchmesser_CB = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Hydrant_Info_TXT = New System.Windows.Forms.TextBox()
        Me.Hydrant_position__lng_TXT = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Hydrant_position__lat_TXT = New System.Windows.Forms.TextBox()
        Me.HydrantenBemerkungLBL = New System.Windows.Forms.Label()
        Me.HydrantenDurchmesserLBL = New System.Windows.Forms.Label()
        Me.Hydrantenübersicht_VAR_BTN = New System.Windows.Forms.Button()
        Me.HydrantenpositionLBL = New System.Windows.Forms.Label()
        Me.Hydrant_Typ_CB = New System.Windows.Forms.ComboBox()
        Me.HydrantenTyPLBL = New System.Windows.Forms.Label()
        Me.Hydrant_Bemerkung_TXT = New System.Windows.Forms.TextBox()
        Me.HydrantenübersichtString = New System.Windows.Forms.MenuStrip()
        Me.Hydrant_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Hydranten_neu_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Hydranten_ändern_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Hydranten_löschen_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alle_Hydranten_löschen_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Helfer = New System.Windows.Forms.TabPage()
        Me.Helfer_DGV = New System.Windows.Forms.DataGridView()
        Me.Helfer_bearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.Helfer_Name_CB = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Helfer_Organisation_CB = New System.Windows.Forms.ComboBox()
        Me.Helfer_Funktion_CB = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Helfer_abberechen_BTN = New System.Windows.Forms.Button()
        Me.Helfer_var_BTN = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Helfer_TSM = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Helfer_Neu_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Helfer_Ändern_ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Helfer_Löschen_ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Helfer_Alle_Löschen_ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Funktionen = New System.Windows.Forms.TabPage()
        Me.Funktion_DGV = New System.Windows.Forms.DataGridView()
        Me.Funktion_TSM = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Funktion_Neu_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Funktion_Ändern_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Funktion_löschen_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alle_Funktionen_löschen_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Funktion_CB = New System.Windows.Forms.ComboBox()
        Me.Funktion_LBL = New System.Windows.Forms.Label()
        Me.Funktion_var_BTN = New System.Windows.Forms.Button()
        Me.Funktion_Abbrechen_BTN = New System.Windows.Forms.Button()
        Me.FMS = New System.Windows.Forms.TabPage()
        Me.FMS_Status5_CB = New System.Windows.Forms.CheckBox()
        Me.FMS_Suche_GB = New System.Windows.Forms.GroupBox()
        Me.FMS_Kennung_Suche_CB = New System.Windows.Forms.ComboBox()
        Me.FMS_Kennung_Suche_LBL = New System.Windows.Forms.Label()
        Me.Funkruflabel = New System.Windows.Forms.Label()
        Me.Funkruftxt_Suche_CB = New System.Windows.Forms.ComboBox()
        Me.FMS_Herstellerseite_LL = New System.Windows.Forms.LinkLabel()
        Me.FMS32ProverwendenCB = New System.Windows.Forms.CheckBox()
        Me.VerbindungsoptionGB = New System.Windows.Forms.GroupBox()
        Me.FMS_Port_TXT = New System.Windows.Forms.TextBox()
        Me.FMS_IP_TXT = New System.Windows.Forms.TextBox()
        Me.PortLBL = New System.Windows.Forms.Label()
        Me.IPLBL = New System.Windows.Forms.Label()
        Me.fremderPC_RB = New System.Windows.Forms.RadioButton()
        Me.eigenerComputer_RB = New System.Windows.Forms.RadioButton()
        Me.FMSLV = New System.Windows.Forms.ListView()
        Me.Rufname = New System.Windows.Forms.ColumnHeader()
        Me.FMSKennung = New System.Windows.Forms.ColumnHeader()
        Me.BOS = New System.Windows.Forms.ColumnHeader()
        Me.Land = New System.Windows.Forms.ColumnHeader()
        Me.Ort = New System.Windows.Forms.ColumnHeader()
        Me.Fahrzeug = New System.Windows.Forms.ColumnHeader()
        Me.FMSKonfigGB = New System.Windows.Forms.GroupBox()
        Me.abbruchBTN = New System.Windows.Forms.Button()
        Me.übernehmenBTN = New System.Windows.Forms.Button()
        Me.FelderleerenBTN = New System.Windows.Forms.Button()
        Me.FunkrufnameGB = New System.Windows.Forms.GroupBox()
        Me.Funkrufnametxt = New System.Windows.Forms.TextBox()
        Me.BOSKennungGB = New System.Windows.Forms.GroupBox()
        Me.BOSKennungCB = New System.Windows.Forms.ComboBox()
        Me.LandeskennungGB = New System.Windows.Forms.GroupBox()
        Me.LandeskennungCB = New System.Windows.Forms.ComboBox()
        Me.FahrzeugkennungGB = New System.Windows.Forms.GroupBox()
        Me.Fahrzeugkennung4CB = New System.Windows.Forms.ComboBox()
        Me.Fahrzeugkennung3CB = New System.Windows.Forms.ComboBox()
        Me.Fahrzeugkennung2CB = New System.Windows.Forms.ComboBox()
        Me.Fahrzeugkennung1CB = New System.Windows.Forms.ComboBox()
        Me.OrtskennungGB = New System.Windows.Forms.GroupBox()
        Me.Ortskennung2CB = New System.Windows.Forms.ComboBox()
        Me.Ortskennung1CB = New System.Windows.Forms.ComboBox()
        Me.Einsätze = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.einsatzoffeninfo_CB = New System.Windows.Forms.CheckBox()
        Me.Fahrzeuge_gruppieren_GB = New System.Windows.Forms.GroupBox()
        Me.Fahrzeuge_gruppieren_CB = New System.Windows.Forms.ComboBox()
        Me.Linksammlung_Gefahrstoffdatenbank_LL = New System.Windows.Forms.LinkLabel()
        Me.DurchsagenGB = New System.Windows.Forms.GroupBox()
        Me.Durchsagen_BTN = New System.Windows.Forms.Button()
        Me.Anwender_Durchsagen_CB = New System.Windows.Forms.CheckBox()
        Me.GefahrstoffdatenbankGB = New System.Windows.Forms.GroupBox()
        Me.Gefahrstoffdatenbank_BTN = New System.Windows.Forms.Button()
        Me.SucheGB = New System.Windows.Forms.GroupBox()
        Me.Stadtlbl = New System.Windows.Forms.Label()
        Me.Stadtfilter_CB = New System.Windows.Forms.ComboBox()
        Me.Stadtfilter_aktiv_CB = New System.Windows.Forms.CheckBox()
        Me.ChecklistBox = New System.Windows.Forms.GroupBox()
        Me.Checkliste_CB = New System.Windows.Forms.CheckBox()
        Me.Drucken = New System.Windows.Forms.TabPage()
        Me.SDT_Drucker_GB = New System.Windows.Forms.GroupBox()
        Me.DruckerlisteLB = New System.Windows.Forms.ListBox()
        Me.STDdruckerfestlegen_BTN = New System.Windows.Forms.Button()
        Me.Druckerliste_refreshBTN = New System.Windows.Forms.Button()
        Me.DruckerwählenGB = New System.Windows.Forms.GroupBox()
        Me.StandarddruckerRB = New System.Windows.Forms.RadioButton()
        Me.manuellDruckerRB = New System.Windows.Forms.RadioButton()
        Me.DruckenMeldungenBox = New System.Windows.Forms.GroupBox()
        Me.Sonstigesdrucken_CB = New System.Windows.Forms.CheckBox()
        Me.Einsatzdrucken_CB = New System.Windows.Forms.CheckBox()
        Me.Atemschutzdrucken_CB = New System.Windows.Forms.CheckBox()
        Me.Standortdrucken_CB = New System.Windows.Forms.CheckBox()
        Me.stärkedrucken_CB = New System.Windows.Forms.CheckBox()
        Me.Statusdrucken_CB = New System.Windows.Forms.CheckBox()
        Me.Downloads = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Im_ExportDL_BTN = New System.Windows.Forms.Button()
        Me.Taktische_Zeichen_GB = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Taktische_Zeichen_BTN = New System.Windows.Forms.Button()
        Me.Rettungskartegb = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.RettungskarteDL_BTN = New System.Windows.Forms.Button()
        Me.Datenbank = New System.Windows.Forms.TabPage()
        Me.DB_Datenbankimport_Übersicht_PNL = New System.Windows.Forms.Panel()
        Me.DB_in_export_DGV = New System.Windows.Forms.DataGridView()
        Me.DB_Import_Export_info_LBL = New System.Windows.Forms.Label()
        Me.DB_INport_export_Bearbeitung2_PNL = New System.Windows.Forms.Panel()
        Me.DB_im_export_abbruch_BTN = New System.Windows.Forms.Button()
        Me.DB_Import_in_DB_speichern_BTN = New System.Windows.Forms.Button()
        Me.DB_Import_Löschen_BTN = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.DB_Tauschplattform_LL = New System.Windows.Forms.LinkLabel()
        Me.DB_Tabelle_export_GB = New System.Windows.Forms.GroupBox()
        Me.DB_Tabelle_exportieren_Datei_LBL = New System.Windows.Forms.Label()
        Me.DB_export_BTN = New System.Windows.Forms.Button()
        Me.DB_Tabelle_exportieren_BTN = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.DB_exportieren_CB = New System.Windows.Forms.ComboBox()
        Me.DB_Tabelle_import_GB = New System.Windows.Forms.GroupBox()
        Me.DB_Tabelle_löschen_BTN = New System.Windows.Forms.Button()
        Me.Datenbank_import_Backup_CB = New System.Windows.Forms.CheckBox()
        Me.DB_Import_Einträge_Anzahl_LBL = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.DB_Tabelle_importieren_Datei_LBL = New System.Windows.Forms.Label()
        Me.DB_importieren_CB = New System.Windows.Forms.ComboBox()
        Me.DB_Tabelle_importieren_BTN = New System.Windows.Forms.Button()
        Me.DB_import_BTN = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.DB_Tabelle_importieren_überschreiben_RB = New System.Windows.Forms.RadioButton()
        Me.DB_Tabelle_importieren_hinzufügen_RB = New System.Windows.Forms.RadioButton()
        Me.DB_exportieren_RB = New System.Windows.Forms.RadioButton()
        Me.DB_importieren_RB = New System.Windows.Forms.RadioButton()
        Me.Benutzersystem = New System.Windows.Forms.TabPage()
        Me.Mehrbenutzer_Datenbank_GB = New System.Windows.Forms.GroupBox()
        Me.Mehrbenutzer_Pfad_DB_RTB = New System.Windows.Forms.RichTextBox()
        Me.Mehrbenutzer_Pfad_leeren_BTN = New System.Windows.Forms.Button()
        Me.mehrbenutzer_DB_BTN = New System.Windows.Forms.Button()
        Me.Mehrbenutzer_Pfad_LBL = New System.Windows.Forms.Label()
        Me.Einzelbenutzer_Datenbank_GB = New System.Windows.Forms.GroupBox()
        Me.Einzelbenutzer_Pfad_DB_RTB = New System.Windows.Forms.RichTextBox()
        Me.Einzelbenutzer_Pfad_leeren_BTN = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.einzelbenutzer_DB_BTN = New System.Windows.Forms.Button()
        Me.Benutersystem_CB = New System.Windows.Forms.ComboBox()
        Me.Mehrbenutzer_GB = New System.Windows.Forms.GroupBox()
        Me.Anwender_RB = New System.Windows.Forms.RadioButton()
        Me.Server_RB = New System.Windows.Forms.RadioButton()
        Me.IP_LBL = New System.Windows.Forms.Label()
        Me.IP_TXT = New System.Windows.Forms.TextBox()
        Me.Benutzersystem_LBL = New System.Windows.Forms.Label()
        Me.Backup = New System.Windows.Forms.TabPage()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Backup_löschen_GB = New System.Windows.Forms.GroupBox()
        Me.Backup_löschen_BTN = New System.Windows.Forms.Button()
        Me.Alle_Backup_löschen_BTN = New System.Windows.Forms.Button()
        Me.Local_LBL = New System.Windows.Forms.Label()
        Me.Backup_interval_TXT = New System.Windows.Forms.TextBox()
        Me.Computer_GB = New System.Windows.Forms.GroupBox()
        Me.Zielpfad_LBL = New System.Windows.Forms.Label()
        Me.Computerpfad_TXT = New System.Windows.Forms.TextBox()
        Me.Computer_pfad_Browse_BTN = New System.Windows.Forms.Button()
        Me.Backup_deaktiviert_RB = New System.Windows.Forms.RadioButton()
        Me.Backup_interval_LBL = New System.Windows.Forms.Label()
        Me.Backup_übersicht_LBL = New System.Windows.Forms.Label()
        Me.Backup_Übersicht_neu_laden_BTN = New System.Windows.Forms.Button()
        Me.Backup_übersicht_LV = New System.Windows.Forms.ListView()
        Me.Backup_wiederherstellen_BTN = New System.Windows.Forms.Button()
        Me.Backupjetzt_BTN = New System.Windows.Forms.Button()
        Me.Local_RB = New System.Windows.Forms.RadioButton()
        Me.Computer_RB = New System.Windows.Forms.RadioButton()
        Me.Backup_verwenden_CB = New System.Windows.Forms.CheckBox()
        Me.Adminlog = New System.Windows.Forms.TabPage()
        Me.Adminlog_allelöschen_BTN = New System.Windows.Forms.Button()
        Me.Adminlog_zahl_LBL = New System.Windows.Forms.Label()
        Me.Adminlog_DGV = New System.Windows.Forms.DataGridView()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Stichworte = New System.Windows.Forms.TabPage()
        Me.Alarmstichworte_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alarmstichwort_Bearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.Alarmstichworte_CB = New System.Windows.Forms.ComboBox()
        Me.Alarmstichworte_variabel_BTN = New System.Windows.Forms.Button()
        Me.Alarmstichworte_Abbrechen_BTN = New System.Windows.Forms.Button()
        Me.Alarmstwstring = New System.Windows.Forms.MenuStrip()
        Me.Alarmstichworte_Menü = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmstichworte_ALLEEinträgeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.abgeschlossene_Einsätze = New System.Windows.Forms.TabPage()
        Me.Einsatzliste_DGV = New System.Windows.Forms.DataGridView()
        Me.Einsatz_Abgeschlossen_Einsatzöffnen_BTN = New System.Windows.Forms.Button()
        Me.Einsatz_abgeschlossen_aktuell_LBL = New System.Windows.Forms.Label()
        Me.Einsatz_abgeschlossen_var_BTN = New System.Windows.Forms.Button()
        Me.r = New System.Windows.Forms.GroupBox()
        Me.abgeschlossene_Einsätze_RB = New System.Windows.Forms.RadioButton()
        Me.offene_Einsätze_RB = New System.Windows.Forms.RadioButton()
        Me.Informationen = New System.Windows.Forms.TabPage()
        Me.überprüfen_BTN = New System.Windows.Forms.Button()
        Me.EinstellungenGroupBox = New System.Windows.Forms.GroupBox()
        Me.Seriennummer_entfernen_BTN = New System.Windows.Forms.Button()
        Me.ProgrammGB = New System.Windows.Forms.GroupBox()
        Me.Backup_GB = New System.Windows.Forms.GroupBox()
        Me.Backup_PG = New System.Windows.Forms.PictureBox()
        Me.Backup_LBL = New System.Windows.Forms.Label()
        Me.FMSGB = New System.Windows.Forms.GroupBox()
        Me.FMS_PB = New System.Windows.Forms.PictureBox()
        Me.FMSLBL = New System.Windows.Forms.Label()
        Me.DruckenGB = New System.Windows.Forms.GroupBox()
        Me.Sonstige_PB = New System.Windows.Forms.PictureBox()
        Me.Einsatz_PB = New System.Windows.Forms.PictureBox()
        Me.ASÜ_PB = New System.Windows.Forms.PictureBox()
        Me.Sonstigemeldungen_LBL = New System.Windows.Forms.Label()
        Me.Einsatzmeldungen_LBL = New System.Windows.Forms.Label()
        Me.ASÜmeldungen_LBL = New System.Windows.Forms.Label()
        Me.Standort_PB = New System.Windows.Forms.PictureBox()
        Me.Stärke_PB = New System.Windows.Forms.PictureBox()
        Me.Status_PB = New System.Windows.Forms.PictureBox()
        Me.StandortmeldungenLBL = New System.Windows.Forms.Label()
        Me.StärkemeldungenLBL = New System.Windows.Forms.Label()
        Me.StatusmeldungenLBL = New System.Windows.Forms.Label()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.MANVGB = New System.Windows.Forms.GroupBox()
        Me.MANV_PB = New System.Windows.Forms.PictureBox()
        Me.MANVLBL = New System.Windows.Forms.Label()
        Me.PasswörterGB = New System.Windows.Forms.GroupBox()
        Me.EMail_PB = New System.Windows.Forms.PictureBox()
        Me.EMAIlLBL = New System.Windows.Forms.Label()
        Me.ELPW_PB = New System.Windows.Forms.PictureBox()
        Me.KonfigPW_PB = New System.Windows.Forms.PictureBox()
        Me.ELPWLBL = New System.Windows.Forms.Label()
        Me.KonfigPWLBL = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Lagekarte_GB = New System.Windows.Forms.GroupBox()
        Me.Lagekarte_PB = New System.Windows.Forms.PictureBox()
        Me.GooglemapLBL = New System.Windows.Forms.Label()
        Me.EinsätzeGB = New System.Windows.Forms.GroupBox()
        Me.Fahrzeuge_gruppieren_PB = New System.Windows.Forms.PictureBox()
        Me.Fahrzeuge_gruppieren_LBL = New System.Windows.Forms.Label()
        Me.Stadtfilter_PB = New System.Windows.Forms.PictureBox()
        Me.Stadtfilter_LBL = New System.Windows.Forms.Label()
        Me.Gefahrstoffdatenbank_PB = New System.Windows.Forms.PictureBox()
        Me.GefahrstoffdatenbankLBL = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabControlKonfig = New System.Windows.Forms.TabControl()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BOSTyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Helfer_BOS_Typ_CB = New System.Windows.Forms.ComboBox()
        Me.Koordinaten_GB = New System.Windows.Forms.GroupBox()
        Me.Lagekarte_Lng_TXT = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Lagekarte_Lat_TXT = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Koordinate_Lagekarte_CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Lagekarte_Auf_Koordinate_warten_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.AusOrtStraßeÜbernehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Hunde_drucken_CB = New System.Windows.Forms.CheckBox()
        Me.Hunde = New System.Windows.Forms.TabPage()
        Me.Hunde_TSM = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Hunde_Neu_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Hunde_Ändern_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Hunde_Löschen_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Hunde_Allelöschen_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Hundebearbeiten_PNL = New System.Windows.Forms.Panel()
        Me.Hund_Teamname_TXT = New System.Windows.Forms.TextBox()
        Me.Hund_Hundeführer_CB = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Hund_Hundename_TXT = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Hunde_abbrechen_BTN = New System.Windows.Forms.Button()
        Me.Hunde_var_BTN = New System.Windows.Forms.Button()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Hunde_DGV = New System.Windows.Forms.DataGridView()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.HundeTeams_Zahl_LBL = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Hunde_PB = New System.Windows.Forms.PictureBox()
        Me.Hundemeldungen_LBL = New System.Windows.Forms.Label()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Straßenverzeichnis_DGV = New System.Windows.Forms.DataGridView()
        Me.Straßenbearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.Ort_CB = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Straße_CB = New System.Windows.Forms.ComboBox()
        Me.Straße_abbrechen_BTN = New System.Windows.Forms.Button()
        Me.Straße_var_BTN = New System.Windows.Forms.Button()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ortsteil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ortsteil_CB = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Adminlog_Bearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Information = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wecker_CB = New System.Windows.Forms.CheckBox()
        Me.Taucher_CB = New System.Windows.Forms.CheckBox()
        Me.Taucher_drucken_CB = New System.Windows.Forms.CheckBox()
        Me.Statusfarben = New System.Windows.Forms.TabPage()
        Me.Status0_LBL = New System.Windows.Forms.Label()
        Me.Status9_LBL = New System.Windows.Forms.Label()
        Me.Status8_LBL = New System.Windows.Forms.Label()
        Me.Status7_LBL = New System.Windows.Forms.Label()
        Me.Status6_LBL = New System.Windows.Forms.Label()
        Me.Status5_LBL = New System.Windows.Forms.Label()
        Me.Status4_LBL = New System.Windows.Forms.Label()
        Me.Status3_LBL = New System.Windows.Forms.Label()
        Me.Status2_LBL = New System.Windows.Forms.Label()
        Me.Status1_LBL = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Statusfarben_CD = New System.Windows.Forms.ColorDialog()
        Me.Statusfarben_Standardeinstellungen_wiederherstellen_BTN = New System.Windows.Forms.Button()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Statusfarben_Nacht_PNL = New System.Windows.Forms.Panel()
        Me.Status0_Nacht_LBL = New System.Windows.Forms.Label()
        Me.Status5_Nacht_LBL = New System.Windows.Forms.Label()
        Me.Status9_Nacht_LBL = New System.Windows.Forms.Label()
        Me.Status1_Nacht_LBL = New System.Windows.Forms.Label()
        Me.Status8_Nacht_LBL = New System.Windows.Forms.Label()
        Me.Status2_Nacht_LBL = New System.Windows.Forms.Label()
        Me.Status7_Nacht_LBL = New System.Windows.Forms.Label()
        Me.Status3_Nacht_LBL = New System.Windows.Forms.Label()
        Me.Status6_Nacht_LBL = New System.Windows.Forms.Label()
        Me.Status4_Nacht_LBL = New System.Windows.Forms.Label()
        Me.Statusfarben_Tag_PNL = New System.Windows.Forms.Panel()
        Me.Status0_Tag_LBL = New System.Windows.Forms.Label()
        Me.Status5_Tag_LBL = New System.Windows.Forms.Label()
        Me.Status9_Tag_LBL = New System.Windows.Forms.Label()
        Me.Status1_Tag_LBL = New System.Windows.Forms.Label()
        Me.Status8_Tag_LBL = New System.Windows.Forms.Label()
        Me.Status2_Tag_LBL = New System.Windows.Forms.Label()
        Me.Status7_Tag_LBL = New System.Windows.Forms.Label()
        Me.Status3_Tag_LBL = New System.Windows.Forms.Label()
        Me.Status6_Tag_LBL = New System.Windows.Forms.Label()
        Me.Status4_Tag_LBL = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.FMS_Auswerten_CB = New System.Windows.Forms.ComboBox()
        Me.Typ_Besatzungen = New System.Windows.Forms.TabPage()
        Me.Besatzung_DGV = New System.Windows.Forms.DataGridView()
        Me.Besatzung_Bearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.Besatzung_abbruch_BTN = New System.Windows.Forms.Button()
        Me.Besatzung_Var_BTN = New System.Windows.Forms.Button()
        Me.Besatzung_TSMI = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Besatzung_Neu_STMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Besatzung_Ändern_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Besatzung_Löschen_STMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Besatzung_ALLE_Löschen_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Besatzung_Typ_cb = New System.Windows.Forms.ComboBox()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Typ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stärke_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stärke_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stärke3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stärke4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Besatzung4_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Besatzung3_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Besatzung2_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Besatzung1_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Hunde_GPS_PNL = New System.Windows.Forms.Panel()
        Me.Hunde_Clist = New System.Windows.Forms.CheckedListBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.GB_Updates = New System.Windows.Forms.GroupBox()
        Me.CBX_Beta_Updates_laden = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Sanitätswachdienst_CB = New System.Windows.Forms.CheckBox()
        Me.gültig_Bis_LBL = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Datum_Überprüfen_BTN = New System.Windows.Forms.Button()
        Me.Testzugang_LBL = New System.Windows.Forms.LinkLabel()
        Me.Statistik_Objekte_DGV = New System.Windows.Forms.DataGridView()
        Me.Statistik_Straßen_DGV = New System.Windows.Forms.DataGridView()
        Me.Statistik_Hydranten_DGV = New System.Windows.Forms.DataGridView()
        Me.Statistik_Telefonnummern_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Anzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Arbeitsdiagnosen = New System.Windows.Forms.TabPage()
        Me.Arbeitsdiagnosen_bearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.Arbeitsdiagnose_CB = New System.Windows.Forms.ComboBox()
        Me.Arbeitsdiagnosen_Abbrechen_BTN = New System.Windows.Forms.Button()
        Me.Arbeitsdiagnosen_var_BTN = New System.Windows.Forms.Button()
        Me.Arbeitsdiagnose = New System.Windows.Forms.Label()
        Me.Arbeitsdiagnosen_DGV = New System.Windows.Forms.DataGridView()
        Me.Arbeitsdiagnosen_TSM = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Arbeitsdiagnosen_NEU_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Arbeitsdiagnosen_Ändern_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Arbeitsdiagnosen_Löschen_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Arbeitsdiagnosen_ALLE_Löschen_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Verbrauch_Modul_Zuordnung_GB = New System.Windows.Forms.GroupBox()
        Me.Verbrauch_Betroffene_CB = New System.Windows.Forms.CheckBox()
        Me.Verbrauch_Patienten_CB = New System.Windows.Forms.CheckBox()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Einheit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Patienten = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Betroffene = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TV_Takt_Zeichen = New System.Windows.Forms.TreeView()
        Me.Lagekarte_Ordner_LBL = New System.Windows.Forms.Label()
        Me.Ansprechpartner_PNL = New System.Windows.Forms.Panel()
        Me.cboAnrede = New System.Windows.Forms.ComboBox()
        Me.lblAnrede = New System.Windows.Forms.Label()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.lblEMail = New System.Windows.Forms.Label()
        Me.txtNachname = New System.Windows.Forms.TextBox()
        Me.lblNachname = New System.Windows.Forms.Label()
        Me.txtVorname = New System.Windows.Forms.TextBox()
        Me.lblVorname = New System.Windows.Forms.Label()
        Me.Kontaktperson_ändern_BTN = New System.Windows.Forms.Button()
        Me.Eula_CB = New System.Windows.Forms.CheckBox()
        Me.EULA_LL = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Programm_Einstellungen_PNL = New System.Windows.Forms.Panel()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Funktion_bearbeiten_PNL = New System.Windows.Forms.Panel()
        Me.Version_LBL = New System.Windows.Forms.Label()
        Me.Orga_LBL = New System.Windows.Forms.Label()
        Me.Statistik_PNL = New System.Windows.Forms.Panel()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Programminformationen_PNL = New System.Windows.Forms.Panel()
        Me.Kontaktperson_GB = New System.Windows.Forms.GroupBox()
        Me.Nutzermeinung = New System.Windows.Forms.TabPage()
        Me.Nutzermeinung_CB = New System.Windows.Forms.CheckBox()
        Me.Nutzermeinung_senden_BTN = New System.Windows.Forms.Button()
        Me.Nutzermeinug_RTB = New System.Windows.Forms.RichTextBox()
        Me.Nutzermeinung_PNL = New System.Windows.Forms.Panel()
        Me.Datenschutz_lbl = New System.Windows.Forms.LinkLabel()
        Me.Datenschutz_CB = New System.Windows.Forms.CheckBox()
        Me.Nutzermeinung_Löschen_BTN = New System.Windows.Forms.Button()
        Me.Schnittstellen_RTB = New System.Windows.Forms.TabPage()
        Me.Lizenzinfo_BTN = New System.Windows.Forms.Button()
        Me.Onlineshop_LL = New System.Windows.Forms.LinkLabel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lizenz_LBL = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Alarmweg_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alarmweg_Drittanbieter_CB = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Alarmweg_API_Schlüssel_TXT = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.LabelOrganisationsID = New System.Windows.Forms.Label()
        Me.Alarmweg_OrganisationsID_TXT = New System.Windows.Forms.TextBox()
        Me.Alarmweg_Bezeichnung_TXT = New System.Windows.Forms.TextBox()
        Me.Alarmadresse_Ausloesen_LBL = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Alarmadresse_Bezeichnung_TXT = New System.Windows.Forms.TextBox()
        Me.Alarmweg_LBL = New System.Windows.Forms.Label()
        Me.Alarmadresse_Alarmweg_CB = New System.Windows.Forms.ComboBox()
        Me.LabelAusloesen = New System.Windows.Forms.Label()
        Me.Alarmadresse_Ausloesung_TXT = New System.Windows.Forms.TextBox()
        Me.Alarmwege_PNL = New System.Windows.Forms.Panel()
        Me.Alarmwege_TSM = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmwege_TSM_Neu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmwege_TSM_aendern = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmwege_TSM_loeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmweg_abbruch_BTN = New System.Windows.Forms.Button()
        Me.Alarmweg_speichern_BTN = New System.Windows.Forms.Button()
        Me.Alarmadressen_PNL = New System.Windows.Forms.Panel()
        Me.Alarmadresse_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alarmadressen_TSM = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmadressen_TSM_NEU = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmadressen_TSM_AENDERN = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmadressen_TSM_LOESCHEN = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmadressen_abbruch_BTN = New System.Windows.Forms.Button()
        Me.Alarmadressen_speichern_BTN = New System.Windows.Forms.Button()
        Me.Alarmadressen_Einsatzleitung_CB = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Alarmberechtigung_CB = New System.Windows.Forms.ComboBox()
        Me.Alarmadresse_loeschen_DGV = New System.Windows.Forms.DataGridView()
        Me.Art = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vereinsmitgliedschaft_LBL = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BTNDownloadCSVVorlage = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Alarmweg_Alarmtext_TXT = New System.Windows.Forms.TextBox()
        Me.AlarmAbfrage_CB = New System.Windows.Forms.CheckBox()
        Me.Alarmadressen_AlarmUebernahme_CB = New System.Windows.Forms.CheckBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Lagekarte_Kartenmaterial_CB = New System.Windows.Forms.ComboBox()
        Me.Alarmweg_Alarmtexteditor_BTN = New System.Windows.Forms.Button()
        Me.Koordinate_Hydranten_CMS.SuspendLayout()
        Me.Verbauch_TSM.SuspendLayout()
        Me.alarmierungsübersichtString.SuspendLayout()
        Me.StraßenverzeichnisString.SuspendLayout()
        Me.HydrantenübersichtString.SuspendLayout()
        Me.Helfer_TSM.SuspendLayout()
        Me.Funktion_TSM.SuspendLayout()
        Me.Alarmstwstring.SuspendLayout()
        Me.Koordinate_Lagekarte_CMS.SuspendLayout()
        Me.Hunde_TSM.SuspendLayout()
        Me.Besatzung_TSMI.SuspendLayout()
        Me.Arbeitsdiagnosen_TSM.SuspendLayout()
        Me.Alarmwege_TSM.SuspendLayout()
        Me.Alarmadressen_TSM.SuspendLayout()
        Me.TabControlKonfig.SuspendLayout()
        Me.Informationen.SuspendLayout()
        Me.Programminformationen_PNL.SuspendLayout()
        Me.GB_Updates.SuspendLayout()
        Me.Kontaktperson_GB.SuspendLayout()
        Me.Ansprechpartner_PNL.SuspendLayout()
        Me.EinstellungenGroupBox.SuspendLayout()
        Me.Programm_Einstellungen_PNL.SuspendLayout()
        Me.ProgrammGB.SuspendLayout()
        Me.PasswörterGB.SuspendLayout()
        Me.EinsätzeGB.SuspendLayout()
        Me.DruckenGB.SuspendLayout()
        Me.Lagekarte_GB.SuspendLayout()
        Me.MANVGB.SuspendLayout()
        Me.FMSGB.SuspendLayout()
        Me.Backup_GB.SuspendLayout()
        Me.Passwörter.SuspendLayout()
        Me.PWBox.SuspendLayout()
        Me.Kontaktdatenbox.SuspendLayout()
        Me.Menü.SuspendLayout()
        Me.Modulverwaltung_GB.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Einsätze.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Fahrzeuge_gruppieren_GB.SuspendLayout()
        Me.SucheGB.SuspendLayout()
        Me.DurchsagenGB.SuspendLayout()
        Me.GefahrstoffdatenbankGB.SuspendLayout()
        Me.ChecklistBox.SuspendLayout()
        Me.Drucken.SuspendLayout()
        Me.DruckerwählenGB.SuspendLayout()
        Me.SDT_Drucker_GB.SuspendLayout()
        Me.DruckenMeldungenBox.SuspendLayout()
        Me.Lagekarte.SuspendLayout()
        Me.GoogleMapsGB.SuspendLayout()
        Me.Koordinaten_GB.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.FMS.SuspendLayout()
        Me.VerbindungsoptionGB.SuspendLayout()
        Me.FMS_Suche_GB.SuspendLayout()
        Me.FMSKonfigGB.SuspendLayout()
        Me.FunkrufnameGB.SuspendLayout()
        Me.BOSKennungGB.SuspendLayout()
        Me.LandeskennungGB.SuspendLayout()
        Me.OrtskennungGB.SuspendLayout()
        Me.FahrzeugkennungGB.SuspendLayout()
        Me.Statusfarben.SuspendLayout()
        Me.Statusfarben_Tag_PNL.SuspendLayout()
        Me.Statusfarben_Nacht_PNL.SuspendLayout()
        Me.MANV.SuspendLayout()
        Me.ManVbox.SuspendLayout()
        Me.Benutzersystem.SuspendLayout()
        Me.Mehrbenutzer_GB.SuspendLayout()
        Me.Einzelbenutzer_Datenbank_GB.SuspendLayout()
        Me.Mehrbenutzer_Datenbank_GB.SuspendLayout()
        Me.Backup.SuspendLayout()
        Me.Computer_GB.SuspendLayout()
        Me.Backup_löschen_GB.SuspendLayout()
        Me.Logfile.SuspendLayout()
        Me.FehlerlogGB.SuspendLayout()
        Me.ServerlogGB.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Adminlog.SuspendLayout()
        Me.Adminlog_Bearbeitung_PNL.SuspendLayout()
        Me.Statistik.SuspendLayout()
        Me.Statistik_PNL.SuspendLayout()
        Me.Statistik_Fahrzeuge_GB.SuspendLayout()
        Me.Statistik_nicht_zugeordnet_PNL.SuspendLayout()
        Me.Statistik_Datenbank_GB.SuspendLayout()
        Me.Statistik_Disponenten_GB.SuspendLayout()
        Me.Statsitik_Einsatz_GB.SuspendLayout()
        Me.Statistik_Alarmstichworte_GB.SuspendLayout()
        Me.Statistik_Helfer_GB.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Statistik_FunkschlüsselRD_GB.SuspendLayout()
        Me.Statistik_Durchsagen_GB.SuspendLayout()
        Me.Statistik_Rettungskarten_GB.SuspendLayout()
        Me.Statistik_Ton_Alarmierung_GB.SuspendLayout()
        Me.Statistik_Straßenverzeichnis_GB.SuspendLayout()
        Me.Statistik_Telefonbuch_GB.SuspendLayout()
        Me.Statistik_Hydranten_GB.SuspendLayout()
        Me.Statistik_Objekte_GB.SuspendLayout()
        Me.Stichworte.SuspendLayout()
        Me.Alarmstichwort_Bearbeitung_PNL.SuspendLayout()
        Me.Straßenverzeichnis_TC.SuspendLayout()
        Me.Straßenbearbeitung_PNL.SuspendLayout()
        Me.Hydrantenübersicht.SuspendLayout()
        Me.Hydrantenübersicht_Bearbeitung_PNL.SuspendLayout()
        Me.Helfer.SuspendLayout()
        Me.Helfer_bearbeitung_PNL.SuspendLayout()
        Me.Hunde.SuspendLayout()
        Me.Hundebearbeiten_PNL.SuspendLayout()
        Me.Hunde_GPS_PNL.SuspendLayout()
        Me.Funktionen.SuspendLayout()
        Me.Funktion_bearbeiten_PNL.SuspendLayout()
        Me.Verbrauch.SuspendLayout()
        Me.Verbrauch_bearbeitung_PNL.SuspendLayout()
        Me.Verbrauch_Modul_Zuordnung_GB.SuspendLayout()
        Me.Typ_Besatzungen.SuspendLayout()
        Me.Besatzung_Bearbeitung_PNL.SuspendLayout()
        Me.Arbeitsdiagnosen.SuspendLayout()
        Me.Arbeitsdiagnosen_bearbeitung_PNL.SuspendLayout()
        Me.abgeschlossene_Einsätze.SuspendLayout()
        Me.r.SuspendLayout()
        Me.Datenbank.SuspendLayout()
        Me.DB_Datenbankimport_Übersicht_PNL.SuspendLayout()
        Me.DB_INport_export_Bearbeitung2_PNL.SuspendLayout()
        Me.DB_Tabelle_import_GB.SuspendLayout()
        Me.DB_Tabelle_export_GB.SuspendLayout()
        Me.Downloads.SuspendLayout()
        Me.Rettungskartegb.SuspendLayout()
        Me.Taktische_Zeichen_GB.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.Schnittstellen_RTB.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Alarmwege_PNL.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Alarmadressen_PNL.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Nutzermeinung.SuspendLayout()
        Me.Nutzermeinung_PNL.SuspendLayout()
        Me.ton_Alarmierung.SuspendLayout()
        Me.alarm_ansicht_GB.SuspendLayout()
        Me.Funkstille_GB.SuspendLayout()
        Me.Berechtigungen_GB.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Unwetterwarnung.SuspendLayout()
        Me.UnwetterPN.SuspendLayout()
        Me.Internet.SuspendLayout()
        Me.unteresPNL.SuspendLayout()
        CType(Me.Verbrauch_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hydranten_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Helfer_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Funktion_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DB_in_export_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adminlog_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alarmstichworte_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Einsatzliste_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Backup_PG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FMS_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sonstige_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Einsatz_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ASÜ_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Standort_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Stärke_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Status_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MANV_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EMail_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ELPW_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KonfigPW_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lagekarte_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fahrzeuge_gruppieren_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Stadtfilter_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gefahrstoffdatenbank_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hunde_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hunde_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Straßenverzeichnis_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Besatzung_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Statistik_Objekte_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Statistik_Straßen_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Statistik_Hydranten_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Statistik_Telefonnummern_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Arbeitsdiagnosen_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alarmweg_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alarmadresse_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alarmadresse_loeschen_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControlKonfig
        '
        Me.TabControlKonfig.Controls.Add(Me.Informationen)
        Me.TabControlKonfig.Controls.Add(Me.Passwörter)
        Me.TabControlKonfig.Controls.Add(Me.Menü)
        Me.TabControlKonfig.Controls.Add(Me.Einsätze)
        Me.TabControlKonfig.Controls.Add(Me.Drucken)
        Me.TabControlKonfig.Controls.Add(Me.Lagekarte)
        Me.TabControlKonfig.Controls.Add(Me.FMS)
        Me.TabControlKonfig.Controls.Add(Me.Statusfarben)
        Me.TabControlKonfig.Controls.Add(Me.MANV)
        Me.TabControlKonfig.Controls.Add(Me.Benutzersystem)
        Me.TabControlKonfig.Controls.Add(Me.Backup)
        Me.TabControlKonfig.Controls.Add(Me.Logfile)
        Me.TabControlKonfig.Controls.Add(Me.Adminlog)
        Me.TabControlKonfig.Controls.Add(Me.Statistik)
        Me.TabControlKonfig.Controls.Add(Me.Stichworte)
        Me.TabControlKonfig.Controls.Add(Me.Straßenverzeichnis_TC)
        Me.TabControlKonfig.Controls.Add(Me.Hydrantenübersicht)
        Me.TabControlKonfig.Controls.Add(Me.Helfer)
        Me.TabControlKonfig.Controls.Add(Me.Hunde)
        Me.TabControlKonfig.Controls.Add(Me.Funktionen)
        Me.TabControlKonfig.Controls.Add(Me.Verbrauch)
        Me.TabControlKonfig.Controls.Add(Me.Typ_Besatzungen)
        Me.TabControlKonfig.Controls.Add(Me.Arbeitsdiagnosen)
        Me.TabControlKonfig.Controls.Add(Me.abgeschlossene_Einsätze)
        Me.TabControlKonfig.Controls.Add(Me.Datenbank)
        Me.TabControlKonfig.Controls.Add(Me.Downloads)
        Me.TabControlKonfig.Controls.Add(Me.Schnittstellen_RTB)
        Me.TabControlKonfig.Controls.Add(Me.Nutzermeinung)
        Me.TabControlKonfig.Controls.Add(Me.ton_Alarmierung)
        Me.TabControlKonfig.Controls.Add(Me.Unwetterwarnung)
        Me.TabControlKonfig.Controls.Add(Me.Internet)
        Me.TabControlKonfig.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControlKonfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlKonfig.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControlKonfig.ItemSize = New System.Drawing.Size(25, 150)
        Me.TabControlKonfig.Location = New System.Drawing.Point(0, 0)
        Me.TabControlKonfig.Multiline = True
        Me.TabControlKonfig.Name = "TabControlKonfig"
        Me.TabControlKonfig.SelectedIndex = 0
        Me.TabControlKonfig.Size = New System.Drawing.Size(1100, 695)
        Me.TabControlKonfig.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControlKonfig.TabIndex = 0
        '
        'Informationen
        '
        Me.Informationen.AutoScroll = True
        Me.Informationen.Controls.Add(Me.Programminformationen_PNL)
        Me.Informationen.Controls.Add(Me.Kontaktperson_GB)
        Me.Informationen.Controls.Add(Me.EinstellungenGroupBox)
        Me.Informationen.Location = New System.Drawing.Point(154, 4)
        Me.Informationen.Name = "Informationen"
        Me.Informationen.Padding = New System.Windows.Forms.Padding(3)
        Me.Informationen.Size = New System.Drawing.Size(942, 687)
        Me.Informationen.TabIndex = 0
        Me.Informationen.Text = "Informationen"
        Me.Informationen.UseVisualStyleBackColor = True
        '
        'Programminformationen_PNL
        '
        Me.Programminformationen_PNL.Controls.Add(Me.Orga_LBL)
        Me.Programminformationen_PNL.Controls.Add(Me.Version_LBL)
        Me.Programminformationen_PNL.Controls.Add(Me.Label30)
        Me.Programminformationen_PNL.Controls.Add(Me.lizenz_LBL)
        Me.Programminformationen_PNL.Controls.Add(Me.Label1)
        Me.Programminformationen_PNL.Controls.Add(Me.Vereinsmitgliedschaft_LBL)
        Me.Programminformationen_PNL.Controls.Add(Me.Lizenzinfo_BTN)
        Me.Programminformationen_PNL.Controls.Add(Me.Onlineshop_LL)
        Me.Programminformationen_PNL.Controls.Add(Me.Seriennummer_entfernen_BTN)
        Me.Programminformationen_PNL.Controls.Add(Me.GB_Updates)
        Me.Programminformationen_PNL.Location = New System.Drawing.Point(10, 10)
        Me.Programminformationen_PNL.Name = "Programminformationen_PNL"
        Me.Programminformationen_PNL.Size = New System.Drawing.Size(379, 228)
        Me.Programminformationen_PNL.TabIndex = 0
        '
        'Orga_LBL
        '
        Me.Orga_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Orga_LBL.AutoSize = True
        Me.Orga_LBL.Location = New System.Drawing.Point(5, 5)
        Me.Orga_LBL.Name = "Orga_LBL"
        Me.Orga_LBL.Size = New System.Drawing.Size(94, 20)
        Me.Orga_LBL.TabIndex = 0
        Me.Orga_LBL.Text = "Organisation"
        '
        'Version_LBL
        '
        Me.Version_LBL.AutoSize = True
        Me.Version_LBL.Location = New System.Drawing.Point(5, 31)
        Me.Version_LBL.Name = "Version_LBL"
        Me.Version_LBL.Size = New System.Drawing.Size(59, 20)
        Me.Version_LBL.TabIndex = 1
        Me.Version_LBL.Text = "Version"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(5, 57)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 20)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Lizenz-ID:"
        '
        'lizenz_LBL
        '
        Me.lizenz_LBL.Location = New System.Drawing.Point(91, 57)
        Me.lizenz_LBL.Name = "lizenz_LBL"
        Me.lizenz_LBL.Size = New System.Drawing.Size(40, 20)
        Me.lizenz_LBL.TabIndex = 3
        Me.lizenz_LBL.Text = "-"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Mitgliedschaft bis:"
        '
        'Vereinsmitgliedschaft_LBL
        '
        Me.Vereinsmitgliedschaft_LBL.Location = New System.Drawing.Point(154, 83)
        Me.Vereinsmitgliedschaft_LBL.Name = "Vereinsmitgliedschaft_LBL"
        Me.Vereinsmitgliedschaft_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Vereinsmitgliedschaft_LBL.TabIndex = 5
        Me.Vereinsmitgliedschaft_LBL.Text = "-"
        '
        'Lizenzinfo_BTN
        '
        Me.Lizenzinfo_BTN.Location = New System.Drawing.Point(5, 109)
        Me.Lizenzinfo_BTN.Name = "Lizenzinfo_BTN"
        Me.Lizenzinfo_BTN.Size = New System.Drawing.Size(157, 25)
        Me.Lizenzinfo_BTN.TabIndex = 6
        Me.Lizenzinfo_BTN.Text = "Lizenzinformationen"
        Me.Lizenzinfo_BTN.UseVisualStyleBackColor = True
        Me.Lizenzinfo_BTN.Visible = False
        '
        'Onlineshop_LL
        '
        Me.Onlineshop_LL.AutoSize = False
        Me.Onlineshop_LL.Location = New System.Drawing.Point(168, 109)
        Me.Onlineshop_LL.Name = "Onlineshop_LL"
        Me.Onlineshop_LL.Size = New System.Drawing.Size(206, 20)
        Me.Onlineshop_LL.TabIndex = 7
        Me.Onlineshop_LL.Text = "Lizenz erwerben (Onlineshop)"
        '
        'Seriennummer_entfernen_BTN
        '
        Me.Seriennummer_entfernen_BTN.Location = New System.Drawing.Point(5, 140)
        Me.Seriennummer_entfernen_BTN.Name = "Seriennummer_entfernen_BTN"
        Me.Seriennummer_entfernen_BTN.Size = New System.Drawing.Size(178, 25)
        Me.Seriennummer_entfernen_BTN.TabIndex = 8
        Me.Seriennummer_entfernen_BTN.Text = "Seriennummer entfernen"
        Me.Seriennummer_entfernen_BTN.UseVisualStyleBackColor = True
        '
        'GB_Updates
        '
        Me.GB_Updates.Controls.Add(Me.CBX_Beta_Updates_laden)
        Me.GB_Updates.Location = New System.Drawing.Point(5, 171)
        Me.GB_Updates.Name = "GB_Updates"
        Me.GB_Updates.Size = New System.Drawing.Size(176, 52)
        Me.GB_Updates.TabIndex = 9
        Me.GB_Updates.TabStop = False
        Me.GB_Updates.Text = "Updates"
        Me.GB_Updates.Visible = False
        '
        'CBX_Beta_Updates_laden
        '
        Me.CBX_Beta_Updates_laden.Location = New System.Drawing.Point(10, 22)
        Me.CBX_Beta_Updates_laden.Name = "CBX_Beta_Updates_laden"
        Me.CBX_Beta_Updates_laden.Size = New System.Drawing.Size(156, 20)
        Me.CBX_Beta_Updates_laden.TabIndex = 0
        Me.CBX_Beta_Updates_laden.Text = "Beta-Updates laden"
        Me.CBX_Beta_Updates_laden.UseVisualStyleBackColor = True
        '
        'Kontaktperson_GB
        '
        Me.Kontaktperson_GB.Controls.Add(Me.Ansprechpartner_PNL)
        Me.Kontaktperson_GB.Location = New System.Drawing.Point(395, 10)
        Me.Kontaktperson_GB.Name = "Kontaktperson_GB"
        Me.Kontaktperson_GB.Size = New System.Drawing.Size(496, 224)
        Me.Kontaktperson_GB.TabIndex = 1
        Me.Kontaktperson_GB.TabStop = False
        Me.Kontaktperson_GB.Text = "Ansprechpartner"
        '
        'Ansprechpartner_PNL
        '
        Me.Ansprechpartner_PNL.Controls.Add(Me.lblAnrede)
        Me.Ansprechpartner_PNL.Controls.Add(Me.cboAnrede)
        Me.Ansprechpartner_PNL.Controls.Add(Me.lblVorname)
        Me.Ansprechpartner_PNL.Controls.Add(Me.txtVorname)
        Me.Ansprechpartner_PNL.Controls.Add(Me.lblNachname)
        Me.Ansprechpartner_PNL.Controls.Add(Me.txtNachname)
        Me.Ansprechpartner_PNL.Controls.Add(Me.lblEMail)
        Me.Ansprechpartner_PNL.Controls.Add(Me.txtEMail)
        Me.Ansprechpartner_PNL.Controls.Add(Me.Eula_CB)
        Me.Ansprechpartner_PNL.Controls.Add(Me.EULA_LL)
        Me.Ansprechpartner_PNL.Controls.Add(Me.Datenschutz_CB)
        Me.Ansprechpartner_PNL.Controls.Add(Me.Datenschutz_lbl)
        Me.Ansprechpartner_PNL.Controls.Add(Me.Kontaktperson_ändern_BTN)
        Me.Ansprechpartner_PNL.Location = New System.Drawing.Point(10, 22)
        Me.Ansprechpartner_PNL.Name = "Ansprechpartner_PNL"
        Me.Ansprechpartner_PNL.Size = New System.Drawing.Size(476, 192)
        Me.Ansprechpartner_PNL.TabIndex = 0
        '
        'lblAnrede
        '
        Me.lblAnrede.Location = New System.Drawing.Point(5, 5)
        Me.lblAnrede.Name = "lblAnrede"
        Me.lblAnrede.Size = New System.Drawing.Size(59, 20)
        Me.lblAnrede.TabIndex = 0
        Me.lblAnrede.Text = "Anrede:"
        '
        'cboAnrede
        '
        Me.cboAnrede.FormattingEnabled = True
        Me.cboAnrede.Location = New System.Drawing.Point(70, 5)
        Me.cboAnrede.Name = "cboAnrede"
        Me.cboAnrede.Size = New System.Drawing.Size(200, 21)
        Me.cboAnrede.TabIndex = 1
        Me.cboAnrede.Enabled = False
        Me.cboAnrede.Items.AddRange(New Object() {"Herr", "Frau"})
        '
        'lblVorname
        '
        Me.lblVorname.Location = New System.Drawing.Point(5, 32)
        Me.lblVorname.Name = "lblVorname"
        Me.lblVorname.Size = New System.Drawing.Size(66, 20)
        Me.lblVorname.TabIndex = 2
        Me.lblVorname.Text = "Vorname:"
        '
        'txtVorname
        '
        Me.txtVorname.Location = New System.Drawing.Point(77, 32)
        Me.txtVorname.Name = "txtVorname"
        Me.txtVorname.Size = New System.Drawing.Size(200, 20)
        Me.txtVorname.TabIndex = 3
        Me.txtVorname.Enabled = False
        '
        'lblNachname
        '
        Me.lblNachname.Location = New System.Drawing.Point(5, 58)
        Me.lblNachname.Name = "lblNachname"
        Me.lblNachname.Size = New System.Drawing.Size(73, 20)
        Me.lblNachname.TabIndex = 4
        Me.lblNachname.Text = "Nachname:"
        '
        'txtNachname
        '
        Me.txtNachname.Location = New System.Drawing.Point(84, 58)
        Me.txtNachname.Name = "txtNachname"
        Me.txtNachname.Size = New System.Drawing.Size(200, 20)
        Me.txtNachname.TabIndex = 5
        Me.txtNachname.Enabled = False
        '
        'lblEMail
        '
        Me.lblEMail.Location = New System.Drawing.Point(5, 84)
        Me.lblEMail.Name = "lblEMail"
        Me.lblEMail.Size = New System.Drawing.Size(59, 20)
        Me.lblEMail.TabIndex = 6
        Me.lblEMail.Text = "E-Mail:"
        '
        'txtEMail
        '
        Me.txtEMail.Location = New System.Drawing.Point(70, 84)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(200, 20)
        Me.txtEMail.TabIndex = 7
        Me.txtEMail.Enabled = False
        '
        'Eula_CB
        '
        Me.Eula_CB.Location = New System.Drawing.Point(5, 110)
        Me.Eula_CB.Name = "Eula_CB"
        Me.Eula_CB.Size = New System.Drawing.Size(219, 20)
        Me.Eula_CB.TabIndex = 8
        Me.Eula_CB.Text = "EULA gelesen und akzeptiert"
        Me.Eula_CB.UseVisualStyleBackColor = True
        Me.Eula_CB.Enabled = False
        '
        'EULA_LL
        '
        Me.EULA_LL.AutoSize = False
        Me.EULA_LL.Location = New System.Drawing.Point(230, 110)
        Me.EULA_LL.Name = "EULA_LL"
        Me.EULA_LL.Size = New System.Drawing.Size(101, 20)
        Me.EULA_LL.TabIndex = 9
        Me.EULA_LL.Text = "EULA anzeigen"
        '
        'Datenschutz_CB
        '
        Me.Datenschutz_CB.Location = New System.Drawing.Point(5, 136)
        Me.Datenschutz_CB.Name = "Datenschutz_CB"
        Me.Datenschutz_CB.Size = New System.Drawing.Size(247, 20)
        Me.Datenschutz_CB.TabIndex = 10
        Me.Datenschutz_CB.Text = "Datenschutzerklärung akzeptiert"
        Me.Datenschutz_CB.UseVisualStyleBackColor = True
        Me.Datenschutz_CB.Enabled = False
        '
        'Datenschutz_lbl
        '
        Me.Datenschutz_lbl.AutoSize = False
        Me.Datenschutz_lbl.Location = New System.Drawing.Point(258, 136)
        Me.Datenschutz_lbl.Name = "Datenschutz_lbl"
        Me.Datenschutz_lbl.Size = New System.Drawing.Size(213, 20)
        Me.Datenschutz_lbl.TabIndex = 11
        Me.Datenschutz_lbl.Text = "Datenschutzerklärung anzeigen"
        '
        'Kontaktperson_ändern_BTN
        '
        Me.Kontaktperson_ändern_BTN.Location = New System.Drawing.Point(5, 162)
        Me.Kontaktperson_ändern_BTN.Name = "Kontaktperson_ändern_BTN"
        Me.Kontaktperson_ändern_BTN.Size = New System.Drawing.Size(94, 25)
        Me.Kontaktperson_ändern_BTN.TabIndex = 12
        Me.Kontaktperson_ändern_BTN.Text = "bearbeiten"
        Me.Kontaktperson_ändern_BTN.UseVisualStyleBackColor = True
        '
        'EinstellungenGroupBox
        '
        Me.EinstellungenGroupBox.Controls.Add(Me.überprüfen_BTN)
        Me.EinstellungenGroupBox.Controls.Add(Me.Programm_Einstellungen_PNL)
        Me.EinstellungenGroupBox.Location = New System.Drawing.Point(10, 244)
        Me.EinstellungenGroupBox.Name = "EinstellungenGroupBox"
        Me.EinstellungenGroupBox.Size = New System.Drawing.Size(901, 371)
        Me.EinstellungenGroupBox.TabIndex = 2
        Me.EinstellungenGroupBox.TabStop = False
        Me.EinstellungenGroupBox.Text = "Einstellungen"
        '
        'überprüfen_BTN
        '
        Me.überprüfen_BTN.Location = New System.Drawing.Point(10, 22)
        Me.überprüfen_BTN.Name = "überprüfen_BTN"
        Me.überprüfen_BTN.Size = New System.Drawing.Size(192, 25)
        Me.überprüfen_BTN.TabIndex = 0
        Me.überprüfen_BTN.Text = "Einstellungen überprüfen"
        Me.überprüfen_BTN.UseVisualStyleBackColor = True
        '
        'Programm_Einstellungen_PNL
        '
        Me.Programm_Einstellungen_PNL.Controls.Add(Me.ProgrammGB)
        Me.Programm_Einstellungen_PNL.Location = New System.Drawing.Point(10, 53)
        Me.Programm_Einstellungen_PNL.Name = "Programm_Einstellungen_PNL"
        Me.Programm_Einstellungen_PNL.Size = New System.Drawing.Size(881, 308)
        Me.Programm_Einstellungen_PNL.TabIndex = 1
        '
        'ProgrammGB
        '
        Me.ProgrammGB.Controls.Add(Me.PasswörterGB)
        Me.ProgrammGB.Controls.Add(Me.EinsätzeGB)
        Me.ProgrammGB.Controls.Add(Me.DruckenGB)
        Me.ProgrammGB.Controls.Add(Me.Lagekarte_GB)
        Me.ProgrammGB.Controls.Add(Me.MANVGB)
        Me.ProgrammGB.Controls.Add(Me.FMSGB)
        Me.ProgrammGB.Controls.Add(Me.Backup_GB)
        Me.ProgrammGB.Location = New System.Drawing.Point(5, 5)
        Me.ProgrammGB.Name = "ProgrammGB"
        Me.ProgrammGB.Size = New System.Drawing.Size(871, 298)
        Me.ProgrammGB.TabIndex = 0
        Me.ProgrammGB.TabStop = False
        Me.ProgrammGB.Text = "Programmcheck"
        '
        'PasswörterGB
        '
        Me.PasswörterGB.Controls.Add(Me.KonfigPW_PB)
        Me.PasswörterGB.Controls.Add(Me.KonfigPWLBL)
        Me.PasswörterGB.Controls.Add(Me.ELPW_PB)
        Me.PasswörterGB.Controls.Add(Me.ELPWLBL)
        Me.PasswörterGB.Controls.Add(Me.EMail_PB)
        Me.PasswörterGB.Controls.Add(Me.EMAIlLBL)
        Me.PasswörterGB.Controls.Add(Me.ShapeContainer1)
        Me.PasswörterGB.Location = New System.Drawing.Point(10, 22)
        Me.PasswörterGB.Name = "PasswörterGB"
        Me.PasswörterGB.Size = New System.Drawing.Size(280, 104)
        Me.PasswörterGB.TabIndex = 0
        Me.PasswörterGB.TabStop = False
        Me.PasswörterGB.Text = "Passwörter"
        '
        'KonfigPW_PB
        '
        Me.KonfigPW_PB.Location = New System.Drawing.Point(10, 22)
        Me.KonfigPW_PB.Name = "KonfigPW_PB"
        Me.KonfigPW_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.KonfigPW_PB.Size = New System.Drawing.Size(20, 20)
        Me.KonfigPW_PB.TabIndex = 0
        Me.KonfigPW_PB.TabStop = False
        '
        'KonfigPWLBL
        '
        Me.KonfigPWLBL.Location = New System.Drawing.Point(36, 22)
        Me.KonfigPWLBL.Name = "KonfigPWLBL"
        Me.KonfigPWLBL.Size = New System.Drawing.Size(220, 20)
        Me.KonfigPWLBL.TabIndex = 1
        Me.KonfigPWLBL.Text = "Konfigurator-Passwort geändert"
        '
        'ELPW_PB
        '
        Me.ELPW_PB.Location = New System.Drawing.Point(10, 48)
        Me.ELPW_PB.Name = "ELPW_PB"
        Me.ELPW_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ELPW_PB.Size = New System.Drawing.Size(20, 20)
        Me.ELPW_PB.TabIndex = 2
        Me.ELPW_PB.TabStop = False
        '
        'ELPWLBL
        '
        Me.ELPWLBL.Location = New System.Drawing.Point(36, 48)
        Me.ELPWLBL.Name = "ELPWLBL"
        Me.ELPWLBL.Size = New System.Drawing.Size(234, 20)
        Me.ELPWLBL.TabIndex = 3
        Me.ELPWLBL.Text = "Einsatzleitung-Passwort geändert"
        '
        'EMail_PB
        '
        Me.EMail_PB.Location = New System.Drawing.Point(10, 74)
        Me.EMail_PB.Name = "EMail_PB"
        Me.EMail_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EMail_PB.Size = New System.Drawing.Size(20, 20)
        Me.EMail_PB.TabIndex = 4
        Me.EMail_PB.TabStop = False
        '
        'EMAIlLBL
        '
        Me.EMAIlLBL.Location = New System.Drawing.Point(36, 74)
        Me.EMAIlLBL.Name = "EMAIlLBL"
        Me.EMAIlLBL.Size = New System.Drawing.Size(185, 20)
        Me.EMAIlLBL.TabIndex = 5
        Me.EMAIlLBL.Text = "E-Mail-Adresse hinterlegt"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape3})
        Me.ShapeContainer1.Size = New System.Drawing.Size(274, 85)
        Me.ShapeContainer1.TabIndex = 6
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 5
        Me.LineShape2.X2 = 269
        Me.LineShape2.Y1 = 29
        Me.LineShape2.Y2 = 29
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 5
        Me.LineShape3.X2 = 269
        Me.LineShape3.Y1 = 55
        Me.LineShape3.Y2 = 55
        '
        'EinsätzeGB
        '
        Me.EinsätzeGB.Controls.Add(Me.Stadtfilter_PB)
        Me.EinsätzeGB.Controls.Add(Me.Stadtfilter_LBL)
        Me.EinsätzeGB.Controls.Add(Me.Fahrzeuge_gruppieren_PB)
        Me.EinsätzeGB.Controls.Add(Me.Fahrzeuge_gruppieren_LBL)
        Me.EinsätzeGB.Controls.Add(Me.Gefahrstoffdatenbank_PB)
        Me.EinsätzeGB.Controls.Add(Me.GefahrstoffdatenbankLBL)
        Me.EinsätzeGB.Controls.Add(Me.ShapeContainer2)
        Me.EinsätzeGB.Location = New System.Drawing.Point(296, 22)
        Me.EinsätzeGB.Name = "EinsätzeGB"
        Me.EinsätzeGB.Size = New System.Drawing.Size(273, 104)
        Me.EinsätzeGB.TabIndex = 1
        Me.EinsätzeGB.TabStop = False
        Me.EinsätzeGB.Text = "Einsätze"
        '
        'Stadtfilter_PB
        '
        Me.Stadtfilter_PB.Location = New System.Drawing.Point(10, 22)
        Me.Stadtfilter_PB.Name = "Stadtfilter_PB"
        Me.Stadtfilter_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Stadtfilter_PB.Size = New System.Drawing.Size(20, 20)
        Me.Stadtfilter_PB.TabIndex = 0
        Me.Stadtfilter_PB.TabStop = False
        '
        'Stadtfilter_LBL
        '
        Me.Stadtfilter_LBL.Location = New System.Drawing.Point(36, 22)
        Me.Stadtfilter_LBL.Name = "Stadtfilter_LBL"
        Me.Stadtfilter_LBL.Size = New System.Drawing.Size(129, 20)
        Me.Stadtfilter_LBL.TabIndex = 1
        Me.Stadtfilter_LBL.Text = "Stadtfilter aktiv"
        '
        'Fahrzeuge_gruppieren_PB
        '
        Me.Fahrzeuge_gruppieren_PB.Location = New System.Drawing.Point(10, 48)
        Me.Fahrzeuge_gruppieren_PB.Name = "Fahrzeuge_gruppieren_PB"
        Me.Fahrzeuge_gruppieren_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Fahrzeuge_gruppieren_PB.Size = New System.Drawing.Size(20, 20)
        Me.Fahrzeuge_gruppieren_PB.TabIndex = 2
        Me.Fahrzeuge_gruppieren_PB.TabStop = False
        '
        'Fahrzeuge_gruppieren_LBL
        '
        Me.Fahrzeuge_gruppieren_LBL.Location = New System.Drawing.Point(36, 48)
        Me.Fahrzeuge_gruppieren_LBL.Name = "Fahrzeuge_gruppieren_LBL"
        Me.Fahrzeuge_gruppieren_LBL.Size = New System.Drawing.Size(150, 20)
        Me.Fahrzeuge_gruppieren_LBL.TabIndex = 3
        Me.Fahrzeuge_gruppieren_LBL.Text = "Fahrzeuge gruppieren"
        '
        'Gefahrstoffdatenbank_PB
        '
        Me.Gefahrstoffdatenbank_PB.Location = New System.Drawing.Point(10, 74)
        Me.Gefahrstoffdatenbank_PB.Name = "Gefahrstoffdatenbank_PB"
        Me.Gefahrstoffdatenbank_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Gefahrstoffdatenbank_PB.Size = New System.Drawing.Size(20, 20)
        Me.Gefahrstoffdatenbank_PB.TabIndex = 4
        Me.Gefahrstoffdatenbank_PB.TabStop = False
        '
        'GefahrstoffdatenbankLBL
        '
        Me.GefahrstoffdatenbankLBL.Location = New System.Drawing.Point(36, 74)
        Me.GefahrstoffdatenbankLBL.Name = "GefahrstoffdatenbankLBL"
        Me.GefahrstoffdatenbankLBL.Size = New System.Drawing.Size(227, 20)
        Me.GefahrstoffdatenbankLBL.TabIndex = 5
        Me.GefahrstoffdatenbankLBL.Text = "Gefahrstoffdatenbank hinterlegt"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape11})
        Me.ShapeContainer2.Size = New System.Drawing.Size(267, 85)
        Me.ShapeContainer2.TabIndex = 6
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 5
        Me.LineShape1.X2 = 262
        Me.LineShape1.Y1 = 29
        Me.LineShape1.Y2 = 29
        '
        'LineShape11
        '
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = 5
        Me.LineShape11.X2 = 262
        Me.LineShape11.Y1 = 55
        Me.LineShape11.Y2 = 55
        '
        'DruckenGB
        '
        Me.DruckenGB.Controls.Add(Me.Status_PB)
        Me.DruckenGB.Controls.Add(Me.StatusmeldungenLBL)
        Me.DruckenGB.Controls.Add(Me.Stärke_PB)
        Me.DruckenGB.Controls.Add(Me.StärkemeldungenLBL)
        Me.DruckenGB.Controls.Add(Me.Standort_PB)
        Me.DruckenGB.Controls.Add(Me.StandortmeldungenLBL)
        Me.DruckenGB.Controls.Add(Me.ASÜ_PB)
        Me.DruckenGB.Controls.Add(Me.ASÜmeldungen_LBL)
        Me.DruckenGB.Controls.Add(Me.Einsatz_PB)
        Me.DruckenGB.Controls.Add(Me.Einsatzmeldungen_LBL)
        Me.DruckenGB.Controls.Add(Me.Sonstige_PB)
        Me.DruckenGB.Controls.Add(Me.Sonstigemeldungen_LBL)
        Me.DruckenGB.Controls.Add(Me.Hunde_PB)
        Me.DruckenGB.Controls.Add(Me.Hundemeldungen_LBL)
        Me.DruckenGB.Controls.Add(Me.ShapeContainer4)
        Me.DruckenGB.Location = New System.Drawing.Point(575, 22)
        Me.DruckenGB.Name = "DruckenGB"
        Me.DruckenGB.Size = New System.Drawing.Size(189, 208)
        Me.DruckenGB.TabIndex = 2
        Me.DruckenGB.TabStop = False
        Me.DruckenGB.Text = "Drucken"
        '
        'Status_PB
        '
        Me.Status_PB.Location = New System.Drawing.Point(10, 22)
        Me.Status_PB.Name = "Status_PB"
        Me.Status_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Status_PB.Size = New System.Drawing.Size(20, 20)
        Me.Status_PB.TabIndex = 0
        Me.Status_PB.TabStop = False
        '
        'StatusmeldungenLBL
        '
        Me.StatusmeldungenLBL.Location = New System.Drawing.Point(36, 22)
        Me.StatusmeldungenLBL.Name = "StatusmeldungenLBL"
        Me.StatusmeldungenLBL.Size = New System.Drawing.Size(115, 20)
        Me.StatusmeldungenLBL.TabIndex = 1
        Me.StatusmeldungenLBL.Text = "Statusmeldungen"
        '
        'Stärke_PB
        '
        Me.Stärke_PB.Location = New System.Drawing.Point(10, 48)
        Me.Stärke_PB.Name = "Stärke_PB"
        Me.Stärke_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Stärke_PB.Size = New System.Drawing.Size(20, 20)
        Me.Stärke_PB.TabIndex = 2
        Me.Stärke_PB.TabStop = False
        '
        'StärkemeldungenLBL
        '
        Me.StärkemeldungenLBL.Location = New System.Drawing.Point(36, 48)
        Me.StärkemeldungenLBL.Name = "StärkemeldungenLBL"
        Me.StärkemeldungenLBL.Size = New System.Drawing.Size(115, 20)
        Me.StärkemeldungenLBL.TabIndex = 3
        Me.StärkemeldungenLBL.Text = "Stärkemeldungen"
        '
        'Standort_PB
        '
        Me.Standort_PB.Location = New System.Drawing.Point(10, 74)
        Me.Standort_PB.Name = "Standort_PB"
        Me.Standort_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Standort_PB.Size = New System.Drawing.Size(20, 20)
        Me.Standort_PB.TabIndex = 4
        Me.Standort_PB.TabStop = False
        '
        'StandortmeldungenLBL
        '
        Me.StandortmeldungenLBL.Location = New System.Drawing.Point(36, 74)
        Me.StandortmeldungenLBL.Name = "StandortmeldungenLBL"
        Me.StandortmeldungenLBL.Size = New System.Drawing.Size(129, 20)
        Me.StandortmeldungenLBL.TabIndex = 5
        Me.StandortmeldungenLBL.Text = "Standortmeldungen"
        '
        'ASÜ_PB
        '
        Me.ASÜ_PB.Location = New System.Drawing.Point(10, 100)
        Me.ASÜ_PB.Name = "ASÜ_PB"
        Me.ASÜ_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ASÜ_PB.Size = New System.Drawing.Size(20, 20)
        Me.ASÜ_PB.TabIndex = 6
        Me.ASÜ_PB.TabStop = False
        '
        'ASÜmeldungen_LBL
        '
        Me.ASÜmeldungen_LBL.Location = New System.Drawing.Point(36, 100)
        Me.ASÜmeldungen_LBL.Name = "ASÜmeldungen_LBL"
        Me.ASÜmeldungen_LBL.Size = New System.Drawing.Size(143, 20)
        Me.ASÜmeldungen_LBL.TabIndex = 7
        Me.ASÜmeldungen_LBL.Text = "Atemschutzmeldungen"
        '
        'Einsatz_PB
        '
        Me.Einsatz_PB.Location = New System.Drawing.Point(10, 126)
        Me.Einsatz_PB.Name = "Einsatz_PB"
        Me.Einsatz_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Einsatz_PB.Size = New System.Drawing.Size(20, 20)
        Me.Einsatz_PB.TabIndex = 8
        Me.Einsatz_PB.TabStop = False
        '
        'Einsatzmeldungen_LBL
        '
        Me.Einsatzmeldungen_LBL.Location = New System.Drawing.Point(36, 126)
        Me.Einsatzmeldungen_LBL.Name = "Einsatzmeldungen_LBL"
        Me.Einsatzmeldungen_LBL.Size = New System.Drawing.Size(122, 20)
        Me.Einsatzmeldungen_LBL.TabIndex = 9
        Me.Einsatzmeldungen_LBL.Text = "Einsatzmeldungen"
        '
        'Sonstige_PB
        '
        Me.Sonstige_PB.Location = New System.Drawing.Point(10, 152)
        Me.Sonstige_PB.Name = "Sonstige_PB"
        Me.Sonstige_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sonstige_PB.Size = New System.Drawing.Size(20, 20)
        Me.Sonstige_PB.TabIndex = 10
        Me.Sonstige_PB.TabStop = False
        '
        'Sonstigemeldungen_LBL
        '
        Me.Sonstigemeldungen_LBL.Location = New System.Drawing.Point(36, 152)
        Me.Sonstigemeldungen_LBL.Name = "Sonstigemeldungen_LBL"
        Me.Sonstigemeldungen_LBL.Size = New System.Drawing.Size(136, 20)
        Me.Sonstigemeldungen_LBL.TabIndex = 11
        Me.Sonstigemeldungen_LBL.Text = "Sonstige Meldungen"
        '
        'Hunde_PB
        '
        Me.Hunde_PB.Location = New System.Drawing.Point(10, 178)
        Me.Hunde_PB.Name = "Hunde_PB"
        Me.Hunde_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Hunde_PB.Size = New System.Drawing.Size(20, 20)
        Me.Hunde_PB.TabIndex = 12
        Me.Hunde_PB.TabStop = False
        '
        'Hundemeldungen_LBL
        '
        Me.Hundemeldungen_LBL.Location = New System.Drawing.Point(36, 178)
        Me.Hundemeldungen_LBL.Name = "Hundemeldungen_LBL"
        Me.Hundemeldungen_LBL.Size = New System.Drawing.Size(108, 20)
        Me.Hundemeldungen_LBL.TabIndex = 13
        Me.Hundemeldungen_LBL.Text = "Hundemeldungen"
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape9, Me.LineShape8, Me.LineShape7, Me.LineShape4, Me.LineShape6, Me.LineShape5})
        Me.ShapeContainer4.Size = New System.Drawing.Size(183, 189)
        Me.ShapeContainer4.TabIndex = 14
        Me.ShapeContainer4.TabStop = False
        '
        'LineShape9
        '
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 5
        Me.LineShape9.X2 = 178
        Me.LineShape9.Y1 = 29
        Me.LineShape9.Y2 = 29
        '
        'LineShape8
        '
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 5
        Me.LineShape8.X2 = 178
        Me.LineShape8.Y1 = 55
        Me.LineShape8.Y2 = 55
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 5
        Me.LineShape7.X2 = 178
        Me.LineShape7.Y1 = 81
        Me.LineShape7.Y2 = 81
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 5
        Me.LineShape4.X2 = 178
        Me.LineShape4.Y1 = 107
        Me.LineShape4.Y2 = 107
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 5
        Me.LineShape6.X2 = 178
        Me.LineShape6.Y1 = 133
        Me.LineShape6.Y2 = 133
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 5
        Me.LineShape5.X2 = 178
        Me.LineShape5.Y1 = 159
        Me.LineShape5.Y2 = 159
        '
        'Lagekarte_GB
        '
        Me.Lagekarte_GB.Controls.Add(Me.Lagekarte_PB)
        Me.Lagekarte_GB.Controls.Add(Me.GooglemapLBL)
        Me.Lagekarte_GB.Location = New System.Drawing.Point(10, 236)
        Me.Lagekarte_GB.Name = "Lagekarte_GB"
        Me.Lagekarte_GB.Size = New System.Drawing.Size(224, 52)
        Me.Lagekarte_GB.TabIndex = 3
        Me.Lagekarte_GB.TabStop = False
        Me.Lagekarte_GB.Text = "Lagekarte"
        '
        'Lagekarte_PB
        '
        Me.Lagekarte_PB.Location = New System.Drawing.Point(10, 22)
        Me.Lagekarte_PB.Name = "Lagekarte_PB"
        Me.Lagekarte_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Lagekarte_PB.Size = New System.Drawing.Size(20, 20)
        Me.Lagekarte_PB.TabIndex = 0
        Me.Lagekarte_PB.TabStop = False
        '
        'GooglemapLBL
        '
        Me.GooglemapLBL.Location = New System.Drawing.Point(36, 22)
        Me.GooglemapLBL.Name = "GooglemapLBL"
        Me.GooglemapLBL.Size = New System.Drawing.Size(178, 20)
        Me.GooglemapLBL.TabIndex = 1
        Me.GooglemapLBL.Text = "Startpunkt der Lagekarte"
        '
        'MANVGB
        '
        Me.MANVGB.Controls.Add(Me.MANV_PB)
        Me.MANVGB.Controls.Add(Me.MANVLBL)
        Me.MANVGB.Location = New System.Drawing.Point(240, 236)
        Me.MANVGB.Name = "MANVGB"
        Me.MANVGB.Size = New System.Drawing.Size(203, 52)
        Me.MANVGB.TabIndex = 4
        Me.MANVGB.TabStop = False
        Me.MANVGB.Text = "MANV"
        '
        'MANV_PB
        '
        Me.MANV_PB.Location = New System.Drawing.Point(10, 22)
        Me.MANV_PB.Name = "MANV_PB"
        Me.MANV_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.MANV_PB.Size = New System.Drawing.Size(20, 20)
        Me.MANV_PB.TabIndex = 0
        Me.MANV_PB.TabStop = False
        '
        'MANVLBL
        '
        Me.MANVLBL.Location = New System.Drawing.Point(36, 22)
        Me.MANVLBL.Name = "MANVLBL"
        Me.MANVLBL.Size = New System.Drawing.Size(157, 20)
        Me.MANVLBL.TabIndex = 1
        Me.MANVLBL.Text = "MANV-Stufen angepasst"
        '
        'FMSGB
        '
        Me.FMSGB.Controls.Add(Me.FMS_PB)
        Me.FMSGB.Controls.Add(Me.FMSLBL)
        Me.FMSGB.Location = New System.Drawing.Point(449, 236)
        Me.FMSGB.Name = "FMSGB"
        Me.FMSGB.Size = New System.Drawing.Size(238, 52)
        Me.FMSGB.TabIndex = 5
        Me.FMSGB.TabStop = False
        Me.FMSGB.Text = "FMS"
        '
        'FMS_PB
        '
        Me.FMS_PB.Location = New System.Drawing.Point(10, 22)
        Me.FMS_PB.Name = "FMS_PB"
        Me.FMS_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.FMS_PB.Size = New System.Drawing.Size(20, 20)
        Me.FMS_PB.TabIndex = 0
        Me.FMS_PB.TabStop = False
        '
        'FMSLBL
        '
        Me.FMSLBL.Location = New System.Drawing.Point(36, 22)
        Me.FMSLBL.Name = "FMSLBL"
        Me.FMSLBL.Size = New System.Drawing.Size(192, 20)
        Me.FMSLBL.TabIndex = 1
        Me.FMSLBL.Text = "FMS 32 - Pro Schnittstelle"
        '
        'Backup_GB
        '
        Me.Backup_GB.Controls.Add(Me.Backup_PG)
        Me.Backup_GB.Controls.Add(Me.Backup_LBL)
        Me.Backup_GB.Location = New System.Drawing.Point(693, 236)
        Me.Backup_GB.Name = "Backup_GB"
        Me.Backup_GB.Size = New System.Drawing.Size(168, 52)
        Me.Backup_GB.TabIndex = 6
        Me.Backup_GB.TabStop = False
        Me.Backup_GB.Text = "Backup"
        '
        'Backup_PG
        '
        Me.Backup_PG.Location = New System.Drawing.Point(10, 22)
        Me.Backup_PG.Name = "Backup_PG"
        Me.Backup_PG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Backup_PG.Size = New System.Drawing.Size(20, 20)
        Me.Backup_PG.TabIndex = 0
        Me.Backup_PG.TabStop = False
        '
        'Backup_LBL
        '
        Me.Backup_LBL.Location = New System.Drawing.Point(36, 22)
        Me.Backup_LBL.Name = "Backup_LBL"
        Me.Backup_LBL.Size = New System.Drawing.Size(122, 20)
        Me.Backup_LBL.TabIndex = 1
        Me.Backup_LBL.Text = "Datenbank-Backup"
        '
        'Passwörter
        '
        Me.Passwörter.AutoScroll = True
        Me.Passwörter.Controls.Add(Me.PWBox)
        Me.Passwörter.Controls.Add(Me.Kontaktdatenbox)
        Me.Passwörter.Location = New System.Drawing.Point(154, 4)
        Me.Passwörter.Name = "Passwörter"
        Me.Passwörter.Padding = New System.Windows.Forms.Padding(3)
        Me.Passwörter.Size = New System.Drawing.Size(942, 687)
        Me.Passwörter.TabIndex = 1
        Me.Passwörter.Text = "Passwörter"
        Me.Passwörter.UseVisualStyleBackColor = True
        '
        'PWBox
        '
        Me.PWBox.Controls.Add(Me.Label19)
        Me.PWBox.Controls.Add(Me.PWKonändernLabel)
        Me.PWBox.Controls.Add(Me.KonfigPW_TXT)
        Me.PWBox.Controls.Add(Me.PWELändernLabel)
        Me.PWBox.Controls.Add(Me.EinsatzleitungPW_TXT)
        Me.PWBox.Controls.Add(Me.Label2)
        Me.PWBox.Controls.Add(Me.HinweisLabel)
        Me.PWBox.Controls.Add(Me.PW_Hinweis_CB)
        Me.PWBox.Location = New System.Drawing.Point(10, 10)
        Me.PWBox.Name = "PWBox"
        Me.PWBox.Size = New System.Drawing.Size(373, 182)
        Me.PWBox.TabIndex = 0
        Me.PWBox.TabStop = False
        Me.PWBox.Text = "Passwörter"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(10, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(206, 20)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Passwörter für die Anmeldung"
        '
        'PWKonändernLabel
        '
        Me.PWKonändernLabel.Location = New System.Drawing.Point(10, 48)
        Me.PWKonändernLabel.Name = "PWKonändernLabel"
        Me.PWKonändernLabel.Size = New System.Drawing.Size(101, 20)
        Me.PWKonändernLabel.TabIndex = 1
        Me.PWKonändernLabel.Text = "Konfigurator:"
        '
        'KonfigPW_TXT
        '
        Me.KonfigPW_TXT.Location = New System.Drawing.Point(117, 48)
        Me.KonfigPW_TXT.Name = "KonfigPW_TXT"
        Me.KonfigPW_TXT.Size = New System.Drawing.Size(200, 20)
        Me.KonfigPW_TXT.TabIndex = 2
        Me.KonfigPW_TXT.UseSystemPasswordChar = True
        '
        'PWELändernLabel
        '
        Me.PWELändernLabel.Location = New System.Drawing.Point(10, 74)
        Me.PWELändernLabel.Name = "PWELändernLabel"
        Me.PWELändernLabel.Size = New System.Drawing.Size(115, 20)
        Me.PWELändernLabel.TabIndex = 3
        Me.PWELändernLabel.Text = "Einsatzleitung:"
        '
        'EinsatzleitungPW_TXT
        '
        Me.EinsatzleitungPW_TXT.Location = New System.Drawing.Point(131, 74)
        Me.EinsatzleitungPW_TXT.Name = "EinsatzleitungPW_TXT"
        Me.EinsatzleitungPW_TXT.Size = New System.Drawing.Size(200, 20)
        Me.EinsatzleitungPW_TXT.TabIndex = 4
        Me.EinsatzleitungPW_TXT.UseSystemPasswordChar = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(353, 20)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Die Passwörter werden mit ""Speichern"" übernommen."
        '
        'HinweisLabel
        '
        Me.HinweisLabel.Location = New System.Drawing.Point(10, 126)
        Me.HinweisLabel.Name = "HinweisLabel"
        Me.HinweisLabel.Size = New System.Drawing.Size(234, 20)
        Me.HinweisLabel.TabIndex = 6
        Me.HinweisLabel.Text = "Standardpasswörter bitte ändern."
        '
        'PW_Hinweis_CB
        '
        Me.PW_Hinweis_CB.Location = New System.Drawing.Point(10, 152)
        Me.PW_Hinweis_CB.Name = "PW_Hinweis_CB"
        Me.PW_Hinweis_CB.Size = New System.Drawing.Size(142, 20)
        Me.PW_Hinweis_CB.TabIndex = 7
        Me.PW_Hinweis_CB.Checked = True
        Me.PW_Hinweis_CB.Text = "Hinweis anzeigen"
        Me.PW_Hinweis_CB.UseVisualStyleBackColor = True
        '
        'Kontaktdatenbox
        '
        Me.Kontaktdatenbox.Controls.Add(Me.EmailAdresseLBL)
        Me.Kontaktdatenbox.Controls.Add(Me.Mailadresse_txt)
        Me.Kontaktdatenbox.Location = New System.Drawing.Point(10, 198)
        Me.Kontaktdatenbox.Name = "Kontaktdatenbox"
        Me.Kontaktdatenbox.Size = New System.Drawing.Size(341, 52)
        Me.Kontaktdatenbox.TabIndex = 1
        Me.Kontaktdatenbox.TabStop = False
        Me.Kontaktdatenbox.Text = "Kontaktdaten"
        '
        'EmailAdresseLBL
        '
        Me.EmailAdresseLBL.Location = New System.Drawing.Point(10, 22)
        Me.EmailAdresseLBL.Name = "EmailAdresseLBL"
        Me.EmailAdresseLBL.Size = New System.Drawing.Size(115, 20)
        Me.EmailAdresseLBL.TabIndex = 0
        Me.EmailAdresseLBL.Text = "E-Mail-Adresse:"
        '
        'Mailadresse_txt
        '
        Me.Mailadresse_txt.Location = New System.Drawing.Point(131, 22)
        Me.Mailadresse_txt.Name = "Mailadresse_txt"
        Me.Mailadresse_txt.Size = New System.Drawing.Size(200, 20)
        Me.Mailadresse_txt.TabIndex = 1
        '
        'Menü
        '
        Me.Menü.AutoScroll = True
        Me.Menü.Controls.Add(Me.Modulverwaltung_GB)
        Me.Menü.Controls.Add(Me.GroupBox3)
        Me.Menü.Controls.Add(Me.GroupBox7)
        Me.Menü.Location = New System.Drawing.Point(154, 4)
        Me.Menü.Name = "Menü"
        Me.Menü.Padding = New System.Windows.Forms.Padding(3)
        Me.Menü.Size = New System.Drawing.Size(942, 687)
        Me.Menü.TabIndex = 2
        Me.Menü.Text = "Module"
        Me.Menü.UseVisualStyleBackColor = True
        '
        'Modulverwaltung_GB
        '
        Me.Modulverwaltung_GB.Controls.Add(Me.Fahrzeugübersicht_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Funkprotokoll_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Einsatzübersicht_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Modul_verbrauch_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Einsatzkräfte_Registrierung_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Alarmierung_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Durchsagen_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Atemschutzüberwachung_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Patienetendokumentation_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Betroffenendokumentation_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Hunde_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Objektverzeichnis_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Nachrichtenverlauf_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Lagekarte_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Telefon_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Wecker_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Taucher_CB)
        Me.Modulverwaltung_GB.Controls.Add(Me.Modul_alle_aktivieren_BTN)
        Me.Modulverwaltung_GB.Controls.Add(Me.Modul_alle_deaktivieren_BTN)
        Me.Modulverwaltung_GB.Location = New System.Drawing.Point(10, 10)
        Me.Modulverwaltung_GB.Name = "Modulverwaltung_GB"
        Me.Modulverwaltung_GB.Size = New System.Drawing.Size(493, 213)
        Me.Modulverwaltung_GB.TabIndex = 0
        Me.Modulverwaltung_GB.TabStop = False
        Me.Modulverwaltung_GB.Text = "Module"
        '
        'Fahrzeugübersicht_CB
        '
        Me.Fahrzeugübersicht_CB.Location = New System.Drawing.Point(10, 22)
        Me.Fahrzeugübersicht_CB.Name = "Fahrzeugübersicht_CB"
        Me.Fahrzeugübersicht_CB.Size = New System.Drawing.Size(149, 20)
        Me.Fahrzeugübersicht_CB.TabIndex = 0
        Me.Fahrzeugübersicht_CB.Text = "Fahrzeugübersicht"
        Me.Fahrzeugübersicht_CB.UseVisualStyleBackColor = True
        '
        'Funkprotokoll_CB
        '
        Me.Funkprotokoll_CB.Location = New System.Drawing.Point(165, 22)
        Me.Funkprotokoll_CB.Name = "Funkprotokoll_CB"
        Me.Funkprotokoll_CB.Size = New System.Drawing.Size(121, 20)
        Me.Funkprotokoll_CB.TabIndex = 1
        Me.Funkprotokoll_CB.Text = "Funkprotokoll"
        Me.Funkprotokoll_CB.UseVisualStyleBackColor = True
        '
        'Einsatzübersicht_CB
        '
        Me.Einsatzübersicht_CB.Location = New System.Drawing.Point(292, 22)
        Me.Einsatzübersicht_CB.Name = "Einsatzübersicht_CB"
        Me.Einsatzübersicht_CB.Size = New System.Drawing.Size(142, 20)
        Me.Einsatzübersicht_CB.TabIndex = 2
        Me.Einsatzübersicht_CB.Text = "Einsatzübersicht"
        Me.Einsatzübersicht_CB.UseVisualStyleBackColor = True
        '
        'Modul_verbrauch_CB
        '
        Me.Modul_verbrauch_CB.Location = New System.Drawing.Point(10, 48)
        Me.Modul_verbrauch_CB.Name = "Modul_verbrauch_CB"
        Me.Modul_verbrauch_CB.Size = New System.Drawing.Size(93, 20)
        Me.Modul_verbrauch_CB.TabIndex = 3
        Me.Modul_verbrauch_CB.Text = "Verbrauch"
        Me.Modul_verbrauch_CB.UseVisualStyleBackColor = True
        '
        'Einsatzkräfte_Registrierung_CB
        '
        Me.Einsatzkräfte_Registrierung_CB.Location = New System.Drawing.Point(109, 48)
        Me.Einsatzkräfte_Registrierung_CB.Name = "Einsatzkräfte_Registrierung_CB"
        Me.Einsatzkräfte_Registrierung_CB.Size = New System.Drawing.Size(219, 20)
        Me.Einsatzkräfte_Registrierung_CB.TabIndex = 4
        Me.Einsatzkräfte_Registrierung_CB.Text = "Einsatzkräfte-Registrierung"
        Me.Einsatzkräfte_Registrierung_CB.UseVisualStyleBackColor = True
        '
        'Alarmierung_CB
        '
        Me.Alarmierung_CB.Location = New System.Drawing.Point(334, 48)
        Me.Alarmierung_CB.Name = "Alarmierung_CB"
        Me.Alarmierung_CB.Size = New System.Drawing.Size(107, 20)
        Me.Alarmierung_CB.TabIndex = 5
        Me.Alarmierung_CB.Text = "Alarmierung"
        Me.Alarmierung_CB.UseVisualStyleBackColor = True
        '
        'Durchsagen_CB
        '
        Me.Durchsagen_CB.Location = New System.Drawing.Point(10, 74)
        Me.Durchsagen_CB.Name = "Durchsagen_CB"
        Me.Durchsagen_CB.Size = New System.Drawing.Size(100, 20)
        Me.Durchsagen_CB.TabIndex = 6
        Me.Durchsagen_CB.Text = "Durchsagen"
        Me.Durchsagen_CB.UseVisualStyleBackColor = True
        '
        'Atemschutzüberwachung_CB
        '
        Me.Atemschutzüberwachung_CB.Location = New System.Drawing.Point(116, 74)
        Me.Atemschutzüberwachung_CB.Name = "Atemschutzüberwachung_CB"
        Me.Atemschutzüberwachung_CB.Size = New System.Drawing.Size(177, 20)
        Me.Atemschutzüberwachung_CB.TabIndex = 7
        Me.Atemschutzüberwachung_CB.Text = "Atemschutzüberwachung"
        Me.Atemschutzüberwachung_CB.UseVisualStyleBackColor = True
        '
        'Patienetendokumentation_CB
        '
        Me.Patienetendokumentation_CB.Location = New System.Drawing.Point(299, 74)
        Me.Patienetendokumentation_CB.Name = "Patienetendokumentation_CB"
        Me.Patienetendokumentation_CB.Size = New System.Drawing.Size(184, 20)
        Me.Patienetendokumentation_CB.TabIndex = 8
        Me.Patienetendokumentation_CB.Text = "Patientendokumentation"
        Me.Patienetendokumentation_CB.UseVisualStyleBackColor = True
        '
        'Betroffenendokumentation_CB
        '
        Me.Betroffenendokumentation_CB.Location = New System.Drawing.Point(10, 100)
        Me.Betroffenendokumentation_CB.Name = "Betroffenendokumentation_CB"
        Me.Betroffenendokumentation_CB.Size = New System.Drawing.Size(198, 20)
        Me.Betroffenendokumentation_CB.TabIndex = 9
        Me.Betroffenendokumentation_CB.Text = "Betroffenendokumentation"
        Me.Betroffenendokumentation_CB.UseVisualStyleBackColor = True
        '
        'Hunde_CB
        '
        Me.Hunde_CB.Location = New System.Drawing.Point(214, 100)
        Me.Hunde_CB.Name = "Hunde_CB"
        Me.Hunde_CB.Size = New System.Drawing.Size(65, 20)
        Me.Hunde_CB.TabIndex = 10
        Me.Hunde_CB.Text = "Hunde"
        Me.Hunde_CB.UseVisualStyleBackColor = True
        '
        'Objektverzeichnis_CB
        '
        Me.Objektverzeichnis_CB.Location = New System.Drawing.Point(285, 100)
        Me.Objektverzeichnis_CB.Name = "Objektverzeichnis_CB"
        Me.Objektverzeichnis_CB.Size = New System.Drawing.Size(149, 20)
        Me.Objektverzeichnis_CB.TabIndex = 11
        Me.Objektverzeichnis_CB.Text = "Objektverzeichnis"
        Me.Objektverzeichnis_CB.UseVisualStyleBackColor = True
        '
        'Nachrichtenverlauf_CB
        '
        Me.Nachrichtenverlauf_CB.Location = New System.Drawing.Point(10, 126)
        Me.Nachrichtenverlauf_CB.Name = "Nachrichtenverlauf_CB"
        Me.Nachrichtenverlauf_CB.Size = New System.Drawing.Size(156, 20)
        Me.Nachrichtenverlauf_CB.TabIndex = 12
        Me.Nachrichtenverlauf_CB.Text = "Nachrichtenverlauf"
        Me.Nachrichtenverlauf_CB.UseVisualStyleBackColor = True
        '
        'Lagekarte_CB
        '
        Me.Lagekarte_CB.Location = New System.Drawing.Point(172, 126)
        Me.Lagekarte_CB.Name = "Lagekarte_CB"
        Me.Lagekarte_CB.Size = New System.Drawing.Size(93, 20)
        Me.Lagekarte_CB.TabIndex = 13
        Me.Lagekarte_CB.Text = "Lagekarte"
        Me.Lagekarte_CB.UseVisualStyleBackColor = True
        '
        'Telefon_CB
        '
        Me.Telefon_CB.Location = New System.Drawing.Point(271, 126)
        Me.Telefon_CB.Name = "Telefon_CB"
        Me.Telefon_CB.Size = New System.Drawing.Size(79, 20)
        Me.Telefon_CB.TabIndex = 14
        Me.Telefon_CB.Text = "Telefon"
        Me.Telefon_CB.UseVisualStyleBackColor = True
        '
        'Wecker_CB
        '
        Me.Wecker_CB.Location = New System.Drawing.Point(10, 152)
        Me.Wecker_CB.Name = "Wecker_CB"
        Me.Wecker_CB.Size = New System.Drawing.Size(72, 20)
        Me.Wecker_CB.TabIndex = 15
        Me.Wecker_CB.Text = "Wecker"
        Me.Wecker_CB.UseVisualStyleBackColor = True
        '
        'Taucher_CB
        '
        Me.Taucher_CB.Location = New System.Drawing.Point(88, 152)
        Me.Taucher_CB.Name = "Taucher_CB"
        Me.Taucher_CB.Size = New System.Drawing.Size(79, 20)
        Me.Taucher_CB.TabIndex = 16
        Me.Taucher_CB.Text = "Taucher"
        Me.Taucher_CB.UseVisualStyleBackColor = True
        '
        'Modul_alle_aktivieren_BTN
        '
        Me.Modul_alle_aktivieren_BTN.Location = New System.Drawing.Point(10, 178)
        Me.Modul_alle_aktivieren_BTN.Name = "Modul_alle_aktivieren_BTN"
        Me.Modul_alle_aktivieren_BTN.Size = New System.Drawing.Size(129, 25)
        Me.Modul_alle_aktivieren_BTN.TabIndex = 17
        Me.Modul_alle_aktivieren_BTN.Text = "Alle aktivieren"
        Me.Modul_alle_aktivieren_BTN.UseVisualStyleBackColor = True
        '
        'Modul_alle_deaktivieren_BTN
        '
        Me.Modul_alle_deaktivieren_BTN.Location = New System.Drawing.Point(145, 178)
        Me.Modul_alle_deaktivieren_BTN.Name = "Modul_alle_deaktivieren_BTN"
        Me.Modul_alle_deaktivieren_BTN.Size = New System.Drawing.Size(143, 25)
        Me.Modul_alle_deaktivieren_BTN.TabIndex = 18
        Me.Modul_alle_deaktivieren_BTN.Text = "Alle deaktivieren"
        Me.Modul_alle_deaktivieren_BTN.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Modulverwaltung_CB)
        Me.GroupBox3.Controls.Add(Me.Rettungskarten_CB)
        Me.GroupBox3.Controls.Add(Me.Voranmeldung_RD_CB)
        Me.GroupBox3.Controls.Add(Me.Abrollbehälter_CB)
        Me.GroupBox3.Controls.Add(Me.Unwetterwarnung_CB)
        Me.GroupBox3.Controls.Add(Me.Gefahrstoffdatenbank_CB)
        Me.GroupBox3.Controls.Add(Me.Lagemeldung_CB)
        Me.GroupBox3.Controls.Add(Me.Telefonnummern_CB)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 229)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(514, 104)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Weitere Module"
        '
        'Modulverwaltung_CB
        '
        Me.Modulverwaltung_CB.Location = New System.Drawing.Point(10, 22)
        Me.Modulverwaltung_CB.Name = "Modulverwaltung_CB"
        Me.Modulverwaltung_CB.Size = New System.Drawing.Size(135, 20)
        Me.Modulverwaltung_CB.TabIndex = 0
        Me.Modulverwaltung_CB.Text = "Modulverwaltung"
        Me.Modulverwaltung_CB.UseVisualStyleBackColor = True
        '
        'Rettungskarten_CB
        '
        Me.Rettungskarten_CB.Location = New System.Drawing.Point(151, 22)
        Me.Rettungskarten_CB.Name = "Rettungskarten_CB"
        Me.Rettungskarten_CB.Size = New System.Drawing.Size(128, 20)
        Me.Rettungskarten_CB.TabIndex = 1
        Me.Rettungskarten_CB.Text = "Rettungskarten"
        Me.Rettungskarten_CB.UseVisualStyleBackColor = True
        '
        'Voranmeldung_RD_CB
        '
        Me.Voranmeldung_RD_CB.Location = New System.Drawing.Point(285, 22)
        Me.Voranmeldung_RD_CB.Name = "Voranmeldung_RD_CB"
        Me.Voranmeldung_RD_CB.Size = New System.Drawing.Size(219, 20)
        Me.Voranmeldung_RD_CB.TabIndex = 2
        Me.Voranmeldung_RD_CB.Text = "Voranmeldung Rettungsdienst"
        Me.Voranmeldung_RD_CB.UseVisualStyleBackColor = True
        '
        'Abrollbehälter_CB
        '
        Me.Abrollbehälter_CB.Location = New System.Drawing.Point(10, 48)
        Me.Abrollbehälter_CB.Name = "Abrollbehälter_CB"
        Me.Abrollbehälter_CB.Size = New System.Drawing.Size(128, 20)
        Me.Abrollbehälter_CB.TabIndex = 3
        Me.Abrollbehälter_CB.Text = "Abrollbehälter"
        Me.Abrollbehälter_CB.UseVisualStyleBackColor = True
        '
        'Unwetterwarnung_CB
        '
        Me.Unwetterwarnung_CB.Location = New System.Drawing.Point(144, 48)
        Me.Unwetterwarnung_CB.Name = "Unwetterwarnung_CB"
        Me.Unwetterwarnung_CB.Size = New System.Drawing.Size(135, 20)
        Me.Unwetterwarnung_CB.TabIndex = 4
        Me.Unwetterwarnung_CB.Text = "Unwetterwarnung"
        Me.Unwetterwarnung_CB.UseVisualStyleBackColor = True
        '
        'Gefahrstoffdatenbank_CB
        '
        Me.Gefahrstoffdatenbank_CB.Location = New System.Drawing.Point(285, 48)
        Me.Gefahrstoffdatenbank_CB.Name = "Gefahrstoffdatenbank_CB"
        Me.Gefahrstoffdatenbank_CB.Size = New System.Drawing.Size(170, 20)
        Me.Gefahrstoffdatenbank_CB.TabIndex = 5
        Me.Gefahrstoffdatenbank_CB.Text = "Gefahrstoffdatenbank"
        Me.Gefahrstoffdatenbank_CB.UseVisualStyleBackColor = True
        '
        'Lagemeldung_CB
        '
        Me.Lagemeldung_CB.Location = New System.Drawing.Point(10, 74)
        Me.Lagemeldung_CB.Name = "Lagemeldung_CB"
        Me.Lagemeldung_CB.Size = New System.Drawing.Size(107, 20)
        Me.Lagemeldung_CB.TabIndex = 6
        Me.Lagemeldung_CB.Text = "Lagemeldung"
        Me.Lagemeldung_CB.UseVisualStyleBackColor = True
        '
        'Telefonnummern_CB
        '
        Me.Telefonnummern_CB.Location = New System.Drawing.Point(123, 74)
        Me.Telefonnummern_CB.Name = "Telefonnummern_CB"
        Me.Telefonnummern_CB.Size = New System.Drawing.Size(128, 20)
        Me.Telefonnummern_CB.TabIndex = 7
        Me.Telefonnummern_CB.Text = "Telefonnummern"
        Me.Telefonnummern_CB.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.gültig_Bis_LBL)
        Me.GroupBox7.Controls.Add(Me.Label70)
        Me.GroupBox7.Controls.Add(Me.Testzugang_LBL)
        Me.GroupBox7.Controls.Add(Me.Datum_Überprüfen_BTN)
        Me.GroupBox7.Controls.Add(Me.Sanitätswachdienst_CB)
        Me.GroupBox7.Location = New System.Drawing.Point(10, 339)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(279, 135)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Zusatzfunktionen für Vereinsmitglieder"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(213, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Laufzeit der Zusatzfunktionen"
        '
        'gültig_Bis_LBL
        '
        Me.gültig_Bis_LBL.Location = New System.Drawing.Point(229, 22)
        Me.gültig_Bis_LBL.Name = "gültig_Bis_LBL"
        Me.gültig_Bis_LBL.Size = New System.Drawing.Size(40, 20)
        Me.gültig_Bis_LBL.TabIndex = 1
        Me.gültig_Bis_LBL.Text = "-"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(10, 48)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(87, 20)
        Me.Label70.TabIndex = 2
        Me.Label70.Text = "Testzugang:"
        '
        'Testzugang_LBL
        '
        Me.Testzugang_LBL.AutoSize = False
        Me.Testzugang_LBL.Location = New System.Drawing.Point(103, 48)
        Me.Testzugang_LBL.Name = "Testzugang_LBL"
        Me.Testzugang_LBL.Size = New System.Drawing.Size(108, 20)
        Me.Testzugang_LBL.TabIndex = 3
        Me.Testzugang_LBL.Text = "15 Tage testen"
        '
        'Datum_Überprüfen_BTN
        '
        Me.Datum_Überprüfen_BTN.Location = New System.Drawing.Point(10, 74)
        Me.Datum_Überprüfen_BTN.Name = "Datum_Überprüfen_BTN"
        Me.Datum_Überprüfen_BTN.Size = New System.Drawing.Size(171, 25)
        Me.Datum_Überprüfen_BTN.TabIndex = 4
        Me.Datum_Überprüfen_BTN.Text = "Mitgliedschaft prüfen"
        Me.Datum_Überprüfen_BTN.UseVisualStyleBackColor = True
        '
        'Sanitätswachdienst_CB
        '
        Me.Sanitätswachdienst_CB.Location = New System.Drawing.Point(10, 105)
        Me.Sanitätswachdienst_CB.Name = "Sanitätswachdienst_CB"
        Me.Sanitätswachdienst_CB.Size = New System.Drawing.Size(156, 20)
        Me.Sanitätswachdienst_CB.TabIndex = 5
        Me.Sanitätswachdienst_CB.Text = "Sanitätswachdienst"
        Me.Sanitätswachdienst_CB.UseVisualStyleBackColor = True
        '
        'Einsätze
        '
        Me.Einsätze.AutoScroll = True
        Me.Einsätze.Controls.Add(Me.GroupBox5)
        Me.Einsätze.Controls.Add(Me.Fahrzeuge_gruppieren_GB)
        Me.Einsätze.Controls.Add(Me.SucheGB)
        Me.Einsätze.Controls.Add(Me.DurchsagenGB)
        Me.Einsätze.Controls.Add(Me.GefahrstoffdatenbankGB)
        Me.Einsätze.Controls.Add(Me.ChecklistBox)
        Me.Einsätze.Location = New System.Drawing.Point(154, 4)
        Me.Einsätze.Name = "Einsätze"
        Me.Einsätze.Padding = New System.Windows.Forms.Padding(3)
        Me.Einsätze.Size = New System.Drawing.Size(942, 687)
        Me.Einsätze.TabIndex = 3
        Me.Einsätze.Text = "Einsätze"
        Me.Einsätze.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.einsatzoffeninfo_CB)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(317, 78)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Einsatz öffnen"
        '
        'einsatzoffeninfo_CB
        '
        Me.einsatzoffeninfo_CB.Location = New System.Drawing.Point(10, 22)
        Me.einsatzoffeninfo_CB.Name = "einsatzoffeninfo_CB"
        Me.einsatzoffeninfo_CB.Size = New System.Drawing.Size(219, 20)
        Me.einsatzoffeninfo_CB.TabIndex = 0
        Me.einsatzoffeninfo_CB.Text = "Hinweis bei offenem Einsatz"
        Me.einsatzoffeninfo_CB.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(10, 48)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(297, 20)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "Beim Start auf offene Einsätze hinweisen."
        '
        'Fahrzeuge_gruppieren_GB
        '
        Me.Fahrzeuge_gruppieren_GB.Controls.Add(Me.Fahrzeuge_gruppieren_CB)
        Me.Fahrzeuge_gruppieren_GB.Location = New System.Drawing.Point(333, 10)
        Me.Fahrzeuge_gruppieren_GB.Name = "Fahrzeuge_gruppieren_GB"
        Me.Fahrzeuge_gruppieren_GB.Size = New System.Drawing.Size(220, 53)
        Me.Fahrzeuge_gruppieren_GB.TabIndex = 1
        Me.Fahrzeuge_gruppieren_GB.TabStop = False
        Me.Fahrzeuge_gruppieren_GB.Text = "Fahrzeuge gruppieren"
        '
        'Fahrzeuge_gruppieren_CB
        '
        Me.Fahrzeuge_gruppieren_CB.FormattingEnabled = True
        Me.Fahrzeuge_gruppieren_CB.Location = New System.Drawing.Point(10, 22)
        Me.Fahrzeuge_gruppieren_CB.Name = "Fahrzeuge_gruppieren_CB"
        Me.Fahrzeuge_gruppieren_CB.Size = New System.Drawing.Size(200, 21)
        Me.Fahrzeuge_gruppieren_CB.TabIndex = 0
        Me.Fahrzeuge_gruppieren_CB.Items.AddRange(New Object() {"Typ", "Stadt", "Wehr / OV", "Status", "Standort", "Bereitschaft", "Organisation", "deaktiviert"})
        '
        'SucheGB
        '
        Me.SucheGB.Controls.Add(Me.Stadtlbl)
        Me.SucheGB.Controls.Add(Me.Stadtfilter_CB)
        Me.SucheGB.Controls.Add(Me.Stadtfilter_aktiv_CB)
        Me.SucheGB.Location = New System.Drawing.Point(559, 10)
        Me.SucheGB.Name = "SucheGB"
        Me.SucheGB.Size = New System.Drawing.Size(278, 79)
        Me.SucheGB.TabIndex = 2
        Me.SucheGB.TabStop = False
        Me.SucheGB.Text = "Stadtfilter"
        '
        'Stadtlbl
        '
        Me.Stadtlbl.Location = New System.Drawing.Point(10, 22)
        Me.Stadtlbl.Name = "Stadtlbl"
        Me.Stadtlbl.Size = New System.Drawing.Size(52, 20)
        Me.Stadtlbl.TabIndex = 0
        Me.Stadtlbl.Text = "Stadt:"
        '
        'Stadtfilter_CB
        '
        Me.Stadtfilter_CB.FormattingEnabled = True
        Me.Stadtfilter_CB.Location = New System.Drawing.Point(68, 22)
        Me.Stadtfilter_CB.Name = "Stadtfilter_CB"
        Me.Stadtfilter_CB.Size = New System.Drawing.Size(200, 21)
        Me.Stadtfilter_CB.TabIndex = 1
        '
        'Stadtfilter_aktiv_CB
        '
        Me.Stadtfilter_aktiv_CB.Location = New System.Drawing.Point(10, 49)
        Me.Stadtfilter_aktiv_CB.Name = "Stadtfilter_aktiv_CB"
        Me.Stadtfilter_aktiv_CB.Size = New System.Drawing.Size(149, 20)
        Me.Stadtfilter_aktiv_CB.TabIndex = 2
        Me.Stadtfilter_aktiv_CB.Text = "Stadtfilter aktiv"
        Me.Stadtfilter_aktiv_CB.UseVisualStyleBackColor = True
        '
        'DurchsagenGB
        '
        Me.DurchsagenGB.Controls.Add(Me.Anwender_Durchsagen_CB)
        Me.DurchsagenGB.Controls.Add(Me.Durchsagen_BTN)
        Me.DurchsagenGB.Location = New System.Drawing.Point(10, 95)
        Me.DurchsagenGB.Name = "DurchsagenGB"
        Me.DurchsagenGB.Size = New System.Drawing.Size(302, 83)
        Me.DurchsagenGB.TabIndex = 3
        Me.DurchsagenGB.TabStop = False
        Me.DurchsagenGB.Text = "Durchsagen"
        '
        'Anwender_Durchsagen_CB
        '
        Me.Anwender_Durchsagen_CB.Location = New System.Drawing.Point(10, 22)
        Me.Anwender_Durchsagen_CB.Name = "Anwender_Durchsagen_CB"
        Me.Anwender_Durchsagen_CB.Size = New System.Drawing.Size(282, 20)
        Me.Anwender_Durchsagen_CB.TabIndex = 0
        Me.Anwender_Durchsagen_CB.Text = "Anwender dürfen Durchsagen abspielen"
        Me.Anwender_Durchsagen_CB.UseVisualStyleBackColor = True
        '
        'Durchsagen_BTN
        '
        Me.Durchsagen_BTN.Location = New System.Drawing.Point(10, 48)
        Me.Durchsagen_BTN.Name = "Durchsagen_BTN"
        Me.Durchsagen_BTN.Size = New System.Drawing.Size(115, 25)
        Me.Durchsagen_BTN.TabIndex = 1
        Me.Durchsagen_BTN.Text = "Ordner öffnen"
        Me.Durchsagen_BTN.UseVisualStyleBackColor = True
        '
        'GefahrstoffdatenbankGB
        '
        Me.GefahrstoffdatenbankGB.Controls.Add(Me.Gefahrstoffdatenbank_BTN)
        Me.GefahrstoffdatenbankGB.Controls.Add(Me.Linksammlung_Gefahrstoffdatenbank_LL)
        Me.GefahrstoffdatenbankGB.Location = New System.Drawing.Point(318, 95)
        Me.GefahrstoffdatenbankGB.Name = "GefahrstoffdatenbankGB"
        Me.GefahrstoffdatenbankGB.Size = New System.Drawing.Size(275, 83)
        Me.GefahrstoffdatenbankGB.TabIndex = 4
        Me.GefahrstoffdatenbankGB.TabStop = False
        Me.GefahrstoffdatenbankGB.Text = "Gefahrstoffdatenbank"
        '
        'Gefahrstoffdatenbank_BTN
        '
        Me.Gefahrstoffdatenbank_BTN.Location = New System.Drawing.Point(10, 22)
        Me.Gefahrstoffdatenbank_BTN.Name = "Gefahrstoffdatenbank_BTN"
        Me.Gefahrstoffdatenbank_BTN.Size = New System.Drawing.Size(213, 25)
        Me.Gefahrstoffdatenbank_BTN.TabIndex = 0
        Me.Gefahrstoffdatenbank_BTN.Text = "Gefahrstoffdatenbank wählen"
        Me.Gefahrstoffdatenbank_BTN.UseVisualStyleBackColor = True
        '
        'Linksammlung_Gefahrstoffdatenbank_LL
        '
        Me.Linksammlung_Gefahrstoffdatenbank_LL.AutoSize = False
        Me.Linksammlung_Gefahrstoffdatenbank_LL.Location = New System.Drawing.Point(10, 53)
        Me.Linksammlung_Gefahrstoffdatenbank_LL.Name = "Linksammlung_Gefahrstoffdatenbank_LL"
        Me.Linksammlung_Gefahrstoffdatenbank_LL.Size = New System.Drawing.Size(255, 20)
        Me.Linksammlung_Gefahrstoffdatenbank_LL.TabIndex = 1
        Me.Linksammlung_Gefahrstoffdatenbank_LL.Text = "Linksammlung Gefahrstoffdatenbanken"
        '
        'ChecklistBox
        '
        Me.ChecklistBox.Controls.Add(Me.Checkliste_CB)
        Me.ChecklistBox.Location = New System.Drawing.Point(599, 95)
        Me.ChecklistBox.Name = "ChecklistBox"
        Me.ChecklistBox.Size = New System.Drawing.Size(190, 52)
        Me.ChecklistBox.TabIndex = 5
        Me.ChecklistBox.TabStop = False
        Me.ChecklistBox.Text = "Checkliste"
        '
        'Checkliste_CB
        '
        Me.Checkliste_CB.Location = New System.Drawing.Point(10, 22)
        Me.Checkliste_CB.Name = "Checkliste_CB"
        Me.Checkliste_CB.Size = New System.Drawing.Size(170, 20)
        Me.Checkliste_CB.TabIndex = 0
        Me.Checkliste_CB.Text = "Checkliste verwenden"
        Me.Checkliste_CB.UseVisualStyleBackColor = True
        '
        'Drucken
        '
        Me.Drucken.AutoScroll = True
        Me.Drucken.Controls.Add(Me.DruckerwählenGB)
        Me.Drucken.Controls.Add(Me.SDT_Drucker_GB)
        Me.Drucken.Controls.Add(Me.DruckenMeldungenBox)
        Me.Drucken.Location = New System.Drawing.Point(154, 4)
        Me.Drucken.Name = "Drucken"
        Me.Drucken.Padding = New System.Windows.Forms.Padding(3)
        Me.Drucken.Size = New System.Drawing.Size(942, 687)
        Me.Drucken.TabIndex = 4
        Me.Drucken.Text = "Drucken"
        Me.Drucken.UseVisualStyleBackColor = True
        '
        'DruckerwählenGB
        '
        Me.DruckerwählenGB.Controls.Add(Me.StandarddruckerRB)
        Me.DruckerwählenGB.Controls.Add(Me.manuellDruckerRB)
        Me.DruckerwählenGB.Location = New System.Drawing.Point(10, 10)
        Me.DruckerwählenGB.Name = "DruckerwählenGB"
        Me.DruckerwählenGB.Size = New System.Drawing.Size(415, 52)
        Me.DruckerwählenGB.TabIndex = 0
        Me.DruckerwählenGB.TabStop = False
        Me.DruckerwählenGB.Text = "Drucker"
        '
        'StandarddruckerRB
        '
        Me.StandarddruckerRB.Location = New System.Drawing.Point(10, 22)
        Me.StandarddruckerRB.Name = "StandarddruckerRB"
        Me.StandarddruckerRB.Size = New System.Drawing.Size(205, 20)
        Me.StandarddruckerRB.TabIndex = 0
        Me.StandarddruckerRB.Text = "Standarddrucker verwenden"
        Me.StandarddruckerRB.UseVisualStyleBackColor = True
        '
        'manuellDruckerRB
        '
        Me.manuellDruckerRB.Location = New System.Drawing.Point(221, 22)
        Me.manuellDruckerRB.Name = "manuellDruckerRB"
        Me.manuellDruckerRB.Size = New System.Drawing.Size(184, 20)
        Me.manuellDruckerRB.TabIndex = 1
        Me.manuellDruckerRB.Text = "Drucker manuell wählen"
        Me.manuellDruckerRB.UseVisualStyleBackColor = True
        '
        'SDT_Drucker_GB
        '
        Me.SDT_Drucker_GB.Controls.Add(Me.DruckerlisteLB)
        Me.SDT_Drucker_GB.Controls.Add(Me.Druckerliste_refreshBTN)
        Me.SDT_Drucker_GB.Controls.Add(Me.STDdruckerfestlegen_BTN)
        Me.SDT_Drucker_GB.Location = New System.Drawing.Point(10, 68)
        Me.SDT_Drucker_GB.Name = "SDT_Drucker_GB"
        Me.SDT_Drucker_GB.Size = New System.Drawing.Size(370, 213)
        Me.SDT_Drucker_GB.TabIndex = 1
        Me.SDT_Drucker_GB.TabStop = False
        Me.SDT_Drucker_GB.Text = "Windows-Standarddrucker"
        '
        'DruckerlisteLB
        '
        Me.DruckerlisteLB.FormattingEnabled = True
        Me.DruckerlisteLB.Location = New System.Drawing.Point(10, 22)
        Me.DruckerlisteLB.Name = "DruckerlisteLB"
        Me.DruckerlisteLB.Size = New System.Drawing.Size(350, 150)
        Me.DruckerlisteLB.TabIndex = 0
        '
        'Druckerliste_refreshBTN
        '
        Me.Druckerliste_refreshBTN.Location = New System.Drawing.Point(10, 178)
        Me.Druckerliste_refreshBTN.Name = "Druckerliste_refreshBTN"
        Me.Druckerliste_refreshBTN.Size = New System.Drawing.Size(157, 25)
        Me.Druckerliste_refreshBTN.TabIndex = 1
        Me.Druckerliste_refreshBTN.Text = "Liste aktualisieren"
        Me.Druckerliste_refreshBTN.UseVisualStyleBackColor = True
        '
        'STDdruckerfestlegen_BTN
        '
        Me.STDdruckerfestlegen_BTN.Location = New System.Drawing.Point(173, 178)
        Me.STDdruckerfestlegen_BTN.Name = "STDdruckerfestlegen_BTN"
        Me.STDdruckerfestlegen_BTN.Size = New System.Drawing.Size(178, 25)
        Me.STDdruckerfestlegen_BTN.TabIndex = 2
        Me.STDdruckerfestlegen_BTN.Text = "Als Standard festlegen"
        Me.STDdruckerfestlegen_BTN.UseVisualStyleBackColor = True
        Me.STDdruckerfestlegen_BTN.Enabled = False
        '
        'DruckenMeldungenBox
        '
        Me.DruckenMeldungenBox.Controls.Add(Me.Statusdrucken_CB)
        Me.DruckenMeldungenBox.Controls.Add(Me.stärkedrucken_CB)
        Me.DruckenMeldungenBox.Controls.Add(Me.Standortdrucken_CB)
        Me.DruckenMeldungenBox.Controls.Add(Me.Atemschutzdrucken_CB)
        Me.DruckenMeldungenBox.Controls.Add(Me.Einsatzdrucken_CB)
        Me.DruckenMeldungenBox.Controls.Add(Me.Sonstigesdrucken_CB)
        Me.DruckenMeldungenBox.Controls.Add(Me.Hunde_drucken_CB)
        Me.DruckenMeldungenBox.Controls.Add(Me.Taucher_drucken_CB)
        Me.DruckenMeldungenBox.Location = New System.Drawing.Point(10, 287)
        Me.DruckenMeldungenBox.Name = "DruckenMeldungenBox"
        Me.DruckenMeldungenBox.Size = New System.Drawing.Size(338, 130)
        Me.DruckenMeldungenBox.TabIndex = 2
        Me.DruckenMeldungenBox.TabStop = False
        Me.DruckenMeldungenBox.Text = "Automatisch drucken"
        '
        'Statusdrucken_CB
        '
        Me.Statusdrucken_CB.Location = New System.Drawing.Point(10, 22)
        Me.Statusdrucken_CB.Name = "Statusdrucken_CB"
        Me.Statusdrucken_CB.Size = New System.Drawing.Size(135, 20)
        Me.Statusdrucken_CB.TabIndex = 0
        Me.Statusdrucken_CB.Text = "Statusmeldungen"
        Me.Statusdrucken_CB.UseVisualStyleBackColor = True
        '
        'stärkedrucken_CB
        '
        Me.stärkedrucken_CB.Location = New System.Drawing.Point(151, 22)
        Me.stärkedrucken_CB.Name = "stärkedrucken_CB"
        Me.stärkedrucken_CB.Size = New System.Drawing.Size(135, 20)
        Me.stärkedrucken_CB.TabIndex = 1
        Me.stärkedrucken_CB.Text = "Stärkemeldungen"
        Me.stärkedrucken_CB.UseVisualStyleBackColor = True
        '
        'Standortdrucken_CB
        '
        Me.Standortdrucken_CB.Location = New System.Drawing.Point(10, 48)
        Me.Standortdrucken_CB.Name = "Standortdrucken_CB"
        Me.Standortdrucken_CB.Size = New System.Drawing.Size(149, 20)
        Me.Standortdrucken_CB.TabIndex = 2
        Me.Standortdrucken_CB.Text = "Standortmeldungen"
        Me.Standortdrucken_CB.UseVisualStyleBackColor = True
        '
        'Atemschutzdrucken_CB
        '
        Me.Atemschutzdrucken_CB.Location = New System.Drawing.Point(165, 48)
        Me.Atemschutzdrucken_CB.Name = "Atemschutzdrucken_CB"
        Me.Atemschutzdrucken_CB.Size = New System.Drawing.Size(163, 20)
        Me.Atemschutzdrucken_CB.TabIndex = 3
        Me.Atemschutzdrucken_CB.Text = "Atemschutzmeldungen"
        Me.Atemschutzdrucken_CB.UseVisualStyleBackColor = True
        '
        'Einsatzdrucken_CB
        '
        Me.Einsatzdrucken_CB.Location = New System.Drawing.Point(10, 74)
        Me.Einsatzdrucken_CB.Name = "Einsatzdrucken_CB"
        Me.Einsatzdrucken_CB.Size = New System.Drawing.Size(142, 20)
        Me.Einsatzdrucken_CB.TabIndex = 4
        Me.Einsatzdrucken_CB.Text = "Einsatzmeldungen"
        Me.Einsatzdrucken_CB.UseVisualStyleBackColor = True
        '
        'Sonstigesdrucken_CB
        '
        Me.Sonstigesdrucken_CB.Location = New System.Drawing.Point(158, 74)
        Me.Sonstigesdrucken_CB.Name = "Sonstigesdrucken_CB"
        Me.Sonstigesdrucken_CB.Size = New System.Drawing.Size(156, 20)
        Me.Sonstigesdrucken_CB.TabIndex = 5
        Me.Sonstigesdrucken_CB.Text = "Sonstige Meldungen"
        Me.Sonstigesdrucken_CB.UseVisualStyleBackColor = True
        '
        'Hunde_drucken_CB
        '
        Me.Hunde_drucken_CB.Location = New System.Drawing.Point(10, 100)
        Me.Hunde_drucken_CB.Name = "Hunde_drucken_CB"
        Me.Hunde_drucken_CB.Size = New System.Drawing.Size(128, 20)
        Me.Hunde_drucken_CB.TabIndex = 6
        Me.Hunde_drucken_CB.Text = "Hundemeldungen"
        Me.Hunde_drucken_CB.UseVisualStyleBackColor = True
        '
        'Taucher_drucken_CB
        '
        Me.Taucher_drucken_CB.Location = New System.Drawing.Point(144, 100)
        Me.Taucher_drucken_CB.Name = "Taucher_drucken_CB"
        Me.Taucher_drucken_CB.Size = New System.Drawing.Size(142, 20)
        Me.Taucher_drucken_CB.TabIndex = 7
        Me.Taucher_drucken_CB.Text = "Tauchermeldungen"
        Me.Taucher_drucken_CB.UseVisualStyleBackColor = True
        '
        'Lagekarte
        '
        Me.Lagekarte.AutoScroll = True
        Me.Lagekarte.Controls.Add(Me.GoogleMapsGB)
        Me.Lagekarte.Controls.Add(Me.GroupBox12)
        Me.Lagekarte.Controls.Add(Me.Panel2)
        Me.Lagekarte.Location = New System.Drawing.Point(154, 4)
        Me.Lagekarte.Name = "Lagekarte"
        Me.Lagekarte.Padding = New System.Windows.Forms.Padding(3)
        Me.Lagekarte.Size = New System.Drawing.Size(942, 687)
        Me.Lagekarte.TabIndex = 5
        Me.Lagekarte.Text = "Lagekarte"
        Me.Lagekarte.UseVisualStyleBackColor = True
        '
        'GoogleMapsGB
        '
        Me.GoogleMapsGB.Controls.Add(Me.Label44)
        Me.GoogleMapsGB.Controls.Add(Me.Lagekarte_TXT)
        Me.GoogleMapsGB.Controls.Add(Me.Koordinaten_GB)
        Me.GoogleMapsGB.Controls.Add(Me.Label40)
        Me.GoogleMapsGB.Controls.Add(Me.Lagekarte_hinweis_RTB)
        Me.GoogleMapsGB.Location = New System.Drawing.Point(10, 10)
        Me.GoogleMapsGB.Name = "GoogleMapsGB"
        Me.GoogleMapsGB.Size = New System.Drawing.Size(520, 228)
        Me.GoogleMapsGB.TabIndex = 0
        Me.GoogleMapsGB.TabStop = False
        Me.GoogleMapsGB.Text = "Startpunkt der Lagekarte"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(10, 22)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(66, 20)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Adresse:"
        '
        'Lagekarte_TXT
        '
        Me.Lagekarte_TXT.Location = New System.Drawing.Point(82, 22)
        Me.Lagekarte_TXT.Name = "Lagekarte_TXT"
        Me.Lagekarte_TXT.Size = New System.Drawing.Size(400, 20)
        Me.Lagekarte_TXT.TabIndex = 1
        '
        'Koordinaten_GB
        '
        Me.Koordinaten_GB.Controls.Add(Me.Label53)
        Me.Koordinaten_GB.Controls.Add(Me.Lagekarte_Lat_TXT)
        Me.Koordinaten_GB.Controls.Add(Me.Label52)
        Me.Koordinaten_GB.Controls.Add(Me.Lagekarte_Lng_TXT)
        Me.Koordinaten_GB.Location = New System.Drawing.Point(10, 48)
        Me.Koordinaten_GB.Name = "Koordinaten_GB"
        Me.Koordinaten_GB.Size = New System.Drawing.Size(266, 78)
        Me.Koordinaten_GB.TabIndex = 2
        Me.Koordinaten_GB.TabStop = False
        Me.Koordinaten_GB.Text = "Koordinaten (Rechtsklick)"
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(10, 22)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(40, 20)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "Lat:"
        '
        'Lagekarte_Lat_TXT
        '
        Me.Lagekarte_Lat_TXT.Location = New System.Drawing.Point(56, 22)
        Me.Lagekarte_Lat_TXT.Name = "Lagekarte_Lat_TXT"
        Me.Lagekarte_Lat_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Lagekarte_Lat_TXT.TabIndex = 1
        Me.Lagekarte_Lat_TXT.ContextMenuStrip = Me.Koordinate_Lagekarte_CMS
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(10, 48)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(40, 20)
        Me.Label52.TabIndex = 2
        Me.Label52.Text = "Lng:"
        '
        'Lagekarte_Lng_TXT
        '
        Me.Lagekarte_Lng_TXT.Location = New System.Drawing.Point(56, 48)
        Me.Lagekarte_Lng_TXT.Name = "Lagekarte_Lng_TXT"
        Me.Lagekarte_Lng_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Lagekarte_Lng_TXT.TabIndex = 3
        Me.Lagekarte_Lng_TXT.ContextMenuStrip = Me.Koordinate_Lagekarte_CMS
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(10, 132)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(66, 20)
        Me.Label40.TabIndex = 3
        Me.Label40.Text = "Hinweis:"
        '
        'Lagekarte_hinweis_RTB
        '
        Me.Lagekarte_hinweis_RTB.Location = New System.Drawing.Point(10, 158)
        Me.Lagekarte_hinweis_RTB.Name = "Lagekarte_hinweis_RTB"
        Me.Lagekarte_hinweis_RTB.Size = New System.Drawing.Size(500, 60)
        Me.Lagekarte_hinweis_RTB.TabIndex = 4
        Me.Lagekarte_hinweis_RTB.ReadOnly = True
        Me.Lagekarte_hinweis_RTB.Text = "Doppelklick auf die Adresse öffnet das Straßenverzeichnis. Mit einem Rechtsklick auf die Koordinaten kann auf eine Koordinate aus der Lagekarte gewartet oder die Adresse übernommen werden."
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Lagekarte_Kartenmaterial_CB)
        Me.GroupBox12.Location = New System.Drawing.Point(10, 244)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(220, 53)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Kartenmaterial"
        '
        'Lagekarte_Kartenmaterial_CB
        '
        Me.Lagekarte_Kartenmaterial_CB.FormattingEnabled = True
        Me.Lagekarte_Kartenmaterial_CB.Location = New System.Drawing.Point(10, 22)
        Me.Lagekarte_Kartenmaterial_CB.Name = "Lagekarte_Kartenmaterial_CB"
        Me.Lagekarte_Kartenmaterial_CB.Size = New System.Drawing.Size(200, 21)
        Me.Lagekarte_Kartenmaterial_CB.TabIndex = 0
        Me.Lagekarte_Kartenmaterial_CB.Items.AddRange(New Object() {"OpenStreetMap", "OpenSeaMap", "Google", "Bing", "Bing (Hybrid)", "OpenTopoMap", "BaseMap DE", "BaseMap DE S/W"})
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Lagekarte_Zielordner_LBL)
        Me.Panel2.Controls.Add(Me.Lagekarte_Ordner_LBL)
        Me.Panel2.Controls.Add(Me.Lagekarte_LV)
        Me.Panel2.Controls.Add(Me.TV_Takt_Zeichen)
        Me.Panel2.Controls.Add(Me.Lagekarte_Datei_wählen_BTN)
        Me.Panel2.Controls.Add(Me.Lagekarte_Ordneröffnen_BTN)
        Me.Panel2.Controls.Add(Me.Lagekarte_neuladen_BTN)
        Me.Panel2.Location = New System.Drawing.Point(10, 303)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(916, 367)
        Me.Panel2.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(5, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(129, 20)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Taktische Zeichen"
        '
        'Lagekarte_Zielordner_LBL
        '
        Me.Lagekarte_Zielordner_LBL.Location = New System.Drawing.Point(140, 5)
        Me.Lagekarte_Zielordner_LBL.Name = "Lagekarte_Zielordner_LBL"
        Me.Lagekarte_Zielordner_LBL.Size = New System.Drawing.Size(87, 20)
        Me.Lagekarte_Zielordner_LBL.TabIndex = 1
        Me.Lagekarte_Zielordner_LBL.Text = "Zielordner:"
        '
        'Lagekarte_Ordner_LBL
        '
        Me.Lagekarte_Ordner_LBL.Location = New System.Drawing.Point(233, 5)
        Me.Lagekarte_Ordner_LBL.Name = "Lagekarte_Ordner_LBL"
        Me.Lagekarte_Ordner_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Lagekarte_Ordner_LBL.TabIndex = 2
        Me.Lagekarte_Ordner_LBL.Text = ""
        '
        'Lagekarte_LV
        '
        Me.Lagekarte_LV.Location = New System.Drawing.Point(5, 31)
        Me.Lagekarte_LV.Name = "Lagekarte_LV"
        Me.Lagekarte_LV.Size = New System.Drawing.Size(600, 300)
        Me.Lagekarte_LV.TabIndex = 3
        Me.Lagekarte_LV.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4, ListViewGroup5, ListViewGroup6, ListViewGroup7, ListViewGroup8, ListViewGroup9})
        Me.Lagekarte_LV.HideSelection = False
        Me.Lagekarte_LV.LargeImageList = Me.Fahrzeugtypen_IL
        Me.Lagekarte_LV.MultiSelect = False
        '
        'TV_Takt_Zeichen
        '
        Me.TV_Takt_Zeichen.Location = New System.Drawing.Point(611, 31)
        Me.TV_Takt_Zeichen.Name = "TV_Takt_Zeichen"
        Me.TV_Takt_Zeichen.Size = New System.Drawing.Size(300, 300)
        Me.TV_Takt_Zeichen.TabIndex = 4
        Me.TV_Takt_Zeichen.Enabled = False
        '
        'Lagekarte_Datei_wählen_BTN
        '
        Me.Lagekarte_Datei_wählen_BTN.Location = New System.Drawing.Point(5, 337)
        Me.Lagekarte_Datei_wählen_BTN.Name = "Lagekarte_Datei_wählen_BTN"
        Me.Lagekarte_Datei_wählen_BTN.Size = New System.Drawing.Size(101, 25)
        Me.Lagekarte_Datei_wählen_BTN.TabIndex = 5
        Me.Lagekarte_Datei_wählen_BTN.Text = "Bild wählen"
        Me.Lagekarte_Datei_wählen_BTN.UseVisualStyleBackColor = True
        Me.Lagekarte_Datei_wählen_BTN.Enabled = False
        '
        'Lagekarte_Ordneröffnen_BTN
        '
        Me.Lagekarte_Ordneröffnen_BTN.Location = New System.Drawing.Point(112, 337)
        Me.Lagekarte_Ordneröffnen_BTN.Name = "Lagekarte_Ordneröffnen_BTN"
        Me.Lagekarte_Ordneröffnen_BTN.Size = New System.Drawing.Size(115, 25)
        Me.Lagekarte_Ordneröffnen_BTN.TabIndex = 6
        Me.Lagekarte_Ordneröffnen_BTN.Text = "Ordner öffnen"
        Me.Lagekarte_Ordneröffnen_BTN.UseVisualStyleBackColor = True
        '
        'Lagekarte_neuladen_BTN
        '
        Me.Lagekarte_neuladen_BTN.Location = New System.Drawing.Point(233, 337)
        Me.Lagekarte_neuladen_BTN.Name = "Lagekarte_neuladen_BTN"
        Me.Lagekarte_neuladen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Lagekarte_neuladen_BTN.TabIndex = 7
        Me.Lagekarte_neuladen_BTN.Text = "Neu laden"
        Me.Lagekarte_neuladen_BTN.UseVisualStyleBackColor = True
        '
        'FMS
        '
        Me.FMS.AutoScroll = True
        Me.FMS.Controls.Add(Me.FMS32ProverwendenCB)
        Me.FMS.Controls.Add(Me.FMS_Herstellerseite_LL)
        Me.FMS.Controls.Add(Me.FMS_Status5_CB)
        Me.FMS.Controls.Add(Me.VerbindungsoptionGB)
        Me.FMS.Controls.Add(Me.FMS_Suche_GB)
        Me.FMS.Controls.Add(Me.FMSLV)
        Me.FMS.Controls.Add(Me.FMSKonfigGB)
        Me.FMS.Location = New System.Drawing.Point(154, 4)
        Me.FMS.Name = "FMS"
        Me.FMS.Padding = New System.Windows.Forms.Padding(3)
        Me.FMS.Size = New System.Drawing.Size(942, 687)
        Me.FMS.TabIndex = 6
        Me.FMS.Text = "FMS"
        Me.FMS.UseVisualStyleBackColor = True
        '
        'FMS32ProverwendenCB
        '
        Me.FMS32ProverwendenCB.Location = New System.Drawing.Point(10, 10)
        Me.FMS32ProverwendenCB.Name = "FMS32ProverwendenCB"
        Me.FMS32ProverwendenCB.Size = New System.Drawing.Size(296, 20)
        Me.FMS32ProverwendenCB.TabIndex = 0
        Me.FMS32ProverwendenCB.Text = "FMS 32 - Pro Schnittstelle verwenden ?"
        Me.FMS32ProverwendenCB.UseVisualStyleBackColor = True
        '
        'FMS_Herstellerseite_LL
        '
        Me.FMS_Herstellerseite_LL.AutoSize = False
        Me.FMS_Herstellerseite_LL.Location = New System.Drawing.Point(312, 10)
        Me.FMS_Herstellerseite_LL.Name = "FMS_Herstellerseite_LL"
        Me.FMS_Herstellerseite_LL.Size = New System.Drawing.Size(115, 20)
        Me.FMS_Herstellerseite_LL.TabIndex = 1
        Me.FMS_Herstellerseite_LL.Text = "Herstellerseite"
        '
        'FMS_Status5_CB
        '
        Me.FMS_Status5_CB.Location = New System.Drawing.Point(10, 36)
        Me.FMS_Status5_CB.Name = "FMS_Status5_CB"
        Me.FMS_Status5_CB.Size = New System.Drawing.Size(135, 20)
        Me.FMS_Status5_CB.TabIndex = 2
        Me.FMS_Status5_CB.Text = "Status 5 melden"
        Me.FMS_Status5_CB.UseVisualStyleBackColor = True
        Me.FMS_Status5_CB.Enabled = False
        '
        'VerbindungsoptionGB
        '
        Me.VerbindungsoptionGB.Controls.Add(Me.eigenerComputer_RB)
        Me.VerbindungsoptionGB.Controls.Add(Me.fremderPC_RB)
        Me.VerbindungsoptionGB.Controls.Add(Me.IPLBL)
        Me.VerbindungsoptionGB.Controls.Add(Me.FMS_IP_TXT)
        Me.VerbindungsoptionGB.Controls.Add(Me.PortLBL)
        Me.VerbindungsoptionGB.Controls.Add(Me.FMS_Port_TXT)
        Me.VerbindungsoptionGB.Location = New System.Drawing.Point(10, 62)
        Me.VerbindungsoptionGB.Name = "VerbindungsoptionGB"
        Me.VerbindungsoptionGB.Size = New System.Drawing.Size(313, 104)
        Me.VerbindungsoptionGB.TabIndex = 3
        Me.VerbindungsoptionGB.TabStop = False
        Me.VerbindungsoptionGB.Text = "Verbindung"
        Me.VerbindungsoptionGB.Enabled = False
        '
        'eigenerComputer_RB
        '
        Me.eigenerComputer_RB.Location = New System.Drawing.Point(10, 22)
        Me.eigenerComputer_RB.Name = "eigenerComputer_RB"
        Me.eigenerComputer_RB.Size = New System.Drawing.Size(142, 20)
        Me.eigenerComputer_RB.TabIndex = 0
        Me.eigenerComputer_RB.Text = "Eigener Computer"
        Me.eigenerComputer_RB.UseVisualStyleBackColor = True
        '
        'fremderPC_RB
        '
        Me.fremderPC_RB.Location = New System.Drawing.Point(158, 22)
        Me.fremderPC_RB.Name = "fremderPC_RB"
        Me.fremderPC_RB.Size = New System.Drawing.Size(142, 20)
        Me.fremderPC_RB.TabIndex = 1
        Me.fremderPC_RB.Text = "Anderer Computer"
        Me.fremderPC_RB.UseVisualStyleBackColor = True
        '
        'IPLBL
        '
        Me.IPLBL.Location = New System.Drawing.Point(10, 48)
        Me.IPLBL.Name = "IPLBL"
        Me.IPLBL.Size = New System.Drawing.Size(87, 20)
        Me.IPLBL.TabIndex = 2
        Me.IPLBL.Text = "IP-Adresse:"
        '
        'FMS_IP_TXT
        '
        Me.FMS_IP_TXT.Location = New System.Drawing.Point(103, 48)
        Me.FMS_IP_TXT.Name = "FMS_IP_TXT"
        Me.FMS_IP_TXT.Size = New System.Drawing.Size(200, 20)
        Me.FMS_IP_TXT.TabIndex = 3
        Me.FMS_IP_TXT.Enabled = False
        '
        'PortLBL
        '
        Me.PortLBL.Location = New System.Drawing.Point(10, 74)
        Me.PortLBL.Name = "PortLBL"
        Me.PortLBL.Size = New System.Drawing.Size(45, 20)
        Me.PortLBL.TabIndex = 4
        Me.PortLBL.Text = "Port:"
        '
        'FMS_Port_TXT
        '
        Me.FMS_Port_TXT.Location = New System.Drawing.Point(61, 74)
        Me.FMS_Port_TXT.Name = "FMS_Port_TXT"
        Me.FMS_Port_TXT.Size = New System.Drawing.Size(200, 20)
        Me.FMS_Port_TXT.TabIndex = 5
        Me.FMS_Port_TXT.Enabled = False
        '
        'FMS_Suche_GB
        '
        Me.FMS_Suche_GB.Controls.Add(Me.Funkruflabel)
        Me.FMS_Suche_GB.Controls.Add(Me.Funkruftxt_Suche_CB)
        Me.FMS_Suche_GB.Controls.Add(Me.FMS_Kennung_Suche_LBL)
        Me.FMS_Suche_GB.Controls.Add(Me.FMS_Kennung_Suche_CB)
        Me.FMS_Suche_GB.Location = New System.Drawing.Point(10, 172)
        Me.FMS_Suche_GB.Name = "FMS_Suche_GB"
        Me.FMS_Suche_GB.Size = New System.Drawing.Size(320, 80)
        Me.FMS_Suche_GB.TabIndex = 4
        Me.FMS_Suche_GB.TabStop = False
        Me.FMS_Suche_GB.Text = "Suche"
        '
        'Funkruflabel
        '
        Me.Funkruflabel.Location = New System.Drawing.Point(10, 22)
        Me.Funkruflabel.Name = "Funkruflabel"
        Me.Funkruflabel.Size = New System.Drawing.Size(94, 20)
        Me.Funkruflabel.TabIndex = 0
        Me.Funkruflabel.Text = "Funkrufname:"
        '
        'Funkruftxt_Suche_CB
        '
        Me.Funkruftxt_Suche_CB.FormattingEnabled = True
        Me.Funkruftxt_Suche_CB.Location = New System.Drawing.Point(110, 22)
        Me.Funkruftxt_Suche_CB.Name = "Funkruftxt_Suche_CB"
        Me.Funkruftxt_Suche_CB.Size = New System.Drawing.Size(200, 21)
        Me.Funkruftxt_Suche_CB.TabIndex = 1
        '
        'FMS_Kennung_Suche_LBL
        '
        Me.FMS_Kennung_Suche_LBL.Location = New System.Drawing.Point(10, 49)
        Me.FMS_Kennung_Suche_LBL.Name = "FMS_Kennung_Suche_LBL"
        Me.FMS_Kennung_Suche_LBL.Size = New System.Drawing.Size(94, 20)
        Me.FMS_Kennung_Suche_LBL.TabIndex = 2
        Me.FMS_Kennung_Suche_LBL.Text = "FMS-Kennung:"
        '
        'FMS_Kennung_Suche_CB
        '
        Me.FMS_Kennung_Suche_CB.FormattingEnabled = True
        Me.FMS_Kennung_Suche_CB.Location = New System.Drawing.Point(110, 49)
        Me.FMS_Kennung_Suche_CB.Name = "FMS_Kennung_Suche_CB"
        Me.FMS_Kennung_Suche_CB.Size = New System.Drawing.Size(200, 21)
        Me.FMS_Kennung_Suche_CB.TabIndex = 3
        '
        'FMSLV
        '
        Me.FMSLV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Rufname, Me.FMSKennung, Me.BOS, Me.Land, Me.Ort, Me.Fahrzeug})
        Me.FMSLV.Enabled = False
        Me.FMSLV.FullRowSelect = True
        Me.FMSLV.HideSelection = False
        Me.FMSLV.MultiSelect = False
        Me.FMSLV.View = System.Windows.Forms.View.Details
        Me.FMSLV.Location = New System.Drawing.Point(10, 258)
        Me.FMSLV.Name = "FMSLV"
        Me.FMSLV.Size = New System.Drawing.Size(800, 250)
        Me.FMSLV.TabIndex = 5
        Me.FMSLV.UseCompatibleStateImageBehavior = False
        '
        'Rufname
        '
        Me.Rufname.Text = "Funkrufname"
        Me.Rufname.Width = 120
        '
        'FMSKennung
        '
        Me.FMSKennung.Text = "FMS-Kennung"
        Me.FMSKennung.Width = 120
        '
        'BOS
        '
        Me.BOS.Text = "BOS"
        Me.BOS.Width = 120
        '
        'Land
        '
        Me.Land.Text = "Land"
        Me.Land.Width = 120
        '
        'Ort
        '
        Me.Ort.Text = "Ort"
        Me.Ort.Width = 120
        '
        'Fahrzeug
        '
        Me.Fahrzeug.Text = "Fahrzeug"
        Me.Fahrzeug.Width = 120
        '
        'FMSKonfigGB
        '
        Me.FMSKonfigGB.Controls.Add(Me.FunkrufnameGB)
        Me.FMSKonfigGB.Controls.Add(Me.BOSKennungGB)
        Me.FMSKonfigGB.Controls.Add(Me.LandeskennungGB)
        Me.FMSKonfigGB.Controls.Add(Me.OrtskennungGB)
        Me.FMSKonfigGB.Controls.Add(Me.FahrzeugkennungGB)
        Me.FMSKonfigGB.Controls.Add(Me.Label62)
        Me.FMSKonfigGB.Controls.Add(Me.FMS_Auswerten_CB)
        Me.FMSKonfigGB.Controls.Add(Me.übernehmenBTN)
        Me.FMSKonfigGB.Controls.Add(Me.abbruchBTN)
        Me.FMSKonfigGB.Controls.Add(Me.FelderleerenBTN)
        Me.FMSKonfigGB.Location = New System.Drawing.Point(10, 514)
        Me.FMSKonfigGB.Name = "FMSKonfigGB"
        Me.FMSKonfigGB.Size = New System.Drawing.Size(798, 143)
        Me.FMSKonfigGB.TabIndex = 6
        Me.FMSKonfigGB.TabStop = False
        Me.FMSKonfigGB.Text = "FMS-Kennung"
        Me.FMSKonfigGB.Enabled = False
        '
        'FunkrufnameGB
        '
        Me.FunkrufnameGB.Controls.Add(Me.Funkrufnametxt)
        Me.FunkrufnameGB.Location = New System.Drawing.Point(10, 22)
        Me.FunkrufnameGB.Name = "FunkrufnameGB"
        Me.FunkrufnameGB.Size = New System.Drawing.Size(170, 52)
        Me.FunkrufnameGB.TabIndex = 0
        Me.FunkrufnameGB.TabStop = False
        Me.FunkrufnameGB.Text = "Funkrufname"
        '
        'Funkrufnametxt
        '
        Me.Funkrufnametxt.Location = New System.Drawing.Point(10, 22)
        Me.Funkrufnametxt.Name = "Funkrufnametxt"
        Me.Funkrufnametxt.Size = New System.Drawing.Size(150, 20)
        Me.Funkrufnametxt.TabIndex = 0
        '
        'BOSKennungGB
        '
        Me.BOSKennungGB.Controls.Add(Me.BOSKennungCB)
        Me.BOSKennungGB.Location = New System.Drawing.Point(186, 22)
        Me.BOSKennungGB.Name = "BOSKennungGB"
        Me.BOSKennungGB.Size = New System.Drawing.Size(80, 53)
        Me.BOSKennungGB.TabIndex = 1
        Me.BOSKennungGB.TabStop = False
        Me.BOSKennungGB.Text = "BOS"
        '
        'BOSKennungCB
        '
        Me.BOSKennungCB.FormattingEnabled = True
        Me.BOSKennungCB.Location = New System.Drawing.Point(10, 22)
        Me.BOSKennungCB.Name = "BOSKennungCB"
        Me.BOSKennungCB.Size = New System.Drawing.Size(60, 21)
        Me.BOSKennungCB.TabIndex = 0
        Me.BOSKennungCB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
        '
        'LandeskennungGB
        '
        Me.LandeskennungGB.Controls.Add(Me.LandeskennungCB)
        Me.LandeskennungGB.Location = New System.Drawing.Point(272, 22)
        Me.LandeskennungGB.Name = "LandeskennungGB"
        Me.LandeskennungGB.Size = New System.Drawing.Size(80, 53)
        Me.LandeskennungGB.TabIndex = 2
        Me.LandeskennungGB.TabStop = False
        Me.LandeskennungGB.Text = "Land"
        '
        'LandeskennungCB
        '
        Me.LandeskennungCB.FormattingEnabled = True
        Me.LandeskennungCB.Location = New System.Drawing.Point(10, 22)
        Me.LandeskennungCB.Name = "LandeskennungCB"
        Me.LandeskennungCB.Size = New System.Drawing.Size(60, 21)
        Me.LandeskennungCB.TabIndex = 0
        Me.LandeskennungCB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
        '
        'OrtskennungGB
        '
        Me.OrtskennungGB.Controls.Add(Me.Ortskennung1CB)
        Me.OrtskennungGB.Controls.Add(Me.Ortskennung2CB)
        Me.OrtskennungGB.Location = New System.Drawing.Point(358, 22)
        Me.OrtskennungGB.Name = "OrtskennungGB"
        Me.OrtskennungGB.Size = New System.Drawing.Size(146, 53)
        Me.OrtskennungGB.TabIndex = 3
        Me.OrtskennungGB.TabStop = False
        Me.OrtskennungGB.Text = "Ort"
        '
        'Ortskennung1CB
        '
        Me.Ortskennung1CB.FormattingEnabled = True
        Me.Ortskennung1CB.Location = New System.Drawing.Point(10, 22)
        Me.Ortskennung1CB.Name = "Ortskennung1CB"
        Me.Ortskennung1CB.Size = New System.Drawing.Size(60, 21)
        Me.Ortskennung1CB.TabIndex = 0
        Me.Ortskennung1CB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
        '
        'Ortskennung2CB
        '
        Me.Ortskennung2CB.FormattingEnabled = True
        Me.Ortskennung2CB.Location = New System.Drawing.Point(76, 22)
        Me.Ortskennung2CB.Name = "Ortskennung2CB"
        Me.Ortskennung2CB.Size = New System.Drawing.Size(60, 21)
        Me.Ortskennung2CB.TabIndex = 1
        Me.Ortskennung2CB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
        '
        'FahrzeugkennungGB
        '
        Me.FahrzeugkennungGB.Controls.Add(Me.Fahrzeugkennung1CB)
        Me.FahrzeugkennungGB.Controls.Add(Me.Fahrzeugkennung2CB)
        Me.FahrzeugkennungGB.Controls.Add(Me.Fahrzeugkennung3CB)
        Me.FahrzeugkennungGB.Controls.Add(Me.Fahrzeugkennung4CB)
        Me.FahrzeugkennungGB.Location = New System.Drawing.Point(510, 22)
        Me.FahrzeugkennungGB.Name = "FahrzeugkennungGB"
        Me.FahrzeugkennungGB.Size = New System.Drawing.Size(278, 53)
        Me.FahrzeugkennungGB.TabIndex = 4
        Me.FahrzeugkennungGB.TabStop = False
        Me.FahrzeugkennungGB.Text = "Fahrzeug"
        '
        'Fahrzeugkennung1CB
        '
        Me.Fahrzeugkennung1CB.FormattingEnabled = True
        Me.Fahrzeugkennung1CB.Location = New System.Drawing.Point(10, 22)
        Me.Fahrzeugkennung1CB.Name = "Fahrzeugkennung1CB"
        Me.Fahrzeugkennung1CB.Size = New System.Drawing.Size(60, 21)
        Me.Fahrzeugkennung1CB.TabIndex = 0
        Me.Fahrzeugkennung1CB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
        '
        'Fahrzeugkennung2CB
        '
        Me.Fahrzeugkennung2CB.FormattingEnabled = True
        Me.Fahrzeugkennung2CB.Location = New System.Drawing.Point(76, 22)
        Me.Fahrzeugkennung2CB.Name = "Fahrzeugkennung2CB"
        Me.Fahrzeugkennung2CB.Size = New System.Drawing.Size(60, 21)
        Me.Fahrzeugkennung2CB.TabIndex = 1
        Me.Fahrzeugkennung2CB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
        '
        'Fahrzeugkennung3CB
        '
        Me.Fahrzeugkennung3CB.FormattingEnabled = True
        Me.Fahrzeugkennung3CB.Location = New System.Drawing.Point(142, 22)
        Me.Fahrzeugkennung3CB.Name = "Fahrzeugkennung3CB"
        Me.Fahrzeugkennung3CB.Size = New System.Drawing.Size(60, 21)
        Me.Fahrzeugkennung3CB.TabIndex = 2
        Me.Fahrzeugkennung3CB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
        '
        'Fahrzeugkennung4CB
        '
        Me.Fahrzeugkennung4CB.FormattingEnabled = True
        Me.Fahrzeugkennung4CB.Location = New System.Drawing.Point(208, 22)
        Me.Fahrzeugkennung4CB.Name = "Fahrzeugkennung4CB"
        Me.Fahrzeugkennung4CB.Size = New System.Drawing.Size(60, 21)
        Me.Fahrzeugkennung4CB.TabIndex = 3
        Me.Fahrzeugkennung4CB.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(10, 81)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(108, 20)
        Me.Label62.TabIndex = 5
        Me.Label62.Text = "FMS auswerten:"
        '
        'FMS_Auswerten_CB
        '
        Me.FMS_Auswerten_CB.FormattingEnabled = True
        Me.FMS_Auswerten_CB.Location = New System.Drawing.Point(124, 81)
        Me.FMS_Auswerten_CB.Name = "FMS_Auswerten_CB"
        Me.FMS_Auswerten_CB.Size = New System.Drawing.Size(200, 21)
        Me.FMS_Auswerten_CB.TabIndex = 6
        Me.FMS_Auswerten_CB.Items.AddRange(New Object() {"ja", "nein", "Fragen"})
        '
        'übernehmenBTN
        '
        Me.übernehmenBTN.Location = New System.Drawing.Point(10, 108)
        Me.übernehmenBTN.Name = "übernehmenBTN"
        Me.übernehmenBTN.Size = New System.Drawing.Size(94, 25)
        Me.übernehmenBTN.TabIndex = 7
        Me.übernehmenBTN.Text = "Übernehmen"
        Me.übernehmenBTN.UseVisualStyleBackColor = True
        '
        'abbruchBTN
        '
        Me.abbruchBTN.Location = New System.Drawing.Point(110, 108)
        Me.abbruchBTN.Name = "abbruchBTN"
        Me.abbruchBTN.Size = New System.Drawing.Size(90, 25)
        Me.abbruchBTN.TabIndex = 8
        Me.abbruchBTN.Text = "Abbrechen"
        Me.abbruchBTN.UseVisualStyleBackColor = True
        '
        'FelderleerenBTN
        '
        Me.FelderleerenBTN.Location = New System.Drawing.Point(206, 108)
        Me.FelderleerenBTN.Name = "FelderleerenBTN"
        Me.FelderleerenBTN.Size = New System.Drawing.Size(115, 25)
        Me.FelderleerenBTN.TabIndex = 9
        Me.FelderleerenBTN.Text = "Felder leeren"
        Me.FelderleerenBTN.UseVisualStyleBackColor = True
        '
        'Statusfarben
        '
        Me.Statusfarben.AutoScroll = True
        Me.Statusfarben.Controls.Add(Me.Label61)
        Me.Statusfarben.Controls.Add(Me.Status1_LBL)
        Me.Statusfarben.Controls.Add(Me.Status2_LBL)
        Me.Statusfarben.Controls.Add(Me.Status3_LBL)
        Me.Statusfarben.Controls.Add(Me.Status4_LBL)
        Me.Statusfarben.Controls.Add(Me.Status5_LBL)
        Me.Statusfarben.Controls.Add(Me.Status6_LBL)
        Me.Statusfarben.Controls.Add(Me.Status7_LBL)
        Me.Statusfarben.Controls.Add(Me.Status8_LBL)
        Me.Statusfarben.Controls.Add(Me.Status9_LBL)
        Me.Statusfarben.Controls.Add(Me.Status0_LBL)
        Me.Statusfarben.Controls.Add(Me.Statusfarben_Standardeinstellungen_wiederherstellen_BTN)
        Me.Statusfarben.Controls.Add(Me.Label83)
        Me.Statusfarben.Controls.Add(Me.Statusfarben_Tag_PNL)
        Me.Statusfarben.Controls.Add(Me.Label82)
        Me.Statusfarben.Controls.Add(Me.Statusfarben_Nacht_PNL)
        Me.Statusfarben.Location = New System.Drawing.Point(154, 4)
        Me.Statusfarben.Name = "Statusfarben"
        Me.Statusfarben.Padding = New System.Windows.Forms.Padding(3)
        Me.Statusfarben.Size = New System.Drawing.Size(942, 687)
        Me.Statusfarben.TabIndex = 7
        Me.Statusfarben.Text = "Statusfarben"
        Me.Statusfarben.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label61.Location = New System.Drawing.Point(10, 10)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(283, 20)
        Me.Label61.TabIndex = 0
        Me.Label61.Text = "Farbe durch Klick auf den Status ändern"
        '
        'Status1_LBL
        '
        Me.Status1_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status1_LBL.Location = New System.Drawing.Point(10, 36)
        Me.Status1_LBL.Name = "Status1_LBL"
        Me.Status1_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Status1_LBL.TabIndex = 1
        Me.Status1_LBL.Text = "Status 1"
        Me.Status1_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status2_LBL
        '
        Me.Status2_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status2_LBL.Location = New System.Drawing.Point(82, 36)
        Me.Status2_LBL.Name = "Status2_LBL"
        Me.Status2_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Status2_LBL.TabIndex = 2
        Me.Status2_LBL.Text = "Status 2"
        Me.Status2_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status3_LBL
        '
        Me.Status3_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status3_LBL.Location = New System.Drawing.Point(154, 36)
        Me.Status3_LBL.Name = "Status3_LBL"
        Me.Status3_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Status3_LBL.TabIndex = 3
        Me.Status3_LBL.Text = "Status 3"
        Me.Status3_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status4_LBL
        '
        Me.Status4_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status4_LBL.Location = New System.Drawing.Point(226, 36)
        Me.Status4_LBL.Name = "Status4_LBL"
        Me.Status4_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Status4_LBL.TabIndex = 4
        Me.Status4_LBL.Text = "Status 4"
        Me.Status4_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status5_LBL
        '
        Me.Status5_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status5_LBL.Location = New System.Drawing.Point(298, 36)
        Me.Status5_LBL.Name = "Status5_LBL"
        Me.Status5_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Status5_LBL.TabIndex = 5
        Me.Status5_LBL.Text = "Status 5"
        Me.Status5_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status6_LBL
        '
        Me.Status6_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status6_LBL.Location = New System.Drawing.Point(10, 62)
        Me.Status6_LBL.Name = "Status6_LBL"
        Me.Status6_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Status6_LBL.TabIndex = 6
        Me.Status6_LBL.Text = "Status 6"
        Me.Status6_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status7_LBL
        '
        Me.Status7_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status7_LBL.Location = New System.Drawing.Point(82, 62)
        Me.Status7_LBL.Name = "Status7_LBL"
        Me.Status7_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Status7_LBL.TabIndex = 7
        Me.Status7_LBL.Text = "Status 7"
        Me.Status7_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status8_LBL
        '
        Me.Status8_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status8_LBL.Location = New System.Drawing.Point(154, 62)
        Me.Status8_LBL.Name = "Status8_LBL"
        Me.Status8_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Status8_LBL.TabIndex = 8
        Me.Status8_LBL.Text = "Status 8"
        Me.Status8_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status9_LBL
        '
        Me.Status9_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status9_LBL.Location = New System.Drawing.Point(226, 62)
        Me.Status9_LBL.Name = "Status9_LBL"
        Me.Status9_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Status9_LBL.TabIndex = 9
        Me.Status9_LBL.Text = "Status 9"
        Me.Status9_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status0_LBL
        '
        Me.Status0_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status0_LBL.Location = New System.Drawing.Point(298, 62)
        Me.Status0_LBL.Name = "Status0_LBL"
        Me.Status0_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Status0_LBL.TabIndex = 10
        Me.Status0_LBL.Text = "Status 0"
        Me.Status0_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Statusfarben_Standardeinstellungen_wiederherstellen_BTN
        '
        Me.Statusfarben_Standardeinstellungen_wiederherstellen_BTN.Location = New System.Drawing.Point(10, 88)
        Me.Statusfarben_Standardeinstellungen_wiederherstellen_BTN.Name = "Statusfarben_Standardeinstellungen_wiederherstellen_BTN"
        Me.Statusfarben_Standardeinstellungen_wiederherstellen_BTN.Size = New System.Drawing.Size(241, 25)
        Me.Statusfarben_Standardeinstellungen_wiederherstellen_BTN.TabIndex = 11
        Me.Statusfarben_Standardeinstellungen_wiederherstellen_BTN.Text = "Standardfarben wiederherstellen"
        Me.Statusfarben_Standardeinstellungen_wiederherstellen_BTN.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label83.Location = New System.Drawing.Point(10, 119)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(94, 20)
        Me.Label83.TabIndex = 12
        Me.Label83.Text = "Vorschau Tag"
        '
        'Statusfarben_Tag_PNL
        '
        Me.Statusfarben_Tag_PNL.Controls.Add(Me.Status1_Tag_LBL)
        Me.Statusfarben_Tag_PNL.Controls.Add(Me.Status2_Tag_LBL)
        Me.Statusfarben_Tag_PNL.Controls.Add(Me.Status3_Tag_LBL)
        Me.Statusfarben_Tag_PNL.Controls.Add(Me.Status4_Tag_LBL)
        Me.Statusfarben_Tag_PNL.Controls.Add(Me.Status5_Tag_LBL)
        Me.Statusfarben_Tag_PNL.Controls.Add(Me.Status6_Tag_LBL)
        Me.Statusfarben_Tag_PNL.Controls.Add(Me.Status7_Tag_LBL)
        Me.Statusfarben_Tag_PNL.Controls.Add(Me.Status8_Tag_LBL)
        Me.Statusfarben_Tag_PNL.Controls.Add(Me.Status9_Tag_LBL)
        Me.Statusfarben_Tag_PNL.Controls.Add(Me.Status0_Tag_LBL)
        Me.Statusfarben_Tag_PNL.Location = New System.Drawing.Point(10, 145)
        Me.Statusfarben_Tag_PNL.Name = "Statusfarben_Tag_PNL"
        Me.Statusfarben_Tag_PNL.Size = New System.Drawing.Size(234, 56)
        Me.Statusfarben_Tag_PNL.TabIndex = 13
        '
        'Status1_Tag_LBL
        '
        Me.Status1_Tag_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status1_Tag_LBL.Location = New System.Drawing.Point(5, 5)
        Me.Status1_Tag_LBL.Name = "Status1_Tag_LBL"
        Me.Status1_Tag_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status1_Tag_LBL.TabIndex = 0
        Me.Status1_Tag_LBL.Text = "1"
        Me.Status1_Tag_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status2_Tag_LBL
        '
        Me.Status2_Tag_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status2_Tag_LBL.Location = New System.Drawing.Point(51, 5)
        Me.Status2_Tag_LBL.Name = "Status2_Tag_LBL"
        Me.Status2_Tag_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status2_Tag_LBL.TabIndex = 1
        Me.Status2_Tag_LBL.Text = "2"
        Me.Status2_Tag_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status3_Tag_LBL
        '
        Me.Status3_Tag_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status3_Tag_LBL.Location = New System.Drawing.Point(97, 5)
        Me.Status3_Tag_LBL.Name = "Status3_Tag_LBL"
        Me.Status3_Tag_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status3_Tag_LBL.TabIndex = 2
        Me.Status3_Tag_LBL.Text = "3"
        Me.Status3_Tag_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status4_Tag_LBL
        '
        Me.Status4_Tag_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status4_Tag_LBL.Location = New System.Drawing.Point(143, 5)
        Me.Status4_Tag_LBL.Name = "Status4_Tag_LBL"
        Me.Status4_Tag_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status4_Tag_LBL.TabIndex = 3
        Me.Status4_Tag_LBL.Text = "4"
        Me.Status4_Tag_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status5_Tag_LBL
        '
        Me.Status5_Tag_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status5_Tag_LBL.Location = New System.Drawing.Point(189, 5)
        Me.Status5_Tag_LBL.Name = "Status5_Tag_LBL"
        Me.Status5_Tag_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status5_Tag_LBL.TabIndex = 4
        Me.Status5_Tag_LBL.Text = "5"
        Me.Status5_Tag_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status6_Tag_LBL
        '
        Me.Status6_Tag_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status6_Tag_LBL.Location = New System.Drawing.Point(5, 31)
        Me.Status6_Tag_LBL.Name = "Status6_Tag_LBL"
        Me.Status6_Tag_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status6_Tag_LBL.TabIndex = 5
        Me.Status6_Tag_LBL.Text = "6"
        Me.Status6_Tag_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status7_Tag_LBL
        '
        Me.Status7_Tag_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status7_Tag_LBL.Location = New System.Drawing.Point(51, 31)
        Me.Status7_Tag_LBL.Name = "Status7_Tag_LBL"
        Me.Status7_Tag_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status7_Tag_LBL.TabIndex = 6
        Me.Status7_Tag_LBL.Text = "7"
        Me.Status7_Tag_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status8_Tag_LBL
        '
        Me.Status8_Tag_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status8_Tag_LBL.Location = New System.Drawing.Point(97, 31)
        Me.Status8_Tag_LBL.Name = "Status8_Tag_LBL"
        Me.Status8_Tag_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status8_Tag_LBL.TabIndex = 7
        Me.Status8_Tag_LBL.Text = "8"
        Me.Status8_Tag_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status9_Tag_LBL
        '
        Me.Status9_Tag_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status9_Tag_LBL.Location = New System.Drawing.Point(143, 31)
        Me.Status9_Tag_LBL.Name = "Status9_Tag_LBL"
        Me.Status9_Tag_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status9_Tag_LBL.TabIndex = 8
        Me.Status9_Tag_LBL.Text = "9"
        Me.Status9_Tag_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status0_Tag_LBL
        '
        Me.Status0_Tag_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status0_Tag_LBL.Location = New System.Drawing.Point(189, 31)
        Me.Status0_Tag_LBL.Name = "Status0_Tag_LBL"
        Me.Status0_Tag_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status0_Tag_LBL.TabIndex = 9
        Me.Status0_Tag_LBL.Text = "0"
        Me.Status0_Tag_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label82.Location = New System.Drawing.Point(10, 207)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(108, 20)
        Me.Label82.TabIndex = 14
        Me.Label82.Text = "Vorschau Nacht"
        '
        'Statusfarben_Nacht_PNL
        '
        Me.Statusfarben_Nacht_PNL.Controls.Add(Me.Status1_Nacht_LBL)
        Me.Statusfarben_Nacht_PNL.Controls.Add(Me.Status2_Nacht_LBL)
        Me.Statusfarben_Nacht_PNL.Controls.Add(Me.Status3_Nacht_LBL)
        Me.Statusfarben_Nacht_PNL.Controls.Add(Me.Status4_Nacht_LBL)
        Me.Statusfarben_Nacht_PNL.Controls.Add(Me.Status5_Nacht_LBL)
        Me.Statusfarben_Nacht_PNL.Controls.Add(Me.Status6_Nacht_LBL)
        Me.Statusfarben_Nacht_PNL.Controls.Add(Me.Status7_Nacht_LBL)
        Me.Statusfarben_Nacht_PNL.Controls.Add(Me.Status8_Nacht_LBL)
        Me.Statusfarben_Nacht_PNL.Controls.Add(Me.Status9_Nacht_LBL)
        Me.Statusfarben_Nacht_PNL.Controls.Add(Me.Status0_Nacht_LBL)
        Me.Statusfarben_Nacht_PNL.Location = New System.Drawing.Point(10, 233)
        Me.Statusfarben_Nacht_PNL.Name = "Statusfarben_Nacht_PNL"
        Me.Statusfarben_Nacht_PNL.Size = New System.Drawing.Size(234, 56)
        Me.Statusfarben_Nacht_PNL.TabIndex = 15
        '
        'Status1_Nacht_LBL
        '
        Me.Status1_Nacht_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status1_Nacht_LBL.Location = New System.Drawing.Point(5, 5)
        Me.Status1_Nacht_LBL.Name = "Status1_Nacht_LBL"
        Me.Status1_Nacht_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status1_Nacht_LBL.TabIndex = 0
        Me.Status1_Nacht_LBL.Text = "1"
        Me.Status1_Nacht_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status2_Nacht_LBL
        '
        Me.Status2_Nacht_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status2_Nacht_LBL.Location = New System.Drawing.Point(51, 5)
        Me.Status2_Nacht_LBL.Name = "Status2_Nacht_LBL"
        Me.Status2_Nacht_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status2_Nacht_LBL.TabIndex = 1
        Me.Status2_Nacht_LBL.Text = "2"
        Me.Status2_Nacht_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status3_Nacht_LBL
        '
        Me.Status3_Nacht_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status3_Nacht_LBL.Location = New System.Drawing.Point(97, 5)
        Me.Status3_Nacht_LBL.Name = "Status3_Nacht_LBL"
        Me.Status3_Nacht_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status3_Nacht_LBL.TabIndex = 2
        Me.Status3_Nacht_LBL.Text = "3"
        Me.Status3_Nacht_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status4_Nacht_LBL
        '
        Me.Status4_Nacht_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status4_Nacht_LBL.Location = New System.Drawing.Point(143, 5)
        Me.Status4_Nacht_LBL.Name = "Status4_Nacht_LBL"
        Me.Status4_Nacht_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status4_Nacht_LBL.TabIndex = 3
        Me.Status4_Nacht_LBL.Text = "4"
        Me.Status4_Nacht_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status5_Nacht_LBL
        '
        Me.Status5_Nacht_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status5_Nacht_LBL.Location = New System.Drawing.Point(189, 5)
        Me.Status5_Nacht_LBL.Name = "Status5_Nacht_LBL"
        Me.Status5_Nacht_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status5_Nacht_LBL.TabIndex = 4
        Me.Status5_Nacht_LBL.Text = "5"
        Me.Status5_Nacht_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status6_Nacht_LBL
        '
        Me.Status6_Nacht_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status6_Nacht_LBL.Location = New System.Drawing.Point(5, 31)
        Me.Status6_Nacht_LBL.Name = "Status6_Nacht_LBL"
        Me.Status6_Nacht_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status6_Nacht_LBL.TabIndex = 5
        Me.Status6_Nacht_LBL.Text = "6"
        Me.Status6_Nacht_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status7_Nacht_LBL
        '
        Me.Status7_Nacht_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status7_Nacht_LBL.Location = New System.Drawing.Point(51, 31)
        Me.Status7_Nacht_LBL.Name = "Status7_Nacht_LBL"
        Me.Status7_Nacht_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status7_Nacht_LBL.TabIndex = 6
        Me.Status7_Nacht_LBL.Text = "7"
        Me.Status7_Nacht_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status8_Nacht_LBL
        '
        Me.Status8_Nacht_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status8_Nacht_LBL.Location = New System.Drawing.Point(97, 31)
        Me.Status8_Nacht_LBL.Name = "Status8_Nacht_LBL"
        Me.Status8_Nacht_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status8_Nacht_LBL.TabIndex = 7
        Me.Status8_Nacht_LBL.Text = "8"
        Me.Status8_Nacht_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status9_Nacht_LBL
        '
        Me.Status9_Nacht_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status9_Nacht_LBL.Location = New System.Drawing.Point(143, 31)
        Me.Status9_Nacht_LBL.Name = "Status9_Nacht_LBL"
        Me.Status9_Nacht_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status9_Nacht_LBL.TabIndex = 8
        Me.Status9_Nacht_LBL.Text = "9"
        Me.Status9_Nacht_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status0_Nacht_LBL
        '
        Me.Status0_Nacht_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status0_Nacht_LBL.Location = New System.Drawing.Point(189, 31)
        Me.Status0_Nacht_LBL.Name = "Status0_Nacht_LBL"
        Me.Status0_Nacht_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Status0_Nacht_LBL.TabIndex = 9
        Me.Status0_Nacht_LBL.Text = "0"
        Me.Status0_Nacht_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MANV
        '
        Me.MANV.AutoScroll = True
        Me.MANV.Controls.Add(Me.MANVHinweisLBL)
        Me.MANV.Controls.Add(Me.ManVbox)
        Me.MANV.Location = New System.Drawing.Point(154, 4)
        Me.MANV.Name = "MANV"
        Me.MANV.Padding = New System.Windows.Forms.Padding(3)
        Me.MANV.Size = New System.Drawing.Size(942, 687)
        Me.MANV.TabIndex = 8
        Me.MANV.Text = "MANV"
        Me.MANV.UseVisualStyleBackColor = True
        '
        'MANVHinweisLBL
        '
        Me.MANVHinweisLBL.Location = New System.Drawing.Point(10, 10)
        Me.MANVHinweisLBL.Name = "MANVHinweisLBL"
        Me.MANVHinweisLBL.Size = New System.Drawing.Size(192, 20)
        Me.MANVHinweisLBL.TabIndex = 0
        Me.MANVHinweisLBL.Text = "Bitte MANV-Stufen anpassen"
        Me.MANVHinweisLBL.ForeColor = System.Drawing.Color.Red
        '
        'ManVbox
        '
        Me.ManVbox.Controls.Add(Me.AnzahlderVerletzten)
        Me.ManVbox.Controls.Add(Me.minLabel)
        Me.ManVbox.Controls.Add(Me.maxLabel)
        Me.ManVbox.Controls.Add(Me.Stufe1Label)
        Me.ManVbox.Controls.Add(Me.Stufe1ersterWert)
        Me.ManVbox.Controls.Add(Me.Label4)
        Me.ManVbox.Controls.Add(Me.Stufe1zweiterWert)
        Me.ManVbox.Controls.Add(Me.Stufe2Label)
        Me.ManVbox.Controls.Add(Me.Stufe2ersterWert)
        Me.ManVbox.Controls.Add(Me.Label5)
        Me.ManVbox.Controls.Add(Me.Stufe2zweiterWert)
        Me.ManVbox.Controls.Add(Me.Stufe3Label)
        Me.ManVbox.Controls.Add(Me.Stufe3ersterWert)
        Me.ManVbox.Controls.Add(Me.Label6)
        Me.ManVbox.Controls.Add(Me.Stufe3zweiterWert)
        Me.ManVbox.Controls.Add(Me.Stufe4Label)
        Me.ManVbox.Controls.Add(Me.Stufe4ersterWert)
        Me.ManVbox.Controls.Add(Me.Bindestrich)
        Me.ManVbox.Controls.Add(Me.MANV_autoberechnen_CB)
        Me.ManVbox.Controls.Add(Me.MANV_vermisst_CB)
        Me.ManVbox.Controls.Add(Me.Label8)
        Me.ManVbox.Controls.Add(Me.MANV_tote_CB)
        Me.ManVbox.Controls.Add(Me.Label9)
        Me.ManVbox.Controls.Add(Me.Label7)
        Me.ManVbox.Location = New System.Drawing.Point(10, 36)
        Me.ManVbox.Name = "ManVbox"
        Me.ManVbox.Size = New System.Drawing.Size(408, 260)
        Me.ManVbox.TabIndex = 1
        Me.ManVbox.TabStop = False
        Me.ManVbox.Text = "MANV-Stufen"
        '
        'AnzahlderVerletzten
        '
        Me.AnzahlderVerletzten.Location = New System.Drawing.Point(10, 22)
        Me.AnzahlderVerletzten.Name = "AnzahlderVerletzten"
        Me.AnzahlderVerletzten.Size = New System.Drawing.Size(157, 20)
        Me.AnzahlderVerletzten.TabIndex = 0
        Me.AnzahlderVerletzten.Text = "Anzahl der Verletzten"
        '
        'minLabel
        '
        Me.minLabel.Location = New System.Drawing.Point(173, 22)
        Me.minLabel.Name = "minLabel"
        Me.minLabel.Size = New System.Drawing.Size(40, 20)
        Me.minLabel.TabIndex = 1
        Me.minLabel.Text = "von"
        '
        'maxLabel
        '
        Me.maxLabel.Location = New System.Drawing.Point(219, 22)
        Me.maxLabel.Name = "maxLabel"
        Me.maxLabel.Size = New System.Drawing.Size(40, 20)
        Me.maxLabel.TabIndex = 2
        Me.maxLabel.Text = "bis"
        '
        'Stufe1Label
        '
        Me.Stufe1Label.Location = New System.Drawing.Point(10, 48)
        Me.Stufe1Label.Name = "Stufe1Label"
        Me.Stufe1Label.Size = New System.Drawing.Size(52, 20)
        Me.Stufe1Label.TabIndex = 3
        Me.Stufe1Label.Text = "MANV 1"
        '
        'Stufe1ersterWert
        '
        Me.Stufe1ersterWert.Location = New System.Drawing.Point(68, 48)
        Me.Stufe1ersterWert.Name = "Stufe1ersterWert"
        Me.Stufe1ersterWert.Size = New System.Drawing.Size(60, 20)
        Me.Stufe1ersterWert.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(134, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 20)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "-"
        '
        'Stufe1zweiterWert
        '
        Me.Stufe1zweiterWert.Location = New System.Drawing.Point(180, 48)
        Me.Stufe1zweiterWert.Name = "Stufe1zweiterWert"
        Me.Stufe1zweiterWert.Size = New System.Drawing.Size(60, 20)
        Me.Stufe1zweiterWert.TabIndex = 6
        '
        'Stufe2Label
        '
        Me.Stufe2Label.Location = New System.Drawing.Point(10, 74)
        Me.Stufe2Label.Name = "Stufe2Label"
        Me.Stufe2Label.Size = New System.Drawing.Size(52, 20)
        Me.Stufe2Label.TabIndex = 7
        Me.Stufe2Label.Text = "MANV 2"
        '
        'Stufe2ersterWert
        '
        Me.Stufe2ersterWert.Location = New System.Drawing.Point(68, 74)
        Me.Stufe2ersterWert.Name = "Stufe2ersterWert"
        Me.Stufe2ersterWert.Size = New System.Drawing.Size(60, 20)
        Me.Stufe2ersterWert.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(134, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "-"
        '
        'Stufe2zweiterWert
        '
        Me.Stufe2zweiterWert.Location = New System.Drawing.Point(180, 74)
        Me.Stufe2zweiterWert.Name = "Stufe2zweiterWert"
        Me.Stufe2zweiterWert.Size = New System.Drawing.Size(60, 20)
        Me.Stufe2zweiterWert.TabIndex = 10
        '
        'Stufe3Label
        '
        Me.Stufe3Label.Location = New System.Drawing.Point(10, 100)
        Me.Stufe3Label.Name = "Stufe3Label"
        Me.Stufe3Label.Size = New System.Drawing.Size(52, 20)
        Me.Stufe3Label.TabIndex = 11
        Me.Stufe3Label.Text = "MANV 3"
        '
        'Stufe3ersterWert
        '
        Me.Stufe3ersterWert.Location = New System.Drawing.Point(68, 100)
        Me.Stufe3ersterWert.Name = "Stufe3ersterWert"
        Me.Stufe3ersterWert.Size = New System.Drawing.Size(60, 20)
        Me.Stufe3ersterWert.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(134, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 20)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "-"
        '
        'Stufe3zweiterWert
        '
        Me.Stufe3zweiterWert.Location = New System.Drawing.Point(180, 100)
        Me.Stufe3zweiterWert.Name = "Stufe3zweiterWert"
        Me.Stufe3zweiterWert.Size = New System.Drawing.Size(60, 20)
        Me.Stufe3zweiterWert.TabIndex = 14
        '
        'Stufe4Label
        '
        Me.Stufe4Label.Location = New System.Drawing.Point(10, 126)
        Me.Stufe4Label.Name = "Stufe4Label"
        Me.Stufe4Label.Size = New System.Drawing.Size(52, 20)
        Me.Stufe4Label.TabIndex = 15
        Me.Stufe4Label.Text = "MANV 4"
        '
        'Stufe4ersterWert
        '
        Me.Stufe4ersterWert.Location = New System.Drawing.Point(68, 126)
        Me.Stufe4ersterWert.Name = "Stufe4ersterWert"
        Me.Stufe4ersterWert.Size = New System.Drawing.Size(60, 20)
        Me.Stufe4ersterWert.TabIndex = 16
        '
        'Bindestrich
        '
        Me.Bindestrich.Location = New System.Drawing.Point(134, 126)
        Me.Bindestrich.Name = "Bindestrich"
        Me.Bindestrich.Size = New System.Drawing.Size(66, 20)
        Me.Bindestrich.TabIndex = 17
        Me.Bindestrich.Text = "und mehr"
        '
        'MANV_autoberechnen_CB
        '
        Me.MANV_autoberechnen_CB.Location = New System.Drawing.Point(10, 152)
        Me.MANV_autoberechnen_CB.Name = "MANV_autoberechnen_CB"
        Me.MANV_autoberechnen_CB.Size = New System.Drawing.Size(261, 20)
        Me.MANV_autoberechnen_CB.TabIndex = 18
        Me.MANV_autoberechnen_CB.Text = "Obergrenzen automatisch berechnen"
        Me.MANV_autoberechnen_CB.UseVisualStyleBackColor = True
        '
        'MANV_vermisst_CB
        '
        Me.MANV_vermisst_CB.Location = New System.Drawing.Point(10, 178)
        Me.MANV_vermisst_CB.Name = "MANV_vermisst_CB"
        Me.MANV_vermisst_CB.Size = New System.Drawing.Size(163, 20)
        Me.MANV_vermisst_CB.TabIndex = 19
        Me.MANV_vermisst_CB.Text = "Vermisste mitzählen"
        Me.MANV_vermisst_CB.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(179, 178)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 20)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = ""
        '
        'MANV_tote_CB
        '
        Me.MANV_tote_CB.Location = New System.Drawing.Point(10, 204)
        Me.MANV_tote_CB.Name = "MANV_tote_CB"
        Me.MANV_tote_CB.Size = New System.Drawing.Size(128, 20)
        Me.MANV_tote_CB.TabIndex = 21
        Me.MANV_tote_CB.Text = "Tote mitzählen"
        Me.MANV_tote_CB.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(144, 204)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 20)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 230)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(388, 20)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Die Stufe richtet sich nach der Anzahl der Verletzten."
        '
        'Benutzersystem
        '
        Me.Benutzersystem.AutoScroll = True
        Me.Benutzersystem.Controls.Add(Me.Benutzersystem_LBL)
        Me.Benutzersystem.Controls.Add(Me.Benutersystem_CB)
        Me.Benutzersystem.Controls.Add(Me.Mehrbenutzer_GB)
        Me.Benutzersystem.Controls.Add(Me.Einzelbenutzer_Datenbank_GB)
        Me.Benutzersystem.Controls.Add(Me.Mehrbenutzer_Datenbank_GB)
        Me.Benutzersystem.Location = New System.Drawing.Point(154, 4)
        Me.Benutzersystem.Name = "Benutzersystem"
        Me.Benutzersystem.Padding = New System.Windows.Forms.Padding(3)
        Me.Benutzersystem.Size = New System.Drawing.Size(942, 687)
        Me.Benutzersystem.TabIndex = 9
        Me.Benutzersystem.Text = "Benutzersystem"
        Me.Benutzersystem.UseVisualStyleBackColor = True
        '
        'Benutzersystem_LBL
        '
        Me.Benutzersystem_LBL.Location = New System.Drawing.Point(10, 10)
        Me.Benutzersystem_LBL.Name = "Benutzersystem_LBL"
        Me.Benutzersystem_LBL.Size = New System.Drawing.Size(115, 20)
        Me.Benutzersystem_LBL.TabIndex = 0
        Me.Benutzersystem_LBL.Text = "Benutzersystem:"
        '
        'Benutersystem_CB
        '
        Me.Benutersystem_CB.FormattingEnabled = True
        Me.Benutersystem_CB.Location = New System.Drawing.Point(131, 10)
        Me.Benutersystem_CB.Name = "Benutersystem_CB"
        Me.Benutersystem_CB.Size = New System.Drawing.Size(200, 21)
        Me.Benutersystem_CB.TabIndex = 1
        Me.Benutersystem_CB.Items.AddRange(New Object() {"Einzelbenutzer", "Mehrbenutzer"})
        Me.Benutersystem_CB.Text = "Einzelbenutzer"
        '
        'Mehrbenutzer_GB
        '
        Me.Mehrbenutzer_GB.Controls.Add(Me.Anwender_RB)
        Me.Mehrbenutzer_GB.Controls.Add(Me.Server_RB)
        Me.Mehrbenutzer_GB.Controls.Add(Me.IP_LBL)
        Me.Mehrbenutzer_GB.Controls.Add(Me.IP_TXT)
        Me.Mehrbenutzer_GB.Location = New System.Drawing.Point(10, 37)
        Me.Mehrbenutzer_GB.Name = "Mehrbenutzer_GB"
        Me.Mehrbenutzer_GB.Size = New System.Drawing.Size(362, 78)
        Me.Mehrbenutzer_GB.TabIndex = 2
        Me.Mehrbenutzer_GB.TabStop = False
        Me.Mehrbenutzer_GB.Text = "Mehrbenutzer"
        Me.Mehrbenutzer_GB.Enabled = False
        '
        'Anwender_RB
        '
        Me.Anwender_RB.Location = New System.Drawing.Point(10, 22)
        Me.Anwender_RB.Name = "Anwender_RB"
        Me.Anwender_RB.Size = New System.Drawing.Size(149, 20)
        Me.Anwender_RB.TabIndex = 0
        Me.Anwender_RB.Text = "Anwender (Client)"
        Me.Anwender_RB.UseVisualStyleBackColor = True
        '
        'Server_RB
        '
        Me.Server_RB.Location = New System.Drawing.Point(165, 22)
        Me.Server_RB.Name = "Server_RB"
        Me.Server_RB.Size = New System.Drawing.Size(72, 20)
        Me.Server_RB.TabIndex = 1
        Me.Server_RB.Text = "Server"
        Me.Server_RB.UseVisualStyleBackColor = True
        '
        'IP_LBL
        '
        Me.IP_LBL.Location = New System.Drawing.Point(10, 48)
        Me.IP_LBL.Name = "IP_LBL"
        Me.IP_LBL.Size = New System.Drawing.Size(136, 20)
        Me.IP_LBL.TabIndex = 2
        Me.IP_LBL.Text = "IP-Adresse Server:"
        '
        'IP_TXT
        '
        Me.IP_TXT.Location = New System.Drawing.Point(152, 48)
        Me.IP_TXT.Name = "IP_TXT"
        Me.IP_TXT.Size = New System.Drawing.Size(200, 20)
        Me.IP_TXT.TabIndex = 3
        '
        'Einzelbenutzer_Datenbank_GB
        '
        Me.Einzelbenutzer_Datenbank_GB.Controls.Add(Me.Label39)
        Me.Einzelbenutzer_Datenbank_GB.Controls.Add(Me.Einzelbenutzer_Pfad_DB_RTB)
        Me.Einzelbenutzer_Datenbank_GB.Controls.Add(Me.einzelbenutzer_DB_BTN)
        Me.Einzelbenutzer_Datenbank_GB.Controls.Add(Me.Einzelbenutzer_Pfad_leeren_BTN)
        Me.Einzelbenutzer_Datenbank_GB.Location = New System.Drawing.Point(10, 121)
        Me.Einzelbenutzer_Datenbank_GB.Name = "Einzelbenutzer_Datenbank_GB"
        Me.Einzelbenutzer_Datenbank_GB.Size = New System.Drawing.Size(620, 129)
        Me.Einzelbenutzer_Datenbank_GB.TabIndex = 3
        Me.Einzelbenutzer_Datenbank_GB.TabStop = False
        Me.Einzelbenutzer_Datenbank_GB.Text = "Einzelbenutzer-Datenbank"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(10, 22)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(45, 20)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Pfad:"
        '
        'Einzelbenutzer_Pfad_DB_RTB
        '
        Me.Einzelbenutzer_Pfad_DB_RTB.Location = New System.Drawing.Point(10, 48)
        Me.Einzelbenutzer_Pfad_DB_RTB.Name = "Einzelbenutzer_Pfad_DB_RTB"
        Me.Einzelbenutzer_Pfad_DB_RTB.Size = New System.Drawing.Size(600, 40)
        Me.Einzelbenutzer_Pfad_DB_RTB.TabIndex = 1
        Me.Einzelbenutzer_Pfad_DB_RTB.ReadOnly = True
        '
        'einzelbenutzer_DB_BTN
        '
        Me.einzelbenutzer_DB_BTN.Location = New System.Drawing.Point(10, 94)
        Me.einzelbenutzer_DB_BTN.Name = "einzelbenutzer_DB_BTN"
        Me.einzelbenutzer_DB_BTN.Size = New System.Drawing.Size(136, 25)
        Me.einzelbenutzer_DB_BTN.TabIndex = 2
        Me.einzelbenutzer_DB_BTN.Text = "Datenbank wählen"
        Me.einzelbenutzer_DB_BTN.UseVisualStyleBackColor = True
        '
        'Einzelbenutzer_Pfad_leeren_BTN
        '
        Me.Einzelbenutzer_Pfad_leeren_BTN.Location = New System.Drawing.Point(152, 94)
        Me.Einzelbenutzer_Pfad_leeren_BTN.Name = "Einzelbenutzer_Pfad_leeren_BTN"
        Me.Einzelbenutzer_Pfad_leeren_BTN.Size = New System.Drawing.Size(101, 25)
        Me.Einzelbenutzer_Pfad_leeren_BTN.TabIndex = 3
        Me.Einzelbenutzer_Pfad_leeren_BTN.Text = "Pfad leeren"
        Me.Einzelbenutzer_Pfad_leeren_BTN.UseVisualStyleBackColor = True
        '
        'Mehrbenutzer_Datenbank_GB
        '
        Me.Mehrbenutzer_Datenbank_GB.Controls.Add(Me.Mehrbenutzer_Pfad_LBL)
        Me.Mehrbenutzer_Datenbank_GB.Controls.Add(Me.Mehrbenutzer_Pfad_DB_RTB)
        Me.Mehrbenutzer_Datenbank_GB.Controls.Add(Me.mehrbenutzer_DB_BTN)
        Me.Mehrbenutzer_Datenbank_GB.Controls.Add(Me.Mehrbenutzer_Pfad_leeren_BTN)
        Me.Mehrbenutzer_Datenbank_GB.Location = New System.Drawing.Point(10, 256)
        Me.Mehrbenutzer_Datenbank_GB.Name = "Mehrbenutzer_Datenbank_GB"
        Me.Mehrbenutzer_Datenbank_GB.Size = New System.Drawing.Size(620, 129)
        Me.Mehrbenutzer_Datenbank_GB.TabIndex = 4
        Me.Mehrbenutzer_Datenbank_GB.TabStop = False
        Me.Mehrbenutzer_Datenbank_GB.Text = "Mehrbenutzer-Datenbank"
        '
        'Mehrbenutzer_Pfad_LBL
        '
        Me.Mehrbenutzer_Pfad_LBL.Location = New System.Drawing.Point(10, 22)
        Me.Mehrbenutzer_Pfad_LBL.Name = "Mehrbenutzer_Pfad_LBL"
        Me.Mehrbenutzer_Pfad_LBL.Size = New System.Drawing.Size(45, 20)
        Me.Mehrbenutzer_Pfad_LBL.TabIndex = 0
        Me.Mehrbenutzer_Pfad_LBL.Text = "Pfad:"
        '
        'Mehrbenutzer_Pfad_DB_RTB
        '
        Me.Mehrbenutzer_Pfad_DB_RTB.Location = New System.Drawing.Point(10, 48)
        Me.Mehrbenutzer_Pfad_DB_RTB.Name = "Mehrbenutzer_Pfad_DB_RTB"
        Me.Mehrbenutzer_Pfad_DB_RTB.Size = New System.Drawing.Size(600, 40)
        Me.Mehrbenutzer_Pfad_DB_RTB.TabIndex = 1
        Me.Mehrbenutzer_Pfad_DB_RTB.ReadOnly = True
        '
        'mehrbenutzer_DB_BTN
        '
        Me.mehrbenutzer_DB_BTN.Location = New System.Drawing.Point(10, 94)
        Me.mehrbenutzer_DB_BTN.Name = "mehrbenutzer_DB_BTN"
        Me.mehrbenutzer_DB_BTN.Size = New System.Drawing.Size(136, 25)
        Me.mehrbenutzer_DB_BTN.TabIndex = 2
        Me.mehrbenutzer_DB_BTN.Text = "Datenbank wählen"
        Me.mehrbenutzer_DB_BTN.UseVisualStyleBackColor = True
        '
        'Mehrbenutzer_Pfad_leeren_BTN
        '
        Me.Mehrbenutzer_Pfad_leeren_BTN.Location = New System.Drawing.Point(152, 94)
        Me.Mehrbenutzer_Pfad_leeren_BTN.Name = "Mehrbenutzer_Pfad_leeren_BTN"
        Me.Mehrbenutzer_Pfad_leeren_BTN.Size = New System.Drawing.Size(101, 25)
        Me.Mehrbenutzer_Pfad_leeren_BTN.TabIndex = 3
        Me.Mehrbenutzer_Pfad_leeren_BTN.Text = "Pfad leeren"
        Me.Mehrbenutzer_Pfad_leeren_BTN.UseVisualStyleBackColor = True
        '
        'Backup
        '
        Me.Backup.AutoScroll = True
        Me.Backup.Controls.Add(Me.Backup_verwenden_CB)
        Me.Backup.Controls.Add(Me.Local_RB)
        Me.Backup.Controls.Add(Me.Computer_RB)
        Me.Backup.Controls.Add(Me.Backup_deaktiviert_RB)
        Me.Backup.Controls.Add(Me.Local_LBL)
        Me.Backup.Controls.Add(Me.Computer_GB)
        Me.Backup.Controls.Add(Me.Backup_interval_LBL)
        Me.Backup.Controls.Add(Me.Backup_interval_TXT)
        Me.Backup.Controls.Add(Me.Backupjetzt_BTN)
        Me.Backup.Controls.Add(Me.Backup_übersicht_LBL)
        Me.Backup.Controls.Add(Me.Backup_Übersicht_neu_laden_BTN)
        Me.Backup.Controls.Add(Me.TreeView1)
        Me.Backup.Controls.Add(Me.Backup_übersicht_LV)
        Me.Backup.Controls.Add(Me.Backup_wiederherstellen_BTN)
        Me.Backup.Controls.Add(Me.Backup_löschen_GB)
        Me.Backup.Location = New System.Drawing.Point(154, 4)
        Me.Backup.Name = "Backup"
        Me.Backup.Padding = New System.Windows.Forms.Padding(3)
        Me.Backup.Size = New System.Drawing.Size(942, 687)
        Me.Backup.TabIndex = 10
        Me.Backup.Text = "Backup"
        Me.Backup.UseVisualStyleBackColor = True
        '
        'Backup_verwenden_CB
        '
        Me.Backup_verwenden_CB.Location = New System.Drawing.Point(10, 10)
        Me.Backup_verwenden_CB.Name = "Backup_verwenden_CB"
        Me.Backup_verwenden_CB.Size = New System.Drawing.Size(233, 20)
        Me.Backup_verwenden_CB.TabIndex = 0
        Me.Backup_verwenden_CB.Text = "Datenbank Backup aktivieren ?"
        Me.Backup_verwenden_CB.UseVisualStyleBackColor = True
        '
        'Local_RB
        '
        Me.Local_RB.Location = New System.Drawing.Point(10, 36)
        Me.Local_RB.Name = "Local_RB"
        Me.Local_RB.Size = New System.Drawing.Size(184, 20)
        Me.Local_RB.TabIndex = 1
        Me.Local_RB.Text = "Lokal (Programmordner)"
        Me.Local_RB.UseVisualStyleBackColor = True
        '
        'Computer_RB
        '
        Me.Computer_RB.Location = New System.Drawing.Point(200, 36)
        Me.Computer_RB.Name = "Computer_RB"
        Me.Computer_RB.Size = New System.Drawing.Size(135, 20)
        Me.Computer_RB.TabIndex = 2
        Me.Computer_RB.Text = "Computer (Pfad)"
        Me.Computer_RB.UseVisualStyleBackColor = True
        '
        'Backup_deaktiviert_RB
        '
        Me.Backup_deaktiviert_RB.Location = New System.Drawing.Point(341, 36)
        Me.Backup_deaktiviert_RB.Name = "Backup_deaktiviert_RB"
        Me.Backup_deaktiviert_RB.Size = New System.Drawing.Size(107, 20)
        Me.Backup_deaktiviert_RB.TabIndex = 3
        Me.Backup_deaktiviert_RB.Text = "Deaktiviert"
        Me.Backup_deaktiviert_RB.UseVisualStyleBackColor = True
        '
        'Local_LBL
        '
        Me.Local_LBL.Location = New System.Drawing.Point(10, 62)
        Me.Local_LBL.Name = "Local_LBL"
        Me.Local_LBL.Size = New System.Drawing.Size(339, 20)
        Me.Local_LBL.TabIndex = 4
        Me.Local_LBL.Text = "Lokal: Backups im Ordner ""Backup"" des Programms"
        '
        'Computer_GB
        '
        Me.Computer_GB.Controls.Add(Me.Zielpfad_LBL)
        Me.Computer_GB.Controls.Add(Me.Computerpfad_TXT)
        Me.Computer_GB.Controls.Add(Me.Computer_pfad_Browse_BTN)
        Me.Computer_GB.Location = New System.Drawing.Point(10, 88)
        Me.Computer_GB.Name = "Computer_GB"
        Me.Computer_GB.Size = New System.Drawing.Size(606, 57)
        Me.Computer_GB.TabIndex = 5
        Me.Computer_GB.TabStop = False
        Me.Computer_GB.Text = "Computer"
        '
        'Zielpfad_LBL
        '
        Me.Zielpfad_LBL.Location = New System.Drawing.Point(10, 22)
        Me.Zielpfad_LBL.Name = "Zielpfad_LBL"
        Me.Zielpfad_LBL.Size = New System.Drawing.Size(73, 20)
        Me.Zielpfad_LBL.TabIndex = 0
        Me.Zielpfad_LBL.Text = "Zielpfad:"
        '
        'Computerpfad_TXT
        '
        Me.Computerpfad_TXT.Location = New System.Drawing.Point(89, 22)
        Me.Computerpfad_TXT.Name = "Computerpfad_TXT"
        Me.Computerpfad_TXT.Size = New System.Drawing.Size(400, 20)
        Me.Computerpfad_TXT.TabIndex = 1
        '
        'Computer_pfad_Browse_BTN
        '
        Me.Computer_pfad_Browse_BTN.Location = New System.Drawing.Point(495, 22)
        Me.Computer_pfad_Browse_BTN.Name = "Computer_pfad_Browse_BTN"
        Me.Computer_pfad_Browse_BTN.Size = New System.Drawing.Size(101, 25)
        Me.Computer_pfad_Browse_BTN.TabIndex = 2
        Me.Computer_pfad_Browse_BTN.Text = "Durchsuchen"
        Me.Computer_pfad_Browse_BTN.UseVisualStyleBackColor = True
        '
        'Backup_interval_LBL
        '
        Me.Backup_interval_LBL.Location = New System.Drawing.Point(10, 151)
        Me.Backup_interval_LBL.Name = "Backup_interval_LBL"
        Me.Backup_interval_LBL.Size = New System.Drawing.Size(150, 20)
        Me.Backup_interval_LBL.TabIndex = 6
        Me.Backup_interval_LBL.Text = "Intervall (Minuten):"
        '
        'Backup_interval_TXT
        '
        Me.Backup_interval_TXT.Location = New System.Drawing.Point(166, 151)
        Me.Backup_interval_TXT.Name = "Backup_interval_TXT"
        Me.Backup_interval_TXT.Size = New System.Drawing.Size(60, 20)
        Me.Backup_interval_TXT.TabIndex = 7
        '
        'Backupjetzt_BTN
        '
        Me.Backupjetzt_BTN.Location = New System.Drawing.Point(232, 151)
        Me.Backupjetzt_BTN.Name = "Backupjetzt_BTN"
        Me.Backupjetzt_BTN.Size = New System.Drawing.Size(108, 25)
        Me.Backupjetzt_BTN.TabIndex = 8
        Me.Backupjetzt_BTN.Text = "Backup jetzt"
        Me.Backupjetzt_BTN.UseVisualStyleBackColor = True
        '
        'Backup_übersicht_LBL
        '
        Me.Backup_übersicht_LBL.Location = New System.Drawing.Point(10, 182)
        Me.Backup_übersicht_LBL.Name = "Backup_übersicht_LBL"
        Me.Backup_übersicht_LBL.Size = New System.Drawing.Size(136, 20)
        Me.Backup_übersicht_LBL.TabIndex = 9
        Me.Backup_übersicht_LBL.Text = "Vorhandene Backups"
        '
        'Backup_Übersicht_neu_laden_BTN
        '
        Me.Backup_Übersicht_neu_laden_BTN.Location = New System.Drawing.Point(152, 182)
        Me.Backup_Übersicht_neu_laden_BTN.Name = "Backup_Übersicht_neu_laden_BTN"
        Me.Backup_Übersicht_neu_laden_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Backup_Übersicht_neu_laden_BTN.TabIndex = 10
        Me.Backup_Übersicht_neu_laden_BTN.Text = "Neu laden"
        Me.Backup_Übersicht_neu_laden_BTN.UseVisualStyleBackColor = True
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(10, 213)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(250, 250)
        Me.TreeView1.TabIndex = 11
        '
        'Backup_übersicht_LV
        '
        Me.Backup_übersicht_LV.Location = New System.Drawing.Point(266, 213)
        Me.Backup_übersicht_LV.Name = "Backup_übersicht_LV"
        Me.Backup_übersicht_LV.Size = New System.Drawing.Size(400, 250)
        Me.Backup_übersicht_LV.TabIndex = 12
        Me.Backup_übersicht_LV.HideSelection = False
        Me.Backup_übersicht_LV.MultiSelect = False
        Me.Backup_übersicht_LV.View = System.Windows.Forms.View.List
        '
        'Backup_wiederherstellen_BTN
        '
        Me.Backup_wiederherstellen_BTN.Location = New System.Drawing.Point(10, 469)
        Me.Backup_wiederherstellen_BTN.Name = "Backup_wiederherstellen_BTN"
        Me.Backup_wiederherstellen_BTN.Size = New System.Drawing.Size(136, 25)
        Me.Backup_wiederherstellen_BTN.TabIndex = 13
        Me.Backup_wiederherstellen_BTN.Text = "Wiederherstellen"
        Me.Backup_wiederherstellen_BTN.UseVisualStyleBackColor = True
        Me.Backup_wiederherstellen_BTN.Enabled = False
        '
        'Backup_löschen_GB
        '
        Me.Backup_löschen_GB.Controls.Add(Me.Backup_löschen_BTN)
        Me.Backup_löschen_GB.Controls.Add(Me.Alle_Backup_löschen_BTN)
        Me.Backup_löschen_GB.Location = New System.Drawing.Point(10, 500)
        Me.Backup_löschen_GB.Name = "Backup_löschen_GB"
        Me.Backup_löschen_GB.Size = New System.Drawing.Size(312, 57)
        Me.Backup_löschen_GB.TabIndex = 14
        Me.Backup_löschen_GB.TabStop = False
        Me.Backup_löschen_GB.Text = "Löschen"
        '
        'Backup_löschen_BTN
        '
        Me.Backup_löschen_BTN.Location = New System.Drawing.Point(10, 22)
        Me.Backup_löschen_BTN.Name = "Backup_löschen_BTN"
        Me.Backup_löschen_BTN.Size = New System.Drawing.Size(122, 25)
        Me.Backup_löschen_BTN.TabIndex = 0
        Me.Backup_löschen_BTN.Text = "Backup löschen"
        Me.Backup_löschen_BTN.UseVisualStyleBackColor = True
        Me.Backup_löschen_BTN.Enabled = False
        '
        'Alle_Backup_löschen_BTN
        '
        Me.Alle_Backup_löschen_BTN.Location = New System.Drawing.Point(138, 22)
        Me.Alle_Backup_löschen_BTN.Name = "Alle_Backup_löschen_BTN"
        Me.Alle_Backup_löschen_BTN.Size = New System.Drawing.Size(164, 25)
        Me.Alle_Backup_löschen_BTN.TabIndex = 1
        Me.Alle_Backup_löschen_BTN.Text = "Alle Backups löschen"
        Me.Alle_Backup_löschen_BTN.UseVisualStyleBackColor = True
        '
        'Logfile
        '
        Me.Logfile.AutoScroll = True
        Me.Logfile.Controls.Add(Me.FehlerlogGB)
        Me.Logfile.Controls.Add(Me.ServerlogGB)
        Me.Logfile.Controls.Add(Me.GroupBox1)
        Me.Logfile.Location = New System.Drawing.Point(154, 4)
        Me.Logfile.Name = "Logfile"
        Me.Logfile.Padding = New System.Windows.Forms.Padding(3)
        Me.Logfile.Size = New System.Drawing.Size(942, 687)
        Me.Logfile.TabIndex = 11
        Me.Logfile.Text = "Logfiles"
        Me.Logfile.UseVisualStyleBackColor = True
        '
        'FehlerlogGB
        '
        Me.FehlerlogGB.Controls.Add(Me.LogZeilenLBL)
        Me.FehlerlogGB.Controls.Add(Me.letzterLogeintragLBL)
        Me.FehlerlogGB.Controls.Add(Me.Fehler_Logfile_RTB)
        Me.FehlerlogGB.Controls.Add(Me.Logfile_Öffnen_BTN)
        Me.FehlerlogGB.Controls.Add(Me.Logfile_Löschen_BTN)
        Me.FehlerlogGB.Controls.Add(Me.Fehlermelden_BTN)
        Me.FehlerlogGB.Location = New System.Drawing.Point(10, 10)
        Me.FehlerlogGB.Name = "FehlerlogGB"
        Me.FehlerlogGB.Size = New System.Drawing.Size(870, 389)
        Me.FehlerlogGB.TabIndex = 0
        Me.FehlerlogGB.TabStop = False
        Me.FehlerlogGB.Text = "Fehlerlog"
        '
        'LogZeilenLBL
        '
        Me.LogZeilenLBL.Location = New System.Drawing.Point(10, 22)
        Me.LogZeilenLBL.Name = "LogZeilenLBL"
        Me.LogZeilenLBL.Size = New System.Drawing.Size(206, 20)
        Me.LogZeilenLBL.TabIndex = 0
        Me.LogZeilenLBL.Text = "Das Logfile enthält 0 Zeilen"
        '
        'letzterLogeintragLBL
        '
        Me.letzterLogeintragLBL.Location = New System.Drawing.Point(222, 22)
        Me.letzterLogeintragLBL.Name = "letzterLogeintragLBL"
        Me.letzterLogeintragLBL.Size = New System.Drawing.Size(40, 20)
        Me.letzterLogeintragLBL.TabIndex = 1
        Me.letzterLogeintragLBL.Text = ""
        '
        'Fehler_Logfile_RTB
        '
        Me.Fehler_Logfile_RTB.Location = New System.Drawing.Point(10, 48)
        Me.Fehler_Logfile_RTB.Name = "Fehler_Logfile_RTB"
        Me.Fehler_Logfile_RTB.Size = New System.Drawing.Size(850, 300)
        Me.Fehler_Logfile_RTB.TabIndex = 2
        Me.Fehler_Logfile_RTB.ReadOnly = True
        '
        'Logfile_Öffnen_BTN
        '
        Me.Logfile_Öffnen_BTN.Location = New System.Drawing.Point(10, 354)
        Me.Logfile_Öffnen_BTN.Name = "Logfile_Öffnen_BTN"
        Me.Logfile_Öffnen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Logfile_Öffnen_BTN.TabIndex = 3
        Me.Logfile_Öffnen_BTN.Text = "Öffnen"
        Me.Logfile_Öffnen_BTN.UseVisualStyleBackColor = True
        '
        'Logfile_Löschen_BTN
        '
        Me.Logfile_Löschen_BTN.Location = New System.Drawing.Point(106, 354)
        Me.Logfile_Löschen_BTN.Name = "Logfile_Löschen_BTN"
        Me.Logfile_Löschen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Logfile_Löschen_BTN.TabIndex = 4
        Me.Logfile_Löschen_BTN.Text = "Löschen"
        Me.Logfile_Löschen_BTN.UseVisualStyleBackColor = True
        '
        'Fehlermelden_BTN
        '
        Me.Fehlermelden_BTN.Location = New System.Drawing.Point(202, 354)
        Me.Fehlermelden_BTN.Name = "Fehlermelden_BTN"
        Me.Fehlermelden_BTN.Size = New System.Drawing.Size(115, 25)
        Me.Fehlermelden_BTN.TabIndex = 5
        Me.Fehlermelden_BTN.Text = "Fehler melden"
        Me.Fehlermelden_BTN.UseVisualStyleBackColor = True
        '
        'ServerlogGB
        '
        Me.ServerlogGB.Controls.Add(Me.Serverlogfile_öffnen_BTN)
        Me.ServerlogGB.Controls.Add(Me.Serverlog_löschen_BTN)
        Me.ServerlogGB.Location = New System.Drawing.Point(10, 405)
        Me.ServerlogGB.Name = "ServerlogGB"
        Me.ServerlogGB.Size = New System.Drawing.Size(206, 57)
        Me.ServerlogGB.TabIndex = 1
        Me.ServerlogGB.TabStop = False
        Me.ServerlogGB.Text = "Serverlog"
        '
        'Serverlogfile_öffnen_BTN
        '
        Me.Serverlogfile_öffnen_BTN.Location = New System.Drawing.Point(10, 22)
        Me.Serverlogfile_öffnen_BTN.Name = "Serverlogfile_öffnen_BTN"
        Me.Serverlogfile_öffnen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Serverlogfile_öffnen_BTN.TabIndex = 0
        Me.Serverlogfile_öffnen_BTN.Text = "Öffnen"
        Me.Serverlogfile_öffnen_BTN.UseVisualStyleBackColor = True
        '
        'Serverlog_löschen_BTN
        '
        Me.Serverlog_löschen_BTN.Location = New System.Drawing.Point(106, 22)
        Me.Serverlog_löschen_BTN.Name = "Serverlog_löschen_BTN"
        Me.Serverlog_löschen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Serverlog_löschen_BTN.TabIndex = 1
        Me.Serverlog_löschen_BTN.Text = "Löschen"
        Me.Serverlog_löschen_BTN.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Backuplogfile_öffnen_BTN)
        Me.GroupBox1.Controls.Add(Me.Backuplogfile_löschen_BTN)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 468)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(206, 57)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Backuplog"
        '
        'Backuplogfile_öffnen_BTN
        '
        Me.Backuplogfile_öffnen_BTN.Location = New System.Drawing.Point(10, 22)
        Me.Backuplogfile_öffnen_BTN.Name = "Backuplogfile_öffnen_BTN"
        Me.Backuplogfile_öffnen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Backuplogfile_öffnen_BTN.TabIndex = 0
        Me.Backuplogfile_öffnen_BTN.Text = "Öffnen"
        Me.Backuplogfile_öffnen_BTN.UseVisualStyleBackColor = True
        '
        'Backuplogfile_löschen_BTN
        '
        Me.Backuplogfile_löschen_BTN.Location = New System.Drawing.Point(106, 22)
        Me.Backuplogfile_löschen_BTN.Name = "Backuplogfile_löschen_BTN"
        Me.Backuplogfile_löschen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Backuplogfile_löschen_BTN.TabIndex = 1
        Me.Backuplogfile_löschen_BTN.Text = "Löschen"
        Me.Backuplogfile_löschen_BTN.UseVisualStyleBackColor = True
        '
        'Adminlog
        '
        Me.Adminlog.AutoScroll = True
        Me.Adminlog.Controls.Add(Me.Adminlog_Bearbeitung_PNL)
        Me.Adminlog.Controls.Add(Me.Adminlog_DGV)
        Me.Adminlog.Location = New System.Drawing.Point(154, 4)
        Me.Adminlog.Name = "Adminlog"
        Me.Adminlog.Padding = New System.Windows.Forms.Padding(3)
        Me.Adminlog.Size = New System.Drawing.Size(942, 687)
        Me.Adminlog.TabIndex = 12
        Me.Adminlog.Text = "Adminlog"
        Me.Adminlog.UseVisualStyleBackColor = True
        '
        'Adminlog_Bearbeitung_PNL
        '
        Me.Adminlog_Bearbeitung_PNL.Controls.Add(Me.Label42)
        Me.Adminlog_Bearbeitung_PNL.Controls.Add(Me.Adminlog_zahl_LBL)
        Me.Adminlog_Bearbeitung_PNL.Controls.Add(Me.Adminlog_allelöschen_BTN)
        Me.Adminlog_Bearbeitung_PNL.Location = New System.Drawing.Point(10, 10)
        Me.Adminlog_Bearbeitung_PNL.Name = "Adminlog_Bearbeitung_PNL"
        Me.Adminlog_Bearbeitung_PNL.Size = New System.Drawing.Size(243, 35)
        Me.Adminlog_Bearbeitung_PNL.TabIndex = 0
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(5, 5)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(73, 20)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Einträge:"
        '
        'Adminlog_zahl_LBL
        '
        Me.Adminlog_zahl_LBL.Location = New System.Drawing.Point(84, 5)
        Me.Adminlog_zahl_LBL.Name = "Adminlog_zahl_LBL"
        Me.Adminlog_zahl_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Adminlog_zahl_LBL.TabIndex = 1
        Me.Adminlog_zahl_LBL.Text = "0"
        '
        'Adminlog_allelöschen_BTN
        '
        Me.Adminlog_allelöschen_BTN.Location = New System.Drawing.Point(130, 5)
        Me.Adminlog_allelöschen_BTN.Name = "Adminlog_allelöschen_BTN"
        Me.Adminlog_allelöschen_BTN.Size = New System.Drawing.Size(108, 25)
        Me.Adminlog_allelöschen_BTN.TabIndex = 2
        Me.Adminlog_allelöschen_BTN.Text = "Alle löschen"
        Me.Adminlog_allelöschen_BTN.UseVisualStyleBackColor = True
        '
        'Adminlog_DGV
        '
        Me.Adminlog_DGV.AllowUserToAddRows = False
        Me.Adminlog_DGV.AllowUserToDeleteRows = False
        Me.Adminlog_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Adminlog_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Adminlog_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Information, Me.DataGridViewTextBoxColumn8})
        Me.Adminlog_DGV.Location = New System.Drawing.Point(10, 51)
        Me.Adminlog_DGV.MultiSelect = False
        Me.Adminlog_DGV.Name = "Adminlog_DGV"
        Me.Adminlog_DGV.ReadOnly = True
        Me.Adminlog_DGV.RowHeadersVisible = False
        Me.Adminlog_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Adminlog_DGV.Size = New System.Drawing.Size(920, 250)
        Me.Adminlog_DGV.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Datum"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Formular"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'Information
        '
        Me.Information.HeaderText = "Info"
        Me.Information.Name = "Information"
        Me.Information.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Disponent"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'Statistik
        '
        Me.Statistik.AutoScroll = True
        Me.Statistik.Controls.Add(Me.Statistik_PNL)
        Me.Statistik.Location = New System.Drawing.Point(154, 4)
        Me.Statistik.Name = "Statistik"
        Me.Statistik.Padding = New System.Windows.Forms.Padding(3)
        Me.Statistik.Size = New System.Drawing.Size(942, 687)
        Me.Statistik.TabIndex = 13
        Me.Statistik.Text = "Statistik"
        Me.Statistik.UseVisualStyleBackColor = True
        '
        'Statistik_PNL
        '
        Me.Statistik_PNL.Controls.Add(Me.Statistik_Fahrzeuge_GB)
        Me.Statistik_PNL.Controls.Add(Me.Statistik_Datenbank_GB)
        Me.Statistik_PNL.Controls.Add(Me.Statistik_Disponenten_GB)
        Me.Statistik_PNL.Controls.Add(Me.Statsitik_Einsatz_GB)
        Me.Statistik_PNL.Controls.Add(Me.Statistik_Alarmstichworte_GB)
        Me.Statistik_PNL.Controls.Add(Me.Statistik_Helfer_GB)
        Me.Statistik_PNL.Controls.Add(Me.GroupBox6)
        Me.Statistik_PNL.Controls.Add(Me.Statistik_FunkschlüsselRD_GB)
        Me.Statistik_PNL.Controls.Add(Me.Statistik_Durchsagen_GB)
        Me.Statistik_PNL.Controls.Add(Me.Statistik_Rettungskarten_GB)
        Me.Statistik_PNL.Controls.Add(Me.Statistik_Ton_Alarmierung_GB)
        Me.Statistik_PNL.Controls.Add(Me.Statistik_Straßenverzeichnis_GB)
        Me.Statistik_PNL.Controls.Add(Me.Statistik_Telefonbuch_GB)
        Me.Statistik_PNL.Controls.Add(Me.Statistik_Hydranten_GB)
        Me.Statistik_PNL.Controls.Add(Me.Statistik_Objekte_GB)
        Me.Statistik_PNL.Location = New System.Drawing.Point(10, 10)
        Me.Statistik_PNL.Name = "Statistik_PNL"
        Me.Statistik_PNL.Size = New System.Drawing.Size(892, 1032)
        Me.Statistik_PNL.TabIndex = 0
        '
        'Statistik_Fahrzeuge_GB
        '
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.FeuerwehrLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.FWZahlLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.RettungsdienstLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.RDZahlLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.PolizeiLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.PolZahlLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.THWLB)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.THWZahlLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.DLRGLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.DLRGZahlLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.BundeswehrLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.BWZahlLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.Label46)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.WWZahlLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.Label41)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.RHS_ZahL_LBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.StrichLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.gesamtLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.GesamtZahlLBL)
        Me.Statistik_Fahrzeuge_GB.Controls.Add(Me.Statistik_nicht_zugeordnet_PNL)
        Me.Statistik_Fahrzeuge_GB.Location = New System.Drawing.Point(5, 5)
        Me.Statistik_Fahrzeuge_GB.Name = "Statistik_Fahrzeuge_GB"
        Me.Statistik_Fahrzeuge_GB.Size = New System.Drawing.Size(249, 322)
        Me.Statistik_Fahrzeuge_GB.TabIndex = 0
        Me.Statistik_Fahrzeuge_GB.TabStop = False
        Me.Statistik_Fahrzeuge_GB.Text = "Fahrzeuge"
        '
        'FeuerwehrLBL
        '
        Me.FeuerwehrLBL.Location = New System.Drawing.Point(10, 22)
        Me.FeuerwehrLBL.Name = "FeuerwehrLBL"
        Me.FeuerwehrLBL.Size = New System.Drawing.Size(80, 20)
        Me.FeuerwehrLBL.TabIndex = 0
        Me.FeuerwehrLBL.Text = "Feuerwehr:"
        '
        'FWZahlLBL
        '
        Me.FWZahlLBL.Location = New System.Drawing.Point(96, 22)
        Me.FWZahlLBL.Name = "FWZahlLBL"
        Me.FWZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.FWZahlLBL.TabIndex = 1
        Me.FWZahlLBL.Text = "0"
        '
        'RettungsdienstLBL
        '
        Me.RettungsdienstLBL.Location = New System.Drawing.Point(10, 48)
        Me.RettungsdienstLBL.Name = "RettungsdienstLBL"
        Me.RettungsdienstLBL.Size = New System.Drawing.Size(115, 20)
        Me.RettungsdienstLBL.TabIndex = 2
        Me.RettungsdienstLBL.Text = "Rettungsdienst:"
        '
        'RDZahlLBL
        '
        Me.RDZahlLBL.Location = New System.Drawing.Point(131, 48)
        Me.RDZahlLBL.Name = "RDZahlLBL"
        Me.RDZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.RDZahlLBL.TabIndex = 3
        Me.RDZahlLBL.Text = "0"
        '
        'PolizeiLBL
        '
        Me.PolizeiLBL.Location = New System.Drawing.Point(10, 74)
        Me.PolizeiLBL.Name = "PolizeiLBL"
        Me.PolizeiLBL.Size = New System.Drawing.Size(66, 20)
        Me.PolizeiLBL.TabIndex = 4
        Me.PolizeiLBL.Text = "Polizei:"
        '
        'PolZahlLBL
        '
        Me.PolZahlLBL.Location = New System.Drawing.Point(82, 74)
        Me.PolZahlLBL.Name = "PolZahlLBL"
        Me.PolZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.PolZahlLBL.TabIndex = 5
        Me.PolZahlLBL.Text = "0"
        '
        'THWLB
        '
        Me.THWLB.Location = New System.Drawing.Point(10, 100)
        Me.THWLB.Name = "THWLB"
        Me.THWLB.Size = New System.Drawing.Size(40, 20)
        Me.THWLB.TabIndex = 6
        Me.THWLB.Text = "THW:"
        '
        'THWZahlLBL
        '
        Me.THWZahlLBL.Location = New System.Drawing.Point(56, 100)
        Me.THWZahlLBL.Name = "THWZahlLBL"
        Me.THWZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.THWZahlLBL.TabIndex = 7
        Me.THWZahlLBL.Text = "0"
        '
        'DLRGLBL
        '
        Me.DLRGLBL.Location = New System.Drawing.Point(10, 126)
        Me.DLRGLBL.Name = "DLRGLBL"
        Me.DLRGLBL.Size = New System.Drawing.Size(45, 20)
        Me.DLRGLBL.TabIndex = 8
        Me.DLRGLBL.Text = "DLRG:"
        '
        'DLRGZahlLBL
        '
        Me.DLRGZahlLBL.Location = New System.Drawing.Point(61, 126)
        Me.DLRGZahlLBL.Name = "DLRGZahlLBL"
        Me.DLRGZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.DLRGZahlLBL.TabIndex = 9
        Me.DLRGZahlLBL.Text = "0"
        '
        'BundeswehrLBL
        '
        Me.BundeswehrLBL.Location = New System.Drawing.Point(10, 152)
        Me.BundeswehrLBL.Name = "BundeswehrLBL"
        Me.BundeswehrLBL.Size = New System.Drawing.Size(87, 20)
        Me.BundeswehrLBL.TabIndex = 10
        Me.BundeswehrLBL.Text = "Bundeswehr:"
        '
        'BWZahlLBL
        '
        Me.BWZahlLBL.Location = New System.Drawing.Point(103, 152)
        Me.BWZahlLBL.Name = "BWZahlLBL"
        Me.BWZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.BWZahlLBL.TabIndex = 11
        Me.BWZahlLBL.Text = "0"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(10, 178)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(94, 20)
        Me.Label46.TabIndex = 12
        Me.Label46.Text = "Wasserwacht:"
        '
        'WWZahlLBL
        '
        Me.WWZahlLBL.Location = New System.Drawing.Point(110, 178)
        Me.WWZahlLBL.Name = "WWZahlLBL"
        Me.WWZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.WWZahlLBL.TabIndex = 13
        Me.WWZahlLBL.Text = "0"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(10, 204)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(157, 20)
        Me.Label41.TabIndex = 14
        Me.Label41.Text = "Rettungshundestaffel:"
        '
        'RHS_ZahL_LBL
        '
        Me.RHS_ZahL_LBL.Location = New System.Drawing.Point(173, 204)
        Me.RHS_ZahL_LBL.Name = "RHS_ZahL_LBL"
        Me.RHS_ZahL_LBL.Size = New System.Drawing.Size(66, 20)
        Me.RHS_ZahL_LBL.TabIndex = 15
        Me.RHS_ZahL_LBL.Text = "0"
        '
        'StrichLBL
        '
        Me.StrichLBL.Location = New System.Drawing.Point(10, 230)
        Me.StrichLBL.Name = "StrichLBL"
        Me.StrichLBL.Size = New System.Drawing.Size(80, 20)
        Me.StrichLBL.TabIndex = 16
        Me.StrichLBL.Text = "----------"
        '
        'gesamtLBL
        '
        Me.gesamtLBL.Location = New System.Drawing.Point(10, 256)
        Me.gesamtLBL.Name = "gesamtLBL"
        Me.gesamtLBL.Size = New System.Drawing.Size(59, 20)
        Me.gesamtLBL.TabIndex = 17
        Me.gesamtLBL.Text = "Gesamt:"
        '
        'GesamtZahlLBL
        '
        Me.GesamtZahlLBL.Location = New System.Drawing.Point(75, 256)
        Me.GesamtZahlLBL.Name = "GesamtZahlLBL"
        Me.GesamtZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.GesamtZahlLBL.TabIndex = 18
        Me.GesamtZahlLBL.Text = "0"
        '
        'Statistik_nicht_zugeordnet_PNL
        '
        Me.Statistik_nicht_zugeordnet_PNL.Controls.Add(Me.FZnichtzugeordnetLBL)
        Me.Statistik_nicht_zugeordnet_PNL.Controls.Add(Me.FZnichtzugeordnetZahlLBL)
        Me.Statistik_nicht_zugeordnet_PNL.Location = New System.Drawing.Point(10, 282)
        Me.Statistik_nicht_zugeordnet_PNL.Name = "Statistik_nicht_zugeordnet_PNL"
        Me.Statistik_nicht_zugeordnet_PNL.Size = New System.Drawing.Size(205, 30)
        Me.Statistik_nicht_zugeordnet_PNL.TabIndex = 19
        Me.Statistik_nicht_zugeordnet_PNL.Visible = False
        '
        'FZnichtzugeordnetLBL
        '
        Me.FZnichtzugeordnetLBL.Location = New System.Drawing.Point(5, 5)
        Me.FZnichtzugeordnetLBL.Name = "FZnichtzugeordnetLBL"
        Me.FZnichtzugeordnetLBL.Size = New System.Drawing.Size(129, 20)
        Me.FZnichtzugeordnetLBL.TabIndex = 0
        Me.FZnichtzugeordnetLBL.Text = "Nicht zugeordnet:"
        '
        'FZnichtzugeordnetZahlLBL
        '
        Me.FZnichtzugeordnetZahlLBL.Location = New System.Drawing.Point(140, 5)
        Me.FZnichtzugeordnetZahlLBL.Name = "FZnichtzugeordnetZahlLBL"
        Me.FZnichtzugeordnetZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.FZnichtzugeordnetZahlLBL.TabIndex = 1
        Me.FZnichtzugeordnetZahlLBL.Text = "0"
        '
        'Statistik_Datenbank_GB
        '
        Me.Statistik_Datenbank_GB.Controls.Add(Me.DB_Größe_PB)
        Me.Statistik_Datenbank_GB.Controls.Add(Me.DB_Größe_LBL)
        Me.Statistik_Datenbank_GB.Controls.Add(Me.DatenbankauslastungLBL)
        Me.Statistik_Datenbank_GB.Location = New System.Drawing.Point(260, 5)
        Me.Statistik_Datenbank_GB.Name = "Statistik_Datenbank_GB"
        Me.Statistik_Datenbank_GB.Size = New System.Drawing.Size(270, 107)
        Me.Statistik_Datenbank_GB.TabIndex = 1
        Me.Statistik_Datenbank_GB.TabStop = False
        Me.Statistik_Datenbank_GB.Text = "Datenbank"
        '
        'DB_Größe_PB
        '
        Me.DB_Größe_PB.Location = New System.Drawing.Point(10, 22)
        Me.DB_Größe_PB.Name = "DB_Größe_PB"
        Me.DB_Größe_PB.Size = New System.Drawing.Size(250, 23)
        Me.DB_Größe_PB.TabIndex = 0
        '
        'DB_Größe_LBL
        '
        Me.DB_Größe_LBL.Location = New System.Drawing.Point(10, 51)
        Me.DB_Größe_LBL.Name = "DB_Größe_LBL"
        Me.DB_Größe_LBL.Size = New System.Drawing.Size(87, 20)
        Me.DB_Größe_LBL.TabIndex = 1
        Me.DB_Größe_LBL.Text = "0 / 2048 MB"
        '
        'DatenbankauslastungLBL
        '
        Me.DatenbankauslastungLBL.Location = New System.Drawing.Point(10, 77)
        Me.DatenbankauslastungLBL.Name = "DatenbankauslastungLBL"
        Me.DatenbankauslastungLBL.Size = New System.Drawing.Size(213, 20)
        Me.DatenbankauslastungLBL.TabIndex = 2
        Me.DatenbankauslastungLBL.Text = "Datenbank fast voll! (Backup)"
        Me.DatenbankauslastungLBL.ForeColor = System.Drawing.Color.Red
        Me.DatenbankauslastungLBL.Visible = False
        '
        'Statistik_Disponenten_GB
        '
        Me.Statistik_Disponenten_GB.Controls.Add(Me.DisponentenLBL)
        Me.Statistik_Disponenten_GB.Controls.Add(Me.DispoZahlLBL)
        Me.Statistik_Disponenten_GB.Location = New System.Drawing.Point(536, 5)
        Me.Statistik_Disponenten_GB.Name = "Statistik_Disponenten_GB"
        Me.Statistik_Disponenten_GB.Size = New System.Drawing.Size(180, 52)
        Me.Statistik_Disponenten_GB.TabIndex = 2
        Me.Statistik_Disponenten_GB.TabStop = False
        Me.Statistik_Disponenten_GB.Text = "Disponenten"
        '
        'DisponentenLBL
        '
        Me.DisponentenLBL.Location = New System.Drawing.Point(10, 22)
        Me.DisponentenLBL.Name = "DisponentenLBL"
        Me.DisponentenLBL.Size = New System.Drawing.Size(94, 20)
        Me.DisponentenLBL.TabIndex = 0
        Me.DisponentenLBL.Text = "Disponenten:"
        '
        'DispoZahlLBL
        '
        Me.DispoZahlLBL.Location = New System.Drawing.Point(110, 22)
        Me.DispoZahlLBL.Name = "DispoZahlLBL"
        Me.DispoZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.DispoZahlLBL.TabIndex = 1
        Me.DispoZahlLBL.Text = "0"
        '
        'Statsitik_Einsatz_GB
        '
        Me.Statsitik_Einsatz_GB.Controls.Add(Me.EinsätzteLBL)
        Me.Statsitik_Einsatz_GB.Controls.Add(Me.EinsätzeZahlLBL)
        Me.Statsitik_Einsatz_GB.Location = New System.Drawing.Point(722, 5)
        Me.Statsitik_Einsatz_GB.Name = "Statsitik_Einsatz_GB"
        Me.Statsitik_Einsatz_GB.Size = New System.Drawing.Size(159, 52)
        Me.Statsitik_Einsatz_GB.TabIndex = 3
        Me.Statsitik_Einsatz_GB.TabStop = False
        Me.Statsitik_Einsatz_GB.Text = "Einsätze"
        '
        'EinsätzteLBL
        '
        Me.EinsätzteLBL.Location = New System.Drawing.Point(10, 22)
        Me.EinsätzteLBL.Name = "EinsätzteLBL"
        Me.EinsätzteLBL.Size = New System.Drawing.Size(73, 20)
        Me.EinsätzteLBL.TabIndex = 0
        Me.EinsätzteLBL.Text = "Einsätze:"
        '
        'EinsätzeZahlLBL
        '
        Me.EinsätzeZahlLBL.Location = New System.Drawing.Point(89, 22)
        Me.EinsätzeZahlLBL.Name = "EinsätzeZahlLBL"
        Me.EinsätzeZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.EinsätzeZahlLBL.TabIndex = 1
        Me.EinsätzeZahlLBL.Text = "0"
        '
        'Statistik_Alarmstichworte_GB
        '
        Me.Statistik_Alarmstichworte_GB.Controls.Add(Me.AlarmstichworteLBL)
        Me.Statistik_Alarmstichworte_GB.Controls.Add(Me.alarmstichworteZahlLBL)
        Me.Statistik_Alarmstichworte_GB.Location = New System.Drawing.Point(5, 333)
        Me.Statistik_Alarmstichworte_GB.Name = "Statistik_Alarmstichworte_GB"
        Me.Statistik_Alarmstichworte_GB.Size = New System.Drawing.Size(208, 52)
        Me.Statistik_Alarmstichworte_GB.TabIndex = 4
        Me.Statistik_Alarmstichworte_GB.TabStop = False
        Me.Statistik_Alarmstichworte_GB.Text = "Alarmstichworte"
        '
        'AlarmstichworteLBL
        '
        Me.AlarmstichworteLBL.Location = New System.Drawing.Point(10, 22)
        Me.AlarmstichworteLBL.Name = "AlarmstichworteLBL"
        Me.AlarmstichworteLBL.Size = New System.Drawing.Size(122, 20)
        Me.AlarmstichworteLBL.TabIndex = 0
        Me.AlarmstichworteLBL.Text = "Alarmstichworte:"
        '
        'alarmstichworteZahlLBL
        '
        Me.alarmstichworteZahlLBL.Location = New System.Drawing.Point(138, 22)
        Me.alarmstichworteZahlLBL.Name = "alarmstichworteZahlLBL"
        Me.alarmstichworteZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.alarmstichworteZahlLBL.TabIndex = 1
        Me.alarmstichworteZahlLBL.Text = "0"
        '
        'Statistik_Helfer_GB
        '
        Me.Statistik_Helfer_GB.Controls.Add(Me.Helfer_LB)
        Me.Statistik_Helfer_GB.Controls.Add(Me.Helfer_Zahl_LBL)
        Me.Statistik_Helfer_GB.Location = New System.Drawing.Point(219, 333)
        Me.Statistik_Helfer_GB.Name = "Statistik_Helfer_GB"
        Me.Statistik_Helfer_GB.Size = New System.Drawing.Size(145, 52)
        Me.Statistik_Helfer_GB.TabIndex = 5
        Me.Statistik_Helfer_GB.TabStop = False
        Me.Statistik_Helfer_GB.Text = "Helfer"
        '
        'Helfer_LB
        '
        Me.Helfer_LB.Location = New System.Drawing.Point(10, 22)
        Me.Helfer_LB.Name = "Helfer_LB"
        Me.Helfer_LB.Size = New System.Drawing.Size(59, 20)
        Me.Helfer_LB.TabIndex = 0
        Me.Helfer_LB.Text = "Helfer:"
        '
        'Helfer_Zahl_LBL
        '
        Me.Helfer_Zahl_LBL.Location = New System.Drawing.Point(75, 22)
        Me.Helfer_Zahl_LBL.Name = "Helfer_Zahl_LBL"
        Me.Helfer_Zahl_LBL.Size = New System.Drawing.Size(60, 20)
        Me.Helfer_Zahl_LBL.TabIndex = 1
        Me.Helfer_Zahl_LBL.Text = "0"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.HundeTeams_Zahl_LBL)
        Me.GroupBox6.Location = New System.Drawing.Point(370, 333)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(138, 52)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Hunde"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(10, 22)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(52, 20)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "Teams:"
        '
        'HundeTeams_Zahl_LBL
        '
        Me.HundeTeams_Zahl_LBL.Location = New System.Drawing.Point(68, 22)
        Me.HundeTeams_Zahl_LBL.Name = "HundeTeams_Zahl_LBL"
        Me.HundeTeams_Zahl_LBL.Size = New System.Drawing.Size(60, 20)
        Me.HundeTeams_Zahl_LBL.TabIndex = 1
        Me.HundeTeams_Zahl_LBL.Text = "0"
        '
        'Statistik_FunkschlüsselRD_GB
        '
        Me.Statistik_FunkschlüsselRD_GB.Controls.Add(Me.FunkschlüsselRDLB)
        Me.Statistik_FunkschlüsselRD_GB.Controls.Add(Me.FunkschlüsselZahlLBl)
        Me.Statistik_FunkschlüsselRD_GB.Location = New System.Drawing.Point(514, 333)
        Me.Statistik_FunkschlüsselRD_GB.Name = "Statistik_FunkschlüsselRD_GB"
        Me.Statistik_FunkschlüsselRD_GB.Size = New System.Drawing.Size(194, 52)
        Me.Statistik_FunkschlüsselRD_GB.TabIndex = 7
        Me.Statistik_FunkschlüsselRD_GB.TabStop = False
        Me.Statistik_FunkschlüsselRD_GB.Text = "Funkschlüssel RD"
        '
        'FunkschlüsselRDLB
        '
        Me.FunkschlüsselRDLB.Location = New System.Drawing.Point(10, 22)
        Me.FunkschlüsselRDLB.Name = "FunkschlüsselRDLB"
        Me.FunkschlüsselRDLB.Size = New System.Drawing.Size(108, 20)
        Me.FunkschlüsselRDLB.TabIndex = 0
        Me.FunkschlüsselRDLB.Text = "Funkschlüssel:"
        '
        'FunkschlüsselZahlLBl
        '
        Me.FunkschlüsselZahlLBl.Location = New System.Drawing.Point(124, 22)
        Me.FunkschlüsselZahlLBl.Name = "FunkschlüsselZahlLBl"
        Me.FunkschlüsselZahlLBl.Size = New System.Drawing.Size(60, 20)
        Me.FunkschlüsselZahlLBl.TabIndex = 1
        Me.FunkschlüsselZahlLBl.Text = "0"
        '
        'Statistik_Durchsagen_GB
        '
        Me.Statistik_Durchsagen_GB.Controls.Add(Me.DurchsagenLBL)
        Me.Statistik_Durchsagen_GB.Controls.Add(Me.DurchsagenZahlLBL)
        Me.Statistik_Durchsagen_GB.Location = New System.Drawing.Point(714, 333)
        Me.Statistik_Durchsagen_GB.Name = "Statistik_Durchsagen_GB"
        Me.Statistik_Durchsagen_GB.Size = New System.Drawing.Size(173, 52)
        Me.Statistik_Durchsagen_GB.TabIndex = 8
        Me.Statistik_Durchsagen_GB.TabStop = False
        Me.Statistik_Durchsagen_GB.Text = "Durchsagen"
        '
        'DurchsagenLBL
        '
        Me.DurchsagenLBL.Location = New System.Drawing.Point(10, 22)
        Me.DurchsagenLBL.Name = "DurchsagenLBL"
        Me.DurchsagenLBL.Size = New System.Drawing.Size(87, 20)
        Me.DurchsagenLBL.TabIndex = 0
        Me.DurchsagenLBL.Text = "Durchsagen:"
        '
        'DurchsagenZahlLBL
        '
        Me.DurchsagenZahlLBL.Location = New System.Drawing.Point(103, 22)
        Me.DurchsagenZahlLBL.Name = "DurchsagenZahlLBL"
        Me.DurchsagenZahlLBL.Size = New System.Drawing.Size(60, 20)
        Me.DurchsagenZahlLBL.TabIndex = 1
        Me.DurchsagenZahlLBL.Text = "0"
        '
        'Statistik_Rettungskarten_GB
        '
        Me.Statistik_Rettungskarten_GB.Controls.Add(Me.RettungskartenLB)
        Me.Statistik_Rettungskarten_GB.Controls.Add(Me.RettungskartenzahlLB)
        Me.Statistik_Rettungskarten_GB.Location = New System.Drawing.Point(5, 391)
        Me.Statistik_Rettungskarten_GB.Name = "Statistik_Rettungskarten_GB"
        Me.Statistik_Rettungskarten_GB.Size = New System.Drawing.Size(201, 52)
        Me.Statistik_Rettungskarten_GB.TabIndex = 9
        Me.Statistik_Rettungskarten_GB.TabStop = False
        Me.Statistik_Rettungskarten_GB.Text = "Rettungskarten"
        '
        'RettungskartenLB
        '
        Me.RettungskartenLB.Location = New System.Drawing.Point(10, 22)
        Me.RettungskartenLB.Name = "RettungskartenLB"
        Me.RettungskartenLB.Size = New System.Drawing.Size(115, 20)
        Me.RettungskartenLB.TabIndex = 0
        Me.RettungskartenLB.Text = "Rettungskarten:"
        '
        'RettungskartenzahlLB
        '
        Me.RettungskartenzahlLB.Location = New System.Drawing.Point(131, 22)
        Me.RettungskartenzahlLB.Name = "RettungskartenzahlLB"
        Me.RettungskartenzahlLB.Size = New System.Drawing.Size(60, 20)
        Me.RettungskartenzahlLB.TabIndex = 1
        Me.RettungskartenzahlLB.Text = "0"
        '
        'Statistik_Ton_Alarmierung_GB
        '
        Me.Statistik_Ton_Alarmierung_GB.Controls.Add(Me.SchleifenLB)
        Me.Statistik_Ton_Alarmierung_GB.Controls.Add(Me.Schleifen_Zahl_LB)
        Me.Statistik_Ton_Alarmierung_GB.Controls.Add(Me.AAOLBL)
        Me.Statistik_Ton_Alarmierung_GB.Controls.Add(Me.AAO_Zahl_LB)
        Me.Statistik_Ton_Alarmierung_GB.Location = New System.Drawing.Point(212, 391)
        Me.Statistik_Ton_Alarmierung_GB.Name = "Statistik_Ton_Alarmierung_GB"
        Me.Statistik_Ton_Alarmierung_GB.Size = New System.Drawing.Size(166, 78)
        Me.Statistik_Ton_Alarmierung_GB.TabIndex = 10
        Me.Statistik_Ton_Alarmierung_GB.TabStop = False
        Me.Statistik_Ton_Alarmierung_GB.Text = "Tonalarmierung"
        '
        'SchleifenLB
        '
        Me.SchleifenLB.Location = New System.Drawing.Point(10, 22)
        Me.SchleifenLB.Name = "SchleifenLB"
        Me.SchleifenLB.Size = New System.Drawing.Size(80, 20)
        Me.SchleifenLB.TabIndex = 0
        Me.SchleifenLB.Text = "Schleifen:"
        '
        'Schleifen_Zahl_LB
        '
        Me.Schleifen_Zahl_LB.Location = New System.Drawing.Point(96, 22)
        Me.Schleifen_Zahl_LB.Name = "Schleifen_Zahl_LB"
        Me.Schleifen_Zahl_LB.Size = New System.Drawing.Size(60, 20)
        Me.Schleifen_Zahl_LB.TabIndex = 1
        Me.Schleifen_Zahl_LB.Text = "0"
        '
        'AAOLBL
        '
        Me.AAOLBL.Location = New System.Drawing.Point(10, 48)
        Me.AAOLBL.Name = "AAOLBL"
        Me.AAOLBL.Size = New System.Drawing.Size(40, 20)
        Me.AAOLBL.TabIndex = 2
        Me.AAOLBL.Text = "AAO:"
        '
        'AAO_Zahl_LB
        '
        Me.AAO_Zahl_LB.Location = New System.Drawing.Point(56, 48)
        Me.AAO_Zahl_LB.Name = "AAO_Zahl_LB"
        Me.AAO_Zahl_LB.Size = New System.Drawing.Size(60, 20)
        Me.AAO_Zahl_LB.TabIndex = 3
        Me.AAO_Zahl_LB.Text = "0"
        '
        'Statistik_Straßenverzeichnis_GB
        '
        Me.Statistik_Straßenverzeichnis_GB.Controls.Add(Me.StraßenverzeichnisLBL)
        Me.Statistik_Straßenverzeichnis_GB.Controls.Add(Me.Straßenverzeichnistxt)
        Me.Statistik_Straßenverzeichnis_GB.Controls.Add(Me.Statistik_Straßen_DGV)
        Me.Statistik_Straßenverzeichnis_GB.Location = New System.Drawing.Point(384, 391)
        Me.Statistik_Straßenverzeichnis_GB.Name = "Statistik_Straßenverzeichnis_GB"
        Me.Statistik_Straßenverzeichnis_GB.Size = New System.Drawing.Size(320, 208)
        Me.Statistik_Straßenverzeichnis_GB.TabIndex = 11
        Me.Statistik_Straßenverzeichnis_GB.TabStop = False
        Me.Statistik_Straßenverzeichnis_GB.Text = "Straßenverzeichnis"
        '
        'StraßenverzeichnisLBL
        '
        Me.StraßenverzeichnisLBL.Location = New System.Drawing.Point(10, 22)
        Me.StraßenverzeichnisLBL.Name = "StraßenverzeichnisLBL"
        Me.StraßenverzeichnisLBL.Size = New System.Drawing.Size(66, 20)
        Me.StraßenverzeichnisLBL.TabIndex = 0
        Me.StraßenverzeichnisLBL.Text = "Straßen:"
        '
        'Straßenverzeichnistxt
        '
        Me.Straßenverzeichnistxt.Location = New System.Drawing.Point(82, 22)
        Me.Straßenverzeichnistxt.Name = "Straßenverzeichnistxt"
        Me.Straßenverzeichnistxt.Size = New System.Drawing.Size(60, 20)
        Me.Straßenverzeichnistxt.TabIndex = 1
        Me.Straßenverzeichnistxt.Text = "0"
        '
        'Statistik_Straßen_DGV
        '
        Me.Statistik_Straßen_DGV.AllowUserToAddRows = False
        Me.Statistik_Straßen_DGV.AllowUserToDeleteRows = False
        Me.Statistik_Straßen_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Statistik_Straßen_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Statistik_Straßen_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34})
        Me.Statistik_Straßen_DGV.Location = New System.Drawing.Point(10, 48)
        Me.Statistik_Straßen_DGV.MultiSelect = False
        Me.Statistik_Straßen_DGV.Name = "Statistik_Straßen_DGV"
        Me.Statistik_Straßen_DGV.ReadOnly = True
        Me.Statistik_Straßen_DGV.RowHeadersVisible = False
        Me.Statistik_Straßen_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Statistik_Straßen_DGV.Size = New System.Drawing.Size(300, 150)
        Me.Statistik_Straßen_DGV.TabIndex = 2
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "Stadt"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "Anzahl"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        '
        'Statistik_Telefonbuch_GB
        '
        Me.Statistik_Telefonbuch_GB.Controls.Add(Me.TelefongesammtLBL)
        Me.Statistik_Telefonbuch_GB.Controls.Add(Me.TelefonZahlgesammtLBL)
        Me.Statistik_Telefonbuch_GB.Controls.Add(Me.Statistik_Telefonnummern_DGV)
        Me.Statistik_Telefonbuch_GB.Location = New System.Drawing.Point(5, 605)
        Me.Statistik_Telefonbuch_GB.Name = "Statistik_Telefonbuch_GB"
        Me.Statistik_Telefonbuch_GB.Size = New System.Drawing.Size(320, 208)
        Me.Statistik_Telefonbuch_GB.TabIndex = 12
        Me.Statistik_Telefonbuch_GB.TabStop = False
        Me.Statistik_Telefonbuch_GB.Text = "Telefonbuch"
        '
        'TelefongesammtLBL
        '
        Me.TelefongesammtLBL.Location = New System.Drawing.Point(10, 22)
        Me.TelefongesammtLBL.Name = "TelefongesammtLBL"
        Me.TelefongesammtLBL.Size = New System.Drawing.Size(73, 20)
        Me.TelefongesammtLBL.TabIndex = 0
        Me.TelefongesammtLBL.Text = "Einträge:"
        '
        'TelefonZahlgesammtLBL
        '
        Me.TelefonZahlgesammtLBL.Location = New System.Drawing.Point(89, 22)
        Me.TelefonZahlgesammtLBL.Name = "TelefonZahlgesammtLBL"
        Me.TelefonZahlgesammtLBL.Size = New System.Drawing.Size(60, 20)
        Me.TelefonZahlgesammtLBL.TabIndex = 1
        Me.TelefonZahlgesammtLBL.Text = "0"
        '
        'Statistik_Telefonnummern_DGV
        '
        Me.Statistik_Telefonnummern_DGV.AllowUserToAddRows = False
        Me.Statistik_Telefonnummern_DGV.AllowUserToDeleteRows = False
        Me.Statistik_Telefonnummern_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Statistik_Telefonnummern_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Statistik_Telefonnummern_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38})
        Me.Statistik_Telefonnummern_DGV.Location = New System.Drawing.Point(10, 48)
        Me.Statistik_Telefonnummern_DGV.MultiSelect = False
        Me.Statistik_Telefonnummern_DGV.Name = "Statistik_Telefonnummern_DGV"
        Me.Statistik_Telefonnummern_DGV.ReadOnly = True
        Me.Statistik_Telefonnummern_DGV.RowHeadersVisible = False
        Me.Statistik_Telefonnummern_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Statistik_Telefonnummern_DGV.Size = New System.Drawing.Size(300, 150)
        Me.Statistik_Telefonnummern_DGV.TabIndex = 2
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "Organisation"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = "Anzahl"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        '
        'Statistik_Hydranten_GB
        '
        Me.Statistik_Hydranten_GB.Controls.Add(Me.HydrantenLB)
        Me.Statistik_Hydranten_GB.Controls.Add(Me.HydrantenzahlLB)
        Me.Statistik_Hydranten_GB.Controls.Add(Me.Statistik_Hydranten_DGV)
        Me.Statistik_Hydranten_GB.Location = New System.Drawing.Point(331, 605)
        Me.Statistik_Hydranten_GB.Name = "Statistik_Hydranten_GB"
        Me.Statistik_Hydranten_GB.Size = New System.Drawing.Size(320, 208)
        Me.Statistik_Hydranten_GB.TabIndex = 13
        Me.Statistik_Hydranten_GB.TabStop = False
        Me.Statistik_Hydranten_GB.Text = "Hydranten"
        '
        'HydrantenLB
        '
        Me.HydrantenLB.Location = New System.Drawing.Point(10, 22)
        Me.HydrantenLB.Name = "HydrantenLB"
        Me.HydrantenLB.Size = New System.Drawing.Size(80, 20)
        Me.HydrantenLB.TabIndex = 0
        Me.HydrantenLB.Text = "Hydranten:"
        '
        'HydrantenzahlLB
        '
        Me.HydrantenzahlLB.Location = New System.Drawing.Point(96, 22)
        Me.HydrantenzahlLB.Name = "HydrantenzahlLB"
        Me.HydrantenzahlLB.Size = New System.Drawing.Size(60, 20)
        Me.HydrantenzahlLB.TabIndex = 1
        Me.HydrantenzahlLB.Text = "0"
        '
        'Statistik_Hydranten_DGV
        '
        Me.Statistik_Hydranten_DGV.AllowUserToAddRows = False
        Me.Statistik_Hydranten_DGV.AllowUserToDeleteRows = False
        Me.Statistik_Hydranten_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Statistik_Hydranten_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Statistik_Hydranten_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36})
        Me.Statistik_Hydranten_DGV.Location = New System.Drawing.Point(10, 48)
        Me.Statistik_Hydranten_DGV.MultiSelect = False
        Me.Statistik_Hydranten_DGV.Name = "Statistik_Hydranten_DGV"
        Me.Statistik_Hydranten_DGV.ReadOnly = True
        Me.Statistik_Hydranten_DGV.RowHeadersVisible = False
        Me.Statistik_Hydranten_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Statistik_Hydranten_DGV.Size = New System.Drawing.Size(300, 150)
        Me.Statistik_Hydranten_DGV.TabIndex = 2
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "Typ"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "Anzahl"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        '
        'Statistik_Objekte_GB
        '
        Me.Statistik_Objekte_GB.Controls.Add(Me.Label31)
        Me.Statistik_Objekte_GB.Controls.Add(Me.Objekte_Zahl_LBL)
        Me.Statistik_Objekte_GB.Controls.Add(Me.Statistik_Objekte_DGV)
        Me.Statistik_Objekte_GB.Location = New System.Drawing.Point(5, 819)
        Me.Statistik_Objekte_GB.Name = "Statistik_Objekte_GB"
        Me.Statistik_Objekte_GB.Size = New System.Drawing.Size(320, 208)
        Me.Statistik_Objekte_GB.TabIndex = 14
        Me.Statistik_Objekte_GB.TabStop = False
        Me.Statistik_Objekte_GB.Text = "Objekte"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(10, 22)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(66, 20)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Objekte:"
        '
        'Objekte_Zahl_LBL
        '
        Me.Objekte_Zahl_LBL.Location = New System.Drawing.Point(82, 22)
        Me.Objekte_Zahl_LBL.Name = "Objekte_Zahl_LBL"
        Me.Objekte_Zahl_LBL.Size = New System.Drawing.Size(60, 20)
        Me.Objekte_Zahl_LBL.TabIndex = 1
        Me.Objekte_Zahl_LBL.Text = "0"
        '
        'Statistik_Objekte_DGV
        '
        Me.Statistik_Objekte_DGV.AllowUserToAddRows = False
        Me.Statistik_Objekte_DGV.AllowUserToDeleteRows = False
        Me.Statistik_Objekte_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Statistik_Objekte_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Statistik_Objekte_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn32, Me.Anzahl})
        Me.Statistik_Objekte_DGV.Location = New System.Drawing.Point(10, 48)
        Me.Statistik_Objekte_DGV.MultiSelect = False
        Me.Statistik_Objekte_DGV.Name = "Statistik_Objekte_DGV"
        Me.Statistik_Objekte_DGV.ReadOnly = True
        Me.Statistik_Objekte_DGV.RowHeadersVisible = False
        Me.Statistik_Objekte_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Statistik_Objekte_DGV.Size = New System.Drawing.Size(300, 150)
        Me.Statistik_Objekte_DGV.TabIndex = 2
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "Objektart"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        '
        'Anzahl
        '
        Me.Anzahl.HeaderText = "Anzahl"
        Me.Anzahl.Name = "Anzahl"
        Me.Anzahl.ReadOnly = True
        '
        'Stichworte
        '
        Me.Stichworte.AutoScroll = True
        Me.Stichworte.Controls.Add(Me.Alarmstichworte_DGV)
        Me.Stichworte.Controls.Add(Me.Alarmstichwort_Bearbeitung_PNL)
        Me.Stichworte.Controls.Add(Me.Alarmstwstring)
        Me.Stichworte.Location = New System.Drawing.Point(154, 4)
        Me.Stichworte.Name = "Stichworte"
        Me.Stichworte.Padding = New System.Windows.Forms.Padding(3)
        Me.Stichworte.Size = New System.Drawing.Size(942, 687)
        Me.Stichworte.TabIndex = 14
        Me.Stichworte.Text = "Alarmstichworte"
        Me.Stichworte.UseVisualStyleBackColor = True
        '
        'Alarmstwstring
        '
        Me.Alarmstwstring.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Alarmstichworte_Menü})
        Me.Alarmstwstring.Location = New System.Drawing.Point(0, 0)
        Me.Alarmstwstring.Name = "Alarmstwstring"
        Me.Alarmstwstring.Size = New System.Drawing.Size(400, 24)
        Me.Alarmstwstring.TabIndex = 0
        Me.Alarmstwstring.Text = "Alarmstwstring"
        '
        'Alarmstichworte_Menü
        '
        Me.Alarmstichworte_Menü.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.Alarmstichworte_ALLEEinträgeLöschenToolStripMenuItem})
        Me.Alarmstichworte_Menü.Name = "Alarmstichworte_Menü"
        Me.Alarmstichworte_Menü.Size = New System.Drawing.Size(125, 20)
        Me.Alarmstichworte_Menü.Text = "Alarmstichworte"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ÄndernToolStripMenuItem.Text = "Ändern"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'Alarmstichworte_ALLEEinträgeLöschenToolStripMenuItem
        '
        Me.Alarmstichworte_ALLEEinträgeLöschenToolStripMenuItem.Name = "Alarmstichworte_ALLEEinträgeLöschenToolStripMenuItem"
        Me.Alarmstichworte_ALLEEinträgeLöschenToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.Alarmstichworte_ALLEEinträgeLöschenToolStripMenuItem.Text = "Alle Einträge löschen"
        '
        'Alarmstichworte_DGV
        '
        Me.Alarmstichworte_DGV.AllowUserToAddRows = False
        Me.Alarmstichworte_DGV.AllowUserToDeleteRows = False
        Me.Alarmstichworte_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Alarmstichworte_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Alarmstichworte_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn7})
        Me.Alarmstichworte_DGV.Location = New System.Drawing.Point(10, 36)
        Me.Alarmstichworte_DGV.MultiSelect = False
        Me.Alarmstichworte_DGV.Name = "Alarmstichworte_DGV"
        Me.Alarmstichworte_DGV.ReadOnly = True
        Me.Alarmstichworte_DGV.RowHeadersVisible = False
        Me.Alarmstichworte_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Alarmstichworte_DGV.Size = New System.Drawing.Size(920, 250)
        Me.Alarmstichworte_DGV.TabIndex = 1
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Alarmstichwort"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'Alarmstichwort_Bearbeitung_PNL
        '
        Me.Alarmstichwort_Bearbeitung_PNL.Controls.Add(Me.Alarmstichworte_CB)
        Me.Alarmstichwort_Bearbeitung_PNL.Controls.Add(Me.Alarmstichworte_variabel_BTN)
        Me.Alarmstichwort_Bearbeitung_PNL.Controls.Add(Me.Alarmstichworte_Abbrechen_BTN)
        Me.Alarmstichwort_Bearbeitung_PNL.Location = New System.Drawing.Point(10, 292)
        Me.Alarmstichwort_Bearbeitung_PNL.Name = "Alarmstichwort_Bearbeitung_PNL"
        Me.Alarmstichwort_Bearbeitung_PNL.Size = New System.Drawing.Size(406, 35)
        Me.Alarmstichwort_Bearbeitung_PNL.TabIndex = 2
        Me.Alarmstichwort_Bearbeitung_PNL.Visible = False
        '
        'Alarmstichworte_CB
        '
        Me.Alarmstichworte_CB.FormattingEnabled = True
        Me.Alarmstichworte_CB.Location = New System.Drawing.Point(5, 5)
        Me.Alarmstichworte_CB.Name = "Alarmstichworte_CB"
        Me.Alarmstichworte_CB.Size = New System.Drawing.Size(200, 21)
        Me.Alarmstichworte_CB.TabIndex = 0
        '
        'Alarmstichworte_variabel_BTN
        '
        Me.Alarmstichworte_variabel_BTN.Location = New System.Drawing.Point(211, 5)
        Me.Alarmstichworte_variabel_BTN.Name = "Alarmstichworte_variabel_BTN"
        Me.Alarmstichworte_variabel_BTN.Size = New System.Drawing.Size(94, 25)
        Me.Alarmstichworte_variabel_BTN.TabIndex = 1
        Me.Alarmstichworte_variabel_BTN.Text = "Hinzufügen"
        Me.Alarmstichworte_variabel_BTN.UseVisualStyleBackColor = True
        '
        'Alarmstichworte_Abbrechen_BTN
        '
        Me.Alarmstichworte_Abbrechen_BTN.Location = New System.Drawing.Point(311, 5)
        Me.Alarmstichworte_Abbrechen_BTN.Name = "Alarmstichworte_Abbrechen_BTN"
        Me.Alarmstichworte_Abbrechen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Alarmstichworte_Abbrechen_BTN.TabIndex = 2
        Me.Alarmstichworte_Abbrechen_BTN.Text = "Abbrechen"
        Me.Alarmstichworte_Abbrechen_BTN.UseVisualStyleBackColor = True
        '
        'Straßenverzeichnis_TC
        '
        Me.Straßenverzeichnis_TC.AutoScroll = True
        Me.Straßenverzeichnis_TC.Controls.Add(Me.Straßenverzeichnis_DGV)
        Me.Straßenverzeichnis_TC.Controls.Add(Me.Straßenbearbeitung_PNL)
        Me.Straßenverzeichnis_TC.Controls.Add(Me.StraßeLBL)
        Me.Straßenverzeichnis_TC.Controls.Add(Me.Straße_txt)
        Me.Straßenverzeichnis_TC.Controls.Add(Me.StadtLB)
        Me.Straßenverzeichnis_TC.Controls.Add(Me.Stadt_txt)
        Me.Straßenverzeichnis_TC.Controls.Add(Me.Straßenverzeichnis_abbrechen_BTN)
        Me.Straßenverzeichnis_TC.Controls.Add(Me.StraßenverzeichnisString)
        Me.Straßenverzeichnis_TC.Location = New System.Drawing.Point(154, 4)
        Me.Straßenverzeichnis_TC.Name = "Straßenverzeichnis_TC"
        Me.Straßenverzeichnis_TC.Padding = New System.Windows.Forms.Padding(3)
        Me.Straßenverzeichnis_TC.Size = New System.Drawing.Size(942, 687)
        Me.Straßenverzeichnis_TC.TabIndex = 15
        Me.Straßenverzeichnis_TC.Text = "Straßenverzeichnis"
        Me.Straßenverzeichnis_TC.UseVisualStyleBackColor = True
        '
        'StraßenverzeichnisString
        '
        Me.StraßenverzeichnisString.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.StraßenverzeichnisString.Location = New System.Drawing.Point(0, 0)
        Me.StraßenverzeichnisString.Name = "StraßenverzeichnisString"
        Me.StraßenverzeichnisString.Size = New System.Drawing.Size(400, 24)
        Me.StraßenverzeichnisString.TabIndex = 0
        Me.StraßenverzeichnisString.Text = "StraßenverzeichnisString"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Straßenverzeichnis_Neu_Menü, Me.Straßenverzeichnis_Ändern_Menü, Me.Straßenverzeichnis_Löschen_Menü, Me.Straßenverzeichnis_ALLEEinträgeLöschenToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(146, 20)
        Me.ToolStripMenuItem1.Text = "Straßenverzeichnis"
        '
        'Straßenverzeichnis_Neu_Menü
        '
        Me.Straßenverzeichnis_Neu_Menü.Name = "Straßenverzeichnis_Neu_Menü"
        Me.Straßenverzeichnis_Neu_Menü.Size = New System.Drawing.Size(200, 22)
        Me.Straßenverzeichnis_Neu_Menü.Text = "Neu"
        '
        'Straßenverzeichnis_Ändern_Menü
        '
        Me.Straßenverzeichnis_Ändern_Menü.Name = "Straßenverzeichnis_Ändern_Menü"
        Me.Straßenverzeichnis_Ändern_Menü.Size = New System.Drawing.Size(200, 22)
        Me.Straßenverzeichnis_Ändern_Menü.Text = "Ändern"
        '
        'Straßenverzeichnis_Löschen_Menü
        '
        Me.Straßenverzeichnis_Löschen_Menü.Name = "Straßenverzeichnis_Löschen_Menü"
        Me.Straßenverzeichnis_Löschen_Menü.Size = New System.Drawing.Size(200, 22)
        Me.Straßenverzeichnis_Löschen_Menü.Text = "Löschen"
        '
        'Straßenverzeichnis_ALLEEinträgeLöschenToolStripMenuItem
        '
        Me.Straßenverzeichnis_ALLEEinträgeLöschenToolStripMenuItem.Name = "Straßenverzeichnis_ALLEEinträgeLöschenToolStripMenuItem"
        Me.Straßenverzeichnis_ALLEEinträgeLöschenToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.Straßenverzeichnis_ALLEEinträgeLöschenToolStripMenuItem.Text = "Alle Einträge löschen"
        '
        'Straßenverzeichnis_DGV
        '
        Me.Straßenverzeichnis_DGV.AllowUserToAddRows = False
        Me.Straßenverzeichnis_DGV.AllowUserToDeleteRows = False
        Me.Straßenverzeichnis_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Straßenverzeichnis_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Straßenverzeichnis_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.Ortsteil, Me.DataGridViewTextBoxColumn30})
        Me.Straßenverzeichnis_DGV.Location = New System.Drawing.Point(10, 36)
        Me.Straßenverzeichnis_DGV.MultiSelect = False
        Me.Straßenverzeichnis_DGV.Name = "Straßenverzeichnis_DGV"
        Me.Straßenverzeichnis_DGV.ReadOnly = True
        Me.Straßenverzeichnis_DGV.RowHeadersVisible = False
        Me.Straßenverzeichnis_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Straßenverzeichnis_DGV.Size = New System.Drawing.Size(920, 250)
        Me.Straßenverzeichnis_DGV.TabIndex = 1
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "Straße"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        '
        'Ortsteil
        '
        Me.Ortsteil.HeaderText = "Ortsteil"
        Me.Ortsteil.Name = "Ortsteil"
        Me.Ortsteil.ReadOnly = True
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "Stadt"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        '
        'Straßenbearbeitung_PNL
        '
        Me.Straßenbearbeitung_PNL.Controls.Add(Me.Label59)
        Me.Straßenbearbeitung_PNL.Controls.Add(Me.Straße_CB)
        Me.Straßenbearbeitung_PNL.Controls.Add(Me.Label60)
        Me.Straßenbearbeitung_PNL.Controls.Add(Me.Ortsteil_CB)
        Me.Straßenbearbeitung_PNL.Controls.Add(Me.Label54)
        Me.Straßenbearbeitung_PNL.Controls.Add(Me.Ort_CB)
        Me.Straßenbearbeitung_PNL.Controls.Add(Me.Straße_var_BTN)
        Me.Straßenbearbeitung_PNL.Controls.Add(Me.Straße_abbrechen_BTN)
        Me.Straßenbearbeitung_PNL.Location = New System.Drawing.Point(10, 292)
        Me.Straßenbearbeitung_PNL.Name = "Straßenbearbeitung_PNL"
        Me.Straßenbearbeitung_PNL.Size = New System.Drawing.Size(289, 116)
        Me.Straßenbearbeitung_PNL.TabIndex = 2
        Me.Straßenbearbeitung_PNL.Visible = False
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(5, 5)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(59, 20)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "Straße:"
        '
        'Straße_CB
        '
        Me.Straße_CB.FormattingEnabled = True
        Me.Straße_CB.Location = New System.Drawing.Point(70, 5)
        Me.Straße_CB.Name = "Straße_CB"
        Me.Straße_CB.Size = New System.Drawing.Size(200, 21)
        Me.Straße_CB.TabIndex = 1
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(5, 32)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(73, 20)
        Me.Label60.TabIndex = 2
        Me.Label60.Text = "Ortsteil:"
        '
        'Ortsteil_CB
        '
        Me.Ortsteil_CB.FormattingEnabled = True
        Me.Ortsteil_CB.Location = New System.Drawing.Point(84, 32)
        Me.Ortsteil_CB.Name = "Ortsteil_CB"
        Me.Ortsteil_CB.Size = New System.Drawing.Size(200, 21)
        Me.Ortsteil_CB.TabIndex = 3
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(5, 59)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(52, 20)
        Me.Label54.TabIndex = 4
        Me.Label54.Text = "Stadt:"
        '
        'Ort_CB
        '
        Me.Ort_CB.FormattingEnabled = True
        Me.Ort_CB.Location = New System.Drawing.Point(63, 59)
        Me.Ort_CB.Name = "Ort_CB"
        Me.Ort_CB.Size = New System.Drawing.Size(200, 21)
        Me.Ort_CB.TabIndex = 5
        '
        'Straße_var_BTN
        '
        Me.Straße_var_BTN.Location = New System.Drawing.Point(5, 86)
        Me.Straße_var_BTN.Name = "Straße_var_BTN"
        Me.Straße_var_BTN.Size = New System.Drawing.Size(94, 25)
        Me.Straße_var_BTN.TabIndex = 6
        Me.Straße_var_BTN.Text = "Hinzufügen"
        Me.Straße_var_BTN.UseVisualStyleBackColor = True
        '
        'Straße_abbrechen_BTN
        '
        Me.Straße_abbrechen_BTN.Location = New System.Drawing.Point(105, 86)
        Me.Straße_abbrechen_BTN.Name = "Straße_abbrechen_BTN"
        Me.Straße_abbrechen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Straße_abbrechen_BTN.TabIndex = 7
        Me.Straße_abbrechen_BTN.Text = "Abbrechen"
        Me.Straße_abbrechen_BTN.UseVisualStyleBackColor = True
        '
        'StraßeLBL
        '
        Me.StraßeLBL.Location = New System.Drawing.Point(10, 414)
        Me.StraßeLBL.Name = "StraßeLBL"
        Me.StraßeLBL.Size = New System.Drawing.Size(59, 20)
        Me.StraßeLBL.TabIndex = 3
        Me.StraßeLBL.Text = "Straße:"
        Me.StraßeLBL.Visible = False
        '
        'Straße_txt
        '
        Me.Straße_txt.FormattingEnabled = True
        Me.Straße_txt.Location = New System.Drawing.Point(75, 414)
        Me.Straße_txt.Name = "Straße_txt"
        Me.Straße_txt.Size = New System.Drawing.Size(200, 21)
        Me.Straße_txt.TabIndex = 4
        Me.Straße_txt.Visible = False
        '
        'StadtLB
        '
        Me.StadtLB.Location = New System.Drawing.Point(281, 414)
        Me.StadtLB.Name = "StadtLB"
        Me.StadtLB.Size = New System.Drawing.Size(52, 20)
        Me.StadtLB.TabIndex = 5
        Me.StadtLB.Text = "Stadt:"
        Me.StadtLB.Visible = False
        '
        'Stadt_txt
        '
        Me.Stadt_txt.FormattingEnabled = True
        Me.Stadt_txt.Location = New System.Drawing.Point(339, 414)
        Me.Stadt_txt.Name = "Stadt_txt"
        Me.Stadt_txt.Size = New System.Drawing.Size(200, 21)
        Me.Stadt_txt.TabIndex = 6
        Me.Stadt_txt.Visible = False
        '
        'Straßenverzeichnis_abbrechen_BTN
        '
        Me.Straßenverzeichnis_abbrechen_BTN.Location = New System.Drawing.Point(545, 414)
        Me.Straßenverzeichnis_abbrechen_BTN.Name = "Straßenverzeichnis_abbrechen_BTN"
        Me.Straßenverzeichnis_abbrechen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Straßenverzeichnis_abbrechen_BTN.TabIndex = 7
        Me.Straßenverzeichnis_abbrechen_BTN.Text = "Abbrechen"
        Me.Straßenverzeichnis_abbrechen_BTN.UseVisualStyleBackColor = True
        Me.Straßenverzeichnis_abbrechen_BTN.Visible = False
        '
        'Hydrantenübersicht
        '
        Me.Hydrantenübersicht.AutoScroll = True
        Me.Hydrantenübersicht.Controls.Add(Me.Hydranten_DGV)
        Me.Hydrantenübersicht.Controls.Add(Me.Hydrantenübersicht_Bearbeitung_PNL)
        Me.Hydrantenübersicht.Controls.Add(Me.HydrantenübersichtString)
        Me.Hydrantenübersicht.Location = New System.Drawing.Point(154, 4)
        Me.Hydrantenübersicht.Name = "Hydrantenübersicht"
        Me.Hydrantenübersicht.Padding = New System.Windows.Forms.Padding(3)
        Me.Hydrantenübersicht.Size = New System.Drawing.Size(942, 687)
        Me.Hydrantenübersicht.TabIndex = 16
        Me.Hydrantenübersicht.Text = "Hydranten"
        Me.Hydrantenübersicht.UseVisualStyleBackColor = True
        '
        'HydrantenübersichtString
        '
        Me.HydrantenübersichtString.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Hydrant_TSMI})
        Me.HydrantenübersichtString.Location = New System.Drawing.Point(0, 0)
        Me.HydrantenübersichtString.Name = "HydrantenübersichtString"
        Me.HydrantenübersichtString.Size = New System.Drawing.Size(400, 24)
        Me.HydrantenübersichtString.TabIndex = 0
        Me.HydrantenübersichtString.Text = "HydrantenübersichtString"
        '
        'Hydrant_TSMI
        '
        Me.Hydrant_TSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Hydranten_neu_TSMI, Me.Hydranten_ändern_TSMI, Me.Hydranten_löschen_TSMI, Me.Alle_Hydranten_löschen_TSMI})
        Me.Hydrant_TSMI.Name = "Hydrant_TSMI"
        Me.Hydrant_TSMI.Size = New System.Drawing.Size(83, 20)
        Me.Hydrant_TSMI.Text = "Hydranten"
        '
        'Hydranten_neu_TSMI
        '
        Me.Hydranten_neu_TSMI.Name = "Hydranten_neu_TSMI"
        Me.Hydranten_neu_TSMI.Size = New System.Drawing.Size(200, 22)
        Me.Hydranten_neu_TSMI.Text = "Neu"
        '
        'Hydranten_ändern_TSMI
        '
        Me.Hydranten_ändern_TSMI.Name = "Hydranten_ändern_TSMI"
        Me.Hydranten_ändern_TSMI.Size = New System.Drawing.Size(200, 22)
        Me.Hydranten_ändern_TSMI.Text = "Ändern"
        '
        'Hydranten_löschen_TSMI
        '
        Me.Hydranten_löschen_TSMI.Name = "Hydranten_löschen_TSMI"
        Me.Hydranten_löschen_TSMI.Size = New System.Drawing.Size(200, 22)
        Me.Hydranten_löschen_TSMI.Text = "Löschen"
        '
        'Alle_Hydranten_löschen_TSMI
        '
        Me.Alle_Hydranten_löschen_TSMI.Name = "Alle_Hydranten_löschen_TSMI"
        Me.Alle_Hydranten_löschen_TSMI.Size = New System.Drawing.Size(200, 22)
        Me.Alle_Hydranten_löschen_TSMI.Text = "Alle Hydranten löschen"
        '
        'Hydranten_DGV
        '
        Me.Hydranten_DGV.AllowUserToAddRows = False
        Me.Hydranten_DGV.AllowUserToDeleteRows = False
        Me.Hydranten_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Hydranten_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Hydranten_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.lat, Me.lng, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.Info})
        Me.Hydranten_DGV.Location = New System.Drawing.Point(10, 36)
        Me.Hydranten_DGV.MultiSelect = False
        Me.Hydranten_DGV.Name = "Hydranten_DGV"
        Me.Hydranten_DGV.ReadOnly = True
        Me.Hydranten_DGV.RowHeadersVisible = False
        Me.Hydranten_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Hydranten_DGV.Size = New System.Drawing.Size(920, 250)
        Me.Hydranten_DGV.TabIndex = 1
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        '
        'lat
        '
        Me.lat.HeaderText = "Lat"
        Me.lat.Name = "lat"
        Me.lat.ReadOnly = True
        '
        'lng
        '
        Me.lng.HeaderText = "Lng"
        Me.lng.Name = "lng"
        Me.lng.ReadOnly = True
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Typ"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Durchmesser"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "Beschreibung"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        '
        'Info
        '
        Me.Info.HeaderText = "Info"
        Me.Info.Name = "Info"
        Me.Info.ReadOnly = True
        '
        'Hydrantenübersicht_Bearbeitung_PNL
        '
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.HydrantenpositionLBL)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.Hydrant_position__lat_TXT)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.Label10)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.Hydrant_position__lng_TXT)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.HydrantenTyPLBL)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.Hydrant_Typ_CB)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.HydrantenDurchmesserLBL)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.Hydrant_Durchmesser_CB)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.HydrantenBemerkungLBL)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.Hydrant_Bemerkung_TXT)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.Label17)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.Hydrant_Info_TXT)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.Hydrantenübersicht_VAR_BTN)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Controls.Add(Me.Hydrantenübersicht_abbrechen_BTN)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Location = New System.Drawing.Point(10, 292)
        Me.Hydrantenübersicht_Bearbeitung_PNL.Name = "Hydrantenübersicht_Bearbeitung_PNL"
        Me.Hydrantenübersicht_Bearbeitung_PNL.Size = New System.Drawing.Size(569, 167)
        Me.Hydrantenübersicht_Bearbeitung_PNL.TabIndex = 2
        Me.Hydrantenübersicht_Bearbeitung_PNL.Visible = False
        '
        'HydrantenpositionLBL
        '
        Me.HydrantenpositionLBL.Location = New System.Drawing.Point(5, 5)
        Me.HydrantenpositionLBL.Name = "HydrantenpositionLBL"
        Me.HydrantenpositionLBL.Size = New System.Drawing.Size(101, 20)
        Me.HydrantenpositionLBL.TabIndex = 0
        Me.HydrantenpositionLBL.Text = "Position Lat:"
        '
        'Hydrant_position__lat_TXT
        '
        Me.Hydrant_position__lat_TXT.Location = New System.Drawing.Point(112, 5)
        Me.Hydrant_position__lat_TXT.Name = "Hydrant_position__lat_TXT"
        Me.Hydrant_position__lat_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Hydrant_position__lat_TXT.TabIndex = 1
        Me.Hydrant_position__lat_TXT.ContextMenuStrip = Me.Koordinate_Hydranten_CMS
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(318, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 20)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Lng:"
        '
        'Hydrant_position__lng_TXT
        '
        Me.Hydrant_position__lng_TXT.Location = New System.Drawing.Point(364, 5)
        Me.Hydrant_position__lng_TXT.Name = "Hydrant_position__lng_TXT"
        Me.Hydrant_position__lng_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Hydrant_position__lng_TXT.TabIndex = 3
        Me.Hydrant_position__lng_TXT.ContextMenuStrip = Me.Koordinate_Hydranten_CMS
        '
        'HydrantenTyPLBL
        '
        Me.HydrantenTyPLBL.Location = New System.Drawing.Point(5, 31)
        Me.HydrantenTyPLBL.Name = "HydrantenTyPLBL"
        Me.HydrantenTyPLBL.Size = New System.Drawing.Size(40, 20)
        Me.HydrantenTyPLBL.TabIndex = 4
        Me.HydrantenTyPLBL.Text = "Typ:"
        '
        'Hydrant_Typ_CB
        '
        Me.Hydrant_Typ_CB.FormattingEnabled = True
        Me.Hydrant_Typ_CB.Location = New System.Drawing.Point(51, 31)
        Me.Hydrant_Typ_CB.Name = "Hydrant_Typ_CB"
        Me.Hydrant_Typ_CB.Size = New System.Drawing.Size(200, 21)
        Me.Hydrant_Typ_CB.TabIndex = 5
        Me.Hydrant_Typ_CB.Items.AddRange(New Object() {"Überflurhydrant", "Unterflurhydrant"})
        '
        'HydrantenDurchmesserLBL
        '
        Me.HydrantenDurchmesserLBL.Location = New System.Drawing.Point(5, 58)
        Me.HydrantenDurchmesserLBL.Name = "HydrantenDurchmesserLBL"
        Me.HydrantenDurchmesserLBL.Size = New System.Drawing.Size(94, 20)
        Me.HydrantenDurchmesserLBL.TabIndex = 6
        Me.HydrantenDurchmesserLBL.Text = "Durchmesser:"
        '
        'Hydrant_Durchmesser_CB
        '
        Me.Hydrant_Durchmesser_CB.FormattingEnabled = True
        Me.Hydrant_Durchmesser_CB.Location = New System.Drawing.Point(105, 58)
        Me.Hydrant_Durchmesser_CB.Name = "Hydrant_Durchmesser_CB"
        Me.Hydrant_Durchmesser_CB.Size = New System.Drawing.Size(200, 21)
        Me.Hydrant_Durchmesser_CB.TabIndex = 7
        Me.Hydrant_Durchmesser_CB.Items.AddRange(New Object() {"DN 80", "DN 100", "DN 125", "DN 150"})
        '
        'HydrantenBemerkungLBL
        '
        Me.HydrantenBemerkungLBL.Location = New System.Drawing.Point(5, 85)
        Me.HydrantenBemerkungLBL.Name = "HydrantenBemerkungLBL"
        Me.HydrantenBemerkungLBL.Size = New System.Drawing.Size(101, 20)
        Me.HydrantenBemerkungLBL.TabIndex = 8
        Me.HydrantenBemerkungLBL.Text = "Beschreibung:"
        '
        'Hydrant_Bemerkung_TXT
        '
        Me.Hydrant_Bemerkung_TXT.Location = New System.Drawing.Point(112, 85)
        Me.Hydrant_Bemerkung_TXT.Name = "Hydrant_Bemerkung_TXT"
        Me.Hydrant_Bemerkung_TXT.Size = New System.Drawing.Size(400, 20)
        Me.Hydrant_Bemerkung_TXT.TabIndex = 9
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(5, 111)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 20)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Info:"
        '
        'Hydrant_Info_TXT
        '
        Me.Hydrant_Info_TXT.Location = New System.Drawing.Point(56, 111)
        Me.Hydrant_Info_TXT.Name = "Hydrant_Info_TXT"
        Me.Hydrant_Info_TXT.Size = New System.Drawing.Size(400, 20)
        Me.Hydrant_Info_TXT.TabIndex = 11
        '
        'Hydrantenübersicht_VAR_BTN
        '
        Me.Hydrantenübersicht_VAR_BTN.Location = New System.Drawing.Point(5, 137)
        Me.Hydrantenübersicht_VAR_BTN.Name = "Hydrantenübersicht_VAR_BTN"
        Me.Hydrantenübersicht_VAR_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Hydrantenübersicht_VAR_BTN.TabIndex = 12
        Me.Hydrantenübersicht_VAR_BTN.Text = "Neu"
        Me.Hydrantenübersicht_VAR_BTN.UseVisualStyleBackColor = True
        '
        'Hydrantenübersicht_abbrechen_BTN
        '
        Me.Hydrantenübersicht_abbrechen_BTN.Location = New System.Drawing.Point(101, 137)
        Me.Hydrantenübersicht_abbrechen_BTN.Name = "Hydrantenübersicht_abbrechen_BTN"
        Me.Hydrantenübersicht_abbrechen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Hydrantenübersicht_abbrechen_BTN.TabIndex = 13
        Me.Hydrantenübersicht_abbrechen_BTN.Text = "Abbrechen"
        Me.Hydrantenübersicht_abbrechen_BTN.UseVisualStyleBackColor = True
        '
        'Helfer
        '
        Me.Helfer.AutoScroll = True
        Me.Helfer.Controls.Add(Me.Helfer_DGV)
        Me.Helfer.Controls.Add(Me.Helfer_bearbeitung_PNL)
        Me.Helfer.Controls.Add(Me.Helfer_TSM)
        Me.Helfer.Location = New System.Drawing.Point(154, 4)
        Me.Helfer.Name = "Helfer"
        Me.Helfer.Padding = New System.Windows.Forms.Padding(3)
        Me.Helfer.Size = New System.Drawing.Size(942, 687)
        Me.Helfer.TabIndex = 17
        Me.Helfer.Text = "Helfer"
        Me.Helfer.UseVisualStyleBackColor = True
        '
        'Helfer_TSM
        '
        Me.Helfer_TSM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.Helfer_TSM.Location = New System.Drawing.Point(0, 0)
        Me.Helfer_TSM.Name = "Helfer_TSM"
        Me.Helfer_TSM.Size = New System.Drawing.Size(400, 24)
        Me.Helfer_TSM.TabIndex = 0
        Me.Helfer_TSM.Text = "Helfer_TSM"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Helfer_Neu_ToolStripMenuItem, Me.Helfer_Ändern_ToolStripMenuItem4, Me.Helfer_Löschen_ToolStripMenuItem5, Me.Helfer_Alle_Löschen_ToolStripMenuItem6})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(62, 20)
        Me.ToolStripMenuItem2.Text = "Helfer"
        '
        'Helfer_Neu_ToolStripMenuItem
        '
        Me.Helfer_Neu_ToolStripMenuItem.Name = "Helfer_Neu_ToolStripMenuItem"
        Me.Helfer_Neu_ToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.Helfer_Neu_ToolStripMenuItem.Text = "Neu"
        '
        'Helfer_Ändern_ToolStripMenuItem4
        '
        Me.Helfer_Ändern_ToolStripMenuItem4.Name = "Helfer_Ändern_ToolStripMenuItem4"
        Me.Helfer_Ändern_ToolStripMenuItem4.Size = New System.Drawing.Size(200, 22)
        Me.Helfer_Ändern_ToolStripMenuItem4.Text = "Ändern"
        '
        'Helfer_Löschen_ToolStripMenuItem5
        '
        Me.Helfer_Löschen_ToolStripMenuItem5.Name = "Helfer_Löschen_ToolStripMenuItem5"
        Me.Helfer_Löschen_ToolStripMenuItem5.Size = New System.Drawing.Size(200, 22)
        Me.Helfer_Löschen_ToolStripMenuItem5.Text = "Löschen"
        '
        'Helfer_Alle_Löschen_ToolStripMenuItem6
        '
        Me.Helfer_Alle_Löschen_ToolStripMenuItem6.Name = "Helfer_Alle_Löschen_ToolStripMenuItem6"
        Me.Helfer_Alle_Löschen_ToolStripMenuItem6.Size = New System.Drawing.Size(200, 22)
        Me.Helfer_Alle_Löschen_ToolStripMenuItem6.Text = "Alle Helfer löschen"
        '
        'Helfer_DGV
        '
        Me.Helfer_DGV.AllowUserToAddRows = False
        Me.Helfer_DGV.AllowUserToDeleteRows = False
        Me.Helfer_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Helfer_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Helfer_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.BOSTyp})
        Me.Helfer_DGV.Location = New System.Drawing.Point(10, 36)
        Me.Helfer_DGV.MultiSelect = False
        Me.Helfer_DGV.Name = "Helfer_DGV"
        Me.Helfer_DGV.ReadOnly = True
        Me.Helfer_DGV.RowHeadersVisible = False
        Me.Helfer_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Helfer_DGV.Size = New System.Drawing.Size(920, 250)
        Me.Helfer_DGV.TabIndex = 1
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Funktion"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Organisation"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'BOSTyp
        '
        Me.BOSTyp.HeaderText = "BOS-Typ"
        Me.BOSTyp.Name = "BOSTyp"
        Me.BOSTyp.ReadOnly = True
        '
        'Helfer_bearbeitung_PNL
        '
        Me.Helfer_bearbeitung_PNL.Controls.Add(Me.Label28)
        Me.Helfer_bearbeitung_PNL.Controls.Add(Me.Helfer_Name_CB)
        Me.Helfer_bearbeitung_PNL.Controls.Add(Me.Label36)
        Me.Helfer_bearbeitung_PNL.Controls.Add(Me.Helfer_Funktion_CB)
        Me.Helfer_bearbeitung_PNL.Controls.Add(Me.Label37)
        Me.Helfer_bearbeitung_PNL.Controls.Add(Me.Helfer_Organisation_CB)
        Me.Helfer_bearbeitung_PNL.Controls.Add(Me.Label51)
        Me.Helfer_bearbeitung_PNL.Controls.Add(Me.Helfer_BOS_Typ_CB)
        Me.Helfer_bearbeitung_PNL.Controls.Add(Me.Helfer_var_BTN)
        Me.Helfer_bearbeitung_PNL.Controls.Add(Me.Helfer_abberechen_BTN)
        Me.Helfer_bearbeitung_PNL.Location = New System.Drawing.Point(10, 292)
        Me.Helfer_bearbeitung_PNL.Name = "Helfer_bearbeitung_PNL"
        Me.Helfer_bearbeitung_PNL.Size = New System.Drawing.Size(317, 143)
        Me.Helfer_bearbeitung_PNL.TabIndex = 2
        Me.Helfer_bearbeitung_PNL.Visible = False
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(5, 5)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 20)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Name:"
        '
        'Helfer_Name_CB
        '
        Me.Helfer_Name_CB.FormattingEnabled = True
        Me.Helfer_Name_CB.Location = New System.Drawing.Point(56, 5)
        Me.Helfer_Name_CB.Name = "Helfer_Name_CB"
        Me.Helfer_Name_CB.Size = New System.Drawing.Size(200, 21)
        Me.Helfer_Name_CB.TabIndex = 1
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(5, 32)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(73, 20)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Funktion:"
        '
        'Helfer_Funktion_CB
        '
        Me.Helfer_Funktion_CB.FormattingEnabled = True
        Me.Helfer_Funktion_CB.Location = New System.Drawing.Point(84, 32)
        Me.Helfer_Funktion_CB.Name = "Helfer_Funktion_CB"
        Me.Helfer_Funktion_CB.Size = New System.Drawing.Size(200, 21)
        Me.Helfer_Funktion_CB.TabIndex = 3
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(5, 59)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(101, 20)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Organisation:"
        '
        'Helfer_Organisation_CB
        '
        Me.Helfer_Organisation_CB.FormattingEnabled = True
        Me.Helfer_Organisation_CB.Location = New System.Drawing.Point(112, 59)
        Me.Helfer_Organisation_CB.Name = "Helfer_Organisation_CB"
        Me.Helfer_Organisation_CB.Size = New System.Drawing.Size(200, 21)
        Me.Helfer_Organisation_CB.TabIndex = 5
        Me.Helfer_Organisation_CB.Items.AddRange(New Object() {"Bergwacht", "Bundeswehr", "DLRG", "Feuerwehr", "Polizei", "Rettungsdienst", "Rettungshundestaffel", "THW", "Wasserwacht"})
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(5, 86)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(66, 20)
        Me.Label51.TabIndex = 6
        Me.Label51.Text = "BOS-Typ:"
        '
        'Helfer_BOS_Typ_CB
        '
        Me.Helfer_BOS_Typ_CB.FormattingEnabled = True
        Me.Helfer_BOS_Typ_CB.Location = New System.Drawing.Point(77, 86)
        Me.Helfer_BOS_Typ_CB.Name = "Helfer_BOS_Typ_CB"
        Me.Helfer_BOS_Typ_CB.Size = New System.Drawing.Size(200, 21)
        Me.Helfer_BOS_Typ_CB.TabIndex = 7
        '
        'Helfer_var_BTN
        '
        Me.Helfer_var_BTN.Location = New System.Drawing.Point(5, 113)
        Me.Helfer_var_BTN.Name = "Helfer_var_BTN"
        Me.Helfer_var_BTN.Size = New System.Drawing.Size(94, 25)
        Me.Helfer_var_BTN.TabIndex = 8
        Me.Helfer_var_BTN.Text = "Hinzufügen"
        Me.Helfer_var_BTN.UseVisualStyleBackColor = True
        '
        'Helfer_abberechen_BTN
        '
        Me.Helfer_abberechen_BTN.Location = New System.Drawing.Point(105, 113)
        Me.Helfer_abberechen_BTN.Name = "Helfer_abberechen_BTN"
        Me.Helfer_abberechen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Helfer_abberechen_BTN.TabIndex = 9
        Me.Helfer_abberechen_BTN.Text = "Abbrechen"
        Me.Helfer_abberechen_BTN.UseVisualStyleBackColor = True
        '
        'Hunde
        '
        Me.Hunde.AutoScroll = True
        Me.Hunde.Controls.Add(Me.Hunde_DGV)
        Me.Hunde.Controls.Add(Me.Hundebearbeiten_PNL)
        Me.Hunde.Controls.Add(Me.Hunde_GPS_PNL)
        Me.Hunde.Controls.Add(Me.Hunde_TSM)
        Me.Hunde.Location = New System.Drawing.Point(154, 4)
        Me.Hunde.Name = "Hunde"
        Me.Hunde.Padding = New System.Windows.Forms.Padding(3)
        Me.Hunde.Size = New System.Drawing.Size(942, 687)
        Me.Hunde.TabIndex = 18
        Me.Hunde.Text = "Hunde"
        Me.Hunde.UseVisualStyleBackColor = True
        '
        'Hunde_TSM
        '
        Me.Hunde_TSM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4})
        Me.Hunde_TSM.Location = New System.Drawing.Point(0, 0)
        Me.Hunde_TSM.Name = "Hunde_TSM"
        Me.Hunde_TSM.Size = New System.Drawing.Size(400, 24)
        Me.Hunde_TSM.TabIndex = 0
        Me.Hunde_TSM.Text = "Hunde_TSM"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Hunde_Neu_TSMI, Me.Hunde_Ändern_TSMI, Me.Hunde_Löschen_TSMI, Me.Hunde_Allelöschen_TSMI})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(55, 20)
        Me.ToolStripMenuItem4.Text = "Hunde"
        '
        'Hunde_Neu_TSMI
        '
        Me.Hunde_Neu_TSMI.Name = "Hunde_Neu_TSMI"
        Me.Hunde_Neu_TSMI.Size = New System.Drawing.Size(200, 22)
        Me.Hunde_Neu_TSMI.Text = "Neu"
        '
        'Hunde_Ändern_TSMI
        '
        Me.Hunde_Ändern_TSMI.Name = "Hunde_Ändern_TSMI"
        Me.Hunde_Ändern_TSMI.Size = New System.Drawing.Size(200, 22)
        Me.Hunde_Ändern_TSMI.Text = "Ändern"
        '
        'Hunde_Löschen_TSMI
        '
        Me.Hunde_Löschen_TSMI.Name = "Hunde_Löschen_TSMI"
        Me.Hunde_Löschen_TSMI.Size = New System.Drawing.Size(200, 22)
        Me.Hunde_Löschen_TSMI.Text = "Löschen"
        '
        'Hunde_Allelöschen_TSMI
        '
        Me.Hunde_Allelöschen_TSMI.Name = "Hunde_Allelöschen_TSMI"
        Me.Hunde_Allelöschen_TSMI.Size = New System.Drawing.Size(200, 22)
        Me.Hunde_Allelöschen_TSMI.Text = "Alle Teams löschen"
        '
        'Hunde_DGV
        '
        Me.Hunde_DGV.AllowUserToAddRows = False
        Me.Hunde_DGV.AllowUserToDeleteRows = False
        Me.Hunde_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Hunde_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Hunde_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27})
        Me.Hunde_DGV.Location = New System.Drawing.Point(10, 36)
        Me.Hunde_DGV.MultiSelect = False
        Me.Hunde_DGV.Name = "Hunde_DGV"
        Me.Hunde_DGV.ReadOnly = True
        Me.Hunde_DGV.RowHeadersVisible = False
        Me.Hunde_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Hunde_DGV.Size = New System.Drawing.Size(920, 250)
        Me.Hunde_DGV.TabIndex = 1
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Teamname"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "Hund"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "Hundeführer"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        '
        'Hundebearbeiten_PNL
        '
        Me.Hundebearbeiten_PNL.Controls.Add(Me.Label57)
        Me.Hundebearbeiten_PNL.Controls.Add(Me.Hund_Teamname_TXT)
        Me.Hundebearbeiten_PNL.Controls.Add(Me.Label56)
        Me.Hundebearbeiten_PNL.Controls.Add(Me.Hund_Hundename_TXT)
        Me.Hundebearbeiten_PNL.Controls.Add(Me.Label55)
        Me.Hundebearbeiten_PNL.Controls.Add(Me.Hund_Hundeführer_CB)
        Me.Hundebearbeiten_PNL.Controls.Add(Me.Hunde_var_BTN)
        Me.Hundebearbeiten_PNL.Controls.Add(Me.Hunde_abbrechen_BTN)
        Me.Hundebearbeiten_PNL.Location = New System.Drawing.Point(10, 292)
        Me.Hundebearbeiten_PNL.Name = "Hundebearbeiten_PNL"
        Me.Hundebearbeiten_PNL.Size = New System.Drawing.Size(310, 115)
        Me.Hundebearbeiten_PNL.TabIndex = 2
        Me.Hundebearbeiten_PNL.Visible = False
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(5, 5)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(73, 20)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Teamname:"
        '
        'Hund_Teamname_TXT
        '
        Me.Hund_Teamname_TXT.Location = New System.Drawing.Point(84, 5)
        Me.Hund_Teamname_TXT.Name = "Hund_Teamname_TXT"
        Me.Hund_Teamname_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Hund_Teamname_TXT.TabIndex = 1
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(5, 31)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(45, 20)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "Hund:"
        '
        'Hund_Hundename_TXT
        '
        Me.Hund_Hundename_TXT.FormattingEnabled = True
        Me.Hund_Hundename_TXT.Location = New System.Drawing.Point(56, 31)
        Me.Hund_Hundename_TXT.Name = "Hund_Hundename_TXT"
        Me.Hund_Hundename_TXT.Size = New System.Drawing.Size(200, 21)
        Me.Hund_Hundename_TXT.TabIndex = 3
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(5, 58)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(94, 20)
        Me.Label55.TabIndex = 4
        Me.Label55.Text = "Hundeführer:"
        '
        'Hund_Hundeführer_CB
        '
        Me.Hund_Hundeführer_CB.FormattingEnabled = True
        Me.Hund_Hundeführer_CB.Location = New System.Drawing.Point(105, 58)
        Me.Hund_Hundeführer_CB.Name = "Hund_Hundeführer_CB"
        Me.Hund_Hundeführer_CB.Size = New System.Drawing.Size(200, 21)
        Me.Hund_Hundeführer_CB.TabIndex = 5
        '
        'Hunde_var_BTN
        '
        Me.Hunde_var_BTN.Location = New System.Drawing.Point(5, 85)
        Me.Hunde_var_BTN.Name = "Hunde_var_BTN"
        Me.Hunde_var_BTN.Size = New System.Drawing.Size(94, 25)
        Me.Hunde_var_BTN.TabIndex = 6
        Me.Hunde_var_BTN.Text = "Hinzufügen"
        Me.Hunde_var_BTN.UseVisualStyleBackColor = True
        '
        'Hunde_abbrechen_BTN
        '
        Me.Hunde_abbrechen_BTN.Location = New System.Drawing.Point(105, 85)
        Me.Hunde_abbrechen_BTN.Name = "Hunde_abbrechen_BTN"
        Me.Hunde_abbrechen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Hunde_abbrechen_BTN.TabIndex = 7
        Me.Hunde_abbrechen_BTN.Text = "Abbrechen"
        Me.Hunde_abbrechen_BTN.UseVisualStyleBackColor = True
        '
        'Hunde_GPS_PNL
        '
        Me.Hunde_GPS_PNL.Controls.Add(Me.Label68)
        Me.Hunde_GPS_PNL.Controls.Add(Me.Label69)
        Me.Hunde_GPS_PNL.Controls.Add(Me.Hunde_Clist)
        Me.Hunde_GPS_PNL.Location = New System.Drawing.Point(10, 413)
        Me.Hunde_GPS_PNL.Name = "Hunde_GPS_PNL"
        Me.Hunde_GPS_PNL.Size = New System.Drawing.Size(318, 136)
        Me.Hunde_GPS_PNL.TabIndex = 3
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label68.Location = New System.Drawing.Point(5, 5)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(40, 20)
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "GPS"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(5, 31)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(52, 20)
        Me.Label69.TabIndex = 1
        Me.Label69.Text = "Teams:"
        '
        'Hunde_Clist
        '
        Me.Hunde_Clist.FormattingEnabled = True
        Me.Hunde_Clist.Location = New System.Drawing.Point(63, 31)
        Me.Hunde_Clist.Name = "Hunde_Clist"
        Me.Hunde_Clist.Size = New System.Drawing.Size(250, 100)
        Me.Hunde_Clist.TabIndex = 2
        '
        'Funktionen
        '
        Me.Funktionen.AutoScroll = True
        Me.Funktionen.Controls.Add(Me.Funktion_DGV)
        Me.Funktionen.Controls.Add(Me.Funktion_bearbeiten_PNL)
        Me.Funktionen.Controls.Add(Me.Funktion_TSM)
        Me.Funktionen.Location = New System.Drawing.Point(154, 4)
        Me.Funktionen.Name = "Funktionen"
        Me.Funktionen.Padding = New System.Windows.Forms.Padding(3)
        Me.Funktionen.Size = New System.Drawing.Size(942, 687)
        Me.Funktionen.TabIndex = 19
        Me.Funktionen.Text = "Funktionen"
        Me.Funktionen.UseVisualStyleBackColor = True
        '
        'Funktion_TSM
        '
        Me.Funktion_TSM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3})
        Me.Funktion_TSM.Location = New System.Drawing.Point(0, 0)
        Me.Funktion_TSM.Name = "Funktion_TSM"
        Me.Funktion_TSM.Size = New System.Drawing.Size(400, 24)
        Me.Funktion_TSM.TabIndex = 0
        Me.Funktion_TSM.Text = "Funktion_TSM"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Funktion_Neu_TSM, Me.Funktion_Ändern_TSM, Me.Funktion_löschen_TSM, Me.Alle_Funktionen_löschen_TSM})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(90, 20)
        Me.ToolStripMenuItem3.Text = "Funktionen"
        '
        'Funktion_Neu_TSM
        '
        Me.Funktion_Neu_TSM.Name = "Funktion_Neu_TSM"
        Me.Funktion_Neu_TSM.Size = New System.Drawing.Size(200, 22)
        Me.Funktion_Neu_TSM.Text = "Neu"
        '
        'Funktion_Ändern_TSM
        '
        Me.Funktion_Ändern_TSM.Name = "Funktion_Ändern_TSM"
        Me.Funktion_Ändern_TSM.Size = New System.Drawing.Size(200, 22)
        Me.Funktion_Ändern_TSM.Text = "Ändern"
        '
        'Funktion_löschen_TSM
        '
        Me.Funktion_löschen_TSM.Name = "Funktion_löschen_TSM"
        Me.Funktion_löschen_TSM.Size = New System.Drawing.Size(200, 22)
        Me.Funktion_löschen_TSM.Text = "Löschen"
        '
        'Alle_Funktionen_löschen_TSM
        '
        Me.Alle_Funktionen_löschen_TSM.Name = "Alle_Funktionen_löschen_TSM"
        Me.Alle_Funktionen_löschen_TSM.Size = New System.Drawing.Size(200, 22)
        Me.Alle_Funktionen_löschen_TSM.Text = "Alle Funktionen löschen"
        '
        'Funktion_DGV
        '
        Me.Funktion_DGV.AllowUserToAddRows = False
        Me.Funktion_DGV.AllowUserToDeleteRows = False
        Me.Funktion_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Funktion_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Funktion_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        Me.Funktion_DGV.Location = New System.Drawing.Point(10, 36)
        Me.Funktion_DGV.MultiSelect = False
        Me.Funktion_DGV.Name = "Funktion_DGV"
        Me.Funktion_DGV.ReadOnly = True
        Me.Funktion_DGV.RowHeadersVisible = False
        Me.Funktion_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Funktion_DGV.Size = New System.Drawing.Size(920, 250)
        Me.Funktion_DGV.TabIndex = 1
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Funktion"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'Funktion_bearbeiten_PNL
        '
        Me.Funktion_bearbeiten_PNL.Controls.Add(Me.Funktion_LBL)
        Me.Funktion_bearbeiten_PNL.Controls.Add(Me.Funktion_CB)
        Me.Funktion_bearbeiten_PNL.Controls.Add(Me.Funktion_var_BTN)
        Me.Funktion_bearbeiten_PNL.Controls.Add(Me.Funktion_Abbrechen_BTN)
        Me.Funktion_bearbeiten_PNL.Location = New System.Drawing.Point(10, 292)
        Me.Funktion_bearbeiten_PNL.Name = "Funktion_bearbeiten_PNL"
        Me.Funktion_bearbeiten_PNL.Size = New System.Drawing.Size(485, 35)
        Me.Funktion_bearbeiten_PNL.TabIndex = 2
        Me.Funktion_bearbeiten_PNL.Visible = False
        '
        'Funktion_LBL
        '
        Me.Funktion_LBL.Location = New System.Drawing.Point(5, 5)
        Me.Funktion_LBL.Name = "Funktion_LBL"
        Me.Funktion_LBL.Size = New System.Drawing.Size(73, 20)
        Me.Funktion_LBL.TabIndex = 0
        Me.Funktion_LBL.Text = "Funktion:"
        '
        'Funktion_CB
        '
        Me.Funktion_CB.FormattingEnabled = True
        Me.Funktion_CB.Location = New System.Drawing.Point(84, 5)
        Me.Funktion_CB.Name = "Funktion_CB"
        Me.Funktion_CB.Size = New System.Drawing.Size(200, 21)
        Me.Funktion_CB.TabIndex = 1
        '
        'Funktion_var_BTN
        '
        Me.Funktion_var_BTN.Location = New System.Drawing.Point(290, 5)
        Me.Funktion_var_BTN.Name = "Funktion_var_BTN"
        Me.Funktion_var_BTN.Size = New System.Drawing.Size(94, 25)
        Me.Funktion_var_BTN.TabIndex = 2
        Me.Funktion_var_BTN.Text = "Hinzufügen"
        Me.Funktion_var_BTN.UseVisualStyleBackColor = True
        '
        'Funktion_Abbrechen_BTN
        '
        Me.Funktion_Abbrechen_BTN.Location = New System.Drawing.Point(390, 5)
        Me.Funktion_Abbrechen_BTN.Name = "Funktion_Abbrechen_BTN"
        Me.Funktion_Abbrechen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Funktion_Abbrechen_BTN.TabIndex = 3
        Me.Funktion_Abbrechen_BTN.Text = "Abbrechen"
        Me.Funktion_Abbrechen_BTN.UseVisualStyleBackColor = True
        '
        'Verbrauch
        '
        Me.Verbrauch.AutoScroll = True
        Me.Verbrauch.Controls.Add(Me.Verbrauch_DGV)
        Me.Verbrauch.Controls.Add(Me.Verbrauch_bearbeitung_PNL)
        Me.Verbrauch.Controls.Add(Me.Verbauch_TSM)
        Me.Verbrauch.Location = New System.Drawing.Point(154, 4)
        Me.Verbrauch.Name = "Verbrauch"
        Me.Verbrauch.Padding = New System.Windows.Forms.Padding(3)
        Me.Verbrauch.Size = New System.Drawing.Size(942, 687)
        Me.Verbrauch.TabIndex = 20
        Me.Verbrauch.Text = "Verbrauch"
        Me.Verbrauch.UseVisualStyleBackColor = True
        '
        'Verbauch_TSM
        '
        Me.Verbauch_TSM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Verbrauch_TSM})
        Me.Verbauch_TSM.Location = New System.Drawing.Point(0, 0)
        Me.Verbauch_TSM.Name = "Verbauch_TSM"
        Me.Verbauch_TSM.Size = New System.Drawing.Size(400, 24)
        Me.Verbauch_TSM.TabIndex = 0
        Me.Verbauch_TSM.Text = "Verbauch_TSM"
        '
        'Verbrauch_TSM
        '
        Me.Verbrauch_TSM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Verbrauch_Neu_TSM, Me.Verbrauch_Ändern_TSM, Me.Verbrauch_Löschen_TSM, Me.Verbrauch_ALLE_Löschen_TSM})
        Me.Verbrauch_TSM.Name = "Verbrauch_TSM"
        Me.Verbrauch_TSM.Size = New System.Drawing.Size(83, 20)
        Me.Verbrauch_TSM.Text = "Verbrauch"
        '
        'Verbrauch_Neu_TSM
        '
        Me.Verbrauch_Neu_TSM.Name = "Verbrauch_Neu_TSM"
        Me.Verbrauch_Neu_TSM.Size = New System.Drawing.Size(200, 22)
        Me.Verbrauch_Neu_TSM.Text = "Neu"
        '
        'Verbrauch_Ändern_TSM
        '
        Me.Verbrauch_Ändern_TSM.Name = "Verbrauch_Ändern_TSM"
        Me.Verbrauch_Ändern_TSM.Size = New System.Drawing.Size(200, 22)
        Me.Verbrauch_Ändern_TSM.Text = "Ändern"
        '
        'Verbrauch_Löschen_TSM
        '
        Me.Verbrauch_Löschen_TSM.Name = "Verbrauch_Löschen_TSM"
        Me.Verbrauch_Löschen_TSM.Size = New System.Drawing.Size(200, 22)
        Me.Verbrauch_Löschen_TSM.Text = "Löschen"
        '
        'Verbrauch_ALLE_Löschen_TSM
        '
        Me.Verbrauch_ALLE_Löschen_TSM.Name = "Verbrauch_ALLE_Löschen_TSM"
        Me.Verbrauch_ALLE_Löschen_TSM.Size = New System.Drawing.Size(200, 22)
        Me.Verbrauch_ALLE_Löschen_TSM.Text = "Alle löschen"
        '
        'Verbrauch_DGV
        '
        Me.Verbrauch_DGV.AllowUserToAddRows = False
        Me.Verbrauch_DGV.AllowUserToDeleteRows = False
        Me.Verbrauch_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Verbrauch_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Verbrauch_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.Einheit, Me.Patienten, Me.Betroffene})
        Me.Verbrauch_DGV.Location = New System.Drawing.Point(10, 36)
        Me.Verbrauch_DGV.MultiSelect = False
        Me.Verbrauch_DGV.Name = "Verbrauch_DGV"
        Me.Verbrauch_DGV.ReadOnly = True
        Me.Verbrauch_DGV.RowHeadersVisible = False
        Me.Verbrauch_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Verbrauch_DGV.Size = New System.Drawing.Size(920, 250)
        Me.Verbrauch_DGV.TabIndex = 1
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        '
        'Einheit
        '
        Me.Einheit.HeaderText = "Einheit"
        Me.Einheit.Name = "Einheit"
        Me.Einheit.ReadOnly = True
        '
        'Patienten
        '
        Me.Patienten.HeaderText = "Patienten"
        Me.Patienten.Name = "Patienten"
        Me.Patienten.ReadOnly = True
        Me.Patienten.FalseValue = "False"
        Me.Patienten.TrueValue = "True"
        '
        'Betroffene
        '
        Me.Betroffene.HeaderText = "Betroffene"
        Me.Betroffene.Name = "Betroffene"
        Me.Betroffene.ReadOnly = True
        Me.Betroffene.FalseValue = "False"
        Me.Betroffene.TrueValue = "True"
        '
        'Verbrauch_bearbeitung_PNL
        '
        Me.Verbrauch_bearbeitung_PNL.Controls.Add(Me.Verbrauch_LBL)
        Me.Verbrauch_bearbeitung_PNL.Controls.Add(Me.Verbrauch_CB)
        Me.Verbrauch_bearbeitung_PNL.Controls.Add(Me.Label43)
        Me.Verbrauch_bearbeitung_PNL.Controls.Add(Me.Verbrauch_Einheit_CB)
        Me.Verbrauch_bearbeitung_PNL.Controls.Add(Me.Verbrauch_Modul_Zuordnung_GB)
        Me.Verbrauch_bearbeitung_PNL.Controls.Add(Me.Verbrauch_var_BTN)
        Me.Verbrauch_bearbeitung_PNL.Controls.Add(Me.Verbrauch_Abbrechen_BTN)
        Me.Verbrauch_bearbeitung_PNL.Location = New System.Drawing.Point(10, 292)
        Me.Verbrauch_bearbeitung_PNL.Name = "Verbrauch_bearbeitung_PNL"
        Me.Verbrauch_bearbeitung_PNL.Size = New System.Drawing.Size(282, 147)
        Me.Verbrauch_bearbeitung_PNL.TabIndex = 2
        Me.Verbrauch_bearbeitung_PNL.Visible = False
        '
        'Verbrauch_LBL
        '
        Me.Verbrauch_LBL.Location = New System.Drawing.Point(5, 5)
        Me.Verbrauch_LBL.Name = "Verbrauch_LBL"
        Me.Verbrauch_LBL.Size = New System.Drawing.Size(45, 20)
        Me.Verbrauch_LBL.TabIndex = 0
        Me.Verbrauch_LBL.Text = "Name:"
        '
        'Verbrauch_CB
        '
        Me.Verbrauch_CB.FormattingEnabled = True
        Me.Verbrauch_CB.Location = New System.Drawing.Point(56, 5)
        Me.Verbrauch_CB.Name = "Verbrauch_CB"
        Me.Verbrauch_CB.Size = New System.Drawing.Size(200, 21)
        Me.Verbrauch_CB.TabIndex = 1
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(5, 32)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(66, 20)
        Me.Label43.TabIndex = 2
        Me.Label43.Text = "Einheit:"
        '
        'Verbrauch_Einheit_CB
        '
        Me.Verbrauch_Einheit_CB.FormattingEnabled = True
        Me.Verbrauch_Einheit_CB.Location = New System.Drawing.Point(77, 32)
        Me.Verbrauch_Einheit_CB.Name = "Verbrauch_Einheit_CB"
        Me.Verbrauch_Einheit_CB.Size = New System.Drawing.Size(200, 21)
        Me.Verbrauch_Einheit_CB.TabIndex = 3
        '
        'Verbrauch_Modul_Zuordnung_GB
        '
        Me.Verbrauch_Modul_Zuordnung_GB.Controls.Add(Me.Verbrauch_Patienten_CB)
        Me.Verbrauch_Modul_Zuordnung_GB.Controls.Add(Me.Verbrauch_Betroffene_CB)
        Me.Verbrauch_Modul_Zuordnung_GB.Location = New System.Drawing.Point(5, 59)
        Me.Verbrauch_Modul_Zuordnung_GB.Name = "Verbrauch_Modul_Zuordnung_GB"
        Me.Verbrauch_Modul_Zuordnung_GB.Size = New System.Drawing.Size(219, 52)
        Me.Verbrauch_Modul_Zuordnung_GB.TabIndex = 4
        Me.Verbrauch_Modul_Zuordnung_GB.TabStop = False
        Me.Verbrauch_Modul_Zuordnung_GB.Text = "Module"
        '
        'Verbrauch_Patienten_CB
        '
        Me.Verbrauch_Patienten_CB.Location = New System.Drawing.Point(10, 22)
        Me.Verbrauch_Patienten_CB.Name = "Verbrauch_Patienten_CB"
        Me.Verbrauch_Patienten_CB.Size = New System.Drawing.Size(93, 20)
        Me.Verbrauch_Patienten_CB.TabIndex = 0
        Me.Verbrauch_Patienten_CB.Text = "Patienten"
        Me.Verbrauch_Patienten_CB.UseVisualStyleBackColor = True
        '
        'Verbrauch_Betroffene_CB
        '
        Me.Verbrauch_Betroffene_CB.Location = New System.Drawing.Point(109, 22)
        Me.Verbrauch_Betroffene_CB.Name = "Verbrauch_Betroffene_CB"
        Me.Verbrauch_Betroffene_CB.Size = New System.Drawing.Size(100, 20)
        Me.Verbrauch_Betroffene_CB.TabIndex = 1
        Me.Verbrauch_Betroffene_CB.Text = "Betroffene"
        Me.Verbrauch_Betroffene_CB.UseVisualStyleBackColor = True
        '
        'Verbrauch_var_BTN
        '
        Me.Verbrauch_var_BTN.Location = New System.Drawing.Point(5, 117)
        Me.Verbrauch_var_BTN.Name = "Verbrauch_var_BTN"
        Me.Verbrauch_var_BTN.Size = New System.Drawing.Size(94, 25)
        Me.Verbrauch_var_BTN.TabIndex = 5
        Me.Verbrauch_var_BTN.Text = "Hinzufügen"
        Me.Verbrauch_var_BTN.UseVisualStyleBackColor = True
        '
        'Verbrauch_Abbrechen_BTN
        '
        Me.Verbrauch_Abbrechen_BTN.Location = New System.Drawing.Point(105, 117)
        Me.Verbrauch_Abbrechen_BTN.Name = "Verbrauch_Abbrechen_BTN"
        Me.Verbrauch_Abbrechen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Verbrauch_Abbrechen_BTN.TabIndex = 6
        Me.Verbrauch_Abbrechen_BTN.Text = "Abbrechen"
        Me.Verbrauch_Abbrechen_BTN.UseVisualStyleBackColor = True
        '
        'Typ_Besatzungen
        '
        Me.Typ_Besatzungen.AutoScroll = True
        Me.Typ_Besatzungen.Controls.Add(Me.Besatzung_DGV)
        Me.Typ_Besatzungen.Controls.Add(Me.Besatzung_Bearbeitung_PNL)
        Me.Typ_Besatzungen.Controls.Add(Me.Besatzung_TSMI)
        Me.Typ_Besatzungen.Location = New System.Drawing.Point(154, 4)
        Me.Typ_Besatzungen.Name = "Typ_Besatzungen"
        Me.Typ_Besatzungen.Padding = New System.Windows.Forms.Padding(3)
        Me.Typ_Besatzungen.Size = New System.Drawing.Size(942, 687)
        Me.Typ_Besatzungen.TabIndex = 21
        Me.Typ_Besatzungen.Text = "Besatzung je Typ"
        Me.Typ_Besatzungen.UseVisualStyleBackColor = True
        '
        'Besatzung_TSMI
        '
        Me.Besatzung_TSMI.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5})
        Me.Besatzung_TSMI.Location = New System.Drawing.Point(0, 0)
        Me.Besatzung_TSMI.Name = "Besatzung_TSMI"
        Me.Besatzung_TSMI.Size = New System.Drawing.Size(400, 24)
        Me.Besatzung_TSMI.TabIndex = 0
        Me.Besatzung_TSMI.Text = "Besatzung_TSMI"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Besatzung_Neu_STMI, Me.Besatzung_Ändern_TSMI, Me.Besatzung_Löschen_STMI, Me.Besatzung_ALLE_Löschen_TSMI})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(83, 20)
        Me.ToolStripMenuItem5.Text = "Besatzung"
        '
        'Besatzung_Neu_STMI
        '
        Me.Besatzung_Neu_STMI.Name = "Besatzung_Neu_STMI"
        Me.Besatzung_Neu_STMI.Size = New System.Drawing.Size(200, 22)
        Me.Besatzung_Neu_STMI.Text = "Neu"
        '
        'Besatzung_Ändern_TSMI
        '
        Me.Besatzung_Ändern_TSMI.Name = "Besatzung_Ändern_TSMI"
        Me.Besatzung_Ändern_TSMI.Size = New System.Drawing.Size(200, 22)
        Me.Besatzung_Ändern_TSMI.Text = "Ändern"
        '
        'Besatzung_Löschen_STMI
        '
        Me.Besatzung_Löschen_STMI.Name = "Besatzung_Löschen_STMI"
        Me.Besatzung_Löschen_STMI.Size = New System.Drawing.Size(200, 22)
        Me.Besatzung_Löschen_STMI.Text = "Löschen"
        '
        'Besatzung_ALLE_Löschen_TSMI
        '
        Me.Besatzung_ALLE_Löschen_TSMI.Name = "Besatzung_ALLE_Löschen_TSMI"
        Me.Besatzung_ALLE_Löschen_TSMI.Size = New System.Drawing.Size(200, 22)
        Me.Besatzung_ALLE_Löschen_TSMI.Text = "Alle löschen"
        '
        'Besatzung_DGV
        '
        Me.Besatzung_DGV.AllowUserToAddRows = False
        Me.Besatzung_DGV.AllowUserToDeleteRows = False
        Me.Besatzung_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Besatzung_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Besatzung_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn31, Me.Typ, Me.Stärke_1, Me.Stärke_2, Me.Stärke3, Me.Stärke4})
        Me.Besatzung_DGV.Location = New System.Drawing.Point(10, 36)
        Me.Besatzung_DGV.MultiSelect = False
        Me.Besatzung_DGV.Name = "Besatzung_DGV"
        Me.Besatzung_DGV.ReadOnly = True
        Me.Besatzung_DGV.RowHeadersVisible = False
        Me.Besatzung_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Besatzung_DGV.Size = New System.Drawing.Size(920, 250)
        Me.Besatzung_DGV.TabIndex = 1
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        '
        'Typ
        '
        Me.Typ.HeaderText = "Typ"
        Me.Typ.Name = "Typ"
        Me.Typ.ReadOnly = True
        '
        'Stärke_1
        '
        Me.Stärke_1.HeaderText = "Stärke 1"
        Me.Stärke_1.Name = "Stärke_1"
        Me.Stärke_1.ReadOnly = True
        '
        'Stärke_2
        '
        Me.Stärke_2.HeaderText = "Stärke 2"
        Me.Stärke_2.Name = "Stärke_2"
        Me.Stärke_2.ReadOnly = True
        '
        'Stärke3
        '
        Me.Stärke3.HeaderText = "Stärke 3"
        Me.Stärke3.Name = "Stärke3"
        Me.Stärke3.ReadOnly = True
        '
        'Stärke4
        '
        Me.Stärke4.HeaderText = "Stärke 4"
        Me.Stärke4.Name = "Stärke4"
        Me.Stärke4.ReadOnly = True
        '
        'Besatzung_Bearbeitung_PNL
        '
        Me.Besatzung_Bearbeitung_PNL.Controls.Add(Me.Label63)
        Me.Besatzung_Bearbeitung_PNL.Controls.Add(Me.Besatzung_Typ_cb)
        Me.Besatzung_Bearbeitung_PNL.Controls.Add(Me.Label64)
        Me.Besatzung_Bearbeitung_PNL.Controls.Add(Me.Besatzung1_MB)
        Me.Besatzung_Bearbeitung_PNL.Controls.Add(Me.Label65)
        Me.Besatzung_Bearbeitung_PNL.Controls.Add(Me.Besatzung2_MB)
        Me.Besatzung_Bearbeitung_PNL.Controls.Add(Me.Label66)
        Me.Besatzung_Bearbeitung_PNL.Controls.Add(Me.Besatzung3_MB)
        Me.Besatzung_Bearbeitung_PNL.Controls.Add(Me.Label67)
        Me.Besatzung_Bearbeitung_PNL.Controls.Add(Me.Besatzung4_MB)
        Me.Besatzung_Bearbeitung_PNL.Controls.Add(Me.Besatzung_Var_BTN)
        Me.Besatzung_Bearbeitung_PNL.Controls.Add(Me.Besatzung_abbruch_BTN)
        Me.Besatzung_Bearbeitung_PNL.Location = New System.Drawing.Point(10, 292)
        Me.Besatzung_Bearbeitung_PNL.Name = "Besatzung_Bearbeitung_PNL"
        Me.Besatzung_Bearbeitung_PNL.Size = New System.Drawing.Size(391, 88)
        Me.Besatzung_Bearbeitung_PNL.TabIndex = 2
        Me.Besatzung_Bearbeitung_PNL.Visible = False
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(5, 5)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(40, 20)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "Typ:"
        '
        'Besatzung_Typ_cb
        '
        Me.Besatzung_Typ_cb.FormattingEnabled = True
        Me.Besatzung_Typ_cb.Location = New System.Drawing.Point(51, 5)
        Me.Besatzung_Typ_cb.Name = "Besatzung_Typ_cb"
        Me.Besatzung_Typ_cb.Size = New System.Drawing.Size(200, 21)
        Me.Besatzung_Typ_cb.TabIndex = 1
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(5, 32)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(59, 20)
        Me.Label64.TabIndex = 2
        Me.Label64.Text = "Stärke:"
        '
        'Besatzung1_MB
        '
        Me.Besatzung1_MB.Location = New System.Drawing.Point(70, 32)
        Me.Besatzung1_MB.Name = "Besatzung1_MB"
        Me.Besatzung1_MB.Size = New System.Drawing.Size(40, 20)
        Me.Besatzung1_MB.TabIndex = 3
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(116, 32)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(40, 20)
        Me.Label65.TabIndex = 4
        Me.Label65.Text = "/"
        '
        'Besatzung2_MB
        '
        Me.Besatzung2_MB.Location = New System.Drawing.Point(162, 32)
        Me.Besatzung2_MB.Name = "Besatzung2_MB"
        Me.Besatzung2_MB.Size = New System.Drawing.Size(40, 20)
        Me.Besatzung2_MB.TabIndex = 5
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(208, 32)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(40, 20)
        Me.Label66.TabIndex = 6
        Me.Label66.Text = "/"
        '
        'Besatzung3_MB
        '
        Me.Besatzung3_MB.Location = New System.Drawing.Point(254, 32)
        Me.Besatzung3_MB.Name = "Besatzung3_MB"
        Me.Besatzung3_MB.Size = New System.Drawing.Size(40, 20)
        Me.Besatzung3_MB.TabIndex = 7
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(300, 32)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(40, 20)
        Me.Label67.TabIndex = 8
        Me.Label67.Text = "/"
        '
        'Besatzung4_MB
        '
        Me.Besatzung4_MB.Location = New System.Drawing.Point(346, 32)
        Me.Besatzung4_MB.Name = "Besatzung4_MB"
        Me.Besatzung4_MB.Size = New System.Drawing.Size(40, 20)
        Me.Besatzung4_MB.TabIndex = 9
        '
        'Besatzung_Var_BTN
        '
        Me.Besatzung_Var_BTN.Location = New System.Drawing.Point(5, 58)
        Me.Besatzung_Var_BTN.Name = "Besatzung_Var_BTN"
        Me.Besatzung_Var_BTN.Size = New System.Drawing.Size(94, 25)
        Me.Besatzung_Var_BTN.TabIndex = 10
        Me.Besatzung_Var_BTN.Text = "Hinzufügen"
        Me.Besatzung_Var_BTN.UseVisualStyleBackColor = True
        '
        'Besatzung_abbruch_BTN
        '
        Me.Besatzung_abbruch_BTN.Location = New System.Drawing.Point(105, 58)
        Me.Besatzung_abbruch_BTN.Name = "Besatzung_abbruch_BTN"
        Me.Besatzung_abbruch_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Besatzung_abbruch_BTN.TabIndex = 11
        Me.Besatzung_abbruch_BTN.Text = "Abbrechen"
        Me.Besatzung_abbruch_BTN.UseVisualStyleBackColor = True
        '
        'Arbeitsdiagnosen
        '
        Me.Arbeitsdiagnosen.AutoScroll = True
        Me.Arbeitsdiagnosen.Controls.Add(Me.Arbeitsdiagnosen_DGV)
        Me.Arbeitsdiagnosen.Controls.Add(Me.Arbeitsdiagnosen_bearbeitung_PNL)
        Me.Arbeitsdiagnosen.Controls.Add(Me.Arbeitsdiagnosen_TSM)
        Me.Arbeitsdiagnosen.Location = New System.Drawing.Point(154, 4)
        Me.Arbeitsdiagnosen.Name = "Arbeitsdiagnosen"
        Me.Arbeitsdiagnosen.Padding = New System.Windows.Forms.Padding(3)
        Me.Arbeitsdiagnosen.Size = New System.Drawing.Size(942, 687)
        Me.Arbeitsdiagnosen.TabIndex = 22
        Me.Arbeitsdiagnosen.Text = "Arbeitsdiagnosen"
        Me.Arbeitsdiagnosen.UseVisualStyleBackColor = True
        '
        'Arbeitsdiagnosen_TSM
        '
        Me.Arbeitsdiagnosen_TSM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6})
        Me.Arbeitsdiagnosen_TSM.Location = New System.Drawing.Point(0, 0)
        Me.Arbeitsdiagnosen_TSM.Name = "Arbeitsdiagnosen_TSM"
        Me.Arbeitsdiagnosen_TSM.Size = New System.Drawing.Size(400, 24)
        Me.Arbeitsdiagnosen_TSM.TabIndex = 0
        Me.Arbeitsdiagnosen_TSM.Text = "Arbeitsdiagnosen_TSM"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Arbeitsdiagnosen_NEU_TSM, Me.Arbeitsdiagnosen_Ändern_TSM, Me.Arbeitsdiagnosen_Löschen_TSM, Me.Arbeitsdiagnosen_ALLE_Löschen_TSM})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(132, 20)
        Me.ToolStripMenuItem6.Text = "Arbeitsdiagnosen"
        '
        'Arbeitsdiagnosen_NEU_TSM
        '
        Me.Arbeitsdiagnosen_NEU_TSM.Name = "Arbeitsdiagnosen_NEU_TSM"
        Me.Arbeitsdiagnosen_NEU_TSM.Size = New System.Drawing.Size(200, 22)
        Me.Arbeitsdiagnosen_NEU_TSM.Text = "Neu"
        '
        'Arbeitsdiagnosen_Ändern_TSM
        '
        Me.Arbeitsdiagnosen_Ändern_TSM.Name = "Arbeitsdiagnosen_Ändern_TSM"
        Me.Arbeitsdiagnosen_Ändern_TSM.Size = New System.Drawing.Size(200, 22)
        Me.Arbeitsdiagnosen_Ändern_TSM.Text = "Ändern"
        '
        'Arbeitsdiagnosen_Löschen_TSM
        '
        Me.Arbeitsdiagnosen_Löschen_TSM.Name = "Arbeitsdiagnosen_Löschen_TSM"
        Me.Arbeitsdiagnosen_Löschen_TSM.Size = New System.Drawing.Size(200, 22)
        Me.Arbeitsdiagnosen_Löschen_TSM.Text = "Löschen"
        '
        'Arbeitsdiagnosen_ALLE_Löschen_TSM
        '
        Me.Arbeitsdiagnosen_ALLE_Löschen_TSM.Name = "Arbeitsdiagnosen_ALLE_Löschen_TSM"
        Me.Arbeitsdiagnosen_ALLE_Löschen_TSM.Size = New System.Drawing.Size(200, 22)
        Me.Arbeitsdiagnosen_ALLE_Löschen_TSM.Text = "Alle löschen"
        '
        'Arbeitsdiagnosen_DGV
        '
        Me.Arbeitsdiagnosen_DGV.AllowUserToAddRows = False
        Me.Arbeitsdiagnosen_DGV.AllowUserToDeleteRows = False
        Me.Arbeitsdiagnosen_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Arbeitsdiagnosen_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Arbeitsdiagnosen_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40})
        Me.Arbeitsdiagnosen_DGV.Location = New System.Drawing.Point(10, 36)
        Me.Arbeitsdiagnosen_DGV.MultiSelect = False
        Me.Arbeitsdiagnosen_DGV.Name = "Arbeitsdiagnosen_DGV"
        Me.Arbeitsdiagnosen_DGV.ReadOnly = True
        Me.Arbeitsdiagnosen_DGV.RowHeadersVisible = False
        Me.Arbeitsdiagnosen_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Arbeitsdiagnosen_DGV.Size = New System.Drawing.Size(920, 250)
        Me.Arbeitsdiagnosen_DGV.TabIndex = 1
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "Diagnose"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        '
        'Arbeitsdiagnosen_bearbeitung_PNL
        '
        Me.Arbeitsdiagnosen_bearbeitung_PNL.Controls.Add(Me.Arbeitsdiagnose)
        Me.Arbeitsdiagnosen_bearbeitung_PNL.Controls.Add(Me.Arbeitsdiagnose_CB)
        Me.Arbeitsdiagnosen_bearbeitung_PNL.Controls.Add(Me.Arbeitsdiagnosen_var_BTN)
        Me.Arbeitsdiagnosen_bearbeitung_PNL.Controls.Add(Me.Arbeitsdiagnosen_Abbrechen_BTN)
        Me.Arbeitsdiagnosen_bearbeitung_PNL.Location = New System.Drawing.Point(10, 292)
        Me.Arbeitsdiagnosen_bearbeitung_PNL.Name = "Arbeitsdiagnosen_bearbeitung_PNL"
        Me.Arbeitsdiagnosen_bearbeitung_PNL.Size = New System.Drawing.Size(485, 35)
        Me.Arbeitsdiagnosen_bearbeitung_PNL.TabIndex = 2
        Me.Arbeitsdiagnosen_bearbeitung_PNL.Visible = False
        '
        'Arbeitsdiagnose
        '
        Me.Arbeitsdiagnose.Location = New System.Drawing.Point(5, 5)
        Me.Arbeitsdiagnose.Name = "Arbeitsdiagnose"
        Me.Arbeitsdiagnose.Size = New System.Drawing.Size(73, 20)
        Me.Arbeitsdiagnose.TabIndex = 0
        Me.Arbeitsdiagnose.Text = "Diagnose:"
        '
        'Arbeitsdiagnose_CB
        '
        Me.Arbeitsdiagnose_CB.FormattingEnabled = True
        Me.Arbeitsdiagnose_CB.Location = New System.Drawing.Point(84, 5)
        Me.Arbeitsdiagnose_CB.Name = "Arbeitsdiagnose_CB"
        Me.Arbeitsdiagnose_CB.Size = New System.Drawing.Size(200, 21)
        Me.Arbeitsdiagnose_CB.TabIndex = 1
        '
        'Arbeitsdiagnosen_var_BTN
        '
        Me.Arbeitsdiagnosen_var_BTN.Location = New System.Drawing.Point(290, 5)
        Me.Arbeitsdiagnosen_var_BTN.Name = "Arbeitsdiagnosen_var_BTN"
        Me.Arbeitsdiagnosen_var_BTN.Size = New System.Drawing.Size(94, 25)
        Me.Arbeitsdiagnosen_var_BTN.TabIndex = 2
        Me.Arbeitsdiagnosen_var_BTN.Text = "Hinzufügen"
        Me.Arbeitsdiagnosen_var_BTN.UseVisualStyleBackColor = True
        '
        'Arbeitsdiagnosen_Abbrechen_BTN
        '
        Me.Arbeitsdiagnosen_Abbrechen_BTN.Location = New System.Drawing.Point(390, 5)
        Me.Arbeitsdiagnosen_Abbrechen_BTN.Name = "Arbeitsdiagnosen_Abbrechen_BTN"
        Me.Arbeitsdiagnosen_Abbrechen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Arbeitsdiagnosen_Abbrechen_BTN.TabIndex = 3
        Me.Arbeitsdiagnosen_Abbrechen_BTN.Text = "Abbrechen"
        Me.Arbeitsdiagnosen_Abbrechen_BTN.UseVisualStyleBackColor = True
        '
        'abgeschlossene_Einsätze
        '
        Me.abgeschlossene_Einsätze.AutoScroll = True
        Me.abgeschlossene_Einsätze.Controls.Add(Me.r)
        Me.abgeschlossene_Einsätze.Controls.Add(Me.Einsatz_abgeschlossen_aktuell_LBL)
        Me.abgeschlossene_Einsätze.Controls.Add(Me.Einsatzliste_DGV)
        Me.abgeschlossene_Einsätze.Controls.Add(Me.Einsatz_abgeschlossen_var_BTN)
        Me.abgeschlossene_Einsätze.Controls.Add(Me.Einsatz_Abgeschlossen_Einsatzöffnen_BTN)
        Me.abgeschlossene_Einsätze.Location = New System.Drawing.Point(154, 4)
        Me.abgeschlossene_Einsätze.Name = "abgeschlossene_Einsätze"
        Me.abgeschlossene_Einsätze.Padding = New System.Windows.Forms.Padding(3)
        Me.abgeschlossene_Einsätze.Size = New System.Drawing.Size(942, 687)
        Me.abgeschlossene_Einsätze.TabIndex = 23
        Me.abgeschlossene_Einsätze.Text = "Einsätze abschließen"
        Me.abgeschlossene_Einsätze.UseVisualStyleBackColor = True
        '
        'r
        '
        Me.r.Controls.Add(Me.offene_Einsätze_RB)
        Me.r.Controls.Add(Me.abgeschlossene_Einsätze_RB)
        Me.r.Location = New System.Drawing.Point(10, 10)
        Me.r.Name = "r"
        Me.r.Size = New System.Drawing.Size(394, 52)
        Me.r.TabIndex = 0
        Me.r.TabStop = False
        Me.r.Text = "Ansicht"
        '
        'offene_Einsätze_RB
        '
        Me.offene_Einsätze_RB.Location = New System.Drawing.Point(10, 22)
        Me.offene_Einsätze_RB.Name = "offene_Einsätze_RB"
        Me.offene_Einsätze_RB.Size = New System.Drawing.Size(177, 20)
        Me.offene_Einsätze_RB.TabIndex = 0
        Me.offene_Einsätze_RB.Text = "Freigegebene Einsätze"
        Me.offene_Einsätze_RB.UseVisualStyleBackColor = True
        '
        'abgeschlossene_Einsätze_RB
        '
        Me.abgeschlossene_Einsätze_RB.Location = New System.Drawing.Point(193, 22)
        Me.abgeschlossene_Einsätze_RB.Name = "abgeschlossene_Einsätze_RB"
        Me.abgeschlossene_Einsätze_RB.Size = New System.Drawing.Size(191, 20)
        Me.abgeschlossene_Einsätze_RB.TabIndex = 1
        Me.abgeschlossene_Einsätze_RB.Text = "Abgeschlossene Einsätze"
        Me.abgeschlossene_Einsätze_RB.UseVisualStyleBackColor = True
        '
        'Einsatz_abgeschlossen_aktuell_LBL
        '
        Me.Einsatz_abgeschlossen_aktuell_LBL.Location = New System.Drawing.Point(10, 68)
        Me.Einsatz_abgeschlossen_aktuell_LBL.Name = "Einsatz_abgeschlossen_aktuell_LBL"
        Me.Einsatz_abgeschlossen_aktuell_LBL.Size = New System.Drawing.Size(129, 20)
        Me.Einsatz_abgeschlossen_aktuell_LBL.TabIndex = 1
        Me.Einsatz_abgeschlossen_aktuell_LBL.Text = "Aktuelle Ansicht:"
        '
        'Einsatzliste_DGV
        '
        Me.Einsatzliste_DGV.AllowUserToAddRows = False
        Me.Einsatzliste_DGV.AllowUserToDeleteRows = False
        Me.Einsatzliste_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Einsatzliste_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Einsatzliste_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23})
        Me.Einsatzliste_DGV.Location = New System.Drawing.Point(10, 94)
        Me.Einsatzliste_DGV.MultiSelect = False
        Me.Einsatzliste_DGV.Name = "Einsatzliste_DGV"
        Me.Einsatzliste_DGV.ReadOnly = True
        Me.Einsatzliste_DGV.RowHeadersVisible = False
        Me.Einsatzliste_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Einsatzliste_DGV.Size = New System.Drawing.Size(920, 250)
        Me.Einsatzliste_DGV.TabIndex = 2
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "Einsatznummer"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Straße"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Ort"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Einsatzbeginn"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "Einsatzende"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        '
        'Einsatz_abgeschlossen_var_BTN
        '
        Me.Einsatz_abgeschlossen_var_BTN.Location = New System.Drawing.Point(10, 350)
        Me.Einsatz_abgeschlossen_var_BTN.Name = "Einsatz_abgeschlossen_var_BTN"
        Me.Einsatz_abgeschlossen_var_BTN.Size = New System.Drawing.Size(157, 25)
        Me.Einsatz_abgeschlossen_var_BTN.TabIndex = 3
        Me.Einsatz_abgeschlossen_var_BTN.Text = "Einsatz abschließen"
        Me.Einsatz_abgeschlossen_var_BTN.UseVisualStyleBackColor = True
        Me.Einsatz_abgeschlossen_var_BTN.Enabled = False
        '
        'Einsatz_Abgeschlossen_Einsatzöffnen_BTN
        '
        Me.Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Location = New System.Drawing.Point(173, 350)
        Me.Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Name = "Einsatz_Abgeschlossen_Einsatzöffnen_BTN"
        Me.Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Size = New System.Drawing.Size(122, 25)
        Me.Einsatz_Abgeschlossen_Einsatzöffnen_BTN.TabIndex = 4
        Me.Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Text = "Einsatz öffnen"
        Me.Einsatz_Abgeschlossen_Einsatzöffnen_BTN.UseVisualStyleBackColor = True
        Me.Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Enabled = False
        '
        'Datenbank
        '
        Me.Datenbank.AutoScroll = True
        Me.Datenbank.Controls.Add(Me.DB_Datenbankimport_Übersicht_PNL)
        Me.Datenbank.Controls.Add(Me.DB_importieren_RB)
        Me.Datenbank.Controls.Add(Me.DB_exportieren_RB)
        Me.Datenbank.Controls.Add(Me.DB_Tabelle_import_GB)
        Me.Datenbank.Controls.Add(Me.DB_Tabelle_export_GB)
        Me.Datenbank.Controls.Add(Me.Label49)
        Me.Datenbank.Controls.Add(Me.RichTextBox2)
        Me.Datenbank.Controls.Add(Me.DB_Tauschplattform_LL)
        Me.Datenbank.Location = New System.Drawing.Point(154, 4)
        Me.Datenbank.Name = "Datenbank"
        Me.Datenbank.Padding = New System.Windows.Forms.Padding(3)
        Me.Datenbank.Size = New System.Drawing.Size(942, 687)
        Me.Datenbank.TabIndex = 24
        Me.Datenbank.Text = "Datenbank Im-/Export"
        Me.Datenbank.UseVisualStyleBackColor = True
        '
        'DB_Datenbankimport_Übersicht_PNL
        '
        Me.DB_Datenbankimport_Übersicht_PNL.Controls.Add(Me.DB_in_export_DGV)
        Me.DB_Datenbankimport_Übersicht_PNL.Controls.Add(Me.DB_INport_export_Bearbeitung2_PNL)
        Me.DB_Datenbankimport_Übersicht_PNL.Controls.Add(Me.DB_INport_export_Bearbeitung2_PNL)
        Me.DB_Datenbankimport_Übersicht_PNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DB_Datenbankimport_Übersicht_PNL.Name = "DB_Datenbankimport_Übersicht_PNL"
        Me.DB_Datenbankimport_Übersicht_PNL.TabIndex = 0
        Me.DB_Datenbankimport_Übersicht_PNL.Visible = False
        '
        'DB_INport_export_Bearbeitung2_PNL
        '
        Me.DB_INport_export_Bearbeitung2_PNL.Controls.Add(Me.DB_Import_Export_info_LBL)
        Me.DB_INport_export_Bearbeitung2_PNL.Controls.Add(Me.DB_Import_in_DB_speichern_BTN)
        Me.DB_INport_export_Bearbeitung2_PNL.Controls.Add(Me.DB_Import_Löschen_BTN)
        Me.DB_INport_export_Bearbeitung2_PNL.Controls.Add(Me.DB_im_export_abbruch_BTN)
        Me.DB_INport_export_Bearbeitung2_PNL.Dock = System.Windows.Forms.DockStyle.Top
        Me.DB_INport_export_Bearbeitung2_PNL.Name = "DB_INport_export_Bearbeitung2_PNL"
        Me.DB_INport_export_Bearbeitung2_PNL.Size = New System.Drawing.Size(417, 35)
        Me.DB_INport_export_Bearbeitung2_PNL.TabIndex = 0
        '
        'DB_Import_Export_info_LBL
        '
        Me.DB_Import_Export_info_LBL.Location = New System.Drawing.Point(5, 5)
        Me.DB_Import_Export_info_LBL.Name = "DB_Import_Export_info_LBL"
        Me.DB_Import_Export_info_LBL.Size = New System.Drawing.Size(52, 20)
        Me.DB_Import_Export_info_LBL.TabIndex = 0
        Me.DB_Import_Export_info_LBL.Text = "Import"
        '
        'DB_Import_in_DB_speichern_BTN
        '
        Me.DB_Import_in_DB_speichern_BTN.Location = New System.Drawing.Point(63, 5)
        Me.DB_Import_in_DB_speichern_BTN.Name = "DB_Import_in_DB_speichern_BTN"
        Me.DB_Import_in_DB_speichern_BTN.Size = New System.Drawing.Size(90, 25)
        Me.DB_Import_in_DB_speichern_BTN.TabIndex = 1
        Me.DB_Import_in_DB_speichern_BTN.Text = "Speichern"
        Me.DB_Import_in_DB_speichern_BTN.UseVisualStyleBackColor = True
        '
        'DB_Import_Löschen_BTN
        '
        Me.DB_Import_Löschen_BTN.Location = New System.Drawing.Point(159, 5)
        Me.DB_Import_Löschen_BTN.Name = "DB_Import_Löschen_BTN"
        Me.DB_Import_Löschen_BTN.Size = New System.Drawing.Size(157, 25)
        Me.DB_Import_Löschen_BTN.TabIndex = 2
        Me.DB_Import_Löschen_BTN.Text = "Markierte entfernen"
        Me.DB_Import_Löschen_BTN.UseVisualStyleBackColor = True
        Me.DB_Import_Löschen_BTN.Enabled = False
        '
        'DB_im_export_abbruch_BTN
        '
        Me.DB_im_export_abbruch_BTN.Location = New System.Drawing.Point(322, 5)
        Me.DB_im_export_abbruch_BTN.Name = "DB_im_export_abbruch_BTN"
        Me.DB_im_export_abbruch_BTN.Size = New System.Drawing.Size(90, 25)
        Me.DB_im_export_abbruch_BTN.TabIndex = 3
        Me.DB_im_export_abbruch_BTN.Text = "Abbrechen"
        Me.DB_im_export_abbruch_BTN.UseVisualStyleBackColor = True
        '
        'DB_in_export_DGV
        '
        Me.DB_in_export_DGV.AllowUserToAddRows = False
        Me.DB_in_export_DGV.AllowUserToDeleteRows = False
        Me.DB_in_export_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DB_in_export_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DB_in_export_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DB_in_export_DGV.MultiSelect = True
        Me.DB_in_export_DGV.Name = "DB_in_export_DGV"
        Me.DB_in_export_DGV.ReadOnly = True
        Me.DB_in_export_DGV.RowHeadersVisible = False
        Me.DB_in_export_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DB_in_export_DGV.TabIndex = 1
        '
        'DB_importieren_RB
        '
        Me.DB_importieren_RB.Location = New System.Drawing.Point(10, 10)
        Me.DB_importieren_RB.Name = "DB_importieren_RB"
        Me.DB_importieren_RB.Size = New System.Drawing.Size(107, 20)
        Me.DB_importieren_RB.TabIndex = 1
        Me.DB_importieren_RB.Text = "Importieren"
        Me.DB_importieren_RB.UseVisualStyleBackColor = True
        '
        'DB_exportieren_RB
        '
        Me.DB_exportieren_RB.Location = New System.Drawing.Point(123, 10)
        Me.DB_exportieren_RB.Name = "DB_exportieren_RB"
        Me.DB_exportieren_RB.Size = New System.Drawing.Size(107, 20)
        Me.DB_exportieren_RB.TabIndex = 2
        Me.DB_exportieren_RB.Text = "Exportieren"
        Me.DB_exportieren_RB.UseVisualStyleBackColor = True
        '
        'DB_Tabelle_import_GB
        '
        Me.DB_Tabelle_import_GB.Controls.Add(Me.Label34)
        Me.DB_Tabelle_import_GB.Controls.Add(Me.DB_import_BTN)
        Me.DB_Tabelle_import_GB.Controls.Add(Me.DB_Tabelle_importieren_Datei_LBL)
        Me.DB_Tabelle_import_GB.Controls.Add(Me.Label45)
        Me.DB_Tabelle_import_GB.Controls.Add(Me.DB_importieren_CB)
        Me.DB_Tabelle_import_GB.Controls.Add(Me.Label48)
        Me.DB_Tabelle_import_GB.Controls.Add(Me.DB_Import_Einträge_Anzahl_LBL)
        Me.DB_Tabelle_import_GB.Controls.Add(Me.DB_Tabelle_importieren_hinzufügen_RB)
        Me.DB_Tabelle_import_GB.Controls.Add(Me.DB_Tabelle_importieren_überschreiben_RB)
        Me.DB_Tabelle_import_GB.Controls.Add(Me.Datenbank_import_Backup_CB)
        Me.DB_Tabelle_import_GB.Controls.Add(Me.DB_Tabelle_importieren_BTN)
        Me.DB_Tabelle_import_GB.Controls.Add(Me.DB_Tabelle_löschen_BTN)
        Me.DB_Tabelle_import_GB.Location = New System.Drawing.Point(10, 36)
        Me.DB_Tabelle_import_GB.Name = "DB_Tabelle_import_GB"
        Me.DB_Tabelle_import_GB.Size = New System.Drawing.Size(356, 193)
        Me.DB_Tabelle_import_GB.TabIndex = 3
        Me.DB_Tabelle_import_GB.TabStop = False
        Me.DB_Tabelle_import_GB.Text = "Import"
        Me.DB_Tabelle_import_GB.Enabled = False
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(10, 22)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 20)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Datei:"
        '
        'DB_import_BTN
        '
        Me.DB_import_BTN.Location = New System.Drawing.Point(68, 22)
        Me.DB_import_BTN.Name = "DB_import_BTN"
        Me.DB_import_BTN.Size = New System.Drawing.Size(136, 25)
        Me.DB_import_BTN.TabIndex = 1
        Me.DB_import_BTN.Text = "Datenbank wählen"
        Me.DB_import_BTN.UseVisualStyleBackColor = True
        '
        'DB_Tabelle_importieren_Datei_LBL
        '
        Me.DB_Tabelle_importieren_Datei_LBL.Location = New System.Drawing.Point(210, 22)
        Me.DB_Tabelle_importieren_Datei_LBL.Name = "DB_Tabelle_importieren_Datei_LBL"
        Me.DB_Tabelle_importieren_Datei_LBL.Size = New System.Drawing.Size(136, 20)
        Me.DB_Tabelle_importieren_Datei_LBL.TabIndex = 2
        Me.DB_Tabelle_importieren_Datei_LBL.Text = "ausgewählte Datei:"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(10, 53)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(66, 20)
        Me.Label45.TabIndex = 3
        Me.Label45.Text = "Tabelle:"
        '
        'DB_importieren_CB
        '
        Me.DB_importieren_CB.FormattingEnabled = True
        Me.DB_importieren_CB.Location = New System.Drawing.Point(82, 53)
        Me.DB_importieren_CB.Name = "DB_importieren_CB"
        Me.DB_importieren_CB.Size = New System.Drawing.Size(200, 21)
        Me.DB_importieren_CB.TabIndex = 4
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(10, 80)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(73, 20)
        Me.Label48.TabIndex = 5
        Me.Label48.Text = "Einträge:"
        '
        'DB_Import_Einträge_Anzahl_LBL
        '
        Me.DB_Import_Einträge_Anzahl_LBL.Location = New System.Drawing.Point(89, 80)
        Me.DB_Import_Einträge_Anzahl_LBL.Name = "DB_Import_Einträge_Anzahl_LBL"
        Me.DB_Import_Einträge_Anzahl_LBL.Size = New System.Drawing.Size(40, 20)
        Me.DB_Import_Einträge_Anzahl_LBL.TabIndex = 6
        Me.DB_Import_Einträge_Anzahl_LBL.Text = "-"
        '
        'DB_Tabelle_importieren_hinzufügen_RB
        '
        Me.DB_Tabelle_importieren_hinzufügen_RB.Location = New System.Drawing.Point(10, 106)
        Me.DB_Tabelle_importieren_hinzufügen_RB.Name = "DB_Tabelle_importieren_hinzufügen_RB"
        Me.DB_Tabelle_importieren_hinzufügen_RB.Size = New System.Drawing.Size(100, 20)
        Me.DB_Tabelle_importieren_hinzufügen_RB.TabIndex = 7
        Me.DB_Tabelle_importieren_hinzufügen_RB.Text = "Hinzufügen"
        Me.DB_Tabelle_importieren_hinzufügen_RB.UseVisualStyleBackColor = True
        '
        'DB_Tabelle_importieren_überschreiben_RB
        '
        Me.DB_Tabelle_importieren_überschreiben_RB.Location = New System.Drawing.Point(116, 106)
        Me.DB_Tabelle_importieren_überschreiben_RB.Name = "DB_Tabelle_importieren_überschreiben_RB"
        Me.DB_Tabelle_importieren_überschreiben_RB.Size = New System.Drawing.Size(121, 20)
        Me.DB_Tabelle_importieren_überschreiben_RB.TabIndex = 8
        Me.DB_Tabelle_importieren_überschreiben_RB.Text = "Überschreiben"
        Me.DB_Tabelle_importieren_überschreiben_RB.UseVisualStyleBackColor = True
        '
        'Datenbank_import_Backup_CB
        '
        Me.Datenbank_import_Backup_CB.Location = New System.Drawing.Point(10, 132)
        Me.Datenbank_import_Backup_CB.Name = "Datenbank_import_Backup_CB"
        Me.Datenbank_import_Backup_CB.Size = New System.Drawing.Size(191, 20)
        Me.Datenbank_import_Backup_CB.TabIndex = 9
        Me.Datenbank_import_Backup_CB.Text = "Vorher Backup erstellen"
        Me.Datenbank_import_Backup_CB.UseVisualStyleBackColor = True
        '
        'DB_Tabelle_importieren_BTN
        '
        Me.DB_Tabelle_importieren_BTN.Location = New System.Drawing.Point(10, 158)
        Me.DB_Tabelle_importieren_BTN.Name = "DB_Tabelle_importieren_BTN"
        Me.DB_Tabelle_importieren_BTN.Size = New System.Drawing.Size(136, 25)
        Me.DB_Tabelle_importieren_BTN.TabIndex = 10
        Me.DB_Tabelle_importieren_BTN.Text = "Tabelle anzeigen"
        Me.DB_Tabelle_importieren_BTN.UseVisualStyleBackColor = True
        '
        'DB_Tabelle_löschen_BTN
        '
        Me.DB_Tabelle_löschen_BTN.Location = New System.Drawing.Point(152, 158)
        Me.DB_Tabelle_löschen_BTN.Name = "DB_Tabelle_löschen_BTN"
        Me.DB_Tabelle_löschen_BTN.Size = New System.Drawing.Size(129, 25)
        Me.DB_Tabelle_löschen_BTN.TabIndex = 11
        Me.DB_Tabelle_löschen_BTN.Text = "Tabelle löschen"
        Me.DB_Tabelle_löschen_BTN.UseVisualStyleBackColor = True
        '
        'DB_Tabelle_export_GB
        '
        Me.DB_Tabelle_export_GB.Controls.Add(Me.Label33)
        Me.DB_Tabelle_export_GB.Controls.Add(Me.DB_export_BTN)
        Me.DB_Tabelle_export_GB.Controls.Add(Me.DB_Tabelle_exportieren_Datei_LBL)
        Me.DB_Tabelle_export_GB.Controls.Add(Me.Label47)
        Me.DB_Tabelle_export_GB.Controls.Add(Me.DB_exportieren_CB)
        Me.DB_Tabelle_export_GB.Controls.Add(Me.DB_Tabelle_exportieren_BTN)
        Me.DB_Tabelle_export_GB.Location = New System.Drawing.Point(10, 235)
        Me.DB_Tabelle_export_GB.Name = "DB_Tabelle_export_GB"
        Me.DB_Tabelle_export_GB.Size = New System.Drawing.Size(356, 115)
        Me.DB_Tabelle_export_GB.TabIndex = 4
        Me.DB_Tabelle_export_GB.TabStop = False
        Me.DB_Tabelle_export_GB.Text = "Export"
        Me.DB_Tabelle_export_GB.Enabled = False
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(10, 22)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(52, 20)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Datei:"
        '
        'DB_export_BTN
        '
        Me.DB_export_BTN.Location = New System.Drawing.Point(68, 22)
        Me.DB_export_BTN.Name = "DB_export_BTN"
        Me.DB_export_BTN.Size = New System.Drawing.Size(136, 25)
        Me.DB_export_BTN.TabIndex = 1
        Me.DB_export_BTN.Text = "Datenbank wählen"
        Me.DB_export_BTN.UseVisualStyleBackColor = True
        '
        'DB_Tabelle_exportieren_Datei_LBL
        '
        Me.DB_Tabelle_exportieren_Datei_LBL.Location = New System.Drawing.Point(210, 22)
        Me.DB_Tabelle_exportieren_Datei_LBL.Name = "DB_Tabelle_exportieren_Datei_LBL"
        Me.DB_Tabelle_exportieren_Datei_LBL.Size = New System.Drawing.Size(136, 20)
        Me.DB_Tabelle_exportieren_Datei_LBL.TabIndex = 2
        Me.DB_Tabelle_exportieren_Datei_LBL.Text = "ausgewählte Datei:"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(10, 53)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(66, 20)
        Me.Label47.TabIndex = 3
        Me.Label47.Text = "Tabelle:"
        '
        'DB_exportieren_CB
        '
        Me.DB_exportieren_CB.FormattingEnabled = True
        Me.DB_exportieren_CB.Location = New System.Drawing.Point(82, 53)
        Me.DB_exportieren_CB.Name = "DB_exportieren_CB"
        Me.DB_exportieren_CB.Size = New System.Drawing.Size(200, 21)
        Me.DB_exportieren_CB.TabIndex = 4
        '
        'DB_Tabelle_exportieren_BTN
        '
        Me.DB_Tabelle_exportieren_BTN.Location = New System.Drawing.Point(10, 80)
        Me.DB_Tabelle_exportieren_BTN.Name = "DB_Tabelle_exportieren_BTN"
        Me.DB_Tabelle_exportieren_BTN.Size = New System.Drawing.Size(136, 25)
        Me.DB_Tabelle_exportieren_BTN.TabIndex = 5
        Me.DB_Tabelle_exportieren_BTN.Text = "Tabelle anzeigen"
        Me.DB_Tabelle_exportieren_BTN.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(10, 356)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(66, 20)
        Me.Label49.TabIndex = 5
        Me.Label49.Text = "Hinweis:"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(10, 382)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(600, 60)
        Me.RichTextBox2.TabIndex = 6
        Me.RichTextBox2.ReadOnly = True
        Me.RichTextBox2.Text = "Tabellen können aus einer Import/Export-Datenbank übernommen oder in sie exportiert werden. Die leere Datenbank gibt es unter Downloads."
        '
        'DB_Tauschplattform_LL
        '
        Me.DB_Tauschplattform_LL.AutoSize = False
        Me.DB_Tauschplattform_LL.Location = New System.Drawing.Point(10, 448)
        Me.DB_Tauschplattform_LL.Name = "DB_Tauschplattform_LL"
        Me.DB_Tauschplattform_LL.Size = New System.Drawing.Size(115, 20)
        Me.DB_Tauschplattform_LL.TabIndex = 7
        Me.DB_Tauschplattform_LL.Text = "Tauschplattform"
        '
        'Downloads
        '
        Me.Downloads.AutoScroll = True
        Me.Downloads.Controls.Add(Me.Rettungskartegb)
        Me.Downloads.Controls.Add(Me.Taktische_Zeichen_GB)
        Me.Downloads.Controls.Add(Me.GroupBox4)
        Me.Downloads.Controls.Add(Me.GroupBox11)
        Me.Downloads.Location = New System.Drawing.Point(154, 4)
        Me.Downloads.Name = "Downloads"
        Me.Downloads.Padding = New System.Windows.Forms.Padding(3)
        Me.Downloads.Size = New System.Drawing.Size(942, 687)
        Me.Downloads.TabIndex = 25
        Me.Downloads.Text = "Downloads"
        Me.Downloads.UseVisualStyleBackColor = True
        '
        'Rettungskartegb
        '
        Me.Rettungskartegb.Controls.Add(Me.Label29)
        Me.Rettungskartegb.Controls.Add(Me.RettungskarteDL_BTN)
        Me.Rettungskartegb.Location = New System.Drawing.Point(10, 10)
        Me.Rettungskartegb.Name = "Rettungskartegb"
        Me.Rettungskartegb.Size = New System.Drawing.Size(226, 83)
        Me.Rettungskartegb.TabIndex = 0
        Me.Rettungskartegb.TabStop = False
        Me.Rettungskartegb.Text = "Rettungskarten"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(10, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(206, 20)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Rettungskarten herunterladen"
        '
        'RettungskarteDL_BTN
        '
        Me.RettungskarteDL_BTN.Location = New System.Drawing.Point(10, 48)
        Me.RettungskarteDL_BTN.Name = "RettungskarteDL_BTN"
        Me.RettungskarteDL_BTN.Size = New System.Drawing.Size(115, 25)
        Me.RettungskarteDL_BTN.TabIndex = 1
        Me.RettungskarteDL_BTN.Text = "Herunterladen"
        Me.RettungskarteDL_BTN.UseVisualStyleBackColor = True
        '
        'Taktische_Zeichen_GB
        '
        Me.Taktische_Zeichen_GB.Controls.Add(Me.Label38)
        Me.Taktische_Zeichen_GB.Controls.Add(Me.Taktische_Zeichen_BTN)
        Me.Taktische_Zeichen_GB.Location = New System.Drawing.Point(242, 10)
        Me.Taktische_Zeichen_GB.Name = "Taktische_Zeichen_GB"
        Me.Taktische_Zeichen_GB.Size = New System.Drawing.Size(247, 83)
        Me.Taktische_Zeichen_GB.TabIndex = 1
        Me.Taktische_Zeichen_GB.TabStop = False
        Me.Taktische_Zeichen_GB.Text = "Taktische Zeichen"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 22)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(227, 20)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Taktische Zeichen herunterladen"
        '
        'Taktische_Zeichen_BTN
        '
        Me.Taktische_Zeichen_BTN.Location = New System.Drawing.Point(10, 48)
        Me.Taktische_Zeichen_BTN.Name = "Taktische_Zeichen_BTN"
        Me.Taktische_Zeichen_BTN.Size = New System.Drawing.Size(115, 25)
        Me.Taktische_Zeichen_BTN.TabIndex = 1
        Me.Taktische_Zeichen_BTN.Text = "Herunterladen"
        Me.Taktische_Zeichen_BTN.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.Im_ExportDL_BTN)
        Me.GroupBox4.Location = New System.Drawing.Point(495, 10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(331, 83)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Import/Export-Datenbank"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(10, 22)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(311, 20)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Leere Import/Export-Datenbank herunterladen"
        '
        'Im_ExportDL_BTN
        '
        Me.Im_ExportDL_BTN.Location = New System.Drawing.Point(10, 48)
        Me.Im_ExportDL_BTN.Name = "Im_ExportDL_BTN"
        Me.Im_ExportDL_BTN.Size = New System.Drawing.Size(115, 25)
        Me.Im_ExportDL_BTN.TabIndex = 1
        Me.Im_ExportDL_BTN.Text = "Herunterladen"
        Me.Im_ExportDL_BTN.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label23)
        Me.GroupBox11.Controls.Add(Me.BTNDownloadCSVVorlage)
        Me.GroupBox11.Location = New System.Drawing.Point(10, 99)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(331, 83)
        Me.GroupBox11.TabIndex = 3
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "CSV-Vorlage"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(10, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(311, 20)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Vorlage für den Datenimporter herunterladen"
        '
        'BTNDownloadCSVVorlage
        '
        Me.BTNDownloadCSVVorlage.Location = New System.Drawing.Point(10, 48)
        Me.BTNDownloadCSVVorlage.Name = "BTNDownloadCSVVorlage"
        Me.BTNDownloadCSVVorlage.Size = New System.Drawing.Size(115, 25)
        Me.BTNDownloadCSVVorlage.TabIndex = 1
        Me.BTNDownloadCSVVorlage.Text = "Herunterladen"
        Me.BTNDownloadCSVVorlage.UseVisualStyleBackColor = True
        '
        'Schnittstellen_RTB
        '
        Me.Schnittstellen_RTB.AutoScroll = True
        Me.Schnittstellen_RTB.Controls.Add(Me.GroupBox9)
        Me.Schnittstellen_RTB.Controls.Add(Me.GroupBox8)
        Me.Schnittstellen_RTB.Controls.Add(Me.GroupBox10)
        Me.Schnittstellen_RTB.Location = New System.Drawing.Point(154, 4)
        Me.Schnittstellen_RTB.Name = "Schnittstellen_RTB"
        Me.Schnittstellen_RTB.Padding = New System.Windows.Forms.Padding(3)
        Me.Schnittstellen_RTB.Size = New System.Drawing.Size(942, 687)
        Me.Schnittstellen_RTB.TabIndex = 26
        Me.Schnittstellen_RTB.Text = "Schnittstellen"
        Me.Schnittstellen_RTB.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Alarmweg_DGV)
        Me.GroupBox9.Controls.Add(Me.Alarmwege_PNL)
        Me.GroupBox9.Controls.Add(Me.Alarmwege_TSM)
        Me.GroupBox9.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(512, 385)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Alarmwege"
        '
        'Alarmwege_TSM
        '
        Me.Alarmwege_TSM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7})
        Me.Alarmwege_TSM.Location = New System.Drawing.Point(0, 0)
        Me.Alarmwege_TSM.Name = "Alarmwege_TSM"
        Me.Alarmwege_TSM.Size = New System.Drawing.Size(400, 24)
        Me.Alarmwege_TSM.TabIndex = 0
        Me.Alarmwege_TSM.Text = "Alarmwege_TSM"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Alarmwege_TSM_Neu, Me.Alarmwege_TSM_aendern, Me.Alarmwege_TSM_loeschen})
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(83, 20)
        Me.ToolStripMenuItem7.Text = "Alarmwege"
        '
        'Alarmwege_TSM_Neu
        '
        Me.Alarmwege_TSM_Neu.Name = "Alarmwege_TSM_Neu"
        Me.Alarmwege_TSM_Neu.Size = New System.Drawing.Size(200, 22)
        Me.Alarmwege_TSM_Neu.Text = "Neu"
        '
        'Alarmwege_TSM_aendern
        '
        Me.Alarmwege_TSM_aendern.Name = "Alarmwege_TSM_aendern"
        Me.Alarmwege_TSM_aendern.Size = New System.Drawing.Size(200, 22)
        Me.Alarmwege_TSM_aendern.Text = "Ändern"
        '
        'Alarmwege_TSM_loeschen
        '
        Me.Alarmwege_TSM_loeschen.Name = "Alarmwege_TSM_loeschen"
        Me.Alarmwege_TSM_loeschen.Size = New System.Drawing.Size(200, 22)
        Me.Alarmwege_TSM_loeschen.Text = "Löschen"
        '
        'Alarmweg_DGV
        '
        Me.Alarmweg_DGV.AllowUserToAddRows = False
        Me.Alarmweg_DGV.AllowUserToDeleteRows = False
        Me.Alarmweg_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Alarmweg_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Alarmweg_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42})
        Me.Alarmweg_DGV.Location = New System.Drawing.Point(10, 48)
        Me.Alarmweg_DGV.MultiSelect = False
        Me.Alarmweg_DGV.Name = "Alarmweg_DGV"
        Me.Alarmweg_DGV.ReadOnly = True
        Me.Alarmweg_DGV.RowHeadersVisible = False
        Me.Alarmweg_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Alarmweg_DGV.Size = New System.Drawing.Size(480, 150)
        Me.Alarmweg_DGV.TabIndex = 1
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.HeaderText = "Bezeichnung"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        '
        'Alarmwege_PNL
        '
        Me.Alarmwege_PNL.Controls.Add(Me.Label71)
        Me.Alarmwege_PNL.Controls.Add(Me.Alarmweg_Drittanbieter_CB)
        Me.Alarmwege_PNL.Controls.Add(Me.Label73)
        Me.Alarmwege_PNL.Controls.Add(Me.Alarmweg_Bezeichnung_TXT)
        Me.Alarmwege_PNL.Controls.Add(Me.Label72)
        Me.Alarmwege_PNL.Controls.Add(Me.Alarmweg_API_Schlüssel_TXT)
        Me.Alarmwege_PNL.Controls.Add(Me.LabelOrganisationsID)
        Me.Alarmwege_PNL.Controls.Add(Me.Alarmweg_OrganisationsID_TXT)
        Me.Alarmwege_PNL.Controls.Add(Me.Label32)
        Me.Alarmwege_PNL.Controls.Add(Me.Alarmweg_Alarmtext_TXT)
        Me.Alarmwege_PNL.Controls.Add(Me.Alarmweg_Alarmtexteditor_BTN)
        Me.Alarmwege_PNL.Controls.Add(Me.Alarmweg_speichern_BTN)
        Me.Alarmwege_PNL.Controls.Add(Me.Alarmweg_abbruch_BTN)
        Me.Alarmwege_PNL.Location = New System.Drawing.Point(10, 204)
        Me.Alarmwege_PNL.Name = "Alarmwege_PNL"
        Me.Alarmwege_PNL.Size = New System.Drawing.Size(492, 171)
        Me.Alarmwege_PNL.TabIndex = 2
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(5, 5)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(73, 20)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Anbieter:"
        '
        'Alarmweg_Drittanbieter_CB
        '
        Me.Alarmweg_Drittanbieter_CB.FormattingEnabled = True
        Me.Alarmweg_Drittanbieter_CB.Location = New System.Drawing.Point(84, 5)
        Me.Alarmweg_Drittanbieter_CB.Name = "Alarmweg_Drittanbieter_CB"
        Me.Alarmweg_Drittanbieter_CB.Size = New System.Drawing.Size(200, 21)
        Me.Alarmweg_Drittanbieter_CB.TabIndex = 1
        Me.Alarmweg_Drittanbieter_CB.Enabled = False
        Me.Alarmweg_Drittanbieter_CB.Items.AddRange(New Object() {"GroupAlarm", "Divera24/7", "PowerAlarm"})
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(5, 32)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(94, 20)
        Me.Label73.TabIndex = 2
        Me.Label73.Text = "Bezeichnung:"
        '
        'Alarmweg_Bezeichnung_TXT
        '
        Me.Alarmweg_Bezeichnung_TXT.Location = New System.Drawing.Point(105, 32)
        Me.Alarmweg_Bezeichnung_TXT.Name = "Alarmweg_Bezeichnung_TXT"
        Me.Alarmweg_Bezeichnung_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Alarmweg_Bezeichnung_TXT.TabIndex = 3
        Me.Alarmweg_Bezeichnung_TXT.Enabled = False
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(5, 58)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(108, 20)
        Me.Label72.TabIndex = 4
        Me.Label72.Text = "API-Schlüssel:"
        '
        'Alarmweg_API_Schlüssel_TXT
        '
        Me.Alarmweg_API_Schlüssel_TXT.Location = New System.Drawing.Point(119, 58)
        Me.Alarmweg_API_Schlüssel_TXT.Name = "Alarmweg_API_Schlüssel_TXT"
        Me.Alarmweg_API_Schlüssel_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Alarmweg_API_Schlüssel_TXT.TabIndex = 5
        Me.Alarmweg_API_Schlüssel_TXT.Enabled = False
        '
        'LabelOrganisationsID
        '
        Me.LabelOrganisationsID.Location = New System.Drawing.Point(5, 84)
        Me.LabelOrganisationsID.Name = "LabelOrganisationsID"
        Me.LabelOrganisationsID.Size = New System.Drawing.Size(129, 20)
        Me.LabelOrganisationsID.TabIndex = 6
        Me.LabelOrganisationsID.Text = "Organisations-ID:"
        '
        'Alarmweg_OrganisationsID_TXT
        '
        Me.Alarmweg_OrganisationsID_TXT.Location = New System.Drawing.Point(140, 84)
        Me.Alarmweg_OrganisationsID_TXT.Name = "Alarmweg_OrganisationsID_TXT"
        Me.Alarmweg_OrganisationsID_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Alarmweg_OrganisationsID_TXT.TabIndex = 7
        Me.Alarmweg_OrganisationsID_TXT.Enabled = False
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(5, 110)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 20)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "Alarmtext:"
        '
        'Alarmweg_Alarmtext_TXT
        '
        Me.Alarmweg_Alarmtext_TXT.Location = New System.Drawing.Point(91, 110)
        Me.Alarmweg_Alarmtext_TXT.Name = "Alarmweg_Alarmtext_TXT"
        Me.Alarmweg_Alarmtext_TXT.Size = New System.Drawing.Size(300, 20)
        Me.Alarmweg_Alarmtext_TXT.TabIndex = 9
        Me.Alarmweg_Alarmtext_TXT.Enabled = False
        '
        'Alarmweg_Alarmtexteditor_BTN
        '
        Me.Alarmweg_Alarmtexteditor_BTN.Location = New System.Drawing.Point(397, 110)
        Me.Alarmweg_Alarmtexteditor_BTN.Name = "Alarmweg_Alarmtexteditor_BTN"
        Me.Alarmweg_Alarmtexteditor_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Alarmweg_Alarmtexteditor_BTN.TabIndex = 10
        Me.Alarmweg_Alarmtexteditor_BTN.Text = "Editor"
        Me.Alarmweg_Alarmtexteditor_BTN.UseVisualStyleBackColor = True
        Me.Alarmweg_Alarmtexteditor_BTN.Visible = False
        '
        'Alarmweg_speichern_BTN
        '
        Me.Alarmweg_speichern_BTN.Location = New System.Drawing.Point(5, 141)
        Me.Alarmweg_speichern_BTN.Name = "Alarmweg_speichern_BTN"
        Me.Alarmweg_speichern_BTN.Size = New System.Drawing.Size(94, 25)
        Me.Alarmweg_speichern_BTN.TabIndex = 11
        Me.Alarmweg_speichern_BTN.Text = "Hinzufügen"
        Me.Alarmweg_speichern_BTN.UseVisualStyleBackColor = True
        Me.Alarmweg_speichern_BTN.Visible = False
        '
        'Alarmweg_abbruch_BTN
        '
        Me.Alarmweg_abbruch_BTN.Location = New System.Drawing.Point(105, 141)
        Me.Alarmweg_abbruch_BTN.Name = "Alarmweg_abbruch_BTN"
        Me.Alarmweg_abbruch_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Alarmweg_abbruch_BTN.TabIndex = 12
        Me.Alarmweg_abbruch_BTN.Text = "Abbrechen"
        Me.Alarmweg_abbruch_BTN.UseVisualStyleBackColor = True
        Me.Alarmweg_abbruch_BTN.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Alarmadresse_DGV)
        Me.GroupBox8.Controls.Add(Me.Alarmadressen_PNL)
        Me.GroupBox8.Controls.Add(Me.Alarmadresse_loeschen_DGV)
        Me.GroupBox8.Controls.Add(Me.Alarmadressen_TSM)
        Me.GroupBox8.Location = New System.Drawing.Point(10, 401)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(500, 460)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Alarmadressen"
        '
        'Alarmadressen_TSM
        '
        Me.Alarmadressen_TSM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8})
        Me.Alarmadressen_TSM.Location = New System.Drawing.Point(0, 0)
        Me.Alarmadressen_TSM.Name = "Alarmadressen_TSM"
        Me.Alarmadressen_TSM.Size = New System.Drawing.Size(400, 24)
        Me.Alarmadressen_TSM.TabIndex = 0
        Me.Alarmadressen_TSM.Text = "Alarmadressen_TSM"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Alarmadressen_TSM_NEU, Me.Alarmadressen_TSM_AENDERN, Me.Alarmadressen_TSM_LOESCHEN})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(111, 20)
        Me.ToolStripMenuItem8.Text = "Alarmadressen"
        '
        'Alarmadressen_TSM_NEU
        '
        Me.Alarmadressen_TSM_NEU.Name = "Alarmadressen_TSM_NEU"
        Me.Alarmadressen_TSM_NEU.Size = New System.Drawing.Size(200, 22)
        Me.Alarmadressen_TSM_NEU.Text = "Neu"
        '
        'Alarmadressen_TSM_AENDERN
        '
        Me.Alarmadressen_TSM_AENDERN.Name = "Alarmadressen_TSM_AENDERN"
        Me.Alarmadressen_TSM_AENDERN.Size = New System.Drawing.Size(200, 22)
        Me.Alarmadressen_TSM_AENDERN.Text = "Ändern"
        '
        'Alarmadressen_TSM_LOESCHEN
        '
        Me.Alarmadressen_TSM_LOESCHEN.Name = "Alarmadressen_TSM_LOESCHEN"
        Me.Alarmadressen_TSM_LOESCHEN.Size = New System.Drawing.Size(200, 22)
        Me.Alarmadressen_TSM_LOESCHEN.Text = "Löschen"
        '
        'Alarmadresse_DGV
        '
        Me.Alarmadresse_DGV.AllowUserToAddRows = False
        Me.Alarmadresse_DGV.AllowUserToDeleteRows = False
        Me.Alarmadresse_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Alarmadresse_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Alarmadresse_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44})
        Me.Alarmadresse_DGV.Location = New System.Drawing.Point(10, 48)
        Me.Alarmadresse_DGV.MultiSelect = False
        Me.Alarmadresse_DGV.Name = "Alarmadresse_DGV"
        Me.Alarmadresse_DGV.ReadOnly = True
        Me.Alarmadresse_DGV.RowHeadersVisible = False
        Me.Alarmadresse_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Alarmadresse_DGV.Size = New System.Drawing.Size(480, 150)
        Me.Alarmadresse_DGV.TabIndex = 1
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.HeaderText = "Bezeichnung"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        '
        'Alarmadressen_PNL
        '
        Me.Alarmadressen_PNL.Controls.Add(Me.Alarmweg_LBL)
        Me.Alarmadressen_PNL.Controls.Add(Me.Alarmadresse_Alarmweg_CB)
        Me.Alarmadressen_PNL.Controls.Add(Me.Label75)
        Me.Alarmadressen_PNL.Controls.Add(Me.Alarmadresse_Bezeichnung_TXT)
        Me.Alarmadressen_PNL.Controls.Add(Me.LabelAusloesen)
        Me.Alarmadressen_PNL.Controls.Add(Me.Alarmadresse_Ausloesung_TXT)
        Me.Alarmadressen_PNL.Controls.Add(Me.Alarmadresse_Ausloesen_LBL)
        Me.Alarmadressen_PNL.Controls.Add(Me.AlarmAbfrage_CB)
        Me.Alarmadressen_PNL.Controls.Add(Me.Alarmadressen_speichern_BTN)
        Me.Alarmadressen_PNL.Controls.Add(Me.Alarmadressen_abbruch_BTN)
        Me.Alarmadressen_PNL.Location = New System.Drawing.Point(10, 204)
        Me.Alarmadressen_PNL.Name = "Alarmadressen_PNL"
        Me.Alarmadressen_PNL.Size = New System.Drawing.Size(342, 140)
        Me.Alarmadressen_PNL.TabIndex = 2
        '
        'Alarmweg_LBL
        '
        Me.Alarmweg_LBL.Location = New System.Drawing.Point(5, 5)
        Me.Alarmweg_LBL.Name = "Alarmweg_LBL"
        Me.Alarmweg_LBL.Size = New System.Drawing.Size(73, 20)
        Me.Alarmweg_LBL.TabIndex = 0
        Me.Alarmweg_LBL.Text = "Alarmweg:"
        '
        'Alarmadresse_Alarmweg_CB
        '
        Me.Alarmadresse_Alarmweg_CB.FormattingEnabled = True
        Me.Alarmadresse_Alarmweg_CB.Location = New System.Drawing.Point(84, 5)
        Me.Alarmadresse_Alarmweg_CB.Name = "Alarmadresse_Alarmweg_CB"
        Me.Alarmadresse_Alarmweg_CB.Size = New System.Drawing.Size(200, 21)
        Me.Alarmadresse_Alarmweg_CB.TabIndex = 1
        Me.Alarmadresse_Alarmweg_CB.Enabled = False
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(5, 32)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(94, 20)
        Me.Label75.TabIndex = 2
        Me.Label75.Text = "Bezeichnung:"
        '
        'Alarmadresse_Bezeichnung_TXT
        '
        Me.Alarmadresse_Bezeichnung_TXT.Location = New System.Drawing.Point(105, 32)
        Me.Alarmadresse_Bezeichnung_TXT.Name = "Alarmadresse_Bezeichnung_TXT"
        Me.Alarmadresse_Bezeichnung_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Alarmadresse_Bezeichnung_TXT.TabIndex = 3
        Me.Alarmadresse_Bezeichnung_TXT.Enabled = False
        '
        'LabelAusloesen
        '
        Me.LabelAusloesen.Location = New System.Drawing.Point(5, 58)
        Me.LabelAusloesen.Name = "LabelAusloesen"
        Me.LabelAusloesen.Size = New System.Drawing.Size(80, 20)
        Me.LabelAusloesen.TabIndex = 4
        Me.LabelAusloesen.Text = "Auslösung:"
        '
        'Alarmadresse_Ausloesung_TXT
        '
        Me.Alarmadresse_Ausloesung_TXT.Location = New System.Drawing.Point(91, 58)
        Me.Alarmadresse_Ausloesung_TXT.Name = "Alarmadresse_Ausloesung_TXT"
        Me.Alarmadresse_Ausloesung_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Alarmadresse_Ausloesung_TXT.TabIndex = 5
        Me.Alarmadresse_Ausloesung_TXT.Enabled = False
        '
        'Alarmadresse_Ausloesen_LBL
        '
        Me.Alarmadresse_Ausloesen_LBL.Location = New System.Drawing.Point(297, 58)
        Me.Alarmadresse_Ausloesen_LBL.Name = "Alarmadresse_Ausloesen_LBL"
        Me.Alarmadresse_Ausloesen_LBL.Size = New System.Drawing.Size(40, 20)
        Me.Alarmadresse_Ausloesen_LBL.TabIndex = 6
        Me.Alarmadresse_Ausloesen_LBL.Text = ""
        Me.Alarmadresse_Ausloesen_LBL.Visible = False
        '
        'AlarmAbfrage_CB
        '
        Me.AlarmAbfrage_CB.Location = New System.Drawing.Point(5, 84)
        Me.AlarmAbfrage_CB.Name = "AlarmAbfrage_CB"
        Me.AlarmAbfrage_CB.Size = New System.Drawing.Size(226, 20)
        Me.AlarmAbfrage_CB.TabIndex = 7
        Me.AlarmAbfrage_CB.Text = "Externe Alarmierung abfragen"
        Me.AlarmAbfrage_CB.UseVisualStyleBackColor = True
        Me.AlarmAbfrage_CB.Enabled = False
        '
        'Alarmadressen_speichern_BTN
        '
        Me.Alarmadressen_speichern_BTN.Location = New System.Drawing.Point(5, 110)
        Me.Alarmadressen_speichern_BTN.Name = "Alarmadressen_speichern_BTN"
        Me.Alarmadressen_speichern_BTN.Size = New System.Drawing.Size(94, 25)
        Me.Alarmadressen_speichern_BTN.TabIndex = 8
        Me.Alarmadressen_speichern_BTN.Text = "Hinzufügen"
        Me.Alarmadressen_speichern_BTN.UseVisualStyleBackColor = True
        Me.Alarmadressen_speichern_BTN.Visible = False
        '
        'Alarmadressen_abbruch_BTN
        '
        Me.Alarmadressen_abbruch_BTN.Location = New System.Drawing.Point(105, 110)
        Me.Alarmadressen_abbruch_BTN.Name = "Alarmadressen_abbruch_BTN"
        Me.Alarmadressen_abbruch_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Alarmadressen_abbruch_BTN.TabIndex = 9
        Me.Alarmadressen_abbruch_BTN.Text = "Abbrechen"
        Me.Alarmadressen_abbruch_BTN.UseVisualStyleBackColor = True
        Me.Alarmadressen_abbruch_BTN.Visible = False
        '
        'Alarmadresse_loeschen_DGV
        '
        Me.Alarmadresse_loeschen_DGV.AllowUserToAddRows = False
        Me.Alarmadresse_loeschen_DGV.AllowUserToDeleteRows = False
        Me.Alarmadresse_loeschen_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Alarmadresse_loeschen_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Alarmadresse_loeschen_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Art, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46})
        Me.Alarmadresse_loeschen_DGV.Location = New System.Drawing.Point(10, 350)
        Me.Alarmadresse_loeschen_DGV.MultiSelect = False
        Me.Alarmadresse_loeschen_DGV.Name = "Alarmadresse_loeschen_DGV"
        Me.Alarmadresse_loeschen_DGV.ReadOnly = True
        Me.Alarmadresse_loeschen_DGV.RowHeadersVisible = False
        Me.Alarmadresse_loeschen_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Alarmadresse_loeschen_DGV.Size = New System.Drawing.Size(480, 100)
        Me.Alarmadresse_loeschen_DGV.TabIndex = 3
        Me.Alarmadresse_loeschen_DGV.Visible = False
        '
        'Art
        '
        Me.Art.HeaderText = "Art"
        Me.Art.Name = "Art"
        Me.Art.ReadOnly = True
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = "Schlüssel"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.HeaderText = "Alarmadressen"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label76)
        Me.GroupBox10.Controls.Add(Me.Alarmberechtigung_CB)
        Me.GroupBox10.Controls.Add(Me.Alarmadressen_Einsatzleitung_CB)
        Me.GroupBox10.Controls.Add(Me.Alarmadressen_AlarmUebernahme_CB)
        Me.GroupBox10.Location = New System.Drawing.Point(516, 401)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(362, 105)
        Me.GroupBox10.TabIndex = 2
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Berechtigung"
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(10, 22)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(136, 20)
        Me.Label76.TabIndex = 0
        Me.Label76.Text = "Alarmierung durch:"
        '
        'Alarmberechtigung_CB
        '
        Me.Alarmberechtigung_CB.FormattingEnabled = True
        Me.Alarmberechtigung_CB.Location = New System.Drawing.Point(152, 22)
        Me.Alarmberechtigung_CB.Name = "Alarmberechtigung_CB"
        Me.Alarmberechtigung_CB.Size = New System.Drawing.Size(200, 21)
        Me.Alarmberechtigung_CB.TabIndex = 1
        Me.Alarmberechtigung_CB.Items.AddRange(New Object() {"EL / Konfi", "Nur Konfi"})
        '
        'Alarmadressen_Einsatzleitung_CB
        '
        Me.Alarmadressen_Einsatzleitung_CB.Location = New System.Drawing.Point(10, 49)
        Me.Alarmadressen_Einsatzleitung_CB.Name = "Alarmadressen_Einsatzleitung_CB"
        Me.Alarmadressen_Einsatzleitung_CB.Size = New System.Drawing.Size(282, 20)
        Me.Alarmadressen_Einsatzleitung_CB.TabIndex = 2
        Me.Alarmadressen_Einsatzleitung_CB.Text = "Alarmadressen für die Einsatzleitung"
        Me.Alarmadressen_Einsatzleitung_CB.UseVisualStyleBackColor = True
        '
        'Alarmadressen_AlarmUebernahme_CB
        '
        Me.Alarmadressen_AlarmUebernahme_CB.Location = New System.Drawing.Point(10, 75)
        Me.Alarmadressen_AlarmUebernahme_CB.Name = "Alarmadressen_AlarmUebernahme_CB"
        Me.Alarmadressen_AlarmUebernahme_CB.Size = New System.Drawing.Size(149, 20)
        Me.Alarmadressen_AlarmUebernahme_CB.TabIndex = 3
        Me.Alarmadressen_AlarmUebernahme_CB.Text = "Alarme übernehmen"
        Me.Alarmadressen_AlarmUebernahme_CB.UseVisualStyleBackColor = True
        '
        'Nutzermeinung
        '
        Me.Nutzermeinung.AutoScroll = True
        Me.Nutzermeinung.Controls.Add(Me.Nutzermeinung_PNL)
        Me.Nutzermeinung.Location = New System.Drawing.Point(154, 4)
        Me.Nutzermeinung.Name = "Nutzermeinung"
        Me.Nutzermeinung.Padding = New System.Windows.Forms.Padding(3)
        Me.Nutzermeinung.Size = New System.Drawing.Size(942, 687)
        Me.Nutzermeinung.TabIndex = 27
        Me.Nutzermeinung.Text = "Nutzermeinung"
        Me.Nutzermeinung.UseVisualStyleBackColor = True
        '
        'Nutzermeinung_PNL
        '
        Me.Nutzermeinung_PNL.Controls.Add(Me.Nutzermeinug_RTB)
        Me.Nutzermeinung_PNL.Controls.Add(Me.Nutzermeinung_CB)
        Me.Nutzermeinung_PNL.Controls.Add(Me.Nutzermeinung_senden_BTN)
        Me.Nutzermeinung_PNL.Controls.Add(Me.Nutzermeinung_Löschen_BTN)
        Me.Nutzermeinung_PNL.Location = New System.Drawing.Point(10, 10)
        Me.Nutzermeinung_PNL.Name = "Nutzermeinung_PNL"
        Me.Nutzermeinung_PNL.Size = New System.Drawing.Size(810, 367)
        Me.Nutzermeinung_PNL.TabIndex = 0
        '
        'Nutzermeinug_RTB
        '
        Me.Nutzermeinug_RTB.Location = New System.Drawing.Point(5, 5)
        Me.Nutzermeinug_RTB.Name = "Nutzermeinug_RTB"
        Me.Nutzermeinug_RTB.Size = New System.Drawing.Size(800, 300)
        Me.Nutzermeinug_RTB.TabIndex = 0
        '
        'Nutzermeinung_CB
        '
        Me.Nutzermeinung_CB.Location = New System.Drawing.Point(5, 311)
        Me.Nutzermeinung_CB.Name = "Nutzermeinung_CB"
        Me.Nutzermeinung_CB.Size = New System.Drawing.Size(198, 20)
        Me.Nutzermeinung_CB.TabIndex = 1
        Me.Nutzermeinung_CB.Text = "Nutzermeinung übertragen"
        Me.Nutzermeinung_CB.UseVisualStyleBackColor = True
        Me.Nutzermeinung_CB.Enabled = False
        '
        'Nutzermeinung_senden_BTN
        '
        Me.Nutzermeinung_senden_BTN.Location = New System.Drawing.Point(5, 337)
        Me.Nutzermeinung_senden_BTN.Name = "Nutzermeinung_senden_BTN"
        Me.Nutzermeinung_senden_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Nutzermeinung_senden_BTN.TabIndex = 2
        Me.Nutzermeinung_senden_BTN.Text = "Senden"
        Me.Nutzermeinung_senden_BTN.UseVisualStyleBackColor = True
        Me.Nutzermeinung_senden_BTN.Enabled = False
        '
        'Nutzermeinung_Löschen_BTN
        '
        Me.Nutzermeinung_Löschen_BTN.Location = New System.Drawing.Point(101, 337)
        Me.Nutzermeinung_Löschen_BTN.Name = "Nutzermeinung_Löschen_BTN"
        Me.Nutzermeinung_Löschen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Nutzermeinung_Löschen_BTN.TabIndex = 3
        Me.Nutzermeinung_Löschen_BTN.Text = "Löschen"
        Me.Nutzermeinung_Löschen_BTN.UseVisualStyleBackColor = True
        '
        'ton_Alarmierung
        '
        Me.ton_Alarmierung.AutoScroll = True
        Me.ton_Alarmierung.Controls.Add(Me.alarm_ansicht_GB)
        Me.ton_Alarmierung.Controls.Add(Me.AAO_LBL)
        Me.ton_Alarmierung.Controls.Add(Me.Alarmstichwort_CB)
        Me.ton_Alarmierung.Controls.Add(Me.AAO_Name_TXT)
        Me.ton_Alarmierung.Controls.Add(Me.AAO_var_BTN)
        Me.ton_Alarmierung.Controls.Add(Me.AAO_abbrechen_BTN)
        Me.ton_Alarmierung.Controls.Add(Me.Schleifenübersicht_LV)
        Me.ton_Alarmierung.Controls.Add(Me.Name_LBL)
        Me.ton_Alarmierung.Controls.Add(Me.Name_TXT)
        Me.ton_Alarmierung.Controls.Add(Me.Schleife_LBL)
        Me.ton_Alarmierung.Controls.Add(Me.Schleifen_TXT)
        Me.ton_Alarmierung.Controls.Add(Me.alarmierung_var_BTN)
        Me.ton_Alarmierung.Controls.Add(Me.alarmierung_abbrechen_BTN)
        Me.ton_Alarmierung.Controls.Add(Me.vorlauf_CB)
        Me.ton_Alarmierung.Controls.Add(Me.Pausen_LBL)
        Me.ton_Alarmierung.Controls.Add(Me.pausenZeit_TXT)
        Me.ton_Alarmierung.Controls.Add(Me.Funkstille_GB)
        Me.ton_Alarmierung.Controls.Add(Me.Berechtigungen_GB)
        Me.ton_Alarmierung.Controls.Add(Me.GroupBox2)
        Me.ton_Alarmierung.Controls.Add(Me.TableLayoutPanel1)
        Me.ton_Alarmierung.Controls.Add(Me.Label15)
        Me.ton_Alarmierung.Controls.Add(Me.Funk_Typ_TXT)
        Me.ton_Alarmierung.Controls.Add(Me.Label16)
        Me.ton_Alarmierung.Controls.Add(Me.Funk_SRN_TXT)
        Me.ton_Alarmierung.Controls.Add(Me.Label20)
        Me.ton_Alarmierung.Controls.Add(Me.Funk_Bytes_TXT)
        Me.ton_Alarmierung.Controls.Add(Me.Label21)
        Me.ton_Alarmierung.Controls.Add(Me.Funk_Int_Anzahl_TXT)
        Me.ton_Alarmierung.Controls.Add(Me.Funk_Funktionskontrolle_BTN)
        Me.ton_Alarmierung.Controls.Add(Me.alarmierungsübersichtString)
        Me.ton_Alarmierung.Location = New System.Drawing.Point(154, 4)
        Me.ton_Alarmierung.Name = "ton_Alarmierung"
        Me.ton_Alarmierung.Padding = New System.Windows.Forms.Padding(3)
        Me.ton_Alarmierung.Size = New System.Drawing.Size(942, 687)
        Me.ton_Alarmierung.TabIndex = 28
        Me.ton_Alarmierung.Text = "Tonalarmierung"
        Me.ton_Alarmierung.UseVisualStyleBackColor = True
        '
        'alarmierungsübersichtString
        '
        Me.alarmierungsübersichtString.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SchleifeToolStripMenuItem, Me.AAOToolStripMenuItem})
        Me.alarmierungsübersichtString.Location = New System.Drawing.Point(0, 0)
        Me.alarmierungsübersichtString.Name = "alarmierungsübersichtString"
        Me.alarmierungsübersichtString.Size = New System.Drawing.Size(400, 24)
        Me.alarmierungsübersichtString.TabIndex = 0
        Me.alarmierungsübersichtString.Text = "alarmierungsübersichtString"
        '
        'SchleifeToolStripMenuItem
        '
        Me.SchleifeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Schleife_Neu_ToolStripMenuItem, Me.Schleife_Ändern_ToolStripMenuItem, Me.Schleife_Löschen_ToolStripMenuItem, Me.Alle_Schleifen_löschen})
        Me.SchleifeToolStripMenuItem.Name = "SchleifeToolStripMenuItem"
        Me.SchleifeToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.SchleifeToolStripMenuItem.Text = "Schleife"
        '
        'Schleife_Neu_ToolStripMenuItem
        '
        Me.Schleife_Neu_ToolStripMenuItem.Name = "Schleife_Neu_ToolStripMenuItem"
        Me.Schleife_Neu_ToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.Schleife_Neu_ToolStripMenuItem.Text = "Neu"
        '
        'Schleife_Ändern_ToolStripMenuItem
        '
        Me.Schleife_Ändern_ToolStripMenuItem.Name = "Schleife_Ändern_ToolStripMenuItem"
        Me.Schleife_Ändern_ToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.Schleife_Ändern_ToolStripMenuItem.Text = "Ändern"
        '
        'Schleife_Löschen_ToolStripMenuItem
        '
        Me.Schleife_Löschen_ToolStripMenuItem.Name = "Schleife_Löschen_ToolStripMenuItem"
        Me.Schleife_Löschen_ToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.Schleife_Löschen_ToolStripMenuItem.Text = "Löschen"
        '
        'Alle_Schleifen_löschen
        '
        Me.Alle_Schleifen_löschen.Name = "Alle_Schleifen_löschen"
        Me.Alle_Schleifen_löschen.Size = New System.Drawing.Size(200, 22)
        Me.Alle_Schleifen_löschen.Text = "Alle Schleifen löschen"
        '
        'AAOToolStripMenuItem
        '
        Me.AAOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AAO_HinzufügenToolStripMenuItem, Me.AAO_ÄndernToolStripMenuItem, Me.AAO_LöschenToolStripMenuItem, Me.Alle_AAO_löschen})
        Me.AAOToolStripMenuItem.Name = "AAOToolStripMenuItem"
        Me.AAOToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.AAOToolStripMenuItem.Text = "AAO"
        '
        'AAO_HinzufügenToolStripMenuItem
        '
        Me.AAO_HinzufügenToolStripMenuItem.Name = "AAO_HinzufügenToolStripMenuItem"
        Me.AAO_HinzufügenToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.AAO_HinzufügenToolStripMenuItem.Text = "Neu"
        '
        'AAO_ÄndernToolStripMenuItem
        '
        Me.AAO_ÄndernToolStripMenuItem.Name = "AAO_ÄndernToolStripMenuItem"
        Me.AAO_ÄndernToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.AAO_ÄndernToolStripMenuItem.Text = "Ändern"
        '
        'AAO_LöschenToolStripMenuItem
        '
        Me.AAO_LöschenToolStripMenuItem.Name = "AAO_LöschenToolStripMenuItem"
        Me.AAO_LöschenToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.AAO_LöschenToolStripMenuItem.Text = "Löschen"
        '
        'Alle_AAO_löschen
        '
        Me.Alle_AAO_löschen.Name = "Alle_AAO_löschen"
        Me.Alle_AAO_löschen.Size = New System.Drawing.Size(200, 22)
        Me.Alle_AAO_löschen.Text = "Alle AAO löschen"
        '
        'alarm_ansicht_GB
        '
        Me.alarm_ansicht_GB.Controls.Add(Me.Schleifen_RB)
        Me.alarm_ansicht_GB.Controls.Add(Me.AAO_RB)
        Me.alarm_ansicht_GB.Location = New System.Drawing.Point(10, 36)
        Me.alarm_ansicht_GB.Name = "alarm_ansicht_GB"
        Me.alarm_ansicht_GB.Size = New System.Drawing.Size(170, 52)
        Me.alarm_ansicht_GB.TabIndex = 1
        Me.alarm_ansicht_GB.TabStop = False
        Me.alarm_ansicht_GB.Text = "Ansicht"
        '
        'Schleifen_RB
        '
        Me.Schleifen_RB.Location = New System.Drawing.Point(10, 22)
        Me.Schleifen_RB.Name = "Schleifen_RB"
        Me.Schleifen_RB.Size = New System.Drawing.Size(93, 20)
        Me.Schleifen_RB.TabIndex = 0
        Me.Schleifen_RB.Text = "Schleifen"
        Me.Schleifen_RB.UseVisualStyleBackColor = True
        '
        'AAO_RB
        '
        Me.AAO_RB.Location = New System.Drawing.Point(109, 22)
        Me.AAO_RB.Name = "AAO_RB"
        Me.AAO_RB.Size = New System.Drawing.Size(51, 20)
        Me.AAO_RB.TabIndex = 1
        Me.AAO_RB.Text = "AAO"
        Me.AAO_RB.UseVisualStyleBackColor = True
        '
        'AAO_LBL
        '
        Me.AAO_LBL.Location = New System.Drawing.Point(10, 94)
        Me.AAO_LBL.Name = "AAO_LBL"
        Me.AAO_LBL.Size = New System.Drawing.Size(40, 20)
        Me.AAO_LBL.TabIndex = 2
        Me.AAO_LBL.Text = "AAO:"
        '
        'Alarmstichwort_CB
        '
        Me.Alarmstichwort_CB.FormattingEnabled = True
        Me.Alarmstichwort_CB.Location = New System.Drawing.Point(56, 94)
        Me.Alarmstichwort_CB.Name = "Alarmstichwort_CB"
        Me.Alarmstichwort_CB.Size = New System.Drawing.Size(200, 21)
        Me.Alarmstichwort_CB.TabIndex = 3
        '
        'AAO_Name_TXT
        '
        Me.AAO_Name_TXT.Location = New System.Drawing.Point(10, 121)
        Me.AAO_Name_TXT.Name = "AAO_Name_TXT"
        Me.AAO_Name_TXT.Size = New System.Drawing.Size(200, 20)
        Me.AAO_Name_TXT.TabIndex = 4
        Me.AAO_Name_TXT.Visible = False
        '
        'AAO_var_BTN
        '
        Me.AAO_var_BTN.Location = New System.Drawing.Point(216, 121)
        Me.AAO_var_BTN.Name = "AAO_var_BTN"
        Me.AAO_var_BTN.Size = New System.Drawing.Size(90, 25)
        Me.AAO_var_BTN.TabIndex = 5
        Me.AAO_var_BTN.Text = "Neu"
        Me.AAO_var_BTN.UseVisualStyleBackColor = True
        Me.AAO_var_BTN.Visible = False
        '
        'AAO_abbrechen_BTN
        '
        Me.AAO_abbrechen_BTN.Location = New System.Drawing.Point(312, 121)
        Me.AAO_abbrechen_BTN.Name = "AAO_abbrechen_BTN"
        Me.AAO_abbrechen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.AAO_abbrechen_BTN.TabIndex = 6
        Me.AAO_abbrechen_BTN.Text = "Abbrechen"
        Me.AAO_abbrechen_BTN.UseVisualStyleBackColor = True
        Me.AAO_abbrechen_BTN.Visible = False
        '
        'Schleifenübersicht_LV
        '
        Me.Schleifenübersicht_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.Schleifenübersicht_LV.FullRowSelect = True
        Me.Schleifenübersicht_LV.HideSelection = False
        Me.Schleifenübersicht_LV.MultiSelect = False
        Me.Schleifenübersicht_LV.View = System.Windows.Forms.View.Details
        Me.Schleifenübersicht_LV.Location = New System.Drawing.Point(10, 152)
        Me.Schleifenübersicht_LV.Name = "Schleifenübersicht_LV"
        Me.Schleifenübersicht_LV.Size = New System.Drawing.Size(600, 250)
        Me.Schleifenübersicht_LV.TabIndex = 7
        Me.Schleifenübersicht_LV.UseCompatibleStateImageBehavior = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Schleife"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "ID"
        Me.ColumnHeader3.Width = 0
        '
        'Name_LBL
        '
        Me.Name_LBL.Location = New System.Drawing.Point(10, 408)
        Me.Name_LBL.Name = "Name_LBL"
        Me.Name_LBL.Size = New System.Drawing.Size(45, 20)
        Me.Name_LBL.TabIndex = 8
        Me.Name_LBL.Text = "Name:"
        Me.Name_LBL.Visible = False
        '
        'Name_TXT
        '
        Me.Name_TXT.Location = New System.Drawing.Point(61, 408)
        Me.Name_TXT.Name = "Name_TXT"
        Me.Name_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Name_TXT.TabIndex = 9
        Me.Name_TXT.Visible = False
        '
        'Schleife_LBL
        '
        Me.Schleife_LBL.Location = New System.Drawing.Point(267, 408)
        Me.Schleife_LBL.Name = "Schleife_LBL"
        Me.Schleife_LBL.Size = New System.Drawing.Size(73, 20)
        Me.Schleife_LBL.TabIndex = 10
        Me.Schleife_LBL.Text = "Schleife:"
        Me.Schleife_LBL.Visible = False
        '
        'Schleifen_TXT
        '
        Me.Schleifen_TXT.Location = New System.Drawing.Point(346, 408)
        Me.Schleifen_TXT.Name = "Schleifen_TXT"
        Me.Schleifen_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Schleifen_TXT.TabIndex = 11
        Me.Schleifen_TXT.Visible = False
        '
        'alarmierung_var_BTN
        '
        Me.alarmierung_var_BTN.Location = New System.Drawing.Point(10, 434)
        Me.alarmierung_var_BTN.Name = "alarmierung_var_BTN"
        Me.alarmierung_var_BTN.Size = New System.Drawing.Size(90, 25)
        Me.alarmierung_var_BTN.TabIndex = 12
        Me.alarmierung_var_BTN.Text = "Neu"
        Me.alarmierung_var_BTN.UseVisualStyleBackColor = True
        Me.alarmierung_var_BTN.Visible = False
        '
        'alarmierung_abbrechen_BTN
        '
        Me.alarmierung_abbrechen_BTN.Location = New System.Drawing.Point(106, 434)
        Me.alarmierung_abbrechen_BTN.Name = "alarmierung_abbrechen_BTN"
        Me.alarmierung_abbrechen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.alarmierung_abbrechen_BTN.TabIndex = 13
        Me.alarmierung_abbrechen_BTN.Text = "Abbrechen"
        Me.alarmierung_abbrechen_BTN.UseVisualStyleBackColor = True
        Me.alarmierung_abbrechen_BTN.Visible = False
        '
        'vorlauf_CB
        '
        Me.vorlauf_CB.Location = New System.Drawing.Point(10, 465)
        Me.vorlauf_CB.Name = "vorlauf_CB"
        Me.vorlauf_CB.Size = New System.Drawing.Size(79, 20)
        Me.vorlauf_CB.TabIndex = 14
        Me.vorlauf_CB.Text = "Vorlauf"
        Me.vorlauf_CB.UseVisualStyleBackColor = True
        '
        'Pausen_LBL
        '
        Me.Pausen_LBL.Location = New System.Drawing.Point(95, 465)
        Me.Pausen_LBL.Name = "Pausen_LBL"
        Me.Pausen_LBL.Size = New System.Drawing.Size(87, 20)
        Me.Pausen_LBL.TabIndex = 15
        Me.Pausen_LBL.Text = "Pausenzeit:"
        '
        'pausenZeit_TXT
        '
        Me.pausenZeit_TXT.Location = New System.Drawing.Point(188, 465)
        Me.pausenZeit_TXT.Name = "pausenZeit_TXT"
        Me.pausenZeit_TXT.Size = New System.Drawing.Size(60, 20)
        Me.pausenZeit_TXT.TabIndex = 16
        '
        'Funkstille_GB
        '
        Me.Funkstille_GB.Controls.Add(Me.Funkstille_Pfad_TXT)
        Me.Funkstille_GB.Controls.Add(Me.Browse_Funkstille_BTN)
        Me.Funkstille_GB.Controls.Add(Me.Funkstille_löschen_BTN)
        Me.Funkstille_GB.Location = New System.Drawing.Point(10, 491)
        Me.Funkstille_GB.Name = "Funkstille_GB"
        Me.Funkstille_GB.Size = New System.Drawing.Size(623, 57)
        Me.Funkstille_GB.TabIndex = 17
        Me.Funkstille_GB.TabStop = False
        Me.Funkstille_GB.Text = "Durchsage Funkstille"
        '
        'Funkstille_Pfad_TXT
        '
        Me.Funkstille_Pfad_TXT.Location = New System.Drawing.Point(10, 22)
        Me.Funkstille_Pfad_TXT.Name = "Funkstille_Pfad_TXT"
        Me.Funkstille_Pfad_TXT.Size = New System.Drawing.Size(400, 20)
        Me.Funkstille_Pfad_TXT.TabIndex = 0
        Me.Funkstille_Pfad_TXT.ReadOnly = True
        '
        'Browse_Funkstille_BTN
        '
        Me.Browse_Funkstille_BTN.Location = New System.Drawing.Point(416, 22)
        Me.Browse_Funkstille_BTN.Name = "Browse_Funkstille_BTN"
        Me.Browse_Funkstille_BTN.Size = New System.Drawing.Size(101, 25)
        Me.Browse_Funkstille_BTN.TabIndex = 1
        Me.Browse_Funkstille_BTN.Text = "Durchsuchen"
        Me.Browse_Funkstille_BTN.UseVisualStyleBackColor = True
        '
        'Funkstille_löschen_BTN
        '
        Me.Funkstille_löschen_BTN.Location = New System.Drawing.Point(523, 22)
        Me.Funkstille_löschen_BTN.Name = "Funkstille_löschen_BTN"
        Me.Funkstille_löschen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.Funkstille_löschen_BTN.TabIndex = 2
        Me.Funkstille_löschen_BTN.Text = "Löschen"
        Me.Funkstille_löschen_BTN.UseVisualStyleBackColor = True
        '
        'Berechtigungen_GB
        '
        Me.Berechtigungen_GB.Controls.Add(Me.Berechtigungen2_LBL)
        Me.Berechtigungen_GB.Controls.Add(Me.BerechtigungAlarm_CB)
        Me.Berechtigungen_GB.Location = New System.Drawing.Point(10, 554)
        Me.Berechtigungen_GB.Name = "Berechtigungen_GB"
        Me.Berechtigungen_GB.Size = New System.Drawing.Size(362, 53)
        Me.Berechtigungen_GB.TabIndex = 18
        Me.Berechtigungen_GB.TabStop = False
        Me.Berechtigungen_GB.Text = "Berechtigung"
        '
        'Berechtigungen2_LBL
        '
        Me.Berechtigungen2_LBL.Location = New System.Drawing.Point(10, 22)
        Me.Berechtigungen2_LBL.Name = "Berechtigungen2_LBL"
        Me.Berechtigungen2_LBL.Size = New System.Drawing.Size(136, 20)
        Me.Berechtigungen2_LBL.TabIndex = 0
        Me.Berechtigungen2_LBL.Text = "Alarmierung durch:"
        '
        'BerechtigungAlarm_CB
        '
        Me.BerechtigungAlarm_CB.FormattingEnabled = True
        Me.BerechtigungAlarm_CB.Location = New System.Drawing.Point(152, 22)
        Me.BerechtigungAlarm_CB.Name = "BerechtigungAlarm_CB"
        Me.BerechtigungAlarm_CB.Size = New System.Drawing.Size(200, 21)
        Me.BerechtigungAlarm_CB.TabIndex = 1
        Me.BerechtigungAlarm_CB.Items.AddRange(New Object() {"EL / Konfi", "Nur Konfi"})
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.kommen_TXT)
        Me.GroupBox2.Controls.Add(Me.kommen_Browse_BTN)
        Me.GroupBox2.Controls.Add(Me.kommen_löschen_BTN)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.warten_TXT)
        Me.GroupBox2.Controls.Add(Me.warten_Browse_BTN)
        Me.GroupBox2.Controls.Add(Me.warten_löschen_BTN)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.verstanden_TXT)
        Me.GroupBox2.Controls.Add(Me.verstanden_Browse_BTN)
        Me.GroupBox2.Controls.Add(Me.verstanden_löschen_BTN)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.verstanden_Ende_TXT)
        Me.GroupBox2.Controls.Add(Me.verstanden_Ende_Browse_BTN)
        Me.GroupBox2.Controls.Add(Me.verstanden_Ende_löschen_BTN)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 613)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(658, 150)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Durchsagen"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(10, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 20)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Kommen:"
        '
        'kommen_TXT
        '
        Me.kommen_TXT.Location = New System.Drawing.Point(75, 22)
        Me.kommen_TXT.Name = "kommen_TXT"
        Me.kommen_TXT.Size = New System.Drawing.Size(300, 20)
        Me.kommen_TXT.TabIndex = 1
        Me.kommen_TXT.ReadOnly = True
        '
        'kommen_Browse_BTN
        '
        Me.kommen_Browse_BTN.Location = New System.Drawing.Point(381, 22)
        Me.kommen_Browse_BTN.Name = "kommen_Browse_BTN"
        Me.kommen_Browse_BTN.Size = New System.Drawing.Size(101, 25)
        Me.kommen_Browse_BTN.TabIndex = 2
        Me.kommen_Browse_BTN.Text = "Durchsuchen"
        Me.kommen_Browse_BTN.UseVisualStyleBackColor = True
        '
        'kommen_löschen_BTN
        '
        Me.kommen_löschen_BTN.Location = New System.Drawing.Point(488, 22)
        Me.kommen_löschen_BTN.Name = "kommen_löschen_BTN"
        Me.kommen_löschen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.kommen_löschen_BTN.TabIndex = 3
        Me.kommen_löschen_BTN.Text = "Löschen"
        Me.kommen_löschen_BTN.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(10, 53)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 20)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Warten:"
        '
        'warten_TXT
        '
        Me.warten_TXT.Location = New System.Drawing.Point(75, 53)
        Me.warten_TXT.Name = "warten_TXT"
        Me.warten_TXT.Size = New System.Drawing.Size(300, 20)
        Me.warten_TXT.TabIndex = 5
        Me.warten_TXT.ReadOnly = True
        '
        'warten_Browse_BTN
        '
        Me.warten_Browse_BTN.Location = New System.Drawing.Point(381, 53)
        Me.warten_Browse_BTN.Name = "warten_Browse_BTN"
        Me.warten_Browse_BTN.Size = New System.Drawing.Size(101, 25)
        Me.warten_Browse_BTN.TabIndex = 6
        Me.warten_Browse_BTN.Text = "Durchsuchen"
        Me.warten_Browse_BTN.UseVisualStyleBackColor = True
        '
        'warten_löschen_BTN
        '
        Me.warten_löschen_BTN.Location = New System.Drawing.Point(488, 53)
        Me.warten_löschen_BTN.Name = "warten_löschen_BTN"
        Me.warten_löschen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.warten_löschen_BTN.TabIndex = 7
        Me.warten_löschen_BTN.Text = "Löschen"
        Me.warten_löschen_BTN.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(10, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 20)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "Verstanden:"
        '
        'verstanden_TXT
        '
        Me.verstanden_TXT.Location = New System.Drawing.Point(103, 84)
        Me.verstanden_TXT.Name = "verstanden_TXT"
        Me.verstanden_TXT.Size = New System.Drawing.Size(300, 20)
        Me.verstanden_TXT.TabIndex = 9
        Me.verstanden_TXT.ReadOnly = True
        '
        'verstanden_Browse_BTN
        '
        Me.verstanden_Browse_BTN.Location = New System.Drawing.Point(409, 84)
        Me.verstanden_Browse_BTN.Name = "verstanden_Browse_BTN"
        Me.verstanden_Browse_BTN.Size = New System.Drawing.Size(101, 25)
        Me.verstanden_Browse_BTN.TabIndex = 10
        Me.verstanden_Browse_BTN.Text = "Durchsuchen"
        Me.verstanden_Browse_BTN.UseVisualStyleBackColor = True
        '
        'verstanden_löschen_BTN
        '
        Me.verstanden_löschen_BTN.Location = New System.Drawing.Point(516, 84)
        Me.verstanden_löschen_BTN.Name = "verstanden_löschen_BTN"
        Me.verstanden_löschen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.verstanden_löschen_BTN.TabIndex = 11
        Me.verstanden_löschen_BTN.Text = "Löschen"
        Me.verstanden_löschen_BTN.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(10, 115)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(129, 20)
        Me.Label27.TabIndex = 12
        Me.Label27.Text = "Verstanden, Ende:"
        '
        'verstanden_Ende_TXT
        '
        Me.verstanden_Ende_TXT.Location = New System.Drawing.Point(145, 115)
        Me.verstanden_Ende_TXT.Name = "verstanden_Ende_TXT"
        Me.verstanden_Ende_TXT.Size = New System.Drawing.Size(300, 20)
        Me.verstanden_Ende_TXT.TabIndex = 13
        Me.verstanden_Ende_TXT.ReadOnly = True
        '
        'verstanden_Ende_Browse_BTN
        '
        Me.verstanden_Ende_Browse_BTN.Location = New System.Drawing.Point(451, 115)
        Me.verstanden_Ende_Browse_BTN.Name = "verstanden_Ende_Browse_BTN"
        Me.verstanden_Ende_Browse_BTN.Size = New System.Drawing.Size(101, 25)
        Me.verstanden_Ende_Browse_BTN.TabIndex = 14
        Me.verstanden_Ende_Browse_BTN.Text = "Durchsuchen"
        Me.verstanden_Ende_Browse_BTN.UseVisualStyleBackColor = True
        '
        'verstanden_Ende_löschen_BTN
        '
        Me.verstanden_Ende_löschen_BTN.Location = New System.Drawing.Point(558, 115)
        Me.verstanden_Ende_löschen_BTN.Name = "verstanden_Ende_löschen_BTN"
        Me.verstanden_Ende_löschen_BTN.Size = New System.Drawing.Size(90, 25)
        Me.verstanden_Ende_löschen_BTN.TabIndex = 15
        Me.verstanden_Ende_löschen_BTN.Text = "Löschen"
        Me.verstanden_Ende_löschen_BTN.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät1_LBL, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät1_aktiviert_CB, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät1_Typ_CB, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät1_Kanal_TXT, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät1_Bemerkung_TXT, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät2_LBL, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät2_aktiviert_CB, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät2_Typ_CB, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät2_Kanal_TXT, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät2_Bemerkung_TXT, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät3_LBL, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät3_aktiviert_CB, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät3_Typ_CB, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät3_Kanal_TXT, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät3_Bemerkung_TXT, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät4_LBL, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät4_aktiviert_CB, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät4_Typ_CB, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät4_Kanal_TXT, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Funkgerät4_Bemerkung_TXT, 4, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 769)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(682, 142)
        Me.TableLayoutPanel1.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(3, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 20)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Funkgerät"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(3, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "aktiviert"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(3, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(154, 20)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Typ"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(3, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 20)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Kanal"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(3, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(244, 20)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Bemerkung"
        '
        'Funkgerät1_LBL
        '
        Me.Funkgerät1_LBL.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät1_LBL.Name = "Funkgerät1_LBL"
        Me.Funkgerät1_LBL.Size = New System.Drawing.Size(104, 20)
        Me.Funkgerät1_LBL.TabIndex = 5
        Me.Funkgerät1_LBL.Text = "Funkgerät 1"
        '
        'Funkgerät1_aktiviert_CB
        '
        Me.Funkgerät1_aktiviert_CB.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät1_aktiviert_CB.Name = "Funkgerät1_aktiviert_CB"
        Me.Funkgerät1_aktiviert_CB.Size = New System.Drawing.Size(64, 20)
        Me.Funkgerät1_aktiviert_CB.TabIndex = 6
        Me.Funkgerät1_aktiviert_CB.Text = ""
        Me.Funkgerät1_aktiviert_CB.UseVisualStyleBackColor = True
        '
        'Funkgerät1_Typ_CB
        '
        Me.Funkgerät1_Typ_CB.FormattingEnabled = True
        Me.Funkgerät1_Typ_CB.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät1_Typ_CB.Name = "Funkgerät1_Typ_CB"
        Me.Funkgerät1_Typ_CB.Size = New System.Drawing.Size(154, 20)
        Me.Funkgerät1_Typ_CB.TabIndex = 7
        '
        'Funkgerät1_Kanal_TXT
        '
        Me.Funkgerät1_Kanal_TXT.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät1_Kanal_TXT.Name = "Funkgerät1_Kanal_TXT"
        Me.Funkgerät1_Kanal_TXT.Size = New System.Drawing.Size(84, 20)
        Me.Funkgerät1_Kanal_TXT.TabIndex = 8
        '
        'Funkgerät1_Bemerkung_TXT
        '
        Me.Funkgerät1_Bemerkung_TXT.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät1_Bemerkung_TXT.Name = "Funkgerät1_Bemerkung_TXT"
        Me.Funkgerät1_Bemerkung_TXT.Size = New System.Drawing.Size(244, 20)
        Me.Funkgerät1_Bemerkung_TXT.TabIndex = 9
        '
        'Funkgerät2_LBL
        '
        Me.Funkgerät2_LBL.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät2_LBL.Name = "Funkgerät2_LBL"
        Me.Funkgerät2_LBL.Size = New System.Drawing.Size(104, 20)
        Me.Funkgerät2_LBL.TabIndex = 10
        Me.Funkgerät2_LBL.Text = "Funkgerät 2"
        '
        'Funkgerät2_aktiviert_CB
        '
        Me.Funkgerät2_aktiviert_CB.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät2_aktiviert_CB.Name = "Funkgerät2_aktiviert_CB"
        Me.Funkgerät2_aktiviert_CB.Size = New System.Drawing.Size(64, 20)
        Me.Funkgerät2_aktiviert_CB.TabIndex = 11
        Me.Funkgerät2_aktiviert_CB.Text = ""
        Me.Funkgerät2_aktiviert_CB.UseVisualStyleBackColor = True
        '
        'Funkgerät2_Typ_CB
        '
        Me.Funkgerät2_Typ_CB.FormattingEnabled = True
        Me.Funkgerät2_Typ_CB.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät2_Typ_CB.Name = "Funkgerät2_Typ_CB"
        Me.Funkgerät2_Typ_CB.Size = New System.Drawing.Size(154, 20)
        Me.Funkgerät2_Typ_CB.TabIndex = 12
        '
        'Funkgerät2_Kanal_TXT
        '
        Me.Funkgerät2_Kanal_TXT.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät2_Kanal_TXT.Name = "Funkgerät2_Kanal_TXT"
        Me.Funkgerät2_Kanal_TXT.Size = New System.Drawing.Size(84, 20)
        Me.Funkgerät2_Kanal_TXT.TabIndex = 13
        '
        'Funkgerät2_Bemerkung_TXT
        '
        Me.Funkgerät2_Bemerkung_TXT.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät2_Bemerkung_TXT.Name = "Funkgerät2_Bemerkung_TXT"
        Me.Funkgerät2_Bemerkung_TXT.Size = New System.Drawing.Size(244, 20)
        Me.Funkgerät2_Bemerkung_TXT.TabIndex = 14
        '
        'Funkgerät3_LBL
        '
        Me.Funkgerät3_LBL.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät3_LBL.Name = "Funkgerät3_LBL"
        Me.Funkgerät3_LBL.Size = New System.Drawing.Size(104, 20)
        Me.Funkgerät3_LBL.TabIndex = 15
        Me.Funkgerät3_LBL.Text = "Funkgerät 3"
        '
        'Funkgerät3_aktiviert_CB
        '
        Me.Funkgerät3_aktiviert_CB.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät3_aktiviert_CB.Name = "Funkgerät3_aktiviert_CB"
        Me.Funkgerät3_aktiviert_CB.Size = New System.Drawing.Size(64, 20)
        Me.Funkgerät3_aktiviert_CB.TabIndex = 16
        Me.Funkgerät3_aktiviert_CB.Text = ""
        Me.Funkgerät3_aktiviert_CB.UseVisualStyleBackColor = True
        '
        'Funkgerät3_Typ_CB
        '
        Me.Funkgerät3_Typ_CB.FormattingEnabled = True
        Me.Funkgerät3_Typ_CB.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät3_Typ_CB.Name = "Funkgerät3_Typ_CB"
        Me.Funkgerät3_Typ_CB.Size = New System.Drawing.Size(154, 20)
        Me.Funkgerät3_Typ_CB.TabIndex = 17
        '
        'Funkgerät3_Kanal_TXT
        '
        Me.Funkgerät3_Kanal_TXT.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät3_Kanal_TXT.Name = "Funkgerät3_Kanal_TXT"
        Me.Funkgerät3_Kanal_TXT.Size = New System.Drawing.Size(84, 20)
        Me.Funkgerät3_Kanal_TXT.TabIndex = 18
        '
        'Funkgerät3_Bemerkung_TXT
        '
        Me.Funkgerät3_Bemerkung_TXT.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät3_Bemerkung_TXT.Name = "Funkgerät3_Bemerkung_TXT"
        Me.Funkgerät3_Bemerkung_TXT.Size = New System.Drawing.Size(244, 20)
        Me.Funkgerät3_Bemerkung_TXT.TabIndex = 19
        '
        'Funkgerät4_LBL
        '
        Me.Funkgerät4_LBL.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät4_LBL.Name = "Funkgerät4_LBL"
        Me.Funkgerät4_LBL.Size = New System.Drawing.Size(104, 20)
        Me.Funkgerät4_LBL.TabIndex = 20
        Me.Funkgerät4_LBL.Text = "Funkgerät 4"
        '
        'Funkgerät4_aktiviert_CB
        '
        Me.Funkgerät4_aktiviert_CB.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät4_aktiviert_CB.Name = "Funkgerät4_aktiviert_CB"
        Me.Funkgerät4_aktiviert_CB.Size = New System.Drawing.Size(64, 20)
        Me.Funkgerät4_aktiviert_CB.TabIndex = 21
        Me.Funkgerät4_aktiviert_CB.Text = ""
        Me.Funkgerät4_aktiviert_CB.UseVisualStyleBackColor = True
        '
        'Funkgerät4_Typ_CB
        '
        Me.Funkgerät4_Typ_CB.FormattingEnabled = True
        Me.Funkgerät4_Typ_CB.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät4_Typ_CB.Name = "Funkgerät4_Typ_CB"
        Me.Funkgerät4_Typ_CB.Size = New System.Drawing.Size(154, 20)
        Me.Funkgerät4_Typ_CB.TabIndex = 22
        '
        'Funkgerät4_Kanal_TXT
        '
        Me.Funkgerät4_Kanal_TXT.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät4_Kanal_TXT.Name = "Funkgerät4_Kanal_TXT"
        Me.Funkgerät4_Kanal_TXT.Size = New System.Drawing.Size(84, 20)
        Me.Funkgerät4_Kanal_TXT.TabIndex = 23
        '
        'Funkgerät4_Bemerkung_TXT
        '
        Me.Funkgerät4_Bemerkung_TXT.Location = New System.Drawing.Point(3, 3)
        Me.Funkgerät4_Bemerkung_TXT.Name = "Funkgerät4_Bemerkung_TXT"
        Me.Funkgerät4_Bemerkung_TXT.Size = New System.Drawing.Size(244, 20)
        Me.Funkgerät4_Bemerkung_TXT.TabIndex = 24
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 917)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 20)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Typ:"
        '
        'Funk_Typ_TXT
        '
        Me.Funk_Typ_TXT.Location = New System.Drawing.Point(56, 917)
        Me.Funk_Typ_TXT.Name = "Funk_Typ_TXT"
        Me.Funk_Typ_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Funk_Typ_TXT.TabIndex = 22
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(262, 917)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(101, 20)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "Seriennummer:"
        '
        'Funk_SRN_TXT
        '
        Me.Funk_SRN_TXT.Location = New System.Drawing.Point(369, 917)
        Me.Funk_SRN_TXT.Name = "Funk_SRN_TXT"
        Me.Funk_SRN_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Funk_SRN_TXT.TabIndex = 24
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(10, 943)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 20)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "Bytes:"
        '
        'Funk_Bytes_TXT
        '
        Me.Funk_Bytes_TXT.Location = New System.Drawing.Point(68, 943)
        Me.Funk_Bytes_TXT.Name = "Funk_Bytes_TXT"
        Me.Funk_Bytes_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Funk_Bytes_TXT.TabIndex = 26
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(274, 943)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(115, 20)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "Schnittstellen:"
        '
        'Funk_Int_Anzahl_TXT
        '
        Me.Funk_Int_Anzahl_TXT.Location = New System.Drawing.Point(395, 943)
        Me.Funk_Int_Anzahl_TXT.Name = "Funk_Int_Anzahl_TXT"
        Me.Funk_Int_Anzahl_TXT.Size = New System.Drawing.Size(200, 20)
        Me.Funk_Int_Anzahl_TXT.TabIndex = 28
        '
        'Funk_Funktionskontrolle_BTN
        '
        Me.Funk_Funktionskontrolle_BTN.Location = New System.Drawing.Point(10, 969)
        Me.Funk_Funktionskontrolle_BTN.Name = "Funk_Funktionskontrolle_BTN"
        Me.Funk_Funktionskontrolle_BTN.Size = New System.Drawing.Size(150, 25)
        Me.Funk_Funktionskontrolle_BTN.TabIndex = 29
        Me.Funk_Funktionskontrolle_BTN.Text = "Funktionskontrolle"
        Me.Funk_Funktionskontrolle_BTN.UseVisualStyleBackColor = True
        '
        'Unwetterwarnung
        '
        Me.Unwetterwarnung.AutoScroll = True
        Me.Unwetterwarnung.Controls.Add(Me.DWDKonfiguration_BTN)
        Me.Unwetterwarnung.Controls.Add(Me.DWD_Code_RTB)
        Me.Unwetterwarnung.Controls.Add(Me.UnwetterPN)
        Me.Unwetterwarnung.Location = New System.Drawing.Point(154, 4)
        Me.Unwetterwarnung.Name = "Unwetterwarnung"
        Me.Unwetterwarnung.Padding = New System.Windows.Forms.Padding(3)
        Me.Unwetterwarnung.Size = New System.Drawing.Size(942, 687)
        Me.Unwetterwarnung.TabIndex = 29
        Me.Unwetterwarnung.Text = "Unwetterwarnung"
        Me.Unwetterwarnung.UseVisualStyleBackColor = True
        '
        'DWDKonfiguration_BTN
        '
        Me.DWDKonfiguration_BTN.Location = New System.Drawing.Point(10, 10)
        Me.DWDKonfiguration_BTN.Name = "DWDKonfiguration_BTN"
        Me.DWDKonfiguration_BTN.Size = New System.Drawing.Size(143, 25)
        Me.DWDKonfiguration_BTN.TabIndex = 0
        Me.DWDKonfiguration_BTN.Text = "DWD-Konfiguration"
        Me.DWDKonfiguration_BTN.UseVisualStyleBackColor = True
        '
        'DWD_Code_RTB
        '
        Me.DWD_Code_RTB.Location = New System.Drawing.Point(10, 41)
        Me.DWD_Code_RTB.Name = "DWD_Code_RTB"
        Me.DWD_Code_RTB.Size = New System.Drawing.Size(850, 300)
        Me.DWD_Code_RTB.TabIndex = 1
        Me.DWD_Code_RTB.Visible = False
        '
        'UnwetterPN
        '
        Me.UnwetterPN.Controls.Add(Me.DWD_Übernehmen_BTN)
        Me.UnwetterPN.Controls.Add(Me.DWD_abbruch_BTN)
        Me.UnwetterPN.Location = New System.Drawing.Point(10, 347)
        Me.UnwetterPN.Name = "UnwetterPN"
        Me.UnwetterPN.Size = New System.Drawing.Size(200, 35)
        Me.UnwetterPN.TabIndex = 2
        Me.UnwetterPN.Visible = False
        '
        'DWD_Übernehmen_BTN
        '
        Me.DWD_Übernehmen_BTN.Location = New System.Drawing.Point(5, 5)
        Me.DWD_Übernehmen_BTN.Name = "DWD_Übernehmen_BTN"
        Me.DWD_Übernehmen_BTN.Size = New System.Drawing.Size(94, 25)
        Me.DWD_Übernehmen_BTN.TabIndex = 0
        Me.DWD_Übernehmen_BTN.Text = "Übernehmen"
        Me.DWD_Übernehmen_BTN.UseVisualStyleBackColor = True
        Me.DWD_Übernehmen_BTN.Enabled = False
        '
        'DWD_abbruch_BTN
        '
        Me.DWD_abbruch_BTN.Location = New System.Drawing.Point(105, 5)
        Me.DWD_abbruch_BTN.Name = "DWD_abbruch_BTN"
        Me.DWD_abbruch_BTN.Size = New System.Drawing.Size(90, 25)
        Me.DWD_abbruch_BTN.TabIndex = 1
        Me.DWD_abbruch_BTN.Text = "Abbrechen"
        Me.DWD_abbruch_BTN.UseVisualStyleBackColor = True
        '
        'Internet
        '
        Me.Internet.AutoScroll = True
        Me.Internet.Location = New System.Drawing.Point(154, 4)
        Me.Internet.Name = "Internet"
        Me.Internet.Padding = New System.Windows.Forms.Padding(3)
        Me.Internet.Size = New System.Drawing.Size(942, 687)
        Me.Internet.TabIndex = 30
        Me.Internet.Text = "Internet"
        Me.Internet.UseVisualStyleBackColor = True
        '
        'unteresPNL
        '
        Me.unteresPNL.Controls.Add(Me.speichern_BTN)
        Me.unteresPNL.Controls.Add(Me.Betatester_Infolabel)
        Me.unteresPNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.unteresPNL.Location = New System.Drawing.Point(0, 695)
        Me.unteresPNL.Name = "unteresPNL"
        Me.unteresPNL.Size = New System.Drawing.Size(1100, 45)
        Me.unteresPNL.TabIndex = 1
        '
        'speichern_BTN
        '
        Me.speichern_BTN.Location = New System.Drawing.Point(5, 5)
        Me.speichern_BTN.Name = "speichern_BTN"
        Me.speichern_BTN.Size = New System.Drawing.Size(90, 25)
        Me.speichern_BTN.TabIndex = 0
        Me.speichern_BTN.Text = "Speichern"
        Me.speichern_BTN.UseVisualStyleBackColor = True
        '
        'Betatester_Infolabel
        '
        Me.Betatester_Infolabel.Location = New System.Drawing.Point(101, 5)
        Me.Betatester_Infolabel.Name = "Betatester_Infolabel"
        Me.Betatester_Infolabel.Size = New System.Drawing.Size(40, 20)
        Me.Betatester_Infolabel.TabIndex = 1
        Me.Betatester_Infolabel.Text = ""
        '
        'Fahrzeugtypen_IL
        '
        Me.Fahrzeugtypen_IL.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.Fahrzeugtypen_IL.ImageSize = New System.Drawing.Size(48, 48)
        Me.Fahrzeugtypen_IL.TransparentColor = System.Drawing.Color.Transparent
        '
        'Koordinate_Hydranten_CMS
        '
        Me.Koordinate_Hydranten_CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Hydranten_AufKoordinateWartenToolStripMenuItem})
        Me.Koordinate_Hydranten_CMS.Name = "Koordinate_Hydranten_CMS"
        Me.Koordinate_Hydranten_CMS.Size = New System.Drawing.Size(230, 30)
        '
        'Hydranten_AufKoordinateWartenToolStripMenuItem
        '
        Me.Hydranten_AufKoordinateWartenToolStripMenuItem.Name = "Hydranten_AufKoordinateWartenToolStripMenuItem"
        Me.Hydranten_AufKoordinateWartenToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.Hydranten_AufKoordinateWartenToolStripMenuItem.Text = "Auf Koordinate warten"
        '
        'Koordinate_Lagekarte_CMS
        '
        Me.Koordinate_Lagekarte_CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Lagekarte_Auf_Koordinate_warten_TSMI, Me.AusOrtStraßeÜbernehmenToolStripMenuItem})
        Me.Koordinate_Lagekarte_CMS.Name = "Koordinate_Lagekarte_CMS"
        Me.Koordinate_Lagekarte_CMS.Size = New System.Drawing.Size(230, 56)
        '
        'Lagekarte_Auf_Koordinate_warten_TSMI
        '
        Me.Lagekarte_Auf_Koordinate_warten_TSMI.Name = "Lagekarte_Auf_Koordinate_warten_TSMI"
        Me.Lagekarte_Auf_Koordinate_warten_TSMI.Size = New System.Drawing.Size(229, 22)
        Me.Lagekarte_Auf_Koordinate_warten_TSMI.Text = "Auf Koordinate warten"
        '
        'AusOrtStraßeÜbernehmenToolStripMenuItem
        '
        Me.AusOrtStraßeÜbernehmenToolStripMenuItem.Name = "AusOrtStraßeÜbernehmenToolStripMenuItem"
        Me.AusOrtStraßeÜbernehmenToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.AusOrtStraßeÜbernehmenToolStripMenuItem.Text = "Aus Ort / Straße übernehmen"
        '
        'DB_import_OFD
        '
        Me.DB_import_OFD.Filter = "Datenbank (*.mdb)|*.mdb"
        '
        'DB_export_OFD
        '
        Me.DB_export_OFD.Filter = "Datenbank (*.mdb)|*.mdb"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "Konfiguration"
        '
        'Konfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 740)
        Me.Controls.Add(Me.TabControlKonfig)
        Me.Controls.Add(Me.unteresPNL)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Konfiguration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Konfiguration"
        Me.Koordinate_Hydranten_CMS.ResumeLayout(False)
        Me.Koordinate_Hydranten_CMS.PerformLayout()
        Me.Verbauch_TSM.ResumeLayout(False)
        Me.Verbauch_TSM.PerformLayout()
        Me.alarmierungsübersichtString.ResumeLayout(False)
        Me.alarmierungsübersichtString.PerformLayout()
        Me.StraßenverzeichnisString.ResumeLayout(False)
        Me.StraßenverzeichnisString.PerformLayout()
        Me.HydrantenübersichtString.ResumeLayout(False)
        Me.HydrantenübersichtString.PerformLayout()
        Me.Helfer_TSM.ResumeLayout(False)
        Me.Helfer_TSM.PerformLayout()
        Me.Funktion_TSM.ResumeLayout(False)
        Me.Funktion_TSM.PerformLayout()
        Me.Alarmstwstring.ResumeLayout(False)
        Me.Alarmstwstring.PerformLayout()
        Me.Koordinate_Lagekarte_CMS.ResumeLayout(False)
        Me.Koordinate_Lagekarte_CMS.PerformLayout()
        Me.Hunde_TSM.ResumeLayout(False)
        Me.Hunde_TSM.PerformLayout()
        Me.Besatzung_TSMI.ResumeLayout(False)
        Me.Besatzung_TSMI.PerformLayout()
        Me.Arbeitsdiagnosen_TSM.ResumeLayout(False)
        Me.Arbeitsdiagnosen_TSM.PerformLayout()
        Me.Alarmwege_TSM.ResumeLayout(False)
        Me.Alarmwege_TSM.PerformLayout()
        Me.Alarmadressen_TSM.ResumeLayout(False)
        Me.Alarmadressen_TSM.PerformLayout()
        CType(Me.Verbrauch_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hydranten_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Helfer_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Funktion_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DB_in_export_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adminlog_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alarmstichworte_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Einsatzliste_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Backup_PG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FMS_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sonstige_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Einsatz_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ASÜ_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Standort_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Stärke_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Status_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MANV_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EMail_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ELPW_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KonfigPW_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lagekarte_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fahrzeuge_gruppieren_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Stadtfilter_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gefahrstoffdatenbank_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hunde_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hunde_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Straßenverzeichnis_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Besatzung_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Statistik_Objekte_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Statistik_Straßen_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Statistik_Hydranten_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Statistik_Telefonnummern_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Arbeitsdiagnosen_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alarmweg_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alarmadresse_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alarmadresse_loeschen_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.unteresPNL.ResumeLayout(False)
        Me.Internet.ResumeLayout(False)
        Me.UnwetterPN.ResumeLayout(False)
        Me.Unwetterwarnung.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Berechtigungen_GB.ResumeLayout(False)
        Me.Funkstille_GB.ResumeLayout(False)
        Me.alarm_ansicht_GB.ResumeLayout(False)
        Me.ton_Alarmierung.ResumeLayout(False)
        Me.Nutzermeinung_PNL.ResumeLayout(False)
        Me.Nutzermeinung.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.Alarmadressen_PNL.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.Alarmwege_PNL.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.Schnittstellen_RTB.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Taktische_Zeichen_GB.ResumeLayout(False)
        Me.Rettungskartegb.ResumeLayout(False)
        Me.Downloads.ResumeLayout(False)
        Me.DB_Tabelle_export_GB.ResumeLayout(False)
        Me.DB_Tabelle_import_GB.ResumeLayout(False)
        Me.DB_INport_export_Bearbeitung2_PNL.ResumeLayout(False)
        Me.DB_Datenbankimport_Übersicht_PNL.ResumeLayout(False)
        Me.Datenbank.ResumeLayout(False)
        Me.r.ResumeLayout(False)
        Me.abgeschlossene_Einsätze.ResumeLayout(False)
        Me.Arbeitsdiagnosen_bearbeitung_PNL.ResumeLayout(False)
        Me.Arbeitsdiagnosen.ResumeLayout(False)
        Me.Besatzung_Bearbeitung_PNL.ResumeLayout(False)
        Me.Typ_Besatzungen.ResumeLayout(False)
        Me.Verbrauch_Modul_Zuordnung_GB.ResumeLayout(False)
        Me.Verbrauch_bearbeitung_PNL.ResumeLayout(False)
        Me.Verbrauch.ResumeLayout(False)
        Me.Funktion_bearbeiten_PNL.ResumeLayout(False)
        Me.Funktionen.ResumeLayout(False)
        Me.Hunde_GPS_PNL.ResumeLayout(False)
        Me.Hundebearbeiten_PNL.ResumeLayout(False)
        Me.Hunde.ResumeLayout(False)
        Me.Helfer_bearbeitung_PNL.ResumeLayout(False)
        Me.Helfer.ResumeLayout(False)
        Me.Hydrantenübersicht_Bearbeitung_PNL.ResumeLayout(False)
        Me.Hydrantenübersicht.ResumeLayout(False)
        Me.Straßenbearbeitung_PNL.ResumeLayout(False)
        Me.Straßenverzeichnis_TC.ResumeLayout(False)
        Me.Alarmstichwort_Bearbeitung_PNL.ResumeLayout(False)
        Me.Stichworte.ResumeLayout(False)
        Me.Statistik_Objekte_GB.ResumeLayout(False)
        Me.Statistik_Hydranten_GB.ResumeLayout(False)
        Me.Statistik_Telefonbuch_GB.ResumeLayout(False)
        Me.Statistik_Straßenverzeichnis_GB.ResumeLayout(False)
        Me.Statistik_Ton_Alarmierung_GB.ResumeLayout(False)
        Me.Statistik_Rettungskarten_GB.ResumeLayout(False)
        Me.Statistik_Durchsagen_GB.ResumeLayout(False)
        Me.Statistik_FunkschlüsselRD_GB.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.Statistik_Helfer_GB.ResumeLayout(False)
        Me.Statistik_Alarmstichworte_GB.ResumeLayout(False)
        Me.Statsitik_Einsatz_GB.ResumeLayout(False)
        Me.Statistik_Disponenten_GB.ResumeLayout(False)
        Me.Statistik_Datenbank_GB.ResumeLayout(False)
        Me.Statistik_nicht_zugeordnet_PNL.ResumeLayout(False)
        Me.Statistik_Fahrzeuge_GB.ResumeLayout(False)
        Me.Statistik_PNL.ResumeLayout(False)
        Me.Statistik.ResumeLayout(False)
        Me.Adminlog_Bearbeitung_PNL.ResumeLayout(False)
        Me.Adminlog.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ServerlogGB.ResumeLayout(False)
        Me.FehlerlogGB.ResumeLayout(False)
        Me.Logfile.ResumeLayout(False)
        Me.Backup_löschen_GB.ResumeLayout(False)
        Me.Computer_GB.ResumeLayout(False)
        Me.Backup.ResumeLayout(False)
        Me.Mehrbenutzer_Datenbank_GB.ResumeLayout(False)
        Me.Einzelbenutzer_Datenbank_GB.ResumeLayout(False)
        Me.Mehrbenutzer_GB.ResumeLayout(False)
        Me.Benutzersystem.ResumeLayout(False)
        Me.ManVbox.ResumeLayout(False)
        Me.MANV.ResumeLayout(False)
        Me.Statusfarben_Nacht_PNL.ResumeLayout(False)
        Me.Statusfarben_Tag_PNL.ResumeLayout(False)
        Me.Statusfarben.ResumeLayout(False)
        Me.FahrzeugkennungGB.ResumeLayout(False)
        Me.OrtskennungGB.ResumeLayout(False)
        Me.LandeskennungGB.ResumeLayout(False)
        Me.BOSKennungGB.ResumeLayout(False)
        Me.FunkrufnameGB.ResumeLayout(False)
        Me.FMSKonfigGB.ResumeLayout(False)
        Me.FMS_Suche_GB.ResumeLayout(False)
        Me.VerbindungsoptionGB.ResumeLayout(False)
        Me.FMS.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.Koordinaten_GB.ResumeLayout(False)
        Me.GoogleMapsGB.ResumeLayout(False)
        Me.Lagekarte.ResumeLayout(False)
        Me.DruckenMeldungenBox.ResumeLayout(False)
        Me.SDT_Drucker_GB.ResumeLayout(False)
        Me.DruckerwählenGB.ResumeLayout(False)
        Me.Drucken.ResumeLayout(False)
        Me.ChecklistBox.ResumeLayout(False)
        Me.GefahrstoffdatenbankGB.ResumeLayout(False)
        Me.DurchsagenGB.ResumeLayout(False)
        Me.SucheGB.ResumeLayout(False)
        Me.Fahrzeuge_gruppieren_GB.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.Einsätze.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Modulverwaltung_GB.ResumeLayout(False)
        Me.Menü.ResumeLayout(False)
        Me.Kontaktdatenbox.ResumeLayout(False)
        Me.PWBox.ResumeLayout(False)
        Me.Passwörter.ResumeLayout(False)
        Me.Backup_GB.ResumeLayout(False)
        Me.FMSGB.ResumeLayout(False)
        Me.MANVGB.ResumeLayout(False)
        Me.Lagekarte_GB.ResumeLayout(False)
        Me.DruckenGB.ResumeLayout(False)
        Me.EinsätzeGB.ResumeLayout(False)
        Me.PasswörterGB.ResumeLayout(False)
        Me.ProgrammGB.ResumeLayout(False)
        Me.Programm_Einstellungen_PNL.ResumeLayout(False)
        Me.EinstellungenGroupBox.ResumeLayout(False)
        Me.Ansprechpartner_PNL.ResumeLayout(False)
        Me.Kontaktperson_GB.ResumeLayout(False)
        Me.GB_Updates.ResumeLayout(False)
        Me.Programminformationen_PNL.ResumeLayout(False)
        Me.Informationen.ResumeLayout(False)
        Me.TabControlKonfig.ResumeLayout(False)
        Me.ResumeLayout(False)


    End Sub
End Class
