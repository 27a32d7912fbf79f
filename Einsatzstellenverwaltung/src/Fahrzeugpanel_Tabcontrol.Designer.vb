<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fahrzeugpanel_Tabcontrol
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Fahrzeugpanel_Tabcontrol))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.normale_Ansicht_PNL = New System.Windows.Forms.Panel()
        Me.neue_dynamische_Seite_BTN = New System.Windows.Forms.Button()
        Me.Filter_als_Favorit_CB = New System.Windows.Forms.CheckBox()
        Me.übernehmen_normal_BTN = New System.Windows.Forms.Button()
        Me.weiterer_FIlter_CB = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Typ1_CB = New System.Windows.Forms.ComboBox()
        Me.Bezeichnung1_CB = New System.Windows.Forms.ComboBox()
        Me.Erweiterte_Ansicht_PNL = New System.Windows.Forms.Panel()
        Me.übernehmen_erweitert_BTN = New System.Windows.Forms.Button()
        Me.Bezeichnung2_CB = New System.Windows.Forms.ComboBox()
        Me.Typ2_CB = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BTN_Neu = New System.Windows.Forms.CheckBox()
        Me.oberes_PNL = New System.Windows.Forms.Panel()
        Me.Favoriten_CB = New System.Windows.Forms.CheckBox()
        Me.BTN_Schließen = New System.Windows.Forms.Button()
        Me.Favoriten_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Typ_COL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bedingung_COL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bearbeiten_PNL = New System.Windows.Forms.Panel()
        Me.umbennen_BTN = New System.Windows.Forms.Button()
        Me.bearbeiten_CB = New System.Windows.Forms.CheckBox()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.normale_Ansicht_PNL.SuspendLayout()
        Me.Erweiterte_Ansicht_PNL.SuspendLayout()
        Me.oberes_PNL.SuspendLayout()
        CType(Me.Favoriten_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bearbeiten_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.AllowDrop = True
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 94)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(995, 474)
        Me.TabControl1.TabIndex = 0
        '
        'normale_Ansicht_PNL
        '
        Me.normale_Ansicht_PNL.Controls.Add(Me.neue_dynamische_Seite_BTN)
        Me.normale_Ansicht_PNL.Controls.Add(Me.Filter_als_Favorit_CB)
        Me.normale_Ansicht_PNL.Controls.Add(Me.übernehmen_normal_BTN)
        Me.normale_Ansicht_PNL.Controls.Add(Me.weiterer_FIlter_CB)
        Me.normale_Ansicht_PNL.Controls.Add(Me.Label1)
        Me.normale_Ansicht_PNL.Controls.Add(Me.Label2)
        Me.normale_Ansicht_PNL.Controls.Add(Me.Typ1_CB)
        Me.normale_Ansicht_PNL.Controls.Add(Me.Bezeichnung1_CB)
        Me.normale_Ansicht_PNL.Dock = System.Windows.Forms.DockStyle.Top
        Me.normale_Ansicht_PNL.Location = New System.Drawing.Point(0, 26)
        Me.normale_Ansicht_PNL.Name = "normale_Ansicht_PNL"
        Me.normale_Ansicht_PNL.Size = New System.Drawing.Size(995, 34)
        Me.normale_Ansicht_PNL.TabIndex = 8
        Me.normale_Ansicht_PNL.Visible = False
        '
        'neue_dynamische_Seite_BTN
        '
        Me.neue_dynamische_Seite_BTN.Location = New System.Drawing.Point(3, 6)
        Me.neue_dynamische_Seite_BTN.Name = "neue_dynamische_Seite_BTN"
        Me.neue_dynamische_Seite_BTN.Size = New System.Drawing.Size(135, 23)
        Me.neue_dynamische_Seite_BTN.TabIndex = 132
        Me.neue_dynamische_Seite_BTN.Text = "Neue dynamische Seite"
        Me.neue_dynamische_Seite_BTN.UseVisualStyleBackColor = True
        Me.neue_dynamische_Seite_BTN.Visible = False
        '
        'Filter_als_Favorit_CB
        '
        Me.Filter_als_Favorit_CB.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Filter_als_Favorit_CB.AutoSize = True
        Me.Filter_als_Favorit_CB.Location = New System.Drawing.Point(787, 7)
        Me.Filter_als_Favorit_CB.Name = "Filter_als_Favorit_CB"
        Me.Filter_als_Favorit_CB.Size = New System.Drawing.Size(97, 17)
        Me.Filter_als_Favorit_CB.TabIndex = 7
        Me.Filter_als_Favorit_CB.Text = "Filter speichern"
        Me.Filter_als_Favorit_CB.UseVisualStyleBackColor = True
        '
        'übernehmen_normal_BTN
        '
        Me.übernehmen_normal_BTN.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.übernehmen_normal_BTN.Location = New System.Drawing.Point(686, 3)
        Me.übernehmen_normal_BTN.Name = "übernehmen_normal_BTN"
        Me.übernehmen_normal_BTN.Size = New System.Drawing.Size(78, 23)
        Me.übernehmen_normal_BTN.TabIndex = 3
        Me.übernehmen_normal_BTN.Text = "übernehmen"
        Me.übernehmen_normal_BTN.UseVisualStyleBackColor = True
        '
        'weiterer_FIlter_CB
        '
        Me.weiterer_FIlter_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.weiterer_FIlter_CB.Appearance = System.Windows.Forms.Appearance.Button
        Me.weiterer_FIlter_CB.AutoSize = True
        Me.weiterer_FIlter_CB.Location = New System.Drawing.Point(901, 3)
        Me.weiterer_FIlter_CB.Name = "weiterer_FIlter_CB"
        Me.weiterer_FIlter_CB.Size = New System.Drawing.Size(91, 23)
        Me.weiterer_FIlter_CB.TabIndex = 7
        Me.weiterer_FIlter_CB.TabStop = False
        Me.weiterer_FIlter_CB.Text = "erweiterter Filter"
        Me.weiterer_FIlter_CB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.weiterer_FIlter_CB.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(232, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Typ"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(369, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Bezeichnung"
        '
        'Typ1_CB
        '
        Me.Typ1_CB.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Typ1_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Typ1_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Typ1_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Typ1_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Typ1_CB.FormattingEnabled = True
        Me.Typ1_CB.Items.AddRange(New Object() {"Bereitschaft", "BOSTyp", "Einsatz", "Organisation", "Stadt", "Typ", "Wehr / OV"})
        Me.Typ1_CB.Location = New System.Drawing.Point(263, 4)
        Me.Typ1_CB.Name = "Typ1_CB"
        Me.Typ1_CB.Size = New System.Drawing.Size(100, 21)
        Me.Typ1_CB.Sorted = True
        Me.Typ1_CB.TabIndex = 1
        '
        'Bezeichnung1_CB
        '
        Me.Bezeichnung1_CB.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Bezeichnung1_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Bezeichnung1_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Bezeichnung1_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Bezeichnung1_CB.Enabled = False
        Me.Bezeichnung1_CB.FormattingEnabled = True
        Me.Bezeichnung1_CB.Location = New System.Drawing.Point(444, 4)
        Me.Bezeichnung1_CB.Name = "Bezeichnung1_CB"
        Me.Bezeichnung1_CB.Size = New System.Drawing.Size(236, 21)
        Me.Bezeichnung1_CB.Sorted = True
        Me.Bezeichnung1_CB.TabIndex = 2
        '
        'Erweiterte_Ansicht_PNL
        '
        Me.Erweiterte_Ansicht_PNL.Controls.Add(Me.übernehmen_erweitert_BTN)
        Me.Erweiterte_Ansicht_PNL.Controls.Add(Me.Bezeichnung2_CB)
        Me.Erweiterte_Ansicht_PNL.Controls.Add(Me.Typ2_CB)
        Me.Erweiterte_Ansicht_PNL.Controls.Add(Me.Label3)
        Me.Erweiterte_Ansicht_PNL.Controls.Add(Me.Label4)
        Me.Erweiterte_Ansicht_PNL.Dock = System.Windows.Forms.DockStyle.Top
        Me.Erweiterte_Ansicht_PNL.Location = New System.Drawing.Point(0, 60)
        Me.Erweiterte_Ansicht_PNL.Name = "Erweiterte_Ansicht_PNL"
        Me.Erweiterte_Ansicht_PNL.Size = New System.Drawing.Size(995, 34)
        Me.Erweiterte_Ansicht_PNL.TabIndex = 4
        Me.Erweiterte_Ansicht_PNL.Visible = False
        '
        'übernehmen_erweitert_BTN
        '
        Me.übernehmen_erweitert_BTN.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.übernehmen_erweitert_BTN.Location = New System.Drawing.Point(686, 4)
        Me.übernehmen_erweitert_BTN.Name = "übernehmen_erweitert_BTN"
        Me.übernehmen_erweitert_BTN.Size = New System.Drawing.Size(78, 23)
        Me.übernehmen_erweitert_BTN.TabIndex = 5
        Me.übernehmen_erweitert_BTN.Text = "übernehmen"
        Me.übernehmen_erweitert_BTN.UseVisualStyleBackColor = True
        '
        'Bezeichnung2_CB
        '
        Me.Bezeichnung2_CB.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Bezeichnung2_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Bezeichnung2_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Bezeichnung2_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Bezeichnung2_CB.Enabled = False
        Me.Bezeichnung2_CB.FormattingEnabled = True
        Me.Bezeichnung2_CB.Location = New System.Drawing.Point(444, 6)
        Me.Bezeichnung2_CB.Name = "Bezeichnung2_CB"
        Me.Bezeichnung2_CB.Size = New System.Drawing.Size(236, 21)
        Me.Bezeichnung2_CB.Sorted = True
        Me.Bezeichnung2_CB.TabIndex = 6
        '
        'Typ2_CB
        '
        Me.Typ2_CB.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Typ2_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Typ2_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Typ2_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Typ2_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Typ2_CB.FormattingEnabled = True
        Me.Typ2_CB.Items.AddRange(New Object() {"Bereitschaft", "BOSTyp", "Einsatz", "Organisation", "Stadt", "Typ", "Wehr / OV"})
        Me.Typ2_CB.Location = New System.Drawing.Point(263, 6)
        Me.Typ2_CB.Name = "Typ2_CB"
        Me.Typ2_CB.Size = New System.Drawing.Size(100, 21)
        Me.Typ2_CB.Sorted = True
        Me.Typ2_CB.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(369, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Bezeichnung"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(232, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Typ"
        '
        'BTN_Neu
        '
        Me.BTN_Neu.Appearance = System.Windows.Forms.Appearance.Button
        Me.BTN_Neu.AutoSize = True
        Me.BTN_Neu.Dock = System.Windows.Forms.DockStyle.Left
        Me.BTN_Neu.Location = New System.Drawing.Point(0, 0)
        Me.BTN_Neu.Name = "BTN_Neu"
        Me.BTN_Neu.Size = New System.Drawing.Size(70, 26)
        Me.BTN_Neu.TabIndex = 3
        Me.BTN_Neu.TabStop = False
        Me.BTN_Neu.Text = "Neue Seite"
        Me.BTN_Neu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BTN_Neu.UseVisualStyleBackColor = True
        '
        'oberes_PNL
        '
        Me.oberes_PNL.Controls.Add(Me.Favoriten_CB)
        Me.oberes_PNL.Controls.Add(Me.BTN_Schließen)
        Me.oberes_PNL.Controls.Add(Me.BTN_Neu)
        Me.oberes_PNL.Dock = System.Windows.Forms.DockStyle.Top
        Me.oberes_PNL.Location = New System.Drawing.Point(0, 0)
        Me.oberes_PNL.Name = "oberes_PNL"
        Me.oberes_PNL.Size = New System.Drawing.Size(995, 26)
        Me.oberes_PNL.TabIndex = 4
        '
        'Favoriten_CB
        '
        Me.Favoriten_CB.Appearance = System.Windows.Forms.Appearance.Button
        Me.Favoriten_CB.AutoSize = True
        Me.Favoriten_CB.Location = New System.Drawing.Point(247, 0)
        Me.Favoriten_CB.Name = "Favoriten_CB"
        Me.Favoriten_CB.Size = New System.Drawing.Size(61, 23)
        Me.Favoriten_CB.TabIndex = 5
        Me.Favoriten_CB.TabStop = False
        Me.Favoriten_CB.Text = "Favoriten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Favoriten_CB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Favoriten_CB.UseVisualStyleBackColor = True
        '
        'BTN_Schließen
        '
        Me.BTN_Schließen.Dock = System.Windows.Forms.DockStyle.Right
        Me.BTN_Schließen.Location = New System.Drawing.Point(879, 0)
        Me.BTN_Schließen.Name = "BTN_Schließen"
        Me.BTN_Schließen.Size = New System.Drawing.Size(116, 26)
        Me.BTN_Schließen.TabIndex = 4
        Me.BTN_Schließen.TabStop = False
        Me.BTN_Schließen.Text = "Ansicht schließen"
        Me.BTN_Schließen.UseVisualStyleBackColor = True
        '
        'Favoriten_DGV
        '
        Me.Favoriten_DGV.AllowUserToAddRows = False
        Me.Favoriten_DGV.AllowUserToDeleteRows = False
        Me.Favoriten_DGV.AllowUserToResizeColumns = False
        Me.Favoriten_DGV.AllowUserToResizeRows = False
        Me.Favoriten_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Favoriten_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Favoriten_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Favoriten_DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Favoriten_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Favoriten_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me._Name, Me.Typ_COL, Me.Bedingung_COL})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Favoriten_DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.Favoriten_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Favoriten_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Favoriten_DGV.Location = New System.Drawing.Point(0, 94)
        Me.Favoriten_DGV.MultiSelect = False
        Me.Favoriten_DGV.Name = "Favoriten_DGV"
        Me.Favoriten_DGV.RowHeadersVisible = False
        Me.Favoriten_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Favoriten_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Favoriten_DGV.Size = New System.Drawing.Size(995, 474)
        Me.Favoriten_DGV.TabIndex = 131
        Me.Favoriten_DGV.TabStop = False
        Me.Favoriten_DGV.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        '_Name
        '
        Me._Name.HeaderText = "Name"
        Me._Name.Name = "_Name"
        Me._Name.ReadOnly = True
        '
        'Typ_COL
        '
        Me.Typ_COL.HeaderText = "Typ"
        Me.Typ_COL.Name = "Typ_COL"
        Me.Typ_COL.ReadOnly = True
        Me.Typ_COL.Visible = False
        '
        'Bedingung_COL
        '
        Me.Bedingung_COL.HeaderText = "Bedingung"
        Me.Bedingung_COL.Name = "Bedingung_COL"
        Me.Bedingung_COL.ReadOnly = True
        Me.Bedingung_COL.Visible = False
        '
        'Bearbeiten_PNL
        '
        Me.Bearbeiten_PNL.Controls.Add(Me.umbennen_BTN)
        Me.Bearbeiten_PNL.Controls.Add(Me.bearbeiten_CB)
        Me.Bearbeiten_PNL.Controls.Add(Me.Löschen_BTN)
        Me.Bearbeiten_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bearbeiten_PNL.Location = New System.Drawing.Point(0, 568)
        Me.Bearbeiten_PNL.Name = "Bearbeiten_PNL"
        Me.Bearbeiten_PNL.Size = New System.Drawing.Size(995, 28)
        Me.Bearbeiten_PNL.TabIndex = 132
        Me.Bearbeiten_PNL.Visible = False
        '
        'umbennen_BTN
        '
        Me.umbennen_BTN.Location = New System.Drawing.Point(352, 3)
        Me.umbennen_BTN.Name = "umbennen_BTN"
        Me.umbennen_BTN.Size = New System.Drawing.Size(86, 23)
        Me.umbennen_BTN.TabIndex = 41
        Me.umbennen_BTN.Text = "umbennen"
        Me.umbennen_BTN.UseVisualStyleBackColor = True
        '
        'bearbeiten_CB
        '
        Me.bearbeiten_CB.Appearance = System.Windows.Forms.Appearance.Button
        Me.bearbeiten_CB.AutoSize = True
        Me.bearbeiten_CB.Location = New System.Drawing.Point(212, 3)
        Me.bearbeiten_CB.Name = "bearbeiten_CB"
        Me.bearbeiten_CB.Size = New System.Drawing.Size(68, 23)
        Me.bearbeiten_CB.TabIndex = 40
        Me.bearbeiten_CB.TabStop = False
        Me.bearbeiten_CB.Text = "Bearbeiten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bearbeiten_CB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bearbeiten_CB.UseVisualStyleBackColor = True
        '
        'Löschen_BTN
        '
        Me.Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Löschen_BTN.Image = CType(resources.GetObject("Löschen_BTN.Image"), System.Drawing.Image)
        Me.Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Löschen_BTN.Location = New System.Drawing.Point(537, 3)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(73, 23)
        Me.Löschen_BTN.TabIndex = 39
        Me.Löschen_BTN.TabStop = False
        Me.Löschen_BTN.Text = "Löschen"
        Me.Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Löschen_BTN.UseVisualStyleBackColor = True
        '
        'Fahrzeugpanel_Tabcontrol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Favoriten_DGV)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Erweiterte_Ansicht_PNL)
        Me.Controls.Add(Me.normale_Ansicht_PNL)
        Me.Controls.Add(Me.oberes_PNL)
        Me.Controls.Add(Me.Bearbeiten_PNL)
        Me.DoubleBuffered = True
        Me.Name = "Fahrzeugpanel_Tabcontrol"
        Me.Size = New System.Drawing.Size(995, 596)
        Me.normale_Ansicht_PNL.ResumeLayout(False)
        Me.normale_Ansicht_PNL.PerformLayout()
        Me.Erweiterte_Ansicht_PNL.ResumeLayout(False)
        Me.Erweiterte_Ansicht_PNL.PerformLayout()
        Me.oberes_PNL.ResumeLayout(False)
        Me.oberes_PNL.PerformLayout()
        CType(Me.Favoriten_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bearbeiten_PNL.ResumeLayout(False)
        Me.Bearbeiten_PNL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents übernehmen_normal_BTN As Button
    Friend WithEvents Bezeichnung1_CB As ComboBox
    Friend WithEvents Typ1_CB As ComboBox
    Friend WithEvents BTN_Neu As CheckBox
    Friend WithEvents oberes_PNL As Panel
    Friend WithEvents BTN_Schließen As Button
    Friend WithEvents Erweiterte_Ansicht_PNL As Panel
    Friend WithEvents Bezeichnung2_CB As ComboBox
    Friend WithEvents Typ2_CB As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents übernehmen_erweitert_BTN As Button
    Friend WithEvents weiterer_FIlter_CB As CheckBox
    Friend WithEvents normale_Ansicht_PNL As Panel
    Friend WithEvents Favoriten_CB As CheckBox
    Friend WithEvents Favoriten_DGV As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents _Name As DataGridViewTextBoxColumn
    Friend WithEvents Typ_COL As DataGridViewTextBoxColumn
    Friend WithEvents Bedingung_COL As DataGridViewTextBoxColumn
    Friend WithEvents Filter_als_Favorit_CB As CheckBox
    Friend WithEvents neue_dynamische_Seite_BTN As Button
    Friend WithEvents Bearbeiten_PNL As Panel
    Friend WithEvents Löschen_BTN As Button
    Friend WithEvents bearbeiten_CB As CheckBox
    Friend WithEvents umbennen_BTN As Button
End Class
