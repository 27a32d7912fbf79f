''' <summary>
''' Dialog whose link label opens the homepage in the default browser only when
''' Netzwerk.internet(True) returns True, and otherwise shows a retry-later message; the link label
''' and the OK button both close the dialog.
''' </summary>
Public Class FehlendeMitgliedschaftDialog

    Private Sub HomepageLinkLabel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles HomepageLinkLabel.LinkClicked
        If Netzwerk.internet(True) = True Then
            Process.Start("https://www.product-homepage.example/")
        Else
            MsgBox("Aufrufen der Webseite aktuell leider nicht möglich." & Chr(13) & Chr(10) & "Bitte versuchen Sie es später noch einmal.",
                                                MsgBoxStyle.Information + MsgBoxStyle.OkOnly,
                                                "Homepage nicht erreichbar")
        End If

        ' Runs after both branches, so the dialog closes whether or not the page could be opened.
        Close()
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        Close()
    End Sub
End Class
