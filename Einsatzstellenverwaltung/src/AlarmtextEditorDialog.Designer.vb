<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AlarmtextEditorDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AlarmtextEditorDialog))
        Me.Schema_TextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.EinsatznummerBTN = New System.Windows.Forms.Button()
        Me.StichwortBTN = New System.Windows.Forms.Button()
        Me.SRBoolBTN = New System.Windows.Forms.Button()
        Me.EALBTN = New System.Windows.Forms.Button()
        Me.SRBTN = New System.Windows.Forms.Button()
        Me.AufgabeBTN = New System.Windows.Forms.Button()
        Me.EinsatzartBTN = New System.Windows.Forms.Button()
        Me.KFZBTN = New System.Windows.Forms.Button()
        Me.MelderBTN = New System.Windows.Forms.Button()
        Me.PrioBTN = New System.Windows.Forms.Button()
        Me.EOBTN = New System.Windows.Forms.Button()
        Me.LatBTN = New System.Windows.Forms.Button()
        Me.BemerkungenBTN = New System.Windows.Forms.Button()
        Me.LonBTN = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TZielBTN = New System.Windows.Forms.Button()
        Me.TOrtBTN = New System.Windows.Forms.Button()
        Me.PatNrBTN = New System.Windows.Forms.Button()
        Me.TStrBTN = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GAnzBTN = New System.Windows.Forms.Button()
        Me.GMedBTN = New System.Windows.Forms.Button()
        Me.GGrundBTN = New System.Windows.Forms.Button()
        Me.GAlterBTN = New System.Windows.Forms.Button()
        Me.GGeschlechtBTN = New System.Windows.Forms.Button()
        Me.GNameBTN = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Preview_TextBox = New System.Windows.Forms.TextBox()
        Me.SaveSchemaBTN = New System.Windows.Forms.Button()
        Me.CancelBTN = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ResetBTN = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Schema_TextBox
        '
        Me.Schema_TextBox.Location = New System.Drawing.Point(4, 17)
        Me.Schema_TextBox.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Schema_TextBox.Multiline = True
        Me.Schema_TextBox.Name = "Schema_TextBox"
        Me.Schema_TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Schema_TextBox.Size = New System.Drawing.Size(449, 93)
        Me.Schema_TextBox.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 128)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(458, 405)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Verfügbare Platzhalter"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.EinsatznummerBTN)
        Me.GroupBox4.Controls.Add(Me.StichwortBTN)
        Me.GroupBox4.Controls.Add(Me.SRBoolBTN)
        Me.GroupBox4.Controls.Add(Me.EALBTN)
        Me.GroupBox4.Controls.Add(Me.SRBTN)
        Me.GroupBox4.Controls.Add(Me.AufgabeBTN)
        Me.GroupBox4.Controls.Add(Me.EinsatzartBTN)
        Me.GroupBox4.Controls.Add(Me.KFZBTN)
        Me.GroupBox4.Controls.Add(Me.MelderBTN)
        Me.GroupBox4.Controls.Add(Me.PrioBTN)
        Me.GroupBox4.Controls.Add(Me.EOBTN)
        Me.GroupBox4.Controls.Add(Me.LatBTN)
        Me.GroupBox4.Controls.Add(Me.BemerkungenBTN)
        Me.GroupBox4.Controls.Add(Me.LonBTN)
        Me.GroupBox4.Location = New System.Drawing.Point(14, 17)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox4.Size = New System.Drawing.Size(436, 188)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Allgemein"
        '
        'EinsatznummerBTN
        '
        Me.EinsatznummerBTN.Location = New System.Drawing.Point(11, 17)
        Me.EinsatznummerBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.EinsatznummerBTN.Name = "EinsatznummerBTN"
        Me.EinsatznummerBTN.Size = New System.Drawing.Size(100, 37)
        Me.EinsatznummerBTN.TabIndex = 0
        Me.EinsatznummerBTN.Text = "Einsatznummer"
        Me.EinsatznummerBTN.UseVisualStyleBackColor = True
        '
        'StichwortBTN
        '
        Me.StichwortBTN.Location = New System.Drawing.Point(116, 17)
        Me.StichwortBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.StichwortBTN.Name = "StichwortBTN"
        Me.StichwortBTN.Size = New System.Drawing.Size(100, 37)
        Me.StichwortBTN.TabIndex = 1
        Me.StichwortBTN.Text = "Einsatzstichwort"
        Me.StichwortBTN.UseVisualStyleBackColor = True
        '
        'SRBoolBTN
        '
        Me.SRBoolBTN.Location = New System.Drawing.Point(326, 17)
        Me.SRBoolBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SRBoolBTN.Name = "SRBoolBTN"
        Me.SRBoolBTN.Size = New System.Drawing.Size(100, 37)
        Me.SRBoolBTN.TabIndex = 3
        Me.SRBoolBTN.Text = "Sonderrechte (Ja/Nein)"
        Me.SRBoolBTN.UseVisualStyleBackColor = True
        '
        'EALBTN
        '
        Me.EALBTN.Location = New System.Drawing.Point(116, 141)
        Me.EALBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.EALBTN.Name = "EALBTN"
        Me.EALBTN.Size = New System.Drawing.Size(100, 37)
        Me.EALBTN.TabIndex = 13
        Me.EALBTN.Text = "Einsatzabschnitts-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "leiter"
        Me.EALBTN.UseVisualStyleBackColor = True
        '
        'SRBTN
        '
        Me.SRBTN.Location = New System.Drawing.Point(221, 17)
        Me.SRBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SRBTN.Name = "SRBTN"
        Me.SRBTN.Size = New System.Drawing.Size(100, 37)
        Me.SRBTN.TabIndex = 2
        Me.SRBTN.Text = "Sonderrechte (""SR""/"""")"
        Me.SRBTN.UseVisualStyleBackColor = True
        '
        'AufgabeBTN
        '
        Me.AufgabeBTN.Location = New System.Drawing.Point(11, 141)
        Me.AufgabeBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.AufgabeBTN.Name = "AufgabeBTN"
        Me.AufgabeBTN.Size = New System.Drawing.Size(100, 37)
        Me.AufgabeBTN.TabIndex = 12
        Me.AufgabeBTN.Text = "Aufgabe"
        Me.AufgabeBTN.UseVisualStyleBackColor = True
        '
        'EinsatzartBTN
        '
        Me.EinsatzartBTN.Location = New System.Drawing.Point(326, 100)
        Me.EinsatzartBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.EinsatzartBTN.Name = "EinsatzartBTN"
        Me.EinsatzartBTN.Size = New System.Drawing.Size(100, 37)
        Me.EinsatzartBTN.TabIndex = 11
        Me.EinsatzartBTN.Text = "Einsatzart"
        Me.EinsatzartBTN.UseVisualStyleBackColor = True
        '
        'KFZBTN
        '
        Me.KFZBTN.Location = New System.Drawing.Point(326, 58)
        Me.KFZBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.KFZBTN.Name = "KFZBTN"
        Me.KFZBTN.Size = New System.Drawing.Size(100, 37)
        Me.KFZBTN.TabIndex = 7
        Me.KFZBTN.Text = "Alarmierte Kräfte"
        Me.KFZBTN.UseVisualStyleBackColor = True
        '
        'MelderBTN
        '
        Me.MelderBTN.Location = New System.Drawing.Point(221, 100)
        Me.MelderBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MelderBTN.Name = "MelderBTN"
        Me.MelderBTN.Size = New System.Drawing.Size(100, 37)
        Me.MelderBTN.TabIndex = 10
        Me.MelderBTN.Text = "Meldender"
        Me.MelderBTN.UseVisualStyleBackColor = True
        '
        'PrioBTN
        '
        Me.PrioBTN.Location = New System.Drawing.Point(11, 58)
        Me.PrioBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PrioBTN.Name = "PrioBTN"
        Me.PrioBTN.Size = New System.Drawing.Size(100, 37)
        Me.PrioBTN.TabIndex = 4
        Me.PrioBTN.Text = "Priorität"
        Me.PrioBTN.UseVisualStyleBackColor = True
        '
        'EOBTN
        '
        Me.EOBTN.Location = New System.Drawing.Point(116, 58)
        Me.EOBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.EOBTN.Name = "EOBTN"
        Me.EOBTN.Size = New System.Drawing.Size(100, 37)
        Me.EOBTN.TabIndex = 5
        Me.EOBTN.Text = "Adresse Einsatzort"
        Me.EOBTN.UseVisualStyleBackColor = True
        '
        'LatBTN
        '
        Me.LatBTN.Location = New System.Drawing.Point(116, 100)
        Me.LatBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.LatBTN.Name = "LatBTN"
        Me.LatBTN.Size = New System.Drawing.Size(100, 37)
        Me.LatBTN.TabIndex = 9
        Me.LatBTN.Text = "Breitengrad / Lat. Einsatzort"
        Me.LatBTN.UseVisualStyleBackColor = True
        '
        'BemerkungenBTN
        '
        Me.BemerkungenBTN.Location = New System.Drawing.Point(221, 58)
        Me.BemerkungenBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.BemerkungenBTN.Name = "BemerkungenBTN"
        Me.BemerkungenBTN.Size = New System.Drawing.Size(100, 37)
        Me.BemerkungenBTN.TabIndex = 6
        Me.BemerkungenBTN.Text = "Bemerkungen"
        Me.BemerkungenBTN.UseVisualStyleBackColor = True
        '
        'LonBTN
        '
        Me.LonBTN.Location = New System.Drawing.Point(11, 100)
        Me.LonBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.LonBTN.Name = "LonBTN"
        Me.LonBTN.Size = New System.Drawing.Size(100, 37)
        Me.LonBTN.TabIndex = 8
        Me.LonBTN.Text = "Längengrad / Lon. Einsatzort"
        Me.LonBTN.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TZielBTN)
        Me.GroupBox3.Controls.Add(Me.TOrtBTN)
        Me.GroupBox3.Controls.Add(Me.PatNrBTN)
        Me.GroupBox3.Controls.Add(Me.TStrBTN)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 210)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox3.Size = New System.Drawing.Size(436, 70)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rettungsdienst"
        '
        'TZielBTN
        '
        Me.TZielBTN.Location = New System.Drawing.Point(11, 17)
        Me.TZielBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TZielBTN.Name = "TZielBTN"
        Me.TZielBTN.Size = New System.Drawing.Size(100, 37)
        Me.TZielBTN.TabIndex = 14
        Me.TZielBTN.Text = "Transportziel (Objekt)"
        Me.TZielBTN.UseVisualStyleBackColor = True
        '
        'TOrtBTN
        '
        Me.TOrtBTN.Location = New System.Drawing.Point(116, 17)
        Me.TOrtBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TOrtBTN.Name = "TOrtBTN"
        Me.TOrtBTN.Size = New System.Drawing.Size(100, 37)
        Me.TOrtBTN.TabIndex = 15
        Me.TOrtBTN.Text = "Transportziel Ortschaft"
        Me.TOrtBTN.UseVisualStyleBackColor = True
        '
        'PatNrBTN
        '
        Me.PatNrBTN.Location = New System.Drawing.Point(326, 17)
        Me.PatNrBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PatNrBTN.Name = "PatNrBTN"
        Me.PatNrBTN.Size = New System.Drawing.Size(100, 37)
        Me.PatNrBTN.TabIndex = 17
        Me.PatNrBTN.Text = "Patientennummer"
        Me.PatNrBTN.UseVisualStyleBackColor = True
        '
        'TStrBTN
        '
        Me.TStrBTN.Location = New System.Drawing.Point(221, 17)
        Me.TStrBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TStrBTN.Name = "TStrBTN"
        Me.TStrBTN.Size = New System.Drawing.Size(100, 37)
        Me.TStrBTN.TabIndex = 16
        Me.TStrBTN.Text = "Transportziel Straße"
        Me.TStrBTN.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GAnzBTN)
        Me.GroupBox2.Controls.Add(Me.GMedBTN)
        Me.GroupBox2.Controls.Add(Me.GGrundBTN)
        Me.GroupBox2.Controls.Add(Me.GAlterBTN)
        Me.GroupBox2.Controls.Add(Me.GGeschlechtBTN)
        Me.GroupBox2.Controls.Add(Me.GNameBTN)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 285)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox2.Size = New System.Drawing.Size(436, 104)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Personensuche"
        '
        'GAnzBTN
        '
        Me.GAnzBTN.Location = New System.Drawing.Point(110, 58)
        Me.GAnzBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GAnzBTN.Name = "GAnzBTN"
        Me.GAnzBTN.Size = New System.Drawing.Size(100, 37)
        Me.GAnzBTN.TabIndex = 23
        Me.GAnzBTN.Text = "Anzahl Gesuchte"
        Me.GAnzBTN.UseVisualStyleBackColor = True
        '
        'GMedBTN
        '
        Me.GMedBTN.Location = New System.Drawing.Point(4, 58)
        Me.GMedBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GMedBTN.Name = "GMedBTN"
        Me.GMedBTN.Size = New System.Drawing.Size(100, 37)
        Me.GMedBTN.TabIndex = 22
        Me.GMedBTN.Text = "Medikation Gesuchter"
        Me.GMedBTN.UseVisualStyleBackColor = True
        '
        'GGrundBTN
        '
        Me.GGrundBTN.Location = New System.Drawing.Point(320, 17)
        Me.GGrundBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GGrundBTN.Name = "GGrundBTN"
        Me.GGrundBTN.Size = New System.Drawing.Size(100, 37)
        Me.GGrundBTN.TabIndex = 21
        Me.GGrundBTN.Text = "Grund der Suche"
        Me.GGrundBTN.UseVisualStyleBackColor = True
        '
        'GAlterBTN
        '
        Me.GAlterBTN.Location = New System.Drawing.Point(214, 17)
        Me.GAlterBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GAlterBTN.Name = "GAlterBTN"
        Me.GAlterBTN.Size = New System.Drawing.Size(100, 37)
        Me.GAlterBTN.TabIndex = 20
        Me.GAlterBTN.Text = "Alter Gesuchter"
        Me.GAlterBTN.UseVisualStyleBackColor = True
        '
        'GGeschlechtBTN
        '
        Me.GGeschlechtBTN.Location = New System.Drawing.Point(110, 17)
        Me.GGeschlechtBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GGeschlechtBTN.Name = "GGeschlechtBTN"
        Me.GGeschlechtBTN.Size = New System.Drawing.Size(100, 37)
        Me.GGeschlechtBTN.TabIndex = 19
        Me.GGeschlechtBTN.Text = "Geschlecht Gesuchter"
        Me.GGeschlechtBTN.UseVisualStyleBackColor = True
        '
        'GNameBTN
        '
        Me.GNameBTN.Location = New System.Drawing.Point(4, 17)
        Me.GNameBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GNameBTN.Name = "GNameBTN"
        Me.GNameBTN.Size = New System.Drawing.Size(100, 37)
        Me.GNameBTN.TabIndex = 18
        Me.GNameBTN.Text = "Name Gesuchter"
        Me.GNameBTN.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Preview_TextBox)
        Me.GroupBox5.Location = New System.Drawing.Point(481, 9)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox5.Size = New System.Drawing.Size(258, 399)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Vorschau"
        '
        'Preview_TextBox
        '
        Me.Preview_TextBox.BackColor = System.Drawing.Color.White
        Me.Preview_TextBox.Location = New System.Drawing.Point(4, 15)
        Me.Preview_TextBox.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Preview_TextBox.Multiline = True
        Me.Preview_TextBox.Name = "Preview_TextBox"
        Me.Preview_TextBox.ReadOnly = True
        Me.Preview_TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Preview_TextBox.Size = New System.Drawing.Size(250, 379)
        Me.Preview_TextBox.TabIndex = 0
        '
        'SaveSchemaBTN
        '
        Me.SaveSchemaBTN.Location = New System.Drawing.Point(481, 411)
        Me.SaveSchemaBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SaveSchemaBTN.Name = "SaveSchemaBTN"
        Me.SaveSchemaBTN.Size = New System.Drawing.Size(257, 33)
        Me.SaveSchemaBTN.TabIndex = 2
        Me.SaveSchemaBTN.Text = "Alarmtext-Schema übernehmen"
        Me.SaveSchemaBTN.UseVisualStyleBackColor = True
        '
        'CancelBTN
        '
        Me.CancelBTN.Location = New System.Drawing.Point(481, 500)
        Me.CancelBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CancelBTN.Name = "CancelBTN"
        Me.CancelBTN.Size = New System.Drawing.Size(258, 32)
        Me.CancelBTN.TabIndex = 3
        Me.CancelBTN.Text = "Abbrechen"
        Me.CancelBTN.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Schema_TextBox)
        Me.GroupBox6.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox6.Size = New System.Drawing.Size(457, 114)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Alarmtext-Schema"
        '
        'ResetBTN
        '
        Me.ResetBTN.Location = New System.Drawing.Point(481, 456)
        Me.ResetBTN.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ResetBTN.Name = "ResetBTN"
        Me.ResetBTN.Size = New System.Drawing.Size(257, 33)
        Me.ResetBTN.TabIndex = 5
        Me.ResetBTN.Text = "Schema auf Standard zurücksetzten"
        Me.ResetBTN.UseVisualStyleBackColor = True
        '
        'AlarmtextEditorDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(756, 544)
        Me.Controls.Add(Me.ResetBTN)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.CancelBTN)
        Me.Controls.Add(Me.SaveSchemaBTN)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "AlarmtextEditorDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Editor Alarmtext-Schema"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Schema_TextBox As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents SRBoolBTN As Button
    Friend WithEvents StichwortBTN As Button
    Friend WithEvents EinsatznummerBTN As Button
    Friend WithEvents LonBTN As Button
    Friend WithEvents KFZBTN As Button
    Friend WithEvents BemerkungenBTN As Button
    Friend WithEvents EOBTN As Button
    Friend WithEvents PrioBTN As Button
    Friend WithEvents SRBTN As Button
    Friend WithEvents TStrBTN As Button
    Friend WithEvents TOrtBTN As Button
    Friend WithEvents TZielBTN As Button
    Friend WithEvents EALBTN As Button
    Friend WithEvents EinsatzartBTN As Button
    Friend WithEvents MelderBTN As Button
    Friend WithEvents AufgabeBTN As Button
    Friend WithEvents LatBTN As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents PatNrBTN As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GAnzBTN As Button
    Friend WithEvents GMedBTN As Button
    Friend WithEvents GGrundBTN As Button
    Friend WithEvents GAlterBTN As Button
    Friend WithEvents GGeschlechtBTN As Button
    Friend WithEvents GNameBTN As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Preview_TextBox As TextBox
    Friend WithEvents SaveSchemaBTN As Button
    Friend WithEvents CancelBTN As Button
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents ResetBTN As Button
End Class
