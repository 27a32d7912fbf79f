<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class aendern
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(aendern))
        Me.übernehmen = New System.Windows.Forms.Button()
        Me.abbrechen = New System.Windows.Forms.Button()
        Me.Löschen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Einsatzdatenändern = New System.Windows.Forms.Panel()
        Me.Koordinaten_ermitteln_CB = New System.Windows.Forms.CheckBox()
        Me.Erstellt_von_LBL = New System.Windows.Forms.Label()
        Me.Erstellt_von_TXT = New System.Windows.Forms.TextBox()
        Me.eende = New System.Windows.Forms.MaskedTextBox()
        Me.ebeginn = New System.Windows.Forms.MaskedTextBox()
        Me.StraßeTXT = New System.Windows.Forms.TextBox()
        Me.StraßeLBL = New System.Windows.Forms.Label()
        Me.Stichwort = New System.Windows.Forms.ComboBox()
        Me.Alarmstichwort = New System.Windows.Forms.Label()
        Me.Einsatzende = New System.Windows.Forms.Label()
        Me.Einsatzbeginn = New System.Windows.Forms.Label()
        Me.Wetter = New System.Windows.Forms.TextBox()
        Me.Einsatzort = New System.Windows.Forms.Label()
        Me.Einsatzleiter = New System.Windows.Forms.Label()
        Me.Wetterlage = New System.Windows.Forms.Label()
        Me.EL = New System.Windows.Forms.TextBox()
        Me.ort = New System.Windows.Forms.TextBox()
        Me.Einsatzliste = New System.Windows.Forms.ListView()
        Me.Straße = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Ort_LVC = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Datumtbl = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Einsatzdatenändern.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'übernehmen
        '
        Me.übernehmen.Location = New System.Drawing.Point(26, 15)
        Me.übernehmen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.übernehmen.Name = "übernehmen"
        Me.übernehmen.Size = New System.Drawing.Size(127, 30)
        Me.übernehmen.TabIndex = 14
        Me.übernehmen.Text = "Übernehmen"
        Me.übernehmen.UseVisualStyleBackColor = True
        '
        'abbrechen
        '
        Me.abbrechen.Location = New System.Drawing.Point(527, 15)
        Me.abbrechen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.abbrechen.Name = "abbrechen"
        Me.abbrechen.Size = New System.Drawing.Size(100, 30)
        Me.abbrechen.TabIndex = 15
        Me.abbrechen.Text = "Abbrechen"
        Me.abbrechen.UseVisualStyleBackColor = True
        '
        'Löschen
        '
        Me.Löschen.Location = New System.Drawing.Point(336, 15)
        Me.Löschen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Löschen.Name = "Löschen"
        Me.Löschen.Size = New System.Drawing.Size(125, 30)
        Me.Löschen.TabIndex = 17
        Me.Löschen.TabStop = False
        Me.Löschen.Text = "Löschen"
        Me.Löschen.UseVisualStyleBackColor = True
        Me.Löschen.Visible = False
        '
        'Einsatzdatenändern
        '
        Me.Einsatzdatenändern.Controls.Add(Me.Koordinaten_ermitteln_CB)
        Me.Einsatzdatenändern.Controls.Add(Me.Erstellt_von_LBL)
        Me.Einsatzdatenändern.Controls.Add(Me.Erstellt_von_TXT)
        Me.Einsatzdatenändern.Controls.Add(Me.eende)
        Me.Einsatzdatenändern.Controls.Add(Me.ebeginn)
        Me.Einsatzdatenändern.Controls.Add(Me.StraßeTXT)
        Me.Einsatzdatenändern.Controls.Add(Me.StraßeLBL)
        Me.Einsatzdatenändern.Controls.Add(Me.Stichwort)
        Me.Einsatzdatenändern.Controls.Add(Me.Alarmstichwort)
        Me.Einsatzdatenändern.Controls.Add(Me.Einsatzende)
        Me.Einsatzdatenändern.Controls.Add(Me.Einsatzbeginn)
        Me.Einsatzdatenändern.Controls.Add(Me.Wetter)
        Me.Einsatzdatenändern.Controls.Add(Me.Einsatzort)
        Me.Einsatzdatenändern.Controls.Add(Me.Einsatzleiter)
        Me.Einsatzdatenändern.Controls.Add(Me.Wetterlage)
        Me.Einsatzdatenändern.Controls.Add(Me.EL)
        Me.Einsatzdatenändern.Controls.Add(Me.ort)
        Me.Einsatzdatenändern.Dock = System.Windows.Forms.DockStyle.Top
        Me.Einsatzdatenändern.Location = New System.Drawing.Point(0, 0)
        Me.Einsatzdatenändern.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einsatzdatenändern.Name = "Einsatzdatenändern"
        Me.Einsatzdatenändern.Size = New System.Drawing.Size(686, 353)
        Me.Einsatzdatenändern.TabIndex = 18
        '
        'Koordinaten_ermitteln_CB
        '
        Me.Koordinaten_ermitteln_CB.AutoSize = True
        Me.Koordinaten_ermitteln_CB.Checked = True
        Me.Koordinaten_ermitteln_CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Koordinaten_ermitteln_CB.Location = New System.Drawing.Point(336, 315)
        Me.Koordinaten_ermitteln_CB.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Koordinaten_ermitteln_CB.Name = "Koordinaten_ermitteln_CB"
        Me.Koordinaten_ermitteln_CB.Size = New System.Drawing.Size(233, 20)
        Me.Koordinaten_ermitteln_CB.TabIndex = 367
        Me.Koordinaten_ermitteln_CB.Text = "Koordinaten aus Adresse ermitteln"
        Me.Koordinaten_ermitteln_CB.UseVisualStyleBackColor = True
        '
        'Erstellt_von_LBL
        '
        Me.Erstellt_von_LBL.AutoSize = True
        Me.Erstellt_von_LBL.Location = New System.Drawing.Point(23, 277)
        Me.Erstellt_von_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Erstellt_von_LBL.Name = "Erstellt_von_LBL"
        Me.Erstellt_von_LBL.Size = New System.Drawing.Size(72, 16)
        Me.Erstellt_von_LBL.TabIndex = 23
        Me.Erstellt_von_LBL.Text = "Erstellt von"
        '
        'Erstellt_von_TXT
        '
        Me.Erstellt_von_TXT.Location = New System.Drawing.Point(336, 273)
        Me.Erstellt_von_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Erstellt_von_TXT.Name = "Erstellt_von_TXT"
        Me.Erstellt_von_TXT.ReadOnly = True
        Me.Erstellt_von_TXT.Size = New System.Drawing.Size(291, 22)
        Me.Erstellt_von_TXT.TabIndex = 22
        '
        'eende
        '
        Me.eende.BackColor = System.Drawing.SystemColors.Window
        Me.eende.Location = New System.Drawing.Point(336, 121)
        Me.eende.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.eende.Mask = "00/00/0000 00:00"
        Me.eende.Name = "eende"
        Me.eende.Size = New System.Drawing.Size(291, 22)
        Me.eende.TabIndex = 3
        '
        'ebeginn
        '
        Me.ebeginn.BackColor = System.Drawing.SystemColors.Window
        Me.ebeginn.Location = New System.Drawing.Point(336, 84)
        Me.ebeginn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ebeginn.Mask = "00/00/0000 00:00"
        Me.ebeginn.Name = "ebeginn"
        Me.ebeginn.Size = New System.Drawing.Size(291, 22)
        Me.ebeginn.TabIndex = 2
        '
        'StraßeTXT
        '
        Me.StraßeTXT.Location = New System.Drawing.Point(336, 47)
        Me.StraßeTXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.StraßeTXT.Name = "StraßeTXT"
        Me.StraßeTXT.Size = New System.Drawing.Size(291, 22)
        Me.StraßeTXT.TabIndex = 1
        '
        'StraßeLBL
        '
        Me.StraßeLBL.AutoSize = True
        Me.StraßeLBL.Location = New System.Drawing.Point(23, 50)
        Me.StraßeLBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.StraßeLBL.Name = "StraßeLBL"
        Me.StraßeLBL.Size = New System.Drawing.Size(47, 16)
        Me.StraßeLBL.TabIndex = 21
        Me.StraßeLBL.Text = "Straße"
        '
        'Stichwort
        '
        Me.Stichwort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stichwort.FormattingEnabled = True
        Me.Stichwort.Location = New System.Drawing.Point(336, 231)
        Me.Stichwort.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Stichwort.Name = "Stichwort"
        Me.Stichwort.Size = New System.Drawing.Size(291, 24)
        Me.Stichwort.Sorted = True
        Me.Stichwort.TabIndex = 6
        '
        'Alarmstichwort
        '
        Me.Alarmstichwort.AutoSize = True
        Me.Alarmstichwort.Location = New System.Drawing.Point(23, 235)
        Me.Alarmstichwort.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Alarmstichwort.Name = "Alarmstichwort"
        Me.Alarmstichwort.Size = New System.Drawing.Size(93, 16)
        Me.Alarmstichwort.TabIndex = 11
        Me.Alarmstichwort.Text = "Alarmstichwort"
        '
        'Einsatzende
        '
        Me.Einsatzende.AutoSize = True
        Me.Einsatzende.Location = New System.Drawing.Point(23, 124)
        Me.Einsatzende.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatzende.Name = "Einsatzende"
        Me.Einsatzende.Size = New System.Drawing.Size(81, 16)
        Me.Einsatzende.TabIndex = 10
        Me.Einsatzende.Text = "Einsatzende"
        '
        'Einsatzbeginn
        '
        Me.Einsatzbeginn.AutoSize = True
        Me.Einsatzbeginn.Location = New System.Drawing.Point(23, 87)
        Me.Einsatzbeginn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatzbeginn.Name = "Einsatzbeginn"
        Me.Einsatzbeginn.Size = New System.Drawing.Size(91, 16)
        Me.Einsatzbeginn.TabIndex = 9
        Me.Einsatzbeginn.Text = "Einsatzbeginn"
        '
        'Wetter
        '
        Me.Wetter.Location = New System.Drawing.Point(336, 194)
        Me.Wetter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Wetter.Name = "Wetter"
        Me.Wetter.Size = New System.Drawing.Size(291, 22)
        Me.Wetter.TabIndex = 5
        '
        'Einsatzort
        '
        Me.Einsatzort.AutoSize = True
        Me.Einsatzort.Location = New System.Drawing.Point(23, 14)
        Me.Einsatzort.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatzort.Name = "Einsatzort"
        Me.Einsatzort.Size = New System.Drawing.Size(24, 16)
        Me.Einsatzort.TabIndex = 5
        Me.Einsatzort.Text = "Ort"
        '
        'Einsatzleiter
        '
        Me.Einsatzleiter.AutoSize = True
        Me.Einsatzleiter.Location = New System.Drawing.Point(23, 161)
        Me.Einsatzleiter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatzleiter.Name = "Einsatzleiter"
        Me.Einsatzleiter.Size = New System.Drawing.Size(79, 16)
        Me.Einsatzleiter.TabIndex = 6
        Me.Einsatzleiter.Text = "Einsatzleiter"
        '
        'Wetterlage
        '
        Me.Wetterlage.AutoSize = True
        Me.Wetterlage.Location = New System.Drawing.Point(23, 198)
        Me.Wetterlage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Wetterlage.Name = "Wetterlage"
        Me.Wetterlage.Size = New System.Drawing.Size(156, 16)
        Me.Wetterlage.TabIndex = 8
        Me.Wetterlage.Text = "Wetterlage / Temperatur "
        '
        'EL
        '
        Me.EL.Location = New System.Drawing.Point(336, 158)
        Me.EL.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.EL.Name = "EL"
        Me.EL.Size = New System.Drawing.Size(291, 22)
        Me.EL.TabIndex = 4
        '
        'ort
        '
        Me.ort.Location = New System.Drawing.Point(336, 10)
        Me.ort.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ort.Name = "ort"
        Me.ort.Size = New System.Drawing.Size(291, 22)
        Me.ort.TabIndex = 0
        '
        'Einsatzliste
        '
        Me.Einsatzliste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Straße, Me.Ort_LVC, Me.Datumtbl, Me.ID})
        Me.Einsatzliste.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Einsatzliste.FullRowSelect = True
        Me.Einsatzliste.HideSelection = False
        Me.Einsatzliste.Location = New System.Drawing.Point(0, 0)
        Me.Einsatzliste.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einsatzliste.MultiSelect = False
        Me.Einsatzliste.Name = "Einsatzliste"
        Me.Einsatzliste.ShowGroups = False
        Me.Einsatzliste.Size = New System.Drawing.Size(686, 151)
        Me.Einsatzliste.TabIndex = 19
        Me.Einsatzliste.UseCompatibleStateImageBehavior = False
        Me.Einsatzliste.View = System.Windows.Forms.View.Details
        '
        'Straße
        '
        Me.Straße.Text = "Straße"
        Me.Straße.Width = 178
        '
        'Ort_LVC
        '
        Me.Ort_LVC.Text = "Ort"
        Me.Ort_LVC.Width = 156
        '
        'Datumtbl
        '
        Me.Datumtbl.Text = "Datum"
        Me.Datumtbl.Width = 143
        '
        'ID
        '
        Me.ID.Text = ""
        Me.ID.Width = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.übernehmen)
        Me.Panel1.Controls.Add(Me.Löschen)
        Me.Panel1.Controls.Add(Me.abbrechen)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 353)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(686, 63)
        Me.Panel1.TabIndex = 20
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Einsatzliste)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 416)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(686, 151)
        Me.Panel2.TabIndex = 21
        '
        'aendern
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(686, 567)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Einsatzdatenändern)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(704, 614)
        Me.Name = "aendern"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einsatzdaten ändern"
        Me.Einsatzdatenändern.ResumeLayout(False)
        Me.Einsatzdatenändern.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents übernehmen As System.Windows.Forms.Button
    Friend WithEvents abbrechen As System.Windows.Forms.Button
    Friend WithEvents Löschen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Einsatzdatenändern As System.Windows.Forms.Panel
    Friend WithEvents Stichwort As System.Windows.Forms.ComboBox
    Friend WithEvents Alarmstichwort As System.Windows.Forms.Label
    Friend WithEvents Einsatzende As System.Windows.Forms.Label
    Friend WithEvents Einsatzbeginn As System.Windows.Forms.Label
    Friend WithEvents Wetter As System.Windows.Forms.TextBox
    Friend WithEvents Einsatzort As System.Windows.Forms.Label
    Friend WithEvents Einsatzleiter As System.Windows.Forms.Label
    Friend WithEvents Wetterlage As System.Windows.Forms.Label
    Friend WithEvents EL As System.Windows.Forms.TextBox
    Friend WithEvents ort As System.Windows.Forms.TextBox
    Friend WithEvents StraßeTXT As System.Windows.Forms.TextBox
    Friend WithEvents StraßeLBL As System.Windows.Forms.Label
    Friend WithEvents Einsatzliste As System.Windows.Forms.ListView
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Straße As System.Windows.Forms.ColumnHeader
    Friend WithEvents Ort_LVC As System.Windows.Forms.ColumnHeader
    Friend WithEvents Datumtbl As System.Windows.Forms.ColumnHeader
    Friend WithEvents eende As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ebeginn As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Erstellt_von_LBL As System.Windows.Forms.Label
    Friend WithEvents Erstellt_von_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Koordinaten_ermitteln_CB As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
