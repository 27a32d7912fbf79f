Imports Einsatzstellenverwaltung

''' <summary>
''' Faults in added handlers (issue 23, cases 1 to 3): the message pad's "Felder leeren", the
''' vehicle overview's FMS fields on Neu and on a chosen vehicle, the configuration's password box.
''' Each test begins with the settings file and the database brought to the program's version.
''' </summary>
Public Class HandlerTests
    Inherits Umgebung

    Public Sub New()
        Vorbereiten()
    End Sub

    ''' <summary>
    ''' INC-40: a stored message loaded and marked as read, then "Felder leeren": the message stays
    ''' as it is, and the next Senden stores a new message with its radio-log row.
    ''' </summary>
    <Fact>
    Public Sub Meldung_Felder_leeren()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Funkruf.Dispo_Funktion = "Leiter"
        Dim M = Modul(New Meldung)
        M.Inhalt_RTB.Text = "Erste Meldung"
        M.senden_btn.PerformClick()
        M.Meldungen_LV.Items(0).Selected = True
        Auslösen(M.Meldungen_LV, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        M.gelesen_CB.Checked = True
        M.Felder_leeren_BTN.PerformClick()
        M.Inhalt_RTB.Text = "Zweite Meldung"
        M.senden_btn.PerformClick()
        Assert.Equal("1 Erste Meldung Leiter|2 Zweite Meldung ", Wert("SELECT group_concat(ID || ' ' || Inhalt || ' ' || gelesen, '|') FROM [1_Meldung]"))
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Meldung'"))
    End Sub

    ''' <summary>
    ''' RES-12/13: after a vehicle with FMS code and evaluation "ja" was shown, Neu starts with empty
    ''' FMS fields, and a vehicle without evaluation shows and stores its own (none) on Ändern.
    ''' </summary>
    <Fact>
    Public Sub Fahrzeug_FMS_bei_Neu_und_Ändern()
        Wert("INSERT INTO Funkruf (Funkruf, Typ, Stadt, Ortswehr, BOS, FMSKennung, FMSAuswertung, Status, Standort, Trägerfahrzeug, TrägerfahrzeugAnhänger) VALUES " &
             "('Florian 1','HLF','Musterstadt','Mitte','Feuerwehr','61234567','ja','2','Wache',0,0), ('Florian 3','TLF','Musterstadt','Süd','Feuerwehr','','','2','Wache',0,0)")
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Dim ü = Modul(New Fahrzeugübersicht, 1000, 700)
        Dim Wählen = Sub(Name As String)
                         For Each i As ListViewItem In ü.LV_Fahrzeugliste.Items
                             i.Selected = i.Text = Name
                         Next
                         Klicken(ü.LV_Fahrzeugliste, ü.LV_Fahrzeugliste.SelectedItems(0).Bounds)
                     End Sub
        Wählen("Florian 1")
        ü.NeuToolStripMenuItem.PerformClick()
        ü.Organisationlist_CB.SelectedItem = "Feuerwehr"
        ü.Funkruf_CB.Text = "Florian 2"
        ü.typ_CB.Text = "LF"
        ü.stadt_CB.Text = "Musterstadt"
        ü.ortswehr_CB.Text = "Nord"
        ü.Fahrzeug_variabel_BTN.PerformClick()
        Wählen("Florian 1")
        Wählen("Florian 3")
        ü.ÄndernToolStripMenuItem.PerformClick()
        ü.Fahrzeug_variabel_BTN.PerformClick()
        Assert.Equal("Florian 2 /|Florian 3 /", Wert("SELECT group_concat(f, '|') FROM (SELECT Funkruf || ' ' || FMSKennung || '/' || FMSAuswertung AS f FROM Funkruf WHERE Funkruf <> 'Florian 1' ORDER BY Funkruf)"))
    End Sub

    ''' <summary>
    ''' CFG-14: the first character typed into the red Konfigurator box turns it normal and leaves
    ''' the keyboard focus in it, so the next keys arrive. (Mono's dropping of those keys needs real
    ''' input; the test sees the focus that decides where they go.)
    ''' </summary>
    <Fact>
    Public Sub Passwort_behält_den_Fokus()
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.Passwörter
        Application.DoEvents()
        K.KonfigPW_TXT.Focus()
        K.KonfigPW_TXT.Text = "G"
        Assert.Equal(BorderStyle.Fixed3D, K.KonfigPW_TXT.BorderStyle)
        Assert.True(K.KonfigPW_TXT.Focused)
    End Sub
End Class
