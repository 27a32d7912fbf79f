Partial Class Lagemeldung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lagemeldung))
        Me.Gefahrstoffnummerbox = New System.Windows.Forms.GroupBox()
        Me.gefahrstoffblatt_BTN = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GSG_Freitext_TXT = New System.Windows.Forms.TextBox()
        Me.Gefahrennummer = New System.Windows.Forms.Label()
        Me.UNnr = New System.Windows.Forms.Label()
        Me.Gefahrstoffnummer_txt = New System.Windows.Forms.TextBox()
        Me.UnNummer_txt = New System.Windows.Forms.TextBox()
        Me.Meldungvon = New System.Windows.Forms.Label()
        Me.Lagewiegemeldet_CB = New System.Windows.Forms.CheckBox()
        Me.GSGEinsatz_CB = New System.Windows.Forms.CheckBox()
        Me.Meldungzeit_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Uhrzeit = New System.Windows.Forms.Label()
        Me.Rettungsdienst_GB = New System.Windows.Forms.GroupBox()
        Me.Pat_Doku_CB = New System.Windows.Forms.CheckBox()
        Me.Betr_Doku_CB = New System.Windows.Forms.CheckBox()
        Me.Betroffene_TXT = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.WerteLBL = New System.Windows.Forms.Label()
        Me.verm_gerett = New System.Windows.Forms.Label()
        Me.gerettet_TXT = New System.Windows.Forms.TextBox()
        Me.tote_TXT = New System.Windows.Forms.TextBox()
        Me.Tote = New System.Windows.Forms.Label()
        Me.vermisst_TXT = New System.Windows.Forms.TextBox()
        Me.Vermisst = New System.Windows.Forms.Label()
        Me.verletzt_TXT = New System.Windows.Forms.TextBox()
        Me.Verletzte = New System.Windows.Forms.Label()
        Me.Alarmstichwortbox = New System.Windows.Forms.GroupBox()
        Me.Stichwort_CB = New System.Windows.Forms.ComboBox()
        Me.Feuerwehr_CB = New System.Windows.Forms.CheckBox()
        Me.RD_CB = New System.Windows.Forms.CheckBox()
        Me.Polizei_CB = New System.Windows.Forms.CheckBox()
        Me.THW_CB = New System.Windows.Forms.CheckBox()
        Me.DLRG_CB = New System.Windows.Forms.CheckBox()
        Me.Energieversorger_CB = New System.Windows.Forms.CheckBox()
        Me.DBNot_CB = New System.Windows.Forms.CheckBox()
        Me.KMRD_CB = New System.Windows.Forms.CheckBox()
        Me.benötigteKräfte = New System.Windows.Forms.GroupBox()
        Me.Wasserwacht_CB = New System.Windows.Forms.CheckBox()
        Me.Rettungshundestaffel_CB = New System.Windows.Forms.CheckBox()
        Me.Notfallseelsorge_CB = New System.Windows.Forms.CheckBox()
        Me.Sichtung_GB = New System.Windows.Forms.GroupBox()
        Me.ZweiteSichtungPanel = New System.Windows.Forms.Panel()
        Me.Patdoku2_CB = New System.Windows.Forms.CheckBox()
        Me.blau2_TXT = New System.Windows.Forms.TextBox()
        Me.blau2_LBL = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Werte2Sichtungübertragen_BTN = New System.Windows.Forms.Button()
        Me.grün2_LBL = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gelb2_LBL = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rot2_LBL = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.schwarz2_LBL = New System.Windows.Forms.Panel()
        Me.LNA_CB = New System.Windows.Forms.CheckBox()
        Me.gelb2_TXT = New System.Windows.Forms.TextBox()
        Me.grün2_TXT = New System.Windows.Forms.TextBox()
        Me.rot2_TXT = New System.Windows.Forms.TextBox()
        Me.schwarz2_TXT = New System.Windows.Forms.TextBox()
        Me.ErsteSichtungPanel = New System.Windows.Forms.Panel()
        Me.blau1_TXT = New System.Windows.Forms.TextBox()
        Me.Patdoku1_CB = New System.Windows.Forms.CheckBox()
        Me.blau1_LBL = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.FW_RB = New System.Windows.Forms.RadioButton()
        Me.RA_RB = New System.Windows.Forms.RadioButton()
        Me.NA_RB = New System.Windows.Forms.RadioButton()
        Me.Werte1Sichtungübertragen_BTN = New System.Windows.Forms.Button()
        Me.grün1_LBL = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gelb1_LBL = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rot1_LBL = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.gelb1_TXT = New System.Windows.Forms.TextBox()
        Me.schwarz1_LBL = New System.Windows.Forms.Panel()
        Me.grün1_TXT = New System.Windows.Forms.TextBox()
        Me.rot1_TXT = New System.Windows.Forms.TextBox()
        Me.schwarz1_TXT = New System.Windows.Forms.TextBox()
        Me.zweite_Sichtung_RB = New System.Windows.Forms.RadioButton()
        Me.sichtungtxt = New System.Windows.Forms.Label()
        Me.erste_Sichtung_RB = New System.Windows.Forms.RadioButton()
        Me.keine_Sichtung_RB = New System.Windows.Forms.RadioButton()
        Me.Lagemeldung_aufgenommen_von_LBL = New System.Windows.Forms.Label()
        Me.Lagetext_GB = New System.Windows.Forms.GroupBox()
        Me.Lagetextleeren_BTN = New System.Windows.Forms.Button()
        Me.Lagetext_TXT = New System.Windows.Forms.RichTextBox()
        Me.Stichworte_BTN = New System.Windows.Forms.Button()
        Me.Einsatz_CB = New System.Windows.Forms.ComboBox()
        Me.ToolTip_Lagemeldung = New System.Windows.Forms.ToolTip(Me.components)
        Me.Lagemeldungdrucken_BTN = New System.Windows.Forms.Button()
        Me.übernehmen_BTN = New System.Windows.Forms.Button()
        Me.Felder_leeren_BTN = New System.Windows.Forms.Button()
        Me.abbrechen_BTN = New System.Windows.Forms.Button()
        Me.Manvbox = New System.Windows.Forms.GroupBox()
        Me.MANVlage_PB = New System.Windows.Forms.PictureBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Nachforderung_TXT = New System.Windows.Forms.RichTextBox()
        Me.Lagemeldung_Version_DGV = New System.Windows.Forms.DataGridView()
        Me.ID_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lagemeldung_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CBX_E_Offen = New System.Windows.Forms.CheckBox()
        Me.CBX_E_LAUFEND = New System.Windows.Forms.CheckBox()
        Me.CBX_E_ABGESCHLOSSEN = New System.Windows.Forms.CheckBox()
        Me.E_Anzeige_LBL = New System.Windows.Forms.Label()
        Me.Lagemeldung_PNL = New System.Windows.Forms.Panel()
        Me.Meldeinfo_GB = New System.Windows.Forms.GroupBox()
        Me.Meldungvon_CB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.Datum_lbl = New System.Windows.Forms.Label()
        Me.Datum_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Neu_BTN = New System.Windows.Forms.Button()
        Me.Editieren_BTN = New System.Windows.Forms.Button()
        Me.Gefahrstoffnummerbox.SuspendLayout()
        Me.Rettungsdienst_GB.SuspendLayout()
        Me.Alarmstichwortbox.SuspendLayout()
        Me.benötigteKräfte.SuspendLayout()
        Me.Sichtung_GB.SuspendLayout()
        Me.ZweiteSichtungPanel.SuspendLayout()
        Me.blau2_LBL.SuspendLayout()
        Me.grün2_LBL.SuspendLayout()
        Me.gelb2_LBL.SuspendLayout()
        Me.rot2_LBL.SuspendLayout()
        Me.ErsteSichtungPanel.SuspendLayout()
        Me.blau1_LBL.SuspendLayout()
        Me.grün1_LBL.SuspendLayout()
        Me.gelb1_LBL.SuspendLayout()
        Me.rot1_LBL.SuspendLayout()
        Me.Lagetext_GB.SuspendLayout()
        Me.Manvbox.SuspendLayout()
        CType(Me.MANVlage_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Lagemeldung_Version_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lagemeldung_PNL.SuspendLayout()
        Me.Meldeinfo_GB.SuspendLayout()
        Me.SuspendLayout()
        '
        'Gefahrstoffnummerbox
        '
        Me.Gefahrstoffnummerbox.Controls.Add(Me.gefahrstoffblatt_BTN)
        Me.Gefahrstoffnummerbox.Controls.Add(Me.Label10)
        Me.Gefahrstoffnummerbox.Controls.Add(Me.GSG_Freitext_TXT)
        Me.Gefahrstoffnummerbox.Controls.Add(Me.Gefahrennummer)
        Me.Gefahrstoffnummerbox.Controls.Add(Me.UNnr)
        Me.Gefahrstoffnummerbox.Controls.Add(Me.Gefahrstoffnummer_txt)
        Me.Gefahrstoffnummerbox.Controls.Add(Me.UnNummer_txt)
        Me.Gefahrstoffnummerbox.Enabled = False
        Me.Gefahrstoffnummerbox.Location = New System.Drawing.Point(599, 81)
        Me.Gefahrstoffnummerbox.Name = "Gefahrstoffnummerbox"
        Me.Gefahrstoffnummerbox.Size = New System.Drawing.Size(173, 145)
        Me.Gefahrstoffnummerbox.TabIndex = 7
        Me.Gefahrstoffnummerbox.TabStop = False
        Me.Gefahrstoffnummerbox.Text = "Gefahrstoffdaten"
        '
        'gefahrstoffblatt_BTN
        '
        Me.gefahrstoffblatt_BTN.Location = New System.Drawing.Point(25, 120)
        Me.gefahrstoffblatt_BTN.Name = "gefahrstoffblatt_BTN"
        Me.gefahrstoffblatt_BTN.Size = New System.Drawing.Size(101, 23)
        Me.gefahrstoffblatt_BTN.TabIndex = 26
        Me.gefahrstoffblatt_BTN.Text = "Gefahrstoffblatt"
        Me.gefahrstoffblatt_BTN.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Bemerkung:"
        '
        'GSG_Freitext_TXT
        '
        Me.GSG_Freitext_TXT.Location = New System.Drawing.Point(5, 78)
        Me.GSG_Freitext_TXT.Multiline = True
        Me.GSG_Freitext_TXT.Name = "GSG_Freitext_TXT"
        Me.GSG_Freitext_TXT.Size = New System.Drawing.Size(157, 38)
        Me.GSG_Freitext_TXT.TabIndex = 24
        '
        'Gefahrennummer
        '
        Me.Gefahrennummer.AutoSize = True
        Me.Gefahrennummer.Location = New System.Drawing.Point(8, 18)
        Me.Gefahrennummer.Name = "Gefahrennummer"
        Me.Gefahrennummer.Size = New System.Drawing.Size(88, 13)
        Me.Gefahrennummer.TabIndex = 23
        Me.Gefahrennummer.Text = "Gefahrennummer"
        '
        'UNnr
        '
        Me.UNnr.AutoSize = True
        Me.UNnr.Location = New System.Drawing.Point(12, 46)
        Me.UNnr.Name = "UNnr"
        Me.UNnr.Size = New System.Drawing.Size(65, 13)
        Me.UNnr.TabIndex = 22
        Me.UNnr.Text = "UN-Nummer"
        '
        'Gefahrstoffnummer_txt
        '
        Me.Gefahrstoffnummer_txt.BackColor = System.Drawing.SystemColors.Control
        Me.Gefahrstoffnummer_txt.Location = New System.Drawing.Point(102, 18)
        Me.Gefahrstoffnummer_txt.MaxLength = 4
        Me.Gefahrstoffnummer_txt.Name = "Gefahrstoffnummer_txt"
        Me.Gefahrstoffnummer_txt.Size = New System.Drawing.Size(61, 20)
        Me.Gefahrstoffnummer_txt.TabIndex = 22
        Me.Gefahrstoffnummer_txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UnNummer_txt
        '
        Me.UnNummer_txt.BackColor = System.Drawing.SystemColors.Control
        Me.UnNummer_txt.Location = New System.Drawing.Point(102, 44)
        Me.UnNummer_txt.MaxLength = 7
        Me.UnNummer_txt.Name = "UnNummer_txt"
        Me.UnNummer_txt.Size = New System.Drawing.Size(61, 20)
        Me.UnNummer_txt.TabIndex = 23
        Me.UnNummer_txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Meldungvon
        '
        Me.Meldungvon.AutoSize = True
        Me.Meldungvon.Location = New System.Drawing.Point(6, 21)
        Me.Meldungvon.Name = "Meldungvon"
        Me.Meldungvon.Size = New System.Drawing.Size(69, 13)
        Me.Meldungvon.TabIndex = 0
        Me.Meldungvon.Text = "Meldung von"
        '
        'Lagewiegemeldet_CB
        '
        Me.Lagewiegemeldet_CB.AutoSize = True
        Me.Lagewiegemeldet_CB.Location = New System.Drawing.Point(359, 19)
        Me.Lagewiegemeldet_CB.Name = "Lagewiegemeldet_CB"
        Me.Lagewiegemeldet_CB.Size = New System.Drawing.Size(124, 17)
        Me.Lagewiegemeldet_CB.TabIndex = 3
        Me.Lagewiegemeldet_CB.Text = "Lage wie gemeldet ?"
        Me.Lagewiegemeldet_CB.UseVisualStyleBackColor = True
        '
        'GSGEinsatz_CB
        '
        Me.GSGEinsatz_CB.AutoSize = True
        Me.GSGEinsatz_CB.Location = New System.Drawing.Point(489, 19)
        Me.GSGEinsatz_CB.Name = "GSGEinsatz_CB"
        Me.GSGEinsatz_CB.Size = New System.Drawing.Size(95, 17)
        Me.GSGEinsatz_CB.TabIndex = 4
        Me.GSGEinsatz_CB.Text = "GSG Einsatz ?"
        Me.GSGEinsatz_CB.UseVisualStyleBackColor = True
        '
        'Meldungzeit_MB
        '
        Me.Meldungzeit_MB.Location = New System.Drawing.Point(73, 44)
        Me.Meldungzeit_MB.Mask = "00:00:99"
        Me.Meldungzeit_MB.Name = "Meldungzeit_MB"
        Me.Meldungzeit_MB.Size = New System.Drawing.Size(52, 20)
        Me.Meldungzeit_MB.TabIndex = 2
        '
        'Uhrzeit
        '
        Me.Uhrzeit.AutoSize = True
        Me.Uhrzeit.Location = New System.Drawing.Point(6, 47)
        Me.Uhrzeit.Name = "Uhrzeit"
        Me.Uhrzeit.Size = New System.Drawing.Size(40, 13)
        Me.Uhrzeit.TabIndex = 5
        Me.Uhrzeit.Text = "Uhrzeit"
        '
        'Rettungsdienst_GB
        '
        Me.Rettungsdienst_GB.Controls.Add(Me.Pat_Doku_CB)
        Me.Rettungsdienst_GB.Controls.Add(Me.Betr_Doku_CB)
        Me.Rettungsdienst_GB.Controls.Add(Me.Betroffene_TXT)
        Me.Rettungsdienst_GB.Controls.Add(Me.Label9)
        Me.Rettungsdienst_GB.Controls.Add(Me.WerteLBL)
        Me.Rettungsdienst_GB.Controls.Add(Me.verm_gerett)
        Me.Rettungsdienst_GB.Controls.Add(Me.gerettet_TXT)
        Me.Rettungsdienst_GB.Controls.Add(Me.tote_TXT)
        Me.Rettungsdienst_GB.Controls.Add(Me.Tote)
        Me.Rettungsdienst_GB.Controls.Add(Me.vermisst_TXT)
        Me.Rettungsdienst_GB.Controls.Add(Me.Vermisst)
        Me.Rettungsdienst_GB.Controls.Add(Me.verletzt_TXT)
        Me.Rettungsdienst_GB.Controls.Add(Me.Verletzte)
        Me.Rettungsdienst_GB.Location = New System.Drawing.Point(6, 232)
        Me.Rettungsdienst_GB.Name = "Rettungsdienst_GB"
        Me.Rettungsdienst_GB.Size = New System.Drawing.Size(196, 185)
        Me.Rettungsdienst_GB.TabIndex = 8
        Me.Rettungsdienst_GB.TabStop = False
        Me.Rettungsdienst_GB.Text = "Rettungsdienst"
        '
        'Pat_Doku_CB
        '
        Me.Pat_Doku_CB.AutoSize = True
        Me.Pat_Doku_CB.ForeColor = System.Drawing.Color.SeaGreen
        Me.Pat_Doku_CB.Location = New System.Drawing.Point(106, 37)
        Me.Pat_Doku_CB.Name = "Pat_Doku_CB"
        Me.Pat_Doku_CB.Size = New System.Drawing.Size(74, 17)
        Me.Pat_Doku_CB.TabIndex = 133
        Me.Pat_Doku_CB.Text = "Pat. Doku"
        Me.Pat_Doku_CB.UseVisualStyleBackColor = True
        '
        'Betr_Doku_CB
        '
        Me.Betr_Doku_CB.AutoSize = True
        Me.Betr_Doku_CB.ForeColor = System.Drawing.Color.SeaGreen
        Me.Betr_Doku_CB.Location = New System.Drawing.Point(106, 122)
        Me.Betr_Doku_CB.Name = "Betr_Doku_CB"
        Me.Betr_Doku_CB.Size = New System.Drawing.Size(77, 17)
        Me.Betr_Doku_CB.TabIndex = 132
        Me.Betr_Doku_CB.Text = "Betr. Doku"
        Me.Betr_Doku_CB.UseVisualStyleBackColor = True
        '
        'Betroffene_TXT
        '
        Me.Betroffene_TXT.Location = New System.Drawing.Point(61, 120)
        Me.Betroffene_TXT.MaxLength = 5
        Me.Betroffene_TXT.Name = "Betroffene_TXT"
        Me.Betroffene_TXT.Size = New System.Drawing.Size(41, 20)
        Me.Betroffene_TXT.TabIndex = 116
        Me.Betroffene_TXT.WordWrap = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 115
        Me.Label9.Text = "Betroffene"
        '
        'WerteLBL
        '
        Me.WerteLBL.AutoSize = True
        Me.WerteLBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WerteLBL.Location = New System.Drawing.Point(10, 14)
        Me.WerteLBL.Name = "WerteLBL"
        Me.WerteLBL.Size = New System.Drawing.Size(75, 15)
        Me.WerteLBL.TabIndex = 114
        Me.WerteLBL.Text = "Werte aus:"
        Me.WerteLBL.Visible = False
        '
        'verm_gerett
        '
        Me.verm_gerett.AutoSize = True
        Me.verm_gerett.Location = New System.Drawing.Point(104, 68)
        Me.verm_gerett.Name = "verm_gerett"
        Me.verm_gerett.Size = New System.Drawing.Size(12, 13)
        Me.verm_gerett.TabIndex = 107
        Me.verm_gerett.Text = "/"
        Me.verm_gerett.Visible = False
        '
        'gerettet_TXT
        '
        Me.gerettet_TXT.Location = New System.Drawing.Point(118, 65)
        Me.gerettet_TXT.MaxLength = 5
        Me.gerettet_TXT.Name = "gerettet_TXT"
        Me.gerettet_TXT.Size = New System.Drawing.Size(41, 20)
        Me.gerettet_TXT.TabIndex = 9
        Me.ToolTip_Lagemeldung.SetToolTip(Me.gerettet_TXT, "gerrettete Personen")
        Me.gerettet_TXT.Visible = False
        Me.gerettet_TXT.WordWrap = False
        '
        'tote_TXT
        '
        Me.tote_TXT.Location = New System.Drawing.Point(61, 95)
        Me.tote_TXT.MaxLength = 5
        Me.tote_TXT.Name = "tote_TXT"
        Me.tote_TXT.Size = New System.Drawing.Size(41, 20)
        Me.tote_TXT.TabIndex = 11
        Me.tote_TXT.WordWrap = False
        '
        'Tote
        '
        Me.Tote.AutoSize = True
        Me.Tote.Location = New System.Drawing.Point(7, 98)
        Me.Tote.Name = "Tote"
        Me.Tote.Size = New System.Drawing.Size(29, 13)
        Me.Tote.TabIndex = 8
        Me.Tote.Text = "Tote"
        '
        'vermisst_TXT
        '
        Me.vermisst_TXT.Location = New System.Drawing.Point(61, 65)
        Me.vermisst_TXT.MaxLength = 5
        Me.vermisst_TXT.Name = "vermisst_TXT"
        Me.vermisst_TXT.Size = New System.Drawing.Size(41, 20)
        Me.vermisst_TXT.TabIndex = 7
        Me.ToolTip_Lagemeldung.SetToolTip(Me.vermisst_TXT, "vermisste Personen")
        Me.vermisst_TXT.WordWrap = False
        '
        'Vermisst
        '
        Me.Vermisst.AutoSize = True
        Me.Vermisst.Location = New System.Drawing.Point(7, 68)
        Me.Vermisst.Name = "Vermisst"
        Me.Vermisst.Size = New System.Drawing.Size(46, 13)
        Me.Vermisst.TabIndex = 6
        Me.Vermisst.Text = "Vermisst"
        '
        'verletzt_TXT
        '
        Me.verletzt_TXT.Location = New System.Drawing.Point(61, 35)
        Me.verletzt_TXT.MaxLength = 5
        Me.verletzt_TXT.Name = "verletzt_TXT"
        Me.verletzt_TXT.Size = New System.Drawing.Size(41, 20)
        Me.verletzt_TXT.TabIndex = 5
        Me.verletzt_TXT.WordWrap = False
        '
        'Verletzte
        '
        Me.Verletzte.AutoSize = True
        Me.Verletzte.Location = New System.Drawing.Point(7, 38)
        Me.Verletzte.Name = "Verletzte"
        Me.Verletzte.Size = New System.Drawing.Size(48, 13)
        Me.Verletzte.TabIndex = 4
        Me.Verletzte.Text = "Verletzte"
        '
        'Alarmstichwortbox
        '
        Me.Alarmstichwortbox.Controls.Add(Me.Stichwort_CB)
        Me.Alarmstichwortbox.Location = New System.Drawing.Point(4, 81)
        Me.Alarmstichwortbox.Name = "Alarmstichwortbox"
        Me.Alarmstichwortbox.Size = New System.Drawing.Size(198, 145)
        Me.Alarmstichwortbox.TabIndex = 11
        Me.Alarmstichwortbox.TabStop = False
        Me.Alarmstichwortbox.Text = "Alarmstichwort"
        '
        'Stichwort_CB
        '
        Me.Stichwort_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Stichwort_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Stichwort_CB.BackColor = System.Drawing.Color.White
        Me.Stichwort_CB.FormattingEnabled = True
        Me.Stichwort_CB.Location = New System.Drawing.Point(4, 18)
        Me.Stichwort_CB.Name = "Stichwort_CB"
        Me.Stichwort_CB.Size = New System.Drawing.Size(188, 21)
        Me.Stichwort_CB.Sorted = True
        Me.Stichwort_CB.TabIndex = 0
        '
        'Feuerwehr_CB
        '
        Me.Feuerwehr_CB.AutoSize = True
        Me.Feuerwehr_CB.Location = New System.Drawing.Point(6, 22)
        Me.Feuerwehr_CB.Name = "Feuerwehr_CB"
        Me.Feuerwehr_CB.Size = New System.Drawing.Size(76, 17)
        Me.Feuerwehr_CB.TabIndex = 13
        Me.Feuerwehr_CB.Text = "Feuerwehr"
        Me.Feuerwehr_CB.UseVisualStyleBackColor = True
        '
        'RD_CB
        '
        Me.RD_CB.AutoSize = True
        Me.RD_CB.Location = New System.Drawing.Point(6, 45)
        Me.RD_CB.Name = "RD_CB"
        Me.RD_CB.Size = New System.Drawing.Size(97, 17)
        Me.RD_CB.TabIndex = 14
        Me.RD_CB.Text = "Rettungsdienst"
        Me.RD_CB.UseVisualStyleBackColor = True
        '
        'Polizei_CB
        '
        Me.Polizei_CB.AutoSize = True
        Me.Polizei_CB.Location = New System.Drawing.Point(6, 68)
        Me.Polizei_CB.Name = "Polizei_CB"
        Me.Polizei_CB.Size = New System.Drawing.Size(56, 17)
        Me.Polizei_CB.TabIndex = 15
        Me.Polizei_CB.Text = "Polizei"
        Me.Polizei_CB.UseVisualStyleBackColor = True
        '
        'THW_CB
        '
        Me.THW_CB.AutoSize = True
        Me.THW_CB.Location = New System.Drawing.Point(6, 91)
        Me.THW_CB.Name = "THW_CB"
        Me.THW_CB.Size = New System.Drawing.Size(52, 17)
        Me.THW_CB.TabIndex = 16
        Me.THW_CB.Text = "THW"
        Me.THW_CB.UseVisualStyleBackColor = True
        '
        'DLRG_CB
        '
        Me.DLRG_CB.AutoSize = True
        Me.DLRG_CB.Location = New System.Drawing.Point(131, 22)
        Me.DLRG_CB.Name = "DLRG_CB"
        Me.DLRG_CB.Size = New System.Drawing.Size(56, 17)
        Me.DLRG_CB.TabIndex = 17
        Me.DLRG_CB.Text = "DLRG"
        Me.DLRG_CB.UseVisualStyleBackColor = True
        '
        'Energieversorger_CB
        '
        Me.Energieversorger_CB.AutoSize = True
        Me.Energieversorger_CB.Location = New System.Drawing.Point(131, 45)
        Me.Energieversorger_CB.Name = "Energieversorger_CB"
        Me.Energieversorger_CB.Size = New System.Drawing.Size(106, 17)
        Me.Energieversorger_CB.TabIndex = 18
        Me.Energieversorger_CB.Text = "Energieversorger"
        Me.Energieversorger_CB.UseVisualStyleBackColor = True
        '
        'DBNot_CB
        '
        Me.DBNot_CB.AutoSize = True
        Me.DBNot_CB.Location = New System.Drawing.Point(131, 68)
        Me.DBNot_CB.Name = "DBNot_CB"
        Me.DBNot_CB.Size = New System.Drawing.Size(115, 17)
        Me.DBNot_CB.TabIndex = 19
        Me.DBNot_CB.Text = "DB-Notfallmanager"
        Me.DBNot_CB.UseVisualStyleBackColor = True
        '
        'KMRD_CB
        '
        Me.KMRD_CB.AutoSize = True
        Me.KMRD_CB.Location = New System.Drawing.Point(131, 91)
        Me.KMRD_CB.Name = "KMRD_CB"
        Me.KMRD_CB.Size = New System.Drawing.Size(131, 17)
        Me.KMRD_CB.TabIndex = 20
        Me.KMRD_CB.Text = "Kampfmittelräumdienst"
        Me.KMRD_CB.UseVisualStyleBackColor = True
        '
        'benötigteKräfte
        '
        Me.benötigteKräfte.Controls.Add(Me.Wasserwacht_CB)
        Me.benötigteKräfte.Controls.Add(Me.Rettungshundestaffel_CB)
        Me.benötigteKräfte.Controls.Add(Me.Notfallseelsorge_CB)
        Me.benötigteKräfte.Controls.Add(Me.KMRD_CB)
        Me.benötigteKräfte.Controls.Add(Me.DBNot_CB)
        Me.benötigteKräfte.Controls.Add(Me.Energieversorger_CB)
        Me.benötigteKräfte.Controls.Add(Me.DLRG_CB)
        Me.benötigteKräfte.Controls.Add(Me.THW_CB)
        Me.benötigteKräfte.Controls.Add(Me.Polizei_CB)
        Me.benötigteKräfte.Controls.Add(Me.RD_CB)
        Me.benötigteKräfte.Controls.Add(Me.Feuerwehr_CB)
        Me.benötigteKräfte.Location = New System.Drawing.Point(211, 81)
        Me.benötigteKräfte.Name = "benötigteKräfte"
        Me.benötigteKräfte.Size = New System.Drawing.Size(382, 145)
        Me.benötigteKräfte.TabIndex = 6
        Me.benötigteKräfte.TabStop = False
        Me.benötigteKräfte.Text = "weitere benötigte Kräfte"
        '
        'Wasserwacht_CB
        '
        Me.Wasserwacht_CB.AutoSize = True
        Me.Wasserwacht_CB.Location = New System.Drawing.Point(244, 68)
        Me.Wasserwacht_CB.Name = "Wasserwacht_CB"
        Me.Wasserwacht_CB.Size = New System.Drawing.Size(91, 17)
        Me.Wasserwacht_CB.TabIndex = 23
        Me.Wasserwacht_CB.Text = "Wasserwacht"
        Me.Wasserwacht_CB.UseVisualStyleBackColor = True
        '
        'Rettungshundestaffel_CB
        '
        Me.Rettungshundestaffel_CB.AutoSize = True
        Me.Rettungshundestaffel_CB.Location = New System.Drawing.Point(244, 45)
        Me.Rettungshundestaffel_CB.Name = "Rettungshundestaffel_CB"
        Me.Rettungshundestaffel_CB.Size = New System.Drawing.Size(127, 17)
        Me.Rettungshundestaffel_CB.TabIndex = 22
        Me.Rettungshundestaffel_CB.Text = "Rettungshundestaffel"
        Me.Rettungshundestaffel_CB.UseVisualStyleBackColor = True
        '
        'Notfallseelsorge_CB
        '
        Me.Notfallseelsorge_CB.AutoSize = True
        Me.Notfallseelsorge_CB.Location = New System.Drawing.Point(244, 22)
        Me.Notfallseelsorge_CB.Name = "Notfallseelsorge_CB"
        Me.Notfallseelsorge_CB.Size = New System.Drawing.Size(101, 17)
        Me.Notfallseelsorge_CB.TabIndex = 21
        Me.Notfallseelsorge_CB.Text = "Notfallseelsorge"
        Me.Notfallseelsorge_CB.UseVisualStyleBackColor = True
        '
        'Sichtung_GB
        '
        Me.Sichtung_GB.Controls.Add(Me.ZweiteSichtungPanel)
        Me.Sichtung_GB.Controls.Add(Me.ErsteSichtungPanel)
        Me.Sichtung_GB.Controls.Add(Me.zweite_Sichtung_RB)
        Me.Sichtung_GB.Controls.Add(Me.sichtungtxt)
        Me.Sichtung_GB.Controls.Add(Me.erste_Sichtung_RB)
        Me.Sichtung_GB.Controls.Add(Me.keine_Sichtung_RB)
        Me.Sichtung_GB.Location = New System.Drawing.Point(211, 232)
        Me.Sichtung_GB.Name = "Sichtung_GB"
        Me.Sichtung_GB.Size = New System.Drawing.Size(382, 185)
        Me.Sichtung_GB.TabIndex = 9
        Me.Sichtung_GB.TabStop = False
        Me.Sichtung_GB.Text = "Sichtung / Triage"
        '
        'ZweiteSichtungPanel
        '
        Me.ZweiteSichtungPanel.Controls.Add(Me.Patdoku2_CB)
        Me.ZweiteSichtungPanel.Controls.Add(Me.blau2_TXT)
        Me.ZweiteSichtungPanel.Controls.Add(Me.blau2_LBL)
        Me.ZweiteSichtungPanel.Controls.Add(Me.Werte2Sichtungübertragen_BTN)
        Me.ZweiteSichtungPanel.Controls.Add(Me.grün2_LBL)
        Me.ZweiteSichtungPanel.Controls.Add(Me.gelb2_LBL)
        Me.ZweiteSichtungPanel.Controls.Add(Me.rot2_LBL)
        Me.ZweiteSichtungPanel.Controls.Add(Me.schwarz2_LBL)
        Me.ZweiteSichtungPanel.Controls.Add(Me.LNA_CB)
        Me.ZweiteSichtungPanel.Controls.Add(Me.gelb2_TXT)
        Me.ZweiteSichtungPanel.Controls.Add(Me.grün2_TXT)
        Me.ZweiteSichtungPanel.Controls.Add(Me.rot2_TXT)
        Me.ZweiteSichtungPanel.Controls.Add(Me.schwarz2_TXT)
        Me.ZweiteSichtungPanel.Location = New System.Drawing.Point(196, 48)
        Me.ZweiteSichtungPanel.Name = "ZweiteSichtungPanel"
        Me.ZweiteSichtungPanel.Size = New System.Drawing.Size(176, 130)
        Me.ZweiteSichtungPanel.TabIndex = 131
        '
        'Patdoku2_CB
        '
        Me.Patdoku2_CB.AutoSize = True
        Me.Patdoku2_CB.ForeColor = System.Drawing.Color.Firebrick
        Me.Patdoku2_CB.Location = New System.Drawing.Point(4, 62)
        Me.Patdoku2_CB.Name = "Patdoku2_CB"
        Me.Patdoku2_CB.Size = New System.Drawing.Size(74, 17)
        Me.Patdoku2_CB.TabIndex = 132
        Me.Patdoku2_CB.Text = "Pat. Doku"
        Me.Patdoku2_CB.UseVisualStyleBackColor = True
        '
        'blau2_TXT
        '
        Me.blau2_TXT.Location = New System.Drawing.Point(119, 107)
        Me.blau2_TXT.MaxLength = 5
        Me.blau2_TXT.Name = "blau2_TXT"
        Me.blau2_TXT.Size = New System.Drawing.Size(51, 20)
        Me.blau2_TXT.TabIndex = 20
        '
        'blau2_LBL
        '
        Me.blau2_LBL.BackColor = System.Drawing.Color.RoyalBlue
        Me.blau2_LBL.Controls.Add(Me.Label7)
        Me.blau2_LBL.ForeColor = System.Drawing.Color.Black
        Me.blau2_LBL.Location = New System.Drawing.Point(80, 108)
        Me.blau2_LBL.Name = "blau2_LBL"
        Me.blau2_LBL.Size = New System.Drawing.Size(35, 17)
        Me.blau2_LBL.TabIndex = 121
        Me.ToolTip_Lagemeldung.SetToolTip(Me.blau2_LBL, "ohne Überlebenschance, sterbend")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 13)
        Me.Label7.TabIndex = 117
        Me.Label7.Text = "IV"
        Me.ToolTip_Lagemeldung.SetToolTip(Me.Label7, "ohne Überlebenschance, sterbend")
        '
        'Werte2Sichtungübertragen_BTN
        '
        Me.Werte2Sichtungübertragen_BTN.Location = New System.Drawing.Point(0, 80)
        Me.Werte2Sichtungübertragen_BTN.Name = "Werte2Sichtungübertragen_BTN"
        Me.Werte2Sichtungübertragen_BTN.Size = New System.Drawing.Size(69, 48)
        Me.Werte2Sichtungübertragen_BTN.TabIndex = 21
        Me.Werte2Sichtungübertragen_BTN.Text = "Werte übertragen"
        Me.Werte2Sichtungübertragen_BTN.UseVisualStyleBackColor = True
        '
        'grün2_LBL
        '
        Me.grün2_LBL.BackColor = System.Drawing.Color.GreenYellow
        Me.grün2_LBL.Controls.Add(Me.Label3)
        Me.grün2_LBL.ForeColor = System.Drawing.Color.Black
        Me.grün2_LBL.Location = New System.Drawing.Point(80, 85)
        Me.grün2_LBL.Name = "grün2_LBL"
        Me.grün2_LBL.Size = New System.Drawing.Size(35, 17)
        Me.grün2_LBL.TabIndex = 120
        Me.ToolTip_Lagemeldung.SetToolTip(Me.grün2_LBL, "leicht verletzt/erkrankt")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "III"
        Me.ToolTip_Lagemeldung.SetToolTip(Me.Label3, "leicht verletzt/erkrankt")
        '
        'gelb2_LBL
        '
        Me.gelb2_LBL.BackColor = System.Drawing.Color.Yellow
        Me.gelb2_LBL.Controls.Add(Me.Label2)
        Me.gelb2_LBL.ForeColor = System.Drawing.Color.Black
        Me.gelb2_LBL.Location = New System.Drawing.Point(80, 56)
        Me.gelb2_LBL.Name = "gelb2_LBL"
        Me.gelb2_LBL.Size = New System.Drawing.Size(35, 17)
        Me.gelb2_LBL.TabIndex = 119
        Me.ToolTip_Lagemeldung.SetToolTip(Me.gelb2_LBL, "verletzt/erkrankt")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 117
        Me.Label2.Text = "II"
        Me.ToolTip_Lagemeldung.SetToolTip(Me.Label2, "verletzt/erkrankt")
        '
        'rot2_LBL
        '
        Me.rot2_LBL.BackColor = System.Drawing.Color.Red
        Me.rot2_LBL.Controls.Add(Me.Label1)
        Me.rot2_LBL.ForeColor = System.Drawing.Color.Black
        Me.rot2_LBL.Location = New System.Drawing.Point(80, 31)
        Me.rot2_LBL.Name = "rot2_LBL"
        Me.rot2_LBL.Size = New System.Drawing.Size(35, 17)
        Me.rot2_LBL.TabIndex = 118
        Me.ToolTip_Lagemeldung.SetToolTip(Me.rot2_LBL, "akute, vitale Bedrohung")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "I"
        Me.ToolTip_Lagemeldung.SetToolTip(Me.Label1, "akute, vitale Bedrohung")
        '
        'schwarz2_LBL
        '
        Me.schwarz2_LBL.BackColor = System.Drawing.SystemColors.ControlText
        Me.schwarz2_LBL.Location = New System.Drawing.Point(80, 7)
        Me.schwarz2_LBL.Name = "schwarz2_LBL"
        Me.schwarz2_LBL.Size = New System.Drawing.Size(35, 17)
        Me.schwarz2_LBL.TabIndex = 16
        Me.ToolTip_Lagemeldung.SetToolTip(Me.schwarz2_LBL, "Pat. verstorben")
        '
        'LNA_CB
        '
        Me.LNA_CB.AutoSize = True
        Me.LNA_CB.Location = New System.Drawing.Point(4, 14)
        Me.LNA_CB.Name = "LNA_CB"
        Me.LNA_CB.Size = New System.Drawing.Size(47, 17)
        Me.LNA_CB.TabIndex = 15
        Me.LNA_CB.Text = "LNA"
        Me.LNA_CB.UseVisualStyleBackColor = True
        '
        'gelb2_TXT
        '
        Me.gelb2_TXT.Location = New System.Drawing.Point(119, 55)
        Me.gelb2_TXT.MaxLength = 5
        Me.gelb2_TXT.Name = "gelb2_TXT"
        Me.gelb2_TXT.Size = New System.Drawing.Size(51, 20)
        Me.gelb2_TXT.TabIndex = 18
        '
        'grün2_TXT
        '
        Me.grün2_TXT.Location = New System.Drawing.Point(119, 82)
        Me.grün2_TXT.MaxLength = 5
        Me.grün2_TXT.Name = "grün2_TXT"
        Me.grün2_TXT.Size = New System.Drawing.Size(51, 20)
        Me.grün2_TXT.TabIndex = 19
        '
        'rot2_TXT
        '
        Me.rot2_TXT.Location = New System.Drawing.Point(119, 30)
        Me.rot2_TXT.MaxLength = 5
        Me.rot2_TXT.Name = "rot2_TXT"
        Me.rot2_TXT.Size = New System.Drawing.Size(51, 20)
        Me.rot2_TXT.TabIndex = 17
        '
        'schwarz2_TXT
        '
        Me.schwarz2_TXT.Location = New System.Drawing.Point(119, 4)
        Me.schwarz2_TXT.MaxLength = 5
        Me.schwarz2_TXT.Name = "schwarz2_TXT"
        Me.schwarz2_TXT.Size = New System.Drawing.Size(51, 20)
        Me.schwarz2_TXT.TabIndex = 16
        '
        'ErsteSichtungPanel
        '
        Me.ErsteSichtungPanel.Controls.Add(Me.blau1_TXT)
        Me.ErsteSichtungPanel.Controls.Add(Me.Patdoku1_CB)
        Me.ErsteSichtungPanel.Controls.Add(Me.blau1_LBL)
        Me.ErsteSichtungPanel.Controls.Add(Me.FW_RB)
        Me.ErsteSichtungPanel.Controls.Add(Me.RA_RB)
        Me.ErsteSichtungPanel.Controls.Add(Me.NA_RB)
        Me.ErsteSichtungPanel.Controls.Add(Me.Werte1Sichtungübertragen_BTN)
        Me.ErsteSichtungPanel.Controls.Add(Me.grün1_LBL)
        Me.ErsteSichtungPanel.Controls.Add(Me.gelb1_LBL)
        Me.ErsteSichtungPanel.Controls.Add(Me.rot1_LBL)
        Me.ErsteSichtungPanel.Controls.Add(Me.gelb1_TXT)
        Me.ErsteSichtungPanel.Controls.Add(Me.schwarz1_LBL)
        Me.ErsteSichtungPanel.Controls.Add(Me.grün1_TXT)
        Me.ErsteSichtungPanel.Controls.Add(Me.rot1_TXT)
        Me.ErsteSichtungPanel.Controls.Add(Me.schwarz1_TXT)
        Me.ErsteSichtungPanel.Location = New System.Drawing.Point(5, 48)
        Me.ErsteSichtungPanel.Name = "ErsteSichtungPanel"
        Me.ErsteSichtungPanel.Size = New System.Drawing.Size(185, 130)
        Me.ErsteSichtungPanel.TabIndex = 130
        '
        'blau1_TXT
        '
        Me.blau1_TXT.Location = New System.Drawing.Point(130, 108)
        Me.blau1_TXT.MaxLength = 5
        Me.blau1_TXT.Name = "blau1_TXT"
        Me.blau1_TXT.Size = New System.Drawing.Size(51, 20)
        Me.blau1_TXT.TabIndex = 126
        '
        'Patdoku1_CB
        '
        Me.Patdoku1_CB.AutoSize = True
        Me.Patdoku1_CB.ForeColor = System.Drawing.Color.Firebrick
        Me.Patdoku1_CB.Location = New System.Drawing.Point(6, 62)
        Me.Patdoku1_CB.Name = "Patdoku1_CB"
        Me.Patdoku1_CB.Size = New System.Drawing.Size(74, 17)
        Me.Patdoku1_CB.TabIndex = 117
        Me.Patdoku1_CB.Text = "Pat. Doku"
        Me.Patdoku1_CB.UseVisualStyleBackColor = True
        '
        'blau1_LBL
        '
        Me.blau1_LBL.BackColor = System.Drawing.Color.RoyalBlue
        Me.blau1_LBL.Controls.Add(Me.Label8)
        Me.blau1_LBL.ForeColor = System.Drawing.Color.Black
        Me.blau1_LBL.Location = New System.Drawing.Point(86, 108)
        Me.blau1_LBL.Name = "blau1_LBL"
        Me.blau1_LBL.Size = New System.Drawing.Size(35, 17)
        Me.blau1_LBL.TabIndex = 122
        Me.ToolTip_Lagemeldung.SetToolTip(Me.blau1_LBL, "ohne Überlebenschance, sterbend")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 13)
        Me.Label8.TabIndex = 117
        Me.Label8.Text = "IV"
        Me.ToolTip_Lagemeldung.SetToolTip(Me.Label8, "ohne Überlebenschance, sterbend")
        '
        'FW_RB
        '
        Me.FW_RB.AutoSize = True
        Me.FW_RB.Location = New System.Drawing.Point(6, 42)
        Me.FW_RB.Name = "FW_RB"
        Me.FW_RB.Size = New System.Drawing.Size(75, 17)
        Me.FW_RB.TabIndex = 131
        Me.FW_RB.TabStop = True
        Me.FW_RB.Text = "Feuerwehr"
        Me.FW_RB.UseVisualStyleBackColor = True
        '
        'RA_RB
        '
        Me.RA_RB.AutoSize = True
        Me.RA_RB.Location = New System.Drawing.Point(6, 24)
        Me.RA_RB.Name = "RA_RB"
        Me.RA_RB.Size = New System.Drawing.Size(40, 17)
        Me.RA_RB.TabIndex = 130
        Me.RA_RB.TabStop = True
        Me.RA_RB.Text = "RA"
        Me.RA_RB.UseVisualStyleBackColor = True
        '
        'NA_RB
        '
        Me.NA_RB.AutoSize = True
        Me.NA_RB.Location = New System.Drawing.Point(6, 5)
        Me.NA_RB.Name = "NA_RB"
        Me.NA_RB.Size = New System.Drawing.Size(40, 17)
        Me.NA_RB.TabIndex = 129
        Me.NA_RB.TabStop = True
        Me.NA_RB.Text = "NA"
        Me.NA_RB.UseVisualStyleBackColor = True
        '
        'Werte1Sichtungübertragen_BTN
        '
        Me.Werte1Sichtungübertragen_BTN.Location = New System.Drawing.Point(1, 79)
        Me.Werte1Sichtungübertragen_BTN.Name = "Werte1Sichtungübertragen_BTN"
        Me.Werte1Sichtungübertragen_BTN.Size = New System.Drawing.Size(76, 48)
        Me.Werte1Sichtungübertragen_BTN.TabIndex = 127
        Me.Werte1Sichtungübertragen_BTN.Text = "Werte übertragen"
        Me.Werte1Sichtungübertragen_BTN.UseVisualStyleBackColor = True
        '
        'grün1_LBL
        '
        Me.grün1_LBL.BackColor = System.Drawing.Color.GreenYellow
        Me.grün1_LBL.Controls.Add(Me.Label4)
        Me.grün1_LBL.ForeColor = System.Drawing.Color.Black
        Me.grün1_LBL.Location = New System.Drawing.Point(85, 83)
        Me.grün1_LBL.Name = "grün1_LBL"
        Me.grün1_LBL.Size = New System.Drawing.Size(35, 17)
        Me.grün1_LBL.TabIndex = 128
        Me.ToolTip_Lagemeldung.SetToolTip(Me.grün1_LBL, "leicht verletzt/erkrankt")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "III"
        Me.ToolTip_Lagemeldung.SetToolTip(Me.Label4, "leicht verletzt/erkrankt")
        '
        'gelb1_LBL
        '
        Me.gelb1_LBL.BackColor = System.Drawing.Color.Yellow
        Me.gelb1_LBL.Controls.Add(Me.Label5)
        Me.gelb1_LBL.ForeColor = System.Drawing.Color.Black
        Me.gelb1_LBL.Location = New System.Drawing.Point(86, 56)
        Me.gelb1_LBL.Name = "gelb1_LBL"
        Me.gelb1_LBL.Size = New System.Drawing.Size(35, 17)
        Me.gelb1_LBL.TabIndex = 127
        Me.ToolTip_Lagemeldung.SetToolTip(Me.gelb1_LBL, "verletzt/erkrankt")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 118
        Me.Label5.Text = "II"
        Me.ToolTip_Lagemeldung.SetToolTip(Me.Label5, "verletzt/erkrankt")
        '
        'rot1_LBL
        '
        Me.rot1_LBL.BackColor = System.Drawing.Color.Red
        Me.rot1_LBL.Controls.Add(Me.Label6)
        Me.rot1_LBL.ForeColor = System.Drawing.Color.Black
        Me.rot1_LBL.Location = New System.Drawing.Point(86, 31)
        Me.rot1_LBL.Name = "rot1_LBL"
        Me.rot1_LBL.Size = New System.Drawing.Size(35, 17)
        Me.rot1_LBL.TabIndex = 126
        Me.ToolTip_Lagemeldung.SetToolTip(Me.rot1_LBL, "akute, vitale Bedrohung")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 117
        Me.Label6.Text = "I"
        Me.ToolTip_Lagemeldung.SetToolTip(Me.Label6, "akute, vitale Bedrohung")
        '
        'gelb1_TXT
        '
        Me.gelb1_TXT.Location = New System.Drawing.Point(130, 56)
        Me.gelb1_TXT.MaxLength = 5
        Me.gelb1_TXT.Name = "gelb1_TXT"
        Me.gelb1_TXT.Size = New System.Drawing.Size(51, 20)
        Me.gelb1_TXT.TabIndex = 124
        '
        'schwarz1_LBL
        '
        Me.schwarz1_LBL.BackColor = System.Drawing.SystemColors.ControlText
        Me.schwarz1_LBL.Location = New System.Drawing.Point(86, 4)
        Me.schwarz1_LBL.Name = "schwarz1_LBL"
        Me.schwarz1_LBL.Size = New System.Drawing.Size(35, 17)
        Me.schwarz1_LBL.TabIndex = 122
        Me.ToolTip_Lagemeldung.SetToolTip(Me.schwarz1_LBL, "Pat. verstorben")
        '
        'grün1_TXT
        '
        Me.grün1_TXT.Location = New System.Drawing.Point(130, 82)
        Me.grün1_TXT.MaxLength = 5
        Me.grün1_TXT.Name = "grün1_TXT"
        Me.grün1_TXT.Size = New System.Drawing.Size(51, 20)
        Me.grün1_TXT.TabIndex = 125
        '
        'rot1_TXT
        '
        Me.rot1_TXT.Location = New System.Drawing.Point(130, 30)
        Me.rot1_TXT.MaxLength = 5
        Me.rot1_TXT.Name = "rot1_TXT"
        Me.rot1_TXT.Size = New System.Drawing.Size(51, 20)
        Me.rot1_TXT.TabIndex = 123
        '
        'schwarz1_TXT
        '
        Me.schwarz1_TXT.Location = New System.Drawing.Point(130, 4)
        Me.schwarz1_TXT.MaxLength = 5
        Me.schwarz1_TXT.Name = "schwarz1_TXT"
        Me.schwarz1_TXT.Size = New System.Drawing.Size(51, 20)
        Me.schwarz1_TXT.TabIndex = 121
        '
        'zweite_Sichtung_RB
        '
        Me.zweite_Sichtung_RB.AutoSize = True
        Me.zweite_Sichtung_RB.Location = New System.Drawing.Point(245, 29)
        Me.zweite_Sichtung_RB.Name = "zweite_Sichtung_RB"
        Me.zweite_Sichtung_RB.Size = New System.Drawing.Size(100, 17)
        Me.zweite_Sichtung_RB.TabIndex = 14
        Me.zweite_Sichtung_RB.Text = "zweite Sichtung"
        Me.zweite_Sichtung_RB.UseVisualStyleBackColor = True
        '
        'sichtungtxt
        '
        Me.sichtungtxt.AutoSize = True
        Me.sichtungtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sichtungtxt.Location = New System.Drawing.Point(130, 29)
        Me.sichtungtxt.Name = "sichtungtxt"
        Me.sichtungtxt.Size = New System.Drawing.Size(103, 15)
        Me.sichtungtxt.TabIndex = 107
        Me.sichtungtxt.Text = "Sichtung durch"
        '
        'erste_Sichtung_RB
        '
        Me.erste_Sichtung_RB.AutoSize = True
        Me.erste_Sichtung_RB.Location = New System.Drawing.Point(6, 29)
        Me.erste_Sichtung_RB.Name = "erste_Sichtung_RB"
        Me.erste_Sichtung_RB.Size = New System.Drawing.Size(93, 17)
        Me.erste_Sichtung_RB.TabIndex = 10
        Me.erste_Sichtung_RB.Text = "erste Sichtung"
        Me.erste_Sichtung_RB.UseVisualStyleBackColor = True
        '
        'keine_Sichtung_RB
        '
        Me.keine_Sichtung_RB.AutoSize = True
        Me.keine_Sichtung_RB.Checked = True
        Me.keine_Sichtung_RB.Location = New System.Drawing.Point(133, 12)
        Me.keine_Sichtung_RB.Name = "keine_Sichtung_RB"
        Me.keine_Sichtung_RB.Size = New System.Drawing.Size(96, 17)
        Me.keine_Sichtung_RB.TabIndex = 132
        Me.keine_Sichtung_RB.TabStop = True
        Me.keine_Sichtung_RB.Text = "keine Sichtung"
        Me.keine_Sichtung_RB.UseVisualStyleBackColor = True
        Me.keine_Sichtung_RB.Visible = False
        '
        'Lagemeldung_aufgenommen_von_LBL
        '
        Me.Lagemeldung_aufgenommen_von_LBL.AutoSize = True
        Me.Lagemeldung_aufgenommen_von_LBL.Location = New System.Drawing.Point(8, 616)
        Me.Lagemeldung_aufgenommen_von_LBL.Name = "Lagemeldung_aufgenommen_von_LBL"
        Me.Lagemeldung_aufgenommen_von_LBL.Size = New System.Drawing.Size(205, 13)
        Me.Lagemeldung_aufgenommen_von_LBL.TabIndex = 105
        Me.Lagemeldung_aufgenommen_von_LBL.Text = "Lagemeldung aufgenommen von Dipso " & Global.Microsoft.VisualBasic.ChrW(120) & Global.Microsoft.VisualBasic.ChrW(121)
        '
        'Lagetext_GB
        '
        Me.Lagetext_GB.Controls.Add(Me.Lagetextleeren_BTN)
        Me.Lagetext_GB.Controls.Add(Me.Lagetext_TXT)
        Me.Lagetext_GB.Controls.Add(Me.Stichworte_BTN)
        Me.Lagetext_GB.Location = New System.Drawing.Point(3, 423)
        Me.Lagetext_GB.Name = "Lagetext_GB"
        Me.Lagetext_GB.Size = New System.Drawing.Size(492, 190)
        Me.Lagetext_GB.TabIndex = 107
        Me.Lagetext_GB.TabStop = False
        Me.Lagetext_GB.Text = "Text zur Lage"
        '
        'Lagetextleeren_BTN
        '
        Me.Lagetextleeren_BTN.Location = New System.Drawing.Point(351, 167)
        Me.Lagetextleeren_BTN.Name = "Lagetextleeren_BTN"
        Me.Lagetextleeren_BTN.Size = New System.Drawing.Size(139, 21)
        Me.Lagetextleeren_BTN.TabIndex = 114
        Me.Lagetextleeren_BTN.TabStop = False
        Me.Lagetextleeren_BTN.Text = "Text zur Lage löschen"
        Me.Lagetextleeren_BTN.UseVisualStyleBackColor = True
        '
        'Lagetext_TXT
        '
        Me.Lagetext_TXT.Location = New System.Drawing.Point(3, 13)
        Me.Lagetext_TXT.Name = "Lagetext_TXT"
        Me.Lagetext_TXT.Size = New System.Drawing.Size(486, 155)
        Me.Lagetext_TXT.TabIndex = 115
        Me.Lagetext_TXT.Text = ""
        '
        'Stichworte_BTN
        '
        Me.Stichworte_BTN.Location = New System.Drawing.Point(228, 168)
        Me.Stichworte_BTN.Name = "Stichworte_BTN"
        Me.Stichworte_BTN.Size = New System.Drawing.Size(116, 20)
        Me.Stichworte_BTN.TabIndex = 116
        Me.Stichworte_BTN.TabStop = False
        Me.Stichworte_BTN.Text = "Stichworte einfügen"
        Me.Stichworte_BTN.UseVisualStyleBackColor = True
        '
        'Einsatz_CB
        '
        Me.Einsatz_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Einsatz_CB.FormattingEnabled = True
        Me.Einsatz_CB.Location = New System.Drawing.Point(659, 46)
        Me.Einsatz_CB.Name = "Einsatz_CB"
        Me.Einsatz_CB.Size = New System.Drawing.Size(339, 21)
        Me.Einsatz_CB.TabIndex = 108
        '
        'ToolTip_Lagemeldung
        '
        Me.ToolTip_Lagemeldung.IsBalloon = True
        '
        'Lagemeldungdrucken_BTN
        '
        Me.Lagemeldungdrucken_BTN.BackgroundImage = My.Resources.Resources.drucker
        Me.Lagemeldungdrucken_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Lagemeldungdrucken_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lagemeldungdrucken_BTN.Location = New System.Drawing.Point(914, 453)
        Me.Lagemeldungdrucken_BTN.Name = "Lagemeldungdrucken_BTN"
        Me.Lagemeldungdrucken_BTN.Size = New System.Drawing.Size(84, 78)
        Me.Lagemeldungdrucken_BTN.TabIndex = 101
        Me.Lagemeldungdrucken_BTN.TabStop = False
        Me.ToolTip_Lagemeldung.SetToolTip(Me.Lagemeldungdrucken_BTN, "Lagemeldung drucken" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-----" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tastenko" &
        "mbination:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "STRG + P")
        Me.Lagemeldungdrucken_BTN.UseVisualStyleBackColor = True
        '
        'übernehmen_BTN
        '
        Me.übernehmen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.übernehmen_BTN.Image = CType(resources.GetObject("übernehmen_BTN.Image"), System.Drawing.Image)
        Me.übernehmen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.übernehmen_BTN.Location = New System.Drawing.Point(784, 409)
        Me.übernehmen_BTN.Name = "übernehmen_BTN"
        Me.übernehmen_BTN.Size = New System.Drawing.Size(81, 23)
        Me.übernehmen_BTN.TabIndex = 353
        Me.übernehmen_BTN.TabStop = False
        Me.übernehmen_BTN.Text = "Speichern"
        Me.übernehmen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip_Lagemeldung.SetToolTip(Me.übernehmen_BTN, "Lagemeldung speichern")
        Me.übernehmen_BTN.UseVisualStyleBackColor = True
        '
        'Felder_leeren_BTN
        '
        Me.Felder_leeren_BTN.BackgroundImage = My.Resources.Resources.Felder_leeren
        Me.Felder_leeren_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Felder_leeren_BTN.Location = New System.Drawing.Point(923, 537)
        Me.Felder_leeren_BTN.Name = "Felder_leeren_BTN"
        Me.Felder_leeren_BTN.Size = New System.Drawing.Size(63, 64)
        Me.Felder_leeren_BTN.TabIndex = 101
        Me.Felder_leeren_BTN.TabStop = False
        Me.ToolTip_Lagemeldung.SetToolTip(Me.Felder_leeren_BTN, "Felder leeren")
        Me.Felder_leeren_BTN.UseVisualStyleBackColor = True
        '
        'abbrechen_BTN
        '
        Me.abbrechen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.abbrechen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.abbrechen_BTN.Location = New System.Drawing.Point(871, 409)
        Me.abbrechen_BTN.Name = "abbrechen_BTN"
        Me.abbrechen_BTN.Size = New System.Drawing.Size(81, 23)
        Me.abbrechen_BTN.TabIndex = 361
        Me.abbrechen_BTN.TabStop = False
        Me.abbrechen_BTN.Text = "Abbrechen"
        Me.abbrechen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip_Lagemeldung.SetToolTip(Me.abbrechen_BTN, "Lagemeldung abbrechen")
        Me.abbrechen_BTN.UseVisualStyleBackColor = True
        '
        'Manvbox
        '
        Me.Manvbox.Controls.Add(Me.MANVlage_PB)
        Me.Manvbox.Location = New System.Drawing.Point(599, 232)
        Me.Manvbox.Name = "Manvbox"
        Me.Manvbox.Size = New System.Drawing.Size(173, 185)
        Me.Manvbox.TabIndex = 113
        Me.Manvbox.TabStop = False
        Me.Manvbox.Text = "MANV"
        Me.Manvbox.Visible = False
        '
        'MANVlage_PB
        '
        Me.MANVlage_PB.Location = New System.Drawing.Point(48, 24)
        Me.MANVlage_PB.Name = "MANVlage_PB"
        Me.MANVlage_PB.Size = New System.Drawing.Size(70, 63)
        Me.MANVlage_PB.TabIndex = 110
        Me.MANVlage_PB.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Nachforderung_TXT)
        Me.GroupBox1.Location = New System.Drawing.Point(498, 423)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(273, 188)
        Me.GroupBox1.TabIndex = 117
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nachforderungen:"
        '
        'Nachforderung_TXT
        '
        Me.Nachforderung_TXT.Location = New System.Drawing.Point(3, 13)
        Me.Nachforderung_TXT.Name = "Nachforderung_TXT"
        Me.Nachforderung_TXT.Size = New System.Drawing.Size(260, 169)
        Me.Nachforderung_TXT.TabIndex = 115
        Me.Nachforderung_TXT.Text = ""
        '
        'Lagemeldung_Version_DGV
        '
        Me.Lagemeldung_Version_DGV.AllowUserToAddRows = False
        Me.Lagemeldung_Version_DGV.AllowUserToDeleteRows = False
        Me.Lagemeldung_Version_DGV.AllowUserToOrderColumns = True
        Me.Lagemeldung_Version_DGV.AllowUserToResizeColumns = False
        Me.Lagemeldung_Version_DGV.AllowUserToResizeRows = False
        Me.Lagemeldung_Version_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Lagemeldung_Version_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Lagemeldung_Version_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_Col, Me.Lagemeldung_col})
        Me.Lagemeldung_Version_DGV.Location = New System.Drawing.Point(784, 79)
        Me.Lagemeldung_Version_DGV.MultiSelect = False
        Me.Lagemeldung_Version_DGV.Name = "Lagemeldung_Version_DGV"
        Me.Lagemeldung_Version_DGV.RowHeadersVisible = False
        Me.Lagemeldung_Version_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Lagemeldung_Version_DGV.Size = New System.Drawing.Size(214, 262)
        Me.Lagemeldung_Version_DGV.TabIndex = 354
        '
        'ID_Col
        '
        Me.ID_Col.HeaderText = "ID"
        Me.ID_Col.Name = "ID_Col"
        Me.ID_Col.ReadOnly = True
        Me.ID_Col.Visible = False
        '
        'Lagemeldung_col
        '
        Me.Lagemeldung_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Lagemeldung_col.HeaderText = "Lagemeldung"
        Me.Lagemeldung_col.Name = "Lagemeldung_col"
        Me.Lagemeldung_col.ReadOnly = True
        '
        'CBX_E_Offen
        '
        Me.CBX_E_Offen.AutoSize = True
        Me.CBX_E_Offen.Location = New System.Drawing.Point(784, 23)
        Me.CBX_E_Offen.Name = "CBX_E_Offen"
        Me.CBX_E_Offen.Size = New System.Drawing.Size(50, 17)
        Me.CBX_E_Offen.TabIndex = 355
        Me.CBX_E_Offen.Text = "offen"
        Me.CBX_E_Offen.UseVisualStyleBackColor = True
        '
        'CBX_E_LAUFEND
        '
        Me.CBX_E_LAUFEND.AutoSize = True
        Me.CBX_E_LAUFEND.Location = New System.Drawing.Point(840, 23)
        Me.CBX_E_LAUFEND.Name = "CBX_E_LAUFEND"
        Me.CBX_E_LAUFEND.Size = New System.Drawing.Size(61, 17)
        Me.CBX_E_LAUFEND.TabIndex = 356
        Me.CBX_E_LAUFEND.Text = "laufend"
        Me.CBX_E_LAUFEND.UseVisualStyleBackColor = True
        '
        'CBX_E_ABGESCHLOSSEN
        '
        Me.CBX_E_ABGESCHLOSSEN.AutoSize = True
        Me.CBX_E_ABGESCHLOSSEN.Location = New System.Drawing.Point(907, 23)
        Me.CBX_E_ABGESCHLOSSEN.Name = "CBX_E_ABGESCHLOSSEN"
        Me.CBX_E_ABGESCHLOSSEN.Size = New System.Drawing.Size(97, 17)
        Me.CBX_E_ABGESCHLOSSEN.TabIndex = 357
        Me.CBX_E_ABGESCHLOSSEN.Text = "abgeschlossen"
        Me.CBX_E_ABGESCHLOSSEN.UseVisualStyleBackColor = True
        '
        'E_Anzeige_LBL
        '
        Me.E_Anzeige_LBL.AutoSize = True
        Me.E_Anzeige_LBL.Location = New System.Drawing.Point(656, 23)
        Me.E_Anzeige_LBL.Name = "E_Anzeige_LBL"
        Me.E_Anzeige_LBL.Size = New System.Drawing.Size(96, 13)
        Me.E_Anzeige_LBL.TabIndex = 358
        Me.E_Anzeige_LBL.Text = "Einsätze anzeigen:"
        '
        'Lagemeldung_PNL
        '
        Me.Lagemeldung_PNL.Controls.Add(Me.Meldeinfo_GB)
        Me.Lagemeldung_PNL.Controls.Add(Me.Alarmstichwortbox)
        Me.Lagemeldung_PNL.Controls.Add(Me.Rettungsdienst_GB)
        Me.Lagemeldung_PNL.Controls.Add(Me.benötigteKräfte)
        Me.Lagemeldung_PNL.Controls.Add(Me.Gefahrstoffnummerbox)
        Me.Lagemeldung_PNL.Controls.Add(Me.Sichtung_GB)
        Me.Lagemeldung_PNL.Controls.Add(Me.Lagemeldung_aufgenommen_von_LBL)
        Me.Lagemeldung_PNL.Controls.Add(Me.GroupBox1)
        Me.Lagemeldung_PNL.Controls.Add(Me.Lagetext_GB)
        Me.Lagemeldung_PNL.Controls.Add(Me.Manvbox)
        Me.Lagemeldung_PNL.Dock = System.Windows.Forms.DockStyle.Left
        Me.Lagemeldung_PNL.Location = New System.Drawing.Point(0, 0)
        Me.Lagemeldung_PNL.Name = "Lagemeldung_PNL"
        Me.Lagemeldung_PNL.Size = New System.Drawing.Size(778, 648)
        Me.Lagemeldung_PNL.TabIndex = 359
        '
        'Meldeinfo_GB
        '
        Me.Meldeinfo_GB.Controls.Add(Me.Meldungvon_CB)
        Me.Meldeinfo_GB.Controls.Add(Me.Datum_lbl)
        Me.Meldeinfo_GB.Controls.Add(Me.Datum_MB)
        Me.Meldeinfo_GB.Controls.Add(Me.Meldungvon)
        Me.Meldeinfo_GB.Controls.Add(Me.GSGEinsatz_CB)
        Me.Meldeinfo_GB.Controls.Add(Me.Lagewiegemeldet_CB)
        Me.Meldeinfo_GB.Controls.Add(Me.Meldungzeit_MB)
        Me.Meldeinfo_GB.Controls.Add(Me.Uhrzeit)
        Me.Meldeinfo_GB.Location = New System.Drawing.Point(3, 3)
        Me.Meldeinfo_GB.Name = "Meldeinfo_GB"
        Me.Meldeinfo_GB.Size = New System.Drawing.Size(590, 72)
        Me.Meldeinfo_GB.TabIndex = 118
        Me.Meldeinfo_GB.TabStop = False
        Me.Meldeinfo_GB.Text = "Meldeinfo"
        '
        'Meldungvon_CB
        '
        Me.Meldungvon_CB.FilterRule = Nothing
        Me.Meldungvon_CB.FormattingEnabled = True
        Me.Meldungvon_CB.Location = New System.Drawing.Point(78, 18)
        Me.Meldungvon_CB.Name = "Meldungvon_CB"
        Me.Meldungvon_CB.PropertySelector = Nothing
        Me.Meldungvon_CB.Size = New System.Drawing.Size(249, 21)
        Me.Meldungvon_CB.SuggestBoxHeight = 96
        Me.Meldungvon_CB.SuggestListOrderRule = Nothing
        Me.Meldungvon_CB.TabIndex = 1
        '
        'Datum_lbl
        '
        Me.Datum_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Datum_lbl.AutoSize = True
        Me.Datum_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Datum_lbl.Location = New System.Drawing.Point(181, 47)
        Me.Datum_lbl.Name = "Datum_lbl"
        Me.Datum_lbl.Size = New System.Drawing.Size(38, 13)
        Me.Datum_lbl.TabIndex = 125
        Me.Datum_lbl.Text = "Datum"
        '
        'Datum_MB
        '
        Me.Datum_MB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Datum_MB.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Datum_MB.Location = New System.Drawing.Point(225, 44)
        Me.Datum_MB.Mask = "00/00/0000"
        Me.Datum_MB.Name = "Datum_MB"
        Me.Datum_MB.Size = New System.Drawing.Size(66, 20)
        Me.Datum_MB.TabIndex = 115
        Me.Datum_MB.ValidatingType = GetType(Date)
        '
        'Neu_BTN
        '
        Me.Neu_BTN.BackColor = System.Drawing.Color.Lime
        Me.Neu_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Neu_BTN.Image = CType(resources.GetObject("Neu_BTN.Image"), System.Drawing.Image)
        Me.Neu_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Neu_BTN.Location = New System.Drawing.Point(784, 380)
        Me.Neu_BTN.Name = "Neu_BTN"
        Me.Neu_BTN.Size = New System.Drawing.Size(55, 23)
        Me.Neu_BTN.TabIndex = 360
        Me.Neu_BTN.TabStop = False
        Me.Neu_BTN.Text = "Neu"
        Me.Neu_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Neu_BTN.UseVisualStyleBackColor = False
        '
        'Editieren_BTN
        '
        Me.Editieren_BTN.BackColor = System.Drawing.Color.Yellow
        Me.Editieren_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Editieren_BTN.Image = CType(resources.GetObject("Editieren_BTN.Image"), System.Drawing.Image)
        Me.Editieren_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Editieren_BTN.Location = New System.Drawing.Point(845, 380)
        Me.Editieren_BTN.Name = "Editieren_BTN"
        Me.Editieren_BTN.Size = New System.Drawing.Size(73, 23)
        Me.Editieren_BTN.TabIndex = 362
        Me.Editieren_BTN.TabStop = False
        Me.Editieren_BTN.Text = "Editieren"
        Me.Editieren_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Editieren_BTN.UseVisualStyleBackColor = False
        '
        'Lagemeldung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1010, 648)
        Me.Controls.Add(Me.Editieren_BTN)
        Me.Controls.Add(Me.abbrechen_BTN)
        Me.Controls.Add(Me.Neu_BTN)
        Me.Controls.Add(Me.E_Anzeige_LBL)
        Me.Controls.Add(Me.CBX_E_ABGESCHLOSSEN)
        Me.Controls.Add(Me.CBX_E_LAUFEND)
        Me.Controls.Add(Me.CBX_E_Offen)
        Me.Controls.Add(Me.Lagemeldung_Version_DGV)
        Me.Controls.Add(Me.Lagemeldungdrucken_BTN)
        Me.Controls.Add(Me.übernehmen_BTN)
        Me.Controls.Add(Me.Einsatz_CB)
        Me.Controls.Add(Me.Felder_leeren_BTN)
        Me.Controls.Add(Me.Lagemeldung_PNL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Lagemeldung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lagemeldung"
        Me.Gefahrstoffnummerbox.ResumeLayout(False)
        Me.Gefahrstoffnummerbox.PerformLayout()
        Me.Rettungsdienst_GB.ResumeLayout(False)
        Me.Rettungsdienst_GB.PerformLayout()
        Me.Alarmstichwortbox.ResumeLayout(False)
        Me.benötigteKräfte.ResumeLayout(False)
        Me.benötigteKräfte.PerformLayout()
        Me.Sichtung_GB.ResumeLayout(False)
        Me.Sichtung_GB.PerformLayout()
        Me.ZweiteSichtungPanel.ResumeLayout(False)
        Me.ZweiteSichtungPanel.PerformLayout()
        Me.blau2_LBL.ResumeLayout(False)
        Me.blau2_LBL.PerformLayout()
        Me.grün2_LBL.ResumeLayout(False)
        Me.grün2_LBL.PerformLayout()
        Me.gelb2_LBL.ResumeLayout(False)
        Me.gelb2_LBL.PerformLayout()
        Me.rot2_LBL.ResumeLayout(False)
        Me.rot2_LBL.PerformLayout()
        Me.ErsteSichtungPanel.ResumeLayout(False)
        Me.ErsteSichtungPanel.PerformLayout()
        Me.blau1_LBL.ResumeLayout(False)
        Me.blau1_LBL.PerformLayout()
        Me.grün1_LBL.ResumeLayout(False)
        Me.grün1_LBL.PerformLayout()
        Me.gelb1_LBL.ResumeLayout(False)
        Me.gelb1_LBL.PerformLayout()
        Me.rot1_LBL.ResumeLayout(False)
        Me.rot1_LBL.PerformLayout()
        Me.Lagetext_GB.ResumeLayout(False)
        Me.Manvbox.ResumeLayout(False)
        CType(Me.MANVlage_PB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Lagemeldung_Version_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lagemeldung_PNL.ResumeLayout(False)
        Me.Lagemeldung_PNL.PerformLayout()
        Me.Meldeinfo_GB.ResumeLayout(False)
        Me.Meldeinfo_GB.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
