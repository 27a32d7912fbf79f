' Fills the configuration form's status and statistics page and handles its small actions.
' ProgrammCheck reads the error log and a series of settings through XML_Verarbeitung.XML_lesen,
' shows a kreuz or harken image for each one, and ends by calling statistik_auslesen.
' statistik_auslesen runs COUNT queries over the shared con/cmd pair. For grouped tables it walks
' a DISTINCT reader while Statistik_Parameter_zählen counts each group on the separate con2/cmd2
' pair, and it finishes by showing the database file size. The printer members list installed
' printers and set a chosen one as default, and the label click handlers jump to the tab where
' each setting is edited.
Imports System.IO

Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form



    Private Sub Statusfarben_Standardeinstellungen_wiederherstellen_BTN_Click(sender As Object, e As EventArgs) Handles Statusfarben_Standardeinstellungen_wiederherstellen_BTN.Click
        ' Button2 is the default, so pressing Enter answers No and leaves the colors untouched.
        Dim result As DialogResult = MessageBox.Show("Sollen Alle Statusfarben auf die Standardeinstellungen zurückgesetzt werden ?", "Statusfarben zurücksetzten ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            Status1_LBL.BackColor = Color.Yellow
            Status2_LBL.BackColor = Color.Lime
            Status3_LBL.BackColor = Color.Orange
            Status4_LBL.BackColor = Color.RosyBrown
            Status5_LBL.BackColor = Color.MediumPurple
            Status6_LBL.BackColor = Color.Gray
            Status7_LBL.BackColor = Color.RoyalBlue
            Status8_LBL.BackColor = Color.LightBlue
            Status9_LBL.BackColor = Color.Bisque
            Status0_LBL.BackColor = Color.Red
            ' Runs only after all ten labels have their new BackColor, so Farben_aktualisieren
            ' sees the complete set.
            Farben_aktualisieren()

        End If



    End Sub

    Private Sub Googlemaptxt_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Lagekarte_TXT.MouseDoubleClick
        ' ShowDialog blocks until the street picker closes, so Straße and Stadt are read only
        ' after the user is done with it.
        Dim Formstraßenverzeichnis As New Straßenverzeichnis
        Formstraßenverzeichnis.ShowDialog(Me)

        ' The text is overwritten however the dialog was closed. If both properties are empty, the
        ' box ends up holding a single space.
        Lagekarte_TXT.Text = Formstraßenverzeichnis.Straße + " " + Formstraßenverzeichnis.Stadt
        ' A form shown with ShowDialog is not disposed on close, so it is disposed here after its
        ' properties have been read.
        Formstraßenverzeichnis.Dispose()
    End Sub

    Private Sub Mailadressetxt_TextChanged(sender As Object, e As EventArgs) Handles Mailadresse_txt.TextChanged
        ' Only the yellow highlight is cleared, and only once the box holds text. Any other
        ' background color is left as it is.
        If Mailadresse_txt.Text <> "" And Mailadresse_txt.BackColor = Color.Yellow Then Mailadresse_txt.BackColor = SystemColors.Window
    End Sub
    Private Sub ProgrammCheck()

        If File.Exists(Application.StartupPath & "\" & "Fehlerlog.log") Then
        End If

        ' Zero hides the report button, one uses the singular "Zeile", and more than one uses
        ' "Zeilen". A negative count matches no branch and leaves the button and label as they
        ' were.
        If Log.Zeilenzählen = 0 Then
            Fehlermelden_BTN.Visible = False
            LogZeilenLBL.Text = "Das Logfile enthält " & Log.Zeilenzählen & " Zeilen"

        ElseIf Log.Zeilenzählen > 1 Then
            Fehlermelden_BTN.Visible = True
            LogZeilenLBL.Text = "Das Logfile enthält " & Log.Zeilenzählen & " Zeilen"

        ElseIf Log.Zeilenzählen = 1 Then
            Fehlermelden_BTN.Visible = True
            LogZeilenLBL.Text = "Das Logfile enthält " & Log.Zeilenzählen & " Zeile"
        End If

        Fehler_Logfile_RTB.Text = Log.loglesen

        ' In VB, comparing a String with = Nothing is also true for an empty string. The cross
        ' appears only when Karte is empty and at least one of kartelng or kartelat is empty. For
        ' example, Karte empty, kartelng set and kartelat empty gives kreuz, while Karte set gives
        ' harken whatever the coordinates hold.
        If XML_Verarbeitung.XML_lesen("Karte", False) = Nothing And (XML_Verarbeitung.XML_lesen("kartelng", False) = Nothing Or XML_Verarbeitung.XML_lesen("kartelat", False) = Nothing) Then
            Lagekarte_PB.Image = My.Resources.kreuz
        Else
            Lagekarte_PB.Image = My.Resources.harken
        End If

        If XML_Verarbeitung.XML_lesen("GSG", False) = Nothing Then
            Gefahrstoffdatenbank_PB.Image = My.Resources.kreuz
        Else
            Gefahrstoffdatenbank_PB.Image = My.Resources.harken
        End If

        ' Reads made with True as the second argument are compared with the Boolean False here and
        ' in the print checks below. Any other result shows harken.
        If XML_Verarbeitung.XML_lesen("StadtaktCB", True) = False Then
            Stadtfilter_PB.Image = My.Resources.kreuz
        Else
            Stadtfilter_PB.Image = My.Resources.harken
        End If

        ' Only the exact text "deaktiviert" gives the cross, so an empty or missing value shows
        ' harken.
        If XML_Verarbeitung.XML_lesen("fahrzeugegruppieren", False) = "deaktiviert" Then
            Fahrzeuge_gruppieren_PB.Image = My.Resources.kreuz
        Else
            Fahrzeuge_gruppieren_PB.Image = My.Resources.harken
        End If

        ' The cross stays while the stored value equals the literal "Konfigurator". Any other
        ' value, including an empty one, shows harken. The next check works the same way for
        ' "Einsatzleitung".
        If XML_Verarbeitung.XML_lesen("KonfigurationPW", False) = "Konfigurator" Then
            KonfigPW_PB.Image = My.Resources.kreuz
        Else
            KonfigPW_PB.Image = My.Resources.harken
        End If

        If XML_Verarbeitung.XML_lesen("EinsatzleitungPW", False) = "Einsatzleitung" Then
            ELPW_PB.Image = My.Resources.kreuz
        Else
            ELPW_PB.Image = My.Resources.harken
        End If

        If XML_Verarbeitung.XML_lesen("Email", False) = Nothing Then
            EMail_PB.Image = My.Resources.kreuz
        Else
            EMail_PB.Image = My.Resources.harken
        End If


        ' All four values must match exactly (99, 999, 9999, 99999) for the cross and the hint
        ' label. Changing any single one switches to harken and hides the hint.
        If XML_Verarbeitung.XML_lesen("Manv1", False) = "99" And XML_Verarbeitung.XML_lesen("Manv2", False) = "999" And XML_Verarbeitung.XML_lesen("Manv3", False) = "9999" And XML_Verarbeitung.XML_lesen("Manv4", False) = "99999" Then
            MANV_PB.Image = My.Resources.kreuz
            MANVHinweisLBL.Visible = True
        Else
            MANV_PB.Image = My.Resources.harken
            MANVHinweisLBL.Visible = False
        End If

        If XML_Verarbeitung.XML_lesen("Statusdruck", True) = False Then
            Status_PB.Image = My.Resources.kreuz
        Else
            Status_PB.Image = My.Resources.harken
        End If
        If XML_Verarbeitung.XML_lesen("Stärkedruck", True) = False Then
            Stärke_PB.Image = My.Resources.kreuz
        Else
            Stärke_PB.Image = My.Resources.harken
        End If
        If XML_Verarbeitung.XML_lesen("Standortdruck", True) = False Then
            Standort_PB.Image = My.Resources.kreuz
        Else
            Standort_PB.Image = My.Resources.harken
        End If
        If XML_Verarbeitung.XML_lesen("atemschutzdruck", True) = False Then
            ASÜ_PB.Image = My.Resources.kreuz
        Else
            ASÜ_PB.Image = My.Resources.harken
        End If
        If XML_Verarbeitung.XML_lesen("einsatzdruck", True) = False Then
            Einsatz_PB.Image = My.Resources.kreuz
        Else
            Einsatz_PB.Image = My.Resources.harken
        End If
        If XML_Verarbeitung.XML_lesen("infodruck", True) = False Then
            Sonstige_PB.Image = My.Resources.kreuz
        Else
            Sonstige_PB.Image = My.Resources.harken
        End If
        If XML_Verarbeitung.XML_lesen("hundedruck", True) = False Then
            Hunde_PB.Image = My.Resources.kreuz
        Else
            Hunde_PB.Image = My.Resources.harken
        End If
        If XML_Verarbeitung.XML_lesen("FMS32", True) = False Then
            FMS_PB.Image = My.Resources.kreuz
        Else
            FMS_PB.Image = My.Resources.harken
        End If

        ' The branches are written in the opposite order, but the meaning is the same as the
        ' checks above: a true result shows harken.
        If XML_Verarbeitung.XML_lesen("backupverwenden", True) Then
            Backup_PG.Image = My.Resources.harken
        Else
            Backup_PG.Image = My.Resources.kreuz
        End If


        ' ProgrammCheck always ends by refreshing the statistics, so both the check button and
        ' anything else calling ProgrammCheck reload every count.
        statistik_auslesen()


    End Sub
    Public Sub statistik_auslesen()

        ' Closing first lets Open succeed even if the shared connection was left open by earlier
        ' code.
        con.Close()
        con.Open()


        cmd.CommandText = "SELECT COUNT(*) FROM Funkruf WHERE BOS = 'Feuerwehr'"
        ' ExecuteScalar returns an Object, and the assignment converts it to text for the label.
        ' Every count below follows the same pattern.
        FWZahlLBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM Funkruf WHERE BOS = 'Rettungsdienst'"

        RDZahlLBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM Funkruf WHERE BOS = 'Rettungshundestaffel'"

        RHS_ZahL_LBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM Funkruf WHERE BOS = 'Polizei'"

        PolZahlLBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM Funkruf WHERE BOS = 'THW'"

        THWZahlLBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM Funkruf WHERE BOS = 'DLRG'"

        DLRGZahlLBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM Funkruf WHERE BOS = 'Bundeswehr'"

        BWZahlLBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM Funkruf WHERE BOS = 'Wasserwacht'"

        WWZahlLBL.Text = cmd.ExecuteScalar


        cmd.CommandText = "SELECT COUNT(*) FROM Funkruf"

        GesamtZahlLBL.Text = cmd.ExecuteScalar

        ' Only this block is guarded. Exceptions from the other queries in this method are not
        ' caught here.
        Try
            cmd.CommandText = "SELECT * FROM Funkruf"
            Dim nicht_zugeordnet_alt As String = Nothing
            Dim anzahl_nicht_zugeordnet As Integer = 0
            reader = cmd.ExecuteReader

            Do While reader.Read
                ' Rows with a NULL BOS are counted, and their Funkruf values are collected one per
                ' line for the tooltip. Trim later removes the trailing line break.
                If IsDBNull(reader("BOS")) Then
                    anzahl_nicht_zugeordnet += 1
                    nicht_zugeordnet_alt &= CStr(reader("Funkruf")) & vbNewLine
                End If
            Loop

            reader.Close()

            If anzahl_nicht_zugeordnet > 0 Then
                Statistik_nicht_zugeordnet_PNL.Visible = True
                FZnichtzugeordnetZahlLBL.Text = anzahl_nicht_zugeordnet
                ToolTip1.SetToolTip(FZnichtzugeordnetZahlLBL, nicht_zugeordnet_alt.Trim)
            Else
                Statistik_nicht_zugeordnet_PNL.Visible = False

            End If

        Catch ex As Exception
            ' The reader is closed before handling the error, so the following ExecuteScalar calls
            ' on cmd can still run.
            If reader IsNot Nothing AndAlso Not reader.IsClosed Then reader.Close()
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            ' With Funkruf.debug set, the message shows the exception text and method name.
            ' Otherwise it shows a generic German message.
            If Funkruf.debug = True Then MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """") Else MsgBox("Fehler beim Lesen der nicht zugeordneten Fahrzeuge!")
        End Try

        cmd.CommandText = "SELECT COUNT(*) FROM Disponent"

        DispoZahlLBL.Text = cmd.ExecuteScalar


        cmd.CommandText = "SELECT COUNT(*) FROM Einsatz"

        EinsätzeZahlLBL.Text = cmd.ExecuteScalar


        cmd.CommandText = "SELECT COUNT(*) FROM Alarmstichworte"

        alarmstichworteZahlLBL.Text = cmd.ExecuteScalar


        cmd.CommandText = "SELECT COUNT(*) FROM Straßenverzeichnis"

        Straßenverzeichnistxt.Text = cmd.ExecuteScalar

        Statistik_Straßen_DGV.Rows.Clear()
        cmd.CommandText = "select DISTINCT Stadt from Straßenverzeichnis order by Stadt"
        ' While this reader holds con and cmd, each per-city count goes through
        ' Statistik_Parameter_zählen on con2/cmd2. The same pattern is used for Telefon, Hydranten
        ' and Objektverzeichnis below.
        reader = cmd.ExecuteReader

        Do While reader.Read
            ' A NULL Stadt becomes an empty string through ToString. Its count then matches only
            ' rows that store an empty string, so a NULL-only group usually counts 0 and is not
            ' added.
            Dim stadt As String = reader("Stadt").ToString
            Dim Stadtanzahl As Integer = Statistik_Parameter_zählen(stadt, "Straßenverzeichnis", "Stadt")
            If Stadtanzahl > 0 Then Statistik_Straßen_DGV.Rows.Add(stadt, Stadtanzahl)
        Loop
        reader.Close()


        If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Durchsagen\") Then
            ' GetFiles without a search option counts only files directly in Durchsagen, not in
            ' its subfolders.
            Dim Durchsagenliste As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Durchsagen\")
            DurchsagenZahlLBL.Text = Durchsagenliste.Count
        Else
            DurchsagenZahlLBL.Text = 0
        End If

        cmd.CommandText = "SELECT COUNT(*) FROM Telefon"

        TelefonZahlgesammtLBL.Text = cmd.ExecuteScalar
        Statistik_Telefonnummern_DGV.Rows.Clear()
        cmd.CommandText = "select DISTINCT Organisation from Telefon order by Organisation"
        reader = cmd.ExecuteReader

        Do While reader.Read
            Dim Organisation As String = reader("Organisation").ToString
            Dim Telefonanzahl As Integer = Statistik_Parameter_zählen(Organisation, "Telefon", "Organisation")
            If Telefonanzahl > 0 Then Statistik_Telefonnummern_DGV.Rows.Add(Organisation, Telefonanzahl)
        Loop
        reader.Close()

        cmd.CommandText = "SELECT COUNT(*) FROM Hunde"

        HundeTeams_Zahl_LBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM Funkschlüssel"

        FunkschlüsselZahlLBl.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM Hydranten"

        HydrantenzahlLB.Text = cmd.ExecuteScalar

        Statistik_Hydranten_DGV.Rows.Clear()
        cmd.CommandText = "select DISTINCT Typ from Hydranten order by Typ"
        reader = cmd.ExecuteReader

        Do While reader.Read
            Dim Typ As String = reader("Typ").ToString
            Dim Hydrantenanzahl As Integer = Statistik_Parameter_zählen(Typ, "Hydranten", "Typ")
            If Hydrantenanzahl > 0 Then Statistik_Hydranten_DGV.Rows.Add(Typ, Hydrantenanzahl)
        Loop
        reader.Close()

        cmd.CommandText = "SELECT COUNT(*) FROM Helfer"

        Helfer_Zahl_LBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM Objektverzeichnis"

        Objekte_Zahl_LBL.Text = cmd.ExecuteScalar

        Statistik_Objekte_DGV.Rows.Clear()
        cmd.CommandText = "select DISTINCT Objektart from Objektverzeichnis order by Objektart"
        reader = cmd.ExecuteReader

        Do While reader.Read
            Dim Typ As String = reader("Objektart").ToString
            Dim objektanzahl As Integer = Statistik_Parameter_zählen(Typ, "Objektverzeichnis", "Objektart")
            If objektanzahl > 0 Then Statistik_Objekte_DGV.Rows.Add(Typ, objektanzahl)
        Loop
        reader.Close()

        cmd.CommandText = "SELECT COUNT(*) FROM AAO"

        AAO_Zahl_LB.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM Schleifen"

        Schleifen_Zahl_LB.Text = cmd.ExecuteScalar
        If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Rettungskarten\") Then
            ' Unlike Durchsagen, Rettungskarten is counted across all subdirectories with the *.*
            ' pattern.
            Dim anz As Integer = My.Computer.FileSystem.GetFiles(
            Application.StartupPath & "\Rettungskarten\",
            FileIO.SearchOption.SearchAllSubDirectories, "*.*").Count

            RettungskartenzahlLB.Text = anz.ToString
        Else
            RettungskartenzahlLB.Text = 0
        End If

        ' Clearing the selection after filling keeps the grids from showing a highlighted first
        ' row.
        Statistik_Objekte_DGV.ClearSelection()
        Statistik_Hydranten_DGV.ClearSelection()
        Statistik_Straßen_DGV.ClearSelection()
        Statistik_Telefonnummern_DGV.ClearSelection()

        ' The connection is closed before the size check, which reads the database file directly
        ' from disk.
        con.Close()

        ' The path comes from the Pfad setting. If no file exists there, reading Length throws and
        ' the rest of the method does not run.
        Dim aktDB As New FileInfo(XML_Verarbeitung.XML_lesen("Pfad", False))

        ' The divisor is the same in both places, and the bar gets the label's number as a percent
        ' of 2048 MB, e.g. 102,508,333 bytes gives 100 in the label and 5 in the bar.
        Dim dbGröße As Integer = CInt(aktDB.Length / 1025083.333333333 * 100 / 2048)
        DB_Größe_PB.Value = dbGröße
        DB_Größe_LBL.Text = Math.Round(aktDB.Length / 1025083.333333333, 2) & " / 2048 MB"

        DB_Größe_PB.PercentageShow = True
        ' The warning label appears only above 90 percent. Clicking it opens the
        ' Backup tab.
        If dbGröße > 90 Then
            DatenbankauslastungLBL.Visible = True

        Else
            DatenbankauslastungLBL.Visible = False
        End If
    End Sub

    Private Sub DatenbankauslastungLBL_Click(sender As Object, e As EventArgs) Handles DatenbankauslastungLBL.Click
        TabControlKonfig.SelectedTab = Backup
    End Sub


    ''' <summary>
    ''' The table and column names are joined into the SQL text, while the value fills the single ?
    ''' placeholder as a parameter. The count returns through the String return type, and callers
    ''' convert it back to Integer when they assign it.
    ''' </summary>
    Public Function Statistik_Parameter_zählen(ByRef Parameter As String, Tabelle As String, where As String) As String
        Dim Parameteranzahl As Integer
        Dim _command2 As String
        ' con2 is reset to Funkruf.con_text only when its connection string differs, and cmd2 is
        ' rebound to it at the same time.
        If con2.ConnectionString = Funkruf.con_text Then
        Else
            con2.ConnectionString = Funkruf.con_text
            cmd2.Connection = con2
        End If

        ' The connection is closed and reopened on every call, and it is left open when the
        ' function returns.
        con2.Close()
        con2.Open()

        _command2 = "SELECT COUNT(*) FROM " & Tabelle & " WHERE " & where & " = ?"
        cmd2.CommandText = _command2
        cmd2.Parameters.Clear()
        cmd2.Parameters.AddWithValue("@Parameter", Parameter.ToString)

        Parameteranzahl = CInt(CStr(cmd2.ExecuteScalar))
        ' Clearing the parameters again leaves cmd2 empty for its next caller.
        cmd2.Parameters.Clear()

        Return Parameteranzahl


    End Function
    Public Sub drucker_einlesen()
        ' The refresh button is disabled while the list is rebuilt and is enabled again at the
        ' end. The catch does not rethrow, so this also happens after an error.
        Druckerliste_refreshBTN.Enabled = False
        'drucker einlesen
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim tmpPrintCollection As System.Collections.Specialized.StringCollection

            ' This result is used only for the null check. The enumerator below comes from a
            ' second GetPrinters call.
            tmpPrintCollection = mehrfachverwendet.Printers.GetPrinters
            DruckerlisteLB.Items.Clear()


            If Not (tmpPrintCollection Is Nothing) Then
                Dim tmpProcessPrinterNames As System.Collections.Specialized.StringEnumerator
                tmpProcessPrinterNames = mehrfachverwendet.Printers.GetPrinters.GetEnumerator
                Dim tmpCurrentPrinter As String

                While tmpProcessPrinterNames.MoveNext
                    tmpCurrentPrinter = tmpProcessPrinterNames.Current
                    DruckerlisteLB.Items.Add(tmpCurrentPrinter)
                End While
                ' Preselects the system default printer by name, which also fires
                ' SelectedIndexChanged and enables the set-default button.
                DruckerlisteLB.SelectedItem = DefaultPrinterName


            Else
                ' The cursor is reset before each message box and again after the Try, so every
                ' path ends with the normal cursor.
                Me.Cursor = Cursors.Default
                MessageBox.Show("Es konnten keine Drucker ermittelt werden.", "Info")
            End If
        Catch eCrashing As Exception

            Me.Cursor = Cursors.Default
            MessageBox.Show(eCrashing.Message.ToString(), "Info")
        End Try
        Me.Cursor = Cursors.Default
        Druckerliste_refreshBTN.Enabled = True
    End Sub
    Private ReadOnly Property DefaultPrinterName As String


        Get

            ' A new PrinterSettings instance starts out with the system default printer, so its
            ' PrinterName gives the current default.
            Dim oPS As New System.Drawing.Printing.PrinterSettings

            Return oPS.PrinterName.ToString


        End Get

    End Property

    Private Sub Druckerliste_refreshBTN_Click(sender As Object, e As EventArgs) Handles Druckerliste_refreshBTN.Click
        drucker_einlesen()

    End Sub

    Private Sub DruckerlisteLB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DruckerlisteLB.SelectedIndexChanged
        ' The set-default button is usable only while a list entry is selected.
        If DruckerlisteLB.SelectedIndex < 0 Then
            STDdruckerfestlegen_BTN.Enabled = False
        Else
            STDdruckerfestlegen_BTN.Enabled = True
        End If


    End Sub

    Private Sub STDdruckerfestlegenBTN_Click(sender As Object, e As EventArgs) Handles STDdruckerfestlegen_BTN.Click
        Try

            ' Older Windows versions get a message and the printer is not changed.
            If Not mehrfachverwendet.OS.IsWindowsXPOrHigher() Then
                MessageBox.Show("Diese Funktion wird erst ab Windows XP unterstützt!", "Info")
                Exit Sub
            End If
            ' ChangePrinter reports success as a Boolean, and OutPutMessage shows the matching
            ' message to the user.
            Dim bErg As Boolean = mehrfachverwendet.SetPrinter.ChangePrinter(DruckerlisteLB.SelectedItem.ToString())
            mehrfachverwendet.SetPrinter.OutPutMessage(bErg)


        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "Info")
        End Try
    End Sub

    ''' <summary>
    ''' Each of these label handlers opens the tab where the matching setting is edited, and most
    ''' also move focus to the control for it.
    ''' </summary>
    Private Sub KonfigPWLBL_Click(sender As Object, e As EventArgs) Handles KonfigPWLBL.Click
        TabControlKonfig.SelectedTab = Passwörter
        KonfigPW_TXT.Focus()
    End Sub

    Private Sub ELPWLBL_Click(sender As Object, e As EventArgs) Handles ELPWLBL.Click
        TabControlKonfig.SelectedTab = Passwörter
        EinsatzleitungPW_TXT.Focus()
    End Sub

    Private Sub GooglemapLBL_Click(sender As Object, e As EventArgs) Handles GooglemapLBL.Click
        TabControlKonfig.SelectedTab = Lagekarte
        Lagekarte_TXT.Focus()
    End Sub

    Private Sub EMAIlLBL_Click(sender As Object, e As EventArgs) Handles EMAIlLBL.Click
        TabControlKonfig.SelectedTab = Passwörter
        Mailadresse_txt.Focus()
    End Sub

    Private Sub GefahrstoffdatenbankLBL_Click(sender As Object, e As EventArgs) Handles GefahrstoffdatenbankLBL.Click
        TabControlKonfig.SelectedTab = Einsätze
    End Sub

    Private Sub MANVLBL_Click(sender As Object, e As EventArgs) Handles MANVLBL.Click
        TabControlKonfig.SelectedTab = MANV
    End Sub

    Private Sub Stadtfilter_LBL_Click(sender As Object, e As EventArgs) Handles Stadtfilter_LBL.Click
        TabControlKonfig.SelectedTab = Einsätze
    End Sub

    Private Sub Fahrzeuge_gruppieren_LBL_Click(sender As Object, e As EventArgs) Handles Fahrzeuge_gruppieren_LBL.Click
        TabControlKonfig.SelectedTab = Einsätze
    End Sub

    Private Sub StatusmeldungenLBL_Click(sender As Object, e As EventArgs) Handles StatusmeldungenLBL.Click
        TabControlKonfig.SelectedTab = Drucken
        Statusdrucken_CB.Focus()
    End Sub

    Private Sub StärkemeldungenLBL_Click(sender As Object, e As EventArgs) Handles StärkemeldungenLBL.Click
        TabControlKonfig.SelectedTab = Drucken
        stärkedrucken_CB.Focus()
    End Sub

    Private Sub StandortmeldungenLBL_Click(sender As Object, e As EventArgs) Handles StandortmeldungenLBL.Click
        TabControlKonfig.SelectedTab = Drucken
        Standortdrucken_CB.Focus()
    End Sub

    Private Sub Einsatzmeldungen_LBL_Click(sender As Object, e As EventArgs) Handles Einsatzmeldungen_LBL.Click
        TabControlKonfig.SelectedTab = Drucken
        Einsatzdrucken_CB.Focus()
    End Sub

    Private Sub Sonstigemeldungen_LBL_Click(sender As Object, e As EventArgs) Handles Sonstigemeldungen_LBL.Click
        TabControlKonfig.SelectedTab = Drucken
        Sonstigesdrucken_CB.Focus()
    End Sub

    Private Sub ASÜmeldungen_LBL_Click(sender As Object, e As EventArgs) Handles ASÜmeldungen_LBL.Click
        TabControlKonfig.SelectedTab = Drucken
        Atemschutzdrucken_CB.Focus()
    End Sub

    Private Sub Hundemeldungen_LBL_Click(sender As Object, e As EventArgs) Handles Hundemeldungen_LBL.Click
        TabControlKonfig.SelectedTab = Drucken
        Hunde_drucken_CB.Focus()
    End Sub

    Private Sub FMSLBL_Click(sender As Object, e As EventArgs) Handles FMSLBL.Click
        TabControlKonfig.SelectedTab = FMS
    End Sub

    Private Sub FehlerlogLBL_Click(sender As Object, e As EventArgs)
        TabControlKonfig.SelectedTab = Logfile
    End Sub

    Private Sub Backup_LBL_Click(sender As Object, e As EventArgs) Handles Backup_LBL.Click
        TabControlKonfig.SelectedTab = Backup
    End Sub

    Private Sub VersionLBL_Click(sender As Object, e As EventArgs)
        ' Opens the Changelog form without blocking this form.
        Changelog.Show()
    End Sub

    Private Sub überprüfenBTN_Click(sender As Object, e As EventArgs) Handles überprüfen_BTN.Click
        ' Rechecks all settings and statistics, then shows a confirmation without blocking, before
        ' calling Abfrage_Vereinsmitgliedschaft.
        ProgrammCheck()
        Dim information As New Info_Dialog("Alle Komponenten überprüft", Color.Green)
        information.Show()
        Abfrage_Vereinsmitgliedschaft()
    End Sub


End Class
