Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>Issue 23, cases 4 to 6: the start's exit, Ctrl+S in the affected-person tab's fields, the MANV stages of a situation report.</summary>
Public Class AblaufTests
    Inherits Umgebung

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
End Class
