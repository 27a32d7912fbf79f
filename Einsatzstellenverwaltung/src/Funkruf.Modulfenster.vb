' Offers missing libraries for download and opens or closes module tabs on the main tab control
' Hauptform. A menu click reaches MenuStrip_FensterClicked, which maps the clicked item to a
' module name and passes both to set_fenster. On an unchecked item set_fenster builds a docked
' user control, puts it on a new tab page and checks the item; on a checked item it disposes that
' page and clears the check. Each menu item's Checked flag is the shared state that records
' whether its tab is open, so every path that removes a tab must also clear the matching check.
' Tab pages use the module name as both Text and Name, and later lookups by key rely on that.
' fenster_load separately fills modul_liste with one fenster record per module.
Partial Public Class Funkruf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only when Netzwerk.internet(True) and the "internet" setting from XML_Verarbeitung are
    ''' both true and at least one of the two bass libraries is absent from the startup folder. If
    ''' both files exist or either check fails, nothing is shown. If the user answers No, a red
    ''' Info_Dialog is shown.
    ''' </summary>
    Public Sub DLL_Download_alarm()

        If Netzwerk.internet(True) Then
            If (Not IO.File.Exists(Application.StartupPath & "\bass.dll") Or Not IO.File.Exists(Application.StartupPath & "\Bass.Net.dll")) And XML_Verarbeitung.XML_lesen("internet", True) Then
                If MessageBox.Show("DLL nicht gefunden, möchten Sie diese herunterladen?", "DLL nicht gefunden", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    ' Both libraries are requested even if only one is missing, and the results of
                    ' Download.bo are not checked here.
                    Download.bo(Download.files_vorgabe.bass)
                    Download.bo(Download.files_vorgabe.bass_net)
                Else
                    Dim info As New Info_Dialog("benötigte DLL nicht vorhanden", Color.Red)
                    info.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same checks as DLL_Download_alarm for the single updater library.
    ''' Updatesuchen(False) runs only when Download.bo reports success, so a failed download ends
    ''' silently.
    ''' </summary>
    Public Sub DLL_Download_Updater()
        If Netzwerk.internet(True) Then
            If (Not IO.File.Exists(Application.StartupPath & "\updateSystemDotNet.Controller.dll")) And XML_Verarbeitung.XML_lesen("internet", True) Then
                If MessageBox.Show("DLL nicht gefunden, möchten Sie diese herunterladen?", "DLL nicht gefunden", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    If Download.bo(Download.files_vorgabe.updater) Then
                        Updatesuchen(False)
                    End If
                Else
                    Dim info As New Info_Dialog("benötigte DLL nicht vorhanden", Color.Red)
                    info.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' On a successful download the green dialog asks the user to repeat the action. This method
    ''' does not retry whatever needed MySql.Data.dll.
    ''' </summary>
    Public Sub DLL_Download_MySql()
        If Netzwerk.internet(True) Then
            If (Not IO.File.Exists(Application.StartupPath & "\MySql.Data.dll")) And XML_Verarbeitung.XML_lesen("internet", True) Then
                If MessageBox.Show("DLL nicht gefunden, möchten Sie diese herunterladen?", "DLL nicht gefunden", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    If Download.bo(Download.files_vorgabe.mysql) Then
                        Dim info As New Info_Dialog("Bitte versuchen Sie es jetzt erneut", Color.Green)
                        info.Show()
                    End If
                Else
                    Dim info As New Info_Dialog("benötigte DLL nicht vorhanden", Color.Red)
                    info.Show()
                End If
            End If
        End If
    End Sub

    Public Sub fenster_load()
        ' Clearing first keeps repeated calls from doubling the list. The calls below add 14
        ' entries, each with status and status_alt set to 0.
        modul_liste.Clear()

        Dim modul As fenster

        modul = New fenster

        ' Every block assigns a fresh fenster before filling it, so no two list entries share one
        ' instance.
        modul = New fenster()
        modul.fenster_name = ("Fahrzeugübersicht")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New Fahrzeugübersicht
        modul_liste.Add(modul)

        modul = New fenster()
        modul.fenster_name = ("Atemschutzüberwachung")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New Atemschutzüberwachung
        modul_liste.Add(modul)

        modul = New fenster()
        modul.fenster_name = ("Betroffenendokumentation")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New Betroffenendokumentation
        modul_liste.Add(modul)

        modul = New fenster()
        modul.fenster_name = ("Durchsagen")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New Durchsagen
        modul_liste.Add(modul)

        modul = New fenster()
        modul.fenster_name = ("Einsatzübersicht")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New Einsatzübersicht
        modul_liste.Add(modul)


        modul = New fenster()
        modul.fenster_name = ("Verbrauch")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New Verbrauch
        modul_liste.Add(modul)

        modul = New fenster()
        modul.fenster_name = ("Patientendokumentation")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New Patientendokumentation
        modul_liste.Add(modul)

        modul = New fenster()
        modul.fenster_name = ("Funkprotokoll")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New Funkprotokoll
        modul_liste.Add(modul)

        modul = New fenster()
        modul.fenster_name = ("Objektverzeichnis")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New Objektverzeichnis("")
        modul_liste.Add(modul)

        modul = New fenster()
        modul.fenster_name = ("Nachrichtenverlauf")
        modul.status = 0
        modul.status_alt = 0
        ' The module name and the control type differ here (Nachrichtenverlauf uses Meldung), and
        ' the same holds for Lagekarte, which uses karte.
        modul.usercontrol = New Meldung
        modul_liste.Add(modul)

        modul = New fenster()
        modul.fenster_name = ("Lagekarte")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New karte
        modul_liste.Add(modul)

        modul = New fenster()
        modul.fenster_name = ("Einsatzkräfte Registrierung")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New Einsatzkräfte_Registrierung
        modul_liste.Add(modul)

        modul = New fenster()
        modul.fenster_name = ("Wecker")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New Wecker
        modul_liste.Add(modul)


        modul = New fenster()
        modul.fenster_name = ("Fahrzeugübersicht - Kacheln")
        modul.status = 0
        modul.status_alt = 0
        modul.usercontrol = New Fahrzeugpanel_Tabcontrol
        modul_liste.Add(modul)

    End Sub

    ''' <summary>
    ''' Select Case True compares sender by reference with each menu item, and the first match wins.
    ''' sender is passed straight to set_fenster's ToolStripMenuItem parameter. Each name string
    ''' must match a case in get_Usercontrol and deactivate_Usercontrol, or the tab opens empty or
    ''' its check is never cleared.
    ''' </summary>
    Private Sub MenuStrip_FensterClicked(sender As Object, e As EventArgs) Handles Fahrzeugübersicht_TSMI.Click, Funkprotokoll_TSMI.Click, Einsatzübersicht_TSMI.Click, EinsatzkräfteRegistrierungTSMI.Click, Verbrauch_TSMI.Click, Durchsagen_TSMI.Click, ASÜ_TSMI.Click, Patientendokumentation_TSMI.Click, Betroffenendokumentation_TSMI.Click, Objektverzeichnis_TSMI.Click, Nachrichtenverlauf_TSMI.Click, Lagekarte_TSMI.Click, NeuesFenster.Click, Hunde_TSMI.Click, WeckerToolStripMenuItem.Click, TaucherToolStripMenuItem.Click, KachelnToolStripMenuItem.Click, Sanitätswachdienst_TSMI.Click, TelefonToolStripMenuItem.Click


        Select Case True
            Case sender Is Funkprotokoll_TSMI
                set_fenster(sender, "Funkprotokoll")
            Case sender Is Fahrzeugübersicht_TSMI
                set_fenster(sender, "Fahrzeugübersicht")
            Case sender Is Einsatzübersicht_TSMI
                set_fenster(sender, "Einsatzübersicht")
            Case sender Is EinsatzkräfteRegistrierungTSMI
                set_fenster(sender, "Einsatzkräfte Registrierung")
            Case sender Is Durchsagen_TSMI
                set_fenster(sender, "Durchsagen")
            Case sender Is ASÜ_TSMI
                set_fenster(sender, "Atemschutzüberwachung")
            Case sender Is Patientendokumentation_TSMI
                set_fenster(sender, "Patientendokumentation")
            Case sender Is Betroffenendokumentation_TSMI
                set_fenster(sender, "Betroffenendokumentation")
            Case sender Is Verbrauch_TSMI
                set_fenster(sender, "Verbrauch")
            Case sender Is Nachrichtenverlauf_TSMI
                set_fenster(sender, "Nachrichtenverlauf")
            Case sender Is Objektverzeichnis_TSMI
                set_fenster(sender, "Objektverzeichnis")
            Case sender Is Hunde_TSMI
                set_fenster(sender, "Hunde")
            Case sender Is Sanitätswachdienst_TSMI
                set_fenster(sender, "Sanitätswachdienst")
            Case sender Is WeckerToolStripMenuItem
                set_fenster(sender, "Wecker")
            Case sender Is TaucherToolStripMenuItem
                set_fenster(sender, "Taucher")
            Case sender Is KachelnToolStripMenuItem
                set_fenster(sender, "Fahrzeugübersicht - Kacheln")
            Case sender Is TelefonToolStripMenuItem
                set_fenster(sender, "Telefon")
            Case sender Is Lagekarte_TSMI
                ' The map tab needs all three map libraries in the startup folder. If any one is
                ' absent, DLL_Download_Lagekarte is called instead and no tab is opened or
                ' toggled.
                If IO.File.Exists(Application.StartupPath & "\GMap.NET.Core.dll") And IO.File.Exists(Application.StartupPath & "\GMap.NET.WindowsForms.dll") And IO.File.Exists(Application.StartupPath & "\GeoUtility.dll") Then
                    set_fenster(sender, "Lagekarte")
                Else
                    DLL_Download_Lagekarte()
                End If
            ' Detaches the selected tab into its own Modulaufruf window. The window is created
            ' before the tab is removed, so an exception from its constructor leaves the tab in
            ' place and is reported in the message box.
            Case sender Is NeuesFenster
                ' With no tabs, SelectedTab would be Nothing, so the whole branch is skipped.
                If Hauptform.TabCount > 0 Then
                    Try
                        Dim txt As String = Hauptform.SelectedTab.Text
                        Dim newformular As Form = New Modulaufruf(txt)
                        newformular.Show()
                        ' Removing by the tab's Text works only because set_fenster gives every
                        ' page the same Name as Text.
                        Hauptform.TabPages.RemoveByKey(txt)
                        ' Clearing the check makes the next click on that menu item open a fresh
                        ' tab rather than take the close path for a tab that is gone.
                        deactivate_Usercontrol(txt)
                        newformular.Focus()
                    Catch ex As Exception
                        MsgBox(ex.Message, Title:="Fehler im Modulaufruf")
                    End Try

                End If
        End Select

    End Sub

    ''' <summary>
    ''' Toggles one module tab, using TSMI.Checked as the open or closed state. For example, a first
    ''' click on Funkprotokoll adds and selects a tab named "Funkprotokoll" and checks the item, and
    ''' a second click disposes that tab and unchecks it. With select_tp False the tab is added
    ''' without changing the current selection.
    ''' </summary>
    Sub set_fenster(TSMI As ToolStripMenuItem, name As String, Optional select_tp As Boolean = True)
        If Not TSMI.Checked Then
            ' The connection prompt applies only to "Lagekarte". Answering No leaves the item
            ' unchecked and adds no tab, and any other answer continues with the map.
            If Not Netzwerk.internet(False) And name = "Lagekarte" Then
                If MessageBox.Show("Kein Internet verfügbar" & vbNewLine & "Soll die offline gespeicherte Karte verwendet werden?", "Offline Karte verwenden", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    TSMI.Checked = False
                    Exit Sub
                End If
            End If

            Dim tp As New TabPage
            If name <> "Lagekarte" Then
                ' get_Usercontrol returns Nothing for names it has no case for, such as
                ' "Einsatzabschnitte", so only names listed there produce a working tab.
                tp.Controls.Add(get_Usercontrol(name))
            Else
                tp.Controls.Add(get_lagekarte)
            End If
            ' Name is the key used by ContainsKey, IndexOfKey and RemoveByKey, and the detach path
            ' reads Text back as that key, so the two must stay equal.
            tp.Text = name
            tp.Name = name

            Hauptform.TabPages.Add(tp)
            If select_tp Then Hauptform.SelectedTab = tp
            TSMI.Checked = True
        Else
            ' Disposing the TabPage removes it from Hauptform and disposes the user control on it.
            ' If no tab has that name, only the check is cleared.
            ' Mono's TabControl removes the selected page while its SelectedIndex still counts it and
            ' moves a focus that lay on that page to the next control, whose Enter reads SelectedTab
            ' past the end (ArgumentOutOfRangeException, then on every paint). With the focus on the
            ' tab control itself no focus moves during the removal.
            Hauptform.Focus()
            If Hauptform.TabPages.ContainsKey(name) = True Then Hauptform.TabPages(Hauptform.TabPages.IndexOfKey(name)).Dispose()
            ' Mono's TabControl, removing the selected page that is not the last, keeps SelectedIndex,
            ' so the next page moves into the selected slot but stays hidden (a click on it changes no
            ' index and shows nothing). Show makes the page now selected visible.
            Hauptform.SelectedTab?.Show()
            TSMI.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' "Lagekarte" has no case in get_Usercontrol, so set_fenster builds the map control through
    ''' this separate function, docked to fill its tab page.
    ''' </summary>
    Function get_lagekarte() As UserControl
        Return New Einsatzstellenverwaltung.karte With {.Dock = DockStyle.Fill}
    End Function

    ''' <summary>
    ''' Builds a new, fill-docked control for each call, so reopening a module never reuses the
    ''' disposed instance from its closed tab. "Einsatzabschnitte" has an empty case, and VB cases
    ''' do not fall through, so it and any unknown name reach Return Nothing.
    ''' </summary>
    Function get_Usercontrol(Form_name As String) As UserControl
        Select Case Form_name
            Case "Fahrzeugübersicht"
                Return New Fahrzeugübersicht With {.Dock = DockStyle.Fill}
            Case "Einsatzübersicht"
                Return New Einsatzübersicht With {.Dock = DockStyle.Fill}
            Case "Funkprotokoll"
                Return New Funkprotokoll With {.Dock = DockStyle.Fill}
            Case "Einsatzabschnitte"
            Case "Durchsagen"
                Return New Durchsagen With {.Dock = DockStyle.Fill}
            Case "Atemschutzüberwachung"
                Return New Atemschutzüberwachung With {.Dock = DockStyle.Fill}
            Case "Patientendokumentation"
                Return New Patientendokumentation With {.Dock = DockStyle.Fill}
            Case "Betroffenendokumentation"
                Return New Betroffenendokumentation With {.Dock = DockStyle.Fill}
            Case "Verbrauch"
                Return New Verbrauch With {.Dock = DockStyle.Fill}
            Case "Nachrichtenverlauf"
                Return New Meldung With {.Dock = DockStyle.Fill}
            Case "Objektverzeichnis"
                Return New Objektverzeichnis("") With {.Dock = DockStyle.Fill}
            Case "Einsatzkräfte Registrierung"
                Return New Einsatzkräfte_Registrierung With {.Dock = DockStyle.Fill}
            Case "Hunde"
                Return New Hundeübersicht With {.Dock = DockStyle.Fill}
            Case "Wecker"
                Return New Wecker With {.Dock = DockStyle.Fill}
            Case "Taucher"
                Return New Taucherübersicht With {.Dock = DockStyle.Fill}
            Case "Fahrzeugübersicht - Kacheln"
                Return New Fahrzeugpanel_Tabcontrol With {.Dock = DockStyle.Fill}
            Case "Sanitätswachdienst"
                Return New Sanitätswachdienst With {.Dock = DockStyle.Fill}
            Case "Telefon"
                Return New Telefon With {.Dock = DockStyle.Fill}
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Clears only the menu check for a module whose tab was removed some other way, keeping
    ''' Checked in step with the tabs. Unknown names and "Einsatzabschnitte" change nothing. Unlike
    ''' get_Usercontrol, it also covers "Lagekarte".
    ''' </summary>
    Sub deactivate_Usercontrol(Form_name As String)
        Select Case Form_name
            Case "Fahrzeugübersicht"
                Fahrzeugübersicht_TSMI.Checked = False
            Case "Fahrzeugübersicht - Kacheln"
                KachelnToolStripMenuItem.Checked = False
            Case "Einsatzübersicht"
                Einsatzübersicht_TSMI.Checked = False
            Case "Funkprotokoll"
                Funkprotokoll_TSMI.Checked = False
            Case "Einsatzabschnitte"
            Case "Durchsagen"
                Durchsagen_TSMI.Checked = False
            Case "Atemschutzüberwachung"
                ASÜ_TSMI.Checked = False
            Case "Patientendokumentation"
                Patientendokumentation_TSMI.Checked = False
            Case "Lagekarte"
                Lagekarte_TSMI.Checked = False
            Case "Betroffenendokumentation"
                Betroffenendokumentation_TSMI.Checked = False
            Case "Nachrichtenverlauf"
                Nachrichtenverlauf_TSMI.Checked = False
            Case "Objektverzeichnis"
                Objektverzeichnis_TSMI.Checked = False
            Case "Einsatzkräfte Registrierung"
                EinsatzkräfteRegistrierungTSMI.Checked = False
            Case "Verbrauch"
                Verbrauch_TSMI.Checked = False
            Case "Hunde"
                Hunde_TSMI.Checked = False
            Case "Taucher"
                TaucherToolStripMenuItem.Checked = False
            Case "Wecker"
                WeckerToolStripMenuItem.Checked = False
            Case "Sanitätswachdienst"
                Sanitätswachdienst_TSMI.Checked = False
            Case "Telefon"
                TelefonToolStripMenuItem.Checked = False
        End Select
    End Sub

End Class
