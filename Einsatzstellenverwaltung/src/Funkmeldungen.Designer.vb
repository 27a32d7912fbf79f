<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Funkmeldungen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Funkmeldungen))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenüToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchließenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorschauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Meldungen_DGV = New System.Windows.Forms.DataGridView()
        Me.Von_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.An_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Meldung_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zeit_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ENR_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Disponent_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Datum_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.edit_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.del_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.created_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.Meldungen_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenüToolStripMenuItem, Me.DruckenToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(869, 24)
        Me.MenuStrip1.TabIndex = 81
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenüToolStripMenuItem
        '
        Me.MenüToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SchließenToolStripMenuItem})
        Me.MenüToolStripMenuItem.Name = "MenüToolStripMenuItem"
        Me.MenüToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.MenüToolStripMenuItem.Text = "Menü"
        '
        'SchließenToolStripMenuItem
        '
        Me.SchließenToolStripMenuItem.Name = "SchließenToolStripMenuItem"
        Me.SchließenToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.SchließenToolStripMenuItem.Text = "Schließen"
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VorschauToolStripMenuItem, Me.DruckenToolStripMenuItem1})
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.DruckenToolStripMenuItem.Text = "Drucken"
        '
        'VorschauToolStripMenuItem
        '
        Me.VorschauToolStripMenuItem.Name = "VorschauToolStripMenuItem"
        Me.VorschauToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.VorschauToolStripMenuItem.Text = "Vorschau"
        '
        'DruckenToolStripMenuItem1
        '
        Me.DruckenToolStripMenuItem1.Name = "DruckenToolStripMenuItem1"
        Me.DruckenToolStripMenuItem1.Size = New System.Drawing.Size(123, 22)
        Me.DruckenToolStripMenuItem1.Text = "Drucken"
        '
        'Meldungen_DGV
        '
        Me.Meldungen_DGV.AllowUserToAddRows = False
        Me.Meldungen_DGV.AllowUserToDeleteRows = False
        Me.Meldungen_DGV.AllowUserToResizeColumns = False
        Me.Meldungen_DGV.AllowUserToResizeRows = False
        Me.Meldungen_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Meldungen_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Meldungen_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Meldungen_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Von_col, Me.An_col, Me.Meldung_col, Me.Zeit_col, Me.ENR_col, Me.Disponent_col, Me.Datum_col, Me.edit_col, Me.del_col, Me.created_col})
        Me.Meldungen_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Meldungen_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Meldungen_DGV.Location = New System.Drawing.Point(0, 24)
        Me.Meldungen_DGV.Name = "Meldungen_DGV"
        Me.Meldungen_DGV.RowHeadersVisible = False
        Me.Meldungen_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Meldungen_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Meldungen_DGV.Size = New System.Drawing.Size(869, 439)
        Me.Meldungen_DGV.TabIndex = 126
        '
        'Von_col
        '
        Me.Von_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Von_col.HeaderText = "Von"
        Me.Von_col.Name = "Von_col"
        Me.Von_col.ReadOnly = True
        Me.Von_col.Width = 130
        '
        'An_col
        '
        Me.An_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.An_col.HeaderText = "An"
        Me.An_col.Name = "An_col"
        Me.An_col.ReadOnly = True
        Me.An_col.Width = 130
        '
        'Meldung_col
        '
        Me.Meldung_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Meldung_col.DefaultCellStyle = DataGridViewCellStyle1
        Me.Meldung_col.HeaderText = "Meldung"
        Me.Meldung_col.Name = "Meldung_col"
        '
        'Zeit_col
        '
        Me.Zeit_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Zeit_col.DefaultCellStyle = DataGridViewCellStyle2
        Me.Zeit_col.HeaderText = "Uhrzeit"
        Me.Zeit_col.Name = "Zeit_col"
        Me.Zeit_col.Width = 60
        '
        'ENR_col
        '
        Me.ENR_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ENR_col.HeaderText = "ENR"
        Me.ENR_col.Name = "ENR_col"
        Me.ENR_col.ReadOnly = True
        Me.ENR_col.Width = 43
        '
        'Disponent_col
        '
        Me.Disponent_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Disponent_col.HeaderText = "Disponent"
        Me.Disponent_col.Name = "Disponent_col"
        Me.Disponent_col.ReadOnly = True
        Me.Disponent_col.Width = 84
        '
        'Datum_col
        '
        Me.Datum_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Datum_col.DefaultCellStyle = DataGridViewCellStyle3
        Me.Datum_col.HeaderText = "Datum"
        Me.Datum_col.Name = "Datum_col"
        Me.Datum_col.Visible = False
        Me.Datum_col.Width = 63
        '
        'edit_col
        '
        Me.edit_col.HeaderText = "edit"
        Me.edit_col.Name = "edit_col"
        Me.edit_col.Visible = False
        '
        'del_col
        '
        Me.del_col.HeaderText = "del"
        Me.del_col.Name = "del_col"
        Me.del_col.Visible = False
        '
        'created_col
        '
        Me.created_col.HeaderText = "created"
        Me.created_col.Name = "created_col"
        Me.created_col.Visible = False
        '
        'Funkmeldungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 463)
        Me.Controls.Add(Me.Meldungen_DGV)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Funkmeldungen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Funkmeldungen"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.Meldungen_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenüToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchließenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorschauToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Meldungen_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Von_col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents An_col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Meldung_col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Zeit_col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ENR_col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Disponent_col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Datum_col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents edit_col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents del_col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents created_col As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
