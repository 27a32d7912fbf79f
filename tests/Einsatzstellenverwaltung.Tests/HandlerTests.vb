Imports Einsatzstellenverwaltung

''' <summary>
''' Faults in added handlers (issue 23, cases 1 to 3): the message pad's "Felder leeren", the
''' vehicle overview's FMS fields on Neu and on a chosen vehicle, the configuration's password box.
''' Each test begins with the database brought to the program's version and incident 1 chosen.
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
End Class
