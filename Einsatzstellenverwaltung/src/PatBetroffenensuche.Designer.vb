<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatBetroffenensuche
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PatBetroffenensuche))
        Me.Pat_NR_CB = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Nachname_CB = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.vorname_CB = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Suchenin_CB = New System.Windows.Forms.ComboBox()
        Me.suchen_BTN = New System.Windows.Forms.Button()
        Me.anzeigen_BTN = New System.Windows.Forms.Button()
        Me.Suche_DGV = New System.Windows.Forms.DataGridView()
        Me.Geb_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Barcode_BTN = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Geburtsdatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eingang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ausgang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sichtung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PatID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BetrID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Suche_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pat_NR_CB
        '
        Me.Pat_NR_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Pat_NR_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Pat_NR_CB.FormattingEnabled = True
        Me.Pat_NR_CB.Location = New System.Drawing.Point(5, 239)
        Me.Pat_NR_CB.Name = "Pat_NR_CB"
        Me.Pat_NR_CB.Size = New System.Drawing.Size(101, 21)
        Me.Pat_NR_CB.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 223)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = " Nummer"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(123, 223)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Nachname"
        '
        'Nachname_CB
        '
        Me.Nachname_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Nachname_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Nachname_CB.FormattingEnabled = True
        Me.Nachname_CB.Location = New System.Drawing.Point(112, 239)
        Me.Nachname_CB.Name = "Nachname_CB"
        Me.Nachname_CB.Size = New System.Drawing.Size(90, 21)
        Me.Nachname_CB.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(231, 223)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Vorname"
        '
        'vorname_CB
        '
        Me.vorname_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.vorname_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.vorname_CB.FormattingEnabled = True
        Me.vorname_CB.Location = New System.Drawing.Point(209, 239)
        Me.vorname_CB.Name = "vorname_CB"
        Me.vorname_CB.Size = New System.Drawing.Size(97, 21)
        Me.vorname_CB.TabIndex = 24
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(475, 223)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Suchen in:"
        '
        'Suchenin_CB
        '
        Me.Suchenin_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Suchenin_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Suchenin_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Suchenin_CB.FormattingEnabled = True
        Me.Suchenin_CB.Items.AddRange(New Object() {"Betroffenen- / Patientendokumentation", "Betroffenendokumentation", "Patientendokumentation"})
        Me.Suchenin_CB.Location = New System.Drawing.Point(408, 239)
        Me.Suchenin_CB.Name = "Suchenin_CB"
        Me.Suchenin_CB.Size = New System.Drawing.Size(223, 21)
        Me.Suchenin_CB.TabIndex = 27
        '
        'suchen_BTN
        '
        Me.suchen_BTN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.suchen_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.suchen_BTN.Location = New System.Drawing.Point(649, 227)
        Me.suchen_BTN.Name = "suchen_BTN"
        Me.suchen_BTN.Size = New System.Drawing.Size(92, 37)
        Me.suchen_BTN.TabIndex = 28
        Me.suchen_BTN.Text = "Suche starten"
        Me.suchen_BTN.UseVisualStyleBackColor = True
        '
        'anzeigen_BTN
        '
        Me.anzeigen_BTN.Enabled = False
        Me.anzeigen_BTN.Location = New System.Drawing.Point(747, 223)
        Me.anzeigen_BTN.Name = "anzeigen_BTN"
        Me.anzeigen_BTN.Size = New System.Drawing.Size(73, 41)
        Me.anzeigen_BTN.TabIndex = 29
        Me.anzeigen_BTN.Text = "anzeigen"
        Me.anzeigen_BTN.UseVisualStyleBackColor = True
        '
        'Suche_DGV
        '
        Me.Suche_DGV.AllowUserToAddRows = False
        Me.Suche_DGV.AllowUserToDeleteRows = False
        Me.Suche_DGV.AllowUserToResizeColumns = False
        Me.Suche_DGV.AllowUserToResizeRows = False
        Me.Suche_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Suche_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Suche_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Suche_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn8, Me.Geburtsdatum, Me.Eingang, Me.Ausgang, Me.Sichtung, Me.PatID, Me.BetrID})
        Me.Suche_DGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.Suche_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Suche_DGV.Location = New System.Drawing.Point(0, 0)
        Me.Suche_DGV.Name = "Suche_DGV"
        Me.Suche_DGV.RowHeadersVisible = False
        Me.Suche_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Suche_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Suche_DGV.Size = New System.Drawing.Size(928, 220)
        Me.Suche_DGV.TabIndex = 128
        '
        'Geb_TXT
        '
        Me.Geb_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Geb_TXT.Location = New System.Drawing.Point(323, 240)
        Me.Geb_TXT.Mask = "00/00/0000"
        Me.Geb_TXT.Name = "Geb_TXT"
        Me.Geb_TXT.Size = New System.Drawing.Size(60, 20)
        Me.Geb_TXT.TabIndex = 129
        Me.Geb_TXT.ValidatingType = GetType(Date)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(321, 224)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 130
        Me.Label7.Text = "Geburtsdatum"
        '
        'Barcode_BTN
        '
        Me.Barcode_BTN.BackColor = System.Drawing.SystemColors.Control
        Me.Barcode_BTN.BackgroundImage = My.Resources.Resources.Barcode_scannen
        Me.Barcode_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Barcode_BTN.Location = New System.Drawing.Point(829, 223)
        Me.Barcode_BTN.Name = "Barcode_BTN"
        Me.Barcode_BTN.Size = New System.Drawing.Size(87, 72)
        Me.Barcode_BTN.TabIndex = 365
        Me.Barcode_BTN.TabStop = False
        Me.Barcode_BTN.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 5
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn2.HeaderText = "NR"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.HeaderText = "Nachname"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 200
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn8.HeaderText = "Vorname"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 200
        '
        'Geburtsdatum
        '
        Me.Geburtsdatum.HeaderText = "Geburtsdatum"
        Me.Geburtsdatum.Name = "Geburtsdatum"
        Me.Geburtsdatum.ReadOnly = True
        '
        'Eingang
        '
        Me.Eingang.HeaderText = "Eingang"
        Me.Eingang.Name = "Eingang"
        Me.Eingang.ReadOnly = True
        '
        'Ausgang
        '
        Me.Ausgang.HeaderText = "Ausgang"
        Me.Ausgang.Name = "Ausgang"
        Me.Ausgang.ReadOnly = True
        '
        'Sichtung
        '
        Me.Sichtung.HeaderText = "Sichtung"
        Me.Sichtung.Name = "Sichtung"
        Me.Sichtung.ReadOnly = True
        Me.Sichtung.Visible = False
        '
        'PatID
        '
        Me.PatID.HeaderText = "PatID"
        Me.PatID.Name = "PatID"
        Me.PatID.Visible = False
        '
        'BetrID
        '
        Me.BetrID.HeaderText = "BetrID"
        Me.BetrID.Name = "BetrID"
        Me.BetrID.Visible = False
        '
        'PatBetroffenensuche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(928, 296)
        Me.Controls.Add(Me.Barcode_BTN)
        Me.Controls.Add(Me.Geb_TXT)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Suche_DGV)
        Me.Controls.Add(Me.anzeigen_BTN)
        Me.Controls.Add(Me.suchen_BTN)
        Me.Controls.Add(Me.Suchenin_CB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.vorname_CB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Nachname_CB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Pat_NR_CB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PatBetroffenensuche"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Patienten- / Betroffenensuche"
        CType(Me.Suche_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pat_NR_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Nachname_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents vorname_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Suchenin_CB As System.Windows.Forms.ComboBox
    Friend WithEvents suchen_BTN As System.Windows.Forms.Button
    Friend WithEvents anzeigen_BTN As System.Windows.Forms.Button
    Friend WithEvents Suche_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Geb_TXT As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Barcode_BTN As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Geburtsdatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Eingang As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ausgang As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sichtung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PatID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BetrID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
