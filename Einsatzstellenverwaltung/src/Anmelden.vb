''' <summary>
''' Role login. Result() is "False" or the role the password belongs to: KonfigurationPW →
''' "Konfigurator", EinsatzleitungPW → "Einsatzleitung" (unset: the standard passwords
''' "Konfigurator"/"Einsatzleitung", as Seriennummer.remove resets them). Failed attempts go to
''' the admin log as "Fehlversuche".
''' </summary>
Public Class Anmelden
    Private ReadOnly Rolle As String
    Private Ergebnis As String = "False"
    Private Fehlversuche As Integer = 0

    ''' <param name="Rolle">Nothing: any role, the password decides; "Konfigurator": only that role.</param>
    ''' <param name="x">0 at every call.</param>
    Public Sub New(Rolle As String, x As Integer)
        InitializeComponent()
        Me.Rolle = Rolle
        If Rolle <> Nothing Then Me.Text = "Anmelden als " & Rolle
    End Sub

    Public Function Result() As String
        Return Ergebnis
    End Function

    Private Sub OK_BTN_Click(sender As Object, e As EventArgs) Handles OK_BTN.Click
        If (Rolle = Nothing Or Rolle = "Konfigurator") And Kennwort_TXT.Text = XML_lesen_Standard("KonfigurationPW", "Konfigurator") Then
            Ergebnis = "Konfigurator"
        ElseIf (Rolle = Nothing Or Rolle = "Einsatzleitung") And Kennwort_TXT.Text = XML_lesen_Standard("EinsatzleitungPW", "Einsatzleitung") Then
            Ergebnis = "Einsatzleitung"
        Else
            Fehlversuche += 1
            Fehler_LBL.Visible = True
            Kennwort_TXT.Clear()
            Kennwort_TXT.Focus()
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Anmelden_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Fehlversuche > 0 Then
            Try
                Log.Adminlog(Me.Name, "Anmeldung" & If(Rolle <> Nothing, " als " & Rolle, "") & ": " & Fehlversuche & " Fehlversuche")
            Catch ex As Exception
                ' Before a database is chosen (start argument -admin) there is no admin log yet.
            End Try
        End If
    End Sub
End Class
