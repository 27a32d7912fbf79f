<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sanitätswachdienst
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sanitätswachdienst))
        Me.EVT_GB = New System.Windows.Forms.GroupBox()
        Me.FZ_GB = New System.Windows.Forms.GroupBox()
        Me.FZ_Bearbeiten_PNL = New System.Windows.Forms.Panel()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.abbruch_BTN = New System.Windows.Forms.Button()
        Me.FZ_speichern_BTN = New System.Windows.Forms.Button()
        Me.FZ_Eintragen_BTN = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Fahrzeuge_zugeteilt_DGV = New System.Windows.Forms.DataGridView()
        Me.Funkrufname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Fahrzeuge_PNL = New System.Windows.Forms.Panel()
        Me.UHS_GB = New System.Windows.Forms.GroupBox()
        Me.Neu_UHS_BTN = New System.Windows.Forms.Button()
        Me.Neu_EVT__BTN = New System.Windows.Forms.Button()
        Me.neuerEinsatz_BTN = New System.Windows.Forms.Button()
        Me.Patientensuche_BTN = New System.Windows.Forms.Button()
        Me.beendete_EVT_CB = New System.Windows.Forms.CheckBox()
        Me.Fahrzeuge_anpassen_BTN = New System.Windows.Forms.Button()
        Me.neuer_Patient_BTN = New System.Windows.Forms.Button()
        Me.UhS_Panel = New Einsatzstellenverwaltung.UHS_EVT_Panel()
        Me.Funkrufname_CB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.Fahrzeugpanel1 = New Einsatzstellenverwaltung.Fahrzeugpanel()
        Me.EVT_Panel = New Einsatzstellenverwaltung.UHS_EVT_Panel()
        Me.EVT_GB.SuspendLayout()
        Me.FZ_GB.SuspendLayout()
        Me.FZ_Bearbeiten_PNL.SuspendLayout()
        CType(Me.Fahrzeuge_zugeteilt_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fahrzeuge_PNL.SuspendLayout()
        Me.UHS_GB.SuspendLayout()
        Me.SuspendLayout()
        '
        'EVT_GB
        '
        Me.EVT_GB.Controls.Add(Me.EVT_Panel)
        Me.EVT_GB.Location = New System.Drawing.Point(3, 3)
        Me.EVT_GB.Name = "EVT_GB"
        Me.EVT_GB.Size = New System.Drawing.Size(354, 619)
        Me.EVT_GB.TabIndex = 0
        Me.EVT_GB.TabStop = False
        Me.EVT_GB.Text = "EVT"
        '
        'FZ_GB
        '
        Me.FZ_GB.Controls.Add(Me.FZ_Bearbeiten_PNL)
        Me.FZ_GB.Controls.Add(Me.Fahrzeuge_PNL)
        Me.FZ_GB.Location = New System.Drawing.Point(363, 3)
        Me.FZ_GB.Name = "FZ_GB"
        Me.FZ_GB.Size = New System.Drawing.Size(322, 619)
        Me.FZ_GB.TabIndex = 1
        Me.FZ_GB.TabStop = False
        Me.FZ_GB.Text = "Fahrzeuge"
        '
        'FZ_Bearbeiten_PNL
        '
        Me.FZ_Bearbeiten_PNL.Controls.Add(Me.Funkrufname_CB)
        Me.FZ_Bearbeiten_PNL.Controls.Add(Me.Löschen_BTN)
        Me.FZ_Bearbeiten_PNL.Controls.Add(Me.abbruch_BTN)
        Me.FZ_Bearbeiten_PNL.Controls.Add(Me.FZ_speichern_BTN)
        Me.FZ_Bearbeiten_PNL.Controls.Add(Me.FZ_Eintragen_BTN)
        Me.FZ_Bearbeiten_PNL.Controls.Add(Me.Label2)
        Me.FZ_Bearbeiten_PNL.Controls.Add(Me.Fahrzeuge_zugeteilt_DGV)
        Me.FZ_Bearbeiten_PNL.Controls.Add(Me.Label1)
        Me.FZ_Bearbeiten_PNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FZ_Bearbeiten_PNL.Location = New System.Drawing.Point(3, 16)
        Me.FZ_Bearbeiten_PNL.Name = "FZ_Bearbeiten_PNL"
        Me.FZ_Bearbeiten_PNL.Size = New System.Drawing.Size(316, 600)
        Me.FZ_Bearbeiten_PNL.TabIndex = 1
        Me.FZ_Bearbeiten_PNL.Visible = False
        '
        'Löschen_BTN
        '
        Me.Löschen_BTN.Enabled = False
        Me.Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Löschen_BTN.Image = CType(resources.GetObject("Löschen_BTN.Image"), System.Drawing.Image)
        Me.Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Löschen_BTN.Location = New System.Drawing.Point(3, 574)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(131, 23)
        Me.Löschen_BTN.TabIndex = 145
        Me.Löschen_BTN.TabStop = False
        Me.Löschen_BTN.Text = "Fahrzeug entfernen"
        Me.Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Löschen_BTN.UseVisualStyleBackColor = True
        '
        'abbruch_BTN
        '
        Me.abbruch_BTN.BackColor = System.Drawing.Color.Orange
        Me.abbruch_BTN.Location = New System.Drawing.Point(140, 574)
        Me.abbruch_BTN.Name = "abbruch_BTN"
        Me.abbruch_BTN.Size = New System.Drawing.Size(83, 23)
        Me.abbruch_BTN.TabIndex = 136
        Me.abbruch_BTN.TabStop = False
        Me.abbruch_BTN.Text = "abbrechen"
        Me.abbruch_BTN.UseVisualStyleBackColor = False
        '
        'FZ_speichern_BTN
        '
        Me.FZ_speichern_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FZ_speichern_BTN.Image = CType(resources.GetObject("FZ_speichern_BTN.Image"), System.Drawing.Image)
        Me.FZ_speichern_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FZ_speichern_BTN.Location = New System.Drawing.Point(229, 574)
        Me.FZ_speichern_BTN.Name = "FZ_speichern_BTN"
        Me.FZ_speichern_BTN.Size = New System.Drawing.Size(81, 23)
        Me.FZ_speichern_BTN.TabIndex = 135
        Me.FZ_speichern_BTN.TabStop = False
        Me.FZ_speichern_BTN.Text = "Speichern"
        Me.FZ_speichern_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FZ_speichern_BTN.UseVisualStyleBackColor = True
        '
        'FZ_Eintragen_BTN
        '
        Me.FZ_Eintragen_BTN.Location = New System.Drawing.Point(201, 30)
        Me.FZ_Eintragen_BTN.Name = "FZ_Eintragen_BTN"
        Me.FZ_Eintragen_BTN.Size = New System.Drawing.Size(75, 23)
        Me.FZ_Eintragen_BTN.TabIndex = 134
        Me.FZ_Eintragen_BTN.Text = "eintragen"
        Me.FZ_Eintragen_BTN.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 133
        Me.Label2.Text = "Zugeilt"
        '
        'Fahrzeuge_zugeteilt_DGV
        '
        Me.Fahrzeuge_zugeteilt_DGV.AllowUserToAddRows = False
        Me.Fahrzeuge_zugeteilt_DGV.AllowUserToDeleteRows = False
        Me.Fahrzeuge_zugeteilt_DGV.AllowUserToResizeColumns = False
        Me.Fahrzeuge_zugeteilt_DGV.AllowUserToResizeRows = False
        Me.Fahrzeuge_zugeteilt_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Fahrzeuge_zugeteilt_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Fahrzeuge_zugeteilt_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Fahrzeuge_zugeteilt_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Funkrufname})
        Me.Fahrzeuge_zugeteilt_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Fahrzeuge_zugeteilt_DGV.Location = New System.Drawing.Point(3, 81)
        Me.Fahrzeuge_zugeteilt_DGV.MultiSelect = False
        Me.Fahrzeuge_zugeteilt_DGV.Name = "Fahrzeuge_zugeteilt_DGV"
        Me.Fahrzeuge_zugeteilt_DGV.RowHeadersVisible = False
        Me.Fahrzeuge_zugeteilt_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Fahrzeuge_zugeteilt_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Fahrzeuge_zugeteilt_DGV.Size = New System.Drawing.Size(307, 487)
        Me.Fahrzeuge_zugeteilt_DGV.TabIndex = 132
        '
        'Funkrufname
        '
        Me.Funkrufname.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Funkrufname.HeaderText = "Funkrufname"
        Me.Funkrufname.Name = "Funkrufname"
        Me.Funkrufname.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "Funkrufname"
        '
        'Fahrzeuge_PNL
        '
        Me.Fahrzeuge_PNL.AllowDrop = True
        Me.Fahrzeuge_PNL.AutoScroll = True
        Me.Fahrzeuge_PNL.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Fahrzeuge_PNL.Controls.Add(Me.Fahrzeugpanel1)
        Me.Fahrzeuge_PNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fahrzeuge_PNL.Location = New System.Drawing.Point(3, 16)
        Me.Fahrzeuge_PNL.Name = "Fahrzeuge_PNL"
        Me.Fahrzeuge_PNL.Size = New System.Drawing.Size(316, 600)
        Me.Fahrzeuge_PNL.TabIndex = 1
        '
        'UHS_GB
        '
        Me.UHS_GB.Controls.Add(Me.UhS_Panel)
        Me.UHS_GB.Location = New System.Drawing.Point(691, 3)
        Me.UHS_GB.Name = "UHS_GB"
        Me.UHS_GB.Size = New System.Drawing.Size(286, 619)
        Me.UHS_GB.TabIndex = 2
        Me.UHS_GB.TabStop = False
        Me.UHS_GB.Text = "UHS"
        '
        'Neu_UHS_BTN
        '
        Me.Neu_UHS_BTN.BackColor = System.Drawing.Color.Red
        Me.Neu_UHS_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Neu_UHS_BTN.Image = CType(resources.GetObject("Neu_UHS_BTN.Image"), System.Drawing.Image)
        Me.Neu_UHS_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Neu_UHS_BTN.Location = New System.Drawing.Point(691, 628)
        Me.Neu_UHS_BTN.Name = "Neu_UHS_BTN"
        Me.Neu_UHS_BTN.Size = New System.Drawing.Size(103, 23)
        Me.Neu_UHS_BTN.TabIndex = 353
        Me.Neu_UHS_BTN.TabStop = False
        Me.Neu_UHS_BTN.Text = "Neue UHS"
        Me.Neu_UHS_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Neu_UHS_BTN.UseVisualStyleBackColor = False
        '
        'Neu_EVT__BTN
        '
        Me.Neu_EVT__BTN.BackColor = System.Drawing.Color.Red
        Me.Neu_EVT__BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Neu_EVT__BTN.Image = CType(resources.GetObject("Neu_EVT__BTN.Image"), System.Drawing.Image)
        Me.Neu_EVT__BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Neu_EVT__BTN.Location = New System.Drawing.Point(3, 625)
        Me.Neu_EVT__BTN.Name = "Neu_EVT__BTN"
        Me.Neu_EVT__BTN.Size = New System.Drawing.Size(97, 23)
        Me.Neu_EVT__BTN.TabIndex = 352
        Me.Neu_EVT__BTN.TabStop = False
        Me.Neu_EVT__BTN.Text = "Neues EVT "
        Me.Neu_EVT__BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Neu_EVT__BTN.UseVisualStyleBackColor = False
        '
        'neuerEinsatz_BTN
        '
        Me.neuerEinsatz_BTN.BackColor = System.Drawing.Color.Red
        Me.neuerEinsatz_BTN.Cursor = System.Windows.Forms.Cursors.Default
        Me.neuerEinsatz_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.neuerEinsatz_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.neuerEinsatz_BTN.Location = New System.Drawing.Point(363, 657)
        Me.neuerEinsatz_BTN.Name = "neuerEinsatz_BTN"
        Me.neuerEinsatz_BTN.Size = New System.Drawing.Size(322, 23)
        Me.neuerEinsatz_BTN.TabIndex = 354
        Me.neuerEinsatz_BTN.Text = "&Neuen Einsatz erstellen"
        Me.neuerEinsatz_BTN.UseVisualStyleBackColor = False
        '
        'Patientensuche_BTN
        '
        Me.Patientensuche_BTN.Location = New System.Drawing.Point(800, 628)
        Me.Patientensuche_BTN.Name = "Patientensuche_BTN"
        Me.Patientensuche_BTN.Size = New System.Drawing.Size(177, 23)
        Me.Patientensuche_BTN.TabIndex = 355
        Me.Patientensuche_BTN.Text = "Patientensuche"
        Me.Patientensuche_BTN.UseVisualStyleBackColor = True
        '
        'beendete_EVT_CB
        '
        Me.beendete_EVT_CB.AutoSize = True
        Me.beendete_EVT_CB.Location = New System.Drawing.Point(106, 629)
        Me.beendete_EVT_CB.Name = "beendete_EVT_CB"
        Me.beendete_EVT_CB.Size = New System.Drawing.Size(142, 17)
        Me.beendete_EVT_CB.TabIndex = 356
        Me.beendete_EVT_CB.Text = "Beendete EVT anzeigen"
        Me.beendete_EVT_CB.UseVisualStyleBackColor = True
        '
        'Fahrzeuge_anpassen_BTN
        '
        Me.Fahrzeuge_anpassen_BTN.Location = New System.Drawing.Point(363, 628)
        Me.Fahrzeuge_anpassen_BTN.Name = "Fahrzeuge_anpassen_BTN"
        Me.Fahrzeuge_anpassen_BTN.Size = New System.Drawing.Size(322, 23)
        Me.Fahrzeuge_anpassen_BTN.TabIndex = 357
        Me.Fahrzeuge_anpassen_BTN.Text = "Fahrzeugübersicht anpassen"
        Me.Fahrzeuge_anpassen_BTN.UseVisualStyleBackColor = True
        '
        'neuer_Patient_BTN
        '
        Me.neuer_Patient_BTN.Location = New System.Drawing.Point(800, 657)
        Me.neuer_Patient_BTN.Name = "neuer_Patient_BTN"
        Me.neuer_Patient_BTN.Size = New System.Drawing.Size(177, 23)
        Me.neuer_Patient_BTN.TabIndex = 358
        Me.neuer_Patient_BTN.Text = "Neuen Patient aufnehmen"
        Me.neuer_Patient_BTN.UseVisualStyleBackColor = True
        '
        'UhS_Panel
        '
        Me.UhS_Panel.beendete = False
        Me.UhS_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UhS_Panel.Location = New System.Drawing.Point(3, 16)
        Me.UhS_Panel.Name = "UhS_Panel"
        Me.UhS_Panel.Size = New System.Drawing.Size(280, 600)
        Me.UhS_Panel.TabIndex = 0
        Me.UhS_Panel.Typ = Einsatzstellenverwaltung.UHS_EVT_Panel.Typ_enum.UHS
        '
        'Funkrufname_CB
        '
        Me.Funkrufname_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Funkrufname_CB.FilterRule = Nothing
        Me.Funkrufname_CB.FormattingEnabled = True
        Me.Funkrufname_CB.Location = New System.Drawing.Point(25, 32)
        Me.Funkrufname_CB.MaxDropDownItems = 5
        Me.Funkrufname_CB.Name = "Funkrufname_CB"
        Me.Funkrufname_CB.PropertySelector = Nothing
        Me.Funkrufname_CB.Size = New System.Drawing.Size(170, 21)
        Me.Funkrufname_CB.Sorted = True
        Me.Funkrufname_CB.SuggestBoxHeight = 50
        Me.Funkrufname_CB.SuggestListOrderRule = Nothing
        Me.Funkrufname_CB.TabIndex = 148
        '
        'Fahrzeugpanel1
        '
        Me.Fahrzeugpanel1.BackColor = System.Drawing.SystemColors.Control
        Me.Fahrzeugpanel1.bearbeiten = False
        Me.Fahrzeugpanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fahrzeugpanel1.Einsatz = Nothing
        Me.Fahrzeugpanel1.GUI = False
        Me.Fahrzeugpanel1.List = CType(resources.GetObject("Fahrzeugpanel1.List"), System.Collections.Generic.List(Of String))
        Me.Fahrzeugpanel1.Location = New System.Drawing.Point(0, 0)
        Me.Fahrzeugpanel1.Name = "Fahrzeugpanel1"
        Me.Fahrzeugpanel1.Page = Nothing
        Me.Fahrzeugpanel1.parameter = Einsatzstellenverwaltung.Fahrzeugpanel.e_parameter.none
        Me.Fahrzeugpanel1.Size = New System.Drawing.Size(316, 600)
        Me.Fahrzeugpanel1.TabIndex = 0
        Me.Fahrzeugpanel1.Where = Nothing
        '
        'EVT_Panel
        '
        Me.EVT_Panel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.EVT_Panel.beendete = False
        Me.EVT_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EVT_Panel.Location = New System.Drawing.Point(3, 16)
        Me.EVT_Panel.Name = "EVT_Panel"
        Me.EVT_Panel.Size = New System.Drawing.Size(348, 600)
        Me.EVT_Panel.TabIndex = 0
        Me.EVT_Panel.Typ = Einsatzstellenverwaltung.UHS_EVT_Panel.Typ_enum.EVT
        '
        'Sanitätswachdienst
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.neuer_Patient_BTN)
        Me.Controls.Add(Me.Fahrzeuge_anpassen_BTN)
        Me.Controls.Add(Me.beendete_EVT_CB)
        Me.Controls.Add(Me.Patientensuche_BTN)
        Me.Controls.Add(Me.neuerEinsatz_BTN)
        Me.Controls.Add(Me.Neu_UHS_BTN)
        Me.Controls.Add(Me.Neu_EVT__BTN)
        Me.Controls.Add(Me.UHS_GB)
        Me.Controls.Add(Me.FZ_GB)
        Me.Controls.Add(Me.EVT_GB)
        Me.Name = "Sanitätswachdienst"
        Me.Size = New System.Drawing.Size(980, 692)
        Me.EVT_GB.ResumeLayout(False)
        Me.FZ_GB.ResumeLayout(False)
        Me.FZ_Bearbeiten_PNL.ResumeLayout(False)
        Me.FZ_Bearbeiten_PNL.PerformLayout()
        CType(Me.Fahrzeuge_zugeteilt_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fahrzeuge_PNL.ResumeLayout(False)
        Me.UHS_GB.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents EVT_GB As GroupBox
    Friend WithEvents FZ_GB As GroupBox
    Friend WithEvents UHS_GB As GroupBox
    Friend WithEvents Neu_EVT__BTN As Button
    Friend WithEvents Neu_UHS_BTN As Button
    Friend WithEvents Fahrzeuge_PNL As Panel
    Friend WithEvents neuerEinsatz_BTN As Button
    Friend WithEvents Patientensuche_BTN As Button
    Friend WithEvents beendete_EVT_CB As CheckBox
    Friend WithEvents Fahrzeugpanel1 As Fahrzeugpanel
    Friend WithEvents FZ_Bearbeiten_PNL As Panel
    Friend WithEvents Fahrzeuge_anpassen_BTN As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents FZ_Eintragen_BTN As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Fahrzeuge_zugeteilt_DGV As DataGridView
    Friend WithEvents FZ_speichern_BTN As Button
    Friend WithEvents abbruch_BTN As Button
    Friend WithEvents Löschen_BTN As Button
    Friend WithEvents EVT_Panel As UHS_EVT_Panel
    Friend WithEvents UhS_Panel As UHS_EVT_Panel
    Friend WithEvents Funkrufname_CB As AutoCompleteComboBox.SuggestComboBox
    Friend WithEvents neuer_Patient_BTN As Button
    Friend WithEvents Funkrufname As DataGridViewTextBoxColumn
End Class
