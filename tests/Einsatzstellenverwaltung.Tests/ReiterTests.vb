Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>
''' The main window's tabs (Hauptform) under Mono after a change, read and painted as the window
''' shows them: a module tab closed (MAIN-13), the tabs rebuilt at a dispatcher change (MAIN-05),
''' a tab dragged onto another (MAIN-15).
''' </summary>
Public Class ReiterTests
    Inherits Umgebung
    Implements IDisposable

    Private Shadows Sub Dispose() Implements IDisposable.Dispose
        MyBase.Dispose()
        Programm.Forms.Funkruf = Nothing
    End Sub

    ''' <summary>The program started with these modules switched on (as Konfiguration›Module saves them); its main window.</summary>
    Private Function Hauptfenster(ParamArray Schalter As String()) As Funkruf
        For Each Schlüssel In {"modulverwaltung", "fahrzeuguebersicht"}.Concat(Schalter)
            XML_Verarbeitung.XML_Speichern(Schlüssel, True.ToString)
        Next
        Starten()
        Return Programm.Forms.Funkruf
    End Function

    ''' <summary>The names of the tabs; the selected one read and the window painted as the screen does.</summary>
    Private Shared Function Reiter(h As Funkruf) As String()
        Dim Gewählt As TabPage = h.Hauptform.SelectedTab
        h.Refresh()
        Application.DoEvents()
        Assert.True(Gewählt Is Nothing OrElse Gewählt.Visible, "Der gewählte Reiter zeigt seinen Inhalt nicht")
        Return h.Hauptform.TabPages.Cast(Of TabPage).Select(Function(t) t.Name).ToArray()
    End Function

    ''' <summary>MAIN-13: Modulverwaltung›Lagekarte chosen again, the focus on the map, closes its tab; the vehicle overview is shown.</summary>
    <Fact>
    Public Sub Lagekarte_schließt_ihren_Reiter()
        Dim h As Funkruf = Hauptfenster("lagekarte")
        h.Lagekarte_TSMI.PerformClick()
        Dim Karte As karte = h.Hauptform.TabPages("Lagekarte").Controls.OfType(Of karte).Single()
        ' What Mono's click on the map does (Control.WmLButtonDown).
        Karte.Lagekarte_map.Select()
        Assert.Same(Karte, h.ActiveControl)
        h.Lagekarte_TSMI.PerformClick()
        Assert.Equal({"Fahrzeugübersicht"}, Reiter(h))
        Assert.Same(h.Hauptform.TabPages("Fahrzeugübersicht"), h.Hauptform.SelectedTab)
        Assert.False(h.Lagekarte_TSMI.Checked)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>MAIN-13: the selected middle one of three tabs closed through Modulverwaltung; the tab that takes its place shows its module.</summary>
    <Fact>
    Public Sub Geschlossener_mittlerer_Reiter_zeigt_den_folgenden()
        Dim h As Funkruf = Hauptfenster("funkprotokoll", "wecker")
        h.Funkprotokoll_TSMI.PerformClick()
        h.WeckerToolStripMenuItem.PerformClick()
        Klicken(h.Hauptform, h.Hauptform.GetTabRect(1))
        Assert.Same(h.Hauptform.TabPages("Funkprotokoll"), h.Hauptform.SelectedTab)
        h.Funkprotokoll_TSMI.PerformClick()
        Assert.Equal({"Fahrzeugübersicht", "Wecker"}, Reiter(h))
        Assert.Same(h.Hauptform.TabPages("Wecker"), h.Hauptform.SelectedTab)
        Assert.True(h.Hauptform.SelectedTab.Controls.OfType(Of Wecker).Single().Visible)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>MAIN-05: a dispatcher change with the focus in the vehicle list opens the new dispatcher's module profile.</summary>
    <Fact>
    Public Sub Disponentenwechsel_öffnet_die_Module_des_neuen_Disponenten()
        Dim h As Funkruf = Hauptfenster("funkprotokoll", "wecker")
        Wert("INSERT INTO Disponent (Name, Kürzel, Modul) VALUES ('Anna Muster', 'AM', 'Funkprotokoll/Wecker')")
        ' A click into the vehicle list, as on the map above.
        h.Hauptform.TabPages("Fahrzeugübersicht").Controls.OfType(Of Fahrzeugübersicht).Single().LV_Fahrzeugliste.Select()
        Antwort = Sub(f As Form)
                      Dim d As Dispowechsel = f
                      Klicken(d.Disponenten_DGV, d.Disponenten_DGV.GetCellDisplayRectangle(1, 0, False))
                      d.Funktion_CB.Text = "S2"
                      d.Auswählen_BTN.PerformClick()
                  End Sub
        h.DisponentenwechselToolStripMenuItem.PerformClick()
        Assert.Equal("Dispo: AM", h.Dispo_LBL.Text)
        Assert.Equal({"Funkprotokoll", "Wecker"}, Reiter(h))
        Assert.Same(h.Hauptform.TabPages("Funkprotokoll"), h.Hauptform.SelectedTab)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>MAIN-15: the tab Wecker dragged onto the tab Funkprotokoll swaps places with it; both keep their module.</summary>
    <Fact>
    Public Sub Gezogener_Reiter_tauscht_den_Platz()
        Dim h As Funkruf = Hauptfenster("funkprotokoll", "wecker")
        h.Funkprotokoll_TSMI.PerformClick()
        h.WeckerToolStripMenuItem.PerformClick()
        Dim Von As TabPage = h.Hauptform.TabPages("Wecker"), Nach As TabPage = h.Hauptform.TabPages("Funkprotokoll")
        Dim r As Rectangle = h.Hauptform.GetTabRect(h.Hauptform.TabPages.IndexOf(Nach))
        Dim Mitte As Point = h.Hauptform.PointToScreen(New Point(r.X + r.Width \ 2, r.Y + r.Height \ 2))
        Cursor.Position = Mitte
        Auslösen(h.Hauptform, "OnDragOver", New DragEventArgs(New DataObject(Von), 0, Mitte.X, Mitte.Y, DragDropEffects.All, DragDropEffects.None))
        Assert.Equal({"Fahrzeugübersicht", "Wecker", "Funkprotokoll"}, Reiter(h))
        Assert.Same(Von, h.Hauptform.SelectedTab)
        Assert.IsType(Of Wecker)(Von.Controls.Cast(Of Control).Single())
        Assert.IsType(Of Funkprotokoll)(Nach.Controls.Cast(Of Control).Single())
        Assert.True(h.Funkprotokoll_TSMI.Checked)
        Assert.Empty(Ausnahmen)
    End Sub
End Class
