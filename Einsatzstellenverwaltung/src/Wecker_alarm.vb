' Shows one alarm record from the current operation's Wecker table and plays a sound. A normal
' alarm counts down and then escalates itself to global, while a global alarm turns the form red
' with no countdown. The constructor fills the fields, and wecker_prüfen re-reads the record's
' status on each Funkruf.Update_Event_Wecker. Both reuse the shared con, cmd and reader, opening
' and closing the connection each time.
Imports System.Data.OleDb


Public Class Wecker_alarm

    ' Verbindung zur Datenbank
    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private reader As OleDbDataReader
    Dim ID As String = ""
    Private Zeit As Integer
    ''' <summary>
    ''' The handler attached here is removed again in FormClosed, so a closed form stops receiving
    ''' the shared update event.
    ''' </summary>
    Private Sub Wecker_alarm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' füge eventhandler zum aktualisieren des status hinzu
        AddHandler Funkruf.Update_Event_Wecker, AddressOf wecker_prüfen

    End Sub

    Private Sub Wecker_alarm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.Update_Event_Wecker, AddressOf wecker_prüfen
    End Sub

    Public Sub New(ByRef _ID As String, ByVal _global As Boolean)
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        ' This call is required by the designer.
        InitializeComponent()
        ' Seconds left before escalation; starting at 59, the tick handler escalates on its 59th
        ' tick.
        Zeit = 59
        ' Add any initialization after the InitializeComponent() call.
        Uhrzeittimer.Enabled = True
        Uhrzeittimer.Start()

        ID = _ID

        If _global Then
            My.Computer.Audio.Play(My.Resources.Wecker_global, AudioPlayMode.Background)
            Me.BackColor = Color.Red
            Global_PNL.Visible = False
            Uhrzeittimer.Stop()

        Else

            My.Computer.Audio.Play(My.Resources.Wecker_normal, AudioPlayMode.Background)
            Me.BackColor = SystemColors.Control
            Global_PNL.Visible = True
        End If


        ' Befüllen der Felder 
        con.Close()
        con.Open()
        ' Only the ID is a parameter, and the table name comes from Einsatz_aktuell. OleDb binds ?
        ' placeholders by position, so the old parameters are cleared first.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Wecker where ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", _ID)
        reader = cmd.ExecuteReader
        ' If several rows match, the last one wins; if none match, the fields stay empty.
        While reader.Read
            erstellt_von_TXT.Text = reader("dispo").ToString
            Bemerkungen_RTB.Text = reader("Bemerkung").ToString
        End While
        con.Close()
        reader.Close()

        Betrifft_TXT.Text = Wecker_code.Wecker_Bezeichnung(_ID, "")

        Me.Text = Me.Text & " " & Betrifft_TXT.Text
    End Sub

    Private Sub Uhrzeittimer_Tick(sender As Object, e As EventArgs) Handles Uhrzeittimer.Tick
        If Zeit > 0 Then
            Zeit -= 1
            ' For example, a Zeit of 10 becomes 9 and is shown as "0:09".
            Timer_LBL.Text = "0:" & Zeit.ToString("00")
            If Zeit = 0 Then

                ' Escalates and broadcasts "Wecker_global$" plus the ID. The Zeit > 0 guard keeps
                ' this from repeating.
                Wecker_code.Wecker_set_global(ID)
                Funkruf.DB_Update_Senden("Wecker_global" & "$" & ID)
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Wecker_quittieren_BTN_Click(sender As Object, e As EventArgs) Handles Wecker_quittieren_BTN.Click
        Wecker_code.Wecker_quittieren(ID)
        Me.Close()
    End Sub

    Public Sub wecker_prüfen()


        Dim Dispo_ As String = ""
        ' Defaults to "1", so a missing row never counts as acknowledged.
        Dim Status_ As String = "1"

        ' Befüllen der Felder 
        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Wecker where ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", ID)
        reader = cmd.ExecuteReader
        While reader.Read
            Dispo_ = reader("bearbeitet_von").ToString
            Status_ = reader("Status").ToString
        End While
        con.Close()
        reader.Close()

        ' Wecker wurde quittiert
        If Status_ = "0" Then

            ' wenn nicht von einem selbst quittiert dann formular schließen
            If erstellt_von_TXT.Text <> Funkruf.Dispo_Name Then
                ' The form closes when the stored creator differs from the local
                ' Funkruf.Dispo_Name.
                Me.Close()

            Else
                ' wenn von einem selbst quittiert
                Global_PNL.Visible = False
                Uhrzeittimer.Stop()
                Me.BackColor = Color.Green
                Wecker_quittieren_BTN.Visible = False
                Label2.Text = "bearbeitet von:"
                ' This shows who acknowledged the alarm, taken from bearbeitet_von.
                erstellt_von_TXT.Text = Dispo_

            End If


        End If


    End Sub

End Class
