<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AlarmierungDialog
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AlarmierungDialog))
        Me.UnitMoveLeftButton = New System.Windows.Forms.Button()
        Me.UnitMoveRightButton = New System.Windows.Forms.Button()
        Me.MoveAllLeftButton = New System.Windows.Forms.Button()
        Me.MoveAllRightButton = New System.Windows.Forms.Button()
        Me.AlarmButton = New System.Windows.Forms.Button()
        Me.Fahrzeuge_zugeteilt_DGV = New System.Windows.Forms.DataGridView()
        Me.Funkruf_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Typ_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alarmadresse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fahrzeugliste_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelEinsatzInfos = New System.Windows.Forms.Label()
        CType(Me.Fahrzeuge_zugeteilt_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fahrzeugliste_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UnitMoveLeftButton
        '
        Me.UnitMoveLeftButton.Location = New System.Drawing.Point(567, 231)
        Me.UnitMoveLeftButton.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UnitMoveLeftButton.Name = "UnitMoveLeftButton"
        Me.UnitMoveLeftButton.Size = New System.Drawing.Size(153, 68)
        Me.UnitMoveLeftButton.TabIndex = 3
        Me.UnitMoveLeftButton.Text = "<<"
        Me.UnitMoveLeftButton.UseVisualStyleBackColor = True
        '
        'UnitMoveRightButton
        '
        Me.UnitMoveRightButton.Location = New System.Drawing.Point(567, 154)
        Me.UnitMoveRightButton.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UnitMoveRightButton.Name = "UnitMoveRightButton"
        Me.UnitMoveRightButton.Size = New System.Drawing.Size(153, 68)
        Me.UnitMoveRightButton.TabIndex = 4
        Me.UnitMoveRightButton.Text = ">>"
        Me.UnitMoveRightButton.UseVisualStyleBackColor = True
        '
        'MoveAllLeftButton
        '
        Me.MoveAllLeftButton.Location = New System.Drawing.Point(567, 415)
        Me.MoveAllLeftButton.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MoveAllLeftButton.Name = "MoveAllLeftButton"
        Me.MoveAllLeftButton.Size = New System.Drawing.Size(153, 68)
        Me.MoveAllLeftButton.TabIndex = 6
        Me.MoveAllLeftButton.Text = "<<<"
        Me.MoveAllLeftButton.UseVisualStyleBackColor = True
        '
        'MoveAllRightButton
        '
        Me.MoveAllRightButton.Location = New System.Drawing.Point(567, 338)
        Me.MoveAllRightButton.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MoveAllRightButton.Name = "MoveAllRightButton"
        Me.MoveAllRightButton.Size = New System.Drawing.Size(153, 68)
        Me.MoveAllRightButton.TabIndex = 5
        Me.MoveAllRightButton.Text = ">>>"
        Me.MoveAllRightButton.UseVisualStyleBackColor = True
        '
        'AlarmButton
        '
        Me.AlarmButton.BackgroundImage = My.Resources.Resources.ALAMIERUNG
        Me.AlarmButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.AlarmButton.Location = New System.Drawing.Point(567, 557)
        Me.AlarmButton.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.AlarmButton.Name = "AlarmButton"
        Me.AlarmButton.Size = New System.Drawing.Size(153, 122)
        Me.AlarmButton.TabIndex = 2
        Me.AlarmButton.UseVisualStyleBackColor = True
        '
        'Fahrzeuge_zugeteilt_DGV
        '
        Me.Fahrzeuge_zugeteilt_DGV.AllowUserToAddRows = False
        Me.Fahrzeuge_zugeteilt_DGV.AllowUserToDeleteRows = False
        Me.Fahrzeuge_zugeteilt_DGV.AllowUserToResizeColumns = False
        Me.Fahrzeuge_zugeteilt_DGV.AllowUserToResizeRows = False
        Me.Fahrzeuge_zugeteilt_DGV.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Fahrzeuge_zugeteilt_DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Fahrzeuge_zugeteilt_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Fahrzeuge_zugeteilt_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Funkruf_col, Me.Typ_col, Me.Status_col, Me.Alarmadresse})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Fahrzeuge_zugeteilt_DGV.DefaultCellStyle = DataGridViewCellStyle8
        Me.Fahrzeuge_zugeteilt_DGV.Location = New System.Drawing.Point(729, 62)
        Me.Fahrzeuge_zugeteilt_DGV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Fahrzeuge_zugeteilt_DGV.Name = "Fahrzeuge_zugeteilt_DGV"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Fahrzeuge_zugeteilt_DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.Fahrzeuge_zugeteilt_DGV.RowHeadersVisible = False
        Me.Fahrzeuge_zugeteilt_DGV.RowHeadersWidth = 62
        Me.Fahrzeuge_zugeteilt_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Fahrzeuge_zugeteilt_DGV.Size = New System.Drawing.Size(540, 617)
        Me.Fahrzeuge_zugeteilt_DGV.TabIndex = 113
        '
        'Funkruf_col
        '
        Me.Funkruf_col.HeaderText = "Funkruf"
        Me.Funkruf_col.MinimumWidth = 8
        Me.Funkruf_col.Name = "Funkruf_col"
        Me.Funkruf_col.ReadOnly = True
        Me.Funkruf_col.Width = 170
        '
        'Typ_col
        '
        Me.Typ_col.HeaderText = "Typ"
        Me.Typ_col.MinimumWidth = 8
        Me.Typ_col.Name = "Typ_col"
        Me.Typ_col.ReadOnly = True
        Me.Typ_col.Width = 90
        '
        'Status_col
        '
        Me.Status_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Status_col.HeaderText = "Status"
        Me.Status_col.MinimumWidth = 8
        Me.Status_col.Name = "Status_col"
        Me.Status_col.ReadOnly = True
        '
        'Alarmadresse
        '
        Me.Alarmadresse.HeaderText = "Alarmadresse"
        Me.Alarmadresse.MinimumWidth = 8
        Me.Alarmadresse.Name = "Alarmadresse"
        Me.Alarmadresse.ReadOnly = True
        Me.Alarmadresse.Visible = False
        Me.Alarmadresse.Width = 150
        '
        'Fahrzeugliste_DGV
        '
        Me.Fahrzeugliste_DGV.AllowUserToAddRows = False
        Me.Fahrzeugliste_DGV.AllowUserToDeleteRows = False
        Me.Fahrzeugliste_DGV.AllowUserToResizeColumns = False
        Me.Fahrzeugliste_DGV.AllowUserToResizeRows = False
        Me.Fahrzeugliste_DGV.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Fahrzeugliste_DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Fahrzeugliste_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Fahrzeugliste_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn1})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Fahrzeugliste_DGV.DefaultCellStyle = DataGridViewCellStyle4
        Me.Fahrzeugliste_DGV.Location = New System.Drawing.Point(18, 62)
        Me.Fahrzeugliste_DGV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Fahrzeugliste_DGV.Name = "Fahrzeugliste_DGV"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Fahrzeugliste_DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.Fahrzeugliste_DGV.RowHeadersVisible = False
        Me.Fahrzeugliste_DGV.RowHeadersWidth = 62
        Me.Fahrzeugliste_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Fahrzeugliste_DGV.Size = New System.Drawing.Size(540, 617)
        Me.Fahrzeugliste_DGV.TabIndex = 114
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Funkruf"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 8
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 175
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Typ"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 8
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 90
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 8
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Alarmadresse"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 8
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'LabelEinsatzInfos
        '
        Me.LabelEinsatzInfos.AutoSize = True
        Me.LabelEinsatzInfos.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEinsatzInfos.Location = New System.Drawing.Point(20, 20)
        Me.LabelEinsatzInfos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelEinsatzInfos.Name = "LabelEinsatzInfos"
        Me.LabelEinsatzInfos.Size = New System.Drawing.Size(129, 25)
        Me.LabelEinsatzInfos.TabIndex = 115
        Me.LabelEinsatzInfos.Text = "Einsatzinfos"
        '
        'AlarmierungDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1287, 697)
        Me.Controls.Add(Me.LabelEinsatzInfos)
        Me.Controls.Add(Me.Fahrzeuge_zugeteilt_DGV)
        Me.Controls.Add(Me.Fahrzeugliste_DGV)
        Me.Controls.Add(Me.MoveAllLeftButton)
        Me.Controls.Add(Me.MoveAllRightButton)
        Me.Controls.Add(Me.UnitMoveRightButton)
        Me.Controls.Add(Me.UnitMoveLeftButton)
        Me.Controls.Add(Me.AlarmButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AlarmierungDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alarmierung"
        CType(Me.Fahrzeuge_zugeteilt_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fahrzeugliste_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AlarmButton As Windows.Forms.Button
    Friend WithEvents UnitMoveLeftButton As Windows.Forms.Button
    Friend WithEvents UnitMoveRightButton As Windows.Forms.Button
    Friend WithEvents MoveAllLeftButton As Windows.Forms.Button
    Friend WithEvents MoveAllRightButton As Windows.Forms.Button
    Friend WithEvents Fahrzeuge_zugeteilt_DGV As Windows.Forms.DataGridView
    Friend WithEvents Fahrzeugliste_DGV As Windows.Forms.DataGridView
    Friend WithEvents LabelEinsatzInfos As Windows.Forms.Label
    Friend WithEvents Funkruf_col As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Typ_col As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status_col As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alarmadresse As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As Windows.Forms.DataGridViewTextBoxColumn
End Class
