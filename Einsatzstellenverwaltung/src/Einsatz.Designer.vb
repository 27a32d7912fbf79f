<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einsatz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einsatz))
        Me.erstellenWählen_BTN = New System.Windows.Forms.Button()
        Me.abbruch_BTN = New System.Windows.Forms.Button()
        Me.NeuerEinsatz_RB = New System.Windows.Forms.RadioButton()
        Me.Einsatzwählen_RB = New System.Windows.Forms.RadioButton()
        Me.Ort_TXT = New System.Windows.Forms.TextBox()
        Me.Ort_LBL = New System.Windows.Forms.Label()
        Me.Einsatzleiter_LBL = New System.Windows.Forms.Label()
        Me.Wetterlage_LBL = New System.Windows.Forms.Label()
        Me.EL_TXT = New System.Windows.Forms.TextBox()
        Me.Wetter_TXT = New System.Windows.Forms.TextBox()
        Me.NeuerEinsatz_PNL = New System.Windows.Forms.Panel()
        Me.ebeginn_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.Straße_TXT = New System.Windows.Forms.TextBox()
        Me.Straße_LBL = New System.Windows.Forms.Label()
        Me.unbekannt_CB = New System.Windows.Forms.CheckBox()
        Me.Stichwort_CB = New System.Windows.Forms.ComboBox()
        Me.Alarmstichwort_LBL = New System.Windows.Forms.Label()
        Me.Einsatzbeginn_LBL = New System.Windows.Forms.Label()
        Me.Einsatzliste_LV = New System.Windows.Forms.ListView()
        Me.Straße = New System.Windows.Forms.ColumnHeader()
        Me.Ort_LVC = New System.Windows.Forms.ColumnHeader()
        Me.Datumtbl = New System.Windows.Forms.ColumnHeader()
        Me.ID = New System.Windows.Forms.ColumnHeader()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbx_Server_Einsatz = New System.Windows.Forms.CheckBox()
        Me.Fortschritt_PRG = New System.Windows.Forms.ProgressBar()
        Me.koord_abfrage_CB = New System.Windows.Forms.CheckBox()
        Me.NeuerEinsatz_PNL.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'erstellenWählen_BTN
        '
        Me.erstellenWählen_BTN.Enabled = False
        Me.erstellenWählen_BTN.Location = New System.Drawing.Point(5, 495)
        Me.erstellenWählen_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.erstellenWählen_BTN.Name = "erstellenWählen_BTN"
        Me.erstellenWählen_BTN.Size = New System.Drawing.Size(100, 28)
        Me.erstellenWählen_BTN.TabIndex = 16
        Me.erstellenWählen_BTN.Text = "Erstellen"
        Me.erstellenWählen_BTN.UseVisualStyleBackColor = True
        '
        'abbruch_BTN
        '
        Me.abbruch_BTN.Location = New System.Drawing.Point(707, 495)
        Me.abbruch_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.abbruch_BTN.Name = "abbruch_BTN"
        Me.abbruch_BTN.Size = New System.Drawing.Size(89, 28)
        Me.abbruch_BTN.TabIndex = 18
        Me.abbruch_BTN.TabStop = False
        Me.abbruch_BTN.Text = "Abbruch"
        Me.abbruch_BTN.UseVisualStyleBackColor = True
        '
        'NeuerEinsatz_RB
        '
        Me.NeuerEinsatz_RB.AutoSize = True
        Me.NeuerEinsatz_RB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NeuerEinsatz_RB.Location = New System.Drawing.Point(16, 9)
        Me.NeuerEinsatz_RB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NeuerEinsatz_RB.Name = "NeuerEinsatz_RB"
        Me.NeuerEinsatz_RB.Size = New System.Drawing.Size(149, 24)
        Me.NeuerEinsatz_RB.TabIndex = 1
        Me.NeuerEinsatz_RB.Text = "Neuer Einsatz"
        Me.NeuerEinsatz_RB.UseVisualStyleBackColor = True
        '
        'Einsatzwählen_RB
        '
        Me.Einsatzwählen_RB.AutoSize = True
        Me.Einsatzwählen_RB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Einsatzwählen_RB.Location = New System.Drawing.Point(17, 286)
        Me.Einsatzwählen_RB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einsatzwählen_RB.Name = "Einsatzwählen_RB"
        Me.Einsatzwählen_RB.Size = New System.Drawing.Size(157, 24)
        Me.Einsatzwählen_RB.TabIndex = 2
        Me.Einsatzwählen_RB.Text = "Einsatz wählen"
        Me.Einsatzwählen_RB.UseVisualStyleBackColor = True
        '
        'Ort_TXT
        '
        Me.Ort_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Ort_TXT.Location = New System.Drawing.Point(277, 17)
        Me.Ort_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Ort_TXT.Name = "Ort_TXT"
        Me.Ort_TXT.Size = New System.Drawing.Size(291, 22)
        Me.Ort_TXT.TabIndex = 0
        '
        'Ort_LBL
        '
        Me.Ort_LBL.AutoSize = True
        Me.Ort_LBL.Location = New System.Drawing.Point(23, 20)
        Me.Ort_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Ort_LBL.Name = "Ort_LBL"
        Me.Ort_LBL.Size = New System.Drawing.Size(24, 16)
        Me.Ort_LBL.TabIndex = 5
        Me.Ort_LBL.Text = "Ort"
        '
        'Einsatzleiter_LBL
        '
        Me.Einsatzleiter_LBL.AutoSize = True
        Me.Einsatzleiter_LBL.Location = New System.Drawing.Point(24, 130)
        Me.Einsatzleiter_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatzleiter_LBL.Name = "Einsatzleiter_LBL"
        Me.Einsatzleiter_LBL.Size = New System.Drawing.Size(79, 16)
        Me.Einsatzleiter_LBL.TabIndex = 6
        Me.Einsatzleiter_LBL.Text = "Einsatzleiter"
        '
        'Wetterlage_LBL
        '
        Me.Wetterlage_LBL.AutoSize = True
        Me.Wetterlage_LBL.Location = New System.Drawing.Point(24, 167)
        Me.Wetterlage_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Wetterlage_LBL.Name = "Wetterlage_LBL"
        Me.Wetterlage_LBL.Size = New System.Drawing.Size(153, 16)
        Me.Wetterlage_LBL.TabIndex = 8
        Me.Wetterlage_LBL.Text = "Wetterlage / Temperatur"
        '
        'EL_TXT
        '
        Me.EL_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.EL_TXT.Location = New System.Drawing.Point(277, 128)
        Me.EL_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.EL_TXT.Name = "EL_TXT"
        Me.EL_TXT.Size = New System.Drawing.Size(291, 22)
        Me.EL_TXT.TabIndex = 5
        '
        'Wetter_TXT
        '
        Me.Wetter_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Wetter_TXT.Location = New System.Drawing.Point(277, 165)
        Me.Wetter_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Wetter_TXT.Name = "Wetter_TXT"
        Me.Wetter_TXT.Size = New System.Drawing.Size(291, 22)
        Me.Wetter_TXT.TabIndex = 6
        '
        'NeuerEinsatz_PNL
        '
        Me.NeuerEinsatz_PNL.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.NeuerEinsatz_PNL.Controls.Add(Me.koord_abfrage_CB)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.ebeginn_TXT)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.Straße_TXT)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.Straße_LBL)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.unbekannt_CB)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.Stichwort_CB)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.Alarmstichwort_LBL)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.Einsatzbeginn_LBL)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.Wetter_TXT)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.Ort_LBL)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.Einsatzleiter_LBL)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.Wetterlage_LBL)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.EL_TXT)
        Me.NeuerEinsatz_PNL.Controls.Add(Me.Ort_TXT)
        Me.NeuerEinsatz_PNL.Enabled = False
        Me.NeuerEinsatz_PNL.Location = New System.Drawing.Point(16, 36)
        Me.NeuerEinsatz_PNL.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NeuerEinsatz_PNL.Name = "NeuerEinsatz_PNL"
        Me.NeuerEinsatz_PNL.Size = New System.Drawing.Size(760, 242)
        Me.NeuerEinsatz_PNL.TabIndex = 12
        '
        'ebeginn_TXT
        '
        Me.ebeginn_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.ebeginn_TXT.Location = New System.Drawing.Point(277, 91)
        Me.ebeginn_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ebeginn_TXT.Mask = "00/00/0000 00:00"
        Me.ebeginn_TXT.Name = "ebeginn_TXT"
        Me.ebeginn_TXT.Size = New System.Drawing.Size(291, 22)
        Me.ebeginn_TXT.TabIndex = 4
        '
        'Straße_TXT
        '
        Me.Straße_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Straße_TXT.Location = New System.Drawing.Point(277, 54)
        Me.Straße_TXT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Straße_TXT.Name = "Straße_TXT"
        Me.Straße_TXT.Size = New System.Drawing.Size(291, 22)
        Me.Straße_TXT.TabIndex = 2
        '
        'Straße_LBL
        '
        Me.Straße_LBL.AutoSize = True
        Me.Straße_LBL.Location = New System.Drawing.Point(23, 57)
        Me.Straße_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Straße_LBL.Name = "Straße_LBL"
        Me.Straße_LBL.Size = New System.Drawing.Size(47, 16)
        Me.Straße_LBL.TabIndex = 19
        Me.Straße_LBL.Text = "Straße"
        '
        'unbekannt_CB
        '
        Me.unbekannt_CB.AutoSize = True
        Me.unbekannt_CB.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.unbekannt_CB.ForeColor = System.Drawing.Color.Sienna
        Me.unbekannt_CB.Location = New System.Drawing.Point(585, 128)
        Me.unbekannt_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.unbekannt_CB.Name = "unbekannt_CB"
        Me.unbekannt_CB.Size = New System.Drawing.Size(91, 20)
        Me.unbekannt_CB.TabIndex = 18
        Me.unbekannt_CB.TabStop = False
        Me.unbekannt_CB.Text = "unbekannt"
        Me.unbekannt_CB.UseVisualStyleBackColor = False
        '
        'Stichwort_CB
        '
        Me.Stichwort_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Stichwort_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Stichwort_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Stichwort_CB.FormattingEnabled = True
        Me.Stichwort_CB.Location = New System.Drawing.Point(278, 202)
        Me.Stichwort_CB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Stichwort_CB.Name = "Stichwort_CB"
        Me.Stichwort_CB.Size = New System.Drawing.Size(291, 24)
        Me.Stichwort_CB.Sorted = True
        Me.Stichwort_CB.TabIndex = 12
        '
        'Alarmstichwort_LBL
        '
        Me.Alarmstichwort_LBL.AutoSize = True
        Me.Alarmstichwort_LBL.Location = New System.Drawing.Point(24, 204)
        Me.Alarmstichwort_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Alarmstichwort_LBL.Name = "Alarmstichwort_LBL"
        Me.Alarmstichwort_LBL.Size = New System.Drawing.Size(93, 16)
        Me.Alarmstichwort_LBL.TabIndex = 11
        Me.Alarmstichwort_LBL.Text = "Alarmstichwort"
        '
        'Einsatzbeginn_LBL
        '
        Me.Einsatzbeginn_LBL.AutoSize = True
        Me.Einsatzbeginn_LBL.Location = New System.Drawing.Point(23, 94)
        Me.Einsatzbeginn_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Einsatzbeginn_LBL.Name = "Einsatzbeginn_LBL"
        Me.Einsatzbeginn_LBL.Size = New System.Drawing.Size(91, 16)
        Me.Einsatzbeginn_LBL.TabIndex = 9
        Me.Einsatzbeginn_LBL.Text = "Einsatzbeginn"
        '
        'Einsatzliste_LV
        '
        Me.Einsatzliste_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Straße, Me.Ort_LVC, Me.Datumtbl, Me.ID})
        Me.Einsatzliste_LV.Enabled = False
        Me.Einsatzliste_LV.FullRowSelect = True
        Me.Einsatzliste_LV.HideSelection = False
        Me.Einsatzliste_LV.Location = New System.Drawing.Point(17, 316)
        Me.Einsatzliste_LV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Einsatzliste_LV.MultiSelect = False
        Me.Einsatzliste_LV.Name = "Einsatzliste_LV"
        Me.Einsatzliste_LV.ShowGroups = False
        Me.Einsatzliste_LV.Size = New System.Drawing.Size(757, 138)
        Me.Einsatzliste_LV.TabIndex = 13
        Me.Einsatzliste_LV.UseCompatibleStateImageBehavior = False
        Me.Einsatzliste_LV.View = System.Windows.Forms.View.Details
        '
        'Straße
        '
        Me.Straße.DisplayIndex = 1
        Me.Straße.Text = "Straße"
        Me.Straße.Width = 195
        '
        'Ort_LVC
        '
        Me.Ort_LVC.DisplayIndex = 2
        Me.Ort_LVC.Text = "Ort"
        Me.Ort_LVC.Width = 147
        '
        'Datumtbl
        '
        Me.Datumtbl.DisplayIndex = 3
        Me.Datumtbl.Text = "Datum"
        Me.Datumtbl.Width = 128
        '
        'ID
        '
        Me.ID.DisplayIndex = 0
        Me.ID.Text = "Haupteinsatz-Nr."
        Me.ID.Width = 93
        '
        'ToolTip1
        '
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Panel1.Controls.Add(Me.cbx_Server_Einsatz)
        Me.Panel1.Controls.Add(Me.NeuerEinsatz_RB)
        Me.Panel1.Controls.Add(Me.NeuerEinsatz_PNL)
        Me.Panel1.Controls.Add(Me.Einsatzwählen_RB)
        Me.Panel1.Controls.Add(Me.Einsatzliste_LV)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(805, 487)
        Me.Panel1.TabIndex = 23
        '
        'cbx_Server_Einsatz
        '
        Me.cbx_Server_Einsatz.AutoSize = True
        Me.cbx_Server_Einsatz.Location = New System.Drawing.Point(196, 288)
        Me.cbx_Server_Einsatz.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbx_Server_Einsatz.Name = "cbx_Server_Einsatz"
        Me.cbx_Server_Einsatz.Size = New System.Drawing.Size(222, 20)
        Me.cbx_Server_Einsatz.TabIndex = 14
        Me.cbx_Server_Einsatz.Text = "Einsatz vom Server übernehmen"
        Me.cbx_Server_Einsatz.UseVisualStyleBackColor = True
        Me.cbx_Server_Einsatz.Visible = False
        '
        'Fortschritt_PRG
        '
        Me.Fortschritt_PRG.Location = New System.Drawing.Point(113, 495)
        Me.Fortschritt_PRG.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Fortschritt_PRG.Name = "Fortschritt_PRG"
        Me.Fortschritt_PRG.Size = New System.Drawing.Size(585, 28)
        Me.Fortschritt_PRG.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Fortschritt_PRG.TabIndex = 20
        Me.Fortschritt_PRG.Visible = False
        '
        'koord_abfrage_CB
        '
        Me.koord_abfrage_CB.AutoSize = True
        Me.koord_abfrage_CB.Checked = True
        Me.koord_abfrage_CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.koord_abfrage_CB.Location = New System.Drawing.Point(585, 11)
        Me.koord_abfrage_CB.Name = "koord_abfrage_CB"
        Me.koord_abfrage_CB.Size = New System.Drawing.Size(172, 36)
        Me.koord_abfrage_CB.TabIndex = 20
        Me.koord_abfrage_CB.Text = "Koordinaten für Einsätze" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aus Adresse ermitteln"
        Me.koord_abfrage_CB.UseVisualStyleBackColor = True
        '
        'Einsatz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(805, 526)
        Me.Controls.Add(Me.Fortschritt_PRG)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.abbruch_BTN)
        Me.Controls.Add(Me.erstellenWählen_BTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einsatz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einsatz"
        Me.TopMost = True
        Me.NeuerEinsatz_PNL.ResumeLayout(False)
        Me.NeuerEinsatz_PNL.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents erstellenWählen_BTN As Button
    Friend WithEvents abbruch_BTN As Button
    Friend WithEvents NeuerEinsatz_RB As RadioButton
    Friend WithEvents Einsatzwählen_RB As RadioButton
    Friend WithEvents Ort_TXT As TextBox
    Friend WithEvents Ort_LBL As Label
    Friend WithEvents Einsatzleiter_LBL As Label
    Friend WithEvents Wetterlage_LBL As Label
    Friend WithEvents EL_TXT As TextBox
    Friend WithEvents Wetter_TXT As TextBox
    Friend WithEvents NeuerEinsatz_PNL As Panel
    Friend WithEvents Einsatzliste_LV As ListView
    Friend WithEvents Ort_LVC As ColumnHeader
    Friend WithEvents Datumtbl As ColumnHeader
    Friend WithEvents Einsatzbeginn_LBL As Label
    Friend WithEvents Stichwort_CB As ComboBox
    Friend WithEvents Alarmstichwort_LBL As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents unbekannt_CB As CheckBox
    Friend WithEvents Straße_TXT As TextBox
    Friend WithEvents Straße_LBL As Label
    Friend WithEvents Straße As ColumnHeader
    Friend WithEvents ID As ColumnHeader
    Friend WithEvents ebeginn_TXT As MaskedTextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cbx_Server_Einsatz As CheckBox
    Friend WithEvents Fortschritt_PRG As ProgressBar
    Friend WithEvents koord_abfrage_CB As CheckBox
End Class
