' Admin window for two passwords, the database version and maintenance actions. Passwords are read
' with XML_lesen and saved with XML_Speichern under the keys EinsatzleitungPW and KonfigurationPW.
' The form's connection and command follow Funkruf.con_text through db_connection. That method
' runs on load and again whenever Funkruf raises update_DB_Pfad. The handler is removed on close.
Imports System.Data.OleDb

Public Class Admin
    ''' <summary>
    ''' Shared by every query on this form; cmd is only bound to con in db_connection, so that must
    ''' run before any query.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader

    Private Sub Admin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        EinsatzleitungPW.Text = XML_lesen("EinsatzleitungPW", False)
        EinsatzleitungPW.Focus()
        EinsatzleitungPW.BackColor = Color.FromArgb(255, 0, 0)
        EinsatzleitungPW.BorderStyle = BorderStyle.None
        KonfigPW.Text = XML_lesen("KonfigurationPW", False)
        KonfigPW.BackColor = Color.FromArgb(255, 0, 0)
        KonfigPW.BorderStyle = BorderStyle.None
        ' Closing first keeps Open from throwing if the connection was left open.
        con.Close()
        con.Open()
        cmd.CommandText = "select Version from  System"
        reader = cmd.ExecuteReader
        ' With several rows the label ends up showing the last version; with no rows it keeps its
        ' designer text.
        While reader.Read
            DB_Version_LBL.Text = "Aktuelle DB Version " & reader("Version").ToString
        End While
        reader.Close()
        con.Close()
    End Sub
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    Private Sub Admin_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    Private Sub KonfigPW_KeyDown(sender As Object, e As KeyEventArgs) Handles KonfigPW.KeyDown
        ' Holding Alt (Keys.Menu) unmasks the field; the matching KeyUp handler masks it again
        ' with "*".
        If e.KeyCode = Keys.Menu Then
            KonfigPW.PasswordChar = ""
        End If
        ' Enter saves whatever the field holds, empty text included, without asking for
        ' confirmation.
        If e.KeyCode = Keys.Enter Then
            XML_Speichern("KonfigurationPW", KonfigPW.Text)
            MsgBox("Passwort geändert!")
        End If
    End Sub

    Private Sub Passwort_KeyDown(sender As Object, e As KeyEventArgs) Handles EinsatzleitungPW.KeyDown
        If e.KeyCode = Keys.Menu Then
            EinsatzleitungPW.PasswordChar = ""
        End If
        If e.KeyCode = Keys.Enter Then
            XML_Speichern("EinsatzleitungPW", EinsatzleitungPW.Text)
            MsgBox("Passwort geändert!")
        End If
    End Sub

    Private Sub EinsatzleitungPW_KeyUp(sender As Object, e As KeyEventArgs) Handles EinsatzleitungPW.KeyUp
        If e.KeyCode = Keys.Menu Then
            EinsatzleitungPW.PasswordChar = "*"
        End If
    End Sub

    Private Sub KonfigPW_KeyUp(sender As Object, e As KeyEventArgs) Handles KonfigPW.KeyUp
        If e.KeyCode = Keys.Menu Then
            KonfigPW.PasswordChar = "*"
        End If
    End Sub

    Private Sub Version_BTN_Click(sender As Object, e As EventArgs) Handles Version_BTN.Click
        Dim DB As New Datenbank
        ' The prompt is prefilled with the version DB.get_version returns, and the chosen text
        ' goes to DB_Update only after a Yes answer.
        Dim version As String = InputBox("Bitte Version eingeben:", "Version", DB.get_version)
        Dim dialog = MsgBox("DB Update ausführen ?", vbYesNo)
        If dialog = vbNo Then
            Exit Sub
        End If
        DB.DB_Update(version)
    End Sub

    Private Sub Konfig_BTN_Click(sender As Object, e As EventArgs) Handles Konfig_BTN.Click
        If Konfiguration.Created() Then
            Konfiguration.Focus()
        Else
            Konfiguration.ShowDialog(Me)
        End If
        ' ShowDialog is modal, so Admin closes only after the configuration dialog returns.
        Me.Close()
    End Sub

    Private Sub Alle_Einsätze_löschen_BTN_Click(sender As Object, e As EventArgs) Handles Alle_Einsätze_löschen_BTN.Click
        Dim dialog As MsgBoxResult = MsgBox("Wollen Sie wirklich alle Einsätze löschen ?", vbYesNo)
        If dialog = vbNo Then Exit Sub
        Datenbank.Alle_Einsätze_löschen()
        MsgBox("Alle Einsätze gelöscht")
        ' Admin is hidden, not closed, and is the owner of the new Einsatz dialog, which opens
        ' with an empty first argument.
        Me.Hide()
        Dim EinsatzForm As New Einsatz("", True)
        EinsatzForm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Drops the table named by ID through a new Datenbank instance.
    ''' </summary>
    Private Sub Alle_Einsätze_löschen(ByVal ID As String)
        Dim Datenbank As New Datenbank
        Datenbank.DropTable(ID)
    End Sub

    ''' <summary>
    ''' Clicking the background picture closes the form.
    ''' </summary>
    Private Sub Admin_BG_PB_Click(sender As Object, e As EventArgs) Handles Admin_BG_PB.Click
        Me.Close()
    End Sub
End Class
