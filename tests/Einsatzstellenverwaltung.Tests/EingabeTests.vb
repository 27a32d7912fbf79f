Imports System.Reflection
Imports Einsatzstellenverwaltung

''' <summary>Keys as the keyboard gives them under Mono, to the handlers the program joined (issue 22).</summary>
Public Class EingabeTests
    Inherits Umgebung

    ''' <summary>
    ''' Letters and then Enter typed into a control as Mono's message loop (Application.RunLoop)
    ''' hands on the X server's key presses: each key's down, character and up message first to
    ''' PreProcessControlMessage (PreviewKeyDown), then to the control's WndProc.
    ''' </summary>
    Private Shared Sub Tippen(c As Control, Text As String)
        Dim WndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        c.Focus()
        For Each Zeichen In Text & vbCr
            ' WM_KEYDOWN and WM_KEYUP carry the key (a letter's is the capital), WM_CHAR the character.
            For Each Art In {&H100, &H102, &H101}
                Dim m As Message = Message.Create(c.Handle, Art, New IntPtr(AscW(If(Art = &H102, Zeichen, Char.ToUpper(Zeichen)))), IntPtr.Zero)
                If c.PreProcessControlMessage(m) <> PreProcessControlState.MessageProcessed Then WndProc.Invoke(c, {m})
            Next
        Next
    End Sub

    ''' <summary>
    ''' RES-01, issue 22 case 1: "R" typed into the type filter (auto-complete from its list) and Enter
    ''' search, although Mono's ComboBox hands the keys of a text with matches to its auto-complete.
    ''' </summary>
    <Fact>
    Public Sub Enter_in_einer_Auswahl_mit_AutoComplete_sucht()
        XML_Verarbeitung.XML_prüfen(Nothing)
        Verbinden()
        Call New Datenbank().DB_Update()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Wert("INSERT INTO [1_Fahrzeuge] (Funkruf, Typ, Stadt) VALUES ('RTW 1', 'RTW', 'Musterstadt'), ('RTW 2', 'RTW', 'Musterstadt'), ('LF 10', 'LF', 'Beispielheim')")
        Dim ü = Modul(New Fahrzeugübersicht, 1000, 700)
        Tippen(ü.typ_CB, "R")
        Assert.Equal("RTW", ü.typ_CB.Text)
        Assert.Equal({"RTW 1", "RTW 2"}, ü.LV_Fahrzeugliste.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
    End Sub
End Class
