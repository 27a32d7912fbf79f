<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Verbrauch
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the UserControl Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the UserControl Designer
    'It can be modified using the UserControl Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Verbrauch))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.anzahl_Verbrauch_TXT = New System.Windows.Forms.TextBox()
        Me.Verbrauch_CB = New System.Windows.Forms.ComboBox()
        Me.Verbrauch_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ENR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mengeneinheit_CH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ausgang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eingang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dispo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Einsatz_CB = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Organisationlist_CB = New System.Windows.Forms.ComboBox()
        Me.Funkruflabel = New System.Windows.Forms.Label()
        Me.OrganisationLabel = New System.Windows.Forms.Label()
        Me.Filter_GB = New System.Windows.Forms.GroupBox()
        Me.aktueller_Filter_LBL = New System.Windows.Forms.Label()
        Me.aktueller_LBL = New System.Windows.Forms.Label()
        Me.Organisation_Filter_CB = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Funkruf_filter_CB = New System.Windows.Forms.ComboBox()
        Me.Einsatz_Filter_CB = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.Drucken_BTN = New System.Windows.Forms.Button()
        Me.Felder_leeren_BTN = New System.Windows.Forms.Button()
        Me.Eingabe_PNL = New System.Windows.Forms.Panel()
        Me.Funkruf_txt = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Bemerkungen_RTB = New System.Windows.Forms.RichTextBox()
        Me.Neu_BTN = New System.Windows.Forms.Button()
        Me.Mengeneinheit_CB = New System.Windows.Forms.ComboBox()
        Me.Panel_rechts_PNL = New System.Windows.Forms.Panel()
        Me.Barcode_BTN = New System.Windows.Forms.Button()
        Me.Verbrauch_zusammengerechnet_BTN = New System.Windows.Forms.Button()
        Me.Ansicht_schließen_BTN = New System.Windows.Forms.Button()
        Me.Bemerkungen_LBL = New System.Windows.Forms.Label()
        Me.Bemerkungen_Anzeige_RTB = New System.Windows.Forms.RichTextBox()
        Me.Haupt_PNL = New System.Windows.Forms.Panel()
        Me.Verbrauch_berechnet_DGV = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Verbrauch_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Filter_GB.SuspendLayout()
        Me.Eingabe_PNL.SuspendLayout()
        Me.Panel_rechts_PNL.SuspendLayout()
        Me.Haupt_PNL.SuspendLayout()
        CType(Me.Verbrauch_berechnet_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'anzahl_Verbrauch_TXT
        '
        Me.anzahl_Verbrauch_TXT.Location = New System.Drawing.Point(15, 43)
        Me.anzahl_Verbrauch_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.anzahl_Verbrauch_TXT.MaxLength = 5
        Me.anzahl_Verbrauch_TXT.Name = "anzahl_Verbrauch_TXT"
        Me.anzahl_Verbrauch_TXT.Size = New System.Drawing.Size(54, 26)
        Me.anzahl_Verbrauch_TXT.TabIndex = 2
        '
        'Verbrauch_CB
        '
        Me.Verbrauch_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Verbrauch_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Verbrauch_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Verbrauch_CB.FormattingEnabled = True
        Me.Verbrauch_CB.Location = New System.Drawing.Point(80, 43)
        Me.Verbrauch_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Verbrauch_CB.Name = "Verbrauch_CB"
        Me.Verbrauch_CB.Size = New System.Drawing.Size(370, 28)
        Me.Verbrauch_CB.TabIndex = 4
        '
        'Verbrauch_DGV
        '
        Me.Verbrauch_DGV.AllowUserToAddRows = False
        Me.Verbrauch_DGV.AllowUserToDeleteRows = False
        Me.Verbrauch_DGV.AllowUserToResizeColumns = False
        Me.Verbrauch_DGV.AllowUserToResizeRows = False
        Me.Verbrauch_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Verbrauch_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Verbrauch_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Verbrauch_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.ENR, Me.DataGridViewTextBoxColumn2, Me.Mengeneinheit_CH, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn8, Me.Ausgang, Me.Eingang, Me.Dispo})
        Me.Verbrauch_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Verbrauch_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Verbrauch_DGV.Location = New System.Drawing.Point(0, 0)
        Me.Verbrauch_DGV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Verbrauch_DGV.MultiSelect = False
        Me.Verbrauch_DGV.Name = "Verbrauch_DGV"
        Me.Verbrauch_DGV.RowHeadersVisible = False
        Me.Verbrauch_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Verbrauch_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Verbrauch_DGV.Size = New System.Drawing.Size(1116, 783)
        Me.Verbrauch_DGV.TabIndex = 131
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 5
        '
        'ENR
        '
        Me.ENR.HeaderText = "ENR"
        Me.ENR.Name = "ENR"
        Me.ENR.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn2.HeaderText = "Anzahl"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 50
        '
        'Mengeneinheit_CH
        '
        Me.Mengeneinheit_CH.HeaderText = "M. Einheit"
        Me.Mengeneinheit_CH.Name = "Mengeneinheit_CH"
        Me.Mengeneinheit_CH.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.HeaderText = "Material"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 120
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn8.HeaderText = "FZ"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 120
        '
        'Ausgang
        '
        Me.Ausgang.HeaderText = "Datum / Zeit"
        Me.Ausgang.Name = "Ausgang"
        Me.Ausgang.ReadOnly = True
        Me.Ausgang.Width = 110
        '
        'Eingang
        '
        Me.Eingang.HeaderText = "Organisation"
        Me.Eingang.Name = "Eingang"
        Me.Eingang.ReadOnly = True
        Me.Eingang.Width = 120
        '
        'Dispo
        '
        Me.Dispo.HeaderText = "Dispo"
        Me.Dispo.Name = "Dispo"
        Me.Dispo.Width = 40
        '
        'Einsatz_CB
        '
        Me.Einsatz_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Einsatz_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Einsatz_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Einsatz_CB.FormattingEnabled = True
        Me.Einsatz_CB.Location = New System.Drawing.Point(802, 43)
        Me.Einsatz_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatz_CB.Name = "Einsatz_CB"
        Me.Einsatz_CB.Size = New System.Drawing.Size(331, 28)
        Me.Einsatz_CB.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(916, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 20)
        Me.Label1.TabIndex = 133
        Me.Label1.Text = "Einsatz:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 20)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 20)
        Me.Label2.TabIndex = 134
        Me.Label2.Text = "Anzahl"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(208, 20)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 20)
        Me.Label3.TabIndex = 135
        Me.Label3.Text = "Material"
        '
        'Organisationlist_CB
        '
        Me.Organisationlist_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Organisationlist_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Organisationlist_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Organisationlist_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Organisationlist_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Organisationlist_CB.Items.AddRange(New Object() {"Bundeswehr", "DLRG", "Feuerwehr", "Polizei", "Rettungsdienst", "Rettungshundestaffel", "THW", "Wasserwacht"})
        Me.Organisationlist_CB.Location = New System.Drawing.Point(1161, 42)
        Me.Organisationlist_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Organisationlist_CB.Name = "Organisationlist_CB"
        Me.Organisationlist_CB.Size = New System.Drawing.Size(193, 28)
        Me.Organisationlist_CB.Sorted = True
        Me.Organisationlist_CB.TabIndex = 12
        '
        'Funkruflabel
        '
        Me.Funkruflabel.AutoSize = True
        Me.Funkruflabel.Location = New System.Drawing.Point(589, 17)
        Me.Funkruflabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Funkruflabel.Name = "Funkruflabel"
        Me.Funkruflabel.Size = New System.Drawing.Size(154, 20)
        Me.Funkruflabel.TabIndex = 138
        Me.Funkruflabel.Text = "Funkruf / EVT / UHS"
        '
        'OrganisationLabel
        '
        Me.OrganisationLabel.AutoSize = True
        Me.OrganisationLabel.Location = New System.Drawing.Point(1203, 17)
        Me.OrganisationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.OrganisationLabel.Name = "OrganisationLabel"
        Me.OrganisationLabel.Size = New System.Drawing.Size(99, 20)
        Me.OrganisationLabel.TabIndex = 139
        Me.OrganisationLabel.Text = "Organisation"
        '
        'Filter_GB
        '
        Me.Filter_GB.Controls.Add(Me.aktueller_Filter_LBL)
        Me.Filter_GB.Controls.Add(Me.aktueller_LBL)
        Me.Filter_GB.Controls.Add(Me.Organisation_Filter_CB)
        Me.Filter_GB.Controls.Add(Me.Label6)
        Me.Filter_GB.Controls.Add(Me.Label5)
        Me.Filter_GB.Controls.Add(Me.Funkruf_filter_CB)
        Me.Filter_GB.Controls.Add(Me.Einsatz_Filter_CB)
        Me.Filter_GB.Controls.Add(Me.Label4)
        Me.Filter_GB.Location = New System.Drawing.Point(4, 5)
        Me.Filter_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Filter_GB.Name = "Filter_GB"
        Me.Filter_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Filter_GB.Size = New System.Drawing.Size(372, 291)
        Me.Filter_GB.TabIndex = 140
        Me.Filter_GB.TabStop = False
        Me.Filter_GB.Text = "Anzeige Filter:"
        '
        'aktueller_Filter_LBL
        '
        Me.aktueller_Filter_LBL.AutoSize = True
        Me.aktueller_Filter_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aktueller_Filter_LBL.Location = New System.Drawing.Point(165, 43)
        Me.aktueller_Filter_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.aktueller_Filter_LBL.Name = "aktueller_Filter_LBL"
        Me.aktueller_Filter_LBL.Size = New System.Drawing.Size(16, 20)
        Me.aktueller_Filter_LBL.TabIndex = 186
        Me.aktueller_Filter_LBL.Text = "-"
        '
        'aktueller_LBL
        '
        Me.aktueller_LBL.AutoSize = True
        Me.aktueller_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aktueller_LBL.Location = New System.Drawing.Point(16, 43)
        Me.aktueller_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.aktueller_LBL.Name = "aktueller_LBL"
        Me.aktueller_LBL.Size = New System.Drawing.Size(139, 20)
        Me.aktueller_LBL.TabIndex = 185
        Me.aktueller_LBL.Text = "Aktueller Filter:"
        '
        'Organisation_Filter_CB
        '
        Me.Organisation_Filter_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Organisation_Filter_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Organisation_Filter_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Organisation_Filter_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Organisation_Filter_CB.Items.AddRange(New Object() {"Bundeswehr", "DLRG", "Feuerwehr", "Polizei", "Rettungsdienst", "Rettungshundestaffel", "THW", "Wasserwacht"})
        Me.Organisation_Filter_CB.Location = New System.Drawing.Point(9, 242)
        Me.Organisation_Filter_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Organisation_Filter_CB.Name = "Organisation_Filter_CB"
        Me.Organisation_Filter_CB.Size = New System.Drawing.Size(193, 28)
        Me.Organisation_Filter_CB.Sorted = True
        Me.Organisation_Filter_CB.TabIndex = 141
        Me.Organisation_Filter_CB.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 214)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 22)
        Me.Label6.TabIndex = 142
        Me.Label6.Text = "Organisation"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 146)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 22)
        Me.Label5.TabIndex = 142
        Me.Label5.Text = "Funkruf"
        '
        'Funkruf_filter_CB
        '
        Me.Funkruf_filter_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Funkruf_filter_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Funkruf_filter_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Funkruf_filter_CB.FormattingEnabled = True
        Me.Funkruf_filter_CB.Location = New System.Drawing.Point(15, 171)
        Me.Funkruf_filter_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Funkruf_filter_CB.Name = "Funkruf_filter_CB"
        Me.Funkruf_filter_CB.Size = New System.Drawing.Size(193, 28)
        Me.Funkruf_filter_CB.Sorted = True
        Me.Funkruf_filter_CB.TabIndex = 141
        Me.Funkruf_filter_CB.TabStop = False
        '
        'Einsatz_Filter_CB
        '
        Me.Einsatz_Filter_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Einsatz_Filter_CB.FormattingEnabled = True
        Me.Einsatz_Filter_CB.Location = New System.Drawing.Point(14, 100)
        Me.Einsatz_Filter_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatz_Filter_CB.Name = "Einsatz_Filter_CB"
        Me.Einsatz_Filter_CB.Size = New System.Drawing.Size(331, 28)
        Me.Einsatz_Filter_CB.TabIndex = 141
        Me.Einsatz_Filter_CB.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 74)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 22)
        Me.Label4.TabIndex = 142
        Me.Label4.Text = "Einsatz:"
        '
        'Löschen_BTN
        '
        Me.Löschen_BTN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Löschen_BTN.Enabled = False
        Me.Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Löschen_BTN.Image = CType(resources.GetObject("Löschen_BTN.Image"), System.Drawing.Image)
        Me.Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Löschen_BTN.Location = New System.Drawing.Point(64, 738)
        Me.Löschen_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(122, 35)
        Me.Löschen_BTN.TabIndex = 145
        Me.Löschen_BTN.TabStop = False
        Me.Löschen_BTN.Text = "Löschen"
        Me.Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Löschen_BTN.UseVisualStyleBackColor = True
        '
        'Drucken_BTN
        '
        Me.Drucken_BTN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Drucken_BTN.BackgroundImage = Global.Einsatzstellenverwaltung.My.Resources.Resources.drucker
        Me.Drucken_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Drucken_BTN.Location = New System.Drawing.Point(246, 525)
        Me.Drucken_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Drucken_BTN.Name = "Drucken_BTN"
        Me.Drucken_BTN.Size = New System.Drawing.Size(130, 122)
        Me.Drucken_BTN.TabIndex = 144
        Me.Drucken_BTN.TabStop = False
        Me.Drucken_BTN.UseVisualStyleBackColor = True
        '
        'Felder_leeren_BTN
        '
        Me.Felder_leeren_BTN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Felder_leeren_BTN.BackgroundImage = Global.Einsatzstellenverwaltung.My.Resources.Resources.Felder_leeren
        Me.Felder_leeren_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Felder_leeren_BTN.Location = New System.Drawing.Point(285, 675)
        Me.Felder_leeren_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Felder_leeren_BTN.Name = "Felder_leeren_BTN"
        Me.Felder_leeren_BTN.Size = New System.Drawing.Size(94, 98)
        Me.Felder_leeren_BTN.TabIndex = 143
        Me.Felder_leeren_BTN.TabStop = False
        Me.Felder_leeren_BTN.UseVisualStyleBackColor = True
        '
        'Eingabe_PNL
        '
        Me.Eingabe_PNL.Controls.Add(Me.Funkruf_txt)
        Me.Eingabe_PNL.Controls.Add(Me.Label8)
        Me.Eingabe_PNL.Controls.Add(Me.Label7)
        Me.Eingabe_PNL.Controls.Add(Me.Bemerkungen_RTB)
        Me.Eingabe_PNL.Controls.Add(Me.Neu_BTN)
        Me.Eingabe_PNL.Controls.Add(Me.Verbrauch_CB)
        Me.Eingabe_PNL.Controls.Add(Me.Einsatz_CB)
        Me.Eingabe_PNL.Controls.Add(Me.Mengeneinheit_CB)
        Me.Eingabe_PNL.Controls.Add(Me.Label1)
        Me.Eingabe_PNL.Controls.Add(Me.anzahl_Verbrauch_TXT)
        Me.Eingabe_PNL.Controls.Add(Me.Organisationlist_CB)
        Me.Eingabe_PNL.Controls.Add(Me.Funkruflabel)
        Me.Eingabe_PNL.Controls.Add(Me.Label2)
        Me.Eingabe_PNL.Controls.Add(Me.Label3)
        Me.Eingabe_PNL.Controls.Add(Me.OrganisationLabel)
        Me.Eingabe_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Eingabe_PNL.Location = New System.Drawing.Point(0, 783)
        Me.Eingabe_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Eingabe_PNL.Name = "Eingabe_PNL"
        Me.Eingabe_PNL.Size = New System.Drawing.Size(1500, 134)
        Me.Eingabe_PNL.TabIndex = 142
        '
        'Funkruf_txt
        '
        Me.Funkruf_txt.FilterRule = Nothing
        Me.Funkruf_txt.FormattingEnabled = True
        Me.Funkruf_txt.Location = New System.Drawing.Point(570, 43)
        Me.Funkruf_txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Funkruf_txt.Name = "Funkruf_txt"
        Me.Funkruf_txt.PropertySelector = Nothing
        Me.Funkruf_txt.Size = New System.Drawing.Size(222, 28)
        Me.Funkruf_txt.SuggestBoxHeight = 146
        Me.Funkruf_txt.SuggestListOrderRule = Nothing
        Me.Funkruf_txt.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 78)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 20)
        Me.Label8.TabIndex = 133
        Me.Label8.Text = "Bemerkungen"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(456, 17)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 20)
        Me.Label7.TabIndex = 142
        Me.Label7.Text = "Mengeneinheit"
        '
        'Bemerkungen_RTB
        '
        Me.Bemerkungen_RTB.Location = New System.Drawing.Point(112, 80)
        Me.Bemerkungen_RTB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bemerkungen_RTB.Name = "Bemerkungen_RTB"
        Me.Bemerkungen_RTB.Size = New System.Drawing.Size(446, 47)
        Me.Bemerkungen_RTB.TabIndex = 132
        Me.Bemerkungen_RTB.Text = ""
        '
        'Neu_BTN
        '
        Me.Neu_BTN.BackColor = System.Drawing.SystemColors.Control
        Me.Neu_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Neu_BTN.Image = CType(resources.GetObject("Neu_BTN.Image"), System.Drawing.Image)
        Me.Neu_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Neu_BTN.Location = New System.Drawing.Point(1371, 38)
        Me.Neu_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Neu_BTN.Name = "Neu_BTN"
        Me.Neu_BTN.Size = New System.Drawing.Size(116, 35)
        Me.Neu_BTN.TabIndex = 14
        Me.Neu_BTN.Text = "Eintragen"
        Me.Neu_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Neu_BTN.UseVisualStyleBackColor = False
        '
        'Mengeneinheit_CB
        '
        Me.Mengeneinheit_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Mengeneinheit_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Mengeneinheit_CB.FormattingEnabled = True
        Me.Mengeneinheit_CB.Location = New System.Drawing.Point(471, 43)
        Me.Mengeneinheit_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Mengeneinheit_CB.Name = "Mengeneinheit_CB"
        Me.Mengeneinheit_CB.Size = New System.Drawing.Size(88, 28)
        Me.Mengeneinheit_CB.TabIndex = 6
        '
        'Panel_rechts_PNL
        '
        Me.Panel_rechts_PNL.Controls.Add(Me.Barcode_BTN)
        Me.Panel_rechts_PNL.Controls.Add(Me.Verbrauch_zusammengerechnet_BTN)
        Me.Panel_rechts_PNL.Controls.Add(Me.Ansicht_schließen_BTN)
        Me.Panel_rechts_PNL.Controls.Add(Me.Bemerkungen_LBL)
        Me.Panel_rechts_PNL.Controls.Add(Me.Felder_leeren_BTN)
        Me.Panel_rechts_PNL.Controls.Add(Me.Bemerkungen_Anzeige_RTB)
        Me.Panel_rechts_PNL.Controls.Add(Me.Filter_GB)
        Me.Panel_rechts_PNL.Controls.Add(Me.Drucken_BTN)
        Me.Panel_rechts_PNL.Controls.Add(Me.Löschen_BTN)
        Me.Panel_rechts_PNL.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_rechts_PNL.Location = New System.Drawing.Point(1116, 0)
        Me.Panel_rechts_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel_rechts_PNL.Name = "Panel_rechts_PNL"
        Me.Panel_rechts_PNL.Size = New System.Drawing.Size(384, 783)
        Me.Panel_rechts_PNL.TabIndex = 143
        '
        'Barcode_BTN
        '
        Me.Barcode_BTN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Barcode_BTN.BackColor = System.Drawing.SystemColors.Control
        Me.Barcode_BTN.BackgroundImage = Global.Einsatzstellenverwaltung.My.Resources.Resources.Barcode_scannen
        Me.Barcode_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Barcode_BTN.Location = New System.Drawing.Point(246, 305)
        Me.Barcode_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Barcode_BTN.Name = "Barcode_BTN"
        Me.Barcode_BTN.Size = New System.Drawing.Size(130, 111)
        Me.Barcode_BTN.TabIndex = 365
        Me.Barcode_BTN.TabStop = False
        Me.Barcode_BTN.UseVisualStyleBackColor = False
        '
        'Verbrauch_zusammengerechnet_BTN
        '
        Me.Verbrauch_zusammengerechnet_BTN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Verbrauch_zusammengerechnet_BTN.Location = New System.Drawing.Point(246, 429)
        Me.Verbrauch_zusammengerechnet_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Verbrauch_zusammengerechnet_BTN.Name = "Verbrauch_zusammengerechnet_BTN"
        Me.Verbrauch_zusammengerechnet_BTN.Size = New System.Drawing.Size(130, 86)
        Me.Verbrauch_zusammengerechnet_BTN.TabIndex = 147
        Me.Verbrauch_zusammengerechnet_BTN.TabStop = False
        Me.Verbrauch_zusammengerechnet_BTN.Text = "Zusammen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gerechneter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Druck"
        Me.Verbrauch_zusammengerechnet_BTN.UseVisualStyleBackColor = True
        '
        'Ansicht_schließen_BTN
        '
        Me.Ansicht_schließen_BTN.Location = New System.Drawing.Point(9, 671)
        Me.Ansicht_schließen_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ansicht_schließen_BTN.Name = "Ansicht_schließen_BTN"
        Me.Ansicht_schließen_BTN.Size = New System.Drawing.Size(210, 35)
        Me.Ansicht_schließen_BTN.TabIndex = 146
        Me.Ansicht_schließen_BTN.TabStop = False
        Me.Ansicht_schließen_BTN.Text = "Bemerkung schließen"
        Me.Ansicht_schließen_BTN.UseVisualStyleBackColor = True
        '
        'Bemerkungen_LBL
        '
        Me.Bemerkungen_LBL.AutoSize = True
        Me.Bemerkungen_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bemerkungen_LBL.Location = New System.Drawing.Point(4, 300)
        Me.Bemerkungen_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Bemerkungen_LBL.Name = "Bemerkungen_LBL"
        Me.Bemerkungen_LBL.Size = New System.Drawing.Size(112, 20)
        Me.Bemerkungen_LBL.TabIndex = 133
        Me.Bemerkungen_LBL.Text = "Bemerkungen"
        '
        'Bemerkungen_Anzeige_RTB
        '
        Me.Bemerkungen_Anzeige_RTB.Location = New System.Drawing.Point(8, 325)
        Me.Bemerkungen_Anzeige_RTB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bemerkungen_Anzeige_RTB.Name = "Bemerkungen_Anzeige_RTB"
        Me.Bemerkungen_Anzeige_RTB.ReadOnly = True
        Me.Bemerkungen_Anzeige_RTB.Size = New System.Drawing.Size(214, 335)
        Me.Bemerkungen_Anzeige_RTB.TabIndex = 132
        Me.Bemerkungen_Anzeige_RTB.Text = ""
        '
        'Haupt_PNL
        '
        Me.Haupt_PNL.Controls.Add(Me.Verbrauch_berechnet_DGV)
        Me.Haupt_PNL.Controls.Add(Me.Verbrauch_DGV)
        Me.Haupt_PNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Haupt_PNL.Location = New System.Drawing.Point(0, 0)
        Me.Haupt_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Haupt_PNL.Name = "Haupt_PNL"
        Me.Haupt_PNL.Size = New System.Drawing.Size(1116, 783)
        Me.Haupt_PNL.TabIndex = 144
        '
        'Verbrauch_berechnet_DGV
        '
        Me.Verbrauch_berechnet_DGV.AllowUserToAddRows = False
        Me.Verbrauch_berechnet_DGV.AllowUserToDeleteRows = False
        Me.Verbrauch_berechnet_DGV.AllowUserToResizeColumns = False
        Me.Verbrauch_berechnet_DGV.AllowUserToResizeRows = False
        Me.Verbrauch_berechnet_DGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Verbrauch_berechnet_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Verbrauch_berechnet_DGV.BackgroundColor = System.Drawing.Color.Yellow
        Me.Verbrauch_berechnet_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Verbrauch_berechnet_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.Verbrauch_berechnet_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Verbrauch_berechnet_DGV.Location = New System.Drawing.Point(444, 702)
        Me.Verbrauch_berechnet_DGV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Verbrauch_berechnet_DGV.MultiSelect = False
        Me.Verbrauch_berechnet_DGV.Name = "Verbrauch_berechnet_DGV"
        Me.Verbrauch_berechnet_DGV.RowHeadersVisible = False
        Me.Verbrauch_berechnet_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Verbrauch_berechnet_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Verbrauch_berechnet_DGV.Size = New System.Drawing.Size(663, 72)
        Me.Verbrauch_berechnet_DGV.TabIndex = 132
        Me.Verbrauch_berechnet_DGV.Visible = False
        '
        'ID
        '
        Me.ID.Frozen = True
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.Frozen = True
        Me.DataGridViewTextBoxColumn5.HeaderText = "ENR"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 50
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn6.HeaderText = "Anzahl"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "M. Einheit"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 80
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn9.HeaderText = "Material"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 120
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn10.HeaderText = "FZ"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 120
        '
        'Verbrauch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Haupt_PNL)
        Me.Controls.Add(Me.Panel_rechts_PNL)
        Me.Controls.Add(Me.Eingabe_PNL)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Verbrauch"
        Me.Size = New System.Drawing.Size(1500, 917)
        CType(Me.Verbrauch_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Filter_GB.ResumeLayout(False)
        Me.Filter_GB.PerformLayout()
        Me.Eingabe_PNL.ResumeLayout(False)
        Me.Eingabe_PNL.PerformLayout()
        Me.Panel_rechts_PNL.ResumeLayout(False)
        Me.Panel_rechts_PNL.PerformLayout()
        Me.Haupt_PNL.ResumeLayout(False)
        CType(Me.Verbrauch_berechnet_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anzahl_Verbrauch_TXT As TextBox
    Friend WithEvents Verbrauch_CB As ComboBox
    Friend WithEvents Verbrauch_DGV As DataGridView
    Friend WithEvents Einsatz_CB As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Organisationlist_CB As ComboBox
    Friend WithEvents Funkruflabel As Label
    Friend WithEvents OrganisationLabel As Label
    Friend WithEvents Filter_GB As GroupBox
    Friend WithEvents Organisation_Filter_CB As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Funkruf_filter_CB As ComboBox
    Friend WithEvents Einsatz_Filter_CB As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Eingabe_PNL As Panel
    Friend WithEvents Neu_BTN As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Mengeneinheit_CB As ComboBox
    Friend WithEvents Felder_leeren_BTN As Button
    Friend WithEvents Drucken_BTN As Button
    Friend WithEvents Löschen_BTN As Button
    Friend WithEvents aktueller_LBL As Label
    Friend WithEvents aktueller_Filter_LBL As Label
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents ENR As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents Mengeneinheit_CH As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents Ausgang As DataGridViewTextBoxColumn
    Friend WithEvents Eingang As DataGridViewTextBoxColumn
    Friend WithEvents Dispo As DataGridViewTextBoxColumn
    Friend WithEvents Panel_rechts_PNL As Panel
    Friend WithEvents Haupt_PNL As Panel
    Friend WithEvents Bemerkungen_LBL As Label
    Friend WithEvents Bemerkungen_Anzeige_RTB As RichTextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Bemerkungen_RTB As RichTextBox
    Friend WithEvents Ansicht_schließen_BTN As Button
    Friend WithEvents Verbrauch_berechnet_DGV As DataGridView
    Friend WithEvents Verbrauch_zusammengerechnet_BTN As Button
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents Funkruf_txt As AutoCompleteComboBox.SuggestComboBox
    Friend WithEvents Barcode_BTN As Button
End Class
