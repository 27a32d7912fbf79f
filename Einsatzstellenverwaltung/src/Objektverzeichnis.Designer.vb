Partial Class Objektverzeichnis
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Objektverzeichnis))
        Me.lesen_PNL = New System.Windows.Forms.Panel()
        Me.lbl_geocode_warning = New System.Windows.Forms.Label()
        Me.Telefon2_LBL = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Fax_LBL = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.PLZ_LBL = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Datum_LBL = New System.Windows.Forms.Label()
        Me.Objektdrucken_BTN = New System.Windows.Forms.Button()
        Me.Karte_BTN = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Erstellt_LBL = New System.Windows.Forms.Label()
        Me.Handy_LBL = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Ansprechpartner_LBL = New System.Windows.Forms.Label()
        Me.Telefon1_LBL = New System.Windows.Forms.Label()
        Me.Ort_LBL = New System.Windows.Forms.Label()
        Me.Straße_LBL = New System.Windows.Forms.Label()
        Me.Objektnr_LBL = New System.Windows.Forms.Label()
        Me.Hinweis_LBL = New System.Windows.Forms.Label()
        Me.Objektart_LBL = New System.Windows.Forms.Label()
        Me.Objekt_LBL = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Personalbestand_LBL = New System.Windows.Forms.Label()
        Me.Patienten_LBL = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Bewohner_LBL = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Mitarbeiter_LBL = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Notunterkunft_PNL = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.liegend_LBL = New System.Windows.Forms.Label()
        Me.intensiv_LBL = New System.Windows.Forms.Label()
        Me.sitzend_LBL = New System.Windows.Forms.Label()
        Me.Notunterkunft_LBL = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Gefahrgut_LBL = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Photovoltaikanlage_LBL = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Wasserentnahmestelle_LBL = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Behandlungsplatz_LBL = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.FSK_LBL = New System.Windows.Forms.Label()
        Me.bearbeiten_PNL = New System.Windows.Forms.Panel()
        Me.Taktische_Zeichen_BTN = New System.Windows.Forms.Button()
        Me.Koordinaten_GB = New System.Windows.Forms.GroupBox()
        Me.Lng_TXT = New System.Windows.Forms.TextBox()
        Me.Koordinate_CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AufKoordinateWartenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Lat_TXT = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Objektart_CB = New System.Windows.Forms.ComboBox()
        Me.Telefon2_TXT = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.PLZ_BTN = New System.Windows.Forms.Button()
        Me.PLZ_TXT = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.bearbeiten2_PNL = New System.Windows.Forms.Panel()
        Me.Bewohner_TXT = New System.Windows.Forms.TextBox()
        Me.Mitarbeiter_TXt = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Pat_TXT = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Notunterkunft_bearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.liegend_TXT = New System.Windows.Forms.TextBox()
        Me.sitzend_TXT = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.intensiv_TXT = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Notunterkunft_CB = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Photovoltaikanlage_CB = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Gefahrgut_CB = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Hydrant_CB = New System.Windows.Forms.CheckBox()
        Me.offeneWas_CB = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Behandlungsplatz_CB = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.FWschlüsselkasten_CB = New System.Windows.Forms.CheckBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Objektvariabel_BTN = New System.Windows.Forms.Button()
        Me.ObjektabbruchBTN = New System.Windows.Forms.Button()
        Me.Fax_TXT = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Hausnummer_TXT = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Handy_TXT = New System.Windows.Forms.TextBox()
        Me.Telefon1_TXT = New System.Windows.Forms.TextBox()
        Me.Ort_TXT = New System.Windows.Forms.TextBox()
        Me.Straße_TXT = New System.Windows.Forms.TextBox()
        Me.Hinweis_TXT = New System.Windows.Forms.TextBox()
        Me.Objektnr_TXT = New System.Windows.Forms.TextBox()
        Me.Objekt_TXT = New System.Windows.Forms.TextBox()
        Me.Ansprechpartner_TXT = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.gefahrstoff_GB = New System.Windows.Forms.GroupBox()
        Me.Gefahrstoff_RB = New System.Windows.Forms.RichTextBox()
        Me.Objekt_MSP = New System.Windows.Forms.MenuStrip()
        Me.MenüToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleObjekteLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeocodingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktuellesObjektToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleObjekteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ÜberprüfungAllerObjekteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Dateien_LB = New System.Windows.Forms.ListBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Dateien_verwaltung_PNL = New System.Windows.Forms.Panel()
        Me.Datei_löschen_BTN = New System.Windows.Forms.Button()
        Me.Datei_hinzufügen_BTN = New System.Windows.Forms.Button()
        Me.Objekt_LV = New System.Windows.Forms.ListView()
        Me.Objekt_ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Objekt_Art = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Objekt_Name = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Ort = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Objekt_NR = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Lat = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lng = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Filter_GB = New System.Windows.Forms.GroupBox()
        Me.Filter_Notunterkunft_LBL = New System.Windows.Forms.Label()
        Me.Filter_Art_CB = New System.Windows.Forms.ComboBox()
        Me.Filter_Objekt_CB = New System.Windows.Forms.ComboBox()
        Me.Filter_Notunterkunft_CB = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.aktueller_Filter_LBL = New System.Windows.Forms.Label()
        Me.Dateien_PNL = New System.Windows.Forms.Panel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lesen_PNL.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Notunterkunft_PNL.SuspendLayout()
        Me.bearbeiten_PNL.SuspendLayout()
        Me.Koordinaten_GB.SuspendLayout()
        Me.Koordinate_CMS.SuspendLayout()
        Me.bearbeiten2_PNL.SuspendLayout()
        Me.Notunterkunft_bearbeitung_PNL.SuspendLayout()
        Me.gefahrstoff_GB.SuspendLayout()
        Me.Objekt_MSP.SuspendLayout()
        Me.Dateien_verwaltung_PNL.SuspendLayout()
        Me.Filter_GB.SuspendLayout()
        Me.Dateien_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'lesen_PNL
        '
        Me.lesen_PNL.Controls.Add(Me.lbl_geocode_warning)
        Me.lesen_PNL.Controls.Add(Me.Telefon2_LBL)
        Me.lesen_PNL.Controls.Add(Me.Label54)
        Me.lesen_PNL.Controls.Add(Me.Fax_LBL)
        Me.lesen_PNL.Controls.Add(Me.Label51)
        Me.lesen_PNL.Controls.Add(Me.PLZ_LBL)
        Me.lesen_PNL.Controls.Add(Me.Label50)
        Me.lesen_PNL.Controls.Add(Me.Datum_LBL)
        Me.lesen_PNL.Controls.Add(Me.Objektdrucken_BTN)
        Me.lesen_PNL.Controls.Add(Me.Karte_BTN)
        Me.lesen_PNL.Controls.Add(Me.Label32)
        Me.lesen_PNL.Controls.Add(Me.Erstellt_LBL)
        Me.lesen_PNL.Controls.Add(Me.Handy_LBL)
        Me.lesen_PNL.Controls.Add(Me.Label34)
        Me.lesen_PNL.Controls.Add(Me.Ansprechpartner_LBL)
        Me.lesen_PNL.Controls.Add(Me.Telefon1_LBL)
        Me.lesen_PNL.Controls.Add(Me.Ort_LBL)
        Me.lesen_PNL.Controls.Add(Me.Straße_LBL)
        Me.lesen_PNL.Controls.Add(Me.Objektnr_LBL)
        Me.lesen_PNL.Controls.Add(Me.Hinweis_LBL)
        Me.lesen_PNL.Controls.Add(Me.Objektart_LBL)
        Me.lesen_PNL.Controls.Add(Me.Objekt_LBL)
        Me.lesen_PNL.Controls.Add(Me.Label7)
        Me.lesen_PNL.Controls.Add(Me.Label8)
        Me.lesen_PNL.Controls.Add(Me.Label9)
        Me.lesen_PNL.Controls.Add(Me.Label10)
        Me.lesen_PNL.Controls.Add(Me.Label5)
        Me.lesen_PNL.Controls.Add(Me.Label4)
        Me.lesen_PNL.Controls.Add(Me.Label3)
        Me.lesen_PNL.Controls.Add(Me.Label2)
        Me.lesen_PNL.Controls.Add(Me.Label1)
        Me.lesen_PNL.Controls.Add(Me.GroupBox1)
        Me.lesen_PNL.Location = New System.Drawing.Point(4, 29)
        Me.lesen_PNL.Name = "lesen_PNL"
        Me.lesen_PNL.Size = New System.Drawing.Size(441, 563)
        Me.lesen_PNL.TabIndex = 111
        '
        'lbl_geocode_warning
        '
        Me.lbl_geocode_warning.BackColor = System.Drawing.Color.Yellow
        Me.lbl_geocode_warning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_geocode_warning.ForeColor = System.Drawing.Color.Red
        Me.lbl_geocode_warning.Location = New System.Drawing.Point(23, 167)
        Me.lbl_geocode_warning.Name = "lbl_geocode_warning"
        Me.lbl_geocode_warning.Size = New System.Drawing.Size(396, 71)
        Me.lbl_geocode_warning.TabIndex = 0
        Me.lbl_geocode_warning.Text = "Aktuell werden die Koordinaten der Objekte ermittelt.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "In dieser Zeit können Sie die Software" &
    " nicht nutzen !"
        Me.lbl_geocode_warning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_geocode_warning.Visible = False
        '
        'Telefon2_LBL
        '
        Me.Telefon2_LBL.AutoSize = True
        Me.Telefon2_LBL.Location = New System.Drawing.Point(135, 210)
        Me.Telefon2_LBL.Name = "Telefon2_LBL"
        Me.Telefon2_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Telefon2_LBL.TabIndex = 159
        Me.Telefon2_LBL.Text = "-"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(3, 210)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(52, 13)
        Me.Label54.TabIndex = 158
        Me.Label54.Text = "Telefon 2"
        '
        'Fax_LBL
        '
        Me.Fax_LBL.AutoSize = True
        Me.Fax_LBL.Location = New System.Drawing.Point(135, 250)
        Me.Fax_LBL.Name = "Fax_LBL"
        Me.Fax_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Fax_LBL.TabIndex = 157
        Me.Fax_LBL.Text = "-"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(3, 250)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(24, 13)
        Me.Label51.TabIndex = 156
        Me.Label51.Text = "Fax"
        '
        'PLZ_LBL
        '
        Me.PLZ_LBL.AutoSize = True
        Me.PLZ_LBL.Location = New System.Drawing.Point(135, 146)
        Me.PLZ_LBL.Name = "PLZ_LBL"
        Me.PLZ_LBL.Size = New System.Drawing.Size(10, 13)
        Me.PLZ_LBL.TabIndex = 155
        Me.PLZ_LBL.Text = "-"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(3, 145)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(27, 13)
        Me.Label50.TabIndex = 154
        Me.Label50.Text = "PLZ"
        '
        'Datum_LBL
        '
        Me.Datum_LBL.AutoSize = True
        Me.Datum_LBL.Location = New System.Drawing.Point(133, 482)
        Me.Datum_LBL.Name = "Datum_LBL"
        Me.Datum_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Datum_LBL.TabIndex = 153
        Me.Datum_LBL.Text = "-"
        '
        'Objektdrucken_BTN
        '
        Me.Objektdrucken_BTN.BackgroundImage = CType(resources.GetObject("Objektdrucken_BTN.BackgroundImage"), System.Drawing.Image)
        Me.Objektdrucken_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Objektdrucken_BTN.Enabled = False
        Me.Objektdrucken_BTN.Location = New System.Drawing.Point(338, 80)
        Me.Objektdrucken_BTN.Name = "Objektdrucken_BTN"
        Me.Objektdrucken_BTN.Size = New System.Drawing.Size(80, 65)
        Me.Objektdrucken_BTN.TabIndex = 101
        Me.Objektdrucken_BTN.TabStop = False
        Me.Objektdrucken_BTN.UseVisualStyleBackColor = True
        '
        'Karte_BTN
        '
        Me.Karte_BTN.Enabled = False
        Me.Karte_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Karte_BTN.ForeColor = System.Drawing.Color.Red
        Me.Karte_BTN.Image = My.Resources.Resources.lagekarte_anzeigen
        Me.Karte_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Karte_BTN.Location = New System.Drawing.Point(338, 10)
        Me.Karte_BTN.Name = "Karte_BTN"
        Me.Karte_BTN.Size = New System.Drawing.Size(80, 65)
        Me.Karte_BTN.TabIndex = 149
        Me.Karte_BTN.Text = ">"
        Me.Karte_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Karte_BTN.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(4, 482)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 13)
        Me.Label32.TabIndex = 152
        Me.Label32.Text = "Datum"
        '
        'Erstellt_LBL
        '
        Me.Erstellt_LBL.AutoSize = True
        Me.Erstellt_LBL.Location = New System.Drawing.Point(135, 460)
        Me.Erstellt_LBL.Name = "Erstellt_LBL"
        Me.Erstellt_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Erstellt_LBL.TabIndex = 151
        Me.Erstellt_LBL.Text = "-"
        '
        'Handy_LBL
        '
        Me.Handy_LBL.AutoSize = True
        Me.Handy_LBL.Location = New System.Drawing.Point(135, 231)
        Me.Handy_LBL.Name = "Handy_LBL"
        Me.Handy_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Handy_LBL.TabIndex = 143
        Me.Handy_LBL.Text = "-"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(3, 460)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(62, 13)
        Me.Label34.TabIndex = 150
        Me.Label34.Text = "Erstellt  von"
        '
        'Ansprechpartner_LBL
        '
        Me.Ansprechpartner_LBL.AutoSize = True
        Me.Ansprechpartner_LBL.Location = New System.Drawing.Point(135, 165)
        Me.Ansprechpartner_LBL.Name = "Ansprechpartner_LBL"
        Me.Ansprechpartner_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Ansprechpartner_LBL.TabIndex = 142
        Me.Ansprechpartner_LBL.Text = "-"
        '
        'Telefon1_LBL
        '
        Me.Telefon1_LBL.AutoSize = True
        Me.Telefon1_LBL.Location = New System.Drawing.Point(135, 188)
        Me.Telefon1_LBL.Name = "Telefon1_LBL"
        Me.Telefon1_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Telefon1_LBL.TabIndex = 141
        Me.Telefon1_LBL.Text = "-"
        '
        'Ort_LBL
        '
        Me.Ort_LBL.AutoSize = True
        Me.Ort_LBL.Location = New System.Drawing.Point(135, 126)
        Me.Ort_LBL.Name = "Ort_LBL"
        Me.Ort_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Ort_LBL.TabIndex = 140
        Me.Ort_LBL.Text = "-"
        '
        'Straße_LBL
        '
        Me.Straße_LBL.AutoSize = True
        Me.Straße_LBL.Location = New System.Drawing.Point(135, 103)
        Me.Straße_LBL.Name = "Straße_LBL"
        Me.Straße_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Straße_LBL.TabIndex = 139
        Me.Straße_LBL.Text = "-"
        '
        'Objektnr_LBL
        '
        Me.Objektnr_LBL.AutoSize = True
        Me.Objektnr_LBL.Location = New System.Drawing.Point(135, 54)
        Me.Objektnr_LBL.Name = "Objektnr_LBL"
        Me.Objektnr_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Objektnr_LBL.TabIndex = 138
        Me.Objektnr_LBL.Text = "-"
        '
        'Hinweis_LBL
        '
        Me.Hinweis_LBL.AutoSize = True
        Me.Hinweis_LBL.Location = New System.Drawing.Point(135, 77)
        Me.Hinweis_LBL.Name = "Hinweis_LBL"
        Me.Hinweis_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Hinweis_LBL.TabIndex = 137
        Me.Hinweis_LBL.Text = "-"
        '
        'Objektart_LBL
        '
        Me.Objektart_LBL.AutoSize = True
        Me.Objektart_LBL.Location = New System.Drawing.Point(135, 31)
        Me.Objektart_LBL.Name = "Objektart_LBL"
        Me.Objektart_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Objektart_LBL.TabIndex = 136
        Me.Objektart_LBL.Text = "-"
        '
        'Objekt_LBL
        '
        Me.Objekt_LBL.AutoSize = True
        Me.Objekt_LBL.Location = New System.Drawing.Point(135, 8)
        Me.Objekt_LBL.Name = "Objekt_LBL"
        Me.Objekt_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Objekt_LBL.TabIndex = 135
        Me.Objekt_LBL.Text = "-"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 231)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 120
        Me.Label7.Text = "Handy"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 187)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 119
        Me.Label8.Text = "Telefon 1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 125)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 118
        Me.Label9.Text = "Ort"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 103)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 117
        Me.Label10.Text = "Straße"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 116
        Me.Label5.Text = "Zusatz / Hinweis"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = "Objekt Nr."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = "Objektart"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "Objekt"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 165)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "Ansprechpartner"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Personalbestand_LBL)
        Me.GroupBox1.Controls.Add(Me.Patienten_LBL)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.Bewohner_LBL)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.Mitarbeiter_LBL)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Notunterkunft_PNL)
        Me.GroupBox1.Controls.Add(Me.Notunterkunft_LBL)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Gefahrgut_LBL)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Photovoltaikanlage_LBL)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Wasserentnahmestelle_LBL)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Behandlungsplatz_LBL)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.FSK_LBL)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 272)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(431, 175)
        Me.GroupBox1.TabIndex = 148
        Me.GroupBox1.TabStop = False
        '
        'Personalbestand_LBL
        '
        Me.Personalbestand_LBL.AutoSize = True
        Me.Personalbestand_LBL.Location = New System.Drawing.Point(133, 110)
        Me.Personalbestand_LBL.Name = "Personalbestand_LBL"
        Me.Personalbestand_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Personalbestand_LBL.TabIndex = 154
        Me.Personalbestand_LBL.Text = "-"
        '
        'Patienten_LBL
        '
        Me.Patienten_LBL.AutoSize = True
        Me.Patienten_LBL.Location = New System.Drawing.Point(394, 111)
        Me.Patienten_LBL.Name = "Patienten_LBL"
        Me.Patienten_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Patienten_LBL.TabIndex = 152
        Me.Patienten_LBL.Text = "-"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(343, 111)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(52, 13)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Patienten"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(254, 110)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(55, 13)
        Me.Label42.TabIndex = 1
        Me.Label42.Text = "Bewohner"
        '
        'Bewohner_LBL
        '
        Me.Bewohner_LBL.AutoSize = True
        Me.Bewohner_LBL.Location = New System.Drawing.Point(315, 111)
        Me.Bewohner_LBL.Name = "Bewohner_LBL"
        Me.Bewohner_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Bewohner_LBL.TabIndex = 151
        Me.Bewohner_LBL.Text = "-"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(165, 111)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(56, 13)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Mitarbeiter"
        '
        'Mitarbeiter_LBL
        '
        Me.Mitarbeiter_LBL.AutoSize = True
        Me.Mitarbeiter_LBL.Location = New System.Drawing.Point(219, 111)
        Me.Mitarbeiter_LBL.Name = "Mitarbeiter_LBL"
        Me.Mitarbeiter_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Mitarbeiter_LBL.TabIndex = 150
        Me.Mitarbeiter_LBL.Text = "-"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(4, 110)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(52, 13)
        Me.Label48.TabIndex = 153
        Me.Label48.Text = "Personen"
        '
        'Notunterkunft_PNL
        '
        Me.Notunterkunft_PNL.Controls.Add(Me.Label35)
        Me.Notunterkunft_PNL.Controls.Add(Me.Label31)
        Me.Notunterkunft_PNL.Controls.Add(Me.Label33)
        Me.Notunterkunft_PNL.Controls.Add(Me.liegend_LBL)
        Me.Notunterkunft_PNL.Controls.Add(Me.intensiv_LBL)
        Me.Notunterkunft_PNL.Controls.Add(Me.sitzend_LBL)
        Me.Notunterkunft_PNL.Location = New System.Drawing.Point(164, 80)
        Me.Notunterkunft_PNL.Name = "Notunterkunft_PNL"
        Me.Notunterkunft_PNL.Size = New System.Drawing.Size(257, 27)
        Me.Notunterkunft_PNL.TabIndex = 152
        Me.Notunterkunft_PNL.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(179, 9)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 13)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "stehend"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 9)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 13)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "liegend"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(90, 9)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 13)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "sitzend"
        '
        'liegend_LBL
        '
        Me.liegend_LBL.AutoSize = True
        Me.liegend_LBL.Location = New System.Drawing.Point(55, 9)
        Me.liegend_LBL.Name = "liegend_LBL"
        Me.liegend_LBL.Size = New System.Drawing.Size(10, 13)
        Me.liegend_LBL.TabIndex = 150
        Me.liegend_LBL.Text = "-"
        '
        'intensiv_LBL
        '
        Me.intensiv_LBL.AutoSize = True
        Me.intensiv_LBL.Location = New System.Drawing.Point(224, 9)
        Me.intensiv_LBL.Name = "intensiv_LBL"
        Me.intensiv_LBL.Size = New System.Drawing.Size(10, 13)
        Me.intensiv_LBL.TabIndex = 152
        Me.intensiv_LBL.Text = "-"
        '
        'sitzend_LBL
        '
        Me.sitzend_LBL.AutoSize = True
        Me.sitzend_LBL.Location = New System.Drawing.Point(138, 9)
        Me.sitzend_LBL.Name = "sitzend_LBL"
        Me.sitzend_LBL.Size = New System.Drawing.Size(10, 13)
        Me.sitzend_LBL.TabIndex = 151
        Me.sitzend_LBL.Text = "-"
        '
        'Notunterkunft_LBL
        '
        Me.Notunterkunft_LBL.AutoSize = True
        Me.Notunterkunft_LBL.Location = New System.Drawing.Point(134, 89)
        Me.Notunterkunft_LBL.Name = "Notunterkunft_LBL"
        Me.Notunterkunft_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Notunterkunft_LBL.TabIndex = 151
        Me.Notunterkunft_LBL.Text = "-"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(4, 87)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(72, 13)
        Me.Label38.TabIndex = 150
        Me.Label38.Text = "Notunterkunft"
        '
        'Gefahrgut_LBL
        '
        Me.Gefahrgut_LBL.AutoSize = True
        Me.Gefahrgut_LBL.Location = New System.Drawing.Point(134, 151)
        Me.Gefahrgut_LBL.Name = "Gefahrgut_LBL"
        Me.Gefahrgut_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Gefahrgut_LBL.TabIndex = 149
        Me.Gefahrgut_LBL.Text = "-"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 151)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(54, 13)
        Me.Label29.TabIndex = 148
        Me.Label29.Text = "Gefahrgut"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 13)
        Me.Label6.TabIndex = 121
        Me.Label6.Text = "FSK (Fw.Schlüsselkasten)"
        '
        'Photovoltaikanlage_LBL
        '
        Me.Photovoltaikanlage_LBL.AutoSize = True
        Me.Photovoltaikanlage_LBL.Location = New System.Drawing.Point(134, 130)
        Me.Photovoltaikanlage_LBL.Name = "Photovoltaikanlage_LBL"
        Me.Photovoltaikanlage_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Photovoltaikanlage_LBL.TabIndex = 147
        Me.Photovoltaikanlage_LBL.Text = "-"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(1, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(114, 13)
        Me.Label11.TabIndex = 122
        Me.Label11.Text = "Wasserentnahmestelle"
        '
        'Wasserentnahmestelle_LBL
        '
        Me.Wasserentnahmestelle_LBL.AutoSize = True
        Me.Wasserentnahmestelle_LBL.Location = New System.Drawing.Point(134, 66)
        Me.Wasserentnahmestelle_LBL.Name = "Wasserentnahmestelle_LBL"
        Me.Wasserentnahmestelle_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Wasserentnahmestelle_LBL.TabIndex = 146
        Me.Wasserentnahmestelle_LBL.Text = "-"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 13)
        Me.Label12.TabIndex = 123
        Me.Label12.Text = "Photovoltaikanlage "
        '
        'Behandlungsplatz_LBL
        '
        Me.Behandlungsplatz_LBL.AutoSize = True
        Me.Behandlungsplatz_LBL.Location = New System.Drawing.Point(134, 43)
        Me.Behandlungsplatz_LBL.Name = "Behandlungsplatz_LBL"
        Me.Behandlungsplatz_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Behandlungsplatz_LBL.TabIndex = 145
        Me.Behandlungsplatz_LBL.Text = "-"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(1, 44)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(91, 13)
        Me.Label26.TabIndex = 134
        Me.Label26.Text = "Behandlungsplatz"
        '
        'FSK_LBL
        '
        Me.FSK_LBL.AutoSize = True
        Me.FSK_LBL.Location = New System.Drawing.Point(134, 16)
        Me.FSK_LBL.Name = "FSK_LBL"
        Me.FSK_LBL.Size = New System.Drawing.Size(10, 13)
        Me.FSK_LBL.TabIndex = 144
        Me.FSK_LBL.Text = "-"
        '
        'bearbeiten_PNL
        '
        Me.bearbeiten_PNL.Controls.Add(Me.Taktische_Zeichen_BTN)
        Me.bearbeiten_PNL.Controls.Add(Me.Koordinaten_GB)
        Me.bearbeiten_PNL.Controls.Add(Me.Objektart_CB)
        Me.bearbeiten_PNL.Controls.Add(Me.Telefon2_TXT)
        Me.bearbeiten_PNL.Controls.Add(Me.Label53)
        Me.bearbeiten_PNL.Controls.Add(Me.PLZ_BTN)
        Me.bearbeiten_PNL.Controls.Add(Me.PLZ_TXT)
        Me.bearbeiten_PNL.Controls.Add(Me.Label100)
        Me.bearbeiten_PNL.Controls.Add(Me.bearbeiten2_PNL)
        Me.bearbeiten_PNL.Controls.Add(Me.Objektvariabel_BTN)
        Me.bearbeiten_PNL.Controls.Add(Me.ObjektabbruchBTN)
        Me.bearbeiten_PNL.Controls.Add(Me.Fax_TXT)
        Me.bearbeiten_PNL.Controls.Add(Me.Label49)
        Me.bearbeiten_PNL.Controls.Add(Me.Hausnummer_TXT)
        Me.bearbeiten_PNL.Controls.Add(Me.Label30)
        Me.bearbeiten_PNL.Controls.Add(Me.Handy_TXT)
        Me.bearbeiten_PNL.Controls.Add(Me.Telefon1_TXT)
        Me.bearbeiten_PNL.Controls.Add(Me.Ort_TXT)
        Me.bearbeiten_PNL.Controls.Add(Me.Straße_TXT)
        Me.bearbeiten_PNL.Controls.Add(Me.Hinweis_TXT)
        Me.bearbeiten_PNL.Controls.Add(Me.Objektnr_TXT)
        Me.bearbeiten_PNL.Controls.Add(Me.Objekt_TXT)
        Me.bearbeiten_PNL.Controls.Add(Me.Ansprechpartner_TXT)
        Me.bearbeiten_PNL.Controls.Add(Me.Label16)
        Me.bearbeiten_PNL.Controls.Add(Me.Label17)
        Me.bearbeiten_PNL.Controls.Add(Me.Label18)
        Me.bearbeiten_PNL.Controls.Add(Me.Label19)
        Me.bearbeiten_PNL.Controls.Add(Me.Label20)
        Me.bearbeiten_PNL.Controls.Add(Me.Label21)
        Me.bearbeiten_PNL.Controls.Add(Me.Label22)
        Me.bearbeiten_PNL.Controls.Add(Me.Label23)
        Me.bearbeiten_PNL.Controls.Add(Me.Label24)
        Me.bearbeiten_PNL.Location = New System.Drawing.Point(5, 28)
        Me.bearbeiten_PNL.Name = "bearbeiten_PNL"
        Me.bearbeiten_PNL.Size = New System.Drawing.Size(441, 562)
        Me.bearbeiten_PNL.TabIndex = 112
        Me.bearbeiten_PNL.Visible = False
        '
        'Taktische_Zeichen_BTN
        '
        Me.Taktische_Zeichen_BTN.Location = New System.Drawing.Point(298, 16)
        Me.Taktische_Zeichen_BTN.Name = "Taktische_Zeichen_BTN"
        Me.Taktische_Zeichen_BTN.Size = New System.Drawing.Size(109, 43)
        Me.Taktische_Zeichen_BTN.TabIndex = 182
        Me.Taktische_Zeichen_BTN.Text = "Taktische Zeichen hinterlegen"
        Me.Taktische_Zeichen_BTN.UseVisualStyleBackColor = True
        '
        'Koordinaten_GB
        '
        Me.Koordinaten_GB.Controls.Add(Me.Lng_TXT)
        Me.Koordinaten_GB.Controls.Add(Me.Label56)
        Me.Koordinaten_GB.Controls.Add(Me.Lat_TXT)
        Me.Koordinaten_GB.Controls.Add(Me.Label57)
        Me.Koordinaten_GB.Location = New System.Drawing.Point(271, 250)
        Me.Koordinaten_GB.Name = "Koordinaten_GB"
        Me.Koordinaten_GB.Size = New System.Drawing.Size(158, 79)
        Me.Koordinaten_GB.TabIndex = 181
        Me.Koordinaten_GB.TabStop = False
        Me.Koordinaten_GB.Text = "Koordinaten (Lagekarte)"
        '
        'Lng_TXT
        '
        Me.Lng_TXT.ContextMenuStrip = Me.Koordinate_CMS
        Me.Lng_TXT.Location = New System.Drawing.Point(35, 42)
        Me.Lng_TXT.Name = "Lng_TXT"
        Me.Lng_TXT.Size = New System.Drawing.Size(117, 20)
        Me.Lng_TXT.TabIndex = 160
        '
        'Koordinate_CMS
        '
        Me.Koordinate_CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AufKoordinateWartenToolStripMenuItem})
        Me.Koordinate_CMS.Name = "Koordinate_CMS"
        Me.Koordinate_CMS.ShowCheckMargin = True
        Me.Koordinate_CMS.ShowImageMargin = False
        Me.Koordinate_CMS.Size = New System.Drawing.Size(194, 26)
        '
        'AufKoordinateWartenToolStripMenuItem
        '
        Me.AufKoordinateWartenToolStripMenuItem.Name = "AufKoordinateWartenToolStripMenuItem"
        Me.AufKoordinateWartenToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.AufKoordinateWartenToolStripMenuItem.Text = "Auf Koordinate warten"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(3, 41)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(25, 13)
        Me.Label56.TabIndex = 159
        Me.Label56.Text = "Lng"
        '
        'Lat_TXT
        '
        Me.Lat_TXT.ContextMenuStrip = Me.Koordinate_CMS
        Me.Lat_TXT.Location = New System.Drawing.Point(35, 19)
        Me.Lat_TXT.Name = "Lat_TXT"
        Me.Lat_TXT.Size = New System.Drawing.Size(117, 20)
        Me.Lat_TXT.TabIndex = 158
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(3, 22)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(22, 13)
        Me.Label57.TabIndex = 157
        Me.Label57.Text = "Lat"
        '
        'Objektart_CB
        '
        Me.Objektart_CB.AllowDrop = True
        Me.Objektart_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Objektart_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Objektart_CB.BackColor = System.Drawing.Color.White
        Me.Objektart_CB.FormattingEnabled = True
        Me.Objektart_CB.Location = New System.Drawing.Point(109, 38)
        Me.Objektart_CB.Name = "Objektart_CB"
        Me.Objektart_CB.Size = New System.Drawing.Size(154, 21)
        Me.Objektart_CB.Sorted = True
        Me.Objektart_CB.TabIndex = 20
        '
        'Telefon2_TXT
        '
        Me.Telefon2_TXT.Location = New System.Drawing.Point(109, 268)
        Me.Telefon2_TXT.Name = "Telefon2_TXT"
        Me.Telefon2_TXT.Size = New System.Drawing.Size(155, 20)
        Me.Telefon2_TXT.TabIndex = 179
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(8, 272)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(52, 13)
        Me.Label53.TabIndex = 180
        Me.Label53.Text = "Telefon 2"
        '
        'PLZ_BTN
        '
        Me.PLZ_BTN.Location = New System.Drawing.Point(271, 194)
        Me.PLZ_BTN.Name = "PLZ_BTN"
        Me.PLZ_BTN.Size = New System.Drawing.Size(102, 20)
        Me.PLZ_BTN.TabIndex = 178
        Me.PLZ_BTN.Text = "PLZ suchen"
        Me.PLZ_BTN.UseVisualStyleBackColor = True
        '
        'PLZ_TXT
        '
        Me.PLZ_TXT.Location = New System.Drawing.Point(110, 194)
        Me.PLZ_TXT.Name = "PLZ_TXT"
        Me.PLZ_TXT.Size = New System.Drawing.Size(155, 20)
        Me.PLZ_TXT.TabIndex = 80
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(8, 198)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(27, 13)
        Me.Label100.TabIndex = 177
        Me.Label100.Text = "PLZ"
        '
        'bearbeiten2_PNL
        '
        Me.bearbeiten2_PNL.Controls.Add(Me.Bewohner_TXT)
        Me.bearbeiten2_PNL.Controls.Add(Me.Mitarbeiter_TXt)
        Me.bearbeiten2_PNL.Controls.Add(Me.Label47)
        Me.bearbeiten2_PNL.Controls.Add(Me.Pat_TXT)
        Me.bearbeiten2_PNL.Controls.Add(Me.Label43)
        Me.bearbeiten2_PNL.Controls.Add(Me.Label46)
        Me.bearbeiten2_PNL.Controls.Add(Me.Label44)
        Me.bearbeiten2_PNL.Controls.Add(Me.Notunterkunft_bearbeitung_PNL)
        Me.bearbeiten2_PNL.Controls.Add(Me.Label45)
        Me.bearbeiten2_PNL.Controls.Add(Me.Notunterkunft_CB)
        Me.bearbeiten2_PNL.Controls.Add(Me.Label13)
        Me.bearbeiten2_PNL.Controls.Add(Me.Photovoltaikanlage_CB)
        Me.bearbeiten2_PNL.Controls.Add(Me.Label28)
        Me.bearbeiten2_PNL.Controls.Add(Me.Gefahrgut_CB)
        Me.bearbeiten2_PNL.Controls.Add(Me.Label14)
        Me.bearbeiten2_PNL.Controls.Add(Me.Hydrant_CB)
        Me.bearbeiten2_PNL.Controls.Add(Me.offeneWas_CB)
        Me.bearbeiten2_PNL.Controls.Add(Me.Label15)
        Me.bearbeiten2_PNL.Controls.Add(Me.Behandlungsplatz_CB)
        Me.bearbeiten2_PNL.Controls.Add(Me.Label25)
        Me.bearbeiten2_PNL.Controls.Add(Me.FWschlüsselkasten_CB)
        Me.bearbeiten2_PNL.Controls.Add(Me.ShapeContainer1)
        Me.bearbeiten2_PNL.Location = New System.Drawing.Point(1, 340)
        Me.bearbeiten2_PNL.Name = "bearbeiten2_PNL"
        Me.bearbeiten2_PNL.Size = New System.Drawing.Size(437, 190)
        Me.bearbeiten2_PNL.TabIndex = 152
        '
        'Bewohner_TXT
        '
        Me.Bewohner_TXT.Location = New System.Drawing.Point(304, 160)
        Me.Bewohner_TXT.MaxLength = 5
        Me.Bewohner_TXT.Name = "Bewohner_TXT"
        Me.Bewohner_TXT.Size = New System.Drawing.Size(39, 20)
        Me.Bewohner_TXT.TabIndex = 165
        '
        'Mitarbeiter_TXt
        '
        Me.Mitarbeiter_TXt.Location = New System.Drawing.Point(220, 161)
        Me.Mitarbeiter_TXt.MaxLength = 5
        Me.Mitarbeiter_TXt.Name = "Mitarbeiter_TXt"
        Me.Mitarbeiter_TXt.Size = New System.Drawing.Size(38, 20)
        Me.Mitarbeiter_TXt.TabIndex = 164
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(162, 164)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(56, 13)
        Me.Label47.TabIndex = 170
        Me.Label47.Text = "Mitarbeiter"
        '
        'Pat_TXT
        '
        Me.Pat_TXT.Location = New System.Drawing.Point(390, 161)
        Me.Pat_TXT.MaxLength = 5
        Me.Pat_TXT.Name = "Pat_TXT"
        Me.Pat_TXT.Size = New System.Drawing.Size(38, 20)
        Me.Pat_TXT.TabIndex = 166
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(346, 164)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(26, 13)
        Me.Label43.TabIndex = 173
        Me.Label43.Text = "Pat."
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(3, 163)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(52, 13)
        Me.Label46.TabIndex = 166
        Me.Label46.Text = "Personen"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(263, 164)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(31, 13)
        Me.Label44.TabIndex = 172
        Me.Label44.Text = "Bew."
        '
        'Notunterkunft_bearbeitung_PNL
        '
        Me.Notunterkunft_bearbeitung_PNL.Controls.Add(Me.Label37)
        Me.Notunterkunft_bearbeitung_PNL.Controls.Add(Me.liegend_TXT)
        Me.Notunterkunft_bearbeitung_PNL.Controls.Add(Me.sitzend_TXT)
        Me.Notunterkunft_bearbeitung_PNL.Controls.Add(Me.Label40)
        Me.Notunterkunft_bearbeitung_PNL.Controls.Add(Me.intensiv_TXT)
        Me.Notunterkunft_bearbeitung_PNL.Controls.Add(Me.Label39)
        Me.Notunterkunft_bearbeitung_PNL.Location = New System.Drawing.Point(175, 128)
        Me.Notunterkunft_bearbeitung_PNL.Name = "Notunterkunft_bearbeitung_PNL"
        Me.Notunterkunft_bearbeitung_PNL.Size = New System.Drawing.Size(257, 26)
        Me.Notunterkunft_bearbeitung_PNL.TabIndex = 152
        Me.Notunterkunft_bearbeitung_PNL.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(171, 6)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(45, 13)
        Me.Label37.TabIndex = 165
        Me.Label37.Text = "stehend"
        '
        'liegend_TXT
        '
        Me.liegend_TXT.Location = New System.Drawing.Point(47, 1)
        Me.liegend_TXT.MaxLength = 5
        Me.liegend_TXT.Name = "liegend_TXT"
        Me.liegend_TXT.Size = New System.Drawing.Size(38, 20)
        Me.liegend_TXT.TabIndex = 161
        '
        'sitzend_TXT
        '
        Me.sitzend_TXT.Location = New System.Drawing.Point(130, 2)
        Me.sitzend_TXT.MaxLength = 5
        Me.sitzend_TXT.Name = "sitzend_TXT"
        Me.sitzend_TXT.Size = New System.Drawing.Size(39, 20)
        Me.sitzend_TXT.TabIndex = 162
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(3, 4)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(41, 13)
        Me.Label40.TabIndex = 163
        Me.Label40.Text = "liegend"
        '
        'intensiv_TXT
        '
        Me.intensiv_TXT.Location = New System.Drawing.Point(216, 3)
        Me.intensiv_TXT.MaxLength = 5
        Me.intensiv_TXT.Name = "intensiv_TXT"
        Me.intensiv_TXT.Size = New System.Drawing.Size(38, 20)
        Me.intensiv_TXT.TabIndex = 163
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(89, 5)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(40, 13)
        Me.Label39.TabIndex = 164
        Me.Label39.Text = "sitzend"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(3, 132)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(72, 13)
        Me.Label45.TabIndex = 158
        Me.Label45.Text = "Notunterkunft"
        '
        'Notunterkunft_CB
        '
        Me.Notunterkunft_CB.AutoSize = True
        Me.Notunterkunft_CB.Location = New System.Drawing.Point(145, 131)
        Me.Notunterkunft_CB.Name = "Notunterkunft_CB"
        Me.Notunterkunft_CB.Size = New System.Drawing.Size(34, 17)
        Me.Notunterkunft_CB.TabIndex = 160
        Me.Notunterkunft_CB.TabStop = False
        Me.Notunterkunft_CB.Text = "ja"
        Me.Notunterkunft_CB.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 13)
        Me.Label13.TabIndex = 135
        Me.Label13.Text = "Photovoltaikanlage "
        '
        'Photovoltaikanlage_CB
        '
        Me.Photovoltaikanlage_CB.AutoSize = True
        Me.Photovoltaikanlage_CB.Location = New System.Drawing.Point(146, 78)
        Me.Photovoltaikanlage_CB.Name = "Photovoltaikanlage_CB"
        Me.Photovoltaikanlage_CB.Size = New System.Drawing.Size(77, 17)
        Me.Photovoltaikanlage_CB.TabIndex = 148
        Me.Photovoltaikanlage_CB.TabStop = False
        Me.Photovoltaikanlage_CB.Text = "vorhanden"
        Me.Photovoltaikanlage_CB.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(5, 104)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 13)
        Me.Label28.TabIndex = 150
        Me.Label28.Text = "Gefahrgut"
        '
        'Gefahrgut_CB
        '
        Me.Gefahrgut_CB.AutoSize = True
        Me.Gefahrgut_CB.Location = New System.Drawing.Point(146, 103)
        Me.Gefahrgut_CB.Name = "Gefahrgut_CB"
        Me.Gefahrgut_CB.Size = New System.Drawing.Size(34, 17)
        Me.Gefahrgut_CB.TabIndex = 151
        Me.Gefahrgut_CB.TabStop = False
        Me.Gefahrgut_CB.Text = "ja"
        Me.Gefahrgut_CB.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, 13)
        Me.Label14.TabIndex = 134
        Me.Label14.Text = "Wasserentnahmestelle"
        '
        'Hydrant_CB
        '
        Me.Hydrant_CB.AutoSize = True
        Me.Hydrant_CB.Location = New System.Drawing.Point(146, 55)
        Me.Hydrant_CB.Name = "Hydrant_CB"
        Me.Hydrant_CB.Size = New System.Drawing.Size(63, 17)
        Me.Hydrant_CB.TabIndex = 156
        Me.Hydrant_CB.TabStop = False
        Me.Hydrant_CB.Text = "Hydrant"
        Me.Hydrant_CB.UseVisualStyleBackColor = True
        '
        'offeneWas_CB
        '
        Me.offeneWas_CB.AutoSize = True
        Me.offeneWas_CB.Location = New System.Drawing.Point(212, 56)
        Me.offeneWas_CB.Name = "offeneWas_CB"
        Me.offeneWas_CB.Size = New System.Drawing.Size(116, 17)
        Me.offeneWas_CB.TabIndex = 157
        Me.offeneWas_CB.TabStop = False
        Me.offeneWas_CB.Text = "offene  Wasserent."
        Me.offeneWas_CB.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 36)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 13)
        Me.Label15.TabIndex = 133
        Me.Label15.Text = "Behandlungsplatz möglich"
        '
        'Behandlungsplatz_CB
        '
        Me.Behandlungsplatz_CB.AutoSize = True
        Me.Behandlungsplatz_CB.Location = New System.Drawing.Point(146, 34)
        Me.Behandlungsplatz_CB.Name = "Behandlungsplatz_CB"
        Me.Behandlungsplatz_CB.Size = New System.Drawing.Size(34, 17)
        Me.Behandlungsplatz_CB.TabIndex = 147
        Me.Behandlungsplatz_CB.TabStop = False
        Me.Behandlungsplatz_CB.Text = "ja"
        Me.Behandlungsplatz_CB.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(130, 13)
        Me.Label25.TabIndex = 145
        Me.Label25.Text = "FSK (Fw.Schlüsselkasten)"
        '
        'FWschlüsselkasten_CB
        '
        Me.FWschlüsselkasten_CB.AutoSize = True
        Me.FWschlüsselkasten_CB.Location = New System.Drawing.Point(146, 12)
        Me.FWschlüsselkasten_CB.Name = "FWschlüsselkasten_CB"
        Me.FWschlüsselkasten_CB.Size = New System.Drawing.Size(77, 17)
        Me.FWschlüsselkasten_CB.TabIndex = 146
        Me.FWschlüsselkasten_CB.TabStop = False
        Me.FWschlüsselkasten_CB.Text = "vorhanden"
        Me.FWschlüsselkasten_CB.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape6, Me.LineShape8, Me.LineShape7, Me.LineShape3, Me.LineShape2, Me.LineShape1, Me.LineShape5, Me.LineShape4})
        Me.ShapeContainer1.Size = New System.Drawing.Size(437, 190)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 436
        Me.LineShape6.X2 = 1
        Me.LineShape6.Y1 = 95
        Me.LineShape6.Y2 = 95
        '
        'LineShape8
        '
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 437
        Me.LineShape8.X2 = 2
        Me.LineShape8.Y1 = 157
        Me.LineShape8.Y2 = 157
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 434
        Me.LineShape7.X2 = -1
        Me.LineShape7.Y1 = 121
        Me.LineShape7.Y2 = 121
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 436
        Me.LineShape3.X2 = 1
        Me.LineShape3.Y1 = 183
        Me.LineShape3.Y2 = 183
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 437
        Me.LineShape2.X2 = 2
        Me.LineShape2.Y1 = 75
        Me.LineShape2.Y2 = 75
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 435
        Me.LineShape1.X2 = 0
        Me.LineShape1.Y1 = 53
        Me.LineShape1.Y2 = 53
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 435
        Me.LineShape5.X2 = 0
        Me.LineShape5.Y1 = 29
        Me.LineShape5.Y2 = 29
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 435
        Me.LineShape4.X2 = 0
        Me.LineShape4.Y1 = 4
        Me.LineShape4.Y2 = 4
        '
        'Objektvariabel_BTN
        '
        Me.Objektvariabel_BTN.BackColor = System.Drawing.Color.Lime
        Me.Objektvariabel_BTN.Location = New System.Drawing.Point(97, 532)
        Me.Objektvariabel_BTN.Name = "Objektvariabel_BTN"
        Me.Objektvariabel_BTN.Size = New System.Drawing.Size(100, 20)
        Me.Objektvariabel_BTN.TabIndex = 167
        Me.Objektvariabel_BTN.Text = "var"
        Me.Objektvariabel_BTN.UseVisualStyleBackColor = False
        '
        'ObjektabbruchBTN
        '
        Me.ObjektabbruchBTN.BackColor = System.Drawing.Color.Red
        Me.ObjektabbruchBTN.ForeColor = System.Drawing.Color.White
        Me.ObjektabbruchBTN.Location = New System.Drawing.Point(221, 532)
        Me.ObjektabbruchBTN.Name = "ObjektabbruchBTN"
        Me.ObjektabbruchBTN.Size = New System.Drawing.Size(84, 20)
        Me.ObjektabbruchBTN.TabIndex = 168
        Me.ObjektabbruchBTN.Text = "Abbruch"
        Me.ObjektabbruchBTN.UseVisualStyleBackColor = False
        '
        'Fax_TXT
        '
        Me.Fax_TXT.Location = New System.Drawing.Point(108, 317)
        Me.Fax_TXT.Name = "Fax_TXT"
        Me.Fax_TXT.Size = New System.Drawing.Size(155, 20)
        Me.Fax_TXT.TabIndex = 120
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(7, 320)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(24, 13)
        Me.Label49.TabIndex = 175
        Me.Label49.Text = "Fax"
        '
        'Hausnummer_TXT
        '
        Me.Hausnummer_TXT.BackColor = System.Drawing.Color.White
        Me.Hausnummer_TXT.Location = New System.Drawing.Point(109, 141)
        Me.Hausnummer_TXT.Name = "Hausnummer_TXT"
        Me.Hausnummer_TXT.Size = New System.Drawing.Size(155, 20)
        Me.Hausnummer_TXT.TabIndex = 60
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(8, 141)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(69, 13)
        Me.Label30.TabIndex = 154
        Me.Label30.Text = "Hausnummer"
        '
        'Handy_TXT
        '
        Me.Handy_TXT.Location = New System.Drawing.Point(109, 292)
        Me.Handy_TXT.Name = "Handy_TXT"
        Me.Handy_TXT.Size = New System.Drawing.Size(155, 20)
        Me.Handy_TXT.TabIndex = 110
        '
        'Telefon1_TXT
        '
        Me.Telefon1_TXT.Location = New System.Drawing.Point(109, 243)
        Me.Telefon1_TXT.Name = "Telefon1_TXT"
        Me.Telefon1_TXT.Size = New System.Drawing.Size(155, 20)
        Me.Telefon1_TXT.TabIndex = 100
        '
        'Ort_TXT
        '
        Me.Ort_TXT.BackColor = System.Drawing.Color.White
        Me.Ort_TXT.Location = New System.Drawing.Point(109, 170)
        Me.Ort_TXT.Name = "Ort_TXT"
        Me.Ort_TXT.Size = New System.Drawing.Size(155, 20)
        Me.Ort_TXT.TabIndex = 70
        '
        'Straße_TXT
        '
        Me.Straße_TXT.BackColor = System.Drawing.Color.White
        Me.Straße_TXT.Location = New System.Drawing.Point(109, 115)
        Me.Straße_TXT.Name = "Straße_TXT"
        Me.Straße_TXT.Size = New System.Drawing.Size(155, 20)
        Me.Straße_TXT.TabIndex = 50
        '
        'Hinweis_TXT
        '
        Me.Hinweis_TXT.Location = New System.Drawing.Point(109, 90)
        Me.Hinweis_TXT.Name = "Hinweis_TXT"
        Me.Hinweis_TXT.Size = New System.Drawing.Size(155, 20)
        Me.Hinweis_TXT.TabIndex = 40
        '
        'Objektnr_TXT
        '
        Me.Objektnr_TXT.Location = New System.Drawing.Point(109, 64)
        Me.Objektnr_TXT.Name = "Objektnr_TXT"
        Me.Objektnr_TXT.Size = New System.Drawing.Size(155, 20)
        Me.Objektnr_TXT.TabIndex = 30
        '
        'Objekt_TXT
        '
        Me.Objekt_TXT.BackColor = System.Drawing.Color.White
        Me.Objekt_TXT.Location = New System.Drawing.Point(109, 12)
        Me.Objekt_TXT.Name = "Objekt_TXT"
        Me.Objekt_TXT.Size = New System.Drawing.Size(155, 20)
        Me.Objekt_TXT.TabIndex = 10
        '
        'Ansprechpartner_TXT
        '
        Me.Ansprechpartner_TXT.Location = New System.Drawing.Point(109, 218)
        Me.Ansprechpartner_TXT.Name = "Ansprechpartner_TXT"
        Me.Ansprechpartner_TXT.Size = New System.Drawing.Size(155, 20)
        Me.Ansprechpartner_TXT.TabIndex = 90
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 296)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 132
        Me.Label16.Text = "Handy"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 250)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 13)
        Me.Label17.TabIndex = 131
        Me.Label17.Text = "Telefon 1"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 170)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 13)
        Me.Label18.TabIndex = 130
        Me.Label18.Text = "Ort"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 118)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 13)
        Me.Label19.TabIndex = 129
        Me.Label19.Text = "Straße"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 93)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 13)
        Me.Label20.TabIndex = 128
        Me.Label20.Text = "Zusatz / Hinweis"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 67)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 13)
        Me.Label21.TabIndex = 127
        Me.Label21.Text = "Objekt Nr."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 41)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 126
        Me.Label22.Text = "Objektart"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(38, 13)
        Me.Label23.TabIndex = 125
        Me.Label23.Text = "Objekt"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 222)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(85, 13)
        Me.Label24.TabIndex = 124
        Me.Label24.Text = "Ansprechpartner"
        '
        'gefahrstoff_GB
        '
        Me.gefahrstoff_GB.BackColor = System.Drawing.Color.Orange
        Me.gefahrstoff_GB.Controls.Add(Me.Gefahrstoff_RB)
        Me.gefahrstoff_GB.Location = New System.Drawing.Point(449, 32)
        Me.gefahrstoff_GB.Name = "gefahrstoff_GB"
        Me.gefahrstoff_GB.Size = New System.Drawing.Size(228, 404)
        Me.gefahrstoff_GB.TabIndex = 150
        Me.gefahrstoff_GB.TabStop = False
        Me.gefahrstoff_GB.Text = "Gefahrstoffdaten"
        Me.gefahrstoff_GB.Visible = False
        '
        'Gefahrstoff_RB
        '
        Me.Gefahrstoff_RB.BackColor = System.Drawing.SystemColors.Window
        Me.Gefahrstoff_RB.Location = New System.Drawing.Point(5, 12)
        Me.Gefahrstoff_RB.Name = "Gefahrstoff_RB"
        Me.Gefahrstoff_RB.ReadOnly = True
        Me.Gefahrstoff_RB.Size = New System.Drawing.Size(217, 385)
        Me.Gefahrstoff_RB.TabIndex = 0
        Me.Gefahrstoff_RB.Text = ""
        '
        'Objekt_MSP
        '
        Me.Objekt_MSP.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Objekt_MSP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenüToolStripMenuItem, Me.GeocodingToolStripMenuItem})
        Me.Objekt_MSP.Location = New System.Drawing.Point(0, 0)
        Me.Objekt_MSP.Name = "Objekt_MSP"
        Me.Objekt_MSP.Size = New System.Drawing.Size(957, 24)
        Me.Objekt_MSP.TabIndex = 151
        Me.Objekt_MSP.Text = "MenuStrip1"
        Me.Objekt_MSP.Visible = False
        '
        'MenüToolStripMenuItem
        '
        Me.MenüToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.AlleObjekteLöschenToolStripMenuItem})
        Me.MenüToolStripMenuItem.Name = "MenüToolStripMenuItem"
        Me.MenüToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.MenüToolStripMenuItem.Text = "Menü"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ÄndernToolStripMenuItem.Text = "Ändern"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'AlleObjekteLöschenToolStripMenuItem
        '
        Me.AlleObjekteLöschenToolStripMenuItem.Enabled = False
        Me.AlleObjekteLöschenToolStripMenuItem.Name = "AlleObjekteLöschenToolStripMenuItem"
        Me.AlleObjekteLöschenToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.AlleObjekteLöschenToolStripMenuItem.Text = "Alle Objekte löschen"
        '
        'GeocodingToolStripMenuItem
        '
        Me.GeocodingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AktuellesObjektToolStripMenuItem, Me.AlleObjekteToolStripMenuItem, Me.ToolStripSeparator7, Me.ÜberprüfungAllerObjekteToolStripMenuItem})
        Me.GeocodingToolStripMenuItem.Name = "GeocodingToolStripMenuItem"
        Me.GeocodingToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.GeocodingToolStripMenuItem.Text = "Geocoding"
        '
        'AktuellesObjektToolStripMenuItem
        '
        Me.AktuellesObjektToolStripMenuItem.Name = "AktuellesObjektToolStripMenuItem"
        Me.AktuellesObjektToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.AktuellesObjektToolStripMenuItem.Text = "aktuelles Objekt"
        '
        'AlleObjekteToolStripMenuItem
        '
        Me.AlleObjekteToolStripMenuItem.Name = "AlleObjekteToolStripMenuItem"
        Me.AlleObjekteToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.AlleObjekteToolStripMenuItem.Text = "alle Objekte"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(208, 6)
        '
        'ÜberprüfungAllerObjekteToolStripMenuItem
        '
        Me.ÜberprüfungAllerObjekteToolStripMenuItem.Name = "ÜberprüfungAllerObjekteToolStripMenuItem"
        Me.ÜberprüfungAllerObjekteToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ÜberprüfungAllerObjekteToolStripMenuItem.Text = "Überprüfung aller Objekte"
        '
        'Dateien_LB
        '
        Me.Dateien_LB.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Dateien_LB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dateien_LB.FormattingEnabled = True
        Me.Dateien_LB.ItemHeight = 15
        Me.Dateien_LB.Location = New System.Drawing.Point(0, 21)
        Me.Dateien_LB.Name = "Dateien_LB"
        Me.Dateien_LB.Size = New System.Drawing.Size(244, 109)
        Me.Dateien_LB.Sorted = True
        Me.Dateien_LB.TabIndex = 158
        Me.Dateien_LB.TabStop = False
        Me.Dateien_LB.Tag = ""
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Dateien_verwaltung_PNL
        '
        Me.Dateien_verwaltung_PNL.Controls.Add(Me.Datei_löschen_BTN)
        Me.Dateien_verwaltung_PNL.Controls.Add(Me.Datei_hinzufügen_BTN)
        Me.Dateien_verwaltung_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Dateien_verwaltung_PNL.Location = New System.Drawing.Point(0, 130)
        Me.Dateien_verwaltung_PNL.Name = "Dateien_verwaltung_PNL"
        Me.Dateien_verwaltung_PNL.Size = New System.Drawing.Size(244, 27)
        Me.Dateien_verwaltung_PNL.TabIndex = 161
        Me.Dateien_verwaltung_PNL.Visible = False
        '
        'Datei_löschen_BTN
        '
        Me.Datei_löschen_BTN.Enabled = False
        Me.Datei_löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Datei_löschen_BTN.Image = CType(resources.GetObject("Datei_löschen_BTN.Image"), System.Drawing.Image)
        Me.Datei_löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Datei_löschen_BTN.Location = New System.Drawing.Point(148, 3)
        Me.Datei_löschen_BTN.Name = "Datei_löschen_BTN"
        Me.Datei_löschen_BTN.Size = New System.Drawing.Size(73, 23)
        Me.Datei_löschen_BTN.TabIndex = 187
        Me.Datei_löschen_BTN.TabStop = False
        Me.Datei_löschen_BTN.Text = "Löschen"
        Me.Datei_löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Datei_löschen_BTN.UseVisualStyleBackColor = True
        '
        'Datei_hinzufügen_BTN
        '
        Me.Datei_hinzufügen_BTN.BackColor = System.Drawing.SystemColors.Control
        Me.Datei_hinzufügen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Datei_hinzufügen_BTN.Image = CType(resources.GetObject("Datei_hinzufügen_BTN.Image"), System.Drawing.Image)
        Me.Datei_hinzufügen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Datei_hinzufügen_BTN.Location = New System.Drawing.Point(4, 3)
        Me.Datei_hinzufügen_BTN.Name = "Datei_hinzufügen_BTN"
        Me.Datei_hinzufügen_BTN.Size = New System.Drawing.Size(89, 23)
        Me.Datei_hinzufügen_BTN.TabIndex = 186
        Me.Datei_hinzufügen_BTN.TabStop = False
        Me.Datei_hinzufügen_BTN.Text = "hinzufügen"
        Me.Datei_hinzufügen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Datei_hinzufügen_BTN.UseVisualStyleBackColor = False
        '
        'Objekt_LV
        '
        Me.Objekt_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Objekt_ID, Me.Objekt_Art, Me.Objekt_Name, Me.Ort, Me.Objekt_NR, Me.Lat, Me.lng})
        Me.Objekt_LV.FullRowSelect = True
        Me.Objekt_LV.GridLines = True
        Me.Objekt_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.Objekt_LV.Location = New System.Drawing.Point(678, 48)
        Me.Objekt_LV.MultiSelect = False
        Me.Objekt_LV.Name = "Objekt_LV"
        Me.Objekt_LV.Size = New System.Drawing.Size(277, 385)
        Me.Objekt_LV.TabIndex = 164
        Me.Objekt_LV.UseCompatibleStateImageBehavior = False
        Me.Objekt_LV.View = System.Windows.Forms.View.Details
        '
        'Objekt_ID
        '
        Me.Objekt_ID.Text = "ID"
        Me.Objekt_ID.Width = 0
        '
        'Objekt_Art
        '
        Me.Objekt_Art.Text = "Art"
        Me.Objekt_Art.Width = 0
        '
        'Objekt_Name
        '
        Me.Objekt_Name.Text = "Objekt"
        Me.Objekt_Name.Width = 130
        '
        'Ort
        '
        Me.Ort.Text = "Ort"
        Me.Ort.Width = 130
        '
        'Objekt_NR
        '
        Me.Objekt_NR.Text = "Objekt_NR"
        Me.Objekt_NR.Width = 0
        '
        'Lat
        '
        Me.Lat.Text = "Lat"
        Me.Lat.Width = 0
        '
        'lng
        '
        Me.lng.Text = "Lng"
        Me.lng.Width = 0
        '
        'Filter_GB
        '
        Me.Filter_GB.Controls.Add(Me.Filter_Notunterkunft_LBL)
        Me.Filter_GB.Controls.Add(Me.Filter_Art_CB)
        Me.Filter_GB.Controls.Add(Me.Filter_Objekt_CB)
        Me.Filter_GB.Controls.Add(Me.Filter_Notunterkunft_CB)
        Me.Filter_GB.Controls.Add(Me.Label27)
        Me.Filter_GB.Controls.Add(Me.Label55)
        Me.Filter_GB.Location = New System.Drawing.Point(709, 438)
        Me.Filter_GB.Name = "Filter_GB"
        Me.Filter_GB.Size = New System.Drawing.Size(242, 108)
        Me.Filter_GB.TabIndex = 165
        Me.Filter_GB.TabStop = False
        Me.Filter_GB.Text = "Objekt Filter"
        '
        'Filter_Notunterkunft_LBL
        '
        Me.Filter_Notunterkunft_LBL.AutoSize = True
        Me.Filter_Notunterkunft_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Filter_Notunterkunft_LBL.Location = New System.Drawing.Point(6, 71)
        Me.Filter_Notunterkunft_LBL.Name = "Filter_Notunterkunft_LBL"
        Me.Filter_Notunterkunft_LBL.Size = New System.Drawing.Size(75, 13)
        Me.Filter_Notunterkunft_LBL.TabIndex = 174
        Me.Filter_Notunterkunft_LBL.Text = "Notunterkunft:"
        '
        'Filter_Art_CB
        '
        Me.Filter_Art_CB.AllowDrop = True
        Me.Filter_Art_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Filter_Art_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Filter_Art_CB.FormattingEnabled = True
        Me.Filter_Art_CB.Location = New System.Drawing.Point(62, 42)
        Me.Filter_Art_CB.Name = "Filter_Art_CB"
        Me.Filter_Art_CB.Size = New System.Drawing.Size(174, 21)
        Me.Filter_Art_CB.Sorted = True
        Me.Filter_Art_CB.TabIndex = 183
        Me.Filter_Art_CB.TabStop = False
        '
        'Filter_Objekt_CB
        '
        Me.Filter_Objekt_CB.AllowDrop = True
        Me.Filter_Objekt_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Filter_Objekt_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Filter_Objekt_CB.FormattingEnabled = True
        Me.Filter_Objekt_CB.Location = New System.Drawing.Point(62, 17)
        Me.Filter_Objekt_CB.Name = "Filter_Objekt_CB"
        Me.Filter_Objekt_CB.Size = New System.Drawing.Size(174, 21)
        Me.Filter_Objekt_CB.Sorted = True
        Me.Filter_Objekt_CB.TabIndex = 181
        Me.Filter_Objekt_CB.TabStop = False
        '
        'Filter_Notunterkunft_CB
        '
        Me.Filter_Notunterkunft_CB.AutoSize = True
        Me.Filter_Notunterkunft_CB.Location = New System.Drawing.Point(82, 71)
        Me.Filter_Notunterkunft_CB.Name = "Filter_Notunterkunft_CB"
        Me.Filter_Notunterkunft_CB.Size = New System.Drawing.Size(15, 14)
        Me.Filter_Notunterkunft_CB.TabIndex = 174
        Me.Filter_Notunterkunft_CB.TabStop = False
        Me.Filter_Notunterkunft_CB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Filter_Notunterkunft_CB.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 46)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 13)
        Me.Label27.TabIndex = 182
        Me.Label27.Text = "Objektart:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 20)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(41, 13)
        Me.Label55.TabIndex = 181
        Me.Label55.Text = "Objekt:"
        '
        'aktueller_Filter_LBL
        '
        Me.aktueller_Filter_LBL.AutoSize = True
        Me.aktueller_Filter_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aktueller_Filter_LBL.Location = New System.Drawing.Point(683, 32)
        Me.aktueller_Filter_LBL.Name = "aktueller_Filter_LBL"
        Me.aktueller_Filter_LBL.Size = New System.Drawing.Size(93, 13)
        Me.aktueller_Filter_LBL.TabIndex = 184
        Me.aktueller_Filter_LBL.Text = "Aktueller Filter:"
        Me.aktueller_Filter_LBL.Visible = False
        '
        'Dateien_PNL
        '
        Me.Dateien_PNL.Controls.Add(Me.Dateien_LB)
        Me.Dateien_PNL.Controls.Add(Me.Dateien_verwaltung_PNL)
        Me.Dateien_PNL.Controls.Add(Me.Label52)
        Me.Dateien_PNL.Location = New System.Drawing.Point(455, 434)
        Me.Dateien_PNL.Name = "Dateien_PNL"
        Me.Dateien_PNL.Size = New System.Drawing.Size(244, 157)
        Me.Dateien_PNL.TabIndex = 185
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(4, 5)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(81, 13)
        Me.Label52.TabIndex = 162
        Me.Label52.Text = "Datei Anhänge:"
        '
        'Objektverzeichnis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Objekt_MSP)
        Me.Controls.Add(Me.Dateien_PNL)
        Me.Controls.Add(Me.Filter_GB)
        Me.Controls.Add(Me.Objekt_LV)
        Me.Controls.Add(Me.gefahrstoff_GB)
        Me.Controls.Add(Me.aktueller_Filter_LBL)
        Me.Controls.Add(Me.bearbeiten_PNL)
        Me.Controls.Add(Me.lesen_PNL)
        Me.Name = "Objektverzeichnis"
        Me.Size = New System.Drawing.Size(957, 595)
        Me.lesen_PNL.ResumeLayout(False)
        Me.lesen_PNL.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Notunterkunft_PNL.ResumeLayout(False)
        Me.Notunterkunft_PNL.PerformLayout()
        Me.bearbeiten_PNL.ResumeLayout(False)
        Me.bearbeiten_PNL.PerformLayout()
        Me.Koordinaten_GB.ResumeLayout(False)
        Me.Koordinaten_GB.PerformLayout()
        Me.Koordinate_CMS.ResumeLayout(False)
        Me.bearbeiten2_PNL.ResumeLayout(False)
        Me.bearbeiten2_PNL.PerformLayout()
        Me.Notunterkunft_bearbeitung_PNL.ResumeLayout(False)
        Me.Notunterkunft_bearbeitung_PNL.PerformLayout()
        Me.gefahrstoff_GB.ResumeLayout(False)
        Me.Objekt_MSP.ResumeLayout(False)
        Me.Objekt_MSP.PerformLayout()
        Me.Dateien_verwaltung_PNL.ResumeLayout(False)
        Me.Filter_GB.ResumeLayout(False)
        Me.Filter_GB.PerformLayout()
        Me.Dateien_PNL.ResumeLayout(False)
        Me.Dateien_PNL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
