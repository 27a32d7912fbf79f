' Shows incidents from the current incident table in a grid and acts on the row the user picks.
' The constructor's Fahrzeug and mode arguments choose the behaviour: "Karte" centres the map on
' the incident, "Einsatzvorlage" hands its street and place to Funkruf, any other vehicle name
' records the chosen ENR, and mode "Select" turns the dialog into a plain picker with OK/Cancel.
' Load binds the connection from Funkruf, subscribes to Funkruf events and fills the grid;
' übernehmen, the cancel buttons and the countdown timer all end by closing the form. The caller
' then reads Result and für_alle_übernehmen.
Imports System.Data.OleDb

Public Class Einsatz_wahl
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    Dim mode As String
    Dim Fahrzeug As String
    Dim EVT As String
    ''' <summary>
    ''' Stays "False" unless übernehmen stores an ENR, so cancel, timeout, "erneut fragen" and the
    ''' new-incident path all return "False".
    ''' </summary>
    Dim formResult As String = "False"
    Dim _für_alle_übernehmen As Boolean = False


    ''' <summary>
    ''' Countdown value, set to 30 only in the FMS "Fragen" case and shown in the cancel button
    ''' caption.
    ''' </summary>
    Dim Zeit As Integer

    Public Function Result() As String
        Return formResult
    End Function


    ''' <summary>
    ''' Only mode "" and "Select" configure the form; any other mode leaves the designer defaults.
    ''' In Select mode Me.Fahrzeug is never assigned and stays Nothing, which VB string comparison
    ''' treats as "", so later vehicle-name checks treat it like a vehicle.
    ''' </summary>
    Sub New(Optional Fahrzeug As String = Nothing, Optional FMS As Boolean = False, Optional FMSAuswertung As String = "", Optional EVT As String = "", Optional mode As String = "") '(optional FMS,FMSAuswertung) wenn nicht eingetragen von Fahrzeuge wird False eingetragen
        InitializeComponent()

        Me.mode = mode
        If mode = "" Then
            Me.Fahrzeug = Fahrzeug
            Me.EVT = EVT

            If Fahrzeug = "Karte" Then
                Me.Text = "Einsatz auf Karte anzeigen"
                neuerEinsatzBTN.Visible = False
                hinzufügenBTN.Text = "Anzeigen"
            End If
            If Fahrzeug = "Einsatzvorlage" Then
                Me.Text = "Einsatz Ort / Straße übernehmen"
                neuerEinsatzBTN.Visible = False
                hinzufügenBTN.Text = "übernehmen"
            End If
            If Fahrzeug <> "Karte" And Fahrzeug <> "Einsatzvorlage" Then
                Me.Text = "Einsatz wählen " & Fahrzeug
            End If


            ' The countdown runs only when both FMS is True and FMSAuswertung is "Fragen"; Tick
            ' reports "nein" if the user does not act in time.
            If FMSAuswertung = "Fragen" And FMS = True Then
                Zeit = 30
                Uhrzeittimer.Enabled = True
                Uhrzeittimer.Start()
                erneut_fragen_BTN.Visible = True
                Timer_abbrechen_LBL.Visible = True
            End If
        End If

        If mode = "Select" Then
            neuerEinsatzBTN.Visible = False
            hinzufügenBTN.Text = "Wählen"
            CBX_Alle_FZ_dieser_Einsatz.Visible = False
            Timer_abbrechen_LBL.Visible = False
            erneut_fragen_BTN.Visible = False

        End If
    End Sub


    Private Sub Einsatz_wahl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Subscribing here and unsubscribing in FormClosed keeps connection-path and colour
        ' changes applied only while this form is open.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe

        Dim evtText As String = ""
        Dim fahrzeugText As String = ""
        ' Must run before any query, because it sets the connection string and binds cmd to con.
        db_connection()

        If mode <> "Select" Then
            If Fahrzeug = "Karte" Then
                ' Online, every non-transport incident is listed because übernehmen can fall back
                ' to the address. Offline, only rows with coordinates are listed, since offline
                ' only coordinates are used.
                If Netzwerk.internet(False) Then
                    cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz where Einsatzart <> 'Transportauftrag' order by ENR"
                Else
                    cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz where lat <>'' and lng <> '' and Einsatzart <> 'Transportauftrag' order by ENR"
                End If

            End If
            If Fahrzeug = "Einsatzvorlage" Then
                cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz order by ENR"
            End If
            If Fahrzeug <> "Karte" And Fahrzeug <> "Einsatzvorlage" Then
                cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz  where Status <> 'abgeschlossen' order by ENR"
                CBX_Alle_FZ_dieser_Einsatz.Visible = True
            End If

            ' Closing first keeps Open from failing if the shared connection was left open.
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader
            DGV_Einsatzliste.Rows.Clear()
            While reader.Read
                fahrzeugText = reader("Fahrzeuge").ToString
                evtText = reader("EVT").ToString
                ' Joins vehicles and EVT with a comma only when both are non-empty, e.g. "A" and
                ' "B" give "A,B", "" and "B" give "B", "A" and "" give "A".
                If fahrzeugText <> "" Then
                    If evtText <> "" Then
                        evtText = "," & evtText
                    Else
                        evtText = ""
                    End If
                Else
                    If evtText <> "" Then
                        evtText = evtText
                    Else
                        evtText = ""
                    End If
                End If

                ' Column order matters: 1 ENR, 2 street, 3 place, 4 priority, 5 keyword, 8 lat and
                ' 9 lng are read by index in the colouring loop and in übernehmen.
                DGV_Einsatzliste.Rows.Add(reader("Status").ToString, reader("ENR").ToString, reader("Straße").ToString, reader("Ort").ToString, reader("priorität").ToString, reader("Alarmstichwort").ToString, reader("Aufgabe").ToString, fahrzeugText & evtText, reader("lat").ToString, reader("lng").ToString)
            End While

            reader.Close()
            con.Close()

            For Each row As DataGridViewRow In DGV_Einsatzliste.Rows
                ' Colours the ENR cell by priority substring; if several words match, the later
                ' assignment wins.
                If row.Cells.Item(4).Value.ToString.Contains("hoch") Then row.Cells(1).Style.BackColor = Color.Red
                If row.Cells.Item(4).Value.ToString.Contains("mittel") Then row.Cells(1).Style.BackColor = Color.Yellow
                If row.Cells.Item(4).Value.ToString.Contains("niedrig") Then row.Cells(1).Style.BackColor = Color.LawnGreen
                If row.Cells.Item(5).Value.ToString = "Bereitstellungsraum" Then row.Cells(5).Style.BackColor = Color.Yellow
            Next
            ' Leaves nothing selected, so the take-over button state is decided by the user's
            ' first click in MouseClick.
            DGV_Einsatzliste.ClearSelection()

        Else
            ' The picker lists the same open incidents but without colouring or the all-vehicles
            ' checkbox.
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz  where Status <> 'abgeschlossen' order by ENR"
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader
            DGV_Einsatzliste.Rows.Clear()
            While reader.Read
                fahrzeugText = reader("Fahrzeuge").ToString
                evtText = reader("EVT").ToString
                If fahrzeugText <> "" Then
                    If evtText <> "" Then
                        evtText = "," & evtText
                    Else
                        evtText = ""
                    End If
                Else
                    If evtText <> "" Then
                        evtText = evtText
                    Else
                        evtText = ""
                    End If
                End If
                DGV_Einsatzliste.Rows.Add(reader("Status").ToString, reader("ENR").ToString, reader("Straße").ToString, reader("Ort").ToString, reader("priorität").ToString, reader("Alarmstichwort").ToString, reader("Aufgabe").ToString, fahrzeugText & evtText, reader("lat").ToString, reader("lng").ToString)
            End While

            reader.Close()
            con.Close()

        End If

    End Sub
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub Uhrzeittimer_Tick(sender As Object, e As EventArgs) Handles Uhrzeittimer.Tick

        ' The Zeit > 0 guard makes the expiry action run once. At zero the vehicle is reported as
        ' "nein" and the form closes with Result still "False".
        If Zeit > 0 Then
            Zeit -= 1
            abbruchBTN.Text = "Abbrechen ( 0:" & Zeit.ToString("00") & " )"

            If Zeit = 0 Then
                Fahrzeuge.FMS_Auswertung_ändern(Fahrzeug, "nein")
                Me.Close()
            End If


        End If

    End Sub

    Private Sub DGV_Einsatzliste_MouseClick(sender As Object, e As MouseEventArgs) Handles DGV_Einsatzliste.MouseClick
        ' Enables the take-over button only while a row is selected.
        If DGV_Einsatzliste.SelectedRows.Count > 0 Then
            hinzufügenBTN.Enabled = True
        Else
            hinzufügenBTN.Enabled = False
        End If
    End Sub


    Private Sub DGV_Einsatzliste_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DGV_Einsatzliste.MouseDoubleClick

        If DGV_Einsatzliste.SelectedRows.Count > 0 Then
            übernehmen()
        End If
    End Sub

    Private Sub hinzufügenBTN_Click(sender As Object, e As EventArgs) Handles hinzufügenBTN.Click
        übernehmen()
    End Sub
    ''' <summary>
    ''' Expects a selected row; SelectedRows(0) is read without a check.
    ''' </summary>
    Sub übernehmen()
        If mode <> "Select" Then

            ' Offline, only the coordinate call runs. Online with lat and lng, the coordinate call
            ' runs and then the address call on the next condition. Online without coordinates,
            ' only the address call runs.
            If Fahrzeug = "Karte" Then
                If (Netzwerk.internet(False) = False) Then
                    Funkruf.Karte_GeheZu_Koordinate(DGV_Einsatzliste.SelectedRows(0).Cells(8).Value.ToString, DGV_Einsatzliste.SelectedRows(0).Cells(9).Value.ToString)
                End If
                If (Netzwerk.internet(False) = True And DGV_Einsatzliste.SelectedRows(0).Cells(8).Value.ToString <> "" And DGV_Einsatzliste.SelectedRows(0).Cells(9).Value.ToString <> "") Then
                    Funkruf.Karte_GeheZu_Koordinate(DGV_Einsatzliste.SelectedRows(0).Cells(8).Value.ToString, DGV_Einsatzliste.SelectedRows(0).Cells(9).Value.ToString)
                End If
                If Netzwerk.internet(False) Or DGV_Einsatzliste.SelectedRows(0).Cells(8).Value.ToString() = "" Or DGV_Einsatzliste.SelectedRows(0).Cells(9).Value.ToString() = "" Then
                    Funkruf.Karte_GeheZu_Adresse(DGV_Einsatzliste.SelectedRows(0).Cells(2).Value.ToString(), DGV_Einsatzliste.SelectedRows(0).Cells(3).Value.ToString())
                End If

            End If

            If Fahrzeug = "Einsatzvorlage" Then
                Funkruf.Einsatzübergabe(DGV_Einsatzliste.SelectedRows(0).Cells(2).Value.ToString(), DGV_Einsatzliste.SelectedRows(0).Cells(3).Value.ToString())

            End If

        End If

        ' Also true in Select mode, where Fahrzeug is Nothing, so the picker returns the ENR
        ' through Result as well.
        If Fahrzeug <> "Karte" And Fahrzeug <> "Einsatzvorlage" Then
            formResult = DGV_Einsatzliste.SelectedRows(0).Cells(1).Value.ToString

        End If

        If mode = "Select" Then
            Me.DialogResult = DialogResult.OK
        End If

        Me.Close()
        ' Stops the countdown so it cannot later report "nein" for a vehicle whose incident was
        ' already taken.
        Uhrzeittimer.Stop()

    End Sub

    Private Sub neuerEinsatzBTN_Click(sender As Object, e As EventArgs) Handles neuerEinsatzBTN.Click
        Dim NR As Integer = 1

        Try
            con.Close()
            con.Open()
            cmd.CommandText = "select max(ENR) from " & Einsatz_aktuell & "_Einsatz"
            ' Next number is the highest ENR plus one, e.g. 41 gives 42. On an empty table max
            ' returns DBNull, CInt throws, and the catch keeps NR at 1.
            NR = CInt(cmd.ExecuteScalar) + 1
            con.Close()
        Catch ex As Exception
            con.Close()
        End Try


        ' The editor opens modally with this vehicle and EVT; afterwards this form closes without
        ' setting Result.
        Dim neuereinsatz As New Einsatzbearbeitung(NR, True, Fahrzeug, "läuft", "Einsatz", "", "", "", "", EVT, Date.MinValue, "", Nothing, Nothing, Nothing)
        neuereinsatz.ShowDialog()
        Me.Close()
    End Sub

    Private Sub Einsatz_wahl_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Must mirror the AddHandler calls in Load, or the closed form would keep receiving
        ' Funkruf events.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
    End Sub

    Private Sub Hintergrundfarbe(_Hintergrund As Color)
        Me.BackColor = _Hintergrund
        DGV_Einsatzliste.BackgroundColor = _Hintergrund
    End Sub

    Private Sub abbruchBTN_Click(sender As Object, e As EventArgs) Handles abbruchBTN.Click
        ' Select mode reports Cancel to the caller. For a real vehicle the refusal is recorded as
        ' "nein"; map and template mode just close.
        If mode = "Select" Then
            Me.DialogResult = DialogResult.Cancel
        Else
            If Fahrzeug <> "Karte" And Fahrzeug <> "Einsatzvorlage" Then
                Fahrzeuge.FMS_Auswertung_ändern(Fahrzeug, "nein")
            End If
        End If
        Me.Close()
    End Sub

    Private Sub erneut_fragen_BTN_Click(sender As Object, e As EventArgs) Handles erneut_fragen_BTN.Click
        If Fahrzeug <> "Karte" And Fahrzeug <> "Einsatzvorlage" Then
            ' Records "Fragen" instead of "nein", so the vehicle's FMS evaluation is set to ask
            ' again rather than marked as declined.
            Fahrzeuge.FMS_Auswertung_ändern(Fahrzeug, "Fragen")
        End If
        Me.Close()

    End Sub

    Private Sub Timer_abbrechen_LBL_Click(sender As Object, e As EventArgs) Handles Timer_abbrechen_LBL.Click
        ' Stops only the countdown. The dialog stays open, and Zeit keeps its value, which no
        ' longer matters once the timer is off.
        Uhrzeittimer.Stop()
        Uhrzeittimer.Enabled = False
        abbruchBTN.Text = "Abbrechen"
        Timer_abbrechen_LBL.Visible = False

    End Sub

    Private Sub CBX_Alle_FZ_dieser_Einsatz_CheckedChanged(sender As Object, e As EventArgs) Handles CBX_Alle_FZ_dieser_Einsatz.CheckedChanged
        ' Mirrors the checkbox into für_alle_übernehmen, which the caller can read after the
        ' dialog closes.
        Me.für_alle_übernehmen = CBX_Alle_FZ_dieser_Einsatz.Checked
    End Sub
    Public Property für_alle_übernehmen As Boolean
        Get
            Return _für_alle_übernehmen
        End Get
        Set(value As Boolean)
            _für_alle_übernehmen = value
        End Set
    End Property

 
End Class
