''' <summary>
''' Lets the user browse a tree of keyword categories and keywords from the Stichworte table, fill
''' in the {question} placeholders of chosen keywords, and collect the results into lageTEXT when
''' the form closes. Rows with Kategorie TRUE become TreeView nodes, loaded recursively by Parent
''' ID, with "0" as the root; rows with Kategorie FALSE under the selected node fill Stichworte_LV.
''' Every query reuses the one shared con, cmd and reader, so each step resets CommandText and
''' Parameters and closes and reopens the connection. Editing menus are attached only while
''' Funkruf.angemeldet is true, and the Funkruf events are subscribed on Load and removed on
''' Disposed.
''' </summary>
Public Class Lagemeldung_Stichworte
    Dim Modus As String
    ''' <summary>
    ''' The order matters: db_connection must set the connection string before Treeview_laden runs
    ''' its first query, and angemeldet attaches the context menus that match the current login
    ''' state.
    ''' </summary>
    Private Sub Lagemeldung_Stichworte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler Funkruf.angemeldet_event, AddressOf angemeldet
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        angemeldet()
        Treeview_laden()
    End Sub
    ''' <summary>
    ''' Removing the handlers stops the shared Funkruf events from still calling into this form
    ''' after it is disposed.
    ''' </summary>
    Private Sub Lagemeldung_Stichworte_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        RemoveHandler Funkruf.angemeldet_event, AddressOf angemeldet
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    ''' <summary>
    ''' Every method shares this connection, command and reader, so any query overwrites the
    ''' CommandText and Parameters left by the previous one.
    ''' </summary>
    Dim con As New Data.OleDb.OleDbConnection
    Dim cmd As New Data.OleDb.OleDbCommand
    Dim reader As Data.OleDb.OleDbDataReader
    ''' <summary>
    ''' Holds the result for the caller. Only the transfer button appends to it, and callers read it
    ''' after the form has closed.
    ''' </summary>
    Private _lageTEXT As String = ""
    Public Property lageTEXT() As String
        Get
            Return _lageTEXT
        End Get
        Private Set(ByVal value As String)
            _lageTEXT = value
        End Set
    End Property
    ''' <summary>
    ''' This field, tote and vermisste keep the last answer given to the matching casualty question.
    ''' That answer becomes the default the next time the question is asked. The setters are public,
    ''' so a caller can preset these values.
    ''' </summary>
    Private _verletzte As String = ""
    Public Property verletzte() As String
        Get
            Return _verletzte
        End Get
        Set(ByVal value As String)
            _verletzte = value
        End Set
    End Property
    Private _tote As String = ""
    Public Property tote() As String
        Get
            Return _tote
        End Get
        Set(ByVal value As String)
            _tote = value
        End Set
    End Property
    Private _vermisste As String = ""
    Public Property vermisste() As String
        Get
            Return _vermisste
        End Get
        Set(ByVal value As String)
            _vermisste = value
        End Set
    End Property
    ''' <summary>
    ''' Runs on Load and again whenever Funkruf raises update_DB_Pfad, so later queries use the
    ''' current Funkruf.con_text.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Einsatzstellenverwaltung.Funkruf.con_text
        cmd.Connection = con
    End Sub
    ''' <summary>
    ''' Attaches or removes the editing context menus of both views. It also runs when Funkruf
    ''' raises angemeldet_event, so logging in or out takes effect while the form is open.
    ''' </summary>
    Private Sub angemeldet()
        If Funkruf.angemeldet Then
            TV_Übersicht.ContextMenuStrip = Stichworte_TV_CMS
            Stichworte_LV.ContextMenuStrip = Stichworte_LV_CMS
        Else
            TV_Übersicht.ContextMenuStrip = Nothing
            Stichworte_LV.ContextMenuStrip = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Returns the Freitext of the row whose ID matches. With no matching row it returns "", and if
    ''' several rows match the last one read wins. Errors are logged, shown in a message box, and
    ''' also give "".
    ''' </summary>
    Private Function get_freitext(ItemID As String) As String
        Dim ret As String = ""
        con.Close()
        con.Open()
        cmd.CommandText = "select Freitext from Stichworte where ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", ItemID)

        Try
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader

            While reader.Read
                ret = reader.Item("Freitext").ToString
            End While
            reader.Close()
            con.Close()

        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            ' In debug mode the message shows the exception text and the method name. Otherwise
            ' the user sees only a generic message.
            If Funkruf.debug Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
            Else
                MsgBox("Fehler beim Laden des Freitextes!")
            End If

        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Expands the activated keyword's template. Text outside braces is copied unchanged, and each
    ''' {question} is replaced by the answer typed into an InputBox. Example: "Brand, {Wie viele
    ''' Tote gibt es?} Tote" with the answer 2 gives "Brand, 2 Tote", and tote becomes "2". A
    ''' cancelled InputBox inserts "". If a "{" is never closed, everything after it is dropped. A
    ''' "}" with no opening brace still prompts, using whatever Tempwort currently holds.
    ''' </summary>
    Private Sub Stichworte_LV_ItemActivate(sender As Object, e As EventArgs) Handles Stichworte_LV.ItemActivate
        Dim Freitext As String = ""
        Freitext = get_freitext(Stichworte_LV.SelectedItems(0).Tag.ToString)
        Dim Ergebnis As String = ""
        Dim Tempwort As String = ""
        Dim innerhalbdercodierung As Boolean = False
        For Each z In Freitext
            ' The closing brace is handled before the copy steps below. This means the "}" is
            ' never appended, and the collected question is used before the next "{" clears it.
            If z = "}" Then
                Dim WerteVerletzte As String = ""
                If Tempwort = "Wie viele Verletzte gibt es?" Then WerteVerletzte = verletzte
                If Tempwort = "Wie viele Tote gibt es?" Then WerteVerletzte = tote
                If Tempwort = "Wie viele Vermisste gibt es?" Then WerteVerletzte = vermisste
                innerhalbdercodierung = False
                Dim Ausfüllwert As String = InputBox(Tempwort, , WerteVerletzte)
                Ergebnis = Ergebnis & Ausfüllwert
                ' Stores the answer so the next template that asks the same casualty question
                ' offers it as the default.
                If Tempwort = "Wie viele Verletzte gibt es?" Then verletzte = Ausfüllwert
                If Tempwort = "Wie viele Tote gibt es?" Then tote = Ausfüllwert
                If Tempwort = "Wie viele Vermisste gibt es?" Then vermisste = Ausfüllwert
            End If
            ' At "{" the flag is still false here, so the brace itself never enters Tempwort. Only
            ' the characters after it are collected.
            If innerhalbdercodierung = True Then Tempwort = Tempwort & z
            If z <> "{" And z <> "}" And innerhalbdercodierung = False Then
                Ergebnis = Ergebnis & z

            End If
            If z = "{" Then
                innerhalbdercodierung = True
                Tempwort = ""
            End If
        Next
        ' Each activation adds one entry, so the same keyword can be chosen, and answered, more
        ' than once.
        Dim eintrag As New ListViewItem(Ergebnis)
        gewählte_Stichwörter_LV.Items.Add(eintrag)
        Stichwörter_übertragen_BTN.Enabled = True
    End Sub
    ''' <summary>
    ''' The menu is attached only on a right-click while an item is selected. Otherwise it is
    ''' detached, so right-clicking empty space opens nothing.
    ''' </summary>
    Private Sub gewählte_Stichwörter_LV_MouseUp(sender As Object, e As MouseEventArgs) Handles gewählte_Stichwörter_LV.MouseUp
        If gewählte_Stichwörter_LV.SelectedItems.Count > 0 And e.Button = MouseButtons.Right Then
            gewählte_Stichwörter_LV.ContextMenuStrip = gewählte_Stichwörter_CM
        Else
            gewählte_Stichwörter_LV.ContextMenuStrip = Nothing
        End If
    End Sub
    Private Sub gewählte_Stichwörter_LV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles gewählte_Stichwörter_LV.SelectedIndexChanged
        If gewählte_Stichwörter_LV.Items.Count = 0 Then
            Stichwörter_übertragen_BTN.Enabled = False
        Else
            Stichwörter_übertragen_BTN.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Appends every chosen entry followed by a space to any existing lageTEXT. Example: entries
    ''' "A" and "B" give "A B ". The form then closes so the caller can read the result.
    ''' </summary>
    Private Sub Stichwörter_übertragen_BTN_Click(sender As Object, e As EventArgs) Handles Stichwörter_übertragen_BTN.Click
        For Each l As ListViewItem In gewählte_Stichwörter_LV.Items
            lageTEXT = lageTEXT & l.Text & " "

        Next
        Me.Close()
    End Sub
    ''' <summary>
    ''' Removes the focused item, then enables transfer only while entries remain.
    ''' </summary>
    Private Sub StichwortEntfernenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StichwortEntfernenToolStripMenuItem.Click
        If gewählte_Stichwörter_LV.SelectedItems.Count > 0 Then
            gewählte_Stichwörter_LV.FocusedItem.Remove()
            If gewählte_Stichwörter_LV.Items.Count = 0 Then
                Stichwörter_übertragen_BTN.Enabled = False
            Else
                Stichwörter_übertragen_BTN.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Holds one Stichworte row. The loaders fill ID, Parent, Bezeichnung and Freitext, but not
    ''' Kategorie.
    ''' </summary>
    Public Class treeitem
        Public Property ID As String
        Public Property Parent As String
        Public Property Bezeichnung As String
        Public Property Kategorie As String
        Public Property Freitext As String
    End Class
    ''' <summary>
    ''' Rebuilds the whole tree from the root categories (Parent '0'). All rows are read into a list
    ''' before any node is built. This is required because FillTreeNode reuses the shared cmd,
    ''' reader and connection, and would close them in the middle of this read.
    ''' </summary>
    Public Sub Treeview_laden()
        Dim treeitems As New List(Of Lagemeldung_Stichworte.treeitem)

        cmd.CommandText = "select * from Stichworte where Parent ='0' and Kategorie = TRUE"
        cmd.Parameters.Clear()

        TV_Übersicht.Nodes.Clear()
        Try
            ' The tree is rebuilt and its selection is lost, so the keyword list of the old
            ' selection is cleared.
            Stichworte_LV.Items.Clear()
            con.Close()
            con.Open()


            reader = cmd.ExecuteReader
            Dim item As treeitem
            While reader.Read
                item = New treeitem
                item.ID = reader.Item("ID").ToString
                item.Parent = reader.Item("Parent").ToString
                item.Bezeichnung = reader.Item("Bezeichnung").ToString
                item.Freitext = reader.Item("Freitext").ToString
                treeitems.Add(item)
            End While


            con.Close()

        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            MsgBox("Fehler beim Laden der Stichworte!")
        End Try
        ' Runs outside the Try block, so rows read before an error still become nodes.
        For Each dItem In treeitems
            Dim TNode As TreeNode = New TreeNode(dItem.Bezeichnung)
            TNode.Tag = dItem.ID
            TV_Übersicht.Nodes.Add(TNode)

            FillTreeNode(TNode, dItem.ID)
        Next

    End Sub
    ''' <summary>
    ''' Adds every child category of parent under dNode, then recurses into each child depth-first.
    ''' Each level reads its rows into its own list before recursing, for the same shared-reader
    ''' reason as in Treeview_laden. Errors are only logged. The ancestor check in the drag-drop
    ''' handler stops moves from creating a Parent cycle, which this recursion would otherwise
    ''' follow without end.
    ''' </summary>
    Private Sub FillTreeNode(ByVal dNode As System.Windows.Forms.TreeNode, ByVal parent As String)
        Dim treeitems As New List(Of Lagemeldung_Stichworte.treeitem)
        cmd.CommandText = "select * from Stichworte where Parent = ? and Kategorie = TRUE"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", parent)

        Try


            con.Close()
            con.Open()


            reader = cmd.ExecuteReader
            Dim item As treeitem
            While reader.Read
                item = New treeitem
                item.ID = reader.Item("ID").ToString
                item.Parent = reader.Item("Parent").ToString
                item.Bezeichnung = reader.Item("Bezeichnung").ToString
                item.Freitext = reader.Item("Freitext").ToString
                treeitems.Add(item)
            End While


            con.Close()

        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        End Try
        Try
            For Each dItem In treeitems
                Dim TNode As TreeNode = New TreeNode(dItem.Bezeichnung)
                TNode.Tag = dItem.ID
                dNode.Nodes.Add(TNode)

                FillTreeNode(TNode, dItem.ID)
            Next
        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        End Try

    End Sub
    Private Sub TV_Übersicht_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TV_Übersicht.AfterSelect
        listview_laden()

    End Sub
    ''' <summary>
    ''' Lists the keywords (Kategorie FALSE) whose Parent is the selected node's ID. Each item's Tag
    ''' keeps the row ID, which get_freitext and the edit and delete handlers rely on. A node must
    ''' be selected.
    ''' </summary>
    Public Sub listview_laden()
        Stichworte_LV.Items.Clear()
        Dim Auswahl As String = TV_Übersicht.SelectedNode.Tag.ToString
        Dim treeitems As New List(Of Lagemeldung_Stichworte.treeitem)
        cmd.CommandText = "select * from Stichworte where Parent = ? and Kategorie = FALSE"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", Auswahl)

        Try
            Stichworte_LV.Items.Clear()
            con.Close()
            con.Open()


            reader = cmd.ExecuteReader
            Dim item As treeitem
            While reader.Read 'Solange durchlaufen, bis alles in LV geschrieben
                item = New treeitem
                item.ID = reader.Item("ID").ToString
                item.Parent = reader.Item("Parent").ToString
                item.Bezeichnung = reader.Item("Bezeichnung").ToString
                item.Freitext = reader.Item("Freitext").ToString
                treeitems.Add(item)
            End While


            con.Close()

        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            MsgBox("Fehler beim Laden der Stichworte!")
        End Try
        Try
            For Each dItem In treeitems
                Dim entry As New ListViewItem(dItem.Bezeichnung)
                entry.Tag = dItem.ID
                Stichworte_LV.Items.Add(entry)
            Next
        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        End Try
    End Sub
    ''' <summary>
    ''' Dragging is possible only while move mode has set AllowDrop on the tree.
    ''' </summary>
    Private Sub TV_Übersicht_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles TV_Übersicht.ItemDrag
        ' Do the initial set-up for the drag
        TV_Übersicht.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub
    Private Sub TV_Übersicht_DragEnter(sender As Object, e As DragEventArgs) Handles TV_Übersicht.DragEnter
        e.Effect = DragDropEffects.Move
    End Sub
    ''' <summary>
    ''' Moves a category under the node it is dropped on, or to the root when dropped on empty
    ''' space, and stores the new Parent. The loop walks up from the drop target and aborts if it
    ''' meets the moved node. Example: dragging A onto its child A/B reaches A via B.Parent and
    ''' exits, so a node never becomes its own ancestor.
    ''' </summary>
    Private Sub TV_Übersicht_DragDrop(sender As Object, e As DragEventArgs) Handles TV_Übersicht.DragDrop
        Dim ptNodePos As Point = CType(sender, TreeView).PointToClient(New Point(e.X, e.Y))
        Dim MovedNode As Windows.Forms.TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)
        Dim DroppedNode As Windows.Forms.TreeNode = CType(sender, TreeView).GetNodeAt(ptNodePos)
        Dim pruefNode As Windows.Forms.TreeNode = DroppedNode
        While pruefNode IsNot Nothing
            If pruefNode Is MovedNode Then Exit Sub
            pruefNode = pruefNode.Parent
        End While

        ' "0" is the Parent value that marks a root category.
        Dim NewParent As String = "0"
        Dim MovedItem As String = "0"
        MovedItem = MovedNode.Tag.ToString

        ' Remove the node from it's current location
        If MovedNode.Parent Is Nothing Then
            MovedNode.TreeView.Nodes.Remove(MovedNode)
        Else
            MovedNode.Parent.Nodes.Remove(MovedNode)
        End If

        ' Add the node to it's new location
        If DroppedNode Is Nothing Then
            TV_Übersicht.Nodes.Insert(TV_Übersicht.Nodes.Count + 1, MovedNode)
            NewParent = "0"
        Else
            ' NewParent takes the target's ID, so the moved category becomes a child of the node
            ' it was dropped on.
            DroppedNode.Nodes.Insert(DroppedNode.Index + 1, MovedNode)
            NewParent = DroppedNode.Tag.ToString
        End If


        ' Only the Parent column changes. The tree is not reloaded because the nodes have already
        ' been moved on screen.
        cmd.CommandText = "UPDATE Stichworte set Parent = ? where ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", NewParent)
        cmd.Parameters.AddWithValue("?", MovedItem)
        con.Close()
        con.Open()
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub
    ''' <summary>
    ''' Creates a keyword under the selected category from the edit dialog. The row is saved only if
    ''' both name and free text are non-empty, and Kategorie '0' marks it as a keyword. The list is
    ''' reloaded in every case.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_LV_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem_LV.Click
        If TV_Übersicht.SelectedNode IsNot Nothing Then
            Dim sb As New Lagemeldung_Stichwortbearbeitung
            sb.ShowDialog()
            If sb.Bezeichnung <> "" And sb.Freitext <> "" Then
                con.Close()
                con.Open()
                cmd.CommandText = "insert into Stichworte (Parent, Bezeichnung, Kategorie, Freitext) VALUES (?, ?, '0', ?)" ' Die Daten in Tabelle anfügen
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", TV_Übersicht.SelectedNode.Tag.ToString)
                cmd.Parameters.AddWithValue("?", sb.Bezeichnung)
                cmd.Parameters.AddWithValue("?", sb.Freitext)
                cmd.ExecuteNonQuery()
                ' @@Identity returns the last autonumber generated on this connection, so it must
                ' run before con.Close.
                Dim strSQL As String = "Select @@Identity"

                cmd.Parameters.Clear()
                cmd.CommandText = strSQL
                Dim newID As String = cmd.ExecuteScalar().ToString
                con.Close()
            End If
            listview_laden()
        Else
            Dim d As New Info_Dialog("Sie müssen erst einen Menüpunkt links anlegen", Color.Red)
            d.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens the edit dialog prefilled with the stored free text and the displayed name. The row is
    ''' updated only if both values come back non-empty, and it is located by the item's Tag ID.
    ''' </summary>
    Private Sub ÄndernToolStripMenuItem_LV_Click(sender As Object, e As EventArgs) Handles ÄndernToolStripMenuItem_LV.Click
        If Stichworte_LV.SelectedItems.Count > 0 Then
            Dim sb As New Lagemeldung_Stichwortbearbeitung
            sb.Freitext = get_freitext(Stichworte_LV.SelectedItems(0).Tag.ToString)
            sb.Bezeichnung = Stichworte_LV.SelectedItems(0).Text
            sb.ShowDialog()
            If sb.Bezeichnung <> "" And sb.Freitext <> "" Then
                con.Close()
                con.Open()
                cmd.CommandText = "UPDATE Stichworte set Bezeichnung = ?, Freitext = ? WHERE ID = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", sb.Bezeichnung)
                cmd.Parameters.AddWithValue("?", sb.Freitext)
                cmd.Parameters.AddWithValue("?", Stichworte_LV.SelectedItems(0).Tag.ToString)
                cmd.ExecuteNonQuery()
                con.Close()
            End If
            listview_laden()
        End If
    End Sub

    ''' <summary>
    ''' After a Yes, deletes only the selected keyword row, then reloads the list.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_LV_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem_LV.Click
        If Stichworte_LV.SelectedItems.Count > 0 Then
            If MsgBox("Wollen Sie den ausgewählten Datensatz wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            con.Close()
            con.Open()
            cmd.CommandText = "Delete from Stichworte WHERE ID = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Stichworte_LV.SelectedItems(0).Tag.ToString)
            cmd.ExecuteNonQuery()
            con.Close()
            listview_laden()
        End If
    End Sub

    ''' <summary>
    ''' Adds a category under the selected node, or at the root ("0") when nothing is selected.
    ''' Kategorie '1' marks it as a category. A blank or cancelled name skips the insert, but the
    ''' tree is reloaded anyway.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_TV_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem_TV.Click
        Dim NeuesItem As String = ""
        Dim ParentItem As String = "0"

        If TV_Übersicht.SelectedNode Is Nothing Then
            ParentItem = "0"
        Else
            ParentItem = TV_Übersicht.SelectedNode.Tag.ToString
        End If
        NeuesItem = InputBox("Name des Menüpunktes?")
        If NeuesItem <> "" Then
            con.Close()
            con.Open()
            cmd.CommandText = "insert into Stichworte (Parent, Bezeichnung, Kategorie) VALUES (?, ?, '1')" ' Die Daten in Tabelle anfügen
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", ParentItem)
            cmd.Parameters.AddWithValue("?", NeuesItem)
            cmd.ExecuteNonQuery()
            Dim strSQL As String = "Select @@Identity"

            cmd.Parameters.Clear()
            cmd.CommandText = strSQL
            Dim newID As String = cmd.ExecuteScalar().ToString
            con.Close()
        End If
        Treeview_laden()
    End Sub

    ''' <summary>
    ''' Renames the selected category. A blank or cancelled input leaves the name unchanged, and the
    ''' tree is rebuilt afterwards.
    ''' </summary>
    Private Sub ÄndernToolStripMenuItem_TV_Click(sender As Object, e As EventArgs) Handles ÄndernToolStripMenuItem_TV.Click
        If TV_Übersicht.SelectedNode IsNot Nothing Then
            Dim NeuesItem As String = ""

            NeuesItem = InputBox("Name des Menüpunktes?", , TV_Übersicht.SelectedNode.Text)
            If NeuesItem <> "" Then
                con.Close()
                con.Open()
                cmd.CommandText = "UPDATE Stichworte set Bezeichnung = ? WHERE ID = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", NeuesItem)
                cmd.Parameters.AddWithValue("?", TV_Übersicht.SelectedNode.Tag.ToString)
                cmd.ExecuteNonQuery()
                con.Close()
            End If
            Treeview_laden()
        End If
    End Sub

    ''' <summary>
    ''' The connection is opened here because Unterpunkte_loeschen runs its queries without opening
    ''' it. All descendants are deleted first, then the selected row itself.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_TV_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem_TV.Click
        If TV_Übersicht.SelectedNode IsNot Nothing Then
            If MsgBox("Wollen Sie den ausgewählten Datensatz wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            con.Close()
            con.Open()
            Unterpunkte_loeschen(TV_Übersicht.SelectedNode.Tag.ToString)
            cmd.CommandText = "Delete from Stichworte WHERE ID = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", TV_Übersicht.SelectedNode.Tag.ToString)
            cmd.ExecuteNonQuery()
            con.Close()
            Treeview_laden()
        End If
    End Sub

    ''' <summary>
    ''' Deletes every descendant of parent, categories and keywords alike. The child IDs are read
    ''' completely and the reader is closed before recursing, because the recursive calls replace
    ''' the shared command and reader. Example for A→B→C: the call for C deletes nothing, the call
    ''' for B deletes C, and the call for A deletes B. The caller then deletes A.
    ''' </summary>
    Private Sub Unterpunkte_loeschen(ByVal parent As String)
        Dim ids As New List(Of String)
        cmd.CommandText = "select ID from Stichworte where Parent = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", parent)
        reader = cmd.ExecuteReader
        While reader.Read
            ids.Add(reader.Item("ID").ToString)
        End While
        reader.Close()
        For Each unterpunkt As String In ids
            Unterpunkte_loeschen(unterpunkt)
        Next
        cmd.CommandText = "Delete from Stichworte WHERE Parent = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", parent)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Follows the Checked state of the move item. While move mode is on, new, edit and delete are
    ''' disabled and drag and drop on the tree is allowed.
    ''' </summary>
    Private Sub VerschiebenToolStripMenuItem_TV_Click(sender As Object, e As EventArgs) Handles VerschiebenToolStripMenuItem_TV.Click
        NeuToolStripMenuItem_TV.Enabled = Not VerschiebenToolStripMenuItem_TV.Checked
        ÄndernToolStripMenuItem_TV.Enabled = Not VerschiebenToolStripMenuItem_TV.Checked
        LöschenToolStripMenuItem_TV.Enabled = Not VerschiebenToolStripMenuItem_TV.Checked
        TV_Übersicht.AllowDrop = VerschiebenToolStripMenuItem_TV.Checked
    End Sub
End Class
