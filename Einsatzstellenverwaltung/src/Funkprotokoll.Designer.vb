<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Funkprotokoll
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Einsatzmeldungenstrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MeldungÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeldungLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerweisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Eingabe_PNL = New System.Windows.Forms.Panel()
        Me.rufvon_CB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.rufan_CB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.CBX_Status_ungleich_2_6 = New System.Windows.Forms.CheckBox()
        Me.BTN_Meldungen_ausblenden = New System.Windows.Forms.Button()
        Me.Datum_lbl = New System.Windows.Forms.Label()
        Me.DatumTXT = New System.Windows.Forms.MaskedTextBox()
        Me.Notiz_CB = New System.Windows.Forms.CheckBox()
        Me.rufanLBL = New System.Windows.Forms.Label()
        Me.rufvonLBL = New System.Windows.Forms.Label()
        Me.EinsatzmeldungändernabbrechenBTN = New System.Windows.Forms.Button()
        Me.EinsatzmeldungändernBTN = New System.Windows.Forms.Button()
        Me.Funkspruch = New System.Windows.Forms.RichTextBox()
        Me.Uhrlabel = New System.Windows.Forms.Label()
        Me.Zeit_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.MeldungLabel = New System.Windows.Forms.Label()
        Me.An = New System.Windows.Forms.Label()
        Me.Von = New System.Windows.Forms.Label()
        Me.Meldungen_DGV = New System.Windows.Forms.DataGridView()
        Me.Von_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.An_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Meldung_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zeit_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Disponent_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Datum_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.edit_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.del_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.created_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.order = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Änderung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Verweis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ansicht_PNL = New System.Windows.Forms.Panel()
        Me.Alarmierung_CB = New System.Windows.Forms.CheckBox()
        Me.Taucher_CB = New System.Windows.Forms.CheckBox()
        Me.Hunde_CB = New System.Windows.Forms.CheckBox()
        Me.Info_CB = New System.Windows.Forms.CheckBox()
        Me.Einsatz_CB = New System.Windows.Forms.CheckBox()
        Me.ASÜ_CB = New System.Windows.Forms.CheckBox()
        Me.Status_CB = New System.Windows.Forms.CheckBox()
        Me.Stärke_CB = New System.Windows.Forms.CheckBox()
        Me.Standort_CB = New System.Windows.Forms.CheckBox()
        Me.Einsatzmeldungenstrip.SuspendLayout()
        Me.Eingabe_PNL.SuspendLayout()
        CType(Me.Meldungen_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ansicht_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'Einsatzmeldungenstrip
        '
        Me.Einsatzmeldungenstrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeldungÄndernToolStripMenuItem, Me.MeldungLöschenToolStripMenuItem, Me.DetailsToolStripMenuItem, Me.VerweisToolStripMenuItem})
        Me.Einsatzmeldungenstrip.Name = "Einsatzmeldungenstrip"
        Me.Einsatzmeldungenstrip.Size = New System.Drawing.Size(167, 92)
        '
        'MeldungÄndernToolStripMenuItem
        '
        Me.MeldungÄndernToolStripMenuItem.Name = "MeldungÄndernToolStripMenuItem"
        Me.MeldungÄndernToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.MeldungÄndernToolStripMenuItem.Text = "Meldung ändern"
        '
        'MeldungLöschenToolStripMenuItem
        '
        Me.MeldungLöschenToolStripMenuItem.Name = "MeldungLöschenToolStripMenuItem"
        Me.MeldungLöschenToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.MeldungLöschenToolStripMenuItem.Text = "Meldung löschen"
        '
        'DetailsToolStripMenuItem
        '
        Me.DetailsToolStripMenuItem.Name = "DetailsToolStripMenuItem"
        Me.DetailsToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.DetailsToolStripMenuItem.Text = "Details"
        '
        'VerweisToolStripMenuItem
        '
        Me.VerweisToolStripMenuItem.Name = "VerweisToolStripMenuItem"
        Me.VerweisToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.VerweisToolStripMenuItem.Text = "Verweis öffnen"
        '
        'Eingabe_PNL
        '
        Me.Eingabe_PNL.Controls.Add(Me.rufvon_CB)
        Me.Eingabe_PNL.Controls.Add(Me.rufan_CB)
        Me.Eingabe_PNL.Controls.Add(Me.CBX_Status_ungleich_2_6)
        Me.Eingabe_PNL.Controls.Add(Me.BTN_Meldungen_ausblenden)
        Me.Eingabe_PNL.Controls.Add(Me.Datum_lbl)
        Me.Eingabe_PNL.Controls.Add(Me.DatumTXT)
        Me.Eingabe_PNL.Controls.Add(Me.Notiz_CB)
        Me.Eingabe_PNL.Controls.Add(Me.rufanLBL)
        Me.Eingabe_PNL.Controls.Add(Me.rufvonLBL)
        Me.Eingabe_PNL.Controls.Add(Me.EinsatzmeldungändernabbrechenBTN)
        Me.Eingabe_PNL.Controls.Add(Me.EinsatzmeldungändernBTN)
        Me.Eingabe_PNL.Controls.Add(Me.Funkspruch)
        Me.Eingabe_PNL.Controls.Add(Me.Uhrlabel)
        Me.Eingabe_PNL.Controls.Add(Me.Zeit_TXT)
        Me.Eingabe_PNL.Controls.Add(Me.MeldungLabel)
        Me.Eingabe_PNL.Controls.Add(Me.An)
        Me.Eingabe_PNL.Controls.Add(Me.Von)
        Me.Eingabe_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Eingabe_PNL.Location = New System.Drawing.Point(0, 503)
        Me.Eingabe_PNL.Name = "Eingabe_PNL"
        Me.Eingabe_PNL.Size = New System.Drawing.Size(995, 93)
        Me.Eingabe_PNL.TabIndex = 124
        '
        'rufvon_CB
        '
        Me.rufvon_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rufvon_CB.FilterRule = Nothing
        Me.rufvon_CB.FormattingEnabled = True
        Me.rufvon_CB.Location = New System.Drawing.Point(3, 22)
        Me.rufvon_CB.MaxDropDownItems = 5
        Me.rufvon_CB.Name = "rufvon_CB"
        Me.rufvon_CB.PropertySelector = Nothing
        Me.rufvon_CB.Size = New System.Drawing.Size(170, 21)
        Me.rufvon_CB.Sorted = True
        Me.rufvon_CB.SuggestBoxHeight = 50
        Me.rufvon_CB.SuggestListOrderRule = Nothing
        Me.rufvon_CB.TabIndex = 1
        '
        'rufan_CB
        '
        Me.rufan_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rufan_CB.FilterRule = Nothing
        Me.rufan_CB.FormattingEnabled = True
        Me.rufan_CB.Location = New System.Drawing.Point(179, 23)
        Me.rufan_CB.MaxDropDownItems = 5
        Me.rufan_CB.Name = "rufan_CB"
        Me.rufan_CB.PropertySelector = Nothing
        Me.rufan_CB.Size = New System.Drawing.Size(170, 21)
        Me.rufan_CB.Sorted = True
        Me.rufan_CB.SuggestBoxHeight = 50
        Me.rufan_CB.SuggestListOrderRule = Nothing
        Me.rufan_CB.TabIndex = 2
        '
        'CBX_Status_ungleich_2_6
        '
        Me.CBX_Status_ungleich_2_6.AutoSize = True
        Me.CBX_Status_ungleich_2_6.Location = New System.Drawing.Point(3, 73)
        Me.CBX_Status_ungleich_2_6.Name = "CBX_Status_ungleich_2_6"
        Me.CBX_Status_ungleich_2_6.Size = New System.Drawing.Size(219, 17)
        Me.CBX_Status_ungleich_2_6.TabIndex = 126
        Me.CBX_Status_ungleich_2_6.Text = "Fahrzeuge im Status 2 und 6 ausblenden"
        Me.CBX_Status_ungleich_2_6.UseVisualStyleBackColor = True
        '
        'BTN_Meldungen_ausblenden
        '
        Me.BTN_Meldungen_ausblenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Meldungen_ausblenden.Location = New System.Drawing.Point(945, -1)
        Me.BTN_Meldungen_ausblenden.Name = "BTN_Meldungen_ausblenden"
        Me.BTN_Meldungen_ausblenden.Size = New System.Drawing.Size(50, 23)
        Me.BTN_Meldungen_ausblenden.TabIndex = 125
        Me.BTN_Meldungen_ausblenden.Text = "Ansicht"
        Me.BTN_Meldungen_ausblenden.UseVisualStyleBackColor = True
        '
        'Datum_lbl
        '
        Me.Datum_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Datum_lbl.AutoSize = True
        Me.Datum_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Datum_lbl.Location = New System.Drawing.Point(873, 7)
        Me.Datum_lbl.Name = "Datum_lbl"
        Me.Datum_lbl.Size = New System.Drawing.Size(38, 13)
        Me.Datum_lbl.TabIndex = 124
        Me.Datum_lbl.Text = "Datum"
        '
        'DatumTXT
        '
        Me.DatumTXT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DatumTXT.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.DatumTXT.Location = New System.Drawing.Point(864, 23)
        Me.DatumTXT.Mask = "00/00/0000"
        Me.DatumTXT.Name = "DatumTXT"
        Me.DatumTXT.Size = New System.Drawing.Size(66, 20)
        Me.DatumTXT.TabIndex = 5
        Me.DatumTXT.ValidatingType = GetType(Date)
        '
        'Notiz_CB
        '
        Me.Notiz_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Notiz_CB.AutoSize = True
        Me.Notiz_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Notiz_CB.Location = New System.Drawing.Point(942, 25)
        Me.Notiz_CB.Name = "Notiz_CB"
        Me.Notiz_CB.Size = New System.Drawing.Size(50, 17)
        Me.Notiz_CB.TabIndex = 115
        Me.Notiz_CB.Text = "Notiz"
        Me.Notiz_CB.UseVisualStyleBackColor = True
        '
        'rufanLBL
        '
        Me.rufanLBL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rufanLBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rufanLBL.Location = New System.Drawing.Point(179, 47)
        Me.rufanLBL.Name = "rufanLBL"
        Me.rufanLBL.Size = New System.Drawing.Size(167, 13)
        Me.rufanLBL.TabIndex = 121
        Me.rufanLBL.Text = "An: ""Funkrufname"""
        Me.rufanLBL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rufvonLBL
        '
        Me.rufvonLBL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rufvonLBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rufvonLBL.Location = New System.Drawing.Point(3, 47)
        Me.rufvonLBL.Name = "rufvonLBL"
        Me.rufvonLBL.Size = New System.Drawing.Size(170, 13)
        Me.rufvonLBL.TabIndex = 120
        Me.rufvonLBL.Text = "Von: ""Funkrufname"""
        Me.rufvonLBL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'EinsatzmeldungändernabbrechenBTN
        '
        Me.EinsatzmeldungändernabbrechenBTN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EinsatzmeldungändernabbrechenBTN.BackColor = System.Drawing.Color.Red
        Me.EinsatzmeldungändernabbrechenBTN.ForeColor = System.Drawing.Color.White
        Me.EinsatzmeldungändernabbrechenBTN.Location = New System.Drawing.Point(876, 58)
        Me.EinsatzmeldungändernabbrechenBTN.Name = "EinsatzmeldungändernabbrechenBTN"
        Me.EinsatzmeldungändernabbrechenBTN.Size = New System.Drawing.Size(62, 23)
        Me.EinsatzmeldungändernabbrechenBTN.TabIndex = 119
        Me.EinsatzmeldungändernabbrechenBTN.Text = "Abbruch"
        Me.EinsatzmeldungändernabbrechenBTN.UseVisualStyleBackColor = False
        Me.EinsatzmeldungändernabbrechenBTN.Visible = False
        '
        'EinsatzmeldungändernBTN
        '
        Me.EinsatzmeldungändernBTN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EinsatzmeldungändernBTN.BackColor = System.Drawing.Color.Lime
        Me.EinsatzmeldungändernBTN.Location = New System.Drawing.Point(808, 58)
        Me.EinsatzmeldungändernBTN.Name = "EinsatzmeldungändernBTN"
        Me.EinsatzmeldungändernBTN.Size = New System.Drawing.Size(62, 23)
        Me.EinsatzmeldungändernBTN.TabIndex = 118
        Me.EinsatzmeldungändernBTN.Text = "Ändern"
        Me.EinsatzmeldungändernBTN.UseVisualStyleBackColor = False
        Me.EinsatzmeldungändernBTN.Visible = False
        '
        'Funkspruch
        '
        Me.Funkspruch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Funkspruch.BackColor = System.Drawing.SystemColors.Window
        Me.Funkspruch.Location = New System.Drawing.Point(355, 23)
        Me.Funkspruch.Name = "Funkspruch"
        Me.Funkspruch.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.Funkspruch.Size = New System.Drawing.Size(448, 67)
        Me.Funkspruch.TabIndex = 3
        Me.Funkspruch.Text = ""
        '
        'Uhrlabel
        '
        Me.Uhrlabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Uhrlabel.AutoSize = True
        Me.Uhrlabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Uhrlabel.Location = New System.Drawing.Point(819, 8)
        Me.Uhrlabel.Name = "Uhrlabel"
        Me.Uhrlabel.Size = New System.Drawing.Size(25, 13)
        Me.Uhrlabel.TabIndex = 117
        Me.Uhrlabel.Text = "Zeit"
        '
        'Zeit_TXT
        '
        Me.Zeit_TXT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zeit_TXT.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Zeit_TXT.Location = New System.Drawing.Point(809, 23)
        Me.Zeit_TXT.Mask = "00:00:99"
        Me.Zeit_TXT.Name = "Zeit_TXT"
        Me.Zeit_TXT.Size = New System.Drawing.Size(49, 20)
        Me.Zeit_TXT.TabIndex = 4
        '
        'MeldungLabel
        '
        Me.MeldungLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MeldungLabel.AutoSize = True
        Me.MeldungLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MeldungLabel.Location = New System.Drawing.Point(352, 7)
        Me.MeldungLabel.Name = "MeldungLabel"
        Me.MeldungLabel.Size = New System.Drawing.Size(48, 13)
        Me.MeldungLabel.TabIndex = 116
        Me.MeldungLabel.Text = "Meldung"
        '
        'An
        '
        Me.An.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.An.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.An.Location = New System.Drawing.Point(179, 7)
        Me.An.Name = "An"
        Me.An.Size = New System.Drawing.Size(167, 13)
        Me.An.TabIndex = 115
        Me.An.Text = "An"
        Me.An.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Von
        '
        Me.Von.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Von.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Von.Location = New System.Drawing.Point(6, 7)
        Me.Von.Name = "Von"
        Me.Von.Size = New System.Drawing.Size(167, 13)
        Me.Von.TabIndex = 114
        Me.Von.Text = "Von"
        Me.Von.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Meldungen_DGV
        '
        Me.Meldungen_DGV.AllowUserToAddRows = False
        Me.Meldungen_DGV.AllowUserToDeleteRows = False
        Me.Meldungen_DGV.AllowUserToResizeColumns = False
        Me.Meldungen_DGV.AllowUserToResizeRows = False
        Me.Meldungen_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Meldungen_DGV.BackgroundColor = System.Drawing.Color.White
        Me.Meldungen_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Meldungen_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Von_col, Me.An_col, Me.Meldung_col, Me.Zeit_col, Me.ID_col, Me.Disponent_col, Me.Datum_col, Me.edit_col, Me.del_col, Me.created_col, Me.order, Me.Änderung, Me.Verweis})
        Me.Meldungen_DGV.ContextMenuStrip = Me.Einsatzmeldungenstrip
        Me.Meldungen_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Meldungen_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Meldungen_DGV.Location = New System.Drawing.Point(0, 0)
        Me.Meldungen_DGV.MultiSelect = False
        Me.Meldungen_DGV.Name = "Meldungen_DGV"
        Me.Meldungen_DGV.ReadOnly = True
        Me.Meldungen_DGV.RowHeadersVisible = False
        Me.Meldungen_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Meldungen_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Meldungen_DGV.Size = New System.Drawing.Size(995, 503)
        Me.Meldungen_DGV.TabIndex = 125
        '
        'Von_col
        '
        Me.Von_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Von_col.HeaderText = "Von"
        Me.Von_col.Name = "Von_col"
        Me.Von_col.ReadOnly = True
        Me.Von_col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Von_col.Width = 130
        '
        'An_col
        '
        Me.An_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.An_col.HeaderText = "An"
        Me.An_col.Name = "An_col"
        Me.An_col.ReadOnly = True
        Me.An_col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.An_col.Width = 130
        '
        'Meldung_col
        '
        Me.Meldung_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Meldung_col.DefaultCellStyle = DataGridViewCellStyle1
        Me.Meldung_col.HeaderText = "Meldung"
        Me.Meldung_col.Name = "Meldung_col"
        Me.Meldung_col.ReadOnly = True
        Me.Meldung_col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Zeit_col
        '
        Me.Zeit_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Zeit_col.DefaultCellStyle = DataGridViewCellStyle2
        Me.Zeit_col.HeaderText = "Uhrzeit"
        Me.Zeit_col.Name = "Zeit_col"
        Me.Zeit_col.ReadOnly = True
        Me.Zeit_col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Zeit_col.Width = 60
        '
        'ID_col
        '
        Me.ID_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ID_col.HeaderText = "ID"
        Me.ID_col.Name = "ID_col"
        Me.ID_col.ReadOnly = True
        Me.ID_col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID_col.Visible = False
        Me.ID_col.Width = 43
        '
        'Disponent_col
        '
        Me.Disponent_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Disponent_col.HeaderText = "Disponent"
        Me.Disponent_col.Name = "Disponent_col"
        Me.Disponent_col.ReadOnly = True
        Me.Disponent_col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Disponent_col.Width = 84
        '
        'Datum_col
        '
        Me.Datum_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Datum_col.DefaultCellStyle = DataGridViewCellStyle3
        Me.Datum_col.HeaderText = "Datum"
        Me.Datum_col.Name = "Datum_col"
        Me.Datum_col.ReadOnly = True
        Me.Datum_col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Datum_col.Width = 63
        '
        'edit_col
        '
        Me.edit_col.HeaderText = "edit"
        Me.edit_col.Name = "edit_col"
        Me.edit_col.ReadOnly = True
        Me.edit_col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.edit_col.Visible = False
        '
        'del_col
        '
        Me.del_col.HeaderText = "del"
        Me.del_col.Name = "del_col"
        Me.del_col.ReadOnly = True
        Me.del_col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.del_col.Visible = False
        '
        'created_col
        '
        Me.created_col.HeaderText = "created"
        Me.created_col.Name = "created_col"
        Me.created_col.ReadOnly = True
        Me.created_col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.created_col.Visible = False
        '
        'order
        '
        Me.order.HeaderText = "order"
        Me.order.Name = "order"
        Me.order.ReadOnly = True
        Me.order.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.order.Visible = False
        '
        'Änderung
        '
        Me.Änderung.HeaderText = "aenderung"
        Me.Änderung.Name = "Änderung"
        Me.Änderung.ReadOnly = True
        Me.Änderung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Änderung.Visible = False
        '
        'Verweis
        '
        Me.Verweis.HeaderText = "Verweis"
        Me.Verweis.Name = "Verweis"
        Me.Verweis.ReadOnly = True
        Me.Verweis.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Verweis.Visible = False
        '
        'Ansicht_PNL
        '
        Me.Ansicht_PNL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ansicht_PNL.BackColor = System.Drawing.Color.Red
        Me.Ansicht_PNL.Controls.Add(Me.Alarmierung_CB)
        Me.Ansicht_PNL.Controls.Add(Me.Taucher_CB)
        Me.Ansicht_PNL.Controls.Add(Me.Hunde_CB)
        Me.Ansicht_PNL.Controls.Add(Me.Info_CB)
        Me.Ansicht_PNL.Controls.Add(Me.Einsatz_CB)
        Me.Ansicht_PNL.Controls.Add(Me.ASÜ_CB)
        Me.Ansicht_PNL.Controls.Add(Me.Status_CB)
        Me.Ansicht_PNL.Controls.Add(Me.Stärke_CB)
        Me.Ansicht_PNL.Controls.Add(Me.Standort_CB)
        Me.Ansicht_PNL.Location = New System.Drawing.Point(876, 322)
        Me.Ansicht_PNL.Name = "Ansicht_PNL"
        Me.Ansicht_PNL.Size = New System.Drawing.Size(119, 180)
        Me.Ansicht_PNL.TabIndex = 126
        Me.Ansicht_PNL.Visible = False
        '
        'Alarmierung_CB
        '
        Me.Alarmierung_CB.AutoSize = True
        Me.Alarmierung_CB.Checked = True
        Me.Alarmierung_CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Alarmierung_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Alarmierung_CB.Location = New System.Drawing.Point(3, 151)
        Me.Alarmierung_CB.Name = "Alarmierung_CB"
        Me.Alarmierung_CB.Size = New System.Drawing.Size(81, 17)
        Me.Alarmierung_CB.TabIndex = 134
        Me.Alarmierung_CB.Text = "Alarmierung"
        Me.Alarmierung_CB.UseVisualStyleBackColor = True
        Me.Alarmierung_CB.Visible = False
        '
        'Taucher_CB
        '
        Me.Taucher_CB.AutoSize = True
        Me.Taucher_CB.Checked = True
        Me.Taucher_CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Taucher_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Taucher_CB.Location = New System.Drawing.Point(3, 114)
        Me.Taucher_CB.Name = "Taucher_CB"
        Me.Taucher_CB.Size = New System.Drawing.Size(66, 17)
        Me.Taucher_CB.TabIndex = 133
        Me.Taucher_CB.Text = "Taucher"
        Me.Taucher_CB.UseVisualStyleBackColor = True
        '
        'Hunde_CB
        '
        Me.Hunde_CB.AutoSize = True
        Me.Hunde_CB.Checked = True
        Me.Hunde_CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Hunde_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Hunde_CB.Location = New System.Drawing.Point(3, 97)
        Me.Hunde_CB.Name = "Hunde_CB"
        Me.Hunde_CB.Size = New System.Drawing.Size(58, 17)
        Me.Hunde_CB.TabIndex = 132
        Me.Hunde_CB.Text = "Hunde"
        Me.Hunde_CB.UseVisualStyleBackColor = True
        '
        'Info_CB
        '
        Me.Info_CB.AutoSize = True
        Me.Info_CB.Checked = True
        Me.Info_CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Info_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Info_CB.Location = New System.Drawing.Point(3, 132)
        Me.Info_CB.Name = "Info_CB"
        Me.Info_CB.Size = New System.Drawing.Size(72, 17)
        Me.Info_CB.TabIndex = 131
        Me.Info_CB.Text = "Sonstiges"
        Me.Info_CB.UseVisualStyleBackColor = True
        '
        'Einsatz_CB
        '
        Me.Einsatz_CB.AutoSize = True
        Me.Einsatz_CB.Checked = True
        Me.Einsatz_CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Einsatz_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Einsatz_CB.Location = New System.Drawing.Point(3, 80)
        Me.Einsatz_CB.Name = "Einsatz_CB"
        Me.Einsatz_CB.Size = New System.Drawing.Size(77, 17)
        Me.Einsatz_CB.TabIndex = 130
        Me.Einsatz_CB.Text = "Einsatzinfo"
        Me.Einsatz_CB.UseVisualStyleBackColor = True
        '
        'ASÜ_CB
        '
        Me.ASÜ_CB.AutoSize = True
        Me.ASÜ_CB.Checked = True
        Me.ASÜ_CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ASÜ_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ASÜ_CB.Location = New System.Drawing.Point(3, 62)
        Me.ASÜ_CB.Name = "ASÜ_CB"
        Me.ASÜ_CB.Size = New System.Drawing.Size(90, 17)
        Me.ASÜ_CB.TabIndex = 129
        Me.ASÜ_CB.Text = "Atemschutzü."
        Me.ASÜ_CB.UseVisualStyleBackColor = True
        '
        'Status_CB
        '
        Me.Status_CB.AutoSize = True
        Me.Status_CB.Checked = True
        Me.Status_CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Status_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Status_CB.Location = New System.Drawing.Point(3, 45)
        Me.Status_CB.Name = "Status_CB"
        Me.Status_CB.Size = New System.Drawing.Size(59, 17)
        Me.Status_CB.TabIndex = 128
        Me.Status_CB.Text = "Status "
        Me.Status_CB.UseVisualStyleBackColor = True
        '
        'Stärke_CB
        '
        Me.Stärke_CB.AutoSize = True
        Me.Stärke_CB.Checked = True
        Me.Stärke_CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Stärke_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Stärke_CB.Location = New System.Drawing.Point(3, 27)
        Me.Stärke_CB.Name = "Stärke_CB"
        Me.Stärke_CB.Size = New System.Drawing.Size(57, 17)
        Me.Stärke_CB.TabIndex = 127
        Me.Stärke_CB.Text = "Stärke"
        Me.Stärke_CB.UseVisualStyleBackColor = True
        '
        'Standort_CB
        '
        Me.Standort_CB.AutoSize = True
        Me.Standort_CB.Checked = True
        Me.Standort_CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Standort_CB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Standort_CB.Location = New System.Drawing.Point(3, 7)
        Me.Standort_CB.Name = "Standort_CB"
        Me.Standort_CB.Size = New System.Drawing.Size(66, 17)
        Me.Standort_CB.TabIndex = 126
        Me.Standort_CB.Text = "Standort"
        Me.Standort_CB.UseVisualStyleBackColor = True
        '
        'Funkprotokoll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Ansicht_PNL)
        Me.Controls.Add(Me.Meldungen_DGV)
        Me.Controls.Add(Me.Eingabe_PNL)
        Me.Name = "Funkprotokoll"
        Me.Size = New System.Drawing.Size(995, 596)
        Me.Einsatzmeldungenstrip.ResumeLayout(False)
        Me.Eingabe_PNL.ResumeLayout(False)
        Me.Eingabe_PNL.PerformLayout()
        CType(Me.Meldungen_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ansicht_PNL.ResumeLayout(False)
        Me.Ansicht_PNL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Einsatzmeldungenstrip As ContextMenuStrip
    Friend WithEvents MeldungÄndernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MeldungLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Eingabe_PNL As Panel
    Friend WithEvents rufanLBL As Label
    Friend WithEvents rufvonLBL As Label
    Friend WithEvents EinsatzmeldungändernabbrechenBTN As Button
    Friend WithEvents EinsatzmeldungändernBTN As Button
    Friend WithEvents Funkspruch As RichTextBox
    Friend WithEvents Uhrlabel As Label
    Friend WithEvents Zeit_TXT As MaskedTextBox
    Friend WithEvents MeldungLabel As Label
    Friend WithEvents An As Label
    Friend WithEvents Von As Label
    Friend WithEvents Meldungen_DGV As DataGridView
    Friend WithEvents Notiz_CB As CheckBox
    Friend WithEvents DatumTXT As MaskedTextBox
    Friend WithEvents Datum_lbl As Label
    Friend WithEvents BTN_Meldungen_ausblenden As Button
    Friend WithEvents Ansicht_PNL As Panel
    Friend WithEvents Status_CB As CheckBox
    Friend WithEvents Stärke_CB As CheckBox
    Friend WithEvents Standort_CB As CheckBox
    Friend WithEvents Einsatz_CB As CheckBox
    Friend WithEvents ASÜ_CB As CheckBox
    Friend WithEvents Info_CB As CheckBox
    Friend WithEvents Hunde_CB As CheckBox
    Friend WithEvents DetailsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Taucher_CB As CheckBox
    Friend WithEvents CBX_Status_ungleich_2_6 As CheckBox
    Friend WithEvents Alarmierung_CB As CheckBox
    Friend WithEvents VerweisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents rufan_CB As AutoCompleteComboBox.SuggestComboBox
    Friend WithEvents rufvon_CB As AutoCompleteComboBox.SuggestComboBox
    Friend WithEvents Von_col As DataGridViewTextBoxColumn
    Friend WithEvents An_col As DataGridViewTextBoxColumn
    Friend WithEvents Meldung_col As DataGridViewTextBoxColumn
    Friend WithEvents Zeit_col As DataGridViewTextBoxColumn
    Friend WithEvents ID_col As DataGridViewTextBoxColumn
    Friend WithEvents Disponent_col As DataGridViewTextBoxColumn
    Friend WithEvents Datum_col As DataGridViewTextBoxColumn
    Friend WithEvents edit_col As DataGridViewTextBoxColumn
    Friend WithEvents del_col As DataGridViewTextBoxColumn
    Friend WithEvents created_col As DataGridViewTextBoxColumn
    Friend WithEvents order As DataGridViewTextBoxColumn
    Friend WithEvents Änderung As DataGridViewTextBoxColumn
    Friend WithEvents Verweis As DataGridViewTextBoxColumn
End Class
