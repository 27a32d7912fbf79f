''' <summary>
''' Writes radio log entries into the table named by Variable.Einsatz_aktuell, and builds a WHERE
''' clause that filters those entries by type. The insert function opens its own connection from
''' Funkruf.con_text, binds the values as positional OleDb parameters and closes the connection in
''' Finally. The filter function touches no database; it only returns a clause that starts with "
''' Where ".
''' </summary>
Module meldungen
    ''' <summary>
    ''' Returns True whenever no exception occurs; a failure while opening or executing reaches the
    ''' caller after cleanup. The editable flag and the creation time from DateTime.Now are written
    ''' into the SQL text rather than bound as parameters.
    ''' </summary>
    Public Function Meldung_Funkptrotokoll_eintragen(ByVal von As String, ByVal an As String, ByVal Meldung As String, ByVal zeit As String, ByVal Disponent As String,
                                                    ByVal typ As String, enr As String, ByVal editable As Boolean, Optional Order_Zeit As String = "", Optional Verweis As String = "") As Boolean

        Dim Con As New OleDb.OleDbConnection
        Dim Com As New OleDb.OleDbCommand
        Dim sql As String = ""

        Con.ConnectionString = Funkruf.con_text
        Com.Connection = Con
        Con.Close()
        Try
            Con.Open()

            ' The two statements differ only in the order_zeit column, so an empty Order_Zeit
            ' leaves that column out of the insert.
            If Order_Zeit <> "" Then
                Com.CommandText = "insert into " & Variable.Einsatz_aktuell & " (Von, An, Meldung, Zeit, Disponent,Typ, ENR, editable, created, order_zeit, Verweis) values (?, ?, ?, ?, ?, ?, ?, '" & CInt(editable) & "','" & System.DateTime.Now.ToString & "', ?, ?)"
            Else
                Com.CommandText = "insert into " & Variable.Einsatz_aktuell & " (Von, An, Meldung, Zeit, Disponent,Typ, ENR, editable, created, Verweis) values (?, ?, ?, ?, ?, ?, ?, '" & CInt(editable) & "','" & System.DateTime.Now.ToString & "', ?)"
            End If
            ' OleDb fills the "?" placeholders by position, not by name, so the order of these
            ' calls must match the column list; Nothing strings become empty strings.
            Com.Parameters.AddWithValue("@von", If(von, ""))
            Com.Parameters.AddWithValue("@an", If(an, ""))
            Com.Parameters.AddWithValue("@meldung", If(Meldung, ""))
            Com.Parameters.AddWithValue("@zeit", If(zeit, ""))
            Com.Parameters.AddWithValue("@disponent", If(Disponent, ""))
            Com.Parameters.AddWithValue("@typ", If(typ, ""))
            Com.Parameters.AddWithValue("@enr", If(enr, ""))
            ' This is added only when its placeholder exists; otherwise Verweis would bind to the
            ' wrong slot.
            If Order_Zeit <> "" Then
                Com.Parameters.AddWithValue("@order_zeit", Order_Zeit)
            End If
            Com.Parameters.AddWithValue("@verweis", If(Verweis, ""))
            Com.ExecuteNonQuery()
        Finally
            Con.Close()
            Con.Dispose()
            Com.Dispose()
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Builds a clause that matches rows whose Typ is any selected type; 'Meldung' is always
    ''' included.
    ''' </summary>
    Public Function Meldungen_aussortieren(stärke As Boolean, status As Boolean, standort As Boolean, Atemschutzüberwachung As Boolean, Einsatzmeldung As Boolean, Hunde As Boolean, Taucher As Boolean, info As Boolean, Alarmierung As Boolean) As String
        Dim sql_weiter As String = Nothing

        If stärke = True Then
            sql_weiter = sql_weiter & ", " & "Typ ='Stärke' "
        End If
        If standort = True Then
            sql_weiter = sql_weiter & ", " & "Typ ='Standort' "
        End If
        If status = True Then
            sql_weiter = sql_weiter & ", " & "Typ = 'Status' "
        End If
        If Atemschutzüberwachung = True Then
            sql_weiter = sql_weiter & ", " & "Typ ='Atemschutzüberwachung' "
        End If
        If Einsatzmeldung = True Then
            sql_weiter = sql_weiter & ", " & "Typ ='Einsatzmeldung' "
        End If
        If Hunde = True Then
            sql_weiter = sql_weiter & ", " & "Typ ='Hunde' "
        End If
        If Taucher = True Then
            sql_weiter = sql_weiter & ", " & "Typ ='Taucher' "
        End If
        If info = True Then
            sql_weiter = sql_weiter & ", " & "Typ ='Info' "
        End If
        If Alarmierung = True Then
            sql_weiter = sql_weiter & ", " & "Typ ='Alarmierung' "
        End If
        sql_weiter = sql_weiter & ", " & "Typ ='Meldung' "
        ' Appending to Nothing gives a leading ", ", which Trim removes; the trailing space
        ' protects the rest of the string.
        sql_weiter = sql_weiter.Trim(","c)

        'erstellt eine Anzahl mit ODER verknüpfte Abfragen: Typ ='Alarmierung'  or Typ ='Einsatzmeldung'
        sql_weiter = sql_weiter.Replace(",", " or ")

        ' For example, with only stärke selected, this gives " Where  Typ ='Stärke'  or  Typ
        ' ='Meldung' ".
        sql_weiter = " Where " & sql_weiter

        Return sql_weiter
    End Function
End Module
