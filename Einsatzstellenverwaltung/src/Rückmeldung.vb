Imports System.Data.OleDb

Public Class Rückmeldung
    'Verbindungssachen deklarieren
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    Dim ELFZ As String
    Dim funkrufname As String
    Dim Telefon_Nachricht As String
    Dim Telefon_Anruf As Boolean

    'Fenster beim Startvevent vorbereiten  
    Sub New(Optional funkrufname As String = Nothing, Optional Anruf_an As String = Nothing, Optional Telefon As Boolean = False)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Me.funkrufname = funkrufname
        ' An omitted call sign is Nothing, which VB treats as equal to "", so the title then uses
        ' Anruf_an.
        If funkrufname <> "" Then
            Me.Text = "Rückmeldung " & Me.funkrufname
        Else
            Me.Text = "Rückmeldung " & Anruf_an
        End If
        ' Must run before Fahrzeuge_laden, which opens con.
        db_connection()

        Telefon_Anruf = Telefon
        If Telefon = False Then
            'Fahrzeuge in der ComboBox anzeigen lassen
            Fahrzeuge_laden()

        Else
            An.Visible = False
            rufanLBL.Visible = False
            rufan_CB.Visible = False
            If funkrufname <> "" Then
                Telefon_Nachricht = "Eingehender Anruf " & funkrufname
            End If
            ' Checked last, so with both names given the outgoing text wins; with neither,
            ' Telefon_Nachricht stays Nothing.
            If Anruf_an <> "" Then
                Telefon_Nachricht = "Ausgehdender Anruf " & Anruf_an
            End If
        End If

    End Sub

    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Public Sub Fahrzeuge_laden(Optional Fahrzeug As String = "")
        'Fahrzeuge in der ComboBox anzeigen lassen
        Try
            'ComboBOX leeren
            rufan_CB.Items.Clear()

            'DB öffnen
            con.Close()
            ' Closing first keeps Open from throwing on a connection left open by an earlier
            ' failure.
            con.Open()

            'wenn man örtlich (also berücksichtigt wird, wenn die Einsatzstelle innerhalb der Stadt bzw. Ortsteil (nur Feuerwehr) liegt und man als Disponent etwas auszufiltern möchte, wird hier nur der Stadtname mit einbezogen, welcher in der XML steht
            If Funkruf.örtlich = True Then
                cmd.CommandText = "select distinct Funkruf from " & Einsatz_aktuell & "_Fahrzeuge  where Stadt = ? and Status <> '2' and Status <> '6' order by Funkruf "
                ' cmd is shared, so old parameters must go; OLE DB binds ? placeholders by
                ' position, not by name.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Stadt", XML_lesen("Stadt"))
            Else
                '  ansonsten werden aller einsatzbereiten Fahrzeuge rausgefiltert
                cmd.CommandText = "select distinct Funkruf from " & Einsatz_aktuell & "_Fahrzeuge where Status <> '2' and Status <> '6'  order by Funkruf "
                cmd.Parameters.Clear()
            End If
            reader = cmd.ExecuteReader

            'Fahrzeuge ins Control laden
            While reader.Read
                rufan_CB.Items.Add(reader("Funkruf").ToString)
            End While
            reader.Close()
            con.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' A separate Try, so a failed vehicle query still loads the staff list and the fixed
        ' entries.
        Try

            'Eigenes SanEL in das ComboBox laden
            con.Close()
            con.Open()

            cmd.CommandText = "select distinct Rufname from San_UHS_EVT where Einsatz_ID = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Einsatz_ID", CStr(Einsatz_aktuell))
            reader = cmd.ExecuteReader

            'Fahrzeuge ins Control laden
            While reader.Read
                rufan_CB.Items.Add(reader("Rufname").ToString)
            End While
            reader.Close()
            con.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        'Leitstelle und Einsatzleiter einfügen
        rufan_CB.Items.Add("Leitstelle")
        rufan_CB.Items.Add("Einsatzleiter")

        'Eigenes Fahrzeug Finden
        con.Close()
        con.Open()
        ' Not wrapped in Try, so an error here reaches the caller.
        cmd.CommandText = "select * from Checklist where ID = " & Einsatz_aktuell
        cmd.Parameters.Clear()
        reader = cmd.ExecuteReader()
        ' Keeps the last matching row; with none, ELFZ keeps its earlier value.
        While reader.Read
            ELFZ = reader("ELFZ").ToString
        End While
        reader.Close()
        con.Close()

        'eigenes Fahrzeug in Label anzeigen
        rufanLBL.Text = ELFZ
        rufan_CB.Text = ELFZ

    End Sub


    'Einsatzmeldung_Eintragen_BTN
    Private Sub Einsatzmeldung_Eintragen_BTN_Click(sender As Object, e As EventArgs) Handles Einsatzmeldung_Eintragen_BTN.Click
        ' An empty message aborts here and leaves the form open.
        If Funkspruch.Text = "" Then
            Dim n_Info_Dialog = New Info_Dialog("Keine Rückmeldung eingegeben", Color.Red)

            n_Info_Dialog.Show()
            Funkspruch.Focus()
            Exit Sub
        End If

        'Uhrzeit des Betriebsmeldungseintrages auslesen
        Dim Zeit As Date = Date.Now.ToString("HH:mm:ss")
        ' Mask 00:00:99 makes seconds optional, so "14:05:" becomes "14:05:00"; an incomplete
        ' entry keeps the current time.
        If Zeit_TXT.MaskFull = True And IsDate(Zeit_TXT.Text) Then
            Zeit = Zeit_TXT.Text
        ElseIf Zeit_TXT.MaskCompleted = True And Zeit_TXT.MaskFull = False And IsDate(Zeit_TXT.Text & "00") Then
            Zeit = Zeit_TXT.Text & "00"
        End If
        'Datum des Betriebsmeldungseintrages auslesen
        Dim Datum_Timestamp1 As Date = Date.Now.ToString("dd.MM.yyyy")
        ' An incomplete date keeps today's date.
        If DatumTXT.MaskFull = True And IsDate(DatumTXT.Text) Then
            Datum_Timestamp1 = DatumTXT.Text
        End If

        'Telefonnotiz
        If Telefon_Anruf = True Then
            ' Datum has no time part and Zeit no date part, so each converts to text as only a
            ' date or only a time.
            meldungen.Meldung_Funkptrotokoll_eintragen("Telefon", "", Telefon_Nachricht & ": " & Funkspruch.Text, Datum_Timestamp1 & " " & Zeit, Funkruf.Dispo_Kürzel, "Meldung", "", True, "", "")
        Else
            'Weiterleitung der Meldung an Funkeinheit
            meldungen.Meldung_Funkptrotokoll_eintragen(funkrufname, rufan_CB.Text, Funkspruch.Text, Datum_Timestamp1 & " " & Zeit, Funkruf.Dispo_Kürzel, "Meldung", Fahrzeuge.get_FZ_ENR_from_Funkruf(funkrufname), True, "", "")
        End If


        'Funkprotokolldaten hochladen
        Funkruf.DB_Update_Senden("funkprotokoll")
        Close()

    End Sub

    Private Sub rufanLBL_Click(sender As Object, e As EventArgs) Handles rufanLBL.Click
        rufan_CB.Text = ELFZ
    End Sub

    Private Sub rufan_keydown(sender As Object, e As KeyEventArgs) Handles rufan_CB.KeyDown
        'Eigenen Funkrufname einfügen
        If e.Control = True And e.KeyCode = Keys.M Then
            ' Ctrl+M restores the own vehicle, as does clicking rufanLBL.
            rufan_CB.Text = ELFZ
        End If

        'Auswahl aufheben mit ESC
        If e.KeyCode = Keys.Escape Then
            rufan_CB.Text = Nothing
        End If

    End Sub

End Class
