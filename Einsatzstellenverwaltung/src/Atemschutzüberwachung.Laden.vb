' Builds a monitoring view of working teams and their lowest recorded pressures, read from
' per-incident tables in an OleDb database. On load the control subscribes to events raised
' through Funkruf, points the shared command at the current database, fills the incident and
' call-sign lists and then builds the team overview. Every query goes through one shared
' connection, command and reader, so each method closes, opens, reads and closes again before the
' next query runs. The overview turns each team's lowest pressure into a percentage of its
' cylinder pressure and colours it by stage-dependent limits, and raises an alarm when any team is
' flagged as an emergency. The remaining handlers keep the pressure fields numeric, enable them
' per named person and clear required-field highlights once input arrives.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Math
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Partial Public Class Atemschutzüberwachung
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Einatzende As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Löschen_BTN As System.Windows.Forms.Button
    Friend WithEvents TruppdatenAlsVorlageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Filled by Einsätze_FZ_laden with the call signs of vehicles whose Status is '4'.
    ''' </summary>
    Friend WithEvents Funkruftxt As Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox

    ''' <summary>
    ''' Detaches every handler that the Load handler attached, one for one. Without this the Funkruf
    ''' event sources would keep delegates to the disposed control and go on calling into it.
    ''' </summary>
    Private Sub Atemschutzüberwachung_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.Update_Event_Atemschutzüberwachung, AddressOf AGTübersicht_Laden
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        RemoveHandler Funkruf.Verweis_Abfrage, AddressOf Eintrag_Verweis
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        RemoveHandler Funkruf.Druckanforderung, AddressOf Übersicht_drucken
    End Sub

    ''' <summary>
    ''' Handlers are attached first, so later Funkruf events refresh this view. db_connection must
    ''' run before any query, because it gives the shared command its connection. The night colour
    ''' is applied only when the menu item is checked, and the lists are filled before the overview
    ''' is built.
    ''' </summary>
    Private Sub Atemschutz_Überwachung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler Funkruf.Update_Event_Atemschutzüberwachung, AddressOf AGTübersicht_Laden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        AddHandler Funkruf.Verweis_Abfrage, AddressOf Eintrag_Verweis
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        AddHandler Funkruf.Druckanforderung, AddressOf Übersicht_drucken

        db_connection()
        If Funkruf.NachtAnsichtToolStripMenuItem.Checked = True Then Hintergrundfarbe(Funkruf.Hintergrundsfarbe)
        Einsätze_FZ_laden()
        AGTübersicht_Laden()

    End Sub

    ''' <summary>
    ''' Also runs on Funkruf.update_DB_Pfad, so a changed database path is picked up by the next
    ''' query. The connection is not opened here; each query method opens it itself.
    ''' </summary>
    Private Sub db_connection()

        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con

    End Sub

    ''' <summary>
    ''' Fills the incident box and the call-sign box from tables whose names are prefixed with
    ''' Einsatz_aktuell. Incident entries are joined as "ENR:Straße Ort:Aufgabe", for example
    ''' "3:Hauptstr 5 Nord:Brand".
    ''' </summary>
    Private Sub Einsätze_FZ_laden()

        Einsatz_CB.Items.Clear()

        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz order by ENR"
        ' Closing first lets Open succeed even when a previous method left the connection open,
        ' since Open on an already open OleDbConnection throws.
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        While reader.Read
            Einsatz_CB.Items.Add(reader("ENR").ToString & ":" & reader("Straße").ToString & " " & reader("Ort").ToString & ":" & reader("Aufgabe").ToString)
        End While

        reader.Close()
        con.Close()


        Funkruftxt.Items.Clear()

        con.Close()
        con.Open()

        ' The command object is shared, so any parameter left over from an earlier query would be
        ' sent with this one.
        cmd.Parameters.Clear()

        If Funkruf.örtlich = True Then

            ' OleDb binds parameters by position, so the single ? takes the value added next; the
            ' "@Stadt" name has no effect on the binding. DISTINCT lists each call sign once when
            ' several rows share it.
            cmd.CommandText = "select distinct Funkruf from " & Einsatz_aktuell & "_Fahrzeuge where Stadt = ? and Status = '4' order by Funkruf"
            ' If XML_lesen returns Nothing, the empty string is bound instead, so the query still
            ' runs; it then matches only rows whose Stadt is empty.
            cmd.Parameters.AddWithValue("@Stadt", If(XML_lesen("Stadt", False), ""))
        Else

            ' Without the örtlich filter every vehicle in status '4' is read. There is no DISTINCT
            ' here, so a repeated call sign shows up repeatedly.
            cmd.CommandText = "select * from  " & Einsatz_aktuell & "_Fahrzeuge where Status = '4' order by Funkruf"

        End If

        reader = cmd.ExecuteReader
        ' Parameters are cleared right after execution so the next query on the shared command
        ' starts clean. The reader has already been created by then, so clearing them does not
        ' change its rows.
        cmd.Parameters.Clear()
        While reader.Read
            Funkruftxt.Items.Add(reader("Funkruf"))
        End While
        reader.Close()
        con.Close()
    End Sub

    ''' <summary>
    ''' Puts the same ordered name list into all three name boxes. With registrierete_Helfer set,
    ''' the names come from the current incident's personnel whose Endzeit is still NULL; otherwise
    ''' they come from the general Helfer table.
    ''' </summary>
    Private Sub Helfer_laden()

        Name_TF_CB.Items.Clear()
        Name_TM1_CB.Items.Clear()
        Name_TM2_CB.Items.Clear()

        con.Close()
        con.Open()

        If Funkruf.registrierete_Helfer = True Then
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatzkräfte where Endzeit is NULL order by Name"
        Else
            cmd.CommandText = "select * from Helfer order by Name"
        End If


        reader = cmd.ExecuteReader
        While reader.Read
            Name_TF_CB.Items.Add(reader("Name").ToString)
            Name_TM1_CB.Items.Add(reader("Name").ToString)
            Name_TM2_CB.Items.Add(reader("Name").ToString)
        End While

        reader.Close()
        con.Close()
    End Sub

    ''' <summary>
    ''' Also subscribed to Funkruf.Ansicht. The default control colour is swapped for Tan, so day
    ''' mode still gets the view's own background; any other colour is applied as given.
    ''' </summary>
    Private Sub Hintergrundfarbe(ByVal _Hintergrund As Color)


        If _Hintergrund = SystemColors.Control Then
            _Hintergrund = Color.Tan
        End If


        Me.BackColor = _Hintergrund
        AGT_Übersicht_LV.BackColor = _Hintergrund
        Einsatzdaten_PNL.BackColor = _Hintergrund
        niedrigster_Druck_GB.BackColor = _Hintergrund
        niedrigster_Ziel_Druck_TXT.BackColor = _Hintergrund
        niedrigster_Rück_Druck_TXT.BackColor = _Hintergrund
        niedrigster_Anfang_Druck_TXT.BackColor = _Hintergrund
        In_Bereitstellung_RB.BackColor = _Hintergrund
        Anfang_RB.BackColor = _Hintergrund
        Ziel_Erreicht_RB.BackColor = _Hintergrund
        Rückmarsch_RB.BackColor = _Hintergrund
        Einsatzende_RB.BackColor = _Hintergrund
        Einsatz_LBL.BackColor = _Hintergrund

    End Sub

    ''' <summary>
    ''' Rebuilds the list view and the print grid from the current incident's team table, ordered by
    ''' Teamname. Each ListViewItem holds, by sub-item index: 0 stage, 1 team with its troop in
    ''' brackets, 2 target, 3 lowest pressure, 4 start time as HH:mm, 5 Trupp_ID and 6 cylinder
    ''' pressure.
    ''' </summary>
    Private Sub AGTübersicht_Laden()

        ' While updates are paused, nothing is read; the flag only records that a refresh request
        ' was dropped.
        If Update_aktiv = False Then
            ignoriertes_Update = True
            Exit Sub
        End If

        Dim Atemschutznotfall As Boolean = False

        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Atemschutz order by Teamname"

        ASÜ_Übersichtdruck_DGV.Rows.Clear()
        AGT_Übersicht_LV.Items.Clear()

        con.Close()
        con.Open()

        reader = cmd.ExecuteReader
        While reader.Read

            Dim davon As New ListViewItem(reader("Richtung").ToString)
            ' Needed for the per-sub-item back colours set below to show; otherwise the item style
            ' applies to the whole row.
            davon.UseItemStyleForSubItems = False
            davon.SubItems.Add(reader("Teamname").ToString & "  ( " & reader("Trupp").ToString & " )")
            davon.SubItems.Add(reader("Einsatzziel").ToString)
            davon.SubItems.Add(reader("niedrigsterWert").ToString)
            ' Beginn is parsed from its string form, so a row with an empty or unparsable Beginn
            ' throws here.
            davon.SubItems.Add((DateTime.Parse(reader("Beginn").ToString).ToString("HH:mm")))
            davon.SubItems.Add(reader("Trupp_ID").ToString)
            davon.SubItems.Add(reader("Bar").ToString)
            ' The percentage is lowest pressure divided by cylinder pressure. For example 270 and
            ' 300 give 90, which on stage "Anfang" falls in get_Farbe's 90 To 95 case and turns
            ' orange. Both texts must be numeric for CDbl.
            davon.SubItems(3).BackColor = get_Farbe(davon.SubItems.Item(0).Text, ((CDbl(davon.SubItems(3).Text) / CDbl(davon.SubItems(6).Text)) * 100))
            ' setGroup maps the stage text to an index in the list view's Groups collection, so
            ' that collection must hold at least five groups in stage order.
            davon.Group = AGT_Übersicht_LV.Groups(setGroup(davon.SubItems.Item(0).Text))

            If CBool(reader("Atemschutznotfall").ToString) Then
                davon.SubItems(1).BackColor = Color.Red
                Atemschutznotfall = True

            Else
                ' Runs for each row that has no emergency, so the info text is cleared while rows
                ' are read. If any row does have one, the Info_Meldung call after the loop sets
                ' the text again.
                If Funkruf.Infofeld.Text = "! Atemschutznotfall !" Then
                    Funkruf.Infofeld.Text = ""
                End If
            End If

            AGT_Übersicht_LV.Items.Add(davon)

            ASÜ_Übersichtdruck_DGV.Rows.Add(reader("Teamname").ToString, reader("Beginn").ToString, reader("Anfangzeit").ToString, reader("Zielzeit").ToString, reader("Rückzeit").ToString, reader("Endezeit").ToString)

        End While

        reader.Close()
        con.Close()

        ' Sets the alert text, plays the alarm sound without blocking, then marks in lime every
        ' Sicherungstrupp row at stage Bereitstellung or Anfang as available. A row already marked
        ' red for its own emergency keeps its red.
        If Atemschutznotfall = True Then
            Funkruf.Info_Meldung("! Atemschutznotfall !", True, Nothing)


            My.Computer.Audio.Play(My.Resources.Atemschutznotfall, AudioPlayMode.Background)


            For Each sü_sicherung As ListViewItem In AGT_Übersicht_LV.Items

                If sü_sicherung.SubItems(1).Text.Contains("Sicherungstrupp") = True And sü_sicherung.SubItems(1).BackColor <> Color.Red Then

                    If sü_sicherung.SubItems(0).Text = "Bereitstellung" Or sü_sicherung.SubItems(0).Text = "Anfang" Then

                        sü_sicherung.SubItems(1).BackColor = Color.Lime

                    End If

                End If

            Next

        End If

        statisitik()


    End Sub

    ''' <summary>
    ''' Returns the back colour for a team's lowest pressure given as a percentage. Select Case
    ''' takes the first matching case, so an exact 95 is green, not orange, and likewise 86 and 35
    ''' on the later stages. Stage "Einsatz Ende" gives Tan. Any other stage text gives the window
    ''' colour, and so does a percentage that matches no case (NaN).
    ''' </summary>
    Private Function get_Farbe(ByVal Position As String, ByVal wert As Double) As Color

        If Position = "Bereitstellung" Or Position = "Anfang" Then

            Select Case wert
                Case Is >= 95

                    Return Color.Green

                Case 90 To 95

                    Return Color.Orange

                Case Is < 90

                    Return Color.Red

            End Select

        End If

        If Position = "Ziel erreicht" Then

            Select Case wert
                Case Is >= 86

                    Return Color.Green

                Case 73 To 86

                    Return Color.Orange

                Case Is < 73

                    Return Color.Red

            End Select

        End If

        If Position = "Rückmarsch" Then

            Select Case wert
                Case Is >= 35

                    Return Color.Green

                Case 23 To 35

                    Return Color.Orange

                Case Is < 23

                    Return Color.Red

            End Select

        End If

        If Position = "Einsatz Ende" Then

            Return Color.Tan

        End If


        Return SystemColors.Window

    End Function

    ''' <summary>
    ''' Returns the group index for a stage text. An unknown text reaches End Function without a
    ''' Return, so the function yields Integer's default 0 and the row lands in the Bereitstellung
    ''' group.
    ''' </summary>
    Private Function setGroup(ByVal status As String) As Integer


        Select Case status

            Case "Bereitstellung"

                Return 0

            Case "Anfang"

                Return 1

            Case "Ziel erreicht"

                Return 2

            Case "Rückmarsch"

                Return 3

            Case "Einsatz Ende"

                Return 4

        End Select


    End Function

    Private Sub Atemschutz_Überwachung_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        ' Printing and saving act on one selected team, so both shortcuts need exactly one
        ' selected item. Without that, the keys do nothing.
        If e.KeyCode = Keys.P And e.Control = True And AGT_Übersicht_LV.Items.Count > 0 And AGT_Übersicht_LV.SelectedItems.Count = 1 Then
            drucken()
        End If

        If e.KeyCode = Keys.S And e.Control = True And AGT_Übersicht_LV.Items.Count > 0 And AGT_Übersicht_LV.SelectedItems.Count = 1 Then
            speichern()
        End If

    End Sub


    Private Sub Durck_bar_keypress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Bar_CB.KeyPress, TF_Anfang_TXT.KeyPress, TF_Ziel_Txt.KeyPress, TF_Rück_Txt.KeyPress, TF_Ende_Txt.KeyPress, TM1_Anfang_TXT.KeyPress, TM1_Ziel_Txt.KeyPress, TM1_Rück_Txt.KeyPress, TM1_Ende_Txt.KeyPress, TM2_Anfang_TXT.KeyPress, TM2_Ziel_Txt.KeyPress, Tm2_Rück_Txt.KeyPress, TM2_Ende_Txt.KeyPress

        ' Only digits and Backspace get through; any other key, including a decimal separator, is
        ' swallowed. Pressures are therefore entered as whole numbers.
        If "1234567890".Contains(e.KeyChar) = False And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' When the checked stage button still shows the required-field red, all five stage buttons get
    ''' the normal background at once. This removes the hint that a stage was missing as soon as one
    ''' is chosen.
    ''' </summary>
    Sub rb_Changed()

        Dim rb_ar() As RadioButton = {In_Bereitstellung_RB, Anfang_RB, Ziel_Erreicht_RB, Rückmarsch_RB, Einsatzende_RB}

        For Each rb As RadioButton In rb_ar

            If rb.BackColor = Funkruf.Pflichtfeldhinweisrot And rb.Checked = True Then

                In_Bereitstellung_RB.BackColor = Funkruf.Pflichtfeldbackground
                Anfang_RB.BackColor = Funkruf.Pflichtfeldbackground
                Rückmarsch_RB.BackColor = Funkruf.Pflichtfeldbackground
                Ziel_Erreicht_RB.BackColor = Funkruf.Pflichtfeldbackground
                Einsatzende_RB.BackColor = Funkruf.Pflichtfeldbackground

            End If

        Next

    End Sub

    Private Sub In_Bereitstellung_RB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles In_Bereitstellung_RB.CheckedChanged
        rb_Changed()
    End Sub

    Private Sub Anfang_RB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anfang_RB.CheckedChanged
        rb_Changed()
    End Sub

    Private Sub Ziel_Erreicht_RB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ziel_Erreicht_RB.CheckedChanged
        rb_Changed()
    End Sub

    Private Sub Rückmarsch_RB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rückmarsch_RB.CheckedChanged
        rb_Changed()
    End Sub

    Private Sub Einsatzende_RB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Einsatzende_RB.CheckedChanged
        rb_Changed()
    End Sub

    ''' <summary>
    ''' A troop leader's pressure fields are usable only while a name is entered. Typing a name also
    ''' clears that box's required-field red.
    ''' </summary>
    Private Sub Name_TF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Name_TF_CB.TextChanged
        If Name_TF_CB.Text = vbNullString Then

            TF_Anfang_TXT.Enabled = False
            TF_Ziel_Txt.Enabled = False
            TF_Rück_Txt.Enabled = False
            TF_Ende_Txt.Enabled = False

        Else
            If Name_TF_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Name_TF_CB.Text <> vbNullString Then
                Name_TF_CB.BackColor = Funkruf.Pflichtfeldbackground
            End If

            TF_Anfang_TXT.Enabled = True
            TF_Ziel_Txt.Enabled = True
            TF_Rück_Txt.Enabled = True
            TF_Ende_Txt.Enabled = True
        End If

    End Sub

    Private Sub Name_TM1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Name_TM1_CB.TextChanged
        If Name_TM1_CB.Text = vbNullString Then

            TM1_Anfang_TXT.Enabled = False
            TM1_Ziel_Txt.Enabled = False
            TM1_Rück_Txt.Enabled = False
            TM1_Ende_Txt.Enabled = False

        Else
            If Name_TM1_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Name_TM1_CB.Text <> vbNullString Then
                Name_TM1_CB.BackColor = Funkruf.Pflichtfeldbackground
            End If

            TM1_Anfang_TXT.Enabled = True
            TM1_Ziel_Txt.Enabled = True
            TM1_Rück_Txt.Enabled = True
            TM1_Ende_Txt.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Enables or disables the second member's pressure fields in the same way as for the other two
    ''' people. This handler does not reset the box's background colour.
    ''' </summary>
    Private Sub Name_TM2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Name_TM2_CB.TextChanged
        If Name_TM2_CB.Text = vbNullString Then

            TM2_Anfang_TXT.Enabled = False
            TM2_Ziel_Txt.Enabled = False
            Tm2_Rück_Txt.Enabled = False
            TM2_Ende_Txt.Enabled = False

        Else

            TM2_Anfang_TXT.Enabled = True
            TM2_Ziel_Txt.Enabled = True
            Tm2_Rück_Txt.Enabled = True
            TM2_Ende_Txt.Enabled = True

        End If
    End Sub

    Private Sub EinsatzCB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Einsatz_CB.TextChanged
        If Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Einsatz_CB.Text <> vbNullString Then
            Einsatz_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' Clears the red hint once a call sign is entered, setting the system window colour rather
    ''' than Pflichtfeldbackground.
    ''' </summary>
    Private Sub Funkruftxt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Funkruftxt.TextChanged
        If Funkruftxt.BackColor = Funkruf.Pflichtfeldhinweisrot And Funkruftxt.Text <> vbNullString Then
            Funkruftxt.BackColor = System.Drawing.SystemColors.Window
        End If
    End Sub

    Private Sub einsatzziel_TXT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles einsatzziel_TXT.TextChanged
        If einsatzziel_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot And einsatzziel_TXT.Text <> vbNullString Then
            einsatzziel_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Trupp_txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trupp_txt.TextChanged
        If Trupp_txt.BackColor = Funkruf.Pflichtfeldhinweisrot And Trupp_txt.Text <> vbNullString Then
            Trupp_txt.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Aufgabe_TXT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Aufgabe_TXT.TextChanged
        If Aufgabe_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot And Aufgabe_TXT.Text <> vbNullString Then
            Aufgabe_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' This event fires only when the mask rejects a keystroke. The red hint is then cleared only
    ''' if the mask was already complete by that time.
    ''' </summary>
    Private Sub beginn_txt_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles beginn_txt.MaskInputRejected
        If beginn_txt.BackColor = Funkruf.Pflichtfeldhinweisrot And beginn_txt.MaskCompleted = True Then
            beginn_txt.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Teamname_CB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Teamname_TXT.TextChanged
        If Teamname_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot And Teamname_TXT.Text <> vbNullString Then
            Teamname_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' The lowest pressure at stage Anfang is divided by Bar_CB's cylinder pressure and checked in
    ''' order: 90 % or more is green, 89 up to 90 orange, 89 or less red. A value between 89 and 90
    ''' such as 89.5 turns orange here, while get_Farbe rates the same value red. Empty text resets
    ''' the panel to Tan.
    ''' </summary>
    Private Sub niedrigster_Anfang_Druck_TXT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles niedrigster_Anfang_Druck_TXT.TextChanged
        If niedrigster_Anfang_Druck_TXT.Text = "" Then

            niedrigster_Anfang_Druck__Hinweis_PN.BackColor = Color.Tan
            ToolTip_ASÜ.SetToolTip(niedrigster_Anfang_Druck_TXT, "")

        Else
            ' Bar_CB must already hold a number, because CDbl throws on empty or non-numeric text.
            Dim prozent_In_Bar As Double = CDbl(niedrigster_Anfang_Druck_TXT.Text) / CDbl(Bar_CB.Text) * 100

            If prozent_In_Bar >= 90 Then

                niedrigster_Anfang_Druck__Hinweis_PN.BackColor = Drawing.Color.Green
                ToolTip_ASÜ.SetToolTip(niedrigster_Anfang_Druck__Hinweis_PN, "Druck im ""grünen"" Bereich")

            ElseIf prozent_In_Bar <= 90 And prozent_In_Bar >= 89 Then

                niedrigster_Anfang_Druck__Hinweis_PN.BackColor = Drawing.Color.Orange
                ToolTip_ASÜ.SetToolTip(niedrigster_Anfang_Druck__Hinweis_PN, "Druck im ""okay"" Bereich")

            ElseIf prozent_In_Bar <= 89 Then

                niedrigster_Anfang_Druck__Hinweis_PN.BackColor = Drawing.Color.Red
                ToolTip_ASÜ.SetToolTip(niedrigster_Anfang_Druck__Hinweis_PN, "Gerät ist nicht mehr Einsatzbereit !!")

            End If

        End If
    End Sub

    ''' <summary>
    ''' Same check for the target stage with limits 86 and 73. For example a cylinder of 300 and a
    ''' lowest pressure of 240 give 80 %, which is orange.
    ''' </summary>
    Private Sub niedrigster_Ziel_Druck_TXT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles niedrigster_Ziel_Druck_TXT.TextChanged
        If niedrigster_Ziel_Druck_TXT.Text = "" Then

            niedrigster_Ziel_Druck__Hinweis_PN.BackColor = Color.Tan
            ToolTip_ASÜ.SetToolTip(niedrigster_Ziel_Druck_TXT, "")

        Else
            Dim prozent_In_Bar As Double = CDbl(niedrigster_Ziel_Druck_TXT.Text) / CDbl(Bar_CB.Text) * 100

            If prozent_In_Bar >= 86 Then

                niedrigster_Ziel_Druck__Hinweis_PN.BackColor = Drawing.Color.Green
                ToolTip_ASÜ.SetToolTip(niedrigster_Ziel_Druck__Hinweis_PN, "Druck im ""grünen"" Bereich")

            ElseIf prozent_In_Bar <= 86 And prozent_In_Bar >= 73 Then

                ToolTip_ASÜ.SetToolTip(niedrigster_Ziel_Druck__Hinweis_PN, "Druck im ""okay"" Bereich")
                niedrigster_Ziel_Druck__Hinweis_PN.BackColor = Drawing.Color.Orange

            ElseIf prozent_In_Bar <= 73 Then

                niedrigster_Ziel_Druck__Hinweis_PN.BackColor = Drawing.Color.Red
                ToolTip_ASÜ.SetToolTip(niedrigster_Ziel_Druck__Hinweis_PN, "Trupp Einsatzabbruch !! Restdruck nicht mehr ausreichend !")

            End If

        End If
    End Sub

    ''' <summary>
    ''' Same check for the return stage with limits 35 and 23. For example a cylinder of 300 and a
    ''' lowest pressure of 60 give 20 %, which is red, and the tooltip asks to inform the troop and
    ''' keep a backup team ready.
    ''' </summary>
    Private Sub niedrigster_Rück_Druck_TXT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles niedrigster_Rück_Druck_TXT.TextChanged
        If niedrigster_Rück_Druck_TXT.Text = "" Then

            niedrigster_Rück_Druck__Hinweis_PN.BackColor = Color.Tan
            ToolTip_ASÜ.SetToolTip(niedrigster_Rück_Druck_TXT, "")

        Else
            Dim prozent_In_Bar As Double = CDbl(niedrigster_Rück_Druck_TXT.Text) / CDbl(Bar_CB.Text) * 100

            If prozent_In_Bar >= 35 Then

                niedrigster_Rück_Druck__Hinweis_PN.BackColor = Drawing.Color.Green
                ToolTip_ASÜ.SetToolTip(niedrigster_Rück_Druck__Hinweis_PN, "Druck im ""grünen"" Bereich")

            ElseIf prozent_In_Bar <= 35 And prozent_In_Bar >= 23 Then

                niedrigster_Rück_Druck__Hinweis_PN.BackColor = Drawing.Color.Orange
                ToolTip_ASÜ.SetToolTip(niedrigster_Rück_Druck__Hinweis_PN, "Druck im ""okay"" Bereich")

            ElseIf prozent_In_Bar <= 23 Then

                niedrigster_Rück_Druck__Hinweis_PN.BackColor = Drawing.Color.Red
                ToolTip_ASÜ.SetToolTip(niedrigster_Rück_Druck__Hinweis_PN, "Trupp Einsatzabbruch !! Restdruck nicht mehr ausreichend ! Trupp informieren. Sicherungstrupp bereithalten ? ")

            End If

        End If
    End Sub

    ''' <summary>
    ''' A time field marked yellow goes back to the window colour once it has text. The same rule is
    ''' repeated for each start, target and return field below.
    ''' </summary>
    Private Sub TF_Anfang_TXT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TF_Anfang_TXT.TextChanged
        If TF_Anfang_TXT.BackColor = Color.Yellow And TF_Anfang_TXT.Text <> vbNullString Then
            TF_Anfang_TXT.BackColor = SystemColors.Window
        End If
    End Sub

    Private Sub TM1_Anfang_TXT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TM1_Anfang_TXT.TextChanged
        If TM1_Anfang_TXT.BackColor = Color.Yellow And TM1_Anfang_TXT.Text <> vbNullString Then
            TM1_Anfang_TXT.BackColor = SystemColors.Window
        End If
    End Sub

    Private Sub TF_Ziel_Txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TF_Ziel_Txt.TextChanged
        If TF_Ziel_Txt.BackColor = Color.Yellow And TF_Ziel_Txt.Text <> vbNullString Then
            TF_Ziel_Txt.BackColor = SystemColors.Window
        End If
    End Sub

    Private Sub TM1_Ziel_Txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TM1_Ziel_Txt.TextChanged
        If TM1_Ziel_Txt.BackColor = Color.Yellow And TM1_Ziel_Txt.Text <> vbNullString Then
            TM1_Ziel_Txt.BackColor = SystemColors.Window
        End If
    End Sub

    Private Sub TF_Rück_Txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TF_Rück_Txt.TextChanged
        If TF_Rück_Txt.BackColor = Color.Yellow And TF_Rück_Txt.Text <> vbNullString Then
            TF_Rück_Txt.BackColor = SystemColors.Window
        End If
    End Sub


End Class
