' Handles mouse, drag-and-drop, timer and context-menu events for the vehicle grid and the grids
' of main, open, running and closed operations. Vehicles are dragged as a "$"-delimited string of
' first-column values, and operations as "%" followed by the operation number. The shared DragDrop
' handler tells the two apart by that prefix. It assigns vehicles through FZzuordnen or passes an
' operation to Einsätze.einsatz_bearbeitung with a target-list code, then reloads the lists with
' einsatzlisteladen. Database access goes through the shared con, cmd and reader, and table names
' are built from Einsatz_aktuell.
Imports System.Net.Http.Headers
Imports System.Threading
Imports updateSystemDotNet.Controller

Partial Public Class Einsatzübersicht
    Inherits System.Windows.Forms.UserControl

#Region "Load und Timer"

#Region "DGV_Haupteinsatzlst"



    ''' <summary>
    ''' A left double-click opens the editing form for the operation number in cell 0 of the first
    ''' selected row. The remaining constructor arguments are passed as empty strings, False,
    ''' Date.MinValue or Nothing.
    ''' </summary>
    Private Sub DGV_Haupteinsatzlst_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DGV_Haupteinsatzlst.MouseDoubleClick
        If e.Button = MouseButtons.Left Then
            If DGV_Haupteinsatzlst.SelectedRows.Count <> 0 Then
                ' Cell 0 of a selected row must hold a value, because ToString is called on it
                ' directly.
                Dim f As Einsatzbearbeitung = New Einsatzbearbeitung(DGV_Haupteinsatzlst.SelectedRows(0).Cells.Item(0).Value.ToString, False, "", "", "", "", "", "", "", "", Date.MinValue, "", Nothing, Nothing, Nothing)
                f.Show(Me)
            End If
        End If
    End Sub


#End Region

    ''' <summary>
    ''' On each tick, but only once Einsatz_aktuell is set, counts running and optionally open
    ''' operations in table "&lt;Einsatz_aktuell&gt;_Einsatz" that have no vehicles and no EVT. Each
    ''' nonzero count plays a sound and shows a red info dialog. Nothing is remembered between
    ''' ticks, so the alert repeats every tick while the condition holds.
    ''' </summary>
    Private Sub Einsatztimer_Tick(sender As System.Object, e As System.EventArgs) Handles Einsatztimer.Tick

        If Einsatz_aktuell <> Nothing Then 'wurde ein aktueller Einsatz schon ausgewählt?
            Dim anz_laufend As Integer = 0
            Dim anz_offen As Integer = 0
            ' Closing first means Open is never called on a connection that another handler left
            ' open.
            con.Close()
            con.Open()
            ' Empty Fahrzeuge and EVT columns are taken to mean the operation has nothing
            ' assigned.
            cmd.CommandText = "select count(*) from " & Einsatz_aktuell & "_Einsatz  where Status = 'läuft' and Fahrzeuge = '' and EVT = ''"
            anz_laufend = CInt(cmd.ExecuteScalar)
            con.Close()

            If anz_laufend > 0 Then
                My.Computer.Audio.Play(My.Resources.Einsatz_ohne_Fahrzeug, AudioPlayMode.Background)
                Dim Info As Info_Dialog = New Info_Dialog("Laufender Einsatz ohne Fahrzeug.", Color.Red)
                Info.Show()
            End If

            ' The open-operation check runs only when XML_lesen returns True for the
            ' "einsatzoffeninfo" setting.
            If XML_lesen("einsatzoffeninfo", False) Then
                con.Close()
                con.Open()
                cmd.CommandText = "select count(*) from " & Einsatz_aktuell & "_Einsatz  where Status = 'offen' and Fahrzeuge = '' and EVT = ''"
                anz_offen = CInt(cmd.ExecuteScalar)
                con.Close()
                If anz_offen > 0 Then
                    My.Computer.Audio.Play(My.Resources.Unerledigter_Auftrag, AudioPlayMode.Background)
                    Dim Info As Info_Dialog = New Info_Dialog("Offener Einsatz ohne Fahrzeug.", Color.Red)
                    Info.Show()
                End If
            End If


        End If


    End Sub

#End Region

#Region "Fahrzeugliste DGV_Fahrzeuge"


    ''' <summary>
    ''' Colours the background of column 2 in the vehicle grid using get_farbe applied to the cell's
    ''' text. Selected cells return early, so they keep the default selection highlight.
    ''' </summary>
    Private Sub DGV_Fahrzeuge_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DGV_Fahrzeuge.CellPainting
        If (e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected Then Exit Sub
        Dim grid As DataGridView = DirectCast(sender, DataGridView)

        ' The row range check skips header cells, which report RowIndex -1.
        If e.ColumnIndex = 2 AndAlso IsBetween(e.RowIndex, 0, grid.RowCount - 1) Then
            _BackBrush.Color = get_farbe(e.Value.ToString)
            ' The background is filled first; e.Paint then draws the remaining parts in
            ' _NoBackPaintParts over it. e.Handled stops the grid from painting the cell again.
            e.Graphics.FillRectangle(_BackBrush, e.CellBounds)
            e.Paint(e.CellBounds, _NoBackPaintParts)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The range is inclusive at both ends: IsBetween(0, 0, 4) is True and IsBetween(-1, 0, 4) is
    ''' False.
    ''' </summary>
    Private Function IsBetween(value As Integer, low As Integer, high As Integer) As Boolean
        Return value >= low AndAlso value <= high
    End Function


    ''' <summary>
    ''' A single left click starts a vehicle drag. A left double-click selects the operation the
    ''' vehicle belongs to. A right click decides whether the vehicle context menu is attached.
    ''' </summary>
    Private Sub DGV_Fahrzeuge_MouseDown(sender As Object, e As MouseEventArgs) Handles DGV_Fahrzeuge.MouseDown ' Drag der Fahrzeuge
        If e.Button = Windows.Forms.MouseButtons.Left And e.Clicks = 1 Then

            Dim hti As DataGridView.HitTestInfo = DGV_Fahrzeuge.HitTest(e.X, e.Y)
            If hti.RowIndex >= 0 Then
                If DGV_Fahrzeuge.SelectedRows.Count > 0 Then

                    ' make a string which is added with $ 
                    Dim Markierung As String = ""

                    ' For selected vehicles "A" and "B", the loop builds "A$B$" and the next step
                    ' makes it "$A$B$". The leading "$" is what DragDrop uses to recognise
                    ' vehicles.
                    For Each row As DataGridViewRow In DGV_Fahrzeuge.SelectedRows
                        Markierung = Markierung + row.Cells(0).Value.ToString + "$"
                    Next
                    Markierung = "$" + Markierung
                    ' Copy matches the effect granted in DGV_Einsatzlisten_DragEnter, so the drop
                    ' is accepted by the operation grids.
                    DGV_Fahrzeuge.DoDragDrop(Markierung, DragDropEffects.Copy)
                End If
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.Clicks = 2 Then

            If (DGV_Fahrzeuge.SelectedRows.Count > 0) Then
                Dim Status As String = Nothing
                Dim ENR As String = Nothing

                ' Bestimmen ob das Fahrzeug zugeordnet ist und in welchem Einsatz
                cmd.CommandText = "select ENR, status  from " & Einsatz_aktuell & "_Einsatz where Fahrzeuge like ? and status <> 'abgeschlossen' order by ENR"
                ' cmd is shared with other handlers, so leftover parameters are cleared before
                ' binding the single "?" placeholder.
                cmd.Parameters.Clear()
                ' Wrapping the name in "%" matches any Fahrzeuge value that contains the vehicle
                ' name anywhere in the text.
                cmd.Parameters.AddWithValue("@Fahrzeug", "%" & DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value.ToString & "%")
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader
                ' Only the last row read is kept. Because the query sorts by ENR, that is the
                ' highest-sorting ENR among non-closed operations listing the vehicle.
                Do While reader.Read
                    ENR = reader.Item("ENR").ToString
                    Status = reader.Item("Status").ToString

                Loop
                reader.Close()
                cmd.Parameters.Clear()
                con.Close()
                ' Both values remain Nothing when no row matched, so the user is informed and
                ' nothing is selected.
                If Status = Nothing Or ENR = Nothing Then
                    Dim Info As Info_Dialog = New Info_Dialog("Fahrzeug nicht eingeteilt oder Einsatz abgeschlossen", Color.Black)
                    Info.Show()
                    Exit Sub
                End If

                ' The status decides which grid is searched. Rows whose cell 0 equals ENR are
                ' selected and the grid receives focus; any other status selects nothing.
                If Status = "Haupteinsatz" Then
                    ' Haupteinsatzliste
                    DGV_Haupteinsatzlst.ClearSelection()
                    For i As Integer = 0 To DGV_Haupteinsatzlst.RowCount - 1

                        If DGV_Haupteinsatzlst.Rows(i).Cells(0).Value.ToString = ENR Then
                            DGV_Haupteinsatzlst.Rows(i).Selected = True
                            DGV_Haupteinsatzlst.Select()
                        End If
                    Next
                End If

                If Status = "offen" Then
                    ' Eisatzoffen Liste
                    DGV_Einsatzoffenlst.ClearSelection()
                    For i As Integer = 0 To DGV_Einsatzoffenlst.RowCount - 1

                        If DGV_Einsatzoffenlst.Rows(i).Cells(0).Value.ToString = ENR Then
                            DGV_Einsatzoffenlst.Rows(i).Selected = True
                            DGV_Einsatzoffenlst.Select()
                        End If
                    Next
                End If

                If Status = "läuft" Then
                    ' Einsatzlaeufltst Liste
                    DGV_Einsatzlaeuftlst.ClearSelection()
                    For i As Integer = 0 To DGV_Einsatzlaeuftlst.RowCount - 1

                        If DGV_Einsatzlaeuftlst.Rows(i).Cells(0).Value.ToString = ENR Then
                            DGV_Einsatzlaeuftlst.Rows(i).Selected = True
                            DGV_Einsatzlaeuftlst.Select()
                        End If
                    Next
                End If

            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' The vehicle context menu is attached only when the grid has rows and a selection;
            ' otherwise it is removed so no menu opens.
            If DGV_Fahrzeuge.SelectedRows.Count = 0 Or DGV_Fahrzeuge.RowCount = 0 Then
                DGV_Fahrzeuge.ContextMenuStrip = Nothing
            Else
                Me.DGV_Fahrzeuge.ContextMenuStrip = Einsatz_FahrzeugStrip
            End If
        End If
    End Sub

#End Region

#Region "DGV_einsatzoffen"
    Private Sub DGV_Einsatzoffenlst_AutoSizeRowsModeChanged(sender As Object, e As DataGridViewAutoSizeModeEventArgs) Handles DGV_Einsatzoffenlst.AutoSizeRowsModeChanged

    End Sub

    ''' <summary>
    ''' Shared by all four operation grids. The drop point arrives in screen coordinates and is
    ''' converted to client coordinates before the hit test.
    ''' </summary>
    Private Sub DGV_Einsatzlisten_DragDrop(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles DGV_Einsatzoffenlst.DragDrop, DGV_Einsatzlaeuftlst.DragDrop, DGV_Einsatzabgeschlossenlst.DragDrop, DGV_Haupteinsatzlst.DragDrop
        ' Punkt des Ereignisses in Clientkoordinaten umrechnen
        Dim clientPoint As Point = CType(sender, DataGridView).PointToClient(New Point(e.X, e.Y))

        ' Zugriff testen
        Dim hti As DataGridView.HitTestInfo = CType(sender, DataGridView).HitTest(clientPoint.X, clientPoint.Y)

        ' Typ bestimmen
        Dim rowType As Type = GetType(DataGridViewRow)

        ' Daten aus e.Data in Zeichenfolgen extrahieren
        Dim dropString As String = Convert.ToString(e.Data.GetData(DataFormats.StringFormat))

        ' Target list codes are 1 = open, 2 = running and 3 = closed. For DGV_Haupteinsatzlst no
        ' case matches, so Zielliste keeps its default of 0.
        Dim Zielliste As Integer
        Select Case CType(sender, DataGridView).Name
            Case "DGV_Einsatzoffenlst"
                Zielliste = 1
            Case "DGV_Einsatzlaeuftlst"
                Zielliste = 2
            Case "DGV_Einsatzabgeschlossenlst"
                Zielliste = 3
        End Select


        ' Daten in editierbares Format überführen
        ' Fahrzeug selektiert?
        If dropString.StartsWith("$") Then
            ' Vehicle drops onto the closed-operations grid are refused before any assignment
            ' happens.
            If Zielliste = 3 Then
                MessageBox.Show("Fahrzeuge können keinem abgeschlossenem Einsatz hinzugefügt werden")
                Exit Sub
            End If
            ' Trimming then splitting turns "$A$B$" into "A$B" and then into {"A", "B"}, one entry
            ' per vehicle.
            dropString = dropString.Trim("$"c)
            Dim buchstabe As Integer
            Dim fahrzeugelilst() As String = dropString.Split("$"c)


            'Einsatz gewählt?
            If hti.RowIndex <> -1 Then
                ' Cell 0 of the row under the drop point supplies the operation number passed to
                ' FZzuordnen for each vehicle.
                buchstabe = hti.RowIndex
                ' FZ zuordnen 
                For Each Fahrzeug As String In fahrzeugelilst

                    FZzuordnen(Fahrzeug, False, CType(sender, DataGridView).Rows(buchstabe).Cells(0).Value.ToString, False, "", False, "")

                Next

            Else
                'kein Einsatz gewählt
                Dim Info As Info_Dialog = New Info_Dialog("Kein Einsatz gewählt", Color.Red)
                Info.Show()
            End If

            ' Einsatz selektiert?
        ElseIf dropString.StartsWith("%") Then
            ' A "%" payload carries one operation number. It is handed over together with the code
            ' of the grid it was dropped on.
            Dim Einsätze As Einsätze = New Einsätze
            Einsätze.einsatz_bearbeitung(dropString.Trim("%"c), Zielliste)

        End If

        ' The lists are reloaded after every drop, including drops that match neither prefix.
        einsatzlisteladen()

    End Sub

    ''' <summary>
    ''' Granting Copy here is what allows DragDrop to fire. The payload is not checked at this
    ''' point; DragDrop filters it by its prefix.
    ''' </summary>
    Private Sub DGV_Einsatzlisten_DragEnter(sender As Object, e As DragEventArgs) Handles DGV_Einsatzoffenlst.DragEnter, DGV_Einsatzlaeuftlst.DragEnter, DGV_Einsatzabgeschlossenlst.DragEnter, DGV_Haupteinsatzlst.DragEnter
        ' Fahrzeuge/Einsätze zulassen
        e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' Clearing the selection when focus leaves avoids stale highlights in the open, running and
    ''' closed grids.
    ''' </summary>
    Private Sub DGV_LostFocus(sender As Object, e As System.EventArgs) Handles DGV_Einsatzoffenlst.LostFocus, DGV_Einsatzlaeuftlst.LostFocus, DGV_Einsatzabgeschlossenlst.LostFocus

        CType(sender, DataGridView).ClearSelection()

    End Sub


#End Region


#Region "DGVs ziehen und kopieren"
    ''' <summary>
    ''' Clicks within the first 80 pixels of a row start a drag of "%" plus the operation number.
    ''' Clicks further right instead open the editing form on a left double-click.
    ''' DGV_Haupteinsatzlst is not wired to this handler.
    ''' </summary>
    Private Sub DGV_Einsatzlisten_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV_Einsatzoffenlst.MouseDown, DGV_Einsatzlaeuftlst.MouseDown, DGV_Einsatzabgeschlossenlst.MouseDown

        If e.X <= 80 Then

            If e.Button = Windows.Forms.MouseButtons.Left And e.Clicks = 1 Then

                Dim hti As DataGridView.HitTestInfo = CType(sender, DataGridView).HitTest(e.X, e.Y)
                If hti.RowIndex >= 0 Then
                    If CType(sender, DataGridView).SelectedRows.Count > 0 Then

                        ' The "%" prefix lets DGV_Einsatzlisten_DragDrop tell an operation drag
                        ' from a "$" vehicle drag.
                        CType(sender, DataGridView).DoDragDrop("%" + CType(sender, DataGridView).SelectedRows(0).Cells(0).Value.ToString, DragDropEffects.Copy)
                    End If
                End If

            End If
        Else
            If e.Button = Windows.Forms.MouseButtons.Left And e.Clicks = 2 Then

                If e.Button = Windows.Forms.MouseButtons.Left Then

                    If (CType(sender, DataGridView).SelectedRows.Count <> 0) Then

                        Dim f As Einsatzbearbeitung = New Einsatzbearbeitung(CType(sender, DataGridView).SelectedRows(0).Cells(0).Value.ToString, False, "", "", "", "", "", "", "", "", Date.MinValue, "", Nothing, Nothing, Nothing)
                        f.Show(Me)
                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' On a right click in the open or running grid, the delete item is hidden, and the status menu
    ''' is attached only if a row is selected.
    ''' </summary>
    Private Sub Einsatzoffenlst_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV_Einsatzoffenlst.MouseUp, DGV_Einsatzlaeuftlst.MouseUp

        Dim DGV As DataGridView = CType(sender, DataGridView)
        If e.Button = Windows.Forms.MouseButtons.Right Then

            EinsatzLöschenToolStripMenuItem.Visible = False

            If DGV.SelectedRows.Count = 0 Or DGV.RowCount = 0 Then
                DGV.ContextMenuStrip = Nothing
            Else
                DGV.ContextMenuStrip = EinsatzstatusStrip
            End If

        End If

        DGV = Nothing
    End Sub

    ''' <summary>
    ''' On a right click with a selection in the closed grid, the delete item is shown. It is
    ''' enabled only when Funkruf.angemeldet is True; otherwise it is disabled and its tooltip
    ''' explains why. Any other mouse button attaches EinsatzstatusStrip.
    ''' </summary>
    Private Sub Einsatzabgeschlossenlst_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV_Einsatzabgeschlossenlst.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If DGV_Einsatzabgeschlossenlst.RowCount > 0 And DGV_Einsatzabgeschlossenlst.SelectedRows.Count > 0 Then

                EinsatzLöschenToolStripMenuItem.Visible = True
                If Funkruf.angemeldet Then
                    EinsatzLöschenToolStripMenuItem.Enabled = True
                    EinsatzLöschenToolStripMenuItem.ToolTipText = ""
                Else
                    EinsatzLöschenToolStripMenuItem.Enabled = False
                    EinsatzLöschenToolStripMenuItem.ToolTipText = "Sie haben keine Berechtigung, diese Aktion auszuführen!"
                End If
            Else
                DGV_Einsatzabgeschlossenlst.ContextMenuStrip = Nothing
            End If
        Else
            DGV_Einsatzabgeschlossenlst.ContextMenuStrip = EinsatzstatusStrip
        End If
    End Sub


#End Region

#Region "Druck Listen"


    Private Sub Drucken_BTN_Click(sender As System.Object, e As System.EventArgs) Handles Drucken_BTN.Click
        Übersicht_drucken("Einsätze")

    End Sub

    ''' <summary>
    ''' Only the command "Einsätze" is acted on. It prints Einsatzübersicht_druck_DGV through
    ''' Einsätze_drucken; any other command does nothing.
    ''' </summary>
    Private Sub Übersicht_drucken(ByVal Befehl As String)

        If Befehl = "Einsätze" Then
            Dim C As Einsätze_drucken = New Einsätze_drucken(Me.Einsatzübersicht_druck_DGV)
            C.Print()
        End If

    End Sub


#End Region

#Region "Kontextmenü der Datagrids (Halteinsatzliste)"


    Private Sub WeckerAnlegenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WeckerToolStripMenuItem.Click

        ' The alarm key is "Fahrzeug" followed by the vehicle name; for a vehicle "A" it is
        ' "FahrzeugA". A row must be selected in DGV_Fahrzeuge.
        Dim WA As Wecker_anlegen = New Wecker_anlegen("Fahrzeug" & DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value.ToString, "")
        WA.Show(Me)

    End Sub

    ''' <summary>
    ''' Only alarms whose ID contains "Einsatzbearbeitung" are forwarded to Wecker_code; all others
    ''' are ignored here.
    ''' </summary>
    Private Sub Wecker_Alarm(ByVal _WeckerID As String, ByVal ID As String)

        If _WeckerID.Contains("Einsatzbearbeitung") Then
            Wecker_code.Wecker_alarm(_WeckerID, ID, False)
        End If

    End Sub


    ''' <summary>
    ''' The three FMS items differ only in the answer they pass for the first selected vehicle:
    ''' "Fragen", "ja" or "nein".
    ''' </summary>
    Private Sub FMS_FragenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FMS_FragenToolStripMenuItem.Click
        Dim _Fahrzeug As String = DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value.ToString
        FMS_Auswertung_ändern(_Fahrzeug, "Fragen")
    End Sub
    Private Sub FMS_JaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FMS_JaToolStripMenuItem.Click
        Dim _Fahrzeug As String = DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value.ToString
        FMS_Auswertung_ändern(_Fahrzeug, "ja")
    End Sub
    Private Sub FMS_NeinToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FMS_NeinToolStripMenuItem.Click
        Dim _Fahrzeug As String = DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value.ToString
        FMS_Auswertung_ändern(_Fahrzeug, "nein")
    End Sub

#End Region

#Region "Verweise und Wecker"

    ''' <summary>
    ''' Toggling either filter checkbox reloads the vehicle list so the filter takes effect
    ''' immediately.
    ''' </summary>
    Private Sub Nur_FZ_über2_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Nur_FZ_über2_CB.CheckedChanged
        Fahrzeuge_laden()
    End Sub

    Private Sub FZ_Status_6_CheckedChanged(sender As Object, e As EventArgs) Handles FZ_Status_6.CheckedChanged
        Fahrzeuge_laden()
    End Sub

    ''' <summary>
    ''' Clearing the selection after each rebind leaves no vehicle preselected, so drag and
    ''' context-menu actions need an explicit click.
    ''' </summary>
    Private Sub DGV_Fahrzeuge_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DGV_Fahrzeuge.DataBindingComplete
        DGV_Fahrzeuge.ClearSelection()
    End Sub


#End Region

    ''' <summary>
    ''' Opens the editing form for ID only when the reference name contains "Einsatzbearbeitung".
    ''' </summary>
    Private Sub Eintrag_Verweis(Verweis_Name As String, ID As String)


        If Verweis_Name.Contains("Einsatzbearbeitung") Then
            Dim f As Einsatzbearbeitung = New Einsatzbearbeitung(ID, False, "", "", "", "", "", "", "", "", Date.MinValue, "", Nothing, Nothing, Nothing)
            f.Show(Me)
        End If

    End Sub

    Private Sub DGV_Einsatzoffenlst_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Einsatzoffenlst.CellContentClick

    End Sub


#Region "Externe Alarmierungen"

    ''' <summary>
    ''' Requires a valid membership. The operation chosen in Einsatz_wahl, opened in "Select" mode,
    ''' is passed to AlarmierungDialog only when the dialog returns OK. Without a membership, the
    ''' missing-membership dialog is shown instead.
    ''' </summary>
    Private Sub AlarmUnitsButton_Click(sender As Object, e As EventArgs) Handles AlarmUnitsButton.Click
        If Funkruf.gültige_Mitgliedschaft Then
            Dim EinsatzWahl As Einsatz_wahl
            EinsatzWahl = New Einsatz_wahl("", False, "", "", "Select")
            Dim antwort As DialogResult
            antwort = EinsatzWahl.ShowDialog
            If antwort = DialogResult.OK Then
                Dim einsatz As String
                einsatz = EinsatzWahl.Result
                Dim alarmer As AlarmierungDialog
                alarmer = New AlarmierungDialog(einsatz)
                alarmer.ShowDialog()
            End If
        Else
            Dim FMDialog As FehlendeMitgliedschaftDialog
            FMDialog = New FehlendeMitgliedschaftDialog
            FMDialog.ShowDialog()
        End If
    End Sub

    Private Sub AlarmAusSchnittstelle_BTN_Click(sender As Object, e As EventArgs) Handles AlarmAusSchnittstelle_BTN.Click
        If Funkruf.gültige_Mitgliedschaft Then

            ' This dialog is shown non-modally, unlike the other alert dialogs, so the overview
            ' stays usable.
            AlarmAusSchnittstelleDialog.Show()

        Else
            Dim FMDialog As FehlendeMitgliedschaftDialog
            FMDialog = New FehlendeMitgliedschaftDialog
            FMDialog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Once the first fetch has happened, the button is made visible and enabled. While the
    ''' open-alarm check has finished and external alerts are available, each tick flips the colour:
    ''' LightGray goes to Red, Red goes to Snow, and Snow goes back to Red, so the button blinks.
    ''' Otherwise it is set to LightGray.
    ''' </summary>
    Private Sub Schnittstelle_Timer_Tick(sender As Object, e As EventArgs) Handles Schnittstelle_Timer.Tick
        If Funkruf.ErsterAbrufErfolgt Then
            AlarmAusSchnittstelle_BTN.Enabled = True
            AlarmAusSchnittstelle_BTN.Visible = True
        End If

        If Funkruf.ErsterAbrufErfolgt AndAlso Funkruf.CheckOpenAlarmsHandle.IsCompleted AndAlso Funkruf.ExterneAlarmierungenVerfügbar Then
            If AlarmAusSchnittstelle_BTN.BackColor = Color.Snow OrElse AlarmAusSchnittstelle_BTN.BackColor = Color.LightGray Then
                AlarmAusSchnittstelle_BTN.BackColor = Color.Red
            Else
                AlarmAusSchnittstelle_BTN.BackColor = Color.Snow
            End If
        Else
            AlarmAusSchnittstelle_BTN.BackColor = Color.LightGray
        End If
    End Sub
#End Region

End Class
