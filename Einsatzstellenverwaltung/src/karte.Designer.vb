Partial Class karte
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents chkObjekte As System.Windows.Forms.CheckBox
    Friend WithEvents Einsatzübersicht_BTN As Windows.Forms.Button
    Friend WithEvents chkHydranten As System.Windows.Forms.CheckBox
    Friend WithEvents TP_Funktionen As System.Windows.Forms.TabPage
    Friend WithEvents Zoom_TB As System.Windows.Forms.TrackBar
    Friend WithEvents chkEinsätze As System.Windows.Forms.CheckBox
    Friend WithEvents btn_home As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboCacheMode As System.Windows.Forms.ComboBox
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnPrefetch As System.Windows.Forms.Button
    Friend WithEvents lblOrt As System.Windows.Forms.Label
    Friend WithEvents txtOrt As System.Windows.Forms.TextBox
    Friend WithEvents lblStraße As System.Windows.Forms.Label
    Friend WithEvents Bildspeichern_BTN As System.Windows.Forms.Button
    Friend WithEvents txtStraße As System.Windows.Forms.TextBox
    Friend WithEvents btnGeheZu As System.Windows.Forms.Button
    Friend WithEvents btnKarteNeuLaden As System.Windows.Forms.Button
    Friend WithEvents btnLeeren As System.Windows.Forms.Button
    Friend WithEvents tabKarte As System.Windows.Forms.TabControl
    Friend WithEvents ListSonstige As System.Windows.Forms.ImageList
    Friend WithEvents btnKartenZeichen As System.Windows.Forms.Button
    Friend WithEvents stPos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents stZeit As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stZoom As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dlgImport As System.Windows.Forms.OpenFileDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents dlgExport As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Koordinate_BTN As System.Windows.Forms.CheckBox
    Friend WithEvents TP_Koordinaten As System.Windows.Forms.TabPage
    Friend WithEvents txt_MGRS_Zone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnUTM2GPS As System.Windows.Forms.Button
    Friend WithEvents lblZone As System.Windows.Forms.Label
    Friend WithEvents lblNordwert As System.Windows.Forms.Label
    Friend WithEvents txt_MGRS_Nordwert As System.Windows.Forms.TextBox
    Friend WithEvents lblOstwert As System.Windows.Forms.Label
    Friend WithEvents txt_MGRS_Ostwert As System.Windows.Forms.TextBox
    Friend WithEvents TP_Takt_Zeichen As System.Windows.Forms.TabPage
    Friend WithEvents TV_Takt_Zeichen As System.Windows.Forms.TreeView
    Friend WithEvents LV_Takt_Zeichen As System.Windows.Forms.ListView
    Friend WithEvents Filter_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Ort_Straße_PNL As System.Windows.Forms.Panel
    Friend WithEvents Ort_Straße_Info_LBL As System.Windows.Forms.Label
    Friend WithEvents Cache_info_LBL As System.Windows.Forms.Label
    Friend WithEvents aktualisieren_BTN As Windows.Forms.ToolStripDropDownButton
    Friend WithEvents chk_Marker As CheckBox
    Friend WithEvents BTN_Marker As Button
    Friend WithEvents Timer_FzgVorauswahl As Timer
    Friend WithEvents ListFzgVorauswahl_4 As ImageList
    Friend WithEvents LIstFzgVorauswahl_3 As ImageList
    Friend WithEvents Lagekarte_map As Karten.Map

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_FzgVorauswahl = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ListSonstige = New System.Windows.Forms.ImageList(Me.components)
        Me.ListFzgVorauswahl_4 = New System.Windows.Forms.ImageList(Me.components)
        Me.LIstFzgVorauswahl_3 = New System.Windows.Forms.ImageList(Me.components)
        Me.dlgImport = New System.Windows.Forms.OpenFileDialog()
        Me.dlgExport = New System.Windows.Forms.SaveFileDialog()
        Me.GPS_Tracker_OFD = New System.Windows.Forms.OpenFileDialog()
        Me.CMS_Marker = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeheZuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerschiebenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TaktischeZeichenAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObjektÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchadenskontoÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinsatzÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaktischesZeichenUmbenennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaktischesZeichenLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lagekarte_map = New Karten.Map()
        Me.FzgVorauswahl_PNL = New System.Windows.Forms.Panel()
        Me.FzgVorauswahl_Hilfs_PNL = New System.Windows.Forms.Panel()
        Me.Hintergrunds_PNL = New System.Windows.Forms.Panel()
        Me.MENU_Ein_Aus_PNL = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.aktualisieren_BTN = New System.Windows.Forms.ToolStripDropDownButton()
        Me.stZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stZoom = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stPos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LV_FzgVorauswahl_Status3 = New System.Windows.Forms.ListView()
        Me.LV_FzgVorauswahl_Status4 = New System.Windows.Forms.ListView()
        Me.Split_Hilfs_PNL = New System.Windows.Forms.SplitContainer()
        Me.labStatus_3 = New System.Windows.Forms.Label()
        Me.labStatus_4 = New System.Windows.Forms.Label()
        Me.Funktion_BTN = New System.Windows.Forms.RadioButton()
        Me.Ansicht_BTN = New System.Windows.Forms.RadioButton()
        Me.Zeichen_BTN = New System.Windows.Forms.RadioButton()
        Me.Koordinaten_BTN = New System.Windows.Forms.RadioButton()
        Me.Schadenskonten_BTN = New System.Windows.Forms.RadioButton()
        Me.Werkzeuge_BTN = New System.Windows.Forms.RadioButton()
        Me.tabKarte = New System.Windows.Forms.TabControl()
        Me.TP_Funktionen = New System.Windows.Forms.TabPage()
        Me.btn_home = New System.Windows.Forms.Button()
        Me.btnKarteNeuLaden = New System.Windows.Forms.Button()
        Me.btnLeeren = New System.Windows.Forms.Button()
        Me.Bildspeichern_BTN = New System.Windows.Forms.Button()
        Me.Einsatzübersicht_BTN = New System.Windows.Forms.Button()
        Me.btnKartenZeichen = New System.Windows.Forms.Button()
        Me.BTN_Marker = New System.Windows.Forms.Button()
        Me.Koordinate_BTN = New System.Windows.Forms.CheckBox()
        Me.Ort_Straße_PNL = New System.Windows.Forms.Panel()
        Me.lblStraße = New System.Windows.Forms.Label()
        Me.txtStraße = New System.Windows.Forms.TextBox()
        Me.lblOrt = New System.Windows.Forms.Label()
        Me.txtOrt = New System.Windows.Forms.TextBox()
        Me.btnGeheZu = New System.Windows.Forms.Button()
        Me.Ort_Straße_Info_LBL = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboCacheMode = New System.Windows.Forms.ComboBox()
        Me.btnPrefetch = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.Cache_info_LBL = New System.Windows.Forms.Label()
        Me.TP_Ansicht = New System.Windows.Forms.TabPage()
        Me.Anzeige_GB = New System.Windows.Forms.GroupBox()
        Me.chkEinsätze = New System.Windows.Forms.CheckBox()
        Me.chkObjekte = New System.Windows.Forms.CheckBox()
        Me.chkHydranten = New System.Windows.Forms.CheckBox()
        Me.chkSchadenskonten = New System.Windows.Forms.CheckBox()
        Me.chk_Marker = New System.Windows.Forms.CheckBox()
        Me.chk_Linien = New System.Windows.Forms.CheckBox()
        Me.CBX_Gitter = New System.Windows.Forms.CheckBox()
        Me.gbMapStyle = New System.Windows.Forms.GroupBox()
        Me.cboMapStyle = New System.Windows.Forms.ComboBox()
        Me.GB_Zoom_Einstellungen = New System.Windows.Forms.GroupBox()
        Me.CBX_Objekte_ausblenden = New System.Windows.Forms.CheckBox()
        Me.NUPDOWN_Zoom_Grenze = New System.Windows.Forms.NumericUpDown()
        Me.Zoom_TB = New System.Windows.Forms.TrackBar()
        Me.TP_Takt_Zeichen = New System.Windows.Forms.TabPage()
        Me.TV_Takt_Zeichen = New System.Windows.Forms.TreeView()
        Me.Filter_CB = New System.Windows.Forms.ComboBox()
        Me.LV_Takt_Zeichen = New System.Windows.Forms.ListView()
        Me.TP_Koordinaten = New System.Windows.Forms.TabPage()
        Me.CB_Koordinaten = New System.Windows.Forms.ComboBox()
        Me.PNL_GEO_DDD = New System.Windows.Forms.Panel()
        Me.UPDOWN_DDD_NS = New System.Windows.Forms.DomainUpDown()
        Me.MTB_DDD_DN = New System.Windows.Forms.MaskedTextBox()
        Me.UPDOWN_DDD_EW = New System.Windows.Forms.DomainUpDown()
        Me.MTB_DDD_DE = New System.Windows.Forms.MaskedTextBox()
        Me.PNL_GEO_DMM = New System.Windows.Forms.Panel()
        Me.UPDOWN_DMM_NS = New System.Windows.Forms.DomainUpDown()
        Me.MTB_DMM_DN = New System.Windows.Forms.MaskedTextBox()
        Me.MTB_DMM_MN = New System.Windows.Forms.MaskedTextBox()
        Me.UPDOWN_DMM_EW = New System.Windows.Forms.DomainUpDown()
        Me.MTB_DMM_DE = New System.Windows.Forms.MaskedTextBox()
        Me.MTB_DMM_ME = New System.Windows.Forms.MaskedTextBox()
        Me.PNL_GEO_DMS = New System.Windows.Forms.Panel()
        Me.UPDOWN_DMS_NS = New System.Windows.Forms.DomainUpDown()
        Me.MTB_DMS_DN = New System.Windows.Forms.MaskedTextBox()
        Me.MTB_DMS_MN = New System.Windows.Forms.MaskedTextBox()
        Me.MTB_DMS_SN = New System.Windows.Forms.MaskedTextBox()
        Me.UPDOWN_DMS_EW = New System.Windows.Forms.DomainUpDown()
        Me.MTB_DMS_DE = New System.Windows.Forms.MaskedTextBox()
        Me.MTB_DMS_ME = New System.Windows.Forms.MaskedTextBox()
        Me.MTB_DMS_SE = New System.Windows.Forms.MaskedTextBox()
        Me.PNL_GEO_UTM = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.MTB_UTM_ZONE = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.MTB_UTM_EAST = New System.Windows.Forms.MaskedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.MTB_UTM_NORTH = New System.Windows.Forms.MaskedTextBox()
        Me.PNL_GEO_MGRS = New System.Windows.Forms.Panel()
        Me.lblZone = New System.Windows.Forms.Label()
        Me.txt_MGRS_Zone = New System.Windows.Forms.MaskedTextBox()
        Me.lblOstwert = New System.Windows.Forms.Label()
        Me.txt_MGRS_Ostwert = New System.Windows.Forms.TextBox()
        Me.lblNordwert = New System.Windows.Forms.Label()
        Me.txt_MGRS_Nordwert = New System.Windows.Forms.TextBox()
        Me.btnUTM2GPS = New System.Windows.Forms.Button()
        Me.TP_Schadenskonten = New System.Windows.Forms.TabPage()
        Me.Schadenskonto_DGV = New System.Windows.Forms.DataGridView()
        Me.Schadenskonto_ENR_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TP_Werkzeuge = New System.Windows.Forms.TabPage()
        Me.Abstand_GB = New System.Windows.Forms.GroupBox()
        Me.BTN_Abstand_Punkt_setzen = New System.Windows.Forms.CheckBox()
        Me.BTN_Abstand_Löschen = New System.Windows.Forms.Button()
        Me.LB_Abstand = New System.Windows.Forms.ListBox()
        Me.LBL_Abstand_Abstand = New System.Windows.Forms.Label()
        Me.LBL_Abstand_Abstand_TXT = New System.Windows.Forms.Label()
        Me.GB_Polygon = New System.Windows.Forms.GroupBox()
        Me.BTN_Polygon_Punkt_setzen = New System.Windows.Forms.CheckBox()
        Me.BTN_Polygon_Löschen = New System.Windows.Forms.Button()
        Me.LV_Polygon = New System.Windows.Forms.ListView()
        Me.GB_Kreis = New System.Windows.Forms.GroupBox()
        Me.BTN_Radius = New System.Windows.Forms.CheckBox()
        Me.BTN_Kreis_Löschen = New System.Windows.Forms.Button()
        Me.LV_Kreis = New System.Windows.Forms.ListView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BTN_Linie = New System.Windows.Forms.CheckBox()
        Me.Linie_löschen_BTN = New System.Windows.Forms.Button()
        Me.LV_Linie = New System.Windows.Forms.ListView()
        Me.GPS_Tracker_GB = New System.Windows.Forms.GroupBox()
        Me.GPS_Tracker_CB = New System.Windows.Forms.ComboBox()
        Me.GPS_Tracker_Datei_wählen_BTN = New System.Windows.Forms.Button()
        Me.GPS_tracker_löschen_BTN = New System.Windows.Forms.Button()
        Me.GPS_Tracker_LV = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.CMS_Marker.SuspendLayout()
        Me.FzgVorauswahl_PNL.SuspendLayout()
        Me.FzgVorauswahl_Hilfs_PNL.SuspendLayout()
        Me.Hintergrunds_PNL.SuspendLayout()
        Me.MENU_Ein_Aus_PNL.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.tabKarte.SuspendLayout()
        Me.TP_Funktionen.SuspendLayout()
        Me.Ort_Straße_PNL.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TP_Ansicht.SuspendLayout()
        Me.Anzeige_GB.SuspendLayout()
        Me.gbMapStyle.SuspendLayout()
        Me.GB_Zoom_Einstellungen.SuspendLayout()
        Me.TP_Takt_Zeichen.SuspendLayout()
        Me.TP_Koordinaten.SuspendLayout()
        Me.PNL_GEO_DDD.SuspendLayout()
        Me.PNL_GEO_DMM.SuspendLayout()
        Me.PNL_GEO_DMS.SuspendLayout()
        Me.PNL_GEO_UTM.SuspendLayout()
        Me.PNL_GEO_MGRS.SuspendLayout()
        Me.TP_Schadenskonten.SuspendLayout()
        Me.TP_Werkzeuge.SuspendLayout()
        Me.Abstand_GB.SuspendLayout()
        Me.GB_Polygon.SuspendLayout()
        Me.GB_Kreis.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GPS_Tracker_GB.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Timer_FzgVorauswahl
        '
        '
        'ToolTip
        '
        '
        'ListSonstige
        '
        Me.ListSonstige.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ListSonstige.ImageSize = New System.Drawing.Size(48, 48)
        Me.ListSonstige.TransparentColor = System.Drawing.Color.Transparent
        '
        'ListFzgVorauswahl_4
        '
        Me.ListFzgVorauswahl_4.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ListFzgVorauswahl_4.ImageSize = New System.Drawing.Size(48, 48)
        Me.ListFzgVorauswahl_4.TransparentColor = System.Drawing.Color.Transparent
        '
        'LIstFzgVorauswahl_3
        '
        Me.LIstFzgVorauswahl_3.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.LIstFzgVorauswahl_3.ImageSize = New System.Drawing.Size(48, 48)
        Me.LIstFzgVorauswahl_3.TransparentColor = System.Drawing.Color.Transparent
        '
        'dlgImport
        '
        '
        'dlgExport
        '
        '
        'GPS_Tracker_OFD
        '
        '
        'CMS_Marker
        '
        Me.CMS_Marker.Name = "CMS_Marker"
        Me.CMS_Marker.Size = New System.Drawing.Size(240, 208)
        Me.CMS_Marker.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem, Me.GeheZuToolStripMenuItem, Me.VerschiebenToolStripMenuItem, Me.ToolStripSeparator1, Me.TaktischeZeichenAnzeigenToolStripMenuItem, Me.ObjektÖffnenToolStripMenuItem, Me.SchadenskontoÖffnenToolStripMenuItem, Me.EinsatzÖffnenToolStripMenuItem, Me.TaktischesZeichenUmbenennenToolStripMenuItem, Me.TaktischesZeichenLöschenToolStripMenuItem})
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Text = "Info"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        '
        'GeheZuToolStripMenuItem
        '
        Me.GeheZuToolStripMenuItem.Name = "GeheZuToolStripMenuItem"
        Me.GeheZuToolStripMenuItem.Text = "Gehe zu"
        Me.GeheZuToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        '
        'VerschiebenToolStripMenuItem
        '
        Me.VerschiebenToolStripMenuItem.Name = "VerschiebenToolStripMenuItem"
        Me.VerschiebenToolStripMenuItem.Text = "Verschieben"
        Me.VerschiebenToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'TaktischeZeichenAnzeigenToolStripMenuItem
        '
        Me.TaktischeZeichenAnzeigenToolStripMenuItem.Name = "TaktischeZeichenAnzeigenToolStripMenuItem"
        Me.TaktischeZeichenAnzeigenToolStripMenuItem.Text = "Taktische Zeichen anzeigen"
        Me.TaktischeZeichenAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        '
        'ObjektÖffnenToolStripMenuItem
        '
        Me.ObjektÖffnenToolStripMenuItem.Name = "ObjektÖffnenToolStripMenuItem"
        Me.ObjektÖffnenToolStripMenuItem.Text = "Objekt öffnen"
        Me.ObjektÖffnenToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        '
        'SchadenskontoÖffnenToolStripMenuItem
        '
        Me.SchadenskontoÖffnenToolStripMenuItem.Name = "SchadenskontoÖffnenToolStripMenuItem"
        Me.SchadenskontoÖffnenToolStripMenuItem.Text = "Schadenskonto öffnen"
        Me.SchadenskontoÖffnenToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        '
        'EinsatzÖffnenToolStripMenuItem
        '
        Me.EinsatzÖffnenToolStripMenuItem.Name = "EinsatzÖffnenToolStripMenuItem"
        Me.EinsatzÖffnenToolStripMenuItem.Text = "Einsatz öffnen"
        Me.EinsatzÖffnenToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        '
        'TaktischesZeichenUmbenennenToolStripMenuItem
        '
        Me.TaktischesZeichenUmbenennenToolStripMenuItem.Name = "TaktischesZeichenUmbenennenToolStripMenuItem"
        Me.TaktischesZeichenUmbenennenToolStripMenuItem.Text = "Taktisches Zeichen umbenennen"
        Me.TaktischesZeichenUmbenennenToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        '
        'TaktischesZeichenLöschenToolStripMenuItem
        '
        Me.TaktischesZeichenLöschenToolStripMenuItem.Name = "TaktischesZeichenLöschenToolStripMenuItem"
        Me.TaktischesZeichenLöschenToolStripMenuItem.Text = "Taktisches Zeichen löschen"
        Me.TaktischesZeichenLöschenToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        '
        'Lagekarte_map
        '
        Me.Lagekarte_map.Name = "Lagekarte_map"
        Me.Lagekarte_map.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lagekarte_map.Location = New System.Drawing.Point(332, 0)
        Me.Lagekarte_map.Size = New System.Drawing.Size(868, 636)
        Me.Lagekarte_map.TabIndex = 0
        '
        'FzgVorauswahl_PNL
        '
        Me.FzgVorauswahl_PNL.Name = "FzgVorauswahl_PNL"
        Me.FzgVorauswahl_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FzgVorauswahl_PNL.Location = New System.Drawing.Point(332, 636)
        Me.FzgVorauswahl_PNL.Size = New System.Drawing.Size(868, 120)
        Me.FzgVorauswahl_PNL.TabIndex = 1
        Me.FzgVorauswahl_PNL.Controls.Add(Me.SplitContainer1)
        '
        'FzgVorauswahl_Hilfs_PNL
        '
        Me.FzgVorauswahl_Hilfs_PNL.Name = "FzgVorauswahl_Hilfs_PNL"
        Me.FzgVorauswahl_Hilfs_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FzgVorauswahl_Hilfs_PNL.Location = New System.Drawing.Point(332, 756)
        Me.FzgVorauswahl_Hilfs_PNL.Size = New System.Drawing.Size(868, 22)
        Me.FzgVorauswahl_Hilfs_PNL.TabIndex = 2
        Me.FzgVorauswahl_Hilfs_PNL.Controls.Add(Me.Split_Hilfs_PNL)
        '
        'Hintergrunds_PNL
        '
        Me.Hintergrunds_PNL.Name = "Hintergrunds_PNL"
        Me.Hintergrunds_PNL.Dock = System.Windows.Forms.DockStyle.Left
        Me.Hintergrunds_PNL.Location = New System.Drawing.Point(12, 0)
        Me.Hintergrunds_PNL.Size = New System.Drawing.Size(320, 778)
        Me.Hintergrunds_PNL.TabIndex = 3
        Me.Hintergrunds_PNL.Controls.Add(Me.Funktion_BTN)
        Me.Hintergrunds_PNL.Controls.Add(Me.Ansicht_BTN)
        Me.Hintergrunds_PNL.Controls.Add(Me.Zeichen_BTN)
        Me.Hintergrunds_PNL.Controls.Add(Me.Koordinaten_BTN)
        Me.Hintergrunds_PNL.Controls.Add(Me.Schadenskonten_BTN)
        Me.Hintergrunds_PNL.Controls.Add(Me.Werkzeuge_BTN)
        Me.Hintergrunds_PNL.Controls.Add(Me.tabKarte)
        '
        'MENU_Ein_Aus_PNL
        '
        Me.MENU_Ein_Aus_PNL.Name = "MENU_Ein_Aus_PNL"
        Me.MENU_Ein_Aus_PNL.BackColor = System.Drawing.Color.SteelBlue
        Me.MENU_Ein_Aus_PNL.Cursor = System.Windows.Forms.Cursors.PanWest
        Me.MENU_Ein_Aus_PNL.Dock = System.Windows.Forms.DockStyle.Left
        Me.MENU_Ein_Aus_PNL.Location = New System.Drawing.Point(0, 0)
        Me.MENU_Ein_Aus_PNL.Size = New System.Drawing.Size(12, 778)
        Me.MENU_Ein_Aus_PNL.TabIndex = 4
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 778)
        Me.StatusStrip1.Size = New System.Drawing.Size(1200, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.aktualisieren_BTN, Me.stZeit, Me.stZoom, Me.stPos})
        '
        'aktualisieren_BTN
        '
        Me.aktualisieren_BTN.Name = "aktualisieren_BTN"
        Me.aktualisieren_BTN.Text = "Lagekarte an alle senden"
        Me.aktualisieren_BTN.ShowDropDownArrow = False
        Me.aktualisieren_BTN.Size = New System.Drawing.Size(150, 20)
        '
        'stZeit
        '
        Me.stZeit.Name = "stZeit"
        Me.stZeit.Text = ""
        Me.stZeit.Size = New System.Drawing.Size(0, 17)
        '
        'stZoom
        '
        Me.stZoom.Name = "stZoom"
        Me.stZoom.Text = "Zoom:"
        Me.stZoom.Size = New System.Drawing.Size(45, 17)
        '
        'stPos
        '
        Me.stPos.Name = "stPos"
        Me.stPos.Text = ""
        Me.stPos.Size = New System.Drawing.Size(0, 17)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Size = New System.Drawing.Size(868, 120)
        Me.SplitContainer1.SplitterDistance = 434
        Me.SplitContainer1.TabIndex = 0
        Me.SplitContainer1.Panel1.Controls.Add(Me.LV_FzgVorauswahl_Status3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LV_FzgVorauswahl_Status4)
        '
        'LV_FzgVorauswahl_Status3
        '
        Me.LV_FzgVorauswahl_Status3.Name = "LV_FzgVorauswahl_Status3"
        Me.LV_FzgVorauswahl_Status3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV_FzgVorauswahl_Status3.LargeImageList = Me.LIstFzgVorauswahl_3
        Me.LV_FzgVorauswahl_Status3.Location = New System.Drawing.Point(0, 0)
        Me.LV_FzgVorauswahl_Status3.Size = New System.Drawing.Size(434, 120)
        Me.LV_FzgVorauswahl_Status3.TabIndex = 0
        Me.LV_FzgVorauswahl_Status3.HideSelection = False
        Me.LV_FzgVorauswahl_Status3.MultiSelect = False
        Me.LV_FzgVorauswahl_Status3.UseCompatibleStateImageBehavior = False
        Me.LV_FzgVorauswahl_Status3.View = System.Windows.Forms.View.LargeIcon
        '
        'LV_FzgVorauswahl_Status4
        '
        Me.LV_FzgVorauswahl_Status4.Name = "LV_FzgVorauswahl_Status4"
        Me.LV_FzgVorauswahl_Status4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV_FzgVorauswahl_Status4.LargeImageList = Me.ListFzgVorauswahl_4
        Me.LV_FzgVorauswahl_Status4.Location = New System.Drawing.Point(0, 0)
        Me.LV_FzgVorauswahl_Status4.Size = New System.Drawing.Size(430, 120)
        Me.LV_FzgVorauswahl_Status4.TabIndex = 0
        Me.LV_FzgVorauswahl_Status4.HideSelection = False
        Me.LV_FzgVorauswahl_Status4.MultiSelect = False
        Me.LV_FzgVorauswahl_Status4.UseCompatibleStateImageBehavior = False
        Me.LV_FzgVorauswahl_Status4.View = System.Windows.Forms.View.LargeIcon
        '
        'Split_Hilfs_PNL
        '
        Me.Split_Hilfs_PNL.Name = "Split_Hilfs_PNL"
        Me.Split_Hilfs_PNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Split_Hilfs_PNL.Location = New System.Drawing.Point(0, 0)
        Me.Split_Hilfs_PNL.Size = New System.Drawing.Size(868, 22)
        Me.Split_Hilfs_PNL.SplitterDistance = 434
        Me.Split_Hilfs_PNL.TabIndex = 0
        Me.Split_Hilfs_PNL.Panel1.Controls.Add(Me.labStatus_3)
        Me.Split_Hilfs_PNL.Panel2.Controls.Add(Me.labStatus_4)
        '
        'labStatus_3
        '
        Me.labStatus_3.Name = "labStatus_3"
        Me.labStatus_3.Text = "Status 3 ohne Zeichen"
        Me.labStatus_3.Cursor = System.Windows.Forms.Cursors.PanNorth
        Me.labStatus_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labStatus_3.Location = New System.Drawing.Point(0, 0)
        Me.labStatus_3.Size = New System.Drawing.Size(434, 22)
        Me.labStatus_3.TabIndex = 0
        Me.labStatus_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labStatus_3.Visible = False
        '
        'labStatus_4
        '
        Me.labStatus_4.Name = "labStatus_4"
        Me.labStatus_4.Text = "Status 4 ohne Zeichen"
        Me.labStatus_4.Cursor = System.Windows.Forms.Cursors.PanNorth
        Me.labStatus_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labStatus_4.Location = New System.Drawing.Point(0, 0)
        Me.labStatus_4.Size = New System.Drawing.Size(430, 22)
        Me.labStatus_4.TabIndex = 0
        Me.labStatus_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labStatus_4.Visible = False
        '
        'Funktion_BTN
        '
        Me.Funktion_BTN.Location = New System.Drawing.Point(4, 4)
        Me.Funktion_BTN.Name = "Funktion_BTN"
        Me.Funktion_BTN.Size = New System.Drawing.Size(100, 26)
        Me.Funktion_BTN.TabIndex = 0
        Me.Funktion_BTN.Text = "Funktionen"
        Me.Funktion_BTN.Appearance = System.Windows.Forms.Appearance.Button
        Me.Funktion_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Ansicht_BTN
        '
        Me.Ansicht_BTN.Location = New System.Drawing.Point(108, 4)
        Me.Ansicht_BTN.Name = "Ansicht_BTN"
        Me.Ansicht_BTN.Size = New System.Drawing.Size(100, 26)
        Me.Ansicht_BTN.TabIndex = 1
        Me.Ansicht_BTN.Text = "Ansicht"
        Me.Ansicht_BTN.Appearance = System.Windows.Forms.Appearance.Button
        Me.Ansicht_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Zeichen_BTN
        '
        Me.Zeichen_BTN.Location = New System.Drawing.Point(212, 4)
        Me.Zeichen_BTN.Name = "Zeichen_BTN"
        Me.Zeichen_BTN.Size = New System.Drawing.Size(100, 26)
        Me.Zeichen_BTN.TabIndex = 2
        Me.Zeichen_BTN.Text = "Zeichen"
        Me.Zeichen_BTN.Appearance = System.Windows.Forms.Appearance.Button
        Me.Zeichen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Koordinaten_BTN
        '
        Me.Koordinaten_BTN.Location = New System.Drawing.Point(4, 32)
        Me.Koordinaten_BTN.Name = "Koordinaten_BTN"
        Me.Koordinaten_BTN.Size = New System.Drawing.Size(100, 26)
        Me.Koordinaten_BTN.TabIndex = 3
        Me.Koordinaten_BTN.Text = "Koordinaten"
        Me.Koordinaten_BTN.Appearance = System.Windows.Forms.Appearance.Button
        Me.Koordinaten_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Schadenskonten_BTN
        '
        Me.Schadenskonten_BTN.Location = New System.Drawing.Point(108, 32)
        Me.Schadenskonten_BTN.Name = "Schadenskonten_BTN"
        Me.Schadenskonten_BTN.Size = New System.Drawing.Size(100, 26)
        Me.Schadenskonten_BTN.TabIndex = 4
        Me.Schadenskonten_BTN.Text = "Schadenskonten"
        Me.Schadenskonten_BTN.Appearance = System.Windows.Forms.Appearance.Button
        Me.Schadenskonten_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Werkzeuge_BTN
        '
        Me.Werkzeuge_BTN.Location = New System.Drawing.Point(212, 32)
        Me.Werkzeuge_BTN.Name = "Werkzeuge_BTN"
        Me.Werkzeuge_BTN.Size = New System.Drawing.Size(100, 26)
        Me.Werkzeuge_BTN.TabIndex = 5
        Me.Werkzeuge_BTN.Text = "Werkzeuge"
        Me.Werkzeuge_BTN.Appearance = System.Windows.Forms.Appearance.Button
        Me.Werkzeuge_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabKarte
        '
        Me.tabKarte.Location = New System.Drawing.Point(4, 62)
        Me.tabKarte.Name = "tabKarte"
        Me.tabKarte.Size = New System.Drawing.Size(312, 712)
        Me.tabKarte.TabIndex = 6
        Me.tabKarte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabKarte.TabPages.Add(Me.TP_Funktionen)
        Me.tabKarte.TabPages.Add(Me.TP_Ansicht)
        Me.tabKarte.TabPages.Add(Me.TP_Takt_Zeichen)
        Me.tabKarte.TabPages.Add(Me.TP_Koordinaten)
        Me.tabKarte.TabPages.Add(Me.TP_Schadenskonten)
        Me.tabKarte.TabPages.Add(Me.TP_Werkzeuge)
        '
        'TP_Funktionen
        '
        Me.TP_Funktionen.Name = "TP_Funktionen"
        Me.TP_Funktionen.Text = "Funktionen"
        Me.TP_Funktionen.Location = New System.Drawing.Point(4, 22)
        Me.TP_Funktionen.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Funktionen.Size = New System.Drawing.Size(304, 686)
        Me.TP_Funktionen.UseVisualStyleBackColor = True
        Me.TP_Funktionen.Controls.Add(Me.btn_home)
        Me.TP_Funktionen.Controls.Add(Me.btnKarteNeuLaden)
        Me.TP_Funktionen.Controls.Add(Me.btnLeeren)
        Me.TP_Funktionen.Controls.Add(Me.Bildspeichern_BTN)
        Me.TP_Funktionen.Controls.Add(Me.Einsatzübersicht_BTN)
        Me.TP_Funktionen.Controls.Add(Me.btnKartenZeichen)
        Me.TP_Funktionen.Controls.Add(Me.BTN_Marker)
        Me.TP_Funktionen.Controls.Add(Me.Koordinate_BTN)
        Me.TP_Funktionen.Controls.Add(Me.Ort_Straße_PNL)
        Me.TP_Funktionen.Controls.Add(Me.Ort_Straße_Info_LBL)
        Me.TP_Funktionen.Controls.Add(Me.GroupBox1)
        '
        'btn_home
        '
        Me.btn_home.Location = New System.Drawing.Point(4, 6)
        Me.btn_home.Name = "btn_home"
        Me.btn_home.Size = New System.Drawing.Size(96, 26)
        Me.btn_home.TabIndex = 0
        Me.btn_home.Text = "Home"
        Me.btn_home.UseVisualStyleBackColor = True
        '
        'btnKarteNeuLaden
        '
        Me.btnKarteNeuLaden.Location = New System.Drawing.Point(104, 6)
        Me.btnKarteNeuLaden.Name = "btnKarteNeuLaden"
        Me.btnKarteNeuLaden.Size = New System.Drawing.Size(96, 26)
        Me.btnKarteNeuLaden.TabIndex = 1
        Me.btnKarteNeuLaden.Text = "Neu laden"
        Me.btnKarteNeuLaden.UseVisualStyleBackColor = True
        '
        'btnLeeren
        '
        Me.btnLeeren.Location = New System.Drawing.Point(204, 6)
        Me.btnLeeren.Name = "btnLeeren"
        Me.btnLeeren.Size = New System.Drawing.Size(96, 26)
        Me.btnLeeren.TabIndex = 2
        Me.btnLeeren.Text = "Leeren"
        Me.btnLeeren.UseVisualStyleBackColor = True
        '
        'Bildspeichern_BTN
        '
        Me.Bildspeichern_BTN.Location = New System.Drawing.Point(4, 36)
        Me.Bildspeichern_BTN.Name = "Bildspeichern_BTN"
        Me.Bildspeichern_BTN.Size = New System.Drawing.Size(96, 26)
        Me.Bildspeichern_BTN.TabIndex = 3
        Me.Bildspeichern_BTN.Text = "Bild speichern"
        Me.Bildspeichern_BTN.UseVisualStyleBackColor = True
        '
        'Einsatzübersicht_BTN
        '
        Me.Einsatzübersicht_BTN.Location = New System.Drawing.Point(104, 36)
        Me.Einsatzübersicht_BTN.Name = "Einsatzübersicht_BTN"
        Me.Einsatzübersicht_BTN.Size = New System.Drawing.Size(96, 26)
        Me.Einsatzübersicht_BTN.TabIndex = 4
        Me.Einsatzübersicht_BTN.Text = "Einsätze"
        Me.Einsatzübersicht_BTN.UseVisualStyleBackColor = True
        '
        'btnKartenZeichen
        '
        Me.btnKartenZeichen.Location = New System.Drawing.Point(204, 36)
        Me.btnKartenZeichen.Name = "btnKartenZeichen"
        Me.btnKartenZeichen.Size = New System.Drawing.Size(96, 26)
        Me.btnKartenZeichen.TabIndex = 5
        Me.btnKartenZeichen.Text = "Zeichenliste"
        Me.btnKartenZeichen.UseVisualStyleBackColor = True
        '
        'BTN_Marker
        '
        Me.BTN_Marker.Location = New System.Drawing.Point(4, 66)
        Me.BTN_Marker.Name = "BTN_Marker"
        Me.BTN_Marker.Size = New System.Drawing.Size(96, 26)
        Me.BTN_Marker.TabIndex = 6
        Me.BTN_Marker.Text = "Textmarker"
        Me.BTN_Marker.UseVisualStyleBackColor = True
        '
        'Koordinate_BTN
        '
        Me.Koordinate_BTN.Location = New System.Drawing.Point(104, 66)
        Me.Koordinate_BTN.Name = "Koordinate_BTN"
        Me.Koordinate_BTN.Size = New System.Drawing.Size(96, 26)
        Me.Koordinate_BTN.TabIndex = 7
        Me.Koordinate_BTN.Text = "Koordinate"
        Me.Koordinate_BTN.Appearance = System.Windows.Forms.Appearance.Button
        Me.Koordinate_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Ort_Straße_PNL
        '
        Me.Ort_Straße_PNL.Location = New System.Drawing.Point(4, 100)
        Me.Ort_Straße_PNL.Name = "Ort_Straße_PNL"
        Me.Ort_Straße_PNL.Size = New System.Drawing.Size(296, 92)
        Me.Ort_Straße_PNL.TabIndex = 8
        Me.Ort_Straße_PNL.Controls.Add(Me.lblStraße)
        Me.Ort_Straße_PNL.Controls.Add(Me.txtStraße)
        Me.Ort_Straße_PNL.Controls.Add(Me.lblOrt)
        Me.Ort_Straße_PNL.Controls.Add(Me.txtOrt)
        Me.Ort_Straße_PNL.Controls.Add(Me.btnGeheZu)
        '
        'lblStraße
        '
        Me.lblStraße.Location = New System.Drawing.Point(4, 8)
        Me.lblStraße.Name = "lblStraße"
        Me.lblStraße.Size = New System.Drawing.Size(52, 18)
        Me.lblStraße.TabIndex = 0
        Me.lblStraße.Text = "Straße"
        '
        'txtStraße
        '
        Me.txtStraße.Location = New System.Drawing.Point(60, 5)
        Me.txtStraße.Name = "txtStraße"
        Me.txtStraße.Size = New System.Drawing.Size(230, 20)
        Me.txtStraße.TabIndex = 1
        '
        'lblOrt
        '
        Me.lblOrt.Location = New System.Drawing.Point(4, 36)
        Me.lblOrt.Name = "lblOrt"
        Me.lblOrt.Size = New System.Drawing.Size(52, 18)
        Me.lblOrt.TabIndex = 2
        Me.lblOrt.Text = "Ort"
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(60, 33)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(230, 20)
        Me.txtOrt.TabIndex = 3
        '
        'btnGeheZu
        '
        Me.btnGeheZu.Location = New System.Drawing.Point(190, 60)
        Me.btnGeheZu.Name = "btnGeheZu"
        Me.btnGeheZu.Size = New System.Drawing.Size(100, 26)
        Me.btnGeheZu.TabIndex = 4
        Me.btnGeheZu.Text = "Gehe zu"
        Me.btnGeheZu.UseVisualStyleBackColor = True
        '
        'Ort_Straße_Info_LBL
        '
        Me.Ort_Straße_Info_LBL.Location = New System.Drawing.Point(4, 194)
        Me.Ort_Straße_Info_LBL.Name = "Ort_Straße_Info_LBL"
        Me.Ort_Straße_Info_LBL.Size = New System.Drawing.Size(296, 18)
        Me.Ort_Straße_Info_LBL.TabIndex = 9
        Me.Ort_Straße_Info_LBL.Text = "Adresssuche nur mit Internetverbindung"
        Me.Ort_Straße_Info_LBL.ForeColor = System.Drawing.Color.Red
        Me.Ort_Straße_Info_LBL.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(4, 216)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 128)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.Text = "Kartencache"
        Me.GroupBox1.Controls.Add(Me.cboCacheMode)
        Me.GroupBox1.Controls.Add(Me.btnPrefetch)
        Me.GroupBox1.Controls.Add(Me.btnExport)
        Me.GroupBox1.Controls.Add(Me.btnImport)
        Me.GroupBox1.Controls.Add(Me.Cache_info_LBL)
        '
        'cboCacheMode
        '
        Me.cboCacheMode.Location = New System.Drawing.Point(8, 22)
        Me.cboCacheMode.Name = "cboCacheMode"
        Me.cboCacheMode.Size = New System.Drawing.Size(280, 21)
        Me.cboCacheMode.TabIndex = 0
        Me.cboCacheMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCacheMode.Items.AddRange(New Object() {"Server only", "Cache only", "Server+Cache"})
        '
        'btnPrefetch
        '
        Me.btnPrefetch.Location = New System.Drawing.Point(8, 50)
        Me.btnPrefetch.Name = "btnPrefetch"
        Me.btnPrefetch.Size = New System.Drawing.Size(88, 26)
        Me.btnPrefetch.TabIndex = 1
        Me.btnPrefetch.Text = "Vorladen"
        Me.btnPrefetch.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(100, 50)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(88, 26)
        Me.btnExport.TabIndex = 2
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(192, 50)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(88, 26)
        Me.btnImport.TabIndex = 3
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'Cache_info_LBL
        '
        Me.Cache_info_LBL.Location = New System.Drawing.Point(8, 82)
        Me.Cache_info_LBL.Name = "Cache_info_LBL"
        Me.Cache_info_LBL.Size = New System.Drawing.Size(280, 36)
        Me.Cache_info_LBL.TabIndex = 4
        Me.Cache_info_LBL.Text = "Nur Cache: keine Internetverbindung"
        Me.Cache_info_LBL.ForeColor = System.Drawing.Color.Red
        Me.Cache_info_LBL.Visible = False
        '
        'TP_Ansicht
        '
        Me.TP_Ansicht.Name = "TP_Ansicht"
        Me.TP_Ansicht.Text = "Ansicht"
        Me.TP_Ansicht.Location = New System.Drawing.Point(4, 22)
        Me.TP_Ansicht.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Ansicht.Size = New System.Drawing.Size(304, 686)
        Me.TP_Ansicht.UseVisualStyleBackColor = True
        Me.TP_Ansicht.Controls.Add(Me.Anzeige_GB)
        Me.TP_Ansicht.Controls.Add(Me.gbMapStyle)
        Me.TP_Ansicht.Controls.Add(Me.GB_Zoom_Einstellungen)
        '
        'Anzeige_GB
        '
        Me.Anzeige_GB.Location = New System.Drawing.Point(4, 6)
        Me.Anzeige_GB.Name = "Anzeige_GB"
        Me.Anzeige_GB.Size = New System.Drawing.Size(296, 196)
        Me.Anzeige_GB.TabIndex = 0
        Me.Anzeige_GB.Text = "Anzeige"
        Me.Anzeige_GB.Controls.Add(Me.chkEinsätze)
        Me.Anzeige_GB.Controls.Add(Me.chkObjekte)
        Me.Anzeige_GB.Controls.Add(Me.chkHydranten)
        Me.Anzeige_GB.Controls.Add(Me.chkSchadenskonten)
        Me.Anzeige_GB.Controls.Add(Me.chk_Marker)
        Me.Anzeige_GB.Controls.Add(Me.chk_Linien)
        Me.Anzeige_GB.Controls.Add(Me.CBX_Gitter)
        '
        'chkEinsätze
        '
        Me.chkEinsätze.Location = New System.Drawing.Point(10, 20)
        Me.chkEinsätze.Name = "chkEinsätze"
        Me.chkEinsätze.Size = New System.Drawing.Size(200, 20)
        Me.chkEinsätze.TabIndex = 0
        Me.chkEinsätze.Text = "Einsätze"
        Me.chkEinsätze.Checked = True
        Me.chkEinsätze.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEinsätze.UseVisualStyleBackColor = True
        '
        'chkObjekte
        '
        Me.chkObjekte.Location = New System.Drawing.Point(10, 44)
        Me.chkObjekte.Name = "chkObjekte"
        Me.chkObjekte.Size = New System.Drawing.Size(200, 20)
        Me.chkObjekte.TabIndex = 1
        Me.chkObjekte.Text = "Objekte"
        Me.chkObjekte.Checked = True
        Me.chkObjekte.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkObjekte.UseVisualStyleBackColor = True
        '
        'chkHydranten
        '
        Me.chkHydranten.Location = New System.Drawing.Point(10, 68)
        Me.chkHydranten.Name = "chkHydranten"
        Me.chkHydranten.Size = New System.Drawing.Size(200, 20)
        Me.chkHydranten.TabIndex = 2
        Me.chkHydranten.Text = "Hydranten"
        Me.chkHydranten.Checked = True
        Me.chkHydranten.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHydranten.Visible = False
        Me.chkHydranten.UseVisualStyleBackColor = True
        '
        'chkSchadenskonten
        '
        Me.chkSchadenskonten.Location = New System.Drawing.Point(10, 92)
        Me.chkSchadenskonten.Name = "chkSchadenskonten"
        Me.chkSchadenskonten.Size = New System.Drawing.Size(200, 20)
        Me.chkSchadenskonten.TabIndex = 3
        Me.chkSchadenskonten.Text = "Schadenskonten"
        Me.chkSchadenskonten.Checked = True
        Me.chkSchadenskonten.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSchadenskonten.UseVisualStyleBackColor = True
        '
        'chk_Marker
        '
        Me.chk_Marker.Location = New System.Drawing.Point(10, 116)
        Me.chk_Marker.Name = "chk_Marker"
        Me.chk_Marker.Size = New System.Drawing.Size(200, 20)
        Me.chk_Marker.TabIndex = 4
        Me.chk_Marker.Text = "Marker"
        Me.chk_Marker.Checked = True
        Me.chk_Marker.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Marker.UseVisualStyleBackColor = True
        '
        'chk_Linien
        '
        Me.chk_Linien.Location = New System.Drawing.Point(10, 140)
        Me.chk_Linien.Name = "chk_Linien"
        Me.chk_Linien.Size = New System.Drawing.Size(200, 20)
        Me.chk_Linien.TabIndex = 5
        Me.chk_Linien.Text = "Linien"
        Me.chk_Linien.Checked = True
        Me.chk_Linien.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Linien.UseVisualStyleBackColor = True
        '
        'CBX_Gitter
        '
        Me.CBX_Gitter.Location = New System.Drawing.Point(10, 164)
        Me.CBX_Gitter.Name = "CBX_Gitter"
        Me.CBX_Gitter.Size = New System.Drawing.Size(200, 20)
        Me.CBX_Gitter.TabIndex = 6
        Me.CBX_Gitter.Text = "Kachelgitter"
        Me.CBX_Gitter.UseVisualStyleBackColor = True
        '
        'gbMapStyle
        '
        Me.gbMapStyle.Location = New System.Drawing.Point(4, 206)
        Me.gbMapStyle.Name = "gbMapStyle"
        Me.gbMapStyle.Size = New System.Drawing.Size(296, 52)
        Me.gbMapStyle.TabIndex = 1
        Me.gbMapStyle.Text = "Kartenmaterial"
        Me.gbMapStyle.Controls.Add(Me.cboMapStyle)
        '
        'cboMapStyle
        '
        Me.cboMapStyle.Location = New System.Drawing.Point(8, 20)
        Me.cboMapStyle.Name = "cboMapStyle"
        Me.cboMapStyle.Size = New System.Drawing.Size(280, 21)
        Me.cboMapStyle.TabIndex = 0
        Me.cboMapStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMapStyle.Items.AddRange(New Object() {"OpenStreetMap", "OpenSeaMap", "Google", "Bing", "Bing (Hybrid)", "OpenTopoMap", "BaseMap DE", "BaseMap DE S/W"})
        '
        'GB_Zoom_Einstellungen
        '
        Me.GB_Zoom_Einstellungen.Location = New System.Drawing.Point(4, 262)
        Me.GB_Zoom_Einstellungen.Name = "GB_Zoom_Einstellungen"
        Me.GB_Zoom_Einstellungen.Size = New System.Drawing.Size(296, 104)
        Me.GB_Zoom_Einstellungen.TabIndex = 2
        Me.GB_Zoom_Einstellungen.Text = "Zoom"
        Me.GB_Zoom_Einstellungen.Controls.Add(Me.CBX_Objekte_ausblenden)
        Me.GB_Zoom_Einstellungen.Controls.Add(Me.NUPDOWN_Zoom_Grenze)
        Me.GB_Zoom_Einstellungen.Controls.Add(Me.Zoom_TB)
        '
        'CBX_Objekte_ausblenden
        '
        Me.CBX_Objekte_ausblenden.Location = New System.Drawing.Point(10, 20)
        Me.CBX_Objekte_ausblenden.Name = "CBX_Objekte_ausblenden"
        Me.CBX_Objekte_ausblenden.Size = New System.Drawing.Size(206, 20)
        Me.CBX_Objekte_ausblenden.TabIndex = 0
        Me.CBX_Objekte_ausblenden.Text = "Ebenen ausblenden unter Zoom"
        Me.CBX_Objekte_ausblenden.UseVisualStyleBackColor = True
        '
        'NUPDOWN_Zoom_Grenze
        '
        Me.NUPDOWN_Zoom_Grenze.Location = New System.Drawing.Point(222, 20)
        Me.NUPDOWN_Zoom_Grenze.Name = "NUPDOWN_Zoom_Grenze"
        Me.NUPDOWN_Zoom_Grenze.Size = New System.Drawing.Size(60, 20)
        Me.NUPDOWN_Zoom_Grenze.TabIndex = 1
        Me.NUPDOWN_Zoom_Grenze.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NUPDOWN_Zoom_Grenze.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NUPDOWN_Zoom_Grenze.Value = New Decimal(New Integer() {14, 0, 0, 0})
        '
        'Zoom_TB
        '
        Me.Zoom_TB.Location = New System.Drawing.Point(10, 50)
        Me.Zoom_TB.Name = "Zoom_TB"
        Me.Zoom_TB.Size = New System.Drawing.Size(276, 45)
        Me.Zoom_TB.TabIndex = 2
        Me.Zoom_TB.Maximum = 20
        Me.Zoom_TB.Minimum = 2
        Me.Zoom_TB.Value = 2
        '
        'TP_Takt_Zeichen
        '
        Me.TP_Takt_Zeichen.Name = "TP_Takt_Zeichen"
        Me.TP_Takt_Zeichen.Text = "Zeichen"
        Me.TP_Takt_Zeichen.Location = New System.Drawing.Point(4, 22)
        Me.TP_Takt_Zeichen.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Takt_Zeichen.Size = New System.Drawing.Size(304, 686)
        Me.TP_Takt_Zeichen.UseVisualStyleBackColor = True
        Me.TP_Takt_Zeichen.Controls.Add(Me.TV_Takt_Zeichen)
        Me.TP_Takt_Zeichen.Controls.Add(Me.Filter_CB)
        Me.TP_Takt_Zeichen.Controls.Add(Me.LV_Takt_Zeichen)
        '
        'TV_Takt_Zeichen
        '
        Me.TV_Takt_Zeichen.Location = New System.Drawing.Point(4, 6)
        Me.TV_Takt_Zeichen.Name = "TV_Takt_Zeichen"
        Me.TV_Takt_Zeichen.Size = New System.Drawing.Size(296, 250)
        Me.TV_Takt_Zeichen.TabIndex = 0
        Me.TV_Takt_Zeichen.HideSelection = False
        '
        'Filter_CB
        '
        Me.Filter_CB.Location = New System.Drawing.Point(4, 262)
        Me.Filter_CB.Name = "Filter_CB"
        Me.Filter_CB.Size = New System.Drawing.Size(296, 21)
        Me.Filter_CB.TabIndex = 1
        '
        'LV_Takt_Zeichen
        '
        Me.LV_Takt_Zeichen.Location = New System.Drawing.Point(4, 290)
        Me.LV_Takt_Zeichen.Name = "LV_Takt_Zeichen"
        Me.LV_Takt_Zeichen.Size = New System.Drawing.Size(296, 390)
        Me.LV_Takt_Zeichen.TabIndex = 2
        Me.LV_Takt_Zeichen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LV_Takt_Zeichen.LargeImageList = Me.ListSonstige
        Me.LV_Takt_Zeichen.HideSelection = False
        Me.LV_Takt_Zeichen.MultiSelect = False
        Me.LV_Takt_Zeichen.UseCompatibleStateImageBehavior = False
        Me.LV_Takt_Zeichen.View = System.Windows.Forms.View.LargeIcon
        '
        'TP_Koordinaten
        '
        Me.TP_Koordinaten.Name = "TP_Koordinaten"
        Me.TP_Koordinaten.Text = "Koordinaten"
        Me.TP_Koordinaten.Location = New System.Drawing.Point(4, 22)
        Me.TP_Koordinaten.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Koordinaten.Size = New System.Drawing.Size(304, 686)
        Me.TP_Koordinaten.UseVisualStyleBackColor = True
        Me.TP_Koordinaten.Controls.Add(Me.CB_Koordinaten)
        Me.TP_Koordinaten.Controls.Add(Me.PNL_GEO_DDD)
        Me.TP_Koordinaten.Controls.Add(Me.PNL_GEO_DMM)
        Me.TP_Koordinaten.Controls.Add(Me.PNL_GEO_DMS)
        Me.TP_Koordinaten.Controls.Add(Me.PNL_GEO_UTM)
        Me.TP_Koordinaten.Controls.Add(Me.PNL_GEO_MGRS)
        Me.TP_Koordinaten.Controls.Add(Me.btnUTM2GPS)
        '
        'CB_Koordinaten
        '
        Me.CB_Koordinaten.Location = New System.Drawing.Point(4, 6)
        Me.CB_Koordinaten.Name = "CB_Koordinaten"
        Me.CB_Koordinaten.Size = New System.Drawing.Size(296, 21)
        Me.CB_Koordinaten.TabIndex = 0
        Me.CB_Koordinaten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Koordinaten.Items.AddRange(New Object() {"DDD", "DMM", "DMS", "UTM", "MGRS"})
        '
        'PNL_GEO_DDD
        '
        Me.PNL_GEO_DDD.Location = New System.Drawing.Point(4, 34)
        Me.PNL_GEO_DDD.Name = "PNL_GEO_DDD"
        Me.PNL_GEO_DDD.Size = New System.Drawing.Size(296, 96)
        Me.PNL_GEO_DDD.TabIndex = 1
        Me.PNL_GEO_DDD.Visible = False
        Me.PNL_GEO_DDD.Controls.Add(Me.UPDOWN_DDD_NS)
        Me.PNL_GEO_DDD.Controls.Add(Me.MTB_DDD_DN)
        Me.PNL_GEO_DDD.Controls.Add(Me.UPDOWN_DDD_EW)
        Me.PNL_GEO_DDD.Controls.Add(Me.MTB_DDD_DE)
        '
        'UPDOWN_DDD_NS
        '
        Me.UPDOWN_DDD_NS.Location = New System.Drawing.Point(4, 6)
        Me.UPDOWN_DDD_NS.Name = "UPDOWN_DDD_NS"
        Me.UPDOWN_DDD_NS.Size = New System.Drawing.Size(40, 20)
        Me.UPDOWN_DDD_NS.TabIndex = 0
        Me.UPDOWN_DDD_NS.ReadOnly = True
        Me.UPDOWN_DDD_NS.Items.Add("N")
        Me.UPDOWN_DDD_NS.Items.Add("S")
        Me.UPDOWN_DDD_NS.SelectedIndex = 0
        '
        'MTB_DDD_DN
        '
        Me.MTB_DDD_DN.Location = New System.Drawing.Point(50, 6)
        Me.MTB_DDD_DN.Name = "MTB_DDD_DN"
        Me.MTB_DDD_DN.Size = New System.Drawing.Size(110, 20)
        Me.MTB_DDD_DN.TabIndex = 1
        Me.MTB_DDD_DN.Mask = "00.00000°"
        '
        'UPDOWN_DDD_EW
        '
        Me.UPDOWN_DDD_EW.Location = New System.Drawing.Point(4, 34)
        Me.UPDOWN_DDD_EW.Name = "UPDOWN_DDD_EW"
        Me.UPDOWN_DDD_EW.Size = New System.Drawing.Size(40, 20)
        Me.UPDOWN_DDD_EW.TabIndex = 2
        Me.UPDOWN_DDD_EW.ReadOnly = True
        Me.UPDOWN_DDD_EW.Items.Add("E")
        Me.UPDOWN_DDD_EW.Items.Add("W")
        Me.UPDOWN_DDD_EW.SelectedIndex = 0
        '
        'MTB_DDD_DE
        '
        Me.MTB_DDD_DE.Location = New System.Drawing.Point(50, 34)
        Me.MTB_DDD_DE.Name = "MTB_DDD_DE"
        Me.MTB_DDD_DE.Size = New System.Drawing.Size(110, 20)
        Me.MTB_DDD_DE.TabIndex = 3
        Me.MTB_DDD_DE.Mask = "000.00000°"
        '
        'PNL_GEO_DMM
        '
        Me.PNL_GEO_DMM.Location = New System.Drawing.Point(4, 34)
        Me.PNL_GEO_DMM.Name = "PNL_GEO_DMM"
        Me.PNL_GEO_DMM.Size = New System.Drawing.Size(296, 96)
        Me.PNL_GEO_DMM.TabIndex = 2
        Me.PNL_GEO_DMM.Visible = False
        Me.PNL_GEO_DMM.Controls.Add(Me.UPDOWN_DMM_NS)
        Me.PNL_GEO_DMM.Controls.Add(Me.MTB_DMM_DN)
        Me.PNL_GEO_DMM.Controls.Add(Me.MTB_DMM_MN)
        Me.PNL_GEO_DMM.Controls.Add(Me.UPDOWN_DMM_EW)
        Me.PNL_GEO_DMM.Controls.Add(Me.MTB_DMM_DE)
        Me.PNL_GEO_DMM.Controls.Add(Me.MTB_DMM_ME)
        '
        'UPDOWN_DMM_NS
        '
        Me.UPDOWN_DMM_NS.Location = New System.Drawing.Point(4, 6)
        Me.UPDOWN_DMM_NS.Name = "UPDOWN_DMM_NS"
        Me.UPDOWN_DMM_NS.Size = New System.Drawing.Size(40, 20)
        Me.UPDOWN_DMM_NS.TabIndex = 0
        Me.UPDOWN_DMM_NS.ReadOnly = True
        Me.UPDOWN_DMM_NS.Items.Add("N")
        Me.UPDOWN_DMM_NS.Items.Add("S")
        Me.UPDOWN_DMM_NS.SelectedIndex = 0
        '
        'MTB_DMM_DN
        '
        Me.MTB_DMM_DN.Location = New System.Drawing.Point(50, 6)
        Me.MTB_DMM_DN.Name = "MTB_DMM_DN"
        Me.MTB_DMM_DN.Size = New System.Drawing.Size(50, 20)
        Me.MTB_DMM_DN.TabIndex = 1
        Me.MTB_DMM_DN.Mask = "00°"
        '
        'MTB_DMM_MN
        '
        Me.MTB_DMM_MN.Location = New System.Drawing.Point(104, 6)
        Me.MTB_DMM_MN.Name = "MTB_DMM_MN"
        Me.MTB_DMM_MN.Size = New System.Drawing.Size(80, 20)
        Me.MTB_DMM_MN.TabIndex = 2
        Me.MTB_DMM_MN.Mask = "00.000'"
        '
        'UPDOWN_DMM_EW
        '
        Me.UPDOWN_DMM_EW.Location = New System.Drawing.Point(4, 34)
        Me.UPDOWN_DMM_EW.Name = "UPDOWN_DMM_EW"
        Me.UPDOWN_DMM_EW.Size = New System.Drawing.Size(40, 20)
        Me.UPDOWN_DMM_EW.TabIndex = 3
        Me.UPDOWN_DMM_EW.ReadOnly = True
        Me.UPDOWN_DMM_EW.Items.Add("E")
        Me.UPDOWN_DMM_EW.Items.Add("W")
        Me.UPDOWN_DMM_EW.SelectedIndex = 0
        '
        'MTB_DMM_DE
        '
        Me.MTB_DMM_DE.Location = New System.Drawing.Point(50, 34)
        Me.MTB_DMM_DE.Name = "MTB_DMM_DE"
        Me.MTB_DMM_DE.Size = New System.Drawing.Size(50, 20)
        Me.MTB_DMM_DE.TabIndex = 4
        Me.MTB_DMM_DE.Mask = "000°"
        '
        'MTB_DMM_ME
        '
        Me.MTB_DMM_ME.Location = New System.Drawing.Point(104, 34)
        Me.MTB_DMM_ME.Name = "MTB_DMM_ME"
        Me.MTB_DMM_ME.Size = New System.Drawing.Size(80, 20)
        Me.MTB_DMM_ME.TabIndex = 5
        Me.MTB_DMM_ME.Mask = "00.000'"
        '
        'PNL_GEO_DMS
        '
        Me.PNL_GEO_DMS.Location = New System.Drawing.Point(4, 34)
        Me.PNL_GEO_DMS.Name = "PNL_GEO_DMS"
        Me.PNL_GEO_DMS.Size = New System.Drawing.Size(296, 96)
        Me.PNL_GEO_DMS.TabIndex = 3
        Me.PNL_GEO_DMS.Visible = False
        Me.PNL_GEO_DMS.Controls.Add(Me.UPDOWN_DMS_NS)
        Me.PNL_GEO_DMS.Controls.Add(Me.MTB_DMS_DN)
        Me.PNL_GEO_DMS.Controls.Add(Me.MTB_DMS_MN)
        Me.PNL_GEO_DMS.Controls.Add(Me.MTB_DMS_SN)
        Me.PNL_GEO_DMS.Controls.Add(Me.UPDOWN_DMS_EW)
        Me.PNL_GEO_DMS.Controls.Add(Me.MTB_DMS_DE)
        Me.PNL_GEO_DMS.Controls.Add(Me.MTB_DMS_ME)
        Me.PNL_GEO_DMS.Controls.Add(Me.MTB_DMS_SE)
        '
        'UPDOWN_DMS_NS
        '
        Me.UPDOWN_DMS_NS.Location = New System.Drawing.Point(4, 6)
        Me.UPDOWN_DMS_NS.Name = "UPDOWN_DMS_NS"
        Me.UPDOWN_DMS_NS.Size = New System.Drawing.Size(40, 20)
        Me.UPDOWN_DMS_NS.TabIndex = 0
        Me.UPDOWN_DMS_NS.ReadOnly = True
        Me.UPDOWN_DMS_NS.Items.Add("N")
        Me.UPDOWN_DMS_NS.Items.Add("S")
        Me.UPDOWN_DMS_NS.SelectedIndex = 0
        '
        'MTB_DMS_DN
        '
        Me.MTB_DMS_DN.Location = New System.Drawing.Point(50, 6)
        Me.MTB_DMS_DN.Name = "MTB_DMS_DN"
        Me.MTB_DMS_DN.Size = New System.Drawing.Size(50, 20)
        Me.MTB_DMS_DN.TabIndex = 1
        Me.MTB_DMS_DN.Mask = "00°"
        '
        'MTB_DMS_MN
        '
        Me.MTB_DMS_MN.Location = New System.Drawing.Point(104, 6)
        Me.MTB_DMS_MN.Name = "MTB_DMS_MN"
        Me.MTB_DMS_MN.Size = New System.Drawing.Size(40, 20)
        Me.MTB_DMS_MN.TabIndex = 2
        Me.MTB_DMS_MN.Mask = "00'"
        '
        'MTB_DMS_SN
        '
        Me.MTB_DMS_SN.Location = New System.Drawing.Point(148, 6)
        Me.MTB_DMS_SN.Name = "MTB_DMS_SN"
        Me.MTB_DMS_SN.Size = New System.Drawing.Size(70, 20)
        Me.MTB_DMS_SN.TabIndex = 3
        Me.MTB_DMS_SN.Mask = "00.00"""
        '
        'UPDOWN_DMS_EW
        '
        Me.UPDOWN_DMS_EW.Location = New System.Drawing.Point(4, 34)
        Me.UPDOWN_DMS_EW.Name = "UPDOWN_DMS_EW"
        Me.UPDOWN_DMS_EW.Size = New System.Drawing.Size(40, 20)
        Me.UPDOWN_DMS_EW.TabIndex = 4
        Me.UPDOWN_DMS_EW.ReadOnly = True
        Me.UPDOWN_DMS_EW.Items.Add("E")
        Me.UPDOWN_DMS_EW.Items.Add("W")
        Me.UPDOWN_DMS_EW.SelectedIndex = 0
        '
        'MTB_DMS_DE
        '
        Me.MTB_DMS_DE.Location = New System.Drawing.Point(50, 34)
        Me.MTB_DMS_DE.Name = "MTB_DMS_DE"
        Me.MTB_DMS_DE.Size = New System.Drawing.Size(50, 20)
        Me.MTB_DMS_DE.TabIndex = 5
        Me.MTB_DMS_DE.Mask = "000°"
        '
        'MTB_DMS_ME
        '
        Me.MTB_DMS_ME.Location = New System.Drawing.Point(104, 34)
        Me.MTB_DMS_ME.Name = "MTB_DMS_ME"
        Me.MTB_DMS_ME.Size = New System.Drawing.Size(40, 20)
        Me.MTB_DMS_ME.TabIndex = 6
        Me.MTB_DMS_ME.Mask = "00'"
        '
        'MTB_DMS_SE
        '
        Me.MTB_DMS_SE.Location = New System.Drawing.Point(148, 34)
        Me.MTB_DMS_SE.Name = "MTB_DMS_SE"
        Me.MTB_DMS_SE.Size = New System.Drawing.Size(70, 20)
        Me.MTB_DMS_SE.TabIndex = 7
        Me.MTB_DMS_SE.Mask = "00.00"""
        '
        'PNL_GEO_UTM
        '
        Me.PNL_GEO_UTM.Location = New System.Drawing.Point(4, 34)
        Me.PNL_GEO_UTM.Name = "PNL_GEO_UTM"
        Me.PNL_GEO_UTM.Size = New System.Drawing.Size(296, 96)
        Me.PNL_GEO_UTM.TabIndex = 4
        Me.PNL_GEO_UTM.Visible = False
        Me.PNL_GEO_UTM.Controls.Add(Me.Label10)
        Me.PNL_GEO_UTM.Controls.Add(Me.MTB_UTM_ZONE)
        Me.PNL_GEO_UTM.Controls.Add(Me.Label11)
        Me.PNL_GEO_UTM.Controls.Add(Me.MTB_UTM_EAST)
        Me.PNL_GEO_UTM.Controls.Add(Me.Label12)
        Me.PNL_GEO_UTM.Controls.Add(Me.MTB_UTM_NORTH)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(4, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 18)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Zone"
        '
        'MTB_UTM_ZONE
        '
        Me.MTB_UTM_ZONE.Location = New System.Drawing.Point(80, 6)
        Me.MTB_UTM_ZONE.Name = "MTB_UTM_ZONE"
        Me.MTB_UTM_ZONE.Size = New System.Drawing.Size(60, 20)
        Me.MTB_UTM_ZONE.TabIndex = 1
        Me.MTB_UTM_ZONE.Mask = "00L"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(4, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 18)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Ostwert"
        '
        'MTB_UTM_EAST
        '
        Me.MTB_UTM_EAST.Location = New System.Drawing.Point(80, 34)
        Me.MTB_UTM_EAST.Name = "MTB_UTM_EAST"
        Me.MTB_UTM_EAST.Size = New System.Drawing.Size(100, 20)
        Me.MTB_UTM_EAST.TabIndex = 3
        Me.MTB_UTM_EAST.Mask = "000000"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(4, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 18)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Nordwert"
        '
        'MTB_UTM_NORTH
        '
        Me.MTB_UTM_NORTH.Location = New System.Drawing.Point(80, 62)
        Me.MTB_UTM_NORTH.Name = "MTB_UTM_NORTH"
        Me.MTB_UTM_NORTH.Size = New System.Drawing.Size(100, 20)
        Me.MTB_UTM_NORTH.TabIndex = 5
        Me.MTB_UTM_NORTH.Mask = "0000000"
        '
        'PNL_GEO_MGRS
        '
        Me.PNL_GEO_MGRS.Location = New System.Drawing.Point(4, 34)
        Me.PNL_GEO_MGRS.Name = "PNL_GEO_MGRS"
        Me.PNL_GEO_MGRS.Size = New System.Drawing.Size(296, 96)
        Me.PNL_GEO_MGRS.TabIndex = 5
        Me.PNL_GEO_MGRS.Visible = False
        Me.PNL_GEO_MGRS.Controls.Add(Me.lblZone)
        Me.PNL_GEO_MGRS.Controls.Add(Me.txt_MGRS_Zone)
        Me.PNL_GEO_MGRS.Controls.Add(Me.lblOstwert)
        Me.PNL_GEO_MGRS.Controls.Add(Me.txt_MGRS_Ostwert)
        Me.PNL_GEO_MGRS.Controls.Add(Me.lblNordwert)
        Me.PNL_GEO_MGRS.Controls.Add(Me.txt_MGRS_Nordwert)
        '
        'lblZone
        '
        Me.lblZone.Location = New System.Drawing.Point(4, 9)
        Me.lblZone.Name = "lblZone"
        Me.lblZone.Size = New System.Drawing.Size(90, 18)
        Me.lblZone.TabIndex = 0
        Me.lblZone.Text = "Zone / Quadrat"
        '
        'txt_MGRS_Zone
        '
        Me.txt_MGRS_Zone.Location = New System.Drawing.Point(100, 6)
        Me.txt_MGRS_Zone.Name = "txt_MGRS_Zone"
        Me.txt_MGRS_Zone.Size = New System.Drawing.Size(80, 20)
        Me.txt_MGRS_Zone.TabIndex = 1
        Me.txt_MGRS_Zone.Mask = "00L LL"
        '
        'lblOstwert
        '
        Me.lblOstwert.Location = New System.Drawing.Point(4, 37)
        Me.lblOstwert.Name = "lblOstwert"
        Me.lblOstwert.Size = New System.Drawing.Size(90, 18)
        Me.lblOstwert.TabIndex = 2
        Me.lblOstwert.Text = "Ostwert"
        '
        'txt_MGRS_Ostwert
        '
        Me.txt_MGRS_Ostwert.Location = New System.Drawing.Point(100, 34)
        Me.txt_MGRS_Ostwert.Name = "txt_MGRS_Ostwert"
        Me.txt_MGRS_Ostwert.Size = New System.Drawing.Size(80, 20)
        Me.txt_MGRS_Ostwert.TabIndex = 3
        Me.txt_MGRS_Ostwert.MaxLength = 5
        '
        'lblNordwert
        '
        Me.lblNordwert.Location = New System.Drawing.Point(4, 65)
        Me.lblNordwert.Name = "lblNordwert"
        Me.lblNordwert.Size = New System.Drawing.Size(90, 18)
        Me.lblNordwert.TabIndex = 4
        Me.lblNordwert.Text = "Nordwert"
        '
        'txt_MGRS_Nordwert
        '
        Me.txt_MGRS_Nordwert.Location = New System.Drawing.Point(100, 62)
        Me.txt_MGRS_Nordwert.Name = "txt_MGRS_Nordwert"
        Me.txt_MGRS_Nordwert.Size = New System.Drawing.Size(80, 20)
        Me.txt_MGRS_Nordwert.TabIndex = 5
        Me.txt_MGRS_Nordwert.MaxLength = 5
        '
        'btnUTM2GPS
        '
        Me.btnUTM2GPS.Location = New System.Drawing.Point(4, 136)
        Me.btnUTM2GPS.Name = "btnUTM2GPS"
        Me.btnUTM2GPS.Size = New System.Drawing.Size(296, 28)
        Me.btnUTM2GPS.TabIndex = 6
        Me.btnUTM2GPS.Text = "Koordinate anfliegen"
        Me.btnUTM2GPS.UseVisualStyleBackColor = True
        '
        'TP_Schadenskonten
        '
        Me.TP_Schadenskonten.Name = "TP_Schadenskonten"
        Me.TP_Schadenskonten.Text = "Schadenskonten"
        Me.TP_Schadenskonten.Location = New System.Drawing.Point(4, 22)
        Me.TP_Schadenskonten.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Schadenskonten.Size = New System.Drawing.Size(304, 686)
        Me.TP_Schadenskonten.UseVisualStyleBackColor = True
        Me.TP_Schadenskonten.Controls.Add(Me.Schadenskonto_DGV)
        '
        'Schadenskonto_DGV
        '
        Me.Schadenskonto_DGV.Name = "Schadenskonto_DGV"
        Me.Schadenskonto_DGV.AllowUserToAddRows = False
        Me.Schadenskonto_DGV.AllowUserToDeleteRows = False
        Me.Schadenskonto_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Schadenskonto_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Schadenskonto_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Schadenskonto_DGV.Location = New System.Drawing.Point(3, 3)
        Me.Schadenskonto_DGV.MultiSelect = False
        Me.Schadenskonto_DGV.ReadOnly = True
        Me.Schadenskonto_DGV.RowHeadersVisible = False
        Me.Schadenskonto_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Schadenskonto_DGV.Size = New System.Drawing.Size(298, 680)
        Me.Schadenskonto_DGV.TabIndex = 0
        Me.Schadenskonto_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Schadenskonto_ENR_col})
        '
        'Schadenskonto_ENR_col
        '
        Me.Schadenskonto_ENR_col.Name = "Schadenskonto_ENR_col"
        Me.Schadenskonto_ENR_col.HeaderText = "Schadenskonto (ENR)"
        Me.Schadenskonto_ENR_col.ReadOnly = True
        '
        'TP_Werkzeuge
        '
        Me.TP_Werkzeuge.Name = "TP_Werkzeuge"
        Me.TP_Werkzeuge.Text = "Werkzeuge"
        Me.TP_Werkzeuge.Location = New System.Drawing.Point(4, 22)
        Me.TP_Werkzeuge.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Werkzeuge.Size = New System.Drawing.Size(304, 686)
        Me.TP_Werkzeuge.UseVisualStyleBackColor = True
        Me.TP_Werkzeuge.AutoScroll = True
        Me.TP_Werkzeuge.Controls.Add(Me.Abstand_GB)
        Me.TP_Werkzeuge.Controls.Add(Me.GB_Polygon)
        Me.TP_Werkzeuge.Controls.Add(Me.GB_Kreis)
        Me.TP_Werkzeuge.Controls.Add(Me.GroupBox2)
        Me.TP_Werkzeuge.Controls.Add(Me.GPS_Tracker_GB)
        '
        'Abstand_GB
        '
        Me.Abstand_GB.Location = New System.Drawing.Point(4, 6)
        Me.Abstand_GB.Name = "Abstand_GB"
        Me.Abstand_GB.Size = New System.Drawing.Size(276, 146)
        Me.Abstand_GB.TabIndex = 0
        Me.Abstand_GB.Text = "Abstand messen"
        Me.Abstand_GB.Controls.Add(Me.BTN_Abstand_Punkt_setzen)
        Me.Abstand_GB.Controls.Add(Me.BTN_Abstand_Löschen)
        Me.Abstand_GB.Controls.Add(Me.LB_Abstand)
        Me.Abstand_GB.Controls.Add(Me.LBL_Abstand_Abstand)
        Me.Abstand_GB.Controls.Add(Me.LBL_Abstand_Abstand_TXT)
        '
        'BTN_Abstand_Punkt_setzen
        '
        Me.BTN_Abstand_Punkt_setzen.Location = New System.Drawing.Point(8, 20)
        Me.BTN_Abstand_Punkt_setzen.Name = "BTN_Abstand_Punkt_setzen"
        Me.BTN_Abstand_Punkt_setzen.Size = New System.Drawing.Size(128, 26)
        Me.BTN_Abstand_Punkt_setzen.TabIndex = 0
        Me.BTN_Abstand_Punkt_setzen.Text = "Punkte setzen"
        Me.BTN_Abstand_Punkt_setzen.Appearance = System.Windows.Forms.Appearance.Button
        Me.BTN_Abstand_Punkt_setzen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BTN_Abstand_Löschen
        '
        Me.BTN_Abstand_Löschen.Location = New System.Drawing.Point(140, 20)
        Me.BTN_Abstand_Löschen.Name = "BTN_Abstand_Löschen"
        Me.BTN_Abstand_Löschen.Size = New System.Drawing.Size(128, 26)
        Me.BTN_Abstand_Löschen.TabIndex = 1
        Me.BTN_Abstand_Löschen.Text = "Löschen"
        Me.BTN_Abstand_Löschen.Enabled = False
        Me.BTN_Abstand_Löschen.UseVisualStyleBackColor = True
        '
        'LB_Abstand
        '
        Me.LB_Abstand.Location = New System.Drawing.Point(8, 50)
        Me.LB_Abstand.Name = "LB_Abstand"
        Me.LB_Abstand.Size = New System.Drawing.Size(260, 64)
        Me.LB_Abstand.TabIndex = 2
        '
        'LBL_Abstand_Abstand
        '
        Me.LBL_Abstand_Abstand.Location = New System.Drawing.Point(8, 120)
        Me.LBL_Abstand_Abstand.Name = "LBL_Abstand_Abstand"
        Me.LBL_Abstand_Abstand.Size = New System.Drawing.Size(60, 18)
        Me.LBL_Abstand_Abstand.TabIndex = 3
        Me.LBL_Abstand_Abstand.Text = "Gesamt:"
        '
        'LBL_Abstand_Abstand_TXT
        '
        Me.LBL_Abstand_Abstand_TXT.Location = New System.Drawing.Point(70, 120)
        Me.LBL_Abstand_Abstand_TXT.Name = "LBL_Abstand_Abstand_TXT"
        Me.LBL_Abstand_Abstand_TXT.Size = New System.Drawing.Size(198, 18)
        Me.LBL_Abstand_Abstand_TXT.TabIndex = 4
        Me.LBL_Abstand_Abstand_TXT.Text = "0 m"
        '
        'GB_Polygon
        '
        Me.GB_Polygon.Location = New System.Drawing.Point(4, 156)
        Me.GB_Polygon.Name = "GB_Polygon"
        Me.GB_Polygon.Size = New System.Drawing.Size(276, 130)
        Me.GB_Polygon.TabIndex = 1
        Me.GB_Polygon.Text = "Polygon"
        Me.GB_Polygon.Controls.Add(Me.BTN_Polygon_Punkt_setzen)
        Me.GB_Polygon.Controls.Add(Me.BTN_Polygon_Löschen)
        Me.GB_Polygon.Controls.Add(Me.LV_Polygon)
        '
        'BTN_Polygon_Punkt_setzen
        '
        Me.BTN_Polygon_Punkt_setzen.Location = New System.Drawing.Point(8, 20)
        Me.BTN_Polygon_Punkt_setzen.Name = "BTN_Polygon_Punkt_setzen"
        Me.BTN_Polygon_Punkt_setzen.Size = New System.Drawing.Size(128, 26)
        Me.BTN_Polygon_Punkt_setzen.TabIndex = 0
        Me.BTN_Polygon_Punkt_setzen.Text = "neues Polygon"
        Me.BTN_Polygon_Punkt_setzen.Appearance = System.Windows.Forms.Appearance.Button
        Me.BTN_Polygon_Punkt_setzen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BTN_Polygon_Löschen
        '
        Me.BTN_Polygon_Löschen.Location = New System.Drawing.Point(140, 20)
        Me.BTN_Polygon_Löschen.Name = "BTN_Polygon_Löschen"
        Me.BTN_Polygon_Löschen.Size = New System.Drawing.Size(128, 26)
        Me.BTN_Polygon_Löschen.TabIndex = 1
        Me.BTN_Polygon_Löschen.Text = "Löschen"
        Me.BTN_Polygon_Löschen.Enabled = False
        Me.BTN_Polygon_Löschen.UseVisualStyleBackColor = True
        '
        'LV_Polygon
        '
        Me.LV_Polygon.Location = New System.Drawing.Point(8, 50)
        Me.LV_Polygon.Name = "LV_Polygon"
        Me.LV_Polygon.Size = New System.Drawing.Size(260, 72)
        Me.LV_Polygon.TabIndex = 2
        Me.LV_Polygon.HideSelection = False
        Me.LV_Polygon.MultiSelect = False
        Me.LV_Polygon.UseCompatibleStateImageBehavior = False
        Me.LV_Polygon.View = System.Windows.Forms.View.List
        '
        'GB_Kreis
        '
        Me.GB_Kreis.Location = New System.Drawing.Point(4, 290)
        Me.GB_Kreis.Name = "GB_Kreis"
        Me.GB_Kreis.Size = New System.Drawing.Size(276, 130)
        Me.GB_Kreis.TabIndex = 2
        Me.GB_Kreis.Text = "Kreis"
        Me.GB_Kreis.Controls.Add(Me.BTN_Radius)
        Me.GB_Kreis.Controls.Add(Me.BTN_Kreis_Löschen)
        Me.GB_Kreis.Controls.Add(Me.LV_Kreis)
        '
        'BTN_Radius
        '
        Me.BTN_Radius.Location = New System.Drawing.Point(8, 20)
        Me.BTN_Radius.Name = "BTN_Radius"
        Me.BTN_Radius.Size = New System.Drawing.Size(128, 26)
        Me.BTN_Radius.TabIndex = 0
        Me.BTN_Radius.Text = "neuer Kreis"
        Me.BTN_Radius.Appearance = System.Windows.Forms.Appearance.Button
        Me.BTN_Radius.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BTN_Kreis_Löschen
        '
        Me.BTN_Kreis_Löschen.Location = New System.Drawing.Point(140, 20)
        Me.BTN_Kreis_Löschen.Name = "BTN_Kreis_Löschen"
        Me.BTN_Kreis_Löschen.Size = New System.Drawing.Size(128, 26)
        Me.BTN_Kreis_Löschen.TabIndex = 1
        Me.BTN_Kreis_Löschen.Text = "Löschen"
        Me.BTN_Kreis_Löschen.Enabled = False
        Me.BTN_Kreis_Löschen.UseVisualStyleBackColor = True
        '
        'LV_Kreis
        '
        Me.LV_Kreis.Location = New System.Drawing.Point(8, 50)
        Me.LV_Kreis.Name = "LV_Kreis"
        Me.LV_Kreis.Size = New System.Drawing.Size(260, 72)
        Me.LV_Kreis.TabIndex = 2
        Me.LV_Kreis.HideSelection = False
        Me.LV_Kreis.MultiSelect = False
        Me.LV_Kreis.UseCompatibleStateImageBehavior = False
        Me.LV_Kreis.View = System.Windows.Forms.View.List
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(4, 424)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(276, 130)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.Text = "Linie"
        Me.GroupBox2.Controls.Add(Me.BTN_Linie)
        Me.GroupBox2.Controls.Add(Me.Linie_löschen_BTN)
        Me.GroupBox2.Controls.Add(Me.LV_Linie)
        '
        'BTN_Linie
        '
        Me.BTN_Linie.Location = New System.Drawing.Point(8, 20)
        Me.BTN_Linie.Name = "BTN_Linie"
        Me.BTN_Linie.Size = New System.Drawing.Size(128, 26)
        Me.BTN_Linie.TabIndex = 0
        Me.BTN_Linie.Text = "neue Linie"
        Me.BTN_Linie.Appearance = System.Windows.Forms.Appearance.Button
        Me.BTN_Linie.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Linie_löschen_BTN
        '
        Me.Linie_löschen_BTN.Location = New System.Drawing.Point(140, 20)
        Me.Linie_löschen_BTN.Name = "Linie_löschen_BTN"
        Me.Linie_löschen_BTN.Size = New System.Drawing.Size(128, 26)
        Me.Linie_löschen_BTN.TabIndex = 1
        Me.Linie_löschen_BTN.Text = "Löschen"
        Me.Linie_löschen_BTN.Enabled = False
        Me.Linie_löschen_BTN.UseVisualStyleBackColor = True
        '
        'LV_Linie
        '
        Me.LV_Linie.Location = New System.Drawing.Point(8, 50)
        Me.LV_Linie.Name = "LV_Linie"
        Me.LV_Linie.Size = New System.Drawing.Size(260, 72)
        Me.LV_Linie.TabIndex = 2
        Me.LV_Linie.HideSelection = False
        Me.LV_Linie.MultiSelect = False
        Me.LV_Linie.UseCompatibleStateImageBehavior = False
        Me.LV_Linie.View = System.Windows.Forms.View.List
        '
        'GPS_Tracker_GB
        '
        Me.GPS_Tracker_GB.Location = New System.Drawing.Point(4, 558)
        Me.GPS_Tracker_GB.Name = "GPS_Tracker_GB"
        Me.GPS_Tracker_GB.Size = New System.Drawing.Size(276, 160)
        Me.GPS_Tracker_GB.TabIndex = 4
        Me.GPS_Tracker_GB.Text = "GPS-Tracker"
        Me.GPS_Tracker_GB.Controls.Add(Me.GPS_Tracker_CB)
        Me.GPS_Tracker_GB.Controls.Add(Me.GPS_Tracker_Datei_wählen_BTN)
        Me.GPS_Tracker_GB.Controls.Add(Me.GPS_tracker_löschen_BTN)
        Me.GPS_Tracker_GB.Controls.Add(Me.GPS_Tracker_LV)
        '
        'GPS_Tracker_CB
        '
        Me.GPS_Tracker_CB.Location = New System.Drawing.Point(8, 20)
        Me.GPS_Tracker_CB.Name = "GPS_Tracker_CB"
        Me.GPS_Tracker_CB.Size = New System.Drawing.Size(260, 21)
        Me.GPS_Tracker_CB.TabIndex = 0
        Me.GPS_Tracker_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'GPS_Tracker_Datei_wählen_BTN
        '
        Me.GPS_Tracker_Datei_wählen_BTN.Location = New System.Drawing.Point(8, 48)
        Me.GPS_Tracker_Datei_wählen_BTN.Name = "GPS_Tracker_Datei_wählen_BTN"
        Me.GPS_Tracker_Datei_wählen_BTN.Size = New System.Drawing.Size(128, 26)
        Me.GPS_Tracker_Datei_wählen_BTN.TabIndex = 1
        Me.GPS_Tracker_Datei_wählen_BTN.Text = "Datei wählen"
        Me.GPS_Tracker_Datei_wählen_BTN.UseVisualStyleBackColor = True
        '
        'GPS_tracker_löschen_BTN
        '
        Me.GPS_tracker_löschen_BTN.Location = New System.Drawing.Point(140, 48)
        Me.GPS_tracker_löschen_BTN.Name = "GPS_tracker_löschen_BTN"
        Me.GPS_tracker_löschen_BTN.Size = New System.Drawing.Size(128, 26)
        Me.GPS_tracker_löschen_BTN.TabIndex = 2
        Me.GPS_tracker_löschen_BTN.Text = "Löschen"
        Me.GPS_tracker_löschen_BTN.UseVisualStyleBackColor = True
        '
        'GPS_Tracker_LV
        '
        Me.GPS_Tracker_LV.Location = New System.Drawing.Point(8, 80)
        Me.GPS_Tracker_LV.Name = "GPS_Tracker_LV"
        Me.GPS_Tracker_LV.Size = New System.Drawing.Size(260, 72)
        Me.GPS_Tracker_LV.TabIndex = 3
        Me.GPS_Tracker_LV.HideSelection = False
        Me.GPS_Tracker_LV.MultiSelect = False
        Me.GPS_Tracker_LV.UseCompatibleStateImageBehavior = False
        Me.GPS_Tracker_LV.View = System.Windows.Forms.View.Details
        Me.GPS_Tracker_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Datei"
        Me.ColumnHeader1.Width = 240
        '
        'karte
        '
        Me.Controls.Add(Me.Lagekarte_map)
        Me.Controls.Add(Me.FzgVorauswahl_PNL)
        Me.Controls.Add(Me.FzgVorauswahl_Hilfs_PNL)
        Me.Controls.Add(Me.Hintergrunds_PNL)
        Me.Controls.Add(Me.MENU_Ein_Aus_PNL)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Funktion_BTN.Checked = True
        Me.Name = "karte"
        Me.Size = New System.Drawing.Size(1200, 800)
        Me.GPS_Tracker_GB.ResumeLayout(False)
        Me.GPS_Tracker_GB.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GB_Kreis.ResumeLayout(False)
        Me.GB_Kreis.PerformLayout()
        Me.GB_Polygon.ResumeLayout(False)
        Me.GB_Polygon.PerformLayout()
        Me.Abstand_GB.ResumeLayout(False)
        Me.Abstand_GB.PerformLayout()
        Me.TP_Werkzeuge.ResumeLayout(False)
        Me.TP_Werkzeuge.PerformLayout()
        Me.TP_Schadenskonten.ResumeLayout(False)
        Me.TP_Schadenskonten.PerformLayout()
        Me.PNL_GEO_MGRS.ResumeLayout(False)
        Me.PNL_GEO_MGRS.PerformLayout()
        Me.PNL_GEO_UTM.ResumeLayout(False)
        Me.PNL_GEO_UTM.PerformLayout()
        Me.PNL_GEO_DMS.ResumeLayout(False)
        Me.PNL_GEO_DMS.PerformLayout()
        Me.PNL_GEO_DMM.ResumeLayout(False)
        Me.PNL_GEO_DMM.PerformLayout()
        Me.PNL_GEO_DDD.ResumeLayout(False)
        Me.PNL_GEO_DDD.PerformLayout()
        Me.TP_Koordinaten.ResumeLayout(False)
        Me.TP_Koordinaten.PerformLayout()
        Me.TP_Takt_Zeichen.ResumeLayout(False)
        Me.TP_Takt_Zeichen.PerformLayout()
        Me.GB_Zoom_Einstellungen.ResumeLayout(False)
        Me.GB_Zoom_Einstellungen.PerformLayout()
        Me.gbMapStyle.ResumeLayout(False)
        Me.gbMapStyle.PerformLayout()
        Me.Anzeige_GB.ResumeLayout(False)
        Me.Anzeige_GB.PerformLayout()
        Me.TP_Ansicht.ResumeLayout(False)
        Me.TP_Ansicht.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Ort_Straße_PNL.ResumeLayout(False)
        Me.Ort_Straße_PNL.PerformLayout()
        Me.TP_Funktionen.ResumeLayout(False)
        Me.TP_Funktionen.PerformLayout()
        Me.tabKarte.ResumeLayout(False)
        Me.tabKarte.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MENU_Ein_Aus_PNL.ResumeLayout(False)
        Me.MENU_Ein_Aus_PNL.PerformLayout()
        Me.Hintergrunds_PNL.ResumeLayout(False)
        Me.Hintergrunds_PNL.PerformLayout()
        Me.FzgVorauswahl_Hilfs_PNL.ResumeLayout(False)
        Me.FzgVorauswahl_Hilfs_PNL.PerformLayout()
        Me.FzgVorauswahl_PNL.ResumeLayout(False)
        Me.FzgVorauswahl_PNL.PerformLayout()
        Me.CMS_Marker.ResumeLayout(False)
        Me.CMS_Marker.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
