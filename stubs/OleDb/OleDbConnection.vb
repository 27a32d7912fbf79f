' Replaces the OleDbConnection of the Access engine's OleDb provider (Microsoft.ACE.OLEDB.12.0)
' with SQLite through Mono.Data.Sqlite: the .mdb file is an SQLite file. Keeps the engine's rules
' the program relies on: Close of a closed connection does nothing, Open of an open one throws,
' a database with a password opens only with it ("Jet OLEDB:Database Password"), a missing file
' is an error.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String = ""

        ''' <summary>The open SQLite connection, Nothing while closed.</summary>
        Friend Sqlite As SqliteConnection

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            If Sqlite IsNot Nothing Then Throw New InvalidOperationException("Die Verbindung ist bereits geöffnet.")
            Dim datei As String = JetSql.Pfad(Wert("Data Source"))
            If Not IO.File.Exists(datei) Then Throw New OleDbException("Die Datei '" & datei & "' wurde nicht gefunden.")
            Dim s As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = datei, .FailIfMissing = True}.ConnectionString)
            Try
                s.Open()
                Dim pw As String = JetSql.Passwort(s, "main")
                If pw <> "" AndAlso pw <> Wert("Jet OLEDB:Database Password") Then Throw New OleDbException("Kein gültiges Kennwort.")
            Catch ex As Exception
                s.Dispose()
                ' A thread abort (Mono aborts the threads of an AppDomain that it unloads) is no error of the engine.
                If TypeOf ex Is OleDbException OrElse TypeOf ex Is Threading.ThreadAbortException Then Throw
                Throw New OleDbException(ex.Message, ex)
            End Try
            Sqlite = s
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        ''' <summary>Value of one keyword of the connection string ("" when absent).</summary>
        Friend Function Wert(schlüssel As String) As String
            For Each teil As String In ConnectionString.Split(";"c)
                Dim i As Integer = teil.IndexOf("="c)
                If i > 0 AndAlso String.Equals(teil.Substring(0, i).Trim(), schlüssel, StringComparison.OrdinalIgnoreCase) Then Return teil.Substring(i + 1).Trim()
            Next
            Return ""
        End Function

        ''' <summary>Only "Columns": TABLE_NAME and COLUMN_NAME of every user table.</summary>
        Public Function GetSchema(collectionName As String) As DataTable
            Return JetSql.Ausführen(Me, "SELECT m.name AS TABLE_NAME, p.name AS COLUMN_NAME FROM sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table' AND m.name NOT LIKE 'sqlite%' AND m.name NOT LIKE 'MSys%'", Nothing).Tabelle()
        End Function

        ''' <summary>Only OleDbSchemaGuid.Tables restricted to "TABLE": the user tables.</summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            Return JetSql.Ausführen(Me, "SELECT name AS TABLE_NAME, 'TABLE' AS TABLE_TYPE FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%' AND name NOT LIKE 'MSys%' ORDER BY name", Nothing).Tabelle()
        End Function
    End Class

End Namespace
