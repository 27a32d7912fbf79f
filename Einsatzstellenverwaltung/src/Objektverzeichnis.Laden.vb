' Shows the rows of the Objektverzeichnis table in a list grouped by object type, and fills the
' type and filter combo boxes from the same table. Load sets up the connection, hooks handlers
' onto Funkruf events, loads the list, the filters and the permission-dependent menu state, then
' preselects the requested object. Disposed detaches handlers from those Funkruf events. Every
' query method shares the single con/cmd pair and the reader field, closing and reopening con
' before it queries and logging any exception instead of rethrowing it.
Imports System
Imports System.Data.OleDb
Imports System.IO.Path
Imports System.Reflection
Imports System.Drawing.Drawing2D
Partial Public Class Objektverzeichnis
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Shared by every query method; db_connection must have set the connection string before the
    ''' first query, which Load ensures.
    ''' </summary>
    Dim con As New System.Data.OleDb.OleDbConnection
    Dim cmd As New OleDbCommand
    Public Modus As String = ""
    Friend Wasserversorgung As String = ""
    Friend Pfad As String = ""
    Dim alter_name As String = ""
    Dim alter_typ As String = ""
    ''' <summary>
    ''' Obj_ID ends up in ID; Load later selects the list item whose key equals it, and an empty
    ''' string selects nothing.
    ''' </summary>
    Public Sub New(Optional ByVal Obj_ID As String = "")
        InitializeComponent()
        ID = Obj_ID
    End Sub

    ''' <summary>
    ''' Also the handler for update_DB_Pfad, so a changed database path is picked up by the next
    ''' query.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    ''' <summary>
    ''' Without removing the handlers, Funkruf's events would keep calling methods on this control
    ''' after it has been disposed.
    ''' </summary>
    Private Sub Objektverzeichnis_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.angemeldet_event, AddressOf angemeldet
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
    End Sub
    Private Sub Objektverzeichnis_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+P triggers printing; And evaluates both operands, which is harmless here since both
        ' are plain Boolean values.
        If e.KeyCode = Keys.P And e.Control Then
            Drucken()
        End If
    End Sub
    Private Sub Objektverzeichnis_Load(sender As Object, e As EventArgs) Handles Me.Load
        mehrfachverwendet.Tasten_durchlassen(Filter_Objekt_CB, Filter_Art_CB)
        AddHandler Funkruf.angemeldet_event, AddressOf angemeldet
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        ' Mono's TextBox brings its own ContextMenu (Undo, Cut, Paste …), and Mono shows that one
        ' before a ContextMenuStrip: without it a right click offers "Auf Koordinate warten".
        Lat_TXT.ContextMenu = Nothing
        Lng_TXT.ContextMenu = Nothing
        db_connection()
        ' The Ansicht event only reports later changes, so an already active night view has to be
        ' applied here.
        If Funkruf.NachtAnsichtToolStripMenuItem.Checked Then
            Hintergrundfarbe(Funkruf.Hintergrundsfarbe)
        End If
        ' Must run before the preselection below, because selection needs the items to exist.
        objekte_laden()
        Filter_Laden()
        angemeldet()

        ' ContainsKey looks at item Name, which objekte_laden sets to the ID column text, so
        ' Obj_ID must match that text exactly.
        If Not ID = "" AndAlso Objekt_LV.Items.ContainsKey(ID) Then
            Objekt_LV.Items(Objekt_LV.Items.IndexOfKey(ID)).Selected = True
        End If


        'Pflicht-Felder einfärben
        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
    End Sub
    Private Sub objekte_laden()
        Try
            Dim lv As ListViewItem

            ' Closing first means a connection left open by an earlier failed call does not make
            ' Open throw.
            con.Close()
            con.Open()
            cmd.CommandText = "select * from Objektverzeichnis order by Objekt"
            reader = cmd.ExecuteReader
            Objekt_LV.Items.Clear()

            While reader.Read = True
                lv = New ListViewItem(reader("ID").ToString)

                lv.Name = reader("ID").ToString
                ' Subitem order after the ID is Objektart, Objekt, Ort, Nummer, lat, lng;
                ' Gruppen_erstellen reads Objektart as SubItems(1).
                lv.SubItems.Add(reader("Objektart").ToString)
                lv.SubItems.Add(reader("Objekt").ToString)
                lv.SubItems.Add(reader("Ort").ToString)
                lv.SubItems.Add(reader("Nummer").ToString)
                lv.SubItems.Add(reader("lat").ToString)
                lv.SubItems.Add(reader("lng").ToString)

                Objekt_LV.Items.Add(lv)
            End While

            reader.Close()
            con.Close()
        Catch ex As Exception
            Fehlerlog(ex.Message, MethodBase.GetCurrentMethod.Name, Me.Name)
            If Funkruf.debug Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & MethodBase.GetCurrentMethod.Name & """")
            End If
        End Try
        ' Called even after an exception, so whatever items were added before the failure still
        ' get grouped.
        Gruppen_erstellen()
    End Sub
    Private Sub Gruppen_erstellen()
        If Objekt_LV.Items.Count > 0 Then
            groups_erstellen()

            '----------in Gruppen einteilen-------
            For Each item As ListViewItem In Objekt_LV.Items
                ' Defaults to group 0, so an item whose Objektart matches no header falls into the
                ' first group: with headers "A" and "B", an item of type "C" lands in "A".
                Dim x As Integer = 0
                For i As Integer = 0 To Objekt_LV.Groups.Count - 1 Step 1
                    If Objekt_LV.Groups(i).Header.ToString = item.SubItems(1).Text Then
                        x = i
                        Exit For
                    End If
                Next
                item.Group = Objekt_LV.Groups(x)
            Next
            '--------------------------------------
        End If
    End Sub
    Private Sub Hintergrundfarbe(ByVal _Hintergrund As Color)
        Me.BackColor = _Hintergrund
    End Sub
    ''' <summary>
    ''' The menu strip only shows when someone is logged in; deleting all objects additionally
    ''' requires the Konfigurator flag.
    ''' </summary>
    Public Sub angemeldet()
        If Funkruf.angemeldet = True Then
            Objekt_MSP.Visible = True
        Else
            Objekt_MSP.Visible = False
        End If

        '---------- Kein Admin -> kein Löschen von allen Objekten ------------
        If Funkruf.Konfigurator = True Then
            AlleObjekteLöschenToolStripMenuItem.Enabled = True
            AlleObjekteLöschenToolStripMenuItem.ToolTipText = Nothing
        Else
            AlleObjekteLöschenToolStripMenuItem.ToolTipText = "Sie haben keine Berechtigung, diese Aktion auszuführen!"
            AlleObjekteLöschenToolStripMenuItem.Enabled = False

        End If
        '----------------------------------------------------------------------
    End Sub
    Public Sub Objektart_laden()
        Try
            Objektart_CB.Items.Clear()   '---------------löscht die alten Einträge---------------
            con.Close()
            con.Open()
            ' Returns one Objektart per row, duplicates included; they are removed at the end of
            ' the method.
            cmd.CommandText = "select Objektart from Objektverzeichnis"
            reader = cmd.ExecuteReader
            While reader.Read = True
                Objektart_CB.Items.Add(reader("Objektart").ToString)
            End While
            reader.Close()
            con.Close()
        Catch ex As Exception
            Fehlerlog(ex.Message, MethodBase.GetCurrentMethod.Name, Me.Name)
            If Funkruf.debug Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & MethodBase.GetCurrentMethod.Name & """")
            End If
        End Try
        'Standardgruppen hinzufügen
        If Not Objektart_CB.Items.Contains("Krankenhäuser") Then
            Objektart_CB.Items.Add("Krankenhäuser").ToString
        End If


        'remove Duplicates
        With Objektart_CB.Items
            ' With no items, Count - 1 is -1 and the array is empty, so the de-duplication also
            ' works on an empty list.
            Dim arr(.Count - 1) As String
            .CopyTo(arr, 0)
            .Clear()
            .AddRange(DestinctArray(arr))
        End With
    End Sub
    ''' <summary>
    ''' Keeps the first occurrence of each value in its original order, e.g. {"B","A","B"} becomes
    ''' {"B","A"}; List.Contains makes it quadratic in the input size.
    ''' </summary>
    Private Function DestinctArray(Of T)(ByVal arr() As T) As T()
        Dim values As New List(Of T)
        For Each element In arr
            If Not values.Contains(element) Then values.Add(element)
        Next
        Return values.ToArray
    End Function
    Public Sub Filter_Laden()
        'Filterkategorien laden
        Try
            Filter_Objekt_CB.Items.Clear()
            Filter_Art_CB.Items.Clear()

            con.Close()
            con.Open()
            cmd.CommandText =
                "select Objekt, Objektart from Objektverzeichnis"
            reader = cmd.ExecuteReader
            ' Both combo boxes get one entry per row, so each needs its own de-duplication
            ' afterwards.
            While reader.Read = True
                Filter_Objekt_CB.Items.Add(reader("Objekt").ToString)
                Filter_Art_CB.Items.Add(reader("Objektart").ToString)

            End While
            reader.Close()
            con.Close()
        Catch ex As Exception
            Fehlerlog(ex.Message, MethodBase.GetCurrentMethod.Name, Me.Name)
            If Funkruf.debug Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & MethodBase.GetCurrentMethod.Name & """")
            End If
        End Try
        'remove Duplicates
        With Filter_Objekt_CB.Items
            Dim arr(.Count - 1) As String
            .CopyTo(arr, 0)
            .Clear()
            .AddRange(DestinctArray(arr))
        End With

        'remove Duplicates
        With Filter_Art_CB.Items
            Dim arr(.Count - 1) As String
            .CopyTo(arr, 0)
            .Clear()
            .AddRange(DestinctArray(arr))
        End With
    End Sub

    Private Sub Filter_Notunterkunft_LBL_Click(sender As Object, e As EventArgs) Handles Filter_Notunterkunft_LBL.Click
        ' Lets a click on the label toggle the check box, flipping whichever state it currently
        ' has.
        If Filter_Notunterkunft_CB.Checked = False Then
            Filter_Notunterkunft_CB.Checked = True
        Else
            Filter_Notunterkunft_CB.Checked = False
        End If
    End Sub
End Class
