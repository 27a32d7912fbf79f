' Validates, saves and prints patient records of the current operation, and prints a signed
' refusal of transport. Abfrage_vor_Aktion is the entry point for the save and print buttons: it
' checks the mandatory fields, marks empty ones red and then calls speichern, drucken or
' Alle_Patienten_drucken. speichern packs helpers and used material into delimited strings, checks
' the patient number against the grid and inserts or updates a row in the table named after
' Einsatz_aktuell. drucken reads a row back, parses its material into pat_verbrauch, measures
' columns and starts PrintDocument1. The shared con, cmd and reader, plus Modus, gesperrt_id and
' nummer, carry state between these steps.
Imports DGV_gruppieren
Imports System.Net.Mail
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports ESV1.Core
Imports System.Management
Imports System.Management.ManagementObjectCollection

Partial Public Class Patientendokumentation
    Inherits System.Windows.Forms.UserControl

    Private Sub Abfrage_vor_Aktion(ByVal Aktion As String)
        ' In VB And binds tighter than Or, so this reads: surname empty, or first name empty, or
        ' none of the three gender buttons checked, or patient number empty, or operation empty.
        If PatNameTB.Text = "" Or PatVornameTB.Text = "" Or GeschlMRB.Checked = False And GeschlWRB.Checked = False And GeschlUnbekannt.Checked = False Or
            Pat_Nummer_TXT.Text = "" Or Einsatz_CB.Text = "" Then

            ' Besides the red dialog, each empty mandatory field is tinted red below; the
            ' TextChanged and CheckedChanged handlers further down clear the tint once the field
            ' is filled.
            Dim Hinweis As New Info_Dialog("Eingaben überprüfen", Color.Red)
            Hinweis.Show()

            If PatNameTB.Text = "" Then
                PatNameTB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If PatVornameTB.Text = "" Then
                PatVornameTB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If

            If Pat_Nummer_TXT.Text = "" Then
                Pat_Nummer_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If GeschlMRB.Checked = False And GeschlWRB.Checked = False And GeschlUnbekannt.Checked = False Then
                GeschlMRB.BackColor = Funkruf.Pflichtfeldhinweisrot
                GeschlWRB.BackColor = Funkruf.Pflichtfeldhinweisrot
                GeschlUnbekannt.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Einsatz_CB.Text = "" Then
                Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
        Else
            ' The future check runs only on a complete mask that parses as a date, so a partly
            ' typed birth date skips it. Answering No keeps the future date and carries on with
            ' the action.
            If Geb_TXT.MaskCompleted = True AndAlso IsDate(Geb_TXT.Text) Then
                If CDate(Geb_TXT.Text) > Date.Now Then
                    If MsgBox("Geburtsdatum liegt in der Zukunft." & vbNewLine & " Möchten Sie dieses ändern ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Geb_TXT.Focus()
                        Exit Sub
                    End If
                End If
            End If

            If Aktion = "drucken" Then
                ' If the record is not locked, it is saved first with Druck = True, which
                ' suppresses the success dialogs. Printing then reads a new record by its stored
                ' ID, any other record by the ID in cell 0 of the selected row.
                If gesperrt_status = False Then
                    If Not speichern(True) Then
                        Exit Sub
                    End If
                    If Modus = "neu" Then
                        drucken(gesperrt_id.ToString)
                        Exit Sub
                    End If
                End If
                ' Reached for a locked record, which is printed without saving, or after an
                ' existing record was saved. It needs at least one selected row in Patienten_DGV.
                drucken(Patienten_DGV.SelectedRows(0).Cells(0).Value.ToString)
            End If
            ' speichern returns False only when the patient number is already taken, so the
            ' failure path puts the focus back on the number field with its text selected.
            If Aktion = "speichern" Then
                ' On success the form is reset to no mode and cleared, and other stations are told
                ' to reload patients and the medical-service view.
                If speichern() Then
                    Modus = ""
                    leeren()
                    Funkruf.DB_Update_Senden("patientenladen")
                    Funkruf.DB_Update_Senden("Sanitätswachdienst")
                Else
                    speichern_BTN.BackColor = Color.Red
                    Pat_Nummer_TXT.Focus()
                    Pat_Nummer_TXT.SelectAll()
                End If
            End If
            ' Printing all patients also passes the mandatory-field check above first.
            If Aktion = "AlleDrucken" Then
                Alle_Patienten_drucken()
            End If
        End If
    End Sub
    Private Sub speichern_BTN_Click(sender As Object, e As EventArgs) Handles speichern_BTN.Click
        Abfrage_vor_Aktion("speichern")
    End Sub
    ''' <summary>
    ''' Inserts when Modus is "neu", otherwise updates the row selected in Patienten_DGV. Druck =
    ''' True suppresses the success dialogs. Returns False only on a duplicate patient number;
    ''' database errors are not caught here.
    ''' </summary>
    Private Function speichern(Optional ByVal Druck As Boolean = False) As Boolean
        Dim Helfer As String = ""
        ' Helpers are joined with "$", e.g. items A and B give "A$B$", which Trim turns into
        ' "A$B". An empty list gives "". Trim also strips any "$" at the ends of the first or last
        ' name.
        For Each Person In HelferLB.Items
            Helfer &= Person.ToString & "$"
        Next
        Helfer = Helfer.Trim("$"c)

        ' The checks run in order, so if more than one button were checked the last one
        ' ("unbekannt") would win.
        Dim Geschlecht As String = ""
        If GeschlMRB.Checked = True Then
            Geschlecht = "männlich"
        End If
        If GeschlWRB.Checked = True Then
            Geschlecht = "weiblich"
        End If
        If GeschlUnbekannt.Checked = True Then
            Geschlecht = "unbekannt"
        End If

        Dim End_Uhrzeit As String = ""
        ' An incomplete time mask is stored as an empty string rather than a partial time.
        If Ende_txt.MaskCompleted = True Then

            End_Uhrzeit = Ende_txt.Text
        Else
            End_Uhrzeit = ""
        End If

        Dim Geb As String = ""
        If Geb_TXT.MaskCompleted = True Then
            Geb = Geb_TXT.Text
        Else
            Geb = ""
        End If

        Dim Verbrauch As String = ""
        ' Each row becomes its five cells joined by "§", rows separated by "$", e.g.
        ' "2§Stk§Pflaster§12:00§AB$...". Every row needs values in cells 0 to 4, and drucken later
        ' parses cell 3 with CDate, so it must hold a date or time string.
        For Each zeile As DataGridViewRow In Verbrauch_DGV.Rows

            Verbrauch &= zeile.Cells(0).Value.ToString & "§" & zeile.Cells(1).Value.ToString & "§" & zeile.Cells(2).Value.ToString & "§" & zeile.Cells(3).Value.ToString & "§" & zeile.Cells(4).Value.ToString & "$"
        Next
        Verbrauch = Verbrauch.Trim("$"c)

        If Modus = "neu" Then
            ' Column 1 of the grid holds the patient number, columns 3 and 4 the names shown in
            ' the message. An empty number or "00000" skips the check, so "00000" may occur any
            ' number of times.
            For i = 0 To Patienten_DGV.Rows.Count - 1

                If Pat_Nummer_TXT.Text <> Nothing And Pat_Nummer_TXT.Text <> "00000" Then
                    If Patienten_DGV.Rows(i).Cells(1).Value.ToString = Pat_Nummer_TXT.Text Then
                        Dim Hinweis As New Info_Dialog("Patienten-Nummer bereits Vorhanden." & vbNewLine & "Siehe: " & Patienten_DGV.Rows(i).Cells(3).Value.ToString & ", " & Patienten_DGV.Rows(i).Cells(4).Value.ToString, Color.Red)
                        Hinweis.Show()
                        Return False
                    End If
                End If
            Next

            ' Closing first ensures the shared connection is opened fresh whatever state an
            ' earlier call left it in.
            con.Close()
            con.Open()
            ' Only the table name is concatenated; all values go in as parameters, added in the
            ' order their placeholders appear so they bind correctly also where parameters are
            ' matched by position.
            cmd.CommandText = "insert into " & Einsatz_aktuell & "_Patientendokumentation (ENR, Anfang , Ende , Helfer, Fahrzeug , PatID , nachname , vorname , geb , geschlecht, Straße, Ort, PLZ, Diagnose, Sichtung, Bemerkung, Transportziel, verbrauch, erstelltvon, UHS, Transportfz) values (@ENR, @Anfang, @Ende, @Helfer, @Fahrzeug, @PatID, @nachname, @vorname, @geb, @geschlecht, @Strasse, @Ort, @PLZ, @Diagnose, @Sichtung, @Bemerkung, @Transportziel, @verbrauch, @erstelltvon, @UHS, @Transportfz)"
            cmd.Parameters.Clear()
            ' ENR is the text before the first colon, e.g. "17: Stadtfest" gives "17"; text
            ' without a colon is used whole.
            cmd.Parameters.AddWithValue("@ENR", Split(Einsatz_CB.Text, ":").First)
            cmd.Parameters.AddWithValue("@Anfang", Anfangtxt.Text)
            cmd.Parameters.AddWithValue("@Ende", End_Uhrzeit)
            cmd.Parameters.AddWithValue("@Helfer", Helfer)
            cmd.Parameters.AddWithValue("@Fahrzeug", Fzg_CB.Text)
            cmd.Parameters.AddWithValue("@PatID", Pat_Nummer_TXT.Text)
            cmd.Parameters.AddWithValue("@nachname", PatNameTB.Text)
            cmd.Parameters.AddWithValue("@vorname", PatVornameTB.Text)
            cmd.Parameters.AddWithValue("@geb", Geb)
            cmd.Parameters.AddWithValue("@geschlecht", Geschlecht)
            cmd.Parameters.AddWithValue("@Strasse", PatStrTB.Text)
            cmd.Parameters.AddWithValue("@Ort", PatOrtTB.Text)
            cmd.Parameters.AddWithValue("@PLZ", PatPLZMTB.Text)
            cmd.Parameters.AddWithValue("@Diagnose", DiagnoseTB.Text)
            cmd.Parameters.AddWithValue("@Sichtung", Sichtungskategorie_CB.Text)
            cmd.Parameters.AddWithValue("@Bemerkung", Bemerkung_RTB.Text)
            cmd.Parameters.AddWithValue("@Transportziel", Transportziel_CB.Text)
            cmd.Parameters.AddWithValue("@verbrauch", Verbrauch)
            cmd.Parameters.AddWithValue("@erstelltvon", Erstellt_von_LBL.Text)
            ' Concatenating with "" turns a Nothing UHS_ID into an empty string and any other
            ' value into its text.
            cmd.Parameters.AddWithValue("@UHS", UHS_ID & "")
            cmd.Parameters.AddWithValue("@Transportfz", Transportfz_CB.Text)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            ' @@IDENTITY is read on the same open connection right after the insert, before Close,
            ' so it returns the ID of this new row. gesperrt_id is then used for printing a new
            ' record and for its lock entry.
            cmd.CommandText = "select @@IDENTITY"
            gesperrt_id = (cmd.ExecuteScalar)
            con.Close()

            ' The success message wording follows the checked gender button.
            If Druck = False Then
                If GeschlMRB.Checked = True Then
                    Dim Hinweis As New Info_Dialog("Patient erfolgreich angelegt", Color.Green)
                    Hinweis.Show()
                End If
                If GeschlWRB.Checked = True Then
                    Dim Hinweis As New Info_Dialog("Patientin erfolgreich angelegt", Color.Green)
                    Hinweis.Show()
                End If
                If GeschlUnbekannt.Checked = True Then
                    Dim Hinweis As New Info_Dialog("Patient / Patientin  erfolgreich angelegt", Color.Green)
                    Hinweis.Show()
                End If
            End If

            'Update:
        Else

            ' A match counts only if the selected row's own number differs from the entered one.
            ' Example: selected row has 12, entered 12, no error; entered 15 while another row has
            ' 15, error.
            For i = 0 To Patienten_DGV.Rows.Count - 1

                If Pat_Nummer_TXT.Text <> Nothing And Pat_Nummer_TXT.Text <> "00000" Then
                    If Patienten_DGV.Rows(i).Cells(1).Value.ToString = Pat_Nummer_TXT.Text And Patienten_DGV.SelectedRows(0).Cells(1).Value.ToString <> Pat_Nummer_TXT.Text Then
                        Dim Hinweis As New Info_Dialog("Patienten-Nummer bereits Vorhanden." & vbNewLine & "Siehe: " & Patienten_DGV.Rows(i).Cells(3).Value.ToString & ", " & Patienten_DGV.Rows(i).Cells(4).Value.ToString, Color.Red)
                        Hinweis.Show()
                        Return False
                    End If
                End If
            Next

            con.Close()
            con.Open()
            ' The update leaves erstelltvon unchanged and targets the ID in cell 0 of the selected
            ' row. Its parameters follow the placeholder order, including Transportfz before
            ' verbrauch.
            cmd.CommandText = "Update " & Einsatz_aktuell & "_Patientendokumentation set ENR = @ENR, Anfang = @Anfang,  Ende = @Ende,  Helfer = @Helfer,  Fahrzeug = @Fahrzeug,   PatID  = @PatID , nachname  = @nachname , vorname  = @vorname, geb  = @geb, geschlecht  = @geschlecht, Straße  = @Strasse, Ort  = @Ort, PLZ  = @PLZ, Diagnose  = @Diagnose, Sichtung  = @Sichtung, Bemerkung  = @Bemerkung, Transportziel  = @Transportziel, Transportfz = @Transportfz , verbrauch  = @verbrauch , UHS  = @UHS where ID = @ID"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ENR", Split(Einsatz_CB.Text, ":").First)
            cmd.Parameters.AddWithValue("@Anfang", Anfangtxt.Text)
            cmd.Parameters.AddWithValue("@Ende", End_Uhrzeit)
            cmd.Parameters.AddWithValue("@Helfer", Helfer)
            cmd.Parameters.AddWithValue("@Fahrzeug", Fzg_CB.Text)
            cmd.Parameters.AddWithValue("@PatID", Pat_Nummer_TXT.Text)
            cmd.Parameters.AddWithValue("@nachname", PatNameTB.Text)
            cmd.Parameters.AddWithValue("@vorname", PatVornameTB.Text)
            cmd.Parameters.AddWithValue("@geb", Geb)
            cmd.Parameters.AddWithValue("@geschlecht", Geschlecht)
            cmd.Parameters.AddWithValue("@Strasse", PatStrTB.Text)
            cmd.Parameters.AddWithValue("@Ort", PatOrtTB.Text)
            cmd.Parameters.AddWithValue("@PLZ", PatPLZMTB.Text)
            cmd.Parameters.AddWithValue("@Diagnose", DiagnoseTB.Text)
            cmd.Parameters.AddWithValue("@Sichtung", Sichtungskategorie_CB.Text)
            cmd.Parameters.AddWithValue("@Bemerkung", Bemerkung_RTB.Text)
            cmd.Parameters.AddWithValue("@Transportziel", Transportziel_CB.Text)
            cmd.Parameters.AddWithValue("@Transportfz", Transportfz_CB.Text)
            cmd.Parameters.AddWithValue("@verbrauch", Verbrauch)
            cmd.Parameters.AddWithValue("@UHS", UHS_ID & "")
            cmd.Parameters.AddWithValue("@ID", Patienten_DGV.SelectedRows(0).Cells(0).Value.ToString)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()

            If Druck = False Then
                If GeschlMRB.Checked = True Then
                    Dim Hinweis As New Info_Dialog("Patient erfolgreich gespeichert", Color.Green)
                    Hinweis.Show()
                End If
                If GeschlWRB.Checked = True Then
                    Dim Hinweis As New Info_Dialog("Patientin erfolgreich gespeichert", Color.Green)
                    Hinweis.Show()
                End If
                If GeschlUnbekannt.Checked = True Then
                    Dim Hinweis As New Info_Dialog("Patient / Patientin erfolgreich gespeichert", Color.Green)
                    Hinweis.Show()
                End If
            End If

            ' Only an update notifies the situation map and the operation list; an insert's
            ' notifications are sent by the callers.
            Funkruf.DB_Update_Senden("Lagekarte")
            Funkruf.DB_Update_Senden("einsatzlisteladen")

        End If

        ' The ID that the insert generated on its connection is locked under the key Me.Name
        ' followed by that ID.
        If Modus = "neu" Then
            gesperrte_Einträge.DB_insert(Me.Name & gesperrt_id)
        End If

        ' Both the insert and the update path end here with success.
        Return True
    End Function
    ''' <summary>
    ''' Asks with No as default. It prints the refusal form first, then appends a remark, logs a
    ''' radio-protocol entry and saves. It calls speichern directly, so the mandatory-field check of
    ''' Abfrage_vor_Aktion is not applied.
    ''' </summary>
    Private Sub Transportverweigerung_BTN_Click(sender As Object, e As EventArgs) Handles Transportverweigerung_BTN.Click
        If MessageBox.Show("Transportverweigerung drucken ?", "Transportverweigerung drucken?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            Transportverweigerung_drucken()
            ' A checked male button gives "Patient"; female, unknown or no selection all give
            ' "Patientin". Geschlecht here is the class-level field, reset to "" at the end.
            If GeschlMRB.Checked = True Then
                Geschlecht = "Patient"
                ' The remark is appended on a new line each time the button is used, so repeated
                ' use adds it again.
                If Bemerkung_RTB.Text = "" Then
                    Bemerkung_RTB.Text = Geschlecht & " lehnt Transport ab !"
                Else
                    Bemerkung_RTB.Text &= vbNewLine & Geschlecht & " lehnt Transport ab !"
                End If

            Else
                Geschlecht = "Patientin"
                If Bemerkung_RTB.Text = "" Then
                    Bemerkung_RTB.Text = Geschlecht & " lehnt Transport ab !"
                Else
                    Bemerkung_RTB.Text &= vbNewLine & Geschlecht & " lehnt Transport ab !"
                End If
            End If
            ' The log entry carries the current time, the dispatcher's abbreviation from Funkruf
            ' and the operation number taken from the text before the colon.
            meldungen.Meldung_Funkptrotokoll_eintragen("Patientendokumentation", "", Geschlecht & " " & PatNameTB.Text & " , " & PatVornameTB.Text & " lehnt Transport / Behandlung ab", Date.Now.ToString, Funkruf.Dispo_Kürzel, "Meldung", Split(Einsatz_CB.Text, ":").First, False, "", "")
            ' Set before speichern so the refusal is stored as the transport destination.
            Transportziel_CB.Text = "Transportverweigerung"
            Funkruf.DB_Update_Senden("funkprotokoll")
            ' The form is cleared only for a new record; an existing record stays loaded after
            ' saving.
            If speichern() AndAlso Modus = "neu" Then
                Modus = ""
                leeren()
                Funkruf.DB_Update_Senden("patientenladen")
                Funkruf.DB_Update_Senden("Sanitätswachdienst")
            End If

            Geschlecht = ""
        End If
    End Sub
    Private Sub Transportverweigerung_drucken()
        Dim DokumentName As String = "Transportverweigerung " & PatNameTB.Text
        ' With the Standarddrucker setting true the form goes straight to the default printer;
        ' otherwise a print dialog lets the user choose and cancel. nummer is reset so page
        ' numbering starts at 1.
        If XML_Verarbeitung.XML_lesen("Standarddrucker", False) = True Then
            Dim Hinweis As New Info_Dialog("Druckauftrag gestartet", Color.Black)
            Hinweis.Show()
            Me.PrintDocument2.DocumentName = DokumentName
            nummer = 1
            PrintDocument2.Print()
        Else
            Dim PrintDialog1 As New PrintDialog
            PrintDialog1.Document = PrintDocument2
            PrintDialog1.AllowSomePages = False
            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PrintDocument2.DocumentName = DokumentName
                nummer = 1
                Me.PrintDocument2.Print()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws a single page (HasMorePages is never set): German declaration at the top, English one
    ''' from y 330, then a footer. The dates printed are the current date, not a stored one. The
    ''' "Hiermit erkläre ich" line runs on into txt, which starts mid-sentence with "dass".
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument2.PrintPage
        mehrfachverwendet.Druckseite(e)
        Dim txt As String = "dass ich heute, am " & Date.Now.ToString("dd.MM.yyyy") & " vom Sanitätsdienst / Rettungsdienst" & vbCrLf &
            "über meine Erkrankung bzw. Verletzung und deren Konsequenzen aufgeklärt worden bin" & vbCrLf &
            "und eine Behandlung oder / und Beförderung in ein Krankenhaus entgegen der Belehrung ablehne." & vbCrLf &
            "Für hieraus entstandene Schäden trage ich selbst die Verantwortung. Ich wurde darüber informiert," & vbCrLf &
            "dass ich späterhin keinerlei Ersatzansprüche wegen dieser nicht ausgeführten Beförderung /" & vbCrLf &
            "Behandlung und den sich evtl. daraus ergebenden gesundheitlichen Schäden geltend machen kann."
        Dim txt_eng As String = "that I have been informed today " & Date.Now.ToString("dd.MM.yyyy") & " by the paramedics / emergency physicians about my" & vbCrLf &
            "illness / injuries with all the possible consequences and that I refuse medical treatment or" & vbCrLf &
            "transportation into a hospital. I am fully responsible for all possible damage to my health and" & vbCrLf &
            "I have been informed, that there will be no indemnification in case of a deterioration of my medical" & vbCrLf &
            "situation."

        Dim Font As New System.Drawing.Font("Arial", 12)
        Dim Titelschrift As New System.Drawing.Font("Arial", 20, System.Drawing.FontStyle.Regular)
        Dim Datumsschrift As New System.Drawing.Font("Arial", 10)
        Dim g As System.Drawing.Graphics = e.Graphics
        ' obererRand offsets the declaration blocks; the titles and the date stamp use fixed y
        ' values 20 and 330.
        Dim obererRand As Integer = 100
        g.DrawString("Transportverweigerung " & PatNameTB.Text & ", " & PatVornameTB.Text & "", Titelschrift, Brushes.Black, 60, 20)
        g.DrawString(Date.Now.ToString("dd.MM.yyyy   HH:mm:ss"), Datumsschrift, Brushes.Black, 650, 20)
        g.DrawString("Hiermit erkläre ich: " & PatNameTB.Text & ", " & PatVornameTB.Text & " geb. am " & Geb_TXT.Text, Font, Brushes.Black, 60, obererRand + 20)
        g.DrawString(txt, Font, Brushes.Black, 60, obererRand + 40)
        g.DrawString("___________________     " & Date.Now.ToString("dd.MM.yyyy") & "     ______________________  ____________________", Font, Brushes.Black, 60, obererRand + 170)
        g.DrawString("    Ort                                    Datum                    Unterschrift Patient           Unterschrift Zeuge", Font, Brushes.Black, 60, obererRand + 188)

        g.DrawString("Refusal of transportation " & PatNameTB.Text & ", " & PatVornameTB.Text & "", Titelschrift, Brushes.Black, 60, 330)
        g.DrawString("herewith I declare: " & PatNameTB.Text & ", " & PatVornameTB.Text & " born " & Geb_TXT.Text, Font, Brushes.Black, 60, obererRand + 300)
        g.DrawString(txt_eng, Font, Brushes.Black, 60, obererRand + 320)
        g.DrawString("___________________     " & Date.Now.ToString("dd.MM.yyyy") & "     ______________________  ____________________", Font, Brushes.Black, 60, obererRand + 440)
        g.DrawString("    Place                                 Date                       Signature of Patient           Signature Witness", Font, Brushes.Black, 60, obererRand + 460)

        Dim matrix As New System.Drawing.Drawing2D.Matrix
        Dim gp As New System.Drawing.Drawing2D.GraphicsPath

        ' A filled outline 30 wide and 40 high with three right-pointing bars, shaped like an "E".
        gp.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
        ' The shape is moved so its left edge sits 30 units left of the left margin and its top 70
        ' above the paper bottom, the same height as the first footer line drawn at margin plus
        ' 15. Positions come from DefaultPageSettings, not from the page being printed.
        matrix.Translate(PrintDocument2.DefaultPageSettings.Margins.Left - 30, PrintDocument2.DefaultPageSettings.PaperSize.Height - 70)

        gp.Transform(matrix)
        e.Graphics.FillPath(Brushes.Red, gp)

        e.Graphics.DrawString(Funkruf.Text, Font, Brushes.Black, PrintDocument2.DefaultPageSettings.Margins.Left + 15, PrintDocument2.DefaultPageSettings.PaperSize.Height - 70)
        e.Graphics.DrawString("Stand: " & Date.Now.ToString, Font, Brushes.Black, PrintDocument2.DefaultPageSettings.Margins.Left + 15, PrintDocument2.DefaultPageSettings.PaperSize.Height - 50)

        ' The page number sits 80 units from the right paper edge; nummer then advances for a
        ' following page.
        e.Graphics.DrawString("Seite " & nummer.ToString, Font, Brushes.Blue, PrintDocument2.DefaultPageSettings.PaperSize.Width - 80, PrintDocument2.DefaultPageSettings.PaperSize.Height - 70)
        nummer += 1

        ' The fonts, path and matrix are created anew for each page and released here.
        gp.Dispose()
        matrix.Dispose()
        Datumsschrift.Dispose()
        Titelschrift.Dispose()
        Font.Dispose()
    End Sub
    Private Sub PatNameTB_TextChanged(sender As Object, e As EventArgs) Handles PatNameTB.TextChanged
        ' Resets the red tint only once text is present and the field is still tinted.
        If PatNameTB.Text <> "" And PatNameTB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            PatNameTB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    Private Sub PatVornameTB_TextChanged(sender As Object, e As EventArgs) Handles PatVornameTB.TextChanged
        If PatVornameTB.Text <> "" And PatVornameTB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            PatVornameTB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    ''' <summary>
    ''' Shared by all three gender buttons: checking any tinted button resets the whole group, since
    ''' all three were tinted together.
    ''' </summary>
    Private Sub Geschlecht_CheckedChanged(sender As Object, e As EventArgs) Handles GeschlWRB.CheckedChanged, GeschlMRB.CheckedChanged, GeschlUnbekannt.CheckedChanged
        If (GeschlWRB.Checked = True And GeschlWRB.BackColor = Funkruf.Pflichtfeldhinweisrot) Or
            (GeschlMRB.Checked = True And GeschlMRB.BackColor = Funkruf.Pflichtfeldhinweisrot) Or
            (GeschlUnbekannt.Checked = True And GeschlUnbekannt.BackColor = Funkruf.Pflichtfeldhinweisrot) Then
            GeschlWRB.BackColor = Funkruf.Pflichtfeldbackground
            GeschlMRB.BackColor = Funkruf.Pflichtfeldbackground
            GeschlUnbekannt.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    ''' <summary>
    ''' Only digits and Backspace are let through; any other key press is discarded by setting
    ''' Handled.
    ''' </summary>
    Private Sub Pat_Nummer_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Pat_Nummer_TXT.KeyPress
        If Not "1234567890".Contains(e.KeyChar) And Not e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            'Falls der eingegebene Buchstabe keine Zahl, noch die Backspace-Taste ist,
            'dann markiere die Eingabe als ungültig
            e.Handled = True
        End If
    End Sub
    Private Sub Pat_Nummer_TXT_TextChanged(sender As Object, e As EventArgs) Handles Pat_Nummer_TXT.TextChanged
        If Pat_Nummer_TXT.Text <> "" And Pat_Nummer_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Pat_Nummer_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    Private Sub EinsatzCB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Einsatz_CB.SelectedIndexChanged
        ' Reacts to a selection change, not to typed text, so only picking an entry clears the
        ' tint.
        If Einsatz_CB.Text <> "" And Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Einsatz_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    Private Sub PatPLZMTB_KeyDown(sender As Object, e As KeyEventArgs) Handles PatPLZMTB.KeyDown
        ' Enter in the postcode field starts a lookup from street and city, but only if
        ' Netzwerk.internet reports a connection; without one nothing happens. The returned value
        ' replaces the postcode text.
        If e.KeyCode = Keys.Enter Then
            If Netzwerk.internet(False) Then

                If e.KeyCode = Keys.Enter And PatStrTB.Text <> "" And PatOrtTB.Text <> "" Then
                    PatPLZMTB.Text = Geocoding.PLZ_suchen(PatStrTB.Text, PatOrtTB.Text, PatPLZMTB.Text)
                Else
                    Dim Hinweis As New Info_Dialog("Straße / Ort eingeben", Color.Red)
                    Hinweis.Show()
                End If
            End If
        End If
    End Sub
    Private Sub Patientendokumentation_Drucken_BTN_Click(sender As Object, e As EventArgs) Handles Patientendokumentation_Drucken_BTN.Click
        Abfrage_vor_Aktion("drucken")
    End Sub
    ''' <summary>
    ''' Stores the ID in Pat_ID, reads that row for the document name and its material string, fills
    ''' pat_verbrauch and starts PrintDocument1. If no row matches, name and material stay empty.
    ''' </summary>
    Private Sub drucken(ByVal _Pat_ID As String)
        Pat_ID = _Pat_ID
        Dim DokumentName As String = ""
        Dim verbrauch As String = ""
        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Patientendokumentation where ID = @ID"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@ID", _Pat_ID)
        reader = cmd.ExecuteReader
        While reader.Read
            ' The name ends with the print time in "dd_MM_yyyy HH_mm" form; if several rows were
            ' read the last one would win.
            DokumentName = "Patient " & reader("nachname").ToString & " " & reader("vorname").ToString & " " & Date.Now.ToString("dd_MM_yyyy HH_mm")
            verbrauch = reader("verbrauch").ToString
        End While
        reader.Close()
        cmd.Parameters.Clear()
        con.Close()

        ' Reverses the format built in speichern: split on "$", then each non-empty entry on "§"
        ' into five parts. Part 3 is reparsed with CDate and reformatted as "dd.MM.yy HH:mm".
        ' Entries are appended to pat_verbrauch.
        Dim verbrauch_array() As String = Split(verbrauch, "$")
        Dim m As Integer = 0
        While m < verbrauch_array.Length
            Dim einzel As String = verbrauch_array(m)
            If einzel <> "" Then
                Dim Nummernteile() As String = Split(einzel, "§")
                Dim z As New verbrauchtes_Material
                z.Anzahl = Nummernteile(0)
                z.Einheit = Nummernteile(1)
                z.Material = Nummernteile(2)
                z.Uhrzeit = CDate(Nummernteile(3)).ToString("dd.MM.yy HH:mm")
                z.Disponent = Nummernteile(4)
                pat_verbrauch.Add(z)
            End If
            m += 1
        End While

        ' The count already held in m_arColsWidth decides how many columns are measured; each
        ' width comes from GetColumnsSize and depends on the pat_verbrauch just filled.
        For i = 0 To CInt(m_arColsWidth.Count) - 1
            m_arColsWidth(i) = GetColumnsSize(i)
        Next

        ' The patient record is always printed in portrait.
        If PrintDocument1.DefaultPageSettings.Landscape = True Then
            PrintDocument1.DefaultPageSettings.Landscape = False
        End If

        ' Same printer choice as for the refusal form; here the "Druckauftrag gestartet" notice
        ' appears after Print returns.
        If XML_Verarbeitung.XML_lesen("Standarddrucker", False) = True Then
            PrintDocument1.DocumentName = DokumentName
            nummer = 1
            PrintDocument1.Print()

            Dim Hinweis As New Info_Dialog("Druckauftrag gestartet", Color.Black)
            Hinweis.Show()
        Else
            Dim PrintDialog1 As New PrintDialog
            PrintDialog1.Document = PrintDocument1
            PrintDialog1.AllowSomePages = False
            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DocumentName = DokumentName
                nummer = 1
                PrintDocument1.Print()
                Dim Hinweis As New Info_Dialog("Druckauftrag gestartet", Color.Black)
                Hinweis.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Column indexes 0 to 4 match the five material fields in storage order; any other index gets
    ''' an empty header.
    ''' </summary>
    Private Function GetHeaderText(ByVal col As Integer) As String
        Dim text As String
        Select Case col
            Case 0
                text = "Anzahl"
            Case 1
                text = "Einheit"
            Case 2
                text = "Material"
            Case 3
                text = "Uhrzeit"
            Case 4
                text = "Disponent"
            Case Else
                text = ""

        End Select

        Return text
    End Function
    ''' <summary>
    ''' Width starts as header width plus 10; a wider value sets it to that value's width plus 30.
    ''' Example: header 50 gives 60; a value of 55 leaves 60; 80 gives 110; then 100 leaves 110.
    ''' Text is measured with the control's screen Graphics and the font schrift, and the result is
    ''' rounded by CInt.
    ''' </summary>
    Private Function GetColumnsSize(ByVal col As Integer) As Integer
        Dim temp As Single = 100
        Using g As Graphics = Graphics.FromHwnd(Me.Handle)
            Dim size As SizeF = g.MeasureString(GetHeaderText(col), schrift)
            temp = size.Width + 10

            ' Measure column text widths
            If pat_verbrauch.Count > 0 Then

                For Each p In pat_verbrauch
                    ' For an index outside 0 to 4, size keeps the header measure, so the width
                    ' stays header width plus 10.
                    Select Case col
                        Case 0
                            size = g.MeasureString(p.Anzahl, schrift)
                        Case 1
                            size = g.MeasureString(p.Einheit, schrift)
                        Case 2
                            size = g.MeasureString(p.Material, schrift)
                        Case 3
                            size = g.MeasureString(p.Uhrzeit, schrift)
                        Case 4
                            size = g.MeasureString(p.Disponent, schrift)
                    End Select

                    If size.Width > temp Then
                        temp = size.Width + 30
                    End If

                Next
            End If
        End Using

        Return CInt(temp)
    End Function

End Class
