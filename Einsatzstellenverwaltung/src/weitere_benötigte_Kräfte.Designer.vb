<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class weitere_benötigte_Kräfte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(weitere_benötigte_Kräfte))
        Me.Anzahl_Typ_Txt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Typ_TXT = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Ortswehr_txt = New System.Windows.Forms.ComboBox()
        Me.Stadt_CB = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Bereitschaft_CB = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.kräfte_TXT = New System.Windows.Forms.RichTextBox()
        Me.Wehr_eintragen_BTN = New System.Windows.Forms.Button()
        Me.Stadt_eintragen_BTN = New System.Windows.Forms.Button()
        Me.Bereitschaft_eintragen_BTN = New System.Windows.Forms.Button()
        Me.Typ_Eintragen_BTN = New System.Windows.Forms.Button()
        Me.Text_an_Lagemeldung_BTN = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Anzahl_Typ_Txt
        '
        Me.Anzahl_Typ_Txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Anzahl_Typ_Txt.BackColor = System.Drawing.SystemColors.Window
        Me.Anzahl_Typ_Txt.Location = New System.Drawing.Point(50, 8)
        Me.Anzahl_Typ_Txt.MaxLength = 3
        Me.Anzahl_Typ_Txt.Name = "Anzahl_Typ_Txt"
        Me.Anzahl_Typ_Txt.Size = New System.Drawing.Size(36, 20)
        Me.Anzahl_Typ_Txt.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 320
        Me.Label1.Text = "Anzahl:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(92, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 321
        Me.Label2.Text = "FZ Typ"
        '
        'Typ_TXT
        '
        Me.Typ_TXT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Typ_TXT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Typ_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Typ_TXT.Location = New System.Drawing.Point(139, 7)
        Me.Typ_TXT.Name = "Typ_TXT"
        Me.Typ_TXT.Size = New System.Drawing.Size(166, 21)
        Me.Typ_TXT.Sorted = True
        Me.Typ_TXT.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 323
        Me.Label3.Text = "Wehr / OV"
        '
        'Ortswehr_txt
        '
        Me.Ortswehr_txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Ortswehr_txt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Ortswehr_txt.BackColor = System.Drawing.SystemColors.Window
        Me.Ortswehr_txt.FormattingEnabled = True
        Me.Ortswehr_txt.Location = New System.Drawing.Point(67, 32)
        Me.Ortswehr_txt.Name = "Ortswehr_txt"
        Me.Ortswehr_txt.Size = New System.Drawing.Size(238, 21)
        Me.Ortswehr_txt.Sorted = True
        Me.Ortswehr_txt.TabIndex = 4
        '
        'Stadt_CB
        '
        Me.Stadt_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Stadt_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Stadt_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Stadt_CB.FormattingEnabled = True
        Me.Stadt_CB.Location = New System.Drawing.Point(67, 59)
        Me.Stadt_CB.Name = "Stadt_CB"
        Me.Stadt_CB.Size = New System.Drawing.Size(238, 21)
        Me.Stadt_CB.Sorted = True
        Me.Stadt_CB.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 325
        Me.Label4.Text = "Stadt"
        '
        'Bereitschaft_CB
        '
        Me.Bereitschaft_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Bereitschaft_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Bereitschaft_CB.BackColor = System.Drawing.SystemColors.Window
        Me.Bereitschaft_CB.FormattingEnabled = True
        Me.Bereitschaft_CB.Location = New System.Drawing.Point(67, 86)
        Me.Bereitschaft_CB.Name = "Bereitschaft_CB"
        Me.Bereitschaft_CB.Size = New System.Drawing.Size(238, 21)
        Me.Bereitschaft_CB.Sorted = True
        Me.Bereitschaft_CB.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(2, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 327
        Me.Label5.Text = "Bereitschaft"
        '
        'kräfte_TXT
        '
        Me.kräfte_TXT.Location = New System.Drawing.Point(1, 113)
        Me.kräfte_TXT.Name = "kräfte_TXT"
        Me.kräfte_TXT.Size = New System.Drawing.Size(373, 138)
        Me.kräfte_TXT.TabIndex = 329
        Me.kräfte_TXT.Text = ""
        '
        'Wehr_eintragen_BTN
        '
        Me.Wehr_eintragen_BTN.Location = New System.Drawing.Point(311, 35)
        Me.Wehr_eintragen_BTN.Name = "Wehr_eintragen_BTN"
        Me.Wehr_eintragen_BTN.Size = New System.Drawing.Size(63, 21)
        Me.Wehr_eintragen_BTN.TabIndex = 5
        Me.Wehr_eintragen_BTN.Text = "eintragen"
        Me.Wehr_eintragen_BTN.UseVisualStyleBackColor = True
        '
        'Stadt_eintragen_BTN
        '
        Me.Stadt_eintragen_BTN.Location = New System.Drawing.Point(311, 58)
        Me.Stadt_eintragen_BTN.Name = "Stadt_eintragen_BTN"
        Me.Stadt_eintragen_BTN.Size = New System.Drawing.Size(63, 21)
        Me.Stadt_eintragen_BTN.TabIndex = 7
        Me.Stadt_eintragen_BTN.Text = "eintragen"
        Me.Stadt_eintragen_BTN.UseVisualStyleBackColor = True
        '
        'Bereitschaft_eintragen_BTN
        '
        Me.Bereitschaft_eintragen_BTN.Location = New System.Drawing.Point(311, 86)
        Me.Bereitschaft_eintragen_BTN.Name = "Bereitschaft_eintragen_BTN"
        Me.Bereitschaft_eintragen_BTN.Size = New System.Drawing.Size(63, 21)
        Me.Bereitschaft_eintragen_BTN.TabIndex = 9
        Me.Bereitschaft_eintragen_BTN.Text = "eintragen"
        Me.Bereitschaft_eintragen_BTN.UseVisualStyleBackColor = True
        '
        'Typ_Eintragen_BTN
        '
        Me.Typ_Eintragen_BTN.Location = New System.Drawing.Point(311, 8)
        Me.Typ_Eintragen_BTN.Name = "Typ_Eintragen_BTN"
        Me.Typ_Eintragen_BTN.Size = New System.Drawing.Size(63, 21)
        Me.Typ_Eintragen_BTN.TabIndex = 3
        Me.Typ_Eintragen_BTN.Text = "eintragen"
        Me.Typ_Eintragen_BTN.UseVisualStyleBackColor = True
        '
        'Text_an_Lagemeldung_BTN
        '
        Me.Text_an_Lagemeldung_BTN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Text_an_Lagemeldung_BTN.Location = New System.Drawing.Point(0, 252)
        Me.Text_an_Lagemeldung_BTN.Name = "Text_an_Lagemeldung_BTN"
        Me.Text_an_Lagemeldung_BTN.Size = New System.Drawing.Size(374, 21)
        Me.Text_an_Lagemeldung_BTN.TabIndex = 330
        Me.Text_an_Lagemeldung_BTN.TabStop = False
        Me.Text_an_Lagemeldung_BTN.Text = "An Lagemeldung übergeben" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Text_an_Lagemeldung_BTN.UseVisualStyleBackColor = True
        '
        'weitere_benötigte_Kräfte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 273)
        Me.Controls.Add(Me.Text_an_Lagemeldung_BTN)
        Me.Controls.Add(Me.Typ_Eintragen_BTN)
        Me.Controls.Add(Me.Bereitschaft_eintragen_BTN)
        Me.Controls.Add(Me.Stadt_eintragen_BTN)
        Me.Controls.Add(Me.Wehr_eintragen_BTN)
        Me.Controls.Add(Me.kräfte_TXT)
        Me.Controls.Add(Me.Bereitschaft_CB)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Stadt_CB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Ortswehr_txt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Typ_TXT)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Anzahl_Typ_Txt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "weitere_benötigte_Kräfte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "weitere benötigte Kräfte"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Anzahl_Typ_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Typ_TXT As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Ortswehr_txt As System.Windows.Forms.ComboBox
    Friend WithEvents Stadt_CB As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Bereitschaft_CB As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents kräfte_TXT As RichTextBox
    Friend WithEvents Wehr_eintragen_BTN As Button
    Friend WithEvents Stadt_eintragen_BTN As Button
    Friend WithEvents Bereitschaft_eintragen_BTN As Button
    Friend WithEvents Typ_Eintragen_BTN As Button
    Friend WithEvents Text_an_Lagemeldung_BTN As Button
End Class
