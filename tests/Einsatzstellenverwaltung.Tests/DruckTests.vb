Imports System.Text.RegularExpressions
Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>Where the printed text lands on the page (CUPS-PDF, read with pdftotext -bbox).</summary>
Public Class DruckTests
    Inherits Umgebung

    ''' <summary>
    ''' PPL-08: a registration list longer than its first landscape page (18 helpers, rows 30
    ''' hundredths of an inch apart from 2.25 inch) keeps every helper, and each page's footer
    ''' "Stand:" stands where the routine puts it, 0.5 inch above the page's bottom edge.
    ''' </summary>
    <Fact>
    Public Sub Lange_Liste_mit_Fußzeile()
        Dim Seiten As String = Registrierliste_gedruckt(18)
        Dim Namen = Enumerable.Range(1, 18).Select(Function(i) "Helfer" & i.ToString("00")).ToArray()
        Dim Wörter As Match() = Regex.Matches(Seiten, "<word xMin=""[\d.]+"" yMin=""([\d.]+)"".*?>(.*?)</word>").Cast(Of Match).ToArray()
        Assert.All(Namen, Sub(n) Assert.Contains(n, Wörter.Select(Function(w) w.Groups(2).Value)))
        ' Each page 827 hundredths of an inch high, the footer at 827 - 50: 559 points from the top.
        Dim Stand = Wörter.Where(Function(w) w.Groups(2).Value = "Stand:").Select(Function(w) Double.Parse(w.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)).ToArray()
        Assert.Equal(2, Stand.Length)
        Assert.All(Stand, Sub(y) Assert.InRange(y, 555.0, 565.0))
    End Sub

    ''' <summary>
    ''' PPL-08: a registration list whose last helper fills its first page (16 helpers) prints on
    ''' that one page, with no empty page after it.
    ''' </summary>
    <Fact>
    Public Sub Volle_Seite_ohne_Leerseite()
        Dim Seiten As String = Registrierliste_gedruckt(16)
        Assert.Equal(1, Regex.Matches(Seiten, "<page ").Count)
    End Sub

    ''' <summary>
    ''' PPL-08: in the printed registration list each header stands over its column's data, also
    ''' after the grid's column Stadt, which the print leaves out.
    ''' </summary>
    <Fact>
    Public Sub Spaltenköpfe_über_ihren_Daten()
        Dim Wörter As Match() = Regex.Matches(Registrierliste_gedruckt(1), "<word xMin=""([\d.]+)"".*?>(.*?)</word>").Cast(Of Match).ToArray()
        Dim Links = Function(Muster As String) Double.Parse(Wörter.First(Function(w) Regex.IsMatch(w.Groups(2).Value, "^" & Muster & "$")).Groups(1).Value, Globalization.CultureInfo.InvariantCulture)
        Assert.All({({"Name", "Helfer01"}), ({"Funktion", "TF"}), ({"Fahrzeug", "HLF"}), ({"Wehr", "Mitte"}), ({"Organisation", "FF"}), ({"Registrierung", "\d\d\.\d\d\.\d\d"})},
                   Sub(Paar) Assert.InRange(Links(Paar(1)), Links(Paar(0)) - 1, Links(Paar(0)) + 1))
    End Sub

    ''' <summary>The registration list of as many helpers as given, all registered and printed; the PDF's words with their boxes.</summary>
    Private Function Registrierliste_gedruckt(Anzahl As Integer) As String
        Verbinden()
        Call New Datenbank().DB_Update()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        XML_Verarbeitung.XML_Speichern("Standarddrucker", "True")
        Dim Namen = Enumerable.Range(1, Anzahl).Select(Function(i) "Helfer" & i.ToString("00")).ToArray()
        Wert("insert into [1_Fahrzeuge] (Funkruf, Stadt, Ortswehr, BOS, BOSTyp, Status, Besatzung) values ('HLF 1', 'Musterstadt', 'Mitte', 'Feuerwehr', 'FF', '3', '')")
        Wert("insert into Helfer (Name, Funktion, Organisation, BOSTyp) values " & String.Join(", ", Namen.Select(Function(n) "('" & n & "', 'TF', 'Feuerwehr', 'FF')")))
        Dim R = Modul(New Einsatzkräfte_Registrierung)
        PersonenTests.Registrieren(R, Namen)
        Return Gedruckt(AddressOf R.drucken_BTN.PerformClick, ">" & Namen.Last() & "</word>", "-bbox")
    End Function

    ''' <summary>
    ''' PPL-20: a helper group added after another was deleted gets an ID of its own, not the ID of
    ''' a group that is left.
    ''' </summary>
    <Fact>
    Public Sub Helfergruppe_nach_Löschen()
        Verbinden()
        Call New Datenbank().DB_Update()
        Programm.Forms.Funkruf.angemeldet = True
        Programm.Forms.Funkruf.HelferToolStripMenuItem.PerformClick()
        Dim H As Barcode128HelferDrucken = Programm.Forms.Barcode128HelferDrucken
        For Each Name In {"Zug 1", "Zug 2", ""}
            If Name = "" Then
                H.cmb_gruppierung.SelectedIndex = 0
                H.btn_gruppe_löschen.PerformClick()
                Name = "Zug 3"
            End If
            Antwort = Eingeben(Name)
            H.btn_gruppe_hinzufügen.PerformClick()
        Next
        Assert.Equal("2 Zug 2;3 Zug 3", Wert("select group_concat(GruppenID||' '||GruppenName, ';') from BarcodeGruppen"))
    End Sub

    ''' <summary>
    ''' PPL-19: the middle one of three label templates deleted and the configuration saved: the
    ''' third, chosen for consumables, is saved as the second and loads again, still chosen.
    ''' </summary>
    <Fact>
    Public Sub Etikettenvorlage_löschen()
        Programm.Forms.Funkruf.gültige_Mitgliedschaft = True
        Programm.Forms.Funkruf.KonfigurierenToolStripMenuItem.PerformClick()
        Dim K As BarcodeKonfig = Programm.Forms.BarcodeKonfig
        For Each Name In {"Zweckform 3475", "Zweckform 3490"}
            K.btn_vorlage_hinzufügen.PerformClick()
            K.DataGridView1.Rows(K.DataGridView1.RowCount - 1).Cells("Etikettenbezeichnung").Value = Name
        Next
        K.btn_Speichern.PerformClick()
        K.cb_verbrauch.SelectedIndex = 3
        K.DataGridView1.CurrentCell = K.DataGridView1.Rows(1).Cells("Etikettenbezeichnung")
        K.btn_vorlage_löschen.PerformClick()
        K.btn_Speichern.PerformClick()
        K.Dispose()
        Programm.Forms.Funkruf.KonfigurierenToolStripMenuItem.PerformClick()
        K = Programm.Forms.BarcodeKonfig
        Assert.Equal({"Siegel LA210", "Zweckform 3490"}, K.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Etikettenbezeichnung").Value))
        Assert.Equal("Zweckform 3490", K.cb_verbrauch.Text)
    End Sub
End Class
