Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>Issue 23, cases 4 to 6: the start's exit, Ctrl+S in the affected-person tab's fields, the MANV stages of a situation report.</summary>
Public Class AblaufTests
    Inherits Umgebung

    ''' <summary>The database brought up to date, incident 1 made through Create_Einsatz and chosen; the settings fresh.</summary>
    Private Shared Sub Einsatz_offen()
        Verbinden()
        Call New Datenbank().DB_Update()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Funkruf.Dispo_Name = "externer Disponent"
        Funkruf.Dispo_Kürzel = "ext"
    End Sub

    ''' <summary>
    ''' MAIN-01/04: the Start dialog closed and the question answered Yes ends the start as the
    ''' program's own Run shows its main form, without an exception (Mono threw
    ''' ObjectDisposedException out of Show).
    ''' </summary>
    <Fact>
    Public Sub Start_geschlossen_endet_ohne_Ausnahme()
        Dim Hauptfenster As Funkruf = Programm.Forms.Funkruf
        ' No answer closes the Start dialog; its question, a message box, gets Yes.
        Hauptfenster.Show()
        Assert.True(Hauptfenster.IsDisposed)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>PPL-61: Ctrl+S pressed in the Name field saves the affected person as Speichern does.</summary>
    <Fact>
    Public Sub Betroffene_Strg_S_im_Namensfeld_speichert()
        Einsatz_offen()
        Dim B = Modul(New Betroffenendokumentation)
        B.Neu_BTN.PerformClick()
        B.Einsatz_CB.SelectedIndex = 0
        B.Nummer_automatisch_RB.Checked = True
        B.PatNameTB.Text = "Berg" : B.PatVornameTB.Text = "Lena"
        B.GeschlWRB.Checked = True
        Taste(B.PatNameTB, Keys.Control Or Keys.S)
        Assert.Equal("Berg|Lena", Wert("select nachname||'|'||vorname from [1_Betroffenendokumentation]"))
    End Sub

    ''' <summary>
    ''' INC-25/30: with the MANV stages never saved, a situation report with 2 injured raises no
    ''' MANV, as the main window's own check (Funkruf.5.vb manvAuslesen) skips unset stages, and
    ''' its print shows none.
    ''' </summary>
    <Fact>
    Public Sub Lagemeldung_ohne_MANV_Stufen_ohne_MANV()
        Einsatz_offen()
        Wert("INSERT INTO Alarmstichworte (Alarmstichwort) VALUES ('B2')")
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Dim L As New Lagemeldung(0, "")
        L.Show()
        L.Neu_BTN.PerformClick()
        L.Meldungvon_CB.Text = "Florian 1"
        L.Meldungzeit_MB.Text = "10:00:00"
        L.Stichwort_CB.SelectedItem = "B2"
        L.verletzt_TXT.Text = "2"
        Taste(L.verletzt_TXT, Keys.D2, Loslassen:=True)
        Assert.Equal("", Programm.Forms.Funkruf.Infofeld.Text)
        Assert.False(L.Manvbox.Visible)
        L.übernehmen_BTN.PerformClick()
        Dim Druck As String = Gedruckt(AddressOf L.Lagemeldungdrucken_BTN.PerformClick, "Florian 1")
        Assert.Contains("Verletzte: 2", Druck)
        Assert.DoesNotContain("MANV", Druck)
    End Sub
End Class
