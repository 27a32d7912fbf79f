<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gesperrteSRN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gesperrteSRN))
        Me.Anredelbl = New System.Windows.Forms.Label()
        Me.beendenBTN = New System.Windows.Forms.Button()
        Me.LizenzLBL = New System.Windows.Forms.Label()
        Me.BegründugLBL = New System.Windows.Forms.Label()
        Me.BegründungRB = New System.Windows.Forms.RichTextBox()
        Me.UpdateBTN = New System.Windows.Forms.Button()
        Me.Seriennummer_entfernen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Anredelbl
        '
        Me.Anredelbl.AutoSize = True
        Me.Anredelbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anredelbl.Location = New System.Drawing.Point(130, 30)
        Me.Anredelbl.Name = "Anredelbl"
        Me.Anredelbl.Size = New System.Drawing.Size(188, 18)
        Me.Anredelbl.TabIndex = 11
        Me.Anredelbl.Text = "Sehr geehrter Anwender"
        '
        'beendenBTN
        '
        Me.beendenBTN.Location = New System.Drawing.Point(146, 371)
        Me.beendenBTN.Name = "beendenBTN"
        Me.beendenBTN.Size = New System.Drawing.Size(172, 23)
        Me.beendenBTN.TabIndex = 12
        Me.beendenBTN.TabStop = False
        Me.beendenBTN.Text = "Programm beenden"
        Me.beendenBTN.UseVisualStyleBackColor = True
        '
        'LizenzLBL
        '
        Me.LizenzLBL.AutoSize = True
        Me.LizenzLBL.Location = New System.Drawing.Point(143, 77)
        Me.LizenzLBL.Name = "LizenzLBL"
        Me.LizenzLBL.Size = New System.Drawing.Size(134, 13)
        Me.LizenzLBL.TabIndex = 13
        Me.LizenzLBL.Text = "Ihre Lizenz wurde gesperrt."
        '
        'BegründugLBL
        '
        Me.BegründugLBL.AutoSize = True
        Me.BegründugLBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BegründugLBL.Location = New System.Drawing.Point(17, 123)
        Me.BegründugLBL.Name = "BegründugLBL"
        Me.BegründugLBL.Size = New System.Drawing.Size(75, 15)
        Me.BegründugLBL.TabIndex = 14
        Me.BegründugLBL.Text = "Begründung"
        '
        'BegründungRB
        '
        Me.BegründungRB.Location = New System.Drawing.Point(20, 141)
        Me.BegründungRB.Name = "BegründungRB"
        Me.BegründungRB.ReadOnly = True
        Me.BegründungRB.Size = New System.Drawing.Size(392, 152)
        Me.BegründungRB.TabIndex = 15
        Me.BegründungRB.Text = ""
        '
        'UpdateBTN
        '
        Me.UpdateBTN.Location = New System.Drawing.Point(12, 329)
        Me.UpdateBTN.Name = "UpdateBTN"
        Me.UpdateBTN.Size = New System.Drawing.Size(128, 23)
        Me.UpdateBTN.TabIndex = 16
        Me.UpdateBTN.TabStop = False
        Me.UpdateBTN.Text = "nach Updates suchen"
        Me.UpdateBTN.UseVisualStyleBackColor = True
        '
        'Seriennummer_entfernen
        '
        Me.Seriennummer_entfernen.BackColor = System.Drawing.SystemColors.Control
        Me.Seriennummer_entfernen.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Seriennummer_entfernen.ForeColor = System.Drawing.Color.Red
        Me.Seriennummer_entfernen.Location = New System.Drawing.Point(292, 329)
        Me.Seriennummer_entfernen.Name = "Seriennummer_entfernen"
        Me.Seriennummer_entfernen.Size = New System.Drawing.Size(139, 23)
        Me.Seriennummer_entfernen.TabIndex = 18
        Me.Seriennummer_entfernen.TabStop = False
        Me.Seriennummer_entfernen.Text = "Seriennummer entfernen"
        Me.Seriennummer_entfernen.UseVisualStyleBackColor = True
        '
        'gesperrteSRN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(452, 406)
        Me.ControlBox = False
        Me.Controls.Add(Me.Seriennummer_entfernen)
        Me.Controls.Add(Me.UpdateBTN)
        Me.Controls.Add(Me.BegründungRB)
        Me.Controls.Add(Me.BegründugLBL)
        Me.Controls.Add(Me.LizenzLBL)
        Me.Controls.Add(Me.beendenBTN)
        Me.Controls.Add(Me.Anredelbl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "gesperrteSRN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gesperrte Lizenz"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Anredelbl As System.Windows.Forms.Label
    Friend WithEvents beendenBTN As System.Windows.Forms.Button
    Friend WithEvents LizenzLBL As System.Windows.Forms.Label
    Friend WithEvents BegründugLBL As System.Windows.Forms.Label
    Friend WithEvents BegründungRB As System.Windows.Forms.RichTextBox
    Friend WithEvents UpdateBTN As Button
    Friend WithEvents Seriennummer_entfernen As Button
End Class
