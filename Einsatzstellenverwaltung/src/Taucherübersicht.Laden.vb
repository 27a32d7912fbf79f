' Lists the dive teams of the current incident and holds the entry form for one dive deployment.
' On Load it subscribes to Funkruf's events, points the shared command at Funkruf's connection
' string, fills the incident, vehicle, boat and helper combo boxes, and loads the team list;
' Disposed removes the same subscriptions. Every query shown runs through the shared con, cmd and
' reader fields, and each reader is closed before the next query starts. While a new entry is
' being edited, Update_aktiv is false, and list refreshes are deferred through ignoriertes_Update
' until leeren runs. A timer shows the elapsed dive time of each of the three divers from their
' entry and exit time masks.
Partial Public Class Taucherübersicht
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Removes the same six handlers that Load adds, so events raised by Funkruf after disposal no
    ''' longer call into this control.
    ''' </summary>
    Private Sub Taucherübersicht_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.Update_Event_Taucher, AddressOf Taucher_übersicht_Laden
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        '--- Wecker----
        RemoveHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_alarm
        RemoveHandler Funkruf.Verweis_Abfrage, AddressOf Eintrag_Verweis
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        RemoveHandler Funkruf.Druckanforderung, AddressOf Übersicht_drucken
    End Sub

    Private Sub Taucherübersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Subscribing comes before any loading so updates broadcast during startup are not missed.
        AddHandler Funkruf.Update_Event_Taucher, AddressOf Taucher_übersicht_Laden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        '---- Wecker ----
        AddHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_alarm
        AddHandler Funkruf.Verweis_Abfrage, AddressOf Eintrag_Verweis
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        AddHandler Funkruf.Druckanforderung, AddressOf Übersicht_drucken
        ' Must run before the loaders below, because every one of them executes through cmd, which
        ' gets its connection here.
        db_connection()
        ' Night colours are applied only when the menu item is checked; otherwise the designer
        ' colours stay.
        If Funkruf.NachtAnsichtToolStripMenuItem.Checked Then Hintergrundfarbe(Funkruf.Hintergrundsfarbe)

        Einsätze_Fahrzeuge_laden()
        Helfer_laden()

        '--- Taucherübersicht laden ---
        Taucher_übersicht_Laden()
    End Sub

    '-------- Connection upload -----
    Private Sub db_connection()
        ' Also runs through update_DB_Pfad, so a changed database path retargets the shared
        ' connection; the next query uses the new path without reloading the lists.
        con.ConnectionString = Funkruf.Con_text
        cmd.Connection = con
    End Sub

    ''' <summary>
    ''' Rebuilds the incident, call sign and boat pick lists from tables whose names start with
    ''' Einsatz_aktuell. Each incident item is built as ENR:Straße Ort:Aufgabe, e.g. ENR 3, Straße
    ''' A, Ort B, Aufgabe C gives 3:A B:C.
    ''' </summary>
    Private Sub Einsätze_Fahrzeuge_laden()
        Einsatz_CB.Items.Clear()

        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz order by ENR"
        ' Closing first lets Open succeed whether or not an earlier step left the connection open,
        ' since Close on an already closed ADO.NET connection does nothing.
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        While reader.Read
            Einsatz_CB.Items.Add(reader.Item("ENR").ToString & ":" & reader.Item("Straße").ToString & " " & reader.Item("Ort").ToString & ":" & reader.Item("Aufgabe").ToString)
        End While
        reader.Close()
        con.Close()

        '------- Funkrufe laden ---------
        Funkruf_CB.Items.Clear()
        con.Close()
        con.Open()
        ' With örtlich set, only vehicles of the city stored in the XML setting Stadt are listed,
        ' each call sign once because of distinct. Single quotes are doubled so the name stays one
        ' SQL literal, e.g. O'X becomes 'O''X'. Both branches keep only Status '4'.
        If Funkruf.örtlich Then
            cmd.CommandText = "select distinct Funkruf from " & Einsatz_aktuell & "_Fahrzeuge" &
            " where Stadt = '" & Replace(XML_Verarbeitung.XML_lesen("Stadt", False), "'", "''") & "'" &
            " and Status = '4' order by Funkruf"
        Else
            cmd.CommandText = "select * from  " & Einsatz_aktuell & "_Fahrzeuge where Status = '4' order by Funkruf"
        End If
        reader = cmd.ExecuteReader
        While reader.Read
            Funkruf_CB.Items.Add(reader.Item("Funkruf"))
        End While
        reader.Close()
        con.Close()
        '------- Funkrufe laden End---------
        '----- Sicherrungsboot laden -----
        Sicherrungsboot_CB.Items.Clear()
        con.Close()
        con.Open()
        If Funkruf.örtlich Then
            ' The parentheses make the type alternatives bind before the AND with Stadt, so the
            ' city filter applies to every boat type. Unlike the call sign list, boats are not
            ' filtered by status.
            cmd.CommandText = "select distinct Funkruf from " & Einsatz_aktuell & "_Fahrzeuge" &
            " where Stadt = '" & Replace(XML_Verarbeitung.XML_lesen("Stadt", False), "'", "''") & "'" &
            " and (typ = 'RTB'  or typ = 'MRB' or typ = 'IRB' or typ = 'MZB' or typ = 'RBB' or typ = 'RWC' or typ = 'Raft') order by Funkruf"
        Else
            cmd.CommandText = "select * from  " & Einsatz_aktuell & "_Fahrzeuge where typ = 'RTB'  or typ = 'MRB' or typ = 'IRB' or typ = 'MZB' or typ = 'RBB' or typ = 'RWC' or typ = 'Raft' order by Funkruf"
        End If

        reader = cmd.ExecuteReader()
        While reader.Read
            Sicherrungsboot_CB.Items.Add(reader.Item("Funkruf"))
        End While
        reader.Close()
        con.Close()
        '--- Sicherrungsboot Laden End ----
    End Sub

    ''' <summary>
    ''' All seven role boxes get the same name list, so any person can be chosen for several roles.
    ''' With registrierete_Helfer set, only personnel of the current incident whose Endzeit is NULL
    ''' are offered; otherwise the general Helfer table is used.
    ''' </summary>
    Private Sub Helfer_laden()
        'Helfer Laden
        Einsatztaucher1_CB.Items.Clear()
        Einsatztaucher2_CB.Items.Clear()
        Sicherungstaucher_CB.Items.Clear()
        Taucheinsatzführer_CB.Items.Clear()
        Signalmann1_CB.Items.Clear()
        Signalmann2_CB.Items.Clear()
        Signalmann3_CB.Items.Clear()
        con.Close()
        con.Open()
        If Funkruf.registrierete_Helfer Then
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatzkräfte where Endzeit is NULL order by Name"
        Else
            cmd.CommandText = "select * from Helfer order by Name"
        End If

        reader = cmd.ExecuteReader
        While reader.Read
            Einsatztaucher1_CB.Items.Add(reader.Item("Name").ToString)
            Einsatztaucher2_CB.Items.Add(reader.Item("Name").ToString)
            Sicherungstaucher_CB.Items.Add(reader.Item("Name").ToString)
            Taucheinsatzführer_CB.Items.Add(reader.Item("Name").ToString)
            Signalmann1_CB.Items.Add(reader.Item("Name").ToString)
            Signalmann2_CB.Items.Add(reader.Item("Name").ToString)
            Signalmann3_CB.Items.Add(reader.Item("Name").ToString)
        End While

        reader.Close()
        con.Close()

    End Sub
    '----------------------Taucher Übersicht--------------------
    Private Sub Taucher_übersicht_Laden()
        ' While an entry is being edited, Update_aktiv is false; the reload is skipped and
        ' remembered in ignoriertes_Update, so leeren performs it once afterwards.
        If Not Update_aktiv Then
            ignoriertes_Update = True
            Exit Sub
        End If
        Taucher_Übersicht_LV.Items.Clear()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Taucher order by Truppname"

        reader = cmd.ExecuteReader

        While reader.Read
            ' Column 0 holds the status text, which also chooses the group below. Subitems follow
            ' in the order ID, Truppname, Beginn.
            Dim ListviewItem As New ListViewItem(reader.Item("Einsatzstatus").ToString)
            ' Allows subitems to be styled independently of the item's own colours.
            ListviewItem.UseItemStyleForSubItems = False
            ListviewItem.SubItems.Add(reader("ID").ToString)
            ListviewItem.SubItems.Add(reader("Truppname").ToString)
            ' Beginn has to parse as a date and time under the current culture; only the hour and
            ' minute are shown, in 24-hour form, e.g. a time of 14:07 is shown as 14:07.
            ListviewItem.SubItems.Add(DateTime.Parse(reader("Beginn").ToString).ToString("HH:mm"))
            ' The list view needs groups at indices 0 to 3, because setGroup returns one of those.
            ' A status it does not know lands in group 0.
            ListviewItem.Group = Taucher_Übersicht_LV.Groups.Item(setGroup(ListviewItem.SubItems(0).Text))
            Taucher_Übersicht_LV.Items.Add(ListviewItem)
        End While
        reader.Close()
        con.Close()
    End Sub

    ''' <summary>
    ''' The overview print the incident report requests (set_Druckanforderung "Taucher"), made as
    ''' the dog teams' one: the teams with their times in a landscape grid under the incident header.
    ''' </summary>
    Private Sub Übersicht_drucken(ByVal Befehl As String)
        ' Druckanforderung reaches every subscriber, so requests for other overviews are ignored
        ' here.
        If Befehl <> "Taucher" Then Exit Sub
        ' The grid is built only in memory for printing. AllowUserToAddRows False keeps the blank
        ' new-entry row out of Rows, so only database rows remain.
        Dim Übersicht As New DataGridView With {.AllowUserToAddRows = False}
        ' Each column's name and header are the same text. Their order must match the argument
        ' order of Rows.Add below.
        For Each Spalte In {"Truppname", "Einsatzstatus", "Beginn", "Anfang", "Zielerreicht", "Ende"}
            Übersicht.Columns.Add(Spalte, Spalte)
        Next
        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Taucher order by Truppname"
        reader = cmd.ExecuteReader
        While reader.Read
            Übersicht.Rows.Add(reader("Truppname").ToString, reader("Einsatzstatus").ToString, reader("Beginn").ToString, reader("Anfang").ToString, reader("Zielerreicht").ToString, reader("Ende").ToString)
        End While
        reader.Close()
        con.Close()
        ' The filled grid is passed to a new Hunde_drucken instance, and its Print starts the
        ' output.
        Call New Hunde_drucken(Übersicht).Print()
    End Sub

    ''' <summary>
    ''' Maps status text to a list view group: Bereitstellung 0, Anfang 1, Ziel erreicht 2, Einsatz
    ''' Ende 3. Any other text, including an empty one, returns 0 because return_ keeps its default
    ''' value.
    ''' </summary>
    Private Function setGroup(status As String) As Integer
        Dim return_ As Integer
        Select Case status
            Case "Bereitstellung"
                return_ = 0
            Case "Anfang"
                return_ = 1
            Case "Ziel erreicht"
                return_ = 2
            Case "Einsatz Ende"
                return_ = 3
            Case Else

        End Select
        Return return_
    End Function

    Private Sub Durck_bar_keypress(sender As Object, e As KeyPressEventArgs) Handles Bar1_CB.KeyPress, E2_Ende_Txt.KeyPress, ST_Ende_Txt.KeyPress, E1_Ende_Txt.KeyPress
        ' Only digits and Backspace pass. Setting Handled stops every other typed character from
        ' reaching the control.
        If "1234567890".Contains(e.KeyChar) Or e.KeyChar = Chr(Keys.Back) Then
            'die Eingabe von 0-9 ist erlaubt, ebenso wie die <RÜCKTRETTEN>-Taste
        Else
            e.Handled = True
        End If
    End Sub

    '-------------- Wecker -------------
    Private Sub Wecker_BTN_Click(sender As Object, e As EventArgs) Handles Wecker_BTN.Click
        ' A non-empty Tag is first passed to Wecker_code.Wecker_ersteller. Only a result that
        ' converts to True lets the dialog open; an empty Tag opens it straight away.
        If Wecker_BTN.Tag.ToString <> "" Then
            If Not CBool(Wecker_code.Wecker_ersteller(Wecker_BTN.Tag.ToString)) Then Exit Sub
        End If
        ' The dialog gets the current lock id and the button's Tag. It is shown with this control
        ' as owner.
        Dim _Wecker As New Wecker_anlegen(gesperrt_id, Wecker_BTN.Tag.ToString)
        _Wecker.Show(Me)
    End Sub

    Private Sub Wecker_Alarm(_WeckerID As String, ID As String)
        ' Wecker_Abfrage reaches every subscriber, so only alarm ids that contain Taucherübersicht
        ' are handled here.
        If _WeckerID.Contains("Taucherübersicht") Then Wecker_code.Wecker_alarm(_WeckerID, ID, False)
    End Sub

    '-------------- Hintergrundfarbe -------------
    Private Sub Textfelder_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Bar3_CB.KeyPress, Bar2_CB.KeyPress, Bar1_CB.KeyPress, E1_Ende_Txt.KeyPress, E2_Ende_Txt.KeyPress, ST_Ende_Txt.KeyPress, Tauchgerätegröße1_TXT.KeyPress, Tauchgerätegröße2_TXT.KeyPress, Tauchgerätegröße3_TXT.KeyPress, geplante_Tauchdauer1_TXT.KeyPress, geplante_Tauchdauer2_TXT.KeyPress, geplante_Tauchdauer3_TXT.KeyPress, Lufttemperatur_TXT.KeyPress, Wassertemperatur_TXT.KeyPress, Tauchtiefe_TXT.KeyPress
        ' Same digit-and-Backspace rule as above, for the numeric fields of the form.
        If "1234567890".Contains(e.KeyChar) Or e.KeyChar = Chr(Keys.Back) Then
            'die Eingabe von 0-9 ist erlaubt, ebenso wie die <RÜCKTRETTEN>-Taste
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Colours the control, the data panel and the status group box. When the default
    ''' SystemColors.Control arrives, the list view is given white instead, so it keeps a light
    ''' background in day mode.
    ''' </summary>
    Private Sub Hintergrundfarbe(_Hintergrund As Color)
        Me.BackColor = _Hintergrund
        Einsatzdaten_PNL.BackColor = _Hintergrund
        Einsatzstatus_GB.BackColor = _Hintergrund
        If _Hintergrund = SystemColors.Control Then _Hintergrund = Color.White
        Taucher_Übersicht_LV.BackColor = _Hintergrund
    End Sub
    Private Sub Strömung_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Strömung_TXT.KeyPress
        ' The comma is also allowed, so decimal values such as 1,5 can be typed.
        If "1234567890,".Contains(e.KeyChar) Or e.KeyChar = Chr(Keys.Back) Then
            'die Eingabe von 0-9 und des Kommas ist erlaubt, ebenso wie die <RÜCKTRETTEN>-Taste
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The diver 1 panel and end field are enabled only while a diver name is present. Clearing the
    ''' name disables them again.
    ''' </summary>
    Private Sub Einsatztaucher1_CB_TextChanged(sender As Object, e As EventArgs) Handles Einsatztaucher1_CB.TextChanged
        If Einsatztaucher1_CB.Text <> "" Then
            E1_PNL.Enabled = True
            E1_Ende_Txt.Enabled = True
        Else
            E1_PNL.Enabled = False
            E1_Ende_Txt.Enabled = False
        End If

        ' Comparing with Nothing treats it as an empty string, so the red required-field marking
        ' disappears as soon as any text is entered.
        If Einsatztaucher1_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Einsatztaucher1_CB.Text <> Nothing Then
            Einsatztaucher1_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    Private Sub Bar1_CB_TextChanged(sender As Object, e As EventArgs) Handles Bar1_CB.TextChanged
        If Bar1_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Bar1_CB.Text <> Nothing Then
            Bar1_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    Private Sub Tauchgerätegröße1_TXT_TextChanged(sender As Object, e As EventArgs) Handles Tauchgerätegröße1_TXT.TextChanged
        If Tauchgerätegröße1_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot And Tauchgerätegröße1_TXT.Text <> Nothing Then
            Tauchgerätegröße1_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Einsatztaucher2_CB_TextChanged(sender As Object, e As EventArgs) Handles Einsatztaucher2_CB.TextChanged
        If Einsatztaucher2_CB.Text <> "" Then
            E2_PNL.Enabled = True
            E2_Ende_Txt.Enabled = True
        Else
            E2_PNL.Enabled = False
            E2_Ende_Txt.Enabled = False
        End If

        ' This field checks for a yellow highlight and resets it to SystemColors.Window, not to
        ' the Pflichtfeld colours used for diver 1.
        If Einsatztaucher2_CB.BackColor = System.Drawing.Color.Yellow And Einsatztaucher2_CB.Text <> Nothing Then
            Einsatztaucher2_CB.BackColor = SystemColors.Window
        End If
    End Sub
    Private Sub Tauchgerätegröße2_TXT_TextChanged(sender As Object, e As EventArgs) Handles Tauchgerätegröße2_TXT.TextChanged
        If Tauchgerätegröße2_TXT.BackColor = System.Drawing.Color.Yellow And Tauchgerätegröße2_TXT.Text <> Nothing Then
            Tauchgerätegröße2_TXT.BackColor = SystemColors.Window
        End If
    End Sub
    Private Sub Bar2_CB_TextChanged(sender As Object, e As EventArgs) Handles Bar2_CB.TextChanged
        If Bar2_CB.BackColor = System.Drawing.Color.Yellow And Bar2_CB.Text <> Nothing Then
            Bar2_CB.BackColor = SystemColors.Window
        End If
    End Sub
    ''' <summary>
    ''' For the safety diver, only the enabling of the panel and end field depends on the name; no
    ''' highlight is reset.
    ''' </summary>
    Private Sub Sicherungstaucher_CB_TextChanged(sender As Object, e As EventArgs) Handles Sicherungstaucher_CB.TextChanged
        If Sicherungstaucher_CB.Text <> "" Then
            ST_PNL.Enabled = True
            ST_Ende_Txt.Enabled = True
        Else
            ST_PNL.Enabled = False
            ST_Ende_Txt.Enabled = False
        End If
    End Sub
    Private Sub Kanal_Txt_TextChanged(sender As Object, e As EventArgs) Handles Kanal_Txt.TextChanged
        ' Kanal, Teamname, Taucheinsatzführer and Funkruf follow the required-field rule: the red
        ' marking disappears once any text is entered.
        If Kanal_Txt.BackColor = Funkruf.Pflichtfeldhinweisrot And Kanal_Txt.Text <> Nothing Then
            Kanal_Txt.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    Private Sub Teamname_TXT_TextChanged(sender As Object, e As EventArgs) Handles Teamname_TXT.TextChanged
        If Teamname_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot And Teamname_TXT.Text <> Nothing Then
            Teamname_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    Private Sub Taucheinsatzführer_CB_TextChanged(sender As Object, e As EventArgs) Handles Taucheinsatzführer_CB.TextChanged
        If Taucheinsatzführer_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Taucheinsatzführer_CB.Text <> Nothing Then
            Taucheinsatzführer_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    Private Sub Funkruftxt_TextChanged(sender As Object, e As EventArgs) Handles Funkruf_CB.TextChanged
        If Funkruf_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Funkruf_CB.Text <> Nothing Then
            Funkruf_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    '-----------------------Schaltfäche------------------
    Private Sub Systemzeit_BTN_Click(sender As Object, e As EventArgs) Handles Systemzeit_BTN.Click
        ' die Systemzeit wird im Beginnfeld eingetragen.
        beginn_txt.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
    End Sub

    Private Sub Felder_leeren_BTN_Click(sender As Object, e As EventArgs) Handles Felder_leeren_BTN.Click
        ' No is the default button, so pressing Enter keeps the fields. Errors thrown by leeren
        ' are logged with the method and control name, and shown only in debug mode, with line
        ' breaks removed.
        Dim __result As DialogResult = MessageBox.Show("Sollen alle Felder geleert werden?", "Alle Felder leeren ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If __result = DialogResult.Yes Then
            Try
                leeren()
                Dim _Dialog As New Info_Dialog("Alle Felder wurden geleert", Color.Black)
                _Dialog.Show()
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """",, Nothing)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns the form to its idle state. It clears every input, releases the entry lock, disables
    ''' editing, makes the New button the highlighted action, and runs any reload that was held back
    ''' during editing.
    ''' </summary>
    Private Sub leeren()
        Dim _background As Color = SystemColors.Window
        Pflichtfelder_einfärben(_background)
        Einsatz_CB.SelectedItem = Nothing
        Einsatzstatus_CB.SelectedItem = Nothing

        beginn_txt.Clear()

        Funkruf_CB.Text = ""
        Sicherrungsboot_CB.Text = ""
        Kanal_Txt.Text = ""

        Gewässer_txt.Text = ""
        Aufgabe_TXT.Text = ""
        Teamname_TXT.Text = ""
        Taucheinsatzführer_CB.Text = ""
        Lufttemperatur_TXT.Text = ""
        Wassertemperatur_TXT.Text = ""
        Strömung_TXT.Text = ""
        Tauchtiefe_TXT.Text = ""

        Einsatztaucher1_CB.Text = ""
        Signalmann1_CB.Text = ""
        Bar1_CB.Text = ""
        Tauchgerätegröße1_TXT.Text = ""
        geplante_Tauchdauer1_TXT.Text = ""
        E1_AussteigZeit_MB.Text = ""
        E1_einstiegZeit_MB.Text = ""
        E1_einstieg_RB.Checked = False
        E1_ausstieg_RB.Checked = False
        E1_Ende_Txt.Text = ""

        Einsatztaucher2_CB.Text = ""
        Signalmann2_CB.Text = ""
        Bar2_CB.Text = ""
        geplante_Tauchdauer2_TXT.Text = ""
        E2_AussteigZeit_MB.Text = ""
        E2_einstiegZeit_MB.Text = ""
        E2_einstieg_RB.Checked = False
        E2_ausstieg_RB.Checked = False
        E2_Ende_Txt.Text = ""
        Tauchgerätegröße2_TXT.Text = ""

        Sicherungstaucher_CB.Text = ""
        Signalmann3_CB.Text = ""
        Bar3_CB.Text = ""
        Tauchgerätegröße3_TXT.Text = ""
        ST_Ende_Txt.Text = ""
        geplante_Tauchdauer3_TXT.Text = ""
        ST_AussteigZeit_MB.Text = ""
        ST_einstiegZeit_MB.Text = ""
        ST_einstieg_RB.Checked = False
        ST_ausstieg_RB.Checked = False

        Anfangzeit_TXt.Text = ""
        Ziel_Zeit_TXT.Text = ""

        Ende_Zeit_TXT.Text = ""

        Bemerkungen_RTB.Text = ""

        Löschen_BTN.Enabled = False
        ' The lock for gesperrt_id is removed only when gesperrt_status is false. The id is
        ' cleared in both cases, so the release must come before that.
        If Not gesperrt_status Then
            '-----Entsperren-----
            gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
        End If
        gesperrt_id = ""
        Einsatzdaten_PNL.Enabled = False 'Eingabefelder deaktivieren
        speichern_BTN.Enabled = False 'Speicherfeld deaktivieren
        speichern_BTN.BackColor = SystemColors.Control
        Neu_BTN.BackColor = Color.Red
        Neu_BTN.Enabled = True

        '---Timer----- 
        Timer1_LBL.BackColor = SystemColors.Control
        Timer2_LBL.BackColor = SystemColors.Control
        Timer3_LBL.BackColor = SystemColors.Control

        ' Update_aktiv has to be true before the deferred reload; otherwise
        ' Taucher_übersicht_Laden would just set the flag again and return.
        Update_aktiv = True
        If ignoriertes_Update Then
            Taucher_übersicht_Laden()
            ignoriertes_Update = False
        End If

        Wecker_BTN.Text = "Wecker" + vbNewLine + "eintragen"
    End Sub

    ''' <summary>
    ''' The parameter is passed ByRef but never assigned here. With Window, as used by leeren, all
    ''' fields turn white except Einsatz_CB, which gets Control. With Pflichtfeldbackground, as used
    ''' by Neu_BTN_Click, every field including Einsatz_CB gets that colour.
    ''' </summary>
    Private Sub Pflichtfelder_einfärben(ByRef _background As Color)
        Kanal_Txt.BackColor = _background
        Teamname_TXT.BackColor = _background
        Funkruf_CB.BackColor = _background
        Taucheinsatzführer_CB.BackColor = _background
        Einsatztaucher1_CB.BackColor = _background
        Bar1_CB.BackColor = _background
        Tauchgerätegröße1_TXT.BackColor = _background
        Einsatzstatus_CB.BackColor = _background
        Einsatz_CB.BackColor = _background
        beginn_txt.BackColor = _background
        If _background = SystemColors.Window Then
            Einsatz_CB.BackColor = SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' Runs leeren first, so a new entry always starts from empty fields and released locks. It
    ''' then enables editing in the "neu" save mode.
    ''' </summary>
    Private Sub Neu_BTN_Click(sender As Object, e As EventArgs) Handles Neu_BTN.Click
        leeren()
        'Neu Klick aktivieren
        Speichermodus = "neu"
        Neu_BTN.BackColor = SystemColors.Control
        speichern_BTN.BackColor = Color.Red
        speichern_BTN.Enabled = True
        Einsatzdaten_PNL.Enabled = True
        'Flächen  vorbelegen
        beginn_txt.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm") 'aktuelle Systemzeit eintragen
        Wecker_BTN.Enabled = False 'Wecker Button deaktivieren
        'neu Laden
        Einsätze_Fahrzeuge_laden()
        Helfer_laden()
        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
        ' From here on, list updates are deferred until the next leeren, which keeps the form from
        ' being disturbed during input.
        Update_aktiv = False
        '---- TIMER ----
        Timer1_LBL.BackColor = Color.Black
        Timer2_LBL.BackColor = Color.Black
        Timer3_LBL.BackColor = Color.Black
    End Sub

    '--------------------Timer--------------------
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim Einstieg_datum As DateTime
        Dim Ausstieg_datum As DateTime
        '---- Tauchtrupp 1 ----
        '-- Ermittlung des Endes
        If E1_AussteigZeit_MB.MaskCompleted Then
            ' If parsing fails, Ausstieg_datum stays DateTime.MinValue. The later check that exit
            ' is after entry then fails, and the label shows 00:00:00.
            DateTime.TryParse(E1_AussteigZeit_MB.Text, Ausstieg_datum)
        Else
            Ausstieg_datum = DateTime.Now
        End If
        '-- Ermittlung des Beginns
        If E1_einstiegZeit_MB.MaskCompleted Then
            'Berechnung der Zeitdifferenz
            If DateTime.TryParse(E1_einstiegZeit_MB.Text, Einstieg_datum) And DateTime.Compare(Ausstieg_datum, Einstieg_datum) > 0 Then
                Dim span As System.TimeSpan
                span = Ausstieg_datum - Einstieg_datum
                Timer1_LBL.Text = CDate(CStr(span.Hours) & ":" & CStr(span.Minutes) & ":" & CStr(span.Seconds))
            Else
                Timer1_LBL.Text = "00:00:00"
            End If
            '--Falls Beginn noch nicht gesetzt, ist die Zeitdifferenz=null
        Else
            Timer1_LBL.Text = "00:00:00"
        End If

        '---- Tauchtrupp 2 ----
        Dim einstieg2_datum As DateTime
        Dim ausstieg2_datum As DateTime
        '-- Ermittlung des Endes
        If E2_AussteigZeit_MB.MaskCompleted Then
            DateTime.TryParse(E2_AussteigZeit_MB.Text, ausstieg2_datum)
        Else
            ausstieg2_datum = DateTime.Now
        End If
        '-- Ermittlung des Beginns
        If E2_einstiegZeit_MB.MaskCompleted Then
            'Berechnung der Zeitdifferenz
            If DateTime.TryParse(E2_einstiegZeit_MB.Text, einstieg2_datum) And DateTime.Compare(ausstieg2_datum, einstieg2_datum) > 0 Then
                Dim span As System.TimeSpan
                span = ausstieg2_datum - einstieg2_datum
                Timer2_LBL.Text = CDate(CStr(span.Hours) & ":" & CStr(span.Minutes) & ":" & CStr(span.Seconds))
            Else
                Timer2_LBL.Text = "00:00:00"
            End If
            '--Falls Beginn noch nicht gesetzt, ist die Zeitdifferenz=null
        Else
            Timer2_LBL.Text = "00:00:00"
        End If

        '---- Sicherrungstaucher 3 ----
        Dim einstieg3_datum As DateTime
        Dim ausstieg3_datum As DateTime
        '-- Ermittlung des Endes
        If ST_AussteigZeit_MB.MaskCompleted Then
            DateTime.TryParse(ST_AussteigZeit_MB.Text, ausstieg3_datum)
        Else
            ausstieg3_datum = DateTime.Now
        End If
        '-- Ermittlung des Beginns
        If ST_einstiegZeit_MB.MaskCompleted Then
            'Berechnung der Zeitdifferenz
            If DateTime.TryParse(ST_einstiegZeit_MB.Text, einstieg3_datum) And DateTime.Compare(ausstieg3_datum, einstieg3_datum) > 0 Then
                Dim span As System.TimeSpan
                span = ausstieg3_datum - einstieg3_datum
                Timer3_LBL.Text = CDate(CStr(span.Hours) & ":" & CStr(span.Minutes) & ":" & CStr(span.Seconds))
            Else
                Timer3_LBL.Text = "00:00:00"
            End If
            '--Falls Beginn noch nicht gesetzt, ist die Zeitdifferenz=null
        Else
            Timer3_LBL.Text = "00:00:00"
        End If

    End Sub
    '------------Drucken-----------
    Private Sub drucken_BTN_Click(sender As Object, e As EventArgs) Handles drucken_BTN.Click
        'Abfrage des Speicherns und anschließender Druck
        speichern_DruckAbfrage("Drucken")
    End Sub

    Private Sub drucken()
        ' The job name joins team name, call sign and the current time as dd_MM_yyyy HH_mm, with
        ' underscores instead of dots and colons.
        Dim __name As String = "Tauchtrupp " & Teamname_TXT.Text & "  " & Funkruf_CB.Text & " " & DateTime.Now.ToString("dd_MM_yyyy HH_mm")
        ' The remarks text is copied into zuDruckenRTB before printing starts.
        zuDruckenRTB = Bemerkungen_RTB.Text
        ' The XML setting Standarddrucker decides the path: if set, printing goes straight to the
        ' default printer with an info message; otherwise the print dialog appears, and Cancel
        ' prints nothing.
        Dim xml_standarddrucker As Boolean = XML_Verarbeitung.XML_lesen("Standarddrucker", False)
        If xml_standarddrucker Then
            Dim _Dialog1 As New Info_Dialog("Druckauftrag gestartet", Color.Black)
            _Dialog1.Show()
            PrintDocument1.DocumentName = __name
            ' nummer is set to 1 before every Print call, in either branch.
            nummer = 1
            PrintDocument1.Print()
        Else
            Dim printDialog1 As New PrintDialog
            printDialog1.Document = PrintDocument1
            printDialog1.AllowSomePages = False
            If printDialog1.ShowDialog = DialogResult.OK Then
                PrintDocument1.DocumentName = __name
                nummer = 1
                PrintDocument1.Print()
            End If
        End If
    End Sub
End Class
