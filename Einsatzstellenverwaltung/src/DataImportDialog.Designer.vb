<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataImportDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataImportDialog))
        Me.CMBBOXSelectImportTarget = New System.Windows.Forms.ComboBox()
        Me.BTNOpenFile = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXBOXSelectedFile = New System.Windows.Forms.TextBox()
        Me.DGVCSVFileView = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TXBOXDelimiter = New System.Windows.Forms.TextBox()
        Me.DGVDataCheck = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.DGVAllocateCSVToDatabase = New System.Windows.Forms.DataGridView()
        Me.COLCSVField = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COLDatabaseField = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BTNCheckData = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BTNStartImport = New System.Windows.Forms.Button()
        Me.ProgBarImportProgress = New System.Windows.Forms.ProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.DGVCSVFileView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGVDataCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DGVAllocateCSVToDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMBBOXSelectImportTarget
        '
        Me.CMBBOXSelectImportTarget.FormattingEnabled = True
        Me.CMBBOXSelectImportTarget.Items.AddRange(New Object() {"Straßenverzeichnis", "Alarmstichworte", "Telefonbuch", "Objektverzeichnis", "Fahrzeuge", "Helfer", "Verbrauch"})
        Me.CMBBOXSelectImportTarget.Location = New System.Drawing.Point(186, 3)
        Me.CMBBOXSelectImportTarget.Name = "CMBBOXSelectImportTarget"
        Me.CMBBOXSelectImportTarget.Size = New System.Drawing.Size(271, 21)
        Me.CMBBOXSelectImportTarget.TabIndex = 0
        '
        'BTNOpenFile
        '
        Me.BTNOpenFile.Location = New System.Drawing.Point(12, 12)
        Me.BTNOpenFile.Name = "BTNOpenFile"
        Me.BTNOpenFile.Size = New System.Drawing.Size(472, 23)
        Me.BTNOpenFile.TabIndex = 1
        Me.BTNOpenFile.Text = "Datei öffnen"
        Me.BTNOpenFile.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Importziel (Stichworte, Straßen etc.):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Ausgwählte Datei: "
        '
        'TXBOXSelectedFile
        '
        Me.TXBOXSelectedFile.Enabled = False
        Me.TXBOXSelectedFile.Location = New System.Drawing.Point(114, 41)
        Me.TXBOXSelectedFile.Name = "TXBOXSelectedFile"
        Me.TXBOXSelectedFile.Size = New System.Drawing.Size(370, 20)
        Me.TXBOXSelectedFile.TabIndex = 4
        '
        'DGVCSVFileView
        '
        Me.DGVCSVFileView.AllowUserToAddRows = False
        Me.DGVCSVFileView.AllowUserToDeleteRows = False
        Me.DGVCSVFileView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCSVFileView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVCSVFileView.Location = New System.Drawing.Point(3, 16)
        Me.DGVCSVFileView.Name = "DGVCSVFileView"
        Me.DGVCSVFileView.ReadOnly = True
        Me.DGVCSVFileView.Size = New System.Drawing.Size(466, 121)
        Me.DGVCSVFileView.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGVCSVFileView)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 106)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(472, 140)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dateiinhalte"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Trennzeichen:"
        '
        'TXBOXDelimiter
        '
        Me.TXBOXDelimiter.Location = New System.Drawing.Point(114, 67)
        Me.TXBOXDelimiter.Name = "TXBOXDelimiter"
        Me.TXBOXDelimiter.Size = New System.Drawing.Size(370, 20)
        Me.TXBOXDelimiter.TabIndex = 9
        Me.TXBOXDelimiter.Text = ";"
        '
        'DGVDataCheck
        '
        Me.DGVDataCheck.AllowUserToAddRows = False
        Me.DGVDataCheck.AllowUserToDeleteRows = False
        Me.DGVDataCheck.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDataCheck.Location = New System.Drawing.Point(6, 48)
        Me.DGVDataCheck.Name = "DGVDataCheck"
        Me.DGVDataCheck.ReadOnly = True
        Me.DGVDataCheck.Size = New System.Drawing.Size(460, 162)
        Me.DGVDataCheck.TabIndex = 10
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 252)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(472, 234)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Datenzuordnung"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.DGVAllocateCSVToDatabase, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(466, 215)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'DGVAllocateCSVToDatabase
        '
        Me.DGVAllocateCSVToDatabase.AllowUserToAddRows = False
        Me.DGVAllocateCSVToDatabase.AllowUserToDeleteRows = False
        Me.DGVAllocateCSVToDatabase.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAllocateCSVToDatabase.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COLCSVField, Me.COLDatabaseField})
        Me.DGVAllocateCSVToDatabase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVAllocateCSVToDatabase.Location = New System.Drawing.Point(3, 38)
        Me.DGVAllocateCSVToDatabase.Name = "DGVAllocateCSVToDatabase"
        Me.DGVAllocateCSVToDatabase.Size = New System.Drawing.Size(460, 174)
        Me.DGVAllocateCSVToDatabase.TabIndex = 12
        '
        'COLCSVField
        '
        Me.COLCSVField.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.COLCSVField.HeaderText = "CSV-Spalte"
        Me.COLCSVField.Name = "COLCSVField"
        '
        'COLDatabaseField
        '
        Me.COLDatabaseField.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.COLDatabaseField.HeaderText = "Datenbankspalte"
        Me.COLDatabaseField.Name = "COLDatabaseField"
        Me.COLDatabaseField.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.COLDatabaseField.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.CMBBOXSelectImportTarget)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 29)
        Me.Panel1.TabIndex = 0
        '
        'BTNCheckData
        '
        Me.BTNCheckData.Location = New System.Drawing.Point(6, 19)
        Me.BTNCheckData.Name = "BTNCheckData"
        Me.BTNCheckData.Size = New System.Drawing.Size(460, 23)
        Me.BTNCheckData.TabIndex = 0
        Me.BTNCheckData.Text = "Daten aufbereiten"
        Me.BTNCheckData.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.BTNCheckData)
        Me.GroupBox3.Controls.Add(Me.DGVDataCheck)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 492)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(472, 216)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Datenkontrolle"
        '
        'BTNStartImport
        '
        Me.BTNStartImport.Enabled = False
        Me.BTNStartImport.Location = New System.Drawing.Point(12, 714)
        Me.BTNStartImport.Name = "BTNStartImport"
        Me.BTNStartImport.Size = New System.Drawing.Size(472, 26)
        Me.BTNStartImport.TabIndex = 12
        Me.BTNStartImport.Text = "Import starten"
        Me.BTNStartImport.UseVisualStyleBackColor = True
        '
        'ProgBarImportProgress
        '
        Me.ProgBarImportProgress.Location = New System.Drawing.Point(12, 746)
        Me.ProgBarImportProgress.Name = "ProgBarImportProgress"
        Me.ProgBarImportProgress.Size = New System.Drawing.Size(472, 27)
        Me.ProgBarImportProgress.TabIndex = 13
        Me.ProgBarImportProgress.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(447, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Eine Vorlage für den CSV-Import kann über das Konfigurationsmenü heruntergeladen " & _
            "werden."
        '
        'DataImportDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 785)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ProgBarImportProgress)
        Me.Controls.Add(Me.BTNStartImport)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TXBOXDelimiter)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TXBOXSelectedFile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BTNOpenFile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "DataImportDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datenimporter"
        CType(Me.DGVCSVFileView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGVDataCheck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DGVAllocateCSVToDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CMBBOXSelectImportTarget As ComboBox
    Friend WithEvents BTNOpenFile As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TXBOXSelectedFile As TextBox
    Friend WithEvents DGVCSVFileView As DataGridView
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TXBOXDelimiter As TextBox
    Friend WithEvents DGVDataCheck As DataGridView
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents DGVAllocateCSVToDatabase As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents COLCSVField As DataGridViewTextBoxColumn
    Friend WithEvents COLDatabaseField As DataGridViewComboBoxColumn
    Friend WithEvents BTNCheckData As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents BTNStartImport As Button
    Friend WithEvents ProgBarImportProgress As ProgressBar
    Friend WithEvents Label4 As Label
End Class
