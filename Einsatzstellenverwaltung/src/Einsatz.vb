''' <summary>
''' A dialog that lets the user either pick an Einsatz that is not yet locked from the local OleDb
''' database or create a new one, and hands the chosen number back through Result after it closes.
''' Load points the shared connection at Funkruf.con_text, fills the alarm keywords and, when a
''' server Einsatz_ID was passed in, narrows the list to that Einsatz. The two radio buttons switch
''' modes: selecting loads the open Einsätze, while creating checks the required fields, numbers the
''' Einsatz as the current maximum plus one and runs Create_Einsatz on a worker thread. That
''' thread's progress events close the form at 100. Every database method shares con and cmd, so
''' each one opens and closes the connection itself, and the street directory dialog fills the
''' address fields and the coordinates.
''' </summary>
Public Class Einsatz
    Private con As New Data.OleDb.OleDbConnection
    Private cmd As New Data.OleDb.OleDbCommand
    Private reader As OleDb.OleDbDataReader
    Private benutzermodus As Integer
    ''' <summary>
    ''' Stays "exit" until an Einsatz is chosen or created, when it becomes that Einsatz number as a
    ''' string; FormClosing uses the "exit" value to tell a plain cancel from a real result.
    ''' </summary>
    Private formResult As String = "exit"
    Private Einsatz_ID As String = "" 'Einsatznummer des gespeicherten geschlossenen Einsatzes, der nun vom Server geupdatet wird
    ''' <summary>
    ''' Not read here; it is only passed through to Create_Einsatz.
    ''' </summary>
    Private einsatz_öffnen As Boolean = False
    Private Lat As String = "" 'Latitude des Einsatzortes
    Private Lng As String = "" 'Longitude des Einsatzortes
    Private cmpFileListViewComparer As ListViewComparer
    Private anfangzeit_STR As String = ""
    ''' <summary>
    ''' Holds either the number computed for a new Einsatz or the number read from the selected row,
    ''' and is then copied into formResult.
    ''' </summary>
    Private ENR As Integer = 0
    ''' <summary>
    ''' Callers read this after the dialog has closed: it returns "exit" or an Einsatz number.
    ''' </summary>
    Public Function Result() As String

        Return formResult

    End Function
    Public Sub New(Optional _Einsatz_ID As String = "", Optional _einsatz_öffnen As Boolean = False)

        InitializeComponent()
        ' The comparer is bound to the list once here, and the sort code at 176 and 299 only
        ' changes its column and direction.
        cmpFileListViewComparer = New ListViewComparer(Einsatzliste_LV)
        Einsatz_ID = _Einsatz_ID
        einsatz_öffnen = _einsatz_öffnen

    End Sub

    ''' <summary>
    ''' Reapplies the current connection string, so it can run again at any time when the database
    ''' path changes.
    ''' </summary>
    Private Sub db_connection()
        'Datenbankverbingung herstellen
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    Private Sub Einsatz_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Subscribing to the shared path-change event keeps con in step with the configured
        ' database; FormClosed removes the handler so the event no longer calls into a closed
        ' form.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()

        Einsatzliste_LV.Items.Clear()
        If Funkruf.Demo = True Then
            ' In demo mode, creating an Einsatz is blocked, so only selecting remains.
            NeuerEinsatz_RB.Enabled = False
            NeuerEinsatz_RB.Checked = False


        Else
            NeuerEinsatz_RB.Enabled = True


        End If
        DBlesen()
        If Einsatz_ID <> "" Then
            ' Checking the box runs cbx_Server_Einsatz_CheckedChanged, which switches to select
            ' mode and keeps only the row for Einsatz_ID.
            cbx_Server_Einsatz.Checked = True

        End If



    End Sub

    Private Sub Einsatz_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub

    Private Sub abbruchBTN_Click(sender As Object, e As EventArgs) Handles abbruch_BTN.Click

        Me.Close()
    End Sub

    Private Sub Einsatz_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This only applies when nothing was chosen or created and no Einsatz is current; if
        ' Funkruf.Verbindungen_schließen returns False, the close is cancelled and the dialog
        ' stays open.
        If formResult = "exit" And Variable.Einsatz_aktuell = "" Then

            If Funkruf.Verbindungen_schließen() = False Then
                e.Cancel = True
            End If
        End If


    End Sub
    ''' <summary>
    ''' Fills Stichwort_CB with every alarm keyword. If the table is empty or the read fails, one
    ''' placeholder entry is added so the list is never empty, and the membership check at 230 then
    ''' accepts that placeholder.
    ''' </summary>
    Sub DBlesen()

        'Alarmstichworte aus DB lesen
        Try

            'alle Connections schließen
            con.Close()

            'neue Connection öffnen
            con.Open()


            cmd.CommandText = "select Alarmstichwort from Alarmstichworte"

            reader = cmd.ExecuteReader
            Stichwort_CB.Items.Clear()


            While reader.Read

                Stichwort_CB.Items.Add(reader("Alarmstichwort").ToString)

            End While
            reader.Close()
            con.Close()

            'Kein Alarmstichwort vorhanden, dann eigenes Alarmstichwort übergeben
            If Stichwort_CB.Items.Count = 0 Then Stichwort_CB.Items.Add("undefinierties Alarmstichwort")


        Catch ex As Exception 'mit Fehlerbehandlung

            'Kein Alarmstichwort vorhanden, dann eigenes Alarmstichwort übergeben
            If Stichwort_CB.Items.Count = 0 Then Stichwort_CB.Items.Add("undefinierties Alarmstichwort")

            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

            If Funkruf.debug Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
            Else
                MsgBox("Fehler beim Laden der Daten!")
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Resets the input fields, lists every unlocked Einsatz and preselects the first row after
    ''' sorting; when the list comes back empty, it switches the form to new-Einsatz mode.
    ''' </summary>
    Sub einsatzlisteladen()
        Dim liste As ListViewItem
        If con.State = ConnectionState.Open Then con.Close()
        Einsatzliste_LV.Enabled = True
        'Ausgewähltes Textfensterchen wird auf "" gestellt
        Wetter_TXT.Text = Nothing
        Ort_TXT.Text = Nothing
        ebeginn_TXT.Text = ""
        NeuerEinsatz_PNL.Enabled = False
        erstellenWählen_BTN.Text = "Wählen"

        'Nur Einsätze anzeigen, die vom Server auf lokalen Rechner übertragen und noch nicht geschlossen wurden
        cmd.CommandText = "select Einsatznummer, Straße, ort, Einsatzbeginn from Einsatz where gesperrt = False"

        Try
            Einsatzliste_LV.Items.Clear()
            con.Open()
            reader = cmd.ExecuteReader




            While reader.Read

                liste = New ListViewItem(reader("Straße").ToString)
                liste.SubItems.Add(reader("ort").ToString)
                ' CDate throws on a missing or non-date Einsatzbeginn, and the catch block then
                ' handles it.
                liste.SubItems.Add(CDate(reader("Einsatzbeginn")).ToString("dd.MM.yyyy"))
                ' The Einsatznummer goes into the fourth column (index 3), where the select
                ' handlers and the server filter read it back.
                liste.SubItems.Add(reader("Einsatznummer").ToString)
                Einsatzliste_LV.Items.Add(liste)

            End While
            reader.Close()
            con.Close()



        Catch ex As Exception
            ' Closes a reader left open by the failure so that the shared cmd and con can be used
            ' again.
            If reader IsNot Nothing AndAlso Not reader.IsClosed Then reader.Close()
            con.Close()
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

            If Funkruf.debug Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
            Else
                MsgBox("Fehler beim Laden der Einsätze!")
                ' Only the non-debug branch leaves the method; in debug mode, execution goes on to
                ' the count check below, so an empty list still switches to new-Einsatz mode.
                Exit Sub
            End If
        End Try

        If Einsatzliste_LV.Items.Count > 0 Then
            ' Column 2 holds the Einsatzbeginn text from 152, and sorting it descending puts the
            ' first row under Items(0), which is then selected as the default.
            cmpFileListViewComparer.SortOrder = SortOrder.Descending
            cmpFileListViewComparer.SortColumn = 2
            Einsatzliste_LV.Sort()
            Einsatzliste_LV.EnsureVisible(0)
            Einsatzliste_LV.Items(0).Selected = True
            Einsatzliste_LV.Select()
        Else
            ' The hint appears only when the user was not already in new mode; setting the radio
            ' button then runs NeuerEinsatz_CheckedChanged, which enables the input panel.
            If NeuerEinsatz_RB.Checked = False Then
                Dim Info As New Info_Dialog("Keine Einsätze vorhanden", Color.Red)
                Info.Show()
            End If
            NeuerEinsatz_RB.Checked = True
            Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)

        End If


    End Sub

    Private Sub erstellenWählenBTN_Click(sender As Object, e As EventArgs) Handles erstellenWählen_BTN.Click

        If NeuerEinsatz_RB.Checked = True Then  'Einsatz erstellen
            Try
                con.Open()
                ' The new number is the highest existing Einsatznummer plus one; for example, a
                ' maximum of 41 gives ENR = 42.
                cmd.CommandText = "select max(Einsatznummer) from Einsatz"
                ENR = CInt(cmd.ExecuteScalar) + 1
                con.Close()
            Catch ex As InvalidCastException
                con.Close()

            Catch ex As Exception
                con.Close()
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Dim Uhrzeit As DateTime
            ' Ort, a parseable start time, Einsatzleiter, weather and keyword block creation when
            ' missing. Straße is only highlighted below when empty and does not block creation on
            ' its own.
            If Ort_TXT.Text = "" Or DateTime.TryParse(ebeginn_TXT.Text, Uhrzeit) = False Or EL_TXT.Text = "" Or Wetter_TXT.Text = "" Or Stichwort_CB.Text = "" Then
                Dim Info As New Info_Dialog("Bitte Eingaben überprüfen", Color.Red)
                Info.Show()
                If Ort_TXT.Text = "" Then Ort_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                If Straße_TXT.Text = "" Then Straße_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                If DateTime.TryParse(ebeginn_TXT.Text, Uhrzeit) = False Then ebeginn_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                If EL_TXT.Text = "" Then EL_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                If Wetter_TXT.Text = "" Then Wetter_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                If Stichwort_CB.Text = "" Then Stichwort_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            Else
                'Einsatzdauer wird im Einsatzkopf festgehalten. Kann im Einsatzprotokoll ausgewertet werden
                If DateTime.TryParseExact(ebeginn_TXT.Text, "dd.MM.yyyy HH:mm", New System.Globalization.CultureInfo("de-DE"), System.Globalization.DateTimeStyles.None, Uhrzeit) = False Then
                    Dim Info As New Info_Dialog("Bitte eine vollständige Zeitangabe (Datum/Uhrzeit) eingeben", Color.Red)
                    Info.Show()
                Else
                    anfangzeit_STR = Uhrzeit.ToString("dd.MM.yyyy HH:mm")

                    ' Typed text that is not one of the loaded keywords is rejected.
                    If Not Stichwort_CB.Items.Contains(Stichwort_CB.Text) Then
                        Dim Info As New Info_Dialog("Bitte ein vorgegebenes Alarmstichwort auswählen", Color.Red)
                        Info.Show()
                        Stichwort_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
                    Else


                        Fortschritt_PRG.Visible = True

                        ' Create_Einsatz gets the connection string rather than con, so the worker
                        ' thread uses its own connection. It reports back through
                        ' progress_changed, and the form stays open until that reports 100.
                        Dim create1 As New Create_Einsatz
                        Dim createThread1 As New Threading.Thread(AddressOf create1.create)
                        With create1
                            .Anfangzeit = anfangzeit_STR
                            .Alarmstichwort = Stichwort_CB.Text
                            .Disponent = Funkruf.Dispo_Name
                            .Einsatzleiter = EL_TXT.Text
                            .ENR = ENR.ToString
                            .Ort = Ort_TXT.Text
                            .Straße = Straße_TXT.Text
                            .Wetter = Wetter_TXT.Text
                            ._Con = con.ConnectionString
                            .Lat = Lat
                            .Lng = Lng
                            .koord_abfrage = Me.koord_abfrage_CB.Checked
                            .einsatz_Öffnen = einsatz_öffnen
                            AddHandler .progress_changed, AddressOf progressChange
                            createThread1.Start()

                        End With

                    End If
                End If

            End If

        ElseIf Einsatzwählen_RB.Checked = True Then 'einsatz laden

            ' Uses Or, so both conditions are always evaluated: an empty list or no selection
            ' shows the hint.
            If Einsatzliste_LV.Items.Count = 0 Or Einsatzliste_LV.SelectedItems.Count = 0 Then
                Dim Info As New Info_Dialog("Einsatz wählen", Color.Red)
                Info.Show()
            Else
                ENR = CInt(Einsatzliste_LV.SelectedItems(0).SubItems(3).Text) 'Einsatzort ist gleichzeitg eine Einsatz ENR

                formResult = ENR.ToString
                Me.Close()

            End If
        End If

    End Sub
    ''' <summary>
    ''' Lets progressChange be re-invoked on the UI thread when the worker thread raises the event.
    ''' </summary>
    Private Delegate Sub setProgressCallback(ByVal e As Integer)

    ''' <summary>
    ''' Raised from the worker thread, this call marshals itself through Invoke onto the UI thread.
    ''' At 100, that marshalled call hides the progress bar and closes the form, while the
    ''' worker-thread call only sets formResult.
    ''' </summary>
    Private Sub progressChange(progress As Integer)
        If Fortschritt_PRG.InvokeRequired Then
            Dim d As New setProgressCallback(AddressOf progressChange)
            Me.Invoke(d, New Object() {progress})
        Else
            Fortschritt_PRG.Value = progress
        End If
        If progress = 100 Then
            formResult = ENR.ToString

            If Fortschritt_PRG.InvokeRequired = False Then Fortschritt_PRG.Visible = False
            If Me.InvokeRequired = False Then Me.Close()

        End If

    End Sub

    Private Sub Einsatzliste_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Einsatzliste_LV.ColumnClick

        'Wenn bereits alphabetisch sortiert, dann Vertauschen der Sortierrichtung und Sortieren der Spalte, die angeklickt wurde,
        'Alphabetisch Starten
        If e.Column = cmpFileListViewComparer.SortColumn Then
            If cmpFileListViewComparer.SortOrder = SortOrder.Ascending Then
                cmpFileListViewComparer.SortOrder = SortOrder.Descending
            Else
                cmpFileListViewComparer.SortOrder = SortOrder.Ascending
            End If

        Else
            cmpFileListViewComparer.SortOrder = SortOrder.Ascending
        End If

        cmpFileListViewComparer.SortColumn = e.Column
        Einsatzliste_LV.Sort()
    End Sub


    Private Sub Einsatzliste_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles Einsatzliste_LV.ColumnWidthChanged

    End Sub

    Private Sub NeuerEinsatz_CheckedChanged(sender As Object, e As EventArgs) Handles NeuerEinsatz_RB.CheckedChanged

        If NeuerEinsatz_RB.Checked = True Then
            erstellenWählen_BTN.Text = "Erstellen"
            NeuerEinsatz_PNL.Enabled = True
            Einsatzliste_LV.Enabled = False
            ' The list is cleared because new mode does not use it; switching back to select mode
            ' reloads it through einsatzlisteladen.
            Einsatzliste_LV.Items.Clear()
            ebeginn_TXT.Text = DateTime.Now.ToString 'Datumswert übernehmen
            Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
            erstellenWählen_BTN.Enabled = True

        End If


    End Sub

    Private Sub Einsatzwählen_CheckedChanged(sender As Object, e As EventArgs) Handles Einsatzwählen_RB.CheckedChanged

        If Einsatzwählen_RB.Checked = True Then

            ' Required-field colouring applies only to new mode, so select mode resets the fields
            ' to the normal window colour.
            Pflichtfelder_einfärben(SystemColors.Window)
            einsatzlisteladen()
            erstellenWählen_BTN.Enabled = True

        End If


    End Sub

    Private Sub ort_Enter(sender As Object, e As EventArgs) Handles Ort_TXT.Enter

        Ort_TXT.SelectAll()

    End Sub

    Private Sub EL_Enter(sender As Object, e As EventArgs) Handles EL_TXT.Enter
        EL_TXT.SelectAll()
    End Sub

    Private Sub Wetter_Enter(sender As Object, e As EventArgs) Handles Wetter_TXT.Enter
        Wetter_TXT.SelectAll()
    End Sub

    Private Sub pflichtfelder_TextChanged(sender As Object, e As EventArgs) Handles Ort_TXT.TextChanged, Straße_TXT.TextChanged, EL_TXT.TextChanged, Wetter_TXT.TextChanged

        Dim txt = CType(sender, TextBox)
        ' The red warning is cleared only once the field has text, and only if it was red to begin
        ' with.
        If txt.Text <> "" And txt.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            txt.BackColor = Funkruf.Pflichtfeldbackground

        End If

    End Sub

    Private Sub ebeginn_TextChanged(sender As Object, e As EventArgs)
        If ebeginn_TXT.Text <> "" And ebeginn_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            ebeginn_TXT.BackColor = Funkruf.Pflichtfeldbackground

        End If

    End Sub

    Private Sub Stichwort_TextChanged(sender As Object, e As EventArgs) Handles Stichwort_CB.TextChanged

        If Stichwort_CB.Text <> "" And Stichwort_CB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Stichwort_CB.BackColor = Funkruf.Pflichtfeldbackground

        End If

    End Sub

    Private Sub unbekanntCB_CheckedChanged(sender As Object, e As EventArgs) Handles unbekannt_CB.CheckedChanged
        ' Checking the box fills Einsatzleiter with "unbekannt" so the required-field check
        ' passes, and unchecking it clears the field again.
        If unbekannt_CB.Checked = True Then EL_TXT.Text = "unbekannt"
        If unbekannt_CB.Checked = False Then EL_TXT.Text = ""
    End Sub

    Private Sub StraßeTXT_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Straße_TXT.MouseDoubleClick, Ort_TXT.MouseDoubleClick
        straßenverzeichnis_aufrufen(False)

    End Sub

    Private Sub cbx_Server_Einsatz_CheckedChanged(sender As Object, e As EventArgs) Handles cbx_Server_Einsatz.CheckedChanged
        ' Server mode sets Einsatzwählen_RB, which loads the list if it was not already checked,
        ' and then locks both radio buttons so the user cannot leave this Einsatz.
        If cbx_Server_Einsatz.Checked = True Then
            cbx_Server_Einsatz.Visible = True
            Einsatzwählen_RB.Checked = True
            NeuerEinsatz_RB.Enabled = False
            Einsatzwählen_RB.Enabled = False

            For Each item As ListViewItem In Einsatzliste_LV.Items

                ' Rows whose Einsatznummer does not match Einsatz_ID are removed and the matching
                ' row is selected, so "Wählen" returns that Einsatz.
                If item.SubItems(3).Text = Einsatz_ID Then
                    Einsatzliste_LV.Items(item.Index).Selected = True
                Else
                    item.Remove()

                End If
            Next
        Else
            ' Unchecking unlocks the modes and reloads the full list.
            NeuerEinsatz_RB.Enabled = True
            Einsatzwählen_RB.Enabled = True
            einsatzlisteladen()
        End If
    End Sub
    Private Sub Pflichtfelder_einfärben(ByRef _background As Color)

        Ort_TXT.BackColor = _background
        Straße_TXT.BackColor = _background
        ebeginn_TXT.BackColor = _background
        EL_TXT.BackColor = _background
        Wetter_TXT.BackColor = _background
        Stichwort_CB.BackColor = _background

    End Sub
    Private Sub Ort_TXT_KeyDown(sender As Object, e As KeyEventArgs) Handles Ort_TXT.KeyDown, Straße_TXT.KeyDown
        ' Enter runs the autocomplete lookup, then appends a space and puts the cursor at the end
        ' of Straße so typing can continue, for example with a house number.
        If e.KeyCode = Keys.Enter Then
            straßenverzeichnis_aufrufen(True)
            Straße_TXT.Text += " "
            Straße_TXT.SelectionStart = Straße_TXT.TextLength
        End If
    End Sub

    ''' <summary>
    ''' Shares its field values with a Straßenverzeichnis instance, copies back the city and street
    ''' when both are filled, and always takes its Lat/Lng, which Create_Einsatz later receives.
    ''' </summary>
    Sub straßenverzeichnis_aufrufen(autocomplete As Boolean)
        Dim Straßenverzeichnis As New Straßenverzeichnis
        Straßenverzeichnis.Straße = Straße_TXT.Text
        Straßenverzeichnis.Stadt = Ort_TXT.Text
        ' And binds tighter than Or, so the dialog opens when autocomplete is off, or when
        ' autocomplete is requested and Check_Autovervollständigung returns False.
        If autocomplete And Not Straßenverzeichnis.Check_Autovervollständigung() Or autocomplete = False Then Straßenverzeichnis.ShowDialog(Me)

        If Straßenverzeichnis.Stadt <> "" And Straßenverzeichnis.Straße <> "" Then
            Ort_TXT.Text = Straßenverzeichnis.Stadt
            Straße_TXT.Text = Straßenverzeichnis.Straße

        End If
        ' The coordinates are taken even when the directory returned no complete address, so they
        ' may stay empty.
        Lat = Straßenverzeichnis.Lat
        Lng = Straßenverzeichnis.Lng
        Straßenverzeichnis.Dispose()
    End Sub

    Private Sub Einsatzliste_LV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Einsatzliste_LV.MouseDoubleClick
        ' Exactly one selected row is required; its fourth column is taken as the result, as with
        ' the "Wählen" button.
        If Einsatzliste_LV.SelectedItems.Count = 1 Then
            ENR = CInt(Einsatzliste_LV.SelectedItems(0).SubItems(3).Text) 'Einsatzort ist gleichzeitg eine Einsatz ENR

            formResult = ENR.ToString
            Me.Close()

        End If
    End Sub
End Class
