' Records a hospital pre-announcement for a rescue vehicle and its patient, then saves it to the
' current incident's _Voranmeldung table or prints it as one page. On load it fills the hospital,
' call-sign, vehicle-type, radio-code and open-patient lists and the list of stored announcements.
' While the dispatcher types, it derives missing values: arrival time from minutes and back, age
' from birth date or birth year from age, and hospital phone and address from the hospital name.
' Saving and printing share one validation step that marks empty mandatory fields red and
' continues only when nothing is missing. All methods share one connection, one command and one
' reader, and the connection string is refreshed whenever Funkruf raises update_DB_Pfad.
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports Einsatzstellenverwaltung.Funkruf

Public Class Voranmeldung

    ''' <summary>
    ''' Shared by all queries in the form. It has no connection string until db_connection copies
    ''' con_text into it, so db_connection must run before the first Open.
    ''' </summary>
    Dim con As New OleDbConnection
    ''' <summary>
    ''' Reused for every query. OleDb binds "?" placeholders by position, so the queries clear
    ''' Parameters before adding new ones; leftover parameters would shift every value by one place.
    ''' </summary>
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Holds the result of the most recent ExecuteReader and is overwritten by the next query, so
    ''' each loop closes it before the connection is used again.
    ''' </summary>
    Dim reader As OleDbDataReader

    ''' <summary>
    ''' An optional call sign opens the form ready for a new entry, with the call sign filled in and
    ''' its vehicle type looked up. Load has not run yet at this point, so Fahrzeugtyp_suchen sets
    ''' up the connection itself.
    ''' </summary>
    Public Sub New(Optional Funkrufname As String = "")
        ' This call is required by the designer.
        InitializeComponent()

        ' With the default empty string nothing is prefilled and the form does not switch to
        ' new-entry mode.
        If Funkrufname <> "" Then
            ' neu calls leeren, which empties Rufname_TXT, so it has to run before the call sign
            ' is written into the field.
            neu()
            Rufname_TXT.Text = Funkrufname
            Fahrzeugtyp_suchen()
        End If

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Sets up the connection and then runs six reads in a row: hospitals from two tables,
    ''' rescue-service call signs, vehicle types, radio codes and open patients of the current
    ''' incident. It finishes by listing the stored announcements.
    ''' </summary>
    Private Sub Voranmeldung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mehrfachverwendet.Tasten_durchlassen(KH_CB, Funkschlüssel_TXT, Pat_Nr_CB)

        ' Keeps the connection string current when the database path changes.
        ' Voranmeldung_FormClosed removes this handler, so the event does not call into a closed
        ' form.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection

        ' Must come before the first con.Open, because the connection string is only set here.
        db_connection()

        Aufgenommen_von_Dispo.Text = "Voranmeldung aufgenommen von " & Dispo_Name

        ' Both hospital sources add entries in the form "name / place". KH_Daten_laden later cuts
        ' the text at the first "/" to get the name back for its lookup.
        KH_CB.Items.Clear()

        ' Closing an OleDbConnection that is already closed does nothing. Calling Close first
        ' means Open does not fail on a connection that an earlier step left open.
        con.Close()

        con.Open()

        cmd.CommandText = "select * from Telefon where Organisation = 'Krankenhäuser'"
        reader = cmd.ExecuteReader()

        Do While reader.Read()
            KH_CB.Items.Add(reader("Name").ToString + " / " & reader("Ort").ToString)
        Loop
        reader.Close()

        con.Close()

        con.Close()

        con.Open()

        ' Hospitals kept in the object directory go into the same list, using the Objekt column in
        ' place of Name.
        cmd.CommandText = "select * from Objektverzeichnis where Objektart = 'Krankenhäuser'"
        reader = cmd.ExecuteReader()

        Do While reader.Read()
            KH_CB.Items.Add(reader("Objekt").ToString + " / " & reader("Ort").ToString)
        Loop
        reader.Close()

        con.Close()

        con.Close()

        con.Open()

        ' Offers every call sign whose BOS column is 'Rettungsdienst' as a suggestion in the
        ' call-sign box.
        cmd.CommandText = "select * from Funkruf where BOS = 'Rettungsdienst'"
        reader = cmd.ExecuteReader()

        Do While reader.Read()
            Rufname_TXT.Items.Add(reader("Funkruf").ToString)
        Loop
        reader.Close()

        con.Close()

        con.Close()

        con.Open()

        ' The SQL returns each vehicle type once. The loop then keeps only types that contain
        ' "TW", "TH" or "AW" anywhere in the text, so a longer type with one of these letter pairs
        ' inside it is also added.
        cmd.CommandText = "select DISTINCT Typ from Funkruf where BOS = 'Rettungsdienst'"
        reader = cmd.ExecuteReader()

        Do While reader.Read()
            If reader("Typ").ToString.Contains("TW") = True Or reader("Typ").ToString.Contains("TH") = True Or reader("Typ").ToString.Contains("AW") = True Then
                TYP_CB.Items.Add(reader("Typ").ToString)
            End If
        Loop
        reader.Close()

        con.Close()

        con.Close()
        con.Open()

        ' Code and meaning of the same row are added in the same loop pass, so a given index
        ' refers to the same row in both lists.
        cmd.CommandText = "select * from  Funkschlüssel"
        reader = cmd.ExecuteReader()

        Do While reader.Read()
            Funkschlüssel_TXT.Items.Add(reader("code").ToString)
            Diagnose_CB.Items.Add(reader("Bedeutung").ToString)

        Loop
        reader.Close()

        con.Close()

        Pat_Nr_CB.Items.Clear()
        Name_CB.Items.Clear()

        con.Close()
        con.Open()

        ' Each incident has its own tables, named with the Einsatz_aktuell prefix. Only patients
        ' whose Ende column equals an empty string are listed; in SQL a NULL Ende does not match =
        ' ''.
        cmd.CommandText =
            "SELECT * FROM " & Einsatz_aktuell & "_Patientendokumentation WHERE Ende =  '' "
        reader = cmd.ExecuteReader()

        Do While reader.Read()
            ' The name is listed as "Nachname,Vorname" and the patient ID goes into the parallel
            ' list, so the same index refers to the same patient in both lists.
            Name_CB.Items.Add(reader("Nachname").ToString & "," & reader("Vorname").ToString)
            Pat_Nr_CB.Items.Add(reader("PATID").ToString)
        Loop
        reader.Close()

        con.Close()

        voranmeldungen_laden()

    End Sub

    ''' <summary>
    ''' Copies the shared connection text into con and binds cmd to it. It runs on load, whenever
    ''' update_DB_Pfad is raised, and from Fahrzeugtyp_suchen.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = con_text
        cmd.Connection = con
    End Sub

    Private Sub Voranmeldung_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub

    ''' <summary>
    ''' Rebuilds the list of stored announcements, oldest first. Each entry reads "Uhrzeit  |  call
    ''' sign  |  hospital". Voranmeldungen_CB_SelectedIndexChanged splits this text on "|" and trims
    ''' the parts to find the row again, so both methods must keep the same format.
    ''' </summary>
    Private Sub voranmeldungen_laden()

        Voranmeldungen_CB.Items.Clear()

        con.Close()

        con.Open()

        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Voranmeldung order by Uhrzeit"
        reader = cmd.ExecuteReader()

        Do While reader.Read()
            Dim kh As String = reader("Krankenhaus").ToString
            Dim funkrufname As String = reader("Funkrufname").ToString

            Voranmeldungen_CB.Items.Add(reader("Uhrzeit").ToString & "  |  " & funkrufname & "  |  " & kh & "")
        Loop
        reader.Close()

        con.Close()


    End Sub
    ''' <summary>
    ''' Counts the whole calendar months between the birthday and today, divides by 12 and rounds
    ''' down. It then subtracts one year if today is in the birthday month but before the birthday
    ''' itself. Example: born on the 20th of a month and today the 10th of that same month, 24 years
    ''' later: 288 months / 12 = 24, and since 20 &gt; 10 the result is 23.
    ''' </summary>
    Function ExactAge(ByVal Birthday As Date) As Integer

        ' DateDiff by months counts month boundaries and ignores the day of the month, which is
        ' why the day check below is needed.
        Dim EndDate As Integer = Math.Floor(DateDiff(DateInterval.Month, Birthday, Now) / 12)

        Dim BirthdayMonth As Integer = DatePart(DateInterval.Month, Birthday)

        ' The correction applies only in the birthday month; in any other month the month count
        ' already shows whether this year's birthday has passed.
        If BirthdayMonth = DatePart(DateInterval.Month, Now) Then
            If DatePart(DateInterval.Day, Birthday) > DatePart(DateInterval.Day, Now) Then

                EndDate -= 1

            End If
        End If

        Return EndDate

    End Function
    ''' <summary>
    ''' Empties every entry field, restores the default backgrounds and disables the entry groups
    ''' and both notification controls. After this, only neu (through Neu_BTN) enables editing and
    ''' saving again.
    ''' </summary>
    Private Sub leeren()

        Voranmeldungen_CB.SelectedItem = Nothing

        Rufname_TXT.Text = Nothing
        KH_CB.Text = Nothing
        Tel_Nr1_TXT.Text = Nothing
        Funkschlüssel_TXT.Text = Nothing
        Funkschlüssel_LBL.Text = Nothing
        ' For the masked time box the code elsewhere treats the text "  :" as empty.
        Eintreffenzeit_TXT.Text = ""
        Diagnose_CB.Text = Nothing
        Intensiv_CB.Checked = False
        Atmung_CB.Text = ""
        TYP_CB.Text = ""
        internistisch_RB.Checked = False
        chirurgisch_RB.Checked = False
        neurologisch_RB.Checked = False
        sonstiges_RB.Checked = False
        sonstige_TXT.Text = Nothing
        Name_CB.Text = Nothing
        männlich_RB.Checked = False
        weiblich_RB.Checked = False
        Alter_TXT.Text = Nothing
        Geburtstag_TXT.Text = ""
        Krankenhausbenachrichtigt_CB.Checked = False
        benachrichtigtzeit_MB.Text = ""
        ankunftmin_TXT.Text = Nothing
        nimmtauf_RB.Checked = False
        nimmtnichtauf_RB.Checked = False
        RDMittelinfo_CB.Checked = False
        RDMittelinfozeit_MB.Text = ""
        ' Also empties the info field on the main Funkruf form.
        Funkruf.Infofeld.Text = Nothing
        Transportziel_Ort_CB.Text = ""
        Transportziel_Straße_CB.Text = ""
        Pat_Nr_CB.Text = ""

        Rufname_TXT.BackColor = SystemColors.Window
        TYP_CB.BackColor = SystemColors.Control
        KH_CB.BackColor = SystemColors.Control
        ankunftmin_TXT.BackColor = SystemColors.Window
        Eintreffenzeit_TXT.BackColor = SystemColors.Window
        internistisch_RB.BackColor = SystemColors.Control
        chirurgisch_RB.BackColor = SystemColors.Control
        neurologisch_RB.BackColor = SystemColors.Control
        sonstiges_RB.BackColor = SystemColors.Control
        sonstige_TXT.BackColor = SystemColors.Window
        Diagnose_CB.BackColor = SystemColors.Window
        Name_CB.BackColor = SystemColors.Window
        männlich_RB.BackColor = SystemColors.Control
        weiblich_RB.BackColor = SystemColors.Control
        Alter_TXT.BackColor = SystemColors.Window
        Geburtstag_TXT.BackColor = SystemColors.Window

        ' Passed ByRef: Pflichtfelder_einfärben changes this variable to Control partway through,
        ' so text fields get Window and the option and check boxes get Control.
        Dim background As Color = SystemColors.Window

        Pflichtfelder_einfärben(background)

        FZinfo_GB.Enabled = False
        KHinfo_GB.Enabled = False
        Diagnose_GB.Enabled = False
        Patinfo_GB.Enabled = False
        AntwortKH_GB.Enabled = False
        Krankenhausbenachrichtigt_CB.Enabled = False
        RDMittelinfo_CB.Enabled = False
        benachrichtigtzeit_MB.Enabled = False
        RDMittelinfozeit_MB.Enabled = False

        ' Marks Neu and switches Speichern off; neu does the reverse.
        speichern_BTN.BackColor = Color.Transparent
        Neu_BTN.BackColor = Color.Red

        speichern_BTN.Enabled = False

    End Sub

    ''' <summary>
    ''' Asks before clearing and makes "No" the default button, so pressing Enter by mistake does
    ''' not clear the form.
    ''' </summary>
    Private Sub Felderleeren_Click(sender As Object, e As EventArgs) Handles Felderleeren.Click

        Dim frage As DialogResult = MessageBox.Show("Sollen alle Felder geleert werden?", "Felder leeren?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If frage = DialogResult.Yes Then
            leeren()
            Dim info As New Info_Dialog("Alle Felder wurden geleert", Color.Black)
            info.Show()
        End If

    End Sub
    ''' <summary>
    ''' Gives the mandatory text fields the passed color. If that color is SystemColors.Window, the
    ''' type box and the option and check boxes get SystemColors.Control instead; any other color is
    ''' used for both groups. Because the parameter is ByRef, the caller's variable can change.
    ''' </summary>
    Private Sub Pflichtfelder_einfärben(ByRef _background As System.Drawing.Color)

        Rufname_TXT.BackColor = _background
        KH_CB.BackColor = _background
        sonstige_TXT.BackColor = _background

        Diagnose_CB.BackColor = _background

        Name_CB.BackColor = _background
        Alter_TXT.BackColor = _background
        Geburtstag_TXT.BackColor = _background

        If _background = SystemColors.Window Then
            _background = SystemColors.Control
        End If

        TYP_CB.BackColor = _background
        internistisch_RB.BackColor = _background
        chirurgisch_RB.BackColor = _background
        neurologisch_RB.BackColor = _background
        sonstiges_RB.BackColor = _background
        männlich_RB.BackColor = _background
        weiblich_RB.BackColor = _background

        Krankenhausbenachrichtigt_CB.BackColor = _background
        RDMittelinfo_CB.BackColor = _background

    End Sub

    ''' <summary>
    ''' Enables printing only when the hospital has been notified and the rescue unit informed. The
    ''' two conditions are exact opposites, so exactly one of the two assignments runs.
    ''' </summary>
    Sub druckfreigabe()

        If Krankenhausbenachrichtigt_CB.Checked = True And RDMittelinfo_CB.Checked = True Then
            voranmeldungdrucken.Enabled = True
        End If

        If Krankenhausbenachrichtigt_CB.Checked = False Or RDMittelinfo_CB.Checked = False Then
            voranmeldungdrucken.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Printing goes through the same mandatory-field check as saving.
    ''' </summary>
    Private Sub voranmeldungdrucken_Click(sender As Object, e As EventArgs) Handles voranmeldungdrucken.Click

        speichern_Drucken_Abfrage("Drucken")

    End Sub
    ''' <summary>
    ''' Draws one page at fixed positions in the print units of the Graphics object. There are five
    ''' framed sections. For each frame a short white line over its top edge, drawn where the
    ''' section title sits 8 units higher, blanks the border behind the title so the title appears
    ''' set into the frame.
    ''' </summary>
    Private Sub PrintDocumentBrief_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Blatt gives the width and height used to place the footer and the page number.
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)

        With e.Graphics

            Dim font12 As New Font("Arial", 12)

            .DrawString("Voranmeldung", New Font("Arial", 20, FontStyle.Regular), Brushes.Black, 115, 20)
            .DrawString(DateTime.Now.ToString("dd.MM.yyyy   HH:mm:ss"), New Font("Arial", 10), Brushes.Black, 650, 20)

            ' The hospital name is also drawn large as the page heading, under the title.
            .DrawString(KH_CB.Text, New Font("Arial", 18, FontStyle.Regular), Brushes.Black, 115, 50)

            .DrawRectangle(Pens.Black, 100, 100, 700, 50)
            .DrawLine(Pens.White, 110, 100, 225, 100)
            .DrawString("Fahrzeug Info", font12, Brushes.Black, 115, 92)

            .DrawString("Fahrzeug: " & Rufname_TXT.Text & " / " & TYP_CB.Text, font12, Brushes.Black, 115, 120)

            .DrawRectangle(Pens.Black, 100, 170, 700, 110)
            .DrawLine(Pens.White, 110, 170, 255, 170)
            .DrawString("Krankenhaus Info", font12, Brushes.Black, 115, 162)

            .DrawString("Krankenhaus: " & KH_CB.Text & " , Telefon: " & Tel_Nr1_TXT.Text, font12, Brushes.Black, 115, 190)

            .DrawString("Rettungsmittel trifft voraussichtlich um " & Eintreffenzeit_TXT.Text & " Uhr ein", font12, Brushes.Black, 115, 220)

            Dim notfallart As String = Nothing

            If internistisch_RB.Checked = True Then
                notfallart = "internistischer"
            ElseIf chirurgisch_RB.Checked = True Then
                notfallart = "chirurgischer"
            ElseIf neurologisch_RB.Checked = True Then
                notfallart = "neurologischer"
            Else
                ' Free text is turned into an adjective by adding "er": the text "sonstig" prints
                ' as "sonstiger Notfall". speichern stores the same text without this ending.
                notfallart = sonstige_TXT.Text & "er"
            End If

            .DrawString("--> " & notfallart & " Notfall", font12, Brushes.Black, 115, 250)

            .DrawRectangle(Pens.Black, 100, 300, 700, 140)
            .DrawLine(Pens.White, 110, 300, 193, 300)
            .DrawString("Diagnose", font12, Brushes.Black, 115, 292)

            ' In VB, comparing a String with Nothing treats an empty string as equal, so an empty
            ' meaning prints only the caption.
            If Funkschlüssel_LBL.Text <> Nothing Then
                .DrawString("Funkschlüssel: " & Me.Funkschlüssel_TXT.Text & " = " & Me.Funkschlüssel_LBL.Text, font12, Brushes.Black, 115, 320)
            Else
                .DrawString("Funkschlüssel: ", font12, Brushes.Black, 115, 320)
            End If

            .DrawString("Verdachtsdiagnose: " & Me.Diagnose_CB.Text, font12, Brushes.Black, 115, 380)

            ' The breathing text comes first, then ", intensivpflichtig" if that box is checked.
            ' With empty breathing text the line starts with the comma.
            Dim patient As String = Me.Atmung_CB.Text

            If Intensiv_CB.Checked = True Then
                patient = patient & ", intensivpflichtig"
            End If

            .DrawString("Patient: " & patient, font12, Brushes.Black, 115, 410)

            .DrawRectangle(Pens.Black, 100, 460, 700, 110)
            .DrawLine(Pens.White, 110, 460, 225, 460)
            .DrawString("Patienten Info", font12, Brushes.Black, 115, 452)

            ' If neither gender is selected the variable stays Nothing, which joins as an empty
            ' string, so only "Geschlecht: " is printed.
            Dim geschlecht As String = Nothing

            If männlich_RB.Checked = True Then
                geschlecht = "männlich"
            ElseIf weiblich_RB.Checked = True Then
                geschlecht = "weiblich"
            End If

            .DrawString("Vor- / Nachname: " & Me.Name_CB.Text, font12, Brushes.Black, 115, 480)
            .DrawString("Geschlecht: " & geschlecht, font12, Brushes.Black, 115, 510)
            .DrawString("Geburtstag: " & Me.Geburtstag_TXT.Text & " (" & Me.Alter_TXT.Text & " Jahre)", font12, Brushes.Black, 115, 540)

            .DrawRectangle(Pens.Black, 100, 590, 700, 110)
            .DrawLine(Pens.White, 110, 590, 328, 590)
            .DrawString("Rückmeldung Krankenhaus", font12, Brushes.Black, 115, 582)

            .DrawString("Krankenhaus benachrichtigt um " & Me.benachrichtigtzeit_MB.Text & " Uhr", font12, Brushes.Black, 115, 610)

            ' If no answer is selected the line reads "Krankenhaus " followed by nothing.
            Dim antwort As String = Nothing

            If nimmtauf_RB.Checked = True Then
                antwort = "nimmt auf"
            ElseIf nimmtnichtauf_RB.Checked = True Then
                antwort = "nimmt NICHT auf"
            End If

            .DrawString("Krankenhaus " & antwort, font12, Brushes.Black, 115, 640)

            .DrawString("Rettungsmittel benachrichtigt um " & Me.RDMittelinfozeit_MB.Text & " Uhr", font12, Brushes.Black, 115, 670)

            ' Builds a red polygon 30 units wide and 40 high and moves it so its right edge lies
            ' on the left page margin, 70 units above the bottom of Blatt. The footer text begins
            ' 15 units to the right of that margin.
            Dim matrix1 As New System.Drawing.Drawing2D.Matrix()
            Dim MyPath As New System.Drawing.Drawing2D.GraphicsPath()
            MyPath.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
            matrix1.Translate(PrintDocument1.DefaultPageSettings.Margins.Left - 30, Blatt.Height - 70)
            MyPath.Transform(matrix1)
            e.Graphics.FillPath(Brushes.Red, MyPath)
            ' The footer shows the caption of the main Funkruf form and the print time.
            e.Graphics.DrawString(Funkruf.Text, New Font("Arial", 12), Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 70)
            e.Graphics.DrawString("Stand: " & DateTime.Now.ToString(), font12, Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 50)

            e.Graphics.DrawString("Seite 1", New Font("Arial", 12), Brushes.Blue, Blatt.Width - 80, Blatt.Height - 70)
        End With

    End Sub
    ''' <summary>
    ''' Gives the print job a name made of the form caption, call sign, hospital and the current
    ''' time as a string in the current culture. It then passes PrintDocument1 to the shared
    ''' printing helper; the pages are drawn by the PrintPage handler above.
    ''' </summary>
    Sub drucken()

        Dim mehrfv_var As New mehrfachverwendet
        PrintDocument1.DocumentName = Me.Text & " " & Me.Rufname_TXT.Text & " " & Me.KH_CB.Text & Now
        mehrfv_var.drucker(PrintDocument1)

    End Sub
    ''' <summary>
    ''' Checks every mandatory field before stopping, so all missing fields are marked red at once,
    ''' and fills in derived values along the way. Only if no check sets fehler does it print
    ''' (Aktion "Drucken") or save (any other value).
    ''' </summary>
    Private Sub speichern_Drucken_Abfrage(Aktion As String)

        Dim fehler As Boolean = False

        If Me.Rufname_TXT.Text = "" Then
            Me.Rufname_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            fehler = True
        End If

        If Me.TYP_CB.Text = "" Then
            Me.TYP_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            fehler = True
        End If

        ' If a hospital is entered but has no phone number yet, its data is looked up. This also
        ' cuts the hospital text down to the part before "/".
        If Me.KH_CB.Text = "" Then
            fehler = True
            Me.KH_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
        ElseIf Me.KH_CB.Text <> Nothing And Tel_Nr1_TXT.Text = Nothing Then
            KH_Daten_laden()
        End If

        ' "  :" is the empty text of the arrival-time mask. If both arrival fields are empty,
        ' nothing happens and no error is raised. If only the minutes are given, the time is
        ' computed; if only the time is given, the minutes are computed; if both are given, both
        ' are kept.
        If Me.ankunftmin_TXT.Text = "" And Me.Eintreffenzeit_TXT.Text = "  :" Then
        ElseIf Me.Eintreffenzeit_TXT.Text = "  :" And Me.ankunftmin_TXT.Text <> Nothing Then
            ankunftszeit_berechnen()
        ElseIf Me.Eintreffenzeit_TXT.Text <> "  :" And Me.ankunftmin_TXT.Text = Nothing Then
            Ankunftszeitmin_berechnen()
        End If

        ' An error only when all four type options are unchecked and the free-text field is empty
        ' as well.
        If Me.internistisch_RB.Checked = False And Me.chirurgisch_RB.Checked = False And Me.neurologisch_RB.Checked = False And Me.sonstiges_RB.Checked = False And Me.sonstige_TXT.Text = "" Then
            Me.internistisch_RB.BackColor = Funkruf.Pflichtfeldhinweisrot
            Me.chirurgisch_RB.BackColor = Funkruf.Pflichtfeldhinweisrot
            Me.neurologisch_RB.BackColor = Funkruf.Pflichtfeldhinweisrot
            Me.sonstiges_RB.BackColor = Funkruf.Pflichtfeldhinweisrot
            Me.sonstige_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            fehler = True
        End If

        If Me.Diagnose_CB.Text = "" Then
            fehler = True
            Me.Diagnose_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
        End If

        If Me.Name_CB.Text = "" Then
            fehler = True
            Me.Name_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
        End If

        If Me.männlich_RB.Checked = False And Me.weiblich_RB.Checked = False Then
            Me.männlich_RB.BackColor = Funkruf.Pflichtfeldhinweisrot
            Me.weiblich_RB.BackColor = Funkruf.Pflichtfeldhinweisrot
            fehler = True
        End If

        ' Needs an age, or a complete and valid birth date. If the date is incomplete or invalid
        ' and the age is empty, both fields are marked. The second branch is reached only with a
        ' valid date and fills the age. The third branch fills in only a birth year from the age.
        ' If both fields are filled, neither is changed.
        If Me.Alter_TXT.Text = "" And (Me.Geburtstag_TXT.MaskCompleted = False OrElse Not IsDate(Me.Geburtstag_TXT.Text)) Then
            Me.Alter_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            Me.Geburtstag_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            fehler = True
        ElseIf Me.Alter_TXT.Text = "" And Me.Geburtstag_TXT.MaskCompleted = True Then
            Me.Alter_TXT.Text = ExactAge(Me.Geburtstag_TXT.Text)
        ElseIf Me.Alter_TXT.Text <> "" And Me.Geburtstag_TXT.MaskCompleted = False Then
            Geburtstag_berechnen()
        End If

        ' Both notification time masks must be complete. Only the check boxes that are still
        ' unchecked turn red, but fehler is set even when both boxes are checked and only a mask
        ' is incomplete.
        If benachrichtigtzeit_MB.MaskCompleted = False Or RDMittelinfozeit_MB.MaskCompleted = False Then
            If Krankenhausbenachrichtigt_CB.Checked = False Then
                Krankenhausbenachrichtigt_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If RDMittelinfo_CB.Checked = False Then
                RDMittelinfo_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            fehler = True
        End If

        If fehler = True Then
            Dim info As New Info_Dialog("Eingaben überprüfen", Color.Red)
            info.Show()
        Else
            If Aktion = "Drucken" Then
                drucken()
            Else
                speichern()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Only a birth year can be derived from an age: current year minus age, written after the "  .
    ''' ." mask text, so day and month stay empty. Example: current year 2024 and age 30 gives "  .
    ''' .1994". Non-numeric age text makes the implicit conversion throw; the error is logged and a
    ''' message is shown, with more detail when Funkruf.debug is set.
    ''' </summary>
    Sub Geburtstag_berechnen()

        Try
            Dim alter As Integer = 0

            ' The year string "yyyy" is converted to Integer implicitly.
            alter = Date.Now.ToString("yyyy")

            alter = alter - Me.Alter_TXT.Text

            Me.Geburtstag_TXT.Text = "  .  ." & alter

        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

            If Funkruf.debug = True Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """")
            Else
                MsgBox("Fehler bei der Konvertierung des Alters!")
            End If


        End Try

    End Sub
    ''' <summary>
    ''' Current time plus the entered minutes, as time only. Example: at 14:50:10, 15 minutes gives
    ''' "15:05:10"; at 23:50, 20 minutes gives "00:10:..", because the date part is dropped.
    ''' </summary>
    Sub ankunftszeit_berechnen()

        Eintreffenzeit_TXT.Text = Date.Now.AddMinutes(ankunftmin_TXT.Text).ToString("HH:mm:ss")

    End Sub
    ''' <summary>
    ''' Both values come from time-only text, so they share the same date part and their difference
    ''' is just the difference in clock time. The current time is cut to whole minutes first.
    ''' Example: arrival "15:05" at 14:50:40 gives 15. An arrival time earlier than now gives a
    ''' negative number.
    ''' </summary>
    Sub Ankunftszeitmin_berechnen()
        Dim eintreffenzeit As Date = Eintreffenzeit_TXT.Text
        Dim AktuelleZeit As Date = Date.Now.ToString("HH:mm")

        Dim minutes As TimeSpan = eintreffenzeit.Subtract(AktuelleZeit)

        ' TotalMinutes is a Double, so seconds in the arrival time give fractions: "15:05:30" at
        ' 14:50 gives 15.5.
        ankunftmin_TXT.Text = minutes.TotalMinutes
    End Sub


    ''' <summary>
    ''' Looks up phone numbers and address for the hospital name in Telefon (by Name) and then in
    ''' Objektverzeichnis (by Objekt). The second query runs last, so if both tables have a match,
    ''' its values overwrite the first. Within one query the last matching row wins, and with no
    ''' match the fields keep their current values.
    ''' </summary>
    Sub KH_Daten_laden()
        ' Keeps the trimmed part before the first "/": "Klinikum Nord / Stadt" becomes "Klinikum
        ' Nord"; text without "/" is only trimmed. Changing the text also fires
        ' voranmeldentxt_TextChanged.
        KH_CB.Text = Split(KH_CB.Text, "/").First.Trim

        con.Close()
        con.Open()

        cmd.Parameters.Clear()
        cmd.CommandText = "select * from Telefon where Name = ?"
        cmd.Parameters.AddWithValue("?", KH_CB.Text)
        reader = cmd.ExecuteReader()
        ' The reader has already been created with these values, so clearing the parameters here
        ' only prepares the shared command for its next use.
        cmd.Parameters.Clear()

        Do While reader.Read()
            Tel_Nr1_TXT.Text = reader("Telefon").ToString
            Tel_Nr2_TXT.Text = reader("Telefon2").ToString
            Transportziel_Straße_CB.Text = reader("Straße").ToString & " " & reader("Hausnummer").ToString
            Transportziel_Ort_CB.Text = reader("Ort").ToString
        Loop
        reader.Close()

        con.Close()

        con.Close()

        con.Open()

        cmd.Parameters.Clear()
        cmd.CommandText = "select * from Objektverzeichnis where Objekt = ?"
        cmd.Parameters.AddWithValue("?", KH_CB.Text)
        reader = cmd.ExecuteReader()
        cmd.Parameters.Clear()

        Do While reader.Read()
            Tel_Nr1_TXT.Text = reader("Telefon").ToString
            Tel_Nr2_TXT.Text = reader("Telefon2").ToString
            Transportziel_Straße_CB.Text = reader("Straße").ToString & " " & reader("Hausnummer").ToString
            Transportziel_Ort_CB.Text = reader("Ort").ToString
        Loop
        reader.Close()

        con.Close()
    End Sub
    ''' <summary>
    ''' Enter in the birth-date box computes the age.
    ''' </summary>
    Private Sub Geburtstagtxt_KeyDown(sender As Object, e As KeyEventArgs) Handles Geburtstag_TXT.KeyDown
        If e.KeyCode = Keys.Enter Then
            Alter_berechnen()
        End If
    End Sub
    ''' <summary>
    ''' Fills the age only from a completely typed, valid date; otherwise it shows a red hint and
    ''' leaves the age as it is.
    ''' </summary>
    Private Sub Alter_berechnen()

        If Geburtstag_TXT.MaskCompleted = True AndAlso IsDate(Geburtstag_TXT.Text) Then
            Alter_TXT.Text = ExactAge(Geburtstag_TXT.Text)
        Else
            Dim info As New Info_Dialog("Geburtsdatum überprüfen", Color.Red)
            info.Show()
        End If

    End Sub

    ''' <summary>
    ''' Enter in the age box derives the birth year; an empty age only shows a hint.
    ''' </summary>
    Private Sub Altertxt_KeyDown(sender As Object, e As KeyEventArgs) Handles Alter_TXT.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Alter_TXT.Text <> "" Then
                Geburtstag_berechnen()
            Else
                Dim info As New Info_Dialog("Alter überprüfen", Color.Red)
                info.Show()
            End If

        End If
    End Sub

    ''' <summary>
    ''' An empty minutes field turns yellow. The TextChanged handlers of either arrival field set it
    ''' back to Window once text is entered.
    ''' </summary>
    Private Sub ankunftmin_KeyDown(sender As Object, e As KeyEventArgs) Handles ankunftmin_TXT.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ankunftmin_TXT.Text = "" Then
                Dim info As New Info_Dialog("Eingabe überprüfen", Color.Red)
                info.Show()
                ankunftmin_TXT.BackColor = Color.Yellow
            Else
                ankunftszeit_berechnen()
            End If
        End If
    End Sub
    Private Sub Eintreffentxt_KeyDown(sender As Object, e As KeyEventArgs) Handles Eintreffenzeit_TXT.KeyDown
        If e.KeyCode = Keys.Enter Then
            Ankunftszeitmin_berechnen()
        End If
    End Sub
    ''' <summary>
    ''' Accepts only digits and backspace (Chr(8)). Setting Handled to True discards any other key
    ''' press.
    ''' </summary>
    Private Sub ankunftmin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ankunftmin_TXT.KeyPress

        If Not "1234567890".Contains(e.KeyChar) And Not e.KeyChar = Chr(8) Then
            e.Handled = True
        End If

    End Sub
    Private Sub Voranmeldentxt_KeyDown(sender As Object, e As KeyEventArgs) Handles KH_CB.KeyDown
        If e.KeyCode = Keys.Enter And KH_CB.Text <> Nothing Then
            KH_Daten_laden()
        End If
    End Sub
    ''' <summary>
    ''' Searches with LIKE '%text%', so a partial code matches as well. Every matching row
    ''' overwrites the label, so the meaning of the last match remains; with no match the label
    ''' keeps its old text. Errors are logged, and a message appears only when Funkruf.debug is set.
    ''' </summary>
    Private Sub Funkschlüsselbox_KeyDown(sender As Object, e As KeyEventArgs) Handles Funkschlüssel_TXT.KeyDown
        If e.KeyCode = Keys.Enter And Funkschlüssel_TXT.Text <> Nothing Then
            Try
                con.Close()

                con.Open()

                cmd.Parameters.Clear()
                cmd.CommandText = "select * from Funkschlüssel where Code like ?"
                cmd.Parameters.AddWithValue("?", "%" & Funkschlüssel_TXT.Text & "%")
                reader = cmd.ExecuteReader()
                cmd.Parameters.Clear()

                Do While reader.Read()
                    Funkschlüssel_LBL.Text = reader("Bedeutung").ToString
                Loop
                reader.Close()

                con.Close()
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

                If Funkruf.debug = True Then
                    MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """")
                End If
            End Try
        End If
    End Sub
    Private Sub Altertxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Alter_TXT.KeyPress
        If Not "1234567890".Contains(e.KeyChar) And Not e.KeyChar = Chr(8) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+P prints through the same mandatory-field check as the print button.
    ''' </summary>
    Private Sub Voranmeldung_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.P And e.Control Then
            speichern_Drucken_Abfrage("Drucken")
        End If
    End Sub
    ''' <summary>
    ''' Once text is typed, the red mandatory marker gives way to the normal mandatory background.
    ''' The TextChanged handlers below use the same pattern for the other fields.
    ''' </summary>
    Private Sub Rufname_TextChanged(sender As Object, e As EventArgs) Handles Rufname_TXT.TextChanged
        If Me.Rufname_TXT.Text <> "" And Me.Rufname_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Me.Rufname_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    ''' <summary>
    ''' Controls the sequence "hospital notified" → hospital's answer → rescue unit informed.
    ''' Checking the box enables the answer group; the rescue-unit box is enabled only if an answer
    ''' is already selected. Unchecking disables and clears every later step. Unchecking
    ''' RDMittelinfo_CB here fires its own handler too.
    ''' </summary>
    Private Sub Krankenhausbenachrichtigt_CheckedChanged(sender As Object, e As EventArgs) Handles Krankenhausbenachrichtigt_CB.CheckedChanged

        ' The time stamp is written before the Checked test, so it also happens on unchecking; the
        ' Else branch then clears it again.
        If benachrichtigtzeit_MB.MaskCompleted = False Then
            benachrichtigtzeit_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        End If

        ' Runs before the Else branch unchecks RDMittelinfo_CB; that box's handler calls
        ' druckfreigabe again with the final state.
        druckfreigabe()

        If Krankenhausbenachrichtigt_CB.Checked = True Then
            AntwortKH_GB.Enabled = True
            benachrichtigtzeit_MB.Enabled = True
            If Krankenhausbenachrichtigt_CB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
                Krankenhausbenachrichtigt_CB.BackColor = Funkruf.Pflichtfeldbackground
            End If

            If nimmtauf_RB.Checked = True Or nimmtnichtauf_RB.Checked = True Then
                RDMittelinfo_CB.Enabled = True
            End If
        Else
            AntwortKH_GB.Enabled = False
            RDMittelinfo_CB.Enabled = False
            RDMittelinfozeit_MB.Enabled = False
            benachrichtigtzeit_MB.Enabled = False
            benachrichtigtzeit_MB.Clear()
            RDMittelinfozeit_MB.Clear()
            nimmtnichtauf_RB.Checked = False
            nimmtauf_RB.Checked = False
            RDMittelinfo_CB.Checked = False
        End If

    End Sub

    Private Sub ankunftmin_TextChanged(sender As Object, e As EventArgs) Handles ankunftmin_TXT.TextChanged
        If ankunftmin_TXT.Text <> "" And ankunftmin_TXT.BackColor = Color.Yellow Then
            ankunftmin_TXT.BackColor = SystemColors.Window
        End If
        If ankunftmin_TXT.Text <> "" And Eintreffenzeit_TXT.BackColor = Color.Yellow Then
            Eintreffenzeit_TXT.BackColor = SystemColors.Window
        End If
    End Sub
    ''' <summary>
    ''' Checking stamps the current time if the mask is still incomplete and clears the red marker.
    ''' Unchecking disables and empties the time. In both cases printing is re-evaluated.
    ''' </summary>
    Private Sub RDMittelinfo_CheckedChanged(sender As Object, e As EventArgs) Handles RDMittelinfo_CB.CheckedChanged
        If RDMittelinfo_CB.Checked = True Then
            RDMittelinfozeit_MB.Enabled = True
            If RDMittelinfozeit_MB.MaskCompleted = False Then
                RDMittelinfozeit_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            End If
            If RDMittelinfo_CB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
                RDMittelinfo_CB.BackColor = Funkruf.Pflichtfeldbackground
            End If
        End If

        If RDMittelinfo_CB.Checked = False Then
            RDMittelinfozeit_MB.Enabled = False
            RDMittelinfozeit_MB.Clear()
        End If

        druckfreigabe()

    End Sub
    ''' <summary>
    ''' Selecting either answer enables the rescue-unit box. When one option is selected the other
    ''' is unchecked, so both handlers run. The box is only disabled again if the hospital box is
    ''' unchecked as well.
    ''' </summary>
    Private Sub nimmtauf_CheckedChanged(sender As Object, e As EventArgs) Handles nimmtauf_RB.CheckedChanged
        If nimmtauf_RB.Checked = True Then
            RDMittelinfo_CB.Enabled = True
        ElseIf Krankenhausbenachrichtigt_CB.Checked = False Then
            RDMittelinfo_CB.Enabled = False
        End If
    End Sub
    Private Sub nimmtnichtauf_CheckedChanged(sender As Object, e As EventArgs) Handles nimmtnichtauf_RB.CheckedChanged
        If nimmtnichtauf_RB.Checked = True Then
            RDMittelinfo_CB.Enabled = True
        ElseIf Krankenhausbenachrichtigt_CB.Checked = False Then
            RDMittelinfo_CB.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Comparing with Nothing also matches an empty string. An empty hospital sets both phone
    ''' fields to "-" and empties the address.
    ''' </summary>
    Private Sub voranmeldentxt_TextChanged(sender As Object, e As EventArgs) Handles KH_CB.TextChanged

        If KH_CB.Text = Nothing Then
            Tel_Nr1_TXT.Text = "-"
            Tel_Nr2_TXT.Text = "-"

            Transportziel_Ort_CB.Text = ""
            Transportziel_Straße_CB.Text = ""
        End If

        If KH_CB.Text <> "" And Me.KH_CB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Me.KH_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If

    End Sub
    ''' <summary>
    ''' Clearing the code also clears its meaning, so the print does not show a meaning that no
    ''' longer has a code.
    ''' </summary>
    Private Sub Funkschlüsselbox_TextChanged(sender As Object, e As EventArgs) Handles Funkschlüssel_TXT.TextChanged
        If Funkschlüssel_TXT.Text = Nothing Then
            Funkschlüssel_LBL.Text = Nothing
        End If
    End Sub
    Private Sub Diagnosetxt_TextChanged(sender As Object, e As EventArgs) Handles Diagnose_CB.TextChanged
        If Me.Diagnose_CB.Text <> "" And Me.Diagnose_CB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Me.Diagnose_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    Private Sub vornachnametxt_TextChanged(sender As Object, e As EventArgs) Handles Name_CB.TextChanged
        If Me.Name_CB.Text <> "" And Me.Name_CB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Me.Name_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    ''' <summary>
    ''' Shared by both gender options. In VB, And binds tighter than Or, so this reads (female
    ''' checked and red) or (male checked and red). Then both options lose the red marker.
    ''' </summary>
    Private Sub female_CheckedChanged(sender As Object, e As EventArgs) Handles weiblich_RB.CheckedChanged, männlich_RB.CheckedChanged

        If weiblich_RB.Checked = True And weiblich_RB.BackColor = Funkruf.Pflichtfeldhinweisrot Or männlich_RB.Checked = True And männlich_RB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            weiblich_RB.BackColor = Funkruf.Pflichtfeldbackground
            männlich_RB.BackColor = Funkruf.Pflichtfeldbackground
        End If

    End Sub
    ''' <summary>
    ''' Shared by the four type options and the free-text field. Once any of them is set while still
    ''' red, all five lose the marker (And binds tighter than Or). The free-text field is enabled
    ''' only while "sonstiges" is selected.
    ''' </summary>
    Private Sub internistisch_CheckedChanged(sender As Object, e As EventArgs) Handles internistisch_RB.CheckedChanged, chirurgisch_RB.CheckedChanged, neurologisch_RB.CheckedChanged, sonstiges_RB.CheckedChanged, sonstige_TXT.TextChanged

        If internistisch_RB.Checked = True And internistisch_RB.BackColor = Funkruf.Pflichtfeldhinweisrot Or chirurgisch_RB.Checked = True And chirurgisch_RB.BackColor = Funkruf.Pflichtfeldhinweisrot Or neurologisch_RB.Checked = True And neurologisch_RB.BackColor = Funkruf.Pflichtfeldhinweisrot Or sonstiges_RB.Checked = True And sonstiges_RB.BackColor = Funkruf.Pflichtfeldhinweisrot Or sonstige_TXT.Text <> "" And sonstige_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            internistisch_RB.BackColor = Funkruf.Pflichtfeldbackground
            chirurgisch_RB.BackColor = Funkruf.Pflichtfeldbackground
            neurologisch_RB.BackColor = Funkruf.Pflichtfeldbackground
            sonstiges_RB.BackColor = Funkruf.Pflichtfeldbackground
            sonstige_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If

        If sonstiges_RB.Checked = True Then
            sonstige_TXT.Enabled = True
        Else
            sonstige_TXT.Enabled = False
            ' Mono raises TextChanged also when an empty box is emptied again, which would call this handler without end.
            If sonstige_TXT.Text <> "" Then sonstige_TXT.Text = Nothing
        End If
    End Sub
    Private Sub Eintreffentxt_TextChanged(sender As Object, e As EventArgs) Handles Eintreffenzeit_TXT.TextChanged
        If Eintreffenzeit_TXT.Text <> "" And ankunftmin_TXT.BackColor = Color.Yellow Then
            ankunftmin_TXT.BackColor = SystemColors.Window
        End If
        If Eintreffenzeit_TXT.Text <> "" And Eintreffenzeit_TXT.BackColor = Color.Yellow Then
            Eintreffenzeit_TXT.BackColor = SystemColors.Window
        End If
    End Sub
    ''' <summary>
    ''' Age and birth date clear each other's red marker, because either value is enough for
    ''' validation. "  .  .    " is the empty text of the date mask.
    ''' </summary>
    Private Sub Altertxt_TextChanged(sender As Object, e As EventArgs) Handles Alter_TXT.TextChanged
        If Me.Alter_TXT.Text <> "" And Me.Alter_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Me.Alter_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
        If Me.Geburtstag_TXT.Text <> "  .  .    " And Me.Geburtstag_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Me.Geburtstag_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If

    End Sub
    Private Sub Geburtstag_TextChanged(sender As Object, e As EventArgs) Handles Geburtstag_TXT.TextChanged
        If Me.Alter_TXT.Text <> "" And Me.Alter_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Me.Alter_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
        If Me.Geburtstag_TXT.Text <> "  .  .    " And Me.Geburtstag_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Me.Geburtstag_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    ''' <summary>
    ''' Puts the cursor at the start of the mask, so typing fills it from the first position.
    ''' </summary>
    Private Sub Eintreffentxt_MouseClick(sender As Object, e As MouseEventArgs) Handles Eintreffenzeit_TXT.MouseClick
        Eintreffenzeit_TXT.SelectionStart = 0
    End Sub
    Private Sub Geburtstagtxt_MouseClick(sender As Object, e As MouseEventArgs) Handles Geburtstag_TXT.MouseClick
        Geburtstag_TXT.SelectionStart = 0
    End Sub
    Private Sub benachrichtigtzeit_MouseClick(sender As Object, e As MouseEventArgs)
        benachrichtigtzeit_MB.SelectionStart = 0
    End Sub
    Private Sub RDMittelinfozeit_MouseClick(sender As Object, e As MouseEventArgs)
        RDMittelinfozeit_MB.SelectionStart = 0
    End Sub
    ''' <summary>
    ''' Takes the vehicle type from the incident's _Fahrzeuge table for the entered call sign. It
    ''' calls db_connection because the constructor can call it before Load has set the connection.
    ''' The last matching row wins; with no match the type is kept.
    ''' </summary>
    Private Sub Fahrzeugtyp_suchen()

        If Rufname_TXT.Text <> "" Then
            db_connection()
            con.Close()

            con.Open()

            cmd.Parameters.Clear()
            cmd.CommandText = "select Typ from " & Einsatz_aktuell & "_Fahrzeuge where Funkruf = ? "
            cmd.Parameters.AddWithValue("?", Rufname_TXT.Text)
            reader = cmd.ExecuteReader()
            cmd.Parameters.Clear()
            Do While reader.Read()
                TYP_CB.Text = reader("Typ").ToString
            Loop
            reader.Close()

            con.Close()
        End If

    End Sub
    Private Sub Rufname_KeyDown(sender As Object, e As KeyEventArgs) Handles Rufname_TXT.KeyDown

        If e.KeyCode = Keys.Enter Then
            Fahrzeugtyp_suchen()
        End If

    End Sub
    ''' <summary>
    ''' Loads a documented patient by ID. Val reads the leading number, so "12a" is treated as 12
    ''' and text with no leading digits as 0. The name is written as "Nachname Vorname".
    ''' </summary>
    Private Sub Pat_Nr_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Pat_Nr_CB.KeyDown
        If e.KeyCode = Keys.Enter Then

            If Pat_Nr_CB.Text <> "" Then
                con.Close()
                con.Open()

                cmd.Parameters.Clear()
                cmd.CommandText = "select * from " & Einsatz_aktuell & "_Patientendokumentation where PatID = ?"
                cmd.Parameters.AddWithValue("?", Val(Pat_Nr_CB.Text))
                reader = cmd.ExecuteReader()
                cmd.Parameters.Clear()
                Do While reader.Read()
                    Name_CB.Text = reader("Nachname").ToString() & " " & reader("Vorname").ToString()
                    Diagnose_CB.Text = reader("Diagnose").ToString()
                    Geburtstag_TXT.Text = reader("geb").ToString()
                    ' The old age is cleared so it cannot remain next to a new birth date.
                    ' Alter_berechnen fills it again below if the date mask is complete.
                    Alter_TXT.Text = ""
                    If reader("geschlecht").ToString = "männlich" Then
                        männlich_RB.Checked = True
                    End If
                    If reader("geschlecht").ToString = "weiblich" Then
                        weiblich_RB.Checked = True
                    End If
                Loop
                reader.Close()
                con.Close()

                If Geburtstag_TXT.MaskCompleted = True Then
                    Alter_berechnen()
                End If
            End If
        End If

    End Sub

    Private Sub Neu_BTN_Click(sender As Object, e As EventArgs) Handles Neu_BTN.Click
        neu()
    End Sub

    ''' <summary>
    ''' Starts a new entry: clears the form, enables the entry groups and notification controls, and
    ''' makes Speichern available. The answer group stays disabled until the hospital box is
    ''' checked.
    ''' </summary>
    Private Sub neu()

        leeren()

        FZinfo_GB.Enabled = True
        KHinfo_GB.Enabled = True
        Diagnose_GB.Enabled = True
        Patinfo_GB.Enabled = True
        AntwortKH_GB.Enabled = False
        Krankenhausbenachrichtigt_CB.Enabled = True
        RDMittelinfo_CB.Enabled = True
        benachrichtigtzeit_MB.Enabled = True
        RDMittelinfozeit_MB.Enabled = True

        Neu_BTN.BackColor = Color.Transparent
        speichern_BTN.BackColor = Color.Red

        speichern_BTN.Enabled = True

        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)

    End Sub

    ''' <summary>
    ''' Turns the option buttons into text, inserts one row, writes two radio-log entries, then
    ''' empties the form and reloads the list so the new entry appears. Free-text emergency types
    ''' are stored without the "er" ending that the print adds.
    ''' </summary>
    Private Sub speichern()

        Dim notfallart As String = Nothing

        If internistisch_RB.Checked = True Then
            notfallart = "internistischer"
        ElseIf chirurgisch_RB.Checked = True Then
            notfallart = "chirurgischer"
        ElseIf neurologisch_RB.Checked = True Then
            notfallart = "neurologischer"
        Else
            notfallart = Me.sonstige_TXT.Text
        End If


        Dim geschlecht As String = Nothing

        If männlich_RB.Checked = True Then
            geschlecht = "männlich"
        ElseIf weiblich_RB.Checked = True Then
            geschlecht = "weiblich"
        End If

        Dim antwort As String = Nothing

        If nimmtauf_RB.Checked = True Then
            antwort = "nimmt auf"
        ElseIf nimmtnichtauf_RB.Checked = True Then
            antwort = "nimmt nicht auf"
        End If

        con.Close()
        con.Open()


        cmd.Parameters.Clear()
        ' Of the 24 columns, 22 are "?" parameters, added below in column order. intensivpflichtig
        ' is written inline as the CheckState number in quotes, and Uhrzeit as "dd.MM.yyyy HH:mm".
        ' The list shows that time text again, and selecting an entry parses it back with CDate.
        cmd.CommandText = "insert into " & Einsatz_aktuell & "_Voranmeldung (Funkrufname, Typ, Krankenhaus, Ort, Straße, Telefonnummer1, Telefonnummer2, eintreffenin, eintreffenum, Bereich, PatNr, PersonName, Geschlecht, PatAlter, Geburtstag, Funkschlüssel, Diagnose, beatmet, intensivpflichtig, KHinformiert, KHAntwort, RDinformiert, erstelltvon, Uhrzeit) " &
            "values (?, " &
            "?, " &
            "?, " &
            "?, " &
            "?, " &
            "? , " &
            "?, " &
            "?, " &
            "?, " &
            "?, " &
            "?, " &
            "?, " &
            "?, " &
            "?, " &
            "?, " &
            "?, " &
            "?, " &
            "?, " &
            "'" & CInt(Intensiv_CB.CheckState) & "', " &
            "?, " &
            "?, " &
            "?, " &
            "?, " &
            "'" & DateTime.Now.ToString("dd.MM.yyyy HH:mm") & "')"
        cmd.Parameters.AddWithValue("?", Rufname_TXT.Text)
        cmd.Parameters.AddWithValue("?", TYP_CB.Text)
        cmd.Parameters.AddWithValue("?", KH_CB.Text)
        cmd.Parameters.AddWithValue("?", Transportziel_Ort_CB.Text)
        cmd.Parameters.AddWithValue("?", Transportziel_Straße_CB.Text)
        cmd.Parameters.AddWithValue("?", Tel_Nr1_TXT.Text)
        cmd.Parameters.AddWithValue("?", Tel_Nr2_TXT.Text)
        cmd.Parameters.AddWithValue("?", ankunftmin_TXT.Text)
        cmd.Parameters.AddWithValue("?", Eintreffenzeit_TXT.Text)
        ' If(x, "") binds an empty string where no option was selected, instead of Nothing.
        cmd.Parameters.AddWithValue("?", If(notfallart, ""))
        cmd.Parameters.AddWithValue("?", Pat_Nr_CB.Text)
        cmd.Parameters.AddWithValue("?", Name_CB.Text)
        cmd.Parameters.AddWithValue("?", If(geschlecht, ""))
        cmd.Parameters.AddWithValue("?", Alter_TXT.Text)
        cmd.Parameters.AddWithValue("?", Geburtstag_TXT.Text)
        cmd.Parameters.AddWithValue("?", Funkschlüssel_LBL.Text)
        cmd.Parameters.AddWithValue("?", Diagnose_CB.Text)
        cmd.Parameters.AddWithValue("?", Atmung_CB.Text)
        cmd.Parameters.AddWithValue("?", Me.benachrichtigtzeit_MB.Text)
        cmd.Parameters.AddWithValue("?", If(antwort, ""))
        cmd.Parameters.AddWithValue("?", Me.RDMittelinfozeit_MB.Text)
        cmd.Parameters.AddWithValue("?", If(Dispo_Name, ""))

        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()

        ' Two log entries: a notice that the announcement was saved, and one with the hospital and
        ' its answer, stamped with the time the rescue unit was informed.
        meldungen.Meldung_Funkptrotokoll_eintragen(Dispo_Kürzel, "", "Voranmeldung von " & Rufname_TXT.Text & " gespeichert", Date.Now.ToString, Dispo_Kürzel, "Info", Fahrzeuge.get_FZ_ENR_from_Funkruf(Me.Rufname_TXT.Text), False, "", "")
        meldungen.Meldung_Funkptrotokoll_eintragen(Dispo_Kürzel, Rufname_TXT.Text, KH_CB.Text & " " & antwort, RDMittelinfozeit_MB.Text, Dispo_Kürzel, "Info", Fahrzeuge.get_FZ_ENR_from_Funkruf(Me.Rufname_TXT.Text), False, "", "")

        ' Runs once, after both log entries have been written.
        Funkruf.DB_Update_Senden("funkprotokoll")

        If nimmtnichtauf_RB.Checked = True Then

            KH_CB.Text = ""
            ankunftmin_TXT.Text = ""
            Eintreffenzeit_TXT.Text = ""

            Krankenhausbenachrichtigt_CB.Checked = False
            nimmtauf_RB.Checked = False
            nimmtnichtauf_RB.Checked = False
            RDMittelinfo_CB.Checked = False

        End If

        Dim info As New Info_Dialog("Voranmeldung erfolgreich gespeichert", Color.Green)
        info.Show()

        ' Empties and disables the form again, so the next entry needs Neu.
        leeren()

        voranmeldungen_laden()

    End Sub
    Private Sub speichern_BTN_Click(sender As Object, e As EventArgs) Handles speichern_BTN.Click
        speichern_Drucken_Abfrage("Speichern")
    End Sub

    ''' <summary>
    ''' Reloads a stored announcement from its list text "&lt;Uhrzeit&gt;  |  &lt;call sign&gt;  |
    ''' &lt;hospital&gt;". The time is parsed and rewritten as yyyy-MM-dd HH:mm:ss inside #...# for
    ''' an Access date literal; call sign and hospital are passed as parameters.
    ''' </summary>
    Private Sub Voranmeldungen_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Voranmeldungen_CB.SelectedIndexChanged
        If Voranmeldungen_CB.Text = "" Then
            Exit Sub
        End If

        Dim fahrzeug As String = ""
        Dim patientengeschlecht As String = ""
        Dim notfallart As String = ""
        Dim antwort As String = ""

        ' The boxes are checked before the fields are filled. Their handlers may stamp the current
        ' time, but the stored times read below overwrite it.
        Krankenhausbenachrichtigt_CB.Enabled = True
        RDMittelinfo_CB.Enabled = True
        Krankenhausbenachrichtigt_CB.Checked = True
        RDMittelinfo_CB.Checked = True
        benachrichtigtzeit_MB.Enabled = True
        RDMittelinfozeit_MB.Enabled = True

        con.Close()

        con.Open()


        Dim split_string() As String = Voranmeldungen_CB.Text.Split("|")

        Dim uhrzeit As String = CDate(split_string(0).Trim).ToString("yyyy-MM-dd HH:mm:ss")
        Dim funkrufname As String = split_string(1).Trim
        Dim kh As String = split_string(2).Trim

        cmd.Parameters.Clear()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Voranmeldung " &
            "where Uhrzeit = #" & uhrzeit & "# and Funkrufname = ? and Krankenhaus = ?"
        cmd.Parameters.AddWithValue("?", funkrufname)
        cmd.Parameters.AddWithValue("?", kh)
        reader = cmd.ExecuteReader()
        cmd.Parameters.Clear()

        Do While reader.Read()
            Rufname_TXT.Text = reader("Funkrufname").ToString()
            TYP_CB.Text = reader("Typ").ToString()
            KH_CB.Text = reader("Krankenhaus").ToString()
            Transportziel_Ort_CB.Text = reader("Ort").ToString()
            Transportziel_Straße_CB.Text = reader("Straße").ToString()
            Tel_Nr1_TXT.Text = reader("Telefonnummer1").ToString()
            Tel_Nr2_TXT.Text = reader("Telefonnummer2").ToString()
            ankunftmin_TXT.Text = reader("eintreffenin").ToString()
            Eintreffenzeit_TXT.Text = reader("eintreffenum").ToString()
            fahrzeug = reader("Bereich").ToString()
            Pat_Nr_CB.Text = reader("PatNR").ToString()
            Name_CB.Text = reader("PersonName").ToString()
            patientengeschlecht = reader("geschlecht").ToString
            Alter_TXT.Text = reader("Patalter").ToString()
            Geburtstag_TXT.Text = reader("Geburtstag").ToString()
            Funkschlüssel_LBL.Text = reader("Funkschlüssel").ToString()
            Diagnose_CB.Text = reader("Diagnose").ToString()
            Atmung_CB.Text = reader("Beatmet").ToString()
            ' The stored CheckState text is converted implicitly: "0" becomes False and "1"
            ' becomes True.
            Intensiv_CB.Checked = reader("intensivpflichtig").ToString()
            benachrichtigtzeit_MB.Text = reader("KHinformiert").ToString()
            antwort = reader("KHAntwort").ToString()
            RDMittelinfozeit_MB.Text = reader("RDinformiert").ToString()
            Aufgenommen_von_Dispo.Text = "Voranmeldung aufgenommen von " & reader("erstelltvon").ToString()
        Loop

        con.Close()
        reader.Close()

        ' The Bereich column holds the emergency type. Any value other than the three fixed ones,
        ' including an empty one, selects "sonstiges" with that text.
        If fahrzeug = "internistischer" Then
            internistisch_RB.Checked = True
        End If
        If fahrzeug = "chirurgischer" Then
            chirurgisch_RB.Checked = True
        End If
        If fahrzeug = "neurologischer" Then
            neurologisch_RB.Checked = True
        End If
        If fahrzeug <> "internistischer" And fahrzeug <> "chirurgischer" And fahrzeug <> "neurologischer" Then
            sonstiges_RB.Checked = True
            sonstige_TXT.Text = fahrzeug
        End If

        ' Any value other than "weiblich" selects "männlich", and any answer other than "nimmt
        ' auf" selects "nimmt nicht auf".
        If patientengeschlecht = "weiblich" Then
            weiblich_RB.Checked = True
        Else
            männlich_RB.Checked = True
        End If

        If antwort = "nimmt auf" Then
            nimmtauf_RB.Checked = True
        Else
            nimmtnichtauf_RB.Checked = True
        End If

        FZinfo_GB.Enabled = True
        KHinfo_GB.Enabled = True
        Diagnose_GB.Enabled = True
        Patinfo_GB.Enabled = True
        AntwortKH_GB.Enabled = True
        ' A loaded entry cannot be saved again; Neu has to start a new one.
        speichern_BTN.BackColor = Color.Transparent

        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)

        Neu_BTN.BackColor = Color.Red
        Neu_BTN.Enabled = True
        speichern_BTN.Enabled = False

    End Sub
    ''' <summary>
    ''' Clicking the meaning copies it into the suspected diagnosis.
    ''' </summary>
    Private Sub Funkschlüssel_LBL_Click(sender As Object, e As EventArgs) Handles Funkschlüssel_LBL.Click
        Diagnose_CB.Text = Me.Funkschlüssel_LBL.Text
    End Sub

    Private Sub Funkschlüssel_Click(sender As Object, e As EventArgs) Handles Funkschlüsselbtn.Click
        Funkschlüssel.Show()
    End Sub

    ''' <summary>
    ''' The rescue-unit box cannot be used before an answer is selected: it is disabled, focus moves
    ''' to the first answer option, and a hint is shown.
    ''' </summary>
    Private Sub RDMittelinfo_GotFocus(sender As Object, e As EventArgs) Handles RDMittelinfo_CB.GotFocus
        If nimmtauf_RB.Checked = False And nimmtnichtauf_RB.Checked = False Then
            RDMittelinfo_CB.Enabled = False
            RDMittelinfozeit_MB.Enabled = False
            nimmtauf_RB.Focus()

            Dim info As New Info_Dialog("Keine Antwort des Krankenhauses eingetragen.", Color.Red)
            info.Show()
        End If
    End Sub

End Class
