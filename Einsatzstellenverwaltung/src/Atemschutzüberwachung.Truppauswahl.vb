' Loads, locks and validates Trupp entries on this control. Clicking a Trupp in AGT_Übersicht_LV
' first releases the lock this control held, then tries to lock the new entry and loads its row
' from the current operation's _Atemschutz table into the form. It then fills the lowest pressure
' of each phase through kleinster_druck. Saving and printing go through one shared check that
' colors missing mandatory fields and calls speichern or drucken only when nothing is missing. The
' fields gesperrt_id, gesperrt_status and gesperrt_Name carry the lock state from one selection to
' the next.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Partial Public Class Atemschutzüberwachung
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Set to 1 before every print job in drucken; not read elsewhere in this file.
    ''' </summary>
    Dim nummer As Integer
    ''' <summary>
    ''' Reader for the Trupp query in the MouseUp handler, closed there after its read loop.
    ''' </summary>
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Lock key built from the control's Name followed by the Trupp_ID of the selected list item;
    ''' it also serves as the key for Wecker_code.is_wecker_active.
    ''' </summary>
    Dim gesperrt_id As String
    ''' <summary>
    ''' True when the selected entry was already locked by someone else, False when this control set
    ''' the lock itself. The next selection removes the lock only in the False case, so a lock held
    ''' by another user is never removed from here.
    ''' </summary>
    Dim gesperrt_status As Boolean
    ''' <summary>
    ''' Holder name returned by ist_Eintrag_gesperrt, shown in the read-only warning.
    ''' </summary>
    Dim gesperrt_Name As String
    Dim EndeZeit As String

    ''' <summary>
    ''' Removes only the yellow "missing" mark that speichern_Drucken_Abfrage sets, and only once
    ''' the field has text. Other colors stay.
    ''' </summary>
    Private Sub TM1_Rück_Txt_TextChanged(sender As Object, e As EventArgs) Handles TM1_Rück_Txt.TextChanged
        If TM1_Rück_Txt.BackColor = Color.Yellow And TM1_Rück_Txt.Text <> vbNullString Then
            TM1_Rück_Txt.BackColor = SystemColors.Window
        End If
    End Sub
    ''' <summary>
    ''' Returns the lowest filled pressure of one phase as text, or "" when no field of that phase
    ''' is filled (also for "gesamt" and unknown phases). With show True it colors every field
    ''' holding that value orange. Example: "ziel erreicht" with TF 150, TM1 120 and TM2 empty
    ''' builds {TF:150, TM1:120}, returns "120" and turns TM1_Ziel_Txt orange.
    ''' </summary>
    Private Function kleinster_druck(ByVal position As String, Optional show As Boolean = True) As String
        ' Each Text value is implicitly converted to Integer on Add, so non-numeric text raises an
        ' InvalidCastException.
        Dim Drücke As New Dictionary(Of Control, Integer)
        Dim kleinsterdruck As String = Nothing
        ' All twelve pressure fields are reset on every call, even with show False. This wipes
        ' earlier orange and yellow marks, which is why MouseUp makes its show True call last.
        TF_Anfang_TXT.BackColor = SystemColors.Window
        TM1_Anfang_TXT.BackColor = SystemColors.Window
        TM2_Anfang_TXT.BackColor = SystemColors.Window
        TF_Ziel_Txt.BackColor = SystemColors.Window
        TM1_Ziel_Txt.BackColor = SystemColors.Window
        TM2_Ziel_Txt.BackColor = SystemColors.Window
        TF_Rück_Txt.BackColor = SystemColors.Window
        TM1_Rück_Txt.BackColor = SystemColors.Window
        Tm2_Rück_Txt.BackColor = SystemColors.Window
        TF_Ende_Txt.BackColor = SystemColors.Window
        TM1_Ende_Txt.BackColor = SystemColors.Window
        TM2_Ende_Txt.BackColor = SystemColors.Window
        Select Case position
            ' "bereitstellung" reads the same Anfang fields as "anfang".
            Case "anfang", "bereitstellung"
                If TF_Anfang_TXT.Text <> vbNullString Then Drücke.Add(TF_Anfang_TXT, TF_Anfang_TXT.Text)
                If TM1_Anfang_TXT.Text <> vbNullString Then Drücke.Add(TM1_Anfang_TXT, TM1_Anfang_TXT.Text)
                If TM2_Anfang_TXT.Text <> vbNullString Then Drücke.Add(TM2_Anfang_TXT, TM2_Anfang_TXT.Text)
            Case "rückmarsch"
                If TF_Rück_Txt.Text <> vbNullString Then Drücke.Add(TF_Rück_Txt, TF_Rück_Txt.Text)
                If TM1_Rück_Txt.Text <> vbNullString Then Drücke.Add(TM1_Rück_Txt, TM1_Rück_Txt.Text)
                If Tm2_Rück_Txt.Text <> vbNullString Then Drücke.Add(Tm2_Rück_Txt, Tm2_Rück_Txt.Text)
            Case "ziel erreicht"
                If TF_Ziel_Txt.Text <> vbNullString Then Drücke.Add(TF_Ziel_Txt, TF_Ziel_Txt.Text)
                If TM1_Ziel_Txt.Text <> vbNullString Then Drücke.Add(TM1_Ziel_Txt, TM1_Ziel_Txt.Text)
                If TM2_Ziel_Txt.Text <> vbNullString Then Drücke.Add(TM2_Ziel_Txt, TM2_Ziel_Txt.Text)
            Case "einsatz ende"
                If TF_Ende_Txt.Text <> vbNullString Then Drücke.Add(TF_Ende_Txt, TF_Ende_Txt.Text)
                If TM1_Ende_Txt.Text <> vbNullString Then Drücke.Add(TM1_Ende_Txt, TM1_Ende_Txt.Text)
                If TM2_Ende_Txt.Text <> vbNullString Then Drücke.Add(TM2_Ende_Txt, TM2_Ende_Txt.Text)
            Case "gesamt"
        End Select
        ' Min compares Integers, so 90 is lower than 120, whereas string order would put "120"
        ' first.
        If Drücke.Values.Count > 0 Then
            kleinsterdruck = Drücke.Values.Min.ToString()
        Else
            kleinsterdruck = ""
        End If
        If show Then
            For Each _Pair As Control In Drücke.Keys
                ' The match compares field text with the converted minimum. Ties therefore
                ' highlight every field with that value, but a field typed as "0120" converts to
                ' 120 and no longer equals "120".
                If _Pair.Text = kleinsterdruck Then
                    _Pair.BackColor = Color.Orange
                End If
            Next
        End If
        Return kleinsterdruck
    End Function
    ''' <summary>
    ''' On a single selection this builds the context menu, handles the lock and loads the entry
    ''' with its lowest pressures; otherwise it empties the form.
    ''' </summary>
    Private Sub AGT_Übersicht_LV_MouseUp(sender As Object, e As MouseEventArgs) Handles AGT_Übersicht_LV.MouseUp
        ' The menu is detached first, so a click that fits neither case below shows no context
        ' menu.
        AGT_Übersicht_LV.ContextMenuStrip = Nothing

        If AGT_Übersicht_LV.Items.Count > 0 And AGT_Übersicht_LV.SelectedItems.Count = 1 Then
            ' A red second column marks a Trupp with an emergency. On a right-click AGT_Strip is
            ' attached, and in this branch the Else part runs: it enables the emergency item and
            ' hides the template item.
            If AGT_Übersicht_LV.FocusedItem.SubItems(1).BackColor = Color.Red Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    AGT_Übersicht_LV.ContextMenuStrip = AGT_Strip
                    If AGT_Übersicht_LV.FocusedItem.SubItems(1).BackColor = Color.Red = False Then
                        AtemschnotfallToolStripMenuItem.Visible = True
                        AtemschnotfallToolStripMenuItem.Enabled = False
                        AtemschnotfallToolStripMenuItem.ToolTipText = "Kein Atemschutznotfall eingetragen!"
                        TruppdatenAlsVorlageToolStripMenuItem.Visible = False
                    Else
                        AtemschnotfallToolStripMenuItem.Enabled = True
                        AtemschnotfallToolStripMenuItem.Visible = True
                        AtemschnotfallToolStripMenuItem.ToolTipText = ""
                        TruppdatenAlsVorlageToolStripMenuItem.Visible = False
                    End If
                End If
            End If
            ' This is checked after the red case, so a finished Trupp that is also red ends up
            ' with the emergency item hidden and the template item shown.
            If AGT_Übersicht_LV.SelectedItems(0).SubItems(0).Text = "Einsatz Ende" Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    AGT_Übersicht_LV.ContextMenuStrip = AGT_Strip
                    TruppdatenAlsVorlageToolStripMenuItem.Visible = True
                    AtemschnotfallToolStripMenuItem.Visible = False
                End If
            End If
            Dim pos As String = ""
            Pflichtfelder_einfärben(My.Forms.Funkruf.Pflichtfeldbackground)
            'Prüfen, ob ein Trupp gerade bearbeitet wird. Ggf. Sperre aufheben.
            If gesperrt_status = False And gesperrt_id <> "" Then
                'Vorherigen Eintrag wieder freigeben
                gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
                gesperrt_id = ""
            End If
            'Eintrag sperren vorbereiten:
            gesperrt_id = Me.Name.ToString & AGT_Übersicht_LV.SelectedItems(0).SubItems(5).Text
            'Wurde der neu ausgewählte Eintrag bereits gesperrt?
            If gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id) = "" Then
                gesperrt_status = False
                gesperrt_Name = ""
            Else
                gesperrt_status = True
                gesperrt_Name = gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id)
            End If
            ' Free entry: editing is enabled, the save button is tagged with the Trupp_ID and the
            ' mode is set to "vorhanden". Delete is allowed only when Funkruf.angemeldet is set,
            ' and the lock is set last.
            If gesperrt_status = False Then
                Neu_BTN.BackColor = SystemColors.Control
                speichern_BTN.BackColor = Color.Red
                speichern_BTN.Enabled = True
                speichern_BTN.Tag = AGT_Übersicht_LV.SelectedItems(0).SubItems(5).Text
                speichernmodus = "vorhanden"
                Atemschutz_notfall_BTN.Enabled = True
                Wecker_BTN.Enabled = True
                If My.Forms.Funkruf.angemeldet Then
                    Löschen_BTN.Enabled = True
                Else
                    Löschen_BTN.Enabled = False
                End If
                'Eintrag sperren:
                gesperrte_Einträge.Sperre_setzen(gesperrt_id)
            Else
                ' Locked by someone else: the data are still loaded below for viewing, but saving,
                ' the emergency button and the alarm button are disabled.
                Atemschutz_notfall_BTN.Enabled = False
                speichern_BTN.Enabled = False
                Wecker_BTN.Enabled = False
                MessageBox.Show("Ausgewählter Trupp bereits durch " & gesperrt_Name & " geöffnet." & vbCrLf & "Es können keine Änderungen vorgenommen werden.", "Ausgewählter Trupp bereits geöffnet", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If
            Einsätze_FZ_laden()
            Helfer_laden()

            ' The connection is closed before Open because OleDbConnection.Open throws when the
            ' connection is already open.
            con.Close()
            con.Open()
            ' The table name comes from the current operation. The Trupp_ID is bound as a
            ' positional "?" parameter; OleDb binds these by order, hence the Clear before adding.
            cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Atemschutz where Trupp_ID = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", AGT_Übersicht_LV.SelectedItems(0).SubItems(5).Text)
            reader = cmd.ExecuteReader
            ' If several rows share the Trupp_ID, each one overwrites the fields, so the last row
            ' read wins.
            While reader.Read() = True
                ' Selects the item whose text before the first ":" equals the stored Einsatz,
                ' using whatever Einsatz_CB.Items holds after Einsätze_FZ_laden. If nothing
                ' matches, Einsatz_CB keeps its previous text.
                For Each _einsatz As String In Einsatz_CB.Items
                    If _einsatz.Split(":").First = reader("Einsatz").ToString Then
                        Einsatz_CB.Text = _einsatz
                    End If
                Next
                Kanal_Txt.Text = reader("Kanal").ToString
                beginn_txt.Text = reader("Beginn").ToString
                Funkruftxt.Text = reader("Fahrzeug").ToString
                Aufgabe_TXT.Text = reader("Aufgabe").ToString
                einsatzziel_TXT.Text = reader("Einsatzziel").ToString
                Teamname_TXT.Text = reader("Teamname").ToString
                Bar_CB.Text = reader("Bar").ToString
                Trupp_txt.Text = reader("Trupp").ToString
                Name_TF_CB.Text = reader("Truppführer").ToString
                TF_Anfang_TXT.Text = reader("TFAnfangsdruck").ToString
                TF_Ziel_Txt.Text = reader("TFZiel").ToString
                TF_Rück_Txt.Text = reader("TFRückmarsch").ToString
                TF_Ende_Txt.Text = reader("TFEnde").ToString

                Name_TM1_CB.Text = reader("Truppmann1").ToString
                TM1_Anfang_TXT.Text = reader("TM1Anfangsdruck").ToString
                TM1_Ziel_Txt.Text = reader("TM1Ziel").ToString
                TM1_Rück_Txt.Text = reader("TM1Rückmarsch").ToString
                TM1_Ende_Txt.Text = reader("TM1Ende").ToString


                Name_TM2_CB.Text = reader("Truppmann2").ToString
                TM2_Anfang_TXT.Text = reader("TM2Anfangsdruck").ToString
                TM2_Ziel_Txt.Text = reader("TM2Ziel").ToString
                Tm2_Rück_Txt.Text = reader("TM2Rückmarsch").ToString
                TM2_Ende_Txt.Text = reader("TM2Ende").ToString

                Anfangzeit_TXt.Text = reader("AnfangZeit").ToString
                Ziel_Zeit_TXT.Text = reader("ZielZeit").ToString
                Rückmarsch_Zeit_TXT.Text = reader("RückZeit").ToString
                Ende_Zeit_TXT.Text = reader("EndeZeit").ToString

                Bemerkungen_RTB.Text = reader("Bemerkung").ToString
                ' Lowercased so it matches the lowercase phase names used by kleinster_druck and
                ' the Select below.
                pos = reader("Richtung").ToString.ToLower
            End While
            con.Close()
            reader.Close()
            cmd.Parameters.Clear()

            ' The summary fields use show False so they add no colors. The Ende phase has no
            ' summary field.
            niedrigster_Anfang_Druck_TXT.Text = kleinster_druck("anfang", False).ToString
            niedrigster_Ziel_Druck_TXT.Text = kleinster_druck("ziel erreicht", False).ToString
            niedrigster_Rück_Druck_TXT.Text = kleinster_druck("rückmarsch", False).ToString

            ' This call comes last because each earlier call resets all colors. An empty or
            ' unknown Richtung leaves no mark and checks no radio button.
            kleinster_druck(pos, True)
            Select Case pos
                Case "bereitstellung"
                    In_Bereitstellung_RB.Checked = True
                Case "anfang"
                    Anfang_RB.Checked = True
                Case "ziel erreicht"
                    Ziel_Erreicht_RB.Checked = True
                Case "rückmarsch"
                    Rückmarsch_RB.Checked = True
                Case "einsatz ende"
                    Einsatzende_RB.Checked = True
            End Select
            Atemschutzüberwachung_drucken_BTN.Enabled = True
            Einsatzdaten_PNL.Enabled = True
            Neu_BTN.BackColor = SystemColors.Window
            speichern_BTN.BackColor = Color.Red
            ' The Tag holds the result of is_wecker_active for the current lock key.
            Wecker_BTN.Tag = Wecker_code.is_wecker_active(gesperrt_id)
            Timer_LBL.BackColor = Color.Black
            Update_aktiv = False
        Else
            ' With no single selection, leeren empties the form.
            leeren()
        End If
    End Sub
    ''' <summary>
    ''' Checks the mandatory fields. If any is missing it shows a hint and colors the fields;
    ''' otherwise it runs the requested action. In the condition And binds tighter than Or, so each
    ''' "radio checked And field empty" pair acts as one case.
    ''' </summary>
    Private Sub speichern_Drucken_Abfrage(ByVal Aktion As String)
        'Pflichtfelder werden abgefragt und je nach Eingabe entsprechende Hinweisfelder eingefärbt.
        If Einsatz_CB.Text = "" Or beginn_txt.MaskCompleted = False Or Trupp_txt.Text = "" Or
            Name_TF_CB.Text = "" Or Name_TM1_CB.Text = "" Or In_Bereitstellung_RB.Checked = False And Anfang_RB.Checked = False And
                        Ziel_Erreicht_RB.Checked = False And Rückmarsch_RB.Checked = False And Einsatzende_RB.Checked = False Or
            In_Bereitstellung_RB.Checked = True And TF_Anfang_TXT.Text = "" Or In_Bereitstellung_RB.Checked = True And TM1_Anfang_TXT.Text = "" Or
            Anfang_RB.Checked = True And TF_Anfang_TXT.Text = "" Or Anfang_RB.Checked = True And TM1_Anfang_TXT.Text = "" Or
            Ziel_Erreicht_RB.Checked = True And TF_Ziel_Txt.Text = "" Or Ziel_Erreicht_RB.Checked = True And TM1_Ziel_Txt.Text = "" Or
            Rückmarsch_RB.Checked = True And TF_Rück_Txt.Text = "" Or Rückmarsch_RB.Checked = True And TM1_Rück_Txt.Text = "" Or
            Einsatzende_RB.Checked = True And TF_Ende_Txt.Text = "" Or Einsatzende_RB.Checked = True And TM1_Ende_Txt.Text = "" Or
            Teamname_TXT.Text = "" Or Bar_CB.Text = "" Then
            ' Reached when any case holds. Example: Ziel_Erreicht_RB checked, TF_Ziel "150" and
            ' TM1_Ziel "" fails, and TM1_Ziel_Txt is then marked yellow below.
            Dim Hinweis As New Info_Dialog("Bitte Eingaben überprüfen!", Color.Red)
            Hinweis.Show()
            If Einsatz_CB.Text = "" Then
                Einsatz_CB.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            End If
            If beginn_txt.MaskCompleted = False Then
                beginn_txt.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            End If
            ' Funkruftxt is marked here but is not part of the condition, so an empty Funkruftxt
            ' alone does not stop saving or printing.
            If Funkruftxt.Text = "" Then
                Funkruftxt.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            End If
            If Trupp_txt.Text = "" Then
                Trupp_txt.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            End If
            If Teamname_TXT.Text = "" Then
                Teamname_TXT.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            End If
            If Bar_CB.Text = "" Then
                Bar_CB.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            End If
            If Name_TF_CB.Text = "" Then
                Name_TF_CB.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            End If
            If Name_TM1_CB.Text = "" Then
                Name_TM1_CB.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            End If
            If In_Bereitstellung_RB.Checked = False And Anfang_RB.Checked = False And
                Ziel_Erreicht_RB.Checked = False And Rückmarsch_RB.Checked = False And Einsatzende_RB.Checked = False Then
                For Each _radio As RadioButton In {In_Bereitstellung_RB, Anfang_RB, Ziel_Erreicht_RB, Rückmarsch_RB, Einsatzende_RB}
                    _radio.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
                Next
            End If
            ' Only the TF and TM1 pressures of the checked phase are required and marked yellow.
            ' TM2 pressures are never required.
            If In_Bereitstellung_RB.Checked = True And TF_Anfang_TXT.Text = "" Then
                If TF_Anfang_TXT.Text = "" Then
                    TF_Anfang_TXT.BackColor = Color.Yellow
                End If
            End If
            If In_Bereitstellung_RB.Checked = True And TM1_Anfang_TXT.Text = "" Then
                If TM1_Anfang_TXT.Text = "" Then
                    TM1_Anfang_TXT.BackColor = Color.Yellow
                End If
            End If
            If Anfang_RB.Checked = True And TF_Anfang_TXT.Text = "" Then
                If TF_Anfang_TXT.Text = "" Then
                    TF_Anfang_TXT.BackColor = Color.Yellow
                End If
            End If
            If Anfang_RB.Checked = True And TM1_Anfang_TXT.Text = "" Then
                If TM1_Anfang_TXT.Text = "" Then
                    TM1_Anfang_TXT.BackColor = Color.Yellow
                End If
            End If
            If Ziel_Erreicht_RB.Checked = True And TF_Ziel_Txt.Text = "" Then
                If TF_Ziel_Txt.Text = "" Then
                    TF_Ziel_Txt.BackColor = Color.Yellow
                End If
            End If
            If Ziel_Erreicht_RB.Checked = True And TM1_Ziel_Txt.Text = "" Then
                If TM1_Ziel_Txt.Text = "" Then
                    TM1_Ziel_Txt.BackColor = Color.Yellow
                End If
            End If
            If Rückmarsch_RB.Checked = True And TF_Rück_Txt.Text = "" Then
                If TF_Rück_Txt.Text = "" Then
                    TF_Rück_Txt.BackColor = Color.Yellow
                End If
            End If
            If Rückmarsch_RB.Checked = True And TM1_Rück_Txt.Text = "" Then
                If TM1_Rück_Txt.Text = "" Then
                    TM1_Rück_Txt.BackColor = Color.Yellow
                End If
            End If
            If Einsatzende_RB.Checked = True And TF_Ende_Txt.Text = "" Then
                If TF_Ende_Txt.Text = "" Then
                    TF_Ende_Txt.BackColor = Color.Yellow
                End If
            End If
            If Einsatzende_RB.Checked = True And TM1_Ende_Txt.Text = "" Then
                If TM1_Ende_Txt.Text = "" Then
                    TM1_Ende_Txt.BackColor = Color.Yellow
                End If
            End If
        Else
            ' Any Aktion other than "Drucken" saves.
            If Aktion = "Drucken" Then
                drucken()
            Else
                speichern()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Printing always passes the mandatory-field check first.
    ''' </summary>
    Private Sub Atemschutzüberwachung_drucken_BTN_Click(sender As Object, e As EventArgs) Handles Atemschutzüberwachung_drucken_BTN.Click
        speichern_Drucken_Abfrage("Drucken")
    End Sub
    Private Sub drucken()

        ' The name has two spaces between Teamname and Funkruf, and the timestamp uses the pattern
        ' dd_MM_yyyy HH_mm.
        Dim dokumentname As String = "Atemschutztrupp " & Teamname_TXT.Text & "  " & Funkruftxt.Text & " " & DateTime.Now.ToString("dd_MM_yyyy HH_mm")
        ' The remarks text is stored in zuDruckenRTB before the job starts.
        zuDruckenRTB = Bemerkungen_RTB.Text
        ' With the Standarddrucker setting True (default False), the job goes straight to the
        ' default printer without a dialog. Otherwise it is printed only if the PrintDialog
        ' returns OK.
        If CBool(XML_Verarbeitung.XML_lesen("Standarddrucker", False)) Then
            Dim Info As New Info_Dialog("Druckauftrag gestartet", Color.Black)
            Info.Show()
            m_PrintDoc.DocumentName = dokumentname
            m_PrintDoc.DefaultPageSettings.Landscape = False
            nummer = 1
            m_PrintDoc.Print()
        Else
            Dim dialog As New PrintDialog
            dialog.Document = m_PrintDoc
            ' Page-range selection is switched off in the dialog.
            dialog.AllowSomePages = False
            If dialog.ShowDialog = DialogResult.OK Then
                m_PrintDoc.DocumentName = dokumentname
                ' Portrait is forced and nummer reset in both branches, so every job starts from
                ' the same settings.
                m_PrintDoc.DefaultPageSettings.Landscape = False
                nummer = 1
                m_PrintDoc.Print()
            End If
        End If
    End Sub
End Class
