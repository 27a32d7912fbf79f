' Runs the start dialog in which the user picks single-user mode or a multi-user role (server or
' client) before the main program continues. In client mode a UDP listener on port 12345 collects
' server announcements. It keeps only servers that answer on port 8000 and lists them as "Name
' (address)". Server_Test shows the result for the chosen address with check or cross images. On
' confirmation Benutzersystem_prüfen validates the choice and sets benutzermodus, and formResult
' becomes that mode, "%" and the address. The caller reads formResult through Result, and it stays
' "exit" if the dialog is closed any other way.
Imports System.IO
Imports System.Data.OleDb


Public Class Start
    ''' <summary>
    ''' Stays "exit" unless BTN_Weiter_Click succeeds; FormClosing uses this value to tell an abort
    ''' from a confirmed choice.
    ''' </summary>
    Dim formResult As String = "exit"
    Public Function Result() As String
        Return formResult
    End Function
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' 0 for single-user, 1 for client, 2 for server; set only by Benutzersystem_prüfen and sent
    ''' out as the first part of formResult.
    ''' </summary>
    Dim benutzermodus As Integer

#Region "Hilfsmitteilung IP suchen"
    ''' <summary>
    ''' Stopped before the form closes and started again if closing is cancelled in client mode.
    ''' </summary>
    WithEvents c As New UDPChatter(12345)

    ''' <summary>
    ''' Each announcement is shown as "Name (address)", and that exact string is the duplicate key.
    ''' An entry is added only if a connection test on port 8000 succeeds, and the newest reachable
    ''' server becomes the current text.
    ''' </summary>
    Private Sub c_GotMessage(ByVal Server_name As String, ByVal rep As Net.IPEndPoint) Handles c.GotMessage
        Dim angezeigter_Servername As String = Server_name & " (" & rep.Address.ToString & ")"
        If Not IPAdressetxt.Items.Contains(angezeigter_Servername) Then
            If Netzwerk.Server_Tester(rep.Address.ToString, 8000) Then
                IPAdressetxt.Items.Add(angezeigter_Servername)
                IPAdressetxt.Text = angezeigter_Servername
            End If
        End If
        ' Runs even for known or unreachable servers, refreshing the status images for whatever
        ' entry is currently shown.
        Server_Test()
    End Sub
#End Region
#Region "Form Events"
    Private Sub Start_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        c.Stop()

        ' Only a close without a confirmed choice asks Funkruf to shut down its connections; if
        ' that returns False the close is refused and, in client mode, the listener stopped above
        ' is started again.
        If formResult = "exit" Then
            If Funkruf.Verbindungen_schließen = False Then
                e.Cancel = True
                If mehrbenutzersystemRB.Checked And AnwendungsformCB.Text = "Anwender ( Client )" Then
                    c.Listen()
                End If
            End If
        End If
    End Sub

    Private Sub Start_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Demo mode pins the dialog to single-user and disables the multi-user option, ignoring
        ' the stored settings.
        If Funkruf.Demo = True Then
            einzelbenutzersystemRB.Checked = True
            mehrbenutzersystemRB.Enabled = False
        Else
            ' Restores the last stored choice; any other stored value leaves both radio buttons
            ' unchecked.
            Select Case XML_lesen("benutzersystem")
                Case "Mehrbenutzer"
                    mehrbenutzersystemRB.Checked = True
                    If XML_lesen("client", True) Then
                        AnwendungsformCB.Text = "Anwender ( Client )"
                    Else
                        AnwendungsformCB.Text = "Server"
                    End If
                    IPAdressetxt.Text = XML_lesen("ip-adresse")
                    Server_Test()
                Case "Einzelbenutzer"
                    einzelbenutzersystemRB.Checked = True
            End Select
        End If
    End Sub

#End Region


    Private Sub Server_Test()
        If Not IPAdressetxt.Text = "" Then
            Dim zugriff As String = IPAdressetxt.Text
            If IPAdressetxt.Text.Contains("(") Then
                zugriff = IPAdressetxt.Text.Substring(IPAdressetxt.Text.IndexOf("(") + 1, IPAdressetxt.Text.Length - IPAdressetxt.Text.IndexOf("(") - 2)
            End If
            If Netzwerk.Server_Tester(zugriff, 8000) Then
                IP_Adresse_PB.Image = My.Resources.harken
                DB_PG.Image = My.Resources.harken
            Else
                DB_PG.Image = My.Resources.kreuz
                IP_Adresse_PB.Image = My.Resources.kreuz
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets Funkruf pick the database for the selected mode and closes any open connection held
    ''' here on success. A failed choice closes the whole form, which counts as an abort because
    ''' formResult is still "exit".
    ''' </summary>
    Private Sub DatenbankwählenLBL_Click(sender As Object, e As EventArgs) Handles DatenbankwählenLBL.Click
        If einzelbenutzersystemRB.Checked Then
            If Funkruf.pfad(Funkruf._pfad.Einzelbenutzer) Then
                If con.State = ConnectionState.Open Then
                    con.Close()
                End If
                Dim Meldung As New Info_Dialog("Datenbank erfolgreich geändert", Color.Green)
                Meldung.Show()
                DB_PG.Image = My.Resources.harken
            Else
                Me.Close()
            End If
        ElseIf mehrbenutzersystemRB.Checked Then
            If Funkruf.pfad(Funkruf._pfad.Mehrbenutzer) Then
                If con.State = ConnectionState.Open Then
                    con.Close()
                End If
                Dim Meldung As New Info_Dialog("Datenbank erfolgreich geändert", Color.Green)
                Meldung.Show()
                DB_PG.Image = My.Resources.harken
            Else
                Me.Close()
            End If
        Else
            Dim Meldung As New Info_Dialog("Benutzersystem wählen", Color.Red)
            Meldung.Show()
            DB_PG.Image = My.Resources.kreuz
        End If
    End Sub

    Private Sub IPAdressetxt_KeyDown(sender As Object, e As KeyEventArgs) Handles IPAdressetxt.KeyDown
        If e.KeyCode = Keys.Enter And IPAdressetxt.Text <> "" Then
            Server_Test()
        End If
    End Sub

    ''' <summary>
    ''' Clears the yellow marker once a role is picked. The address box and the listener are only
    ''' needed for a multi-user client, so they are shown and started just in that case.
    ''' </summary>
    Private Sub AnwendungsformCB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles AnwendungsformCB.SelectedIndexChanged
        If Not AnwendungsformCB.Text = "" And AnwendungsformCB.BackColor = Color.Yellow Then
            AnwendungsformCB.BackColor = System.Drawing.SystemColors.Window
        End If
        If mehrbenutzersystemRB.Checked And AnwendungsformCB.Text = "Anwender ( Client )" Then
            IPAdresseGB.Visible = True
            c.Listen()
        Else
            IPAdresseGB.Visible = False
        End If
    End Sub

    Private Sub IPAdressetxt_TextChanged(sender As Object, e As EventArgs) Handles IPAdressetxt.TextChanged
        If IPAdressetxt.BackColor = Color.Yellow And Not IPAdressetxt.Text = "" Then
            IPAdressetxt.BackColor = System.Drawing.SystemColors.Window
        End If
    End Sub

    Function Benutzersystem_prüfen() As Boolean
        ' And binds tighter than Or, so this reads: neither mode chosen, or multi-user with no
        ' role. Comparing Text with Nothing is true for an empty string in Visual Basic.
        If Not einzelbenutzersystemRB.Checked And Not mehrbenutzersystemRB.Checked Or mehrbenutzersystemRB.Checked And AnwendungsformCB.Text = Nothing Then
            Dim Meldung As New Info_Dialog("Eingaben überprüfen", Color.Red)
            Meldung.Show()
            If Not einzelbenutzersystemRB.Checked And Not mehrbenutzersystemRB.Checked Then
                einzelbenutzersystemRB.BackColor = Color.Yellow
                mehrbenutzersystemRB.BackColor = Color.Yellow
            End If
            If mehrbenutzersystemRB.Checked And AnwendungsformCB.Text = Nothing Then
                AnwendungsformCB.BackColor = Color.Yellow
            End If
            Return False
        Else
            If mehrbenutzersystemRB.Checked And AnwendungsformCB.Text = "Server" Then ' wenn mehrbenutzersystem Server ausgewält wurde.
                ' The server role requires the server executable in the program folder; if it is
                ' missing the check fails without a message.
                If File.Exists(Application.StartupPath & "\Einsatzstellenverwaltung Server.exe") Then
                    Me.benutzermodus = 2
                ElseIf Not File.Exists(Application.StartupPath & "\Einsatzstellenverwaltung Server.exe") Then
                    Return False
                End If
            ElseIf mehrbenutzersystemRB.Checked And AnwendungsformCB.Text = "Anwender ( Client )" Then ' Wenn mehrbenutzersystem Client ausgewählt wurde.
                ' A client must have an address; the box stays yellow until
                ' IPAdressetxt_TextChanged sees text again.
                If IPAdressetxt.Text = "" Then
                    MessageBox.Show("Keine IP eingegeben." & vbNewLine & "Erneut Eingeben oder Modus wechseln.", "Keine IP eingegeben", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    IPAdressetxt.BackColor = Color.Yellow
                    Return False
                End If
                If mehrbenutzersystemRB.Checked And AnwendungsformCB.Text = "Anwender ( Client )" And XML_lesen("FMS32", True) Then
                    Dim msg As DialogResult
                    msg = MessageBox.Show("FMS-32 Schnitstelle aktiveren ? FMS-32 sollte nur vom "" Server"" ausgeführt werden " & vbNewLine & "Wenn Sie die FMS-32 Schnitstelle aktivieren, kann es zu Doppeleintträgen kommen.", "FMS-32 Schnitstelle aktivieren?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If msg = System.Windows.Forms.DialogResult.No Then

                    End If
                End If
                Me.benutzermodus = 1
            ElseIf einzelbenutzersystemRB.Checked Then
                Me.benutzermodus = 0
            End If
            Return True
        End If
    End Function

    Private Sub einzelbenutzersystemRB_CheckedChanged(sender As Object, e As EventArgs) Handles einzelbenutzersystemRB.CheckedChanged
#Disable Warning BC42016
        ' Removing before adding leaves the number of subscriptions unchanged, so repeated
        ' toggling does not make the handler run more often per selection change.
        RemoveHandler AnwendungsformCB.SelectedIndexChanged, AddressOf AnwendungsformCB_SelectedIndexChanged
        AddHandler AnwendungsformCB.SelectedIndexChanged, AddressOf AnwendungsformCB_SelectedIndexChanged
#Enable Warning BC42016
    End Sub

    Private Sub mehrbenutzersystemRB_CheckedChanged(sender As Object, e As EventArgs) Handles mehrbenutzersystemRB.CheckedChanged
#Disable Warning BC42016
        ' Same pairing as for the single-user button, so either radio button can be toggled any
        ' number of times.
        RemoveHandler AnwendungsformCB.SelectedIndexChanged, AddressOf AnwendungsformCB_SelectedIndexChanged
        AddHandler AnwendungsformCB.SelectedIndexChanged, AddressOf AnwendungsformCB_SelectedIndexChanged
#Enable Warning BC42016
    End Sub

    Private Sub BTN_Weiter_Click(sender As Object, e As EventArgs) Handles BTN_Weiter.Click
        If Not Benutzersystem_prüfen() Then
            Return ' das Benutzersystem aus bevor zum Global System weitergeleitet wird. 
        End If
        ' Single-user and server modes have no address entry, so they fall back to the local
        ' machine.
        Dim Ip_Server As String = "127.0.0.1" ' Standartwert einstellen.
        If IPAdressetxt.Text <> "" Then
            If IPAdressetxt.Text.Contains("(") Then
                ' Same extraction as in Server_Test: the text between "(" and the final character.
                Ip_Server = IPAdressetxt.Text.Substring(IPAdressetxt.Text.IndexOf("(") + 1, IPAdressetxt.Text.Length - IPAdressetxt.Text.IndexOf("(") - 2)
            Else
                Ip_Server = IPAdressetxt.Text
            End If
        End If
        c.Stop()
        formResult = Me.benutzermodus & "%" & Ip_Server
        Me.Close()
    End Sub
End Class
