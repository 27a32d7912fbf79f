<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
    'Das Bearbeiten mit dem Code-Editor ist NICHT möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.HPLabel = New System.Windows.Forms.Label()
        Me.HPLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.EmailLink = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelProductName = New System.Windows.Forms.Label()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.LabelCopyright = New System.Windows.Forms.Label()
        Me.LabelCompanyName = New System.Windows.Forms.Label()
        Me.Vereinsmitglied_LBL = New System.Windows.Forms.Label()
        Me.Vereinsmitgliedschaft_gültig_lbl = New System.Windows.Forms.Label()
        Me.Logo_PB = New System.Windows.Forms.PictureBox()
        Me.ESV_PB = New System.Windows.Forms.PictureBox()
        Me.Facebook_PB = New System.Windows.Forms.PictureBox()
        Me.Lbl_Architektur = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Logo_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ESV_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Facebook_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(171, 2)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 16)
        Me.Label1.TabIndex = 1
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Location = New System.Drawing.Point(67, 20)
        Me.EmailLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(188, 16)
        Me.EmailLabel.TabIndex = 3
        Me.EmailLabel.Text = "Schreiben Sie uns eine E-Mail:"
        '
        'HPLabel
        '
        Me.HPLabel.AutoSize = True
        Me.HPLabel.Location = New System.Drawing.Point(67, 71)
        Me.HPLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.HPLabel.Name = "HPLabel"
        Me.HPLabel.Size = New System.Drawing.Size(209, 16)
        Me.HPLabel.TabIndex = 4
        Me.HPLabel.Text = "Besuchen Sie unsere Homepage:"
        '
        'HPLinkLabel
        '
        Me.HPLinkLabel.AutoSize = True
        Me.HPLinkLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HPLinkLabel.Location = New System.Drawing.Point(47, 97)
        Me.HPLinkLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.HPLinkLabel.Name = "HPLinkLabel"
        Me.HPLinkLabel.Size = New System.Drawing.Size(240, 16)
        Me.HPLinkLabel.TabIndex = 6
        Me.HPLinkLabel.TabStop = True
        Me.HPLinkLabel.Text = "https://www.projektseite.example"
        '
        'EmailLink
        '
        Me.EmailLink.AutoSize = True
        Me.EmailLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EmailLink.Location = New System.Drawing.Point(44, 42)
        Me.EmailLink.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EmailLink.Name = "EmailLink"
        Me.EmailLink.Size = New System.Drawing.Size(232, 16)
        Me.EmailLink.TabIndex = 9
        Me.EmailLink.TabStop = True
        Me.EmailLink.Text = "Support@projektseite.example"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.EmailLink)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.EmailLabel)
        Me.GroupBox1.Controls.Add(Me.HPLabel)
        Me.GroupBox1.Controls.Add(Me.HPLinkLabel)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 153)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(319, 148)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "E-Mail / Homepage"
        '
        'LabelProductName
        '
        Me.LabelProductName.AutoSize = True
        Me.LabelProductName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProductName.Location = New System.Drawing.Point(135, 9)
        Me.LabelProductName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.Size = New System.Drawing.Size(96, 17)
        Me.LabelProductName.TabIndex = 27
        Me.LabelProductName.Text = "Produktname "
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersion.Location = New System.Drawing.Point(135, 37)
        Me.LabelVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(60, 17)
        Me.LabelVersion.TabIndex = 28
        Me.LabelVersion.Text = "Version "
        '
        'LabelCopyright
        '
        Me.LabelCopyright.AutoSize = True
        Me.LabelCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyright.Location = New System.Drawing.Point(135, 69)
        Me.LabelCopyright.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(72, 17)
        Me.LabelCopyright.TabIndex = 29
        Me.LabelCopyright.Text = "Copyright "
        '
        'LabelCompanyName
        '
        Me.LabelCompanyName.AutoSize = True
        Me.LabelCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCompanyName.Location = New System.Drawing.Point(135, 98)
        Me.LabelCompanyName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelCompanyName.Name = "LabelCompanyName"
        Me.LabelCompanyName.Size = New System.Drawing.Size(90, 17)
        Me.LabelCompanyName.TabIndex = 30
        Me.LabelCompanyName.Text = "Firmenname "
        '
        'Vereinsmitglied_LBL
        '
        Me.Vereinsmitglied_LBL.AutoSize = True
        Me.Vereinsmitglied_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vereinsmitglied_LBL.Location = New System.Drawing.Point(135, 126)
        Me.Vereinsmitglied_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Vereinsmitglied_LBL.Name = "Vereinsmitglied_LBL"
        Me.Vereinsmitglied_LBL.Size = New System.Drawing.Size(196, 17)
        Me.Vereinsmitglied_LBL.TabIndex = 136
        Me.Vereinsmitglied_LBL.Text = "Laufzeit der Zusatzfunktionen"
        '
        'Vereinsmitgliedschaft_gültig_lbl
        '
        Me.Vereinsmitgliedschaft_gültig_lbl.AutoSize = True
        Me.Vereinsmitgliedschaft_gültig_lbl.Location = New System.Drawing.Point(333, 126)
        Me.Vereinsmitgliedschaft_gültig_lbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Vereinsmitgliedschaft_gültig_lbl.Name = "Vereinsmitgliedschaft_gültig_lbl"
        Me.Vereinsmitgliedschaft_gültig_lbl.Size = New System.Drawing.Size(11, 16)
        Me.Vereinsmitgliedschaft_gültig_lbl.TabIndex = 137
        Me.Vereinsmitgliedschaft_gültig_lbl.Text = "-"
        '
        'Logo_PB
        '
        Me.Logo_PB.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Logo_PB.Image = CType(resources.GetObject("Logo_PB.Image"), System.Drawing.Image)
        Me.Logo_PB.Location = New System.Drawing.Point(4, 9)
        Me.Logo_PB.Margin = New System.Windows.Forms.Padding(4)
        Me.Logo_PB.Name = "Logo_PB"
        Me.Logo_PB.Size = New System.Drawing.Size(123, 137)
        Me.Logo_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Logo_PB.TabIndex = 135
        Me.Logo_PB.TabStop = False
        Me.Logo_PB.Tag = ""
        '
        'ESV_PB
        '
        Me.ESV_PB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ESV_PB.Image = CType(resources.GetObject("ESV_PB.Image"), System.Drawing.Image)
        Me.ESV_PB.Location = New System.Drawing.Point(369, 155)
        Me.ESV_PB.Margin = New System.Windows.Forms.Padding(4)
        Me.ESV_PB.Name = "ESV_PB"
        Me.ESV_PB.Size = New System.Drawing.Size(333, 85)
        Me.ESV_PB.TabIndex = 134
        Me.ESV_PB.TabStop = False
        '
        'Facebook_PB
        '
        Me.Facebook_PB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Facebook_PB.Image = Global.Einsatzstellenverwaltung.My.Resources.Resources.facebook
        Me.Facebook_PB.Location = New System.Drawing.Point(369, 248)
        Me.Facebook_PB.Margin = New System.Windows.Forms.Padding(4)
        Me.Facebook_PB.Name = "Facebook_PB"
        Me.Facebook_PB.Size = New System.Drawing.Size(175, 53)
        Me.Facebook_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Facebook_PB.TabIndex = 139
        Me.Facebook_PB.TabStop = False
        Me.Facebook_PB.Tag = ""
        '
        'Lbl_Architektur
        '
        Me.Lbl_Architektur.AutoSize = True
        Me.Lbl_Architektur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Architektur.Location = New System.Drawing.Point(387, 37)
        Me.Lbl_Architektur.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lbl_Architektur.Name = "Lbl_Architektur"
        Me.Lbl_Architektur.Size = New System.Drawing.Size(76, 17)
        Me.Lbl_Architektur.TabIndex = 140
        Me.Lbl_Architektur.Text = "Architektur"
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(715, 316)
        Me.Controls.Add(Me.Lbl_Architektur)
        Me.Controls.Add(Me.Facebook_PB)
        Me.Controls.Add(Me.Vereinsmitgliedschaft_gültig_lbl)
        Me.Controls.Add(Me.Vereinsmitglied_LBL)
        Me.Controls.Add(Me.Logo_PB)
        Me.Controls.Add(Me.ESV_PB)
        Me.Controls.Add(Me.LabelCompanyName)
        Me.Controls.Add(Me.LabelCopyright)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.LabelProductName)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Logo_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ESV_PB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Facebook_PB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents HPLabel As System.Windows.Forms.Label
    Friend WithEvents HPLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents EmailLink As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Friend WithEvents LabelCompanyName As System.Windows.Forms.Label
    Friend WithEvents ESV_PB As System.Windows.Forms.PictureBox
    Friend WithEvents Logo_PB As System.Windows.Forms.PictureBox
    Friend WithEvents Vereinsmitglied_LBL As Label
    Friend WithEvents Vereinsmitgliedschaft_gültig_lbl As Label
    Friend WithEvents Facebook_PB As PictureBox
    Friend WithEvents Lbl_Architektur As Label
End Class
