' A Windows form for filing support tickets with a helpdesk web API, which also lists the tickets
' already filed for the caller's organisation. On load it fills the e-mail field from the
' Disponent table over OLE DB and loads the organisation's tickets into a grouped list view.
' Submitting checks the mandatory fields, then resolves or creates the organisation, then the
' user, then posts the ticket, and each step's numeric id goes into the next request body. Every
' API request goes through APICall, which POSTs JSON with a key header via sendRequest and turns a
' 404 into -1.
Imports System.Data.OleDb
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.Json
Imports Newtonsoft.Json.Linq

Public Class Ticket_anlegen

    ''' <summary>
    ''' Connection and command are shared by db_connection and the load handler; db_connection must
    ''' run first so that cmd has a connection string and a connection.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Set from APICall results, where -1 means the search answered 404; Tickets_laden and absenden
    ''' both overwrite OrganisationsID, and absenden alone sets UserID.
    ''' </summary>
    Dim OrganisationsID As Integer
    Dim UserID As Integer


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Close before Open is harmless on a closed connection and keeps Open from failing if the
    ''' connection is still open. The Disponent row is matched by Funkruf.Dispo_Name, and &amp; ""
    ''' turns Nothing into an empty string.
    ''' </summary>
    Private Sub frmAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        db_connection()
        PflichtFelderFärben()
        Tickets_laden()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Disponent where Name = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Name", Funkruf.Dispo_Name & "")
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        ' Each matching row overwrites the field, so the last row's EMail wins; with no match the
        ' field keeps its designer text.
        Do While reader.Read
            txtEMail.Text = reader("EMail").ToString
        Loop
        con.Close()
        reader.Close()
        txtVorname.Select()
    End Sub

    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Gives the five mandatory fields their normal background; btnAdd_Click switches a failing
    ''' field to the warning colour and the TextChanged handlers switch it back.
    ''' </summary>
    Private Sub PflichtFelderFärben()
        txtVorname.BackColor = Funkruf.Pflichtfeldbackground
        txtNachname.BackColor = Funkruf.Pflichtfeldbackground
        txtBeschreibung.BackColor = Funkruf.Pflichtfeldbackground
        txtBetreff.BackColor = Funkruf.Pflichtfeldbackground
        txtEMail.BackColor = Funkruf.Pflichtfeldbackground
    End Sub
    ''' <summary>
    ''' Looks up the organisation id, then requests its tickets with Ticketsliste set, so APICall
    ''' returns a List(Of JToken) rather than a string.
    ''' </summary>
    Private Sub Tickets_laden()
        Tickets_LV.Items.Clear()

        ' Doubled braces in the interpolated string give literal JSON braces, so a key value of 42
        ' yields the body {"lid": 42}. APICall's string result is converted to Integer here, and
        ' "-1" becomes -1.
        OrganisationsID = APICall(New Uri($"{XML_Verarbeitung.XML_lesen_Standard("URL_Helpdesk", "https://api.helpdesk.example")}/api/v3/organizations/search"), ($"{{""lid"": {get_key(key.ID)}}}"), "id")

        If OrganisationsID = -1 Then
            MsgBox("Organisation nicht verfügbar")
            Exit Sub
        End If

        Dim tickets = APICall(New Uri($"{XML_Verarbeitung.XML_lesen_Standard("URL_Helpdesk", "https://api.helpdesk.example")}/api/v3/tickets/list"), ($"{{""organization.id"": {OrganisationsID}}}"), Nothing, True)
        Dim ticketsList As New List(Of JToken)

        If tickets IsNot "-1" Then
            ticketsList = tickets
        Else
            Exit Sub
        End If

        ' Each ticket becomes one row with subject, status and id columns; the double-click
        ' handler reads the id from sub-item 2.
        For Each ticket In ticketsList
            Dim item As New ListViewItem(ticket.SelectToken("subject").ToString)
            item.UseItemStyleForSubItems = False
            item.SubItems.Add(ticket.SelectToken("status").ToString)
            item.SubItems.Add(ticket.SelectToken("id").ToString)
            ' Numeric status codes become German labels, so status 4 shows "Geschlossen"; any code
            ' not listed, such as 6, stays numeric.
            Select Case item.SubItems(1).Text.ToString
                Case "1"
                    item.SubItems(1).Text = "Neu"
                Case "2"
                    item.SubItems(1).Text = "Offen"
                Case "3"
                    item.SubItems(1).Text = "Warten auf Erinnerung"
                Case "4"
                    item.SubItems(1).Text = "Geschlossen"
                Case "5"
                    item.SubItems(1).Text = "Zusammmengeführt"
                Case "7"
                    item.SubItems(1).Text = "Warten auf schließen"
            End Select
            Tickets_LV.Items.Add(item)

            For Each i As ListViewItem In Tickets_LV.Items

                ' The group whose header equals the status label is searched; when none matches,
                ' groupIndex stays 0 and the row lands in the first group, so the list view needs
                ' at least one group.
                Dim groupIndex As Integer = 0

                For j As Integer = 0 To Tickets_LV.Groups.Count - 1

                    If Tickets_LV.Groups(j).Header.ToString = item.SubItems(1).Text Then
                        groupIndex = j
                        Exit For

                    End If

                Next j

                item.Group = Tickets_LV.Groups(groupIndex)

            Next i
        Next
    End Sub

    ''' <summary>
    ''' Connectivity is checked first, then the fields in order e-mail, first name, last name,
    ''' subject, description. Only the first failing field is marked and reported, and the dialog is
    ''' shown non-modally.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        If Netzwerk.internet(True) Then

            If Not Netzwerk.EmailAddressCheck(txtEMail.Text) Then
                Dim d As New Info_Dialog("Bitte überprüfen Sie Ihre E-Mailadresse", Color.Red)
                d.Show()
                txtEMail.BackColor = Funkruf.Pflichtfeldhinweisrot
                Exit Sub
            End If

            If txtVorname.Text = "" Then
                Dim d As New Info_Dialog("Bitte geben Sie Ihren Vornamen ein", Color.Red)
                d.Show()
                txtVorname.BackColor = Funkruf.Pflichtfeldhinweisrot
                Exit Sub
            End If

            If txtNachname.Text = "" Then
                Dim d As New Info_Dialog("Bitte geben Sie Ihren Nachnamen ein", Color.Red)
                d.Show()
                txtNachname.BackColor = Funkruf.Pflichtfeldhinweisrot
                Exit Sub
            End If

            If txtBetreff.Text = "" Then
                Dim d As New Info_Dialog("Bitte geben Sie einen Betreff ein", Color.Red)
                d.Show()
                txtBetreff.BackColor = Funkruf.Pflichtfeldhinweisrot
                Exit Sub
            End If

            If txtBeschreibung.Text = "" Then
                Dim d As New Info_Dialog("Bitte geben Sie eine Beschreibung ein", Color.Red)
                d.Show()
                txtBeschreibung.BackColor = Funkruf.Pflichtfeldhinweisrot
                Exit Sub
            End If

            absenden()
        Else
            MsgBox("Server Einsatzstellenverwaltung nicht erreichbar")
        End If
    End Sub

    ''' <summary>
    ''' The order is required: the organisation id goes into the user request, and both ids go into
    ''' the ticket body. The exceptions thrown here are not caught in this method and leave through
    ''' the click handler.
    ''' </summary>
    Private Sub absenden()

        '@id das ist die organisations_id
        OrganisationsID = APICall(New Uri($"{XML_Verarbeitung.XML_lesen_Standard("URL_Helpdesk", "https://api.helpdesk.example")}/api/v3/organizations/search"), ($"{{""lid"": {get_key(key.ID)}}}"), "id")
        ' The organisation is searched by get_key(key.ID) and created only when the search yields -1,
        ' which stands for a 404.
        If OrganisationsID = -1 Then
            ' Neue Organisation mit Seriennummer + Name erstellen
            OrganisationsID = APICall(New Uri($"{XML_Verarbeitung.XML_lesen_Standard("URL_Helpdesk", "https://api.helpdesk.example")}/api/v3/organizations"), $"{{""name"": ""{get_key(key.orga_typname)}"", ""lid"": {get_key(key.ID)}}}", "id")
            If OrganisationsID = -1 Then
                Throw New Exception("Fehler bei der Erstellung der Organisation")
            End If
        End If

        '@id das ist die user_id und die org_id ist die orgnisations_id
        UserID = APICall(New Uri($"{XML_Verarbeitung.XML_lesen_Standard("URL_Helpdesk", "https://api.helpdesk.example")}/api/v3/users/search"), ($"{{""organization.id"": {OrganisationsID}, ""user.email"": ""{txtEMail.Text}""}}"), "id")

        ' There are three steps: search the user in the organisation, then add an existing user by
        ' e-mail to it, then create a new user with the names. The method throws only when all
        ' three return -1.
        If UserID = -1 Then
            UserID = APICall(New Uri($"{XML_Verarbeitung.XML_lesen_Standard("URL_Helpdesk", "https://api.helpdesk.example")}/api/v3/users/org/add"), ($"{{""user.email"": ""{txtEMail.Text}"", ""organization.id"": {OrganisationsID}}}"), "id")
            If UserID = -1 Then
                UserID = APICall(New Uri(XML_Verarbeitung.XML_lesen_Standard("URL_Helpdesk", "https://api.helpdesk.example") & "/api/v3/users"), $"{{""firstname"": ""{txtVorname.Text}"", ""lastname"": ""{txtNachname.Text}"", ""email"": ""{txtEMail.Text}"", ""organization.id"": {OrganisationsID}}}", "id")

                If UserID = -1 Then
                    Throw New Exception("Fehler bei der Erstellung des Nutzers")
                End If
            End If
        End If

        ' Operating system and application version travel with the ticket as the os and version
        ' fields.
        Dim OS As String = My.Computer.Info.OSFullName & "  Ver. " & My.Computer.Info.OSVersion
        Dim Version As String = Application.ProductVersion.ToString
        Dim Beschreibung As String = txtBeschreibung.Text

        ' The backslash replacement has to run after the "\b" and "\f" replacements, or those
        ' pairs would be split up first. For example, "a\b" becomes "a&#x005c;&#x0062;", and
        ' "C:\x" becomes "C:&#x005c;x". None of the entities produced contain "/" or "\", so later
        ' steps never re-encode earlier output.
        Beschreibung = Beschreibung.Replace(Chr(13) & Chr(10), "<br>")
        ' A raw quote would end the JSON string literal in TicketJson, so it becomes an entity;
        ' line breaks were already turned into <br> above.
        Beschreibung = Beschreibung.Replace("""", "&#x02ba;")
        ' VB has no escape sequences, so "\b" is the two characters backslash and b, not a
        ' backspace.
        Beschreibung = Beschreibung.Replace("\b", "&#x005c;&#x0062;")
        Beschreibung = Beschreibung.Replace("\f", "&#x005c;&#x0066;")
        'community.freescout.net/t/an-error-occured-when-trying-to-create-the-ticket/842
        Beschreibung = Beschreibung.Replace(vbTab, "&nbsp;&nbsp;&nbsp;&nbsp;")
        Beschreibung = Beschreibung.Replace("/", "&#x002f;")
        Beschreibung = Beschreibung.Replace("\", "&#x005c;")

        ' Subject, e-mail and OS go into the JSON as typed; only the description passes through
        ' the replacements above.
        Dim TicketJson As String = $"{{""user_id"": {UserID}, ""org_id"": {OrganisationsID}, ""title"": ""{txtBetreff.Text}"", ""email"": ""{txtEMail.Text}"", ""body"": ""{Beschreibung}"", ""version"": ""{Version}"", ""os"": ""{OS}""}}"
        ' The new ticket's id from the response is shown in the success dialog before the form
        ' closes.
        Dim TicketID As Integer = APICall(New Uri($"{XML_Verarbeitung.XML_lesen_Standard("URL_Helpdesk", "https://api.helpdesk.example")}/api/v3/tickets"), TicketJson, "id")
        Dim d As New Info_Dialog("Ihr Ticket wurde erfolgreich unter der ID " & TicketID & " erstellt!", Color.Green)
        d.Show()
        Close()
    End Sub

    ''' <summary>
    ''' The portal opens in the default browser only when the connectivity check passes.
    ''' </summary>
    Private Sub Support_LL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Support_LL.LinkClicked
        If Netzwerk.internet(True) Then
            Process.Start("https://portal.helpdesk.example")
        End If
    End Sub

    ''' <summary>
    ''' Setting ServicePointManager.SecurityProtocol affects every later request in the process.
    ''' ContentLength is the UTF-8 byte count, not the character count, so multibyte characters are
    ''' sized correctly. Returns the whole response body, "E404" for a 404, or "error" after a
    ''' message box for any other WebException.
    ''' </summary>
    Public Function sendRequest(uri As Uri, jsonDataBytes As Byte(), contentType As String, method As String, Optional requestHeaders As Dictionary(Of String, String) = Nothing) As String
        Try
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim request As HttpWebRequest = WebRequest.CreateHttp(uri)
            request.ContentLength = jsonDataBytes.Length
            request.ContentType = contentType
            request.Method = method
            If requestHeaders IsNot Nothing Then
                For Each requestHeader As KeyValuePair(Of String, String) In requestHeaders
                    request.Headers.Add(requestHeader.Key, requestHeader.Value)
                Next
            End If
            Using requestStream As Stream = request.GetRequestStream()
                requestStream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
                ' The body is finished before GetResponse sends the request; the Using block's
                ' later dispose of the stream has no further effect.
                requestStream.Close()
                Dim response As String
                Using responseObj As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                    Using responseStream As Stream = responseObj.GetResponseStream()
                        Using responseStreamReader As New StreamReader(responseStream)
                            response = responseStreamReader.ReadToEnd()
                        End Using
                    End Using
                End Using
                Return response
            End Using
        Catch wex As WebException
            Dim response As HttpWebResponse = TryCast(wex.Response, HttpWebResponse)
            ' When the exception has no HTTP response, for example on a name lookup failure, ?.
            ' yields Nothing, the comparison is not True, and the message branch runs.
            If response?.StatusCode = HttpStatusCode.NotFound Then
                Return "E404"
            Else
                MsgBox($"Die Ticketanfrage konnte nicht druchgeführt werden. Es ist ein Fehler aufgetreten: {wex.Message}", MsgBoxStyle.Critical, "Warnung")
                Return "error"
            End If
        End Try
    End Function

    ''' <summary>
    ''' Always POSTs JSON with the X-API-KEY header. With no declared return type it returns Object:
    ''' the token named by Returnvalue as a string, for example "17" from {"id": 17}, or "-1" on
    ''' 404, or a List(Of JToken) when Ticketsliste is set.
    ''' </summary>
    Public Function APICall(uri As Uri, PostData As String, Returnvalue As String, Optional Ticketsliste As Boolean = False)
        ' Daten vorbereiten

        Dim key = "<API_KEY>"
        Dim jsonDataBytes As Byte() = Encoding.UTF8.GetBytes(PostData)
        Dim requestHeaders As New Dictionary(Of String, String)()
        requestHeaders.Add("X-API-KEY", key)
        Dim response As String = (sendRequest(uri, jsonDataBytes, "application/json", "POST", requestHeaders))
        Dim returnWert As String

        ' Is compares string references; the "E404" returned by sendRequest is the same interned
        ' literal, so a 404 matches here.
        If response Is "E404" Then
            Return "-1"
        Else
            If Not Ticketsliste Then
                Dim result As JObject = JObject.Parse(response)
                returnWert = result.SelectToken(Returnvalue).ToString
            Else

                ' The ticket list response must be a top-level JSON array; each element is copied
                ' into the returned list.
                Dim array = JArray.Parse(response)
                Dim data As New List(Of JToken)
                For Each obj As JToken In array
                    data.Add(obj)
                Next
                Return data
            End If
            Return returnWert
        End If

    End Function

    Private Sub txtVorname_TextChanged(sender As Object, e As EventArgs) Handles txtVorname.TextChanged
        ' For a String, <> Nothing compares against the empty string, so the normal background
        ' returns once the field has text and was marked red. The other four handlers follow the
        ' same rule.
        If txtVorname.Text <> Nothing And txtVorname.BackColor = Funkruf.Pflichtfeldhinweisrot Then txtVorname.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    Private Sub txtNachname_TextChanged(sender As Object, e As EventArgs) Handles txtNachname.TextChanged
        If txtNachname.Text <> Nothing And txtNachname.BackColor = Funkruf.Pflichtfeldhinweisrot Then txtNachname.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    Private Sub txtEMail_TextChanged(sender As Object, e As EventArgs) Handles txtEMail.TextChanged
        If txtEMail.Text <> Nothing And txtEMail.BackColor = Funkruf.Pflichtfeldhinweisrot Then txtEMail.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    Private Sub txtBetreff_TextChanged(sender As Object, e As EventArgs) Handles txtBetreff.TextChanged
        If txtBetreff.Text <> Nothing And txtBetreff.BackColor = Funkruf.Pflichtfeldhinweisrot Then txtBetreff.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    Private Sub txtBeschreibung_TextChanged(sender As Object, e As EventArgs) Handles txtBeschreibung.TextChanged
        If txtBeschreibung.Text <> Nothing And txtBeschreibung.BackColor = Funkruf.Pflichtfeldhinweisrot Then txtBeschreibung.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    ''' <summary>
    ''' Opens the selected ticket in the portal using the id column filled by Tickets_laden, and
    ''' only when the connectivity check passes.
    ''' </summary>
    Private Sub Tickets_LV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Tickets_LV.MouseDoubleClick
        If Tickets_LV.SelectedItems.Count > 0 Then

            If Netzwerk.internet(True) Then
                Process.Start("https://portal.helpdesk.example/#ticket/zoom/" & Tickets_LV.SelectedItems(0).SubItems(2).Text)
            End If
        End If
    End Sub
End Class
