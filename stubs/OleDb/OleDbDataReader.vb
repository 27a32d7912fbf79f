' Replaces the OleDbDataReader and OleDbDataAdapter (with OleDbCommandBuilder) of the Access
' engine's OleDb provider (Microsoft.ACE.OLEDB.12.0) with SQLite through Mono.Data.Sqlite. The rows
' are read in full when the command runs, so an open reader holds no lock on the file. Column
' lookup ignores case and accepts the engine's qualified names ("Helfer.ID").
Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly erg As JetErgebnis
        Private zeile As Integer = -1
        Private geschlossen As Boolean

        Friend Sub New(ergebnis As JetErgebnis)
            erg = ergebnis
        End Sub

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Dim i As Integer = erg.Index(name)
                If i < 0 Then Throw New IndexOutOfRangeException(name)
                Return Item(i)
            End Get
        End Property

        Default Public ReadOnly Property Item(ordinal As Integer) As Object
            Get
                If zeile < 0 OrElse zeile >= erg.Zeilen.Count Then Throw New InvalidOperationException("Für die Zeile/Spalte sind keine Daten vorhanden.")
                Return erg.Zeilen(zeile)(ordinal)
            End Get
        End Property

        Public ReadOnly Property HasRows As Boolean
            Get
                Return erg.Zeilen.Count > 0
            End Get
        End Property

        Public ReadOnly Property IsClosed As Boolean
            Get
                Return geschlossen
            End Get
        End Property

        Public Function Read() As Boolean
            If zeile < erg.Zeilen.Count Then zeile += 1
            Return zeile < erg.Zeilen.Count
        End Function

        Public Sub Close()
            zeile = erg.Zeilen.Count
            geschlossen = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand
        Public Property MissingSchemaAction As MissingSchemaAction = MissingSchemaAction.Add

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection With {.ConnectionString = selectConnectionString})
        End Sub

        ''' <summary>Like the engine's adapter, opens a closed connection for the query and closes it again.</summary>
        Public Function Fill(dataTable As DataTable) As Integer
            Dim con As OleDbConnection = SelectCommand.Connection
            Dim geschlossen As Boolean = con.State = ConnectionState.Closed
            If geschlossen Then con.Open()
            Try
                Dim erg As JetErgebnis = JetSql.Ausführen(con, SelectCommand.CommandText, SelectCommand.Parameters)
                erg.Tabelle(dataTable)
                Return erg.Zeilen.Count
            Finally
                If geschlossen Then con.Close()
            End Try
        End Function

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            If Not dataSet.Tables.Contains(srcTable) Then dataSet.Tables.Add(srcTable)
            Return Fill(dataSet.Tables(srcTable))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>Only constructed by the program; the adapter never updates.</summary>
    Public Class OleDbCommandBuilder
        Public Sub New(adapter As OleDbDataAdapter)
        End Sub
    End Class

End Namespace
