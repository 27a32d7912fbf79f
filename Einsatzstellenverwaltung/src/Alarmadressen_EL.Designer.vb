<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Alarmadressen_EL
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Alarmadressen_EL))
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.LabelAusloesen = New System.Windows.Forms.Label()
        Me.Alarmadresse_loeschen_DGV = New System.Windows.Forms.DataGridView()
        Me.Art = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alarmadressen_abbruch_BTN = New System.Windows.Forms.Button()
        Me.Alarmadressen_speichern_BTN = New System.Windows.Forms.Button()
        Me.Alarmadressen_PNL = New System.Windows.Forms.Panel()
        Me.Alarmadresse_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alarmadressen_TSM = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmadressen_TSM_NEU = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmadressen_TSM_AENDERN = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmadressen_TSM_LOESCHEN = New System.Windows.Forms.ToolStripMenuItem()
        Me.Alarmadresse_Ausloesung_TXT = New System.Windows.Forms.TextBox()
        Me.Alarmadresse_Ausloesen_LBL = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Alarmadresse_Bezeichnung_TXT = New System.Windows.Forms.TextBox()
        Me.Alarmweg_LBL = New System.Windows.Forms.Label()
        Me.Alarmadresse_Alarmweg_CB = New System.Windows.Forms.ComboBox()
        Me.GroupBox9.SuspendLayout()
        CType(Me.Alarmadresse_loeschen_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Alarmadressen_PNL.SuspendLayout()
        CType(Me.Alarmadresse_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Alarmadressen_TSM.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.LabelAusloesen)
        Me.GroupBox9.Controls.Add(Me.Alarmadresse_loeschen_DGV)
        Me.GroupBox9.Controls.Add(Me.Alarmadressen_abbruch_BTN)
        Me.GroupBox9.Controls.Add(Me.Alarmadressen_speichern_BTN)
        Me.GroupBox9.Controls.Add(Me.Alarmadressen_PNL)
        Me.GroupBox9.Controls.Add(Me.Alarmadresse_Ausloesung_TXT)
        Me.GroupBox9.Controls.Add(Me.Alarmadresse_Ausloesen_LBL)
        Me.GroupBox9.Controls.Add(Me.Label75)
        Me.GroupBox9.Controls.Add(Me.Alarmadresse_Bezeichnung_TXT)
        Me.GroupBox9.Controls.Add(Me.Alarmweg_LBL)
        Me.GroupBox9.Controls.Add(Me.Alarmadresse_Alarmweg_CB)
        Me.GroupBox9.Location = New System.Drawing.Point(11, 11)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox9.Size = New System.Drawing.Size(510, 275)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Alarmadressen"
        '
        'LabelAusloesen
        '
        Me.LabelAusloesen.AutoSize = True
        Me.LabelAusloesen.Location = New System.Drawing.Point(186, 82)
        Me.LabelAusloesen.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelAusloesen.Name = "LabelAusloesen"
        Me.LabelAusloesen.Size = New System.Drawing.Size(79, 13)
        Me.LabelAusloesen.TabIndex = 156
        Me.LabelAusloesen.Text = "Gruppenkürzel:"
        '
        'Alarmadresse_loeschen_DGV
        '
        Me.Alarmadresse_loeschen_DGV.AllowUserToAddRows = False
        Me.Alarmadresse_loeschen_DGV.AllowUserToDeleteRows = False
        Me.Alarmadresse_loeschen_DGV.AllowUserToResizeColumns = False
        Me.Alarmadresse_loeschen_DGV.AllowUserToResizeRows = False
        Me.Alarmadresse_loeschen_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Alarmadresse_loeschen_DGV.BackgroundColor = System.Drawing.SystemColors.InactiveCaption
        Me.Alarmadresse_loeschen_DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Alarmadresse_loeschen_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Alarmadresse_loeschen_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Art, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Alarmadresse_loeschen_DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.Alarmadresse_loeschen_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Alarmadresse_loeschen_DGV.Location = New System.Drawing.Point(186, 134)
        Me.Alarmadresse_loeschen_DGV.MultiSelect = False
        Me.Alarmadresse_loeschen_DGV.Name = "Alarmadresse_loeschen_DGV"
        Me.Alarmadresse_loeschen_DGV.ReadOnly = True
        Me.Alarmadresse_loeschen_DGV.RowHeadersVisible = False
        Me.Alarmadresse_loeschen_DGV.RowHeadersWidth = 62
        Me.Alarmadresse_loeschen_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Alarmadresse_loeschen_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Alarmadresse_loeschen_DGV.Size = New System.Drawing.Size(319, 63)
        Me.Alarmadresse_loeschen_DGV.TabIndex = 155
        Me.Alarmadresse_loeschen_DGV.Visible = False
        '
        'Art
        '
        Me.Art.HeaderText = "FZ/EVT"
        Me.Art.Name = "Art"
        Me.Art.ReadOnly = True
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = "Funkrufname"
        Me.DataGridViewTextBoxColumn45.MinimumWidth = 20
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn46.HeaderText = "Alarmadresse Neu"
        Me.DataGridViewTextBoxColumn46.MinimumWidth = 8
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        '
        'Alarmadressen_abbruch_BTN
        '
        Me.Alarmadressen_abbruch_BTN.BackColor = System.Drawing.Color.Red
        Me.Alarmadressen_abbruch_BTN.ForeColor = System.Drawing.Color.White
        Me.Alarmadressen_abbruch_BTN.Location = New System.Drawing.Point(430, 247)
        Me.Alarmadressen_abbruch_BTN.Name = "Alarmadressen_abbruch_BTN"
        Me.Alarmadressen_abbruch_BTN.Size = New System.Drawing.Size(75, 23)
        Me.Alarmadressen_abbruch_BTN.TabIndex = 154
        Me.Alarmadressen_abbruch_BTN.Text = "Abbrechen"
        Me.Alarmadressen_abbruch_BTN.UseVisualStyleBackColor = False
        Me.Alarmadressen_abbruch_BTN.Visible = False
        '
        'Alarmadressen_speichern_BTN
        '
        Me.Alarmadressen_speichern_BTN.BackColor = System.Drawing.Color.Lime
        Me.Alarmadressen_speichern_BTN.Location = New System.Drawing.Point(346, 247)
        Me.Alarmadressen_speichern_BTN.Name = "Alarmadressen_speichern_BTN"
        Me.Alarmadressen_speichern_BTN.Size = New System.Drawing.Size(75, 23)
        Me.Alarmadressen_speichern_BTN.TabIndex = 153
        Me.Alarmadressen_speichern_BTN.Text = "var"
        Me.Alarmadressen_speichern_BTN.UseVisualStyleBackColor = False
        Me.Alarmadressen_speichern_BTN.Visible = False
        '
        'Alarmadressen_PNL
        '
        Me.Alarmadressen_PNL.Controls.Add(Me.Alarmadresse_DGV)
        Me.Alarmadressen_PNL.Controls.Add(Me.Alarmadressen_TSM)
        Me.Alarmadressen_PNL.Dock = System.Windows.Forms.DockStyle.Left
        Me.Alarmadressen_PNL.Location = New System.Drawing.Point(2, 15)
        Me.Alarmadressen_PNL.Margin = New System.Windows.Forms.Padding(2)
        Me.Alarmadressen_PNL.Name = "Alarmadressen_PNL"
        Me.Alarmadressen_PNL.Size = New System.Drawing.Size(179, 258)
        Me.Alarmadressen_PNL.TabIndex = 2
        '
        'Alarmadresse_DGV
        '
        Me.Alarmadresse_DGV.AllowUserToAddRows = False
        Me.Alarmadresse_DGV.AllowUserToDeleteRows = False
        Me.Alarmadresse_DGV.AllowUserToResizeColumns = False
        Me.Alarmadresse_DGV.AllowUserToResizeRows = False
        Me.Alarmadresse_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Alarmadresse_DGV.BackgroundColor = System.Drawing.SystemColors.InactiveCaption
        Me.Alarmadresse_DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Alarmadresse_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Alarmadresse_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Alarmadresse_DGV.DefaultCellStyle = DataGridViewCellStyle1
        Me.Alarmadresse_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Alarmadresse_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Alarmadresse_DGV.Location = New System.Drawing.Point(0, 24)
        Me.Alarmadresse_DGV.MultiSelect = False
        Me.Alarmadresse_DGV.Name = "Alarmadresse_DGV"
        Me.Alarmadresse_DGV.ReadOnly = True
        Me.Alarmadresse_DGV.RowHeadersVisible = False
        Me.Alarmadresse_DGV.RowHeadersWidth = 62
        Me.Alarmadresse_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Alarmadresse_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Alarmadresse_DGV.Size = New System.Drawing.Size(179, 234)
        Me.Alarmadresse_DGV.TabIndex = 152
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn43.MinimumWidth = 8
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        Me.DataGridViewTextBoxColumn43.Visible = False
        Me.DataGridViewTextBoxColumn43.Width = 8
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn44.HeaderText = "Alarmadresse"
        Me.DataGridViewTextBoxColumn44.MinimumWidth = 8
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        '
        'Alarmadressen_TSM
        '
        Me.Alarmadressen_TSM.BackColor = System.Drawing.Color.Tan
        Me.Alarmadressen_TSM.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Alarmadressen_TSM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8})
        Me.Alarmadressen_TSM.Location = New System.Drawing.Point(0, 0)
        Me.Alarmadressen_TSM.Name = "Alarmadressen_TSM"
        Me.Alarmadressen_TSM.Padding = New System.Windows.Forms.Padding(4, 1, 0, 1)
        Me.Alarmadressen_TSM.Size = New System.Drawing.Size(179, 24)
        Me.Alarmadressen_TSM.TabIndex = 151
        Me.Alarmadressen_TSM.Text = "Menü"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Alarmadressen_TSM_NEU, Me.Alarmadressen_TSM_AENDERN, Me.Alarmadressen_TSM_LOESCHEN})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(50, 22)
        Me.ToolStripMenuItem8.Text = "Menü"
        '
        'Alarmadressen_TSM_NEU
        '
        Me.Alarmadressen_TSM_NEU.Name = "Alarmadressen_TSM_NEU"
        Me.Alarmadressen_TSM_NEU.Size = New System.Drawing.Size(180, 22)
        Me.Alarmadressen_TSM_NEU.Text = "Neu"
        '
        'Alarmadressen_TSM_AENDERN
        '
        Me.Alarmadressen_TSM_AENDERN.Name = "Alarmadressen_TSM_AENDERN"
        Me.Alarmadressen_TSM_AENDERN.Size = New System.Drawing.Size(180, 22)
        Me.Alarmadressen_TSM_AENDERN.Text = "Ändern"
        '
        'Alarmadressen_TSM_LOESCHEN
        '
        Me.Alarmadressen_TSM_LOESCHEN.Name = "Alarmadressen_TSM_LOESCHEN"
        Me.Alarmadressen_TSM_LOESCHEN.Size = New System.Drawing.Size(180, 22)
        Me.Alarmadressen_TSM_LOESCHEN.Text = "Löschen"
        '
        'Alarmadresse_Ausloesung_TXT
        '
        Me.Alarmadresse_Ausloesung_TXT.Enabled = False
        Me.Alarmadresse_Ausloesung_TXT.Location = New System.Drawing.Point(269, 79)
        Me.Alarmadresse_Ausloesung_TXT.Margin = New System.Windows.Forms.Padding(2)
        Me.Alarmadresse_Ausloesung_TXT.Name = "Alarmadresse_Ausloesung_TXT"
        Me.Alarmadresse_Ausloesung_TXT.Size = New System.Drawing.Size(237, 20)
        Me.Alarmadresse_Ausloesung_TXT.TabIndex = 151
        '
        'Alarmadresse_Ausloesen_LBL
        '
        Me.Alarmadresse_Ausloesen_LBL.AutoSize = True
        Me.Alarmadresse_Ausloesen_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Alarmadresse_Ausloesen_LBL.Location = New System.Drawing.Point(266, 101)
        Me.Alarmadresse_Ausloesen_LBL.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Alarmadresse_Ausloesen_LBL.Name = "Alarmadresse_Ausloesen_LBL"
        Me.Alarmadresse_Ausloesen_LBL.Size = New System.Drawing.Size(138, 13)
        Me.Alarmadresse_Ausloesen_LBL.TabIndex = 150
        Me.Alarmadresse_Ausloesen_LBL.Text = "Groupalarm: Labels, Divera:"
        Me.Alarmadresse_Ausloesen_LBL.Visible = False
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(186, 55)
        Me.Label75.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(72, 13)
        Me.Label75.TabIndex = 143
        Me.Label75.Text = "Bezeichnung:"
        '
        'Alarmadresse_Bezeichnung_TXT
        '
        Me.Alarmadresse_Bezeichnung_TXT.Enabled = False
        Me.Alarmadresse_Bezeichnung_TXT.Location = New System.Drawing.Point(269, 52)
        Me.Alarmadresse_Bezeichnung_TXT.Margin = New System.Windows.Forms.Padding(2)
        Me.Alarmadresse_Bezeichnung_TXT.Name = "Alarmadresse_Bezeichnung_TXT"
        Me.Alarmadresse_Bezeichnung_TXT.Size = New System.Drawing.Size(237, 20)
        Me.Alarmadresse_Bezeichnung_TXT.TabIndex = 142
        '
        'Alarmweg_LBL
        '
        Me.Alarmweg_LBL.AutoSize = True
        Me.Alarmweg_LBL.Location = New System.Drawing.Point(186, 27)
        Me.Alarmweg_LBL.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Alarmweg_LBL.Name = "Alarmweg_LBL"
        Me.Alarmweg_LBL.Size = New System.Drawing.Size(56, 13)
        Me.Alarmweg_LBL.TabIndex = 141
        Me.Alarmweg_LBL.Text = "Alarmweg:"
        '
        'Alarmadresse_Alarmweg_CB
        '
        Me.Alarmadresse_Alarmweg_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Alarmadresse_Alarmweg_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Alarmadresse_Alarmweg_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Alarmadresse_Alarmweg_CB.Enabled = False
        Me.Alarmadresse_Alarmweg_CB.FormattingEnabled = True
        Me.Alarmadresse_Alarmweg_CB.Location = New System.Drawing.Point(269, 24)
        Me.Alarmadresse_Alarmweg_CB.Margin = New System.Windows.Forms.Padding(2)
        Me.Alarmadresse_Alarmweg_CB.Name = "Alarmadresse_Alarmweg_CB"
        Me.Alarmadresse_Alarmweg_CB.Size = New System.Drawing.Size(237, 21)
        Me.Alarmadresse_Alarmweg_CB.TabIndex = 140
        '
        'Alarmadressen_EL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 297)
        Me.Controls.Add(Me.GroupBox9)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Alarmadressen_EL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alarmadressen Verwaltung"
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.Alarmadresse_loeschen_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Alarmadressen_PNL.ResumeLayout(False)
        Me.Alarmadressen_PNL.PerformLayout()
        CType(Me.Alarmadresse_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Alarmadressen_TSM.ResumeLayout(False)
        Me.Alarmadressen_TSM.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Alarmadressen_abbruch_BTN As System.Windows.Forms.Button
    Friend WithEvents Alarmadressen_speichern_BTN As System.Windows.Forms.Button
    Friend WithEvents Alarmadressen_PNL As System.Windows.Forms.Panel
    Friend WithEvents Alarmadresse_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alarmadressen_TSM As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Alarmadressen_TSM_NEU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Alarmadressen_TSM_AENDERN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Alarmadressen_TSM_LOESCHEN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Alarmadresse_Ausloesung_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Alarmadresse_Ausloesen_LBL As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Alarmadresse_Bezeichnung_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Alarmweg_LBL As System.Windows.Forms.Label
    Friend WithEvents Alarmadresse_Alarmweg_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Alarmadresse_loeschen_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Art As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelAusloesen As Label
End Class
