''' <summary>
''' Copies the database file at a fixed interval into a dated subfolder of a target directory and
''' appends each result to a log file. start_Backup arms the timer, each Tick calls av, and av
''' records through LOG whether the copy worked. av can also be called directly with MSG set, which
''' confirms a success in a message box.
''' </summary>
Public Class Backup
    Dim WithEvents timer As Timer
    Dim m_modus As String
    Dim m_pfad As String
    Dim m_interval As Integer
    Dim FTP_User As String
    Dim FTP_Pass As String

    Sub New(ByVal Modus As String, ByVal Pfad As String, ByVal Interval As Integer)
        timer = New Timer
        m_modus = Modus
        m_pfad = Pfad
        m_interval = Interval
    End Sub
    Sub start_Backup()
        ' The interval is given in minutes, so 15 gives 900000 milliseconds between backups.
        timer.Interval = m_interval * 60000

        timer.Enabled = True
        timer.Start()
    End Sub
    Private Sub timer_Tick(ByVal Sender As Object, ByVal e As EventArgs) Handles timer.Tick
        av(False)
    End Sub
    Sub av(Optional ByVal MSG As Boolean = False)
        Try
            ' A missing target directory counts as a failure. The dated folder is created on
            ' demand, and CreateDirectory does nothing if it already exists.
            If IO.Directory.Exists(m_pfad) Then

                Dim direct As String = m_pfad & "\" & DateTime.Now.ToString("dd.MM.yyyy")


                IO.Directory.CreateDirectory(direct)


                ' The source is the database path from the stored settings. The copy is named by
                ' the time of day, and an existing file of the same name is overwritten.
                IO.File.Copy(XML_lesen("Pfad", False), direct & "\Backup" & DateTime.Now.ToString("HH_mm_ss") & ".backup", True)

                If MSG = True Then
                    MessageBox.Show("Backup erfolgreich.", "Backup erfolgreich", MessageBoxButtons.OK)
                End If
                LOG(True)
            Else
                LOG(False)

                ' Failures always show a message box, also when av is called by the timer with MSG
                ' False.
                MessageBox.Show("Backup fehlgeschlagen.", "Backup fehlgeschlagen", MessageBoxButtons.OK)
            End If

        Catch ex As Exception
            MessageBox.Show("Backup fehlgeschlagen")
            LOG(False)
        End Try
    End Sub
    Sub LOG(ByVal erfolgreich As Boolean)
        Dim log_text As String = Nothing
        Dim CCC As String
        Dim Logeintrag As String

        If erfolgreich Then
            ' Both kinds of entry hold the time, the source path and the target file name built
            ' the same way as in av.
            Logeintrag = DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss") & ": Backup erfolgreich." & vbNewLine & vbTab & "Von: " & XML_lesen("Pfad", False) & vbNewLine & vbTab & "Nach: " & m_pfad & "\" & DateTime.Now.ToString("dd.MM.yyyy") & "\Backup" & DateTime.Now.ToString("HH_mm_ss") & ".backup"
        Else

            Logeintrag = DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss") & ": Backup fehlgeschlagen." & vbNewLine & vbTab & "Von: " & XML_lesen("Pfad", False) & vbNewLine & vbTab & "Nach: " & m_pfad & "\" & DateTime.Now.ToString("dd.MM.yyyy") & "\Backup" & DateTime.Now.ToString("HH_mm_ss") & ".backup"

        End If


        ' The whole log is read and rewritten with the new entry appended. It lives in the program
        ' folder, where the configuration window opens and clears it.
        If IO.File.Exists(Application.StartupPath & "\Backuplog.log") Then
            log_text = IO.File.ReadAllText(Application.StartupPath & "\Backuplog.log")
            CCC = log_text & vbNewLine & Logeintrag & vbNewLine
        Else
            CCC = Logeintrag & vbNewLine
        End If
        IO.File.WriteAllText(Application.StartupPath & "\Backuplog.log", CCC)
    End Sub
    Sub Einstellungen_Laden()

    End Sub

End Class
