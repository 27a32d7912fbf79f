' Lets the user pick an address from a street directory or an object directory in an OLE DB
' database, and returns the choice through its properties. The constructor loads all streets into
' one DataView. The load handler binds that view to the street grid and, as lists of distinct
' values, to three combo boxes; it also loads the objects into a second view. Typing in the boxes
' rebuilds a prefix row filter, so the grid and the lists narrow together. A double click copies
' the chosen row into the fields and closes the form, and Check_Autovervollständigung resolves
' preset values without showing the form.
Imports System.Data.OleDb

Public Class Straßenverzeichnis
    ''' <summary>
    ''' Both adapters are built on this one connection object, so a connection string changed by
    ''' db_connection applies to every later Fill.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader

    ''' <summary>
    ''' These fields work in both directions: a caller presets them to start a search, and the
    ''' double-click handlers and Check_Autovervollständigung overwrite them with the chosen entry.
    ''' </summary>
    Private _Straße As String = "" 'Wert der von außen belegt wird
    Private _Stadt As String = ""
    Private _Ortsteil As String = ""
    Private _Lat As String = ""
    Private _Lng As String = ""
    Public Property Straße() As String
        Get
            Return Me._Straße
        End Get
        Set(ByVal value As String)
            Me._Straße = value
        End Set
    End Property
    Public Property Ortsteil() As String
        Get
            Return Me._Ortsteil
        End Get
        Set(ByVal value As String)
            Me._Ortsteil = value
        End Set
    End Property
    Public Property Stadt() As String
        Get
            Return Me._Stadt
        End Get
        Set(ByVal value As String)
            Me._Stadt = value
        End Set
    End Property
    Public Property Lat() As String
        Get
            Return Me._Lat
        End Get
        Set(ByVal value As String)
            Me._Lat = value
        End Set
    End Property
    Public Property Lng() As String
        Get
            Return Me._Lng
        End Get
        Set(ByVal value As String)
            Me._Lng = value
        End Set
    End Property

    ''' <summary>
    ''' New also subscribes this to Funkruf.update_DB_Pfad, so it runs again whenever that event
    ''' fires; it only sets the string and does not open the connection.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    ''' <summary>
    ''' dt_Straßen is filled once in New. DV_Straßenverzeichnis is shared by the grid, the lists,
    ''' suchen and Check_Autovervollständigung, so a RowFilter set by one is seen by all.
    ''' </summary>
    Dim dt_Straßen As New DataTable
    Dim DA_Straßen As OleDbDataAdapter
    Dim ds_DGV As New DataSet
    Dim DV_Straßenverzeichnis As DataView

    Private Sub Strassenverzeichnis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        db_connection()

        Me.Cursor = Cursors.WaitCursor
        items_Straßenverzeichis_laden()
        items_Objektverzeichnis_laden()
        Straßensuche_txt.Focus()
        Me.Cursor = Cursors.Default

        If Straßen_DGV.Rows.Count = 0 And Objektverzeichnis_DGV.Rows.Count = 0 Then
            Dim Meldung As New Info_Dialog("Keine Straßen / Objekte eingetragen", Drawing.Color.Red)
            Meldung.Show()
        End If

        ' Preset values go into the boxes only after both loaders have cleared the box texts, and
        ' are then applied as a filter.
        If _Ortsteil <> "" Or _Stadt <> "" Or _Straße <> "" Then
            Ortsteilsuche_txt.Text = _Ortsteil
            Stadtsuche_txt.Text = _Stadt
            Straßensuche_txt.Text = _Straße
            suchen()
        End If
    End Sub
    ''' <summary>
    ''' Detaches the handler added in New, so the event no longer calls db_connection on a disposed
    ''' form.
    ''' </summary>
    Private Sub Strassenverzeichnis_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    Public Sub items_Straßenverzeichis_laden()
        Straßensuche_txt.BeginUpdate()
        Stadtsuche_txt.BeginUpdate()
        Ortsteilsuche_txt.BeginUpdate()

        Straßen_DGV.DataSource = DV_Straßenverzeichnis
        ' ToTable(True, column) returns the distinct values of one column from the currently
        ' filtered rows, so each name appears once per list.
        Straßensuche_txt.DataSource = DV_Straßenverzeichnis.ToTable(True, "Straße")
        Straßensuche_txt.DisplayMember = "Straße"
        Straßensuche_txt.ValueMember = "Straße"
        Ortsteilsuche_txt.DataSource = DV_Straßenverzeichnis.ToTable(True, "Ortsteil")
        Ortsteilsuche_txt.DisplayMember = "Ortsteil"
        Ortsteilsuche_txt.ValueMember = "Ortsteil"
        Stadtsuche_txt.DataSource = DV_Straßenverzeichnis.ToTable(True, "Stadt")
        Stadtsuche_txt.DisplayMember = "Stadt"
        Stadtsuche_txt.ValueMember = "Stadt"

        Straßen_DGV.EndEdit()
        Straßen_DGV.ClearSelection()
        Straßensuche_txt.Text = ""
        Stadtsuche_txt.Text = ""
        Ortsteilsuche_txt.Text = ""

        Straßensuche_txt.EndUpdate()
        Stadtsuche_txt.EndUpdate()
        Ortsteilsuche_txt.EndUpdate()
        Datensätze_LBL.Text = Straßen_DGV.RowCount & " Straßen"
    End Sub
    ''' <summary>
    ''' Besides leaving any of the three boxes, every key release in the street box also filters,
    ''' which gives search-as-you-type there.
    ''' </summary>
    Private Sub Combobox_Leave(sender As Object, e As EventArgs) Handles Straßensuche_txt.Leave, Stadtsuche_txt.Leave, Ortsteilsuche_txt.Leave, Straßensuche_txt.KeyUp
        suchen()

        ' Rebinding and resetting the text in suchen can move the caret, so it is put back at the
        ' end for further typing.
        If CType(sender, Control).Name = "Straßensuche_txt" Then 'Textmarke bei Straßensuche an das Ende des Textes setzen
            Straßensuche_txt.SelectionStart = Straßensuche_txt.Text.Length
        End If
    End Sub
    Public Sub suchen()
        Dim rowfilter As String = ""
        ' These locals hide the fields of the same name, so a search never changes the values
        ' returned to the caller.
        Dim _Straße As String = Straßensuche_txt.Text
        Dim _Stadt As String = Stadtsuche_txt.Text
        Dim _Ortsteil As String = Ortsteilsuche_txt.Text

        ' System.Data.DataRowView is what a bound row item shows when displayed by ToString rather
        ' than DisplayMember; such text is not a search term and is skipped.
        If Straßensuche_txt.Text <> "System.Data.DataRowView" And Ortsteilsuche_txt.Text <> "System.Data.DataRowView" And Stadtsuche_txt.Text <> "System.Data.DataRowView" Then
            Straßensuche_txt.BeginUpdate()
            Stadtsuche_txt.BeginUpdate()
            Ortsteilsuche_txt.BeginUpdate()

            rowfilter = get_rowfilter(_Straße, _Ortsteil, _Stadt)
            DV_Straßenverzeichnis.RowFilter = rowfilter 'vorgebenen Filter anwenden + namen setzen


            ' Each list is rebuilt from the filtered view, so it offers only values that still fit
            ' the other boxes; for example, choosing a city leaves only that city's streets and
            ' districts.
            Stadtsuche_txt.DataSource = DV_Straßenverzeichnis.ToTable(True, "Stadt")
            Straßensuche_txt.DataSource = DV_Straßenverzeichnis.ToTable(True, "Straße")
            Ortsteilsuche_txt.DataSource = DV_Straßenverzeichnis.ToTable(True, "Ortsteil")

            Straßensuche_txt.EndUpdate()
            Stadtsuche_txt.EndUpdate()
            Ortsteilsuche_txt.EndUpdate()

            Straßen_DGV.Update()

            ' Replacing DataSource changes each box's text, so the typed values are restored here.
            Straßensuche_txt.Text = _Straße
            Stadtsuche_txt.Text = _Stadt
            Ortsteilsuche_txt.Text = _Ortsteil
        End If

        Datensätze_LBL.Text = Straßen_DGV.RowCount & " Straßen"
    End Sub
    Private Sub Straßen_DGV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Straßen_DGV.MouseDoubleClick
        ' The cell order follows the SELECT in New: Straße, Ortsteil, Stadt. Lat and Lng keep
        ' their previous values.
        If Straßen_DGV.SelectedRows.Count = 1 Then
            _Straße = Straßen_DGV.SelectedRows(0).Cells(0).Value.ToString
            _Ortsteil = Straßen_DGV.SelectedRows(0).Cells(1).Value.ToString
            _Stadt = Straßen_DGV.SelectedRows(0).Cells(2).Value.ToString
            Me.Close()
        End If
    End Sub

    Dim dt_Objekte As New DataTable
    Dim DA_Objekte As OleDbDataAdapter
    Dim DV_Objekte As DataView
    Public Sub items_Objektverzeichnis_laden()
        ' Each call builds a new adapter on the current connection and fills dt_Objekte.
        DA_Objekte = New OleDbDataAdapter("select Objekt, Straße, Hausnummer, Ort, Lat, Lng from Objektverzeichnis order by Objekt", con)
        DA_Objekte.Fill(dt_Objekte)

        DV_Objekte = New DataView(dt_Objekte)
        Objektsuche_CB.BeginUpdate()
        Objektverzeichnis_DGV.DataSource = DV_Objekte
        Objektsuche_CB.DataSource = DV_Objekte.ToTable(True, "Objekt")
        Objektsuche_CB.DisplayMember = "Objekt"
        Objektsuche_CB.ValueMember = "Objekt"
        ' Indices 4 and 5 are Lat and Lng because of the column order in the SELECT above; if that
        ' order changes, these indices must change too.
        Objektverzeichnis_DGV.Columns(4).Visible = False 'Lat & Lng ausblenden
        Objektverzeichnis_DGV.Columns(5).Visible = False
        Objektsuche_CB.EndUpdate()
        Objektverzeichnis_DGV.ClearSelection()
        Objektsuche_CB.Text = ""
    End Sub
    Private Sub Objektsuche_CB_TextChanged(sender As Object, e As EventArgs) Handles Objektsuche_CB.TextChanged
        If Objektsuche_CB.Text <> "System.Data.DataRowView" Then
            ' Prefix match on the object name; for example, typing Schu keeps every object whose
            ' name starts with Schu.
            DV_Objekte.RowFilter = "Objekt Like '" & filter_maskieren(Objektsuche_CB.Text) & "%'"
        End If
    End Sub
    Private Sub Objektverzeichnis_DGV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Objektverzeichnis_DGV.MouseDoubleClick
        If Objektverzeichnis_DGV.SelectedRows.Count > 0 Then
            ' Street and house number are joined with a space, so Hauptstraße and 12 give
            ' "Hauptstraße 12". Ort goes into Stadt, and Ortsteil keeps its previous value.
            _Straße = Objektverzeichnis_DGV.SelectedRows(0).Cells(1).Value.ToString & " " & Objektverzeichnis_DGV.SelectedRows(0).Cells(2).Value.ToString
            _Stadt = Objektverzeichnis_DGV.SelectedRows(0).Cells(3).Value.ToString
            _Lat = Objektverzeichnis_DGV.SelectedRows(0).Cells(4).Value.ToString
            _Lng = Objektverzeichnis_DGV.SelectedRows(0).Cells(5).Value.ToString
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' The streets are loaded here rather than in Load, so Check_Autovervollständigung also works
    ''' on an instance that is never shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()

        DA_Straßen = New OleDbDataAdapter("select Straße,Ortsteil,Stadt from Straßenverzeichnis order by Stadt,Straße", con)
        DA_Straßen.Fill(dt_Straßen)

        DV_Straßenverzeichnis = New DataView(dt_Straßen)
    End Sub
    ''' <summary>
    ''' Uses the preset fields as prefixes. Only when exactly one street matches are all three
    ''' fields replaced by its full values and True returned; for example, Straße "Haupt" with a
    ''' single match gives that row's full names, while two matches return False and leave the
    ''' fields unchanged. The filter stays on the shared view.
    ''' </summary>
    Public Function Check_Autovervollständigung() As Boolean
        Dim rowfilter As String = get_rowfilter(_Straße, _Ortsteil, _Stadt)

        DV_Straßenverzeichnis.RowFilter = rowfilter
        If DV_Straßenverzeichnis.Count = 1 Then
            _Straße = DV_Straßenverzeichnis.Item(0).Item(0).ToString
            _Ortsteil = DV_Straßenverzeichnis.Item(0).Item(1).ToString
            _Stadt = DV_Straßenverzeichnis.Item(0).Item(2).ToString
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' Each non-empty part adds a prefix LIKE condition, and the conditions are joined with and.
    ''' With all three parts empty the result is "", which clears a RowFilter; because Nothing
    ''' compares equal to "" in VB, a null part also counts as empty.
    ''' </summary>
    Private Function get_rowfilter(_Straße As String, _Ortsteil As String, _Stadt As String) As String
        Dim rowfilter As String = ""
        _Straße = filter_maskieren(_Straße)
        _Ortsteil = filter_maskieren(_Ortsteil)
        _Stadt = filter_maskieren(_Stadt)
        If _Straße = "" And _Ortsteil = "" And _Stadt = "" Then

        ElseIf _Straße <> "" And _Ortsteil = "" And _Stadt = "" Then
            rowfilter = "Straße Like '" & _Straße & "%'"
        ElseIf _Straße = "" And _Ortsteil <> "" And _Stadt = "" Then
            rowfilter = "Ortsteil LIKE '" & _Ortsteil & "%'"
        ElseIf _Straße = "" And _Ortsteil = "" And _Stadt <> "" Then
            rowfilter = "Stadt LIKE '" & _Stadt & "%'"

        ElseIf _Straße = "" And _Ortsteil <> "" And _Stadt <> "" Then
            rowfilter = "Stadt LIKE '" & _Stadt & "%' and Ortsteil LIKE '" & _Ortsteil & "%'"
        ElseIf _Straße <> "" And _Ortsteil <> "" And _Stadt = "" Then
            rowfilter = "Straße LIKE '" & _Straße & "%' and Ortsteil LIKE '" & _Ortsteil & "%'"
        ElseIf _Straße <> "" And _Ortsteil = "" And _Stadt <> "" Then
            rowfilter = "Straße LIKE '" & _Straße & "%' and Stadt LIKE '" & _Stadt & "%'"
        ElseIf _Straße <> "" And _Ortsteil <> "" And _Stadt <> "" Then
            rowfilter = "Straße LIKE'" & _Straße & "%' and Stadt LIKE '" & _Stadt & "%' and Ortsteil LIKE '" & _Ortsteil & "%'"
        End If
        Return rowfilter
    End Function
    ''' <summary>
    ''' Makes a value literal inside a quoted LIKE pattern: brackets and wildcards are wrapped in
    ''' brackets and single quotes are doubled, so O'Brien* becomes O''Brien[*]. Null or empty input
    ''' is returned unchanged.
    ''' </summary>
    Private Function filter_maskieren(wert As String) As String
        If String.IsNullOrEmpty(wert) Then Return wert
        Dim sb As New System.Text.StringBuilder
        For Each zeichen As Char In wert
            Select Case zeichen
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(zeichen).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(zeichen)
            End Select
        Next
        Return sb.ToString
    End Function

End Class
