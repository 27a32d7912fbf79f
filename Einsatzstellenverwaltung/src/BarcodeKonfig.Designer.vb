<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarcodeKonfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BarcodeKonfig))
        Me.btn_Speichern = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btn_vorlage_hinzufügen = New System.Windows.Forms.Button()
        Me.btn_vorlage_löschen = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cb_helfer = New System.Windows.Forms.ComboBox()
        Me.cb_patienten = New System.Windows.Forms.ComboBox()
        Me.cb_fahrzeuge = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cb_scanner_sprache = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cb_verbrauch = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_Speichern
        '
        Me.btn_Speichern.Location = New System.Drawing.Point(615, 375)
        Me.btn_Speichern.Name = "btn_Speichern"
        Me.btn_Speichern.Size = New System.Drawing.Size(75, 23)
        Me.btn_Speichern.TabIndex = 0
        Me.btn_Speichern.Text = "Speichern"
        Me.btn_Speichern.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(1, 12)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(707, 297)
        Me.DataGridView1.TabIndex = 1
        '
        'btn_vorlage_hinzufügen
        '
        Me.btn_vorlage_hinzufügen.Location = New System.Drawing.Point(12, 324)
        Me.btn_vorlage_hinzufügen.Name = "btn_vorlage_hinzufügen"
        Me.btn_vorlage_hinzufügen.Size = New System.Drawing.Size(75, 41)
        Me.btn_vorlage_hinzufügen.TabIndex = 3
        Me.btn_vorlage_hinzufügen.Text = "Vorlage Hinzufügen"
        Me.btn_vorlage_hinzufügen.UseVisualStyleBackColor = True
        '
        'btn_vorlage_löschen
        '
        Me.btn_vorlage_löschen.Location = New System.Drawing.Point(12, 375)
        Me.btn_vorlage_löschen.Name = "btn_vorlage_löschen"
        Me.btn_vorlage_löschen.Size = New System.Drawing.Size(75, 41)
        Me.btn_vorlage_löschen.TabIndex = 4
        Me.btn_vorlage_löschen.Text = "Vorlage Löschen"
        Me.btn_vorlage_löschen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(145, 352)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Helfer:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(128, 417)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Patienten:"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(123, 444)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Fahrzeuge:"
        Me.Label3.Visible = False
        '
        'cb_helfer
        '
        Me.cb_helfer.FormattingEnabled = True
        Me.cb_helfer.Location = New System.Drawing.Point(181, 349)
        Me.cb_helfer.Name = "cb_helfer"
        Me.cb_helfer.Size = New System.Drawing.Size(121, 21)
        Me.cb_helfer.TabIndex = 12
        '
        'cb_patienten
        '
        Me.cb_patienten.FormattingEnabled = True
        Me.cb_patienten.Location = New System.Drawing.Point(181, 414)
        Me.cb_patienten.Name = "cb_patienten"
        Me.cb_patienten.Size = New System.Drawing.Size(121, 21)
        Me.cb_patienten.TabIndex = 13
        Me.cb_patienten.Visible = False
        '
        'cb_fahrzeuge
        '
        Me.cb_fahrzeuge.FormattingEnabled = True
        Me.cb_fahrzeuge.Location = New System.Drawing.Point(181, 441)
        Me.cb_fahrzeuge.Name = "cb_fahrzeuge"
        Me.cb_fahrzeuge.Size = New System.Drawing.Size(121, 21)
        Me.cb_fahrzeuge.TabIndex = 14
        Me.cb_fahrzeuge.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(454, 330)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Scanner Eingabesprache"
        '
        'cb_scanner_sprache
        '
        Me.cb_scanner_sprache.FormattingEnabled = True
        Me.cb_scanner_sprache.Location = New System.Drawing.Point(587, 330)
        Me.cb_scanner_sprache.Name = "cb_scanner_sprache"
        Me.cb_scanner_sprache.Size = New System.Drawing.Size(121, 21)
        Me.cb_scanner_sprache.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(128, 329)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(174, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Vorlagen für den Druck auswählen:"
        '
        'cb_verbrauch
        '
        Me.cb_verbrauch.FormattingEnabled = True
        Me.cb_verbrauch.Location = New System.Drawing.Point(181, 375)
        Me.cb_verbrauch.Name = "cb_verbrauch"
        Me.cb_verbrauch.Size = New System.Drawing.Size(121, 21)
        Me.cb_verbrauch.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(123, 378)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Verbrauch:"
        '
        'BarcodeKonfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(727, 491)
        Me.Controls.Add(Me.cb_verbrauch)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cb_scanner_sprache)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cb_fahrzeuge)
        Me.Controls.Add(Me.cb_patienten)
        Me.Controls.Add(Me.cb_helfer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_vorlage_löschen)
        Me.Controls.Add(Me.btn_vorlage_hinzufügen)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btn_Speichern)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BarcodeKonfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Barcode Konfiguration"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Speichern As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents btn_vorlage_hinzufügen As Button
    Friend WithEvents btn_vorlage_löschen As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cb_helfer As ComboBox
    Friend WithEvents cb_patienten As ComboBox
    Friend WithEvents cb_fahrzeuge As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cb_scanner_sprache As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cb_verbrauch As ComboBox
    Friend WithEvents Label6 As Label
End Class
