' Builds the vehicle-symbol list on the configuration form from the current deployment's vehicle
' table, loading each type's image files from a per-organisation folder under the startup path,
' and lets the user copy a new image into a chosen subfolder. Selecting a list item sets the
' shared verzeichnisOrganisation field, which the copy and open-folder actions then rely on, so
' they only work after a selection. Map coordinates can be taken from a geocoded place name or
' from an event raised while waiting for a coordinate. The FMS part lists radio call names from
' the Funkruf table, splits the selected code into its combo boxes and manages the connection
' options. The shared connection, command and reader are reopened and reused by each database
' method in turn.
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Bitmap
Imports System.Runtime.InteropServices
Imports ESV1.Core
Imports GMap.NET

Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the symbol list from scratch: it collects distinct organisation/type pairs, then
    ''' looks up image files for each pair. Every matching image becomes its own item, and a missing
    ''' folder or missing image adds the cross placeholder instead. zz is both the image-list key
    ''' and the image index, so images and items stay aligned. Example: if the first type has two
    ''' images and the second type's folder is missing, they get indices 0 and 1, and the cross gets
    ''' index 2.
    ''' </summary>
    Public Sub Lagekarte_lesen()

        'Lagekarte Tab

        Dim auflistung As typen
        ' Keyed by organisation plus type, so that each pair is processed once. For example,
        ' "Feuerwehr" with "HLF" gets the key "FeuerwehrHLF".
        Dim verarbeitungsListe As New Collection

        ' The image list is emptied together with the items because zz restarts at 0, and old
        ' images with the same keys would otherwise remain.
        TV_Takt_Zeichen.Nodes.Clear()
        Fahrzeugtypen_IL.Images.Clear()
        Lagekarte_LV.Items.Clear()
        verarbeitungsListe.Clear()

        Lagekarte_Ordner_LBL.Text = ""

        con.Close()
        con.Open()
        ' Each deployment has its own vehicle table, named by the current deployment plus
        ' "_Fahrzeuge".
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Fahrzeuge"
        reader = cmd.ExecuteReader()
        While reader.Read

            auflistung = New typen
            auflistung.Organisation = reader("BOS").ToString
            auflistung.Typ = reader("Typ").ToString

            Dim WeitereSucheIndex As String = auflistung.Organisation + auflistung.Typ
            ' Rows with an empty BOS or Typ are skipped, and a repeated pair is dropped because
            ' its key is already in the collection.
            If auflistung.Organisation <> "" And auflistung.Typ <> "" And Not verarbeitungsListe.Contains(WeitereSucheIndex) Then
                verarbeitungsListe.Add(auflistung, WeitereSucheIndex)
            End If

        End While
        reader.Close()
        con.Close()
        Dim zz As Integer
        Dim unterstuetzteDateitypen = New String() {".jpg", ".png", ".gif"}
        zz = 0


        For Each taktischeZeichen As typen In verarbeitungsListe

            ' When the shared water-rescue folder exists, Wasserwacht and DLRG both read from
            ' "Wasserrettung". The selection handler uses the same mapping, so the two must stay
            ' in sync.
            If verzeichnisWasserrettungVorhanden = True Then
                If taktischeZeichen.Organisation.ToString = "Wasserwacht" Or taktischeZeichen.Organisation.ToString = "DLRG" Then
                    verzeichnisOrganisation = "Wasserrettung"
                Else
                    verzeichnisOrganisation = taktischeZeichen.Organisation.ToString
                End If
            Else
                verzeichnisOrganisation = taktischeZeichen.Organisation.ToString
            End If


            If Directory.Exists(Application.StartupPath + "\zeichen\einheiten\" + verzeichnisOrganisation + "\") Then

                ' A "/" in the type is replaced by "-" because file names cannot contain it, so
                ' "HLF 20/16" searches for "HLF 20-16.*". The search covers all subfolders, which
                ' means one type can yield several items.
                Dim Alleinheiten = Directory.GetFiles(Application.StartupPath + "\zeichen\einheiten\" + verzeichnisOrganisation + "\", taktischeZeichen.Typ.ToString.Replace("/", "-") + ".*", SearchOption.AllDirectories)


                ' Filters the search result so that only files with one of the three image
                ' extensions are kept; a same-named ".txt" file, for example, is ignored.
                Dim rgx As Predicate(Of String)
                ' The extension test ignores case, so .jpg, .png and .gif files count in any
                ' spelling.
                rgx = (Function(x) unterstuetzteDateitypen.Contains(System.IO.Path.GetExtension(x).ToLowerInvariant()))

                Dim bb As String() = Array.FindAll(Alleinheiten, rgx)
                ' The folder exists but holds no usable image for this type, so the cross
                ' placeholder stands in.
                If (bb.Length = 0) Then
                    'keine Grafikdatei in Verzeichnis vorhanden 
                    Fahrzeugtypen_IL.Images.Add(zz.ToString, My.Resources.kreuz)
                    Dim LV As New ListViewItem(taktischeZeichen.Typ, zz)
                    LV.Tag = taktischeZeichen.Organisation
                    ' The group comes from gruppe_setzen's index, so the ListView must already
                    ' contain the groups in that order.
                    LV.Group = Lagekarte_LV.Groups.Item(gruppe_setzen(taktischeZeichen.Organisation))
                    Lagekarte_LV.Items.Add(LV)
                    zz += 1

                Else
                    For Each Datei In bb
                        Dim Fahrzeugzeichen As Image
                        Dim LV As ListViewItem

                        ' The file is opened with ReadWrite sharing and the image is copied into a
                        ' new Bitmap. Both usings can then release the stream and the file, which
                        ' lets a later File.Copy overwrite that file.
                        Using fs As Stream = New FileStream(Datei, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)

                            Using tmpZeichen As Image = Image.FromStream(fs)
                                Fahrzeugzeichen = New Bitmap(tmpZeichen)
                            End Using
                        End Using

                        ' The image is added before the item so that index zz already exists when
                        ' the item refers to it.
                        Fahrzeugtypen_IL.Images.Add(zz.ToString, Fahrzeugzeichen)

                        LV = New ListViewItem(taktischeZeichen.Typ, zz)
                        LV.Tag = taktischeZeichen.Organisation
                        LV.Group = Lagekarte_LV.Groups.Item(gruppe_setzen(taktischeZeichen.Organisation))
                        Lagekarte_LV.Items.Add(LV)
                        zz += 1
                    Next

                End If
            Else


                ' No folder exists for this organisation, so the type is still listed, but with
                ' the cross placeholder.
                Fahrzeugtypen_IL.Images.Add(zz.ToString, My.Resources.kreuz)
                Dim LV As New ListViewItem(taktischeZeichen.Typ, zz)
                LV.Tag = taktischeZeichen.Organisation
                LV.Group = Lagekarte_LV.Groups.Item(gruppe_setzen(taktischeZeichen.Organisation))
                Lagekarte_LV.Items.Add(LV)
                zz += 1


            End If

        Next

    End Sub

    ''' <summary>
    ''' Maps an organisation name to its ListView group index. Any name not listed returns 0, the
    ''' same as Bundeswehr.
    ''' </summary>
    Public Function gruppe_setzen(Organisation As String) As Integer

        gruppe_setzen = 0
        Select Case Organisation
            Case "Bundeswehr"
                gruppe_setzen = 0
            Case "DLRG"
                gruppe_setzen = 1
            Case "Feuerwehr"
                gruppe_setzen = 2
            Case "Polizei"
                gruppe_setzen = 3
            Case "Rettungsdienst"
                gruppe_setzen = 4
            Case "Rettungshundestaffel"
                gruppe_setzen = 5
            Case "THW"
                gruppe_setzen = 6
            Case "Bergwacht"
                gruppe_setzen = 7
            Case "Wasserwacht"
                gruppe_setzen = 8

        End Select

    End Function

    ''' <summary>
    ''' Runs when the list selection changes. With an item selected, it enables the target-folder
    ''' tree and the file button, and stores the item's organisation folder in
    ''' verzeichnisOrganisation for the copy and open actions. The tree is then filled with that
    ''' folder's subfolders.
    ''' </summary>
    Private Sub Lagekarte_LV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Lagekarte_LV.SelectedIndexChanged
        If Lagekarte_LV.SelectedItems.Count > 0 Then
            Lagekarte_Datei_wählen_BTN.Enabled = True
            TV_Takt_Zeichen.Enabled = True
            If verzeichnisWasserrettungVorhanden = True Then
                If Lagekarte_LV.SelectedItems(0).Tag.ToString = "Wasserwacht" Or Lagekarte_LV.SelectedItems(0).Tag.ToString = "DLRG" Then
                    verzeichnisOrganisation = "Wasserrettung"
                Else
                    verzeichnisOrganisation = Lagekarte_LV.SelectedItems(0).Tag.ToString
                End If
            Else
                verzeichnisOrganisation = Lagekarte_LV.SelectedItems(0).Tag.ToString
            End If

            ShowTree(Application.StartupPath + "\zeichen\einheiten\" + verzeichnisOrganisation)
            Lagekarte_Ordner_LBL.Text = verzeichnisOrganisation

        Else
            Lagekarte_Datei_wählen_BTN.Enabled = False
            TV_Takt_Zeichen.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Copies a chosen image into the selected subfolder of the organisation folder. The copy is
    ''' named after the type, with "/" turned into "-", so that Lagekarte_lesen finds it. Example:
    ''' organisation "Feuerwehr", node "Löschzug", type "HLF 20/16" and a chosen "a.png" give
    ''' "\zeichen\einheiten\Feuerwehr\Löschzug\HLF 20-16.png".
    ''' </summary>
    Private Sub TypHinzufügen_BTN_Click(sender As Object, e As EventArgs) Handles Lagekarte_Datei_wählen_BTN.Click
        If Lagekarte_LV.SelectedItems.Count = 0 Then
            Dim LBD As New Info_Dialog("Typ  auswählen", Color.Red)
            LBD.Show()
            Exit Sub
        End If

        ' The target path is built from SelectedNode.FullPath, so a folder node has to be chosen
        ' before a file can be picked.
        If TV_Takt_Zeichen.SelectedNode Is Nothing Then
            Dim LBD As New Info_Dialog("Zielordner auswählen", Color.Red)
            LBD.Show()
            Exit Sub
        End If

        Using oFD = New System.Windows.Forms.OpenFileDialog()

            oFD.InitialDirectory = Application.StartupPath
            oFD.Filter = "Bild Dateien(*.jpg) (.*png) (.*gif)|*.jpg; *.png; *.gif"
            oFD.FilterIndex = 1
            oFD.Title = "Bild wählen"
            oFD.RestoreDirectory = True

            If oFD.ShowDialog() = DialogResult.OK Then


                    Dim Quelldatei As New IO.FileInfo(oFD.FileName)

                    ' FullPath joins node names with the tree's separator, which matches the real
                    ' subfolder layout that ShowTree read. The directory is created in case it has
                    ' been removed since then.
                    If Not Directory.Exists(Application.StartupPath + "\zeichen\einheiten\" + verzeichnisOrganisation + "\" + TV_Takt_Zeichen.SelectedNode.FullPath + "\") Then
                        Directory.CreateDirectory(Application.StartupPath + "\zeichen\einheiten\" + verzeichnisOrganisation + "\" + TV_Takt_Zeichen.SelectedNode.FullPath + "\")
                    End If
                    ' The copy is skipped when the chosen file already is the target, because a
                    ' file cannot be copied onto itself. Otherwise an existing target is
                    ' overwritten. A file with the same name but another extension stays, so both
                    ' show up after reloading.
                    If Not oFD.FileName = Application.StartupPath + "\zeichen\einheiten\" + verzeichnisOrganisation + "\" + TV_Takt_Zeichen.SelectedNode.FullPath + "\" + Lagekarte_LV.SelectedItems(0).Text.ToString.Replace("/", "-") + Quelldatei.Extension Then
                        File.Copy(oFD.FileName, Application.StartupPath + "\zeichen\einheiten\" + verzeichnisOrganisation + "\" + TV_Takt_Zeichen.SelectedNode.FullPath + "\" + Lagekarte_LV.SelectedItems(0).Text.ToString.Replace("/", "-") + Quelldatei.Extension, True)
                    End If
                    Dim LBD As New Info_Dialog("Taktischeszeichen geändert", Color.Green)
                    LBD.Show()

                    ' Reloading clears the list, which drops the selection. That is why the tree
                    ' is emptied and the button disabled afterwards.
                    Lagekarte_lesen()

            End If

        End Using
        TV_Takt_Zeichen.Nodes.Clear()
        Lagekarte_Datei_wählen_BTN.Enabled = False

    End Sub

    Private Sub Lagekarte_neuladen_BTN_Click(sender As Object, e As EventArgs) Handles Lagekarte_neuladen_BTN.Click
        Lagekarte_lesen()
    End Sub

    Private Sub Lagekarte_Ordneröffnen_BTN_Click(sender As Object, e As EventArgs) Handles Lagekarte_Ordneröffnen_BTN.Click
        Zeichen_Ordner_öffnen()
    End Sub

    ''' <summary>
    ''' Toggles waiting for a coordinate. The event handler is attached only while the item is
    ''' checked and is detached when it is unchecked, so it is never attached twice through this
    ''' item.
    ''' </summary>
    Private Sub Auf_Koordinate_warten_TSMI_Click(sender As Object, e As EventArgs) Handles Lagekarte_Auf_Koordinate_warten_TSMI.Click
        Lagekarte_Auf_Koordinate_warten_TSMI.Checked = Not Lagekarte_Auf_Koordinate_warten_TSMI.Checked

        If Lagekarte_Auf_Koordinate_warten_TSMI.Checked Then
            Lagekarte_Lat_TXT.BackColor = Color.Red
            Lagekarte_Lng_TXT.BackColor = Color.Red
            Lagekarte_Lat_TXT.Text = "warte auf Koordinate"
            Lagekarte_Lng_TXT.Text = "warte auf Koordinate"
            AddHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
        Else
            Lagekarte_Lat_TXT.BackColor = System.Drawing.SystemColors.Window
            Lagekarte_Lng_TXT.BackColor = System.Drawing.SystemColors.Window
            Lagekarte_Lat_TXT.Text = ""
            Lagekarte_Lng_TXT.Text = ""
            RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
        End If

    End Sub

    ''' <summary>
    ''' Geocodes the place text and fills both fields only when a point is returned; an unknown
    ''' place leaves the fields unchanged.
    ''' </summary>
    Private Sub AusOrtStraßeÜbernehmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AusOrtStraßeÜbernehmenToolStripMenuItem.Click
        If Not Lagekarte_TXT.Text = "" Then
            Dim Punkt As PointLatLng? = Nothing
            Punkt = Geocoding.Geocode(Lagekarte_TXT.Text, "")
            If Punkt.HasValue Then
                Lagekarte_Lat_TXT.Text = Punkt.Value.Lat.ToString
                Lagekarte_Lng_TXT.Text = Punkt.Value.Lng.ToString
            End If
        Else
            Dim LBD As New Info_Dialog("Kein Startpunkt hinterlegt", Color.Red)
            LBD.Show()
        End If
    End Sub

    ''' <summary>
    ''' Accepts only digits, the decimal comma and backspace; a period or a minus sign is rejected.
    ''' </summary>
    Private Sub Lagekarte_Lat_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Lagekarte_Lat_TXT.KeyPress
        If Not "1234567890,".Contains(e.KeyChar) And Not e.KeyChar = Chr(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same input rule as the latitude field.
    ''' </summary>
    Private Sub Lagekarte_Lng_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Lagekarte_Lng_TXT.KeyPress
        If Not "1234567890,".Contains(e.KeyChar) And Not e.KeyChar = Chr(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Only directories are shown, and each top-level subfolder becomes a root node. A missing
    ''' organisation folder makes GetDirectories throw here, because this method has no Try.
    ''' </summary>
    Public Sub ShowTree(ByVal Path As String)
        TV_Takt_Zeichen.Nodes.Clear()
        Dim dInfo As New IO.DirectoryInfo(Path)
        Dim dSubDir As IO.DirectoryInfo
        'Each directory is a main node
        For Each dSubDir In dInfo.GetDirectories
            Dim dNode As New TreeNode(dSubDir.Name)
            TV_Takt_Zeichen.Nodes.Add(dNode)
            FillTreeNode(dNode, dSubDir.FullName)
        Next
    End Sub

    ''' <summary>
    ''' Adds subfolders recursively under dNode. Any error, such as a folder that cannot be read,
    ''' ends that branch quietly and leaves it partly filled.
    ''' </summary>
    Private Sub FillTreeNode(ByVal dNode As TreeNode, ByVal path As String)
        Dim dInfo As IO.DirectoryInfo

        Dim dSubDir As IO.DirectoryInfo
        Try

            'we already know that the directory is existing (ignoring the file type)
            dInfo = New IO.DirectoryInfo(path)

            'Each folder is a subnode
            For Each dSubDir In dInfo.GetDirectories
                Dim dNewNode As New TreeNode(dSubDir.Name)
                dNode.Nodes.Add(dNewNode)
                FillTreeNode(dNewNode, path & "\" & dNewNode.Text)
            Next

        Catch
            'nix machen
        End Try

    End Sub

    Private Sub TV_Takt_Zeichen_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles TV_Takt_Zeichen.MouseDoubleClick
        If Not TV_Takt_Zeichen.SelectedNode Is Nothing Then
            Zeichen_Ordner_öffnen()
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected symbol subfolder in the shell, or the base symbols folder when no node is
    ''' selected.
    ''' </summary>
    Private Sub Zeichen_Ordner_öffnen()
        If Not TV_Takt_Zeichen.SelectedNode Is Nothing Then
            System.Diagnostics.Process.Start(Application.StartupPath + "\zeichen\einheiten\" + verzeichnisOrganisation + "\" + TV_Takt_Zeichen.SelectedNode.FullPath)
        Else
            System.Diagnostics.Process.Start(Application.StartupPath + "\zeichen\einheiten\")
        End If
    End Sub

    ''' <summary>
    ''' "%" acts as the LIKE wildcard, so the defaults list every call name. The OleDb "?" markers
    ''' are positional, so the parameters must be added in the same order as the markers: Funkruf
    ''' first, then FMSkennung. When no code filter is given, Kennung is reused as an empty SQL
    ''' fragment and that condition is left out.
    ''' </summary>
    Public Sub FMS_laden(Optional Kennung As String = "%", Optional Rufname As String = "%")
        ' While modus is "lesen", the FMS checkbox handler skips its legal prompt.
        modus = "lesen"
        con.Close()
        con.Open()
        ' Clears parameters left on the shared command by earlier queries.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Funkruf", Rufname)
        If Kennung <> "%" Then
            cmd.Parameters.AddWithValue("@FMSkennung", Kennung)
            Kennung = " and FMSkennung like ? "
        Else
            Kennung = Nothing
        End If
        cmd.CommandText = "select * from Funkruf where Funkruf like ?" + Kennung + " order by Funkruf"
        reader = cmd.ExecuteReader()
        ' Clearing the parameters after ExecuteReader is fine, because the query has already been
        ' sent.
        cmd.Parameters.Clear()
        FMS_Kennung_Suche_CB.Items.Clear()
        Funkruftxt_Suche_CB.Items.Clear()
        Stadtfilter_CB.Items.Clear()
        FMSLV.Items.Clear()
        Dim zaehler As Integer
        Dim LVI As ListViewItem
        While reader.Read
            Funkruftxt_Suche_CB.Items.Add(reader("Funkruf").ToString)
            LVI = New ListViewItem(reader("Funkruf").ToString)
            ' Nothing is compared here as an empty string, so an empty code goes to the Else
            ' branch. A code is split by position: one BOS character, one state character, two
            ' place characters and four vehicle characters. Example: "61234567" gives "6", "1",
            ' "23" and "4567". This needs at least eight characters.
            If reader("FMSkennung").ToString <> Nothing Then
                LVI.SubItems.Add(reader("FMSkennung").ToString)
                FMS_Kennung_Suche_CB.Items.Add(reader("FMSkennung").ToString)
                LVI.SubItems.Add(reader("FMSkennung").ToString.Substring(0, 1))
                LVI.SubItems.Add(reader("FMSkennung").ToString.Substring(1, 1))
                LVI.SubItems.Add(reader("FMSkennung").ToString.Substring(2, 2))
                LVI.SubItems.Add(reader("FMSkennung").ToString.Substring(4, 4))
            Else
                LVI.SubItems.Add("")
            End If
            FMSLV.Items.Add(LVI)
        End While
        reader.Close()
        con.Close()
        ' Rows are striped by their load order before the sort.
        zaehler = 0
        For Each Eintrag As ListViewItem In FMSLV.Items
            If zaehler Mod 2 = 1 Then
                Eintrag.SubItems(0).BackColor = SystemColors.Control
            Else
                Eintrag.SubItems(0).BackColor = SystemColors.Window
            End If
            zaehler += 1
        Next
        FMSLV.Sort()
        modus = "read"
    End Sub

    ''' <summary>
    ''' An empty selection clears the detail fields. A selection reloads the record by its exact
    ''' call name and spreads the code over eight combo boxes, one character each.
    ''' </summary>
    Private Sub FMSLV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FMSLV.SelectedIndexChanged
        If FMSLV.SelectedItems.Count = 0 Then
            FMSKonfigGB.Enabled = False
            BOSKennungCB.Text = Nothing
            LandeskennungCB.Text = Nothing
            Ortskennung1CB.Text = Nothing
            Ortskennung2CB.Text = Nothing
            Fahrzeugkennung1CB.Text = Nothing
            Fahrzeugkennung2CB.Text = Nothing
            Fahrzeugkennung3CB.Text = Nothing
            Fahrzeugkennung4CB.Text = Nothing
            Funkrufnametxt.Text = Nothing
            FMS_Auswerten_CB.Text = Nothing
            übernehmenBTN.BackColor = Color.Transparent
            abbruchBTN.BackColor = Color.Transparent
            abbruchBTN.ForeColor = Color.Black
        End If
        If FMSLV.SelectedItems.Count > 0 Then
            FMSKonfigGB.Enabled = True
            übernehmenBTN.BackColor = Color.Lime
            abbruchBTN.BackColor = Color.Red
            abbruchBTN.ForeColor = Color.White
            Try
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Funkruf", FMSLV.SelectedItems(0).Text)
                cmd.CommandText = "select * from Funkruf where Funkruf = ?"
                reader = cmd.ExecuteReader()
                cmd.Parameters.Clear()
                Dim Kennung As String = Nothing
                While reader.Read
                    Kennung = reader("FMSkennung").ToString
                    Funkrufnametxt.Text = reader("Funkruf").ToString
                    FMS_Auswerten_CB.Text = reader("FMSAuswertung").ToString
                End While
                con.Close()
                If Kennung <> Nothing Then
                    ' A ";" is inserted after each of the first seven characters, which gives
                    ' eight parts. The hex letters A–F are then replaced by 10–15 and used as
                    ' SelectedIndex. This assumes each combo box lists the values 0 to F in order.
                    ' Example: "6A12BCDE" becomes "6;10;1;2;11;12;13;14".
                    Kennung = Kennung.Insert(1, ";").Insert(3, ";").Insert(5, ";").Insert(7, ";").Insert(9, ";").Insert(11, ";").Insert(13, ";")
                    Kennung = Kennung.Replace("A", CStr(10)).Replace("B", CStr(11)).Replace("C", CStr(12)).Replace("D", CStr(13)).Replace("E", CStr(14)).Replace("F", CStr(15))
                    Dim Teile As String() = Kennung.Split(";"c)
                    BOSKennungCB.SelectedIndex = CInt(Teile(0))
                    LandeskennungCB.SelectedIndex = CInt(Teile(1))
                    Ortskennung1CB.SelectedIndex = CInt(Teile(2))
                    Ortskennung2CB.SelectedIndex = CInt(Teile(3))
                    Fahrzeugkennung1CB.SelectedIndex = CInt(Teile(4))
                    Fahrzeugkennung2CB.SelectedIndex = CInt(Teile(5))
                    Fahrzeugkennung3CB.SelectedIndex = CInt(Teile(6))
                    Fahrzeugkennung4CB.SelectedIndex = CInt(Teile(7))
                End If
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If Funkruf.debug Then
                    MsgBox("Fehler: """ + ex.Message.Replace(vbCrLf, "") + """ in """ + System.Reflection.MethodBase.GetCurrentMethod().Name + """", MsgBoxStyle.OkOnly)
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' For a remote PC, the saved IP and port are loaded and the loopback address is blanked so
    ''' that a remote address can be entered. A yellow background marks a missing choice, and it is
    ''' reset on both radio buttons once one is chosen.
    ''' </summary>
    Private Sub fremderPCRB_CheckedChanged(sender As Object, e As EventArgs) Handles fremderPC_RB.CheckedChanged
        If fremderPC_RB.Checked Then
            FMS_IP_TXT.Enabled = True
            FMS_IP_TXT.Text = XML_Verarbeitung.XML_lesen("ip", False)
            FMS_Port_TXT.Text = XML_Verarbeitung.XML_lesen("Port", False)
            If FMS_IP_TXT.Text = "127.0.0.1" Then
                FMS_IP_TXT.Text = ""
            End If
            FMS_Port_TXT.Enabled = True
        Else
            FMS_IP_TXT.Text = Nothing
            FMS_Port_TXT.Text = Nothing
            FMS_Port_TXT.Enabled = False
            FMS_IP_TXT.Enabled = False
        End If
        If fremderPC_RB.Checked And fremderPC_RB.BackColor = Color.Yellow Then
            eigenerComputer_RB.BackColor = SystemColors.Window
            fremderPC_RB.BackColor = SystemColors.Window
        End If
    End Sub

    ''' <summary>
    ''' For the own computer, the IP is fixed to loopback and made read-only, and only the port
    ''' stays editable.
    ''' </summary>
    Private Sub eigenerComputerRB_CheckedChanged(sender As Object, e As EventArgs) Handles eigenerComputer_RB.CheckedChanged
        If eigenerComputer_RB.Checked Then
            FMS_IP_TXT.Text = "127.0.0.1"
            FMS_Port_TXT.Text = XML_Verarbeitung.XML_lesen("Port", False)
            FMS_IP_TXT.ReadOnly = True
            FMS_Port_TXT.Enabled = True
        Else
            FMS_IP_TXT.Text = Nothing
            FMS_Port_TXT.Text = Nothing
            FMS_Port_TXT.Enabled = False
            FMS_IP_TXT.Enabled = False
            FMS_IP_TXT.ReadOnly = False
        End If
        If eigenerComputer_RB.Checked And eigenerComputer_RB.BackColor = Color.Yellow Then
            eigenerComputer_RB.BackColor = SystemColors.Window
            fremderPC_RB.BackColor = SystemColors.Window
        End If
    End Sub

    ''' <summary>
    ''' The yellow marker is removed once the field has text.
    ''' </summary>
    Private Sub IPtxt_TextChanged(sender As Object, e As EventArgs) Handles FMS_IP_TXT.TextChanged
        If FMS_IP_TXT.Text <> "" And FMS_IP_TXT.BackColor = Color.Yellow Then
            FMS_IP_TXT.BackColor = SystemColors.Window
        End If
    End Sub

    Private Sub Porttxt_TextChanged(sender As Object, e As EventArgs) Handles FMS_Port_TXT.TextChanged
        If FMS_Port_TXT.Text <> "" And FMS_Port_TXT.BackColor = Color.Yellow Then
            FMS_Port_TXT.BackColor = SystemColors.Window
        End If
    End Sub

    ''' <summary>
    ''' A stored FMS32 setting together with a checked box turns off FMS_Benachrichtigung. Outside
    ''' of loading, checking the box asks for legal confirmation. Setting Checked to False on "No"
    ''' raises this event again and runs the disabling branch.
    ''' </summary>
    Private Sub FMS32ProverwendenCB_CheckedChanged(sender As Object, e As EventArgs) Handles FMS32ProverwendenCB.CheckedChanged
        If CBool(XML_Verarbeitung.XML_lesen("FMS32", True)) And FMS32ProverwendenCB.Checked And FMS_Benachrichtigung Then
            FMS_Benachrichtigung = False
        End If
        If FMS32ProverwendenCB.Checked And modus <> "lesen" Then
            If MessageBox.Show("Nach der Rechtslage ist es Verboten, Sendungen die nicht für die Öffentlichkeit bestimmt sind (z.B. BOS Funk) abzuhören. " + vbCrLf + "Hierzu gehört auch das Entschlüsseln von FMS-Datentelegrammen. Diese Funktion darf daher nur von entsprechend befugten Personen benutzt werden.", " FMS 32 - Pro Schnitstelle aktivieren ?", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                VerbindungsoptionGB.Enabled = True
                FMSLV.Enabled = True
                FMS_Status5_CB.Enabled = True
                FMS_Herstellerseite_LL.Visible = False
                FMS32ProverwendenCB.Checked = True
                FMS_IP_TXT.Enabled = True
                FMS_Port_TXT.Enabled = True
                FMS32ProverwendenCB.Text = "FMS 32 - Pro Schnittstelle wird verwendet."
            Else
                FMS32ProverwendenCB.Checked = False
            End If
        ElseIf Not FMS32ProverwendenCB.Checked Then
            FMS_Status5_CB.Enabled = False
            eigenerComputer_RB.Checked = False
            FMS_IP_TXT.Enabled = False
            FMS_Port_TXT.Enabled = False
            fremderPC_RB.Checked = False
            VerbindungsoptionGB.Enabled = False
            FMSKonfigGB.Enabled = False
            FMSLV.Enabled = False
            FMS_Herstellerseite_LL.Visible = True
            FMS32ProverwendenCB.Text = "FMS 32 - Pro Schnittstelle verwenden ?"
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation before clearing, with "No" as the default button.
    ''' </summary>
    Private Sub FelderleerenBTN_Click(sender As Object, e As EventArgs) Handles FelderleerenBTN.Click
        Dim Antwort As DialogResult = MessageBox.Show("sollen alle Felder geleert werden?", "LEEREN?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If Antwort = DialogResult.Yes Then
            FMS_Felder_leeren()
            Dim LBD As New Info_Dialog("Alle Felder wurden geleert", Color.Black)
            LBD.Show()
        End If
    End Sub

    Private Sub abbruchBTN_Click(sender As Object, e As EventArgs) Handles abbruchBTN.Click
        FMS_Felder_leeren()
    End Sub

    ''' <summary>
    ''' Resets the code fields and search boxes, disables the edit group and removes the button
    ''' highlights.
    ''' </summary>
    Private Sub FMS_Felder_leeren()
        BOSKennungCB.Text = Nothing
        LandeskennungCB.Text = Nothing
        Ortskennung1CB.Text = Nothing
        Ortskennung2CB.Text = Nothing
        Fahrzeugkennung1CB.Text = Nothing
        Fahrzeugkennung2CB.Text = Nothing
        Fahrzeugkennung3CB.Text = Nothing
        Fahrzeugkennung4CB.Text = Nothing
        Funkrufnametxt.Text = Nothing
        FMSKonfigGB.Enabled = False
        Funkruftxt_Suche_CB.Text = Nothing
        FMS_Kennung_Suche_CB.Text = Nothing
        übernehmenBTN.BackColor = Color.Transparent
        abbruchBTN.BackColor = Color.Transparent
    End Sub

End Class
