''' <summary>
''' Shows vehicles as tiles in a scrolling panel, reading them over a shared OleDb connection in one
''' of four modes chosen by the parameter property: a free WHERE condition, a list of call signs, a
''' stored page layout from FahrzeugKacheln, or the vehicles stored with a deployment row. Each
''' loader fills FZliste (and, in page mode, LBLliste) and then calls Fahrzeuge_laden, which
''' rebuilds the tile controls on a grid whose cell size PNL_Breite/PNL_Höhe and spacing are shared
''' with the resize, arrange and drag-and-drop code. Events raised by Funkruf trigger reloads or
''' in-place updates of single vehicles, and daten_laden swaps which reload handler is attached.
''' With the edit checkbox ticked, tiles can be dragged to other grid cells, added from a tree and
''' grid picker, renamed or deleted; page mode writes these changes to FahrzeugKacheln. Tile context
''' menus pass status, location and FMS actions to Fahrzeuge and broadcast update messages through
''' Funkruf.DB_Update_Senden.
''' </summary>
<Serializable>
Public Class Fahrzeugpanel
    ''' <summary>
    ''' Selects how daten_laden fills the panel. none has no case there, so no reload handler is
    ''' attached and the panel keeps whatever tiles it already shows.
    ''' </summary>
    Public Enum e_parameter
        none
        where
        list
        page
        einsatz
    End Enum

    ''' <summary>
    ''' Text appended verbatim after "where" in Fahrzeugliste_lesen_where, for example "Status =
    ''' '2'". It must be a complete, non-empty condition; an empty value leaves the statement ending
    ''' in "where ;".
    ''' </summary>
    Private p_where As String
    <System.ComponentModel.DefaultValue(1.0F)> _
    <System.ComponentModel.Description("Where-Klause der Abfrage")> _
    Public Property Where As String
        Get
            Return p_where
        End Get
        Set(ByVal value As String)
            ' Setting the value only stores it and does not reload; the new condition takes effect
            ' on the next daten_laden or Update_Fahrzeuge event.
            If p_where <> value Then
                p_where = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Call signs for list mode as given by the caller; Fahrzeugliste_lesen_list reads the
    ''' Fahrzeugliste_Load field, which the setter below points at the same list object.
    ''' </summary>
    Private p_list As List(Of String) = New List(Of String)
    <System.ComponentModel.DefaultValue(1.0F)> _
    <System.ComponentModel.Description("Liste mit Funkrufnamen")> _
    Public Property List As List(Of String)
        Get
            Return p_list
        End Get
        Set(ByVal value As List(Of String))
            ' Both fields hold the same list object afterwards, so a later Clear on
            ' Fahrzeugliste_Load also empties what this getter returns.
            p_list = value
            Fahrzeugliste_Load = value
        End Set
    End Property

    ''' <summary>
    ''' SiteID of the stored layout; it is concatenated unquoted into the FahrzeugKacheln queries,
    ''' so it must be numeric text. Empty or Nothing disables page loading and all layout writes in
    ''' the drop handler.
    ''' </summary>
    Private p_page As String
    <System.ComponentModel.DefaultValue(1.0F)> _
    <System.ComponentModel.Description("Vordefinierte Ansicht laden")> _
    Public Property Page As String
        Get
            Return p_page
        End Get
        Set(ByVal value As String)
            ' As with Where, a new value only takes effect on the next reload.
            If p_page <> value Then
                p_page = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' ENR of the deployment row whose Fahrzeuge column supplies the call signs in einsatz mode; it
    ''' is concatenated unquoted into the query.
    ''' </summary>
    Private p_einsatz As String
    <System.ComponentModel.DefaultValue(1.0F)> _
    <System.ComponentModel.Description("Übernahme der Fahrzeuge aus Einsatz")> _
    Public Property Einsatz As String
        Get
            Return p_einsatz
        End Get
        Set(ByVal value As String)
            If p_einsatz <> value Then
                p_einsatz = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The mode that decides which loader and which event handler daten_laden uses.
    ''' </summary>
    Private p_e_parameter As e_parameter
    <System.ComponentModel.DefaultValue(1.0F)> _
    <System.ComponentModel.Description("Parameter")> _
    Public Property parameter As e_parameter
        Get
            Return p_e_parameter
        End Get
        Set(ByVal value As e_parameter)
            ' Assigning the current mode again does not reload. Because a change reloads at once,
            ' callers set Where, List, Page or Einsatz before setting parameter; otherwise the
            ' first load runs with the old values.
            If p_e_parameter <> value Then
                p_e_parameter = value
                daten_laden()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Permission flag, separate from the Bearbeiten_CB checkbox: moving tiles needs only the
    ''' checkbox, while the edit context menu, the picker panel and the layout writes in the drop
    ''' handler need both this flag and the checkbox (the writes also need a Page).
    ''' </summary>
    Private p_bearbeiten As Boolean = False
    <System.ComponentModel.DefaultValue(1.0F)> _
    <System.ComponentModel.Description("Bearbeitung aktiviert")> _
    Public Property bearbeiten As Boolean
        Get
            Return p_bearbeiten
        End Get
        Set(ByVal value As Boolean)
            If p_bearbeiten <> value Then
                p_bearbeiten = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only toggles Control_PNL visibility; loading and tile handling are unaffected.
    ''' </summary>
    Private p_GUI_V As Boolean = True
    <System.ComponentModel.DefaultValue(1.0F)> _
    <System.ComponentModel.Description("GUI sichtbar")> _
    Public Property GUI As Boolean
        Get
            Return p_GUI_V
        End Get
        Set(ByVal value As Boolean)
            If p_GUI_V <> value Then
                p_GUI_V = value
                Control_PNL.Visible = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' One vehicle as read from the database or taken from the picker grid. point is the 1-based
    ''' grid cell; where and list mode pass none, so it stays Point(0,0), IsEmpty is True, and
    ''' Fahrzeuge_laden flows such tiles left to right instead.
    ''' </summary>
    Class Fahrzeug_Status
        Public FMS As String
        ''' <summary>
        ''' Holds the tile's FahrzeugKacheln row ID in page mode, the vehicle row ID in the other
        ''' modes, and "NEW" for a dropped tile until the inserted row's ID is read back.
        ''' </summary>
        Public ID As String
        Public Funkruf As String
        Public Typ As String
        Public Status As String
        Public bos As String
        Public Stärke As String
        Public Standort As String
        Public point As Point
        Public Sub New(p_ID As String, p_Funkrufname As String, p_Typ As String, p_Status As String, p_BOS As String, p_Stärke As String, p_Standort As String, p_fms As String, Optional p_Point As Point = Nothing)
            ID = p_ID
            Funkruf = p_Funkrufname
            Typ = p_Typ
            Status = p_Status
            bos = p_BOS
            Stärke = p_Stärke
            Standort = p_Standort
            FMS = p_fms
            point = p_Point
        End Sub
    End Class
    ''' <summary>
    ''' Rebuilt from scratch by every loader and turned into controls by Fahrzeuge_laden;
    ''' Fahrzeug_aktualisieren changes entries in place, and the drop and delete handlers add and
    ''' remove single entries.
    ''' </summary>
    Private FZliste As List(Of Fahrzeug_Status) = New List(Of Fahrzeug_Status)

    '########################Labels###########################################################
    Class Info_Lable
        ''' <summary>
        ''' ID follows the same rule as in Fahrzeug_Status: the FahrzeugKacheln row ID, or "NEW"
        ''' until the insert in the drop handler has returned it.
        ''' </summary>
        Public ID As String
        Public lbl_Name As String
        Public point As Point
        Public Sub New(p_ID As String, p_Name As String, Optional p_Point As Point = Nothing)
            ID = p_ID
            lbl_Name = p_Name
            point = p_Point
        End Sub
    End Class
    ''' <summary>
    ''' Only Fahrzeugliste_lesen_page clears and fills this list, but Fahrzeuge_laden draws whatever
    ''' it holds in every mode.
    ''' </summary>
    Private LBLliste As List(Of Info_Lable) = New List(Of Info_Lable)
    '##########################################################################################
    Private Fahrzeugliste_Load As List(Of String) = New List(Of String)

    ''' <summary>
    ''' One connection, command and reader are shared by every method. Each database step closes
    ''' before opening, because Open on an already open OleDbConnection throws. Parameters are
    ''' cleared around each query so that leftovers are not bound to the next statement's
    ''' placeholders.
    ''' </summary>
    Dim con As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim reader As OleDb.OleDbDataReader

    ''' <summary>
    ''' InitializeComponent runs first because the following steps use designer controls. The
    ''' connection string is set before daten_laden. At this point p_e_parameter is still none, so
    ''' daten_laden only detaches handlers and loads nothing.
    ''' </summary>
    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Handlers on Funkruf events; Fahrzeugpanel_Disposed detaches them again together with the
        ' mode-specific reload handlers.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Update_Fahrzeug, AddressOf Fahrzeug_aktualisieren
        db_connection()
        Fahrzeug_PNL.AutoScroll = True
        daten_laden()
    End Sub

    ''' <summary>
    ''' Removes every handler daten_laden may have attached, whatever the current mode.
    ''' RemoveHandler for a delegate that is not attached does nothing, so removing all of them
    ''' needs no check.
    ''' </summary>
    Private Sub Fahrzeugpanel_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Update_Fahrzeug, AddressOf Fahrzeug_aktualisieren
        RemoveHandler Funkruf.Update_Fahrzeuge, AddressOf Fahrzeugliste_lesen_where
        RemoveHandler Funkruf.Update_Fahrzeuge, AddressOf Fahrzeugliste_lesen_list
        RemoveHandler Funkruf.Update_Fahrzeuge, AddressOf Fahrzeugliste_lesen_page
        RemoveHandler Funkruf.Update_Einsätze, AddressOf Fahrzeugliste_lesen_einsatz
    End Sub

    ''' <summary>
    ''' The handler added for the current mode stays attached until the mode changes or the control
    ''' is disposed. Handlers of earlier modes are removed first.
    ''' </summary>
    Public Sub daten_laden()
        ' Removing before adding keeps at most one reload handler attached. If daten_laden runs
        ' twice in the same mode without this, the handler would be registered twice and each
        ' event would reload twice.
        RemoveHandler Funkruf.Update_Fahrzeuge, AddressOf Fahrzeugliste_lesen_where
        RemoveHandler Funkruf.Update_Fahrzeuge, AddressOf Fahrzeugliste_lesen_list
        RemoveHandler Funkruf.Update_Fahrzeuge, AddressOf Fahrzeugliste_lesen_page
        RemoveHandler Funkruf.Update_Einsätze, AddressOf Fahrzeugliste_lesen_einsatz
        ' Each case attaches its reload handler and loads once at once. Only the page case touches
        ' Anpassen_BTN, and no case makes it visible again, so after page mode it stays hidden.
        Select Case p_e_parameter
            Case e_parameter.where
                Bearbeiten_CB.Visible = True
                AddHandler Funkruf.Update_Fahrzeuge, AddressOf Fahrzeugliste_lesen_where
                Fahrzeugliste_lesen_where()
            Case e_parameter.list
                Bearbeiten_CB.Visible = True
                AddHandler Funkruf.Update_Fahrzeuge, AddressOf Fahrzeugliste_lesen_list
                Fahrzeugliste_lesen_list()
            Case e_parameter.page
                Bearbeiten_CB.Visible = True
                Anpassen_BTN.Visible = False
                AddHandler Funkruf.Update_Fahrzeuge, AddressOf Fahrzeugliste_lesen_page
                Fahrzeugliste_lesen_page()
            ' This mode listens to Update_Einsätze, not Update_Fahrzeuge, so changes of single
            ' vehicles reach it only through Fahrzeug_aktualisieren.
            Case e_parameter.einsatz
                Bearbeiten_CB.Visible = True
                AddHandler Funkruf.Update_Einsätze, AddressOf Fahrzeugliste_lesen_einsatz
                Fahrzeugliste_lesen_einsatz()
        End Select
    End Sub

    ''' <summary>
    ''' Called at construction and on every update_DB_Pfad event. Changing ConnectionString requires
    ''' a closed connection, which holds between calls because every database step closes it when
    ''' done.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    ''' <summary>
    ''' FZ is a semicolon-separated list of call signs; for example "A;B" gives two queries. Each
    ''' row found updates the matching FZliste entry and tile in place without rebuilding the panel,
    ''' so positions and other tiles stay as they are. A call sign with no row changes nothing.
    ''' </summary>
    Public Sub Fahrzeug_aktualisieren(FZ As String)
        Dim t = Split(FZ, ";")
        Dim Status As String = ""
        Dim Stärke As String = ""
        Dim Standort As String = ""
        Dim fms As String = ""

        For Each id In t
            ' Only the value is parameterised; the table name comes from Einsatz_aktuell. OleDb
            ' binds ? placeholders by position, so the parameter name does not matter, only the
            ' order.
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge  where Funkruf = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Funkruf", id)
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader
            ' The reader has already been created with the value, so the parameters can be cleared
            ' for the next use of the shared command.
            cmd.Parameters.Clear()
            Do While reader.Read
                Status = reader.Item("Status").ToString
                Stärke = reader.Item("Besatzung").ToString
                Standort = reader.Item("Standort").ToString
                fms = reader.Item("FMSAuswertung").ToString
                ' Exit For stops at the first match, so if the same call sign appears twice, only
                ' the first entry and the first tile are updated.
                For Each pi In FZliste
                    If pi.Funkruf = id Then
                        pi.Stärke = Stärke
                        pi.Status = Status
                        pi.Standort = Standort
                        pi.FMS = fms
                        Exit For
                    End If
                Next
                For Each pi In Fahrzeug_PNL.Controls
                    ' CType assumes every child of Fahrzeug_PNL is a Fahrzeugpanel_Fahrzeug, which
                    ' holds because only that type is ever added. The UC_Typ test keeps labels
                    ' whose text equals a call sign from being changed.
                    If CType(pi, Fahrzeugpanel_Fahrzeug).UC_Typ = "FZ" And CType(pi, Fahrzeugpanel_Fahrzeug).Funkrufname = id Then
                        CType(pi, Fahrzeugpanel_Fahrzeug).Stärke = Stärke
                        CType(pi, Fahrzeugpanel_Fahrzeug).Status = Status
                        CType(pi, Fahrzeugpanel_Fahrzeug).Standort = Standort
                        ' An FMS value other than the three listed leaves the tile's previous fms
                        ' setting unchanged.
                        Select Case fms
                            Case "ja"
                                CType(pi, Fahrzeugpanel_Fahrzeug).fms = Fahrzeugpanel_Fahrzeug.fms_status.ja
                            Case "Fragen"
                                CType(pi, Fahrzeugpanel_Fahrzeug).fms = Fahrzeugpanel_Fahrzeug.fms_status.Fragen
                            Case "nein"
                                CType(pi, Fahrzeugpanel_Fahrzeug).fms = Fahrzeugpanel_Fahrzeug.fms_status.nein
                        End Select
                        CType(pi, Fahrzeugpanel_Fahrzeug).Refresh()
                        Exit For
                    End If
                Next
            Loop
            reader.Close()
            con.Close()
        Next
    End Sub

    ''' <summary>
    ''' Where mode: every row matching the condition becomes a tile, with no stored positions, so
    ''' Fahrzeuge_laden flows them in reader order.
    ''' </summary>
    Public Sub Fahrzeugliste_lesen_where()
        FZliste.Clear()
        ' For example, Where = "Status = '2'" gives "select * from <Einsatz_aktuell>_Fahrzeuge
        ' where Status = '2';".
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge  where " & Where & ";"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            ' reader!ID is late-bound access to the column, the same as reader("ID"). No Point is
            ' passed, so the tile is flowed.
            FZliste.Add(New Fahrzeug_Status(reader!ID.ToString,
                                            reader!Funkruf.ToString,
                                            reader!Typ.ToString,
                                            reader!Status.ToString,
                                            reader!BOSTYP.ToString,
                                            reader!Besatzung.ToString,
                                            reader!Standort.ToString,
                                            reader!FMSAuswertung.ToString
                                            ))
        Loop
        reader.Close()
        con.Close()
        Fahrzeuge_laden()
    End Sub

    ''' <summary>
    ''' List mode: one query per call sign, so tiles appear in list order. A name with no row is
    ''' skipped, and a name that matches several rows adds all of them.
    ''' </summary>
    Public Sub Fahrzeugliste_lesen_list()
        FZliste.Clear()
        For Each eintrag In Fahrzeugliste_Load
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge  where Funkruf = ?;"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Funkruf", eintrag)
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader
            cmd.Parameters.Clear()
            Do While reader.Read
                FZliste.Add(New Fahrzeug_Status(reader!ID.ToString,
                                            reader!Funkruf.ToString,
                                            reader!Typ.ToString,
                                            reader!Status.ToString,
                                            reader!BOSTYP.ToString,
                                            reader!Besatzung.ToString,
                                            reader!Standort.ToString,
                                            reader!FMSAuswertung.ToString
                                            ))
            Loop
            reader.Close()
            con.Close()
        Next
        Fahrzeuge_laden()
    End Sub

    ''' <summary>
    ''' Comparing a String with Nothing using = treats Nothing as "", so both an unset and an empty
    ''' Page exit here, leaving FZliste and the tiles unchanged.
    ''' </summary>
    Public Sub Fahrzeugliste_lesen_page()
        If Page = Nothing Then Exit Sub
        FZliste.Clear()
        'FahrzeugKacheln
        cmd.CommandText = "SELECT FahrzeugKacheln.Typ, " &
                           "FahrzeugKacheln.Bezeichnung, " &
                           "FahrzeugKacheln.x, " &
                           "FahrzeugKacheln.y, " &
                            " [" & Einsatz_aktuell & "_Fahrzeuge].Typ, " &
                           "  [" & Einsatz_aktuell & "_Fahrzeuge].Standort, " &
                           " [" & Einsatz_aktuell & "_Fahrzeuge].Besatzung, " &
                           "[" & Einsatz_aktuell & "_Fahrzeuge].Status, " &
                           "[" & Einsatz_aktuell & "_Fahrzeuge].BOSTyp, " &
                           "FahrzeugKacheln.SiteID, * " &
                           "FROM FahrzeugKacheln LEFT JOIN [" & Einsatz_aktuell & "_Fahrzeuge] ON FahrzeugKacheln.Bezeichnung = [" & Einsatz_aktuell & "_Fahrzeuge].Funkruf " &
                           "WHERE ((FahrzeugKacheln.SiteID)=" & Page & " and (FahrzeugKacheln.Typ)='FZ');"

        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            ' The ID is taken from FahrzeugKacheln, not from the vehicle table, so tile.Tag later
            ' holds the layout row ID that the update and delete statements use. Typ is read
            ' table-qualified because both joined tables have that column.
            FZliste.Add(New Fahrzeug_Status(reader("FahrzeugKacheln.ID").ToString,
                                            reader!Funkruf.ToString,
                                            reader(Einsatz_aktuell & "_Fahrzeuge.Typ").ToString,
                                            reader!Status.ToString,
                                            reader!BOSTyp.ToString,
                                            reader!Besatzung.ToString,
                                            reader!Standort.ToString,
                                            reader!FMSAuswertung.ToString,
                                            New Point(CInt(reader!x), CInt(reader!y))
                                            ))
        Loop
        reader.Close()
        con.Close()

        'Labels
        LBLliste.Clear()
        ' Labels are the FahrzeugKacheln rows of the same page with Typ 'LBL'; their Bezeichnung
        ' is the displayed text.
        cmd.CommandText = "SELECT ID, Bezeichnung, x, y FROM FahrzeugKacheln WHERE (SiteID=" & Page & " and Typ='LBL');"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            LBLliste.Add(New Info_Lable(reader!ID.ToString, reader!Bezeichnung.ToString, New Point(CInt(reader!x), CInt(reader!y))))
        Loop
        reader.Close()
        con.Close()
        Fahrzeuge_laden()
    End Sub


    ''' <summary>
    ''' Einsatz mode reads the comma-separated Fahrzeuge column of the deployment row and reuses
    ''' list mode. If several rows match, the last one read wins.
    ''' </summary>
    Public Sub Fahrzeugliste_lesen_einsatz()
        Fahrzeugliste_Load.Clear()
        Dim t As String = ""
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz  where ENR =" & Einsatz & ";"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            t = reader.Item("Fahrzeuge").ToString
        Loop
        reader.Close()
        con.Close()
        ' For example "A,B" becomes ["A","B"], but "A, B" keeps the space, giving " B". With no
        ' row, t stays "" and the split yields a single empty entry, which the list query looks up
        ' like any other name.
        Fahrzeugliste_Load = t.Split(",").ToList
        Fahrzeugliste_lesen_list()
    End Sub

    ' Schiebt alle Kacheln so zurecht, das die nebeneinander stehen
    Private Sub Anpassen_BTN_Click(sender As Object, e As EventArgs) Handles Anpassen_BTN.Click
        ' Reflows every tile in Controls order, overwriting each tile's point. Nothing is written
        ' to the database, so in page mode the stored layout is unchanged. For example, with width
        ' 150, gap 5 and a client width of 500, tiles land at X 5, 160 and 315; then 470+150 ≥ 490
        ' wraps to the next row at Y 60.
        Dim kachelPos As Point = New Point(PNL_Abstand_x, PNL_Abstand_y)
        Dim posx As Integer = 1
        Dim posy As Integer = 1
        For Each conrol As Control In Fahrzeug_PNL.Controls
            conrol.Location = kachelPos
            CType(conrol, Fahrzeugpanel_Fahrzeug).point = New Point(posx, posy)
            kachelPos.X += PNL_Breite + PNL_Abstand_x
            posx += 1
            If kachelPos.X + PNL_Breite >= Fahrzeug_PNL.ClientSize.Width - 10 Then
                kachelPos.X = PNL_Abstand_x
                kachelPos.Y += PNL_Höhe + PNL_Abstand_y
                posy += 1
                posx = 1
                Fahrzeug_PNL.Height = kachelPos.Y
            End If
        Next
        ' The final height is the last row's Y plus one tile and one gap; the per-row assignment
        ' inside the loop is overwritten here.
        Fahrzeug_PNL.Height = kachelPos.Y + PNL_Höhe + PNL_Abstand_y
        Fahrzeug_PNL.Invalidate()
    End Sub


    ''' <summary>
    ''' Recomputes the tile size for the current texts and visibility boxes, then places every tile
    ''' by its stored point. Scrolling to the origin first makes Location values match unscrolled
    ''' layout coordinates; otherwise tiles would be offset by the current scroll position.
    ''' </summary>
    Public Sub Fahrzeug_Panel_größe_anpassen() Handles BOS_Visible.CheckedChanged, Typ_Visible.CheckedChanged, Stärke_Visible.CheckedChanged, Standort_Visible.CheckedChanged
        Fahrzeug_PNL.AutoScrollPosition = New Point(0, 0)
        Dim Schrift As Font = New Font("Arial", 10, FontStyle.Bold)
        Dim Font As Font = New Font("Arial", 8)
        Dim g As Graphics = CreateGraphics()
        ' Unlike Fahrzeuge_laden, the width starts again from 50 here, so tiles can also shrink.
        PNL_Breite = 50
        ' The width becomes the widest measured text plus 60 pixels. For example, a call sign
        ' measuring 95.4 px gives 155.4, which is stored as 155 in the Integer field.
        For Each Box As Fahrzeugpanel_Fahrzeug In Fahrzeug_PNL.Controls
            Dim len1 As SizeF = g.MeasureString(Box.Funkrufname, Schrift)
            If len1.Width + 60 > PNL_Breite Then PNL_Breite = len1.Width + 60
            Dim len2 As SizeF = g.MeasureString(Box.Typ, Font)
            If len2.Width + 60 > PNL_Breite Then PNL_Breite = len2.Width + 60
            Dim len3 As SizeF = g.MeasureString(Box.Standort, Font)
            If len3.Width + 60 > PNL_Breite Then PNL_Breite = len3.Width + 60
        Next
        g.Dispose()
        Schrift.Dispose()
        Font.Dispose()
        ' CInt(True) is -1 in VB, hence Math.Abs. Each ticked box adds 10 pixels; for example, BOS
        ' and Typ ticked gives 30 + 2 × 10 = 50.
        PNL_Höhe = 30 + (Math.Abs(CInt(BOS_Visible.Checked)) + Math.Abs(CInt(Stärke_Visible.Checked)) + Math.Abs(CInt(Typ_Visible.Checked)) + Math.Abs(CInt(Standort_Visible.Checked))) * 10
        For Each FZ As Control In Fahrzeug_PNL.Controls
            FZ.Size = New Size(PNL_Breite, PNL_Höhe)
            CType(FZ, Fahrzeugpanel_Fahrzeug).Stärke_Visible = Stärke_Visible.Checked
            CType(FZ, Fahrzeugpanel_Fahrzeug).Typ_Visible = Typ_Visible.Checked
            CType(FZ, Fahrzeugpanel_Fahrzeug).BOS_Visible = BOS_Visible.Checked
            CType(FZ, Fahrzeugpanel_Fahrzeug).Standort_Visible = Standort_Visible.Checked
            ' Cell (x, y) maps to PNL_Abstand + (n − 1) × (size + PNL_Abstand); for example, point
            ' (3, 2) with 150×50 tiles gives (315, 60).
            CType(FZ, Fahrzeugpanel_Fahrzeug).Location = New Point(PNL_Abstand_x + (CType(FZ, Fahrzeugpanel_Fahrzeug).point.X - 1) * (PNL_Breite + PNL_Abstand_x), PNL_Abstand_y + (CType(FZ, Fahrzeugpanel_Fahrzeug).point.Y - 1) * (PNL_Höhe + PNL_Abstand_y))
        Next
        background_panel_größe_anpassen()
    End Sub

    ''' <summary>
    ''' With editing on, AutoScrollMargin adds one empty cell of scrollable room right of and below
    ''' the outermost tiles, giving space to drop a tile that extends the grid; with editing off the
    ''' margin is removed.
    ''' </summary>
    Public Sub background_panel_größe_anpassen()
        Dim PNL_x As Integer
        Dim PNL_y As Integer
        For Each Box As Control In Fahrzeug_PNL.Controls
            If CType(Box, Fahrzeugpanel_Fahrzeug).point.X > PNL_x Then PNL_x = CType(Box, Fahrzeugpanel_Fahrzeug).point.X
            If CType(Box, Fahrzeugpanel_Fahrzeug).point.Y > PNL_y Then PNL_y = CType(Box, Fahrzeugpanel_Fahrzeug).point.Y
        Next
        If Bearbeiten_CB.Checked Then
            Fahrzeug_PNL.AutoScrollMargin = New Size(PNL_Breite + PNL_Abstand_x, PNL_Höhe + PNL_Abstand_y)
        Else
            Fahrzeug_PNL.AutoScrollMargin = New Size(0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Tile size and spacing shared by layout, resize, arrange and drop code; a change here shifts
    ''' every computed position. They start at 150×50 with 5-pixel gaps until resizing changes them.
    ''' </summary>
    Dim PNL_Breite As Integer = 150
    Dim PNL_Höhe As Integer = 50
    Dim PNL_Abstand_x As Integer = 5
    Dim PNL_Abstand_y As Integer = 5
    ''' <summary>
    ''' Cursor image of the dragged tile, created at drag start and disposed once DoDragDrop
    ''' returns. dragtype is the data format key that the drag-enter and drop handlers look up.
    ''' </summary>
    Dim dragcursor As Cursor
    Dim dragtype As Type


    ''' <summary>
    ''' Disposing a child control removes it from Controls, so the loop shrinks the collection until
    ''' it is empty; the Clear that follows finds nothing left.
    ''' </summary>
    Public Sub Fahrzeuge_laden()
        Do While Me.Fahrzeug_PNL.Controls.Count > 0
            Me.Fahrzeug_PNL.Controls(0).Dispose()
        Loop
        Me.Fahrzeug_PNL.Controls.Clear()
        Dim Schrift As Font = New Font("Arial", 10, FontStyle.Bold)
        Dim Font As Font = New Font("Arial", 8)
        Dim g As Graphics = CreateGraphics()
        ' The width here starts from the current PNL_Breite and can only grow across loads; only
        ' Fahrzeug_Panel_größe_anpassen shrinks it again.
        For Each FZ In FZliste
            Dim len1 As SizeF = g.MeasureString(FZ.Funkruf, Schrift)
            If len1.Width + 60 > PNL_Breite Then PNL_Breite = len1.Width + 60
            Dim len2 As SizeF = g.MeasureString(FZ.Typ, Font)
            If len2.Width + 60 > PNL_Breite Then PNL_Breite = len2.Width + 60
            Dim len3 As SizeF = g.MeasureString(FZ.Standort, Font)
            If len3.Width + 60 > PNL_Breite Then PNL_Breite = len3.Width + 60
        Next

        For Each LBL In LBLliste
            Dim len1 As SizeF = g.MeasureString(LBL.lbl_Name, Schrift)
            If len1.Width + 60 > PNL_Breite Then
                PNL_Breite = len1.Width + 60
            End If
        Next
        g.Dispose()
        Schrift.Dispose()
        Font.Dispose()

        ' Flow counters for tiles without a stored cell. They advance for every tile, placed or
        ' not, and label tiles continue from where the vehicles stopped.
        Dim posx As Integer = 1
        Dim posy As Integer = 1
        For Each FZ In FZliste
            Dim cobox As New Fahrzeugpanel_Fahrzeug
            If FZ.point.IsEmpty = False Then
                cobox.point = FZ.point
                cobox.Location = New Point(PNL_Abstand_x + (FZ.point.X - 1) * (PNL_Breite + PNL_Abstand_x), PNL_Abstand_y + (FZ.point.Y - 1) * (PNL_Höhe + PNL_Abstand_y))
            Else
                cobox.point = New Point(posx, posy)
                cobox.Location = New Point(PNL_Abstand_x + (posx - 1) * (PNL_Breite + PNL_Abstand_x), PNL_Abstand_y + (posy - 1) * (PNL_Höhe + PNL_Abstand_y))
            End If
            cobox.UC_Typ = "FZ"
            ' Tag carries the ID used later to find this tile's FZliste entry and, in page mode,
            ' its FahrzeugKacheln row.
            cobox.Tag = FZ.ID
            cobox.Funkrufname = FZ.Funkruf
            cobox.Typ = FZ.Typ
            cobox.Stärke = FZ.Stärke
            cobox.Status = FZ.Status
            cobox.Standort = FZ.Standort
            cobox.BOS = FZ.bos
            cobox.Stärke_Visible = Me.Stärke_Visible.Checked
            cobox.Typ_Visible = Me.Typ_Visible.Checked
            cobox.BOS_Visible = Me.BOS_Visible.Checked
            cobox.Standort_Visible = Me.Standort_Visible.Checked
            ' FMS texts other than "ja", "Fragen" and "nein" leave the tile's default fms value.
            Select Case FZ.FMS
                Case "ja"
                    cobox.fms = Fahrzeugpanel_Fahrzeug.fms_status.ja
                Case "Fragen"
                    cobox.fms = Fahrzeugpanel_Fahrzeug.fms_status.Fragen
                Case "nein"
                    cobox.fms = Fahrzeugpanel_Fahrzeug.fms_status.nein
            End Select
            cobox.Size = New Size(PNL_Breite, PNL_Höhe)
            AddHandler cobox.MouseDown, AddressOf childs_MouseDown
            Fahrzeug_PNL.Controls.Add(cobox)

            posx += 1
            ' Wraps when the next cell's right edge would reach within 10 pixels of the client
            ' width, the same rule that Anpassen_BTN_Click uses.
            If (PNL_Abstand_x + (posx - 1) * (PNL_Breite + PNL_Abstand_x) + PNL_Breite) >= Fahrzeug_PNL.ClientSize.Width - 10 Then
                posy += 1
                posx = 1
            End If
        Next
        For Each LBL In LBLliste
            Dim cobox As New Fahrzeugpanel_Fahrzeug
            cobox.Tag = LBL.ID
            cobox.UC_Typ = "LBL"
            ' Comparing with Nothing compares with Point(0,0), which matches the IsEmpty test used
            ' for vehicles.
            If LBL.point <> Nothing Then
                cobox.point = LBL.point
                cobox.Location = New Point(PNL_Abstand_x + (LBL.point.X - 1) * (PNL_Breite + PNL_Abstand_x), PNL_Abstand_y + (LBL.point.Y - 1) * (PNL_Höhe + PNL_Abstand_y))
            Else
                cobox.point = New Point(posx, posy)
                cobox.Location = New Point(PNL_Abstand_x + (posx - 1) * (PNL_Breite + PNL_Abstand_x), PNL_Abstand_y + (posy - 1) * (PNL_Höhe + PNL_Abstand_y))
            End If
            cobox.Funkrufname = LBL.lbl_Name
            cobox.Size = New Size(PNL_Breite, PNL_Höhe)
            AddHandler cobox.MouseDown, AddressOf childs_MouseDown
            Fahrzeug_PNL.Controls.Add(cobox)

            posx += 1
            If (PNL_Abstand_x + (posx - 1) * (PNL_Breite + PNL_Abstand_x) + PNL_Breite) >= Fahrzeug_PNL.ClientSize.Width - 10 Then
                posy += 1
                posx = 1
            End If
        Next
        Fahrzeug_PNL.Invalidate()
        background_panel_größe_anpassen()
    End Sub

    ''' <summary>
    ''' Left button in edit mode starts a move drag; right button chooses the context menu for this
    ''' click. With editing off, vehicles get FahrzeugStrip and labels none; with editing on,
    ''' EDIT_Strip appears only if bearbeiten is set, and Umbenennen is offered only for labels.
    ''' </summary>
    Private Sub childs_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Bearbeiten_CB.Checked = True And e.Button = MouseButtons.Left Then
            Dim cw As Control = DirectCast(sender, Control)
            Using cursorBitmap As New Bitmap(cw.Width, cw.Height)
                cw.DrawToBitmap(cursorBitmap, New Rectangle(Point.Empty, cw.Size))
                Me.dragcursor = New Cursor(cursorBitmap.GetHicon)
            End Using
            Me.dragtype = cw.GetType
            ' DoDragDrop returns only after the drop or cancel has been handled, so the cursor is
            ' disposed after the drop handler has run.
            Me.Fahrzeug_PNL.DoDragDrop(cw, DragDropEffects.Move)
            Me.dragcursor.Dispose()

        ElseIf Bearbeiten_CB.Checked = False And e.Button = MouseButtons.Right Then
            Dim p = DirectCast(sender, Fahrzeugpanel_Fahrzeug)
            If p.UC_Typ = "FZ" Then
                p.ContextMenuStrip = FahrzeugStrip
            Else
                p.ContextMenuStrip = Nothing
            End If


        ElseIf Bearbeiten_CB.Checked = True And e.Button = MouseButtons.Right Then
            Dim p = DirectCast(sender, Fahrzeugpanel_Fahrzeug)

            If bearbeiten Then
                If p.UC_Typ = "LBL" Then
                    UmbenennenToolStripMenuItem.Visible = True
                Else
                    UmbenennenToolStripMenuItem.Visible = False
                End If
                p.ContextMenuStrip = EDIT_Strip
            Else
                p.ContextMenuStrip = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' GiveFeedback goes to the drag source, and both drag starts call DoDragDrop on Fahrzeug_PNL,
    ''' so the panel handles it and shows the tile image as the cursor.
    ''' </summary>
    Private Sub Panel1_GiveFeedback(ByVal sender As Object,
                                    ByVal e As GiveFeedbackEventArgs) _
                                    Handles Fahrzeug_PNL.GiveFeedback
        e.UseDefaultCursors = False
        Cursor.Current = Me.dragcursor
    End Sub

    Private Sub Panel1_DragEnter(ByVal sender As Object,
                                 ByVal e As DragEventArgs) _
                                 Handles Fahrzeug_PNL.DragEnter
        ' Accepts only data stored under the type captured at drag start, so tiles from this
        ' control can be dropped here and other drag data cannot.
        If e.AllowedEffect = DragDropEffects.Move AndAlso
                e.Data.GetDataPresent(Me.dragtype) Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    ''' <summary>
    ''' Converts the drop point into a grid cell and snaps to it only within 30 % of a cell edge;
    ''' otherwise nothing happens. An existing tile is moved (and its row updated in page mode); a
    ''' "NEW" tile from the picker is added and inserted.
    ''' </summary>
    Private Sub Fahrzeug_PNL_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles Fahrzeug_PNL.DragDrop
        Dim cw As Fahrzeugpanel_Fahrzeug = DirectCast(e.Data.GetData(Me.dragtype), Fahrzeugpanel_Fahrzeug)
        Dim ziel As New Point()
        ' Mouse position in client coordinates plus the scroll offset (AutoScrollPosition is
        ' negative, hence Abs) gives content coordinates; half the tile size is subtracted so the
        ' tile centres under the pointer.
        ziel = New Point(Fahrzeug_PNL.PointToClient(New Point(e.X, e.Y)).X + Math.Abs(Fahrzeug_PNL.AutoScrollPosition.X) - cw.Width \ 2, Fahrzeug_PNL.PointToClient(New Point(e.X, e.Y)).Y + Math.Abs(Fahrzeug_PNL.AutoScrollPosition.Y) - cw.Height \ 2)
        Dim xnn As Double = (ziel.X) / (PNL_Breite + PNL_Abstand_x) + 1
        Dim ynn As Double = (ziel.Y) / (PNL_Höhe + PNL_Abstand_y) + 1
        Dim xn As Integer = (ziel.X) \ (PNL_Breite + PNL_Abstand_x) + 1
        Dim yn As Integer = (ziel.Y) \ (PNL_Höhe + PNL_Abstand_y) + 1
        ' Because xn already includes the +1, it is reduced by one here, giving the fractional
        ' part of the cell position. For a non-negative ziel it lies between 0 and 1.
        Dim xn_3 As Double = (ziel.X) / (PNL_Breite + PNL_Abstand_x) - (xn - 1)
        Dim yn_3 As Double = (ziel.Y) / (PNL_Höhe + PNL_Abstand_y) - (yn - 1)

        ' Worked example with a 155-pixel column: ziel.X 320 gives 2.06, xn 3 and fraction 0.06,
        ' so the tile snaps to column 3 at 315 plus the scroll offset. At ziel.X 400 the fraction
        ' 0.58 picks neither branch, and xnn stays 3.58. For ziel.X −20, integer division gives xn
        ' 1 and fraction −0.13, which also snaps to column 1.
        If xn_3 < 0.3 Then
            ziel.X = (xn - 1) * (PNL_Breite + PNL_Abstand_x) + PNL_Abstand_x + Fahrzeug_PNL.AutoScrollPosition.X
            xnn = xn
        ElseIf xn_3 > 0.7 Then
            xn += 1
            ziel.X = (xn - 1) * (PNL_Breite + PNL_Abstand_x) + PNL_Abstand_x + Fahrzeug_PNL.AutoScrollPosition.X
            xnn = xn
        End If

        If yn_3 < 0.3 Then
            ziel.Y = (yn - 1) * (PNL_Höhe + PNL_Abstand_y) + PNL_Abstand_y + Fahrzeug_PNL.AutoScrollPosition.Y
            ynn = yn
        ElseIf yn_3 > 0.7 Then
            yn += 1
            ziel.Y = (yn - 1) * (PNL_Höhe + PNL_Abstand_y) + PNL_Abstand_y + Fahrzeug_PNL.AutoScrollPosition.Y
            ynn = yn
        End If

        ' xnn equals xn only when a branch above snapped, so a drop in the middle third of a cell
        ' in either direction leaves and nothing moves.
        If Not (xnn Mod xn = 0 AndAlso ynn Mod yn = 0) Then Exit Sub
        ' Any tile already in the target cell blocks the drop, including the dragged tile itself,
        ' so dropping a tile on its own cell does nothing.
        For Each fz As Fahrzeugpanel_Fahrzeug In Fahrzeug_PNL.Controls
            If fz.point = New Point(xn, yn) Then Exit Sub
        Next

        ' For an existing tile only the control's point changes; its FZliste or LBLliste entry
        ' keeps the loaded point until the next reload.
        cw.point = New Point(xn, yn)
        cw.Location = ziel

        ' A "NEW" tile is added to the panel only inside this branch, so outside page mode with
        ' bearbeiten it is not shown after the drop.
        If Page <> "" And bearbeiten = True Then
            If cw.Tag.ToString = "NEW" Then
                If DGV_Fahrzeugauswahl.SelectedRows(0).Cells(0).Value.ToString = "Beschriftungsfeld" Then
                    LBLliste.Add(New Info_Lable("NEW", "Beschriftungsfeld", New Point(xn, yn)))
                    cw.UC_Typ = "LBL"
                Else
                    ' Picker columns are Funkruf, Typ, Status, BOSTyp, Besatzung, Standort and
                    ' FMSAuswertung, which matches the constructor order after the ID.
                    FZliste.Add(New Fahrzeug_Status("NEW", DGV_Fahrzeugauswahl.SelectedRows(0).Cells(0).Value.ToString,
                                                DGV_Fahrzeugauswahl.SelectedRows(0).Cells(1).Value.ToString,
                                                DGV_Fahrzeugauswahl.SelectedRows(0).Cells(2).Value.ToString,
                                                DGV_Fahrzeugauswahl.SelectedRows(0).Cells(3).Value.ToString,
                                                DGV_Fahrzeugauswahl.SelectedRows(0).Cells(4).Value.ToString,
                                                DGV_Fahrzeugauswahl.SelectedRows(0).Cells(5).Value.ToString,
                                                DGV_Fahrzeugauswahl.SelectedRows(0).Cells(6).Value.ToString,
                                                New Point(xn, yn)))
                    cw.UC_Typ = "FZ"
                End If
                AddHandler cw.MouseDown, AddressOf childs_MouseDown
                Fahrzeug_PNL.Controls.Add(cw)
                con.Close()
                con.Open()
                ' The values are bound by position, in the order of the column list.
                cmd.CommandText = "insert into FahrzeugKacheln (SiteID,Typ,Bezeichnung,x,y) VALUES(?,?,?,?,?);"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@SiteID", Page)
                cmd.Parameters.AddWithValue("@Typ", cw.UC_Typ)
                cmd.Parameters.AddWithValue("@Bezeichnung", cw.Funkrufname)
                cmd.Parameters.AddWithValue("@x", CStr(xn))
                cmd.Parameters.AddWithValue("@y", CStr(yn))
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()
                con.Open()
                ' The new row's ID is read back by its page and grid coordinates. If several rows
                ' match, the last one read wins.
                cmd.CommandText = "select ID from FahrzeugKacheln where SiteID=" & Page & " and x=" & CStr(xn) & " and y=" & CStr(yn) & ";"
                reader = cmd.ExecuteReader
                Do While reader.Read
                    cw.Tag = reader!ID.ToString
                Loop
                reader.Close()
                con.Close()
                If cw.UC_Typ = "LBL" Then
                    ' The entry is found by its cell, which the occupancy check above keeps unique
                    ' among tiles, and its "NEW" ID is replaced with the database ID so later
                    ' delete and rename calls find it.
                    LBLliste.Find(Function(xx) xx.point = cw.point).ID = cw.Tag.ToString
                Else
                    FZliste.Find(Function(xx) xx.point = cw.point).ID = cw.Tag.ToString
                End If

                ' Applies the current size and visibility settings to the new tile and re-places
                ' every tile at its cell.
                Fahrzeug_Panel_größe_anpassen()
            Else
                con.Close()
                con.Open()
                ' Moves store the new cell under the tile's FahrzeugKacheln ID, which is what Tag
                ' holds in page mode.
                cmd.CommandText = "update FahrzeugKacheln set " & "x = " & CStr(xn) & ", y = " & CStr(yn) & " where ID = " & cw.Tag.ToString & ";"
                cmd.ExecuteNonQuery()
                con.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Red marks edit mode. The picker is shown and its tree reloaded on each tick, but only with
    ''' bearbeiten and a page; unticking hides it. The scroll margin is recomputed either way.
    ''' </summary>
    Private Sub ReorderCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles Bearbeiten_CB.CheckedChanged
        If Bearbeiten_CB.Checked = True Then
            Bearbeiten_CB.BackColor = Color.Red
            If bearbeiten = True And Page <> "" Then
                PNL_FZ_ADD.Visible = True
                Fahrzeuge_TV_Laden()
            End If

        Else
            Bearbeiten_CB.BackColor = SystemColors.Control
            PNL_FZ_ADD.Visible = False
        End If
        background_panel_größe_anpassen()
    End Sub

    ''' <summary>
    ''' Builds the picker tree: a "Beschriftung" node keyed "LBL" for labels, then one node per
    ''' Stadt keyed "Stadt", each with child nodes keyed "Ortswehr". The node key is stored in Name
    ''' and read by TV_Fahrzeugauswahl_AfterSelect.
    ''' </summary>
    Public Sub Fahrzeuge_TV_Laden()
        TV_Fahrzeugauswahl.Nodes.Clear()
        TV_Fahrzeugauswahl.Nodes.Add("LBL", "Beschriftung")
        con.Open()
        cmd.CommandText = "select distinct Stadt from " & Einsatz_aktuell & "_Fahrzeuge  order by Stadt"
        reader = cmd.ExecuteReader
        Do While reader.Read
            TV_Fahrzeugauswahl.Nodes.Add("Stadt", reader!Stadt.ToString)
        Loop
        reader.Close()
        con.Close()
        ' This loop also visits the "Beschriftung" node and queries Ortswehr with that text as
        ' Stadt.
        For Each ortn As TreeNode In TV_Fahrzeugauswahl.Nodes
            con.Open()
            cmd.CommandText = "select distinct Ortswehr from " & Einsatz_aktuell & "_Fahrzeuge where Stadt = ? order by Ortswehr"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Stadt", ortn.Text)
            reader = cmd.ExecuteReader
            cmd.Parameters.Clear()
            Do While reader.Read
                ortn.Nodes.Add("Ortswehr", reader!Ortswehr.ToString)
            Loop
            reader.Close()
            con.Close()
        Next
    End Sub
    Private Sub TV_Fahrzeugauswahl_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TV_Fahrzeugauswahl.AfterSelect
        DGV_Fahrzeugauswahl.Rows.Clear()
        ' selection starts as the node key and is replaced by a WHERE clause for Stadt and
        ' Ortswehr nodes. For the "LBL" key, a single "Beschriftungsfeld" row is added instead,
        ' which the drop and mouse-down code recognise as a label.
        Dim selection As String = TV_Fahrzeugauswahl.SelectedNode.Name
        ' Parameters are added only conditionally, so they are cleared first to drop any left over
        ' on the shared command.
        cmd.Parameters.Clear()
        If TV_Fahrzeugauswahl.SelectedNode.Name = "Stadt" Then
            selection = " where Stadt = ?"
            cmd.Parameters.AddWithValue("@Stadt", TV_Fahrzeugauswahl.SelectedNode.Text)
        End If
        If TV_Fahrzeugauswahl.SelectedNode.Name = "Ortswehr" Then
            selection = " where Ortswehr = ?"
            cmd.Parameters.AddWithValue("@Ortswehr", TV_Fahrzeugauswahl.SelectedNode.Text)
        End If
        If selection = "LBL" Then
            DGV_Fahrzeugauswahl.Rows.Add("Beschriftungsfeld", "", "", "", "", "", "")
            Exit Sub
        End If
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge " & selection & " order by Funkruf"
        reader = cmd.ExecuteReader
        cmd.Parameters.Clear()
        Do While reader.Read
            DGV_Fahrzeugauswahl.Rows.Add(reader.Item("Funkruf"),
                                         reader.Item("Typ").ToString,
                                         reader.Item("Status").ToString,
                                         reader.Item("BOSTyp").ToString,
                                         reader.Item("Besatzung").ToString,
                                         reader.Item("Standort").ToString,
                                         reader.Item("FMSAuswertung").ToString)
        Loop
        reader.Close()
        con.Close()
    End Sub

    Private Sub LV_Fahrzeugauswahl_MouseDown(sender As Object, e As MouseEventArgs) Handles DGV_Fahrzeugauswahl.MouseDown
        ' Starts a drag of a new tile built from the picker row under the pointer. It requires
        ' edit mode and exactly one selected row.
        If Bearbeiten_CB.Checked = True And e.Button = MouseButtons.Left And DGV_Fahrzeugauswahl.SelectedRows.Count = 1 Then
            Dim Neue_kachel As New Fahrzeugpanel_Fahrzeug

            Dim hti As DataGridView.HitTestInfo = DGV_Fahrzeugauswahl.HitTest(e.X, e.Y)
            If hti.Type = DataGridViewHitTestType.Cell Then
                ' Moves the single selection to the clicked row so that the tile matches the row
                ' under the pointer and the count stays 1 for the check below.
                DGV_Fahrzeugauswahl.SelectedRows(0).Selected = False
                DGV_Fahrzeugauswahl.Rows(hti.RowIndex).Selected = True
            End If


            If Me.DGV_Fahrzeugauswahl.SelectedRows.Count = 1 Then
                ' The tile is in no container yet. Fahrzeug_PNL_DragDrop adds it and inserts its row
                ' when it is dropped.
                Neue_kachel.Tag = "NEW"
                Neue_kachel.Funkrufname = DGV_Fahrzeugauswahl.SelectedRows(0).Cells(0).Value.ToString
                Neue_kachel.Typ = DGV_Fahrzeugauswahl.SelectedRows(0).Cells(1).Value.ToString
                Neue_kachel.Stärke = DGV_Fahrzeugauswahl.SelectedRows(0).Cells(4).Value.ToString
                Neue_kachel.Status = DGV_Fahrzeugauswahl.SelectedRows(0).Cells(2).Value.ToString
                Neue_kachel.BOS = DGV_Fahrzeugauswahl.SelectedRows(0).Cells(3).Value.ToString
                Neue_kachel.Standort = DGV_Fahrzeugauswahl.SelectedRows(0).Cells(5).Value.ToString
                Neue_kachel.Stärke_Visible = Me.Stärke_Visible.Checked
                Neue_kachel.Typ_Visible = Me.Typ_Visible.Checked
                Neue_kachel.BOS_Visible = Me.BOS_Visible.Checked
                Neue_kachel.Standort_Visible = Me.Standort_Visible.Checked
                Select Case DGV_Fahrzeugauswahl.SelectedRows(0).Cells(6).Value.ToString
                    Case "ja"
                        Neue_kachel.fms = Fahrzeugpanel_Fahrzeug.fms_status.ja
                    Case "Fragen"
                        Neue_kachel.fms = Fahrzeugpanel_Fahrzeug.fms_status.Fragen
                    Case "nein"
                        Neue_kachel.fms = Fahrzeugpanel_Fahrzeug.fms_status.nein
                End Select
                ' Sized with the current grid cell so the drag cursor and the dropped tile match
                ' the existing tiles.
                Neue_kachel.Size = New Size(PNL_Breite, PNL_Höhe)
                If DGV_Fahrzeugauswahl.SelectedRows(0).Cells(0).Value.ToString = "Beschriftungsfeld" Then
                    Neue_kachel.UC_Typ = "LBL"
                Else
                    Neue_kachel.UC_Typ = "FZ"
                End If
                With Neue_kachel
                    Using cursorBitmap As New Bitmap(.Width, .Height)
                        .DrawToBitmap(cursorBitmap, New Rectangle(Point.Empty, .Size))
                        Me.dragcursor = New Cursor(cursorBitmap.GetHicon)
                    End Using
                    Me.dragtype = .GetType
                    Me.Fahrzeug_PNL.DoDragDrop(Neue_kachel, DragDropEffects.Move)
                    Me.dragcursor.Dispose()
                End With
            End If
        End If
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LBLLöschenToolStripMenuItem.Click
        ' The tile the menu opened on, stored by EDIT_Strip_Opening.
        Dim cw As Fahrzeugpanel_Fahrzeug = DirectCast(EDIT_Strip.Tag, Fahrzeugpanel_Fahrzeug)
        Dim antwort = MessageBox.Show("Wollen Sie die ausgewählten Datensätze wirklich löschen?", "Löschen", MessageBoxButtons.YesNo)
        If antwort = DialogResult.No Then Exit Sub
        'Datenbank
        ' Only in page mode is Tag the ID of a FahrzeugKacheln row.
        If p_e_parameter = e_parameter.page Then
            con.Close()
            con.Open()
            cmd.CommandText = "delete from FahrzeugKacheln where ID =" & cw.Tag.ToString
            cmd.ExecuteNonQuery()
            con.Close()
        End If
        If cw.UC_Typ = "LBL" Then
            ' List.Remove with Nothing returns False, so an ID that is not in the list leaves the
            ' list unchanged.
            LBLliste.Remove(LBLliste.Find(Function(x) x.ID = cw.Tag.ToString))
        Else
            FZliste.Remove(FZliste.Find(Function(x) x.ID = cw.Tag.ToString))
        End If
        'Darstellung

        Fahrzeug_PNL.Controls.Remove(cw)
        Fahrzeug_Panel_größe_anpassen()
    End Sub

    Private Sub UmbenennenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem.Click
        Dim cw As Fahrzeugpanel_Fahrzeug = DirectCast(EDIT_Strip.Tag, Fahrzeugpanel_Fahrzeug)
        ' InputBox returns "" on Cancel, so the loop keeps asking until a non-empty name is
        ' entered; renaming cannot be aborted once started.
        Dim neuername As String = InputBox("Name des Beschriftungsfeldes", "Name ?", cw.Funkrufname)
        Do Until neuername <> ""
            neuername = InputBox("Bezeichnung der Ansicht", "Name?")
            If neuername = "" Then MsgBox("Neuen Namen eingeben.")
        Loop
        'Datenbank
        con.Close()
        con.Open()
        ' Updates the row by its ID in every mode, since the menu entry is only visible for labels
        ' in edit mode.
        cmd.CommandText = "Update FahrzeugKacheln set Bezeichnung = ? where ID =" & cw.Tag.ToString
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Bezeichnung", neuername)
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()

        ' Keeps the in-memory label text in step with the database, so a rebuild from LBLliste
        ' shows the new name.
        LBLliste.Find(Function(x) x.ID = cw.Tag.ToString).lbl_Name = neuername
        cw.Funkrufname = neuername
        cw.Invalidate()
    End Sub

    ''' <summary>
    ''' Dropping a tile on the trash label deletes it. "NEW" tiles have no row yet and are ignored.
    ''' Unlike the menu delete, the row is deleted whatever the mode.
    ''' </summary>
    Private Sub Papierkorb_LBL_DragDrop(sender As Object, e As DragEventArgs) Handles Papierkorb_LBL.DragDrop
        Dim cw As Fahrzeugpanel_Fahrzeug = DirectCast(e.Data.GetData(Me.dragtype), Fahrzeugpanel_Fahrzeug)
        If cw.Tag.ToString = "NEW" Then Exit Sub
        'datenbank
        con.Close()
        con.Open()
        cmd.CommandText = "delete from FahrzeugKacheln where ID =" & cw.Tag.ToString
        cmd.ExecuteNonQuery()
        con.Close()
        If cw.UC_Typ = "LBL" Then
            LBLliste.Remove(LBLliste.Find(Function(x) x.ID = cw.Tag.ToString))
        Else
            FZliste.Remove(FZliste.Find(Function(x) x.ID = cw.Tag.ToString))
        End If

        'darstellung
        Fahrzeug_PNL.Controls.Remove(cw)
        Fahrzeug_Panel_größe_anpassen()
    End Sub

    ''' <summary>
    ''' Same acceptance rule as the panel's DragEnter, so only tiles dragged from this control can
    ''' be dropped on the trash label.
    ''' </summary>
    Private Sub Papierkorb_LBL_DragEnter(sender As Object, e As DragEventArgs) Handles Papierkorb_LBL.DragEnter
        If e.AllowedEffect = DragDropEffects.Move AndAlso
                e.Data.GetDataPresent(Me.dragtype) Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    ''' <summary>
    ''' sender.ToString yields the menu item's text, which CInt must parse, so each item's text has
    ''' to be a digit. After the status change, update messages for the vehicle, the deployment list
    ''' and the radio log are sent, plus two more when patienten_aktualisieren is set.
    ''' </summary>
    Private Sub StatusTSMI_Click(sender As Object, e As EventArgs) Handles Status1TSMI.Click, Status2TSMI.Click, Status3TSMI.Click, Status4TSMI.Click, Status5TSMI.Click, Status6TSMI.Click, Status7TSMI.Click, Status8TSMI.Click, Status9TSMI.Click, Status0TSMI.Click
        Fahrzeuge.statusändern(CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname, CInt(sender.ToString), False, False)
        karte.Status_changed = True
        Funkruf.DB_Update_Senden("Fahrzeug$" & CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname)
        Funkruf.DB_Update_Senden("einsatzlisteladen")
        Funkruf.DB_Update_Senden("funkprotokoll")
        If patienten_aktualisieren = True Then
            Funkruf.DB_Update_Senden("patientenladen")
            Funkruf.DB_Update_Senden("Sanitätswachdienst")
        End If
    End Sub

    Private Sub BesatzungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BesatzungToolStripMenuItem.Click
        ' Opens the dialog modally with the tile's call sign and type.
        Dim q As New Besatzung(CType(FahrzeugStrip.Tag,
                               Fahrzeugpanel_Fahrzeug).Funkrufname,
                               CType(FahrzeugStrip.Tag,
                               Fahrzeugpanel_Fahrzeug).Typ)
        q.ShowDialog()
    End Sub

    Private Sub WeckerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WeckerToolStripMenuItem.Click
        ' The first argument is "Fahrzeug" followed by the call sign with no separator; the form
        ' is owned by this control.
        Dim nwecker As New Wecker_anlegen("Fahrzeug" & CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname, "")
        nwecker.Show(Me)
    End Sub

    Private Sub StandortändernTSTB_KeyDown(sender As Object, e As KeyEventArgs) Handles StandortändernTSTB.KeyDown
        ' Only Enter acts. An empty entry shows a message and changes nothing; otherwise the
        ' location is changed, a log row is written, the box is cleared and the menu closed before
        ' the update messages are sent.
        If e.KeyCode = Keys.Enter Then
            If StandortändernTSTB.Text = "" Then
                MsgBox("Bitte Standort eintragen")
                Exit Sub
            End If
            Fahrzeuge.standort_ändern(CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname, StandortändernTSTB.Text)
            'Protokoll
            con.Close()
            con.Open()
            ' The log table is named by Einsatz_aktuell without a suffix; the time is inserted as
            ' Date.Now text in the current culture, and the three ? placeholders are bound in the
            ' order Von, Meldung, Disponent.
            cmd.CommandText = "insert into " & Einsatz_aktuell &
                " (Von, An, Meldung, Zeit, Disponent,Typ) values (?, 'Leitstelle', ?, '" &
                Date.Now.ToString &
                "', ?,'Standort')"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Von", CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname)
            cmd.Parameters.AddWithValue("@Meldung", CType(FahrzeugStrip.Tag,
                Fahrzeugpanel_Fahrzeug).Funkrufname &
                " sendet Standort " &
                StandortändernTSTB.Text)
            cmd.Parameters.AddWithValue("@Disponent", Funkruf.Dispo_Kürzel)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()
            StandortändernTSTB.Text = Nothing
            FahrzeugStrip.Close()
            ' FahrzeugStrip.Tag still holds the tile after the strip has closed, so the call sign
            ' is still available here.
            Funkruf.DB_Update_Senden("Fahrzeug$" & CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname)
            Funkruf.DB_Update_Senden("einsatzlisteladen")
            Funkruf.DB_Update_Senden("funkprotokoll")
        End If
    End Sub
    ''' <summary>Mono's open menu takes Enter over the box; only KeyUp comes (see Fahrzeugübersicht).</summary>
    Private Sub StandortändernTSTB_KeyUp(sender As Object, e As KeyEventArgs) Handles StandortändernTSTB.KeyUp
        ' Every key release with text calls KeyDown, which acts only for Enter. Because a handled
        ' Enter clears the box, the KeyUp of that same key finds it empty and is not processed
        ' twice.
        If StandortändernTSTB.Text <> "" Then StandortändernTSTB_KeyDown(sender, e)
    End Sub

    Private Sub StandortToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StandortToolStripMenuItem.Click
        ' Moves the keyboard focus to the location box so it can be typed into directly.
        StandortändernTSTB.Focus()
    End Sub

    Private Sub FunksprücheMarkierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FunksprücheMarkierenToolStripMenuItem.Click
        ' Opens the radio-message form for this tile's call sign.
        Dim nf As New Funkmeldungen(CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname)
        nf.Show()
    End Sub

    Private Sub RückmeldungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RückmeldungToolStripMenuItem.Click
        ' Passes the call sign with an empty text and False to Fahrzeuge.Rückmeldung.
        Fahrzeuge.Rückmeldung(CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname, "", False)
    End Sub

    Private Sub VoranmeldungAufnehmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VoranmeldungAufnehmenToolStripMenuItem.Click
        ' Passes the call sign to Fahrzeuge.Voranmeldung.
        Fahrzeuge.Voranmeldung(CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname)
    End Sub

    Private Sub LagemeldungendungAufnehmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LagemeldungendungAufnehmenToolStripMenuItem.Click
        ' Passes the call sign to Fahrzeuge.Lagemeldung.
        Fahrzeuge.Lagemeldung(CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname)
    End Sub

    Private Sub FMS_FragenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FMS_FragenToolStripMenuItem.Click
        ' All three FMS items follow the same steps: store the value through
        ' Fahrzeuge.FMS_Auswertung_ändern, assign the unchanged call sign back to the tile, whose
        ' effect depends on that property's setter, and broadcast the vehicle update.
        Dim x = CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug)
        Dim t = x.Funkrufname
        Fahrzeuge.FMS_Auswertung_ändern(t, "Fragen")
        x.Funkrufname = t

        Funkruf.DB_Update_Senden("Fahrzeug$" & CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname)
    End Sub

    Private Sub FMS_JaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FMS_JaToolStripMenuItem.Click
        Dim x = CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug)
        Dim t = x.Funkrufname
        Fahrzeuge.FMS_Auswertung_ändern(t, "ja")
        x.Funkrufname = t
        Funkruf.DB_Update_Senden("Fahrzeug$" & CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname)
    End Sub

    Private Sub FMS_NeinToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FMS_NeinToolStripMenuItem.Click
        Dim x = CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug)
        Dim t = x.Funkrufname
        Fahrzeuge.FMS_Auswertung_ändern(t, "nein")
        x.Funkrufname = t
        Funkruf.DB_Update_Senden("Fahrzeug$" & CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname)
    End Sub

    ''' <summary>
    ''' SourceControl is the tile the menu opened on. It is kept in Tag because the item click
    ''' handlers read their target from there. The strip is assigned only to tiles in
    ''' childs_MouseDown, so the cast holds.
    ''' </summary>
    Private Sub EDIT_Strip_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles EDIT_Strip.Opening
        Dim cms As ContextMenuStrip = TryCast(sender, ContextMenuStrip)
        If cms IsNot Nothing Then
            Dim fzp = CType(cms.SourceControl, Fahrzeugpanel_Fahrzeug)
            EDIT_Strip.Tag = fzp
        End If
    End Sub

    ''' <summary>
    ''' Besides storing the tile, the FMS item caption is refreshed from the database on each
    ''' opening, so it shows the current value for this vehicle.
    ''' </summary>
    Private Sub FahrzeugStrip_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles FahrzeugStrip.Opening
        Dim cms As ContextMenuStrip = TryCast(sender, ContextMenuStrip)
        If cms IsNot Nothing Then
            Dim fzp = CType(cms.SourceControl, Fahrzeugpanel_Fahrzeug)
            FahrzeugStrip.Tag = fzp
            Me.FMSToolStripMenuItem.Text = "FMS Auswertung: " & Fahrzeuge.FMS_Auswertung(CType(FahrzeugStrip.Tag, Fahrzeugpanel_Fahrzeug).Funkrufname)
        End If
    End Sub

End Class
