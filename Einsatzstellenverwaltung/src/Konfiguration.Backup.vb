' Handles the maintenance side of the configuration form. It wipes all AAO records, makes, lists,
' restores and deletes database backups, opens and empties log files, switches incidents between
' open and closed, and picks database paths. Database handlers share the form's con, cmd and
' reader and close and reopen con around each use. Backups sit in one folder per day named
' dd.MM.yyyy, each file named BackupHH_mm_ss.backup, under either a chosen folder or
' StartupPath\Backup. The backup controls are used in order: choosing a radio button fills the
' date tree, selecting a date fills the file list, and selecting a file enables restore and
' delete.
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Printing
Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form

#Region "AAO"

    ''' <summary>
    ''' Asks twice before deleting: first a Yes/No box whose default is No, then the modal Anmelden
    ''' password dialog. Only after both does it delete every row of AAO and rebuild the AAO list.
    ''' Any exception during the delete or reload is only shown in a message box.
    ''' </summary>
    Private Sub Alle_AAO_löschen_Click(sender As System.Object, e As System.EventArgs) Handles Alle_AAO_löschen.Click
        Dim gelöschteAAOs As Integer
        If MessageBox.Show("Wollen Sie ALLE AAO wirklich löschen?", "AAO löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim passwort_prüfen As Anmelden = New Anmelden("Konfigurator", 0)
            passwort_prüfen.ShowDialog()
            ' The dialog's Result is a string, and only the exact value "False" blocks the delete;
            ' any other value lets it go ahead.
            If passwort_prüfen.Result = "False" Then
                Dim info As Info_Dialog = New Info_Dialog("AAO löschen nicht möglich!", Color.Red)
                info.Show()
            Else
                'Alle AAO löschen
                Try
                    gelöschteAAOs = Nothing
                    'Löschbefehl ausführen
                    con.Close()
                    con.Open()
                    cmd.CommandText = "delete from AAO"
                    ' ExecuteNonQuery returns the number of deleted rows, e.g. 12 gives "Es wurden
                    ' 12 AAO gelöscht". An empty table returns 0, and then no message is shown.
                    gelöschteAAOs = cmd.ExecuteNonQuery
                    'Info ausgeben, dass x AAOS gelöscht wurden
                    If gelöschteAAOs > 0 Then
                        Dim info As Info_Dialog = New Info_Dialog("Es wurden " & gelöschteAAOs & " AAO gelöscht", Color.Green)
                        info.Show()
                    End If
                    'AAO Liste neu laden
                    Schleifenübersicht_LV.CheckBoxes = False
                    ' The list is rebuilt with check boxes turned off; AAO_laden runs while con is
                    ' still open, and con is closed only after it returns.
                    AAO_laden("Schleife")
                    con.Close()

                    ' The keyword combo box is emptied only when the delete and reload got through
                    ' without an exception.
                    Alarmstichwort_CB.Items.Clear()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
        Else
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Lets only the digits 0 to 9 and Backspace through; setting Handled drops any other typed key
    ''' before it reaches the text box.
    ''' </summary>
    Private Sub pausenZeit_TXT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pausenZeit_TXT.KeyPress
        If Not "1234567890".Contains(e.KeyChar) And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The check box caption follows its state, so the text itself shows whether backup is switched
    ''' on.
    ''' </summary>
    Private Sub Backup_verwenden_CB_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Backup_verwenden_CB.CheckedChanged
        If Backup_verwenden_CB.Checked = False Then
            Backup_verwenden_CB.Text = "Datenbank Backup aktivieren ?"
        Else
            Backup_verwenden_CB.Text = "Datenbank Backup aktiviert."
        End If
    End Sub


    ''' <summary>
    ''' Choosing this option disables restore, because no backup file is selected yet, and reloads
    ''' the date tree from Computerpfad_TXT. The event also fires on unchecking, but nothing happens
    ''' then. The yellow warning set by the refresh button is cleared on both radio buttons once an
    ''' option is chosen.
    ''' </summary>
    Private Sub Computer_RB_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Computer_RB.CheckedChanged
        If Computer_RB.Checked = True Then
            Backup_wiederherstellen_BTN.Enabled = False
            Backup_wiederherstellen_laden()
        Else

        End If
        If Computer_RB.Checked = True And Computer_RB.BackColor = Color.Yellow Then
            Computer_RB.BackColor = SystemColors.InactiveCaption
            Local_RB.BackColor = SystemColors.InactiveCaption
        End If
    End Sub

    ''' <summary>
    ''' Works like the Computer option, but the tree is read from StartupPath\Backup, and the yellow
    ''' warning on both radio buttons is cleared.
    ''' </summary>
    Private Sub Local_RB_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Local_RB.CheckedChanged
        If Local_RB.Checked = True Then
            Backup_wiederherstellen_BTN.Enabled = False
            Backup_wiederherstellen_laden()
        Else

        End If

        If Local_RB.Checked = True And Local_RB.BackColor = Color.Yellow Then
            Local_RB.BackColor = SystemColors.InactiveCaption
            Computer_RB.BackColor = SystemColors.InactiveCaption
        End If

    End Sub

    ''' <summary>
    ''' Copies the folder dialog's SelectedPath into the path text box, which backup, listing,
    ''' restore and delete all read later.
    ''' </summary>
    Private Sub Computer_pfad_Browse_BTN_Click(sender As System.Object, e As System.EventArgs) Handles Computer_pfad_Browse_BTN.Click
        FolderBrowser_Computer_Pfad.ShowDialog()
        Computerpfad_TXT.Text = FolderBrowser_Computer_Pfad.SelectedPath
    End Sub

    ''' <summary>
    ''' The button only hands over to backup_jetzt, which can also be called from other code in this
    ''' class.
    ''' </summary>
    Private Sub Backupjetzt_BTN_Click(sender As System.Object, e As System.EventArgs) Handles Backupjetzt_BTN.Click
        backup_jetzt()
    End Sub
    ''' <summary>
    ''' Starts a backup for the chosen target. The interval comes from Backup_interval_TXT and is 0
    ''' when the box is empty. For the computer target the folder must already exist. The local
    ''' folder is created when it is missing. The date tree is reloaded afterwards whatever branch
    ''' ran.
    ''' </summary>
    Private Sub backup_jetzt()
        If Computer_RB.Checked = False And Local_RB.Checked = False Then
            MessageBox.Show("Bitte wählen Sie Ihre Backup Option !", "Backup Optionen festlegen!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim t1 As Integer = 0

            If Backup_interval_TXT.Text = "" Then

            Else
                ' Implicit String to Integer conversion: "15" gives 15. The key filter keeps typed
                ' input to digits, but a number too large for Integer, such as eleven digits,
                ' makes this conversion throw.
                t1 = Backup_interval_TXT.Text
            End If

            'Pfadstatus
            If Computer_RB.Checked = True And Directory.Exists(Computerpfad_TXT.Text) = True Then

                MsgBox("Backup wird gestartet")
                Dim info As Info_Dialog = New Info_Dialog(" wird gestartet", Color.Black)
                info.Show()
                ' The Backup object gets the mode string "computer", the target folder and the
                ' interval, and av(True) is then called on it.
                Dim sicherung As Backup = New Backup("computer", Computerpfad_TXT.Text, t1)
                sicherung.av(True)

            ElseIf Computer_RB.Checked = True And Directory.Exists(Computerpfad_TXT.Text) = False Then
                ' A missing folder starts no backup; the path box turns yellow and gets focus, and
                ' Computerpfad_TXT_TextChanged removes the yellow once text is entered.
                Dim info As Info_Dialog = New Info_Dialog("Pfad überprüfen !", Color.Red)
                info.Show()
                Computerpfad_TXT.BackColor = Color.Yellow
                Computerpfad_TXT.Focus()
            End If


            ' Tested apart from the computer branch above, so the local backup runs whenever
            ' Local_RB is checked.
            If Local_RB.Checked = True Then
                ' The local backup root is created on demand next to the executable.
                If Directory.Exists(Application.StartupPath & "\Backup") = False Then
                    Directory.CreateDirectory(Application.StartupPath & "\Backup")
                End If
                MsgBox("Backup wird gestartet")
                Dim info As Info_Dialog = New Info_Dialog("Backup wird gestartet", Color.Black)
                info.Show()
                Dim sicherung As Backup = New Backup("local", Application.StartupPath & "\Backup", t1)
                sicherung.av(True)

            End If
            ' The reload runs after either branch, so a new day folder shows up in the tree at
            ' once.
            Backup_wiederherstellen_laden()
        End If
    End Sub

    ''' <summary>
    ''' Clears both the list and the tree, then adds one root node for each direct subfolder of the
    ''' chosen backup root. If neither option is checked, or the root folder is missing, both views
    ''' stay empty. Files are not read here; TreeView1_AfterSelect lists them when a date node is
    ''' chosen.
    ''' </summary>
    Private Sub Backup_wiederherstellen_laden()
        Backup_übersicht_LV.Items.Clear()
        TreeView1.Nodes.Clear()
        If Me.Computer_RB.Checked = True And Directory.Exists(Computerpfad_TXT.Text) = True Then
            'Für Datum einfügen (Ordner)
            Dim di1 As DirectoryInfo = New DirectoryInfo(Computerpfad_TXT.Text)
            'For Ordner in Ordner
            For Each ordner3 As DirectoryInfo In di1.GetDirectories
                'Einfügen des Ordners/ des Datums als Treeview Datum
                Dim tn As TreeNode = New TreeNode(ordner3.Name)
                ' The full folder path is kept in Tag because the node text holds only the folder
                ' name, and AfterSelect needs the full path to list the files.
                tn.Tag = ordner3.FullName
                TreeView1.Nodes.Add(tn)
            Next
        ElseIf Me.Local_RB.Checked = True And Directory.Exists(Application.StartupPath & "\Backup") = True Then
            'Für Datum einfügen (Ordner)
            Dim di1 As DirectoryInfo = New DirectoryInfo(Application.StartupPath & "\Backup")
            'For Ordner in Ordner
            For Each ordner3 As DirectoryInfo In di1.GetDirectories
                'Einfügen des Ordners/ des Datums als Treeview Datum
                Dim tn As TreeNode = New TreeNode(ordner3.Name)
                ' Same as the computer branch: the node text is the day folder's name, and Tag
                ' keeps its full path for AfterSelect.
                tn.Tag = ordner3.FullName
                TreeView1.Nodes.Add(tn)
            Next
        Else

        End If
    End Sub

    ''' <summary>
    ''' Lists every *.backup file under the selected day folder, including its subfolders. Each file
    ''' name is turned back into a time: "Backup14_05_30.backup" loses ".backup" and "Backup" and
    ''' gets ":" for "_", giving "14:05:30". Every occurrence of those substrings is replaced, not
    ''' just the prefix and suffix.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        If IsNothing(TreeView1.SelectedNode) = False Then
            Backup_übersicht_LV.Items.Clear()

            Dim di As DirectoryInfo = New DirectoryInfo(TreeView1.SelectedNode.Tag.ToString)

            For Each fi As FileInfo In di.GetFiles("*.backup", SearchOption.AllDirectories)
                Dim li As ListViewItem = New ListViewItem(fi.Name.Replace(".backup", "").Replace("Backup", "").Replace("_", ":"))
                ' Tag keeps the real file path, which restore copies from; the shown text no
                ' longer matches the file name.
                li.Tag = fi.FullName
                Backup_übersicht_LV.Items.Add(li)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same digit and Backspace filter as the pause time, so the conversion in backup_jetzt usually
    ''' gets digits only.
    ''' </summary>
    Private Sub Backup_interval_TXT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Backup_interval_TXT.KeyPress
        If Not "1234567890".Contains(e.KeyChar) And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Restore and delete are enabled only while at least one backup entry is selected.
    ''' </summary>
    Private Sub Backup_übersicht_LV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Backup_übersicht_LV.SelectedIndexChanged
        If Backup_übersicht_LV.SelectedItems.Count > 0 Then
            Backup_wiederherstellen_BTN.Enabled = True
            Backup_löschen_BTN.Enabled = True
        Else
            Backup_wiederherstellen_BTN.Enabled = False
            Backup_löschen_BTN.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs only with exactly one entry selected. The current database, whose path is read from XML
    ''' under "Pfad", is first saved as a new backup in today's folder. Then it is deleted, the
    ''' selected backup is copied into its place, and the program restarts. Choosing No leaves
    ''' everything unchanged.
    ''' </summary>
    Private Sub Backup_wiederherstellen_BTN_Click(sender As System.Object, e As System.EventArgs) Handles Backup_wiederherstellen_BTN.Click
        If Backup_übersicht_LV.SelectedItems.Count = 1 Then
            If MessageBox.Show("Möchten Sie das Backup vom " & TreeView1.SelectedNode.Text & " " & Backup_übersicht_LV.SelectedItems(0).Text & " Uhr wiederherstellen?" & vbNewLine & "Der aktuelle Datenbestand wird vorher gesichert.", "Backup wiederherstellen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                ' Both connections are closed before the database file is copied and deleted.
                con.Close()
                con2.Close()
                If Computer_RB.Checked = True Then
                    'Kopieren
                    IO.Directory.CreateDirectory(Computerpfad_TXT.Text & "\" & Date.Now.ToString("dd.MM.yyyy"))
                    IO.File.Copy(XML_Verarbeitung.XML_lesen("Pfad", False), Computerpfad_TXT.Text & "\" & Date.Now.ToString("dd.MM.yyyy") & "\" & "Backup" & Date.Now.ToString("HH_mm_ss") & ".backup")
                    'Datenbank überschreiben
                    My.Computer.FileSystem.DeleteFile(XML_Verarbeitung.XML_lesen("Pfad", False))
                    ' Replace only changes a path that contains ".backup"; a configured path
                    ' ending in ".mdb" stays the same, so the restored file takes the exact place
                    ' of the deleted database.
                    System.IO.File.Copy(Backup_übersicht_LV.SelectedItems(0).Tag.ToString, XML_Verarbeitung.XML_lesen("Pfad", False).ToString.Replace(".backup", ".mdb"))
                    'Fertig
                End If

                If Local_RB.Checked = True Then 'Nur zur Sicherheit
                    ' Creates the backup root and today's folder if they are missing;
                    ' CreateDirectory does nothing when a folder already exists.
                    IO.Directory.CreateDirectory(Application.StartupPath & "\Backup\")
                    IO.Directory.CreateDirectory(Application.StartupPath & "\Backup\" & Date.Now.ToString("dd.MM.yyyy"))
                    'Kopieren
                    IO.File.Copy(XML_Verarbeitung.XML_lesen("Pfad", False), Application.StartupPath & "\Backup\" & Date.Now.ToString("dd.MM.yyyy") & "\" & "Backup" & Date.Now.ToString("HH_mm_ss") & ".backup")
                    'Datenbank überschreiben
                    My.Computer.FileSystem.DeleteFile(XML_Verarbeitung.XML_lesen("Pfad", False))
                    System.IO.File.Copy(Backup_übersicht_LV.SelectedItems(0).Tag.ToString, XML_Verarbeitung.XML_lesen("Pfad", False).ToString.Replace(".backup", ".mdb"))
                End If
                MessageBox.Show("Backup erfolgreich wiederhergestellt." & vbNewLine & "Das Programm wird nun geschlossen und erneut gestartet.", "Wiederherstellung erfolgreich", MessageBoxButtons.OK)
                ' A new instance of the executable is started before this one's message loop ends,
                ' so the restored database is opened fresh.
                Process.Start(Application.ExecutablePath)
                Application.ExitThread()
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloading needs a chosen option; without one, both radio buttons turn yellow until one of
    ''' their CheckedChanged handlers clears them.
    ''' </summary>
    Private Sub Backup_Übersicht_neu_laden_BTN_Click(sender As Object, e As EventArgs) Handles Backup_Übersicht_neu_laden_BTN.Click

        If Computer_RB.Checked = True Or Local_RB.Checked = True Then
            Backup_wiederherstellen_laden()
        Else
            MessageBox.Show("Bitte wählen Sie Ihre Backup Option !", "Backup Optionen festlegen!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Computer_RB.BackColor = Color.Yellow
            Local_RB.BackColor = Color.Yellow
        End If
    End Sub

    Private Sub Backup_interval_TXT_TextChanged(sender As Object, e As EventArgs) Handles Backup_interval_TXT.TextChanged
        ' The yellow warning is dropped as soon as the box is no longer empty.
        If Backup_interval_TXT.Text <> "" And Backup_interval_TXT.BackColor = Color.Yellow Then
            Backup_interval_TXT.BackColor = SystemColors.Window
        End If
    End Sub
    Private Sub Computerpfad_TXT_TextChanged(sender As Object, e As EventArgs) Handles Computerpfad_TXT.TextChanged
        ' Clears the yellow set by backup_jetzt once a path is typed or browsed in.
        If Computerpfad_TXT.Text <> "" And Computerpfad_TXT.BackColor = Color.Yellow Then
            Computerpfad_TXT.BackColor = SystemColors.Window
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the file path from the node text and the shown time instead of using the item's
    ''' Tag. For example, day folder D and entry "14:05:30" become
    ''' &lt;root&gt;\D\Backup14_05_30.backup. Both buttons are then disabled and the refresh button
    ''' is clicked, which clears and reloads the tree.
    ''' </summary>
    Private Sub Backup_löschen_BTN_Click(sender As Object, e As EventArgs) Handles Backup_löschen_BTN.Click
        If MessageBox.Show("Möchten Sie das Backup vom " & TreeView1.SelectedNode.Text & " " & Backup_übersicht_LV.SelectedItems(0).Text & " Uhr löschen?", "Backup löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            If Computer_RB.Checked = True Then
                IO.File.Delete(Computerpfad_TXT.Text & "\" & TreeView1.SelectedNode.Text & "\" & "Backup" & Backup_übersicht_LV.SelectedItems(0).Text.Replace(":", "_") & ".backup")
                Dim info As Info_Dialog = New Info_Dialog("Backup erfolgreich gelöscht", Color.Green)
                info.Show()
            End If
            If Local_RB.Checked = True Then
                ' Same rebuilt path, with StartupPath\Backup as the root.
                IO.File.Delete(Application.StartupPath & "\Backup\" & "\" & TreeView1.SelectedNode.Text & "\" & "Backup" & Backup_übersicht_LV.SelectedItems(0).Text.Replace(":", "_") & ".backup")
                Dim info As Info_Dialog = New Info_Dialog("Backup erfolgreich gelöscht", Color.Green)
                info.Show()
            End If
            Backup_löschen_BTN.Enabled = False
            Backup_wiederherstellen_BTN.Enabled = False
            ' PerformClick runs the refresh handler, including its check that an option is chosen.
            Backup_Übersicht_neu_laden_BTN.PerformClick()
        End If
    End Sub

    Private Sub Alle_Backup_löschen_BTN_Click(sender As Object, e As EventArgs) Handles Alle_Backup_löschen_BTN.Click
        ' Counts entries in the file list, which is filled only for the selected day node, so with
        ' no node selected this reports no backups.
        If Backup_übersicht_LV.Items.Count = 0 Then
            Dim info As Info_Dialog = New Info_Dialog("Keine Backups vorhanden", Color.Red)
            info.Show()
        Else
            If MessageBox.Show("Möchten Sie ALLE Backups löschen?", "Alle Backups löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                Dim passwort_prüfen As Anmelden = New Anmelden("Konfigurator", 0)
                passwort_prüfen.ShowDialog()
                ' Same password gate as deleting all AAO: any Result other than "False" allows the
                ' delete.
                If passwort_prüfen.Result = "False" Then
                    Dim info As Info_Dialog = New Info_Dialog("Alle Backups löschen nicht möglich", Color.Red)
                    info.Show()
                Else
                    If Computer_RB.Checked = True Then
                        ' Only the backup files go: the chosen folder may hold other data.
                        For Each Datei As String In IO.Directory.GetFiles(Computerpfad_TXT.Text, "*.backup", IO.SearchOption.AllDirectories)
                            IO.File.Delete(Datei)
                        Next
                        Dim info As Info_Dialog = New Info_Dialog("Es wurden Alle Backups erfolgreich gelöscht", Color.Green)
                        info.Show()
                    End If
                    If Local_RB.Checked = True Then
                        ' The local root belongs only to this program, so it is removed with all
                        ' subfolders and recreated empty, ready for the next backup.
                        IO.Directory.Delete(Application.StartupPath & "\Backup", True)
                        IO.Directory.CreateDirectory(Application.StartupPath & "\Backup\")
                        Dim info As Info_Dialog = New Info_Dialog("Es wurden Alle Backups erfolgreich gelöscht", Color.Green)
                        info.Show()
                    End If
                    ' Both buttons are disabled and the views reloaded, since every listed file is
                    ' gone.
                    Backup_löschen_BTN.Enabled = False
                    Backup_wiederherstellen_BTN.Enabled = False
                    Backup_Übersicht_neu_laden_BTN.PerformClick()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the backup log in Notepad if it exists; otherwise shows a red message.
    ''' </summary>
    Private Sub BackuplogfileöffnenBTN_Click(sender As Object, e As EventArgs) Handles Backuplogfile_öffnen_BTN.Click
        If File.Exists(Application.StartupPath + "\" + "Backuplog.log") = True Then
            Process.Start("notepad.exe", Application.StartupPath + "\" + "Backuplog.log")
        Else
            Dim info As Info_Dialog = New Info_Dialog("Backuplog könnte nicht geöffnet werden, da die Datei nicht existiert", Color.Red)
            info.Show()
        End If
    End Sub

    ''' <summary>
    ''' Empties the backup log by overwriting it with an empty string instead of deleting it. The
    ''' success message and the admin log entry appear even when the file did not exist.
    ''' </summary>
    Private Sub Backuplogfile_löschen_BTN_Click(sender As Object, e As EventArgs) Handles Backuplogfile_löschen_BTN.Click
        If MessageBox.Show("Wollen Sie das Logfile wirklich löschen?", "Logfile löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            If File.Exists(Application.StartupPath + "\" + "Backuplog.log") Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\" + "Backuplog.log", "", False)
            End If
            Dim info As Info_Dialog = New Info_Dialog("Backuplogfile erfolgreich gelöscht", Color.Green)
            info.Show()
            Log.Adminlog(Me.Name, "Backuplog gelöscht")

        Else
        End If
    End Sub

    ''' <summary>
    ''' Same as the backup log, for Serverlog.log.
    ''' </summary>
    Private Sub ServerlogfileöffnenBTN_Click(sender As Object, e As EventArgs) Handles Serverlogfile_öffnen_BTN.Click
        If File.Exists(Application.StartupPath + "\" + "Serverlog.log") = True Then
            Process.Start("notepad.exe", Application.StartupPath + "\" + "Serverlog.log")
        Else
            Dim info As Info_Dialog = New Info_Dialog("Serverlog könnte nicht geöffnet werden, da die Datei nicht existiert", Color.Red)
            info.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same as the backup log: truncated to empty, and the action is recorded through Log.Adminlog.
    ''' </summary>
    Private Sub Serverlog_löschen_BTN_Click(sender As Object, e As EventArgs) Handles Serverlog_löschen_BTN.Click
        If MessageBox.Show("Wollen Sie das Logfile wirklich löschen?", "Logfile löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            If File.Exists(Application.StartupPath + "\" + "Serverlog.log") Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\" + "Serverlog.log", "", False)
            End If
            Dim info As Info_Dialog = New Info_Dialog("Serverlogfile erfolgreich gelöscht", Color.Green)
            info.Show()
            Log.Adminlog(Me.Name, "Serverlog gelöscht")

        Else
        End If
    End Sub

#Region "Fehlerlogfile"

    ''' <summary>
    ''' Log.loglöschen runs first, so the line count shown in the label is read from the emptied
    ''' log; ProgrammCheck is then called.
    ''' </summary>
    Private Sub LogfileLöschenBTN_Click(sender As Object, e As EventArgs) Handles Logfile_Löschen_BTN.Click
        If MessageBox.Show("Wollen Sie das Logfile wirklich löschen?", "Logfile löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Log.loglöschen()
            LogZeilenLBL.Text = "Das Logfile enthält " & Log.Zeilenzählen() & " Zeilen"
            ProgrammCheck()
            Dim info As Info_Dialog = New Info_Dialog("Fehlerlogfile erfolgreich gelöscht", Color.Green)
            info.Show()
            Log.Adminlog(Me.Name, "Fehlerlogfile gelöscht")
        Else
        End If
    End Sub

    ''' <summary>
    ''' Opens Fehlerlog.log in Notepad if it exists; otherwise shows a red message.
    ''' </summary>
    Private Sub LogfileÖffnenBTN_Click(sender As Object, e As EventArgs) Handles Logfile_Öffnen_BTN.Click
        If File.Exists(Application.StartupPath + "\" + "Fehlerlog.log") = True Then
            Process.Start("notepad.exe", Application.StartupPath + "\" + "Fehlerlog.log")
        Else
            Dim info As Info_Dialog = New Info_Dialog("Fehlerlog könnte nicht geöffnet werden, da die Datei nicht existiert", Color.Red)
            info.Show()
        End If
    End Sub

#End Region

#Region "Einsatz abschließen"

    ''' <summary>
    ''' Fills the grid with either open (gesperrt = False) or closed (gesperrt = True) incidents,
    ''' ordered by number. Column 0 holds the incident number, which the other handlers read from
    ''' the selected row. ClearSelection leaves no row selected, so the action buttons stay disabled
    ''' until the grid is clicked.
    ''' </summary>
    Private Sub Einsatzliste_laden()
        Einsatzliste_DGV.Rows.Clear()
        con.Close()
        con.Open()
        If offene_Einsätze_RB.Checked = True Then
            cmd.CommandText = "select Einsatznummer,Straße, ort, Einsatzbeginn, Einsatzende from Einsatz where gesperrt = False order by Einsatznummer"
        Else
            cmd.CommandText = "select Einsatznummer, Straße, ort, Einsatzbeginn, Einsatzende from Einsatz where gesperrt = True order by Einsatznummer"
        End If
        reader = cmd.ExecuteReader

        Do While reader.Read
            ' ToString turns a DBNull field into an empty string, so empty database fields show as
            ' blank cells.
            Einsatzliste_DGV.Rows.Add(New Object() {reader("Einsatznummer").ToString, reader("Straße").ToString, reader("Ort").ToString, reader("Einsatzbeginn").ToString, reader("Einsatzende").ToString})
        Loop
        ' The reader is closed before con, so the shared cmd can run a new reader on the next
        ' load.
        reader.Close()
        con.Close()
        Einsatzliste_DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' Switching the view resets both action buttons to their disabled default texts before the
    ''' grid is reloaded, since any earlier selection is gone.
    ''' </summary>
    Private Sub offene_Einsätze_RB_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles offene_Einsätze_RB.CheckedChanged
        Einsatz_abgeschlossen_var_BTN.Text = "Einsatz abschließen"
        Einsatz_abgeschlossen_var_BTN.Enabled = False
        Einsatz_abgeschlossen_aktuell_LBL.Text = "Aktuelle Ansicht: Freigegebene Einsätze "
        Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Text = "Einsatz öffnen"
        Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Enabled = False
        Einsatzliste_laden()
    End Sub

    ''' <summary>
    ''' In the closed view the action button releases an incident instead of closing it.
    ''' </summary>
    Private Sub abgeschlossene_Einsätze_RB_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles abgeschlossene_Einsätze_RB.CheckedChanged
        Einsatz_abgeschlossen_var_BTN.Text = "Einsatz freigeben"
        Einsatz_abgeschlossen_var_BTN.Enabled = False
        Einsatz_abgeschlossen_aktuell_LBL.Text = "Aktuelle Ansicht: Abgeschlossene Einsätze"
        Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Text = "Einsatz öffnen"
        Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Enabled = False
        Einsatzliste_laden()
    End Sub

    ''' <summary>
    ''' Needs a selected row; the buttons are enabled only by a grid click with a selection and
    ''' disabled again after every reload. Closing an open incident first checks that Straße, ort,
    ''' Einsatzbeginn, Einsatzende and Einsatzleiter are filled. Releasing a closed incident has no
    ''' check.
    ''' </summary>
    Private Sub Einsatz_abgeschlossen_var_BTN_Click(sender As System.Object, e As System.EventArgs) Handles Einsatz_abgeschlossen_var_BTN.Click
        con.Close()
        'gesperrt = 0 = Einsatz offen
        'gesperrt = 1 = Einsatz geschlossen
        con.Open()
        If offene_Einsätze_RB.Checked = True Then
            ' The cell text is converted with CInt and joined into the SQL, e.g. "42" gives
            ' "select * from Einsatz where Einsatznummer =42".
            cmd.CommandText = "select * from Einsatz where Einsatznummer =" & CInt(Einsatzliste_DGV.SelectedRows(0).Cells(0).Value.ToString)
            reader = cmd.ExecuteReader
            Do While reader.Read
                ' Empty fields come through as "", because DBNull.ToString returns an empty
                ' string.
                If reader("Straße").ToString = "" Or reader("ort").ToString = "" Or reader("Einsatzbeginn").ToString = "" Or reader("Einsatzende").ToString = "" Or reader("Einsatzleiter").ToString = "" Then
                    If MessageBox.Show("Es wurden nicht alle Einsatzdaten eingegeben." & vbNewLine & "Sollen die fehlenden Daten nachgetragen werden?", "Fehlende Einsatzdaten", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        'Zu aendernWindow wechseln, bei offenem Fenster.
                        Dim aendern_Window As aendern = New aendern(CInt(Einsatzliste_DGV.SelectedRows(0).Cells(0).Value.ToString))
                        ' Modal, so the update below runs only after the edit window is closed.
                        aendern_Window.ShowDialog(Me)
                    Else
                        con.Close()
                        Exit Sub
                    End If
                    ' The row is read again after the edit: an incident still incomplete (or
                    ' deleted there) stays open, as when the user declines.
                    reader.Close()
                    ' cmd still holds the same select, so this reads the same incident again.
                    ' After this Read consumes the row, the outer Do While Read finds no further
                    ' row, and the loop ends.
                    reader = cmd.ExecuteReader
                    If Not reader.Read() OrElse (reader("Straße").ToString = "" Or reader("ort").ToString = "" Or reader("Einsatzbeginn").ToString = "" Or reader("Einsatzende").ToString = "" Or reader("Einsatzleiter").ToString = "") Then
                        reader.Close()
                        con.Close()
                        Exit Sub
                    End If
                Else
                End If
            Loop
            reader.Close()

            ' gesperrt = true marks the incident as closed, the same value Einsatzliste_laden
            ' filters on for the closed view.
            cmd.CommandText = "Update Einsatz Set Gesperrt= true where Einsatznummer = " & CInt(Einsatzliste_DGV.SelectedRows(0).Cells(0).Value.ToString)
            cmd.ExecuteNonQuery()
            Dim info As Info_Dialog = New Info_Dialog("Einsatz erfolgreich als ""abgeschlossen"" gespeichert", Color.Green)
            info.Show()
        ElseIf abgeschlossene_Einsätze_RB.Checked = True Then
            cmd.CommandText = "Update Einsatz Set Gesperrt= false where Einsatznummer = " & CInt(Einsatzliste_DGV.SelectedRows(0).Cells(0).Value.ToString)
            cmd.ExecuteNonQuery()
            Dim info As Info_Dialog = New Info_Dialog("Einsatz erfolgreich als ""freigegeben"" gespeichert", Color.Green)
            info.Show()
        End If
        ' After either update the buttons are reset and the grid reloaded, so the incident moves
        ' to the other view.
        con.Close()
        Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Text = "Einsatz öffnen"
        Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Enabled = False
        Einsatz_abgeschlossen_var_BTN.Enabled = False
        Einsatzliste_laden()
    End Sub

    ''' <summary>
    ''' Enables both buttons only when a row is selected. The open button shows the row's street and
    ''' place: cells S and O give "Einsatz S O öffnen".
    ''' </summary>
    Private Sub Einsatzliste_DGV_Click(sender As Object, e As EventArgs) Handles Einsatzliste_DGV.Click
        If Einsatzliste_DGV.SelectedRows.Count > 0 Then
            Einsatz_abgeschlossen_var_BTN.Enabled = True
            Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Enabled = True
            Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Text = "Einsatz " & Einsatzliste_DGV.SelectedRows(0).Cells(1).Value.ToString & " " & Einsatzliste_DGV.SelectedRows(0).Cells(2).Value.ToString & " öffnen"
        Else
            Einsatz_abgeschlossen_var_BTN.Enabled = False
            Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Enabled = False
            Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Text = "Einsatz öffnen"
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, hands the incident number from column 0 as a string to
    ''' Funkruf.einsatz_öffnen, then closes the configuration form.
    ''' </summary>
    Private Sub Einsatz_Abgeschlossen_Einsatzöffnen_BTN_Click(sender As Object, e As EventArgs) Handles Einsatz_Abgeschlossen_Einsatzöffnen_BTN.Click
        If Einsatzliste_DGV.SelectedRows.Count = 0 Then
            Dim info As Info_Dialog = New Info_Dialog("Keinen Einsatz gewählt", Color.Red)
            info.Show()
        Else
            If MessageBox.Show("Möchten Sie den Einsatz " & vbNewLine & Einsatzliste_DGV.SelectedRows(0).Cells(1).Value.ToString & " " & Einsatzliste_DGV.SelectedRows(0).Cells(2).Value.ToString & vbNewLine & "öffnen?", "Einsatz " & Einsatzliste_DGV.SelectedRows(0).Cells(1).Value.ToString & " " & Einsatzliste_DGV.SelectedRows(0).Cells(2).Value.ToString & " öffnen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Funkruf.einsatz_öffnen(Einsatzliste_DGV.SelectedRows(0).Cells(0).Value.ToString)
                Me.Close()
            Else
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The multi-user settings are enabled only when the combo text is exactly "Mehrbenutzer".
    ''' </summary>
    Private Sub Benutersystem_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Benutersystem_CB.SelectedIndexChanged
        If Benutersystem_CB.Text.ToString <> "Mehrbenutzer".ToString Then
            Mehrbenutzer_GB.Enabled = False
        Else
            Mehrbenutzer_GB.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The chosen .mdb path is written into the text box only when the dialog ends with OK;
    ''' RestoreDirectory puts the working directory back afterwards.
    ''' </summary>
    Private Sub mehrbenutzer_DB_BTN_Click(sender As Object, e As EventArgs) Handles mehrbenutzer_DB_BTN.Click
        Using ofd As OpenFileDialog = New OpenFileDialog()
            ofd.InitialDirectory = Application.StartupPath
            ofd.Filter = "Datenbank (*.mdb)|*.mdb|All files (*.*)|*.*"
            ofd.FilterIndex = 1
            ofd.Title = "Datenbank wählen"
            ofd.RestoreDirectory = True

            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                If ofd.FileName IsNot Nothing Then
                    Mehrbenutzer_Pfad_DB_RTB.Text = ofd.FileName
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Same dialog as for the multi-user database, but it fills the single-user path box.
    ''' </summary>
    Private Sub einzelbenutzer_DB_BTN_Click(sender As Object, e As EventArgs) Handles einzelbenutzer_DB_BTN.Click
        Using ofd As OpenFileDialog = New OpenFileDialog()
            ofd.InitialDirectory = Application.StartupPath
            ofd.Filter = "Datenbank (*.mdb)|*.mdb|All files (*.*)|*.*"
            ofd.FilterIndex = 1
            ofd.Title = "Datenbank wählen"
            ofd.RestoreDirectory = True

            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                If ofd.FileName IsNot Nothing Then
                    Einzelbenutzer_Pfad_DB_RTB.Text = ofd.FileName
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' After a confirmation whose default is No, the multi-user path box is emptied.
    ''' </summary>
    Private Sub Mehrbenutzer_Pfad_leeren_BTN_Click(sender As Object, e As EventArgs) Handles Mehrbenutzer_Pfad_leeren_BTN.Click
        Dim result As DialogResult = MessageBox.Show("Mehrbenutzer Datenbankpfad löschen ?", "Mehrbenutzer Datenbankpfad löschen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            Mehrbenutzer_Pfad_DB_RTB.Text = Nothing
        End If
    End Sub
End Class
