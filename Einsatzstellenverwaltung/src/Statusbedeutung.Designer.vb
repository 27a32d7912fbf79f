<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Statusbedeutung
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"0", "0", "Notruf", "Notruf"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Transparent, Nothing)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1", "1", "einsatzbereit über Funk", "einsatzbereit über Funk "}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Transparent, Nothing)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"2", "2", "einsatzbereit auf Wache", "einsatzbereit auf Wache"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Transparent, Nothing)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"3", "3", "Einsatz übernommen / Anfahrt zum Einsatzort ", "Einsatz übernommen / Anfahrt zum Einsatzort "}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Transparent, Nothing)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"4", "4", "Ankunft am Einsatzort", "Ankunft am Einsatzort"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Transparent, Nothing)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"5", "5", "Sprechwunsch", "Sprechwunsch"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Transparent, Nothing)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"6", "6", "nicht einsatzbereit", "nicht einsatzbereit"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Transparent, Nothing)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"7", "7", " -", "Patient aufgenommen"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Transparent, Nothing)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"8", "8", " -", "am Transportziel"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Transparent, Nothing)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"9", "9", " -", "Notarzt aufgenommen "}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Transparent, Nothing)
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Statusbedeutung))
        Me.StatusbedeutungLV = New System.Windows.Forms.ListView()
        Me.Status = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Feuerwehr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Rettungsdienst = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Rettungsdienst_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Feuerwehr_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Statusbedeutung_DGV = New System.Windows.Forms.DataGridView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        CType(Me.Statusbedeutung_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusbedeutungLV
        '
        Me.StatusbedeutungLV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.Status, Me.Feuerwehr, Me.Rettungsdienst})
        Me.StatusbedeutungLV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusbedeutungLV.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusbedeutungLV.GridLines = True
        Me.StatusbedeutungLV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.StatusbedeutungLV.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10})
        Me.StatusbedeutungLV.Location = New System.Drawing.Point(0, 0)
        Me.StatusbedeutungLV.MultiSelect = False
        Me.StatusbedeutungLV.Name = "StatusbedeutungLV"
        Me.StatusbedeutungLV.Size = New System.Drawing.Size(931, 343)
        Me.StatusbedeutungLV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.StatusbedeutungLV.TabIndex = 17
        Me.StatusbedeutungLV.TabStop = False
        Me.StatusbedeutungLV.UseCompatibleStateImageBehavior = False
        Me.StatusbedeutungLV.View = System.Windows.Forms.View.Details
        '
        'Status
        '
        Me.Status.DisplayIndex = 0
        Me.Status.Text = "Status"
        Me.Status.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Status.Width = 101
        '
        'Feuerwehr
        '
        Me.Feuerwehr.DisplayIndex = 1
        Me.Feuerwehr.Text = "Feuerwehr"
        Me.Feuerwehr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Feuerwehr.Width = 400
        '
        'Rettungsdienst
        '
        Me.Rettungsdienst.DisplayIndex = 2
        Me.Rettungsdienst.Text = "Rettungsdienst"
        Me.Rettungsdienst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Rettungsdienst.Width = 400
        '
        'Rettungsdienst_Col
        '
        Me.Rettungsdienst_Col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rettungsdienst_Col.DefaultCellStyle = DataGridViewCellStyle1
        Me.Rettungsdienst_Col.HeaderText = "Rettungsdienst"
        Me.Rettungsdienst_Col.Name = "Rettungsdienst_Col"
        Me.Rettungsdienst_Col.ReadOnly = True
        '
        'Feuerwehr_Col
        '
        Me.Feuerwehr_Col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Feuerwehr_Col.DefaultCellStyle = DataGridViewCellStyle2
        Me.Feuerwehr_Col.HeaderText = "Feuerwehr"
        Me.Feuerwehr_Col.Name = "Feuerwehr_Col"
        Me.Feuerwehr_Col.ReadOnly = True
        '
        'Status_Col
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Col.DefaultCellStyle = DataGridViewCellStyle3
        Me.Status_Col.HeaderText = "Status"
        Me.Status_Col.Name = "Status_Col"
        Me.Status_Col.ReadOnly = True
        '
        'Statusbedeutung_DGV
        '
        Me.Statusbedeutung_DGV.AllowUserToAddRows = False
        Me.Statusbedeutung_DGV.AllowUserToDeleteRows = False
        Me.Statusbedeutung_DGV.AllowUserToResizeColumns = False
        Me.Statusbedeutung_DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Statusbedeutung_DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Statusbedeutung_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Statusbedeutung_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Status_Col, Me.Feuerwehr_Col, Me.Rettungsdienst_Col})
        Me.Statusbedeutung_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Statusbedeutung_DGV.Location = New System.Drawing.Point(0, 168)
        Me.Statusbedeutung_DGV.MultiSelect = False
        Me.Statusbedeutung_DGV.Name = "Statusbedeutung_DGV"
        Me.Statusbedeutung_DGV.ReadOnly = True
        Me.Statusbedeutung_DGV.RowHeadersVisible = False
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Statusbedeutung_DGV.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Statusbedeutung_DGV.RowTemplate.Height = 30
        Me.Statusbedeutung_DGV.Size = New System.Drawing.Size(608, 175)
        Me.Statusbedeutung_DGV.TabIndex = 18
        Me.Statusbedeutung_DGV.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.DisplayIndex = 3
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 0
        '
        'Statusbedeutung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(931, 343)
        Me.Controls.Add(Me.Statusbedeutung_DGV)
        Me.Controls.Add(Me.StatusbedeutungLV)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Statusbedeutung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Status Bedeutung "
        CType(Me.Statusbedeutung_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StatusbedeutungLV As Windows.Forms.ListView
    Friend WithEvents Status As Windows.Forms.ColumnHeader
    Friend WithEvents Feuerwehr As Windows.Forms.ColumnHeader
    Friend WithEvents Rettungsdienst As Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As Windows.Forms.ColumnHeader
    Friend WithEvents Rettungsdienst_Col As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Feuerwehr_Col As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status_Col As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Statusbedeutung_DGV As Windows.Forms.DataGridView
End Class
