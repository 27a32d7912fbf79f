' Lets a configuration form download resource archives and keep a small database of Schleifen
' (loops) and AAO entries that group them. The download handlers check the connection, ask before
' replacing an existing folder, delete it, fetch the archive through Download.bo, unpack it with
' ClassUnzip and then refresh dependent views. The database part shares the form-level cmd, con
' and reader objects and a string field modus, which menu items set to a mode that the matching
' button handler then executes. AAO_laden refills the combobox and list view after every change.
' The list view's hidden third column holds each Schleife ID, and AAO rows store the checked IDs
' as a pipe-joined list.
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form

#Region "Variablen"
#End Region

#Region "Download"

    Private Sub Rettungskarte_BTN_Click(sender As Object, e As EventArgs) Handles RettungskarteDL_BTN.Click
        ' Captured before any deletion so the attribute check below reads the folder as it exists
        ' now.
        Dim Ordner As IO.DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(Application.StartupPath & "\Rettungskarten\")

        ' Nothing happens at all unless the internet check passes; the True argument goes to
        ' Netzwerk.internet unchanged.
        If Netzwerk.internet(True) Then
            If Directory.Exists(Application.StartupPath & "\Rettungskarten") Then
                ' Declining the prompt leaves through the Exit Sub below, so an existing folder is
                ' only removed with explicit consent.
                If MessageBox.Show("Der vorhandene Ordner und  die Rettungskarten werden überschrieben. " + vbCrLf +
                                   "Möchten Sie trotzdem Fortfahren ?", "Daten überschreiben ?", MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    ' An open Rettungskarte form is closed first so it no longer shows content
                    ' from the folder that is about to be deleted.
                    If Rettungskarte.Created Then Rettungskarte.Close()
                    ' The comparison is for equality with ReadOnly alone, not a bit test, so it
                    ' matches only when ReadOnly is the whole attribute value.
                    If Ordner.Attributes = IO.FileAttributes.ReadOnly Then
                        Dim Info As Info_Dialog = New Info_Dialog("Dateien sind Schreibgeschützt!" & vbCrLf & "Download nicht möglich", Color.Red)
                        Info.Show()
                        Exit Sub
                    Else
                        ' Recursive delete removes the folder and every file in it before the new
                        ' archive is unpacked.
                        Directory.Delete(Application.StartupPath & "\Rettungskarten", True)
                    End If
                Else
                    Exit Sub
                End If

            End If
            ' Unpacking only starts if Download.bo reports success for the Rettungskarten entry.
            If Download.bo(Download.files_vorgabe.rettungskarten) Then
                Dim DUZ As ClassUnzip = New ClassUnzip(Application.StartupPath & "\Rettungskarten.zip", Path.GetFileName(Application.StartupPath & "\Rettungskarten\"))
                ' The handler is attached before UnzipNow so the finish event is not missed.
                AddHandler DUZ.UnzipFinishd, AddressOf Unziped
                DUZ.UnzipNow()
                ' The archive is deleted right after UnzipNow returns, and statistik_auslesen is
                ' then called to refresh the statistics display.
                IO.File.Delete(Application.StartupPath & "\Rettungskarten.zip")
                statistik_auslesen()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same replace-then-download flow as the Rettungskarten handler, for the tactical symbols
    ''' folder, without closing any form first.
    ''' </summary>
    Private Sub Taktische_Zeichen_BTN_Click(sender As Object, e As EventArgs) Handles Taktische_Zeichen_BTN.Click
        If Netzwerk.internet(True) Then

            Dim Ordner As IO.DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(Application.StartupPath & "\zeichen\")
            If Directory.Exists(Application.StartupPath & "\zeichen") Then
                If MessageBox.Show("Der vorhandene Ordner und  die Taktischen Zeichen werden überschrieben. " + vbCrLf +
                                   "Möchten Sie trotzdem Fortfahren ?", "Daten überschreiben ?", MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    If Ordner.Attributes = IO.FileAttributes.ReadOnly Then
                        Dim Info As Info_Dialog = New Info_Dialog("Dateien sind Schreibgeschützt!" & vbCrLf & "Download nicht möglich", Color.Red)
                        Info.Show()
                        Exit Sub
                    Else
                        Directory.Delete(Application.StartupPath & "\Zeichen", True)
                    End If
                Else
                    Exit Sub
                End If

            End If
        End If
        ' This download block sits after the End If of the internet check rather than inside it.
        If Download.bo(Download.files_vorgabe.taktische_Zeichen) Then
            Dim DUZ As ClassUnzip = New ClassUnzip(Application.StartupPath & "\Zeichen.zip", Path.GetFileName(Application.StartupPath & "\Zeichen\"))
            AddHandler DUZ.UnzipFinishd, AddressOf Unziped
            DUZ.UnzipNow()
            IO.File.Delete(Application.StartupPath & "\Zeichen.zip")
            ' The Lagekarte tab is added back if it was removed, then Lagekarte_lesen reloads it
            ' with the newly unpacked symbols.
            If Not TabControlKonfig.TabPages.Contains(Lagekarte) Then TabControlKonfig.TabPages.Add(Lagekarte)
            Lagekarte_lesen()
        End If
    End Sub

    ''' <summary>
    ''' Only fetches the import/export database file; nothing is unpacked or reloaded afterwards.
    ''' </summary>
    Private Sub Im_ExportDL_BTN_Click(sender As Object, e As EventArgs) Handles Im_ExportDL_BTN.Click
        If Netzwerk.internet(True) Then
            Download.bo(Download.files_vorgabe.Import_Export_DB)
        End If
    End Sub

    ''' <summary>
    ''' Fetches the CSV import template; like the handler above, it only runs after the internet
    ''' check succeeds.
    ''' </summary>
    Private Sub BTNDownloadCSVVorlage_Click(sender As Object, e As EventArgs) Handles BTNDownloadCSVVorlage.Click
        If Netzwerk.internet(True) Then
            Download.bo(Download.files_vorgabe.CSVImport)
        End If

    End Sub

#End Region

#Region "alarmierung-kleine- DB"

    ''' <summary>
    ''' typ selects what to reload: "AAO" refills the keyword combobox, "Schleife" refills the list
    ''' view, and "alle" does both. modus stays "lesen" while loading and becomes "read" at the end,
    ''' which is the state in which ItemChecked warns the user.
    ''' </summary>
    Public Sub AAO_laden(ByVal typ As String)
        modus = "lesen"
        If typ = "AAO" Or typ = "alle" Then
            Try
                ' Parameters are cleared because cmd is shared and may still hold the ones from
                ' the last insert, update or delete.
                cmd.Parameters.Clear()
                cmd.CommandText = "select * from AAO"
                ' Closing first makes the Open call work whether the connection was left open or
                ' not, and it also closes any reader still open on it.
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader()
                Alarmstichwort_CB.Items.Clear()
                Do While reader.Read
                    ' Only the Name column is used here; the stored loop list of each AAO is read
                    ' later in Alarmstichwort_CB_SelectedIndexChanged.
                    Alarmstichwort_CB.Items.Add(reader.Item("Name").ToString)
                Loop
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If Funkruf.debug Then
                    MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
                Else
                    MsgBox("Fehler beim Lesen des Datensatzes!")
                End If
            End Try
        End If

        ' Separate Try block, so a failure while loading AAO entries does not stop the Schleifen
        ' list from loading.
        If typ = "Schleife" Or typ = "alle" Then
            Try
                cmd.Parameters.Clear()
                cmd.CommandText = "select * from Schleifen"
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader()
                Schleifenübersicht_LV.Items.Clear()


                Dim item As ListViewItem
                Do While reader.Read
                    ' Column order is Name, Schleife, ID; other handlers read SubItems(1) and
                    ' SubItems(2) by these positions.
                    item = New ListViewItem(reader.Item("Name").ToString)
                    item.SubItems.Add(reader.Item("Schleife").ToString)
                    ' The ID lands in the column that ColumnWidthChanged keeps at zero width, so
                    ' it is stored but not visible.
                    item.SubItems.Add(reader.Item("ID").ToString)
                    Schleifenübersicht_LV.Items.Add(item)
                Loop
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If Funkruf.debug Then
                    MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
                Else
                    MsgBox("Fehler beim Lesen des Datensatzes!")
                End If
            End Try
        End If
        modus = "read"
    End Sub

    ''' <summary>
    ''' This and the next two menu handlers open the same editor and differ only in button caption
    ''' and modus. Checking Schleifen_RB switches the view to the plain loop list, without
    ''' checkboxes.
    ''' </summary>
    Private Sub Schleife_Neu_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Schleife_Neu_ToolStripMenuItem.Click
        alarmierung_var_BTN.Text = "Neu"
        alarmierung_var_BTN.Visible = True
        Name_TXT.Visible = True
        Schleifen_TXT.Visible = True
        Alarmstichwort_CB.Text = Nothing
        ' The combobox is disabled while editing so a keyword selection cannot re-mark rows
        ' mid-edit.
        Alarmstichwort_CB.Enabled = False
        alarmierung_abbrechen_BTN.Visible = True
        Schleifen_RB.Checked = True
        Name_LBL.Visible = True
        Schleife_LBL.Visible = True
        modus = "NewSchleife"
    End Sub

    Private Sub Schleife_Ändern_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Schleife_Ändern_ToolStripMenuItem.Click
        alarmierung_var_BTN.Text = "Ändern"
        alarmierung_var_BTN.Visible = True
        Name_TXT.Visible = True
        Schleifen_TXT.Visible = True
        Alarmstichwort_CB.Text = Nothing
        Alarmstichwort_CB.Enabled = False
        alarmierung_abbrechen_BTN.Visible = True
        Schleifen_RB.Checked = True
        Name_LBL.Visible = True
        Schleife_LBL.Visible = True
        modus = "ChangeSchleife"
    End Sub

    Private Sub Schleife_Löschen_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Schleife_Löschen_ToolStripMenuItem.Click
        alarmierung_var_BTN.Text = "Löschen"
        alarmierung_var_BTN.Visible = True
        Name_TXT.Visible = True
        Schleifen_TXT.Visible = True
        Alarmstichwort_CB.Text = Nothing
        Alarmstichwort_CB.Enabled = False
        alarmierung_abbrechen_BTN.Visible = True
        Schleifen_RB.Checked = True
        Name_LBL.Visible = True
        Schleife_LBL.Visible = True
        modus = "delSchleife"
    End Sub

    ''' <summary>
    ''' The name box is cleared for a new AAO. The Schleifen to include are chosen by checking rows
    ''' in the list view, which AAO_var_BTN_Click collects.
    ''' </summary>
    Private Sub AAO_NeuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AAO_HinzufügenToolStripMenuItem.Click 'AAO neu
        modus = "NewAAO"
        AAO_var_BTN.Text = "Neu"
        AAO_var_BTN.Visible = True
        AAO_abbrechen_BTN.Visible = True
        AAO_Name_TXT.Visible = True
        AAO_Name_TXT.Text = Nothing
        Alarmstichwort_CB.Enabled = False
        Alarmstichwort_CB.Text = Nothing
    End Sub

    Private Sub AAO_ÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AAO_ÄndernToolStripMenuItem.Click 'AAO ändern
        modus = "ChangeAAO"
        AAO_var_BTN.Text = "Ändern"
        AAO_var_BTN.Visible = True
        AAO_abbrechen_BTN.Visible = True
        AAO_Name_TXT.Visible = True
        ' The name box starts with the current keyword, while the combobox keeps the old name that
        ' the update statement matches on.
        AAO_Name_TXT.Text = Alarmstichwort_CB.Text
    End Sub


    ''' <summary>
    ''' No name box is shown; the deletion acts on whatever keyword the combobox shows.
    ''' </summary>
    Private Sub AAO_LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AAO_LöschenToolStripMenuItem.Click 'AAO löschen
        modus = "delAAO"
        AAO_var_BTN.Text = "Löschen"
        AAO_var_BTN.Visible = True
        AAO_abbrechen_BTN.Visible = True
    End Sub


    ''' <summary>
    ''' Runs the action prepared by one of the Schleife menu items, chosen by modus. Validation
    ''' failures exit before the reset at the end, so the editor stays open for correction.
    ''' </summary>
    Private Sub alarmierung_var_BTN_Click(sender As Object, e As EventArgs) Handles alarmierung_var_BTN.Click 'Schleife Verändern
        Dim ret As Integer = 0

        If modus = "NewSchleife" Then
            If Name_TXT.Text = "" Or Schleifen_TXT.Text = "" Then
                Dim Info As Info_Dialog = New Info_Dialog("Name / Schleife eintragen", Color.Red)
                Info.Show()
                Exit Sub
            End If
            ' Together with the KeyPress filter, this requires the loop code to have at least five
            ' characters, so "1234" is rejected and "12345" passes.
            If Schleifen_TXT.Text.Length < 5 Then
                Dim Info As Info_Dialog = New Info_Dialog("Schleife überprüfen", Color.Red)
                Info.Show()
                Exit Sub
            End If
            Try
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                cmd.CommandText = "insert into Schleifen (Name, Schleife) values (?, ?)"
                cmd.Parameters.AddWithValue("?", Name_TXT.Text)
                cmd.Parameters.AddWithValue("?", Schleifen_TXT.Text)
                ' ExecuteNonQuery returns the number of affected rows; success is only reported
                ' when at least one row was written.
                ret = cmd.ExecuteNonQuery
                If ret > 0 Then
                    Dim Info As Info_Dialog = New Info_Dialog("Schleife eingefügt", Color.Green)
                    Info.Show()
                End If
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
            End Try

        ElseIf modus = "ChangeSchleife" Then
            If Name_TXT.Text = "" Or Schleifen_TXT.Text = "" Then
                Dim Info As Info_Dialog = New Info_Dialog("Name / Schleife eintragen", Color.Red)
                Info.Show()
                Exit Sub
            End If
            If Schleifen_TXT.Text.Length < 5 Then
                Dim Info As Info_Dialog = New Info_Dialog("Schleife überprüfen", Color.Red)
                Info.Show()
                Exit Sub
            End If
            Try
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                ' The row is found by ID, not by name, so both Name and Schleife can be changed in
                ' one step.
                cmd.CommandText = "update Schleifen set Name = ?,Schleife = ? where ID = ?"
                cmd.Parameters.AddWithValue("?", Name_TXT.Text)
                cmd.Parameters.AddWithValue("?", Schleifen_TXT.Text)
                ' The ID comes from the hidden third column of the first selected list row.
                cmd.Parameters.AddWithValue("?", CInt(Schleifenübersicht_LV.SelectedItems(0).SubItems(2).Text))
                ret = cmd.ExecuteNonQuery
                If ret > 0 Then
                    Dim Info As Info_Dialog = New Info_Dialog("Schleife geändert", Color.Green)
                    Info.Show()

                End If
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
            End Try

        ElseIf modus = "delSchleife" Then
            If Name_TXT.Text = "" Or Schleifen_TXT.Text = "" Then
                Dim Info As Info_Dialog = New Info_Dialog("Name / Schleife auswählen", Color.Red)
                Info.Show()
                Exit Sub
            End If
            If MsgBox("Wollen Sie die ausgewählte Schleife wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            Try
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                ' The row to delete is matched by the Name and Schleife of the selected list row,
                ' not by the text boxes, so identical duplicate rows are all removed together.
                cmd.CommandText = "delete from Schleifen where Name = ? and Schleife =  ?"
                cmd.Parameters.AddWithValue("?", Schleifenübersicht_LV.SelectedItems(0).Text)
                cmd.Parameters.AddWithValue("?", Schleifenübersicht_LV.SelectedItems(0).SubItems(1).Text)
                ret = cmd.ExecuteNonQuery
                If ret > 0 Then
                    Dim Info As Info_Dialog = New Info_Dialog("Schleife gelöscht", Color.Green)
                    Info.Show()
                End If
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
            End Try
        End If

        ' The editor is reset and both views reloaded whether the statement succeeded, affected
        ' nothing or threw.
        Name_TXT.Visible = False
        Schleifen_TXT.Visible = False
        alarmierung_var_BTN.Visible = False
        alarmierung_abbrechen_BTN.Visible = False
        Name_LBL.Visible = False
        Schleife_LBL.Visible = False
        Alarmstichwort_CB.Enabled = True

        AAO_laden("alle")
    End Sub

    ''' <summary>
    ''' Hides the loop editor without touching the database and sets modus back to "lesen".
    ''' </summary>
    Private Sub alarmierung_abbrechen_BTN_Click(sender As Object, e As EventArgs) Handles alarmierung_abbrechen_BTN.Click
        Name_TXT.Visible = False
        Schleifen_TXT.Visible = False
        alarmierung_var_BTN.Visible = False
        alarmierung_abbrechen_BTN.Visible = False
        Alarmstichwort_CB.Enabled = True
        Name_LBL.Visible = False
        Schleife_LBL.Visible = False
        modus = "lesen"
    End Sub

    ''' <summary>
    ''' Collects the checked list rows first; for example, checked rows with Schleife 12345 and
    ''' 67890 and IDs 3 and 7 give namen "12345|67890|" and ids "3|7|", each ending with a pipe.
    ''' </summary>
    Private Sub AAO_var_BTN_Click(sender As Object, e As EventArgs) Handles AAO_var_BTN.Click
        Dim ret As Integer = 0
        Dim namen As String = Nothing
        Dim ids As String = Nothing
        For i = 0 To Schleifenübersicht_LV.Items.Count - 1
            If Schleifenübersicht_LV.Items.Item(i).Checked = True Then
                namen = namen & Schleifenübersicht_LV.Items.Item(i).SubItems(1).Text & "|"
                ids = ids & Schleifenübersicht_LV.Items.Item(i).SubItems(2).Text & "|"
            End If
        Next
        If modus = "NewAAO" Then
            If AAO_Name_TXT.Text = "" Then
                Dim Info As Info_Dialog = New Info_Dialog("AAO eintragen", Color.Red)
                Info.Show()
                Exit Sub
            End If
            Try
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                cmd.CommandText = "insert into AAO (Name, Schleifen,IDlist) values (?, ?, ?)"
                cmd.Parameters.AddWithValue("?", AAO_Name_TXT.Text)
                ' namen and ids stay Nothing when no row is checked, so the fallback writes empty
                ' text instead.
                cmd.Parameters.AddWithValue("?", If(namen, ""))
                cmd.Parameters.AddWithValue("?", If(ids, ""))
                ret = cmd.ExecuteNonQuery
                If ret > 0 Then
                    Dim Info As Info_Dialog = New Info_Dialog("AAO eingefügt", Color.Green)
                    Info.Show()
                End If
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
            End Try

        ElseIf modus = "ChangeAAO" Then
            If AAO_Name_TXT.Text = "" Then
                Dim Info As Info_Dialog = New Info_Dialog("AAO eintragen", Color.Red)
                Info.Show()
                Exit Sub
            End If
            Try
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                ' The new name comes from the text box and the WHERE matches the old name still
                ' shown in the combobox, which lets an AAO be renamed.
                cmd.CommandText = "update AAO set Name = ?,Schleifen = ?,IDlist = ? where Name = ?"
                cmd.Parameters.AddWithValue("?", AAO_Name_TXT.Text)
                cmd.Parameters.AddWithValue("?", If(namen, ""))
                cmd.Parameters.AddWithValue("?", If(ids, ""))
                cmd.Parameters.AddWithValue("?", Alarmstichwort_CB.Text)
                ret = cmd.ExecuteNonQuery
                If ret > 0 Then
                    Dim Info As Info_Dialog = New Info_Dialog("AAO geändert", Color.Green)
                    Info.Show()
                End If
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
            End Try

        ElseIf modus = "delAAO" Then
            If Alarmstichwort_CB.Text = "" Then
                Dim Info As Info_Dialog = New Info_Dialog("AAO auswählen", Color.Red)
                Info.Show()
                Exit Sub
            End If
            If MsgBox("Wollen Sie die ausgewählte AAO wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            Try
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                ' Every AAO row with this name is removed, since matching is by name only.
                cmd.CommandText = "delete from AAO where Name = ?"
                cmd.Parameters.AddWithValue("?", Alarmstichwort_CB.Text)
                ret = cmd.ExecuteNonQuery
                If ret > 0 Then
                    Dim Info As Info_Dialog = New Info_Dialog("AAO gelöscht", Color.Green)
                    Info.Show()
                End If
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
            End Try
        End If

        ' The AAO editor is hidden and the combobox re-enabled after the reload, whichever branch
        ' ran.
        AAO_laden("alle")
        AAO_abbrechen_BTN.Visible = False
        AAO_var_BTN.Visible = False
        AAO_Name_TXT.Visible = False
        Alarmstichwort_CB.Enabled = True
    End Sub

    Private Sub AAO_abbrechen_BTN_Click(sender As Object, e As EventArgs) Handles AAO_abbrechen_BTN.Click
        AAO_abbrechen_BTN.Visible = False
        AAO_var_BTN.Visible = False
        AAO_Name_TXT.Visible = False
        Alarmstichwort_CB.Enabled = True
        modus = "lesen"
    End Sub

    ''' <summary>
    ''' Marks the Schleifen belonging to the selected AAO. modus is "lesen" while boxes are checked
    ''' here so ItemChecked stays silent, and becomes "read" afterwards so later manual checks
    ''' trigger its hint.
    ''' </summary>
    Private Sub Alarmstichwort_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Alarmstichwort_CB.SelectedIndexChanged
        If Alarmstichwort_CB.Text <> Nothing Then
            modus = "lesen"
            ' Turning on checkboxes and checking AAO_RB switches the view into AAO mode before the
            ' rows are marked.
            Schleifenübersicht_LV.CheckBoxes = True
            AAO_RB.Checked = True
            Dim ids As String = Nothing
            cmd.Parameters.Clear()
            cmd.CommandText = "select * from AAO where Name = ?"
            cmd.Parameters.AddWithValue("?", Alarmstichwort_CB.Text)
            con.Close()

            con.Open()
            reader = cmd.ExecuteReader
            Do While reader.Read
                ' If several rows share the name, the IDlist of the last row read is the one kept.
                ids = reader.Item("IDlist").ToString
            Loop

            ' The trailing pipe is cut so the split yields no trailing empty element; "3|7|"
            ' becomes "3|7" and splits into "3" and "7".
            If ids.EndsWith("|") = True Then
                ids = ids.Remove(ids.Length - 1, 1)
            End If

            Dim idlist() As String = ids.Split(New Char() {"|"c})


            ' Every row is reset first, so marks from a previously selected AAO do not remain.
            For i = 0 To Schleifenübersicht_LV.Items.Count - 1
                Schleifenübersicht_LV.Items.Item(i).Checked = False
                Schleifenübersicht_LV.Items.Item(i).BackColor = SystemColors.Window
            Next
            For Each zaehler As String In idlist
                For i = 0 To Schleifenübersicht_LV.Items.Count - 1
                    ' IDs are compared as text against the hidden ID column, and each matching row
                    ' is checked and coloured green.
                    If zaehler = Schleifenübersicht_LV.Items.Item(i).SubItems(2).Text Then
                        Schleifenübersicht_LV.Items.Item(i).Checked = True
                        Schleifenübersicht_LV.Items.Item(i).BackColor = Color.Green
                    End If
                Next
            Next
            modus = "read"
        End If
    End Sub

    ''' <summary>
    ''' Any attempt to resize the ID column snaps it back to zero width, keeping it hidden.
    ''' </summary>
    Private Sub Schleifenübersicht_LV_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles Schleifenübersicht_LV.ColumnWidthChanged
        If Schleifenübersicht_LV.Columns(2).Width <> 0 Then
            Schleifenübersicht_LV.Columns(2).Width = 0
        End If
    End Sub

    ''' <summary>
    ''' Fires for every check change, including ones made by code; the modus values set around those
    ''' code paths keep the hint limited to user clicks in read mode.
    ''' </summary>
    Private Sub Schleifenübersicht_LV_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles Schleifenübersicht_LV.ItemChecked
        If modus = "read" Then
            MessageBox.Show("Bitte Menüpunkt: AAO -> Neu / Ändern wählen")
        End If
    End Sub

    Private Sub Schleifenübersicht_LV_MouseDoubleClick(sender As Object, e As EventArgs) Handles Schleifenübersicht_LV.MouseDoubleClick
        ' And binds tighter than Or, so this reads as (rows present And selection present And
        ' modus = "ChangeSchleife" or "delSchleife") Or modus = "NewSchleife". VB's And and Or
        ' evaluate both sides.
        If Schleifenübersicht_LV.Items.Count > 0 And Schleifenübersicht_LV.SelectedItems.Count > 0 And
            (modus = "ChangeSchleife" Or modus = "delSchleife") Or modus = "NewSchleife" Then
            ' Copies the clicked row's name and loop code into the editor boxes.
            Name_TXT.Text = Schleifenübersicht_LV.SelectedItems(0).Text
            Schleifen_TXT.Text = Schleifenübersicht_LV.SelectedItems(0).SubItems(1).Text
        End If
    End Sub

    Private Sub Schleifen_RB_CheckedChanged(sender As Object, e As EventArgs) Handles Schleifen_RB.CheckedChanged
        ' Acts only when the button becomes checked, not when it is cleared; it hides checkboxes
        ' and reloads only the Schleifen list.
        If Schleifen_RB.Checked = True Then
            Schleifenübersicht_LV.CheckBoxes = False
            AAO_laden("Schleife")
        End If
    End Sub
#End Region

#Region "Funkstille - Durchsage"
    ''' <summary>
    ''' Allows only digits, a hyphen, the letters K, M, S, F, P, W, Z, E, R, T and D in either case,
    ''' and Backspace; every other typed key is swallowed.
    ''' </summary>
    Private Sub Schleifen_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Schleifen_TXT.KeyPress
        If Not "1234567890KMSFPWZERTD-kmsfpwzertd".Contains(CStr(e.KeyChar)) And e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Browse_Funkstille_BTN_Click(sender As Object, e As EventArgs) Handles Browse_Funkstille_BTN.Click
        ' Using disposes the dialog when the block ends, whether or not a file was picked.
        Using openfile As OpenFileDialog = New OpenFileDialog()
            openfile.InitialDirectory = ""
            openfile.AutoUpgradeEnabled = True
            openfile.Title = "Durchsage Funkstille wählen"
            ' Only .wav files are offered; a cancelled dialog leaves the current path unchanged.
            openfile.Filter = "Wavedateien (*.wav)|*.wav"
            openfile.FilterIndex = 1
            ' RestoreDirectory puts the process's current directory back after the dialog.
            openfile.RestoreDirectory = True

            If openfile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Funkstille_Pfad_TXT.Text = openfile.FileName
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Only clears the stored path text after confirmation; the wave file itself is not deleted.
    ''' </summary>
    Private Sub Funkstille_löschen_BTN_Click(sender As Object, e As EventArgs) Handles Funkstille_löschen_BTN.Click
        If MsgBox("Wollen Sie wirklich die Durchsage löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Funkstille_Pfad_TXT.Text = Nothing
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Removes every Schleife after two steps: a warning whose default button is No, then a
    ''' Konfigurator login through Anmelden. The deletion only goes ahead if the login result is not
    ''' the text "False".
    ''' </summary>
    Private Sub Alle_Schleifen_löschen_Click(sender As Object, e As EventArgs) Handles Alle_Schleifen_löschen.Click
        If MessageBox.Show("Wollen Sie ALLE Schleifen wirklich löschen?", "Schleifen löschen?", MessageBoxButtons.YesNo,
                               MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim anmeldung As New Anmelden("Konfigurator", 0)
            anmeldung.ShowDialog()
            If anmeldung.Result() = "False" Then
                Dim Info As Info_Dialog = New Info_Dialog("hleifen löschen nicht möglich!", Color.Red)
                Info.Show()
                Exit Sub
            End If
            Try
                Dim ret As Integer = 0
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                cmd.CommandText = "delete from Schleifen"
                ' The affected row count doubles as the number of deleted Schleifen shown to the
                ' user.
                ret = cmd.ExecuteNonQuery
                If ret > 0 Then
                    Dim Info As Info_Dialog = New Info_Dialog("Es wurden " & ret & " Schleifen gelöscht", Color.Green)
                    Info.Show()
                End If
                Schleifenübersicht_LV.CheckBoxes = False
                ' After deletion, the view is switched to the plain loop list and reloaded so it
                ' shows the now empty table.
                AAO_laden("Schleife")
                con.Close()
            Catch ex As Exception
                ' Unlike the other handlers, errors here are only shown as a message box and not
                ' written through Log.Fehlerlog.
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
End Class
