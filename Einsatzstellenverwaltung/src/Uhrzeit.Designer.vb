<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Uhrzeit
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Uhrzeit))
        Me.übernhemenBTN = New System.Windows.Forms.Button()
        Me.abbruchBTN = New System.Windows.Forms.Button()
        Me.ZeitTXT = New System.Windows.Forms.MaskedTextBox()
        Me.UhrzeitLBL = New System.Windows.Forms.Label()
        Me.DatumLBL = New System.Windows.Forms.Label()
        Me.DatumTXT = New System.Windows.Forms.MaskedTextBox()
        Me.SuspendLayout()
        '
        'übernhemenBTN
        '
        Me.übernhemenBTN.Location = New System.Drawing.Point(8, 37)
        Me.übernhemenBTN.Name = "übernhemenBTN"
        Me.übernhemenBTN.Size = New System.Drawing.Size(84, 23)
        Me.übernhemenBTN.TabIndex = 6
        Me.übernhemenBTN.Text = "Übernehmen"
        Me.übernhemenBTN.UseVisualStyleBackColor = True
        '
        'abbruchBTN
        '
        Me.abbruchBTN.Location = New System.Drawing.Point(164, 37)
        Me.abbruchBTN.Name = "abbruchBTN"
        Me.abbruchBTN.Size = New System.Drawing.Size(75, 23)
        Me.abbruchBTN.TabIndex = 2
        Me.abbruchBTN.Text = "Abbrechen"
        Me.abbruchBTN.UseVisualStyleBackColor = True
        '
        'ZeitTXT
        '
        Me.ZeitTXT.Location = New System.Drawing.Point(184, 10)
        Me.ZeitTXT.Mask = "00:00:99"
        Me.ZeitTXT.Name = "ZeitTXT"
        Me.ZeitTXT.Size = New System.Drawing.Size(55, 20)
        Me.ZeitTXT.TabIndex = 3
        '
        'UhrzeitLBL
        '
        Me.UhrzeitLBL.AutoSize = True
        Me.UhrzeitLBL.Location = New System.Drawing.Point(138, 13)
        Me.UhrzeitLBL.Name = "UhrzeitLBL"
        Me.UhrzeitLBL.Size = New System.Drawing.Size(40, 13)
        Me.UhrzeitLBL.TabIndex = 5
        Me.UhrzeitLBL.Text = "Uhrzeit"
        '
        'DatumLBL
        '
        Me.DatumLBL.AutoSize = True
        Me.DatumLBL.Location = New System.Drawing.Point(10, 14)
        Me.DatumLBL.Name = "DatumLBL"
        Me.DatumLBL.Size = New System.Drawing.Size(38, 13)
        Me.DatumLBL.TabIndex = 8
        Me.DatumLBL.Text = "Datum"
        '
        'DatumTXT
        '
        Me.DatumTXT.Location = New System.Drawing.Point(54, 11)
        Me.DatumTXT.Mask = "00/00/0000"
        Me.DatumTXT.Name = "DatumTXT"
        Me.DatumTXT.Size = New System.Drawing.Size(66, 20)
        Me.DatumTXT.TabIndex = 4
        Me.DatumTXT.ValidatingType = GetType(Date)
        '
        'Uhrzeit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(244, 60)
        Me.ControlBox = False
        Me.Controls.Add(Me.DatumLBL)
        Me.Controls.Add(Me.DatumTXT)
        Me.Controls.Add(Me.UhrzeitLBL)
        Me.Controls.Add(Me.ZeitTXT)
        Me.Controls.Add(Me.abbruchBTN)
        Me.Controls.Add(Me.übernhemenBTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Uhrzeit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datum / Uhrzeit ändern"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents übernhemenBTN As Button
    Friend WithEvents abbruchBTN As Button
    Friend WithEvents ZeitTXT As MaskedTextBox
    Friend WithEvents UhrzeitLBL As Label
    Friend WithEvents DatumLBL As Label
    Friend WithEvents DatumTXT As MaskedTextBox
End Class
