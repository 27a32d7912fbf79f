' Drives the patient, transport and search parts of the mission-editing form. Changing the mission
' type decides which group boxes, required fields and tabs are shown. Entering a patient number
' loads that patient from the current mission's documentation table into a grid, where the row
' gets a triage colour. A transport destination name fills its street and town from the object and
' phone directories. Database access goes through the shared connection, command and reader
' fields: each query closes and reopens the connection, binds a positional "?" parameter and
' clears the parameters after executing. The remaining handlers control row deletion, open timer,
' report and alarm dialogs, and keep the age box to digits.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class Einsatzbearbeitung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any type other than "Einsatz" copies the type into the keyword box and locks it, clears and
    ''' disables the priority, and drops the damage-account tab. The two inner checks then re-enable
    ''' priority only for transport and search jobs. For example, "Transportauftrag" shows the
    ''' person and destination boxes, and the second check's Else hides the search box.
    ''' </summary>
    Private Sub Einsatzart_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Einsatzart_CB.SelectedIndexChanged
        If Einsatzart_CB.Text <> "Einsatz" Then
            optional_GB.Visible = False
            Alarmstichwort_CB.Text = Einsatzart_CB.Text
            Alarmstichwort_CB.Enabled = False
            Prio_CB.BackColor = SystemColors.Control
            Prio_CB.Enabled = False
            Prio_CB.SelectedItem = Nothing
            Alarmstichwort_CB.BackColor = SystemColors.Control
            ' The Contains checks here and before the Add below keep repeated type switches from
            ' removing a missing tab or adding it twice.
            If Me.TabControl2.TabPages.Contains(Me.Schadenskonto_TP) Then
                Me.TabControl2.TabPages.Remove(Me.Schadenskonto_TP)
            End If
            If Einsatzart_CB.Text = "Transportauftrag" Then
                Personendaten_GB.Visible = True
                Transportziel_GB.Visible = True
                Sucheinsatz_GB.Visible = False
                Prio_CB.BackColor = SystemColors.Window
                Prio_CB.Enabled = True
                Aufgabe_txt.Text = ""
            Else
                Personendaten_GB.Visible = False
                Transportziel_GB.Visible = False
            End If

            ' This check runs independently of the transport check above, so for "Sucheinsatz"
            ' both checks hide the person and destination boxes and only the search box stays
            ' visible.
            If Einsatzart_CB.Text = "Sucheinsatz" Then
                Personendaten_GB.Visible = False
                Transportziel_GB.Visible = False
                Sucheinsatz_GB.Visible = True
                Prio_CB.BackColor = SystemColors.Window
                Prio_CB.Enabled = True
                Aufgabe_txt.Text = ""
            Else
                Sucheinsatz_GB.Visible = False
            End If

        Else
            ' Restores the full mission form: both priority and keyword become editable with the
            ' mandatory-field background, and the keyword is cleared so it must be chosen again.
            If Einsatzart_CB.Text = "Einsatz" Then
                Prio_CB.Enabled = True
                Alarmstichwort_CB.Enabled = True
                Transportziel_GB.Visible = False
                Personendaten_GB.Visible = False
                Sucheinsatz_GB.Visible = False
                optional_GB.Visible = True
                Prio_CB.BackColor = Funkruf.Pflichtfeldbackground
                Alarmstichwort_CB.Text = Nothing
                Alarmstichwort_CB.BackColor = Funkruf.Pflichtfeldbackground
                If Me.TabControl2.TabPages.Contains(Me.Schadenskonto_TP) = False Then
                    Me.TabControl2.TabPages.Add(Me.Schadenskonto_TP)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' When Pat_NR is non-empty, the value bound to the query is read from Pat_Nr_CB.Text, not from
    ''' the argument. If both arguments are given, the ID query replaces the patient-number query
    ''' because it is set second.
    ''' </summary>
    Private Sub Patient_laden(Optional Pat_NR As String = "", Optional ID As String = "")
        con.Close()
        con.Open()
        If Pat_NR <> "" Then
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Patientendokumentation where PatID = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@PatID", Pat_Nr_CB.Text)
        End If
        If ID <> "" Then
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Patientendokumentation where ID = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ID", ID)
        End If
        reader = cmd.ExecuteReader
        cmd.Parameters.Clear()
        ' The fields are reset before reading so that an earlier patient's values are not reused
        ' when nothing matches. If several rows match, the last one read wins.
        Nachmame = ""
        Vorname = ""
        Pat_id = ""
        Geschlecht = ""
        Sichtung = ""
        While reader.Read
            Nachmame = reader.Item("Nachname").ToString
            Vorname = reader.Item("Vorname").ToString
            Pat_id = reader.Item("ID").ToString
            Pat_NR = reader.Item("PatID").ToString
            Geschlecht = reader.Item("Geschlecht").ToString
            Sichtung = reader.Item("Sichtung").ToString
        End While
        reader.Close()
        con.Close()
        ' Only these three gender values set the salutation used in the duplicate message. Any
        ' other value leaves Anrede unchanged.
        If Geschlecht = "weiblich" Then
            Anrede = "Patientin"
        End If
        If Geschlecht = "männlich" Then
            Anrede = "Patient"
        End If
        If Geschlecht = "unbekannt" Then
            Anrede = "Patient/in"
        End If
        ' The duplicate check runs only when a record was found. It compares the database ID
        ' against column 0 of every grid row and stops without adding if it finds a match.
        If Pat_id <> Nothing Then

            For Each dgv As DataGridViewRow In Me.Patienten_DGV.Rows
                If dgv.Cells(0).Value.ToString = Pat_id Then
                    Dim dialog = New Info_Dialog(Anrede & " " & Nachmame & " , " & Vorname & " bereits registriert.", Color.Red)
                    dialog.Show()
                    Exit Sub
                End If
            Next

        End If
        Patienten_DGV.Rows.Add(Pat_id, Pat_NR, Nachmame, Vorname, Sichtung)
        ' Recolours every row, not only the new one. It does this by substring match on the exact
        ' spaced triage labels in column 4 and colours the patient-number cell in column 1. A
        ' label with different spacing gets no colour.
        For Each row As DataGridViewRow In Patienten_DGV.Rows
            If row.Cells(4).Value.ToString.Contains("I   | akute, vitale Bedrohung   |  rot") Then
                row.Cells(1).Style.BackColor = Color.Red
            End If
            If row.Cells(4).Value.ToString.Contains("II  | schwer verletzt/erkrankt  | gelb") Then
                row.Cells(1).Style.BackColor = Color.Yellow
            End If
            If row.Cells(4).Value.ToString.Contains("III | leicht verletzt/erkrankt     | grün") Then
                row.Cells(1).Style.BackColor = Color.LawnGreen
            End If
            If row.Cells(4).Value.ToString.Contains("IV | ohne Überlebenschance |  blau") Then
                row.Cells(1).Style.BackColor = Color.CornflowerBlue
            End If
        Next
        ' Clearing the selection keeps the delete button disabled, and emptying the combo box
        ' readies it for the next number.
        Patienten_DGV.ClearSelection()
        Pat_Nr_CB.Text = ""
    End Sub

    ''' <summary>
    ''' Loads by patient number when Enter is pressed and the box is not empty.
    ''' </summary>
    Private Sub Pat_Nr_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Pat_Nr_CB.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Pat_Nr_CB.Text <> "" Then
                Patient_laden(Pat_Nr_CB.Text, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the destination name first in the object directory, then in the phone directory. A
    ''' phone-directory match overwrites the street and town from the first lookup. A new mission
    ''' first sets up the database connection through db_connection.
    ''' </summary>
    Private Sub Transportziel_Daten() 'Objekt-und Telefonverzeichnis
        If neuereinsatz = True Then
            db_connection()
        End If
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Objektverzeichnis where Objekt = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Objekt", Transportziel_CB.Text)
        reader = cmd.ExecuteReader
        cmd.Parameters.Clear()
        While reader.Read
            Transportziel_Straße_CB.Text = reader.Item("Straße").ToString & " " & reader.Item("Hausnummer").ToString
            Transportziel_Ort_CB.Text = reader.Item("Ort").ToString
        End While
        con.Close()
        reader.Close()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Telefon where Name = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Name", Transportziel_CB.Text)
        reader = cmd.ExecuteReader
        cmd.Parameters.Clear()
        While reader.Read
            Transportziel_Straße_CB.Text = reader.Item("Straße").ToString & " " & reader.Item("Hausnummer").ToString
            Transportziel_Ort_CB.Text = reader.Item("Ort").ToString
        End While
        con.Close()
        reader.Close()

    End Sub

    ''' <summary>
    ''' Enabling delete only for exactly one selected row is what lets the delete handler read
    ''' SelectedRows(0).
    ''' </summary>
    Private Sub Patienten_DGV_SelectionChanged(sender As Object, e As EventArgs) Handles Patienten_DGV.SelectionChanged
        If Patienten_DGV.SelectedRows.Count = 1 Then
            Pat_Löschen_BTN.Enabled = True
        Else
            Pat_Löschen_BTN.Enabled = False
        End If
    End Sub

    Private Sub Pat_Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Pat_Löschen_BTN.Click
        ' Columns 2 and 3 hold the surname and first name as added by Patient_laden.
        Dim Response As MsgBoxResult = MsgBox("Wollen Sie " & Patienten_DGV.SelectedRows(0).Cells(2).Value.ToString & " , " & Patienten_DGV.SelectedRows(0).Cells(3).Value.ToString & " wirklich löschen?", MsgBoxStyle.YesNo, Nothing)
        If Response = MsgBoxResult.No Then
            Patienten_DGV.ClearSelection()
        Else
            ' Removes the row from the grid only; no database command is issued here.
            Patienten_DGV.Rows.Remove(Patienten_DGV.SelectedRows(0))
            Patienten_DGV.ClearSelection()
        End If
    End Sub

    Private Sub Wecker_BTN_Click(sender As Object, e As EventArgs) Handles Wecker_BTN.Click
        ' Passes gesperrt_id and an empty second argument, and makes this form the owner of the
        ' timer window.
        Dim Weckeranlegen As New Wecker_anlegen(gesperrt_id, "")
        Weckeranlegen.Show(Me)
    End Sub

    Private Sub Sucheinsatz_Alter_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sucheinsatz_Alter_TXT.KeyPress
        ' Only digits and backspace pass through; every other typed character is marked handled
        ' and discarded.
        If Not "1234567890".Contains(e.KeyChar) And Not (e.KeyChar = ChrW(Keys.Back)) Then e.Handled = True
    End Sub

    Private Sub Abschluss_bericht_BTN_Click(sender As Object, e As EventArgs) Handles Abschluss_bericht_BTN.Click
        ' A final report needs a mission number, so an empty number shows a red info dialog
        ' instead.
        If Einsatznummer_TXT.Text = "" Then
            Dim dialog = New Info_Dialog("Es muss eine Einsatznummer vorhanden sein", Color.Red)
            dialog.Show()
        Else
            Dim Einsatzabschluss = New Einsatzbericht(Einsatznummer_TXT.Text)
            Einsatzabschluss.Show()
        End If
    End Sub

    Private Sub SaveAndAlarmButton_Click(sender As Object, e As EventArgs) Handles SaveAndAlarmButton.Click
        ' The number is read before saving and passed to the alarm dialog. The dialog opens only
        ' when speichern(True) reports success. Without a valid membership, a separate dialog is
        ' shown instead.
        If Funkruf.gültige_Mitgliedschaft = True Then
            Dim nummer = Einsatznummer_TXT.Text
            If speichern(True) = True Then
                Dim dg As New AlarmierungDialog(nummer)
                dg.ShowDialog()
            End If
        Else
            Dim dg As New FehlendeMitgliedschaftDialog
            dg.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Holds vehicle display data in plain get/set properties, each backed by its own private field
    ''' with no validation. Inside this class, Funkruf names the property, not the Funkruf used by
    ''' the form above.
    ''' </summary>
    Public Class Fahrzeuge1
        Private _Funkruf As String
        Private _Typ As String
        Private _Stärke As String
        Private _bos As String
        Private _Zeichen As Image
        Public Property Funkruf As String
            Get
                Return _Funkruf
            End Get

            Set(ByVal value As String)
                _Funkruf = value
            End Set
        End Property
        Public Property Typ As String
            Get
                Return _Typ
            End Get

            Set(ByVal value As String)
                _Typ = value
            End Set
        End Property
        Public Property Stärke As String
            Get
                Return _Stärke
            End Get

            Set(ByVal value As String)
                _Stärke = value
            End Set
        End Property
        Public Property bos As String
            Get
                Return _bos
            End Get

            Set(ByVal value As String)
                _bos = value
            End Set
        End Property
        Public Property Zeichen As Image
            Get
                Return _Zeichen
            End Get

            Set(ByVal value As Image)
                _Zeichen = value
            End Set
        End Property
    End Class

End Class
