<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ESVImportResultDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ESVImportResultDialog))
        Me.LBLSuccessContent = New System.Windows.Forms.Label()
        Me.DGVSucceded = New System.Windows.Forms.DataGridView()
        Me.DGVExisting = New System.Windows.Forms.DataGridView()
        Me.LBLExisted = New System.Windows.Forms.Label()
        Me.LBLFailed = New System.Windows.Forms.Label()
        Me.DGVFailed = New System.Windows.Forms.DataGridView()
        Me.BTNOk = New System.Windows.Forms.Button()
        Me.LBLSuccess = New System.Windows.Forms.Label()
        Me.BTNOkImportMore = New System.Windows.Forms.Button()
        CType(Me.DGVSucceded, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVExisting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVFailed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LBLSuccessContent
        '
        Me.LBLSuccessContent.AutoEllipsis = True
        Me.LBLSuccessContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLSuccessContent.Location = New System.Drawing.Point(8, 9)
        Me.LBLSuccessContent.Name = "LBLSuccessContent"
        Me.LBLSuccessContent.Size = New System.Drawing.Size(438, 74)
        Me.LBLSuccessContent.TabIndex = 1
        Me.LBLSuccessContent.Text = "Inhalt"
        '
        'DGVSucceded
        '
        Me.DGVSucceded.AllowUserToAddRows = False
        Me.DGVSucceded.AllowUserToDeleteRows = False
        Me.DGVSucceded.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSucceded.Location = New System.Drawing.Point(12, 99)
        Me.DGVSucceded.Name = "DGVSucceded"
        Me.DGVSucceded.ReadOnly = True
        Me.DGVSucceded.Size = New System.Drawing.Size(434, 150)
        Me.DGVSucceded.TabIndex = 2
        '
        'DGVExisting
        '
        Me.DGVExisting.AllowUserToAddRows = False
        Me.DGVExisting.AllowUserToDeleteRows = False
        Me.DGVExisting.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVExisting.Location = New System.Drawing.Point(12, 268)
        Me.DGVExisting.Name = "DGVExisting"
        Me.DGVExisting.ReadOnly = True
        Me.DGVExisting.Size = New System.Drawing.Size(434, 150)
        Me.DGVExisting.TabIndex = 3
        '
        'LBLExisted
        '
        Me.LBLExisted.AutoSize = True
        Me.LBLExisted.Location = New System.Drawing.Point(9, 252)
        Me.LBLExisted.Name = "LBLExisted"
        Me.LBLExisted.Size = New System.Drawing.Size(96, 13)
        Me.LBLExisted.TabIndex = 4
        Me.LBLExisted.Text = "Bereits vorhanden:"
        '
        'LBLFailed
        '
        Me.LBLFailed.AutoSize = True
        Me.LBLFailed.Location = New System.Drawing.Point(9, 421)
        Me.LBLFailed.Name = "LBLFailed"
        Me.LBLFailed.Size = New System.Drawing.Size(95, 13)
        Me.LBLFailed.TabIndex = 6
        Me.LBLFailed.Text = "Fehler beim import:"
        '
        'DGVFailed
        '
        Me.DGVFailed.AllowUserToAddRows = False
        Me.DGVFailed.AllowUserToDeleteRows = False
        Me.DGVFailed.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVFailed.Location = New System.Drawing.Point(12, 437)
        Me.DGVFailed.Name = "DGVFailed"
        Me.DGVFailed.ReadOnly = True
        Me.DGVFailed.Size = New System.Drawing.Size(434, 150)
        Me.DGVFailed.TabIndex = 5
        '
        'BTNOk
        '
        Me.BTNOk.Location = New System.Drawing.Point(94, 606)
        Me.BTNOk.Name = "BTNOk"
        Me.BTNOk.Size = New System.Drawing.Size(173, 27)
        Me.BTNOk.TabIndex = 7
        Me.BTNOk.Text = "OK"
        Me.BTNOk.UseVisualStyleBackColor = True
        '
        'LBLSuccess
        '
        Me.LBLSuccess.AutoSize = True
        Me.LBLSuccess.Location = New System.Drawing.Point(9, 83)
        Me.LBLSuccess.Name = "LBLSuccess"
        Me.LBLSuccess.Size = New System.Drawing.Size(105, 13)
        Me.LBLSuccess.TabIndex = 8
        Me.LBLSuccess.Text = "Erfolgreich importiert:"
        '
        'BTNOkImportMore
        '
        Me.BTNOkImportMore.Location = New System.Drawing.Point(273, 606)
        Me.BTNOkImportMore.Name = "BTNOkImportMore"
        Me.BTNOkImportMore.Size = New System.Drawing.Size(173, 27)
        Me.BTNOkImportMore.TabIndex = 9
        Me.BTNOkImportMore.Text = "OK, weitere Daten importieren"
        Me.BTNOkImportMore.UseVisualStyleBackColor = True
        '
        'ESVImportResultDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 645)
        Me.Controls.Add(Me.BTNOkImportMore)
        Me.Controls.Add(Me.LBLSuccessContent)
        Me.Controls.Add(Me.LBLSuccess)
        Me.Controls.Add(Me.BTNOk)
        Me.Controls.Add(Me.LBLFailed)
        Me.Controls.Add(Me.DGVFailed)
        Me.Controls.Add(Me.LBLExisted)
        Me.Controls.Add(Me.DGVExisting)
        Me.Controls.Add(Me.DGVSucceded)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ESVImportResultDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CSV Importergebnisse"
        CType(Me.DGVSucceded, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVExisting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVFailed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LBLSuccessContent As Label
    Friend WithEvents DGVSucceded As DataGridView
    Friend WithEvents DGVExisting As DataGridView
    Friend WithEvents LBLExisted As Label
    Friend WithEvents LBLFailed As Label
    Friend WithEvents DGVFailed As DataGridView
    Friend WithEvents BTNOk As Button
    Friend WithEvents LBLSuccess As Label
    Friend WithEvents BTNOkImportMore As Button
End Class
