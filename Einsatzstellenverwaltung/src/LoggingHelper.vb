Imports System.Data.OleDb

''' <summary>
''' Admin log entry like Log.Adminlog, with the dispatcher given by the caller (the alarm
''' interfaces run on worker threads, so the Konfiguration window is not refreshed from here).
''' </summary>
Public Class LoggingHelper
    Public Sub SaveToAdminLog(form As String, info As String, dispo As String)
        Using con As New OleDbConnection(Funkruf.con_text)
            Dim cmd As New OleDbCommand("insert into Adminlog (Form, Info, Dispo, Datum ) values (?, ?, ?, ? )", con)
            cmd.Parameters.AddWithValue("Form", form & "")
            cmd.Parameters.AddWithValue("Info", info & "")
            cmd.Parameters.AddWithValue("Dispo", dispo & "")
            cmd.Parameters.AddWithValue("Datum", Date.Now.ToString("dd.MM.yyyy"))
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
