Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports DGV_gruppieren

Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Dim con As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim modus As String = "read"
    Dim exit_ohne_speichern As Boolean = False
    ''' <summary>
    ''' Zum Speichern von manuellen und automatischen Backuppfäden
    ''' </summary>
    Dim Backup_pfad As String = ""
    Dim FMS_Benachrichtigung As Boolean = True
    Dim con2 As New OleDb.OleDbConnection
    Dim cmd2 As New OleDb.OleDbCommand
    Dim DB_Tabelle As String = ""
    'zum einlesen der bestehenden Abschnitte:
    Dim TBL_Name As String = ""
    Dim NutzermeinungString As String = ""

    Dim verzeichnisOrganisation As String = ""
    ''' <summary>
    ''' In the program folder, as the rest of the symbol code. It is checked only once, when the
    ''' form is created, so symbols installed
    ''' while the form is open are not detected.
    ''' </summary>
    Dim verzeichnisWasserrettungVorhanden As Boolean = IO.Directory.Exists(Application.StartupPath & "\zeichen\einheiten\Wasserrettung\")

    Dim DB_import_Pfad As String = ""
    Dim DB_export_Pfad As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region "Alarmstichworte"

    ''' <summary>
    ''' Fills the keyword grid and combo box from Alarmstichworte, sorted by keyword. Grid column 0
    ''' holds the ID and column 1 the keyword, and the handlers below read them by these indexes.
    ''' </summary>
    Private Sub Alarmstichworte_lesen()
        Alarmstichworte_DGV.Rows.Clear()
        Alarmstichworte_CB.Items.Clear()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Alarmstichworte order by Alarmstichwort"
        reader = cmd.ExecuteReader
        Do While reader.Read = True
            Alarmstichworte_DGV.Rows.Add(reader("ID").ToString, reader("Alarmstichwort").ToString)
            If reader("Alarmstichwort").ToString <> "" And Alarmstichworte_CB.Items.Contains(reader("Alarmstichwort").ToString) = False Then Alarmstichworte_CB.Items.Add(reader("Alarmstichwort").ToString)
        Loop
        reader.Close()
        con.Close()
        Alarmstichworte_DGV.ClearSelection()
    End Sub

    Private Sub Alarmstichworte_Neu_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem.Click
        modus = "New"
        Alarmstichworte_variabel_BTN.Text = "Hinzufügen"
        Alarmstichwort_Bearbeitung_PNL.Visible = True
    End Sub

    Private Sub Alarmstichworte_Ändern_Click(sender As Object, e As EventArgs) Handles ÄndernToolStripMenuItem.Click
        If Alarmstichworte_DGV.SelectedRows.Count = 0 Then
            Dim In_Dia As New Info_Dialog("Alarmstichwort auswählen und dann auf ""ändern"" klicken", Color.Red)
            In_Dia.Show()
        Else
            modus = "change"
            Alarmstichworte_variabel_BTN.Text = "Ändern"
            Alarmstichworte_CB.Text = Alarmstichworte_DGV.SelectedRows(0).Cells(1).Value.ToString
            ' The grid is locked so the row whose ID the update uses stays selected.
            Alarmstichworte_DGV.Enabled = False
            LöschenToolStripMenuItem.Enabled = False
            Alarmstichwort_Bearbeitung_PNL.Visible = True
        End If
    End Sub

    Private Sub Alarmstichworte_Löschen_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        If Alarmstichworte_DGV.SelectedRows.Count = 0 Then
            Dim In_Dia As New Info_Dialog("Alarmstichwort auswählen und dann auf ""löschen"" klicken", Color.Red)
            In_Dia.Show()
            Exit Sub
        End If
        If MsgBox("Wollen Sie das ausgewählte Alarmstichwort wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "delete from Alarmstichworte where ID = ?"
        cmd.Parameters.AddWithValue("@ID", CInt(Alarmstichworte_DGV.SelectedRows(0).Cells(0).Value))
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()
        Dim In_Dia2 As New Info_Dialog("Alarmstichwort gelöscht", Color.Green)
        In_Dia2.Show()
        Alarmstichworte_lesen()
        statistik_auslesen()
    End Sub

    Private Sub Alarmstichworte_ALLE_Löschen_Click(sender As Object, e As EventArgs) Handles Alarmstichworte_ALLEEinträgeLöschenToolStripMenuItem.Click
        If MessageBox.Show("Wollen Sie ALLE Alarmstichworte wirklich löschen?", "Alarmstichworte löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Dim Anmeldefenster As New Anmelden("Konfigurator", 0)
            Anmeldefenster.ShowDialog()
            If Anmeldefenster.Result = "False" Then
                MessageBox.Show("Alle Alarmstichworte löschen nicht möglich!")
                Exit Sub
            End If
            Dim r As Integer = 0
            con.Close()
            con.Open()
            cmd.CommandText = "delete from Alarmstichworte"
            r = cmd.ExecuteNonQuery
            con.Close()
            If r > 0 Then
                Dim In_Dia As New Info_Dialog("Es wurden " & r & " Alarmstichworte gelöscht", Color.Green)
                In_Dia.Show()
            End If
            Alarmstichworte_lesen()
            statistik_auslesen()
        End If
    End Sub

    ''' <summary>
    ''' Saves the panel entry according to modus: "New" inserts a row, and "change" updates the
    ''' selected row by its ID. A keyword already in the grid is refused, except the selected
    ''' row's own keyword when changing.
    ''' </summary>
    Private Sub Alarmstichworte_variabel_BTN_Click(sender As Object, e As EventArgs) Handles Alarmstichworte_variabel_BTN.Click
        If Alarmstichworte_CB.Text = "" Then
            Dim In_Dia As New Info_Dialog("Alarmstichwort eintragen", Color.Red)
            In_Dia.Show()
            Exit Sub
        End If
        For i As Integer = 0 To Alarmstichworte_DGV.Rows.Count - 1
            If Alarmstichworte_DGV.Rows(i).Cells(1).Value.ToString = Alarmstichworte_CB.Text And Not (modus = "change" And Alarmstichworte_DGV.Rows(i).Selected) Then
                Dim In_Dia As New Info_Dialog("Alarmstichwort bereits vorhanden", Color.Red)
                In_Dia.Show()
                Exit Sub
            End If
        Next

        If modus = "New" Then
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "insert into Alarmstichworte (Alarmstichwort) values (?)"
            cmd.Parameters.AddWithValue("@Alarmstichwort", Alarmstichworte_CB.Text)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()
            Dim In_Dia As New Info_Dialog("Alarmstichwort eingefügt", Color.Green)
            In_Dia.Show()
        End If

        If modus = "change" Then
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "update Alarmstichworte set Alarmstichwort = ? where ID = ?"
            cmd.Parameters.AddWithValue("@Alarmstichwort", Alarmstichworte_CB.Text)
            cmd.Parameters.AddWithValue("@ID", CInt(Alarmstichworte_DGV.SelectedRows(0).Cells(0).Value))
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()
            Dim In_Dia As New Info_Dialog("Alarmstichwort geändert", Color.Green)
            In_Dia.Show()
        End If

        Alarmstichworte_leeren()
        Alarmstichworte_lesen()
        statistik_auslesen()
    End Sub

    Private Sub Alarmstichworte_Abbrechen_BTN_Click(sender As Object, e As EventArgs) Handles Alarmstichworte_Abbrechen_BTN.Click
        Alarmstichworte_leeren()
        Alarmstichworte_DGV.ClearSelection()
    End Sub

    Private Sub Alarmstichworte_leeren()
        modus = "read"
        Alarmstichworte_CB.Text = ""
        Alarmstichwort_Bearbeitung_PNL.Visible = False
        Alarmstichworte_DGV.Enabled = True
        LöschenToolStripMenuItem.Enabled = True
    End Sub

#End Region

#Region "Durchsagen der Tonalarmierung"

    ''' <summary>
    ''' Puts the chosen WAV file into the text box of the button's row, as Browse_Funkstille_BTN
    ''' does for the Funkstille announcement.
    ''' </summary>
    Private Sub Durchsage_Browse_BTN_Click(sender As Object, e As EventArgs) Handles kommen_Browse_BTN.Click, warten_Browse_BTN.Click, verstanden_Browse_BTN.Click, verstanden_Ende_Browse_BTN.Click
        Using openfile As OpenFileDialog = New OpenFileDialog()
            openfile.Title = "Durchsage wählen"
            openfile.Filter = "Wavedateien (*.wav)|*.wav"
            openfile.FilterIndex = 1
            openfile.RestoreDirectory = True
            If openfile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Durchsage_TXT(sender).Text = openfile.FileName
            End If
        End Using
    End Sub

    Private Sub Durchsage_löschen_BTN_Click(sender As Object, e As EventArgs) Handles kommen_löschen_BTN.Click, warten_löschen_BTN.Click, verstanden_löschen_BTN.Click, verstanden_Ende_löschen_BTN.Click
        If MsgBox("Wollen Sie wirklich die Durchsage löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Durchsage_TXT(sender).Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The text box in the row of a Durchsuchen or Löschen button.
    ''' </summary>
    Private Function Durchsage_TXT(Knopf As Object) As TextBox
        If Knopf Is kommen_Browse_BTN Or Knopf Is kommen_löschen_BTN Then Return kommen_TXT
        If Knopf Is warten_Browse_BTN Or Knopf Is warten_löschen_BTN Then Return warten_TXT
        If Knopf Is verstanden_Browse_BTN Or Knopf Is verstanden_löschen_BTN Then Return verstanden_TXT
        Return verstanden_Ende_TXT
    End Function

#End Region

    ''' <summary>
    ''' Errors are reported through the support ticket form, as the main menu's support request
    ''' does.
    ''' </summary>
    Private Sub Fehlermelden_BTN_Click(sender As Object, e As EventArgs) Handles Fehlermelden_BTN.Click
        If Netzwerk.internet(True) = True Then
            Ticket_anlegen.Show()
        Else
            MsgBox("Server Einsatzstellenverwaltung nicht erreichbar.")
        End If
    End Sub

    ''' <summary>
    ''' Chooses the program of the hazardous-substance database (key GSG, started from the main
    ''' window's menu) or, when one is stored, removes it again. Button text and link list follow
    ''' the key as in Konfiguraton_Load.
    ''' </summary>
    Private Sub Gefahrstoffdatenbank_BTN_Click(sender As Object, e As EventArgs) Handles Gefahrstoffdatenbank_BTN.Click
        If XML_lesen("GSG", False) = Nothing Then
            Using ofd As OpenFileDialog = New OpenFileDialog()
                ofd.InitialDirectory = Application.StartupPath
                ofd.Title = "Gefahrstoffdatenbank wählen"
                ofd.RestoreDirectory = True
                If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub
                XML_Speichern("GSG", ofd.FileName)
            End Using
            Gefahrstoffdatenbank_BTN.Text = "Gefahrstoffdatenbank löschen"
            Linksammlung_Gefahrstoffdatenbank_LL.Visible = False
        Else
            If MsgBox("Wollen Sie die Gefahrstoffdatenbank wirklich entfernen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            XML_Speichern("GSG", "")
            Gefahrstoffdatenbank_BTN.Text = "Gefahrstoffdatenbank wählen"
            Linksammlung_Gefahrstoffdatenbank_LL.Visible = True
        End If
    End Sub

    Private Sub Seriennummer_entfernen_BTN_Click(sender As Object, e As EventArgs) Handles Seriennummer_entfernen_BTN.Click
        Seriennummer.remove()
    End Sub

#Region "Passwörter"

    ''' <summary>
    ''' As in the admin window (Admin.vb): holding Alt shows the password in plain text, letting go
    ''' masks it again.
    ''' </summary>
    Private Sub PW_TXT_KeyDown(sender As Object, e As KeyEventArgs) Handles EinsatzleitungPW_TXT.KeyDown, KonfigPW_TXT.KeyDown
        If e.KeyCode = Keys.Menu Then CType(sender, TextBox).UseSystemPasswordChar = False
    End Sub

    Private Sub PW_TXT_KeyUp(sender As Object, e As KeyEventArgs) Handles EinsatzleitungPW_TXT.KeyUp, KonfigPW_TXT.KeyUp
        If e.KeyCode = Keys.Menu Then CType(sender, TextBox).UseSystemPasswordChar = True
    End Sub

    ''' <summary>
    ''' The mark of a password box (red from Load, yellow from the save check when empty) goes as
    ''' soon as a password is typed, as for the other checked fields.
    ''' </summary>
    Private Sub PW_TXT_TextChanged(sender As Object, e As EventArgs) Handles EinsatzleitungPW_TXT.TextChanged, KonfigPW_TXT.TextChanged
        Dim Feld As TextBox = CType(sender, TextBox)
        If Feld.Text <> "" Then
            Feld.BackColor = SystemColors.Window
            Feld.BorderStyle = BorderStyle.Fixed3D
            ' Mono makes the box's window anew for the new BorderStyle, without the keyboard focus:
            ' the keys typed after the first went nowhere.
            Feld.Focus()
        End If
    End Sub

    Private Sub PW_Hinweis_CB_CheckedChanged(sender As Object, e As EventArgs) Handles PW_Hinweis_CB.CheckedChanged
        HinweisLabel.Visible = PW_Hinweis_CB.Checked
    End Sub

#End Region

    ''' <summary>
    ''' Opens the collection of links to hazardous-substance databases on the maker's site, as the
    ''' FMS tab's link opens its page.
    ''' </summary>
    Private Sub Linksammlung_Gefahrstoffdatenbank_LL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Linksammlung_Gefahrstoffdatenbank_LL.LinkClicked
        If Netzwerk.internet(False) = True Then Process.Start("http://www.hersteller.example/gefahrstoffdatenbanken")
    End Sub

    ''' <summary>
    ''' The window is My.Forms' default instance and is opened again later: what Load and the
    ''' coordinate menus hooked onto the main window goes with it.
    ''' </summary>
    Private Sub Konfiguration_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
    End Sub
End Class
