Imports System.Data.OleDb

''' <summary>
''' Count and lookup helpers for the current incident. Every query opens its own connection from
''' Funkruf.con_text, and every table name except San_UHS_EVT is prefixed with
''' Variable.Einsatz_aktuell, so results always refer to the incident selected at call time.
''' </summary>
Module Pat_Betr
    ''' <summary>
    ''' Module-level connection and command, prepared only by db_connection. Every public function
    ''' below declares locals with the same names, which shadow these fields, so the queries never
    ''' go through them.
    ''' </summary>
    Private con_ As OleDbConnection = New OleDbConnection()
    Private cmd_ As OleDbCommand = New OleDbCommand()
    Private reader_ As OleDbDataReader
    '____________________________________________________________________________________________________________________
    Private Sub db_connection()

        ' Points the shared connection at Funkruf.con_text and attaches it to the shared command,
        ' but does not open it, so a caller would still have to call Open before executing
        ' anything.
        con_.ConnectionString = Funkruf.con_text
        cmd_.Connection = con_

    End Sub
    '____________________________________________________________________________________________________________________
    Private Function Abfragen(cmd As OleDbCommand) As Object
        ' Runs the command and returns the first column of the first row. The caller must have
        ' opened cmd.Connection beforehand, because this method only closes it. For the COUNT
        ' queries the result is always one number. For a lookup that finds no row it is Nothing.
        Try
            Return cmd.ExecuteScalar
        Finally
            ' Sits in Finally so the connection each public function opens is closed both after a
            ' normal return and when ExecuteScalar throws, for example on a missing incident
            ' table.
            cmd.Connection.Close()
        End Try
    End Function
    '#################################################################################################################
    '#################################################################################################################
    Public Function Patienten_Gesamt(Optional ENR As String = "") As String

        ' A fresh connection and command per call keep queries independent, so no open reader or
        ' leftover parameters from an earlier call can interfere.
        Dim con_ As OleDbConnection = New OleDbConnection()
        Dim cmd_ As OleDbCommand = New OleDbCommand()

        con_.ConnectionString = Funkruf.con_text
        cmd_.Connection = con_

        ' Close on a connection that was never opened does nothing. The pair simply guarantees an
        ' open connection, which Abfragen closes again after the query.
        con_.Close()
        con_.Open()

        ' An empty ENR, including the omitted default, counts every row of the incident's patient
        ' table. Any other value restricts the count to rows whose ENR equals it exactly.
        If ENR = "" Then
            ' The table name is concatenated because OLE DB "?" markers can bind values but not
            ' identifiers. For example, incident "E12" reads from E12_Patientendokumentation.
            cmd_.CommandText = "SELECT COUNT (*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation"
        Else
            cmd_.CommandText = "SELECT COUNT (*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation where ENR = ?"
            ' OLE DB ignores the parameter name "?" and binds values strictly in the order they
            ' are added.
            cmd_.Parameters.AddWithValue("?", ENR)
        End If


        ' ExecuteScalar returns the count as an Object, which is converted to String on return, so
        ' a count of 3 becomes "3".
        Return Abfragen(cmd_)

    End Function
    '#################################################################################################################
    Public Function Patienten_VorOrt(Optional ENR As String = "") As String

        ' Counts patient rows whose Ende field holds any non-empty text. This is the opposite of
        ' the triage and statistics counts below, which only count rows where Ende is empty.
        Dim con_ As OleDbConnection = New OleDbConnection()
        Dim cmd_ As OleDbCommand = New OleDbCommand()

        con_.ConnectionString = Funkruf.con_text
        cmd_.Connection = con_

        con_.Close()
        con_.Open()

        If ENR = "" Then
            ' Rows whose Ende is NULL satisfy neither Ende <> '' nor Ende = '', so they are never
            ' counted by any Ende filter in this module.
            cmd_.CommandText = "SELECT COUNT (Ende) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation where Ende <>  ''"
        Else
            ' Same filter as above plus one ENR marker, so exactly one parameter is added.
            cmd_.CommandText = "SELECT COUNT (Ende) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation where Ende <> '' and ENR = ?"
            cmd_.Parameters.AddWithValue("?", ENR)
        End If

        Return Abfragen(cmd_)

    End Function
    '#################################################################################################################
    Public Function Patienten_Triage(Sichtung As String, Optional ENR As String = "") As String

        ' Sichtung selects one of four fixed category texts. The connection is opened only inside
        ' a matching branch, so an unrecognised value leaves it closed and nothing needs
        ' releasing.
        Dim con_ As OleDbConnection = New OleDbConnection()
        Dim cmd_ As OleDbCommand = New OleDbCommand()

        con_.ConnectionString = Funkruf.con_text
        cmd_.Connection = con_

        ' The match is on the exact lower-case words, including the umlaut in "grün". Any other
        ' spelling falls through to Case Else.
        Select Case Sichtung
            Case "rot"

                con_.Close()
                con_.Open()
                If ENR = "" Then
                    ' The literal has to match the stored Sichtung text character for character.
                    ' The padding inside the literal differs per category, so copy it exactly when
                    ' editing.
                    cmd_.CommandText = "SELECT COUNT(*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation WHERE Sichtung = 'I   | akute, vitale Bedrohung   |  rot' and Ende =  ''"
                Else
                    cmd_.CommandText = "SELECT COUNT(*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation WHERE Sichtung = 'I   | akute, vitale Bedrohung   |  rot' and Ende =  '' and ENR = ?"
                    cmd_.Parameters.AddWithValue("?", ENR.ToString)
                End If

                Return Abfragen(cmd_)


            ' Same query shape as the rot branch, counting patients with empty Ende in the second
            ' category, optionally limited to one ENR.
            Case "gelb"

                con_.Close()
                con_.Open()
                If ENR = "" Then
                    cmd_.CommandText = "SELECT COUNT(*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation WHERE Sichtung = 'II  | schwer verletzt/erkrankt  | gelb' and Ende =  ''"
                Else
                    cmd_.CommandText = "SELECT COUNT(*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation WHERE Sichtung = 'II  | schwer verletzt/erkrankt  | gelb' and Ende =  '' and ENR = ?"
                    cmd_.Parameters.AddWithValue("?", ENR.ToString)
                End If

                Return Abfragen(cmd_)

            ' The grün literal carries more spaces after the description than the other
            ' categories. Stored values padded differently will not be counted.
            Case "grün"

                con_.Close()
                con_.Open()
                If ENR = "" Then
                    cmd_.CommandText = "SELECT COUNT(*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation WHERE Sichtung = 'III | leicht verletzt/erkrankt     | grün' and Ende =  ''"
                Else
                    cmd_.CommandText = "SELECT COUNT(*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation WHERE Sichtung = 'III | leicht verletzt/erkrankt     | grün' and Ende =  '' and ENR = ?"
                    cmd_.Parameters.AddWithValue("?", ENR.ToString)
                End If

                Return Abfragen(cmd_)


            ' The blau literal uses single spaces around its separators, unlike the other three
            ' categories. Patienten_UHS_Triage has no branch for this category.
            Case "blau"

                con_.Close()
                con_.Open()
                If ENR = "" Then
                    cmd_.CommandText = "SELECT COUNT(*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation WHERE Sichtung = 'IV | ohne Überlebenschance |  blau' and Ende =  ''"
                Else
                    cmd_.CommandText = "SELECT COUNT(*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation WHERE Sichtung = 'IV | ohne Überlebenschance |  blau' and Ende =  '' and ENR = ?"
                    cmd_.Parameters.AddWithValue("?", ENR.ToString)
                End If

                Return Abfragen(cmd_)

            ' An unknown category returns "0" without touching the database.
            Case Else

                Return "0"


        End Select

    End Function
    '#################################################################################################################
    '#################################################################################################################
    '#################################################################################################################
    Public Function Betroffene_Gesamt(Optional ENR As String = "") As String

        ' Counts every row of the incident's Betroffenendokumentation table whatever its Ende
        ' value. A non-empty ENR narrows the count to that ENR, as in Patienten_Gesamt.
        Dim con_ As OleDbConnection = New OleDbConnection()
        Dim cmd_ As OleDbCommand = New OleDbCommand()

        con_.ConnectionString = Funkruf.con_text
        cmd_.Connection = con_

        con_.Close()
        con_.Open()
        If ENR = "" Then
            cmd_.CommandText = "SELECT COUNT (*) FROM " & Variable.Einsatz_aktuell & "_Betroffenendokumentation"
        Else
            cmd_.CommandText = "SELECT COUNT (*) FROM " & Variable.Einsatz_aktuell & "_Betroffenendokumentation where ENR = ?"
            cmd_.Parameters.AddWithValue("?", ENR.ToString)
        End If

        Return Abfragen(cmd_)
    End Function
    '#################################################################################################################
    Public Function Betroffene_VorOrt(Optional ENR As String = "") As String

        ' Mirrors Patienten_VorOrt on the Betroffenendokumentation table: only rows with non-empty
        ' Ende are counted, optionally for one ENR.
        Dim con_ As OleDbConnection = New OleDbConnection()
        Dim cmd_ As OleDbCommand = New OleDbCommand()

        con_.ConnectionString = Funkruf.con_text
        cmd_.Connection = con_

        con_.Close()
        con_.Open()
        If ENR = "" Then
            cmd_.CommandText = "SELECT COUNT (Ende) FROM " & Variable.Einsatz_aktuell & "_Betroffenendokumentation where Ende <>  ''"
        Else
            cmd_.CommandText = "SELECT COUNT (Ende) FROM " & Variable.Einsatz_aktuell & "_Betroffenendokumentation where Ende <>  ''  and ENR = ?"
            cmd_.Parameters.AddWithValue("?", ENR)
        End If

        Return Abfragen(cmd_)
    End Function
    '#################################################################################################################
    Public Function Betroffene_Geschlecht_Statistik(Geschlecht As String, Optional ENR As String = "") As String

        ' Counts Betroffene rows with the given geschlecht value and an empty Ende. Geschlecht has
        ' no default and is always bound as the first marker.
        Dim con_ As OleDbConnection = New OleDbConnection()
        Dim cmd_ As OleDbCommand = New OleDbCommand()

        con_.ConnectionString = Funkruf.con_text
        cmd_.Connection = con_

        con_.Close()
        con_.Open()

        ' With an empty ENR only one parameter is added, matching the single marker in that query
        ' text.
        If ENR = "" Then
            ' Geschlecht is added before ENR because the markers bind by position in the SQL text.
            cmd_.CommandText = "SELECT COUNT (*) FROM " & Variable.Einsatz_aktuell & "_Betroffenendokumentation where geschlecht = ? and Ende =  ''"
            cmd_.Parameters.AddWithValue("?", Geschlecht.ToString)
        Else
            ' Two markers here, so Geschlecht and then ENR are added in exactly that order.
            cmd_.CommandText = "SELECT COUNT(*) FROM " & Variable.Einsatz_aktuell & "_Betroffenendokumentation WHERE geschlecht = ? and Ende =  '' and ENR = ?"
            cmd_.Parameters.AddWithValue("?", Geschlecht.ToString)
            cmd_.Parameters.AddWithValue("?", ENR.ToString)
        End If

        Return Abfragen(cmd_)

    End Function
    '#################################################################################################################
    Public Function Betroffene_Nationalität_Statistik(Nationalität As String, Optional Geschlecht As String = "") As String

        ' Unlike the other statistics functions, the optional second argument is Geschlecht, not
        ' ENR, so this count never filters by ENR. For example, ("X") counts all open rows with
        ' nat X, and ("X", "m") counts only those also having Geschlecht m.
        Dim con_ As OleDbConnection = New OleDbConnection()
        Dim cmd_ As OleDbCommand = New OleDbCommand()

        con_.ConnectionString = Funkruf.con_text
        cmd_.Connection = con_

        con_.Close()
        con_.Open()

        ' An empty Geschlecht means no gender filter rather than a match on an empty gender value.
        If Geschlecht <> "" Then
            ' The parameter order must stay nat first, then Geschlecht, matching the marker order.
            cmd_.CommandText = "SELECT COUNT (*) FROM " & Variable.Einsatz_aktuell & "_Betroffenendokumentation where nat = ? and Geschlecht = ? and Ende =  ''"
            cmd_.Parameters.AddWithValue("?", Nationalität.ToString)
            cmd_.Parameters.AddWithValue("?", Geschlecht.ToString)
        Else
            cmd_.CommandText = "SELECT COUNT (*) FROM " & Variable.Einsatz_aktuell & "_Betroffenendokumentation where nat = ? and  Ende =  ''"
            ' Only the nationality marker remains in this branch, so one parameter is added.
            cmd_.Parameters.AddWithValue("?", Nationalität.ToString)
        End If

        Return Abfragen(cmd_)
    End Function
    '#################################################################################################################
    '#################################################################################################################
    Public Function Statistik_UHS(ID As String) As String

        ' Counts patients with empty Ende assigned to one station ID, across every Sichtung value,
        ' including blau and any text that matches none of the four category literals.
        Dim con_ As OleDbConnection = New OleDbConnection()
        Dim cmd_ As OleDbCommand = New OleDbCommand()

        con_.ConnectionString = Funkruf.con_text
        cmd_.Connection = con_

        con_.Close()
        con_.Open()
        ' After concatenation the text ends "UHS = ? and Ende =''", so the single marker is the
        ' station ID.
        cmd_.CommandText = "SELECT COUNT (*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation where UHS = ?" & " and Ende =" & "''"
        ' ID is bound as passed, so it has to match the stored UHS value exactly.
        cmd_.Parameters.AddWithValue("?", ID)

        Return Abfragen(cmd_)
    End Function
    '#################################################################################################################
    Public Function UHS_Name(ID As String) As String

        ' Returns the Rufname column of the first San_UHS_EVT row with the given ID. When no row
        ' matches, ExecuteScalar yields Nothing and the function returns Nothing rather than an
        ' empty string.
        Dim con_ As OleDbConnection = New OleDbConnection()
        Dim cmd_ As OleDbCommand = New OleDbCommand()

        con_.ConnectionString = Funkruf.con_text
        cmd_.Connection = con_

        con_.Close()
        con_.Open()
        ' San_UHS_EVT has no incident prefix, so station names are read from one table shared by
        ' all incidents.
        cmd_.CommandText = "SELECT Rufname FROM San_UHS_EVT where ID = ?"
        ' The single marker is the station ID.
        cmd_.Parameters.AddWithValue("?", ID)

        Return Abfragen(cmd_)
    End Function
    '#################################################################################################################
    Public Function Patienten_UHS_Triage(Sichtung As String, Optional ID As String = "") As String

        ' Uses the same category literals as Patienten_Triage, but filters by station ID through
        ' UHS instead of by ENR. Each query therefore has exactly one marker.
        Dim con_ As OleDbConnection = New OleDbConnection()
        Dim cmd_ As OleDbCommand = New OleDbCommand()

        con_.ConnectionString = Funkruf.con_text
        cmd_.Connection = con_

        Select Case Sichtung
            Case "rot"

                con_.Close()
                con_.Open()

                ' The literal must stay identical to the rot literal in Patienten_Triage, or the
                ' per-station and per-ENR counts will disagree.
                cmd_.CommandText = "SELECT COUNT(*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation WHERE Sichtung = 'I   | akute, vitale Bedrohung   |  rot' and Ende =  '' and UHS = ?"
                ' ID has no usable default here. Calling with the default empty ID counts only
                ' patients whose UHS is empty.
                cmd_.Parameters.AddWithValue("?", ID.ToString)

                Return Abfragen(cmd_)

            Case "gelb"

                con_.Close()
                con_.Open()

                ' Second category for one station. The single UHS marker takes ID.
                cmd_.CommandText = "SELECT COUNT(*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation WHERE Sichtung = 'II  | schwer verletzt/erkrankt  | gelb' and Ende =  '' and UHS = ?"
                cmd_.Parameters.AddWithValue("?", ID.ToString)

                Return Abfragen(cmd_)

            Case "grün"

                con_.Close()
                con_.Open()

                ' Third category for one station, with the same wider padding as the grün literal
                ' in Patienten_Triage.
                cmd_.CommandText = "SELECT COUNT(*) FROM " & Variable.Einsatz_aktuell & "_Patientendokumentation WHERE Sichtung = 'III | leicht verletzt/erkrankt     | grün' and Ende =  '' and UHS = ?"
                cmd_.Parameters.AddWithValue("?", ID.ToString)

                Return Abfragen(cmd_)

            ' There is no blau branch here, so "blau", like any unknown category, returns "0"
            ' without a query.
            Case Else

                Return "0"

        End Select

    End Function
    '#################################################################################################################
End Module
