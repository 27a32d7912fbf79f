<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dispo_Profil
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
        Me.Disponent_LBL = New System.Windows.Forms.Label()
        Me.Module_CLB = New System.Windows.Forms.CheckedListBox()
        Me.Speichern_BTN = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Disponent_LBL
        '
        Me.Disponent_LBL.Location = New System.Drawing.Point(12, 9)
        Me.Disponent_LBL.Name = "Disponent_LBL"
        Me.Disponent_LBL.Size = New System.Drawing.Size(260, 30)
        Me.Disponent_LBL.Text = "-"
        '
        'Module_CLB
        '
        Me.Module_CLB.CheckOnClick = True
        Me.Module_CLB.Items.AddRange(New Object() {"Fahrzeugübersicht", "Fahrzeugübersicht - Kacheln", "Atemschutzüberwachung", "Betroffenendokumentation", "Durchsagen", "Einsatzübersicht", "Patientendokumentation", "Funkprotokoll", "Objektverzeichnis", "Nachrichtenverlauf", "Lagekarte", "Einsatzkräfte Registrierung", "Verbrauch", "Hunde", "Wecker", "Taucher", "Sanitätswachdienst", "Telefon"})
        Me.Module_CLB.Location = New System.Drawing.Point(12, 42)
        Me.Module_CLB.Name = "Module_CLB"
        Me.Module_CLB.Size = New System.Drawing.Size(260, 290)
        Me.Module_CLB.TabIndex = 0
        '
        'Speichern_BTN
        '
        Me.Speichern_BTN.Location = New System.Drawing.Point(172, 340)
        Me.Speichern_BTN.Name = "Speichern_BTN"
        Me.Speichern_BTN.Size = New System.Drawing.Size(100, 23)
        Me.Speichern_BTN.TabIndex = 1
        Me.Speichern_BTN.Text = "Speichern"
        '
        'Dispo_Profil
        '
        Me.ClientSize = New System.Drawing.Size(284, 375)
        Me.Controls.Add(Me.Disponent_LBL)
        Me.Controls.Add(Me.Module_CLB)
        Me.Controls.Add(Me.Speichern_BTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dispo_Profil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modulverwaltung - Profil"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Disponent_LBL As System.Windows.Forms.Label
    Friend WithEvents Module_CLB As System.Windows.Forms.CheckedListBox
    Friend WithEvents Speichern_BTN As System.Windows.Forms.Button
End Class
