<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Notruf
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Notruf))
        Me.Meldeinfo = New System.Windows.Forms.GroupBox()
        Me.Funkverkehrwiedergeben = New System.Windows.Forms.CheckBox()
        Me.Funkverkehraufnehmen = New System.Windows.Forms.CheckBox()
        Me.Meldungzeit = New System.Windows.Forms.MaskedTextBox()
        Me.Uhrzeit = New System.Windows.Forms.Label()
        Me.Meldungvontxt = New System.Windows.Forms.MaskedTextBox()
        Me.Meldungvon = New System.Windows.Forms.Label()
        Me.Notruftxt = New System.Windows.Forms.GroupBox()
        Me.Lagetext = New System.Windows.Forms.RichTextBox()
        Me.Grund = New System.Windows.Forms.GroupBox()
        Me.verdrückt = New System.Windows.Forms.RadioButton()
        Me.Angriffinherhalb = New System.Windows.Forms.RadioButton()
        Me.Angriffaußerhalb = New System.Windows.Forms.RadioButton()
        Me.Unfall = New System.Windows.Forms.RadioButton()
        Me.WFragen = New System.Windows.Forms.GroupBox()
        Me.anfliegenBtn = New System.Windows.Forms.Button()
        Me.wo = New System.Windows.Forms.Label()
        Me.wieviele = New System.Windows.Forms.Label()
        Me.was = New System.Windows.Forms.Label()
        Me.wievieletxt = New System.Windows.Forms.TextBox()
        Me.wotxt = New System.Windows.Forms.TextBox()
        Me.wastxt = New System.Windows.Forms.TextBox()
        Me.benötigteKräfte = New System.Windows.Forms.GroupBox()
        Me.THW = New System.Windows.Forms.CheckBox()
        Me.Polizei = New System.Windows.Forms.CheckBox()
        Me.RD = New System.Windows.Forms.CheckBox()
        Me.Feuerwehr = New System.Windows.Forms.CheckBox()
        Me.Felderleeren = New System.Windows.Forms.Button()
        Me.Aufgenommen_von_Dispo = New System.Windows.Forms.Label()
        Me.Notruf_aufgenommen_von = New System.Windows.Forms.Label()
        Me.StopBTN = New System.Windows.Forms.Button()
        Me.RECBTN = New System.Windows.Forms.Button()
        Me.BoxNotrudfrucken = New System.Windows.Forms.GroupBox()
        Me.Notrufdrucken = New System.Windows.Forms.Button()
        Me.Meldeinfo.SuspendLayout()
        Me.Notruftxt.SuspendLayout()
        Me.Grund.SuspendLayout()
        Me.WFragen.SuspendLayout()
        Me.benötigteKräfte.SuspendLayout()
        Me.BoxNotrudfrucken.SuspendLayout()
        Me.SuspendLayout()
        '
        'Meldeinfo
        '
        Me.Meldeinfo.AutoSize = True
        Me.Meldeinfo.Controls.Add(Me.Funkverkehrwiedergeben)
        Me.Meldeinfo.Controls.Add(Me.Funkverkehraufnehmen)
        Me.Meldeinfo.Controls.Add(Me.Meldungzeit)
        Me.Meldeinfo.Controls.Add(Me.Uhrzeit)
        Me.Meldeinfo.Controls.Add(Me.Meldungvontxt)
        Me.Meldeinfo.Controls.Add(Me.Meldungvon)
        Me.Meldeinfo.Location = New System.Drawing.Point(21, 12)
        Me.Meldeinfo.Name = "Meldeinfo"
        Me.Meldeinfo.Size = New System.Drawing.Size(482, 75)
        Me.Meldeinfo.TabIndex = 0
        Me.Meldeinfo.TabStop = False
        Me.Meldeinfo.Text = "Meldeinfo"
        '
        'Funkverkehrwiedergeben
        '
        Me.Funkverkehrwiedergeben.AutoSize = True
        Me.Funkverkehrwiedergeben.Location = New System.Drawing.Point(315, 39)
        Me.Funkverkehrwiedergeben.Name = "Funkverkehrwiedergeben"
        Me.Funkverkehrwiedergeben.Size = New System.Drawing.Size(150, 17)
        Me.Funkverkehrwiedergeben.TabIndex = 4
        Me.Funkverkehrwiedergeben.Text = "Funkverkehr wiedergeben"
        Me.Funkverkehrwiedergeben.UseVisualStyleBackColor = True
        '
        'Funkverkehraufnehmen
        '
        Me.Funkverkehraufnehmen.AutoSize = True
        Me.Funkverkehraufnehmen.Checked = True
        Me.Funkverkehraufnehmen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Funkverkehraufnehmen.Location = New System.Drawing.Point(315, 16)
        Me.Funkverkehraufnehmen.Name = "Funkverkehraufnehmen"
        Me.Funkverkehraufnehmen.Size = New System.Drawing.Size(142, 17)
        Me.Funkverkehraufnehmen.TabIndex = 3
        Me.Funkverkehraufnehmen.Text = "Funkverkehr aufnehmen"
        Me.Funkverkehraufnehmen.UseVisualStyleBackColor = True
        '
        'Meldungzeit
        '
        Me.Meldungzeit.Location = New System.Drawing.Point(191, 17)
        Me.Meldungzeit.Mask = "00:00:99"
        Me.Meldungzeit.Name = "Meldungzeit"
        Me.Meldungzeit.Size = New System.Drawing.Size(85, 20)
        Me.Meldungzeit.TabIndex = 2
        '
        'Uhrzeit
        '
        Me.Uhrzeit.AutoSize = True
        Me.Uhrzeit.Location = New System.Drawing.Point(145, 20)
        Me.Uhrzeit.Name = "Uhrzeit"
        Me.Uhrzeit.Size = New System.Drawing.Size(40, 13)
        Me.Uhrzeit.TabIndex = 5
        Me.Uhrzeit.Text = "Uhrzeit"
        '
        'Meldungvontxt
        '
        Me.Meldungvontxt.Location = New System.Drawing.Point(82, 14)
        Me.Meldungvontxt.Name = "Meldungvontxt"
        Me.Meldungvontxt.Size = New System.Drawing.Size(52, 20)
        Me.Meldungvontxt.TabIndex = 1
        '
        'Meldungvon
        '
        Me.Meldungvon.AutoSize = True
        Me.Meldungvon.Location = New System.Drawing.Point(6, 21)
        Me.Meldungvon.Name = "Meldungvon"
        Me.Meldungvon.Size = New System.Drawing.Size(69, 13)
        Me.Meldungvon.TabIndex = 0
        Me.Meldungvon.Text = "Meldung von"
        '
        'Notruftxt
        '
        Me.Notruftxt.Controls.Add(Me.Lagetext)
        Me.Notruftxt.Location = New System.Drawing.Point(21, 236)
        Me.Notruftxt.Name = "Notruftxt"
        Me.Notruftxt.Size = New System.Drawing.Size(701, 176)
        Me.Notruftxt.TabIndex = 40
        Me.Notruftxt.TabStop = False
        Me.Notruftxt.Text = "Text zum Notruf"
        '
        'Lagetext
        '
        Me.Lagetext.Location = New System.Drawing.Point(14, 19)
        Me.Lagetext.Name = "Lagetext"
        Me.Lagetext.Size = New System.Drawing.Size(687, 149)
        Me.Lagetext.TabIndex = 41
        Me.Lagetext.Text = " "
        '
        'Grund
        '
        Me.Grund.Controls.Add(Me.verdrückt)
        Me.Grund.Controls.Add(Me.Angriffinherhalb)
        Me.Grund.Controls.Add(Me.Angriffaußerhalb)
        Me.Grund.Controls.Add(Me.Unfall)
        Me.Grund.Location = New System.Drawing.Point(21, 93)
        Me.Grund.Name = "Grund"
        Me.Grund.Size = New System.Drawing.Size(194, 128)
        Me.Grund.TabIndex = 10
        Me.Grund.TabStop = False
        Me.Grund.Text = "Grund des Notrufs"
        '
        'verdrückt
        '
        Me.verdrückt.AutoSize = True
        Me.verdrückt.Location = New System.Drawing.Point(9, 88)
        Me.verdrückt.Name = "verdrückt"
        Me.verdrückt.Size = New System.Drawing.Size(70, 17)
        Me.verdrückt.TabIndex = 14
        Me.verdrückt.TabStop = True
        Me.verdrückt.Text = "verdrückt"
        Me.verdrückt.UseVisualStyleBackColor = True
        '
        'Angriffinherhalb
        '
        Me.Angriffinherhalb.AutoSize = True
        Me.Angriffinherhalb.Location = New System.Drawing.Point(9, 65)
        Me.Angriffinherhalb.Name = "Angriffinherhalb"
        Me.Angriffinherhalb.Size = New System.Drawing.Size(137, 17)
        Me.Angriffinherhalb.TabIndex = 13
        Me.Angriffinherhalb.TabStop = True
        Me.Angriffinherhalb.Text = "Angriff (inerhalb des FZ)"
        Me.Angriffinherhalb.UseVisualStyleBackColor = True
        '
        'Angriffaußerhalb
        '
        Me.Angriffaußerhalb.AutoSize = True
        Me.Angriffaußerhalb.Location = New System.Drawing.Point(9, 42)
        Me.Angriffaußerhalb.Name = "Angriffaußerhalb"
        Me.Angriffaußerhalb.Size = New System.Drawing.Size(147, 17)
        Me.Angriffaußerhalb.TabIndex = 12
        Me.Angriffaußerhalb.TabStop = True
        Me.Angriffaußerhalb.Text = "Angriff (außerhalb des FZ)"
        Me.Angriffaußerhalb.UseVisualStyleBackColor = True
        '
        'Unfall
        '
        Me.Unfall.AutoSize = True
        Me.Unfall.Location = New System.Drawing.Point(9, 19)
        Me.Unfall.Name = "Unfall"
        Me.Unfall.Size = New System.Drawing.Size(81, 17)
        Me.Unfall.TabIndex = 11
        Me.Unfall.TabStop = True
        Me.Unfall.Text = "eigen Unfall"
        Me.Unfall.UseVisualStyleBackColor = True
        '
        'WFragen
        '
        Me.WFragen.Controls.Add(Me.anfliegenBtn)
        Me.WFragen.Controls.Add(Me.wo)
        Me.WFragen.Controls.Add(Me.wieviele)
        Me.WFragen.Controls.Add(Me.was)
        Me.WFragen.Controls.Add(Me.wievieletxt)
        Me.WFragen.Controls.Add(Me.wotxt)
        Me.WFragen.Controls.Add(Me.wastxt)
        Me.WFragen.Location = New System.Drawing.Point(221, 98)
        Me.WFragen.Name = "WFragen"
        Me.WFragen.Size = New System.Drawing.Size(344, 123)
        Me.WFragen.TabIndex = 20
        Me.WFragen.TabStop = False
        Me.WFragen.Text = "Die W Fragen"
        Me.WFragen.Visible = False
        '
        'anfliegenBtn
        '
        Me.anfliegenBtn.Location = New System.Drawing.Point(280, 80)
        Me.anfliegenBtn.Name = "anfliegenBtn"
        Me.anfliegenBtn.Size = New System.Drawing.Size(58, 23)
        Me.anfliegenBtn.TabIndex = 24
        Me.anfliegenBtn.Text = "anfliegen"
        Me.anfliegenBtn.UseVisualStyleBackColor = True
        '
        'wo
        '
        Me.wo.AutoSize = True
        Me.wo.BackColor = System.Drawing.Color.Transparent
        Me.wo.ForeColor = System.Drawing.Color.Black
        Me.wo.Location = New System.Drawing.Point(6, 90)
        Me.wo.Name = "wo"
        Me.wo.Size = New System.Drawing.Size(96, 13)
        Me.wo.TabIndex = 7
        Me.wo.Text = "Wo ist es passiert?"
        '
        'wieviele
        '
        Me.wieviele.AutoSize = True
        Me.wieviele.BackColor = System.Drawing.Color.Transparent
        Me.wieviele.ForeColor = System.Drawing.Color.Black
        Me.wieviele.Location = New System.Drawing.Point(6, 64)
        Me.wieviele.Name = "wieviele"
        Me.wieviele.Size = New System.Drawing.Size(101, 13)
        Me.wieviele.TabIndex = 6
        Me.wieviele.Text = "Wie viele Verletzte?"
        '
        'was
        '
        Me.was.AutoSize = True
        Me.was.BackColor = System.Drawing.Color.Transparent
        Me.was.ForeColor = System.Drawing.Color.Black
        Me.was.Location = New System.Drawing.Point(6, 34)
        Me.was.Name = "was"
        Me.was.Size = New System.Drawing.Size(87, 13)
        Me.was.TabIndex = 5
        Me.was.Text = "Was ist passiert?"
        '
        'wievieletxt
        '
        Me.wievieletxt.Location = New System.Drawing.Point(111, 57)
        Me.wievieletxt.Name = "wievieletxt"
        Me.wievieletxt.Size = New System.Drawing.Size(100, 20)
        Me.wievieletxt.TabIndex = 22
        '
        'wotxt
        '
        Me.wotxt.Location = New System.Drawing.Point(111, 83)
        Me.wotxt.Name = "wotxt"
        Me.wotxt.Size = New System.Drawing.Size(163, 20)
        Me.wotxt.TabIndex = 23
        '
        'wastxt
        '
        Me.wastxt.Location = New System.Drawing.Point(111, 31)
        Me.wastxt.Name = "wastxt"
        Me.wastxt.Size = New System.Drawing.Size(100, 20)
        Me.wastxt.TabIndex = 21
        '
        'benötigteKräfte
        '
        Me.benötigteKräfte.Controls.Add(Me.THW)
        Me.benötigteKräfte.Controls.Add(Me.Polizei)
        Me.benötigteKräfte.Controls.Add(Me.RD)
        Me.benötigteKräfte.Controls.Add(Me.Feuerwehr)
        Me.benötigteKräfte.Location = New System.Drawing.Point(585, 103)
        Me.benötigteKräfte.Name = "benötigteKräfte"
        Me.benötigteKräfte.Size = New System.Drawing.Size(213, 118)
        Me.benötigteKräfte.TabIndex = 30
        Me.benötigteKräfte.TabStop = False
        Me.benötigteKräfte.Text = "benötigte Kräfte"
        Me.benötigteKräfte.Visible = False
        '
        'THW
        '
        Me.THW.AutoSize = True
        Me.THW.Location = New System.Drawing.Point(6, 91)
        Me.THW.Name = "THW"
        Me.THW.Size = New System.Drawing.Size(52, 17)
        Me.THW.TabIndex = 34
        Me.THW.Text = "THW"
        Me.THW.UseVisualStyleBackColor = True
        '
        'Polizei
        '
        Me.Polizei.AutoSize = True
        Me.Polizei.Location = New System.Drawing.Point(6, 68)
        Me.Polizei.Name = "Polizei"
        Me.Polizei.Size = New System.Drawing.Size(56, 17)
        Me.Polizei.TabIndex = 33
        Me.Polizei.Text = "Polizei"
        Me.Polizei.UseVisualStyleBackColor = True
        '
        'RD
        '
        Me.RD.AutoSize = True
        Me.RD.Location = New System.Drawing.Point(6, 45)
        Me.RD.Name = "RD"
        Me.RD.Size = New System.Drawing.Size(97, 17)
        Me.RD.TabIndex = 32
        Me.RD.Text = "Rettungsdienst"
        Me.RD.UseVisualStyleBackColor = True
        '
        'Feuerwehr
        '
        Me.Feuerwehr.AutoSize = True
        Me.Feuerwehr.Location = New System.Drawing.Point(6, 22)
        Me.Feuerwehr.Name = "Feuerwehr"
        Me.Feuerwehr.Size = New System.Drawing.Size(76, 17)
        Me.Feuerwehr.TabIndex = 31
        Me.Feuerwehr.Text = "Feuerwehr"
        Me.Feuerwehr.UseVisualStyleBackColor = True
        '
        'Felderleeren
        '
        Me.Felderleeren.Image = My.Resources.Resources.Felder_leeren
        Me.Felderleeren.Location = New System.Drawing.Point(746, 382)
        Me.Felderleeren.Name = "Felderleeren"
        Me.Felderleeren.Size = New System.Drawing.Size(69, 64)
        Me.Felderleeren.TabIndex = 102
        Me.Felderleeren.TabStop = False
        Me.Felderleeren.UseVisualStyleBackColor = True
        '
        'Aufgenommen_von_Dispo
        '
        Me.Aufgenommen_von_Dispo.AutoSize = True
        Me.Aufgenommen_von_Dispo.Location = New System.Drawing.Point(527, 431)
        Me.Aufgenommen_von_Dispo.Name = "Aufgenommen_von_Dispo"
        Me.Aufgenommen_von_Dispo.Size = New System.Drawing.Size(0, 13)
        Me.Aufgenommen_von_Dispo.TabIndex = 103
        '
        'Notruf_aufgenommen_von
        '
        Me.Notruf_aufgenommen_von.AutoSize = True
        Me.Notruf_aufgenommen_von.Location = New System.Drawing.Point(18, 431)
        Me.Notruf_aufgenommen_von.Name = "Notruf_aufgenommen_von"
        Me.Notruf_aufgenommen_von.Size = New System.Drawing.Size(170, 13)
        Me.Notruf_aufgenommen_von.TabIndex = 104
        Me.Notruf_aufgenommen_von.Text = "Notruf aufgenommen von Dipso xy"
        '
        'StopBTN
        '
        Me.StopBTN.Location = New System.Drawing.Point(740, 24)
        Me.StopBTN.Name = "StopBTN"
        Me.StopBTN.Size = New System.Drawing.Size(75, 23)
        Me.StopBTN.TabIndex = 105
        Me.StopBTN.Text = "Stop"
        Me.StopBTN.UseVisualStyleBackColor = True
        Me.StopBTN.Visible = False
        '
        'RECBTN
        '
        Me.RECBTN.Location = New System.Drawing.Point(659, 24)
        Me.RECBTN.Name = "RECBTN"
        Me.RECBTN.Size = New System.Drawing.Size(75, 23)
        Me.RECBTN.TabIndex = 106
        Me.RECBTN.Text = "REC"
        Me.RECBTN.UseVisualStyleBackColor = True
        Me.RECBTN.Visible = False
        '
        'BoxNotrudfrucken
        '
        Me.BoxNotrudfrucken.Controls.Add(Me.Notrufdrucken)
        Me.BoxNotrudfrucken.Location = New System.Drawing.Point(726, 269)
        Me.BoxNotrudfrucken.Name = "BoxNotrudfrucken"
        Me.BoxNotrudfrucken.Size = New System.Drawing.Size(98, 111)
        Me.BoxNotrudfrucken.TabIndex = 107
        Me.BoxNotrudfrucken.TabStop = False
        Me.BoxNotrudfrucken.Text = "Notruf drucken"
        '
        'Notrufdrucken
        '
        Me.Notrufdrucken.Image = My.Resources.Resources.drucker
        Me.Notrufdrucken.Location = New System.Drawing.Point(6, 19)
        Me.Notrufdrucken.Name = "Notrufdrucken"
        Me.Notrufdrucken.Size = New System.Drawing.Size(87, 77)
        Me.Notrufdrucken.TabIndex = 101
        Me.Notrufdrucken.UseVisualStyleBackColor = True
        '
        'Notruf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Firebrick
        Me.ClientSize = New System.Drawing.Size(827, 453)
        Me.Controls.Add(Me.BoxNotrudfrucken)
        Me.Controls.Add(Me.RECBTN)
        Me.Controls.Add(Me.StopBTN)
        Me.Controls.Add(Me.Notruf_aufgenommen_von)
        Me.Controls.Add(Me.Aufgenommen_von_Dispo)
        Me.Controls.Add(Me.Felderleeren)
        Me.Controls.Add(Me.benötigteKräfte)
        Me.Controls.Add(Me.WFragen)
        Me.Controls.Add(Me.Grund)
        Me.Controls.Add(Me.Notruftxt)
        Me.Controls.Add(Me.Meldeinfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Notruf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FMS Status Notruf"
        Me.Meldeinfo.ResumeLayout(False)
        Me.Meldeinfo.PerformLayout()
        Me.Notruftxt.ResumeLayout(False)
        Me.Grund.ResumeLayout(False)
        Me.Grund.PerformLayout()
        Me.WFragen.ResumeLayout(False)
        Me.WFragen.PerformLayout()
        Me.benötigteKräfte.ResumeLayout(False)
        Me.benötigteKräfte.PerformLayout()
        Me.BoxNotrudfrucken.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Meldeinfo As System.Windows.Forms.GroupBox
    Friend WithEvents Meldungzeit As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Uhrzeit As System.Windows.Forms.Label
    Friend WithEvents Meldungvontxt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Meldungvon As System.Windows.Forms.Label
    Friend WithEvents Notruftxt As System.Windows.Forms.GroupBox
    Friend WithEvents Lagetext As System.Windows.Forms.RichTextBox
    Friend WithEvents Funkverkehraufnehmen As System.Windows.Forms.CheckBox
    Friend WithEvents Grund As System.Windows.Forms.GroupBox
    Friend WithEvents WFragen As System.Windows.Forms.GroupBox
    Friend WithEvents was As System.Windows.Forms.Label
    Friend WithEvents wievieletxt As System.Windows.Forms.TextBox
    Friend WithEvents wotxt As System.Windows.Forms.TextBox
    Friend WithEvents wastxt As System.Windows.Forms.TextBox
    Friend WithEvents wieviele As System.Windows.Forms.Label
    Friend WithEvents wo As System.Windows.Forms.Label
    Friend WithEvents benötigteKräfte As System.Windows.Forms.GroupBox
    Friend WithEvents THW As System.Windows.Forms.CheckBox
    Friend WithEvents Polizei As System.Windows.Forms.CheckBox
    Friend WithEvents RD As System.Windows.Forms.CheckBox
    Friend WithEvents Feuerwehr As System.Windows.Forms.CheckBox
    Friend WithEvents Funkverkehrwiedergeben As System.Windows.Forms.CheckBox
    Friend WithEvents Felderleeren As System.Windows.Forms.Button
    Friend WithEvents verdrückt As System.Windows.Forms.RadioButton
    Friend WithEvents Angriffinherhalb As System.Windows.Forms.RadioButton
    Friend WithEvents Angriffaußerhalb As System.Windows.Forms.RadioButton
    Friend WithEvents Unfall As System.Windows.Forms.RadioButton
    Friend WithEvents anfliegenBtn As System.Windows.Forms.Button
    Friend WithEvents Aufgenommen_von_Dispo As System.Windows.Forms.Label
    Friend WithEvents Notruf_aufgenommen_von As System.Windows.Forms.Label
    Friend WithEvents StopBTN As System.Windows.Forms.Button
    Friend WithEvents RECBTN As System.Windows.Forms.Button
    Friend WithEvents BoxNotrudfrucken As System.Windows.Forms.GroupBox
    Friend WithEvents Notrufdrucken As Button
End Class
