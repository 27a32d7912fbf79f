Partial Class Betroffenendokumentation
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist NICHT möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Betroffenendokumentation))
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Verbrauch_GB = New System.Windows.Forms.GroupBox()
        Me.verbrauch_hinzufügen_BTN = New System.Windows.Forms.Button()
        Me.Verbrauch_entf_BTN = New System.Windows.Forms.Button()
        Me.Mengeneinheit_CB = New System.Windows.Forms.ComboBox()
        Me.Verbrauch_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mengeneinheit_CH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.anzahl_Verbrauch_TXT = New System.Windows.Forms.TextBox()
        Me.Verbrauch_CB = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Einsatz_CB = New System.Windows.Forms.ComboBox()
        Me.Bemerkung_RTB = New System.Windows.Forms.RichTextBox()
        Me.Einsatz_LBL = New System.Windows.Forms.Label()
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
        Me.Patientendaten_GB = New System.Windows.Forms.GroupBox()
        Me.Natioanlität_CB = New System.Windows.Forms.ComboBox()
        Me.GeschlUnbekannt = New System.Windows.Forms.RadioButton()
        Me.Betr_Nr_PNL = New System.Windows.Forms.Panel()
        Me.Nummer_unbekannt_RB = New System.Windows.Forms.RadioButton()
        Me.Nummer_automatisch_RB = New System.Windows.Forms.RadioButton()
        Me.Geb_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.u18_PNL = New System.Windows.Forms.Panel()
        Me.erz_CB = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Betr_Iden_TXT = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PatNameTB = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.verbleib_TXT = New System.Windows.Forms.TextBox()
        Me.verbleib_LBL = New System.Windows.Forms.Label()
        Me.benötigt_LBL = New System.Windows.Forms.Label()
        Me.Transportziel_CB = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Einsatz_GB = New System.Windows.Forms.GroupBox()
        Me.Fundort_LBL = New System.Windows.Forms.Label()
        Me.Sammelstelle_CB = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Fundort_TXT = New System.Windows.Forms.TextBox()
        Me.Ende_GB = New System.Windows.Forms.GroupBox()
        Me.Ende_txt = New System.Windows.Forms.MaskedTextBox()
        Me.Ende_Datum_Zeit_LBL = New System.Windows.Forms.Label()
        Me.Anfang_GB = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Anfangtxt = New System.Windows.Forms.MaskedTextBox()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.speichern_BTN = New System.Windows.Forms.Button()
        Me.Neu_BTN = New System.Windows.Forms.Button()
        Me.Erstellt_von_LBL = New System.Windows.Forms.Label()
        Me.Erstellt_von_TXT = New System.Windows.Forms.TextBox()
        Me.Benötigt_RTB = New System.Windows.Forms.RichTextBox()
        Me.Suche_BTN = New System.Windows.Forms.Button()
        Me.Betroffenendokumentation_Drucken_BTN = New System.Windows.Forms.Button()
        Me.BETR_DRUCK = New System.Drawing.Printing.PrintDocument()
        Me.Übersicht_Drucken_BTN = New System.Windows.Forms.Button()
        Me.Felder_leeren_BTN = New System.Windows.Forms.Button()
        Me.Übersicht_PNL = New System.Windows.Forms.Panel()
        Me.unbekannt_Zahl_LBL = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.vor_ort_Zahl_LBK = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.weiblich_Zahl_LBL = New System.Windows.Forms.Label()
        Me.männlich_Zahl_LBL = New System.Windows.Forms.Label()
        Me.gesamt_LBL = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Betr_Bearbeitung_li_PNL = New System.Windows.Forms.Panel()
        Me.Verbrauch_PNL = New System.Windows.Forms.Panel()
        Me.Betr_Bearbeitung_re_PNL = New System.Windows.Forms.Panel()
        Me.Transportfz_CB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.alle_betroffene_drucken_BTN = New System.Windows.Forms.Button()
        Me.Betrdoku_MS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Vorlage_PatientendokumentationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Betroffenen_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eingang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ausgang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Geburtstag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Geschlecht = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wecker_BTN = New System.Windows.Forms.Button()
        Me.Statistik_Nationalität_PNL = New System.Windows.Forms.Panel()
        Me.Statistik_Nationalität_schließen_BTN = New System.Windows.Forms.Button()
        Me.Statistik_Nationalität_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.M = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.W = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.U = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nationalität_Statistik_BTN = New System.Windows.Forms.Button()
        Me.Verbrauch_GB.SuspendLayout()
        CType(Me.Verbrauch_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Patientendaten_GB.SuspendLayout()
        Me.Betr_Nr_PNL.SuspendLayout()
        Me.u18_PNL.SuspendLayout()
        Me.Einsatz_GB.SuspendLayout()
        Me.Ende_GB.SuspendLayout()
        Me.Anfang_GB.SuspendLayout()
        Me.Übersicht_PNL.SuspendLayout()
        Me.Betr_Bearbeitung_li_PNL.SuspendLayout()
        Me.Verbrauch_PNL.SuspendLayout()
        Me.Betr_Bearbeitung_re_PNL.SuspendLayout()
        Me.Betrdoku_MS.SuspendLayout()
        CType(Me.Betroffenen_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Statistik_Nationalität_PNL.SuspendLayout()
        CType(Me.Statistik_Nationalität_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Verbrauch_GB
        '
        Me.Verbrauch_GB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Verbrauch_GB.Controls.Add(Me.verbrauch_hinzufügen_BTN)
        Me.Verbrauch_GB.Controls.Add(Me.Verbrauch_entf_BTN)
        Me.Verbrauch_GB.Controls.Add(Me.Mengeneinheit_CB)
        Me.Verbrauch_GB.Controls.Add(Me.Verbrauch_DGV)
        Me.Verbrauch_GB.Controls.Add(Me.anzahl_Verbrauch_TXT)
        Me.Verbrauch_GB.Controls.Add(Me.Verbrauch_CB)
        Me.Verbrauch_GB.Location = New System.Drawing.Point(3, 6)
        Me.Verbrauch_GB.Name = "Verbrauch_GB"
        Me.Verbrauch_GB.Size = New System.Drawing.Size(693, 114)
        Me.Verbrauch_GB.TabIndex = 47
        Me.Verbrauch_GB.TabStop = False
        Me.Verbrauch_GB.Text = "Verbrauch"
        '
        'verbrauch_hinzufügen_BTN
        '
        Me.verbrauch_hinzufügen_BTN.BackColor = System.Drawing.Color.Lime
        Me.verbrauch_hinzufügen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.verbrauch_hinzufügen_BTN.Image = CType(resources.GetObject("verbrauch_hinzufügen_BTN.Image"), System.Drawing.Image)
        Me.verbrauch_hinzufügen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.verbrauch_hinzufügen_BTN.Location = New System.Drawing.Point(612, 86)
        Me.verbrauch_hinzufügen_BTN.Name = "verbrauch_hinzufügen_BTN"
        Me.verbrauch_hinzufügen_BTN.Size = New System.Drawing.Size(33, 23)
        Me.verbrauch_hinzufügen_BTN.TabIndex = 148
        Me.verbrauch_hinzufügen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.verbrauch_hinzufügen_BTN.UseVisualStyleBackColor = False
        '
        'Verbrauch_entf_BTN
        '
        Me.Verbrauch_entf_BTN.BackColor = System.Drawing.Color.Red
        Me.Verbrauch_entf_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Verbrauch_entf_BTN.Image = CType(resources.GetObject("Verbrauch_entf_BTN.Image"), System.Drawing.Image)
        Me.Verbrauch_entf_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Verbrauch_entf_BTN.Location = New System.Drawing.Point(651, 86)
        Me.Verbrauch_entf_BTN.Name = "Verbrauch_entf_BTN"
        Me.Verbrauch_entf_BTN.Size = New System.Drawing.Size(29, 23)
        Me.Verbrauch_entf_BTN.TabIndex = 147
        Me.Verbrauch_entf_BTN.TabStop = False
        Me.Verbrauch_entf_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Verbrauch_entf_BTN.UseVisualStyleBackColor = False
        '
        'Mengeneinheit_CB
        '
        Me.Mengeneinheit_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Mengeneinheit_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Mengeneinheit_CB.FormattingEnabled = True
        Me.Mengeneinheit_CB.Location = New System.Drawing.Point(527, 86)
        Me.Mengeneinheit_CB.Name = "Mengeneinheit_CB"
        Me.Mengeneinheit_CB.Size = New System.Drawing.Size(58, 21)
        Me.Mengeneinheit_CB.TabIndex = 22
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
        Me.Verbrauch_DGV.Size = New System.Drawing.Size(687, 63)
        Me.Verbrauch_DGV.TabIndex = 133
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
        'anzahl_Verbrauch_TXT
        '
        Me.anzahl_Verbrauch_TXT.Location = New System.Drawing.Point(6, 86)
        Me.anzahl_Verbrauch_TXT.MaxLength = 5
        Me.anzahl_Verbrauch_TXT.Name = "anzahl_Verbrauch_TXT"
        Me.anzahl_Verbrauch_TXT.Size = New System.Drawing.Size(39, 20)
        Me.anzahl_Verbrauch_TXT.TabIndex = 20
        '
        'Verbrauch_CB
        '
        Me.Verbrauch_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Verbrauch_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Verbrauch_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Verbrauch_CB.FormattingEnabled = True
        Me.Verbrauch_CB.Location = New System.Drawing.Point(57, 87)
        Me.Verbrauch_CB.Name = "Verbrauch_CB"
        Me.Verbrauch_CB.Size = New System.Drawing.Size(464, 21)
        Me.Verbrauch_CB.TabIndex = 21
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(0, 99)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Bemerkung"
        '
        'Einsatz_CB
        '
        Me.Einsatz_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Einsatz_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Einsatz_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Einsatz_CB.FormattingEnabled = True
        Me.Einsatz_CB.Location = New System.Drawing.Point(6, 24)
        Me.Einsatz_CB.Name = "Einsatz_CB"
        Me.Einsatz_CB.Size = New System.Drawing.Size(276, 21)
        Me.Einsatz_CB.TabIndex = 0
        '
        'Bemerkung_RTB
        '
        Me.Bemerkung_RTB.Location = New System.Drawing.Point(3, 112)
        Me.Bemerkung_RTB.Name = "Bemerkung_RTB"
        Me.Bemerkung_RTB.Size = New System.Drawing.Size(223, 64)
        Me.Bemerkung_RTB.TabIndex = 16
        Me.Bemerkung_RTB.Text = ""
        '
        'Einsatz_LBL
        '
        Me.Einsatz_LBL.AutoSize = True
        Me.Einsatz_LBL.BackColor = System.Drawing.SystemColors.Control
        Me.Einsatz_LBL.Location = New System.Drawing.Point(3, 11)
        Me.Einsatz_LBL.Name = "Einsatz_LBL"
        Me.Einsatz_LBL.Size = New System.Drawing.Size(78, 13)
        Me.Einsatz_LBL.TabIndex = 110
        Me.Einsatz_LBL.Text = "Einsatz wählen"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 252)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Nationalität"
        '
        'PatOrtTB
        '
        Me.PatOrtTB.Location = New System.Drawing.Point(55, 230)
        Me.PatOrtTB.Name = "PatOrtTB"
        Me.PatOrtTB.Size = New System.Drawing.Size(161, 20)
        Me.PatOrtTB.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(52, 217)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Ort"
        '
        'PatPLZMTB
        '
        Me.PatPLZMTB.Location = New System.Drawing.Point(15, 232)
        Me.PatPLZMTB.Mask = "00000"
        Me.PatPLZMTB.Name = "PatPLZMTB"
        Me.PatPLZMTB.Size = New System.Drawing.Size(37, 20)
        Me.PatPLZMTB.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 216)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "PLZ"
        '
        'PatStrTB
        '
        Me.PatStrTB.Location = New System.Drawing.Point(15, 197)
        Me.PatStrTB.Name = "PatStrTB"
        Me.PatStrTB.Size = New System.Drawing.Size(203, 20)
        Me.PatStrTB.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Straße"
        '
        'GeschlWRB
        '
        Me.GeschlWRB.AutoSize = True
        Me.GeschlWRB.BackColor = System.Drawing.SystemColors.Control
        Me.GeschlWRB.Location = New System.Drawing.Point(154, 139)
        Me.GeschlWRB.Name = "GeschlWRB"
        Me.GeschlWRB.Size = New System.Drawing.Size(33, 17)
        Me.GeschlWRB.TabIndex = 9
        Me.GeschlWRB.TabStop = True
        Me.GeschlWRB.Text = "w"
        Me.GeschlWRB.UseVisualStyleBackColor = False
        '
        'GeschlMRB
        '
        Me.GeschlMRB.AutoSize = True
        Me.GeschlMRB.BackColor = System.Drawing.SystemColors.Control
        Me.GeschlMRB.Location = New System.Drawing.Point(114, 139)
        Me.GeschlMRB.Name = "GeschlMRB"
        Me.GeschlMRB.Size = New System.Drawing.Size(33, 17)
        Me.GeschlMRB.TabIndex = 8
        Me.GeschlMRB.TabStop = True
        Me.GeschlMRB.Text = "m"
        Me.GeschlMRB.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(111, 123)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Geschlecht"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Geburtsdatum"
        '
        'PatVornameTB
        '
        Me.PatVornameTB.BackColor = System.Drawing.SystemColors.Window
        Me.PatVornameTB.Location = New System.Drawing.Point(16, 100)
        Me.PatVornameTB.Name = "PatVornameTB"
        Me.PatVornameTB.Size = New System.Drawing.Size(203, 20)
        Me.PatVornameTB.TabIndex = 6
        '
        'Patientendaten_GB
        '
        Me.Patientendaten_GB.Controls.Add(Me.Natioanlität_CB)
        Me.Patientendaten_GB.Controls.Add(Me.GeschlUnbekannt)
        Me.Patientendaten_GB.Controls.Add(Me.Betr_Nr_PNL)
        Me.Patientendaten_GB.Controls.Add(Me.Geb_TXT)
        Me.Patientendaten_GB.Controls.Add(Me.u18_PNL)
        Me.Patientendaten_GB.Controls.Add(Me.Betr_Iden_TXT)
        Me.Patientendaten_GB.Controls.Add(Me.Label4)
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
        Me.Patientendaten_GB.Location = New System.Drawing.Point(1, 172)
        Me.Patientendaten_GB.Name = "Patientendaten_GB"
        Me.Patientendaten_GB.Size = New System.Drawing.Size(292, 290)
        Me.Patientendaten_GB.TabIndex = 43
        Me.Patientendaten_GB.TabStop = False
        Me.Patientendaten_GB.Text = "Patienten Daten"
        '
        'Natioanlität_CB
        '
        Me.Natioanlität_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Natioanlität_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Natioanlität_CB.FormattingEnabled = True
        Me.Natioanlität_CB.Items.AddRange(New Object() {"afghanisch", "ägyptisch", "albanisch", "algerisch", "amerikanisch", "andorranisch", "angolanisch", "antiguanisch", "äquatorialguineisch", "argentinisch", "armenisch", "aserbaidschanisch", "äthiopisch", "australisch", "bahamaisch", "Bahrainisch", "bangladeschisch", "barbadisch", "belarussisch", "belgisch", "belizisch", "beninisch", "bhutanisch", "bolivianisch", "bosnischherzegowinisch", "botsuanisch", "brasilianisch", "britisch", "bruneiisch", "bulgarisch", "burkinisch", "burundisch", "chilenisch", "chinesisch", "costa-ricanisch", "dänisch", "deutsch", "dominicanisch", "dominikanisch", "dschibutisch", "ecuadorianisch", "eritreisch", "estnisch", "fidschianisch", "finnisch", "französisch", "gabunisch", "gambisch", "georgisch", "ghanaisch", "grenadisch", "griechisch", "guatemaltekisch", "guinea-bissauisch", "guineisch", "guyanisch", "haitianisch", "honduranisch", "indisch", "indonesisch", "irakisch", "iranisch", "irisch", "isländisch", "israelisch", "italienisch", "ivorisch", "jamaikanisch", "japanisch", "jemenitisch", "jordanisch", "kambodschanisch", "kamerunisch", "kanadisch", "kap-verdisch", "kasachisch", "katarisch", "kenianisch", "kirgisisch", "kiribatisch", "kolumbianisch", "komorisch", "kongolesisch", "kongolesisch", "koreanisch", "koreanisch", "kroatisch", "kubanisch", "kuwaitisch", "laotisch", "lesothisch", "lettisch", "libanesisch", "liberianisch", "libysch", "liechtensteinisch", "litauisch", "lucianisch", "luxemburgisch", "madagassisch", "malawisch", "malaysisch", "maledivisch", "malisch", "maltesisch", "marokkanisch", "marshallisch", "mauretanisch", "mauritisch", "mazedonisch", "mexikanisch", "mikronesisch", "moldauisch", "monegassisch", "mongolisch", "montenegrinisch", "mosambikanisch", "myanmarisch", "namibisch", "nauruisch", "neuseeländisch", "nicaraguanisch", "niederländisch", "nigerianisch", "nigrisch", "niueanisch", "norwegisch", "omanisch", "österreichisch", "pakistanisch", "palauisch", "panamaisch", "papuaneuguineisch", "paraguayisch", "peruanisch", "philippinisch", "polnisch", "portugiesisch", "ruandisch", "rumänisch", "russisch", "salomonisch", "salvadorianisch", "sambisch", "samoanisch", "san-marinesisch", "sao-toméisch", "saudi-arabisch", "schwedisch", "schweizerische", "senegalesisch", "serbisch", "seychellisch", "sierra-leonisch", "simbabwisch", "singapurisch", "slowakisch", "slowenisch", "somalisch", "spanisch", "sri-lankisch", "südafrikanisch", "sudanesisch", "surinamisch", "swasiländisch", "syrisch", "tadschikisch", "tansanisch", "thailändisch", "togoisch", "tongaisch", "tschadisch", "tschechisch", "tunesisch", "türkisch", "turkmenisch", "tuvaluisch", "ugandisch", "ukrainisch", "ungarisch", "uruguayisch", "usbekisch", "vanuatuisch", "venezolanisch", "vietnamesisch", "vincentisch", "weißrussisch", "zentralafrikanisch", "zyprisch"})
        Me.Natioanlität_CB.Location = New System.Drawing.Point(17, 268)
        Me.Natioanlität_CB.Name = "Natioanlität_CB"
        Me.Natioanlität_CB.Size = New System.Drawing.Size(204, 21)
        Me.Natioanlität_CB.Sorted = True
        Me.Natioanlität_CB.TabIndex = 14
        '
        'GeschlUnbekannt
        '
        Me.GeschlUnbekannt.AutoSize = True
        Me.GeschlUnbekannt.BackColor = System.Drawing.SystemColors.Control
        Me.GeschlUnbekannt.Location = New System.Drawing.Point(197, 139)
        Me.GeschlUnbekannt.Name = "GeschlUnbekannt"
        Me.GeschlUnbekannt.Size = New System.Drawing.Size(52, 17)
        Me.GeschlUnbekannt.TabIndex = 49
        Me.GeschlUnbekannt.TabStop = True
        Me.GeschlUnbekannt.Text = "unbe."
        Me.GeschlUnbekannt.UseVisualStyleBackColor = False
        '
        'Betr_Nr_PNL
        '
        Me.Betr_Nr_PNL.Controls.Add(Me.Nummer_unbekannt_RB)
        Me.Betr_Nr_PNL.Controls.Add(Me.Nummer_automatisch_RB)
        Me.Betr_Nr_PNL.Location = New System.Drawing.Point(202, 14)
        Me.Betr_Nr_PNL.Name = "Betr_Nr_PNL"
        Me.Betr_Nr_PNL.Size = New System.Drawing.Size(88, 43)
        Me.Betr_Nr_PNL.TabIndex = 131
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
        Me.Geb_TXT.Location = New System.Drawing.Point(15, 136)
        Me.Geb_TXT.Mask = "00/00/0000"
        Me.Geb_TXT.Name = "Geb_TXT"
        Me.Geb_TXT.Size = New System.Drawing.Size(63, 20)
        Me.Geb_TXT.TabIndex = 7
        Me.Geb_TXT.ValidatingType = GetType(Date)
        '
        'u18_PNL
        '
        Me.u18_PNL.Controls.Add(Me.erz_CB)
        Me.u18_PNL.Controls.Add(Me.Label13)
        Me.u18_PNL.Location = New System.Drawing.Point(6, 158)
        Me.u18_PNL.Name = "u18_PNL"
        Me.u18_PNL.Size = New System.Drawing.Size(280, 27)
        Me.u18_PNL.TabIndex = 48
        Me.u18_PNL.Visible = False
        '
        'erz_CB
        '
        Me.erz_CB.AutoSize = True
        Me.erz_CB.Location = New System.Drawing.Point(92, 7)
        Me.erz_CB.Name = "erz_CB"
        Me.erz_CB.Size = New System.Drawing.Size(178, 17)
        Me.erz_CB.TabIndex = 10
        Me.erz_CB.Text = "Erziehungsberechtigter vor Ort ?"
        Me.erz_CB.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(5, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 15)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Pat. unter 18"
        '
        'Betr_Iden_TXT
        '
        Me.Betr_Iden_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Betr_Iden_TXT.Location = New System.Drawing.Point(15, 31)
        Me.Betr_Iden_TXT.Name = "Betr_Iden_TXT"
        Me.Betr_Iden_TXT.Size = New System.Drawing.Size(184, 20)
        Me.Betr_Iden_TXT.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 13)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Betr. Identifikationsnummer"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Vorname"
        '
        'PatNameTB
        '
        Me.PatNameTB.BackColor = System.Drawing.SystemColors.Window
        Me.PatNameTB.Location = New System.Drawing.Point(15, 66)
        Me.PatNameTB.Name = "PatNameTB"
        Me.PatNameTB.Size = New System.Drawing.Size(204, 20)
        Me.PatNameTB.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Name"
        '
        'verbleib_TXT
        '
        Me.verbleib_TXT.Location = New System.Drawing.Point(3, 193)
        Me.verbleib_TXT.Name = "verbleib_TXT"
        Me.verbleib_TXT.Size = New System.Drawing.Size(223, 20)
        Me.verbleib_TXT.TabIndex = 17
        '
        'verbleib_LBL
        '
        Me.verbleib_LBL.AutoSize = True
        Me.verbleib_LBL.Location = New System.Drawing.Point(2, 179)
        Me.verbleib_LBL.Name = "verbleib_LBL"
        Me.verbleib_LBL.Size = New System.Drawing.Size(45, 13)
        Me.verbleib_LBL.TabIndex = 55
        Me.verbleib_LBL.Text = "Verbleib"
        '
        'benötigt_LBL
        '
        Me.benötigt_LBL.AutoSize = True
        Me.benötigt_LBL.Location = New System.Drawing.Point(3, 5)
        Me.benötigt_LBL.Name = "benötigt_LBL"
        Me.benötigt_LBL.Size = New System.Drawing.Size(49, 13)
        Me.benötigt_LBL.TabIndex = 49
        Me.benötigt_LBL.Text = "Benötigt:"
        '
        'Transportziel_CB
        '
        Me.Transportziel_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Transportziel_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Transportziel_CB.FormattingEnabled = True
        Me.Transportziel_CB.Location = New System.Drawing.Point(5, 232)
        Me.Transportziel_CB.Name = "Transportziel_CB"
        Me.Transportziel_CB.Size = New System.Drawing.Size(221, 21)
        Me.Transportziel_CB.Sorted = True
        Me.Transportziel_CB.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 216)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Transportziel"
        '
        'Einsatz_GB
        '
        Me.Einsatz_GB.Controls.Add(Me.Fundort_LBL)
        Me.Einsatz_GB.Controls.Add(Me.Sammelstelle_CB)
        Me.Einsatz_GB.Controls.Add(Me.Label3)
        Me.Einsatz_GB.Controls.Add(Me.Fundort_TXT)
        Me.Einsatz_GB.Controls.Add(Me.Einsatz_CB)
        Me.Einsatz_GB.Controls.Add(Me.Ende_GB)
        Me.Einsatz_GB.Controls.Add(Me.Anfang_GB)
        Me.Einsatz_GB.Controls.Add(Me.Einsatz_LBL)
        Me.Einsatz_GB.Location = New System.Drawing.Point(4, 1)
        Me.Einsatz_GB.Name = "Einsatz_GB"
        Me.Einsatz_GB.Size = New System.Drawing.Size(287, 165)
        Me.Einsatz_GB.TabIndex = 42
        Me.Einsatz_GB.TabStop = False
        Me.Einsatz_GB.Text = "Einsatz"
        '
        'Fundort_LBL
        '
        Me.Fundort_LBL.AutoSize = True
        Me.Fundort_LBL.Location = New System.Drawing.Point(11, 95)
        Me.Fundort_LBL.Name = "Fundort_LBL"
        Me.Fundort_LBL.Size = New System.Drawing.Size(43, 13)
        Me.Fundort_LBL.TabIndex = 51
        Me.Fundort_LBL.Text = "Fundort"
        '
        'Sammelstelle_CB
        '
        Me.Sammelstelle_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Sammelstelle_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Sammelstelle_CB.FormattingEnabled = True
        Me.Sammelstelle_CB.Location = New System.Drawing.Point(14, 141)
        Me.Sammelstelle_CB.Name = "Sammelstelle_CB"
        Me.Sammelstelle_CB.Size = New System.Drawing.Size(223, 21)
        Me.Sammelstelle_CB.Sorted = True
        Me.Sammelstelle_CB.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "Sammelstelle"
        '
        'Fundort_TXT
        '
        Me.Fundort_TXT.Location = New System.Drawing.Point(14, 108)
        Me.Fundort_TXT.Name = "Fundort_TXT"
        Me.Fundort_TXT.Size = New System.Drawing.Size(223, 20)
        Me.Fundort_TXT.TabIndex = 2
        '
        'Ende_GB
        '
        Me.Ende_GB.Controls.Add(Me.Ende_txt)
        Me.Ende_GB.Controls.Add(Me.Ende_Datum_Zeit_LBL)
        Me.Ende_GB.Location = New System.Drawing.Point(145, 43)
        Me.Ende_GB.Name = "Ende_GB"
        Me.Ende_GB.Size = New System.Drawing.Size(105, 54)
        Me.Ende_GB.TabIndex = 126
        Me.Ende_GB.TabStop = False
        Me.Ende_GB.Text = "Ausgang"
        '
        'Ende_txt
        '
        Me.Ende_txt.BackColor = System.Drawing.SystemColors.Window
        Me.Ende_txt.Location = New System.Drawing.Point(6, 29)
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
        Me.Ende_Datum_Zeit_LBL.Location = New System.Drawing.Point(15, 15)
        Me.Ende_Datum_Zeit_LBL.Name = "Ende_Datum_Zeit_LBL"
        Me.Ende_Datum_Zeit_LBL.Size = New System.Drawing.Size(67, 13)
        Me.Ende_Datum_Zeit_LBL.TabIndex = 112
        Me.Ende_Datum_Zeit_LBL.Text = "Datum / Zeit"
        '
        'Anfang_GB
        '
        Me.Anfang_GB.Controls.Add(Me.Label16)
        Me.Anfang_GB.Controls.Add(Me.Anfangtxt)
        Me.Anfang_GB.Location = New System.Drawing.Point(15, 43)
        Me.Anfang_GB.Name = "Anfang_GB"
        Me.Anfang_GB.Size = New System.Drawing.Size(105, 54)
        Me.Anfang_GB.TabIndex = 125
        Me.Anfang_GB.TabStop = False
        Me.Anfang_GB.Text = "Eingang"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 13)
        Me.Label16.TabIndex = 112
        Me.Label16.Text = "Datum / Zeit"
        '
        'Anfangtxt
        '
        Me.Anfangtxt.BackColor = System.Drawing.SystemColors.Window
        Me.Anfangtxt.Location = New System.Drawing.Point(4, 29)
        Me.Anfangtxt.Mask = "00/00/0000 00:00"
        Me.Anfangtxt.Name = "Anfangtxt"
        Me.Anfangtxt.Size = New System.Drawing.Size(98, 20)
        Me.Anfangtxt.TabIndex = 1
        Me.Anfangtxt.TabStop = False
        '
        'Löschen_BTN
        '
        Me.Löschen_BTN.Enabled = False
        Me.Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Löschen_BTN.Image = CType(resources.GetObject("Löschen_BTN.Image"), System.Drawing.Image)
        Me.Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Löschen_BTN.Location = New System.Drawing.Point(150, 475)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(73, 23)
        Me.Löschen_BTN.TabIndex = 45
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
        Me.speichern_BTN.Location = New System.Drawing.Point(67, 475)
        Me.speichern_BTN.Name = "speichern_BTN"
        Me.speichern_BTN.Size = New System.Drawing.Size(81, 23)
        Me.speichern_BTN.TabIndex = 46
        Me.speichern_BTN.TabStop = False
        Me.speichern_BTN.Text = "Speichern"
        Me.speichern_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.speichern_BTN.UseVisualStyleBackColor = True
        '
        'Neu_BTN
        '
        Me.Neu_BTN.BackColor = System.Drawing.Color.Red
        Me.Neu_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Neu_BTN.Image = CType(resources.GetObject("Neu_BTN.Image"), System.Drawing.Image)
        Me.Neu_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Neu_BTN.Location = New System.Drawing.Point(9, 475)
        Me.Neu_BTN.Name = "Neu_BTN"
        Me.Neu_BTN.Size = New System.Drawing.Size(55, 23)
        Me.Neu_BTN.TabIndex = 44
        Me.Neu_BTN.TabStop = False
        Me.Neu_BTN.Text = "Neu"
        Me.Neu_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Neu_BTN.UseVisualStyleBackColor = False
        '
        'Erstellt_von_LBL
        '
        Me.Erstellt_von_LBL.AutoSize = True
        Me.Erstellt_von_LBL.Location = New System.Drawing.Point(2, 294)
        Me.Erstellt_von_LBL.Name = "Erstellt_von_LBL"
        Me.Erstellt_von_LBL.Size = New System.Drawing.Size(70, 13)
        Me.Erstellt_von_LBL.TabIndex = 112
        Me.Erstellt_von_LBL.Text = "Angelegt von"
        '
        'Erstellt_von_TXT
        '
        Me.Erstellt_von_TXT.Location = New System.Drawing.Point(3, 309)
        Me.Erstellt_von_TXT.Name = "Erstellt_von_TXT"
        Me.Erstellt_von_TXT.ReadOnly = True
        Me.Erstellt_von_TXT.Size = New System.Drawing.Size(206, 20)
        Me.Erstellt_von_TXT.TabIndex = 111
        Me.Erstellt_von_TXT.TabStop = False
        '
        'Benötigt_RTB
        '
        Me.Benötigt_RTB.Location = New System.Drawing.Point(3, 19)
        Me.Benötigt_RTB.Name = "Benötigt_RTB"
        Me.Benötigt_RTB.Size = New System.Drawing.Size(223, 81)
        Me.Benötigt_RTB.TabIndex = 15
        Me.Benötigt_RTB.Text = ""
        '
        'Suche_BTN
        '
        Me.Suche_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Suche_BTN.Image = CType(resources.GetObject("Suche_BTN.Image"), System.Drawing.Image)
        Me.Suche_BTN.Location = New System.Drawing.Point(754, 349)
        Me.Suche_BTN.Name = "Suche_BTN"
        Me.Suche_BTN.Size = New System.Drawing.Size(68, 76)
        Me.Suche_BTN.TabIndex = 113
        Me.Suche_BTN.UseVisualStyleBackColor = True
        '
        'Betroffenendokumentation_Drucken_BTN
        '
        Me.Betroffenendokumentation_Drucken_BTN.BackgroundImage = My.Resources.Resources.drucker
        Me.Betroffenendokumentation_Drucken_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Betroffenendokumentation_Drucken_BTN.Enabled = False
        Me.Betroffenendokumentation_Drucken_BTN.Location = New System.Drawing.Point(823, 349)
        Me.Betroffenendokumentation_Drucken_BTN.Name = "Betroffenendokumentation_Drucken_BTN"
        Me.Betroffenendokumentation_Drucken_BTN.Size = New System.Drawing.Size(84, 78)
        Me.Betroffenendokumentation_Drucken_BTN.TabIndex = 114
        Me.Betroffenendokumentation_Drucken_BTN.TabStop = False
        Me.Betroffenendokumentation_Drucken_BTN.UseVisualStyleBackColor = True
        '
        'Übersicht_Drucken_BTN
        '
        Me.Übersicht_Drucken_BTN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Übersicht_Drucken_BTN.Location = New System.Drawing.Point(341, 1)
        Me.Übersicht_Drucken_BTN.Name = "Übersicht_Drucken_BTN"
        Me.Übersicht_Drucken_BTN.Size = New System.Drawing.Size(108, 21)
        Me.Übersicht_Drucken_BTN.TabIndex = 115
        Me.Übersicht_Drucken_BTN.Text = " Übersicht Drucken"
        Me.Übersicht_Drucken_BTN.UseVisualStyleBackColor = True
        '
        'Felder_leeren_BTN
        '
        Me.Felder_leeren_BTN.Location = New System.Drawing.Point(8, 501)
        Me.Felder_leeren_BTN.Name = "Felder_leeren_BTN"
        Me.Felder_leeren_BTN.Size = New System.Drawing.Size(80, 23)
        Me.Felder_leeren_BTN.TabIndex = 116
        Me.Felder_leeren_BTN.Text = "Felder leeren"
        Me.Felder_leeren_BTN.UseVisualStyleBackColor = True
        '
        'Übersicht_PNL
        '
        Me.Übersicht_PNL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Übersicht_PNL.Controls.Add(Me.unbekannt_Zahl_LBL)
        Me.Übersicht_PNL.Controls.Add(Me.Label21)
        Me.Übersicht_PNL.Controls.Add(Me.vor_ort_Zahl_LBK)
        Me.Übersicht_PNL.Controls.Add(Me.Label18)
        Me.Übersicht_PNL.Controls.Add(Me.weiblich_Zahl_LBL)
        Me.Übersicht_PNL.Controls.Add(Me.männlich_Zahl_LBL)
        Me.Übersicht_PNL.Controls.Add(Me.gesamt_LBL)
        Me.Übersicht_PNL.Controls.Add(Me.Label17)
        Me.Übersicht_PNL.Controls.Add(Me.Label2)
        Me.Übersicht_PNL.Controls.Add(Me.Übersicht_Drucken_BTN)
        Me.Übersicht_PNL.Controls.Add(Me.Label15)
        Me.Übersicht_PNL.Location = New System.Drawing.Point(303, 476)
        Me.Übersicht_PNL.Name = "Übersicht_PNL"
        Me.Übersicht_PNL.Size = New System.Drawing.Size(451, 23)
        Me.Übersicht_PNL.TabIndex = 117
        '
        'unbekannt_Zahl_LBL
        '
        Me.unbekannt_Zahl_LBL.AutoSize = True
        Me.unbekannt_Zahl_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unbekannt_Zahl_LBL.Location = New System.Drawing.Point(317, 2)
        Me.unbekannt_Zahl_LBL.Name = "unbekannt_Zahl_LBL"
        Me.unbekannt_Zahl_LBL.Size = New System.Drawing.Size(24, 15)
        Me.unbekannt_Zahl_LBL.TabIndex = 127
        Me.unbekannt_Zahl_LBL.Text = "*-*"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(282, 2)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 13)
        Me.Label21.TabIndex = 126
        Me.Label21.Text = "unbek. :"
        '
        'vor_ort_Zahl_LBK
        '
        Me.vor_ort_Zahl_LBK.AutoSize = True
        Me.vor_ort_Zahl_LBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.vor_ort_Zahl_LBK.Location = New System.Drawing.Point(115, 3)
        Me.vor_ort_Zahl_LBK.Name = "vor_ort_Zahl_LBK"
        Me.vor_ort_Zahl_LBK.Size = New System.Drawing.Size(23, 15)
        Me.vor_ort_Zahl_LBK.TabIndex = 122
        Me.vor_ort_Zahl_LBK.Text = "-*-"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(76, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 13)
        Me.Label18.TabIndex = 125
        Me.Label18.Text = "vor Ort:"
        '
        'weiblich_Zahl_LBL
        '
        Me.weiblich_Zahl_LBL.AutoSize = True
        Me.weiblich_Zahl_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.weiblich_Zahl_LBL.Location = New System.Drawing.Point(258, 1)
        Me.weiblich_Zahl_LBL.Name = "weiblich_Zahl_LBL"
        Me.weiblich_Zahl_LBL.Size = New System.Drawing.Size(24, 15)
        Me.weiblich_Zahl_LBL.TabIndex = 124
        Me.weiblich_Zahl_LBL.Text = "*-*"
        '
        'männlich_Zahl_LBL
        '
        Me.männlich_Zahl_LBL.AutoSize = True
        Me.männlich_Zahl_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.männlich_Zahl_LBL.Location = New System.Drawing.Point(183, 1)
        Me.männlich_Zahl_LBL.Name = "männlich_Zahl_LBL"
        Me.männlich_Zahl_LBL.Size = New System.Drawing.Size(24, 15)
        Me.männlich_Zahl_LBL.TabIndex = 122
        Me.männlich_Zahl_LBL.Text = "*-*"
        '
        'gesamt_LBL
        '
        Me.gesamt_LBL.AutoSize = True
        Me.gesamt_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gesamt_LBL.Location = New System.Drawing.Point(47, 3)
        Me.gesamt_LBL.Name = "gesamt_LBL"
        Me.gesamt_LBL.Size = New System.Drawing.Size(24, 15)
        Me.gesamt_LBL.TabIndex = 121
        Me.gesamt_LBL.Text = "*-*"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(213, 3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 123
        Me.Label17.Text = "weiblich:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(136, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "männlich:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Gesamt:"
        '
        'Betr_Bearbeitung_li_PNL
        '
        Me.Betr_Bearbeitung_li_PNL.Controls.Add(Me.Patientendaten_GB)
        Me.Betr_Bearbeitung_li_PNL.Controls.Add(Me.Einsatz_GB)
        Me.Betr_Bearbeitung_li_PNL.Enabled = False
        Me.Betr_Bearbeitung_li_PNL.Location = New System.Drawing.Point(3, 3)
        Me.Betr_Bearbeitung_li_PNL.Name = "Betr_Bearbeitung_li_PNL"
        Me.Betr_Bearbeitung_li_PNL.Size = New System.Drawing.Size(294, 467)
        Me.Betr_Bearbeitung_li_PNL.TabIndex = 118
        '
        'Verbrauch_PNL
        '
        Me.Verbrauch_PNL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Verbrauch_PNL.BackColor = System.Drawing.SystemColors.Control
        Me.Verbrauch_PNL.Controls.Add(Me.Verbrauch_GB)
        Me.Verbrauch_PNL.Enabled = False
        Me.Verbrauch_PNL.Location = New System.Drawing.Point(224, 573)
        Me.Verbrauch_PNL.Name = "Verbrauch_PNL"
        Me.Verbrauch_PNL.Size = New System.Drawing.Size(715, 123)
        Me.Verbrauch_PNL.TabIndex = 119
        '
        'Betr_Bearbeitung_re_PNL
        '
        Me.Betr_Bearbeitung_re_PNL.BackColor = System.Drawing.SystemColors.Control
        Me.Betr_Bearbeitung_re_PNL.Controls.Add(Me.Transportfz_CB)
        Me.Betr_Bearbeitung_re_PNL.Controls.Add(Me.Label19)
        Me.Betr_Bearbeitung_re_PNL.Controls.Add(Me.Benötigt_RTB)
        Me.Betr_Bearbeitung_re_PNL.Controls.Add(Me.Bemerkung_RTB)
        Me.Betr_Bearbeitung_re_PNL.Controls.Add(Me.Label14)
        Me.Betr_Bearbeitung_re_PNL.Controls.Add(Me.Label1)
        Me.Betr_Bearbeitung_re_PNL.Controls.Add(Me.Transportziel_CB)
        Me.Betr_Bearbeitung_re_PNL.Controls.Add(Me.benötigt_LBL)
        Me.Betr_Bearbeitung_re_PNL.Controls.Add(Me.verbleib_LBL)
        Me.Betr_Bearbeitung_re_PNL.Controls.Add(Me.verbleib_TXT)
        Me.Betr_Bearbeitung_re_PNL.Controls.Add(Me.Erstellt_von_TXT)
        Me.Betr_Bearbeitung_re_PNL.Controls.Add(Me.Erstellt_von_LBL)
        Me.Betr_Bearbeitung_re_PNL.Enabled = False
        Me.Betr_Bearbeitung_re_PNL.Location = New System.Drawing.Point(751, 10)
        Me.Betr_Bearbeitung_re_PNL.Name = "Betr_Bearbeitung_re_PNL"
        Me.Betr_Bearbeitung_re_PNL.Size = New System.Drawing.Size(236, 333)
        Me.Betr_Bearbeitung_re_PNL.TabIndex = 120
        '
        'Transportfz_CB
        '
        Me.Transportfz_CB.FilterRule = Nothing
        Me.Transportfz_CB.FormattingEnabled = True
        Me.Transportfz_CB.Location = New System.Drawing.Point(5, 271)
        Me.Transportfz_CB.Name = "Transportfz_CB"
        Me.Transportfz_CB.PropertySelector = Nothing
        Me.Transportfz_CB.Size = New System.Drawing.Size(221, 21)
        Me.Transportfz_CB.SuggestBoxHeight = 96
        Me.Transportfz_CB.SuggestListOrderRule = Nothing
        Me.Transportfz_CB.TabIndex = 19
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 255)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(111, 13)
        Me.Label19.TabIndex = 132
        Me.Label19.Text = "Fahrzeug ( Transport )"
        '
        'alle_betroffene_drucken_BTN
        '
        Me.alle_betroffene_drucken_BTN.Location = New System.Drawing.Point(915, 349)
        Me.alle_betroffene_drucken_BTN.Name = "alle_betroffene_drucken_BTN"
        Me.alle_betroffene_drucken_BTN.Size = New System.Drawing.Size(71, 76)
        Me.alle_betroffene_drucken_BTN.TabIndex = 121
        Me.alle_betroffene_drucken_BTN.Text = "Alle Betroffenen drucken"
        Me.alle_betroffene_drucken_BTN.UseVisualStyleBackColor = True
        '
        'Betrdoku_MS
        '
        Me.Betrdoku_MS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Vorlage_PatientendokumentationToolStripMenuItem})
        Me.Betrdoku_MS.Name = "Patdoku_MS"
        Me.Betrdoku_MS.Size = New System.Drawing.Size(250, 26)
        '
        'Vorlage_PatientendokumentationToolStripMenuItem
        '
        Me.Vorlage_PatientendokumentationToolStripMenuItem.Name = "Vorlage_PatientendokumentationToolStripMenuItem"
        Me.Vorlage_PatientendokumentationToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.Vorlage_PatientendokumentationToolStripMenuItem.Text = "Vorlage Patientendokumentation"
        '
        'Betroffenen_DGV
        '
        Me.Betroffenen_DGV.AllowUserToAddRows = False
        Me.Betroffenen_DGV.AllowUserToDeleteRows = False
        Me.Betroffenen_DGV.AllowUserToResizeColumns = False
        Me.Betroffenen_DGV.AllowUserToResizeRows = False
        Me.Betroffenen_DGV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Betroffenen_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Betroffenen_DGV.BackgroundColor = System.Drawing.Color.White
        Me.Betroffenen_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Betroffenen_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn8, Me.Eingang, Me.Ausgang, Me.Geburtstag, Me.Geschlecht})
        Me.Betroffenen_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Betroffenen_DGV.Location = New System.Drawing.Point(303, 5)
        Me.Betroffenen_DGV.MultiSelect = False
        Me.Betroffenen_DGV.Name = "Betroffenen_DGV"
        Me.Betroffenen_DGV.RowHeadersVisible = False
        Me.Betroffenen_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Betroffenen_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Betroffenen_DGV.Size = New System.Drawing.Size(445, 465)
        Me.Betroffenen_DGV.TabIndex = 130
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
        DataGridViewCellStyle74.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle74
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
        'Geburtstag
        '
        Me.Geburtstag.HeaderText = "Geburtstag"
        Me.Geburtstag.Name = "Geburtstag"
        Me.Geburtstag.ReadOnly = True
        Me.Geburtstag.Visible = False
        '
        'Geschlecht
        '
        Me.Geschlecht.HeaderText = "Geschlecht"
        Me.Geschlecht.Name = "Geschlecht"
        Me.Geschlecht.ReadOnly = True
        Me.Geschlecht.Visible = False
        '
        'Wecker_BTN
        '
        Me.Wecker_BTN.BackColor = System.Drawing.Color.DodgerBlue
        Me.Wecker_BTN.Enabled = False
        Me.Wecker_BTN.Location = New System.Drawing.Point(751, 430)
        Me.Wecker_BTN.Name = "Wecker_BTN"
        Me.Wecker_BTN.Size = New System.Drawing.Size(75, 40)
        Me.Wecker_BTN.TabIndex = 361
        Me.Wecker_BTN.TabStop = False
        Me.Wecker_BTN.Text = "Wecker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eintragen"
        Me.Wecker_BTN.UseVisualStyleBackColor = False
        '
        'Statistik_Nationalität_PNL
        '
        Me.Statistik_Nationalität_PNL.Controls.Add(Me.Statistik_Nationalität_schließen_BTN)
        Me.Statistik_Nationalität_PNL.Controls.Add(Me.Statistik_Nationalität_DGV)
        Me.Statistik_Nationalität_PNL.Location = New System.Drawing.Point(751, 345)
        Me.Statistik_Nationalität_PNL.Name = "Statistik_Nationalität_PNL"
        Me.Statistik_Nationalität_PNL.Size = New System.Drawing.Size(238, 125)
        Me.Statistik_Nationalität_PNL.TabIndex = 362
        Me.Statistik_Nationalität_PNL.Visible = False
        '
        'Statistik_Nationalität_schließen_BTN
        '
        Me.Statistik_Nationalität_schließen_BTN.Location = New System.Drawing.Point(158, 102)
        Me.Statistik_Nationalität_schließen_BTN.Name = "Statistik_Nationalität_schließen_BTN"
        Me.Statistik_Nationalität_schließen_BTN.Size = New System.Drawing.Size(80, 23)
        Me.Statistik_Nationalität_schließen_BTN.TabIndex = 364
        Me.Statistik_Nationalität_schließen_BTN.Text = "schließen"
        Me.Statistik_Nationalität_schließen_BTN.UseVisualStyleBackColor = True
        '
        'Statistik_Nationalität_DGV
        '
        Me.Statistik_Nationalität_DGV.AllowUserToAddRows = False
        Me.Statistik_Nationalität_DGV.AllowUserToDeleteRows = False
        Me.Statistik_Nationalität_DGV.AllowUserToResizeColumns = False
        Me.Statistik_Nationalität_DGV.AllowUserToResizeRows = False
        Me.Statistik_Nationalität_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Statistik_Nationalität_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Statistik_Nationalität_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.M, Me.W, Me.U})
        Me.Statistik_Nationalität_DGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.Statistik_Nationalität_DGV.Location = New System.Drawing.Point(0, 0)
        Me.Statistik_Nationalität_DGV.MultiSelect = False
        Me.Statistik_Nationalität_DGV.Name = "Statistik_Nationalität_DGV"
        Me.Statistik_Nationalität_DGV.RowHeadersVisible = False
        Me.Statistik_Nationalität_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Statistik_Nationalität_DGV.Size = New System.Drawing.Size(238, 102)
        Me.Statistik_Nationalität_DGV.TabIndex = 363
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "Nationalität"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "Anzahl"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.Width = 50
        '
        'M
        '
        Me.M.HeaderText = "M"
        Me.M.Name = "M"
        Me.M.ReadOnly = True
        Me.M.Width = 20
        '
        'W
        '
        Me.W.HeaderText = "W"
        Me.W.Name = "W"
        Me.W.ReadOnly = True
        Me.W.Width = 20
        '
        'U
        '
        Me.U.HeaderText = "U"
        Me.U.Name = "U"
        Me.U.ReadOnly = True
        Me.U.Width = 20
        '
        'Nationalität_Statistik_BTN
        '
        Me.Nationalität_Statistik_BTN.Location = New System.Drawing.Point(827, 430)
        Me.Nationalität_Statistik_BTN.Name = "Nationalität_Statistik_BTN"
        Me.Nationalität_Statistik_BTN.Size = New System.Drawing.Size(80, 40)
        Me.Nationalität_Statistik_BTN.TabIndex = 363
        Me.Nationalität_Statistik_BTN.Text = "Nationalität Statistik"
        Me.Nationalität_Statistik_BTN.UseVisualStyleBackColor = True
        '
        'Betroffenendokumentation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Statistik_Nationalität_PNL)
        Me.Controls.Add(Me.Nationalität_Statistik_BTN)
        Me.Controls.Add(Me.Suche_BTN)
        Me.Controls.Add(Me.Wecker_BTN)
        Me.Controls.Add(Me.alle_betroffene_drucken_BTN)
        Me.Controls.Add(Me.Betroffenendokumentation_Drucken_BTN)
        Me.Controls.Add(Me.Betroffenen_DGV)
        Me.Controls.Add(Me.Betr_Bearbeitung_re_PNL)
        Me.Controls.Add(Me.Verbrauch_PNL)
        Me.Controls.Add(Me.Betr_Bearbeitung_li_PNL)
        Me.Controls.Add(Me.Übersicht_PNL)
        Me.Controls.Add(Me.Löschen_BTN)
        Me.Controls.Add(Me.Felder_leeren_BTN)
        Me.Controls.Add(Me.Neu_BTN)
        Me.Controls.Add(Me.speichern_BTN)
        Me.Name = "Betroffenendokumentation"
        Me.Size = New System.Drawing.Size(992, 696)
        Me.Verbrauch_GB.ResumeLayout(False)
        Me.Verbrauch_GB.PerformLayout()
        CType(Me.Verbrauch_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Patientendaten_GB.ResumeLayout(False)
        Me.Patientendaten_GB.PerformLayout()
        Me.Betr_Nr_PNL.ResumeLayout(False)
        Me.Betr_Nr_PNL.PerformLayout()
        Me.u18_PNL.ResumeLayout(False)
        Me.u18_PNL.PerformLayout()
        Me.Einsatz_GB.ResumeLayout(False)
        Me.Einsatz_GB.PerformLayout()
        Me.Ende_GB.ResumeLayout(False)
        Me.Ende_GB.PerformLayout()
        Me.Anfang_GB.ResumeLayout(False)
        Me.Anfang_GB.PerformLayout()
        Me.Übersicht_PNL.ResumeLayout(False)
        Me.Übersicht_PNL.PerformLayout()
        Me.Betr_Bearbeitung_li_PNL.ResumeLayout(False)
        Me.Verbrauch_PNL.ResumeLayout(False)
        Me.Betr_Bearbeitung_re_PNL.ResumeLayout(False)
        Me.Betr_Bearbeitung_re_PNL.PerformLayout()
        Me.Betrdoku_MS.ResumeLayout(False)
        CType(Me.Betroffenen_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Statistik_Nationalität_PNL.ResumeLayout(False)
        CType(Me.Statistik_Nationalität_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
