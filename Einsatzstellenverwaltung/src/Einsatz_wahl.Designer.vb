<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einsatz_wahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einsatz_wahl))
        Me.hinzufügenBTN = New System.Windows.Forms.Button()
        Me.abbruchBTN = New System.Windows.Forms.Button()
        Me.neuerEinsatzBTN = New System.Windows.Forms.Button()
        Me.DGV_Einsatzliste = New System.Windows.Forms.DataGridView()
        Me.Status_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_o_NR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Straße = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_O_Einsatzort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_O_Proirität = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alarmstichwort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_O_Aufgabe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_O_Fahrzeuge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Uhrzeittimer = New System.Windows.Forms.Timer(Me.components)
        Me.erneut_fragen_BTN = New System.Windows.Forms.Button()
        Me.Timer_abbrechen_LBL = New System.Windows.Forms.Label()
        Me.CBX_Alle_FZ_dieser_Einsatz = New System.Windows.Forms.CheckBox()
        CType(Me.DGV_Einsatzliste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'hinzufügenBTN
        '
        Me.hinzufügenBTN.Enabled = False
        Me.hinzufügenBTN.Location = New System.Drawing.Point(12, 267)
        Me.hinzufügenBTN.Name = "hinzufügenBTN"
        Me.hinzufügenBTN.Size = New System.Drawing.Size(169, 23)
        Me.hinzufügenBTN.TabIndex = 6
        Me.hinzufügenBTN.Text = "Hinzufügen"
        Me.hinzufügenBTN.UseVisualStyleBackColor = True
        '
        'abbruchBTN
        '
        Me.abbruchBTN.Location = New System.Drawing.Point(862, 267)
        Me.abbruchBTN.Name = "abbruchBTN"
        Me.abbruchBTN.Size = New System.Drawing.Size(169, 23)
        Me.abbruchBTN.TabIndex = 7
        Me.abbruchBTN.TabStop = False
        Me.abbruchBTN.Text = "Abbrechen"
        Me.abbruchBTN.UseVisualStyleBackColor = True
        '
        'neuerEinsatzBTN
        '
        Me.neuerEinsatzBTN.BackColor = System.Drawing.Color.Red
        Me.neuerEinsatzBTN.Cursor = System.Windows.Forms.Cursors.Default
        Me.neuerEinsatzBTN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.neuerEinsatzBTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.neuerEinsatzBTN.Location = New System.Drawing.Point(382, 269)
        Me.neuerEinsatzBTN.Name = "neuerEinsatzBTN"
        Me.neuerEinsatzBTN.Size = New System.Drawing.Size(173, 23)
        Me.neuerEinsatzBTN.TabIndex = 11
        Me.neuerEinsatzBTN.TabStop = False
        Me.neuerEinsatzBTN.Text = "neuen Einsatz erstellen"
        Me.neuerEinsatzBTN.UseVisualStyleBackColor = False
        '
        'DGV_Einsatzliste
        '
        Me.DGV_Einsatzliste.AllowUserToAddRows = False
        Me.DGV_Einsatzliste.AllowUserToDeleteRows = False
        Me.DGV_Einsatzliste.AllowUserToResizeRows = False
        Me.DGV_Einsatzliste.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DGV_Einsatzliste.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Einsatzliste.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Status_col, Me.Col_o_NR, Me.Straße, Me.col_O_Einsatzort, Me.COL_O_Proirität, Me.Alarmstichwort, Me.COL_O_Aufgabe, Me.COL_O_Fahrzeuge, Me.lat, Me.lng})
        Me.DGV_Einsatzliste.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV_Einsatzliste.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Einsatzliste.Location = New System.Drawing.Point(0, 0)
        Me.DGV_Einsatzliste.MultiSelect = False
        Me.DGV_Einsatzliste.Name = "DGV_Einsatzliste"
        Me.DGV_Einsatzliste.ReadOnly = True
        Me.DGV_Einsatzliste.RowHeadersVisible = False
        Me.DGV_Einsatzliste.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Einsatzliste.Size = New System.Drawing.Size(1043, 263)
        Me.DGV_Einsatzliste.TabIndex = 12
        '
        'Status_col
        '
        Me.Status_col.Frozen = True
        Me.Status_col.HeaderText = "Status"
        Me.Status_col.Name = "Status_col"
        Me.Status_col.ReadOnly = True
        Me.Status_col.Width = 85
        '
        'Col_o_NR
        '
        Me.Col_o_NR.Frozen = True
        Me.Col_o_NR.HeaderText = "Einsatz Nr"
        Me.Col_o_NR.Name = "Col_o_NR"
        Me.Col_o_NR.ReadOnly = True
        Me.Col_o_NR.Width = 80
        '
        'Straße
        '
        Me.Straße.Frozen = True
        Me.Straße.HeaderText = "Straße"
        Me.Straße.Name = "Straße"
        Me.Straße.ReadOnly = True
        Me.Straße.Width = 120
        '
        'col_O_Einsatzort
        '
        Me.col_O_Einsatzort.Frozen = True
        Me.col_O_Einsatzort.HeaderText = "Einsatzort"
        Me.col_O_Einsatzort.Name = "col_O_Einsatzort"
        Me.col_O_Einsatzort.ReadOnly = True
        Me.col_O_Einsatzort.Width = 120
        '
        'COL_O_Proirität
        '
        Me.COL_O_Proirität.Frozen = True
        Me.COL_O_Proirität.HeaderText = "Proirität"
        Me.COL_O_Proirität.Name = "COL_O_Proirität"
        Me.COL_O_Proirität.ReadOnly = True
        Me.COL_O_Proirität.Visible = False
        Me.COL_O_Proirität.Width = 60
        '
        'Alarmstichwort
        '
        Me.Alarmstichwort.HeaderText = "Alarmstichwort"
        Me.Alarmstichwort.Name = "Alarmstichwort"
        Me.Alarmstichwort.ReadOnly = True
        '
        'COL_O_Aufgabe
        '
        Me.COL_O_Aufgabe.HeaderText = "Aufgabe"
        Me.COL_O_Aufgabe.Name = "COL_O_Aufgabe"
        Me.COL_O_Aufgabe.ReadOnly = True
        Me.COL_O_Aufgabe.Width = 180
        '
        'COL_O_Fahrzeuge
        '
        Me.COL_O_Fahrzeuge.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.COL_O_Fahrzeuge.HeaderText = "Fahrzeuge"
        Me.COL_O_Fahrzeuge.Name = "COL_O_Fahrzeuge"
        Me.COL_O_Fahrzeuge.ReadOnly = True
        '
        'lat
        '
        Me.lat.HeaderText = "lat"
        Me.lat.Name = "lat"
        Me.lat.ReadOnly = True
        Me.lat.Visible = False
        '
        'lng
        '
        Me.lng.HeaderText = "lng"
        Me.lng.Name = "lng"
        Me.lng.ReadOnly = True
        Me.lng.Visible = False
        '
        'Uhrzeittimer
        '
        Me.Uhrzeittimer.Enabled = True
        Me.Uhrzeittimer.Interval = 1000
        '
        'erneut_fragen_BTN
        '
        Me.erneut_fragen_BTN.Location = New System.Drawing.Point(734, 269)
        Me.erneut_fragen_BTN.Name = "erneut_fragen_BTN"
        Me.erneut_fragen_BTN.Size = New System.Drawing.Size(84, 23)
        Me.erneut_fragen_BTN.TabIndex = 349
        Me.erneut_fragen_BTN.TabStop = False
        Me.erneut_fragen_BTN.Text = "erneut Fragen"
        Me.erneut_fragen_BTN.UseVisualStyleBackColor = True
        Me.erneut_fragen_BTN.Visible = False
        '
        'Timer_abbrechen_LBL
        '
        Me.Timer_abbrechen_LBL.AutoSize = True
        Me.Timer_abbrechen_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Timer_abbrechen_LBL.Location = New System.Drawing.Point(641, 274)
        Me.Timer_abbrechen_LBL.Name = "Timer_abbrechen_LBL"
        Me.Timer_abbrechen_LBL.Size = New System.Drawing.Size(87, 13)
        Me.Timer_abbrechen_LBL.TabIndex = 350
        Me.Timer_abbrechen_LBL.Text = "Timer abbrechen"
        Me.Timer_abbrechen_LBL.Visible = False
        '
        'CBX_Alle_FZ_dieser_Einsatz
        '
        Me.CBX_Alle_FZ_dieser_Einsatz.AutoSize = True
        Me.CBX_Alle_FZ_dieser_Einsatz.Location = New System.Drawing.Point(187, 264)
        Me.CBX_Alle_FZ_dieser_Einsatz.Name = "CBX_Alle_FZ_dieser_Einsatz"
        Me.CBX_Alle_FZ_dieser_Einsatz.Size = New System.Drawing.Size(151, 30)
        Me.CBX_Alle_FZ_dieser_Einsatz.TabIndex = 351
        Me.CBX_Alle_FZ_dieser_Einsatz.Text = "Alle gewählten Fahrzeuge" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "diesem Einsatz hinzufügen"
        Me.CBX_Alle_FZ_dieser_Einsatz.UseVisualStyleBackColor = True
        Me.CBX_Alle_FZ_dieser_Einsatz.Visible = False
        '
        'Einsatz_wahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1043, 292)
        Me.Controls.Add(Me.CBX_Alle_FZ_dieser_Einsatz)
        Me.Controls.Add(Me.Timer_abbrechen_LBL)
        Me.Controls.Add(Me.erneut_fragen_BTN)
        Me.Controls.Add(Me.DGV_Einsatzliste)
        Me.Controls.Add(Me.neuerEinsatzBTN)
        Me.Controls.Add(Me.abbruchBTN)
        Me.Controls.Add(Me.hinzufügenBTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Einsatz_wahl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einsatz wählen"
        CType(Me.DGV_Einsatzliste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents hinzufügenBTN As System.Windows.Forms.Button
    Friend WithEvents abbruchBTN As System.Windows.Forms.Button
    Friend WithEvents neuerEinsatzBTN As System.Windows.Forms.Button
    Friend WithEvents DGV_Einsatzliste As System.Windows.Forms.DataGridView
    Friend WithEvents Uhrzeittimer As System.Windows.Forms.Timer
    Friend WithEvents erneut_fragen_BTN As Button
    Friend WithEvents Timer_abbrechen_LBL As Label
    Friend WithEvents CBX_Alle_FZ_dieser_Einsatz As CheckBox
    Friend WithEvents Status_col As DataGridViewTextBoxColumn
    Friend WithEvents Col_o_NR As DataGridViewTextBoxColumn
    Friend WithEvents Straße As DataGridViewTextBoxColumn
    Friend WithEvents col_O_Einsatzort As DataGridViewTextBoxColumn
    Friend WithEvents COL_O_Proirität As DataGridViewTextBoxColumn
    Friend WithEvents Alarmstichwort As DataGridViewTextBoxColumn
    Friend WithEvents COL_O_Aufgabe As DataGridViewTextBoxColumn
    Friend WithEvents COL_O_Fahrzeuge As DataGridViewTextBoxColumn
    Friend WithEvents lat As DataGridViewTextBoxColumn
    Friend WithEvents lng As DataGridViewTextBoxColumn
End Class
