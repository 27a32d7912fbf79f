' Shows the incident lists and the vehicle list of the current operation and lets the dispatcher
' act on them from context menus. On load the control subscribes to notifications raised on
' Funkruf and points the shared connection con and command cmd at the database. It then fills the
' vehicle grid through Fahrzeuge_laden and GetData, and the four incident grids plus the print
' grid through einsatzlisteladen_DB. Nearly every query reuses the same con, cmd and reader
' fields, closing and reopening con around each one, so these methods must run one after another.
' Changes made here (deleting an incident, vehicle status, position reports) are written to tables
' whose names start with Einsatz_aktuell. They are then announced through Funkruf.DB_Update_Senden
' with keys such as einsatzlisteladen, funkprotokoll and Lagekarte.
Partial Public Class Einsatzübersicht
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each Funkruf notification is routed to the method that rebuilds the matching part of this
    ''' view. db_connection has to run before Fahrzeuge_laden and einsatzlisteladen_DB, because both
    ''' query through con and cmd.
    ''' </summary>
    Private Sub Einsatzübersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler Funkruf.Update_Einsätze, AddressOf einsatzlisteladen_DB
        AddHandler Funkruf.Update_Fahrzeuge, AddressOf Fahrzeuge_laden
        AddHandler Funkruf.Update_Fahrzeug, AddressOf Fahrzeug_aktualisieren
        AddHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        AddHandler Funkruf.Verweis_Abfrage, AddressOf Eintrag_Verweis
        ' A changed database path only re-points con and cmd; the lists are not reloaded by this
        ' handler.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        AddHandler Funkruf.Druckanforderung, AddressOf Übersicht_drucken
        db_connection()
        ' The night colour is applied at load only when the menu item is checked; otherwise the
        ' designer colours stay.
        If Funkruf.NachtAnsichtToolStripMenuItem.Checked = True Then
            Hintergrundfarbe(Funkruf.Hintergrundsfarbe)
        End If
        Fahrzeuge_laden()
        einsatzlisteladen_DB()
        Einsatztimer.Enabled = True
        Einsatztimer.Start()
    End Sub
    ''' <summary>
    ''' Copies the connection text into the shared con and ties cmd to it. The connection is not
    ''' opened here; each query opens and closes con itself.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    ''' <summary>
    ''' The control takes the colour as given, but the grids show white instead of the standard
    ''' control grey. For example, SystemColors.Control gives a grey panel with white grids, while
    ''' any other colour is shared by panel and grids.
    ''' </summary>
    Private Sub Hintergrundfarbe(_Hintergrund As Color)
        Me.BackColor = _Hintergrund
        If _Hintergrund = SystemColors.Control Then _Hintergrund = Color.White
        DGV_Haupteinsatzlst.BackgroundColor = _Hintergrund
        DGV_Einsatzoffenlst.BackgroundColor = _Hintergrund
        DGV_Einsatzlaeuftlst.BackgroundColor = _Hintergrund
        DGV_Einsatzabgeschlossenlst.BackgroundColor = _Hintergrund
        DGV_Fahrzeuge.BackgroundColor = _Hintergrund
    End Sub
    ''' <summary>
    ''' Overload for queries without parameters.
    ''' </summary>
    Private Sub GetData(selectCommand As String)
        GetData(selectCommand, Nothing)
    End Sub
    ''' <summary>
    ''' Builds a new adapter for the query and fills a fresh table, then rebinds the vehicle grid.
    ''' The adapter is kept in dataAdapter_FZ so that Fahrzeug_aktualisieren can rerun the same
    ''' query. Only OleDbException is caught and shown; other errors reach the caller.
    ''' </summary>
    Private Sub GetData(selectCommand As String, parameters As OleDb.OleDbParameterCollection)
        Try
            ' Specify a connection string.
            Dim connectionString As String = con.ConnectionString

            ' Create a new data adapter based on the specified query.
            dataAdapter_FZ = New OleDb.OleDbDataAdapter(selectCommand, connectionString)
            If parameters IsNot Nothing Then
                For Each p As OleDb.OleDbParameter In parameters
                    ' Each parameter is cloned because an OleDbParameter can belong to only one
                    ' collection, so the source collection keeps its own objects. The order is
                    ' kept, which matters because OleDb binds parameters by position.
                    dataAdapter_FZ.SelectCommand.Parameters.Add(CType(CType(p, ICloneable).Clone(), OleDb.OleDbParameter))
                Next
            End If

            ' Create a command builder to generate SQL update, insert, and
            ' delete commands based on selectCommand. These are used to
            ' update the database.
            Dim commandBuilder As New OleDb.OleDbCommandBuilder(dataAdapter_FZ)

            ' Populate a new data table and bind it to the BindingSource.
            Dim table As New DataTable
            ' Invariant culture keeps sorting and comparisons in the table independent of the
            ' machine's regional settings.
            table.Locale = System.Globalization.CultureInfo.InvariantCulture
            dataAdapter_FZ.Fill(table)
            BindingSource_Fahrzeuge.DataSource = table
            ' Mono's DataGridView makes no columns when the data source of its BindingSource
            ' changes: it is bound to the BindingSource anew.
            DGV_Fahrzeuge.DataSource = Nothing
            DGV_Fahrzeuge.DataSource = BindingSource_Fahrzeuge

            ' Resize the master DataGridView columns to fit the newly loaded Data.
            DGV_Fahrzeuge.AutoResizeColumns(
            DataGridViewAutoSizeColumnsMode.AllCells)

            ' Column 1, which is Typ in the query from Fahrzeuge_laden, takes the remaining width,
            ' so the query must return at least two columns.
            DGV_Fahrzeuge.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the vehicle query from the two filter check boxes and the local or global setting,
    ''' then loads it through GetData.
    ''' </summary>
    Public Sub Fahrzeuge_laden()
        Dim where As String = ""
        ' Each fragment starts with "and " so it can follow the Stadt condition directly. Status
        ' is compared as text.
        If Nur_FZ_über2_CB.Checked = True Then
            where = "and Status > '2'"
        End If
        If FZ_Status_6.Checked = True Then
            where = "and Status <> '6'"
        End If
        ' With both boxes checked, this combined fragment replaces either single one, e.g. "and
        ' Status > '2' and Status <> '6'".
        If Nur_FZ_über2_CB.Checked = True And FZ_Status_6.Checked = True Then
            where = "and Status > '2' and Status <> '6'"
        End If
        cmd.Parameters.Clear()
        ' In local mode only vehicles of the configured city are listed. Appending "" makes the
        ' parameter an empty string instead of Nothing.
        If Funkruf.örtlich = True Then
            cmd.CommandText = "select Funkruf, Typ, Status from " & Einsatz_aktuell & "_Fahrzeuge  where Stadt = ? " & where & " order by Funkruf "
            cmd.Parameters.AddWithValue("@Stadt", XML_lesen("Stadt", False) & "")
        Else
            If where = "" Then
                cmd.CommandText = "select Funkruf, Typ, Status from " & Einsatz_aktuell & "_Fahrzeuge order by Funkruf "
            Else

                ' Without the city condition the leading "and" must go: Remove(0, 3) turns "and
                ' Status <> '6'" into " Status <> '6'", which then follows "where ".
                where = where.Remove(0, 3)
                cmd.CommandText = "select Funkruf, Typ, Status from " & Einsatz_aktuell & "_Fahrzeuge where " & where & " order by Funkruf "
            End If
        End If
        Fahrzeugfilter_CB.PropertySelector = Function(collection) collection.Cast(Of DataRowView)().Select(Function(p) p("Funkruf"))

        DGV_Fahrzeuge.DataSource = BindingSource_Fahrzeuge
        Fahrzeugfilter_CB.DataSource = BindingSource_Fahrzeuge
        ' GetData clones the parameters, so cmd.Parameters can be cleared right afterwards for the
        ' next query on cmd.
        GetData(cmd.CommandText, cmd.Parameters)
        cmd.Parameters.Clear()

        Fahrzeugfilter_CB.ValueMember = "Funkruf"
        Fahrzeugfilter_CB.DisplayMember = "Funkruf"
        ' Clearing the text after binding leaves the filter box empty instead of showing a bound
        ' value.
        Fahrzeugfilter_CB.Text = ""

        DGV_Fahrzeuge.ClearSelection()

    End Sub

    ''' <summary>
    ''' Reruns the last vehicle query, with the same parameters, through a new adapter.
    ''' Fahrzeuge_laden must have run once before, because dataAdapter_FZ is set there.
    ''' </summary>
    Public Sub Fahrzeug_aktualisieren(Optional FZ As String = "")
        GetData(dataAdapter_FZ.SelectCommand.CommandText, dataAdapter_FZ.SelectCommand.Parameters)
    End Sub

    ''' <summary>
    ''' Deletes the selected closed incident after a confirmation and a login dialog. Cells 0 and 1
    ''' hold the number and the address as filled by einsatzlisteladen_DB.
    ''' </summary>
    Private Sub EinsatzLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinsatzLöschenToolStripMenuItem.Click
        If DGV_Einsatzabgeschlossenlst.SelectedRows.Count > 0 Then
            Dim ENR As String = DGV_Einsatzabgeschlossenlst.SelectedRows(0).Cells(0).Value.ToString
            Dim Ort As String = DGV_Einsatzabgeschlossenlst.SelectedRows(0).Cells(1).Value.ToString
            ' Button2 (No) is the default, so pressing Enter does not delete.
            Dim Auswahl As DialogResult = MessageBox.Show("Einsatz " & ENR & " , " & Ort & " wirklich löschen?", "Löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)

            If Auswahl = Windows.Forms.DialogResult.Yes Then
                Dim Dialog As Anmelden = New Anmelden(Nothing, 0)
                Dialog.ShowDialog()
                ' Result is compared with the text "False"; any other value lets the deletion go
                ' on.
                If Dialog.Result = "False" Then
                    MessageBox.Show("Einsatz löschen nicht möglich!")
                    Exit Sub
                End If

                ' The alarm-clock entry is removed and the log entry written before the incident
                ' row is deleted.
                Wecker_löschen("Einsatzbearbeitung" & ENR & "", Wecker_Bezeichnung("", "Einsatzbearbeitung" & ENR & ""))
                Meldung_Funkptrotokoll_eintragen("", "", "Einsatz: " & ENR & " " & Ort & " gelöscht", Now.ToString, Funkruf.Dispo_Kürzel, "Einsatzmeldung", ENR, False, "", "")
                con.Close()
                ' Closing before opening avoids the exception Open throws on a connection that is
                ' already open; the same pattern is used throughout.
                con.Open()
                cmd.CommandText = "delete from " & Einsatz_aktuell & "_Einsatz where ENR = ?"
                cmd.Parameters.Clear()
                ' The number is bound as an integer, so a non-numeric value in cell 0 throws
                ' InvalidCastException here.
                cmd.Parameters.AddWithValue("@ENR", CInt(ENR))
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()

                eintrag_löschen("Einsatzbearbeitung" & ENR)
                MessageBox.Show("Einsatz erfolgreich gelöscht.")
                Funkruf.DB_Update_Senden("einsatzlisteladen")
                Funkruf.DB_Update_Senden("funkprotokoll")
                Funkruf.DB_Update_Senden("Lagekarte")
            End If

            ENR = ""
            Ort = ""
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all ten status items. The status given to each selected vehicle is
    ''' sender.ToString(), which for a menu item is its text.
    ''' </summary>
    Private Sub StatusTSMI_Click(sender As Object, e As EventArgs) Handles Einsatz_Status1TSMI.Click, Einsatz_Status2TSMI.Click, Einsatz_Status3TSMI.Click, Einsatz_Status4TSMI.Click, Einsatz_Status5TSMI.Click, Einsatz_Status6TSMI.Click, Einsatz_Status7TSMI.Click, Einsatz_Status8TSMI.Click, Einsatz_Status9TSMI.Click, Einsatz_Status0TSMI.Click
        Dim FZ As String = ""
        Dim Status_ändern As Status_ändern_Neu = New Status_ändern_Neu
        Dim thread As New Threading.Thread(AddressOf Status_ändern.status_ändern)
        Status_ändern._Con = Funkruf.con_text

        Status_ändern.Disponent = Funkruf.Dispo_Kürzel
        Status_ändern.Einsatznummer = Einsatz_aktuell

        For I = 0 To DGV_Fahrzeuge.SelectedRows.Count - 1
            FZ = FZ & DGV_Fahrzeuge.SelectedRows(I).Cells(0).Value.ToString() & ";"
            Dim item As New Status_ändern_Neu.cls_Fahrzeuge
            item.Funkrufname = DGV_Fahrzeuge.SelectedRows(I).Cells(0).Value.ToString()
            item.Status = sender.ToString()
            item.FMS = False
            Status_ändern.items.Add(item)
        Next

        thread.SetApartmentState(Threading.ApartmentState.STA)
        ' Both handlers are attached before status_ändern runs, so its events reach progressChange
        ' here and Funkruf.progressChange.
        AddHandler Status_ändern.Fahrzeuge_geändert, AddressOf progressChange
        AddHandler Status_ändern.progress_changed, AddressOf Funkruf.progressChange

        ' Mono's WinForms breaks (GLib list corruption, aborts) when a second thread shows the dialogs of the
        ' status change (incident choice, questions): the change runs on this thread.
        Status_ändern.status_ändern()
        ' The flag is set after the change has finished on this thread.
        karte.Status_changed = True
    End Sub
    Private Delegate Sub setProgressCallback(Fahrzeuge As String)
    ''' <summary>
    ''' Called from Fahrzeuge_geändert, possibly off the UI thread. In that case the call is
    ''' repeated on the UI thread through Invoke, and the second check stops the original call from
    ''' sending the notifications a second time.
    ''' </summary>
    Private Sub progressChange(Fahrzeuge As String)
        If Me.InvokeRequired Then
            Dim d As New setProgressCallback(AddressOf progressChange)
            Me.Invoke(d, New Object() {Fahrzeuge})
        End If
        If Not Me.InvokeRequired Then
            Funkruf.DB_Update_Senden("Fahrzeug$" & Fahrzeuge)
            Funkruf.DB_Update_Senden("einsatzlisteladen")
            Funkruf.DB_Update_Senden("funkprotokoll")
            Funkruf.DB_Update_Senden("Lagekarte")
            ' Patient and medical-service notifications are sent only while
            ' patienten_aktualisieren is set.
            If patienten_aktualisieren = True Then
                Funkruf.DB_Update_Senden("patientenladen")
                Funkruf.DB_Update_Senden("Sanitätswachdienst")
            End If
        End If
    End Sub
    Private Sub Einsatz_StandortTSMI_Click(sender As Object, e As EventArgs) Handles Einsatz_StandortTSMI.Click
        Einsatz_StandortändernTSTB.Focus()
    End Sub
    ''' <summary>
    ''' Enter writes a position report for each selected vehicle: a log row in the Einsatz_aktuell
    ''' table and the new Standort in its vehicle row.
    ''' </summary>
    Private Sub Einsatz_StandortändernTSTB_KeyDown(sender As Object, e As KeyEventArgs) Handles Einsatz_StandortändernTSTB.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Empty text only shows a red hint; nothing is written.
            If Einsatz_StandortändernTSTB.Text = "" Then
                Dim fenster As New Info_Dialog("Bitte Standort eintragen", Color.Red)
                fenster.Show()
                Exit Sub
            End If
            Dim FZ As String = ""
            For I = 0 To DGV_Fahrzeuge.SelectedRows.Count - 1
                FZ = FZ & DGV_Fahrzeuge.SelectedRows(I).Cells(0).Value.ToString() & ";"
                con.Close()
                con.Open()
                ' The time is written into the SQL as Now.ToString text in the current culture's
                ' format. The three ? are bound by position as Von, Meldung and Disponent, so the
                ' AddWithValue order must match.
                cmd.CommandText = "insert into " & Einsatz_aktuell & " (Von, An, Meldung, Zeit, Disponent,Typ) values (?, 'Leitstelle', ?, '" & Now.ToString & "', ?,'Standort')"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Von", DGV_Fahrzeuge.SelectedRows(I).Cells(0).Value.ToString())
                cmd.Parameters.AddWithValue("@Meldung", DGV_Fahrzeuge.SelectedRows(I).Cells(0).Value.ToString() & " sendet Standort " & Einsatz_StandortändernTSTB.Text)
                cmd.Parameters.AddWithValue("@Disponent", Funkruf.Dispo_Kürzel & "")
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()
                con.Open()
                ' The parameters were cleared just before, so the two added here are the only
                ' ones, in the order Standort, then Funkruf.
                cmd.CommandText = "update " & Einsatz_aktuell & "_Fahrzeuge  set Standort = ? where funkruf = ?"
                cmd.Parameters.AddWithValue("@Standort", Einsatz_StandortändernTSTB.Text)
                cmd.Parameters.AddWithValue("@Funkruf", DGV_Fahrzeuge.SelectedRows(I).Cells(0).Value.ToString())
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
            Next
            con.Close()
            ' Emptying the box also keeps the following KeyUp from sending the reports again.
            Einsatz_StandortändernTSTB.Text = Nothing
            Einsatz_FahrzeugStrip.Close()
            ' FZ ends with ';', which is trimmed, so the vehicles A and B are sent as
            ' "Fahrzeug$A;B".
            Funkruf.DB_Update_Senden("Fahrzeug$" & FZ.Trim(";"c))
            Funkruf.DB_Update_Senden("einsatzlisteladen")
            Funkruf.DB_Update_Senden("funkprotokoll")
        End If
    End Sub
    ''' <summary>
    ''' Mono's open menu takes Enter itself while the mouse is over the box: it clicks the box item
    ''' and closes the menu, so KeyDown never comes and only the KeyUp reaches the box, the text
    ''' still in it (after KeyDown has run, the box is empty).
    ''' </summary>
    Private Sub Einsatz_StandortändernTSTB_KeyUp(sender As Object, e As KeyEventArgs) Handles Einsatz_StandortändernTSTB.KeyUp
        If Einsatz_StandortändernTSTB.Text <> "" Then Einsatz_StandortändernTSTB_KeyDown(sender, e)
    End Sub
    Private Sub Einsatz_BesatzungTSMI_Click(sender As Object, e As EventArgs) Handles Einsatz_BesatzungTSMI.Click
        ' Cells 0 and 1 of the first selected row are the call sign and the type. The vehicle menu
        ' opens only with a selection, so SelectedRows(0) exists here and in the other vehicle
        ' items.
        Dim Besatzung As New Besatzung(DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value.ToString(), DGV_Fahrzeuge.SelectedRows(0).Cells(1).Value.ToString())
        Besatzung.ShowDialog()
    End Sub

    Private Sub Einsatz_VoranmeldungAufnehmenTSMI_Click(sender As Object, e As EventArgs) Handles Einsatz_VoranmeldungAufnehmenTSMI.Click
        Fahrzeuge.Voranmeldung(DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value.ToString())
    End Sub

    Private Sub Einsatz_FunksprücheMarkierenTSMI_Click(sender As Object, e As EventArgs) Handles Einsatz_FunksprücheMarkierenTSMI.Click
        If DGV_Fahrzeuge.SelectedRows.Count > 0 Then
            Dim Fenster_Funkmeldungen As New Funkmeldungen(DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value.ToString())
            Fenster_Funkmeldungen.Show()
            ' lesen is called after Show, on a window that is already visible.
            Fenster_Funkmeldungen.lesen()
        End If

    End Sub
    Private Sub RückmeldungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RückmeldungToolStripMenuItem.Click
        Fahrzeuge.Rückmeldung(DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value.ToString(), "", False)
    End Sub
    Private Sub Einsatz_LagemeldungendungAufnehmenTSMI_Click(sender As Object, e As EventArgs) Handles Einsatz_LagemeldungendungAufnehmenTSMI.Click
        Fahrzeuge.Lagemeldung(DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value.ToString())
    End Sub

    ''' <summary>
    ''' The new number is the highest existing ENR plus 1. On an empty table max returns NULL and
    ''' CInt throws InvalidCastException, so ENR becomes 0. Other errors show their message and ENR
    ''' stays 1.
    ''' </summary>
    Private Sub neuerEinsatz_Click(sender As Object, e As EventArgs) Handles neuerEinsatz_BTN.Click
        Dim ENR As Integer = 1
        Try
            con.Close()
            con.Open()
            cmd.CommandText = "select max(ENR) from " & Einsatz_aktuell & "_Einsatz"
            ENR = CInt(cmd.ExecuteScalar) + 1
            con.Close()
        Catch ex As InvalidCastException
            ENR = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The editor opens without blocking, owned by this control, for a new incident with status
        ' "offen".
        Dim Einsatzfenster As Einsatzbearbeitung = New Einsatzbearbeitung(ENR, True, "", "offen", "Einsatz", "", "", "", "", "", Date.MinValue, "", Nothing, Nothing, Nothing)
        Einsatzfenster.Show(Me)
    End Sub

    ''' <summary>
    ''' Sends the reload request as a notification instead of reloading directly.
    ''' </summary>
    Public Sub einsatzlisteladen()
        Funkruf.DB_Update_Senden("einsatzlisteladen")
    End Sub

    ''' <summary>
    ''' Enter selects and scrolls to the vehicle whose call sign equals the box text exactly. With
    ''' several matches the last one stays selected, and empty text does nothing.
    ''' </summary>
    Private Sub Einsatzübersicht_Fahrzeugfilter_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Fahrzeugfilter_CB.KeyDown
        If e.KeyCode = Keys.Return Then
            If Fahrzeugfilter_CB.Text.ToString() <> Nothing Then
                For Each Zeile As DataGridViewRow In DGV_Fahrzeuge.Rows
                    If Zeile.Cells(0).Value.ToString() = Fahrzeugfilter_CB.Text.ToString() Then
                        DGV_Fahrzeuge.ClearSelection()
                        DGV_Fahrzeuge.Rows(Zeile.Index).Selected = True
                        DGV_Fahrzeuge.FirstDisplayedScrollingRowIndex = Zeile.Index
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the four incident grids and the print grid from five queries that share cmd and
    ''' reader. Values are added in the grids' column order.
    ''' </summary>
    Public Sub einsatzlisteladen_DB()

        Dim Fahrzeuge As String = ""
        Dim Ort As String = ""


        ' The main list takes incidents with status Haupteinsatz plus incident 0, which the other
        ' three lists leave out.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz  where Status = 'Haupteinsatz' or ENR = 0"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        DGV_Haupteinsatzlst.Rows.Clear()

        Do While reader.Read
            Fahrzeuge = reader("Fahrzeuge").ToString
            Ort = reader("EVT").ToString
            ' The vehicle column shows the vehicles followed by EVT after a comma. For example,
            ' "A;B" with EVT "X" gives "A;B,X", and without vehicles only "X" is shown.
            If Fahrzeuge <> "" Then
                If Ort <> "" Then
                    Ort = "," & Ort
                Else
                    Ort = ""
                End If

            Else
                If Ort <> "" Then
                    Ort = Ort
                Else
                    Ort = ""
                End If

            End If
            ' The main and closed lists have eight columns including Ende; the open and running
            ' lists have seven.
            DGV_Haupteinsatzlst.Rows.Add(reader("ENR").ToString(), reader("Straße").ToString() & " " & reader("Ort").ToString(), reader("priorität").ToString(), reader("Alarmstichwort").ToString(), reader("Aufgabe").ToString(), Fahrzeuge & Ort, reader("Anfang").ToString(), reader("Ende").ToString())
        Loop
        reader.Close()
        con.Close()



        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz  where Status = 'offen' and ENR <> 0 order by ENR"

        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        DGV_Einsatzoffenlst.Rows.Clear()
        Do While reader.Read
            Fahrzeuge = reader("Fahrzeuge").ToString
            Ort = reader("EVT").ToString
            If Fahrzeuge <> "" Then
                If Ort <> "" Then
                    Ort = "," & Ort
                Else
                    Ort = ""
                End If

            Else
                If Ort <> "" Then
                    Ort = Ort
                Else
                    Ort = ""
                End If

            End If
            DGV_Einsatzoffenlst.Rows.Add(reader("ENR").ToString(), reader("Straße").ToString() & " " & reader("Ort").ToString(), reader("priorität").ToString(), reader("Alarmstichwort").ToString(), reader("Aufgabe").ToString(), Fahrzeuge & Ort, reader("Anfang").ToString())
        Loop
        reader.Close()
        con.Close()

        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz  where Status = 'läuft' and ENR <> 0 order by ENR;"

        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        DGV_Einsatzlaeuftlst.Rows.Clear()
        Do While reader.Read
            Fahrzeuge = reader("Fahrzeuge").ToString
            Ort = reader("EVT").ToString
            If Fahrzeuge <> "" Then
                If Ort <> "" Then
                    Ort = "," & Ort
                Else
                    Ort = ""
                End If

            Else
                If Ort <> "" Then
                    Ort = Ort
                Else
                    Ort = ""
                End If

            End If
            DGV_Einsatzlaeuftlst.Rows.Add(reader("ENR").ToString(), reader("Straße").ToString() & " " & reader("Ort").ToString(), reader("priorität").ToString(), reader("Alarmstichwort").ToString(), reader("Aufgabe").ToString(), Fahrzeuge & Ort, reader("Anfang").ToString())
        Loop
        reader.Close()
        con.Close()

        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz where Status = 'abgeschlossen' and ENR <> 0 order by ENR;"

        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        DGV_Einsatzabgeschlossenlst.Rows.Clear()

        Do While reader.Read

            Fahrzeuge = reader("Fahrzeuge").ToString
            Ort = reader("EVT").ToString
            If Fahrzeuge <> "" Then
                If Ort <> "" Then
                    Ort = "," & Ort
                Else
                    Ort = ""
                End If

            Else
                If Ort <> "" Then
                    Ort = Ort
                Else
                    Ort = ""
                End If

            End If
            DGV_Einsatzabgeschlossenlst.Rows.Add(reader("ENR").ToString(), reader("Straße").ToString() & " " & reader("Ort").ToString(), reader("priorität").ToString(), reader("Alarmstichwort").ToString(), reader("Aufgabe").ToString(), Fahrzeuge & Ort.ToString(), reader("Anfang").ToString(), reader("Ende").ToString())

        Loop
        reader.Close()
        con.Close()


        ' The print grid lists every incident, incident 0 included, with its status.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz order by ENR"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Einsatzübersicht_druck_DGV.Rows.Clear()

        Do While reader.Read

            Einsatzübersicht_druck_DGV.Rows.Add(reader("ENR").ToString(), reader("Status").ToString(), reader("priorität").ToString(), reader("Straße").ToString() & " " & reader("Ort").ToString(), reader("Alarmstichwort").ToString(), reader("Aufgabe").ToString, reader("Anfang").ToString(), reader("Ende").ToString())

        Loop
        reader.Close()
        con.Close()

        ' Colours are applied after all grids are filled, and the selections are cleared so that
        ' no row appears preselected.
        einsatzliste_farbe()

        DGV_Haupteinsatzlst.ClearSelection()
        DGV_Einsatzoffenlst.ClearSelection()
        DGV_Einsatzlaeuftlst.ClearSelection()
        DGV_Einsatzabgeschlossenlst.ClearSelection()

    End Sub

    ''' <summary>
    ''' Colours the number cell by the priority text in cell 2: hoch is red, mittel yellow, niedrig
    ''' green. The checks are independent, so a text containing several words gets the colour of the
    ''' last match. In the open, running and closed lists, a keyword of exactly Bereitstellungsraum
    ''' also marks cell 3 yellow. Any exception shows its message and stops colouring the remaining
    ''' rows.
    ''' </summary>
    Public Sub einsatzliste_farbe()
        Try
            For Each Row As DataGridViewRow In DGV_Haupteinsatzlst.Rows
                If Row.Cells(2).Value.ToString.Contains("hoch") = True Then
                    Row.Cells(0).Style.BackColor = Color.Red
                End If

                If Row.Cells(2).Value.ToString.Contains("mittel") = True Then
                    Row.Cells(0).Style.BackColor = Color.Yellow
                End If

                If Row.Cells(2).Value.ToString.Contains("niedrig") = True Then
                    Row.Cells(0).Style.BackColor = Color.LawnGreen
                End If


            Next
            For Each Row As DataGridViewRow In DGV_Einsatzoffenlst.Rows
                If Row.Cells(2).Value.ToString.Contains("hoch") = True Then
                    Row.Cells(0).Style.BackColor = Color.Red
                End If

                If Row.Cells(2).Value.ToString.Contains("mittel") = True Then
                    Row.Cells(0).Style.BackColor = Color.Yellow
                End If

                If Row.Cells(2).Value.ToString.Contains("niedrig") = True Then
                    Row.Cells(0).Style.BackColor = Color.LawnGreen
                End If

                If Row.Cells(3).Value.ToString = "Bereitstellungsraum" Then
                    Row.Cells(3).Style.BackColor = Color.Yellow
                End If

            Next
            For Each Row As DataGridViewRow In DGV_Einsatzlaeuftlst.Rows
                If Row.Cells(2).Value.ToString.Contains("hoch") = True Then
                    Row.Cells(0).Style.BackColor = Color.Red
                End If

                If Row.Cells(2).Value.ToString.Contains("mittel") = True Then
                    Row.Cells(0).Style.BackColor = Color.Yellow
                End If

                If Row.Cells(2).Value.ToString.Contains("niedrig") = True Then
                    Row.Cells(0).Style.BackColor = Color.LawnGreen
                End If

                If Row.Cells(3).Value.ToString = "Bereitstellungsraum" Then
                    Row.Cells(3).Style.BackColor = Color.Yellow
                End If

            Next
            For Each Row As DataGridViewRow In DGV_Einsatzabgeschlossenlst.Rows
                If Row.Cells(2).Value.ToString.Contains("hoch") = True Then
                    Row.Cells(0).Style.BackColor = Color.Red
                End If

                If Row.Cells(2).Value.ToString.Contains("mittel") = True Then
                    Row.Cells(0).Style.BackColor = Color.Yellow
                End If

                If Row.Cells(2).Value.ToString.Contains("niedrig") = True Then
                    Row.Cells(0).Style.BackColor = Color.LawnGreen
                End If

                If Row.Cells(3).Value.ToString = "Bereitstellungsraum" Then
                    Row.Cells(3).Style.BackColor = Color.Yellow
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Inside this function Funkruf means the parameter. The loop returns the ENR of the last
    ''' matching incident that is not closed, or Nothing when none matches. With close set to False,
    ''' con stays open for the caller.
    ''' </summary>
    Function get_ENR_from_Funkruf(Funkruf As String, Optional close As Boolean = True) As String
        Dim ENR As String = Nothing

        cmd.CommandText = "select ENR  from " & Einsatz_aktuell & "_Einsatz where Fahrzeuge like ? and status <> 'abgeschlossen'"
        cmd.Parameters.Clear()
        ' The match is by substring, so "RTW 1" also matches a Fahrzeuge text containing "RTW 10".
        cmd.Parameters.AddWithValue("@Fahrzeuge", "%" & Funkruf & "%")
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            ENR = reader("ENR").ToString
        Loop
        reader.Close()
        cmd.Parameters.Clear()
        If close = True Then
            con.Close()
        End If


        Return ENR
    End Function


    ''' <summary>
    ''' Colours are reapplied each time the incident status menu closes.
    ''' </summary>
    Private Sub EinsatzstatusStrip_Closing(sender As Object, e As ToolStripDropDownClosingEventArgs) Handles EinsatzstatusStrip.Closing
        einsatzliste_farbe()
    End Sub

    ''' <summary>
    ''' The menu opens only when a row is selected in the open, running or closed list; the main
    ''' list is not counted.
    ''' </summary>
    Private Sub EinsatzstatusStrip_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles EinsatzstatusStrip.Opening
        If DGV_Einsatzoffenlst.SelectedRows.Count = 0 And DGV_Einsatzabgeschlossenlst.SelectedRows.Count = 0 And DGV_Einsatzlaeuftlst.SelectedRows.Count = 0 Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Cancelling without a selection is what allows the vehicle menu items to read SelectedRows(0)
    ''' directly.
    ''' </summary>
    Private Sub Einsatz_FahrzeugStrip_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Einsatz_FahrzeugStrip.Opening
        If DGV_Fahrzeuge.SelectedRows.Count = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        If XML_lesen("voranmeldungrd", False) = True Then

            con.Close()
            con.Open()
            cmd.CommandText = "select BOS from " & Einsatz_aktuell & "_Fahrzeuge where Funkruf = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Funkruf", DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value.ToString())

            reader = cmd.ExecuteReader
            Do While reader.Read
                ' The pre-registration item shows only for vehicles whose BOS is Rettungsdienst.
                ' If no row matches, the item keeps its previous visibility.
                Einsatz_VoranmeldungAufnehmenTSMI.Visible = (reader("BOS").ToString() = "Rettungsdienst" And XML_lesen("voranmeldungrd", False) = True)
            Loop
            reader.Close()
            cmd.Parameters.Clear()
            con.Close()
        Else
            Einsatz_VoranmeldungAufnehmenTSMI.Visible = False
        End If

        If XML_lesen("lagemeldung", False) = True Then

            Einsatz_LagemeldungendungAufnehmenTSMI.Visible = True
        Else
            Einsatz_LagemeldungendungAufnehmenTSMI.Visible = False
        End If
        ' The FMS item's text shows the evaluation for the first selected vehicle, refreshed each
        ' time the menu opens.
        FMSToolStripMenuItem.Text = "FMS Auswertung: " & FMS_Auswertung(DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value.ToString())

    End Sub

    ''' <summary>
    ''' Clearing on focus loss means no main incident stays highlighted once another control is
    ''' used.
    ''' </summary>
    Private Sub DGV_Haupteinsatzlst_LostFocus(sender As Object, e As EventArgs) Handles DGV_Haupteinsatzlst.LostFocus
        DGV_Haupteinsatzlst.ClearSelection()
    End Sub
End Class
