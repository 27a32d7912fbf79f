<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Telefon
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
        Me.components = New System.ComponentModel.Container()
        Me.ckb_Anrufinfo = New System.Windows.Forms.CheckBox()
        Me.lbl_Anruferinfo = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.btn_annehmen = New System.Windows.Forms.Button()
        Me.btn_Trennen = New System.Windows.Forms.Button()
        Me.btn_Verbinden = New System.Windows.Forms.Button()
        Me.txt_rufnummer = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_löschen = New System.Windows.Forms.Button()
        Me.btn_zeichenLöschen = New System.Windows.Forms.Button()
        Me.btn_raute = New System.Windows.Forms.Button()
        Me.btn_0 = New System.Windows.Forms.Button()
        Me.btn_stern = New System.Windows.Forms.Button()
        Me.btn_9 = New System.Windows.Forms.Button()
        Me.btn_8 = New System.Windows.Forms.Button()
        Me.btn_7 = New System.Windows.Forms.Button()
        Me.btn_6 = New System.Windows.Forms.Button()
        Me.btn_5 = New System.Windows.Forms.Button()
        Me.btn_4 = New System.Windows.Forms.Button()
        Me.btn_2 = New System.Windows.Forms.Button()
        Me.btn_3 = New System.Windows.Forms.Button()
        Me.btn_1 = New System.Windows.Forms.Button()
        Me.Anrufszeit = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_LBL = New System.Windows.Forms.Label()
        Me.Filter_GB = New System.Windows.Forms.GroupBox()
        Me.Filter_Gruppe_CB = New System.Windows.Forms.ComboBox()
        Me.GruppenSuche_LBL = New System.Windows.Forms.Label()
        Me.Filter_Objekte_LBL = New System.Windows.Forms.Label()
        Me.Filter_Objekte_CB = New System.Windows.Forms.CheckBox()
        Me.Filter_Name_CB = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Nummern_LV = New System.Windows.Forms.ListView()
        Me.Organisation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Name_col = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Objekt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Ort = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Ansicht_PNL = New System.Windows.Forms.Panel()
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
        Me.Filter_GB.SuspendLayout()
        Me.Ansicht_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'ckb_Anrufinfo
        '
        Me.ckb_Anrufinfo.AutoSize = True
        Me.ckb_Anrufinfo.Checked = True
        Me.ckb_Anrufinfo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckb_Anrufinfo.Location = New System.Drawing.Point(530, 271)
        Me.ckb_Anrufinfo.Name = "ckb_Anrufinfo"
        Me.ckb_Anrufinfo.Size = New System.Drawing.Size(207, 17)
        Me.ckb_Anrufinfo.TabIndex = 478
        Me.ckb_Anrufinfo.Text = "Bei eingehenden Anrufen Informieren?"
        Me.ckb_Anrufinfo.UseVisualStyleBackColor = True
        '
        'lbl_Anruferinfo
        '
        Me.lbl_Anruferinfo.AutoSize = True
        Me.lbl_Anruferinfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Anruferinfo.Location = New System.Drawing.Point(451, 0)
        Me.lbl_Anruferinfo.Name = "lbl_Anruferinfo"
        Me.lbl_Anruferinfo.Size = New System.Drawing.Size(83, 25)
        Me.lbl_Anruferinfo.TabIndex = 479
        Me.lbl_Anruferinfo.Text = "Label2"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(456, 380)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(460, 108)
        Me.ListBox1.TabIndex = 477
        '
        'btn_annehmen
        '
        Me.btn_annehmen.Image = My.Resources.Resources.Sprechtaste
        Me.btn_annehmen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_annehmen.Location = New System.Drawing.Point(635, 298)
        Me.btn_annehmen.Name = "btn_annehmen"
        Me.btn_annehmen.Size = New System.Drawing.Size(111, 76)
        Me.btn_annehmen.TabIndex = 476
        Me.btn_annehmen.Text = "Annehmen"
        Me.btn_annehmen.UseVisualStyleBackColor = True
        '
        'btn_Trennen
        '
        Me.btn_Trennen.Image = My.Resources.Resources.Hören
        Me.btn_Trennen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Trennen.Location = New System.Drawing.Point(456, 339)
        Me.btn_Trennen.Name = "btn_Trennen"
        Me.btn_Trennen.Size = New System.Drawing.Size(145, 35)
        Me.btn_Trennen.TabIndex = 475
        Me.btn_Trennen.Text = "Anruf Beenden"
        Me.btn_Trennen.UseVisualStyleBackColor = True
        '
        'btn_Verbinden
        '
        Me.btn_Verbinden.Image = My.Resources.Resources.Sprechtaste
        Me.btn_Verbinden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Verbinden.Location = New System.Drawing.Point(456, 297)
        Me.btn_Verbinden.Name = "btn_Verbinden"
        Me.btn_Verbinden.Size = New System.Drawing.Size(145, 35)
        Me.btn_Verbinden.TabIndex = 474
        Me.btn_Verbinden.Text = "Anrufen"
        Me.btn_Verbinden.UseVisualStyleBackColor = True
        '
        'txt_rufnummer
        '
        Me.txt_rufnummer.Location = New System.Drawing.Point(586, 242)
        Me.txt_rufnummer.Name = "txt_rufnummer"
        Me.txt_rufnummer.Size = New System.Drawing.Size(151, 20)
        Me.txt_rufnummer.TabIndex = 473
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(512, 242)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 472
        Me.Label1.Text = "Rufnummer:"
        '
        'btn_löschen
        '
        Me.btn_löschen.Location = New System.Drawing.Point(661, 196)
        Me.btn_löschen.Name = "btn_löschen"
        Me.btn_löschen.Size = New System.Drawing.Size(76, 35)
        Me.btn_löschen.TabIndex = 471
        Me.btn_löschen.Text = "Clear"
        Me.btn_löschen.UseVisualStyleBackColor = True
        '
        'btn_zeichenLöschen
        '
        Me.btn_zeichenLöschen.Location = New System.Drawing.Point(619, 196)
        Me.btn_zeichenLöschen.Name = "btn_zeichenLöschen"
        Me.btn_zeichenLöschen.Size = New System.Drawing.Size(35, 35)
        Me.btn_zeichenLöschen.TabIndex = 470
        Me.btn_zeichenLöschen.Text = "<--"
        Me.btn_zeichenLöschen.UseVisualStyleBackColor = True
        '
        'btn_raute
        '
        Me.btn_raute.Location = New System.Drawing.Point(701, 155)
        Me.btn_raute.Name = "btn_raute"
        Me.btn_raute.Size = New System.Drawing.Size(35, 35)
        Me.btn_raute.TabIndex = 469
        Me.btn_raute.Text = "#"
        Me.btn_raute.UseVisualStyleBackColor = True
        '
        'btn_0
        '
        Me.btn_0.Location = New System.Drawing.Point(661, 155)
        Me.btn_0.Name = "btn_0"
        Me.btn_0.Size = New System.Drawing.Size(35, 35)
        Me.btn_0.TabIndex = 468
        Me.btn_0.Text = "0"
        Me.btn_0.UseVisualStyleBackColor = True
        '
        'btn_stern
        '
        Me.btn_stern.Location = New System.Drawing.Point(619, 155)
        Me.btn_stern.Name = "btn_stern"
        Me.btn_stern.Size = New System.Drawing.Size(35, 35)
        Me.btn_stern.TabIndex = 467
        Me.btn_stern.Text = "*"
        Me.btn_stern.UseVisualStyleBackColor = True
        '
        'btn_9
        '
        Me.btn_9.Location = New System.Drawing.Point(701, 114)
        Me.btn_9.Name = "btn_9"
        Me.btn_9.Size = New System.Drawing.Size(35, 35)
        Me.btn_9.TabIndex = 466
        Me.btn_9.Text = "9"
        Me.btn_9.UseVisualStyleBackColor = True
        '
        'btn_8
        '
        Me.btn_8.Location = New System.Drawing.Point(661, 114)
        Me.btn_8.Name = "btn_8"
        Me.btn_8.Size = New System.Drawing.Size(35, 35)
        Me.btn_8.TabIndex = 465
        Me.btn_8.Text = "8"
        Me.btn_8.UseVisualStyleBackColor = True
        '
        'btn_7
        '
        Me.btn_7.Location = New System.Drawing.Point(619, 114)
        Me.btn_7.Name = "btn_7"
        Me.btn_7.Size = New System.Drawing.Size(35, 35)
        Me.btn_7.TabIndex = 464
        Me.btn_7.Text = "7"
        Me.btn_7.UseVisualStyleBackColor = True
        '
        'btn_6
        '
        Me.btn_6.Location = New System.Drawing.Point(701, 73)
        Me.btn_6.Name = "btn_6"
        Me.btn_6.Size = New System.Drawing.Size(35, 35)
        Me.btn_6.TabIndex = 463
        Me.btn_6.Text = "6"
        Me.btn_6.UseVisualStyleBackColor = True
        '
        'btn_5
        '
        Me.btn_5.Location = New System.Drawing.Point(661, 73)
        Me.btn_5.Name = "btn_5"
        Me.btn_5.Size = New System.Drawing.Size(35, 35)
        Me.btn_5.TabIndex = 462
        Me.btn_5.Text = "5"
        Me.btn_5.UseVisualStyleBackColor = True
        '
        'btn_4
        '
        Me.btn_4.Location = New System.Drawing.Point(619, 73)
        Me.btn_4.Name = "btn_4"
        Me.btn_4.Size = New System.Drawing.Size(35, 35)
        Me.btn_4.TabIndex = 461
        Me.btn_4.Text = "4"
        Me.btn_4.UseVisualStyleBackColor = True
        '
        'btn_2
        '
        Me.btn_2.Location = New System.Drawing.Point(661, 32)
        Me.btn_2.Name = "btn_2"
        Me.btn_2.Size = New System.Drawing.Size(35, 35)
        Me.btn_2.TabIndex = 459
        Me.btn_2.Text = "2"
        Me.btn_2.UseVisualStyleBackColor = True
        '
        'btn_3
        '
        Me.btn_3.Location = New System.Drawing.Point(701, 32)
        Me.btn_3.Name = "btn_3"
        Me.btn_3.Size = New System.Drawing.Size(35, 35)
        Me.btn_3.TabIndex = 460
        Me.btn_3.Text = "3"
        Me.btn_3.UseVisualStyleBackColor = True
        '
        'btn_1
        '
        Me.btn_1.Location = New System.Drawing.Point(619, 32)
        Me.btn_1.Name = "btn_1"
        Me.btn_1.Size = New System.Drawing.Size(35, 35)
        Me.btn_1.TabIndex = 458
        Me.btn_1.Text = "1"
        Me.btn_1.UseVisualStyleBackColor = True
        '
        'Anrufszeit
        '
        Me.Anrufszeit.Interval = 1000
        '
        'Timer_LBL
        '
        Me.Timer_LBL.BackColor = System.Drawing.SystemColors.Control
        Me.Timer_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Timer_LBL.ForeColor = System.Drawing.Color.Black
        Me.Timer_LBL.Location = New System.Drawing.Point(521, 205)
        Me.Timer_LBL.Name = "Timer_LBL"
        Me.Timer_LBL.Size = New System.Drawing.Size(98, 23)
        Me.Timer_LBL.TabIndex = 457
        Me.Timer_LBL.Text = "00:00:00"
        '
        'Filter_GB
        '
        Me.Filter_GB.Controls.Add(Me.Filter_Gruppe_CB)
        Me.Filter_GB.Controls.Add(Me.GruppenSuche_LBL)
        Me.Filter_GB.Controls.Add(Me.Filter_Objekte_LBL)
        Me.Filter_GB.Controls.Add(Me.Filter_Objekte_CB)
        Me.Filter_GB.Controls.Add(Me.Filter_Name_CB)
        Me.Filter_GB.Controls.Add(Me.Label55)
        Me.Filter_GB.Location = New System.Drawing.Point(58, 479)
        Me.Filter_GB.Name = "Filter_GB"
        Me.Filter_GB.Size = New System.Drawing.Size(242, 110)
        Me.Filter_GB.TabIndex = 482
        Me.Filter_GB.TabStop = False
        Me.Filter_GB.Text = "Telefonbuch Filter"
        '
        'Filter_Gruppe_CB
        '
        Me.Filter_Gruppe_CB.AllowDrop = True
        Me.Filter_Gruppe_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Filter_Gruppe_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Filter_Gruppe_CB.FormattingEnabled = True
        Me.Filter_Gruppe_CB.Location = New System.Drawing.Point(62, 42)
        Me.Filter_Gruppe_CB.Name = "Filter_Gruppe_CB"
        Me.Filter_Gruppe_CB.Size = New System.Drawing.Size(174, 21)
        Me.Filter_Gruppe_CB.Sorted = True
        Me.Filter_Gruppe_CB.TabIndex = 183
        Me.Filter_Gruppe_CB.TabStop = False
        '
        'GruppenSuche_LBL
        '
        Me.GruppenSuche_LBL.AutoSize = True
        Me.GruppenSuche_LBL.Location = New System.Drawing.Point(8, 47)
        Me.GruppenSuche_LBL.Name = "GruppenSuche_LBL"
        Me.GruppenSuche_LBL.Size = New System.Drawing.Size(45, 13)
        Me.GruppenSuche_LBL.TabIndex = 182
        Me.GruppenSuche_LBL.Text = "Gruppe:"
        '
        'Filter_Objekte_LBL
        '
        Me.Filter_Objekte_LBL.AutoSize = True
        Me.Filter_Objekte_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Filter_Objekte_LBL.Location = New System.Drawing.Point(8, 71)
        Me.Filter_Objekte_LBL.Name = "Filter_Objekte_LBL"
        Me.Filter_Objekte_LBL.Size = New System.Drawing.Size(93, 13)
        Me.Filter_Objekte_LBL.TabIndex = 176
        Me.Filter_Objekte_LBL.Text = "Objekte anzeigen:"
        '
        'Filter_Objekte_CB
        '
        Me.Filter_Objekte_CB.AutoSize = True
        Me.Filter_Objekte_CB.Location = New System.Drawing.Point(107, 71)
        Me.Filter_Objekte_CB.Name = "Filter_Objekte_CB"
        Me.Filter_Objekte_CB.Size = New System.Drawing.Size(15, 14)
        Me.Filter_Objekte_CB.TabIndex = 175
        Me.Filter_Objekte_CB.TabStop = False
        Me.Filter_Objekte_CB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Filter_Objekte_CB.UseVisualStyleBackColor = True
        '
        'Filter_Name_CB
        '
        Me.Filter_Name_CB.AllowDrop = True
        Me.Filter_Name_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Filter_Name_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Filter_Name_CB.FormattingEnabled = True
        Me.Filter_Name_CB.Location = New System.Drawing.Point(62, 17)
        Me.Filter_Name_CB.Name = "Filter_Name_CB"
        Me.Filter_Name_CB.Size = New System.Drawing.Size(174, 21)
        Me.Filter_Name_CB.Sorted = True
        Me.Filter_Name_CB.TabIndex = 181
        Me.Filter_Name_CB.TabStop = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 20)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(38, 13)
        Me.Label55.TabIndex = 181
        Me.Label55.Text = "Name:"
        '
        'Nummern_LV
        '
        Me.Nummern_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Organisation, Me.Name_col, Me.ID, Me.Objekt, Me.Ort})
        Me.Nummern_LV.FullRowSelect = True
        Me.Nummern_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.Nummern_LV.HideSelection = False
        Me.Nummern_LV.Location = New System.Drawing.Point(0, 0)
        Me.Nummern_LV.MultiSelect = False
        Me.Nummern_LV.Name = "Nummern_LV"
        Me.Nummern_LV.Size = New System.Drawing.Size(445, 149)
        Me.Nummern_LV.TabIndex = 480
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
        Me.Name_col.Width = 280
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
        Me.Ort.Width = 72
        '
        'Ansicht_PNL
        '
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
        Me.Ansicht_PNL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Ansicht_PNL.Location = New System.Drawing.Point(0, 155)
        Me.Ansicht_PNL.Name = "Ansicht_PNL"
        Me.Ansicht_PNL.Size = New System.Drawing.Size(441, 318)
        Me.Ansicht_PNL.TabIndex = 481
        '
        'E_Mail_LBL
        '
        Me.E_Mail_LBL.AutoSize = True
        Me.E_Mail_LBL.Location = New System.Drawing.Point(146, 204)
        Me.E_Mail_LBL.Name = "E_Mail_LBL"
        Me.E_Mail_LBL.Size = New System.Drawing.Size(10, 13)
        Me.E_Mail_LBL.TabIndex = 170
        Me.E_Mail_LBL.TabStop = True
        Me.E_Mail_LBL.Text = "-"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(17, 204)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 13)
        Me.Label17.TabIndex = 169
        Me.Label17.Text = "E-Mail"
        '
        'Bemerkung_LBL
        '
        Me.Bemerkung_LBL.AutoSize = True
        Me.Bemerkung_LBL.Location = New System.Drawing.Point(145, 225)
        Me.Bemerkung_LBL.Name = "Bemerkung_LBL"
        Me.Bemerkung_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Bemerkung_LBL.TabIndex = 168
        Me.Bemerkung_LBL.Text = "-"
        '
        'Fax_LBL
        '
        Me.Fax_LBL.AutoSize = True
        Me.Fax_LBL.Location = New System.Drawing.Point(146, 180)
        Me.Fax_LBL.Name = "Fax_LBL"
        Me.Fax_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Fax_LBL.TabIndex = 167
        Me.Fax_LBL.Text = "-"
        '
        'Handy_LBL
        '
        Me.Handy_LBL.AutoSize = True
        Me.Handy_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Handy_LBL.Location = New System.Drawing.Point(146, 156)
        Me.Handy_LBL.Name = "Handy_LBL"
        Me.Handy_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Handy_LBL.TabIndex = 166
        Me.Handy_LBL.Text = "-"
        '
        'Nummer2_LBL
        '
        Me.Nummer2_LBL.AutoSize = True
        Me.Nummer2_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Nummer2_LBL.Location = New System.Drawing.Point(146, 117)
        Me.Nummer2_LBL.Name = "Nummer2_LBL"
        Me.Nummer2_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Nummer2_LBL.TabIndex = 165
        Me.Nummer2_LBL.Text = "-"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Telefonnummer 2"
        '
        'Nummer1_LBL
        '
        Me.Nummer1_LBL.AutoSize = True
        Me.Nummer1_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Nummer1_LBL.Location = New System.Drawing.Point(146, 83)
        Me.Nummer1_LBL.Name = "Nummer1_LBL"
        Me.Nummer1_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Nummer1_LBL.TabIndex = 164
        Me.Nummer1_LBL.Text = "-"
        '
        'Name_LBL
        '
        Me.Name_LBL.AutoSize = True
        Me.Name_LBL.Location = New System.Drawing.Point(146, 52)
        Me.Name_LBL.Name = "Name_LBL"
        Me.Name_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Name_LBL.TabIndex = 163
        Me.Name_LBL.Text = "-"
        '
        'Gruppe_LBL
        '
        Me.Gruppe_LBL.AutoSize = True
        Me.Gruppe_LBL.Location = New System.Drawing.Point(146, 20)
        Me.Gruppe_LBL.Name = "Gruppe_LBL"
        Me.Gruppe_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Gruppe_LBL.TabIndex = 162
        Me.Gruppe_LBL.Text = "-"
        '
        'PLZ_LBL
        '
        Me.PLZ_LBL.AutoSize = True
        Me.PLZ_LBL.Location = New System.Drawing.Point(145, 300)
        Me.PLZ_LBL.Name = "PLZ_LBL"
        Me.PLZ_LBL.Size = New System.Drawing.Size(10, 13)
        Me.PLZ_LBL.TabIndex = 161
        Me.PLZ_LBL.Text = "-"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(17, 299)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(27, 13)
        Me.Label50.TabIndex = 160
        Me.Label50.Text = "PLZ"
        '
        'Ort_LBL
        '
        Me.Ort_LBL.AutoSize = True
        Me.Ort_LBL.Location = New System.Drawing.Point(145, 280)
        Me.Ort_LBL.Name = "Ort_LBL"
        Me.Ort_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Ort_LBL.TabIndex = 159
        Me.Ort_LBL.Text = "-"
        '
        'Straße_LBL
        '
        Me.Straße_LBL.AutoSize = True
        Me.Straße_LBL.Location = New System.Drawing.Point(145, 253)
        Me.Straße_LBL.Name = "Straße_LBL"
        Me.Straße_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Straße_LBL.TabIndex = 158
        Me.Straße_LBL.Text = "-"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(17, 279)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 13)
        Me.Label15.TabIndex = 157
        Me.Label15.Text = "Ort"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(17, 253)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 156
        Me.Label16.Text = "Straße"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 180)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Fax"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 225)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Bemerkung"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 149)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Handy"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Telefonnummer 1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Name"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Gruppe"
        '
        'Telefon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Filter_GB)
        Me.Controls.Add(Me.Nummern_LV)
        Me.Controls.Add(Me.Ansicht_PNL)
        Me.Controls.Add(Me.ckb_Anrufinfo)
        Me.Controls.Add(Me.lbl_Anruferinfo)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.btn_annehmen)
        Me.Controls.Add(Me.btn_Trennen)
        Me.Controls.Add(Me.btn_Verbinden)
        Me.Controls.Add(Me.txt_rufnummer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_löschen)
        Me.Controls.Add(Me.btn_zeichenLöschen)
        Me.Controls.Add(Me.btn_raute)
        Me.Controls.Add(Me.btn_0)
        Me.Controls.Add(Me.btn_stern)
        Me.Controls.Add(Me.btn_9)
        Me.Controls.Add(Me.btn_8)
        Me.Controls.Add(Me.btn_7)
        Me.Controls.Add(Me.btn_6)
        Me.Controls.Add(Me.btn_5)
        Me.Controls.Add(Me.btn_4)
        Me.Controls.Add(Me.btn_2)
        Me.Controls.Add(Me.btn_3)
        Me.Controls.Add(Me.btn_1)
        Me.Controls.Add(Me.Timer_LBL)
        Me.Name = "Telefon"
        Me.Size = New System.Drawing.Size(980, 692)
        Me.Filter_GB.ResumeLayout(False)
        Me.Filter_GB.PerformLayout()
        Me.Ansicht_PNL.ResumeLayout(False)
        Me.Ansicht_PNL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ckb_Anrufinfo As CheckBox
    Friend WithEvents lbl_Anruferinfo As Label
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents btn_annehmen As Button
    Friend WithEvents btn_Trennen As Button
    Friend WithEvents btn_Verbinden As Button
    Friend WithEvents txt_rufnummer As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_löschen As Button
    Friend WithEvents btn_zeichenLöschen As Button
    Friend WithEvents btn_raute As Button
    Friend WithEvents btn_0 As Button
    Friend WithEvents btn_stern As Button
    Friend WithEvents btn_9 As Button
    Friend WithEvents btn_8 As Button
    Friend WithEvents btn_7 As Button
    Friend WithEvents btn_6 As Button
    Friend WithEvents btn_5 As Button
    Friend WithEvents btn_4 As Button
    Friend WithEvents btn_2 As Button
    Friend WithEvents btn_3 As Button
    Friend WithEvents btn_1 As Button
    Friend WithEvents Anrufszeit As Timer
    Friend WithEvents Timer_LBL As Label
    Friend WithEvents Filter_GB As GroupBox
    Friend WithEvents Filter_Gruppe_CB As ComboBox
    Friend WithEvents GruppenSuche_LBL As Label
    Friend WithEvents Filter_Objekte_LBL As Label
    Friend WithEvents Filter_Objekte_CB As CheckBox
    Friend WithEvents Filter_Name_CB As ComboBox
    Friend WithEvents Label55 As Label
    Friend WithEvents Nummern_LV As ListView
    Friend WithEvents Organisation As ColumnHeader
    Friend WithEvents Name_col As ColumnHeader
    Friend WithEvents ID As ColumnHeader
    Friend WithEvents Objekt As ColumnHeader
    Friend WithEvents Ort As ColumnHeader
    Friend WithEvents Ansicht_PNL As Panel
    Friend WithEvents E_Mail_LBL As LinkLabel
    Friend WithEvents Label17 As Label
    Friend WithEvents Bemerkung_LBL As Label
    Friend WithEvents Fax_LBL As Label
    Friend WithEvents Handy_LBL As Label
    Friend WithEvents Nummer2_LBL As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Nummer1_LBL As Label
    Friend WithEvents Name_LBL As Label
    Friend WithEvents Gruppe_LBL As Label
    Friend WithEvents PLZ_LBL As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Ort_LBL As Label
    Friend WithEvents Straße_LBL As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
End Class
