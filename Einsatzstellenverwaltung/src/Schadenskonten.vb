' Shows one damage account: its damage entries with their symbols, the location, task and section
' leader of the matching deployment, the vehicles sent with their summed crew strength, and triage
' counts per colour. On load the control builds an image list from the damage symbol folder and a
' name-to-index map, then fills everything through schadenskonto_laden, which runs again whenever
' Funkruf raises Update_Einsätze. All queries share con and cmd, whose connection string
' db_connection sets on load and again on update_DB_Pfad. Vehicle call signs come from the
' comma-separated Fahrzeuge field of the deployment row and drive the per-vehicle lookups,
' grouping and symbols.
Imports ESV1.Core
Imports System.Data.OleDb
Imports System.IO
Public Class Schadenskonten
    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private reader As OleDb.OleDbDataReader
    Private NR As String
    ''' <summary>
    ''' Maps each damage symbol's file name without extension to its image index in ListSchäden,
    ''' e.g. Brand.png loaded first gives Brand -&gt; 0, and a Schäden row whose Schaden column
    ''' reads Brand then shows image 0.
    ''' </summary>
    Private list As New Dictionary(Of String, Integer)

    ''' <summary>
    ''' Holds one vehicle row read during loading; Stärke keeps the Besatzung text in the form GF /
    ''' ZF / MA.
    ''' </summary>
    Class Fahrzeuge
        Public Property Funkruf As String
        Public Property Typ As String
        Public Property Stärke As String
        Public Property bos As String
        Public Property Zeichen As Image
    End Class

    ''' <summary>
    ''' _NR is the damage account number; it is shown in S_NR_LBL and used as the parameter of the
    ''' damage and deployment queries.
    ''' </summary>
    Sub New(ByVal _NR As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        NR = _NR
    End Sub

    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub Schadenskonten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both handlers stay attached while the control lives and are detached in the Disposed
        ' handler, so a disposed control is not reconnected or reloaded.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Update_Einsätze, AddressOf schadenskonto_laden
        db_connection()
        'Imagliste für die Schadenszeichen einlesen

        If Not Directory.Exists(Application.StartupPath & "\zeichen\einheiten\") Then
            ' Without the symbol folder the hosting form and this control are disposed and nothing
            ' is loaded.
            Dim meldung As New Info_Dialog("Ordner Zeichen\Einheiten fehlt", Color.Red)
            meldung.Show()
            Me.ParentForm.Dispose()
            MyBase.Dispose() 'Ressourcen freigeben
            Exit Sub
        End If
        Dim i As Integer = 0
        Dim erlaubeneMuster = New String() {".jpg", ".png", ".gif"}

        Dim ordnerSchäden As String() = New String() {}
        Dim bildDateienSchaden As String() = Nothing

        ' The newer folder is preferred; if neither exists, ordnerSchäden stays empty, no damage
        ' symbols are loaded and every damage row is later skipped.
        If Directory.Exists(Application.StartupPath & "\zeichen\einheiten\allgemein\B_Gefahr Schaden\") Then
            'ab Version 1.1.0.0
            ordnerSchäden = Directory.GetFiles(Application.StartupPath & "\zeichen\einheiten\allgemein\B_Gefahr Schaden\")
        Else 'Veraltete Ordnerstruktur < Version 1.1.0.0 => "zeichen\einheiten\Allgemein\Sonstige Zeichen\Schadensdarstellung"
            If Directory.Exists(Application.StartupPath & "\zeichen\einheiten\Allgemein\Sonstige Zeichen\Schadensdarstellung\") Then
                ordnerSchäden = Directory.GetFiles(Application.StartupPath & "\zeichen\einheiten\Allgemein\Sonstige Zeichen\Schadensdarstellung\")
            End If
        End If

        ' Keeps only .jpg, .png and .gif files, compared without regard to case, so Brand.PNG
        ' passes and Brand.txt does not.
        bildDateienSchaden = Array.FindAll(ordnerSchäden, Function(arg As String) Array.Exists(erlaubeneMuster, Function(extension) String.Equals(IO.Path.GetExtension(arg), extension, StringComparison.InvariantCultureIgnoreCase)))
        For Each picfile In bildDateienSchaden
            Dim zeichenname As String = Path.GetFileNameWithoutExtension(picfile)
            Dim zeichentyp As String = Path.GetExtension(picfile)
            ' Mono's image loader takes the path as it is, without MONO_IOMAP's \ to /: the path is given with /.
            ListSchäden.Images.Add(i.ToString, Image.FromFile(picfile.Replace("\", "/")))

            ' File names without extension must be unique across the allowed types, since
            ' Dictionary.Add throws on a repeated key such as Brand.png beside Brand.jpg.
            list.Add(zeichenname, i)
            i += 1
        Next
        schadenskonto_laden()
    End Sub

    Private Sub Schadenskonten_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Update_Einsätze, AddressOf schadenskonto_laden
    End Sub

    Sub schadenskonto_laden()
        Dim ges As String 'Gesamtstärke (GF/ZF/MA) 
        Dim stärke As String = Nothing 'Einzelstärke (GF/ZF/MA)
        Dim GF As Integer = 0
        Dim ZF As Integer = 0
        Dim MA As Integer = 0
        'Einheiten/Schäden Lv leeren
        S_NR_LBL.Text = NR
        Schäden_LV.Items.Clear()
        Einheiten_LV.Items.Clear()
        'Schäden einlesen
        con.Close()
        ' Closing first lets Open run even if the connection was left open, as
        ' OleDbConnection.Open throws on an already open connection.
        con.Open()
        ' The table name is built from the current deployment name, since OLE DB parameters can
        ' hold only values, not table names.
        cmd.CommandText = "Select * from " & Variable.Einsatz_aktuell & "_Schäden  where Schadenskonto = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", If(NR, ""))
        reader = cmd.ExecuteReader()

        While reader.Read
            Dim _index As Integer
            ' Rows whose Schaden names no loaded symbol are left out of the list.
            If list.TryGetValue(reader("Schaden").ToString(), _index) Then
                With Schäden_LV.Items
                    .Add(New ListViewItem(reader("Bemerkung").ToString(), _index))
                End With
            End If
        End While
        con.Close()
        reader.Close()
        'Einheiten einlesen
        Dim listfhz As New Collection
        listfhz.Clear()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Einsatz  where ENR = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", If(NR, ""))
        reader = cmd.ExecuteReader()
        While reader.Read
            ' If several rows match, the fields of the last row read remain in the text boxes.
            Schadensstelle_TXT.Text = reader("Ort").ToString & " " & reader("Straße").ToString

            Aufgabe_TXT.Text = reader("Aufgabe").ToString
            EL_TXT.Text = reader("Abschnittsleiter").ToString
            stärke = reader("Fahrzeuge").ToString
        End While
        reader.Close()
        con.Close()
        'Erkennung der Fahrzeugstärke
        Dim alarmierteEinsätze = Split(stärke, ",")
        Dim einsatz As String
        ' Resets the label to 0/0/0 [ 0 ] so it is correct when no vehicle has a crew entry.
        Stärke_LBL.Text = GF & "/" & ZF & "/" & MA & " [ " & (GF + ZF + MA) & " ] "
        For Each einsatz In alarmierteEinsätze
            con.Close()
            con.Open()
            cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Fahrzeuge  where Funkruf = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", einsatz)
            reader = cmd.ExecuteReader()

            While reader.Read
                Dim fzg As New Fahrzeuge()
                fzg.Funkruf = reader("Funkruf").ToString
                fzg.bos = reader("bos").ToString
                fzg.Typ = reader("Typ").ToString
                fzg.Stärke = reader("Besatzung").ToString
                Dim TypandCall As String = fzg.Funkruf + fzg.Typ
                ' The key joins call sign and type, so a vehicle listed twice gets one entry;
                ' vehicles without call sign or type are not displayed.
                If fzg.Funkruf <> "" And fzg.Typ <> "" And Not listfhz.Contains(TypandCall) Then
                    listfhz.Add(fzg, TypandCall)
                End If
                ' Besatzung must read as three whole numbers separated by " / ", e.g. 1 / 2 / 6
                ' adds 1, 2 and 6 and, starting from zero, the label shows 1/2/6 [ 9 ].
                If fzg.Stärke <> "" Then
                    'Umwandlung der Stärke in gf/zf/ma aufteilung
                    Dim Temp_Stärke = Split(fzg.Stärke, " / ")
                    'Zählen der Stärken
                    GF += CInt(Temp_Stärke(0).Trim)
                    ZF += CInt(Temp_Stärke(1).Trim)
                    MA += CInt(Temp_Stärke(2).Trim)
                    ges = GF + ZF + MA
                    Stärke_LBL.Text = GF & "/" & ZF & "/" & MA & " [ " & ges & " ] "
                End If
            End While
            con.Close()
            reader.Close()

        Next
        'Fahrzeuge LV füllen
        ListEinheiten.Images.Clear()
        Dim imgindex = 0

        'Gruppen LV durchgehen und nach Gruppe suchen, wenn diese nicht da ist hinzufügen
        For Each itm As Fahrzeuge In listfhz
            Dim gefunden As Boolean = False
            Dim groupT = itm.bos
            For Each grp As ListViewGroup In Einheiten_LV.Groups
                If grp.Header = groupT Then
                    gefunden = True
                    Exit For
                End If
            Next
            If gefunden = False Then
                Einheiten_LV.Groups.Add(New ListViewGroup(groupT, groupT))
            End If


            'Anzeigen
            Try
                Dim strTyp As String = itm.Typ
                Dim strCall As String = itm.Funkruf
                strTyp = strTyp.Replace("/", "-")
                ' Slashes in Typ become hyphens for the file search, e.g. HLF 20/16 looks for HLF
                ' 20-16.* below the folder named by bos; each match adds one list item, so no
                ' match shows nothing for that vehicle.
                Dim bildpatch As String() = Directory.GetFiles(Application.StartupPath & "\zeichen\einheiten\" & itm.bos, strTyp & ".*", SearchOption.AllDirectories)
                For Each nfile As String In bildpatch
                    Dim nimage As Image = Image.FromFile(nfile.Replace("\", "/"))
                    ListEinheiten.Images.Add(imgindex.ToString, nimage)
                    With Einheiten_LV.Items
                        ' Tag keeps bos so the grouping loop below can find the item's group.
                        .Add(New ListViewItem(strCall + "  (" & itm.Stärke & ")", imgindex) With {.Tag = itm.bos})
                    End With

                    imgindex += 1
                Next nfile


            Catch ex As Exception

            End Try

        Next

        'Füge die Fahrzeug zu den Gruppen hinzu
        For Each itm As ListViewItem In Einheiten_LV.Items
            ' Falls back to the first group when no header matches the Tag.
            Dim groupIndex As Integer = 0
            For i = 0 To Einheiten_LV.Groups.Count - 1
                If Einheiten_LV.Groups(i).Header.ToString = itm.Tag.ToString Then
                    groupIndex = i
                    Exit For
                End If
            Next
            itm.Group = Einheiten_LV.Groups(groupIndex)
        Next itm

        ' Triage counts per colour come from Pat_Betr for the shown account number.
        rot_LBL.Text = Pat_Betr.Patienten_Triage("rot", S_NR_LBL.Text)
        gelb_LBL.Text = Pat_Betr.Patienten_Triage("gelb", S_NR_LBL.Text)
        grün_LBL.Text = Pat_Betr.Patienten_Triage("grün", S_NR_LBL.Text)
        blau_LBL.Text = Pat_Betr.Patienten_Triage("blau", S_NR_LBL.Text)
    End Sub

End Class
