Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>
''' The main window (MAIN-01 … MAIN-36): dispatcher change, Verwaltung menu, module tabs, status
''' bar, shortcuts, exit and the reference windows. Most tests use the main window's default
''' instance as the menus reach it, without its Load (the start is ClientTests'); it is disposed
''' after each test, so that no menu state reaches the next one.
''' </summary>
Public Class HauptfensterTests
    Inherits Umgebung
    Implements IDisposable

    Private Shadows Sub Dispose() Implements IDisposable.Dispose
        MyBase.Dispose()
        Programm.Forms.Funkruf = Nothing
    End Sub

    Private Shared ReadOnly Property Hauptfenster As Funkruf
        Get
            Return Programm.Forms.Funkruf
        End Get
    End Property

    ''' <summary>As after the start: connected, the upgrade chain run, incident 1 open.</summary>
    Private Shared Sub Einsatz_offen()
        Verbinden()
        Call New Datenbank().DB_Update()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
    End Sub

    ''' <summary>The texts of the toasts (Info_Dialog) now open.</summary>
    Private Shared Function Hinweise() As List(Of String)
        Return Application.OpenForms.OfType(Of Info_Dialog).Select(Function(i) i.Info_LBL.Text).ToList()
    End Function

    ''' <summary>Dark pixels of a cell as the grid draws it: none when its text is not drawn.</summary>
    Private Shared Function Tinte(Tabelle As DataGridView, Spalte As Integer, Zeile As Integer) As Integer
        Dim r As Rectangle = Tabelle.GetCellDisplayRectangle(Spalte, Zeile, False)
        Using Bild As New Bitmap(Tabelle.Width, Tabelle.Height)
            Tabelle.DrawToBitmap(Bild, New Rectangle(0, 0, Tabelle.Width, Tabelle.Height))
            Return Enumerable.Range(r.Left, r.Width).Sum(Function(x) Enumerable.Range(r.Top, r.Height).Count(Function(y) Bild.GetPixel(x, y).GetBrightness() < 0.5))
        End Using
    End Function

    ''' <summary>
    ''' MAIN-05: Verwaltung›Disponentenwechsel shows the dispatchers readable and hands the radio log
    ''' over to the one chosen, in a new role; choosing the same dispatcher and role again is refused.
    ''' </summary>
    <Fact>
    Public Sub Disponentenwechsel_übergibt_das_Protokoll()
        Starten()
        Wert("INSERT INTO Disponent (Name, Kürzel, Funktion) VALUES ('Anna Muster', 'AM', 'S2')")
        Dim Kürzel As Integer
        Antwort = Sub(f As Form)
                      Dim d As Dispowechsel = f
                      ' Ordered by name: Anna Muster, externer Disponent.
                      Kürzel = Tinte(d.Disponenten_DGV, 2, 1)
                      Klicken(d.Disponenten_DGV, d.Disponenten_DGV.GetCellDisplayRectangle(1, 0, False))
                      d.Funktion_CB.Text = "S2"
                      d.Auswählen_BTN.PerformClick()
                  End Sub
        Hauptfenster.DisponentenwechselToolStripMenuItem.PerformClick()
        Assert.True(Kürzel > 0, "Kürzel ""ext"" nicht zu sehen")
        Assert.Equal("Dispo: AM", Hauptfenster.Dispo_LBL.Text)
        Assert.Equal("S2", Wert("SELECT letzte_Funktion FROM Disponent WHERE Name = 'Anna Muster'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM Funktion WHERE Funktion = 'S2'"))
        Assert.Equal("externer Disponent ( Leiter ) übergibt Protokollierung an Anna Muster ( S2 )", Wert("SELECT Meldung FROM [1] WHERE Typ = 'Info'"))
        Dim Offen As Boolean
        Antwort = Sub(f As Form)
                      Dim d As Dispowechsel = f
                      Klicken(d.Disponenten_DGV, d.Disponenten_DGV.GetCellDisplayRectangle(1, 0, False))
                      d.Auswählen_BTN.PerformClick()
                      Offen = d.Visible
                      d.Close()
                  End Sub
        Hauptfenster.DisponentenwechselToolStripMenuItem.PerformClick()
        Assert.True(Offen)
        Assert.Contains("Neuer und alter Disponent / Funktion gleich" & vbNewLine & "Vorgang abgebrochen", Hinweise())
        Assert.Equal("Dispo: AM", Hauptfenster.Dispo_LBL.Text)
    End Sub

    ''' <summary>
    ''' MAIN-23: Menü›Nachschlagewerk›Checklist: a ticked item without the leader's vehicle is
    ''' refused; with it, each item writes its log row and the checklist row, the crew is entered,
    ''' and closing is allowed once the four items are done.
    ''' </summary>
    <Fact>
    Public Sub Checkliste_hakt_ab_und_trägt_die_Besatzung_ein()
        Einsatz_offen()
        Wert("INSERT INTO Funktion (Funktion) VALUES ('Leiter')")
        Dim Rot As Color, Zu As Boolean, Schließbar As Boolean
        Antwort = Sub(f As Form)
                      Dim c As Checklist = f
                      c.LeitstelleinformiertCB.Checked = True
                      Zu = Not c.LeitstelleinformiertCB.Checked
                      Rot = c.Funkruf_TXT.BackColor
                      c.Funkruf_TXT.Text = "Florian Musterstadt 1/10-1"
                      For Each Punkt In {c.LeitstelleinformiertCB, c.EinsatzleiterCB, c.stärkemeldungCB, c.LageCB}
                          Punkt.Checked = True
                      Next
                      c.Funker_DGV.Rows.Add("externer Disponent", "Leiter")
                      c.EintragenBTN.PerformClick()
                      Schließbar = c.schließenBTN.Enabled
                      c.schließenBTN.PerformClick()
                  End Sub
        Hauptfenster.ChecklistToolStripMenuItem.PerformClick()
        Assert.Empty(Ausnahmen)
        Assert.True(Zu)
        Assert.Equal(Hauptfenster.Pflichtfeldhinweisrot, Rot)
        Assert.True(Schließbar)
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM Checklist WHERE ID = 1 AND Leitstelle AND Einsatzleiter AND Stärke AND Lagemeldung AND NOT farbig AND ELFZ = 'Florian Musterstadt 1/10-1' AND Funker = 'externer Disponent/Leiter'"))
        For Each Meldung In {"Einsatzleitung übernommen", "Stärkemeldungen aufgenommen", "Lagemeldung aufgenommen", "Einsatzteam besteht aus :", "1 externer Disponent ( Leiter ) "}
            Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Von = 'Florian Musterstadt 1/10-1' AND An = 'Leitstelle' AND Typ = 'Info' AND Meldung = '" & Meldung & "'"))
        Next
    End Sub
End Class
