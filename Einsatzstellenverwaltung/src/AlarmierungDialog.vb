' A dialog for alerting the units of one operation. The constructor fills the left grid with the
' operation's vehicles and EVT units that have an alarm address. The move buttons and
' double-clicks shift rows between that grid and the assigned grid. AlarmButton_Click checks the
' configured permission, then resolves each assigned unit's "$"-separated alarm address IDs into
' delivery routes. It collects them into GroupAlarm, Divera and PowerAlarm requests, sends each
' request through its interface class and closes the dialog. The loading and alarm code share the
' con/cmd/reader fields, which db_connection must wire up before any query runs.
Imports System.Data.OleDb
Imports Einsatzstellenverwaltung.My.Resources
Imports AlarmLib.Einsatzdaten

Public Class AlarmierungDialog

    ''' <summary>
    ''' Shared connection, command and reader used by both loading and alarming. cmd gets its
    ''' connection and con its connection string only in db_connection, which LoadFahrzeugeToEinsatz
    ''' calls from the constructor.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Operation data created from the operation number. It supplies enr, stichwort, adresse,
    ''' sonderrechte, lat and lng to the alarm text generator and to every interface call.
    ''' </summary>
    Private einsatz As AlarmLib.Einsatzdaten

    ''' <summary>
    ''' The grids are filled here, before the form is shown. The load ends in Status_einfärben, so
    ''' the initial button states already match the grid contents.
    ''' </summary>
    Public Sub New(einsatzNr As String)
        InitializeComponent()
        einsatz = New AlarmLib.Einsatzdaten(einsatzNr)
        LoadFahrzeugeToEinsatz(einsatzNr)
    End Sub

    ''' <summary>
    ''' The order is: permission check, then the comma list of assigned callsigns, then a pass over
    ''' the vehicle table and a pass over San_UHS_EVT that both feed the same three request lists,
    ''' then sending. The dialog closes at the end whether or not any request succeeded.
    ''' </summary>
    Private Sub AlarmButton_Click(sender As Object, e As EventArgs) Handles AlarmButton.Click
        Dim Groupalarme As New List(Of Alarmierungen.GroupAlarmAlarmierung)
        Dim DiveraAlarme As New List(Of Alarmierungen.DiveraAlarmierung)
        Dim PoweralarmAlarme As New List(Of Alarmierungen.PoweralarmAlarmierung)
        Dim Zugeteilte_Fahrzeuge As String

        Dim listen_einsatz As Integer
        Dim anzahl_FZG As Integer

        ' The permission setting is read from XML. "EL / Konfi" opens the login with no preset
        ' user, and "Nur Konfi" presets the user "Konfigurator". Any other value skips the login
        ' entirely. Only a result of exactly "False" stops the alarm.
        If XML_Verarbeitung.XML_lesen("alarmberechtigung", False) = "EL / Konfi" Then
            Dim ergebnis = New Anmelden(Nothing, 0)
            ergebnis.ShowDialog()
            If ergebnis.Result() = "False" Then
                MessageBox.Show("Alarmierung nicht möglich!")
                Exit Sub
            End If
        ElseIf XML_Verarbeitung.XML_lesen("alarmberechtigung", False) = "Nur Konfi" Then
            Dim admin = New Anmelden("Konfigurator", 0)
            admin.ShowDialog()
            If admin.Result() = "False" Then
                MessageBox.Show("Alarmierung nicht möglich!")
                Exit Sub
            End If
        End If

        ' Joins the first cell of every assigned row with ", " except after the last. For rows A,
        ' B and C the result is "A, B, C". The button is only enabled when this grid has rows, so
        ' the loop normally runs at least once.
        For i = 0 To Fahrzeuge_zugeteilt_DGV.Rows.Count - 1
            If i < Fahrzeuge_zugeteilt_DGV.Rows.Count - 1 Then
                Zugeteilte_Fahrzeuge = Zugeteilte_Fahrzeuge & Fahrzeuge_zugeteilt_DGV.Rows(i).Cells(0).Value.ToString & ", "
            Else
                Zugeteilte_Fahrzeuge &= Fahrzeuge_zugeteilt_DGV.Rows(i).Cells(0).Value.ToString
            End If
        Next

        Dim vehicleIndex As Integer
        ' First pass: each assigned callsign is looked up in the current operation's vehicle
        ' table, whose name is prefixed with Einsatz_aktuell. Rows that came from San_UHS_EVT are
        ' resolved again in the second pass.
        For vehicleIndex = 0 To Fahrzeuge_zugeteilt_DGV.Rows.Count - 1
            ' Closing before opening lets Open succeed even when the previous iteration left the
            ' connection and its reader open.
            con.Close()
            con.Open()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge  where Funkruf = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex).Cells(0).Value.ToString)
            reader = cmd.ExecuteReader
            While reader.Read()
                Dim Fahrzeug_Alarmadresse = reader("Alarmadresse").ToString()
                If Not String.IsNullOrWhiteSpace(Fahrzeug_Alarmadresse) Then
                    ' The address field holds route address IDs separated by "$". Empty pieces are
                    ' dropped, so "$12$$15$" yields the IDs "12" and "15".
                    Dim zerteilteAdressListe() As String = Split(Fahrzeug_Alarmadresse, "$")
                    Dim gefilterteListe As List(Of String) = zerteilteAdressListe.Where(Function(x) Not String.IsNullOrEmpty(x)).ToList()

                    For Each alert_id In gefilterteListe

                        ' A separate connection is used because the outer reader is still open on
                        ' con while the routes are resolved.
                        Using con_funk As New OleDbConnection, cmd_funk As New OleDbCommand
                        con_funk.ConnectionString = Funkruf.con_text
                        con_funk.Open()
                        cmd_funk.Connection = con_funk
                        ' The join returns the provider, API key, label, license ID and text
                        ' schema for one address ID. Bezeichnung and ID are read with the table
                        ' prefix because both joined tables have these columns.
                        cmd_funk.CommandText = "select * from Alarmweg inner join Alarmadresse ON Alarmweg.ID = Alarmadresse.Alarmweg where Alarmadresse.ID = ?"
                        cmd_funk.Parameters.AddWithValue("?", alert_id.ToString)
                        Using reader_funk As OleDbDataReader = cmd_funk.ExecuteReader()
                        While reader_funk.Read
                            Dim anbieter = reader_funk("Anbieter").ToString
                            Dim alarmtext = reader_funk("Alarmtext").ToString
                            If anbieter.Equals("GroupAlarm") Then
                                ' GroupAlarm routes are grouped by API key, so each key yields one
                                ' request. Example: vehicle A with label L1 and vehicle B with L1
                                ' and L2 on the same key give one request with LabelIDs L1, L1, L2
                                ' (duplicates are kept) and Vehicles A:[L1] and B:[L1, L2].
                                dim gaDef= Groupalarme.FirstOrDefault(Function(o) o.APIKey = reader_funk("APIKey").ToString())
                                If gaDef IsNot Nothing Then
                                    gaDef.LabelIDs.Add(reader_funk("Alarmlabel").ToString())
                                    ' Finds this vehicle's entry when it has several addresses
                                    ' under the same key, so its labels accumulate on one Vehicle
                                    ' object.
                                    dim gafz = gaDef.Vehicles.FirstOrDefault(Function(o) o.Funkruf.Equals (Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex).Cells(0).Value.ToString()))
                                    if gafz IsNot Nothing Then 
                                        gafz.Alarmwege.add (reader_funk("Alarmlabel").ToString())
                                    else
                                        dim newfz = new Vehicle()
                                        newfz.Funkruf = Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex).Cells(0).Value.ToString()
                                        newfz.Alarmwege.add (reader_funk("Alarmlabel").ToString())
                                        gaDef.Vehicles.Add(newfz)
                                    end if
                                Else
                                    ' A new key starts a request. Fahrzeuge receives only the
                                    ' vehicle that created it; vehicles added later go only into
                                    ' Vehicles.
                                    Dim ga = New Alarmierungen.GroupAlarmAlarmierung
                                    ga.LabelIDs = New List(Of String)
                                    ga.Vehicles = New List(Of Vehicle)
                                    ga.Fahrzeuge = New List(Of String)
                                    ga.APIKey = reader_funk("APIKey").ToString
                                    ' Bezeichnung, OrgaID, AlarmwegID and the text schema come
                                    ' from the row that created the request. Later rows with the
                                    ' same key but a different route do not change them.
                                    ga.Bezeichnung = reader_funk("Alarmweg.Bezeichnung").ToString
                                    ga.OrgaID = reader_funk("LizenzID").ToString
                                    ga.LabelIDs.Add(reader_funk("Alarmlabel").ToString())
                                    ga.Fahrzeuge.Add(Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex).Cells(0).Value.ToString())
                                    ga.ENr = einsatz.enr
                                    ga.AlarmwegID = reader_funk("Alarmweg.ID").ToString()
                                    ga.Alarmtext_Schema = alarmtext
                                    dim newfz = new Vehicle()
                                    newfz.Funkruf = Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex).Cells(0).Value.ToString()
                                    newfz.Alarmwege.Add(reader_funk("Alarmlabel").ToString())
                                    ga.Vehicles.Add(newfz)
                                    Groupalarme.Add(ga)
                                End If
                            ElseIf anbieter.Equals("Divera24/7") Then
				                ' Divera routes are grouped the same way, keyed by AccessKey, with
				                ' the labels collected in RICS.
				                Dim divera = DiveraAlarme.FirstOrDefault(function (o) o.AccessKey = reader_funk("APIKey").ToString())
                                If divera IsNot Nothing then
                                    divera.RICS.Add(reader_funk("Alarmlabel").ToString())
                                     dim difz = divera.Vehicles.FirstOrDefault(Function(o) o.Funkruf.Equals (Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex).Cells(0).Value.ToString()))
                                        if difz IsNot Nothing Then 
                                            difz.Alarmwege.add (reader_funk("Alarmlabel").ToString())
                                        else
                                            dim newfz = new Vehicle()
                                            newfz.Funkruf = Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex).Cells(0).Value.ToString()
                                            newfz.Alarmwege.add (reader_funk("Alarmlabel").ToString())
                                            divera.Vehicles.Add(newfz)
                                    end if
                                Else
                                    ' The same construction as the GroupAlarm request, minus
                                    ' OrgaID. Again Fahrzeuge holds only the creating vehicle.
                                    Dim div = New Alarmierungen.DiveraAlarmierung
                                    div.RICS = New List(Of String)
                                    div.Fahrzeuge = New List(Of String)
                                    div.Vehicles = New List(Of Vehicle)
                                    div.AccessKey = reader_funk("APIKey").ToString
                                    div.Bezeichnung = reader_funk("Alarmweg.Bezeichnung").ToString
                                    div.RICS.Add(reader_funk("Alarmlabel").ToString())
                                    div.Fahrzeuge.Add(Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex).Cells(0).Value.ToString())
                                    div.ENr = einsatz.enr
                                    div.AlarmwegID = reader_funk("Alarmweg.ID").ToString()
                                    div.Alarmtext_Schema = alarmtext
                                    dim newfz = new Vehicle()
                                    newfz.Funkruf = Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex).Cells(0).Value.ToString()
                                    newfz.Alarmwege.Add(reader_funk("Alarmlabel").ToString())
                                    div.Vehicles.Add(newfz)
                                    DiveraAlarme.Add(div)
                                End If
                            ElseIf anbieter.Equals("PowerAlarm") Then
                                ' PowerAlarm rows are not grouped. Every matching row becomes its
                                ' own request with one group shortname and one vehicle, so two
                                ' vehicles on the same group produce two requests.
                                Dim pal = New Alarmierungen.PoweralarmAlarmierung
                                pal.APIKey = reader_funk("APIKey").ToString
                                pal.GroupShortname = reader_funk("Alarmlabel").ToString
                                pal.Bezeichnung = reader_funk("Alarmweg.Bezeichnung").ToString
                                pal.Fahrzeug = Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex).Cells(0).Value.ToString
                                PoweralarmAlarme.Add(pal)
                                pal.ENr = einsatz.enr
                                ' The request is already in the list, so these assignments still
                                ' reach the object that is later sent.
                                pal.AlarmwegID = reader_funk("Alarmweg.ID").ToString()
                                pal.Alarmtext_Schema = alarmtext
                            End If
                        End While
                        End Using
                        con_funk.Close()
                        End Using
                    Next
                End If
            End While
        Next
        ' The outer reader of the first pass is closed together with the connection here.
        con.Close()

        Dim vehicleIndex2 As Integer
        ' Second pass: the same route resolution for EVT units in San_UHS_EVT, filtered by type
        ' 'EVT', callsign and Einsatz_aktuell as Einsatz_ID. Its results join the same lists, so a
        ' GroupAlarm or Divera key shared by a vehicle and an EVT unit still yields one request.
        ' Any change to the first pass must be mirrored here.
        For vehicleIndex2 = 0 To Fahrzeuge_zugeteilt_DGV.Rows.Count - 1
            con.Close()
            con.Open()
            cmd.CommandText = "select * from San_UHS_EVT where Typ = 'EVT' AND Rufname = ? AND Einsatz_ID = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex2).Cells(0).Value.ToString)
            ' Concatenating "" turns a Nothing value into an empty string, so the parameter always
            ' has a value.
            cmd.Parameters.AddWithValue("?", Einsatz_aktuell & "")
            reader = cmd.ExecuteReader
            While reader.Read()
                Dim Fahrzeug_Alarmadresse = reader("Alarmadresse").ToString()
                If Not String.IsNullOrWhiteSpace(Fahrzeug_Alarmadresse) Then
                    Dim zerteilteAdressListe() As String = Split(Fahrzeug_Alarmadresse, "$")
                    Dim gefilterteListe As List(Of String) = zerteilteAdressListe.Where(Function(x) Not String.IsNullOrEmpty(x)).ToList()

                    For Each alert_id In gefilterteListe
                        ' As in the first pass, a separate connection keeps the outer reader on
                        ' con usable.
                        Using con_funk As New OleDbConnection, cmd_funk As New OleDbCommand
                        con_funk.ConnectionString = Funkruf.con_text
                        con_funk.Open()
                        cmd_funk.Connection = con_funk
                        cmd_funk.CommandText = "select * from Alarmweg inner join Alarmadresse ON Alarmweg.ID = Alarmadresse.Alarmweg where Alarmadresse.ID = ?"
                        cmd_funk.Parameters.AddWithValue("?", alert_id.ToString)
                        Using reader_funk As OleDbDataReader = cmd_funk.ExecuteReader()
                        While reader_funk.Read
                            Dim anbieter = reader_funk("Anbieter").ToString
                            Dim alarmtext = reader_funk("Alarmtext").ToString
                            If anbieter.Equals("GroupAlarm") Then
                                ' Grouping by API key continues across both passes, because the
                                ' request lists are not reset between them.
                                dim gaDef= Groupalarme.FirstOrDefault(Function(o) o.APIKey = reader_funk("APIKey").ToString())
                                If gaDef IsNot Nothing Then
                                    gaDef.LabelIDs.Add(reader_funk("Alarmlabel").ToString())
                                    dim gafz = gaDef.Vehicles.FirstOrDefault(Function(o) o.Funkruf.Equals (Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex2).Cells(0).Value.ToString()))
                                    if gafz IsNot Nothing Then 
                                        gafz.Alarmwege.add (reader_funk("Alarmlabel").ToString())
                                    else
                                        dim newfz = new Vehicle()
                                        newfz.Funkruf = Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex2).Cells(0).Value.ToString()
                                        newfz.Alarmwege.add (reader_funk("Alarmlabel").ToString())
                                        gaDef.Vehicles.Add(newfz)
                                    end if
                                Else
                                    Dim ga = New Alarmierungen.GroupAlarmAlarmierung
                                    ga.LabelIDs = New List(Of String)
                                    ga.Vehicles = New List(Of Vehicle)
                                    ga.Fahrzeuge = New List(Of String)
                                    ga.APIKey = reader_funk("APIKey").ToString
                                    ga.Bezeichnung = reader_funk("Alarmweg.Bezeichnung").ToString
                                    ga.OrgaID = reader_funk("LizenzID").ToString
                                    ga.LabelIDs.Add(reader_funk("Alarmlabel").ToString())
                                    ga.Fahrzeuge.Add(Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex2).Cells(0).Value.ToString())
                                    ga.ENr = einsatz.enr
                                    ga.AlarmwegID = reader_funk("Alarmweg.ID").ToString()
                                    ga.Alarmtext_Schema = alarmtext
                                    dim newfz = new Vehicle()
                                    newfz.Funkruf = Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex2).Cells(0).Value.ToString()
                                    newfz.Alarmwege.Add(reader_funk("Alarmlabel").ToString())
                                    ga.Vehicles.Add(newfz)
                                    Groupalarme.Add(ga)
                                End If
                            ElseIf anbieter.Equals("Divera24/7") Then
                                Dim divera = DiveraAlarme.FirstOrDefault(function (o) o.AccessKey = reader_funk("APIKey").ToString())
                                If divera IsNot Nothing then
                                    divera.RICS.Add(reader_funk("Alarmlabel").ToString())
                                     dim difz = divera.Vehicles.FirstOrDefault(Function(o) o.Funkruf.Equals (Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex2).Cells(0).Value.ToString()))
                                        if difz IsNot Nothing Then 
                                            difz.Alarmwege.add (reader_funk("Alarmlabel").ToString())
                                        else
                                            dim newfz = new Vehicle()
                                            newfz.Funkruf = Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex2).Cells(0).Value.ToString()
                                            newfz.Alarmwege.add (reader_funk("Alarmlabel").ToString())
                                            divera.Vehicles.Add(newfz)
                            end if
                                Else
                                    Dim div = New Alarmierungen.DiveraAlarmierung
                                    div.RICS = New List(Of String)
                                    div.Fahrzeuge = New List(Of String)
                                    div.Vehicles = New List(Of Vehicle)
                                    div.AccessKey = reader_funk("APIKey").ToString
                                    div.Bezeichnung = reader_funk("Alarmweg.Bezeichnung").ToString
                                    div.RICS.Add(reader_funk("Alarmlabel").ToString())
                                    div.Fahrzeuge.Add(Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex2).Cells(0).Value.ToString())
                                    div.ENr = einsatz.enr
                                    div.AlarmwegID = reader_funk("Alarmweg.ID").ToString()
                                    div.Alarmtext_Schema = alarmtext
                                    dim newfz = new Vehicle()
                                    newfz.Funkruf = Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex2).Cells(0).Value.ToString()
                                    newfz.Alarmwege.Add(reader_funk("Alarmlabel").ToString())
                                    div.Vehicles.Add(newfz)
                                    DiveraAlarme.Add(div)
                                End If
                            ElseIf anbieter.Equals("PowerAlarm") Then
                                Dim pal = New Alarmierungen.PoweralarmAlarmierung
                                pal.APIKey = reader_funk("APIKey").ToString
                                pal.GroupShortname = reader_funk("Alarmlabel").ToString
                                pal.Bezeichnung = reader_funk("Alarmweg.Bezeichnung").ToString
                                pal.Fahrzeug = Me.Fahrzeuge_zugeteilt_DGV.Rows(vehicleIndex2).Cells(0).Value.ToString
                                PoweralarmAlarme.Add(pal)
                                pal.ENr = einsatz.enr
                                pal.AlarmwegID = reader_funk("Alarmweg.ID").ToString()
                                pal.Alarmtext_Schema = alarmtext
                            End If
                        End While
                        End Using
                        con_funk.Close()
                        End Using
                    Next
                End If
            End While
        Next

        ' Counts successful triggers per request, not per vehicle. One GroupAlarm request covering
        ' five vehicles adds 1.
        anzahl_FZG = 0
        For Each Groupalarm As Alarmierungen.GroupAlarmAlarmierung In Groupalarme
            Dim groupSNT As New GroupAlarmSchnittstelle()
            Dim res_group As String
            Dim trigger_group As Boolean
            ' The text is built from this request's schema, the full list of assigned callsigns
            ' (not only this request's vehicles) and the operation data.
            res_group = AlarmLib.Alarmtext_Generieren(Groupalarm.Alarmtext_Schema, Zugeteilte_Fahrzeuge, einsatz)
            trigger_group = groupSNT.CreateGroupAlarmAlarm(res_group, einsatz.enr, einsatz.stichwort, einsatz.adresse, einsatz.lat, einsatz.lng, Groupalarm)
            If trigger_group = True Then
                anzahl_FZG += 1
            End If
        Next


        For Each Diveraalarm As Alarmierungen.DiveraAlarmierung In DiveraAlarme
            Dim diveraSNT As New DiveraSchnittstelle()
            Dim res_divera As String
            Dim trigger_divera As Boolean
            res_divera = AlarmLib.Alarmtext_Generieren(Diveraalarm.Alarmtext_Schema, Zugeteilte_Fahrzeuge, einsatz)
            ' Besides the text, Divera also receives the special-rights flag and the full callsign
            ' list as a separate argument.
            trigger_divera = diveraSNT.CreateDiveraAlarm(res_divera, einsatz.enr, einsatz.stichwort, einsatz.adresse, einsatz.sonderrechte, Zugeteilte_Fahrzeuge, einsatz.lat, einsatz.lng, Diveraalarm)
            If trigger_divera = True Then
                anzahl_FZG += 1
            End If
        Next

        For Each Poweralarm As Alarmierungen.PoweralarmAlarmierung In PoweralarmAlarme
            'Schnittstellenobjekt erstellen
            Dim palSNT As New PowerAlarmSchnittstelle()
            ' Alarmierung auslösen
            Dim res_poweralarm As String
            Dim trigger_powerlarm As Boolean
            res_poweralarm = AlarmLib.Alarmtext_Generieren(Poweralarm.Alarmtext_Schema, Zugeteilte_Fahrzeuge, einsatz)
            ' Besides the text, PowerAlarm receives only the operation number, the coordinates and
            ' the request itself.
            trigger_powerlarm = palSNT.CreatePowerAlarmAlarm(res_poweralarm, einsatz.enr, einsatz.lat, einsatz.lng, Poweralarm)
            If trigger_powerlarm = True Then
                anzahl_FZG += 1
            End If
        Next

        ' This closes con, which the last iteration of the second pass left open.
        con.Close()

        'Anzahl der Divera- und GroupAlarm-Alarmierungen (eine Alarmierung pro API-Key)
        listen_einsatz = DiveraAlarme.Count + Groupalarme.Count

        ' The dialog closes after all sends, and failed triggers raise no message here.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the operation row by ENR, then adds each vehicle and EVT unit named in its
    ''' comma-separated Fahrzeuge and EVT fields. Only units with a non-empty alarm address are
    ''' added. If several rows match, the last one's values win.
    ''' </summary>
    Private Sub LoadFahrzeugeToEinsatz(einsatzNr As String)
        Dim Fahrzeuge As String
        Dim EVT As String
        Dim Fahrzeuge_Array() As String
        Dim rufname As String
        Dim EVT_Array() As String
        Dim i As Integer

        Fahrzeugliste_DGV.Rows.Clear()

        ' Must run before cmd is used, because it attaches cmd to con and sets the connection
        ' string.
        db_connection()

        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz  where ENR = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", einsatzNr)
        reader = cmd.ExecuteReader
        While reader.Read
            Fahrzeuge = reader("Fahrzeuge").ToString()
            EVT = reader("EVT").ToString()
        End While
        ' The split does not trim. "A, B" yields "A" and " B", and each piece must match Funkruf
        ' exactly as stored.
        Fahrzeuge_Array = Split(Fahrzeuge, ",")
        For i = 0 To Fahrzeuge_Array.Length - 1
            rufname = Fahrzeuge_Array(i)
            con.Close()
            con.Open()
            ' Units without an alarm address are left out, so only units that can actually be
            ' alerted show up.
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge  where Funkruf = ? AND Alarmadresse <> ''"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", rufname)
            reader = cmd.ExecuteReader
            While reader.Read
                ' The column order is callsign, type, status, address. The move methods copy cells
                ' 0 to 3, Status_einfärben reads cell 2 and the alarm code reads cell 0.
                Fahrzeugliste_DGV.Rows.Add(reader("Funkruf").ToString(), reader("Typ").ToString(), reader("Status").ToString(), reader("Alarmadresse").ToString())
            End While
            con.Close()
            reader.Close()
        Next
        EVT_Array = Split(EVT, ",")
        For i = 0 To EVT_Array.Length - 1
            rufname = EVT_Array(i)
            con.Close()
            con.Open()
            ' The EVT units come from the shared San_UHS_EVT table, limited to the current
            ' Einsatz_aktuell and type 'EVT'.
            cmd.CommandText = "select * from San_UHS_EVT  where Rufname = ? and Einsatz_ID = ? and Typ ='EVT' and Alarmadresse <> ''"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", rufname)
            cmd.Parameters.AddWithValue("?", Einsatz_aktuell & "")
            reader = cmd.ExecuteReader
            While reader.Read
                ' The type column is filled with the literal "EVT" instead of a database value.
                Fahrzeugliste_DGV.Rows.Add(reader("Rufname").ToString(), "EVT", reader("Status").ToString(), reader("Alarmadresse").ToString())
            End While
            con.Close()
            reader.Close()
        Next
        ' Colours the status cells, sorts the list and sets the buttons for the freshly loaded
        ' grid.
        Call Status_einfärben(Fahrzeugliste_DGV)
    End Sub

    ''' <summary>
    ''' Sets up the shared connection and command that every query in this dialog runs on.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    ''' <summary>
    ''' Colours the status cell of each row with the colour for digits 0 to 9 and leaves other
    ''' values unchanged. It then sorts by callsign and clears the selection. The buttons are set
    ''' from the row counts of both grids, whichever grid was passed, so any call refreshes all
    ''' button states.
    ''' </summary>
    Sub Status_einfärben(ByVal dgv As DataGridView)
        'Farben festlegen
        For Each element As DataGridViewRow In dgv.Rows
            Select Case element.Cells(2).Value.ToString
                Case "1"
                    element.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("1")
                Case "2"
                    element.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("2")
                Case "3"
                    element.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("3")
                Case "4"
                    element.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("4")
                Case "5"
                    element.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("5")
                Case "6"
                    element.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("6")
                Case "7"
                    element.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("7")
                Case "8"
                    element.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("8")
                Case "9"
                    element.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("9")
                Case "0"
                    element.Cells(2).Style.BackColor = Fahrzeuge.get_farbe("0")
            End Select
        Next
        ' The callsigns are sorted as text, so "10" sorts before "9".
        dgv.Sort(dgv.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        dgv.ClearSelection()
        ' Assigned rows enable alarming and moving back. An empty assigned grid disables the alarm
        ' button.
        If Me.Fahrzeuge_zugeteilt_DGV.Rows.Count > 0 Then
            Me.AlarmButton.Enabled = True
            Me.UnitMoveLeftButton.Enabled = True
            Me.MoveAllLeftButton.Enabled = True
        Else
            Me.AlarmButton.Enabled = False
            Me.UnitMoveLeftButton.Enabled = False
            Me.MoveAllLeftButton.Enabled = False
        End If

        If Me.Fahrzeugliste_DGV.Rows.Count > 0 Then
            Me.UnitMoveRightButton.Enabled = True
            Me.MoveAllRightButton.Enabled = True
        Else
            Me.UnitMoveRightButton.Enabled = False
            Me.MoveAllRightButton.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected rows into the assigned grid. Going from the last selected entry to the
    ''' first keeps the not-yet-visited entries of SelectedRows at their positions when a row is
    ''' removed.
    ''' </summary>
    Private Sub move_right()
        Dim Zeilenanzahl As Integer
        Zeilenanzahl = Fahrzeugliste_DGV.SelectedRows.Count - 1
        For i = Zeilenanzahl To 0 Step -1
            ' Status 6 needs confirmation. The dialog's default button is No, and answering No
            ' leaves the row where it is.
            If CDbl(Fahrzeugliste_DGV.SelectedRows(i).Cells(2).Value) = 6 Then
                If MessageBox.Show("Das Fahrzeug " & Fahrzeugliste_DGV.SelectedRows(i).Cells(0).Value.ToString & " (" & Fahrzeugliste_DGV.SelectedRows(i).Cells(1).Value.ToString & ")" & vbNewLine & "befindet sich im Status 6 (Nicht Einsatzbereit)" & vbNewLine & "Wollen Sie es trotzdem alarmieren?",
                               Fahrzeugliste_DGV.SelectedRows(i).Cells(0).Value.ToString & " Nicht Einsatzbereit",
                               MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question,
                               MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Continue For
                End If
            End If
            ' All four cells are copied before the source row is removed, keeping the column
            ' layout that the other methods expect.
            Fahrzeuge_zugeteilt_DGV.Rows.Add(Fahrzeugliste_DGV.SelectedRows(i).Cells(0).Value, Fahrzeugliste_DGV.SelectedRows(i).Cells(1).Value, Fahrzeugliste_DGV.SelectedRows(i).Cells(2).Value, Fahrzeugliste_DGV.SelectedRows(i).Cells(3).Value)
            Fahrzeugliste_DGV.Rows.RemoveAt(Fahrzeugliste_DGV.SelectedRows(i).Index)
        Next
        ' Both grids are refreshed so that the colours, the sort order and all five buttons match
        ' the new contents.
        Call Status_einfärben(Fahrzeuge_zugeteilt_DGV)
        Call Status_einfärben(Fahrzeugliste_DGV)
        Fahrzeugliste_DGV.ClearSelection()
        Fahrzeuge_zugeteilt_DGV.ClearSelection()
    End Sub

    Private Sub UnitMoveRightButton_Click(sender As Object, e As EventArgs) Handles UnitMoveRightButton.Click
        move_right()
    End Sub

    ''' <summary>
    ''' Returns the selected assigned rows to the left grid, iterating backwards for the same reason
    ''' as move_right. No status check is made in this direction.
    ''' </summary>
    Private Sub move_left()
        Dim Zeilenanzahl As Integer
        Zeilenanzahl = Fahrzeuge_zugeteilt_DGV.SelectedRows.Count - 1
        For i = Zeilenanzahl To 0 Step -1
            Fahrzeugliste_DGV.Rows.Add(Fahrzeuge_zugeteilt_DGV.SelectedRows(i).Cells(0).Value, Fahrzeuge_zugeteilt_DGV.SelectedRows(i).Cells(1).Value, Fahrzeuge_zugeteilt_DGV.SelectedRows(i).Cells(2).Value, Fahrzeuge_zugeteilt_DGV.SelectedRows(i).Cells(3).Value)
            Fahrzeuge_zugeteilt_DGV.Rows.RemoveAt(Fahrzeuge_zugeteilt_DGV.SelectedRows(i).Index)
        Next
        Call Status_einfärben(Fahrzeuge_zugeteilt_DGV)
        Call Status_einfärben(Fahrzeugliste_DGV)
    End Sub

    Private Sub MoveAllLeftButton_Click(sender As Object, e As EventArgs) Handles MoveAllLeftButton.Click
        ' Copies every assigned row back and then clears the grid. Unlike move_right, neither
        ' "move all" button asks about status 6.
        For Each dgvrow As DataGridViewRow In Fahrzeuge_zugeteilt_DGV.Rows
            Fahrzeugliste_DGV.Rows.Add(dgvrow.Cells(0).Value, dgvrow.Cells(1).Value, dgvrow.Cells(2).Value, dgvrow.Cells(3).Value)
        Next
        Fahrzeuge_zugeteilt_DGV.Rows.Clear()
        Call Status_einfärben(Fahrzeuge_zugeteilt_DGV)
        Call Status_einfärben(Fahrzeugliste_DGV)
    End Sub

    Private Sub UnitMoveLeftButton_Click(sender As Object, e As EventArgs) Handles UnitMoveLeftButton.Click
        move_left()
    End Sub

    Private Sub MoveAllRightButton_Click(sender As Object, e As EventArgs) Handles MoveAllRightButton.Click
        ' Moves every listed unit into the assigned grid, including units in status 6.
        For Each dgvrow As DataGridViewRow In Fahrzeugliste_DGV.Rows
            Fahrzeuge_zugeteilt_DGV.Rows.Add(dgvrow.Cells(0).Value, dgvrow.Cells(1).Value, dgvrow.Cells(2).Value, dgvrow.Cells(3).Value)
        Next
        Fahrzeugliste_DGV.Rows.Clear()
        Call Status_einfärben(Fahrzeuge_zugeteilt_DGV)
        Call Status_einfärben(Fahrzeugliste_DGV)
    End Sub

    ''' <summary>
    ''' A double-click moves the whole current selection, not only the clicked row.
    ''' </summary>
    Private Sub Fahrzeuge_zugeteilt_DGV_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Fahrzeuge_zugeteilt_DGV.CellMouseDoubleClick
        If Me.Fahrzeuge_zugeteilt_DGV.SelectedRows.Count > 0 Then
            move_left()
        End If
    End Sub

    ''' <summary>
    ''' The same applies here, and it goes through move_right, so the status 6 confirmation still
    ''' applies.
    ''' </summary>
    Private Sub Fahrzeugliste_DGV_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Fahrzeugliste_DGV.CellMouseDoubleClick
        If Me.Fahrzeugliste_DGV.SelectedRows.Count > 0 Then
            move_right()
        End If
    End Sub
End Class
