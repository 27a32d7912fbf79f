Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Text

''' <summary>
''' Builds alarm message text from the data of one operation. Einsatzdaten collects the operation's
''' fields into private fields behind read-only properties, either from a row of the current
''' operation table or from fixed example values. Alarmtext_Generieren then copies a template and
''' replaces each $ placeholder with the matching property or with the vehicle string it is given.
''' Some placeholders start with the text of others, so the order of the replacements matters.
''' </summary>
Public Module AlarmLib

    ''' <summary>
    ''' Values are set only by the constructors, so an instance cannot be changed after it is built.
    ''' </summary>
    Public Class Einsatzdaten
        ''' <summary>
        ''' Holds the number passed to the constructor; enr returns enr_p instead, which is filled
        ''' from the ENR column of the row that was read.
        ''' </summary>
        Private einsatznr_p As String
        Public ReadOnly Property enr As String
            Get
                Return enr_p
            End Get
        End Property
        Public ReadOnly Property stichwort As String
            Get
                Return stichwort_p
            End Get
        End Property
        Public ReadOnly Property adresse As String
            Get
                Return adresse_p
            End Get
        End Property
        Public ReadOnly Property prio As String
            Get
                Return prio_p
            End Get
        End Property
        Public ReadOnly Property fahrzeugListe As String
            Get
                Return fahrzeugListe_p
            End Get
        End Property
        Public ReadOnly Property bemerkung As String
            Get
                Return bemerkung_p
            End Get
        End Property
        Public ReadOnly Property lat As String
            Get
                Return lat_p
            End Get
        End Property
        Public ReadOnly Property lng As String
            Get
                Return lng_p
            End Get
        End Property
        ''' <summary>
        ''' Feeds both $SR_WAHR and $SR in Alarmtext_Generieren.
        ''' </summary>
        Public ReadOnly Property sonderrechte As Boolean
            Get
                Return sonderrechte_p
            End Get
        End Property
        Public ReadOnly Property aufgabe As String
            Get
                Return aufgabe_p
            End Get
        End Property
        Public ReadOnly Property melder As String
            Get
                Return melder_p
            End Get
        End Property
        Public ReadOnly Property abschnittsleiter As String
            Get
                Return abschnittsleiter_p
            End Get
        End Property
        Public ReadOnly Property einsatzart As String
            Get
                Return einsatzart_p
            End Get
        End Property
        Public ReadOnly Property transportziel As String
            Get
                Return transportziel_p
            End Get
        End Property
        Public ReadOnly Property zielort As String
            Get
                Return zielort_p
            End Get
        End Property
        Public ReadOnly Property zielstr As String
            Get
                Return zielstr_p
            End Get
        End Property
        Public ReadOnly Property patienten_id As String
            Get
                Return patienten_id_p
            End Get
        End Property
        Public ReadOnly Property name_gesuchter As String
            Get
                Return name_gesuchter_p
            End Get
        End Property
        Public ReadOnly Property geschlecht_gesuchter As String
            Get
                Return geschlecht_gesuchter_p
            End Get
        End Property
        Public ReadOnly Property alter_gesuchter As String
            Get
                Return alter_gesuchter_p
            End Get
        End Property
        Public ReadOnly Property suchgrund As String
            Get
                Return suchgrund_p
            End Get
        End Property
        Public ReadOnly Property medis_gesuchter As String
            Get
                Return medis_gesuchter_p
            End Get
        End Property
        Public ReadOnly Property anzahl_gesuchte As String
            Get
                Return anzahl_gesuchte_p
            End Get
        End Property
        Public ReadOnly Property evtList As String
            Get
                Return evtList_p
            End Get
        End Property


        ''' <summary>
        ''' If no row matches, the string fields stay Nothing and sonderrechte_p stays False.
        ''' </summary>
        Private enr_p As String
        Private stichwort_p As String
        Private adresse_p As String
        Private prio_p As String
        Private fahrzeugListe_p As String
        Private bemerkung_p As String
        Private lat_p As String
        Private lng_p As String
        Private sonderrechte_p As Boolean
        Private aufgabe_p As String
        Private melder_p As String
        Private abschnittsleiter_p As String
        Private einsatzart_p As String

        Private transportziel_p As String
        Private zielort_p As String
        Private zielstr_p As String

        Private patienten_id_p As String

        Private name_gesuchter_p As String
        Private geschlecht_gesuchter_p As String
        Private alter_gesuchter_p As String
        Private suchgrund_p As String
        Private medis_gesuchter_p As String
        Private anzahl_gesuchte_p As String
        Private evtList_p As String
        'Konstruktor

        Public Sub New(einsatzNr As String)
            ' Saves the requested number first, then fills the other fields from the database.
            einsatznr_p = einsatzNr
            LoadEinsatzData(einsatzNr)
        End Sub

        ''' <summary>
        ''' Fills every field with fixed example values and never touches the database;
        ''' fahrzeugListe_p and evtList_p stay empty.
        ''' </summary>
        Public Sub New()
            enr_p = "0-12345"
            stichwort_p = "Feuer 3"
            adresse_p = "Musterstraße 3, 12345 Musterstadt"
            prio_p = "hoch"
            fahrzeugListe_p = ""
            bemerkung_p = "Gebäudebrand, volle Ausdehnung, Personen im Gebäude, Anfahrt über Musterallee"
            lat_p = "53.12345"
            lng_p = "9.9876"
            sonderrechte_p = True
            aufgabe_p = "Menschenrettung, Brandbekämpfung"
            melder_p = "Max Meldender"
            abschnittsleiter_p = "Emil Einsatzleiter"
            einsatzart_p = "Einsatz"
            transportziel_p = "Zentralkrankenhaus Musterstadt"
            zielort_p = "Musterstadt"
            zielstr_p = "Am Krankenhaus 1"
            patienten_id_p = "12345"
            name_gesuchter_p = "Dieter Demenz"
            geschlecht_gesuchter_p = "männlich"
            alter_gesuchter_p = "83"
            suchgrund_p = "Aus Pflegeheim abgängig"
            medis_gesuchter_p = "ASS, Simvastatin, Furosemid"
            anzahl_gesuchte_p = "1"
            evtList_p = ""
        End Sub

        ''' <summary>
        ''' The table name is the prefix from Variable.Einsatz_aktuell plus "_Einsatz", while the
        ''' number is passed as a ? parameter. Each row overwrites all fields, so if several rows
        ''' share the ENR, the last one read wins.
        ''' </summary>
        Private Sub LoadEinsatzData(einsatzNr As String)
            Dim Verbindung As New DbHelper.DBConnection
            Dim LesereEinsatzdaten As OleDb.OleDbDataReader

            Try
            LesereEinsatzdaten = Verbindung.ExecQuery("select * from " & Variable.Einsatz_aktuell & "_Einsatz  where ENR = ?", einsatzNr)
            While LesereEinsatzdaten.Read()
                enr_p = LesereEinsatzdaten("ENR").ToString()
                stichwort_p = LesereEinsatzdaten("Alarmstichwort").ToString()
                ' Joins street and town, e.g. "Musterstraße 3" and "12345 Musterstadt" become
                ' "Musterstraße 3, 12345 Musterstadt".
                adresse_p = LesereEinsatzdaten("Straße").ToString() & ", " & LesereEinsatzdaten("Ort").ToString()
                prio_p = LesereEinsatzdaten("priorität").ToString()
                fahrzeugListe_p = LesereEinsatzdaten("Fahrzeuge").ToString()
                evtList_p = LesereEinsatzdaten("EVT").ToString()
                bemerkung_p = LesereEinsatzdaten("Bemerkungen").ToString()
                lat_p = LesereEinsatzdaten("Lat").ToString()
                lng_p = LesereEinsatzdaten("Lng").ToString()
                ' CBool fails on a DBNull value, unlike the ToString reads around it, which turn
                ' DBNull into an empty string.
                sonderrechte_p = CBool(LesereEinsatzdaten("SoSi"))
                aufgabe_p = LesereEinsatzdaten("Aufgabe").ToString()

                melder_p = LesereEinsatzdaten("melder").ToString()
                abschnittsleiter_p = LesereEinsatzdaten("abschnittsleiter").ToString()
                einsatzart_p = LesereEinsatzdaten("Einsatzart").ToString()

                transportziel_p = LesereEinsatzdaten("Transportziel").ToString()
                zielort_p = LesereEinsatzdaten("Zielort").ToString()
                zielstr_p = LesereEinsatzdaten("Zielstraße").ToString()

                patienten_id_p = LesereEinsatzdaten("Patienten").ToString()

                name_gesuchter_p = LesereEinsatzdaten("PersonName").ToString()
                geschlecht_gesuchter_p = LesereEinsatzdaten("Geschlecht").ToString()
                alter_gesuchter_p = LesereEinsatzdaten("PatAlter").ToString()
                suchgrund_p = LesereEinsatzdaten("Suchgrund").ToString()
                medis_gesuchter_p = LesereEinsatzdaten("Medis").ToString()
                anzahl_gesuchte_p = LesereEinsatzdaten("Anzahlvermisste").ToString()
            End While
            Finally
                ' Runs even when the query or a conversion throws; the exception still reaches the
                ' caller of the constructor.
                Verbindung.FreeDB()
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' StringBuilder.Replace is case-sensitive and replaces every occurrence, so a placeholder may
    ''' appear several times in the template. $FZ takes the fahrzeugeString argument, not the
    ''' fahrzeugListe property.
    ''' </summary>
    Public Function Alarmtext_Generieren(alarmtext_schema As String, fahrzeugeString As String, einsatzdaten As Einsatzdaten) As String
        Dim alarmtext As New StringBuilder(alarmtext_schema)
        Dim sonderrechte_formatiert As String = ""
        Dim sonderrechteWahrheit As String = ""

        ' "SR" is inserted only when special rights are set, otherwise $SR becomes an empty
        ' string.
        If einsatzdaten.sonderrechte Then
            sonderrechte_formatiert = "SR"
        End If
        ' $SR_WAHR always gets a word, "JA" or "NEIN", unlike $SR.
        sonderrechteWahrheit = "NEIN"
        If einsatzdaten.sonderrechte Then
            sonderrechteWahrheit = "JA"
        End If

        alarmtext.Replace("$ENR", einsatzdaten.enr)
        alarmtext.Replace("$STICHWORT", einsatzdaten.stichwort)
        alarmtext.Replace("$EO", einsatzdaten.adresse)
        alarmtext.Replace("$PRIO", einsatzdaten.prio)
        alarmtext.Replace("$FZ", fahrzeugeString)
        alarmtext.Replace("$BEM", einsatzdaten.bemerkung)
        ' Turns a comma decimal separator into a dot, e.g. "53,12345" becomes "53.12345"; a value
        ' that already uses a dot stays the same.
        alarmtext.Replace("$LAT", einsatzdaten.lat.Replace(",", "."))
        alarmtext.Replace("$LON", einsatzdaten.lng.Replace(",", "."))
        ' This must run before $SR. Otherwise "$SR_WAHR" would match "$SR" and, with special
        ' rights set, turn into "SR_WAHR".
        alarmtext.Replace("$SR_WAHR", sonderrechteWahrheit)
        alarmtext.Replace("$SR", sonderrechte_formatiert)
        alarmtext.Replace("$TASK", einsatzdaten.aufgabe)
        alarmtext.Replace("$MELDER", einsatzdaten.melder)
        alarmtext.Replace("$EAL", einsatzdaten.abschnittsleiter)
        alarmtext.Replace("$ART", einsatzdaten.einsatzart)
        ' $TZIELORT and $TZIELSTR must run before $TZIEL. Otherwise "$TZIELORT" would become the
        ' transport target followed by "ORT", e.g. "Zentralkrankenhaus MusterstadtORT".
        alarmtext.Replace("$TZIELORT", einsatzdaten.zielort)
        alarmtext.Replace("$TZIELSTR", einsatzdaten.zielstr)
        alarmtext.Replace("$TZIEL", einsatzdaten.transportziel)
        alarmtext.Replace("$PATID", einsatzdaten.patienten_id)
        ' None of the $SUCH placeholders is the start of another, so their order among themselves
        ' does not matter.
        alarmtext.Replace("$SUCHNAME", einsatzdaten.name_gesuchter)
        alarmtext.Replace("$SUCHGESCHLECHT", einsatzdaten.geschlecht_gesuchter)
        alarmtext.Replace("$SUCHALTER", einsatzdaten.alter_gesuchter)
        alarmtext.Replace("$SUCHGRUND", einsatzdaten.suchgrund)
        alarmtext.Replace("$SUCHMEDIS", einsatzdaten.medis_gesuchter)
        alarmtext.Replace("$SUCHANZ", einsatzdaten.anzahl_gesuchte)

        ' Placeholders that are not in the list, such as one for evtList, stay in the result
        ' unchanged.
        Return alarmtext.ToString()
    End Function

End Module
