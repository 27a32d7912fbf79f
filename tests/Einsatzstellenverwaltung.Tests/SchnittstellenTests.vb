Imports System.Reflection
Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>
''' Alarm routes and addresses, alerting units through Divera 24/7 and PowerAlarm, taking an
''' incident over from the interface and closing its alarms, downloads, the update check and the
''' automatic backup (IFC).
''' </summary>
Public Class SchnittstellenTests
    Inherits Umgebung
    Implements IDisposable

    ''' <summary>A role login or a loaded main window reaches no later test.</summary>
    Private Shadows Sub Dispose() Implements IDisposable.Dispose
        MyBase.Dispose()
        Programm.Forms.Funkruf = Nothing
    End Sub

    ''' <summary>
    ''' IFC-01: Konfiguration›Alarmwege: a GroupAlarm route with its organisation ID and a Divera
    ''' route are added (a second one of the same name refused), the text editor's preview fills
    ''' the schema, a change is stored; a route still used by an address is not deleted, an unused
    ''' one is.
    ''' </summary>
    <Fact>
    Public Sub Alarmwege_anlegen_ändern_löschen()
        Vorbereiten()
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.Schnittstellen_RTB
        For Each Weg In {({"GroupAlarm", "Kreis", "12"}), ({"Divera24/7", "Wache", ""}), ({"Divera24/7", "Wache", ""})}
            K.Alarmwege_TSM_Neu.PerformClick()
            K.Alarmweg_Drittanbieter_CB.SelectedItem = Weg(0)
            K.Alarmweg_Bezeichnung_TXT.Text = Weg(1)
            K.Alarmweg_API_Schlüssel_TXT.Text = "Token-4711"
            If Weg(2) <> "" Then K.Alarmweg_OrganisationsID_TXT.Text = Weg(2)
            K.Alarmweg_speichern_BTN.PerformClick()
        Next
        Assert.Equal({"Alarmweg eingefügt", "Alarmweg eingefügt", "Alarmweg bereits vorhanden"}, Hinweise())
        Assert.Equal("GroupAlarm|Kreis|12,Divera24/7|Wache|0", Wert("SELECT group_concat(Anbieter || '|' || Bezeichnung || '|' || LizenzID) FROM Alarmweg"))

        K.Alarmweg_abbruch_BTN.PerformClick()
        Zeile_wählen(K.Alarmweg_DGV, 1)
        Assert.Equal("Wache", K.Alarmweg_Bezeichnung_TXT.Text)
        K.Alarmwege_TSM_aendern.PerformClick()
        K.Alarmweg_Alarmtexteditor_BTN.PerformClick()
        Dim E As AlarmtextEditorDialog = Application.OpenForms.OfType(Of AlarmtextEditorDialog).Single()
        E.Schema_TextBox.Text = "Alarm "
        E.Schema_TextBox.SelectionStart = 6
        E.StichwortBTN.PerformClick()
        Assert.Equal("Alarm Feuer 3", E.Preview_TextBox.Text)
        E.SaveSchemaBTN.PerformClick()
        K.Alarmweg_speichern_BTN.PerformClick()
        Assert.Equal("Alarm $STICHWORT", Wert("SELECT Alarmtext FROM Alarmweg WHERE Bezeichnung = 'Wache'"))

        Wert("INSERT INTO Alarmadresse (Alarmweg, Bezeichnung, Alarmlabel) VALUES (1, 'Zug 1', '7')")
        For Each Zeile In {0, 1}
            Zeile_wählen(K.Alarmweg_DGV, Zeile)
            K.Alarmwege_TSM_loeschen.PerformClick()
        Next
        Assert.Equal("Kreis", Wert("SELECT group_concat(Bezeichnung) FROM Alarmweg"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' IFC-02: Verwaltung›"Alarmadressen - Verwaltung", offered after the Einsatzleitung's login:
    ''' two addresses added on their routes (the label's hint follows the route; one without a name
    ''' refused), one changed, and one deleted, which also takes it from the vehicle that used it.
    ''' </summary>
    <Fact>
    Public Sub Alarmadressen_der_Einsatzleitung()
        Vorbereiten()
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) VALUES ('Divera24/7', 'Wache', 'k', 0, '$FZ'), ('PowerAlarm', 'Landkreis', 'k', 0, '$FZ')")
        Wert("INSERT INTO Funkruf (Funkruf, Alarmadresse) VALUES ('Florian 1', '$1$2')")
        XML_Verarbeitung.XML_Speichern("ELAlarmadressen", True)
        ' The role login of the menu, which the demo does not offer: a main window not yet loaded.
        Programm.Forms.Funkruf = Nothing
        Antwort = Sub(f As Form)
                      DirectCast(f, Anmelden).Kennwort_TXT.Text = "Einsatzleitung"
                      DirectCast(f, Anmelden).OK_BTN.PerformClick()
                  End Sub
        Dim H As Funkruf = Programm.Forms.Funkruf
        H.AnmeldenToolStripMenuItem.PerformClick()
        Antwort = Nothing
        Assert.True(H.AlarmadressenVerwaltungToolStripMenuItem.Available)
        H.AlarmadressenVerwaltungToolStripMenuItem.PerformClick()
        Dim A As Alarmadressen_EL = Programm.Forms.Alarmadressen_EL
        For Each Adresse In {({"Wache", "Zug 1", "1001"}), ({"Landkreis", "", "LK"}), ({"Landkreis", "Zug 2", "LK"})}
            A.Alarmadressen_TSM_NEU.PerformClick()
            A.Alarmadresse_Alarmweg_CB.SelectedItem = Adresse(0)
            A.Alarmadresse_Bezeichnung_TXT.Text = Adresse(1)
            A.Alarmadresse_Ausloesung_TXT.Text = Adresse(2)
            A.Alarmadressen_speichern_BTN.PerformClick()
        Next
        Assert.Equal("Kürzel der Gruppe eintragen.", A.Alarmadresse_Ausloesen_LBL.Text)
        Assert.Equal({"Alarmadresse eingefügt", "Bezeichnung eintragen", "Alarmadresse eingefügt"}, Hinweise())
        Zeile_wählen(A.Alarmadresse_DGV, 1)
        Assert.Equal("Landkreis", A.Alarmadresse_Alarmweg_CB.Text)
        A.Alarmadressen_TSM_AENDERN.PerformClick()
        A.Alarmadresse_Ausloesung_TXT.Text = "LK-Z2"
        A.Alarmadressen_speichern_BTN.PerformClick()
        Zeile_wählen(A.Alarmadresse_DGV, 0)
        A.Alarmadressen_TSM_LOESCHEN.PerformClick()
        Assert.Equal("2|Zug 2|LK-Z2", Wert("SELECT group_concat(Alarmweg || '|' || Bezeichnung || '|' || Alarmlabel) FROM Alarmadresse"))
        Assert.Equal("$2", Wert("SELECT Alarmadresse FROM Funkruf"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' IFC-03: Konfiguration›Alarmadressen: a GroupAlarm address taken in by the poll
    ''' (ExterneAlarmierung) and a Divera one are added, the first changed; deleting the second
    ''' takes it from the vehicle and the medical post that used it.
    ''' </summary>
    <Fact>
    Public Sub Alarmadressen_der_Konfiguration()
        Vorbereiten()
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) VALUES ('GroupAlarm', 'Kreis', 'k', 12, '$FZ'), ('Divera24/7', 'Wache', 'k', 0, '$FZ')")
        Wert("INSERT INTO Funkruf (Funkruf, Alarmadresse) VALUES ('Florian 1', '$1$2')")
        Wert("INSERT INTO San_UHS_EVT (Rufname, Typ, Alarmadresse) VALUES ('EVT Markt', 'EVT', '$2')")
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.Schnittstellen_RTB
        For Each Adresse In {({"Kreis", "Zug 1", "7"}), ({"Wache", "Zug 2", "1002"})}
            K.Alarmadressen_TSM_NEU.PerformClick()
            K.Alarmadresse_Alarmweg_CB.SelectedItem = Adresse(0)
            K.Alarmadresse_Bezeichnung_TXT.Text = Adresse(1)
            K.Alarmadresse_Ausloesung_TXT.Text = Adresse(2)
            K.AlarmAbfrage_CB.Checked = Adresse(0) = "Kreis"
            K.Alarmadressen_speichern_BTN.PerformClick()
        Next
        Assert.False(K.AlarmAbfrage_CB.Visible)
        Zeile_wählen(K.Alarmadresse_DGV, 0)
        Assert.True(K.AlarmAbfrage_CB.Checked)
        K.Alarmadressen_TSM_AENDERN.PerformClick()
        K.Alarmadresse_Bezeichnung_TXT.Text = "Zug 1 Nord"
        K.Alarmadressen_speichern_BTN.PerformClick()
        Zeile_wählen(K.Alarmadresse_DGV, 1)
        K.Alarmadressen_TSM_LOESCHEN.PerformClick()
        Assert.Equal({"Alarmadresse eingefügt", "Alarmadresse eingefügt", "Alarmadresse geändert", "Alarmadresse gelöscht"}, Hinweise())
        Assert.Equal("1|Zug 1 Nord|7|-1", Wert("SELECT group_concat(Alarmweg || '|' || Bezeichnung || '|' || Alarmlabel || '|' || ExterneAlarmierung) FROM Alarmadresse"))
        Assert.Equal("$1", Wert("SELECT Alarmadresse FROM Funkruf"))
        Assert.Equal("", Wert("SELECT Alarmadresse FROM San_UHS_EVT"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>What the start leaves behind: the settings file, the database at Pfadeb, connected and brought up to date.</summary>
    Private Shared Sub Vorbereiten()
        Programm.Forms.Konfiguration = Nothing
        XML_Verarbeitung.XML_prüfen(Nothing)
        XML_Verarbeitung.XML_Speichern("Pfadeb", Datenbankdatei)
        XML_Verarbeitung.XML_Speichern("Pfad", Datenbankdatei)
        Verbinden()
        Call New Datenbank().DB_Update()
    End Sub

    ''' <summary>The configuration window as Verwaltung›"Konfigurationmenü öffnen" opens it, in the demo.</summary>
    Private Shared Function Konfiguration_öffnen() As Konfiguration
        Seriennummer.Prog_Sperren("")
        Programm.Forms.Konfiguration.Show()
        Application.DoEvents()
        Return Programm.Forms.Konfiguration
    End Function

    ''' <summary>The texts of the info toasts shown so far, oldest first; they are closed.</summary>
    Private Shared Function Hinweise() As String()
        Dim Offen = Application.OpenForms.OfType(Of Info_Dialog).ToList()
        Dim Texte As String() = Offen.Select(Function(d) d.Info_LBL.Text).ToArray()
        For Each d In Offen
            d.Close()
        Next
        Return Texte
    End Function

    ''' <summary>A grid row clicked by the user.</summary>
    Private Shared Sub Zeile_wählen(g As DataGridView, Zeile As Integer)
        Klicken(g, g.GetCellDisplayRectangle(1, Zeile, False))
        g.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {EventArgs.Empty})
    End Sub
End Class
