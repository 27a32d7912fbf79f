<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Taktische_Objektzeichen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Taktische_Objektzeichen))
        Me.vorhandene_Zeichen_GB = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Anzahl_Zeichen_LBL = New System.Windows.Forms.Label()
        Me.Löschen_BTN = New System.Windows.Forms.Button()
        Me.Zeichen_LV = New System.Windows.Forms.ListView()
        Me.ListZeichen = New System.Windows.Forms.ImageList(Me.components)
        Me.abbrechen_BTN = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Name_TXT = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Latitude_LBL = New System.Windows.Forms.Label()
        Me.Longitude_LBL = New System.Windows.Forms.Label()
        Me.speichern_BTN = New System.Windows.Forms.Button()
        Me.Zeichen_Vorlage_PNL = New System.Windows.Forms.Panel()
        Me.LV_Takt_Zeichen = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListSonstige = New System.Windows.Forms.ImageList(Me.components)
        Me.Filter_CB = New System.Windows.Forms.ComboBox()
        Me.TV_Takt_Zeichen = New System.Windows.Forms.TreeView()
        Me.Koordinate_BTN = New System.Windows.Forms.Button()
        Me.Karte_BTN = New System.Windows.Forms.Button()
        Me.vorhandene_Zeichen_GB.SuspendLayout()
        Me.Zeichen_Vorlage_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'vorhandene_Zeichen_GB
        '
        Me.vorhandene_Zeichen_GB.Controls.Add(Me.Label2)
        Me.vorhandene_Zeichen_GB.Controls.Add(Me.Anzahl_Zeichen_LBL)
        Me.vorhandene_Zeichen_GB.Controls.Add(Me.Löschen_BTN)
        Me.vorhandene_Zeichen_GB.Controls.Add(Me.Zeichen_LV)
        Me.vorhandene_Zeichen_GB.Dock = System.Windows.Forms.DockStyle.Right
        Me.vorhandene_Zeichen_GB.Location = New System.Drawing.Point(411, 0)
        Me.vorhandene_Zeichen_GB.Name = "vorhandene_Zeichen_GB"
        Me.vorhandene_Zeichen_GB.Size = New System.Drawing.Size(279, 464)
        Me.vorhandene_Zeichen_GB.TabIndex = 9
        Me.vorhandene_Zeichen_GB.TabStop = False
        Me.vorhandene_Zeichen_GB.Text = "vorhandene Zeichen"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 446)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 359
        Me.Label2.Text = "Anzahl:"
        '
        'Anzahl_Zeichen_LBL
        '
        Me.Anzahl_Zeichen_LBL.AutoSize = True
        Me.Anzahl_Zeichen_LBL.Location = New System.Drawing.Point(50, 446)
        Me.Anzahl_Zeichen_LBL.Name = "Anzahl_Zeichen_LBL"
        Me.Anzahl_Zeichen_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Anzahl_Zeichen_LBL.TabIndex = 359
        Me.Anzahl_Zeichen_LBL.Text = "-"
        '
        'Löschen_BTN
        '
        Me.Löschen_BTN.Enabled = False
        Me.Löschen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Löschen_BTN.Image = CType(resources.GetObject("Löschen_BTN.Image"), System.Drawing.Image)
        Me.Löschen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Löschen_BTN.Location = New System.Drawing.Point(159, 441)
        Me.Löschen_BTN.Name = "Löschen_BTN"
        Me.Löschen_BTN.Size = New System.Drawing.Size(117, 23)
        Me.Löschen_BTN.TabIndex = 357
        Me.Löschen_BTN.TabStop = False
        Me.Löschen_BTN.Text = "Zeichen löschen"
        Me.Löschen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Löschen_BTN.UseVisualStyleBackColor = True
        '
        'Zeichen_LV
        '
        Me.Zeichen_LV.Dock = System.Windows.Forms.DockStyle.Top
        Me.Zeichen_LV.LabelWrap = False
        Me.Zeichen_LV.LargeImageList = Me.ListZeichen
        Me.Zeichen_LV.Location = New System.Drawing.Point(3, 16)
        Me.Zeichen_LV.MultiSelect = False
        Me.Zeichen_LV.Name = "Zeichen_LV"
        Me.Zeichen_LV.Size = New System.Drawing.Size(273, 425)
        Me.Zeichen_LV.TabIndex = 0
        Me.Zeichen_LV.TileSize = New System.Drawing.Size(250, 64)
        Me.Zeichen_LV.UseCompatibleStateImageBehavior = False
        Me.Zeichen_LV.View = System.Windows.Forms.View.Tile
        '
        'ListZeichen
        '
        Me.ListZeichen.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ListZeichen.ImageSize = New System.Drawing.Size(32, 32)
        Me.ListZeichen.TransparentColor = System.Drawing.Color.Transparent
        '
        'abbrechen_BTN
        '
        Me.abbrechen_BTN.Location = New System.Drawing.Point(117, 441)
        Me.abbrechen_BTN.Name = "abbrechen_BTN"
        Me.abbrechen_BTN.Size = New System.Drawing.Size(75, 23)
        Me.abbrechen_BTN.TabIndex = 10
        Me.abbrechen_BTN.Text = "abbrechen"
        Me.abbrechen_BTN.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 384)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Anzeigename"
        '
        'Name_TXT
        '
        Me.Name_TXT.Location = New System.Drawing.Point(8, 400)
        Me.Name_TXT.Name = "Name_TXT"
        Me.Name_TXT.Size = New System.Drawing.Size(193, 20)
        Me.Name_TXT.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 251)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Latitude "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 302)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 354
        Me.Label4.Text = "Longitude "
        '
        'Latitude_LBL
        '
        Me.Latitude_LBL.AutoSize = True
        Me.Latitude_LBL.Location = New System.Drawing.Point(17, 264)
        Me.Latitude_LBL.Name = "Latitude_LBL"
        Me.Latitude_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Latitude_LBL.TabIndex = 355
        Me.Latitude_LBL.Text = "-"
        '
        'Longitude_LBL
        '
        Me.Longitude_LBL.AutoSize = True
        Me.Longitude_LBL.Location = New System.Drawing.Point(17, 315)
        Me.Longitude_LBL.Name = "Longitude_LBL"
        Me.Longitude_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Longitude_LBL.TabIndex = 356
        Me.Longitude_LBL.Text = "-"
        '
        'speichern_BTN
        '
        Me.speichern_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.speichern_BTN.Image = CType(resources.GetObject("speichern_BTN.Image"), System.Drawing.Image)
        Me.speichern_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.speichern_BTN.Location = New System.Drawing.Point(20, 441)
        Me.speichern_BTN.Name = "speichern_BTN"
        Me.speichern_BTN.Size = New System.Drawing.Size(81, 23)
        Me.speichern_BTN.TabIndex = 351
        Me.speichern_BTN.TabStop = False
        Me.speichern_BTN.Text = "Speichern"
        Me.speichern_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.speichern_BTN.UseVisualStyleBackColor = True
        '
        'Zeichen_Vorlage_PNL
        '
        Me.Zeichen_Vorlage_PNL.Controls.Add(Me.LV_Takt_Zeichen)
        Me.Zeichen_Vorlage_PNL.Controls.Add(Me.Filter_CB)
        Me.Zeichen_Vorlage_PNL.Controls.Add(Me.TV_Takt_Zeichen)
        Me.Zeichen_Vorlage_PNL.Location = New System.Drawing.Point(207, 16)
        Me.Zeichen_Vorlage_PNL.Name = "Zeichen_Vorlage_PNL"
        Me.Zeichen_Vorlage_PNL.Size = New System.Drawing.Size(203, 425)
        Me.Zeichen_Vorlage_PNL.TabIndex = 357
        '
        'LV_Takt_Zeichen
        '
        Me.LV_Takt_Zeichen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LV_Takt_Zeichen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV_Takt_Zeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV_Takt_Zeichen.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LV_Takt_Zeichen.HideSelection = False
        Me.LV_Takt_Zeichen.LargeImageList = Me.ListSonstige
        Me.LV_Takt_Zeichen.Location = New System.Drawing.Point(0, 228)
        Me.LV_Takt_Zeichen.Name = "LV_Takt_Zeichen"
        Me.LV_Takt_Zeichen.Size = New System.Drawing.Size(203, 176)
        Me.LV_Takt_Zeichen.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LV_Takt_Zeichen.TabIndex = 39
        Me.LV_Takt_Zeichen.TileSize = New System.Drawing.Size(165, 40)
        Me.LV_Takt_Zeichen.UseCompatibleStateImageBehavior = False
        Me.LV_Takt_Zeichen.View = System.Windows.Forms.View.Tile
        '
        'ColumnHeader1
        '
        '
        'ListSonstige
        '
        Me.ListSonstige.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ListSonstige.ImageSize = New System.Drawing.Size(32, 32)
        Me.ListSonstige.TransparentColor = System.Drawing.Color.Transparent
        '
        'Filter_CB
        '
        Me.Filter_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Filter_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Filter_CB.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Filter_CB.FormattingEnabled = True
        Me.Filter_CB.Location = New System.Drawing.Point(0, 404)
        Me.Filter_CB.Name = "Filter_CB"
        Me.Filter_CB.Size = New System.Drawing.Size(203, 21)
        Me.Filter_CB.TabIndex = 40
        '
        'TV_Takt_Zeichen
        '
        Me.TV_Takt_Zeichen.Dock = System.Windows.Forms.DockStyle.Top
        Me.TV_Takt_Zeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TV_Takt_Zeichen.Location = New System.Drawing.Point(0, 0)
        Me.TV_Takt_Zeichen.Name = "TV_Takt_Zeichen"
        Me.TV_Takt_Zeichen.Size = New System.Drawing.Size(203, 228)
        Me.TV_Takt_Zeichen.TabIndex = 38
        '
        'Koordinate_BTN
        '
        Me.Koordinate_BTN.Location = New System.Drawing.Point(8, 331)
        Me.Koordinate_BTN.Name = "Koordinate_BTN"
        Me.Koordinate_BTN.Size = New System.Drawing.Size(148, 23)
        Me.Koordinate_BTN.TabIndex = 41
        Me.Koordinate_BTN.TabStop = False
        Me.Koordinate_BTN.Text = "Auf Koordinate warten"
        Me.Koordinate_BTN.UseVisualStyleBackColor = True
        '
        'Karte_BTN
        '
        Me.Karte_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Karte_BTN.ForeColor = System.Drawing.Color.Red
        Me.Karte_BTN.Image = My.Resources.Resources.lagekarte_anzeigen
        Me.Karte_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Karte_BTN.Location = New System.Drawing.Point(49, 29)
        Me.Karte_BTN.Name = "Karte_BTN"
        Me.Karte_BTN.Size = New System.Drawing.Size(80, 65)
        Me.Karte_BTN.TabIndex = 358
        Me.Karte_BTN.Text = ">"
        Me.Karte_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Karte_BTN.UseVisualStyleBackColor = True
        '
        'Taktische_Objektzeichen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 464)
        Me.Controls.Add(Me.Karte_BTN)
        Me.Controls.Add(Me.Koordinate_BTN)
        Me.Controls.Add(Me.Zeichen_Vorlage_PNL)
        Me.Controls.Add(Me.Longitude_LBL)
        Me.Controls.Add(Me.Latitude_LBL)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Name_TXT)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.speichern_BTN)
        Me.Controls.Add(Me.abbrechen_BTN)
        Me.Controls.Add(Me.vorhandene_Zeichen_GB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Taktische_Objektzeichen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Objektbezogene Taktischezeichen"
        Me.vorhandene_Zeichen_GB.ResumeLayout(False)
        Me.vorhandene_Zeichen_GB.PerformLayout()
        Me.Zeichen_Vorlage_PNL.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents vorhandene_Zeichen_GB As System.Windows.Forms.GroupBox
    Friend WithEvents Zeichen_LV As System.Windows.Forms.ListView
    Friend WithEvents abbrechen_BTN As System.Windows.Forms.Button
    Friend WithEvents speichern_BTN As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Name_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Latitude_LBL As System.Windows.Forms.Label
    Friend WithEvents Longitude_LBL As System.Windows.Forms.Label
    Friend WithEvents ListZeichen As System.Windows.Forms.ImageList
    Friend WithEvents Löschen_BTN As System.Windows.Forms.Button
    Friend WithEvents Zeichen_Vorlage_PNL As System.Windows.Forms.Panel
    Friend WithEvents LV_Takt_Zeichen As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListSonstige As System.Windows.Forms.ImageList
    Friend WithEvents Filter_CB As System.Windows.Forms.ComboBox
    Friend WithEvents TV_Takt_Zeichen As System.Windows.Forms.TreeView
    Friend WithEvents Koordinate_BTN As System.Windows.Forms.Button
    Friend WithEvents Karte_BTN As System.Windows.Forms.Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Anzahl_Zeichen_LBL As Label
End Class
