' Fills the configuration form with its stored settings when it opens, and paints its side tabs.
' The Load handler first lays out the tab control and points the shared con and cmd at the
' database through db_connection. It then fills the controls from XML_lesen, from one direct query
' and from a long chain of loader methods. It ends by setting modus, which it had set to "lesen"
' before loading began. TabControlKonfig_DrawItem paints every tab caption, because Load switches
' the control to owner drawing. The Alarmschema property reads and writes the alarm text box
' directly, so the text box's content is the only copy of that value.
Imports System.Net
Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form

    Friend WithEvents Alarmadresse_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alarmadressen_TSM As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Alarmadressen_TSM_NEU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Alarmadressen_TSM_AENDERN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Alarmadressen_TSM_LOESCHEN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Alarmadressen_abbruch_BTN As System.Windows.Forms.Button
    Friend WithEvents Alarmadressen_speichern_BTN As System.Windows.Forms.Button
    Friend WithEvents Alarmadressen_Einsatzleitung_CB As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Alarmberechtigung_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Alarmadresse_loeschen_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Art As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vereinsmitgliedschaft_LBL As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents BTNDownloadCSVVorlage As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Alarmweg_Alarmtext_TXT As TextBox
    Friend WithEvents AlarmAbfrage_CB As CheckBox
    Friend WithEvents Alarmadressen_AlarmUebernahme_CB As CheckBox
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents Lagekarte_Kartenmaterial_CB As ComboBox
    Friend WithEvents Alarmweg_Alarmtexteditor_BTN As Button

    Private WithEvents httpclient As WebClient

    ''' <summary>
    ''' Has no backing field: getting returns whatever is currently in Alarmweg_Alarmtext_TXT, and
    ''' setting overwrites what the user sees there.
    ''' </summary>
    Public Property Alarmschema As String
        Get
            Return Alarmweg_Alarmtext_TXT.Text
        End Get
        Set(value As String)
            Alarmweg_Alarmtext_TXT.Text = value
        End Set
    End Property

    Private Sub Konfiguraton_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With TabControlKonfig
            .Dock = DockStyle.Fill
            .Alignment = TabAlignment.Left
            .SizeMode = TabSizeMode.Fixed
            ' With SizeMode Fixed, every tab gets this ItemSize whatever its caption length, so
            ' all left-hand tabs line up at the same size.
            .ItemSize = New Size(25, 150)
            ' Owner drawing makes TabControlKonfig_DrawItem paint the captions, so they run
            ' horizontally in the wide left-hand tabs.
            .DrawMode = TabDrawMode.OwnerDrawFixed
        End With
        ' Mono's TextBox shows its own ContextMenu before the ContextMenuStrip (see Textmarker_Load).
        Lagekarte_Lat_TXT.ContextMenu = Nothing
        Lagekarte_Lng_TXT.ContextMenu = Nothing
        Hydrant_position__lat_TXT.ContextMenu = Nothing
        Hydrant_position__lng_TXT.ContextMenu = Nothing

        ' Subscribing makes every later update_DB_Pfad event from Funkruf re-point con and cmd;
        ' the direct call right after sets them now, before the queries and loaders below use
        ' them.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()

        ' These three pages are taken out of TabControlKonfig before any settings are read, so
        ' they never appear in this form.
        TabControlKonfig.TabPages.Remove(ton_Alarmierung)
        TabControlKonfig.TabPages.Remove(Unwetterwarnung)
        TabControlKonfig.TabPages.Remove(Internet)
        Alarmstwstring.Visible = True
        Helfer_TSM.Visible = True
        Verbrauch_TSM.Visible = True
        StraßenverzeichnisString.Visible = True
        Funktion_TSM.Visible = True

        alarmierungsübersichtString.Visible = True
        HydrantenübersichtString.Visible = True


        ' modus stays "lesen" while all the loaders run, and it changes only in the last line of
        ' this handler.
        modus = "lesen"
        Alarmstichworte_lesen()

        ' Both password boxes get a red background and no border right after their text is loaded.
        EinsatzleitungPW_TXT.Text = XML_lesen("EinsatzleitungPW", False)
        EinsatzleitungPW_TXT.BackColor = Color.FromArgb(255, 0, 0)
        EinsatzleitungPW_TXT.BorderStyle = BorderStyle.None
        KonfigPW_TXT.Text = XML_lesen("KonfigurationPW", False)
        KonfigPW_TXT.BackColor = Color.FromArgb(255, 0, 0)
        KonfigPW_TXT.BorderStyle = BorderStyle.None

        Stadtfilter_CB.Text = XML_lesen("Stadt", False)
        ' Throughout this handler, XML_lesen is called with True where the result feeds a Checked
        ' flag or an If test, and with False where it feeds a Text property or a string
        ' comparison.
        Stadtfilter_aktiv_CB.Checked = XML_lesen("StadtaktCB", True)
        einsatzoffeninfo_CB.Checked = XML_lesen("einsatzoffeninfo", True)
        Anwender_Durchsagen_CB.Checked = XML_lesen("Durchsagen", True)
        Mailadresse_txt.Text = XML_lesen("Email", False)

        Orga_LBL.Text = "Organisation " & get_key(key.orga_typname)

        Lagekarte_TXT.Text = XML_lesen("Karte", False)
        Lagekarte_Lat_TXT.Text = XML_lesen("Kartelat", False)
        Lagekarte_Lng_TXT.Text = XML_lesen("Kartelng", False)
        Lagekarte_Kartenmaterial_CB.Text = XML_lesen("Kartenmaterial", False)

        ' A True value selects the default-printer option; any other value selects manual printer
        ' choice.
        If XML_lesen("Standarddrucker", True) Then StandarddruckerRB.Checked = True Else manuellDruckerRB.Checked = True
        ' In VB, comparing a String to Nothing with = is also true for an empty string, so a
        ' missing or blank GSG setting both show the "wählen" caption and the link collection.
        If XML_lesen("GSG", False) = Nothing Then
            Gefahrstoffdatenbank_BTN.Text = "Gefahrstoffdatenbank wählen"
            Linksammlung_Gefahrstoffdatenbank_LL.Visible = True
        Else
            Gefahrstoffdatenbank_BTN.Text = "Gefahrstoffdatenbank löschen"
            Linksammlung_Gefahrstoffdatenbank_LL.Visible = False
        End If

        Dim wert As String = XML_lesen("fahrzeugegruppieren", False)
        ' The comparison ignores case, so a stored "Ortswehr" or "ORTSWEHR" is shown as "Wehr /
        ' OV"; any other value is shown unchanged.
        If wert.ToLower = "ortswehr" Then wert = "Wehr / OV"

        Fahrzeuge_gruppieren_CB.Text = wert
        Checkliste_CB.Checked = XML_lesen("Checklist", True)
        Statusdrucken_CB.Checked = XML_lesen("Statusdruck", True)
        stärkedrucken_CB.Checked = XML_lesen("Stärkedruck", True)
        Standortdrucken_CB.Checked = XML_lesen("Standortdruck", True)
        Atemschutzdrucken_CB.Checked = XML_lesen("Atemschutzdruck", True)
        Einsatzdrucken_CB.Checked = XML_lesen("Einsatzdruck", True)
        Sonstigesdrucken_CB.Checked = XML_lesen("Infodruck", True)
        Hunde_drucken_CB.Checked = XML_lesen("Hundedruck", True)
        Taucher_drucken_CB.Checked = XML_lesen("Taucherdruck", True)
        FMS_laden("%", "%")
        FMS32ProverwendenCB.Checked = XML_lesen("FMS32", True)
        ' The setting is read twice: True checks eigenerComputer_RB and False checks fremderPC_RB.
        If XML_lesen("eigenerComp", True) = True Then eigenerComputer_RB.Checked = True
        If XML_lesen("eigenerComp", True) = False Then fremderPC_RB.Checked = True

        FMS_IP_TXT.Text = XML_lesen("ip", False)
        FMS_Port_TXT.Text = XML_lesen("Port", False)
        FMS_Status5_CB.Checked = XML_lesen("fmsstatus5", True)
        ' Closing first means Open starts from a closed connection, even if one of the earlier
        ' loader calls left it open.
        con.Close()
        con.Open()
        ' The combo box's item list is rebuilt from the distinct non-null cities in Funkruf, and
        ' the connection is closed again once the reader is done.
        cmd.CommandText = "select distinct Stadt from Funkruf WHERE Stadt IS NOT NULL"
        reader = cmd.ExecuteReader()
        Stadtfilter_CB.Items.Clear()
        Do While reader.Read = True
            Stadtfilter_CB.Items.Add(reader.Item("Stadt"))
        Loop
        reader.Close()
        con.Close()
        Schleifen_RB.Checked = True
        AAO_laden("alle")
        BerechtigungAlarm_CB.Text = XML_lesen("alarmberechtigung", False)
        Funkstille_Pfad_TXT.Text = XML_lesen("Funkstille", False)
        If XML_lesen("vorlauf", True) = True Then vorlauf_CB.Checked = True
        pausenZeit_TXT.Text = XML_lesen("pausenzeit", False)

        Straßenverzeichnis_Laden()
        Hydranten_laden()

        Backup_verwenden_CB.Checked = XML_lesen("backupverwenden", True)
        ' Backup target: computer True checks Computer_RB, and local True checks Local_RB. Only
        ' when both are False is Backup_deaktiviert_RB checked. If both are True, Local_RB is
        ' checked last.
        If XML_lesen("computer", True) = True Then Computer_RB.Checked = True
        If XML_lesen("local", True) = True Then Local_RB.Checked = True

        If XML_lesen("local", True) = False And XML_lesen("computer", True) = False Then Backup_deaktiviert_RB.Checked = True

        Computerpfad_TXT.Text = XML_lesen("computerpfad", False)

        Backup_interval_TXT.Text = XML_lesen("backupinterval", False)
        Backup_wiederherstellen_laden()

        Adminlog_laden()
        Helfer_laden()
        Menü_Verwaltung_laden()
        Funktion_laden()
        Verbrauch_laden()
        Hunde_laden()

        ' The line count and the log text come from two separate calls, Zeilenzählen and loglesen.
        LogZeilenLBL.Text = "Das Logfile enthält " & Zeilenzählen() & " Zeilen"
        Fehler_Logfile_RTB.Text = loglesen()

        ' An empty setting leaves Benutersystem_CB with whatever text it already has.
        If XML_lesen("benutzersystem", False) <> "" Then Benutersystem_CB.Text = XML_lesen("benutzersystem", False).ToString
        IP_TXT.Text = XML_lesen("ip-adresse", False)
        ' True checks Anwender_RB, and anything else checks Server_RB, so one of the two is always
        ' checked.
        If XML_lesen("client", True) = True Then Anwender_RB.Checked = True Else Server_RB.Checked = True
        Mehrbenutzer_Pfad_DB_RTB.Text = XML_lesen("pfadmb", False)
        Einzelbenutzer_Pfad_DB_RTB.Text = XML_lesen("pfadeb", False)

        Manv_laden()
        Statusfarben_laden()
        Besatzungen_laden()
        Arbeitsdiagnosen_laden()
        ' Netzwerk.internet is called once for each panel. Without a connection, the contact panel
        ' is hidden and the feedback panel is disabled, and neither loader runs.
        If Netzwerk.internet(True) Then
            Kontaktperson_laden()
            Ansprechpartner_PNL.Visible = True
        Else
            Ansprechpartner_PNL.Visible = False
        End If
        If Netzwerk.internet(True) Then
            Nutzermeinung_laden()
            Nutzermeinung_PNL.Enabled = True
        Else
            Nutzermeinung_PNL.Enabled = False
        End If
        Alarmweg_laden()
        Alarmadressen_Laden()

        ' Same key as BerechtigungAlarm_CB above, so both combo boxes start with the same text.
        Alarmberechtigung_CB.Text = XML_lesen("alarmberechtigung", False)

        Alarmadressen_Einsatzleitung_CB.Checked = XML_lesen("ELAlarmadressen", True)
        Alarmadressen_Einsatzleitung_CB.Checked = XML_lesen("ELAlarmadressen", True)

        Alarmadressen_AlarmUebernahme_CB.Checked = XML_lesen("AlarmUebernahme", True)
        ' The trigger status label starts empty every time the form loads.
        Alarmadresse_Ausloesen_LBL.Text = ""

        Abfrage_Vereinsmitgliedschaft()
        Version_LBL.Text = "Version " + String.Format(My.Application.Info.Version.ToString)
        lizenz_LBL.Text = get_key(key.ID)
        ProgrammCheck()
        drucker_einlesen()
        ' The tactical symbols are expected in a "zeichen" folder under the startup path. If it is
        ' missing, the user is told once, Lagekarte_lesen is skipped and the Lagekarte tab is
        ' removed.
        If IO.Directory.Exists(Application.StartupPath & "\zeichen") Then
            Lagekarte_lesen()
        Else
            MessageBox.Show("Ordner ""Zeichen"" nicht vorhanden!" & vbNewLine & "Dadurch ist der Reiter ""Lagekarte"" nicht Verfügbar." & vbNewLine & "Die ""Taktischen Zeichen"" können unter ""Downloads"" heruntergeladen werden. ", "Ordner nicht vorhanden", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            TabControlKonfig.TabPages.Remove(Lagekarte)
        End If

        modus = "read"
    End Sub

    ''' <summary>
    ''' Runs for each tab, because Load set DrawMode to OwnerDrawFixed. The background fills
    ''' e.Bounds, but the caption is centred in GetTabRect for the same index.
    ''' </summary>
    Private Sub TabControlKonfig_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControlKonfig.DrawItem
        Dim g As Graphics = e.Graphics
        Dim sb As Brush
        Dim sf As StringFormat
        Dim ft As Font
        Dim tp As TabPage = TabControlKonfig.TabPages(e.Index)
        Dim rec As Rectangle = TabControlKonfig.GetTabRect(e.Index)
        ' The selected tab gets a gray fill with red text. The others get the default background
        ' with the item's ForeColor.
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            sb = New SolidBrush(Color.Red)
            g.FillRectangle(Brushes.Gray, e.Bounds)
        Else
            sb = New SolidBrush(e.ForeColor)
            e.DrawBackground()
        End If


        ' The brush, font and format are created on every paint and disposed at the end, so no
        ' drawing objects outlive a single call.
        ft = New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Pixel)
        sf = New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        Using sfKopie As New StringFormat(sf)
            g.DrawString(tp.Text, ft, sb, rec, sfKopie)
        End Using
        sb.Dispose()
        ft.Dispose()
        sf.Dispose()
    End Sub

    ''' <summary>
    ''' Copies Funkruf.con_text into the shared connection and binds the shared command to it. It is
    ''' called at load and on every update_DB_Pfad event, so the queries always use Funkruf's
    ''' current path.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub



End Class
