' A form shows a reason text and offers buttons to exit, search for updates, or remove the serial
' number and exit. A module manages rows in a table named from Einsatz_aktuell plus "_gesperrt",
' where each ID has a Status and a Name. DB_insert adds a row with Status 0, and Sperre_setzen
' stamps it with Funkruf.Dispo_Name and Status -1. The removal methods reset one ID, all rows for
' a name, or every row, and ist_Eintrag_gesperrt reports the stored name. Every method reuses one
' module-level connection and command, so calls must not run concurrently.
Imports System.Data.OleDb

Public Class gesperrteSRN
    Public Sub New(ByVal grund As String)
        InitializeComponent()

        ' Precondition: grund contains the separator at least once, because the text after the
        ' first separator is displayed and index 1 does not exist otherwise. For example,
        ' "x`§%$%§´Wartung" shows "Wartung".
        Dim begründung() As String = Split(grund, "`§%$%§´")

        BegründungRB.Text = begründung(1)
    End Sub

    Private Sub beendenBTN_Click(sender As Object, e As EventArgs) Handles beendenBTN.Click
        Application.Exit()
    End Sub

    Private Sub UpdateBTN_Click(sender As Object, e As EventArgs) Handles UpdateBTN.Click
        Dim Update_machen As Boolean = False
        Funkruf.Updatesuchen(Update_machen)
    End Sub

    Private Sub Seriennummer_entfernen_Click(sender As Object, e As EventArgs) Handles Seriennummer_entfernen.Click
        Seriennummer.remove()
        Application.Exit()
    End Sub
End Class

Module gesperrte_Einträge
    ''' <summary>
    ''' Shared by every method below, which set the connection string and command text again before
    ''' each use.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader

    Public Sub DB_insert(ID As String)
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        ' Close is harmless on a closed connection, and Open throws if the connection is already
        ' open. Closing first makes Open succeed even if an earlier call failed before its own
        ' Close.
        con.Close()
        con.Open()
        cmd.CommandText = "insert into " & Einsatz_aktuell & "_gesperrt (ID, Status) values (?, '0' )"
        cmd.Parameters.Clear()
        ' A Nothing ID is bound as an empty string, so it matches no real ID instead of failing.
        cmd.Parameters.AddWithValue("?", If(ID, ""))
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub
    Public Sub Sperre_setzen(ID As String)
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        cmd.CommandText = "Update " & Einsatz_aktuell & "_gesperrt set Name = ?, Status = '-1' where ID = ?"
        cmd.Parameters.Clear()
        ' OleDb binds "?" placeholders by position. The name must be added before the ID to match
        ' the order in the SQL text.
        cmd.Parameters.AddWithValue("?", If(Funkruf.Dispo_Name, ""))
        cmd.Parameters.AddWithValue("?", If(ID, ""))
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub
    Public Sub Sperre_Entfernen(ID As String)
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        cmd.CommandText = "Update " & Einsatz_aktuell & "_gesperrt set Name = '',  Status = '0' where ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", If(ID, ""))
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub
    Public Sub Sperre_entfernen_Name(Name As String)
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        ' Releases every row held under that name, whatever its ID.
        cmd.CommandText = "Update " & Einsatz_aktuell & "_gesperrt set Name = '',  Status = '0' where Name = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", If(Name, ""))
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub
    Public Sub Eintrag_löschen(ID As String)
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        cmd.CommandText = "delete from " & Einsatz_aktuell & "_gesperrt where ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", If(ID, ""))
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub
    Public Sub Alle_Sperren_entfernen()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        cmd.CommandText = "Update " & Einsatz_aktuell & "_gesperrt set Name = '',  Status = '0'"
        ' Clearing the parameters matters even with no placeholders, because earlier calls leave
        ' values on the shared command.
        cmd.Parameters.Clear()
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub
    ''' <summary>
    ''' Returns the Name of a matching row only when its Status reads back as the text "True".
    ''' Otherwise it returns an empty string, so an empty result means no holder was found. If
    ''' several rows match, the name from the last qualifying row wins.
    ''' </summary>
    Public Function ist_Eintrag_gesperrt(ByRef ID As String) As String
        Dim Name_Sperre As String = ""
        Dim gesperrt As Boolean = False
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_gesperrt where ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", If(ID, ""))
        reader = cmd.ExecuteReader()
        While reader.Read()
            ' The Status field is compared through ToString, so the check depends on how the
            ' provider renders the stored value as text.
            If reader.Item("Status").ToString = "True" Then Name_Sperre = reader.Item("Name").ToString
        End While
        reader.Close()
        con.Close()
        Return Name_Sperre

    End Function

End Module
