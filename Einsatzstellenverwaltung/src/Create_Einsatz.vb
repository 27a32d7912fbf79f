' Creates a new operation in an OLE DB database from values set on the public properties. It adds
' one row to Einsatz and one to Checklist, creates a family of per-operation tables whose names
' begin with ENR, copies the AB and Funkruf tables, and adds a main-operation row with ENR 0.
' Callers fill _Con, ENR and the address and time fields, then call create. The progress property
' raises progress_changed at each stage from 0 to 100. Coordinates come from Lat and Lng, or from
' Geocoding.Geocode when either is empty, and are written to the main-operation row.
Imports GMap.NET

Public Class Create_Einsatz
    ''' <summary>
    ''' Raised from the progress setter on the thread that runs create, so handlers run between
    ''' database steps and delay the next step until they return.
    ''' </summary>
    Public Event progress_changed(ByVal Progress As Integer)

    Private _progress As Integer = 0

    ''' <summary>
    ''' Every assignment raises progress_changed, even when the new value equals the old one; create
    ''' sets values 0, 5, 10 … 100, and sets 100 only after the last database statement.
    ''' </summary>
    Public Property progress() As Integer
        Get
            Return _progress
        End Get

        Set(ByVal value As Integer)
            _progress = value
            RaiseEvent progress_changed(_progress)
        End Set
    End Property

    ''' <summary>
    ''' Connection string copied into con at the start of every create call.
    ''' </summary>
    Public Property _Con As String
    ''' <summary>
    ''' Prefix of every per-operation table name, built by Tabelle, and the ID of the Checklist row.
    ''' </summary>
    Public Property ENR As String
    Public Property Straße As String
    Public Property Ort As String
    Public Property Anfangzeit As String
    Public Property Einsatzleiter As String
    Public Property Alarmstichwort As String
    Public Property Wetter As String
    Public Property Disponent As String
    Public Property Lat As String
    Public Property Lng As String
    ''' <summary>
    ''' Written into the Einsatz insert as Boolean text, True or False, placed directly in the SQL
    ''' rather than bound as a parameter.
    ''' </summary>
    Public Property koord_abfrage As Boolean

    ''' <summary>
    ''' Becomes True only after every database step in create has finished; if any step throws, it
    ''' keeps its previous value.
    ''' </summary>
    Public Done As Boolean = False
    ''' <summary>
    ''' When True, create calls Funkruf.einsatz_öffnen with ENR after Done has been set, so an
    ''' exception there leaves Done True.
    ''' </summary>
    Public einsatz_Öffnen As Boolean = False

    ''' <summary>
    ''' One connection and one command per instance, shared by every statement in create; each
    ''' statement overwrites CommandText, so parameters are cleared before and after parameterised
    ''' statements.
    ''' </summary>
    Dim con As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand

    Dim reader As OleDb.OleDbDataReader

    ''' <summary>
    ''' Builds a bracketed table name from ENR plus a suffix, e.g. ENR "12" with "_Status" gives
    ''' "[12_Status]". A bracket inside the name would end the quoted identifier early, so any "["
    ''' or "]" is rejected with an ArgumentException before SQL is built.
    ''' </summary>
    Private Function Tabelle(ByVal suffix As String) As String
        Dim name As String = ENR & suffix
        If name.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Ungültige Einsatznummer: " & ENR)
        End If
        Return "[" & name & "]"
    End Function


    ''' <summary>
    ''' Runs every step on one connection and one shared command in a fixed order. If a step throws,
    ''' the earlier rows and tables stay in the database, Done stays False and the connection is
    ''' closed.
    ''' </summary>
    Public Sub create()
        Try
        con.ConnectionString = _Con
        cmd.Connection = con

        ' Closing an already closed OleDbConnection does nothing, so this lets Open succeed
        ' whether or not an earlier call left the connection open.
        con.Close()
        con.Open()


        '' Haupteinsatz anlegen (Einsatz Tabelle):
        cmd.CommandText = "insert into Einsatz (Straße, ort, Einsatzbeginn, Einsatzleiter, Witterung, Einsatznummer, Alarmstichwort, erstelltvon, koord_abfrage) values (?, ?, ?, ?, ?, ?, ?, ?, " & koord_abfrage & ")"
        ' OleDb binds "?" placeholders by position, not by name, so the order of the following
        ' AddWithValue calls must match the column list; Disponent fills erstelltvon. A Nothing
        ' property is stored as an empty string.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Straße", If(Straße, ""))
        cmd.Parameters.AddWithValue("@Ort", If(Ort, ""))
        cmd.Parameters.AddWithValue("@Anfangzeit", If(Anfangzeit, ""))
        cmd.Parameters.AddWithValue("@Einsatzleiter", If(Einsatzleiter, ""))
        cmd.Parameters.AddWithValue("@Wetter", If(Wetter, ""))
        cmd.Parameters.AddWithValue("@ENR", If(ENR, ""))
        cmd.Parameters.AddWithValue("@Alarmstichwort", If(Alarmstichwort, ""))
        cmd.Parameters.AddWithValue("@Disponent", If(Disponent, ""))
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        ' First progress event, raised only after the Einsatz row has been inserted.
        progress = 0


        ' Tabelle für Einsatzdaten anlegen: 
        cmd.CommandText = "CREATE TABLE " & Tabelle("") & " (Von Varchar(255), An Varchar(255), Meldung ntext, Zeit DATETIME, Disponent Varchar(20), Typ Varchar(50), editable  bit, ID AUTOINCREMENT primary Key, ENR varchar(10) ,created varchar(255), edit varchar(255), del varchar(255),order_zeit DATETIME, Verweis varchar(255))"
        cmd.ExecuteNonQuery()


        'Tabelle Status anlegen, muss nach der Haupteinsatz Tabelle erstellt werden:
        cmd.CommandText = "CREATE TABLE " & Tabelle("_Status") & " (ID AUTOINCREMENT primary Key, Funkrufname varchar(255), Status varchar(1), Uhrzeit varchar(10), ENR varchar(10))"
        cmd.ExecuteNonQuery()
        progress = 5

        ''Einsatztabelle für den Einsatzinhalt erstellen. Notwendig um mehrere Einsätze gleichzeitig anzulegen:
        cmd.CommandText = "CREATE TABLE " & Tabelle("_Einsatz") & " (ENR short, Straße Varchar(255), Ort Varchar(255), Priorität Varchar(50), Aufgabe varchar(255), Alarmstichwort varchar(255), Fahrzeuge ntext, Anfang Varchar(30), Ende Varchar(30), Status Varchar(50), Disponent Varchar(255), erstelltvon Varchar(255), SoSi bit, Bemerkungen ntext, altefz ntext, melder varchar(255), telefonnummer varchar(255), abschnittsleiter varchar(255), Lat varchar(255), Lng varchar(255), Einsatzart Varchar(255), Transportziel Varchar(255), Zielort Varchar(255), Zielstraße Varchar(255), Patienten Varchar(255), PersonName Varchar(255), Geschlecht Varchar(255), PatAlter Varchar(3), Suchgrund Varchar(255), Medis ntext, Anzahlvermisste Varchar(3),EVT ntext, alteEVT ntext, koord_abfrage BIT)"
        cmd.ExecuteNonQuery()

        ''Taktische Zeichen anlegen: 
        cmd.CommandText = "CREATE TABLE " & Tabelle("_tblTaktZeichen") & " (AutoID AUTOINCREMENT primary Key, ID short, Polygon_ID short, Typ Varchar(255), Name Varchar(255), Bild Varchar(255), lat Varchar(255), lng Varchar(255), Forecolor Varchar(255), Backcolor Varchar(255), Radius Varchar(255))"
        cmd.ExecuteNonQuery()

        progress = 10

        cmd.CommandText = "CREATE TABLE " & Tabelle("_alarmierteSchleifen") & " (ID AUTOINCREMENT primary Key, Name Varchar(255), Schleife Varchar(255), Uhrzeit Varchar(20))"
        cmd.ExecuteNonQuery()

        '' Lagemeldung Tabelle anlegen:
        cmd.CommandText = "CREATE TABLE " & Tabelle("_Lagemeldung") & " (ID AUTOINCREMENT primary Key, ENR short, Von Varchar(255), Uhrzeit Varchar(10), Zeit DATETIME, Datum Varchar(20), wiegemeldet bit, GSG bit, UNNR Varchar(7), GSGNR Varchar(4), GSGtext ntext, FW bit, RD bit, POL bit, THW bit, DLRG bit, Stadtwerke bit, DBNot bit, KMRD bit, Seelsorge bit, Rettungshundestaffel bit, Wasserwacht bit, Verletzte Varchar(5), Vermgesucht Varchar(5), Vermgefunden Varchar(5), Tote Varchar(5), Betroffene Varchar(5), keine_Sichtung bit, erste_Sichtung bit, zweite_Sichtung bit, Sicht_NA bit, Sicht_RA bit, Sicht_FW bit, Sicht_LNA bit, Schwarz1 Varchar(5), Rot1 Varchar(5), Gelb1 Varchar(5), Grün1 Varchar(5), Blau1 varchar(5), Schwarz2 Varchar(5), Rot2 Varchar(5), Gelb2 Varchar(5), Grün2 Varchar(5),Blau2 Varchar(5), Lagetext ntext, MANVLSTinfo bit, MANVLSTzeit varchar(20), erstelltvon varchar(255), gesamtStärke Varchar(255), aktuelleStärke Varchar(255), Nachforderung ntext);"
        cmd.ExecuteNonQuery()

        progress = 15

        ''Voranmeldung Tabelle anlegen:
        cmd.CommandText = "Create TABLE " & Tabelle("_Voranmeldung") & " (ID AUTOINCREMENT primary Key, Funkrufname Varchar(255), Typ Varchar(255), Krankenhaus Varchar(255), Ort Varchar(255), Straße Varchar(255), Telefonnummer1 Varchar(255), Telefonnummer2 Varchar(255), eintreffenin Varchar(255), eintreffenum Varchar(255), Bereich Varchar(255), PatNR Varchar(255), PersonName Varchar(255), Geschlecht Varchar(255), PatAlter Varchar(255), Geburtstag Varchar(255), Funkschlüssel Varchar(255), Diagnose Varchar(255), beatmet Varchar(255), intensivpflichtig bit, KHinformiert Date, KHAntwort Varchar(255), RDinformiert Date, erstelltvon Varchar(255), Uhrzeit Date)"
        cmd.ExecuteNonQuery()

        ''Atemschutz für den Einsatz anlegen:
        cmd.CommandText = "CREATE TABLE " & Tabelle("_Atemschutz") & " (ID AUTOINCREMENT primary Key, Trupp_ID integer, Trupp Varchar(255),Einsatz integer,Kanal Varchar(255), Beginn Varchar(255),Truppführer Varchar(255),TFAnfangsdruck Varchar(20),TFZiel Varchar(20),TFRückmarsch Varchar(20),TFEnde Varchar(20),Truppmann1 Varchar(255),TM1Anfangsdruck Varchar(20),TM1Ziel Varchar(20),TM1Rückmarsch Varchar(20),TM1Ende Varchar(20),Truppmann2 Varchar(255), TM2Anfangsdruck Varchar(20),TM2Ziel Varchar(20), TM2Rückmarsch Varchar(20), TM2Ende Varchar(20),Bemerkung ntext, Richtung Varchar(255), niedrigsterWert Varchar(20), Fahrzeug Varchar(255), AnfangZeit Varchar(30), ZielZeit Varchar(30), RückZeit Varchar(30), EndeZeit Varchar(30), Aufgabe ntext, Einsatzziel ntext, Atemschutznotfall bit,Teamname Varchar(255), Bar Varchar(3));"
        cmd.ExecuteNonQuery()

        progress = 20

        ''Meldungsinhalt für den Einsatz anlegen:
        cmd.CommandText = "CREATE TABLE " & Tabelle("_Meldung") & " (ID AUTOINCREMENT primary Key, Aufnahmevermerk varchar(255), Beförderungsvermerk varchar(255), Eingang_RB bit, Eingang_NR varchar(255), Ausgang_RB bit, Ausgang_NR varchar(255), Funkruf varchar(255), Spruchkopf varchar(255), Vorrangstufe varchar(255), Anschrift varchar(255), Gesprächsnotiz bit, Inhalt ntext, Abfassungszeit varchar(255), Absender varchar(255), Quittung varchar(255), Quittung_Uhrzeit varchar(255), Quittung_Zeichen varchar(255), vermerke ntext, Meldung_an ntext, gelesen ntext, Zeichen varchar(255), Funktion varchar(255));"
        cmd.ExecuteNonQuery()

        'Tabelle Patientendoku anlegen:
        cmd.CommandText = "CREATE TABLE " & Tabelle("_Patientendokumentation") & " (ID AUTOINCREMENT primary Key, ENR varchar(10), Anfang varchar(255), Helfer ntext, Fahrzeug varchar(255), PatID LONG, nachname varchar(255), vorname varchar(255), geb varchar(255), geschlecht varchar(255), Straße varchar(255), Ort varchar(255), PLZ varchar(5), Diagnose varchar(255), Sichtung varchar(255), Bemerkung ntext, Transportziel varchar(255), verbrauch ntext,u18 bit, erstelltvon varchar(100), Ende varchar(20), UHS varchar(255), Transportfz varchar(255));"
        cmd.ExecuteNonQuery()
        progress = 25

        ''Tabelle Betroffenendokumentation anlegen:
        cmd.CommandText = "CREATE TABLE " & Tabelle("_Betroffenendokumentation") & " (ID AUTOINCREMENT primary Key, ENR varchar(10), Anfang varchar(255), Fundort  varchar(255), Sammelstelle  varchar(255), PatID LONG, nachname varchar(255), vorname varchar(255), geb varchar(255), geschlecht varchar(255), Straße varchar(255), Ort varchar(255), PLZ varchar(5), nat ntext, Transportziel varchar(255), verbleib varchar(255), Bemerkung ntext, benötigt ntext, verbrauch ntext, u18 bit, erstelltvon varchar(100), Ende varchar(20), Transportfz varchar(255));"
        cmd.ExecuteNonQuery()


        ''Tabelle Einsatzkräfte anlegen:
        cmd.CommandText = "CREATE TABLE " & Tabelle("_Einsatzkräfte") & " (ID AUTOINCREMENT primary Key, Name varchar(255), Funktion varchar(255), Fahrzeug varchar(255), Wehr varchar(255),  Stadt varchar(255), Bereitschaft varchar(255), Organisation varchar(255), Disponent varchar(255), Zeit Date, Endzeit Date, BOSTyp varchar(255), Helfer_ID Integer );"
        cmd.ExecuteNonQuery()

        progress = 30

        ''Tabelle Verbrauch anlegen:
        cmd.CommandText = "CREATE TABLE " & Tabelle("_Verbrauch") & " (ID AUTOINCREMENT primary Key, ENR varchar(10), Anzahl varchar(255), Mengeneinheit varchar(255), Material varchar(255),  FZ varchar(255), Datum Date, Organisation varchar(255), Dispo varchar(255), Bemerkung ntext);"
        cmd.ExecuteNonQuery()

        ''Tabelle Suchhunde anlegen:
        cmd.CommandText = "CREATE TABLE " & Tabelle("_Hunde") & " (ID AUTOINCREMENT primary Key, ENR varchar(10), Beginn Date, Teamname varchar(255), Hundeführer varchar(255),  Einsatzhelfer varchar(255), Hund varchar(255), Kanal varchar(255), Auftrag varchar(255), Hundeart varchar(255), Bemerkung ntext, Ende varchar(255), Einsatzstatus varchar(255), Funkruf varchar(255), Pausen varchar(255), Suchgebiet ntext, läuft varchar(255),Suchzone varchar(255), zumSuchgebiet varchar(255), vomSuchgebiet varchar(255), zeigtan varchar(255), Persongefunden varchar(255), sonstigerHelfer varchar(255), Suchende Varchar(255), Personzeit Varchar(255));"
        cmd.ExecuteNonQuery()

        progress = 35

        ''Tabelle Schäden anlegen:
        cmd.CommandText = "CREATE TABLE " & Tabelle("_Schäden") & " (ID AUTOINCREMENT primary Key, Schadenskonto varchar(255), Schaden varchar(255),Bemerkung varchar(255), erstellt_von varchar(255));"
        cmd.ExecuteNonQuery()

        ''Tabelle gesperrt anlegen:
        cmd.CommandText = "Create TABLE " & Tabelle("_Gesperrt") & " (ID Varchar(255), Name Varchar(255), Status bit)"
        cmd.ExecuteNonQuery()

        progress = 40

        ''Tabelle Wecker anlegen:
        cmd.CommandText = "Create TABLE " & Tabelle("_Wecker") & " (ID AUTOINCREMENT primary Key, WeckerID Varchar(255), Zeit Date, Bemerkung ntext, Status Varchar(255), Dispo Varchar(255), gelöscht bit, bearbeitet_um Date, bearbeitet_von Varchar(255))"
        cmd.ExecuteNonQuery()

        ''Tabelle Taucher anlegen:
        cmd.CommandText = "Create TABLE " & Tabelle("_Taucher") & " (ID AUTOINCREMENT primary Key, ENR varchar(10), Funkruf Varchar(255), Beginn Date, Boot varchar(255), Kanal varchar(255), Gewässer varchar(255), Aufgabe varchar(255), Truppname varchar(255), Taucheinsatzführer varchar(255), Lufttemperatur varchar(255), Wassertemperatur varchar(255), Strömung varchar(255), Tauchtiefe varchar(255), ET1Name varchar(255), ET1Signalmann varchar(255), ET1Tauchgerät varchar(255), ET1Bar varchar(255), ET1Tauchdauer varchar(255), ET1Einstiegszeit varchar(255), ET1Ausstiegszeit varchar(255),  ET1Status varchar(255), ET1Druckende varchar(255), ET2Name varchar(255), ET2Signalmann varchar(255), ET2Bar varchar(255), ET2Tauchgerät varchar(255), ET2Tauchdauer varchar(255), ET2Einstiegszeit varchar(255), ET2Ausstiegszeit varchar(255),  ET2Status varchar(255), ET2Druckende varchar(255), STName varchar(255), STSignalmann varchar(255), STBar varchar(255), STTauchgerät varchar(255),  STTauchdauer varchar(255), STEinstiegszeit varchar(255), STAusstiegszeit varchar(255),  STStatus varchar(255), STDruckende varchar(255), Bemerkung ntext, Einsatzstatus varchar(255), Anfang varchar(255), Zielerreicht varchar(255), Ende varchar(255))"
        cmd.ExecuteNonQuery()

        progress = 45

        ''Gefahrgut Tabelle anlegen:
        cmd.CommandText = "Create TABLE " & Tabelle("_Stoffinfo") & " (ID AUTOINCREMENT primary Key, ENR varchar(10), Datum Date, Gefahrennummer varchar(10), UNNummer varchar(10),Stoffname ntext, AGWWert varchar(255), TRKWert varchar(255), ETWWert varchar(255), Hautresorptiv bit, Sensiblisierend bit, Geruchswelle varchar(255), HazchemCode varchar(255), Hommel varchar(255), Nuessler varchar(255), KuehnBirett varchar(255), Sonstiger1Name varchar(255), Sonstiger1Wert varchar(255), Sonstiger2Name varchar(255), Sonstiger2Wert varchar(255), Sonstiger3Name varchar(255), Sonstiger3Wert varchar(255), Fachberater bit, TUIS bit, FSD bit, WSPOL bit, Begleitpapier bit, Zuendtemperatur varchar(255), Flammpunkt varchar(255), VBFKlasse varchar(255), Gemischvon varchar(255), Gemischbis varchar(255), giftig varchar(255), gesundheitsschaedlich bit, aetzend bit, reizend bit, explosionsgefaehrlich bit ,brandfoerdernd bit,  entzuendlich varchar(255), radioaktiv bit, krebserzeugend bit, fortpfplanzungsgefaehrdend bit, ergbutveraendernd bit, umweltgefaehrlich bit, infektioes bit, ReaktionWasser bit, wassergefaehrdend bit, WGK varchar(255),  Wasser varchar(255), Stoffart varchar(255), Menge varchar(255), Erstelltvon varchar(255), Gesundheitsgefahr varchar(255), Brandgefahr varchar(255), Reaktionsgefahr varchar(255),BesondereAnweisungen varchar(255))"
        cmd.ExecuteNonQuery()

        ''Abschnittsbildung und Fahrzeugeliste kopieren, damit diese für jeden Einsatz individuell gepflegt werden können:
        cmd.CommandText = "SELECT * INTO " & Tabelle("_AB") & " FROM AB"
        cmd.ExecuteNonQuery()

        ' The copied _Fahrzeuge table is the one reset by the update further down, so this copy
        ' must come first.
        cmd.CommandText = "SELECT * INTO " & Tabelle("_Fahrzeuge") & " FROM Funkruf"
        cmd.ExecuteNonQuery()

        progress = 50

        ''Hauptteinsatz als neuen Eintrag anlegen
        cmd.CommandText = "insert into " & Tabelle("_Einsatz") & " (ENR,Straße, Ort, Priorität, Aufgabe, Alarmstichwort, Fahrzeuge, Anfang, Status, Einsatzart, erstelltvon) values ('0', ?, ?, 'hoch', '', ?, '', ?, 'Haupteinsatz', 'Einsatz', ? )"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Straße", If(Straße, ""))
        cmd.Parameters.AddWithValue("@Ort", If(Ort, ""))
        cmd.Parameters.AddWithValue("@Alarmstichwort", If(Alarmstichwort, ""))
        cmd.Parameters.AddWithValue("@Anfangzeit", If(Anfangzeit, ""))
        cmd.Parameters.AddWithValue("@Disponent", If(Disponent, ""))
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()

        progress = 60

        'Checklist-Datensatz anlegen:
        cmd.CommandText = "insert into Checklist (ID) values (?)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@ENR", If(ENR, ""))
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()

        progress = 70

        ''Status der Fahrzeuge der Einsatztabelle zurücksetzen, da die Feuerwache vorher im Einsatz gewesen sein kann.
        cmd.CommandText = "update " & Tabelle("_Fahrzeuge") & "  set Standort = 'Wache', Status = '2', Besatzung = ''"
        cmd.ExecuteNonQuery()
        ' The connection is closed before coordinates are looked up, so it stays closed while the
        ' geocoding call runs.
        con.Close()

        progress = 80

        ''Geocoding-Check, ob Geocoding durchgeführt werden soll:
        Dim tempPoint As PointLatLng?
        ' In VB, a Nothing string compares equal to "", so an unset Lat or Lng also leads to
        ' geocoding. Example: Lat filled and Lng empty ignores Lat and geocodes Straße and Ort
        ' joined by one space.
        If Not Lat = "" And Not Lng = "" Then
            ' CSng converts the text using the current culture and keeps single precision, about
            ' seven significant digits.
            tempPoint = New PointLatLng(CSng(Lat), CSng(Lng))
        Else
            ' The second argument is passed as a caller label; when Geocode returns Nothing, no
            ' coordinates are stored.
            tempPoint = Geocoding.Geocode(Straße & " " & Ort, "Haupteinsatz erstellen")
        End If

        ' A Nullable PointLatLng compared with Nothing tests HasValue, so .Value below is read
        ' only when a point exists.
        If Not tempPoint Is Nothing Then
            ' Reopened because the connection was closed before the lookup.
            con.Close()
            con.Open()

            ''Koordinaten des Haupteinsatzes speichern:
            cmd.CommandText = "update " & Tabelle("_Einsatz") & " set lat = '" & tempPoint.Value.Lat & "', lng = '" & tempPoint.Value.Lng & "' where ENR = 0"
            cmd.ExecuteNonQuery()
            con.Close()
        End If


        progress = 90


        ' Reached with the connection closed on both branches, so it has to be opened again for
        ' the lock entry.
        con.Close()
        con.Open()

        'Eintrag, dass Einsatz aktuell bearbeitet wird, anlegen, da neuer Einsatz:
        cmd.CommandText = "insert into " & Tabelle("_gesperrt") & " (ID, Status) values ('Einsatzbearbeitung0', '0' )"
        cmd.ExecuteNonQuery()

        con.Close()
        progress = 100
        ' Set before the optional open call, so callers see Done True even if opening the
        ' operation fails afterwards.
        Done = True

        If einsatz_Öffnen = True Then
            Funkruf.einsatz_öffnen(ENR.ToString)
        End If
        Finally
            ' Runs on success and on any exception, so the connection is never left open by
            ' create; closing it again after the earlier Close is harmless.
            con.Close()
        End Try

    End Sub


End Class
