' Event handlers and helpers for a user control that manages dog search teams. They clear
' required-field highlighting once a value is entered, stamp times into masked fields, fill
' handler and dog from a team name, and write radio-log messages. They also delete teams, attach
' alarms, copy a team as a template, and print a one-team sheet. Every database step reuses the
' shared connection, command and reader, always closing the connection before opening it again.
' Printing is split in two: Drucken_BTN_Click fills the time fields, remark buffer and page
' counter, and PrintPage then reads them on each page.
Imports System.Drawing.Drawing2D
Imports System.Net.Mail
Imports System.Data.OleDb
Partial Public Class Hundeübersicht
    Inherits System.Windows.Forms.UserControl

    Private Sub Auftrag_TXT_TextChanged(sender As Object, e As EventArgs) Handles Auftrag_TXT.TextChanged
        ' The highlight colour is cleared only when the box is currently marked and now holds
        ' text, since comparing a string with Nothing in VB treats Nothing as an empty string. A
        ' box that was never marked keeps its colour.
        If Auftrag_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot And Auftrag_TXT.Text <> Nothing Then Auftrag_TXT.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    Private Sub Suchzone_TXT_TextChanged(sender As Object, e As EventArgs) Handles Suchzone_TXT.TextChanged
        If Suchzone_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot And Suchzone_TXT.Text <> Nothing Then Suchzone_TXT.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    Private Sub HundeArt_CB_TextChanged(sender As Object, e As EventArgs) Handles HundeArt_CB.TextChanged
        If HundeArt_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And HundeArt_CB.Text <> Nothing Then HundeArt_CB.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    Private Sub Einsatzhelfer_CB_TextChanged(sender As Object, e As EventArgs) Handles Einsatzhelfer_CB.TextChanged
        If Einsatzhelfer_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Einsatzhelfer_CB.Text <> Nothing Then Einsatzhelfer_CB.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    Private Sub Hundeführer_CB_TextChanged(sender As Object, e As EventArgs) Handles Hundeführer_CB.TextChanged
        ' Checks yellow instead of the shared highlight colour, so it only resets a box that was
        ' marked yellow.
        If Hundeführer_CB.BackColor = Color.Yellow And Hundeführer_CB.Text <> Nothing Then Hundeführer_CB.BackColor = SystemColors.Window
    End Sub

    Private Sub Läuft_MB_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles Läuft_MB.MaskInputRejected
        ' Runs only when a keystroke is rejected. The yellow marking is removed once the mask is
        ' already complete, for example after a full time has been typed.
        If Läuft_MB.MaskCompleted = True Then
            If Läuft_MB.BackColor = Color.Yellow Then Läuft_MB.BackColor = Color.White
        End If
    End Sub

    Private Sub Ende_TXT_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles Ende_TXT.MaskInputRejected
        If Ende_TXT.MaskCompleted = True Then
            If Ende_TXT.BackColor = Color.Yellow Then Ende_TXT.BackColor = Color.White
        End If
    End Sub

    Private Sub Teamname_TXT_KeyDown(sender As Object, e As KeyEventArgs) Handles Teamname_CB.KeyDown
        ' Enter with a non-empty name looks the team up in the Hunde table, not in the table of
        ' the current operation.
        If e.KeyCode = Keys.Enter And Teamname_CB.Text <> "" Then
            ' Closing first means Open does not fail when an earlier handler left the shared
            ' connection open.
            con.Close()
            con.Open()
            cmd.CommandText = "select Hundeführer, Hund from Hunde where Teamname = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Teamname", Teamname_CB.Text)
            reader = cmd.ExecuteReader
            ' If several rows share the team name, each row overwrites the boxes, so the last row
            ' read wins.
            Do While reader.Read
                Hundeführer_CB.Text = reader.Item("Hundeführer").ToString
                Hund_CB.Text = reader.Item("Hund").ToString

            Loop
            reader.Close()
            cmd.Parameters.Clear()
            con.Close()
        End If
        ' Escape clears the name together with the two values the lookup fills, so they are not
        ' left out of step.
        If e.KeyCode = Keys.Escape Then
            Teamname_CB.Text = ""
            Hundeführer_CB.Text = ""
            Hund_CB.Text = ""

        End If
    End Sub

#Region "System"
#Region "Übersicht drucken"
    Private Sub Übersicht_drucken(Befehl As String)      'Druckt eine Gesamtübersicht der kompletten Tabelle
        ' Only the command "Hunde" prints anything; any other value does nothing.
        If Befehl = "Hunde" Then
            Dim Hunde_druckuebersicht As New Hunde_drucken(Hundeübersicht_druck_DGV)
            Hunde_druckuebersicht.Print()
        End If
    End Sub

    Private Sub Hundelistedrucken_BTN_Click(sender As Object, e As EventArgs) Handles Hundelistedrucken_BTN.Click
        Übersicht_drucken("Hunde")
    End Sub

    Private Sub Läuft_LB_Click(sender As Object, e As EventArgs) Handles Läuft_LB.Click
        ' A complete mask means a time is already there, so the user must confirm before it is
        ' overwritten. Answering No leaves the old value.
        If Läuft_MB.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Läuftzeit " & Läuft_MB.Text & " überschreiben ? " & "", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' The format dd.MM.yyyy HH:mm fills the date-and-time mask; the same format is used by
            ' every stamping handler below.
            Läuft_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        Else
            Läuft_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        End If
    End Sub

    Private Sub Rückmarsch_Suchgebiet_LBL_Click(sender As Object, e As EventArgs) Handles Rückmarsch_Suchgebiet_LBL.Click
        If Rückmarsch_MB.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Rückmarschzeit " & Rückmarsch_MB.Text & " überschreiben ? " & "", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Rückmarsch_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        Else
            Rückmarsch_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        End If
    End Sub

    Private Sub Richtung_suchgebiet_LBL_Click(sender As Object, e As EventArgs) Handles Richtung_suchgebiet_LBL.Click
        If Richtung_Suchgebiet_MB.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Richtung Suchgebiet " & Richtung_Suchgebiet_MB.Text & " überschreiben ? " & "", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Richtung_Suchgebiet_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        Else
            Richtung_Suchgebiet_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        End If
    End Sub

    Private Sub Ende_LBL_Click(sender As Object, e As EventArgs) Handles Ende_LBL.Click
        If Ende_TXT.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Endzeit " & Ende_TXT.Text & " überschreiben ? " & "", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Ende_TXT.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        Else
            Ende_TXT.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        End If
    End Sub

    Private Sub suche_abeschlossen_LB_Click(sender As Object, e As EventArgs) Handles suche_abeschlossen_LB.Click
        If Sucheabgeschlossen_MB.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Suche abgeschlossen " & Sucheabgeschlossen_MB.Text & " überschreiben ? " & "", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Sucheabgeschlossen_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        Else
            Sucheabgeschlossen_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        End If
    End Sub

    Private Sub Drucken_BTN_Click(sender As Object, e As EventArgs) Handles Drucken_BTN.Click
        ' Only complete masks are copied into the print fields. A half-typed time prints as an
        ' empty value, not as mask placeholders.
        If Ende_TXT.MaskCompleted = True Then Endezeit = Ende_TXT.Text Else Endezeit = ""
        If Läuft_MB.MaskCompleted = True Then läuftzeit = Läuft_MB.Text Else läuftzeit = ""
        If Richtung_Suchgebiet_MB.MaskCompleted = True Then zumSuchgebiet = Richtung_Suchgebiet_MB.Text Else zumSuchgebiet = ""
        If Rückmarsch_MB.MaskCompleted = True Then vomSuchgebiet = Rückmarsch_MB.Text Else vomSuchgebiet = ""
        If Hund_zeigt_an_MB.MaskCompleted = True Then zeigtan = Hund_zeigt_an_MB.Text Else zeigtan = ""
        If Person_gefunden_Zeit_MB.MaskCompleted = True Then Person_gefunden = Person_gefunden_Zeit_MB.Text Else Person_gefunden = ""
        If Sucheabgeschlossen_MB.MaskCompleted = True Then Suchende = Sucheabgeschlossen_MB.Text Else Suchende = ""

        ' The job name joins team, radio call sign and the current time with underscores, for
        ' example "Hundeteam Alpha Fox1 dd_MM_yyyy HH_mm".
        Dim _Dokumenten_Name As String = "Hundeteam " & Teamname_CB.Text & " " & Funkruftxt.Text & " " & Date.Now.ToString("dd_MM_yyyy HH_mm")

        ' zudruckenRTB holds the remark text still to be printed. PrintPage cuts the printed part
        ' from it, so it must be refilled before every job.
        zudruckenRTB = Bemerkung_RTB.Text
        ' Read as a flag: an unset setting gives "False" (as text it gave "", which = True cannot convert).
        Dim _Print_Out_EGS As String = XML_Verarbeitung.XML_lesen("Standarddrucker", True)

        ' When the setting is on, the job goes straight to the printer and a short notice is shown
        ' instead of the print dialog.
        If _Print_Out_EGS = True Then
            Dim waitInfo As New Info_Dialog("Druckauftrag gestartet", Color.Black)
            waitInfo.Show()

            PrintDocument1.DocumentName = _Dokumenten_Name
            ' The page counter restarts at 1 for every job, because PrintPage prints it and then
            ' increments it.
            nummer = 1
            PrintDocument1.Print()

        Else
            Dim PrintDialog As New PrintDialog
            PrintDialog.Document = PrintDocument1
            PrintDialog.AllowSomePages = False
            ' Cancelling the dialog prints nothing and leaves the document name and page counter
            ' unchanged.
            If PrintDialog.ShowDialog = DialogResult.OK Then
                PrintDocument1.DocumentName = _Dokumenten_Name
                nummer = 1
                PrintDocument1.Print()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Drucken Seite vom PrintDialog
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PrintDocumentBrief_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Blatt gives the printable page size; it is used only for placing the footer near the
        ' bottom edge.
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        Dim g As Graphics = e.Graphics

        Dim standartschrift As New Font("Arial", 12)
        Dim randdurucken As New Font("Arial", 20, FontStyle.Regular)

        ' Data lines start at oberrand + 20 and step by 30, so the 18 lines run from y 120 to y
        ' 630, inside the frame from y 100 to 670.
        Dim oberrand As Integer = 100

        ' These two header lines sit at a fixed y of 20, above the frame.
        g.DrawString("Hundeteam " & Teamname_CB.Text, randdurucken, Brushes.Black, 115, 20)
        g.DrawString(Date.Now.ToString("dd.MM.yyyy   HH:mm:ss"), New Font("Arial", 10), Brushes.Black, 650, 20)

        g.DrawString("Einsatzstelle: " & Einsatz_CB.Text, standartschrift, Brushes.Black, 115, oberrand + 20)
        g.DrawString("Beginn: " & beginn_txt.Text, standartschrift, Brushes.Black, 115, oberrand + 50)
        g.DrawString("Richtung Suchgebiet: " & zumSuchgebiet, standartschrift, Brushes.Black, 115, oberrand + 80)
        g.DrawString("Suche läuft: " & läuftzeit, standartschrift, Brushes.Black, 115, oberrand + 110)
        g.DrawString("Hund zeigt an: " & zeigtan, standartschrift, Brushes.Black, 115, oberrand + 140)
        g.DrawString("Person gefunden: " & Person_gefunden & " / " & Person_gefunden_TXT.Text, standartschrift, Brushes.Black, 115, oberrand + 170)
        g.DrawString("Suche abgeschlossen: " & Suchende, standartschrift, Brushes.Black, 115, oberrand + 200)
        g.DrawString("Rückmarsch Suchgebiet: " & vomSuchgebiet, standartschrift, Brushes.Black, 115, oberrand + 230)
        g.DrawString("Ende: " & Endezeit, standartschrift, Brushes.Black, 115, oberrand + 260)

        g.DrawString("Kanal: " & Kanal_TXt.Text, standartschrift, Brushes.Black, 115, oberrand + 290)
        g.DrawString("Teamname: " & Teamname_CB.Text, standartschrift, Brushes.Black, 115, oberrand + 320)
        g.DrawString("Hundeführer: " & Hundeführer_CB.Text, standartschrift, Brushes.Black, 115, oberrand + 350)

        g.DrawString("1. Einsatzhelfer: " & Einsatzhelfer_CB.Text, standartschrift, Brushes.Black, 115, oberrand + 380)
        g.DrawString("2. Einsatzhelfer: " & sonstiger_Helfer_CB.Text, standartschrift, Brushes.Black, 115, oberrand + 410)

        g.DrawString("Hund: " & Hund_CB.Text, standartschrift, Brushes.Black, 115, oberrand + 440)
        g.DrawString("Hundeart: " & HundeArt_CB.Text, standartschrift, Brushes.Black, 115, oberrand + 470)
        g.DrawString("Auftrag: " & Auftrag_TXT.Text, standartschrift, Brushes.Black, 115, oberrand + 500)
        g.DrawString("Suchzone: " & Suchzone_TXT.Text, standartschrift, Brushes.Black, 115, oberrand + 530)

        ' The frame is 700 wide and 570 high. The white line then blanks part of its top edge so
        ' that the caption "Einsatz Daten", drawn 8 units higher, sits in a gap in the border.
        g.DrawRectangle(Pens.Black, 100, oberrand, 700, 570)
        g.DrawLine(Pens.White, 110, oberrand, 250, oberrand)
        g.DrawString("Einsatz Daten", standartschrift, Brushes.Black, 115, oberrand - 8)
        ' Moves the start to y 700 for the remarks block below the data frame.
        oberrand += 600

        ' An empty remark counts as Nothing here, so no remarks box is drawn when the remark is
        ' empty.
        If zudruckenRTB <> Nothing Then
            Dim printFont As Font = standartschrift
            Dim formatoflesen As New StringFormat
            ' The remarks area starts 15 below the block top and is 1000 - oberrand high, which is
            ' 300 when oberrand is 700.
            Dim druckfeldimaufpapier As New RectangleF(115, oberrand + 15, 690, 1000 - oberrand)
            ' \ is integer division, so the height is cut to a whole number of text lines and no
            ' line is half clipped. With a line height of 18, 300 \ 18 = 16 lines, giving a height
            ' of 288.
            druckfeldimaufpapier.Height = (druckfeldimaufpapier.Height \ printFont.GetHeight(e.Graphics)) * printFont.GetHeight(e.Graphics)

            Dim characters As Integer ' number of characters that can be fit into the RectangleF area

            If zudruckenRTB.Length > 0 Then
                formatoflesen.Trimming = StringTrimming.Word

                g.DrawString(zudruckenRTB, printFont, Brushes.Black, druckfeldimaufpapier, formatoflesen)
            End If
            formatoflesen.Trimming = StringTrimming.Word

            ' MeasureString fills characters with how many characters fit in the area and zeilen
            ' with how many lines they take; both use the same trimming as the drawn text.
            g.MeasureString(zudruckenRTB, printFont, druckfeldimaufpapier.Size, formatoflesen, characters, zeilen)

            ' The remarks frame grows by 20 per measured line plus 20, for example 5 lines give a
            ' height of 120.
            g.DrawRectangle(Pens.Black, 100, oberrand, 700, zeilen * 20 + 20)
            g.DrawLine(Pens.White, 110, oberrand, 230, oberrand)
            g.DrawString("Bemerkungen", standartschrift, Brushes.Black, 115, oberrand - 8)

            ' Removes the part already printed. If text is left, HasMorePages makes the framework
            ' call this handler again, which redraws the header and data block and continues with
            ' the rest of the remark.
            zudruckenRTB = zudruckenRTB.Substring(characters)
            If zudruckenRTB.Length > 0 Then
                e.HasMorePages = True
            End If
        End If
        oberrand += 190

        Dim matrix As New Matrix
        Dim myPath As New Drawing2D.GraphicsPath
        ' Builds a 30 by 40 outline with three bars reaching right from a left spine. It is drawn
        ' in red as the footer logo.
        myPath.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})

        ' The logo is placed 30 left of the left margin and 70 above the bottom of the printable
        ' area, level with the first footer line.
        matrix.Translate(PrintDocument1.DefaultPageSettings.Margins.Left - 30, Blatt.Height - 70)

        myPath.Transform(matrix)
        e.Graphics.FillPath(Brushes.Red, myPath)           ' ruft das "Logo" auf

        e.Graphics.DrawString(Funkruf.Text, New Font("Arial", 12), Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 70)
        e.Graphics.DrawString("Stand: " & Date.Now.ToString, standartschrift, Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 50)

        ' The page number is drawn before the increment, so the first page shows 1.
        e.Graphics.DrawString("Seite " & nummer.ToString, New Font("Arial", 12), Brushes.Blue, Blatt.Width - 80, Blatt.Height - 70)
        nummer += 1
    End Sub

#End Region

#Region "Hundeteam Aktionen"


    Private Sub Hund_zeigt_an_BTN_Click(sender As Object, e As EventArgs) Handles Hund_zeigt_an_BTN.Click
        ' The operation number sent with the log entry is the text of Einsatz_CB before its first
        ' colon, for example "12" from "12: Waldsuche".
        meldungen.Meldung_Funkptrotokoll_eintragen(Funkruftxt.Text, "Hunde", "Hundeteam  " & Teamname_CB.Text & "  meldet Hund zeigt an in Suchzone " & Suchzone_TXT.Text, Date.Now.ToString, Funkruf.Dispo_Kürzel, "Hunde", Split(Einsatz_CB.Text, ":").First, False, "", gesperrt_id)

        ' The time is stamped after the log entry is written. The update notice for
        ' "funkprotokoll" then goes out last, once the entry exists.
        Hund_zeigt_an_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        Funkruf.DB_Update_Senden("funkprotokoll")
    End Sub


    Private Sub Person_gefunden_BTN_Click(sender As Object, e As EventArgs) Handles Person_gefunden_BTN.Click
        ' The time is stamped before the prompt and again after the log entry, so the stored time
        ' is the one after any input dialog.
        Person_gefunden_Zeit_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")

        If Person_gefunden_TXT.Text = "" Then
            Dim state As DialogResult = MessageBox.Show("Keine Info zur gefundenen Personen angegeben." &
            vbNewLine & "Wollen Sie die Info / den Namen eingeben? = Ja" & vbNewLine & "Ohne Info übernehmen? = Nein",
            "Info zur gefundene Person eingeben ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If state = DialogResult.Yes Then
                Dim ffg As String = ""
                ' InputBox returns an empty string on Cancel, so the team is then logged with no
                ' information about the person.
                ffg = InputBox("Bitte Info / Namen der gefundenen Person eingeben", "Info / Name eingeben", ffg)
                Person_gefunden_TXT.Text = ffg
            End If
        End If

        ' The log text includes the person information and the search zone as they stand after the
        ' optional prompt.
        meldungen.Meldung_Funkptrotokoll_eintragen(Funkruftxt.Text, "Hunde", "Hundeteam  " & Teamname_CB.Text & "  meldet Person gefunden " &
                                                   Person_gefunden_TXT.Text & "  in Suchzone " & Suchzone_TXT.Text, Date.Now.ToString, Funkruf.Dispo_Kürzel, "Hunde", Split(Einsatz_CB.Text, ":").First, False, "", gesperrt_id)

        Person_gefunden_Zeit_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")

        Funkruf.DB_Update_Senden("funkprotokoll")

    End Sub

#End Region

#Region "Team löschen"
    Private Sub Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Löschen_BTN.Click
        ' Needs a selected row, since SelectedItems(0) is read directly. Sub-item 2 supplies the
        ' name shown, and the default button is No.
        Dim state As DialogResult = MessageBox.Show("Soll das ausgewählte Team " & Hundeübersicht_LV.SelectedItems(0).SubItems(2).Text & " gelöscht werden ?", "Team löschen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If state = DialogResult.Yes Then
            ' A non-empty Tag on the alarm button means an alarm is attached to this entry, and it
            ' is removed before the team row.
            If Wecker_BTN.Tag.ToString <> "" Then
                Wecker_code.Wecker_löschen(gesperrt_id, Wecker_code.Wecker_Bezeichnung("", gesperrt_id))
            End If
            'Löschen
            con.Close()
            con.Open()

            ' The table name is built from the current operation because a query parameter cannot
            ' name a table; only the ID is passed as a parameter, read from sub-item 1.
            cmd.CommandText = "delete from " & Variable.Einsatz_aktuell & "_Hunde where ID = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ID", CInt(Hundeübersicht_LV.SelectedItems(0).SubItems(1).Text))
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()
            ' After the row is gone, the delete button is disabled, the lock entry is released,
            ' and updates for "Hunde" and "Lagekarte" are sent so other views reload.
            Löschen_BTN.Enabled = False

            gesperrte_Einträge.Eintrag_löschen(gesperrt_id)
            Funkruf.DB_Update_Senden("Hunde")
            Funkruf.DB_Update_Senden("Lagekarte")


            Dim st As New Info_Dialog("Team gelöscht", Color.Green)
            st.Show()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Sets every required field to one colour; pass the highlight colour to mark them or
    ''' SystemColors.Window to reset them.
    ''' </summary>
    Private Sub Pflichtfelder_einfärben(ByRef _background As Color)
        ' Diese Sub setzt die Hintergrundfarbe bei Eingaben für Pflichtfelder in Abhängigkeit ob ausgefüllt weiß sonst _background 
        Kanal_TXt.BackColor = _background
        Teamname_CB.BackColor = _background
        Hundeführer_CB.BackColor = _background
        Einsatzhelfer_CB.BackColor = _background
        Hund_CB.BackColor = _background
        HundeArt_CB.BackColor = _background
        Einsatzstatus_CB.BackColor = _background
        Einsatz_CB.BackColor = _background
        beginn_txt.BackColor = _background

        ' On reset, Einsatz_CB gets the control colour rather than the window colour, unlike the
        ' other fields.
        If _background = SystemColors.Window Then
            Einsatz_CB.BackColor = SystemColors.Control
        End If
    End Sub

    Private Sub Einsatz_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Einsatz_CB.SelectedIndexChanged
        If Einsatz_CB.BackColor = Color.Yellow And Einsatz_CB.Text <> Nothing Then Einsatz_CB.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

#Region "Wecker.vb"
    Private Sub Wecker_BTN_Click(sender As Object, e As EventArgs) Handles Wecker_BTN.Click
        ' With an alarm already attached, the dialog opens only if Wecker_ersteller returns True
        ' for that alarm ID.
        If Wecker_BTN.Tag.ToString <> "" AndAlso Wecker_code.Wecker_ersteller(Wecker_BTN.Tag.ToString) = False Then Exit Sub

        ' The dialog receives the lock ID and the current alarm ID, which is empty when no alarm
        ' exists, and is owned by this control's form.
        Dim weckererstellen As New Wecker_anlegen(gesperrt_id, Wecker_BTN.Tag.ToString)
        weckererstellen.Show(Me)
    End Sub

    Private Sub Wecker_Alarm(ByVal _WeckerID As String, ID As String)
        'hier wird der Alarm für die jeweilige Seite aufgerufen

        If _WeckerID.Contains("Hundeübersicht") = True Then
            Wecker_code.Wecker_alarm(_WeckerID, ID, False)
        End If
    End Sub


    Private Sub Eintrag_Verweis(Verweis_Name As String, ID As String)
        'die Datenseite wird aufgefordert, auf diesen Eintrag zu verweisen
        If Verweis_Name.Contains("Hundeübersicht") = True Then
            ' The ID stands in sub-item 1; the item text is the status.
            Dim Team As ListViewItem = Hundeübersicht_LV.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = ID)
            Team.Selected = True
            ' EnsureVisible scrolls the list so the selected row can be seen.
            Team.EnsureVisible()
        End If
    End Sub
#End Region
#End Region

#Region "Laufhundeverfolgung"
    Private Sub but_GPS_Tracker_Click(sender As Object, e As EventArgs) Handles but_GPS_Tracker.Click

    End Sub

#End Region

#Region "Truppdaten als Vorlage"
    Private Sub TruppdatenAlsVorlageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TruppdatenAlsVorlageToolStripMenuItem.Click
        ' Despite its name, _Teamname holds the ID from sub-item 1 of the selected row, which is
        ' why it is converted with CInt below.
        Dim _Teamname As String = Hundeübersicht_LV.SelectedItems(0).SubItems(1).Text
        ' Neues_Team runs before the query, so the values read below are written after it and are
        ' not overwritten by it.
        Neues_Team()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Hunde where ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@ID", CInt(_Teamname))
        reader = cmd.ExecuteReader
        Do While reader.Read
            ' Selects the Einsatz_CB item whose text before the colon equals the stored operation
            ' number; if none matches, the box keeps its current text.
            For Each item As String In Einsatz_CB.Items
                If item.Split(":"c).First = reader.Item("ENR").ToString Then
                    Einsatz_CB.Text = item
                End If
            Next
            ' Only the team, crew, dog and radio fields are copied; times, task, search zone and
            ' remarks are not taken from the template.
            Teamname_CB.Text = reader.Item("Teamname").ToString
            Hundeführer_CB.Text = reader.Item("Hundeführer").ToString
            Einsatzhelfer_CB.Text = reader.Item("Einsatzhelfer").ToString
            sonstiger_Helfer_CB.Text = reader.Item("SonstigerHelfer").ToString
            Hund_CB.Text = reader.Item("Hund").ToString
            HundeArt_CB.Text = reader.Item("Hundeart").ToString
            Funkruftxt.Text = reader.Item("Funkruf").ToString
            Kanal_TXt.Text = reader.Item("Kanal").ToString

        Loop
        reader.Close()
        cmd.Parameters.Clear()
        con.Close()
    End Sub

#End Region


End Class
