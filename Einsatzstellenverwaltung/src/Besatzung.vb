' Dialog for viewing and changing the crew strength of one vehicle, identified by its radio call
' name. The constructor runs three queries: the stored crew from the current operation's vehicle
' table, up to four preset strengths for the vehicle type, and the people assigned to the vehicle.
' Enter in the text box validates the entry, saves it with Besatzung_ändern, logs it to the radio
' protocol when it is not empty, and sends update notifications before closing. The connection
' string comes from Funkruf.con_text and is reapplied whenever update_DB_Pfad fires while the form
' is open.
Imports System.Data.OleDb

Public Class Besatzung
    ''' <summary>
    ''' One connection and one command serve every query. Each query closes and reopens the
    ''' connection and clears the parameters, because OleDb binds "?" placeholders by position.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Set in New and used later by the Enter handler for saving, logging and notifications.
    ''' </summary>
    Dim Funkrufname As String

    Private Sub Besatzung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The handler is removed in FormClosed, so the closed form no longer receives path
        ' changes.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
    End Sub
    Private Sub Besatzung_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    ''' <summary>
    ''' Inside New, the parameter Funkruf shadows the Funkruf object, so Funkruf.ToString here is
    ''' the call-name string. db_connection runs first because the queries below need the connection
    ''' string.
    ''' </summary>
    Sub New(Funkruf As String, ByVal Typ As String)

        db_connection()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.Text = Me.Text & " " & Funkruf.ToString
        Funkrufname = Funkruf

        'Abfragen der Besatzung aus Fahrzeuge
        con.Close()
        ' Opening a connection that is already open throws, which is why each Open follows a
        ' Close.
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "Select Besatzung from " & Einsatz_aktuell & "_Fahrzeuge where funkruf = ?"
        cmd.Parameters.AddWithValue("@funkruf", Funkrufname)
        reader = cmd.ExecuteReader()
        ' If several rows match, the last one read sets the text.
        Do While reader.Read
            Me.besatzung_txt.Text = reader.Item("Besatzung").ToString

        Loop
        reader.Close()
        con.Close()


        'Suche nach den Besatzungsstaerken im FZ-Typ
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "Select *  from BesatzungTyp where Typ = ?"
        cmd.Parameters.AddWithValue("@typ", Typ)
        reader = cmd.ExecuteReader()
        Do While reader.Read
            Besatzung1_BTN.Text = reader.Item("Staerke1").ToString
            Besatzung2_BTN.Text = reader.Item("Staerke2").ToString
            Besatzung3_BTN.Text = reader.Item("Staerke3").ToString
            Besatzung4_BTN.Text = reader.Item("Staerke4").ToString

        Loop
        reader.Close()
        con.Close()

        'Wenn Besatzung leer Button unsichtbar machen
        If Besatzung1_BTN.Text = "  /   / " Or Besatzung1_BTN.Text = "" Then
            Besatzung1_BTN.Visible = False
        End If
        If Besatzung2_BTN.Text = "  /   / " Or Besatzung2_BTN.Text = "" Then
            Besatzung2_BTN.Visible = False
        End If
        If Besatzung3_BTN.Text = "  /   / " Or Besatzung3_BTN.Text = "" Then
            Besatzung3_BTN.Visible = False
        End If
        If Besatzung4_BTN.Text = "  /   / " Or Besatzung4_BTN.Text = "" Then
            Besatzung4_BTN.Visible = False
        End If

        Einsatzkräfte_DGV.Rows.Clear()

        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatzkräfte where Fahrzeug = ? order by Name"
        cmd.Parameters.AddWithValue("@fahrzeug", Funkrufname)
        reader = cmd.ExecuteReader()
        Do While reader.Read
            Einsatzkräfte_DGV.Rows.Add(reader.Item("Name").ToString, reader.Item("Funktion").ToString, reader.Item("Zeit").ToString, reader.Item("Endzeit").ToString)

        Loop
        reader.Close()
        con.Close()

        ' Leaves no grid row highlighted when the dialog first appears.
        Einsatzkräfte_DGV.ClearSelection()

    End Sub

    Private Sub besatzungtxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles besatzung_txt.KeyPress
        ' Only digits and Backspace reach the box. Every other typed character is discarded.
        If (Not ("1234567890".Contains(e.KeyChar)) And Not (e.KeyChar = Chr(Keys.Back))) Then
            e.Handled = True
        End If
    End Sub

    Private Sub besatzungtxt_KeyDown(sender As Object, e As KeyEventArgs) Handles besatzung_txt.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim Besatzungstext As String = ""
            With besatzung_txt
                ' Example: "1 / 2 / 6" has length 9 with digits at positions 0, 4 and 8. The sum
                ' 1+2+6=9 gives "1 / 2 / 6 / [ 9 ]".
                If .Text.Length = 9 Then
                    If IsNumeric(.Text.Substring(0, 1)) And IsNumeric(.Text.Substring(4, 1)) And IsNumeric(.Text.Substring(8, 1)) Then
                        Besatzungstext = .Text & " / [ " & CInt(.Text.Substring(0, 1)) + CInt(.Text.Substring(4, 1)) + CInt(.Text.Substring(8, 1)) & " ]"
                    Else
                        MessageBox.Show("Bitte Eingabe überprüfen")
                        Exit Sub
                    End If
                ' An 8-character text with blanks at positions 0 and 4 counts as clearing the
                ' crew. An empty string is stored and no protocol entry is written.
                ElseIf .Text.Length = 8 And .Text.Substring(0, 1) = " " And .Text.Substring(4, 1) = " " Then
                    Besatzungstext = ""
                Else
                    MessageBox.Show("Bitte Eingabe überprüfen")
                    Exit Sub
                End If
            End With
            Besatzung_ändern(Funkrufname, Besatzungstext)

            If Not Besatzungstext = "" Then
                ' Logs the new strength to the radio protocol, attributed to this call name, with
                ' category "Stärke".
                Meldung_Funkptrotokoll_eintragen(Funkrufname, "Leitstelle", Funkrufname & " sendet Besatzung " & Besatzungstext, DateTime.Now.ToString, Funkruf.Dispo_Kürzel, "Stärke", get_FZ_ENR_from_Funkruf(Funkrufname), False, "", "")
            End If

            ' Sends three notifications: one for this vehicle, one for the operation list and one
            ' for the radio protocol.
            Funkruf.DB_Update_Senden("Fahrzeug$" & Funkrufname)
            Funkruf.DB_Update_Senden("einsatzlisteladen")
            Funkruf.DB_Update_Senden("funkprotokoll")

            Me.Close()
        End If
    End Sub

    Private Sub Besatzung1_BTN_Click(sender As Object, e As EventArgs) Handles Besatzung1_BTN.Click
        ' Copies the preset into the box and focuses it, so a following Enter confirms the preset.
        besatzung_txt.Text = Besatzung1_BTN.Text
        besatzung_txt.Focus()
    End Sub

    Private Sub Besatzung2_BTN_Click(sender As Object, e As EventArgs) Handles Besatzung2_BTN.Click
        besatzung_txt.Text = Besatzung2_BTN.Text
        besatzung_txt.Focus()
    End Sub

    Private Sub Besatzung3_BTN_Click(sender As Object, e As EventArgs) Handles Besatzung3_BTN.Click
        besatzung_txt.Text = Besatzung3_BTN.Text
        besatzung_txt.Focus()
    End Sub

    Private Sub Besatzung4_BTN_Click(sender As Object, e As EventArgs) Handles Besatzung4_BTN.Click
        besatzung_txt.Text = Besatzung4_BTN.Text
        besatzung_txt.Focus()
    End Sub
End Class
