<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Funkschlüssel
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Funkschlüssel))
        Me.FunkschlüsselPanel = New System.Windows.Forms.Panel()
        Me.BedeutungLBL = New System.Windows.Forms.Label()
        Me.CodeLBL = New System.Windows.Forms.Label()
        Me.bedeutungtxt = New System.Windows.Forms.TextBox()
        Me.codetxt = New System.Windows.Forms.TextBox()
        Me.variabel = New System.Windows.Forms.Button()
        Me.Abbrechen = New System.Windows.Forms.Button()
        Me.Funkschlüssellist = New System.Windows.Forms.ListView()
        Me.Code = New System.Windows.Forms.ColumnHeader()
        Me.Bedeutung = New System.Windows.Forms.ColumnHeader()
        Me.FunkschlüsselMenü = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleEinträgeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FunksschlüsselMenüStrip = New System.Windows.Forms.MenuStrip()
        Me.FunkschlüsselPanel.SuspendLayout()
        Me.FunksschlüsselMenüStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'FunkschlüsselPanel
        '
        Me.FunkschlüsselPanel.Controls.Add(Me.BedeutungLBL)
        Me.FunkschlüsselPanel.Controls.Add(Me.CodeLBL)
        Me.FunkschlüsselPanel.Controls.Add(Me.bedeutungtxt)
        Me.FunkschlüsselPanel.Controls.Add(Me.codetxt)
        Me.FunkschlüsselPanel.Controls.Add(Me.variabel)
        Me.FunkschlüsselPanel.Controls.Add(Me.Abbrechen)
        Me.FunkschlüsselPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FunkschlüsselPanel.Location = New System.Drawing.Point(0, 493)
        Me.FunkschlüsselPanel.Name = "FunkschlüsselPanel"
        Me.FunkschlüsselPanel.Size = New System.Drawing.Size(520, 0)
        Me.FunkschlüsselPanel.TabIndex = 14
        '
        'BedeutungLBL
        '
        Me.BedeutungLBL.AutoSize = True
        Me.BedeutungLBL.Location = New System.Drawing.Point(115, 6)
        Me.BedeutungLBL.Name = "BedeutungLBL"
        Me.BedeutungLBL.Size = New System.Drawing.Size(59, 13)
        Me.BedeutungLBL.TabIndex = 8
        Me.BedeutungLBL.Text = "Bedeutung"
        '
        'CodeLBL
        '
        Me.CodeLBL.AutoSize = True
        Me.CodeLBL.Location = New System.Drawing.Point(31, 6)
        Me.CodeLBL.Name = "CodeLBL"
        Me.CodeLBL.Size = New System.Drawing.Size(32, 13)
        Me.CodeLBL.TabIndex = 7
        Me.CodeLBL.Text = "Code"
        '
        'bedeutungtxt
        '
        Me.bedeutungtxt.Location = New System.Drawing.Point(108, 22)
        Me.bedeutungtxt.Name = "bedeutungtxt"
        Me.bedeutungtxt.Size = New System.Drawing.Size(400, 20)
        Me.bedeutungtxt.TabIndex = 6
        '
        'codetxt
        '
        Me.codetxt.Location = New System.Drawing.Point(9, 22)
        Me.codetxt.Name = "codetxt"
        Me.codetxt.Size = New System.Drawing.Size(93, 20)
        Me.codetxt.TabIndex = 2
        '
        'variabel
        '
        Me.variabel.BackColor = System.Drawing.Color.Lime
        Me.variabel.Location = New System.Drawing.Point(158, 47)
        Me.variabel.Name = "variabel"
        Me.variabel.Size = New System.Drawing.Size(75, 23)
        Me.variabel.TabIndex = 4
        Me.variabel.Text = "var"
        Me.variabel.UseVisualStyleBackColor = False
        '
        'Abbrechen
        '
        Me.Abbrechen.BackColor = System.Drawing.Color.Red
        Me.Abbrechen.ForeColor = System.Drawing.Color.White
        Me.Abbrechen.Location = New System.Drawing.Point(270, 47)
        Me.Abbrechen.Name = "Abbrechen"
        Me.Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.Abbrechen.TabIndex = 5
        Me.Abbrechen.Text = "Abbrechen"
        Me.Abbrechen.UseVisualStyleBackColor = False
        '
        'Funkschlüssellist
        '
        Me.Funkschlüssellist.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Code, Me.Bedeutung})
        Me.Funkschlüssellist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Funkschlüssellist.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Funkschlüssellist.FullRowSelect = True
        Me.Funkschlüssellist.GridLines = True
        Me.Funkschlüssellist.Location = New System.Drawing.Point(0, 0)
        Me.Funkschlüssellist.MultiSelect = False
        Me.Funkschlüssellist.Name = "Funkschlüssellist"
        Me.Funkschlüssellist.Size = New System.Drawing.Size(520, 493)
        Me.Funkschlüssellist.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.Funkschlüssellist.TabIndex = 15
        Me.Funkschlüssellist.UseCompatibleStateImageBehavior = False
        Me.Funkschlüssellist.View = System.Windows.Forms.View.Details
        '
        'Code
        '
        Me.Code.Text = "Code"
        Me.Code.Width = 98
        '
        'Bedeutung
        '
        Me.Bedeutung.Text = "Bedeutung"
        Me.Bedeutung.Width = 390
        '
        'FunkschlüsselMenü
        '
        Me.FunkschlüsselMenü.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.AlleEinträgeLöschenToolStripMenuItem})
        Me.FunkschlüsselMenü.Name = "FunkschlüsselMenü"
        Me.FunkschlüsselMenü.Size = New System.Drawing.Size(50, 20)
        Me.FunkschlüsselMenü.Text = "Menü"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ÄndernToolStripMenuItem.Text = "Ändern"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'AlleEinträgeLöschenToolStripMenuItem
        '
        Me.AlleEinträgeLöschenToolStripMenuItem.Enabled = False
        Me.AlleEinträgeLöschenToolStripMenuItem.Name = "AlleEinträgeLöschenToolStripMenuItem"
        Me.AlleEinträgeLöschenToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.AlleEinträgeLöschenToolStripMenuItem.Text = "Alle Funkschlüssel löschen"
        '
        'FunksschlüsselMenüStrip
        '
        Me.FunksschlüsselMenüStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.FunksschlüsselMenüStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FunkschlüsselMenü})
        Me.FunksschlüsselMenüStrip.Location = New System.Drawing.Point(0, 0)
        Me.FunksschlüsselMenüStrip.Name = "FunksschlüsselMenüStrip"
        Me.FunksschlüsselMenüStrip.Size = New System.Drawing.Size(520, 24)
        Me.FunksschlüsselMenüStrip.TabIndex = 12
        Me.FunksschlüsselMenüStrip.Text = "FunksschlüsselMenü"
        Me.FunksschlüsselMenüStrip.Visible = False
        '
        'Funkschlüssel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(520, 493)
        Me.Controls.Add(Me.Funkschlüssellist)
        Me.Controls.Add(Me.FunkschlüsselPanel)
        Me.Controls.Add(Me.FunksschlüsselMenüStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Funkschlüssel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Funkschlüssel Rettungsdienst"
        Me.FunkschlüsselPanel.ResumeLayout(False)
        Me.FunkschlüsselPanel.PerformLayout()
        Me.FunksschlüsselMenüStrip.ResumeLayout(False)
        Me.FunksschlüsselMenüStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents FunkschlüsselPanel As System.Windows.Forms.Panel
    Friend WithEvents bedeutungtxt As System.Windows.Forms.TextBox
    Friend WithEvents codetxt As System.Windows.Forms.TextBox
    Friend WithEvents variabel As System.Windows.Forms.Button
    Friend WithEvents Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Funkschlüssellist As System.Windows.Forms.ListView
    Friend WithEvents Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents Bedeutung As System.Windows.Forms.ColumnHeader
    Friend WithEvents FunkschlüsselMenü As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FunksschlüsselMenüStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents BedeutungLBL As System.Windows.Forms.Label
    Friend WithEvents CodeLBL As System.Windows.Forms.Label
    Friend WithEvents AlleEinträgeLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
