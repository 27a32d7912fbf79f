Partial Class Meldung
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Eingang_LBL As Label
    Friend WithEvents Auf_Melder_RB As RadioButton
    Friend WithEvents Auf_Funker_RB As RadioButton
    Friend WithEvents Aufnahmevermerk_LBL As Label
    Friend WithEvents Ausgang_LBL As Label
    Friend WithEvents Nachweisung_LBL As Label
    Friend WithEvents Ausgang_RB As RadioButton
    Friend WithEvents Eingang_RB As RadioButton
    Friend WithEvents Eingang_NR_TXT As TextBox
    Friend WithEvents Ausgang_NR_TXT As TextBox
    Friend WithEvents Bevörderungsvermerk_LBL As Label
    Friend WithEvents Bef_Funker_RB As RadioButton
    Friend WithEvents Bef_Melder_RB As RadioButton
    Friend WithEvents Bef_Fernmelder_RB As RadioButton
    Friend WithEvents Bef_Fax_RB As RadioButton
    Friend WithEvents Zahl_1_LBL As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Zahl_2_LBL As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Zahl_3_LBL As Label
    Friend WithEvents Zahl_4_LBL As Label
    Friend WithEvents Aufnahmevermerk_PNL As Panel
    Friend WithEvents Annahmevermerk_PNL As Panel
    Friend WithEvents Annahmevermerk_LBL As Label
    Friend WithEvents Beförderungsvermerk_PNL As Panel
    Friend WithEvents Nachweisung_PNL As Panel
    Friend WithEvents Auf_Fernmelder_RB As RadioButton
    Friend WithEvents Auf_Zeichen_LBL As Label
    Friend WithEvents Auf_Datum_LBL As Label
    Friend WithEvents Auf_Uhrzeit_LBL As Label
    Friend WithEvents An_Uhrzeit_LBL As Label
    Friend WithEvents An_Zeichen_LBL As Label
    Friend WithEvents Bef_Zeichen_LBL As Label
    Friend WithEvents Bef_Uhrzeit_LBL As Label
    Friend WithEvents Bef_Datum_LBL As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Rufname_LBL As Label
    Friend WithEvents Spruchkopf_LBL As Label
    Friend WithEvents Vorrangstufe_LBL As Label
    Friend WithEvents Anschrift_LBL As Label
    Friend WithEvents Gesprächsnotiz_LBL As Label
    Friend WithEvents Gesprächsnotiz_CB As CheckBox
    Friend WithEvents Zahl_6_LBL As Label
    Friend WithEvents Zahl_7_LBL As Label
    Friend WithEvents Zahl_8_LBL As Label
    Friend WithEvents Inhalt_LB As Label
    Friend WithEvents Inhalt_RTB As RichTextBox
    Friend WithEvents Abfassungszeit_LBL As Label
    Friend WithEvents Zahl_9_LBL As Label
    Friend WithEvents Abfassungszeit_MB As MaskedTextBox
    Friend WithEvents Absender_LBL As Label
    Friend WithEvents Absender_TXT As TextBox
    Friend WithEvents Zahl_10_LBL As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Zahl_11_LBL As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Zeichen_LBL As Label
    Friend WithEvents Funktion_LBL As Label
    Friend WithEvents Vermerke_RTB As RichTextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Eingang_LBL = New System.Windows.Forms.Label()
        Me.Ausgang_LBL = New System.Windows.Forms.Label()
        Me.Nachweisung_PNL = New System.Windows.Forms.Panel()
        Me.Nachweisung_LBL = New System.Windows.Forms.Label()
        Me.Eingang_RB = New System.Windows.Forms.RadioButton()
        Me.Eingang_NR_TXT = New System.Windows.Forms.TextBox()
        Me.Ausgang_RB = New System.Windows.Forms.RadioButton()
        Me.Ausgang_NR_TXT = New System.Windows.Forms.TextBox()
        Me.Zahl_4_LBL = New System.Windows.Forms.Label()
        Me.Aufnahmevermerk_PNL = New System.Windows.Forms.Panel()
        Me.Aufnahmevermerk_LBL = New System.Windows.Forms.Label()
        Me.Auf_Fernmelder_RB = New System.Windows.Forms.RadioButton()
        Me.Auf_Funker_RB = New System.Windows.Forms.RadioButton()
        Me.Auf_Melder_RB = New System.Windows.Forms.RadioButton()
        Me.Zahl_1_LBL = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Auf_Datum_LBL = New System.Windows.Forms.Label()
        Me.Auf_Uhrzeit_LBL = New System.Windows.Forms.Label()
        Me.Auf_Zeichen_LBL = New System.Windows.Forms.Label()
        Me.Annahmevermerk_PNL = New System.Windows.Forms.Panel()
        Me.Annahmevermerk_LBL = New System.Windows.Forms.Label()
        Me.Zahl_2_LBL = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.An_Uhrzeit_LBL = New System.Windows.Forms.Label()
        Me.An_Zeichen_LBL = New System.Windows.Forms.Label()
        Me.Beförderungsvermerk_PNL = New System.Windows.Forms.Panel()
        Me.Bevörderungsvermerk_LBL = New System.Windows.Forms.Label()
        Me.Bef_Fernmelder_RB = New System.Windows.Forms.RadioButton()
        Me.Bef_Funker_RB = New System.Windows.Forms.RadioButton()
        Me.Bef_Melder_RB = New System.Windows.Forms.RadioButton()
        Me.Bef_Fax_RB = New System.Windows.Forms.RadioButton()
        Me.Zahl_3_LBL = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Bef_Datum_LBL = New System.Windows.Forms.Label()
        Me.Bef_Uhrzeit_LBL = New System.Windows.Forms.Label()
        Me.Bef_Zeichen_LBL = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Rufname_LBL = New System.Windows.Forms.Label()
        Me.Funkruf_txt = New System.Windows.Forms.ComboBox()
        Me.Spruchkopf_LBL = New System.Windows.Forms.Label()
        Me.Spruchkopf_TXT = New System.Windows.Forms.TextBox()
        Me.Vorrangstufe_LBL = New System.Windows.Forms.Label()
        Me.Vorrangstufe_TXT = New System.Windows.Forms.TextBox()
        Me.Zahl_6_LBL = New System.Windows.Forms.Label()
        Me.Anschrift_LBL = New System.Windows.Forms.Label()
        Me.Anschrift_TXT = New System.Windows.Forms.TextBox()
        Me.Zahl_7_LBL = New System.Windows.Forms.Label()
        Me.Gesprächsnotiz_LBL = New System.Windows.Forms.Label()
        Me.Gesprächsnotiz_CB = New System.Windows.Forms.CheckBox()
        Me.Zahl_8_LBL = New System.Windows.Forms.Label()
        Me.Inhalt_LB = New System.Windows.Forms.Label()
        Me.Inhalt_RTB = New System.Windows.Forms.RichTextBox()
        Me.Zahl_9_LBL = New System.Windows.Forms.Label()
        Me.Abfassungszeit_LBL = New System.Windows.Forms.Label()
        Me.Abfassungszeit_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Zahl_10_LBL = New System.Windows.Forms.Label()
        Me.Absender_LBL = New System.Windows.Forms.Label()
        Me.Absender_TXT = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Zahl_11_LBL = New System.Windows.Forms.Label()
        Me.Zeichen_LBL = New System.Windows.Forms.Label()
        Me.Funktion_LBL = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Quittung_LBL = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Quittung_Uhrzeit_LBL = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Quittung_Zeichen_LBL = New System.Windows.Forms.Label()
        Me.Vermerke_LBL = New System.Windows.Forms.Label()
        Me.Vermerke_RTB = New System.Windows.Forms.RichTextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Weitergabe_an_PNL = New System.Windows.Forms.Panel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.verfügbar_LBL = New System.Windows.Forms.Label()
        Me.verfügbar_LV = New System.Windows.Forms.ListView()
        Me.Funktion = New System.Windows.Forms.ColumnHeader()
        Me.verschiebenrechts_BTN = New System.Windows.Forms.Button()
        Me.verschiebenlinks_BTN = New System.Windows.Forms.Button()
        Me.zugeteilt_LBL = New System.Windows.Forms.Label()
        Me.zugeteilt_LV = New System.Windows.Forms.ListView()
        Me.Funktion1 = New System.Windows.Forms.ColumnHeader()
        Me.Zahl_13_LBL = New System.Windows.Forms.Label()
        Me.Meldungen_LV = New System.Windows.Forms.ListView()
        Me.Uhrzeit_CH = New System.Windows.Forms.ColumnHeader()
        Me.Meldung_CH = New System.Windows.Forms.ColumnHeader()
        Me.ID = New System.Windows.Forms.ColumnHeader()
        Me.gelesen_CB = New System.Windows.Forms.CheckBox()
        Me.Übernehmen_BTN = New System.Windows.Forms.Button()
        Me.neu_BTN = New System.Windows.Forms.Button()
        Me.senden_btn = New System.Windows.Forms.Button()
        Me.Meldung_Drucken_BTN = New System.Windows.Forms.Button()
        Me.Felder_leeren_BTN = New System.Windows.Forms.Button()
        Me.Sichter_LBL = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Main_SHP = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape14 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape15 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape16 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape17 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape18 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape19 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Nachweisung_PNL.SuspendLayout()
        Me.Aufnahmevermerk_PNL.SuspendLayout()
        Me.Annahmevermerk_PNL.SuspendLayout()
        Me.Beförderungsvermerk_PNL.SuspendLayout()
        Me.Weitergabe_an_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintDocument1
        '
        '
        'Eingang_LBL
        '
        Me.Eingang_LBL.Location = New System.Drawing.Point(10, 8)
        Me.Eingang_LBL.Name = "Eingang_LBL"
        Me.Eingang_LBL.Size = New System.Drawing.Size(150, 24)
        Me.Eingang_LBL.TabIndex = 0
        Me.Eingang_LBL.Text = "EINGANG"
        Me.Eingang_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Eingang_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Eingang_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Ausgang_LBL
        '
        Me.Ausgang_LBL.Location = New System.Drawing.Point(165, 8)
        Me.Ausgang_LBL.Name = "Ausgang_LBL"
        Me.Ausgang_LBL.Size = New System.Drawing.Size(300, 24)
        Me.Ausgang_LBL.TabIndex = 1
        Me.Ausgang_LBL.Text = "AUSGANG"
        Me.Ausgang_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Ausgang_LBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ausgang_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Nachweisung_PNL
        '
        Me.Nachweisung_PNL.Location = New System.Drawing.Point(470, 8)
        Me.Nachweisung_PNL.Name = "Nachweisung_PNL"
        Me.Nachweisung_PNL.Size = New System.Drawing.Size(240, 110)
        Me.Nachweisung_PNL.TabIndex = 2
        Me.Nachweisung_PNL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Nachweisung_PNL.Controls.Add(Me.Nachweisung_LBL)
        Me.Nachweisung_PNL.Controls.Add(Me.Eingang_RB)
        Me.Nachweisung_PNL.Controls.Add(Me.Eingang_NR_TXT)
        Me.Nachweisung_PNL.Controls.Add(Me.Ausgang_RB)
        Me.Nachweisung_PNL.Controls.Add(Me.Ausgang_NR_TXT)
        Me.Nachweisung_PNL.Controls.Add(Me.Zahl_4_LBL)
        '
        'Nachweisung_LBL
        '
        Me.Nachweisung_LBL.Location = New System.Drawing.Point(4, 4)
        Me.Nachweisung_LBL.Name = "Nachweisung_LBL"
        Me.Nachweisung_LBL.Size = New System.Drawing.Size(200, 18)
        Me.Nachweisung_LBL.TabIndex = 0
        Me.Nachweisung_LBL.Text = "Nachweisung-Nr."
        Me.Nachweisung_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Eingang_RB
        '
        Me.Eingang_RB.Location = New System.Drawing.Point(8, 30)
        Me.Eingang_RB.Name = "Eingang_RB"
        Me.Eingang_RB.Size = New System.Drawing.Size(40, 20)
        Me.Eingang_RB.TabIndex = 1
        Me.Eingang_RB.Text = "E"
        Me.Eingang_RB.UseVisualStyleBackColor = True
        '
        'Eingang_NR_TXT
        '
        Me.Eingang_NR_TXT.Location = New System.Drawing.Point(52, 28)
        Me.Eingang_NR_TXT.Name = "Eingang_NR_TXT"
        Me.Eingang_NR_TXT.Size = New System.Drawing.Size(170, 20)
        Me.Eingang_NR_TXT.TabIndex = 2
        '
        'Ausgang_RB
        '
        Me.Ausgang_RB.Location = New System.Drawing.Point(8, 60)
        Me.Ausgang_RB.Name = "Ausgang_RB"
        Me.Ausgang_RB.Size = New System.Drawing.Size(40, 20)
        Me.Ausgang_RB.TabIndex = 3
        Me.Ausgang_RB.Text = "A"
        Me.Ausgang_RB.UseVisualStyleBackColor = True
        '
        'Ausgang_NR_TXT
        '
        Me.Ausgang_NR_TXT.Location = New System.Drawing.Point(52, 58)
        Me.Ausgang_NR_TXT.Name = "Ausgang_NR_TXT"
        Me.Ausgang_NR_TXT.Size = New System.Drawing.Size(170, 20)
        Me.Ausgang_NR_TXT.TabIndex = 4
        '
        'Zahl_4_LBL
        '
        Me.Zahl_4_LBL.Location = New System.Drawing.Point(2, 90)
        Me.Zahl_4_LBL.Name = "Zahl_4_LBL"
        Me.Zahl_4_LBL.Size = New System.Drawing.Size(20, 14)
        Me.Zahl_4_LBL.TabIndex = 5
        Me.Zahl_4_LBL.Text = "4"
        Me.Zahl_4_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Aufnahmevermerk_PNL
        '
        Me.Aufnahmevermerk_PNL.Location = New System.Drawing.Point(10, 36)
        Me.Aufnahmevermerk_PNL.Name = "Aufnahmevermerk_PNL"
        Me.Aufnahmevermerk_PNL.Size = New System.Drawing.Size(150, 82)
        Me.Aufnahmevermerk_PNL.TabIndex = 3
        Me.Aufnahmevermerk_PNL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Aufnahmevermerk_PNL.Controls.Add(Me.Aufnahmevermerk_LBL)
        Me.Aufnahmevermerk_PNL.Controls.Add(Me.Auf_Fernmelder_RB)
        Me.Aufnahmevermerk_PNL.Controls.Add(Me.Auf_Funker_RB)
        Me.Aufnahmevermerk_PNL.Controls.Add(Me.Auf_Melder_RB)
        Me.Aufnahmevermerk_PNL.Controls.Add(Me.Zahl_1_LBL)
        Me.Aufnahmevermerk_PNL.Controls.Add(Me.Label7)
        Me.Aufnahmevermerk_PNL.Controls.Add(Me.Label8)
        Me.Aufnahmevermerk_PNL.Controls.Add(Me.Label9)
        Me.Aufnahmevermerk_PNL.Controls.Add(Me.Auf_Datum_LBL)
        Me.Aufnahmevermerk_PNL.Controls.Add(Me.Auf_Uhrzeit_LBL)
        Me.Aufnahmevermerk_PNL.Controls.Add(Me.Auf_Zeichen_LBL)
        '
        'Aufnahmevermerk_LBL
        '
        Me.Aufnahmevermerk_LBL.Location = New System.Drawing.Point(2, 2)
        Me.Aufnahmevermerk_LBL.Name = "Aufnahmevermerk_LBL"
        Me.Aufnahmevermerk_LBL.Size = New System.Drawing.Size(144, 16)
        Me.Aufnahmevermerk_LBL.TabIndex = 0
        Me.Aufnahmevermerk_LBL.Text = "Aufnahmevermerk"
        '
        'Auf_Fernmelder_RB
        '
        Me.Auf_Fernmelder_RB.Location = New System.Drawing.Point(2, 20)
        Me.Auf_Fernmelder_RB.Name = "Auf_Fernmelder_RB"
        Me.Auf_Fernmelder_RB.Size = New System.Drawing.Size(46, 20)
        Me.Auf_Fernmelder_RB.TabIndex = 1
        Me.Auf_Fernmelder_RB.Text = "Fe"
        Me.Auf_Fernmelder_RB.UseVisualStyleBackColor = True
        '
        'Auf_Funker_RB
        '
        Me.Auf_Funker_RB.Location = New System.Drawing.Point(50, 20)
        Me.Auf_Funker_RB.Name = "Auf_Funker_RB"
        Me.Auf_Funker_RB.Size = New System.Drawing.Size(46, 20)
        Me.Auf_Funker_RB.TabIndex = 2
        Me.Auf_Funker_RB.Text = "Fu"
        Me.Auf_Funker_RB.UseVisualStyleBackColor = True
        '
        'Auf_Melder_RB
        '
        Me.Auf_Melder_RB.Location = New System.Drawing.Point(98, 20)
        Me.Auf_Melder_RB.Name = "Auf_Melder_RB"
        Me.Auf_Melder_RB.Size = New System.Drawing.Size(46, 20)
        Me.Auf_Melder_RB.TabIndex = 3
        Me.Auf_Melder_RB.Text = "Me"
        Me.Auf_Melder_RB.UseVisualStyleBackColor = True
        '
        'Zahl_1_LBL
        '
        Me.Zahl_1_LBL.Location = New System.Drawing.Point(0, 44)
        Me.Zahl_1_LBL.Name = "Zahl_1_LBL"
        Me.Zahl_1_LBL.Size = New System.Drawing.Size(14, 14)
        Me.Zahl_1_LBL.TabIndex = 4
        Me.Zahl_1_LBL.Text = "1"
        Me.Zahl_1_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(14, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 14)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Datum"
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(58, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 14)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Uhrzeit"
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(102, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 14)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Zeichen"
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Auf_Datum_LBL
        '
        Me.Auf_Datum_LBL.Location = New System.Drawing.Point(14, 60)
        Me.Auf_Datum_LBL.Name = "Auf_Datum_LBL"
        Me.Auf_Datum_LBL.Size = New System.Drawing.Size(44, 18)
        Me.Auf_Datum_LBL.TabIndex = 8
        Me.Auf_Datum_LBL.Text = ""
        '
        'Auf_Uhrzeit_LBL
        '
        Me.Auf_Uhrzeit_LBL.Location = New System.Drawing.Point(58, 60)
        Me.Auf_Uhrzeit_LBL.Name = "Auf_Uhrzeit_LBL"
        Me.Auf_Uhrzeit_LBL.Size = New System.Drawing.Size(44, 18)
        Me.Auf_Uhrzeit_LBL.TabIndex = 9
        Me.Auf_Uhrzeit_LBL.Text = ""
        '
        'Auf_Zeichen_LBL
        '
        Me.Auf_Zeichen_LBL.Location = New System.Drawing.Point(102, 60)
        Me.Auf_Zeichen_LBL.Name = "Auf_Zeichen_LBL"
        Me.Auf_Zeichen_LBL.Size = New System.Drawing.Size(44, 18)
        Me.Auf_Zeichen_LBL.TabIndex = 10
        Me.Auf_Zeichen_LBL.Text = ""
        '
        'Annahmevermerk_PNL
        '
        Me.Annahmevermerk_PNL.Location = New System.Drawing.Point(165, 36)
        Me.Annahmevermerk_PNL.Name = "Annahmevermerk_PNL"
        Me.Annahmevermerk_PNL.Size = New System.Drawing.Size(150, 82)
        Me.Annahmevermerk_PNL.TabIndex = 4
        Me.Annahmevermerk_PNL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Annahmevermerk_PNL.Controls.Add(Me.Annahmevermerk_LBL)
        Me.Annahmevermerk_PNL.Controls.Add(Me.Zahl_2_LBL)
        Me.Annahmevermerk_PNL.Controls.Add(Me.Label10)
        Me.Annahmevermerk_PNL.Controls.Add(Me.Label11)
        Me.Annahmevermerk_PNL.Controls.Add(Me.An_Uhrzeit_LBL)
        Me.Annahmevermerk_PNL.Controls.Add(Me.An_Zeichen_LBL)
        '
        'Annahmevermerk_LBL
        '
        Me.Annahmevermerk_LBL.Location = New System.Drawing.Point(2, 2)
        Me.Annahmevermerk_LBL.Name = "Annahmevermerk_LBL"
        Me.Annahmevermerk_LBL.Size = New System.Drawing.Size(144, 16)
        Me.Annahmevermerk_LBL.TabIndex = 0
        Me.Annahmevermerk_LBL.Text = "Annahmevermerk"
        '
        'Zahl_2_LBL
        '
        Me.Zahl_2_LBL.Location = New System.Drawing.Point(0, 44)
        Me.Zahl_2_LBL.Name = "Zahl_2_LBL"
        Me.Zahl_2_LBL.Size = New System.Drawing.Size(14, 14)
        Me.Zahl_2_LBL.TabIndex = 1
        Me.Zahl_2_LBL.Text = "2"
        Me.Zahl_2_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(20, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 14)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Uhrzeit"
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(84, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 14)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Zeichen"
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'An_Uhrzeit_LBL
        '
        Me.An_Uhrzeit_LBL.Location = New System.Drawing.Point(20, 60)
        Me.An_Uhrzeit_LBL.Name = "An_Uhrzeit_LBL"
        Me.An_Uhrzeit_LBL.Size = New System.Drawing.Size(60, 18)
        Me.An_Uhrzeit_LBL.TabIndex = 4
        Me.An_Uhrzeit_LBL.Text = ""
        '
        'An_Zeichen_LBL
        '
        Me.An_Zeichen_LBL.Location = New System.Drawing.Point(84, 60)
        Me.An_Zeichen_LBL.Name = "An_Zeichen_LBL"
        Me.An_Zeichen_LBL.Size = New System.Drawing.Size(60, 18)
        Me.An_Zeichen_LBL.TabIndex = 5
        Me.An_Zeichen_LBL.Text = ""
        '
        'Beförderungsvermerk_PNL
        '
        Me.Beförderungsvermerk_PNL.Location = New System.Drawing.Point(320, 36)
        Me.Beförderungsvermerk_PNL.Name = "Beförderungsvermerk_PNL"
        Me.Beförderungsvermerk_PNL.Size = New System.Drawing.Size(145, 82)
        Me.Beförderungsvermerk_PNL.TabIndex = 5
        Me.Beförderungsvermerk_PNL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Beförderungsvermerk_PNL.Controls.Add(Me.Bevörderungsvermerk_LBL)
        Me.Beförderungsvermerk_PNL.Controls.Add(Me.Bef_Fernmelder_RB)
        Me.Beförderungsvermerk_PNL.Controls.Add(Me.Bef_Funker_RB)
        Me.Beförderungsvermerk_PNL.Controls.Add(Me.Bef_Melder_RB)
        Me.Beförderungsvermerk_PNL.Controls.Add(Me.Bef_Fax_RB)
        Me.Beförderungsvermerk_PNL.Controls.Add(Me.Zahl_3_LBL)
        Me.Beförderungsvermerk_PNL.Controls.Add(Me.Label13)
        Me.Beförderungsvermerk_PNL.Controls.Add(Me.Label14)
        Me.Beförderungsvermerk_PNL.Controls.Add(Me.Label15)
        Me.Beförderungsvermerk_PNL.Controls.Add(Me.Bef_Datum_LBL)
        Me.Beförderungsvermerk_PNL.Controls.Add(Me.Bef_Uhrzeit_LBL)
        Me.Beförderungsvermerk_PNL.Controls.Add(Me.Bef_Zeichen_LBL)
        '
        'Bevörderungsvermerk_LBL
        '
        Me.Bevörderungsvermerk_LBL.Location = New System.Drawing.Point(2, 2)
        Me.Bevörderungsvermerk_LBL.Name = "Bevörderungsvermerk_LBL"
        Me.Bevörderungsvermerk_LBL.Size = New System.Drawing.Size(140, 16)
        Me.Bevörderungsvermerk_LBL.TabIndex = 0
        Me.Bevörderungsvermerk_LBL.Text = "Beförderungsvermerk"
        '
        'Bef_Fernmelder_RB
        '
        Me.Bef_Fernmelder_RB.Location = New System.Drawing.Point(0, 20)
        Me.Bef_Fernmelder_RB.Name = "Bef_Fernmelder_RB"
        Me.Bef_Fernmelder_RB.Size = New System.Drawing.Size(36, 20)
        Me.Bef_Fernmelder_RB.TabIndex = 1
        Me.Bef_Fernmelder_RB.Text = "Fe"
        Me.Bef_Fernmelder_RB.UseVisualStyleBackColor = True
        '
        'Bef_Funker_RB
        '
        Me.Bef_Funker_RB.Location = New System.Drawing.Point(36, 20)
        Me.Bef_Funker_RB.Name = "Bef_Funker_RB"
        Me.Bef_Funker_RB.Size = New System.Drawing.Size(36, 20)
        Me.Bef_Funker_RB.TabIndex = 2
        Me.Bef_Funker_RB.Text = "Fu"
        Me.Bef_Funker_RB.UseVisualStyleBackColor = True
        '
        'Bef_Melder_RB
        '
        Me.Bef_Melder_RB.Location = New System.Drawing.Point(72, 20)
        Me.Bef_Melder_RB.Name = "Bef_Melder_RB"
        Me.Bef_Melder_RB.Size = New System.Drawing.Size(36, 20)
        Me.Bef_Melder_RB.TabIndex = 3
        Me.Bef_Melder_RB.Text = "Me"
        Me.Bef_Melder_RB.UseVisualStyleBackColor = True
        '
        'Bef_Fax_RB
        '
        Me.Bef_Fax_RB.Location = New System.Drawing.Point(107, 20)
        Me.Bef_Fax_RB.Name = "Bef_Fax_RB"
        Me.Bef_Fax_RB.Size = New System.Drawing.Size(36, 20)
        Me.Bef_Fax_RB.TabIndex = 4
        Me.Bef_Fax_RB.Text = "Fax"
        Me.Bef_Fax_RB.UseVisualStyleBackColor = True
        '
        'Zahl_3_LBL
        '
        Me.Zahl_3_LBL.Location = New System.Drawing.Point(0, 44)
        Me.Zahl_3_LBL.Name = "Zahl_3_LBL"
        Me.Zahl_3_LBL.Size = New System.Drawing.Size(14, 14)
        Me.Zahl_3_LBL.TabIndex = 5
        Me.Zahl_3_LBL.Text = "3"
        Me.Zahl_3_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(14, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 14)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Datum"
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(56, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 14)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Uhrzeit"
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(98, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 14)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Zeichen"
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Bef_Datum_LBL
        '
        Me.Bef_Datum_LBL.Location = New System.Drawing.Point(14, 60)
        Me.Bef_Datum_LBL.Name = "Bef_Datum_LBL"
        Me.Bef_Datum_LBL.Size = New System.Drawing.Size(42, 18)
        Me.Bef_Datum_LBL.TabIndex = 9
        Me.Bef_Datum_LBL.Text = ""
        '
        'Bef_Uhrzeit_LBL
        '
        Me.Bef_Uhrzeit_LBL.Location = New System.Drawing.Point(56, 60)
        Me.Bef_Uhrzeit_LBL.Name = "Bef_Uhrzeit_LBL"
        Me.Bef_Uhrzeit_LBL.Size = New System.Drawing.Size(42, 18)
        Me.Bef_Uhrzeit_LBL.TabIndex = 10
        Me.Bef_Uhrzeit_LBL.Text = ""
        '
        'Bef_Zeichen_LBL
        '
        Me.Bef_Zeichen_LBL.Location = New System.Drawing.Point(98, 60)
        Me.Bef_Zeichen_LBL.Name = "Bef_Zeichen_LBL"
        Me.Bef_Zeichen_LBL.Size = New System.Drawing.Size(42, 18)
        Me.Bef_Zeichen_LBL.TabIndex = 11
        Me.Bef_Zeichen_LBL.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 128)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(14, 14)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "5"
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Rufname_LBL
        '
        Me.Rufname_LBL.Location = New System.Drawing.Point(24, 126)
        Me.Rufname_LBL.Name = "Rufname_LBL"
        Me.Rufname_LBL.Size = New System.Drawing.Size(164, 18)
        Me.Rufname_LBL.TabIndex = 7
        Me.Rufname_LBL.Text = "Rufname der Gegenstelle:"
        '
        'Funkruf_txt
        '
        Me.Funkruf_txt.Location = New System.Drawing.Point(190, 122)
        Me.Funkruf_txt.Name = "Funkruf_txt"
        Me.Funkruf_txt.Size = New System.Drawing.Size(200, 21)
        Me.Funkruf_txt.TabIndex = 8
        '
        'Spruchkopf_LBL
        '
        Me.Spruchkopf_LBL.Location = New System.Drawing.Point(400, 126)
        Me.Spruchkopf_LBL.Name = "Spruchkopf_LBL"
        Me.Spruchkopf_LBL.Size = New System.Drawing.Size(76, 18)
        Me.Spruchkopf_LBL.TabIndex = 9
        Me.Spruchkopf_LBL.Text = "Spruchkopf:"
        '
        'Spruchkopf_TXT
        '
        Me.Spruchkopf_TXT.Location = New System.Drawing.Point(480, 122)
        Me.Spruchkopf_TXT.Name = "Spruchkopf_TXT"
        Me.Spruchkopf_TXT.Size = New System.Drawing.Size(230, 20)
        Me.Spruchkopf_TXT.TabIndex = 10
        '
        'Vorrangstufe_LBL
        '
        Me.Vorrangstufe_LBL.Location = New System.Drawing.Point(10, 152)
        Me.Vorrangstufe_LBL.Name = "Vorrangstufe_LBL"
        Me.Vorrangstufe_LBL.Size = New System.Drawing.Size(110, 18)
        Me.Vorrangstufe_LBL.TabIndex = 11
        Me.Vorrangstufe_LBL.Text = "Vorrangstufe"
        '
        'Vorrangstufe_TXT
        '
        Me.Vorrangstufe_TXT.Location = New System.Drawing.Point(10, 172)
        Me.Vorrangstufe_TXT.Name = "Vorrangstufe_TXT"
        Me.Vorrangstufe_TXT.Size = New System.Drawing.Size(110, 50)
        Me.Vorrangstufe_TXT.TabIndex = 12
        Me.Vorrangstufe_TXT.Multiline = True
        '
        'Zahl_6_LBL
        '
        Me.Zahl_6_LBL.Location = New System.Drawing.Point(8, 222)
        Me.Zahl_6_LBL.Name = "Zahl_6_LBL"
        Me.Zahl_6_LBL.Size = New System.Drawing.Size(14, 14)
        Me.Zahl_6_LBL.TabIndex = 13
        Me.Zahl_6_LBL.Text = "6"
        Me.Zahl_6_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Anschrift_LBL
        '
        Me.Anschrift_LBL.Location = New System.Drawing.Point(130, 152)
        Me.Anschrift_LBL.Name = "Anschrift_LBL"
        Me.Anschrift_LBL.Size = New System.Drawing.Size(450, 18)
        Me.Anschrift_LBL.TabIndex = 14
        Me.Anschrift_LBL.Text = "Anschrift"
        '
        'Anschrift_TXT
        '
        Me.Anschrift_TXT.Location = New System.Drawing.Point(130, 172)
        Me.Anschrift_TXT.Name = "Anschrift_TXT"
        Me.Anschrift_TXT.Size = New System.Drawing.Size(450, 50)
        Me.Anschrift_TXT.TabIndex = 15
        Me.Anschrift_TXT.Multiline = True
        '
        'Zahl_7_LBL
        '
        Me.Zahl_7_LBL.Location = New System.Drawing.Point(128, 222)
        Me.Zahl_7_LBL.Name = "Zahl_7_LBL"
        Me.Zahl_7_LBL.Size = New System.Drawing.Size(14, 14)
        Me.Zahl_7_LBL.TabIndex = 16
        Me.Zahl_7_LBL.Text = "7"
        Me.Zahl_7_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Gesprächsnotiz_LBL
        '
        Me.Gesprächsnotiz_LBL.Location = New System.Drawing.Point(590, 152)
        Me.Gesprächsnotiz_LBL.Name = "Gesprächsnotiz_LBL"
        Me.Gesprächsnotiz_LBL.Size = New System.Drawing.Size(120, 18)
        Me.Gesprächsnotiz_LBL.TabIndex = 17
        Me.Gesprächsnotiz_LBL.Text = "Gesprächsnotiz"
        '
        'Gesprächsnotiz_CB
        '
        Me.Gesprächsnotiz_CB.Location = New System.Drawing.Point(610, 182)
        Me.Gesprächsnotiz_CB.Name = "Gesprächsnotiz_CB"
        Me.Gesprächsnotiz_CB.Size = New System.Drawing.Size(60, 20)
        Me.Gesprächsnotiz_CB.TabIndex = 18
        Me.Gesprächsnotiz_CB.Text = "ja"
        Me.Gesprächsnotiz_CB.UseVisualStyleBackColor = True
        '
        'Zahl_8_LBL
        '
        Me.Zahl_8_LBL.Location = New System.Drawing.Point(588, 222)
        Me.Zahl_8_LBL.Name = "Zahl_8_LBL"
        Me.Zahl_8_LBL.Size = New System.Drawing.Size(14, 14)
        Me.Zahl_8_LBL.TabIndex = 19
        Me.Zahl_8_LBL.Text = "8"
        Me.Zahl_8_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Inhalt_LB
        '
        Me.Inhalt_LB.Location = New System.Drawing.Point(10, 240)
        Me.Inhalt_LB.Name = "Inhalt_LB"
        Me.Inhalt_LB.Size = New System.Drawing.Size(100, 18)
        Me.Inhalt_LB.TabIndex = 20
        Me.Inhalt_LB.Text = "INHALT:"
        Me.Inhalt_LB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Inhalt_RTB
        '
        Me.Inhalt_RTB.Location = New System.Drawing.Point(10, 260)
        Me.Inhalt_RTB.Name = "Inhalt_RTB"
        Me.Inhalt_RTB.Size = New System.Drawing.Size(700, 220)
        Me.Inhalt_RTB.TabIndex = 21
        Me.Inhalt_RTB.Text = ""
        '
        'Zahl_9_LBL
        '
        Me.Zahl_9_LBL.Location = New System.Drawing.Point(8, 490)
        Me.Zahl_9_LBL.Name = "Zahl_9_LBL"
        Me.Zahl_9_LBL.Size = New System.Drawing.Size(14, 14)
        Me.Zahl_9_LBL.TabIndex = 22
        Me.Zahl_9_LBL.Text = "9"
        Me.Zahl_9_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Abfassungszeit_LBL
        '
        Me.Abfassungszeit_LBL.Location = New System.Drawing.Point(24, 489)
        Me.Abfassungszeit_LBL.Name = "Abfassungszeit_LBL"
        Me.Abfassungszeit_LBL.Size = New System.Drawing.Size(110, 18)
        Me.Abfassungszeit_LBL.TabIndex = 23
        Me.Abfassungszeit_LBL.Text = "Abfassungszeit:"
        '
        'Abfassungszeit_MB
        '
        Me.Abfassungszeit_MB.Location = New System.Drawing.Point(140, 486)
        Me.Abfassungszeit_MB.Name = "Abfassungszeit_MB"
        Me.Abfassungszeit_MB.Size = New System.Drawing.Size(120, 20)
        Me.Abfassungszeit_MB.TabIndex = 24
        Me.Abfassungszeit_MB.Mask = "00\.00\.0000 00:00"
        '
        'Zahl_10_LBL
        '
        Me.Zahl_10_LBL.Location = New System.Drawing.Point(8, 516)
        Me.Zahl_10_LBL.Name = "Zahl_10_LBL"
        Me.Zahl_10_LBL.Size = New System.Drawing.Size(16, 14)
        Me.Zahl_10_LBL.TabIndex = 25
        Me.Zahl_10_LBL.Text = "10"
        Me.Zahl_10_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Absender_LBL
        '
        Me.Absender_LBL.Location = New System.Drawing.Point(24, 515)
        Me.Absender_LBL.Name = "Absender_LBL"
        Me.Absender_LBL.Size = New System.Drawing.Size(80, 18)
        Me.Absender_LBL.TabIndex = 26
        Me.Absender_LBL.Text = "Absender:"
        '
        'Absender_TXT
        '
        Me.Absender_TXT.Location = New System.Drawing.Point(110, 512)
        Me.Absender_TXT.Name = "Absender_TXT"
        Me.Absender_TXT.Size = New System.Drawing.Size(300, 20)
        Me.Absender_TXT.TabIndex = 27
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(110, 534)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(300, 14)
        Me.Label41.TabIndex = 28
        Me.Label41.Text = "Einheit / Einrichtung / Stelle"
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Zahl_11_LBL
        '
        Me.Zahl_11_LBL.Location = New System.Drawing.Point(418, 516)
        Me.Zahl_11_LBL.Name = "Zahl_11_LBL"
        Me.Zahl_11_LBL.Size = New System.Drawing.Size(16, 14)
        Me.Zahl_11_LBL.TabIndex = 29
        Me.Zahl_11_LBL.Text = "11"
        Me.Zahl_11_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Zeichen_LBL
        '
        Me.Zeichen_LBL.Location = New System.Drawing.Point(440, 515)
        Me.Zeichen_LBL.Name = "Zeichen_LBL"
        Me.Zeichen_LBL.Size = New System.Drawing.Size(120, 18)
        Me.Zeichen_LBL.TabIndex = 30
        Me.Zeichen_LBL.Text = "Zeichen"
        '
        'Funktion_LBL
        '
        Me.Funktion_LBL.Location = New System.Drawing.Point(570, 515)
        Me.Funktion_LBL.Name = "Funktion_LBL"
        Me.Funktion_LBL.Size = New System.Drawing.Size(140, 18)
        Me.Funktion_LBL.TabIndex = 31
        Me.Funktion_LBL.Text = "Funktion"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(440, 534)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(270, 14)
        Me.Label42.TabIndex = 32
        Me.Label42.Text = "Verfasser"
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Quittung_LBL
        '
        Me.Quittung_LBL.Location = New System.Drawing.Point(10, 554)
        Me.Quittung_LBL.Name = "Quittung_LBL"
        Me.Quittung_LBL.Size = New System.Drawing.Size(80, 18)
        Me.Quittung_LBL.TabIndex = 33
        Me.Quittung_LBL.Text = "Quittung"
        Me.Quittung_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(8, 578)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(16, 14)
        Me.Label48.TabIndex = 34
        Me.Label48.Text = "12"
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(24, 576)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(60, 18)
        Me.Label53.TabIndex = 35
        Me.Label53.Text = "Uhrzeit:"
        '
        'Quittung_Uhrzeit_LBL
        '
        Me.Quittung_Uhrzeit_LBL.Location = New System.Drawing.Point(86, 576)
        Me.Quittung_Uhrzeit_LBL.Name = "Quittung_Uhrzeit_LBL"
        Me.Quittung_Uhrzeit_LBL.Size = New System.Drawing.Size(150, 18)
        Me.Quittung_Uhrzeit_LBL.TabIndex = 36
        Me.Quittung_Uhrzeit_LBL.Text = "Uhrzeit"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(240, 576)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(60, 18)
        Me.Label54.TabIndex = 37
        Me.Label54.Text = "Zeichen:"
        '
        'Quittung_Zeichen_LBL
        '
        Me.Quittung_Zeichen_LBL.Location = New System.Drawing.Point(302, 576)
        Me.Quittung_Zeichen_LBL.Name = "Quittung_Zeichen_LBL"
        Me.Quittung_Zeichen_LBL.Size = New System.Drawing.Size(108, 18)
        Me.Quittung_Zeichen_LBL.TabIndex = 38
        Me.Quittung_Zeichen_LBL.Text = "Zeichen"
        '
        'Vermerke_LBL
        '
        Me.Vermerke_LBL.Location = New System.Drawing.Point(420, 554)
        Me.Vermerke_LBL.Name = "Vermerke_LBL"
        Me.Vermerke_LBL.Size = New System.Drawing.Size(100, 18)
        Me.Vermerke_LBL.TabIndex = 39
        Me.Vermerke_LBL.Text = "Vermerke"
        Me.Vermerke_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Vermerke_RTB
        '
        Me.Vermerke_RTB.Location = New System.Drawing.Point(420, 574)
        Me.Vermerke_RTB.Name = "Vermerke_RTB"
        Me.Vermerke_RTB.Size = New System.Drawing.Size(290, 176)
        Me.Vermerke_RTB.TabIndex = 40
        Me.Vermerke_RTB.Text = ""
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(418, 752)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(16, 14)
        Me.Label49.TabIndex = 41
        Me.Label49.Text = "14"
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Weitergabe_an_PNL
        '
        Me.Weitergabe_an_PNL.Location = New System.Drawing.Point(10, 600)
        Me.Weitergabe_an_PNL.Name = "Weitergabe_an_PNL"
        Me.Weitergabe_an_PNL.Size = New System.Drawing.Size(400, 166)
        Me.Weitergabe_an_PNL.TabIndex = 42
        Me.Weitergabe_an_PNL.Controls.Add(Me.Label44)
        Me.Weitergabe_an_PNL.Controls.Add(Me.verfügbar_LBL)
        Me.Weitergabe_an_PNL.Controls.Add(Me.verfügbar_LV)
        Me.Weitergabe_an_PNL.Controls.Add(Me.verschiebenrechts_BTN)
        Me.Weitergabe_an_PNL.Controls.Add(Me.verschiebenlinks_BTN)
        Me.Weitergabe_an_PNL.Controls.Add(Me.zugeteilt_LBL)
        Me.Weitergabe_an_PNL.Controls.Add(Me.zugeteilt_LV)
        Me.Weitergabe_an_PNL.Controls.Add(Me.Zahl_13_LBL)
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(2, 2)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(200, 16)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Weitergabe an (Sichter):"
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'verfügbar_LBL
        '
        Me.verfügbar_LBL.Location = New System.Drawing.Point(4, 20)
        Me.verfügbar_LBL.Name = "verfügbar_LBL"
        Me.verfügbar_LBL.Size = New System.Drawing.Size(160, 16)
        Me.verfügbar_LBL.TabIndex = 1
        Me.verfügbar_LBL.Text = "verfügbar"
        '
        'verfügbar_LV
        '
        Me.verfügbar_LV.Location = New System.Drawing.Point(4, 38)
        Me.verfügbar_LV.Name = "verfügbar_LV"
        Me.verfügbar_LV.Size = New System.Drawing.Size(160, 110)
        Me.verfügbar_LV.TabIndex = 2
        Me.verfügbar_LV.FullRowSelect = True
        Me.verfügbar_LV.HideSelection = False
        Me.verfügbar_LV.UseCompatibleStateImageBehavior = False
        Me.verfügbar_LV.View = System.Windows.Forms.View.Details
        Me.verfügbar_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Funktion})
        '
        'Funktion
        '
        Me.Funktion.Text = "Funktion"
        Me.Funktion.Width = 140
        '
        'verschiebenrechts_BTN
        '
        Me.verschiebenrechts_BTN.Location = New System.Drawing.Point(172, 60)
        Me.verschiebenrechts_BTN.Name = "verschiebenrechts_BTN"
        Me.verschiebenrechts_BTN.Enabled = False
        Me.verschiebenrechts_BTN.Size = New System.Drawing.Size(50, 26)
        Me.verschiebenrechts_BTN.TabIndex = 3
        Me.verschiebenrechts_BTN.Text = ">"
        Me.verschiebenrechts_BTN.UseVisualStyleBackColor = True
        '
        'verschiebenlinks_BTN
        '
        Me.verschiebenlinks_BTN.Location = New System.Drawing.Point(172, 96)
        Me.verschiebenlinks_BTN.Name = "verschiebenlinks_BTN"
        Me.verschiebenlinks_BTN.Enabled = False
        Me.verschiebenlinks_BTN.Size = New System.Drawing.Size(50, 26)
        Me.verschiebenlinks_BTN.TabIndex = 4
        Me.verschiebenlinks_BTN.Text = "<"
        Me.verschiebenlinks_BTN.UseVisualStyleBackColor = True
        '
        'zugeteilt_LBL
        '
        Me.zugeteilt_LBL.Location = New System.Drawing.Point(230, 20)
        Me.zugeteilt_LBL.Name = "zugeteilt_LBL"
        Me.zugeteilt_LBL.Size = New System.Drawing.Size(160, 16)
        Me.zugeteilt_LBL.TabIndex = 5
        Me.zugeteilt_LBL.Text = "zugeteilt"
        '
        'zugeteilt_LV
        '
        Me.zugeteilt_LV.Location = New System.Drawing.Point(230, 38)
        Me.zugeteilt_LV.Name = "zugeteilt_LV"
        Me.zugeteilt_LV.Size = New System.Drawing.Size(160, 110)
        Me.zugeteilt_LV.TabIndex = 6
        Me.zugeteilt_LV.FullRowSelect = True
        Me.zugeteilt_LV.HideSelection = False
        Me.zugeteilt_LV.UseCompatibleStateImageBehavior = False
        Me.zugeteilt_LV.View = System.Windows.Forms.View.Details
        Me.zugeteilt_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Funktion1})
        '
        'Funktion1
        '
        Me.Funktion1.Text = "Funktion"
        Me.Funktion1.Width = 140
        '
        'Zahl_13_LBL
        '
        Me.Zahl_13_LBL.Location = New System.Drawing.Point(0, 150)
        Me.Zahl_13_LBL.Name = "Zahl_13_LBL"
        Me.Zahl_13_LBL.Size = New System.Drawing.Size(16, 14)
        Me.Zahl_13_LBL.TabIndex = 7
        Me.Zahl_13_LBL.Text = "13"
        Me.Zahl_13_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        '
        'Meldungen_LV
        '
        Me.Meldungen_LV.Location = New System.Drawing.Point(730, 8)
        Me.Meldungen_LV.Name = "Meldungen_LV"
        Me.Meldungen_LV.Size = New System.Drawing.Size(360, 556)
        Me.Meldungen_LV.TabIndex = 43
        Me.Meldungen_LV.FullRowSelect = True
        Me.Meldungen_LV.HideSelection = False
        Me.Meldungen_LV.MultiSelect = False
        Me.Meldungen_LV.UseCompatibleStateImageBehavior = False
        Me.Meldungen_LV.View = System.Windows.Forms.View.Details
        Me.Meldungen_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Uhrzeit_CH, Me.Meldung_CH, Me.ID})
        '
        'Uhrzeit_CH
        '
        Me.Uhrzeit_CH.Text = "Abfassungszeit"
        Me.Uhrzeit_CH.Width = 110
        '
        'Meldung_CH
        '
        Me.Meldung_CH.Text = "Meldung"
        Me.Meldung_CH.Width = 200
        '
        'ID
        '
        Me.ID.Text = "ID"
        Me.ID.Width = 40
        '
        'gelesen_CB
        '
        Me.gelesen_CB.Location = New System.Drawing.Point(730, 574)
        Me.gelesen_CB.Name = "gelesen_CB"
        Me.gelesen_CB.Size = New System.Drawing.Size(100, 20)
        Me.gelesen_CB.TabIndex = 44
        Me.gelesen_CB.Text = "gelesen"
        Me.gelesen_CB.UseVisualStyleBackColor = True
        '
        'Übernehmen_BTN
        '
        Me.Übernehmen_BTN.Location = New System.Drawing.Point(910, 570)
        Me.Übernehmen_BTN.Name = "Übernehmen_BTN"
        Me.Übernehmen_BTN.Enabled = False
        Me.Übernehmen_BTN.Size = New System.Drawing.Size(180, 28)
        Me.Übernehmen_BTN.TabIndex = 45
        Me.Übernehmen_BTN.Text = "Übernehmen"
        Me.Übernehmen_BTN.UseVisualStyleBackColor = True
        '
        'neu_BTN
        '
        Me.neu_BTN.Location = New System.Drawing.Point(730, 610)
        Me.neu_BTN.Name = "neu_BTN"
        Me.neu_BTN.Size = New System.Drawing.Size(170, 30)
        Me.neu_BTN.TabIndex = 46
        Me.neu_BTN.Text = "Neu"
        Me.neu_BTN.UseVisualStyleBackColor = True
        '
        'senden_btn
        '
        Me.senden_btn.Location = New System.Drawing.Point(910, 610)
        Me.senden_btn.Name = "senden_btn"
        Me.senden_btn.Enabled = False
        Me.senden_btn.Size = New System.Drawing.Size(180, 30)
        Me.senden_btn.TabIndex = 47
        Me.senden_btn.Text = "Senden"
        Me.senden_btn.UseVisualStyleBackColor = True
        '
        'Meldung_Drucken_BTN
        '
        Me.Meldung_Drucken_BTN.Location = New System.Drawing.Point(730, 646)
        Me.Meldung_Drucken_BTN.Name = "Meldung_Drucken_BTN"
        Me.Meldung_Drucken_BTN.Size = New System.Drawing.Size(170, 30)
        Me.Meldung_Drucken_BTN.TabIndex = 48
        Me.Meldung_Drucken_BTN.Text = "Drucken"
        Me.Meldung_Drucken_BTN.UseVisualStyleBackColor = True
        '
        'Felder_leeren_BTN
        '
        Me.Felder_leeren_BTN.Location = New System.Drawing.Point(910, 646)
        Me.Felder_leeren_BTN.Name = "Felder_leeren_BTN"
        Me.Felder_leeren_BTN.Size = New System.Drawing.Size(180, 30)
        Me.Felder_leeren_BTN.TabIndex = 49
        Me.Felder_leeren_BTN.Text = "Felder leeren"
        Me.Felder_leeren_BTN.UseVisualStyleBackColor = True
        '
        'Sichter_LBL
        '
        Me.Sichter_LBL.Location = New System.Drawing.Point(730, 690)
        Me.Sichter_LBL.Name = "Sichter_LBL"
        Me.Sichter_LBL.Size = New System.Drawing.Size(360, 20)
        Me.Sichter_LBL.TabIndex = 50
        Me.Sichter_LBL.Text = "Die Zuteilung erfolgt durch den Sichter"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Size = New System.Drawing.Size(720, 772)
        Me.ShapeContainer1.TabIndex = 99
        Me.ShapeContainer1.TabStop = False
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Main_SHP, Me.LineShape1, Me.LineShape2, Me.LineShape3, Me.LineShape4, Me.LineShape5, Me.LineShape6, Me.LineShape7, Me.LineShape8, Me.LineShape9, Me.LineShape10, Me.LineShape11, Me.LineShape12, Me.LineShape14, Me.LineShape15, Me.LineShape16, Me.LineShape17, Me.LineShape18, Me.LineShape19})
        '
        'Main_SHP
        '
        Me.Main_SHP.Name = "Main_SHP"
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 5
        Me.LineShape1.X2 = 715
        Me.LineShape1.Y1 = 120
        Me.LineShape1.Y2 = 120
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 5
        Me.LineShape2.X2 = 715
        Me.LineShape2.Y1 = 147
        Me.LineShape2.Y2 = 147
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 5
        Me.LineShape3.X2 = 715
        Me.LineShape3.Y1 = 236
        Me.LineShape3.Y2 = 236
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 5
        Me.LineShape4.X2 = 715
        Me.LineShape4.Y1 = 482
        Me.LineShape4.Y2 = 482
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 5
        Me.LineShape5.X2 = 715
        Me.LineShape5.Y1 = 508
        Me.LineShape5.Y2 = 508
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 5
        Me.LineShape6.X2 = 715
        Me.LineShape6.Y1 = 550
        Me.LineShape6.Y2 = 550
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 5
        Me.LineShape7.X2 = 415
        Me.LineShape7.Y1 = 596
        Me.LineShape7.Y2 = 596
        '
        'LineShape8
        '
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 125
        Me.LineShape8.X2 = 125
        Me.LineShape8.Y1 = 147
        Me.LineShape8.Y2 = 236
        '
        'LineShape9
        '
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 585
        Me.LineShape9.X2 = 585
        Me.LineShape9.Y1 = 147
        Me.LineShape9.Y2 = 236
        '
        'LineShape10
        '
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = 415
        Me.LineShape10.X2 = 415
        Me.LineShape10.Y1 = 508
        Me.LineShape10.Y2 = 770
        '
        'LineShape11
        '
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = 5
        Me.LineShape11.X2 = 715
        Me.LineShape11.Y1 = 4
        Me.LineShape11.Y2 = 4
        '
        'LineShape12
        '
        Me.LineShape12.Name = "LineShape12"
        Me.LineShape12.X1 = 5
        Me.LineShape12.X2 = 5
        Me.LineShape12.Y1 = 4
        Me.LineShape12.Y2 = 770
        '
        'LineShape14
        '
        Me.LineShape14.Name = "LineShape14"
        Me.LineShape14.X1 = 715
        Me.LineShape14.X2 = 715
        Me.LineShape14.Y1 = 4
        Me.LineShape14.Y2 = 770
        '
        'LineShape15
        '
        Me.LineShape15.Name = "LineShape15"
        Me.LineShape15.X1 = 5
        Me.LineShape15.X2 = 715
        Me.LineShape15.Y1 = 770
        Me.LineShape15.Y2 = 770
        '
        'LineShape16
        '
        Me.LineShape16.Name = "LineShape16"
        Me.LineShape16.X1 = 395
        Me.LineShape16.X2 = 395
        Me.LineShape16.Y1 = 120
        Me.LineShape16.Y2 = 147
        '
        'LineShape17
        '
        Me.LineShape17.Name = "LineShape17"
        Me.LineShape17.X1 = 435
        Me.LineShape17.X2 = 435
        Me.LineShape17.Y1 = 508
        Me.LineShape17.Y2 = 550
        '
        'LineShape18
        '
        Me.LineShape18.Name = "LineShape18"
        Me.LineShape18.X1 = 5
        Me.LineShape18.X2 = 468
        Me.LineShape18.Y1 = 34
        Me.LineShape18.Y2 = 34
        '
        'LineShape19
        '
        Me.LineShape19.Name = "LineShape19"
        Me.LineShape19.X1 = 5
        Me.LineShape19.X2 = 415
        Me.LineShape19.Y1 = 572
        Me.LineShape19.Y2 = 572
        '
        'Meldung
        '
        Me.Controls.Add(Me.Eingang_LBL)
        Me.Controls.Add(Me.Ausgang_LBL)
        Me.Controls.Add(Me.Nachweisung_PNL)
        Me.Controls.Add(Me.Aufnahmevermerk_PNL)
        Me.Controls.Add(Me.Annahmevermerk_PNL)
        Me.Controls.Add(Me.Beförderungsvermerk_PNL)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Rufname_LBL)
        Me.Controls.Add(Me.Funkruf_txt)
        Me.Controls.Add(Me.Spruchkopf_LBL)
        Me.Controls.Add(Me.Spruchkopf_TXT)
        Me.Controls.Add(Me.Vorrangstufe_LBL)
        Me.Controls.Add(Me.Vorrangstufe_TXT)
        Me.Controls.Add(Me.Zahl_6_LBL)
        Me.Controls.Add(Me.Anschrift_LBL)
        Me.Controls.Add(Me.Anschrift_TXT)
        Me.Controls.Add(Me.Zahl_7_LBL)
        Me.Controls.Add(Me.Gesprächsnotiz_LBL)
        Me.Controls.Add(Me.Gesprächsnotiz_CB)
        Me.Controls.Add(Me.Zahl_8_LBL)
        Me.Controls.Add(Me.Inhalt_LB)
        Me.Controls.Add(Me.Inhalt_RTB)
        Me.Controls.Add(Me.Zahl_9_LBL)
        Me.Controls.Add(Me.Abfassungszeit_LBL)
        Me.Controls.Add(Me.Abfassungszeit_MB)
        Me.Controls.Add(Me.Zahl_10_LBL)
        Me.Controls.Add(Me.Absender_LBL)
        Me.Controls.Add(Me.Absender_TXT)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Zahl_11_LBL)
        Me.Controls.Add(Me.Zeichen_LBL)
        Me.Controls.Add(Me.Funktion_LBL)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Quittung_LBL)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Quittung_Uhrzeit_LBL)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Quittung_Zeichen_LBL)
        Me.Controls.Add(Me.Vermerke_LBL)
        Me.Controls.Add(Me.Vermerke_RTB)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Weitergabe_an_PNL)
        Me.Controls.Add(Me.Meldungen_LV)
        Me.Controls.Add(Me.gelesen_CB)
        Me.Controls.Add(Me.Übernehmen_BTN)
        Me.Controls.Add(Me.neu_BTN)
        Me.Controls.Add(Me.senden_btn)
        Me.Controls.Add(Me.Meldung_Drucken_BTN)
        Me.Controls.Add(Me.Felder_leeren_BTN)
        Me.Controls.Add(Me.Sichter_LBL)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.AutoScroll = True
        Me.Name = "Meldung"
        Me.Size = New System.Drawing.Size(1100, 780)
        Me.Weitergabe_an_PNL.ResumeLayout(False)
        Me.Weitergabe_an_PNL.PerformLayout()
        Me.Beförderungsvermerk_PNL.ResumeLayout(False)
        Me.Beförderungsvermerk_PNL.PerformLayout()
        Me.Annahmevermerk_PNL.ResumeLayout(False)
        Me.Annahmevermerk_PNL.PerformLayout()
        Me.Aufnahmevermerk_PNL.ResumeLayout(False)
        Me.Aufnahmevermerk_PNL.PerformLayout()
        Me.Nachweisung_PNL.ResumeLayout(False)
        Me.Nachweisung_PNL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
