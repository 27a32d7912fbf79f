<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Anmelden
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
        Me.Kennwort_LBL = New System.Windows.Forms.Label()
        Me.Kennwort_TXT = New System.Windows.Forms.TextBox()
        Me.Fehler_LBL = New System.Windows.Forms.Label()
        Me.OK_BTN = New System.Windows.Forms.Button()
        Me.Abbrechen_BTN = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Kennwort_LBL
        '
        Me.Kennwort_LBL.AutoSize = True
        Me.Kennwort_LBL.Location = New System.Drawing.Point(12, 15)
        Me.Kennwort_LBL.Name = "Kennwort_LBL"
        Me.Kennwort_LBL.Text = "Kennwort:"
        '
        'Kennwort_TXT
        '
        Me.Kennwort_TXT.Location = New System.Drawing.Point(12, 35)
        Me.Kennwort_TXT.Name = "Kennwort_TXT"
        Me.Kennwort_TXT.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Kennwort_TXT.Size = New System.Drawing.Size(260, 20)
        Me.Kennwort_TXT.TabIndex = 0
        '
        'Fehler_LBL
        '
        Me.Fehler_LBL.AutoSize = True
        Me.Fehler_LBL.ForeColor = System.Drawing.Color.Red
        Me.Fehler_LBL.Location = New System.Drawing.Point(12, 62)
        Me.Fehler_LBL.Name = "Fehler_LBL"
        Me.Fehler_LBL.Text = "Kennwort falsch!"
        Me.Fehler_LBL.Visible = False
        '
        'OK_BTN
        '
        Me.OK_BTN.Location = New System.Drawing.Point(116, 85)
        Me.OK_BTN.Name = "OK_BTN"
        Me.OK_BTN.Size = New System.Drawing.Size(75, 23)
        Me.OK_BTN.TabIndex = 1
        Me.OK_BTN.Text = "Anmelden"
        '
        'Abbrechen_BTN
        '
        Me.Abbrechen_BTN.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Abbrechen_BTN.Location = New System.Drawing.Point(197, 85)
        Me.Abbrechen_BTN.Name = "Abbrechen_BTN"
        Me.Abbrechen_BTN.Size = New System.Drawing.Size(75, 23)
        Me.Abbrechen_BTN.TabIndex = 2
        Me.Abbrechen_BTN.Text = "Abbrechen"
        '
        'Anmelden
        '
        Me.AcceptButton = Me.OK_BTN
        Me.CancelButton = Me.Abbrechen_BTN
        Me.ClientSize = New System.Drawing.Size(284, 120)
        Me.Controls.Add(Me.Kennwort_LBL)
        Me.Controls.Add(Me.Kennwort_TXT)
        Me.Controls.Add(Me.Fehler_LBL)
        Me.Controls.Add(Me.OK_BTN)
        Me.Controls.Add(Me.Abbrechen_BTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Anmelden"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anmelden"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Kennwort_LBL As System.Windows.Forms.Label
    Friend WithEvents Kennwort_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Fehler_LBL As System.Windows.Forms.Label
    Friend WithEvents OK_BTN As System.Windows.Forms.Button
    Friend WithEvents Abbrechen_BTN As System.Windows.Forms.Button
End Class
