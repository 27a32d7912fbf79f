' Prints a diver team's record, loads a selected team from the database into the form under an
' entry lock, and checks mandatory fields before saving or printing. Selecting a list entry takes
' or checks the lock, reads one row from the current operation's diver table and fills every
' control. The print handler reads those same controls back and lays them out page by page. Across
' its calls it shares the page counter nummer and the remaining remark text zuDruckenRTB: page-one
' content is drawn only while nummer equals 1, and later pages are produced while remark text is
' left over. speichern_DruckAbfrage sits in front of both saving and printing and only lets them
' run when the required fields are filled.
Partial Class Taucherübersicht
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Called by PrintDocument1 once per page. Each call draws the header, then the block chosen by
    ''' nummer, then remarks from page 2 on, then the footer, and finally increments nummer. Page 1
    ''' always requests another page. A later page requests one only while remark text is left.
    ''' </summary>
    Private Sub PrintDocumentBrief_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Only Blatt's Width and Height are used below, to place the footer shape, footer text and
        ' page number near the bottom edge.
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        Dim g As Graphics = e.Graphics
        Dim ft As New Font("Arial", 12)

        ' Vertical layout cursor. Each framed box is drawn relative to it, and it is then advanced
        ' past the box, so the order of the blocks decides their position.
        Dim posY As Integer = 100
        Dim einstiegzeit1 As String = ""
        Dim ausstiegzeit1 As String = ""
        Dim einstiegzeit2 As String = ""
        Dim ausstiegzeit2 As String = ""
        Dim einstiegzeit3 As String = ""
        Dim ausstiegzeit3 As String = ""
        Dim Anfangzeit As String = ""
        Dim Zielzeit As String = ""
        Dim Endezeit As String = ""

        ' A masked time box contributes its text only when the mask is fully filled, so a
        ' half-typed time prints as blank.
        If Anfangzeit_TXt.MaskCompleted Then
            Anfangzeit = Anfangzeit_TXt.Text
        Else
            Anfangzeit = ""
        End If
        If Ziel_Zeit_TXT.MaskCompleted Then
            Zielzeit = Ziel_Zeit_TXT.Text
        Else
            Zielzeit = ""
        End If
        If Ende_Zeit_TXT.MaskCompleted Then
            Endezeit = Ende_Zeit_TXT.Text
        Else
            Endezeit = ""
        End If
        If E1_einstiegZeit_MB.MaskCompleted Then
            einstiegzeit1 = E1_einstiegZeit_MB.Text
        Else
            einstiegzeit1 = ""
        End If
        If E1_AussteigZeit_MB.MaskCompleted Then
            ausstiegzeit1 = E1_AussteigZeit_MB.Text
        Else
            ausstiegzeit1 = ""
        End If
        If E2_einstiegZeit_MB.MaskCompleted Then
            einstiegzeit2 = E2_einstiegZeit_MB.Text
        Else
            einstiegzeit2 = ""
        End If
        If E2_AussteigZeit_MB.MaskCompleted Then
            ausstiegzeit2 = E2_AussteigZeit_MB.Text
        Else
            ausstiegzeit2 = ""
        End If
        If ST_einstiegZeit_MB.MaskCompleted Then
            einstiegzeit3 = ST_einstiegZeit_MB.Text
        Else
            einstiegzeit3 = ""
        End If
        If ST_AussteigZeit_MB.MaskCompleted Then
            ausstiegzeit3 = ST_AussteigZeit_MB.Text
        Else
            ausstiegzeit3 = ""
        End If

        ' Drawn on every page: the team name as the title and the time of printing at the top
        ' right.
        g.DrawString("Tauchtrupp " + Teamname_TXT.Text, New Font("Arial", 20, FontStyle.Regular), Brushes.Black, 115, 20)
        g.DrawString(System.DateTime.Now.ToString("dd.MM.yyyy   HH:mm:ss"), New Font("Arial", 10), Brushes.Black, 650, 20)
        ' Page 1 trace: the data frame spans posY 100 to 600, and posY += 530 gives 630. The diver
        ' 1 frame spans 630 to 890, and posY then becomes 900. Because nummer is still 1, the
        ' remark block below is skipped on this page.
        If nummer = 1 Then
            g.DrawString("Einsatzstelle: " + Einsatz_CB.Text, ft, Brushes.Black, 115, posY + 20)
            g.DrawString("Beginn: " + beginn_txt.Text, ft, Brushes.Black, 115, posY + 50)
            g.DrawString("Anfang: " + Anfangzeit, ft, Brushes.Black, 115, posY + 80)
            g.DrawString("Ziel erreicht: " + Zielzeit, ft, Brushes.Black, 115, posY + 110)
            g.DrawString("Ende: " + Endezeit, ft, Brushes.Black, 115, posY + 140)
            g.DrawString("Fahrzeug: " + Funkruf_CB.Text, ft, Brushes.Black, 115, posY + 170)
            g.DrawString("Boot: " + Sicherrungsboot_CB.Text, ft, Brushes.Black, 115, posY + 200)
            g.DrawString("Kanal: " + Kanal_Txt.Text, ft, Brushes.Black, 115, posY + 230)
            g.DrawString("Gewässer: " + Gewässer_txt.Text, ft, Brushes.Black, 115, posY + 260)
            g.DrawString("Aufgabe: " + Aufgabe_TXT.Text, ft, Brushes.Black, 115, posY + 290)
            g.DrawString("Taucheinsatzführer: " + Taucheinsatzführer_CB.Text, ft, Brushes.Black, 115, posY + 320)
            g.DrawString("Lufttemperatur: " + Lufttemperatur_TXT.Text, ft, Brushes.Black, 115, posY + 350)
            g.DrawString("Wassertemperatur: " + Wassertemperatur_TXT.Text, ft, Brushes.Black, 115, posY + 380)
            g.DrawString("Strömung: " + Strömung_TXT.Text, ft, Brushes.Black, 115, posY + 410)
            g.DrawString("Tauchtiefe: " + Tauchtiefe_TXT.Text, ft, Brushes.Black, 115, posY + 440)
            g.DrawString("Einsatzstatus: " + Einsatzstatus_CB.Text, ft, Brushes.Black, 115, posY + 470)
            g.DrawRectangle(Pens.Black, 100, posY, 700, 500)
            ' A white line over the top border behind the caption leaves a gap. The caption, drawn
            ' 8 units above the border, then sits in the frame like a group box title. The line's
            ' length is matched to the caption width.
            g.DrawLine(Pens.White, 110, posY, 270, posY)
            g.DrawString("Taucheinsatz Daten", ft, Brushes.Black, 115, posY - 8)
            posY += 530
            g.DrawString("Taucher 1: " + Einsatztaucher1_CB.Text, ft, Brushes.Black, 115, posY + 20)
            g.DrawString("Signalmann: " + Signalmann1_CB.Text, ft, Brushes.Black, 115, posY + 50)
            g.DrawString("Bar: " + Bar1_CB.Text, ft, Brushes.Black, 115, posY + 80)
            g.DrawString("Tauchgerätegröße: " + Tauchgerätegröße1_TXT.Text, ft, Brushes.Black, 115, posY + 110)
            g.DrawString("Einsatzende Druck: " + E1_Ende_Txt.Text, ft, Brushes.Black, 115, posY + 140)
            g.DrawString("Einstieg: " + einstiegzeit1, ft, Brushes.Black, 115, posY + 170)
            g.DrawString("Ausstieg: " + ausstiegzeit1, ft, Brushes.Black, 115, posY + 200)
            g.DrawString("Trupp im Wasser seit: " + Timer1_LBL.Text, ft, Brushes.Black, 115, posY + 230)
            g.DrawRectangle(Pens.Black, 100, posY, 700, 260)
            g.DrawLine(Pens.White, 110, posY, 195, posY)
            g.DrawString("Taucher 1", ft, Brushes.Black, 115, posY - 8)
            posY += 270
            ' Forces a second page, because diver 2 and the safety diver are printed only when
            ' nummer is 2.
            e.HasMorePages = True
        End If
        ' Page 2 starts again at posY 100. Diver 2 spans 100 to 360 and posY becomes 370. The
        ' safety diver spans 370 to 630 and posY becomes 660, which is where the remarks begin.
        If nummer = 2 Then
            g.DrawString("Taucher 2: " + Einsatztaucher2_CB.Text, ft, Brushes.Black, 115, posY + 20)
            g.DrawString("Signalmann: " + Signalmann2_CB.Text, ft, Brushes.Black, 115, posY + 50)
            g.DrawString("Bar: " + Bar2_CB.Text, ft, Brushes.Black, 115, posY + 80)
            g.DrawString("Tauchgerätegröße: " + Tauchgerätegröße2_TXT.Text, ft, Brushes.Black, 115, posY + 110)
            g.DrawString("Einsatzende Druck: " + E2_Ende_Txt.Text, ft, Brushes.Black, 115, posY + 140)
            g.DrawString("Einstieg: " + einstiegzeit2, ft, Brushes.Black, 115, posY + 170)
            g.DrawString("Ausstieg: " + ausstiegzeit2, ft, Brushes.Black, 115, posY + 200)
            g.DrawString("Trupp im Wasser seit: " + Timer2_LBL.Text, ft, Brushes.Black, 115, posY + 230)
            g.DrawRectangle(Pens.Black, 100, posY, 700, 260)
            g.DrawLine(Pens.White, 110, posY, 195, posY)
            g.DrawString("Taucher 2", ft, Brushes.Black, 115, posY - 8)
            posY += 270
            g.DrawString("Sicherungstaucher: " + Sicherungstaucher_CB.Text, ft, Brushes.Black, 115, posY + 20)
            g.DrawString("Signalmann: " + Signalmann3_CB.Text, ft, Brushes.Black, 115, posY + 50)
            g.DrawString("Bar: " + Bar3_CB.Text, ft, Brushes.Black, 115, posY + 80)
            g.DrawString("Tauchgerätegröße: " + Tauchgerätegröße3_TXT.Text, ft, Brushes.Black, 115, posY + 110)
            g.DrawString("Einsatzende Druck: " + ST_Ende_Txt.Text, ft, Brushes.Black, 115, posY + 140)
            g.DrawString("Einstieg: " + einstiegzeit3, ft, Brushes.Black, 115, posY + 170)
            g.DrawString("Ausstieg: " + ausstiegzeit3, ft, Brushes.Black, 115, posY + 200)
            g.DrawString("Trupp im Wasser seit: " + Timer3_LBL.Text, ft, Brushes.Black, 115, posY + 230)
            g.DrawRectangle(Pens.Black, 100, posY, 700, 260)
            g.DrawLine(Pens.White, 110, posY, 270, posY)
            g.DrawString("Sicherungstaucher", ft, Brushes.Black, 115, posY - 8)
            posY += 290
        End If

        ' Remarks are printed from page 2 onward. On page 3 and later neither block above is
        ' drawn, so posY stays at 100 and the remarks get almost the whole page.
        If nummer > 1 Then
            ' For a VB string, = Nothing is also true for an empty string, so empty remarks skip
            ' the whole block and no frame is drawn.
            If Not (zuDruckenRTB = Nothing) Then

                'need to adjust rectangle to make string check the height
                Dim charFit As Integer
                Dim boxFormat As StringFormat = New StringFormat
                Dim ToDraw As Font = ft
                Dim boxsize As RectangleF

                ' Space left above the bottom limit of 1060. On page 2 this is 1060 - 660 = 400,
                ' and on a later page it is 1060 - 100 = 960.
                Dim restplatz As Integer = 1060 - posY
                boxsize = New RectangleF(115, posY + 15, 690, restplatz)


                ' Height is cut down to a whole number of text lines so that the last line is not
                ' half clipped. For example, with a line height of 18 the 400 becomes 22 lines,
                ' which is 396.
                boxsize.Height = (boxsize.Height \ ToDraw.GetHeight(e.Graphics)) * ToDraw.GetHeight(e.Graphics)
                If zuDruckenRTB.Length > 0 Then
                    boxFormat.Trimming = StringTrimming.Word
                    ' Word trimming ends the drawn text at a word boundary when the box is full.
                    g.DrawString(zuDruckenRTB, ToDraw, Brushes.Black, boxsize, boxFormat)
                End If
                boxFormat.Trimming = StringTrimming.Word
                ' Measures with the same box and format as the drawing. It returns how many
                ' characters fit (charFit) and how many lines were filled (zeilen), and both are
                ' used below.
                g.MeasureString(zuDruckenRTB, ToDraw, boxsize.Size, boxFormat, charFit, zeilen)

                ' The frame height assumes about 20 units per line plus 20 units of padding. For
                ' example, 5 lines give a frame 120 units tall.
                g.DrawRectangle(Pens.Black, 100, posY, 700, zeilen * 20 + 20)
                g.DrawLine(Pens.White, 110, posY, 230, posY)
                g.DrawString("Bemerkungen", ft, Brushes.Black, 115, posY - 8)
                ' Drops the part just printed. The rest stays in zuDruckenRTB for the next
                ' PrintPage call, which starts at the top of a fresh page.
                zuDruckenRTB = zuDruckenRTB.Substring(charFit)

                If zuDruckenRTB.Length > 0 Then
                    e.HasMorePages = True
                End If
            End If
        End If

        'unten
        posY += 200

        'Pfeil ergänzen
        Dim matrix As New Drawing2D.Matrix()
        ' Outline of a comb shape, 30 wide and 40 high, with three prongs opening to the right. It
        ' is filled in red in the page footer.
        Dim graphicspath As New Drawing2D.GraphicsPath()

        graphicspath.AddPolygon(New Point() {New Point(0, 0),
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
        New Point(0, 40)})


        ' Moves the shape 30 units left of the left margin and 70 units above the bottom of Blatt,
        ' level with the footer text drawn to its right.
        matrix.Translate(PrintDocument1.DefaultPageSettings.Margins.Left - 30, Blatt.Height - 70)


        graphicspath.Transform(matrix)
        e.Graphics.FillPath(Brushes.Red, graphicspath)

        ' Footer: the text of Funkruf and the current time, placed just right of the shape. The
        ' page number goes at the bottom right.
        e.Graphics.DrawString(Funkruf.Text, New Font("Arial", 12), Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 70)
        e.Graphics.DrawString("Stand: " & System.DateTime.Now.ToString, ft, Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 50)

        'Seitenzahl unten ergänzen
        e.Graphics.DrawString("Seite " & nummer.ToString(), New Font("Arial", 12), Brushes.Blue, Blatt.Width - 80, Blatt.Height - 70)
        ' Advancing the counter here is what makes the next PrintPage call draw the following
        ' page's content.
        nummer += 1
        g = Nothing
    End Sub

    ''' <summary>
    ''' Once a status is chosen, the red mandatory-field highlight is cleared. The matching time box
    ''' is then stamped with the current date and time, but only if its mask is not yet complete, so
    ''' a time that was already entered is kept.
    ''' </summary>
    Private Sub Einsatzstatus_CB_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Einsatzstatus_CB.SelectedIndexChanged

        ' For strings, <> Nothing is true only when the text is not empty.
        If Einsatzstatus_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Einsatzstatus_CB.Text <> Nothing Then
            Einsatzstatus_CB.BackColor = Funkruf.Pflichtfeldbackground

        End If

        If Einsatzstatus_CB.Text <> "" Then
            If Einsatzstatus_CB.SelectedItem.ToString = "Anfang" And Anfangzeit_TXt.MaskCompleted = False Then
                Anfangzeit_TXt.Text = System.DateTime.Now.ToString("dd.MM.yyyy HH:mm")

            End If
            If Einsatzstatus_CB.SelectedItem.ToString = "Ziel erreicht" And Ziel_Zeit_TXT.MaskCompleted = False Then
                Ziel_Zeit_TXT.Text = System.DateTime.Now.ToString("dd.MM.yyyy HH:mm")

            End If
            If Einsatzstatus_CB.SelectedItem.ToString = "Einsatz Ende" And Ende_Zeit_TXT.MaskCompleted = False Then
                Ende_Zeit_TXT.Text = System.DateTime.Now.ToString("dd.MM.yyyy HH:mm")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the red highlight set by speichern_DruckAbfrage as soon as an operation with text is
    ''' selected.
    ''' </summary>
    Private Sub EinsatzCB_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Einsatz_CB.SelectedIndexChanged

        If Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Einsatz_CB.Text <> Nothing Then
            Einsatz_CB.BackColor = Funkruf.Pflichtfeldbackground

        End If
    End Sub

    ''' <summary>
    ''' Acts only when exactly one row is selected; any other selection count clears the form
    ''' through leeren(). It releases the lock held for the previous entry, builds the lock key,
    ''' checks who holds the lock, sets up the buttons and then reloads the row from the database.
    ''' </summary>
    Private Sub Taucher_Übersicht_LV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Taucher_Übersicht_LV.SelectedIndexChanged
        If Taucher_Übersicht_LV.SelectedItems.Count = 1 Then
            'Objekt freigeben
            If gesperrt_status = False And gesperrt_id <> "" Then
                gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
                gesperrt_id = ""
            End If

            ' The lock key is this control's name followed by the ID in the second column, so the
            ' same ID in another control gets a separate key.
            gesperrt_id = Me.Name.ToString + Taucher_Übersicht_LV.SelectedItems(0).SubItems(1).Text

            ' ist_Eintrag_gesperrt returns the name of the lock holder, or an empty string when
            ' the entry is free.
            If gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id) = "" Then
                gesperrt_status = False
                gesperrt_Name = ""
            Else
                gesperrt_status = True
                gesperrt_Name = gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id)

            End If
            ' is_wecker_active returns an empty string when no alarm exists. Otherwise its value
            ' is kept in the button's Tag, and the caption changes to the edit wording.
            If Wecker_code.is_wecker_active(gesperrt_id) = "" Then
                Wecker_BTN.Text = "Wecker" & vbNewLine & "eintragen"
                Wecker_BTN.Tag = ""
            Else
                Wecker_BTN.Text = "Wecker" & vbNewLine & "ändern"
                Wecker_BTN.Tag = Wecker_code.is_wecker_active(gesperrt_id)
            End If


            Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)

            ' A free entry is opened for editing and the lock is taken at once. Deleting is
            ' allowed only when Funkruf.angemeldet is True. A locked entry is still loaded for
            ' viewing, but the alarm button is disabled and the user is told who holds it.
            If gesperrt_status = False Then
                Neu_BTN.BackColor = SystemColors.Control
                speichern_BTN.BackColor = Color.Red
                speichern_BTN.Enabled = True
                Speichermodus = "speichern"
                If Funkruf.angemeldet = True Then
                    Löschen_BTN.Enabled = True
                Else
                    Löschen_BTN.Enabled = False
                End If
                Wecker_BTN.Enabled = True
                'nur, falls Änderungsrecht besteht
                'Sperre setzen
                gesperrte_Einträge.Sperre_setzen(gesperrt_id)

            Else
                Wecker_BTN.Enabled = False
                MessageBox.Show("Ausgewählter Trupp bereits durch " + gesperrt_Name + " geöffnet." + Chr(13) + Chr(10) + "Es können keine Änderungen vorgenommen werden.",
                            "Ausgewählte Team bereits geöffnet",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation,
                            MessageBoxDefaultButton.Button1)

            End If

            ' These run before the record query, so any list they fill is ready when the stored
            ' values are assigned below.
            Einsätze_Fahrzeuge_laden()
            Helfer_laden()

            'aus CMD Verbindung
            con.Close()
            'Neu: CMD aufbauen
            con.Open()

            ' The table name is built from Variable.Einsatz_aktuell plus "_Taucher". CLng throws
            ' on a non-numeric ID cell before any query is sent.
            cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Taucher where ID = " & CLng(Taucher_Übersicht_LV.SelectedItems(0).SubItems(1).Text)


            reader = cmd.ExecuteReader
            ' Every row that is read overwrites the controls, so if several rows matched, the last
            ' row's values would remain.
            While reader.Read

                'Bugfix 23
                For Each obj As String In Einsatz_CB.Items
                    ' Items are compared by the part before the first colon. For example, the item
                    ' "12:Hafen" matches an ENR of 12, and the full item text is then shown.
                    If obj.Split(":")(0) = reader.Item("ENR").ToString Then
                        Einsatz_CB.Text = obj
                    End If
                Next

                beginn_txt.Text = reader.Item("beginn").ToString
                Funkruf_CB.Text = reader.Item("Funkruf").ToString
                Sicherrungsboot_CB.Text = reader.Item("Boot").ToString

                Kanal_Txt.Text = reader.Item("Kanal").ToString


                Gewässer_txt.Text = reader.Item("Gewässer").ToString
                Aufgabe_TXT.Text = reader.Item("Aufgabe").ToString
                Teamname_TXT.Text = reader.Item("Truppname").ToString


                Taucheinsatzführer_CB.Text = reader.Item("Taucheinsatzführer").ToString
                Lufttemperatur_TXT.Text = reader.Item("Lufttemperatur").ToString
                Wassertemperatur_TXT.Text = reader.Item("Wassertemperatur").ToString
                Strömung_TXT.Text = reader.Item("Strömung").ToString
                Tauchtiefe_TXT.Text = reader.Item("Tauchtiefe").ToString

                ' The time boxes are filled later in this loop, so stored times replace anything
                ' the status handler may have stamped while the status was being set.
                Einsatzstatus_CB.Text = reader.Item("Einsatzstatus").ToString
                Bemerkungen_RTB.Text = reader.Item("Bemerkung").ToString
                Einsatztaucher1_CB.Text = reader.Item("Et1Name").ToString
                Signalmann1_CB.Text = reader.Item("ET1Signalmann").ToString
                Bar1_CB.Text = reader.Item("ET1Bar").ToString
                Tauchgerätegröße1_TXT.Text = reader.Item("ET1Tauchgerät").ToString
                geplante_Tauchdauer1_TXT.Text = reader.Item("ET1Tauchdauer").ToString

                ' Only the values "einstieg" and "ausstieg" select a radio button. Any other
                ' stored value leaves both buttons as they were.
                If reader.Item("ET1STatus").ToString = "einstieg" Then
                    E1_einstieg_RB.Checked = True
                ElseIf reader.Item("ET1STatus").ToString = "ausstieg" Then
                    E1_ausstieg_RB.Checked = True
                End If

                E1_einstiegZeit_MB.Text = reader.Item("ET1Einstiegszeit").ToString
                E1_AussteigZeit_MB.Text = reader.Item("ET1Ausstiegszeit").ToString
                E1_Ende_Txt.Text = reader.Item("ET1Druckende").ToString

                'ET2
                Einsatztaucher2_CB.Text = reader.Item("Et2Name").ToString
                Signalmann2_CB.Text = reader.Item("ET2Signalmann").ToString
                Bar2_CB.Text = reader.Item("ET2Bar").ToString
                Tauchgerätegröße2_TXT.Text = reader.Item("ET2Tauchgerät").ToString
                geplante_Tauchdauer2_TXT.Text = reader.Item("ET2Tauchdauer").ToString

                If reader.Item("ET2STatus").ToString = "einstieg" Then
                    E2_einstieg_RB.Checked = True
                ElseIf reader.Item("ET2STatus").ToString = "ausstieg" Then
                    E2_ausstieg_RB.Checked = True
                End If

                E2_einstiegZeit_MB.Text = reader.Item("ET2Einstiegszeit").ToString
                E2_AussteigZeit_MB.Text = reader.Item("ET2Ausstiegszeit").ToString
                E2_Ende_Txt.Text = reader.Item("ET2Druckende").ToString

                'ST
                Sicherungstaucher_CB.Text = reader.Item("STName").ToString
                Signalmann3_CB.Text = reader.Item("STSignalmann").ToString
                Bar3_CB.Text = reader.Item("STBar").ToString
                Tauchgerätegröße3_TXT.Text = reader.Item("STTauchgerät").ToString
                geplante_Tauchdauer3_TXT.Text = reader.Item("STTauchdauer").ToString

                If reader.Item("STSTatus").ToString = "einstieg" Then
                    ST_einstieg_RB.Checked = True
                ElseIf reader.Item("STSTatus").ToString = "ausstieg" Then
                    ST_ausstieg_RB.Checked = True
                End If

                ST_einstiegZeit_MB.Text = reader.Item("STEinstiegszeit").ToString
                ST_AussteigZeit_MB.Text = reader.Item("STAusstiegszeit").ToString
                ST_Ende_Txt.Text = reader.Item("STDruckende").ToString

                'Zusammenfassung
                Anfangzeit_TXt.Text = reader.Item("Anfang").ToString
                Ziel_Zeit_TXT.Text = reader.Item("Zielerreicht").ToString
                Ende_Zeit_TXT.Text = reader.Item("Ende").ToString

                ' Holds the status as it was loaded, separate from whatever the user selects
                ' afterwards.
                alter_Einsatzstatus = reader.Item("Einsatzstatus").ToString

            End While

            'CMD beenden
            con.Close()
            reader.Close()

            ' The panel is enabled for locked entries too; the lock only changes the buttons.
            Einsatzdaten_PNL.Enabled = True

            Timer1_LBL.BackColor = Color.Black
            Timer2_LBL.BackColor = Color.Black
            Timer3_LBL.BackColor = Color.Black

            Update_aktiv = False

        Else
            leeren()
        End If

    End Sub

    ''' <summary>
    ''' Checks the mandatory fields first. When all of them are filled, an Aktion of "Speichern"
    ''' saves, and any other value prints. When one is missing, nothing is saved or printed, and
    ''' each empty field is marked red.
    ''' </summary>
    Private Sub speichern_DruckAbfrage(Aktion As String)
        'Pflichtfelder nicht befüllt

        If Einsatz_CB.Text = "" Or beginn_txt.MaskCompleted = False Or Funkruf_CB.Text = "" Or Kanal_Txt.Text = "" Or Teamname_TXT.Text = "" Or Taucheinsatzführer_CB.Text = "" Or Einsatztaucher1_CB.Text = "" Or Bar1_CB.Text = "" Or Tauchgerätegröße1_TXT.Text = "" Then

            ' The dialog is shown without blocking, and the method then only colours the empty
            ' fields and returns.
            Dim dlg As New Info_Dialog("Eingaben überprüfen", Color.Red)
            dlg.Show()
            If Einsatz_CB.Text = "" Then
                Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If

            If beginn_txt.MaskCompleted = False Then
                beginn_txt.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If

            If Funkruf_CB.Text = "" Then
                Funkruf_CB.BackColor = Funkruf.Pflichtfeldhinweisrot

            End If
            If Kanal_Txt.Text = "" Then
                Kanal_Txt.BackColor = Funkruf.Pflichtfeldhinweisrot

            End If
            If Teamname_TXT.Text = "" Then
                Teamname_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot

            End If
            If Taucheinsatzführer_CB.Text = "" Then
                Taucheinsatzführer_CB.BackColor = Funkruf.Pflichtfeldhinweisrot

            End If
            If Einsatztaucher1_CB.Text = "" Then
                Einsatztaucher1_CB.BackColor = Funkruf.Pflichtfeldhinweisrot

            End If
            If Bar1_CB.Text = "" Then
                Bar1_CB.BackColor = Funkruf.Pflichtfeldhinweisrot

            End If
            If Tauchgerätegröße1_TXT.Text = "" Then
                Tauchgerätegröße1_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot

            End If
            ' An empty status is marked red but does not appear in the condition above, so it
            ' never blocks saving or printing by itself.
            If Einsatzstatus_CB.Text = "" Then
                Einsatzstatus_CB.BackColor = Funkruf.Pflichtfeldhinweisrot

            End If

        Else
            'Pflichtfelder befüllt

            If Aktion = "Speichern" Then
                speichern()
            Else
                drucken()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Saving goes through the same mandatory-field check as printing.
    ''' </summary>
    Private Sub speichern_BTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles speichern_BTN.Click
        speichern_DruckAbfrage("Speichern")
    End Sub

End Class
