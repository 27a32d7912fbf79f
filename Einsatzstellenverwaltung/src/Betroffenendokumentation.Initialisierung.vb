' Sets up a user control for recording affected persons: on load it subscribes to six events
' raised by Funkruf, sets the database connection, fills the transport-destination list and loads
' the data. The shared con, cmd and reader fields are reused for each query, so db_connection must
' run before any query. Disposal removes exactly the handlers that Load added. Ctrl+S in any
' listed field triggers saving, and Hintergrundfarbe recolours the panels for the chosen view.
Imports System.Data.SqlClient

Partial Public Class Betroffenendokumentation
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Without these removals Funkruf would keep a reference to this disposed control and would
    ''' still call into it when it raises these events.
    ''' </summary>
    Private Sub Betroffenendokumentation_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.Update_Event_Betroffene, AddressOf Betroffene_laden
        RemoveHandler Funkruf.Pat_zu_Betr, AddressOf Patient_laden
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        RemoveHandler Funkruf.Druckanforderung, AddressOf Übersicht_drucken
    End Sub
#Region "Load"
    Private Sub Betroffenendokumentation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mehrfachverwendet.Tasten_durchlassen(Verbrauch_CB)
        AddHandler Funkruf.Update_Event_Betroffene, AddressOf Betroffene_laden
        AddHandler Funkruf.Pat_zu_Betr, AddressOf Patient_laden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        AddHandler Funkruf.Druckanforderung, AddressOf Übersicht_drucken
        ' This must come before the queries below, because con and cmd only get their connection
        ' string and link here.
        db_connection()
        ' Night colours are applied only when that view is checked; otherwise the designer colours
        ' stay.
        If Funkruf.NachtAnsichtToolStripMenuItem.Checked = True Then
            Hintergrundfarbe(Funkruf.Hintergrundsfarbe)
        End If

        'Transportziele laden
        Transportziel_CB.Items.Clear()
        ' Open throws on a connection that is already open, so con is closed first; closing an
        ' already closed connection does nothing.
        con.Close()

        'Einträge aus Krankenhausliste hinzufügen==================================================
        con.Open()
        cmd.CommandText = "select * from Telefon where Organisation = " & "'Krankenhäuser'"
        reader = cmd.ExecuteReader
        Do While reader.Read
            ' Uses the same "Name / Ort" shape as the Objektverzeichnis entries, so that a
            ' hospital listed in both tables gives equal strings.
            Transportziel_CB.Items.Add(reader("Name").ToString & " / " & reader("Ort").ToString)
        Loop
        reader.Close()
        con.Close()


        'Einträge aus Objektverzeichnis hinzufügen=================================================
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Objektverzeichnis where Objektart = " & "'Krankenhäuser'"
        reader = cmd.ExecuteReader
        Do While reader.Read
            Transportziel_CB.Items.Add(reader("Objekt").ToString & " / " & reader("Ort").ToString)
        Loop
        reader.Close()
        con.Close()

        'Einträge sortieren, doppelte löschen=================================================
        With Transportziel_CB.Items
            ' With zero items the bound is -1, which gives an empty array rather than an error.
            Dim wArray(.Count - 1) As String
            .CopyTo(wArray, 0)
            .Clear()
            .AddRange(DestinctArray(Of String)(wArray))
        End With

        Betroffene_laden("")

        'Statistik

        statisitik()
    End Sub


    Private Sub db_connection()
        ' This is read again on every update_DB_Pfad event, so a changed database path reaches
        ' this control's later queries.
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

#End Region


    ' The UserControl's own KeyDown never fires while one of its fields has focus: the fields' keys come here too.
    Private Sub Betroffenendokumentation_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown, Einsatz_CB.KeyDown, Betr_Iden_TXT.KeyDown, PatNameTB.KeyDown, PatVornameTB.KeyDown, Geb_TXT.KeyDown, Natioanlität_CB.KeyDown, PatStrTB.KeyDown, PatPLZMTB.KeyDown, PatOrtTB.KeyDown, Sammelstelle_CB.KeyDown, Fundort_TXT.KeyDown, Anfangtxt.KeyDown, Ende_txt.KeyDown, Transportziel_CB.KeyDown, verbleib_TXT.KeyDown, Erstellt_von_TXT.KeyDown, Benötigt_RTB.KeyDown, Bemerkung_RTB.KeyDown, Verbrauch_CB.KeyDown, Mengeneinheit_CB.KeyDown, anzahl_Verbrauch_TXT.KeyDown
        If e.KeyCode = Keys.S And e.Control = True Then
            speichern_BTN.PerformClick()
        End If

    End Sub

    Private Sub Hintergrundfarbe(_Hintergrund As System.Drawing.Color)
        Me.BackColor = _Hintergrund
        Betr_Bearbeitung_li_PNL.BackColor = _Hintergrund
        Betr_Bearbeitung_re_PNL.BackColor = _Hintergrund
        Verbrauch_PNL.BackColor = _Hintergrund

        Einsatz_LBL.BackColor = _Hintergrund
        ' In the normal view (SystemColors.Control) only the grid turns white, for example. The
        ' panels and label keep the passed colour.
        If _Hintergrund = SystemColors.Control Then _Hintergrund = Color.White 'Normal
        Betroffenen_DGV.BackgroundColor = _Hintergrund
    End Sub
End Class
