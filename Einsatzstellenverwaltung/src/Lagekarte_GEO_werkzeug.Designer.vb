<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lagekarte_GEO_werkzeug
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lagekarte_GEO_werkzeug))
        Me.TB_Backcolor_alpha = New System.Windows.Forms.TrackBar()
        Me.PNL_Vorschau_Linie = New System.Windows.Forms.Panel()
        Me.GB_Vorschau_Linie = New System.Windows.Forms.GroupBox()
        Me.GB_Vorschau_Füllung = New System.Windows.Forms.GroupBox()
        Me.PNL_Vorschau_Füllung = New System.Windows.Forms.Panel()
        Me.LBL_B_Transparenz = New System.Windows.Forms.Label()
        Me.ColorDialog_Linie = New System.Windows.Forms.ColorDialog()
        Me.ColorDialog_Füllung = New System.Windows.Forms.ColorDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TB_Liniendicke = New System.Windows.Forms.TrackBar()
        Me.CB_Name = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BTN_übernehmen = New System.Windows.Forms.Button()
        Me.BTN_Füllung_Color = New System.Windows.Forms.Button()
        Me.BTN_Linie_Color = New System.Windows.Forms.Button()
        Me.GB_Linie = New System.Windows.Forms.GroupBox()
        Me.GB_Füllung = New System.Windows.Forms.GroupBox()
        Me.PNL_Name = New System.Windows.Forms.Panel()
        Me.PNL_Radius = New System.Windows.Forms.Panel()
        Me.CB_Radius_Multiplikator = New System.Windows.Forms.ComboBox()
        Me.TXT_Radius = New System.Windows.Forms.TextBox()
        Me.LBL_Radius = New System.Windows.Forms.Label()
        CType(Me.TB_Backcolor_alpha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Vorschau_Linie.SuspendLayout()
        Me.GB_Vorschau_Füllung.SuspendLayout()
        CType(Me.TB_Liniendicke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Linie.SuspendLayout()
        Me.GB_Füllung.SuspendLayout()
        Me.PNL_Name.SuspendLayout()
        Me.PNL_Radius.SuspendLayout()
        Me.SuspendLayout()
        '
        'TB_Backcolor_alpha
        '
        Me.TB_Backcolor_alpha.LargeChange = 10
        Me.TB_Backcolor_alpha.Location = New System.Drawing.Point(100, 45)
        Me.TB_Backcolor_alpha.Maximum = 255
        Me.TB_Backcolor_alpha.Name = "TB_Backcolor_alpha"
        Me.TB_Backcolor_alpha.Size = New System.Drawing.Size(156, 45)
        Me.TB_Backcolor_alpha.TabIndex = 0
        Me.TB_Backcolor_alpha.TickFrequency = 32
        '
        'PNL_Vorschau_Linie
        '
        Me.PNL_Vorschau_Linie.Location = New System.Drawing.Point(6, 19)
        Me.PNL_Vorschau_Linie.Name = "PNL_Vorschau_Linie"
        Me.PNL_Vorschau_Linie.Size = New System.Drawing.Size(98, 50)
        Me.PNL_Vorschau_Linie.TabIndex = 1
        '
        'GB_Vorschau_Linie
        '
        Me.GB_Vorschau_Linie.BackColor = System.Drawing.SystemColors.Control
        Me.GB_Vorschau_Linie.Controls.Add(Me.PNL_Vorschau_Linie)
        Me.GB_Vorschau_Linie.Location = New System.Drawing.Point(386, 18)
        Me.GB_Vorschau_Linie.Name = "GB_Vorschau_Linie"
        Me.GB_Vorschau_Linie.Size = New System.Drawing.Size(110, 75)
        Me.GB_Vorschau_Linie.TabIndex = 2
        Me.GB_Vorschau_Linie.TabStop = False
        Me.GB_Vorschau_Linie.Text = "Vorschau Linie"
        '
        'GB_Vorschau_Füllung
        '
        Me.GB_Vorschau_Füllung.BackColor = System.Drawing.SystemColors.Control
        Me.GB_Vorschau_Füllung.Controls.Add(Me.PNL_Vorschau_Füllung)
        Me.GB_Vorschau_Füllung.Location = New System.Drawing.Point(386, 19)
        Me.GB_Vorschau_Füllung.Name = "GB_Vorschau_Füllung"
        Me.GB_Vorschau_Füllung.Size = New System.Drawing.Size(110, 75)
        Me.GB_Vorschau_Füllung.TabIndex = 3
        Me.GB_Vorschau_Füllung.TabStop = False
        Me.GB_Vorschau_Füllung.Text = "Vorschau Füllung"
        '
        'PNL_Vorschau_Füllung
        '
        Me.PNL_Vorschau_Füllung.Location = New System.Drawing.Point(6, 19)
        Me.PNL_Vorschau_Füllung.Name = "PNL_Vorschau_Füllung"
        Me.PNL_Vorschau_Füllung.Size = New System.Drawing.Size(98, 50)
        Me.PNL_Vorschau_Füllung.TabIndex = 1
        '
        'LBL_B_Transparenz
        '
        Me.LBL_B_Transparenz.AutoSize = True
        Me.LBL_B_Transparenz.Location = New System.Drawing.Point(19, 45)
        Me.LBL_B_Transparenz.Name = "LBL_B_Transparenz"
        Me.LBL_B_Transparenz.Size = New System.Drawing.Size(66, 13)
        Me.LBL_B_Transparenz.TabIndex = 4
        Me.LBL_B_Transparenz.Text = "Transparenz"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Strichdicke"
        '
        'TB_Liniendicke
        '
        Me.TB_Liniendicke.LargeChange = 10
        Me.TB_Liniendicke.Location = New System.Drawing.Point(100, 36)
        Me.TB_Liniendicke.Minimum = 1
        Me.TB_Liniendicke.Name = "TB_Liniendicke"
        Me.TB_Liniendicke.Size = New System.Drawing.Size(156, 45)
        Me.TB_Liniendicke.TabIndex = 5
        Me.TB_Liniendicke.Value = 3
        '
        'CB_Name
        '
        Me.CB_Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CB_Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_Name.FormattingEnabled = True
        Me.CB_Name.Items.AddRange(New Object() {"Sperrzone ", "Evakuierung", "Suchgebiet"})
        Me.CB_Name.Location = New System.Drawing.Point(100, 10)
        Me.CB_Name.Name = "CB_Name"
        Me.CB_Name.Size = New System.Drawing.Size(390, 21)
        Me.CB_Name.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Name / Info"
        '
        'BTN_übernehmen
        '
        Me.BTN_übernehmen.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BTN_übernehmen.Location = New System.Drawing.Point(0, 283)
        Me.BTN_übernehmen.Name = "BTN_übernehmen"
        Me.BTN_übernehmen.Size = New System.Drawing.Size(502, 23)
        Me.BTN_übernehmen.TabIndex = 9
        Me.BTN_übernehmen.Text = "übernehmen"
        Me.BTN_übernehmen.UseVisualStyleBackColor = True
        '
        'BTN_Füllung_Color
        '
        Me.BTN_Füllung_Color.Location = New System.Drawing.Point(262, 40)
        Me.BTN_Füllung_Color.Name = "BTN_Füllung_Color"
        Me.BTN_Füllung_Color.Size = New System.Drawing.Size(88, 23)
        Me.BTN_Füllung_Color.TabIndex = 10
        Me.BTN_Füllung_Color.Text = "Farbe wählen"
        Me.BTN_Füllung_Color.UseVisualStyleBackColor = True
        '
        'BTN_Linie_Color
        '
        Me.BTN_Linie_Color.Location = New System.Drawing.Point(262, 31)
        Me.BTN_Linie_Color.Name = "BTN_Linie_Color"
        Me.BTN_Linie_Color.Size = New System.Drawing.Size(88, 23)
        Me.BTN_Linie_Color.TabIndex = 11
        Me.BTN_Linie_Color.Text = "Farbe wählen"
        Me.BTN_Linie_Color.UseVisualStyleBackColor = True
        '
        'GB_Linie
        '
        Me.GB_Linie.Controls.Add(Me.Label1)
        Me.GB_Linie.Controls.Add(Me.BTN_Linie_Color)
        Me.GB_Linie.Controls.Add(Me.GB_Vorschau_Linie)
        Me.GB_Linie.Controls.Add(Me.TB_Liniendicke)
        Me.GB_Linie.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB_Linie.Location = New System.Drawing.Point(0, 77)
        Me.GB_Linie.Name = "GB_Linie"
        Me.GB_Linie.Size = New System.Drawing.Size(502, 100)
        Me.GB_Linie.TabIndex = 12
        Me.GB_Linie.TabStop = False
        Me.GB_Linie.Text = "Linie"
        '
        'GB_Füllung
        '
        Me.GB_Füllung.Controls.Add(Me.LBL_B_Transparenz)
        Me.GB_Füllung.Controls.Add(Me.TB_Backcolor_alpha)
        Me.GB_Füllung.Controls.Add(Me.BTN_Füllung_Color)
        Me.GB_Füllung.Controls.Add(Me.GB_Vorschau_Füllung)
        Me.GB_Füllung.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB_Füllung.Location = New System.Drawing.Point(0, 177)
        Me.GB_Füllung.Name = "GB_Füllung"
        Me.GB_Füllung.Size = New System.Drawing.Size(502, 100)
        Me.GB_Füllung.TabIndex = 13
        Me.GB_Füllung.TabStop = False
        Me.GB_Füllung.Text = "Füllung"
        '
        'PNL_Name
        '
        Me.PNL_Name.Controls.Add(Me.Label2)
        Me.PNL_Name.Controls.Add(Me.CB_Name)
        Me.PNL_Name.Dock = System.Windows.Forms.DockStyle.Top
        Me.PNL_Name.Location = New System.Drawing.Point(0, 0)
        Me.PNL_Name.Name = "PNL_Name"
        Me.PNL_Name.Size = New System.Drawing.Size(502, 47)
        Me.PNL_Name.TabIndex = 14
        '
        'PNL_Radius
        '
        Me.PNL_Radius.Controls.Add(Me.CB_Radius_Multiplikator)
        Me.PNL_Radius.Controls.Add(Me.TXT_Radius)
        Me.PNL_Radius.Controls.Add(Me.LBL_Radius)
        Me.PNL_Radius.Dock = System.Windows.Forms.DockStyle.Top
        Me.PNL_Radius.Location = New System.Drawing.Point(0, 47)
        Me.PNL_Radius.Name = "PNL_Radius"
        Me.PNL_Radius.Size = New System.Drawing.Size(502, 30)
        Me.PNL_Radius.TabIndex = 15
        '
        'CB_Radius_Multiplikator
        '
        Me.CB_Radius_Multiplikator.FormattingEnabled = True
        Me.CB_Radius_Multiplikator.Items.AddRange(New Object() {"m", "km"})
        Me.CB_Radius_Multiplikator.Location = New System.Drawing.Point(221, 2)
        Me.CB_Radius_Multiplikator.Name = "CB_Radius_Multiplikator"
        Me.CB_Radius_Multiplikator.Size = New System.Drawing.Size(49, 21)
        Me.CB_Radius_Multiplikator.TabIndex = 11
        Me.CB_Radius_Multiplikator.Text = "m"
        '
        'TXT_Radius
        '
        Me.TXT_Radius.Location = New System.Drawing.Point(100, 3)
        Me.TXT_Radius.Name = "TXT_Radius"
        Me.TXT_Radius.Size = New System.Drawing.Size(115, 20)
        Me.TXT_Radius.TabIndex = 10
        '
        'LBL_Radius
        '
        Me.LBL_Radius.AutoSize = True
        Me.LBL_Radius.Location = New System.Drawing.Point(3, 3)
        Me.LBL_Radius.Name = "LBL_Radius"
        Me.LBL_Radius.Size = New System.Drawing.Size(40, 13)
        Me.LBL_Radius.TabIndex = 9
        Me.LBL_Radius.Text = "Radius"
        '
        'Lagekarte_GEO_werkzeug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(502, 306)
        Me.Controls.Add(Me.GB_Füllung)
        Me.Controls.Add(Me.GB_Linie)
        Me.Controls.Add(Me.BTN_übernehmen)
        Me.Controls.Add(Me.PNL_Radius)
        Me.Controls.Add(Me.PNL_Name)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(518, 38)
        Me.Name = "Lagekarte_GEO_werkzeug"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lagekarte Werkzeug"
        CType(Me.TB_Backcolor_alpha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_Vorschau_Linie.ResumeLayout(False)
        Me.GB_Vorschau_Füllung.ResumeLayout(False)
        CType(Me.TB_Liniendicke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_Linie.ResumeLayout(False)
        Me.GB_Linie.PerformLayout()
        Me.GB_Füllung.ResumeLayout(False)
        Me.GB_Füllung.PerformLayout()
        Me.PNL_Name.ResumeLayout(False)
        Me.PNL_Name.PerformLayout()
        Me.PNL_Radius.ResumeLayout(False)
        Me.PNL_Radius.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TB_Backcolor_alpha As System.Windows.Forms.TrackBar
    Friend WithEvents PNL_Vorschau_Linie As Panel
    Friend WithEvents GB_Vorschau_Linie As GroupBox
    Friend WithEvents GB_Vorschau_Füllung As GroupBox
    Friend WithEvents PNL_Vorschau_Füllung As Panel
    Friend WithEvents LBL_B_Transparenz As Label
    Friend WithEvents ColorDialog_Linie As ColorDialog
    Friend WithEvents ColorDialog_Füllung As ColorDialog
    Friend WithEvents Label1 As Label
    Friend WithEvents TB_Liniendicke As TrackBar
    Friend WithEvents CB_Name As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents BTN_übernehmen As Button
    Friend WithEvents BTN_Füllung_Color As Button
    Friend WithEvents BTN_Linie_Color As Button
    Friend WithEvents GB_Linie As GroupBox
    Friend WithEvents GB_Füllung As GroupBox
    Friend WithEvents PNL_Name As Panel
    Friend WithEvents PNL_Radius As Panel
    Friend WithEvents CB_Radius_Multiplikator As ComboBox
    Friend WithEvents TXT_Radius As TextBox
    Friend WithEvents LBL_Radius As Label
End Class
