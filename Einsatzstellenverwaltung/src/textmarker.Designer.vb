<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class textmarker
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(textmarker))
        Me.dgvMarker = New System.Windows.Forms.DataGridView()
        Me.COL_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_Beschreibung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_LAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_LNG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_Bild = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name_TXT = New System.Windows.Forms.TextBox()
        Me.txtBeschreibung = New System.Windows.Forms.TextBox()
        Me.lblMarker = New System.Windows.Forms.Label()
        Me.lblBeschreibung = New System.Windows.Forms.Label()
        Me.lblLat = New System.Windows.Forms.Label()
        Me.txtlat = New System.Windows.Forms.TextBox()
        Me.Koordinate_CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AufKoordinateWartenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblLng = New System.Windows.Forms.Label()
        Me.txtlng = New System.Windows.Forms.TextBox()
        Me.Felder_leeren_BTN = New System.Windows.Forms.Button()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.Neu_BTN = New System.Windows.Forms.Button()
        Me.bearbeiten_BTN = New System.Windows.Forms.Button()
        Me.Speichern_BTN = New System.Windows.Forms.Button()
        CType(Me.dgvMarker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Koordinate_CMS.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvMarker
        '
        Me.dgvMarker.AllowUserToAddRows = False
        Me.dgvMarker.AllowUserToDeleteRows = False
        Me.dgvMarker.AllowUserToOrderColumns = True
        Me.dgvMarker.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvMarker.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvMarker.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMarker.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COL_ID, Me.COL_Name, Me.COL_Beschreibung, Me.COL_LAT, Me.COL_LNG, Me.COL_Bild})
        Me.dgvMarker.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvMarker.Location = New System.Drawing.Point(0, 0)
        Me.dgvMarker.MultiSelect = False
        Me.dgvMarker.Name = "dgvMarker"
        Me.dgvMarker.RowHeadersVisible = False
        Me.dgvMarker.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMarker.Size = New System.Drawing.Size(671, 261)
        Me.dgvMarker.TabIndex = 0
        '
        'COL_ID
        '
        Me.COL_ID.HeaderText = "ID"
        Me.COL_ID.Name = "COL_ID"
        Me.COL_ID.ReadOnly = True
        Me.COL_ID.Visible = False
        '
        'COL_Name
        '
        Me.COL_Name.HeaderText = "Name"
        Me.COL_Name.Name = "COL_Name"
        Me.COL_Name.ReadOnly = True
        '
        'COL_Beschreibung
        '
        Me.COL_Beschreibung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.COL_Beschreibung.HeaderText = "Beschreibung"
        Me.COL_Beschreibung.Name = "COL_Beschreibung"
        Me.COL_Beschreibung.ReadOnly = True
        '
        'COL_LAT
        '
        Me.COL_LAT.HeaderText = "lat"
        Me.COL_LAT.Name = "COL_LAT"
        Me.COL_LAT.ReadOnly = True
        '
        'COL_LNG
        '
        Me.COL_LNG.HeaderText = "lng"
        Me.COL_LNG.Name = "COL_LNG"
        Me.COL_LNG.ReadOnly = True
        '
        'COL_Bild
        '
        Me.COL_Bild.HeaderText = "Bild"
        Me.COL_Bild.Name = "COL_Bild"
        Me.COL_Bild.ReadOnly = True
        Me.COL_Bild.Visible = False
        '
        'Name_TXT
        '
        Me.Name_TXT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Name_TXT.Location = New System.Drawing.Point(93, 288)
        Me.Name_TXT.Name = "Name_TXT"
        Me.Name_TXT.Size = New System.Drawing.Size(157, 20)
        Me.Name_TXT.TabIndex = 1
        '
        'txtBeschreibung
        '
        Me.txtBeschreibung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtBeschreibung.Location = New System.Drawing.Point(93, 314)
        Me.txtBeschreibung.Name = "txtBeschreibung"
        Me.txtBeschreibung.Size = New System.Drawing.Size(157, 20)
        Me.txtBeschreibung.TabIndex = 2
        '
        'lblMarker
        '
        Me.lblMarker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMarker.AutoSize = True
        Me.lblMarker.Location = New System.Drawing.Point(44, 291)
        Me.lblMarker.Name = "lblMarker"
        Me.lblMarker.Size = New System.Drawing.Size(43, 13)
        Me.lblMarker.TabIndex = 3
        Me.lblMarker.Text = "Marker:"
        '
        'lblBeschreibung
        '
        Me.lblBeschreibung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBeschreibung.AutoSize = True
        Me.lblBeschreibung.Location = New System.Drawing.Point(12, 317)
        Me.lblBeschreibung.Name = "lblBeschreibung"
        Me.lblBeschreibung.Size = New System.Drawing.Size(75, 13)
        Me.lblBeschreibung.TabIndex = 4
        Me.lblBeschreibung.Text = "Beschreibung:"
        '
        'lblLat
        '
        Me.lblLat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLat.AutoSize = True
        Me.lblLat.Location = New System.Drawing.Point(324, 291)
        Me.lblLat.Name = "lblLat"
        Me.lblLat.Size = New System.Drawing.Size(21, 13)
        Me.lblLat.TabIndex = 8
        Me.lblLat.Text = "lat:"
        '
        'txtlat
        '
        Me.txtlat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtlat.ContextMenuStrip = Me.Koordinate_CMS
        Me.txtlat.Location = New System.Drawing.Point(348, 287)
        Me.txtlat.Name = "txtlat"
        Me.txtlat.Size = New System.Drawing.Size(157, 20)
        Me.txtlat.TabIndex = 3
        '
        'Koordinate_CMS
        '
        Me.Koordinate_CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AufKoordinateWartenToolStripMenuItem})
        Me.Koordinate_CMS.Name = "Koordinate_CMS"
        Me.Koordinate_CMS.ShowCheckMargin = True
        Me.Koordinate_CMS.ShowImageMargin = False
        Me.Koordinate_CMS.Size = New System.Drawing.Size(194, 26)
        '
        'AufKoordinateWartenToolStripMenuItem
        '
        Me.AufKoordinateWartenToolStripMenuItem.Name = "AufKoordinateWartenToolStripMenuItem"
        Me.AufKoordinateWartenToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.AufKoordinateWartenToolStripMenuItem.Text = "Auf Koordinate warten"
        '
        'lblLng
        '
        Me.lblLng.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLng.AutoSize = True
        Me.lblLng.Location = New System.Drawing.Point(321, 317)
        Me.lblLng.Name = "lblLng"
        Me.lblLng.Size = New System.Drawing.Size(24, 13)
        Me.lblLng.TabIndex = 10
        Me.lblLng.Text = "lng:"
        '
        'txtlng
        '
        Me.txtlng.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtlng.ContextMenuStrip = Me.Koordinate_CMS
        Me.txtlng.Location = New System.Drawing.Point(348, 314)
        Me.txtlng.Name = "txtlng"
        Me.txtlng.Size = New System.Drawing.Size(157, 20)
        Me.txtlng.TabIndex = 4
        '
        'Felder_leeren_BTN
        '
        Me.Felder_leeren_BTN.BackgroundImage = Global.Einsatzstellenverwaltung.My.Resources.Resources.Felder_leeren
        Me.Felder_leeren_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Felder_leeren_BTN.Location = New System.Drawing.Point(602, 269)
        Me.Felder_leeren_BTN.Name = "Felder_leeren_BTN"
        Me.Felder_leeren_BTN.Size = New System.Drawing.Size(63, 64)
        Me.Felder_leeren_BTN.TabIndex = 102
        Me.Felder_leeren_BTN.TabStop = False
        Me.Felder_leeren_BTN.UseVisualStyleBackColor = True
        '
        'Löschen_BTN
        '
        Me.Löschen_BTN.Enabled = False
        Me.Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Löschen_BTN.Image = CType(resources.GetObject("Löschen_BTN.Image"), System.Drawing.Image)
        Me.Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Löschen_BTN.Location = New System.Drawing.Point(519, 319)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(73, 23)
        Me.Löschen_BTN.TabIndex = 103
        Me.Löschen_BTN.TabStop = False
        Me.Löschen_BTN.Text = "Löschen"
        Me.Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Löschen_BTN.UseVisualStyleBackColor = True
        '
        'Neu_BTN
        '
        Me.Neu_BTN.BackColor = System.Drawing.SystemColors.Control
        Me.Neu_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Neu_BTN.Image = CType(resources.GetObject("Neu_BTN.Image"), System.Drawing.Image)
        Me.Neu_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Neu_BTN.Location = New System.Drawing.Point(519, 267)
        Me.Neu_BTN.Name = "Neu_BTN"
        Me.Neu_BTN.Size = New System.Drawing.Size(56, 23)
        Me.Neu_BTN.TabIndex = 104
        Me.Neu_BTN.TabStop = False
        Me.Neu_BTN.Text = "Neu"
        Me.Neu_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Neu_BTN.UseVisualStyleBackColor = False
        '
        'bearbeiten_BTN
        '
        Me.bearbeiten_BTN.BackColor = System.Drawing.SystemColors.Control
        Me.bearbeiten_BTN.Enabled = False
        Me.bearbeiten_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bearbeiten_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bearbeiten_BTN.Location = New System.Drawing.Point(519, 294)
        Me.bearbeiten_BTN.Name = "bearbeiten_BTN"
        Me.bearbeiten_BTN.Size = New System.Drawing.Size(73, 23)
        Me.bearbeiten_BTN.TabIndex = 105
        Me.bearbeiten_BTN.TabStop = False
        Me.bearbeiten_BTN.Text = "bearbeiten"
        Me.bearbeiten_BTN.UseVisualStyleBackColor = False
        '
        'Speichern_BTN
        '
        Me.Speichern_BTN.BackColor = System.Drawing.SystemColors.Control
        Me.Speichern_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Speichern_BTN.Image = CType(resources.GetObject("Speichern_BTN.Image"), System.Drawing.Image)
        Me.Speichern_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Speichern_BTN.Location = New System.Drawing.Point(519, 267)
        Me.Speichern_BTN.Name = "Speichern_BTN"
        Me.Speichern_BTN.Size = New System.Drawing.Size(79, 23)
        Me.Speichern_BTN.TabIndex = 106
        Me.Speichern_BTN.TabStop = False
        Me.Speichern_BTN.Text = "Speichern"
        Me.Speichern_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Speichern_BTN.UseVisualStyleBackColor = False
        Me.Speichern_BTN.Visible = False
        '
        'textmarker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(671, 349)
        Me.Controls.Add(Me.Speichern_BTN)
        Me.Controls.Add(Me.bearbeiten_BTN)
        Me.Controls.Add(Me.Neu_BTN)
        Me.Controls.Add(Me.Löschen_BTN)
        Me.Controls.Add(Me.Felder_leeren_BTN)
        Me.Controls.Add(Me.dgvMarker)
        Me.Controls.Add(Me.lblLng)
        Me.Controls.Add(Me.txtlng)
        Me.Controls.Add(Me.lblLat)
        Me.Controls.Add(Me.txtlat)
        Me.Controls.Add(Me.lblBeschreibung)
        Me.Controls.Add(Me.lblMarker)
        Me.Controls.Add(Me.txtBeschreibung)
        Me.Controls.Add(Me.Name_TXT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "textmarker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[Datenpflege] Textmarker"
        CType(Me.dgvMarker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Koordinate_CMS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvMarker As DataGridView
    Friend WithEvents Name_TXT As TextBox
    Friend WithEvents txtBeschreibung As TextBox
    Friend WithEvents lblMarker As Label
    Friend WithEvents lblBeschreibung As Label
    Friend WithEvents lblLat As Label
    Friend WithEvents txtlat As TextBox
    Friend WithEvents lblLng As Label
    Friend WithEvents txtlng As TextBox
    Friend WithEvents Felder_leeren_BTN As Button
    Friend WithEvents Löschen_BTN As Button
    Friend WithEvents Neu_BTN As Button
    Friend WithEvents Koordinate_CMS As ContextMenuStrip
    Friend WithEvents AufKoordinateWartenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents bearbeiten_BTN As Button
    Friend WithEvents Speichern_BTN As Button
    Friend WithEvents COL_ID As DataGridViewTextBoxColumn
    Friend WithEvents COL_Name As DataGridViewTextBoxColumn
    Friend WithEvents COL_Beschreibung As DataGridViewTextBoxColumn
    Friend WithEvents COL_LAT As DataGridViewTextBoxColumn
    Friend WithEvents COL_LNG As DataGridViewTextBoxColumn
    Friend WithEvents COL_Bild As DataGridViewTextBoxColumn
End Class
