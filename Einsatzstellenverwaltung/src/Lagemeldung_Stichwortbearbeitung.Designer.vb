<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lagemeldung_Stichwortbearbeitung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lagemeldung_Stichwortbearbeitung))
        Me.Stichwort_TXT = New System.Windows.Forms.RichTextBox()
        Me.Einfügen_BTN = New System.Windows.Forms.Button()
        Me.Auswahl_CB = New System.Windows.Forms.ComboBox()
        Me.Freitext_GB = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Stichwort_bezeichnung_TXT = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.übernehmen_BTN = New System.Windows.Forms.Button()
        Me.abbrechen_BTN = New System.Windows.Forms.Button()
        Me.Freitext_GB.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Stichwort_TXT
        '
        Me.Stichwort_TXT.Dock = System.Windows.Forms.DockStyle.Left
        Me.Stichwort_TXT.Location = New System.Drawing.Point(3, 16)
        Me.Stichwort_TXT.Name = "Stichwort_TXT"
        Me.Stichwort_TXT.Size = New System.Drawing.Size(382, 150)
        Me.Stichwort_TXT.TabIndex = 0
        Me.Stichwort_TXT.Text = ""
        '
        'Einfügen_BTN
        '
        Me.Einfügen_BTN.Location = New System.Drawing.Point(391, 59)
        Me.Einfügen_BTN.Name = "Einfügen_BTN"
        Me.Einfügen_BTN.Size = New System.Drawing.Size(75, 23)
        Me.Einfügen_BTN.TabIndex = 1
        Me.Einfügen_BTN.Text = "Einfügen"
        Me.Einfügen_BTN.UseVisualStyleBackColor = True
        '
        'Auswahl_CB
        '
        Me.Auswahl_CB.FormattingEnabled = True
        Me.Auswahl_CB.Items.AddRange(New Object() {"Freitext", "Verletzte", "Vermisste", "Tote"})
        Me.Auswahl_CB.Location = New System.Drawing.Point(391, 32)
        Me.Auswahl_CB.Name = "Auswahl_CB"
        Me.Auswahl_CB.Size = New System.Drawing.Size(121, 21)
        Me.Auswahl_CB.TabIndex = 2
        '
        'Freitext_GB
        '
        Me.Freitext_GB.Controls.Add(Me.Label1)
        Me.Freitext_GB.Controls.Add(Me.Stichwort_TXT)
        Me.Freitext_GB.Controls.Add(Me.Auswahl_CB)
        Me.Freitext_GB.Controls.Add(Me.Einfügen_BTN)
        Me.Freitext_GB.Location = New System.Drawing.Point(12, 70)
        Me.Freitext_GB.Name = "Freitext_GB"
        Me.Freitext_GB.Size = New System.Drawing.Size(518, 169)
        Me.Freitext_GB.TabIndex = 3
        Me.Freitext_GB.TabStop = False
        Me.Freitext_GB.Text = "Stichworttext"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(391, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Freitext"
        '
        'Stichwort_bezeichnung_TXT
        '
        Me.Stichwort_bezeichnung_TXT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Stichwort_bezeichnung_TXT.Location = New System.Drawing.Point(3, 16)
        Me.Stichwort_bezeichnung_TXT.Name = "Stichwort_bezeichnung_TXT"
        Me.Stichwort_bezeichnung_TXT.Size = New System.Drawing.Size(379, 20)
        Me.Stichwort_bezeichnung_TXT.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Stichwort_bezeichnung_TXT)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(385, 52)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Stichwortbezeichnung"
        '
        'übernehmen_BTN
        '
        Me.übernehmen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.übernehmen_BTN.Image = CType(resources.GetObject("übernehmen_BTN.Image"), System.Drawing.Image)
        Me.übernehmen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.übernehmen_BTN.Location = New System.Drawing.Point(449, 12)
        Me.übernehmen_BTN.Name = "übernehmen_BTN"
        Me.übernehmen_BTN.Size = New System.Drawing.Size(81, 23)
        Me.übernehmen_BTN.TabIndex = 354
        Me.übernehmen_BTN.TabStop = False
        Me.übernehmen_BTN.Text = "Speichern"
        Me.übernehmen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.übernehmen_BTN.UseVisualStyleBackColor = True
        '
        'abbrechen_BTN
        '
        Me.abbrechen_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.abbrechen_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.abbrechen_BTN.Location = New System.Drawing.Point(449, 41)
        Me.abbrechen_BTN.Name = "abbrechen_BTN"
        Me.abbrechen_BTN.Size = New System.Drawing.Size(81, 23)
        Me.abbrechen_BTN.TabIndex = 362
        Me.abbrechen_BTN.TabStop = False
        Me.abbrechen_BTN.Text = "Abbrechen"
        Me.abbrechen_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.abbrechen_BTN.UseVisualStyleBackColor = True
        '
        'Lagemeldung_Stichwortbearbeitung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(542, 251)
        Me.Controls.Add(Me.abbrechen_BTN)
        Me.Controls.Add(Me.übernehmen_BTN)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Freitext_GB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Lagemeldung_Stichwortbearbeitung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stichwortbearbeitung"
        Me.Freitext_GB.ResumeLayout(False)
        Me.Freitext_GB.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Stichwort_TXT As RichTextBox
    Friend WithEvents Einfügen_BTN As Button
    Friend WithEvents Auswahl_CB As ComboBox
    Friend WithEvents Freitext_GB As GroupBox
    Friend WithEvents Stichwort_bezeichnung_TXT As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents übernehmen_BTN As Button
    Friend WithEvents abbrechen_BTN As Button
    Friend WithEvents Label1 As Label
End Class
