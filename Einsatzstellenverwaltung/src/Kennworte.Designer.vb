<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kennworte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kennworte))
        Me.KennwortPanel = New System.Windows.Forms.Panel()
        Me.Kanal2M_LBL = New System.Windows.Forms.Label()
        Me.Name2MBandLBL = New System.Windows.Forms.Label()
        Me.Kanal4M_LBL = New System.Windows.Forms.Label()
        Me.Name4MBandLBL = New System.Windows.Forms.Label()
        Me.KürzelLbl = New System.Windows.Forms.Label()
        Me.NameLBL = New System.Windows.Forms.Label()
        Me.Kanalzweitxt = New System.Windows.Forms.TextBox()
        Me.Kanalviertxt = New System.Windows.Forms.TextBox()
        Me.zweiMtxt = New System.Windows.Forms.TextBox()
        Me.vierMtxt = New System.Windows.Forms.TextBox()
        Me.Nametxt = New System.Windows.Forms.TextBox()
        Me.variabel = New System.Windows.Forms.Button()
        Me.Abbrechen = New System.Windows.Forms.Button()
        Me.Kürzeltxt = New System.Windows.Forms.TextBox()
        Me.OrgaMenüStrip = New System.Windows.Forms.MenuStrip()
        Me.DispoMenü = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ALLEEinträgeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrgaListe = New System.Windows.Forms.ListView()
        Me.Wer = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Kürzel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.viermeter = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Kanalviermeter = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.zweiMeter = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Kanalzweimeter = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.KennwortPanel.SuspendLayout()
        Me.OrgaMenüStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'KennwortPanel
        '
        Me.KennwortPanel.Controls.Add(Me.Kanal2M_LBL)
        Me.KennwortPanel.Controls.Add(Me.Name2MBandLBL)
        Me.KennwortPanel.Controls.Add(Me.Kanal4M_LBL)
        Me.KennwortPanel.Controls.Add(Me.Name4MBandLBL)
        Me.KennwortPanel.Controls.Add(Me.KürzelLbl)
        Me.KennwortPanel.Controls.Add(Me.NameLBL)
        Me.KennwortPanel.Controls.Add(Me.Kanalzweitxt)
        Me.KennwortPanel.Controls.Add(Me.Kanalviertxt)
        Me.KennwortPanel.Controls.Add(Me.zweiMtxt)
        Me.KennwortPanel.Controls.Add(Me.vierMtxt)
        Me.KennwortPanel.Controls.Add(Me.Nametxt)
        Me.KennwortPanel.Controls.Add(Me.variabel)
        Me.KennwortPanel.Controls.Add(Me.Abbrechen)
        Me.KennwortPanel.Controls.Add(Me.Kürzeltxt)
        Me.KennwortPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KennwortPanel.Location = New System.Drawing.Point(0, 304)
        Me.KennwortPanel.Name = "KennwortPanel"
        Me.KennwortPanel.Size = New System.Drawing.Size(837, 65)
        Me.KennwortPanel.TabIndex = 10
        Me.KennwortPanel.Visible = False
        '
        'Kanal2M_LBL
        '
        Me.Kanal2M_LBL.AutoSize = True
        Me.Kanal2M_LBL.Location = New System.Drawing.Point(742, 3)
        Me.Kanal2M_LBL.Name = "Kanal2M_LBL"
        Me.Kanal2M_LBL.Size = New System.Drawing.Size(83, 13)
        Me.Kanal2M_LBL.TabIndex = 15
        Me.Kanal2M_LBL.Text = "Kanal 2-M Band"
        '
        'Name2MBandLBL
        '
        Me.Name2MBandLBL.AutoSize = True
        Me.Name2MBandLBL.Location = New System.Drawing.Point(620, 3)
        Me.Name2MBandLBL.Name = "Name2MBandLBL"
        Me.Name2MBandLBL.Size = New System.Drawing.Size(84, 13)
        Me.Name2MBandLBL.TabIndex = 14
        Me.Name2MBandLBL.Text = "Name 2-M Band"
        '
        'Kanal4M_LBL
        '
        Me.Kanal4M_LBL.AutoSize = True
        Me.Kanal4M_LBL.Location = New System.Drawing.Point(493, 3)
        Me.Kanal4M_LBL.Name = "Kanal4M_LBL"
        Me.Kanal4M_LBL.Size = New System.Drawing.Size(83, 13)
        Me.Kanal4M_LBL.TabIndex = 13
        Me.Kanal4M_LBL.Text = "Kanal 4-M Band"
        '
        'Name4MBandLBL
        '
        Me.Name4MBandLBL.AutoSize = True
        Me.Name4MBandLBL.Location = New System.Drawing.Point(361, 3)
        Me.Name4MBandLBL.Name = "Name4MBandLBL"
        Me.Name4MBandLBL.Size = New System.Drawing.Size(84, 13)
        Me.Name4MBandLBL.TabIndex = 12
        Me.Name4MBandLBL.Text = "Name 4-M Band"
        '
        'KürzelLbl
        '
        Me.KürzelLbl.AutoSize = True
        Me.KürzelLbl.Location = New System.Drawing.Point(282, 3)
        Me.KürzelLbl.Name = "KürzelLbl"
        Me.KürzelLbl.Size = New System.Drawing.Size(36, 13)
        Me.KürzelLbl.TabIndex = 11
        Me.KürzelLbl.Text = "Kürzel"
        '
        'NameLBL
        '
        Me.NameLBL.AutoSize = True
        Me.NameLBL.Location = New System.Drawing.Point(89, 3)
        Me.NameLBL.Name = "NameLBL"
        Me.NameLBL.Size = New System.Drawing.Size(35, 13)
        Me.NameLBL.TabIndex = 10
        Me.NameLBL.Text = "Name"
        '
        'Kanalzweitxt
        '
        Me.Kanalzweitxt.Location = New System.Drawing.Point(757, 18)
        Me.Kanalzweitxt.MaxLength = 10
        Me.Kanalzweitxt.Name = "Kanalzweitxt"
        Me.Kanalzweitxt.Size = New System.Drawing.Size(68, 20)
        Me.Kanalzweitxt.TabIndex = 7
        '
        'Kanalviertxt
        '
        Me.Kanalviertxt.Location = New System.Drawing.Point(506, 17)
        Me.Kanalviertxt.MaxLength = 10
        Me.Kanalviertxt.Name = "Kanalviertxt"
        Me.Kanalviertxt.Size = New System.Drawing.Size(70, 20)
        Me.Kanalviertxt.TabIndex = 5
        '
        'zweiMtxt
        '
        Me.zweiMtxt.Location = New System.Drawing.Point(586, 16)
        Me.zweiMtxt.MaxLength = 20
        Me.zweiMtxt.Name = "zweiMtxt"
        Me.zweiMtxt.Size = New System.Drawing.Size(147, 20)
        Me.zweiMtxt.TabIndex = 6
        '
        'vierMtxt
        '
        Me.vierMtxt.Location = New System.Drawing.Point(333, 18)
        Me.vierMtxt.MaxLength = 20
        Me.vierMtxt.Name = "vierMtxt"
        Me.vierMtxt.Size = New System.Drawing.Size(151, 20)
        Me.vierMtxt.TabIndex = 4
        '
        'Nametxt
        '
        Me.Nametxt.Location = New System.Drawing.Point(9, 17)
        Me.Nametxt.MaxLength = 45
        Me.Nametxt.Name = "Nametxt"
        Me.Nametxt.Size = New System.Drawing.Size(255, 20)
        Me.Nametxt.TabIndex = 2
        '
        'variabel
        '
        Me.variabel.BackColor = System.Drawing.Color.Lime
        Me.variabel.Location = New System.Drawing.Point(297, 40)
        Me.variabel.Name = "variabel"
        Me.variabel.Size = New System.Drawing.Size(75, 23)
        Me.variabel.TabIndex = 4
        Me.variabel.TabStop = False
        Me.variabel.Text = "var"
        Me.variabel.UseVisualStyleBackColor = False
        '
        'Abbrechen
        '
        Me.Abbrechen.BackColor = System.Drawing.Color.Red
        Me.Abbrechen.ForeColor = System.Drawing.Color.White
        Me.Abbrechen.Location = New System.Drawing.Point(476, 40)
        Me.Abbrechen.Name = "Abbrechen"
        Me.Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.Abbrechen.TabIndex = 5
        Me.Abbrechen.TabStop = False
        Me.Abbrechen.Text = "Abbrechen"
        Me.Abbrechen.UseVisualStyleBackColor = False
        '
        'Kürzeltxt
        '
        Me.Kürzeltxt.Location = New System.Drawing.Point(270, 18)
        Me.Kürzeltxt.MaxLength = 8
        Me.Kürzeltxt.Name = "Kürzeltxt"
        Me.Kürzeltxt.Size = New System.Drawing.Size(57, 20)
        Me.Kürzeltxt.TabIndex = 3
        '
        'OrgaMenüStrip
        '
        Me.OrgaMenüStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.OrgaMenüStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DispoMenü})
        Me.OrgaMenüStrip.Location = New System.Drawing.Point(0, 0)
        Me.OrgaMenüStrip.Name = "OrgaMenüStrip"
        Me.OrgaMenüStrip.Size = New System.Drawing.Size(837, 24)
        Me.OrgaMenüStrip.TabIndex = 11
        Me.OrgaMenüStrip.Text = "OrgaMenü"
        Me.OrgaMenüStrip.Visible = False
        '
        'DispoMenü
        '
        Me.DispoMenü.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.ALLEEinträgeLöschenToolStripMenuItem})
        Me.DispoMenü.Name = "DispoMenü"
        Me.DispoMenü.Size = New System.Drawing.Size(50, 20)
        Me.DispoMenü.Text = "Menü"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ÄndernToolStripMenuItem.Text = "Ändern"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'ALLEEinträgeLöschenToolStripMenuItem
        '
        Me.ALLEEinträgeLöschenToolStripMenuItem.Enabled = False
        Me.ALLEEinträgeLöschenToolStripMenuItem.Name = "ALLEEinträgeLöschenToolStripMenuItem"
        Me.ALLEEinträgeLöschenToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ALLEEinträgeLöschenToolStripMenuItem.Text = "Alle Kennworte löschen"
        '
        'OrgaListe
        '
        Me.OrgaListe.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Wer, Me.Kürzel, Me.viermeter, Me.Kanalviermeter, Me.zweiMeter, Me.Kanalzweimeter})
        Me.OrgaListe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OrgaListe.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrgaListe.FullRowSelect = True
        Me.OrgaListe.GridLines = True
        Me.OrgaListe.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.OrgaListe.HideSelection = False
        Me.OrgaListe.LabelWrap = False
        Me.OrgaListe.Location = New System.Drawing.Point(0, 24)
        Me.OrgaListe.MultiSelect = False
        Me.OrgaListe.Name = "OrgaListe"
        Me.OrgaListe.Size = New System.Drawing.Size(837, 280)
        Me.OrgaListe.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.OrgaListe.TabIndex = 14
        Me.OrgaListe.UseCompatibleStateImageBehavior = False
        Me.OrgaListe.View = System.Windows.Forms.View.Details
        '
        'Wer
        '
        Me.Wer.Text = "Name"
        Me.Wer.Width = 280
        '
        'Kürzel
        '
        Me.Kürzel.Text = "Kürzel"
        Me.Kürzel.Width = 61
        '
        'viermeter
        '
        Me.viermeter.Text = "4-M-Band"
        Me.viermeter.Width = 156
        '
        'Kanalviermeter
        '
        Me.Kanalviermeter.Text = "Kanal 4-M"
        Me.Kanalviermeter.Width = 84
        '
        'zweiMeter
        '
        Me.zweiMeter.Text = "2-M-Band"
        Me.zweiMeter.Width = 159
        '
        'Kanalzweimeter
        '
        Me.Kanalzweimeter.Text = "Kanal 2-M"
        Me.Kanalzweimeter.Width = 92
        '
        'Kennworte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(837, 369)
        Me.Controls.Add(Me.OrgaListe)
        Me.Controls.Add(Me.KennwortPanel)
        Me.Controls.Add(Me.OrgaMenüStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Kennworte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kanalübersicht"
        Me.KennwortPanel.ResumeLayout(False)
        Me.KennwortPanel.PerformLayout()
        Me.OrgaMenüStrip.ResumeLayout(False)
        Me.OrgaMenüStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KennwortPanel As System.Windows.Forms.Panel
    Friend WithEvents vierMtxt As System.Windows.Forms.TextBox
    Friend WithEvents Nametxt As System.Windows.Forms.TextBox
    Friend WithEvents variabel As System.Windows.Forms.Button
    Friend WithEvents Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Kürzeltxt As System.Windows.Forms.TextBox
    Friend WithEvents zweiMtxt As System.Windows.Forms.TextBox
    Friend WithEvents OrgaMenüStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents DispoMenü As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrgaListe As System.Windows.Forms.ListView
    Friend WithEvents Wer As System.Windows.Forms.ColumnHeader
    Friend WithEvents Kürzel As System.Windows.Forms.ColumnHeader
    Friend WithEvents viermeter As System.Windows.Forms.ColumnHeader
    Friend WithEvents Kanalviermeter As System.Windows.Forms.ColumnHeader
    Friend WithEvents zweiMeter As System.Windows.Forms.ColumnHeader
    Friend WithEvents Kanalzweimeter As System.Windows.Forms.ColumnHeader
    Friend WithEvents Kanalviertxt As System.Windows.Forms.TextBox
    Friend WithEvents Kanalzweitxt As System.Windows.Forms.TextBox
    Friend WithEvents Kanal2M_LBL As System.Windows.Forms.Label
    Friend WithEvents Name2MBandLBL As System.Windows.Forms.Label
    Friend WithEvents Kanal4M_LBL As System.Windows.Forms.Label
    Friend WithEvents Name4MBandLBL As System.Windows.Forms.Label
    Friend WithEvents KürzelLbl As System.Windows.Forms.Label
    Friend WithEvents NameLBL As System.Windows.Forms.Label
    Friend WithEvents ALLEEinträgeLöschenToolStripMenuItem As ToolStripMenuItem
End Class
