' Copies the rows shown in a grid between the main database and a second database file, and fills
' the admin log and street directory views on the same form. The import/export handler reads the
' direction from two radio buttons. It then optionally backs up, empties or duplicate-checks the
' target table, and inserts each grid row with a parameterised command over a connection that
' copies the connection string of con (import) or con2 (export). After an import it reloads the
' matching view or copies the rows into tables named after the current operation; after an export
' it writes the program version into the target's System table. The class-level con/cmd/reader
' serve the main database and con2/cmd2 the other file, so con2 has to point at a file, as
' con_text2 sets it, before export, table drop or version update run.
Imports ESV1.Core
Imports System.Data.OleDb

Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The grid must hold at least one row. Each row is written with its own open, execute and
    ''' close, so if one insert throws, the rows before it stay written.
    ''' </summary>
    Private Sub DB_Import_in_DB_speichern_BTN_Click(sender As Object, e As EventArgs) Handles DB_Import_in_DB_speichern_BTN.Click
        Dim Befehl_text As String = ""
        ' Holds the values in the order of the ? placeholders, because OleDb binds parameters by
        ' position, not by name.
        Dim Befehl_werte As Object() = {}
        Dim con_import As New OleDbConnection
        Dim cmd_import As New OleDbCommand
        Dim con_export As New OleDbConnection
        Dim cmd_export As New OleDbCommand

        '## Prüfungen
        If DB_in_export_DGV.Rows.Count = 0 Then Dim info As New Info_Dialog("Keine Daten vorhanden", Drawing.Color.Red) : info.Show() : Exit Sub

        ' backup_jetzt runs before the delete below, so it captures the table as it was before
        ' overwriting.
        If DB_importieren_RB.Checked = True Then
            If Datenbank_import_Backup_CB.Checked = True Then backup_jetzt()

            '## Vorhandene Datensätze löschen
            If DB_Tabelle_importieren_überschreiben_RB.Checked = True Then
                ' Closing first lets Open succeed even if another handler left the shared
                ' connection open, since opening an already open OleDbConnection throws.
                con.Close()
                con.Open()
                ' Overwrite mode empties the whole table named by DB_Tabelle; the grid rows are
                ' then inserted into the empty table.
                cmd.CommandText = "delete * from " & DB_Tabelle & ""
                cmd.ExecuteNonQuery()
                con.Close()
            End If

            '## Prüfen ob Datensatz bereits vorhanden ist
            If DB_Tabelle_importieren_hinzufügen_RB.Checked = True Then
                ' Append mode maps each table to one or two key columns: the *_zelle values are
                ' grid column indexes and the *_feld values are the database column names read
                ' from check_befehl.
                Dim check_befehl As String = ""
                Dim vergleich1 As String = ""
                Dim vergleich1_feld As String = ""
                Dim vergleich2 As String = ""
                Dim vergleich2_feld As String = ""
                Dim vergleich1_zelle, vergleich2_zelle As Integer

                If DB_Tabelle = "Funkruf" Then
                    check_befehl = "select Funkruf from Funkruf"
                    vergleich1_zelle = 4
                    vergleich1_feld = "Funkruf"
                End If

                If DB_Tabelle = "Funktion" Then
                    check_befehl = "select Funktion from Funktion"
                    vergleich1_zelle = 1
                    vergleich1_feld = "Funktion"
                End If

                If DB_Tabelle = "Verbrauch" Then
                    ' The alias lets reader("Verbrauch") find the Name column under the same key
                    ' as vergleich1_feld.
                    check_befehl = "select Name as Verbrauch from Verbrauch"
                    vergleich1_zelle = 2
                    vergleich1_feld = "Verbrauch"
                End If

                If DB_Tabelle = "AB" Then
                    check_befehl = "select AB from AB"
                    vergleich1_zelle = 0
                    vergleich1_feld = "AB"
                End If

                If DB_Tabelle = "Alarmstichworte" Then
                    check_befehl = "select Alarmstichwort from Alarmstichworte"
                    vergleich1_zelle = 0
                    vergleich1_feld = "Alarmstichwort"
                End If

                ' Two-field key: a grid row counts as a duplicate only if cell 0 equals lat and
                ' cell 1 equals lng of the same stored record.
                If DB_Tabelle = "Hydranten" Then
                    check_befehl = "select * from Hydranten"
                    vergleich1_zelle = 0
                    vergleich1_feld = "lat"

                    vergleich2_zelle = 1
                    vergleich2_feld = "lng"
                End If

                If DB_Tabelle = "Funkschlüssel" Then
                    check_befehl = "select Code from Funkschlüssel"
                    vergleich1_zelle = 0
                    vergleich1_feld = "Code"
                End If

                If DB_Tabelle = "Helfer" Then
                    check_befehl = "select Name from Helfer"
                    vergleich1_zelle = 1
                    vergleich1_feld = "Name"
                End If

                If DB_Tabelle = "Telefon" Then
                    check_befehl = "select Name from Telefon"
                    vergleich1_zelle = 1
                    vergleich1_feld = "Name"
                End If

                If DB_Tabelle = "Objektverzeichnis" Then
                    check_befehl = "select * from Objektverzeichnis"
                    vergleich1_zelle = 2
                    vergleich1_feld = "Objektart"

                    vergleich2_zelle = 1
                    vergleich2_feld = "Objekt"
                End If

                If DB_Tabelle = "Straßenverzeichnis" Then
                    check_befehl = "select * from Straßenverzeichnis"
                    vergleich1_zelle = 1
                    vergleich1_feld = "Straße"

                    vergleich2_zelle = 3
                    vergleich2_feld = "Ortsteil"
                End If

                If DB_Tabelle = "Marker" Then
                    check_befehl = "select * from Marker"
                    vergleich1_zelle = 1
                    vergleich1_feld = "lat"

                    vergleich2_zelle = 2
                    vergleich2_feld = "lng"
                End If

                '## Prüfen ob Datensätze bereits vorhanden sind

                For Each dg_row As DataGridViewRow In DB_in_export_DGV.Rows
                    ' Every grid row re-reads the whole check query from the start, so 50 grid
                    ' rows against 2000 stored records read 100000 records.
                    con.Close()
                    con.Open()
                    cmd.CommandText = check_befehl
                    vergleich1 = dg_row.Cells(vergleich1_zelle).Value.ToString()
                    ' For tables without a second key field, vergleich2 stays empty and the
                    ' single-field comparison below is used.
                    If vergleich2_feld <> "" Then vergleich2 = dg_row.Cells(vergleich2_zelle).Value.ToString()
                    reader = cmd.ExecuteReader
                    While reader.Read = True
                        ' A two-field table whose second cell is blank, for example an empty
                        ' Ortsteil, is compared on the first field alone.
                        If vergleich2.ToString() <> "" Then
                            If vergleich1 = reader(vergleich1_feld).ToString And vergleich2 = reader(vergleich2_feld).ToString Then
                                ' The first match stops the whole handler before any insert. The
                                ' row is coloured red, selected and scrolled into view, and the
                                ' delete button is enabled so the user can remove it and press the
                                ' button again.
                                Dim info As New Info_Dialog("Datensatz """ & vergleich1.ToString() & " " & vergleich2.ToString() & """ in Datenbank bereits vorhanden.", Drawing.Color.Red) : info.Show()
                                DB_in_export_DGV.ClearSelection()
                                dg_row.DefaultCellStyle.BackColor = Drawing.Color.Red
                                DB_in_export_DGV.Rows(dg_row.Index).Selected = True
                                DB_in_export_DGV.FirstDisplayedScrollingRowIndex = dg_row.Index
                                DB_Import_Löschen_BTN.Enabled = True
                                Exit Sub
                            End If
                        Else
                            If vergleich1 = reader(vergleich1_feld).ToString Then
                                Dim info As New Info_Dialog("Datensatz """ & vergleich1.ToString() & """ in Datenbank bereits vorhanden", Drawing.Color.Red) : info.Show()
                                DB_in_export_DGV.ClearSelection()
                                dg_row.DefaultCellStyle.BackColor = Drawing.Color.Red
                                DB_in_export_DGV.Rows(dg_row.Index).Selected = True
                                DB_in_export_DGV.FirstDisplayedScrollingRowIndex = dg_row.Index
                                DB_Import_Löschen_BTN.Enabled = True
                                Exit Sub
                            End If
                        End If
                    End While
                    reader.Close()
                    con.Close()
                Next

            End If

            'Con-String für die Einfügung
            con_import.ConnectionString = con.ConnectionString
            ' Inserts go through a separate connection with the same connection string as con, so
            ' the shared con and cmd are not reused for them.
            cmd_import.Connection = con_import
        End If

        'Import

        If DB_exportieren_RB.Checked = True Then
            '## DB-Tabelle kopieren ##
            CopyDBTable(Funkruf.con_text, TBL_Name, DB_export_Pfad, TBL_Name)

            'Con-String für die Einfügung
            con_export.ConnectionString = con2.ConnectionString
            ' Export inserts use con2's connection string; CopyDBTable is first given the source
            ' table, the export path and the target table name.
            cmd_export.Connection = con_export
        End If

        'Export
        'BefehlText wird gefüllt
        Dim db As New Datenbank()
        ' Only the Straßenverzeichnis branch uses db_connstring; all other tables use cmd_import
        ' or cmd_export below.
        Dim db_connstring As String = ""

        'Export
        If DB_exportieren_RB.Checked = True Then
            db_connstring = con_export.ConnectionString
        Else 'Import
            db_connstring = con_import.ConnectionString
        End If

        ' Per row, the branch matching DB_Tabelle sets Befehl_text and Befehl_werte, and the
        ' shared block after the branches executes them.
        For Each Row As DataGridViewRow In DB_in_export_DGV.Rows

            If DB_Tabelle = "Funkruf" Then
                ' Status, Besatzung and Standort are fixed literals, which leaves 12 placeholders
                ' for 12 values. Grid cell 4 goes to funkruf, and cells 12 and 13 pass through
                ' CInt for Trägerfahrzeug and TrägerfahrzeugAnhänger, so an empty cell there
                ' throws InvalidCastException.
                Befehl_text = "insert into Funkruf (funkruf, Typ,  Status, Besatzung, Standort, Stadt, Ortswehr, Trägerfahrzeug, Kennzeichen, BOS, Bereitschaft, TrägerfahrzeugAnhänger, FMSkennung, BOSTyp, FMSAuswertung) values (?, ?, '2','','Wache', ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                Befehl_werte = {Row.Cells(4).Value.ToString(), Row.Cells(3).Value.ToString(), Row.Cells(1).Value.ToString(), Row.Cells(2).Value.ToString(), CInt(Row.Cells(12).Value), Row.Cells(5).Value.ToString(), Row.Cells(9).Value.ToString(), Row.Cells(11).Value.ToString(), CInt(Row.Cells(13).Value), Row.Cells(10).Value.ToString(), Row.Cells(14).Value.ToString(), Row.Cells(15).Value.ToString()}
            End If

            If DB_Tabelle = "Funktion" Then
                Befehl_text = "insert into Funktion (Funktion) values (?)"
                Befehl_werte = {Row.Cells(1).Value.ToString()}
            End If

            If DB_Tabelle = "Verbrauch" Then
                Befehl_text = "insert into Verbrauch (Name, Einheit) values (?, ?)"
                Befehl_werte = {Row.Cells(1).Value.ToString(), Row.Cells(2).Value.ToString()}
            End If

            If DB_Tabelle = "AB" Then
                Befehl_text = "insert into AB (AB, Home) values (?, ?)"
                ' Grid column 0 becomes AB and column 4 becomes Home; columns 1 to 3 are not
                ' written.
                Befehl_werte = {Row.Cells(0).Value.ToString(), Row.Cells(4).Value.ToString()}
            End If
            If DB_Tabelle = "Alarmstichworte" Then
                Befehl_text = "insert into Alarmstichworte (Alarmstichwort) values (?)"
                Befehl_werte = {Row.Cells(0).Value.ToString()}
            End If

            If DB_Tabelle = "Hydranten" Then
                Befehl_text = "insert into Hydranten (lat, lng, Typ, Durchmesser, Beschreibung, Info) values (?, ?, ?, ?, ?, ?)"
                Befehl_werte = {Row.Cells(0).Value.ToString(), Row.Cells(1).Value.ToString(), Row.Cells(2).Value.ToString(), Row.Cells(3).Value.ToString(), Row.Cells(4).Value.ToString(), Row.Cells(5).Value.ToString()}

            End If
            If DB_Tabelle = "Funkschlüssel" Then
                Befehl_text = "insert into Funkschlüssel (Code, Bedeutung) values (?, ?)"
                Befehl_werte = {Row.Cells(0).Value.ToString(), Row.Cells(1).Value.ToString()}

            End If

            If DB_Tabelle = "Helfer" Then
                Befehl_text = "insert into Helfer (Name, Funktion, Organisation, BOSTyp) values (?, ?, ?, ?)"
                Befehl_werte = {Row.Cells(1).Value.ToString(), Row.Cells(2).Value.ToString(), Row.Cells(3).Value.ToString(), Row.Cells(4).Value.ToString()}
            End If

            If DB_Tabelle = "Straßenverzeichnis" Then

                ' Straßenverzeichnis uses Datenbank.Insert_into with named parameters and
                ' db_connstring instead of the shared insert block.
                db.Insert_into("Straßenverzeichnis", {New OleDbParameter("Straße", Row.Cells(1).Value.ToString()),
                New OleDbParameter("Stadt", Row.Cells(2).Value.ToString()),
                New OleDbParameter("Ortsteil", Row.Cells(3).Value.ToString())}, db_connstring)
                ' Skips the shared execution below, which would otherwise run the previous table's
                ' Befehl_text again.
                Continue For

            End If

            If DB_Tabelle = "Telefon" Then
                Befehl_text = "insert into Telefon (Organisation, Name, Telefon, Bemerkung, Telefon2, Handy, Fax, Straße, Ort, Hausnummer, PLZ, Email) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                ' Grid cell 4 is skipped: cells 0 to 3 fill Organisation to Bemerkung, and cells 5
                ' to 12 fill Telefon2 to Email.
                Befehl_werte = {Row.Cells(0).Value.ToString(), Row.Cells(1).Value.ToString(), Row.Cells(2).Value.ToString(), Row.Cells(3).Value.ToString(), Row.Cells(5).Value.ToString(), Row.Cells(6).Value.ToString(), Row.Cells(7).Value.ToString(), Row.Cells(8).Value.ToString(), Row.Cells(9).Value.ToString(), Row.Cells(10).Value.ToString(), Row.Cells(11).Value.ToString(), Row.Cells(12).Value.ToString()}
            End If

            If DB_Tabelle = "Objektverzeichnis" Then
                Befehl_text = "insert into Objektverzeichnis (Objekt, Objektart, Nummer, Hinweis, Straße, Hausnummer, Ort, PLZ, Ansprechpartner, Telefon, Telefon2, Handy, Fax, FSK, Behandlungsplatz, Wasserversorgung, Photovoltaikanlage, Gefahrgut, Gefahrgüter, Notunterkunft, liegend, sitzend, intensiv, Bewohner, Personal, Patienten, erstellt, lat, lng, Datum) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                ' The 30 values follow the column list, not the grid order. For example, PLZ comes
                ' from cell 26, Telefon2 from 28, Fax from 27, lat and lng from 29 and 30, and
                ' Datum from 18. FSK, Behandlungsplatz, Photovoltaikanlage, Gefahrgut and
                ' Notunterkunft pass through CInt.
                Befehl_werte = {Row.Cells(1).Value.ToString(), Row.Cells(2).Value.ToString(), Row.Cells(3).Value.ToString(), Row.Cells(4).Value.ToString(), Row.Cells(5).Value.ToString(), Row.Cells(6).Value.ToString(), Row.Cells(7).Value.ToString(), Row.Cells(26).Value.ToString(), Row.Cells(8).Value.ToString(), Row.Cells(9).Value.ToString(), Row.Cells(28).Value.ToString(), Row.Cells(10).Value.ToString(), Row.Cells(27).Value.ToString(), CInt(Row.Cells(11).Value), CInt(Row.Cells(12).Value), Row.Cells(13).Value.ToString(), CInt(Row.Cells(14).Value), CInt(Row.Cells(15).Value), Row.Cells(16).Value.ToString(), CInt(Row.Cells(19).Value), Row.Cells(21).Value.ToString(), Row.Cells(20).Value.ToString(), Row.Cells(22).Value.ToString(), Row.Cells(24).Value.ToString(), Row.Cells(23).Value.ToString(), Row.Cells(25).Value.ToString(), Row.Cells(17).Value.ToString(), Row.Cells(29).Value.ToString(), Row.Cells(30).Value.ToString(), Row.Cells(18).Value.ToString()}
            End If

            If DB_Tabelle = "Marker" Then
                Befehl_text = "insert into Marker (lat, lng, Name, Bild, Beschreibung) values (?, ?, ?, ?, ?)"
                Befehl_werte = {Row.Cells(1).Value.ToString(), Row.Cells(2).Value.ToString(), Row.Cells(3).Value.ToString(), Row.Cells(4).Value.ToString(), Row.Cells(5).Value.ToString()}
            End If

            ' Parameters are cleared for each row so the previous row's values are not bound
            ' again, and each one is named "?" because only its position matters.
            If DB_exportieren_RB.Checked = True Then
                cmd_export.CommandText = Befehl_text
                cmd_export.Parameters.Clear()
                For Each Wert As Object In Befehl_werte
                    cmd_export.Parameters.AddWithValue("?", Wert)
                Next
                con_export.Close()
                con_export.Open()
                cmd_export.ExecuteNonQuery()
                con_export.Close()
            Else
                con_import.Close()
                con_import.Open()
                cmd_import.CommandText = Befehl_text
                cmd_import.Parameters.Clear()
                For Each Wert As Object In Befehl_werte
                    cmd_import.Parameters.AddWithValue("?", Wert)
                Next
                cmd_import.ExecuteNonQuery()
                con_import.Close()
            End If

        Next

        ' After an import, the view belonging to the table is refreshed; Funkruf and AB rows are
        ' also copied into the current operation's tables.
        If DB_importieren_RB.Checked = True Then
            Select Case DB_Tabelle

                Case "Alarmstichworte"
                    Alarmstichworte_lesen()

                Case "Straßenverzeichnis"
                    Straßenverzeichnis_Laden()

                Case "Hydranten"
                    Hydranten_laden()

                Case "Funkruf"
                    For Each Row As DataGridViewRow In DB_in_export_DGV.Rows()
                        ' The table name is the value of Variable.Einsatz_aktuell followed by
                        ' "_Fahrzeuge", so a value of E12 writes to E12_Fahrzeuge. The column
                        ' mapping is the same as in the Funkruf branch above.
                        Befehl_text = "insert into " & Variable.Einsatz_aktuell & "_Fahrzeuge (funkruf, Typ,  Status, Besatzung, Standort, Stadt, Ortswehr, Trägerfahrzeug, Kennzeichen, BOS, Bereitschaft, TrägerfahrzeugAnhänger, FMSkennung, BOSTyp, FMSAuswertung) values (?, ?, '2','','Wache', ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                        Befehl_werte = {Row.Cells(4).Value.ToString(), Row.Cells(3).Value.ToString(), Row.Cells(1).Value.ToString(), Row.Cells(2).Value.ToString(), CInt(Row.Cells(12).Value), Row.Cells(5).Value.ToString(), Row.Cells(9).Value.ToString(), Row.Cells(11).Value.ToString(), CInt(Row.Cells(13).Value), Row.Cells(10).Value.ToString(), Row.Cells(14).Value.ToString(), Row.Cells(15).Value.ToString()}
                        con_import.Close()
                        con_import.Open()
                        cmd_import.CommandText = Befehl_text
                        cmd_import.Parameters.Clear()
                        For Each Wert As Object In Befehl_werte
                            cmd_import.Parameters.AddWithValue("?", Wert)
                        Next
                        cmd_import.ExecuteNonQuery()
                        con_import.Close()
                    Next
                    ' After all rows are copied, DB_Update_Senden is called once with this string
                    ' and FMS_laden is called with "%" for both arguments.
                    Funkruf.DB_Update_Senden("fahrzeugübersicht/funkprotokoll")
                    FMS_laden("%", "%")

                Case "AB"
                    For Each Row As DataGridViewRow In DB_in_export_DGV.Rows()
                        ' Same mapping as the AB insert above, but the target is the current
                        ' operation's _AB table.
                        Befehl_text = "insert into " & Variable.Einsatz_aktuell & "_AB (AB, Home) values (?, ?)"
                        Befehl_werte = {Row.Cells(0).Value.ToString(), Row.Cells(4).Value.ToString()}
                        con_import.Close()
                        con_import.Open()
                        cmd_import.CommandText = Befehl_text
                        cmd_import.Parameters.Clear()
                        For Each Wert As Object In Befehl_werte
                            cmd_import.Parameters.AddWithValue("?", Wert)
                        Next
                        cmd_import.ExecuteNonQuery()
                        con_import.Close()
                    Next

                Case "Helfer"
                    Helfer_laden()

                Case "Funktion"
                    Funktion_laden()

                Case "Verbrauch"
                    Verbrauch_laden()
            End Select

            ' The grid row count equals the number of rows inserted, because a duplicate stops the
            ' handler before any insert.
            Dim info As New Info_Dialog(DB_in_export_DGV.Rows.Count.ToString() & " Datensätze erfolgreich importiert", Drawing.Color.Green) : info.Show()
            statistik_auslesen()
        Else
            'Daten exportieren

            con2.Close()
            con2.Open()
            ' The exported file gets the running program's version written into every row of its
            ' System table.
            cmd2.CommandText = "Update System set Version = '" & Application.ProductVersion & "'"
            cmd2.ExecuteNonQuery()
            con2.Close()

            Dim info As New Info_Dialog(DB_in_export_DGV.Rows.Count.ToString() & " Datensätze erfolgreich exportiert", Drawing.Color.Green) : info.Show()
        End If

        DB_Datenbankimport_Übersicht_PNL.Visible = False

    End Sub
    ''' <summary>
    ''' con2 is closed first because an OleDbConnection's connection string cannot be changed while
    ''' it is open; pfad is placed into the string as given.
    ''' </summary>
    Private Sub con_text2(ByVal pfad As String)
        con2.Close()
        con2.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pfad & " ;Persist Security Info=False;Jet OLEDB:Database Password=<DB_PASSWORT>"
        cmd2.Connection = con2
    End Sub

    ''' <summary>
    ''' Both radio buttons raise CheckedChanged when the choice switches, so this runs twice per
    ''' switch and ends in the state of the checked button. The combo box of the disabled side is
    ''' emptied.
    ''' </summary>
    Private Sub DB_RB_CheckedChanged(sender As Object, e As EventArgs) Handles DB_exportieren_RB.CheckedChanged, DB_importieren_RB.CheckedChanged
        '## RadioButtons für Import und Export

        If DB_exportieren_RB.Checked = True Then
            DB_Tabelle_export_GB.Enabled = True
            DB_Tabelle_import_GB.Enabled = False
            DB_importieren_CB.Text = ""
        Else
            DB_Tabelle_export_GB.Enabled = False
            DB_Tabelle_import_GB.Enabled = True
            DB_exportieren_CB.Text = ""
        End If

        ' Covers the state where neither button is checked, disabling both table groups.
        If DB_exportieren_RB.Checked = False And DB_importieren_RB.Checked = False Then
            DB_Tabelle_import_GB.Enabled = False
            DB_Tabelle_export_GB.Enabled = False
            DB_exportieren_CB.Text = ""
            DB_importieren_CB.Text = ""
        End If
    End Sub


    Private Sub DB_Tauschplattform_LL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles DB_Tauschplattform_LL.LinkClicked
        ' The browser is started only when Netzwerk.internet(False) returns True; otherwise the
        ' click does nothing.
        If Netzwerk.internet(False) = True Then
            Process.Start("http://tauschplattform.example/forum/viewforum.php?f=36")
        End If
    End Sub

    Private Sub DB_in_export_DGV_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DB_in_export_DGV.MouseClick
        '## Buttons freigeben
        If DB_in_export_DGV.SelectedRows.Count > 0 Then
            DB_Import_Löschen_BTN.Enabled = True
        Else
            DB_Import_Löschen_BTN.Enabled = False
        End If
    End Sub

    Private Sub DB_Import_Löschen_BTN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DB_Import_Löschen_BTN.Click
        ' Runs backwards because each RemoveAt shrinks SelectedRows; going from the last entry
        ' down keeps the remaining indexes valid.
        For x As Integer = DB_in_export_DGV.SelectedRows.Count - 1 To 0 Step -1
            DB_in_export_DGV.Rows.RemoveAt(DB_in_export_DGV.SelectedRows(x).Index)
        Next
        DB_in_export_DGV.ClearSelection()
        DB_Import_Löschen_BTN.Enabled = False
    End Sub

    Private Sub DB_im_export_abbruch_BTN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DB_im_export_abbruch_BTN.Click
        DB_Datenbankimport_Übersicht_PNL.Visible = False
    End Sub

    Private Sub DB_Tabelle_löschen_BTN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DB_Tabelle_löschen_BTN.Click
        If DB_importieren_CB.Text = "" Then
            Dim info As New Info_Dialog("Datenbanktabelle wählen", Drawing.Color.Red) : info.Show()
            Exit Sub
        End If

        ' Button2 (No) is the default, so pressing Enter does not drop the table.
        Dim dberfolg As DialogResult = MessageBox.Show("Soll die Datenbanktabelle " & DB_importieren_CB.Text & " gelöscht werden ?", "Datenbanktabelle " & DB_importieren_CB.Text & " löschen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If dberfolg = Windows.Forms.DialogResult.Yes Then
            con2.Close()
            con2.Open()
            ' The name from the combo box is dropped from con2's database, not from the main one.
            cmd2.CommandText = "DROP TABLE " & DB_importieren_CB.Text & ""
            cmd2.ExecuteNonQuery()
            con2.Close()

            Dim info As New Info_Dialog("Datenbanktabelle " & DB_importieren_CB.Text & " erfolgreich gelöscht", Drawing.Color.Green) : info.Show()
            ' Removes the dropped name from the list and resets the entry count label to "-".
            DB_importieren_CB.Items.Remove(DB_importieren_CB.Text)
            DB_importieren_CB.Text = ""
            DB_Import_Einträge_Anzahl_LBL.Text = "-"
        End If

    End Sub

#Region "Adminlog"
    ''' <summary>
    ''' Loads the log newest first by ID and colours the Info cell (column 3) by keywords. The
    ''' checks run in order, so a later keyword wins: text containing both "gelöscht" and "geändert"
    ''' ends up yellow.
    ''' </summary>
    Public Sub Adminlog_laden()
        Adminlog_DGV.Rows.Clear()

        con.Close()
        con.Open()
        cmd.CommandText = "select * from Adminlog order by ID desc"
        reader = cmd.ExecuteReader
        While reader.Read = True
            Adminlog_DGV.Rows.Add(reader("ID").ToString, reader("Datum").ToString, reader("Form").ToString, reader("Info").ToString, reader("Dispo").ToString)
        End While
        reader.Close()
        con.Close()

        For Each dgv_row As DataGridViewRow In Adminlog_DGV.Rows
            If dgv_row.Cells(3).Value.ToString.Contains("gelöscht") Then dgv_row.Cells(3).Style.BackColor = Color.Red
            If dgv_row.Cells(3).Value.ToString.Contains("geändert") Then dgv_row.Cells(3).Style.BackColor = Color.Yellow
            If dgv_row.Cells(3).Value.ToString.Contains("hinzugefügt") Then dgv_row.Cells(3).Style.BackColor = Color.LawnGreen
            If dgv_row.Cells(3).Value.ToString.Contains("Fehlversuche") Then dgv_row.Cells(3).Style.BackColor = Color.Orange
        Next

        Adminlog_zahl_LBL.Text = Adminlog_DGV.RowCount.ToString

        Adminlog_DGV.ClearSelection()

        ' The label holds the row count, so "0" means an empty log and disables delete-all.
        If Adminlog_zahl_LBL.Text = "0" Then
            Adminlog_allelöschen_BTN.Enabled = False
        Else
            Adminlog_allelöschen_BTN.Enabled = True
        End If
    End Sub

    Private Sub Adminlog_allelöschen_BTN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Adminlog_allelöschen_BTN.Click
        Dim antwort As DialogResult = MessageBox.Show("Wollen Sie ALLE Einträge wirklich löschen?", "Adminlog löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If antwort = Windows.Forms.DialogResult.Yes Then
            '### Abfrage Adminrechte ###
            Dim A As New Anmelden("Konfigurator", 0) : A.ShowDialog()
            ' Only the exact result string "False" blocks deletion; any other result lets it
            ' continue.
            If A.Result() = "False" Then Dim info As New Info_Dialog("Löschen aller Einträge ist nicht möglich", Drawing.Color.Red) : info.Show() : Exit Sub

            Dim anz As Integer = 0
            con.Close()
            con.Open()
            cmd.CommandText = "delete from Adminlog"
            ' ExecuteNonQuery returns the number of deleted rows. The log entry is written only
            ' when that number is above zero, after the delete, so the new entry survives and
            ' shows in the reload.
            anz = cmd.ExecuteNonQuery()
            If anz > 0 Then
                Dim info As New Info_Dialog("Es wurden " & anz & " Einträge gelöscht", Drawing.Color.Red) : info.Show()
                Log.Adminlog(Me.Name, "Adminlog  " & anz & "  Einträge gelöscht.")
            End If
            con.Close()

            '##Adminlog neu laden
            Adminlog_laden()
        End If
    End Sub

#End Region

#Region "Straßenverzeichnis"

    ''' <summary>
    ''' Fills the grid from the whole table and gives each of the three combo boxes the distinct
    ''' non-empty values of one column; Contains is checked for every record read.
    ''' </summary>
    Private Sub Straßenverzeichnis_Laden()
        Straßenverzeichnis_DGV.Rows.Clear()

        Straße_CB.Items.Clear()
        Ort_CB.Items.Clear()
        Ortsteil_CB.Items.Clear()

        con.Close()
        con.Open()
        cmd.CommandText = "select * from Straßenverzeichnis"
        reader = cmd.ExecuteReader
        While reader.Read = True
            ' The grid columns are ID, Straße, Ortsteil and Stadt, while the combo boxes are
            ' filled from Straße, Ortsteil and Stadt separately.
            Straßenverzeichnis_DGV.Rows.Add(reader("ID").ToString, reader("Straße").ToString, reader("Ortsteil").ToString, reader("Stadt").ToString)

            If reader("Straße").ToString <> "" And Not Straße_CB.Items.Contains(reader("Straße").ToString) Then
                Straße_CB.Items.Add(reader("Straße").ToString)
            End If
            If reader("Ortsteil").ToString <> "" And Not Ortsteil_CB.Items.Contains(reader("Ortsteil").ToString) Then
                Ortsteil_CB.Items.Add(reader("Ortsteil").ToString)
            End If
            If reader("Stadt").ToString <> "" And Not Ort_CB.Items.Contains(reader("Stadt").ToString) Then
                Ort_CB.Items.Add(reader("Stadt").ToString)
            End If
        End While
        reader.Close()
        con.Close()
        Straßenverzeichnis_DGV.ClearSelection()
    End Sub

    Private Sub Straßenverzeichnis_Neu_Menü_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Straßenverzeichnis_Neu_Menü.Click
        ' modus is set to "New" before the panel is shown, and the button is relabelled to
        ' "Hinzufügen".
        modus = "New"
        Straße_var_BTN.Text = "Hinzufügen"
        Straßenbearbeitung_PNL.Visible = True
    End Sub

#End Region

End Class
