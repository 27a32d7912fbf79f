' Stores and changes alarm records ("Wecker") in an OleDb table named after the current incident
' (Einsatz_aktuell & "_Wecker"), and builds readable labels for them. Each write method points the
' shared con/cmd at Funkruf.con_text, reopens it, runs one positional-parameter command, closes
' it, and then calls Funkruf.DB_Update_Senden("Wecker"). The Status column moves from '1' on
' insert to '2' via Wecker_set_global, or to '0' on deactivation, acknowledgement or deletion, and
' is_wecker_active only matches '1'. Wecker_Bezeichnung uses its own con2/cmd2 pair to resolve a
' label from the keyword inside WeckerID. The nested Wecker class counts down in seconds, and
' Wecker_alarm opens the alarm window.
Imports System.Data.OleDb
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography.MD5
Imports System.Windows.Forms.VisualStyles
Imports Microsoft.VisualBasic.PowerPacks.Vs

Module Wecker_code
    Dim wecker_dgv As DataGridView
    Dim reader As OleDbDataReader
    Dim reader2 As OleDbDataReader
    ''' <summary>
    ''' con and cmd are shared by every method except Wecker_Bezeichnung, and each method closes con
    ''' first. A caller must not hold a reader from one of these methods open while calling another.
    ''' </summary>
    Dim con As OleDbConnection = New OleDbConnection
    Dim cmd As OleDbCommand = New OleDbCommand
    ''' <summary>
    ''' Used only by Wecker_Bezeichnung. Its connection string is assigned once, on the first call.
    ''' </summary>
    Dim con2 As OleDbConnection = New OleDbConnection
    Dim cmd2 As OleDbCommand = New OleDbCommand

    Sub Wecker_eintragen(Wecker_ID As String, Zeit As String, Optional Bemerkung As String = "")
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        ' Close on a closed OleDbConnection does nothing. Closing first stops Open from failing
        ' when an earlier call left the connection open.
        con.Close()
        con.Open()
        ' OleDb binds "?" placeholders by position, not by the @names. The AddWithValue calls must
        ' follow the column order, and the literal '1' marks the new alarm as active. With
        ' Einsatz_aktuell "E12" the table becomes E12_Wecker.
        cmd.CommandText = "Insert into " & Einsatz_aktuell & "_Wecker (WeckerID, Zeit, Dispo, Status, Bemerkung ) values (?, ?, ?, '1', ? )"
        cmd.Parameters.Clear()
        ' If(x, "") turns Nothing into an empty string, so the provider never gets a null
        ' parameter.
        cmd.Parameters.AddWithValue("@WeckerID", If(Wecker_ID, ""))
        cmd.Parameters.AddWithValue("@Zeit", If(Zeit, ""))
        cmd.Parameters.AddWithValue("@Dispo", If(Funkruf.Dispo_Name, ""))
        cmd.Parameters.AddWithValue("@Bemerkung", If(Bemerkung, ""))
        cmd.ExecuteNonQuery()
        con.Close()
        ' Sent after the connection is closed, so other stations are only told once the row is
        ' written.
        Funkruf.DB_Update_Senden("Wecker")
    End Sub

    Sub Wecker_Update(ID As String, Zeit As String, Optional Bemerkung As String = "")
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        ' Targets the row key ID, not the WeckerID label used by Wecker_eintragen and
        ' Wecker_löschen.
        cmd.CommandText = "update " & Einsatz_aktuell & "_Wecker set Zeit= ?, Bemerkung = ? where ID= ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Zeit", If(Zeit, ""))
        cmd.Parameters.AddWithValue("@Bemerkung", If(Bemerkung, ""))
        cmd.Parameters.AddWithValue("@ID", If(ID, ""))
        cmd.ExecuteNonQuery()
        con.Close()
        Funkruf.DB_Update_Senden("Wecker")
    End Sub

    Sub Wecker_löschen(Wecker_ID As String, name_alt As String)
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        ' Soft delete: the row stays, goes inactive and gets a new WeckerID, so later lookups by
        ' the old WeckerID no longer find it. The first "?" is the new name and the second is the
        ' WHERE value.
        cmd.CommandText = "update " & Einsatz_aktuell & "_Wecker set gelöscht= '1',Status='0' , WeckerID=? where WeckerID= ?"
        cmd.Parameters.Clear()
        ' Example: name_alt "Fahrzeug 5" is stored as "deleteFahrzeug 5 [gelöscht]".
        ' Wecker_Bezeichnung later shows this as "Fahrzeug 5 [gelöscht]", because its "delete"
        ' branch is checked first.
        cmd.Parameters.AddWithValue("@WeckerIDNeu", "delete" & name_alt & " [gelöscht]")
        cmd.Parameters.AddWithValue("@WeckerID", If(Wecker_ID, ""))
        cmd.ExecuteNonQuery()
        con.Close()
        Funkruf.DB_Update_Senden("Wecker")
    End Sub

    Sub Wecker_deaktivieren(ID As String, Bemerkung As String)
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        cmd.CommandText = "Update " & Einsatz_aktuell & "_Wecker set Status = '0', Bemerkung = ? where ID = ?"
        cmd.Parameters.Clear()
        ' Bemerkung must not be Nothing here, since .ToString is called on it directly. The
        ' deactivation time is appended in fixed dd.MM.yyyy HH:mm form.
        cmd.Parameters.AddWithValue("@Bemerkung", Bemerkung.ToString & " ( deaktiviert : " & Date.Now.ToString("dd.MM.yyyy HH:mm") & " )")
        cmd.Parameters.AddWithValue("@ID", If(ID, ""))
        cmd.ExecuteNonQuery()
        con.Close()
        Funkruf.DB_Update_Senden("Wecker")
    End Sub

    Sub Wecker_quittieren(ID As String)
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        cmd.CommandText = "Update " & Einsatz_aktuell & "_Wecker set Status = '0', bearbeitet_um= ?, bearbeitet_von = ? where ID =?"
        cmd.Parameters.Clear()
        ' CStr(Date.Now) formats with the current culture, unlike the fixed pattern in
        ' Wecker_deaktivieren.
        cmd.Parameters.AddWithValue("@bearbeitet_um", CStr(Date.Now))
        cmd.Parameters.AddWithValue("@bearbeitet_von", If(Funkruf.Dispo_Name, ""))
        cmd.Parameters.AddWithValue("@ID", If(ID, ""))
        cmd.ExecuteNonQuery()
        con.Close()
        Funkruf.DB_Update_Senden("Wecker")
    End Sub

    Sub Wecker_set_global(ID As String)
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        ' Status '2' is not '1', so is_wecker_active does not report a globally raised alarm as
        ' active.
        cmd.CommandText = "Update " & Einsatz_aktuell & "_Wecker set Status = '2' where ID =?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@ID", If(ID, ""))
        cmd.ExecuteNonQuery()
        con.Close()
        Funkruf.DB_Update_Senden("Wecker")
    End Sub

    ''' <summary>
    ''' Returns the ID of the row with Status '1' for this WeckerID. If several rows match, the last
    ''' one read wins, and "" means none.
    ''' </summary>
    Function is_wecker_active(WeckerID As String) As String
        is_wecker_active = ""
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        cmd.CommandText = "select ID from " & Einsatz_aktuell & "_Wecker where Status='1' and WeckerID=?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@WeckerID", If(WeckerID, ""))
        reader = cmd.ExecuteReader
        While reader.Read
            is_wecker_active = reader.Item("ID").ToString
        End While
        con.Close()
        reader.Close()

    End Function

    ''' <summary>
    ''' When Weckerid is passed, the lookup by ID is skipped. Otherwise WeckerID is read from the
    ''' row. The keyword found in that name picks the table, and the rest of the name, with the
    ''' keyword removed, is the key. Returns "" if no keyword matches or no row is found.
    ''' </summary>
    Function Wecker_Bezeichnung(ID As String, Optional Weckerid As String = "") As String
        Dim name As String = ""

        Wecker_Bezeichnung = ""
        If con2.ConnectionString = "" Then
            con2.ConnectionString = Funkruf.con_text
            cmd2.Connection = con2
        End If
        con2.Close()
        con2.Open()

        ' Weckerid defaults to "", which is the signal to read the name from the database.
        If Weckerid = "" Then
            con2.Close()
            con2.Open()
            cmd2.CommandText = "select * from " & Einsatz_aktuell & "_Wecker where ID = ?"
            cmd2.Parameters.Clear()
            cmd2.Parameters.AddWithValue("@ID", If(ID, ""))
            reader2 = cmd2.ExecuteReader
            While reader2.Read
                name = reader2.Item("WeckerID").ToString
            End While
            reader2.Close()
        Else
            name = Weckerid
        End If


        ' The ElseIf order matters: "delete" is tested first, so a deleted name that also holds
        ' another keyword is shown as-is. Contains matches anywhere in the name, not only at the
        ' start.
        If name.Contains("delete") Then
            Wecker_Bezeichnung = name.ToString.Replace("delete", "")
        ElseIf name.ToString.Contains("Hundeübersicht") Then
            con2.Close()
            con2.Open()
            cmd2.CommandText = "select * from " & Einsatz_aktuell & "_Hunde where ID = ?"
            cmd2.Parameters.Clear()
            cmd2.Parameters.AddWithValue("@ID", name.Replace("Hundeübersicht", ""))
            reader2 = cmd2.ExecuteReader
            While reader2.Read
                Wecker_Bezeichnung = "Hundeteam " & reader2.Item("Teamname").ToString
            End While
            reader2.Close()
        ElseIf name.Contains("Einsatzbearbeitung") Then
            con2.Close()
            con2.Open()
            cmd2.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz where ENR = ?"
            cmd2.Parameters.Clear()
            ' Example: "Einsatzbearbeitung17" queries ENR "17" and gives "Einsatz 17 , (Ort Straße
            ' )", filled from that row.
            cmd2.Parameters.AddWithValue("@ENR", name.Replace("Einsatzbearbeitung", ""))
            reader2 = cmd2.ExecuteReader
            While reader2.Read
                Wecker_Bezeichnung = "Einsatz " & reader2.Item("ENR").ToString & " , (" & reader2.Item("Ort").ToString & " " & reader2.Item("Straße").ToString & " )"
            End While
            reader2.Close()
        ElseIf name.Contains("Betroffenendokumentation") Then
            con2.Close()
            con2.Open()
            cmd2.CommandText = "select * from " & Einsatz_aktuell & "_Betroffenendokumentation where ID = ?"
            cmd2.Parameters.Clear()
            cmd2.Parameters.AddWithValue("@ID", name.Replace("Betroffenendokumentation", ""))
            reader2 = cmd2.ExecuteReader
            While reader2.Read
                Wecker_Bezeichnung = "Betroffener " & reader2.Item("Nachname").ToString & " , " & reader2.Item("Vorname").ToString & "  ( " & reader2.Item("PatID").ToString & " )"
            End While
            reader2.Close()
        ElseIf name.Contains("Patientendokumentation") Then
            con2.Close()
            con2.Open()
            cmd2.CommandText = "select * from " & Einsatz_aktuell & "_Patientendokumentation where ID = ?"
            cmd2.Parameters.Clear()
            cmd2.Parameters.AddWithValue("@ID", name.Replace("Patientendokumentation", ""))
            reader2 = cmd2.ExecuteReader
            While reader2.Read
                Wecker_Bezeichnung = "Patient " & reader2.Item("Nachname").ToString & " , " & reader2.Item("Vorname").ToString & "  ( " & reader2.Item("PatID").ToString & " )"
            End While
            reader2.Close()
        ElseIf name.Contains("Atemschutzüberwachung") Then
            con2.Close()
            con2.Open()
            cmd2.CommandText = "select * from " & Einsatz_aktuell & "_Atemschutz where Trupp_ID = ?"
            cmd2.Parameters.Clear()
            cmd2.Parameters.AddWithValue("@Trupp_ID", name.ToString.Replace("Atemschutzüberwachung", ""))
            reader2 = cmd2.ExecuteReader
            While reader2.Read
                Wecker_Bezeichnung = "Atemschutztrupp " & reader2.Item("Teamname").ToString
            End While
            reader2.Close()
            con2.Close()
        ElseIf name.Contains("Einsatzkräfte_Registrierung") Then
            con2.Close()
            con2.Open()
            cmd2.CommandText = "select * from " & Einsatz_aktuell & "_Einsatzkräfte where ID = ?"
            cmd2.Parameters.Clear()
            cmd2.Parameters.AddWithValue("@ID", name.ToString.Replace("Einsatzkräfte_Registrierung", ""))
            reader2 = cmd2.ExecuteReader
            While reader2.Read
                Wecker_Bezeichnung = "Einsatzkraft " & reader2.Item("Name").ToString
            End While
            reader2.Close()
            con2.Close()
        ElseIf name.Contains("Taucherübersicht") Then
            con2.Close()
            con2.Open()
            cmd2.CommandText = "select * from " & Einsatz_aktuell & "_Taucher where ID = ?"
            cmd2.Parameters.Clear()
            cmd2.Parameters.AddWithValue("@ID", name.ToString.Replace("Taucherübersicht", ""))
            reader2 = cmd2.ExecuteReader
            While reader2.Read
                Wecker_Bezeichnung = "Tauchtrupp " & reader2.Item("Truppname").ToString
            End While
            reader2.Close()
            con2.Close()
        ElseIf name.Contains("EVT/UHS") Then
            con2.Close()
            con2.Open()
            ' Unlike the other branches, this table is not prefixed per incident. It is filtered
            ' by an Einsatz_ID column instead, in the same positional order as the parameters.
            cmd2.CommandText = "select * from San_UHS_EVT where Einsatz_ID = ? And ID = ?"
            cmd2.Parameters.Clear()
            cmd2.Parameters.AddWithValue("@Einsatz_ID", If(Einsatz_aktuell, ""))
            cmd2.Parameters.AddWithValue("@ID", name.ToString.Replace("EVT/UHS", ""))
            reader2 = cmd2.ExecuteReader
            While reader2.Read
                Wecker_Bezeichnung = reader2.Item("Typ").ToString & " " & reader2.Item("Rufname").ToString
            End While
            reader2.Close()
            con2.Close()
        ElseIf name.Contains("Fahrzeug") Then
            ' No lookup is needed here: the remainder of the name is shown directly after
            ' "Fahrzeug ".
            Wecker_Bezeichnung = "Fahrzeug " & name.ToString.Replace("Fahrzeug", "")
        End If
        con2.Close()

    End Function

    ''' <summary>
    ''' Returns the string "True" or "False" (CStr of a Boolean), true only when the current
    ''' dispatcher created the alarm. Otherwise it shows a message box naming the creator. If no row
    ''' exists, Dispo stays "" and is compared as such.
    ''' </summary>
    Function Wecker_ersteller(ID As String) As String
        Dim dart As Boolean = False
        Dim Dispo As String = ""
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        cmd.CommandText = "select Dispo from " & Einsatz_aktuell & "_Wecker where ID= ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@ID", If(ID, ""))
        reader = cmd.ExecuteReader
        While reader.Read
            Dispo = reader.Item("Dispo").ToString
        End While
        con.Close()
        reader.Close()
        If Funkruf.Dispo_Name = Dispo Then
            dart = True
        Else
            MsgBox("Wecker wurde von " & Dispo & " erstellt. " & vbNewLine & "Sie können keine Änderungen vornehmen.")
            dart = False
        End If
        Return CStr(dart)
    End Function


    ''' <summary>
    ''' Countdown in whole seconds: the timer starts in the constructor, and each tick lowers
    ''' restzeit by one.
    ''' </summary>
    Public Class Wecker
        Public Property restzeit As Integer
        Public Property ID As String
        WithEvents timer As Timer

        Public Sub New(ByVal time As Integer, _ID As String)
            timer = New Timer
            timer.Interval = 1000
            restzeit = time
            ID = _ID
            timer.Start()
        End Sub

        Public Sub timer_tick() Handles timer.Tick
            restzeit -= 1
            ' Only the exact step to 0 shows the message and stops the timer. Example: New(3, id)
            ' ticks 2, 1, 0 and fires after about three seconds. A start value of 0 or less would
            ' never reach 0 and keeps counting down.
            If restzeit = 0 Then
                MsgBox("Zeit abgelaufen!")
                timer.Stop()
            End If

        End Sub

        ''' <summary>
        ''' The timer is disposed as well as stopped, so this instance cannot be restarted
        ''' afterwards.
        ''' </summary>
        Public Sub stopp()
            timer.Stop()
            timer.Dispose()
        End Sub
        ''' <summary>
        ''' Sets the remaining seconds only. It does not restart a timer that has already stopped.
        ''' </summary>
        Public Sub set_time(time_in_seconds As Integer)
            restzeit = time_in_seconds
        End Sub
    End Class

    ''' <summary>
    ''' Opens the Wecker_alarm window non-modally for the row ID. globalalarm is passed through to
    ''' the window.
    ''' </summary>
    Sub Wecker_alarm(WeckerID As String, ID As String, Optional globalalarm As Boolean = False)
        Dim wecker_alarm_temp As New Wecker_alarm(ID, globalalarm)
        wecker_alarm_temp.Show()
    End Sub

End Module
