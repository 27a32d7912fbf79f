' Replaces the OleDbCommand, OleDbParameter and OleDbParameterCollection of the Access engine's
' OleDb provider (Microsoft.ACE.OLEDB.12.0) with SQLite through Mono.Data.Sqlite. As with the
' engine, parameters bind by position whatever their names, and may be added before CommandText.
Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String = ""
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function CreateParameter() As OleDbParameter
            Return New OleDbParameter
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return JetSql.Ausführen(Connection, CommandText, Parameters).Anzahl
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(JetSql.Ausführen(Connection, CommandText, Parameters))
        End Function

        Public Function ExecuteScalar() As Object
            Dim erg As JetErgebnis = JetSql.Ausführen(Connection, CommandText, Parameters)
            Return If(erg.Zeilen.Count = 0, Nothing, erg.Zeilen(0)(0))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>
    ''' Keeps only the name and the value; the real OleDbParameter also has OleDbType, Size and
    ''' Direction.
    ''' </summary>
    Public Class OleDbParameter
        Implements ICloneable

        Public Property ParameterName As String
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Function Clone() As Object Implements ICloneable.Clone
            Return New OleDbParameter(ParameterName, Value)
        End Function
    End Class

    ''' <summary>
    ''' Unlike the real collection, this is a plain list with no lookup by parameter name.
    ''' </summary>
    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, value)
            Add(p)
            Return p
        End Function
    End Class

End Namespace
