<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wecker_anlegen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Wecker_anlegen))
        Me.Weckerzeit_TXT = New System.Windows.Forms.MaskedTextBox()
        Me.Bemerkungen_LBL = New System.Windows.Forms.Label()
        Me.Bemerkungen_RTB = New System.Windows.Forms.RichTextBox()
        Me.Uhrzeit_LBL = New System.Windows.Forms.Label()
        Me.speichern_BTN = New System.Windows.Forms.Button()
        Me.Minuten_5_BTN = New System.Windows.Forms.Button()
        Me.Minuten_15_BTN = New System.Windows.Forms.Button()
        Me.Minuten_20_BTN = New System.Windows.Forms.Button()
        Me.Minuten_10_BTN = New System.Windows.Forms.Button()
        Me.Minuten_25_BTN = New System.Windows.Forms.Button()
        Me.Minuten_30_BTN = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Wecker_deaktivieren_BTN = New System.Windows.Forms.Button()
        Me.Wecker_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Weckerzeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Angelegt_von = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Wecker_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Weckerzeit_TXT
        '
        Me.Weckerzeit_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.Weckerzeit_TXT.Location = New System.Drawing.Point(28, 43)
        Me.Weckerzeit_TXT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Weckerzeit_TXT.Mask = "00/00/0000 00:00"
        Me.Weckerzeit_TXT.Name = "Weckerzeit_TXT"
        Me.Weckerzeit_TXT.Size = New System.Drawing.Size(144, 26)
        Me.Weckerzeit_TXT.TabIndex = 1
        '
        'Bemerkungen_LBL
        '
        Me.Bemerkungen_LBL.AutoSize = True
        Me.Bemerkungen_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bemerkungen_LBL.Location = New System.Drawing.Point(14, 103)
        Me.Bemerkungen_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Bemerkungen_LBL.Name = "Bemerkungen_LBL"
        Me.Bemerkungen_LBL.Size = New System.Drawing.Size(112, 20)
        Me.Bemerkungen_LBL.TabIndex = 323
        Me.Bemerkungen_LBL.Text = "Bemerkungen"
        '
        'Bemerkungen_RTB
        '
        Me.Bemerkungen_RTB.BackColor = System.Drawing.SystemColors.Window
        Me.Bemerkungen_RTB.Location = New System.Drawing.Point(12, 128)
        Me.Bemerkungen_RTB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bemerkungen_RTB.Name = "Bemerkungen_RTB"
        Me.Bemerkungen_RTB.Size = New System.Drawing.Size(541, 76)
        Me.Bemerkungen_RTB.TabIndex = 2
        Me.Bemerkungen_RTB.Text = ""
        '
        'Uhrzeit_LBL
        '
        Me.Uhrzeit_LBL.AutoSize = True
        Me.Uhrzeit_LBL.Cursor = System.Windows.Forms.Cursors.Default
        Me.Uhrzeit_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Uhrzeit_LBL.Location = New System.Drawing.Point(18, 14)
        Me.Uhrzeit_LBL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Uhrzeit_LBL.Name = "Uhrzeit_LBL"
        Me.Uhrzeit_LBL.Size = New System.Drawing.Size(165, 20)
        Me.Uhrzeit_LBL.TabIndex = 324
        Me.Uhrzeit_LBL.Text = "Weckzeit Datum/Zeit"
        '
        'speichern_BTN
        '
        Me.speichern_BTN.BackColor = System.Drawing.Color.Red
        Me.speichern_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.speichern_BTN.Image = CType(resources.GetObject("speichern_BTN.Image"), System.Drawing.Image)
        Me.speichern_BTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.speichern_BTN.Location = New System.Drawing.Point(418, 35)
        Me.speichern_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.speichern_BTN.Name = "speichern_BTN"
        Me.speichern_BTN.Size = New System.Drawing.Size(122, 63)
        Me.speichern_BTN.TabIndex = 353
        Me.speichern_BTN.TabStop = False
        Me.speichern_BTN.Text = "Speichern"
        Me.speichern_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.speichern_BTN.UseVisualStyleBackColor = False
        '
        'Minuten_5_BTN
        '
        Me.Minuten_5_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Minuten_5_BTN.Location = New System.Drawing.Point(202, 35)
        Me.Minuten_5_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Minuten_5_BTN.Name = "Minuten_5_BTN"
        Me.Minuten_5_BTN.Size = New System.Drawing.Size(63, 40)
        Me.Minuten_5_BTN.TabIndex = 354
        Me.Minuten_5_BTN.TabStop = False
        Me.Minuten_5_BTN.Text = "5"
        Me.Minuten_5_BTN.UseVisualStyleBackColor = True
        '
        'Minuten_15_BTN
        '
        Me.Minuten_15_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Minuten_15_BTN.Location = New System.Drawing.Point(346, 35)
        Me.Minuten_15_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Minuten_15_BTN.Name = "Minuten_15_BTN"
        Me.Minuten_15_BTN.Size = New System.Drawing.Size(63, 40)
        Me.Minuten_15_BTN.TabIndex = 355
        Me.Minuten_15_BTN.TabStop = False
        Me.Minuten_15_BTN.Text = "15"
        Me.Minuten_15_BTN.UseVisualStyleBackColor = True
        '
        'Minuten_20_BTN
        '
        Me.Minuten_20_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Minuten_20_BTN.Location = New System.Drawing.Point(202, 85)
        Me.Minuten_20_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Minuten_20_BTN.Name = "Minuten_20_BTN"
        Me.Minuten_20_BTN.Size = New System.Drawing.Size(63, 40)
        Me.Minuten_20_BTN.TabIndex = 356
        Me.Minuten_20_BTN.TabStop = False
        Me.Minuten_20_BTN.Text = "20"
        Me.Minuten_20_BTN.UseVisualStyleBackColor = True
        '
        'Minuten_10_BTN
        '
        Me.Minuten_10_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Minuten_10_BTN.Location = New System.Drawing.Point(274, 35)
        Me.Minuten_10_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Minuten_10_BTN.Name = "Minuten_10_BTN"
        Me.Minuten_10_BTN.Size = New System.Drawing.Size(63, 40)
        Me.Minuten_10_BTN.TabIndex = 357
        Me.Minuten_10_BTN.TabStop = False
        Me.Minuten_10_BTN.Text = "10"
        Me.Minuten_10_BTN.UseVisualStyleBackColor = True
        '
        'Minuten_25_BTN
        '
        Me.Minuten_25_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Minuten_25_BTN.Location = New System.Drawing.Point(274, 85)
        Me.Minuten_25_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Minuten_25_BTN.Name = "Minuten_25_BTN"
        Me.Minuten_25_BTN.Size = New System.Drawing.Size(63, 40)
        Me.Minuten_25_BTN.TabIndex = 358
        Me.Minuten_25_BTN.TabStop = False
        Me.Minuten_25_BTN.Text = "25"
        Me.Minuten_25_BTN.UseVisualStyleBackColor = True
        '
        'Minuten_30_BTN
        '
        Me.Minuten_30_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Minuten_30_BTN.Location = New System.Drawing.Point(346, 85)
        Me.Minuten_30_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Minuten_30_BTN.Name = "Minuten_30_BTN"
        Me.Minuten_30_BTN.Size = New System.Drawing.Size(63, 40)
        Me.Minuten_30_BTN.TabIndex = 359
        Me.Minuten_30_BTN.TabStop = False
        Me.Minuten_30_BTN.Text = "30"
        Me.Minuten_30_BTN.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(234, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 20)
        Me.Label1.TabIndex = 360
        Me.Label1.Text = "Weckzeit in Minuten"
        '
        'Wecker_deaktivieren_BTN
        '
        Me.Wecker_deaktivieren_BTN.Location = New System.Drawing.Point(381, 212)
        Me.Wecker_deaktivieren_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Wecker_deaktivieren_BTN.Name = "Wecker_deaktivieren_BTN"
        Me.Wecker_deaktivieren_BTN.Size = New System.Drawing.Size(174, 35)
        Me.Wecker_deaktivieren_BTN.TabIndex = 361
        Me.Wecker_deaktivieren_BTN.Text = "Wecker deaktvieren"
        Me.Wecker_deaktivieren_BTN.UseVisualStyleBackColor = True
        Me.Wecker_deaktivieren_BTN.Visible = False
        '
        'Wecker_DGV
        '
        Me.Wecker_DGV.AllowUserToAddRows = False
        Me.Wecker_DGV.AllowUserToDeleteRows = False
        Me.Wecker_DGV.AllowUserToResizeColumns = False
        Me.Wecker_DGV.AllowUserToResizeRows = False
        Me.Wecker_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Wecker_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Wecker_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Wecker_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Bezeichnung, Me.Weckerzeit, Me.Angelegt_von, Me.Status})
        Me.Wecker_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Wecker_DGV.Location = New System.Drawing.Point(593, 0)
        Me.Wecker_DGV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Wecker_DGV.MultiSelect = False
        Me.Wecker_DGV.Name = "Wecker_DGV"
        Me.Wecker_DGV.RowHeadersVisible = False
        Me.Wecker_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Wecker_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Wecker_DGV.Size = New System.Drawing.Size(773, 286)
        Me.Wecker_DGV.TabIndex = 362
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 5
        '
        'Bezeichnung
        '
        Me.Bezeichnung.FillWeight = 220.0!
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        Me.Bezeichnung.Width = 300
        '
        'Weckerzeit
        '
        Me.Weckerzeit.HeaderText = "Weckerzeit"
        Me.Weckerzeit.Name = "Weckerzeit"
        Me.Weckerzeit.ReadOnly = True
        Me.Weckerzeit.Width = 110
        '
        'Angelegt_von
        '
        Me.Angelegt_von.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Angelegt_von.HeaderText = "Angelegt von"
        Me.Angelegt_von.Name = "Angelegt_von"
        Me.Angelegt_von.ReadOnly = True
        Me.Angelegt_von.Width = 127
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.Visible = False
        '
        'Wecker_anlegen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1395, 300)
        Me.Controls.Add(Me.Wecker_DGV)
        Me.Controls.Add(Me.Wecker_deaktivieren_BTN)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Minuten_30_BTN)
        Me.Controls.Add(Me.Minuten_25_BTN)
        Me.Controls.Add(Me.Minuten_10_BTN)
        Me.Controls.Add(Me.Minuten_20_BTN)
        Me.Controls.Add(Me.Minuten_15_BTN)
        Me.Controls.Add(Me.Minuten_5_BTN)
        Me.Controls.Add(Me.speichern_BTN)
        Me.Controls.Add(Me.Uhrzeit_LBL)
        Me.Controls.Add(Me.Bemerkungen_LBL)
        Me.Controls.Add(Me.Bemerkungen_RTB)
        Me.Controls.Add(Me.Weckerzeit_TXT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Wecker_anlegen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wecker"
        CType(Me.Wecker_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Weckerzeit_TXT As MaskedTextBox
    Friend WithEvents Bemerkungen_LBL As Label
    Friend WithEvents Bemerkungen_RTB As RichTextBox
    Friend WithEvents Uhrzeit_LBL As Label
    Friend WithEvents speichern_BTN As Button
    Friend WithEvents Minuten_5_BTN As Button
    Friend WithEvents Minuten_15_BTN As Button
    Friend WithEvents Minuten_20_BTN As Button
    Friend WithEvents Minuten_10_BTN As Button
    Friend WithEvents Minuten_25_BTN As Button
    Friend WithEvents Minuten_30_BTN As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Wecker_deaktivieren_BTN As Button
    Friend WithEvents Wecker_DGV As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As DataGridViewTextBoxColumn
    Friend WithEvents Weckerzeit As DataGridViewTextBoxColumn
    Friend WithEvents Angelegt_von As DataGridViewTextBoxColumn
    Friend WithEvents Status As DataGridViewTextBoxColumn
End Class
