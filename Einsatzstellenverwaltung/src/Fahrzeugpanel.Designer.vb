<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Fahrzeugpanel
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Fahrzeug_PNL = New System.Windows.Forms.Panel()
        Me.Bearbeiten_CB = New System.Windows.Forms.CheckBox()
        Me.Control_PNL = New System.Windows.Forms.Panel()
        Me.Standort_Visible = New System.Windows.Forms.CheckBox()
        Me.BOS_Visible = New System.Windows.Forms.CheckBox()
        Me.Typ_Visible = New System.Windows.Forms.CheckBox()
        Me.Stärke_Visible = New System.Windows.Forms.CheckBox()
        Me.Anpassen_BTN = New System.Windows.Forms.Button()
        Me.PNL_FZ_ADD = New System.Windows.Forms.Panel()
        Me.DGV_Fahrzeugauswahl = New System.Windows.Forms.DataGridView()
        Me.Funkrufname_COL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Typ_COL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BOSTyp_COL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Besatzung_COL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Standort_COL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FMSAuswerten_COL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Papierkorb_LBL = New System.Windows.Forms.Label()
        Me.TV_Fahrzeugauswahl = New System.Windows.Forms.TreeView()
        Me.EDIT_Strip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UmbenennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LBLLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrzeugStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status1TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status2TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status3TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status4TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status5TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status6TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status7TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status8TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status9TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status0TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.StandortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StandortändernTSTB = New System.Windows.Forms.ToolStripTextBox()
        Me.BesatzungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.FunksprücheMarkierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LagemeldungendungAufnehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoranmeldungAufnehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeckerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMS_JaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMS_NeinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMS_FragenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RückmeldungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Control_PNL.SuspendLayout()
        Me.PNL_FZ_ADD.SuspendLayout()
        CType(Me.DGV_Fahrzeugauswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EDIT_Strip.SuspendLayout()
        Me.FahrzeugStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Fahrzeug_PNL
        '
        Me.Fahrzeug_PNL.AllowDrop = True
        Me.Fahrzeug_PNL.AutoScroll = True
        Me.Fahrzeug_PNL.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Fahrzeug_PNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fahrzeug_PNL.Location = New System.Drawing.Point(0, 30)
        Me.Fahrzeug_PNL.Name = "Fahrzeug_PNL"
        Me.Fahrzeug_PNL.Size = New System.Drawing.Size(806, 418)
        Me.Fahrzeug_PNL.TabIndex = 0
        '
        'Bearbeiten_CB
        '
        Me.Bearbeiten_CB.Appearance = System.Windows.Forms.Appearance.Button
        Me.Bearbeiten_CB.AutoSize = True
        Me.Bearbeiten_CB.Dock = System.Windows.Forms.DockStyle.Left
        Me.Bearbeiten_CB.Location = New System.Drawing.Point(0, 0)
        Me.Bearbeiten_CB.Name = "Bearbeiten_CB"
        Me.Bearbeiten_CB.Size = New System.Drawing.Size(68, 30)
        Me.Bearbeiten_CB.TabIndex = 1
        Me.Bearbeiten_CB.Text = "Bearbeiten"
        Me.Bearbeiten_CB.UseVisualStyleBackColor = True
        '
        'Control_PNL
        '
        Me.Control_PNL.Controls.Add(Me.Standort_Visible)
        Me.Control_PNL.Controls.Add(Me.BOS_Visible)
        Me.Control_PNL.Controls.Add(Me.Typ_Visible)
        Me.Control_PNL.Controls.Add(Me.Stärke_Visible)
        Me.Control_PNL.Controls.Add(Me.Anpassen_BTN)
        Me.Control_PNL.Controls.Add(Me.Bearbeiten_CB)
        Me.Control_PNL.Dock = System.Windows.Forms.DockStyle.Top
        Me.Control_PNL.Location = New System.Drawing.Point(0, 0)
        Me.Control_PNL.Name = "Control_PNL"
        Me.Control_PNL.Size = New System.Drawing.Size(987, 30)
        Me.Control_PNL.TabIndex = 0
        '
        'Standort_Visible
        '
        Me.Standort_Visible.AutoSize = True
        Me.Standort_Visible.Location = New System.Drawing.Point(489, 8)
        Me.Standort_Visible.Name = "Standort_Visible"
        Me.Standort_Visible.Size = New System.Drawing.Size(66, 17)
        Me.Standort_Visible.TabIndex = 6
        Me.Standort_Visible.Text = "Standort"
        Me.Standort_Visible.UseVisualStyleBackColor = True
        '
        'BOS_Visible
        '
        Me.BOS_Visible.AutoSize = True
        Me.BOS_Visible.Location = New System.Drawing.Point(414, 8)
        Me.BOS_Visible.Name = "BOS_Visible"
        Me.BOS_Visible.Size = New System.Drawing.Size(69, 17)
        Me.BOS_Visible.TabIndex = 5
        Me.BOS_Visible.Text = "BOS Typ"
        Me.BOS_Visible.UseVisualStyleBackColor = True
        '
        'Typ_Visible
        '
        Me.Typ_Visible.AutoSize = True
        Me.Typ_Visible.Checked = True
        Me.Typ_Visible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Typ_Visible.Location = New System.Drawing.Point(368, 9)
        Me.Typ_Visible.Name = "Typ_Visible"
        Me.Typ_Visible.Size = New System.Drawing.Size(44, 17)
        Me.Typ_Visible.TabIndex = 4
        Me.Typ_Visible.Text = "Typ"
        Me.Typ_Visible.UseVisualStyleBackColor = True
        '
        'Stärke_Visible
        '
        Me.Stärke_Visible.AutoSize = True
        Me.Stärke_Visible.Location = New System.Drawing.Point(305, 8)
        Me.Stärke_Visible.Name = "Stärke_Visible"
        Me.Stärke_Visible.Size = New System.Drawing.Size(57, 17)
        Me.Stärke_Visible.TabIndex = 3
        Me.Stärke_Visible.Text = "Stärke"
        Me.Stärke_Visible.UseVisualStyleBackColor = True
        '
        'Anpassen_BTN
        '
        Me.Anpassen_BTN.Dock = System.Windows.Forms.DockStyle.Left
        Me.Anpassen_BTN.Location = New System.Drawing.Point(68, 0)
        Me.Anpassen_BTN.Name = "Anpassen_BTN"
        Me.Anpassen_BTN.Size = New System.Drawing.Size(141, 30)
        Me.Anpassen_BTN.TabIndex = 2
        Me.Anpassen_BTN.Text = "An Fensterinhalt anpassen"
        Me.Anpassen_BTN.UseVisualStyleBackColor = True
        '
        'PNL_FZ_ADD
        '
        Me.PNL_FZ_ADD.Controls.Add(Me.DGV_Fahrzeugauswahl)
        Me.PNL_FZ_ADD.Controls.Add(Me.Papierkorb_LBL)
        Me.PNL_FZ_ADD.Controls.Add(Me.TV_Fahrzeugauswahl)
        Me.PNL_FZ_ADD.Dock = System.Windows.Forms.DockStyle.Right
        Me.PNL_FZ_ADD.Location = New System.Drawing.Point(806, 30)
        Me.PNL_FZ_ADD.Name = "PNL_FZ_ADD"
        Me.PNL_FZ_ADD.Size = New System.Drawing.Size(181, 418)
        Me.PNL_FZ_ADD.TabIndex = 0
        Me.PNL_FZ_ADD.Visible = False
        '
        'DGV_Fahrzeugauswahl
        '
        Me.DGV_Fahrzeugauswahl.AllowUserToAddRows = False
        Me.DGV_Fahrzeugauswahl.AllowUserToDeleteRows = False
        Me.DGV_Fahrzeugauswahl.AllowUserToOrderColumns = True
        Me.DGV_Fahrzeugauswahl.AllowUserToResizeRows = False
        Me.DGV_Fahrzeugauswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Fahrzeugauswahl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Funkrufname_COL, Me.Typ_COL, Me.Status_col, Me.BOSTyp_COL, Me.Besatzung_COL, Me.Standort_COL, Me.FMSAuswerten_COL})
        Me.DGV_Fahrzeugauswahl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Fahrzeugauswahl.Location = New System.Drawing.Point(0, 124)
        Me.DGV_Fahrzeugauswahl.MultiSelect = False
        Me.DGV_Fahrzeugauswahl.Name = "DGV_Fahrzeugauswahl"
        Me.DGV_Fahrzeugauswahl.RowHeadersVisible = False
        Me.DGV_Fahrzeugauswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Fahrzeugauswahl.Size = New System.Drawing.Size(181, 252)
        Me.DGV_Fahrzeugauswahl.TabIndex = 2
        '
        'Funkrufname_COL
        '
        Me.Funkrufname_COL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Funkrufname_COL.HeaderText = "Funkrufname"
        Me.Funkrufname_COL.Name = "Funkrufname_COL"
        Me.Funkrufname_COL.ReadOnly = True
        Me.Funkrufname_COL.Width = 94
        '
        'Typ_COL
        '
        Me.Typ_COL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Typ_COL.HeaderText = "Typ"
        Me.Typ_COL.Name = "Typ_COL"
        Me.Typ_COL.ReadOnly = True
        '
        'Status_col
        '
        Me.Status_col.HeaderText = "Status"
        Me.Status_col.Name = "Status_col"
        Me.Status_col.ReadOnly = True
        Me.Status_col.Visible = False
        '
        'BOSTyp_COL
        '
        Me.BOSTyp_COL.HeaderText = "BOSTyp"
        Me.BOSTyp_COL.Name = "BOSTyp_COL"
        Me.BOSTyp_COL.ReadOnly = True
        Me.BOSTyp_COL.Visible = False
        '
        'Besatzung_COL
        '
        Me.Besatzung_COL.HeaderText = "Besatzung"
        Me.Besatzung_COL.Name = "Besatzung_COL"
        Me.Besatzung_COL.ReadOnly = True
        Me.Besatzung_COL.Visible = False
        '
        'Standort_COL
        '
        Me.Standort_COL.HeaderText = "Standort"
        Me.Standort_COL.Name = "Standort_COL"
        Me.Standort_COL.ReadOnly = True
        Me.Standort_COL.Visible = False
        '
        'FMSAuswerten_COL
        '
        Me.FMSAuswerten_COL.HeaderText = "FMSAuswerten"
        Me.FMSAuswerten_COL.Name = "FMSAuswerten_COL"
        Me.FMSAuswerten_COL.ReadOnly = True
        Me.FMSAuswerten_COL.Visible = False
        '
        'Papierkorb_LBL
        '
        Me.Papierkorb_LBL.AllowDrop = True
        Me.Papierkorb_LBL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Papierkorb_LBL.Location = New System.Drawing.Point(0, 376)
        Me.Papierkorb_LBL.Name = "Papierkorb_LBL"
        Me.Papierkorb_LBL.Size = New System.Drawing.Size(181, 42)
        Me.Papierkorb_LBL.TabIndex = 359
        Me.Papierkorb_LBL.Text = "Papierkorb"
        Me.Papierkorb_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TV_Fahrzeugauswahl
        '
        Me.TV_Fahrzeugauswahl.Dock = System.Windows.Forms.DockStyle.Top
        Me.TV_Fahrzeugauswahl.Location = New System.Drawing.Point(0, 0)
        Me.TV_Fahrzeugauswahl.Name = "TV_Fahrzeugauswahl"
        Me.TV_Fahrzeugauswahl.Size = New System.Drawing.Size(181, 124)
        Me.TV_Fahrzeugauswahl.TabIndex = 1
        '
        'EDIT_Strip
        '
        Me.EDIT_Strip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UmbenennenToolStripMenuItem, Me.LBLLöschenToolStripMenuItem})
        Me.EDIT_Strip.Name = "LBLStrip"
        Me.EDIT_Strip.Size = New System.Drawing.Size(147, 48)
        '
        'UmbenennenToolStripMenuItem
        '
        Me.UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        Me.UmbenennenToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.UmbenennenToolStripMenuItem.Text = "Umbenennen"
        '
        'LBLLöschenToolStripMenuItem
        '
        Me.LBLLöschenToolStripMenuItem.Name = "LBLLöschenToolStripMenuItem"
        Me.LBLLöschenToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.LBLLöschenToolStripMenuItem.Text = "Löschen"
        '
        'FahrzeugStrip
        '
        Me.FahrzeugStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusToolStripMenuItem, Me.StandortToolStripMenuItem, Me.BesatzungToolStripMenuItem, Me.ToolStripSeparator9, Me.RückmeldungToolStripMenuItem, Me.FunksprücheMarkierenToolStripMenuItem, Me.LagemeldungendungAufnehmenToolStripMenuItem, Me.VoranmeldungAufnehmenToolStripMenuItem, Me.WeckerToolStripMenuItem, Me.FMSToolStripMenuItem})
        Me.FahrzeugStrip.Name = "ContextMenuStrip1"
        Me.FahrzeugStrip.Size = New System.Drawing.Size(217, 230)
        '
        'StatusToolStripMenuItem
        '
        Me.StatusToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Status1TSMI, Me.Status2TSMI, Me.Status3TSMI, Me.Status4TSMI, Me.Status5TSMI, Me.Status6TSMI, Me.Status7TSMI, Me.Status8TSMI, Me.Status9TSMI, Me.Status0TSMI})
        Me.StatusToolStripMenuItem.Name = "StatusToolStripMenuItem"
        Me.StatusToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.StatusToolStripMenuItem.Text = "Status"
        '
        'Status1TSMI
        '
        Me.Status1TSMI.Name = "Status1TSMI"
        Me.Status1TSMI.Size = New System.Drawing.Size(80, 22)
        Me.Status1TSMI.Text = "1"
        '
        'Status2TSMI
        '
        Me.Status2TSMI.Name = "Status2TSMI"
        Me.Status2TSMI.Size = New System.Drawing.Size(80, 22)
        Me.Status2TSMI.Text = "2"
        '
        'Status3TSMI
        '
        Me.Status3TSMI.Name = "Status3TSMI"
        Me.Status3TSMI.Size = New System.Drawing.Size(80, 22)
        Me.Status3TSMI.Text = "3"
        '
        'Status4TSMI
        '
        Me.Status4TSMI.Name = "Status4TSMI"
        Me.Status4TSMI.Size = New System.Drawing.Size(80, 22)
        Me.Status4TSMI.Text = "4"
        '
        'Status5TSMI
        '
        Me.Status5TSMI.Name = "Status5TSMI"
        Me.Status5TSMI.Size = New System.Drawing.Size(80, 22)
        Me.Status5TSMI.Text = "5"
        '
        'Status6TSMI
        '
        Me.Status6TSMI.Name = "Status6TSMI"
        Me.Status6TSMI.Size = New System.Drawing.Size(80, 22)
        Me.Status6TSMI.Text = "6"
        '
        'Status7TSMI
        '
        Me.Status7TSMI.Name = "Status7TSMI"
        Me.Status7TSMI.Size = New System.Drawing.Size(80, 22)
        Me.Status7TSMI.Text = "7"
        '
        'Status8TSMI
        '
        Me.Status8TSMI.Name = "Status8TSMI"
        Me.Status8TSMI.Size = New System.Drawing.Size(80, 22)
        Me.Status8TSMI.Text = "8"
        '
        'Status9TSMI
        '
        Me.Status9TSMI.Name = "Status9TSMI"
        Me.Status9TSMI.Size = New System.Drawing.Size(80, 22)
        Me.Status9TSMI.Text = "9"
        '
        'Status0TSMI
        '
        Me.Status0TSMI.Name = "Status0TSMI"
        Me.Status0TSMI.Size = New System.Drawing.Size(80, 22)
        Me.Status0TSMI.Text = "0"
        '
        'StandortToolStripMenuItem
        '
        Me.StandortToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StandortändernTSTB})
        Me.StandortToolStripMenuItem.Name = "StandortToolStripMenuItem"
        Me.StandortToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.StandortToolStripMenuItem.Text = "Standort"
        '
        'StandortändernTSTB
        '
        Me.StandortändernTSTB.Name = "StandortändernTSTB"
        Me.StandortändernTSTB.Size = New System.Drawing.Size(100, 23)
        '
        'BesatzungToolStripMenuItem
        '
        Me.BesatzungToolStripMenuItem.Name = "BesatzungToolStripMenuItem"
        Me.BesatzungToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.BesatzungToolStripMenuItem.Text = "Besatzung"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(213, 6)
        '
        'FunksprücheMarkierenToolStripMenuItem
        '
        Me.FunksprücheMarkierenToolStripMenuItem.Name = "FunksprücheMarkierenToolStripMenuItem"
        Me.FunksprücheMarkierenToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.FunksprücheMarkierenToolStripMenuItem.Text = "Funksprüche anzeigen"
        '
        'LagemeldungendungAufnehmenToolStripMenuItem
        '
        Me.LagemeldungendungAufnehmenToolStripMenuItem.Name = "LagemeldungendungAufnehmenToolStripMenuItem"
        Me.LagemeldungendungAufnehmenToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.LagemeldungendungAufnehmenToolStripMenuItem.Text = "Lagemeldung aufnehmen"
        '
        'VoranmeldungAufnehmenToolStripMenuItem
        '
        Me.VoranmeldungAufnehmenToolStripMenuItem.Name = "VoranmeldungAufnehmenToolStripMenuItem"
        Me.VoranmeldungAufnehmenToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.VoranmeldungAufnehmenToolStripMenuItem.Text = "Voranmeldung aufnehmen"
        Me.VoranmeldungAufnehmenToolStripMenuItem.Visible = False
        '
        'WeckerToolStripMenuItem
        '
        Me.WeckerToolStripMenuItem.Name = "WeckerToolStripMenuItem"
        Me.WeckerToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.WeckerToolStripMenuItem.Text = "Wecker eintragen"
        '
        'FMSToolStripMenuItem
        '
        Me.FMSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FMS_JaToolStripMenuItem, Me.FMS_NeinToolStripMenuItem, Me.FMS_FragenToolStripMenuItem})
        Me.FMSToolStripMenuItem.Name = "FMSToolStripMenuItem"
        Me.FMSToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.FMSToolStripMenuItem.Text = "FMS Auswertung :"
        '
        'FMS_JaToolStripMenuItem
        '
        Me.FMS_JaToolStripMenuItem.Name = "FMS_JaToolStripMenuItem"
        Me.FMS_JaToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.FMS_JaToolStripMenuItem.Text = "ja"
        '
        'FMS_NeinToolStripMenuItem
        '
        Me.FMS_NeinToolStripMenuItem.Name = "FMS_NeinToolStripMenuItem"
        Me.FMS_NeinToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.FMS_NeinToolStripMenuItem.Text = "nein"
        '
        'FMS_FragenToolStripMenuItem
        '
        Me.FMS_FragenToolStripMenuItem.Name = "FMS_FragenToolStripMenuItem"
        Me.FMS_FragenToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.FMS_FragenToolStripMenuItem.Text = "Fragen"
        '
        'RückmeldungToolStripMenuItem
        '
        Me.RückmeldungToolStripMenuItem.Name = "RückmeldungToolStripMenuItem"
        Me.RückmeldungToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.RückmeldungToolStripMenuItem.Text = "Rückmeldung"
        '
        'Fahrzeugpanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Fahrzeug_PNL)
        Me.Controls.Add(Me.PNL_FZ_ADD)
        Me.Controls.Add(Me.Control_PNL)
        Me.DoubleBuffered = True
        Me.Name = "Fahrzeugpanel"
        Me.Size = New System.Drawing.Size(987, 448)
        Me.Control_PNL.ResumeLayout(False)
        Me.Control_PNL.PerformLayout()
        Me.PNL_FZ_ADD.ResumeLayout(False)
        CType(Me.DGV_Fahrzeugauswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EDIT_Strip.ResumeLayout(False)
        Me.FahrzeugStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Fahrzeug_PNL As Panel
    Friend WithEvents Bearbeiten_CB As CheckBox
    Friend WithEvents Control_PNL As Panel
    Friend WithEvents Anpassen_BTN As Button
    Friend WithEvents BOS_Visible As CheckBox
    Friend WithEvents Typ_Visible As CheckBox
    Friend WithEvents Stärke_Visible As CheckBox
    Friend WithEvents PNL_FZ_ADD As Panel
    Friend WithEvents TV_Fahrzeugauswahl As TreeView
    Friend WithEvents DGV_Fahrzeugauswahl As DataGridView
    Friend WithEvents EDIT_Strip As ContextMenuStrip
    Friend WithEvents UmbenennenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LBLLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FahrzeugStrip As ContextMenuStrip
    Friend WithEvents StatusToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Status1TSMI As ToolStripMenuItem
    Friend WithEvents Status2TSMI As ToolStripMenuItem
    Friend WithEvents Status3TSMI As ToolStripMenuItem
    Friend WithEvents Status4TSMI As ToolStripMenuItem
    Friend WithEvents Status5TSMI As ToolStripMenuItem
    Friend WithEvents Status6TSMI As ToolStripMenuItem
    Friend WithEvents Status7TSMI As ToolStripMenuItem
    Friend WithEvents Status8TSMI As ToolStripMenuItem
    Friend WithEvents Status9TSMI As ToolStripMenuItem
    Friend WithEvents Status0TSMI As ToolStripMenuItem
    Friend WithEvents StandortToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StandortändernTSTB As ToolStripTextBox
    Friend WithEvents BesatzungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents FunksprücheMarkierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LagemeldungendungAufnehmenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VoranmeldungAufnehmenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WeckerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Papierkorb_LBL As Label
    Friend WithEvents Standort_Visible As CheckBox
    Friend WithEvents FMSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FMS_JaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FMS_NeinToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FMS_FragenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Funkrufname_COL As DataGridViewTextBoxColumn
    Friend WithEvents Typ_COL As DataGridViewTextBoxColumn
    Friend WithEvents Status_col As DataGridViewTextBoxColumn
    Friend WithEvents BOSTyp_COL As DataGridViewTextBoxColumn
    Friend WithEvents Besatzung_COL As DataGridViewTextBoxColumn
    Friend WithEvents Standort_COL As DataGridViewTextBoxColumn
    Friend WithEvents FMSAuswerten_COL As DataGridViewTextBoxColumn
    Friend WithEvents RückmeldungToolStripMenuItem As ToolStripMenuItem
End Class
