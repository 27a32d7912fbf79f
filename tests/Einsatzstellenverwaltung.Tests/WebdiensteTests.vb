Imports System.Collections.Concurrent
Imports System.Reflection
Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>
''' The stand-ins of stubs/ (Webdienste, FMS32), started once for WebdiensteTests from beside the
''' tests, each on a free port of 127.0.0.1, and ended after them.
''' </summary>
Public Class Standins
    Implements IDisposable

    Public Const Schlüssel As String = "Token-4711"
    Public ReadOnly Adresse As String
    Public ReadOnly FMSPort As Integer
    Public ReadOnly FMS As Process
    Private ReadOnly Web As Process
    Private ReadOnly FMSAusgabe As New BlockingCollection(Of String)

    Public Sub New()
        Dim Port As Integer = Umgebung.Freier_Port()
        ' The helpdesk key is the one the client sends (Ticket_anlegen.APICall).
        Web = Umgebung.Standin_starten("Webdienste.exe", Port & " " & Schlüssel & " <API_KEY>")
        Adresse = "http://127.0.0.1:" & Port
        FMSPort = Umgebung.Freier_Port()
        FMS = Umgebung.Standin_starten("FMS32.exe", CStr(FMSPort), AddressOf FMSAusgabe.Add)
    End Sub

    ''' <summary>Waits for the FMS32 stand-in's next line that holds Text.</summary>
    Public Sub FMSWarten(Text As String)
        Dim Zeile As String = Nothing
        Do
            If Not FMSAusgabe.TryTake(Zeile, 20000) Then Throw New TimeoutException("keine Zeile """ & Text & """")
        Loop Until Zeile.Contains(Text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In {Web, FMS}
            If Not p.HasExited Then p.Kill()
            p.WaitForExit()
        Next
    End Sub
End Class

''' <summary>
''' The jobs that talk to the web services and the FMS32 decoder, run through the client's own code
''' against the stand-ins, the settings pointed at them as the README says; and a print that lands
''' as a PDF from CUPS-PDF.
''' </summary>
Public Class WebdiensteTests
    Inherits Umgebung
    Implements IClassFixture(Of Standins), IDisposable

    Private Const Fahrzeug As String = "Florian 1"
    Private ReadOnly Dienste As Standins

    Public Sub New(d As Standins)
        Dienste = d
        ' Mono's synchronous HttpWebRequest (also under WebClient) can wait for work that it hands to
        ' the current synchronization context. Under xunit that is xunit's, or the WinForms context of a
        ' form made on another test's thread, and the request then hangs until its timeout (100 s). In
        ' the program it is its window thread's own; the windows of these tests run without one.
        WindowsFormsSynchronizationContext.AutoInstall = False
        Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
        Dim a As String = d.Adresse
        For Each e In New Dictionary(Of String, String) From {
                {"internet", "True"}, {"Server_Host", "127.0.0.1"}, {"Internet_Host", "127.0.0.1"},
                {"URL_GroupAlarm", a}, {"URL_Helpdesk", a}, {"URL_Geocoding", a & "/maps/api/geocode/xml?address="},
                {"URL_Newsabfrage", a & "/Daten/News.txt"}, {"URL_Betaabfrage", a & "/Daten/beta.txt"},
                {"URL_News", a & "/Daten/News.txt"}, {"URL_Beta", a & "/Daten/beta.txt"},
                {"URL_Mitgliedschaft", a & "/mitglieder.php?action=abfrage&id="},
                {"FMS32", "True"}, {"ip", "127.0.0.1"}, {"Port", CStr(d.FMSPort)}}
            XML_Verarbeitung.XML_Speichern(e.Key, e.Value)
        Next
    End Sub

    Public Shadows Sub Dispose() Implements IDisposable.Dispose
        MyBase.Dispose()
        WindowsFormsSynchronizationContext.AutoInstall = True
    End Sub

    ''' <summary>The database at the program's version with one vehicle (FMS code 61234567); incident 1 made and current.</summary>
    Private Shared Sub Einsatz_mit_Fahrzeug()
        Verbinden()
        Call New Datenbank().DB_Update()
        Call New DbHelper.DBConnection().ExecStatement("insert into Funkruf (Funkruf, Typ, Status, FMSKennung, FMSAuswertung) values ('" & Fahrzeug & "', 'LF', '2', '61234567', 'ja')", True)
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
    End Sub

    ''' <summary>
    ''' IFC-05, IFC-08: a GroupAlarm alarm sent from the client is stored by the service, and another
    ''' station with the same alarm address (ExterneAlarmierung) takes it in with its poll.
    ''' </summary>
    <Fact>
    Public Sub GroupAlarm_Alarm_kommt_über_den_Abruf_der_anderen_Station_zurück()
        Verbinden()
        Call New Datenbank().DB_Update()
        XML_Verarbeitung.XML_Speichern("AlarmUebernahme", True)
        Dim db As New DbHelper.DBConnection
        db.ExecStatement("insert into Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) values ('GroupAlarm', 'Kreis', '" & Standins.Schlüssel & "', 12, '')", True)
        db.ExecStatement("insert into Alarmadresse (Alarmweg, Bezeichnung, Alarmlabel, ExterneAlarmierung) values (1, 'Zug 1', '7', true)", True)
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        ' The sending station works on a copy; the database of the tests is the other station's.
        Dim Sender As String = Path.Combine(Application.StartupPath, "Sender.mdb")
        File.Copy(Datenbankdatei, Sender, True)
        Try
            Programm.Forms.Funkruf.set_DB_CON_Text(Funkruf.con_text.Replace(Datenbankdatei, Sender))
            Dim Alarmierung As New Alarmierungen.GroupAlarmAlarmierung(Standins.Schlüssel, "12", "Kreis", New List(Of String) From {"7"}, New List(Of String) From {"LF 1"},
                New List(Of Vehicle) From {New Vehicle With {.Funkruf = "LF 1", .Alarmwege = New List(Of String) From {"7"}}}, "0", "1", "")
            Assert.True(New GroupAlarmSchnittstelle().CreateGroupAlarmAlarm("Brand Wohnhaus", "0", "B2", "Hauptstraße 1 Musterstadt", "52,52", "13,405", Alarmierung))
            ' A wrong token is refused and logged as failed.
            Alarmierung.APIKey = "falsch"
            Assert.False(New GroupAlarmSchnittstelle().CreateGroupAlarmAlarm("Brand Wohnhaus", "0", "B2", "Hauptstraße 1 Musterstadt", "52,52", "13,405", Alarmierung))

            Verbinden()
            Dim Abruf As IAsyncResult = New AlarmSchnittstelle().LoadOpenAlarmsToDB()
            Assert.True(Warten(Function() Abruf.IsCompleted, 30))
            Assert.Equal("Brand Wohnhaus", Wert("SELECT Alarmmeldung FROM ExterneAlarmierungen"))
            Assert.Equal("Hauptstraße 1 Musterstadt", Wert("SELECT EO FROM ExterneAlarmierungen"))
            Assert.Equal("Zug 1, ", Wert("SELECT Alarmadressen FROM ExterneAlarmierungen"))
        Finally
            File.Delete(Sender)
        End Try
    End Sub

    ''' <summary>INC-02: a new incident's address geocodes to the address table's coordinates; an unknown address leaves them empty.</summary>
    <Fact>
    Public Sub Neuer_Einsatz_bekommt_die_Koordinaten_seiner_Adresse()
        Verbinden()
        Call New Datenbank().DB_Update()
        Einsatz_anlegen()
        Assert.Equal("52,52", Wert("SELECT lat FROM [1_Einsatz] WHERE ENR = 0"))
        Assert.Equal("13,405", Wert("SELECT lng FROM [1_Einsatz] WHERE ENR = 0"))
        Dim Unbekannt As New Create_Einsatz With {._Con = Funkruf.con_text, .ENR = "2", .Straße = "Nirgendweg 9", .Ort = "Musterstadt",
            .Anfangzeit = Date.Now.ToString("dd.MM.yyyy HH:mm"), .Einsatzleiter = "", .Wetter = "", .Alarmstichwort = "", .Disponent = "", .Lat = "", .Lng = ""}
        Unbekannt.create()
        Assert.True(Unbekannt.Done)
        Assert.Equal("", Wert("SELECT IFNULL(lat, '') FROM [2_Einsatz] WHERE ENR = 0"))
    End Sub

    ''' <summary>A geocoder answer that finds only the town (no postal code component) leaves the given postal code.</summary>
    <Fact>
    Public Sub Postleitzahl_bleibt_wenn_nur_der_Ort_gefunden_wird()
        ' The address table always has a postal code; this answer, in Google's form, is the test's own.
        Dim Datei As String = Path.GetTempFileName()
        File.WriteAllText(Datei, "<GeocodeResponse><status>OK</status><result><type>locality</type><type>political</type>" &
            "<address_component><long_name>Musterstadt</long_name><short_name>Musterstadt</short_name><type>locality</type><type>political</type></address_component>" &
            "<address_component><long_name>Deutschland</long_name><short_name>DE</short_name><type>country</type><type>political</type></address_component>" &
            "<geometry><location><lat>52.52</lat><lng>13.405</lng></location></geometry></result></GeocodeResponse>")
        Try
            XML_Verarbeitung.XML_Speichern("URL_Geocoding", New Uri(Datei).AbsoluteUri & "?address=")
            Assert.Equal("12345", Geocoding.PLZ_suchen("Hauptstraße 1", "Musterstadt", "12345"))
        Finally
            File.Delete(Datei)
        End Try
    End Sub

    ''' <summary>A GET given a body is still sent (without it) and its answer returned.</summary>
    <Fact>
    Public Sub SendGet_mit_Inhalt_schickt_den_GET()
        Dim r As WebHelper.WebResponse = New WebHelper.Web().SendGet(Dienste.Adresse & "/maps/api/geocode/xml?address=Hauptstraße+1+Musterstadt", Text.Encoding.UTF8.GetBytes("x"), "text/plain")
        Assert.NotNull(r)
        Assert.Equal(200, r.StatusCode)
        Assert.Contains("<status>OK</status>", r.Body)
    End Sub

    ''' <summary>IFC-17: a support ticket is checked (a missing first name is marked), stored by the helpdesk and listed when the window opens again.</summary>
    <Fact>
    Public Sub Supportticket_wird_gespeichert_und_gelistet()
        Verbinden()
        Call New Datenbank().DB_Update()
        ' The licence data of the demo, as the program has them without Keyfile.key.
        Seriennummer.Prog_Sperren("")
        Dim t As New Ticket_anlegen
        t.Show()
        Assert.Empty(t.Tickets_LV.Items)
        t.txtEMail.Text = "max.muster@feuerwehr-musterstadt.example"
        t.txtNachname.Text = "Muster"
        t.txtBetreff.Text = "Karte zeigt keine Kacheln"
        t.txtBeschreibung.Text = "Seit heute bleibt die Lagekarte grau." & vbCrLf & "Version siehe unten."
        t.btnAdd.PerformClick()
        Assert.Equal(Programm.Forms.Funkruf.Pflichtfeldhinweisrot, t.txtVorname.BackColor)
        Assert.True(t.Visible)
        t.txtVorname.Text = "Max"
        t.btnAdd.PerformClick()
        Assert.True(t.IsDisposed)

        Dim Wieder As New Ticket_anlegen
        Wieder.Show()
        Assert.Equal("Karte zeigt keine Kacheln", Wieder.Tickets_LV.Items.Cast(Of ListViewItem).Single().Text)
        Assert.Equal("Neu", Wieder.Tickets_LV.Items(0).SubItems(1).Text)
    End Sub

    ''' <summary>IFC-15, MAIN-26: the news check finds the served news newer, opens the news window, which shows them (and the decoded beta news); closing it stores their date, so the next check opens nothing.</summary>
    <Fact>
    Public Sub Neue_News_öffnen_das_Newsfenster()
        Dim Gezeigt As New List(Of String)
        Antwort = Sub(f As Form)
                      Dim n As News = DirectCast(f, News)
                      Gezeigt.Add(n.BNormalNewsRTB.Text)
                      Gezeigt.Add(n.BetanewsRTB.Text)
                      n.NewscloseBTN.PerformClick()
                  End Sub
        Programm.Forms.Funkruf.suche_news()
        Assert.Equal(2, Gezeigt.Count)
        Assert.StartsWith("01.12.2026 08:00" & vbLf & "Neue Version 1.2.1.1", Gezeigt(0).Replace(vbCr, ""))
        Assert.StartsWith("01.12.2026 08:00" & vbLf & "Beta-News", Gezeigt(1).Replace(vbCr, ""))
        Assert.Equal("01.12.2026 08:00:00", XML_Verarbeitung.XML_lesen("NewsOf", False))
        Programm.Forms.Funkruf.suche_news()
        Assert.Equal(2, Gezeigt.Count)
    End Sub

    ''' <summary>IFC-11: the membership server refuses a licensed station's ID; the program treats the membership as missing (data importer refused).</summary>
    <Fact>
    Public Sub Mitgliedschaft_wird_abgelehnt()
        Dim Lizenz As FieldInfo = GetType(Seriennummer).GetField("_entschlüsselt", BindingFlags.NonPublic Or BindingFlags.Static)
        ' A licensed station (ID 4711, not commercial), held as the decoded key file would give it.
        Lizenz.SetValue(Nothing, "Feuerwehr,Musterstadt,ABCDE-FGHIJ-KLMNO,geheim,0,4711,AB-EL")
        Try
            Dim Hauptfenster As Funkruf = Programm.Forms.Funkruf
            Hauptfenster.gültige_Mitgliedschaft = True
            Assert.Equal("01.01.0001", Hauptfenster.verein())
            Assert.False(Hauptfenster.gültige_Mitgliedschaft)
            Assert.Equal("4711/01.01.0001", XML_Verarbeitung.XML_lesen("mitglied", False))
            Assert.IsType(Of FehlendeMitgliedschaftDialog)(Dialog_bei(AddressOf Hauptfenster.DatenimporterToolStripMenuItem.PerformClick))
        Finally
            Seriennummer.Prog_Sperren("")
        End Try
    End Sub

    ''' <summary>SRV-17: with its hosts at 127.0.0.1 the internet check finds the machine online; disabled from the status bar, it is off.</summary>
    <Fact>
    Public Sub Internetprüfung_findet_den_Rechner_online()
        Dim Hauptfenster As Funkruf = Programm.Forms.Funkruf
        Hauptfenster.Internet_StatusPrüfenToolStripMenuItem.PerformClick()
        Assert.Equal("Internetverbindung verbunden", Hauptfenster.Internet_status_ico.ToolTipText)
        Hauptfenster.Internet_Deaktivieren.PerformClick()
        Assert.False(Netzwerk.internet(True))
        Assert.Equal("Internetverbindung deaktiviert", Hauptfenster.Internet_status_ico.ToolTipText)
    End Sub

    ''' <summary>SRV-16: a status telegram typed into the FMS32 stand-in changes the vehicle's status; one from the station to the vehicle does not.</summary>
    <Fact>
    Public Sub FMS32_Telegramm_ändert_den_Fahrzeugstatus()
        Einsatz_mit_Fahrzeug()
        Dim Hauptfenster As Funkruf = Programm.Forms.Funkruf
        ' The listener hands each telegram to the window's thread.
        Assert.NotEqual(IntPtr.Zero, Hauptfenster.Handle)
        Hauptfenster.FMS_Connect()
        Try
            Assert.Equal("FMS-Verbindung verbunden", Hauptfenster.FMS_connect_ico.ToolTipText)
            Dienste.FMSWarten("verbunden")
            Dienste.FMS.StandardInput.WriteLine("61234567 3 1")
            Dienste.FMS.StandardInput.WriteLine("61234567 6")
            Assert.True(Warten(Function() "6".Equals(Wert("SELECT Status FROM [1_Fahrzeuge] WHERE FMSKennung = '61234567'")), 30))
            Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1_Status]"))
            Assert.Equal(Fahrzeug & " sendet Status 6", Wert("SELECT Meldung FROM [1] WHERE Typ = 'Status'"))
        Finally
            Hauptfenster.fms_disconnect()
        End Try
    End Sub
End Class
