Partial Class Patientendokumentation
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Patientendokumentation))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Verbrauch_GB = New System.Windows.Forms.GroupBox()
        Me.verbrauch_hinzufügen_BTN = New System.Windows.Forms.Button()
        Me.Verbrauch_entf_BTN = New System.Windows.Forms.Button()
        Me.Verbrauch_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mengeneinheit_CH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mengeneinheit_CB = New System.Windows.Forms.ComboBox()
        Me.anzahl_Verbrauch_TXT = New System.Windows.Forms.TextBox()
        Me.Verbrauch_CB = New System.Windows.Forms.ComboBox()
        Me.Patientendaten_GB = New System.Windows.Forms.GroupBox()
        Me.unbekannt_BTN = New System.Windows.Forms.Button()
        Me.Adresse_Einsatzort_Vorlage_BTN = New System.Windows.Forms.Button()
        Me.Pat_Nr_PNL = New System.Windows.Forms.Panel()
        Me.Nummer_unbekannt_RB = New System.Windows.Forms.RadioButton()
        Me.Nummer_automatisch_RB = New System.Windows.Forms.RadioButton()
        Me.Geb_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.GeschlUnbekannt = New System.Windows.Forms.RadioButton()
        Me.Sichtungskategorie_CB = New System.Windows.Forms.ComboBox()
        Me.Sichtungskategorie_LBL = New System.Windows.Forms.Label()
        Me.Pat_Nummer_TXT = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PatOrtTB = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PatPLZMTB = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PatStrTB = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GeschlWRB = New System.Windows.Forms.RadioButton()
        Me.GeschlMRB = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PatVornameTB = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PatNameTB = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Transportziel_CB = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Bemerkung_RTB = New System.Windows.Forms.RichTextBox()
        Me.Einsatz_GB = New System.Windows.Forms.GroupBox()
        Me.Ende_GB = New System.Windows.Forms.GroupBox()
        Me.Ende_txt = New System.Windows.Forms.MaskedTextBox()
        Me.Ende_Datum_Zeit_LBL = New System.Windows.Forms.Label()
        Me.Anfang_GB = New System.Windows.Forms.GroupBox()
        Me.Anfangtxt = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Einsatz_LBL = New System.Windows.Forms.Label()
        Me.Einsatz_CB = New System.Windows.Forms.ComboBox()
        Me.HelferTB = New System.Windows.Forms.ComboBox()
        Me.HelferLöschenButton = New System.Windows.Forms.Button()
        Me.HelferHinzuButton = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.HelferLB = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Pat_Bearbeitung_mitte_re_PNL = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Übersicht_Drucken_BTN = New System.Windows.Forms.Button()
        Me.Xenios_BTN = New System.Windows.Forms.Button()
        Me.Wecker_BTN = New System.Windows.Forms.Button()
        Me.Patienten_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sichtung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eingang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ausgang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TransportFZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Transportziel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.alle_Patienten_drucken_BTN = New System.Windows.Forms.Button()
        Me.Pat_Bearbeitung_re_PNL = New System.Windows.Forms.Panel()
        Me.Transportziel_TC = New System.Windows.Forms.TabControl()
        Me.Krankenhaus = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Transportauftrag_BTN = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.UHS_Col = New System.Windows.Forms.TabPage()
        Me.UHS_zuordnung_leeren_BTN = New System.Windows.Forms.Button()
        Me.UHS_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UHS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.max = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Transportverweigerung_BTN = New System.Windows.Forms.Button()
        Me.Statistik_PNL = New System.Windows.Forms.Panel()
        Me.blau_LBL = New System.Windows.Forms.Label()
        Me.rot_LBL = New System.Windows.Forms.Label()
        Me.grün_LBL = New System.Windows.Forms.Label()
        Me.gelb_LBL = New System.Windows.Forms.Label()
        Me.vor_ort_Zahl_LBK = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.gesamt_LBL = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Patientendokumentation_Drucken_BTN = New System.Windows.Forms.Button()
        Me.Suche_BTN = New System.Windows.Forms.Button()
        Me.Erstellt_von_LBL = New System.Windows.Forms.Label()
        Me.Patdoku_MS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VorlageBetroffendokumentationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Neu_BTN = New System.Windows.Forms.Button()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.speichern_BTN = New System.Windows.Forms.Button()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.Felder_leeren_BTN = New System.Windows.Forms.Button()
        Me.Verbrauch_PNL = New System.Windows.Forms.Panel()
        Me.Pat_Bearbeitung_li_PNL = New System.Windows.Forms.Panel()
        Me.PNL_rechts = New System.Windows.Forms.Panel()
        Me.PNL_Links = New System.Windows.Forms.Panel()
        Me.Transportfz_CB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.Fzg_CB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.DiagnoseTB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.Verbrauch_GB.SuspendLayout()
        CType(Me.Verbrauch_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Patientendaten_GB.SuspendLayout()
        Me.Pat_Nr_PNL.SuspendLayout()
        Me.Einsatz_GB.SuspendLayout()
        Me.Ende_GB.SuspendLayout()
        Me.Anfang_GB.SuspendLayout()
        Me.Pat_Bearbeitung_mitte_re_PNL.SuspendLayout()
        CType(Me.Patienten_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pat_Bearbeitung_re_PNL.SuspendLayout()
        Me.Transportziel_TC.SuspendLayout()
        Me.Krankenhaus.SuspendLayout()
        Me.UHS_Col.SuspendLayout()
        CType(Me.UHS_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Statistik_PNL.SuspendLayout()
        Me.Patdoku_MS.SuspendLayout()
        Me.Verbrauch_PNL.SuspendLayout()
        Me.Pat_Bearbeitung_li_PNL.SuspendLayout()
        Me.PNL_rechts.SuspendLayout()
        Me.PNL_Links.SuspendLayout()
        Me.SuspendLayout()
        '
        'Verbrauch_GB
        '
        Me.Verbrauch_GB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Verbrauch_GB.Controls.Add(Me.verbrauch_hinzufügen_BTN)
        Me.Verbrauch_GB.Controls.Add(Me.Verbrauch_entf_BTN)
        Me.Verbrauch_GB.Controls.Add(Me.Verbrauch_DGV)
        Me.Verbrauch_GB.Controls.Add(Me.Mengeneinheit_CB)
        Me.Verbrauch_GB.Controls.Add(Me.anzahl_Verbrauch_TXT)
        Me.Verbrauch_GB.Controls.Add(Me.Verbrauch_CB)
        Me.Verbrauch_GB.Location = New System.Drawing.Point(8, 9)
        Me.Verbrauch_GB.Name = "Verbrauch_GB"
        Me.Verbrauch_GB.Size = New System.Drawing.Size(729, 130)
        Me.Verbrauch_GB.TabIndex = 40
        Me.Verbrauch_GB.TabStop = False
        Me.Verbrauch_GB.Text = "Verbrauch"
        '
        'verbrauch_hinzufügen_BTN
        '
        Me.verbrauch_hinzufügen_BTN.BackColor = System.Drawing.Color.Lime
        Me.verbrauch_hinzufügen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.verbrauch_hinzufügen_BTN.Image = CType(resources.GetObject("verbrauch_hinzufügen_BTN.Image"), System.Drawing.Image)
        Me.verbrauch_hinzufügen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.verbrauch_hinzufügen_BTN.Location = New System.Drawing.Point(626, 103)
        Me.verbrauch_hinzufügen_BTN.Name = "verbrauch_hinzufügen_BTN"
        Me.verbrauch_hinzufügen_BTN.Size = New System.Drawing.Size(33, 23)
        Me.verbrauch_hinzufügen_BTN.TabIndex = 146
        Me.verbrauch_hinzufügen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.verbrauch_hinzufügen_BTN.UseVisualStyleBackColor = False
        '
        'Verbrauch_entf_BTN
        '
        Me.Verbrauch_entf_BTN.BackColor = System.Drawing.Color.Red
        Me.Verbrauch_entf_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Verbrauch_entf_BTN.Image = CType(resources.GetObject("Verbrauch_entf_BTN.Image"), System.Drawing.Image)
        Me.Verbrauch_entf_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Verbrauch_entf_BTN.Location = New System.Drawing.Point(665, 103)
        Me.Verbrauch_entf_BTN.Name = "Verbrauch_entf_BTN"
        Me.Verbrauch_entf_BTN.Size = New System.Drawing.Size(29, 23)
        Me.Verbrauch_entf_BTN.TabIndex = 145
        Me.Verbrauch_entf_BTN.TabStop = False
        Me.Verbrauch_entf_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Verbrauch_entf_BTN.UseVisualStyleBackColor = False
        '
        'Verbrauch_DGV
        '
        Me.Verbrauch_DGV.AllowUserToAddRows = False
        Me.Verbrauch_DGV.AllowUserToDeleteRows = False
        Me.Verbrauch_DGV.AllowUserToResizeColumns = False
        Me.Verbrauch_DGV.AllowUserToResizeRows = False
        Me.Verbrauch_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Verbrauch_DGV.BackgroundColor = System.Drawing.Color.White
        Me.Verbrauch_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Verbrauch_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.Mengeneinheit_CH, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn11})
        Me.Verbrauch_DGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.Verbrauch_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Verbrauch_DGV.Location = New System.Drawing.Point(3, 16)
        Me.Verbrauch_DGV.MultiSelect = False
        Me.Verbrauch_DGV.Name = "Verbrauch_DGV"
        Me.Verbrauch_DGV.RowHeadersVisible = False
        Me.Verbrauch_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Verbrauch_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Verbrauch_DGV.Size = New System.Drawing.Size(723, 79)
        Me.Verbrauch_DGV.TabIndex = 132
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn5.HeaderText = "Anzahl"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 50
        '
        'Mengeneinheit_CH
        '
        Me.Mengeneinheit_CH.HeaderText = "M. Einheit"
        Me.Mengeneinheit_CH.Name = "Mengeneinheit_CH"
        Me.Mengeneinheit_CH.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.HeaderText = "Material"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Datum / Zeit"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 110
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Dispo"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 40
        '
        'Mengeneinheit_CB
        '
        Me.Mengeneinheit_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Mengeneinheit_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Mengeneinheit_CB.FormattingEnabled = True
        Me.Mengeneinheit_CB.Location = New System.Drawing.Point(578, 103)
        Me.Mengeneinheit_CB.Name = "Mengeneinheit_CB"
        Me.Mengeneinheit_CB.Size = New System.Drawing.Size(47, 21)
        Me.Mengeneinheit_CB.TabIndex = 19
        '
        'anzahl_Verbrauch_TXT
        '
        Me.anzahl_Verbrauch_TXT.Location = New System.Drawing.Point(4, 105)
        Me.anzahl_Verbrauch_TXT.MaxLength = 5
        Me.anzahl_Verbrauch_TXT.Name = "anzahl_Verbrauch_TXT"
        Me.anzahl_Verbrauch_TXT.Size = New System.Drawing.Size(37, 20)
        Me.anzahl_Verbrauch_TXT.TabIndex = 15
        '
        'Verbrauch_CB
        '
        Me.Verbrauch_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Verbrauch_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Verbrauch_CB.FormattingEnabled = True
        Me.Verbrauch_CB.Location = New System.Drawing.Point(56, 104)
        Me.Verbrauch_CB.Name = "Verbrauch_CB"
        Me.Verbrauch_CB.Size = New System.Drawing.Size(520, 21)
        Me.Verbrauch_CB.TabIndex = 18
        '
        'Patientendaten_GB
        '
        Me.Patientendaten_GB.Controls.Add(Me.DiagnoseTB)
        Me.Patientendaten_GB.Controls.Add(Me.unbekannt_BTN)
        Me.Patientendaten_GB.Controls.Add(Me.Adresse_Einsatzort_Vorlage_BTN)
        Me.Patientendaten_GB.Controls.Add(Me.Pat_Nr_PNL)
        Me.Patientendaten_GB.Controls.Add(Me.Geb_TXT)
        Me.Patientendaten_GB.Controls.Add(Me.GeschlUnbekannt)
        Me.Patientendaten_GB.Controls.Add(Me.Sichtungskategorie_CB)
        Me.Patientendaten_GB.Controls.Add(Me.Sichtungskategorie_LBL)
        Me.Patientendaten_GB.Controls.Add(Me.Pat_Nummer_TXT)
        Me.Patientendaten_GB.Controls.Add(Me.Label1)
        Me.Patientendaten_GB.Controls.Add(Me.Label12)
        Me.Patientendaten_GB.Controls.Add(Me.PatOrtTB)
        Me.Patientendaten_GB.Controls.Add(Me.Label11)
        Me.Patientendaten_GB.Controls.Add(Me.PatPLZMTB)
        Me.Patientendaten_GB.Controls.Add(Me.Label10)
        Me.Patientendaten_GB.Controls.Add(Me.PatStrTB)
        Me.Patientendaten_GB.Controls.Add(Me.Label9)
        Me.Patientendaten_GB.Controls.Add(Me.GeschlWRB)
        Me.Patientendaten_GB.Controls.Add(Me.GeschlMRB)
        Me.Patientendaten_GB.Controls.Add(Me.Label8)
        Me.Patientendaten_GB.Controls.Add(Me.Label7)
        Me.Patientendaten_GB.Controls.Add(Me.PatVornameTB)
        Me.Patientendaten_GB.Controls.Add(Me.Label6)
        Me.Patientendaten_GB.Controls.Add(Me.PatNameTB)
        Me.Patientendaten_GB.Controls.Add(Me.Label5)
        Me.Patientendaten_GB.Location = New System.Drawing.Point(0, 228)
        Me.Patientendaten_GB.Name = "Patientendaten_GB"
        Me.Patientendaten_GB.Size = New System.Drawing.Size(250, 303)
        Me.Patientendaten_GB.TabIndex = 36
        Me.Patientendaten_GB.TabStop = False
        Me.Patientendaten_GB.Text = "Patienten Daten"
        '
        'unbekannt_BTN
        '
        Me.unbekannt_BTN.BackColor = System.Drawing.Color.DarkKhaki
        Me.unbekannt_BTN.Location = New System.Drawing.Point(215, 64)
        Me.unbekannt_BTN.Name = "unbekannt_BTN"
        Me.unbekannt_BTN.Size = New System.Drawing.Size(21, 50)
        Me.unbekannt_BTN.TabIndex = 161
        Me.unbekannt_BTN.TabStop = False
        Me.unbekannt_BTN.Text = "unb"
        Me.unbekannt_BTN.UseVisualStyleBackColor = False
        '
        'Adresse_Einsatzort_Vorlage_BTN
        '
        Me.Adresse_Einsatzort_Vorlage_BTN.BackColor = System.Drawing.Color.Coral
        Me.Adresse_Einsatzort_Vorlage_BTN.Location = New System.Drawing.Point(215, 153)
        Me.Adresse_Einsatzort_Vorlage_BTN.Name = "Adresse_Einsatzort_Vorlage_BTN"
        Me.Adresse_Einsatzort_Vorlage_BTN.Size = New System.Drawing.Size(21, 122)
        Me.Adresse_Einsatzort_Vorlage_BTN.TabIndex = 160
        Me.Adresse_Einsatzort_Vorlage_BTN.TabStop = False
        Me.Adresse_Einsatzort_Vorlage_BTN.Text = "Einsatz"
        Me.Adresse_Einsatzort_Vorlage_BTN.UseVisualStyleBackColor = False
        '
        'Pat_Nr_PNL
        '
        Me.Pat_Nr_PNL.Controls.Add(Me.Nummer_unbekannt_RB)
        Me.Pat_Nr_PNL.Controls.Add(Me.Nummer_automatisch_RB)
        Me.Pat_Nr_PNL.Location = New System.Drawing.Point(151, 11)
        Me.Pat_Nr_PNL.Name = "Pat_Nr_PNL"
        Me.Pat_Nr_PNL.Size = New System.Drawing.Size(88, 43)
        Me.Pat_Nr_PNL.TabIndex = 130
        '
        'Nummer_unbekannt_RB
        '
        Me.Nummer_unbekannt_RB.AutoSize = True
        Me.Nummer_unbekannt_RB.Location = New System.Drawing.Point(3, 21)
        Me.Nummer_unbekannt_RB.Name = "Nummer_unbekannt_RB"
        Me.Nummer_unbekannt_RB.Size = New System.Drawing.Size(76, 17)
        Me.Nummer_unbekannt_RB.TabIndex = 131
        Me.Nummer_unbekannt_RB.Text = "unbekannt"
        Me.Nummer_unbekannt_RB.UseVisualStyleBackColor = True
        '
        'Nummer_automatisch_RB
        '
        Me.Nummer_automatisch_RB.AutoSize = True
        Me.Nummer_automatisch_RB.Location = New System.Drawing.Point(3, 3)
        Me.Nummer_automatisch_RB.Name = "Nummer_automatisch_RB"
        Me.Nummer_automatisch_RB.Size = New System.Drawing.Size(82, 17)
        Me.Nummer_automatisch_RB.TabIndex = 130
        Me.Nummer_automatisch_RB.Text = "automatisch"
        Me.Nummer_automatisch_RB.UseVisualStyleBackColor = True
        '
        'Geb_TXT
        '
        Me.Geb_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Geb_TXT.Location = New System.Drawing.Point(9, 132)
        Me.Geb_TXT.Mask = "00/00/0000"
        Me.Geb_TXT.Name = "Geb_TXT"
        Me.Geb_TXT.Size = New System.Drawing.Size(60, 20)
        Me.Geb_TXT.TabIndex = 9
        Me.Geb_TXT.ValidatingType = GetType(Date)
        '
        'GeschlUnbekannt
        '
        Me.GeschlUnbekannt.AutoSize = True
        Me.GeschlUnbekannt.BackColor = System.Drawing.SystemColors.Control
        Me.GeschlUnbekannt.Location = New System.Drawing.Point(183, 129)
        Me.GeschlUnbekannt.Name = "GeschlUnbekannt"
        Me.GeschlUnbekannt.Size = New System.Drawing.Size(52, 17)
        Me.GeschlUnbekannt.TabIndex = 33
        Me.GeschlUnbekannt.TabStop = True
        Me.GeschlUnbekannt.Text = "unbe."
        Me.GeschlUnbekannt.UseVisualStyleBackColor = False
        '
        'Sichtungskategorie_CB
        '
        Me.Sichtungskategorie_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Sichtungskategorie_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Sichtungskategorie_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Sichtungskategorie_CB.FormattingEnabled = True
        Me.Sichtungskategorie_CB.Items.AddRange(New Object() {"I   | akute, vitale Bedrohung   |  rot", "II  | schwer verletzt/erkrankt  | gelb", "III | leicht verletzt/erkrankt     | grün", "IV | ohne Überlebenschance |  blau"})
        Me.Sichtungskategorie_CB.Location = New System.Drawing.Point(9, 277)
        Me.Sichtungskategorie_CB.Name = "Sichtungskategorie_CB"
        Me.Sichtungskategorie_CB.Size = New System.Drawing.Size(203, 21)
        Me.Sichtungskategorie_CB.TabIndex = 16
        '
        'Sichtungskategorie_LBL
        '
        Me.Sichtungskategorie_LBL.AutoSize = True
        Me.Sichtungskategorie_LBL.Location = New System.Drawing.Point(7, 262)
        Me.Sichtungskategorie_LBL.Name = "Sichtungskategorie_LBL"
        Me.Sichtungskategorie_LBL.Size = New System.Drawing.Size(101, 13)
        Me.Sichtungskategorie_LBL.TabIndex = 32
        Me.Sichtungskategorie_LBL.Text = Global.Microsoft.VisualBasic.ChrW(8203) & "Sichtungskategorie "
        '
        'Pat_Nummer_TXT
        '
        Me.Pat_Nummer_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Pat_Nummer_TXT.Location = New System.Drawing.Point(10, 27)
        Me.Pat_Nummer_TXT.Name = "Pat_Nummer_TXT"
        Me.Pat_Nummer_TXT.Size = New System.Drawing.Size(140, 20)
        Me.Pat_Nummer_TXT.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Patienten-Nummer"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 224)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Arbeitsdiagnose"
        '
        'PatOrtTB
        '
        Me.PatOrtTB.Location = New System.Drawing.Point(51, 199)
        Me.PatOrtTB.Name = "PatOrtTB"
        Me.PatOrtTB.Size = New System.Drawing.Size(161, 20)
        Me.PatOrtTB.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(52, 186)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Ort"
        '
        'PatPLZMTB
        '
        Me.PatPLZMTB.Location = New System.Drawing.Point(9, 198)
        Me.PatPLZMTB.Mask = "00000"
        Me.PatPLZMTB.Name = "PatPLZMTB"
        Me.PatPLZMTB.Size = New System.Drawing.Size(37, 20)
        Me.PatPLZMTB.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 185)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "PLZ"
        '
        'PatStrTB
        '
        Me.PatStrTB.Location = New System.Drawing.Point(9, 165)
        Me.PatStrTB.Name = "PatStrTB"
        Me.PatStrTB.Size = New System.Drawing.Size(203, 20)
        Me.PatStrTB.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Straße"
        '
        'GeschlWRB
        '
        Me.GeschlWRB.AutoSize = True
        Me.GeschlWRB.BackColor = System.Drawing.SystemColors.Control
        Me.GeschlWRB.Location = New System.Drawing.Point(146, 129)
        Me.GeschlWRB.Name = "GeschlWRB"
        Me.GeschlWRB.Size = New System.Drawing.Size(33, 17)
        Me.GeschlWRB.TabIndex = 11
        Me.GeschlWRB.TabStop = True
        Me.GeschlWRB.Text = "w"
        Me.GeschlWRB.UseVisualStyleBackColor = False
        '
        'GeschlMRB
        '
        Me.GeschlMRB.AutoSize = True
        Me.GeschlMRB.BackColor = System.Drawing.SystemColors.Control
        Me.GeschlMRB.Location = New System.Drawing.Point(107, 129)
        Me.GeschlMRB.Name = "GeschlMRB"
        Me.GeschlMRB.Size = New System.Drawing.Size(33, 17)
        Me.GeschlMRB.TabIndex = 10
        Me.GeschlMRB.TabStop = True
        Me.GeschlMRB.Text = "m"
        Me.GeschlMRB.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(116, 116)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Geschlecht"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Geburtsdatum"
        '
        'PatVornameTB
        '
        Me.PatVornameTB.BackColor = System.Drawing.SystemColors.Window
        Me.PatVornameTB.Location = New System.Drawing.Point(9, 94)
        Me.PatVornameTB.Name = "PatVornameTB"
        Me.PatVornameTB.Size = New System.Drawing.Size(203, 20)
        Me.PatVornameTB.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Vorname"
        '
        'PatNameTB
        '
        Me.PatNameTB.BackColor = System.Drawing.SystemColors.Window
        Me.PatNameTB.Location = New System.Drawing.Point(9, 60)
        Me.PatNameTB.Name = "PatNameTB"
        Me.PatNameTB.Size = New System.Drawing.Size(203, 20)
        Me.PatNameTB.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Nachname"
        '
        'Transportziel_CB
        '
        Me.Transportziel_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Transportziel_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Transportziel_CB.FormattingEnabled = True
        Me.Transportziel_CB.Location = New System.Drawing.Point(2, 16)
        Me.Transportziel_CB.Name = "Transportziel_CB"
        Me.Transportziel_CB.Size = New System.Drawing.Size(228, 21)
        Me.Transportziel_CB.Sorted = True
        Me.Transportziel_CB.TabIndex = 17
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(4, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Transport"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 155)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Bemerkung"
        '
        'Bemerkung_RTB
        '
        Me.Bemerkung_RTB.Location = New System.Drawing.Point(4, 171)
        Me.Bemerkung_RTB.Name = "Bemerkung_RTB"
        Me.Bemerkung_RTB.Size = New System.Drawing.Size(230, 68)
        Me.Bemerkung_RTB.TabIndex = 18
        Me.Bemerkung_RTB.Text = ""
        '
        'Einsatz_GB
        '
        Me.Einsatz_GB.Controls.Add(Me.Fzg_CB)
        Me.Einsatz_GB.Controls.Add(Me.Ende_GB)
        Me.Einsatz_GB.Controls.Add(Me.Anfang_GB)
        Me.Einsatz_GB.Controls.Add(Me.Einsatz_LBL)
        Me.Einsatz_GB.Controls.Add(Me.Einsatz_CB)
        Me.Einsatz_GB.Controls.Add(Me.HelferTB)
        Me.Einsatz_GB.Controls.Add(Me.HelferLöschenButton)
        Me.Einsatz_GB.Controls.Add(Me.HelferHinzuButton)
        Me.Einsatz_GB.Controls.Add(Me.Label4)
        Me.Einsatz_GB.Controls.Add(Me.HelferLB)
        Me.Einsatz_GB.Controls.Add(Me.Label3)
        Me.Einsatz_GB.Location = New System.Drawing.Point(0, 0)
        Me.Einsatz_GB.Name = "Einsatz_GB"
        Me.Einsatz_GB.Size = New System.Drawing.Size(250, 230)
        Me.Einsatz_GB.TabIndex = 35
        Me.Einsatz_GB.TabStop = False
        Me.Einsatz_GB.Text = "Einsatz"
        '
        'Ende_GB
        '
        Me.Ende_GB.Controls.Add(Me.Ende_txt)
        Me.Ende_GB.Controls.Add(Me.Ende_Datum_Zeit_LBL)
        Me.Ende_GB.Location = New System.Drawing.Point(122, 52)
        Me.Ende_GB.Name = "Ende_GB"
        Me.Ende_GB.Size = New System.Drawing.Size(115, 54)
        Me.Ende_GB.TabIndex = 124
        Me.Ende_GB.TabStop = False
        Me.Ende_GB.Text = "Ausgang"
        '
        'Ende_txt
        '
        Me.Ende_txt.BackColor = System.Drawing.SystemColors.Window
        Me.Ende_txt.Location = New System.Drawing.Point(3, 30)
        Me.Ende_txt.Mask = "00/00/0000 00:00"
        Me.Ende_txt.Name = "Ende_txt"
        Me.Ende_txt.Size = New System.Drawing.Size(95, 20)
        Me.Ende_txt.TabIndex = 1
        Me.Ende_txt.TabStop = False
        '
        'Ende_Datum_Zeit_LBL
        '
        Me.Ende_Datum_Zeit_LBL.AutoSize = True
        Me.Ende_Datum_Zeit_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Ende_Datum_Zeit_LBL.Location = New System.Drawing.Point(6, 14)
        Me.Ende_Datum_Zeit_LBL.Name = "Ende_Datum_Zeit_LBL"
        Me.Ende_Datum_Zeit_LBL.Size = New System.Drawing.Size(67, 13)
        Me.Ende_Datum_Zeit_LBL.TabIndex = 112
        Me.Ende_Datum_Zeit_LBL.Text = "Datum / Zeit"
        '
        'Anfang_GB
        '
        Me.Anfang_GB.Controls.Add(Me.Anfangtxt)
        Me.Anfang_GB.Controls.Add(Me.Label15)
        Me.Anfang_GB.Location = New System.Drawing.Point(11, 52)
        Me.Anfang_GB.Name = "Anfang_GB"
        Me.Anfang_GB.Size = New System.Drawing.Size(105, 54)
        Me.Anfang_GB.TabIndex = 123
        Me.Anfang_GB.TabStop = False
        Me.Anfang_GB.Text = "Eingang"
        '
        'Anfangtxt
        '
        Me.Anfangtxt.BackColor = System.Drawing.SystemColors.Window
        Me.Anfangtxt.Location = New System.Drawing.Point(6, 30)
        Me.Anfangtxt.Mask = "00/00/0000 00:00"
        Me.Anfangtxt.Name = "Anfangtxt"
        Me.Anfangtxt.Size = New System.Drawing.Size(95, 20)
        Me.Anfangtxt.TabIndex = 1
        Me.Anfangtxt.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 13)
        Me.Label15.TabIndex = 112
        Me.Label15.Text = "Datum / Zeit"
        '
        'Einsatz_LBL
        '
        Me.Einsatz_LBL.AutoSize = True
        Me.Einsatz_LBL.BackColor = System.Drawing.SystemColors.Control
        Me.Einsatz_LBL.Location = New System.Drawing.Point(6, 14)
        Me.Einsatz_LBL.Name = "Einsatz_LBL"
        Me.Einsatz_LBL.Size = New System.Drawing.Size(78, 13)
        Me.Einsatz_LBL.TabIndex = 110
        Me.Einsatz_LBL.Text = "Einsatz wählen"
        '
        'Einsatz_CB
        '
        Me.Einsatz_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Einsatz_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Einsatz_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Einsatz_CB.FormattingEnabled = True
        Me.Einsatz_CB.Location = New System.Drawing.Point(6, 28)
        Me.Einsatz_CB.Name = "Einsatz_CB"
        Me.Einsatz_CB.Size = New System.Drawing.Size(235, 21)
        Me.Einsatz_CB.TabIndex = 0
        '
        'HelferTB
        '
        Me.HelferTB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.HelferTB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.HelferTB.FormattingEnabled = True
        Me.HelferTB.Location = New System.Drawing.Point(16, 201)
        Me.HelferTB.Name = "HelferTB"
        Me.HelferTB.Size = New System.Drawing.Size(166, 21)
        Me.HelferTB.TabIndex = 4
        '
        'HelferLöschenButton
        '
        Me.HelferLöschenButton.Image = CType(resources.GetObject("HelferLöschenButton.Image"), System.Drawing.Image)
        Me.HelferLöschenButton.Location = New System.Drawing.Point(208, 202)
        Me.HelferLöschenButton.Name = "HelferLöschenButton"
        Me.HelferLöschenButton.Size = New System.Drawing.Size(25, 23)
        Me.HelferLöschenButton.TabIndex = 10
        Me.HelferLöschenButton.UseVisualStyleBackColor = True
        '
        'HelferHinzuButton
        '
        Me.HelferHinzuButton.Image = CType(resources.GetObject("HelferHinzuButton.Image"), System.Drawing.Image)
        Me.HelferHinzuButton.Location = New System.Drawing.Point(181, 202)
        Me.HelferHinzuButton.Name = "HelferHinzuButton"
        Me.HelferHinzuButton.Size = New System.Drawing.Size(25, 23)
        Me.HelferHinzuButton.TabIndex = 5
        Me.HelferHinzuButton.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Helfer"
        '
        'HelferLB
        '
        Me.HelferLB.FormattingEnabled = True
        Me.HelferLB.Location = New System.Drawing.Point(16, 157)
        Me.HelferLB.Name = "HelferLB"
        Me.HelferLB.Size = New System.Drawing.Size(200, 43)
        Me.HelferLB.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Fahrzeug / EVT"
        '
        'Pat_Bearbeitung_mitte_re_PNL
        '
        Me.Pat_Bearbeitung_mitte_re_PNL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pat_Bearbeitung_mitte_re_PNL.Controls.Add(Me.Label19)
        Me.Pat_Bearbeitung_mitte_re_PNL.Controls.Add(Me.Übersicht_Drucken_BTN)
        Me.Pat_Bearbeitung_mitte_re_PNL.Controls.Add(Me.Xenios_BTN)
        Me.Pat_Bearbeitung_mitte_re_PNL.Controls.Add(Me.Wecker_BTN)
        Me.Pat_Bearbeitung_mitte_re_PNL.Controls.Add(Me.Patienten_DGV)
        Me.Pat_Bearbeitung_mitte_re_PNL.Controls.Add(Me.alle_Patienten_drucken_BTN)
        Me.Pat_Bearbeitung_mitte_re_PNL.Controls.Add(Me.Pat_Bearbeitung_re_PNL)
        Me.Pat_Bearbeitung_mitte_re_PNL.Controls.Add(Me.Statistik_PNL)
        Me.Pat_Bearbeitung_mitte_re_PNL.Controls.Add(Me.Patientendokumentation_Drucken_BTN)
        Me.Pat_Bearbeitung_mitte_re_PNL.Controls.Add(Me.Suche_BTN)
        Me.Pat_Bearbeitung_mitte_re_PNL.Controls.Add(Me.Erstellt_von_LBL)
        Me.Pat_Bearbeitung_mitte_re_PNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pat_Bearbeitung_mitte_re_PNL.Location = New System.Drawing.Point(0, 0)
        Me.Pat_Bearbeitung_mitte_re_PNL.Name = "Pat_Bearbeitung_mitte_re_PNL"
        Me.Pat_Bearbeitung_mitte_re_PNL.Size = New System.Drawing.Size(740, 452)
        Me.Pat_Bearbeitung_mitte_re_PNL.TabIndex = 34
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(499, 286)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 13)
        Me.Label19.TabIndex = 363
        Me.Label19.Text = "Angelegt von"
        '
        'Übersicht_Drucken_BTN
        '
        Me.Übersicht_Drucken_BTN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Übersicht_Drucken_BTN.Location = New System.Drawing.Point(380, 425)
        Me.Übersicht_Drucken_BTN.Name = "Übersicht_Drucken_BTN"
        Me.Übersicht_Drucken_BTN.Size = New System.Drawing.Size(107, 23)
        Me.Übersicht_Drucken_BTN.TabIndex = 116
        Me.Übersicht_Drucken_BTN.Text = "Übersicht Drucken"
        Me.Übersicht_Drucken_BTN.UseVisualStyleBackColor = True
        '
        'Xenios_BTN
        '
        Me.Xenios_BTN.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Xenios_BTN.Location = New System.Drawing.Point(655, 407)
        Me.Xenios_BTN.Name = "Xenios_BTN"
        Me.Xenios_BTN.Size = New System.Drawing.Size(72, 40)
        Me.Xenios_BTN.TabIndex = 362
        Me.Xenios_BTN.TabStop = False
        Me.Xenios_BTN.Text = "Für Xenios exportieren" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Xenios_BTN.UseVisualStyleBackColor = False
        '
        'Wecker_BTN
        '
        Me.Wecker_BTN.BackColor = System.Drawing.Color.DodgerBlue
        Me.Wecker_BTN.Enabled = False
        Me.Wecker_BTN.Location = New System.Drawing.Point(494, 408)
        Me.Wecker_BTN.Name = "Wecker_BTN"
        Me.Wecker_BTN.Size = New System.Drawing.Size(75, 40)
        Me.Wecker_BTN.TabIndex = 361
        Me.Wecker_BTN.TabStop = False
        Me.Wecker_BTN.Text = "Wecker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eintragen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Wecker_BTN.UseVisualStyleBackColor = False
        '
        'Patienten_DGV
        '
        Me.Patienten_DGV.AllowUserToAddRows = False
        Me.Patienten_DGV.AllowUserToDeleteRows = False
        Me.Patienten_DGV.AllowUserToResizeColumns = False
        Me.Patienten_DGV.AllowUserToResizeRows = False
        Me.Patienten_DGV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Patienten_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Patienten_DGV.BackgroundColor = System.Drawing.Color.White
        Me.Patienten_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Patienten_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Sichtung, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn8, Me.Eingang, Me.Ausgang, Me.TransportFZ, Me.Transportziel})
        Me.Patienten_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Patienten_DGV.Location = New System.Drawing.Point(12, 6)
        Me.Patienten_DGV.MultiSelect = False
        Me.Patienten_DGV.Name = "Patienten_DGV"
        Me.Patienten_DGV.RowHeadersVisible = False
        Me.Patienten_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Patienten_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Patienten_DGV.Size = New System.Drawing.Size(472, 413)
        Me.Patienten_DGV.TabIndex = 129
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 5
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn2.HeaderText = "NR"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'Sichtung
        '
        Me.Sichtung.HeaderText = "Sichtung"
        Me.Sichtung.Name = "Sichtung"
        Me.Sichtung.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.HeaderText = "Nachname"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 90
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn8.HeaderText = "Vorname"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 90
        '
        'Eingang
        '
        Me.Eingang.HeaderText = "Eingang"
        Me.Eingang.Name = "Eingang"
        Me.Eingang.ReadOnly = True
        '
        'Ausgang
        '
        Me.Ausgang.HeaderText = "Ausgang"
        Me.Ausgang.Name = "Ausgang"
        Me.Ausgang.ReadOnly = True
        '
        'TransportFZ
        '
        Me.TransportFZ.HeaderText = "Transport FZ"
        Me.TransportFZ.Name = "TransportFZ"
        Me.TransportFZ.ReadOnly = True
        Me.TransportFZ.Visible = False
        '
        'Transportziel
        '
        Me.Transportziel.HeaderText = "Transportziel"
        Me.Transportziel.Name = "Transportziel"
        Me.Transportziel.ReadOnly = True
        Me.Transportziel.Visible = False
        '
        'alle_Patienten_drucken_BTN
        '
        Me.alle_Patienten_drucken_BTN.Location = New System.Drawing.Point(655, 322)
        Me.alle_Patienten_drucken_BTN.Name = "alle_Patienten_drucken_BTN"
        Me.alle_Patienten_drucken_BTN.Size = New System.Drawing.Size(72, 80)
        Me.alle_Patienten_drucken_BTN.TabIndex = 122
        Me.alle_Patienten_drucken_BTN.Text = "Alle Patienten drucken"
        Me.alle_Patienten_drucken_BTN.UseVisualStyleBackColor = True
        '
        'Pat_Bearbeitung_re_PNL
        '
        Me.Pat_Bearbeitung_re_PNL.Controls.Add(Me.Transportziel_TC)
        Me.Pat_Bearbeitung_re_PNL.Controls.Add(Me.Transportverweigerung_BTN)
        Me.Pat_Bearbeitung_re_PNL.Controls.Add(Me.Label13)
        Me.Pat_Bearbeitung_re_PNL.Controls.Add(Me.Label14)
        Me.Pat_Bearbeitung_re_PNL.Controls.Add(Me.Bemerkung_RTB)
        Me.Pat_Bearbeitung_re_PNL.Enabled = False
        Me.Pat_Bearbeitung_re_PNL.Location = New System.Drawing.Point(490, -1)
        Me.Pat_Bearbeitung_re_PNL.Name = "Pat_Bearbeitung_re_PNL"
        Me.Pat_Bearbeitung_re_PNL.Size = New System.Drawing.Size(245, 276)
        Me.Pat_Bearbeitung_re_PNL.TabIndex = 119
        '
        'Transportziel_TC
        '
        Me.Transportziel_TC.Controls.Add(Me.Krankenhaus)
        Me.Transportziel_TC.Controls.Add(Me.UHS_Col)
        Me.Transportziel_TC.Location = New System.Drawing.Point(4, 13)
        Me.Transportziel_TC.Name = "Transportziel_TC"
        Me.Transportziel_TC.SelectedIndex = 0
        Me.Transportziel_TC.Size = New System.Drawing.Size(241, 144)
        Me.Transportziel_TC.TabIndex = 161
        '
        'Krankenhaus
        '
        Me.Krankenhaus.BackColor = System.Drawing.SystemColors.Control
        Me.Krankenhaus.Controls.Add(Me.Label17)
        Me.Krankenhaus.Controls.Add(Me.Transportziel_CB)
        Me.Krankenhaus.Controls.Add(Me.Transportauftrag_BTN)
        Me.Krankenhaus.Controls.Add(Me.Label16)
        Me.Krankenhaus.Controls.Add(Me.Transportfz_CB)
        Me.Krankenhaus.Location = New System.Drawing.Point(4, 22)
        Me.Krankenhaus.Name = "Krankenhaus"
        Me.Krankenhaus.Padding = New System.Windows.Forms.Padding(3)
        Me.Krankenhaus.Size = New System.Drawing.Size(233, 118)
        Me.Krankenhaus.TabIndex = 0
        Me.Krankenhaus.Text = "Krankenhaus"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(5, 2)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 129
        Me.Label17.Text = "Zielklinik"
        '
        'Transportauftrag_BTN
        '
        Me.Transportauftrag_BTN.BackColor = System.Drawing.Color.Red
        Me.Transportauftrag_BTN.Cursor = System.Windows.Forms.Cursors.Default
        Me.Transportauftrag_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Transportauftrag_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transportauftrag_BTN.Location = New System.Drawing.Point(7, 86)
        Me.Transportauftrag_BTN.Name = "Transportauftrag_BTN"
        Me.Transportauftrag_BTN.Size = New System.Drawing.Size(217, 23)
        Me.Transportauftrag_BTN.TabIndex = 127
        Me.Transportauftrag_BTN.Text = "Transportauftrag erstellen"
        Me.Transportauftrag_BTN.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(111, 13)
        Me.Label16.TabIndex = 126
        Me.Label16.Text = "Fahrzeug ( Transport )"
        '
        'UHS_Col
        '
        Me.UHS_Col.BackColor = System.Drawing.SystemColors.Control
        Me.UHS_Col.Controls.Add(Me.UHS_zuordnung_leeren_BTN)
        Me.UHS_Col.Controls.Add(Me.UHS_DGV)
        Me.UHS_Col.Location = New System.Drawing.Point(4, 22)
        Me.UHS_Col.Name = "UHS_Col"
        Me.UHS_Col.Padding = New System.Windows.Forms.Padding(3)
        Me.UHS_Col.Size = New System.Drawing.Size(233, 118)
        Me.UHS_Col.TabIndex = 1
        Me.UHS_Col.Text = "UHS"
        '
        'UHS_zuordnung_leeren_BTN
        '
        Me.UHS_zuordnung_leeren_BTN.Location = New System.Drawing.Point(99, 98)
        Me.UHS_zuordnung_leeren_BTN.Name = "UHS_zuordnung_leeren_BTN"
        Me.UHS_zuordnung_leeren_BTN.Size = New System.Drawing.Size(130, 19)
        Me.UHS_zuordnung_leeren_BTN.TabIndex = 131
        Me.UHS_zuordnung_leeren_BTN.Text = "Zuordnung entfernen"
        Me.UHS_zuordnung_leeren_BTN.UseVisualStyleBackColor = True
        '
        'UHS_DGV
        '
        Me.UHS_DGV.AllowUserToAddRows = False
        Me.UHS_DGV.AllowUserToDeleteRows = False
        Me.UHS_DGV.AllowUserToResizeColumns = False
        Me.UHS_DGV.AllowUserToResizeRows = False
        Me.UHS_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.UHS_DGV.BackgroundColor = System.Drawing.Color.White
        Me.UHS_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.UHS_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.UHS, Me.max})
        Me.UHS_DGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.UHS_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.UHS_DGV.Location = New System.Drawing.Point(3, 3)
        Me.UHS_DGV.Name = "UHS_DGV"
        Me.UHS_DGV.RowHeadersVisible = False
        Me.UHS_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.UHS_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.UHS_DGV.Size = New System.Drawing.Size(227, 94)
        Me.UHS_DGV.TabIndex = 130
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 20
        '
        'UHS
        '
        Me.UHS.HeaderText = "UHS"
        Me.UHS.Name = "UHS"
        Me.UHS.ReadOnly = True
        Me.UHS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UHS.Width = 130
        '
        'max
        '
        Me.max.HeaderText = "reg / max"
        Me.max.Name = "max"
        Me.max.ReadOnly = True
        Me.max.Width = 75
        '
        'Transportverweigerung_BTN
        '
        Me.Transportverweigerung_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transportverweigerung_BTN.ForeColor = System.Drawing.Color.Peru
        Me.Transportverweigerung_BTN.Location = New System.Drawing.Point(-1, 245)
        Me.Transportverweigerung_BTN.Name = "Transportverweigerung_BTN"
        Me.Transportverweigerung_BTN.Size = New System.Drawing.Size(238, 28)
        Me.Transportverweigerung_BTN.TabIndex = 113
        Me.Transportverweigerung_BTN.TabStop = False
        Me.Transportverweigerung_BTN.Text = "Transportverweigerung drucken"
        Me.Transportverweigerung_BTN.UseVisualStyleBackColor = True
        '
        'Statistik_PNL
        '
        Me.Statistik_PNL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Statistik_PNL.Controls.Add(Me.blau_LBL)
        Me.Statistik_PNL.Controls.Add(Me.rot_LBL)
        Me.Statistik_PNL.Controls.Add(Me.grün_LBL)
        Me.Statistik_PNL.Controls.Add(Me.gelb_LBL)
        Me.Statistik_PNL.Controls.Add(Me.vor_ort_Zahl_LBK)
        Me.Statistik_PNL.Controls.Add(Me.Label18)
        Me.Statistik_PNL.Controls.Add(Me.gesamt_LBL)
        Me.Statistik_PNL.Controls.Add(Me.Label2)
        Me.Statistik_PNL.Location = New System.Drawing.Point(12, 426)
        Me.Statistik_PNL.Name = "Statistik_PNL"
        Me.Statistik_PNL.Size = New System.Drawing.Size(372, 20)
        Me.Statistik_PNL.TabIndex = 118
        '
        'blau_LBL
        '
        Me.blau_LBL.BackColor = System.Drawing.Color.RoyalBlue
        Me.blau_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blau_LBL.Location = New System.Drawing.Point(312, 3)
        Me.blau_LBL.Name = "blau_LBL"
        Me.blau_LBL.Size = New System.Drawing.Size(50, 17)
        Me.blau_LBL.TabIndex = 9
        Me.blau_LBL.Text = "*-*"
        Me.blau_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rot_LBL
        '
        Me.rot_LBL.BackColor = System.Drawing.Color.Red
        Me.rot_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rot_LBL.Location = New System.Drawing.Point(144, 3)
        Me.rot_LBL.Name = "rot_LBL"
        Me.rot_LBL.Size = New System.Drawing.Size(50, 17)
        Me.rot_LBL.TabIndex = 3
        Me.rot_LBL.Text = "*-*"
        Me.rot_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grün_LBL
        '
        Me.grün_LBL.BackColor = System.Drawing.Color.GreenYellow
        Me.grün_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grün_LBL.Location = New System.Drawing.Point(256, 3)
        Me.grün_LBL.Name = "grün_LBL"
        Me.grün_LBL.Size = New System.Drawing.Size(50, 17)
        Me.grün_LBL.TabIndex = 7
        Me.grün_LBL.Text = "*-*"
        Me.grün_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gelb_LBL
        '
        Me.gelb_LBL.BackColor = System.Drawing.Color.Yellow
        Me.gelb_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gelb_LBL.Location = New System.Drawing.Point(200, 3)
        Me.gelb_LBL.Name = "gelb_LBL"
        Me.gelb_LBL.Size = New System.Drawing.Size(50, 17)
        Me.gelb_LBL.TabIndex = 5
        Me.gelb_LBL.Text = "*-*"
        Me.gelb_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vor_ort_Zahl_LBK
        '
        Me.vor_ort_Zahl_LBK.AutoSize = True
        Me.vor_ort_Zahl_LBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.vor_ort_Zahl_LBK.Location = New System.Drawing.Point(114, 3)
        Me.vor_ort_Zahl_LBK.Name = "vor_ort_Zahl_LBK"
        Me.vor_ort_Zahl_LBK.Size = New System.Drawing.Size(24, 15)
        Me.vor_ort_Zahl_LBK.TabIndex = 126
        Me.vor_ort_Zahl_LBK.Text = "*-*"
        Me.vor_ort_Zahl_LBK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(77, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 13)
        Me.Label18.TabIndex = 127
        Me.Label18.Text = "vor Ort:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gesamt_LBL
        '
        Me.gesamt_LBL.AutoSize = True
        Me.gesamt_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gesamt_LBL.Location = New System.Drawing.Point(47, 3)
        Me.gesamt_LBL.Name = "gesamt_LBL"
        Me.gesamt_LBL.Size = New System.Drawing.Size(24, 15)
        Me.gesamt_LBL.TabIndex = 1
        Me.gesamt_LBL.Text = "*-*"
        Me.gesamt_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Gesamt:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Patientendokumentation_Drucken_BTN
        '
        Me.Patientendokumentation_Drucken_BTN.BackgroundImage = My.Resources.Resources.drucker
        Me.Patientendokumentation_Drucken_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Patientendokumentation_Drucken_BTN.Enabled = False
        Me.Patientendokumentation_Drucken_BTN.Location = New System.Drawing.Point(564, 322)
        Me.Patientendokumentation_Drucken_BTN.Name = "Patientendokumentation_Drucken_BTN"
        Me.Patientendokumentation_Drucken_BTN.Size = New System.Drawing.Size(87, 80)
        Me.Patientendokumentation_Drucken_BTN.TabIndex = 101
        Me.Patientendokumentation_Drucken_BTN.TabStop = False
        Me.Patientendokumentation_Drucken_BTN.UseVisualStyleBackColor = True
        '
        'Suche_BTN
        '
        Me.Suche_BTN.Image = CType(resources.GetObject("Suche_BTN.Image"), System.Drawing.Image)
        Me.Suche_BTN.Location = New System.Drawing.Point(494, 320)
        Me.Suche_BTN.Name = "Suche_BTN"
        Me.Suche_BTN.Size = New System.Drawing.Size(64, 80)
        Me.Suche_BTN.TabIndex = 114
        Me.Suche_BTN.UseVisualStyleBackColor = True
        '
        'Erstellt_von_LBL
        '
        Me.Erstellt_von_LBL.AutoSize = True
        Me.Erstellt_von_LBL.Location = New System.Drawing.Point(568, 287)
        Me.Erstellt_von_LBL.Name = "Erstellt_von_LBL"
        Me.Erstellt_von_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Erstellt_von_LBL.TabIndex = 112
        Me.Erstellt_von_LBL.Text = "-"
        '
        'Patdoku_MS
        '
        Me.Patdoku_MS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VorlageBetroffendokumentationToolStripMenuItem})
        Me.Patdoku_MS.Name = "Patdoku_MS"
        Me.Patdoku_MS.Size = New System.Drawing.Size(249, 26)
        '
        'VorlageBetroffendokumentationToolStripMenuItem
        '
        Me.VorlageBetroffendokumentationToolStripMenuItem.Name = "VorlageBetroffendokumentationToolStripMenuItem"
        Me.VorlageBetroffendokumentationToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.VorlageBetroffendokumentationToolStripMenuItem.Text = "Vorlage Betroffendokumentation"
        '
        'Neu_BTN
        '
        Me.Neu_BTN.BackColor = System.Drawing.Color.Red
        Me.Neu_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Neu_BTN.Image = CType(resources.GetObject("Neu_BTN.Image"), System.Drawing.Image)
        Me.Neu_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Neu_BTN.Location = New System.Drawing.Point(13, 544)
        Me.Neu_BTN.Name = "Neu_BTN"
        Me.Neu_BTN.Size = New System.Drawing.Size(55, 23)
        Me.Neu_BTN.TabIndex = 37
        Me.Neu_BTN.TabStop = False
        Me.Neu_BTN.Text = "Neu"
        Me.Neu_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Neu_BTN.UseVisualStyleBackColor = False
        '
        'Löschen_BTN
        '
        Me.Löschen_BTN.Enabled = False
        Me.Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Löschen_BTN.Image = CType(resources.GetObject("Löschen_BTN.Image"), System.Drawing.Image)
        Me.Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Löschen_BTN.Location = New System.Drawing.Point(153, 544)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(73, 23)
        Me.Löschen_BTN.TabIndex = 38
        Me.Löschen_BTN.TabStop = False
        Me.Löschen_BTN.Text = "Löschen"
        Me.Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Löschen_BTN.UseVisualStyleBackColor = True
        '
        'speichern_BTN
        '
        Me.speichern_BTN.Enabled = False
        Me.speichern_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.speichern_BTN.Image = CType(resources.GetObject("speichern_BTN.Image"), System.Drawing.Image)
        Me.speichern_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.speichern_BTN.Location = New System.Drawing.Point(70, 544)
        Me.speichern_BTN.Name = "speichern_BTN"
        Me.speichern_BTN.Size = New System.Drawing.Size(81, 23)
        Me.speichern_BTN.TabIndex = 39
        Me.speichern_BTN.TabStop = False
        Me.speichern_BTN.Text = "Speichern"
        Me.speichern_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.speichern_BTN.UseVisualStyleBackColor = True
        '
        'Felder_leeren_BTN
        '
        Me.Felder_leeren_BTN.Location = New System.Drawing.Point(12, 570)
        Me.Felder_leeren_BTN.Name = "Felder_leeren_BTN"
        Me.Felder_leeren_BTN.Size = New System.Drawing.Size(80, 23)
        Me.Felder_leeren_BTN.TabIndex = 117
        Me.Felder_leeren_BTN.Text = "Felder leeren"
        Me.Felder_leeren_BTN.UseVisualStyleBackColor = True
        '
        'Verbrauch_PNL
        '
        Me.Verbrauch_PNL.BackColor = System.Drawing.SystemColors.Control
        Me.Verbrauch_PNL.Controls.Add(Me.Verbrauch_GB)
        Me.Verbrauch_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Verbrauch_PNL.Enabled = False
        Me.Verbrauch_PNL.Location = New System.Drawing.Point(0, 452)
        Me.Verbrauch_PNL.Name = "Verbrauch_PNL"
        Me.Verbrauch_PNL.Size = New System.Drawing.Size(740, 144)
        Me.Verbrauch_PNL.TabIndex = 119
        '
        'Pat_Bearbeitung_li_PNL
        '
        Me.Pat_Bearbeitung_li_PNL.BackColor = System.Drawing.SystemColors.Control
        Me.Pat_Bearbeitung_li_PNL.Controls.Add(Me.Einsatz_GB)
        Me.Pat_Bearbeitung_li_PNL.Controls.Add(Me.Patientendaten_GB)
        Me.Pat_Bearbeitung_li_PNL.Enabled = False
        Me.Pat_Bearbeitung_li_PNL.Location = New System.Drawing.Point(0, 0)
        Me.Pat_Bearbeitung_li_PNL.Name = "Pat_Bearbeitung_li_PNL"
        Me.Pat_Bearbeitung_li_PNL.Size = New System.Drawing.Size(252, 538)
        Me.Pat_Bearbeitung_li_PNL.TabIndex = 119
        '
        'PNL_rechts
        '
        Me.PNL_rechts.Controls.Add(Me.Pat_Bearbeitung_mitte_re_PNL)
        Me.PNL_rechts.Controls.Add(Me.Verbrauch_PNL)
        Me.PNL_rechts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNL_rechts.Location = New System.Drawing.Point(252, 0)
        Me.PNL_rechts.Name = "PNL_rechts"
        Me.PNL_rechts.Size = New System.Drawing.Size(740, 596)
        Me.PNL_rechts.TabIndex = 120
        '
        'PNL_Links
        '
        Me.PNL_Links.Controls.Add(Me.Pat_Bearbeitung_li_PNL)
        Me.PNL_Links.Controls.Add(Me.Löschen_BTN)
        Me.PNL_Links.Controls.Add(Me.Felder_leeren_BTN)
        Me.PNL_Links.Controls.Add(Me.speichern_BTN)
        Me.PNL_Links.Controls.Add(Me.Neu_BTN)
        Me.PNL_Links.Dock = System.Windows.Forms.DockStyle.Left
        Me.PNL_Links.Location = New System.Drawing.Point(0, 0)
        Me.PNL_Links.Name = "PNL_Links"
        Me.PNL_Links.Size = New System.Drawing.Size(252, 596)
        Me.PNL_Links.TabIndex = 121
        '
        'Transportfz_CB
        '
        Me.Transportfz_CB.FilterRule = Nothing
        Me.Transportfz_CB.FormattingEnabled = True
        Me.Transportfz_CB.Location = New System.Drawing.Point(2, 57)
        Me.Transportfz_CB.Name = "Transportfz_CB"
        Me.Transportfz_CB.PropertySelector = Nothing
        Me.Transportfz_CB.Size = New System.Drawing.Size(228, 21)
        Me.Transportfz_CB.SuggestBoxHeight = 96
        Me.Transportfz_CB.SuggestListOrderRule = Nothing
        Me.Transportfz_CB.TabIndex = 125
        '
        'Fzg_CB
        '
        Me.Fzg_CB.FilterRule = Nothing
        Me.Fzg_CB.FormattingEnabled = True
        Me.Fzg_CB.Location = New System.Drawing.Point(12, 122)
        Me.Fzg_CB.Name = "Fzg_CB"
        Me.Fzg_CB.PropertySelector = Nothing
        Me.Fzg_CB.Size = New System.Drawing.Size(200, 21)
        Me.Fzg_CB.SuggestBoxHeight = 96
        Me.Fzg_CB.SuggestListOrderRule = Nothing
        Me.Fzg_CB.TabIndex = 2
        '
        'DiagnoseTB
        '
        Me.DiagnoseTB.FilterRule = Nothing
        Me.DiagnoseTB.FormattingEnabled = True
        Me.DiagnoseTB.Location = New System.Drawing.Point(6, 238)
        Me.DiagnoseTB.Name = "DiagnoseTB"
        Me.DiagnoseTB.PropertySelector = Nothing
        Me.DiagnoseTB.Size = New System.Drawing.Size(206, 21)
        Me.DiagnoseTB.Sorted = True
        Me.DiagnoseTB.SuggestBoxHeight = 50
        Me.DiagnoseTB.SuggestListOrderRule = Nothing
        Me.DiagnoseTB.TabIndex = 15
        '
        'Patientendokumentation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PNL_rechts)
        Me.Controls.Add(Me.PNL_Links)
        Me.Name = "Patientendokumentation"
        Me.Size = New System.Drawing.Size(992, 596)
        Me.Verbrauch_GB.ResumeLayout(False)
        Me.Verbrauch_GB.PerformLayout()
        CType(Me.Verbrauch_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Patientendaten_GB.ResumeLayout(False)
        Me.Patientendaten_GB.PerformLayout()
        Me.Pat_Nr_PNL.ResumeLayout(False)
        Me.Pat_Nr_PNL.PerformLayout()
        Me.Einsatz_GB.ResumeLayout(False)
        Me.Einsatz_GB.PerformLayout()
        Me.Ende_GB.ResumeLayout(False)
        Me.Ende_GB.PerformLayout()
        Me.Anfang_GB.ResumeLayout(False)
        Me.Anfang_GB.PerformLayout()
        Me.Pat_Bearbeitung_mitte_re_PNL.ResumeLayout(False)
        Me.Pat_Bearbeitung_mitte_re_PNL.PerformLayout()
        CType(Me.Patienten_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pat_Bearbeitung_re_PNL.ResumeLayout(False)
        Me.Pat_Bearbeitung_re_PNL.PerformLayout()
        Me.Transportziel_TC.ResumeLayout(False)
        Me.Krankenhaus.ResumeLayout(False)
        Me.Krankenhaus.PerformLayout()
        Me.UHS_Col.ResumeLayout(False)
        CType(Me.UHS_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Statistik_PNL.ResumeLayout(False)
        Me.Statistik_PNL.PerformLayout()
        Me.Patdoku_MS.ResumeLayout(False)
        Me.Verbrauch_PNL.ResumeLayout(False)
        Me.Pat_Bearbeitung_li_PNL.ResumeLayout(False)
        Me.PNL_rechts.ResumeLayout(False)
        Me.PNL_Links.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
