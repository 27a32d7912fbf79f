Partial Class Taucherübersicht
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewGroup56 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Bereitstellung", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup57 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Anfang", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup58 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Ziel erreicht", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup59 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Einsatzende", System.Windows.Forms.HorizontalAlignment.Left)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Taucherübersicht))
        Me.Taucher_Übersicht_LV = New System.Windows.Forms.ListView()
        Me.Richtung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Trupp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Beginn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Einsatzdaten_PNL = New System.Windows.Forms.Panel()
        Me.Funkruf_CB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.ST_PNL = New System.Windows.Forms.Panel()
        Me.ST_AussteigZeit_MB = New System.Windows.Forms.MaskedTextBox()
        Me.ST_einstiegZeit_MB = New System.Windows.Forms.MaskedTextBox()
        Me.ST_ausstieg_RB = New System.Windows.Forms.RadioButton()
        Me.ST_einstieg_RB = New System.Windows.Forms.RadioButton()
        Me.E2_PNL = New System.Windows.Forms.Panel()
        Me.E2_AussteigZeit_MB = New System.Windows.Forms.MaskedTextBox()
        Me.E2_einstiegZeit_MB = New System.Windows.Forms.MaskedTextBox()
        Me.E2_ausstieg_RB = New System.Windows.Forms.RadioButton()
        Me.E2_einstieg_RB = New System.Windows.Forms.RadioButton()
        Me.E1_PNL = New System.Windows.Forms.Panel()
        Me.E1_AussteigZeit_MB = New System.Windows.Forms.MaskedTextBox()
        Me.E1_einstiegZeit_MB = New System.Windows.Forms.MaskedTextBox()
        Me.E1_ausstieg_RB = New System.Windows.Forms.RadioButton()
        Me.E1_einstieg_RB = New System.Windows.Forms.RadioButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.geplante_Tauchdauer3_TXT = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.geplante_Tauchdauer2_TXT = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.geplante_Tauchdauer1_TXT = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Timer3_LBL = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Timer2_LBL = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Einsatzstatus_GB = New System.Windows.Forms.GroupBox()
        Me.Einsatzstatus_CB = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Ende_LBL = New System.Windows.Forms.Label()
        Me.Zielereicht_LBL = New System.Windows.Forms.Label()
        Me.Anfang_LBL = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Sicherrungsboot_CB = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Bar3_CB = New System.Windows.Forms.ComboBox()
        Me.Trupp_im_Einsatz_LBL = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Timer1_LBL = New System.Windows.Forms.Label()
        Me.Signalmann3_CB = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Tauchgerätegröße3_TXT = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Signalmann2_CB = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Bar2_CB = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Tauchgerätegröße2_TXT = New System.Windows.Forms.TextBox()
        Me.Einsatztaucher1_CB = New System.Windows.Forms.ComboBox()
        Me.Name_E1_LBL = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Tauchtiefe_TXT = New System.Windows.Forms.TextBox()
        Me.Signalmann1_CB = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Strömung_TXT = New System.Windows.Forms.TextBox()
        Me.Bar1_CB = New System.Windows.Forms.ComboBox()
        Me.Sicherungstaucher_errechnete_Tauchdauer_PNL = New System.Windows.Forms.Panel()
        Me.Sicherungstaucher_errechnete_Tauchdauer_LBL = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Einsatztaucher2_errechnete_Tauchdauer_PNL = New System.Windows.Forms.Panel()
        Me.Einsatztaucher2_errechnete_Tauchdauer_LBL = New System.Windows.Forms.Label()
        Me.Tauchgerätegröße1_TXT = New System.Windows.Forms.TextBox()
        Me.Einsatztaucher1_errechnete_Tauchdauer_PNL = New System.Windows.Forms.Panel()
        Me.Einsatztaucher1_errechnete_Tauchdauer_LBL = New System.Windows.Forms.Label()
        Me.Taucheinsatzführer_CB = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lufttemperatur_TXT = New System.Windows.Forms.TextBox()
        Me.drucken_BTN = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Wassertemperatur_TXT = New System.Windows.Forms.TextBox()
        Me.Wecker_BTN = New System.Windows.Forms.Button()
        Me.Ende_Zeit_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.Anfangzeit_TXt = New System.Windows.Forms.MaskedTextBox()
        Me.Ziel_Zeit_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Teamname_TXT = New System.Windows.Forms.TextBox()
        Me.Systemzeit_BTN = New System.Windows.Forms.Button()
        Me.Sicherungstaucher_CB = New System.Windows.Forms.ComboBox()
        Me.Einsatztaucher2_CB = New System.Windows.Forms.ComboBox()
        Me.E2_Ende_Txt = New System.Windows.Forms.TextBox()
        Me.ST_Ende_Txt = New System.Windows.Forms.TextBox()
        Me.Gewässer_txt = New System.Windows.Forms.TextBox()
        Me.E1_Ende_Txt = New System.Windows.Forms.TextBox()
        Me.Beginn_LBL = New System.Windows.Forms.Label()
        Me.Gewässer_LBL = New System.Windows.Forms.Label()
        Me.Bemerkungen_LBL = New System.Windows.Forms.Label()
        Me.Kanal_LBL = New System.Windows.Forms.Label()
        Me.beginn_txt = New System.Windows.Forms.MaskedTextBox()
        Me.Aufgabe_LBL = New System.Windows.Forms.Label()
        Me.Aufgabe_TXT = New System.Windows.Forms.TextBox()
        Me.Kanal_Txt = New System.Windows.Forms.TextBox()
        Me.Funkruflabel = New System.Windows.Forms.Label()
        Me.Einsatz_CB = New System.Windows.Forms.ComboBox()
        Me.Einsatz_LBL = New System.Windows.Forms.Label()
        Me.Bemerkungen_RTB = New System.Windows.Forms.RichTextBox()
        Me.Name_E2_LBL = New System.Windows.Forms.Label()
        Me.Name_ST_LBL = New System.Windows.Forms.Label()
        Me.Neu_BTN = New System.Windows.Forms.Button()
        Me.speichern_BTN = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Felder_leeren_BTN = New System.Windows.Forms.Button()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.Einsatzdaten_PNL.SuspendLayout()
        Me.ST_PNL.SuspendLayout()
        Me.E2_PNL.SuspendLayout()
        Me.E1_PNL.SuspendLayout()
        Me.Einsatzstatus_GB.SuspendLayout()
        Me.Sicherungstaucher_errechnete_Tauchdauer_PNL.SuspendLayout()
        Me.Einsatztaucher2_errechnete_Tauchdauer_PNL.SuspendLayout()
        Me.Einsatztaucher1_errechnete_Tauchdauer_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'Taucher_Übersicht_LV
        '
        Me.Taucher_Übersicht_LV.BackColor = System.Drawing.Color.White
        Me.Taucher_Übersicht_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Richtung, Me.ID, Me.Trupp, Me.Beginn})
        Me.Taucher_Übersicht_LV.Dock = System.Windows.Forms.DockStyle.Left
        Me.Taucher_Übersicht_LV.FullRowSelect = True
        Me.Taucher_Übersicht_LV.GridLines = True
        ListViewGroup56.Header = "Bereitstellung"
        ListViewGroup56.Name = "Bereitstellung"
        ListViewGroup57.Header = "Anfang"
        ListViewGroup57.Name = "Anfang"
        ListViewGroup58.Header = "Ziel erreicht"
        ListViewGroup58.Name = "Ziel erreicht"
        ListViewGroup59.Header = "Einsatzende"
        ListViewGroup59.Name = "Einsatzende"
        Me.Taucher_Übersicht_LV.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup56, ListViewGroup57, ListViewGroup58, ListViewGroup59})
        Me.Taucher_Übersicht_LV.HideSelection = False
        Me.Taucher_Übersicht_LV.Location = New System.Drawing.Point(0, 0)
        Me.Taucher_Übersicht_LV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Taucher_Übersicht_LV.MultiSelect = False
        Me.Taucher_Übersicht_LV.Name = "Taucher_Übersicht_LV"
        Me.Taucher_Übersicht_LV.Size = New System.Drawing.Size(348, 917)
        Me.Taucher_Übersicht_LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.Taucher_Übersicht_LV.TabIndex = 331
        Me.Taucher_Übersicht_LV.UseCompatibleStateImageBehavior = False
        Me.Taucher_Übersicht_LV.View = System.Windows.Forms.View.Details
        '
        'Richtung
        '
        Me.Richtung.Text = "Richtung"
        Me.Richtung.Width = 0
        '
        'ID
        '
        Me.ID.DisplayIndex = 3
        Me.ID.Width = 0
        '
        'Trupp
        '
        Me.Trupp.DisplayIndex = 1
        Me.Trupp.Text = "Trupp"
        Me.Trupp.Width = 140
        '
        'Beginn
        '
        Me.Beginn.DisplayIndex = 2
        Me.Beginn.Text = "Beginn"
        Me.Beginn.Width = 50
        '
        'Einsatzdaten_PNL
        '
        Me.Einsatzdaten_PNL.BackColor = System.Drawing.SystemColors.Control
        Me.Einsatzdaten_PNL.Controls.Add(Me.Funkruf_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.ST_PNL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.E2_PNL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.E1_PNL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label32)
        Me.Einsatzdaten_PNL.Controls.Add(Me.geplante_Tauchdauer3_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label27)
        Me.Einsatzdaten_PNL.Controls.Add(Me.geplante_Tauchdauer2_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label18)
        Me.Einsatzdaten_PNL.Controls.Add(Me.geplante_Tauchdauer1_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label28)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Timer3_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label26)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Timer2_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label31)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label30)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Einsatzstatus_GB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label29)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Ende_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Zielereicht_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Anfang_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label25)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label24)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label22)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label21)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label20)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label16)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Sicherrungsboot_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label19)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label17)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Bar3_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Trupp_im_Einsatz_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label12)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Timer1_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Signalmann3_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label14)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Tauchgerätegröße3_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label7)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Signalmann2_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label8)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Bar2_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label9)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Tauchgerätegröße2_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Einsatztaucher1_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Name_E1_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label5)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label10)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Tauchtiefe_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Signalmann1_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label3)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label13)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Strömung_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Bar1_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Sicherungstaucher_errechnete_Tauchdauer_PNL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label15)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Einsatztaucher2_errechnete_Tauchdauer_PNL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Tauchgerätegröße1_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Einsatztaucher1_errechnete_Tauchdauer_PNL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Taucheinsatzführer_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label11)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label2)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Lufttemperatur_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.drucken_BTN)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label1)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Wassertemperatur_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Wecker_BTN)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Ende_Zeit_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Anfangzeit_TXt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Ziel_Zeit_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Label4)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Teamname_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Systemzeit_BTN)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Sicherungstaucher_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Einsatztaucher2_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.E2_Ende_Txt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.ST_Ende_Txt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Gewässer_txt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.E1_Ende_Txt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Beginn_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Gewässer_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Bemerkungen_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Kanal_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.beginn_txt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Aufgabe_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Aufgabe_TXT)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Kanal_Txt)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Funkruflabel)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Einsatz_CB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Einsatz_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Bemerkungen_RTB)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Name_E2_LBL)
        Me.Einsatzdaten_PNL.Controls.Add(Me.Name_ST_LBL)
        Me.Einsatzdaten_PNL.Enabled = False
        Me.Einsatzdaten_PNL.Location = New System.Drawing.Point(360, 3)
        Me.Einsatzdaten_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatzdaten_PNL.Name = "Einsatzdaten_PNL"
        Me.Einsatzdaten_PNL.Size = New System.Drawing.Size(1130, 863)
        Me.Einsatzdaten_PNL.TabIndex = 349
        '
        'Funkruf_CB
        '
        Me.Funkruf_CB.FilterRule = Nothing
        Me.Funkruf_CB.FormattingEnabled = True
        Me.Funkruf_CB.Location = New System.Drawing.Point(99, 89)
        Me.Funkruf_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Funkruf_CB.Name = "Funkruf_CB"
        Me.Funkruf_CB.PropertySelector = Nothing
        Me.Funkruf_CB.Size = New System.Drawing.Size(302, 28)
        Me.Funkruf_CB.SuggestBoxHeight = 146
        Me.Funkruf_CB.SuggestListOrderRule = Nothing
        Me.Funkruf_CB.TabIndex = 30
        '
        'ST_PNL
        '
        Me.ST_PNL.Controls.Add(Me.ST_AussteigZeit_MB)
        Me.ST_PNL.Controls.Add(Me.ST_einstiegZeit_MB)
        Me.ST_PNL.Controls.Add(Me.ST_ausstieg_RB)
        Me.ST_PNL.Controls.Add(Me.ST_einstieg_RB)
        Me.ST_PNL.Location = New System.Drawing.Point(459, 608)
        Me.ST_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ST_PNL.Name = "ST_PNL"
        Me.ST_PNL.Size = New System.Drawing.Size(240, 95)
        Me.ST_PNL.TabIndex = 440
        '
        'ST_AussteigZeit_MB
        '
        Me.ST_AussteigZeit_MB.BackColor = System.Drawing.SystemColors.Window
        Me.ST_AussteigZeit_MB.Location = New System.Drawing.Point(94, 43)
        Me.ST_AussteigZeit_MB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ST_AussteigZeit_MB.Mask = "00/00/0000 00:00"
        Me.ST_AussteigZeit_MB.Name = "ST_AussteigZeit_MB"
        Me.ST_AussteigZeit_MB.Size = New System.Drawing.Size(136, 26)
        Me.ST_AussteigZeit_MB.TabIndex = 359
        Me.ST_AussteigZeit_MB.TabStop = False
        '
        'ST_einstiegZeit_MB
        '
        Me.ST_einstiegZeit_MB.BackColor = System.Drawing.SystemColors.Window
        Me.ST_einstiegZeit_MB.Location = New System.Drawing.Point(94, 5)
        Me.ST_einstiegZeit_MB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ST_einstiegZeit_MB.Mask = "00/00/0000 00:00"
        Me.ST_einstiegZeit_MB.Name = "ST_einstiegZeit_MB"
        Me.ST_einstiegZeit_MB.Size = New System.Drawing.Size(136, 26)
        Me.ST_einstiegZeit_MB.TabIndex = 358
        Me.ST_einstiegZeit_MB.TabStop = False
        '
        'ST_ausstieg_RB
        '
        Me.ST_ausstieg_RB.AutoSize = True
        Me.ST_ausstieg_RB.Location = New System.Drawing.Point(4, 43)
        Me.ST_ausstieg_RB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ST_ausstieg_RB.Name = "ST_ausstieg_RB"
        Me.ST_ausstieg_RB.Size = New System.Drawing.Size(96, 24)
        Me.ST_ausstieg_RB.TabIndex = 1
        Me.ST_ausstieg_RB.Text = "Ausstieg"
        Me.ST_ausstieg_RB.UseVisualStyleBackColor = True
        '
        'ST_einstieg_RB
        '
        Me.ST_einstieg_RB.AutoSize = True
        Me.ST_einstieg_RB.Location = New System.Drawing.Point(4, 5)
        Me.ST_einstieg_RB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ST_einstieg_RB.Name = "ST_einstieg_RB"
        Me.ST_einstieg_RB.Size = New System.Drawing.Size(91, 24)
        Me.ST_einstieg_RB.TabIndex = 0
        Me.ST_einstieg_RB.Text = "Einstieg"
        Me.ST_einstieg_RB.UseVisualStyleBackColor = True
        '
        'E2_PNL
        '
        Me.E2_PNL.Controls.Add(Me.E2_AussteigZeit_MB)
        Me.E2_PNL.Controls.Add(Me.E2_einstiegZeit_MB)
        Me.E2_PNL.Controls.Add(Me.E2_ausstieg_RB)
        Me.E2_PNL.Controls.Add(Me.E2_einstieg_RB)
        Me.E2_PNL.Location = New System.Drawing.Point(458, 494)
        Me.E2_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E2_PNL.Name = "E2_PNL"
        Me.E2_PNL.Size = New System.Drawing.Size(244, 95)
        Me.E2_PNL.TabIndex = 439
        '
        'E2_AussteigZeit_MB
        '
        Me.E2_AussteigZeit_MB.BackColor = System.Drawing.SystemColors.Window
        Me.E2_AussteigZeit_MB.Location = New System.Drawing.Point(94, 43)
        Me.E2_AussteigZeit_MB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E2_AussteigZeit_MB.Mask = "00/00/0000 00:00"
        Me.E2_AussteigZeit_MB.Name = "E2_AussteigZeit_MB"
        Me.E2_AussteigZeit_MB.Size = New System.Drawing.Size(136, 26)
        Me.E2_AussteigZeit_MB.TabIndex = 359
        Me.E2_AussteigZeit_MB.TabStop = False
        '
        'E2_einstiegZeit_MB
        '
        Me.E2_einstiegZeit_MB.BackColor = System.Drawing.SystemColors.Window
        Me.E2_einstiegZeit_MB.Location = New System.Drawing.Point(94, 5)
        Me.E2_einstiegZeit_MB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E2_einstiegZeit_MB.Mask = "00/00/0000 00:00"
        Me.E2_einstiegZeit_MB.Name = "E2_einstiegZeit_MB"
        Me.E2_einstiegZeit_MB.Size = New System.Drawing.Size(136, 26)
        Me.E2_einstiegZeit_MB.TabIndex = 358
        Me.E2_einstiegZeit_MB.TabStop = False
        '
        'E2_ausstieg_RB
        '
        Me.E2_ausstieg_RB.AutoSize = True
        Me.E2_ausstieg_RB.Location = New System.Drawing.Point(4, 43)
        Me.E2_ausstieg_RB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E2_ausstieg_RB.Name = "E2_ausstieg_RB"
        Me.E2_ausstieg_RB.Size = New System.Drawing.Size(96, 24)
        Me.E2_ausstieg_RB.TabIndex = 1
        Me.E2_ausstieg_RB.Text = "Ausstieg"
        Me.E2_ausstieg_RB.UseVisualStyleBackColor = True
        '
        'E2_einstieg_RB
        '
        Me.E2_einstieg_RB.AutoSize = True
        Me.E2_einstieg_RB.Location = New System.Drawing.Point(4, 5)
        Me.E2_einstieg_RB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E2_einstieg_RB.Name = "E2_einstieg_RB"
        Me.E2_einstieg_RB.Size = New System.Drawing.Size(91, 24)
        Me.E2_einstieg_RB.TabIndex = 0
        Me.E2_einstieg_RB.Text = "Einstieg"
        Me.E2_einstieg_RB.UseVisualStyleBackColor = True
        '
        'E1_PNL
        '
        Me.E1_PNL.Controls.Add(Me.E1_AussteigZeit_MB)
        Me.E1_PNL.Controls.Add(Me.E1_einstiegZeit_MB)
        Me.E1_PNL.Controls.Add(Me.E1_ausstieg_RB)
        Me.E1_PNL.Controls.Add(Me.E1_einstieg_RB)
        Me.E1_PNL.Location = New System.Drawing.Point(456, 377)
        Me.E1_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E1_PNL.Name = "E1_PNL"
        Me.E1_PNL.Size = New System.Drawing.Size(244, 95)
        Me.E1_PNL.TabIndex = 438
        '
        'E1_AussteigZeit_MB
        '
        Me.E1_AussteigZeit_MB.BackColor = System.Drawing.SystemColors.Window
        Me.E1_AussteigZeit_MB.Location = New System.Drawing.Point(94, 43)
        Me.E1_AussteigZeit_MB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E1_AussteigZeit_MB.Mask = "00/00/0000 00:00"
        Me.E1_AussteigZeit_MB.Name = "E1_AussteigZeit_MB"
        Me.E1_AussteigZeit_MB.Size = New System.Drawing.Size(136, 26)
        Me.E1_AussteigZeit_MB.TabIndex = 359
        Me.E1_AussteigZeit_MB.TabStop = False
        '
        'E1_einstiegZeit_MB
        '
        Me.E1_einstiegZeit_MB.BackColor = System.Drawing.SystemColors.Window
        Me.E1_einstiegZeit_MB.Location = New System.Drawing.Point(94, 5)
        Me.E1_einstiegZeit_MB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E1_einstiegZeit_MB.Mask = "00/00/0000 00:00"
        Me.E1_einstiegZeit_MB.Name = "E1_einstiegZeit_MB"
        Me.E1_einstiegZeit_MB.Size = New System.Drawing.Size(136, 26)
        Me.E1_einstiegZeit_MB.TabIndex = 358
        Me.E1_einstiegZeit_MB.TabStop = False
        '
        'E1_ausstieg_RB
        '
        Me.E1_ausstieg_RB.AutoSize = True
        Me.E1_ausstieg_RB.Location = New System.Drawing.Point(4, 43)
        Me.E1_ausstieg_RB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E1_ausstieg_RB.Name = "E1_ausstieg_RB"
        Me.E1_ausstieg_RB.Size = New System.Drawing.Size(96, 24)
        Me.E1_ausstieg_RB.TabIndex = 1
        Me.E1_ausstieg_RB.Text = "Ausstieg"
        Me.E1_ausstieg_RB.UseVisualStyleBackColor = True
        '
        'E1_einstieg_RB
        '
        Me.E1_einstieg_RB.AutoSize = True
        Me.E1_einstieg_RB.Location = New System.Drawing.Point(4, 5)
        Me.E1_einstieg_RB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E1_einstieg_RB.Name = "E1_einstieg_RB"
        Me.E1_einstieg_RB.Size = New System.Drawing.Size(91, 24)
        Me.E1_einstieg_RB.TabIndex = 0
        Me.E1_einstieg_RB.Text = "Einstieg"
        Me.E1_einstieg_RB.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(224, 660)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(203, 20)
        Me.Label32.TabIndex = 437
        Me.Label32.Text = "gepl. Tauchdauer (Miunten)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'geplante_Tauchdauer3_TXT
        '
        Me.geplante_Tauchdauer3_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.geplante_Tauchdauer3_TXT.Location = New System.Drawing.Point(291, 682)
        Me.geplante_Tauchdauer3_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.geplante_Tauchdauer3_TXT.MaxLength = 3
        Me.geplante_Tauchdauer3_TXT.Name = "geplante_Tauchdauer3_TXT"
        Me.geplante_Tauchdauer3_TXT.Size = New System.Drawing.Size(46, 26)
        Me.geplante_Tauchdauer3_TXT.TabIndex = 261
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(224, 540)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(203, 20)
        Me.Label27.TabIndex = 435
        Me.Label27.Text = "gepl. Tauchdauer (Miunten)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'geplante_Tauchdauer2_TXT
        '
        Me.geplante_Tauchdauer2_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.geplante_Tauchdauer2_TXT.Location = New System.Drawing.Point(291, 560)
        Me.geplante_Tauchdauer2_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.geplante_Tauchdauer2_TXT.MaxLength = 3
        Me.geplante_Tauchdauer2_TXT.Name = "geplante_Tauchdauer2_TXT"
        Me.geplante_Tauchdauer2_TXT.Size = New System.Drawing.Size(46, 26)
        Me.geplante_Tauchdauer2_TXT.TabIndex = 221
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(224, 423)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(203, 20)
        Me.Label18.TabIndex = 393
        Me.Label18.Text = "gepl. Tauchdauer (Miunten)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'geplante_Tauchdauer1_TXT
        '
        Me.geplante_Tauchdauer1_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.geplante_Tauchdauer1_TXT.Location = New System.Drawing.Point(291, 443)
        Me.geplante_Tauchdauer1_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.geplante_Tauchdauer1_TXT.MaxLength = 3
        Me.geplante_Tauchdauer1_TXT.Name = "geplante_Tauchdauer1_TXT"
        Me.geplante_Tauchdauer1_TXT.Size = New System.Drawing.Size(46, 26)
        Me.geplante_Tauchdauer1_TXT.TabIndex = 181
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(885, 608)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(178, 20)
        Me.Label28.TabIndex = 433
        Me.Label28.Text = "Taucher im Wasser seit:"
        '
        'Timer3_LBL
        '
        Me.Timer3_LBL.BackColor = System.Drawing.SystemColors.Control
        Me.Timer3_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Timer3_LBL.ForeColor = System.Drawing.Color.Red
        Me.Timer3_LBL.Location = New System.Drawing.Point(876, 632)
        Me.Timer3_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Timer3_LBL.Name = "Timer3_LBL"
        Me.Timer3_LBL.Size = New System.Drawing.Size(226, 57)
        Me.Timer3_LBL.TabIndex = 432
        Me.Timer3_LBL.Text = "00:00:00"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(890, 485)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(178, 20)
        Me.Label26.TabIndex = 431
        Me.Label26.Text = "Taucher im Wasser seit:"
        '
        'Timer2_LBL
        '
        Me.Timer2_LBL.BackColor = System.Drawing.SystemColors.Control
        Me.Timer2_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Timer2_LBL.ForeColor = System.Drawing.Color.Red
        Me.Timer2_LBL.Location = New System.Drawing.Point(879, 509)
        Me.Timer2_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Timer2_LBL.Name = "Timer2_LBL"
        Me.Timer2_LBL.Size = New System.Drawing.Size(226, 57)
        Me.Timer2_LBL.TabIndex = 430
        Me.Timer2_LBL.Text = "00:00:00"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.LightGray
        Me.Label31.Location = New System.Drawing.Point(867, 383)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(8, 338)
        Me.Label31.TabIndex = 429
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(714, 369)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(51, 40)
        Me.Label30.TabIndex = 428
        Me.Label30.Text = "End" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Druck"
        '
        'Einsatzstatus_GB
        '
        Me.Einsatzstatus_GB.BackColor = System.Drawing.SystemColors.Control
        Me.Einsatzstatus_GB.Controls.Add(Me.Einsatzstatus_CB)
        Me.Einsatzstatus_GB.Location = New System.Drawing.Point(411, 234)
        Me.Einsatzstatus_GB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatzstatus_GB.Name = "Einsatzstatus_GB"
        Me.Einsatzstatus_GB.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatzstatus_GB.Size = New System.Drawing.Size(249, 72)
        Me.Einsatzstatus_GB.TabIndex = 426
        Me.Einsatzstatus_GB.TabStop = False
        Me.Einsatzstatus_GB.Text = "Einsatzstatus"
        '
        'Einsatzstatus_CB
        '
        Me.Einsatzstatus_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Einsatzstatus_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Einsatzstatus_CB.FormattingEnabled = True
        Me.Einsatzstatus_CB.Items.AddRange(New Object() {"Bereitstellung", "Anfang", "Ziel erreicht", "Einsatz Ende"})
        Me.Einsatzstatus_CB.Location = New System.Drawing.Point(6, 29)
        Me.Einsatzstatus_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatzstatus_CB.Name = "Einsatzstatus_CB"
        Me.Einsatzstatus_CB.Size = New System.Drawing.Size(229, 28)
        Me.Einsatzstatus_CB.TabIndex = 270
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(776, 369)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(94, 40)
        Me.Label29.TabIndex = 425
        Me.Label29.Text = "errechnete " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tauchdauer"
        '
        'Ende_LBL
        '
        Me.Ende_LBL.AutoSize = True
        Me.Ende_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Ende_LBL.Location = New System.Drawing.Point(980, 157)
        Me.Ende_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Ende_LBL.Name = "Ende_LBL"
        Me.Ende_LBL.Size = New System.Drawing.Size(47, 20)
        Me.Ende_LBL.TabIndex = 424
        Me.Ende_LBL.Text = "Ende"
        '
        'Zielereicht_LBL
        '
        Me.Zielereicht_LBL.AutoSize = True
        Me.Zielereicht_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Zielereicht_LBL.Location = New System.Drawing.Point(980, 83)
        Me.Zielereicht_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Zielereicht_LBL.Name = "Zielereicht_LBL"
        Me.Zielereicht_LBL.Size = New System.Drawing.Size(91, 20)
        Me.Zielereicht_LBL.TabIndex = 423
        Me.Zielereicht_LBL.Text = "Ziel erreicht"
        '
        'Anfang_LBL
        '
        Me.Anfang_LBL.AutoSize = True
        Me.Anfang_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anfang_LBL.Location = New System.Drawing.Point(980, 5)
        Me.Anfang_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Anfang_LBL.Name = "Anfang_LBL"
        Me.Anfang_LBL.Size = New System.Drawing.Size(65, 20)
        Me.Anfang_LBL.TabIndex = 422
        Me.Anfang_LBL.Text = "Anfang:"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.LightGray
        Me.Label25.Location = New System.Drawing.Point(3, 715)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(1125, 8)
        Me.Label25.TabIndex = 421
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LightGray
        Me.Label24.Location = New System.Drawing.Point(768, 380)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(8, 338)
        Me.Label24.TabIndex = 420
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.LightGray
        Me.Label22.Location = New System.Drawing.Point(704, 383)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(8, 338)
        Me.Label22.TabIndex = 418
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.LightGray
        Me.Label21.Location = New System.Drawing.Point(446, 377)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(8, 338)
        Me.Label21.TabIndex = 417
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightGray
        Me.Label20.Location = New System.Drawing.Point(2, 594)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(1125, 8)
        Me.Label20.TabIndex = 416
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.LightGray
        Me.Label16.Location = New System.Drawing.Point(0, 474)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(1125, 8)
        Me.Label16.TabIndex = 415
        '
        'Sicherrungsboot_CB
        '
        Me.Sicherrungsboot_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Sicherrungsboot_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Sicherrungsboot_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Sicherrungsboot_CB.FormattingEnabled = True
        Me.Sicherrungsboot_CB.Location = New System.Drawing.Point(99, 125)
        Me.Sicherrungsboot_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Sicherrungsboot_CB.Name = "Sicherrungsboot_CB"
        Me.Sicherrungsboot_CB.Size = New System.Drawing.Size(302, 28)
        Me.Sicherrungsboot_CB.Sorted = True
        Me.Sicherrungsboot_CB.TabIndex = 40
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 129)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 20)
        Me.Label19.TabIndex = 414
        Me.Label19.Text = "Boot"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(24, 655)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 20)
        Me.Label17.TabIndex = 412
        Me.Label17.Text = "Bar"
        '
        'Bar3_CB
        '
        Me.Bar3_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Bar3_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Bar3_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Bar3_CB.FormattingEnabled = True
        Me.Bar3_CB.Items.AddRange(New Object() {"300"})
        Me.Bar3_CB.Location = New System.Drawing.Point(9, 680)
        Me.Bar3_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bar3_CB.MaxLength = 3
        Me.Bar3_CB.Name = "Bar3_CB"
        Me.Bar3_CB.Size = New System.Drawing.Size(74, 28)
        Me.Bar3_CB.Sorted = True
        Me.Bar3_CB.TabIndex = 250
        '
        'Trupp_im_Einsatz_LBL
        '
        Me.Trupp_im_Einsatz_LBL.AutoSize = True
        Me.Trupp_im_Einsatz_LBL.Location = New System.Drawing.Point(890, 371)
        Me.Trupp_im_Einsatz_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Trupp_im_Einsatz_LBL.Name = "Trupp_im_Einsatz_LBL"
        Me.Trupp_im_Einsatz_LBL.Size = New System.Drawing.Size(178, 20)
        Me.Trupp_im_Einsatz_LBL.TabIndex = 385
        Me.Trupp_im_Einsatz_LBL.Text = "Taucher im Wasser seit:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(266, 603)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 20)
        Me.Label12.TabIndex = 407
        Me.Label12.Text = "Signalmann "
        '
        'Timer1_LBL
        '
        Me.Timer1_LBL.BackColor = System.Drawing.SystemColors.Control
        Me.Timer1_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Timer1_LBL.ForeColor = System.Drawing.Color.Red
        Me.Timer1_LBL.Location = New System.Drawing.Point(879, 395)
        Me.Timer1_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Timer1_LBL.Name = "Timer1_LBL"
        Me.Timer1_LBL.Size = New System.Drawing.Size(226, 57)
        Me.Timer1_LBL.TabIndex = 384
        Me.Timer1_LBL.Text = "00:00:00"
        '
        'Signalmann3_CB
        '
        Me.Signalmann3_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Signalmann3_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Signalmann3_CB.FormattingEnabled = True
        Me.Signalmann3_CB.Location = New System.Drawing.Point(238, 625)
        Me.Signalmann3_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Signalmann3_CB.Name = "Signalmann3_CB"
        Me.Signalmann3_CB.Size = New System.Drawing.Size(202, 28)
        Me.Signalmann3_CB.TabIndex = 240
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(63, 655)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(141, 20)
        Me.Label14.TabIndex = 410
        Me.Label14.Text = "Tauchgerätegröße"
        '
        'Tauchgerätegröße3_TXT
        '
        Me.Tauchgerätegröße3_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Tauchgerätegröße3_TXT.Location = New System.Drawing.Point(141, 683)
        Me.Tauchgerätegröße3_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Tauchgerätegröße3_TXT.MaxLength = 3
        Me.Tauchgerätegröße3_TXT.Name = "Tauchgerätegröße3_TXT"
        Me.Tauchgerätegröße3_TXT.Size = New System.Drawing.Size(46, 26)
        Me.Tauchgerätegröße3_TXT.TabIndex = 260
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(266, 482)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 20)
        Me.Label7.TabIndex = 403
        Me.Label7.Text = "Signalmann "
        '
        'Signalmann2_CB
        '
        Me.Signalmann2_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Signalmann2_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Signalmann2_CB.FormattingEnabled = True
        Me.Signalmann2_CB.Location = New System.Drawing.Point(238, 503)
        Me.Signalmann2_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Signalmann2_CB.Name = "Signalmann2_CB"
        Me.Signalmann2_CB.Size = New System.Drawing.Size(202, 28)
        Me.Signalmann2_CB.TabIndex = 200
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 537)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 20)
        Me.Label8.TabIndex = 402
        Me.Label8.Text = "Bar"
        '
        'Bar2_CB
        '
        Me.Bar2_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Bar2_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Bar2_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Bar2_CB.FormattingEnabled = True
        Me.Bar2_CB.Items.AddRange(New Object() {"300"})
        Me.Bar2_CB.Location = New System.Drawing.Point(10, 560)
        Me.Bar2_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bar2_CB.MaxLength = 3
        Me.Bar2_CB.Name = "Bar2_CB"
        Me.Bar2_CB.Size = New System.Drawing.Size(74, 28)
        Me.Bar2_CB.Sorted = True
        Me.Bar2_CB.TabIndex = 210
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(63, 540)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(141, 20)
        Me.Label9.TabIndex = 406
        Me.Label9.Text = "Tauchgerätegröße"
        '
        'Tauchgerätegröße2_TXT
        '
        Me.Tauchgerätegröße2_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Tauchgerätegröße2_TXT.Location = New System.Drawing.Point(141, 560)
        Me.Tauchgerätegröße2_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Tauchgerätegröße2_TXT.MaxLength = 3
        Me.Tauchgerätegröße2_TXT.Name = "Tauchgerätegröße2_TXT"
        Me.Tauchgerätegröße2_TXT.Size = New System.Drawing.Size(46, 26)
        Me.Tauchgerätegröße2_TXT.TabIndex = 220
        '
        'Einsatztaucher1_CB
        '
        Me.Einsatztaucher1_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Einsatztaucher1_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Einsatztaucher1_CB.FormattingEnabled = True
        Me.Einsatztaucher1_CB.Location = New System.Drawing.Point(12, 386)
        Me.Einsatztaucher1_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatztaucher1_CB.Name = "Einsatztaucher1_CB"
        Me.Einsatztaucher1_CB.Size = New System.Drawing.Size(202, 28)
        Me.Einsatztaucher1_CB.Sorted = True
        Me.Einsatztaucher1_CB.TabIndex = 150
        '
        'Name_E1_LBL
        '
        Me.Name_E1_LBL.AutoSize = True
        Me.Name_E1_LBL.Location = New System.Drawing.Point(8, 358)
        Me.Name_E1_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Name_E1_LBL.Name = "Name_E1_LBL"
        Me.Name_E1_LBL.Size = New System.Drawing.Size(80, 20)
        Me.Name_E1_LBL.TabIndex = 132
        Me.Name_E1_LBL.Text = "Taucher 1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(406, 194)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 20)
        Me.Label5.TabIndex = 399
        Me.Label5.Text = "Tauchtiefe"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(266, 358)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 20)
        Me.Label10.TabIndex = 380
        Me.Label10.Text = "Signalmann "
        '
        'Tauchtiefe_TXT
        '
        Me.Tauchtiefe_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Tauchtiefe_TXT.Location = New System.Drawing.Point(554, 194)
        Me.Tauchtiefe_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Tauchtiefe_TXT.MaxLength = 3
        Me.Tauchtiefe_TXT.Name = "Tauchtiefe_TXT"
        Me.Tauchtiefe_TXT.Size = New System.Drawing.Size(46, 26)
        Me.Tauchtiefe_TXT.TabIndex = 140
        '
        'Signalmann1_CB
        '
        Me.Signalmann1_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Signalmann1_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Signalmann1_CB.FormattingEnabled = True
        Me.Signalmann1_CB.Location = New System.Drawing.Point(238, 386)
        Me.Signalmann1_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Signalmann1_CB.Name = "Signalmann1_CB"
        Me.Signalmann1_CB.Size = New System.Drawing.Size(202, 28)
        Me.Signalmann1_CB.TabIndex = 160
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(408, 163)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 20)
        Me.Label3.TabIndex = 397
        Me.Label3.Text = "Strömung (m/s) "
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(24, 420)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 20)
        Me.Label13.TabIndex = 355
        Me.Label13.Text = "Bar"
        '
        'Strömung_TXT
        '
        Me.Strömung_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Strömung_TXT.Location = New System.Drawing.Point(554, 163)
        Me.Strömung_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Strömung_TXT.MaxLength = 5
        Me.Strömung_TXT.Name = "Strömung_TXT"
        Me.Strömung_TXT.Size = New System.Drawing.Size(72, 26)
        Me.Strömung_TXT.TabIndex = 130
        '
        'Bar1_CB
        '
        Me.Bar1_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Bar1_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Bar1_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Bar1_CB.FormattingEnabled = True
        Me.Bar1_CB.Items.AddRange(New Object() {"300"})
        Me.Bar1_CB.Location = New System.Drawing.Point(12, 442)
        Me.Bar1_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bar1_CB.MaxLength = 3
        Me.Bar1_CB.Name = "Bar1_CB"
        Me.Bar1_CB.Size = New System.Drawing.Size(74, 28)
        Me.Bar1_CB.Sorted = True
        Me.Bar1_CB.TabIndex = 170
        '
        'Sicherungstaucher_errechnete_Tauchdauer_PNL
        '
        Me.Sicherungstaucher_errechnete_Tauchdauer_PNL.Controls.Add(Me.Sicherungstaucher_errechnete_Tauchdauer_LBL)
        Me.Sicherungstaucher_errechnete_Tauchdauer_PNL.Location = New System.Drawing.Point(784, 626)
        Me.Sicherungstaucher_errechnete_Tauchdauer_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Sicherungstaucher_errechnete_Tauchdauer_PNL.Name = "Sicherungstaucher_errechnete_Tauchdauer_PNL"
        Me.Sicherungstaucher_errechnete_Tauchdauer_PNL.Size = New System.Drawing.Size(66, 31)
        Me.Sicherungstaucher_errechnete_Tauchdauer_PNL.TabIndex = 187
        '
        'Sicherungstaucher_errechnete_Tauchdauer_LBL
        '
        Me.Sicherungstaucher_errechnete_Tauchdauer_LBL.AutoSize = True
        Me.Sicherungstaucher_errechnete_Tauchdauer_LBL.Location = New System.Drawing.Point(26, 6)
        Me.Sicherungstaucher_errechnete_Tauchdauer_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Sicherungstaucher_errechnete_Tauchdauer_LBL.Name = "Sicherungstaucher_errechnete_Tauchdauer_LBL"
        Me.Sicherungstaucher_errechnete_Tauchdauer_LBL.Size = New System.Drawing.Size(14, 20)
        Me.Sicherungstaucher_errechnete_Tauchdauer_LBL.TabIndex = 431
        Me.Sicherungstaucher_errechnete_Tauchdauer_LBL.Text = "-"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(72, 417)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(141, 20)
        Me.Label15.TabIndex = 388
        Me.Label15.Text = "Tauchgerätegröße"
        '
        'Einsatztaucher2_errechnete_Tauchdauer_PNL
        '
        Me.Einsatztaucher2_errechnete_Tauchdauer_PNL.Controls.Add(Me.Einsatztaucher2_errechnete_Tauchdauer_LBL)
        Me.Einsatztaucher2_errechnete_Tauchdauer_PNL.Location = New System.Drawing.Point(784, 529)
        Me.Einsatztaucher2_errechnete_Tauchdauer_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatztaucher2_errechnete_Tauchdauer_PNL.Name = "Einsatztaucher2_errechnete_Tauchdauer_PNL"
        Me.Einsatztaucher2_errechnete_Tauchdauer_PNL.Size = New System.Drawing.Size(66, 31)
        Me.Einsatztaucher2_errechnete_Tauchdauer_PNL.TabIndex = 395
        '
        'Einsatztaucher2_errechnete_Tauchdauer_LBL
        '
        Me.Einsatztaucher2_errechnete_Tauchdauer_LBL.AutoSize = True
        Me.Einsatztaucher2_errechnete_Tauchdauer_LBL.Location = New System.Drawing.Point(26, 6)
        Me.Einsatztaucher2_errechnete_Tauchdauer_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatztaucher2_errechnete_Tauchdauer_LBL.Name = "Einsatztaucher2_errechnete_Tauchdauer_LBL"
        Me.Einsatztaucher2_errechnete_Tauchdauer_LBL.Size = New System.Drawing.Size(14, 20)
        Me.Einsatztaucher2_errechnete_Tauchdauer_LBL.TabIndex = 431
        Me.Einsatztaucher2_errechnete_Tauchdauer_LBL.Text = "-"
        '
        'Tauchgerätegröße1_TXT
        '
        Me.Tauchgerätegröße1_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Tauchgerätegröße1_TXT.Location = New System.Drawing.Point(141, 442)
        Me.Tauchgerätegröße1_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Tauchgerätegröße1_TXT.MaxLength = 3
        Me.Tauchgerätegröße1_TXT.Name = "Tauchgerätegröße1_TXT"
        Me.Tauchgerätegröße1_TXT.Size = New System.Drawing.Size(46, 26)
        Me.Tauchgerätegröße1_TXT.TabIndex = 180
        '
        'Einsatztaucher1_errechnete_Tauchdauer_PNL
        '
        Me.Einsatztaucher1_errechnete_Tauchdauer_PNL.Controls.Add(Me.Einsatztaucher1_errechnete_Tauchdauer_LBL)
        Me.Einsatztaucher1_errechnete_Tauchdauer_PNL.Location = New System.Drawing.Point(784, 422)
        Me.Einsatztaucher1_errechnete_Tauchdauer_PNL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatztaucher1_errechnete_Tauchdauer_PNL.Name = "Einsatztaucher1_errechnete_Tauchdauer_PNL"
        Me.Einsatztaucher1_errechnete_Tauchdauer_PNL.Size = New System.Drawing.Size(66, 31)
        Me.Einsatztaucher1_errechnete_Tauchdauer_PNL.TabIndex = 394
        '
        'Einsatztaucher1_errechnete_Tauchdauer_LBL
        '
        Me.Einsatztaucher1_errechnete_Tauchdauer_LBL.AutoSize = True
        Me.Einsatztaucher1_errechnete_Tauchdauer_LBL.Location = New System.Drawing.Point(26, 3)
        Me.Einsatztaucher1_errechnete_Tauchdauer_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatztaucher1_errechnete_Tauchdauer_LBL.Name = "Einsatztaucher1_errechnete_Tauchdauer_LBL"
        Me.Einsatztaucher1_errechnete_Tauchdauer_LBL.Size = New System.Drawing.Size(14, 20)
        Me.Einsatztaucher1_errechnete_Tauchdauer_LBL.TabIndex = 430
        Me.Einsatztaucher1_errechnete_Tauchdauer_LBL.Text = "-"
        '
        'Taucheinsatzführer_CB
        '
        Me.Taucheinsatzführer_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Taucheinsatzführer_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Taucheinsatzführer_CB.FormattingEnabled = True
        Me.Taucheinsatzführer_CB.Location = New System.Drawing.Point(159, 292)
        Me.Taucheinsatzführer_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Taucheinsatzführer_CB.Name = "Taucheinsatzführer_CB"
        Me.Taucheinsatzführer_CB.Size = New System.Drawing.Size(242, 28)
        Me.Taucheinsatzführer_CB.TabIndex = 90
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 297)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(146, 20)
        Me.Label11.TabIndex = 382
        Me.Label11.Text = "Taucheinsatzführer"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(406, 98)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 20)
        Me.Label2.TabIndex = 372
        Me.Label2.Text = "Lufttemperatur"
        '
        'Lufttemperatur_TXT
        '
        Me.Lufttemperatur_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Lufttemperatur_TXT.Location = New System.Drawing.Point(554, 94)
        Me.Lufttemperatur_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Lufttemperatur_TXT.MaxLength = 3
        Me.Lufttemperatur_TXT.Name = "Lufttemperatur_TXT"
        Me.Lufttemperatur_TXT.Size = New System.Drawing.Size(46, 26)
        Me.Lufttemperatur_TXT.TabIndex = 100
        '
        'drucken_BTN
        '
        Me.drucken_BTN.Image = My.Resources.Resources.drucker
        Me.drucken_BTN.Location = New System.Drawing.Point(999, 737)
        Me.drucken_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.drucken_BTN.Name = "drucken_BTN"
        Me.drucken_BTN.Size = New System.Drawing.Size(126, 120)
        Me.drucken_BTN.TabIndex = 353
        Me.drucken_BTN.TabStop = False
        Me.drucken_BTN.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(408, 129)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 20)
        Me.Label1.TabIndex = 370
        Me.Label1.Text = "Wassertemperatur"
        '
        'Wassertemperatur_TXT
        '
        Me.Wassertemperatur_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Wassertemperatur_TXT.Location = New System.Drawing.Point(554, 129)
        Me.Wassertemperatur_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Wassertemperatur_TXT.MaxLength = 3
        Me.Wassertemperatur_TXT.Name = "Wassertemperatur_TXT"
        Me.Wassertemperatur_TXT.Size = New System.Drawing.Size(46, 26)
        Me.Wassertemperatur_TXT.TabIndex = 110
        '
        'Wecker_BTN
        '
        Me.Wecker_BTN.BackColor = System.Drawing.Color.DodgerBlue
        Me.Wecker_BTN.Location = New System.Drawing.Point(1020, 238)
        Me.Wecker_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Wecker_BTN.Name = "Wecker_BTN"
        Me.Wecker_BTN.Size = New System.Drawing.Size(102, 62)
        Me.Wecker_BTN.TabIndex = 360
        Me.Wecker_BTN.TabStop = False
        Me.Wecker_BTN.Text = "Wecker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eintragen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Wecker_BTN.UseVisualStyleBackColor = False
        '
        'Ende_Zeit_TXT
        '
        Me.Ende_Zeit_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Ende_Zeit_TXT.Location = New System.Drawing.Point(984, 183)
        Me.Ende_Zeit_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ende_Zeit_TXT.Mask = "00/00/0000 00:00"
        Me.Ende_Zeit_TXT.Name = "Ende_Zeit_TXT"
        Me.Ende_Zeit_TXT.Size = New System.Drawing.Size(136, 26)
        Me.Ende_Zeit_TXT.TabIndex = 359
        Me.Ende_Zeit_TXT.TabStop = False
        '
        'Anfangzeit_TXt
        '
        Me.Anfangzeit_TXt.BackColor = System.Drawing.SystemColors.Window
        Me.Anfangzeit_TXt.Location = New System.Drawing.Point(984, 29)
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
        Me.Ziel_Zeit_TXT.Location = New System.Drawing.Point(984, 108)
        Me.Ziel_Zeit_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ziel_Zeit_TXT.Mask = "00/00/0000 00:00"
        Me.Ziel_Zeit_TXT.Name = "Ziel_Zeit_TXT"
        Me.Ziel_Zeit_TXT.Size = New System.Drawing.Size(136, 26)
        Me.Ziel_Zeit_TXT.TabIndex = 356
        Me.Ziel_Zeit_TXT.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 260)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 353
        Me.Label4.Text = "Truppname"
        '
        'Teamname_TXT
        '
        Me.Teamname_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Teamname_TXT.Location = New System.Drawing.Point(99, 255)
        Me.Teamname_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Teamname_TXT.Name = "Teamname_TXT"
        Me.Teamname_TXT.Size = New System.Drawing.Size(302, 26)
        Me.Teamname_TXT.TabIndex = 80
        '
        'Systemzeit_BTN
        '
        Me.Systemzeit_BTN.Location = New System.Drawing.Point(418, 49)
        Me.Systemzeit_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Systemzeit_BTN.Name = "Systemzeit_BTN"
        Me.Systemzeit_BTN.Size = New System.Drawing.Size(158, 35)
        Me.Systemzeit_BTN.TabIndex = 351
        Me.Systemzeit_BTN.TabStop = False
        Me.Systemzeit_BTN.Text = "aktuelle Systemzeit"
        Me.Systemzeit_BTN.UseVisualStyleBackColor = True
        '
        'Sicherungstaucher_CB
        '
        Me.Sicherungstaucher_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Sicherungstaucher_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Sicherungstaucher_CB.FormattingEnabled = True
        Me.Sicherungstaucher_CB.Location = New System.Drawing.Point(9, 625)
        Me.Sicherungstaucher_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Sicherungstaucher_CB.Name = "Sicherungstaucher_CB"
        Me.Sicherungstaucher_CB.Size = New System.Drawing.Size(202, 28)
        Me.Sicherungstaucher_CB.TabIndex = 230
        '
        'Einsatztaucher2_CB
        '
        Me.Einsatztaucher2_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Einsatztaucher2_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Einsatztaucher2_CB.FormattingEnabled = True
        Me.Einsatztaucher2_CB.Location = New System.Drawing.Point(12, 503)
        Me.Einsatztaucher2_CB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatztaucher2_CB.Name = "Einsatztaucher2_CB"
        Me.Einsatztaucher2_CB.Size = New System.Drawing.Size(202, 28)
        Me.Einsatztaucher2_CB.TabIndex = 190
        '
        'E2_Ende_Txt
        '
        Me.E2_Ende_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.E2_Ende_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.E2_Ende_Txt.Enabled = False
        Me.E2_Ende_Txt.Location = New System.Drawing.Point(712, 529)
        Me.E2_Ende_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E2_Ende_Txt.MaxLength = 3
        Me.E2_Ende_Txt.Name = "E2_Ende_Txt"
        Me.E2_Ende_Txt.Size = New System.Drawing.Size(52, 26)
        Me.E2_Ende_Txt.TabIndex = 342
        '
        'ST_Ende_Txt
        '
        Me.ST_Ende_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ST_Ende_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.ST_Ende_Txt.Enabled = False
        Me.ST_Ende_Txt.Location = New System.Drawing.Point(712, 628)
        Me.ST_Ende_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ST_Ende_Txt.MaxLength = 3
        Me.ST_Ende_Txt.Name = "ST_Ende_Txt"
        Me.ST_Ende_Txt.Size = New System.Drawing.Size(52, 26)
        Me.ST_Ende_Txt.TabIndex = 343
        '
        'Gewässer_txt
        '
        Me.Gewässer_txt.BackColor = System.Drawing.SystemColors.Window
        Me.Gewässer_txt.Location = New System.Drawing.Point(99, 189)
        Me.Gewässer_txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Gewässer_txt.Name = "Gewässer_txt"
        Me.Gewässer_txt.Size = New System.Drawing.Size(302, 26)
        Me.Gewässer_txt.TabIndex = 60
        '
        'E1_Ende_Txt
        '
        Me.E1_Ende_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.E1_Ende_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.E1_Ende_Txt.Enabled = False
        Me.E1_Ende_Txt.Location = New System.Drawing.Point(712, 423)
        Me.E1_Ende_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.E1_Ende_Txt.MaxLength = 3
        Me.E1_Ende_Txt.Name = "E1_Ende_Txt"
        Me.E1_Ende_Txt.Size = New System.Drawing.Size(52, 26)
        Me.E1_Ende_Txt.TabIndex = 341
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
        'Gewässer_LBL
        '
        Me.Gewässer_LBL.AutoSize = True
        Me.Gewässer_LBL.Location = New System.Drawing.Point(4, 194)
        Me.Gewässer_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Gewässer_LBL.Name = "Gewässer_LBL"
        Me.Gewässer_LBL.Size = New System.Drawing.Size(81, 20)
        Me.Gewässer_LBL.TabIndex = 133
        Me.Gewässer_LBL.Text = "Gewässer"
        '
        'Bemerkungen_LBL
        '
        Me.Bemerkungen_LBL.AutoSize = True
        Me.Bemerkungen_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bemerkungen_LBL.Location = New System.Drawing.Point(6, 722)
        Me.Bemerkungen_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Bemerkungen_LBL.Name = "Bemerkungen_LBL"
        Me.Bemerkungen_LBL.Size = New System.Drawing.Size(112, 20)
        Me.Bemerkungen_LBL.TabIndex = 321
        Me.Bemerkungen_LBL.Text = "Bemerkungen"
        '
        'Kanal_LBL
        '
        Me.Kanal_LBL.AutoSize = True
        Me.Kanal_LBL.Location = New System.Drawing.Point(8, 163)
        Me.Kanal_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Kanal_LBL.Name = "Kanal_LBL"
        Me.Kanal_LBL.Size = New System.Drawing.Size(49, 20)
        Me.Kanal_LBL.TabIndex = 131
        Me.Kanal_LBL.Text = "Kanal"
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
        Me.Kanal_Txt.Location = New System.Drawing.Point(99, 158)
        Me.Kanal_Txt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Kanal_Txt.Name = "Kanal_Txt"
        Me.Kanal_Txt.Size = New System.Drawing.Size(302, 26)
        Me.Kanal_Txt.TabIndex = 50
        '
        'Funkruflabel
        '
        Me.Funkruflabel.AutoSize = True
        Me.Funkruflabel.Location = New System.Drawing.Point(6, 89)
        Me.Funkruflabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Funkruflabel.Name = "Funkruflabel"
        Me.Funkruflabel.Size = New System.Drawing.Size(77, 20)
        Me.Funkruflabel.TabIndex = 175
        Me.Funkruflabel.Text = "Fahrzeug"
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
        Me.Einsatz_CB.Size = New System.Drawing.Size(526, 28)
        Me.Einsatz_CB.TabIndex = 10
        '
        'Einsatz_LBL
        '
        Me.Einsatz_LBL.AutoSize = True
        Me.Einsatz_LBL.Location = New System.Drawing.Point(6, 14)
        Me.Einsatz_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatz_LBL.Name = "Einsatz_LBL"
        Me.Einsatz_LBL.Size = New System.Drawing.Size(66, 20)
        Me.Einsatz_LBL.TabIndex = 180
        Me.Einsatz_LBL.Text = "Einsatz:"
        '
        'Bemerkungen_RTB
        '
        Me.Bemerkungen_RTB.BackColor = System.Drawing.SystemColors.Window
        Me.Bemerkungen_RTB.Location = New System.Drawing.Point(4, 746)
        Me.Bemerkungen_RTB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bemerkungen_RTB.Name = "Bemerkungen_RTB"
        Me.Bemerkungen_RTB.Size = New System.Drawing.Size(793, 110)
        Me.Bemerkungen_RTB.TabIndex = 314
        Me.Bemerkungen_RTB.TabStop = False
        Me.Bemerkungen_RTB.Text = ""
        '
        'Name_E2_LBL
        '
        Me.Name_E2_LBL.AutoSize = True
        Me.Name_E2_LBL.Location = New System.Drawing.Point(8, 482)
        Me.Name_E2_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Name_E2_LBL.Name = "Name_E2_LBL"
        Me.Name_E2_LBL.Size = New System.Drawing.Size(80, 20)
        Me.Name_E2_LBL.TabIndex = 138
        Me.Name_E2_LBL.Text = "Taucher 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Name_ST_LBL
        '
        Me.Name_ST_LBL.AutoSize = True
        Me.Name_ST_LBL.Location = New System.Drawing.Point(6, 600)
        Me.Name_ST_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Name_ST_LBL.Name = "Name_ST_LBL"
        Me.Name_ST_LBL.Size = New System.Drawing.Size(143, 20)
        Me.Name_ST_LBL.TabIndex = 140
        Me.Name_ST_LBL.Text = "Sicherungstaucher"
        '
        'Neu_BTN
        '
        Me.Neu_BTN.BackColor = System.Drawing.Color.Red
        Me.Neu_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Neu_BTN.Image = CType(resources.GetObject("Neu_BTN.Image"), System.Drawing.Image)
        Me.Neu_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Neu_BTN.Location = New System.Drawing.Point(694, 877)
        Me.Neu_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Neu_BTN.Name = "Neu_BTN"
        Me.Neu_BTN.Size = New System.Drawing.Size(82, 35)
        Me.Neu_BTN.TabIndex = 354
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
        Me.speichern_BTN.Location = New System.Drawing.Point(794, 877)
        Me.speichern_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.speichern_BTN.Name = "speichern_BTN"
        Me.speichern_BTN.Size = New System.Drawing.Size(122, 35)
        Me.speichern_BTN.TabIndex = 355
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
        'Felder_leeren_BTN
        '
        Me.Felder_leeren_BTN.Location = New System.Drawing.Point(1042, 877)
        Me.Felder_leeren_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Felder_leeren_BTN.Name = "Felder_leeren_BTN"
        Me.Felder_leeren_BTN.Size = New System.Drawing.Size(120, 35)
        Me.Felder_leeren_BTN.TabIndex = 356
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
        Me.Löschen_BTN.Location = New System.Drawing.Point(924, 877)
        Me.Löschen_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(110, 35)
        Me.Löschen_BTN.TabIndex = 357
        Me.Löschen_BTN.TabStop = False
        Me.Löschen_BTN.Text = "Löschen"
        Me.Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Löschen_BTN.UseVisualStyleBackColor = True
        '
        'Taucherübersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Löschen_BTN)
        Me.Controls.Add(Me.Felder_leeren_BTN)
        Me.Controls.Add(Me.Neu_BTN)
        Me.Controls.Add(Me.speichern_BTN)
        Me.Controls.Add(Me.Einsatzdaten_PNL)
        Me.Controls.Add(Me.Taucher_Übersicht_LV)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Taucherübersicht"
        Me.Size = New System.Drawing.Size(1494, 917)
        Me.Einsatzdaten_PNL.ResumeLayout(False)
        Me.Einsatzdaten_PNL.PerformLayout()
        Me.ST_PNL.ResumeLayout(False)
        Me.ST_PNL.PerformLayout()
        Me.E2_PNL.ResumeLayout(False)
        Me.E2_PNL.PerformLayout()
        Me.E1_PNL.ResumeLayout(False)
        Me.E1_PNL.PerformLayout()
        Me.Einsatzstatus_GB.ResumeLayout(False)
        Me.Sicherungstaucher_errechnete_Tauchdauer_PNL.ResumeLayout(False)
        Me.Sicherungstaucher_errechnete_Tauchdauer_PNL.PerformLayout()
        Me.Einsatztaucher2_errechnete_Tauchdauer_PNL.ResumeLayout(False)
        Me.Einsatztaucher2_errechnete_Tauchdauer_PNL.PerformLayout()
        Me.Einsatztaucher1_errechnete_Tauchdauer_PNL.ResumeLayout(False)
        Me.Einsatztaucher1_errechnete_Tauchdauer_PNL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
