' Replaces the SQL engine behind the Access engine's OleDb provider (Microsoft.ACE.OLEDB.12.0):
' translates the program's Access SQL to SQLite and runs it through Mono.Data.Sqlite.
' Declared types carry an explicit SQLite affinity and keep the engine's kind, so values come back
' as the engine gives them: "BIT INTEGER" (stored -1/0, read as Boolean), "DATETIME TEXT"
' (stored 'yyyy-MM-dd HH:mm:ss', read as Date), "SHORT INTEGER" (Short), "LONG INTEGER" (Integer),
' "DOUBLE REAL"; text columns compare without case (COLLATE NOCASE). The database password lives
' in the hidden table MSysPasswort.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>Result of one statement, read in full.</summary>
    Friend Class JetErgebnis
        ''' <summary>Column names as the engine gives them: "Table.Column" where a name repeats.</summary>
        Public Namen As New List(Of String)
        Public Spalten As New List(Of String)
        Public Tabellen As New List(Of String)
        Public Zeilen As New List(Of Object())
        Public Anzahl As Integer

        ''' <summary>Column by name, without regard to case; "Table.Column" also for a plain name.</summary>
        Function Index(name As String) As Integer
            Dim i As Integer = Namen.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            If i < 0 Then i = Spalten.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            Dim p As Integer = name.LastIndexOf("."c)
            If i < 0 AndAlso p > 0 Then
                Dim tabelle As String = JetSql.Name(name.Substring(0, p)), spalte As String = JetSql.Name(name.Substring(p + 1))
                For k As Integer = 0 To Spalten.Count - 1
                    If String.Equals(Spalten(k), spalte, StringComparison.OrdinalIgnoreCase) Then
                        If String.Equals(Tabellen(k), tabelle, StringComparison.OrdinalIgnoreCase) Then Return k
                        If i < 0 Then i = k
                    End If
                Next
            End If
            Return i
        End Function

        ''' <summary>Fills a DataTable (new or given) with the rows; each column typed by its values.</summary>
        Function Tabelle(Optional t As DataTable = Nothing) As DataTable
            If t Is Nothing Then t = New DataTable
            Dim spalten As New List(Of DataColumn)
            For i As Integer = 0 To Namen.Count - 1
                Dim name As String = Namen(i)
                If spalten.Any(Function(c) String.Equals(c.ColumnName, name, StringComparison.OrdinalIgnoreCase)) Then name &= i
                If t.Columns.Contains(name) Then
                    spalten.Add(t.Columns(name))
                Else
                    Dim k As Integer = i
                    Dim typen = Zeilen.Select(Function(z) z(k)).Where(Function(v) Not IsDBNull(v)).Select(Function(v) v.GetType()).Distinct().ToList()
                    spalten.Add(t.Columns.Add(name, If(typen.Count = 1, typen(0), If(typen.Count = 0, GetType(String), GetType(Object)))))
                End If
            Next
            For Each z As Object() In Zeilen
                Dim r As DataRow = t.NewRow()
                For i As Integer = 0 To z.Length - 1
                    r(spalten(i)) = z(i)
                Next
                t.Rows.Add(r)
            Next
            Return t
        End Function
    End Class

    Friend NotInheritable Class JetSql
        Private Shared ReadOnly Zerleger As New Regex("'(?:[^']|'')*'|""(?:[^""]|"""")*""|\[[^\]]*\]|#[^#\r\n]*#|@@?\w+|\w+|\s+|.", RegexOptions.Singleline)
        Private Shared ReadOnly Sortierbar As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$")
        Private Shared ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture
        Private Const Optionen As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

        ''' <summary>Runs one statement of the program on the open connection.</summary>
        Shared Function Ausführen(con As OleDbConnection, sql As String, parameter As IList(Of OleDbParameter)) As JetErgebnis
            If con Is Nothing OrElse con.Sqlite Is Nothing Then Throw New InvalidOperationException("Die Verbindung ist nicht geöffnet.")
            Try
                Return Anweisung(con, sql, If(parameter, New List(Of OleDbParameter)))
            Catch ex As OleDbException
                Throw
            Catch ex As Exception
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Private Shared Function Anweisung(con As OleDbConnection, sql As String, parameter As IList(Of OleDbParameter)) As JetErgebnis
            Dim s As SqliteConnection = con.Sqlite
            Dim anzahl As Integer
            Dim text As String = Übersetzen(sql, anzahl)
            If anzahl > parameter.Count Then Throw New OleDbException("Für mindestens einen erforderlichen Parameter wurde kein Wert angegeben.")
            Dim werte As Object() = parameter.Take(anzahl).Select(Function(p) Wert(p.Value)).ToArray()

            Dim m As Match = Regex.Match(text, "^\s*ALTER\s+DATABASE\s+PASSWORD\s+(\[[^\]]*\]|\S+)\s+(\[[^\]]*\]|\S+)", Optionen)
            If m.Success Then
                If Not Regex.IsMatch(con.Wert("Mode"), "Deny Read|Exclusive", RegexOptions.IgnoreCase) Then Throw New OleDbException("Das Kennwort kann nur bei exklusiv geöffneter Datenbank geändert werden.")
                If Passwort(s, "main") <> Kennwort(m.Groups(2).Value) Then Throw New OleDbException("Kein gültiges Kennwort.")
                Befehl(s, "DROP TABLE IF EXISTS MSysPasswort")
                If Kennwort(m.Groups(1).Value) <> "" Then
                    Befehl(s, "CREATE TABLE MSysPasswort (Passwort VARCHAR(255))")
                    Befehl(s, "INSERT INTO MSysPasswort VALUES (?)", Kennwort(m.Groups(1).Value))
                End If
                Return New JetErgebnis
            End If

            m = Regex.Match(text, "^\s*ALTER\s+TABLE\s+(\[[^\]]*\]|\S+)\s+(ADD|DROP|ALTER)(\s+COLUMN)?\s+(.*?)[\s;]*$", Optionen)
            If m.Success Then
                Dim tabelle As String = Name(m.Groups(1).Value)
                Dim teile As List(Of String) = Teilen(m.Groups(4).Value)
                Select Case m.Groups(2).Value.ToUpperInvariant()
                    Case "ADD"
                        ' A new key column numbers the rows already there: SQLite needs a new table for it.
                        If teile.Any(Function(d) Regex.IsMatch(d, "^\S+\s+(AUTOINCREMENT|COUNTER)\b", RegexOptions.IgnoreCase)) Then
                            Umbauen(s, tabelle, Nothing, teile.Select(AddressOf Spalte))
                        Else
                            teile.ForEach(Sub(d) Befehl(s, "ALTER TABLE [" & tabelle & "] ADD COLUMN " & Spalte(d)))
                        End If
                    Case "DROP"
                        teile.ForEach(Sub(d) Befehl(s, "ALTER TABLE [" & tabelle & "] DROP COLUMN " & d))
                    Case Else
                        Umbauen(s, tabelle, teile(0), Nothing)
                End Select
                Return New JetErgebnis
            End If

            m = Regex.Match(text, "^\s*CREATE\s+TABLE\s+(\[[^\]]*\]|\S+?)\s*\((.*)\)[\s;]*$", Optionen)
            If m.Success Then text = "CREATE TABLE " & m.Groups(1).Value & " (" & String.Join(", ", Teilen(m.Groups(2).Value).Select(AddressOf Spalte)) & ")"

            m = Regex.Match(text, "^\s*SELECT\s+\*\s+INTO\s+(\[[^\]]*\](?:\.\[[^\]]*\])?|\S+)\s+FROM\s+(\[[^\]]*\]|\S+)(.*)$", Optionen)
            If m.Success Then Return Kopieren(s, m.Groups(1).Value, Name(m.Groups(2).Value), m.Groups(3).Value, werte)

            Dim erg As JetErgebnis = Befehl(s, text, werte)
            m = Regex.Match(text, "^\s*(?:INSERT\s+INTO|UPDATE)\s+(\[[^\]]*\]|[^\s(]+)", RegexOptions.IgnoreCase)
            If m.Success Then Angleichen(s, Name(m.Groups(1).Value))
            Return erg
        End Function

        ''' <summary>Access SQL to SQLite, token by token; counts the placeholders.</summary>
        Private Shared Function Übersetzen(sql As String, ByRef platzhalter As Integer) As String
            Dim t As List(Of String) = Zerleger.Matches(sql).Cast(Of Match)().Select(Function(x) x.Value).ToList()
            Dim vorher As String = ""
            platzhalter = 0
            For i As Integer = 0 To t.Count - 1
                Dim s As String = t(i)
                If s.Trim() = "" Then Continue For
                Dim o As String = s.ToUpperInvariant()
                If s.Length > 1 AndAlso s.StartsWith("""") Then
                    ' "text" is a string in Access SQL
                    t(i) = "'" & s.Substring(1, s.Length - 2).Replace("""""", """").Replace("'", "''") & "'"
                ElseIf s.Length > 1 AndAlso s.StartsWith("#") Then
                    Dim d As Date? = Datum(s.Trim("#"c))
                    t(i) = "'" & If(d.HasValue, d.Value.ToString("yyyy-MM-dd HH:mm:ss", Invariant), s.Trim("#"c)) & "'"
                ElseIf o = "@@IDENTITY" Then
                    t(i) = "last_insert_rowid()"
                ElseIf s.StartsWith("@") OrElse s = "?" Then
                    t(i) = "?"
                    platzhalter += 1
                ElseIf o = "TRUE" OrElse o = "FALSE" Then
                    t(i) = If(o = "TRUE", "-1", "0")
                ElseIf (Regex.IsMatch(s, "^\d+[^\d]") AndAlso Not Regex.IsMatch(s, "^\d+[eE]\d+$")) OrElse
                        (Regex.IsMatch(s, "^\d+$") AndAlso {"FROM", "TABLE", "INTO", "UPDATE", "JOIN"}.Contains(vorher)) Then
                    ' names that begin with a digit: 12_Einsatz, 4Meter, FROM 12
                    t(i) = "[" & s & "]"
                ElseIf s = "*" AndAlso vorher = "DELETE" Then
                    t(i) = ""
                ElseIf o = "ISNULL" Then
                    ' IsNull(x) -> (x IS NULL)
                    Dim j As Integer = t.FindIndex(i + 1, Function(x) x.Trim() <> "")
                    Dim tiefe As Integer = 0
                    For k As Integer = Math.Max(j, 0) To If(j > 0 AndAlso t(j) = "(", t.Count - 1, -1)
                        tiefe += If(t(k) = "(", 1, If(t(k) = ")", -1, 0))
                        If tiefe = 0 Then
                            t(i) = ""
                            t(k) = " IS NULL)"
                            Exit For
                        End If
                    Next
                End If
                vorher = o
            Next
            Return String.Concat(t)
        End Function

        ''' <summary>One column definition of CREATE/ALTER TABLE with its type mapped.</summary>
        Private Shared Function Spalte(definition As String) As String
            Dim m As Match = Regex.Match(definition.Trim(), "^(\[[^\]]*\]|\S+)\s+([A-Za-z]+)\s*(\(\s*\d+(?:\s*,\s*\d+)?\s*\))?(.*)$", RegexOptions.Singleline)
            If Not m.Success Then Return definition
            Dim typ As String = m.Groups(2).Value.ToUpperInvariant(), rest As String = m.Groups(4).Value
            Select Case typ
                Case "AUTOINCREMENT", "COUNTER", "IDENTITY"
                    typ = "INTEGER PRIMARY KEY AUTOINCREMENT"
                    rest = Regex.Replace(rest, "PRIMARY\s+KEY", "", RegexOptions.IgnoreCase)
                Case "BIT", "YESNO", "LOGICAL", "BOOLEAN"
                    ' Yes/No: never Null, true is -1
                    typ = "BIT INTEGER"
                    rest = Regex.Replace(rest, "DEFAULT\s+-?\s*1\b", "DEFAULT -1", RegexOptions.IgnoreCase)
                    If Not Regex.IsMatch(rest, "DEFAULT", RegexOptions.IgnoreCase) Then rest &= " DEFAULT 0"
                Case "BYTE", "SHORT", "SMALLINT", "TINYINT"
                    typ = "SHORT INTEGER"
                Case "LONG", "INT", "INTEGER"
                    typ = "LONG INTEGER"
                Case "DATE", "DATETIME", "TIME", "TIMESTAMP"
                    typ = "DATETIME TEXT"
                Case "SINGLE", "DOUBLE", "FLOAT", "REAL", "CURRENCY", "MONEY", "DECIMAL", "NUMERIC"
                    typ = "DOUBLE REAL"
                Case "CHAR", "VARCHAR", "NVARCHAR", "NCHAR", "TEXT", "NTEXT", "MEMO", "LONGTEXT", "LONGCHAR", "NOTE", "STRING"
                    typ = typ & m.Groups(3).Value & If(typ.Contains("CHAR") OrElse typ.Contains("TEXT"), "", " TEXT") & " COLLATE NOCASE"
                Case Else
                    typ &= m.Groups(3).Value
            End Select
            Return m.Groups(1).Value & " " & typ & rest
        End Function

        ''' <summary>Builds the table anew: to add a key column to filled rows or to change a column's type.</summary>
        Private Shared Sub Umbauen(s As SqliteConnection, tabelle As String, ändern As String, neu As IEnumerable(Of String))
            Dim geändert As String = If(ändern Is Nothing, "", Name(Regex.Match(ändern.Trim(), "^(\[[^\]]*\]|\S+)").Value))
            Dim defs As New List(Of String), namen As New List(Of String)
            For Each z As Object() In Befehl(s, "SELECT name, type, ""notnull"", dflt_value, pk FROM pragma_table_info(?)", tabelle).Zeilen
                Dim typ As String = z(1).ToString()
                namen.Add("[" & z(0).ToString() & "]")
                If String.Equals(z(0).ToString(), geändert, StringComparison.OrdinalIgnoreCase) Then
                    defs.Add(Spalte(ändern))
                Else
                    defs.Add("[" & z(0).ToString() & "] " & typ & If(CInt(z(4)) > 0 AndAlso typ.ToUpperInvariant() = "INTEGER", " PRIMARY KEY AUTOINCREMENT", "") &
                             If(Regex.IsMatch(typ, "CHAR|TEXT", RegexOptions.IgnoreCase), " COLLATE NOCASE", "") & If(CInt(z(2)) <> 0, " NOT NULL", "") &
                             If(IsDBNull(z(3)), "", " DEFAULT " & z(3).ToString()))
                End If
            Next
            If neu IsNot Nothing Then defs.AddRange(neu)
            Dim indizes As List(Of Object()) = Befehl(s, "SELECT sql FROM sqlite_master WHERE type = 'index' AND tbl_name = ? AND sql IS NOT NULL", tabelle).Zeilen
            Befehl(s, "BEGIN")
            Try
                Befehl(s, "CREATE TABLE [" & tabelle & "_umbau] (" & String.Join(", ", defs) & ")")
                Befehl(s, "INSERT INTO [" & tabelle & "_umbau] (" & String.Join(", ", namen) & ") SELECT " & String.Join(", ", namen) & " FROM [" & tabelle & "]")
                Befehl(s, "DROP TABLE [" & tabelle & "]")
                Befehl(s, "ALTER TABLE [" & tabelle & "_umbau] RENAME TO [" & tabelle & "]")
                indizes.ForEach(Sub(z) Befehl(s, z(0).ToString()))
                Befehl(s, "COMMIT")
            Catch
                Befehl(s, "ROLLBACK")
                Throw
            End Try
        End Sub

        ''' <summary>SELECT * INTO: a copy with the source's columns (the key keeps numbering), also into another file.</summary>
        Private Shared Function Kopieren(s As SqliteConnection, ziel As String, quelle As String, rest As String, werte As Object()) As JetErgebnis
            Dim schema As String = "main", tabelle As String = Name(ziel)
            Dim extern As Match = Regex.Match(ziel, "^\[;(.*)\]\.(\[[^\]]*\])$")
            Dim pw As String = ""
            If extern.Success Then
                Dim datei As String = ""
                For Each teil As String In extern.Groups(1).Value.Split(";"c)
                    Dim p As Integer = teil.IndexOf("="c)
                    If p > 0 AndAlso teil.Substring(0, p).Trim().ToUpperInvariant() = "PWD" Then pw = teil.Substring(p + 1).Trim()
                    If p > 0 AndAlso teil.Substring(0, p).Trim().ToUpperInvariant() = "DATABASE" Then datei = Pfad(teil.Substring(p + 1).Trim())
                Next
                If Not IO.File.Exists(datei) Then Throw New OleDbException("Die Datei '" & datei & "' wurde nicht gefunden.")
                Befehl(s, "ATTACH DATABASE ? AS extern", datei)
                schema = "extern"
                tabelle = Name(extern.Groups(2).Value)
            End If
            Try
                If extern.Success AndAlso Passwort(s, schema) <> "" AndAlso Passwort(s, schema) <> pw Then Throw New OleDbException("Kein gültiges Kennwort.")
                Dim def As List(Of Object()) = Befehl(s, "SELECT sql FROM main.sqlite_master WHERE type = 'table' AND name = ?", quelle).Zeilen
                If def.Count = 0 Then Throw New OleDbException("Die Tabelle '" & quelle & "' wurde nicht gefunden.")
                Dim text As String = def(0)(0).ToString()
                Befehl(s, "CREATE TABLE " & schema & ".[" & tabelle & "] " & text.Substring(text.IndexOf("("c)))
                Return Befehl(s, "INSERT INTO " & schema & ".[" & tabelle & "] SELECT * FROM main.[" & quelle & "]" & rest, werte)
            Finally
                If extern.Success Then Befehl(s, "DETACH DATABASE extern")
            End Try
        End Function

        ''' <summary>After a write: yes/no values to -1/0, date texts to 'yyyy-MM-dd HH:mm:ss', as the engine stores them.</summary>
        Private Shared Sub Angleichen(s As SqliteConnection, tabelle As String)
            Dim bits As New List(Of String), daten As New List(Of String)
            For Each z As Object() In Befehl(s, "SELECT name, upper(type) FROM pragma_table_info(?)", tabelle).Zeilen
                If z(1).ToString().Contains("BIT") Then
                    bits.Add("[" & z(0).ToString() & "]")
                ElseIf z(1).ToString().Contains("DATE") OrElse z(1).ToString().Contains("TIME") Then
                    daten.Add("[" & z(0).ToString() & "]")
                End If
            Next
            If bits.Count > 0 Then
                Befehl(s, "UPDATE [" & tabelle & "] SET " & String.Join(", ", bits.Select(Function(b) b & " = CASE WHEN " & b & " IS NULL OR lower(trim(" & b & ")) IN ('0', 'false', '') THEN 0 ELSE -1 END")) &
                    " WHERE " & String.Join(" OR ", bits.Select(Function(b) b & " IS NULL OR " & b & " NOT IN (0, -1)")))
            End If
            For Each d As String In daten
                For Each z As Object() In Befehl(s, "SELECT rowid, " & d & " FROM [" & tabelle & "] WHERE typeof(" & d & ") = 'text' AND " & d & " NOT GLOB '[0-9][0-9][0-9][0-9]-[0-9][0-9]-[0-9][0-9] [0-9][0-9]:[0-9][0-9]:[0-9][0-9]'").Zeilen
                    If TypeOf z(1) Is Date Then
                        Befehl(s, "UPDATE [" & tabelle & "] SET " & d & " = ? WHERE rowid = ?", CDate(z(1)).ToString("yyyy-MM-dd HH:mm:ss", Invariant), z(0))
                    ElseIf z(1).ToString().Trim() = "" Then
                        Befehl(s, "UPDATE [" & tabelle & "] SET " & d & " = NULL WHERE rowid = ?", z(0))
                    End If
                Next
            Next
        End Sub

        ''' <summary>Runs SQLite SQL and reads the whole result, converted to the engine's types.</summary>
        Private Shared Function Befehl(s As SqliteConnection, text As String, ParamArray werte As Object()) As JetErgebnis
            Dim erg As New JetErgebnis
            Using k As New SqliteCommand(text, s)
                For Each w As Object In werte
                    k.Parameters.Add(New SqliteParameter With {.Value = w})
                Next
                Using r As SqliteDataReader = k.ExecuteReader()
                    Dim typen As New List(Of String)
                    For i As Integer = 0 To r.FieldCount - 1
                        erg.Spalten.Add(r.GetName(i))
                        typen.Add(If(r.GetDataTypeName(i), "").ToUpperInvariant())
                    Next
                    ' Where a name repeats (joins), the engine names the column "Table.Column".
                    Dim doppelt As Func(Of Integer, Boolean) = Function(i) erg.Spalten.Where(Function(n) String.Equals(n, erg.Spalten(i), StringComparison.OrdinalIgnoreCase)).Count() > 1
                    Dim schema As DataTable = If(Enumerable.Range(0, r.FieldCount).Any(doppelt), r.GetSchemaTable(), Nothing)
                    For i As Integer = 0 To r.FieldCount - 1
                        erg.Tabellen.Add(If(schema Is Nothing, "", schema.Rows(i)("BaseTableName").ToString()))
                        erg.Namen.Add(If(doppelt(i) AndAlso erg.Tabellen(i) <> "", erg.Tabellen(i) & "." & erg.Spalten(i), erg.Spalten(i)))
                    Next
                    While r.Read()
                        Dim z(r.FieldCount - 1) As Object
                        For i As Integer = 0 To r.FieldCount - 1
                            z(i) = Wandeln(r.GetValue(i), typen(i))
                        Next
                        erg.Zeilen.Add(z)
                    End While
                    r.Close()
                    erg.Anzahl = r.RecordsAffected
                End Using
            End Using
            Return erg
        End Function

        ''' <summary>A stored value as the engine returns it, by the declared type.</summary>
        Private Shared Function Wandeln(v As Object, typ As String) As Object
            If IsDBNull(v) Then Return v
            Dim text As String = TryCast(v, String)
            If typ.Contains("BIT") Then
                If text Is Nothing Then Return Convert.ToDouble(v) <> 0
                Return Not {"", "0", "FALSE"}.Contains(text.Trim().ToUpperInvariant())
            End If
            If text IsNot Nothing AndAlso (typ.Contains("DATE") OrElse typ.Contains("TIME") OrElse (typ = "" AndAlso Sortierbar.IsMatch(text))) Then
                Dim d As Date? = Datum(text)
                Return If(d.HasValue, CObj(d.Value), text)
            End If
            If TypeOf v Is Long Then
                Dim l As Long = CLng(v)
                If typ.StartsWith("SHORT") AndAlso l >= Short.MinValue AndAlso l <= Short.MaxValue Then Return CShort(l)
                If l >= Integer.MinValue AndAlso l <= Integer.MaxValue Then Return CInt(l)
            End If
            Return v
        End Function

        ''' <summary>A parameter value as the engine stores it.</summary>
        Private Shared Function Wert(v As Object) As Object
            If v Is Nothing Then Return DBNull.Value
            If TypeOf v Is Boolean Then Return If(CBool(v), -1, 0)
            If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", Invariant)
            Return v
        End Function

        ''' <summary>Date text: sortable, German (dd.MM.yyyy [HH:mm[:ss]]), time only (on 30.12.1899), then the culture's.</summary>
        Shared Function Datum(text As String) As Date?
            Dim d As Date
            text = text.Trim()
            If Date.TryParseExact(text, {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd", "d.M.yyyy H:mm:ss", "d.M.yyyy H:mm", "d.M.yyyy"}, Invariant, DateTimeStyles.None, d) Then Return d
            If Date.TryParseExact(text, {"H:mm:ss", "H:mm"}, Invariant, DateTimeStyles.None, d) Then Return New Date(1899, 12, 30).Add(d.TimeOfDay)
            If Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse Date.TryParse(text, Invariant, DateTimeStyles.None, d) Then Return d
            Return Nothing
        End Function

        ''' <summary>The stored database password ("" when none), of "main" or an attached file.</summary>
        Shared Function Passwort(s As SqliteConnection, schema As String) As String
            If CInt(Befehl(s, "SELECT count(*) FROM " & schema & ".sqlite_master WHERE name = 'MSysPasswort'").Zeilen(0)(0)) = 0 Then Return ""
            Dim z As List(Of Object()) = Befehl(s, "SELECT Passwort FROM " & schema & ".MSysPasswort").Zeilen
            Return If(z.Count = 0, "", z(0)(0).ToString())
        End Function

        Private Shared Function Kennwort(wert As String) As String
            wert = Name(wert)
            Return If(wert.ToUpperInvariant() = "NULL", "", wert)
        End Function

        ''' <summary>A name without its brackets.</summary>
        Shared Function Name(text As String) As String
            Return text.Trim().TrimStart("["c).TrimEnd("]"c)
        End Function

        ''' <summary>A Windows path of the program as a path of this system.</summary>
        Shared Function Pfad(datei As String) As String
            Return If(IO.Path.DirectorySeparatorChar = "/"c, datei.Replace("\"c, "/"c), datei)
        End Function

        ''' <summary>Splits a list at the commas outside parentheses and quotes.</summary>
        Private Shared Function Teilen(text As String) As List(Of String)
            Dim teile As New List(Of String)
            Dim tiefe As Integer = 0, start As Integer = 0, inText As Boolean = False
            For i As Integer = 0 To text.Length - 1
                If text(i) = "'"c Then inText = Not inText
                If Not inText AndAlso text(i) = "("c Then tiefe += 1
                If Not inText AndAlso text(i) = ")"c Then tiefe -= 1
                If Not inText AndAlso tiefe = 0 AndAlso text(i) = ","c Then
                    teile.Add(text.Substring(start, i - start))
                    start = i + 1
                End If
            Next
            teile.Add(text.Substring(start))
            Return teile.Select(Function(x) x.Trim()).Where(Function(x) x <> "").ToList()
        End Function
    End Class

End Namespace
