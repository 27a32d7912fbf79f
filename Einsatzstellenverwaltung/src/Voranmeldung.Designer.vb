<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Voranmeldung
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Voranmeldung))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FZinfo_GB = New System.Windows.Forms.GroupBox()
        Me.Rufname_TXT = New AutoCompleteComboBox.SuggestComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TYP_CB = New System.Windows.Forms.ComboBox()
        Me.verdachtsdiagnose = New System.Windows.Forms.Label()
        Me.Patient = New System.Windows.Forms.Label()
        Me.Diagnose_GB = New System.Windows.Forms.GroupBox()
        Me.Atmung_CB = New System.Windows.Forms.ComboBox()
        Me.Diagnose_CB = New System.Windows.Forms.ComboBox()
        Me.Funkschlüssel_LBL = New System.Windows.Forms.Label()
        Me.Funkschlüsselicon = New System.Windows.Forms.PictureBox()
        Me.Funkschlüssel_TXT = New System.Windows.Forms.ComboBox()
        Me.FunkschlüsselLL = New System.Windows.Forms.Label()
        Me.Funkschlüsselbtn = New System.Windows.Forms.Button()
        Me.Intensiv_CB = New System.Windows.Forms.CheckBox()
        Me.Voranmdeldung = New System.Windows.Forms.Label()
        Me.voraussichtlicheseintreffen = New System.Windows.Forms.Label()
        Me.KHinfo_GB = New System.Windows.Forms.GroupBox()
        Me.Transportziel_Ort_CB = New System.Windows.Forms.TextBox()
        Me.Transportziel_Straße_CB = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Tel_Nr2_TXT = New System.Windows.Forms.Label()
        Me.Tel_Nr1_TXT = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.sonstiges_RB = New System.Windows.Forms.RadioButton()
        Me.KH_CB = New System.Windows.Forms.ComboBox()
        Me.Telefonicon = New System.Windows.Forms.PictureBox()
        Me.ankunftmin_TXT = New System.Windows.Forms.TextBox()
        Me.neurologisch_RB = New System.Windows.Forms.RadioButton()
        Me.chirurgisch_RB = New System.Windows.Forms.RadioButton()
        Me.internistisch_RB = New System.Windows.Forms.RadioButton()
        Me.sonstige_TXT = New System.Windows.Forms.TextBox()
        Me.Eintreffenzeit_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.vornachName = New System.Windows.Forms.Label()
        Me.Alter = New System.Windows.Forms.Label()
        Me.Alter_TXT = New System.Windows.Forms.TextBox()
        Me.Geburtstag = New System.Windows.Forms.Label()
        Me.Geburtstag_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.Patinfo_GB = New System.Windows.Forms.GroupBox()
        Me.Pat_Nr_CB = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Name_CB = New System.Windows.Forms.ComboBox()
        Me.weiblich_RB = New System.Windows.Forms.RadioButton()
        Me.männlich_RB = New System.Windows.Forms.RadioButton()
        Me.Geschlecht = New System.Windows.Forms.Label()
        Me.Krankenhausbenachrichtigt_CB = New System.Windows.Forms.CheckBox()
        Me.nimmtauf_RB = New System.Windows.Forms.RadioButton()
        Me.AntwortKH_GB = New System.Windows.Forms.GroupBox()
        Me.nimmtnichtauf_RB = New System.Windows.Forms.RadioButton()
        Me.RDMittelinfo_CB = New System.Windows.Forms.CheckBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Aufgenommen_von_Dispo = New System.Windows.Forms.Label()
        Me.ToolTip_Voranmeldung = New System.Windows.Forms.ToolTip(Me.components)
        Me.Felderleeren = New System.Windows.Forms.Button()
        Me.benachrichtigtzeit_MB = New System.Windows.Forms.MaskedTextBox()
        Me.RDMittelinfozeit_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Voranmeldungen_CB = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Neu_BTN = New System.Windows.Forms.Button()
        Me.speichern_BTN = New System.Windows.Forms.Button()
        Me.voranmeldungdrucken = New System.Windows.Forms.Button()
        Me.FZinfo_GB.SuspendLayout()
        Me.Diagnose_GB.SuspendLayout()
        CType(Me.Funkschlüsselicon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KHinfo_GB.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Telefonicon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Patinfo_GB.SuspendLayout()
        Me.AntwortKH_GB.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Funkruf"
        '
        'FZinfo_GB
        '
        Me.FZinfo_GB.Controls.Add(Me.Rufname_TXT)
        Me.FZinfo_GB.Controls.Add(Me.Label4)
        Me.FZinfo_GB.Controls.Add(Me.TYP_CB)
        Me.FZinfo_GB.Controls.Add(Me.Label1)
        Me.FZinfo_GB.Enabled = False
        Me.FZinfo_GB.Location = New System.Drawing.Point(13, 51)
        Me.FZinfo_GB.Name = "FZinfo_GB"
        Me.FZinfo_GB.Size = New System.Drawing.Size(468, 50)
        Me.FZinfo_GB.TabIndex = 1
        Me.FZinfo_GB.TabStop = False
        Me.FZinfo_GB.Text = "Fahrzeug Info"
        '
        'Rufname_TXT
        '
        Me.Rufname_TXT.FilterRule = Nothing
        Me.Rufname_TXT.FormattingEnabled = True
        Me.Rufname_TXT.Location = New System.Drawing.Point(59, 16)
        Me.Rufname_TXT.Name = "Rufname_TXT"
        Me.Rufname_TXT.PropertySelector = Nothing
        Me.Rufname_TXT.Size = New System.Drawing.Size(201, 21)
        Me.Rufname_TXT.SuggestBoxHeight = 96
        Me.Rufname_TXT.SuggestListOrderRule = Nothing
        Me.Rufname_TXT.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(270, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 173
        Me.Label4.Text = "Typ"
        '
        'TYP_CB
        '
        Me.TYP_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TYP_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.TYP_CB.FormattingEnabled = True
        Me.TYP_CB.Location = New System.Drawing.Point(301, 13)
        Me.TYP_CB.Name = "TYP_CB"
        Me.TYP_CB.Size = New System.Drawing.Size(155, 21)
        Me.TYP_CB.TabIndex = 2
        '
        'verdachtsdiagnose
        '
        Me.verdachtsdiagnose.AutoSize = True
        Me.verdachtsdiagnose.Location = New System.Drawing.Point(9, 68)
        Me.verdachtsdiagnose.Name = "verdachtsdiagnose"
        Me.verdachtsdiagnose.Size = New System.Drawing.Size(98, 13)
        Me.verdachtsdiagnose.TabIndex = 8
        Me.verdachtsdiagnose.Text = "Verdachtsdiagnose"
        '
        'Patient
        '
        Me.Patient.AutoSize = True
        Me.Patient.Location = New System.Drawing.Point(6, 98)
        Me.Patient.Name = "Patient"
        Me.Patient.Size = New System.Drawing.Size(40, 13)
        Me.Patient.TabIndex = 10
        Me.Patient.Text = "Patient"
        '
        'Diagnose_GB
        '
        Me.Diagnose_GB.Controls.Add(Me.Atmung_CB)
        Me.Diagnose_GB.Controls.Add(Me.Diagnose_CB)
        Me.Diagnose_GB.Controls.Add(Me.Funkschlüssel_LBL)
        Me.Diagnose_GB.Controls.Add(Me.Funkschlüsselicon)
        Me.Diagnose_GB.Controls.Add(Me.Funkschlüssel_TXT)
        Me.Diagnose_GB.Controls.Add(Me.FunkschlüsselLL)
        Me.Diagnose_GB.Controls.Add(Me.Funkschlüsselbtn)
        Me.Diagnose_GB.Controls.Add(Me.Intensiv_CB)
        Me.Diagnose_GB.Controls.Add(Me.Patient)
        Me.Diagnose_GB.Controls.Add(Me.verdachtsdiagnose)
        Me.Diagnose_GB.Enabled = False
        Me.Diagnose_GB.Location = New System.Drawing.Point(14, 343)
        Me.Diagnose_GB.Name = "Diagnose_GB"
        Me.Diagnose_GB.Size = New System.Drawing.Size(463, 125)
        Me.Diagnose_GB.TabIndex = 30
        Me.Diagnose_GB.TabStop = False
        Me.Diagnose_GB.Text = "Diagnose"
        '
        'Atmung_CB
        '
        Me.Atmung_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Atmung_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Atmung_CB.FormattingEnabled = True
        Me.Atmung_CB.Items.AddRange(New Object() {"Intubiert + beatmet", "NIV-beatmet", "Spontanatmung"})
        Me.Atmung_CB.Location = New System.Drawing.Point(113, 90)
        Me.Atmung_CB.Name = "Atmung_CB"
        Me.Atmung_CB.Size = New System.Drawing.Size(155, 21)
        Me.Atmung_CB.Sorted = True
        Me.Atmung_CB.TabIndex = 21
        '
        'Diagnose_CB
        '
        Me.Diagnose_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Diagnose_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Diagnose_CB.FormattingEnabled = True
        Me.Diagnose_CB.Location = New System.Drawing.Point(113, 65)
        Me.Diagnose_CB.Name = "Diagnose_CB"
        Me.Diagnose_CB.Size = New System.Drawing.Size(217, 21)
        Me.Diagnose_CB.Sorted = True
        Me.Diagnose_CB.TabIndex = 20
        '
        'Funkschlüssel_LBL
        '
        Me.Funkschlüssel_LBL.AutoSize = True
        Me.Funkschlüssel_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Funkschlüssel_LBL.Location = New System.Drawing.Point(90, 40)
        Me.Funkschlüssel_LBL.Name = "Funkschlüssel_LBL"
        Me.Funkschlüssel_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Funkschlüssel_LBL.TabIndex = 113
        Me.Funkschlüssel_LBL.Text = "-"
        '
        'Funkschlüsselicon
        '
        Me.Funkschlüsselicon.Image = My.Resources.Resources.Funkschlüssel
        Me.Funkschlüsselicon.Location = New System.Drawing.Point(53, 35)
        Me.Funkschlüsselicon.Name = "Funkschlüsselicon"
        Me.Funkschlüsselicon.Size = New System.Drawing.Size(31, 29)
        Me.Funkschlüsselicon.TabIndex = 112
        Me.Funkschlüsselicon.TabStop = False
        Me.ToolTip_Voranmeldung.SetToolTip(Me.Funkschlüsselicon, "Funkschlüssel")
        '
        'Funkschlüssel_TXT
        '
        Me.Funkschlüssel_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Funkschlüssel_TXT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Funkschlüssel_TXT.FormattingEnabled = True
        Me.Funkschlüssel_TXT.Location = New System.Drawing.Point(85, 13)
        Me.Funkschlüssel_TXT.Name = "Funkschlüssel_TXT"
        Me.Funkschlüssel_TXT.Size = New System.Drawing.Size(217, 21)
        Me.Funkschlüssel_TXT.Sorted = True
        Me.Funkschlüssel_TXT.TabIndex = 19
        '
        'FunkschlüsselLL
        '
        Me.FunkschlüsselLL.AutoSize = True
        Me.FunkschlüsselLL.Location = New System.Drawing.Point(6, 16)
        Me.FunkschlüsselLL.Name = "FunkschlüsselLL"
        Me.FunkschlüsselLL.Size = New System.Drawing.Size(74, 13)
        Me.FunkschlüsselLL.TabIndex = 111
        Me.FunkschlüsselLL.Text = "Funkschlüssel"
        '
        'Funkschlüsselbtn
        '
        Me.Funkschlüsselbtn.BackColor = System.Drawing.Color.IndianRed
        Me.Funkschlüsselbtn.Image = My.Resources.Resources.Funkschlüssel
        Me.Funkschlüsselbtn.Location = New System.Drawing.Point(361, 23)
        Me.Funkschlüsselbtn.Name = "Funkschlüsselbtn"
        Me.Funkschlüsselbtn.Size = New System.Drawing.Size(102, 46)
        Me.Funkschlüsselbtn.TabIndex = 109
        Me.Funkschlüsselbtn.TabStop = False
        Me.ToolTip_Voranmeldung.SetToolTip(Me.Funkschlüsselbtn, "Funkschlüssel anzeigen")
        Me.Funkschlüsselbtn.UseVisualStyleBackColor = False
        '
        'Intensiv_CB
        '
        Me.Intensiv_CB.AutoSize = True
        Me.Intensiv_CB.Location = New System.Drawing.Point(282, 97)
        Me.Intensiv_CB.Name = "Intensiv_CB"
        Me.Intensiv_CB.Size = New System.Drawing.Size(98, 17)
        Me.Intensiv_CB.TabIndex = 23
        Me.Intensiv_CB.Text = "intensivpflichtig"
        Me.Intensiv_CB.UseVisualStyleBackColor = True
        '
        'Voranmdeldung
        '
        Me.Voranmdeldung.AutoSize = True
        Me.Voranmdeldung.Location = New System.Drawing.Point(3, 20)
        Me.Voranmdeldung.Name = "Voranmdeldung"
        Me.Voranmdeldung.Size = New System.Drawing.Size(70, 13)
        Me.Voranmdeldung.TabIndex = 14
        Me.Voranmdeldung.Text = "Krankenhaus"
        '
        'voraussichtlicheseintreffen
        '
        Me.voraussichtlicheseintreffen.AutoSize = True
        Me.voraussichtlicheseintreffen.Location = New System.Drawing.Point(3, 85)
        Me.voraussichtlicheseintreffen.Name = "voraussichtlicheseintreffen"
        Me.voraussichtlicheseintreffen.Size = New System.Drawing.Size(229, 13)
        Me.voraussichtlicheseintreffen.TabIndex = 16
        Me.voraussichtlicheseintreffen.Text = "voraussichtliches Eintreffen in             Min    um"
        '
        'KHinfo_GB
        '
        Me.KHinfo_GB.BackColor = System.Drawing.SystemColors.Control
        Me.KHinfo_GB.Controls.Add(Me.Transportziel_Ort_CB)
        Me.KHinfo_GB.Controls.Add(Me.Transportziel_Straße_CB)
        Me.KHinfo_GB.Controls.Add(Me.Label16)
        Me.KHinfo_GB.Controls.Add(Me.Label15)
        Me.KHinfo_GB.Controls.Add(Me.Tel_Nr2_TXT)
        Me.KHinfo_GB.Controls.Add(Me.Tel_Nr1_TXT)
        Me.KHinfo_GB.Controls.Add(Me.PictureBox1)
        Me.KHinfo_GB.Controls.Add(Me.sonstiges_RB)
        Me.KHinfo_GB.Controls.Add(Me.KH_CB)
        Me.KHinfo_GB.Controls.Add(Me.Telefonicon)
        Me.KHinfo_GB.Controls.Add(Me.ankunftmin_TXT)
        Me.KHinfo_GB.Controls.Add(Me.neurologisch_RB)
        Me.KHinfo_GB.Controls.Add(Me.chirurgisch_RB)
        Me.KHinfo_GB.Controls.Add(Me.internistisch_RB)
        Me.KHinfo_GB.Controls.Add(Me.sonstige_TXT)
        Me.KHinfo_GB.Controls.Add(Me.Eintreffenzeit_TXT)
        Me.KHinfo_GB.Controls.Add(Me.voraussichtlicheseintreffen)
        Me.KHinfo_GB.Controls.Add(Me.Voranmdeldung)
        Me.KHinfo_GB.Enabled = False
        Me.KHinfo_GB.Location = New System.Drawing.Point(13, 103)
        Me.KHinfo_GB.Name = "KHinfo_GB"
        Me.KHinfo_GB.Size = New System.Drawing.Size(468, 127)
        Me.KHinfo_GB.TabIndex = 20
        Me.KHinfo_GB.TabStop = False
        Me.KHinfo_GB.Text = "Krankenhaus Info"
        '
        'Transportziel_Ort_CB
        '
        Me.Transportziel_Ort_CB.Location = New System.Drawing.Point(84, 39)
        Me.Transportziel_Ort_CB.Name = "Transportziel_Ort_CB"
        Me.Transportziel_Ort_CB.Size = New System.Drawing.Size(219, 20)
        Me.Transportziel_Ort_CB.TabIndex = 4
        '
        'Transportziel_Straße_CB
        '
        Me.Transportziel_Straße_CB.Location = New System.Drawing.Point(84, 61)
        Me.Transportziel_Straße_CB.Name = "Transportziel_Straße_CB"
        Me.Transportziel_Straße_CB.Size = New System.Drawing.Size(219, 20)
        Me.Transportziel_Straße_CB.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(16, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 171
        Me.Label16.Text = "Straße"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(33, 42)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 13)
        Me.Label15.TabIndex = 170
        Me.Label15.Text = "Ort"
        '
        'Tel_Nr2_TXT
        '
        Me.Tel_Nr2_TXT.AutoSize = True
        Me.Tel_Nr2_TXT.Location = New System.Drawing.Point(350, 51)
        Me.Tel_Nr2_TXT.Name = "Tel_Nr2_TXT"
        Me.Tel_Nr2_TXT.Size = New System.Drawing.Size(10, 13)
        Me.Tel_Nr2_TXT.TabIndex = 117
        Me.Tel_Nr2_TXT.Text = "-"
        '
        'Tel_Nr1_TXT
        '
        Me.Tel_Nr1_TXT.AutoSize = True
        Me.Tel_Nr1_TXT.Location = New System.Drawing.Point(350, 20)
        Me.Tel_Nr1_TXT.Name = "Tel_Nr1_TXT"
        Me.Tel_Nr1_TXT.Size = New System.Drawing.Size(10, 13)
        Me.Tel_Nr1_TXT.TabIndex = 113
        Me.Tel_Nr1_TXT.Text = "-"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Image = My.Resources.Resources.TEL
        Me.PictureBox1.Location = New System.Drawing.Point(306, 44)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(31, 29)
        Me.PictureBox1.TabIndex = 113
        Me.PictureBox1.TabStop = False
        Me.ToolTip_Voranmeldung.SetToolTip(Me.PictureBox1, "Telefonnummer vom Krankenhaus")
        '
        'sonstiges_RB
        '
        Me.sonstiges_RB.AutoSize = True
        Me.sonstiges_RB.Location = New System.Drawing.Point(281, 105)
        Me.sonstiges_RB.Name = "sonstiges_RB"
        Me.sonstiges_RB.Size = New System.Drawing.Size(14, 13)
        Me.sonstiges_RB.TabIndex = 11
        Me.sonstiges_RB.TabStop = True
        Me.sonstiges_RB.UseVisualStyleBackColor = True
        '
        'KH_CB
        '
        Me.KH_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.KH_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.KH_CB.FormattingEnabled = True
        Me.KH_CB.Location = New System.Drawing.Point(84, 12)
        Me.KH_CB.Name = "KH_CB"
        Me.KH_CB.Size = New System.Drawing.Size(219, 21)
        Me.KH_CB.Sorted = True
        Me.KH_CB.TabIndex = 3
        '
        'Telefonicon
        '
        Me.Telefonicon.BackColor = System.Drawing.SystemColors.Control
        Me.Telefonicon.Image = My.Resources.Resources.TEL
        Me.Telefonicon.Location = New System.Drawing.Point(306, 12)
        Me.Telefonicon.Name = "Telefonicon"
        Me.Telefonicon.Size = New System.Drawing.Size(31, 29)
        Me.Telefonicon.TabIndex = 110
        Me.Telefonicon.TabStop = False
        Me.ToolTip_Voranmeldung.SetToolTip(Me.Telefonicon, "Telefonnummer vom Krankenhaus")
        '
        'ankunftmin_TXT
        '
        Me.ankunftmin_TXT.Location = New System.Drawing.Point(151, 82)
        Me.ankunftmin_TXT.Name = "ankunftmin_TXT"
        Me.ankunftmin_TXT.Size = New System.Drawing.Size(29, 20)
        Me.ankunftmin_TXT.TabIndex = 6
        '
        'neurologisch_RB
        '
        Me.neurologisch_RB.AutoSize = True
        Me.neurologisch_RB.Location = New System.Drawing.Point(195, 103)
        Me.neurologisch_RB.Name = "neurologisch_RB"
        Me.neurologisch_RB.Size = New System.Drawing.Size(85, 17)
        Me.neurologisch_RB.TabIndex = 10
        Me.neurologisch_RB.TabStop = True
        Me.neurologisch_RB.Text = "neurologisch"
        Me.neurologisch_RB.UseVisualStyleBackColor = True
        '
        'chirurgisch_RB
        '
        Me.chirurgisch_RB.AutoSize = True
        Me.chirurgisch_RB.Location = New System.Drawing.Point(104, 103)
        Me.chirurgisch_RB.Name = "chirurgisch_RB"
        Me.chirurgisch_RB.Size = New System.Drawing.Size(76, 17)
        Me.chirurgisch_RB.TabIndex = 9
        Me.chirurgisch_RB.TabStop = True
        Me.chirurgisch_RB.Text = "chirurgisch"
        Me.chirurgisch_RB.UseVisualStyleBackColor = True
        '
        'internistisch_RB
        '
        Me.internistisch_RB.AutoSize = True
        Me.internistisch_RB.Location = New System.Drawing.Point(6, 103)
        Me.internistisch_RB.Name = "internistisch_RB"
        Me.internistisch_RB.Size = New System.Drawing.Size(80, 17)
        Me.internistisch_RB.TabIndex = 8
        Me.internistisch_RB.TabStop = True
        Me.internistisch_RB.Text = "internistisch"
        Me.internistisch_RB.UseVisualStyleBackColor = True
        '
        'sonstige_TXT
        '
        Me.sonstige_TXT.Enabled = False
        Me.sonstige_TXT.Location = New System.Drawing.Point(301, 102)
        Me.sonstige_TXT.Name = "sonstige_TXT"
        Me.sonstige_TXT.Size = New System.Drawing.Size(149, 20)
        Me.sonstige_TXT.TabIndex = 12
        '
        'Eintreffenzeit_TXT
        '
        Me.Eintreffenzeit_TXT.Location = New System.Drawing.Point(238, 82)
        Me.Eintreffenzeit_TXT.Mask = "90:00"
        Me.Eintreffenzeit_TXT.Name = "Eintreffenzeit_TXT"
        Me.Eintreffenzeit_TXT.Size = New System.Drawing.Size(37, 20)
        Me.Eintreffenzeit_TXT.TabIndex = 7
        Me.Eintreffenzeit_TXT.ValidatingType = GetType(Date)
        '
        'vornachName
        '
        Me.vornachName.AutoSize = True
        Me.vornachName.Location = New System.Drawing.Point(5, 39)
        Me.vornachName.Name = "vornachName"
        Me.vornachName.Size = New System.Drawing.Size(89, 13)
        Me.vornachName.TabIndex = 58
        Me.vornachName.Text = "Nach- / Vorname"
        '
        'Alter
        '
        Me.Alter.AutoSize = True
        Me.Alter.Location = New System.Drawing.Point(6, 84)
        Me.Alter.Name = "Alter"
        Me.Alter.Size = New System.Drawing.Size(105, 13)
        Me.Alter.TabIndex = 59
        Me.Alter.Text = "Alter                 Jahre"
        '
        'Alter_TXT
        '
        Me.Alter_TXT.Location = New System.Drawing.Point(39, 81)
        Me.Alter_TXT.MaxLength = 3
        Me.Alter_TXT.Name = "Alter_TXT"
        Me.Alter_TXT.Size = New System.Drawing.Size(32, 20)
        Me.Alter_TXT.TabIndex = 17
        '
        'Geburtstag
        '
        Me.Geburtstag.AutoSize = True
        Me.Geburtstag.Location = New System.Drawing.Point(134, 84)
        Me.Geburtstag.Name = "Geburtstag"
        Me.Geburtstag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Geburtstag.Size = New System.Drawing.Size(59, 13)
        Me.Geburtstag.TabIndex = 62
        Me.Geburtstag.Text = "Geburtstag"
        '
        'Geburtstag_TXT
        '
        Me.Geburtstag_TXT.Location = New System.Drawing.Point(199, 81)
        Me.Geburtstag_TXT.Mask = "00/00/0000"
        Me.Geburtstag_TXT.Name = "Geburtstag_TXT"
        Me.Geburtstag_TXT.Size = New System.Drawing.Size(65, 20)
        Me.Geburtstag_TXT.TabIndex = 18
        Me.Geburtstag_TXT.ValidatingType = GetType(Date)
        '
        'Patinfo_GB
        '
        Me.Patinfo_GB.Controls.Add(Me.Pat_Nr_CB)
        Me.Patinfo_GB.Controls.Add(Me.Label2)
        Me.Patinfo_GB.Controls.Add(Me.Name_CB)
        Me.Patinfo_GB.Controls.Add(Me.weiblich_RB)
        Me.Patinfo_GB.Controls.Add(Me.männlich_RB)
        Me.Patinfo_GB.Controls.Add(Me.Geschlecht)
        Me.Patinfo_GB.Controls.Add(Me.Geburtstag_TXT)
        Me.Patinfo_GB.Controls.Add(Me.Geburtstag)
        Me.Patinfo_GB.Controls.Add(Me.Alter_TXT)
        Me.Patinfo_GB.Controls.Add(Me.Alter)
        Me.Patinfo_GB.Controls.Add(Me.vornachName)
        Me.Patinfo_GB.Enabled = False
        Me.Patinfo_GB.Location = New System.Drawing.Point(13, 230)
        Me.Patinfo_GB.Name = "Patinfo_GB"
        Me.Patinfo_GB.Size = New System.Drawing.Size(335, 110)
        Me.Patinfo_GB.TabIndex = 40
        Me.Patinfo_GB.TabStop = False
        Me.Patinfo_GB.Text = "Patienten Info"
        '
        'Pat_Nr_CB
        '
        Me.Pat_Nr_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Pat_Nr_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Pat_Nr_CB.FormattingEnabled = True
        Me.Pat_Nr_CB.Location = New System.Drawing.Point(101, 10)
        Me.Pat_Nr_CB.Name = "Pat_Nr_CB"
        Me.Pat_Nr_CB.Size = New System.Drawing.Size(61, 21)
        Me.Pat_Nr_CB.Sorted = True
        Me.Pat_Nr_CB.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "Patienten-Nummer"
        '
        'Name_CB
        '
        Me.Name_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Name_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Name_CB.FormattingEnabled = True
        Me.Name_CB.Location = New System.Drawing.Point(101, 36)
        Me.Name_CB.Name = "Name_CB"
        Me.Name_CB.Size = New System.Drawing.Size(217, 21)
        Me.Name_CB.Sorted = True
        Me.Name_CB.TabIndex = 14
        '
        'weiblich_RB
        '
        Me.weiblich_RB.AutoSize = True
        Me.weiblich_RB.Location = New System.Drawing.Point(163, 58)
        Me.weiblich_RB.Name = "weiblich_RB"
        Me.weiblich_RB.Size = New System.Drawing.Size(63, 17)
        Me.weiblich_RB.TabIndex = 16
        Me.weiblich_RB.TabStop = True
        Me.weiblich_RB.Text = "weiblich"
        Me.weiblich_RB.UseVisualStyleBackColor = True
        '
        'männlich_RB
        '
        Me.männlich_RB.AutoSize = True
        Me.männlich_RB.Location = New System.Drawing.Point(88, 58)
        Me.männlich_RB.Name = "männlich_RB"
        Me.männlich_RB.Size = New System.Drawing.Size(67, 17)
        Me.männlich_RB.TabIndex = 15
        Me.männlich_RB.TabStop = True
        Me.männlich_RB.Text = "männlich"
        Me.männlich_RB.UseVisualStyleBackColor = True
        '
        'Geschlecht
        '
        Me.Geschlecht.AutoSize = True
        Me.Geschlecht.Location = New System.Drawing.Point(6, 60)
        Me.Geschlecht.Name = "Geschlecht"
        Me.Geschlecht.Size = New System.Drawing.Size(61, 13)
        Me.Geschlecht.TabIndex = 64
        Me.Geschlecht.Text = "Geschlecht"
        '
        'Krankenhausbenachrichtigt_CB
        '
        Me.Krankenhausbenachrichtigt_CB.AutoSize = True
        Me.Krankenhausbenachrichtigt_CB.Enabled = False
        Me.Krankenhausbenachrichtigt_CB.Location = New System.Drawing.Point(13, 479)
        Me.Krankenhausbenachrichtigt_CB.Name = "Krankenhausbenachrichtigt_CB"
        Me.Krankenhausbenachrichtigt_CB.Size = New System.Drawing.Size(159, 17)
        Me.Krankenhausbenachrichtigt_CB.TabIndex = 24
        Me.Krankenhausbenachrichtigt_CB.Text = "Krankenhaus benachrichtigt"
        Me.Krankenhausbenachrichtigt_CB.UseVisualStyleBackColor = True
        '
        'nimmtauf_RB
        '
        Me.nimmtauf_RB.AutoSize = True
        Me.nimmtauf_RB.ForeColor = System.Drawing.Color.Green
        Me.nimmtauf_RB.Location = New System.Drawing.Point(11, 19)
        Me.nimmtauf_RB.Name = "nimmtauf_RB"
        Me.nimmtauf_RB.Size = New System.Drawing.Size(136, 17)
        Me.nimmtauf_RB.TabIndex = 25
        Me.nimmtauf_RB.TabStop = True
        Me.nimmtauf_RB.Text = "Krankenhaus nimmt auf" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.nimmtauf_RB.UseVisualStyleBackColor = True
        '
        'AntwortKH_GB
        '
        Me.AntwortKH_GB.Controls.Add(Me.nimmtnichtauf_RB)
        Me.AntwortKH_GB.Controls.Add(Me.nimmtauf_RB)
        Me.AntwortKH_GB.Enabled = False
        Me.AntwortKH_GB.Location = New System.Drawing.Point(13, 501)
        Me.AntwortKH_GB.Name = "AntwortKH_GB"
        Me.AntwortKH_GB.Size = New System.Drawing.Size(337, 43)
        Me.AntwortKH_GB.TabIndex = 60
        Me.AntwortKH_GB.TabStop = False
        Me.AntwortKH_GB.Text = "Rückmeldung Krankenhaus"
        '
        'nimmtnichtauf_RB
        '
        Me.nimmtnichtauf_RB.AutoSize = True
        Me.nimmtnichtauf_RB.ForeColor = System.Drawing.Color.Red
        Me.nimmtnichtauf_RB.Location = New System.Drawing.Point(157, 19)
        Me.nimmtnichtauf_RB.Name = "nimmtnichtauf_RB"
        Me.nimmtnichtauf_RB.Size = New System.Drawing.Size(162, 17)
        Me.nimmtnichtauf_RB.TabIndex = 25
        Me.nimmtnichtauf_RB.TabStop = True
        Me.nimmtnichtauf_RB.Text = "Krankenhaus nimmt nicht auf" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.nimmtnichtauf_RB.UseVisualStyleBackColor = True
        '
        'RDMittelinfo_CB
        '
        Me.RDMittelinfo_CB.AutoSize = True
        Me.RDMittelinfo_CB.Enabled = False
        Me.RDMittelinfo_CB.Location = New System.Drawing.Point(14, 549)
        Me.RDMittelinfo_CB.Name = "RDMittelinfo_CB"
        Me.RDMittelinfo_CB.Size = New System.Drawing.Size(138, 17)
        Me.RDMittelinfo_CB.TabIndex = 26
        Me.RDMittelinfo_CB.Text = "Rettungsmittel informiert"
        Me.RDMittelinfo_CB.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Aufgenommen_von_Dispo
        '
        Me.Aufgenommen_von_Dispo.AutoSize = True
        Me.Aufgenommen_von_Dispo.Location = New System.Drawing.Point(-1, 612)
        Me.Aufgenommen_von_Dispo.Name = "Aufgenommen_von_Dispo"
        Me.Aufgenommen_von_Dispo.Size = New System.Drawing.Size(209, 13)
        Me.Aufgenommen_von_Dispo.TabIndex = 110
        Me.Aufgenommen_von_Dispo.Text = "Voranmeldung aufgenommen von Dipso xy"
        '
        'ToolTip_Voranmeldung
        '
        Me.ToolTip_Voranmeldung.IsBalloon = True
        '
        'Felderleeren
        '
        Me.Felderleeren.Image = My.Resources.Resources.Felder_leeren
        Me.Felderleeren.Location = New System.Drawing.Point(324, 561)
        Me.Felderleeren.Name = "Felderleeren"
        Me.Felderleeren.Size = New System.Drawing.Size(70, 64)
        Me.Felderleeren.TabIndex = 100
        Me.Felderleeren.TabStop = False
        Me.ToolTip_Voranmeldung.SetToolTip(Me.Felderleeren, "Felder leeren")
        Me.Felderleeren.UseVisualStyleBackColor = True
        '
        'benachrichtigtzeit_MB
        '
        Me.benachrichtigtzeit_MB.BackColor = System.Drawing.SystemColors.Window
        Me.benachrichtigtzeit_MB.Enabled = False
        Me.benachrichtigtzeit_MB.Location = New System.Drawing.Point(178, 479)
        Me.benachrichtigtzeit_MB.Mask = "00/00/0000 00:00"
        Me.benachrichtigtzeit_MB.Name = "benachrichtigtzeit_MB"
        Me.benachrichtigtzeit_MB.Size = New System.Drawing.Size(95, 20)
        Me.benachrichtigtzeit_MB.TabIndex = 111
        Me.benachrichtigtzeit_MB.TabStop = False
        '
        'RDMittelinfozeit_MB
        '
        Me.RDMittelinfozeit_MB.BackColor = System.Drawing.SystemColors.Window
        Me.RDMittelinfozeit_MB.Enabled = False
        Me.RDMittelinfozeit_MB.Location = New System.Drawing.Point(178, 547)
        Me.RDMittelinfozeit_MB.Mask = "00/00/0000 00:00"
        Me.RDMittelinfozeit_MB.Name = "RDMittelinfozeit_MB"
        Me.RDMittelinfozeit_MB.Size = New System.Drawing.Size(95, 20)
        Me.RDMittelinfozeit_MB.TabIndex = 112
        Me.RDMittelinfozeit_MB.TabStop = False
        '
        'Voranmeldungen_CB
        '
        Me.Voranmeldungen_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Voranmeldungen_CB.FormattingEnabled = True
        Me.Voranmeldungen_CB.Location = New System.Drawing.Point(117, 9)
        Me.Voranmeldungen_CB.Name = "Voranmeldungen_CB"
        Me.Voranmeldungen_CB.Size = New System.Drawing.Size(364, 21)
        Me.Voranmeldungen_CB.TabIndex = 115
        Me.Voranmeldungen_CB.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 13)
        Me.Label3.TabIndex = 172
        Me.Label3.Text = "Voranmeldung wählen"
        '
        'Neu_BTN
        '
        Me.Neu_BTN.BackColor = System.Drawing.Color.Red
        Me.Neu_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Neu_BTN.Image = CType(resources.GetObject("Neu_BTN.Image"), System.Drawing.Image)
        Me.Neu_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Neu_BTN.Location = New System.Drawing.Point(403, 487)
        Me.Neu_BTN.Name = "Neu_BTN"
        Me.Neu_BTN.Size = New System.Drawing.Size(55, 23)
        Me.Neu_BTN.TabIndex = 113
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
        Me.speichern_BTN.Location = New System.Drawing.Point(403, 518)
        Me.speichern_BTN.Name = "speichern_BTN"
        Me.speichern_BTN.Size = New System.Drawing.Size(81, 23)
        Me.speichern_BTN.TabIndex = 114
        Me.speichern_BTN.TabStop = False
        Me.speichern_BTN.Text = "Speichern"
        Me.speichern_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.speichern_BTN.UseVisualStyleBackColor = True
        '
        'voranmeldungdrucken
        '
        Me.voranmeldungdrucken.Image = My.Resources.Resources.drucker
        Me.voranmeldungdrucken.Location = New System.Drawing.Point(400, 547)
        Me.voranmeldungdrucken.Name = "voranmeldungdrucken"
        Me.voranmeldungdrucken.Size = New System.Drawing.Size(84, 78)
        Me.voranmeldungdrucken.TabIndex = 81
        Me.voranmeldungdrucken.TabStop = False
        Me.voranmeldungdrucken.UseVisualStyleBackColor = True
        '
        'Voranmeldung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 625)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Voranmeldungen_CB)
        Me.Controls.Add(Me.Neu_BTN)
        Me.Controls.Add(Me.speichern_BTN)
        Me.Controls.Add(Me.voranmeldungdrucken)
        Me.Controls.Add(Me.RDMittelinfozeit_MB)
        Me.Controls.Add(Me.benachrichtigtzeit_MB)
        Me.Controls.Add(Me.Aufgenommen_von_Dispo)
        Me.Controls.Add(Me.RDMittelinfo_CB)
        Me.Controls.Add(Me.AntwortKH_GB)
        Me.Controls.Add(Me.Krankenhausbenachrichtigt_CB)
        Me.Controls.Add(Me.Felderleeren)
        Me.Controls.Add(Me.Patinfo_GB)
        Me.Controls.Add(Me.KHinfo_GB)
        Me.Controls.Add(Me.Diagnose_GB)
        Me.Controls.Add(Me.FZinfo_GB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Voranmeldung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Voranmeldung Rettungsdienst"
        Me.FZinfo_GB.ResumeLayout(False)
        Me.FZinfo_GB.PerformLayout()
        Me.Diagnose_GB.ResumeLayout(False)
        Me.Diagnose_GB.PerformLayout()
        CType(Me.Funkschlüsselicon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHinfo_GB.ResumeLayout(False)
        Me.KHinfo_GB.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Telefonicon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Patinfo_GB.ResumeLayout(False)
        Me.Patinfo_GB.PerformLayout()
        Me.AntwortKH_GB.ResumeLayout(False)
        Me.AntwortKH_GB.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents FZinfo_GB As System.Windows.Forms.GroupBox
	Friend WithEvents verdachtsdiagnose As System.Windows.Forms.Label
	Friend WithEvents Patient As System.Windows.Forms.Label
	Friend WithEvents Diagnose_GB As System.Windows.Forms.GroupBox
	Friend WithEvents Voranmdeldung As System.Windows.Forms.Label
	Friend WithEvents voraussichtlicheseintreffen As System.Windows.Forms.Label
	Friend WithEvents KHinfo_GB As System.Windows.Forms.GroupBox
	Friend WithEvents Eintreffenzeit_TXT As System.Windows.Forms.MaskedTextBox
	Friend WithEvents vornachName As System.Windows.Forms.Label
	Friend WithEvents Alter As System.Windows.Forms.Label
	Friend WithEvents Alter_TXT As System.Windows.Forms.TextBox
	Friend WithEvents Geburtstag As System.Windows.Forms.Label
	Friend WithEvents Geburtstag_TXT As System.Windows.Forms.MaskedTextBox
	Friend WithEvents Patinfo_GB As System.Windows.Forms.GroupBox
	Friend WithEvents Intensiv_CB As System.Windows.Forms.CheckBox
	Friend WithEvents weiblich_RB As System.Windows.Forms.RadioButton
	Friend WithEvents männlich_RB As System.Windows.Forms.RadioButton
	Friend WithEvents Geschlecht As System.Windows.Forms.Label
	Friend WithEvents Felderleeren As System.Windows.Forms.Button
	Friend WithEvents sonstige_TXT As System.Windows.Forms.TextBox
	Friend WithEvents chirurgisch_RB As System.Windows.Forms.RadioButton
	Friend WithEvents internistisch_RB As System.Windows.Forms.RadioButton
	Friend WithEvents neurologisch_RB As System.Windows.Forms.RadioButton
	Friend WithEvents Krankenhausbenachrichtigt_CB As System.Windows.Forms.CheckBox
	Friend WithEvents voranmeldungdrucken As System.Windows.Forms.Button
	Friend WithEvents ankunftmin_TXT As System.Windows.Forms.TextBox
	Friend WithEvents nimmtauf_RB As System.Windows.Forms.RadioButton
	Friend WithEvents AntwortKH_GB As System.Windows.Forms.GroupBox
	Friend WithEvents nimmtnichtauf_RB As System.Windows.Forms.RadioButton
	Friend WithEvents RDMittelinfo_CB As System.Windows.Forms.CheckBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
	Friend WithEvents Funkschlüsselbtn As System.Windows.Forms.Button
	Friend WithEvents Aufgenommen_von_Dispo As System.Windows.Forms.Label
	Friend WithEvents Telefonicon As System.Windows.Forms.PictureBox
    Friend WithEvents KH_CB As System.Windows.Forms.ComboBox
    Friend WithEvents FunkschlüsselLL As System.Windows.Forms.Label
    Friend WithEvents Funkschlüssel_TXT As System.Windows.Forms.ComboBox
    Friend WithEvents Funkschlüsselicon As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip_Voranmeldung As System.Windows.Forms.ToolTip
    Friend WithEvents sonstiges_RB As System.Windows.Forms.RadioButton
    Friend WithEvents Tel_Nr2_TXT As System.Windows.Forms.Label
    Friend WithEvents Tel_Nr1_TXT As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Name_CB As System.Windows.Forms.ComboBox
    Friend WithEvents benachrichtigtzeit_MB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents RDMittelinfozeit_MB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Transportziel_Ort_CB As System.Windows.Forms.TextBox
    Friend WithEvents Transportziel_Straße_CB As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Pat_Nr_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Funkschlüssel_LBL As System.Windows.Forms.Label
    Friend WithEvents Neu_BTN As System.Windows.Forms.Button
    Friend WithEvents speichern_BTN As System.Windows.Forms.Button
    Friend WithEvents Voranmeldungen_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Diagnose_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TYP_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Atmung_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Rufname_TXT As AutoCompleteComboBox.SuggestComboBox
End Class
