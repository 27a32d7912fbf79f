<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UHS_EVT
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UHS_EVT))
        Me.EVT_GB = New System.Windows.Forms.GroupBox()
        Me.HinweisLBL = New System.Windows.Forms.Label()
        Me.Alarmadressen_LV = New System.Windows.Forms.ListView()
        Me.Alarmadresse = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AlarmadresseID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Alarmweg = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.EVT_Höchste_Qualifikation_CB = New System.Windows.Forms.ComboBox()
        Me.EVT_Qualifikation_CB = New System.Windows.Forms.ComboBox()
        Me.EVT_Name_CB = New System.Windows.Forms.ComboBox()
        Me.EVT_Löschen_BTN = New System.Windows.Forms.Button()
        Me.EVT_speichern_BTN = New System.Windows.Forms.Button()
        Me.EVT_Kommunikation_TXT = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.EVT_Abschnittsleiter_TXT = New System.Windows.Forms.TextBox()
        Me.EVT_Team_DGV = New System.Windows.Forms.DataGridView()
        Me.EVT_Team_COL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EVT_Qualifikation_COL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Abschnitt_TXT = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Anfang = New System.Windows.Forms.Label()
        Me.Ende = New System.Windows.Forms.Label()
        Me.Anfang_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Ende_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Teamname_TXT = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UHS_GB = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UHS_Höchste_Qualifikation_CB = New System.Windows.Forms.ComboBox()
        Me.UHS_Qualifikation_CB = New System.Windows.Forms.ComboBox()
        Me.UHS_Name_CB = New System.Windows.Forms.ComboBox()
        Me.UHS_Löschen_BTN = New System.Windows.Forms.Button()
        Me.UHS_speichern_BTN = New System.Windows.Forms.Button()
        Me.UHS_Kommunikation_TXT = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.UHS_Max_Pat_TXT = New System.Windows.Forms.TextBox()
        Me.UHS_Team_DGV = New System.Windows.Forms.DataGridView()
        Me.UHS_Team_COL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UHS_Qualifikation_COL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UHS_Anfang_LBL = New System.Windows.Forms.Label()
        Me.UHS_Ende_LBL = New System.Windows.Forms.Label()
        Me.UHS_Anfang_MB = New System.Windows.Forms.MaskedTextBox()
        Me.UHS_Ende_MB = New System.Windows.Forms.MaskedTextBox()
        Me.UHS_Art_CB = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.UHS_Abschnittsleiter_TXT = New System.Windows.Forms.TextBox()
        Me.UHS_Standort_TXT = New System.Windows.Forms.TextBox()
        Me.UHS_Name_TXT = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.speichern_BTN = New System.Windows.Forms.Button()
        Me.Wecker_BTN = New System.Windows.Forms.Button()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.EVT_GB.SuspendLayout()
        CType(Me.EVT_Team_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UHS_GB.SuspendLayout()
        CType(Me.UHS_Team_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EVT_GB
        '
        Me.EVT_GB.Controls.Add(Me.HinweisLBL)
        Me.EVT_GB.Controls.Add(Me.Alarmadressen_LV)
        Me.EVT_GB.Controls.Add(Me.Label6)
        Me.EVT_GB.Controls.Add(Me.EVT_Höchste_Qualifikation_CB)
        Me.EVT_GB.Controls.Add(Me.EVT_Qualifikation_CB)
        Me.EVT_GB.Controls.Add(Me.EVT_Name_CB)
        Me.EVT_GB.Controls.Add(Me.EVT_Löschen_BTN)
        Me.EVT_GB.Controls.Add(Me.EVT_speichern_BTN)
        Me.EVT_GB.Controls.Add(Me.EVT_Kommunikation_TXT)
        Me.EVT_GB.Controls.Add(Me.Label4)
        Me.EVT_GB.Controls.Add(Me.EVT_Abschnittsleiter_TXT)
        Me.EVT_GB.Controls.Add(Me.EVT_Team_DGV)
        Me.EVT_GB.Controls.Add(Me.Label2)
        Me.EVT_GB.Controls.Add(Me.Abschnitt_TXT)
        Me.EVT_GB.Controls.Add(Me.Label15)
        Me.EVT_GB.Controls.Add(Me.Anfang)
        Me.EVT_GB.Controls.Add(Me.Ende)
        Me.EVT_GB.Controls.Add(Me.Anfang_MB)
        Me.EVT_GB.Controls.Add(Me.Ende_MB)
        Me.EVT_GB.Controls.Add(Me.Teamname_TXT)
        Me.EVT_GB.Controls.Add(Me.Label1)
        Me.EVT_GB.Location = New System.Drawing.Point(6, 6)
        Me.EVT_GB.Name = "EVT_GB"
        Me.EVT_GB.Size = New System.Drawing.Size(531, 400)
        Me.EVT_GB.TabIndex = 0
        Me.EVT_GB.TabStop = False
        Me.EVT_GB.Text = "EVT anlegen / bearbeiten"
        '
        'HinweisLBL
        '
        Me.HinweisLBL.AutoSize = True
        Me.HinweisLBL.BackColor = System.Drawing.SystemColors.Info
        Me.HinweisLBL.Location = New System.Drawing.Point(279, 13)
        Me.HinweisLBL.Name = "HinweisLBL"
        Me.HinweisLBL.Size = New System.Drawing.Size(252, 13)
        Me.HinweisLBL.TabIndex = 368
        Me.HinweisLBL.Text = "Nur wenn Einsatzleitung / Konfiguration angemeldet"
        '
        'Alarmadressen_LV
        '
        Me.Alarmadressen_LV.CausesValidation = False
        Me.Alarmadressen_LV.CheckBoxes = True
        Me.Alarmadressen_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Alarmadresse, Me.AlarmadresseID, Me.Alarmweg})
        Me.Alarmadressen_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.Alarmadressen_LV.HideSelection = False
        Me.Alarmadressen_LV.Location = New System.Drawing.Point(293, 18)
        Me.Alarmadressen_LV.Margin = New System.Windows.Forms.Padding(2)
        Me.Alarmadressen_LV.MultiSelect = False
        Me.Alarmadressen_LV.Name = "Alarmadressen_LV"
        Me.Alarmadressen_LV.ShowItemToolTips = True
        Me.Alarmadressen_LV.Size = New System.Drawing.Size(238, 141)
        Me.Alarmadressen_LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.Alarmadressen_LV.TabIndex = 367
        Me.Alarmadressen_LV.UseCompatibleStateImageBehavior = False
        Me.Alarmadressen_LV.View = System.Windows.Forms.View.Details
        '
        'Alarmadresse
        '
        Me.Alarmadresse.Text = "Alarmadresse"
        Me.Alarmadresse.Width = 188
        '
        'AlarmadresseID
        '
        Me.AlarmadresseID.Text = "ID"
        Me.AlarmadresseID.Width = 0
        '
        'Alarmweg
        '
        Me.Alarmweg.Text = "Alarmweg"
        Me.Alarmweg.Width = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 13)
        Me.Label6.TabIndex = 366
        Me.Label6.Text = "höchste Qualifikation"
        '
        'EVT_Höchste_Qualifikation_CB
        '
        Me.EVT_Höchste_Qualifikation_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EVT_Höchste_Qualifikation_CB.FormattingEnabled = True
        Me.EVT_Höchste_Qualifikation_CB.Items.AddRange(New Object() {"San - A", "San - B", "RH", "RS", "RA ", "NFS", "NA", "San", "RD", " "})
        Me.EVT_Höchste_Qualifikation_CB.Location = New System.Drawing.Point(134, 149)
        Me.EVT_Höchste_Qualifikation_CB.Name = "EVT_Höchste_Qualifikation_CB"
        Me.EVT_Höchste_Qualifikation_CB.Size = New System.Drawing.Size(151, 21)
        Me.EVT_Höchste_Qualifikation_CB.TabIndex = 365
        '
        'EVT_Qualifikation_CB
        '
        Me.EVT_Qualifikation_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.EVT_Qualifikation_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.EVT_Qualifikation_CB.BackColor = System.Drawing.Color.White
        Me.EVT_Qualifikation_CB.FormattingEnabled = True
        Me.EVT_Qualifikation_CB.Location = New System.Drawing.Point(165, 291)
        Me.EVT_Qualifikation_CB.Name = "EVT_Qualifikation_CB"
        Me.EVT_Qualifikation_CB.Size = New System.Drawing.Size(123, 21)
        Me.EVT_Qualifikation_CB.TabIndex = 360
        '
        'EVT_Name_CB
        '
        Me.EVT_Name_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.EVT_Name_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.EVT_Name_CB.BackColor = System.Drawing.Color.White
        Me.EVT_Name_CB.FormattingEnabled = True
        Me.EVT_Name_CB.Location = New System.Drawing.Point(18, 291)
        Me.EVT_Name_CB.Name = "EVT_Name_CB"
        Me.EVT_Name_CB.Size = New System.Drawing.Size(130, 21)
        Me.EVT_Name_CB.TabIndex = 359
        '
        'EVT_Löschen_BTN
        '
        Me.EVT_Löschen_BTN.Enabled = False
        Me.EVT_Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EVT_Löschen_BTN.Image = CType(resources.GetObject("EVT_Löschen_BTN.Image"), System.Drawing.Image)
        Me.EVT_Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EVT_Löschen_BTN.Location = New System.Drawing.Point(399, 289)
        Me.EVT_Löschen_BTN.Name = "EVT_Löschen_BTN"
        Me.EVT_Löschen_BTN.Size = New System.Drawing.Size(81, 23)
        Me.EVT_Löschen_BTN.TabIndex = 358
        Me.EVT_Löschen_BTN.TabStop = False
        Me.EVT_Löschen_BTN.Text = "entfernen"
        Me.EVT_Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EVT_Löschen_BTN.UseVisualStyleBackColor = True
        '
        'EVT_speichern_BTN
        '
        Me.EVT_speichern_BTN.BackColor = System.Drawing.Color.Lime
        Me.EVT_speichern_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EVT_speichern_BTN.Image = CType(resources.GetObject("EVT_speichern_BTN.Image"), System.Drawing.Image)
        Me.EVT_speichern_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EVT_speichern_BTN.Location = New System.Drawing.Point(309, 289)
        Me.EVT_speichern_BTN.Name = "EVT_speichern_BTN"
        Me.EVT_speichern_BTN.Size = New System.Drawing.Size(87, 23)
        Me.EVT_speichern_BTN.TabIndex = 357
        Me.EVT_speichern_BTN.TabStop = False
        Me.EVT_speichern_BTN.Text = "hinzufügen"
        Me.EVT_speichern_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EVT_speichern_BTN.UseVisualStyleBackColor = False
        '
        'EVT_Kommunikation_TXT
        '
        Me.EVT_Kommunikation_TXT.Location = New System.Drawing.Point(136, 121)
        Me.EVT_Kommunikation_TXT.Name = "EVT_Kommunikation_TXT"
        Me.EVT_Kommunikation_TXT.Size = New System.Drawing.Size(152, 20)
        Me.EVT_Kommunikation_TXT.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 356
        Me.Label4.Text = "Kommunikation"
        '
        'EVT_Abschnittsleiter_TXT
        '
        Me.EVT_Abschnittsleiter_TXT.Location = New System.Drawing.Point(136, 88)
        Me.EVT_Abschnittsleiter_TXT.Name = "EVT_Abschnittsleiter_TXT"
        Me.EVT_Abschnittsleiter_TXT.Size = New System.Drawing.Size(152, 20)
        Me.EVT_Abschnittsleiter_TXT.TabIndex = 3
        '
        'EVT_Team_DGV
        '
        Me.EVT_Team_DGV.AllowUserToAddRows = False
        Me.EVT_Team_DGV.AllowUserToDeleteRows = False
        Me.EVT_Team_DGV.AllowUserToResizeColumns = False
        Me.EVT_Team_DGV.AllowUserToResizeRows = False
        Me.EVT_Team_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.EVT_Team_DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EVT_Team_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.EVT_Team_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EVT_Team_COL, Me.EVT_Qualifikation_COL, Me.Column1})
        Me.EVT_Team_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.EVT_Team_DGV.Location = New System.Drawing.Point(19, 174)
        Me.EVT_Team_DGV.Name = "EVT_Team_DGV"
        Me.EVT_Team_DGV.RowHeadersVisible = False
        Me.EVT_Team_DGV.RowHeadersWidth = 62
        Me.EVT_Team_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.EVT_Team_DGV.Size = New System.Drawing.Size(461, 114)
        Me.EVT_Team_DGV.TabIndex = 0
        Me.EVT_Team_DGV.TabStop = False
        '
        'EVT_Team_COL
        '
        Me.EVT_Team_COL.HeaderText = "Name"
        Me.EVT_Team_COL.MinimumWidth = 8
        Me.EVT_Team_COL.Name = "EVT_Team_COL"
        Me.EVT_Team_COL.ReadOnly = True
        Me.EVT_Team_COL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EVT_Team_COL.Width = 250
        '
        'EVT_Qualifikation_COL
        '
        Me.EVT_Qualifikation_COL.HeaderText = "Qualifikation"
        Me.EVT_Qualifikation_COL.MinimumWidth = 8
        Me.EVT_Qualifikation_COL.Name = "EVT_Qualifikation_COL"
        Me.EVT_Qualifikation_COL.ReadOnly = True
        Me.EVT_Qualifikation_COL.Width = 130
        '
        'Column1
        '
        Me.Column1.HeaderText = "ID"
        Me.Column1.MinimumWidth = 8
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        Me.Column1.Width = 150
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 355
        Me.Label2.Text = "Abschnittsleiter"
        '
        'Abschnitt_TXT
        '
        Me.Abschnitt_TXT.Location = New System.Drawing.Point(136, 58)
        Me.Abschnitt_TXT.Name = "Abschnitt_TXT"
        Me.Abschnitt_TXT.Size = New System.Drawing.Size(152, 20)
        Me.Abschnitt_TXT.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 13)
        Me.Label15.TabIndex = 332
        Me.Label15.Text = "Abschnitt"
        '
        'Anfang
        '
        Me.Anfang.AutoSize = True
        Me.Anfang.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anfang.Location = New System.Drawing.Point(191, 331)
        Me.Anfang.Name = "Anfang"
        Me.Anfang.Size = New System.Drawing.Size(74, 13)
        Me.Anfang.TabIndex = 326
        Me.Anfang.Text = "Dienst Anfang"
        '
        'Ende
        '
        Me.Ende.AutoSize = True
        Me.Ende.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Ende.Location = New System.Drawing.Point(191, 356)
        Me.Ende.Name = "Ende"
        Me.Ende.Size = New System.Drawing.Size(65, 13)
        Me.Ende.TabIndex = 328
        Me.Ende.Text = "Dienst Ende"
        '
        'Anfang_MB
        '
        Me.Anfang_MB.BackColor = System.Drawing.Color.White
        Me.Anfang_MB.Location = New System.Drawing.Point(272, 328)
        Me.Anfang_MB.Mask = "00/00/0000 00:00"
        Me.Anfang_MB.Name = "Anfang_MB"
        Me.Anfang_MB.Size = New System.Drawing.Size(92, 20)
        Me.Anfang_MB.TabIndex = 5
        Me.Anfang_MB.TabStop = False
        '
        'Ende_MB
        '
        Me.Ende_MB.BackColor = System.Drawing.SystemColors.Window
        Me.Ende_MB.Location = New System.Drawing.Point(272, 356)
        Me.Ende_MB.Mask = "00/00/0000 00:00"
        Me.Ende_MB.Name = "Ende_MB"
        Me.Ende_MB.Size = New System.Drawing.Size(92, 20)
        Me.Ende_MB.TabIndex = 329
        Me.Ende_MB.TabStop = False
        '
        'Teamname_TXT
        '
        Me.Teamname_TXT.Location = New System.Drawing.Point(136, 29)
        Me.Teamname_TXT.Name = "Teamname_TXT"
        Me.Teamname_TXT.Size = New System.Drawing.Size(152, 20)
        Me.Teamname_TXT.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Teamname / Rufname"
        '
        'UHS_GB
        '
        Me.UHS_GB.Controls.Add(Me.Label3)
        Me.UHS_GB.Controls.Add(Me.UHS_Höchste_Qualifikation_CB)
        Me.UHS_GB.Controls.Add(Me.UHS_Qualifikation_CB)
        Me.UHS_GB.Controls.Add(Me.UHS_Name_CB)
        Me.UHS_GB.Controls.Add(Me.UHS_Löschen_BTN)
        Me.UHS_GB.Controls.Add(Me.UHS_speichern_BTN)
        Me.UHS_GB.Controls.Add(Me.UHS_Kommunikation_TXT)
        Me.UHS_GB.Controls.Add(Me.Label5)
        Me.UHS_GB.Controls.Add(Me.UHS_Max_Pat_TXT)
        Me.UHS_GB.Controls.Add(Me.UHS_Team_DGV)
        Me.UHS_GB.Controls.Add(Me.UHS_Anfang_LBL)
        Me.UHS_GB.Controls.Add(Me.UHS_Ende_LBL)
        Me.UHS_GB.Controls.Add(Me.UHS_Anfang_MB)
        Me.UHS_GB.Controls.Add(Me.UHS_Ende_MB)
        Me.UHS_GB.Controls.Add(Me.UHS_Art_CB)
        Me.UHS_GB.Controls.Add(Me.Label14)
        Me.UHS_GB.Controls.Add(Me.Label12)
        Me.UHS_GB.Controls.Add(Me.UHS_Abschnittsleiter_TXT)
        Me.UHS_GB.Controls.Add(Me.UHS_Standort_TXT)
        Me.UHS_GB.Controls.Add(Me.UHS_Name_TXT)
        Me.UHS_GB.Controls.Add(Me.Label11)
        Me.UHS_GB.Controls.Add(Me.Label10)
        Me.UHS_GB.Controls.Add(Me.Label9)
        Me.UHS_GB.Location = New System.Drawing.Point(12, 12)
        Me.UHS_GB.Name = "UHS_GB"
        Me.UHS_GB.Size = New System.Drawing.Size(525, 394)
        Me.UHS_GB.TabIndex = 354
        Me.UHS_GB.TabStop = False
        Me.UHS_GB.Text = "UHS anlegen / bearbeiten"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 364
        Me.Label3.Text = "höchste Qualifikation"
        '
        'UHS_Höchste_Qualifikation_CB
        '
        Me.UHS_Höchste_Qualifikation_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UHS_Höchste_Qualifikation_CB.FormattingEnabled = True
        Me.UHS_Höchste_Qualifikation_CB.Items.AddRange(New Object() {"San - A", "San - B", "RH", "RS", "RA ", "NFS", "NA", "San", "RD", " "})
        Me.UHS_Höchste_Qualifikation_CB.Location = New System.Drawing.Point(128, 120)
        Me.UHS_Höchste_Qualifikation_CB.Name = "UHS_Höchste_Qualifikation_CB"
        Me.UHS_Höchste_Qualifikation_CB.Size = New System.Drawing.Size(151, 21)
        Me.UHS_Höchste_Qualifikation_CB.TabIndex = 363
        '
        'UHS_Qualifikation_CB
        '
        Me.UHS_Qualifikation_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.UHS_Qualifikation_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.UHS_Qualifikation_CB.BackColor = System.Drawing.Color.White
        Me.UHS_Qualifikation_CB.FormattingEnabled = True
        Me.UHS_Qualifikation_CB.Location = New System.Drawing.Point(154, 259)
        Me.UHS_Qualifikation_CB.Name = "UHS_Qualifikation_CB"
        Me.UHS_Qualifikation_CB.Size = New System.Drawing.Size(125, 21)
        Me.UHS_Qualifikation_CB.TabIndex = 362
        '
        'UHS_Name_CB
        '
        Me.UHS_Name_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.UHS_Name_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.UHS_Name_CB.BackColor = System.Drawing.Color.White
        Me.UHS_Name_CB.FormattingEnabled = True
        Me.UHS_Name_CB.Location = New System.Drawing.Point(10, 259)
        Me.UHS_Name_CB.Name = "UHS_Name_CB"
        Me.UHS_Name_CB.Size = New System.Drawing.Size(130, 21)
        Me.UHS_Name_CB.TabIndex = 361
        '
        'UHS_Löschen_BTN
        '
        Me.UHS_Löschen_BTN.Enabled = False
        Me.UHS_Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UHS_Löschen_BTN.Image = CType(resources.GetObject("UHS_Löschen_BTN.Image"), System.Drawing.Image)
        Me.UHS_Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UHS_Löschen_BTN.Location = New System.Drawing.Point(386, 255)
        Me.UHS_Löschen_BTN.Name = "UHS_Löschen_BTN"
        Me.UHS_Löschen_BTN.Size = New System.Drawing.Size(81, 23)
        Me.UHS_Löschen_BTN.TabIndex = 360
        Me.UHS_Löschen_BTN.TabStop = False
        Me.UHS_Löschen_BTN.Text = "entfernen"
        Me.UHS_Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UHS_Löschen_BTN.UseVisualStyleBackColor = True
        '
        'UHS_speichern_BTN
        '
        Me.UHS_speichern_BTN.BackColor = System.Drawing.Color.Lime
        Me.UHS_speichern_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UHS_speichern_BTN.Image = CType(resources.GetObject("UHS_speichern_BTN.Image"), System.Drawing.Image)
        Me.UHS_speichern_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UHS_speichern_BTN.Location = New System.Drawing.Point(296, 255)
        Me.UHS_speichern_BTN.Name = "UHS_speichern_BTN"
        Me.UHS_speichern_BTN.Size = New System.Drawing.Size(87, 23)
        Me.UHS_speichern_BTN.TabIndex = 359
        Me.UHS_speichern_BTN.TabStop = False
        Me.UHS_speichern_BTN.Text = "hinzufügen"
        Me.UHS_speichern_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UHS_speichern_BTN.UseVisualStyleBackColor = False
        '
        'UHS_Kommunikation_TXT
        '
        Me.UHS_Kommunikation_TXT.Location = New System.Drawing.Point(127, 97)
        Me.UHS_Kommunikation_TXT.Name = "UHS_Kommunikation_TXT"
        Me.UHS_Kommunikation_TXT.Size = New System.Drawing.Size(152, 20)
        Me.UHS_Kommunikation_TXT.TabIndex = 337
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 358
        Me.Label5.Text = "Kommunikation"
        '
        'UHS_Max_Pat_TXT
        '
        Me.UHS_Max_Pat_TXT.Location = New System.Drawing.Point(128, 318)
        Me.UHS_Max_Pat_TXT.MaxLength = 5
        Me.UHS_Max_Pat_TXT.Name = "UHS_Max_Pat_TXT"
        Me.UHS_Max_Pat_TXT.Size = New System.Drawing.Size(45, 20)
        Me.UHS_Max_Pat_TXT.TabIndex = 346
        Me.UHS_Max_Pat_TXT.WordWrap = False
        '
        'UHS_Team_DGV
        '
        Me.UHS_Team_DGV.AllowUserToAddRows = False
        Me.UHS_Team_DGV.AllowUserToDeleteRows = False
        Me.UHS_Team_DGV.AllowUserToOrderColumns = True
        Me.UHS_Team_DGV.AllowUserToResizeColumns = False
        Me.UHS_Team_DGV.AllowUserToResizeRows = False
        Me.UHS_Team_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.UHS_Team_DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UHS_Team_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.UHS_Team_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UHS_Team_COL, Me.UHS_Qualifikation_COL, Me.DataGridViewTextBoxColumn1})
        Me.UHS_Team_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.UHS_Team_DGV.Location = New System.Drawing.Point(6, 144)
        Me.UHS_Team_DGV.Name = "UHS_Team_DGV"
        Me.UHS_Team_DGV.RowHeadersVisible = False
        Me.UHS_Team_DGV.RowHeadersWidth = 62
        Me.UHS_Team_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.UHS_Team_DGV.Size = New System.Drawing.Size(461, 108)
        Me.UHS_Team_DGV.TabIndex = 0
        Me.UHS_Team_DGV.TabStop = False
        '
        'UHS_Team_COL
        '
        Me.UHS_Team_COL.HeaderText = "Name"
        Me.UHS_Team_COL.MinimumWidth = 8
        Me.UHS_Team_COL.Name = "UHS_Team_COL"
        Me.UHS_Team_COL.ReadOnly = True
        Me.UHS_Team_COL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UHS_Team_COL.Width = 250
        '
        'UHS_Qualifikation_COL
        '
        Me.UHS_Qualifikation_COL.HeaderText = "Qualifikation"
        Me.UHS_Qualifikation_COL.MinimumWidth = 8
        Me.UHS_Qualifikation_COL.Name = "UHS_Qualifikation_COL"
        Me.UHS_Qualifikation_COL.ReadOnly = True
        Me.UHS_Qualifikation_COL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UHS_Qualifikation_COL.Width = 130
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 8
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'UHS_Anfang_LBL
        '
        Me.UHS_Anfang_LBL.AutoSize = True
        Me.UHS_Anfang_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UHS_Anfang_LBL.Location = New System.Drawing.Point(189, 329)
        Me.UHS_Anfang_LBL.Name = "UHS_Anfang_LBL"
        Me.UHS_Anfang_LBL.Size = New System.Drawing.Size(74, 13)
        Me.UHS_Anfang_LBL.TabIndex = 342
        Me.UHS_Anfang_LBL.Text = "Dienst Anfang"
        '
        'UHS_Ende_LBL
        '
        Me.UHS_Ende_LBL.AutoSize = True
        Me.UHS_Ende_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UHS_Ende_LBL.Location = New System.Drawing.Point(189, 357)
        Me.UHS_Ende_LBL.Name = "UHS_Ende_LBL"
        Me.UHS_Ende_LBL.Size = New System.Drawing.Size(65, 13)
        Me.UHS_Ende_LBL.TabIndex = 344
        Me.UHS_Ende_LBL.Text = "Dienst Ende"
        '
        'UHS_Anfang_MB
        '
        Me.UHS_Anfang_MB.BackColor = System.Drawing.Color.White
        Me.UHS_Anfang_MB.Location = New System.Drawing.Point(270, 326)
        Me.UHS_Anfang_MB.Mask = "00/00/0000 00:00"
        Me.UHS_Anfang_MB.Name = "UHS_Anfang_MB"
        Me.UHS_Anfang_MB.Size = New System.Drawing.Size(92, 20)
        Me.UHS_Anfang_MB.TabIndex = 347
        Me.UHS_Anfang_MB.TabStop = False
        '
        'UHS_Ende_MB
        '
        Me.UHS_Ende_MB.BackColor = System.Drawing.SystemColors.Window
        Me.UHS_Ende_MB.Location = New System.Drawing.Point(270, 353)
        Me.UHS_Ende_MB.Mask = "00/00/0000 00:00"
        Me.UHS_Ende_MB.Name = "UHS_Ende_MB"
        Me.UHS_Ende_MB.Size = New System.Drawing.Size(92, 20)
        Me.UHS_Ende_MB.TabIndex = 345
        Me.UHS_Ende_MB.TabStop = False
        '
        'UHS_Art_CB
        '
        Me.UHS_Art_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.UHS_Art_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.UHS_Art_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UHS_Art_CB.FormattingEnabled = True
        Me.UHS_Art_CB.Items.AddRange(New Object() {"SG 20", "SG 30", "Mobile Sanitätsstation", "SG 40", "SG 50"})
        Me.UHS_Art_CB.Location = New System.Drawing.Point(154, 292)
        Me.UHS_Art_CB.Name = "UHS_Art_CB"
        Me.UHS_Art_CB.Size = New System.Drawing.Size(125, 21)
        Me.UHS_Art_CB.TabIndex = 341
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 292)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 13)
        Me.Label14.TabIndex = 340
        Me.Label14.Text = "Art / UHS"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 320)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 338
        Me.Label12.Text = "Max. Anzahl Pat"
        '
        'UHS_Abschnittsleiter_TXT
        '
        Me.UHS_Abschnittsleiter_TXT.Location = New System.Drawing.Point(128, 73)
        Me.UHS_Abschnittsleiter_TXT.Name = "UHS_Abschnittsleiter_TXT"
        Me.UHS_Abschnittsleiter_TXT.Size = New System.Drawing.Size(152, 20)
        Me.UHS_Abschnittsleiter_TXT.TabIndex = 336
        '
        'UHS_Standort_TXT
        '
        Me.UHS_Standort_TXT.Location = New System.Drawing.Point(128, 49)
        Me.UHS_Standort_TXT.Name = "UHS_Standort_TXT"
        Me.UHS_Standort_TXT.Size = New System.Drawing.Size(152, 20)
        Me.UHS_Standort_TXT.TabIndex = 335
        '
        'UHS_Name_TXT
        '
        Me.UHS_Name_TXT.Location = New System.Drawing.Point(128, 23)
        Me.UHS_Name_TXT.Name = "UHS_Name_TXT"
        Me.UHS_Name_TXT.Size = New System.Drawing.Size(152, 20)
        Me.UHS_Name_TXT.TabIndex = 332
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 13)
        Me.Label11.TabIndex = 334
        Me.Label11.Text = "Abschnittsleiter"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 333
        Me.Label10.Text = "Standort"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 13)
        Me.Label9.TabIndex = 332
        Me.Label9.Text = "UHS Name / Rufname"
        '
        'speichern_BTN
        '
        Me.speichern_BTN.BackColor = System.Drawing.Color.Red
        Me.speichern_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.speichern_BTN.Image = CType(resources.GetObject("speichern_BTN.Image"), System.Drawing.Image)
        Me.speichern_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.speichern_BTN.Location = New System.Drawing.Point(552, 383)
        Me.speichern_BTN.Name = "speichern_BTN"
        Me.speichern_BTN.Size = New System.Drawing.Size(81, 23)
        Me.speichern_BTN.TabIndex = 353
        Me.speichern_BTN.TabStop = False
        Me.speichern_BTN.Text = "Speichern"
        Me.speichern_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.speichern_BTN.UseVisualStyleBackColor = False
        '
        'Wecker_BTN
        '
        Me.Wecker_BTN.BackColor = System.Drawing.Color.DodgerBlue
        Me.Wecker_BTN.Location = New System.Drawing.Point(552, 174)
        Me.Wecker_BTN.Name = "Wecker_BTN"
        Me.Wecker_BTN.Size = New System.Drawing.Size(81, 40)
        Me.Wecker_BTN.TabIndex = 363
        Me.Wecker_BTN.TabStop = False
        Me.Wecker_BTN.Text = "Wecker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eintragen"
        Me.Wecker_BTN.UseVisualStyleBackColor = False
        '
        'Löschen_BTN
        '
        Me.Löschen_BTN.Enabled = False
        Me.Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Löschen_BTN.Image = CType(resources.GetObject("Löschen_BTN.Image"), System.Drawing.Image)
        Me.Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Löschen_BTN.Location = New System.Drawing.Point(552, 354)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(81, 23)
        Me.Löschen_BTN.TabIndex = 361
        Me.Löschen_BTN.TabStop = False
        Me.Löschen_BTN.Text = "Löschen"
        Me.Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Löschen_BTN.UseVisualStyleBackColor = True
        '
        'UHS_EVT
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(634, 407)
        Me.Controls.Add(Me.Löschen_BTN)
        Me.Controls.Add(Me.Wecker_BTN)
        Me.Controls.Add(Me.speichern_BTN)
        Me.Controls.Add(Me.EVT_GB)
        Me.Controls.Add(Me.UHS_GB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UHS_EVT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bearbeitung"
        Me.EVT_GB.ResumeLayout(False)
        Me.EVT_GB.PerformLayout()
        CType(Me.EVT_Team_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UHS_GB.ResumeLayout(False)
        Me.UHS_GB.PerformLayout()
        CType(Me.UHS_Team_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EVT_GB As System.Windows.Forms.GroupBox
    Friend WithEvents Teamname_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Anfang As System.Windows.Forms.Label
    Friend WithEvents Ende As System.Windows.Forms.Label
    Friend WithEvents Anfang_MB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Ende_MB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents speichern_BTN As System.Windows.Forms.Button
    Friend WithEvents UHS_GB As System.Windows.Forms.GroupBox
    Friend WithEvents UHS_Abschnittsleiter_TXT As System.Windows.Forms.TextBox
    Friend WithEvents UHS_Standort_TXT As System.Windows.Forms.TextBox
    Friend WithEvents UHS_Name_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents UHS_Art_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Abschnitt_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents UHS_Anfang_LBL As System.Windows.Forms.Label
    Friend WithEvents UHS_Ende_LBL As System.Windows.Forms.Label
    Friend WithEvents UHS_Anfang_MB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents UHS_Ende_MB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EVT_Team_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents UHS_Team_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents UHS_Max_Pat_TXT As System.Windows.Forms.TextBox
    Friend WithEvents EVT_Abschnittsleiter_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UHS_Kommunikation_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents EVT_Kommunikation_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Wecker_BTN As System.Windows.Forms.Button
    Friend WithEvents EVT_Löschen_BTN As System.Windows.Forms.Button
    Friend WithEvents EVT_speichern_BTN As System.Windows.Forms.Button
    Friend WithEvents UHS_Löschen_BTN As System.Windows.Forms.Button
    Friend WithEvents UHS_speichern_BTN As System.Windows.Forms.Button
    Friend WithEvents EVT_Name_CB As System.Windows.Forms.ComboBox
    Friend WithEvents UHS_Name_CB As System.Windows.Forms.ComboBox
    Friend WithEvents EVT_Qualifikation_CB As System.Windows.Forms.ComboBox
    Friend WithEvents UHS_Qualifikation_CB As System.Windows.Forms.ComboBox
    Friend WithEvents UHS_Team_COL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UHS_Qualifikation_COL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EVT_Team_COL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EVT_Qualifikation_COL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Löschen_BTN As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents EVT_Höchste_Qualifikation_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UHS_Höchste_Qualifikation_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Alarmadressen_LV As ListView
    Friend WithEvents Alarmadresse As ColumnHeader
    Friend WithEvents HinweisLBL As Label
    Friend WithEvents AlarmadresseID As ColumnHeader
    Friend WithEvents Alarmweg As ColumnHeader
End Class
