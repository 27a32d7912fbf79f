<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AB
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AB))
        Me.ABMenüStrip = New System.Windows.Forms.MenuStrip()
        Me.DispoMenü = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Bearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.Standort_CB = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Bezeichnung_txt = New System.Windows.Forms.TextBox()
        Me.variabel = New System.Windows.Forms.Button()
        Me.Abbrechen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Abrollbehälter_DGV = New System.Windows.Forms.DataGridView()
        Me.COL_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_Standort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_Fahrzeug = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_Home = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ABMenüStrip.SuspendLayout()
        Me.Bearbeitung_PNL.SuspendLayout()
        CType(Me.Abrollbehälter_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ABMenüStrip
        '
        Me.ABMenüStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ABMenüStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DispoMenü})
        Me.ABMenüStrip.Location = New System.Drawing.Point(0, 0)
        Me.ABMenüStrip.Name = "ABMenüStrip"
        Me.ABMenüStrip.Size = New System.Drawing.Size(528, 24)
        Me.ABMenüStrip.TabIndex = 9
        Me.ABMenüStrip.Text = "DispoMenü"
        Me.ABMenüStrip.Visible = False
        '
        'DispoMenü
        '
        Me.DispoMenü.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÄndernToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.AlleLöschenToolStripMenuItem})
        Me.DispoMenü.Name = "DispoMenü"
        Me.DispoMenü.Size = New System.Drawing.Size(50, 20)
        Me.DispoMenü.Text = "Menü"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'ÄndernToolStripMenuItem
        '
        Me.ÄndernToolStripMenuItem.Name = "ÄndernToolStripMenuItem"
        Me.ÄndernToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ÄndernToolStripMenuItem.Text = "Ändern"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'AlleLöschenToolStripMenuItem
        '
        Me.AlleLöschenToolStripMenuItem.Enabled = False
        Me.AlleLöschenToolStripMenuItem.Name = "AlleLöschenToolStripMenuItem"
        Me.AlleLöschenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AlleLöschenToolStripMenuItem.Text = "Alle Löschen"
        '
        'Bearbeitung_PNL
        '
        Me.Bearbeitung_PNL.Controls.Add(Me.Standort_CB)
        Me.Bearbeitung_PNL.Controls.Add(Me.Label2)
        Me.Bearbeitung_PNL.Controls.Add(Me.Label1)
        Me.Bearbeitung_PNL.Controls.Add(Me.Bezeichnung_txt)
        Me.Bearbeitung_PNL.Controls.Add(Me.variabel)
        Me.Bearbeitung_PNL.Controls.Add(Me.Abbrechen)
        Me.Bearbeitung_PNL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bearbeitung_PNL.Location = New System.Drawing.Point(0, 273)
        Me.Bearbeitung_PNL.Name = "Bearbeitung_PNL"
        Me.Bearbeitung_PNL.Size = New System.Drawing.Size(528, 72)
        Me.Bearbeitung_PNL.TabIndex = 11
        Me.Bearbeitung_PNL.Visible = False
        '
        'Standort_CB
        '
        Me.Standort_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Standort_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Standort_CB.FormattingEnabled = True
        Me.Standort_CB.Location = New System.Drawing.Point(280, 20)
        Me.Standort_CB.Name = "Standort_CB"
        Me.Standort_CB.Size = New System.Drawing.Size(166, 21)
        Me.Standort_CB.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(332, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Standort"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(98, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Name"
        '
        'Bezeichnung_txt
        '
        Me.Bezeichnung_txt.Location = New System.Drawing.Point(71, 21)
        Me.Bezeichnung_txt.Name = "Bezeichnung_txt"
        Me.Bezeichnung_txt.Size = New System.Drawing.Size(190, 20)
        Me.Bezeichnung_txt.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Bezeichnung_txt, "Bezeichnung des Objekts." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bei Abrollbehältern mit 'AB-'Ihr_AB beginnen.")
        '
        'variabel
        '
        Me.variabel.BackColor = System.Drawing.Color.Lime
        Me.variabel.Location = New System.Drawing.Point(183, 47)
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
        Me.Abbrechen.Location = New System.Drawing.Point(280, 47)
        Me.Abbrechen.Name = "Abbrechen"
        Me.Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.Abbrechen.TabIndex = 5
        Me.Abbrechen.Text = "Abbrechen"
        Me.Abbrechen.UseVisualStyleBackColor = False
        '
        'Abrollbehälter_DGV
        '
        Me.Abrollbehälter_DGV.AllowUserToAddRows = False
        Me.Abrollbehälter_DGV.AllowUserToDeleteRows = False
        Me.Abrollbehälter_DGV.AllowUserToResizeRows = False
        Me.Abrollbehälter_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Abrollbehälter_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Abrollbehälter_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COL_Bezeichnung, Me.COL_Standort, Me.COL_Fahrzeug, Me.COL_Home, Me.ID})
        Me.Abrollbehälter_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Abrollbehälter_DGV.Location = New System.Drawing.Point(0, 24)
        Me.Abrollbehälter_DGV.MultiSelect = False
        Me.Abrollbehälter_DGV.Name = "Abrollbehälter_DGV"
        Me.Abrollbehälter_DGV.ReadOnly = True
        Me.Abrollbehälter_DGV.RowHeadersVisible = False
        Me.Abrollbehälter_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Abrollbehälter_DGV.Size = New System.Drawing.Size(528, 249)
        Me.Abrollbehälter_DGV.TabIndex = 12
        '
        'COL_Bezeichnung
        '
        Me.COL_Bezeichnung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.COL_Bezeichnung.HeaderText = "Abrollbehälter"
        Me.COL_Bezeichnung.Name = "COL_Bezeichnung"
        Me.COL_Bezeichnung.ReadOnly = True
        '
        'COL_Standort
        '
        Me.COL_Standort.HeaderText = "momentaner Standort"
        Me.COL_Standort.Name = "COL_Standort"
        Me.COL_Standort.ReadOnly = True
        Me.COL_Standort.Width = 150
        '
        'COL_Fahrzeug
        '
        Me.COL_Fahrzeug.HeaderText = "Fahrzeug"
        Me.COL_Fahrzeug.Name = "COL_Fahrzeug"
        Me.COL_Fahrzeug.ReadOnly = True
        Me.COL_Fahrzeug.Width = 120
        '
        'COL_Home
        '
        Me.COL_Home.HeaderText = "Standort"
        Me.COL_Home.Name = "COL_Home"
        Me.COL_Home.ReadOnly = True
        Me.COL_Home.Width = 120
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.MinimumWidth = 2
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 2
        '
        'AB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(528, 345)
        Me.Controls.Add(Me.Abrollbehälter_DGV)
        Me.Controls.Add(Me.Bearbeitung_PNL)
        Me.Controls.Add(Me.ABMenüStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abrollbehälter/ Anhänger"
        Me.TopMost = True
        Me.ABMenüStrip.ResumeLayout(False)
        Me.ABMenüStrip.PerformLayout()
        Me.Bearbeitung_PNL.ResumeLayout(False)
        Me.Bearbeitung_PNL.PerformLayout()
        CType(Me.Abrollbehälter_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ABMenüStrip As MenuStrip
    Friend WithEvents DispoMenü As ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Bearbeitung_PNL As Panel
    Friend WithEvents Bezeichnung_txt As TextBox
    Friend WithEvents variabel As Button
    Friend WithEvents Abbrechen As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents AlleLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Abrollbehälter_DGV As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents COL_Bezeichnung As DataGridViewTextBoxColumn
    Friend WithEvents COL_Standort As DataGridViewTextBoxColumn
    Friend WithEvents COL_Fahrzeug As DataGridViewTextBoxColumn
    Friend WithEvents COL_Home As DataGridViewTextBoxColumn
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents Standort_CB As ComboBox
End Class
