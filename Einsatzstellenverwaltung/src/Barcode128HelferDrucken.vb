' Manages groups of helpers for barcode printing. Groups are rows in BarcodeGruppen with
' Gruppenfreigabe 'Helfer', and membership rows in BarcodeHelfer link a Helfer_ID to a Gruppen_ID.
' Load subscribes to Funkruf's events, sets the connection string and fills both combo boxes
' through their binding sources. Choosing a group fills DGV_Helfer with that group's members
' through a join. Every add, edit and delete handler uses the shared con and cmd, then reloads the
' affected lists and calls Buttons_Freigeschaltet. The printing paths take the grid as their data.
Imports System.Data.OleDb
Public Class Barcode128HelferDrucken
    ''' <summary>
    ''' All handlers share con, cmd and reader. Most queries call Close before Open because
    ''' OleDbConnection.Open throws if the connection is already open, and Close on a closed
    ''' connection does nothing.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader

    'Adapter Deklarieren
    Private WithEvents dataadapter_Gruppen As New OleDbDataAdapter
    Private WithEvents Bindingsource_Gruppen As New BindingSource

    Private WithEvents dataadapter_GruppenHelfer As New OleDbDataAdapter
    Private WithEvents Bindingsource_GruppenHelfer As New BindingSource


    ''' <summary>
    ''' Removes the two handlers added in Load, so Funkruf events no longer reach this form once it
    ''' is disposed.
    ''' </summary>
    Private Sub Barcode128HelferDrucken_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.angemeldet_event, AddressOf Buttons_Freigeschaltet

    End Sub

    Private Sub Barcode128HelferDrucken_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.angemeldet_event, AddressOf Buttons_Freigeschaltet

        ' The connection string has to be set first, because GetData and GetDataHelfer copy
        ' con.ConnectionString into their new adapters.
        db_connection()
        Gruppen_laden()
        Helfer_laden()
        Buttons_Freigeschaltet()
        cmb_gruppierung.DropDownStyle = ComboBoxStyle.DropDownList
        ' Binding selects the first group. Resetting to -1 fires SelectedIndexChanged, so the grid
        ' load fails quietly and Buttons_Freigeschaltet disables group edit, group delete and
        ' helper add until the user picks a group.
        cmb_gruppierung.SelectedIndex = -1
        cmb_helfer.DropDownStyle = ComboBoxStyle.DropDownList
        cmb_helfer.SelectedIndex = -1
    End Sub

    Private Sub db_connection()
        ' Runs on Load and whenever Funkruf raises update_DB_Pfad, so every later query uses
        ' Funkruf.con_text as it is at that moment.
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub Gruppen_laden()
        ' ValueMember is set only after filling. While binding, SelectedIndexChanged sees an empty
        ' ValueMember and skips the grid load.
        cmb_gruppierung.DataSource = Bindingsource_Gruppen
        GetData("select * from BarcodeGruppen WHERE Gruppenfreigabe LIKE 'Helfer' Order By Gruppenname")
        cmb_gruppierung.ValueMember = "GruppenID"
        cmb_gruppierung.DisplayMember = "GruppenName"
    End Sub

    Private Sub btn_gruppe_hinzufügen_Click(sender As Object, e As EventArgs) Handles btn_gruppe_hinzufügen.Click
        Dim neuer_gruppenname As String = InputBox("Bitte Gruppenname eingeben!", "Gruppenname").Trim
        If neuer_gruppenname = "" Then
            Dim info = New Info_Dialog("Keine Eingabe gemacht!", Color.Red)
            info.Show()
            Return
        End If
        'get last id
        Dim neue_gruppen_id As Integer = 1
        ' The new ID is one past the largest GruppenID across all groups, including groups without
        ' the 'Helfer' tag. For example, IDs 1, 4 and 2 give 5, and an empty table leaves 1.
        cmd.CommandText = ("select * from BarcodeGruppen")
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        While (reader.Read())
            Dim vorhandene_id As Integer = CInt(reader("GruppenID").ToString())
            If vorhandene_id >= neue_gruppen_id Then neue_gruppen_id = vorhandene_id + 1

        End While
        reader.Close()
        con.Close()

        con.Open()
        ' OleDb binds ? placeholders by position, not by name, so the parameters must be added in
        ' the same order as the placeholders. The fixed 'Helfer' tag makes the new group match
        ' Gruppen_laden's filter.
        cmd.CommandText = "insert into BarcodeGruppen (GruppenID, GruppenName, Gruppenfreigabe) VALUES (?, ?, 'Helfer')"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@GruppenID", neue_gruppen_id.ToString)
        cmd.Parameters.AddWithValue("@GruppenName", neuer_gruppenname.ToString)

        cmd.ExecuteNonQuery()
        ' cmd is shared, so its parameters are cleared after use. Later commands on cmd are built
        ' as plain strings.
        cmd.Parameters.Clear()
        con.Close()
        Gruppen_laden()
        Buttons_Freigeschaltet()
    End Sub

    Private Sub btn_gruppe_bearbeiten_Click(sender As Object, e As EventArgs) Handles btn_gruppe_bearbeiten.Click
        ' Needs a selected group. While logged in, the button is enabled only when SelectedIndex
        ' is greater than -1.
        Dim gruppen_id As String = cmb_gruppierung.SelectedValue.ToString

        Dim key_value As String
        Dim alter_gruppenname As String = ""

        ' If the query matches several rows, the loop keeps the last name. If it matches none, the
        ' name stays "" and the input box starts empty.
        cmd.CommandText = "select GruppenName from BarcodeGruppen WHERE GruppenID LIKE '" & gruppen_id & "'"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        While (reader.Read())
            alter_gruppenname = reader("GruppenName").ToString()

        End While
        reader.Close()
        con.Close()


        ' InputBox returns "" when the user cancels, so cancelling takes the same "Keine Eingabe
        ' gemacht!" path as an empty entry.
        key_value = InputBox("Bitte neuen Gruppenname eingeben!", "Gruppenname", alter_gruppenname).Trim
        If key_value = "" Then
            Dim info = New Info_Dialog("Keine Eingabe gemacht!", Color.Red)
            info.Show()
            Return
        End If


        con.Open()
        cmd.CommandText = "update BarcodeGruppen set Gruppenname = ? Where GruppenID LIKE ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Gruppenname", key_value)
        cmd.Parameters.AddWithValue("@GruppenID", gruppen_id)

        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()
        Gruppen_laden()
        Buttons_Freigeschaltet()
    End Sub

    Private Sub btn_gruppe_löschen_Click(sender As Object, e As EventArgs) Handles btn_gruppe_löschen.Click
        ' SelectedValue is converted to Integer implicitly, which needs Option Strict to be off.
        Dim gruppen_id As Integer = cmb_gruppierung.SelectedValue

        Dim gruppen_name As String = ""

        cmd.CommandText = "select GruppenName from BarcodeGruppen WHERE GruppenID LIKE '" & gruppen_id & "'"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        While (reader.Read())
            gruppen_name = reader("GruppenName").ToString()

        End While
        reader.Close()
        con.Close()

        ' The default button is No, and any answer other than Yes returns without touching the
        ' database.
        Select Case MsgBox("Soll die Gruppe """ & gruppen_name & """ gelöscht werden?", vbQuestion + vbYesNo + vbDefaultButton2, "Soll die Gruppe """ & gruppen_name & """ gelöscht werden?")
            Case vbYes
                con.Close()

                con.Open()
                ' The group's membership rows are deleted before the group itself, so no
                ' BarcodeHelfer row is left pointing to the removed GruppenID.
                cmd.CommandText = "DELETE FROM BarcodeHelfer WHERE Gruppen_ID LIKE '" & gruppen_id & "'"
                cmd.ExecuteNonQuery()
                con.Close()

                con.Close()
                con.Open()
                cmd.CommandText = ("delete from BarcodeGruppen WHERE GruppenID LIKE '" & gruppen_id & "'")
                cmd.ExecuteNonQuery()
                con.Close()
            Case Else
                Return
        End Select
        Gruppen_laden()
        Helfer_laden()
        Buttons_Freigeschaltet()

    End Sub

    Private Sub Helfer_laden()
        cmb_helfer.DataSource = Bindingsource_GruppenHelfer
        ' Lists every helper, whatever group they belong to. The value is ID and the display text
        ' is Name.
        GetDataHelfer("select * from Helfer Order by Name")
        cmb_helfer.ValueMember = "ID"
        cmb_helfer.DisplayMember = "Name"
        ' Clearing Text leaves no helper shown, so the add handler's empty-text check requires the
        ' user to pick one.
        cmb_helfer.Text = ""

    End Sub

    Private Sub DGVHelferLaden()

        Try
            ' The grid is filled by hand rather than bound, so old rows must be removed first.
            DGV_Helfer.Rows.Clear()


            ' Helfer.ID is written with its table name because the join also returns
            ' BarcodeHelfer.ID. The cells are 0 ID, 1 fixed text, 2 Name, 3 Funktion, 4
            ' Organisation and 5 BOSTyp. The delete handler reads cells 0 and 2.
            cmd.CommandText = "SELECT Helfer.*, BarcodeHelfer.ID FROM BarcodeHelfer INNER JOIN Helfer ON BarcodeHelfer.Helfer_ID = Helfer.ID WHERE (((BarcodeHelfer.Gruppen_ID)=" & cmb_gruppierung.SelectedValue.ToString() & ")) order by Helfer.Name;"
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader()
            While (reader.Read())
                DGV_Helfer.Rows.Add(reader("Helfer.ID").ToString(), "123456789123456789123456789123456789".ToString, reader("Name").ToString(), reader("Funktion").ToString(), reader("Organisation").ToString(), reader("BOSTyp").ToString())
            End While
            reader.Close()
            con.Close()
            Me.DGV_Helfer.Columns(1).Width = 260
            For Each row As DataGridViewRow In Me.DGV_Helfer.Rows
                Dim maxRows As Integer = Me.DGV_Helfer.RowCount
                For rowCount As Integer = 0 To maxRows Step +1
                    Try
                    Catch ex As Exception
                    End Try
                Next
            Next

        Catch ex As Exception
            ' When no group is selected, SelectedValue is Nothing and the ToString call throws.
            ' The message appears only when a group was selected, so that case stays silent.
            If cmb_gruppierung.SelectedValue IsNot Nothing Then
                MessageBox.Show("Fehler.")
            End If
        End Try
        ' Runs after errors too, so the buttons always match the rows the grid holds now.
        Buttons_Freigeschaltet()
        DGV_Helfer.ClearSelection()
    End Sub


    Private Sub btn_helfer_hinzufügen_Click(sender As Object, e As EventArgs) Handles btn_helfer_hinzufügen.Click
        If cmb_helfer.Text = "" Then
            Dim info = New Info_Dialog("Eingaben überprüfen!", Color.Red)
            info.Show()
            Return
        End If


        ' Both values must come from an actual selection. A typed text that matches no item leaves
        ' SelectedValue empty.
        Dim helfer_id As Integer = cmb_helfer.SelectedValue
        Dim gruppen_id As Integer = cmb_gruppierung.SelectedValue


        Dim key_value As String = ""
        ' Duplicate check. key_value stays "" when no membership row exists for this helper and
        ' group.
        cmd.CommandText = "select * from BarcodeHelfer WHERE Helfer_ID LIKE '" & helfer_id & "' AND Gruppen_ID LIKE '" & gruppen_id & "'"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        While (reader.Read())
            key_value = reader("Helfer_ID").ToString()
        End While
        reader.Close()
        con.Close()
        ' Inserts only when the lookup found nothing. Otherwise an info dialog reports that the
        ' helper is already listed.
        If key_value Is "" Then

            'save values
            con.Open()
            cmd.CommandText = "insert into BarcodeHelfer (Gruppen_ID, Helfer_ID) VALUES ('" & gruppen_id & "','" & helfer_id & "')"
            cmd.ExecuteNonQuery()
            con.Close()
            cmb_helfer.Text = ""
            DGVHelferLaden()
        Else
            Dim info = New Info_Dialog("Helfer ist schon in der Liste!", Color.Red)
            info.Show()
        End If


        Buttons_Freigeschaltet()
    End Sub

    Private Sub btn_helfer_löschen_Click(sender As Object, e As EventArgs) Handles btn_helfer_löschen.Click
        ' Needs a current cell. While logged in, this button is enabled only when CurrentCell is
        ' set and its row index is at least 0.
        Dim aktuelle_zeile As Integer = DGV_Helfer.CurrentCell.RowIndex
        Dim helfer_name As String = DGV_Helfer.Rows(aktuelle_zeile).Cells(2).Value
        Dim helfer_id As String = DGV_Helfer.Rows(aktuelle_zeile).Cells(0).Value
        Dim gruppen_id As Integer = cmb_gruppierung.SelectedValue

        Select Case MsgBox("Soll der Helfer """ & helfer_name & """ aus der Liste gelöscht werden?", vbQuestion + vbYesNo + vbDefaultButton2, "Soll der Helfer """ & helfer_name & """ aus der Liste gelöscht werden?")
            Case vbYes

                con.Close()
                con.Open()
                ' Deletes only the membership row for this helper in this group. The Helfer row
                ' and the helper's other groups are kept.
                cmd.CommandText = "delete from BarcodeHelfer WHERE Gruppen_ID LIKE '" & gruppen_id & "' AND Helfer_ID LIKE '" & helfer_id & "'"
                cmd.ExecuteNonQuery()
                con.Close()
                DGVHelferLaden()

            Case Else
                Return
        End Select

        Buttons_Freigeschaltet()

    End Sub

    ''' <summary>
    ''' Sets control states from Funkruf.angemeldet, the grid's row count and the group selection.
    ''' Logged out, only the two print buttons can be enabled, and only when the grid has rows.
    ''' Logged in, with a group selected and an empty grid, adding helpers is enabled while helper
    ''' delete and both print buttons are disabled.
    ''' </summary>
    Private Sub Buttons_Freigeschaltet()
        Dim lastRow As Integer
        lastRow = DGV_Helfer.RowCount
        Dim index_Gruppe = cmb_gruppierung.SelectedIndex
        If Funkruf.angemeldet = True Then 'Sie sind im Sichtungsmodus Angemeldet
            ToolStripStatusLabel1.Text = "Sie sind angemeldet!"
            If lastRow = 0 Then
                btn_helfer_löschen.Enabled = False
                btn_Drucken_barcode.Enabled = False
                btn_Drucken_liste.Enabled = False

            Else
                If DGV_Helfer.CurrentCell IsNot Nothing AndAlso DGV_Helfer.CurrentCell.RowIndex > -1 Then
                    btn_helfer_löschen.Enabled = True
                Else
                    btn_helfer_löschen.Enabled = False
                End If
                btn_Drucken_barcode.Enabled = True
                btn_Drucken_liste.Enabled = True
            End If

            If index_Gruppe = -1 Then
                btn_gruppe_löschen.Enabled = False
                btn_gruppe_bearbeiten.Enabled = False
                btn_helfer_hinzufügen.Enabled = False
                cmb_helfer.Enabled = False
                btn_gruppe_hinzufügen.Enabled = True
            Else
                btn_gruppe_löschen.Enabled = True
                btn_gruppe_bearbeiten.Enabled = True
                btn_gruppe_hinzufügen.Enabled = True
                If index_Gruppe > -1 Then
                    btn_helfer_hinzufügen.Enabled = True
                    cmb_helfer.Enabled = True
                Else
                    btn_helfer_hinzufügen.Enabled = False
                    cmb_helfer.Enabled = False
                End If
            End If
        Else 'Sie sind im Sichtungsmodus Abgemeldet
            ToolStripStatusLabel1.Text = "Zum Hinzufügen und Löschen unter Verwaltung anmelden!"
            If lastRow = 0 Then
                btn_Drucken_barcode.Enabled = False
                btn_Drucken_liste.Enabled = False

            Else
                btn_Drucken_barcode.Enabled = True
                btn_Drucken_liste.Enabled = True
            End If
            btn_helfer_löschen.Enabled = False
            btn_gruppe_löschen.Enabled = False
            btn_helfer_hinzufügen.Enabled = False
            btn_gruppe_hinzufügen.Enabled = False
            btn_gruppe_bearbeiten.Enabled = False
            cmb_helfer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a new adapter with its own connection from con's string, so con's open or closed
    ''' state is not touched. It fills a new DataTable and sets it as the binding source's data,
    ''' which refreshes cmb_gruppierung. Only OleDbException is caught.
    ''' </summary>
    Private Sub GetData(ByVal selectCommand As String)

        Try
            Dim connectionString As String = con.ConnectionString


            ' Create a new data adapter based on the specified query.
            dataadapter_Gruppen = New OleDbDataAdapter(selectCommand, connectionString)

            ' Create a command builder to generate SQL update, insert, and
            ' delete commands based on selectCommand.
            Dim commandBuilder As New OleDbCommandBuilder(Me.dataadapter_Gruppen)

            ' Populate a new data table and bind it to the BindingSource.
            Dim table As New DataTable
            table.Locale = System.Globalization.CultureInfo.InvariantCulture
            dataadapter_Gruppen.Fill(table)
            Bindingsource_Gruppen.DataSource = table

        Catch ex As OleDbException
            MessageBox.Show("Fehler.")
        End Try

    End Sub

    ''' <summary>
    ''' Works like GetData, but feeds Bindingsource_GruppenHelfer and so cmb_helfer.
    ''' </summary>
    Private Sub GetDataHelfer(ByVal selectCommand As String)

        Try
            Dim connectionString As String = con.ConnectionString


            ' Create a new data adapter based on the specified query.
            dataadapter_GruppenHelfer = New OleDbDataAdapter(selectCommand, connectionString)

            ' Create a command builder to generate SQL update, insert, and
            ' delete commands based on selectCommand.
            Dim commandBuilder As New OleDbCommandBuilder(Me.dataadapter_GruppenHelfer)

            ' Populate a new data table and bind it to the BindingSource.
            Dim table As New DataTable
            table.Locale = System.Globalization.CultureInfo.InvariantCulture
            dataadapter_GruppenHelfer.Fill(table)
            Bindingsource_GruppenHelfer.DataSource = table

        Catch ex As OleDbException
            MessageBox.Show("Fehler.")
        End Try

    End Sub

    Private Sub cmb_gruppierung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_gruppierung.SelectedIndexChanged
        ' Skips the grid load while Gruppen_laden has not set ValueMember yet, as happens during
        ' binding.
        If (cmb_gruppierung.ValueMember.ToString <> "") Then
            DGVHelferLaden()
        End If
        Buttons_Freigeschaltet()
    End Sub


    Private Sub btn_Drucken_Click(sender As Object, e As EventArgs) Handles btn_Drucken_barcode.Click
        ' BarcodeDrucken is used as its default form instance. It gets the grid itself, not a copy
        ' of its rows.
        BarcodeDrucken.DGV = DGV_Helfer

        ' The texts "2" to "5" are the grid column indexes of name, function, organisation and BOS
        ' type. An unchecked box leaves the matching field as it already was.
        If ckb_drucken_name.Checked = True Then
            BarcodeDrucken.DruckDatenUebergabeText1.Text = "2"
        End If

        If ckb_drucken_funktion.Checked = True Then
            BarcodeDrucken.DruckDatenUebergabeText2.Text = "3"

        End If

        If ckb_drucken_organisation.Checked = True Then
            BarcodeDrucken.DruckDatenUebergabeText3.Text = "4"
        End If

        If ckb_drucken_bostyp.Checked = True Then
            BarcodeDrucken.DruckDatenUebergabeText4.Text = "5"
        End If
        BarcodeDrucken.DruckDatenUebergabeTabellenCode.Text = "hel"
        BarcodeDrucken.DruckDatenUebergabeEinsatznummer.Text = "0"
        BarcodeDrucken.Show()
    End Sub

    Private Sub btn_Drucken_liste_Click(sender As Object, e As EventArgs) Handles btn_Drucken_liste.Click
        ' Prints whatever rows DGV_Helfer shows for the current group.
        Dim helferliste = New Helferliste_drucken(DGV_Helfer)
        helferliste.Print()
    End Sub

    ''' <summary>
    ''' A click can change the current cell, which decides whether helper delete is enabled, so the
    ''' buttons are evaluated again.
    ''' </summary>
    Private Sub DGV_Helfer_Click(sender As Object, e As EventArgs) Handles DGV_Helfer.Click
        Buttons_Freigeschaltet()
    End Sub
End Class
