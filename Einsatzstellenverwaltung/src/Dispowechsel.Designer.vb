<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dispowechsel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dispowechsel))
        Me.Nametxt = New System.Windows.Forms.TextBox()
        Me.Dispoverwaltung_PN = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Filter_CB = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Funktion_LBL = New System.Windows.Forms.Label()
        Me.Funktion_CB = New System.Windows.Forms.ComboBox()
        Me.Auswählen_BTN = New System.Windows.Forms.Button()
        Me.Passwort_löschen_CB = New System.Windows.Forms.CheckBox()
        Me.Passwort_LBL = New System.Windows.Forms.Label()
        Me.Funktiontxt = New System.Windows.Forms.ComboBox()
        Me.FunktionLBL = New System.Windows.Forms.Label()
        Me.KürzelLBL = New System.Windows.Forms.Label()
        Me.NameLBL = New System.Windows.Forms.Label()
        Me.variabel = New System.Windows.Forms.Button()
        Me.Abbrechen = New System.Windows.Forms.Button()
        Me.Kürzeltxt = New System.Windows.Forms.TextBox()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DispoMenü = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleEinträgeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DispoMenüStrip = New System.Windows.Forms.MenuStrip()
        Me.DispoTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Disponenten_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Passwort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dispoverwaltung_PNL = New System.Windows.Forms.Panel()
        Me.Dispoverwaltung_PN.SuspendLayout()
        Me.DispoMenüStrip.SuspendLayout()
        CType(Me.Disponenten_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Dispoverwaltung_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'Nametxt
        '
        Me.Nametxt.Location = New System.Drawing.Point(23, 23)
        Me.Nametxt.Name = "Nametxt"
        Me.Nametxt.Size = New System.Drawing.Size(156, 20)
        Me.Nametxt.TabIndex = 2
        Me.DispoTooltip.SetToolTip(Me.Nametxt, "Name des Disponenten")
        '
        'Dispoverwaltung_PN
        '
        Me.Dispoverwaltung_PN.Controls.Add(Me.Label2)
        Me.Dispoverwaltung_PN.Controls.Add(Me.Filter_CB)
        Me.Dispoverwaltung_PN.Controls.Add(Me.Label1)
        Me.Dispoverwaltung_PN.Controls.Add(Me.Funktion_LBL)
        Me.Dispoverwaltung_PN.Controls.Add(Me.Funktion_CB)
        Me.Dispoverwaltung_PN.Controls.Add(Me.Auswählen_BTN)
        Me.Dispoverwaltung_PN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Dispoverwaltung_PN.Location = New System.Drawing.Point(0, 345)
        Me.Dispoverwaltung_PN.Name = "Dispoverwaltung_PN"
        Me.Dispoverwaltung_PN.Size = New System.Drawing.Size(458, 94)
        Me.Dispoverwaltung_PN.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(94, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Suche"
        '
        'Filter_CB
        '
        Me.Filter_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Filter_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Filter_CB.FormattingEnabled = True
        Me.Filter_CB.Location = New System.Drawing.Point(136, 3)
        Me.Filter_CB.Name = "Filter_CB"
        Me.Filter_CB.Size = New System.Drawing.Size(177, 21)
        Me.Filter_CB.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(63, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Funktion" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Funktion_LBL
        '
        Me.Funktion_LBL.AutoSize = True
        Me.Funktion_LBL.Location = New System.Drawing.Point(-111, 18)
        Me.Funktion_LBL.Name = "Funktion_LBL"
        Me.Funktion_LBL.Size = New System.Drawing.Size(48, 13)
        Me.Funktion_LBL.TabIndex = 23
        Me.Funktion_LBL.Text = "Funktion"
        '
        'Funktion_CB
        '
        Me.Funktion_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Funktion_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Funktion_CB.FormattingEnabled = True
        Me.Funktion_CB.Location = New System.Drawing.Point(117, 40)
        Me.Funktion_CB.Name = "Funktion_CB"
        Me.Funktion_CB.Size = New System.Drawing.Size(219, 21)
        Me.Funktion_CB.TabIndex = 1
        '
        'Auswählen_BTN
        '
        Me.Auswählen_BTN.Enabled = False
        Me.Auswählen_BTN.Location = New System.Drawing.Point(136, 66)
        Me.Auswählen_BTN.Name = "Auswählen_BTN"
        Me.Auswählen_BTN.Size = New System.Drawing.Size(177, 25)
        Me.Auswählen_BTN.TabIndex = 2
        Me.Auswählen_BTN.Text = "Auswählen"
        Me.Auswählen_BTN.UseVisualStyleBackColor = True
        '
        'Passwort_löschen_CB
        '
        Me.Passwort_löschen_CB.AutoSize = True
        Me.Passwort_löschen_CB.Location = New System.Drawing.Point(250, 51)
        Me.Passwort_löschen_CB.Name = "Passwort_löschen_CB"
        Me.Passwort_löschen_CB.Size = New System.Drawing.Size(109, 17)
        Me.Passwort_löschen_CB.TabIndex = 222
        Me.Passwort_löschen_CB.TabStop = False
        Me.Passwort_löschen_CB.Text = "Passwort löschen"
        Me.Passwort_löschen_CB.UseVisualStyleBackColor = True
        '
        'Passwort_LBL
        '
        Me.Passwort_LBL.AutoSize = True
        Me.Passwort_LBL.Location = New System.Drawing.Point(25, 52)
        Me.Passwort_LBL.Name = "Passwort_LBL"
        Me.Passwort_LBL.Size = New System.Drawing.Size(56, 13)
        Me.Passwort_LBL.TabIndex = 221
        Me.Passwort_LBL.Text = "Passwort :"
        '
        'Funktiontxt
        '
        Me.Funktiontxt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Funktiontxt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Funktiontxt.FormattingEnabled = True
        Me.Funktiontxt.Location = New System.Drawing.Point(250, 23)
        Me.Funktiontxt.Name = "Funktiontxt"
        Me.Funktiontxt.Size = New System.Drawing.Size(121, 21)
        Me.Funktiontxt.Sorted = True
        Me.Funktiontxt.TabIndex = 4
        '
        'FunktionLBL
        '
        Me.FunktionLBL.AutoSize = True
        Me.FunktionLBL.Location = New System.Drawing.Point(276, 7)
        Me.FunktionLBL.Name = "FunktionLBL"
        Me.FunktionLBL.Size = New System.Drawing.Size(48, 13)
        Me.FunktionLBL.TabIndex = 13
        Me.FunktionLBL.Text = "Funktion" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'KürzelLBL
        '
        Me.KürzelLBL.AutoSize = True
        Me.KürzelLBL.Location = New System.Drawing.Point(193, 8)
        Me.KürzelLBL.Name = "KürzelLBL"
        Me.KürzelLBL.Size = New System.Drawing.Size(36, 13)
        Me.KürzelLBL.TabIndex = 12
        Me.KürzelLBL.Text = "Kürzel"
        '
        'NameLBL
        '
        Me.NameLBL.AutoSize = True
        Me.NameLBL.Location = New System.Drawing.Point(42, 8)
        Me.NameLBL.Name = "NameLBL"
        Me.NameLBL.Size = New System.Drawing.Size(35, 13)
        Me.NameLBL.TabIndex = 11
        Me.NameLBL.Text = "Name"
        '
        'variabel
        '
        Me.variabel.BackColor = System.Drawing.Color.Lime
        Me.variabel.Location = New System.Drawing.Point(93, 80)
        Me.variabel.Name = "variabel"
        Me.variabel.Size = New System.Drawing.Size(75, 23)
        Me.variabel.TabIndex = 11
        Me.variabel.Text = "var"
        Me.variabel.UseVisualStyleBackColor = False
        '
        'Abbrechen
        '
        Me.Abbrechen.BackColor = System.Drawing.Color.Red
        Me.Abbrechen.ForeColor = System.Drawing.Color.White
        Me.Abbrechen.Location = New System.Drawing.Point(195, 80)
        Me.Abbrechen.Name = "Abbrechen"
        Me.Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.Abbrechen.TabIndex = 13
        Me.Abbrechen.Text = "Abbrechen"
        Me.Abbrechen.UseVisualStyleBackColor = False
        '
        'Kürzeltxt
        '
        Me.Kürzeltxt.Location = New System.Drawing.Point(189, 22)
        Me.Kürzeltxt.Name = "Kürzeltxt"
        Me.Kürzeltxt.Size = New System.Drawing.Size(49, 20)
        Me.Kürzeltxt.TabIndex = 3
        Me.DispoTooltip.SetToolTip(Me.Kürzeltxt, "Kürzel des Disponenten")
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ÄndernToolStripMenuItem.Text = "Ändern"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'DispoMenü
        '
        Me.DispoMenü.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.AlleEinträgeLöschenToolStripMenuItem})
        Me.DispoMenü.Name = "DispoMenü"
        Me.DispoMenü.Size = New System.Drawing.Size(50, 20)
        Me.DispoMenü.Text = "Menü"
        '
        'AlleEinträgeLöschenToolStripMenuItem
        '
        Me.AlleEinträgeLöschenToolStripMenuItem.Enabled = False
        Me.AlleEinträgeLöschenToolStripMenuItem.Name = "AlleEinträgeLöschenToolStripMenuItem"
        Me.AlleEinträgeLöschenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AlleEinträgeLöschenToolStripMenuItem.Text = "Alle Disponenten löschen"
        '
        'DispoMenüStrip
        '
        Me.DispoMenüStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DispoMenüStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DispoMenü})
        Me.DispoMenüStrip.Location = New System.Drawing.Point(0, 0)
        Me.DispoMenüStrip.Name = "DispoMenüStrip"
        Me.DispoMenüStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.DispoMenüStrip.Size = New System.Drawing.Size(458, 24)
        Me.DispoMenüStrip.TabIndex = 8
        Me.DispoMenüStrip.Text = "DispoMenü"
        Me.DispoMenüStrip.Visible = False
        '
        'Disponenten_DGV
        '
        Me.Disponenten_DGV.AllowUserToAddRows = False
        Me.Disponenten_DGV.AllowUserToDeleteRows = False
        Me.Disponenten_DGV.AllowUserToResizeColumns = False
        Me.Disponenten_DGV.AllowUserToResizeRows = False
        Me.Disponenten_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Disponenten_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Disponenten_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Disponenten_DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Disponenten_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Disponenten_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn8, Me.Passwort})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Disponenten_DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.Disponenten_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Disponenten_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Disponenten_DGV.Location = New System.Drawing.Point(0, 0)
        Me.Disponenten_DGV.MultiSelect = False
        Me.Disponenten_DGV.Name = "Disponenten_DGV"
        Me.Disponenten_DGV.RowHeadersVisible = False
        Me.Disponenten_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Disponenten_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Disponenten_DGV.Size = New System.Drawing.Size(458, 345)
        Me.Disponenten_DGV.TabIndex = 128
        Me.Disponenten_DGV.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.HeaderText = "Kürzel"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn8.HeaderText = "Funktion"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 160
        '
        'Passwort
        '
        Me.Passwort.HeaderText = "Passwort "
        Me.Passwort.Name = "Passwort"
        Me.Passwort.ReadOnly = True
        Me.Passwort.Visible = False
        '
        'Dispoverwaltung_PNL
        '
        Me.Dispoverwaltung_PNL.Controls.Add(Me.Abbrechen)
        Me.Dispoverwaltung_PNL.Controls.Add(Me.Passwort_löschen_CB)
        Me.Dispoverwaltung_PNL.Controls.Add(Me.Kürzeltxt)
        Me.Dispoverwaltung_PNL.Controls.Add(Me.Passwort_LBL)
        Me.Dispoverwaltung_PNL.Controls.Add(Me.variabel)
        Me.Dispoverwaltung_PNL.Controls.Add(Me.Nametxt)
        Me.Dispoverwaltung_PNL.Controls.Add(Me.NameLBL)
        Me.Dispoverwaltung_PNL.Controls.Add(Me.KürzelLBL)
        Me.Dispoverwaltung_PNL.Controls.Add(Me.Funktiontxt)
        Me.Dispoverwaltung_PNL.Controls.Add(Me.FunktionLBL)
        Me.Dispoverwaltung_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Dispoverwaltung_PNL.Location = New System.Drawing.Point(0, 439)
        Me.Dispoverwaltung_PNL.Name = "Dispoverwaltung_PNL"
        Me.Dispoverwaltung_PNL.Size = New System.Drawing.Size(458, 117)
        Me.Dispoverwaltung_PNL.TabIndex = 223
        Me.Dispoverwaltung_PNL.Visible = False
        '
        'Dispowechsel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 556)
        Me.Controls.Add(Me.Disponenten_DGV)
        Me.Controls.Add(Me.Dispoverwaltung_PN)
        Me.Controls.Add(Me.Dispoverwaltung_PNL)
        Me.Controls.Add(Me.DispoMenüStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dispowechsel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dispo-Auswahl"
        Me.Dispoverwaltung_PN.ResumeLayout(False)
        Me.Dispoverwaltung_PN.PerformLayout()
        Me.DispoMenüStrip.ResumeLayout(False)
        Me.DispoMenüStrip.PerformLayout()
        CType(Me.Disponenten_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Dispoverwaltung_PNL.ResumeLayout(False)
        Me.Dispoverwaltung_PNL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Nametxt As TextBox
    Friend WithEvents Dispoverwaltung_PN As Panel
    Friend WithEvents variabel As Button
    Friend WithEvents Abbrechen As Button
    Friend WithEvents Kürzeltxt As TextBox
    Friend WithEvents LöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DispoMenü As ToolStripMenuItem
    Friend WithEvents DispoMenüStrip As MenuStrip
    Friend WithEvents Auswählen_BTN As Button
    Friend WithEvents DispoTooltip As ToolTip
    Friend WithEvents FunktionLBL As Label
    Friend WithEvents KürzelLBL As Label
    Friend WithEvents NameLBL As Label
    Friend WithEvents AlleEinträgeLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Funktiontxt As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Funktion_LBL As Label
    Friend WithEvents Funktion_CB As ComboBox
    Friend WithEvents Disponenten_DGV As DataGridView
    Friend WithEvents Passwort_LBL As Label
    Friend WithEvents Passwort_löschen_CB As CheckBox
    Friend WithEvents Dispoverwaltung_PNL As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Filter_CB As ComboBox
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents Passwort As DataGridViewTextBoxColumn
End Class
