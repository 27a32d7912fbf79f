<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarcodeDrucken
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BarcodeDrucken))
        Me.btn_Druckvorschau = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_DruckAnzahl = New System.Windows.Forms.TextBox()
        Me.DruckDatenUebergabeText1 = New System.Windows.Forms.Label()
        Me.DruckDatenUebergabeText2 = New System.Windows.Forms.Label()
        Me.DruckDatenUebergabeText3 = New System.Windows.Forms.Label()
        Me.DruckDatenUebergabeText4 = New System.Windows.Forms.Label()
        Me.DruckDatenUebergabeTabellenCode = New System.Windows.Forms.Label()
        Me.DruckDatenUebergabeEinsatznummer = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_DatensatzStart = New System.Windows.Forms.TextBox()
        Me.txt_DatensatzEnde = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.InfoTextBox1 = New System.Windows.Forms.TextBox()
        Me.txt_AbstandOben = New System.Windows.Forms.TextBox()
        Me.txt_AbstandLinks = New System.Windows.Forms.TextBox()
        Me.txt_Druck_Anzahl = New System.Windows.Forms.TextBox()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btn_Drucken = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_Druckvorschau
        '
        Me.btn_Druckvorschau.BackgroundImage = My.Resources.Resources.drucker
        Me.btn_Druckvorschau.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Druckvorschau.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Druckvorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Druckvorschau.Location = New System.Drawing.Point(12, 12)
        Me.btn_Druckvorschau.Name = "btn_Druckvorschau"
        Me.btn_Druckvorschau.Size = New System.Drawing.Size(84, 78)
        Me.btn_Druckvorschau.TabIndex = 102
        Me.btn_Druckvorschau.TabStop = False
        Me.btn_Druckvorschau.Text = "Vorschau"
        Me.btn_Druckvorschau.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Druckvorschau.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "Anzahl der Etiketten:"
        '
        'txt_DruckAnzahl
        '
        Me.txt_DruckAnzahl.Location = New System.Drawing.Point(15, 124)
        Me.txt_DruckAnzahl.Name = "txt_DruckAnzahl"
        Me.txt_DruckAnzahl.Size = New System.Drawing.Size(100, 20)
        Me.txt_DruckAnzahl.TabIndex = 104
        '
        'DruckDatenUebergabeText1
        '
        Me.DruckDatenUebergabeText1.AutoSize = True
        Me.DruckDatenUebergabeText1.Location = New System.Drawing.Point(8, 350)
        Me.DruckDatenUebergabeText1.Name = "DruckDatenUebergabeText1"
        Me.DruckDatenUebergabeText1.Size = New System.Drawing.Size(145, 13)
        Me.DruckDatenUebergabeText1.TabIndex = 105
        Me.DruckDatenUebergabeText1.Text = "DruckDatenUebergabeText1"
        Me.DruckDatenUebergabeText1.Visible = False
        '
        'DruckDatenUebergabeText2
        '
        Me.DruckDatenUebergabeText2.AutoSize = True
        Me.DruckDatenUebergabeText2.Location = New System.Drawing.Point(8, 363)
        Me.DruckDatenUebergabeText2.Name = "DruckDatenUebergabeText2"
        Me.DruckDatenUebergabeText2.Size = New System.Drawing.Size(145, 13)
        Me.DruckDatenUebergabeText2.TabIndex = 106
        Me.DruckDatenUebergabeText2.Text = "DruckDatenUebergabeText2"
        Me.DruckDatenUebergabeText2.Visible = False
        '
        'DruckDatenUebergabeText3
        '
        Me.DruckDatenUebergabeText3.AutoSize = True
        Me.DruckDatenUebergabeText3.Location = New System.Drawing.Point(8, 376)
        Me.DruckDatenUebergabeText3.Name = "DruckDatenUebergabeText3"
        Me.DruckDatenUebergabeText3.Size = New System.Drawing.Size(145, 13)
        Me.DruckDatenUebergabeText3.TabIndex = 107
        Me.DruckDatenUebergabeText3.Text = "DruckDatenUebergabeText3"
        Me.DruckDatenUebergabeText3.Visible = False
        '
        'DruckDatenUebergabeText4
        '
        Me.DruckDatenUebergabeText4.AutoSize = True
        Me.DruckDatenUebergabeText4.Location = New System.Drawing.Point(8, 389)
        Me.DruckDatenUebergabeText4.Name = "DruckDatenUebergabeText4"
        Me.DruckDatenUebergabeText4.Size = New System.Drawing.Size(145, 13)
        Me.DruckDatenUebergabeText4.TabIndex = 108
        Me.DruckDatenUebergabeText4.Text = "DruckDatenUebergabeText4"
        Me.DruckDatenUebergabeText4.Visible = False
        '
        'DruckDatenUebergabeTabellenCode
        '
        Me.DruckDatenUebergabeTabellenCode.AutoSize = True
        Me.DruckDatenUebergabeTabellenCode.Location = New System.Drawing.Point(8, 402)
        Me.DruckDatenUebergabeTabellenCode.Name = "DruckDatenUebergabeTabellenCode"
        Me.DruckDatenUebergabeTabellenCode.Size = New System.Drawing.Size(184, 13)
        Me.DruckDatenUebergabeTabellenCode.TabIndex = 109
        Me.DruckDatenUebergabeTabellenCode.Text = "DruckDatenUebergabeTabellenCode"
        Me.DruckDatenUebergabeTabellenCode.Visible = False
        '
        'DruckDatenUebergabeEinsatznummer
        '
        Me.DruckDatenUebergabeEinsatznummer.AutoSize = True
        Me.DruckDatenUebergabeEinsatznummer.Location = New System.Drawing.Point(8, 415)
        Me.DruckDatenUebergabeEinsatznummer.Name = "DruckDatenUebergabeEinsatznummer"
        Me.DruckDatenUebergabeEinsatznummer.Size = New System.Drawing.Size(189, 13)
        Me.DruckDatenUebergabeEinsatznummer.TabIndex = 110
        Me.DruckDatenUebergabeEinsatznummer.Text = "DruckDatenUebergabeEinsatznummer"
        Me.DruckDatenUebergabeEinsatznummer.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 337)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 111
        Me.Label2.Text = "0=Alle"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 259)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "Start Datensatz"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 298)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "End Datensatz"
        Me.Label4.Visible = False
        '
        'txt_DatensatzStart
        '
        Me.txt_DatensatzStart.Location = New System.Drawing.Point(5, 275)
        Me.txt_DatensatzStart.Name = "txt_DatensatzStart"
        Me.txt_DatensatzStart.Size = New System.Drawing.Size(100, 20)
        Me.txt_DatensatzStart.TabIndex = 114
        Me.txt_DatensatzStart.Visible = False
        '
        'txt_DatensatzEnde
        '
        Me.txt_DatensatzEnde.Location = New System.Drawing.Point(5, 314)
        Me.txt_DatensatzEnde.Name = "txt_DatensatzEnde"
        Me.txt_DatensatzEnde.Size = New System.Drawing.Size(100, 20)
        Me.txt_DatensatzEnde.TabIndex = 115
        Me.txt_DatensatzEnde.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(119, 139)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(73, 49)
        Me.TextBox1.TabIndex = 116
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "Abstand vom Seitenrand (Oben)"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'InfoTextBox1
        '
        Me.InfoTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.InfoTextBox1.Location = New System.Drawing.Point(32, 148)
        Me.InfoTextBox1.Multiline = True
        Me.InfoTextBox1.Name = "InfoTextBox1"
        Me.InfoTextBox1.ReadOnly = True
        Me.InfoTextBox1.Size = New System.Drawing.Size(73, 49)
        Me.InfoTextBox1.TabIndex = 117
        Me.InfoTextBox1.TabStop = False
        Me.InfoTextBox1.Text = "Abstand vom Seitenrand (Links)"
        Me.InfoTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_AbstandOben
        '
        Me.txt_AbstandOben.Location = New System.Drawing.Point(119, 194)
        Me.txt_AbstandOben.Name = "txt_AbstandOben"
        Me.txt_AbstandOben.Size = New System.Drawing.Size(100, 20)
        Me.txt_AbstandOben.TabIndex = 106
        '
        'txt_AbstandLinks
        '
        Me.txt_AbstandLinks.Location = New System.Drawing.Point(5, 191)
        Me.txt_AbstandLinks.Name = "txt_AbstandLinks"
        Me.txt_AbstandLinks.Size = New System.Drawing.Size(100, 20)
        Me.txt_AbstandLinks.TabIndex = 105
        '
        'txt_Druck_Anzahl
        '
        Me.txt_Druck_Anzahl.Location = New System.Drawing.Point(27, 154)
        Me.txt_Druck_Anzahl.Name = "txt_Druck_Anzahl"
        Me.txt_Druck_Anzahl.Size = New System.Drawing.Size(100, 20)
        Me.txt_Druck_Anzahl.TabIndex = 104
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(208, 350)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 120
        Me.Label5.Text = "Label5"
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(208, 363)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 121
        Me.Label6.Text = "Label6"
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(208, 376)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 122
        Me.Label7.Text = "Label7"
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(208, 389)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 123
        Me.Label8.Text = "Label8"
        Me.Label8.Visible = False
        '
        'btn_Drucken
        '
        Me.btn_Drucken.BackgroundImage = My.Resources.Resources.drucker
        Me.btn_Drucken.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Drucken.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Drucken.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Drucken.Location = New System.Drawing.Point(102, 12)
        Me.btn_Drucken.Name = "btn_Drucken"
        Me.btn_Drucken.Size = New System.Drawing.Size(84, 78)
        Me.btn_Drucken.TabIndex = 124
        Me.btn_Drucken.TabStop = False
        Me.btn_Drucken.Text = "Drucken"
        Me.btn_Drucken.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Drucken.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(273, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 13)
        Me.Label9.TabIndex = 125
        Me.Label9.Text = "Start Etikette wählen:"
        '
        'BarcodeDrucken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(466, 435)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btn_Drucken)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_AbstandLinks)
        Me.Controls.Add(Me.txt_AbstandOben)
        Me.Controls.Add(Me.InfoTextBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.txt_DatensatzEnde)
        Me.Controls.Add(Me.txt_DatensatzStart)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DruckDatenUebergabeEinsatznummer)
        Me.Controls.Add(Me.DruckDatenUebergabeTabellenCode)
        Me.Controls.Add(Me.DruckDatenUebergabeText4)
        Me.Controls.Add(Me.DruckDatenUebergabeText3)
        Me.Controls.Add(Me.DruckDatenUebergabeText2)
        Me.Controls.Add(Me.DruckDatenUebergabeText1)
        Me.Controls.Add(Me.txt_DruckAnzahl)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Druckvorschau)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BarcodeDrucken"
        Me.Text = "Barcode Drucken"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Druckvorschau As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_DruckAnzahl As TextBox
    Friend WithEvents DruckDatenUebergabeText1 As Label
    Friend WithEvents DruckDatenUebergabeText2 As Label
    Friend WithEvents DruckDatenUebergabeText3 As Label
    Friend WithEvents DruckDatenUebergabeText4 As Label
    Friend WithEvents DruckDatenUebergabeTabellenCode As Label
    Friend WithEvents DruckDatenUebergabeEinsatznummer As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_DatensatzStart As TextBox
    Friend WithEvents txt_DatensatzEnde As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents InfoTextBox1 As TextBox
    Friend WithEvents txt_AbstandOben As TextBox
    Friend WithEvents txt_AbstandLinks As TextBox
    Friend WithEvents txt_Druck_Anzahl As TextBox
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents btn_Drucken As Button
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents Label9 As Label
End Class
