' Loads the records of the table named by Variable.Einsatz_aktuell plus "_Wecker" into a grid,
' latest Zeit first, and colours each row by its status. On load the form subscribes to two
' Funkruf events, so Funkruf can trigger a reload or a new connection string, and it unsubscribes
' on disposal. db_connection must run before Wecker_laden because it sets the connection string.
Imports System.Data.OleDb
Public Class Wecker
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Removing the handlers stops Funkruf's events from calling into a disposed form.
    ''' </summary>
    Private Sub Wecker_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        'delegate
        RemoveHandler Funkruf.Update_Event_Wecker, AddressOf Wecker_laden
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection

    End Sub
    Private Sub Wecker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'delegate
        AddHandler Funkruf.Update_Event_Wecker, AddressOf Wecker_laden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection

        db_connection()

        Wecker_laden()
    End Sub
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
#Region "Wecker"
    Private Sub Wecker_laden()
        ' Closing first means an open connection cannot block the reopen.
        con.Close()
        con.Open()
        Try
        Wecker_DGV.Rows.Clear()
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Wecker order by Zeit desc"
        reader = cmd.ExecuteReader
        While reader.Read = True
            ' The third cell comes from Wecker_code.Wecker_Bezeichnung rather than a column. Cell
            ' order must match the grid's columns, since the loop below reads Status from cell 8.
            Wecker_DGV.Rows.Add(reader.Item("ID").ToString, reader.Item("WeckerID").ToString, Wecker_code.Wecker_Bezeichnung(reader.Item("ID").ToString, ""), reader.Item("Zeit").ToString, reader.Item("Bemerkung").ToString, reader.Item("dispo").ToString, reader.Item("bearbeitet_von").ToString, reader.Item("bearbeitet_um").ToString, reader.Item("Status").ToString)
        End While
        Finally
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try
        Wecker_DGV.ClearSelection()
        For Each r As DataGridViewRow In Wecker_DGV.Rows
            ' Status "0" is lime, "1" yellow and "2" red, and any other value keeps the default
            ' colour.
            If r.Cells(8).Value.ToString = "0" Then
                r.DefaultCellStyle.BackColor = Color.Lime
            ElseIf r.Cells(8).Value.ToString = "1" Then
                r.DefaultCellStyle.BackColor = Color.Yellow
            ElseIf r.Cells(8).Value.ToString = "2" Then
                r.DefaultCellStyle.BackColor = Color.Red
            End If
        Next
    End Sub
#End Region
End Class
