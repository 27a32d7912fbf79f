<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Barcode128HelferDrucken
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Barcode128HelferDrucken))
        Me.DGV_Helfer = New System.Windows.Forms.DataGridView()
        Me.HelferID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Helfername = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Funktion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Organisation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BOSTyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmb_gruppierung = New System.Windows.Forms.ComboBox()
        Me.btn_gruppe_hinzufügen = New System.Windows.Forms.Button()
        Me.btn_gruppe_bearbeiten = New System.Windows.Forms.Button()
        Me.btn_gruppe_löschen = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_helfer_hinzufügen = New System.Windows.Forms.Button()
        Me.btn_helfer_löschen = New System.Windows.Forms.Button()
        Me.cmb_helfer = New System.Windows.Forms.ComboBox()
        Me.ckb_drucken_name = New System.Windows.Forms.CheckBox()
        Me.ckb_drucken_funktion = New System.Windows.Forms.CheckBox()
        Me.ckb_drucken_organisation = New System.Windows.Forms.CheckBox()
        Me.ckb_drucken_bostyp = New System.Windows.Forms.CheckBox()
        Me.btn_Drucken_barcode = New System.Windows.Forms.Button()
        Me.btn_Drucken_liste = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        CType(Me.DGV_Helfer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV_Helfer
        '
        Me.DGV_Helfer.AllowUserToAddRows = False
        Me.DGV_Helfer.AllowUserToDeleteRows = False
        Me.DGV_Helfer.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DGV_Helfer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Helfer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HelferID, Me.Barcode, Me.Helfername, Me.Funktion, Me.Organisation, Me.BOSTyp})
        Me.DGV_Helfer.Location = New System.Drawing.Point(12, 64)
        Me.DGV_Helfer.MultiSelect = False
        Me.DGV_Helfer.Name = "DGV_Helfer"
        Me.DGV_Helfer.ReadOnly = True
        Me.DGV_Helfer.RowHeadersWidth = 20
        Me.DGV_Helfer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Helfer.ShowEditingIcon = False
        Me.DGV_Helfer.Size = New System.Drawing.Size(496, 150)
        Me.DGV_Helfer.TabIndex = 0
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
        'Helfername
        '
        Me.Helfername.HeaderText = "Helfername"
        Me.Helfername.MinimumWidth = 150
        Me.Helfername.Name = "Helfername"
        Me.Helfername.ReadOnly = True
        Me.Helfername.Width = 150
        '
        'Funktion
        '
        Me.Funktion.HeaderText = "Funktion"
        Me.Funktion.Name = "Funktion"
        Me.Funktion.ReadOnly = True
        '
        'Organisation
        '
        Me.Organisation.HeaderText = "Organisation"
        Me.Organisation.Name = "Organisation"
        Me.Organisation.ReadOnly = True
        '
        'BOSTyp
        '
        Me.BOSTyp.HeaderText = "BOSTyp"
        Me.BOSTyp.Name = "BOSTyp"
        Me.BOSTyp.ReadOnly = True
        '
        'cmb_gruppierung
        '
        Me.cmb_gruppierung.FormattingEnabled = True
        Me.cmb_gruppierung.Location = New System.Drawing.Point(12, 12)
        Me.cmb_gruppierung.Name = "cmb_gruppierung"
        Me.cmb_gruppierung.Size = New System.Drawing.Size(129, 21)
        Me.cmb_gruppierung.TabIndex = 1
        '
        'btn_gruppe_hinzufügen
        '
        Me.btn_gruppe_hinzufügen.Location = New System.Drawing.Point(156, 10)
        Me.btn_gruppe_hinzufügen.Name = "btn_gruppe_hinzufügen"
        Me.btn_gruppe_hinzufügen.Size = New System.Drawing.Size(129, 23)
        Me.btn_gruppe_hinzufügen.TabIndex = 2
        Me.btn_gruppe_hinzufügen.Text = "Gruppe Hinzufügen"
        Me.btn_gruppe_hinzufügen.UseVisualStyleBackColor = True
        '
        'btn_gruppe_bearbeiten
        '
        Me.btn_gruppe_bearbeiten.Location = New System.Drawing.Point(291, 10)
        Me.btn_gruppe_bearbeiten.Name = "btn_gruppe_bearbeiten"
        Me.btn_gruppe_bearbeiten.Size = New System.Drawing.Size(129, 23)
        Me.btn_gruppe_bearbeiten.TabIndex = 3
        Me.btn_gruppe_bearbeiten.Text = "Gruppenname Ändern"
        Me.btn_gruppe_bearbeiten.UseVisualStyleBackColor = True
        '
        'btn_gruppe_löschen
        '
        Me.btn_gruppe_löschen.Location = New System.Drawing.Point(426, 10)
        Me.btn_gruppe_löschen.Name = "btn_gruppe_löschen"
        Me.btn_gruppe_löschen.Size = New System.Drawing.Size(129, 23)
        Me.btn_gruppe_löschen.TabIndex = 4
        Me.btn_gruppe_löschen.Text = "Gruppe Löschen"
        Me.btn_gruppe_löschen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Aktuelle Liste:"
        '
        'btn_helfer_hinzufügen
        '
        Me.btn_helfer_hinzufügen.Location = New System.Drawing.Point(226, 231)
        Me.btn_helfer_hinzufügen.Name = "btn_helfer_hinzufügen"
        Me.btn_helfer_hinzufügen.Size = New System.Drawing.Size(129, 23)
        Me.btn_helfer_hinzufügen.TabIndex = 6
        Me.btn_helfer_hinzufügen.Text = "Helfer Hinzufügen"
        Me.btn_helfer_hinzufügen.UseVisualStyleBackColor = True
        '
        'btn_helfer_löschen
        '
        Me.btn_helfer_löschen.Location = New System.Drawing.Point(514, 104)
        Me.btn_helfer_löschen.Name = "btn_helfer_löschen"
        Me.btn_helfer_löschen.Size = New System.Drawing.Size(74, 71)
        Me.btn_helfer_löschen.TabIndex = 7
        Me.btn_helfer_löschen.Text = "Helfer Löschen"
        Me.btn_helfer_löschen.UseVisualStyleBackColor = True
        '
        'cmb_helfer
        '
        Me.cmb_helfer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmb_helfer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmb_helfer.FormattingEnabled = True
        Me.cmb_helfer.Location = New System.Drawing.Point(12, 233)
        Me.cmb_helfer.Name = "cmb_helfer"
        Me.cmb_helfer.Size = New System.Drawing.Size(208, 21)
        Me.cmb_helfer.TabIndex = 8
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
        'ckb_drucken_funktion
        '
        Me.ckb_drucken_funktion.AutoSize = True
        Me.ckb_drucken_funktion.Location = New System.Drawing.Point(6, 43)
        Me.ckb_drucken_funktion.Name = "ckb_drucken_funktion"
        Me.ckb_drucken_funktion.Size = New System.Drawing.Size(111, 17)
        Me.ckb_drucken_funktion.TabIndex = 10
        Me.ckb_drucken_funktion.Text = "Funktion Drucken"
        Me.ckb_drucken_funktion.UseVisualStyleBackColor = True
        '
        'ckb_drucken_organisation
        '
        Me.ckb_drucken_organisation.AutoSize = True
        Me.ckb_drucken_organisation.Location = New System.Drawing.Point(6, 66)
        Me.ckb_drucken_organisation.Name = "ckb_drucken_organisation"
        Me.ckb_drucken_organisation.Size = New System.Drawing.Size(129, 17)
        Me.ckb_drucken_organisation.TabIndex = 11
        Me.ckb_drucken_organisation.Text = "Organisation Drucken"
        Me.ckb_drucken_organisation.UseVisualStyleBackColor = True
        '
        'ckb_drucken_bostyp
        '
        Me.ckb_drucken_bostyp.AutoSize = True
        Me.ckb_drucken_bostyp.Location = New System.Drawing.Point(6, 89)
        Me.ckb_drucken_bostyp.Name = "ckb_drucken_bostyp"
        Me.ckb_drucken_bostyp.Size = New System.Drawing.Size(110, 17)
        Me.ckb_drucken_bostyp.TabIndex = 12
        Me.ckb_drucken_bostyp.Text = "BOSTyp Drucken"
        Me.ckb_drucken_bostyp.UseVisualStyleBackColor = True
        '
        'btn_Drucken_barcode
        '
        Me.btn_Drucken_barcode.BackgroundImage = My.Resources.Resources.drucker
        Me.btn_Drucken_barcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Drucken_barcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Drucken_barcode.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Drucken_barcode.Location = New System.Drawing.Point(133, 25)
        Me.btn_Drucken_barcode.Name = "btn_Drucken_barcode"
        Me.btn_Drucken_barcode.Size = New System.Drawing.Size(84, 78)
        Me.btn_Drucken_barcode.TabIndex = 103
        Me.btn_Drucken_barcode.TabStop = False
        Me.btn_Drucken_barcode.Text = "Barcode"
        Me.btn_Drucken_barcode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Drucken_barcode.UseVisualStyleBackColor = True
        '
        'btn_Drucken_liste
        '
        Me.btn_Drucken_liste.BackgroundImage = My.Resources.Resources.drucker
        Me.btn_Drucken_liste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Drucken_liste.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Drucken_liste.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Drucken_liste.Location = New System.Drawing.Point(504, 285)
        Me.btn_Drucken_liste.Name = "btn_Drucken_liste"
        Me.btn_Drucken_liste.Size = New System.Drawing.Size(84, 78)
        Me.btn_Drucken_liste.TabIndex = 104
        Me.btn_Drucken_liste.TabStop = False
        Me.btn_Drucken_liste.Text = "Liste"
        Me.btn_Drucken_liste.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Drucken_liste.UseVisualStyleBackColor = True
        Me.btn_Drucken_liste.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 379)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(591, 22)
        Me.StatusStrip1.TabIndex = 105
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_Drucken_barcode)
        Me.GroupBox1.Controls.Add(Me.ckb_drucken_name)
        Me.GroupBox1.Controls.Add(Me.ckb_drucken_funktion)
        Me.GroupBox1.Controls.Add(Me.ckb_drucken_bostyp)
        Me.GroupBox1.Controls.Add(Me.ckb_drucken_organisation)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 260)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(225, 115)
        Me.GroupBox1.TabIndex = 106
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Barcode Drucken"
        '
        'Barcode128HelferDrucken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(591, 401)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btn_Drucken_liste)
        Me.Controls.Add(Me.cmb_helfer)
        Me.Controls.Add(Me.btn_helfer_löschen)
        Me.Controls.Add(Me.btn_helfer_hinzufügen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_gruppe_löschen)
        Me.Controls.Add(Me.btn_gruppe_bearbeiten)
        Me.Controls.Add(Me.btn_gruppe_hinzufügen)
        Me.Controls.Add(Me.cmb_gruppierung)
        Me.Controls.Add(Me.DGV_Helfer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Barcode128HelferDrucken"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Barcode Helfer Drucken"
        CType(Me.DGV_Helfer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV_Helfer As System.Windows.Forms.DataGridView
    Friend WithEvents cmb_gruppierung As System.Windows.Forms.ComboBox
    Friend WithEvents btn_gruppe_hinzufügen As System.Windows.Forms.Button
    Friend WithEvents btn_gruppe_bearbeiten As System.Windows.Forms.Button
    Friend WithEvents btn_gruppe_löschen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_helfer_hinzufügen As System.Windows.Forms.Button
    Friend WithEvents btn_helfer_löschen As System.Windows.Forms.Button
    Friend WithEvents cmb_helfer As System.Windows.Forms.ComboBox
    Friend WithEvents ckb_drucken_name As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_drucken_funktion As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_drucken_organisation As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_drucken_bostyp As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Drucken_barcode As System.Windows.Forms.Button
    Friend WithEvents btn_Drucken_liste As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents HelferID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Helfername As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Funktion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Organisation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BOSTyp As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
