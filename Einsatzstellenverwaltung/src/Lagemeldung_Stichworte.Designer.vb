<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lagemeldung_Stichworte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lagemeldung_Stichworte))
        Me.Stichworte_LV = New System.Windows.Forms.ListView()
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Stichworte_LV_CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NeuToolStripMenuItem_LV = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÄndernToolStripMenuItem_LV = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem_LV = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TV_Übersicht = New System.Windows.Forms.TreeView()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.gewählte_Stichwörter_LV = New System.Windows.Forms.ListView()
        Me.gewählte_Stichwörter_LBL = New System.Windows.Forms.Label()
        Me.Stichwörter_übertragen_BTN = New System.Windows.Forms.Button()
        Me.gewählte_Stichwörter_CM = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StichwortEntfernenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stichworte_TV_CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NeuToolStripMenuItem_TV = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÄndernToolStripMenuItem_TV = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem_TV = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerschiebenToolStripMenuItem_TV = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stichworte_LV_CMS.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.gewählte_Stichwörter_CM.SuspendLayout()
        Me.Stichworte_TV_CMS.SuspendLayout()
        Me.SuspendLayout()
        '
        'Stichworte_LV
        '
        Me.Stichworte_LV.Activation = System.Windows.Forms.ItemActivation.TwoClick
        Me.Stichworte_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID})
        Me.Stichworte_LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Stichworte_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.Stichworte_LV.Location = New System.Drawing.Point(0, 0)
        Me.Stichworte_LV.Name = "Stichworte_LV"
        Me.Stichworte_LV.Size = New System.Drawing.Size(280, 348)
        Me.Stichworte_LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.Stichworte_LV.TabIndex = 0
        Me.Stichworte_LV.UseCompatibleStateImageBehavior = False
        Me.Stichworte_LV.View = System.Windows.Forms.View.Tile
        '
        'ID
        '
        Me.ID.Width = 0
        '
        'Stichworte_LV_CMS
        '
        Me.Stichworte_LV_CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem_LV, Me.ÄndernToolStripMenuItem_LV, Me.LöschenToolStripMenuItem_LV})
        Me.Stichworte_LV_CMS.Name = "Stichworte_LV_CMS"
        Me.Stichworte_LV_CMS.Size = New System.Drawing.Size(119, 70)
        '
        'NeuToolStripMenuItem_LV
        '
        Me.NeuToolStripMenuItem_LV.Name = "NeuToolStripMenuItem_LV"
        Me.NeuToolStripMenuItem_LV.Size = New System.Drawing.Size(118, 22)
        Me.NeuToolStripMenuItem_LV.Text = "Neu"
        '
        'ÄndernToolStripMenuItem_LV
        '
        Me.ÄndernToolStripMenuItem_LV.Name = "ÄndernToolStripMenuItem_LV"
        Me.ÄndernToolStripMenuItem_LV.Size = New System.Drawing.Size(118, 22)
        Me.ÄndernToolStripMenuItem_LV.Text = "Ändern"
        '
        'LöschenToolStripMenuItem_LV
        '
        Me.LöschenToolStripMenuItem_LV.Name = "LöschenToolStripMenuItem_LV"
        Me.LöschenToolStripMenuItem_LV.Size = New System.Drawing.Size(118, 22)
        Me.LöschenToolStripMenuItem_LV.Text = "Löschen"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TV_Übersicht)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Stichworte_LV)
        Me.SplitContainer1.Size = New System.Drawing.Size(455, 348)
        Me.SplitContainer1.SplitterDistance = 165
        Me.SplitContainer1.SplitterWidth = 10
        Me.SplitContainer1.TabIndex = 1
        '
        'TV_Übersicht
        '
        Me.TV_Übersicht.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV_Übersicht.Location = New System.Drawing.Point(0, 0)
        Me.TV_Übersicht.Name = "TV_Übersicht"
        Me.TV_Übersicht.Size = New System.Drawing.Size(165, 348)
        Me.TV_Übersicht.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightGray
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label12.Location = New System.Drawing.Point(0, 348)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(455, 5)
        Me.Label12.TabIndex = 23
        '
        'gewählte_Stichwörter_LV
        '
        Me.gewählte_Stichwörter_LV.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gewählte_Stichwörter_LV.Location = New System.Drawing.Point(0, 371)
        Me.gewählte_Stichwörter_LV.MultiSelect = False
        Me.gewählte_Stichwörter_LV.Name = "gewählte_Stichwörter_LV"
        Me.gewählte_Stichwörter_LV.Size = New System.Drawing.Size(455, 141)
        Me.gewählte_Stichwörter_LV.TabIndex = 24
        Me.gewählte_Stichwörter_LV.TabStop = False
        Me.gewählte_Stichwörter_LV.UseCompatibleStateImageBehavior = False
        Me.gewählte_Stichwörter_LV.View = System.Windows.Forms.View.List
        '
        'gewählte_Stichwörter_LBL
        '
        Me.gewählte_Stichwörter_LBL.AutoSize = True
        Me.gewählte_Stichwörter_LBL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gewählte_Stichwörter_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gewählte_Stichwörter_LBL.Location = New System.Drawing.Point(0, 353)
        Me.gewählte_Stichwörter_LBL.Name = "gewählte_Stichwörter_LBL"
        Me.gewählte_Stichwörter_LBL.Size = New System.Drawing.Size(174, 18)
        Me.gewählte_Stichwörter_LBL.TabIndex = 25
        Me.gewählte_Stichwörter_LBL.Text = "Gewählte Stichwörter:"
        '
        'Stichwörter_übertragen_BTN
        '
        Me.Stichwörter_übertragen_BTN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Stichwörter_übertragen_BTN.Enabled = False
        Me.Stichwörter_übertragen_BTN.Location = New System.Drawing.Point(0, 512)
        Me.Stichwörter_übertragen_BTN.Name = "Stichwörter_übertragen_BTN"
        Me.Stichwörter_übertragen_BTN.Size = New System.Drawing.Size(455, 33)
        Me.Stichwörter_übertragen_BTN.TabIndex = 26
        Me.Stichwörter_übertragen_BTN.Text = "Stichwörter in Lagemeldung einfügen"
        Me.Stichwörter_übertragen_BTN.UseVisualStyleBackColor = True
        '
        'gewählte_Stichwörter_CM
        '
        Me.gewählte_Stichwörter_CM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StichwortEntfernenToolStripMenuItem})
        Me.gewählte_Stichwörter_CM.Name = "gewählte_Stichwörter_CM"
        Me.gewählte_Stichwörter_CM.Size = New System.Drawing.Size(179, 26)
        '
        'StichwortEntfernenToolStripMenuItem
        '
        Me.StichwortEntfernenToolStripMenuItem.Name = "StichwortEntfernenToolStripMenuItem"
        Me.StichwortEntfernenToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.StichwortEntfernenToolStripMenuItem.Text = "Stichwort entfernen"
        '
        'Stichworte_TV_CMS
        '
        Me.Stichworte_TV_CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem_TV, Me.ÄndernToolStripMenuItem_TV, Me.LöschenToolStripMenuItem_TV, Me.VerschiebenToolStripMenuItem_TV})
        Me.Stichworte_TV_CMS.Name = "Stichworte_LV_CMS"
        Me.Stichworte_TV_CMS.Size = New System.Drawing.Size(147, 92)
        '
        'NeuToolStripMenuItem_TV
        '
        Me.NeuToolStripMenuItem_TV.Name = "NeuToolStripMenuItem_TV"
        Me.NeuToolStripMenuItem_TV.Size = New System.Drawing.Size(146, 22)
        Me.NeuToolStripMenuItem_TV.Text = "Neu"
        '
        'ÄndernToolStripMenuItem_TV
        '
        Me.ÄndernToolStripMenuItem_TV.Name = "ÄndernToolStripMenuItem_TV"
        Me.ÄndernToolStripMenuItem_TV.Size = New System.Drawing.Size(146, 22)
        Me.ÄndernToolStripMenuItem_TV.Text = "Umbenennen"
        '
        'LöschenToolStripMenuItem_TV
        '
        Me.LöschenToolStripMenuItem_TV.Name = "LöschenToolStripMenuItem_TV"
        Me.LöschenToolStripMenuItem_TV.Size = New System.Drawing.Size(146, 22)
        Me.LöschenToolStripMenuItem_TV.Text = "Löschen"
        '
        'VerschiebenToolStripMenuItem_TV
        '
        Me.VerschiebenToolStripMenuItem_TV.CheckOnClick = True
        Me.VerschiebenToolStripMenuItem_TV.Name = "VerschiebenToolStripMenuItem_TV"
        Me.VerschiebenToolStripMenuItem_TV.Size = New System.Drawing.Size(146, 22)
        Me.VerschiebenToolStripMenuItem_TV.Text = "Verschieben"
        '
        'Lagemeldung_Stichworte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 545)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.gewählte_Stichwörter_LBL)
        Me.Controls.Add(Me.gewählte_Stichwörter_LV)
        Me.Controls.Add(Me.Stichwörter_übertragen_BTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Lagemeldung_Stichworte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stichwortauswahl - Lagemeldung"
        Me.Stichworte_LV_CMS.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.gewählte_Stichwörter_CM.ResumeLayout(False)
        Me.Stichworte_TV_CMS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Stichworte_LV As System.Windows.Forms.ListView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents gewählte_Stichwörter_LV As System.Windows.Forms.ListView
    Friend WithEvents gewählte_Stichwörter_LBL As System.Windows.Forms.Label
    Friend WithEvents Stichwörter_übertragen_BTN As System.Windows.Forms.Button
    Friend WithEvents gewählte_Stichwörter_CM As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents StichwortEntfernenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents TV_Übersicht As System.Windows.Forms.TreeView
    Friend WithEvents Stichworte_LV_CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NeuToolStripMenuItem_LV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem_LV As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem_LV As ToolStripMenuItem
    Friend WithEvents Stichworte_TV_CMS As ContextMenuStrip
    Friend WithEvents NeuToolStripMenuItem_TV As ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem_TV As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem_TV As ToolStripMenuItem
    Friend WithEvents VerschiebenToolStripMenuItem_TV As ToolStripMenuItem
End Class
