<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einsatzkräfte_Registrierung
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einsatzkräfte_Registrierung))
        Me.hinzufügen_BTN = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.organisation_LBL = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Fahrzeug_CB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Datum_lbl = New System.Windows.Forms.Label()
        Me.Organisation_Typ_CB = New System.Windows.Forms.ComboBox()
        Me.Felder_leeren_BTN = New System.Windows.Forms.Button()
        Me.DatumTXT = New System.Windows.Forms.MaskedTextBox()
        Me.Uhrlabel = New System.Windows.Forms.Label()
        Me.Stadt_CB = New System.Windows.Forms.ComboBox()
        Me.Zeit_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.neue_Einsatzkräfte_spsichern_CB = New System.Windows.Forms.CheckBox()
        Me.Name_CB = New System.Windows.Forms.ComboBox()
        Me.Wehr_OV_CB = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Organisation_CB = New System.Windows.Forms.ComboBox()
        Me.Bereitschaft_CB = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Funktion_CB = New System.Windows.Forms.ComboBox()
        Me.eintragen_BTN = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Helfer_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BOSTyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Suche_Name_Helfer_CB = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Barcode_BTN = New System.Windows.Forms.Button()
        Me.Registrierte_Einsatzkräfte_GB = New System.Windows.Forms.GroupBox()
        Me.Einsatzkräfte_DGV = New System.Windows.Forms.DataGridView()
        Me.ID_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Helfer_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Funktion_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fahrzeug_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wehr_OV_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stadt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bereitschaft_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Organisation_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Disponent_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Registrierung_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Endzeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.drucken_BTN = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Ende_GB = New System.Windows.Forms.GroupBox()
        Me.Endzeit_allen_zuweisen_CB = New System.Windows.Forms.CheckBox()
        Me.Endzeit_übernehmen_BTN = New System.Windows.Forms.Button()
        Me.Ende_txt = New System.Windows.Forms.MaskedTextBox()
        Me.Ende_Datum_Zeit_LBL = New System.Windows.Forms.Label()
        Me.Suche_Name_Einsatzkräfte_CB = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Registriere_Einsatzkräfte_Zahl_LBL = New System.Windows.Forms.Label()
        Me.Zahl_nochimEinsatz_LBL = New System.Windows.Forms.Label()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.Wecker_BTN = New System.Windows.Forms.Button()
        Me.FZ_Besatung_Info = New System.Windows.Forms.GroupBox()
        Me.FZ_Eingetragene_Helfer = New System.Windows.Forms.Label()
        Me.Besatzung_LBL = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Barcode_GB = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Helfer_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Registrierte_Einsatzkräfte_GB.SuspendLayout()
        CType(Me.Einsatzkräfte_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ende_GB.SuspendLayout()
        Me.FZ_Besatung_Info.SuspendLayout()
        Me.Barcode_GB.SuspendLayout()
        Me.SuspendLayout()
        '
        'hinzufügen_BTN
        '
        Me.hinzufügen_BTN.Enabled = False
        Me.hinzufügen_BTN.Location = New System.Drawing.Point(710, 5)
        Me.hinzufügen_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.hinzufügen_BTN.Name = "hinzufügen_BTN"
        Me.hinzufügen_BTN.Size = New System.Drawing.Size(112, 35)
        Me.hinzufügen_BTN.TabIndex = 20
        Me.hinzufügen_BTN.Text = "hinzufügen"
        Me.hinzufügen_BTN.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 32)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(223, 20)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Name ( Nachname, Vorname )"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(234, 34)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 20)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Funktion"
        '
        'organisation_LBL
        '
        Me.organisation_LBL.AutoSize = True
        Me.organisation_LBL.BackColor = System.Drawing.SystemColors.Control
        Me.organisation_LBL.Location = New System.Drawing.Point(1209, 32)
        Me.organisation_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.organisation_LBL.Name = "organisation_LBL"
        Me.organisation_LBL.Size = New System.Drawing.Size(99, 20)
        Me.organisation_LBL.TabIndex = 24
        Me.organisation_LBL.Text = "Organisation"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Fahrzeug_CB)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Datum_lbl)
        Me.GroupBox1.Controls.Add(Me.Organisation_Typ_CB)
        Me.GroupBox1.Controls.Add(Me.Felder_leeren_BTN)
        Me.GroupBox1.Controls.Add(Me.DatumTXT)
        Me.GroupBox1.Controls.Add(Me.Uhrlabel)
        Me.GroupBox1.Controls.Add(Me.Stadt_CB)
        Me.GroupBox1.Controls.Add(Me.Zeit_TXT)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.neue_Einsatzkräfte_spsichern_CB)
        Me.GroupBox1.Controls.Add(Me.Name_CB)
        Me.GroupBox1.Controls.Add(Me.Wehr_OV_CB)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Organisation_CB)
        Me.GroupBox1.Controls.Add(Me.Bereitschaft_CB)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Funktion_CB)
        Me.GroupBox1.Controls.Add(Me.eintragen_BTN)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.organisation_LBL)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 749)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(1468, 155)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eingabe"
        '
        'Fahrzeug_CB
        '
        Me.Fahrzeug_CB.FilterRule = Nothing
        Me.Fahrzeug_CB.FormattingEnabled = True
        Me.Fahrzeug_CB.Location = New System.Drawing.Point(375, 57)
        Me.Fahrzeug_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Fahrzeug_CB.Name = "Fahrzeug_CB"
        Me.Fahrzeug_CB.PropertySelector = Nothing
        Me.Fahrzeug_CB.Size = New System.Drawing.Size(180, 28)
        Me.Fahrzeug_CB.SuggestBoxHeight = 146
        Me.Fahrzeug_CB.SuggestListOrderRule = Nothing
        Me.Fahrzeug_CB.TabIndex = 36
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(32, 92)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 20)
        Me.Label12.TabIndex = 156
        Me.Label12.Text = "BOS  Typ"
        '
        'Datum_lbl
        '
        Me.Datum_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Datum_lbl.AutoSize = True
        Me.Datum_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Datum_lbl.Location = New System.Drawing.Point(285, 92)
        Me.Datum_lbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Datum_lbl.Name = "Datum_lbl"
        Me.Datum_lbl.Size = New System.Drawing.Size(59, 20)
        Me.Datum_lbl.TabIndex = 149
        Me.Datum_lbl.Text = "Datum"
        '
        'Organisation_Typ_CB
        '
        Me.Organisation_Typ_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Organisation_Typ_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Organisation_Typ_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Organisation_Typ_CB.Items.AddRange(New Object() {"ASB", "BF", "DLRG", "DRK", "FF", "JUH", "MHD", "RHS", "THW", "WF"})
        Me.Organisation_Typ_CB.Location = New System.Drawing.Point(9, 114)
        Me.Organisation_Typ_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Organisation_Typ_CB.Name = "Organisation_Typ_CB"
        Me.Organisation_Typ_CB.Size = New System.Drawing.Size(158, 28)
        Me.Organisation_Typ_CB.Sorted = True
        Me.Organisation_Typ_CB.TabIndex = 155
        '
        'Felder_leeren_BTN
        '
        Me.Felder_leeren_BTN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Felder_leeren_BTN.BackgroundImage = My.Resources.Resources.Felder_leeren
        Me.Felder_leeren_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Felder_leeren_BTN.Location = New System.Drawing.Point(1376, 17)
        Me.Felder_leeren_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Felder_leeren_BTN.Name = "Felder_leeren_BTN"
        Me.Felder_leeren_BTN.Size = New System.Drawing.Size(87, 105)
        Me.Felder_leeren_BTN.TabIndex = 125
        Me.Felder_leeren_BTN.TabStop = False
        Me.Felder_leeren_BTN.UseVisualStyleBackColor = True
        '
        'DatumTXT
        '
        Me.DatumTXT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DatumTXT.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.DatumTXT.Location = New System.Drawing.Point(266, 117)
        Me.DatumTXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DatumTXT.Mask = "00/00/0000"
        Me.DatumTXT.Name = "DatumTXT"
        Me.DatumTXT.Size = New System.Drawing.Size(97, 26)
        Me.DatumTXT.TabIndex = 148
        Me.DatumTXT.ValidatingType = GetType(Date)
        '
        'Uhrlabel
        '
        Me.Uhrlabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Uhrlabel.AutoSize = True
        Me.Uhrlabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Uhrlabel.Location = New System.Drawing.Point(204, 91)
        Me.Uhrlabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Uhrlabel.Name = "Uhrlabel"
        Me.Uhrlabel.Size = New System.Drawing.Size(36, 20)
        Me.Uhrlabel.TabIndex = 147
        Me.Uhrlabel.Text = "Zeit"
        '
        'Stadt_CB
        '
        Me.Stadt_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Stadt_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Stadt_CB.FormattingEnabled = True
        Me.Stadt_CB.Location = New System.Drawing.Point(756, 57)
        Me.Stadt_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Stadt_CB.Name = "Stadt_CB"
        Me.Stadt_CB.Size = New System.Drawing.Size(188, 28)
        Me.Stadt_CB.TabIndex = 39
        '
        'Zeit_TXT
        '
        Me.Zeit_TXT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zeit_TXT.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Zeit_TXT.Location = New System.Drawing.Point(183, 117)
        Me.Zeit_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Zeit_TXT.Mask = "00:00:99"
        Me.Zeit_TXT.Name = "Zeit_TXT"
        Me.Zeit_TXT.Size = New System.Drawing.Size(72, 26)
        Me.Zeit_TXT.TabIndex = 146
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(800, 34)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 20)
        Me.Label10.TabIndex = 130
        Me.Label10.Text = "Stadt"
        '
        'neue_Einsatzkräfte_spsichern_CB
        '
        Me.neue_Einsatzkräfte_spsichern_CB.AutoSize = True
        Me.neue_Einsatzkräfte_spsichern_CB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.neue_Einsatzkräfte_spsichern_CB.Location = New System.Drawing.Point(1005, 117)
        Me.neue_Einsatzkräfte_spsichern_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.neue_Einsatzkräfte_spsichern_CB.Name = "neue_Einsatzkräfte_spsichern_CB"
        Me.neue_Einsatzkräfte_spsichern_CB.Size = New System.Drawing.Size(395, 24)
        Me.neue_Einsatzkräfte_spsichern_CB.TabIndex = 128
        Me.neue_Einsatzkräfte_spsichern_CB.TabStop = False
        Me.neue_Einsatzkräfte_spsichern_CB.Text = "neue Einsatzkräfte in Helferliste speichern"
        Me.neue_Einsatzkräfte_spsichern_CB.UseVisualStyleBackColor = True
        '
        'Name_CB
        '
        Me.Name_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Name_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Name_CB.BackColor = System.Drawing.Color.White
        Me.Name_CB.FormattingEnabled = True
        Me.Name_CB.Location = New System.Drawing.Point(9, 57)
        Me.Name_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name_CB.Name = "Name_CB"
        Me.Name_CB.Size = New System.Drawing.Size(193, 28)
        Me.Name_CB.TabIndex = 20
        '
        'Wehr_OV_CB
        '
        Me.Wehr_OV_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Wehr_OV_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Wehr_OV_CB.FormattingEnabled = True
        Me.Wehr_OV_CB.Location = New System.Drawing.Point(567, 55)
        Me.Wehr_OV_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Wehr_OV_CB.Name = "Wehr_OV_CB"
        Me.Wehr_OV_CB.Size = New System.Drawing.Size(178, 28)
        Me.Wehr_OV_CB.TabIndex = 38
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(604, 34)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 20)
        Me.Label2.TabIndex = 123
        Me.Label2.Text = "Wehr / OV"
        '
        'Organisation_CB
        '
        Me.Organisation_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Organisation_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Organisation_CB.BackColor = System.Drawing.Color.White
        Me.Organisation_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Organisation_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Organisation_CB.FormattingEnabled = True
        Me.Organisation_CB.Items.AddRange(New Object() {"Bergwacht", "Bundeswehr", "DLRG", "Feuerwehr", "Polizei", "Rettungsdienst", "Rettungshundestaffel", "THW", "Wasserwacht"})
        Me.Organisation_CB.Location = New System.Drawing.Point(1178, 55)
        Me.Organisation_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Organisation_CB.Name = "Organisation_CB"
        Me.Organisation_CB.Size = New System.Drawing.Size(193, 28)
        Me.Organisation_CB.Sorted = True
        Me.Organisation_CB.TabIndex = 42
        Me.Organisation_CB.TabStop = False
        '
        'Bereitschaft_CB
        '
        Me.Bereitschaft_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Bereitschaft_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Bereitschaft_CB.FormattingEnabled = True
        Me.Bereitschaft_CB.Location = New System.Drawing.Point(956, 55)
        Me.Bereitschaft_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bereitschaft_CB.Name = "Bereitschaft_CB"
        Me.Bereitschaft_CB.Size = New System.Drawing.Size(211, 28)
        Me.Bereitschaft_CB.TabIndex = 40
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(970, 34)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 20)
        Me.Label7.TabIndex = 121
        Me.Label7.Text = "Bereitschaft"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(388, 34)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(167, 20)
        Me.Label6.TabIndex = 119
        Me.Label6.Text = "Fahrzeug / EVT / UHS"
        '
        'Funktion_CB
        '
        Me.Funktion_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Funktion_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Funktion_CB.BackColor = System.Drawing.Color.White
        Me.Funktion_CB.FormattingEnabled = True
        Me.Funktion_CB.Location = New System.Drawing.Point(218, 57)
        Me.Funktion_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Funktion_CB.Name = "Funktion_CB"
        Me.Funktion_CB.Size = New System.Drawing.Size(148, 28)
        Me.Funktion_CB.TabIndex = 31
        '
        'eintragen_BTN
        '
        Me.eintragen_BTN.BackColor = System.Drawing.Color.LimeGreen
        Me.eintragen_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eintragen_BTN.Location = New System.Drawing.Point(392, 111)
        Me.eintragen_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.eintragen_BTN.Name = "eintragen_BTN"
        Me.eintragen_BTN.Size = New System.Drawing.Size(588, 35)
        Me.eintragen_BTN.TabIndex = 44
        Me.eintragen_BTN.Text = "hinzufügen"
        Me.eintragen_BTN.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Helfer_DGV)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 498)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(864, 242)
        Me.GroupBox2.TabIndex = 31
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Einsatzkräfte Übersicht"
        '
        'Helfer_DGV
        '
        Me.Helfer_DGV.AllowUserToAddRows = False
        Me.Helfer_DGV.AllowUserToDeleteRows = False
        Me.Helfer_DGV.AllowUserToResizeColumns = False
        Me.Helfer_DGV.AllowUserToResizeRows = False
        Me.Helfer_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Helfer_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Helfer_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Helfer_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn8, Me.BOSTyp})
        Me.Helfer_DGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.Helfer_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Helfer_DGV.Location = New System.Drawing.Point(4, 24)
        Me.Helfer_DGV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Helfer_DGV.MultiSelect = False
        Me.Helfer_DGV.Name = "Helfer_DGV"
        Me.Helfer_DGV.RowHeadersVisible = False
        Me.Helfer_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Helfer_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Helfer_DGV.Size = New System.Drawing.Size(856, 165)
        Me.Helfer_DGV.TabIndex = 127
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
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.HeaderText = "Funktion"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 150
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn8.HeaderText = "Organisation "
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 80
        '
        'BOSTyp
        '
        Me.BOSTyp.HeaderText = "BOS-Typ"
        Me.BOSTyp.Name = "BOSTyp"
        Me.BOSTyp.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.hinzufügen_BTN)
        Me.Panel1.Controls.Add(Me.Suche_Name_Helfer_CB)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(4, 191)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(856, 46)
        Me.Panel1.TabIndex = 103
        '
        'Suche_Name_Helfer_CB
        '
        Me.Suche_Name_Helfer_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Suche_Name_Helfer_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Suche_Name_Helfer_CB.FormattingEnabled = True
        Me.Suche_Name_Helfer_CB.Location = New System.Drawing.Point(75, 6)
        Me.Suche_Name_Helfer_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Suche_Name_Helfer_CB.Name = "Suche_Name_Helfer_CB"
        Me.Suche_Name_Helfer_CB.Size = New System.Drawing.Size(283, 28)
        Me.Suche_Name_Helfer_CB.Sorted = True
        Me.Suche_Name_Helfer_CB.TabIndex = 119
        Me.Suche_Name_Helfer_CB.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 12)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 20)
        Me.Label5.TabIndex = 119
        Me.Label5.Text = "Name"
        '
        'Barcode_BTN
        '
        Me.Barcode_BTN.BackColor = System.Drawing.SystemColors.Control
        Me.Barcode_BTN.BackgroundImage = My.Resources.Resources.Barcode_scannen
        Me.Barcode_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Barcode_BTN.Location = New System.Drawing.Point(40, 43)
        Me.Barcode_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Barcode_BTN.Name = "Barcode_BTN"
        Me.Barcode_BTN.Size = New System.Drawing.Size(130, 111)
        Me.Barcode_BTN.TabIndex = 364
        Me.Barcode_BTN.TabStop = False
        Me.Barcode_BTN.UseVisualStyleBackColor = False
        '
        'Registrierte_Einsatzkräfte_GB
        '
        Me.Registrierte_Einsatzkräfte_GB.Controls.Add(Me.Einsatzkräfte_DGV)
        Me.Registrierte_Einsatzkräfte_GB.Location = New System.Drawing.Point(9, 5)
        Me.Registrierte_Einsatzkräfte_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Registrierte_Einsatzkräfte_GB.Name = "Registrierte_Einsatzkräfte_GB"
        Me.Registrierte_Einsatzkräfte_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Registrierte_Einsatzkräfte_GB.Size = New System.Drawing.Size(1473, 415)
        Me.Registrierte_Einsatzkräfte_GB.TabIndex = 33
        Me.Registrierte_Einsatzkräfte_GB.TabStop = False
        Me.Registrierte_Einsatzkräfte_GB.Text = "Registrierte Einsatzkräfte"
        '
        'Einsatzkräfte_DGV
        '
        Me.Einsatzkräfte_DGV.AllowUserToAddRows = False
        Me.Einsatzkräfte_DGV.AllowUserToDeleteRows = False
        Me.Einsatzkräfte_DGV.AllowUserToResizeColumns = False
        Me.Einsatzkräfte_DGV.AllowUserToResizeRows = False
        Me.Einsatzkräfte_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Einsatzkräfte_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Einsatzkräfte_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Einsatzkräfte_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_col, Me.Helfer_ID, Me.Name_Col, Me.Funktion_col, Me.Fahrzeug_col, Me.Wehr_OV_col, Me.Stadt, Me.Bereitschaft_col, Me.Organisation_col, Me.Disponent_col, Me.Registrierung_col, Me.Endzeit})
        Me.Einsatzkräfte_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Einsatzkräfte_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Einsatzkräfte_DGV.Location = New System.Drawing.Point(4, 24)
        Me.Einsatzkräfte_DGV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatzkräfte_DGV.Name = "Einsatzkräfte_DGV"
        Me.Einsatzkräfte_DGV.RowHeadersVisible = False
        Me.Einsatzkräfte_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Einsatzkräfte_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Einsatzkräfte_DGV.Size = New System.Drawing.Size(1465, 386)
        Me.Einsatzkräfte_DGV.TabIndex = 126
        '
        'ID_col
        '
        Me.ID_col.HeaderText = "ID"
        Me.ID_col.Name = "ID_col"
        Me.ID_col.ReadOnly = True
        Me.ID_col.Visible = False
        Me.ID_col.Width = 5
        '
        'Helfer_ID
        '
        Me.Helfer_ID.HeaderText = "HelferID"
        Me.Helfer_ID.Name = "Helfer_ID"
        Me.Helfer_ID.ReadOnly = True
        Me.Helfer_ID.Visible = False
        '
        'Name_Col
        '
        Me.Name_Col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Name_Col.HeaderText = "Name"
        Me.Name_Col.Name = "Name_Col"
        Me.Name_Col.ReadOnly = True
        '
        'Funktion_col
        '
        Me.Funktion_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Funktion_col.HeaderText = "Funktion"
        Me.Funktion_col.Name = "Funktion_col"
        Me.Funktion_col.ReadOnly = True
        Me.Funktion_col.Width = 85
        '
        'Fahrzeug_col
        '
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Fahrzeug_col.DefaultCellStyle = DataGridViewCellStyle2
        Me.Fahrzeug_col.HeaderText = "Fahrzeug"
        Me.Fahrzeug_col.Name = "Fahrzeug_col"
        Me.Fahrzeug_col.Width = 110
        '
        'Wehr_OV_col
        '
        Me.Wehr_OV_col.HeaderText = "Wehr / OV"
        Me.Wehr_OV_col.Name = "Wehr_OV_col"
        Me.Wehr_OV_col.Width = 115
        '
        'Stadt
        '
        Me.Stadt.HeaderText = "Stadt"
        Me.Stadt.Name = "Stadt"
        Me.Stadt.Width = 95
        '
        'Bereitschaft_col
        '
        Me.Bereitschaft_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Bereitschaft_col.DefaultCellStyle = DataGridViewCellStyle3
        Me.Bereitschaft_col.HeaderText = "Bereitschaft"
        Me.Bereitschaft_col.Name = "Bereitschaft_col"
        Me.Bereitschaft_col.Width = 95
        '
        'Organisation_col
        '
        Me.Organisation_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Organisation_col.DefaultCellStyle = DataGridViewCellStyle4
        Me.Organisation_col.HeaderText = "Organisation "
        Me.Organisation_col.Name = "Organisation_col"
        Me.Organisation_col.Width = 90
        '
        'Disponent_col
        '
        Me.Disponent_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Disponent_col.HeaderText = "Dispo."
        Me.Disponent_col.Name = "Disponent_col"
        Me.Disponent_col.ReadOnly = True
        Me.Disponent_col.Width = 45
        '
        'Registrierung_col
        '
        Me.Registrierung_col.HeaderText = "Registrierung"
        Me.Registrierung_col.Name = "Registrierung_col"
        Me.Registrierung_col.ReadOnly = True
        Me.Registrierung_col.Width = 110
        '
        'Endzeit
        '
        Me.Endzeit.HeaderText = "Endzeit"
        Me.Endzeit.Name = "Endzeit"
        Me.Endzeit.ReadOnly = True
        Me.Endzeit.Width = 110
        '
        'drucken_BTN
        '
        Me.drucken_BTN.BackgroundImage = My.Resources.Resources.drucker
        Me.drucken_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.drucken_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.drucken_BTN.Location = New System.Drawing.Point(1341, 429)
        Me.drucken_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.drucken_BTN.Name = "drucken_BTN"
        Me.drucken_BTN.Size = New System.Drawing.Size(130, 118)
        Me.drucken_BTN.TabIndex = 102
        Me.drucken_BTN.TabStop = False
        Me.drucken_BTN.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(579, 432)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(193, 20)
        Me.Label8.TabIndex = 103
        Me.Label8.Text = "Registrierte Einsatzkräfte:"
        '
        'Ende_GB
        '
        Me.Ende_GB.Controls.Add(Me.Endzeit_allen_zuweisen_CB)
        Me.Ende_GB.Controls.Add(Me.Endzeit_übernehmen_BTN)
        Me.Ende_GB.Controls.Add(Me.Ende_txt)
        Me.Ende_GB.Controls.Add(Me.Ende_Datum_Zeit_LBL)
        Me.Ende_GB.Enabled = False
        Me.Ende_GB.Location = New System.Drawing.Point(1083, 429)
        Me.Ende_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ende_GB.Name = "Ende_GB"
        Me.Ende_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ende_GB.Size = New System.Drawing.Size(249, 125)
        Me.Ende_GB.TabIndex = 125
        Me.Ende_GB.TabStop = False
        Me.Ende_GB.Text = "Endzeit"
        '
        'Endzeit_allen_zuweisen_CB
        '
        Me.Endzeit_allen_zuweisen_CB.AutoSize = True
        Me.Endzeit_allen_zuweisen_CB.Location = New System.Drawing.Point(4, 89)
        Me.Endzeit_allen_zuweisen_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Endzeit_allen_zuweisen_CB.Name = "Endzeit_allen_zuweisen_CB"
        Me.Endzeit_allen_zuweisen_CB.Size = New System.Drawing.Size(238, 24)
        Me.Endzeit_allen_zuweisen_CB.TabIndex = 127
        Me.Endzeit_allen_zuweisen_CB.TabStop = False
        Me.Endzeit_allen_zuweisen_CB.Text = "Allen ohne Endzeit zuweisen"
        Me.Endzeit_allen_zuweisen_CB.UseVisualStyleBackColor = True
        '
        'Endzeit_übernehmen_BTN
        '
        Me.Endzeit_übernehmen_BTN.BackgroundImage = My.Resources.Resources.harken
        Me.Endzeit_übernehmen_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Endzeit_übernehmen_BTN.Location = New System.Drawing.Point(170, 29)
        Me.Endzeit_übernehmen_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Endzeit_übernehmen_BTN.Name = "Endzeit_übernehmen_BTN"
        Me.Endzeit_übernehmen_BTN.Size = New System.Drawing.Size(46, 58)
        Me.Endzeit_übernehmen_BTN.TabIndex = 126
        Me.Endzeit_übernehmen_BTN.UseVisualStyleBackColor = True
        '
        'Ende_txt
        '
        Me.Ende_txt.BackColor = System.Drawing.SystemColors.Window
        Me.Ende_txt.Location = New System.Drawing.Point(4, 46)
        Me.Ende_txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ende_txt.Mask = "00/00/0000 00:00"
        Me.Ende_txt.Name = "Ende_txt"
        Me.Ende_txt.Size = New System.Drawing.Size(140, 26)
        Me.Ende_txt.TabIndex = 1
        Me.Ende_txt.TabStop = False
        '
        'Ende_Datum_Zeit_LBL
        '
        Me.Ende_Datum_Zeit_LBL.AutoSize = True
        Me.Ende_Datum_Zeit_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Ende_Datum_Zeit_LBL.Location = New System.Drawing.Point(9, 22)
        Me.Ende_Datum_Zeit_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Ende_Datum_Zeit_LBL.Name = "Ende_Datum_Zeit_LBL"
        Me.Ende_Datum_Zeit_LBL.Size = New System.Drawing.Size(96, 20)
        Me.Ende_Datum_Zeit_LBL.TabIndex = 112
        Me.Ende_Datum_Zeit_LBL.Text = "Datum / Zeit"
        '
        'Suche_Name_Einsatzkräfte_CB
        '
        Me.Suche_Name_Einsatzkräfte_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Suche_Name_Einsatzkräfte_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Suche_Name_Einsatzkräfte_CB.FormattingEnabled = True
        Me.Suche_Name_Einsatzkräfte_CB.Location = New System.Drawing.Point(96, 432)
        Me.Suche_Name_Einsatzkräfte_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Suche_Name_Einsatzkräfte_CB.Name = "Suche_Name_Einsatzkräfte_CB"
        Me.Suche_Name_Einsatzkräfte_CB.Size = New System.Drawing.Size(283, 28)
        Me.Suche_Name_Einsatzkräfte_CB.Sorted = True
        Me.Suche_Name_Einsatzkräfte_CB.TabIndex = 127
        Me.Suche_Name_Einsatzkräfte_CB.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(27, 438)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 20)
        Me.Label9.TabIndex = 126
        Me.Label9.Text = "Name"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(579, 462)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(127, 20)
        Me.Label11.TabIndex = 128
        Me.Label11.Text = "Noch im Einsatz:"
        '
        'Registriere_Einsatzkräfte_Zahl_LBL
        '
        Me.Registriere_Einsatzkräfte_Zahl_LBL.AutoSize = True
        Me.Registriere_Einsatzkräfte_Zahl_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Registriere_Einsatzkräfte_Zahl_LBL.Location = New System.Drawing.Point(778, 435)
        Me.Registriere_Einsatzkräfte_Zahl_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Registriere_Einsatzkräfte_Zahl_LBL.Name = "Registriere_Einsatzkräfte_Zahl_LBL"
        Me.Registriere_Einsatzkräfte_Zahl_LBL.Size = New System.Drawing.Size(33, 22)
        Me.Registriere_Einsatzkräfte_Zahl_LBL.TabIndex = 129
        Me.Registriere_Einsatzkräfte_Zahl_LBL.Text = "*-*"
        '
        'Zahl_nochimEinsatz_LBL
        '
        Me.Zahl_nochimEinsatz_LBL.AutoSize = True
        Me.Zahl_nochimEinsatz_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zahl_nochimEinsatz_LBL.Location = New System.Drawing.Point(778, 458)
        Me.Zahl_nochimEinsatz_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Zahl_nochimEinsatz_LBL.Name = "Zahl_nochimEinsatz_LBL"
        Me.Zahl_nochimEinsatz_LBL.Size = New System.Drawing.Size(33, 22)
        Me.Zahl_nochimEinsatz_LBL.TabIndex = 130
        Me.Zahl_nochimEinsatz_LBL.Text = "*-*"
        '
        'Löschen_BTN
        '
        Me.Löschen_BTN.Enabled = False
        Me.Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Löschen_BTN.Image = CType(resources.GetObject("Löschen_BTN.Image"), System.Drawing.Image)
        Me.Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Löschen_BTN.Location = New System.Drawing.Point(1104, 563)
        Me.Löschen_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(195, 35)
        Me.Löschen_BTN.TabIndex = 145
        Me.Löschen_BTN.TabStop = False
        Me.Löschen_BTN.Text = "Einsatzkraft löschen"
        Me.Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Löschen_BTN.UseVisualStyleBackColor = True
        '
        'Wecker_BTN
        '
        Me.Wecker_BTN.BackColor = System.Drawing.Color.DodgerBlue
        Me.Wecker_BTN.Enabled = False
        Me.Wecker_BTN.Location = New System.Drawing.Point(1341, 557)
        Me.Wecker_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Wecker_BTN.Name = "Wecker_BTN"
        Me.Wecker_BTN.Size = New System.Drawing.Size(112, 62)
        Me.Wecker_BTN.TabIndex = 362
        Me.Wecker_BTN.TabStop = False
        Me.Wecker_BTN.Text = "Wecker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eintragen"
        Me.Wecker_BTN.UseVisualStyleBackColor = False
        '
        'FZ_Besatung_Info
        '
        Me.FZ_Besatung_Info.Controls.Add(Me.FZ_Eingetragene_Helfer)
        Me.FZ_Besatung_Info.Controls.Add(Me.Besatzung_LBL)
        Me.FZ_Besatung_Info.Controls.Add(Me.Label13)
        Me.FZ_Besatung_Info.Controls.Add(Me.Label4)
        Me.FZ_Besatung_Info.Location = New System.Drawing.Point(892, 669)
        Me.FZ_Besatung_Info.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FZ_Besatung_Info.Name = "FZ_Besatung_Info"
        Me.FZ_Besatung_Info.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FZ_Besatung_Info.Size = New System.Drawing.Size(300, 83)
        Me.FZ_Besatung_Info.TabIndex = 363
        Me.FZ_Besatung_Info.TabStop = False
        Me.FZ_Besatung_Info.Text = "Fahrzeug Besatzung Info"
        '
        'FZ_Eingetragene_Helfer
        '
        Me.FZ_Eingetragene_Helfer.AutoSize = True
        Me.FZ_Eingetragene_Helfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FZ_Eingetragene_Helfer.Location = New System.Drawing.Point(170, 55)
        Me.FZ_Eingetragene_Helfer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FZ_Eingetragene_Helfer.Name = "FZ_Eingetragene_Helfer"
        Me.FZ_Eingetragene_Helfer.Size = New System.Drawing.Size(18, 20)
        Me.FZ_Eingetragene_Helfer.TabIndex = 365
        Me.FZ_Eingetragene_Helfer.Text = "0"
        '
        'Besatzung_LBL
        '
        Me.Besatzung_LBL.AutoSize = True
        Me.Besatzung_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Besatzung_LBL.Location = New System.Drawing.Point(170, 22)
        Me.Besatzung_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Besatzung_LBL.Name = "Besatzung_LBL"
        Me.Besatzung_LBL.Size = New System.Drawing.Size(18, 20)
        Me.Besatzung_LBL.TabIndex = 364
        Me.Besatzung_LBL.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(9, 55)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(156, 20)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Eingetragene Helfer:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 25)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Besatzung:"
        '
        'Barcode_GB
        '
        Me.Barcode_GB.Controls.Add(Me.Barcode_BTN)
        Me.Barcode_GB.Location = New System.Drawing.Point(884, 480)
        Me.Barcode_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Barcode_GB.Name = "Barcode_GB"
        Me.Barcode_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Barcode_GB.Size = New System.Drawing.Size(195, 168)
        Me.Barcode_GB.TabIndex = 365
        Me.Barcode_GB.TabStop = False
        Me.Barcode_GB.Text = "Barcode Suchfunktion"
        '
        'Einsatzkräfte_Registrierung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Barcode_GB)
        Me.Controls.Add(Me.FZ_Besatung_Info)
        Me.Controls.Add(Me.Wecker_BTN)
        Me.Controls.Add(Me.Löschen_BTN)
        Me.Controls.Add(Me.Zahl_nochimEinsatz_LBL)
        Me.Controls.Add(Me.Registriere_Einsatzkräfte_Zahl_LBL)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Suche_Name_Einsatzkräfte_CB)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Ende_GB)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.drucken_BTN)
        Me.Controls.Add(Me.Registrierte_Einsatzkräfte_GB)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Einsatzkräfte_Registrierung"
        Me.Size = New System.Drawing.Size(1496, 915)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.Helfer_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Registrierte_Einsatzkräfte_GB.ResumeLayout(False)
        CType(Me.Einsatzkräfte_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ende_GB.ResumeLayout(False)
        Me.Ende_GB.PerformLayout()
        Me.FZ_Besatung_Info.ResumeLayout(False)
        Me.FZ_Besatung_Info.PerformLayout()
        Me.Barcode_GB.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents hinzufügen_BTN As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents organisation_LBL As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents eintragen_BTN As Button
    Friend WithEvents Funktion_CB As ComboBox
    Friend WithEvents Bereitschaft_CB As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Suche_Name_Helfer_CB As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Registrierte_Einsatzkräfte_GB As GroupBox
    Friend WithEvents Organisation_CB As ComboBox
    Friend WithEvents Einsatzkräfte_DGV As DataGridView
    Friend WithEvents Wehr_OV_CB As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Felder_leeren_BTN As Button
    Friend WithEvents drucken_BTN As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents Ende_GB As GroupBox
    Friend WithEvents Ende_txt As MaskedTextBox
    Friend WithEvents Ende_Datum_Zeit_LBL As Label
    Friend WithEvents Name_CB As ComboBox
    Friend WithEvents Endzeit_übernehmen_BTN As Button
    Friend WithEvents Suche_Name_Einsatzkräfte_CB As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents neue_Einsatzkräfte_spsichern_CB As CheckBox
    Friend WithEvents Stadt_CB As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Registriere_Einsatzkräfte_Zahl_LBL As Label
    Friend WithEvents Zahl_nochimEinsatz_LBL As Label
    Friend WithEvents Helfer_DGV As DataGridView
    Friend WithEvents Löschen_BTN As Button
    Friend WithEvents Datum_lbl As Label
    Friend WithEvents DatumTXT As MaskedTextBox
    Friend WithEvents Uhrlabel As Label
    Friend WithEvents Zeit_TXT As MaskedTextBox
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents BOSTyp As DataGridViewTextBoxColumn
    Friend WithEvents Label12 As Label
    Friend WithEvents Organisation_Typ_CB As ComboBox
    Friend WithEvents Endzeit_allen_zuweisen_CB As CheckBox
    Friend WithEvents Wecker_BTN As Button
    Friend WithEvents FZ_Besatung_Info As GroupBox
    Friend WithEvents FZ_Eingetragene_Helfer As Label
    Friend WithEvents Besatzung_LBL As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Fahrzeug_CB As AutoCompleteComboBox.SuggestComboBox
    Friend WithEvents Barcode_BTN As Button
    Friend WithEvents Barcode_GB As GroupBox
    Friend WithEvents ID_col As DataGridViewTextBoxColumn
    Friend WithEvents Helfer_ID As DataGridViewTextBoxColumn
    Friend WithEvents Name_Col As DataGridViewTextBoxColumn
    Friend WithEvents Funktion_col As DataGridViewTextBoxColumn
    Friend WithEvents Fahrzeug_col As DataGridViewTextBoxColumn
    Friend WithEvents Wehr_OV_col As DataGridViewTextBoxColumn
    Friend WithEvents Stadt As DataGridViewTextBoxColumn
    Friend WithEvents Bereitschaft_col As DataGridViewTextBoxColumn
    Friend WithEvents Organisation_col As DataGridViewTextBoxColumn
    Friend WithEvents Disponent_col As DataGridViewTextBoxColumn
    Friend WithEvents Registrierung_col As DataGridViewTextBoxColumn
    Friend WithEvents Endzeit As DataGridViewTextBoxColumn
End Class
