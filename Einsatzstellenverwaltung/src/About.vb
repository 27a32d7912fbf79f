Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Produktname, welcher über die Eigenschaften -> Anwendung über
        ' die 'Assembly-Informationen'-Dialogbox eingestellt wird.
        LabelProductName.Text += My.Application.Info.ProductName
        'Versionsinformationen werden dynamisch mit dem Ereignis Form Load erzeugt
        LabelVersion.Text += String.Format(My.Application.Info.Version.ToString)
        'Copyright Infos werden dynamisch mit dem Ereignis Form Load erzeugt
        LabelCopyright.Text += My.Application.Info.Copyright.Replace("&", "/")
        'Firmeninfos werden dynamisch mit dem Ereignis Form Load erzeugt
        LabelCompanyName.Text += My.Application.Info.CompanyName
        ' Vereinsmitgliedschaft
        Abfrage_Vereinsmitgliedschaft()
        ' Architektur
        Dim Arch As String = GetArchitecture.GetAssemblyArchitecture
        ' Unlike the += labels above, this assignment replaces the label text entirely.
        Me.Lbl_Architektur.Text = "Architektur  " + Arch

    End Sub
    ''' <summary>
    ''' The colour set by the first If is only provisional, because the second If can still turn the
    ''' expiry label red.
    ''' </summary>
    Private Sub Abfrage_Vereinsmitgliedschaft()
        If Funkruf.gültige_Mitgliedschaft = True Then
            ' The caption names a licence when the gewerblich key converts to True, and names the
            ' extra features otherwise.
            If CBool(Seriennummer.get_key(Seriennummer.key.gewerblich)) Then
                Me.Vereinsmitglied_LBL.Text = "Laufzeit der Lizenz"
            Else
                Me.Vereinsmitglied_LBL.Text = "Laufzeit der Zusatzfunktionen"
            End If

            Me.Vereinsmitgliedschaft_gültig_lbl.ForeColor = Color.Green
        Else
            Me.Vereinsmitgliedschaft_gültig_lbl.ForeColor = Color.Red
        End If
        ' An empty date or 01.01.0001 counts as no date, so a valid membership whose Ablaufdatum
        ' is "01.01.0001" still ends as red "Kein Mitglied".
        If Funkruf.Ablaufdatum <> "" And Funkruf.Ablaufdatum <> "01.01.0001" Then
            Me.Vereinsmitgliedschaft_gültig_lbl.Text = Funkruf.Ablaufdatum
        Else
            Me.Vereinsmitgliedschaft_gültig_lbl.Text = "Kein Mitglied"
            Me.Vereinsmitgliedschaft_gültig_lbl.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' If Netzwerk.internet(True) does not return True, the click does nothing.
    ''' </summary>
    Private Sub HPLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles HPLinkLabel.LinkClicked
        ' Den Standardbrowser aufrufen und damit die Homepage anzeigen
        If Netzwerk.internet(True) = True Then
            System.Diagnostics.Process.Start("https://www.projektseite.example")
        End If

    End Sub
    Private Sub MailLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles EmailLink.LinkClicked
        ' Zum aufrufen von E-Mailanwendungen
        If Netzwerk.internet(True) = True Then
            System.Diagnostics.Process.Start("mailto:support@projektseite.example")
        End If

    End Sub

    Private Sub TeamLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Den Standardbrowser aufrufen und damit die Teamseite anzeigen
        If Netzwerk.internet(True) = True Then
            System.Diagnostics.Process.Start("https://projektseite.example/ueber-uns/unser-team/")
        End If
    End Sub
    ''' <summary>
    ''' Shows the Changelog form without blocking this dialog.
    ''' </summary>
    Private Sub LabelVersion_Click(sender As Object, e As EventArgs) Handles LabelVersion.Click
        Changelog.Show()
    End Sub

    ''' <summary>
    ''' Unlike the link labels, the picture boxes pass False to Netzwerk.internet.
    ''' </summary>
    Private Sub ESV_PB_Click(sender As Object, e As EventArgs) Handles ESV_PB.Click
        If Netzwerk.internet(False) = True Then Process.Start("https://www.projektseite.example")
    End Sub

    Private Sub Facebook_PB_Click_1(sender As Object, e As EventArgs) Handles Facebook_PB.Click
        If Netzwerk.internet(False) = True Then Process.Start("https://www.facebook.com/projektseite")
    End Sub
End Class
