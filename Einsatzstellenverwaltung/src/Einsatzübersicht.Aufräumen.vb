' Detaches this overview control's handlers from the Funkruf events once the control is disposed,
' so later refreshes, alarms, view changes or print requests no longer reach a disposed control.
Imports ESV1.Geo_Funktions
Imports System.Data.OleDb
Imports ESV1.DB_Verbindung
Imports ESV1.Gemeinsame_Funktionen
Imports System.Threading
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GeoUtility.GeoSystem.Coordinate
Imports GMap.NET.WindowsForms.Markers
Imports ESV1.Schnittstelle
Imports ESV1.Paths
Imports ESV1.Reset_Button
Imports ESV_Update_Modul.Check_Connection
Imports ESV1.TicketingSystemApi
Imports ESV1.Vehicle
Imports ESV1.Edit_Vehicles

Partial Public Class Einsatzübersicht
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' RemoveHandler only detaches when it names the same event and method that were attached, so
    ''' this list must match the AddHandler calls.
    ''' </summary>
    Private Sub Einsatzübersicht_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

        RemoveHandler Funkruf.Update_Einsätze, AddressOf einsatzlisteladen_DB
        RemoveHandler Funkruf.Update_Fahrzeuge, AddressOf Fahrzeuge_laden
        RemoveHandler Funkruf.Update_Fahrzeug, AddressOf Fahrzeug_aktualisieren
        ' A later change of database path is no longer passed to db_connection here.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        RemoveHandler Funkruf.Verweis_Abfrage, AddressOf Eintrag_Verweis
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        RemoveHandler Funkruf.Druckanforderung, AddressOf Übersicht_drucken

    End Sub

End Class
