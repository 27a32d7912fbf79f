<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Changelog
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Changelog))
        Me.Changelog_txt = New System.Windows.Forms.RichTextBox()
        Me.Legende_LBL = New System.Windows.Forms.Label()
        Me.neu_LBL = New System.Windows.Forms.Label()
        Me.Fehlerbehoben_LBL = New System.Windows.Forms.Label()
        Me.entfernt_LBL = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Changelog_txt
        '
        Me.Changelog_txt.BackColor = System.Drawing.SystemColors.Window
        Me.Changelog_txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Changelog_txt.Location = New System.Drawing.Point(0, 0)
        Me.Changelog_txt.Name = "Changelog_txt"
        Me.Changelog_txt.ReadOnly = True
        Me.Changelog_txt.Size = New System.Drawing.Size(672, 463)
        Me.Changelog_txt.TabIndex = 0
        Me.Changelog_txt.TabStop = False
        Me.Changelog_txt.Text = resources.GetString("Changelog_txt.Text")
        '
        'Legende_LBL
        '
        Me.Legende_LBL.AutoSize = True
        Me.Legende_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Legende_LBL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Legende_LBL.Location = New System.Drawing.Point(12, 466)
        Me.Legende_LBL.Name = "Legende_LBL"
        Me.Legende_LBL.Size = New System.Drawing.Size(72, 16)
        Me.Legende_LBL.TabIndex = 4
        Me.Legende_LBL.Text = "Legende:"
        '
        'neu_LBL
        '
        Me.neu_LBL.AutoSize = True
        Me.neu_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.neu_LBL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.neu_LBL.Location = New System.Drawing.Point(91, 466)
        Me.neu_LBL.Name = "neu_LBL"
        Me.neu_LBL.Size = New System.Drawing.Size(129, 16)
        Me.neu_LBL.TabIndex = 5
        Me.neu_LBL.Text = "+ = neu / optimiert"
        '
        'Fehlerbehoben_LBL
        '
        Me.Fehlerbehoben_LBL.AutoSize = True
        Me.Fehlerbehoben_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Fehlerbehoben_LBL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Fehlerbehoben_LBL.Location = New System.Drawing.Point(236, 466)
        Me.Fehlerbehoben_LBL.Name = "Fehlerbehoben_LBL"
        Me.Fehlerbehoben_LBL.Size = New System.Drawing.Size(150, 16)
        Me.Fehlerbehoben_LBL.TabIndex = 6
        Me.Fehlerbehoben_LBL.Text = " ~ = Fehler behoben "
        '
        'entfernt_LBL
        '
        Me.entfernt_LBL.AutoSize = True
        Me.entfernt_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.entfernt_LBL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.entfernt_LBL.Location = New System.Drawing.Point(406, 466)
        Me.entfernt_LBL.Name = "entfernt_LBL"
        Me.entfernt_LBL.Size = New System.Drawing.Size(83, 16)
        Me.entfernt_LBL.TabIndex = 7
        Me.entfernt_LBL.Text = " - = entfernt"
        '
        'Changelog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 484)
        Me.Controls.Add(Me.entfernt_LBL)
        Me.Controls.Add(Me.Fehlerbehoben_LBL)
        Me.Controls.Add(Me.neu_LBL)
        Me.Controls.Add(Me.Legende_LBL)
        Me.Controls.Add(Me.Changelog_txt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Changelog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Changelog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Changelog_txt As System.Windows.Forms.RichTextBox
    Friend WithEvents Legende_LBL As System.Windows.Forms.Label
    Friend WithEvents neu_LBL As System.Windows.Forms.Label
    Friend WithEvents Fehlerbehoben_LBL As System.Windows.Forms.Label
    Friend WithEvents entfernt_LBL As System.Windows.Forms.Label
End Class
