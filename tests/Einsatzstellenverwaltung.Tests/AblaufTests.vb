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
End Class
