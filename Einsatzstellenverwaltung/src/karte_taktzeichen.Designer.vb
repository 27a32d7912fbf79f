<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class karte_taktzeichen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(karte_taktzeichen))
        Me.lbAnzahl = New System.Windows.Forms.Label()
        Me.Taktische_Zeichen_DGV = New System.Windows.Forms.DataGridView()
        Me.btnLöschen = New System.Windows.Forms.Button()
        CType(Me.Taktische_Zeichen_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbAnzahl
        '
        Me.lbAnzahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbAnzahl.AutoSize = True
        Me.lbAnzahl.Location = New System.Drawing.Point(12, 212)
        Me.lbAnzahl.Name = "lbAnzahl"
        Me.lbAnzahl.Size = New System.Drawing.Size(42, 13)
        Me.lbAnzahl.TabIndex = 47
        Me.lbAnzahl.Text = "Anzahl:"
        '
        'Taktische_Zeichen_DGV
        '
        Me.Taktische_Zeichen_DGV.AllowUserToAddRows = False
        Me.Taktische_Zeichen_DGV.AllowUserToDeleteRows = False
        Me.Taktische_Zeichen_DGV.AllowUserToResizeColumns = False
        Me.Taktische_Zeichen_DGV.AllowUserToResizeRows = False
        Me.Taktische_Zeichen_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Taktische_Zeichen_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Taktische_Zeichen_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Taktische_Zeichen_DGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.Taktische_Zeichen_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Taktische_Zeichen_DGV.Location = New System.Drawing.Point(0, 0)
        Me.Taktische_Zeichen_DGV.Name = "Taktische_Zeichen_DGV"
        Me.Taktische_Zeichen_DGV.RowHeadersVisible = False
        Me.Taktische_Zeichen_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Taktische_Zeichen_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Taktische_Zeichen_DGV.Size = New System.Drawing.Size(753, 205)
        Me.Taktische_Zeichen_DGV.TabIndex = 127
        '
        'btnLöschen
        '
        Me.btnLöschen.Enabled = False
        Me.btnLöschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLöschen.Image = CType(resources.GetObject("btnLöschen.Image"), System.Drawing.Image)
        Me.btnLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLöschen.Location = New System.Drawing.Point(676, 207)
        Me.btnLöschen.Name = "btnLöschen"
        Me.btnLöschen.Size = New System.Drawing.Size(73, 23)
        Me.btnLöschen.TabIndex = 128
        Me.btnLöschen.TabStop = False
        Me.btnLöschen.Text = "Löschen"
        Me.btnLöschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLöschen.UseVisualStyleBackColor = True
        '
        'karte_taktzeichen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 233)
        Me.Controls.Add(Me.btnLöschen)
        Me.Controls.Add(Me.Taktische_Zeichen_DGV)
        Me.Controls.Add(Me.lbAnzahl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "karte_taktzeichen"
        Me.Text = "Taktische Zeichen auf der Karte"
        CType(Me.Taktische_Zeichen_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbAnzahl As Label
    Friend WithEvents Taktische_Zeichen_DGV As DataGridView
    Friend WithEvents btnLöschen As Button
End Class
