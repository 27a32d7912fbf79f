''' <summary>
''' Status of the commercial licence: holder, expiry (Funkruf.Ablaufdatum from verein) and days
''' left. With a commercial licence whose term has run out it is a gate: the only way out ends the
''' program.
''' </summary>
Public Class gewerblich_Dialog
    Private Abgelaufen As Boolean

    ' Filled on every showing: the default instance is shown again from the menu and Konfiguration.
    Private Sub gewerblich_Dialog_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Abgelaufen = Seriennummer.get_key(Seriennummer.key.gewerblich) And Not Funkruf.gültige_Mitgliedschaft
        Lizenz_LBL.Text = "Lizenznehmer: " & Seriennummer.get_key(Seriennummer.key.orga_typname) & vbNewLine &
                          "Lizenz gültig bis: " & Funkruf.Ablaufdatum & vbNewLine & vbNewLine
        If Abgelaufen Then
            Lizenz_LBL.Text &= "Die gewerbliche Lizenz ist abgelaufen." & vbNewLine &
                               "Bitte wenden Sie sich an den Hersteller, um die Lizenz zu verlängern." & vbNewLine &
                               "Das Programm wird beendet."
            OK_BTN.Text = "Programm beenden"
        Else
            Lizenz_LBL.Text &= "Die Lizenz läuft in " & Funkruf.Resttage & " Tagen ab."
            OK_BTN.Text = "OK"
        End If
    End Sub

    Private Sub gewerblich_Dialog_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Abgelaufen Then Application.Exit()
    End Sub
End Class
