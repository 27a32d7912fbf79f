<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Telefonnummern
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Telefonnummern))
        Me.TelMenüStrip = New System.Windows.Forms.MenuStrip()
        Me.TelefonMenü = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ALLEEinträgeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Name_TXT = New System.Windows.Forms.TextBox()
        Me.Tel1_TXT = New System.Windows.Forms.TextBox()
        Me.variabel = New System.Windows.Forms.Button()
        Me.Abbrechen = New System.Windows.Forms.Button()
        Me.PLZ_BTN = New System.Windows.Forms.Button()
        Me.Adresse_GB = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PLZ_TXT = New System.Windows.Forms.TextBox()
        Me.Straße_TXT = New System.Windows.Forms.TextBox()
        Me.Ort_TXT = New System.Windows.Forms.TextBox()
        Me.Hausnummer_TXT = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Fax_TXT = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Handy_TXT = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tel2_TXT = New System.Windows.Forms.TextBox()
        Me.TelefonnummerLBL = New System.Windows.Forms.Label()
        Me.NameLBL = New System.Windows.Forms.Label()
        Me.GruppeLBL = New System.Windows.Forms.Label()
        Me.organisation_CB = New System.Windows.Forms.ComboBox()
        Me.Nummern_LV = New System.Windows.Forms.ListView()
        Me.Organisation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Name_col = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Objekt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Ort = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Ansicht_PNL = New System.Windows.Forms.Panel()
        Me.drucken_BTN = New System.Windows.Forms.Button()
        Me.E_Mail_LBL = New System.Windows.Forms.LinkLabel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Bemerkung_LBL = New System.Windows.Forms.Label()
        Me.Fax_LBL = New System.Windows.Forms.Label()
        Me.Handy_LBL = New System.Windows.Forms.Label()
        Me.Nummer2_LBL = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Nummer1_LBL = New System.Windows.Forms.Label()
        Me.Name_LBL = New System.Windows.Forms.Label()
        Me.Gruppe_LBL = New System.Windows.Forms.Label()
        Me.PLZ_LBL = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Ort_LBL = New System.Windows.Forms.Label()
        Me.Straße_LBL = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Verwaltung_PNL = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.E_Mail_TXT = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Bemerkung_TXT = New System.Windows.Forms.TextBox()
        Me.Filter_Objekte_LBL = New System.Windows.Forms.Label()
        Me.Filter_Objekte_CB = New System.Windows.Forms.CheckBox()
        Me.Filter_GB = New System.Windows.Forms.GroupBox()
        Me.Filter_Gruppe_CB = New System.Windows.Forms.ComboBox()
        Me.GruppenSuche_LBL = New System.Windows.Forms.Label()
        Me.Filter_Name_CB = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Online_suchen_BTN = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Online_suchen_GB = New System.Windows.Forms.GroupBox()
        Me.Online_suchen_Name_CB = New System.Windows.Forms.ComboBox()
        Me.Online_suchen_Ort_CB = New System.Windows.Forms.ComboBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.TelMenüStrip.SuspendLayout()
        Me.Adresse_GB.SuspendLayout()
        Me.Ansicht_PNL.SuspendLayout()
        Me.Verwaltung_PNL.SuspendLayout()
        Me.Filter_GB.SuspendLayout()
        Me.Online_suchen_GB.SuspendLayout()
        Me.SuspendLayout()
        '
        'TelMenüStrip
        '
        Me.TelMenüStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TelMenüStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TelefonMenü})
        Me.TelMenüStrip.Location = New System.Drawing.Point(0, 0)
        Me.TelMenüStrip.Name = "TelMenüStrip"
        Me.TelMenüStrip.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.TelMenüStrip.Size = New System.Drawing.Size(1395, 37)
        Me.TelMenüStrip.TabIndex = 1
        Me.TelMenüStrip.Text = "TeleMenü"
        Me.TelMenüStrip.Visible = False
        '
        'TelefonMenü
        '
        Me.TelefonMenü.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.ALLEEinträgeLöschenToolStripMenuItem})
        Me.TelefonMenü.Name = "TelefonMenü"
        Me.TelefonMenü.Size = New System.Drawing.Size(125, 31)
        Me.TelefonMenü.Text = "Telefonmenü"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(316, 30)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(316, 30)
        Me.ÄndernToolStripMenuItem.Text = "Ändern"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(316, 30)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'ALLEEinträgeLöschenToolStripMenuItem
        '
        Me.ALLEEinträgeLöschenToolStripMenuItem.Enabled = False
        Me.ALLEEinträgeLöschenToolStripMenuItem.Name = "ALLEEinträgeLöschenToolStripMenuItem"
        Me.ALLEEinträgeLöschenToolStripMenuItem.Size = New System.Drawing.Size(316, 30)
        Me.ALLEEinträgeLöschenToolStripMenuItem.Text = "Alle Telefonnummern löschen"
        '
        'Name_TXT
        '
        Me.Name_TXT.Location = New System.Drawing.Point(148, 58)
        Me.Name_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name_TXT.Name = "Name_TXT"
        Me.Name_TXT.Size = New System.Drawing.Size(266, 26)
        Me.Name_TXT.TabIndex = 7
        '
        'Tel1_TXT
        '
        Me.Tel1_TXT.Location = New System.Drawing.Point(148, 98)
        Me.Tel1_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Tel1_TXT.Name = "Tel1_TXT"
        Me.Tel1_TXT.Size = New System.Drawing.Size(266, 26)
        Me.Tel1_TXT.TabIndex = 8
        '
        'variabel
        '
        Me.variabel.BackColor = System.Drawing.Color.Lime
        Me.variabel.Location = New System.Drawing.Point(188, 488)
        Me.variabel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.variabel.Name = "variabel"
        Me.variabel.Size = New System.Drawing.Size(112, 32)
        Me.variabel.TabIndex = 18
        Me.variabel.TabStop = False
        Me.variabel.Text = "var"
        Me.variabel.UseVisualStyleBackColor = False
        '
        'Abbrechen
        '
        Me.Abbrechen.BackColor = System.Drawing.Color.Red
        Me.Abbrechen.ForeColor = System.Drawing.Color.White
        Me.Abbrechen.Location = New System.Drawing.Point(345, 489)
        Me.Abbrechen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Abbrechen.Name = "Abbrechen"
        Me.Abbrechen.Size = New System.Drawing.Size(112, 32)
        Me.Abbrechen.TabIndex = 19
        Me.Abbrechen.TabStop = False
        Me.Abbrechen.Text = "Abbrechen"
        Me.Abbrechen.UseVisualStyleBackColor = False
        '
        'PLZ_BTN
        '
        Me.PLZ_BTN.Location = New System.Drawing.Point(406, 443)
        Me.PLZ_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PLZ_BTN.Name = "PLZ_BTN"
        Me.PLZ_BTN.Size = New System.Drawing.Size(153, 31)
        Me.PLZ_BTN.TabIndex = 18
        Me.PLZ_BTN.Text = "PLZ errechnen"
        Me.PLZ_BTN.UseVisualStyleBackColor = True
        '
        'Adresse_GB
        '
        Me.Adresse_GB.Controls.Add(Me.Label30)
        Me.Adresse_GB.Controls.Add(Me.Label18)
        Me.Adresse_GB.Controls.Add(Me.Label19)
        Me.Adresse_GB.Controls.Add(Me.PLZ_TXT)
        Me.Adresse_GB.Controls.Add(Me.Straße_TXT)
        Me.Adresse_GB.Controls.Add(Me.Ort_TXT)
        Me.Adresse_GB.Controls.Add(Me.Hausnummer_TXT)
        Me.Adresse_GB.Controls.Add(Me.Label100)
        Me.Adresse_GB.Location = New System.Drawing.Point(4, 314)
        Me.Adresse_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Adresse_GB.Name = "Adresse_GB"
        Me.Adresse_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Adresse_GB.Size = New System.Drawing.Size(393, 172)
        Me.Adresse_GB.TabIndex = 187
        Me.Adresse_GB.TabStop = False
        Me.Adresse_GB.Text = "Adresse"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(8, 60)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(105, 20)
        Me.Label30.TabIndex = 185
        Me.Label30.Text = "Hausnummer"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 105)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 20)
        Me.Label18.TabIndex = 184
        Me.Label18.Text = "Ort"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 26)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 20)
        Me.Label19.TabIndex = 183
        Me.Label19.Text = "Straße"
        '
        'PLZ_TXT
        '
        Me.PLZ_TXT.Location = New System.Drawing.Point(144, 137)
        Me.PLZ_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PLZ_TXT.Name = "PLZ_TXT"
        Me.PLZ_TXT.Size = New System.Drawing.Size(230, 26)
        Me.PLZ_TXT.TabIndex = 17
        '
        'Straße_TXT
        '
        Me.Straße_TXT.Location = New System.Drawing.Point(142, 15)
        Me.Straße_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Straße_TXT.Name = "Straße_TXT"
        Me.Straße_TXT.Size = New System.Drawing.Size(230, 26)
        Me.Straße_TXT.TabIndex = 14
        '
        'Ort_TXT
        '
        Me.Ort_TXT.Location = New System.Drawing.Point(142, 100)
        Me.Ort_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ort_TXT.Name = "Ort_TXT"
        Me.Ort_TXT.Size = New System.Drawing.Size(230, 26)
        Me.Ort_TXT.TabIndex = 16
        '
        'Hausnummer_TXT
        '
        Me.Hausnummer_TXT.Location = New System.Drawing.Point(142, 55)
        Me.Hausnummer_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Hausnummer_TXT.Name = "Hausnummer_TXT"
        Me.Hausnummer_TXT.Size = New System.Drawing.Size(230, 26)
        Me.Hausnummer_TXT.TabIndex = 15
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(8, 142)
        Me.Label100.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(38, 20)
        Me.Label100.TabIndex = 186
        Me.Label100.Text = "PLZ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 215)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 20)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Fax"
        '
        'Fax_TXT
        '
        Me.Fax_TXT.Location = New System.Drawing.Point(148, 211)
        Me.Fax_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Fax_TXT.Name = "Fax_TXT"
        Me.Fax_TXT.Size = New System.Drawing.Size(266, 26)
        Me.Fax_TXT.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 182)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 20)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Handy"
        '
        'Handy_TXT
        '
        Me.Handy_TXT.Location = New System.Drawing.Point(148, 177)
        Me.Handy_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Handy_TXT.Name = "Handy_TXT"
        Me.Handy_TXT.Size = New System.Drawing.Size(266, 26)
        Me.Handy_TXT.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 146)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Telefonnummer 2"
        '
        'Tel2_TXT
        '
        Me.Tel2_TXT.Location = New System.Drawing.Point(148, 142)
        Me.Tel2_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Tel2_TXT.Name = "Tel2_TXT"
        Me.Tel2_TXT.Size = New System.Drawing.Size(266, 26)
        Me.Tel2_TXT.TabIndex = 9
        '
        'TelefonnummerLBL
        '
        Me.TelefonnummerLBL.AutoSize = True
        Me.TelefonnummerLBL.Location = New System.Drawing.Point(12, 103)
        Me.TelefonnummerLBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TelefonnummerLBL.Name = "TelefonnummerLBL"
        Me.TelefonnummerLBL.Size = New System.Drawing.Size(133, 20)
        Me.TelefonnummerLBL.TabIndex = 9
        Me.TelefonnummerLBL.Text = "Telefonnummer 1"
        '
        'NameLBL
        '
        Me.NameLBL.AutoSize = True
        Me.NameLBL.Location = New System.Drawing.Point(12, 63)
        Me.NameLBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NameLBL.Name = "NameLBL"
        Me.NameLBL.Size = New System.Drawing.Size(51, 20)
        Me.NameLBL.TabIndex = 8
        Me.NameLBL.Text = "Name"
        '
        'GruppeLBL
        '
        Me.GruppeLBL.AutoSize = True
        Me.GruppeLBL.Location = New System.Drawing.Point(12, 25)
        Me.GruppeLBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.GruppeLBL.Name = "GruppeLBL"
        Me.GruppeLBL.Size = New System.Drawing.Size(63, 20)
        Me.GruppeLBL.TabIndex = 7
        Me.GruppeLBL.Text = "Gruppe"
        '
        'organisation_CB
        '
        Me.organisation_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.organisation_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.organisation_CB.FormattingEnabled = True
        Me.organisation_CB.Location = New System.Drawing.Point(148, 18)
        Me.organisation_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.organisation_CB.Name = "organisation_CB"
        Me.organisation_CB.Size = New System.Drawing.Size(266, 28)
        Me.organisation_CB.Sorted = True
        Me.organisation_CB.TabIndex = 6
        '
        'Nummern_LV
        '
        Me.Nummern_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Organisation, Me.Name_col, Me.ID, Me.Objekt, Me.Ort})
        Me.Nummern_LV.Dock = System.Windows.Forms.DockStyle.Left
        Me.Nummern_LV.FullRowSelect = True
        Me.Nummern_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.Nummern_LV.HideSelection = False
        Me.Nummern_LV.Location = New System.Drawing.Point(0, 0)
        Me.Nummern_LV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Nummern_LV.MultiSelect = False
        Me.Nummern_LV.Name = "Nummern_LV"
        Me.Nummern_LV.Size = New System.Drawing.Size(708, 748)
        Me.Nummern_LV.TabIndex = 8
        Me.Nummern_LV.UseCompatibleStateImageBehavior = False
        Me.Nummern_LV.View = System.Windows.Forms.View.Details
        '
        'Organisation
        '
        Me.Organisation.Text = "Organisation"
        Me.Organisation.Width = 0
        '
        'Name_col
        '
        Me.Name_col.Text = "Name"
        Me.Name_col.Width = 318
        '
        'ID
        '
        Me.ID.Text = "ID"
        Me.ID.Width = 0
        '
        'Objekt
        '
        Me.Objekt.Text = "Objekt"
        Me.Objekt.Width = 0
        '
        'Ort
        '
        Me.Ort.Text = "Ort"
        Me.Ort.Width = 130
        '
        'Ansicht_PNL
        '
        Me.Ansicht_PNL.Controls.Add(Me.drucken_BTN)
        Me.Ansicht_PNL.Controls.Add(Me.E_Mail_LBL)
        Me.Ansicht_PNL.Controls.Add(Me.Label17)
        Me.Ansicht_PNL.Controls.Add(Me.Bemerkung_LBL)
        Me.Ansicht_PNL.Controls.Add(Me.Fax_LBL)
        Me.Ansicht_PNL.Controls.Add(Me.Handy_LBL)
        Me.Ansicht_PNL.Controls.Add(Me.Nummer2_LBL)
        Me.Ansicht_PNL.Controls.Add(Me.Label11)
        Me.Ansicht_PNL.Controls.Add(Me.Nummer1_LBL)
        Me.Ansicht_PNL.Controls.Add(Me.Name_LBL)
        Me.Ansicht_PNL.Controls.Add(Me.Gruppe_LBL)
        Me.Ansicht_PNL.Controls.Add(Me.PLZ_LBL)
        Me.Ansicht_PNL.Controls.Add(Me.Label50)
        Me.Ansicht_PNL.Controls.Add(Me.Ort_LBL)
        Me.Ansicht_PNL.Controls.Add(Me.Straße_LBL)
        Me.Ansicht_PNL.Controls.Add(Me.Label15)
        Me.Ansicht_PNL.Controls.Add(Me.Label16)
        Me.Ansicht_PNL.Controls.Add(Me.Label13)
        Me.Ansicht_PNL.Controls.Add(Me.Label14)
        Me.Ansicht_PNL.Controls.Add(Me.Label10)
        Me.Ansicht_PNL.Controls.Add(Me.Label12)
        Me.Ansicht_PNL.Controls.Add(Me.Label8)
        Me.Ansicht_PNL.Controls.Add(Me.Label9)
        Me.Ansicht_PNL.Location = New System.Drawing.Point(720, 17)
        Me.Ansicht_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ansicht_PNL.Name = "Ansicht_PNL"
        Me.Ansicht_PNL.Size = New System.Drawing.Size(662, 525)
        Me.Ansicht_PNL.TabIndex = 9
        '
        'drucken_BTN
        '
        Me.drucken_BTN.Image = My.Resources.Resources.drucker
        Me.drucken_BTN.Location = New System.Drawing.Point(530, 394)
        Me.drucken_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.drucken_BTN.Name = "drucken_BTN"
        Me.drucken_BTN.Size = New System.Drawing.Size(126, 120)
        Me.drucken_BTN.TabIndex = 354
        Me.drucken_BTN.TabStop = False
        Me.drucken_BTN.UseVisualStyleBackColor = True
        '
        'E_Mail_LBL
        '
        Me.E_Mail_LBL.AutoSize = True
        Me.E_Mail_LBL.Location = New System.Drawing.Point(219, 346)
        Me.E_Mail_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.E_Mail_LBL.Name = "E_Mail_LBL"
        Me.E_Mail_LBL.Size = New System.Drawing.Size(14, 20)
        Me.E_Mail_LBL.TabIndex = 170
        Me.E_Mail_LBL.TabStop = True
        Me.E_Mail_LBL.Text = "-"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(26, 346)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 20)
        Me.Label17.TabIndex = 169
        Me.Label17.Text = "E-Mail"
        '
        'Bemerkung_LBL
        '
        Me.Bemerkung_LBL.AutoSize = True
        Me.Bemerkung_LBL.Location = New System.Drawing.Point(218, 386)
        Me.Bemerkung_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Bemerkung_LBL.Name = "Bemerkung_LBL"
        Me.Bemerkung_LBL.Size = New System.Drawing.Size(14, 20)
        Me.Bemerkung_LBL.TabIndex = 168
        Me.Bemerkung_LBL.Text = "-"
        '
        'Fax_LBL
        '
        Me.Fax_LBL.AutoSize = True
        Me.Fax_LBL.Location = New System.Drawing.Point(219, 300)
        Me.Fax_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Fax_LBL.Name = "Fax_LBL"
        Me.Fax_LBL.Size = New System.Drawing.Size(14, 20)
        Me.Fax_LBL.TabIndex = 167
        Me.Fax_LBL.Text = "-"
        '
        'Handy_LBL
        '
        Me.Handy_LBL.AutoSize = True
        Me.Handy_LBL.Location = New System.Drawing.Point(219, 240)
        Me.Handy_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Handy_LBL.Name = "Handy_LBL"
        Me.Handy_LBL.Size = New System.Drawing.Size(14, 20)
        Me.Handy_LBL.TabIndex = 166
        Me.Handy_LBL.Text = "-"
        '
        'Nummer2_LBL
        '
        Me.Nummer2_LBL.AutoSize = True
        Me.Nummer2_LBL.Location = New System.Drawing.Point(219, 182)
        Me.Nummer2_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Nummer2_LBL.Name = "Nummer2_LBL"
        Me.Nummer2_LBL.Size = New System.Drawing.Size(14, 20)
        Me.Nummer2_LBL.TabIndex = 165
        Me.Nummer2_LBL.Text = "-"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(26, 189)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(133, 20)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Telefonnummer 2"
        '
        'Nummer1_LBL
        '
        Me.Nummer1_LBL.AutoSize = True
        Me.Nummer1_LBL.Location = New System.Drawing.Point(219, 128)
        Me.Nummer1_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Nummer1_LBL.Name = "Nummer1_LBL"
        Me.Nummer1_LBL.Size = New System.Drawing.Size(14, 20)
        Me.Nummer1_LBL.TabIndex = 164
        Me.Nummer1_LBL.Text = "-"
        '
        'Name_LBL
        '
        Me.Name_LBL.AutoSize = True
        Me.Name_LBL.Location = New System.Drawing.Point(219, 80)
        Me.Name_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Name_LBL.Name = "Name_LBL"
        Me.Name_LBL.Size = New System.Drawing.Size(14, 20)
        Me.Name_LBL.TabIndex = 163
        Me.Name_LBL.Text = "-"
        '
        'Gruppe_LBL
        '
        Me.Gruppe_LBL.AutoSize = True
        Me.Gruppe_LBL.Location = New System.Drawing.Point(219, 31)
        Me.Gruppe_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Gruppe_LBL.Name = "Gruppe_LBL"
        Me.Gruppe_LBL.Size = New System.Drawing.Size(14, 20)
        Me.Gruppe_LBL.TabIndex = 162
        Me.Gruppe_LBL.Text = "-"
        '
        'PLZ_LBL
        '
        Me.PLZ_LBL.AutoSize = True
        Me.PLZ_LBL.Location = New System.Drawing.Point(218, 495)
        Me.PLZ_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.PLZ_LBL.Name = "PLZ_LBL"
        Me.PLZ_LBL.Size = New System.Drawing.Size(14, 20)
        Me.PLZ_LBL.TabIndex = 161
        Me.PLZ_LBL.Text = "-"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(26, 494)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(38, 20)
        Me.Label50.TabIndex = 160
        Me.Label50.Text = "PLZ"
        '
        'Ort_LBL
        '
        Me.Ort_LBL.AutoSize = True
        Me.Ort_LBL.Location = New System.Drawing.Point(218, 465)
        Me.Ort_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Ort_LBL.Name = "Ort_LBL"
        Me.Ort_LBL.Size = New System.Drawing.Size(14, 20)
        Me.Ort_LBL.TabIndex = 159
        Me.Ort_LBL.Text = "-"
        '
        'Straße_LBL
        '
        Me.Straße_LBL.AutoSize = True
        Me.Straße_LBL.Location = New System.Drawing.Point(218, 429)
        Me.Straße_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Straße_LBL.Name = "Straße_LBL"
        Me.Straße_LBL.Size = New System.Drawing.Size(14, 20)
        Me.Straße_LBL.TabIndex = 158
        Me.Straße_LBL.Text = "-"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(26, 463)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 20)
        Me.Label15.TabIndex = 157
        Me.Label15.Text = "Ort"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(26, 429)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 20)
        Me.Label16.TabIndex = 156
        Me.Label16.Text = "Straße"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(26, 300)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 20)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Fax"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(24, 386)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 20)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Bemerkung"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(26, 240)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 20)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Handy"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(26, 128)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(133, 20)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Telefonnummer 1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(26, 80)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 20)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Name"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(26, 31)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 20)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Gruppe"
        '
        'Verwaltung_PNL
        '
        Me.Verwaltung_PNL.Controls.Add(Me.Label5)
        Me.Verwaltung_PNL.Controls.Add(Me.E_Mail_TXT)
        Me.Verwaltung_PNL.Controls.Add(Me.Label4)
        Me.Verwaltung_PNL.Controls.Add(Me.Bemerkung_TXT)
        Me.Verwaltung_PNL.Controls.Add(Me.PLZ_BTN)
        Me.Verwaltung_PNL.Controls.Add(Me.Abbrechen)
        Me.Verwaltung_PNL.Controls.Add(Me.Adresse_GB)
        Me.Verwaltung_PNL.Controls.Add(Me.Tel1_TXT)
        Me.Verwaltung_PNL.Controls.Add(Me.Label3)
        Me.Verwaltung_PNL.Controls.Add(Me.variabel)
        Me.Verwaltung_PNL.Controls.Add(Me.Fax_TXT)
        Me.Verwaltung_PNL.Controls.Add(Me.Name_TXT)
        Me.Verwaltung_PNL.Controls.Add(Me.Label2)
        Me.Verwaltung_PNL.Controls.Add(Me.organisation_CB)
        Me.Verwaltung_PNL.Controls.Add(Me.Handy_TXT)
        Me.Verwaltung_PNL.Controls.Add(Me.GruppeLBL)
        Me.Verwaltung_PNL.Controls.Add(Me.Label1)
        Me.Verwaltung_PNL.Controls.Add(Me.NameLBL)
        Me.Verwaltung_PNL.Controls.Add(Me.Tel2_TXT)
        Me.Verwaltung_PNL.Controls.Add(Me.TelefonnummerLBL)
        Me.Verwaltung_PNL.Location = New System.Drawing.Point(720, 20)
        Me.Verwaltung_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Verwaltung_PNL.Name = "Verwaltung_PNL"
        Me.Verwaltung_PNL.Size = New System.Drawing.Size(662, 525)
        Me.Verwaltung_PNL.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 251)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 20)
        Me.Label5.TabIndex = 191
        Me.Label5.Text = "E-Mail"
        '
        'E_Mail_TXT
        '
        Me.E_Mail_TXT.Location = New System.Drawing.Point(148, 246)
        Me.E_Mail_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E_Mail_TXT.Name = "E_Mail_TXT"
        Me.E_Mail_TXT.Size = New System.Drawing.Size(266, 26)
        Me.E_Mail_TXT.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 288)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 20)
        Me.Label4.TabIndex = 189
        Me.Label4.Text = "Bemerkung"
        '
        'Bemerkung_TXT
        '
        Me.Bemerkung_TXT.Location = New System.Drawing.Point(148, 283)
        Me.Bemerkung_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bemerkung_TXT.Name = "Bemerkung_TXT"
        Me.Bemerkung_TXT.Size = New System.Drawing.Size(266, 26)
        Me.Bemerkung_TXT.TabIndex = 13
        '
        'Filter_Objekte_LBL
        '
        Me.Filter_Objekte_LBL.AutoSize = True
        Me.Filter_Objekte_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Filter_Objekte_LBL.Location = New System.Drawing.Point(12, 133)
        Me.Filter_Objekte_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Filter_Objekte_LBL.Name = "Filter_Objekte_LBL"
        Me.Filter_Objekte_LBL.Size = New System.Drawing.Size(137, 20)
        Me.Filter_Objekte_LBL.TabIndex = 176
        Me.Filter_Objekte_LBL.Text = "Objekte anzeigen:"
        '
        'Filter_Objekte_CB
        '
        Me.Filter_Objekte_CB.AutoSize = True
        Me.Filter_Objekte_CB.Location = New System.Drawing.Point(153, 134)
        Me.Filter_Objekte_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Filter_Objekte_CB.Name = "Filter_Objekte_CB"
        Me.Filter_Objekte_CB.Size = New System.Drawing.Size(22, 21)
        Me.Filter_Objekte_CB.TabIndex = 175
        Me.Filter_Objekte_CB.TabStop = False
        Me.Filter_Objekte_CB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Filter_Objekte_CB.UseVisualStyleBackColor = True
        '
        'Filter_GB
        '
        Me.Filter_GB.Controls.Add(Me.Filter_Gruppe_CB)
        Me.Filter_GB.Controls.Add(Me.GruppenSuche_LBL)
        Me.Filter_GB.Controls.Add(Me.Filter_Objekte_LBL)
        Me.Filter_GB.Controls.Add(Me.Filter_Objekte_CB)
        Me.Filter_GB.Controls.Add(Me.Filter_Name_CB)
        Me.Filter_GB.Controls.Add(Me.Label55)
        Me.Filter_GB.Location = New System.Drawing.Point(1028, 576)
        Me.Filter_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Filter_GB.Name = "Filter_GB"
        Me.Filter_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Filter_GB.Size = New System.Drawing.Size(363, 169)
        Me.Filter_GB.TabIndex = 177
        Me.Filter_GB.TabStop = False
        Me.Filter_GB.Text = "Telefonbuch Filter"
        '
        'Filter_Gruppe_CB
        '
        Me.Filter_Gruppe_CB.AllowDrop = True
        Me.Filter_Gruppe_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Filter_Gruppe_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Filter_Gruppe_CB.FormattingEnabled = True
        Me.Filter_Gruppe_CB.Location = New System.Drawing.Point(93, 64)
        Me.Filter_Gruppe_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Filter_Gruppe_CB.Name = "Filter_Gruppe_CB"
        Me.Filter_Gruppe_CB.Size = New System.Drawing.Size(259, 28)
        Me.Filter_Gruppe_CB.Sorted = True
        Me.Filter_Gruppe_CB.TabIndex = 183
        Me.Filter_Gruppe_CB.TabStop = False
        '
        'GruppenSuche_LBL
        '
        Me.GruppenSuche_LBL.AutoSize = True
        Me.GruppenSuche_LBL.Location = New System.Drawing.Point(12, 72)
        Me.GruppenSuche_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.GruppenSuche_LBL.Name = "GruppenSuche_LBL"
        Me.GruppenSuche_LBL.Size = New System.Drawing.Size(67, 20)
        Me.GruppenSuche_LBL.TabIndex = 182
        Me.GruppenSuche_LBL.Text = "Gruppe:"
        '
        'Filter_Name_CB
        '
        Me.Filter_Name_CB.AllowDrop = True
        Me.Filter_Name_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Filter_Name_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Filter_Name_CB.FormattingEnabled = True
        Me.Filter_Name_CB.Location = New System.Drawing.Point(93, 26)
        Me.Filter_Name_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Filter_Name_CB.Name = "Filter_Name_CB"
        Me.Filter_Name_CB.Size = New System.Drawing.Size(259, 28)
        Me.Filter_Name_CB.Sorted = True
        Me.Filter_Name_CB.TabIndex = 181
        Me.Filter_Name_CB.TabStop = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(9, 31)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(55, 20)
        Me.Label55.TabIndex = 181
        Me.Label55.Text = "Name:"
        '
        'Online_suchen_BTN
        '
        Me.Online_suchen_BTN.Location = New System.Drawing.Point(62, 146)
        Me.Online_suchen_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Online_suchen_BTN.Name = "Online_suchen_BTN"
        Me.Online_suchen_BTN.Size = New System.Drawing.Size(171, 35)
        Me.Online_suchen_BTN.TabIndex = 22
        Me.Online_suchen_BTN.Text = "suchen"
        Me.Online_suchen_BTN.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(81, 28)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 20)
        Me.Label6.TabIndex = 185
        Me.Label6.Text = "Suchbegriff"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(110, 85)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 20)
        Me.Label7.TabIndex = 187
        Me.Label7.Text = "Ort"
        '
        'Online_suchen_GB
        '
        Me.Online_suchen_GB.Controls.Add(Me.Online_suchen_Name_CB)
        Me.Online_suchen_GB.Controls.Add(Me.Online_suchen_Ort_CB)
        Me.Online_suchen_GB.Controls.Add(Me.Online_suchen_BTN)
        Me.Online_suchen_GB.Controls.Add(Me.Label7)
        Me.Online_suchen_GB.Controls.Add(Me.Label6)
        Me.Online_suchen_GB.Location = New System.Drawing.Point(726, 563)
        Me.Online_suchen_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Online_suchen_GB.Name = "Online_suchen_GB"
        Me.Online_suchen_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Online_suchen_GB.Size = New System.Drawing.Size(300, 183)
        Me.Online_suchen_GB.TabIndex = 169
        Me.Online_suchen_GB.TabStop = False
        Me.Online_suchen_GB.Text = "Online suchen (das Telefonbuch.de)"
        '
        'Online_suchen_Name_CB
        '
        Me.Online_suchen_Name_CB.AllowDrop = True
        Me.Online_suchen_Name_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Online_suchen_Name_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Online_suchen_Name_CB.FormattingEnabled = True
        Me.Online_suchen_Name_CB.Location = New System.Drawing.Point(9, 52)
        Me.Online_suchen_Name_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Online_suchen_Name_CB.Name = "Online_suchen_Name_CB"
        Me.Online_suchen_Name_CB.Size = New System.Drawing.Size(259, 28)
        Me.Online_suchen_Name_CB.Sorted = True
        Me.Online_suchen_Name_CB.TabIndex = 20
        '
        'Online_suchen_Ort_CB
        '
        Me.Online_suchen_Ort_CB.AllowDrop = True
        Me.Online_suchen_Ort_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Online_suchen_Ort_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Online_suchen_Ort_CB.FormattingEnabled = True
        Me.Online_suchen_Ort_CB.Location = New System.Drawing.Point(9, 109)
        Me.Online_suchen_Ort_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Online_suchen_Ort_CB.Name = "Online_suchen_Ort_CB"
        Me.Online_suchen_Ort_CB.Size = New System.Drawing.Size(259, 28)
        Me.Online_suchen_Ort_CB.Sorted = True
        Me.Online_suchen_Ort_CB.TabIndex = 21
        '
        'PrintDocument1
        '
        '
        'Telefonnummern
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1395, 748)
        Me.Controls.Add(Me.Online_suchen_GB)
        Me.Controls.Add(Me.Filter_GB)
        Me.Controls.Add(Me.Nummern_LV)
        Me.Controls.Add(Me.TelMenüStrip)
        Me.Controls.Add(Me.Ansicht_PNL)
        Me.Controls.Add(Me.Verwaltung_PNL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.TelMenüStrip
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Telefonnummern"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Telefonbuch"
        Me.TelMenüStrip.ResumeLayout(False)
        Me.TelMenüStrip.PerformLayout()
        Me.Adresse_GB.ResumeLayout(False)
        Me.Adresse_GB.PerformLayout()
        Me.Ansicht_PNL.ResumeLayout(False)
        Me.Ansicht_PNL.PerformLayout()
        Me.Verwaltung_PNL.ResumeLayout(False)
        Me.Verwaltung_PNL.PerformLayout()
        Me.Filter_GB.ResumeLayout(False)
        Me.Filter_GB.PerformLayout()
        Me.Online_suchen_GB.ResumeLayout(False)
        Me.Online_suchen_GB.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TelMenüStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents TelefonMenü As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Name_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Tel1_TXT As System.Windows.Forms.TextBox
    Friend WithEvents variabel As System.Windows.Forms.Button
    Friend WithEvents Abbrechen As System.Windows.Forms.Button
    Friend WithEvents organisation_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Nummern_LV As System.Windows.Forms.ListView
    Friend WithEvents Organisation As System.Windows.Forms.ColumnHeader
    Friend WithEvents Name_col As System.Windows.Forms.ColumnHeader
    Friend WithEvents TelefonnummerLBL As System.Windows.Forms.Label
    Friend WithEvents NameLBL As System.Windows.Forms.Label
    Friend WithEvents GruppeLBL As System.Windows.Forms.Label
    Friend WithEvents ALLEEinträgeLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Handy_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Tel2_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Fax_TXT As System.Windows.Forms.TextBox
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Ansicht_PNL As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Objekt As System.Windows.Forms.ColumnHeader
    Friend WithEvents PLZ_LBL As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Ort_LBL As System.Windows.Forms.Label
    Friend WithEvents Straße_LBL As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PLZ_BTN As System.Windows.Forms.Button
    Friend WithEvents PLZ_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Hausnummer_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Ort_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Straße_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Adresse_GB As System.Windows.Forms.GroupBox
    Friend WithEvents Handy_LBL As System.Windows.Forms.Label
    Friend WithEvents Nummer2_LBL As System.Windows.Forms.Label
    Friend WithEvents Nummer1_LBL As System.Windows.Forms.Label
    Friend WithEvents Name_LBL As System.Windows.Forms.Label
    Friend WithEvents Gruppe_LBL As System.Windows.Forms.Label
    Friend WithEvents Fax_LBL As System.Windows.Forms.Label
    Friend WithEvents Bemerkung_LBL As System.Windows.Forms.Label
    Friend WithEvents Verwaltung_PNL As System.Windows.Forms.Panel
    Friend WithEvents Filter_Objekte_LBL As System.Windows.Forms.Label
    Friend WithEvents Filter_Objekte_CB As System.Windows.Forms.CheckBox
    Friend WithEvents Filter_GB As System.Windows.Forms.GroupBox
    Friend WithEvents Filter_Name_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Ort As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Bemerkung_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Online_suchen_BTN As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Online_suchen_GB As System.Windows.Forms.GroupBox
    Friend WithEvents Online_suchen_Name_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Online_suchen_Ort_CB As System.Windows.Forms.ComboBox
    Friend WithEvents drucken_BTN As System.Windows.Forms.Button
    Friend WithEvents E_Mail_LBL As System.Windows.Forms.LinkLabel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents E_Mail_TXT As System.Windows.Forms.TextBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Filter_Gruppe_CB As System.Windows.Forms.ComboBox
    Friend WithEvents GruppenSuche_LBL As System.Windows.Forms.Label
End Class
