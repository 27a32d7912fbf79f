' Builds a text request for further forces of one organisation and hands it to Funkruf. The
' constructor reads that organisation's vehicle records and fills four combo boxes with the
' distinct types, cities, local units and standby groups found there. Each add button checks its
' input, appends a line to kräfte_TXT and clears the input. The last button passes the text on and
' closes the form. The connection string comes from Funkruf.con_text and is refreshed while the
' form is open through the update_DB_Pfad event.
Imports System.Data.OleDb

Public Class weitere_benötigte_Kräfte
    ''' <summary>
    ''' Shared by the constructor's query; db_connection binds cmd to this connection.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader

    Private Sub weitere_benötigte_Kräfte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'zur Datenbank verbinden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection

        db_connection()

    End Sub
    Private Sub weitere_benötigte_Kräfte_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The event source holds a delegate to this form, so the handler is removed when the form
        ' closes.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    ''' <summary>
    ''' Only sets the connection string and binds the command; the connection is opened by the
    ''' caller.
    ''' </summary>
    Private Sub db_connection()
        'zur Datenbank verbinden
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Sub New(Optional ByVal Organisation As String = "")

        ' Must run before the query below, because Load has not fired yet while the constructor is
        ' running.
        db_connection()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Stadt_cb leeren zur wiederholten Befüllung
        Stadt_CB.Items.Clear()
        Ortswehr_txt.Items.Clear()
        Typ_TXT.Items.Clear()
        Bereitschaft_CB.Items.Clear()

        Organisation.ToString()
        Text = Text & " " & Organisation.ToString()
        kräfte_TXT.Text = "Weitere Einsatzkräfte " & Organisation.ToString() & " erforderlich:"

        ' Calling Open on a connection that is already open throws, while calling Close on a
        ' closed connection does nothing.
        con.Close()

        Try
            'Datenbank öffnen
            con.Open()
            ' OleDb binds the ? placeholders by position, so the AddWithValue calls must follow
            ' the order of the question marks.
            cmd.Parameters.Clear()
            ' In local mode, rows are filtered by the city read from the XML settings; otherwise
            ' the table named after the current incident is used.
            If Funkruf.örtlich = True Then
                cmd.CommandText = "select * from Funkruf where Stadt = ? and BOS = ? order by Funkruf"
                cmd.Parameters.AddWithValue("@Stadt", XML_Verarbeitung.XML_lesen("Stadt", False))
                cmd.Parameters.AddWithValue("@BOS", Organisation)
            Else
                cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Fahrzeuge where BOS = ? order by Funkruf"
                cmd.Parameters.AddWithValue("@BOS", Organisation)
            End If

            reader = cmd.ExecuteReader()
            ' The Contains checks keep each value once; for example, Typ values LF, LF and RW give
            ' two entries. Empty standby values are skipped.
            Do While reader.Read()

                If Typ_TXT.Items.Contains(reader("Typ").ToString()) = False Then
                    Typ_TXT.Items.Add(reader("Typ").ToString())
                End If

                If Stadt_CB.Items.Contains(reader("Stadt").ToString()) = False Then
                    Stadt_CB.Items.Add(reader("Stadt").ToString())
                End If

                If Ortswehr_txt.Items.Contains(reader("ortswehr").ToString()) = False Then
                    Ortswehr_txt.Items.Add(reader("ortswehr").ToString())
                End If
                If reader("Bereitschaft").ToString() <> "" And Bereitschaft_CB.Items.Contains(reader("Bereitschaft").ToString()) = False Then
                    Bereitschaft_CB.Items.Add(reader("Bereitschaft").ToString())
                End If
            Loop

        Finally
            con.Close()

            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub

    Private Sub Typ_Eintragen_BTN_Click(sender As Object, e As EventArgs) Handles Typ_Eintragen_BTN.Click
        If Anzahl_Typ_Txt.Text = "" Or Typ_TXT.Text = "" Then
            MsgBox("Eingaben überprüfen")
        Else
            ' For example, a count of 2 and type LF add the line "2 LF" to the request.
            kräfte_TXT.Text += vbNewLine & Anzahl_Typ_Txt.Text & " " & Typ_TXT.Text
            Anzahl_Typ_Txt.Text = ""
            Typ_TXT.Text = ""
        End If
    End Sub

    Private Sub Wehr_eintragen_BTN_Click(sender As Object, e As EventArgs) Handles Wehr_eintragen_BTN.Click
        If Ortswehr_txt.Text = "" Then
            MsgBox("Eingaben überprüfen")
        Else
            kräfte_TXT.Text += vbNewLine & "Wehr / OV: " & Ortswehr_txt.Text
            Ortswehr_txt.Text = ""
        End If
    End Sub

    Private Sub Stadt_eintragen_BTN_Click(sender As Object, e As EventArgs) Handles Stadt_eintragen_BTN.Click
        If Stadt_CB.Text = "" Then
            MsgBox("Eingaben überprüfen")
        Else
            kräfte_TXT.Text += vbNewLine & "Stadt: " & Stadt_CB.Text
            Stadt_CB.Text = ""
        End If
    End Sub

    Private Sub Bereitschaft_eintragen_BTN_Click(sender As Object, e As EventArgs) Handles Bereitschaft_eintragen_BTN.Click
        If Bereitschaft_CB.Text = "" Then
            MsgBox("Eingaben überprüfen")
        Else
            kräfte_TXT.Text += vbNewLine & "Bereitschaft: " & Bereitschaft_CB.Text
            Bereitschaft_CB.Text = ""
        End If
    End Sub

    Private Sub Text_an_Lagemeldung_BTN_Click(sender As Object, e As EventArgs) Handles Text_an_Lagemeldung_BTN.Click
        Funkruf.set_Nachforderung(kräfte_TXT.Text)
        Me.Close()
    End Sub

End Class
