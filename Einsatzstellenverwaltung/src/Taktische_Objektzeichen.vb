' Lets the user pick tactical symbol images from the folder tree under zeichen\einheiten and store
' them, with a name and a coordinate, as rows of the Objektzeichen table for one object ID.
' Loading builds the folder tree and then lists the symbols already saved for that object.
' Choosing a folder fills the image list and the filter combo, and choosing one image sets the
' name and the relative image path that saving inserts together with a coordinate received through
' Funkruf's coordinate event. Every query reuses the shared con and cmd, reopening the connection
' first, and the connection string follows Funkruf's database path event.
Imports System.Data.OleDb
Imports System.IO

Public Class Taktische_Objektzeichen
    ''' <summary>
    ''' Shared by every query in the form; db_connection points them at the current database.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Filters the listed rows and is written as Objektid on insert; the constructor stores the
    ''' integer ID here as text.
    ''' </summary>
    Dim Objekt_ID As String = ""
    Dim Bild_pfad As String = ""
    ''' <summary>
    ''' The object's own coordinates from the constructor, used only by the map button; they are
    ''' separate from the coordinate labels filled for a new symbol.
    ''' </summary>
    Dim lat As String = "", lng As String = ""
    ''' <summary>
    ''' Path relative to Taktzeichen_path, set by selecting exactly one image and written to the
    ''' Bild column.
    ''' </summary>
    Dim Bildspeicherpfad As String = ""
    ''' <summary>
    ''' Ends in a backslash, so a tree node's FullPath can be appended directly.
    ''' </summary>
    Dim Taktzeichen_path As String = Application.StartupPath & "\zeichen\einheiten\"


    ''' <summary>
    ''' Typ and name only extend the window title; when _lat or _lng is left empty, the map button
    ''' reports that no coordinates are stored.
    ''' </summary>
    Public Sub New(ByVal _ID As Integer, ByVal Typ As String, ByVal name As String, Optional ByVal _lat As String = "", Optional ByVal _lng As String = "")

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Objekt_ID = _ID
        lat = _lat
        lng = _lng
        Me.Text &= ": " & Typ.ToString & " " & name.ToString
    End Sub
    Private Sub Taktische_Objektzeichen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        mehrfachverwendet.Tasten_durchlassen(Filter_CB)
        ' Later database path changes re-point the connection; FormClosed removes this handler
        ' again.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        ' Called once directly so the connection string is set before Daten_Laden runs its first
        ' query.
        db_connection()

        ' Without the folder the form shows a message and closes, and saved symbols are not
        ' loaded.
        If Directory.Exists(Application.StartupPath + "\zeichen\einheiten\") Then

            ShowTree(Application.StartupPath + "\zeichen\einheiten\")
            Daten_Laden()
        Else
            Dim info = New Info_Dialog("Ordner Zeichen\Einheiten fehlt." & vbNewLine & " Taktische Objektzeichen kann nicht verwendet werden.", Color.Red)
            info.Show()
            Me.Close()
        End If
        Name_TXT.BackColor = Funkruf.Pflichtfeldbackground

    End Sub

    ''' <summary>
    ''' Removes both subscriptions so the shared Funkruf events no longer call into the closed form;
    ''' RemoveHandler on a delegate that was never added does nothing.
    ''' </summary>
    Private Sub Taktische_Objektzeichen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
    End Sub

    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con

    End Sub

#Region "Suche nach subdirectories im Ordner"

    ''' <summary>
    ''' Adds one node per subdirectory and recurses with the child's name appended to the path; any
    ''' exception ends the filling of that branch silently, leaving it partly filled.
    ''' </summary>
    Private Sub FillTreeNode(ByVal dNode As TreeNode, ByVal path As String)


        Try
            ' create an instance of the DirectoryInfo class
            Dim dirInfo As New IO.DirectoryInfo(path)

            ' List the names of all subdirectories in the current directory by using GetDirectories
            Dim dirs() As IO.DirectoryInfo = dirInfo.GetDirectories

            For Each dir As IO.DirectoryInfo In dirs
                Dim newChild As New TreeNode(dir.Name)
                dNode.Nodes.Add(newChild)
                ' Rekursion, sonst gehen nur die Unterverzeichnisse einer Ebene
                FillTreeNode(newChild, path & "\" & newChild.Text)
            Next

        Catch
            ' Do nothing in the exception handler
        End Try
    End Sub

    ''' <summary>
    ''' Builds the top level of the tree; each node's text is the bare folder name, so a node's
    ''' FullPath (default separator "\") is its path relative to the root.
    ''' </summary>
    Public Sub ShowTree(ByVal Path As String)
        ' create an instance of the DirectoryInfo class
        Dim dirInfo As New IO.DirectoryInfo(Path)

        ' List the names of all subdirectories in the current directory by using GetDirectories
        Dim dirs() As IO.DirectoryInfo = dirInfo.GetDirectories

        For Each dir As IO.DirectoryInfo In dirs
            Dim newChild As New TreeNode(dir.Name)
            TV_Takt_Zeichen.Nodes.Add(newChild)
            FillTreeNode(newChild, dir.FullName)
        Next

    End Sub

#End Region


    Private Sub TV_Takt_Zeichen_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TV_Takt_Zeichen.AfterSelect
        LV_Takt_Zeichen.Items.Clear()
        ListSonstige.Images.Clear()
        Filter_CB.Items.Clear()
        Dim eq As String() = {".jpg", ".png", ".gif"}
        ' The selected node's FullPath is relative to the symbol root, e.g. "A\B" reads files from
        ' zeichen\einheiten\A\B.
        Dim Array1() As String = Directory.GetFiles(Taktzeichen_path + TV_Takt_Zeichen.SelectedNode.FullPath)
        ' Keeps only .jpg, .png and .gif files, compared case-insensitively, so "X.PNG" is kept
        ' and "X.svg" is dropped.
        Dim Array2() As String = Array.FindAll(Array1, Function(arg As String) Array.Exists(eq, Function(extension As String) String.Equals(System.IO.Path.GetExtension(arg), extension, StringComparison.InvariantCultureIgnoreCase)))
        Dim count As Integer = 0
        For Each datei As String In Array2


            Dim DateiName As String = System.IO.Path.GetFileNameWithoutExtension(datei)
            Dim DateiEndung As String = System.IO.Path.GetExtension(datei)

            ' The images were cleared above, so count matches both the image key and the index
            ' given to the ListViewItem.
            ' Mono's Image.FromFile hands the path to libgdiplus, which does not map "\"; read through File.
            ListSonstige.Images.Add(count.ToString, Image.FromStream(New MemoryStream(File.ReadAllBytes(datei))))
            ' The combo gets the same names in the same order as the list, for the filter lookup.
            Filter_CB.Items.Add(DateiName)

            With LV_Takt_Zeichen.Items.Add(New ListViewItem(DateiName, count))
                ' The relative path, e.g. "A\B\Name.png", becomes Bildspeicherpfad when this item
                ' is selected.
                .SubItems.Add(TV_Takt_Zeichen.SelectedNode.FullPath & "\" & DateiName & DateiEndung)
            End With

            count += 1
        Next


    End Sub
    Private Sub Daten_Laden()
        Zeichen_LV.Items.Clear()
        ListZeichen.Images.Clear()
        Dim Zeichen_Count As Integer = 0
        Dim Zeichen_Bild As Image = Nothing
        ' Closing first keeps Open from failing when the connection was left open.
        con.Close()
        con.Open()

        cmd.CommandText = "select * from Objektzeichen where Objektid = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Objektid", Objekt_ID)
        reader = cmd.ExecuteReader
        While reader.Read
            ' Tag keeps the row ID that deletion converts back to an integer; the subitem keeps
            ' the stored relative image path.
            With Zeichen_LV.Items.Add(New ListViewItem(reader("Name").ToString))
                .Tag = reader("ID").ToString
                .SubItems.Add(reader("Bild").ToString)

            End With

        End While
        con.Close()
        reader.Close()

        ' Images are resolved after the reader is done; a missing file shows the kreuz resource so
        ' every row still gets an image, keyed by its position, e.g. the third row gets key "2".
        For Each item As ListViewItem In Zeichen_LV.Items
            If IO.File.Exists(Application.StartupPath + "\zeichen\einheiten\" + item.SubItems(1).Text) Then
                Zeichen_Bild = Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath + "\zeichen\einheiten\" + item.SubItems(1).Text)))
            Else
                Zeichen_Bild = My.Resources.kreuz
            End If
            ListZeichen.Images.Add(Zeichen_Count.ToString, Zeichen_Bild)
            item.ImageKey = Zeichen_Count.ToString
            Zeichen_Count += 1

        Next
        Anzahl_Zeichen_LBL.Text = Zeichen_LV.Items.Count.ToString
    End Sub
    Private Sub speichern_BTN_Click(sender As System.Object, e As System.EventArgs) Handles speichern_BTN.Click
        ' Name must be filled, and both coordinate labels count as missing when they are empty (as
        ' after leeren) or show "-".
        If Name_TXT.Text = "" Or Latitude_LBL.Text = "-" Or Longitude_LBL.Text = "-" Or Latitude_LBL.Text = "" Or Longitude_LBL.Text = "" Then
            Dim info = New Info_Dialog("Eingaben (Name, Koordinate) überprüfen", Color.Red)
            info.Show()
            Exit Sub
        End If


        con.Close()
        con.Open()
        cmd.CommandText = "Insert into Objektzeichen (Objektid,  Name, Bild, lat, lng) values (?, ?, ?, ?, ?)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Objektid", Objekt_ID.ToString)
        cmd.Parameters.AddWithValue("@Name", Name_TXT.Text)
        ' Bild takes whatever Bildspeicherpfad holds, which is empty when not exactly one image is
        ' selected.
        cmd.Parameters.AddWithValue("@Bild", Bildspeicherpfad)
        cmd.Parameters.AddWithValue("@lat", Latitude_LBL.Text)
        cmd.Parameters.AddWithValue("@lng", Longitude_LBL.Text)

        cmd.ExecuteNonQuery()

        con.Close()
        ' Clearing the inputs and reloading makes the new row show up in the saved list.
        leeren()
        Daten_Laden()
    End Sub
    Private Sub abbrechen_BTN_Click(sender As System.Object, e As System.EventArgs) Handles abbrechen_BTN.Click
        leeren()
    End Sub
    ''' <summary>
    ''' Resets name and coordinate labels and disables deletion; Bildspeicherpfad keeps its value.
    ''' </summary>
    Private Sub leeren()
        Name_TXT.Text = ""
        Latitude_LBL.Text = ""
        Longitude_LBL.Text = ""
        Löschen_BTN.Enabled = False
    End Sub

    Private Sub Löschen_BTN_Click(sender As System.Object, e As System.EventArgs) Handles Löschen_BTN.Click
        Zeichen_löschen()
    End Sub
    Private Sub Zeichen_löschen()

        ' Relies on a selected saved symbol; the delete button is enabled only while Zeichen_LV
        ' has a selection.
        If MessageBox.Show("Soll das Zeichen " & Zeichen_LV.SelectedItems(0).Text & " wirklich gelöscht werden?", "Zeichen löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            con.Close()
            con.Open()

            cmd.CommandText = "delete from Objektzeichen where ID = ?"
            cmd.Parameters.Clear()
            ' The Tag string written by Daten_Laden is converted back to the integer ID.
            cmd.Parameters.AddWithValue("@ID", CInt(Zeichen_LV.SelectedItems(0).Tag))
            cmd.ExecuteNonQuery()

            Daten_Laden()
            Löschen_BTN.Enabled = False
        End If
    End Sub

    Private Sub Filter_CB_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Filter_CB.KeyDown
        ' Enter searches only with non-empty text; Escape just clears the text.
        If e.KeyCode = Keys.Enter And Not Filter_CB.Text = "" Then
            Taktiche_Zeichen_Filter()
        End If
        If e.KeyCode = Keys.Escape Then
            Filter_CB.Text = ""
        End If

    End Sub

    Private Sub Filter_CB_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Filter_CB.SelectedIndexChanged
        Taktiche_Zeichen_Filter()

    End Sub

    ''' <summary>
    ''' Selects every list item whose text equals the combo text exactly and case-sensitively,
    ''' scrolls each into view, then clears the text for the next search.
    ''' </summary>
    Private Sub Taktiche_Zeichen_Filter()
        LV_Takt_Zeichen.SelectedItems.Clear()
        For Each item As ListViewItem In LV_Takt_Zeichen.Items
            If item.Text = Filter_CB.Text Then
                LV_Takt_Zeichen.Items(item.Index).EnsureVisible() 'wenn Eintrag nicht sichtbar - scroll nach unten
                LV_Takt_Zeichen.Items(item.Index).Selected = True 'item and Subitems selektiert
            End If
        Next

        Filter_CB.Text = ""
    End Sub

    Private Sub Koordinate_BTN_Click(sender As Object, e As System.EventArgs) Handles Koordinate_BTN.Click

        ' The red button shows that a coordinate is awaited; get_koordinate removes the handler
        ' again.
        AddHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate

        Koordinate_BTN.BackColor = Color.Red
    End Sub

    ''' <summary>
    ''' Events lacking lat or lng are ignored; the first complete pair fills the labels and
    ''' unsubscribes, so one click takes one coordinate. The parameters shadow the fields, leaving
    ''' the form's own coordinates unchanged.
    ''' </summary>
    Public Sub get_koordinate(Optional ByVal lat As String = "", Optional ByVal lng As String = "")
        If lat <> "" And lng <> "" Then
            Latitude_LBL.Text = lat
            Longitude_LBL.Text = lng

            RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
            Me.Focus()
            Koordinate_BTN.BackColor = SystemColors.Control
        End If
    End Sub


    Private Sub LV_Takt_Zeichen_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles LV_Takt_Zeichen.SelectedIndexChanged

        ' With several matches selected by the filter the count exceeds one, so name and path are
        ' cleared rather than taken from any of them.
        If LV_Takt_Zeichen.SelectedItems.Count = 1 Then


            Name_TXT.Text = LV_Takt_Zeichen.SelectedItems(0).Text


            Bildspeicherpfad = LV_Takt_Zeichen.SelectedItems(0).SubItems(1).Text


        Else
            Name_TXT.Text = ""

            Bildspeicherpfad = ""

        End If

    End Sub

    Private Sub Zeichen_LV_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Zeichen_LV.SelectedIndexChanged

        If Zeichen_LV.SelectedItems.Count > 0 Then
            Löschen_BTN.Enabled = True
        Else
            Löschen_BTN.Enabled = False
        End If

    End Sub

    Private Sub Karte_BTN_Click(sender As Object, e As System.EventArgs) Handles Karte_BTN.Click
        ' Without both GMap assemblies the map cannot run, so the download routine is started
        ' instead.
        If IO.File.Exists(Application.StartupPath & "\GMap.NET.Core.dll") And IO.File.Exists(Application.StartupPath & "\GMap.NET.WindowsForms.dll") Then
            If XML_Verarbeitung.XML_lesen("lagekarte", False) Then
                ' Opens the map tab through its menu item when no tab with that key exists, then
                ' jumps to the object's coordinate.
                If Not Funkruf.Hauptform.TabPages.ContainsKey("Lagekarte") Then
                    Funkruf.Lagekarte_TSMI.PerformClick()
                End If
                If lat <> "" And lng <> "" Then
                    Funkruf.Karte_GeheZu_Koordinate(lat, lng)
                Else
                    Dim info As Info_Dialog = New Info_Dialog("Keine Koordinaten hinterlegt", Color.Red)
                    info.Show()
                    Exit Sub
                End If

                ' Switches to the tab whose text is "Lagekarte"; if several match, the last one
                ' wins.
                For i = 0 To Funkruf.Hauptform.TabPages.Count - 1
                    If Funkruf.Hauptform.TabPages(i).Text = "Lagekarte" Then
                        Funkruf.Hauptform.SelectedIndex = i
                    End If
                Next
            Else
                Dim info As Info_Dialog = New Info_Dialog("Die Lagekarte wurde vom Konfigurator nicht freigegeben", Color.Red)
                info.Show()
            End If
        Else
            Funkruf.DLL_Download_Lagekarte()
        End If
    End Sub
End Class
