Partial Class Hundeübersicht
    Inherits System.Windows.Forms.UserControl

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Bereitstellung", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Richtung Suchgebiet", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Suche läuft", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Suche abgeschlossen", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup5 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Rückmarsch Suchgebiet", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup6 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Ende", System.Windows.Forms.HorizontalAlignment.Left)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hundeübersicht))
        Me.Hundeübersicht_LV = New System.Windows.Forms.ListView()
        Me.Richtung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Team = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Beginn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Suchzone = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Hunde_Strip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TruppdatenAlsVorlageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Felder_leeren_BTN = New System.Windows.Forms.Button()
        Me.Neu_BTN = New System.Windows.Forms.Button()
        Me.speichern_BTN = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Hundelistedrucken_BTN = New System.Windows.Forms.Button()
        Me.Hundeübersicht_druck_DGV = New System.Windows.Forms.DataGridView()
        Me.Teamname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hund = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Beginn_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.zum_Suchgebiet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.läuft = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Suche_Ende = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rückmarsch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ende = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Trupp_im_Einsatz_LBL = New System.Windows.Forms.Label()
        Me.Timer_LBL = New System.Windows.Forms.Label()
        Me.Kommunikation_GB = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Kanal_TXt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Funkruflabel = New System.Windows.Forms.Label()
        Me.Einsatzstatus_GB = New System.Windows.Forms.GroupBox()
        Me.Einsatzstatus_CB = New System.Windows.Forms.ComboBox()
        Me.Bemerkung_RTB = New System.Windows.Forms.RichTextBox()
        Me.einsatz_GB = New System.Windows.Forms.GroupBox()
        Me.suche_abeschlossen_LB = New System.Windows.Forms.Label()
        Me.Sucheabgeschlossen_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Rückmarsch_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Rückmarsch_Suchgebiet_LBL = New System.Windows.Forms.Label()
        Me.Richtung_suchgebiet_LBL = New System.Windows.Forms.Label()
        Me.Läuft_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Richtung_Suchgebiet_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Läuft_LB = New System.Windows.Forms.Label()
        Me.Ende_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.beginn_txt = New System.Windows.Forms.MaskedTextBox()
        Me.Einsatz_CB = New System.Windows.Forms.ComboBox()
        Me.Ende_LBL = New System.Windows.Forms.Label()
        Me.Einsatz_LBL = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Hund_zeigt_an_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Drucken_BTN = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.sonstiger_Helfer_CB = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Hund_CB = New System.Windows.Forms.ComboBox()
        Me.Teamname_CB = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.HundeArt_CB = New System.Windows.Forms.ComboBox()
        Me.Suchzone_TXT = New System.Windows.Forms.TextBox()
        Me.Hundeführer_CB = New System.Windows.Forms.ComboBox()
        Me.Einsatzhelfer_CB = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Auftrag_TXT = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Suchgebiet_RTB = New System.Windows.Forms.RichTextBox()
        Me.Pause_GB = New System.Windows.Forms.GroupBox()
        Me.Pause_löschen_BTN = New System.Windows.Forms.Button()
        Me.Pause_übernehmen_BTN = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Pause_TXT = New System.Windows.Forms.TextBox()
        Me.Pausenzeit_DGV = New System.Windows.Forms.DataGridView()
        Me.Zeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dauer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dispo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.Funkruftxt = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.but_GPS_Tracker = New System.Windows.Forms.Button()
        Me.Wecker_BTN = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Person_gefunden_Zeit_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Person_gefunden_TXT = New System.Windows.Forms.TextBox()
        Me.Person_gefunden_BTN = New System.Windows.Forms.Button()
        Me.Hund_zeigt_an_BTN = New System.Windows.Forms.Button()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.Hunde_Strip.SuspendLayout()
        CType(Me.Hundeübersicht_druck_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Kommunikation_GB.SuspendLayout()
        Me.Einsatzstatus_GB.SuspendLayout()
        Me.einsatz_GB.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Pause_GB.SuspendLayout()
        CType(Me.Pausenzeit_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bearbeitung_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'Hundeübersicht_LV
        '
        Me.Hundeübersicht_LV.AllowColumnReorder = True
        Me.Hundeübersicht_LV.BackColor = System.Drawing.Color.White
        Me.Hundeübersicht_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Richtung, Me.ID, Me.Team, Me.Beginn, Me.Suchzone})
        Me.Hundeübersicht_LV.ContextMenuStrip = Me.Hunde_Strip
        Me.Hundeübersicht_LV.Dock = System.Windows.Forms.DockStyle.Left
        Me.Hundeübersicht_LV.FullRowSelect = True
        Me.Hundeübersicht_LV.GridLines = True
        ListViewGroup1.Header = "Bereitstellung"
        ListViewGroup1.Name = "Bereitstellung"
        ListViewGroup2.Header = "Richtung Suchgebiet"
        ListViewGroup2.Name = "Richtung Suchgebiet"
        ListViewGroup3.Header = "Suche läuft"
        ListViewGroup3.Name = "Suche läuft"
        ListViewGroup4.Header = "Suche abgeschlossen"
        ListViewGroup4.Name = "Suche abgeschlossen"
        ListViewGroup5.Header = "Rückmarsch Suchgebiet"
        ListViewGroup5.Name = "Rückmarsch Suchgebiet"
        ListViewGroup6.Header = "Ende"
        ListViewGroup6.Name = "Ende"
        Me.Hundeübersicht_LV.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4, ListViewGroup5, ListViewGroup6})
        Me.Hundeübersicht_LV.HideSelection = False
        Me.Hundeübersicht_LV.Location = New System.Drawing.Point(0, 0)
        Me.Hundeübersicht_LV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Hundeübersicht_LV.MultiSelect = False
        Me.Hundeübersicht_LV.Name = "Hundeübersicht_LV"
        Me.Hundeübersicht_LV.Size = New System.Drawing.Size(452, 917)
        Me.Hundeübersicht_LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.Hundeübersicht_LV.TabIndex = 331
        Me.Hundeübersicht_LV.UseCompatibleStateImageBehavior = False
        Me.Hundeübersicht_LV.View = System.Windows.Forms.View.Details
        '
        'Richtung
        '
        Me.Richtung.Text = "Richtung"
        Me.Richtung.Width = 0
        '
        'ID
        '
        Me.ID.Width = 0
        '
        'Team
        '
        Me.Team.Text = "Team"
        Me.Team.Width = 100
        '
        'Beginn
        '
        Me.Beginn.Text = "Beginn"
        Me.Beginn.Width = 100
        '
        'Suchzone
        '
        Me.Suchzone.Text = "Suchzone"
        Me.Suchzone.Width = 89
        '
        'Hunde_Strip
        '
        Me.Hunde_Strip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TruppdatenAlsVorlageToolStripMenuItem})
        Me.Hunde_Strip.Name = "AGT_Strip"
        Me.Hunde_Strip.Size = New System.Drawing.Size(266, 34)
        '
        'TruppdatenAlsVorlageToolStripMenuItem
        '
        Me.TruppdatenAlsVorlageToolStripMenuItem.Name = "TruppdatenAlsVorlageToolStripMenuItem"
        Me.TruppdatenAlsVorlageToolStripMenuItem.Size = New System.Drawing.Size(265, 30)
        Me.TruppdatenAlsVorlageToolStripMenuItem.Text = "Truppdaten als Vorlage"
        '
        'Felder_leeren_BTN
        '
        Me.Felder_leeren_BTN.Location = New System.Drawing.Point(700, 825)
        Me.Felder_leeren_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Felder_leeren_BTN.Name = "Felder_leeren_BTN"
        Me.Felder_leeren_BTN.Size = New System.Drawing.Size(120, 35)
        Me.Felder_leeren_BTN.TabIndex = 351
        Me.Felder_leeren_BTN.TabStop = False
        Me.Felder_leeren_BTN.Text = "Felder leeren"
        Me.Felder_leeren_BTN.UseVisualStyleBackColor = True
        '
        'Neu_BTN
        '
        Me.Neu_BTN.BackColor = System.Drawing.Color.Red
        Me.Neu_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Neu_BTN.Image = CType(resources.GetObject("Neu_BTN.Image"), System.Drawing.Image)
        Me.Neu_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Neu_BTN.Location = New System.Drawing.Point(464, 825)
        Me.Neu_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Neu_BTN.Name = "Neu_BTN"
        Me.Neu_BTN.Size = New System.Drawing.Size(82, 35)
        Me.Neu_BTN.TabIndex = 349
        Me.Neu_BTN.TabStop = False
        Me.Neu_BTN.Text = "Neu"
        Me.Neu_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Neu_BTN.UseVisualStyleBackColor = False
        '
        'speichern_BTN
        '
        Me.speichern_BTN.Enabled = False
        Me.speichern_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.speichern_BTN.Image = CType(resources.GetObject("speichern_BTN.Image"), System.Drawing.Image)
        Me.speichern_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.speichern_BTN.Location = New System.Drawing.Point(564, 825)
        Me.speichern_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.speichern_BTN.Name = "speichern_BTN"
        Me.speichern_BTN.Size = New System.Drawing.Size(122, 35)
        Me.speichern_BTN.TabIndex = 350
        Me.speichern_BTN.TabStop = False
        Me.speichern_BTN.Text = "Speichern"
        Me.speichern_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.speichern_BTN.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Hundelistedrucken_BTN
        '
        Me.Hundelistedrucken_BTN.Location = New System.Drawing.Point(458, 877)
        Me.Hundelistedrucken_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Hundelistedrucken_BTN.Name = "Hundelistedrucken_BTN"
        Me.Hundelistedrucken_BTN.Size = New System.Drawing.Size(412, 35)
        Me.Hundelistedrucken_BTN.TabIndex = 355
        Me.Hundelistedrucken_BTN.TabStop = False
        Me.Hundelistedrucken_BTN.Text = "Teamübersicht drucken"
        Me.Hundelistedrucken_BTN.UseVisualStyleBackColor = True
        '
        'Hundeübersicht_druck_DGV
        '
        Me.Hundeübersicht_druck_DGV.AllowDrop = True
        Me.Hundeübersicht_druck_DGV.AllowUserToAddRows = False
        Me.Hundeübersicht_druck_DGV.AllowUserToDeleteRows = False
        Me.Hundeübersicht_druck_DGV.AllowUserToResizeRows = False
        Me.Hundeübersicht_druck_DGV.BackgroundColor = System.Drawing.Color.Orange
        Me.Hundeübersicht_druck_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Hundeübersicht_druck_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Teamname, Me.Status, Me.Hund, Me.Beginn_col, Me.zum_Suchgebiet, Me.läuft, Me.Suche_Ende, Me.Rückmarsch, Me.Ende})
        Me.Hundeübersicht_druck_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Hundeübersicht_druck_DGV.Location = New System.Drawing.Point(1012, 825)
        Me.Hundeübersicht_druck_DGV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Hundeübersicht_druck_DGV.MultiSelect = False
        Me.Hundeübersicht_druck_DGV.Name = "Hundeübersicht_druck_DGV"
        Me.Hundeübersicht_druck_DGV.ReadOnly = True
        Me.Hundeübersicht_druck_DGV.RowHeadersVisible = False
        Me.Hundeübersicht_druck_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Hundeübersicht_druck_DGV.Size = New System.Drawing.Size(450, 92)
        Me.Hundeübersicht_druck_DGV.TabIndex = 356
        Me.Hundeübersicht_druck_DGV.Visible = False
        '
        'Teamname
        '
        Me.Teamname.HeaderText = "Team"
        Me.Teamname.Name = "Teamname"
        Me.Teamname.ReadOnly = True
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        '
        'Hund
        '
        Me.Hund.HeaderText = "Hund"
        Me.Hund.Name = "Hund"
        Me.Hund.ReadOnly = True
        '
        'Beginn_col
        '
        Me.Beginn_col.HeaderText = "Beginn"
        Me.Beginn_col.Name = "Beginn_col"
        Me.Beginn_col.ReadOnly = True
        '
        'zum_Suchgebiet
        '
        Me.zum_Suchgebiet.HeaderText = "Zum Suchgebiet"
        Me.zum_Suchgebiet.Name = "zum_Suchgebiet"
        Me.zum_Suchgebiet.ReadOnly = True
        '
        'läuft
        '
        Me.läuft.HeaderText = "läuft"
        Me.läuft.Name = "läuft"
        Me.läuft.ReadOnly = True
        '
        'Suche_Ende
        '
        Me.Suche_Ende.HeaderText = "Such Ende"
        Me.Suche_Ende.Name = "Suche_Ende"
        Me.Suche_Ende.ReadOnly = True
        '
        'Rückmarsch
        '
        Me.Rückmarsch.HeaderText = "Rückmarsch"
        Me.Rückmarsch.Name = "Rückmarsch"
        Me.Rückmarsch.ReadOnly = True
        '
        'Ende
        '
        Me.Ende.HeaderText = "Ende"
        Me.Ende.Name = "Ende"
        Me.Ende.ReadOnly = True
        '
        'Trupp_im_Einsatz_LBL
        '
        Me.Trupp_im_Einsatz_LBL.AutoSize = True
        Me.Trupp_im_Einsatz_LBL.Location = New System.Drawing.Point(368, 154)
        Me.Trupp_im_Einsatz_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Trupp_im_Einsatz_LBL.Name = "Trupp_im_Einsatz_LBL"
        Me.Trupp_im_Einsatz_LBL.Size = New System.Drawing.Size(159, 20)
        Me.Trupp_im_Einsatz_LBL.TabIndex = 348
        Me.Trupp_im_Einsatz_LBL.Text = "Team im Einsatz seit:"
        '
        'Timer_LBL
        '
        Me.Timer_LBL.BackColor = System.Drawing.SystemColors.Control
        Me.Timer_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Timer_LBL.ForeColor = System.Drawing.Color.Red
        Me.Timer_LBL.Location = New System.Drawing.Point(302, 174)
        Me.Timer_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Timer_LBL.Name = "Timer_LBL"
        Me.Timer_LBL.Size = New System.Drawing.Size(267, 57)
        Me.Timer_LBL.TabIndex = 347
        Me.Timer_LBL.Text = "000:00:00"
        '
        'Kommunikation_GB
        '
        Me.Kommunikation_GB.Controls.Add(Me.Label11)
        Me.Kommunikation_GB.Controls.Add(Me.Kanal_TXt)
        Me.Kommunikation_GB.Location = New System.Drawing.Point(9, 138)
        Me.Kommunikation_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Kommunikation_GB.Name = "Kommunikation_GB"
        Me.Kommunikation_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Kommunikation_GB.Size = New System.Drawing.Size(190, 92)
        Me.Kommunikation_GB.TabIndex = 320
        Me.Kommunikation_GB.TabStop = False
        Me.Kommunikation_GB.Text = "Kommunikation"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 25)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(159, 20)
        Me.Label11.TabIndex = 300
        Me.Label11.Text = "Erreichbarkeit / Kanal"
        '
        'Kanal_TXt
        '
        Me.Kanal_TXt.BackColor = System.Drawing.SystemColors.Window
        Me.Kanal_TXt.Location = New System.Drawing.Point(9, 49)
        Me.Kanal_TXt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Kanal_TXt.Name = "Kanal_TXt"
        Me.Kanal_TXt.Size = New System.Drawing.Size(170, 26)
        Me.Kanal_TXt.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(429, 414)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 20)
        Me.Label12.TabIndex = 353
        Me.Label12.Text = "Suchgebiet "
        '
        'Funkruflabel
        '
        Me.Funkruflabel.AutoSize = True
        Me.Funkruflabel.Location = New System.Drawing.Point(22, 402)
        Me.Funkruflabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Funkruflabel.Name = "Funkruflabel"
        Me.Funkruflabel.Size = New System.Drawing.Size(77, 20)
        Me.Funkruflabel.TabIndex = 177
        Me.Funkruflabel.Text = "Fahrzeug"
        '
        'Einsatzstatus_GB
        '
        Me.Einsatzstatus_GB.BackColor = System.Drawing.SystemColors.Control
        Me.Einsatzstatus_GB.Controls.Add(Me.Einsatzstatus_CB)
        Me.Einsatzstatus_GB.Location = New System.Drawing.Point(9, 440)
        Me.Einsatzstatus_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatzstatus_GB.Name = "Einsatzstatus_GB"
        Me.Einsatzstatus_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatzstatus_GB.Size = New System.Drawing.Size(249, 72)
        Me.Einsatzstatus_GB.TabIndex = 300
        Me.Einsatzstatus_GB.TabStop = False
        Me.Einsatzstatus_GB.Text = "Einsatzstatus"
        '
        'Einsatzstatus_CB
        '
        Me.Einsatzstatus_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Einsatzstatus_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Einsatzstatus_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Einsatzstatus_CB.FormattingEnabled = True
        Me.Einsatzstatus_CB.Items.AddRange(New Object() {"Bereitstellung", "Richtung Suchgebiet", "Suche läuft", "Suche abgeschlossen", "Rückmarsch Suchgebiet", "Ende"})
        Me.Einsatzstatus_CB.Location = New System.Drawing.Point(6, 29)
        Me.Einsatzstatus_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatzstatus_CB.Name = "Einsatzstatus_CB"
        Me.Einsatzstatus_CB.Size = New System.Drawing.Size(229, 28)
        Me.Einsatzstatus_CB.TabIndex = 16
        '
        'Bemerkung_RTB
        '
        Me.Bemerkung_RTB.Location = New System.Drawing.Point(375, 615)
        Me.Bemerkung_RTB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bemerkung_RTB.Name = "Bemerkung_RTB"
        Me.Bemerkung_RTB.Size = New System.Drawing.Size(226, 150)
        Me.Bemerkung_RTB.TabIndex = 15
        Me.Bemerkung_RTB.Text = ""
        '
        'einsatz_GB
        '
        Me.einsatz_GB.Controls.Add(Me.suche_abeschlossen_LB)
        Me.einsatz_GB.Controls.Add(Me.Sucheabgeschlossen_MB)
        Me.einsatz_GB.Controls.Add(Me.Rückmarsch_MB)
        Me.einsatz_GB.Controls.Add(Me.Rückmarsch_Suchgebiet_LBL)
        Me.einsatz_GB.Controls.Add(Me.Richtung_suchgebiet_LBL)
        Me.einsatz_GB.Controls.Add(Me.Läuft_MB)
        Me.einsatz_GB.Controls.Add(Me.Richtung_Suchgebiet_MB)
        Me.einsatz_GB.Controls.Add(Me.Läuft_LB)
        Me.einsatz_GB.Controls.Add(Me.Ende_TXT)
        Me.einsatz_GB.Controls.Add(Me.beginn_txt)
        Me.einsatz_GB.Controls.Add(Me.Einsatz_CB)
        Me.einsatz_GB.Controls.Add(Me.Ende_LBL)
        Me.einsatz_GB.Controls.Add(Me.Einsatz_LBL)
        Me.einsatz_GB.Controls.Add(Me.Label1)
        Me.einsatz_GB.Location = New System.Drawing.Point(9, 5)
        Me.einsatz_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.einsatz_GB.Name = "einsatz_GB"
        Me.einsatz_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.einsatz_GB.Size = New System.Drawing.Size(996, 137)
        Me.einsatz_GB.TabIndex = 8
        Me.einsatz_GB.TabStop = False
        Me.einsatz_GB.Text = "Einsatz"
        '
        'suche_abeschlossen_LB
        '
        Me.suche_abeschlossen_LB.AutoSize = True
        Me.suche_abeschlossen_LB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.suche_abeschlossen_LB.Location = New System.Drawing.Point(474, 66)
        Me.suche_abeschlossen_LB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.suche_abeschlossen_LB.Name = "suche_abeschlossen_LB"
        Me.suche_abeschlossen_LB.Size = New System.Drawing.Size(166, 20)
        Me.suche_abeschlossen_LB.TabIndex = 365
        Me.suche_abeschlossen_LB.Text = "Suche abgeschlossen"
        '
        'Sucheabgeschlossen_MB
        '
        Me.Sucheabgeschlossen_MB.BackColor = System.Drawing.SystemColors.Window
        Me.Sucheabgeschlossen_MB.Location = New System.Drawing.Point(494, 89)
        Me.Sucheabgeschlossen_MB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Sucheabgeschlossen_MB.Mask = "00/00/0000 00:00"
        Me.Sucheabgeschlossen_MB.Name = "Sucheabgeschlossen_MB"
        Me.Sucheabgeschlossen_MB.Size = New System.Drawing.Size(144, 26)
        Me.Sucheabgeschlossen_MB.TabIndex = 366
        Me.Sucheabgeschlossen_MB.TabStop = False
        '
        'Rückmarsch_MB
        '
        Me.Rückmarsch_MB.BackColor = System.Drawing.SystemColors.Window
        Me.Rückmarsch_MB.Location = New System.Drawing.Point(670, 91)
        Me.Rückmarsch_MB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Rückmarsch_MB.Mask = "00/00/0000 00:00"
        Me.Rückmarsch_MB.Name = "Rückmarsch_MB"
        Me.Rückmarsch_MB.Size = New System.Drawing.Size(144, 26)
        Me.Rückmarsch_MB.TabIndex = 362
        Me.Rückmarsch_MB.TabStop = False
        '
        'Rückmarsch_Suchgebiet_LBL
        '
        Me.Rückmarsch_Suchgebiet_LBL.AutoSize = True
        Me.Rückmarsch_Suchgebiet_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Rückmarsch_Suchgebiet_LBL.Location = New System.Drawing.Point(651, 63)
        Me.Rückmarsch_Suchgebiet_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Rückmarsch_Suchgebiet_LBL.Name = "Rückmarsch_Suchgebiet_LBL"
        Me.Rückmarsch_Suchgebiet_LBL.Size = New System.Drawing.Size(183, 20)
        Me.Rückmarsch_Suchgebiet_LBL.TabIndex = 361
        Me.Rückmarsch_Suchgebiet_LBL.Text = "Rückmarsch Suchgebiet"
        '
        'Richtung_suchgebiet_LBL
        '
        Me.Richtung_suchgebiet_LBL.AutoSize = True
        Me.Richtung_suchgebiet_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Richtung_suchgebiet_LBL.Location = New System.Drawing.Point(152, 66)
        Me.Richtung_suchgebiet_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Richtung_suchgebiet_LBL.Name = "Richtung_suchgebiet_LBL"
        Me.Richtung_suchgebiet_LBL.Size = New System.Drawing.Size(158, 20)
        Me.Richtung_suchgebiet_LBL.TabIndex = 360
        Me.Richtung_suchgebiet_LBL.Text = "Richtung Suchgebiet"
        '
        'Läuft_MB
        '
        Me.Läuft_MB.BackColor = System.Drawing.SystemColors.Window
        Me.Läuft_MB.Location = New System.Drawing.Point(324, 89)
        Me.Läuft_MB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Läuft_MB.Mask = "00/00/0000 00:00"
        Me.Läuft_MB.Name = "Läuft_MB"
        Me.Läuft_MB.Size = New System.Drawing.Size(144, 26)
        Me.Läuft_MB.TabIndex = 359
        Me.Läuft_MB.TabStop = False
        '
        'Richtung_Suchgebiet_MB
        '
        Me.Richtung_Suchgebiet_MB.BackColor = System.Drawing.SystemColors.Window
        Me.Richtung_Suchgebiet_MB.Location = New System.Drawing.Point(166, 91)
        Me.Richtung_Suchgebiet_MB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Richtung_Suchgebiet_MB.Mask = "00/00/0000 00:00"
        Me.Richtung_Suchgebiet_MB.Name = "Richtung_Suchgebiet_MB"
        Me.Richtung_Suchgebiet_MB.Size = New System.Drawing.Size(144, 26)
        Me.Richtung_Suchgebiet_MB.TabIndex = 360
        Me.Richtung_Suchgebiet_MB.TabStop = False
        '
        'Läuft_LB
        '
        Me.Läuft_LB.AutoSize = True
        Me.Läuft_LB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Läuft_LB.Location = New System.Drawing.Point(348, 63)
        Me.Läuft_LB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Läuft_LB.Name = "Läuft_LB"
        Me.Läuft_LB.Size = New System.Drawing.Size(90, 20)
        Me.Läuft_LB.TabIndex = 357
        Me.Läuft_LB.Text = "Suche läuft"
        '
        'Ende_TXT
        '
        Me.Ende_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Ende_TXT.Location = New System.Drawing.Point(834, 89)
        Me.Ende_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ende_TXT.Mask = "00/00/0000 00:00"
        Me.Ende_TXT.Name = "Ende_TXT"
        Me.Ende_TXT.Size = New System.Drawing.Size(144, 26)
        Me.Ende_TXT.TabIndex = 308
        Me.Ende_TXT.TabStop = False
        '
        'beginn_txt
        '
        Me.beginn_txt.BackColor = System.Drawing.SystemColors.Window
        Me.beginn_txt.Location = New System.Drawing.Point(3, 91)
        Me.beginn_txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.beginn_txt.Mask = "00/00/0000 00:00"
        Me.beginn_txt.Name = "beginn_txt"
        Me.beginn_txt.Size = New System.Drawing.Size(144, 26)
        Me.beginn_txt.TabIndex = 307
        Me.beginn_txt.TabStop = False
        '
        'Einsatz_CB
        '
        Me.Einsatz_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Einsatz_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Einsatz_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Einsatz_CB.FormattingEnabled = True
        Me.Einsatz_CB.Location = New System.Drawing.Point(84, 25)
        Me.Einsatz_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatz_CB.Name = "Einsatz_CB"
        Me.Einsatz_CB.Size = New System.Drawing.Size(556, 28)
        Me.Einsatz_CB.TabIndex = 1
        '
        'Ende_LBL
        '
        Me.Ende_LBL.AutoSize = True
        Me.Ende_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Ende_LBL.Location = New System.Drawing.Point(860, 65)
        Me.Ende_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Ende_LBL.Name = "Ende_LBL"
        Me.Ende_LBL.Size = New System.Drawing.Size(47, 20)
        Me.Ende_LBL.TabIndex = 7
        Me.Ende_LBL.Text = "Ende"
        '
        'Einsatz_LBL
        '
        Me.Einsatz_LBL.AutoSize = True
        Me.Einsatz_LBL.BackColor = System.Drawing.SystemColors.Control
        Me.Einsatz_LBL.Location = New System.Drawing.Point(9, 29)
        Me.Einsatz_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatz_LBL.Name = "Einsatz_LBL"
        Me.Einsatz_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Einsatz_LBL.TabIndex = 5
        Me.Einsatz_LBL.Text = "Einsatz:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 66)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Beginn"
        '
        'Hund_zeigt_an_MB
        '
        Me.Hund_zeigt_an_MB.BackColor = System.Drawing.SystemColors.Window
        Me.Hund_zeigt_an_MB.Location = New System.Drawing.Point(213, 526)
        Me.Hund_zeigt_an_MB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Hund_zeigt_an_MB.Mask = "00/00/0000 00:00"
        Me.Hund_zeigt_an_MB.Name = "Hund_zeigt_an_MB"
        Me.Hund_zeigt_an_MB.Size = New System.Drawing.Size(144, 26)
        Me.Hund_zeigt_an_MB.TabIndex = 364
        Me.Hund_zeigt_an_MB.TabStop = False
        '
        'Drucken_BTN
        '
        Me.Drucken_BTN.Image = My.Resources.Resources.drucker
        Me.Drucken_BTN.Location = New System.Drawing.Point(2, 685)
        Me.Drucken_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Drucken_BTN.Name = "Drucken_BTN"
        Me.Drucken_BTN.Size = New System.Drawing.Size(126, 120)
        Me.Drucken_BTN.TabIndex = 178
        Me.Drucken_BTN.TabStop = False
        Me.Drucken_BTN.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(429, 589)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 20)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Bemerkung"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.sonstiger_Helfer_CB)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Hund_CB)
        Me.GroupBox2.Controls.Add(Me.Teamname_CB)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.HundeArt_CB)
        Me.GroupBox2.Controls.Add(Me.Suchzone_TXT)
        Me.GroupBox2.Controls.Add(Me.Hundeführer_CB)
        Me.GroupBox2.Controls.Add(Me.Einsatzhelfer_CB)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Auftrag_TXT)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 240)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(876, 157)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Team"
        '
        'sonstiger_Helfer_CB
        '
        Me.sonstiger_Helfer_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.sonstiger_Helfer_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.sonstiger_Helfer_CB.FormattingEnabled = True
        Me.sonstiger_Helfer_CB.Location = New System.Drawing.Point(672, 46)
        Me.sonstiger_Helfer_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.sonstiger_Helfer_CB.Name = "sonstiger_Helfer_CB"
        Me.sonstiger_Helfer_CB.Size = New System.Drawing.Size(198, 28)
        Me.sonstiger_Helfer_CB.TabIndex = 8
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(726, 22)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 20)
        Me.Label15.TabIndex = 358
        Me.Label15.Text = "2. Helfer"
        '
        'Hund_CB
        '
        Me.Hund_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Hund_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Hund_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Hund_CB.FormattingEnabled = True
        Me.Hund_CB.Location = New System.Drawing.Point(14, 108)
        Me.Hund_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Hund_CB.Name = "Hund_CB"
        Me.Hund_CB.Size = New System.Drawing.Size(144, 28)
        Me.Hund_CB.Sorted = True
        Me.Hund_CB.TabIndex = 9
        '
        'Teamname_CB
        '
        Me.Teamname_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Teamname_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Teamname_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Teamname_CB.FormattingEnabled = True
        Me.Teamname_CB.Location = New System.Drawing.Point(14, 46)
        Me.Teamname_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Teamname_CB.Name = "Teamname_CB"
        Me.Teamname_CB.Size = New System.Drawing.Size(217, 28)
        Me.Teamname_CB.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(714, 85)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 20)
        Me.Label13.TabIndex = 355
        Me.Label13.Text = "Suchzone"
        '
        'HundeArt_CB
        '
        Me.HundeArt_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.HundeArt_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.HundeArt_CB.BackColor = System.Drawing.SystemColors.Window
        Me.HundeArt_CB.FormattingEnabled = True
        Me.HundeArt_CB.Items.AddRange(New Object() {"Fläche", "Lawinen", "Mantrailer", "Trümmer", "Wasser- /Ortung"})
        Me.HundeArt_CB.Location = New System.Drawing.Point(172, 109)
        Me.HundeArt_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.HundeArt_CB.Name = "HundeArt_CB"
        Me.HundeArt_CB.Size = New System.Drawing.Size(175, 28)
        Me.HundeArt_CB.Sorted = True
        Me.HundeArt_CB.TabIndex = 10
        '
        'Suchzone_TXT
        '
        Me.Suchzone_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Suchzone_TXT.Location = New System.Drawing.Point(621, 109)
        Me.Suchzone_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Suchzone_TXT.Name = "Suchzone_TXT"
        Me.Suchzone_TXT.Size = New System.Drawing.Size(248, 26)
        Me.Suchzone_TXT.TabIndex = 12
        '
        'Hundeführer_CB
        '
        Me.Hundeführer_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Hundeführer_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Hundeführer_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Hundeführer_CB.FormattingEnabled = True
        Me.Hundeführer_CB.Location = New System.Drawing.Point(242, 46)
        Me.Hundeführer_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Hundeführer_CB.Name = "Hundeführer_CB"
        Me.Hundeführer_CB.Size = New System.Drawing.Size(198, 28)
        Me.Hundeführer_CB.TabIndex = 6
        '
        'Einsatzhelfer_CB
        '
        Me.Einsatzhelfer_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Einsatzhelfer_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Einsatzhelfer_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Einsatzhelfer_CB.FormattingEnabled = True
        Me.Einsatzhelfer_CB.Location = New System.Drawing.Point(464, 46)
        Me.Einsatzhelfer_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatzhelfer_CB.Name = "Einsatzhelfer_CB"
        Me.Einsatzhelfer_CB.Size = New System.Drawing.Size(198, 28)
        Me.Einsatzhelfer_CB.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(454, 85)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Auftrag"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(506, 22)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Einsatzhelfer"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(278, 25)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Hundeführer"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(180, 85)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Art des Hundes"
        '
        'Auftrag_TXT
        '
        Me.Auftrag_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Auftrag_TXT.Location = New System.Drawing.Point(362, 109)
        Me.Auftrag_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Auftrag_TXT.Name = "Auftrag_TXT"
        Me.Auftrag_TXT.Size = New System.Drawing.Size(248, 26)
        Me.Auftrag_TXT.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 25)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Team Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 85)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Hund"
        '
        'Suchgebiet_RTB
        '
        Me.Suchgebiet_RTB.Location = New System.Drawing.Point(375, 434)
        Me.Suchgebiet_RTB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Suchgebiet_RTB.Name = "Suchgebiet_RTB"
        Me.Suchgebiet_RTB.Size = New System.Drawing.Size(226, 150)
        Me.Suchgebiet_RTB.TabIndex = 14
        Me.Suchgebiet_RTB.Text = ""
        '
        'Pause_GB
        '
        Me.Pause_GB.Controls.Add(Me.Pause_löschen_BTN)
        Me.Pause_GB.Controls.Add(Me.Pause_übernehmen_BTN)
        Me.Pause_GB.Controls.Add(Me.Label9)
        Me.Pause_GB.Controls.Add(Me.Pause_TXT)
        Me.Pause_GB.Controls.Add(Me.Pausenzeit_DGV)
        Me.Pause_GB.Location = New System.Drawing.Point(630, 557)
        Me.Pause_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pause_GB.Name = "Pause_GB"
        Me.Pause_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pause_GB.Size = New System.Drawing.Size(321, 246)
        Me.Pause_GB.TabIndex = 352
        Me.Pause_GB.TabStop = False
        Me.Pause_GB.Text = "Pausenzeiten"
        '
        'Pause_löschen_BTN
        '
        Me.Pause_löschen_BTN.BackColor = System.Drawing.SystemColors.Control
        Me.Pause_löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pause_löschen_BTN.Image = CType(resources.GetObject("Pause_löschen_BTN.Image"), System.Drawing.Image)
        Me.Pause_löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Pause_löschen_BTN.Location = New System.Drawing.Point(272, 200)
        Me.Pause_löschen_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pause_löschen_BTN.Name = "Pause_löschen_BTN"
        Me.Pause_löschen_BTN.Size = New System.Drawing.Size(44, 35)
        Me.Pause_löschen_BTN.TabIndex = 354
        Me.Pause_löschen_BTN.TabStop = False
        Me.Pause_löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pause_löschen_BTN.UseVisualStyleBackColor = False
        '
        'Pause_übernehmen_BTN
        '
        Me.Pause_übernehmen_BTN.Location = New System.Drawing.Point(168, 202)
        Me.Pause_übernehmen_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pause_übernehmen_BTN.Name = "Pause_übernehmen_BTN"
        Me.Pause_übernehmen_BTN.Size = New System.Drawing.Size(94, 32)
        Me.Pause_übernehmen_BTN.TabIndex = 353
        Me.Pause_übernehmen_BTN.TabStop = False
        Me.Pause_übernehmen_BTN.Text = "eintragen"
        Me.Pause_übernehmen_BTN.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 206)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 20)
        Me.Label9.TabIndex = 320
        Me.Label9.Text = "Dauer (Min)"
        '
        'Pause_TXT
        '
        Me.Pause_TXT.Location = New System.Drawing.Point(99, 202)
        Me.Pause_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pause_TXT.MaxLength = 3
        Me.Pause_TXT.Name = "Pause_TXT"
        Me.Pause_TXT.Size = New System.Drawing.Size(58, 26)
        Me.Pause_TXT.TabIndex = 354
        Me.Pause_TXT.TabStop = False
        '
        'Pausenzeit_DGV
        '
        Me.Pausenzeit_DGV.AllowUserToAddRows = False
        Me.Pausenzeit_DGV.AllowUserToDeleteRows = False
        Me.Pausenzeit_DGV.AllowUserToResizeColumns = False
        Me.Pausenzeit_DGV.AllowUserToResizeRows = False
        Me.Pausenzeit_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Pausenzeit_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Pausenzeit_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Pausenzeit_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Zeit, Me.Dauer, Me.Dispo})
        Me.Pausenzeit_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Pausenzeit_DGV.Location = New System.Drawing.Point(4, 25)
        Me.Pausenzeit_DGV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pausenzeit_DGV.MultiSelect = False
        Me.Pausenzeit_DGV.Name = "Pausenzeit_DGV"
        Me.Pausenzeit_DGV.RowHeadersVisible = False
        Me.Pausenzeit_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Pausenzeit_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Pausenzeit_DGV.Size = New System.Drawing.Size(308, 168)
        Me.Pausenzeit_DGV.TabIndex = 353
        '
        'Zeit
        '
        Me.Zeit.HeaderText = "Eintragungszeit"
        Me.Zeit.Name = "Zeit"
        Me.Zeit.ReadOnly = True
        '
        'Dauer
        '
        Me.Dauer.HeaderText = "Minuten"
        Me.Dauer.Name = "Dauer"
        Me.Dauer.ReadOnly = True
        Me.Dauer.Width = 50
        '
        'Dispo
        '
        Me.Dispo.HeaderText = "Dispo"
        Me.Dispo.Name = "Dispo"
        Me.Dispo.ReadOnly = True
        Me.Dispo.Width = 50
        '
        'Bearbeitung_PNL
        '
        Me.Bearbeitung_PNL.BackColor = System.Drawing.SystemColors.Control
        Me.Bearbeitung_PNL.Controls.Add(Me.Funkruftxt)
        Me.Bearbeitung_PNL.Controls.Add(Me.but_GPS_Tracker)
        Me.Bearbeitung_PNL.Controls.Add(Me.Wecker_BTN)
        Me.Bearbeitung_PNL.Controls.Add(Me.Label14)
        Me.Bearbeitung_PNL.Controls.Add(Me.Person_gefunden_Zeit_MB)
        Me.Bearbeitung_PNL.Controls.Add(Me.Person_gefunden_TXT)
        Me.Bearbeitung_PNL.Controls.Add(Me.Person_gefunden_BTN)
        Me.Bearbeitung_PNL.Controls.Add(Me.Hund_zeigt_an_MB)
        Me.Bearbeitung_PNL.Controls.Add(Me.Hund_zeigt_an_BTN)
        Me.Bearbeitung_PNL.Controls.Add(Me.Pause_GB)
        Me.Bearbeitung_PNL.Controls.Add(Me.Suchgebiet_RTB)
        Me.Bearbeitung_PNL.Controls.Add(Me.GroupBox2)
        Me.Bearbeitung_PNL.Controls.Add(Me.Label10)
        Me.Bearbeitung_PNL.Controls.Add(Me.Drucken_BTN)
        Me.Bearbeitung_PNL.Controls.Add(Me.einsatz_GB)
        Me.Bearbeitung_PNL.Controls.Add(Me.Bemerkung_RTB)
        Me.Bearbeitung_PNL.Controls.Add(Me.Einsatzstatus_GB)
        Me.Bearbeitung_PNL.Controls.Add(Me.Funkruflabel)
        Me.Bearbeitung_PNL.Controls.Add(Me.Label12)
        Me.Bearbeitung_PNL.Controls.Add(Me.Kommunikation_GB)
        Me.Bearbeitung_PNL.Controls.Add(Me.Timer_LBL)
        Me.Bearbeitung_PNL.Controls.Add(Me.Trupp_im_Einsatz_LBL)
        Me.Bearbeitung_PNL.Enabled = False
        Me.Bearbeitung_PNL.Location = New System.Drawing.Point(458, 11)
        Me.Bearbeitung_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bearbeitung_PNL.Name = "Bearbeitung_PNL"
        Me.Bearbeitung_PNL.Size = New System.Drawing.Size(1030, 808)
        Me.Bearbeitung_PNL.TabIndex = 354
        '
        'Funkruftxt
        '
        Me.Funkruftxt.FilterRule = Nothing
        Me.Funkruftxt.FormattingEnabled = True
        Me.Funkruftxt.Location = New System.Drawing.Point(108, 402)
        Me.Funkruftxt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Funkruftxt.Name = "Funkruftxt"
        Me.Funkruftxt.PropertySelector = Nothing
        Me.Funkruftxt.Size = New System.Drawing.Size(256, 28)
        Me.Funkruftxt.SuggestBoxHeight = 146
        Me.Funkruftxt.SuggestListOrderRule = Nothing
        Me.Funkruftxt.TabIndex = 13
        '
        'but_GPS_Tracker
        '
        Me.but_GPS_Tracker.Location = New System.Drawing.Point(612, 431)
        Me.but_GPS_Tracker.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.but_GPS_Tracker.Name = "but_GPS_Tracker"
        Me.but_GPS_Tracker.Size = New System.Drawing.Size(268, 35)
        Me.but_GPS_Tracker.TabIndex = 368
        Me.but_GPS_Tracker.Text = "Suchgebiet auf Karte eintragen"
        Me.but_GPS_Tracker.UseVisualStyleBackColor = True
        Me.but_GPS_Tracker.Visible = False
        '
        'Wecker_BTN
        '
        Me.Wecker_BTN.BackColor = System.Drawing.Color.DodgerBlue
        Me.Wecker_BTN.Location = New System.Drawing.Point(898, 397)
        Me.Wecker_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Wecker_BTN.Name = "Wecker_BTN"
        Me.Wecker_BTN.Size = New System.Drawing.Size(122, 62)
        Me.Wecker_BTN.TabIndex = 367
        Me.Wecker_BTN.TabStop = False
        Me.Wecker_BTN.Text = "Wecker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eintragen"
        Me.Wecker_BTN.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 634)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(175, 20)
        Me.Label14.TabIndex = 366
        Me.Label14.Text = "Name / Info zur Person:"
        '
        'Person_gefunden_Zeit_MB
        '
        Me.Person_gefunden_Zeit_MB.BackColor = System.Drawing.SystemColors.Window
        Me.Person_gefunden_Zeit_MB.Location = New System.Drawing.Point(212, 585)
        Me.Person_gefunden_Zeit_MB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Person_gefunden_Zeit_MB.Mask = "00/00/0000 00:00"
        Me.Person_gefunden_Zeit_MB.Name = "Person_gefunden_Zeit_MB"
        Me.Person_gefunden_Zeit_MB.Size = New System.Drawing.Size(144, 26)
        Me.Person_gefunden_Zeit_MB.TabIndex = 365
        Me.Person_gefunden_Zeit_MB.TabStop = False
        '
        'Person_gefunden_TXT
        '
        Me.Person_gefunden_TXT.Location = New System.Drawing.Point(213, 626)
        Me.Person_gefunden_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Person_gefunden_TXT.Name = "Person_gefunden_TXT"
        Me.Person_gefunden_TXT.Size = New System.Drawing.Size(144, 26)
        Me.Person_gefunden_TXT.TabIndex = 357
        Me.Person_gefunden_TXT.TabStop = False
        '
        'Person_gefunden_BTN
        '
        Me.Person_gefunden_BTN.Location = New System.Drawing.Point(12, 582)
        Me.Person_gefunden_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Person_gefunden_BTN.Name = "Person_gefunden_BTN"
        Me.Person_gefunden_BTN.Size = New System.Drawing.Size(190, 35)
        Me.Person_gefunden_BTN.TabIndex = 358
        Me.Person_gefunden_BTN.TabStop = False
        Me.Person_gefunden_BTN.Text = "Person(en) gefunden"
        Me.Person_gefunden_BTN.UseVisualStyleBackColor = True
        '
        'Hund_zeigt_an_BTN
        '
        Me.Hund_zeigt_an_BTN.Location = New System.Drawing.Point(12, 522)
        Me.Hund_zeigt_an_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Hund_zeigt_an_BTN.Name = "Hund_zeigt_an_BTN"
        Me.Hund_zeigt_an_BTN.Size = New System.Drawing.Size(190, 35)
        Me.Hund_zeigt_an_BTN.TabIndex = 357
        Me.Hund_zeigt_an_BTN.TabStop = False
        Me.Hund_zeigt_an_BTN.Text = "Hund zeigt an"
        Me.Hund_zeigt_an_BTN.UseVisualStyleBackColor = True
        '
        'Löschen_BTN
        '
        Me.Löschen_BTN.Enabled = False
        Me.Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Löschen_BTN.Image = CType(resources.GetObject("Löschen_BTN.Image"), System.Drawing.Image)
        Me.Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Löschen_BTN.Location = New System.Drawing.Point(830, 825)
        Me.Löschen_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(158, 35)
        Me.Löschen_BTN.TabIndex = 357
        Me.Löschen_BTN.TabStop = False
        Me.Löschen_BTN.Text = "Team löschen"
        Me.Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Löschen_BTN.UseVisualStyleBackColor = True
        '
        'Hundeübersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Löschen_BTN)
        Me.Controls.Add(Me.Hundeübersicht_druck_DGV)
        Me.Controls.Add(Me.Hundelistedrucken_BTN)
        Me.Controls.Add(Me.Bearbeitung_PNL)
        Me.Controls.Add(Me.Hundeübersicht_LV)
        Me.Controls.Add(Me.Felder_leeren_BTN)
        Me.Controls.Add(Me.Neu_BTN)
        Me.Controls.Add(Me.speichern_BTN)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Hundeübersicht"
        Me.Size = New System.Drawing.Size(1492, 917)
        Me.Hunde_Strip.ResumeLayout(False)
        CType(Me.Hundeübersicht_druck_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Kommunikation_GB.ResumeLayout(False)
        Me.Kommunikation_GB.PerformLayout()
        Me.Einsatzstatus_GB.ResumeLayout(False)
        Me.einsatz_GB.ResumeLayout(False)
        Me.einsatz_GB.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Pause_GB.ResumeLayout(False)
        Me.Pause_GB.PerformLayout()
        CType(Me.Pausenzeit_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bearbeitung_PNL.ResumeLayout(False)
        Me.Bearbeitung_PNL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


End Class
