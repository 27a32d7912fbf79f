<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einsatzbericht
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einsatzbericht))
        Me.Einsatzbericht_TXT = New System.Windows.Forms.RichTextBox()
        Me.Patienten_CB = New System.Windows.Forms.CheckBox()
        Me.Helfer_CB = New System.Windows.Forms.CheckBox()
        Me.Betroffene_CB = New System.Windows.Forms.CheckBox()
        Me.Taucher_CB = New System.Windows.Forms.CheckBox()
        Me.Hunde_CB = New System.Windows.Forms.CheckBox()
        Me.ASÜ_CB = New System.Windows.Forms.CheckBox()
        Me.Fahrzeuge_CB = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Drucken_BTN = New System.Windows.Forms.Button()
        Me.Einsatzbericht_BTN = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Druck_Ansicht_ak_BTN = New System.Windows.Forms.Button()
        Me.Druck_Einsatzübersicht_CB = New System.Windows.Forms.CheckBox()
        Me.Druck_ASÜ_CB = New System.Windows.Forms.CheckBox()
        Me.Druck_Taucher_CB = New System.Windows.Forms.CheckBox()
        Me.Druck_Hunde_CB = New System.Windows.Forms.CheckBox()
        Me.Druck_Betroffene_CB = New System.Windows.Forms.CheckBox()
        Me.Druck_Patienten_CB = New System.Windows.Forms.CheckBox()
        Me.Druck_Helfer_CB = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Einsatzbericht_TXT
        '
        Me.Einsatzbericht_TXT.Location = New System.Drawing.Point(2, 92)
        Me.Einsatzbericht_TXT.Name = "Einsatzbericht_TXT"
        Me.Einsatzbericht_TXT.Size = New System.Drawing.Size(697, 345)
        Me.Einsatzbericht_TXT.TabIndex = 116
        Me.Einsatzbericht_TXT.Text = ""
        '
        'Patienten_CB
        '
        Me.Patienten_CB.Appearance = System.Windows.Forms.Appearance.Button
        Me.Patienten_CB.AutoSize = True
        Me.Patienten_CB.Location = New System.Drawing.Point(130, 13)
        Me.Patienten_CB.Name = "Patienten_CB"
        Me.Patienten_CB.Size = New System.Drawing.Size(62, 23)
        Me.Patienten_CB.TabIndex = 126
        Me.Patienten_CB.Text = "Patienten"
        Me.Patienten_CB.UseVisualStyleBackColor = True
        '
        'Helfer_CB
        '
        Me.Helfer_CB.Appearance = System.Windows.Forms.Appearance.Button
        Me.Helfer_CB.AutoSize = True
        Me.Helfer_CB.Location = New System.Drawing.Point(79, 13)
        Me.Helfer_CB.Name = "Helfer_CB"
        Me.Helfer_CB.Size = New System.Drawing.Size(45, 23)
        Me.Helfer_CB.TabIndex = 128
        Me.Helfer_CB.Text = "Helfer"
        Me.Helfer_CB.UseVisualStyleBackColor = True
        '
        'Betroffene_CB
        '
        Me.Betroffene_CB.Appearance = System.Windows.Forms.Appearance.Button
        Me.Betroffene_CB.AutoSize = True
        Me.Betroffene_CB.Location = New System.Drawing.Point(198, 13)
        Me.Betroffene_CB.Name = "Betroffene_CB"
        Me.Betroffene_CB.Size = New System.Drawing.Size(66, 23)
        Me.Betroffene_CB.TabIndex = 127
        Me.Betroffene_CB.Text = "Betroffene"
        Me.Betroffene_CB.UseVisualStyleBackColor = True
        '
        'Taucher_CB
        '
        Me.Taucher_CB.Appearance = System.Windows.Forms.Appearance.Button
        Me.Taucher_CB.AutoSize = True
        Me.Taucher_CB.Location = New System.Drawing.Point(360, 13)
        Me.Taucher_CB.Name = "Taucher_CB"
        Me.Taucher_CB.Size = New System.Drawing.Size(57, 23)
        Me.Taucher_CB.TabIndex = 130
        Me.Taucher_CB.Text = "Taucher"
        Me.Taucher_CB.UseVisualStyleBackColor = True
        '
        'Hunde_CB
        '
        Me.Hunde_CB.Appearance = System.Windows.Forms.Appearance.Button
        Me.Hunde_CB.AutoSize = True
        Me.Hunde_CB.Location = New System.Drawing.Point(270, 13)
        Me.Hunde_CB.Name = "Hunde_CB"
        Me.Hunde_CB.Size = New System.Drawing.Size(84, 23)
        Me.Hunde_CB.TabIndex = 129
        Me.Hunde_CB.Text = "Hunde Teams"
        Me.Hunde_CB.UseVisualStyleBackColor = True
        '
        'ASÜ_CB
        '
        Me.ASÜ_CB.Appearance = System.Windows.Forms.Appearance.Button
        Me.ASÜ_CB.AutoSize = True
        Me.ASÜ_CB.Location = New System.Drawing.Point(423, 13)
        Me.ASÜ_CB.Name = "ASÜ_CB"
        Me.ASÜ_CB.Size = New System.Drawing.Size(101, 23)
        Me.ASÜ_CB.TabIndex = 132
        Me.ASÜ_CB.Text = "Atemschutztrupps"
        Me.ASÜ_CB.UseVisualStyleBackColor = True
        '
        'Fahrzeuge_CB
        '
        Me.Fahrzeuge_CB.Appearance = System.Windows.Forms.Appearance.Button
        Me.Fahrzeuge_CB.AutoSize = True
        Me.Fahrzeuge_CB.Location = New System.Drawing.Point(6, 13)
        Me.Fahrzeuge_CB.Name = "Fahrzeuge_CB"
        Me.Fahrzeuge_CB.Size = New System.Drawing.Size(67, 23)
        Me.Fahrzeuge_CB.TabIndex = 131
        Me.Fahrzeuge_CB.Text = "Fahrzeuge"
        Me.Fahrzeuge_CB.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 134
        Me.Label1.Text = "Einsatzbericht:"
        '
        'Drucken_BTN
        '
        Me.Drucken_BTN.Image = My.Resources.Resources.drucker
        Me.Drucken_BTN.Location = New System.Drawing.Point(702, 465)
        Me.Drucken_BTN.Name = "Drucken_BTN"
        Me.Drucken_BTN.Size = New System.Drawing.Size(84, 78)
        Me.Drucken_BTN.TabIndex = 135
        Me.Drucken_BTN.TabStop = False
        Me.Drucken_BTN.UseVisualStyleBackColor = True
        '
        'Einsatzbericht_BTN
        '
        Me.Einsatzbericht_BTN.Location = New System.Drawing.Point(560, 437)
        Me.Einsatzbericht_BTN.Name = "Einsatzbericht_BTN"
        Me.Einsatzbericht_BTN.Size = New System.Drawing.Size(139, 21)
        Me.Einsatzbericht_BTN.TabIndex = 136
        Me.Einsatzbericht_BTN.TabStop = False
        Me.Einsatzbericht_BTN.Text = "Einsatzbericht löschen"
        Me.Einsatzbericht_BTN.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Fahrzeuge_CB)
        Me.GroupBox1.Controls.Add(Me.Patienten_CB)
        Me.GroupBox1.Controls.Add(Me.Betroffene_CB)
        Me.GroupBox1.Controls.Add(Me.Helfer_CB)
        Me.GroupBox1.Controls.Add(Me.ASÜ_CB)
        Me.GroupBox1.Controls.Add(Me.Hunde_CB)
        Me.GroupBox1.Controls.Add(Me.Taucher_CB)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(535, 40)
        Me.GroupBox1.TabIndex = 137
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Druck_Ansicht_ak_BTN)
        Me.GroupBox2.Controls.Add(Me.Druck_Einsatzübersicht_CB)
        Me.GroupBox2.Controls.Add(Me.Druck_ASÜ_CB)
        Me.GroupBox2.Controls.Add(Me.Druck_Taucher_CB)
        Me.GroupBox2.Controls.Add(Me.Druck_Hunde_CB)
        Me.GroupBox2.Controls.Add(Me.Druck_Betroffene_CB)
        Me.GroupBox2.Controls.Add(Me.Druck_Patienten_CB)
        Me.GroupBox2.Controls.Add(Me.Druck_Helfer_CB)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 502)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(628, 41)
        Me.GroupBox2.TabIndex = 138
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Übersichts Drücke:"
        '
        'Druck_Ansicht_ak_BTN
        '
        Me.Druck_Ansicht_ak_BTN.Location = New System.Drawing.Point(515, 9)
        Me.Druck_Ansicht_ak_BTN.Name = "Druck_Ansicht_ak_BTN"
        Me.Druck_Ansicht_ak_BTN.Size = New System.Drawing.Size(109, 23)
        Me.Druck_Ansicht_ak_BTN.TabIndex = 140
        Me.Druck_Ansicht_ak_BTN.Text = "Ansicht akualisieren"
        Me.Druck_Ansicht_ak_BTN.UseVisualStyleBackColor = True
        '
        'Druck_Einsatzübersicht_CB
        '
        Me.Druck_Einsatzübersicht_CB.AutoSize = True
        Me.Druck_Einsatzübersicht_CB.Location = New System.Drawing.Point(443, 13)
        Me.Druck_Einsatzübersicht_CB.Name = "Druck_Einsatzübersicht_CB"
        Me.Druck_Einsatzübersicht_CB.Size = New System.Drawing.Size(66, 17)
        Me.Druck_Einsatzübersicht_CB.TabIndex = 139
        Me.Druck_Einsatzübersicht_CB.Text = "Einsätze"
        Me.Druck_Einsatzübersicht_CB.UseVisualStyleBackColor = True
        '
        'Druck_ASÜ_CB
        '
        Me.Druck_ASÜ_CB.AutoSize = True
        Me.Druck_ASÜ_CB.Location = New System.Drawing.Point(356, 13)
        Me.Druck_ASÜ_CB.Name = "Druck_ASÜ_CB"
        Me.Druck_ASÜ_CB.Size = New System.Drawing.Size(81, 17)
        Me.Druck_ASÜ_CB.TabIndex = 6
        Me.Druck_ASÜ_CB.Text = "Atemschutz"
        Me.Druck_ASÜ_CB.UseVisualStyleBackColor = True
        '
        'Druck_Taucher_CB
        '
        Me.Druck_Taucher_CB.AutoSize = True
        Me.Druck_Taucher_CB.Location = New System.Drawing.Point(288, 13)
        Me.Druck_Taucher_CB.Name = "Druck_Taucher_CB"
        Me.Druck_Taucher_CB.Size = New System.Drawing.Size(66, 17)
        Me.Druck_Taucher_CB.TabIndex = 5
        Me.Druck_Taucher_CB.Text = "Taucher"
        Me.Druck_Taucher_CB.UseVisualStyleBackColor = True
        '
        'Druck_Hunde_CB
        '
        Me.Druck_Hunde_CB.AutoSize = True
        Me.Druck_Hunde_CB.Location = New System.Drawing.Point(224, 13)
        Me.Druck_Hunde_CB.Name = "Druck_Hunde_CB"
        Me.Druck_Hunde_CB.Size = New System.Drawing.Size(58, 17)
        Me.Druck_Hunde_CB.TabIndex = 4
        Me.Druck_Hunde_CB.Text = "Hunde"
        Me.Druck_Hunde_CB.UseVisualStyleBackColor = True
        '
        'Druck_Betroffene_CB
        '
        Me.Druck_Betroffene_CB.AutoSize = True
        Me.Druck_Betroffene_CB.Location = New System.Drawing.Point(143, 13)
        Me.Druck_Betroffene_CB.Name = "Druck_Betroffene_CB"
        Me.Druck_Betroffene_CB.Size = New System.Drawing.Size(75, 17)
        Me.Druck_Betroffene_CB.TabIndex = 3
        Me.Druck_Betroffene_CB.Text = "Betroffene"
        Me.Druck_Betroffene_CB.UseVisualStyleBackColor = True
        '
        'Druck_Patienten_CB
        '
        Me.Druck_Patienten_CB.AutoSize = True
        Me.Druck_Patienten_CB.Location = New System.Drawing.Point(66, 13)
        Me.Druck_Patienten_CB.Name = "Druck_Patienten_CB"
        Me.Druck_Patienten_CB.Size = New System.Drawing.Size(71, 17)
        Me.Druck_Patienten_CB.TabIndex = 2
        Me.Druck_Patienten_CB.Text = "Patienten"
        Me.Druck_Patienten_CB.UseVisualStyleBackColor = True
        '
        'Druck_Helfer_CB
        '
        Me.Druck_Helfer_CB.AutoSize = True
        Me.Druck_Helfer_CB.Location = New System.Drawing.Point(6, 13)
        Me.Druck_Helfer_CB.Name = "Druck_Helfer_CB"
        Me.Druck_Helfer_CB.Size = New System.Drawing.Size(54, 17)
        Me.Druck_Helfer_CB.TabIndex = 1
        Me.Druck_Helfer_CB.Text = "Helfer"
        Me.Druck_Helfer_CB.UseVisualStyleBackColor = True
        '
        'Einsatzbericht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(785, 542)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Einsatzbericht_BTN)
        Me.Controls.Add(Me.Drucken_BTN)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Einsatzbericht_TXT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einsatzbericht"
        Me.Text = "Einsatzbericht:"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Einsatzbericht_TXT As RichTextBox
    Friend WithEvents Patienten_CB As CheckBox
    Friend WithEvents Helfer_CB As CheckBox
    Friend WithEvents Betroffene_CB As CheckBox
    Friend WithEvents Taucher_CB As CheckBox
    Friend WithEvents Hunde_CB As CheckBox
    Friend WithEvents ASÜ_CB As CheckBox
    Friend WithEvents Fahrzeuge_CB As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Drucken_BTN As Button
    Friend WithEvents Einsatzbericht_BTN As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Druck_Einsatzübersicht_CB As CheckBox
    Friend WithEvents Druck_ASÜ_CB As CheckBox
    Friend WithEvents Druck_Taucher_CB As CheckBox
    Friend WithEvents Druck_Hunde_CB As CheckBox
    Friend WithEvents Druck_Betroffene_CB As CheckBox
    Friend WithEvents Druck_Patienten_CB As CheckBox
    Friend WithEvents Druck_Helfer_CB As CheckBox
    Friend WithEvents Druck_Ansicht_ak_BTN As Button
End Class
