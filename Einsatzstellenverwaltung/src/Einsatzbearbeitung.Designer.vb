Partial Class Einsatzbearbeitung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einsatzbearbeitung))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Einsatznummer = New System.Windows.Forms.Label()
        Me.Eort_LBL = New System.Windows.Forms.Label()
        Me.Priorität_LBL = New System.Windows.Forms.Label()
        Me.Aufgabe = New System.Windows.Forms.Label()
        Me.Anfang = New System.Windows.Forms.Label()
        Me.Ende = New System.Windows.Forms.Label()
        Me.Einsatznummer_TXT = New System.Windows.Forms.TextBox()
        Me.Einsatzort_txt = New System.Windows.Forms.TextBox()
        Me.Aufgabe_txt = New System.Windows.Forms.TextBox()
        Me.verschiebenrechts = New System.Windows.Forms.Button()
        Me.verschiebenlinks = New System.Windows.Forms.Button()
        Me.BTNübernehmen = New System.Windows.Forms.Button()
        Me.abbrechen_BTN = New System.Windows.Forms.Button()
        Me.FZverfügbar = New System.Windows.Forms.Label()
        Me.FZzugeteilt = New System.Windows.Forms.Label()
        Me.Status_LBL = New System.Windows.Forms.Label()
        Me.Einsatzstatus_CB = New System.Windows.Forms.ComboBox()
        Me.Prio_CB = New System.Windows.Forms.ComboBox()
        Me.Anfang_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Ende_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Alarmstichwort_CB = New System.Windows.Forms.ComboBox()
        Me.Alarmstichwort_LBL = New System.Windows.Forms.Label()
        Me.Disponent_LBL = New System.Windows.Forms.Label()
        Me.SondersiganLB = New System.Windows.Forms.Label()
        Me.Sondersignal_CB = New System.Windows.Forms.CheckBox()
        Me.Straße_TXT = New System.Windows.Forms.TextBox()
        Me.StraßeLBL = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Bemerkungen_RTB = New System.Windows.Forms.RichTextBox()
        Me.Bemerkungen_LBL = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Fahrzeuge_TP = New System.Windows.Forms.TabPage()
        Me.Nur_FZ_über2_CB = New System.Windows.Forms.CheckBox()
        Me.verfügbar_Funkruf_txt = New System.Windows.Forms.ComboBox()
        Me.zugeteilt_Funkruf_txt = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Funkruflabel = New System.Windows.Forms.Label()
        Me.Fahrzeuge_zugeteilt_DGV = New System.Windows.Forms.DataGridView()
        Me.Funkruf_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Typ_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status1_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.status2_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status3_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status4_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status7_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status8_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status9_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fahrzeugliste_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Art = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bereitschaften_TP = New System.Windows.Forms.TabPage()
        Me.Zugeteilt_Bereitschaft_Funkruf_CB = New System.Windows.Forms.ComboBox()
        Me.verfügbar_Bereitschaft_Funkruf_CB = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Zugeteilt_Bereitschaft_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fahrzeugliste_Bereitschaft_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hinzufügen_Bereitschaft_BTN = New System.Windows.Forms.Button()
        Me.entfernen_Bereitschaft_BTN = New System.Windows.Forms.Button()
        Me.Bereitschaften_LBL = New System.Windows.Forms.Label()
        Me.Bereitschaften_CB = New System.Windows.Forms.ComboBox()
        Me.Bereitschaft_übernehmen_BTN = New System.Windows.Forms.Button()
        Me.AlleFZ_TP = New System.Windows.Forms.TabPage()
        Me.Alle_FZ_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Erstellt_von_LBL = New System.Windows.Forms.Label()
        Me.EinsatzEnde_BTN = New System.Windows.Forms.Button()
        Me.Abschnittsleiter_TXT = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Telefonnummer_TXT = New System.Windows.Forms.TextBox()
        Me.Melder_TXT = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.optional_GB = New System.Windows.Forms.GroupBox()
        Me.Transportziel_GB = New System.Windows.Forms.GroupBox()
        Me.Transportziel_Ort_CB = New System.Windows.Forms.TextBox()
        Me.Transportziel_Straße_CB = New System.Windows.Forms.TextBox()
        Me.Transportziel_CB = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Koordinaten_GB = New System.Windows.Forms.GroupBox()
        Me.Lng_TXT = New System.Windows.Forms.TextBox()
        Me.Koordinate_CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AufKoordinateWartenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lat_TXT = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Einsatz_Vorlage_BTN = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.Einsatz_TP = New System.Windows.Forms.TabPage()
        Me.AlarmDaten_GB = New System.Windows.Forms.GroupBox()
        Me.Alarmmeldung_lbl = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Straße_alarm_lbl = New System.Windows.Forms.Label()
        Me.Ort_Alarm_LBL = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Erstellt_von_TXT = New System.Windows.Forms.Label()
        Me.Dispo_cb = New System.Windows.Forms.Label()
        Me.Einsatzart_CB = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Personendaten_GB = New System.Windows.Forms.GroupBox()
        Me.Pat_Löschen_BTN = New System.Windows.Forms.Button()
        Me.Pat_Nr_CB = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Patienten_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sichtung_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sucheinsatz_GB = New System.Windows.Forms.GroupBox()
        Me.Sucheinsatz_Anzahlvermisste_TXT = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Sucheinsatz_Medis_RTB = New System.Windows.Forms.RichTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Sucheinsatz_Alter_TXT = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Sucheinsatz_Suchgrund_CB = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Sucheinsatz_Name_TXT = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Sucheinsatz_geschlecht_CB = New System.Windows.Forms.ComboBox()
        Me.Schadenskonto_TP = New System.Windows.Forms.TabPage()
        Me.GB_Einheiten = New System.Windows.Forms.GroupBox()
        Me.Einheiten_LV = New System.Windows.Forms.ListView()
        Me.ListEinheiten = New System.Windows.Forms.ImageList(Me.components)
        Me.GB_Schäden = New System.Windows.Forms.GroupBox()
        Me.Schäden_hinzufügen_PNL = New System.Windows.Forms.Panel()
        Me.Schaden_Löschen_BTN = New System.Windows.Forms.Button()
        Me.Schäden_Filter_CB = New System.Windows.Forms.ComboBox()
        Me.Schaden_eintragen_BTN = New System.Windows.Forms.Button()
        Me.Vorlage_Schäden_LV = New System.Windows.Forms.ListView()
        Me.List_Vorlage_schäden = New System.Windows.Forms.ImageList(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Schaden_Name_TXT = New System.Windows.Forms.TextBox()
        Me.Schäden_LV = New System.Windows.Forms.ListView()
        Me.GB_Allgemein = New System.Windows.Forms.GroupBox()
        Me.Aufgabe_LBL = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Kommunikation_TXT = New System.Windows.Forms.Label()
        Me.EL_TXT = New System.Windows.Forms.Label()
        Me.Schadenstelle_TXT = New System.Windows.Forms.Label()
        Me.Kommunikation_LBL = New System.Windows.Forms.Label()
        Me.EL_LBL = New System.Windows.Forms.Label()
        Me.Schadensstelle_LBL = New System.Windows.Forms.Label()
        Me.S_NR_LBL = New System.Windows.Forms.Label()
        Me.ListSchäden = New System.Windows.Forms.ImageList(Me.components)
        Me.Wecker_BTN = New System.Windows.Forms.Button()
        Me.Einsatzdrucken_BTN = New System.Windows.Forms.Button()
        Me.Karte_BTN = New System.Windows.Forms.Button()
        Me.Abschluss_bericht_BTN = New System.Windows.Forms.Button()
        Me.Lagemeldungen_Drucken_BTN = New System.Windows.Forms.Button()
        Me.SaveAndAlarmButton = New System.Windows.Forms.Button()
        Me.Koordinaten_ermitteln_CB = New System.Windows.Forms.CheckBox()
        Me.TabControl1.SuspendLayout()
        Me.Fahrzeuge_TP.SuspendLayout()
        CType(Me.Fahrzeuge_zugeteilt_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fahrzeugliste_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bereitschaften_TP.SuspendLayout()
        CType(Me.Zugeteilt_Bereitschaft_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fahrzeugliste_Bereitschaft_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AlleFZ_TP.SuspendLayout()
        CType(Me.Alle_FZ_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.optional_GB.SuspendLayout()
        Me.Transportziel_GB.SuspendLayout()
        Me.Koordinaten_GB.SuspendLayout()
        Me.Koordinate_CMS.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.Einsatz_TP.SuspendLayout()
        Me.AlarmDaten_GB.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Personendaten_GB.SuspendLayout()
        CType(Me.Patienten_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Sucheinsatz_GB.SuspendLayout()
        Me.Schadenskonto_TP.SuspendLayout()
        Me.GB_Einheiten.SuspendLayout()
        Me.GB_Schäden.SuspendLayout()
        Me.Schäden_hinzufügen_PNL.SuspendLayout()
        Me.GB_Allgemein.SuspendLayout()
        Me.SuspendLayout()
        '
        'Einsatznummer
        '
        Me.Einsatznummer.AutoSize = True
        Me.Einsatznummer.Location = New System.Drawing.Point(20, 20)
        Me.Einsatznummer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatznummer.Name = "Einsatznummer"
        Me.Einsatznummer.Size = New System.Drawing.Size(98, 16)
        Me.Einsatznummer.TabIndex = 0
        Me.Einsatznummer.Text = "Einsatznummer"
        '
        'Eort_LBL
        '
        Me.Eort_LBL.AutoSize = True
        Me.Eort_LBL.Location = New System.Drawing.Point(20, 57)
        Me.Eort_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Eort_LBL.Name = "Eort_LBL"
        Me.Eort_LBL.Size = New System.Drawing.Size(24, 16)
        Me.Eort_LBL.TabIndex = 1
        Me.Eort_LBL.Text = "Ort"
        '
        'Priorität_LBL
        '
        Me.Priorität_LBL.AutoSize = True
        Me.Priorität_LBL.Location = New System.Drawing.Point(20, 174)
        Me.Priorität_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Priorität_LBL.Name = "Priorität_LBL"
        Me.Priorität_LBL.Size = New System.Drawing.Size(52, 16)
        Me.Priorität_LBL.TabIndex = 2
        Me.Priorität_LBL.Text = "Priorität"
        '
        'Aufgabe
        '
        Me.Aufgabe.AutoSize = True
        Me.Aufgabe.Location = New System.Drawing.Point(11, 118)
        Me.Aufgabe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Aufgabe.Name = "Aufgabe"
        Me.Aufgabe.Size = New System.Drawing.Size(58, 16)
        Me.Aufgabe.TabIndex = 3
        Me.Aufgabe.Text = "Aufgabe"
        '
        'Anfang
        '
        Me.Anfang.AutoSize = True
        Me.Anfang.Location = New System.Drawing.Point(20, 240)
        Me.Anfang.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Anfang.Name = "Anfang"
        Me.Anfang.Size = New System.Drawing.Size(49, 16)
        Me.Anfang.TabIndex = 5
        Me.Anfang.Text = "Anfang"
        '
        'Ende
        '
        Me.Ende.AutoSize = True
        Me.Ende.Location = New System.Drawing.Point(20, 277)
        Me.Ende.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Ende.Name = "Ende"
        Me.Ende.Size = New System.Drawing.Size(39, 16)
        Me.Ende.TabIndex = 6
        Me.Ende.Text = "Ende"
        '
        'Einsatznummer_TXT
        '
        Me.Einsatznummer_TXT.BackColor = System.Drawing.Color.White
        Me.Einsatznummer_TXT.Location = New System.Drawing.Point(128, 16)
        Me.Einsatznummer_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einsatznummer_TXT.Name = "Einsatznummer_TXT"
        Me.Einsatznummer_TXT.ReadOnly = True
        Me.Einsatznummer_TXT.Size = New System.Drawing.Size(379, 22)
        Me.Einsatznummer_TXT.TabIndex = 0
        '
        'Einsatzort_txt
        '
        Me.Einsatzort_txt.BackColor = System.Drawing.Color.White
        Me.Einsatzort_txt.Location = New System.Drawing.Point(128, 53)
        Me.Einsatzort_txt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einsatzort_txt.Name = "Einsatzort_txt"
        Me.Einsatzort_txt.Size = New System.Drawing.Size(379, 22)
        Me.Einsatzort_txt.TabIndex = 1
        '
        'Aufgabe_txt
        '
        Me.Aufgabe_txt.Location = New System.Drawing.Point(127, 118)
        Me.Aufgabe_txt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Aufgabe_txt.Name = "Aufgabe_txt"
        Me.Aufgabe_txt.Size = New System.Drawing.Size(305, 22)
        Me.Aufgabe_txt.TabIndex = 13
        '
        'verschiebenrechts
        '
        Me.verschiebenrechts.Enabled = False
        Me.verschiebenrechts.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.verschiebenrechts.Location = New System.Drawing.Point(473, 98)
        Me.verschiebenrechts.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.verschiebenrechts.Name = "verschiebenrechts"
        Me.verschiebenrechts.Size = New System.Drawing.Size(104, 49)
        Me.verschiebenrechts.TabIndex = 12
        Me.verschiebenrechts.Text = ">>"
        Me.verschiebenrechts.UseVisualStyleBackColor = True
        '
        'verschiebenlinks
        '
        Me.verschiebenlinks.Enabled = False
        Me.verschiebenlinks.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.verschiebenlinks.Location = New System.Drawing.Point(473, 155)
        Me.verschiebenlinks.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.verschiebenlinks.Name = "verschiebenlinks"
        Me.verschiebenlinks.Size = New System.Drawing.Size(104, 49)
        Me.verschiebenlinks.TabIndex = 12
        Me.verschiebenlinks.Text = "<<"
        Me.verschiebenlinks.UseVisualStyleBackColor = True
        '
        'BTNübernehmen
        '
        Me.BTNübernehmen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BTNübernehmen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNübernehmen.Location = New System.Drawing.Point(1092, 27)
        Me.BTNübernehmen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BTNübernehmen.Name = "BTNübernehmen"
        Me.BTNübernehmen.Size = New System.Drawing.Size(139, 27)
        Me.BTNübernehmen.TabIndex = 17
        Me.BTNübernehmen.TabStop = False
        Me.BTNübernehmen.Text = "Übernehmen"
        Me.BTNübernehmen.UseVisualStyleBackColor = True
        '
        'abbrechen_BTN
        '
        Me.abbrechen_BTN.Location = New System.Drawing.Point(1092, 122)
        Me.abbrechen_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.abbrechen_BTN.Name = "abbrechen_BTN"
        Me.abbrechen_BTN.Size = New System.Drawing.Size(139, 31)
        Me.abbrechen_BTN.TabIndex = 18
        Me.abbrechen_BTN.TabStop = False
        Me.abbrechen_BTN.Text = "Abbrechen"
        Me.abbrechen_BTN.UseVisualStyleBackColor = True
        '
        'FZverfügbar
        '
        Me.FZverfügbar.AutoSize = True
        Me.FZverfügbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FZverfügbar.Location = New System.Drawing.Point(111, 4)
        Me.FZverfügbar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FZverfügbar.Name = "FZverfügbar"
        Me.FZverfügbar.Size = New System.Drawing.Size(80, 17)
        Me.FZverfügbar.TabIndex = 19
        Me.FZverfügbar.Text = "Verfügbar"
        '
        'FZzugeteilt
        '
        Me.FZzugeteilt.AutoSize = True
        Me.FZzugeteilt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FZzugeteilt.Location = New System.Drawing.Point(735, 6)
        Me.FZzugeteilt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FZzugeteilt.Name = "FZzugeteilt"
        Me.FZzugeteilt.Size = New System.Drawing.Size(72, 17)
        Me.FZzugeteilt.TabIndex = 20
        Me.FZzugeteilt.Text = "Zugeteilt"
        '
        'Status_LBL
        '
        Me.Status_LBL.AutoSize = True
        Me.Status_LBL.Location = New System.Drawing.Point(20, 314)
        Me.Status_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Status_LBL.Name = "Status_LBL"
        Me.Status_LBL.Size = New System.Drawing.Size(44, 16)
        Me.Status_LBL.TabIndex = 21
        Me.Status_LBL.Text = "Status"
        '
        'Einsatzstatus_CB
        '
        Me.Einsatzstatus_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Einsatzstatus_CB.FormattingEnabled = True
        Me.Einsatzstatus_CB.Items.AddRange(New Object() {"offen", "läuft", "abgeschlossen"})
        Me.Einsatzstatus_CB.Location = New System.Drawing.Point(128, 314)
        Me.Einsatzstatus_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einsatzstatus_CB.Name = "Einsatzstatus_CB"
        Me.Einsatzstatus_CB.Size = New System.Drawing.Size(379, 24)
        Me.Einsatzstatus_CB.TabIndex = 8
        '
        'Prio_CB
        '
        Me.Prio_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Prio_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Prio_CB.FormattingEnabled = True
        Me.Prio_CB.Items.AddRange(New Object() {"niedrig", "mittel", "hoch"})
        Me.Prio_CB.Location = New System.Drawing.Point(128, 170)
        Me.Prio_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Prio_CB.Name = "Prio_CB"
        Me.Prio_CB.Size = New System.Drawing.Size(379, 24)
        Me.Prio_CB.TabIndex = 3
        '
        'Anfang_MB
        '
        Me.Anfang_MB.BackColor = System.Drawing.Color.White
        Me.Anfang_MB.Location = New System.Drawing.Point(128, 240)
        Me.Anfang_MB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Anfang_MB.Mask = "00/00/0000 00:00"
        Me.Anfang_MB.Name = "Anfang_MB"
        Me.Anfang_MB.Size = New System.Drawing.Size(379, 22)
        Me.Anfang_MB.TabIndex = 6
        '
        'Ende_MB
        '
        Me.Ende_MB.BackColor = System.Drawing.SystemColors.Window
        Me.Ende_MB.Location = New System.Drawing.Point(128, 277)
        Me.Ende_MB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Ende_MB.Mask = "00/00/0000 00:00"
        Me.Ende_MB.Name = "Ende_MB"
        Me.Ende_MB.Size = New System.Drawing.Size(231, 22)
        Me.Ende_MB.TabIndex = 7
        Me.Ende_MB.TabStop = False
        '
        'Alarmstichwort_CB
        '
        Me.Alarmstichwort_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Alarmstichwort_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Alarmstichwort_CB.FormattingEnabled = True
        Me.Alarmstichwort_CB.Location = New System.Drawing.Point(128, 207)
        Me.Alarmstichwort_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Alarmstichwort_CB.Name = "Alarmstichwort_CB"
        Me.Alarmstichwort_CB.Size = New System.Drawing.Size(379, 24)
        Me.Alarmstichwort_CB.Sorted = True
        Me.Alarmstichwort_CB.TabIndex = 5
        '
        'Alarmstichwort_LBL
        '
        Me.Alarmstichwort_LBL.AutoSize = True
        Me.Alarmstichwort_LBL.Location = New System.Drawing.Point(20, 207)
        Me.Alarmstichwort_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Alarmstichwort_LBL.Name = "Alarmstichwort_LBL"
        Me.Alarmstichwort_LBL.Size = New System.Drawing.Size(93, 16)
        Me.Alarmstichwort_LBL.TabIndex = 23
        Me.Alarmstichwort_LBL.Text = "Alarmstichwort"
        '
        'Disponent_LBL
        '
        Me.Disponent_LBL.AutoSize = True
        Me.Disponent_LBL.Location = New System.Drawing.Point(20, 350)
        Me.Disponent_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Disponent_LBL.Name = "Disponent_LBL"
        Me.Disponent_LBL.Size = New System.Drawing.Size(68, 16)
        Me.Disponent_LBL.TabIndex = 13
        Me.Disponent_LBL.Text = "Disponent"
        '
        'SondersiganLB
        '
        Me.SondersiganLB.AutoSize = True
        Me.SondersiganLB.Location = New System.Drawing.Point(20, 411)
        Me.SondersiganLB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.SondersiganLB.Name = "SondersiganLB"
        Me.SondersiganLB.Size = New System.Drawing.Size(87, 16)
        Me.SondersiganLB.TabIndex = 25
        Me.SondersiganLB.Text = "Sondersignal"
        '
        'Sondersignal_CB
        '
        Me.Sondersignal_CB.AutoSize = True
        Me.Sondersignal_CB.Location = New System.Drawing.Point(128, 411)
        Me.Sondersignal_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Sondersignal_CB.Name = "Sondersignal_CB"
        Me.Sondersignal_CB.Size = New System.Drawing.Size(175, 20)
        Me.Sondersignal_CB.TabIndex = 10
        Me.Sondersignal_CB.Text = "Einsatz mit Sondersignal"
        Me.Sondersignal_CB.UseVisualStyleBackColor = True
        '
        'Straße_TXT
        '
        Me.Straße_TXT.BackColor = System.Drawing.Color.White
        Me.Straße_TXT.Location = New System.Drawing.Point(128, 90)
        Me.Straße_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Straße_TXT.Name = "Straße_TXT"
        Me.Straße_TXT.Size = New System.Drawing.Size(379, 22)
        Me.Straße_TXT.TabIndex = 2
        '
        'StraßeLBL
        '
        Me.StraßeLBL.AutoSize = True
        Me.StraßeLBL.Location = New System.Drawing.Point(20, 94)
        Me.StraßeLBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.StraßeLBL.Name = "StraßeLBL"
        Me.StraßeLBL.Size = New System.Drawing.Size(47, 16)
        Me.StraßeLBL.TabIndex = 26
        Me.StraßeLBL.Text = "Straße"
        '
        'Bemerkungen_RTB
        '
        Me.Bemerkungen_RTB.Location = New System.Drawing.Point(125, 439)
        Me.Bemerkungen_RTB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bemerkungen_RTB.Name = "Bemerkungen_RTB"
        Me.Bemerkungen_RTB.Size = New System.Drawing.Size(381, 68)
        Me.Bemerkungen_RTB.TabIndex = 106
        Me.Bemerkungen_RTB.Text = ""
        '
        'Bemerkungen_LBL
        '
        Me.Bemerkungen_LBL.AutoSize = True
        Me.Bemerkungen_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bemerkungen_LBL.Location = New System.Drawing.Point(20, 439)
        Me.Bemerkungen_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Bemerkungen_LBL.Name = "Bemerkungen_LBL"
        Me.Bemerkungen_LBL.Size = New System.Drawing.Size(96, 17)
        Me.Bemerkungen_LBL.TabIndex = 107
        Me.Bemerkungen_LBL.Text = "Bemerkungen"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Fahrzeuge_TP)
        Me.TabControl1.Controls.Add(Me.Bereitschaften_TP)
        Me.TabControl1.Controls.Add(Me.AlleFZ_TP)
        Me.TabControl1.Location = New System.Drawing.Point(8, 519)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1057, 334)
        Me.TabControl1.TabIndex = 108
        '
        'Fahrzeuge_TP
        '
        Me.Fahrzeuge_TP.BackColor = System.Drawing.SystemColors.Control
        Me.Fahrzeuge_TP.Controls.Add(Me.Nur_FZ_über2_CB)
        Me.Fahrzeuge_TP.Controls.Add(Me.verfügbar_Funkruf_txt)
        Me.Fahrzeuge_TP.Controls.Add(Me.zugeteilt_Funkruf_txt)
        Me.Fahrzeuge_TP.Controls.Add(Me.Label3)
        Me.Fahrzeuge_TP.Controls.Add(Me.Funkruflabel)
        Me.Fahrzeuge_TP.Controls.Add(Me.Fahrzeuge_zugeteilt_DGV)
        Me.Fahrzeuge_TP.Controls.Add(Me.Fahrzeugliste_DGV)
        Me.Fahrzeuge_TP.Controls.Add(Me.verschiebenrechts)
        Me.Fahrzeuge_TP.Controls.Add(Me.verschiebenlinks)
        Me.Fahrzeuge_TP.Controls.Add(Me.FZverfügbar)
        Me.Fahrzeuge_TP.Controls.Add(Me.FZzugeteilt)
        Me.Fahrzeuge_TP.Location = New System.Drawing.Point(4, 25)
        Me.Fahrzeuge_TP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Fahrzeuge_TP.Name = "Fahrzeuge_TP"
        Me.Fahrzeuge_TP.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Fahrzeuge_TP.Size = New System.Drawing.Size(1049, 305)
        Me.Fahrzeuge_TP.TabIndex = 0
        Me.Fahrzeuge_TP.Text = "Fahrzeuge"
        '
        'Nur_FZ_über2_CB
        '
        Me.Nur_FZ_über2_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Nur_FZ_über2_CB.AutoSize = True
        Me.Nur_FZ_über2_CB.Location = New System.Drawing.Point(201, 1)
        Me.Nur_FZ_über2_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Nur_FZ_über2_CB.Name = "Nur_FZ_über2_CB"
        Me.Nur_FZ_über2_CB.Size = New System.Drawing.Size(197, 20)
        Me.Nur_FZ_über2_CB.TabIndex = 116
        Me.Nur_FZ_über2_CB.Text = "Nur Fahrzeuge mit Status > 2"
        Me.Nur_FZ_über2_CB.UseVisualStyleBackColor = True
        Me.Nur_FZ_über2_CB.Visible = False
        '
        'verfügbar_Funkruf_txt
        '
        Me.verfügbar_Funkruf_txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.verfügbar_Funkruf_txt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.verfügbar_Funkruf_txt.FormattingEnabled = True
        Me.verfügbar_Funkruf_txt.Location = New System.Drawing.Point(73, 268)
        Me.verfügbar_Funkruf_txt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.verfügbar_Funkruf_txt.Name = "verfügbar_Funkruf_txt"
        Me.verfügbar_Funkruf_txt.Size = New System.Drawing.Size(391, 24)
        Me.verfügbar_Funkruf_txt.TabIndex = 112
        '
        'zugeteilt_Funkruf_txt
        '
        Me.zugeteilt_Funkruf_txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.zugeteilt_Funkruf_txt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.zugeteilt_Funkruf_txt.FormattingEnabled = True
        Me.zugeteilt_Funkruf_txt.Location = New System.Drawing.Point(648, 268)
        Me.zugeteilt_Funkruf_txt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.zugeteilt_Funkruf_txt.Name = "zugeteilt_Funkruf_txt"
        Me.zugeteilt_Funkruf_txt.Size = New System.Drawing.Size(389, 24)
        Me.zugeteilt_Funkruf_txt.TabIndex = 114
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(583, 272)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 16)
        Me.Label3.TabIndex = 115
        Me.Label3.Text = "Funkruf"
        '
        'Funkruflabel
        '
        Me.Funkruflabel.AutoSize = True
        Me.Funkruflabel.Location = New System.Drawing.Point(8, 272)
        Me.Funkruflabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Funkruflabel.Name = "Funkruflabel"
        Me.Funkruflabel.Size = New System.Drawing.Size(50, 16)
        Me.Funkruflabel.TabIndex = 113
        Me.Funkruflabel.Text = "Funkruf"
        '
        'Fahrzeuge_zugeteilt_DGV
        '
        Me.Fahrzeuge_zugeteilt_DGV.AllowUserToAddRows = False
        Me.Fahrzeuge_zugeteilt_DGV.AllowUserToDeleteRows = False
        Me.Fahrzeuge_zugeteilt_DGV.AllowUserToResizeColumns = False
        Me.Fahrzeuge_zugeteilt_DGV.AllowUserToResizeRows = False
        Me.Fahrzeuge_zugeteilt_DGV.BackgroundColor = System.Drawing.SystemColors.Window
        Me.Fahrzeuge_zugeteilt_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Fahrzeuge_zugeteilt_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Funkruf_col, Me.Typ_col, Me.Status_col, Me.Status1_col, Me.status2_col, Me.Status3_col, Me.Status4_col, Me.Status7_col, Me.Status8_col, Me.Status9_col, Me.DataGridViewTextBoxColumn24})
        Me.Fahrzeuge_zugeteilt_DGV.Location = New System.Drawing.Point(585, 26)
        Me.Fahrzeuge_zugeteilt_DGV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Fahrzeuge_zugeteilt_DGV.Name = "Fahrzeuge_zugeteilt_DGV"
        Me.Fahrzeuge_zugeteilt_DGV.RowHeadersVisible = False
        Me.Fahrzeuge_zugeteilt_DGV.RowHeadersWidth = 51
        Me.Fahrzeuge_zugeteilt_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Fahrzeuge_zugeteilt_DGV.Size = New System.Drawing.Size(453, 235)
        Me.Fahrzeuge_zugeteilt_DGV.TabIndex = 111
        '
        'Funkruf_col
        '
        Me.Funkruf_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Funkruf_col.HeaderText = "Funkruf"
        Me.Funkruf_col.MinimumWidth = 6
        Me.Funkruf_col.Name = "Funkruf_col"
        Me.Funkruf_col.ReadOnly = True
        '
        'Typ_col
        '
        Me.Typ_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Typ_col.HeaderText = "Typ"
        Me.Typ_col.MinimumWidth = 6
        Me.Typ_col.Name = "Typ_col"
        Me.Typ_col.ReadOnly = True
        '
        'Status_col
        '
        Me.Status_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Status_col.HeaderText = "Status"
        Me.Status_col.MinimumWidth = 6
        Me.Status_col.Name = "Status_col"
        Me.Status_col.ReadOnly = True
        '
        'Status1_col
        '
        Me.Status1_col.HeaderText = "S 1"
        Me.Status1_col.MinimumWidth = 6
        Me.Status1_col.Name = "Status1_col"
        Me.Status1_col.ReadOnly = True
        Me.Status1_col.Visible = False
        Me.Status1_col.Width = 125
        '
        'status2_col
        '
        Me.status2_col.HeaderText = "S 2"
        Me.status2_col.MinimumWidth = 6
        Me.status2_col.Name = "status2_col"
        Me.status2_col.ReadOnly = True
        Me.status2_col.Visible = False
        Me.status2_col.Width = 125
        '
        'Status3_col
        '
        Me.Status3_col.HeaderText = "S 3"
        Me.Status3_col.MinimumWidth = 6
        Me.Status3_col.Name = "Status3_col"
        Me.Status3_col.ReadOnly = True
        Me.Status3_col.Visible = False
        Me.Status3_col.Width = 125
        '
        'Status4_col
        '
        Me.Status4_col.HeaderText = "S 4"
        Me.Status4_col.MinimumWidth = 6
        Me.Status4_col.Name = "Status4_col"
        Me.Status4_col.ReadOnly = True
        Me.Status4_col.Visible = False
        Me.Status4_col.Width = 125
        '
        'Status7_col
        '
        Me.Status7_col.HeaderText = "S 7"
        Me.Status7_col.MinimumWidth = 6
        Me.Status7_col.Name = "Status7_col"
        Me.Status7_col.ReadOnly = True
        Me.Status7_col.Visible = False
        Me.Status7_col.Width = 125
        '
        'Status8_col
        '
        Me.Status8_col.HeaderText = "S 8"
        Me.Status8_col.MinimumWidth = 6
        Me.Status8_col.Name = "Status8_col"
        Me.Status8_col.ReadOnly = True
        Me.Status8_col.Visible = False
        Me.Status8_col.Width = 125
        '
        'Status9_col
        '
        Me.Status9_col.HeaderText = "S 9"
        Me.Status9_col.MinimumWidth = 6
        Me.Status9_col.Name = "Status9_col"
        Me.Status9_col.ReadOnly = True
        Me.Status9_col.Visible = False
        Me.Status9_col.Width = 125
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "Art"
        Me.DataGridViewTextBoxColumn24.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Visible = False
        Me.DataGridViewTextBoxColumn24.Width = 125
        '
        'Fahrzeugliste_DGV
        '
        Me.Fahrzeugliste_DGV.AllowUserToAddRows = False
        Me.Fahrzeugliste_DGV.AllowUserToDeleteRows = False
        Me.Fahrzeugliste_DGV.AllowUserToResizeColumns = False
        Me.Fahrzeugliste_DGV.AllowUserToResizeRows = False
        Me.Fahrzeugliste_DGV.BackgroundColor = System.Drawing.SystemColors.Window
        Me.Fahrzeugliste_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Fahrzeugliste_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Art})
        Me.Fahrzeugliste_DGV.Location = New System.Drawing.Point(12, 26)
        Me.Fahrzeugliste_DGV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Fahrzeugliste_DGV.Name = "Fahrzeugliste_DGV"
        Me.Fahrzeugliste_DGV.RowHeadersVisible = False
        Me.Fahrzeugliste_DGV.RowHeadersWidth = 51
        Me.Fahrzeugliste_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Fahrzeugliste_DGV.Size = New System.Drawing.Size(453, 235)
        Me.Fahrzeugliste_DGV.TabIndex = 112
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.HeaderText = "Funkruf"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.HeaderText = "Typ"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'Art
        '
        Me.Art.HeaderText = "Art"
        Me.Art.MinimumWidth = 6
        Me.Art.Name = "Art"
        Me.Art.Visible = False
        Me.Art.Width = 125
        '
        'Bereitschaften_TP
        '
        Me.Bereitschaften_TP.BackColor = System.Drawing.SystemColors.Control
        Me.Bereitschaften_TP.Controls.Add(Me.Zugeteilt_Bereitschaft_Funkruf_CB)
        Me.Bereitschaften_TP.Controls.Add(Me.verfügbar_Bereitschaft_Funkruf_CB)
        Me.Bereitschaften_TP.Controls.Add(Me.Label9)
        Me.Bereitschaften_TP.Controls.Add(Me.Label10)
        Me.Bereitschaften_TP.Controls.Add(Me.Label7)
        Me.Bereitschaften_TP.Controls.Add(Me.Label8)
        Me.Bereitschaften_TP.Controls.Add(Me.Zugeteilt_Bereitschaft_DGV)
        Me.Bereitschaften_TP.Controls.Add(Me.Fahrzeugliste_Bereitschaft_DGV)
        Me.Bereitschaften_TP.Controls.Add(Me.hinzufügen_Bereitschaft_BTN)
        Me.Bereitschaften_TP.Controls.Add(Me.entfernen_Bereitschaft_BTN)
        Me.Bereitschaften_TP.Controls.Add(Me.Bereitschaften_LBL)
        Me.Bereitschaften_TP.Controls.Add(Me.Bereitschaften_CB)
        Me.Bereitschaften_TP.Controls.Add(Me.Bereitschaft_übernehmen_BTN)
        Me.Bereitschaften_TP.Location = New System.Drawing.Point(4, 25)
        Me.Bereitschaften_TP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bereitschaften_TP.Name = "Bereitschaften_TP"
        Me.Bereitschaften_TP.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bereitschaften_TP.Size = New System.Drawing.Size(1049, 305)
        Me.Bereitschaften_TP.TabIndex = 1
        Me.Bereitschaften_TP.Text = "Bereitschaften"
        '
        'Zugeteilt_Bereitschaft_Funkruf_CB
        '
        Me.Zugeteilt_Bereitschaft_Funkruf_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Zugeteilt_Bereitschaft_Funkruf_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Zugeteilt_Bereitschaft_Funkruf_CB.FormattingEnabled = True
        Me.Zugeteilt_Bereitschaft_Funkruf_CB.Location = New System.Drawing.Point(648, 268)
        Me.Zugeteilt_Bereitschaft_Funkruf_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Zugeteilt_Bereitschaft_Funkruf_CB.Name = "Zugeteilt_Bereitschaft_Funkruf_CB"
        Me.Zugeteilt_Bereitschaft_Funkruf_CB.Size = New System.Drawing.Size(389, 24)
        Me.Zugeteilt_Bereitschaft_Funkruf_CB.TabIndex = 128
        '
        'verfügbar_Bereitschaft_Funkruf_CB
        '
        Me.verfügbar_Bereitschaft_Funkruf_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.verfügbar_Bereitschaft_Funkruf_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.verfügbar_Bereitschaft_Funkruf_CB.FormattingEnabled = True
        Me.verfügbar_Bereitschaft_Funkruf_CB.Location = New System.Drawing.Point(69, 268)
        Me.verfügbar_Bereitschaft_Funkruf_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.verfügbar_Bereitschaft_Funkruf_CB.Name = "verfügbar_Bereitschaft_Funkruf_CB"
        Me.verfügbar_Bereitschaft_Funkruf_CB.Size = New System.Drawing.Size(391, 24)
        Me.verfügbar_Bereitschaft_Funkruf_CB.TabIndex = 126
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(583, 272)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 16)
        Me.Label9.TabIndex = 129
        Me.Label9.Text = "Funkruf"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 272)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 16)
        Me.Label10.TabIndex = 127
        Me.Label10.Text = "Funkruf"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(112, 22)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 17)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Verfügbar"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(739, 22)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 17)
        Me.Label8.TabIndex = 125
        Me.Label8.Text = "Zugeteilt"
        '
        'Zugeteilt_Bereitschaft_DGV
        '
        Me.Zugeteilt_Bereitschaft_DGV.AllowUserToAddRows = False
        Me.Zugeteilt_Bereitschaft_DGV.AllowUserToDeleteRows = False
        Me.Zugeteilt_Bereitschaft_DGV.AllowUserToResizeColumns = False
        Me.Zugeteilt_Bereitschaft_DGV.AllowUserToResizeRows = False
        Me.Zugeteilt_Bereitschaft_DGV.BackgroundColor = System.Drawing.SystemColors.Window
        Me.Zugeteilt_Bereitschaft_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Zugeteilt_Bereitschaft_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.Zugeteilt_Bereitschaft_DGV.Location = New System.Drawing.Point(585, 42)
        Me.Zugeteilt_Bereitschaft_DGV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Zugeteilt_Bereitschaft_DGV.Name = "Zugeteilt_Bereitschaft_DGV"
        Me.Zugeteilt_Bereitschaft_DGV.RowHeadersVisible = False
        Me.Zugeteilt_Bereitschaft_DGV.RowHeadersWidth = 51
        Me.Zugeteilt_Bereitschaft_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Zugeteilt_Bereitschaft_DGV.Size = New System.Drawing.Size(453, 218)
        Me.Zugeteilt_Bereitschaft_DGV.TabIndex = 123
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn7.HeaderText = "Funkruf"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn8.HeaderText = "Typ"
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn9.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'Fahrzeugliste_Bereitschaft_DGV
        '
        Me.Fahrzeugliste_Bereitschaft_DGV.AllowUserToAddRows = False
        Me.Fahrzeugliste_Bereitschaft_DGV.AllowUserToDeleteRows = False
        Me.Fahrzeugliste_Bereitschaft_DGV.AllowUserToResizeColumns = False
        Me.Fahrzeugliste_Bereitschaft_DGV.AllowUserToResizeRows = False
        Me.Fahrzeugliste_Bereitschaft_DGV.BackgroundColor = System.Drawing.SystemColors.Window
        Me.Fahrzeugliste_Bereitschaft_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Fahrzeugliste_Bereitschaft_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.Fahrzeugliste_Bereitschaft_DGV.Location = New System.Drawing.Point(8, 42)
        Me.Fahrzeugliste_Bereitschaft_DGV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Fahrzeugliste_Bereitschaft_DGV.Name = "Fahrzeugliste_Bereitschaft_DGV"
        Me.Fahrzeugliste_Bereitschaft_DGV.RowHeadersVisible = False
        Me.Fahrzeugliste_Bereitschaft_DGV.RowHeadersWidth = 51
        Me.Fahrzeugliste_Bereitschaft_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Fahrzeugliste_Bereitschaft_DGV.Size = New System.Drawing.Size(453, 218)
        Me.Fahrzeugliste_Bereitschaft_DGV.TabIndex = 122
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.HeaderText = "Funkruf"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.HeaderText = "Typ"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'hinzufügen_Bereitschaft_BTN
        '
        Me.hinzufügen_Bereitschaft_BTN.Enabled = False
        Me.hinzufügen_Bereitschaft_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hinzufügen_Bereitschaft_BTN.Location = New System.Drawing.Point(469, 75)
        Me.hinzufügen_Bereitschaft_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.hinzufügen_Bereitschaft_BTN.Name = "hinzufügen_Bereitschaft_BTN"
        Me.hinzufügen_Bereitschaft_BTN.Size = New System.Drawing.Size(108, 49)
        Me.hinzufügen_Bereitschaft_BTN.TabIndex = 12
        Me.hinzufügen_Bereitschaft_BTN.Text = ">>"
        Me.hinzufügen_Bereitschaft_BTN.UseVisualStyleBackColor = True
        '
        'entfernen_Bereitschaft_BTN
        '
        Me.entfernen_Bereitschaft_BTN.Enabled = False
        Me.entfernen_Bereitschaft_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.entfernen_Bereitschaft_BTN.Location = New System.Drawing.Point(469, 132)
        Me.entfernen_Bereitschaft_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.entfernen_Bereitschaft_BTN.Name = "entfernen_Bereitschaft_BTN"
        Me.entfernen_Bereitschaft_BTN.Size = New System.Drawing.Size(108, 49)
        Me.entfernen_Bereitschaft_BTN.TabIndex = 12
        Me.entfernen_Bereitschaft_BTN.Text = "<<"
        Me.entfernen_Bereitschaft_BTN.UseVisualStyleBackColor = True
        '
        'Bereitschaften_LBL
        '
        Me.Bereitschaften_LBL.AutoSize = True
        Me.Bereitschaften_LBL.Location = New System.Drawing.Point(225, 9)
        Me.Bereitschaften_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Bereitschaften_LBL.Name = "Bereitschaften_LBL"
        Me.Bereitschaften_LBL.Size = New System.Drawing.Size(92, 16)
        Me.Bereitschaften_LBL.TabIndex = 119
        Me.Bereitschaften_LBL.Text = "Bereitschaften"
        '
        'Bereitschaften_CB
        '
        Me.Bereitschaften_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Bereitschaften_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Bereitschaften_CB.FormattingEnabled = True
        Me.Bereitschaften_CB.Location = New System.Drawing.Point(325, 6)
        Me.Bereitschaften_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bereitschaften_CB.Name = "Bereitschaften_CB"
        Me.Bereitschaften_CB.Size = New System.Drawing.Size(260, 24)
        Me.Bereitschaften_CB.Sorted = True
        Me.Bereitschaften_CB.TabIndex = 118
        '
        'Bereitschaft_übernehmen_BTN
        '
        Me.Bereitschaft_übernehmen_BTN.Enabled = False
        Me.Bereitschaft_übernehmen_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bereitschaft_übernehmen_BTN.Image = My.Resources.Resources.harken
        Me.Bereitschaft_übernehmen_BTN.Location = New System.Drawing.Point(469, 188)
        Me.Bereitschaft_übernehmen_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Bereitschaft_übernehmen_BTN.Name = "Bereitschaft_übernehmen_BTN"
        Me.Bereitschaft_übernehmen_BTN.Size = New System.Drawing.Size(108, 49)
        Me.Bereitschaft_übernehmen_BTN.TabIndex = 13
        Me.Bereitschaft_übernehmen_BTN.UseVisualStyleBackColor = True
        '
        'AlleFZ_TP
        '
        Me.AlleFZ_TP.BackColor = System.Drawing.SystemColors.Control
        Me.AlleFZ_TP.Controls.Add(Me.Alle_FZ_DGV)
        Me.AlleFZ_TP.Location = New System.Drawing.Point(4, 25)
        Me.AlleFZ_TP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.AlleFZ_TP.Name = "AlleFZ_TP"
        Me.AlleFZ_TP.Size = New System.Drawing.Size(1049, 305)
        Me.AlleFZ_TP.TabIndex = 2
        Me.AlleFZ_TP.Text = "Fahrzeuge gesamt"
        '
        'Alle_FZ_DGV
        '
        Me.Alle_FZ_DGV.AllowUserToAddRows = False
        Me.Alle_FZ_DGV.AllowUserToDeleteRows = False
        Me.Alle_FZ_DGV.AllowUserToResizeColumns = False
        Me.Alle_FZ_DGV.AllowUserToResizeRows = False
        Me.Alle_FZ_DGV.BackgroundColor = System.Drawing.SystemColors.Window
        Me.Alle_FZ_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Alle_FZ_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19})
        Me.Alle_FZ_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Alle_FZ_DGV.Location = New System.Drawing.Point(0, 0)
        Me.Alle_FZ_DGV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Alle_FZ_DGV.MultiSelect = False
        Me.Alle_FZ_DGV.Name = "Alle_FZ_DGV"
        Me.Alle_FZ_DGV.RowHeadersVisible = False
        Me.Alle_FZ_DGV.RowHeadersWidth = 51
        Me.Alle_FZ_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Alle_FZ_DGV.Size = New System.Drawing.Size(1049, 305)
        Me.Alle_FZ_DGV.TabIndex = 117
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Funkruf"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 170
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Typ"
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 90
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn12.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 40
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "S 1"
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 60
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "S 2"
        Me.DataGridViewTextBoxColumn14.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 60
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "S 3"
        Me.DataGridViewTextBoxColumn15.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 60
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "S 4"
        Me.DataGridViewTextBoxColumn16.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 60
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "S 7"
        Me.DataGridViewTextBoxColumn17.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 60
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "S 8"
        Me.DataGridViewTextBoxColumn18.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 60
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "S 9"
        Me.DataGridViewTextBoxColumn19.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 60
        '
        'Erstellt_von_LBL
        '
        Me.Erstellt_von_LBL.AutoSize = True
        Me.Erstellt_von_LBL.Location = New System.Drawing.Point(20, 382)
        Me.Erstellt_von_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Erstellt_von_LBL.Name = "Erstellt_von_LBL"
        Me.Erstellt_von_LBL.Size = New System.Drawing.Size(72, 16)
        Me.Erstellt_von_LBL.TabIndex = 110
        Me.Erstellt_von_LBL.Text = "Erstellt von"
        '
        'EinsatzEnde_BTN
        '
        Me.EinsatzEnde_BTN.Location = New System.Drawing.Point(368, 274)
        Me.EinsatzEnde_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.EinsatzEnde_BTN.Name = "EinsatzEnde_BTN"
        Me.EinsatzEnde_BTN.Size = New System.Drawing.Size(140, 28)
        Me.EinsatzEnde_BTN.TabIndex = 111
        Me.EinsatzEnde_BTN.Text = "aktuelle Systemzeit"
        Me.EinsatzEnde_BTN.UseVisualStyleBackColor = True
        Me.EinsatzEnde_BTN.Visible = False
        '
        'Abschnittsleiter_TXT
        '
        Me.Abschnittsleiter_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Abschnittsleiter_TXT.Location = New System.Drawing.Point(127, 84)
        Me.Abschnittsleiter_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Abschnittsleiter_TXT.Name = "Abschnittsleiter_TXT"
        Me.Abschnittsleiter_TXT.Size = New System.Drawing.Size(305, 22)
        Me.Abschnittsleiter_TXT.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 87)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 16)
        Me.Label4.TabIndex = 156
        Me.Label4.Text = "Abschnittsleiter"
        '
        'Telefonnummer_TXT
        '
        Me.Telefonnummer_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Telefonnummer_TXT.Location = New System.Drawing.Point(127, 50)
        Me.Telefonnummer_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Telefonnummer_TXT.Name = "Telefonnummer_TXT"
        Me.Telefonnummer_TXT.Size = New System.Drawing.Size(305, 22)
        Me.Telefonnummer_TXT.TabIndex = 11
        '
        'Melder_TXT
        '
        Me.Melder_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Melder_TXT.Location = New System.Drawing.Point(127, 20)
        Me.Melder_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Melder_TXT.Name = "Melder_TXT"
        Me.Melder_TXT.Size = New System.Drawing.Size(305, 22)
        Me.Melder_TXT.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 54)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 16)
        Me.Label5.TabIndex = 153
        Me.Label5.Text = "Telefonnummer"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 23)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 152
        Me.Label6.Text = "Name / Melder"
        '
        'optional_GB
        '
        Me.optional_GB.Controls.Add(Me.Abschnittsleiter_TXT)
        Me.optional_GB.Controls.Add(Me.Label6)
        Me.optional_GB.Controls.Add(Me.Label4)
        Me.optional_GB.Controls.Add(Me.Label5)
        Me.optional_GB.Controls.Add(Me.Telefonnummer_TXT)
        Me.optional_GB.Controls.Add(Me.Melder_TXT)
        Me.optional_GB.Controls.Add(Me.Aufgabe_txt)
        Me.optional_GB.Controls.Add(Me.Aufgabe)
        Me.optional_GB.Location = New System.Drawing.Point(4, 480)
        Me.optional_GB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optional_GB.Name = "optional_GB"
        Me.optional_GB.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optional_GB.Size = New System.Drawing.Size(441, 149)
        Me.optional_GB.TabIndex = 157
        Me.optional_GB.TabStop = False
        Me.optional_GB.Text = "Optionale Felder"
        '
        'Transportziel_GB
        '
        Me.Transportziel_GB.Controls.Add(Me.Transportziel_Ort_CB)
        Me.Transportziel_GB.Controls.Add(Me.Transportziel_Straße_CB)
        Me.Transportziel_GB.Controls.Add(Me.Transportziel_CB)
        Me.Transportziel_GB.Controls.Add(Me.Label16)
        Me.Transportziel_GB.Controls.Add(Me.Label15)
        Me.Transportziel_GB.Controls.Add(Me.Label14)
        Me.Transportziel_GB.Location = New System.Drawing.Point(4, 4)
        Me.Transportziel_GB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Transportziel_GB.Name = "Transportziel_GB"
        Me.Transportziel_GB.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Transportziel_GB.Size = New System.Drawing.Size(441, 127)
        Me.Transportziel_GB.TabIndex = 163
        Me.Transportziel_GB.TabStop = False
        Me.Transportziel_GB.Text = "Transportziel"
        '
        'Transportziel_Ort_CB
        '
        Me.Transportziel_Ort_CB.BackColor = System.Drawing.Color.Gold
        Me.Transportziel_Ort_CB.Location = New System.Drawing.Point(63, 57)
        Me.Transportziel_Ort_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Transportziel_Ort_CB.Name = "Transportziel_Ort_CB"
        Me.Transportziel_Ort_CB.Size = New System.Drawing.Size(369, 22)
        Me.Transportziel_Ort_CB.TabIndex = 168
        '
        'Transportziel_Straße_CB
        '
        Me.Transportziel_Straße_CB.BackColor = System.Drawing.Color.Gold
        Me.Transportziel_Straße_CB.Location = New System.Drawing.Point(63, 86)
        Me.Transportziel_Straße_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Transportziel_Straße_CB.Name = "Transportziel_Straße_CB"
        Me.Transportziel_Straße_CB.Size = New System.Drawing.Size(369, 22)
        Me.Transportziel_Straße_CB.TabIndex = 169
        '
        'Transportziel_CB
        '
        Me.Transportziel_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Transportziel_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Transportziel_CB.BackColor = System.Drawing.Color.Gold
        Me.Transportziel_CB.FormattingEnabled = True
        Me.Transportziel_CB.Location = New System.Drawing.Point(63, 23)
        Me.Transportziel_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Transportziel_CB.Name = "Transportziel_CB"
        Me.Transportziel_CB.Size = New System.Drawing.Size(369, 24)
        Me.Transportziel_CB.Sorted = True
        Me.Transportziel_CB.TabIndex = 167
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 90)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 16)
        Me.Label16.TabIndex = 166
        Me.Label16.Text = "Straße"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 60)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 16)
        Me.Label15.TabIndex = 165
        Me.Label15.Text = "Ort"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 27)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 16)
        Me.Label14.TabIndex = 164
        Me.Label14.Text = "Name"
        '
        'Koordinaten_GB
        '
        Me.Koordinaten_GB.Controls.Add(Me.Lng_TXT)
        Me.Koordinaten_GB.Controls.Add(Me.Label2)
        Me.Koordinaten_GB.Controls.Add(Me.Lat_TXT)
        Me.Koordinaten_GB.Controls.Add(Me.Label1)
        Me.Koordinaten_GB.Location = New System.Drawing.Point(4, 637)
        Me.Koordinaten_GB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Koordinaten_GB.Name = "Koordinaten_GB"
        Me.Koordinaten_GB.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Koordinaten_GB.Size = New System.Drawing.Size(441, 91)
        Me.Koordinaten_GB.TabIndex = 158
        Me.Koordinaten_GB.TabStop = False
        Me.Koordinaten_GB.Text = "Koordinaten (Lagekarte)"
        '
        'Lng_TXT
        '
        Me.Lng_TXT.ContextMenuStrip = Me.Koordinate_CMS
        Me.Lng_TXT.Location = New System.Drawing.Point(47, 55)
        Me.Lng_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Lng_TXT.Name = "Lng_TXT"
        Me.Lng_TXT.Size = New System.Drawing.Size(385, 22)
        Me.Lng_TXT.TabIndex = 160
        '
        'Koordinate_CMS
        '
        Me.Koordinate_CMS.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Koordinate_CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AufKoordinateWartenToolStripMenuItem})
        Me.Koordinate_CMS.Name = "Koordinate_CMS"
        Me.Koordinate_CMS.ShowCheckMargin = True
        Me.Koordinate_CMS.ShowImageMargin = False
        Me.Koordinate_CMS.Size = New System.Drawing.Size(229, 28)
        '
        'AufKoordinateWartenToolStripMenuItem
        '
        Me.AufKoordinateWartenToolStripMenuItem.Name = "AufKoordinateWartenToolStripMenuItem"
        Me.AufKoordinateWartenToolStripMenuItem.Size = New System.Drawing.Size(228, 24)
        Me.AufKoordinateWartenToolStripMenuItem.Text = "Auf Koordinate warten"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 59)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 16)
        Me.Label2.TabIndex = 159
        Me.Label2.Text = "Lng"
        '
        'Lat_TXT
        '
        Me.Lat_TXT.ContextMenuStrip = Me.Koordinate_CMS
        Me.Lat_TXT.Location = New System.Drawing.Point(47, 23)
        Me.Lat_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Lat_TXT.Name = "Lat_TXT"
        Me.Lat_TXT.Size = New System.Drawing.Size(385, 22)
        Me.Lat_TXT.TabIndex = 158
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 27)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 16)
        Me.Label1.TabIndex = 157
        Me.Label1.Text = "Lat"
        '
        'Einsatz_Vorlage_BTN
        '
        Me.Einsatz_Vorlage_BTN.BackColor = System.Drawing.Color.Coral
        Me.Einsatz_Vorlage_BTN.Location = New System.Drawing.Point(516, 53)
        Me.Einsatz_Vorlage_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einsatz_Vorlage_BTN.Name = "Einsatz_Vorlage_BTN"
        Me.Einsatz_Vorlage_BTN.Size = New System.Drawing.Size(87, 62)
        Me.Einsatz_Vorlage_BTN.TabIndex = 159
        Me.Einsatz_Vorlage_BTN.TabStop = False
        Me.Einsatz_Vorlage_BTN.Text = "Einsatzvor-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lage"
        Me.Einsatz_Vorlage_BTN.UseVisualStyleBackColor = False
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.Einsatz_TP)
        Me.TabControl2.Controls.Add(Me.Schadenskonto_TP)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1084, 889)
        Me.TabControl2.TabIndex = 161
        '
        'Einsatz_TP
        '
        Me.Einsatz_TP.BackColor = System.Drawing.SystemColors.Control
        Me.Einsatz_TP.Controls.Add(Me.AlarmDaten_GB)
        Me.Einsatz_TP.Controls.Add(Me.Erstellt_von_TXT)
        Me.Einsatz_TP.Controls.Add(Me.Dispo_cb)
        Me.Einsatz_TP.Controls.Add(Me.Einsatzart_CB)
        Me.Einsatz_TP.Controls.Add(Me.Label12)
        Me.Einsatz_TP.Controls.Add(Me.Einsatznummer)
        Me.Einsatz_TP.Controls.Add(Me.Eort_LBL)
        Me.Einsatz_TP.Controls.Add(Me.Priorität_LBL)
        Me.Einsatz_TP.Controls.Add(Me.Einsatz_Vorlage_BTN)
        Me.Einsatz_TP.Controls.Add(Me.Anfang)
        Me.Einsatz_TP.Controls.Add(Me.Ende)
        Me.Einsatz_TP.Controls.Add(Me.Einsatznummer_TXT)
        Me.Einsatz_TP.Controls.Add(Me.EinsatzEnde_BTN)
        Me.Einsatz_TP.Controls.Add(Me.Einsatzort_txt)
        Me.Einsatz_TP.Controls.Add(Me.Status_LBL)
        Me.Einsatz_TP.Controls.Add(Me.Bemerkungen_LBL)
        Me.Einsatz_TP.Controls.Add(Me.Einsatzstatus_CB)
        Me.Einsatz_TP.Controls.Add(Me.Prio_CB)
        Me.Einsatz_TP.Controls.Add(Me.Erstellt_von_LBL)
        Me.Einsatz_TP.Controls.Add(Me.Anfang_MB)
        Me.Einsatz_TP.Controls.Add(Me.Ende_MB)
        Me.Einsatz_TP.Controls.Add(Me.TabControl1)
        Me.Einsatz_TP.Controls.Add(Me.Alarmstichwort_LBL)
        Me.Einsatz_TP.Controls.Add(Me.Bemerkungen_RTB)
        Me.Einsatz_TP.Controls.Add(Me.Alarmstichwort_CB)
        Me.Einsatz_TP.Controls.Add(Me.Straße_TXT)
        Me.Einsatz_TP.Controls.Add(Me.StraßeLBL)
        Me.Einsatz_TP.Controls.Add(Me.Disponent_LBL)
        Me.Einsatz_TP.Controls.Add(Me.Sondersignal_CB)
        Me.Einsatz_TP.Controls.Add(Me.SondersiganLB)
        Me.Einsatz_TP.Controls.Add(Me.TableLayoutPanel1)
        Me.Einsatz_TP.Location = New System.Drawing.Point(4, 25)
        Me.Einsatz_TP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einsatz_TP.Name = "Einsatz_TP"
        Me.Einsatz_TP.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einsatz_TP.Size = New System.Drawing.Size(1076, 860)
        Me.Einsatz_TP.TabIndex = 0
        Me.Einsatz_TP.Text = "Einsatzansicht"
        '
        'AlarmDaten_GB
        '
        Me.AlarmDaten_GB.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AlarmDaten_GB.Controls.Add(Me.Alarmmeldung_lbl)
        Me.AlarmDaten_GB.Controls.Add(Me.Label27)
        Me.AlarmDaten_GB.Controls.Add(Me.Straße_alarm_lbl)
        Me.AlarmDaten_GB.Controls.Add(Me.Ort_Alarm_LBL)
        Me.AlarmDaten_GB.Controls.Add(Me.Label17)
        Me.AlarmDaten_GB.Controls.Add(Me.Label18)
        Me.AlarmDaten_GB.Location = New System.Drawing.Point(611, 405)
        Me.AlarmDaten_GB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.AlarmDaten_GB.Name = "AlarmDaten_GB"
        Me.AlarmDaten_GB.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.AlarmDaten_GB.Size = New System.Drawing.Size(441, 127)
        Me.AlarmDaten_GB.TabIndex = 170
        Me.AlarmDaten_GB.TabStop = False
        Me.AlarmDaten_GB.Text = "Daten aus Alarm"
        Me.AlarmDaten_GB.Visible = False
        '
        'Alarmmeldung_lbl
        '
        Me.Alarmmeldung_lbl.AutoSize = True
        Me.Alarmmeldung_lbl.Location = New System.Drawing.Point(112, 68)
        Me.Alarmmeldung_lbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Alarmmeldung_lbl.Name = "Alarmmeldung_lbl"
        Me.Alarmmeldung_lbl.Size = New System.Drawing.Size(11, 16)
        Me.Alarmmeldung_lbl.TabIndex = 170
        Me.Alarmmeldung_lbl.Text = "-"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(7, 68)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(94, 16)
        Me.Label27.TabIndex = 169
        Me.Label27.Text = "Alarmmeldung"
        '
        'Straße_alarm_lbl
        '
        Me.Straße_alarm_lbl.AutoSize = True
        Me.Straße_alarm_lbl.Location = New System.Drawing.Point(64, 41)
        Me.Straße_alarm_lbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Straße_alarm_lbl.Name = "Straße_alarm_lbl"
        Me.Straße_alarm_lbl.Size = New System.Drawing.Size(11, 16)
        Me.Straße_alarm_lbl.TabIndex = 168
        Me.Straße_alarm_lbl.Text = "-"
        '
        'Ort_Alarm_LBL
        '
        Me.Ort_Alarm_LBL.AutoSize = True
        Me.Ort_Alarm_LBL.Location = New System.Drawing.Point(44, 20)
        Me.Ort_Alarm_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Ort_Alarm_LBL.Name = "Ort_Alarm_LBL"
        Me.Ort_Alarm_LBL.Size = New System.Drawing.Size(11, 16)
        Me.Ort_Alarm_LBL.TabIndex = 167
        Me.Ort_Alarm_LBL.Text = "-"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(5, 41)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 16)
        Me.Label17.TabIndex = 166
        Me.Label17.Text = "Straße"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 20)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 16)
        Me.Label18.TabIndex = 165
        Me.Label18.Text = "Ort"
        '
        'Erstellt_von_TXT
        '
        Me.Erstellt_von_TXT.AutoSize = True
        Me.Erstellt_von_TXT.Location = New System.Drawing.Point(124, 382)
        Me.Erstellt_von_TXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Erstellt_von_TXT.Name = "Erstellt_von_TXT"
        Me.Erstellt_von_TXT.Size = New System.Drawing.Size(11, 16)
        Me.Erstellt_von_TXT.TabIndex = 165
        Me.Erstellt_von_TXT.Text = "-"
        '
        'Dispo_cb
        '
        Me.Dispo_cb.AutoSize = True
        Me.Dispo_cb.Location = New System.Drawing.Point(124, 350)
        Me.Dispo_cb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Dispo_cb.Name = "Dispo_cb"
        Me.Dispo_cb.Size = New System.Drawing.Size(11, 16)
        Me.Dispo_cb.TabIndex = 164
        Me.Dispo_cb.Text = "-"
        '
        'Einsatzart_CB
        '
        Me.Einsatzart_CB.BackColor = System.Drawing.Color.White
        Me.Einsatzart_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Einsatzart_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Einsatzart_CB.FormattingEnabled = True
        Me.Einsatzart_CB.Items.AddRange(New Object() {"Behandlungsplatz", "Bereitstellungsraum", "Betreuungsstelle", "Einsatz", "Transportauftrag", "Sucheinsatz"})
        Me.Einsatzart_CB.Location = New System.Drawing.Point(128, 133)
        Me.Einsatzart_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einsatzart_CB.Name = "Einsatzart_CB"
        Me.Einsatzart_CB.Size = New System.Drawing.Size(379, 24)
        Me.Einsatzart_CB.TabIndex = 161
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Location = New System.Drawing.Point(20, 137)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 16)
        Me.Label12.TabIndex = 162
        Me.Label12.Text = "Einsatz Art"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Transportziel_GB, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Personendaten_GB, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Sucheinsatz_GB, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.optional_GB, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Koordinaten_GB, 0, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(616, 7)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(449, 479)
        Me.TableLayoutPanel1.TabIndex = 166
        '
        'Personendaten_GB
        '
        Me.Personendaten_GB.Controls.Add(Me.Pat_Löschen_BTN)
        Me.Personendaten_GB.Controls.Add(Me.Pat_Nr_CB)
        Me.Personendaten_GB.Controls.Add(Me.Label25)
        Me.Personendaten_GB.Controls.Add(Me.Patienten_DGV)
        Me.Personendaten_GB.Location = New System.Drawing.Point(4, 139)
        Me.Personendaten_GB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Personendaten_GB.Name = "Personendaten_GB"
        Me.Personendaten_GB.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Personendaten_GB.Size = New System.Drawing.Size(441, 138)
        Me.Personendaten_GB.TabIndex = 170
        Me.Personendaten_GB.TabStop = False
        Me.Personendaten_GB.Text = "Patienten"
        '
        'Pat_Löschen_BTN
        '
        Me.Pat_Löschen_BTN.Enabled = False
        Me.Pat_Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pat_Löschen_BTN.Image = CType(resources.GetObject("Pat_Löschen_BTN.Image"), System.Drawing.Image)
        Me.Pat_Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Pat_Löschen_BTN.Location = New System.Drawing.Point(325, 102)
        Me.Pat_Löschen_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Pat_Löschen_BTN.Name = "Pat_Löschen_BTN"
        Me.Pat_Löschen_BTN.Size = New System.Drawing.Size(108, 28)
        Me.Pat_Löschen_BTN.TabIndex = 134
        Me.Pat_Löschen_BTN.TabStop = False
        Me.Pat_Löschen_BTN.Text = "Löschen"
        Me.Pat_Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pat_Löschen_BTN.UseVisualStyleBackColor = True
        '
        'Pat_Nr_CB
        '
        Me.Pat_Nr_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Pat_Nr_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Pat_Nr_CB.FormattingEnabled = True
        Me.Pat_Nr_CB.Location = New System.Drawing.Point(143, 105)
        Me.Pat_Nr_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Pat_Nr_CB.Name = "Pat_Nr_CB"
        Me.Pat_Nr_CB.Size = New System.Drawing.Size(173, 24)
        Me.Pat_Nr_CB.Sorted = True
        Me.Pat_Nr_CB.TabIndex = 131
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(8, 108)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(118, 16)
        Me.Label25.TabIndex = 132
        Me.Label25.Text = "Patienten-Nummer"
        '
        'Patienten_DGV
        '
        Me.Patienten_DGV.AllowUserToAddRows = False
        Me.Patienten_DGV.AllowUserToDeleteRows = False
        Me.Patienten_DGV.AllowUserToResizeColumns = False
        Me.Patienten_DGV.AllowUserToResizeRows = False
        Me.Patienten_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Patienten_DGV.BackgroundColor = System.Drawing.Color.White
        Me.Patienten_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Patienten_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.Sichtung_col})
        Me.Patienten_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Patienten_DGV.Location = New System.Drawing.Point(12, 20)
        Me.Patienten_DGV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Patienten_DGV.Name = "Patienten_DGV"
        Me.Patienten_DGV.RowHeadersVisible = False
        Me.Patienten_DGV.RowHeadersWidth = 51
        Me.Patienten_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Patienten_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Patienten_DGV.Size = New System.Drawing.Size(421, 75)
        Me.Patienten_DGV.TabIndex = 130
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn20.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Visible = False
        Me.DataGridViewTextBoxColumn20.Width = 6
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn21.HeaderText = "NR"
        Me.DataGridViewTextBoxColumn21.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn22.HeaderText = "Nachname"
        Me.DataGridViewTextBoxColumn22.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn23.HeaderText = "Vorname"
        Me.DataGridViewTextBoxColumn23.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        '
        'Sichtung_col
        '
        Me.Sichtung_col.HeaderText = "Sichtung"
        Me.Sichtung_col.MinimumWidth = 6
        Me.Sichtung_col.Name = "Sichtung_col"
        Me.Sichtung_col.ReadOnly = True
        Me.Sichtung_col.Visible = False
        Me.Sichtung_col.Width = 125
        '
        'Sucheinsatz_GB
        '
        Me.Sucheinsatz_GB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sucheinsatz_GB.Controls.Add(Me.Sucheinsatz_Anzahlvermisste_TXT)
        Me.Sucheinsatz_GB.Controls.Add(Me.Label24)
        Me.Sucheinsatz_GB.Controls.Add(Me.Sucheinsatz_Medis_RTB)
        Me.Sucheinsatz_GB.Controls.Add(Me.Label23)
        Me.Sucheinsatz_GB.Controls.Add(Me.Sucheinsatz_Alter_TXT)
        Me.Sucheinsatz_GB.Controls.Add(Me.Label22)
        Me.Sucheinsatz_GB.Controls.Add(Me.Sucheinsatz_Suchgrund_CB)
        Me.Sucheinsatz_GB.Controls.Add(Me.Label21)
        Me.Sucheinsatz_GB.Controls.Add(Me.Sucheinsatz_Name_TXT)
        Me.Sucheinsatz_GB.Controls.Add(Me.Label20)
        Me.Sucheinsatz_GB.Controls.Add(Me.Label19)
        Me.Sucheinsatz_GB.Controls.Add(Me.Sucheinsatz_geschlecht_CB)
        Me.Sucheinsatz_GB.Location = New System.Drawing.Point(4, 285)
        Me.Sucheinsatz_GB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Sucheinsatz_GB.Name = "Sucheinsatz_GB"
        Me.Sucheinsatz_GB.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Sucheinsatz_GB.Size = New System.Drawing.Size(441, 187)
        Me.Sucheinsatz_GB.TabIndex = 0
        Me.Sucheinsatz_GB.TabStop = False
        Me.Sucheinsatz_GB.Text = "Sucheinsatz"
        '
        'Sucheinsatz_Anzahlvermisste_TXT
        '
        Me.Sucheinsatz_Anzahlvermisste_TXT.Location = New System.Drawing.Point(375, 20)
        Me.Sucheinsatz_Anzahlvermisste_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Sucheinsatz_Anzahlvermisste_TXT.MaxLength = 3
        Me.Sucheinsatz_Anzahlvermisste_TXT.Name = "Sucheinsatz_Anzahlvermisste_TXT"
        Me.Sucheinsatz_Anzahlvermisste_TXT.Size = New System.Drawing.Size(57, 22)
        Me.Sucheinsatz_Anzahlvermisste_TXT.TabIndex = 26
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(307, 23)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 16)
        Me.Label24.TabIndex = 25
        Me.Label24.Text = "VP Anz."
        '
        'Sucheinsatz_Medis_RTB
        '
        Me.Sucheinsatz_Medis_RTB.Location = New System.Drawing.Point(96, 114)
        Me.Sucheinsatz_Medis_RTB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Sucheinsatz_Medis_RTB.Name = "Sucheinsatz_Medis_RTB"
        Me.Sucheinsatz_Medis_RTB.Size = New System.Drawing.Size(336, 64)
        Me.Sucheinsatz_Medis_RTB.TabIndex = 22
        Me.Sucheinsatz_Medis_RTB.Text = ""
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 112)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 16)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "Medis / VE"
        '
        'Sucheinsatz_Alter_TXT
        '
        Me.Sucheinsatz_Alter_TXT.Location = New System.Drawing.Point(375, 52)
        Me.Sucheinsatz_Alter_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Sucheinsatz_Alter_TXT.MaxLength = 3
        Me.Sucheinsatz_Alter_TXT.Name = "Sucheinsatz_Alter_TXT"
        Me.Sucheinsatz_Alter_TXT.Size = New System.Drawing.Size(57, 22)
        Me.Sucheinsatz_Alter_TXT.TabIndex = 20
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(11, 85)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 16)
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "Suchgrund"
        '
        'Sucheinsatz_Suchgrund_CB
        '
        Me.Sucheinsatz_Suchgrund_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Sucheinsatz_Suchgrund_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Sucheinsatz_Suchgrund_CB.FormattingEnabled = True
        Me.Sucheinsatz_Suchgrund_CB.Items.AddRange(New Object() {"Abgängig aus Seniorenheim ", "Lawienenabgang", "Suizidandrohung", "Vermisster Wanderer", "Vermisstest Kind"})
        Me.Sucheinsatz_Suchgrund_CB.Location = New System.Drawing.Point(96, 81)
        Me.Sucheinsatz_Suchgrund_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Sucheinsatz_Suchgrund_CB.Name = "Sucheinsatz_Suchgrund_CB"
        Me.Sucheinsatz_Suchgrund_CB.Size = New System.Drawing.Size(336, 24)
        Me.Sucheinsatz_Suchgrund_CB.Sorted = True
        Me.Sucheinsatz_Suchgrund_CB.TabIndex = 21
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 28)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 16)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "Name"
        '
        'Sucheinsatz_Name_TXT
        '
        Me.Sucheinsatz_Name_TXT.Location = New System.Drawing.Point(97, 20)
        Me.Sucheinsatz_Name_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Sucheinsatz_Name_TXT.Name = "Sucheinsatz_Name_TXT"
        Me.Sucheinsatz_Name_TXT.Size = New System.Drawing.Size(200, 22)
        Me.Sucheinsatz_Name_TXT.TabIndex = 18
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(307, 55)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 16)
        Me.Label20.TabIndex = 17
        Me.Label20.Text = "Alter"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 54)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 16)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "Geschlecht"
        '
        'Sucheinsatz_geschlecht_CB
        '
        Me.Sucheinsatz_geschlecht_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Sucheinsatz_geschlecht_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Sucheinsatz_geschlecht_CB.FormattingEnabled = True
        Me.Sucheinsatz_geschlecht_CB.Items.AddRange(New Object() {"männlich", "weiblich"})
        Me.Sucheinsatz_geschlecht_CB.Location = New System.Drawing.Point(97, 50)
        Me.Sucheinsatz_geschlecht_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Sucheinsatz_geschlecht_CB.Name = "Sucheinsatz_geschlecht_CB"
        Me.Sucheinsatz_geschlecht_CB.Size = New System.Drawing.Size(200, 24)
        Me.Sucheinsatz_geschlecht_CB.Sorted = True
        Me.Sucheinsatz_geschlecht_CB.TabIndex = 19
        '
        'Schadenskonto_TP
        '
        Me.Schadenskonto_TP.BackColor = System.Drawing.SystemColors.Control
        Me.Schadenskonto_TP.Controls.Add(Me.GB_Einheiten)
        Me.Schadenskonto_TP.Controls.Add(Me.GB_Schäden)
        Me.Schadenskonto_TP.Controls.Add(Me.GB_Allgemein)
        Me.Schadenskonto_TP.Location = New System.Drawing.Point(4, 25)
        Me.Schadenskonto_TP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Schadenskonto_TP.Name = "Schadenskonto_TP"
        Me.Schadenskonto_TP.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Schadenskonto_TP.Size = New System.Drawing.Size(1076, 860)
        Me.Schadenskonto_TP.TabIndex = 1
        Me.Schadenskonto_TP.Text = "Schadenskonto"
        '
        'GB_Einheiten
        '
        Me.GB_Einheiten.Controls.Add(Me.Einheiten_LV)
        Me.GB_Einheiten.Dock = System.Windows.Forms.DockStyle.Right
        Me.GB_Einheiten.Location = New System.Drawing.Point(611, 127)
        Me.GB_Einheiten.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GB_Einheiten.Name = "GB_Einheiten"
        Me.GB_Einheiten.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GB_Einheiten.Size = New System.Drawing.Size(461, 729)
        Me.GB_Einheiten.TabIndex = 5
        Me.GB_Einheiten.TabStop = False
        Me.GB_Einheiten.Text = "Einheiten"
        '
        'Einheiten_LV
        '
        Me.Einheiten_LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Einheiten_LV.HideSelection = False
        Me.Einheiten_LV.LabelWrap = False
        Me.Einheiten_LV.LargeImageList = Me.ListEinheiten
        Me.Einheiten_LV.Location = New System.Drawing.Point(4, 19)
        Me.Einheiten_LV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einheiten_LV.MultiSelect = False
        Me.Einheiten_LV.Name = "Einheiten_LV"
        Me.Einheiten_LV.Size = New System.Drawing.Size(453, 706)
        Me.Einheiten_LV.TabIndex = 0
        Me.Einheiten_LV.TabStop = False
        Me.Einheiten_LV.UseCompatibleStateImageBehavior = False
        Me.Einheiten_LV.View = System.Windows.Forms.View.Tile
        '
        'ListEinheiten
        '
        Me.ListEinheiten.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ListEinheiten.ImageSize = New System.Drawing.Size(32, 32)
        Me.ListEinheiten.TransparentColor = System.Drawing.Color.Transparent
        '
        'GB_Schäden
        '
        Me.GB_Schäden.Controls.Add(Me.Schäden_hinzufügen_PNL)
        Me.GB_Schäden.Controls.Add(Me.Schäden_LV)
        Me.GB_Schäden.Dock = System.Windows.Forms.DockStyle.Left
        Me.GB_Schäden.Location = New System.Drawing.Point(4, 127)
        Me.GB_Schäden.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GB_Schäden.Name = "GB_Schäden"
        Me.GB_Schäden.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GB_Schäden.Size = New System.Drawing.Size(597, 729)
        Me.GB_Schäden.TabIndex = 4
        Me.GB_Schäden.TabStop = False
        Me.GB_Schäden.Text = "Schäden"
        '
        'Schäden_hinzufügen_PNL
        '
        Me.Schäden_hinzufügen_PNL.Controls.Add(Me.Schaden_Löschen_BTN)
        Me.Schäden_hinzufügen_PNL.Controls.Add(Me.Schäden_Filter_CB)
        Me.Schäden_hinzufügen_PNL.Controls.Add(Me.Schaden_eintragen_BTN)
        Me.Schäden_hinzufügen_PNL.Controls.Add(Me.Vorlage_Schäden_LV)
        Me.Schäden_hinzufügen_PNL.Controls.Add(Me.Label11)
        Me.Schäden_hinzufügen_PNL.Controls.Add(Me.Schaden_Name_TXT)
        Me.Schäden_hinzufügen_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Schäden_hinzufügen_PNL.Location = New System.Drawing.Point(4, 601)
        Me.Schäden_hinzufügen_PNL.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Schäden_hinzufügen_PNL.Name = "Schäden_hinzufügen_PNL"
        Me.Schäden_hinzufügen_PNL.Size = New System.Drawing.Size(589, 124)
        Me.Schäden_hinzufügen_PNL.TabIndex = 162
        '
        'Schaden_Löschen_BTN
        '
        Me.Schaden_Löschen_BTN.Enabled = False
        Me.Schaden_Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Schaden_Löschen_BTN.Image = CType(resources.GetObject("Schaden_Löschen_BTN.Image"), System.Drawing.Image)
        Me.Schaden_Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Schaden_Löschen_BTN.Location = New System.Drawing.Point(429, 92)
        Me.Schaden_Löschen_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Schaden_Löschen_BTN.Name = "Schaden_Löschen_BTN"
        Me.Schaden_Löschen_BTN.Size = New System.Drawing.Size(156, 28)
        Me.Schaden_Löschen_BTN.TabIndex = 46
        Me.Schaden_Löschen_BTN.TabStop = False
        Me.Schaden_Löschen_BTN.Text = "Schaden löschen"
        Me.Schaden_Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Schaden_Löschen_BTN.UseVisualStyleBackColor = True
        '
        'Schäden_Filter_CB
        '
        Me.Schäden_Filter_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Schäden_Filter_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Schäden_Filter_CB.FormattingEnabled = True
        Me.Schäden_Filter_CB.Location = New System.Drawing.Point(4, 96)
        Me.Schäden_Filter_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Schäden_Filter_CB.Name = "Schäden_Filter_CB"
        Me.Schäden_Filter_CB.Size = New System.Drawing.Size(304, 24)
        Me.Schäden_Filter_CB.TabIndex = 33
        Me.Schäden_Filter_CB.TabStop = False
        '
        'Schaden_eintragen_BTN
        '
        Me.Schaden_eintragen_BTN.Location = New System.Drawing.Point(332, 49)
        Me.Schaden_eintragen_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Schaden_eintragen_BTN.Name = "Schaden_eintragen_BTN"
        Me.Schaden_eintragen_BTN.Size = New System.Drawing.Size(223, 28)
        Me.Schaden_eintragen_BTN.TabIndex = 9
        Me.Schaden_eintragen_BTN.Text = "Schaden eintragen"
        Me.Schaden_eintragen_BTN.UseVisualStyleBackColor = True
        '
        'Vorlage_Schäden_LV
        '
        Me.Vorlage_Schäden_LV.HideSelection = False
        Me.Vorlage_Schäden_LV.LargeImageList = Me.List_Vorlage_schäden
        Me.Vorlage_Schäden_LV.Location = New System.Drawing.Point(0, 4)
        Me.Vorlage_Schäden_LV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Vorlage_Schäden_LV.MultiSelect = False
        Me.Vorlage_Schäden_LV.Name = "Vorlage_Schäden_LV"
        Me.Vorlage_Schäden_LV.Size = New System.Drawing.Size(308, 91)
        Me.Vorlage_Schäden_LV.TabIndex = 8
        Me.Vorlage_Schäden_LV.TabStop = False
        Me.Vorlage_Schäden_LV.UseCompatibleStateImageBehavior = False
        Me.Vorlage_Schäden_LV.View = System.Windows.Forms.View.Tile
        '
        'List_Vorlage_schäden
        '
        Me.List_Vorlage_schäden.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.List_Vorlage_schäden.ImageSize = New System.Drawing.Size(32, 32)
        Me.List_Vorlage_schäden.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(403, 4)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 16)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Info Text"
        '
        'Schaden_Name_TXT
        '
        Me.Schaden_Name_TXT.Location = New System.Drawing.Point(313, 21)
        Me.Schaden_Name_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Schaden_Name_TXT.Name = "Schaden_Name_TXT"
        Me.Schaden_Name_TXT.Size = New System.Drawing.Size(271, 22)
        Me.Schaden_Name_TXT.TabIndex = 0
        '
        'Schäden_LV
        '
        Me.Schäden_LV.Dock = System.Windows.Forms.DockStyle.Top
        Me.Schäden_LV.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Schäden_LV.GridLines = True
        Me.Schäden_LV.HideSelection = False
        Me.Schäden_LV.LargeImageList = Me.List_Vorlage_schäden
        Me.Schäden_LV.Location = New System.Drawing.Point(4, 19)
        Me.Schäden_LV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Schäden_LV.Name = "Schäden_LV"
        Me.Schäden_LV.Size = New System.Drawing.Size(589, 498)
        Me.Schäden_LV.TabIndex = 0
        Me.Schäden_LV.TabStop = False
        Me.Schäden_LV.TileSize = New System.Drawing.Size(400, 40)
        Me.Schäden_LV.UseCompatibleStateImageBehavior = False
        Me.Schäden_LV.View = System.Windows.Forms.View.Tile
        '
        'GB_Allgemein
        '
        Me.GB_Allgemein.Controls.Add(Me.Aufgabe_LBL)
        Me.GB_Allgemein.Controls.Add(Me.Label13)
        Me.GB_Allgemein.Controls.Add(Me.Kommunikation_TXT)
        Me.GB_Allgemein.Controls.Add(Me.EL_TXT)
        Me.GB_Allgemein.Controls.Add(Me.Schadenstelle_TXT)
        Me.GB_Allgemein.Controls.Add(Me.Kommunikation_LBL)
        Me.GB_Allgemein.Controls.Add(Me.EL_LBL)
        Me.GB_Allgemein.Controls.Add(Me.Schadensstelle_LBL)
        Me.GB_Allgemein.Controls.Add(Me.S_NR_LBL)
        Me.GB_Allgemein.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB_Allgemein.Location = New System.Drawing.Point(4, 4)
        Me.GB_Allgemein.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GB_Allgemein.Name = "GB_Allgemein"
        Me.GB_Allgemein.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GB_Allgemein.Size = New System.Drawing.Size(1068, 123)
        Me.GB_Allgemein.TabIndex = 3
        Me.GB_Allgemein.TabStop = False
        Me.GB_Allgemein.Text = "Allgemein"
        '
        'Aufgabe_LBL
        '
        Me.Aufgabe_LBL.AutoSize = True
        Me.Aufgabe_LBL.Location = New System.Drawing.Point(252, 49)
        Me.Aufgabe_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Aufgabe_LBL.Name = "Aufgabe_LBL"
        Me.Aufgabe_LBL.Size = New System.Drawing.Size(11, 16)
        Me.Aufgabe_LBL.TabIndex = 8
        Me.Aufgabe_LBL.Text = "-"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(139, 49)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 16)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Aufgabe"
        '
        'Kommunikation_TXT
        '
        Me.Kommunikation_TXT.AutoSize = True
        Me.Kommunikation_TXT.Location = New System.Drawing.Point(252, 102)
        Me.Kommunikation_TXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Kommunikation_TXT.Name = "Kommunikation_TXT"
        Me.Kommunikation_TXT.Size = New System.Drawing.Size(11, 16)
        Me.Kommunikation_TXT.TabIndex = 6
        Me.Kommunikation_TXT.Text = "-"
        Me.Kommunikation_TXT.Visible = False
        '
        'EL_TXT
        '
        Me.EL_TXT.AutoSize = True
        Me.EL_TXT.Location = New System.Drawing.Point(252, 75)
        Me.EL_TXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EL_TXT.Name = "EL_TXT"
        Me.EL_TXT.Size = New System.Drawing.Size(11, 16)
        Me.EL_TXT.TabIndex = 5
        Me.EL_TXT.Text = "-"
        '
        'Schadenstelle_TXT
        '
        Me.Schadenstelle_TXT.AutoSize = True
        Me.Schadenstelle_TXT.Location = New System.Drawing.Point(252, 25)
        Me.Schadenstelle_TXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Schadenstelle_TXT.Name = "Schadenstelle_TXT"
        Me.Schadenstelle_TXT.Size = New System.Drawing.Size(11, 16)
        Me.Schadenstelle_TXT.TabIndex = 4
        Me.Schadenstelle_TXT.Text = "-"
        '
        'Kommunikation_LBL
        '
        Me.Kommunikation_LBL.AutoSize = True
        Me.Kommunikation_LBL.Location = New System.Drawing.Point(139, 102)
        Me.Kommunikation_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Kommunikation_LBL.Name = "Kommunikation_LBL"
        Me.Kommunikation_LBL.Size = New System.Drawing.Size(98, 16)
        Me.Kommunikation_LBL.TabIndex = 3
        Me.Kommunikation_LBL.Text = "Kommunikation"
        Me.Kommunikation_LBL.Visible = False
        '
        'EL_LBL
        '
        Me.EL_LBL.AutoSize = True
        Me.EL_LBL.Location = New System.Drawing.Point(139, 75)
        Me.EL_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EL_LBL.Name = "EL_LBL"
        Me.EL_LBL.Size = New System.Drawing.Size(79, 16)
        Me.EL_LBL.TabIndex = 2
        Me.EL_LBL.Text = "Einsatzleiter"
        '
        'Schadensstelle_LBL
        '
        Me.Schadensstelle_LBL.AutoSize = True
        Me.Schadensstelle_LBL.Location = New System.Drawing.Point(139, 25)
        Me.Schadensstelle_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Schadensstelle_LBL.Name = "Schadensstelle_LBL"
        Me.Schadensstelle_LBL.Size = New System.Drawing.Size(100, 16)
        Me.Schadensstelle_LBL.TabIndex = 1
        Me.Schadensstelle_LBL.Text = "Schadensstelle"
        '
        'S_NR_LBL
        '
        Me.S_NR_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S_NR_LBL.Image = My.Resources.Resources.kreis
        Me.S_NR_LBL.Location = New System.Drawing.Point(8, 20)
        Me.S_NR_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.S_NR_LBL.Name = "S_NR_LBL"
        Me.S_NR_LBL.Size = New System.Drawing.Size(107, 98)
        Me.S_NR_LBL.TabIndex = 0
        Me.S_NR_LBL.Text = "99"
        Me.S_NR_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListSchäden
        '
        Me.ListSchäden.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ListSchäden.ImageSize = New System.Drawing.Size(32, 32)
        Me.ListSchäden.TransparentColor = System.Drawing.Color.Transparent
        '
        'Wecker_BTN
        '
        Me.Wecker_BTN.BackColor = System.Drawing.Color.DodgerBlue
        Me.Wecker_BTN.Location = New System.Drawing.Point(1092, 393)
        Me.Wecker_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Wecker_BTN.Name = "Wecker_BTN"
        Me.Wecker_BTN.Size = New System.Drawing.Size(139, 49)
        Me.Wecker_BTN.TabIndex = 362
        Me.Wecker_BTN.TabStop = False
        Me.Wecker_BTN.Text = "Wecker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eintragen"
        Me.Wecker_BTN.UseVisualStyleBackColor = False
        '
        'Einsatzdrucken_BTN
        '
        Me.Einsatzdrucken_BTN.BackgroundImage = My.Resources.Resources.drucker
        Me.Einsatzdrucken_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Einsatzdrucken_BTN.Location = New System.Drawing.Point(1092, 247)
        Me.Einsatzdrucken_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einsatzdrucken_BTN.Name = "Einsatzdrucken_BTN"
        Me.Einsatzdrucken_BTN.Size = New System.Drawing.Size(139, 85)
        Me.Einsatzdrucken_BTN.TabIndex = 101
        Me.Einsatzdrucken_BTN.TabStop = False
        Me.Einsatzdrucken_BTN.UseVisualStyleBackColor = True
        '
        'Karte_BTN
        '
        Me.Karte_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Karte_BTN.ForeColor = System.Drawing.Color.Red
        Me.Karte_BTN.Image = My.Resources.Resources.lagekarte_anzeigen
        Me.Karte_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Karte_BTN.Location = New System.Drawing.Point(1092, 160)
        Me.Karte_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Karte_BTN.Name = "Karte_BTN"
        Me.Karte_BTN.Size = New System.Drawing.Size(139, 80)
        Me.Karte_BTN.TabIndex = 150
        Me.Karte_BTN.Text = ">"
        Me.Karte_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Karte_BTN.UseVisualStyleBackColor = True
        '
        'Abschluss_bericht_BTN
        '
        Me.Abschluss_bericht_BTN.Location = New System.Drawing.Point(1092, 449)
        Me.Abschluss_bericht_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Abschluss_bericht_BTN.Name = "Abschluss_bericht_BTN"
        Me.Abschluss_bericht_BTN.Size = New System.Drawing.Size(139, 49)
        Me.Abschluss_bericht_BTN.TabIndex = 363
        Me.Abschluss_bericht_BTN.Text = "Abschluss" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bericht"
        Me.Abschluss_bericht_BTN.UseVisualStyleBackColor = True
        Me.Abschluss_bericht_BTN.Visible = False
        '
        'Lagemeldungen_Drucken_BTN
        '
        Me.Lagemeldungen_Drucken_BTN.Location = New System.Drawing.Point(1092, 340)
        Me.Lagemeldungen_Drucken_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Lagemeldungen_Drucken_BTN.Name = "Lagemeldungen_Drucken_BTN"
        Me.Lagemeldungen_Drucken_BTN.Size = New System.Drawing.Size(139, 46)
        Me.Lagemeldungen_Drucken_BTN.TabIndex = 364
        Me.Lagemeldungen_Drucken_BTN.TabStop = False
        Me.Lagemeldungen_Drucken_BTN.Text = "Lagemeldungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " drucken"
        Me.Lagemeldungen_Drucken_BTN.UseVisualStyleBackColor = True
        '
        'SaveAndAlarmButton
        '
        Me.SaveAndAlarmButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SaveAndAlarmButton.Location = New System.Drawing.Point(1092, 62)
        Me.SaveAndAlarmButton.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SaveAndAlarmButton.Name = "SaveAndAlarmButton"
        Me.SaveAndAlarmButton.Size = New System.Drawing.Size(139, 53)
        Me.SaveAndAlarmButton.TabIndex = 365
        Me.SaveAndAlarmButton.TabStop = False
        Me.SaveAndAlarmButton.Text = "Übernehmen und Alarmieren"
        Me.SaveAndAlarmButton.UseVisualStyleBackColor = True
        '
        'Koordinaten_ermitteln_CB
        '
        Me.Koordinaten_ermitteln_CB.AutoSize = True
        Me.Koordinaten_ermitteln_CB.Checked = True
        Me.Koordinaten_ermitteln_CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Koordinaten_ermitteln_CB.Location = New System.Drawing.Point(1092, 569)
        Me.Koordinaten_ermitteln_CB.Name = "Koordinaten_ermitteln_CB"
        Me.Koordinaten_ermitteln_CB.Size = New System.Drawing.Size(133, 36)
        Me.Koordinaten_ermitteln_CB.TabIndex = 366
        Me.Koordinaten_ermitteln_CB.Text = "Koordinaten aus " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Adresse ermitteln"
        Me.Koordinaten_ermitteln_CB.UseVisualStyleBackColor = True
        '
        'Einsatzbearbeitung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1247, 889)
        Me.Controls.Add(Me.Koordinaten_ermitteln_CB)
        Me.Controls.Add(Me.SaveAndAlarmButton)
        Me.Controls.Add(Me.Lagemeldungen_Drucken_BTN)
        Me.Controls.Add(Me.Abschluss_bericht_BTN)
        Me.Controls.Add(Me.Wecker_BTN)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.Einsatzdrucken_BTN)
        Me.Controls.Add(Me.Karte_BTN)
        Me.Controls.Add(Me.abbrechen_BTN)
        Me.Controls.Add(Me.BTNübernehmen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einsatzbearbeitung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einsatzbearbeitung"
        Me.TabControl1.ResumeLayout(False)
        Me.Fahrzeuge_TP.ResumeLayout(False)
        Me.Fahrzeuge_TP.PerformLayout()
        CType(Me.Fahrzeuge_zugeteilt_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fahrzeugliste_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bereitschaften_TP.ResumeLayout(False)
        Me.Bereitschaften_TP.PerformLayout()
        CType(Me.Zugeteilt_Bereitschaft_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fahrzeugliste_Bereitschaft_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AlleFZ_TP.ResumeLayout(False)
        CType(Me.Alle_FZ_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.optional_GB.ResumeLayout(False)
        Me.optional_GB.PerformLayout()
        Me.Transportziel_GB.ResumeLayout(False)
        Me.Transportziel_GB.PerformLayout()
        Me.Koordinaten_GB.ResumeLayout(False)
        Me.Koordinaten_GB.PerformLayout()
        Me.Koordinate_CMS.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.Einsatz_TP.ResumeLayout(False)
        Me.Einsatz_TP.PerformLayout()
        Me.AlarmDaten_GB.ResumeLayout(False)
        Me.AlarmDaten_GB.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Personendaten_GB.ResumeLayout(False)
        Me.Personendaten_GB.PerformLayout()
        CType(Me.Patienten_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Sucheinsatz_GB.ResumeLayout(False)
        Me.Sucheinsatz_GB.PerformLayout()
        Me.Schadenskonto_TP.ResumeLayout(False)
        Me.GB_Einheiten.ResumeLayout(False)
        Me.GB_Schäden.ResumeLayout(False)
        Me.Schäden_hinzufügen_PNL.ResumeLayout(False)
        Me.Schäden_hinzufügen_PNL.PerformLayout()
        Me.GB_Allgemein.ResumeLayout(False)
        Me.GB_Allgemein.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
