' These are extra handlers for the patient documentation control. They show the grid's context
' menu, start a transport job for the selected patient and incident, and copy an incident address
' into the patient fields. They also export all patients to a semicolon-separated text file and
' manage which UHS row is assigned. The database handlers share the class's con, cmd and reader
' objects, closing the connection before reopening it and closing the reader afterward. The UHS
' assignment is held in UHS_ID and in the LightCoral back color of that row's second cell, and the
' click, double-click and clear handlers keep both in step.
Imports System.Data.OleDb
Imports System.IO


Partial Public Class Patientendokumentation
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The menu is removed on every mouse-up and reattached only for a right-click while at least
    ''' one patient row is selected, so a right-click with no selection shows no menu.
    ''' </summary>
    Private Sub Patienten_DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Patienten_DGV.MouseUp
        Patienten_DGV.ContextMenuStrip = Nothing

        If Patienten_DGV.SelectedRows.Count > 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Patienten_DGV.ContextMenuStrip = Patdoku_MS
            End If
        End If
    End Sub

    ''' <summary>
    ''' Plain record for one consumed-material entry; every value is kept as text, and printed
    ''' starts False.
    ''' </summary>
    Public Class verbrauchtes_Material
        Public Anzahl As String
        Public Einheit As String
        Public Material As String
        Public Disponent As String
        Public Uhrzeit As String
        Public printed As Boolean = False
    End Class

    Private Sub Transportauftrag_BTN_Click(sender As Object, e As EventArgs) Handles Transportauftrag_BTN.Click
        Dim ort As String = ""
        Dim straße As String = ""

        ' Checks run in order: incident, then vehicle and destination, then a selected patient;
        ' only the first missing item is reported.
        If Einsatz_CB.Text = "" Then
            Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            Dim info As New Info_Dialog("Einsatz wählen", Color.Red)
            info.Show()
        Else
            If Transportfz_CB.Text = "" Or Transportziel_CB.Text = "" Then
                Dim info As New Info_Dialog("Transport FZ / Ziel überprüfen", Color.Red)
                info.Show()
            ElseIf Patienten_DGV.SelectedRows.Count = 0 Then
                Dim info As New Info_Dialog("Patient wählen", Color.Red)
                info.Show()
            Else
                ' t becomes the next free ENR, the largest existing number plus one, e.g. max 41
                ' gives 42. On an empty table max returns DBNull, CInt throws InvalidCastException
                ' and t becomes 0; on other errors the message is shown and t keeps 1.
                Dim t As Integer = 1
                Try
                    con.Close()
                    con.Open()
                    cmd.CommandText = "select max(ENR) from " + Einsatz_aktuell + "_Einsatz"
                    t = CInt(cmd.ExecuteScalar) + 1
                    con.Close()
                Catch ex As System.InvalidCastException
                    t = 0
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                con.Close()
                reader.Close()

                con.Close()
                con.Open()
                ' Reads the address of the incident whose number precedes the colon in Einsatz_CB,
                ' e.g. "12: Brand" gives 12; with no matching row ort and straße stay empty.
                cmd.CommandText = "select * from " + Einsatz_aktuell + "_Einsatz where ENR = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@ENR", CInt(Split(Einsatz_CB.Text, ":")(0)))
                reader = cmd.ExecuteReader
                While reader.Read
                    ort = reader("Ort").ToString
                    straße = reader("Straße").ToString
                End While
                reader.Close()
                cmd.Parameters.Clear()
                con.Close()

                ' Opens the job editor with the new number, the chosen vehicle, the destination
                ' text before its first slash, the incident address and the patient ID from the
                ' first cell of the selected row.
                Dim einsatzbearb As New Einsatzbearbeitung(t, True, Transportfz_CB.Text, "offen", "Transportauftrag", Split(Transportziel_CB.Text, "/")(0), ort, straße, Patienten_DGV.SelectedRows(0).Cells(0).Value.ToString, "", Date.MinValue, "", Nothing, Nothing, Nothing)
                einsatzbearb.Show(Me)
            End If
        End If

    End Sub

    Private Sub Wecker_BTN_Click(sender As Object, e As EventArgs) Handles Wecker_BTN.Click
        Dim wecker As New Wecker_anlegen(gesperrt_id, "")
        wecker.Show(Me)

    End Sub
    ''' <summary>
    ''' Forwards only alarm IDs containing "Patientendokumentation"; the third argument is always
    ''' False here.
    ''' </summary>
    Private Sub Wecker_Alarm(_WeckerID As String, ID As String)
        If _WeckerID.Contains("Patientendokumentation") Then
            Wecker_code.Wecker_alarm(_WeckerID, ID, False)
        End If
    End Sub
    Private Sub Adresse_Einsatzort_Vorlage_BTN_Click(sender As Object, e As EventArgs) Handles Adresse_Einsatzort_Vorlage_BTN.Click
        If Einsatz_CB.Text = "" Then
            Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            Dim info As New Info_Dialog("Einsatz wählen", Color.Red)
            info.Show()
        Else
            con.Close()
            con.Open()
            ' Overwrites the patient place and street fields with the selected incident's address;
            ' without a matching row the fields keep their text.
            cmd.CommandText = "select * from " + Einsatz_aktuell + "_Einsatz where ENR = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ENR", CInt(Split(Einsatz_CB.Text, ":")(0)))
            reader = cmd.ExecuteReader
            While reader.Read
                PatOrtTB.Text = reader("Ort").ToString
                PatStrTB.Text = reader("Straße").ToString
            End While
            reader.Close()
            cmd.Parameters.Clear()
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Age in whole years: months between the dates as DateDiff counts them, divided by 12 and
    ''' floored, minus one if today is in the birth month but before the birth day. Example: born
    ''' 20.06.2000, today 10.06.2024 gives 288 months, so 24, then 23 because 20 &gt; 10.
    ''' </summary>
    Function ExactAge(ByVal Birthday As Date) As Integer
        ' Initialize the year we'll finally return.
        Dim Year As Integer

        ' Get the year difference between the dates.
        Dim YearDiff As Integer = Math.Floor(DateAndTime.DateDiff(DateInterval.Month, Birthday, Date.Now) / 12)

        ' Holds the calendar month of the birthday, not a difference; it is compared with the
        ' current month below.
        Dim MonthDiff As Integer = DateAndTime.DatePart(DateInterval.Month, Birthday)

        ' Compare the months.
        If MonthDiff = DateAndTime.DatePart(DateInterval.Month, Date.Now) Then

            ' Same month - compare the days.

            If DateAndTime.DatePart(DateInterval.Day, Birthday) > DateAndTime.DatePart(DateInterval.Day, Date.Now) Then
                ' The anniversary hasn't passed - decrement by 1.
                YearDiff -= 1
            End If

        End If

        Year = YearDiff

        Return Year
    End Function

    Private Sub Xenios_BTN_Click(sender As Object, e As EventArgs) Handles Xenios_BTN.Click
        ' The export stops if the grid is empty or the save dialog returns no file name.
        If Patienten_DGV.Rows.Count = 0 Then
            Dim info As New Info_Dialog("Keine Patienten dokumentiert", Color.Red)
            info.Show()
        Else

            Dim saveFileDialog1 As New SaveFileDialog

            saveFileDialog1.InitialDirectory = Application.StartupPath & "\XENIOS_exp\AHK_Verletzte"
            saveFileDialog1.AddExtension = True
            saveFileDialog1.Filter = "XENIOS-Datensatz (*.xml)|*.xml"
            saveFileDialog1.ShowDialog()

            Dim path As String = Application.StartupPath & "\XENIOS_exp\AHK_Verletzte"

            If saveFileDialog1.FileName = "" Then
                Exit Sub
            Else
                path = saveFileDialog1.FileName
            End If

            Dim sw As StreamWriter
            ' Opened in append mode, so exporting to an existing file adds a new block after its
            ' contents.
            sw = New StreamWriter(path, True)

            sw.WriteLine("""Meldekarten für Verletzte und Kranke""")
            sw.Flush()
            sw.WriteLine("""Ereignis: " + Funkruf.EST_LBL.Text + """")
            sw.Flush()
            sw.WriteLine("""Stand: " + DateTime.Now.ToString("dd.MM.yyyy HH:mm") + """")
            sw.Flush()

            con.Close()
            con.Open()
            cmd.CommandText = "select * from " + Einsatz_aktuell + "_Patientendokumentation order by PatID"
            reader = cmd.ExecuteReader
            While reader.Read
                Dim geb As String = ""
                Dim alter As String = ""
                ' If only the age calculation fails, geb is kept and the age stays empty; the row
                ' is written either way.
                Try
                    geb = reader("geb").ToString
                    alter = ExactAge(reader("geb").ToString)
                Catch ex As Exception

                End Try

                ' The column header line is written before every patient, so each patient forms a
                ' two-line block of double-quoted, semicolon-separated fields.
                sw.WriteLine("""Name"";""Vorname"";""geb."";""Alter(ca.)"";""Geschlecht"";""Nation"";""Plz"";""Wohnort"";""Strasse"";""Tel.(priv.)"";""Tel.(dienstl.)"";""mobil"";""eMail"";""Bemerkungen"";""Patientennummer"";""Fundort"";""Datum"";""Uhrzeit"";""Transportziel"";""Verbleib""")
                sw.Flush()

                ' Nation, the phone and mail columns, Fundort, Uhrzeit and Verbleib are written as
                ' empty quoted fields so positions match the header line; Anfang fills Datum.
                sw.WriteLine("""" + reader("nachname").ToString + """;""" + reader("vorname").ToString + """;""" + geb + """;""" + alter + """;""" + reader("Geschlecht").ToString + """;""" + """;""" + reader("PLZ").ToString + """;""" + reader("Ort").ToString + """;""" + reader("Straße").ToString + """;""" + """;""" + """;""" + """;""" + """;""" + reader("Bemerkung").ToString + """;""" + reader("PatID").ToString + """;""" + """;""" + reader("Anfang").ToString + """;""" + """;""" + reader("Transportziel").ToString + """;""" + """")
                sw.Flush()
            End While
            sw.Close()
            reader.Close()
            con.Close()
            MsgBox("Daten erfolgreich exportiert!", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub UHS_DGV_Click(sender As Object, e As EventArgs) Handles UHS_DGV.Click
        ' The clear button is enabled only when exactly one patient and one UHS row are selected
        ' and that UHS row carries the LightCoral assignment mark.
        If Patienten_DGV.SelectedRows.Count = 1 And UHS_DGV.SelectedRows.Count = 1 Then
            If UHS_DGV.SelectedRows(0).Cells(1).Style.BackColor = Color.LightCoral Then
                UHS_zuordnung_leeren_BTN.Enabled = True
            Else
                UHS_zuordnung_leeren_BTN.Enabled = False
            End If
        Else
            UHS_zuordnung_leeren_BTN.Enabled = False
        End If
    End Sub

    Private Sub UHS_DGV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles UHS_DGV.MouseDoubleClick
        Dim uhs_Name As String

        If UHS_DGV.SelectedRows.Count = 0 Then

        Else
            ' Replacing an existing, different assignment needs confirmation; answering No clears
            ' the selection and keeps the old assignment.
            If UHS_ID <> "" And UHS_ID <> UHS_DGV.SelectedRows(0).Cells(0).Value.ToString Then
                If MsgBox("Wollen Sie die zugeordnete UHS " + Pat_Betr.UHS_Name(UHS_ID) + " durch die UHS " + UHS_DGV.SelectedRows(0).Cells(1).Value.ToString + " ersetzen ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    UHS_DGV.ClearSelection()
                    Return
                End If


                ' This is the ID from column 0, which becomes the new UHS_ID.
                uhs_Name = UHS_DGV.SelectedRows(0).Cells(0).Value.ToString

                For Each Row As DataGridViewRow In UHS_DGV.Rows
                    Row.Cells(1).Style.BackColor = Color.White
                Next

                UHS_ID = uhs_Name

                ' Finds the row with the new ID, colors it, scrolls it into view and clears the
                ' selection again, so only the color shows the assignment.
                For Each Row As DataGridViewRow In UHS_DGV.Rows
                    If Row.Cells(0).Value.ToString = UHS_ID Then
                        UHS_DGV.ClearSelection()
                        UHS_DGV.Rows.Item(Row.Index).Selected = True
                        UHS_DGV.FirstDisplayedScrollingRowIndex = Row.Index
                        UHS_DGV.Rows.Item(Row.Index).Cells(1).Style.BackColor = Color.LightCoral
                        UHS_DGV.ClearSelection()
                    End If
                Next
            Else
                ' Reached when nothing is assigned yet or the same UHS is chosen again; marks the
                ' row and stores its ID.
                UHS_DGV.SelectedRows(0).Cells(1).Style.BackColor = Color.LightCoral
                UHS_ID = UHS_DGV.SelectedRows(0).Cells(0).Value.ToString
                UHS_DGV.ClearSelection()
            End If
        End If
    End Sub

    Private Sub UHS_zuordnung_leeren_BTN_Click(sender As Object, e As EventArgs) Handles UHS_zuordnung_leeren_BTN.Click
        ' UHS_DGV_Click enables this button only while a single marked row is selected; confirming
        ' removes every mark and empties UHS_ID.
        If MsgBox("Wollen Sie die zugeordnete UHS " + UHS_DGV.SelectedRows(0).Cells(1).Value.ToString + " wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            UHS_DGV.ClearSelection()
        Else

            For Each Row As DataGridViewRow In UHS_DGV.Rows
                Row.Cells(1).Style.BackColor = Color.White
            Next

            UHS_ID = ""

            UHS_DGV.ClearSelection()
            UHS_zuordnung_leeren_BTN.Enabled = False
        End If
    End Sub

    Private Sub unbekannt_BTN_Click(sender As Object, e As EventArgs) Handles unbekannt_BTN.Click
        Dim geschl As String = ""

        ' The gender label is only used in the confirmation text below.
        If GeschlMRB.Checked Then
            geschl = "männlich"
        End If
        If GeschlWRB.Checked Then
            geschl = "weiblich"
        End If
        If GeschlUnbekannt.Checked Then
            geschl = "unbekannt"
        End If

        ' No confirmation is asked when both name fields are empty.
        If PatNameTB.Text <> "" Or PatVornameTB.Text <> "" Then
            If MsgBox("Wollen Sie  " + PatNameTB.Text + " , " + PatVornameTB.Text + " ( " + geschl + " ) durch ""unbekannt"" ersetzen ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

        End If
        PatNameTB.Text = "unbekannt"
        PatVornameTB.Text = "unbekannt"
        GeschlUnbekannt.Checked = True
    End Sub

#Region "Timer"

    Private Sub Eintrag_Verweis(Verweis_Name As String, ID As String)
        ' Reacts only to references containing "Patientendokumentation"; for ID "Neu" while
        ' Update_aktiv is True it starts a new entry by clicking Neu_BTN.
        If Verweis_Name.Contains("Patientendokumentation") Then
            If ID = "Neu" And Update_aktiv = True Then
                Neu_BTN.PerformClick()
            End If
        End If
    End Sub

#End Region

End Class
