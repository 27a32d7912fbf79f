''' <summary>
''' Asked when a vehicle whose FMS evaluation is "Fragen" sends a status outside an incident. The
''' answer is stored as the vehicle's evaluation ("ja"/"nein"), which the caller's statusändern then
''' follows; closing the window leaves "Fragen", so this status is not evaluated and the next one
''' asks again.
''' </summary>
Public Class FMS_Auswertung_Frage
    Private ReadOnly Funkrufname As String

    Public Sub New(Funkrufname As String, Status As String)
        InitializeComponent()
        Me.Funkrufname = Funkrufname
        Frage_LBL.Text = Funkrufname & " sendet über FMS Status " & Status & "." & vbNewLine &
                         "Sollen die FMS-Status dieses Fahrzeugs ausgewertet werden?"
    End Sub

    Private Sub Ja_BTN_Click(sender As Object, e As EventArgs) Handles Ja_BTN.Click
        Fahrzeuge.FMS_Auswertung_ändern(Funkrufname, "ja")
        Close()
    End Sub

    Private Sub Nein_BTN_Click(sender As Object, e As EventArgs) Handles Nein_BTN.Click
        Fahrzeuge.FMS_Auswertung_ändern(Funkrufname, "nein")
        Close()
    End Sub
End Class
