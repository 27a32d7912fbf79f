<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Barcode128VerbrauchDrucken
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Barcode128VerbrauchDrucken))
        Me.ckb_drucken_name = New System.Windows.Forms.CheckBox()
        Me.btn_Drucken_liste = New System.Windows.Forms.Button()
        Me.ckb_drucken_funktion = New System.Windows.Forms.CheckBox()
        Me.cmb_helfer = New System.Windows.Forms.ComboBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.btn_Drucken_barcode = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.btn_verbrauch_löschen = New System.Windows.Forms.Button()
        Me.btn_verbrauch_hinzufügen = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_gruppe_bearbeiten = New System.Windows.Forms.Button()
        Me.btn_gruppe_hinzufügen = New System.Windows.Forms.Button()
        Me.btn_gruppe_löschen = New System.Windows.Forms.Button()
        Me.cmb_gruppierung = New System.Windows.Forms.ComboBox()
        Me.DGV_Verbrauch = New System.Windows.Forms.DataGridView()
        Me.HelferID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Verbrauch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Einheit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DGV_Verbrauch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ckb_drucken_name
        '
        Me.ckb_drucken_name.AutoSize = True
        Me.ckb_drucken_name.Location = New System.Drawing.Point(6, 20)
        Me.ckb_drucken_name.Name = "ckb_drucken_name"
        Me.ckb_drucken_name.Size = New System.Drawing.Size(98, 17)
        Me.ckb_drucken_name.TabIndex = 9
        Me.ckb_drucken_name.Text = "Name Drucken"
        Me.ckb_drucken_name.UseVisualStyleBackColor = True
        '
        'btn_Drucken_liste
        '
        Me.btn_Drucken_liste.BackgroundImage = My.Resources.Resources.drucker
        Me.btn_Drucken_liste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Drucken_liste.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Drucken_liste.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Drucken_liste.Location = New System.Drawing.Point(495, 280)
        Me.btn_Drucken_liste.Name = "btn_Drucken_liste"
        Me.btn_Drucken_liste.Size = New System.Drawing.Size(84, 78)
        Me.btn_Drucken_liste.TabIndex = 116
        Me.btn_Drucken_liste.TabStop = False
        Me.btn_Drucken_liste.Text = "Liste"
        Me.btn_Drucken_liste.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Drucken_liste.UseVisualStyleBackColor = True
        Me.btn_Drucken_liste.Visible = False
        '
        'ckb_drucken_funktion
        '
        Me.ckb_drucken_funktion.AutoSize = True
        Me.ckb_drucken_funktion.Location = New System.Drawing.Point(6, 43)
        Me.ckb_drucken_funktion.Name = "ckb_drucken_funktion"
        Me.ckb_drucken_funktion.Size = New System.Drawing.Size(102, 17)
        Me.ckb_drucken_funktion.TabIndex = 10
        Me.ckb_drucken_funktion.Text = "Einheit Drucken"
        Me.ckb_drucken_funktion.UseVisualStyleBackColor = True
        '
        'cmb_helfer
        '
        Me.cmb_helfer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmb_helfer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmb_helfer.FormattingEnabled = True
        Me.cmb_helfer.Location = New System.Drawing.Point(3, 228)
        Me.cmb_helfer.Name = "cmb_helfer"
        Me.cmb_helfer.Size = New System.Drawing.Size(208, 21)
        Me.cmb_helfer.TabIndex = 115
        '
        'btn_Drucken_barcode
        '
        Me.btn_Drucken_barcode.BackgroundImage = My.Resources.Resources.drucker
        Me.btn_Drucken_barcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Drucken_barcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Drucken_barcode.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Drucken_barcode.Location = New System.Drawing.Point(135, 15)
        Me.btn_Drucken_barcode.Name = "btn_Drucken_barcode"
        Me.btn_Drucken_barcode.Size = New System.Drawing.Size(84, 78)
        Me.btn_Drucken_barcode.TabIndex = 103
        Me.btn_Drucken_barcode.TabStop = False
        Me.btn_Drucken_barcode.Text = "Barcode"
        Me.btn_Drucken_barcode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Drucken_barcode.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_Drucken_barcode)
        Me.GroupBox1.Controls.Add(Me.ckb_drucken_name)
        Me.GroupBox1.Controls.Add(Me.ckb_drucken_funktion)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 255)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(225, 103)
        Me.GroupBox1.TabIndex = 118
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Barcode Drucken"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 373)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(585, 22)
        Me.StatusStrip1.TabIndex = 117
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'btn_verbrauch_löschen
        '
        Me.btn_verbrauch_löschen.Location = New System.Drawing.Point(505, 99)
        Me.btn_verbrauch_löschen.Name = "btn_verbrauch_löschen"
        Me.btn_verbrauch_löschen.Size = New System.Drawing.Size(74, 71)
        Me.btn_verbrauch_löschen.TabIndex = 114
        Me.btn_verbrauch_löschen.Text = "Verbrauch Löschen"
        Me.btn_verbrauch_löschen.UseVisualStyleBackColor = True
        '
        'btn_verbrauch_hinzufügen
        '
        Me.btn_verbrauch_hinzufügen.Location = New System.Drawing.Point(217, 226)
        Me.btn_verbrauch_hinzufügen.Name = "btn_verbrauch_hinzufügen"
        Me.btn_verbrauch_hinzufügen.Size = New System.Drawing.Size(129, 23)
        Me.btn_verbrauch_hinzufügen.TabIndex = 113
        Me.btn_verbrauch_hinzufügen.Text = "Verbrauch Hinzufügen"
        Me.btn_verbrauch_hinzufügen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "Aktuelle Liste:"
        '
        'btn_gruppe_bearbeiten
        '
        Me.btn_gruppe_bearbeiten.Location = New System.Drawing.Point(282, 5)
        Me.btn_gruppe_bearbeiten.Name = "btn_gruppe_bearbeiten"
        Me.btn_gruppe_bearbeiten.Size = New System.Drawing.Size(129, 23)
        Me.btn_gruppe_bearbeiten.TabIndex = 110
        Me.btn_gruppe_bearbeiten.Text = "Gruppenname Ändern"
        Me.btn_gruppe_bearbeiten.UseVisualStyleBackColor = True
        '
        'btn_gruppe_hinzufügen
        '
        Me.btn_gruppe_hinzufügen.Location = New System.Drawing.Point(147, 5)
        Me.btn_gruppe_hinzufügen.Name = "btn_gruppe_hinzufügen"
        Me.btn_gruppe_hinzufügen.Size = New System.Drawing.Size(129, 23)
        Me.btn_gruppe_hinzufügen.TabIndex = 109
        Me.btn_gruppe_hinzufügen.Text = "Gruppe Hinzufügen"
        Me.btn_gruppe_hinzufügen.UseVisualStyleBackColor = True
        '
        'btn_gruppe_löschen
        '
        Me.btn_gruppe_löschen.Location = New System.Drawing.Point(417, 5)
        Me.btn_gruppe_löschen.Name = "btn_gruppe_löschen"
        Me.btn_gruppe_löschen.Size = New System.Drawing.Size(129, 23)
        Me.btn_gruppe_löschen.TabIndex = 111
        Me.btn_gruppe_löschen.Text = "Gruppe Löschen"
        Me.btn_gruppe_löschen.UseVisualStyleBackColor = True
        '
        'cmb_gruppierung
        '
        Me.cmb_gruppierung.FormattingEnabled = True
        Me.cmb_gruppierung.Location = New System.Drawing.Point(3, 7)
        Me.cmb_gruppierung.Name = "cmb_gruppierung"
        Me.cmb_gruppierung.Size = New System.Drawing.Size(129, 21)
        Me.cmb_gruppierung.TabIndex = 108
        '
        'DGV_Verbrauch
        '
        Me.DGV_Verbrauch.AllowUserToAddRows = False
        Me.DGV_Verbrauch.AllowUserToDeleteRows = False
        Me.DGV_Verbrauch.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DGV_Verbrauch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Verbrauch.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HelferID, Me.Barcode, Me.Verbrauch, Me.Einheit})
        Me.DGV_Verbrauch.Location = New System.Drawing.Point(3, 59)
        Me.DGV_Verbrauch.MultiSelect = False
        Me.DGV_Verbrauch.Name = "DGV_Verbrauch"
        Me.DGV_Verbrauch.ReadOnly = True
        Me.DGV_Verbrauch.RowHeadersWidth = 20
        Me.DGV_Verbrauch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Verbrauch.ShowEditingIcon = False
        Me.DGV_Verbrauch.Size = New System.Drawing.Size(496, 150)
        Me.DGV_Verbrauch.TabIndex = 107
        '
        'HelferID
        '
        Me.HelferID.HeaderText = "HelferID"
        Me.HelferID.Name = "HelferID"
        Me.HelferID.ReadOnly = True
        Me.HelferID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HelferID.Visible = False
        '
        'Barcode
        '
        Me.Barcode.HeaderText = "Barcode"
        Me.Barcode.MinimumWidth = 50
        Me.Barcode.Name = "Barcode"
        Me.Barcode.ReadOnly = True
        Me.Barcode.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Barcode.Visible = False
        '
        'Verbrauch
        '
        Me.Verbrauch.HeaderText = "Verbrauch"
        Me.Verbrauch.MinimumWidth = 150
        Me.Verbrauch.Name = "Verbrauch"
        Me.Verbrauch.ReadOnly = True
        Me.Verbrauch.Width = 150
        '
        'Einheit
        '
        Me.Einheit.HeaderText = "Einheit"
        Me.Einheit.Name = "Einheit"
        Me.Einheit.ReadOnly = True
        '
        'Barcode128VerbrauchDrucken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 395)
        Me.Controls.Add(Me.btn_Drucken_liste)
        Me.Controls.Add(Me.cmb_helfer)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btn_verbrauch_löschen)
        Me.Controls.Add(Me.btn_verbrauch_hinzufügen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_gruppe_bearbeiten)
        Me.Controls.Add(Me.btn_gruppe_hinzufügen)
        Me.Controls.Add(Me.btn_gruppe_löschen)
        Me.Controls.Add(Me.cmb_gruppierung)
        Me.Controls.Add(Me.DGV_Verbrauch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Barcode128VerbrauchDrucken"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Barcode Verbrauch Drucken"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.DGV_Verbrauch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ckb_drucken_name As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Drucken_liste As System.Windows.Forms.Button
    Friend WithEvents ckb_drucken_funktion As System.Windows.Forms.CheckBox
    Friend WithEvents cmb_helfer As System.Windows.Forms.ComboBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents btn_Drucken_barcode As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents btn_verbrauch_löschen As System.Windows.Forms.Button
    Friend WithEvents btn_verbrauch_hinzufügen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_gruppe_bearbeiten As System.Windows.Forms.Button
    Friend WithEvents btn_gruppe_hinzufügen As System.Windows.Forms.Button
    Friend WithEvents btn_gruppe_löschen As System.Windows.Forms.Button
    Friend WithEvents cmb_gruppierung As System.Windows.Forms.ComboBox
    Friend WithEvents DGV_Verbrauch As System.Windows.Forms.DataGridView
    Friend WithEvents HelferID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Verbrauch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Einheit As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
