<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fahrzeugbearbeitung
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Fahrzeugbearbeitung))
        Me.Fahrzeugliste_DGV = New System.Windows.Forms.DataGridView()
        Me.Col_Funkruf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Typ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Stadt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_WehrOV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Kennzeichen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Bereitschaft = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Organisation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_FMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Zugfahrzeug = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_AH = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_Einsatz = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.OrgaTyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FMS_Auswertung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alarmadresse_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alarmadresse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BTN_Übernehmen = New System.Windows.Forms.Button()
        Me.Trägerfahrzeug_Abfrage_CB = New System.Windows.Forms.CheckBox()
        Me.Trägerfahrzeug_CB = New System.Windows.Forms.CheckBox()
        Me.Bereitschaften_LBL = New System.Windows.Forms.Label()
        Me.Bereitschaften_CB = New System.Windows.Forms.ComboBox()
        Me.Nur_für_Einsatz_anlegen_CB = New System.Windows.Forms.CheckBox()
        Me.Organisationlist_CB = New System.Windows.Forms.ComboBox()
        Me.StadLabel = New System.Windows.Forms.Label()
        Me.WehrOv = New System.Windows.Forms.Label()
        Me.Funkruflabel = New System.Windows.Forms.Label()
        Me.Kennzeichenlabel = New System.Windows.Forms.Label()
        Me.Typlabel = New System.Windows.Forms.Label()
        Me.Kennzeichen_txt = New System.Windows.Forms.TextBox()
        Me.Funkruf_txt = New System.Windows.Forms.ComboBox()
        Me.Typ_TXT = New System.Windows.Forms.ComboBox()
        Me.OrganisationLabel = New System.Windows.Forms.Label()
        Me.Ortswehr_txt = New System.Windows.Forms.ComboBox()
        Me.Stadt_TXT = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FMS_TXT = New System.Windows.Forms.TextBox()
        Me.Felder_leeren_BTN = New System.Windows.Forms.Button()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.hinzufügen_BTN = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Fahrzeuge_Zahl_LBL = New System.Windows.Forms.Label()
        Me.Organisation_Typ_CB = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.FMS_Auswerten_CB = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Alarmadressen_LV = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        CType(Me.Fahrzeugliste_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Fahrzeugliste_DGV
        '
        Me.Fahrzeugliste_DGV.AllowUserToAddRows = False
        Me.Fahrzeugliste_DGV.AllowUserToDeleteRows = False
        Me.Fahrzeugliste_DGV.AllowUserToResizeColumns = False
        Me.Fahrzeugliste_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Fahrzeugliste_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Fahrzeugliste_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Funkruf, Me.col_Typ, Me.Col_Stadt, Me.Col_WehrOV, Me.Col_Kennzeichen, Me.Col_Bereitschaft, Me.Col_Organisation, Me.Col_FMS, Me.Col_Zugfahrzeug, Me.Col_AH, Me.Col_Einsatz, Me.OrgaTyp, Me.FMS_Auswertung, Me.Alarmadresse_Name, Me.Alarmadresse})
        Me.Fahrzeugliste_DGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.Fahrzeugliste_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Fahrzeugliste_DGV.Location = New System.Drawing.Point(0, 0)
        Me.Fahrzeugliste_DGV.Name = "Fahrzeugliste_DGV"
        Me.Fahrzeugliste_DGV.RowHeadersVisible = False
        Me.Fahrzeugliste_DGV.RowHeadersWidth = 62
        Me.Fahrzeugliste_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Fahrzeugliste_DGV.Size = New System.Drawing.Size(1304, 261)
        Me.Fahrzeugliste_DGV.TabIndex = 0
        '
        'Col_Funkruf
        '
        Me.Col_Funkruf.HeaderText = "Funkrufname"
        Me.Col_Funkruf.MinimumWidth = 8
        Me.Col_Funkruf.Name = "Col_Funkruf"
        Me.Col_Funkruf.ReadOnly = True
        Me.Col_Funkruf.Width = 150
        '
        'col_Typ
        '
        Me.col_Typ.HeaderText = "Typ"
        Me.col_Typ.MinimumWidth = 8
        Me.col_Typ.Name = "col_Typ"
        Me.col_Typ.ReadOnly = True
        Me.col_Typ.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_Typ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_Typ.Width = 150
        '
        'Col_Stadt
        '
        Me.Col_Stadt.HeaderText = "Stadt"
        Me.Col_Stadt.MinimumWidth = 8
        Me.Col_Stadt.Name = "Col_Stadt"
        Me.Col_Stadt.ReadOnly = True
        Me.Col_Stadt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_Stadt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Stadt.Width = 150
        '
        'Col_WehrOV
        '
        Me.Col_WehrOV.HeaderText = "Wehr/OV"
        Me.Col_WehrOV.MinimumWidth = 8
        Me.Col_WehrOV.Name = "Col_WehrOV"
        Me.Col_WehrOV.ReadOnly = True
        Me.Col_WehrOV.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_WehrOV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_WehrOV.Width = 150
        '
        'Col_Kennzeichen
        '
        Me.Col_Kennzeichen.HeaderText = "Kennzeichen"
        Me.Col_Kennzeichen.MinimumWidth = 8
        Me.Col_Kennzeichen.Name = "Col_Kennzeichen"
        Me.Col_Kennzeichen.ReadOnly = True
        Me.Col_Kennzeichen.Width = 150
        '
        'Col_Bereitschaft
        '
        Me.Col_Bereitschaft.HeaderText = "Bereitschaft"
        Me.Col_Bereitschaft.MinimumWidth = 8
        Me.Col_Bereitschaft.Name = "Col_Bereitschaft"
        Me.Col_Bereitschaft.ReadOnly = True
        Me.Col_Bereitschaft.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_Bereitschaft.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Bereitschaft.Width = 150
        '
        'Col_Organisation
        '
        Me.Col_Organisation.HeaderText = "Organisation"
        Me.Col_Organisation.MinimumWidth = 8
        Me.Col_Organisation.Name = "Col_Organisation"
        Me.Col_Organisation.ReadOnly = True
        Me.Col_Organisation.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_Organisation.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Organisation.Width = 150
        '
        'Col_FMS
        '
        Me.Col_FMS.HeaderText = "FMS"
        Me.Col_FMS.MinimumWidth = 8
        Me.Col_FMS.Name = "Col_FMS"
        Me.Col_FMS.ReadOnly = True
        Me.Col_FMS.Width = 60
        '
        'Col_Zugfahrzeug
        '
        Me.Col_Zugfahrzeug.HeaderText = "Zugfahrzeug"
        Me.Col_Zugfahrzeug.MinimumWidth = 8
        Me.Col_Zugfahrzeug.Name = "Col_Zugfahrzeug"
        Me.Col_Zugfahrzeug.ReadOnly = True
        Me.Col_Zugfahrzeug.Width = 80
        '
        'Col_AH
        '
        Me.Col_AH.HeaderText = "Anhänger"
        Me.Col_AH.MinimumWidth = 8
        Me.Col_AH.Name = "Col_AH"
        Me.Col_AH.ReadOnly = True
        Me.Col_AH.Width = 60
        '
        'Col_Einsatz
        '
        Me.Col_Einsatz.HeaderText = "Einsatz"
        Me.Col_Einsatz.MinimumWidth = 8
        Me.Col_Einsatz.Name = "Col_Einsatz"
        Me.Col_Einsatz.ReadOnly = True
        Me.Col_Einsatz.Width = 60
        '
        'OrgaTyp
        '
        Me.OrgaTyp.HeaderText = "Orga Typ"
        Me.OrgaTyp.MinimumWidth = 8
        Me.OrgaTyp.Name = "OrgaTyp"
        Me.OrgaTyp.ReadOnly = True
        Me.OrgaTyp.Width = 80
        '
        'FMS_Auswertung
        '
        Me.FMS_Auswertung.HeaderText = "FMS Auswer."
        Me.FMS_Auswertung.MinimumWidth = 8
        Me.FMS_Auswertung.Name = "FMS_Auswertung"
        Me.FMS_Auswertung.ReadOnly = True
        Me.FMS_Auswertung.Width = 150
        '
        'Alarmadresse_Name
        '
        Me.Alarmadresse_Name.HeaderText = "Alarmadresse"
        Me.Alarmadresse_Name.MinimumWidth = 8
        Me.Alarmadresse_Name.Name = "Alarmadresse_Name"
        Me.Alarmadresse_Name.ReadOnly = True
        Me.Alarmadresse_Name.Width = 150
        '
        'Alarmadresse
        '
        Me.Alarmadresse.HeaderText = "AlarmadresseID"
        Me.Alarmadresse.MinimumWidth = 8
        Me.Alarmadresse.Name = "Alarmadresse"
        Me.Alarmadresse.ReadOnly = True
        Me.Alarmadresse.Visible = False
        Me.Alarmadresse.Width = 150
        '
        'BTN_Übernehmen
        '
        Me.BTN_Übernehmen.Location = New System.Drawing.Point(425, 401)
        Me.BTN_Übernehmen.Name = "BTN_Übernehmen"
        Me.BTN_Übernehmen.Size = New System.Drawing.Size(214, 23)
        Me.BTN_Übernehmen.TabIndex = 1
        Me.BTN_Übernehmen.Text = "Fahrzeuge in Datenbank eintragen"
        Me.BTN_Übernehmen.UseVisualStyleBackColor = True
        '
        'Trägerfahrzeug_Abfrage_CB
        '
        Me.Trägerfahrzeug_Abfrage_CB.AutoSize = True
        Me.Trägerfahrzeug_Abfrage_CB.Enabled = False
        Me.Trägerfahrzeug_Abfrage_CB.Location = New System.Drawing.Point(355, 361)
        Me.Trägerfahrzeug_Abfrage_CB.Name = "Trägerfahrzeug_Abfrage_CB"
        Me.Trägerfahrzeug_Abfrage_CB.Size = New System.Drawing.Size(203, 17)
        Me.Trägerfahrzeug_Abfrage_CB.TabIndex = 138
        Me.Trägerfahrzeug_Abfrage_CB.TabStop = False
        Me.Trägerfahrzeug_Abfrage_CB.Text = "aut. Anhänger Abfrage bei Status 3/4"
        Me.Trägerfahrzeug_Abfrage_CB.UseVisualStyleBackColor = True
        '
        'Trägerfahrzeug_CB
        '
        Me.Trägerfahrzeug_CB.AutoSize = True
        Me.Trägerfahrzeug_CB.Location = New System.Drawing.Point(263, 360)
        Me.Trägerfahrzeug_CB.Name = "Trägerfahrzeug_CB"
        Me.Trägerfahrzeug_CB.Size = New System.Drawing.Size(86, 17)
        Me.Trägerfahrzeug_CB.TabIndex = 130
        Me.Trägerfahrzeug_CB.TabStop = False
        Me.Trägerfahrzeug_CB.Text = "Zugfahrzeug"
        Me.Trägerfahrzeug_CB.UseVisualStyleBackColor = True
        '
        'Bereitschaften_LBL
        '
        Me.Bereitschaften_LBL.AutoSize = True
        Me.Bereitschaften_LBL.Location = New System.Drawing.Point(753, 297)
        Me.Bereitschaften_LBL.Name = "Bereitschaften_LBL"
        Me.Bereitschaften_LBL.Size = New System.Drawing.Size(75, 13)
        Me.Bereitschaften_LBL.TabIndex = 137
        Me.Bereitschaften_LBL.Text = "Bereitschaften"
        '
        'Bereitschaften_CB
        '
        Me.Bereitschaften_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Bereitschaften_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Bereitschaften_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Bereitschaften_CB.FormattingEnabled = True
        Me.Bereitschaften_CB.Location = New System.Drawing.Point(740, 313)
        Me.Bereitschaften_CB.Name = "Bereitschaften_CB"
        Me.Bereitschaften_CB.Size = New System.Drawing.Size(130, 21)
        Me.Bereitschaften_CB.Sorted = True
        Me.Bereitschaften_CB.TabIndex = 128
        '
        'Nur_für_Einsatz_anlegen_CB
        '
        Me.Nur_für_Einsatz_anlegen_CB.AutoSize = True
        Me.Nur_für_Einsatz_anlegen_CB.Location = New System.Drawing.Point(564, 362)
        Me.Nur_für_Einsatz_anlegen_CB.Name = "Nur_für_Einsatz_anlegen_CB"
        Me.Nur_für_Einsatz_anlegen_CB.Size = New System.Drawing.Size(170, 17)
        Me.Nur_für_Einsatz_anlegen_CB.TabIndex = 129
        Me.Nur_für_Einsatz_anlegen_CB.TabStop = False
        Me.Nur_für_Einsatz_anlegen_CB.Text = "Nur für diesen Einsatz anlegen"
        Me.Nur_für_Einsatz_anlegen_CB.UseVisualStyleBackColor = True
        '
        'Organisationlist_CB
        '
        Me.Organisationlist_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Organisationlist_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Organisationlist_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Organisationlist_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Organisationlist_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Organisationlist_CB.Items.AddRange(New Object() {"Bergwacht", "Bundeswehr", "DLRG", "Feuerwehr", "Polizei", "Rettungsdienst", "Rettungshundestaffel", "THW", "Wasserwacht"})
        Me.Organisationlist_CB.Location = New System.Drawing.Point(12, 356)
        Me.Organisationlist_CB.Name = "Organisationlist_CB"
        Me.Organisationlist_CB.Size = New System.Drawing.Size(130, 21)
        Me.Organisationlist_CB.Sorted = True
        Me.Organisationlist_CB.TabIndex = 140
        '
        'StadLabel
        '
        Me.StadLabel.AutoSize = True
        Me.StadLabel.Location = New System.Drawing.Point(380, 297)
        Me.StadLabel.Name = "StadLabel"
        Me.StadLabel.Size = New System.Drawing.Size(32, 13)
        Me.StadLabel.TabIndex = 131
        Me.StadLabel.Text = "Stadt"
        '
        'WehrOv
        '
        Me.WehrOv.AutoSize = True
        Me.WehrOv.Location = New System.Drawing.Point(507, 298)
        Me.WehrOv.Name = "WehrOv"
        Me.WehrOv.Size = New System.Drawing.Size(69, 13)
        Me.WehrOv.TabIndex = 132
        Me.WehrOv.Text = "Ortswehr/OV"
        '
        'Funkruflabel
        '
        Me.Funkruflabel.AutoSize = True
        Me.Funkruflabel.Location = New System.Drawing.Point(33, 297)
        Me.Funkruflabel.Name = "Funkruflabel"
        Me.Funkruflabel.Size = New System.Drawing.Size(43, 13)
        Me.Funkruflabel.TabIndex = 133
        Me.Funkruflabel.Text = "Funkruf"
        '
        'Kennzeichenlabel
        '
        Me.Kennzeichenlabel.AutoSize = True
        Me.Kennzeichenlabel.Location = New System.Drawing.Point(640, 297)
        Me.Kennzeichenlabel.Name = "Kennzeichenlabel"
        Me.Kennzeichenlabel.Size = New System.Drawing.Size(69, 13)
        Me.Kennzeichenlabel.TabIndex = 134
        Me.Kennzeichenlabel.Text = "Kennzeichen"
        '
        'Typlabel
        '
        Me.Typlabel.AutoSize = True
        Me.Typlabel.Location = New System.Drawing.Point(226, 297)
        Me.Typlabel.Name = "Typlabel"
        Me.Typlabel.Size = New System.Drawing.Size(25, 13)
        Me.Typlabel.TabIndex = 135
        Me.Typlabel.Text = "Typ"
        '
        'Kennzeichen_txt
        '
        Me.Kennzeichen_txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Kennzeichen_txt.BackColor = System.Drawing.SystemColors.Window
        Me.Kennzeichen_txt.Location = New System.Drawing.Point(624, 313)
        Me.Kennzeichen_txt.Name = "Kennzeichen_txt"
        Me.Kennzeichen_txt.Size = New System.Drawing.Size(110, 20)
        Me.Kennzeichen_txt.TabIndex = 127
        '
        'Funkruf_txt
        '
        Me.Funkruf_txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Funkruf_txt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Funkruf_txt.BackColor = System.Drawing.SystemColors.Window
        Me.Funkruf_txt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Funkruf_txt.FormattingEnabled = True
        Me.Funkruf_txt.Location = New System.Drawing.Point(10, 313)
        Me.Funkruf_txt.Name = "Funkruf_txt"
        Me.Funkruf_txt.Size = New System.Drawing.Size(181, 21)
        Me.Funkruf_txt.Sorted = True
        Me.Funkruf_txt.TabIndex = 123
        '
        'Typ_TXT
        '
        Me.Typ_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Typ_TXT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Typ_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Typ_TXT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Typ_TXT.Location = New System.Drawing.Point(201, 314)
        Me.Typ_TXT.Name = "Typ_TXT"
        Me.Typ_TXT.Size = New System.Drawing.Size(106, 21)
        Me.Typ_TXT.Sorted = True
        Me.Typ_TXT.TabIndex = 124
        '
        'OrganisationLabel
        '
        Me.OrganisationLabel.AutoSize = True
        Me.OrganisationLabel.Location = New System.Drawing.Point(33, 342)
        Me.OrganisationLabel.Name = "OrganisationLabel"
        Me.OrganisationLabel.Size = New System.Drawing.Size(66, 13)
        Me.OrganisationLabel.TabIndex = 136
        Me.OrganisationLabel.Text = "Organisation"
        '
        'Ortswehr_txt
        '
        Me.Ortswehr_txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Ortswehr_txt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Ortswehr_txt.BackColor = System.Drawing.SystemColors.Window
        Me.Ortswehr_txt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Ortswehr_txt.FormattingEnabled = True
        Me.Ortswehr_txt.Location = New System.Drawing.Point(479, 314)
        Me.Ortswehr_txt.Name = "Ortswehr_txt"
        Me.Ortswehr_txt.Size = New System.Drawing.Size(140, 21)
        Me.Ortswehr_txt.Sorted = True
        Me.Ortswehr_txt.TabIndex = 126
        '
        'Stadt_TXT
        '
        Me.Stadt_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Stadt_TXT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Stadt_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Stadt_TXT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Stadt_TXT.FormattingEnabled = True
        Me.Stadt_TXT.Location = New System.Drawing.Point(313, 313)
        Me.Stadt_TXT.Name = "Stadt_TXT"
        Me.Stadt_TXT.Size = New System.Drawing.Size(160, 21)
        Me.Stadt_TXT.Sorted = True
        Me.Stadt_TXT.TabIndex = 125
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 140
        Me.Label1.Text = "FMS"
        '
        'FMS_TXT
        '
        Me.FMS_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FMS_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.FMS_TXT.Location = New System.Drawing.Point(6, 32)
        Me.FMS_TXT.MaxLength = 8
        Me.FMS_TXT.Name = "FMS_TXT"
        Me.FMS_TXT.Size = New System.Drawing.Size(62, 20)
        Me.FMS_TXT.TabIndex = 139
        '
        'Felder_leeren_BTN
        '
        Me.Felder_leeren_BTN.BackgroundImage = My.Resources.Resources.Felder_leeren
        Me.Felder_leeren_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Felder_leeren_BTN.Location = New System.Drawing.Point(980, 360)
        Me.Felder_leeren_BTN.Name = "Felder_leeren_BTN"
        Me.Felder_leeren_BTN.Size = New System.Drawing.Size(63, 64)
        Me.Felder_leeren_BTN.TabIndex = 142
        Me.Felder_leeren_BTN.TabStop = False
        Me.Felder_leeren_BTN.UseVisualStyleBackColor = True
        '
        'Löschen_BTN
        '
        Me.Löschen_BTN.Enabled = False
        Me.Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Löschen_BTN.Image = CType(resources.GetObject("Löschen_BTN.Image"), System.Drawing.Image)
        Me.Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Löschen_BTN.Location = New System.Drawing.Point(276, 264)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(131, 23)
        Me.Löschen_BTN.TabIndex = 144
        Me.Löschen_BTN.TabStop = False
        Me.Löschen_BTN.Text = "Fahrzeug entfernen"
        Me.Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Löschen_BTN.UseVisualStyleBackColor = True
        '
        'hinzufügen_BTN
        '
        Me.hinzufügen_BTN.BackColor = System.Drawing.SystemColors.Control
        Me.hinzufügen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.hinzufügen_BTN.Image = CType(resources.GetObject("hinzufügen_BTN.Image"), System.Drawing.Image)
        Me.hinzufügen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.hinzufügen_BTN.Location = New System.Drawing.Point(867, 356)
        Me.hinzufügen_BTN.Name = "hinzufügen_BTN"
        Me.hinzufügen_BTN.Size = New System.Drawing.Size(86, 23)
        Me.hinzufügen_BTN.TabIndex = 145
        Me.hinzufügen_BTN.TabStop = False
        Me.hinzufügen_BTN.Text = "hinzufügen"
        Me.hinzufügen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.hinzufügen_BTN.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(610, 342)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 146
        Me.Label2.Text = "Einsatz"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(434, 342)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 147
        Me.Label3.Text = "Anhänger"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(282, 342)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 148
        Me.Label4.Text = "Zugfahrzeug"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(412, 264)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 13)
        Me.Label5.TabIndex = 149
        Me.Label5.Text = "Eingetragene Fahrzeuge:"
        '
        'Fahrzeuge_Zahl_LBL
        '
        Me.Fahrzeuge_Zahl_LBL.AutoSize = True
        Me.Fahrzeuge_Zahl_LBL.Location = New System.Drawing.Point(544, 264)
        Me.Fahrzeuge_Zahl_LBL.Name = "Fahrzeuge_Zahl_LBL"
        Me.Fahrzeuge_Zahl_LBL.Size = New System.Drawing.Size(16, 13)
        Me.Fahrzeuge_Zahl_LBL.TabIndex = 150
        Me.Fahrzeuge_Zahl_LBL.Text = "-.-"
        '
        'Organisation_Typ_CB
        '
        Me.Organisation_Typ_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Organisation_Typ_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Organisation_Typ_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Organisation_Typ_CB.Items.AddRange(New Object() {"ASB", "BF", "DLRG", "DRK", "FF", "JUH", "MHD", "RHS", "THW", "WF"})
        Me.Organisation_Typ_CB.Location = New System.Drawing.Point(151, 356)
        Me.Organisation_Typ_CB.Name = "Organisation_Typ_CB"
        Me.Organisation_Typ_CB.Size = New System.Drawing.Size(106, 21)
        Me.Organisation_Typ_CB.Sorted = True
        Me.Organisation_Typ_CB.TabIndex = 151
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(164, 342)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 152
        Me.Label6.Text = "Organisation Typ"
        '
        'FMS_Auswerten_CB
        '
        Me.FMS_Auswerten_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FMS_Auswerten_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.FMS_Auswerten_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FMS_Auswerten_CB.FormattingEnabled = True
        Me.FMS_Auswerten_CB.Items.AddRange(New Object() {"ja", "nein", "Fragen"})
        Me.FMS_Auswerten_CB.Location = New System.Drawing.Point(86, 30)
        Me.FMS_Auswerten_CB.Name = "FMS_Auswerten_CB"
        Me.FMS_Auswerten_CB.Size = New System.Drawing.Size(87, 21)
        Me.FMS_Auswerten_CB.TabIndex = 153
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(95, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 154
        Me.Label7.Text = " Auswertung"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.FMS_Auswerten_CB)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.FMS_TXT)
        Me.GroupBox1.Location = New System.Drawing.Point(875, 283)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(173, 54)
        Me.GroupBox1.TabIndex = 155
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "FMS ( optional )"
        '
        'Alarmadressen_LV
        '
        Me.Alarmadressen_LV.CausesValidation = False
        Me.Alarmadressen_LV.CheckBoxes = True
        Me.Alarmadressen_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.Alarmadressen_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.Alarmadressen_LV.HideSelection = False
        Me.Alarmadressen_LV.Location = New System.Drawing.Point(1052, 285)
        Me.Alarmadressen_LV.Margin = New System.Windows.Forms.Padding(1)
        Me.Alarmadressen_LV.MultiSelect = False
        Me.Alarmadressen_LV.Name = "Alarmadressen_LV"
        Me.Alarmadressen_LV.ShowItemToolTips = True
        Me.Alarmadressen_LV.Size = New System.Drawing.Size(217, 139)
        Me.Alarmadressen_LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.Alarmadressen_LV.TabIndex = 368
        Me.Alarmadressen_LV.UseCompatibleStateImageBehavior = False
        Me.Alarmadressen_LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Alarmadresse"
        Me.ColumnHeader1.Width = 166
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "ID"
        Me.ColumnHeader2.Width = 0
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Anbieter"
        Me.ColumnHeader3.Width = 0
        '
        'Fahrzeugbearbeitung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1304, 424)
        Me.Controls.Add(Me.Alarmadressen_LV)
        Me.Controls.Add(Me.Löschen_BTN)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Organisation_Typ_CB)
        Me.Controls.Add(Me.Fahrzeuge_Zahl_LBL)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.hinzufügen_BTN)
        Me.Controls.Add(Me.Felder_leeren_BTN)
        Me.Controls.Add(Me.Trägerfahrzeug_Abfrage_CB)
        Me.Controls.Add(Me.Trägerfahrzeug_CB)
        Me.Controls.Add(Me.Bereitschaften_LBL)
        Me.Controls.Add(Me.Bereitschaften_CB)
        Me.Controls.Add(Me.Nur_für_Einsatz_anlegen_CB)
        Me.Controls.Add(Me.Organisationlist_CB)
        Me.Controls.Add(Me.StadLabel)
        Me.Controls.Add(Me.WehrOv)
        Me.Controls.Add(Me.Funkruflabel)
        Me.Controls.Add(Me.Kennzeichenlabel)
        Me.Controls.Add(Me.Typlabel)
        Me.Controls.Add(Me.Kennzeichen_txt)
        Me.Controls.Add(Me.Funkruf_txt)
        Me.Controls.Add(Me.Typ_TXT)
        Me.Controls.Add(Me.OrganisationLabel)
        Me.Controls.Add(Me.Ortswehr_txt)
        Me.Controls.Add(Me.Stadt_TXT)
        Me.Controls.Add(Me.BTN_Übernehmen)
        Me.Controls.Add(Me.Fahrzeugliste_DGV)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Fahrzeugbearbeitung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fahrzeugbearbeitung"
        CType(Me.Fahrzeugliste_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Fahrzeugliste_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BTN_Übernehmen As System.Windows.Forms.Button
    Friend WithEvents Trägerfahrzeug_Abfrage_CB As System.Windows.Forms.CheckBox
    Friend WithEvents Trägerfahrzeug_CB As System.Windows.Forms.CheckBox
    Friend WithEvents Bereitschaften_LBL As System.Windows.Forms.Label
    Friend WithEvents Bereitschaften_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Nur_für_Einsatz_anlegen_CB As System.Windows.Forms.CheckBox
    Friend WithEvents Organisationlist_CB As System.Windows.Forms.ComboBox
    Friend WithEvents StadLabel As System.Windows.Forms.Label
    Friend WithEvents WehrOv As System.Windows.Forms.Label
    Friend WithEvents Funkruflabel As System.Windows.Forms.Label
    Friend WithEvents Kennzeichenlabel As System.Windows.Forms.Label
    Friend WithEvents Typlabel As System.Windows.Forms.Label
    Friend WithEvents Kennzeichen_txt As System.Windows.Forms.TextBox
    Friend WithEvents Funkruf_txt As System.Windows.Forms.ComboBox
    Friend WithEvents Typ_TXT As System.Windows.Forms.ComboBox
    Friend WithEvents OrganisationLabel As System.Windows.Forms.Label
    Friend WithEvents Ortswehr_txt As System.Windows.Forms.ComboBox
    Friend WithEvents Stadt_TXT As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FMS_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Felder_leeren_BTN As System.Windows.Forms.Button
    Friend WithEvents Löschen_BTN As System.Windows.Forms.Button
    Friend WithEvents hinzufügen_BTN As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Fahrzeuge_Zahl_LBL As System.Windows.Forms.Label
    Friend WithEvents Organisation_Typ_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FMS_Auswerten_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Alarmadressen_LV As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Col_Funkruf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Typ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Stadt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_WehrOV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Kennzeichen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Bereitschaft As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Organisation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_FMS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Zugfahrzeug As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col_AH As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col_Einsatz As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents OrgaTyp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FMS_Auswertung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alarmadresse_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alarmadresse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
End Class
