<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Besatzung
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
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Besatzung))
        Me.besatzunglbl = New System.Windows.Forms.Label()
        Me.besatzung_txt = New System.Windows.Forms.MaskedTextBox()
        Me.Besatzung1_BTN = New System.Windows.Forms.Button()
        Me.Besatzung2_BTN = New System.Windows.Forms.Button()
        Me.Besatzung3_BTN = New System.Windows.Forms.Button()
        Me.Besatzung4_BTN = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Einsatzkräfte_DGV = New System.Windows.Forms.DataGridView()
        Me.Name_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Funktion_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Registrierung_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Endzeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Einsatzkräfte_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'besatzunglbl
        '
        Me.besatzunglbl.AutoSize = True
        Me.besatzunglbl.Location = New System.Drawing.Point(9, 20)
        Me.besatzunglbl.Name = "besatzunglbl"
        Me.besatzunglbl.Size = New System.Drawing.Size(57, 13)
        Me.besatzunglbl.TabIndex = 80
        Me.besatzunglbl.Text = "Besatzung"
        '
        'besatzung_txt
        '
        Me.besatzung_txt.BackColor = System.Drawing.SystemColors.Window
        Me.besatzung_txt.Location = New System.Drawing.Point(84, 17)
        Me.besatzung_txt.Mask = "0 \/ 0 \/ 0"
        Me.besatzung_txt.Name = "besatzung_txt"
        Me.besatzung_txt.Size = New System.Drawing.Size(130, 20)
        Me.besatzung_txt.TabIndex = 79
        '
        'Besatzung1_BTN
        '
        Me.Besatzung1_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Besatzung1_BTN.Location = New System.Drawing.Point(8, 43)
        Me.Besatzung1_BTN.Name = "Besatzung1_BTN"
        Me.Besatzung1_BTN.Size = New System.Drawing.Size(75, 23)
        Me.Besatzung1_BTN.TabIndex = 81
        Me.Besatzung1_BTN.UseVisualStyleBackColor = True
        '
        'Besatzung2_BTN
        '
        Me.Besatzung2_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Besatzung2_BTN.Location = New System.Drawing.Point(90, 43)
        Me.Besatzung2_BTN.Name = "Besatzung2_BTN"
        Me.Besatzung2_BTN.Size = New System.Drawing.Size(75, 23)
        Me.Besatzung2_BTN.TabIndex = 82
        Me.Besatzung2_BTN.UseVisualStyleBackColor = True
        '
        'Besatzung3_BTN
        '
        Me.Besatzung3_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Besatzung3_BTN.Location = New System.Drawing.Point(171, 43)
        Me.Besatzung3_BTN.Name = "Besatzung3_BTN"
        Me.Besatzung3_BTN.Size = New System.Drawing.Size(75, 23)
        Me.Besatzung3_BTN.TabIndex = 83
        Me.Besatzung3_BTN.UseVisualStyleBackColor = True
        '
        'Besatzung4_BTN
        '
        Me.Besatzung4_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Besatzung4_BTN.Location = New System.Drawing.Point(249, 43)
        Me.Besatzung4_BTN.Name = "Besatzung4_BTN"
        Me.Besatzung4_BTN.Size = New System.Drawing.Size(75, 23)
        Me.Besatzung4_BTN.TabIndex = 84
        Me.Besatzung4_BTN.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(212, 13)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Besatzung aus  Einsatzkräfte Registrierung:"
        '
        'Einsatzkräfte_DGV
        '
        Me.Einsatzkräfte_DGV.AllowUserToAddRows = False
        Me.Einsatzkräfte_DGV.AllowUserToDeleteRows = False
        Me.Einsatzkräfte_DGV.AllowUserToResizeColumns = False
        Me.Einsatzkräfte_DGV.AllowUserToResizeRows = False
        Me.Einsatzkräfte_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Einsatzkräfte_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Einsatzkräfte_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Einsatzkräfte_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Name_Col, Me.Funktion_col, Me.Registrierung_col, Me.Endzeit})
        Me.Einsatzkräfte_DGV.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Einsatzkräfte_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Einsatzkräfte_DGV.Location = New System.Drawing.Point(0, 95)
        Me.Einsatzkräfte_DGV.MultiSelect = False
        Me.Einsatzkräfte_DGV.Name = "Einsatzkräfte_DGV"
        Me.Einsatzkräfte_DGV.RowHeadersVisible = False
        Me.Einsatzkräfte_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Einsatzkräfte_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Einsatzkräfte_DGV.Size = New System.Drawing.Size(421, 96)
        Me.Einsatzkräfte_DGV.TabIndex = 127
        '
        'Name_Col
        '
        Me.Name_Col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Name_Col.HeaderText = "Name"
        Me.Name_Col.Name = "Name_Col"
        Me.Name_Col.ReadOnly = True
        '
        'Funktion_col
        '
        Me.Funktion_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Funktion_col.HeaderText = "Funktion"
        Me.Funktion_col.Name = "Funktion_col"
        Me.Funktion_col.ReadOnly = True
        Me.Funktion_col.Width = 85
        '
        'Registrierung_col
        '
        Me.Registrierung_col.HeaderText = "Registrierung"
        Me.Registrierung_col.Name = "Registrierung_col"
        Me.Registrierung_col.ReadOnly = True
        Me.Registrierung_col.Width = 110
        '
        'Endzeit
        '
        Me.Endzeit.HeaderText = "Endzeit"
        Me.Endzeit.Name = "Endzeit"
        Me.Endzeit.ReadOnly = True
        Me.Endzeit.Width = 110
        '
        'Besatzung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(421, 191)
        Me.Controls.Add(Me.Einsatzkräfte_DGV)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Besatzung4_BTN)
        Me.Controls.Add(Me.Besatzung3_BTN)
        Me.Controls.Add(Me.Besatzung2_BTN)
        Me.Controls.Add(Me.Besatzung1_BTN)
        Me.Controls.Add(Me.besatzunglbl)
        Me.Controls.Add(Me.besatzung_txt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Besatzung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Besatzung"
        CType(Me.Einsatzkräfte_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents besatzunglbl As Label
    Friend WithEvents besatzung_txt As MaskedTextBox
    Friend WithEvents Besatzung1_BTN As Button
    Friend WithEvents Besatzung2_BTN As Button
    Friend WithEvents Besatzung3_BTN As Button
    Friend WithEvents Besatzung4_BTN As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Einsatzkräfte_DGV As DataGridView
    Friend WithEvents Name_Col As DataGridViewTextBoxColumn
    Friend WithEvents Funktion_col As DataGridViewTextBoxColumn
    Friend WithEvents Registrierung_col As DataGridViewTextBoxColumn
    Friend WithEvents Endzeit As DataGridViewTextBoxColumn
End Class
