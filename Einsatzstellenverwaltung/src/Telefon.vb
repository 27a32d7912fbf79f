' Shows a telephone book from an OLE DB database and places, answers and ends calls through a
' CPhoner instance. The fields con, cmd and reader are shared by every query method, and each
' query closes and reopens con before it runs and closes it afterwards. CPhoner state changes
' arrive in myPhoner_OnChangeState, which looks up the caller with AnruferErmitteln, logs each
' step to ListBox1 and enables or disables the dial, hang-up and answer buttons. The list side
' (Nummern_laden, groups_erstellen and the selection handler) shares a column layout in
' Nummern_LV: Organisation, Name, ID, Art, Ort.
Imports System.Data.OleDb
Imports Phoner

Public Class Telefon
    ''' <summary>
    ''' One connection and one command object serve all queries on this form, so a query must not
    ''' start while another method's reader on them is still open.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    Dim Anruf_Name As String = ""
    Dim callTimer As Timer

    Public Sub New()
        InitializeComponent()
        ' Load work runs here and not in the constructor, so the designer controls and Funkruf's
        ' connection text are read only once the form is loading.
        AddHandler Load, AddressOf Telefon1_Load
    End Sub

    ''' <summary>
    ''' Runs again whenever Funkruf raises update_DB_Pfad, so later queries use the new connection
    ''' text.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub Telefon1_Load(sender As Object, e As EventArgs)
        mehrfachverwendet.Tasten_durchlassen(Filter_Name_CB, Filter_Gruppe_CB)
        ' These handlers are removed again in Telefon_Disposed, so Funkruf's events hold no
        ' reference to this form after it is disposed.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Update_Event_Telefonbuch, AddressOf Nummern_laden
        db_connection()
        Nummern_laden()
    End Sub

    Private Sub Telefon_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Update_Event_Telefonbuch, AddressOf Nummern_laden ' EventhandlerRemove
    End Sub

    Private Sub txt_rufnummer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_rufnummer.KeyPress
        ' Only digits, * and # get through, plus backspace (Chr(8)). Text put in by the keypad
        ' buttons or the number labels does not pass through this check.
        If Not "1234567890*#".Contains(e.KeyChar) And e.KeyChar <> Chr(8) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Normalises a number and looks it up first as a person in Telefon, then as an object in
    ''' Objektverzeichnis. The result is left in AnruferNummer and AnruferName for the callers to
    ''' put into labels and the log. AnruferName is not reset here; ClearData clears it when a call
    ''' ends. So the object query runs only while AnruferName is still empty when the person query
    ''' is done.
    ''' </summary>
    Public Sub AnruferErmitteln(Rufnummer As String)

        ' Brackets and spaces are removed only when a "(" is present: "(030) 1234" becomes
        ' "0301234", but "030 1234" keeps its space.
        If Rufnummer.Contains("(") Then
            Rufnummer = Replace(Rufnummer, "(", Nothing)
            Rufnummer = Replace(Rufnummer, ")", Nothing)
            Rufnummer = Replace(Rufnummer, " ", Nothing)
        End If

        ' Only the first character is checked. A missing leading zero is added, so "301234"
        ' becomes "0301234". An empty number, or one not starting with a digit, is left as it is.
        If Rufnummer.Length > 0 AndAlso Char.IsDigit(Rufnummer(0)) AndAlso Rufnummer(0) <> "0"c Then
            Rufnummer = "0" & Rufnummer
        End If

        con.Close()
        con.Open()

        ' The same number is checked against all three number columns. If several rows match, the
        ' loop keeps the name from the last row read.
        cmd.CommandText = "select Name FROM Telefon WHERE Telefon = ? OR Telefon2 = ? OR Handy = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Telefon", Rufnummer)
        cmd.Parameters.AddWithValue("@Telefon2", Rufnummer)
        cmd.Parameters.AddWithValue("@Handy", Rufnummer)
        reader = cmd.ExecuteReader
        While reader.Read()
            AnruferName = reader("Name").ToString

        End While
        reader.Close()
        cmd.Parameters.Clear()
        con.Close()

        ' For a String, comparing with Nothing also counts an empty string, so an empty Name
        ' column also leads on to the object lookup.
        If AnruferName = Nothing Then
            con.Close()
            con.Open()

            cmd.CommandText = "select Objekt FROM Objektverzeichnis WHERE Telefon = ? OR Telefon2 = ? OR Handy = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Telefon", Rufnummer)
            cmd.Parameters.AddWithValue("@Telefon2", Rufnummer)
            cmd.Parameters.AddWithValue("@Handy", Rufnummer)
            reader = cmd.ExecuteReader
            While reader.Read()
                AnruferName = reader("Objekt").ToString

            End While
            reader.Close()
            cmd.Parameters.Clear()
            con.Close()
        End If


        ' Wraps a found name for display: "Wache 1" becomes " ( Wache 1 ) ", which is later put
        ' straight after the number.
        If AnruferName <> Nothing Then
            AnruferName = " ( " & AnruferName & " ) "
        End If

        ' The trailing space separates the number from the bracketed name, giving for example
        ' "0301234  ( Wache 1 ) ".
        AnruferNummer = Rufnummer & " "


    End Sub

    ''' <summary>
    ''' Resets the caller data and empties the dial field and the caller label. It is called when a
    ''' call reaches Idle.
    ''' </summary>
    Public Sub ClearData()
        AnruferName = Nothing
        AnruferNummer = Nothing
        AppendTextBox(txt_rufnummer, "")
        AppendLabel(lbl_Anruferinfo, "")


    End Sub

    Public iCallID As Integer
    Public Status As TCallState
    Public Direction As TDirection
    Public CallerID As String
    Public CalledID As String
    Public AnrufID As Integer
    Public AnruferNummer As String = Nothing
    Public AnruferName As String = Nothing
    ''' <summary>
    ''' ID of the last call for which GetCallInfo succeeded; answering and hanging up act on this
    ''' ID.
    ''' </summary>
    Dim CurrCallID As Integer = Nothing
    ''' <summary>
    ''' The start of a connection and the time of hang-up. The Idle branch works out the call length
    ''' from them, and the timer shows the running time.
    ''' </summary>
    Dim AktuelleZeitCall As New Date
    Dim AktuelleZeitEndCall As New Date
    Dim AktuelleZeitVerbunden As New TimeSpan
    ''' <summary>
    ''' Because of WithEvents, giving this field a new CPhoner moves the OnChangeState handler over
    ''' to the new instance.
    ''' </summary>
    Public WithEvents myPhoner As CPhoner

    ''' <summary>
    ''' Turns each CPhoner state change into UI updates. The state and direction are first mapped to
    ''' the strings zustand and Richtung, and each If block below acts on one pair of them. Every
    ''' control change goes through SetControlEnabled or an Append helper, which pass the work to
    ''' the UI thread when needed. Any exception is shown in a message box.
    ''' </summary>
    Private Sub myPhoner_OnChangeState(CallId As Integer) Handles myPhoner.OnChangeState


        Try
            ' A call ID of 0 is ignored and leaves the UI unchanged.
            If CallId = 0 Then
                Exit Sub
            End If

            Dim intCallID As Integer = CallId
            Dim enmState As Phoner.TCallState
            Dim enmDirection As Phoner.TDirection
            Dim strCallerID As String = ""
            Dim strCalledID As String = ""
            Dim strCallerID2 As String = ""
            Dim strCalledID2 As String = ""
            Dim Richtung As String = ""
            Dim zustand As String = ""

            ' The state is read only when GetCallInfo returns True. Otherwise zustand and Richtung
            ' stay empty, so none of the blocks below runs, not even the Idle cleanup.
            If myPhoner.GetCallInfo(intCallID, enmState, enmDirection, strCallerID,
                                strCalledID) Then
                ' Kept in a field so that btn_annehmen_Click and btn_Trennen_Click later act on
                ' this call.
                CurrCallID = CallId


                strCallerID2 = strCallerID
                strCalledID2 = strCalledID

                Dim sbText As New System.Text.StringBuilder

                ' Only Idle, Offering, Connecting, Connected and Disconnected set zustand. The
                ' other states only add text to sbText and trigger no UI update.
                Select Case enmState
                    Case Phoner.TCallState.Idle
                        'Idle: No call
                        sbText.Append("Idle")
                        zustand = "Idle"
                        SetControlEnabled(btn_annehmen, False)
                    Case Phoner.TCallState.Offering
                        'Offering: Call offered to us, but not yet answered
                        'Typischerweise wird jetzt das Klingeln ausgelöst. Sobald der Benutzer den Anruf 
                        'entgegennimmt, musst du die AnswerCall-Methode verwenden.

                        sbText.Append("Offering")
                        zustand = "Offering"
                        SetControlEnabled(btn_annehmen, True)

                    Case Phoner.TCallState.Connecting

                        sbText.Append("Connecting")
                        zustand = "Connecting"
                        SetControlEnabled(btn_Trennen, True)

                    Case Phoner.TCallState.Connected
                        'Connected: active call
                        sbText.Append("Connected")
                        zustand = "Connected"
                        ' Invoke runs TimerEnable on the form's thread; Connected starts the
                        ' Anrufszeit ticks and Disconnected stops them.
                        Invoke(New dlgTimerEnable(AddressOf TimerEnable), Anrufszeit, True)
                    Case Phoner.TCallState.Disconnected
                        ' Disconnected: dropped call, not yet released
                        sbText.Append("Disconnected")
                        zustand = "Disconnected"
                        Invoke(New dlgTimerEnable(AddressOf TimerEnable), Anrufszeit, False)

                    Case Phoner.TCallState.Disconnecting
                        ' Disconnecting: released (hung up), but not disconnected


                        sbText.Append("Disconnecting")

                    Case Phoner.TCallState.Conferenced
                        ' Conferenced: Call is part of a conference call


                        sbText.Append("Conferenced")

                    Case Phoner.TCallState.Hold


                        sbText.Append("Hold")

                    Case Phoner.TCallState.Holding


                        sbText.Append("Holding")

                    Case Phoner.TCallState.Unholding


                        sbText.Append("Unholding")

                    Case Phoner.TCallState.Parked
                        ' Parked: Call dropped into a virtual phone number, with no
                        ' apparent progress


                        sbText.Append("Parked")

                End Select
                sbText.Append(vbTab)
                Select Case enmDirection
                    Case Phoner.TDirection.Incoming
                        sbText.Append("Incoming")
                        Richtung = "Eingehend"

                    Case Phoner.TDirection.Outgoing
                        sbText.Append("Outgoing")
                        Richtung = "Ausgehend"

                End Select

                sbText.Append(vbTab)
                If Not strCallerID Is Nothing Then sbText.Append(strCallerID.ToString)

                sbText.Append(vbTab)
                If Not strCalledID Is Nothing Then sbText.Append(strCalledID.ToString)

            End If

            ' Handles an incoming call that is ringing: it looks up the caller, shows them and, if
            ' ckb_Anrufinfo is checked, asks whether to answer.
            If zustand = "Offering" And Richtung = "Eingehend" Then
                ' The caller ID may carry a part after "@". Only the part before it is looked up,
                ' so "0301234@host" is looked up as "0301234".
                Dim ArrRufnummer() As String = strCallerID2.Split("@")
                AnruferErmitteln(ArrRufnummer(0))

                AppendLabel(lbl_Anruferinfo, "Eingehender Anruf: " & AnruferNummer & AnruferName)

                SetControlEnabled(btn_Verbinden, False)
                SetControlEnabled(btn_Trennen, True)
                AppendListBox(ListBox1, DateTime.Now & " Eingehender Anruf: " & AnruferNummer & AnruferName)

                ' Yes answers through the same handler as the answer button, and No hangs up
                ' through the same handler as btn_Trennen. An exception while answering is dropped
                ' here, so the outer error box does not show.
                If ckb_Anrufinfo.Checked = True Then
                    Dim result As MsgBoxResult = MsgBox("Eingehender Anruf: " & AnruferNummer & AnruferName & vbLf & " Annehmen?", vbYesNoCancel)

                    If result = vbCancel Then
                    End If


                    If result = vbYes Then
                        Try
                            btn_annehmen_Click(btn_annehmen, Nothing)
                        Catch ex As Exception

                        End Try
                    End If

                    If result = vbNo Then
                        btn_Trennen_Click(btn_Trennen, Nothing)

                    End If

                End If


            End If

            ' The connection time is stored here, after the timer was started above, so the
            ' Anrufszeit ticks that follow measure from this moment.
            If zustand = "Connected" And Richtung = "Eingehend" Then
                AktuelleZeitCall = DateTime.Now
                AppendLabel(lbl_Anruferinfo, "Angenommener Anruf: " & AnruferNummer & AnruferName)
                AppendListBox(ListBox1, AktuelleZeitCall & " Anruf angenommen von: " & AnruferNummer & AnruferName)


            End If

            ' Incoming hang-up: the dial field is emptied and the dial button becomes usable
            ' again. The call length is worked out later, at Idle.
            If zustand = "Disconnected" And Richtung = "Eingehend" Then
                AktuelleZeitEndCall = DateTime.Now
                AppendTextBox(txt_rufnummer, "")

                SetControlEnabled(btn_Verbinden, True)
                SetControlEnabled(btn_Trennen, False)

                AppendListBox(ListBox1, AktuelleZeitEndCall & " Aufgelegt")

            End If


            ' For outgoing calls, AnruferNummer and AnruferName were already filled by
            ' btn_Verbinden_Click before the call was placed.
            If zustand = "Connecting" And Richtung = "Ausgehend" Then


                SetControlEnabled(btn_Verbinden, False)
                SetControlEnabled(btn_Trennen, True)

                AppendListBox(ListBox1, DateTime.Now & " Ausgehender Anruf: " & AnruferNummer & AnruferName)
            End If

            If zustand = "Connected" And Richtung = "Ausgehend" Then
                AktuelleZeitCall = DateTime.Now

                AppendListBox(ListBox1, AktuelleZeitCall & " Verbunden mit: " & AnruferNummer & AnruferName)

            End If

            If zustand = "Disconnected" And Richtung = "Ausgehend" Then
                AktuelleZeitEndCall = DateTime.Now

                SetControlEnabled(btn_Verbinden, True)
                SetControlEnabled(btn_Trennen, False)

                AppendListBox(ListBox1, AktuelleZeitEndCall & " Aufgelegt")

            End If

            ' Idle ends the call. It logs the time between connect and hang-up, then clears the
            ' timestamps and the caller data for the next call.
            If zustand = "Idle" Then
                Dim timeDiff As New TimeSpan
                Try
                    ' A Date compared with Nothing is checked against its default value. A call
                    ' that never connected therefore logs a length of zero, "00:00:00".
                    If AktuelleZeitCall = Nothing Then
                        timeDiff = Nothing

                    Else
                        timeDiff = AktuelleZeitEndCall - AktuelleZeitCall

                    End If

                Catch ex As Exception

                End Try

                AktuelleZeitCall = Nothing
                AktuelleZeitEndCall = Nothing

                ' ClearData runs after the length is computed, and the timestamps are reset, so
                ' the next call starts with no caller name and no start time.
                ClearData()
                SetControlEnabled(btn_Verbinden, True)
                SetControlEnabled(btn_Trennen, False)

                ' Whole hours come from TotalHours, so the hours do not roll over after a day.
                ' Connecting at 10:00:00 and hanging up at 11:02:05 logs "Gesprächszeit:
                ' 01:02:05".
                AppendListBox(ListBox1, "Gesprächszeit: " & String.Format("{0:00}:{1:00}:{2:00}", Math.Floor(timeDiff.TotalHours), timeDiff.Minutes, timeDiff.Seconds))



            End If

        Catch ex As Exception
            MessageBox.Show("Error in myPhoner_OnChangeState " & vbCrLf & " " & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub


    ''' <summary>
    ''' Looks up the dialled number first, so the outgoing log lines can show the name. Then a new
    ''' CPhoner is created and the call is placed.
    ''' </summary>
    Private Sub btn_Verbinden_Click(sender As Object, e As EventArgs) Handles btn_Verbinden.Click
        If txt_rufnummer.Text = "" Then
            MsgBox("Telefonnummer eingeben")
        Else
            Try
                AnruferErmitteln(txt_rufnummer.Text)
                myPhoner = New CPhoner
                myPhoner.MakeCall(txt_rufnummer.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If

    End Sub

    Private Sub btn_annehmen_Click(sender As Object, e As EventArgs) Handles btn_annehmen.Click
        myPhoner.AnswerCall(CurrCallID)
        btn_annehmen.Enabled = False
        ' Changes a text such as "Anruf 0301234 Annehmen" into "0301234 Angenommen!". Text that
        ' lacks those words stays as it is.
        txt_rufnummer.Text = txt_rufnummer.Text.Replace("Anruf ", "").Replace(" Annehmen", " Angenommen!")

    End Sub

    ''' <summary>
    ''' Hangs up the call stored in CurrCallID by the last successful state change.
    ''' </summary>
    Private Sub btn_Trennen_Click(sender As Object, e As EventArgs) Handles btn_Trennen.Click
        myPhoner.DisconnectCall(CurrCallID)
    End Sub
    ''' <summary>
    ''' Uses BeginInvoke, so a call from another thread returns at once and the change is applied
    ''' later on the UI thread. The Append helpers below use Invoke and wait.
    ''' </summary>
    Private Sub SetControlEnabled(ctl As Control, enabled As Boolean)
        If ctl.InvokeRequired Then
            ctl.BeginInvoke(New Action(Of Control, Boolean)(AddressOf SetControlEnabled), {ctl, enabled})
        Else
            ctl.Enabled = enabled
        End If
    End Sub

    Public Delegate Sub AppendButtonDelegate(TB As Button)

    Private Delegate Sub AppendRichTextBoxDelegate(ByVal TB2 As RichTextBox, ByVal txt2 As String)
    Private Delegate Sub AppendTextBoxDelegate(ByVal TB As TextBox, ByVal txt As String)
    Private Delegate Sub AppendListBoxDelegate(ByVal TB As ListBox, ByVal txt As String)

    Public Delegate Sub dlgTimerEnable(ByRef tmr As Timer, ByVal enable As Boolean)


    Private Sub AppendRichTextBox(ByVal TB2 As RichTextBox, ByVal txt2 As String)
        If (TB2.InvokeRequired) Then
            TB2.Invoke(New AppendRichTextBoxDelegate(AddressOf AppendRichTextBox), TB2, txt2)
        Else
            TB2.AppendText(txt2)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the content instead of adding to it: Clear runs before AppendText, so an empty txt
    ''' empties the box.
    ''' </summary>
    Private Sub AppendTextBox(ByVal TB As TextBox, ByVal txt As String)

        If (TB.InvokeRequired) Then
            TB.Invoke(New AppendTextBoxDelegate(AddressOf AppendTextBox), TB, txt)
        Else
            TB.Clear()
            TB.AppendText(txt)

        End If

    End Sub

    ''' <summary>
    ''' Adds one log line per call. Earlier lines are never removed here.
    ''' </summary>
    Private Sub AppendListBox(ByVal TB As ListBox, ByVal strList As String)

        If (TB.InvokeRequired) Then
            TB.Invoke(New AppendListBoxDelegate(AddressOf AppendListBox), TB, strList)
        Else
            TB.Items.Add(strList)

        End If

    End Sub

    ''' <summary>
    ''' Used through dlgTimerEnable and Invoke, so the form's timer is switched on the UI thread.
    ''' </summary>
    Private Sub TimerEnable(ByRef tmr As Timer, ByVal enable As Boolean)
        tmr.Enabled = enable

    End Sub


    Public Delegate Sub AppendLabelDelegate(TB As Label, txt As String)
    ''' <summary>
    ''' Sets the label's text, replacing what was there. When called from another thread, it runs
    ''' the same method again on the label's thread.
    ''' </summary>
    Private Sub AppendLabel(ByVal TB As Label, ByVal strList As String)

        If (TB.InvokeRequired) Then
            TB.Invoke(New AppendLabelDelegate(AddressOf AppendLabel), TB, strList)
        Else
            TB.Text = strList

        End If

    End Sub

    Private Sub AppendButton(ByVal TB As Button)
        TB.PerformClick()

        If (TB.InvokeRequired) Then

        Else

        End If

    End Sub


    ''' <summary>
    ''' Each keypad button adds one character to the end of the dial field. These buttons do not
    ''' pass through the KeyPress filter.
    ''' </summary>
    Private Sub btn_1_Click(sender As Object, e As EventArgs) Handles btn_1.Click
        txt_rufnummer.Text = txt_rufnummer.Text & "1"
    End Sub

    Private Sub btn_2_Click(sender As Object, e As EventArgs) Handles btn_2.Click
        txt_rufnummer.Text = txt_rufnummer.Text & "2"
    End Sub

    Private Sub btn_3_Click(sender As Object, e As EventArgs) Handles btn_3.Click
        txt_rufnummer.Text = txt_rufnummer.Text & "3"
    End Sub

    Private Sub btn_4_Click(sender As Object, e As EventArgs) Handles btn_4.Click
        txt_rufnummer.Text = txt_rufnummer.Text & "4"
    End Sub

    Private Sub btn_5_Click(sender As Object, e As EventArgs) Handles btn_5.Click
        txt_rufnummer.Text = txt_rufnummer.Text & "5"
    End Sub

    Private Sub btn_6_Click(sender As Object, e As EventArgs) Handles btn_6.Click
        txt_rufnummer.Text = txt_rufnummer.Text & "6"
    End Sub

    Private Sub btn_7_Click(sender As Object, e As EventArgs) Handles btn_7.Click
        txt_rufnummer.Text = txt_rufnummer.Text & "7"
    End Sub

    Private Sub btn_8_Click(sender As Object, e As EventArgs) Handles btn_8.Click
        txt_rufnummer.Text = txt_rufnummer.Text & "8"
    End Sub

    Private Sub btn_9_Click(sender As Object, e As EventArgs) Handles btn_9.Click
        txt_rufnummer.Text = txt_rufnummer.Text & "9"
    End Sub

    Private Sub btn_stern_Click(sender As Object, e As EventArgs) Handles btn_stern.Click
        txt_rufnummer.Text = txt_rufnummer.Text & "*"
    End Sub

    Private Sub btn_0_Click(sender As Object, e As EventArgs) Handles btn_0.Click
        txt_rufnummer.Text = txt_rufnummer.Text & "0"
    End Sub

    Private Sub btn_raute_Click(sender As Object, e As EventArgs) Handles btn_raute.Click
        txt_rufnummer.Text = txt_rufnummer.Text & "#"
    End Sub

    Private Sub btn_zeichenLöschen_Click(sender As Object, e As EventArgs) Handles btn_zeichenLöschen.Click
        Try
            ' Removes the last character. On an empty field Substring gets a length of -1 and
            ' throws; the exception is dropped, so nothing happens.
            txt_rufnummer.Text = txt_rufnummer.Text.Substring(0, (txt_rufnummer.Text.Length - 1))
        Catch ex As Exception

        End Try


    End Sub

    Private Sub btn_löschen_Click(sender As Object, e As EventArgs) Handles btn_löschen.Click
        txt_rufnummer.Text = ""
    End Sub

    ''' <summary>
    ''' While the timer runs, shows the time since AktuelleZeitCall. Before a connect time is set,
    ''' it shows "00:00:00".
    ''' </summary>
    Private Sub Anrufszeit_Tick(sender As Object, e As EventArgs) Handles Anrufszeit.Tick
        Try
            If AktuelleZeitCall = Nothing Then
                AktuelleZeitVerbunden = Nothing
            Else

                AktuelleZeitVerbunden = DateTime.Now - AktuelleZeitCall

            End If

        Catch ex As Exception
            MsgBox("ERROR")
        End Try

        ' Same format as the logged call length: 2 hours and 5 seconds shows "02:00:05".
        Timer_LBL.Text = String.Format("{0:00}:{1:00}:{2:00}", Math.Floor(AktuelleZeitVerbunden.TotalHours), AktuelleZeitVerbunden.Minutes, AktuelleZeitVerbunden.Seconds)


    End Sub


    ''' <summary>
    ''' Fills Nummern_LV and the name filter from the database, then groups the rows by their first
    ''' column. Objekte is True when the objects checkbox is checked, and then objects are added to
    ''' the people.
    ''' </summary>
    Public Sub Nummern_laden(Optional Objekte As Boolean = False)
        Nummern_LV.Items.Clear()
        Filter_Name_CB.Items.Clear()

        con.Close()
        con.Open()


        ' The literal "Telefon" or "Objekt" in the Art column tells the selection handler which
        ' table to read details from.
        If Objekte = False Then
            cmd.CommandText = "select [Name],[Telefon],[Ort],[ID],[Organisation],""Telefon"" AS Art FROM [Telefon] order by Name "
        Else
            ' In a UNION the column names come from the first SELECT, so object names appear under
            ' Name and Objektart under Organisation. Only objects with at least one non-empty
            ' number column are listed. UNION also drops duplicate rows, and the ORDER BY sorts
            ' the whole result.
            cmd.CommandText = "SELECT [Name],[Telefon],[Ort],[ID],[Organisation],""Telefon"" AS Art FROM [Telefon] " &
                "UNION SELECT [Objekt],[Telefon],[Ort],[ID],[Objektart],""Objekt"" AS Art FROM [Objektverzeichnis] where (Telefon = '' and Telefon2 = '' and Handy = '' and Fax = '' ) = false order by Name"

        End If

        con.Close()
        con.Open()

        reader = cmd.ExecuteReader
        While reader.Read()
            ' Column order: Organisation, Name, ID, Art, Ort. The selection handler reads ID at
            ' index 2 and Art at index 3, and grouping uses index 0.
            Dim item As New ListViewItem(reader("Organisation").ToString)
            item.SubItems.Add(reader("Name").ToString)
            item.SubItems.Add(reader("ID").ToString)

            item.SubItems.Add(reader("Art").ToString)
            item.SubItems.Add(reader("Ort").ToString)

            Filter_Name_CB.Items.Add(reader("Name").ToString)


            Nummern_LV.Items.Add(item)
        End While

        reader.Close()
        con.Close()

        ' Groups are built only when there are rows. Each item then goes to the group whose header
        ' equals its first column.
        If Nummern_LV.Items.Count > 0 Then

            groups_erstellen()

            For Each Item As ListViewItem In Nummern_LV.Items

                Dim intGroupId As Integer = 0

                ' Each first-column value has its own group from groups_erstellen, so a match is
                ' always found; index 0 is only the starting value.
                For iCounter As Integer = 0 To Nummern_LV.Groups.Count - 1

                    If Nummern_LV.Groups(iCounter).Header.ToString = Item.SubItems(0).Text Then
                        intGroupId = iCounter
                        Exit For
                    End If

                Next
                Item.Group = Nummern_LV.Groups(intGroupId)

            Next
        End If
    End Sub


    ''' <summary>
    ''' Makes one ListViewGroup per distinct first-column text, in the order the values first
    ''' appear. The same texts go into Filter_Gruppe_CB, so the group filter offers exactly the
    ''' existing groups.
    ''' </summary>
    Public Sub groups_erstellen()

        Nummern_LV.Groups.Clear()
        Filter_Gruppe_CB.Items.Clear()
        Dim blnGruppeExistiertBereits As Boolean
        Dim strGruppenName As String

        'Alle items durchlaufen
        For Each Item As ListViewItem In Nummern_LV.Items
            blnGruppeExistiertBereits = False
            ' The header and key are the first column's text. An empty Organisation therefore
            ' forms its own group with an empty header.
            strGruppenName = Item.SubItems.Item(0).Text.ToString

            'Aktuelle Gruppe bereits vorhanden?
            For Each LV As ListViewGroup In Nummern_LV.Groups
                If LV.Header = strGruppenName Then
                    blnGruppeExistiertBereits = True
                    Exit For
                End If
            Next

            'Gruppe noch nicht vorhanden? Dann zur Gruppensammlung hinzufügen
            If blnGruppeExistiertBereits = False Then
                ' A linear check against the existing groups keeps one group per text, even when
                ' equal texts are not next to each other.
                Nummern_LV.Groups.Add(New ListViewGroup(strGruppenName, strGruppenName))
                Filter_Gruppe_CB.Items.Add(strGruppenName)
            End If
        Next


    End Sub


    ''' <summary>
    ''' Reloads the whole list whenever the checkbox changes, with or without objects.
    ''' </summary>
    Private Sub Filter_Objekte_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Objekte_CB.CheckedChanged
        If Filter_Objekte_CB.Checked = True Then
            Nummern_laden(True)
        Else
            Nummern_laden(False)
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label toggles the checkbox, which in turn raises CheckedChanged and reloads the
    ''' list.
    ''' </summary>
    Private Sub Filter_Objekte_LBL_Click(sender As Object, e As EventArgs) Handles Filter_Objekte_LBL.Click
        If Filter_Objekte_CB.Checked = False Then
            Filter_Objekte_CB.Checked = True
        Else
            Filter_Objekte_CB.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Enter selects and scrolls to the first row whose text or a subitem begins with the typed
    ''' text. Selecting it also fills the detail labels.
    ''' </summary>
    Private Sub Filter_Name_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Filter_Name_CB.KeyDown
        If e.KeyCode = Keys.Return Then
            Dim gefunden As ListViewItem = Nummern_LV.FindItemWithText(Filter_Name_CB.Text)
            If gefunden IsNot Nothing Then
                gefunden.Selected = True
                gefunden.EnsureVisible()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This only scrolls to the first matching row and does not select it, so the detail labels
    ''' stay as they were.
    ''' </summary>
    Private Sub Filter_Grupe_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Filter_Gruppe_CB.KeyDown
        If e.KeyCode = Keys.Return Then
            Dim gefunden As ListViewItem = Nummern_LV.FindItemWithText(Filter_Gruppe_CB.Text)
            If gefunden IsNot Nothing Then
                gefunden.EnsureVisible()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the details of the first selected row by its ID. The Art column decides whether the
    ''' query reads Telefon or Objektverzeichnis. If no row is found, the labels keep their previous
    ''' values.
    ''' </summary>
    Private Sub Telefonnummernbox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Nummern_LV.SelectedIndexChanged

        If Nummern_LV.SelectedItems.Count > 0 Then

            con.Close()
            con.Open()
            If Nummern_LV.SelectedItems(0).SubItems(3).Text <> "Objekt" Then
                cmd.CommandText = "select * from Telefon where ID = ?"
            Else
                cmd.CommandText = "select * from Objektverzeichnis where ID = ?"

            End If
            cmd.Parameters.Clear()
            ' CInt throws if the ID column does not hold a whole number.
            cmd.Parameters.AddWithValue("@ID", CInt(Nummern_LV.SelectedItems(0).SubItems(2).Text))
            reader = cmd.ExecuteReader
            While reader.Read()
                ' Objects have no remark or e-mail fields shown: the remark label reads "Objekt"
                ' and the e-mail label is emptied. Both row kinds fill the number and address
                ' labels.
                If Nummern_LV.SelectedItems(0).SubItems(3).Text = "Objekt" Then
                    Gruppe_LBL.Text = reader("Objektart").ToString
                    Name_LBL.Text = reader("Objekt").ToString
                    Bemerkung_LBL.Text = "Objekt"
                    E_Mail_LBL.Text = ""

                Else

                    Gruppe_LBL.Text = reader("Organisation").ToString
                    Name_LBL.Text = reader("Name").ToString
                    Bemerkung_LBL.Text = reader("Bemerkung").ToString
                    E_Mail_LBL.Text = reader("EMail").ToString
                End If

                Nummer1_LBL.Text = reader("Telefon").ToString
                Nummer2_LBL.Text = reader("Telefon2").ToString
                Handy_LBL.Text = reader("Handy").ToString
                Fax_LBL.Text = reader("Fax").ToString
                Straße_LBL.Text = reader("Straße").ToString & " " & reader("Hausnummer").ToString & ""
                Ort_LBL.Text = reader("Ort").ToString
                PLZ_LBL.Text = reader("PLZ").ToString

            End While
            reader.Close()
            cmd.Parameters.Clear()
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Clicking a number label copies its number into the dial field, except when the label shows
    ''' "-". The same rule holds for the other two number labels below.
    ''' </summary>
    Private Sub Nummer1_LBL_Click(sender As Object, e As EventArgs) Handles Nummer1_LBL.Click
        If Nummer1_LBL.Text <> "-" Then
            txt_rufnummer.Text = Nummer1_LBL.Text
        End If

    End Sub

    Private Sub Nummer2_LBL_Click(sender As Object, e As EventArgs) Handles Nummer2_LBL.Click
        If Nummer2_LBL.Text <> "-" Then
            txt_rufnummer.Text = Nummer2_LBL.Text
        End If
    End Sub

    Private Sub Handy_LBL_Click(sender As Object, e As EventArgs) Handles Handy_LBL.Click
        If Handy_LBL.Text <> "-" Then
            txt_rufnummer.Text = Handy_LBL.Text
        End If
    End Sub
End Class
