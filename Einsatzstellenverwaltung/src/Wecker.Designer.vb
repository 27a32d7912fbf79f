<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wecker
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
        Me.Wecker_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wecker_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Weckerzeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Angelegt_von = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bearbeitet_von = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bearbeitungszeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Wecker_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.Wecker_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Wecker_ID, Me.Bezeichnung, Me.Weckerzeit, Me.Bemerkung, Me.Angelegt_von, Me.bearbeitet_von, Me.Bearbeitungszeit, Me.Status})
        Me.Wecker_DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Wecker_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Wecker_DGV.Location = New System.Drawing.Point(0, 0)
        Me.Wecker_DGV.MultiSelect = False
        Me.Wecker_DGV.Name = "Wecker_DGV"
        Me.Wecker_DGV.RowHeadersVisible = False
        Me.Wecker_DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Wecker_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Wecker_DGV.Size = New System.Drawing.Size(957, 595)
        Me.Wecker_DGV.TabIndex = 131
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 5
        '
        'Wecker_ID
        '
        Me.Wecker_ID.HeaderText = "Wecker_ID"
        Me.Wecker_ID.Name = "Wecker_ID"
        Me.Wecker_ID.Visible = False
        '
        'Bezeichnung
        '
        Me.Bezeichnung.FillWeight = 220.0!
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        Me.Bezeichnung.Width = 230
        '
        'Weckerzeit
        '
        Me.Weckerzeit.HeaderText = "Weckerzeit"
        Me.Weckerzeit.Name = "Weckerzeit"
        Me.Weckerzeit.ReadOnly = True
        Me.Weckerzeit.Width = 110
        '
        'Bemerkung
        '
        Me.Bemerkung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Bemerkung.HeaderText = "Bemerkung"
        Me.Bemerkung.Name = "Bemerkung"
        Me.Bemerkung.ReadOnly = True
        '
        'Angelegt_von
        '
        Me.Angelegt_von.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Angelegt_von.HeaderText = "Angelegt von"
        Me.Angelegt_von.Name = "Angelegt_von"
        Me.Angelegt_von.ReadOnly = True
        Me.Angelegt_von.Width = 95
        '
        'bearbeitet_von
        '
        Me.bearbeitet_von.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.bearbeitet_von.HeaderText = "Bearbeitet von"
        Me.bearbeitet_von.Name = "bearbeitet_von"
        Me.bearbeitet_von.ReadOnly = True
        Me.bearbeitet_von.Width = 101
        '
        'Bearbeitungszeit
        '
        Me.Bearbeitungszeit.HeaderText = "Bearbeitungszeit"
        Me.Bearbeitungszeit.Name = "Bearbeitungszeit"
        Me.Bearbeitungszeit.ReadOnly = True
        Me.Bearbeitungszeit.Width = 110
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.Visible = False
        '
        'Wecker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Wecker_DGV)
        Me.Name = "Wecker"
        Me.Size = New System.Drawing.Size(957, 595)
        CType(Me.Wecker_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Wecker_DGV As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents Wecker_ID As DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As DataGridViewTextBoxColumn
    Friend WithEvents Weckerzeit As DataGridViewTextBoxColumn
    Friend WithEvents Bemerkung As DataGridViewTextBoxColumn
    Friend WithEvents Angelegt_von As DataGridViewTextBoxColumn
    Friend WithEvents bearbeitet_von As DataGridViewTextBoxColumn
    Friend WithEvents Bearbeitungszeit As DataGridViewTextBoxColumn
    Friend WithEvents Status As DataGridViewTextBoxColumn
End Class
