''' <summary>
''' Code 128 barcodes of records: the text is "table.incident.ID" (e.g. "pat.12.345"; "hel.0.7"),
''' in code set B. Letters without y/z, digits and "." sit on the same keys in German and English
''' layouts, so a scanner typing on either layout gives the same text back.
''' </summary>
Module Code128Logic
    ''' <summary>ID of the record read by the last BarcodeLesen ("" when none fitted).</summary>
    Public IdReturn As String = ""

    ' Bar and space widths of the symbol values 0–106 (106 = stop, 7 elements).
    Private ReadOnly Muster() As String = {
        "212222", "222122", "222221", "121223", "121322", "131222", "122213", "122312", "132212", "221213",
        "221312", "231212", "112232", "122132", "122231", "113222", "123122", "123221", "223211", "221132",
        "221231", "213212", "223112", "312131", "311222", "321122", "321221", "312212", "322112", "322211",
        "212123", "212321", "232121", "111323", "131123", "131321", "112313", "132113", "132311", "211313",
        "231113", "231311", "112133", "112331", "132131", "113123", "113321", "133121", "313121", "211331",
        "231131", "213113", "213311", "213131", "311123", "311321", "331121", "312113", "312311", "332111",
        "314111", "221411", "431111", "111224", "111422", "121124", "121421", "141122", "141221", "112214",
        "112412", "122114", "122411", "142112", "142211", "241211", "221114", "413111", "241112", "134111",
        "111242", "121142", "121241", "114212", "124112", "124211", "411212", "421112", "421211", "212141",
        "214121", "412121", "111143", "111341", "131141", "114113", "114311", "411113", "411311", "113141",
        "114131", "311141", "411131", "211412", "211214", "211232", "2331112"}

    ''' <summary>
    ''' Symbol values of a text: start code (A 103, B 104), one value per character, the check
    ''' value (start + Σ position × value, modulo 103) and the stop code 106.
    ''' </summary>
    Public Function Symbolwerte(text As String, Optional Zeichensatz As CodeSet = CodeSet.CodeB) As List(Of Integer)
        Dim Werte As New List(Of Integer)
        Werte.Add(If(Zeichensatz = CodeSet.CodeA, 103, 104))
        For Each Zeichen As Char In text
            Dim Ascii As Integer = AscW(Zeichen)
            If Zeichensatz = CodeSet.CodeA And Ascii < 32 Then
                Werte.Add(Ascii + 64)
            ElseIf Ascii >= 32 And Ascii <= If(Zeichensatz = CodeSet.CodeA, 95, 126) Then
                Werte.Add(Ascii - 32)
            Else
                Throw New ArgumentException("Zeichen """ & Zeichen & """ ist in Code 128 " & Zeichensatz.ToString & " nicht darstellbar.")
            End If
        Next
        Dim Summe As Integer = Werte(0)
        For i As Integer = 1 To Werte.Count - 1
            Summe += i * Werte(i)
        Next
        Werte.Add(Summe Mod 103)
        Werte.Add(106)
        Return Werte
    End Function

    ''' <summary>Barcode image of a record (white quiet zone of 10 modules on each side).</summary>
    Public Function BarcodeErstellenSave(table As String, enr As String, id As String) As Image
        Const Modul As Integer = 2, Höhe As Integer = 80
        Dim Balken As New List(Of Integer)
        For Each Wert As Integer In Symbolwerte(table & "." & enr & "." & id)
            For Each Breite As Char In Muster(Wert)
                Balken.Add(AscW(Breite) - AscW("0"c))
            Next
        Next
        Dim Bild As New Bitmap((Balken.Sum() + 20) * Modul, Höhe)
        Using g As Graphics = Graphics.FromImage(Bild)
            g.Clear(Color.White)
            Dim x As Integer = 10 * Modul
            For i As Integer = 0 To Balken.Count - 1
                ' Elements alternate bar, space, bar … starting with a bar.
                If i Mod 2 = 0 Then g.FillRectangle(Brushes.Black, x, 0, Balken(i) * Modul, Höhe)
                x += Balken(i) * Modul
            Next
        End Using
        Return Bild
    End Function

    ''' <summary>
    ''' Reads a scanned code (the scanner types it like a keyboard, in the layout chosen in
    ''' Code128.xml). Returns the text and sets IdReturn when it is a code of table (and, with
    ''' aktuellerEinsatz, of the current incident); otherwise "" and, with Meldung, a message.
    ''' </summary>
    Public Function BarcodeLesen(Meldung As Boolean, aktuellerEinsatz As Boolean, table As String) As String
        IdReturn = ""
        Dim Sprache As InputLanguage = InputLanguage.CurrentInputLanguage
        Try
            Dim Nr As Integer = CInt(XML_Lesen(IO.Path.Combine(Application.StartupPath, "Code128.xml"), "/doc/body/ScannerSprache/Sprache"))
            If Nr >= 0 And Nr < InputLanguage.InstalledInputLanguages.Count Then InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(Nr)
        Catch ex As Exception
            ' Without Code128.xml the current layout is used.
        End Try
        Dim Text As String = InputBox("Bitte Barcode scannen:", "Barcode").Trim
        Try
            InputLanguage.CurrentInputLanguage = Sprache
        Catch ex As Exception
        End Try
        If Text = "" Then Return ""

        Dim Teile() As String = Text.Split("."c)
        If Teile.Length <> 3 OrElse Not Teile(0).Equals(table, StringComparison.OrdinalIgnoreCase) OrElse Not IsNumeric(Teile(2)) _
            OrElse (aktuellerEinsatz And Teile(1) <> Variable.Einsatz_aktuell) Then
            If Meldung Then MsgBox("Der Barcode """ & Text & """ gehört nicht zu diesen Daten" & If(aktuellerEinsatz, " oder nicht zum aktuellen Einsatz", "") & ".", MsgBoxStyle.Exclamation, "Barcode")
            Return ""
        End If
        IdReturn = Teile(2)
        Return Text
    End Function
End Module
