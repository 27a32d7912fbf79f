Partial Class Atemschutzüberwachung
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Bereitstellung", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Anfang", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Ziel erreicht", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Rückmarsch", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup5 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Einsatzende", System.Windows.Forms.HorizontalAlignment.Left)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Atemschutzüberwachung))
        Me.Timer_LBL = New System.Windows.Forms.Label()
        Me.Trupp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Einsatzziel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Richtung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AGT_Strip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AtemschnotfallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TruppdatenAlsVorlageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.niedrigster_Wert = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Einsatz_LBL = New System.Windows.Forms.Label()
        Me.Beginn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Einsatz_CB = New System.Windows.Forms.ComboBox()
        Me.Trupp_im_Einsatz_LBL = New System.Windows.Forms.Label()
        Me.niedrigster_Ziel_Druck__Hinweis_PN = New System.Windows.Forms.Panel()
        Me.niedrigster_Druck_Hinweis_LBL = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.niedrigster_Rück_Druck_TXT = New System.Windows.Forms.TextBox()
        Me.niedrigster_Rück_Druck__Hinweis_PN = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.m_PrintDoc = New System.Drawing.Printing.PrintDocument()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.niedrigster_Anfang_Druck__Hinweis_PN = New System.Windows.Forms.Panel()
        Me.TM1_Ende_Txt = New System.Windows.Forms.TextBox()
        Me.TM2_Ende_Txt = New System.Windows.Forms.TextBox()
        Me.Anfang_RB = New System.Windows.Forms.RadioButton()
        Me.Ziel_Erreicht_RB = New System.Windows.Forms.RadioButton()
        Me.Einsatzdaten_PNL = New System.Windows.Forms.Panel()
        Me.Funkruftxt = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.Wecker_BTN = New System.Windows.Forms.Button()
        Me.Ende_Zeit_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.Rückmarsch_Zeit_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.Anfangzeit_TXt = New System.Windows.Forms.MaskedTextBox()
        Me.Ziel_Zeit_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.Bar_CB = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Teamname_TXT = New System.Windows.Forms.TextBox()
        Me.Systemzeit_BTN = New System.Windows.Forms.Button()
        Me.Name_TM2_CB = New System.Windows.Forms.ComboBox()
        Me.Name_TF_CB = New System.Windows.Forms.ComboBox()
        Me.Name_TM1_CB = New System.Windows.Forms.ComboBox()
        Me.Trupp_LBL = New System.Windows.Forms.Label()
        Me.einsatzziel_TXT = New System.Windows.Forms.TextBox()
        Me.Trupp_txt = New System.Windows.Forms.ComboBox()
        Me.TF_Ende_Txt = New System.Windows.Forms.TextBox()
        Me.Beginn_LBL = New System.Windows.Forms.Label()
        Me.Einsatzziel_LBL = New System.Windows.Forms.Label()
        Me.Bemerkungen_LBL = New System.Windows.Forms.Label()
        Me.Kanal_LBL = New System.Windows.Forms.Label()
        Me.In_Bereitstellung_RB = New System.Windows.Forms.RadioButton()
        Me.Uhrzeit_LBL = New System.Windows.Forms.Label()
        Me.beginn_txt = New System.Windows.Forms.MaskedTextBox()
        Me.Aufgabe_LBL = New System.Windows.Forms.Label()
        Me.Aufgabe_TXT = New System.Windows.Forms.TextBox()
        Me.Kanal_Txt = New System.Windows.Forms.TextBox()
        Me.Funkruflabel = New System.Windows.Forms.Label()
        Me.Bemerkungen_RTB = New System.Windows.Forms.RichTextBox()
        Me.Rückmarsch_RB = New System.Windows.Forms.RadioButton()
        Me.Einsatzende_RB = New System.Windows.Forms.RadioButton()
        Me.Name_TRF_LBL = New System.Windows.Forms.Label()
        Me.Name_TRM1_LBL = New System.Windows.Forms.Label()
        Me.Name_TRM2_LBL = New System.Windows.Forms.Label()
        Me.TF_Anfang_TXT = New System.Windows.Forms.TextBox()
        Me.ToolTip_ASÜ = New System.Windows.Forms.ToolTip(Me.components)
        Me.Atemschutzüberwachung_drucken_BTN = New System.Windows.Forms.Button()
        Me.AGT_Übersicht_LV = New System.Windows.Forms.ListView()
        Me.Bar = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Tm2_Rück_Txt = New System.Windows.Forms.TextBox()
        Me.TM2_Ziel_Txt = New System.Windows.Forms.TextBox()
        Me.TM2_Anfang_TXT = New System.Windows.Forms.TextBox()
        Me.TM1_Rück_Txt = New System.Windows.Forms.TextBox()
        Me.niedrigster_Druck_GB = New System.Windows.Forms.GroupBox()
        Me.niedrigster_Ziel_Druck_TXT = New System.Windows.Forms.TextBox()
        Me.niedrigster_Anfang_Druck_TXT = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TM1_Ziel_Txt = New System.Windows.Forms.TextBox()
        Me.TM1_Anfang_TXT = New System.Windows.Forms.TextBox()
        Me.TF_Rück_Txt = New System.Windows.Forms.TextBox()
        Me.TF_Ziel_Txt = New System.Windows.Forms.TextBox()
        Me.ASÜ_Übersicht_drucken_BTN = New System.Windows.Forms.Button()
        Me.ASÜ_Übersichtdruck_DGV = New System.Windows.Forms.DataGridView()
        Me.Teamname_CO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Beginn_CO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Anfang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ziel_erreicht = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rückmarsch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Einatzende = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Statistik_PNL = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Einsatz_Ende_LBL = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Rückmarsch_LBL = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Ziel_erreicht_LBL = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Anfang_LBL = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Bereitstellung_LBL = New System.Windows.Forms.Label()
        Me.CSA_Trupp_LBL = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Sicherungstrupp_LBL = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.gesamt_LBL = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Angriffstrupp_LBL = New System.Windows.Forms.Label()
        Me.Felder_leeren_BTN = New System.Windows.Forms.Button()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.Neu_BTN = New System.Windows.Forms.Button()
        Me.speichern_BTN = New System.Windows.Forms.Button()
        Me.Atemschutz_notfall_BTN = New System.Windows.Forms.Button()
        Me.AGT_Strip.SuspendLayout()
        Me.Einsatzdaten_PNL.SuspendLayout()
        Me.niedrigster_Druck_GB.SuspendLayout()
        CType(Me.ASÜ_Übersichtdruck_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Statistik_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer_LBL
        '
        Me.Timer_LBL.BackColor = System.Drawing.Color.Tan
        Me.Timer_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Timer_LBL.ForeColor = System.Drawing.Color.Red
        Me.Timer_LBL.Location = New System.Drawing.Point(968, 208)
        Me.Timer_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Timer_LBL.Name = "Timer_LBL"
        Me.Timer_LBL.Size = New System.Drawing.Size(226, 57)
        Me.Timer_LBL.TabIndex = 345
        Me.Timer_LBL.Text = "00:00:00"
        '
        'Trupp
        '
        Me.Trupp.Text = "Trupp"
        Me.Trupp.Width = 140
        '
        'Einsatzziel
        '
        Me.Einsatzziel.Text = "Einsatzziel"
        Me.Einsatzziel.Width = 90
        '
        'Richtung
        '
        Me.Richtung.Text = "Richtung"
        Me.Richtung.Width = 0
        '
        'AGT_Strip
        '
        Me.AGT_Strip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AtemschnotfallToolStripMenuItem, Me.TruppdatenAlsVorlageToolStripMenuItem})
        Me.AGT_Strip.Name = "AGT_Strip"
        Me.AGT_Strip.Size = New System.Drawing.Size(379, 64)
        '
        'AtemschnotfallToolStripMenuItem
        '
        Me.AtemschnotfallToolStripMenuItem.Name = "AtemschnotfallToolStripMenuItem"
        Me.AtemschnotfallToolStripMenuItem.Size = New System.Drawing.Size(378, 30)
        Me.AtemschnotfallToolStripMenuItem.Text = "Atemschutznotfall von XYZ quittieren"
        Me.AtemschnotfallToolStripMenuItem.Visible = False
        '
        'TruppdatenAlsVorlageToolStripMenuItem
        '
        Me.TruppdatenAlsVorlageToolStripMenuItem.Name = "TruppdatenAlsVorlageToolStripMenuItem"
        Me.TruppdatenAlsVorlageToolStripMenuItem.Size = New System.Drawing.Size(378, 30)
        Me.TruppdatenAlsVorlageToolStripMenuItem.Text = "Truppdaten als Vorlage"
        '
        'niedrigster_Wert
        '
        Me.niedrigster_Wert.Text = "kl. Druck"
        '
        'ID
        '
        Me.ID.Width = 0
        '
        'Einsatz_LBL
        '
        Me.Einsatz_LBL.AutoSize = True
        Me.Einsatz_LBL.BackColor = System.Drawing.Color.Tan
        Me.Einsatz_LBL.Location = New System.Drawing.Point(8, 17)
        Me.Einsatz_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatz_LBL.Name = "Einsatz_LBL"
        Me.Einsatz_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Einsatz_LBL.TabIndex = 180
        Me.Einsatz_LBL.Text = "Einsatz:"
        '
        'Beginn
        '
        Me.Beginn.Text = "Beginn"
        Me.Beginn.Width = 50
        '
        'Einsatz_CB
        '
        Me.Einsatz_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Einsatz_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Einsatz_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Einsatz_CB.FormattingEnabled = True
        Me.Einsatz_CB.Location = New System.Drawing.Point(99, 12)
        Me.Einsatz_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatz_CB.Name = "Einsatz_CB"
        Me.Einsatz_CB.Size = New System.Drawing.Size(475, 28)
        Me.Einsatz_CB.TabIndex = 10
        '
        'Trupp_im_Einsatz_LBL
        '
        Me.Trupp_im_Einsatz_LBL.AutoSize = True
        Me.Trupp_im_Einsatz_LBL.Location = New System.Drawing.Point(1004, 188)
        Me.Trupp_im_Einsatz_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Trupp_im_Einsatz_LBL.Name = "Trupp_im_Einsatz_LBL"
        Me.Trupp_im_Einsatz_LBL.Size = New System.Drawing.Size(160, 20)
        Me.Trupp_im_Einsatz_LBL.TabIndex = 346
        Me.Trupp_im_Einsatz_LBL.Text = "Trupp im Einsatz seit:"
        '
        'niedrigster_Ziel_Druck__Hinweis_PN
        '
        Me.niedrigster_Ziel_Druck__Hinweis_PN.Location = New System.Drawing.Point(189, 89)
        Me.niedrigster_Ziel_Druck__Hinweis_PN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.niedrigster_Ziel_Druck__Hinweis_PN.Name = "niedrigster_Ziel_Druck__Hinweis_PN"
        Me.niedrigster_Ziel_Druck__Hinweis_PN.Size = New System.Drawing.Size(66, 31)
        Me.niedrigster_Ziel_Druck__Hinweis_PN.TabIndex = 185
        '
        'niedrigster_Druck_Hinweis_LBL
        '
        Me.niedrigster_Druck_Hinweis_LBL.AutoSize = True
        Me.niedrigster_Druck_Hinweis_LBL.Location = New System.Drawing.Point(184, 32)
        Me.niedrigster_Druck_Hinweis_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.niedrigster_Druck_Hinweis_LBL.Name = "niedrigster_Druck_Hinweis_LBL"
        Me.niedrigster_Druck_Hinweis_LBL.Size = New System.Drawing.Size(64, 20)
        Me.niedrigster_Druck_Hinweis_LBL.TabIndex = 184
        Me.niedrigster_Druck_Hinweis_LBL.Text = "Hinweis"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(993, 277)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 25)
        Me.Label20.TabIndex = 335
        Me.Label20.Text = "Druck"
        '
        'niedrigster_Rück_Druck_TXT
        '
        Me.niedrigster_Rück_Druck_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.niedrigster_Rück_Druck_TXT.BackColor = System.Drawing.Color.Tan
        Me.niedrigster_Rück_Druck_TXT.Location = New System.Drawing.Point(126, 129)
        Me.niedrigster_Rück_Druck_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.niedrigster_Rück_Druck_TXT.MaxLength = 3
        Me.niedrigster_Rück_Druck_TXT.Name = "niedrigster_Rück_Druck_TXT"
        Me.niedrigster_Rück_Druck_TXT.ReadOnly = True
        Me.niedrigster_Rück_Druck_TXT.Size = New System.Drawing.Size(52, 26)
        Me.niedrigster_Rück_Druck_TXT.TabIndex = 176
        Me.niedrigster_Rück_Druck_TXT.TabStop = False
        '
        'niedrigster_Rück_Druck__Hinweis_PN
        '
        Me.niedrigster_Rück_Druck__Hinweis_PN.Location = New System.Drawing.Point(189, 129)
        Me.niedrigster_Rück_Druck__Hinweis_PN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.niedrigster_Rück_Druck__Hinweis_PN.Name = "niedrigster_Rück_Druck__Hinweis_PN"
        Me.niedrigster_Rück_Druck__Hinweis_PN.Size = New System.Drawing.Size(66, 31)
        Me.niedrigster_Rück_Druck__Hinweis_PN.TabIndex = 186
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightGray
        Me.Label12.Location = New System.Drawing.Point(754, 334)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(8, 277)
        Me.Label12.TabIndex = 336
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.LightGray
        Me.Label19.Location = New System.Drawing.Point(1335, 332)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(8, 277)
        Me.Label19.TabIndex = 334
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightGray
        Me.Label18.Location = New System.Drawing.Point(1191, 334)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(8, 277)
        Me.Label18.TabIndex = 333
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightGray
        Me.Label17.Location = New System.Drawing.Point(1044, 334)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(8, 277)
        Me.Label17.TabIndex = 332
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.LightGray
        Me.Label16.Location = New System.Drawing.Point(898, 334)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(8, 277)
        Me.Label16.TabIndex = 331
        '
        'niedrigster_Anfang_Druck__Hinweis_PN
        '
        Me.niedrigster_Anfang_Druck__Hinweis_PN.Location = New System.Drawing.Point(189, 52)
        Me.niedrigster_Anfang_Druck__Hinweis_PN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.niedrigster_Anfang_Druck__Hinweis_PN.Name = "niedrigster_Anfang_Druck__Hinweis_PN"
        Me.niedrigster_Anfang_Druck__Hinweis_PN.Size = New System.Drawing.Size(66, 31)
        Me.niedrigster_Anfang_Druck__Hinweis_PN.TabIndex = 186
        '
        'TM1_Ende_Txt
        '
        Me.TM1_Ende_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TM1_Ende_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.TM1_Ende_Txt.Enabled = False
        Me.TM1_Ende_Txt.Location = New System.Drawing.Point(682, 440)
        Me.TM1_Ende_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TM1_Ende_Txt.MaxLength = 3
        Me.TM1_Ende_Txt.Name = "TM1_Ende_Txt"
        Me.TM1_Ende_Txt.Size = New System.Drawing.Size(52, 26)
        Me.TM1_Ende_Txt.TabIndex = 342
        '
        'TM2_Ende_Txt
        '
        Me.TM2_Ende_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TM2_Ende_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.TM2_Ende_Txt.Enabled = False
        Me.TM2_Ende_Txt.Location = New System.Drawing.Point(682, 515)
        Me.TM2_Ende_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TM2_Ende_Txt.MaxLength = 3
        Me.TM2_Ende_Txt.Name = "TM2_Ende_Txt"
        Me.TM2_Ende_Txt.Size = New System.Drawing.Size(52, 26)
        Me.TM2_Ende_Txt.TabIndex = 343
        '
        'Anfang_RB
        '
        Me.Anfang_RB.AutoSize = True
        Me.Anfang_RB.BackColor = System.Drawing.Color.Tan
        Me.Anfang_RB.Location = New System.Drawing.Point(232, 325)
        Me.Anfang_RB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Anfang_RB.Name = "Anfang_RB"
        Me.Anfang_RB.Size = New System.Drawing.Size(86, 24)
        Me.Anfang_RB.TabIndex = 309
        Me.Anfang_RB.Text = "Anfang"
        Me.Anfang_RB.UseVisualStyleBackColor = False
        '
        'Ziel_Erreicht_RB
        '
        Me.Ziel_Erreicht_RB.AutoSize = True
        Me.Ziel_Erreicht_RB.BackColor = System.Drawing.Color.Tan
        Me.Ziel_Erreicht_RB.Location = New System.Drawing.Point(369, 322)
        Me.Ziel_Erreicht_RB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ziel_Erreicht_RB.Name = "Ziel_Erreicht_RB"
        Me.Ziel_Erreicht_RB.Size = New System.Drawing.Size(116, 24)
        Me.Ziel_Erreicht_RB.TabIndex = 310
        Me.Ziel_Erreicht_RB.Text = "Ziel erreicht"
        Me.Ziel_Erreicht_RB.UseVisualStyleBackColor = False
        '
        'Einsatzdaten_PNL
        '
        Me.Einsatzdaten_PNL.BackColor = System.Drawing.Color.Tan
        Me.Einsatzdaten_PNL.Controls.Add(Me.Funkruftxt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Wecker_BTN)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Ende_Zeit_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Rückmarsch_Zeit_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Anfangzeit_TXt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Ziel_Zeit_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Bar_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label13)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label4)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Teamname_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Systemzeit_BTN)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Name_TM2_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Name_TF_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Name_TM1_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Trupp_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.TM1_Ende_Txt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.TM2_Ende_Txt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.einsatzziel_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Trupp_txt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.TF_Ende_Txt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Beginn_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Ziel_Erreicht_RB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Einsatzziel_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Bemerkungen_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Anfang_RB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Kanal_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.In_Bereitstellung_RB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Uhrzeit_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.beginn_txt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Aufgabe_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Aufgabe_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Kanal_Txt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Funkruflabel)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Einsatz_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Einsatz_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Bemerkungen_RTB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Rückmarsch_RB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Einsatzende_RB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Name_TRF_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Name_TRM1_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Name_TRM2_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.TF_Anfang_TXT)
        Me.Einsatzdaten_PNL.Enabled = False
        Me.Einsatzdaten_PNL.Location = New System.Drawing.Point(544, 3)
        Me.Einsatzdaten_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatzdaten_PNL.Name = "Einsatzdaten_PNL"
        Me.Einsatzdaten_PNL.Size = New System.Drawing.Size(804, 703)
        Me.Einsatzdaten_PNL.TabIndex = 348
        '
        'Funkruftxt
        '
        Me.Funkruftxt.FilterRule = Nothing
        Me.Funkruftxt.FormattingEnabled = True
        Me.Funkruftxt.Location = New System.Drawing.Point(99, 118)
        Me.Funkruftxt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Funkruftxt.Name = "Funkruftxt"
        Me.Funkruftxt.PropertySelector = Nothing
        Me.Funkruftxt.Size = New System.Drawing.Size(302, 28)
        Me.Funkruftxt.SuggestBoxHeight = 146
        Me.Funkruftxt.SuggestListOrderRule = Nothing
        Me.Funkruftxt.TabIndex = 40
        '
        'Wecker_BTN
        '
        Me.Wecker_BTN.BackColor = System.Drawing.Color.DodgerBlue
        Me.Wecker_BTN.Location = New System.Drawing.Point(681, 225)
        Me.Wecker_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Wecker_BTN.Name = "Wecker_BTN"
        Me.Wecker_BTN.Size = New System.Drawing.Size(112, 62)
        Me.Wecker_BTN.TabIndex = 360
        Me.Wecker_BTN.TabStop = False
        Me.Wecker_BTN.Text = "Wecker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eintragen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Wecker_BTN.UseVisualStyleBackColor = False
        '
        'Ende_Zeit_TXT
        '
        Me.Ende_Zeit_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Ende_Zeit_TXT.Location = New System.Drawing.Point(652, 574)
        Me.Ende_Zeit_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ende_Zeit_TXT.Mask = "00/00/0000 00:00"
        Me.Ende_Zeit_TXT.Name = "Ende_Zeit_TXT"
        Me.Ende_Zeit_TXT.Size = New System.Drawing.Size(136, 26)
        Me.Ende_Zeit_TXT.TabIndex = 359
        Me.Ende_Zeit_TXT.TabStop = False
        '
        'Rückmarsch_Zeit_TXT
        '
        Me.Rückmarsch_Zeit_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Rückmarsch_Zeit_TXT.Location = New System.Drawing.Point(507, 574)
        Me.Rückmarsch_Zeit_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Rückmarsch_Zeit_TXT.Mask = "00/00/0000 00:00"
        Me.Rückmarsch_Zeit_TXT.Name = "Rückmarsch_Zeit_TXT"
        Me.Rückmarsch_Zeit_TXT.Size = New System.Drawing.Size(138, 26)
        Me.Rückmarsch_Zeit_TXT.TabIndex = 358
        Me.Rückmarsch_Zeit_TXT.TabStop = False
        '
        'Anfangzeit_TXt
        '
        Me.Anfangzeit_TXt.BackColor = System.Drawing.SystemColors.Window
        Me.Anfangzeit_TXt.Location = New System.Drawing.Point(216, 574)
        Me.Anfangzeit_TXt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Anfangzeit_TXt.Mask = "00/00/0000 00:00"
        Me.Anfangzeit_TXt.Name = "Anfangzeit_TXt"
        Me.Anfangzeit_TXt.Size = New System.Drawing.Size(136, 26)
        Me.Anfangzeit_TXt.TabIndex = 357
        Me.Anfangzeit_TXt.TabStop = False
        '
        'Ziel_Zeit_TXT
        '
        Me.Ziel_Zeit_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Ziel_Zeit_TXT.Location = New System.Drawing.Point(362, 574)
        Me.Ziel_Zeit_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ziel_Zeit_TXT.Mask = "00/00/0000 00:00"
        Me.Ziel_Zeit_TXT.Name = "Ziel_Zeit_TXT"
        Me.Ziel_Zeit_TXT.Size = New System.Drawing.Size(136, 26)
        Me.Ziel_Zeit_TXT.TabIndex = 356
        Me.Ziel_Zeit_TXT.TabStop = False
        '
        'Bar_CB
        '
        Me.Bar_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Bar_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Bar_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Bar_CB.FormattingEnabled = True
        Me.Bar_CB.Items.AddRange(New Object() {"200", "300"})
        Me.Bar_CB.Location = New System.Drawing.Point(100, 294)
        Me.Bar_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bar_CB.MaxLength = 3
        Me.Bar_CB.Name = "Bar_CB"
        Me.Bar_CB.Size = New System.Drawing.Size(74, 28)
        Me.Bar_CB.Sorted = True
        Me.Bar_CB.TabIndex = 80
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 300)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 20)
        Me.Label13.TabIndex = 355
        Me.Label13.Text = "Bar"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 260)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 20)
        Me.Label4.TabIndex = 353
        Me.Label4.Text = "Teamname"
        '
        'Teamname_TXT
        '
        Me.Teamname_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Teamname_TXT.Location = New System.Drawing.Point(99, 255)
        Me.Teamname_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Teamname_TXT.Name = "Teamname_TXT"
        Me.Teamname_TXT.Size = New System.Drawing.Size(302, 26)
        Me.Teamname_TXT.TabIndex = 75
        '
        'Systemzeit_BTN
        '
        Me.Systemzeit_BTN.Location = New System.Drawing.Point(411, 51)
        Me.Systemzeit_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Systemzeit_BTN.Name = "Systemzeit_BTN"
        Me.Systemzeit_BTN.Size = New System.Drawing.Size(158, 35)
        Me.Systemzeit_BTN.TabIndex = 351
        Me.Systemzeit_BTN.TabStop = False
        Me.Systemzeit_BTN.Text = "aktuelle Systemzeit"
        Me.Systemzeit_BTN.UseVisualStyleBackColor = True
        '
        'Name_TM2_CB
        '
        Me.Name_TM2_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Name_TM2_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Name_TM2_CB.FormattingEnabled = True
        Me.Name_TM2_CB.Location = New System.Drawing.Point(4, 523)
        Me.Name_TM2_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name_TM2_CB.Name = "Name_TM2_CB"
        Me.Name_TM2_CB.Size = New System.Drawing.Size(202, 28)
        Me.Name_TM2_CB.TabIndex = 350
        '
        'Name_TF_CB
        '
        Me.Name_TF_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Name_TF_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Name_TF_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Name_TF_CB.FormattingEnabled = True
        Me.Name_TF_CB.Location = New System.Drawing.Point(4, 360)
        Me.Name_TF_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name_TF_CB.Name = "Name_TF_CB"
        Me.Name_TF_CB.Size = New System.Drawing.Size(202, 28)
        Me.Name_TF_CB.TabIndex = 315
        '
        'Name_TM1_CB
        '
        Me.Name_TM1_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Name_TM1_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Name_TM1_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Name_TM1_CB.FormattingEnabled = True
        Me.Name_TM1_CB.Location = New System.Drawing.Point(4, 446)
        Me.Name_TM1_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name_TM1_CB.Name = "Name_TM1_CB"
        Me.Name_TM1_CB.Size = New System.Drawing.Size(202, 28)
        Me.Name_TM1_CB.TabIndex = 349
        '
        'Trupp_LBL
        '
        Me.Trupp_LBL.AutoSize = True
        Me.Trupp_LBL.Location = New System.Drawing.Point(4, 88)
        Me.Trupp_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Trupp_LBL.Name = "Trupp_LBL"
        Me.Trupp_LBL.Size = New System.Drawing.Size(50, 20)
        Me.Trupp_LBL.TabIndex = 129
        Me.Trupp_LBL.Text = "Trupp"
        '
        'einsatzziel_TXT
        '
        Me.einsatzziel_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.einsatzziel_TXT.Location = New System.Drawing.Point(100, 188)
        Me.einsatzziel_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.einsatzziel_TXT.Name = "einsatzziel_TXT"
        Me.einsatzziel_TXT.Size = New System.Drawing.Size(301, 26)
        Me.einsatzziel_TXT.TabIndex = 60
        '
        'Trupp_txt
        '
        Me.Trupp_txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Trupp_txt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Trupp_txt.BackColor = System.Drawing.SystemColors.Window
        Me.Trupp_txt.FormattingEnabled = True
        Me.Trupp_txt.Items.AddRange(New Object() {"Angriffstrupp", "CSA - Trupp", "Sicherungstrupp ", "Wassertrupp"})
        Me.Trupp_txt.Location = New System.Drawing.Point(99, 83)
        Me.Trupp_txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Trupp_txt.Name = "Trupp_txt"
        Me.Trupp_txt.Size = New System.Drawing.Size(302, 28)
        Me.Trupp_txt.Sorted = True
        Me.Trupp_txt.TabIndex = 30
        '
        'TF_Ende_Txt
        '
        Me.TF_Ende_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TF_Ende_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.TF_Ende_Txt.Enabled = False
        Me.TF_Ende_Txt.Location = New System.Drawing.Point(682, 362)
        Me.TF_Ende_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TF_Ende_Txt.MaxLength = 3
        Me.TF_Ende_Txt.Name = "TF_Ende_Txt"
        Me.TF_Ende_Txt.Size = New System.Drawing.Size(52, 26)
        Me.TF_Ende_Txt.TabIndex = 341
        '
        'Beginn_LBL
        '
        Me.Beginn_LBL.AutoSize = True
        Me.Beginn_LBL.Location = New System.Drawing.Point(8, 54)
        Me.Beginn_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Beginn_LBL.Name = "Beginn_LBL"
        Me.Beginn_LBL.Size = New System.Drawing.Size(59, 20)
        Me.Beginn_LBL.TabIndex = 134
        Me.Beginn_LBL.Text = "Beginn"
        '
        'Einsatzziel_LBL
        '
        Me.Einsatzziel_LBL.AutoSize = True
        Me.Einsatzziel_LBL.Location = New System.Drawing.Point(6, 192)
        Me.Einsatzziel_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatzziel_LBL.Name = "Einsatzziel_LBL"
        Me.Einsatzziel_LBL.Size = New System.Drawing.Size(85, 20)
        Me.Einsatzziel_LBL.TabIndex = 133
        Me.Einsatzziel_LBL.Text = "Einsatzziel"
        '
        'Bemerkungen_LBL
        '
        Me.Bemerkungen_LBL.AutoSize = True
        Me.Bemerkungen_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bemerkungen_LBL.Location = New System.Drawing.Point(6, 605)
        Me.Bemerkungen_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Bemerkungen_LBL.Name = "Bemerkungen_LBL"
        Me.Bemerkungen_LBL.Size = New System.Drawing.Size(112, 20)
        Me.Bemerkungen_LBL.TabIndex = 321
        Me.Bemerkungen_LBL.Text = "Bemerkungen"
        '
        'Kanal_LBL
        '
        Me.Kanal_LBL.AutoSize = True
        Me.Kanal_LBL.Location = New System.Drawing.Point(8, 154)
        Me.Kanal_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Kanal_LBL.Name = "Kanal_LBL"
        Me.Kanal_LBL.Size = New System.Drawing.Size(49, 20)
        Me.Kanal_LBL.TabIndex = 131
        Me.Kanal_LBL.Text = "Kanal"
        '
        'In_Bereitstellung_RB
        '
        Me.In_Bereitstellung_RB.AutoSize = True
        Me.In_Bereitstellung_RB.BackColor = System.Drawing.Color.Tan
        Me.In_Bereitstellung_RB.Location = New System.Drawing.Point(214, 300)
        Me.In_Bereitstellung_RB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.In_Bereitstellung_RB.Name = "In_Bereitstellung_RB"
        Me.In_Bereitstellung_RB.Size = New System.Drawing.Size(147, 24)
        Me.In_Bereitstellung_RB.TabIndex = 308
        Me.In_Bereitstellung_RB.Text = "in Bereitstellung"
        Me.In_Bereitstellung_RB.UseVisualStyleBackColor = False
        '
        'Uhrzeit_LBL
        '
        Me.Uhrzeit_LBL.AutoSize = True
        Me.Uhrzeit_LBL.Location = New System.Drawing.Point(8, 582)
        Me.Uhrzeit_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Uhrzeit_LBL.Name = "Uhrzeit_LBL"
        Me.Uhrzeit_LBL.Size = New System.Drawing.Size(120, 20)
        Me.Uhrzeit_LBL.TabIndex = 325
        Me.Uhrzeit_LBL.Text = "Datum / Uhrzeit"
        '
        'beginn_txt
        '
        Me.beginn_txt.BackColor = System.Drawing.SystemColors.Window
        Me.beginn_txt.Location = New System.Drawing.Point(99, 49)
        Me.beginn_txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.beginn_txt.Mask = "00/00/0000 00:00"
        Me.beginn_txt.Name = "beginn_txt"
        Me.beginn_txt.Size = New System.Drawing.Size(144, 26)
        Me.beginn_txt.TabIndex = 20
        '
        'Aufgabe_LBL
        '
        Me.Aufgabe_LBL.AutoSize = True
        Me.Aufgabe_LBL.Location = New System.Drawing.Point(6, 226)
        Me.Aufgabe_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Aufgabe_LBL.Name = "Aufgabe_LBL"
        Me.Aufgabe_LBL.Size = New System.Drawing.Size(70, 20)
        Me.Aufgabe_LBL.TabIndex = 162
        Me.Aufgabe_LBL.Text = "Aufgabe"
        '
        'Aufgabe_TXT
        '
        Me.Aufgabe_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Aufgabe_TXT.Location = New System.Drawing.Point(99, 222)
        Me.Aufgabe_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Aufgabe_TXT.Name = "Aufgabe_TXT"
        Me.Aufgabe_TXT.Size = New System.Drawing.Size(302, 26)
        Me.Aufgabe_TXT.TabIndex = 70
        '
        'Kanal_Txt
        '
        Me.Kanal_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.Kanal_Txt.Location = New System.Drawing.Point(99, 154)
        Me.Kanal_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Kanal_Txt.Name = "Kanal_Txt"
        Me.Kanal_Txt.Size = New System.Drawing.Size(302, 26)
        Me.Kanal_Txt.TabIndex = 50
        '
        'Funkruflabel
        '
        Me.Funkruflabel.AutoSize = True
        Me.Funkruflabel.Location = New System.Drawing.Point(8, 118)
        Me.Funkruflabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Funkruflabel.Name = "Funkruflabel"
        Me.Funkruflabel.Size = New System.Drawing.Size(77, 20)
        Me.Funkruflabel.TabIndex = 175
        Me.Funkruflabel.Text = "Fahrzeug"
        '
        'Bemerkungen_RTB
        '
        Me.Bemerkungen_RTB.BackColor = System.Drawing.SystemColors.Window
        Me.Bemerkungen_RTB.Location = New System.Drawing.Point(4, 629)
        Me.Bemerkungen_RTB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bemerkungen_RTB.Name = "Bemerkungen_RTB"
        Me.Bemerkungen_RTB.Size = New System.Drawing.Size(793, 61)
        Me.Bemerkungen_RTB.TabIndex = 314
        Me.Bemerkungen_RTB.TabStop = False
        Me.Bemerkungen_RTB.Text = ""
        '
        'Rückmarsch_RB
        '
        Me.Rückmarsch_RB.AutoSize = True
        Me.Rückmarsch_RB.BackColor = System.Drawing.Color.Tan
        Me.Rückmarsch_RB.Location = New System.Drawing.Point(519, 322)
        Me.Rückmarsch_RB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Rückmarsch_RB.Name = "Rückmarsch_RB"
        Me.Rückmarsch_RB.Size = New System.Drawing.Size(123, 24)
        Me.Rückmarsch_RB.TabIndex = 311
        Me.Rückmarsch_RB.Text = "Rückmarsch"
        Me.Rückmarsch_RB.UseVisualStyleBackColor = False
        '
        'Einsatzende_RB
        '
        Me.Einsatzende_RB.AutoSize = True
        Me.Einsatzende_RB.BackColor = System.Drawing.Color.Tan
        Me.Einsatzende_RB.Location = New System.Drawing.Point(666, 323)
        Me.Einsatzende_RB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatzende_RB.Name = "Einsatzende_RB"
        Me.Einsatzende_RB.Size = New System.Drawing.Size(123, 24)
        Me.Einsatzende_RB.TabIndex = 312
        Me.Einsatzende_RB.Text = "Einsatzende"
        Me.Einsatzende_RB.UseVisualStyleBackColor = False
        '
        'Name_TRF_LBL
        '
        Me.Name_TRF_LBL.AutoSize = True
        Me.Name_TRF_LBL.Location = New System.Drawing.Point(10, 337)
        Me.Name_TRF_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Name_TRF_LBL.Name = "Name_TRF_LBL"
        Me.Name_TRF_LBL.Size = New System.Drawing.Size(92, 20)
        Me.Name_TRF_LBL.TabIndex = 132
        Me.Name_TRF_LBL.Text = "Truppführer"
        '
        'Name_TRM1_LBL
        '
        Me.Name_TRM1_LBL.AutoSize = True
        Me.Name_TRM1_LBL.Location = New System.Drawing.Point(6, 422)
        Me.Name_TRM1_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Name_TRM1_LBL.Name = "Name_TRM1_LBL"
        Me.Name_TRM1_LBL.Size = New System.Drawing.Size(103, 20)
        Me.Name_TRM1_LBL.TabIndex = 138
        Me.Name_TRM1_LBL.Text = "Truppmann 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Name_TRM2_LBL
        '
        Me.Name_TRM2_LBL.AutoSize = True
        Me.Name_TRM2_LBL.Location = New System.Drawing.Point(4, 498)
        Me.Name_TRM2_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Name_TRM2_LBL.Name = "Name_TRM2_LBL"
        Me.Name_TRM2_LBL.Size = New System.Drawing.Size(103, 20)
        Me.Name_TRM2_LBL.TabIndex = 140
        Me.Name_TRM2_LBL.Text = "Truppmann 2"
        '
        'TF_Anfang_TXT
        '
        Me.TF_Anfang_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TF_Anfang_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.TF_Anfang_TXT.Enabled = False
        Me.TF_Anfang_TXT.Location = New System.Drawing.Point(267, 362)
        Me.TF_Anfang_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TF_Anfang_TXT.MaxLength = 3
        Me.TF_Anfang_TXT.Name = "TF_Anfang_TXT"
        Me.TF_Anfang_TXT.Size = New System.Drawing.Size(52, 26)
        Me.TF_Anfang_TXT.TabIndex = 318
        '
        'ToolTip_ASÜ
        '
        Me.ToolTip_ASÜ.IsBalloon = True
        '
        'Atemschutzüberwachung_drucken_BTN
        '
        Me.Atemschutzüberwachung_drucken_BTN.Enabled = False
        Me.Atemschutzüberwachung_drucken_BTN.Image = My.Resources.Resources.drucker
        Me.Atemschutzüberwachung_drucken_BTN.Location = New System.Drawing.Point(1359, 531)
        Me.Atemschutzüberwachung_drucken_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Atemschutzüberwachung_drucken_BTN.Name = "Atemschutzüberwachung_drucken_BTN"
        Me.Atemschutzüberwachung_drucken_BTN.Size = New System.Drawing.Size(126, 120)
        Me.Atemschutzüberwachung_drucken_BTN.TabIndex = 101
        Me.Atemschutzüberwachung_drucken_BTN.TabStop = False
        Me.ToolTip_ASÜ.SetToolTip(Me.Atemschutzüberwachung_drucken_BTN, "Atemschutzüberwachung drucken")
        Me.Atemschutzüberwachung_drucken_BTN.UseVisualStyleBackColor = True
        '
        'AGT_Übersicht_LV
        '
        Me.AGT_Übersicht_LV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AGT_Übersicht_LV.BackColor = System.Drawing.Color.Tan
        Me.AGT_Übersicht_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Richtung, Me.Trupp, Me.Einsatzziel, Me.niedrigster_Wert, Me.Beginn, Me.ID, Me.Bar})
        Me.AGT_Übersicht_LV.ContextMenuStrip = Me.AGT_Strip
        Me.AGT_Übersicht_LV.FullRowSelect = True
        Me.AGT_Übersicht_LV.GridLines = True
        ListViewGroup1.Header = "Bereitstellung"
        ListViewGroup1.Name = "Bereitstellung"
        ListViewGroup2.Header = "Anfang"
        ListViewGroup2.Name = "Anfang"
        ListViewGroup3.Header = "Ziel erreicht"
        ListViewGroup3.Name = "Ziel erreicht"
        ListViewGroup4.Header = "Rückmarsch"
        ListViewGroup4.Name = "Rückmarsch"
        ListViewGroup5.Header = "Einsatzende"
        ListViewGroup5.Name = "Einsatzende"
        Me.AGT_Übersicht_LV.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4, ListViewGroup5})
        Me.AGT_Übersicht_LV.HideSelection = False
        Me.AGT_Übersicht_LV.Location = New System.Drawing.Point(0, 0)
        Me.AGT_Übersicht_LV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.AGT_Übersicht_LV.MultiSelect = False
        Me.AGT_Übersicht_LV.Name = "AGT_Übersicht_LV"
        Me.AGT_Übersicht_LV.Size = New System.Drawing.Size(540, 855)
        Me.AGT_Übersicht_LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.AGT_Übersicht_LV.TabIndex = 330
        Me.AGT_Übersicht_LV.UseCompatibleStateImageBehavior = False
        Me.AGT_Übersicht_LV.View = System.Windows.Forms.View.Details
        '
        'Bar
        '
        Me.Bar.Text = "Bar"
        Me.Bar.Width = 0
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightGray
        Me.Label9.Location = New System.Drawing.Point(540, 569)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(800, 8)
        Me.Label9.TabIndex = 323
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightGray
        Me.Label8.Location = New System.Drawing.Point(540, 491)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(800, 8)
        Me.Label8.TabIndex = 322
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightGray
        Me.Label7.Location = New System.Drawing.Point(540, 412)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(800, 8)
        Me.Label7.TabIndex = 316
        '
        'Tm2_Rück_Txt
        '
        Me.Tm2_Rück_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Tm2_Rück_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.Tm2_Rück_Txt.Enabled = False
        Me.Tm2_Rück_Txt.Location = New System.Drawing.Point(1078, 518)
        Me.Tm2_Rück_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Tm2_Rück_Txt.MaxLength = 3
        Me.Tm2_Rück_Txt.Name = "Tm2_Rück_Txt"
        Me.Tm2_Rück_Txt.Size = New System.Drawing.Size(52, 26)
        Me.Tm2_Rück_Txt.TabIndex = 340
        '
        'TM2_Ziel_Txt
        '
        Me.TM2_Ziel_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TM2_Ziel_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.TM2_Ziel_Txt.Enabled = False
        Me.TM2_Ziel_Txt.Location = New System.Drawing.Point(950, 518)
        Me.TM2_Ziel_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TM2_Ziel_Txt.MaxLength = 3
        Me.TM2_Ziel_Txt.Name = "TM2_Ziel_Txt"
        Me.TM2_Ziel_Txt.Size = New System.Drawing.Size(52, 26)
        Me.TM2_Ziel_Txt.TabIndex = 329
        '
        'TM2_Anfang_TXT
        '
        Me.TM2_Anfang_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TM2_Anfang_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.TM2_Anfang_TXT.Enabled = False
        Me.TM2_Anfang_TXT.Location = New System.Drawing.Point(812, 518)
        Me.TM2_Anfang_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TM2_Anfang_TXT.MaxLength = 3
        Me.TM2_Anfang_TXT.Name = "TM2_Anfang_TXT"
        Me.TM2_Anfang_TXT.Size = New System.Drawing.Size(52, 26)
        Me.TM2_Anfang_TXT.TabIndex = 320
        '
        'TM1_Rück_Txt
        '
        Me.TM1_Rück_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TM1_Rück_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.TM1_Rück_Txt.Enabled = False
        Me.TM1_Rück_Txt.Location = New System.Drawing.Point(1078, 451)
        Me.TM1_Rück_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TM1_Rück_Txt.MaxLength = 3
        Me.TM1_Rück_Txt.Name = "TM1_Rück_Txt"
        Me.TM1_Rück_Txt.Size = New System.Drawing.Size(52, 26)
        Me.TM1_Rück_Txt.TabIndex = 339
        '
        'niedrigster_Druck_GB
        '
        Me.niedrigster_Druck_GB.BackColor = System.Drawing.Color.Tan
        Me.niedrigster_Druck_GB.Controls.Add(Me.niedrigster_Anfang_Druck__Hinweis_PN)
        Me.niedrigster_Druck_GB.Controls.Add(Me.niedrigster_Rück_Druck__Hinweis_PN)
        Me.niedrigster_Druck_GB.Controls.Add(Me.niedrigster_Ziel_Druck__Hinweis_PN)
        Me.niedrigster_Druck_GB.Controls.Add(Me.niedrigster_Druck_Hinweis_LBL)
        Me.niedrigster_Druck_GB.Controls.Add(Me.niedrigster_Rück_Druck_TXT)
        Me.niedrigster_Druck_GB.Controls.Add(Me.niedrigster_Ziel_Druck_TXT)
        Me.niedrigster_Druck_GB.Controls.Add(Me.niedrigster_Anfang_Druck_TXT)
        Me.niedrigster_Druck_GB.Controls.Add(Me.Label10)
        Me.niedrigster_Druck_GB.Controls.Add(Me.Label3)
        Me.niedrigster_Druck_GB.Controls.Add(Me.Label2)
        Me.niedrigster_Druck_GB.Location = New System.Drawing.Point(1200, 8)
        Me.niedrigster_Druck_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.niedrigster_Druck_GB.Name = "niedrigster_Druck_GB"
        Me.niedrigster_Druck_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.niedrigster_Druck_GB.Size = New System.Drawing.Size(282, 177)
        Me.niedrigster_Druck_GB.TabIndex = 327
        Me.niedrigster_Druck_GB.TabStop = False
        Me.niedrigster_Druck_GB.Text = "niedrigste Druck Anzeige"
        '
        'niedrigster_Ziel_Druck_TXT
        '
        Me.niedrigster_Ziel_Druck_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.niedrigster_Ziel_Druck_TXT.BackColor = System.Drawing.Color.Tan
        Me.niedrigster_Ziel_Druck_TXT.Location = New System.Drawing.Point(126, 89)
        Me.niedrigster_Ziel_Druck_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.niedrigster_Ziel_Druck_TXT.MaxLength = 3
        Me.niedrigster_Ziel_Druck_TXT.Name = "niedrigster_Ziel_Druck_TXT"
        Me.niedrigster_Ziel_Druck_TXT.ReadOnly = True
        Me.niedrigster_Ziel_Druck_TXT.Size = New System.Drawing.Size(52, 26)
        Me.niedrigster_Ziel_Druck_TXT.TabIndex = 175
        Me.niedrigster_Ziel_Druck_TXT.TabStop = False
        '
        'niedrigster_Anfang_Druck_TXT
        '
        Me.niedrigster_Anfang_Druck_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.niedrigster_Anfang_Druck_TXT.BackColor = System.Drawing.Color.Tan
        Me.niedrigster_Anfang_Druck_TXT.Location = New System.Drawing.Point(126, 49)
        Me.niedrigster_Anfang_Druck_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.niedrigster_Anfang_Druck_TXT.MaxLength = 3
        Me.niedrigster_Anfang_Druck_TXT.Name = "niedrigster_Anfang_Druck_TXT"
        Me.niedrigster_Anfang_Druck_TXT.ReadOnly = True
        Me.niedrigster_Anfang_Druck_TXT.Size = New System.Drawing.Size(52, 26)
        Me.niedrigster_Anfang_Druck_TXT.TabIndex = 174
        Me.niedrigster_Anfang_Druck_TXT.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 129)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 20)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Rückmarsch "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 88)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Ziel erreicht "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 51)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Anfangs "
        '
        'TM1_Ziel_Txt
        '
        Me.TM1_Ziel_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TM1_Ziel_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.TM1_Ziel_Txt.Enabled = False
        Me.TM1_Ziel_Txt.Location = New System.Drawing.Point(950, 443)
        Me.TM1_Ziel_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TM1_Ziel_Txt.MaxLength = 3
        Me.TM1_Ziel_Txt.Name = "TM1_Ziel_Txt"
        Me.TM1_Ziel_Txt.Size = New System.Drawing.Size(52, 26)
        Me.TM1_Ziel_Txt.TabIndex = 326
        '
        'TM1_Anfang_TXT
        '
        Me.TM1_Anfang_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TM1_Anfang_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.TM1_Anfang_TXT.Enabled = False
        Me.TM1_Anfang_TXT.Location = New System.Drawing.Point(812, 446)
        Me.TM1_Anfang_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TM1_Anfang_TXT.MaxLength = 3
        Me.TM1_Anfang_TXT.Name = "TM1_Anfang_TXT"
        Me.TM1_Anfang_TXT.Size = New System.Drawing.Size(52, 26)
        Me.TM1_Anfang_TXT.TabIndex = 319
        '
        'TF_Rück_Txt
        '
        Me.TF_Rück_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TF_Rück_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.TF_Rück_Txt.Enabled = False
        Me.TF_Rück_Txt.Location = New System.Drawing.Point(1078, 366)
        Me.TF_Rück_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TF_Rück_Txt.MaxLength = 3
        Me.TF_Rück_Txt.Name = "TF_Rück_Txt"
        Me.TF_Rück_Txt.Size = New System.Drawing.Size(52, 26)
        Me.TF_Rück_Txt.TabIndex = 338
        '
        'TF_Ziel_Txt
        '
        Me.TF_Ziel_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TF_Ziel_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.TF_Ziel_Txt.Enabled = False
        Me.TF_Ziel_Txt.Location = New System.Drawing.Point(950, 365)
        Me.TF_Ziel_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TF_Ziel_Txt.MaxLength = 3
        Me.TF_Ziel_Txt.Name = "TF_Ziel_Txt"
        Me.TF_Ziel_Txt.Size = New System.Drawing.Size(52, 26)
        Me.TF_Ziel_Txt.TabIndex = 324
        '
        'ASÜ_Übersicht_drucken_BTN
        '
        Me.ASÜ_Übersicht_drucken_BTN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ASÜ_Übersicht_drucken_BTN.Location = New System.Drawing.Point(0, 866)
        Me.ASÜ_Übersicht_drucken_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ASÜ_Übersicht_drucken_BTN.Name = "ASÜ_Übersicht_drucken_BTN"
        Me.ASÜ_Übersicht_drucken_BTN.Size = New System.Drawing.Size(327, 35)
        Me.ASÜ_Übersicht_drucken_BTN.TabIndex = 354
        Me.ASÜ_Übersicht_drucken_BTN.Text = "Atemschutz Übersicht drucken"
        Me.ASÜ_Übersicht_drucken_BTN.UseVisualStyleBackColor = True
        '
        'ASÜ_Übersichtdruck_DGV
        '
        Me.ASÜ_Übersichtdruck_DGV.AllowDrop = True
        Me.ASÜ_Übersichtdruck_DGV.AllowUserToAddRows = False
        Me.ASÜ_Übersichtdruck_DGV.AllowUserToDeleteRows = False
        Me.ASÜ_Übersichtdruck_DGV.AllowUserToResizeRows = False
        Me.ASÜ_Übersichtdruck_DGV.BackgroundColor = System.Drawing.Color.Orange
        Me.ASÜ_Übersichtdruck_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ASÜ_Übersichtdruck_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Teamname_CO, Me.Beginn_CO, Me.Anfang, Me.Ziel_erreicht, Me.Rückmarsch, Me.Einatzende})
        Me.ASÜ_Übersichtdruck_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ASÜ_Übersichtdruck_DGV.Location = New System.Drawing.Point(616, 817)
        Me.ASÜ_Übersichtdruck_DGV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ASÜ_Übersichtdruck_DGV.MultiSelect = False
        Me.ASÜ_Übersichtdruck_DGV.Name = "ASÜ_Übersichtdruck_DGV"
        Me.ASÜ_Übersichtdruck_DGV.ReadOnly = True
        Me.ASÜ_Übersichtdruck_DGV.RowHeadersVisible = False
        Me.ASÜ_Übersichtdruck_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ASÜ_Übersichtdruck_DGV.Size = New System.Drawing.Size(560, 95)
        Me.ASÜ_Übersichtdruck_DGV.TabIndex = 83
        Me.ASÜ_Übersichtdruck_DGV.Visible = False
        '
        'Teamname_CO
        '
        Me.Teamname_CO.HeaderText = "Teamname"
        Me.Teamname_CO.Name = "Teamname_CO"
        Me.Teamname_CO.ReadOnly = True
        Me.Teamname_CO.Visible = False
        '
        'Beginn_CO
        '
        Me.Beginn_CO.HeaderText = "Beginn"
        Me.Beginn_CO.Name = "Beginn_CO"
        Me.Beginn_CO.ReadOnly = True
        '
        'Anfang
        '
        Me.Anfang.HeaderText = "Anfang"
        Me.Anfang.Name = "Anfang"
        Me.Anfang.ReadOnly = True
        '
        'Ziel_erreicht
        '
        Me.Ziel_erreicht.HeaderText = "Ziel erreicht"
        Me.Ziel_erreicht.Name = "Ziel_erreicht"
        Me.Ziel_erreicht.ReadOnly = True
        '
        'Rückmarsch
        '
        Me.Rückmarsch.HeaderText = "Rückmarsch"
        Me.Rückmarsch.Name = "Rückmarsch"
        Me.Rückmarsch.ReadOnly = True
        '
        'Einatzende
        '
        Me.Einatzende.HeaderText = "Einatzende"
        Me.Einatzende.Name = "Einatzende"
        Me.Einatzende.ReadOnly = True
        '
        'Statistik_PNL
        '
        Me.Statistik_PNL.Controls.Add(Me.Label14)
        Me.Statistik_PNL.Controls.Add(Me.Einsatz_Ende_LBL)
        Me.Statistik_PNL.Controls.Add(Me.Label28)
        Me.Statistik_PNL.Controls.Add(Me.Rückmarsch_LBL)
        Me.Statistik_PNL.Controls.Add(Me.Label26)
        Me.Statistik_PNL.Controls.Add(Me.Ziel_erreicht_LBL)
        Me.Statistik_PNL.Controls.Add(Me.Label15)
        Me.Statistik_PNL.Controls.Add(Me.Anfang_LBL)
        Me.Statistik_PNL.Controls.Add(Me.Label22)
        Me.Statistik_PNL.Controls.Add(Me.Label23)
        Me.Statistik_PNL.Controls.Add(Me.Bereitstellung_LBL)
        Me.Statistik_PNL.Controls.Add(Me.CSA_Trupp_LBL)
        Me.Statistik_PNL.Controls.Add(Me.Label100)
        Me.Statistik_PNL.Controls.Add(Me.Sicherungstrupp_LBL)
        Me.Statistik_PNL.Controls.Add(Me.Label6)
        Me.Statistik_PNL.Controls.Add(Me.gesamt_LBL)
        Me.Statistik_PNL.Controls.Add(Me.Label5)
        Me.Statistik_PNL.Controls.Add(Me.Angriffstrupp_LBL)
        Me.Statistik_PNL.Location = New System.Drawing.Point(544, 698)
        Me.Statistik_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Statistik_PNL.Name = "Statistik_PNL"
        Me.Statistik_PNL.Size = New System.Drawing.Size(831, 49)
        Me.Statistik_PNL.TabIndex = 119
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 5)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 20)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Gesamt:"
        '
        'Einsatz_Ende_LBL
        '
        Me.Einsatz_Ende_LBL.AutoSize = True
        Me.Einsatz_Ende_LBL.Location = New System.Drawing.Point(741, 23)
        Me.Einsatz_Ende_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatz_Ende_LBL.Name = "Einsatz_Ende_LBL"
        Me.Einsatz_Ende_LBL.Size = New System.Drawing.Size(26, 20)
        Me.Einsatz_Ende_LBL.TabIndex = 17
        Me.Einsatz_Ende_LBL.Text = "*-*"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(640, 23)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(98, 20)
        Me.Label28.TabIndex = 16
        Me.Label28.Text = "Einsatzende"
        '
        'Rückmarsch_LBL
        '
        Me.Rückmarsch_LBL.AutoSize = True
        Me.Rückmarsch_LBL.Location = New System.Drawing.Point(604, 25)
        Me.Rückmarsch_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Rückmarsch_LBL.Name = "Rückmarsch_LBL"
        Me.Rückmarsch_LBL.Size = New System.Drawing.Size(26, 20)
        Me.Rückmarsch_LBL.TabIndex = 15
        Me.Rückmarsch_LBL.Text = "*-*"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(484, 23)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(102, 20)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "Rückmarsch:"
        '
        'Ziel_erreicht_LBL
        '
        Me.Ziel_erreicht_LBL.AutoSize = True
        Me.Ziel_erreicht_LBL.Location = New System.Drawing.Point(458, 25)
        Me.Ziel_erreicht_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Ziel_erreicht_LBL.Name = "Ziel_erreicht_LBL"
        Me.Ziel_erreicht_LBL.Size = New System.Drawing.Size(26, 20)
        Me.Ziel_erreicht_LBL.TabIndex = 13
        Me.Ziel_erreicht_LBL.Text = "*-*"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(314, 25)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 20)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Ziel erreicht:"
        '
        'Anfang_LBL
        '
        Me.Anfang_LBL.AutoSize = True
        Me.Anfang_LBL.Location = New System.Drawing.Point(278, 23)
        Me.Anfang_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Anfang_LBL.Name = "Anfang_LBL"
        Me.Anfang_LBL.Size = New System.Drawing.Size(26, 20)
        Me.Anfang_LBL.TabIndex = 11
        Me.Anfang_LBL.Text = "*-*"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(4, 25)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(124, 20)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "In Bereitstellung"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(165, 25)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 20)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Anfang"
        '
        'Bereitstellung_LBL
        '
        Me.Bereitstellung_LBL.AutoSize = True
        Me.Bereitstellung_LBL.Location = New System.Drawing.Point(129, 25)
        Me.Bereitstellung_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Bereitstellung_LBL.Name = "Bereitstellung_LBL"
        Me.Bereitstellung_LBL.Size = New System.Drawing.Size(26, 20)
        Me.Bereitstellung_LBL.TabIndex = 9
        Me.Bereitstellung_LBL.Text = "*-*"
        '
        'CSA_Trupp_LBL
        '
        Me.CSA_Trupp_LBL.AutoSize = True
        Me.CSA_Trupp_LBL.Location = New System.Drawing.Point(604, 2)
        Me.CSA_Trupp_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.CSA_Trupp_LBL.Name = "CSA_Trupp_LBL"
        Me.CSA_Trupp_LBL.Size = New System.Drawing.Size(26, 20)
        Me.CSA_Trupp_LBL.TabIndex = 7
        Me.CSA_Trupp_LBL.Text = "*-*"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.Location = New System.Drawing.Point(494, 2)
        Me.Label100.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(100, 20)
        Me.Label100.TabIndex = 6
        Me.Label100.Text = "CSA - Trupp:"
        '
        'Sicherungstrupp_LBL
        '
        Me.Sicherungstrupp_LBL.AutoSize = True
        Me.Sicherungstrupp_LBL.Location = New System.Drawing.Point(458, 2)
        Me.Sicherungstrupp_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Sicherungstrupp_LBL.Name = "Sicherungstrupp_LBL"
        Me.Sicherungstrupp_LBL.Size = New System.Drawing.Size(26, 20)
        Me.Sicherungstrupp_LBL.TabIndex = 5
        Me.Sicherungstrupp_LBL.Text = "*-*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(165, 2)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Angriffstrupp:"
        '
        'gesamt_LBL
        '
        Me.gesamt_LBL.AutoSize = True
        Me.gesamt_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gesamt_LBL.Location = New System.Drawing.Point(74, 3)
        Me.gesamt_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.gesamt_LBL.Name = "gesamt_LBL"
        Me.gesamt_LBL.Size = New System.Drawing.Size(33, 22)
        Me.gesamt_LBL.TabIndex = 1
        Me.gesamt_LBL.Text = "*-*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(314, 2)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Sicherungstrupp :"
        '
        'Angriffstrupp_LBL
        '
        Me.Angriffstrupp_LBL.AutoSize = True
        Me.Angriffstrupp_LBL.Location = New System.Drawing.Point(278, 2)
        Me.Angriffstrupp_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Angriffstrupp_LBL.Name = "Angriffstrupp_LBL"
        Me.Angriffstrupp_LBL.Size = New System.Drawing.Size(26, 20)
        Me.Angriffstrupp_LBL.TabIndex = 3
        Me.Angriffstrupp_LBL.Text = "*-*"
        '
        'Felder_leeren_BTN
        '
        Me.Felder_leeren_BTN.Location = New System.Drawing.Point(1359, 389)
        Me.Felder_leeren_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Felder_leeren_BTN.Name = "Felder_leeren_BTN"
        Me.Felder_leeren_BTN.Size = New System.Drawing.Size(120, 35)
        Me.Felder_leeren_BTN.TabIndex = 353
        Me.Felder_leeren_BTN.TabStop = False
        Me.Felder_leeren_BTN.Text = "Felder leeren"
        Me.Felder_leeren_BTN.UseVisualStyleBackColor = True
        '
        'Löschen_BTN
        '
        Me.Löschen_BTN.Enabled = False
        Me.Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Löschen_BTN.Image = CType(resources.GetObject("Löschen_BTN.Image"), System.Drawing.Image)
        Me.Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Löschen_BTN.Location = New System.Drawing.Point(1358, 351)
        Me.Löschen_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(124, 35)
        Me.Löschen_BTN.TabIndex = 355
        Me.Löschen_BTN.TabStop = False
        Me.Löschen_BTN.Text = "Löschen"
        Me.Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Löschen_BTN.UseVisualStyleBackColor = True
        '
        'Neu_BTN
        '
        Me.Neu_BTN.BackColor = System.Drawing.Color.Red
        Me.Neu_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Neu_BTN.Image = CType(resources.GetObject("Neu_BTN.Image"), System.Drawing.Image)
        Me.Neu_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Neu_BTN.Location = New System.Drawing.Point(1372, 263)
        Me.Neu_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Neu_BTN.Name = "Neu_BTN"
        Me.Neu_BTN.Size = New System.Drawing.Size(82, 35)
        Me.Neu_BTN.TabIndex = 351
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
        Me.speichern_BTN.Location = New System.Drawing.Point(1358, 306)
        Me.speichern_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.speichern_BTN.Name = "speichern_BTN"
        Me.speichern_BTN.Size = New System.Drawing.Size(122, 35)
        Me.speichern_BTN.TabIndex = 352
        Me.speichern_BTN.TabStop = False
        Me.speichern_BTN.Text = "Speichern"
        Me.speichern_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.speichern_BTN.UseVisualStyleBackColor = True
        '
        'Atemschutz_notfall_BTN
        '
        Me.Atemschutz_notfall_BTN.Enabled = False
        Me.Atemschutz_notfall_BTN.Image = CType(resources.GetObject("Atemschutz_notfall_BTN.Image"), System.Drawing.Image)
        Me.Atemschutz_notfall_BTN.Location = New System.Drawing.Point(1347, 426)
        Me.Atemschutz_notfall_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Atemschutz_notfall_BTN.Name = "Atemschutz_notfall_BTN"
        Me.Atemschutz_notfall_BTN.Size = New System.Drawing.Size(147, 95)
        Me.Atemschutz_notfall_BTN.TabIndex = 344
        Me.Atemschutz_notfall_BTN.TabStop = False
        Me.Atemschutz_notfall_BTN.UseVisualStyleBackColor = True
        '
        'Atemschutzüberwachung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Tan
        Me.Controls.Add(Me.Löschen_BTN)
        Me.Controls.Add(Me.ASÜ_Übersicht_drucken_BTN)
        Me.Controls.Add(Me.ASÜ_Übersichtdruck_DGV)
        Me.Controls.Add(Me.Felder_leeren_BTN)
        Me.Controls.Add(Me.Statistik_PNL)
        Me.Controls.Add(Me.Neu_BTN)
        Me.Controls.Add(Me.speichern_BTN)
        Me.Controls.Add(Me.Atemschutzüberwachung_drucken_BTN)
        Me.Controls.Add(Me.niedrigster_Druck_GB)
        Me.Controls.Add(Me.Timer_LBL)
        Me.Controls.Add(Me.Trupp_im_Einsatz_LBL)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Atemschutz_notfall_BTN)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.AGT_Übersicht_LV)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Tm2_Rück_Txt)
        Me.Controls.Add(Me.TM2_Ziel_Txt)
        Me.Controls.Add(Me.TM2_Anfang_TXT)
        Me.Controls.Add(Me.TM1_Rück_Txt)
        Me.Controls.Add(Me.TM1_Ziel_Txt)
        Me.Controls.Add(Me.TM1_Anfang_TXT)
        Me.Controls.Add(Me.TF_Rück_Txt)
        Me.Controls.Add(Me.TF_Ziel_Txt)
        Me.Controls.Add(Me.Einsatzdaten_PNL)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Atemschutzüberwachung"
        Me.Size = New System.Drawing.Size(1492, 917)
        Me.AGT_Strip.ResumeLayout(False)
        Me.Einsatzdaten_PNL.ResumeLayout(False)
        Me.Einsatzdaten_PNL.PerformLayout()
        Me.niedrigster_Druck_GB.ResumeLayout(False)
        Me.niedrigster_Druck_GB.PerformLayout()
        CType(Me.ASÜ_Übersichtdruck_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Statistik_PNL.ResumeLayout(False)
        Me.Statistik_PNL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
