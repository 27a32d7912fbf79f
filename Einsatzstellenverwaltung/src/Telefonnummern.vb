' Manages a phone book kept in an OleDb database: Telefon entries are listed grouped by
' organisation, shown in detail, added, edited, deleted and printed. On request, Objektverzeichnis
' entries that do not have all four number columns empty are mixed in, but only for viewing. All
' database work shares con and cmd; each query path closes and reopens the connection and clears
' parameters before setting new SQL, and the connection string comes from Funkruf and is refreshed
' when Funkruf raises update_DB_Pfad. The list view is the hub: every row keeps organisation,
' name, ID, Art and Ort at fixed subitem positions, and the detail, edit, delete and print paths
' read the selected row from there. The string modus switches the shared edit panel between adding
' ("New"), changing ("change") and viewing ("read"); it must be set before Datensatz_ändern_laden
' runs, and leeren returns the form to viewing.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Public Class Telefonnummern
    ''' <summary>
    ''' Takes "read", "New" or "change"; variabel_Click only writes to the database in the last two,
    ''' so in "read" the save button does nothing.
    ''' </summary>
    Dim modus As String = "read"
    ''' <summary>
    ''' Shared by every query in the form; cmd is bound to this connection in db_connection.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Reassigned for each query and always closed before con is closed again.
    ''' </summary>
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Name of the record as it was loaded for editing; variabel_Click compares it with the edited
    ''' name to decide whether the log entry reports a rename.
    ''' </summary>
    Dim alter_Name As String = ""
    Private Sub Telefonnummern_Load(sender As Object, e As EventArgs) Handles Me.Load
        mehrfachverwendet.Tasten_durchlassen(Filter_Name_CB, Filter_Gruppe_CB)
        ' Subscribes to the shared Funkruf events so that login changes and a new database path
        ' reach this open form; FormClosed removes both handlers again.
        AddHandler Funkruf.angemeldet_event, AddressOf angemeldet
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        ' Must run before Nummern_laden, because the connection has no connection string until
        ' db_connection sets it.
        db_connection()
        angemeldet()
        Nummern_laden()
        Dim Farbe As Color = Funkruf.Pflichtfeldbackground
        Pflichtfelder_einfärben(Farbe)
    End Sub

    ''' <summary>
    ''' Without removing the handlers, the shared Funkruf events would still hold and call into this
    ''' closed form.
    ''' </summary>
    Private Sub Telefonnummern_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.angemeldet_event, AddressOf angemeldet
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    ''' <summary>
    ''' Setting ConnectionString is only allowed while con is closed, which is the state every query
    ''' path leaves it in.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    ''' <summary>
    ''' The menu is shown only to a logged-in user, and deleting all entries is enabled only when
    ''' Funkruf.Konfigurator is set; otherwise a tooltip gives the reason.
    ''' </summary>
    Private Sub angemeldet()
        If Funkruf.angemeldet = True Then
            TelMenüStrip.Visible = True
            If Funkruf.Konfigurator Then
                ALLEEinträgeLöschenToolStripMenuItem.Enabled = True
                ALLEEinträgeLöschenToolStripMenuItem.ToolTipText = Nothing
            Else
                ALLEEinträgeLöschenToolStripMenuItem.ToolTipText = "Sie haben keine Berechtigung, diese Aktion auszuführen!"
                ALLEEinträgeLöschenToolStripMenuItem.Enabled = False
            End If
        Else
            TelMenüStrip.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the list, the groups and the filter and search combo boxes from the database; with
    ''' Objekte set, object entries from Objektverzeichnis are added to the phone numbers.
    ''' </summary>
    Sub Nummern_laden(Optional Objekte As Boolean = False)

        ' All four controls are refilled below from the rows read, so stale entries from an
        ' earlier load must go first.
        Nummern_LV.Items.Clear()
        Filter_Name_CB.Items.Clear()
        Online_suchen_Name_CB.Items.Clear()
        Online_suchen_Ort_CB.Items.Clear()

        Dim Item As ListViewItem
        con.Close()
        con.Open()
        ' An earlier command may have left an ID parameter behind; these SELECTs have no
        ' placeholders.
        cmd.Parameters.Clear()
        If Not Objekte Then
            ' The constant column Art tags each row with its source table; the delete, edit and
            ' detail paths check it to keep object entries read-only.
            cmd.CommandText = "select [Name],[Telefon],[Ort],[ID],[Organisation],""Telefon"" AS Art FROM [Telefon] order by Name "
        Else
            ' The second SELECT maps Objekt to Name and Objektart to Organisation so both tables
            ' fit one column list; ORDER BY Name sorts the combined result, and UNION drops rows
            ' that are identical in all six columns.
            cmd.CommandText = "SELECT [Name],[Telefon],[Ort],[ID],[Organisation],""Telefon"" AS Art FROM [Telefon] UNION SELECT [Objekt],[Telefon],[Ort],[ID],[Objektart],""Objekt"" AS Art FROM [Objektverzeichnis] where (Telefon = '' and Telefon2 = '' and Handy = '' and Fax = '' ) = false order by Name"
        End If

        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        While reader.Read()
            ' Subitem layout that other methods rely on: 0 Organisation (the item text), 1 Name, 2
            ' ID, 3 Art, 4 Ort.
            Item = New ListViewItem(reader("Organisation").ToString)
            Item.SubItems.Add(reader("Name").ToString)
            Item.SubItems.Add(reader("ID").ToString)
            Item.SubItems.Add(reader("Art").ToString)
            Item.SubItems.Add(reader("Ort").ToString)
            ' Every name goes into the name filter, duplicates included, while the two
            ' online-search combos receive each non-empty organisation and place only once.
            Filter_Name_CB.Items.Add(reader("Name").ToString)
            If Not reader("Ort").ToString = "" And Online_suchen_Ort_CB.Items.Contains(reader("Ort").ToString) = False Then Online_suchen_Ort_CB.Items.Add(reader("Ort").ToString)
            If Not reader("Organisation").ToString = "" And Online_suchen_Name_CB.Items.Contains(reader("Organisation").ToString) = False Then Online_suchen_Name_CB.Items.Add(reader("Organisation").ToString)
            Nummern_LV.Items.Add(Item)
        End While
        reader.Close()
        con.Close()

        ' Groups are rebuilt only when rows were loaded; each item is then put into the group
        ' whose header equals its organisation.
        If Nummern_LV.Items.Count > 0 Then
            groups_erstellen()
            For Each Item In Nummern_LV.Items
                ' Falls back to group 0 if no header matches; groups_erstellen creates a group for
                ' every organisation present, so a match is normally found. Example: organisations
                ' A, B, A give groups A=0 and B=1, and the third item goes to group 0.
                Dim gruppe As Integer = 0
                For index As Integer = 0 To Nummern_LV.Groups.Count - 1
                    If Nummern_LV.Groups(index).Header.ToString = Item.SubItems(0).Text Then
                        gruppe = index
                        Exit For
                    End If
                Next
                Item.Group = Nummern_LV.Groups(gruppe)
            Next


        End If



    End Sub
    'spielt mit den Gruppen im Telefonbuch rum
    Sub groups_erstellen()
        'Gruppen leeren
        Nummern_LV.Groups.Clear()
        ' The group filter is refilled in step with the groups, so it lists the organisations in
        ' order of first appearance in the list.
        Filter_Gruppe_CB.Items.Clear()
        'Erste Datensammeln Gruppen erstellen
        For Each Item As ListViewItem In Nummern_LV.Items
            ' Set once the organisation already has a group, so each distinct organisation text,
            ' the empty one included, yields exactly one group.
            Dim _vorhanden As Boolean = False
            Dim string1 As String = Item.SubItems(0).Text.ToString
            For Each Gruppe As ListViewGroup In Nummern_LV.Groups
                If Gruppe.Header = string1 Then
                    _vorhanden = True
                    Exit For
                End If
            Next
            If Not _vorhanden Then
                Nummern_LV.Groups.Add(New ListViewGroup(string1, string1))
                Filter_Gruppe_CB.Items.Add(string1)
            End If

        Next
    End Sub
    ''' <summary>
    ''' Prepares the edit panel: fills the organisation choices and, unless modus is "New", loads
    ''' the selected Telefon row into the fields.
    ''' </summary>
    Sub Datensatz_ändern_laden()
        organisation_CB.Items.Clear()
        Dim item As String
        con.Close()
        con.Open()

        cmd.Parameters.Clear()
        ' The choices come from Telefon only, each distinct value once, in the order the rows are
        ' returned.
        cmd.CommandText = "select Organisation from Telefon"
        reader = cmd.ExecuteReader
        While reader.Read
            If organisation_CB.Items.Contains(reader("Organisation").ToString) = False Then
                item = organisation_CB.Items.Add(reader("Organisation").ToString).ToString
            End If
        End While
        reader.Close()
        con.Close()
        'Organisationen, die standartmäßg alphabetisch später kommen und vielleicht fehlen könnten
        If organisation_CB.Items.Contains("Krankenhäuser") = False Then
            ' Appended at the end when absent, so it is offered even if no entry uses it yet.
            item = organisation_CB.Items.Add("Krankenhäuser").ToString
        End If

        ' Needs a selected list item, because the ID is read from SelectedItems(0);
        ' ÄndernToolStripMenuItem_Click only calls this after checking for a selection.
        If modus <> "New" Then
            con.Close()
            con.Open()
            cmd.CommandText = "select * from Telefon where ID = ?"
            cmd.Parameters.Clear()
            ' The ID comes from subitem 2 as text, so the parameter is passed as a string.
            cmd.Parameters.AddWithValue("ID", Nummern_LV.SelectedItems(0).SubItems(2).Text)
            reader = cmd.ExecuteReader
            While reader.Read
                organisation_CB.Text = reader("Organisation").ToString
                Name_TXT.Text = reader("Name").ToString
                ' Kept apart from Name_TXT, which the user may change before saving.
                alter_Name = reader("Name").ToString
                Tel1_TXT.Text = reader("Telefon").ToString
                Tel2_TXT.Text = reader("Telefon2").ToString
                Handy_TXT.Text = reader("Handy").ToString
                Fax_TXT.Text = reader("Fax").ToString
                E_Mail_TXT.Text = reader("EMail").ToString
                Straße_TXT.Text = reader("Straße").ToString
                Hausnummer_TXT.Text = reader("Hausnummer").ToString
                Ort_TXT.Text = reader("Ort").ToString
                PLZ_TXT.Text = reader("PLZ").ToString
                Bemerkung_TXT.Text = reader("Bemerkung").ToString
            End While
            reader.Close()
            con.Close()
        End If
    End Sub
    ''' <summary>
    ''' Paints the two required fields in the given colour; if that colour is the normal window
    ''' colour, they get the control and form background instead so they still differ from the
    ''' optional fields.
    ''' </summary>
    Private Sub Pflichtfelder_einfärben(ByRef _background As Color)
        Name_TXT.BackColor = _background
        organisation_CB.BackColor = _background
        If _background = SystemColors.Window Then
            Name_TXT.BackColor = SystemColors.Control
            organisation_CB.BackColor = Me.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Opens the edit panel for a new entry; Ort, Straße, Hausnummer and PLZ are not cleared here,
    ''' since leeren clears them after every save or cancel.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem.Click
        modus = "New"
        Verwaltung_PNL.Visible = True
        Ansicht_PNL.Visible = False
        variabel.Text = "Hinzufügen"
        Filter_GB.Enabled = False
        Online_suchen_GB.Enabled = False
        Name_TXT.Text = ""
        organisation_CB.Text = ""
        Tel1_TXT.Text = ""
        Tel2_TXT.Text = ""
        Handy_TXT.Text = ""
        Bemerkung_TXT.Text = ""
        Fax_TXT.Text = ""
        E_Mail_TXT.Text = ""
        ' modus is already "New" at this point, so only the organisation choices are loaded and no
        ' record is read.
        Datensatz_ändern_laden()
    End Sub

    ''' <summary>
    ''' Object entries are refused because they belong to Objektverzeichnis; for phone entries the
    ''' list and delete item are disabled so that the selection read by variabel_Click for the
    ''' update ID stays the same while editing.
    ''' </summary>
    Private Sub ÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÄndernToolStripMenuItem.Click
        If Nummern_LV.SelectedItems.Count = 0 Then
            Dim hinweis As New Info_Dialog("Erst Telefonnummer wählen und dann auf ""ändern""", Color.Red)
            hinweis.Show()
        Else
            If Nummern_LV.SelectedItems(0).SubItems(3).Text = "Objekt" Then
                Dim hinweis As New Info_Dialog("Bitte über ""Objektverzeichnis"" ändern", Color.Red)
                hinweis.Show()
            Else
                modus = "change"
                Verwaltung_PNL.Visible = True
                Ansicht_PNL.Visible = False
                variabel.Text = "Ändern"
                Filter_GB.Enabled = False
                Online_suchen_GB.Enabled = False
                Nummern_LV.Enabled = False
                LöschenToolStripMenuItem.Enabled = False
                Datensatz_ändern_laden()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected Telefon row by its ID after a confirmation; object entries are turned
    ''' away like in ÄndernToolStripMenuItem_Click.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        If Nummern_LV.SelectedItems.Count = 0 Then
            Dim hinweis As New Info_Dialog("Erst Telefonnummer auswählen und dann auf ""löschen"" klicken ", Color.Red)
            hinweis.Show()
        Else

            If Nummern_LV.SelectedItems(0).SubItems(3).Text = "Objekt" Then
                Dim hinweis As New Info_Dialog("Bitte über ""Objektverzeichnis"" löschen", Color.Red)
                hinweis.Show()
            Else
                ' Answering No leaves the database untouched.
                If MsgBox("Wollen Sie den ausgewählten Eintrag " & Nummern_LV.SelectedItems(0).SubItems(1).Text & " wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Else
                    con.Close()
                    con.Open()
                    cmd.CommandText = "delete from Telefon where ID = ? "
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("ID", Nummern_LV.SelectedItems(0).SubItems(2).Text)
                    cmd.ExecuteNonQuery()
                    Dim Info As New Info_Dialog("Es wurde ein Datensatz gelöscht", Color.Green)
                    Info.Show()
                    con.Close()
                    ' The log text is read from the still-selected item; it must happen before
                    ' Nummern_laden, which clears the list and with it the selection.
                    Adminlog(Me.Name.ToString, "Telefonnummer " & Nummern_LV.SelectedItems(0).SubItems(1).Text & " gelöscht")
                    Funkruf.DB_Update_Senden("Telefonbuch")
                    ' Reloads with the current Objekte filter, so the view keeps showing or hiding
                    ' object entries as before.
                    Nummern_laden(Filter_Objekte_CB.Checked)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires organisation, name and at least one of Telefon, Telefon2 or Handy; Fax does not
    ''' count. Each missing field is painted red, and the TextChanged handlers below clear that mark
    ''' once text is entered.
    ''' </summary>
    Private Sub variabel_Click(sender As Object, e As EventArgs) Handles variabel.Click
        If organisation_CB.Text = "" Or Name_TXT.Text = "" Or (Tel1_TXT.Text = "" And Tel2_TXT.Text = "" And Handy_TXT.Text = "") Then
            Dim hinweis As New Info_Dialog("Eingaben überprüfen", Color.Red)
            hinweis.Show()
            If organisation_CB.Text = "" Then organisation_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            If Name_TXT.Text = "" Then Name_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            If Tel1_TXT.Text = "" And Tel2_TXT.Text = "" And Handy_TXT.Text = "" Then
                Tel1_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                Tel2_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                Handy_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If

        Else
            ' Checked only after the required fields are present; the entry is not saved while the
            ' name contains "/".
            If Name_TXT.Text.Contains("/") Then
                Name_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                Dim Infoline As New Info_Dialog("Das verwendete Zeichen "" / "" darf nicht verwendet werden", Color.Red)
                Infoline.Show()
                Exit Sub
            End If
            ' The only e-mail check is the presence of "@"; an empty address is allowed.
            If E_Mail_TXT.Text <> "" And E_Mail_TXT.Text.Contains("@") = False Then
                Dim infoline1 As New Info_Dialog("E-Mail Adresse überprüfen", Color.Red)
                infoline1.Show()
                E_Mail_TXT.Focus()
                Exit Sub
            End If
            ' The detail view shows the remark "Objekt" for object entries, so a phone entry with
            ' the same remark could not be told apart there.
            If Bemerkung_TXT.Text = "Objekt" Then
                Dim infoline2 As New Info_Dialog("Bemerkung ""Objekt"" kann nicht verwendet werden", Color.Red)
                infoline2.Show()
                Exit Sub
            End If
            Dim Ergebnis As Integer
            If modus = "New" Then
                con.Close()
                con.Open()
                ' OleDb placeholders are matched by position, not by name, so the AddWithValue
                ' calls must follow the column order of this list.
                cmd.CommandText = "insert into Telefon (Organisation, Name, Telefon, Telefon2, Handy, Bemerkung, Fax, Ort, Straße, Hausnummer, PLZ, EMail) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("Organisation", organisation_CB.Text)
                cmd.Parameters.AddWithValue("Name", Name_TXT.Text)
                cmd.Parameters.AddWithValue("Telefon", Tel1_TXT.Text)
                cmd.Parameters.AddWithValue("Telefon2", Tel2_TXT.Text)
                cmd.Parameters.AddWithValue("Handy", Handy_TXT.Text)
                cmd.Parameters.AddWithValue("Bemerkung", Bemerkung_TXT.Text)
                cmd.Parameters.AddWithValue("Fax", Fax_TXT.Text)
                cmd.Parameters.AddWithValue("Ort", Ort_TXT.Text)
                cmd.Parameters.AddWithValue("Straße", Straße_TXT.Text)
                cmd.Parameters.AddWithValue("Hausnummer", Hausnummer_TXT.Text)
                cmd.Parameters.AddWithValue("PLZ", PLZ_TXT.Text)
                cmd.Parameters.AddWithValue("EMail", E_Mail_TXT.Text)
                Ergebnis = cmd.ExecuteNonQuery
                If Ergebnis > 0 Then
                    MsgBox("Es wurde ein Datensatz eingefügt")
                    Dim Info As New Info_Dialog("Es wurde ein Datensatz eingefügt", Color.Green)
                    Info.Show()
                End If
                Adminlog(Me.Name.ToString, "Telefonnummer " & Name_TXT.Text & " hinzugefügt")
            End If

            ' Same positional rule as the insert; the ID for WHERE is added last because its
            ' placeholder comes last.
            If modus = "change" Then
                con.Close()
                con.Open()
                cmd.CommandText = "update Telefon set Organisation = ?, Name = ?, Telefon = ?,  Telefon2 = ?, Handy = ?, Bemerkung = ?, Fax = ?, Ort = ?, Straße = ? , Hausnummer = ?, PLZ = ?, EMail = ? where ID = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("Organisation", organisation_CB.Text)
                cmd.Parameters.AddWithValue("Name", Name_TXT.Text)
                cmd.Parameters.AddWithValue("Telefon", Tel1_TXT.Text)
                cmd.Parameters.AddWithValue("Telefon2", Tel2_TXT.Text)
                cmd.Parameters.AddWithValue("Handy", Handy_TXT.Text)
                cmd.Parameters.AddWithValue("Bemerkung", Bemerkung_TXT.Text)
                cmd.Parameters.AddWithValue("Fax", Fax_TXT.Text)
                cmd.Parameters.AddWithValue("Ort", Ort_TXT.Text)
                cmd.Parameters.AddWithValue("Straße", Straße_TXT.Text)
                cmd.Parameters.AddWithValue("Hausnummer", Hausnummer_TXT.Text)
                cmd.Parameters.AddWithValue("PLZ", PLZ_TXT.Text)
                cmd.Parameters.AddWithValue("EMail", E_Mail_TXT.Text)
                ' Still the record loaded for editing, because the list stays disabled until
                ' leeren runs.
                cmd.Parameters.AddWithValue("ID", Nummern_LV.SelectedItems(0).SubItems(2).Text)
                Ergebnis = cmd.ExecuteNonQuery
                If Ergebnis > 0 Then
                    Dim Info As New Info_Dialog("Datensatz geändert", Color.Green)
                    Info.Show()
                End If
                ' Example: an entry loaded as "Wache 1" and saved as "Wache 2" is logged as
                ' changed from the list name into "Wache 2"; if the name is unchanged, only the
                ' change is logged.
                If alter_Name.ToString <> Name_TXT.Text Then
                    Adminlog(Me.Name.ToString, "Telefonnummer " & Nummern_LV.SelectedItems(0).SubItems(1).Text & " in " & Name_TXT.Text & " geändert")
                Else
                    Adminlog(Me.Name.ToString, "Telefonnummer " & Nummern_LV.SelectedItems(0).SubItems(1).Text & " geändert")
                End If
            End If
            ' Runs after a successful insert or update; leeren afterwards closes the edit panel
            ' and sets modus back to "read".
            Funkruf.DB_Update_Senden("Telefonbuch")
            Nummern_laden(Filter_Objekte_CB.Checked)
            leeren()
            ' The statistics are refreshed only while the Konfiguration form exists.
            If Konfiguration.Created = True Then Konfiguration.statistik_auslesen()
        End If
    End Sub

    Private Sub Abbrechen_Click(sender As Object, e As EventArgs) Handles Abbrechen.Click
        leeren()
    End Sub

    ''' <summary>
    ''' Fills the detail labels from the row's source table; drucken_BTN_Click and the print handler
    ''' read these labels rather than the database.
    ''' </summary>
    Private Sub Telefonnummernbox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Nummern_LV.SelectedIndexChanged
        If Nummern_LV.SelectedItems.Count > 0 Then
            con.Close()
            con.Open()
            ' Art decides which table holds the row. Object rows have no Organisation, Name,
            ' Bemerkung or EMail, so below they read Objektart and Objekt, show the fixed remark
            ' "Objekt" and no e-mail address.
            If Nummern_LV.SelectedItems(0).SubItems(3).Text <> "Objekt" Then
                cmd.CommandText = "select * from Telefon where ID = ?"
            Else
                cmd.CommandText = "select * from Objektverzeichnis where ID = ?"
            End If
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("ID", Nummern_LV.SelectedItems(0).SubItems(2).Text)
            reader = cmd.ExecuteReader()
            While reader.Read()
                Nummer1_LBL.Text = reader("Telefon").ToString
                Nummer2_LBL.Text = reader("Telefon2").ToString
                Handy_LBL.Text = reader("Handy").ToString
                Fax_LBL.Text = reader("Fax").ToString
                ' Street and house number are joined with a space, so with both empty the label
                ' holds a single space.
                Straße_LBL.Text = reader("Straße").ToString & " " & reader("Hausnummer").ToString & ""
                Ort_LBL.Text = reader("Ort").ToString
                PLZ_LBL.Text = reader("PLZ").ToString
                If Nummern_LV.SelectedItems(0).SubItems(3).Text = "Objekt" Then
                    Gruppe_LBL.Text = reader("Objektart").ToString
                    Name_LBL.Text = reader("Objekt").ToString
                    Bemerkung_LBL.Text = "Objekt"
                    E_Mail_LBL.Text = ""
                Else
                    Gruppe_LBL.Text = reader("Organisation").ToString
                    Name_LBL.Text = reader("Name").ToString
                    Bemerkung_LBL.Text = reader("Bemerkung").ToString
                    E_Mail_LBL.Text = reader("EMail").ToString
                End If
            End While
            reader.Close()
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Deletes every Telefon row, but only after a confirmation whose default button is No and a
    ''' successful Konfigurator login.
    ''' </summary>
    Private Sub ALLEEinträgeLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ALLEEinträgeLöschenToolStripMenuItem.Click
        If MessageBox.Show("Wollen Sie ALLE Einträge des Telefonbuchs wirklich löschen?", "Telefonbuch löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim Anmeldebox As New Anmelden("Konfigurator", 0)
            Anmeldebox.ShowDialog()

            ' The login dialog reports its outcome as the string "False" on failure; any other
            ' value goes on to the delete.
            If Anmeldebox.Result = "False" Then
                Dim Infoline As New Info_Dialog("Das Löschen aller Telefonnummern ist nicht möglich", Color.Red)
                Infoline.Show()
                Exit Sub
            Else
                Dim Anzahl As Integer = 0
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                ' Only Telefon is emptied; Objektverzeichnis rows stay and still appear when the
                ' Objekte filter is on.
                cmd.CommandText = "delete from Telefon"
                Anzahl = cmd.ExecuteNonQuery
                ' ExecuteNonQuery returns the number of rows deleted, which is shown; with nothing
                ' deleted the list is not reloaded.
                If Anzahl > 0 Then
                    Dim Infoline As New Info_Dialog("Es wurden " & Anzahl & " Telefonbucheinträge gelöscht", Color.Green)
                    Infoline.Show()
                    Nummern_laden(Filter_Objekte_CB.Checked)
                End If
                con.Close()
                Adminlog(Me.Name.ToString, "Alle Telefonnummern gelöscht")
            End If
        End If
        ' The statistics refresh and the reset of modus happen only while the Konfiguration form
        ' exists.
        If Konfiguration.Created = True Then
            Konfiguration.statistik_auslesen()
            modus = "read"
        End If
    End Sub
    ''' <summary>
    ''' Lets through only the digits 0 to 9 and Backspace, so characters such as "+", spaces or "/"
    ''' cannot be typed into number fields.
    ''' </summary>
    Private Sub TelTxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Handy_TXT.KeyPress, Fax_TXT.KeyPress, Tel1_TXT.KeyPress, Tel2_TXT.KeyPress
        'lässt nur Zahlen und Backspace zu.
        If "1234567890".Contains(e.KeyChar) = False And e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TelTXT_TextChanged(sender As Object, e As EventArgs) Handles Handy_TXT.TextChanged, Tel1_TXT.TextChanged, Tel2_TXT.TextChanged
        ' And binds tighter than Or, so this reads as three separate "has text and is still red"
        ' tests. Example: after a failed save all three fields are red; typing into Handy alone
        ' meets the third test and resets all three, since one number is enough.
        If Tel1_TXT.Text <> "" And Tel1_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Or Tel2_TXT.Text <> "" And Tel2_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Or Handy_TXT.Text <> "" And Handy_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Tel1_TXT.BackColor = Funkruf.Pflichtfeldbackground
            Tel2_TXT.BackColor = Funkruf.Pflichtfeldbackground
            Handy_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Name_TXT_TextChanged(sender As Object, e As EventArgs) Handles Name_TXT.TextChanged
        If Name_TXT.Text <> "" And Name_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Name_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' Handles both choosing from the list and typing, since either fills the required
    ''' organisation.
    ''' </summary>
    Private Sub organisation_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles organisation_CB.SelectedIndexChanged, organisation_CB.TextChanged
        If organisation_CB.Text <> "" And organisation_CB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            organisation_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' Straße and Ort are not required fields, so they go back to the plain window colour; only
    ''' PLZ_BTN_Click marks them red.
    ''' </summary>
    Private Sub Straße_TXT_TextChanged(sender As Object, e As EventArgs) Handles Straße_TXT.TextChanged
        If Straße_TXT.Text <> "" And Straße_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Straße_TXT.BackColor = SystemColors.Window
        End If
    End Sub
    Private Sub Ort_TXT_TextChanged(sender As Object, e As EventArgs) Handles Ort_TXT.TextChanged
        If Ort_TXT.Text <> "" And Ort_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Ort_TXT.BackColor = SystemColors.Window
        End If
    End Sub
    ''' <summary>
    ''' Clears all edit fields and their red marks, swaps the edit panel for the detail view,
    ''' re-enables the list, filters and delete item, and sets modus to "read".
    ''' </summary>
    Private Sub leeren()
        organisation_CB.Text = ""
        Name_TXT.Text = ""
        Tel1_TXT.Text = ""
        Tel2_TXT.Text = ""
        Handy_TXT.Text = ""
        Bemerkung_TXT.Text = ""
        Fax_TXT.Text = ""
        Ort_TXT.Text = ""
        Straße_TXT.Text = ""
        Hausnummer_TXT.Text = ""
        PLZ_TXT.Text = ""
        E_Mail_TXT.Text = ""
        Tel1_TXT.BackColor = SystemColors.Window
        Tel2_TXT.BackColor = SystemColors.Window
        Handy_TXT.BackColor = SystemColors.Window
        Ort_TXT.BackColor = SystemColors.Window
        Straße_TXT.BackColor = SystemColors.Window
        Verwaltung_PNL.Visible = False
        Ansicht_PNL.Visible = True
        Filter_GB.Enabled = True
        Online_suchen_GB.Enabled = True
        Nummern_LV.Enabled = True
        LöschenToolStripMenuItem.Enabled = True
        modus = "read"
    End Sub
    ''' <summary>
    ''' Enter in Straße or Ort first tries to complete the address without a dialog.
    ''' </summary>
    Private Sub Ort_TXT_KeyDown(sender As Object, e As KeyEventArgs) Handles Ort_TXT.KeyDown, Straße_TXT.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            straßenverzeichnis_aufrufen(True)
        End If
    End Sub
    Private Sub Straße_Ort(sender As Object, e As MouseEventArgs) Handles Ort_TXT.MouseDoubleClick, Straße_TXT.MouseDoubleClick
        straßenverzeichnis_aufrufen(False)
    End Sub
    ''' <summary>
    ''' With autocomplete, the street directory dialog opens only if completion fails; without it,
    ''' the dialog always opens.
    ''' </summary>
    Sub straßenverzeichnis_aufrufen(ByVal autocomplete As Boolean)
        Dim straßenverzeichnis As New Straßenverzeichnis
        straßenverzeichnis.Straße = Straße_TXT.Text
        straßenverzeichnis.Stadt = Ort_TXT.Text
        If (autocomplete And Not straßenverzeichnis.Check_Autovervollständigung()) Or Not autocomplete Then
            straßenverzeichnis.ShowDialog(Me)
        End If

        ' Takes the result only when both street and place are filled, so cancelling or a partial
        ' result leaves the fields as they were.
        If straßenverzeichnis.Stadt <> "" And straßenverzeichnis.Straße <> "" Then
            Ort_TXT.Text = straßenverzeichnis.Stadt
            Straße_TXT.Text = straßenverzeichnis.Straße
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its values were read.
        straßenverzeichnis.Dispose()
    End Sub

    Private Sub PLZ_BTN_Click(sender As Object, e As EventArgs) Handles PLZ_BTN.Click
        ' Looks up the postal code only when a connection is available and both street and place
        ' are entered; the current PLZ is passed along, and the result replaces the field.
        If Netzwerk.internet(False) = True Then
            If Straße_TXT.Text <> "" And Ort_TXT.Text <> "" Then
                PLZ_TXT.Text = Geocoding.PLZ_suchen(Straße_TXT.Text, Ort_TXT.Text, PLZ_TXT.Text)
            Else
                Dim hinweis As Info_Dialog = New Info_Dialog("Straße / Ort eingeben", Color.Red)
                hinweis.Show()
                If Ort_TXT.Text = "" Then Ort_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                If Straße_TXT.Text = "" Then Straße_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
        End If
    End Sub
    Private Sub Filter_Objekte_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Objekte_CB.CheckedChanged
        ' Reloads the list with or without object entries to match the checkbox.
        If Filter_Objekte_CB.Checked Then
            Nummern_laden(True)
        Else
            Nummern_laden()
        End If
    End Sub

    Private Sub Filter_Objekte_LBL_Click(sender As Object, e As EventArgs) Handles Filter_Objekte_LBL.Click
        If Not Filter_Objekte_CB.Checked Then
            ' Toggling the checkbox raises CheckedChanged, which does the reload.
            Filter_Objekte_CB.Checked = True
        Else
            Filter_Objekte_CB.Checked = False
        End If
    End Sub

    Private Sub Filter_Name_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Filter_Name_CB.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' FindItemWithText with one argument also searches subitems and matches on prefix, so
            ' a name finds its row although the item text is the organisation. It returns the
            ' first match; a text that matches no row finds nothing.
            Dim gefunden As ListViewItem = Nummern_LV.FindItemWithText(Filter_Name_CB.Text)
            If gefunden IsNot Nothing Then
                gefunden.Selected = True
                gefunden.EnsureVisible()
            End If
        End If
    End Sub
    Private Sub Filter_Grupe_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Filter_Gruppe_CB.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' The item text is the organisation, so this scrolls to the first entry whose group
            ' starts with the typed text, if one does. Nothing is selected.
            Dim gefunden As ListViewItem = Nummern_LV.FindItemWithText(Filter_Gruppe_CB.Text)
            If gefunden IsNot Nothing Then gefunden.EnsureVisible()
        End If
    End Sub
    Private Sub Online_suchen_BTN_Click(sender As Object, e As EventArgs) Handles Online_suchen_BTN.Click
        ' Opens an online directory search in the default browser with name and place URL-encoded
        ' as path parts, then clears both fields; both must be filled.
        If Netzwerk.internet(False) = True Then
            If Online_suchen_Name_CB.Text <> "" And Online_suchen_Ort_CB.Text <> "" Then
                Process.Start("http://www.dastelefonbuch.de/Firmen/" & Netzwerk.URLEncode(Online_suchen_Name_CB.Text) & "/" & Netzwerk.URLEncode(Online_suchen_Ort_CB.Text))
                Online_suchen_Name_CB.Text = ""
                Online_suchen_Ort_CB.Text = ""
            Else
                Dim hinweis As Info_Dialog = New Info_Dialog("Eingaben überprüfen", Color.Red)
                hinweis.Show()
            End If
        End If
    End Sub

    Private Sub drucken_BTN_Click(sender As Object, e As EventArgs) Handles drucken_BTN.Click
        ' Prints the entry currently shown in the detail labels, which the selection handler
        ' filled.
        If Nummern_LV.SelectedItems.Count = 0 Then
            Dim hinweis As New Info_Dialog("Telefonnummer wählen und dann auf ""Drucken""", Color.Red)
            hinweis.Show()
        Else

            ' Becomes the print job's name, taken from the shown entry's name.
            Dim druckertext As String = Name_LBL.Text

            '===AUTMATISCHES DRUCKEN===
            'ohne Dialog direkt den Standarddrucker auswählen
            If CBool(XML_Verarbeitung.XML_lesen("Standarddrucker", False)) Then

                Dim Now As New Info_Dialog("Druckauftrag gestartet", Color.Red)
                Now.Show()

                PrintDocument1.DocumentName = druckertext

                ' Page counter reset before each job, so the first page receives the contact block
                ' and the footer shows "Seite 1".
                nummer = 1

                PrintDocument1.Print()
            Else
                '===MANUELLES DRUCKEN===
                Dim printDialog1 As New PrintDialog()
                printDialog1.Document = PrintDocument1
                printDialog1.AllowSomePages = False

                ' Printing starts only if the dialog is confirmed; cancelling prints nothing.
                If printDialog1.ShowDialog() = DialogResult.OK Then

                    PrintDocument1.DocumentName = druckertext ' damit bekommt das Druckdokument einen Namen

                    nummer = 1


                    PrintDocument1.Print()

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Page number of the job being printed; set to 1 before Print and raised at the end of each
    ''' page.
    ''' </summary>
    Dim nummer As Integer
    ''' <summary>
    ''' Draws one page: heading and time stamp, the contact block on the first page only, and a
    ''' footer with logo, form text, time and page number. HasMorePages is never set, so each job
    ''' has one page.
    ''' </summary>
    Private Sub PrintDocumentBrief_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Printable page area; its height and width place the footer and the page number.
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        Dim g = e.Graphics

        Dim Standardfont As New Drawing.Font("Arial", 12)
        ' Top edge of the contact block.
        Dim zeilen As Integer = 100
        '===BRIEFKOPF GRAFiKEN===
        'Standart Portalgrafik (Briefkopf)
        g.DrawString("Telefonnummer " & Gruppe_LBL.Text & " " & Name_LBL.Text & " ", New Font("Arial", 20, FontStyle.Regular), Brushes.Black, 115, 20)

        ' Time stamp at the top right, level with the heading.
        g.DrawString(Date.Now.ToString("dd.MM.yyyy   HH:mm:ss"), New Font("Arial", 10), Brushes.Black, 100 + 550, 20)

        Dim height As Integer = 0
        ' Rows are 30 units apart, from 120 to 420; the frame below spans y 100 to 450 and x 100
        ' to 800, enclosing all eleven rows.
        If nummer = 1 Then
            height = 350
            g.DrawString("Gruppe: " & Gruppe_LBL.Text, Standardfont, Brushes.Black, 115, zeilen + 20)
            g.DrawString("Name: " & Name_LBL.Text, Standardfont, Brushes.Black, 115, zeilen + 50)
            g.DrawString("Telefonnummer 1: " & Nummer1_LBL.Text, Standardfont, Brushes.Black, 115, zeilen + 80)
            g.DrawString("Telefonnummer 2: " & Nummer2_LBL.Text, Standardfont, Brushes.Black, 115, zeilen + 110)
            g.DrawString("Handy: " & Handy_LBL.Text, Standardfont, Brushes.Black, 115, zeilen + 140)
            g.DrawString("Fax: " & Fax_LBL.Text, Standardfont, Brushes.Black, 115, zeilen + 170)
            g.DrawString("E-Mail: " & E_Mail_LBL.Text, Standardfont, Brushes.Black, 115, zeilen + 200)
            g.DrawString("Bemerkung: " & Bemerkung_LBL.Text, Standardfont, Brushes.Black, 115, zeilen + 230)
            g.DrawString("Straße: " & Straße_LBL.Text, Standardfont, Brushes.Black, 115, zeilen + 260)
            g.DrawString("Ort: " & Ort_LBL.Text, Standardfont, Brushes.Black, 115, zeilen + 290)
            g.DrawString("PLZ: " & PLZ_LBL.Text, Standardfont, Brushes.Black, 115, zeilen + 320)

            ' Hintergrund
            g.DrawRectangle(Pens.Black, 100, zeilen, 100 + 600, height)
            'Betreff
            g.DrawLine(Pens.White, 100 + 10, zeilen, 100 + 125, zeilen)
            ' The white line drawn just before erases the frame's top edge from x 110 to 225, so
            ' this caption at y 92 sits in the gap.
            g.DrawString("Kontaktdaten", Standardfont, Brushes.Black, 100 + 15, zeilen - 8)
        Else
            ' Together with the +20 below, a page without the block leaves zeilen unchanged.
            height = -20
        End If
        ' On the first page zeilen becomes 100 + 350 + 20 = 470, just below the frame.
        zeilen = zeilen + (height + 20)


        '===Fußbereich===
        Dim LogoMatrix As New System.Drawing.Drawing2D.Matrix
        ' A 30 by 40 outline made of three bars on a 0 to 8 wide vertical bar, filled in red in
        ' the footer.
        Dim LogoPath As New Drawing2D.GraphicsPath
        'Pfad erstellen
        LogoPath.AddPolygon({New Point(0, 0),
                         New Point(30, 0),
                         New Point(30, 8),
                         New Point(8, 8),
                         New Point(8, 16),
                         New Point(30, 16),
                         New Point(30, 24),
                         New Point(8, 24),
                         New Point(8, 32),
                         New Point(30, 32),
                         New Point(30, 40),
                         New Point(0, 40)})
        'ans Ende springen
        LogoMatrix.Translate(PrintDocument1.DefaultPageSettings.Margins.Left - 30, Blatt.Height - 70)
        ' Moves the logo so its right edge sits at the left margin and its top 70 units above the
        ' bottom of the page area, beside the footer text.
        LogoPath.Transform(LogoMatrix)
        e.Graphics.FillPath(Brushes.Red, LogoPath)
        e.Graphics.DrawString(Funkruf.Text, New Drawing.Font("Arial", 12), Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 70)
        e.Graphics.DrawString("Stand: " & Date.Now.ToString, Standardfont, Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 50)
        ' Page number at the bottom right, 80 units in from the page area's right edge.
        e.Graphics.DrawString("Seite " & nummer.ToString(), New Drawing.Font("Arial", 12), Brushes.Blue, Blatt.Width - 80, Blatt.Height - 70)
        nummer += 1
        g = Nothing
    End Sub

    ''' <summary>
    ''' Opens a new mail to the shown address in the default mail program when
    ''' Netzwerk.internet(True) reports a connection.
    ''' </summary>
    Private Sub E_Mail_LBL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles E_Mail_LBL.LinkClicked
        If Netzwerk.internet(True) Then Process.Start("mailto:" & E_Mail_LBL.Text & "")
    End Sub

End Class
