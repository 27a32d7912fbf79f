' Fills the incident editing form from the database and lets the user move vehicles between the
' available and assigned lists. Daten_laden builds the available list, then strips every call sign
' already bound to a running or open incident (or to the main incident when EinsatzNR is 0). It
' then fills the assigned grids from this incident's lists, loads its patients and finally checks
' or sets the edit lock. Every query reuses the shared cmd, con and reader fields, so each reader
' is closed and the parameters cleared before the next query. The Bereitschaft handlers fill two
' side grids for one unit, move rows between them, and Bereitschaft_übernehmen applies them to the
' main grids and to alte_fz.
Imports System.Data.SqlClient
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GeoUtility.GeoSystem

Partial Public Class Einsatzbearbeitung
    Inherits Form

    ''' <summary>
    ''' The order of steps matters: the available grid must be complete before it is pruned by the
    ''' call signs in use, and the assigned grids must exist before status_check, the status
    ''' colouring and the lock handling run.
    ''' </summary>
    Sub Daten_laden()
        ' Stays False while the grids are built, so the first status_check call below runs with it
        ' False; it is set True again just before the second call.
        Status_check_freigabe = False
        Dim fahrzeug_all As String
        Dim fz_id As String
        Dim evt_id As String
        Dim patid As String
        ' fahrzeug_all starts as Nothing so the later "<> Nothing" test can tell whether any call
        ' sign was collected.
        fahrzeug_all = Nothing
        fz_id = Nothing
        evt_id = ""
        patid = Nothing
        Dim alte_evt_id As String = ""
        Dim Alte_fz_ID As String = ""

        Fahrzeugliste_DGV.Rows.Clear()
        Fahrzeuge_zugeteilt_DGV.Rows.Clear()
        ' Printing situation reports is only enabled for an incident that already exists.
        If neuereinsatz = False Then
            Lagemeldungen_Drucken_BTN.Enabled = True
        End If
        ' Number 0 is handled as the main incident: its status is fixed to "Haupteinsatz", the
        ' siren is forced on and priority and dispatcher cannot be changed.
        If EinsatzNR = 0 Then
            Einsatznummer_TXT.Enabled = False
            Einsatzstatus_CB.Items.Add("Haupteinsatz")
            Einsatzstatus_CB.Enabled = False
            Sondersignal_CB.Checked = True
            Sondersignal_CB.Enabled = False

            Prio_CB.Enabled = False

            Dispo_cb.Enabled = False
        End If
        Dim fz_tablle As String = Einsatz_aktuell

        cmd.Parameters.Clear()
        ' When Funkruf.örtlich is set, only vehicles whose Stadt matches the "Stadt" setting are
        ' listed. EVT entries of the current incident are added by the UNION in both variants, and
        ' the Art column marks each row as "Fahrzeug" or "EVT".
        If Funkruf.örtlich Then
            cmd.CommandText = "SELECT [Funkruf],[Typ],[Status],[Bereitschaft],""Fahrzeug"" AS Art FROM [" & Einsatz_aktuell & "_Fahrzeuge] where Stadt = @Stadt UNION SELECT [Rufname] AS Funkruf,""EVT"" AS Typ,[Status],"""" AS Bereitschaft,""EVT"" AS Art FROM [San_UHS_EVT] where Einsatz_ID = @Einsatz_ID and Typ ='EVT' order by Funkruf;"
            cmd.Parameters.AddWithValue("@Stadt", XML_lesen("Stadt", False).ToString)
        Else
            cmd.CommandText = "SELECT [Funkruf],[Typ],[Status],[Bereitschaft],""Fahrzeug"" AS Art FROM [" & Einsatz_aktuell & "_Fahrzeuge] UNION SELECT [Rufname] AS Funkruf,""EVT"" AS Typ,[Status],"""" AS Bereitschaft,""EVT"" AS Art FROM [San_UHS_EVT] where Einsatz_ID = @Einsatz_ID and Typ ='EVT' order by Funkruf;"
        End If
        ' Added after the branch so both query variants get @Einsatz_ID; the Clear above keeps
        ' parameters from earlier queries out.
        cmd.Parameters.AddWithValue("@Einsatz_ID", Einsatz_aktuell.ToString)

        ' Closing before opening makes sure the connection is open whatever state earlier code
        ' left it in.
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()

        While reader.Read
            Fahrzeugliste_DGV.Rows.Add(reader("Funkruf").ToString, reader("Typ").ToString, reader("Status").ToString, reader("Art").ToString)
            verfügbar_Funkruf_txt.Items.Add(reader("Funkruf").ToString)

            ' Collects each distinct non-empty Bereitschaft; Contains keeps duplicates out.
            If Bereitschaften_CB.Items.Contains(reader("Bereitschaft").ToString) = False And reader("Bereitschaft").ToString <> "" Then
                Bereitschaften_CB.Items.Add(reader("Bereitschaft").ToString)
            End If


        End While
        reader.Close()
        ' The following lookups take no parameters, so the ones from the vehicle query are dropped
        ' first.
        cmd.Parameters.Clear()

        cmd.CommandText = "select Alarmstichwort from  Alarmstichworte"
        reader = cmd.ExecuteReader()
        Alarmstichwort_CB.Items.Clear()
        While reader.Read
            Alarmstichwort_CB.Items.Add(reader("Alarmstichwort").ToString)
        End While
        reader.Close()


        ' Hospitals come first from the object register, then from the phone book; the Contains
        ' check below lists a hospital found in both only once.
        cmd.CommandText = "select * from Objektverzeichnis where Objektart = 'Krankenhäuser'"
        reader = cmd.ExecuteReader()
        Transportziel_CB.Items.Clear()
        While reader.Read
            Transportziel_CB.Items.Add(reader("Objekt").ToString)
        End While
        reader.Close()

        cmd.CommandText = "select * from Telefon where Organisation = 'Krankenhäuser'"
        reader = cmd.ExecuteReader()
        While reader.Read
            If Transportziel_CB.Items.Contains(reader("Name").ToString) = False Then
                Transportziel_CB.Items.Add(reader("Name").ToString).ToString()
            End If
        End While
        reader.Close()


        Pat_Nr_CB.Items.Clear()
        con.Close()
        con.Open()
        ' Only patient records with an empty Ende, that is records not yet closed, go into the
        ' patient number list.
        cmd.CommandText = "SELECT * FROM " & Einsatz_aktuell & "_Patientendokumentation WHERE Ende =  '' "
        reader = cmd.ExecuteReader()


        While reader.Read()
            Pat_Nr_CB.Items.Add(reader("PATID").ToString)
        End While
        reader.Close()
        con.Close()


        Dispo_cb.Text = Funkruf.Dispo_Name
        Einsatznummer_TXT.Text = EinsatzNR
        con.Close()
        con.Open()
        ' Reads this incident's row into the form. If no row matches, the fields keep their values
        ' and fz_id, evt_id and patid stay empty.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz  where ENR = " & EinsatzNR & ""


        reader = cmd.ExecuteReader()
        While reader.Read
            Straße_TXT.Text = reader("Straße").ToString
            Einsatzort_txt.Text = reader("Ort").ToString
            Prio_CB.Text = reader("priorität").ToString
            Einsatzart_CB.Text = reader("Einsatzart").ToString
            ' Fahrzeuge and EVT hold comma-separated call signs assigned now; altefz and alteEVT
            ' hold those assigned earlier.
            fz_id = reader("Fahrzeuge").ToString
            Alte_fz_ID = reader("altefz").ToString
            evt_id = reader("EVT").ToString
            alte_evt_id = reader("alteEVT").ToString
            Alarmstichwort_CB.Text = reader("Alarmstichwort").ToString
            Anfang_MB.Text = reader("Anfang").ToString
            Ende_MB.Text = reader("Ende").ToString
            Einsatzstatus_CB.Text = reader("Status").ToString
            EStatus = reader("Status").ToString
            statusöffnen = reader("Status").ToString

            ' For the main incident the siren box was already forced on above, so the stored value
            ' is only applied to other incidents.
            If EinsatzNR <> 0 Then
                Sondersignal_CB.Checked = reader("Sosi")
            End If
            Aufgabe_txt.Text = reader("Aufgabe").ToString
            Bemerkungen_RTB.Text = reader("Bemerkungen").ToString
            Erstellt_von_TXT.Text = reader("erstelltvon").ToString
            Melder_TXT.Text = reader("Melder").ToString
            Telefonnummer_TXT.Text = reader("Telefonnummer").ToString
            Abschnittsleiter_TXT.Text = reader("Abschnittsleiter").ToString

            Lat_TXT.Text = reader("Lat").ToString
            Lng_TXT.Text = reader("Lng").ToString


            Transportziel_CB.Text = reader("Transportziel").ToString
            Transportziel_Ort_CB.Text = reader("Zielort").ToString
            Transportziel_Straße_CB.Text = reader("Zielstraße").ToString

            patid = reader("Patienten").ToString
            Sucheinsatz_Name_TXT.Text = reader("PersonName").ToString
            Sucheinsatz_geschlecht_CB.Text = reader("geschlecht").ToString
            Sucheinsatz_Alter_TXT.Text = reader("Patalter").ToString
            Sucheinsatz_Suchgrund_CB.Text = reader("Suchgrund").ToString
            Sucheinsatz_Medis_RTB.Text = reader("Medis").ToString
            Sucheinsatz_Anzahlvermisste_TXT.Text = reader("Anzahlvermisste").ToString

            Koordinaten_ermitteln_CB.Checked = reader("koord_abfrage")

        End While

        reader.Close()

        ' Split of an empty string yields one empty element, so with no earlier vehicles alte_fz
        ' receives a single "".
        Dim fzs() As String = Split(Alte_fz_ID, ",")
        For Each fz As String In fzs
            alte_fz.Add(fz)
        Next
        Dim evt() As String = Split(alte_evt_id, ",")
        For Each t As String In evt
            alte_EVT.Add(t)
        Next

        ' Gathers the call signs used by other records: the main incident uses the "Haupteinsatz"
        ' rows, other incidents use all running or open ones. This incident is included when its
        ' own status matches, so its assigned vehicles also leave the available list.
        If EinsatzNR = 0 Then
            cmd.CommandText = "select Fahrzeuge, EVT from " & Einsatz_aktuell & "_Einsatz where Status ='Haupteinsatz'"
        Else
            cmd.CommandText = "select Fahrzeuge, EVT from " & Einsatz_aktuell & "_Einsatz where Status = 'läuft' or Status = 'offen'"
        End If

        reader = cmd.ExecuteReader()

        ' Example: rows "RTW1,RTW2" and "KTW3" with empty EVT give ",RTW1,RTW2,KTW3". The leading
        ' comma is trimmed later.
        While reader.Read
            If reader("Fahrzeuge").ToString <> Nothing Then
                fahrzeug_all = fahrzeug_all & "," & reader("Fahrzeuge").ToString
            End If
            If reader("EVT").ToString <> Nothing Then
                fahrzeug_all = fahrzeug_all & "," & reader("EVT").ToString
            End If

        End While

        reader.Close()
        con.Close()

        ' Call signs in fahrzeug_neu are added to this incident and also count as in use. Example:
        ' fz_id "" plus "RTW1" gives ",RTW1", and the Trim turns it into "RTW1". Replace removes
        ' doubled commas left by empty parts.
        If fahrzeug_neu <> "" Then
            fahrzeug_all = fahrzeug_all & "," & fahrzeug_neu

            fz_id = fz_id & "," & fahrzeug_neu

            fahrzeug_all = fahrzeug_all.Replace(",,", ",")

            fz_id = fz_id.Replace(",,", ",")
            fz_id = fz_id.Trim(",")
        End If
        ' The same merge is done for new EVT call signs in EVT_Neu.
        If EVT_Neu <> "" Then
            fahrzeug_all = fahrzeug_all & "," & EVT_Neu

            evt_id = evt_id & "," & EVT_Neu
            fahrzeug_all = fahrzeug_all.Replace(",,", ",")
            evt_id = evt_id.Replace(",,", ",")
            evt_id = evt_id.Trim(",")
        End If

        ' Removes each in-use call sign from the available combo and grid. Matching row indexes
        ' are collected first and deleted from the highest down, so earlier deletions do not shift
        ' the later indexes.
        If fahrzeug_all <> Nothing Then
            fahrzeug_all = fahrzeug_all.Trim(",")
            Dim fz_andere() As String = Split(fahrzeug_all, ",")
            For Each fzz As String In fz_andere
                Dim löschliste As New List(Of Integer)
                For fahrzeuge As Integer = 0 To Fahrzeugliste_DGV.RowCount - 1
                    verfügbar_Funkruf_txt.Items.Remove(fzz)
                    If Fahrzeugliste_DGV.Rows.Item(fahrzeuge).Cells(0).Value.ToString = fzz And löschliste.Contains(fahrzeuge) = False Then
                        löschliste.Add(fahrzeuge)
                    End If
                Next
                If löschliste.Count > 0 Then
                    For lösch As Integer = löschliste.Count - 1 To 0 Step -1
                        Fahrzeugliste_DGV.Rows.RemoveAt(löschliste(lösch))
                    Next
                    löschliste = Nothing
                End If
            Next
        End If

        Alle_FZ_DGV.Rows.Clear()
        ' Each of this incident's vehicles moves from the available combo to the assigned one, and
        ' its row is read again from the vehicle table. It goes into both assigned grids with "-"
        ' placeholders, and "Fahrzeug" in the last column of the editable grid.
        Dim fz_alle() As String = Split(fz_id, ",")
        For Each fz As String In fz_alle
            verfügbar_Funkruf_txt.Items.Remove(fz)
            zugeteilt_Funkruf_txt.Items.Add(fz)
            con.Close()

            con.Open()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge  where Funkruf = @Funkruf"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Funkruf", fz)

            reader = cmd.ExecuteReader()

            While reader.Read
                Fahrzeuge_zugeteilt_DGV.Rows.Add(reader("Funkruf").ToString, reader("Typ").ToString, reader("Status").ToString, "-", "-", "-", "-", "-", "-", "-", "Fahrzeug")
                Alle_FZ_DGV.Rows.Add(reader("Funkruf").ToString, reader("Typ").ToString, reader("Status").ToString, "-", "-", "-", "-", "-", "-", "-")
            End While

            con.Close()
            reader.Close()
            cmd.Parameters.Clear()


        Next
        Dim evt_alle() As String
        evt_alle = Split(evt_id, ",")
        ' EVT call signs are handled the same way, but are looked up in San_UHS_EVT for the
        ' current Einsatz_ID with the type fixed to "EVT".
        For Each e As String In evt_alle
            verfügbar_Funkruf_txt.Items.Remove(e)
            zugeteilt_Funkruf_txt.Items.Add(e)
            con.Close()

            con.Open()
            cmd.CommandText = "select * from San_UHS_EVT  where Rufname = @Rufname and Einsatz_ID = @Einsatz_ID and Typ ='EVT'"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Rufname", e)
            cmd.Parameters.AddWithValue("@Einsatz_ID", Einsatz_aktuell.ToString)

            reader = cmd.ExecuteReader()

            While reader.Read

                Fahrzeuge_zugeteilt_DGV.Rows.Add(reader("Rufname").ToString, "EVT", reader("Status").ToString, "-", "-", "-", "-", "-", "-", "-", "EVT")
                Alle_FZ_DGV.Rows.Add(reader("Rufname").ToString, "EVT", reader("Status").ToString, "-", "-", "-", "-", "-", "-", "-")
            End While

            con.Close()
            reader.Close()
            cmd.Parameters.Clear()


        Next




        status_check()


        Dim patid_alle() As String
        ' Patient IDs are separated by "§". Each non-empty entry is loaded through Patient_laden
        ' with an empty first argument.
        patid_alle = Split(patid, "§")

        For Each pat As String In patid_alle
            If pat IsNot "" Then
                Patient_laden("", pat.ToString)
            End If


        Next





        ' The grids are coloured only now, after all their rows have been added.
        Status_einfärben(Fahrzeugliste_DGV)
        Status_einfärben(Fahrzeuge_zugeteilt_DGV)
        Status_einfärben(Alle_FZ_DGV)

        ' A start time that does not fill the mask, for example on a new incident, defaults to the
        ' current time.
        If Anfang_MB.MaskCompleted = False Then

            Anfang_MB.Text = DateTime.Now.ToString
        End If
        Fahrzeugliste_DGV.ClearSelection()
        Fahrzeuge_zugeteilt_DGV.ClearSelection()


        Status_check_freigabe = True

        status_check()

        ' A lock held earlier by this form, recorded in gesperrt_id while not blocked, is released
        ' before the lock for the current incident is checked.
        If gesperrt_status = False And gesperrt_id <> "" Then
            gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)

            gesperrt_id = ""
        End If
        ' The lock key is the form name followed by the incident number. For example, a form named
        ' "Einsatzbearbeitung" with number 12 gives "Einsatzbearbeitung12".
        gesperrt_id = Me.Name.ToString & Einsatznummer_TXT.Text
        ' ist_Eintrag_gesperrt returns "" for a free entry and otherwise the name that holds it,
        ' which is shown in the message.
        If gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id) = "" Then
            gesperrt_status = False
            gesperrt_Name = ""
        Else
            gesperrt_status = True
            gesperrt_Name = gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id)
        End If
        ' If the entry is free, the edit buttons are enabled and this form takes the lock;
        ' otherwise the buttons stay disabled so nothing can be saved.
        If gesperrt_status = False Then
            BTNübernehmen.Enabled = True
            Schaden_eintragen_BTN.Enabled = True
            Schaden_Löschen_BTN.Enabled = True
            ' The alarm button is only offered when the incident number field is read-only.
            If Einsatznummer_TXT.ReadOnly = True Then
                Wecker_BTN.Enabled = True
            End If

            gesperrte_Einträge.Sperre_setzen(gesperrt_id)
        Else
            MessageBox.Show("Ausgewählter Einsatz bereits durch " & gesperrt_Name & " geöffnet." & vbCrLf & "Es können keine Änderungen vorgenommen werden.", "Ausgewählter Einsatz bereits geöffnet", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            BTNübernehmen.Enabled = False
            Schaden_eintragen_BTN.Enabled = False
            Schaden_Löschen_BTN.Enabled = False
            Wecker_BTN.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' The two selection handlers keep the move buttons exclusive: a selection in one grid enables
    ''' its direction and disables the other.
    ''' </summary>
    Private Sub Fahrzeugliste_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Fahrzeugliste_DGV.SelectionChanged
        If Fahrzeugliste_DGV.SelectedRows.Count <> 0 Then
            verschiebenrechts.Enabled = True
            verschiebenlinks.Enabled = False
        Else
            verschiebenrechts.Enabled = False
        End If
    End Sub

    Private Sub Fahrzeuglistezug_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Fahrzeuge_zugeteilt_DGV.SelectionChanged
        If Fahrzeuge_zugeteilt_DGV.SelectedRows.Count <> 0 Then
            verschiebenlinks.Enabled = True
            verschiebenrechts.Enabled = False
        Else
            verschiebenlinks.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Selected rows are walked from the last down, because each move removes a row and shrinks
    ''' SelectedRows. Any error is shown as a message box.
    ''' </summary>
    Private Sub hinzufügen_Bereitschaft_BTN_Click(sender As Object, e As EventArgs) Handles hinzufügen_Bereitschaft_BTN.Click
        Try
            With Fahrzeugliste_Bereitschaft_DGV
                For i = .SelectedRows.Count - 1 To 0 Step -1
                    ' Column 2 holds the status. Status 6 needs confirmation, and No is the
                    ' default button, so an accidental Enter skips the vehicle.
                    If CDbl(.SelectedRows(i).Cells(2).Value) = 6 Then

                        If MessageBox.Show("Das Fahrzeug " & .SelectedRows(i).Cells(0).Value.ToString & " (" & .SelectedRows(i).Cells(1).Value.ToString & ")" & vbCrLf & "befindet sich im Status 6 (Nicht Einsatzbereit)" & vbCrLf & "Wollen Sie es trotzdem dem Einsatz zuteilen?", .SelectedRows(i).Cells(0).Value.ToString & " Nicht Einsatzbereit", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                            Continue For
                        End If

                    End If
                    Zugeteilt_Bereitschaft_DGV.Rows.Add(.SelectedRows(i).Cells(0).Value, .SelectedRows(i).Cells(1).Value, .SelectedRows(i).Cells(2).Value)
                    .Rows.RemoveAt(.SelectedRows(i).Index)

                Next
            End With
            Status_einfärben(Fahrzeugliste_Bereitschaft_DGV)
            Status_einfärben(Zugeteilt_Bereitschaft_DGV)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Once either assigned grid has rows while it is still marked red, the red marking is
        ' cleared on both grids.
        If (Zugeteilt_Bereitschaft_DGV.Rows.Count <> 0 And Zugeteilt_Bereitschaft_DGV.BackColor = Funkruf.Pflichtfeldhinweisrot) Or (Fahrzeuge_zugeteilt_DGV.RowCount <> 0 And Fahrzeuge_zugeteilt_DGV.BackgroundColor = Funkruf.Pflichtfeldhinweisrot) Then
            Zugeteilt_Bereitschaft_DGV.BackColor = SystemColors.Window
            Fahrzeuge_zugeteilt_DGV.BackgroundColor = SystemColors.Window
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected assigned rows back to the available side grid, from the last down; errors
    ''' are ignored.
    ''' </summary>
    Private Sub entfernen_Bereitschaft_BTN_Click(sender As Object, e As EventArgs) Handles entfernen_Bereitschaft_BTN.Click
        Try
            For i = Zugeteilt_Bereitschaft_DGV.SelectedRows.Count - 1 To 0 Step -1

                Fahrzeugliste_Bereitschaft_DGV.Rows.Add(Zugeteilt_Bereitschaft_DGV.SelectedRows(i).Cells(0).Value, Zugeteilt_Bereitschaft_DGV.SelectedRows(i).Cells(1).Value, Zugeteilt_Bereitschaft_DGV.SelectedRows(i).Cells(2).Value)

                Zugeteilt_Bereitschaft_DGV.Rows.Remove(Zugeteilt_Bereitschaft_DGV.SelectedRows(i))

            Next
            Status_einfärben(Fahrzeugliste_Bereitschaft_DGV)
            Status_einfärben(Zugeteilt_Bereitschaft_DGV)
        Catch
        End Try
        ' With nothing assigned at all on a running incident, both assigned grids are marked red
        ' as required fields.
        If Fahrzeuge_zugeteilt_DGV.RowCount = 0 And Zugeteilt_Bereitschaft_DGV.Rows.Count = 0 And Einsatzstatus_CB.Text = "läuft" Then
            Fahrzeuge_zugeteilt_DGV.BackgroundColor = Funkruf.Pflichtfeldhinweisrot
            Zugeteilt_Bereitschaft_DGV.BackColor = Funkruf.Pflichtfeldhinweisrot
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both side grids for the chosen Bereitschaft from the main grids. A vehicle already
    ''' assigned goes to the assigned side grid, and one still in the available grid goes to the
    ''' available side grid.
    ''' </summary>
    Private Sub Bereitschaften_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Bereitschaften_CB.SelectedIndexChanged
        Fahrzeugliste_Bereitschaft_DGV.Rows.Clear()
        Zugeteilt_Bereitschaft_DGV.Rows.Clear()
        verfügbar_Bereitschaft_Funkruf_CB.Items.Clear()
        verfügbar_Bereitschaft_Funkruf_CB.Text = ""
        Zugeteilt_Bereitschaft_Funkruf_CB.Items.Clear()
        Zugeteilt_Bereitschaft_Funkruf_CB.Text = ""

        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge where Bereitschaft = @Bereitschaft"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Bereitschaft", Bereitschaften_CB.Text)
        Try
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader()

            While reader.Read
                ' Starts True, so only a match in the available main grid adds the vehicle to the
                ' available side grid. Vehicles found in neither main grid, such as ones used by
                ' other incidents, appear in no side grid.
                Dim verfügbar As Boolean = True
                Dim Funkruf As String = reader("Funkruf").ToString
                For Each Zeile As DataGridViewRow In Fahrzeuge_zugeteilt_DGV.Rows
                    If Zeile.Cells(0).Value.ToString = Funkruf Then
                        verfügbar = True
                        Zugeteilt_Bereitschaft_DGV.Rows.Add(Funkruf, reader("Typ").ToString, reader("Status").ToString)
                        Zugeteilt_Bereitschaft_Funkruf_CB.Items.Add(Funkruf)
                        Exit For

                    End If
                Next
                For Each Zeile As DataGridViewRow In Fahrzeugliste_DGV.Rows
                    If Zeile.Cells(0).Value.ToString = Funkruf Then
                        verfügbar = False
                        Exit For
                    End If
                Next
                If verfügbar = False Then
                    Fahrzeugliste_Bereitschaft_DGV.Rows.Add(Funkruf, reader("Typ").ToString, reader("Status").ToString)
                    verfügbar_Bereitschaft_Funkruf_CB.Items.Add(Funkruf)

                End If


            End While
            reader.Close()
            con.Close()


        Catch ex As Exception

        End Try
        ' Runs even after an error, so the @Bereitschaft parameter does not carry over to the next
        ' query.
        cmd.Parameters.Clear()

        Status_einfärben(Fahrzeugliste_Bereitschaft_DGV)
        Status_einfärben(Zugeteilt_Bereitschaft_DGV)
        Fahrzeugliste_Bereitschaft_DGV.ClearSelection()
        Zugeteilt_Bereitschaft_DGV.ClearSelection()
        ' The apply button is disabled only when no Bereitschaft is chosen and both side grids are
        ' empty.
        If Bereitschaften_CB.Text = Nothing And Fahrzeugliste_Bereitschaft_DGV.Rows.Count = 0 And Zugeteilt_Bereitschaft_DGV.Rows.Count = 0 Then
            Bereitschaft_übernehmen_BTN.Enabled = False

        Else
            Bereitschaft_übernehmen_BTN.Enabled = True

        End If


    End Sub
    ''' <summary>
    ''' Applies the side grids. A vehicle in the available side grid that is still in the main
    ''' assigned grid goes back to the available grid and is recorded in alte_fz.
    ''' </summary>
    Private Sub Bereitschaft_übernehmen_BTN_Click(sender As Object, e As EventArgs) Handles Bereitschaft_übernehmen_BTN.Click

        For Each Zeile_Bereitschaft As DataGridViewRow In Fahrzeugliste_Bereitschaft_DGV.Rows
            ' Mono's row collection refuses to go on after a row was removed: the rows are walked as a list.
            For Each Zeile_zugeteilt As DataGridViewRow In Fahrzeuge_zugeteilt_DGV.Rows.Cast(Of DataGridViewRow).ToList()
                If Zeile_zugeteilt.Cells(0).Value.ToString = Zeile_Bereitschaft.Cells(0).Value.ToString Then
                    alte_fz.Add(Zeile_Bereitschaft.Cells(0).Value.ToString)
                    Fahrzeugliste_DGV.Rows.Add(Zeile_Bereitschaft.Cells(0).Value, Zeile_Bereitschaft.Cells(1).Value, Zeile_Bereitschaft.Cells(2).Value, "-", "-", "-", "-", "-", "-", "-")
                    Fahrzeuge_zugeteilt_DGV.Rows.Remove(Zeile_zugeteilt)
                End If
            Next
        Next
        ' A vehicle in the assigned side grid that is not yet assigned is added to the assigned
        ' grid as a "Fahrzeug" row. It is dropped from alte_fz and removed from the available
        ' grid, walked as a list for the same reason as above.
        For Each Zeile_Bereitschaft As DataGridViewRow In Zugeteilt_Bereitschaft_DGV.Rows
            Dim ist_zugeteilt As Boolean = False
            For Each Zeile_zugeteilt As DataGridViewRow In Fahrzeuge_zugeteilt_DGV.Rows
                If Zeile_zugeteilt.Cells(0).Value.ToString = Zeile_Bereitschaft.Cells(0).Value.ToString Then ist_zugeteilt = True
            Next
            If ist_zugeteilt = False Then
                alte_fz.Remove(Zeile_Bereitschaft.Cells(0).Value.ToString)
                Fahrzeuge_zugeteilt_DGV.Rows.Add(Zeile_Bereitschaft.Cells(0).Value, Zeile_Bereitschaft.Cells(1).Value, Zeile_Bereitschaft.Cells(2).Value, "-", "-", "-", "-", "-", "-", "-", "Fahrzeug")
                For Each Fahrzeuge_Zeile As DataGridViewRow In Fahrzeugliste_DGV.Rows.Cast(Of DataGridViewRow).ToList()
                    If Fahrzeuge_Zeile.Cells(0).Value.ToString = Zeile_Bereitschaft.Cells(0).Value.ToString Then Fahrzeugliste_DGV.Rows.Remove(Fahrzeuge_Zeile)
                Next
            End If
        Next
        ' Clears the red required-field marking once the grid has rows again.
        If Fahrzeuge_zugeteilt_DGV.Rows.Count <> 0 And Fahrzeuge_zugeteilt_DGV.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Fahrzeuge_zugeteilt_DGV.BackColor = SystemColors.Window
        End If
        If Zugeteilt_Bereitschaft_DGV.Rows.Count <> 0 And Zugeteilt_Bereitschaft_DGV.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Zugeteilt_Bereitschaft_DGV.BackColor = SystemColors.Window
        End If
        ' All four grids are coloured again, because rows moved between each of them.
        Status_einfärben(Fahrzeugliste_Bereitschaft_DGV)
        Status_einfärben(Zugeteilt_Bereitschaft_DGV)
        Status_einfärben(Fahrzeuge_zugeteilt_DGV)
        Status_einfärben(Fahrzeugliste_DGV)

    End Sub

    ''' <summary>
    ''' Clearing the Bereitschaft text while nothing is in the assigned side grid disables the apply
    ''' button and empties the available side grid.
    ''' </summary>
    Private Sub Bereitschaften_CB_TextChanged(sender As Object, e As EventArgs) Handles Bereitschaften_CB.TextChanged
        If Bereitschaften_CB.Text = Nothing And Zugeteilt_Bereitschaft_DGV.Rows.Count = 0 Then
            Bereitschaft_übernehmen_BTN.Enabled = False

            Fahrzeugliste_Bereitschaft_DGV.Rows.Clear()
        Else
            Bereitschaft_übernehmen_BTN.Enabled = True
        End If
    End Sub



End Class
