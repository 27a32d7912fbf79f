' Prints, clears, creates and saves breathing-apparatus team records in this control, and also
' drives its elapsed-time label, emergency button and list menu. neuer_Trupp reserves the next
' Trupp_ID in speichern_BTN.Tag, sets speichernmodus to "neu" and pauses overview refreshes
' through Update_aktiv. speichern reads the stored stage and stamps the stage times. It then
' inserts or updates the row in the per-incident table named Einsatz_aktuell & "_Atemschutz" and
' writes radio-log entries for a changed stage. leeren then resets the form, releases the record
' lock and lets refreshes run again. All database work shares the fields con, cmd and reader,
' which are opened and closed around each step.
Imports System.ComponentModel
Imports System.Drawing.Printing

Partial Public Class Atemschutzüberwachung
    Inherits System.Windows.Forms.UserControl

#Region "PrintDocument"
    ''' <summary>
    ''' Draws one printed page and is called once per page. nummer counts the pages and must be 1
    ''' when a job starts, or the data blocks are never drawn. zuDruckenRTB holds the remarks not
    ''' yet printed and is shortened after each page. HasMorePages asks for another call only while
    ''' text remains, so a job without remarks ends after page 1.
    ''' </summary>
    Private Sub PrintDocumentBrief_PrintPage(sender As Object, e As PrintPageEventArgs) Handles m_PrintDoc.PrintPage
        mehrfachverwendet.Druckseite(e)
        Dim grafik As Graphics = e.Graphics
        Dim Schriftart_Standard As New System.Drawing.Font("Arial", 12)
        Dim hoehe As Integer = 100

        ' The time boxes are masked, so a partly filled mask prints as an empty value instead of a
        ' half-typed time.
        Dim anfangszeit1 As String = ""
        If (Anfangzeit_TXt.MaskCompleted = True) Then
            anfangszeit1 = Anfangzeit_TXt.Text
        Else
            anfangszeit1 = ""
        End If

        Dim zielzeit1 As String = ""
        If (Ziel_Zeit_TXT.MaskCompleted = True) Then
            zielzeit1 = Ziel_Zeit_TXT.Text
        Else
            zielzeit1 = ""
        End If

        Dim Rückmarschzeit1 As String = ""
        If (Rückmarsch_Zeit_TXT.MaskCompleted = True) Then
            Rückmarschzeit1 = Rückmarsch_Zeit_TXT.Text
        Else
            Rückmarschzeit1 = ""
        End If

        Dim EndeZeit1 As String = ""
        If (Ende_Zeit_TXT.MaskCompleted = True) Then
            EndeZeit1 = Ende_Zeit_TXT.Text
        Else
            EndeZeit1 = ""
        End If



        grafik.DrawString("Atemschutztrupp " & Teamname_TXT.Text, New System.Drawing.Font("Arial", 20, FontStyle.Regular), Brushes.Black, 115, 20)

        grafik.DrawString(DateTime.Now.ToString("dd.MM.yyyy   HH:mm:ss"), New System.Drawing.Font("Arial", 10), Brushes.Black, 650, 20)

        ' Only page 1 carries the incident data and the three member blocks. Later pages hold only
        ' the remarks that overflowed, plus the footer.
        If nummer = 1 Then
            grafik.DrawString("Einsatzstelle: " & Einsatz_CB.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 20)
            grafik.DrawString("Beginn: " & beginn_txt.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 50)
            grafik.DrawString("Anfang: " & anfangszeit1, Schriftart_Standard, Brushes.Black, 115, hoehe + 80)
            grafik.DrawString("Ziel erreicht: " & zielzeit1, Schriftart_Standard, Brushes.Black, 115, hoehe + 110)
            grafik.DrawString("Rückmarsch: " & Rückmarschzeit1, Schriftart_Standard, Brushes.Black, 115, hoehe + 140)
            grafik.DrawString("Ende: " & EndeZeit1, Schriftart_Standard, Brushes.Black, 115, hoehe + 170)

            grafik.DrawString("Trupp: " & Teamname_TXT.Text & " ( " & Trupp_txt.Text & " )", Schriftart_Standard, Brushes.Black, 115, hoehe + 200)
            grafik.DrawString("Fahrzeug: " & Funkruftxt.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 230)
            grafik.DrawString("Kanal: " & Kanal_Txt.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 260)
            grafik.DrawString("Einsatzziel: " & einsatzziel_TXT.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 290)
            grafik.DrawString("Aufgabe: " & Aufgabe_TXT.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 320)
            grafik.DrawString("Druck: " & Bar_CB.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 350)

            ' Each block's frame has its top edge on the heading line. The white line erases the
            ' frame behind the heading text, and the heading sits at hoehe - 8 so the title
            ' appears set into a gap in the border.
            grafik.DrawRectangle(Pens.Black, 100, hoehe, 700, 370)
            grafik.DrawLine(Pens.White, 110, hoehe, 310, hoehe)
            grafik.DrawString("Atemschutzeinsatz Daten", Schriftart_Standard, Brushes.Black, 115, hoehe - 8)
            ' The data block is 370 high plus a 20 gap, and each member block adds 170 plus 20.
            ' Traced: hoehe goes 100 → 490 → 680 → 870 → 1060.
            hoehe = hoehe + 390

            grafik.DrawString("Name: " & Name_TF_CB.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 20)
            grafik.DrawString("Anfangsdruck: " & TF_Anfang_TXT.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 50)
            grafik.DrawString("Ziel erreicht Druck: " & TF_Ziel_Txt.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 80)
            grafik.DrawString("Rückmarsch Druck: " & TF_Rück_Txt.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 110)
            grafik.DrawString("Einsatzende Druck: " & TF_Ende_Txt.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 140)
            grafik.DrawRectangle(Pens.Black, 100, hoehe, 700, 170)
            grafik.DrawLine(Pens.White, 110, hoehe, 220, hoehe)
            grafik.DrawString("Truppführer", Schriftart_Standard, Brushes.Black, 115, hoehe - 8)
            hoehe = hoehe + 190

            grafik.DrawString("Name: " & Name_TM1_CB.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 20)
            grafik.DrawString("Anfangsdruck: " & TM1_Anfang_TXT.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 50)
            grafik.DrawString("Ziel erreicht Druck: " & TM1_Ziel_Txt.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 80)
            grafik.DrawString("Rückmarsch Druck: " & TM1_Rück_Txt.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 110)
            grafik.DrawString("Einsatzende Druck: " & TM1_Ende_Txt.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 140)
            grafik.DrawRectangle(Pens.Black, 100, hoehe, 700, 170)
            grafik.DrawLine(Pens.White, 110, hoehe, 225, hoehe)
            grafik.DrawString("Truppmann 1", Schriftart_Standard, Brushes.Black, 115, hoehe - 8)
            hoehe = hoehe + 190

            grafik.DrawString("Name: " & Name_TM2_CB.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 20)
            grafik.DrawString("Anfangsdruck: " & TM2_Anfang_TXT.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 50)
            grafik.DrawString("Ziel erreicht Druck: " & TM2_Ziel_Txt.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 80)
            grafik.DrawString("Rückmarsch Druck: " & Tm2_Rück_Txt.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 110)
            grafik.DrawString("Einsatzende Druck: " & TM2_Ende_Txt.Text, Schriftart_Standard, Brushes.Black, 115, hoehe + 140)
            grafik.DrawRectangle(Pens.Black, 100, hoehe, 700, 170)
            grafik.DrawLine(Pens.White, 110, hoehe, 225, hoehe)
            grafik.DrawString("Truppmann 2", Schriftart_Standard, Brushes.Black, 115, hoehe - 8)
            hoehe = hoehe + 190


        End If
        ' Comparing a String with = Nothing is also true for "", so empty remarks skip this block
        ' entirely and never request a further page.
        If Not zuDruckenRTB = Nothing Then
            Dim printFont As System.Drawing.Font = Schriftart_Standard
            Dim stringformat = New StringFormat()
            ' The remarks box runs from just below hoehe down to y = 1060. On page 1 hoehe is
            ' already 1060, so the box has height 0 and nothing is drawn; charFitted stays 0, the
            ' whole text stays pending and HasMorePages moves it to page 2, where hoehe is 100 and
            ' the box is 960 high.
            Dim rect = New RectangleF(115, hoehe + 15, 690, 1060 - hoehe)
            ' Trims the box to a whole number of text lines so the last line is not cut through.
            ' For example, if one line were 19 units high, 960 would shrink to 50 lines, or 950.
            rect.Height = (rect.Height \ printFont.GetHeight(e.Graphics)) * printFont.GetHeight(e.Graphics)
            Dim charFitted As Integer
            If rect.Height > 0 Then
                If zuDruckenRTB.Length > 0 Then
                    stringformat.Trimming = StringTrimming.Word
                    e.Graphics.DrawString(zuDruckenRTB, printFont, Brushes.Black, rect, stringformat)
                End If
                stringformat.Trimming = StringTrimming.Word
                ' Uses the same box and trimming as the DrawString above, so the counts match what
                ' was drawn. charFitted says how much text to drop, and zeilen sizes the frame at
                ' 20 per line plus 20.
                e.Graphics.MeasureString(zuDruckenRTB, printFont, rect.Size, stringformat, charFitted, zeilen)
                e.Graphics.DrawRectangle(Pens.Black, 100, hoehe, 700, zeilen * 20 + 20)
                e.Graphics.DrawLine(Pens.White, 110, hoehe, 230, hoehe)
                e.Graphics.DrawString("Bemerkungen", Schriftart_Standard, Brushes.Black, 115, hoehe - 8)
            End If
            ' Removes the printed part; the rest waits for the next PrintPage call, which starts
            ' at hoehe 100 because nummer is no longer 1.
            zuDruckenRTB = zuDruckenRTB.Substring(charFitted)
            If zuDruckenRTB.Length > 0 Then
                e.HasMorePages = True
            End If
        End If
        hoehe = hoehe + 190

        Dim matrix As New Drawing2D.Matrix() ' 3x3 Matrix
        Dim graphicsPath As New Drawing2D.GraphicsPath()

        ' The footer appears on every page. It is an E-shaped red outline 30 wide and 40 high,
        ' shifted to 30 left of the left margin and 70 above the paper's bottom edge, followed by
        ' Funkruf.Text and a timestamp.
        graphicsPath.AddPolygon(New Point() {
                                New Point(0, 0),
                                New Point(30, 0),
                                New Point(30, 8),
                                New Point(8, 8),
                                New Point(8, 16),
                                New Point(30, 16),
                                New Point(30, 24),
                                New Point(8, 24),
                                New Point(8, 32),
                                New Point(30, 32),
                                New Point(30, 40),
                                New Point(0, 40)
                            })
        matrix.Translate(
                         m_PrintDoc.DefaultPageSettings.Margins.Left - 30,
                        m_PrintDoc.DefaultPageSettings.PaperSize.Height - 70
                        )
        graphicsPath.Transform(matrix)

        e.Graphics.FillPath(Brushes.Red, graphicsPath)

        e.Graphics.DrawString(Funkruf.Text,
                        New Font("Arial", 12), Brushes.Black,
                        m_PrintDoc.DefaultPageSettings.Margins.Left + 15,
                        m_PrintDoc.DefaultPageSettings.PaperSize.Height - 70
                        )

        e.Graphics.DrawString("Stand: " & DateTime.Now.ToString(),
                        Schriftart_Standard, Brushes.Black,
                        m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_PrintDoc.DefaultPageSettings.PaperSize.Height - 50
                         )

        ' Prints the page number, then advances nummer so the next call knows it is not the first
        ' page.
        e.Graphics.DrawString("Seite " & nummer.ToString(),
                       New Font("Arial", 12), Brushes.Blue,
                       m_PrintDoc.DefaultPageSettings.PaperSize.Width - 80, m_PrintDoc.DefaultPageSettings.PaperSize.Height - 70
                       )
        nummer += 1

        grafik = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' The confirmation defaults to No (Button2), so pressing Enter keeps the data. A failure while
    ''' clearing is logged, and it is shown to the user only when Funkruf.debug is on.
    ''' </summary>
    Private Sub Felderleeren_Click(sender As Object, e As EventArgs) Handles Felder_leeren_BTN.Click
        Dim result As DialogResult = MessageBox.Show("Sollen alle Felder geleert werden?", "Alle Felder leeren ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then

            Try
                leeren()

                Dim Info_Dialog1 As Info_Dialog = New Info_Dialog("Alle Felder wurden geleert", Color.Black)
                Info_Dialog1.Show()

            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

                If Funkruf.debug = True Then
                    MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """")
                End If

            End Try

        End If
    End Sub
    ''' <summary>
    ''' Puts the control back into its idle state and ends any edit session. The entry panel and the
    ''' save, print, emergency and delete buttons are disabled, Neu is highlighted red,
    ''' speichernmodus is emptied, the record lock is released and overview refreshes are allowed
    ''' again.
    ''' </summary>
    Private Sub leeren()
        Dim FarbeweissundSchwarz As Color = SystemColors.Window
        Pflichtfelder_einfärben(FarbeweissundSchwarz)

        Einsatzdaten_PNL.Enabled = False

        Timer_LBL.BackColor = Color.Tan

        ' The low-pressure warning panels take the control's own background, which hides any
        ' warning colour.
        niedrigster_Anfang_Druck__Hinweis_PN.BackColor = Me.BackColor
        niedrigster_Ziel_Druck__Hinweis_PN.BackColor = Me.BackColor
        niedrigster_Rück_Druck__Hinweis_PN.BackColor = Me.BackColor

        TM1_Anfang_TXT.BackColor = SystemColors.Window
        TM2_Anfang_TXT.BackColor = SystemColors.Window
        TF_Anfang_TXT.BackColor = SystemColors.Window
        TM1_Ziel_Txt.BackColor = SystemColors.Window
        TM2_Ziel_Txt.BackColor = SystemColors.Window
        TF_Ziel_Txt.BackColor = SystemColors.Window
        TM1_Rück_Txt.BackColor = SystemColors.Window
        Tm2_Rück_Txt.BackColor = SystemColors.Window
        TF_Rück_Txt.BackColor = SystemColors.Window
        TM1_Ende_Txt.BackColor = SystemColors.Window
        TM2_Ende_Txt.BackColor = SystemColors.Window
        TF_Ende_Txt.BackColor = SystemColors.Window
        Einsatz_CB.Text = Nothing
        beginn_txt.Text = ""
        Trupp_txt.Text = Nothing
        einsatzziel_TXT.Text = Nothing
        Kanal_Txt.Text = Nothing
        Funkruftxt.Text = Nothing
        Aufgabe_TXT.Text = Nothing
        Bar_CB.Text = Nothing
        Teamname_TXT.Text = Nothing

        In_Bereitstellung_RB.Checked = False
        Anfang_RB.Checked = False
        Ziel_Erreicht_RB.Checked = False
        Rückmarsch_RB.Checked = False
        Einsatzende_RB.Checked = False

        speichern_BTN.Enabled = False
        Atemschutzüberwachung_drucken_BTN.Enabled = False
        Atemschutz_notfall_BTN.Enabled = False
        speichern_BTN.BackColor = SystemColors.Window
        Neu_BTN.BackColor = Color.Red
        Löschen_BTN.Enabled = False

        Anfangzeit_TXt.Text = ""
        Ziel_Zeit_TXT.Text = ""
        Rückmarsch_Zeit_TXT.Text = ""
        Ende_Zeit_TXT.Text = ""


        Bemerkungen_RTB.Text = Nothing
        Name_TF_CB.Text = Nothing
        TF_Anfang_TXT.Text = ""
        TF_Ziel_Txt.Text = ""
        TF_Rück_Txt.Text = ""
        TF_Ende_Txt.Text = ""

        Name_TM1_CB.Text = Nothing
        TM1_Anfang_TXT.Text = ""
        TM1_Ziel_Txt.Text = ""
        TM1_Rück_Txt.Text = ""
        TM1_Ende_Txt.Text = ""

        Name_TM2_CB.Text = Nothing
        TM2_Anfang_TXT.Text = ""
        TM2_Ziel_Txt.Text = ""
        Tm2_Rück_Txt.Text = ""
        TM2_Ende_Txt.Text = ""

        niedrigster_Anfang_Druck_TXT.Text = Nothing
        niedrigster_Ziel_Druck_TXT.Text = Nothing
        niedrigster_Rück_Druck_TXT.Text = Nothing

        speichernmodus = ""

        ' The lock is removed only while gesperrt_status is False, but gesperrt_id is cleared in
        ' every case, so a later clear cannot release the old record again.
        If gesperrt_status = False Then
            gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
        End If
        gesperrt_id = ""

        ' Refreshes of the overview run again. If one was skipped while editing
        ' (ignoriertes_Update), the overview is reloaded once now and the flag is reset.
        Update_aktiv = True

        If ignoriertes_Update = True Then
            AGTübersicht_Laden()
            ignoriertes_Update = False
        End If

    End Sub
    Private Sub Speichern_BTN_Click(sender As Object, e As EventArgs) Handles speichern_BTN.Click
        ' Saving goes through speichern_Drucken_Abfrage with "Speichern" rather than calling
        ' speichern directly.
        speichern_Drucken_Abfrage("Speichern")
    End Sub
    ''' <summary>
    ''' Expects speichern_BTN.Tag to hold the team's Trupp_ID. speichernmodus "neu" selects an
    ''' insert, and any other value selects an update of that id.
    ''' </summary>
    Private Sub speichern()
        ' The stored Richtung is read in lower case. For a new team no row exists, so the
        ' capitalised default survives into alte_richtung; it then matches none of the lowercase
        ' checks below, and the first save logs whichever stage is checked.
        Dim richtung As String = "Bereitstellung"
        con.Close()
        con.Open()
        ' Trupp_ID is appended directly to the query, and the table name is built from the current
        ' incident.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Atemschutz where Trupp_ID = " & speichern_BTN.Tag.ToString
        reader = cmd.ExecuteReader
        While reader.Read
            richtung = reader("Richtung").ToString.ToLower
        End While
        con.Close()
        ' The stored stage, kept for the log rows below once richtung takes the new one.
        Dim alte_richtung As String = richtung

        ' The checked radio button sets the new stage. For Anfang, Ziel erreicht and Rückmarsch,
        ' the lowest pressure for that stage is refreshed on screen. For every stage except
        ' Bereitstellung, an incomplete time box is filled with the current time as "dd.MM.yyyy
        ' HH:mm". With no button checked, richtung keeps the stored lowercased value.
        If In_Bereitstellung_RB.Checked = True Then
            richtung = "Bereitstellung"
        ElseIf Anfang_RB.Checked = True Then
            niedrigster_Anfang_Druck_TXT.Text = kleinster_druck("anfang", True).ToString
            If Not Anfangzeit_TXt.MaskCompleted = True Then
                Anfangzeit_TXt.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
            End If
            richtung = "Anfang"
        ElseIf Ziel_Erreicht_RB.Checked = True Then
            niedrigster_Ziel_Druck_TXT.Text = kleinster_druck("Ziel erreicht", True).ToString
            If Not Ziel_Zeit_TXT.MaskCompleted = True Then
                Ziel_Zeit_TXT.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
            End If
            richtung = "Ziel erreicht"
        ElseIf Rückmarsch_RB.Checked = True Then
            niedrigster_Rück_Druck_TXT.Text = kleinster_druck("rückmarsch", True).ToString
            If Not Rückmarsch_Zeit_TXT.MaskCompleted = True Then
                Rückmarsch_Zeit_TXT.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
            End If
            richtung = "Rückmarsch"
        ElseIf Einsatzende_RB.Checked = True Then
            If Not Ende_Zeit_TXT.MaskCompleted = True Then
                Ende_Zeit_TXT.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
            End If
            richtung = "Einsatz Ende"
        End If

        ' Copies the four times into the class fields used for the parameters; an incomplete mask
        ' becomes "".
        If (Anfangzeit_TXt.MaskCompleted = True) Then
            Anfangzeit = Anfangzeit_TXt.Text
        Else
            Anfangzeit = ""
        End If

        If (Ziel_Zeit_TXT.MaskCompleted = True) Then
            Zielzeit = Ziel_Zeit_TXT.Text
        Else
            Zielzeit = ""
        End If

        If (Rückmarsch_Zeit_TXT.MaskCompleted = True) Then
            Rückmarschzeit = Rückmarsch_Zeit_TXT.Text
        Else
            Rückmarschzeit = ""
        End If

        If (Ende_Zeit_TXT.MaskCompleted = True) Then
            EndeZeit = Ende_Zeit_TXT.Text
        Else
            EndeZeit = ""
        End If
        con.Close()
        con.Open()

        ' The lowest pressure is computed for the stage being saved, lowercased, for example "ziel
        ' erreicht" or "einsatz ende".
        Dim druckWert As String = kleinster_druck(richtung.ToLower, True).ToString
        cmd.Parameters.Clear()
        ' Only the text before the first colon is stored; for example, "12: Brand" is saved as
        ' "12".
        cmd.Parameters.AddWithValue("@Einsatz", Einsatz_CB.Text.Split(":").First)
        cmd.Parameters.AddWithValue("@Trupp", Trupp_txt.Text)
        cmd.Parameters.AddWithValue("@Kanal", Kanal_Txt.Text)
        cmd.Parameters.AddWithValue("@Beginn", beginn_txt.Text)
        cmd.Parameters.AddWithValue("@Truppfuehrer", Name_TF_CB.Text)
        cmd.Parameters.AddWithValue("@TFAnfangsdruck", TF_Anfang_TXT.Text)
        cmd.Parameters.AddWithValue("@TFZiel", TF_Ziel_Txt.Text)
        cmd.Parameters.AddWithValue("@TFRueckmarsch", TF_Rück_Txt.Text)
        cmd.Parameters.AddWithValue("@TFEnde", TF_Ende_Txt.Text)
        cmd.Parameters.AddWithValue("@Truppmann1", Name_TM1_CB.Text)
        cmd.Parameters.AddWithValue("@TM1Anfangsdruck", TM1_Anfang_TXT.Text)
        cmd.Parameters.AddWithValue("@TM1Ziel", TM1_Ziel_Txt.Text)
        cmd.Parameters.AddWithValue("@TM1Rueckmarsch", TM1_Rück_Txt.Text)
        cmd.Parameters.AddWithValue("@TM1Ende", TM1_Ende_Txt.Text)
        cmd.Parameters.AddWithValue("@Truppmann2", Name_TM2_CB.Text)
        cmd.Parameters.AddWithValue("@TM2Anfangsdruck", TM2_Anfang_TXT.Text)
        cmd.Parameters.AddWithValue("@TM2Ziel", TM2_Ziel_Txt.Text)
        cmd.Parameters.AddWithValue("@TM2Rueckmarsch", Tm2_Rück_Txt.Text)
        cmd.Parameters.AddWithValue("@TM2Ende", TM2_Ende_Txt.Text)
        cmd.Parameters.AddWithValue("@Bemerkung", Bemerkungen_RTB.Text)
        cmd.Parameters.AddWithValue("@Richtung", richtung)
        cmd.Parameters.AddWithValue("@niedrigsterWert", druckWert)
        cmd.Parameters.AddWithValue("@Fahrzeug", Funkruftxt.Text)
        cmd.Parameters.AddWithValue("@AnfangZeit", Anfangzeit.ToString)
        cmd.Parameters.AddWithValue("@ZielZeit", Zielzeit.ToString)
        cmd.Parameters.AddWithValue("@Rueckzeit", Rückmarschzeit.ToString)
        cmd.Parameters.AddWithValue("@EndeZeit", EndeZeit.ToString)
        cmd.Parameters.AddWithValue("@Aufgabe", Aufgabe_TXT.Text)
        cmd.Parameters.AddWithValue("@Einsatzziel", einsatzziel_TXT.Text)
        cmd.Parameters.AddWithValue("@Teamname", Teamname_TXT.Text)
        cmd.Parameters.AddWithValue("@Bar", Bar_CB.Text)

        If speichernmodus = "neu" Then
            ' Trupp_ID comes from the button Tag as a quoted literal, and every other column comes
            ' from the parameters set above.
            cmd.CommandText = "insert into " & Einsatz_aktuell & "_Atemschutz (Trupp_ID, Einsatz, Trupp, Kanal, Beginn, Truppführer, TFAnfangsdruck, TFZiel, TFRückmarsch, TFEnde, Truppmann1, TM1Anfangsdruck, TM1Ziel, TM1Rückmarsch, TM1Ende, Truppmann2, TM2Anfangsdruck, TM2Ziel, TM2Rückmarsch, TM2Ende, Bemerkung, Richtung, niedrigsterWert, Fahrzeug, AnfangZeit, ZielZeit, Rückzeit, EndeZeit, Aufgabe, Einsatzziel, Teamname, Bar) values (" & "'" & speichern_BTN.Tag.ToString & "', " & "@Einsatz, @Trupp, @Kanal, @Beginn, @Truppfuehrer, @TFAnfangsdruck, @TFZiel, @TFRueckmarsch, @TFEnde, @Truppmann1, @TM1Anfangsdruck, @TM1Ziel, @TM1Rueckmarsch, @TM1Ende, @Truppmann2, @TM2Anfangsdruck, @TM2Ziel, @TM2Rueckmarsch, @TM2Ende, @Bemerkung, @Richtung, @niedrigsterWert, @Fahrzeug, @AnfangZeit, @ZielZeit, @Rueckzeit, @EndeZeit, @Aufgabe, @Einsatzziel, @Teamname, @Bar)"

            cmd.ExecuteNonQuery()
        Else
            cmd.CommandText = "update " & Einsatz_aktuell & "_Atemschutz set Einsatz = @Einsatz, " & " Trupp = @Trupp, Kanal = @Kanal, Beginn = @Beginn, " & " Truppführer = @Truppfuehrer, " & " TFAnfangsdruck = @TFAnfangsdruck, " & " TFZiel = @TFZiel, " & " TFRückmarsch = @TFRueckmarsch, " & " TFEnde = @TFEnde, Truppmann1 = @Truppmann1, TM1Anfangsdruck = @TM1Anfangsdruck, TM1Ziel = @TM1Ziel, TM1Rückmarsch = @TM1Rueckmarsch, TM1Ende = @TM1Ende, Truppmann2 = @Truppmann2, TM2Anfangsdruck = @TM2Anfangsdruck, TM2Ziel = @TM2Ziel, TM2Rückmarsch = @TM2Rueckmarsch, TM2Ende = @TM2Ende, Bemerkung = @Bemerkung, Richtung = @Richtung, " & " niedrigsterWert = @niedrigsterWert, " & " Fahrzeug = @Fahrzeug, " & " AnfangZeit = @AnfangZeit, " & " ZielZeit = @ZielZeit, " & " Rückzeit = @Rueckzeit, " & " EndeZeit = @EndeZeit, " & " Aufgabe = @Aufgabe, " & " Einsatzziel = @Einsatzziel, " & " Teamname = @Teamname, " & " Bar = @Bar where Trupp_ID = " & speichern_BTN.Tag.ToString

            cmd.ExecuteNonQuery()
        End If
        cmd.Parameters.Clear()
        ' After an insert, gesperrt_id becomes the control's Name followed by the highest
        ' Trupp_ID, which for a table whose highest id is 8 ends in "8". This value goes to
        ' DB_insert and serves as the log reference below.
        If speichernmodus = "neu" Then
            con.Close()
            con.Open()
            cmd.CommandText = "select max(Trupp_ID) from " & Einsatz_aktuell & "_Atemschutz"
            gesperrt_id = Me.Name & CStr(cmd.ExecuteScalar)
            con.Close()
            DB_insert(gesperrt_id)
        End If
        con.Close()

        ' A log entry is written only when the checked stage differs from the stored one, so
        ' saving again at the same stage adds no entry.
        If In_Bereitstellung_RB.Checked = True And alte_richtung <> "bereitstellung" Then
            Eintrag_funkprotokoll("Bereitstellung", gesperrt_id)
        End If
        If Anfang_RB.Checked = True And alte_richtung <> "anfang" Then
            Eintrag_funkprotokoll("Einsatzbeginn", gesperrt_id)
        End If
        If Ziel_Erreicht_RB.Checked = True And alte_richtung <> "ziel erreicht" Then
            Eintrag_funkprotokoll("Einsatzziel an", gesperrt_id)
        End If
        If Rückmarsch_RB.Checked = True And alte_richtung <> "rückmarsch" Then
            Eintrag_funkprotokoll("Rückmarsch", gesperrt_id)
        End If
        If Einsatzende_RB.Checked = True And alte_richtung <> "einsatz ende" Then
            Eintrag_funkprotokoll("Einsatzende", gesperrt_id)
        End If
        speichernmodus = "vorhanden"
        ' The form is reset after saving. DB_Update_Senden is then called for both the team
        ' overview and the radio log.
        leeren()
        Dim Info_Dialog As Info_Dialog = New Info_Dialog("Atemschutzüberwachung erfolgreich gespeichert", Color.Green)
        Info_Dialog.Show()

        Funkruf.DB_Update_Senden("atemschutzüberwachung")
        Funkruf.DB_Update_Senden("funkprotokoll")

    End Sub
    ''' <summary>
    ''' Writes one radio-log entry with the text "Atemschutztrupp  &lt;Trupp&gt; &lt;Teamname&gt;
    ''' &lt;Meldung&gt;". The sender is Funkruftxt, and the vehicle number is looked up from that
    ''' same call sign. Verweis ties the entry to the team record.
    ''' </summary>
    Private Sub Eintrag_funkprotokoll(Meldung As String, Verweis As String)
        meldungen.Meldung_Funkptrotokoll_eintragen(Funkruftxt.Text, "ASÜ", "Atemschutztrupp  " & Trupp_txt.Text & " " & Teamname_TXT.Text & " " & Meldung, DateTime.Now.ToString, Funkruf.Dispo_Kürzel, "Atemschutzüberwachung", Fahrzeuge.get_FZ_ENR_from_Funkruf(Funkruftxt.Text), False, "", Verweis)
    End Sub
    Private Sub Neu_BTN_Click(sender As Object, e As EventArgs) Handles Neu_BTN.Click
        neuer_Trupp()
    End Sub

    ''' <summary>
    ''' Starts a new team entry. The form is cleared first, then the incident, vehicle and helper
    ''' lists are loaded and the required fields are coloured. Update_aktiv stays False until
    ''' leeren, so the overview does not refresh under the user.
    ''' </summary>
    Private Sub neuer_Trupp()
        leeren()
        Neu_BTN.BackColor = SystemColors.Control
        speichern_BTN.BackColor = Color.Red

        beginn_txt.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")

        Wecker_BTN.Enabled = False

        Einsätze_FZ_laden()

        Helfer_laden()

        Dim textFarbe As Color = Funkruf.Pflichtfeldbackground

        Pflichtfelder_einfärben(textFarbe)


        Try

            con.Close()
            con.Open()

            ' Reserves the next id as the highest Trupp_ID plus 1; for example, a highest id of 7
            ' gives 8. In an empty table, max returns DBNull, CInt throws an InvalidCastException
            ' and the Tag becomes 0. Only that exception is handled here.
            cmd.CommandText = "select max(Trupp_ID) from " & Einsatz_aktuell & "_Atemschutz"
            speichern_BTN.Tag = CInt(cmd.ExecuteScalar) + 1

            con.Close()

        Catch especial As InvalidCastException

            speichern_BTN.Tag = 0

        End Try

        speichern_BTN.Enabled = True
        Atemschutzüberwachung_drucken_BTN.Enabled = True
        Einsatzdaten_PNL.Enabled = True

        Timer_LBL.BackColor = Color.Black
        speichernmodus = "neu"

        Update_aktiv = False
    End Sub
    ''' <summary>
    ''' Shows the team's elapsed time: from the start time to the end time once one is complete,
    ''' otherwise to the current time.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim endzeit, startzeit As DateTime
        If Ende_Zeit_TXT.MaskCompleted = True Then
            endzeit = Ende_Zeit_TXT.Text
        Else
            endzeit = DateTime.Now
        End If

        If DateTime.TryParse(Anfangzeit_TXt.Text, startzeit) = True Then
            Dim differenz As TimeSpan = endzeit - startzeit
            ' Hours, Minutes and Seconds are joined unpadded, such as "1:5:9". CDate turns this
            ' into a time value that the label shows in padded form, such as 01:05:09. Whole days
            ' drop out, because Hours only gives the 0–23 part.
            Timer_LBL.Text = CDate(differenz.Hours.ToString & ":" & differenz.Minutes.ToString & ":" & differenz.Seconds.ToString)
        Else
            ' A start time that cannot be parsed shows as zero.
            Timer_LBL.Text = "00:00:00"
        End If
    End Sub

    ''' <summary>
    ''' Flags the team selected in the overview; SubItems(5) of the row holds its Trupp_ID. The note
    ''' is added only to the remarks box and reaches the database with the next save. The log text
    ''' and reference come from the editor fields and gesperrt_id, not from the selected row.
    ''' </summary>
    Private Sub Atemschutz_notfall_BTN_Click(sender As Object, e As EventArgs) Handles Atemschutz_notfall_BTN.Click
        If AGT_Übersicht_LV.SelectedItems.Count = 0 Then
            Dim Info_Dialog1 As Info_Dialog = New Info_Dialog("Erst Atemschutztrupp auswählen!", Color.Red)
            Info_Dialog1.Show()
            Exit Sub
        End If

        con.Close()
        con.Open()
        cmd.CommandText = "update " & Einsatz_aktuell & "_Atemschutz set Atemschutznotfall = '-1' where Trupp_ID = " & AGT_Übersicht_LV.SelectedItems(0).SubItems(5).Text
        cmd.ExecuteNonQuery()
        con.Close()
        If Bemerkungen_RTB.Text = "" Then
            Bemerkungen_RTB.Text = "Atemschutznotfall " & DateTime.Now
        Else
            Bemerkungen_RTB.Text = Bemerkungen_RTB.Text + vbNewLine & "Atemschutznotfall " & DateTime.Now
        End If

        meldungen.Meldung_Funkptrotokoll_eintragen(Funkruftxt.Text, "ASÜ", "Atemschutztrupp " & Trupp_txt.Text & " " & Teamname_TXT.Text & " meldet Atemschutznotfall", DateTime.Now.ToString, Funkruf.Dispo_Kürzel, "Atemschutzüberwachung", Einsatz_CB.Text.Split(":").First, False, "", gesperrt_id)
        Funkruf.DB_Update_Senden("funkprotokoll")
        Funkruf.DB_Update_Senden("atemschutzüberwachung")

    End Sub

    ''' <summary>
    ''' Runs before the overview's context menu opens, and shows the emergency acknowledgement only
    ''' for a selected team.
    ''' </summary>
    Private Sub AGT_Strip_Opening(sender As Object, e As CancelEventArgs) Handles AGT_Strip.Opening
        ' Mono opens the attached menu on a right click into an empty part of the list, which has
        ' cleared the selection; without a selected row the menu stays closed.
        If AGT_Übersicht_LV.SelectedItems.Count = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' The selected row's SubItems(1) names the team in the menu text.
        AtemschnotfallToolStripMenuItem.Text = "Atemschutznotfall von " & AGT_Übersicht_LV.SelectedItems(0).SubItems(1).Text & " quittieren"
    End Sub

End Class
