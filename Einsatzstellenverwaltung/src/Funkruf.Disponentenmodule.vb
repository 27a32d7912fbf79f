' Builds the main window's module tabs for the current dispatcher, lets the user reorder those
' tabs by dragging, and runs two timer jobs. Dispo_Module reads the dispatcher's module list from
' the Disponent table and opens one tab per listed module, provided its settings flag is on.
' Wecker_timer_Tick polls the current Einsatz's wake-up table and sends each due entry to a local
' alarm, an initiator query or a global alarm. The alarm-interface timer starts a background
' worker that loads open alarms and then checks them. Dispo_Module and the wake-up tick share the
' con/cmd pair and the reader field, and each closes and reopens con before its query.
Imports System.Threading
Imports System.Net.Sockets
Imports System.Data.OleDb
Imports System.IO

Partial Public Class Funkruf
    Inherits System.Windows.Forms.Form

    Public Delegate Sub Update_StoffinfoEventHandler()

    Public Delegate Sub Update_SanitätswachdienstEventHandler()
    Enum _pfad
        Einzelbenutzer
        Mehrbenutzer
    End Enum

    Public Delegate Sub angemeldet_eventEventHandler()

    Enum benutzermodus
        einzelanwender
        Client
        Server
    End Enum

    ''' <summary>
    ''' Members take values from 0 upward in declaration order, so Einsätze = 0 and Stoffinfo = 17.
    ''' If these numbers are stored or sent anywhere, add new members only at the end, or the
    ''' existing values shift.
    ''' </summary>
    Enum Befehle
        Einsätze
        Fahrzeuge
        Funkprotokoll
        Einsatzkräfte
        Meldungen
        Patienen
        Betroffene
        Atemschutzüberwachung
        Lagekarte
        Verbrauch
        Hunde
        MANV
        Status5
        Sprechwunsch_abgearbeitet
        APP_EXIT
        KICK
        Sanitätswachdienst
        Stoffinfo
    End Enum

    Public Delegate Sub add_sprechwunschEventHandler()

    Public Delegate Sub AnsichtEventHandler(ByVal Hintergrundfarbe As Color)

    Public Delegate Sub Update_Event_FunkprotokollEventHandler()
    Public Delegate Sub Update_Event_EinsatzkräfteEventHandler()
    Public Delegate Sub Update_Event_MeldungenEventHandler()
    Public Delegate Sub Update_Event_PatientenEventHandler(ByVal ID As String)
    Public Delegate Sub Update_Event_BetroffeneEventHandler(ByVal ID As String)
    Public Delegate Sub Update_Event_AtemschutzüberwachungEventHandler()
    Public Delegate Sub Update_Event_KarteEventHandler()
    Public Delegate Sub Update_Event_VerbrauchEventHandler(ByVal Befehl As String, ByVal Filter As String)

    Public Delegate Sub Update_Event_HundeEventHandler()
    Public Delegate Sub Update_Event_WeckerEventHandler()
    Public Delegate Sub Update_Event_TaucherEventHandler()
    Public Delegate Sub Update_Event_TelefonbuchEventHandler()

    Public Delegate Sub Update_FahrzeugEventHandler(ByVal FZ As String)


    Public Delegate Sub CLOSE_ALLEventHandler()

    Public Delegate Sub Update_EinsätzeEventHandler()
    Public Delegate Sub Update_FahrzeugeEventHandler()
    Public Delegate Sub Update_UserlisteEventHandler()

    Public Delegate Sub Wecker_AbfrageEventHandler(ByVal Wecker_ID As String, ByVal ID As String)
    Public Delegate Sub Verweis_AbfrageEventHandler(ByVal Verweis_Name As String, ByVal ID As String)
    Public Delegate Sub Pat_zu_BetrEventHandler(ByVal ID As String)
    Public Delegate Sub Betr_zu_PatEventHandler(ByVal ID As String)
    Public Delegate Sub DruckanforderungEventHandler(ByVal Befehl As String)

    Public Delegate Sub EinsatzvorlageEventHandler(ByVal Straße As String, ByVal Ort As String)

    Public Delegate Sub Karte_GoTo_koordinateEventHandler(ByVal lat As String, ByVal lng As String)
    Public Delegate Sub Karte_GoTo_AdresseEventHandler(ByVal Straße As String, ByVal Ort As String)

    Public Delegate Sub Event_get_koordinateEventHandler(ByVal lat As String, ByVal lng As String)

    Public Delegate Sub Event_NachforderungEventHandler(ByVal nachforderung As String)

    Public Delegate Sub Fahrzeug_FavoritenEventHandler(ByVal Bezeichnung As String, ByVal Typ As Fahrzeugpanel.e_parameter, ByVal where As String, ByVal list As List(Of String), ByVal page As String)
    Private Delegate Sub DAddItem(ByVal s As String)

    Private Delegate Sub Datenbank_Befehl(ByVal s_DB As String)

    ''' <summary>
    ''' Each thread object is created with the form and bound to its listener method. A .NET Thread
    ''' can be started only once, so a second start needs a new Thread object.
    ''' </summary>
    Private client_FMS As New Net.Sockets.TcpClient
    Private fms_thread As New Threading.Thread(AddressOf Listen)

    Private client_DB As New Net.Sockets.TcpClient
    Private db_thread As New Threading.Thread(AddressOf Listen_DB)

    Dim _DB_IP As String = ""
    Dim _DB_Path As String = ""
    Dim _DB_Password As String = ""
    Dim _DB_Einsatz As String = ""

    ''' <summary>
    ''' One connection and one command are shared by the methods in this class that query the
    ''' database. Each user closes con before reopening it, so a connection left open by an earlier
    ''' caller does not cause a failure on Open.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand

    Public Demo As Boolean = False
    Public Version As String = ""
    Public angemeldet As Boolean = False
    Public Konfigurator As Boolean = False
    Public örtlich As Boolean = False
    Public registrierete_Helfer As Boolean = False
    Public ReadOnly Pflichtfeldbackground As Color = Color.Gold
    Public ReadOnly Pflichtfeldhinweisrot As Color = Color.Red
    Public debug As Boolean = False

    Private fenster_anzeigen As New Dictionary(Of String, Integer)

    Public Ablaufdatum As String = ""
    Public gültige_Mitgliedschaft As Boolean = False
    Private windowController As New ESV1.Core.Controller.WindowController


    ''' <summary>
    ''' Rebuilds every module tab from scratch. All module menu checks are cleared and all pages are
    ''' removed first, so only the modules listed for the current dispatcher and enabled in the
    ''' settings come back. If none qualify, the vehicle overview is opened as a fallback.
    ''' </summary>
    Public Sub Dispo_Module()
        Dim modul As String = ""

        Fahrzeugübersicht_TSMI.Checked = False
        KachelnToolStripMenuItem.Checked = False
        Funkprotokoll_TSMI.Checked = False
        Einsatzübersicht_TSMI.Checked = False
        Verbrauch_TSMI.Checked = False
        Durchsagen_TSMI.Checked = False
        ASÜ_TSMI.Checked = False
        Patientendokumentation_TSMI.Checked = False
        Betroffenendokumentation_TSMI.Checked = False
        Objektverzeichnis_TSMI.Checked = False
        Nachrichtenverlauf_TSMI.Checked = False
        Lagekarte_TSMI.Checked = False
        EinsatzkräfteRegistrierungTSMI.Checked = False
        Hunde_TSMI.Checked = False
        WeckerToolStripMenuItem.Checked = False
        TaucherToolStripMenuItem.Checked = False
        Sanitätswachdienst_TSMI.Checked = False
        TelefonToolStripMenuItem.Checked = False

        ' Mono: the focus on the tab control first, as in set_fenster, or the removal of the page
        ' that holds the focus leaves SelectedIndex past the end.
        Hauptform.Focus()
        Hauptform.TabPages.Clear()


        cmd.CommandText = "select * from  Disponent where Name = ?"
        cmd.Parameters.Clear()
        ' A Nothing name is sent as an empty string, so the query then matches only a row whose
        ' Name is empty.
        cmd.Parameters.AddWithValue("@Name", If(Dispo_Name, ""))
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader

        ' If several rows share the name, each row overwrites modul, so only the last row read
        ' counts.
        Do While reader.Read
            modul = reader("Modul").ToString
        Loop

        con.Close()
        reader.Close()
        cmd.Parameters.Clear()


        ' Module names are separated by "/". For example, "Funkprotokoll/Lagekarte" yields two
        ' passes. An empty modul yields one empty name, which falls through to Case Else.
        For Each Modul_name In Split(modul, "/")
            Select Case Modul_name
                ' MODUL: für die Übersicht:
                Case "Fahrzeugübersicht"
                    ' Every case follows the same gate: its settings flag must read True and no
                    ' page with that name may exist yet. ContainsKey matches a TabPage's Name, so
                    ' a module listed twice opens only once when its page carries this text as its
                    ' Name.
                    If XML_lesen("fahrzeuguebersicht", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Fahrzeugübersicht") Then
                            set_fenster(Fahrzeugübersicht_TSMI, "Fahrzeugübersicht", False)
                        End If
                    End If


                ' The tile view is gated by the same fahrzeuguebersicht flag as the list view, so
                ' turning that flag off hides both.
                Case = "Fahrzeugübersicht - Kacheln"
                    If XML_lesen("fahrzeuguebersicht", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Fahrzeugübersicht - Kacheln") Then
                            set_fenster(KachelnToolStripMenuItem, "Fahrzeugübersicht - Kacheln", False)
                        End If
                    End If
                Case "Atemschutzüberwachung"
                    If XML_lesen("atemschutzüberwachung", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Atemschutzüberwachung") Then
                            set_fenster(ASÜ_TSMI, "Atemschutzüberwachung", False)
                        End If
                    End If
                Case "Betroffenendokumentation"
                    If XML_lesen("betroffenendokumentation", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Betroffenendokumentation") Then
                            set_fenster(Betroffenendokumentation_TSMI, "Betroffenendokumentation", False)
                        End If
                    End If
                Case "Durchsagen"
                    If XML_lesen("durchsagen", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Durchsagen") Then
                            set_fenster(Durchsagen_TSMI, "Durchsagen", False)
                        End If
                    End If
                Case "Einsatzübersicht"
                    If XML_lesen("einsatzübersicht", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Einsatzübersicht") Then
                            set_fenster(Einsatzübersicht_TSMI, "Einsatzübersicht", False)
                        End If
                    End If
                Case "Patientendokumentation"
                    If XML_lesen("patientendokumentation", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Patientendokumentation") Then
                            set_fenster(Patientendokumentation_TSMI, "Patientendokumentation", False)
                        End If
                    End If
                Case "Funkprotokoll"
                    If XML_lesen("funkprotokoll", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Funkprotokoll") Then
                            set_fenster(Funkprotokoll_TSMI, "Funkprotokoll", False)
                        End If
                    End If

                Case "Objektverzeichnis"
                    If XML_lesen("objektverzeichnis", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Objektverzeichnis") Then
                            set_fenster(Objektverzeichnis_TSMI, "Objektverzeichnis", False)
                        End If
                    End If
                Case "Nachrichtenverlauf"
                    If XML_lesen("nachrichtenverlauf", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Nachrichtenverlauf") Then
                            set_fenster(Nachrichtenverlauf_TSMI, "Nachrichtenverlauf", False)
                        End If
                    End If
                Case "Lagekarte"
                    If XML_lesen("lagekarte", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Lagekarte") Then
                            ' The map page is opened only when all three libraries sit next to the
                            ' executable. Otherwise the download routine runs instead and no page
                            ' is added in this pass. VB's And evaluates all three File.Exists
                            ' calls.
                            If IO.File.Exists(Application.StartupPath & "\GMap.NET.Core.dll") And IO.File.Exists(Application.StartupPath & "\GMap.NET.WindowsForms.dll") And IO.File.Exists(Application.StartupPath & "\GeoUtility.dll") Then

                                set_fenster(Lagekarte_TSMI, "Lagekarte", False)
                            Else

                                DLL_Download_Lagekarte()
                            End If

                        End If
                    End If

                Case "Einsatzkräfte Registrierung"
                    If XML_lesen("einsatzkräfteregistrierung", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Einsatzkräfte Registrierung") Then
                            set_fenster(EinsatzkräfteRegistrierungTSMI, "Einsatzkräfte Registrierung", False)
                        End If
                    End If
                Case "Verbrauch"
                    If XML_lesen("verbrauch", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Verbrauch") Then
                            set_fenster(Verbrauch_TSMI, "Verbrauch", False)
                        End If
                    End If
                Case "Hunde"
                    If XML_lesen("hunde", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Hunde") Then
                            set_fenster(Hunde_TSMI, "Hunde", False)
                        End If
                    End If

                Case "Wecker"
                    If XML_lesen("wecker", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Wecker") Then
                            set_fenster(WeckerToolStripMenuItem, "Wecker", False)
                        End If
                    End If
                Case "Taucher"
                    If XML_lesen("taucher", False) = True Then
                        If Not Hauptform.TabPages.ContainsKey("Taucher") Then
                            set_fenster(TaucherToolStripMenuItem, "Taucher", False)
                        End If
                    End If
                Case "Sanitätswachdienst"
                    ' This module also needs gültige_Mitgliedschaft to be True. Because VB's And
                    ' does not short-circuit, XML_lesen is still called when membership is False.
                    If XML_lesen("sanitätswachdienst", False) = True And gültige_Mitgliedschaft = True Then
                        If Not Hauptform.TabPages.ContainsKey("Sanitätswachdienst") Then
                            set_fenster(Sanitätswachdienst_TSMI, "Sanitätswachdienst", False)
                        End If
                    End If
                Case "Telefon"
                    ' The settings key is passed as "Telefon", with a capital letter, unlike the
                    ' lowercase keys above.
                    If XML_lesen("Telefon", False) = True And gültige_Mitgliedschaft = True Then
                        If Not Hauptform.TabPages.ContainsKey("Telefon") Then
                            set_fenster(TelefonToolStripMenuItem, "Telefon", False)
                        End If
                    End If

                ' Unknown names, including the empty entry from an empty Modul value, are skipped
                ' without error.
                Case Else
            End Select
        Next

        ' PerformClick runs the menu item's Click handler as if the user had clicked it. An empty
        ' Modul value or all flags off therefore still leaves the vehicle overview open.
        If Hauptform.TabPages.Count = 0 Then
            Fahrzeugübersicht_TSMI.PerformClick()
        End If


        ' Shows the first page, whatever order the modules were added in.
        Hauptform.SelectedIndex = 0


    End Sub
    Public exitMode As String = String.Empty

    Private con_lost As Integer = 0


    Private Sub Hauptform_MouseUp(sender As Object, e As MouseEventArgs) Handles Hauptform.MouseUp
    End Sub

    Private Sub Hauptform_MouseDown(sender As Object, e As MouseEventArgs) Handles Hauptform.MouseDown
        ' Records the press point so MouseMove can tell a click from the start of a drag.
        DragStartPosition = New Point(e.X, e.Y)
    End Sub

    Private DragStartPosition As Point = Point.Empty

    Private Sub Hauptform_MouseMove(sender As Object, e As MouseEventArgs) Handles Hauptform.MouseMove
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        ' A zero-size box at the press point, grown by the system drag size on each side, forms
        ' the dead zone. With a 4×4 drag size and a press at (100,50), the box spans x 96–103 and
        ' y 46–53. The drag starts only once the pointer leaves that box.
        Dim r As New Rectangle(DragStartPosition, Size.Empty)
        r.Inflate(SystemInformation.DragSize)
        Dim tab As TabPage = HoverTab()
        If tab IsNot Nothing AndAlso Not r.Contains(e.X, e.Y) Then
            ' The TabPage itself is the drag data, which DragOver reads back. DoDragDrop does not
            ' return until the drop operation ends.
            Hauptform.DoDragDrop(tab, DragDropEffects.All)
        End If
        ' Resets after every left-button move, whether or not a drag started.
        DragStartPosition = Point.Empty
    End Sub

    Private Sub Hauptform_DragOver(sender As Object, e As DragEventArgs) Handles Hauptform.DragOver
        ' HoverTab reads the live cursor position rather than e.X/e.Y. A drag over the strip's
        ' empty area or over a page body finds no tab and is refused.
        Dim tp As TabPage = HoverTab()

        ' We move tabs, so check for that
        If tp Is Nothing Then
            e.Effect = DragDropEffects.None
            Return
        End If

        ' Only a dragged TabPage gets the Move effect. Any other data leaves e.Effect unchanged.
        If e.Data.GetDataPresent(GetType(TabPage)) Then
            e.Effect = DragDropEffects.Move

            Dim srcTab As TabPage = DirectCast(e.Data.GetData(GetType(TabPage)), TabPage)

            ' Don't want to swap with ourself
            If tp Is srcTab Then Return

            ' Get the bounds for the tab directly under the mouse
            Dim tr As Rectangle = Hauptform.GetTabRect(Hauptform.TabPages.IndexOf(tp))

            ' Shrinks the tab rectangle by 3 px on every side. A 100×20 tab at (10,2) becomes
            ' 94×14 at (13,5). Swapping only in this inner area stops two neighbouring tabs from
            ' swapping back and forth while the pointer rests on their shared edge.
            tr.Inflate(-3, -3)

            ' If this tab is in the "center" where it's safe to swap then swap them.
            If tr.Contains(Hauptform.PointToClient(New Point(e.X, e.Y))) Then
                SwapTabPages(srcTab, tp)
                ' Reselects the dragged page so it stays in view after its position changes.
                Hauptform.SelectedTab = srcTab
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the first tab whose header rectangle contains the cursor, converted to Hauptform's
    ''' client coordinates. It returns Nothing when the cursor is over no header.
    ''' </summary>
    Private Function HoverTab() As TabPage
        For i As Integer = 0 To Hauptform.TabCount - 1
            If Hauptform.GetTabRect(i).Contains(Hauptform.PointToClient(Cursor.Position)) Then
                Return Hauptform.TabPages(i)
            End If
        Next

        Return Nothing
    End Function


    ''' <summary>
    ''' Both pages must already be in Hauptform. Both indexes are read before either move, so
    ''' the second move still uses the original position.
    ''' </summary>
    Private Sub SwapTabPages(tp1 As TabPage, tp2 As TabPage)
        Dim index1 As Integer = Hauptform.TabPages.IndexOf(tp1)
        Dim index2 As Integer = Hauptform.TabPages.IndexOf(tp2)

        ' Mono's TabPages(index) = page removes the page that stood at index, so each page is
        ' inserted at the other's place instead: Mono's Insert moves a page already in Hauptform.
        Hauptform.TabPages.Insert(index2, tp1)
        Hauptform.TabPages.Insert(index1, tp2)
    End Sub


    Class fenster
        Public Property fenster_name As String
        Public Property status As Integer
        Public Property status_alt As Integer
        Public Property usercontrol As Control
        Public Property ID As Integer
    End Class
    Private modul_liste As New List(Of fenster)

    ''' <summary>
    ''' One row of the current Einsatz's _Wecker table as loaded by Wecker_timer_Tick. Its Status
    ''' text "1" or "2" selects the alarm branch, and its ID is the collection key.
    ''' </summary>
    Class wecker_eintrag
        Public Property ID As String
        Public Property Wecker_ID As String
        Public Property Disponent As String
        Public Property Zeit As DateTime
        Public Property Status As String
    End Class

    Private Sub AlleSperrenAufhebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleSperrenAufhebenToolStripMenuItem.Click
        ' Button2 (No) is the default, so pressing Enter does not clear every lock by accident.
        ' The green info dialog is shown non-modally.
        If MessageBox.Show("Wollen Sie alle Sperren aufheben ?", "Sperren aufheben", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            gesperrte_Einträge.Alle_Sperren_entfernen()
            Dim info As New Info_Dialog("Alle Sperren aufgehoben", Color.Green)
            info.Show()
        End If

    End Sub


    ''' <summary>
    ''' Polls due wake-up entries and routes each one. Status "1" alarms this dispatcher if it is
    ''' the owner. Otherwise it queries the initiator for up to 5 minutes and then raises a global
    ''' alarm. Status "2" raises a global alarm after 3 minutes.
    ''' </summary>
    Private Sub Wecker_timer_Tick(sender As Object, e As EventArgs) Handles Wecker_timer.Tick
        ' VB's <> with Nothing treats Nothing as an empty string, so both an unset Einsatz and an
        ' empty one skip the tick.
        If Variable.Einsatz_aktuell <> Nothing Then
            Dim c_wecker As New Collection

            c_wecker.Clear()

            Dim a_wecker As wecker_eintrag

            ' Fills the connection string only on first use and keeps an existing one.
            If con.ConnectionString = "" Then
                con.ConnectionString = con_text
            End If

            con.Close()
            con.Open()

            ' The table name is the current Einsatz name plus "_Wecker". Rows are due when Status
            ' is not '0' and Zeit is not after now, written as an Access #yyyy-MM-dd HH:mm:ss#
            ' date literal.
            cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Wecker where Status <> '0' and Zeit <=#" & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "#;"


            reader = cmd.ExecuteReader

            Dim schlüssel As String

            Do While reader.Read
                a_wecker = New wecker_eintrag
                a_wecker.ID = reader("ID").ToString
                a_wecker.Wecker_ID = reader("WeckerID").ToString
                a_wecker.Disponent = reader("Dispo").ToString
                ' CDate parses the text form of Zeit using the current culture.
                a_wecker.Zeit = CDate(reader("Zeit").ToString)
                a_wecker.Status = reader("Status").ToString

                schlüssel = a_wecker.ID

                ' Collection.Add raises an ArgumentException on a duplicate key, so two rows with
                ' the same ID end the tick with an exception.
                c_wecker.Add(a_wecker, schlüssel)
            Loop
            ' All rows are read into the collection before the connection closes, so the alarm
            ' calls below run with the shared connection already closed.
            con.Close()
            reader.Close()

            ' One timestamp is used for every entry, so all age checks in this tick compare
            ' against the same instant.
            Dim aktuell = DateTime.Now

            For Each i As wecker_eintrag In c_wecker
                Select Case i.Status
                    ' Example for an entry due at 10:00 that belongs to another dispatcher: at
                    ' 10:04, Zeit + 5 min = 10:05 is not before now, so the initiator query runs.
                    ' At 10:06 the global alarm fires.
                    Case "1"
                        'Alarm der Dispo und Initiator

                        If i.Disponent = Dispo_Name Then
                            'Alarm als Dispo
                            Wecker_code.Wecker_alarm(i.Wecker_ID, i.ID, False)
                        Else
                            'Alarm für Initiator 
                            '    Alarm sendet neue Anfrage in abfrage, wenn Dispo Alarm nicht sieht reset auf 1
                            '   geht diese an Initiator mit Befehl Wecker_Abfrage(ID,ID)
                            ' Alarm an Dispo
                            If i.Zeit.AddMinutes(5) < aktuell Then

                                global_alarm(i.ID)
                            Else
                                'Abfrage als Initiator
                                set_Wecker_Abfrage(i.Wecker_ID, i.ID)

                            End If

                        End If

                    ' Example for an entry at 10:00: at 10:02:59 nothing happens. From 10:03:01
                    ' on, Zeit + 3 min is before now and the global alarm fires. Statuses other
                    ' than "1" and "2" are ignored.
                    Case "2"


                        'Hier soll der Alarm als Dispo für 3 Minuten nichts gesehen, dann soll es als Global Alarm gehen
                        If i.Zeit.AddMinutes(3) < aktuell Then

                            global_alarm(i.ID)
                        End If

                End Select


            Next
        End If
    End Sub

    Private Sub DatenbankUpdatdeAusführenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatenbankUpdatdeAusführenToolStripMenuItem.Click
        Dim db As New Datenbank
        ' The version is set before DB_Update is called. The confirmation dialog appears after
        ' DB_Update returns.
        db.set_version("1.1.0.0")
        db.DB_Update("-1")

        Dim info As New Info_Dialog("Datenbank Update ausgeführt", Color.Green)
        info.Show()
    End Sub


    Private Sub NachtAnsichtToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NachtAnsichtToolStripMenuItem.Click
        ' The check state is toggled here by hand, and it decides the colour. Olive is for night
        ' view and SystemColors.Control is the normal look. The colour is applied through Anischt
        ' first and then stored in Hintergrundsfarbe.
        If NachtAnsichtToolStripMenuItem.Checked = False Then
            NachtAnsichtToolStripMenuItem.Checked = True


            Anischt(Color.Olive)
            Me.Hintergrundsfarbe = Color.Olive


        Else
            NachtAnsichtToolStripMenuItem.Checked = False

            Anischt(SystemColors.Control)
            Me.Hintergrundsfarbe = SystemColors.Control

        End If

    End Sub

    Private Sub KonfigurierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KonfigurierenToolStripMenuItem.Click
        BarcodeKonfig.Show()
    End Sub

    Private Sub HelferToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelferToolStripMenuItem.Click
        Barcode128HelferDrucken.Show()
    End Sub

    Private Sub FahrzeugeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FahrzeugeToolStripMenuItem.Click

    End Sub

    Private Sub VerbrauchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerbrauchToolStripMenuItem.Click
        Barcode128VerbrauchDrucken.Show()
    End Sub

    Private Sub SupportAnfragenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupportAnfragenToolStripMenuItem.Click
        ' The ticket form opens only when Netzwerk.internet returns True. Otherwise a message box
        ' is shown and no form opens.
        If Netzwerk.internet(True) = True Then
            Ticket_anlegen.Show()
        Else
            MsgBox("Server Einsatzstellenverwaltung nicht erreichbar.")
        End If
    End Sub

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so no control field may be used before it
    ''' runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub StammdatenverwaltungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StammdatenverwaltungToolStripMenuItem.Click
        windowController.ShowStammdatenWindow()
    End Sub

    Private Sub AlarmadressenVerwaltungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlarmadressenVerwaltungToolStripMenuItem.Click
        Alarmadressen_EL.Show()
    End Sub

    ''' <summary>
    ''' Runs off the UI thread. It blocks on the load handle until the open alarms have been written
    ''' to the database, so CheckForOpenAlarms starts only after that load ends. The check's handle
    ''' is stored without waiting for it, and ErsterAbrufErfolgt is set once both calls have been
    ''' issued.
    ''' </summary>
    Private Sub AlarmschnittstelleAbrufenWorker()
        Dim AlarmSchnittstelle As New AlarmSchnittstelle()
        LoadOpenAlarmsHandle = AlarmSchnittstelle.LoadOpenAlarmsToDB()
        LoadOpenAlarmsHandle.AsyncWaitHandle.WaitOne()
        CheckOpenAlarmsHandle = AlarmSchnittstelle.CheckForOpenAlarms()
        ErsterAbrufErfolgt = True
    End Sub

    Private Sub AlarmschnittstellenAbrufen_Tick(sender As Object, e As EventArgs) Handles SchnittstelleAbrufen_Timer.Tick
        ' A new worker starts only when none has run yet or the last one has completed. This keeps
        ' ticks from stacking overlapping fetches when a fetch outlasts the timer interval.
        If SchnittstellenAbrufTimerHandle Is Nothing OrElse SchnittstellenAbrufTimerHandle.IsCompleted Then
            Dim workerMethod = New Action(AddressOf AlarmschnittstelleAbrufenWorker)
            ' BeginInvoke runs the worker on a thread-pool thread, so the tick returns at once.
            ' EndInvoke is passed as the completion callback, so each asynchronous call is
            ' finished when the worker returns.
            SchnittstellenAbrufTimerHandle = workerMethod.BeginInvoke(AddressOf workerMethod.EndInvoke, Nothing)
        End If
    End Sub

End Class
