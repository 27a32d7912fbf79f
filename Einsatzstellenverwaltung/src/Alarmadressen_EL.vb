' Maintains the Alarmadresse table in a form: it lists addresses in a grid, lets the user add,
' change or delete one, and fills the edit fields from a clicked row. All database work shares one
' OleDbConnection, one OleDbCommand and one reader field. Each routine therefore closes and
' reopens the connection, resets parameters through Parameter_setzen, sets CommandText and then
' executes. The string modus decides what the save button does: the Neu and Ändern menu handlers
' set it, and Alarmadressen_leeren clears it. Deleting an address also strips its ID from the
' $-separated Alarmadresse lists in Funkruf and San_UHS_EVT.
Imports System.Data.OleDb

Public Class Alarmadressen_EL
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Starts as "read", which matches neither branch of the save handler, so saving does nothing
    ''' until Neu or Ändern sets "New" or "Change".
    ''' </summary>
    Dim modus As String = "read"
    ''' <summary>
    ''' Shared by every query; each method closes it before the next command runs on the same
    ''' connection.
    ''' </summary>
    Dim reader As OleDbDataReader

#Region "Form_Laden/Schliessen"

    ''' <summary>
    ''' db_connection must run first, because the later loads need the connection string and the
    ''' command's connection.
    ''' </summary>
    Private Sub Alarmadressen_EL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call db_connection()
        Call Alarmweg_laden()
        Call Alarmadressen_Laden()
        Alarmadresse_Ausloesen_LBL.Text = ""

    End Sub

#End Region

#Region "Datenbankverbindung"

    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    ''' <summary>
    ''' OleDb binds parameters by position, not by name, so the order of werte must match the order
    ''' of the ? placeholders. A call with no arguments just removes parameters left over from the
    ''' previous command.
    ''' </summary>
    Private Sub Parameter_setzen(ParamArray werte() As Object)
        cmd.Parameters.Clear()
        For Each wert As Object In werte
            cmd.Parameters.AddWithValue("?", wert)
        Next
    End Sub

#End Region

#Region "Laden&Fuellen"

    ''' <summary>
    ''' Fills the combo with the Bezeichnung of each Alarmweg row; the save handler later maps that
    ''' text back to an ID with AlarmwegID_ueber_Bezeichnung.
    ''' </summary>
    Private Sub Alarmweg_laden()
        Alarmadresse_Alarmweg_CB.Items.Clear()
        ' Open throws on an already open connection, while Close on a closed one does nothing, so
        ' every query here closes first.
        con.Close()
        con.Open()
        Parameter_setzen()
        cmd.CommandText = "select * from Alarmweg"
        reader = cmd.ExecuteReader
        While reader.Read
            Alarmadresse_Alarmweg_CB.Items.Add(reader("Bezeichnung").ToString)
        End While
        reader.Close()
        con.Close()
    End Sub

    ''' <summary>
    ''' Grid column 0 holds the ID and column 1 the Bezeichnung; the other handlers read the cells
    ''' by these indexes.
    ''' </summary>
    Private Sub Alarmadressen_Laden()
        Alarmadresse_DGV.Rows.Clear()
        con.Close()
        con.Open()
        Parameter_setzen()
        cmd.CommandText = "select * from Alarmadresse"
        reader = cmd.ExecuteReader
        While reader.Read
            Alarmadresse_DGV.Rows.Add(reader("ID").ToString, reader("Bezeichnung").ToString)
        End While
        reader.Close()
        con.Close()
        ' Clears the selection so that Ändern and Löschen do nothing until the user picks a row.
        Alarmadresse_DGV.ClearSelection()

    End Sub

#End Region

#Region "Alarmadressen"
    Private Sub Alarmadressen_abbruch_BTN_Click(sender As Object, e As EventArgs) Handles Alarmadressen_abbruch_BTN.Click
        Call Alarmadressen_leeren()

    End Sub
    ''' <summary>
    ''' Returns the panel to its read-only state and empties modus, so a later save click has no
    ''' effect.
    ''' </summary>
    Private Sub Alarmadressen_leeren()
        Alarmadresse_Alarmweg_CB.Text = Nothing
        Alarmadresse_Bezeichnung_TXT.Text = ""
        Alarmadresse_Ausloesung_TXT.Text = ""
        Alarmadresse_Alarmweg_CB.Enabled = False
        Alarmadresse_Bezeichnung_TXT.Enabled = False
        Alarmadresse_Ausloesung_TXT.Enabled = False
        Alarmadressen_speichern_BTN.Visible = False
        Alarmadressen_abbruch_BTN.Visible = False
        Alarmadresse_DGV.Enabled = True
        Alarmadressen_TSM_LOESCHEN.Enabled = True
        Alarmadresse_Ausloesen_LBL.Visible = False
        modus = ""

    End Sub

    Private Sub Alarmadressen_speichern_BTN_Click(sender As Object, e As EventArgs) Handles Alarmadressen_speichern_BTN.Click

        If modus = "New" Then
            If Alarmadresse_Bezeichnung_TXT.Text = "" Then
                Dim x As New Info_Dialog("Bezeichnung eintragen", Color.Red)
                x.Show()
                Return
            Else
                Call con.Close()
                Call con.Open()
                Parameter_setzen()
                ' The duplicate check reads every Alarmadresse row and compares its Bezeichnung
                ' with the entered text.
                cmd.CommandText = "Select * from Alarmadresse"
                reader = cmd.ExecuteReader
                While reader.Read
                    If Alarmadresse_Bezeichnung_TXT.Text = reader("Bezeichnung").ToString Then
                        Dim x2 As New Info_Dialog("Alarmadresse bereits vorhanden", Color.Red)
                        x2.Show()
                        reader.Close()
                        con.Close()
                        Return
                    End If
                End While
                reader.Close()
                con.Close()
            End If
            con.Close()
            con.Open()
            ' The lookup inside the argument list runs first and uses cmd itself, so
            ' Parameter_setzen and CommandText must come after it. The lookup leaves the
            ' connection open for ExecuteNonQuery. If the combo text matches no Alarmweg, it
            ' yields 0.
            Parameter_setzen(CInt(AlarmwegID_ueber_Bezeichnung(Alarmadresse_Alarmweg_CB.Text)), Alarmadresse_Bezeichnung_TXT.Text, Alarmadresse_Ausloesung_TXT.Text)
            cmd.CommandText = "insert into Alarmadresse (Alarmweg, Bezeichnung, Alarmlabel) values (?, ?, ?)"
            cmd.ExecuteNonQuery()
            Log.Adminlog(Me.Name.ToString, "Alarmadresse " & Alarmadresse_Bezeichnung_TXT.Text & " hinzugefügt")
            Dim info As New Info_Dialog("Alarmadresse eingefügt", Color.Green)
            info.Show()

            ' Alarmadressen_leeren sets modus to "", so the "Change" block below is skipped after
            ' an insert.
            Call Alarmadressen_leeren()
            Call Alarmadressen_Laden()
        End If

        If modus = "Change" Then
            If Alarmadresse_Bezeichnung_TXT.Text = "" Then
                Dim informationsdialog As New Info_Dialog("Bezeichnung eintragen", Color.Red)
                informationsdialog.Show()
                Return
            Else
                Dim x As Integer
                ' Checks against the grid, not the database. A name equal to another row's
                ' Bezeichnung is rejected unless it equals the selected row's own name. Example:
                ' rows "A" and "B" with "A" selected: text "B" is rejected, text "A" passes.
                For x = 0 To Alarmadresse_DGV.Rows.Count - 1
                    If Alarmadresse_Bezeichnung_TXT.Text <> Nothing Then
                        If Alarmadresse_DGV.Rows(x).Cells(1).Value.ToString = Alarmadresse_Bezeichnung_TXT.Text And Alarmadresse_DGV.SelectedRows(0).Cells(1).Value.ToString <> Alarmadresse_Bezeichnung_TXT.Text Then
                            Dim informationsdialog As New Info_Dialog("Alarmadresse bereits Vorhanden", Color.Red)
                            informationsdialog.Show()
                            con.Close()
                            con.Open()
                            Return
                        End If
                    End If
                Next
                con.Close()
                con.Open()
                ' The row to update is the current selection. Keeping the grid and Löschen disabled
                ' during editing stops that selection from changing.
                Parameter_setzen(CInt(AlarmwegID_ueber_Bezeichnung(Alarmadresse_Alarmweg_CB.Text)), Alarmadresse_Bezeichnung_TXT.Text, Alarmadresse_Ausloesung_TXT.Text, CInt(Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString))
                cmd.CommandText = "update Alarmadresse set Alarmweg = ?, Bezeichnung = ?, Alarmlabel = ? where ID = ?"
                cmd.ExecuteNonQuery()
                Dim info As New Info_Dialog("Alarmadresse geändert", Color.Green)
                info.Show()
                Log.Adminlog(Me.Name.ToString, "Alarmadresse " & Alarmadresse_Bezeichnung_TXT.Text & " hinzugefügt")
                Call Alarmadressen_leeren()
                Call Alarmadressen_Laden()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clearing first resets modus and the fields, and then the edit controls are enabled for a
    ''' fresh entry.
    ''' </summary>
    Private Sub Alarmadressen_TSM_NEU_Click(sender As Object, e As EventArgs) Handles Alarmadressen_TSM_NEU.Click
        Call Alarmadressen_leeren()
        Alarmadressen_speichern_BTN.Visible = True
        Alarmadressen_abbruch_BTN.Visible = True
        Alarmadresse_Alarmweg_CB.Enabled = True
        Alarmadresse_Bezeichnung_TXT.Enabled = True
        Alarmadresse_Ausloesung_TXT.Enabled = True
        Alarmadresse_Ausloesen_LBL.Visible = True

        Alarmadressen_speichern_BTN.Text = "Hinzufügen"
        Alarmadresse_DGV.Enabled = False
        modus = "New"
    End Sub

    ''' <summary>
    ''' Needs a selected row, whose values the grid click handler has already put into the fields;
    ''' nothing is reloaded here.
    ''' </summary>
    Private Sub Alarmadressen_TSM_AENDERN_Click(sender As Object, e As EventArgs) Handles Alarmadressen_TSM_AENDERN.Click
        If Alarmadresse_DGV.SelectedRows.Count > 0 Then
            Alarmadressen_speichern_BTN.Visible = True
            Alarmadressen_abbruch_BTN.Visible = True
            Alarmadresse_Alarmweg_CB.Enabled = True
            Alarmadresse_Bezeichnung_TXT.Enabled = True
            Alarmadresse_Ausloesung_TXT.Enabled = True
            Alarmadresse_Ausloesen_LBL.Visible = True
            Alarmadressen_speichern_BTN.Text = "Ändern"
            modus = "Change"
            Alarmadresse_DGV.Enabled = False
            Alarmadressen_TSM_LOESCHEN.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Works in two phases. First it collects each referencing entry into Alarmadresse_loeschen_DGV
    ''' and asks for confirmation. Then Alarmadresse_löschen deletes the address and rewrites those
    ''' entries.
    ''' </summary>
    Private Sub Alarmadressen_TSM_LOESCHEN_Click(sender As Object, e As EventArgs) Handles Alarmadressen_TSM_LOESCHEN.Click
        Dim funkruf As String = ""
        Dim ID_FZ_EVT As Integer
        Dim funkruf_neu As String = ""
        Dim Art As String = ""
        Dim nachfrage As String = ""

        If Alarmadresse_DGV.SelectedRows.Count = 1 Then
            Alarmadresse_loeschen_DGV.Rows.Clear()

            If MsgBox("Wollen Sie die ausgewählte Alarmadresse  " & Alarmadresse_DGV.SelectedRows(0).Cells(1).Value.ToString & " wirklich löschen?", vbYesNo) = vbNo Then Return
            con.Close()
            con.Open()
            ' The LIKE pattern "%$<ID>%" only prefilters rows. For ID 1 it also matches "$12$", so
            ' the loop below compares whole parts exactly.
            Parameter_setzen("%$" & Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString & "%")
            cmd.CommandText = "Select * from Funkruf where Alarmadresse Like ?"
            reader = cmd.ExecuteReader
            While reader.Read
                funkruf = reader("Alarmadresse").ToString
                Art = reader("Funkruf").ToString
                Dim Teile_FZ() As String = Split(funkruf, "$")
                For Each Item_FZ As String In Teile_FZ
                    ' A list starting with "$" splits into a leading empty part, which is skipped.
                    If Item_FZ = "" Then Continue For
                    Dim Teil_Item_FZ As String = Item_FZ

                    If Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString = CStr(Teil_Item_FZ) Then
                        ' A "$" is appended so an ID at the end of the list also matches the
                        ' pattern. Then the extra last character is dropped. Example with ID 1:
                        ' "$3$1" becomes "$3$1$", then "$3$", then "$3". With ID 1 again, "$1$12$"
                        ' becomes "$1$12$$", then "$12$$", then "$12$".
                        funkruf_neu = Replace(funkruf & "$", "$" & Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString & "$", "$")
                        funkruf_neu = funkruf_neu.Substring(0, funkruf_neu.Length - 1)
                        ' Cell 0 holds the kind, cell 1 the key used by the later update (the
                        ' Funkruf value here) and cell 2 the new list.
                        Alarmadresse_loeschen_DGV.Rows.Add("FZ", Art, funkruf_neu)
                        If nachfrage = "" Then
                            nachfrage = "Fahrzeug: " & Art
                        Else
                            nachfrage = nachfrage + vbNewLine + "Fahrzeug: " & Art
                        End If
                    End If
                Next
            End While
            con.Close()
            reader.Close()
            con.Close()

            con.Open()
            Parameter_setzen("%$" & Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString & "%")
            cmd.CommandText = "Select * from San_UHS_EVT where Alarmadresse Like ?"
            reader = cmd.ExecuteReader
            While reader.Read
                funkruf = reader("Alarmadresse").ToString
                ID_FZ_EVT = CInt(reader("ID").ToString)
                Art = reader("Rufname").ToString
                Dim Teile_San_UHS_EVT() As String = Split(funkruf, "$")
                For Each Item_San_UHS_EVT As String In Teile_San_UHS_EVT
                    If Item_San_UHS_EVT = "" Then Continue For
                    Dim Teil_Item_San_UHS_EVT As String = Item_San_UHS_EVT

                    If Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString = CStr(Teil_Item_San_UHS_EVT) Then
                        funkruf_neu = Replace(funkruf & "$", "$" & Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString & "$", "$")
                        funkruf_neu = funkruf_neu.Substring(0, funkruf_neu.Length - 1)
                        ' For San_UHS_EVT the key in cell 1 is the row ID, while Rufname is used
                        ' only for the confirmation text.
                        Alarmadresse_loeschen_DGV.Rows.Add("EVT", ID_FZ_EVT, funkruf_neu)
                        If nachfrage = "" Then
                            nachfrage = "EVT: " & Art
                        Else
                            nachfrage = nachfrage + vbNewLine + "EVT: " & Art
                        End If
                    End If
                Next
            End While
            con.Close()
            reader.Close()
            ' A second confirmation is asked only when at least one entry references the address;
            ' otherwise the address is deleted directly.
            If nachfrage <> "" Then
                If MsgBox("Alarmadresse  " & Alarmadresse_DGV.SelectedRows(0).Cells(1).Value.ToString & vbNewLine & "wird bei folgenden Einträgen entfernt: " & vbNewLine & nachfrage & vbNewLine & "wirklich löschen?", vbYesNo) = vbNo Then Return
                Call Alarmadresse_löschen(True)
            Else
                Call Alarmadresse_löschen(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Relies on the grid's selected row still being the one confirmed in the Löschen handler, both
    ''' for the deleted ID and for the collected rows.
    ''' </summary>
    Private Sub Alarmadresse_löschen(Alarmadresse_genutzt As Boolean)
        con.Close()
        con.Open()
        Parameter_setzen(CInt(Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString))
        cmd.CommandText = "delete from Alarmadresse where ID = ?"
        cmd.ExecuteNonQuery()
        con.Close()

        If Alarmadresse_genutzt = True Then
            For Each row As DataGridViewRow In Alarmadresse_loeschen_DGV.Rows
                If row.Cells(0).Value.ToString = "FZ" Then
                    con.Close()
                    con.Open()
                    ' Funkruf rows are updated by matching their Funkruf value, and San_UHS_EVT
                    ' rows below by their ID, as stored in cell 1.
                    Parameter_setzen(row.Cells(2).Value.ToString, row.Cells(1).Value.ToString)
                    cmd.CommandText = "update Funkruf set Alarmadresse = ? where funkruf = ?"
                    cmd.ExecuteNonQuery()
                    con.Close()
                Else
                    con.Close()
                    con.Open()
                    Parameter_setzen(row.Cells(2).Value.ToString, CInt(row.Cells(1).Value.ToString))
                    cmd.CommandText = "update San_UHS_EVT set Alarmadresse = ? Where ID = ?"
                    cmd.ExecuteNonQuery()
                    con.Close()
                End If
            Next

        End If

        Dim inf As New Info_Dialog("Alarmadresse gelöscht", Color.Green)
        inf.Show()
        ' Reloading also clears the grid selection, so no deleted row stays selected.
        Call Alarmadressen_Laden()
    End Sub
    ''' <summary>
    ''' Reads the fields from the database rather than from the grid. If no row matches, alarmweg
    ''' stays 0 and the combo gets the empty text returned by the lookup.
    ''' </summary>
    Private Sub Alarmadresse_DGV_Click(sender As Object, e As EventArgs) Handles Alarmadresse_DGV.Click
        If Alarmadresse_DGV.SelectedRows.Count = 1 Then
            Dim alarmweg As Integer
            con.Close()
            con.Open()
            Parameter_setzen(CInt(Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString))
            cmd.CommandText = "Select * from Alarmadresse where ID = ?"
            reader = cmd.ExecuteReader
            While reader.Read
                Alarmadresse_Bezeichnung_TXT.Text = reader("Bezeichnung").ToString
                Alarmadresse_Ausloesung_TXT.Text = reader("Alarmlabel").ToString
                alarmweg = CInt(reader("Alarmweg"))
            End While
            reader.Close()
            con.Close()
            Alarmadresse_Alarmweg_CB.Text = AlarmwegBezeichnung_ueber_ID(alarmweg)
        End If
    End Sub

#End Region

#Region "IDandBezeichnung"
    ''' <summary>
    ''' Has no declared return type, so it returns Object and callers wrap it in CInt. It gives the
    ''' ID of the last matching row, or 0 if none matches, and leaves the connection open.
    ''' </summary>
    Public Function AlarmwegID_ueber_Bezeichnung(ByVal Bezeichnung_Alarmadresse As String)
        con.Close()
        con.Open()
        Parameter_setzen(Bezeichnung_Alarmadresse)
        cmd.CommandText = "select * from Alarmweg where Bezeichnung = ?"
        reader = cmd.ExecuteReader
        Dim Alarmweg_ID As Integer
        While reader.Read
            Alarmweg_ID = CInt(reader("ID").ToString)
        End While
        reader.Close()
        Return Alarmweg_ID
    End Function

    ''' <summary>
    ''' Returns the Bezeichnung of the last matching row, or "" if the ID matches no Alarmweg; the
    ''' connection stays open.
    ''' </summary>
    Public Function AlarmwegBezeichnung_ueber_ID(ByVal ID_Alarmweg As Integer) As String
        Dim Alarmweg As String = ""
        con.Close()
        con.Open()
        Parameter_setzen(ID_Alarmweg)
        cmd.CommandText = "select * from Alarmweg where ID = ?"
        reader = cmd.ExecuteReader
        While reader.Read
            Alarmweg = reader("Bezeichnung").ToString
        End While
        reader.Close()
        Return Alarmweg
    End Function

#End Region

    ''' <summary>
    ''' The Anbieter column of the chosen Alarmweg selects the hint and caption for the Alarmlabel
    ''' field. An Anbieter not listed here leaves the texts from the previous choice in place.
    ''' </summary>
    Private Sub Alarmadresse_Alarmweg_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Alarmadresse_Alarmweg_CB.SelectedIndexChanged
        Dim anbieter As String = ""
        con.Close()
        con.Open()
        Parameter_setzen(Alarmadresse_Alarmweg_CB.Text)
        cmd.CommandText = "select * from Alarmweg where Bezeichnung = ?"
        reader = cmd.ExecuteReader
        While reader.Read
            anbieter = reader("Anbieter").ToString
        End While
        reader.Close()
        con.Close()

        If anbieter = "GroupAlarm" Then
            Alarmadresse_Ausloesen_LBL.Text = "LabelID eintragen."
            LabelAusloesen.Text = "LabelID:"
        ElseIf anbieter = "Divera24/7" Then
            Alarmadresse_Ausloesen_LBL.Text = "RIC der Gruppe eintragen."
            LabelAusloesen.Text = "Gruppen-RIC:"
        ElseIf anbieter = "PowerAlarm" Then
            Alarmadresse_Ausloesen_LBL.Text = "Kürzel der Gruppe eintragen."
            LabelAusloesen.Text = "Gruppenkürzel:"
        End If
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click

    End Sub
End Class
