' Hooks this vehicle overview control to Funkruf's events on load, where it also sets up the
' connection, background, grouping and first vehicle list, and unhooks the same handlers when the
' control is disposed.
Imports System.Data.OleDb
Imports System.Runtime.ExceptionServices
Partial Public Class Fahrzeugübersicht
    Inherits UserControl

    ' Fahrzeugliste_lesen takes an optional argument, so each AddressOf makes a new delegate; the
    ' one added is kept so that Disposed can remove it.
    Private ReadOnly Liste_neu_lesen As Funkruf.Update_FahrzeugeEventHandler = AddressOf Fahrzeugliste_lesen

    ''' <summary>
    ''' Each handler added in Load is removed here, so Funkruf's events no longer call into a
    ''' disposed control.
    ''' </summary>
    Private Sub Fahrzeugübersicht_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Update_Fahrzeuge, Liste_neu_lesen
        RemoveHandler Funkruf.Update_Fahrzeug, AddressOf Fahrzeug_aktualisieren
        RemoveHandler Funkruf.angemeldet_event, AddressOf angemeldet
        RemoveHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
    End Sub

    Private Sub Fahrzeugübersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mehrfachverwendet.Tasten_durchlassen(typ_CB, stadt_CB, ortswehr_CB, Bereitschaften_CB, Organisationlist_CB)
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Update_Fahrzeuge, Liste_neu_lesen
        AddHandler Funkruf.Update_Fahrzeug, AddressOf Fahrzeug_aktualisieren
        AddHandler Funkruf.angemeldet_event, AddressOf angemeldet
        AddHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        ' Runs before Fahrzeugliste_lesen, so cmd already has a connection when the list is first
        ' read.
        db_connection()
        ' Night colours are applied here only if the menu item is already checked; later switches
        ' arrive through the Ansicht event.
        If Funkruf.NachtAnsichtToolStripMenuItem.Checked = True Then
            Hintergrundfarbe(Funkruf.Hintergrundsfarbe)
        End If

        ' The stored flag is shown as lowercase text, so False appears as "false".
        CB_Gruppierung.Text = XML_Verarbeitung.XML_lesen("fahrzeugegruppieren", False).ToString.ToLower
        Fahrzeugliste_lesen(False)
        angemeldet()
    End Sub

    Private Sub Wecker_Alarm(_WeckerID As String, ID As String)
        ' Only alarms created in this list ("Fahrzeug" + call sign) belong here.
        If _WeckerID.Contains("Fahrzeug") Then Wecker_code.Wecker_alarm(_WeckerID, ID, False)
    End Sub

    Private Sub db_connection()
        ' Also runs on update_DB_Pfad, so a changed database path reaches the existing con and
        ' cmd.
        Me.con.ConnectionString = Funkruf.con_text
        Me.cmd.Connection = Me.con
    End Sub

    Private Sub Hintergrundfarbe(_Hintergrund As Color)
        Me.BackColor = _Hintergrund
        FZ_bearbeitung_PNL.BackColor = _Hintergrund
        ' The default Control colour gives the list view white instead; any other colour is used
        ' for all three.
        If _Hintergrund = SystemColors.Control Then
            _Hintergrund = Color.White
        End If
        LV_Fahrzeugliste.BackColor = _Hintergrund
    End Sub
End Class
