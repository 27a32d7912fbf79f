<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMS_Auswertung_Frage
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Frage_LBL = New System.Windows.Forms.Label()
        Me.Ja_BTN = New System.Windows.Forms.Button()
        Me.Nein_BTN = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Frage_LBL
        '
        Me.Frage_LBL.Location = New System.Drawing.Point(12, 9)
        Me.Frage_LBL.Name = "Frage_LBL"
        Me.Frage_LBL.Size = New System.Drawing.Size(320, 60)
        Me.Frage_LBL.Text = "-"
        '
        'Ja_BTN
        '
        Me.Ja_BTN.Location = New System.Drawing.Point(176, 78)
        Me.Ja_BTN.Name = "Ja_BTN"
        Me.Ja_BTN.Size = New System.Drawing.Size(75, 23)
        Me.Ja_BTN.TabIndex = 0
        Me.Ja_BTN.Text = "Ja"
        '
        'Nein_BTN
        '
        Me.Nein_BTN.Location = New System.Drawing.Point(257, 78)
        Me.Nein_BTN.Name = "Nein_BTN"
        Me.Nein_BTN.Size = New System.Drawing.Size(75, 23)
        Me.Nein_BTN.TabIndex = 1
        Me.Nein_BTN.Text = "Nein"
        '
        'FMS_Auswertung_Frage
        '
        Me.ClientSize = New System.Drawing.Size(344, 113)
        Me.Controls.Add(Me.Frage_LBL)
        Me.Controls.Add(Me.Ja_BTN)
        Me.Controls.Add(Me.Nein_BTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FMS_Auswertung_Frage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FMS-Status auswerten?"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Frage_LBL As System.Windows.Forms.Label
    Friend WithEvents Ja_BTN As System.Windows.Forms.Button
    Friend WithEvents Nein_BTN As System.Windows.Forms.Button
End Class
