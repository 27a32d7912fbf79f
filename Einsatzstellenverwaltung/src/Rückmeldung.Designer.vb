<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rückmeldung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rückmeldung))
        Me.Datum_lbl = New System.Windows.Forms.Label()
        Me.DatumTXT = New System.Windows.Forms.MaskedTextBox()
        Me.rufanLBL = New System.Windows.Forms.Label()
        Me.Einsatzmeldung_Eintragen_BTN = New System.Windows.Forms.Button()
        Me.Funkspruch = New System.Windows.Forms.RichTextBox()
        Me.Uhrlabel = New System.Windows.Forms.Label()
        Me.Zeit_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.MeldungLabel = New System.Windows.Forms.Label()
        Me.An = New System.Windows.Forms.Label()
        Me.rufan_CB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.SuspendLayout()
        '
        'Datum_lbl
        '
        Me.Datum_lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Datum_lbl.AutoSize = True
        Me.Datum_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Datum_lbl.Location = New System.Drawing.Point(664, 54)
        Me.Datum_lbl.Name = "Datum_lbl"
        Me.Datum_lbl.Size = New System.Drawing.Size(38, 13)
        Me.Datum_lbl.TabIndex = 163
        Me.Datum_lbl.Text = "Datum"
        '
        'DatumTXT
        '
        Me.DatumTXT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DatumTXT.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.DatumTXT.Location = New System.Drawing.Point(655, 67)
        Me.DatumTXT.Mask = "00/00/0000"
        Me.DatumTXT.Name = "DatumTXT"
        Me.DatumTXT.Size = New System.Drawing.Size(66, 20)
        Me.DatumTXT.TabIndex = 155
        Me.DatumTXT.TabStop = False
        Me.DatumTXT.ValidatingType = GetType(Date)
        '
        'rufanLBL
        '
        Me.rufanLBL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rufanLBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rufanLBL.Location = New System.Drawing.Point(-4, 71)
        Me.rufanLBL.Name = "rufanLBL"
        Me.rufanLBL.Size = New System.Drawing.Size(167, 13)
        Me.rufanLBL.TabIndex = 162
        Me.rufanLBL.Text = "An: ""Funkrufname"""
        Me.rufanLBL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Einsatzmeldung_Eintragen_BTN
        '
        Me.Einsatzmeldung_Eintragen_BTN.BackColor = System.Drawing.Color.Lime
        Me.Einsatzmeldung_Eintragen_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Einsatzmeldung_Eintragen_BTN.Location = New System.Drawing.Point(172, 139)
        Me.Einsatzmeldung_Eintragen_BTN.Name = "Einsatzmeldung_Eintragen_BTN"
        Me.Einsatzmeldung_Eintragen_BTN.Size = New System.Drawing.Size(477, 23)
        Me.Einsatzmeldung_Eintragen_BTN.TabIndex = 160
        Me.Einsatzmeldung_Eintragen_BTN.Text = "Eintragen"
        Me.Einsatzmeldung_Eintragen_BTN.UseVisualStyleBackColor = False
        '
        'Funkspruch
        '
        Me.Funkspruch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Funkspruch.BackColor = System.Drawing.SystemColors.Window
        Me.Funkspruch.Location = New System.Drawing.Point(172, 28)
        Me.Funkspruch.Name = "Funkspruch"
        Me.Funkspruch.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.Funkspruch.Size = New System.Drawing.Size(477, 105)
        Me.Funkspruch.TabIndex = 153
        Me.Funkspruch.Text = ""
        '
        'Uhrlabel
        '
        Me.Uhrlabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Uhrlabel.AutoSize = True
        Me.Uhrlabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Uhrlabel.Location = New System.Drawing.Point(664, 15)
        Me.Uhrlabel.Name = "Uhrlabel"
        Me.Uhrlabel.Size = New System.Drawing.Size(25, 13)
        Me.Uhrlabel.TabIndex = 159
        Me.Uhrlabel.Text = "Zeit"
        '
        'Zeit_TXT
        '
        Me.Zeit_TXT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zeit_TXT.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Zeit_TXT.Location = New System.Drawing.Point(655, 31)
        Me.Zeit_TXT.Mask = "00:00:99"
        Me.Zeit_TXT.Name = "Zeit_TXT"
        Me.Zeit_TXT.Size = New System.Drawing.Size(49, 20)
        Me.Zeit_TXT.TabIndex = 154
        Me.Zeit_TXT.TabStop = False
        '
        'MeldungLabel
        '
        Me.MeldungLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MeldungLabel.AutoSize = True
        Me.MeldungLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MeldungLabel.Location = New System.Drawing.Point(173, 14)
        Me.MeldungLabel.Name = "MeldungLabel"
        Me.MeldungLabel.Size = New System.Drawing.Size(48, 13)
        Me.MeldungLabel.TabIndex = 158
        Me.MeldungLabel.Text = "Meldung"
        '
        'An
        '
        Me.An.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.An.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.An.Location = New System.Drawing.Point(-4, 31)
        Me.An.Name = "An"
        Me.An.Size = New System.Drawing.Size(167, 13)
        Me.An.TabIndex = 157
        Me.An.Text = "Rückmeldung an"
        Me.An.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rufan_CB
        '
        Me.rufan_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rufan_CB.FilterRule = Nothing
        Me.rufan_CB.FormattingEnabled = True
        Me.rufan_CB.Location = New System.Drawing.Point(1, 47)
        Me.rufan_CB.MaxDropDownItems = 5
        Me.rufan_CB.Name = "rufan_CB"
        Me.rufan_CB.PropertySelector = Nothing
        Me.rufan_CB.Size = New System.Drawing.Size(170, 21)
        Me.rufan_CB.Sorted = True
        Me.rufan_CB.SuggestBoxHeight = 50
        Me.rufan_CB.SuggestListOrderRule = Nothing
        Me.rufan_CB.TabIndex = 152
        '
        'Rückmeldung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(738, 161)
        Me.Controls.Add(Me.rufan_CB)
        Me.Controls.Add(Me.Datum_lbl)
        Me.Controls.Add(Me.DatumTXT)
        Me.Controls.Add(Me.rufanLBL)
        Me.Controls.Add(Me.Einsatzmeldung_Eintragen_BTN)
        Me.Controls.Add(Me.Funkspruch)
        Me.Controls.Add(Me.Uhrlabel)
        Me.Controls.Add(Me.Zeit_TXT)
        Me.Controls.Add(Me.MeldungLabel)
        Me.Controls.Add(Me.An)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Rückmeldung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rückmeldung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rufan_CB As AutoCompleteComboBox.SuggestComboBox
    Friend WithEvents Datum_lbl As System.Windows.Forms.Label
    Friend WithEvents DatumTXT As System.Windows.Forms.MaskedTextBox
    Friend WithEvents rufanLBL As System.Windows.Forms.Label
    Friend WithEvents Einsatzmeldung_Eintragen_BTN As System.Windows.Forms.Button
    Friend WithEvents Funkspruch As System.Windows.Forms.RichTextBox
    Friend WithEvents Uhrlabel As System.Windows.Forms.Label
    Friend WithEvents Zeit_TXT As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MeldungLabel As System.Windows.Forms.Label
    Friend WithEvents An As System.Windows.Forms.Label
End Class
