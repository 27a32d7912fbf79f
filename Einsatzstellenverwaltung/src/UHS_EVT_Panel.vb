' A WinForms user control that lists the EVT or UHS entries of the current operation
' (Einsatz_aktuell) as UHS_Modul tiles in UHS_EVT_PNL. Objekte_laden reads the rows from the
' San_UHS_EVT table into Data_list, adds occupancy for UHS rows, and then calls Fahrzeuge_laden.
' Fahrzeuge_laden replaces all tiles, gives every tile one common measured size and stacks them in
' a single column. Right-clicking a tile in EVT mode opens the status block, storing the entry's
' ID in Statusblock_PNL.Tag and its Rufname in EVT_Name_LBL.Tag. The status, location, alarm,
' wake-up and feedback handlers read those two tags, and leeren then clears the tags and hides the
' block.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Linq

<Serializable()> Public Class UHS_EVT_Panel
    Inherits UserControl
#Region "Deklarationen"



    ''' <summary>
    ''' Chooses which Typ value is queried and whether finished EVTs are filtered out; it is read
    ''' only when Objekte_laden runs.
    ''' </summary>
    Private p_typ_enum As Typ_enum
    Private p_beendete As Boolean

    ''' <summary>
    ''' Rows of the last query, rebuilt from scratch on every Objekte_laden and turned into tiles by
    ''' Fahrzeuge_laden.
    ''' </summary>
    Private Data_list As New List(Of Datenklasse_UHS_EVT)
    ''' <summary>
    ''' One connection and one command are reused for every query; db_connection refreshes the
    ''' connection string whenever the database path changes.
    ''' </summary>
    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private reader As OleDbDataReader

    '"Drag und Drop - Deklaration"

    Private pnl_orig As New Rectangle(0, 0, 150, 80) 'Vorlage für das Default - Panel

    ''' <summary>
    ''' Tile width, reset to 150 and then widened to the widest measured text on each layout pass;
    ''' every tile gets the same width.
    ''' </summary>
    Private PNL_Breite As Integer = pnl_orig.Width
    ''' <summary>
    ''' Tile height is only ever reset to 80, so every tile is 80 pixels tall.
    ''' </summary>
    Private PNL_Höhe As Integer = pnl_orig.Height
    ''' <summary>
    ''' Gap in pixels between tiles and before the first one, used on both axes of the grid.
    ''' </summary>
    Private PNL_Abstand_x As Integer = 5
    Private PNL_Abstand_y As Integer = 5

    Dim dragcursor As Cursor
    Dim dragtype As Type
#End Region

#Region "Public Properties"

    <DefaultValue(1.0F)>
    <Description("Tpy der Anzeige")>
    Public Property Typ As Typ_enum
        Get
            Return p_typ_enum
        End Get
        Set(value As Typ_enum)
            ' Setting Typ does not reload the list by itself; the new value takes effect on the
            ' next Objekte_laden.
            If p_typ_enum <> value Then
                p_typ_enum = value
            End If
        End Set
    End Property

    <DefaultValue(1.0F)>
    <Description("beendete EVTs anzeigen")>
    Public Property beendete As Boolean
        Get
            Return p_beendete
        End Get
        Set(value As Boolean)
            ' Unlike Typ, a change here re-queries and redraws at once; assigning the same value
            ' does nothing.
            If p_beendete <> value Then
                p_beendete = value
                Objekte_laden()
            End If
        End Set
    End Property

#End Region
#Region "Konstruktoren, Destruktoren"

    ''' <summary>
    ''' Detaches the handlers added in the constructor, so later path or vehicle updates no longer
    ''' call into a disposed control.
    ''' </summary>
    Private Sub Fahrzeugpanel_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Update_Fahrzeuge, AddressOf Objekte_laden
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' The connection is set up before any reload can arrive, and the control reloads whenever
        ' these events are raised.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Update_Fahrzeuge, AddressOf Objekte_laden

        'Verbindung zur Datenbank herstellen
        db_connection()
        UHS_EVT_PNL.AutoScroll = True

        ' ServicePointManager is process-wide, so this sets TLS 1.2 for every web request the
        ' application makes, not just this control's.
        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
    End Sub

    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
#End Region

#Region "Methoden"

    Public Sub Objekte_laden()

        'Leeren
        Data_list.Clear()

        Dim text As String = ""
        Dim Ende_filter As Boolean = False
        ' Typ_enum has only two values, so text is always set; the Ende filter applies only to EVT
        ' when beendete is False.
        Select Case p_typ_enum
            Case Typ_enum.EVT
                text = "EVT"
                If beendete = False Then
                    Ende_filter = True
                End If
            Case Typ_enum.UHS
                text = "UHS"
        End Select

        'Daten zusammensuchen
        cmd.CommandText = "select * from San_UHS_EVT where Einsatz_ID = ? and Typ = ?" & If(Ende_filter, " and Ende = ?", "") & " order by Rufname;"
        ' OleDb binds "?" placeholders by position and ignores the names, so the parameters must
        ' be added in the same order as the placeholders: ID, Typ, then Ende.
        cmd.Parameters.Clear()
        ' Concatenating with an empty string turns Einsatz_aktuell into a string before it is
        ' bound.
        cmd.Parameters.AddWithValue("@Einsatz_ID", "" & Einsatz_aktuell)
        cmd.Parameters.AddWithValue("@Typ", text)
        If Ende_filter Then
            ' Only rows whose Ende column equals exactly this fixed literal are kept, which leaves
            ' out the EVTs that count as finished.
            cmd.Parameters.AddWithValue("@Ende", "  .  .       :")
        End If
        ' Closing first means Open does not throw if an earlier call left the connection open.
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        While reader.Read
            ' The point argument is omitted, so it is Point.Empty, and the occupancy starts as
            ' "0". Every tile is therefore placed by the running stacking counter in
            ' Fahrzeuge_laden.
            Data_list.Add(New Datenklasse_UHS_EVT(reader.Item("ID").ToString, reader.Item("Rufname").ToString, reader.Item("Typ").ToString, reader.Item("Kommunikation").ToString, reader.Item("Abschnitt").ToString, reader.Item("Art").ToString, reader.Item("Abschnittsleiter").ToString, , reader.Item("Status").ToString, "0", reader.Item("max_pat").ToString, reader.Item("Standort").ToString, reader.Item("Qualifikation").ToString))
        End While
        reader.Close()
        con.Close()
        ' Zuweisung der Belegungsdaten

        For Each Modul As Datenklasse_UHS_EVT In Data_list
            If Modul.Typ = "UHS" Then
                ' Only UHS rows get a real occupancy value; EVT rows keep the "0" set above.
                Modul.Belegung = Pat_Betr.Statistik_UHS(Modul.ID)
            End If
        Next

        ' The tiles are rebuilt only after Data_list is complete, including occupancy.
        Fahrzeuge_laden()

        'Buttons Refresh FARBEN
        Status_1_BTN.BackColor = Fahrzeuge.get_farbe("1")
        Status_2_BTN.BackColor = Fahrzeuge.get_farbe("2")
        Status_3_BTN.BackColor = Fahrzeuge.get_farbe("3")
        Status_4_BTN.BackColor = Fahrzeuge.get_farbe("4")
        Status_6_BTN.BackColor = Fahrzeuge.get_farbe("6")
        Status_7_BTN.BackColor = Fahrzeuge.get_farbe("7")
        Status_8_BTN.BackColor = Fahrzeuge.get_farbe("8")
        Status_9_BTN.BackColor = Fahrzeuge.get_farbe("9")
    End Sub

    Public Sub background_panel_größe_anpassen()
        Dim Breite As Integer
        Dim Höhe As Integer
        For Each ctrl As Control In UHS_EVT_PNL.Controls
            ' Every child of UHS_EVT_PNL is cast to UHS_Modul, so any other control added to that
            ' panel would throw InvalidCastException here; Fahrzeuge_laden adds only UHS_Modul
            ' tiles.
            If CType(ctrl, UHS_Modul).point.X > Breite Then
                Breite = CType(ctrl, UHS_Modul).point.X
            End If
            If CType(ctrl, UHS_Modul).point.Y > Höhe Then
                Höhe = CType(ctrl, UHS_Modul).point.Y
            End If
        Next
        UHS_EVT_PNL.AutoScrollMargin = New Drawing.Size(0, 0)

    End Sub

    Public Sub Fahrzeuge_laden()

        ' ToList takes a snapshot first, because disposing a tile removes it from the Controls
        ' collection that is being looped over.
        For Each alt As UHS_Modul In UHS_EVT_PNL.Controls.OfType(Of UHS_Modul)().ToList()
            RemoveHandler alt.MouseDown, AddressOf childs_MouseDown
            alt.Dispose()
        Next
        UHS_EVT_PNL.Controls.Clear()

        'Schriftart
        Dim ArtText As New Font("Arial", 10, FontStyle.Bold)
        Dim ArtKom As New Font("Arial", 8)


        'Welches Panel hat die größte Breite?
        Dim gr As Graphics
        gr = Me.CreateGraphics

        'reset
        PNL_Breite = pnl_orig.Width
        PNL_Höhe = pnl_orig.Height
        ' The width is the largest of 150 and, for each entry, bold Rufname plus Qualifikation
        ' plus 30, or each smaller text plus 60. For example, texts measuring 100 and 40 give 170,
        ' so every tile becomes 170 wide. The Single result is rounded when stored in the Integer.
        For Each Modul In Data_list
            Dim headline As SizeF = gr.MeasureString(Modul.Rufname, ArtText)
            Dim qual As SizeF = gr.MeasureString(Modul.Qualifikation, ArtText)
            If headline.Width + qual.Width + 30 > PNL_Breite Then PNL_Breite = headline.Width + qual.Width + 30

            Dim Abschnitt As SizeF = gr.MeasureString(Modul.Abschnitt, ArtKom)
            If Abschnitt.Width + 60 > PNL_Breite Then PNL_Breite = Abschnitt.Width + 60

            Dim absch As SizeF = gr.MeasureString(Modul.Abschnittsleiter, ArtKom)
            If absch.Width + 60 > PNL_Breite Then PNL_Breite = absch.Width + 60

            Dim komm As SizeF = gr.MeasureString(Modul.Kommunikation, ArtKom)
            If komm.Width + 60 > PNL_Breite Then PNL_Breite = komm.Width + 60

        Next
        gr.Dispose()
        ArtText.Dispose()
        ArtKom.Dispose()


        ' Grid cells are 1-based; only point_y advances, so entries fill a single column in query
        ' order, which is sorted by Rufname.
        Dim point_x As Integer = 1
        Dim point_y As Integer = 1

        For Each Modul As Datenklasse_UHS_EVT In Data_list
            Dim UC = New UHS_Modul
            'setzen des Punktes auf dem der Modul liegen soll
            If Modul.point.IsEmpty = False Then
                UC.point = Modul.point
                'Position des UhS - Modul im Panel errechnen und setzen
                UC.Location = New System.Drawing.Point(PNL_Abstand_x + (Modul.point.X - 1) * (PNL_Breite + PNL_Abstand_x), PNL_Abstand_y + (Modul.point.Y - 1) * (PNL_Höhe + PNL_Abstand_y))

            Else
                ' Pixel position = gap + (cell - 1) * (size + gap). With width 150, height 80 and
                ' gap 5, cell (1,3) lands at x = 5 and y = 5 + 2 * 85 = 175.
                UC.point = New Point(point_x, point_y)
                'Position des UhS - Modul im Panel errechnen und setzen
                UC.Location = New System.Drawing.Point(PNL_Abstand_x + (point_x - 1) * (PNL_Breite + PNL_Abstand_x), PNL_Abstand_y + (point_y - 1) * (PNL_Höhe + PNL_Abstand_y))
            End If
            ' The entry's ID goes into Tag; the double-click and right-click handlers read it back
            ' from there.
            UC.Tag = Modul.ID
            UC.Rufname = Modul.Rufname
            UC.UC_Typ = Modul.Typ
            UC.Art = Modul.Art
            UC.Kommunikation = Modul.Kommunikation
            UC.Abschnittsleiter = Modul.Abschnittsleiter
            UC.Abschnitt = Modul.Abschnitt
            UC.Status = Modul.Status
            UC.Belegung = Modul.Belegung
            UC.Kapazität = Modul.Kapazität
            UC.Standort = Modul.Standort
            UC.Qualifikation = Modul.Qualifikation

            ' Triage counts are fetched only for UHS tiles, with one call per colour per tile.
            If Modul.Typ = "UHS" Then
                UC.Triage_Rot = Pat_Betr.Patienten_UHS_Triage("rot", Modul.ID)
                UC.Triage_Gelb = Pat_Betr.Patienten_UHS_Triage("gelb", Modul.ID)
                UC.Triage_Grün = Pat_Betr.Patienten_UHS_Triage("grün", Modul.ID)
            End If

            UC.Size = New Size(PNL_Breite, PNL_Höhe)
            ' Each tile gets this handler, and it is removed again before the tile is disposed on
            ' the next rebuild.
            AddHandler UC.MouseDown, AddressOf childs_MouseDown

            UHS_EVT_PNL.Controls.Add(UC)

            point_y += 1
            point_x = 1
        Next

        UHS_EVT_PNL.Invalidate()
        ' Runs after all tiles are added, since it walks the current children of the panel.
        background_panel_größe_anpassen()

    End Sub

    Private Sub childs_MouseDown(sender As Object, e As MouseEventArgs)


        Dim UC = CType(sender, UHS_Modul)

        'Doppelclick => öffnen des Fahrzeuges
        If e.Button = System.Windows.Forms.MouseButtons.Left And e.Clicks = 2 Then

            Dim newFrm As New UHS_EVT(UC.UC_Typ, UC.Tag.ToString, UC.Rufname)
            newFrm.Show(Me)

        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' Only EVT mode has a context action; right-clicking a UHS tile does nothing.
            Select Case p_typ_enum
                Case Typ_enum.EVT

                    Statusblock_PNL.Visible = True
                    ' These two tags are the selection that every status-block button works on,
                    ' until leeren clears them.
                    Statusblock_PNL.Tag = UC.Tag.ToString
                    EVT_Name_LBL.Tag = UC.Rufname

                Case Typ_enum.UHS

            End Select
        End If

    End Sub

    Private Sub Status_1_BTN_Click(sender As Object, e As EventArgs) Handles Status_1_BTN.Click
        ' Statusblock_PNL.Tag holds the ID as a string and is converted to Integer for the EVT_ID
        ' parameter, so a right-click must have set it first.
        Status(EVT_Name_LBL.Tag.ToString, 1, Statusblock_PNL.Tag)
    End Sub
    Private Sub Status_6_BTN_Click(sender As Object, e As EventArgs) Handles Status_6_BTN.Click
        Status(EVT_Name_LBL.Tag.ToString, 6, Statusblock_PNL.Tag)
    End Sub

    Private Sub Status_3_BTN_Click(sender As Object, e As EventArgs) Handles Status_3_BTN.Click
        Status(EVT_Name_LBL.Tag.ToString, 3, Statusblock_PNL.Tag)
    End Sub
    Private Sub Status_2_BTN_Click(sender As Object, e As EventArgs) Handles Status_2_BTN.Click
        Status(EVT_Name_LBL.Tag.ToString, 2, Statusblock_PNL.Tag)
    End Sub
    Private Sub Status_8_BTN_Click(sender As Object, e As EventArgs) Handles Status_8_BTN.Click
        Status(EVT_Name_LBL.Tag.ToString, 8, Statusblock_PNL.Tag)
    End Sub
    Private Sub Status_7_BTN_Click(sender As Object, e As EventArgs) Handles Status_7_BTN.Click
        Status(EVT_Name_LBL.Tag.ToString, 7, Statusblock_PNL.Tag)
    End Sub
    Private Sub Status_4_BTN_Click(sender As Object, e As EventArgs) Handles Status_4_BTN.Click
        Status(EVT_Name_LBL.Tag.ToString, 4, Statusblock_PNL.Tag)
    End Sub
    Private Sub Status_9_BTN_Click(sender As Object, e As EventArgs) Handles Status_9_BTN.Click
        Status(EVT_Name_LBL.Tag.ToString, 9, Statusblock_PNL.Tag)
    End Sub

    ''' <summary>
    ''' Every status button passes its own number through here, and the status block is then closed.
    ''' </summary>
    Private Sub Status(Rufname As String, EVT_Status As Integer, EVT_ID As Integer)
        'Durchreichen der Daten
        EVT_abfragen.EVT_statusändern(Rufname, EVT_Status, EVT_ID)
        leeren()
    End Sub

    Private Sub BTN_abbrechen_Click(sender As Object, e As EventArgs) Handles BTN_abbrechen.Click
        leeren()
    End Sub
    ''' <summary>
    ''' Clears the selection and hides the status block; the tags go back to empty strings, not
    ''' Nothing.
    ''' </summary>
    Private Sub leeren()
        Statusblock_PNL.Tag = ""
        EVT_Name_LBL.Tag = ""
        Statusblock_PNL.Visible = False
        Standort_TXT.Text = ""
    End Sub

    Private Sub Standort_TXT_KeyDown(sender As Object, e As KeyEventArgs) Handles Standort_TXT.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter with an empty text shows a red notice and keeps the block open, so the user
            ' can still type a location.
            If Standort_TXT.Text <> "" Then
                'Durchreichen der Daten
                EVT_abfragen.EVT_standort_ändern(EVT_Name_LBL.Tag.ToString, Standort_TXT.Text, Statusblock_PNL.Tag)
                leeren()
            Else
                Dim Meldung As New Info_Dialog("Standort eingeben", Color.Red)
                Meldung.Show()
            End If
        End If
    End Sub

    Private Sub Einsatz_öffnen_Click(sender As Object, e As EventArgs) Handles Einsatz_öffnen.Click
        'Funktion zur Ermittelung des Einsatzes (String) welcher später im Abschnitt geöffnet werden soll.
        Dim Einsatz As String = EVT_abfragen.get_EVT_ENR_from_Funkruf(EVT_Name_LBL.Tag.ToString())
        ' In VB, comparing a string with Nothing also matches "", so both a missing and an empty
        ' operation number show the red notice.
        If Einsatz = Nothing Then
            Dim info As New Info_Dialog("EVT nicht eingeteilt oder Einsatz abgeschlossen", Color.Red)
            info.Show()
        Else
            ' Einsatzbearbeitung Einsatzbearbeitung laden im gewählten Abschnitt
            Dim einsatzbearbeitung As New Einsatzbearbeitung(CInt(Einsatz.ToString()))
            einsatzbearbeitung.Show(Me)

        End If
        ' The selection is cleared on both branches, so the status block always closes.
        leeren()
    End Sub

    Private Sub Wecker_BTN_Click(sender As Object, e As EventArgs) Handles Wecker_BTN.Click
        'Wecker anlegen
        Dim Wecker_Dialog As New Wecker_anlegen("EVT/UHS" & CInt(Statusblock_PNL.Tag), "".ToString)
        Wecker_Dialog.Show(Me)
        leeren()
    End Sub
    Private Sub Alarm_Click_Click(sender As Object, e As EventArgs) Handles Alarm_Click.Click
        Dim Einsatz As String = EVT_abfragen.get_EVT_ENR_from_Funkruf(EVT_Name_LBL.Tag.ToString())
        ' The membership check comes first; without a valid one, only the membership dialog is
        ' shown and the selection stays open.
        If Funkruf.gültige_Mitgliedschaft Then
            If Einsatz = "" Then
                MsgBox("Achtung - EVT ist keinem Einsatz zugeordnet! Alarmierung nicht möglich", MsgBoxStyle.Critical, "Achtung")
            Else
                Dim Alarmdialog As New AlarmierungDialog(Einsatz)
                Alarmdialog.ShowDialog()

                ' leeren runs only after the modal alarm dialog closes, so the selection stays
                ' open if the operation number is empty.
                leeren()
            End If
        Else
            Dim Fehlermeldung As New FehlendeMitgliedschaftDialog
            Fehlermeldung.ShowDialog()
        End If
    End Sub

    Private Sub Rueckmeldung_BTN_Click(sender As Object, e As EventArgs) Handles Rueckmeldung_BTN.Click
        ' Sends a feedback for the selected Rufname with an empty second argument and False.
        Fahrzeuge.Rückmeldung(EVT_Name_LBL.Tag.ToString(), "", False)
        leeren()
    End Sub

#End Region

#Region "Datenklasse"
    ''' <summary>
    ''' One plain record per database row, built in Objekte_laden and copied field by field onto a
    ''' UHS_Modul tile.
    ''' </summary>
    Public Class Datenklasse_UHS_EVT

#Region "Variablen/Properties"
        Public ID As String
        Public Rufname As String
        Public Typ As String
        Public Kommunikation As String
        Public Abschnitt As String
        Public Art As String
        Public Abschnittsleiter As String
        ''' <summary>
        ''' A grid cell with 1-based X and Y; the layout code treats Point.Empty as having no stored
        ''' position.
        ''' </summary>
        Public point As Point
        Public Status As String
        Public Belegung As String
        Public Kapazität As String
        Public Standort As String
        Public Qualifikation As String

#End Region


        ''' <summary>
        ''' The optional values follow the order of the positional call in Objekte_laden; an omitted
        ''' point becomes Point.Empty, that is (0,0).
        ''' </summary>
        Public Sub New(p_ID As String, p_Rufname As String, p_Typ As String, p_Kommunikation As String, p_Abschnitt As String, p_Art As String, p_Abschnittsleiter As String, Optional p_Point As Point = Nothing, Optional p_Status As String = "0", Optional p_Belegung As String = "0", Optional p_Kapazität As String = "0", Optional p_Standort As String = "", Optional p_Qualifikation As String = "")
            ID = p_ID
            Rufname = p_Rufname
            Typ = p_Typ
            Kommunikation = p_Kommunikation
            Abschnitt = p_Abschnitt
            Art = p_Art
            Abschnittsleiter = p_Abschnittsleiter
            point = p_Point
            Status = p_Status
            Belegung = p_Belegung
            Kapazität = p_Kapazität
            Standort = p_Standort
            Qualifikation = p_Qualifikation
        End Sub
    End Class
#End Region

#Region "Enumerations"
    ''' <summary>
    ''' EVT queries rows with Typ "EVT" and can hide finished ones; UHS queries rows with Typ "UHS"
    ''' and adds occupancy and triage data.
    ''' </summary>
    Public Enum Typ_enum
        EVT
        UHS
    End Enum
#End Region

End Class
