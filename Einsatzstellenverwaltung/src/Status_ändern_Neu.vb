''' <summary>
''' Applies a batch of vehicle status changes, one entry of items at a time, and reports progress as
''' it goes. For each vehicle, status_ändern first reacts to the new status: it may open the
''' emergency-call window, remove or assign the vehicle, ask about carrier vehicles or send a radio
''' update. It then writes the status to the radio log and the per-incident _Status table and
''' updates the vehicle row in the _Fahrzeuge table. Set _Con, Einsatznummer, Disponent and items
''' before calling status_ändern. The instance must be created on the UI thread, because that
''' thread's SynchronizationContext is captured at construction and every window is opened through
''' it.
''' </summary>
Public Class Status_ändern_Neu

    ''' <summary>
    ''' One requested change: Status is text that is later parsed with CInt, so it must hold an
    ''' integer, and FMS marks a status that came in through FMS.
    ''' </summary>
    Public Class cls_Fahrzeuge
        Public Funkrufname As String
        Public Status As String
        Public FMS As Boolean
    End Class

    Property _Con As String
    Property Einsatznummer As String
    Property Disponent As String
    Private _progress As Integer = 0
    Private con As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    Private reader As OleDb.OleDbDataReader
    Public items As New List(Of cls_Fahrzeuge)
    ''' <summary>
    ''' Each processed call sign is appended with a trailing semicolon, so two vehicles A and B give
    ''' "A;B;", which is handed out by Fahrzeuge_geändert.
    ''' </summary>
    Private _Fahrzeuge As String
    ' The thread that makes the change (a form's click): the windows and questions of a status
    ' change open there, as default instances are per thread and forms need the message loop.
    Private ReadOnly UI As Threading.SynchronizationContext = Threading.SynchronizationContext.Current

    ''' <summary>
    ''' Send is synchronous, so the calling thread waits until the delegate has finished on the UI
    ''' thread; modal dialogs therefore close before the loop continues, and variables assigned
    ''' inside the delegate are readable right after the call.
    ''' </summary>
    Private Sub Im_UI_Thread(Aufgabe As Action)
        UI.Send(Sub(x) Aufgabe(), Nothing)
    End Sub

    ''' <summary>
    ''' The setter clamps the value before raising progress_changed, so 120 is stored as 100 and -5
    ''' as 0; the event fires on the thread that sets the value.
    ''' </summary>
    Public Property progress As Integer
        Get
            Return _progress
        End Get
        Set(ByVal value As Integer)
            If value > 100 Then value = 100
            If value < 0 Then value = 0
            _progress = value
            RaiseEvent progress_changed(_progress)
        End Set
    End Property

    Public Event progress_changed(ByVal Progress As Integer)
    Public Event Fahrzeuge_geändert(ByVal Fahrzeuge As String)

    Public Sub status_ändern()
        ' Verbindung aufbauen
        con.ConnectionString = _Con
        cmd.Connection = con
        ' Every query and update below goes through this second connection, which is opened and
        ' closed around each command; con only receives the connection string.
        Dim condoppelt As New OleDb.OleDbConnection
        Dim cmddoppelt As New OleDb.OleDbCommand
        condoppelt.ConnectionString = _Con
        cmddoppelt.Connection = condoppelt
        Dim readerdoppelt As OleDb.OleDbDataReader

        ' The time is taken once, so every vehicle in the batch shares the same time; it is parsed
        ' back with CDate further down to store HH:mm.
        Dim Statuszeit As String = Date.Now.ToString
        ' ENR is reset per vehicle. Status 1 or 2 assigns it before removal, otherwise it is
        ' filled by the lookup below.
        Dim ENR As String = ""
        ' This is carried across vehicles: the first status 3/4 assignment that does not return
        ' "-1" stores its result here, and later 3/4 assignments in the same batch reuse it.
        Dim StatusWache As String = ""
        con.Close()
        Dim i As Integer = 0
        For Each u As cls_Fahrzeuge In items
            _Fahrzeuge += (u.Funkrufname) & ";"
            Dim Standort As String = ""
            ENR = ""

            ' An FMS vehicle's status counts as sent by "FMS"; the others keep the dispatcher of
            ' the change.
            Dim Fahrzeug_Disponent As String = Disponent
            If u.FMS = True Then
                Fahrzeug_Disponent = "FMS"
            End If
            ' VB's And does not short-circuit, so FMS_Auswertung and the incident lookup run even
            ' for non-FMS vehicles. The question appears only for FMS vehicles set to "Fragen"
            ' that have no incident and whose status is not 1 to 4.
            If u.FMS = True And FMS_Auswertung(u.Funkrufname) = "Fragen" And get_FZ_ENR_from_Funkruf(u.Funkrufname) = "" And u.Status <> "3" And u.Status <> "4" And u.Status <> "1" And u.Status <> "2" Then
                Im_UI_Thread(Sub() Call New FMS_Auswertung_Frage(u.Funkrufname, u.Status).ShowDialog())
            End If


            ' A non-numeric status throws here. Statuses 6 and 9 have no case of their own, but
            ' they are still logged and stored below.
            Select Case CInt(u.Status)
                Case 0
                    If u.FMS = True Then
                        My.Computer.Audio.Play(My.Resources.Status0, AudioPlayMode.Background)
                    End If
                    Im_UI_Thread(Sub()
                                     Notruf.Show()
                                     Notruf.Meldungvontxt.Text = u.Funkrufname
                                     Notruf.Meldungzeit.Text = Date.Now.ToString
                                 End Sub)
                Case 1
                    ENR = get_FZ_ENR_from_Funkruf(u.Funkrufname)
                    Im_UI_Thread(Sub() FZentfernen(u.Funkrufname, False, ""))
                Case 2
                    ENR = get_FZ_ENR_from_Funkruf(u.Funkrufname)
                    Standort = "Wache"
                    Im_UI_Thread(Sub() FZentfernen(u.Funkrufname, False, ""))
                Case 3, 4
                    ' The assignment runs for every manually set status, and for FMS statuses
                    ' unless the vehicle's evaluation is "nein".
                    If (u.FMS = True And FMS_Auswertung(u.Funkrufname) <> "nein") Or Fahrzeug_Disponent <> "FMS" Then
                        If StatusWache <> "" Then
                            Im_UI_Thread(Sub() FZzuordnen(u.Funkrufname, u.FMS, StatusWache, True, u.Status, u.FMS, FMS_Auswertung(u.Funkrufname)))
                        Else
                            Dim StatusWElement As String = ""
                            Im_UI_Thread(Sub() StatusWElement = FZzuordnen(u.Funkrufname, u.FMS, "", True, u.Status, u.FMS, FMS_Auswertung(u.Funkrufname)))
                            If StatusWElement <> "-1" Then
                                StatusWache = StatusWElement
                            End If
                        End If
                        ' For status 4 the location becomes "EST " plus the incident number, so a
                        ' vehicle in incident 17 gets "EST 17".
                        If CInt(u.Status) = 4 Then
                            Standort = ("EST " + get_FZ_ENR_from_Funkruf(u.Funkrufname) + "")
                        End If
                        condoppelt.Close()
                        condoppelt.Open()
                        ' The table name is built from Einsatznummer, while the call sign goes in
                        ' as a parameter; OleDb parameters are positional, so the order of
                        ' AddWithValue must match the order of the question marks.
                        cmddoppelt.CommandText = "select Typ from " & Einsatznummer & "_Fahrzeuge where Funkruf = ?"
                        cmddoppelt.Parameters.Clear()
                        cmddoppelt.Parameters.AddWithValue("?", u.Funkrufname)
                        readerdoppelt = cmddoppelt.ExecuteReader
                        Do While readerdoppelt.Read()
                            ' Each row whose type contains "WLF" opens the WLF dialog in mode
                            ' "AB"; the second query opens it in mode "sonstige" for rows flagged
                            ' as carrier or trailer.
                            If readerdoppelt.Item("TYP").ToString.Contains("WLF") Then
                                Dim Träger As String = u.Funkrufname & " | " & readerdoppelt.Item("TYP").ToString
                                Im_UI_Thread(Sub() Call New WLF(Träger, "", "AB", False, True, True).ShowDialog())
                            End If
                        Loop
                        readerdoppelt.Close()
                        condoppelt.Close()
                        condoppelt.Close()
                        condoppelt.Open()
                        cmddoppelt.CommandText = "select TrägerfahrzeugAnhänger, Typ from " & Einsatznummer & "_Fahrzeuge where Funkruf = ?"
                        cmddoppelt.Parameters.Clear()
                        cmddoppelt.Parameters.AddWithValue("?", u.Funkrufname)
                        readerdoppelt = cmddoppelt.ExecuteReader
                        Do While readerdoppelt.Read()
                            ' CBool on the column text needs "True"/"False" or a number; any other
                            ' text throws.
                            If CBool(readerdoppelt.Item("TrägerfahrzeugAnhänger").ToString) = True Then
                                Dim Träger As String = u.Funkrufname & " | " & readerdoppelt.Item("TYP").ToString
                                Im_UI_Thread(Sub() Call New WLF(Träger, "", "sonstige", False, True, True).ShowDialog())
                            End If
                        Loop
                        readerdoppelt.Close()
                        condoppelt.Close()

                    End If
                Case 5
                    ' The message is $-separated, for example "Status5$X$True$14:05". Status 5
                    ' also skips the vehicle-table update below.
                    Im_UI_Thread(Sub() Funkruf.DB_Update_Senden("Status5$" & u.Funkrufname & "$" & u.FMS & "$" & Date.Now.ToString("HH:mm")))
                Case 7
                    Im_UI_Thread(Sub() Patientenendzeit(u.Funkrufname))
                Case 8
                    Standort = "Ziel an"

            End Select

            ' Statuses other than 1 and 2 get their incident number here, after the
            ' status-specific steps have run.
            If ENR = "" Then
                ENR = get_FZ_ENR_from_Funkruf(u.Funkrufname)
            End If

            ' Only statuses 0 to 9 are logged and stored; 10 or higher only adds to the progress
            ' count.
            If CInt(u.Status) < 10 Then
                ' A status is logged when it was set manually, when its FMS vehicle is set to
                ' "ja", or when the vehicle belongs to an incident.
                If (Fahrzeug_Disponent = "FMS" And FMS_Auswertung(u.Funkrufname) = "ja") Or (Fahrzeug_Disponent <> "FMS") Or (ENR <> "") Then
                    Meldung_Funkptrotokoll_eintragen(u.Funkrufname, "Leitstelle", u.Funkrufname & " sendet Status " & CInt(u.Status), Statuszeit, Fahrzeug_Disponent, "Status", ENR, False, "", "")
                    condoppelt.Close()
                    condoppelt.Open()
                    cmddoppelt.CommandText = "insert into " & Einsatznummer & "_Status (Funkrufname, Status, Uhrzeit, ENR) values (?, ?, ?, ?)"
                    cmddoppelt.Parameters.Clear()
                    cmddoppelt.Parameters.AddWithValue("?", u.Funkrufname)
                    cmddoppelt.Parameters.AddWithValue("?", CStr(CInt(u.Status)))
                    cmddoppelt.Parameters.AddWithValue("?", CDate(Statuszeit).ToString("HH:mm"))
                    cmddoppelt.Parameters.AddWithValue("?", ENR)
                    cmddoppelt.ExecuteNonQuery()
                    condoppelt.Close()
                    If Standort <> "" Then
                        Meldung_Funkptrotokoll_eintragen(u.Funkrufname, "Leitstelle", u.Funkrufname & " sendet Standort " & Standort, Statuszeit, Fahrzeug_Disponent, "Standort", ENR, False, "", "")
                    End If
                End If

                If Not CInt(u.Status) = 5 Then

                    condoppelt.Close()
                    condoppelt.Open()
                    ' Status 2 clears the crew and sets the location to "Wache", while 0 and 6
                    ' keep the stored location. The other statuses overwrite it with Standort,
                    ' which is empty for 1, 3, 7 and 9, so their old location is cleared.
                    Select Case CInt(u.Status)
                        Case 2
                            cmddoppelt.CommandText = "update " & Einsatznummer & "_Fahrzeuge set Status = '2',  Besatzung ='', Standort = 'Wache' where funkruf = ?"
                            cmddoppelt.Parameters.Clear()
                            cmddoppelt.Parameters.AddWithValue("?", u.Funkrufname)
                        Case 0, 6
                            cmddoppelt.CommandText = "update " & Einsatznummer & "_Fahrzeuge set Status = ? where Funkruf = ?"
                            cmddoppelt.Parameters.Clear()
                            cmddoppelt.Parameters.AddWithValue("?", CStr(CInt(u.Status)))
                            cmddoppelt.Parameters.AddWithValue("?", u.Funkrufname)

                        Case 1, 3, 4, 7, 8, 9
                            cmddoppelt.CommandText = "update " & Einsatznummer & "_Fahrzeuge  set Status = ?, Standort = ?  where Funkruf = ?"
                            cmddoppelt.Parameters.Clear()
                            cmddoppelt.Parameters.AddWithValue("?", CStr(CInt(u.Status)))
                            cmddoppelt.Parameters.AddWithValue("?", Standort)
                            cmddoppelt.Parameters.AddWithValue("?", u.Funkrufname)


                    End Select
                    cmddoppelt.ExecuteNonQuery()
                    condoppelt.Close()

                End If
            End If
            i += 1
            ' With four vehicles, the first pass gives (1 / 4) * 100 = 25, and the last gives 100.
            ' An empty list skips the loop, so there is no
            ' division by zero.
            progress = (i / items.Count) * 100
        Next
        ' This still reports 100 when items is empty and the loop never runs.
        progress = 100
        RaiseEvent Fahrzeuge_geändert(_Fahrzeuge)
    End Sub

    Public Event Complete()
End Class
