Imports System.Reflection
Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>
''' Right-click menus and the boxes in them as Mono's WinForms hands on the mouse and the keys
''' (issue 22, cases 2 and 3). The database is brought to the program's version and holds
''' incident 1 (made through Create_Einsatz, chosen) with one vehicle.
''' </summary>
Public Class KontextmenueTests
    Inherits Umgebung

    Public Sub New()
        Vorbereiten()
        Wert("INSERT INTO Funkruf (Funkruf, Typ, BOS, Status, Stadt) VALUES ('Florian 1/44-1', 'LF', 'Feuerwehr', '2', 'Musterstadt')")
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Funkruf.Dispo_Kürzel = "ext"
    End Sub

    ''' <summary>
    ''' A right click on the box as Mono takes it: button down and up through the box's window
    ''' procedure, and Mono sends WM_CONTEXTMENU on the release. Should Mono open the text box's own
    ''' menu instead, that fails the test here rather than wait in the menu's loop.
    ''' </summary>
    Private Shared Sub Rechtsklick(Feld As TextBox)
        Dim Eigenes As ContextMenu = GetType(Control).GetField("context_menu", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Feld)
        If Eigenes IsNot Nothing Then AddHandler Eigenes.Popup, Sub() Throw New InvalidOperationException("Monos eigenes Menü des Textfelds")
        For Each Nachricht In {&H204, &H205}
            Dim m As Message = Message.Create(Feld.Handle, Nachricht, New IntPtr(If(Nachricht = &H204, 2, 0)), New IntPtr(5 + (5 << 16)))
            GetType(TextBox).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Feld, {m})
        Next
    End Sub

    ''' <summary>Right click in the Lat box, "Auf Koordinate warten", then a coordinate read off the map (karte.6.vb:224).</summary>
    Private Sub Koordinate_aus_der_Karte(Lat As TextBox, Lng As TextBox, Menü As ContextMenuStrip, Warten As ToolStripMenuItem)
        Rechtsklick(Lat)
        Assert.Empty(Ausnahmen)
        Assert.True(Menü.Visible)
        Warten.PerformClick()
        Menü.Close()
        Assert.Equal("warte auf Koordinate", Lat.Text)
        Programm.Forms.Funkruf.set_koordinate("50,12345", "8,67890")
        Assert.Equal({"50,12345", "8,67890"}, {Lat.Text, Lng.Text})
    End Sub

    ''' <summary>
    ''' MAP-23, MAP-31, INC-21, CFG-22: a right click in the Lat box of the text markers, the object
    ''' editor, the incident editor and the configuration's map start point offers "Auf Koordinate
    ''' warten", and the map's coordinate arrives.
    ''' </summary>
    <Fact>
    Public Sub Koordinate_per_Rechtsklick_anfordern()
        Dim t As textmarker = Programm.Forms.textmarker
        t.Show()
        Koordinate_aus_der_Karte(t.txtlat, t.txtlng, t.Koordinate_CMS, t.AufKoordinateWartenToolStripMenuItem)
        Dim o = Modul(New Objektverzeichnis(""))
        o.NeuToolStripMenuItem.PerformClick()
        Koordinate_aus_der_Karte(o.Lat_TXT, o.Lng_TXT, o.Koordinate_CMS, o.AufKoordinateWartenToolStripMenuItem)
        Dim E As New Einsatzbearbeitung(0)
        E.Show()
        Koordinate_aus_der_Karte(E.Lat_TXT, E.Lng_TXT, E.Koordinate_CMS, E.AufKoordinateWartenToolStripMenuItem)
        Dim K As Konfiguration = Konfiguration_öffnen()
        Koordinate_aus_der_Karte(K.Lagekarte_Lat_TXT, K.Lagekarte_Lng_TXT, K.Koordinate_Lagekarte_CMS, K.Lagekarte_Auf_Koordinate_warten_TSMI)
    End Sub

    ''' <summary>
    ''' Enter in the menu's box with the mouse over the box, as Mono hands it on: the open menu takes
    ''' the key first (PreProcessControlMessage, Application's keyboard capture), clicks the box item
    ''' and closes; no KeyDown comes, only the KeyUp reaches the box.
    ''' </summary>
    Private Shared Sub Enter_im_Feld(Menü As ContextMenuStrip, Standort As ToolStripMenuItem, Feld As ToolStripTextBox, Text As String)
        Menü.Show(Point.Empty)
        Standort.ShowDropDown()
        Feld.Text = Text
        Feld.Select()
        Dim Taste As Message = Message.Create(Standort.DropDown.Handle, &H100, New IntPtr(Keys.Return), IntPtr.Zero)
        Assert.Equal(PreProcessControlState.MessageProcessed, Standort.DropDown.PreProcessControlMessage(Taste))
        Assert.False(Menü.Visible)
        Auslösen(Feld, "OnKeyUp", New KeyEventArgs(Keys.Return))
    End Sub

    ''' <summary>RES-07, INC-10: Enter in the location box of the vehicle menu (vehicle list, incident overview) stores the location.</summary>
    <Fact>
    Public Sub Standort_mit_Enter_im_Fahrzeugmenü()
        Dim ü = Modul(New Fahrzeugübersicht, 1000, 700)
        ü.LV_Fahrzeugliste.Items(0).Selected = True
        Enter_im_Feld(ü.FahrzeugStrip, ü.StandortToolStripMenuItem, ü.StandortändernTSTB, "Bahnhof")
        Assert.Equal("Bahnhof", Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 1/44-1'"))
        Assert.Equal("Bahnhof", ü.LV_Fahrzeugliste.Items(0).SubItems(7).Text)
        Dim Ü2 = Modul(New Einsatzübersicht)
        Ü2.DGV_Fahrzeuge.Rows(0).Selected = True
        Enter_im_Feld(Ü2.Einsatz_FahrzeugStrip, Ü2.Einsatz_StandortTSMI, Ü2.Einsatz_StandortändernTSTB, "Nordtor")
        Assert.Equal("Nordtor", Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 1/44-1'"))
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Standort'"))
        Assert.Empty(Ausnahmen)
    End Sub
End Class
