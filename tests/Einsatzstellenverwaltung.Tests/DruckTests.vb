Imports System.Text.RegularExpressions
Imports Einsatzstellenverwaltung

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
        Verbinden()
        Call New Datenbank().DB_Update()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        XML_Verarbeitung.XML_Speichern("Standarddrucker", "True")
        Dim Namen = Enumerable.Range(1, 18).Select(Function(i) "Helfer" & i.ToString("00")).ToArray()
        Wert("insert into [1_Fahrzeuge] (Funkruf, Stadt, Ortswehr, BOS, BOSTyp, Status, Besatzung) values ('HLF 1', 'Musterstadt', 'Mitte', 'Feuerwehr', 'FF', '3', '')")
        Wert("insert into Helfer (Name, Funktion, Organisation, BOSTyp) values " & String.Join(", ", Namen.Select(Function(n) "('" & n & "', 'TF', 'Feuerwehr', 'FF')")))
        Dim R = Modul(New Einsatzkräfte_Registrierung)
        PersonenTests.Registrieren(R, Namen)
        Dim Seiten As String = Gedruckt(AddressOf R.drucken_BTN.PerformClick, ">Helfer18</word>", "-bbox")
        Dim Wörter As Match() = Regex.Matches(Seiten, "<word xMin=""[\d.]+"" yMin=""([\d.]+)"".*?>(.*?)</word>").Cast(Of Match).ToArray()
        Assert.All(Namen, Sub(n) Assert.Contains(n, Wörter.Select(Function(w) w.Groups(2).Value)))
        ' Each page 827 hundredths of an inch high, the footer at 827 - 50: 559 points from the top.
        Dim Stand = Wörter.Where(Function(w) w.Groups(2).Value = "Stand:").Select(Function(w) Double.Parse(w.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)).ToArray()
        Assert.Equal(2, Stand.Length)
        Assert.All(Stand, Sub(y) Assert.InRange(y, 555.0, 565.0))
    End Sub
End Class
