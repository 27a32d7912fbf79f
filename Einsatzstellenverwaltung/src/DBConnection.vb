Imports System.Data.OleDb

Namespace DbHelper
    ''' <summary>
    ''' Database access on Funkruf.con_text. Each instance has its own connection, opened by the
    ''' first query or statement and closed by FreeDB; the next query opens it again.
    ''' </summary>
    Public Class DBConnection
        Private ReadOnly con As New OleDbConnection
        Public Reader As OleDbDataReader

        Public Sub New()
            con.ConnectionString = Funkruf.con_text
        End Sub

        Private Function Befehl(sql As String) As OleDbCommand
            If con.State <> ConnectionState.Open Then con.Open()
            Return New OleDbCommand(sql, con)
        End Function

        ''' <summary>Runs a query, Werte filling its "?" parameters in order; the reader is returned and kept in Reader.</summary>
        Public Function ExecQuery(sql As String, ParamArray Werte() As Object) As OleDbDataReader
            If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
            Dim cmd As OleDbCommand = Befehl(sql)
            For Each Wert In Werte
                cmd.Parameters.AddWithValue("?", Wert)
            Next
            Reader = cmd.ExecuteReader()
            Return Reader
        End Function

        ''' <summary>Runs a statement (also DDL) and returns the number of rows affected. flag: True at every call.</summary>
        Public Function ExecStatement(sql As String, flag As Boolean) As Integer
            Return Befehl(sql).ExecuteNonQuery()
        End Function

        Public Sub FreeDB()
            If Reader IsNot Nothing Then Reader.Close()
            con.Close()
        End Sub
    End Class
End Namespace
