' Sets up the map control when it loads: database connections, map caches and provider, proxy,
' drawing overlays, tactical-symbol tree and the list of GPS trackers. It subscribes to events on
' Funkruf so other code can refresh the map, fly to an address or coordinate, or change the
' database path. Loading finishes by loading hydrants and objects, refreshing the map and flying
' to the main incident. Disposal removes the same event handlers and disposes the map.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports ESV1.Core
Imports System.Text.Json
Imports System.Management

Partial Public Class karte
    Inherits System.Windows.Forms.UserControl


#Region "allgemeine Dinge & Initialisierung"

    Private Sub db_connection()
        ' Both connections use the same Funkruf.con_text. Because this also runs on
        ' update_DB_Pfad, a new path rebinds cmd and cmd2 without reloading the control.
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con2.ConnectionString = Funkruf.con_text
        cmd2.Connection = con2
    End Sub


#Region "Initialisierung"

    Private Sub karte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Event Funkruf initialisieren
        AddHandler Funkruf.Update_Event_Karte, AddressOf KarteAktualisieren
        AddHandler Funkruf.Karte_GoTo_Adresse, AddressOf anfliegen
        AddHandler Funkruf.Karte_GoTo_koordinate, AddressOf anfliegen_koordinate
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection

        ' The update_DB_Pfad event only covers later path changes, so the first connection setup
        ' is called directly here.
        Call db_connection()

        ' Globale Konfiguration der Karte

        Lagekarte_map.CacheLocation = Application.StartupPath & "\"
        Lagekarte_map.ShowCenter = False
        GMaps.Instance.UseMemoryCache = True
        GMaps.Instance.UseGeocoderCache = True
        GMaps.Instance.UseDirectionsCache = True
        GMaps.Instance.UsePlacemarkCache = True

        Dim Kartenmaterial As String

        Kartenmaterial = XML_lesen("Kartenmaterial", False)

        '' Set the MapProvider

        Lagekarte_map.MapProvider = GMapProviders.OpenStreetMap

        ' With an empty setting, the OpenStreetMap provider set just above stays. Otherwise the
        ' saved style goes into the combo box, and its handler is called with Nothing arguments to
        ' apply it.
        If Kartenmaterial <> "" Then
            cboMapStyle.Text = Kartenmaterial
            cboMapStyle_SelectedIndexChanged(Nothing, Nothing)
        End If
        Lagekarte_map.DragButton = MouseButtons.Left
        Lagekarte_map.DisableFocusOnMouseEnter = True

        ' Setup the proxy

        GMap.NET.MapProviders.GMapProvider.WebProxy = System.Net.WebRequest.GetSystemWebProxy()
        GMap.NET.MapProviders.GMapProvider.WebProxy.Credentials = System.Net.CredentialCache.DefaultCredentials

        GMap.NET.MapProviders.GMapProvider.UserAgent = "Einsatzstellenverwaltung"

        ' The overlays are added once per load, into the order of the Overlays collection.
        Lagekarte_map.Overlays.Add(overlayPolygon)
        Lagekarte_map.Overlays.Add(overlayKreis)
        Lagekarte_map.Overlays.Add(overlayLinie)
        Lagekarte_map.Overlays.Add(overlayMessen)
        Lagekarte_map.Overlays.Add(overlayMarker)
        Lagekarte_map.Overlays.Add(overlayUTM)
        Lagekarte_map.Overlays.Add(overlayObjekte)
        Lagekarte_map.Overlays.Add(overlayTaktZeichen)
        Lagekarte_map.Overlays.Add(overlayTaktZeichenObjekt)
        Lagekarte_map.Overlays.Add(overlayHydranten)
        Lagekarte_map.Overlays.Add(overlayEinsätze)
        Lagekarte_map.Overlays.Add(overlaySchadenskonten)

        overlayMessen.Routes.Add(messroute)


        Call Hydranten_load()
        Call objekte_load()

        Call KarteAktualisieren()

        Call Haupteinsatz_anfliegen()


        stZeit.Text = ""

        ' The symbol tree and its preselection are built only when the zeichen folder exists under
        ' the startup path.
        If IO.Directory.Exists(Application.StartupPath & "\zeichen") = True Then
            ShowTree(Application.StartupPath & "\zeichen\einheiten\")
            Vorauswahl()
        End If


        ' Upper bound 3 gives four entries, indexes 0 to 3.
        Dim CB_Item(3) As String

        'Cmbbox befüllen:
        CB_Item(0) = "GPSLogger - http://gpslogger.mendhak.com/"
        CB_Item(1) = "Test"
        CB_Item(2) = "TEst2"
        CB_Item(3) = "Test3"

        Dim GPSTracker As String = Nothing
        GPSTracker = XML_lesen("GPSTracker", False)

        'Abrufen, ob ein Account vorhanden ist:
        For i As Integer = 1 To Len(GPSTracker)
            If Mid(GPSTracker, i, 1) = "1" Then
                GPS_Tracker_CB.Items.Add(CB_Item(i - 1))
            End If
        Next


    End Sub

    Private Sub karte_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

        ' These use the same AddressOf targets as karte_Load, so the exact handlers added there
        ' are removed.
        RemoveHandler Funkruf.Update_Event_Karte, AddressOf KarteAktualisieren
        RemoveHandler Funkruf.Karte_GoTo_Adresse, AddressOf anfliegen
        RemoveHandler Funkruf.Karte_GoTo_koordinate, AddressOf anfliegen_koordinate
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection

        Lagekarte_map.Dispose()

        ' Already disposed here on Mono, where a second Dispose raises Disposed again.
        If Not IsDisposed Then MyBase.Dispose()

    End Sub


#End Region

#End Region

End Class
