Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>
''' Input and drawing that Mono's WinForms gives otherwise than Windows (issue 22): the wheel over
''' the map, the radio codes' edit menu after login, the grouped vehicle list.
''' </summary>
Public Class DarstellungTests
    Inherits Umgebung
    Implements IDisposable

    Private Shadows Sub Dispose() Implements IDisposable.Dispose
        MyBase.Dispose()
        Programm.Forms.Funkruf = Nothing
    End Sub

    ''' <summary>
    ''' One notch of the wheel as Mono's X11 driver gives it: WM_MOUSEWHEEL to the control that
    ''' has the focus (XplatUIX11's FocusWindow), whatever lies under the mouse.
    ''' </summary>
    Private Shared Sub Rad(Delta As Integer)
        Dim XplatUI As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
        Dim Fokus As IntPtr = XplatUI.GetMethod("GetFocus", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static).Invoke(Nothing, Nothing)
        Dim Ziel As Control = Control.FromHandle(Fokus)
        Assert.NotNull(Ziel)
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ziel, {Message.Create(Fokus, &H20A, New IntPtr(Delta << 16), IntPtr.Zero)})
    End Sub

    ''' <summary>
    ''' MAP-21: the wheel over the map zooms, also while the focus is outside the map tab (as after
    ''' opening it from the main window): once the mouse is over the map, the wheel that Mono hands
    ''' to the focused control reaches the map tab's wheel handler.
    ''' </summary>
    <Fact>
    Public Sub Mausrad_über_der_Karte_zoomt()
        Verbinden()
        XML_Verarbeitung.XML_prüfen(Nothing)
        Call New Datenbank().DB_Update()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Dim k As karte = Modul(Programm.Forms.Funkruf.get_lagekarte())
        Dim Außerhalb As New TextBox
        k.FindForm().Controls.Add(Außerhalb)
        Außerhalb.Focus()
        Dim Stufe As Integer = k.Zoom_TB.Value
        Auslösen(k.Lagekarte_map, "OnMouseEnter", EventArgs.Empty)
        Rad(120)
        Assert.Equal(Stufe + 1, k.Zoom_TB.Value)
        Assert.Equal(Stufe + 1.0, k.Lagekarte_map.Zoom)
    End Sub

    ''' <summary>
    ''' MAIN-19: after login the radio codes' window shows its edit menu above the list, and "Neu"
    ''' its edit panel below it, as the channel overview does.
    ''' </summary>
    <Fact>
    Public Sub Funkschlüssel_Menü_und_Eingabe_neben_der_Liste()
        Verbinden()
        Call New Datenbank().DB_Update()
        Antwort = Anmeldung("Einsatzleitung")
        Programm.Forms.Funkruf.AnmeldenToolStripMenuItem.PerformClick()
        Antwort = Nothing
        Programm.Forms.Funkruf.FunkschlüsselRettungsdienstToolStripMenuItem.PerformClick()
        Dim f As Funkschlüssel = Programm.Forms.Funkschlüssel
        Assert.Equal(f.FunksschlüsselMenüStrip.Bottom, f.Funkschlüssellist.Top)
        f.NeuToolStripMenuItem.PerformClick()
        Assert.Equal(f.FunkschlüsselPanel.Top, f.Funkschlüssellist.Bottom)
        Assert.Equal(f.ClientSize.Height, f.FunkschlüsselPanel.Bottom)
    End Sub

    ''' <summary>
    ''' RES-04: after the program's start as My.Application runs it (OnInitialize first) the
    ''' vehicle list grouped by type shows each group under its header (Mono lays out and draws
    ''' ListView groups only with visual styles on): the second group's vehicle sits below a
    ''' header, not right under the first group's.
    ''' </summary>
    <Fact>
    Public Sub Fahrzeuggruppen_mit_Überschrift()
        GetType(WindowsFormsApplicationBase).GetMethod("OnInitialize", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Programm.Application, {New ReadOnlyCollection(Of String)({})})
        XML_Verarbeitung.XML_prüfen(Nothing)
        Verbinden()
        Call New Datenbank().DB_Update()
        For Each z In {"'Florian 46-1','HLF 20'", "'Rotkreuz 83-1','RTW'"}
            Wert("INSERT INTO Funkruf (Funkruf, Typ, Stadt, Status, Standort, Trägerfahrzeug, TrägerfahrzeugAnhänger) VALUES (" & z & ",'Musterstadt','2','Wache',0,0)")
        Next
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Dim ü As Fahrzeugübersicht = Modul(New Fahrzeugübersicht, 1000, 700)
        ü.CB_Gruppierung.Text = "Typ"
        ü.BTN_Gruppieren.PerformClick()
        Dim Erste As Rectangle = ü.LV_Fahrzeugliste.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Florian 46-1").Bounds
        Dim Zweite As Rectangle = ü.LV_Fahrzeugliste.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Rotkreuz 83-1").Bounds
        Assert.True(Zweite.Top > Erste.Bottom, "keine Gruppenüberschrift: " & Erste.ToString() & " " & Zweite.ToString())
    End Sub
End Class
