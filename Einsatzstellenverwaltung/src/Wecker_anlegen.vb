' Shows the reminders stored under one wecker_ID in the current operation's _Wecker table and lets
' the user add one, edit one, or deactivate one. The constructor fills the grid with the rows,
' newest first, and colors each row by its status. Double-clicking a row the user created, which
' is not deactivated, loads it into the editor and sets ID and Bemerkung. Saving later reads ID to
' choose between insert and update, and deactivating reads both. One connection and command are
' shared by the constructor and the double-click handler.
Imports System.Data.OleDb

''' <summary>
''' Dialog for the reminders under one wecker_ID. ID stays empty for a new entry; it is the reminder
''' handed in, or the one set by double-clicking an own, still active row.
''' </summary>
Public Class Wecker_anlegen

    Dim wecker_ID As String
    Dim ID As String
    Dim Bemerkung As String

    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand

    Dim reader As OleDbDataReader

    Public Sub New(_wecker_id As String, Optional _ID As String = "")

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        wecker_ID = _wecker_id
        ID = _ID

        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con

        ' Closing first means Open does not fail when the connection is already open.
        con.Close()
        con.Open()

        ' The table name is prefixed with Einsatz_aktuell. The WeckerID is passed as a positional
        ' OleDb parameter.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Wecker where WeckerID = ? order by Zeit desc"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", wecker_ID)
        reader = cmd.ExecuteReader

        Do While reader.Read
            'Datensätze eintragen
            Wecker_DGV.Rows.Add(reader("ID").ToString(), reader("Bemerkung").ToString(), reader("Zeit").ToString(), reader("dispo").ToString(), reader("Status").ToString())
        Loop
        reader.Close()
        cmd.Parameters.Clear()
        con.Close()

        ' Status 0 is lime (active), 1 is yellow (already fired) and 2 is red (deactivated). Any
        ' other status keeps the default color.
        For Each dgvR As DataGridViewRow In Wecker_DGV.Rows
            If dgvR.Cells(4).Value.ToString = "0" Then 'aktiv
                dgvR.DefaultCellStyle.BackColor = Color.Lime
            ElseIf dgvR.Cells(4).Value.ToString = "1" Then 'schon mal ausgelöst
                dgvR.DefaultCellStyle.BackColor = Color.Yellow
            ElseIf dgvR.Cells(4).Value.ToString = "2" Then 'deaktiviert
                dgvR.DefaultCellStyle.BackColor = Color.Red
            End If
        Next

        ' Nothing is preselected. The double-click handler then acts only on a row the user
        ' actually selected.
        Wecker_DGV.ClearSelection()

        Me.Text = Me.Text & " " & Wecker_code.Wecker_Bezeichnung("", wecker_ID.ToString)

        ' A new entry gets today's date and a space, so only the time remains to be typed.
        If Weckerzeit_TXT.MaskCompleted = False Then
            Weckerzeit_TXT.Text = DateTime.Now.ToString("dd.MM.yyyy ")
        End If

    End Sub

    Private Sub speichern_BTN_Click(sender As Object, e As EventArgs) Handles speichern_BTN.Click
        'Eintragen in Datei

        If Weckerzeit_TXT.MaskCompleted = False Then
            MsgBox("Weckerzeit überprüfen." & vbNewLine & "Format: dd.MM.yyyy HH:mm")
            Exit Sub
        End If

        ' When ID is empty, a new reminder is inserted under wecker_ID. Otherwise, the loaded
        ' reminder is updated.
        If ID = "" Then
            'Eintrag ist neu
            Wecker_code.Wecker_eintragen(wecker_ID, Weckerzeit_TXT.Text, Bemerkungen_RTB.Text)
        Else
            'Eintrag Updaten
            Wecker_code.Wecker_Update(ID, Weckerzeit_TXT.Text, Bemerkungen_RTB.Text)

        End If

        Me.Close()

    End Sub

    Private Sub Minuten_5_BTN_Click(sender As Object, e As EventArgs) Handles Minuten_5_BTN.Click
        'Weckzeit + 5 min
        Minuten_Übergeben(5)

    End Sub

    Private Sub Minuten_10_BTN_Click(sender As Object, e As EventArgs) Handles Minuten_10_BTN.Click

        Minuten_Übergeben(10)

    End Sub

    Private Sub Minuten_15_BTN_Click(sender As Object, e As EventArgs) Handles Minuten_15_BTN.Click
        Minuten_Übergeben(15)

    End Sub

    Private Sub Minuten_20_BTN_Click(sender As Object, e As EventArgs) Handles Minuten_20_BTN.Click
        Minuten_Übergeben(20)

    End Sub

    Private Sub Minuten_25_BTN_Click(sender As Object, e As EventArgs) Handles Minuten_25_BTN.Click
        Minuten_Übergeben(25)

    End Sub

    Private Sub Minuten_30_BTN_Click(sender As Object, e As EventArgs) Handles Minuten_30_BTN.Click
        Minuten_Übergeben(30)

    End Sub

    ''' <summary>
    ''' The new time counts from the current clock, not from the entered value. For example, at
    ''' 14:03 the 10 button gives 14:13. The user is asked before a complete time is replaced.
    ''' </summary>
    Private Sub Minuten_Übergeben(Minuten As Integer)

        If Weckerzeit_TXT.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Weckzeit " & Weckerzeit_TXT.Text & " überschreiben ? " & "", vbYesNo) = vbNo Then
                Exit Sub
            Else
                Weckerzeit_TXT.Text = DateAdd(DateInterval.Minute, Minuten, Date.Now)
                Exit Sub
            End If
        Else
            Weckerzeit_TXT.Text = DateAdd(DateInterval.Minute, Minuten, Date.Now)
        End If


    End Sub

    Private Sub Wecker_deaktivieren_Click(sender As Object, e As EventArgs) Handles Wecker_deaktivieren_BTN.Click
        '-----Wecker deaktivieren
        Dim dr As DialogResult

        dr = MessageBox.Show("Möchten Sie den Wecker deaktivieren ?", "Wecker deaktivieren ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If dr = DialogResult.Yes Then

            ' This uses the ID and remark loaded by the double-click handler.
            Wecker_code.Wecker_deaktivieren(ID, Bemerkung.ToString)

            Me.Close()

        End If

    End Sub

    Private Sub Wecker_DGV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Wecker_DGV.MouseDoubleClick

        ' Editing is allowed only for a single selected row whose dispo matches Funkruf.Dispo_Name
        ' and whose status is not 2.
        If Wecker_DGV.SelectedRows.Count = 1 Then
            If Wecker_DGV.SelectedRows(0).Cells(3).Value.ToString = Funkruf.Dispo_Name Then
                If Wecker_DGV.SelectedRows(0).Cells(4).Value.ToString = "2" Then
                    'Wecker wurde bereits deaktiviert = 2
                    MsgBox("Wecker nicht mehr aktiv. Keine Änderung möglich.")
                    Exit Sub
                End If
                ID = Wecker_DGV.SelectedRows(0).Cells(0).Value.ToString
                con.Close()
                con.Open()
                ' ID comes from cell 0 of the chosen row. If several rows match, the loop leaves
                ' the values of the last one in the fields.
                cmd.CommandText = "select * from " & Einsatz_aktuell & "_Wecker where ID = " & ID

                reader = cmd.ExecuteReader

                Do While reader.Read
                    'Wecker ins Entry laden
                    Weckerzeit_TXT.Text = reader("Zeit").ToString
                    Bemerkungen_RTB.Text = reader("Bemerkung").ToString
                    Bemerkung = reader("Bemerkung").ToString

                Loop
                reader.Close()
                con.Close()

                ' Deactivation is offered only once an existing reminder has been loaded.
                Wecker_deaktivieren_BTN.Visible = True

            Else
                MsgBox("Wecker wurde von " & Wecker_DGV.SelectedRows(0).Cells(3).Value.ToString & " erstellt. " & vbNewLine & "Sie können keine Änderungen vornehmen.")
                Exit Sub
            End If
        Else
            Exit Sub
        End If

    End Sub

End Class
