<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Schadenskonten
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.GB_Einheiten = New System.Windows.Forms.GroupBox()
        Me.Einheiten_LV = New System.Windows.Forms.ListView()
        Me.ListEinheiten = New System.Windows.Forms.ImageList(Me.components)
        Me.GB_Schäden = New System.Windows.Forms.GroupBox()
        Me.Schäden_LV = New System.Windows.Forms.ListView()
        Me.ListSchäden = New System.Windows.Forms.ImageList(Me.components)
        Me.GB_Allgemein = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.blau_LBL = New System.Windows.Forms.Label()
        Me.rot_LBL = New System.Windows.Forms.Label()
        Me.grün_LBL = New System.Windows.Forms.Label()
        Me.gelb_LBL = New System.Windows.Forms.Label()
        Me.Aufgabe_TXT = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Kommunikation_TXT = New System.Windows.Forms.Label()
        Me.EL_TXT = New System.Windows.Forms.Label()
        Me.Schadensstelle_TXT = New System.Windows.Forms.Label()
        Me.Kommunikation_LBL = New System.Windows.Forms.Label()
        Me.EL_LBL = New System.Windows.Forms.Label()
        Me.Schadensstelle_LBL = New System.Windows.Forms.Label()
        Me.S_NR_LBL = New System.Windows.Forms.Label()
        Me.Stärke_LBL = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GB_Einheiten.SuspendLayout()
        Me.GB_Schäden.SuspendLayout()
        Me.GB_Allgemein.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Einheiten
        '
        Me.GB_Einheiten.Controls.Add(Me.Einheiten_LV)
        Me.GB_Einheiten.Dock = System.Windows.Forms.DockStyle.Right
        Me.GB_Einheiten.Location = New System.Drawing.Point(480, 154)
        Me.GB_Einheiten.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GB_Einheiten.Name = "GB_Einheiten"
        Me.GB_Einheiten.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GB_Einheiten.Size = New System.Drawing.Size(420, 769)
        Me.GB_Einheiten.TabIndex = 8
        Me.GB_Einheiten.TabStop = False
        Me.GB_Einheiten.Text = "Einheiten"
        '
        'Einheiten_LV
        '
        Me.Einheiten_LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Einheiten_LV.HideSelection = False
        Me.Einheiten_LV.LabelWrap = False
        Me.Einheiten_LV.LargeImageList = Me.ListEinheiten
        Me.Einheiten_LV.Location = New System.Drawing.Point(4, 24)
        Me.Einheiten_LV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einheiten_LV.MultiSelect = False
        Me.Einheiten_LV.Name = "Einheiten_LV"
        Me.Einheiten_LV.Size = New System.Drawing.Size(412, 740)
        Me.Einheiten_LV.TabIndex = 0
        Me.Einheiten_LV.TileSize = New System.Drawing.Size(250, 64)
        Me.Einheiten_LV.UseCompatibleStateImageBehavior = False
        Me.Einheiten_LV.View = System.Windows.Forms.View.Tile
        '
        'ListEinheiten
        '
        Me.ListEinheiten.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ListEinheiten.ImageSize = New System.Drawing.Size(32, 32)
        Me.ListEinheiten.TransparentColor = System.Drawing.Color.Transparent
        '
        'GB_Schäden
        '
        Me.GB_Schäden.Controls.Add(Me.Schäden_LV)
        Me.GB_Schäden.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Schäden.Location = New System.Drawing.Point(0, 154)
        Me.GB_Schäden.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GB_Schäden.Name = "GB_Schäden"
        Me.GB_Schäden.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GB_Schäden.Size = New System.Drawing.Size(480, 769)
        Me.GB_Schäden.TabIndex = 7
        Me.GB_Schäden.TabStop = False
        Me.GB_Schäden.Text = "Schäden"
        '
        'Schäden_LV
        '
        Me.Schäden_LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Schäden_LV.HideSelection = False
        Me.Schäden_LV.LargeImageList = Me.ListSchäden
        Me.Schäden_LV.Location = New System.Drawing.Point(4, 24)
        Me.Schäden_LV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Schäden_LV.Name = "Schäden_LV"
        Me.Schäden_LV.Size = New System.Drawing.Size(472, 740)
        Me.Schäden_LV.TabIndex = 0
        Me.Schäden_LV.UseCompatibleStateImageBehavior = False
        Me.Schäden_LV.View = System.Windows.Forms.View.Tile
        '
        'ListSchäden
        '
        Me.ListSchäden.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ListSchäden.ImageSize = New System.Drawing.Size(32, 32)
        Me.ListSchäden.TransparentColor = System.Drawing.Color.Transparent
        '
        'GB_Allgemein
        '
        Me.GB_Allgemein.Controls.Add(Me.Label3)
        Me.GB_Allgemein.Controls.Add(Me.Stärke_LBL)
        Me.GB_Allgemein.Controls.Add(Me.Label1)
        Me.GB_Allgemein.Controls.Add(Me.blau_LBL)
        Me.GB_Allgemein.Controls.Add(Me.rot_LBL)
        Me.GB_Allgemein.Controls.Add(Me.grün_LBL)
        Me.GB_Allgemein.Controls.Add(Me.gelb_LBL)
        Me.GB_Allgemein.Controls.Add(Me.Aufgabe_TXT)
        Me.GB_Allgemein.Controls.Add(Me.Label2)
        Me.GB_Allgemein.Controls.Add(Me.Kommunikation_TXT)
        Me.GB_Allgemein.Controls.Add(Me.EL_TXT)
        Me.GB_Allgemein.Controls.Add(Me.Schadensstelle_TXT)
        Me.GB_Allgemein.Controls.Add(Me.Kommunikation_LBL)
        Me.GB_Allgemein.Controls.Add(Me.EL_LBL)
        Me.GB_Allgemein.Controls.Add(Me.Schadensstelle_LBL)
        Me.GB_Allgemein.Controls.Add(Me.S_NR_LBL)
        Me.GB_Allgemein.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB_Allgemein.Location = New System.Drawing.Point(0, 0)
        Me.GB_Allgemein.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GB_Allgemein.Name = "GB_Allgemein"
        Me.GB_Allgemein.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GB_Allgemein.Size = New System.Drawing.Size(900, 154)
        Me.GB_Allgemein.TabIndex = 6
        Me.GB_Allgemein.TabStop = False
        Me.GB_Allgemein.Text = "Allgemein"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(654, 95)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 20)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Patientenversorgung"
        '
        'blau_LBL
        '
        Me.blau_LBL.BackColor = System.Drawing.Color.RoyalBlue
        Me.blau_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blau_LBL.Location = New System.Drawing.Point(807, 122)
        Me.blau_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.blau_LBL.Name = "blau_LBL"
        Me.blau_LBL.Size = New System.Drawing.Size(75, 26)
        Me.blau_LBL.TabIndex = 16
        Me.blau_LBL.Text = "*-*"
        Me.blau_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rot_LBL
        '
        Me.rot_LBL.BackColor = System.Drawing.Color.Red
        Me.rot_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rot_LBL.Location = New System.Drawing.Point(555, 122)
        Me.rot_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.rot_LBL.Name = "rot_LBL"
        Me.rot_LBL.Size = New System.Drawing.Size(75, 26)
        Me.rot_LBL.TabIndex = 13
        Me.rot_LBL.Text = "*-*"
        Me.rot_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grün_LBL
        '
        Me.grün_LBL.BackColor = System.Drawing.Color.GreenYellow
        Me.grün_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grün_LBL.Location = New System.Drawing.Point(723, 122)
        Me.grün_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.grün_LBL.Name = "grün_LBL"
        Me.grün_LBL.Size = New System.Drawing.Size(75, 26)
        Me.grün_LBL.TabIndex = 15
        Me.grün_LBL.Text = "*-*"
        Me.grün_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gelb_LBL
        '
        Me.gelb_LBL.BackColor = System.Drawing.Color.Yellow
        Me.gelb_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gelb_LBL.Location = New System.Drawing.Point(639, 122)
        Me.gelb_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.gelb_LBL.Name = "gelb_LBL"
        Me.gelb_LBL.Size = New System.Drawing.Size(75, 26)
        Me.gelb_LBL.TabIndex = 14
        Me.gelb_LBL.Text = "*-*"
        Me.gelb_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Aufgabe_TXT
        '
        Me.Aufgabe_TXT.AutoSize = True
        Me.Aufgabe_TXT.Location = New System.Drawing.Point(284, 58)
        Me.Aufgabe_TXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Aufgabe_TXT.Name = "Aufgabe_TXT"
        Me.Aufgabe_TXT.Size = New System.Drawing.Size(14, 20)
        Me.Aufgabe_TXT.TabIndex = 12
        Me.Aufgabe_TXT.Text = "-"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(156, 58)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 20)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Aufgabe"
        '
        'Kommunikation_TXT
        '
        Me.Kommunikation_TXT.AutoSize = True
        Me.Kommunikation_TXT.Location = New System.Drawing.Point(284, 111)
        Me.Kommunikation_TXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Kommunikation_TXT.Name = "Kommunikation_TXT"
        Me.Kommunikation_TXT.Size = New System.Drawing.Size(14, 20)
        Me.Kommunikation_TXT.TabIndex = 10
        Me.Kommunikation_TXT.Text = "-"
        Me.Kommunikation_TXT.Visible = False
        '
        'EL_TXT
        '
        Me.EL_TXT.AutoSize = True
        Me.EL_TXT.Location = New System.Drawing.Point(284, 83)
        Me.EL_TXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EL_TXT.Name = "EL_TXT"
        Me.EL_TXT.Size = New System.Drawing.Size(14, 20)
        Me.EL_TXT.TabIndex = 9
        Me.EL_TXT.Text = "-"
        '
        'Schadensstelle_TXT
        '
        Me.Schadensstelle_TXT.AutoSize = True
        Me.Schadensstelle_TXT.Location = New System.Drawing.Point(284, 31)
        Me.Schadensstelle_TXT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Schadensstelle_TXT.Name = "Schadensstelle_TXT"
        Me.Schadensstelle_TXT.Size = New System.Drawing.Size(14, 20)
        Me.Schadensstelle_TXT.TabIndex = 8
        Me.Schadensstelle_TXT.Text = "-"
        '
        'Kommunikation_LBL
        '
        Me.Kommunikation_LBL.AutoSize = True
        Me.Kommunikation_LBL.Location = New System.Drawing.Point(156, 111)
        Me.Kommunikation_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Kommunikation_LBL.Name = "Kommunikation_LBL"
        Me.Kommunikation_LBL.Size = New System.Drawing.Size(118, 20)
        Me.Kommunikation_LBL.TabIndex = 3
        Me.Kommunikation_LBL.Text = "Kommunikation"
        Me.Kommunikation_LBL.Visible = False
        '
        'EL_LBL
        '
        Me.EL_LBL.AutoSize = True
        Me.EL_LBL.Location = New System.Drawing.Point(156, 83)
        Me.EL_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EL_LBL.Name = "EL_LBL"
        Me.EL_LBL.Size = New System.Drawing.Size(96, 20)
        Me.EL_LBL.TabIndex = 2
        Me.EL_LBL.Text = "Einsatzleiter"
        '
        'Schadensstelle_LBL
        '
        Me.Schadensstelle_LBL.AutoSize = True
        Me.Schadensstelle_LBL.Location = New System.Drawing.Point(156, 31)
        Me.Schadensstelle_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Schadensstelle_LBL.Name = "Schadensstelle_LBL"
        Me.Schadensstelle_LBL.Size = New System.Drawing.Size(118, 20)
        Me.Schadensstelle_LBL.TabIndex = 1
        Me.Schadensstelle_LBL.Text = "Schadensstelle"
        '
        'S_NR_LBL
        '
        Me.S_NR_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S_NR_LBL.Image = My.Resources.Resources.kreis
        Me.S_NR_LBL.Location = New System.Drawing.Point(9, 25)
        Me.S_NR_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.S_NR_LBL.Name = "S_NR_LBL"
        Me.S_NR_LBL.Size = New System.Drawing.Size(120, 123)
        Me.S_NR_LBL.TabIndex = 0
        Me.S_NR_LBL.Text = "99"
        Me.S_NR_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Stärke_LBL
        '
        Me.Stärke_LBL.AutoSize = True
        Me.Stärke_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stärke_LBL.Location = New System.Drawing.Point(722, 29)
        Me.Stärke_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Stärke_LBL.Name = "Stärke_LBL"
        Me.Stärke_LBL.Size = New System.Drawing.Size(17, 22)
        Me.Stärke_LBL.TabIndex = 18
        Me.Stärke_LBL.Text = "-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(654, 31)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Stärke:"
        '
        'Schadenskonten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Schäden)
        Me.Controls.Add(Me.GB_Einheiten)
        Me.Controls.Add(Me.GB_Allgemein)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Schadenskonten"
        Me.Size = New System.Drawing.Size(900, 923)
        Me.GB_Einheiten.ResumeLayout(False)
        Me.GB_Schäden.ResumeLayout(False)
        Me.GB_Allgemein.ResumeLayout(False)
        Me.GB_Allgemein.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_Einheiten As System.Windows.Forms.GroupBox
    Friend WithEvents Einheiten_LV As System.Windows.Forms.ListView
    Friend WithEvents GB_Schäden As System.Windows.Forms.GroupBox
    Friend WithEvents Schäden_LV As System.Windows.Forms.ListView
    Friend WithEvents GB_Allgemein As System.Windows.Forms.GroupBox
    Friend WithEvents Kommunikation_LBL As Label
    Friend WithEvents EL_LBL As Label
    Friend WithEvents Schadensstelle_LBL As Label
    Friend WithEvents S_NR_LBL As Label
    Friend WithEvents ListSchäden As ImageList
    Friend WithEvents ListEinheiten As ImageList
    Friend WithEvents Schadensstelle_TXT As Label
    Friend WithEvents Kommunikation_TXT As Label
    Friend WithEvents EL_TXT As Label
    Friend WithEvents Aufgabe_TXT As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents blau_LBL As Label
    Friend WithEvents rot_LBL As Label
    Friend WithEvents grün_LBL As Label
    Friend WithEvents gelb_LBL As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Stärke_LBL As Label
    Friend WithEvents Label3 As Label
End Class
