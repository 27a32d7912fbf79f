''' <summary>
''' Jumps to a module from elsewhere: when the configuration flag XML_Name is set, the module's tab
''' is opened via its menu item or, if already open, selected by matching Modulname against tab
''' texts, then Funkruf.set_Verweis_Abfrage receives Name_ID and ID. Otherwise a red notice goes to
''' Funkruf.Info_Meldung and an Info_Dialog.
''' </summary>
Module Modulverweis

    Sub Verweis_ausführen(ByVal XML_Name As String, ByVal Modulname As String, ByVal Modul_TSMI As ToolStripMenuItem, ByVal ID As String, ByVal Name_ID As String)
        If XML_Verarbeitung.XML_lesen(XML_Name, False) Then
            If Funkruf.Hauptform.TabPages.ContainsKey(Modulname) = False Then  '**MODULNAME = TABPAGES.TEXT
                Modul_TSMI.PerformClick()
            Else
                Dim am As Integer = (Funkruf.Hauptform.TabPages.Count) - 1
                For i = 0 To am
                    If Funkruf.Hauptform.TabPages.Item(i).Text = Modulname Then Funkruf.Hauptform.SelectedIndex = i
                Next
            End If

            Funkruf.set_Verweis_Abfrage(Name_ID, ID)
        Else
            Funkruf.Info_Meldung("Die " & Modulname & " wurde vom Konfigurator nicht freigegeben.", False, Color.Red)
            Dim Info As New Info_Dialog("Die " & Modulname & " wurde vom Konfigurator nicht freigegeben", Color.Red)
            Info.Show()
        End If
    End Sub

End Module
