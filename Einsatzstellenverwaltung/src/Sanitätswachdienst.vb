' Form for the medical standby service of the current deployment. On load it subscribes to Funkruf
' events, sets the connection string and fills the EVT and UHS panels and the list of assigned
' vehicles. Vehicles are edited only in the Fahrzeuge_zugeteilt_DGV grid and written to
' San_Fahrzeuge when saved. All queries share con and cmd: each use closes and reopens con and
' clears the parameters, so leftovers from an earlier call do not carry over. Table names are
' built from Variable.Einsatz_aktuell, which must name the current deployment before any query
' runs.
Imports System.Data.OleDb
Public Class Sanitätswachdienst

    ''' <summary>
    ''' Shared by every query in the form. The connection string comes from db_connection, which
    ''' must run before the first Open.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    Dim Fahrzeug_panel As Fahrzeugpanel

    ''' <summary>
    ''' Radio call names from the last Fahrzeuge_laden, passed on to Fahrzeugpanel1.
    ''' </summary>
    Dim FZ_liste As New List(Of String)



    ''' <summary>
    ''' Undoes the AddHandler calls in Load, so Funkruf events no longer call into this disposed
    ''' form.
    ''' </summary>
    Private Sub Sanitätswachdienst_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.Update_Sanitätswachdienst, AddressOf Daten_laden
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
    End Sub

    Private Sub Sanitätswachdienst_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler Funkruf.Update_Sanitätswachdienst, AddressOf Daten_laden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        ' Must come before Daten_laden, because its queries need the connection string set here.
        db_connection()
        Daten_laden()
    End Sub

    ''' <summary>
    ''' Also runs on Funkruf.update_DB_Pfad, so later queries use the new database path. It only
    ''' sets the string and does not open the connection.
    ''' </summary>
    Private Sub db_connection()

        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    Private Sub Hintergrundfarbe(_Hintergrund As Color)
        Me.BackColor = _Hintergrund

    End Sub

    Private Sub Daten_laden()
        EVT_Laden()
        Fahrzeuge_laden()
        UHS_Laden()
    End Sub

    Private Sub Neu_EVT__BTN_Click(sender As Object, e As EventArgs) Handles Neu_EVT__BTN.Click
        EVT_UHS_Bearbeiten("EVT", "")
    End Sub

    Private Sub Neu_UHS_BTN_Click(sender As Object, e As EventArgs) Handles Neu_UHS_BTN.Click
        EVT_UHS_Bearbeiten("UHS", "")
    End Sub

    ''' <summary>
    ''' Both new-entry buttons pass an empty ID. The UHS_EVT window is shown as owned by this form.
    ''' </summary>
    Private Sub EVT_UHS_Bearbeiten(_Art As String, _ID As String)
        Dim EVT_UHS As New UHS_EVT(_Art, _ID, "")
        EVT_UHS.Show(Me)
    End Sub

    ''' <summary>
    ''' The new number is the highest ENR plus one, so a maximum of 41 gives 42. On an empty table
    ''' max returns DBNull, CInt throws InvalidCastException and ENR becomes 0. Any other error
    ''' shows its message and ENR keeps its start value of 1. The editor opens in every case.
    ''' </summary>
    Private Sub neuerEinsatz_Click(sender As Object, e As EventArgs) Handles neuerEinsatz_BTN.Click
        Dim ENR As Integer = 1
        Try
            con.Close()
            con.Open()
            cmd.CommandText = "select max(ENR) from " & Variable.Einsatz_aktuell & "_Einsatz"
            ENR = CInt(cmd.ExecuteScalar) + 1
            con.Close()
        Catch ex1 As InvalidCastException
            ENR = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim F_Einsatz As New Einsatzbearbeitung(ENR, True, "", "offen", "Einsatz",
                                                "", "", "", "", "", Nothing, "", Nothing, Nothing, Nothing)
        F_Einsatz.Show(Me)
    End Sub

    Public Sub EVT_Laden()
        EVT_Panel.Objekte_laden()
    End Sub


    ''' <summary>
    ''' Rebuilds FZ_liste and the grid from San_Fahrzeuge rows of the current deployment. These are
    ''' left-joined to the deployment's vehicle table, and Funkruf is read from the joined side. A
    ''' stored FZ_ID with no match in that table therefore shows as an empty string.
    ''' </summary>
    Public Sub Fahrzeuge_laden()

        FZ_liste.Clear()
        Fahrzeuge_zugeteilt_DGV.Rows.Clear()

        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "select [" & Variable.Einsatz_aktuell & "_Fahrzeuge].Funkruf from [San_Fahrzeuge] LEFT JOIN [" &
                          Variable.Einsatz_aktuell & "_Fahrzeuge] ON [San_Fahrzeuge].[FZ_ID] = [" &
                          Variable.Einsatz_aktuell & "_Fahrzeuge].Funkruf where ((([San_Fahrzeuge].[Einsatz_ID]) = ?))"
        ' OleDb binds parameters by position, so only the order of AddWithValue calls matters, not
        ' the "?" name.
        cmd.Parameters.AddWithValue("?", Variable.Einsatz_aktuell)
        reader = cmd.ExecuteReader()
        cmd.Parameters.Clear()
        Do While reader.Read = True
            Call FZ_liste.Add(reader("Funkruf").ToString)
            Fahrzeuge_zugeteilt_DGV.Rows.Add({reader("Funkruf").ToString})
        Loop
        reader.Close()
        con.Close()

        ' The list must be assigned before Fahrzeugliste_lesen_list reads it.
        Fahrzeugpanel1.List = FZ_liste
        Fahrzeugpanel1.Fahrzeugliste_lesen_list()

        Fahrzeuge_zugeteilt_DGV.ClearSelection()

    End Sub

    Public Sub UHS_Laden()
        UhS_Panel.Objekte_laden()

    End Sub

    Private Sub Patientensuche_BTN_Click(sender As Object, e As EventArgs) Handles Patientensuche_BTN.Click
        Dim Pat_sucheFenster As New PatBetroffenensuche(PatBetroffenensuche.suche_in.pat)
        Pat_sucheFenster.Show()
    End Sub

    ''' <summary>
    ''' Toggles the edit panel. The combo box is refilled on every click, including the one that
    ''' hides it. When Funkruf.örtlich is set, it offers only vehicles whose Stadt matches the value
    ''' read from XML.
    ''' </summary>
    Private Sub Fahrzeuge_anpassen_BTN_Click(sender As Object, e As EventArgs) Handles Fahrzeuge_anpassen_BTN.Click

        If FZ_Bearbeiten_PNL.Visible = False Then
            FZ_Bearbeiten_PNL.Visible = True
        Else
            FZ_Bearbeiten_PNL.Visible = False
        End If

        Funkrufname_CB.InvokeParentChanged()
        Funkrufname_CB.Text = ""
        Try
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            If Funkruf.örtlich = True Then
                cmd.CommandText = "select Funkruf from " & Variable.Einsatz_aktuell & "_Fahrzeuge  where Stadt = ? order by Funkruf " 'Suchen
                cmd.Parameters.AddWithValue("?", XML_Verarbeitung.XML_lesen("Stadt", False))
            Else
                cmd.CommandText = "select Funkruf from " & Variable.Einsatz_aktuell & "_Fahrzeuge  order by Funkruf " 'Suchen
            End If
            reader = cmd.ExecuteReader
            cmd.Parameters.Clear()
            Funkrufname_CB.Items.Clear()
            Do While reader.Read = True
                Call Funkrufname_CB.Items.Add(reader("Funkruf").ToString)
            Loop
            reader.Close()
            con.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub abbruch_BTN_Click(sender As Object, e As EventArgs) Handles abbruch_BTN.Click
        FZ_Bearbeiten_PNL.Visible = False
    End Sub

    ''' <summary>
    ''' Replaces the stored assignment. It first deletes all San_Fahrzeuge rows for the deployment,
    ''' then inserts one row per grid row. The grid's blank new-row placeholder is skipped.
    ''' </summary>
    Private Sub FZ_speichern_BTN_Click(sender As Object, e As EventArgs) Handles FZ_speichern_BTN.Click

        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "delete * from San_Fahrzeuge where Einsatz_ID = ?"
        cmd.Parameters.AddWithValue("?", Variable.Einsatz_aktuell)
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()
        For Each x As DataGridViewRow In Fahrzeuge_zugeteilt_DGV.Rows
            If x.IsNewRow = False Then
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                cmd.CommandText = "insert into San_Fahrzeuge (Einsatz_ID, FZ_ID) values (?, ?)"
                cmd.Parameters.AddWithValue("?", Variable.Einsatz_aktuell)
                cmd.Parameters.AddWithValue("?", x.Cells(0).Value.ToString)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()
            End If
        Next

        FZ_Bearbeiten_PNL.Visible = False
        ' Reloads from the database, so the grid shows what was actually stored.
        Fahrzeuge_laden()
    End Sub

    ''' <summary>
    ''' Checks, in order, that the name is not empty, that it exists in the deployment's vehicle
    ''' table (COUNT above 0) and that it is not already in the grid. A duplicate is selected and
    ''' scrolled into view instead of added. The change stays in the grid until FZ_speichern is
    ''' clicked.
    ''' </summary>
    Private Sub FZ_Eintragen_BTN_Click(sender As Object, e As EventArgs) Handles FZ_Eintragen_BTN.Click
        Dim n As Integer = 0

        If Funkrufname_CB.Text <> "" Then

            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT COUNT (*) FROM " & Variable.Einsatz_aktuell & "_Fahrzeuge where Funkruf = ?"
            cmd.Parameters.AddWithValue("?", Funkrufname_CB.Text)
            n = CInt(cmd.ExecuteScalar)
            cmd.Parameters.Clear()
            con.Close()

            If n = 0 Then
                Dim Dia As New Info_Dialog("Fahrzeug in Datenbank nicht vorhanden", Color.Red)
                Dia.Show()
            Else
                For Each x As DataGridViewRow In Fahrzeuge_zugeteilt_DGV.Rows
                    If x.Cells(0).Value.ToString = Funkrufname_CB.Text Then
                        Dim Dia As New Info_Dialog("Fahrzeug wurde bereits hinzugefügt", Color.Red)
                        Dia.Show()
                        Fahrzeuge_zugeteilt_DGV.ClearSelection()
                        Fahrzeuge_zugeteilt_DGV.Rows.Item(x.Index).Selected = True
                        Fahrzeuge_zugeteilt_DGV.FirstDisplayedScrollingRowIndex = x.Index
                        Exit Sub
                    End If
                Next
                Fahrzeuge_zugeteilt_DGV.Rows.Add({Funkrufname_CB.Text})

                Funkrufname_CB.Text = ""
                Fahrzeuge_zugeteilt_DGV.ClearSelection()

            End If

        Else
            Dim Dia As New Info_Dialog("Eingabe kontrollieren", Color.Red)
            Dia.Show()
        End If
    End Sub

    ''' <summary>
    ''' Acts on the first selected row. The button is enabled only while a row is selected, as set
    ''' in SelectionChanged. The removal affects only the grid until saved.
    ''' </summary>
    Private Sub Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Löschen_BTN.Click

        Dim antwort As DialogResult

        antwort = MessageBox.Show("Soll das ausgewählte Fahrzeug  " & Fahrzeuge_zugeteilt_DGV.SelectedRows.Item(0).Cells(0).Value.ToString & "  entfernt werden ?", "Fahrzeug entfernen ?", MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If antwort = System.Windows.Forms.DialogResult.Yes Then
            Fahrzeuge_zugeteilt_DGV.Rows.Remove(Fahrzeuge_zugeteilt_DGV.SelectedRows.Item(0))
            Fahrzeuge_zugeteilt_DGV.ClearSelection()
        End If

    End Sub

    Private Sub Fahrzeuge_zugeteilt_DGV_SelectionChanged(sender As Object, e As EventArgs) Handles Fahrzeuge_zugeteilt_DGV.SelectionChanged
        If Fahrzeuge_zugeteilt_DGV.SelectedRows.Count > 0 Then
            Löschen_BTN.Enabled = True
        Else
            Löschen_BTN.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only alarm IDs containing "EVT/UHS" are handled here. This form ignores all others.
    ''' </summary>
    Private Sub Wecker_Alarm(_WeckerID As String, ID As String)
        If _WeckerID.Contains("EVT/UHS") Then
            Wecker_code.Wecker_alarm(_WeckerID, ID, False)
        End If
    End Sub

    ''' <summary>
    ''' Passes the checkbox state to EVT_Panel. This form does not reload anything afterwards.
    ''' </summary>
    Private Sub beendete_EVT_CB_CheckedChanged(sender As Object, e As EventArgs) Handles beendete_EVT_CB.CheckedChanged
        EVT_Panel.beendete = beendete_EVT_CB.Checked
    End Sub

    ''' <summary>
    ''' Opens patient documentation in "Neu" mode through the shared module reference, tied to the
    ''' Funkruf menu item.
    ''' </summary>
    Private Sub neuer_Patient_BTN_Click(sender As Object, e As EventArgs) Handles neuer_Patient_BTN.Click
        Modulverweis.Verweis_ausführen("patientendokumentation", "Patientendokumentation",
                                    Funkruf.Patientendokumentation_TSMI, "Neu", "Patientendokumentation")
    End Sub
End Class
