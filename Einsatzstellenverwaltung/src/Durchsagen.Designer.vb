<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Durchsagen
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
        Me.components = New System.ComponentModel.Container()
        Me.Playbtn = New System.Windows.Forms.Button()
        Me.Dateiübersicht = New System.Windows.Forms.ListView()
        Me.Dateiübersicht_Titel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Dateiübersicht_Endung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OrdnerÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinzelneDateiEinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.playlistbox = New System.Windows.Forms.ListView()
        Me.Playlist_Titel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Playlist_Endung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MenüToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleEinträgeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Übersicht_neu_laden_BTN = New System.Windows.Forms.Button()
        Me.DurchsagenMenüStrip = New System.Windows.Forms.MenuStrip()
        Me.TrackbarTMR = New System.Windows.Forms.Timer(Me.components)
        Me.Volume = New System.Windows.Forms.TrackBar()
        Me.zeit = New System.Windows.Forms.Label()
        Me.Track = New System.Windows.Forms.TrackBar()
        Me.PlaylistTMR = New System.Windows.Forms.Timer(Me.components)
        Me.Bedienfeldbox = New System.Windows.Forms.GroupBox()
        Me.schleife = New System.Windows.Forms.CheckBox()
        Me.PlaylistabspielenBTN = New System.Windows.Forms.Button()
        Me.DateiLBL = New System.Windows.Forms.Label()
        Me.stopbtn = New System.Windows.Forms.Button()
        Me.VariabelBTN = New System.Windows.Forms.Button()
        Me.Playlist = New System.Windows.Forms.Label()
        Me.dateienLBL = New System.Windows.Forms.Label()
        Me.DurchsagenMenüStrip.SuspendLayout()
        CType(Me.Volume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Track, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bedienfeldbox.SuspendLayout()
        Me.SuspendLayout()
        '
        'Playbtn
        '
        Me.Playbtn.Location = New System.Drawing.Point(8, 9)
        Me.Playbtn.Name = "Playbtn"
        Me.Playbtn.Size = New System.Drawing.Size(75, 23)
        Me.Playbtn.TabIndex = 0
        Me.Playbtn.Text = "Play"
        Me.Playbtn.UseVisualStyleBackColor = True
        '
        'Dateiübersicht
        '
        Me.Dateiübersicht.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Dateiübersicht_Titel, Me.Dateiübersicht_Endung})
        Me.Dateiübersicht.FullRowSelect = True
        Me.Dateiübersicht.Location = New System.Drawing.Point(12, 26)
        Me.Dateiübersicht.Name = "Dateiübersicht"
        Me.Dateiübersicht.Size = New System.Drawing.Size(523, 97)
        Me.Dateiübersicht.TabIndex = 30
        Me.Dateiübersicht.UseCompatibleStateImageBehavior = False
        Me.Dateiübersicht.View = System.Windows.Forms.View.Details
        '
        'Dateiübersicht_Titel
        '
        Me.Dateiübersicht_Titel.Text = "Titel"
        Me.Dateiübersicht_Titel.Width = 500
        '
        'Dateiübersicht_Endung
        '
        Me.Dateiübersicht_Endung.Text = "Endung"
        Me.Dateiübersicht_Endung.Width = 0
        '
        'OrdnerÖffnenToolStripMenuItem
        '
        Me.OrdnerÖffnenToolStripMenuItem.Name = "OrdnerÖffnenToolStripMenuItem"
        Me.OrdnerÖffnenToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.OrdnerÖffnenToolStripMenuItem.Text = "Ordner öffnen"
        '
        'EinzelneDateiEinfügenToolStripMenuItem
        '
        Me.EinzelneDateiEinfügenToolStripMenuItem.Name = "EinzelneDateiEinfügenToolStripMenuItem"
        Me.EinzelneDateiEinfügenToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.EinzelneDateiEinfügenToolStripMenuItem.Text = "einzelne Datei hinzufügen"
        '
        'playlistbox
        '
        Me.playlistbox.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Playlist_Titel, Me.Playlist_Endung})
        Me.playlistbox.FullRowSelect = True
        Me.playlistbox.Location = New System.Drawing.Point(12, 181)
        Me.playlistbox.Name = "playlistbox"
        Me.playlistbox.Size = New System.Drawing.Size(523, 97)
        Me.playlistbox.TabIndex = 31
        Me.playlistbox.UseCompatibleStateImageBehavior = False
        Me.playlistbox.View = System.Windows.Forms.View.Details
        '
        'Playlist_Titel
        '
        Me.Playlist_Titel.Text = "Titel"
        Me.Playlist_Titel.Width = 500
        '
        'Playlist_Endung
        '
        Me.Playlist_Endung.Text = "Endung"
        Me.Playlist_Endung.Width = 0
        '
        'MenüToolStripMenuItem
        '
        Me.MenüToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinzelneDateiEinfügenToolStripMenuItem, Me.OrdnerÖffnenToolStripMenuItem, Me.AlleEinträgeLöschenToolStripMenuItem})
        Me.MenüToolStripMenuItem.Name = "MenüToolStripMenuItem"
        Me.MenüToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.MenüToolStripMenuItem.Text = "Menü"
        '
        'AlleEinträgeLöschenToolStripMenuItem
        '
        Me.AlleEinträgeLöschenToolStripMenuItem.Enabled = False
        Me.AlleEinträgeLöschenToolStripMenuItem.Name = "AlleEinträgeLöschenToolStripMenuItem"
        Me.AlleEinträgeLöschenToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.AlleEinträgeLöschenToolStripMenuItem.Text = "Alle Durchsagen löschen"
        '
        'Übersicht_neu_laden_BTN
        '
        Me.Übersicht_neu_laden_BTN.Image = My.Resources.Resources.refresh
        Me.Übersicht_neu_laden_BTN.Location = New System.Drawing.Point(233, 319)
        Me.Übersicht_neu_laden_BTN.Name = "Übersicht_neu_laden_BTN"
        Me.Übersicht_neu_laden_BTN.Size = New System.Drawing.Size(64, 61)
        Me.Übersicht_neu_laden_BTN.TabIndex = 29
        Me.Übersicht_neu_laden_BTN.TabStop = False
        Me.Übersicht_neu_laden_BTN.UseVisualStyleBackColor = True
        Me.Übersicht_neu_laden_BTN.Visible = False
        '
        'DurchsagenMenüStrip
        '
        Me.DurchsagenMenüStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DurchsagenMenüStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenüToolStripMenuItem})
        Me.DurchsagenMenüStrip.Location = New System.Drawing.Point(0, 0)
        Me.DurchsagenMenüStrip.Name = "DurchsagenMenüStrip"
        Me.DurchsagenMenüStrip.Size = New System.Drawing.Size(593, 24)
        Me.DurchsagenMenüStrip.TabIndex = 28
        Me.DurchsagenMenüStrip.Text = "DurchsagenMenü"
        Me.DurchsagenMenüStrip.Visible = False
        '
        'TrackbarTMR
        '
        Me.TrackbarTMR.Enabled = True
        '
        'Volume
        '
        Me.Volume.Enabled = False
        Me.Volume.Location = New System.Drawing.Point(504, 14)
        Me.Volume.Maximum = 1000
        Me.Volume.Name = "Volume"
        Me.Volume.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.Volume.Size = New System.Drawing.Size(45, 73)
        Me.Volume.TabIndex = 15
        Me.Volume.TickFrequency = 100
        Me.Volume.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.Volume.Value = 1000
        '
        'zeit
        '
        Me.zeit.AutoSize = True
        Me.zeit.Location = New System.Drawing.Point(435, 70)
        Me.zeit.Name = "zeit"
        Me.zeit.Size = New System.Drawing.Size(26, 13)
        Me.zeit.TabIndex = 14
        Me.zeit.Text = "time"
        '
        'Track
        '
        Me.Track.Location = New System.Drawing.Point(6, 58)
        Me.Track.Name = "Track"
        Me.Track.Size = New System.Drawing.Size(428, 45)
        Me.Track.TabIndex = 9
        Me.Track.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'PlaylistTMR
        '
        '
        'Bedienfeldbox
        '
        Me.Bedienfeldbox.Controls.Add(Me.Volume)
        Me.Bedienfeldbox.Controls.Add(Me.Track)
        Me.Bedienfeldbox.Controls.Add(Me.zeit)
        Me.Bedienfeldbox.Controls.Add(Me.schleife)
        Me.Bedienfeldbox.Controls.Add(Me.PlaylistabspielenBTN)
        Me.Bedienfeldbox.Controls.Add(Me.DateiLBL)
        Me.Bedienfeldbox.Controls.Add(Me.Playbtn)
        Me.Bedienfeldbox.Controls.Add(Me.stopbtn)
        Me.Bedienfeldbox.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bedienfeldbox.Location = New System.Drawing.Point(0, 439)
        Me.Bedienfeldbox.Name = "Bedienfeldbox"
        Me.Bedienfeldbox.Size = New System.Drawing.Size(593, 92)
        Me.Bedienfeldbox.TabIndex = 24
        Me.Bedienfeldbox.TabStop = False
        '
        'schleife
        '
        Me.schleife.AutoSize = True
        Me.schleife.Location = New System.Drawing.Point(414, 13)
        Me.schleife.Name = "schleife"
        Me.schleife.Size = New System.Drawing.Size(92, 17)
        Me.schleife.TabIndex = 11
        Me.schleife.Text = "Wiederholen?"
        Me.schleife.UseVisualStyleBackColor = True
        '
        'PlaylistabspielenBTN
        '
        Me.PlaylistabspielenBTN.Enabled = False
        Me.PlaylistabspielenBTN.Location = New System.Drawing.Point(273, 9)
        Me.PlaylistabspielenBTN.Name = "PlaylistabspielenBTN"
        Me.PlaylistabspielenBTN.Size = New System.Drawing.Size(135, 23)
        Me.PlaylistabspielenBTN.TabIndex = 9
        Me.PlaylistabspielenBTN.Text = "Playlist abspielen"
        Me.PlaylistabspielenBTN.UseVisualStyleBackColor = True
        '
        'DateiLBL
        '
        Me.DateiLBL.AutoSize = True
        Me.DateiLBL.Location = New System.Drawing.Point(6, 37)
        Me.DateiLBL.Name = "DateiLBL"
        Me.DateiLBL.Size = New System.Drawing.Size(72, 13)
        Me.DateiLBL.TabIndex = 3
        Me.DateiLBL.Text = "aktuelle Datei"
        '
        'stopbtn
        '
        Me.stopbtn.Location = New System.Drawing.Point(101, 9)
        Me.stopbtn.Name = "stopbtn"
        Me.stopbtn.Size = New System.Drawing.Size(75, 23)
        Me.stopbtn.TabIndex = 2
        Me.stopbtn.Text = "Stop"
        Me.stopbtn.UseVisualStyleBackColor = True
        '
        'VariabelBTN
        '
        Me.VariabelBTN.Location = New System.Drawing.Point(77, 140)
        Me.VariabelBTN.Name = "VariabelBTN"
        Me.VariabelBTN.Size = New System.Drawing.Size(120, 23)
        Me.VariabelBTN.TabIndex = 27
        Me.VariabelBTN.Text = "zur Playlist hinzufügen"
        Me.VariabelBTN.UseVisualStyleBackColor = True
        '
        'Playlist
        '
        Me.Playlist.AutoSize = True
        Me.Playlist.Location = New System.Drawing.Point(12, 165)
        Me.Playlist.Name = "Playlist"
        Me.Playlist.Size = New System.Drawing.Size(39, 13)
        Me.Playlist.TabIndex = 26
        Me.Playlist.Text = "Playlist"
        '
        'dateienLBL
        '
        Me.dateienLBL.AutoSize = True
        Me.dateienLBL.Location = New System.Drawing.Point(12, 10)
        Me.dateienLBL.Name = "dateienLBL"
        Me.dateienLBL.Size = New System.Drawing.Size(44, 13)
        Me.dateienLBL.TabIndex = 25
        Me.dateienLBL.Text = "Dateien"
        '
        'Durchsagen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Dateiübersicht)
        Me.Controls.Add(Me.playlistbox)
        Me.Controls.Add(Me.Übersicht_neu_laden_BTN)
        Me.Controls.Add(Me.DurchsagenMenüStrip)
        Me.Controls.Add(Me.Bedienfeldbox)
        Me.Controls.Add(Me.VariabelBTN)
        Me.Controls.Add(Me.Playlist)
        Me.Controls.Add(Me.dateienLBL)
        Me.Name = "Durchsagen"
        Me.Size = New System.Drawing.Size(593, 531)
        Me.DurchsagenMenüStrip.ResumeLayout(False)
        Me.DurchsagenMenüStrip.PerformLayout()
        CType(Me.Volume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Track, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bedienfeldbox.ResumeLayout(False)
        Me.Bedienfeldbox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Playbtn As System.Windows.Forms.Button
    Friend WithEvents Dateiübersicht As System.Windows.Forms.ListView
    Friend WithEvents Dateiübersicht_Titel As System.Windows.Forms.ColumnHeader
    Friend WithEvents Dateiübersicht_Endung As System.Windows.Forms.ColumnHeader
    Friend WithEvents OrdnerÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinzelneDateiEinfügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents playlistbox As System.Windows.Forms.ListView
    Friend WithEvents Playlist_Titel As System.Windows.Forms.ColumnHeader
    Friend WithEvents Playlist_Endung As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenüToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleEinträgeLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Übersicht_neu_laden_BTN As System.Windows.Forms.Button
    Friend WithEvents DurchsagenMenüStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents TrackbarTMR As System.Windows.Forms.Timer
    Friend WithEvents Volume As System.Windows.Forms.TrackBar
    Friend WithEvents zeit As System.Windows.Forms.Label
    Friend WithEvents Track As System.Windows.Forms.TrackBar
    Friend WithEvents PlaylistTMR As System.Windows.Forms.Timer
    Friend WithEvents Bedienfeldbox As System.Windows.Forms.GroupBox
    Friend WithEvents schleife As System.Windows.Forms.CheckBox
    Friend WithEvents PlaylistabspielenBTN As System.Windows.Forms.Button
    Friend WithEvents DateiLBL As System.Windows.Forms.Label
    Friend WithEvents stopbtn As System.Windows.Forms.Button
    Friend WithEvents VariabelBTN As System.Windows.Forms.Button
    Friend WithEvents Playlist As System.Windows.Forms.Label
    Friend WithEvents dateienLBL As System.Windows.Forms.Label

End Class
