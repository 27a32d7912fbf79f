<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Straßenverzeichnis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Straßenverzeichnis))
        Me.Straßensuche_txt = New System.Windows.Forms.ComboBox()
        Me.Stadtsuche_txt = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Straßenverzeichnis_TP = New System.Windows.Forms.TabPage()
        Me.Datensätze_LBL = New System.Windows.Forms.Label()
        Me.Ortsteilsuche_txt = New System.Windows.Forms.ComboBox()
        Me.Straßen_DGV = New System.Windows.Forms.DataGridView()
        Me.Objektverzeichnis_TB = New System.Windows.Forms.TabPage()
        Me.Objektverzeichnis_DGV = New System.Windows.Forms.DataGridView()
        Me.Objektsuche_CB = New System.Windows.Forms.ComboBox()
        Me.TabControl1.SuspendLayout()
        Me.Straßenverzeichnis_TP.SuspendLayout()
        CType(Me.Straßen_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Objektverzeichnis_TB.SuspendLayout()
        CType(Me.Objektverzeichnis_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Straßensuche_txt
        '
        Me.Straßensuche_txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Straßensuche_txt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Straßensuche_txt.FormattingEnabled = True
        Me.Straßensuche_txt.Location = New System.Drawing.Point(3, 169)
        Me.Straßensuche_txt.Name = "Straßensuche_txt"
        Me.Straßensuche_txt.Size = New System.Drawing.Size(314, 21)
        Me.Straßensuche_txt.TabIndex = 1
        '
        'Stadtsuche_txt
        '
        Me.Stadtsuche_txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Stadtsuche_txt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Stadtsuche_txt.FormattingEnabled = True
        Me.Stadtsuche_txt.Location = New System.Drawing.Point(515, 169)
        Me.Stadtsuche_txt.Name = "Stadtsuche_txt"
        Me.Stadtsuche_txt.Size = New System.Drawing.Size(220, 21)
        Me.Stadtsuche_txt.TabIndex = 3
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Straßenverzeichnis_TP)
        Me.TabControl1.Controls.Add(Me.Objektverzeichnis_TB)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(746, 250)
        Me.TabControl1.TabIndex = 4
        '
        'Straßenverzeichnis_TP
        '
        Me.Straßenverzeichnis_TP.Controls.Add(Me.Datensätze_LBL)
        Me.Straßenverzeichnis_TP.Controls.Add(Me.Ortsteilsuche_txt)
        Me.Straßenverzeichnis_TP.Controls.Add(Me.Straßen_DGV)
        Me.Straßenverzeichnis_TP.Controls.Add(Me.Stadtsuche_txt)
        Me.Straßenverzeichnis_TP.Controls.Add(Me.Straßensuche_txt)
        Me.Straßenverzeichnis_TP.Location = New System.Drawing.Point(4, 22)
        Me.Straßenverzeichnis_TP.Name = "Straßenverzeichnis_TP"
        Me.Straßenverzeichnis_TP.Padding = New System.Windows.Forms.Padding(3)
        Me.Straßenverzeichnis_TP.Size = New System.Drawing.Size(738, 224)
        Me.Straßenverzeichnis_TP.TabIndex = 0
        Me.Straßenverzeichnis_TP.Text = "Straßenverzeichnis"
        Me.Straßenverzeichnis_TP.UseVisualStyleBackColor = True
        '
        'Datensätze_LBL
        '
        Me.Datensätze_LBL.AutoSize = True
        Me.Datensätze_LBL.Location = New System.Drawing.Point(8, 193)
        Me.Datensätze_LBL.Name = "Datensätze_LBL"
        Me.Datensätze_LBL.Size = New System.Drawing.Size(62, 13)
        Me.Datensätze_LBL.TabIndex = 135
        Me.Datensätze_LBL.Text = "xxx Straßen"
        '
        'Ortsteilsuche_txt
        '
        Me.Ortsteilsuche_txt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Ortsteilsuche_txt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Ortsteilsuche_txt.FormattingEnabled = True
        Me.Ortsteilsuche_txt.Location = New System.Drawing.Point(335, 169)
        Me.Ortsteilsuche_txt.Name = "Ortsteilsuche_txt"
        Me.Ortsteilsuche_txt.Size = New System.Drawing.Size(174, 21)
        Me.Ortsteilsuche_txt.TabIndex = 134
        '
        'Straßen_DGV
        '
        Me.Straßen_DGV.AllowUserToAddRows = False
        Me.Straßen_DGV.AllowUserToDeleteRows = False
        Me.Straßen_DGV.AllowUserToResizeColumns = False
        Me.Straßen_DGV.AllowUserToResizeRows = False
        Me.Straßen_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Straßen_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Straßen_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Straßen_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Straßen_DGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.Straßen_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Straßen_DGV.Location = New System.Drawing.Point(3, 3)
        Me.Straßen_DGV.MultiSelect = False
        Me.Straßen_DGV.Name = "Straßen_DGV"
        Me.Straßen_DGV.RowHeadersVisible = False
        Me.Straßen_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Straßen_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Straßen_DGV.Size = New System.Drawing.Size(732, 160)
        Me.Straßen_DGV.TabIndex = 133
        '
        'Objektverzeichnis_TB
        '
        Me.Objektverzeichnis_TB.Controls.Add(Me.Objektverzeichnis_DGV)
        Me.Objektverzeichnis_TB.Controls.Add(Me.Objektsuche_CB)
        Me.Objektverzeichnis_TB.Location = New System.Drawing.Point(4, 22)
        Me.Objektverzeichnis_TB.Name = "Objektverzeichnis_TB"
        Me.Objektverzeichnis_TB.Padding = New System.Windows.Forms.Padding(3)
        Me.Objektverzeichnis_TB.Size = New System.Drawing.Size(738, 224)
        Me.Objektverzeichnis_TB.TabIndex = 1
        Me.Objektverzeichnis_TB.Text = "Objektverzeichnis"
        Me.Objektverzeichnis_TB.UseVisualStyleBackColor = True
        '
        'Objektverzeichnis_DGV
        '
        Me.Objektverzeichnis_DGV.AllowUserToAddRows = False
        Me.Objektverzeichnis_DGV.AllowUserToDeleteRows = False
        Me.Objektverzeichnis_DGV.AllowUserToResizeColumns = False
        Me.Objektverzeichnis_DGV.AllowUserToResizeRows = False
        Me.Objektverzeichnis_DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Objektverzeichnis_DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Objektverzeichnis_DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Objektverzeichnis_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Objektverzeichnis_DGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.Objektverzeichnis_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Objektverzeichnis_DGV.Location = New System.Drawing.Point(3, 3)
        Me.Objektverzeichnis_DGV.MultiSelect = False
        Me.Objektverzeichnis_DGV.Name = "Objektverzeichnis_DGV"
        Me.Objektverzeichnis_DGV.RowHeadersVisible = False
        Me.Objektverzeichnis_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Objektverzeichnis_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Objektverzeichnis_DGV.Size = New System.Drawing.Size(732, 162)
        Me.Objektverzeichnis_DGV.TabIndex = 134
        '
        'Objektsuche_CB
        '
        Me.Objektsuche_CB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Objektsuche_CB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Objektsuche_CB.FormattingEnabled = True
        Me.Objektsuche_CB.Location = New System.Drawing.Point(8, 171)
        Me.Objektsuche_CB.Name = "Objektsuche_CB"
        Me.Objektsuche_CB.Size = New System.Drawing.Size(322, 21)
        Me.Objektsuche_CB.TabIndex = 4
        '
        'Straßenverzeichnis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(746, 250)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Straßenverzeichnis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Straßenverzeichnis"
        Me.TabControl1.ResumeLayout(False)
        Me.Straßenverzeichnis_TP.ResumeLayout(False)
        Me.Straßenverzeichnis_TP.PerformLayout()
        CType(Me.Straßen_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Objektverzeichnis_TB.ResumeLayout(False)
        CType(Me.Objektverzeichnis_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Straßensuche_txt As ComboBox
    Friend WithEvents Stadtsuche_txt As ComboBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents Straßenverzeichnis_TP As TabPage
    Friend WithEvents Objektverzeichnis_TB As TabPage
    Friend WithEvents Objektsuche_CB As ComboBox
    Friend WithEvents Straßen_DGV As DataGridView
    Friend WithEvents Ortsteilsuche_txt As ComboBox
    Friend WithEvents Objektverzeichnis_DGV As DataGridView
    Friend WithEvents Datensätze_LBL As Label
End Class
