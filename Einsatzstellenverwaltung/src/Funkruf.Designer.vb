Partial Class Funkruf
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Funkruf))
        Me.Uhrzeittimer = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.EST_LBL = New System.Windows.Forms.Label()
        Me.ToolTip_Funkruf = New System.Windows.Forms.ToolTip(Me.components)
        Me.aktuelletstärke_Zahl_LBL = New System.Windows.Forms.Label()
        Me.AkStärke_LBL = New System.Windows.Forms.Label()
        Me.gesamtstärke_Zahl_LBL = New System.Windows.Forms.Label()
        Me.GeStärke_LBL = New System.Windows.Forms.Label()
        Me.Hauptform = New System.Windows.Forms.TabControl()
        Me.Funkruf_status = New System.Windows.Forms.StatusStrip()
        Me.HinweisAngemeldet = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Infofeld = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PG_Datenbank = New System.Windows.Forms.ToolStripProgressBar()
        Me.Nutzermodus_icon = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinzelanwenderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Internet_status_ico = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Internet_Aktivieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.Internet_Deaktivieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Internet_StatusPrüfenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMS_connect_ico = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FMS_Sound_ico = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FMS_warten_ico = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Datumlbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Uhrzeitlbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stärke_DGV = New System.Windows.Forms.DataGridView()
        Me.Stärke_CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GesamtstärkeÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PNL_top = New System.Windows.Forms.Panel()
        Me.Dispo_LBL = New System.Windows.Forms.Label()
        Me.MenüToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportAnfragenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NachschlagewerkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FunkalphabetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FunkschlüsselRettungsdienstToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrganisationsbezogeneKennworteBOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBedeutungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TastenkombinationenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChecklistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangelogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.NachUpdateSiucToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewsAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntwicklungsfortschrittToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SpendenDonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerwaltungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NurStadtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NurRegistrierteHelferAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.EinsätzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinsatzübersichtToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinsatzdatenÄndernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatenbankWählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.EinsatztagebuchToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TonAlarmierungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlarmierteSchleifenLöchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KonfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatenimporterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlarmadressenVerwaltungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleSperrenAufhebenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DisponentenwechselToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnmeldenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatenbankUpdatdeAusführenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModulverwaltungProfilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NachtAnsichtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarcodeKonfigurierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrzeugeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerbrauchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KonfigurierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StammdatenverwaltungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeldungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeldungenDruckenTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeldungenVorschauTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Drucken_FuPro_StärkeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Drucken_FuPro_StandortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Drucken_FuPro_StatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Drucken_FuPro_ASÜ_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Drucken_FuPro_EinsatzinfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Drucken_FuPro_InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenFuProHundeToolStripMenuItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenFuProTaucherToolStripMenuItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StärkeDruckenTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.StärkeVorschauTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LagemeldungDruckenTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleLagemeldungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UntereinsätzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModulverwaltungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Fahrzeugübersicht_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.KachelnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Funkprotokoll_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatzübersicht_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ASÜ_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Betroffenendokumentation_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Durchsagen_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinsatzkräfteRegistrierungTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Hunde_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lagekarte_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Nachrichtenverlauf_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Objektverzeichnis_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Patientendokumentation_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sanitätswachdienst_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Verbrauch_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaucherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelefonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeckerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.NeuesFenster = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrollbehälterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GefahrstoffdatenbankToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LagemeldungendungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoranmeldungRDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelNRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SprechwunschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.RettungskarteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.funkprotokoll_DGV = New System.Windows.Forms.DataGridView()
        Me.Wecker_timer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchnittstelleAbrufen_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Funkruf_status.SuspendLayout()
        CType(Me.Stärke_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Stärke_CMS.SuspendLayout()
        Me.PNL_top.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        CType(Me.funkprotokoll_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Uhrzeittimer
        '
        Me.Uhrzeittimer.Enabled = True
        Me.Uhrzeittimer.Interval = 1000
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'EST_LBL
        '
        Me.EST_LBL.BackColor = System.Drawing.SystemColors.Info
        Me.EST_LBL.Dock = System.Windows.Forms.DockStyle.Left
        Me.EST_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EST_LBL.Location = New System.Drawing.Point(115, 0)
        Me.EST_LBL.Name = "EST_LBL"
        Me.EST_LBL.Size = New System.Drawing.Size(533, 20)
        Me.EST_LBL.TabIndex = 51
        Me.EST_LBL.Text = "Est:"
        Me.EST_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip_Funkruf
        '
        Me.ToolTip_Funkruf.IsBalloon = True
        '
        'aktuelletstärke_Zahl_LBL
        '
        Me.aktuelletstärke_Zahl_LBL.AutoSize = True
        Me.aktuelletstärke_Zahl_LBL.BackColor = System.Drawing.SystemColors.Info
        Me.aktuelletstärke_Zahl_LBL.Dock = System.Windows.Forms.DockStyle.Right
        Me.aktuelletstärke_Zahl_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.aktuelletstärke_Zahl_LBL.Location = New System.Drawing.Point(980, 0)
        Me.aktuelletstärke_Zahl_LBL.Name = "aktuelletstärke_Zahl_LBL"
        Me.aktuelletstärke_Zahl_LBL.Size = New System.Drawing.Size(24, 20)
        Me.aktuelletstärke_Zahl_LBL.TabIndex = 124
        Me.aktuelletstärke_Zahl_LBL.Text = "0 "
        Me.aktuelletstärke_Zahl_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AkStärke_LBL
        '
        Me.AkStärke_LBL.AutoSize = True
        Me.AkStärke_LBL.BackColor = System.Drawing.SystemColors.Info
        Me.AkStärke_LBL.Dock = System.Windows.Forms.DockStyle.Right
        Me.AkStärke_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.AkStärke_LBL.Location = New System.Drawing.Point(803, 0)
        Me.AkStärke_LBL.Name = "AkStärke_LBL"
        Me.AkStärke_LBL.Size = New System.Drawing.Size(177, 20)
        Me.AkStärke_LBL.TabIndex = 123
        Me.AkStärke_LBL.Text = "        Aktuelle Stärke:"
        Me.AkStärke_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gesamtstärke_Zahl_LBL
        '
        Me.gesamtstärke_Zahl_LBL.AutoSize = True
        Me.gesamtstärke_Zahl_LBL.BackColor = System.Drawing.SystemColors.Info
        Me.gesamtstärke_Zahl_LBL.Dock = System.Windows.Forms.DockStyle.Right
        Me.gesamtstärke_Zahl_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.gesamtstärke_Zahl_LBL.Location = New System.Drawing.Point(784, 0)
        Me.gesamtstärke_Zahl_LBL.Name = "gesamtstärke_Zahl_LBL"
        Me.gesamtstärke_Zahl_LBL.Size = New System.Drawing.Size(19, 20)
        Me.gesamtstärke_Zahl_LBL.TabIndex = 120
        Me.gesamtstärke_Zahl_LBL.Text = "0"
        Me.gesamtstärke_Zahl_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GeStärke_LBL
        '
        Me.GeStärke_LBL.AutoSize = True
        Me.GeStärke_LBL.BackColor = System.Drawing.SystemColors.Info
        Me.GeStärke_LBL.Dock = System.Windows.Forms.DockStyle.Right
        Me.GeStärke_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GeStärke_LBL.Location = New System.Drawing.Point(647, 0)
        Me.GeStärke_LBL.Name = "GeStärke_LBL"
        Me.GeStärke_LBL.Size = New System.Drawing.Size(137, 20)
        Me.GeStärke_LBL.TabIndex = 120
        Me.GeStärke_LBL.Text = "Gesamtstärke : "
        Me.GeStärke_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Hauptform
        '
        Me.Hauptform.AllowDrop = True
        Me.Hauptform.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Hauptform.Location = New System.Drawing.Point(0, 52)
        Me.Hauptform.Name = "Hauptform"
        Me.Hauptform.SelectedIndex = 0
        Me.Hauptform.Size = New System.Drawing.Size(1004, 614)
        Me.Hauptform.TabIndex = 60
        Me.Hauptform.Tag = "5 Ton Alarmierung "
        '
        'Funkruf_status
        '
        Me.Funkruf_status.BackColor = System.Drawing.SystemColors.Control
        Me.Funkruf_status.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Funkruf_status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HinweisAngemeldet, Me.Infofeld, Me.PG_Datenbank, Me.Nutzermodus_icon, Me.Internet_status_ico, Me.FMS_connect_ico, Me.FMS_Sound_ico, Me.FMS_warten_ico, Me.Datumlbl, Me.Uhrzeitlbl})
        Me.Funkruf_status.Location = New System.Drawing.Point(0, 666)
        Me.Funkruf_status.Name = "Funkruf_status"
        Me.Funkruf_status.ShowItemToolTips = True
        Me.Funkruf_status.Size = New System.Drawing.Size(1004, 26)
        Me.Funkruf_status.SizingGrip = False
        Me.Funkruf_status.TabIndex = 64
        '
        'HinweisAngemeldet
        '
        Me.HinweisAngemeldet.BackColor = System.Drawing.SystemColors.Control
        Me.HinweisAngemeldet.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.HinweisAngemeldet.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HinweisAngemeldet.ForeColor = System.Drawing.Color.Blue
        Me.HinweisAngemeldet.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.HinweisAngemeldet.Name = "HinweisAngemeldet"
        Me.HinweisAngemeldet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HinweisAngemeldet.Size = New System.Drawing.Size(223, 31)
        Me.HinweisAngemeldet.Text = "Produktkey kostenlos anfordern"
        Me.HinweisAngemeldet.Visible = False
        '
        'Infofeld
        '
        Me.Infofeld.BackColor = System.Drawing.SystemColors.Control
        Me.Infofeld.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Infofeld.ForeColor = System.Drawing.Color.Red
        Me.Infofeld.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.Infofeld.Name = "Infofeld"
        Me.Infofeld.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Infofeld.Size = New System.Drawing.Size(717, 24)
        Me.Infofeld.Spring = True
        Me.Infofeld.Tag = "False"
        '
        'PG_Datenbank
        '
        Me.PG_Datenbank.Name = "PG_Datenbank"
        Me.PG_Datenbank.Size = New System.Drawing.Size(100, 27)
        Me.PG_Datenbank.Visible = False
        '
        'Nutzermodus_icon
        '
        Me.Nutzermodus_icon.BackColor = System.Drawing.SystemColors.Control
        Me.Nutzermodus_icon.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ServerToolStripMenuItem, Me.ClientToolStripMenuItem, Me.EinzelanwenderToolStripMenuItem})
        Me.Nutzermodus_icon.Image = CType(resources.GetObject("Nutzermodus_icon.Image"), System.Drawing.Image)
        Me.Nutzermodus_icon.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.Nutzermodus_icon.Name = "Nutzermodus_icon"
        Me.Nutzermodus_icon.Size = New System.Drawing.Size(33, 24)
        '
        'ServerToolStripMenuItem
        '
        Me.ServerToolStripMenuItem.Name = "ServerToolStripMenuItem"
        Me.ServerToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ServerToolStripMenuItem.Text = "Server"
        Me.ServerToolStripMenuItem.Visible = False
        '
        'ClientToolStripMenuItem
        '
        Me.ClientToolStripMenuItem.Name = "ClientToolStripMenuItem"
        Me.ClientToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ClientToolStripMenuItem.Text = "Client"
        Me.ClientToolStripMenuItem.Visible = False
        '
        'EinzelanwenderToolStripMenuItem
        '
        Me.EinzelanwenderToolStripMenuItem.Name = "EinzelanwenderToolStripMenuItem"
        Me.EinzelanwenderToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.EinzelanwenderToolStripMenuItem.Text = "Einzelanwender"
        Me.EinzelanwenderToolStripMenuItem.Visible = False
        '
        'Internet_status_ico
        '
        Me.Internet_status_ico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Internet_status_ico.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Internet_Aktivieren, Me.Internet_Deaktivieren, Me.ToolStripSeparator10, Me.Internet_StatusPrüfenToolStripMenuItem})
        Me.Internet_status_ico.Image = My.Resources.Resources.getrennt
        Me.Internet_status_ico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Internet_status_ico.Name = "Internet_status_ico"
        Me.Internet_status_ico.Size = New System.Drawing.Size(33, 24)
        Me.Internet_status_ico.Text = "Internet"
        '
        'Internet_Aktivieren
        '
        Me.Internet_Aktivieren.Name = "Internet_Aktivieren"
        Me.Internet_Aktivieren.Size = New System.Drawing.Size(144, 22)
        Me.Internet_Aktivieren.Text = "Aktivieren"
        '
        'Internet_Deaktivieren
        '
        Me.Internet_Deaktivieren.Name = "Internet_Deaktivieren"
        Me.Internet_Deaktivieren.Size = New System.Drawing.Size(144, 22)
        Me.Internet_Deaktivieren.Text = "Deaktivieren"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(141, 6)
        '
        'Internet_StatusPrüfenToolStripMenuItem
        '
        Me.Internet_StatusPrüfenToolStripMenuItem.Name = "Internet_StatusPrüfenToolStripMenuItem"
        Me.Internet_StatusPrüfenToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.Internet_StatusPrüfenToolStripMenuItem.Text = "Status prüfen"
        '
        'FMS_connect_ico
        '
        Me.FMS_connect_ico.BackColor = System.Drawing.SystemColors.Control
        Me.FMS_connect_ico.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.FMS_connect_ico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FMS_connect_ico.Image = CType(resources.GetObject("FMS_connect_ico.Image"), System.Drawing.Image)
        Me.FMS_connect_ico.Margin = New System.Windows.Forms.Padding(0, 1, -5, 1)
        Me.FMS_connect_ico.Name = "FMS_connect_ico"
        Me.FMS_connect_ico.Size = New System.Drawing.Size(24, 24)
        '
        'FMS_Sound_ico
        '
        Me.FMS_Sound_ico.BackColor = System.Drawing.SystemColors.Control
        Me.FMS_Sound_ico.Image = CType(resources.GetObject("FMS_Sound_ico.Image"), System.Drawing.Image)
        Me.FMS_Sound_ico.Name = "FMS_Sound_ico"
        Me.FMS_Sound_ico.Size = New System.Drawing.Size(20, 21)
        Me.FMS_Sound_ico.Visible = False
        '
        'FMS_warten_ico
        '
        Me.FMS_warten_ico.AutoToolTip = True
        Me.FMS_warten_ico.BackColor = System.Drawing.SystemColors.Control
        Me.FMS_warten_ico.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.FMS_warten_ico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FMS_warten_ico.Image = CType(resources.GetObject("FMS_warten_ico.Image"), System.Drawing.Image)
        Me.FMS_warten_ico.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.FMS_warten_ico.Name = "FMS_warten_ico"
        Me.FMS_warten_ico.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.FMS_warten_ico.Size = New System.Drawing.Size(25, 24)
        '
        'Datumlbl
        '
        Me.Datumlbl.BackColor = System.Drawing.SystemColors.Control
        Me.Datumlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Datumlbl.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Datumlbl.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.Datumlbl.Name = "Datumlbl"
        Me.Datumlbl.Size = New System.Drawing.Size(90, 24)
        Me.Datumlbl.Text = "01.12.2011"
        Me.Datumlbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Uhrzeitlbl
        '
        Me.Uhrzeitlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Uhrzeitlbl.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.Uhrzeitlbl.Name = "Uhrzeitlbl"
        Me.Uhrzeitlbl.Size = New System.Drawing.Size(72, 24)
        Me.Uhrzeitlbl.Text = "12:00:00"
        '
        'Stärke_DGV
        '
        Me.Stärke_DGV.AllowUserToAddRows = False
        Me.Stärke_DGV.AllowUserToDeleteRows = False
        Me.Stärke_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Stärke_DGV.Location = New System.Drawing.Point(381, 271)
        Me.Stärke_DGV.Name = "Stärke_DGV"
        Me.Stärke_DGV.ReadOnly = True
        Me.Stärke_DGV.RowHeadersWidth = 62
        Me.Stärke_DGV.Size = New System.Drawing.Size(240, 150)
        Me.Stärke_DGV.TabIndex = 66
        '
        'Stärke_CMS
        '
        Me.Stärke_CMS.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Stärke_CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GesamtstärkeÄndernToolStripMenuItem})
        Me.Stärke_CMS.Name = "Stärke_CMS"
        Me.Stärke_CMS.Size = New System.Drawing.Size(186, 26)
        '
        'GesamtstärkeÄndernToolStripMenuItem
        '
        Me.GesamtstärkeÄndernToolStripMenuItem.Name = "GesamtstärkeÄndernToolStripMenuItem"
        Me.GesamtstärkeÄndernToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.GesamtstärkeÄndernToolStripMenuItem.Text = "Gesamtstärke ändern"
        '
        'PNL_top
        '
        Me.PNL_top.BackColor = System.Drawing.SystemColors.Info
        Me.PNL_top.Controls.Add(Me.GeStärke_LBL)
        Me.PNL_top.Controls.Add(Me.gesamtstärke_Zahl_LBL)
        Me.PNL_top.Controls.Add(Me.EST_LBL)
        Me.PNL_top.Controls.Add(Me.Dispo_LBL)
        Me.PNL_top.Controls.Add(Me.AkStärke_LBL)
        Me.PNL_top.Controls.Add(Me.aktuelletstärke_Zahl_LBL)
        Me.PNL_top.Dock = System.Windows.Forms.DockStyle.Top
        Me.PNL_top.Location = New System.Drawing.Point(0, 32)
        Me.PNL_top.Name = "PNL_top"
        Me.PNL_top.Size = New System.Drawing.Size(1004, 20)
        Me.PNL_top.TabIndex = 67
        '
        'Dispo_LBL
        '
        Me.Dispo_LBL.BackColor = System.Drawing.SystemColors.Info
        Me.Dispo_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dispo_LBL.Dock = System.Windows.Forms.DockStyle.Left
        Me.Dispo_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dispo_LBL.Location = New System.Drawing.Point(0, 0)
        Me.Dispo_LBL.Name = "Dispo_LBL"
        Me.Dispo_LBL.Size = New System.Drawing.Size(115, 20)
        Me.Dispo_LBL.TabIndex = 125
        Me.Dispo_LBL.Text = "Dispo:"
        Me.Dispo_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenüToolStripMenuItem
        '
        Me.MenüToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem, Me.SupportAnfragenToolStripMenuItem, Me.NachschlagewerkToolStripMenuItem, Me.ToolStripSeparator2, Me.AboutToolStripMenuItem, Me.ChangelogToolStripMenuItem, Me.ToolStripSeparator8, Me.NachUpdateSiucToolStripMenuItem, Me.NewsAnzeigenToolStripMenuItem, Me.ToolStripSeparator6, Me.SpendenDonateToolStripMenuItem, Me.ToolStripSeparator1, Me.BeendenToolStripMenuItem})
        Me.MenüToolStripMenuItem.Name = "MenüToolStripMenuItem"
        Me.MenüToolStripMenuItem.Size = New System.Drawing.Size(51, 28)
        Me.MenüToolStripMenuItem.Text = "Menü"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.HilfeToolStripMenuItem.Text = "Handbuch öffnen"
        '
        'SupportAnfragenToolStripMenuItem
        '
        Me.SupportAnfragenToolStripMenuItem.Name = "SupportAnfragenToolStripMenuItem"
        Me.SupportAnfragenToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SupportAnfragenToolStripMenuItem.Text = "Support-Anfrage"
        '
        'NachschlagewerkToolStripMenuItem
        '
        Me.NachschlagewerkToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FunkalphabetToolStripMenuItem, Me.FunkschlüsselRettungsdienstToolStripMenuItem, Me.OrganisationsbezogeneKennworteBOSToolStripMenuItem, Me.StatusBedeutungToolStripMenuItem, Me.TastenkombinationenToolStripMenuItem, Me.ChecklistToolStripMenuItem})
        Me.NachschlagewerkToolStripMenuItem.Name = "NachschlagewerkToolStripMenuItem"
        Me.NachschlagewerkToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.NachschlagewerkToolStripMenuItem.Text = "Nachschlagewerk"
        '
        'FunkalphabetToolStripMenuItem
        '
        Me.FunkalphabetToolStripMenuItem.Name = "FunkalphabetToolStripMenuItem"
        Me.FunkalphabetToolStripMenuItem.Size = New System.Drawing.Size(245, 30)
        Me.FunkalphabetToolStripMenuItem.Text = "Funkalphabet"
        '
        'FunkschlüsselRettungsdienstToolStripMenuItem
        '
        Me.FunkschlüsselRettungsdienstToolStripMenuItem.Image = CType(resources.GetObject("FunkschlüsselRettungsdienstToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FunkschlüsselRettungsdienstToolStripMenuItem.Name = "FunkschlüsselRettungsdienstToolStripMenuItem"
        Me.FunkschlüsselRettungsdienstToolStripMenuItem.Size = New System.Drawing.Size(245, 30)
        Me.FunkschlüsselRettungsdienstToolStripMenuItem.Text = "Funkschlüssel Rettungsdienst"
        '
        'OrganisationsbezogeneKennworteBOSToolStripMenuItem
        '
        Me.OrganisationsbezogeneKennworteBOSToolStripMenuItem.Name = "OrganisationsbezogeneKennworteBOSToolStripMenuItem"
        Me.OrganisationsbezogeneKennworteBOSToolStripMenuItem.Size = New System.Drawing.Size(245, 30)
        Me.OrganisationsbezogeneKennworteBOSToolStripMenuItem.Text = "Kanalübersicht"
        '
        'StatusBedeutungToolStripMenuItem
        '
        Me.StatusBedeutungToolStripMenuItem.Name = "StatusBedeutungToolStripMenuItem"
        Me.StatusBedeutungToolStripMenuItem.Size = New System.Drawing.Size(245, 30)
        Me.StatusBedeutungToolStripMenuItem.Text = "Status Bedeutung "
        '
        'TastenkombinationenToolStripMenuItem
        '
        Me.TastenkombinationenToolStripMenuItem.Name = "TastenkombinationenToolStripMenuItem"
        Me.TastenkombinationenToolStripMenuItem.Size = New System.Drawing.Size(245, 30)
        Me.TastenkombinationenToolStripMenuItem.Text = "Tastenkombinationen"
        '
        'ChecklistToolStripMenuItem
        '
        Me.ChecklistToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ChecklistToolStripMenuItem.Image = My.Resources.Resources.Cheklist
        Me.ChecklistToolStripMenuItem.Name = "ChecklistToolStripMenuItem"
        Me.ChecklistToolStripMenuItem.Size = New System.Drawing.Size(245, 30)
        Me.ChecklistToolStripMenuItem.Text = "Checklist"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(186, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ChangelogToolStripMenuItem
        '
        Me.ChangelogToolStripMenuItem.Name = "ChangelogToolStripMenuItem"
        Me.ChangelogToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ChangelogToolStripMenuItem.Text = "Changelog"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(186, 6)
        '
        'NachUpdateSiucToolStripMenuItem
        '
        Me.NachUpdateSiucToolStripMenuItem.Name = "NachUpdateSiucToolStripMenuItem"
        Me.NachUpdateSiucToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.NachUpdateSiucToolStripMenuItem.Text = "Nach Update suchen"
        '
        'NewsAnzeigenToolStripMenuItem
        '
        Me.NewsAnzeigenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntwicklungsfortschrittToolStripMenuItem})
        Me.NewsAnzeigenToolStripMenuItem.Name = "NewsAnzeigenToolStripMenuItem"
        Me.NewsAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.NewsAnzeigenToolStripMenuItem.Text = "News anzeigen"
        '
        'EntwicklungsfortschrittToolStripMenuItem
        '
        Me.EntwicklungsfortschrittToolStripMenuItem.Name = "EntwicklungsfortschrittToolStripMenuItem"
        Me.EntwicklungsfortschrittToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.EntwicklungsfortschrittToolStripMenuItem.Text = "Entwicklungsfortschritt"
        Me.EntwicklungsfortschrittToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(186, 6)
        '
        'SpendenDonateToolStripMenuItem
        '
        Me.SpendenDonateToolStripMenuItem.BackColor = System.Drawing.Color.Gold
        Me.SpendenDonateToolStripMenuItem.Name = "SpendenDonateToolStripMenuItem"
        Me.SpendenDonateToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SpendenDonateToolStripMenuItem.Text = "Spenden / Donate"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(186, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'VerwaltungToolStripMenuItem
        '
        Me.VerwaltungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NurStadtToolStripMenuItem, Me.NurRegistrierteHelferAnzeigenToolStripMenuItem, Me.ToolStripSeparator7, Me.EinsätzeToolStripMenuItem, Me.DatenbankWählenToolStripMenuItem, Me.ToolStripSeparator5, Me.EinsatztagebuchToolStripMenuItem1, Me.TonAlarmierungToolStripMenuItem, Me.KonfigurationToolStripMenuItem, Me.DatenimporterToolStripMenuItem, Me.AlarmadressenVerwaltungToolStripMenuItem, Me.AlleSperrenAufhebenToolStripMenuItem, Me.ToolStripSeparator3, Me.DisponentenwechselToolStripMenuItem, Me.AnmeldenToolStripMenuItem, Me.DatenbankUpdatdeAusführenToolStripMenuItem, Me.ModulverwaltungProfilToolStripMenuItem, Me.NachtAnsichtToolStripMenuItem, Me.BarcodeKonfigurierenToolStripMenuItem, Me.StammdatenverwaltungToolStripMenuItem})
        Me.VerwaltungToolStripMenuItem.Name = "VerwaltungToolStripMenuItem"
        Me.VerwaltungToolStripMenuItem.Size = New System.Drawing.Size(80, 28)
        Me.VerwaltungToolStripMenuItem.Text = "Verwaltung"
        '
        'NurStadtToolStripMenuItem
        '
        Me.NurStadtToolStripMenuItem.Name = "NurStadtToolStripMenuItem"
        Me.NurStadtToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.NurStadtToolStripMenuItem.Text = "Nur "
        '
        'NurRegistrierteHelferAnzeigenToolStripMenuItem
        '
        Me.NurRegistrierteHelferAnzeigenToolStripMenuItem.Name = "NurRegistrierteHelferAnzeigenToolStripMenuItem"
        Me.NurRegistrierteHelferAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.NurRegistrierteHelferAnzeigenToolStripMenuItem.Text = "Nur registrierte Helfer anzeigen"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(242, 6)
        '
        'EinsätzeToolStripMenuItem
        '
        Me.EinsätzeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinsatzübersichtToolStripMenuItem1, Me.EinsatzdatenÄndernToolStripMenuItem1})
        Me.EinsätzeToolStripMenuItem.Name = "EinsätzeToolStripMenuItem"
        Me.EinsätzeToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.EinsätzeToolStripMenuItem.Text = "Einsätze"
        '
        'EinsatzübersichtToolStripMenuItem1
        '
        Me.EinsatzübersichtToolStripMenuItem1.Name = "EinsatzübersichtToolStripMenuItem1"
        Me.EinsatzübersichtToolStripMenuItem1.Size = New System.Drawing.Size(187, 22)
        Me.EinsatzübersichtToolStripMenuItem1.Text = "Einsatzübersicht"
        Me.EinsatzübersichtToolStripMenuItem1.Visible = False
        '
        'EinsatzdatenÄndernToolStripMenuItem1
        '
        Me.EinsatzdatenÄndernToolStripMenuItem1.Name = "EinsatzdatenÄndernToolStripMenuItem1"
        Me.EinsatzdatenÄndernToolStripMenuItem1.Size = New System.Drawing.Size(187, 22)
        Me.EinsatzdatenÄndernToolStripMenuItem1.Text = "Einsatzdaten ändern"
        '
        'DatenbankWählenToolStripMenuItem
        '
        Me.DatenbankWählenToolStripMenuItem.Name = "DatenbankWählenToolStripMenuItem"
        Me.DatenbankWählenToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.DatenbankWählenToolStripMenuItem.Text = "Datenbank wählen"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(242, 6)
        '
        'EinsatztagebuchToolStripMenuItem1
        '
        Me.EinsatztagebuchToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LöschenToolStripMenuItem1})
        Me.EinsatztagebuchToolStripMenuItem1.Name = "EinsatztagebuchToolStripMenuItem1"
        Me.EinsatztagebuchToolStripMenuItem1.Size = New System.Drawing.Size(245, 22)
        Me.EinsatztagebuchToolStripMenuItem1.Text = "Funkprotokoll"
        Me.EinsatztagebuchToolStripMenuItem1.Visible = False
        '
        'LöschenToolStripMenuItem1
        '
        Me.LöschenToolStripMenuItem1.Name = "LöschenToolStripMenuItem1"
        Me.LöschenToolStripMenuItem1.Size = New System.Drawing.Size(189, 22)
        Me.LöschenToolStripMenuItem1.Text = "Alle Einträge löschen"
        '
        'TonAlarmierungToolStripMenuItem
        '
        Me.TonAlarmierungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlarmierteSchleifenLöchenToolStripMenuItem})
        Me.TonAlarmierungToolStripMenuItem.Name = "TonAlarmierungToolStripMenuItem"
        Me.TonAlarmierungToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.TonAlarmierungToolStripMenuItem.Text = "5 Ton Alarmierung "
        Me.TonAlarmierungToolStripMenuItem.Visible = False
        '
        'AlarmierteSchleifenLöchenToolStripMenuItem
        '
        Me.AlarmierteSchleifenLöchenToolStripMenuItem.Name = "AlarmierteSchleifenLöchenToolStripMenuItem"
        Me.AlarmierteSchleifenLöchenToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.AlarmierteSchleifenLöchenToolStripMenuItem.Text = "Alle alarmierten Schleifen löschen"
        '
        'KonfigurationToolStripMenuItem
        '
        Me.KonfigurationToolStripMenuItem.Name = "KonfigurationToolStripMenuItem"
        Me.KonfigurationToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.KonfigurationToolStripMenuItem.Text = "Konfigurationmenü öffnen"
        Me.KonfigurationToolStripMenuItem.Visible = False
        '
        'DatenimporterToolStripMenuItem
        '
        Me.DatenimporterToolStripMenuItem.Name = "DatenimporterToolStripMenuItem"
        Me.DatenimporterToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.DatenimporterToolStripMenuItem.Text = "Datenimporter öffnen"
        Me.DatenimporterToolStripMenuItem.Visible = False
        '
        'AlarmadressenVerwaltungToolStripMenuItem
        '
        Me.AlarmadressenVerwaltungToolStripMenuItem.Name = "AlarmadressenVerwaltungToolStripMenuItem"
        Me.AlarmadressenVerwaltungToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.AlarmadressenVerwaltungToolStripMenuItem.Text = "Alarmadressen - Verwaltung"
        Me.AlarmadressenVerwaltungToolStripMenuItem.Visible = False
        '
        'AlleSperrenAufhebenToolStripMenuItem
        '
        Me.AlleSperrenAufhebenToolStripMenuItem.Name = "AlleSperrenAufhebenToolStripMenuItem"
        Me.AlleSperrenAufhebenToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.AlleSperrenAufhebenToolStripMenuItem.Text = "Alle Sperren aufheben"
        Me.AlleSperrenAufhebenToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(242, 6)
        Me.ToolStripSeparator3.Visible = False
        '
        'DisponentenwechselToolStripMenuItem
        '
        Me.DisponentenwechselToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.DisponentenwechselToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.DisponentenwechselToolStripMenuItem.Name = "DisponentenwechselToolStripMenuItem"
        Me.DisponentenwechselToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.DisponentenwechselToolStripMenuItem.Text = "Disponentenwechsel"
        '
        'AnmeldenToolStripMenuItem
        '
        Me.AnmeldenToolStripMenuItem.Name = "AnmeldenToolStripMenuItem"
        Me.AnmeldenToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.AnmeldenToolStripMenuItem.Text = "Anmelden"
        '
        'DatenbankUpdatdeAusführenToolStripMenuItem
        '
        Me.DatenbankUpdatdeAusführenToolStripMenuItem.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DatenbankUpdatdeAusführenToolStripMenuItem.Name = "DatenbankUpdatdeAusführenToolStripMenuItem"
        Me.DatenbankUpdatdeAusführenToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.DatenbankUpdatdeAusführenToolStripMenuItem.Text = "Datenbank Update ausführen"
        Me.DatenbankUpdatdeAusführenToolStripMenuItem.Visible = False
        '
        'ModulverwaltungProfilToolStripMenuItem
        '
        Me.ModulverwaltungProfilToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ModulverwaltungProfilToolStripMenuItem.Name = "ModulverwaltungProfilToolStripMenuItem"
        Me.ModulverwaltungProfilToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.ModulverwaltungProfilToolStripMenuItem.Text = "Modulverwaltung - Profil"
        '
        'NachtAnsichtToolStripMenuItem
        '
        Me.NachtAnsichtToolStripMenuItem.Name = "NachtAnsichtToolStripMenuItem"
        Me.NachtAnsichtToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.NachtAnsichtToolStripMenuItem.Text = "Nacht Ansicht"
        '
        'BarcodeKonfigurierenToolStripMenuItem
        '
        Me.BarcodeKonfigurierenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DruckTestToolStripMenuItem, Me.KonfigurierenToolStripMenuItem})
        Me.BarcodeKonfigurierenToolStripMenuItem.Name = "BarcodeKonfigurierenToolStripMenuItem"
        Me.BarcodeKonfigurierenToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.BarcodeKonfigurierenToolStripMenuItem.Text = "Barcode"
        '
        'DruckTestToolStripMenuItem
        '
        Me.DruckTestToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelferToolStripMenuItem, Me.FahrzeugeToolStripMenuItem, Me.VerbrauchToolStripMenuItem})
        Me.DruckTestToolStripMenuItem.Name = "DruckTestToolStripMenuItem"
        Me.DruckTestToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.DruckTestToolStripMenuItem.Text = "Drucken"
        '
        'HelferToolStripMenuItem
        '
        Me.HelferToolStripMenuItem.Name = "HelferToolStripMenuItem"
        Me.HelferToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.HelferToolStripMenuItem.Text = "Helfer"
        '
        'FahrzeugeToolStripMenuItem
        '
        Me.FahrzeugeToolStripMenuItem.Name = "FahrzeugeToolStripMenuItem"
        Me.FahrzeugeToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.FahrzeugeToolStripMenuItem.Text = "Fahrzeuge"
        Me.FahrzeugeToolStripMenuItem.Visible = False
        '
        'VerbrauchToolStripMenuItem
        '
        Me.VerbrauchToolStripMenuItem.Name = "VerbrauchToolStripMenuItem"
        Me.VerbrauchToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.VerbrauchToolStripMenuItem.Text = "Verbrauch"
        '
        'KonfigurierenToolStripMenuItem
        '
        Me.KonfigurierenToolStripMenuItem.Name = "KonfigurierenToolStripMenuItem"
        Me.KonfigurierenToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.KonfigurierenToolStripMenuItem.Text = "Konfigurieren"
        '
        'StammdatenverwaltungToolStripMenuItem
        '
        Me.StammdatenverwaltungToolStripMenuItem.Name = "StammdatenverwaltungToolStripMenuItem"
        Me.StammdatenverwaltungToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.StammdatenverwaltungToolStripMenuItem.Text = "Stammdatenverwaltung"
        Me.StammdatenverwaltungToolStripMenuItem.Visible = False
        '
        'MeldungenToolStripMenuItem
        '
        Me.MeldungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeldungenDruckenTSMI, Me.StärkeDruckenTSMI, Me.LagemeldungDruckenTSMI})
        Me.MeldungenToolStripMenuItem.Name = "MeldungenToolStripMenuItem"
        Me.MeldungenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.MeldungenToolStripMenuItem.Size = New System.Drawing.Size(65, 28)
        Me.MeldungenToolStripMenuItem.Text = "Drucken"
        '
        'MeldungenDruckenTSMI
        '
        Me.MeldungenDruckenTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeldungenVorschauTSMI, Me.DruckenToolStripMenuItem, Me.EinstellungenToolStripMenuItem})
        Me.MeldungenDruckenTSMI.Name = "MeldungenDruckenTSMI"
        Me.MeldungenDruckenTSMI.Size = New System.Drawing.Size(159, 22)
        Me.MeldungenDruckenTSMI.Text = "Funkprotokoll"
        '
        'MeldungenVorschauTSMI
        '
        Me.MeldungenVorschauTSMI.Name = "MeldungenVorschauTSMI"
        Me.MeldungenVorschauTSMI.Size = New System.Drawing.Size(149, 22)
        Me.MeldungenVorschauTSMI.Text = "Vorschau"
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.DruckenToolStripMenuItem.Text = "Drucken"
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Drucken_FuPro_StärkeToolStripMenuItem, Me.Drucken_FuPro_StandortToolStripMenuItem, Me.Drucken_FuPro_StatusToolStripMenuItem, Me.Drucken_FuPro_ASÜ_ToolStripMenuItem, Me.Drucken_FuPro_EinsatzinfoToolStripMenuItem, Me.Drucken_FuPro_InfoToolStripMenuItem, Me.DruckenFuProHundeToolStripMenuItemToolStripMenuItem, Me.DruckenFuProTaucherToolStripMenuItemToolStripMenuItem})
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.EinstellungenToolStripMenuItem.Text = "Einstellungen"
        '
        'Drucken_FuPro_StärkeToolStripMenuItem
        '
        Me.Drucken_FuPro_StärkeToolStripMenuItem.CheckOnClick = True
        Me.Drucken_FuPro_StärkeToolStripMenuItem.Name = "Drucken_FuPro_StärkeToolStripMenuItem"
        Me.Drucken_FuPro_StärkeToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.Drucken_FuPro_StärkeToolStripMenuItem.Text = "Stärke"
        '
        'Drucken_FuPro_StandortToolStripMenuItem
        '
        Me.Drucken_FuPro_StandortToolStripMenuItem.CheckOnClick = True
        Me.Drucken_FuPro_StandortToolStripMenuItem.Name = "Drucken_FuPro_StandortToolStripMenuItem"
        Me.Drucken_FuPro_StandortToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.Drucken_FuPro_StandortToolStripMenuItem.Text = "Standort"
        '
        'Drucken_FuPro_StatusToolStripMenuItem
        '
        Me.Drucken_FuPro_StatusToolStripMenuItem.CheckOnClick = True
        Me.Drucken_FuPro_StatusToolStripMenuItem.Name = "Drucken_FuPro_StatusToolStripMenuItem"
        Me.Drucken_FuPro_StatusToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.Drucken_FuPro_StatusToolStripMenuItem.Text = "Status"
        '
        'Drucken_FuPro_ASÜ_ToolStripMenuItem
        '
        Me.Drucken_FuPro_ASÜ_ToolStripMenuItem.CheckOnClick = True
        Me.Drucken_FuPro_ASÜ_ToolStripMenuItem.Name = "Drucken_FuPro_ASÜ_ToolStripMenuItem"
        Me.Drucken_FuPro_ASÜ_ToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.Drucken_FuPro_ASÜ_ToolStripMenuItem.Text = "Atemschutzü."
        '
        'Drucken_FuPro_EinsatzinfoToolStripMenuItem
        '
        Me.Drucken_FuPro_EinsatzinfoToolStripMenuItem.CheckOnClick = True
        Me.Drucken_FuPro_EinsatzinfoToolStripMenuItem.Name = "Drucken_FuPro_EinsatzinfoToolStripMenuItem"
        Me.Drucken_FuPro_EinsatzinfoToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.Drucken_FuPro_EinsatzinfoToolStripMenuItem.Text = "Einsatzinfo"
        '
        'Drucken_FuPro_InfoToolStripMenuItem
        '
        Me.Drucken_FuPro_InfoToolStripMenuItem.CheckOnClick = True
        Me.Drucken_FuPro_InfoToolStripMenuItem.Name = "Drucken_FuPro_InfoToolStripMenuItem"
        Me.Drucken_FuPro_InfoToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.Drucken_FuPro_InfoToolStripMenuItem.Text = "Sonstiges"
        '
        'DruckenFuProHundeToolStripMenuItemToolStripMenuItem
        '
        Me.DruckenFuProHundeToolStripMenuItemToolStripMenuItem.CheckOnClick = True
        Me.DruckenFuProHundeToolStripMenuItemToolStripMenuItem.Name = "DruckenFuProHundeToolStripMenuItemToolStripMenuItem"
        Me.DruckenFuProHundeToolStripMenuItemToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.DruckenFuProHundeToolStripMenuItemToolStripMenuItem.Text = "Hunde"
        '
        'DruckenFuProTaucherToolStripMenuItemToolStripMenuItem
        '
        Me.DruckenFuProTaucherToolStripMenuItemToolStripMenuItem.CheckOnClick = True
        Me.DruckenFuProTaucherToolStripMenuItemToolStripMenuItem.Name = "DruckenFuProTaucherToolStripMenuItemToolStripMenuItem"
        Me.DruckenFuProTaucherToolStripMenuItemToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.DruckenFuProTaucherToolStripMenuItemToolStripMenuItem.Text = "Taucher"
        '
        'StärkeDruckenTSMI
        '
        Me.StärkeDruckenTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StärkeVorschauTSMI, Me.DruckenToolStripMenuItem1})
        Me.StärkeDruckenTSMI.Name = "StärkeDruckenTSMI"
        Me.StärkeDruckenTSMI.Size = New System.Drawing.Size(159, 22)
        Me.StärkeDruckenTSMI.Text = "Stärkeübersicht"
        '
        'StärkeVorschauTSMI
        '
        Me.StärkeVorschauTSMI.Name = "StärkeVorschauTSMI"
        Me.StärkeVorschauTSMI.Size = New System.Drawing.Size(125, 22)
        Me.StärkeVorschauTSMI.Text = "Vorschau"
        '
        'DruckenToolStripMenuItem1
        '
        Me.DruckenToolStripMenuItem1.Name = "DruckenToolStripMenuItem1"
        Me.DruckenToolStripMenuItem1.Size = New System.Drawing.Size(125, 22)
        Me.DruckenToolStripMenuItem1.Text = "Drucken"
        '
        'LagemeldungDruckenTSMI
        '
        Me.LagemeldungDruckenTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlleLagemeldungenToolStripMenuItem, Me.UntereinsätzeToolStripMenuItem})
        Me.LagemeldungDruckenTSMI.Name = "LagemeldungDruckenTSMI"
        Me.LagemeldungDruckenTSMI.Size = New System.Drawing.Size(159, 22)
        Me.LagemeldungDruckenTSMI.Text = "Lagemeldung"
        '
        'AlleLagemeldungenToolStripMenuItem
        '
        Me.AlleLagemeldungenToolStripMenuItem.Name = "AlleLagemeldungenToolStripMenuItem"
        Me.AlleLagemeldungenToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.AlleLagemeldungenToolStripMenuItem.Text = "Alle Lagemeldungen"
        '
        'UntereinsätzeToolStripMenuItem
        '
        Me.UntereinsätzeToolStripMenuItem.Name = "UntereinsätzeToolStripMenuItem"
        Me.UntereinsätzeToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.UntereinsätzeToolStripMenuItem.Text = "Untereinsätze:"
        '
        'ModulverwaltungToolStripMenuItem
        '
        Me.ModulverwaltungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Fahrzeugübersicht_TSMI, Me.Funkprotokoll_TSMI, Me.Einsatzübersicht_TSMI, Me.ToolStripSeparator4, Me.ASÜ_TSMI, Me.Betroffenendokumentation_TSMI, Me.Durchsagen_TSMI, Me.EinsatzkräfteRegistrierungTSMI, Me.Hunde_TSMI, Me.Lagekarte_TSMI, Me.Nachrichtenverlauf_TSMI, Me.Objektverzeichnis_TSMI, Me.Patientendokumentation_TSMI, Me.Sanitätswachdienst_TSMI, Me.Verbrauch_TSMI, Me.TaucherToolStripMenuItem, Me.TelefonToolStripMenuItem, Me.WeckerToolStripMenuItem, Me.ToolStripSeparator12, Me.NeuesFenster})
        Me.ModulverwaltungToolStripMenuItem.Name = "ModulverwaltungToolStripMenuItem"
        Me.ModulverwaltungToolStripMenuItem.Size = New System.Drawing.Size(113, 28)
        Me.ModulverwaltungToolStripMenuItem.Text = "Modulverwaltung"
        '
        'Fahrzeugübersicht_TSMI
        '
        Me.Fahrzeugübersicht_TSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KachelnToolStripMenuItem})
        Me.Fahrzeugübersicht_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fahrzeugübersicht_TSMI.Image = CType(resources.GetObject("Fahrzeugübersicht_TSMI.Image"), System.Drawing.Image)
        Me.Fahrzeugübersicht_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Fahrzeugübersicht_TSMI.Name = "Fahrzeugübersicht_TSMI"
        Me.Fahrzeugübersicht_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.Fahrzeugübersicht_TSMI.Text = "Fahrzeugübersicht"
        '
        'KachelnToolStripMenuItem
        '
        Me.KachelnToolStripMenuItem.Image = CType(resources.GetObject("KachelnToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KachelnToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.KachelnToolStripMenuItem.Name = "KachelnToolStripMenuItem"
        Me.KachelnToolStripMenuItem.Size = New System.Drawing.Size(145, 38)
        Me.KachelnToolStripMenuItem.Text = "Kacheln"
        '
        'Funkprotokoll_TSMI
        '
        Me.Funkprotokoll_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Funkprotokoll_TSMI.Image = CType(resources.GetObject("Funkprotokoll_TSMI.Image"), System.Drawing.Image)
        Me.Funkprotokoll_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Funkprotokoll_TSMI.Name = "Funkprotokoll_TSMI"
        Me.Funkprotokoll_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.Funkprotokoll_TSMI.Text = "Funkprotokoll"
        '
        'Einsatzübersicht_TSMI
        '
        Me.Einsatzübersicht_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Einsatzübersicht_TSMI.Image = CType(resources.GetObject("Einsatzübersicht_TSMI.Image"), System.Drawing.Image)
        Me.Einsatzübersicht_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Einsatzübersicht_TSMI.Name = "Einsatzübersicht_TSMI"
        Me.Einsatzübersicht_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.Einsatzübersicht_TSMI.Text = "Einsatzübersicht"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(265, 6)
        '
        'ASÜ_TSMI
        '
        Me.ASÜ_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ASÜ_TSMI.Image = CType(resources.GetObject("ASÜ_TSMI.Image"), System.Drawing.Image)
        Me.ASÜ_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ASÜ_TSMI.Name = "ASÜ_TSMI"
        Me.ASÜ_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.ASÜ_TSMI.Text = "Atemschutzüberwachung"
        '
        'Betroffenendokumentation_TSMI
        '
        Me.Betroffenendokumentation_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Betroffenendokumentation_TSMI.Image = CType(resources.GetObject("Betroffenendokumentation_TSMI.Image"), System.Drawing.Image)
        Me.Betroffenendokumentation_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Betroffenendokumentation_TSMI.Name = "Betroffenendokumentation_TSMI"
        Me.Betroffenendokumentation_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.Betroffenendokumentation_TSMI.Text = "Betroffenendokumentation"
        '
        'Durchsagen_TSMI
        '
        Me.Durchsagen_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Durchsagen_TSMI.Image = CType(resources.GetObject("Durchsagen_TSMI.Image"), System.Drawing.Image)
        Me.Durchsagen_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Durchsagen_TSMI.Name = "Durchsagen_TSMI"
        Me.Durchsagen_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.Durchsagen_TSMI.Text = "Durchsagen"
        '
        'EinsatzkräfteRegistrierungTSMI
        '
        Me.EinsatzkräfteRegistrierungTSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.EinsatzkräfteRegistrierungTSMI.Image = CType(resources.GetObject("EinsatzkräfteRegistrierungTSMI.Image"), System.Drawing.Image)
        Me.EinsatzkräfteRegistrierungTSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EinsatzkräfteRegistrierungTSMI.Name = "EinsatzkräfteRegistrierungTSMI"
        Me.EinsatzkräfteRegistrierungTSMI.Size = New System.Drawing.Size(268, 38)
        Me.EinsatzkräfteRegistrierungTSMI.Text = "Einsatzkräfte Registrierung"
        '
        'Hunde_TSMI
        '
        Me.Hunde_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Hunde_TSMI.Image = CType(resources.GetObject("Hunde_TSMI.Image"), System.Drawing.Image)
        Me.Hunde_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Hunde_TSMI.Name = "Hunde_TSMI"
        Me.Hunde_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.Hunde_TSMI.Text = "Hunde"
        '
        'Lagekarte_TSMI
        '
        Me.Lagekarte_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Lagekarte_TSMI.Image = CType(resources.GetObject("Lagekarte_TSMI.Image"), System.Drawing.Image)
        Me.Lagekarte_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Lagekarte_TSMI.Name = "Lagekarte_TSMI"
        Me.Lagekarte_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.Lagekarte_TSMI.Text = "Lagekarte"
        '
        'Nachrichtenverlauf_TSMI
        '
        Me.Nachrichtenverlauf_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nachrichtenverlauf_TSMI.Image = CType(resources.GetObject("Nachrichtenverlauf_TSMI.Image"), System.Drawing.Image)
        Me.Nachrichtenverlauf_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Nachrichtenverlauf_TSMI.Name = "Nachrichtenverlauf_TSMI"
        Me.Nachrichtenverlauf_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.Nachrichtenverlauf_TSMI.Text = "Nachrichtenverlauf"
        '
        'Objektverzeichnis_TSMI
        '
        Me.Objektverzeichnis_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objektverzeichnis_TSMI.Image = CType(resources.GetObject("Objektverzeichnis_TSMI.Image"), System.Drawing.Image)
        Me.Objektverzeichnis_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Objektverzeichnis_TSMI.Name = "Objektverzeichnis_TSMI"
        Me.Objektverzeichnis_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.Objektverzeichnis_TSMI.Text = "Objektverzeichnis"
        '
        'Patientendokumentation_TSMI
        '
        Me.Patientendokumentation_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Patientendokumentation_TSMI.Image = CType(resources.GetObject("Patientendokumentation_TSMI.Image"), System.Drawing.Image)
        Me.Patientendokumentation_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Patientendokumentation_TSMI.Name = "Patientendokumentation_TSMI"
        Me.Patientendokumentation_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.Patientendokumentation_TSMI.Text = "Patientendokumentation"
        '
        'Sanitätswachdienst_TSMI
        '
        Me.Sanitätswachdienst_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Sanitätswachdienst_TSMI.Image = CType(resources.GetObject("Sanitätswachdienst_TSMI.Image"), System.Drawing.Image)
        Me.Sanitätswachdienst_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Sanitätswachdienst_TSMI.Name = "Sanitätswachdienst_TSMI"
        Me.Sanitätswachdienst_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.Sanitätswachdienst_TSMI.Text = "Sanitätswachdienst"
        '
        'Verbrauch_TSMI
        '
        Me.Verbrauch_TSMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Verbrauch_TSMI.Image = CType(resources.GetObject("Verbrauch_TSMI.Image"), System.Drawing.Image)
        Me.Verbrauch_TSMI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Verbrauch_TSMI.Name = "Verbrauch_TSMI"
        Me.Verbrauch_TSMI.Size = New System.Drawing.Size(268, 38)
        Me.Verbrauch_TSMI.Text = "Verbrauch"
        '
        'TaucherToolStripMenuItem
        '
        Me.TaucherToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.TaucherToolStripMenuItem.Image = My.Resources.Resources.taucher
        Me.TaucherToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TaucherToolStripMenuItem.Name = "TaucherToolStripMenuItem"
        Me.TaucherToolStripMenuItem.Size = New System.Drawing.Size(268, 38)
        Me.TaucherToolStripMenuItem.Text = "Taucher"
        '
        'TelefonToolStripMenuItem
        '
        Me.TelefonToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.TelefonToolStripMenuItem.Image = My.Resources.Resources.TEL
        Me.TelefonToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TelefonToolStripMenuItem.Name = "TelefonToolStripMenuItem"
        Me.TelefonToolStripMenuItem.Size = New System.Drawing.Size(268, 38)
        Me.TelefonToolStripMenuItem.Text = "Telefon"
        '
        'WeckerToolStripMenuItem
        '
        Me.WeckerToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.WeckerToolStripMenuItem.Image = My.Resources.Resources.wecker
        Me.WeckerToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.WeckerToolStripMenuItem.Name = "WeckerToolStripMenuItem"
        Me.WeckerToolStripMenuItem.Size = New System.Drawing.Size(268, 38)
        Me.WeckerToolStripMenuItem.Text = "Wecker"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(265, 6)
        '
        'NeuesFenster
        '
        Me.NeuesFenster.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NeuesFenster.Name = "NeuesFenster"
        Me.NeuesFenster.Size = New System.Drawing.Size(268, 38)
        Me.NeuesFenster.Text = "Modul in neuem Fenster"
        '
        'AbrollbehälterToolStripMenuItem
        '
        Me.AbrollbehälterToolStripMenuItem.Name = "AbrollbehälterToolStripMenuItem"
        Me.AbrollbehälterToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.AbrollbehälterToolStripMenuItem.Size = New System.Drawing.Size(95, 28)
        Me.AbrollbehälterToolStripMenuItem.Text = "Abrollbehälter"
        Me.AbrollbehälterToolStripMenuItem.ToolTipText = "Abrollbehälter / Anhänger Verwalten"
        '
        'GefahrstoffdatenbankToolStripMenuItem
        '
        Me.GefahrstoffdatenbankToolStripMenuItem.Name = "GefahrstoffdatenbankToolStripMenuItem"
        Me.GefahrstoffdatenbankToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.GefahrstoffdatenbankToolStripMenuItem.Size = New System.Drawing.Size(136, 28)
        Me.GefahrstoffdatenbankToolStripMenuItem.Text = "Gefahrstoffdatenbank"
        Me.GefahrstoffdatenbankToolStripMenuItem.ToolTipText = "Gefahrstoffdatenbank öffnen"
        '
        'LagemeldungendungToolStripMenuItem
        '
        Me.LagemeldungendungToolStripMenuItem.Name = "LagemeldungendungToolStripMenuItem"
        Me.LagemeldungendungToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.LagemeldungendungToolStripMenuItem.Size = New System.Drawing.Size(96, 28)
        Me.LagemeldungendungToolStripMenuItem.Text = "Lagemeldung"
        '
        'VoranmeldungRDToolStripMenuItem
        '
        Me.VoranmeldungRDToolStripMenuItem.Name = "VoranmeldungRDToolStripMenuItem"
        Me.VoranmeldungRDToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.VoranmeldungRDToolStripMenuItem.Size = New System.Drawing.Size(121, 28)
        Me.VoranmeldungRDToolStripMenuItem.Text = "Voranmeldung RD"
        '
        'TelNRToolStripMenuItem
        '
        Me.TelNRToolStripMenuItem.Name = "TelNRToolStripMenuItem"
        Me.TelNRToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.TelNRToolStripMenuItem.Size = New System.Drawing.Size(87, 28)
        Me.TelNRToolStripMenuItem.Text = "Telefonbuch"
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.ShortcutKeys = CType((((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(51, 28)
        Me.ResetToolStripMenuItem.Text = "Reset"
        Me.ResetToolStripMenuItem.Visible = False
        '
        'SprechwunschToolStripMenuItem
        '
        Me.SprechwunschToolStripMenuItem.Name = "SprechwunschToolStripMenuItem"
        Me.SprechwunschToolStripMenuItem.Size = New System.Drawing.Size(26, 28)
        Me.SprechwunschToolStripMenuItem.Text = "5"
        Me.SprechwunschToolStripMenuItem.Visible = False
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuStrip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenüToolStripMenuItem, Me.VerwaltungToolStripMenuItem, Me.MeldungenToolStripMenuItem, Me.ModulverwaltungToolStripMenuItem, Me.AbrollbehälterToolStripMenuItem, Me.GefahrstoffdatenbankToolStripMenuItem, Me.LagemeldungendungToolStripMenuItem, Me.VoranmeldungRDToolStripMenuItem, Me.TelNRToolStripMenuItem, Me.RettungskarteToolStripMenuItem, Me.ResetToolStripMenuItem, Me.SprechwunschToolStripMenuItem, Me.LizenzToolStripMenuItem})
        Me.MenuStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip.Size = New System.Drawing.Size(1004, 32)
        Me.MenuStrip.TabIndex = 31
        Me.MenuStrip.Text = "MenuStrip"
        '
        'RettungskarteToolStripMenuItem
        '
        Me.RettungskarteToolStripMenuItem.Image = CType(resources.GetObject("RettungskarteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RettungskarteToolStripMenuItem.Name = "RettungskarteToolStripMenuItem"
        Me.RettungskarteToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.RettungskarteToolStripMenuItem.Size = New System.Drawing.Size(101, 28)
        Me.RettungskarteToolStripMenuItem.Text = "Rettungsk."
        '
        'LizenzToolStripMenuItem
        '
        Me.LizenzToolStripMenuItem.Name = "LizenzToolStripMenuItem"
        Me.LizenzToolStripMenuItem.Size = New System.Drawing.Size(55, 28)
        Me.LizenzToolStripMenuItem.Text = "Lizenz"
        Me.LizenzToolStripMenuItem.Visible = False
        '
        'funkprotokoll_DGV
        '
        Me.funkprotokoll_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.funkprotokoll_DGV.Location = New System.Drawing.Point(630, 271)
        Me.funkprotokoll_DGV.Name = "funkprotokoll_DGV"
        Me.funkprotokoll_DGV.RowHeadersWidth = 62
        Me.funkprotokoll_DGV.Size = New System.Drawing.Size(240, 150)
        Me.funkprotokoll_DGV.TabIndex = 125
        '
        'Wecker_timer
        '
        Me.Wecker_timer.Interval = 60000
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(28, 20)
        Me.ToolStripMenuItem1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'SchnittstelleAbrufen_Timer
        '
        Me.SchnittstelleAbrufen_Timer.Enabled = True
        Me.SchnittstelleAbrufen_Timer.Interval = 30000
        '
        'Funkruf
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1004, 692)
        Me.Controls.Add(Me.Hauptform)
        Me.Controls.Add(Me.funkprotokoll_DGV)
        Me.Controls.Add(Me.PNL_top)
        Me.Controls.Add(Me.Funkruf_status)
        Me.Controls.Add(Me.Stärke_DGV)
        Me.Controls.Add(Me.MenuStrip)
        Me.DoubleBuffered = True
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.MinimumSize = New System.Drawing.Size(1019, 725)
        Me.Name = "Funkruf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einsatzstellenverwaltung"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Funkruf_status.ResumeLayout(False)
        Me.Funkruf_status.PerformLayout()
        CType(Me.Stärke_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Stärke_CMS.ResumeLayout(False)
        Me.PNL_top.ResumeLayout(False)
        Me.PNL_top.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        CType(Me.funkprotokoll_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
