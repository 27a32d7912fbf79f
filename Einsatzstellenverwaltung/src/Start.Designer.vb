<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Start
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Start))
        Me.PNL_Benutzersystem = New System.Windows.Forms.Panel()
        Me.DB_PG = New System.Windows.Forms.PictureBox()
        Me.DB_LBL = New System.Windows.Forms.Label()
        Me.BenutzersystemGB = New System.Windows.Forms.GroupBox()
        Me.einzelbenutzersystemRB = New System.Windows.Forms.RadioButton()
        Me.mehrbenutzersystemRB = New System.Windows.Forms.RadioButton()
        Me.AnwendungsformGB = New System.Windows.Forms.GroupBox()
        Me.AnwendungsformCB = New System.Windows.Forms.ComboBox()
        Me.IPAdresseGB = New System.Windows.Forms.GroupBox()
        Me.IPAdressetxt = New System.Windows.Forms.ComboBox()
        Me.IP_Adresse_PB = New System.Windows.Forms.PictureBox()
        Me.DatenbankwählenLBL = New System.Windows.Forms.Label()
        Me.BTN_Weiter = New System.Windows.Forms.Button()
        Me.PNL_Benutzersystem.SuspendLayout()
        CType(Me.DB_PG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BenutzersystemGB.SuspendLayout()
        Me.AnwendungsformGB.SuspendLayout()
        Me.IPAdresseGB.SuspendLayout()
        CType(Me.IP_Adresse_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PNL_Benutzersystem
        '
        Me.PNL_Benutzersystem.Controls.Add(Me.DB_PG)
        Me.PNL_Benutzersystem.Controls.Add(Me.DB_LBL)
        Me.PNL_Benutzersystem.Controls.Add(Me.BenutzersystemGB)
        Me.PNL_Benutzersystem.Controls.Add(Me.AnwendungsformGB)
        Me.PNL_Benutzersystem.Controls.Add(Me.IPAdresseGB)
        Me.PNL_Benutzersystem.Location = New System.Drawing.Point(14, 22)
        Me.PNL_Benutzersystem.Name = "PNL_Benutzersystem"
        Me.PNL_Benutzersystem.Size = New System.Drawing.Size(303, 164)
        Me.PNL_Benutzersystem.TabIndex = 27
        '
        'DB_PG
        '
        Me.DB_PG.Location = New System.Drawing.Point(241, 24)
        Me.DB_PG.Name = "DB_PG"
        Me.DB_PG.Size = New System.Drawing.Size(18, 21)
        Me.DB_PG.TabIndex = 35
        Me.DB_PG.TabStop = False
        '
        'DB_LBL
        '
        Me.DB_LBL.AutoSize = True
        Me.DB_LBL.Location = New System.Drawing.Point(227, 9)
        Me.DB_LBL.Name = "DB_LBL"
        Me.DB_LBL.Size = New System.Drawing.Size(60, 13)
        Me.DB_LBL.TabIndex = 23
        Me.DB_LBL.Text = "Datenbank"
        '
        'BenutzersystemGB
        '
        Me.BenutzersystemGB.Controls.Add(Me.einzelbenutzersystemRB)
        Me.BenutzersystemGB.Controls.Add(Me.mehrbenutzersystemRB)
        Me.BenutzersystemGB.Location = New System.Drawing.Point(14, 9)
        Me.BenutzersystemGB.Name = "BenutzersystemGB"
        Me.BenutzersystemGB.Size = New System.Drawing.Size(209, 41)
        Me.BenutzersystemGB.TabIndex = 20
        Me.BenutzersystemGB.TabStop = False
        Me.BenutzersystemGB.Text = "Benutzersystem festlegen"
        '
        'einzelbenutzersystemRB
        '
        Me.einzelbenutzersystemRB.AutoSize = True
        Me.einzelbenutzersystemRB.Location = New System.Drawing.Point(13, 13)
        Me.einzelbenutzersystemRB.Name = "einzelbenutzersystemRB"
        Me.einzelbenutzersystemRB.Size = New System.Drawing.Size(94, 17)
        Me.einzelbenutzersystemRB.TabIndex = 15
        Me.einzelbenutzersystemRB.TabStop = True
        Me.einzelbenutzersystemRB.Text = "Einzelbenutzer"
        Me.einzelbenutzersystemRB.UseVisualStyleBackColor = True
        '
        'mehrbenutzersystemRB
        '
        Me.mehrbenutzersystemRB.AutoSize = True
        Me.mehrbenutzersystemRB.Location = New System.Drawing.Point(113, 13)
        Me.mehrbenutzersystemRB.Name = "mehrbenutzersystemRB"
        Me.mehrbenutzersystemRB.Size = New System.Drawing.Size(90, 17)
        Me.mehrbenutzersystemRB.TabIndex = 15
        Me.mehrbenutzersystemRB.TabStop = True
        Me.mehrbenutzersystemRB.Text = "Mehrbenutzer"
        Me.mehrbenutzersystemRB.UseVisualStyleBackColor = True
        '
        'AnwendungsformGB
        '
        Me.AnwendungsformGB.Controls.Add(Me.AnwendungsformCB)
        Me.AnwendungsformGB.Location = New System.Drawing.Point(14, 63)
        Me.AnwendungsformGB.Name = "AnwendungsformGB"
        Me.AnwendungsformGB.Size = New System.Drawing.Size(256, 41)
        Me.AnwendungsformGB.TabIndex = 21
        Me.AnwendungsformGB.TabStop = False
        Me.AnwendungsformGB.Text = "Anwendungsform"
        Me.AnwendungsformGB.Visible = False
        '
        'AnwendungsformCB
        '
        Me.AnwendungsformCB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.AnwendungsformCB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.AnwendungsformCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AnwendungsformCB.FormattingEnabled = True
        Me.AnwendungsformCB.Items.AddRange(New Object() {"Anwender ( Client )", "Server"})
        Me.AnwendungsformCB.Location = New System.Drawing.Point(10, 14)
        Me.AnwendungsformCB.Name = "AnwendungsformCB"
        Me.AnwendungsformCB.Size = New System.Drawing.Size(218, 21)
        Me.AnwendungsformCB.TabIndex = 16
        '
        'IPAdresseGB
        '
        Me.IPAdresseGB.Controls.Add(Me.IPAdressetxt)
        Me.IPAdresseGB.Controls.Add(Me.IP_Adresse_PB)
        Me.IPAdresseGB.Location = New System.Drawing.Point(14, 107)
        Me.IPAdresseGB.Name = "IPAdresseGB"
        Me.IPAdresseGB.Size = New System.Drawing.Size(256, 41)
        Me.IPAdresseGB.TabIndex = 22
        Me.IPAdresseGB.TabStop = False
        Me.IPAdresseGB.Text = "IP Adresse"
        Me.IPAdresseGB.Visible = False
        '
        'IPAdressetxt
        '
        Me.IPAdressetxt.FormattingEnabled = True
        Me.IPAdressetxt.Location = New System.Drawing.Point(9, 14)
        Me.IPAdressetxt.Name = "IPAdressetxt"
        Me.IPAdressetxt.Size = New System.Drawing.Size(212, 21)
        Me.IPAdressetxt.TabIndex = 23
        '
        'IP_Adresse_PB
        '
        Me.IP_Adresse_PB.Location = New System.Drawing.Point(227, 13)
        Me.IP_Adresse_PB.Name = "IP_Adresse_PB"
        Me.IP_Adresse_PB.Size = New System.Drawing.Size(18, 21)
        Me.IP_Adresse_PB.TabIndex = 34
        Me.IP_Adresse_PB.TabStop = False
        '
        'DatenbankwählenLBL
        '
        Me.DatenbankwählenLBL.AutoSize = True
        Me.DatenbankwählenLBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DatenbankwählenLBL.ForeColor = System.Drawing.Color.Blue
        Me.DatenbankwählenLBL.Location = New System.Drawing.Point(183, 6)
        Me.DatenbankwählenLBL.Name = "DatenbankwählenLBL"
        Me.DatenbankwählenLBL.Size = New System.Drawing.Size(134, 13)
        Me.DatenbankwählenLBL.TabIndex = 26
        Me.DatenbankwählenLBL.Text = "Andere Datenbank wählen"
        '
        'BTN_Weiter
        '
        Me.BTN_Weiter.Location = New System.Drawing.Point(12, 192)
        Me.BTN_Weiter.Name = "BTN_Weiter"
        Me.BTN_Weiter.Size = New System.Drawing.Size(75, 23)
        Me.BTN_Weiter.TabIndex = 29
        Me.BTN_Weiter.Text = "Weiter"
        Me.BTN_Weiter.UseVisualStyleBackColor = True
        '
        'Start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(319, 221)
        Me.Controls.Add(Me.BTN_Weiter)
        Me.Controls.Add(Me.PNL_Benutzersystem)
        Me.Controls.Add(Me.DatenbankwählenLBL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Start"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Start"
        Me.PNL_Benutzersystem.ResumeLayout(False)
        Me.PNL_Benutzersystem.PerformLayout()
        CType(Me.DB_PG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BenutzersystemGB.ResumeLayout(False)
        Me.BenutzersystemGB.PerformLayout()
        Me.AnwendungsformGB.ResumeLayout(False)
        Me.IPAdresseGB.ResumeLayout(False)
        CType(Me.IP_Adresse_PB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PNL_Benutzersystem As System.Windows.Forms.Panel
    Friend WithEvents BenutzersystemGB As System.Windows.Forms.GroupBox
    Friend WithEvents einzelbenutzersystemRB As System.Windows.Forms.RadioButton
    Friend WithEvents mehrbenutzersystemRB As System.Windows.Forms.RadioButton
    Friend WithEvents AnwendungsformGB As System.Windows.Forms.GroupBox
    Friend WithEvents AnwendungsformCB As System.Windows.Forms.ComboBox
    Friend WithEvents IPAdresseGB As System.Windows.Forms.GroupBox
    Friend WithEvents IP_Adresse_PB As System.Windows.Forms.PictureBox
    Friend WithEvents DatenbankwählenLBL As System.Windows.Forms.Label
    Friend WithEvents BTN_Weiter As System.Windows.Forms.Button
    Friend WithEvents IPAdressetxt As System.Windows.Forms.ComboBox
    Friend WithEvents DB_PG As PictureBox
    Friend WithEvents DB_LBL As Label
End Class
