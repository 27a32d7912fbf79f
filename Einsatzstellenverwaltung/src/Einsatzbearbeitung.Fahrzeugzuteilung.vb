' Handles the vehicle-assignment part of the incident form. It moves vehicles between the
' available and assigned grids, keeping the alte_fz and alte_EVT callsign lists in step, and marks
' the assignment grids red when an incident with status "läuft" has nothing assigned. status_check
' reacts to the status combobox by swapping tab pages and, for "Haupteinsatz" or "abgeschlossen",
' filling Alle_FZ_DGV through Alte_FZ_laden. Alte_FZ_laden reads comma-separated callsigns stored
' on the incident row, then looks up status times per callsign using the form's con, cmd and
' reader fields. Other handlers cover callsign search boxes, map navigation, coordinate capture
' through Funkruf.Event_get_koordinate and taking street and place from an incident template.
Imports System.Drawing.Text
Imports System.Data.SqlClient
Imports GMap.NET
Imports System.Data
Imports ESV1.Core
Imports ESV1.Core.ext_Dataset
Imports System.Text.Json
Imports System.IO
Imports ESV_Baukasten

Partial Public Class Einsatzbearbeitung
    Inherits Form

    ''' <summary>
    ''' Moves every selected row of Fahrzeugliste_DGV into Fahrzeuge_zugeteilt_DGV.
    ''' verschiebenlinks_Click is its exact reverse.
    ''' </summary>
    Private Sub verschiebenrechts_Click(sender As Object, e As EventArgs) Handles verschiebenrechts.Click
        ' Counts down because each pass removes a row, which also drops it from SelectedRows.
        ' Positions below the current one stay valid, while counting up would skip rows or run
        ' past the end.
        For index As Integer = Fahrzeugliste_DGV.SelectedRows.Count - 1 To 0 Step -1 'Index beginnt bei 0!

            ' Column 2 holds the status, and CDbl makes both "6" and 6 compare equal. Answering
            ' No, which is the default button, skips only this vehicle, so it stays in the
            ' available list.
            If CDbl(Fahrzeugliste_DGV.SelectedRows(index).Cells(2).Value) = 6 Then
                If MessageBox.Show("Das Fahrzeug " + Fahrzeugliste_DGV.SelectedRows(index).Cells(0).Value.ToString + " (" & Fahrzeugliste_DGV.SelectedRows(index).Cells(1).Value.ToString & ")" & vbNewLine & "befindet sich im Status 6 (Nicht Einsatzbereit)" & vbNewLine & "Wollen Sie es trotzdem dem Einsatz zuteilen?", Fahrzeugliste_DGV.SelectedRows(index).Cells(0).Value.ToString + " Nicht Einsatzbereit", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Continue For
                End If
            End If
            ' Column 3 holds the kind. Rows of kind "Fahrzeug" are tracked in alte_fz and every
            ' other kind in alte_EVT; verschiebenlinks_Click adds the callsign back to the same
            ' list.
            If Fahrzeugliste_DGV.SelectedRows(index).Cells(3).Value.ToString = "Fahrzeug" Then
                alte_fz.Remove(Fahrzeugliste_DGV.SelectedRows(index).Cells(0).Value.ToString) 'entferne zugeteiltes Fahrzeug aus der Liste alte_fz
            Else
                alte_EVT.Remove(Fahrzeugliste_DGV.SelectedRows(index).Cells(0).Value.ToString) 'entferne zugeteiltes Fahrzeug aus der Liste alte_EVT
            End If

            ' The assigned row is callsign, type, status, seven "-" placeholders and then the kind
            ' in column 10. verschiebenlinks_Click reads the kind from that column, so the layouts
            ' of both grids must stay in step.
            Fahrzeuge_zugeteilt_DGV.Rows.Add(Fahrzeugliste_DGV.SelectedRows(index).Cells(0).Value, Fahrzeugliste_DGV.SelectedRows(index).Cells(1).Value, Fahrzeugliste_DGV.SelectedRows(index).Cells(2).Value, "-", "-", "-", "-", "-", "-", "-", Fahrzeugliste_DGV.SelectedRows(index).Cells(3).Value) 'füge Fahrzeug zur Liste zugeteilt hinzu
            ' Removes the row by the grid index of the selected row, since the loop variable is a
            ' position in SelectedRows, not in Rows.
            Fahrzeugliste_DGV.Rows.RemoveAt(Fahrzeugliste_DGV.SelectedRows(index).Index)
        Next
        Status_einfärben(Fahrzeuge_zugeteilt_DGV)
        Status_einfärben(Fahrzeugliste_DGV)
        Fahrzeugliste_DGV.ClearSelection()
        Fahrzeuge_zugeteilt_DGV.ClearSelection()

        ' Once either assignment grid holds a row while still marked red, the red hint is cleared
        ' from both grids. One assignment of either kind satisfies the rule.
        If (Zugeteilt_Bereitschaft_DGV.Rows.Count <> 0 And Zugeteilt_Bereitschaft_DGV.BackColor = Funkruf.Pflichtfeldhinweisrot) Or (Fahrzeuge_zugeteilt_DGV.RowCount <> 0 And Fahrzeuge_zugeteilt_DGV.BackColor = Funkruf.Pflichtfeldhinweisrot) Then
            Zugeteilt_Bereitschaft_DGV.BackColor = SystemColors.Window
            Fahrzeuge_zugeteilt_DGV.BackgroundColor = SystemColors.Window
            Fahrzeuge_zugeteilt_DGV.BackColor = SystemColors.Window
        End If

        ' Clears the search box so a stale callsign does not reselect rows.
        verfügbar_Funkruf_txt.Text = ""
    End Sub

    ''' <summary>
    ''' Returns every selected assigned row to Fahrzeugliste_DGV, iterating from last to first for
    ''' the same index reason as verschiebenrechts_Click.
    ''' </summary>
    Private Sub verschiebenlinks_Click(sender As Object, e As EventArgs) Handles verschiebenlinks.Click

        For indexx As Integer = Fahrzeuge_zugeteilt_DGV.SelectedRows.Count - 1 To 0 Step -1 'Index beginnt bei 0!
            ' The kind is read from column 10 here. The callsign is added back to alte_fz or
            ' alte_EVT without a duplicate check.
            If Fahrzeuge_zugeteilt_DGV.SelectedRows(indexx).Cells(10).Value.ToString = "Fahrzeug" Then
                alte_fz.Add(Fahrzeuge_zugeteilt_DGV.SelectedRows(indexx).Cells(0).Value.ToString) 'füge zugeteiltes Fahrzeug der liste alte_fz wieder hinzu

            Else
                alte_EVT.Add(Fahrzeuge_zugeteilt_DGV.SelectedRows(indexx).Cells(0).Value.ToString) 'füge zugeteiltes Fahrzeug der liste alte_EVT wieder hinzu


            End If


            ' Only callsign, type, status and kind are carried back, in the four-column order
            ' verschiebenrechts_Click expects. The seven placeholder columns are dropped.
            Fahrzeugliste_DGV.Rows.Add(Fahrzeuge_zugeteilt_DGV.SelectedRows(indexx).Cells(0).Value, Fahrzeuge_zugeteilt_DGV.SelectedRows(indexx).Cells(1).Value, Fahrzeuge_zugeteilt_DGV.SelectedRows(indexx).Cells(2).Value, Fahrzeuge_zugeteilt_DGV.SelectedRows(indexx).Cells(10).Value) 'füge Fahrzeug zur Liste Fahrzeugliste hinzu
            Fahrzeuge_zugeteilt_DGV.Rows.RemoveAt(Fahrzeuge_zugeteilt_DGV.SelectedRows(indexx).Index)
        Next
        Status_einfärben(Fahrzeuge_zugeteilt_DGV)
        Status_einfärben(Fahrzeugliste_DGV)
        ' Same rule as in status_check: with no vehicle and no standby unit assigned and status
        ' "läuft", both grids turn red. Unlike status_check, nothing is reset here when the rule
        ' does not hold.
        If Fahrzeuge_zugeteilt_DGV.RowCount = 0 And Zugeteilt_Bereitschaft_DGV.Rows.Count = 0 And Einsatzstatus_CB.Text = "läuft" Then
            Fahrzeuge_zugeteilt_DGV.BackColor = Funkruf.Pflichtfeldhinweisrot
            Zugeteilt_Bereitschaft_DGV.BackColor = Funkruf.Pflichtfeldhinweisrot

        End If
        zugeteilt_Funkruf_txt.Text = ""
    End Sub

    ''' <summary>
    ''' Applies every rule tied to the text of Einsatzstatus_CB: required-field colouring,
    ''' visibility of the end buttons and which tab pages are shown.
    ''' </summary>
    Public Sub status_check()

        ' Once any status text is chosen, the red hint on the combobox is replaced by the normal
        ' required-field background.
        If Einsatzstatus_CB.Text <> "" And Einsatzstatus_CB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Einsatzstatus_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
        If Fahrzeuge_zugeteilt_DGV.RowCount = 0 And Zugeteilt_Bereitschaft_DGV.Rows.Count = 0 And Einsatzstatus_CB.Text = "läuft" Then
            Fahrzeuge_zugeteilt_DGV.BackColor = Funkruf.Pflichtfeldhinweisrot
            Zugeteilt_Bereitschaft_DGV.BackColor = Funkruf.Pflichtfeldhinweisrot
        Else
            Fahrzeuge_zugeteilt_DGV.BackColor = SystemColors.Window
            Zugeteilt_Bereitschaft_DGV.BackColor = SystemColors.Window
        End If

        ' The end-time and final-report buttons appear only for "Haupteinsatz" and
        ' "abgeschlossen".
        If Einsatzstatus_CB.Text = "Haupteinsatz" Or Einsatzstatus_CB.Text = "abgeschlossen" Then
            EinsatzEnde_BTN.Visible = True
            Abschluss_bericht_BTN.Visible = True
        Else
            EinsatzEnde_BTN.Visible = False
            Abschluss_bericht_BTN.Visible = False
        End If
        ' For "abgeschlossen" the two assignment tabs are replaced by AlleFZ_TP. The Contains
        ' checks keep repeated calls from adding a page twice or removing a missing one.
        If Einsatzstatus_CB.Text = "abgeschlossen" Then
            Alte_FZ_laden()
            Status_einfärben(Alle_FZ_DGV)
            Alle_FZ_DGV.ClearSelection()

            If Not TabControl1.TabPages.Contains(AlleFZ_TP) Then
                TabControl1.TabPages.Add(AlleFZ_TP)
            End If
            If TabControl1.TabPages.Contains(Fahrzeuge_TP) Then
                TabControl1.TabPages.Remove(Fahrzeuge_TP)
            End If
            If TabControl1.TabPages.Contains(Bereitschaften_TP) Then
                TabControl1.TabPages.Remove(Bereitschaften_TP)
            End If

        Else

            ' Pages are restored only if AlleFZ_TP was showing. For example, switching from
            ' "abgeschlossen" to "Haupteinsatz" removes AlleFZ_TP, re-adds the two assignment
            ' tabs, and the next block then appends AlleFZ_TP again after them.
            If TabControl1.TabPages.Contains(AlleFZ_TP) Then
                TabControl1.TabPages.Remove(AlleFZ_TP)
                If Not TabControl1.TabPages.Contains(Fahrzeuge_TP) Then
                    TabControl1.TabPages.Add(Fahrzeuge_TP)
                End If
                If Not TabControl1.TabPages.Contains(Bereitschaften_TP) Then
                    TabControl1.TabPages.Add(Bereitschaften_TP)
                End If
                Status_einfärben(Fahrzeugliste_DGV)
                Status_einfärben(Zugeteilt_Bereitschaft_DGV)
            End If


        End If
        If Einsatzstatus_CB.Text = "Haupteinsatz" Then
            ' Calling Alte_FZ_laden again does not duplicate rows, because it checks column 0
            ' before adding; the time columns are queried again.
            Alte_FZ_laden()
            Status_einfärben(Alle_FZ_DGV)
            If Not TabControl1.TabPages.Contains(AlleFZ_TP) Then
                TabControl1.TabPages.Add(AlleFZ_TP)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Appends a named parameter to the shared cmd. Callers clear cmd.Parameters first, otherwise
    ''' values from an earlier query would still be attached.
    ''' </summary>
    Private Sub Abfrageparameter_setzen(ByVal name As String, ByVal wert As Object)
        Dim parameter = cmd.CreateParameter()
        parameter.ParameterName = name
        parameter.Value = wert
        cmd.Parameters.Add(parameter)
    End Sub

    ''' <summary>
    ''' Fills Alle_FZ_DGV in three passes: first vehicles from the incident's altefz column, then
    ''' EVT units from alteEVT, then the status times for every row in the grid.
    ''' </summary>
    Private Sub Alte_FZ_laden()
        Dim result As String = ""
        Dim result_EVT As String = ""
        ' Closing before opening makes the call work whether con was left open or closed by
        ' earlier code.
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        ' The table prefix comes from Einsatz_aktuell and the incident number is passed as a
        ' parameter. If several rows match, the values of the last row read remain.
        cmd.CommandText = "select altefz, alteEVT  from " & Einsatz_aktuell & "_Einsatz where enr = @enr"
        Abfrageparameter_setzen("@enr", Einsatznummer_TXT.Text)
        reader = cmd.ExecuteReader
        While reader.Read
            result = reader.Item("altefz").ToString
            result_EVT = reader.Item("alteEVT").ToString
        End While
        reader.Close()
        con.Close()

        ' An empty string skips the lookups. "A,B" gives two queries, and any spaces after commas
        ' stay part of the callsign that is looked up.
        If result <> "" Then
            Dim fzListe As String() = Split(result, ",")

            For Each Element In fzListe
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge  where Funkruf = @funkruf"
                Abfrageparameter_setzen("@funkruf", Element)
                reader = cmd.ExecuteReader
                While reader.Read
                    ' Adds a callsign only if no row already has it in column 0. Columns 2 to 9
                    ' start as "-" and the third pass fills columns 3 to 9.
                    If Not Alle_FZ_DGV.Rows.Cast(Of DataGridViewRow).Any(Function(row) CStr(row.Cells(0).Value) = reader.Item("Funkruf").ToString) Then
                        Alle_FZ_DGV.Rows.Add(reader.Item("Funkruf").ToString, reader.Item("Typ").ToString, "-", "-", "-", "-", "-", "-", "-", "-")
                    End If

                End While
                con.Close()
                reader.Close()
            Next
        End If

        If result_EVT <> "" Then
            Dim fzListe As String() = Split(result_EVT, ",")

            For Each element In fzListe
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                ' EVT units are looked up in San_UHS_EVT by callsign and Einsatz_ID, not by
                ' incident number, and are shown with the type "EVT".
                cmd.CommandText = "select * from San_UHS_EVT where Rufname = @rufname and Einsatz_ID = @einsatz_id"
                Abfrageparameter_setzen("@rufname", element)
                Abfrageparameter_setzen("@einsatz_id", Einsatz_aktuell)
                reader = cmd.ExecuteReader
                While reader.Read
                    If Not Alle_FZ_DGV.Rows.Cast(Of DataGridViewRow).Any(Function(row) CStr(row.Cells(0).Value) = reader.Item("Rufname").ToString) Then
                        Alle_FZ_DGV.Rows.Add(reader.Item("Rufname").ToString, "EVT", "-", "-", "-", "-", "-", "-", "-", "-")

                    End If

                End While
                con.Close()
                reader.Close()
            Next
        End If

        ' For each row, both parameters are set once and reused by seven queries that differ only
        ' in the status code. Codes 1, 2, 3, 4, 7, 8 and 9 go to columns 3 to 9 in that order.
        For Each Zeile As DataGridViewRow In Alle_FZ_DGV.Rows() ' lese Fahrzeugdaten eines Fahrzeugs (Rufname) aus in Alle_FZ_DGV
            cmd.Parameters.Clear()
            Abfrageparameter_setzen("@funkrufname", Zeile.Cells(0).Value.ToString)
            Abfrageparameter_setzen("@enr", Einsatznummer_TXT.Text)
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Status where Funkrufname = @funkrufname and Status ='1' and ENR = @enr"
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader
            While reader.Read()
                ' Where several entries exist for one status the last one read wins, and where
                ' none exists the "-" placeholder stays. Column 3 takes the raw value, while the
                ' later columns take its text.
                Zeile.Cells(3).Value = reader.Item("Uhrzeit")
            End While
            reader.Close()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Status where Funkrufname = @funkrufname and Status ='2' and ENR = @enr"
            reader = cmd.ExecuteReader
            While reader.Read()
                Zeile.Cells(4).Value = reader.Item("Uhrzeit").ToString
            End While
            reader.Close()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Status where Funkrufname = @funkrufname and Status ='3' and ENR = @enr"
            reader = cmd.ExecuteReader
            While reader.Read()
                Zeile.Cells(5).Value = reader.Item("Uhrzeit").ToString
            End While
            reader.Close()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Status where Funkrufname = @funkrufname and Status ='4' and ENR = @enr"
            reader = cmd.ExecuteReader
            While reader.Read()
                Zeile.Cells(6).Value = reader.Item("Uhrzeit").ToString
            End While
            reader.Close()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Status where Funkrufname = @funkrufname and Status ='7' and ENR = @enr"
            reader = cmd.ExecuteReader
            While reader.Read()
                Zeile.Cells(7).Value = reader.Item("Uhrzeit").ToString
            End While
            reader.Close()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Status where Funkrufname = @funkrufname and Status ='8' and ENR = @enr"
            reader = cmd.ExecuteReader
            While reader.Read()
                Zeile.Cells(8).Value = reader.Item("Uhrzeit").ToString
            End While
            reader.Close()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Status where Funkrufname = @funkrufname and Status ='9' and ENR = @enr"
            reader = cmd.ExecuteReader
            While reader.Read()
                Zeile.Cells(9).Value = reader.Item("Uhrzeit").ToString
            End While
            reader.Close()

            con.Close()
        Next
        ' Leaves cmd without parameters so the next user of the shared command starts empty.
        cmd.Parameters.Clear()

        'Daten eingefügt
    End Sub

    ''' <summary>
    ''' Enter selects and scrolls to the row whose callsign equals the typed text exactly. Escape
    ''' clears the text and the selection.
    ''' </summary>
    Private Sub verfügbar_Funkruf_txt_KeyDown(sender As Object, e As KeyEventArgs) Handles verfügbar_Funkruf_txt.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' In Visual Basic a string compared with Nothing counts as empty, so an empty box
            ' skips the search.
            If verfügbar_Funkruf_txt.Text <> Nothing Then
                For Each element As DataGridViewRow In Fahrzeugliste_DGV.Rows
                    ' Each match clears the selection first, so if a callsign occurs twice the
                    ' last matching row ends up selected.
                    If element.Cells(0).Value.ToString = verfügbar_Funkruf_txt.Text Then
                        Fahrzeugliste_DGV.ClearSelection()
                        Fahrzeugliste_DGV.Rows(element.Index).Selected = True
                        Fahrzeugliste_DGV.FirstDisplayedScrollingRowIndex = element.Index

                    End If
                Next

            End If
        End If

        If e.KeyCode = Keys.Escape Then
            verfügbar_Funkruf_txt.Text = ""
            Fahrzeugliste_DGV.ClearSelection()
        End If

    End Sub
    ''' <summary>
    ''' Same search behaviour as verfügbar_Funkruf_txt_KeyDown, applied to the assigned-vehicles
    ''' grid.
    ''' </summary>
    Private Sub zugeteilt_Funkruf_txt_KeyDown(sender As Object, e As KeyEventArgs) Handles zugeteilt_Funkruf_txt.KeyDown
        If e.KeyCode = Keys.Enter Then
            If zugeteilt_Funkruf_txt.Text <> Nothing Then
                For Each element As DataGridViewRow In Fahrzeuge_zugeteilt_DGV.Rows
                    If element.Cells(0).Value.ToString = zugeteilt_Funkruf_txt.Text Then
                        Fahrzeuge_zugeteilt_DGV.ClearSelection()
                        Fahrzeuge_zugeteilt_DGV.Rows(element.Index).Selected = True
                        Fahrzeuge_zugeteilt_DGV.FirstDisplayedScrollingRowIndex = element.Index

                    End If
                Next

            End If
        End If

        If e.KeyCode = Keys.Escape Then
            zugeteilt_Funkruf_txt.Text = ""
            Fahrzeuge_zugeteilt_DGV.ClearSelection()
        End If

    End Sub
    ''' <summary>
    ''' Same search behaviour for the available standby grid, driven by a combobox's text.
    ''' </summary>
    Private Sub verfügbar_Bereitschaft_Funkruf_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles verfügbar_Bereitschaft_Funkruf_CB.KeyDown
        If e.KeyCode = Keys.Enter Then
            If verfügbar_Bereitschaft_Funkruf_CB.Text <> Nothing Then
                For Each element As DataGridViewRow In Fahrzeugliste_Bereitschaft_DGV.Rows
                    If element.Cells(0).Value.ToString = verfügbar_Bereitschaft_Funkruf_CB.Text Then
                        Fahrzeugliste_Bereitschaft_DGV.ClearSelection()
                        Fahrzeugliste_Bereitschaft_DGV.Rows(element.Index).Selected = True
                        Fahrzeugliste_Bereitschaft_DGV.FirstDisplayedScrollingRowIndex = element.Index

                    End If
                Next

            End If
        End If

        If e.KeyCode = Keys.Escape Then
            verfügbar_Bereitschaft_Funkruf_CB.Text = ""
            Fahrzeugliste_Bereitschaft_DGV.ClearSelection()
        End If

    End Sub

    ''' <summary>
    ''' Same search behaviour for the assigned standby grid.
    ''' </summary>
    Private Sub Zugeteilt_Bereitschaft_Funkruf_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Zugeteilt_Bereitschaft_Funkruf_CB.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Zugeteilt_Bereitschaft_Funkruf_CB.Text <> Nothing Then
                For Each element As DataGridViewRow In Zugeteilt_Bereitschaft_DGV.Rows
                    If element.Cells(0).Value.ToString = Zugeteilt_Bereitschaft_Funkruf_CB.Text Then
                        Zugeteilt_Bereitschaft_DGV.ClearSelection()
                        Zugeteilt_Bereitschaft_DGV.Rows(element.Index).Selected = True
                        Zugeteilt_Bereitschaft_DGV.FirstDisplayedScrollingRowIndex = element.Index
                    End If
                Next
            End If
        End If

        If e.KeyCode = Keys.Escape Then
            Zugeteilt_Bereitschaft_Funkruf_CB.Text = ""
            Zugeteilt_Bereitschaft_DGV.ClearSelection()
        End If

    End Sub

    ''' <summary>
    ''' Ruft über einen Button die Kartendarstellung auf
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Karte_BTN_Click(sender As Object, e As EventArgs) Handles Karte_BTN.Click
        ' Both map libraries must exist in the program folder; if either is missing,
        ' Funkruf.DLL_Download_Lagekarte is called instead.
        If System.IO.File.Exists(Application.StartupPath & "\GMap.NET.Core.dll") And System.IO.File.Exists(Application.StartupPath & "\GMap.NET.WindowsForms.dll") Then
            ' The map is also gated by the "lagekarte" setting read through XML_Verarbeitung.
            If XML_Verarbeitung.XML_lesen("lagekarte", False) Then


                ' The map tab is created by clicking its menu item when no tab keyed "Lagekarte"
                ' exists.
                If Not Funkruf.Hauptform.TabPages.ContainsKey("Lagekarte") Then
                    Funkruf.Lagekarte_TSMI.PerformClick()
                End If

                ' Entered coordinates take priority, but the placeholder "warte auf Koordinate"
                ' set by the waiting mode counts as missing.
                If Lat_TXT.Text <> "" And Lat_TXT.Text <> "warte auf Koordinate" And Lng_TXT.Text <> "" And Lng_TXT.Text <> "warte auf Koordinate" Then
                    Funkruf.Karte_GeheZu_Koordinate(Lat_TXT.Text, Lng_TXT.Text)
                    ' Selects the map page by its caption, while the existence check above uses
                    ' its key.
                    For j = 0 To Funkruf.Hauptform.TabPages.Count - 1
                        If Funkruf.Hauptform.TabPages(j).Text = "Lagekarte" Then
                            Funkruf.Hauptform.SelectedIndex = j
                        End If
                    Next
                Else


                    ' Without coordinates, an address lookup needs an internet connection plus
                    ' street and place filled; "-" counts as not filled.
                    If Netzwerk.internet(False) Then 'GM nur einbinden, wenn mit dem Internet verbunden!
                        If Einsatzort_txt.Text = "-" Or Straße_TXT.Text = "-" Or Einsatzort_txt.Text = "" Or Straße_TXT.Text = "" Then
                            Dim dialog As New Info_Dialog("Straße / Ort nicht hinterlegt", Color.Red)
                            dialog.Show()
                        Else
                            Funkruf.Karte_GeheZu_Adresse(Straße_TXT.Text, Einsatzort_txt.Text)

                        End If


                    Else
                        If Lat_TXT.Text <> "" And Lat_TXT.Text <> "warte auf Koordinate" And Lng_TXT.Text <> "" And Lng_TXT.Text <> "warte auf Koordinate" Then
                            Funkruf.Karte_GeheZu_Koordinate(Lat_TXT.Text, Lng_TXT.Text)
                        Else
                            Dim dialog As New Info_Dialog("Koordinaten überprüfen", Color.Red)
                            dialog.Show()
                        End If

                    End If
                    For j = 0 To Funkruf.Hauptform.TabPages.Count - 1
                        If Funkruf.Hauptform.TabPages(j).Text = "Lagekarte" Then
                            Funkruf.Hauptform.SelectedIndex = j
                        End If
                    Next


                End If
            Else
                Dim dialog As New Info_Dialog("Die Lagekarte wurde vom Konfigurator nicht freigegeben", Color.Red)
                dialog.Show()
            End If
        Else
            Funkruf.DLL_Download_Lagekarte()
        End If


    End Sub

    ''' <summary>
    ''' Gives the five required input fields of the form the same background colour in one call.
    ''' </summary>
    Private Sub Pflichtfelder_einfärben(ByRef _background As Color)
        Einsatznummer_TXT.BackColor = _background
        Einsatzort_txt.BackColor = _background
        Straße_TXT.BackColor = _background
        Einsatzart_CB.BackColor = _background
        Anfang_MB.BackColor = _background

    End Sub
    Private Sub abbrechen_Click(sender As Object, e As EventArgs) Handles abbrechen_BTN.Click
        close_form()

    End Sub

    Private Sub EinsatzEnde_BTN_Click(sender As Object, e As EventArgs) Handles EinsatzEnde_BTN.Click
        ' Stores the current time as text in the culture's default date and time format.
        Ende_MB.Text = DateTime.Now.ToString
    End Sub

    ''' <summary>
    ''' The add button is enabled only while at least one row in the available standby grid is
    ''' selected.
    ''' </summary>
    Private Sub Fahrzeugliste_Bereitschaft_DGV_SelectionChanged(sender As Object, e As EventArgs) Handles Fahrzeugliste_Bereitschaft_DGV.SelectionChanged
        If Fahrzeugliste_Bereitschaft_DGV.SelectedRows.Count <> 0 Then
            hinzufügen_Bereitschaft_BTN.Enabled = True
        Else
            hinzufügen_Bereitschaft_BTN.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The remove button follows the selection of the assigned standby grid in the same way.
    ''' </summary>
    Private Sub Zugeteilt_Bereitschaft_DGV_SelectionChanged(sender As Object, e As EventArgs) Handles Zugeteilt_Bereitschaft_DGV.SelectionChanged
        If Zugeteilt_Bereitschaft_DGV.SelectedRows.Count <> 0 Then
            entfernen_Bereitschaft_BTN.Enabled = True
        Else
            entfernen_Bereitschaft_BTN.Enabled = False
        End If
    End Sub

    Private Sub AufKoordinateWartenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AufKoordinateWartenToolStripMenuItem.Click
        AufKoordinateWartenToolStripMenuItem.Checked = Not AufKoordinateWartenToolStripMenuItem.Checked 'Status des Toolstripmenüs umkehren
        ' While waiting, get_koordinate is subscribed to Funkruf.Event_get_koordinate. The
        ' placeholder text is what Karte_BTN_Click treats as having no coordinates.
        If AufKoordinateWartenToolStripMenuItem.Checked Then 'Checked auf "true" > Lat_TXT und Lng_TXT einfärben als Hinweis und auf Koordinaten warten
            Lat_TXT.BackColor = Color.Red
            Lng_TXT.BackColor = Color.Red
            Lat_TXT.Text = "warte auf Koordinate"
            Lng_TXT.Text = "warte auf Koordinate"
            AddHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
        Else 'Checked auf "false" > Lat_TXT und Lng_TXT nicht mehr einfärben und keine Koordinaten abrufen
            Lat_TXT.BackColor = SystemColors.Window
            Lng_TXT.BackColor = SystemColors.Window
            Lat_TXT.Text = ""
            Lng_TXT.Text = ""
            ' Unchecking removes the subscription and clears the fields, so no later event can
            ' overwrite them.
            RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
        End If
    End Sub

    ''' <summary>
    ''' Takes the first coordinate pair delivered by Funkruf.Event_get_koordinate while waiting mode
    ''' is on; calls where either value is empty are ignored.
    ''' </summary>
    Public Sub get_koordinate(Optional lat As String = "", Optional lng As String = "")

        If lat <> "" And lng <> "" Then
            Lat_TXT.Text = lat
            Lng_TXT.Text = lng
            Lat_TXT.BackColor = SystemColors.Window
            Lng_TXT.BackColor = SystemColors.Window
            ' Unsubscribes after the first complete pair. Setting Checked directly does not raise
            ' the Click handler, so the fields just filled are not cleared.
            RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
            AufKoordinateWartenToolStripMenuItem.Checked = False
            Me.Focus()
        End If
    End Sub

    Private Sub Lat_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Lat_TXT.KeyPress
        ' Only digits, the comma and backspace are accepted, so a decimal comma is allowed but a
        ' minus sign or a point is not.
        If Not "1234567890,".Contains(e.KeyChar) And Not e.KeyChar = ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub Lng_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Lng_TXT.KeyPress
        ' Same key filter as for the latitude field.
        If Not "1234567890,".Contains(e.KeyChar) And Not e.KeyChar = ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' übernimmt die Werte aus einer Einsatzvorlage
    ''' </summary>
    ''' <param name="straße"></param>
    ''' <param name="ort"></param>
    Public Sub EOrtVorlage(ByVal straße As String, ByVal ort As String)
        ' Removes its own subscription, so a template pick fills street and place once per click
        ' of Einsatz_Vorlage_BTN.
        Einsatzort_txt.Text = ort.ToString
        Straße_TXT.Text = straße.ToString
        RemoveHandler Funkruf.Einsatzvorlage, AddressOf EOrtVorlage
    End Sub

    Private Sub Einsatz_Vorlage_BTN_Click(sender As Object, e As EventArgs) Handles Einsatz_Vorlage_BTN.Click
        ' Subscribes before showing the non-modal template dialog, which reports its choice
        ' through Funkruf.Einsatzvorlage to EOrtVorlage.
        AddHandler Funkruf.Einsatzvorlage, AddressOf EOrtVorlage
        Dim dialog As New Einsatz_wahl("Einsatzvorlage", False, "", "", "")
        dialog.Show(Me)

    End Sub
End Class
