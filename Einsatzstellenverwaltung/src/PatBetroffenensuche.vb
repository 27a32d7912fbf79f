' Search dialog that lists patient and/or affected-person records of the current operation from
' OleDb tables and lets the user filter them by surname, first name, birth date and PatID. The
' text of the selection combo decides which table or tables are loaded and searched. Loading fills
' the grid and three combo boxes, which are then reduced to distinct values. One shared connection
' and command serve every query, and the connection string is refreshed whenever Funkruf raises
' update_DB_Pfad. A selected row's prefixed key in cell 0 is handed to
' Funkruf.Suche_Betr_Pat_anzeige.
Option Explicit On
Option Infer Off
Imports System.Data.OleDb
Public Class PatBetroffenensuche
    ''' <summary>
    ''' The member names become strings through ToString in the constructor and are matched as
    ''' literals in the Load handler, so renaming a member breaks that match.
    ''' </summary>
    Enum suche_in
        pat
        betr
        patbetr
    End Enum
    ''' <summary>
    ''' Every query sets CommandText on this one command and opens and closes this one connection,
    ''' so queries must run one after another.
    ''' </summary>
    Private con As New System.Data.OleDb.OleDbConnection
    Private cmd As New OleDbCommand
    Private reader As OleDbDataReader
    Private _suche_in As String

    Private tabelle As String = ""
    Public Sub New(suche_in As suche_in)

        InitializeComponent()
        ' For example, suche_in.patbetr is stored as "patbetr".
        _suche_in = suche_in.ToString
    End Sub
    Private Sub db_connection()
        ' Also runs as the update_DB_Pfad handler, so a changed database path takes effect on the
        ' next query.
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    Private Sub PatBetroffenensuche_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The handler is removed again in FormClosed so the event does not keep calling into a
        ' closed form.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()

        Select Case _suche_in
            Case "pat"
                Suchenin_CB.Text = "Patientendokumentation"
            Case "betr"
                Suchenin_CB.Text = "Betroffenendokumentation"
            Case "patbetr"
                Suchenin_CB.Text = "Betroffenen- / Patientendokumentation"
        End Select

    End Sub
    Private Sub PatBetroffenensuche_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    Private Sub Suchenin_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Suchenin_CB.SelectedIndexChanged
        ' In combined mode the affected persons load first and clear the lists, then the patients
        ' are appended without clearing, so both end up in one grid; the barcode button is only
        ' shown for a single table.
        If Suchenin_CB.Text = "Betroffenendokumentation" Then
            Betroffene_Laden()
            Barcode_BTN.Visible = True
        ElseIf Suchenin_CB.Text = "Patientendokumentation" Then
            Patienten_Laden()
            Barcode_BTN.Visible = True
        ElseIf Suchenin_CB.Text = "Betroffenen- / Patientendokumentation" Then
            Betroffene_Laden()
            Patienten_Laden(False)
            Barcode_BTN.Visible = False
        End If
        ' Deduplication runs after loading because combined mode can add the same name or PatID
        ' from both tables.
        doppelte_Einträge_aus_Combobox_entfernen()
        leeren()
    End Sub
    Private Sub doppelte_Einträge_aus_Combobox_entfernen()
        'doppelte Einträge aus der Combo Box entfernen
        With Pat_NR_CB.Items
            'Ein Daten-Container erstellen und mit allen Daten füllen
            Dim d(.Count - 1) As String
            .CopyTo(d, 0)
            'die Liste löschen
            .Clear()
            'die Daten in den Container aufführen
            .AddRange(DestinctArray(d))
        End With
        With Nachname_CB.Items
            'Ein Daten-Container erstellen und mit allen Daten füllen
            Dim d(.Count - 1) As String
            .CopyTo(d, 0)
            'die Liste löschen
            .Clear()
            'die Daten in den Container aufführen
            .AddRange(DestinctArray(d))
        End With
        With vorname_CB.Items
            'Ein Daten-Container erstellen und mit allen Daten füllen
            Dim d(.Count - 1) As String
            .CopyTo(d, 0)
            'die Liste löschen
            .Clear()
            'die Daten in den Container aufführen
            .AddRange(DestinctArray(d))
        End With
    End Sub
    ''' <summary>
    ''' Keeps the first occurrence of each value in order, using a linear Contains per item;
    ''' {"3","1","3"} becomes {"3","1"}.
    ''' </summary>
    Private Function DestinctArray(Of T)(ByVal arr As T()) As T()
        Dim lst As New List(Of T)()
        For Each item As T In arr
            If Not lst.Contains(item) Then lst.Add(item)
        Next
        Return lst.ToArray()
    End Function
    Private Sub Betroffene_Laden(Optional clear As Boolean = True)
        ' The table name is built from Einsatz_aktuell plus a fixed suffix.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Betroffenendokumentation"
        If clear = True Then
            Suche_DGV.Rows.Clear()
            Pat_NR_CB.Items.Clear()
            Nachname_CB.Items.Clear()
            vorname_CB.Items.Clear()
        End If
        ' Closing first means Open does not fail when the connection is still open.
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        While reader.Read()
            ' Cell layout: 0 key with "b" prefix, 1 PatID, 2 surname, 3 first name, 4 birth date,
            ' 5 start, 6 end, 7 triage (empty here), 8 patient ID ("0" here), 9 affected-person
            ' ID; Barcode_Suche relies on cells 8 and 9.
            Suche_DGV.Rows.Add("b" & reader("ID").ToString, reader("PatID").ToString, reader("nachname").ToString, reader("vorname").ToString, reader("geb").ToString, reader("Anfang").ToString, reader("Ende"), "", "0", reader("ID"))
            Pat_NR_CB.Items.Add(reader("PatID").ToString)
            Nachname_CB.Items.Add(reader("nachname").ToString)
            vorname_CB.Items.Add(reader("vorname").ToString)
        End While
        reader.Close()
        con.Close()
        Suche_DGV.ClearSelection()
        einfärben()
    End Sub
    Private Sub Patienten_Laden(Optional clear As Boolean = True)
        ' Patients are sorted by PatID; this opens without closing first, so the connection must
        ' already be closed, as every other query leaves it.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Patientendokumentation order by PatID"
        If clear = True Then
            Suche_DGV.Rows.Clear()
            Pat_NR_CB.Items.Clear()
            Nachname_CB.Items.Clear()
            vorname_CB.Items.Clear()
        End If
        con.Open()
        reader = cmd.ExecuteReader()
        While reader.Read()
            Suche_DGV.Rows.Add("p" & reader("ID").ToString, reader("PatID").ToString, reader("nachname").ToString, reader("vorname").ToString, reader("geb").ToString, reader("Anfang").ToString, reader("Ende"), reader("Sichtung"), reader("ID"), "0")
            Pat_NR_CB.Items.Add(reader("PatID").ToString)
            Nachname_CB.Items.Add(reader("nachname").ToString)
            vorname_CB.Items.Add(reader("vorname").ToString)
        End While
        reader.Close()
        con.Close()
        Suche_DGV.ClearSelection()
        einfärben()
    End Sub
    Private Sub Suchparameter_setzen(Geburtsdatum As String)
        cmd.Parameters.Clear()
        ' OleDb binds parameters by position, not by name, so this order must match the four ?
        ' placeholders: surname, first name, birth date, PatID. The % wrapping makes each term a
        ' substring match, and an empty field becomes "%%", which matches any non-null value.
        cmd.Parameters.AddWithValue("@nachname", "%" & Nachname_CB.Text & "%")
        cmd.Parameters.AddWithValue("@vorname", "%" & vorname_CB.Text & "%")
        cmd.Parameters.AddWithValue("@geb", "%" & Geburtsdatum & "%")
        cmd.Parameters.AddWithValue("@PatID", "%" & Pat_NR_CB.Text & "%")
    End Sub
    Private Sub suchen_BTN_Click(sender As Object, e As EventArgs) Handles suchen_BTN.Click
        Dim Geburtsdatum As String = ""

        Suche_DGV.Rows.Clear()
        ' At least one term is required; a birth date only counts once its mask is complete.
        If Pat_NR_CB.Text = "" And Nachname_CB.Text = "" And vorname_CB.Text = "" And
           Geb_TXT.MaskCompleted = False Then

            Dim idbox As Info_Dialog = New Info_Dialog("Suchbegriff eingeben", Color.Red)
            idbox.Show()
        Else
            If Geb_TXT.MaskCompleted = True Then
                Geburtsdatum = Geb_TXT.Text
            Else
                Geburtsdatum = ""
            End If
            ' Contains matches both the patient text and the combined text, so combined mode runs
            ' this query and the next one.
            If Suchenin_CB.Text.Contains("Patientendokumentation") = True Then
                cmd.CommandText = "select ID, nachname, vorname, geb, PatID, Anfang, Ende, Sichtung from " & Einsatz_aktuell & "_Patientendokumentation where nachname like ? and vorname like ? and geb like ? and PatID like ?"
                Suchparameter_setzen(Geburtsdatum)
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader()
                While reader.Read()
                    ' Search results fill only cells 0 to 7.
                    Suche_DGV.Rows.Add("p" & reader("ID").ToString, reader("PatID").ToString, reader("nachname").ToString, reader("vorname").ToString, reader("geb").ToString, reader("Anfang").ToString, reader("Ende"), reader("Sichtung"))
                End While

                reader.Close()
                con.Close()
                cmd.Parameters.Clear()
            End If
            If Suchenin_CB.Text = "Betroffenendokumentation" Or Suchenin_CB.Text = "Betroffenen- / Patientendokumentation" Then
                cmd.CommandText = "select ID, nachname, vorname, geb, PatID, Anfang, Ende from " & Einsatz_aktuell & "_Betroffenendokumentation where nachname like ? and vorname like ? and geb like ? and PatID like ?"
                Suchparameter_setzen(Geburtsdatum)
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader()
                While reader.Read
                    Suche_DGV.Rows.Add("b" & reader("ID").ToString, reader("PatID").ToString, reader("nachname").ToString, reader("vorname").ToString, reader("geb").ToString, reader("Anfang").ToString, reader("Ende"), "")
                End While
                reader.Close()
                con.Close()
                cmd.Parameters.Clear()
            End If
            Suche_DGV.ClearSelection()
            einfärben()
            leeren()

        End If
    End Sub
    Private Sub leeren()
        Pat_NR_CB.Text = ""
        Nachname_CB.Text = ""
        vorname_CB.Text = ""
        Geb_TXT.Clear()
    End Sub
    Private Sub einfärben()
        For Each row As DataGridViewRow In Suche_DGV.Rows
            ' The end-time cell is tinted unless it is empty or holds the unfilled mask text.
            If row.Cells(6).Value.ToString <> "  .  .       :" And row.Cells(6).Value.ToString <> "" Then row.Cells(6).Style.BackColor = Color.Cornsilk

            ' The triage text in cell 7 colours the PatID cell; the substrings must match the
            ' stored text exactly, including spacing.
            If row.Cells(7).Value.ToString.Contains("I   | akute, vitale Bedrohung   |  rot") Then row.Cells(1).Style.BackColor = Color.Red
            If row.Cells(7).Value.ToString.Contains("II  | schwer verletzt/erkrankt  | gelb") Then row.Cells(1).Style.BackColor = Color.Yellow
            If row.Cells(7).Value.ToString.Contains("III | leicht verletzt/erkrankt     | grün") Then row.Cells(1).Style.BackColor = Color.LawnGreen
            If row.Cells(7).Value.ToString.Contains("IV | ohne Überlebenschance |  blau") Then row.Cells(1).Style.BackColor = Color.CornflowerBlue
        Next
        Suche_DGV.ClearSelection()
    End Sub
    Private Sub anzeigen_BTN_Click(sender As Object, e As EventArgs) Handles anzeigen_BTN.Click
        ' The first selected row's key, such as "p12", is passed on, and its prefix tells which
        ' table it came from.
        If Suche_DGV.SelectedRows.Count = 0 Then Exit Sub
        Funkruf.Suche_Betr_Pat_anzeige(Suche_DGV.SelectedRows(0).Cells(0).Value.ToString)
        Me.Close()
    End Sub
    Private Sub Suche_DGV_MouseClick(sender As Object, e As MouseEventArgs) Handles Suche_DGV.MouseClick
        ' Enables the show button only while a row is selected after a click.
        If Suche_DGV.SelectedRows.Count = 0 Then
            anzeigen_BTN.Enabled = False
        Else
            anzeigen_BTN.Enabled = True
        End If
    End Sub
    Private Sub Barcode_BTN_Click(sender As Object, e As EventArgs) Handles Barcode_BTN.Click

        Dim Barcode As String = ""

        If Suchenin_CB.Text = "Patientendokumentation" Then

            ' The search only runs when the reader returns a value; the ID itself comes from
            ' Code128Logic.IdReturn, and patient IDs sit in cell 8.
            Barcode = Code128Logic.BarcodeLesen(True, True, "pat")
            If Barcode <> Nothing Then
                Barcode_Suche(Suche_DGV, Code128Logic.IdReturn, 8)
            End If
        End If
        If Suchenin_CB.Text = "Betroffenendokumentation" Then

            ' Affected-person IDs sit in cell 9.
            Barcode = Code128Logic.BarcodeLesen(True, True, "bet")
            If Barcode <> Nothing Then
                Barcode_Suche(Suche_DGV, Code128Logic.IdReturn, 9)
            End If
        End If
    End Sub
    Private Sub Barcode_Suche(ByVal DGV As DataGridView, ByVal ID As String, cellnumber As Integer)
        For Each row As DataGridViewRow In DGV.Rows

            ' Each match clears the selection and selects its own row, so the last matching row
            ' stays selected and is scrolled to the top.
            If CInt(row.Cells(cellnumber).Value) = CInt(ID) Then
                DGV.ClearSelection()
                DGV.Rows(row.Index).Selected = True

                DGV.FirstDisplayedScrollingRowIndex = row.Index
            End If
        Next
    End Sub
End Class
