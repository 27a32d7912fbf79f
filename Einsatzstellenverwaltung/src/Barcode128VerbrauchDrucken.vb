' Manages consumption-item groups for barcode printing in an OLE DB database and shows the items
' of the chosen group in a grid. Groups come from BarcodeGruppen, limited here to Gruppenfreigabe
' 'Verbrauch'. Items come from Verbrauch, and BarcodeVerbrauch links an item to a group through
' Gruppen_ID and Verbrauch_ID. All handlers share one connection and one command object: a handler
' sets CommandText, opens the connection, runs the statement and closes it again. Choosing a group
' fills the grid through DGVVerbrauchLaden, and Buttons_Freigeschaltet is called after most
' changes to enable controls by login state, grid rows and group selection.
Imports System.Data.OleDb

Public Class Barcode128VerbrauchDrucken

    ''' <summary>
    ''' Removes the two Funkruf subscriptions added in Load, so a closed form is no longer called
    ''' when the database path or the login state changes.
    ''' </summary>
    Private Sub Barcode128HelferDrucken_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.angemeldet_event, AddressOf Buttons_Freigeschaltet
    End Sub

    Private Sub Barcode128HelferDrucken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With these subscriptions, a new database path re-points the connection, and a login
        ' change re-evaluates the buttons.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.angemeldet_event, AddressOf Buttons_Freigeschaltet

        ' Must run before the two loaders, because GetData and GetDataHelfer build their adapters
        ' from con.ConnectionString.
        db_connection()
        Gruppen_laden()
        Verbrauch_laden()
        Buttons_Freigeschaltet()
        ' Binding auto-selects the first row. Forcing index -1 leaves both boxes empty at start,
        ' and the change event this raises refreshes the grid and the buttons.
        cmb_gruppierung.DropDownStyle = ComboBoxStyle.DropDownList
        cmb_gruppierung.SelectedIndex = -1
        cmb_helfer.DropDownStyle = ComboBoxStyle.DropDownList
        cmb_helfer.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' One connection for the whole form. It is closed after each statement, so the next handler
    ''' can open it again.
    ''' </summary>
    Private con As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    ''' <summary>
    ''' Shared by all queries and closed before the connection is closed.
    ''' </summary>
    Private reader As OleDb.OleDbDataReader

    ''' <summary>
    ''' Takes the current path from Funkruf. The command keeps the same connection object, so later
    ''' statements use the new string without being rebuilt.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    ''' <summary>
    ''' The source is attached before GetData fills it, so the new table reaches the combo. LIKE
    ''' without wildcards matches only the exact text 'Verbrauch'.
    ''' </summary>
    Private Sub Gruppen_laden()
        cmb_gruppierung.DataSource = Bindingsource_Gruppen
        GetData("select * from BarcodeGruppen WHERE Gruppenfreigabe LIKE 'Verbrauch' Order By Gruppenname")
        cmb_gruppierung.ValueMember = "GruppenID"
        cmb_gruppierung.DisplayMember = "GruppenName"
    End Sub

    Private Sub btn_gruppe_hinzufügen_Click(sender As Object, e As EventArgs) Handles btn_gruppe_hinzufügen.Click
        ' InputBox returns an empty string on Cancel. After Trim, Cancel, blank input and
        ' spaces-only input all end in the red info dialog.
        Dim Gruppenname As String = InputBox("Bitte Gruppenname eingeben!", "Gruppenname").Trim
        If Gruppenname = "" Then
            Dim Info_Dialog As New Info_Dialog("Keine Eingabe gemacht!", Color.Red)
            Info_Dialog.Show()
        Else
            ' Reads every row of BarcodeGruppen, whatever its Gruppenfreigabe, and takes the
            ' highest GruppenID + 1. With a highest ID of 4 the new ID is 5.
            Dim gruppenID As Integer = 1
            cmd.CommandText = "select * from BarcodeGruppen"
            ' Close comes before Open because opening an already open connection throws, while
            ' closing a closed one does nothing.
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader()
            While reader.Read()
                gruppenID = Math.Max(gruppenID, CInt(reader("GruppenID")) + 1)
            End While
            reader.Close()
            con.Close()
            con.Open()
            ' The new row always gets Gruppenfreigabe 'Verbrauch', so it shows up in the reloaded
            ' list. The name goes in as the positional ? parameter.
            cmd.CommandText = "insert into BarcodeGruppen (GruppenID, GruppenName, Gruppenfreigabe) VALUES ('" & gruppenID & "', ?, 'Verbrauch')"
            ' Cleared before and after, because later statements on the shared command have no
            ' parameters and must not inherit this one.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("GruppenName", Gruppenname.ToString)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()
            Gruppen_laden()
            Buttons_Freigeschaltet()
        End If
    End Sub

    Private Sub btn_gruppe_bearbeiten_Click(sender As Object, e As EventArgs) Handles btn_gruppe_bearbeiten.Click
        ' Needs a selected group; with SelectedIndex -1, Buttons_Freigeschaltet keeps this button
        ' disabled.
        Dim gruppenID As String = cmb_gruppierung.SelectedValue.ToString
        Dim GruppenNameAktuell As String = ""
        Dim Gruppenname As String

        cmd.CommandText = "select GruppenName from BarcodeGruppen WHERE GruppenID LIKE '" & gruppenID & "'"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        ' Keeps the last row read. If the ID matches nothing, the InputBox opens with an empty
        ' default.
        While reader.Read()
            GruppenNameAktuell = reader("GruppenName").ToString
        End While
        reader.Close()
        con.Close()

        Gruppenname = InputBox("Bitte neuen Gruppenname eingeben!", "Gruppenname", GruppenNameAktuell).Trim
        If Gruppenname = "" Then
            Dim Info_Dialog As New Info_Dialog("Keine Eingabe gemacht!", Color.Red)
            Info_Dialog.Show()
        Else
            ' The connection was closed after the read above, so it is opened without a preceding
            ' Close.
            con.Open()
            cmd.CommandText = "update BarcodeGruppen set Gruppenname = ? Where GruppenID LIKE '" & gruppenID & "'"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("Gruppenname", Gruppenname)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()
            Gruppen_laden()
            Buttons_Freigeschaltet()
        End If

    End Sub

    Private Sub btn_gruppe_löschen_Click(sender As Object, e As EventArgs) Handles btn_gruppe_löschen.Click
        Dim GruppenID As Integer = cmb_gruppierung.SelectedValue
        Dim GruppenName As String = ""
        cmd.CommandText = "select GruppenName from BarcodeGruppen WHERE GruppenID LIKE '" & GruppenID & "'"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        While reader.Read()
            GruppenName = reader("GruppenName").ToString
        End While
        reader.Close()
        con.Close()

        ' vbDefaultButton2 makes No the default answer. No leaves the sub before any reload.
        Select Case MsgBox("Soll die Gruppe """ & GruppenName & """ gelöscht werden?", vbYesNo + vbDefaultButton2 + vbQuestion, "Soll die Gruppe """ & GruppenName & """ gelöscht werden?")
            Case MsgBoxResult.Yes
                con.Close()
                con.Open()
                ' Link rows go first, then the group, so no BarcodeVerbrauch row keeps pointing at
                ' a deleted group. Rows in Verbrauch itself stay untouched.
                cmd.CommandText = "DELETE FROM BarcodeVerbrauch WHERE Gruppen_ID LIKE '" & GruppenID & "'"
                cmd.ExecuteNonQuery()
                con.Close()

                con.Close()
                con.Open()
                cmd.CommandText = "delete from BarcodeGruppen WHERE GruppenID LIKE '" & GruppenID & "'"
                cmd.ExecuteNonQuery()
                con.Close()
            Case MsgBoxResult.No
                Exit Sub
        End Select
        Gruppen_laden()
        Verbrauch_laden()
        Buttons_Freigeschaltet()
    End Sub

    ''' <summary>
    ''' Lists every item in Verbrauch, whatever the group. Text is cleared so no item looks chosen.
    ''' </summary>
    Private Sub Verbrauch_laden()
        cmb_helfer.DataSource = Bindingsource_GruppenHelfer
        GetDataHelfer("select * from Verbrauch Order by Name")
        cmb_helfer.ValueMember = "ID"
        cmb_helfer.DisplayMember = "Name"
        cmb_helfer.Text = ""
    End Sub

    Private Sub DGVVerbrauchLaden()
        ' Without a selected group the load ends quietly. The button states below are still refreshed.
        Try
            ' Cleared first so that repeated loads do not stack rows. Column 0 receives the item
            ' ID, which the delete handler reads back, and column 2 the name shown in prompts.
            DGV_Verbrauch.Rows.Clear()

            ' The join returns the items linked to the selected group, sorted by name. Because
            ' both tables have an ID column, the item ID is read as "Verbrauch.ID".
            cmd.CommandText = "SELECT Verbrauch.*, BarcodeVerbrauch.ID FROM BarcodeVerbrauch INNER JOIN Verbrauch ON BarcodeVerbrauch.Verbrauch_ID = Verbrauch.ID WHERE (((BarcodeVerbrauch.Gruppen_ID)=" & cmb_gruppierung.SelectedValue.ToString & ")) order by Verbrauch.Name;"
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader()
            While reader.Read()
                DGV_Verbrauch.Rows.Add(reader("Verbrauch.ID").ToString, "123456789123456789123456789123456789".ToString, reader("Name").ToString, reader("Einheit").ToString)
            End While
            reader.Close()
            con.Close()
            DGV_Verbrauch.Columns(1).Width = 260

            For Each dgvrow As DataGridViewRow In DGV_Verbrauch.Rows
                Dim count As Integer = DGV_Verbrauch.RowCount
                For i As Integer = 0 To count
                    Try
                    Catch ex As Exception
                    End Try
                Next
            Next
        Catch ex As Exception
            If cmb_gruppierung.SelectedValue IsNot Nothing Then
                MessageBox.Show("Fehler.")
            End If
        End Try
        Buttons_Freigeschaltet()
        ' Leaves no row highlighted after a reload.
        DGV_Verbrauch.ClearSelection()
    End Sub

    Private Sub btn_helfer_hinzufügen_Click(sender As Object, e As EventArgs) Handles btn_verbrauch_hinzufügen.Click
        ' Empty text means no item has been picked in the combo.
        If cmb_helfer.Text = "" Then
            Dim Info_Dialog As New Info_Dialog("Eingaben überprüfen!", Color.Red)
            Info_Dialog.Show()
        Else
            ' Holds the selected item ID, not a name. The query below looks for an existing link
            ' between this item and the group.
            Dim Verbrauchsname As Integer = cmb_helfer.SelectedValue
            Dim GruppenID As Integer = cmb_gruppierung.SelectedValue
            Dim Gruppenname As String = ""
            cmd.CommandText = "select * from BarcodeVerbrauch WHERE Verbrauch_ID LIKE '" & Verbrauchsname & "' AND Gruppen_ID LIKE '" & GruppenID & "'"
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader()
            ' Receives Verbrauch_ID only when the link already exists. Otherwise it keeps its
            ' initial empty value and the insert branch runs.
            While reader.Read()
                Gruppenname = reader("Verbrauch_ID").ToString
            End While
            reader.Close()
            con.Close()
            If Gruppenname Is "" Then
                con.Open()
                cmd.CommandText = "insert into BarcodeVerbrauch (Gruppen_ID,Verbrauch_ID) VALUES ('" & GruppenID & "','" & Verbrauchsname & "')"
                cmd.ExecuteNonQuery()
                con.Close()
                ' The combo is cleared and the grid reloaded, so the new link appears at once.
                cmb_helfer.Text = ""
                DGVVerbrauchLaden()
            Else
                Dim Info_Dialog As New Info_Dialog("Verbrauch ist schon in der Liste!", Color.Red)
                Info_Dialog.Show()
            End If
            Buttons_Freigeschaltet()
        End If
    End Sub

    Private Sub btn_helfer_löschen_Click(sender As Object, e As EventArgs) Handles btn_verbrauch_löschen.Click
        ' Uses the row of the current cell. Cell 2 supplies the name for the prompt and cell 0 the
        ' item ID for the delete.
        Dim zeile As Integer = DGV_Verbrauch.CurrentCell.RowIndex
        Dim Barcode As String
        Dim HelferID As String
        Dim gruppenID As Integer

        Barcode = DGV_Verbrauch.Rows(zeile).Cells(2).Value
        HelferID = DGV_Verbrauch.Rows(zeile).Cells(0).Value
        gruppenID = cmb_gruppierung.SelectedValue

        Select Case MsgBox("Soll der Verbrauch """ & Barcode & """ aus der Liste gelöscht werden?", vbYesNo + vbDefaultButton2 + vbQuestion, "Soll der Helfer """ & Barcode & """ aus der Liste gelöscht werden?")
            Case MsgBoxResult.Yes
                con.Close()
                con.Open()
                ' Removes only this group's link. The item stays in Verbrauch and in any other
                ' group.
                cmd.CommandText = "delete from BarcodeVerbrauch WHERE Gruppen_ID LIKE '" & gruppenID & "' AND Verbrauch_ID LIKE '" & HelferID & "'"
                cmd.ExecuteNonQuery()
                con.Close()
            Case MsgBoxResult.No
                Exit Sub
        End Select

        DGVVerbrauchLaden()
        Buttons_Freigeschaltet()
    End Sub

    ''' <summary>
    ''' When logged in, delete and both print buttons need grid rows, and delete also needs a
    ''' current row index of at least 0. Editing or deleting a group and adding items need a
    ''' selected group, while adding a group is always allowed. When logged out, only the print
    ''' buttons can be enabled, and only if the grid has rows.
    ''' </summary>
    Private Sub Buttons_Freigeschaltet()
        Dim Datagrid_rows As Integer = DGV_Verbrauch.RowCount
        Dim Cmb_Gruppe As Integer = cmb_gruppierung.SelectedIndex
        If Funkruf.angemeldet = True Then
            ToolStripStatusLabel1.Text = "Sie sind angemeldet!"
            If Datagrid_rows = 0 Then
                btn_verbrauch_löschen.Enabled = False
                btn_Drucken_barcode.Enabled = False
                btn_Drucken_liste.Enabled = False
            Else
                If Not DGV_Verbrauch.CurrentCell.RowIndex < 0 Then
                    btn_verbrauch_löschen.Enabled = True
                Else
                    btn_verbrauch_löschen.Enabled = False
                End If
                btn_Drucken_barcode.Enabled = True
                btn_Drucken_liste.Enabled = True
            End If

            If Cmb_Gruppe = -1 Then
                btn_gruppe_löschen.Enabled = False
                btn_gruppe_bearbeiten.Enabled = False

                btn_verbrauch_hinzufügen.Enabled = False
                cmb_helfer.Enabled = False
                btn_gruppe_hinzufügen.Enabled = True
            Else
                btn_gruppe_löschen.Enabled = True
                btn_gruppe_bearbeiten.Enabled = True
                btn_gruppe_hinzufügen.Enabled = True
                If Cmb_Gruppe > -1 Then
                    btn_verbrauch_hinzufügen.Enabled = True
                    cmb_helfer.Enabled = True
                Else
                    btn_verbrauch_hinzufügen.Enabled = False
                    cmb_helfer.Enabled = False
                End If
            End If
        Else
            ToolStripStatusLabel1.Text = "Zum Hinzufügen und Löschen unter Verwaltung anmelden!"
            If Datagrid_rows = 0 Then
                btn_Drucken_barcode.Enabled = False
                btn_Drucken_liste.Enabled = False
            Else
                btn_Drucken_barcode.Enabled = True
                btn_Drucken_liste.Enabled = True
            End If
            btn_verbrauch_löschen.Enabled = False
            btn_gruppe_löschen.Enabled = False
            btn_verbrauch_hinzufügen.Enabled = False
            btn_gruppe_hinzufügen.Enabled = False
            btn_gruppe_bearbeiten.Enabled = False
            cmb_helfer.Enabled = False
        End If
    End Sub

#Region "DB Funktionen"
    ''' <summary>
    ''' Each GetData call replaces this adapter, but the binding source object stays the same, so
    ''' the combo bound to it follows each new table.
    ''' </summary>
    Private WithEvents dataadapter_Gruppen As New OleDbDataAdapter
    Private WithEvents Bindingsource_Gruppen As New BindingSource

    Private WithEvents dataadapter_GruppenHelfer As New OleDbDataAdapter
    Private WithEvents Bindingsource_GruppenHelfer As New BindingSource

    ''' <summary>
    ''' The adapter builds its own connection from the string, separate from con. Only
    ''' OleDbException is caught; other errors propagate to the caller.
    ''' </summary>
    Private Sub GetData(ByVal selectCommand As String)
        Try
            'Beim Herstellen der Verbindung wird deren Zeichenfolge verwendet.
            Dim connectionString As String = con.ConnectionString
            'Stellt den Datenadapter und seine Auswahlbefehle zur Verfügung.
            dataadapter_Gruppen = New OleDbDataAdapter(selectCommand, connectionString)

            Dim builder As OleDbCommandBuilder = New OleDbCommandBuilder(dataadapter_Gruppen)
            'Hier wird die Tabelle einer Dataset-Tabelle zugewiesen. Hier können
            'eigene Tabellennamen verwendet werden. Es wird so der gleiche Name beim 
            'Aktualisieren verwendet. Gibt es diesen Tabelle noch nicht, wird er einfach
            'erzeugt.
            Dim table As DataTable = New DataTable
            ' Invariant culture keeps the table's sorting and comparisons independent of the
            ' machine's regional settings.
            table.Locale = System.Globalization.CultureInfo.InvariantCulture
            dataadapter_Gruppen.Fill(table)
            Bindingsource_Gruppen.DataSource = table

        Catch ex As OleDbException
            MessageBox.Show("Fehler.")
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as GetData, but feeds the item combo through its own adapter and binding source.
    ''' </summary>
    Private Sub GetDataHelfer(ByVal selectCommand As String)
        Try
            'Beim Herstellen der Verbindung wird deren Zeichenfolge verwendet.
            Dim connectionString As String = con.ConnectionString
            'Stellt den Datenadapter und seine Auswahlbefehle zur Verfügung.
            dataadapter_GruppenHelfer = New OleDbDataAdapter(selectCommand, connectionString)

            Dim builder As OleDbCommandBuilder = New OleDbCommandBuilder(dataadapter_GruppenHelfer)
            'Hier wird die Tabelle einer Dataset-Tabelle zugewiesen. Hier können
            'eigene Tabellennamen verwendet werden. Es wird so der gleiche Name beim 
            'Aktualisieren verwendet. Gibt es diesen Tabelle noch nicht, wird er einfach
            'erzeugt.
            Dim table As DataTable = New DataTable
            table.Locale = System.Globalization.CultureInfo.InvariantCulture
            dataadapter_GruppenHelfer.Fill(table)
            Bindingsource_GruppenHelfer.DataSource = table

        Catch ex As OleDbException
            MessageBox.Show("Fehler.")
        End Try
    End Sub
#End Region

    Private Sub cmb_gruppierung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_gruppierung.SelectedIndexChanged
        ' ValueMember stays empty until the first Gruppen_laden sets it. Selection events raised
        ' while the table is first bound therefore skip the grid load; later reloads do not skip
        ' it.
        If cmb_gruppierung.ValueMember.ToString <> "" Then
            DGVVerbrauchLaden()
        End If
        Buttons_Freigeschaltet()
    End Sub

    Private Sub btn_Drucken_Click(sender As Object, e As EventArgs) Handles btn_Drucken_barcode.Click
        ' Passes the grid itself to BarcodeDrucken. Checked boxes write fixed values into its
        ' transfer fields, and unchecked ones leave those fields untouched.
        BarcodeDrucken.DGV = DGV_Verbrauch

        If ckb_drucken_name.Checked = True Then
            BarcodeDrucken.DruckDatenUebergabeText1.Text = "2"
        End If
        If ckb_drucken_funktion.Checked = True Then
            BarcodeDrucken.DruckDatenUebergabeText2.Text = "3"
        End If

        BarcodeDrucken.DruckDatenUebergabeTabellenCode.Text = "ver"
        BarcodeDrucken.DruckDatenUebergabeEinsatznummer.Text = "0"
        BarcodeDrucken.Show()
    End Sub

    Private Sub btn_Drucken_liste_Click(sender As Object, e As EventArgs) Handles btn_Drucken_liste.Click
        ' Prints the grid contents as a list through Barcode_Verbrauch_drucken.
        Dim drucken As New Barcode_Verbrauch_drucken(DGV_Verbrauch)
        drucken.Print()
    End Sub

    ''' <summary>
    ''' A click can change the current cell, which controls whether the delete button is enabled.
    ''' </summary>
    Private Sub DGV_Helfer_Click(sender As Object, e As EventArgs) Handles DGV_Verbrauch.Click
        Buttons_Freigeschaltet()
    End Sub
End Class
