Imports System.Data.OleDb
Partial Public Class Lagemeldung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click fires after Checked has toggled, so the prompt appears only when the box becomes
    ''' checked, and unchecking leaves the text as it is. A cancelled or empty InputBox returns "",
    ''' so nothing is added.
    ''' </summary>
    Private Sub DBNot_CB_Click(sender As Object, e As EventArgs) Handles DBNot_CB.Click
        If DBNot_CB.Checked = True Then
            Dim Anlass As String = ""
            Anlass = InputBox("Bitte Info zur DB-Notfallmanager Nachforderung angeben", "Info DB-Notfallmanager eingeben", Anlass)
            If Anlass <> "" Then
                ' The first request goes in with no leading blank lines, and each later one is set
                ' off by an empty line.
                If Nachforderung_TXT.Text = "" Then
                    Nachforderung_TXT.Text += "Weitere Einsatzkräfte DB-Notfallmanager erforderlich:" + vbNewLine + Anlass
                Else
                    Nachforderung_TXT.Text += vbNewLine + vbNewLine + "Weitere Einsatzkräfte DB-Notfallmanager erforderlich:" + vbNewLine + Anlass
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as DBNot_CB_Click; only the wording of the prompt and of the heading differs.
    ''' </summary>
    Private Sub Notfallseelsorge_CB_Click(sender As Object, e As EventArgs) Handles Notfallseelsorge_CB.Click
        If Notfallseelsorge_CB.Checked = True Then
            Dim Anlass As String = ""
            Anlass = InputBox("Bitte Info zur Notfallseelsorge Nachforderung angeben", "Info Notfallseelsorge eingeben", Anlass)
            If Anlass <> "" Then
                If Nachforderung_TXT.Text = "" Then
                    Nachforderung_TXT.Text += "Weitere Einsatzkräfte Notfallseelsorge erforderlich:" + vbNewLine + Anlass
                Else
                    Nachforderung_TXT.Text += vbNewLine + vbNewLine + "Weitere Einsatzkräfte Notfallseelsorge erforderlich:" + vbNewLine + Anlass
                End If
            End If
        End If
    End Sub

    Private Sub KMRD_CB_Click(sender As Object, e As EventArgs) Handles KMRD_CB.Click
        If KMRD_CB.Checked = True Then
            Dim Anlass As String = ""
            Anlass = InputBox("Bitte Info zur Kampfmittelräumdienst Nachforderung angeben", "Info Kampfmittelräumdienst eingeben", Anlass)
            If Anlass <> "" Then
                If Nachforderung_TXT.Text = "" Then
                    Nachforderung_TXT.Text += "Weitere Einsatzkräfte Kampfmittelräumdienst erforderlich:" + vbNewLine + Anlass
                Else
                    Nachforderung_TXT.Text += vbNewLine + vbNewLine + "Weitere Einsatzkräfte Kampfmittelräumdienst erforderlich:" + vbNewLine + Anlass
                End If
            End If
        End If
    End Sub

    Private Sub gefahrstoffblatt_BTN_Click(sender As Object, e As EventArgs) Handles gefahrstoffblatt_BTN.Click
        Dim s() As String
        Dim ENR As Integer

        ' The Einsatz number is the part before the first colon. Text with no colon is taken
        ' whole, and empty or non-numeric text ends the method without opening a window.
        s = Einsatz_CB.Text.Split(":")
        Try
            ENR = CType(s(0), Integer)
        Catch ex As InvalidCastException
            Exit Sub
        End Try

        Dim gs As New Gefährliche_Stoffe_Güter(ENR)
        gs.Show()
    End Sub

    Public Delegate Sub event_meldungEventHandler(ByVal ID As String)

    ''' <summary>
    ''' Funkruf.Verweis_Abfrage reaches this through the handler added in Load. Names that contain
    ''' "Lagemeldung" go to event_meldung, which calls meldung_laden while that handler is attached.
    ''' </summary>
    Private Sub ext_laden(ByVal Verweis_Name As String, ByVal ID As String) 'wenn Formulare von anderen Funktionen geschlossen werden, wird geprüft auf welches Formular sich der Event bezieht, und dann wird die function aufgerufen diese dann die jeweilige Klasse wieder füllen
        If Verweis_Name.Contains("Lagemeldung") = True Then
            RaiseEvent event_meldung(ID)
            Meldung_ID = ID
        End If
    End Sub

    ''' <summary>
    ''' Looks up the report's ENR, selects the matching Einsatz entry, then loads the report. An
    ''' empty ID does nothing.
    ''' </summary>
    Public Sub meldung_laden(ByVal ID As String)
        If ID <> "" Then

            Dim ENR As String = ""

            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            ' Only the ID is a positional parameter; the operation prefix is joined into the table
            ' name.
            cmd.CommandText = "select ENR from " + Einsatz_aktuell + "_Lagemeldung where ID = ?;"
            cmd.Parameters.AddWithValue("@ID", ID)
            reader = cmd.ExecuteReader
            ' If several rows match, the last ENR wins. If none match, ENR stays "".
            While reader.Read
                ENR = reader.Item("ENR").ToString
            End While
            reader.Close()
            cmd.Parameters.Clear()
            con.Close()
            For i = 0 To Einsatz_CB.Items.Count - 1
                Dim s() As String
                s = Einsatz_CB.Items(i).ToString.Split(":")

                ' The comparison is by text, so "07" does not match an ENR of "7". If several
                ' entries match, the last one stays selected.
                If ENR = s(0) Then
                    Einsatz_CB.SelectedIndex() = i
                End If
            Next
            Lagemeldung_laden(ID)

            Meldung_ID = ""
            ' Detaching after the first load means later event_meldung raises no longer reload
            ' this form.
            RemoveHandler event_meldung, AddressOf meldung_laden

        End If
    End Sub

End Class
