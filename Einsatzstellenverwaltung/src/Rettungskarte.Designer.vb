<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Rettungskarte
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rettungskarte))
        Me.öffnenBTN = New System.Windows.Forms.Button()
        Me.RettungskartenMenüStrip = New System.Windows.Forms.MenuStrip()
        Me.MenüToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdnerÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleEinträgeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Übersicht_neu_laden_BTN = New System.Windows.Forms.Button()
        Me.Rettungskarten = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Rettungskarten_LV = New System.Windows.Forms.ListView()
        Me.Rettungskarten_TV = New System.Windows.Forms.TreeView()
        Me.Dateiüberdsicht_LV = New System.Windows.Forms.ListView()
        Me.Filter_CB = New System.Windows.Forms.ComboBox()
        Me.RettungskartenMenüStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'öffnenBTN
        '
        Me.öffnenBTN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.öffnenBTN.Enabled = False
        Me.öffnenBTN.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.öffnenBTN.Location = New System.Drawing.Point(0, 557)
        Me.öffnenBTN.Name = "öffnenBTN"
        Me.öffnenBTN.Size = New System.Drawing.Size(397, 20)
        Me.öffnenBTN.TabIndex = 6
        Me.öffnenBTN.Text = "Rettungskarte öffnen"
        Me.öffnenBTN.UseVisualStyleBackColor = True
        '
        'RettungskartenMenüStrip
        '
        Me.RettungskartenMenüStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.RettungskartenMenüStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenüToolStripMenuItem})
        Me.RettungskartenMenüStrip.Location = New System.Drawing.Point(0, 0)
        Me.RettungskartenMenüStrip.Name = "RettungskartenMenüStrip"
        Me.RettungskartenMenüStrip.Size = New System.Drawing.Size(397, 24)
        Me.RettungskartenMenüStrip.TabIndex = 21
        Me.RettungskartenMenüStrip.Text = "RettungskartenMenü"
        Me.RettungskartenMenüStrip.Visible = False
        '
        'MenüToolStripMenuItem
        '
        Me.MenüToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdnerÖffnenToolStripMenuItem, Me.AlleEinträgeLöschenToolStripMenuItem})
        Me.MenüToolStripMenuItem.Name = "MenüToolStripMenuItem"
        Me.MenüToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.MenüToolStripMenuItem.Text = "Menü"
        '
        'OrdnerÖffnenToolStripMenuItem
        '
        Me.OrdnerÖffnenToolStripMenuItem.Name = "OrdnerÖffnenToolStripMenuItem"
        Me.OrdnerÖffnenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.OrdnerÖffnenToolStripMenuItem.Text = "Ordner öffnen"
        '
        'AlleEinträgeLöschenToolStripMenuItem
        '
        Me.AlleEinträgeLöschenToolStripMenuItem.Enabled = False
        Me.AlleEinträgeLöschenToolStripMenuItem.Name = "AlleEinträgeLöschenToolStripMenuItem"
        Me.AlleEinträgeLöschenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AlleEinträgeLöschenToolStripMenuItem.Text = "Alle Rettungskarten löschen"
        '
        'Übersicht_neu_laden_BTN
        '
        Me.Übersicht_neu_laden_BTN.Image = My.Resources.Resources.refresh
        Me.Übersicht_neu_laden_BTN.Location = New System.Drawing.Point(171, 297)
        Me.Übersicht_neu_laden_BTN.Name = "Übersicht_neu_laden_BTN"
        Me.Übersicht_neu_laden_BTN.Size = New System.Drawing.Size(64, 61)
        Me.Übersicht_neu_laden_BTN.TabIndex = 22
        Me.Übersicht_neu_laden_BTN.TabStop = False
        Me.Übersicht_neu_laden_BTN.UseVisualStyleBackColor = True
        Me.Übersicht_neu_laden_BTN.Visible = False
        '
        'Rettungskarten
        '
        Me.Rettungskarten.Text = ""
        Me.Rettungskarten.Width = 200
        '
        'Rettungskarten_LV
        '
        Me.Rettungskarten_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Rettungskarten})
        Me.Rettungskarten_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.Rettungskarten_LV.HideSelection = False
        Me.Rettungskarten_LV.Location = New System.Drawing.Point(0, 180)
        Me.Rettungskarten_LV.Name = "Rettungskarten_LV"
        Me.Rettungskarten_LV.Size = New System.Drawing.Size(397, 359)
        Me.Rettungskarten_LV.TabIndex = 23
        Me.Rettungskarten_LV.TabStop = False
        Me.Rettungskarten_LV.UseCompatibleStateImageBehavior = False
        Me.Rettungskarten_LV.View = System.Windows.Forms.View.Details
        '
        'Rettungskarten_TV
        '
        Me.Rettungskarten_TV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rettungskarten_TV.Location = New System.Drawing.Point(0, 24)
        Me.Rettungskarten_TV.Name = "Rettungskarten_TV"
        Me.Rettungskarten_TV.Size = New System.Drawing.Size(397, 156)
        Me.Rettungskarten_TV.TabIndex = 24
        '
        'Dateiüberdsicht_LV
        '
        Me.Dateiüberdsicht_LV.BackColor = System.Drawing.Color.Green
        Me.Dateiüberdsicht_LV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dateiüberdsicht_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.Dateiüberdsicht_LV.Location = New System.Drawing.Point(0, 0)
        Me.Dateiüberdsicht_LV.Name = "Dateiüberdsicht_LV"
        Me.Dateiüberdsicht_LV.Size = New System.Drawing.Size(471, 900)
        Me.Dateiüberdsicht_LV.TabIndex = 23
        Me.Dateiüberdsicht_LV.UseCompatibleStateImageBehavior = False
        Me.Dateiüberdsicht_LV.View = System.Windows.Forms.View.Details
        '
        'Filter_CB
        '
        Me.Filter_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Filter_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Filter_CB.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Filter_CB.FormattingEnabled = True
        Me.Filter_CB.Location = New System.Drawing.Point(0, 536)
        Me.Filter_CB.Name = "Filter_CB"
        Me.Filter_CB.Size = New System.Drawing.Size(397, 21)
        Me.Filter_CB.TabIndex = 33
        '
        'Rettungskarte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(397, 577)
        Me.Controls.Add(Me.Filter_CB)
        Me.Controls.Add(Me.Rettungskarten_TV)
        Me.Controls.Add(Me.RettungskartenMenüStrip)
        Me.Controls.Add(Me.Übersicht_neu_laden_BTN)
        Me.Controls.Add(Me.Rettungskarten_LV)
        Me.Controls.Add(Me.öffnenBTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Rettungskarte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rettungskarten"
        Me.RettungskartenMenüStrip.ResumeLayout(False)
        Me.RettungskartenMenüStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents öffnenBTN As Button
    Friend WithEvents RettungskartenMenüStrip As MenuStrip
    Friend WithEvents MenüToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OrdnerÖffnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Übersicht_neu_laden_BTN As Button
    Friend WithEvents AlleEinträgeLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Rettungskarten As ColumnHeader
    Friend WithEvents Rettungskarten_LV As ListView
    Friend WithEvents Rettungskarten_TV As TreeView
    Friend WithEvents Dateiüberdsicht_LV As ListView
    Friend WithEvents Filter_CB As ComboBox
End Class
