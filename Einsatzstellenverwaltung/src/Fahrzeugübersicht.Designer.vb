Partial Class Fahrzeugübersicht
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LV_Fahrzeugliste = New System.Windows.Forms.ListView()
        Me.Funkrufname = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Typ = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Stadt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Ortswehr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Kennzeichen = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Status_CL = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Besatzung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Standort = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Bereitschaft = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Orga = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Haupt_Orga = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel_info_LBL = New System.Windows.Forms.Label()
        Me.FZ_bearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.FZ_bearbeitung2_PNL = New System.Windows.Forms.Panel()
        Me.Alarmadressen_LV = New System.Windows.Forms.ListView()
        Me.Alarmadresse = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Alarmweg = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Trägerfahrzeug_Abfrage_CB = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Trägerfahrzeug_CB = New System.Windows.Forms.CheckBox()
        Me.Organisation_Typ_CB = New System.Windows.Forms.ComboBox()
        Me.Bearbeitung_Button_PNL = New System.Windows.Forms.Panel()
        Me.Nur_für_Einsatz_anlegen_CB = New System.Windows.Forms.CheckBox()
        Me.Fahrzeugabbruch_BTN = New System.Windows.Forms.Button()
        Me.Fahrzeug_variabel_BTN = New System.Windows.Forms.Button()
        Me.Fahrzeug_PNL = New System.Windows.Forms.Panel()
        Me.OrganisationLabel = New System.Windows.Forms.Label()
        Me.Funkruf_CB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.FMS_GB = New System.Windows.Forms.GroupBox()
        Me.FMS_Auswerten_CB = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FMS_TXT = New System.Windows.Forms.TextBox()
        Me.stadt_CB = New System.Windows.Forms.ComboBox()
        Me.besatzung_txt = New System.Windows.Forms.MaskedTextBox()
        Me.ortswehr_CB = New System.Windows.Forms.ComboBox()
        Me.typ_CB = New System.Windows.Forms.ComboBox()
        Me.standort_CB = New System.Windows.Forms.TextBox()
        Me.Bereitschaften_LBL = New System.Windows.Forms.Label()
        Me.besatzunglbl = New System.Windows.Forms.Label()
        Me.Bereitschaften_CB = New System.Windows.Forms.ComboBox()
        Me.standortlbl = New System.Windows.Forms.Label()
        Me.Organisationlist_CB = New System.Windows.Forms.ComboBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.StadLabel = New System.Windows.Forms.Label()
        Me.status_CB = New System.Windows.Forms.ComboBox()
        Me.WehrOv = New System.Windows.Forms.Label()
        Me.Kennzeichen_txt = New System.Windows.Forms.TextBox()
        Me.Funkruflabel = New System.Windows.Forms.Label()
        Me.Typlabel = New System.Windows.Forms.Label()
        Me.Kennzeichenlabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BTN_Gruppieren = New System.Windows.Forms.Button()
        Me.CB_Gruppierung = New System.Windows.Forms.ComboBox()
        Me.FZ_EIN_AUS_PNL = New System.Windows.Forms.Panel()
        Me.FahrzeugStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status1TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status2TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status3TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status4TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status5TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status6TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status7TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status8TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status9TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status0TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.StandortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StandortändernTSTB = New System.Windows.Forms.ToolStripTextBox()
        Me.BesatzungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.RückmeldungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FunksprücheMarkierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LagemeldungendungAufnehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoranmeldungAufnehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeckerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.FMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMS_JaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMS_NeinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMS_FragenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FZ_TSM = New System.Windows.Forms.MenuStrip()
        Me.FahrzeugeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleBesatzungenLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleStatus2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleEintägeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mehrereAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip_Funkruf = New System.Windows.Forms.ToolTip(Me.components)
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.FZ_bearbeitung_PNL.SuspendLayout()
        Me.FZ_bearbeitung2_PNL.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Bearbeitung_Button_PNL.SuspendLayout()
        Me.Fahrzeug_PNL.SuspendLayout()
        Me.FMS_GB.SuspendLayout()
        Me.FZ_EIN_AUS_PNL.SuspendLayout()
        Me.FahrzeugStrip.SuspendLayout()
        Me.FZ_TSM.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV_Fahrzeugliste
        '
        Me.LV_Fahrzeugliste.BackColor = System.Drawing.SystemColors.Window
        Me.LV_Fahrzeugliste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Funkrufname, Me.Typ, Me.Stadt, Me.Ortswehr, Me.Kennzeichen, Me.Status_CL, Me.Besatzung, Me.Standort, Me.Bereitschaft, Me.Orga, Me.Haupt_Orga})
        Me.LV_Fahrzeugliste.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV_Fahrzeugliste.FullRowSelect = True
        Me.LV_Fahrzeugliste.GridLines = True
        Me.LV_Fahrzeugliste.HideSelection = False
        Me.LV_Fahrzeugliste.Location = New System.Drawing.Point(226, 0)
        Me.LV_Fahrzeugliste.Name = "LV_Fahrzeugliste"
        Me.LV_Fahrzeugliste.Size = New System.Drawing.Size(769, 596)
        Me.LV_Fahrzeugliste.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LV_Fahrzeugliste.TabIndex = 75
        Me.LV_Fahrzeugliste.TabStop = False
        Me.LV_Fahrzeugliste.UseCompatibleStateImageBehavior = False
        Me.LV_Fahrzeugliste.View = System.Windows.Forms.View.Details
        '
        'Funkrufname
        '
        Me.Funkrufname.Text = "Funkruf"
        '
        'Typ
        '
        Me.Typ.Text = "Typ"
        Me.Typ.Width = 77
        '
        'Stadt
        '
        Me.Stadt.Text = "Stadt"
        Me.Stadt.Width = 90
        '
        'Ortswehr
        '
        Me.Ortswehr.Text = "Wehr / OV"
        Me.Ortswehr.Width = 99
        '
        'Kennzeichen
        '
        Me.Kennzeichen.Text = "KFZ"
        Me.Kennzeichen.Width = 40
        '
        'Status_CL
        '
        Me.Status_CL.Text = "Status"
        Me.Status_CL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Status_CL.Width = 45
        '
        'Besatzung
        '
        Me.Besatzung.Text = "Besatzung"
        Me.Besatzung.Width = 90
        '
        'Standort
        '
        Me.Standort.Text = "Standort"
        Me.Standort.Width = 69
        '
        'Bereitschaft
        '
        Me.Bereitschaft.Text = "Bereitschaft"
        Me.Bereitschaft.Width = 78
        '
        'Orga
        '
        Me.Orga.Text = "Organisation"
        Me.Orga.Width = 85
        '
        'Haupt_Orga
        '
        Me.Haupt_Orga.Text = ""
        Me.Haupt_Orga.Width = 0
        '
        'Panel_info_LBL
        '
        Me.Panel_info_LBL.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel_info_LBL.Cursor = System.Windows.Forms.Cursors.PanWest
        Me.Panel_info_LBL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_info_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_info_LBL.Location = New System.Drawing.Point(0, 0)
        Me.Panel_info_LBL.Name = "Panel_info_LBL"
        Me.Panel_info_LBL.Size = New System.Drawing.Size(10, 596)
        Me.Panel_info_LBL.TabIndex = 121
        '
        'FZ_bearbeitung_PNL
        '
        Me.FZ_bearbeitung_PNL.BackColor = System.Drawing.SystemColors.Control
        Me.FZ_bearbeitung_PNL.Controls.Add(Me.FZ_bearbeitung2_PNL)
        Me.FZ_bearbeitung_PNL.Controls.Add(Me.Fahrzeug_PNL)
        Me.FZ_bearbeitung_PNL.Controls.Add(Me.Label1)
        Me.FZ_bearbeitung_PNL.Controls.Add(Me.BTN_Gruppieren)
        Me.FZ_bearbeitung_PNL.Controls.Add(Me.CB_Gruppierung)
        Me.FZ_bearbeitung_PNL.Dock = System.Windows.Forms.DockStyle.Left
        Me.FZ_bearbeitung_PNL.Location = New System.Drawing.Point(0, 0)
        Me.FZ_bearbeitung_PNL.Name = "FZ_bearbeitung_PNL"
        Me.FZ_bearbeitung_PNL.Size = New System.Drawing.Size(216, 596)
        Me.FZ_bearbeitung_PNL.TabIndex = 120
        '
        'FZ_bearbeitung2_PNL
        '
        Me.FZ_bearbeitung2_PNL.Controls.Add(Me.Alarmadressen_LV)
        Me.FZ_bearbeitung2_PNL.Controls.Add(Me.Panel1)
        Me.FZ_bearbeitung2_PNL.Controls.Add(Me.Bearbeitung_Button_PNL)
        Me.FZ_bearbeitung2_PNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FZ_bearbeitung2_PNL.Location = New System.Drawing.Point(0, 311)
        Me.FZ_bearbeitung2_PNL.Name = "FZ_bearbeitung2_PNL"
        Me.FZ_bearbeitung2_PNL.Size = New System.Drawing.Size(216, 285)
        Me.FZ_bearbeitung2_PNL.TabIndex = 124
        Me.FZ_bearbeitung2_PNL.Visible = False
        '
        'Alarmadressen_LV
        '
        Me.Alarmadressen_LV.CausesValidation = False
        Me.Alarmadressen_LV.CheckBoxes = True
        Me.Alarmadressen_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Alarmadresse, Me.id, Me.Alarmweg})
        Me.Alarmadressen_LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Alarmadressen_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.Alarmadressen_LV.HideSelection = False
        Me.Alarmadressen_LV.Location = New System.Drawing.Point(0, 68)
        Me.Alarmadressen_LV.Margin = New System.Windows.Forms.Padding(2)
        Me.Alarmadressen_LV.MultiSelect = False
        Me.Alarmadressen_LV.Name = "Alarmadressen_LV"
        Me.Alarmadressen_LV.ShowItemToolTips = True
        Me.Alarmadressen_LV.Size = New System.Drawing.Size(216, 168)
        Me.Alarmadressen_LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.Alarmadressen_LV.TabIndex = 156
        Me.Alarmadressen_LV.UseCompatibleStateImageBehavior = False
        Me.Alarmadressen_LV.View = System.Windows.Forms.View.Details
        '
        'Alarmadresse
        '
        Me.Alarmadresse.Text = "Alarmadresse"
        Me.Alarmadresse.Width = 169
        '
        'id
        '
        Me.id.Text = "ID"
        Me.id.Width = 0
        '
        'Alarmweg
        '
        Me.Alarmweg.Text = "Alarmweg"
        Me.Alarmweg.Width = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Trägerfahrzeug_Abfrage_CB)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Trägerfahrzeug_CB)
        Me.Panel1.Controls.Add(Me.Organisation_Typ_CB)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(216, 68)
        Me.Panel1.TabIndex = 157
        '
        'Trägerfahrzeug_Abfrage_CB
        '
        Me.Trägerfahrzeug_Abfrage_CB.AutoSize = True
        Me.Trägerfahrzeug_Abfrage_CB.Enabled = False
        Me.Trägerfahrzeug_Abfrage_CB.Location = New System.Drawing.Point(2, 43)
        Me.Trägerfahrzeug_Abfrage_CB.Name = "Trägerfahrzeug_Abfrage_CB"
        Me.Trägerfahrzeug_Abfrage_CB.Size = New System.Drawing.Size(203, 17)
        Me.Trägerfahrzeug_Abfrage_CB.TabIndex = 121
        Me.Trägerfahrzeug_Abfrage_CB.Text = "aut. Anhänger Abfrage bei Status 3/4"
        Me.Trägerfahrzeug_Abfrage_CB.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(2, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 154
        Me.Label6.Text = "Organisation Typ"
        '
        'Trägerfahrzeug_CB
        '
        Me.Trägerfahrzeug_CB.AutoSize = True
        Me.Trägerfahrzeug_CB.Location = New System.Drawing.Point(2, 28)
        Me.Trägerfahrzeug_CB.Name = "Trägerfahrzeug_CB"
        Me.Trägerfahrzeug_CB.Size = New System.Drawing.Size(86, 17)
        Me.Trägerfahrzeug_CB.TabIndex = 12
        Me.Trägerfahrzeug_CB.Text = "Zugfahrzeug"
        Me.Trägerfahrzeug_CB.UseVisualStyleBackColor = True
        '
        'Organisation_Typ_CB
        '
        Me.Organisation_Typ_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Organisation_Typ_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Organisation_Typ_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Organisation_Typ_CB.Items.AddRange(New Object() {"ASB", "BF", "DLRG", "DRK", "FF", "JUH", "MHD", "RHS", "THW", "WF"})
        Me.Organisation_Typ_CB.Location = New System.Drawing.Point(93, 2)
        Me.Organisation_Typ_CB.Name = "Organisation_Typ_CB"
        Me.Organisation_Typ_CB.Size = New System.Drawing.Size(107, 21)
        Me.Organisation_Typ_CB.Sorted = True
        Me.Organisation_Typ_CB.TabIndex = 153
        '
        'Bearbeitung_Button_PNL
        '
        Me.Bearbeitung_Button_PNL.Controls.Add(Me.Nur_für_Einsatz_anlegen_CB)
        Me.Bearbeitung_Button_PNL.Controls.Add(Me.Fahrzeugabbruch_BTN)
        Me.Bearbeitung_Button_PNL.Controls.Add(Me.Fahrzeug_variabel_BTN)
        Me.Bearbeitung_Button_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bearbeitung_Button_PNL.Location = New System.Drawing.Point(0, 236)
        Me.Bearbeitung_Button_PNL.Margin = New System.Windows.Forms.Padding(2)
        Me.Bearbeitung_Button_PNL.Name = "Bearbeitung_Button_PNL"
        Me.Bearbeitung_Button_PNL.Size = New System.Drawing.Size(216, 49)
        Me.Bearbeitung_Button_PNL.TabIndex = 157
        '
        'Nur_für_Einsatz_anlegen_CB
        '
        Me.Nur_für_Einsatz_anlegen_CB.AutoSize = True
        Me.Nur_für_Einsatz_anlegen_CB.Location = New System.Drawing.Point(19, 5)
        Me.Nur_für_Einsatz_anlegen_CB.Name = "Nur_für_Einsatz_anlegen_CB"
        Me.Nur_für_Einsatz_anlegen_CB.Size = New System.Drawing.Size(170, 17)
        Me.Nur_für_Einsatz_anlegen_CB.TabIndex = 11
        Me.Nur_für_Einsatz_anlegen_CB.Text = "Nur für diesen Einsatz anlegen"
        Me.Nur_für_Einsatz_anlegen_CB.UseVisualStyleBackColor = True
        Me.Nur_für_Einsatz_anlegen_CB.Visible = False
        '
        'Fahrzeugabbruch_BTN
        '
        Me.Fahrzeugabbruch_BTN.BackColor = System.Drawing.Color.Red
        Me.Fahrzeugabbruch_BTN.ForeColor = System.Drawing.Color.White
        Me.Fahrzeugabbruch_BTN.Location = New System.Drawing.Point(123, 23)
        Me.Fahrzeugabbruch_BTN.Name = "Fahrzeugabbruch_BTN"
        Me.Fahrzeugabbruch_BTN.Size = New System.Drawing.Size(75, 23)
        Me.Fahrzeugabbruch_BTN.TabIndex = 14
        Me.Fahrzeugabbruch_BTN.Text = "Abbruch"
        Me.Fahrzeugabbruch_BTN.UseVisualStyleBackColor = False
        '
        'Fahrzeug_variabel_BTN
        '
        Me.Fahrzeug_variabel_BTN.BackColor = System.Drawing.Color.Lime
        Me.Fahrzeug_variabel_BTN.Location = New System.Drawing.Point(10, 23)
        Me.Fahrzeug_variabel_BTN.Name = "Fahrzeug_variabel_BTN"
        Me.Fahrzeug_variabel_BTN.Size = New System.Drawing.Size(100, 23)
        Me.Fahrzeug_variabel_BTN.TabIndex = 13
        Me.Fahrzeug_variabel_BTN.Text = "var"
        Me.Fahrzeug_variabel_BTN.UseVisualStyleBackColor = False
        '
        'Fahrzeug_PNL
        '
        Me.Fahrzeug_PNL.Controls.Add(Me.OrganisationLabel)
        Me.Fahrzeug_PNL.Controls.Add(Me.Funkruf_CB)
        Me.Fahrzeug_PNL.Controls.Add(Me.FMS_GB)
        Me.Fahrzeug_PNL.Controls.Add(Me.stadt_CB)
        Me.Fahrzeug_PNL.Controls.Add(Me.besatzung_txt)
        Me.Fahrzeug_PNL.Controls.Add(Me.ortswehr_CB)
        Me.Fahrzeug_PNL.Controls.Add(Me.typ_CB)
        Me.Fahrzeug_PNL.Controls.Add(Me.standort_CB)
        Me.Fahrzeug_PNL.Controls.Add(Me.Bereitschaften_LBL)
        Me.Fahrzeug_PNL.Controls.Add(Me.besatzunglbl)
        Me.Fahrzeug_PNL.Controls.Add(Me.Bereitschaften_CB)
        Me.Fahrzeug_PNL.Controls.Add(Me.standortlbl)
        Me.Fahrzeug_PNL.Controls.Add(Me.Organisationlist_CB)
        Me.Fahrzeug_PNL.Controls.Add(Me.StatusLabel)
        Me.Fahrzeug_PNL.Controls.Add(Me.StadLabel)
        Me.Fahrzeug_PNL.Controls.Add(Me.status_CB)
        Me.Fahrzeug_PNL.Controls.Add(Me.WehrOv)
        Me.Fahrzeug_PNL.Controls.Add(Me.Kennzeichen_txt)
        Me.Fahrzeug_PNL.Controls.Add(Me.Funkruflabel)
        Me.Fahrzeug_PNL.Controls.Add(Me.Typlabel)
        Me.Fahrzeug_PNL.Controls.Add(Me.Kennzeichenlabel)
        Me.Fahrzeug_PNL.Dock = System.Windows.Forms.DockStyle.Top
        Me.Fahrzeug_PNL.Location = New System.Drawing.Point(0, 0)
        Me.Fahrzeug_PNL.Name = "Fahrzeug_PNL"
        Me.Fahrzeug_PNL.Size = New System.Drawing.Size(216, 311)
        Me.Fahrzeug_PNL.TabIndex = 124
        '
        'OrganisationLabel
        '
        Me.OrganisationLabel.AutoSize = True
        Me.OrganisationLabel.Location = New System.Drawing.Point(3, 9)
        Me.OrganisationLabel.Name = "OrganisationLabel"
        Me.OrganisationLabel.Size = New System.Drawing.Size(66, 13)
        Me.OrganisationLabel.TabIndex = 89
        Me.OrganisationLabel.Text = "Organisation"
        '
        'Funkruf_CB
        '
        Me.Funkruf_CB.FilterRule = Nothing
        Me.Funkruf_CB.FormattingEnabled = True
        Me.Funkruf_CB.Location = New System.Drawing.Point(78, 31)
        Me.Funkruf_CB.Name = "Funkruf_CB"
        Me.Funkruf_CB.PropertySelector = Nothing
        Me.Funkruf_CB.Size = New System.Drawing.Size(130, 21)
        Me.Funkruf_CB.SuggestBoxHeight = 96
        Me.Funkruf_CB.SuggestListOrderRule = Nothing
        Me.Funkruf_CB.TabIndex = 2
        Me.ToolTip_Funkruf.SetToolTip(Me.Funkruf_CB, "Filtert nach Funkrufname z.B. XX-00-00 oder unsauber 00-00")
        '
        'FMS_GB
        '
        Me.FMS_GB.Controls.Add(Me.FMS_Auswerten_CB)
        Me.FMS_GB.Controls.Add(Me.Label3)
        Me.FMS_GB.Controls.Add(Me.Label2)
        Me.FMS_GB.Controls.Add(Me.FMS_TXT)
        Me.FMS_GB.Location = New System.Drawing.Point(5, 254)
        Me.FMS_GB.Name = "FMS_GB"
        Me.FMS_GB.Size = New System.Drawing.Size(207, 57)
        Me.FMS_GB.TabIndex = 125
        Me.FMS_GB.TabStop = False
        Me.FMS_GB.Text = "FMS ( optional)"
        Me.FMS_GB.Visible = False
        '
        'FMS_Auswerten_CB
        '
        Me.FMS_Auswerten_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FMS_Auswerten_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.FMS_Auswerten_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FMS_Auswerten_CB.FormattingEnabled = True
        Me.FMS_Auswerten_CB.Items.AddRange(New Object() {"ja", "nein", "Fragen"})
        Me.FMS_Auswerten_CB.Location = New System.Drawing.Point(77, 36)
        Me.FMS_Auswerten_CB.Name = "FMS_Auswerten_CB"
        Me.FMS_Auswerten_CB.Size = New System.Drawing.Size(124, 21)
        Me.FMS_Auswerten_CB.TabIndex = 126
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 143
        Me.Label3.Text = " Auswertung"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 142
        Me.Label2.Text = "FMS"
        '
        'FMS_TXT
        '
        Me.FMS_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FMS_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.FMS_TXT.Location = New System.Drawing.Point(77, 10)
        Me.FMS_TXT.MaxLength = 8
        Me.FMS_TXT.Name = "FMS_TXT"
        Me.FMS_TXT.Size = New System.Drawing.Size(62, 20)
        Me.FMS_TXT.TabIndex = 141
        '
        'stadt_CB
        '
        Me.stadt_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.stadt_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.stadt_CB.BackColor = System.Drawing.SystemColors.Window
        Me.stadt_CB.FormattingEnabled = True
        Me.stadt_CB.Location = New System.Drawing.Point(78, 156)
        Me.stadt_CB.Name = "stadt_CB"
        Me.stadt_CB.Size = New System.Drawing.Size(130, 21)
        Me.stadt_CB.Sorted = True
        Me.stadt_CB.TabIndex = 7
        Me.ToolTip_Funkruf.SetToolTip(Me.stadt_CB, "Filtert alle  FZ aus ""Musterstadt""")
        '
        'besatzung_txt
        '
        Me.besatzung_txt.BackColor = System.Drawing.SystemColors.Window
        Me.besatzung_txt.Enabled = False
        Me.besatzung_txt.Location = New System.Drawing.Point(78, 131)
        Me.besatzung_txt.Mask = "0 \/ 0 \/ 0"
        Me.besatzung_txt.Name = "besatzung_txt"
        Me.besatzung_txt.Size = New System.Drawing.Size(130, 20)
        Me.besatzung_txt.TabIndex = 6
        '
        'ortswehr_CB
        '
        Me.ortswehr_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ortswehr_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ortswehr_CB.BackColor = System.Drawing.SystemColors.Window
        Me.ortswehr_CB.FormattingEnabled = True
        Me.ortswehr_CB.Location = New System.Drawing.Point(78, 181)
        Me.ortswehr_CB.Name = "ortswehr_CB"
        Me.ortswehr_CB.Size = New System.Drawing.Size(130, 21)
        Me.ortswehr_CB.Sorted = True
        Me.ortswehr_CB.TabIndex = 8
        Me.ToolTip_Funkruf.SetToolTip(Me.ortswehr_CB, "Filtert alle FZ aus dem OV / der  Wehr ""Musterstadt""")
        '
        'typ_CB
        '
        Me.typ_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.typ_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.typ_CB.BackColor = System.Drawing.SystemColors.Window
        Me.typ_CB.Location = New System.Drawing.Point(78, 56)
        Me.typ_CB.Name = "typ_CB"
        Me.typ_CB.Size = New System.Drawing.Size(130, 21)
        Me.typ_CB.Sorted = True
        Me.typ_CB.TabIndex = 3
        Me.ToolTip_Funkruf.SetToolTip(Me.typ_CB, "Filtert Typ z.B.: RTW, LF,TLF usw.")
        '
        'standort_CB
        '
        Me.standort_CB.BackColor = System.Drawing.SystemColors.Window
        Me.standort_CB.Enabled = False
        Me.standort_CB.Location = New System.Drawing.Point(78, 106)
        Me.standort_CB.Name = "standort_CB"
        Me.standort_CB.Size = New System.Drawing.Size(130, 20)
        Me.standort_CB.TabIndex = 5
        Me.ToolTip_Funkruf.SetToolTip(Me.standort_CB, "Möglichkeit den Standort des FZ zu ändern")
        '
        'Bereitschaften_LBL
        '
        Me.Bereitschaften_LBL.AutoSize = True
        Me.Bereitschaften_LBL.Location = New System.Drawing.Point(3, 209)
        Me.Bereitschaften_LBL.Name = "Bereitschaften_LBL"
        Me.Bereitschaften_LBL.Size = New System.Drawing.Size(75, 13)
        Me.Bereitschaften_LBL.TabIndex = 117
        Me.Bereitschaften_LBL.Text = "Bereitschaften"
        '
        'besatzunglbl
        '
        Me.besatzunglbl.AutoSize = True
        Me.besatzunglbl.Location = New System.Drawing.Point(3, 134)
        Me.besatzunglbl.Name = "besatzunglbl"
        Me.besatzunglbl.Size = New System.Drawing.Size(57, 13)
        Me.besatzunglbl.TabIndex = 78
        Me.besatzunglbl.Text = "Besatzung"
        '
        'Bereitschaften_CB
        '
        Me.Bereitschaften_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Bereitschaften_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Bereitschaften_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Bereitschaften_CB.FormattingEnabled = True
        Me.Bereitschaften_CB.Location = New System.Drawing.Point(78, 206)
        Me.Bereitschaften_CB.Name = "Bereitschaften_CB"
        Me.Bereitschaften_CB.Size = New System.Drawing.Size(130, 21)
        Me.Bereitschaften_CB.Sorted = True
        Me.Bereitschaften_CB.TabIndex = 9
        Me.ToolTip_Funkruf.SetToolTip(Me.Bereitschaften_CB, "Filtert alle FZ aus der Bereitschaft ""Musterstadt""")
        '
        'standortlbl
        '
        Me.standortlbl.AutoSize = True
        Me.standortlbl.Location = New System.Drawing.Point(3, 109)
        Me.standortlbl.Name = "standortlbl"
        Me.standortlbl.Size = New System.Drawing.Size(47, 13)
        Me.standortlbl.TabIndex = 77
        Me.standortlbl.Text = "Standort"
        '
        'Organisationlist_CB
        '
        Me.Organisationlist_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Organisationlist_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Organisationlist_CB.BackColor = System.Drawing.Color.White
        Me.Organisationlist_CB.FormattingEnabled = True
        Me.Organisationlist_CB.Items.AddRange(New Object() {"Bergwacht", "Bundeswehr", "DLRG", "Feuerwehr", "Polizei", "Rettungsdienst", "Rettungshundestaffel", "THW", "Wasserwacht"})
        Me.Organisationlist_CB.Location = New System.Drawing.Point(78, 6)
        Me.Organisationlist_CB.Name = "Organisationlist_CB"
        Me.Organisationlist_CB.Size = New System.Drawing.Size(130, 21)
        Me.Organisationlist_CB.Sorted = True
        Me.Organisationlist_CB.TabIndex = 1
        Me.Organisationlist_CB.TabStop = False
        Me.ToolTip_Funkruf.SetToolTip(Me.Organisationlist_CB, "Organisation wählen ")
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(3, 84)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(37, 13)
        Me.StatusLabel.TabIndex = 76
        Me.StatusLabel.Text = "Status"
        '
        'StadLabel
        '
        Me.StadLabel.AutoSize = True
        Me.StadLabel.Location = New System.Drawing.Point(3, 159)
        Me.StadLabel.Name = "StadLabel"
        Me.StadLabel.Size = New System.Drawing.Size(32, 13)
        Me.StadLabel.TabIndex = 69
        Me.StadLabel.Text = "Stadt"
        '
        'status_CB
        '
        Me.status_CB.BackColor = System.Drawing.SystemColors.Window
        Me.status_CB.Enabled = False
        Me.status_CB.FormattingEnabled = True
        Me.status_CB.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "0"})
        Me.status_CB.Location = New System.Drawing.Point(78, 81)
        Me.status_CB.MaxLength = 1
        Me.status_CB.Name = "status_CB"
        Me.status_CB.Size = New System.Drawing.Size(130, 21)
        Me.status_CB.TabIndex = 4
        Me.ToolTip_Funkruf.SetToolTip(Me.status_CB, "Möglichkeit den Status des FZ zu ändern")
        '
        'WehrOv
        '
        Me.WehrOv.AutoSize = True
        Me.WehrOv.Location = New System.Drawing.Point(3, 184)
        Me.WehrOv.Name = "WehrOv"
        Me.WehrOv.Size = New System.Drawing.Size(69, 13)
        Me.WehrOv.TabIndex = 70
        Me.WehrOv.Text = "Ortswehr/OV"
        '
        'Kennzeichen_txt
        '
        Me.Kennzeichen_txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Kennzeichen_txt.BackColor = System.Drawing.SystemColors.Window
        Me.Kennzeichen_txt.Location = New System.Drawing.Point(78, 231)
        Me.Kennzeichen_txt.Name = "Kennzeichen_txt"
        Me.Kennzeichen_txt.Size = New System.Drawing.Size(130, 20)
        Me.Kennzeichen_txt.TabIndex = 10
        Me.ToolTip_Funkruf.SetToolTip(Me.Kennzeichen_txt, "Filtert alle  FZ mit dem Kenzeichen  xx-xx-000(0) bzw. xx-000(0)")
        '
        'Funkruflabel
        '
        Me.Funkruflabel.AutoSize = True
        Me.Funkruflabel.Location = New System.Drawing.Point(3, 34)
        Me.Funkruflabel.Name = "Funkruflabel"
        Me.Funkruflabel.Size = New System.Drawing.Size(43, 13)
        Me.Funkruflabel.TabIndex = 71
        Me.Funkruflabel.Text = "Funkruf"
        '
        'Typlabel
        '
        Me.Typlabel.AutoSize = True
        Me.Typlabel.Location = New System.Drawing.Point(3, 59)
        Me.Typlabel.Name = "Typlabel"
        Me.Typlabel.Size = New System.Drawing.Size(25, 13)
        Me.Typlabel.TabIndex = 73
        Me.Typlabel.Text = "Typ"
        '
        'Kennzeichenlabel
        '
        Me.Kennzeichenlabel.AutoSize = True
        Me.Kennzeichenlabel.Location = New System.Drawing.Point(3, 234)
        Me.Kennzeichenlabel.Name = "Kennzeichenlabel"
        Me.Kennzeichenlabel.Size = New System.Drawing.Size(69, 13)
        Me.Kennzeichenlabel.TabIndex = 72
        Me.Kennzeichenlabel.Text = "Kennzeichen"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 556)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 13)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = "Fahrzeuge gruppieren nach:"
        '
        'BTN_Gruppieren
        '
        Me.BTN_Gruppieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Gruppieren.Location = New System.Drawing.Point(142, 570)
        Me.BTN_Gruppieren.Name = "BTN_Gruppieren"
        Me.BTN_Gruppieren.Size = New System.Drawing.Size(68, 23)
        Me.BTN_Gruppieren.TabIndex = 123
        Me.BTN_Gruppieren.Text = "Gruppieren"
        Me.BTN_Gruppieren.UseVisualStyleBackColor = True
        '
        'CB_Gruppierung
        '
        Me.CB_Gruppierung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CB_Gruppierung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Gruppierung.FormattingEnabled = True
        Me.CB_Gruppierung.Items.AddRange(New Object() {"Typ", "Stadt", "Wehr / OV", "Status", "Bereitschaft", "Organisation", "Deaktiviert"})
        Me.CB_Gruppierung.Location = New System.Drawing.Point(8, 572)
        Me.CB_Gruppierung.Name = "CB_Gruppierung"
        Me.CB_Gruppierung.Size = New System.Drawing.Size(128, 21)
        Me.CB_Gruppierung.TabIndex = 123
        '
        'FZ_EIN_AUS_PNL
        '
        Me.FZ_EIN_AUS_PNL.Controls.Add(Me.Panel_info_LBL)
        Me.FZ_EIN_AUS_PNL.Dock = System.Windows.Forms.DockStyle.Left
        Me.FZ_EIN_AUS_PNL.Location = New System.Drawing.Point(216, 0)
        Me.FZ_EIN_AUS_PNL.Name = "FZ_EIN_AUS_PNL"
        Me.FZ_EIN_AUS_PNL.Size = New System.Drawing.Size(10, 596)
        Me.FZ_EIN_AUS_PNL.TabIndex = 122
        '
        'FahrzeugStrip
        '
        Me.FahrzeugStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.FahrzeugStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusToolStripMenuItem, Me.StandortToolStripMenuItem, Me.BesatzungToolStripMenuItem, Me.ToolStripSeparator9, Me.RückmeldungToolStripMenuItem, Me.FunksprücheMarkierenToolStripMenuItem, Me.LagemeldungendungAufnehmenToolStripMenuItem, Me.VoranmeldungAufnehmenToolStripMenuItem, Me.WeckerToolStripMenuItem, Me.ToolStripSeparator1, Me.FMSToolStripMenuItem})
        Me.FahrzeugStrip.Name = "ContextMenuStrip1"
        Me.FahrzeugStrip.Size = New System.Drawing.Size(217, 236)
        '
        'StatusToolStripMenuItem
        '
        Me.StatusToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Status1TSMI, Me.Status2TSMI, Me.Status3TSMI, Me.Status4TSMI, Me.Status5TSMI, Me.Status6TSMI, Me.Status7TSMI, Me.Status8TSMI, Me.Status9TSMI, Me.Status0TSMI})
        Me.StatusToolStripMenuItem.Name = "StatusToolStripMenuItem"
        Me.StatusToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.StatusToolStripMenuItem.Text = "Status"
        '
        'Status1TSMI
        '
        Me.Status1TSMI.Name = "Status1TSMI"
        Me.Status1TSMI.Size = New System.Drawing.Size(180, 22)
        Me.Status1TSMI.Text = "1"
        '
        'Status2TSMI
        '
        Me.Status2TSMI.Name = "Status2TSMI"
        Me.Status2TSMI.Size = New System.Drawing.Size(180, 22)
        Me.Status2TSMI.Text = "2"
        '
        'Status3TSMI
        '
        Me.Status3TSMI.Name = "Status3TSMI"
        Me.Status3TSMI.Size = New System.Drawing.Size(180, 22)
        Me.Status3TSMI.Text = "3"
        '
        'Status4TSMI
        '
        Me.Status4TSMI.Name = "Status4TSMI"
        Me.Status4TSMI.Size = New System.Drawing.Size(180, 22)
        Me.Status4TSMI.Text = "4"
        '
        'Status5TSMI
        '
        Me.Status5TSMI.Name = "Status5TSMI"
        Me.Status5TSMI.Size = New System.Drawing.Size(180, 22)
        Me.Status5TSMI.Text = "5"
        '
        'Status6TSMI
        '
        Me.Status6TSMI.Name = "Status6TSMI"
        Me.Status6TSMI.Size = New System.Drawing.Size(180, 22)
        Me.Status6TSMI.Text = "6"
        '
        'Status7TSMI
        '
        Me.Status7TSMI.Name = "Status7TSMI"
        Me.Status7TSMI.Size = New System.Drawing.Size(180, 22)
        Me.Status7TSMI.Text = "7"
        '
        'Status8TSMI
        '
        Me.Status8TSMI.Name = "Status8TSMI"
        Me.Status8TSMI.Size = New System.Drawing.Size(180, 22)
        Me.Status8TSMI.Text = "8"
        '
        'Status9TSMI
        '
        Me.Status9TSMI.Name = "Status9TSMI"
        Me.Status9TSMI.Size = New System.Drawing.Size(180, 22)
        Me.Status9TSMI.Text = "9"
        '
        'Status0TSMI
        '
        Me.Status0TSMI.Name = "Status0TSMI"
        Me.Status0TSMI.Size = New System.Drawing.Size(180, 22)
        Me.Status0TSMI.Text = "0"
        '
        'StandortToolStripMenuItem
        '
        Me.StandortToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StandortändernTSTB})
        Me.StandortToolStripMenuItem.Name = "StandortToolStripMenuItem"
        Me.StandortToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.StandortToolStripMenuItem.Text = "Standort"
        '
        'StandortändernTSTB
        '
        Me.StandortändernTSTB.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StandortändernTSTB.Name = "StandortändernTSTB"
        Me.StandortändernTSTB.Size = New System.Drawing.Size(100, 23)
        '
        'BesatzungToolStripMenuItem
        '
        Me.BesatzungToolStripMenuItem.Name = "BesatzungToolStripMenuItem"
        Me.BesatzungToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.BesatzungToolStripMenuItem.Text = "Besatzung"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(213, 6)
        '
        'RückmeldungToolStripMenuItem
        '
        Me.RückmeldungToolStripMenuItem.Name = "RückmeldungToolStripMenuItem"
        Me.RückmeldungToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.RückmeldungToolStripMenuItem.Text = "Rückmeldung"
        '
        'FunksprücheMarkierenToolStripMenuItem
        '
        Me.FunksprücheMarkierenToolStripMenuItem.Name = "FunksprücheMarkierenToolStripMenuItem"
        Me.FunksprücheMarkierenToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.FunksprücheMarkierenToolStripMenuItem.Text = "Funksprüche anzeigen"
        '
        'LagemeldungendungAufnehmenToolStripMenuItem
        '
        Me.LagemeldungendungAufnehmenToolStripMenuItem.Name = "LagemeldungendungAufnehmenToolStripMenuItem"
        Me.LagemeldungendungAufnehmenToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.LagemeldungendungAufnehmenToolStripMenuItem.Text = "Lagemeldung aufnehmen"
        '
        'VoranmeldungAufnehmenToolStripMenuItem
        '
        Me.VoranmeldungAufnehmenToolStripMenuItem.Name = "VoranmeldungAufnehmenToolStripMenuItem"
        Me.VoranmeldungAufnehmenToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.VoranmeldungAufnehmenToolStripMenuItem.Text = "Voranmeldung aufnehmen"
        Me.VoranmeldungAufnehmenToolStripMenuItem.Visible = False
        '
        'WeckerToolStripMenuItem
        '
        Me.WeckerToolStripMenuItem.Name = "WeckerToolStripMenuItem"
        Me.WeckerToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.WeckerToolStripMenuItem.Text = "Wecker"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(213, 6)
        '
        'FMSToolStripMenuItem
        '
        Me.FMSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FMS_JaToolStripMenuItem, Me.FMS_NeinToolStripMenuItem, Me.FMS_FragenToolStripMenuItem})
        Me.FMSToolStripMenuItem.Name = "FMSToolStripMenuItem"
        Me.FMSToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.FMSToolStripMenuItem.Text = "FMS Auswertung :"
        '
        'FMS_JaToolStripMenuItem
        '
        Me.FMS_JaToolStripMenuItem.Name = "FMS_JaToolStripMenuItem"
        Me.FMS_JaToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.FMS_JaToolStripMenuItem.Text = "ja"
        '
        'FMS_NeinToolStripMenuItem
        '
        Me.FMS_NeinToolStripMenuItem.Name = "FMS_NeinToolStripMenuItem"
        Me.FMS_NeinToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.FMS_NeinToolStripMenuItem.Text = "nein"
        '
        'FMS_FragenToolStripMenuItem
        '
        Me.FMS_FragenToolStripMenuItem.Name = "FMS_FragenToolStripMenuItem"
        Me.FMS_FragenToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.FMS_FragenToolStripMenuItem.Text = "Fragen"
        '
        'FZ_TSM
        '
        Me.FZ_TSM.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.FZ_TSM.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.FZ_TSM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FahrzeugeToolStripMenuItem})
        Me.FZ_TSM.Location = New System.Drawing.Point(0, 0)
        Me.FZ_TSM.Name = "FZ_TSM"
        Me.FZ_TSM.Padding = New System.Windows.Forms.Padding(4, 1, 0, 1)
        Me.FZ_TSM.Size = New System.Drawing.Size(995, 21)
        Me.FZ_TSM.TabIndex = 123
        Me.FZ_TSM.Text = "Menü"
        Me.FZ_TSM.Visible = False
        '
        'FahrzeugeToolStripMenuItem
        '
        Me.FahrzeugeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlleBesatzungenLöschenToolStripMenuItem, Me.AlleStatus2ToolStripMenuItem, Me.ToolStripSeparator6, Me.NeuToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.AlleEintägeLöschenToolStripMenuItem, Me.ToolStripSeparator4, Me.mehrereAnlegenToolStripMenuItem})
        Me.FahrzeugeToolStripMenuItem.Name = "FahrzeugeToolStripMenuItem"
        Me.FahrzeugeToolStripMenuItem.Size = New System.Drawing.Size(50, 19)
        Me.FahrzeugeToolStripMenuItem.Text = "Menü"
        '
        'AlleBesatzungenLöschenToolStripMenuItem
        '
        Me.AlleBesatzungenLöschenToolStripMenuItem.Name = "AlleBesatzungenLöschenToolStripMenuItem"
        Me.AlleBesatzungenLöschenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AlleBesatzungenLöschenToolStripMenuItem.Text = "Alle Besatzungen löschen"
        '
        'AlleStatus2ToolStripMenuItem
        '
        Me.AlleStatus2ToolStripMenuItem.Name = "AlleStatus2ToolStripMenuItem"
        Me.AlleStatus2ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AlleStatus2ToolStripMenuItem.Text = "Alle Fahrzeuge Status 2"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(205, 6)
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ÄndernToolStripMenuItem.Text = "Ändern"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'AlleEintägeLöschenToolStripMenuItem
        '
        Me.AlleEintägeLöschenToolStripMenuItem.Enabled = False
        Me.AlleEintägeLöschenToolStripMenuItem.Name = "AlleEintägeLöschenToolStripMenuItem"
        Me.AlleEintägeLöschenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AlleEintägeLöschenToolStripMenuItem.Text = "Alle Fahrzeuge löschen"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(205, 6)
        '
        'mehrereAnlegenToolStripMenuItem
        '
        Me.mehrereAnlegenToolStripMenuItem.Name = "mehrereAnlegenToolStripMenuItem"
        Me.mehrereAnlegenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.mehrereAnlegenToolStripMenuItem.Text = "mehrere anlegen"
        '
        'ToolTip_Funkruf
        '
        Me.ToolTip_Funkruf.IsBalloon = True
        '
        'Fahrzeugübersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LV_Fahrzeugliste)
        Me.Controls.Add(Me.FZ_EIN_AUS_PNL)
        Me.Controls.Add(Me.FZ_bearbeitung_PNL)
        Me.Controls.Add(Me.FZ_TSM)
        Me.Name = "Fahrzeugübersicht"
        Me.Size = New System.Drawing.Size(995, 596)
        Me.FZ_bearbeitung_PNL.ResumeLayout(False)
        Me.FZ_bearbeitung_PNL.PerformLayout()
        Me.FZ_bearbeitung2_PNL.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Bearbeitung_Button_PNL.ResumeLayout(False)
        Me.Bearbeitung_Button_PNL.PerformLayout()
        Me.Fahrzeug_PNL.ResumeLayout(False)
        Me.Fahrzeug_PNL.PerformLayout()
        Me.FMS_GB.ResumeLayout(False)
        Me.FMS_GB.PerformLayout()
        Me.FZ_EIN_AUS_PNL.ResumeLayout(False)
        Me.FahrzeugStrip.ResumeLayout(False)
        Me.FZ_TSM.ResumeLayout(False)
        Me.FZ_TSM.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
