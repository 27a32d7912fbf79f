' Lets the dispatcher couple or uncouple a roll-off container or a trailer to a carrier vehicle in
' the current incident's "_AB" table, then writes the change to the radio protocol. The Load
' handler fills both combo boxes from the funkruf and _AB tables and sets modus, which decides
' whether the action button clears or sets the WLF column of the chosen row. The selection
' handlers re-query the table through changed() to switch modus and the button label. The button
' handler writes the update and calls ausgabe, which logs only when change is True and then closes
' the form. All queries share one connection and one command, so each query opens, reads and
' closes in turn, and parameter_setzen resets the parameters before each one.
Imports System.Data.OleDb
Public Class WLF

    ''' <summary>
    ''' Holds "abladen" when the button will clear the carrier from the selected row, or "aufladen"
    ''' when it will assign the vehicle. ausgabe reads it after the button handler has already
    ''' flipped it.
    ''' </summary>
    Dim modus As String
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Set True once a database write has happened, or for "sonstige" when a coupling is pending.
    ''' ausgabe writes a protocol entry only when it is True.
    ''' </summary>
    Dim change As Boolean
    Dim reader As OleDbDataReader
    Dim array As Array
    ''' <summary>
    ''' Keeps the container text from before ABCB is cleared on unloading, so ausgabe can still name
    ''' it.
    ''' </summary>
    Dim Objekt As String = Nothing
    ''' <summary>
    ''' True while controls are being filled, so the SelectedIndexChanged handlers return early
    ''' instead of re-querying.
    ''' </summary>
    Dim laden As Boolean = True
    Private Fahrzeug As String
    Private Abrollbehälter As String
    Private Typ As String
    ''' <summary>
    ''' When True, Load looks up which container the given vehicle already carries, and that value
    ''' replaces the AB argument when a row matches.
    ''' </summary>
    Private AB_Suchen As Boolean = False
    ''' <summary>
    ''' The enabled flags only set the combo boxes' initial state, and Load may still lock ABCB. Typ
    ''' selects the "AB" path (roll-off containers) or "sonstige" (trailers); any other value skips
    ''' both list-filling blocks.
    ''' </summary>
    Public Sub New(Fahrzeug As String, AB As String, Typ As String, FZenabled As Boolean, AB_enabled As Boolean, AB_Suchen As Boolean)


        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FZCB.Enabled = FZenabled
        ABCB.Enabled = AB_enabled
        Me.Fahrzeug = Fahrzeug
        Me.Abrollbehälter = AB
        Me.AB_Suchen = AB_Suchen
        Me.Typ = Typ
    End Sub

    ''' <summary>
    ''' Runs again whenever Funkruf raises update_DB_Pfad, so the shared connection follows a
    ''' changed database path. The handler is removed again on close.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    ''' <summary>
    ''' OleDb binds "?" placeholders by position, so values must be passed in the order the
    ''' placeholders appear in CommandText. A Nothing value is sent as an empty string, the same
    ''' value used for a free WLF. Clearing first is required because every query reuses the one cmd
    ''' object.
    ''' </summary>
    Private Sub parameter_setzen(ParamArray werte() As String)
        cmd.Parameters.Clear()
        For Each wert As String In werte
            cmd.Parameters.AddWithValue("?", If(wert, ""))
        Next
    End Sub

    Private Sub WLF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        laden = True
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        Call db_connection()
        change = False
        If Typ = "sonstige" Then varriableBTN.Text = "Abhängen" Else varriableBTN.Text = "Absatteln"
        modus = "abladen"


        ' If several rows name this vehicle, the loop keeps the last one.
        If AB_Suchen = True Then
            con.Open()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_AB where WLF = ?"
            parameter_setzen(Fahrzeug)
            reader = cmd.ExecuteReader()
            While reader.Read
                Abrollbehälter = reader("AB").ToString
            End While
            con.Close()
            reader.Close()
            ' The vehicle already carries a container, so the container choice is locked.
            If Abrollbehälter <> Nothing Then ABCB.Enabled = False
        End If

        If Typ = "AB" Then
            '#######################################ComboBox FahrzeugBeladung#########################################################################################################

            con.Open()
            'ComboBox Funkrufinformationen Laden
            If Funkruf.örtlich = True Then
                ' Rows are filtered by the city from the XML settings only when Funkruf.örtlich is
                ' set, so the two variants pass one parameter or none.
                cmd.CommandText = "select * from funkruf where Typ like '%WLF%' and Stadt = ?"
                parameter_setzen(XML_Verarbeitung.XML_lesen("Stadt", False))
            Else
                cmd.CommandText = "select * from funkruf where Typ like '%WLF%'"
                parameter_setzen()
            End If

            reader = cmd.ExecuteReader()
            While reader.Read
                ' Items are stored as "Funkruf | Typ". This whole string is what gets written to
                ' WLF, and ausgabe later splits it on "|" to recover the call sign.
                FZCB.Items.Add(reader("Funkruf").ToString & " | " & reader("Typ").ToString)
            End While

            con.Close()
            reader.Close()

            '#################################################################ComboBox_Abrollbehälter###########################################################
            con.Open()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_AB where AB like 'AB-%'"
            parameter_setzen()

            reader = cmd.ExecuteReader()
            While reader.Read
                ' Only containers whose WLF is empty, meaning they are on no vehicle, are offered.
                If reader("WLF").ToString = Nothing Then
                    ABCB.Items.Add(reader("AB").ToString)
                End If

            End While

            con.Close()
            reader.Close()
        End If


        'Überprüfen ob onstiges Fahrzeug
        If Typ = "sonstige" Then
            AbrollbehälterLBL.Text = "Anhänger"
            con.Open()
            ' Trailers are the rows whose AB does not start with "AB-". Both lists are cleared
            ' before refilling, so they replace any earlier content.
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_AB where AB not like 'AB-%'"
            parameter_setzen()
            reader = cmd.ExecuteReader()
            ABCB.Items.Clear()
            While reader.Read
                If reader("WLF").ToString = Nothing Then
                    ABCB.Items.Add(reader("AB").ToString)
                End If
            End While
            con.Close()
            reader.Close()

            con.Open()
            'ComboBox Funkrufinformationen Laden
            If Funkruf.örtlich = True Then
                cmd.CommandText = "select * from funkruf where Stadt = ? and Trägerfahrzeug = True"
                parameter_setzen(XML_Verarbeitung.XML_lesen("Stadt", False))
            Else
                cmd.CommandText = "select * from funkruf where Trägerfahrzeug = True"
                parameter_setzen()
            End If

            reader = cmd.ExecuteReader()
            FZCB.Items.Clear()
            While reader.Read
                FZCB.Items.Add(reader("Funkruf").ToString & " | " & reader("Typ").ToString)
            End While

            con.Close()
            reader.Close()
        End If

        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_AB where AB = ? "
        ' Shows the stored location of the preset container.
        parameter_setzen(Abrollbehälter)
        reader = cmd.ExecuteReader()
        While reader.Read
            standorttxt.Text = reader("Standort").ToString
        End While
        con.Close()
        reader.Close()

        con.Open()
        ' Removes every vehicle that already carries something, except the one passed in. This
        ' works because WLF holds the same "Funkruf | Typ" text as the list items; a row with WLF
        ' "WLF 1 | WLF" removes exactly that item.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_AB where WLF <> '' "
        parameter_setzen()
        reader = cmd.ExecuteReader()
        While reader.Read
            If Not reader("WLF").ToString = Fahrzeug Then
                FZCB.Items.Remove(reader("WLF").ToString)
            End If

        End While
        con.Close()
        reader.Close()

        ' The preset container was filtered out above as occupied, so it is added back to make it
        ' selectable.
        If Abrollbehälter <> Nothing Then
            ABCB.Items.Add(Abrollbehälter)
            ABCB.Text = Abrollbehälter
        End If
        FZCB.Text = Fahrzeug
        ' The button stays disabled until both a vehicle and a container are set.
        If FZCB.Text <> Nothing And ABCB.Text <> Nothing Then
            varriableBTN.Enabled = True
        Else
            varriableBTN.Enabled = False
        End If
        laden = False
    End Sub

    Private Sub varriableBTN_Click(sender As Object, e As EventArgs) Handles varriableBTN.Click
        Try
            Objekt = ABCB.Text

            ' Unloading: WLF is emptied and the entered location is stored. This path refreshes
            ' and sends the protocol itself and returns after ausgabe.
            If modus = "abladen" Then
                FZCB.Enabled = True
                ' modus flips to "aufladen" before ausgabe runs, so ausgabe's "aufladen" branch
                ' produces the "abgesattelt"/"abgehängt" text.
                modus = "aufladen"
                If Typ = "sonstige" Then varriableBTN.Text = "Anhängen" Else varriableBTN.Text = "Aufsatteln"


                'Datenbank Abrollbehltaer - Trägerfahrzeug: löschen
                con.Open()
                ' Clears the carrier but keeps the container's row and stores the typed location.
                ' Parameters follow placeholder order: location first, then container.
                cmd.CommandText = "update " & Einsatz_aktuell & "_AB set WLF = '', Standort = ? where AB = ?"
                parameter_setzen(standorttxt.Text, ABCB.Text)
                cmd.ExecuteNonQuery()
                con.Close()
                change = True

                ABCB.Text = Nothing


                ausgabe()
                Call Funkruf.funkprotokoll_auslesen()
                Call Funkruf.DB_Update_Senden("funkprotokoll")
                Exit Sub

            ElseIf modus = "aufladen" Then
                ' The ListView only serves to count the returned rows.
                Dim check As New ListView

                Try
                    con.Close()
                    con.Open()
                    ' Looks for any container already on the selected vehicle.
                    cmd.CommandText = "select * from " & Einsatz_aktuell & "_AB where WLF like ?"
                    parameter_setzen(FZCB.Text)
                    reader = cmd.ExecuteReader()
                    check.Items.Clear()
                    While reader.Read
                        Dim lvl As New ListViewItem(reader("WLF").ToString)
                        check.Items.Add(lvl)
                    End While
                    con.Close()
                    reader.Close()
                    Dim check_count As Integer = check.Items.Count
                    ' The vehicle is taken. Its current container and location are loaded back
                    ' into the form, and changed() switches the form to unloading. The handler
                    ' then leaves without writing; Finally still closes the connection, but
                    ' ausgabe is not called, so the form stays open.
                    If check_count > 0 Then
                        con.Close()
                        MessageBox.Show("Fahrzeug schon verwendet." & vbNewLine & "Verwendung nicht möglich", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        con.Open()
                        cmd.CommandText = "select * from " & Einsatz_aktuell & "_AB where WLF like ?"
                        parameter_setzen(FZCB.Text)
                        reader = cmd.ExecuteReader()
                        While reader.Read
                            ABCB.Text = reader("AB").ToString
                            standorttxt.Text = reader("Standort").ToString
                        End While

                        con.Close()
                        reader.Close()
                        changed()

                        Exit Sub
                    End If

                Catch ex As Exception
                    If Funkruf.debug Then MsgBox(ex.Message)
                End Try

                con.Close()
                'Datenbank Abrollbehltaer - Trägerfahrzeug: einfügen
                con.Open()

                ' Parameters in placeholder order: vehicle text, location, container.
                cmd.CommandText = "update " & Einsatz_aktuell & "_AB set WLF = ?, Standort = ? where AB = ?"
                parameter_setzen(FZCB.Text, standorttxt.Text, ABCB.Text)
                cmd.ExecuteNonQuery()
                con.Close()
                ' modus becomes "abladen" before ausgabe, so the message reads
                ' "aufgesattelt"/"angehängt".
                If Typ = "sonstige" Then varriableBTN.Text = "Abhängen" Else varriableBTN.Text = "Absatteln"

                modus = "abladen"

                change = True

            End If

        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            If Funkruf.debug = True Then MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """")
        Finally
            con.Close()
        End Try

        ' Reached after a coupling and also after an exception caught above. ausgabe closes the
        ' form.
        ausgabe()
        Call Funkruf.funkprotokoll_auslesen()
        Call Funkruf.DB_Update_Senden("funkprotokoll")
    End Sub

    ''' <summary>
    ''' Builds the protocol text from modus, which at this point holds the state after the action.
    ''' The form is closed in every case, also when change is False and nothing is logged.
    ''' </summary>
    Public Sub ausgabe()
        Try
            Dim meldungstext As String = Nothing
            Dim letztereintragsarray As String()

            'ComboBox Trägerfahrzeug einlesen
            Dim trägerFahrzeug As String = Nothing

            If change = True Then
                'Trägerfahrzeug aus Combobox ermitteln
                letztereintragsarray = FZCB.Text.Split("|"c)
                trägerFahrzeug = letztereintragsarray(0).Trim

                If modus = "abladen" Then

                    If Typ = "sonstige" Then
                        meldungstext = trägerFahrzeug & " hat " & Objekt & " angehängt"
                    Else
                        meldungstext = trägerFahrzeug & " hat " & Objekt & " aufgesattelt"
                    End If

                End If

                If modus = "aufladen" Then

                    If Typ = "sonstige" Then
                        meldungstext = trägerFahrzeug & " hat " & Objekt & " abgehängt"
                    Else
                        meldungstext = trägerFahrzeug & " hat " & Objekt & " abgesattelt"
                    End If

                End If

                'Protokolleinrag schreiben
                meldungen.Meldung_Funkptrotokoll_eintragen(trägerFahrzeug, "Leitstelle", meldungstext, Date.Now.ToString, Funkruf.Dispo_Kürzel, "Meldung", Fahrzeuge.get_FZ_ENR_from_Funkruf(trägerFahrzeug), False, "", "")

            End If


        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            If Funkruf.debug = True Then MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """")
        End Try

        ' Refreshes the vehicle overview even when writing the entry failed.
        Call Funkruf.Fahrzeugübersicht_laden()
        Me.Close()
    End Sub

    Private Sub ABCB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ABCB.SelectedIndexChanged
        ' Ignores selection changes made while Load or the FZCB handler fill the list.
        If laden Then Exit Sub

        Try
            changed()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checks the database to see whether the selected vehicle already carries the selected
    ''' container, then sets modus, change and the button label to match. It only ever enables the
    ''' button and never disables it.
    ''' </summary>
    Sub changed()
        Try
            If ABCB.Text <> Nothing And FZCB.Text <> Nothing Then varriableBTN.Enabled = True

            Dim obacht As String = Nothing

            If ABCB.Text <> Nothing Then
                con.Close()
                con.Open()
                ' obacht ends up as the container on the selected vehicle, the last row if several
                ' match. The location is then overwritten by the selected container's own
                ' location.
                cmd.CommandText = "select * from " & Einsatz_aktuell & "_AB where WLF like ?"
                parameter_setzen(FZCB.Text)
                reader = cmd.ExecuteReader()
                While reader.Read
                    obacht = reader("AB").ToString
                    standorttxt.Text = reader("Standort").ToString
                End While
                con.Close()
                reader.Close()

                con.Open()
                cmd.CommandText = "select * from " & Einsatz_aktuell & "_AB where AB like ?"
                parameter_setzen(ABCB.Text)
                reader = cmd.ExecuteReader()
                While reader.Read
                    standorttxt.Text = reader("Standort").ToString
                End While
                con.Close()
                reader.Close()

                ' The same container means the button must uncouple it. change is reset so that
                ' closing without an action logs nothing, and the container choice is locked.
                If obacht = ABCB.Text Then
                    If Typ = "sonstige" Then varriableBTN.Text = "Abhängen" Else varriableBTN.Text = "Absatteln"
                    modus = "abladen"
                    change = False
                    ABCB.Enabled = False
                Else
                    If Typ = "sonstige" Then varriableBTN.Text = "Anhängen" Else varriableBTN.Text = "Aufsatteln"
                    modus = "aufladen"
                End If
            End If

            'Überprüfen ob onstiges Fahrzeug
            If Typ = "sonstige" Then

                ' For trailers, a second lookup by container name overrides the result above. If
                ' the trailer's WLF equals the selected vehicle text the mode is unloading;
                ' otherwise it is coupling, with change preset to True.
                Dim check As String = Nothing
                con.Open()
                cmd.CommandText = "select * from " & Einsatz_aktuell & "_AB where AB = ?"
                parameter_setzen(ABCB.Text)
                reader = cmd.ExecuteReader()
                While reader.Read
                    check = reader("WLF").ToString
                    standorttxt.Text = reader("Standort").ToString
                End While
                con.Close()
                reader.Close()

                If FZCB.Text = check Then
                    varriableBTN.Text = "Abhängen"
                    modus = "abladen"
                    change = False
                Else
                    varriableBTN.Text = "Anhängen"
                    modus = "aufladen"
                    change = True
                End If

            End If

        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            If Funkruf.debug = True Then MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """")
        End Try

    End Sub

    Private Sub schließenBTN_Click(sender As Object, e As EventArgs) Handles schließenBTN.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unsubscribes so Funkruf no longer calls into the closed form, and releases the connection.
    ''' </summary>
    Private Sub WLF_Geschlossen(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        con.Dispose()
    End Sub

    ''' <summary>
    ''' laden is set while the vehicle's containers are added, so the ABCB handler skips changed()
    ''' for each added item, and changed() runs once afterwards. Errors in the lookup are swallowed,
    ''' and laden is reset in any case.
    ''' </summary>
    Private Sub FZCB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FZCB.SelectedIndexChanged
        If laden Then Exit Sub
        Try 'Überprüfen ob Fahrzeug mit Abrollbehälter beladen ist
            laden = True
            con.Open()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_AB where WLF = ?"
            parameter_setzen(FZCB.Text)
            reader = cmd.ExecuteReader()
            While reader.Read
                ABCB.Items.Add(reader("AB").ToString)
                ' Selecting the item raises ABCB_SelectedIndexChanged, which laden suppresses
                ' here.
                ABCB.SelectedItem = reader("AB")
                standorttxt.Text = reader("Standort").ToString
            End While
            con.Close()
            reader.Close()
        Catch
        End Try
        laden = False


        Try
            changed()
        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            If Funkruf.debug = True Then MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """")
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a street from the address dialog and writes "Straße Stadt" into the
    ''' location field.
    ''' </summary>
    Private Sub standorttxt_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles standorttxt.MouseDoubleClick
        Dim obj As New Straßenverzeichnis
        obj.ShowDialog(Me)
        standorttxt.Text = obj.Straße & " " & obj.Stadt
        obj.Dispose()
    End Sub
End Class
