<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Checklist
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Checklist))
        Me.schließenBTN = New System.Windows.Forms.Button()
        Me.LeitstelleinformiertCB = New System.Windows.Forms.CheckBox()
        Me.stärkemeldungCB = New System.Windows.Forms.CheckBox()
        Me.LageCB = New System.Windows.Forms.CheckBox()
        Me.EinsatzleiterCB = New System.Windows.Forms.CheckBox()
        Me.LSTbenachrichtigtzeit = New System.Windows.Forms.MaskedTextBox()
        Me.ELbenachrichtigtzeit = New System.Windows.Forms.MaskedTextBox()
        Me.Stärkeaufgenommenzeit = New System.Windows.Forms.MaskedTextBox()
        Me.LagemeldungaufgenommenZeit = New System.Windows.Forms.MaskedTextBox()
        Me.NameELTXT = New System.Windows.Forms.TextBox()
        Me.Funkruf_TXT = New System.Windows.Forms.ComboBox()
        Me.Funkruf_LBL = New System.Windows.Forms.Label()
        Me.ProtokollierungLBL = New System.Windows.Forms.Label()
        Me.Protokollierung = New System.Windows.Forms.TextBox()
        Me.BesatzungBox = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Typ_LBL = New System.Windows.Forms.Label()
        Me.Funker_PNL = New System.Windows.Forms.Panel()
        Me.Funker_DGV = New System.Windows.Forms.DataGridView()
        Me.FunkerCol = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Funktion_col = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Entf_BTN = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Protokoll_PNL = New System.Windows.Forms.Panel()
        Me.EintragenBTN = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.reseliche_Einstellungen_PNL = New System.Windows.Forms.Panel()
        Me.Meldungenhervorheben_CB = New System.Windows.Forms.CheckBox()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.BesatzungBox.SuspendLayout()
        Me.Funker_PNL.SuspendLayout()
        CType(Me.Funker_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Protokoll_PNL.SuspendLayout()
        Me.reseliche_Einstellungen_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'schließenBTN
        '
        Me.schließenBTN.Enabled = False
        Me.schließenBTN.Location = New System.Drawing.Point(290, 144)
        Me.schließenBTN.Name = "schließenBTN"
        Me.schließenBTN.Size = New System.Drawing.Size(116, 25)
        Me.schließenBTN.TabIndex = 10
        Me.schließenBTN.Text = "Checklist schließen"
        Me.schließenBTN.UseVisualStyleBackColor = True
        '
        'LeitstelleinformiertCB
        '
        Me.LeitstelleinformiertCB.AutoSize = True
        Me.LeitstelleinformiertCB.ForeColor = System.Drawing.Color.Red
        Me.LeitstelleinformiertCB.Location = New System.Drawing.Point(4, 9)
        Me.LeitstelleinformiertCB.Name = "LeitstelleinformiertCB"
        Me.LeitstelleinformiertCB.Size = New System.Drawing.Size(308, 17)
        Me.LeitstelleinformiertCB.TabIndex = 6
        Me.LeitstelleinformiertCB.Text = "Leitstelle informiert, das Einsatzleitung übernommen wurde ?"
        Me.LeitstelleinformiertCB.UseVisualStyleBackColor = True
        '
        'stärkemeldungCB
        '
        Me.stärkemeldungCB.AutoSize = True
        Me.stärkemeldungCB.ForeColor = System.Drawing.Color.Red
        Me.stärkemeldungCB.Location = New System.Drawing.Point(3, 69)
        Me.stärkemeldungCB.Name = "stärkemeldungCB"
        Me.stärkemeldungCB.Size = New System.Drawing.Size(188, 17)
        Me.stärkemeldungCB.TabIndex = 8
        Me.stärkemeldungCB.Text = "Stärkemeldungen aufgenommen ?"
        Me.stärkemeldungCB.UseVisualStyleBackColor = True
        '
        'LageCB
        '
        Me.LageCB.AutoSize = True
        Me.LageCB.ForeColor = System.Drawing.Color.Red
        Me.LageCB.Location = New System.Drawing.Point(3, 95)
        Me.LageCB.Name = "LageCB"
        Me.LageCB.Size = New System.Drawing.Size(153, 17)
        Me.LageCB.TabIndex = 9
        Me.LageCB.Text = "Lagemeldung vorhanden ?"
        Me.LageCB.UseVisualStyleBackColor = True
        '
        'EinsatzleiterCB
        '
        Me.EinsatzleiterCB.AutoSize = True
        Me.EinsatzleiterCB.ForeColor = System.Drawing.Color.Red
        Me.EinsatzleiterCB.Location = New System.Drawing.Point(3, 41)
        Me.EinsatzleiterCB.Name = "EinsatzleiterCB"
        Me.EinsatzleiterCB.Size = New System.Drawing.Size(133, 17)
        Me.EinsatzleiterCB.TabIndex = 7
        Me.EinsatzleiterCB.Text = "Einsatzleiter bekannt ?"
        Me.EinsatzleiterCB.UseVisualStyleBackColor = True
        '
        'LSTbenachrichtigtzeit
        '
        Me.LSTbenachrichtigtzeit.Enabled = False
        Me.LSTbenachrichtigtzeit.Location = New System.Drawing.Point(347, 5)
        Me.LSTbenachrichtigtzeit.Mask = "00:00:99"
        Me.LSTbenachrichtigtzeit.Name = "LSTbenachrichtigtzeit"
        Me.LSTbenachrichtigtzeit.ReadOnly = True
        Me.LSTbenachrichtigtzeit.Size = New System.Drawing.Size(51, 20)
        Me.LSTbenachrichtigtzeit.TabIndex = 52
        '
        'ELbenachrichtigtzeit
        '
        Me.ELbenachrichtigtzeit.Enabled = False
        Me.ELbenachrichtigtzeit.Location = New System.Drawing.Point(347, 35)
        Me.ELbenachrichtigtzeit.Mask = "00:00:99"
        Me.ELbenachrichtigtzeit.Name = "ELbenachrichtigtzeit"
        Me.ELbenachrichtigtzeit.ReadOnly = True
        Me.ELbenachrichtigtzeit.Size = New System.Drawing.Size(51, 20)
        Me.ELbenachrichtigtzeit.TabIndex = 53
        '
        'Stärkeaufgenommenzeit
        '
        Me.Stärkeaufgenommenzeit.Enabled = False
        Me.Stärkeaufgenommenzeit.Location = New System.Drawing.Point(347, 64)
        Me.Stärkeaufgenommenzeit.Mask = "00:00:99"
        Me.Stärkeaufgenommenzeit.Name = "Stärkeaufgenommenzeit"
        Me.Stärkeaufgenommenzeit.ReadOnly = True
        Me.Stärkeaufgenommenzeit.Size = New System.Drawing.Size(51, 20)
        Me.Stärkeaufgenommenzeit.TabIndex = 54
        '
        'LagemeldungaufgenommenZeit
        '
        Me.LagemeldungaufgenommenZeit.Enabled = False
        Me.LagemeldungaufgenommenZeit.Location = New System.Drawing.Point(347, 93)
        Me.LagemeldungaufgenommenZeit.Mask = "00:00:99"
        Me.LagemeldungaufgenommenZeit.Name = "LagemeldungaufgenommenZeit"
        Me.LagemeldungaufgenommenZeit.ReadOnly = True
        Me.LagemeldungaufgenommenZeit.Size = New System.Drawing.Size(51, 20)
        Me.LagemeldungaufgenommenZeit.TabIndex = 55
        '
        'NameELTXT
        '
        Me.NameELTXT.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameELTXT.Location = New System.Drawing.Point(142, 37)
        Me.NameELTXT.Name = "NameELTXT"
        Me.NameELTXT.ReadOnly = True
        Me.NameELTXT.Size = New System.Drawing.Size(168, 24)
        Me.NameELTXT.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.NameELTXT, "Hier klicken, um Einsatzleiter zu ändern")
        '
        'Funkruf_TXT
        '
        Me.Funkruf_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.Funkruf_TXT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Funkruf_TXT.FormattingEnabled = True
        Me.Funkruf_TXT.Location = New System.Drawing.Point(158, 19)
        Me.Funkruf_TXT.Name = "Funkruf_TXT"
        Me.Funkruf_TXT.Size = New System.Drawing.Size(197, 21)
        Me.Funkruf_TXT.Sorted = True
        Me.Funkruf_TXT.TabIndex = 1
        '
        'Funkruf_LBL
        '
        Me.Funkruf_LBL.AutoSize = True
        Me.Funkruf_LBL.Location = New System.Drawing.Point(6, 22)
        Me.Funkruf_LBL.Name = "Funkruf_LBL"
        Me.Funkruf_LBL.Size = New System.Drawing.Size(150, 13)
        Me.Funkruf_LBL.TabIndex = 70
        Me.Funkruf_LBL.Text = "Funkrufname des Fahrzeuges:"
        '
        'ProtokollierungLBL
        '
        Me.ProtokollierungLBL.AutoSize = True
        Me.ProtokollierungLBL.Location = New System.Drawing.Point(16, 12)
        Me.ProtokollierungLBL.Name = "ProtokollierungLBL"
        Me.ProtokollierungLBL.Size = New System.Drawing.Size(77, 13)
        Me.ProtokollierungLBL.TabIndex = 74
        Me.ProtokollierungLBL.Text = "Protokollierung"
        '
        'Protokollierung
        '
        Me.Protokollierung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Protokollierung.Location = New System.Drawing.Point(95, 9)
        Me.Protokollierung.Name = "Protokollierung"
        Me.Protokollierung.ReadOnly = True
        Me.Protokollierung.Size = New System.Drawing.Size(202, 21)
        Me.Protokollierung.TabIndex = 78
        Me.Protokollierung.TabStop = False
        '
        'BesatzungBox
        '
        Me.BesatzungBox.AutoSize = True
        Me.BesatzungBox.Controls.Add(Me.Label1)
        Me.BesatzungBox.Controls.Add(Me.Typ_LBL)
        Me.BesatzungBox.Controls.Add(Me.Funker_PNL)
        Me.BesatzungBox.Controls.Add(Me.Protokoll_PNL)
        Me.BesatzungBox.Controls.Add(Me.Funkruf_TXT)
        Me.BesatzungBox.Controls.Add(Me.Label7)
        Me.BesatzungBox.Controls.Add(Me.Funkruf_LBL)
        Me.BesatzungBox.Location = New System.Drawing.Point(-1, 1)
        Me.BesatzungBox.Name = "BesatzungBox"
        Me.BesatzungBox.Size = New System.Drawing.Size(501, 255)
        Me.BesatzungBox.TabIndex = 79
        Me.BesatzungBox.TabStop = False
        Me.BesatzungBox.Text = "Besatzung"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(369, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Typ:"
        '
        'Typ_LBL
        '
        Me.Typ_LBL.AutoSize = True
        Me.Typ_LBL.Location = New System.Drawing.Point(396, 23)
        Me.Typ_LBL.Name = "Typ_LBL"
        Me.Typ_LBL.Size = New System.Drawing.Size(10, 13)
        Me.Typ_LBL.TabIndex = 90
        Me.Typ_LBL.Text = "-"
        '
        'Funker_PNL
        '
        Me.Funker_PNL.AutoScroll = True
        Me.Funker_PNL.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Funker_PNL.Controls.Add(Me.Funker_DGV)
        Me.Funker_PNL.Location = New System.Drawing.Point(3, 56)
        Me.Funker_PNL.Name = "Funker_PNL"
        Me.Funker_PNL.Size = New System.Drawing.Size(481, 123)
        Me.Funker_PNL.TabIndex = 89
        '
        'Funker_DGV
        '
        Me.Funker_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Funker_DGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Funker_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Funker_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FunkerCol, Me.Funktion_col, Me.Entf_BTN})
        Me.Funker_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Funker_DGV.Location = New System.Drawing.Point(3, 3)
        Me.Funker_DGV.Name = "Funker_DGV"
        Me.Funker_DGV.RowHeadersVisible = False
        Me.Funker_DGV.Size = New System.Drawing.Size(461, 114)
        Me.Funker_DGV.TabIndex = 0
        '
        'FunkerCol
        '
        Me.FunkerCol.HeaderText = "Disponent"
        Me.FunkerCol.Name = "FunkerCol"
        Me.FunkerCol.Sorted = True
        Me.FunkerCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.FunkerCol.Width = 250
        '
        'Funktion_col
        '
        Me.Funktion_col.HeaderText = "Funktion"
        Me.Funktion_col.Name = "Funktion_col"
        Me.Funktion_col.Sorted = True
        Me.Funktion_col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Funktion_col.Width = 130
        '
        'Entf_BTN
        '
        Me.Entf_BTN.HeaderText = ""
        Me.Entf_BTN.Name = "Entf_BTN"
        Me.Entf_BTN.Text = "<---"
        Me.Entf_BTN.UseColumnTextForButtonValue = True
        Me.Entf_BTN.Width = 50
        '
        'Protokoll_PNL
        '
        Me.Protokoll_PNL.Controls.Add(Me.EintragenBTN)
        Me.Protokoll_PNL.Controls.Add(Me.ProtokollierungLBL)
        Me.Protokoll_PNL.Controls.Add(Me.Protokollierung)
        Me.Protokoll_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Protokoll_PNL.Location = New System.Drawing.Point(3, 187)
        Me.Protokoll_PNL.Name = "Protokoll_PNL"
        Me.Protokoll_PNL.Size = New System.Drawing.Size(495, 65)
        Me.Protokoll_PNL.TabIndex = 88
        '
        'EintragenBTN
        '
        Me.EintragenBTN.Location = New System.Drawing.Point(38, 36)
        Me.EintragenBTN.Name = "EintragenBTN"
        Me.EintragenBTN.Size = New System.Drawing.Size(346, 23)
        Me.EintragenBTN.TabIndex = 5
        Me.EintragenBTN.Text = "Besatzungsdaten ins Einsatztagebuch eintragen"
        Me.EintragenBTN.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightGray
        Me.Label7.Location = New System.Drawing.Point(5, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(490, 2)
        Me.Label7.TabIndex = 85
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'reseliche_Einstellungen_PNL
        '
        Me.reseliche_Einstellungen_PNL.Controls.Add(Me.Meldungenhervorheben_CB)
        Me.reseliche_Einstellungen_PNL.Controls.Add(Me.stärkemeldungCB)
        Me.reseliche_Einstellungen_PNL.Controls.Add(Me.schließenBTN)
        Me.reseliche_Einstellungen_PNL.Controls.Add(Me.LeitstelleinformiertCB)
        Me.reseliche_Einstellungen_PNL.Controls.Add(Me.LageCB)
        Me.reseliche_Einstellungen_PNL.Controls.Add(Me.EinsatzleiterCB)
        Me.reseliche_Einstellungen_PNL.Controls.Add(Me.LSTbenachrichtigtzeit)
        Me.reseliche_Einstellungen_PNL.Controls.Add(Me.ELbenachrichtigtzeit)
        Me.reseliche_Einstellungen_PNL.Controls.Add(Me.Stärkeaufgenommenzeit)
        Me.reseliche_Einstellungen_PNL.Controls.Add(Me.LagemeldungaufgenommenZeit)
        Me.reseliche_Einstellungen_PNL.Controls.Add(Me.NameELTXT)
        Me.reseliche_Einstellungen_PNL.Controls.Add(Me.ShapeContainer2)
        Me.reseliche_Einstellungen_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.reseliche_Einstellungen_PNL.Location = New System.Drawing.Point(0, 262)
        Me.reseliche_Einstellungen_PNL.Name = "reseliche_Einstellungen_PNL"
        Me.reseliche_Einstellungen_PNL.Size = New System.Drawing.Size(501, 172)
        Me.reseliche_Einstellungen_PNL.TabIndex = 87
        '
        'Meldungenhervorheben_CB
        '
        Me.Meldungenhervorheben_CB.AutoSize = True
        Me.Meldungenhervorheben_CB.Location = New System.Drawing.Point(4, 124)
        Me.Meldungenhervorheben_CB.Name = "Meldungenhervorheben_CB"
        Me.Meldungenhervorheben_CB.Size = New System.Drawing.Size(298, 17)
        Me.Meldungenhervorheben_CB.TabIndex = 88
        Me.Meldungenhervorheben_CB.Text = "Meldungen von / an  Funkrufnamen farbig hervorheben ?"
        Me.Meldungenhervorheben_CB.UseVisualStyleBackColor = True
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1, Me.LineShape11})
        Me.ShapeContainer2.Size = New System.Drawing.Size(501, 172)
        Me.ShapeContainer2.TabIndex = 89
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 406
        Me.LineShape4.X2 = 406
        Me.LineShape4.Y1 = 0
        Me.LineShape4.Y2 = 139
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 4
        Me.LineShape3.X2 = 406
        Me.LineShape3.Y1 = 61
        Me.LineShape3.Y2 = 61
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 3
        Me.LineShape2.X2 = 405
        Me.LineShape2.Y1 = 86
        Me.LineShape2.Y2 = 86
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 3
        Me.LineShape1.X2 = 405
        Me.LineShape1.Y1 = 119
        Me.LineShape1.Y2 = 119
        '
        'LineShape11
        '
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = 3
        Me.LineShape11.X2 = 405
        Me.LineShape11.Y1 = 33
        Me.LineShape11.Y2 = 33
        '
        'Checklist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 434)
        Me.Controls.Add(Me.BesatzungBox)
        Me.Controls.Add(Me.reseliche_Einstellungen_PNL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Checklist"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Checklist"
        Me.BesatzungBox.ResumeLayout(False)
        Me.BesatzungBox.PerformLayout()
        Me.Funker_PNL.ResumeLayout(False)
        CType(Me.Funker_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Protokoll_PNL.ResumeLayout(False)
        Me.Protokoll_PNL.PerformLayout()
        Me.reseliche_Einstellungen_PNL.ResumeLayout(False)
        Me.reseliche_Einstellungen_PNL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents schließenBTN As System.Windows.Forms.Button
    Friend WithEvents LeitstelleinformiertCB As System.Windows.Forms.CheckBox
    Friend WithEvents stärkemeldungCB As System.Windows.Forms.CheckBox
    Friend WithEvents LageCB As System.Windows.Forms.CheckBox
    Friend WithEvents EinsatzleiterCB As System.Windows.Forms.CheckBox
    Friend WithEvents LSTbenachrichtigtzeit As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ELbenachrichtigtzeit As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Stärkeaufgenommenzeit As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LagemeldungaufgenommenZeit As System.Windows.Forms.MaskedTextBox
    Friend WithEvents NameELTXT As System.Windows.Forms.TextBox
    Friend WithEvents Funkruf_TXT As System.Windows.Forms.ComboBox
    Friend WithEvents Funkruf_LBL As System.Windows.Forms.Label
    Friend WithEvents ProtokollierungLBL As System.Windows.Forms.Label
    Friend WithEvents Protokollierung As System.Windows.Forms.TextBox
    Friend WithEvents BesatzungBox As System.Windows.Forms.GroupBox
    Friend WithEvents EintragenBTN As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents reseliche_Einstellungen_PNL As System.Windows.Forms.Panel
    Friend WithEvents Protokoll_PNL As System.Windows.Forms.Panel
    Friend WithEvents Funker_PNL As System.Windows.Forms.Panel
    Friend WithEvents Meldungenhervorheben_CB As System.Windows.Forms.CheckBox
    Friend WithEvents Funker_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Typ_LBL As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents FunkerCol As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Funktion_col As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Entf_BTN As System.Windows.Forms.DataGridViewButtonColumn
End Class
