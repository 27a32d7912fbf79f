' Shows the PDF files kept in a Rettungskarten folder beside the program. The folder's subfolders
' appear as a tree, and selecting a node lists that folder's PDFs. The combo box can jump to a
' listed file, and the open button passes the chosen PDF to the shell. Tree node paths are
' appended to Rettungskarten_path to get real file paths. The login state read from Funkruf
' decides whether the menu is visible and whether "delete all" is allowed, and it is refreshed
' through an event that is subscribed on Load and removed on FormClosed.
Imports System.IO


Public Class Rettungskarte

    Dim endung As String = Nothing
    Dim Datei As String = Nothing
    ''' <summary>
    ''' Tree node FullPath values are appended to this root, so a node "A\B" maps to
    ''' StartupPath\Rettungskarten\A\B, given the default backslash PathSeparator.
    ''' </summary>
    Dim Rettungskarten_path As String = Application.StartupPath & "\Rettungskarten\"


    Private Sub Rettungskarte_Load(sender As Object, e As EventArgs) Handles Me.Load
        mehrfachverwendet.Tasten_durchlassen(Filter_CB)
        ' The handler is subscribed before the first call so that later login changes update the
        ' menu. FormClosed removes it so the shared event stops calling into a closed form.
        AddHandler Funkruf.angemeldet_event, AddressOf angemeldet
        angemeldet()
        If Directory.Exists(Application.StartupPath & "\Rettungskarten") Then
            Rettungskarten_TV.Nodes.Clear()
            ShowTree(Application.StartupPath & "\Rettungskarten\")
        End If
    End Sub

    Private Sub Rettungskarte_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler Funkruf.angemeldet_event, AddressOf angemeldet
    End Sub

    ''' <summary>
    ''' Only folders become nodes and the root folder itself gets none, so its direct subfolders are
    ''' the top-level nodes. Nodes are appended, so callers clear the tree first.
    ''' </summary>
    Public Sub ShowTree(Path As String)
        Dim dir As DirectoryInfo = New DirectoryInfo(Path)
        For Each subdir In dir.GetDirectories()
            Dim dNode As TreeNode = New TreeNode(subdir.Name)
            Rettungskarten_TV.Nodes.Add(dNode)
            FillTreeNode(dNode, subdir.FullName)
        Next
    End Sub

    ''' <summary>
    ''' Recurses depth-first, building each child path from the node text, which equals the folder
    ''' name. Any exception, such as denied access, is swallowed and leaves that branch incomplete.
    ''' </summary>
    Private Sub FillTreeNode(dNode As TreeNode, path As String)
        Try
            Dim dir As DirectoryInfo = New DirectoryInfo(path)
            For Each subdir In dir.GetDirectories()
                Dim tDir As TreeNode = New TreeNode(subdir.Name)
                dNode.Nodes.Add(tDir)

                FillTreeNode(tDir, path & "\" & tDir.Text)
            Next
        Catch
        End Try
    End Sub



    Private Sub TreeView1AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Rettungskarten_TV.AfterSelect

        ' The list and the combo box are rebuilt together from the selected folder's direct files
        ' only. Subfolders are not searched.
        Rettungskarten_LV.Items.Clear()
        Filter_CB.Items.Clear()
        Dim strarFiles(), strarmatch() As String
        Dim allowablefileTypes() As String = {".pdf"}
        Try
            strarFiles = IO.Directory.GetFiles(Rettungskarten_path & Rettungskarten_TV.SelectedNode.FullPath)
        Catch ex As IOException
            Exit Sub
        Catch ex As UnauthorizedAccessException
            Exit Sub
        End Try
        ' Keeps files whose extension equals ".pdf" ignoring case, so "Card.PDF" stays and
        ' "Card.pdf.bak" is dropped.
        strarmatch = Array.FindAll(strarFiles, Function(pfad As String) Array.Exists(allowablefileTypes, Function(extension As String) String.Equals(IO.Path.GetExtension(pfad), extension, StringComparison.InvariantCultureIgnoreCase)))

        Dim i As Integer = 0
        For Each Raum In strarmatch
            Dim file As String = Path.GetFileNameWithoutExtension(Raum)
            Dim ext As String = Path.GetExtension(Raum)

            With Rettungskarten_LV.Items
                ' The item text is the file name without its extension, and öffnenBTN_Click
                ' appends ".pdf" to it again. The image index counts up from 0.
                Dim item = New ListViewItem(file, i)
                Filter_CB.Items.Add(file)
                With item.SubItems
                    ' The second column holds the path relative to the root, e.g. "A\B\Card.pdf".
                    .Add(Rettungskarten_TV.SelectedNode.FullPath & "\" & file & ext)
                End With
                .Add(item)
            End With
            i += 1
        Next

    End Sub

    Private Sub Filter_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Filter_CB.KeyDown
        ' Enter filters only when text is present. Escape only clears the box.
        If e.KeyCode = Keys.Enter And Filter_CB.Text <> "" Then
            Filter()
        End If
        If e.KeyCode = Keys.Escape Then
            Filter_CB.Text = ""
        End If
    End Sub

    Private Sub Filter_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Filter_CB.SelectedIndexChanged

        Filter()

    End Sub

    ''' <summary>
    ''' Selects each item whose text exactly matches the combo text (case-sensitive) and scrolls it
    ''' into view. It then empties the combo box for the next entry.
    ''' </summary>
    Private Sub Filter()

        Rettungskarten_LV.SelectedItems.Clear()
        For Each item As ListViewItem In Rettungskarten_LV.Items
            If item.Text = Filter_CB.Text Then
                Rettungskarten_LV.Items(item.Index).Selected = True
                Rettungskarten_LV.Items(item.Index).EnsureVisible()
            End If
        Next

        Filter_CB.Text = ""

    End Sub

    ''' <summary>
    ''' Schaltet die verschiedenen Funktionen entsprechend des Anmeldezustandes frei
    ''' </summary>
    Private Sub angemeldet()

        ' The menu strip is shown only while logged in.
        If Funkruf.angemeldet = True Then
            RettungskartenMenüStrip.Visible = True
        Else
            RettungskartenMenüStrip.Visible = False
        End If
        ' "Delete all" is enabled only for Konfigurator. Otherwise it is disabled and a tooltip
        ' explains why.
        If Funkruf.Konfigurator Then
            AlleEinträgeLöschenToolStripMenuItem.Enabled = True
            AlleEinträgeLöschenToolStripMenuItem.ToolTipText = Nothing
        Else
            AlleEinträgeLöschenToolStripMenuItem.ToolTipText = "Sie haben keine Berechtigung, diese Aktion auszuführen!"
            AlleEinträgeLöschenToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub öffnenBTN_Click(sender As Object, e As EventArgs) Handles öffnenBTN.Click
        ' Builds the path from the tree node and the first selected item, adding ".pdf" back.
        ' Process.Start then opens the file with its associated program.
        Datei = "\Rettungskarten\" & Rettungskarten_TV.SelectedNode.FullPath & "\" & Rettungskarten_LV.SelectedItems(0).Text & ".pdf"
        System.Diagnostics.Process.Start(Application.StartupPath & Datei)
    End Sub

    Private Sub DateiübersichtLV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Rettungskarten_LV.SelectedIndexChanged, Dateiüberdsicht_LV.SelectedIndexChanged
        ' The open button is enabled only when exactly one item is selected.
        If Rettungskarten_LV.Items.Count > 0 And Rettungskarten_LV.SelectedItems.Count = 1 Then
            öffnenBTN.Enabled = True
        Else
            öffnenBTN.Enabled = False
        End If
    End Sub

    Private Sub OrdnerÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrdnerÖffnenToolStripMenuItem.Click
        ' The message tells the user to click the reload button, which is made visible here.
        MsgBox("Ordner ""Rettungskarten"" wird geöffnet" & vbNewLine & vbNewLine & "Bitte achten Sie darauf, nur "".pdf "" Dateien zu verwenden." & vbNewLine & vbNewLine & "Wenn Sie die Änderung durchgeführt haben, klicken Sie auf den Button in der Mitte des Fensters, um zu aktualiseren.")
        Übersicht_neu_laden_BTN.Visible = True
        System.Diagnostics.Process.Start(Application.StartupPath & "\Rettungskarten")
    End Sub

    Private Sub Übersicht_neu_laden_BTN_Click(sender As Object, e As EventArgs) Handles Übersicht_neu_laden_BTN.Click
        Rettungskarten_LV.Items.Clear()
        ' Both controls are cleared because ShowTree only appends. The reload button is hidden
        ' again afterwards.
        Rettungskarten_TV.Nodes.Clear()
        If Directory.Exists(Application.StartupPath & "\Rettungskarten") Then
            ShowTree(Application.StartupPath & "\Rettungskarten\")
        End If
        Übersicht_neu_laden_BTN.Visible = False
    End Sub

    Private Sub AlleEinträgeLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleEinträgeLöschenToolStripMenuItem.Click
        If MessageBox.Show("Wollen Sie ALLE Rettungskarten wirklich löschen?", "Rettungskarten löschen?",
        MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            ' After the Yes confirmation, a second dialog is shown modally. Only a Result() of
            ' exactly "False" aborts, and it does so with a red message.
            Dim konfigurator As New Anmelden("Konfigurator", 0)
            konfigurator.ShowDialog()
            If konfigurator.Result() = "False" Then
                Dim Fehler As New Info_Dialog("Löschen aller Rettungskarten ist nicht möglich", Color.Red)
                Fehler.Show()
                Exit Sub
            End If
            Try
                Dim anz As Integer = 0
                ' Takes every file of any type in all subfolders, so non-PDF files are deleted as
                ' well. Folders remain, so the tree keeps its nodes.
                For Each Datei As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Rettungskarten\", FileIO.SearchOption.SearchAllSubDirectories, "*.*")
                    ' Mono's My.Computer.FileSystem.DeleteFile with these options deletes a directory of that name; FileIO's own deletes the file.
                    FileIO.FileSystem.DeleteFile(Datei, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                    anz += 1
                Next
                ' The success message and the list clear happen only if at least one file was
                ' deleted. If an exception occurs, files already deleted stay deleted and no
                ' message is shown.
                If anz > 0 Then
                    Dim erfolg As New Info_Dialog("Es wurden " & anz & " Rettungskarten gelöscht", Color.Green)
                    erfolg.Show()
                    Rettungskarten_LV.Items.Clear()
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
