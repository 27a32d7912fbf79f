' Captures the details of an incoming call in a form. Three checkboxes show or hide the follow-up
' panels, one button clears every input, and two buttons record audio through the Windows MCI API
' into a WAV file next to the executable. Printing (button or Ctrl+P) inserts an entry into the
' current incident table and then calls Funkruf.funkprotokoll_auslesen. The OleDb connection
' string comes from Funkruf.con_text and is reapplied whenever Funkruf raises update_DB_Pfad.
' WAVE_RecordStart must run before WAVE_RecordStop because both work on the MCI alias recwave.
Imports System.Data.OleDb

Imports System.IO.File
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Runtime.InteropServices
Public Class Notruf
    ''' <summary>
    ''' The command is bound to this connection in db_connection, and Drucken opens and closes the
    ''' connection around each insert.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    Dim [var] As String

    ''' <summary>
    ''' Copies the current connection string on each call, so a changed database path takes effect
    ''' on the next Open. OleDbConnection rejects a new ConnectionString while it is open, so this
    ''' must not run during an insert.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    Private Sub Notruf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The handler is removed again in FormClosed so that Funkruf's event no longer calls into
        ' a closed form.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        Notruf_aufgenommen_von.Text = "Notruf aufgenommen von " & Funkruf.Dispo_Kürzel
    End Sub

    Private Sub Notruf_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub

    Private Sub Angriffaußerhalb_CheckedChanged(sender As Object, e As EventArgs) Handles Angriffaußerhalb.CheckedChanged
        ' The same two panels are driven by three checkboxes, so the last box changed decides
        ' their visibility. Unchecking one box hides the panels even if another box is still
        ' checked.
        If Angriffaußerhalb.Checked = True Then WFragen.Visible = True
        If Angriffaußerhalb.Checked = False Then WFragen.Visible = False
        If Angriffaußerhalb.Checked = True Then benötigteKräfte.Visible = True
        If Angriffaußerhalb.Checked = False Then benötigteKräfte.Visible = False
    End Sub

    Private Sub Unfall_CheckedChanged(sender As Object, e As EventArgs) Handles Unfall.CheckedChanged
        If Unfall.Checked = True Then WFragen.Visible = True
        If Unfall.Checked = False Then WFragen.Visible = False
        If Unfall.Checked = True Then benötigteKräfte.Visible = True
        If Unfall.Checked = False Then benötigteKräfte.Visible = False
    End Sub

    Private Sub Angriffinherhalb_CheckedChanged(sender As Object, e As EventArgs) Handles Angriffinherhalb.CheckedChanged
        If Angriffinherhalb.Checked = True Then WFragen.Visible = True
        If Angriffinherhalb.Checked = False Then WFragen.Visible = False
        If Angriffinherhalb.Checked = True Then benötigteKräfte.Visible = True
        If Angriffinherhalb.Checked = False Then benötigteKräfte.Visible = False

    End Sub

    Private Sub verdrückt_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub was_Click(sender As Object, e As EventArgs) Handles was.Click

    End Sub

    Private Sub Felderleeren_Click(sender As Object, e As EventArgs) Handles Felderleeren.Click
        ' Button2 (No) is the default, so pressing Enter does not clear the fields.
        Dim antwort = MessageBox.Show("sollen alle Felder geleert werden?", "LEEREN?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If antwort = DialogResult.Yes Then
            Try
                Meldungvontxt.Text = ""
                Uhrzeit = Nothing

                Funkverkehraufnehmen.Checked = False
                Funkverkehrwiedergeben.Checked = False

                Unfall.Checked = False
                Angriffinherhalb.Checked = False
                Angriffinherhalb.Checked = False
                verdrückt.Checked = False

                wastxt.Text = Nothing
                wievieletxt.Text = Nothing
                wotxt.Text = Nothing

                Feuerwehr.Checked = False
                RD.Checked = False
                Polizei.Checked = False
                THW.Checked = False

                Lagetext.Text = Nothing

                ' The panels are hidden explicitly, which does not depend on the CheckedChanged
                ' handlers firing.
                WFragen.Visible = False
                benötigteKräfte.Visible = False
                Angriffaußerhalb.Checked = False
                Angriffinherhalb.Checked = False
                verdrückt.Checked = False
                Unfall.Checked = False


                MsgBox("alle Felder wurden geleert")
            Catch ex As Exception
                ' Every error is logged with the method and form name, but it is shown to the user
                ' only when Funkruf.debug is set.
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
                If Funkruf.debug = True Then
                    MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """")
                End If
            End Try
        End If


    End Sub

    Private Sub anfliegenBtn_Click(sender As Object, e As EventArgs) Handles anfliegenBtn.Click
        Try
        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
            If Funkruf.debug = True Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """")
            End If
        End Try

    End Sub

    Private Sub Notruf_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.P And e.Control = True Then
            Drucken()
        End If

    End Sub

    '==========================================================

    'Über PInvoke Win-Api verwenden:
    Private Declare Auto Function mciSendString Lib "winmm.dll" (ByVal lpstrCommand As String,
        ByVal lpstrRetrunString As String, ByVal dwReturnlength As Short, ByVal hCallback As Short) As Integer

    Private Function WAVE_RecordStart() As Boolean
        Dim ret As Integer
        Dim RetStr As String
        Dim buff As String
        Dim Bytes_Per_Sec As Integer

        RetStr = Space(256)
        ' Opens an in-memory waveaudio device under the alias recwave, and every later MCI command
        ' addresses that alias. If the alias is already open, for example when Start is pressed
        ' twice, this fails and the function returns False.
        buff = "open new type waveaudio alias recwave"
        ret = mciSendString(buff, RetStr, 256, 0)
        If ret <> 0 Then
            MsgBox("Fehler beim Anlegen der neuen Aufnahmedatei!", MsgBoxStyle.Exclamation)
            WAVE_RecordStart = False
            Exit Function
        End If

        'Zeitformat einstellen:=============================================================
        Bytes_Per_Sec = ((44100 * 16) * 2) \ 8

        buff = "set recwave time format milliseconds bitspersample " & CStr(16) & " samplespersec " & CStr(44100) & " channels " & CStr(2) & " bytespersec " & CStr(Bytes_Per_Sec) & " alignment 4"
        ' The return value of this call is not checked, so recording starts even if the format is
        ' rejected.
        ret = mciSendString(buff, RetStr, 256, 0)
        'Aufnehmen:=============================================================
        buff = "record recwave"
        ret = mciSendString(buff, RetStr, 256, 0)
        If ret <> 0 Then
            MsgBox("Fehler bei der Aufnahme!", MsgBoxStyle.Exclamation)
            WAVE_RecordStart = False
            Exit Function
        End If

        WAVE_RecordStart = True

    End Function

    Private Function WAVE_RecordStop(ByVal Filename As String) As Boolean
        Dim ret As Integer
        Dim RetStr As String
        Dim buff As String
        ' The result starts as True and becomes False only if stopping or saving fails. A failure
        ' to close only shows a message.
        WAVE_RecordStop = True
        'aufnahme stoppen:=============================================================
        RetStr = Space(256)
        buff = "stop recwave"
        ret = mciSendString(buff, RetStr, 256, 0)
        If ret <> 0 Then
            MsgBox("Fehler beim Beenden der Aufnahme!", MsgBoxStyle.Exclamation)
            WAVE_RecordStop = False
            Exit Function
        End If

        'AUFNAHME SPEICHERN:==========================================================
        If Filename.Length > 0 Then
            ' The path is wrapped in quotes so that a path containing spaces reaches MCI as one
            ' argument.
            buff = "save recwave """ & Filename & """"
            ret = mciSendString(buff, RetStr, 256, 0)         'speichern
            If ret <> 0 Then
                MsgBox("Fehler beim Speichern der Aufnahme.", MsgBoxStyle.Exclamation)
                WAVE_RecordStop = False
            End If
        End If

        buff = "close recwave"
        ret = mciSendString(buff, RetStr, 256, 0)                     'schließen
        If ret <> 0 Then
            MsgBox("Fehler beim Schließen der Aufnahme...", MsgBoxStyle.Exclamation)
        End If

    End Function
    Private Sub RECBTN_Click(sender As Object, e As EventArgs) Handles RECBTN.Click
        WAVE_RecordStart()
    End Sub

    Private Sub StopBTN_Click(sender As Object, e As EventArgs) Handles StopBTN.Click
        ' The return value is ignored, and any failure is reported only through the message boxes
        ' inside WAVE_RecordStop.
        WAVE_RecordStop(Application.StartupPath & "\Notruf.wav")
    End Sub

    Private Sub Notrufdrucken_Click(sender As Object, e As EventArgs) Handles Notrufdrucken.Click
        Drucken()
    End Sub
    Public Sub Drucken()
        MsgBox("ich habe noch keine Funktion ;)")

        Try
        con.Open()
        ' The table name is concatenated in because OleDb cannot parameterize identifiers. The ?
        ' placeholders are filled by position, not by name, so the AddWithValue calls must keep
        ' the order Meldung, Zeit, Disponent.
        cmd.CommandText = "insert into " & Variable.Einsatz_aktuell & " (Von, An, Meldung, Zeit, Disponent) values ('', '', ?, ?, ?)"
        ' The shared command keeps its parameters from the previous call, so they are cleared
        ' before new ones are added.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Meldung", "Notruf von " & Meldungvontxt.Text & " ausgedruckt")
        ' The time is stored as text in the current culture's date format.
        cmd.Parameters.AddWithValue("@Zeit", Date.Now.ToString)
        ' Appending an empty string turns a Nothing value into an empty string.
        cmd.Parameters.AddWithValue("@Disponent", Funkruf.Dispo_Kürzel & "")
        cmd.ExecuteNonQuery()
        Finally
        con.Close()
        End Try

        Funkruf.funkprotokoll_auslesen()
    End Sub

    Private Sub wotxt_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles wotxt.MouseDoubleClick
        Dim vzv As New Straßenverzeichnis
        vzv.ShowDialog(Me)
        ' Straße and Stadt are read after the dialog closes, whatever result it returned, and the
        ' dialog is disposed only after they have been read.
        wotxt.Text = vzv.Straße & " " & vzv.Stadt
        vzv.Dispose()
    End Sub
End Class
