' Loads one situation report from the OleDb database and prints it as a form. Drucken sets up the
' shared connection and calls Daten_laden. Daten_laden copies the row it reads into the class
' fields, works out the MANV level and the list of requested services, builds the free text and
' starts the PrintDocument, either directly or after a PrintDialog. PrintPage then draws from
' those fields. It draws the fixed sections only while nummer is 1, and it spreads the remaining
' text over further pages by cutting the printed part off zuDrucken. Typ and ID must be set before
' Drucken is called.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D

Public Class Lagemeldung_Drucken3
    ''' <summary>
    ''' con, cmd and reader are shared by Daten_laden and PrintPage. PrintPage reuses cmd for a
    ''' second query, so the command text and parameters set during loading do not survive printing.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Display names of the requested services. Daten_laden rebuilds the list and PrintPage draws
    ''' it, at most four per row.
    ''' </summary>
    Dim Nachalarm As New List(Of String)
    ''' <summary>
    ''' A new instance loads a single report by its ID unless Typ is changed.
    ''' </summary>
    Private _typ As Typ_enum = Typ_enum.einzeln
    Dim _ID As String
    WithEvents Printdocument1 As New PrintDocument
    ''' <summary>
    ''' Selects the WHERE clause in Daten_laden: einzeln filters by report ID, untereinsatz filters
    ''' by ENR, and einsatz adds no filter.
    ''' </summary>
    Enum Typ_enum
        einsatz
        untereinsatz
        einzeln
    End Enum
    Dim Stichwort As String
    Dim einsatzbezeichnung As String
    Dim einsatznummer As String
    Dim Meldungvon As String
    Dim Meldungzeit As String
    Dim Datum As String
    Dim Lagewiegemeldet_CB As Boolean
    Dim GSGEinsatz As Boolean
    Dim UnNummer As String
    Dim Gefahrstoffnummer As String
    Dim GSG_Freitext As String
    Dim Feuerwehr As Boolean
    Dim RD As Boolean
    Dim Polizei As Boolean
    Dim THW As Boolean
    Dim DLRG As Boolean
    Dim Energieversorger As Boolean
    Dim DBNot As Boolean
    Dim KMRD As Boolean
    Dim Notfallseelsorge As Boolean
    Dim Rettungshundestaffel As Boolean
    Dim Wasserwacht As Boolean
    Dim verletzt As String
    Dim vermisst As String
    Dim gerettet As String
    Dim Betroffene As String
    Dim tote As String
    Dim keine_Sichtung As Boolean
    Dim erste_Sichtung As Boolean
    Dim zweite_Sichtung As Boolean
    Dim NA As Boolean
    Dim FW As Boolean
    Dim RA As Boolean
    Dim LNA As Boolean
    ''' <summary>
    ''' Triage counts by category, with suffix 1 for the first triage and suffix 2 for the second.
    ''' They are printed as the text read from the database.
    ''' </summary>
    Dim schwarz1 As String
    Dim rot1 As String
    Dim gelb1 As String
    Dim blau1 As String
    Dim grün1 As String
    Dim schwarz2 As String
    Dim rot2 As String
    Dim gelb2 As String
    Dim blau2 As String
    Dim grün2 As String
    Dim Lagetext As String
    Dim Nachforderung As String
    Dim aufgenommenvon As String
    ''' <summary>
    ''' Stays empty unless the incident number is "0" and the computed casualty count reaches the
    ''' Manv1 threshold.
    ''' </summary>
    Dim Manv_status As String
    Dim MeldungID As String

    Property Typ() As Typ_enum
        Get
            Return _typ
        End Get
        Set(ByVal value As Typ_enum)
            _typ = value
        End Set
    End Property

    ''' <summary>
    ''' For einzeln this holds a report ID; for untereinsatz it holds an ENR, because Daten_laden
    ''' binds it to that column.
    ''' </summary>
    Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property


    ''' <summary>
    ''' The connection string must be assigned here, before Daten_laden opens con. For einzeln, an
    ''' ID of Nothing or "" fails the check, because VB compares Nothing like an empty string, so
    ''' nothing is loaded or printed.
    ''' </summary>
    Public Sub Drucken()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        Select Case Typ
            Case Typ_enum.einzeln
                If ID <> Nothing Then
                    Daten_laden(ID)
                End If
            Case Typ_enum.einsatz

            Case Typ_enum.untereinsatz
                Daten_laden(ID)
        End Select
    End Sub

    ''' <summary>
    ''' Reads the matching report into the fields, derives the MANV status and the
    ''' requested-services list, and then starts printing. It returns early without printing when no
    ''' row matches.
    ''' </summary>
    Sub Daten_laden(ByVal ID As String)
        Dim aktuelle_Einsatztabelle As String = Variable.Einsatz_aktuell
        Dim Condition_Text As String = ""
        ' cmd is a shared field, so old parameters must be removed. OleDb binds each "?" by
        ' position, not by name.
        cmd.Parameters.Clear()
        Select Case Typ
            Case Typ_enum.einzeln
                Condition_Text = " WHERE ((([" & aktuelle_Einsatztabelle & "_Lagemeldung].ID)=?))"
                cmd.Parameters.AddWithValue("?", ID)
            Case Typ_enum.einsatz
                Condition_Text = ""
            Case Typ_enum.untereinsatz
                Condition_Text = "WHERE ((([" & aktuelle_Einsatztabelle & "_Lagemeldung].ENR)=?))"
                cmd.Parameters.AddWithValue("?", ID)

        End Select

        ' Every table name is built from the prefix in Variable.Einsatz_aktuell: prefix X gives
        ' X_Lagemeldung joined to X_Einsatz on ENR. The incident's street and place are joined
        ' into einsatzbezeichnung.
        cmd.CommandText = "SELECT [" & aktuelle_Einsatztabelle & "_Einsatz].Straße, [" & aktuelle_Einsatztabelle & "_Einsatz].Ort, [" & aktuelle_Einsatztabelle & "_Einsatz].Alarmstichwort, [" & aktuelle_Einsatztabelle & "_Lagemeldung].* FROM " & aktuelle_Einsatztabelle & "_Lagemeldung INNER JOIN " & aktuelle_Einsatztabelle & "_Einsatz ON [" & aktuelle_Einsatztabelle & "_Lagemeldung].ENR = [" & aktuelle_Einsatztabelle & "_Einsatz].ENR " & Condition_Text & ";"
        ' Closing first keeps Open from failing if the shared connection was left open.
        con.Close()
        con.Open()
        ' Meldungvon serves as a "row found" marker. Once a row is read, ToString yields a string
        ' (DBNull gives ""), so the value stays Nothing only when no row matched and the check
        ' after the loop exits.
        Meldungvon = Nothing
        reader = cmd.ExecuteReader()
        ' If several rows match, as can happen with an ENR filter, each row overwrites the fields,
        ' so the last row read is the one printed.
        While reader.Read
            MeldungID = reader("ID").ToString()
            Stichwort = reader("Alarmstichwort").ToString()
            einsatznummer = reader("ENR").ToString()
            einsatzbezeichnung = reader("Straße").ToString() & " " & reader("Ort").ToString()
            Meldungvon = reader("von").ToString()
            Meldungzeit = reader("Uhrzeit").ToString()
            Datum = reader("Datum").ToString()
            ' The flag columns are turned into text and converted with CBool, so "True" and
            ' "False" both convert.
            Lagewiegemeldet_CB = CBool(reader("wiegemeldet").ToString)
            GSGEinsatz = CBool(reader("GSG").ToString)
            UnNummer = reader("UNNR").ToString
            Gefahrstoffnummer = reader("GSGNR").ToString
            GSG_Freitext = reader("GSGtext").ToString
            Feuerwehr = CBool(reader("FW").ToString)
            RD = CBool(reader("RD").ToString)
            Polizei = CBool(reader("POL").ToString)
            THW = CBool(reader("THW").ToString)
            DLRG = CBool(reader("DLRG").ToString)
            Energieversorger = CBool(reader("Stadtwerke").ToString)
            DBNot = CBool(reader("DBNot").ToString)
            KMRD = CBool(reader("KMRD").ToString)
            Notfallseelsorge = CBool(reader("Seelsorge").ToString)
            Rettungshundestaffel = CBool(reader("Rettungshundestaffel").ToString)
            Wasserwacht = CBool(reader("Wasserwacht").ToString)
            verletzt = reader("Verletzte").ToString()
            vermisst = reader("Vermgesucht").ToString()
            gerettet = reader("Vermgefunden").ToString()
            Betroffene = reader("Betroffene").ToString()
            tote = reader("Tote").ToString()
            NA = CBool(reader("Sicht_NA"))
            FW = CBool(reader("Sicht_FW"))
            RA = CBool(reader("Sicht_RA"))
            LNA = CBool(reader("Sicht_LNA"))
            schwarz1 = reader("Schwarz1").ToString()
            rot1 = reader("Rot1").ToString()
            gelb1 = reader("Gelb1").ToString()
            blau1 = reader("Blau1").ToString()
            grün1 = reader("Grün1").ToString()
            schwarz2 = reader("Schwarz2").ToString()
            rot2 = reader("Rot2").ToString()
            gelb2 = reader("Gelb2").ToString()
            blau2 = reader("Blau2").ToString()
            grün2 = reader("Grün2").ToString()
            Lagetext = reader("Lagetext").ToString()
            Nachforderung = reader("Nachforderung").ToString()
            aufgenommenvon = reader("erstelltvon").ToString()
        End While
        reader.Close()
        con.Close()
        If Meldungvon Is Nothing Then Exit Sub

        Manv_status = ""
        ' The MANV level is computed only for incident number "0". The count is injured, plus dead
        ' if the "tote" setting is on, plus missing minus rescued if the "vermisste" setting is
        ' on; blank fields count as zero. Example with both settings on: 5 injured, 2 dead, 3
        ' missing and 1 rescued give 5+2+3-1 = 9.
        If einsatznummer = "0" Then
            Dim Anzahl_vollstaendig As Integer
            If verletzt = "" Then
                Anzahl_vollstaendig = 0
            Else
                Anzahl_vollstaendig = CInt(verletzt)
            End If
            If XML_Verarbeitung.XML_lesen("tote", False) = True And tote <> "" Then
                Anzahl_vollstaendig += CInt(tote)
            End If
            If XML_Verarbeitung.XML_lesen("vermisste", False) = True Then
                If vermisst <> "" Then
                    Anzahl_vollstaendig += CInt(vermisst)
                End If
                If gerettet <> "" Then
                    Anzahl_vollstaendig -= CInt(gerettet)
                End If
            End If


            ' The thresholds come from settings Manv1 to Manv4 and form ranges that include the
            ' lower bound and exclude the upper one. Example: with Manv1=5 and Manv2=10, a count
            ' of 9 gives "MANV 1" and 10 gives "MANV 2". A count below Manv1 leaves the status
            ' empty.
            If Anzahl_vollstaendig >= XML_Verarbeitung.XML_lesen("Manv1", False) And Anzahl_vollstaendig < XML_Verarbeitung.XML_lesen("Manv2", False) Then
                Manv_status = "MANV 1"
            ElseIf Anzahl_vollstaendig >= XML_Verarbeitung.XML_lesen("Manv2", False) And Anzahl_vollstaendig < XML_Verarbeitung.XML_lesen("Manv3", False) Then
                Manv_status = "MANV 2"
            ElseIf Anzahl_vollstaendig >= XML_Verarbeitung.XML_lesen("Manv3", False) And Anzahl_vollstaendig < XML_Verarbeitung.XML_lesen("Manv4", False) Then
                Manv_status = "MANV 3"
            ElseIf Anzahl_vollstaendig >= XML_Verarbeitung.XML_lesen("Manv4", False) Then
                Manv_status = "MANV 4"
            Else
                Manv_status = ""
            End If
        End If


        ' Clearing prevents entries from piling up across repeated calls. The order of the Add
        ' calls is the order in which the services are printed.
        Nachalarm.Clear()
        If Feuerwehr = True Then Nachalarm.Add("Feuerwehr")
        If RD = True Then Nachalarm.Add("Rettungsdienst")
        If KMRD = True Then Nachalarm.Add("Kampfmittelräumdienst")
        If Polizei = True Then Nachalarm.Add("Polizei")
        If THW = True Then Nachalarm.Add("THW")
        If DLRG = True Then Nachalarm.Add("DLRG")
        If Energieversorger = True Then Nachalarm.Add("Energieversorger")
        If DBNot = True Then Nachalarm.Add("DB Notfallmanager")
        If Notfallseelsorge = True Then Nachalarm.Add("Notfallseelsorge")
        If Rettungshundestaffel = True Then Nachalarm.Add("Rettungshundestaffel")
        If Wasserwacht = True Then Nachalarm.Add("Wasserwacht")
        ' The print job name is "Lagemeldung", then the sender with dots replaced by underscores,
        ' then the current time as dd_MM_yyyy HH_mm.
        Dim Dateiname = "Lagemeldung " & Meldungvon.Replace(".", "_") & " " & Date.Now.ToString("dd_MM_yyyy HH_mm")

        ' When the Standarddrucker setting is on, the report prints straight to the default
        ' printer and an info dialog is shown. Otherwise a PrintDialog is shown, and printing
        ' starts only on OK.
        If XML_Verarbeitung.XML_lesen("Standarddrucker", False) = True Then

            Dim infodialog As New Info_Dialog("Druckauftrag gestartet", Color.Black)
            infodialog.Show()

            Printdocument1.DocumentName = Dateiname
            ' The text to print is Lagetext, then a blank line and a "Nachforderungen:" block when
            ' requests exist. nummer is reset to 1 before Print so that the first page draws the
            ' fixed sections.
            zuDrucken = Lagetext
            If Nachforderung <> "" Then
                If zuDrucken <> "" Then zuDrucken &= vbNewLine & vbNewLine
                zuDrucken &= "Nachforderungen:" & vbNewLine & Nachforderung
            End If

            nummer = 1
            Printdocument1.Print()
        Else
            Dim listPrints As New PrintDialog
            listPrints.Document = Printdocument1
            listPrints.AllowSomePages = False
            If listPrints.ShowDialog = Windows.Forms.DialogResult.OK Then


                ' This builds the same text as the default-printer branch, and both branches must
                ' stay in step.
                Printdocument1.DocumentName = Dateiname
                zuDrucken = Lagetext
                If Nachforderung <> "" Then
                    If zuDrucken <> "" Then zuDrucken &= vbNewLine & vbNewLine
                    zuDrucken &= "Nachforderungen:" & vbNewLine & Nachforderung
                End If

                nummer = 1
                Printdocument1.Print()
            End If
        End If

    End Sub


    ''' <summary>
    ''' PrintDocument raises this event once per page until HasMorePages is False. The title,
    ''' timestamp and Einsatzdaten box are redrawn on every page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles Printdocument1.PrintPage
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        Dim g As Graphics = e.Graphics

        Dim top As Integer = 100
        Dim fontKopfdaten As New Font("Arial", 12)
        Dim keineVerletzten As Boolean = False
        Dim keineAlarmnachforderungen As Boolean = False


        g.DrawString("Lagemeldung", New Font("Arial", 20, FontStyle.Regular), Brushes.Black, 115, 20)
        g.DrawString(Date.Now.ToString("dd.MM.yyyy   HH:mm:ss"), New Font("Arial", 10), Brushes.Black, 650, 20)

        g.DrawRectangle(Pens.Black, 100, top, 700, 110)
        ' A white line over part of the box's top edge leaves a gap where the section title, drawn
        ' 8 units higher, sits. Every box below repeats this pattern.
        g.DrawLine(Pens.White, 110, top, 220, top)
        g.DrawString("Einsatzdaten", fontKopfdaten, Brushes.Black, 115, top - 8)
        g.DrawString("Meldung von: " & Meldungvon, fontKopfdaten, Brushes.Black, 115, top + 20)
        g.DrawString("Uhrzeit: " & Meldungzeit, fontKopfdaten, Brushes.Black, 115, top + 50)
        g.DrawString("Einsatz: " & einsatznummer.ToString & ", " & einsatzbezeichnung.ToString, fontKopfdaten, Brushes.Black, 330, top + 50)
        g.DrawString("Erstellt von: " & aufgenommenvon.ToString, fontKopfdaten, Brushes.Black, 115, top + 80)
        ' For incident number "0", total and current strength are read for MeldungID by a second
        ' query on the shared connection, run during page drawing.
        If einsatznummer.ToString = "0" Then
            cmd.Parameters.Clear()
            cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Lagemeldung where ID = ?"
            cmd.Parameters.AddWithValue("?", MeldungID)
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader()
            While reader.Read
                g.DrawString("Gesamtstärke  : " & reader("gesamtStärke").ToString, fontKopfdaten, Brushes.Black, 400, top + 80)
                g.DrawString("aktuelle Stärke : " & reader("aktuelleStärke").ToString, fontKopfdaten, Brushes.Black, 588, top + 80)
            End While
            reader.Close()
            con.Close()
        End If
        If GSGEinsatz = True Then
            g.DrawString("Gefahrstoffnummer: " & Gefahrstoffnummer, fontKopfdaten, Brushes.Black, 330, top + 20)
            g.DrawString("UN-Nummer: " & UnNummer, fontKopfdaten, Brushes.Black, 550, top + 20)
        End If

        ' This skips the 110-unit box plus a 20-unit gap.
        top += 130

        ' The keyword, requested-services, casualty and triage sections appear only on the first
        ' page.
        If nummer = 1 Then
            g.DrawRectangle(Pens.Black, 100, top, 700, 50)
            g.DrawLine(Pens.White, 110, top, 235, top)
            g.DrawString("Alarmstichwort", fontKopfdaten, Brushes.Black, 115, top - 8)
            g.DrawString("Alarmstichwort: " & Stichwort, fontKopfdaten, Brushes.Black, 115, top + 20)
            top += 70
            ' XBox starts at 650, so the first +175 gives 825, which is over 640 and forces a wrap
            ' to x=115 on the first row. Trace: 115, 290, 465, then 640 (not over 640, so it stays
            ' on the row), then 815 wraps. This puts four entries on each row.
            Dim XBox As Integer = 650
            Dim Xtop As Integer = top
            If Nachalarm.Count > 0 Then
                For Each a In Nachalarm
                    XBox += 175
                    If XBox > 640 Then
                        Xtop += 20
                        XBox = 115
                    End If
                    g.DrawString(a, fontKopfdaten, Brushes.Black, XBox, Xtop)
                Next
                ' The box height covers all rows drawn. With four services Xtop is top+20, so the
                ' height is 40 and the next section starts at Xtop+40.
                g.DrawRectangle(Pens.Black, 100, top, 700, Xtop + 20 - top)
                g.DrawLine(Pens.White, 110, top, 320, top)
                g.DrawString("Weitere Kräfte erforderlich", fontKopfdaten, Brushes.Black, 115, top - 8)
                top = Xtop + 40
            End If


            ' VB compares strings to Nothing as to "", so the box appears when any of the four
            ' fields is non-empty. Otherwise the section is skipped and top stays where it is.
            If tote <> Nothing Or verletzt <> Nothing Or vermisst <> Nothing Or Betroffene <> "" Then

                g.DrawRectangle(Pens.Black, 100, top, 700, 140)
                g.DrawLine(Pens.White, 110, top, 230, top)
                g.DrawString("Rettungsdienst", fontKopfdaten, Brushes.Black, 115, top - 8)
                g.DrawString("Verletzte: " & verletzt, fontKopfdaten, Brushes.Black, 115, top + 20)
                g.DrawString("Vermisste: " & vermisst & " / " & gerettet, fontKopfdaten, Brushes.Black, 115, top + 50)
                g.DrawString("Tote: " & tote, fontKopfdaten, Brushes.Black, 115, top + 80)
                g.DrawString("Betroffene: " & Betroffene, fontKopfdaten, Brushes.Black, 115, top + 110)
                ' The MANV level is printed beside the missing/rescued line.
                If Manv_status <> Nothing Then g.DrawString(Manv_status, fontKopfdaten, Brushes.Black, 300, top + 50)

                top += 150
            Else
                keineVerletzten = True
            End If

            '-----------------Sichtung------------------'
            g.DrawRectangle(Pens.Black, 100, top, 325, 185)
            g.DrawLine(Pens.White, 110, top, 225, top)
            g.DrawString("erste Sichtung", fontKopfdaten, Brushes.Black, 115, top - 8)
            g.DrawLine(Pens.Black, 100, top + 35, 425, top + 35)
            g.DrawLine(Pens.Black, 100, top + 65, 425, top + 65)
            g.DrawLine(Pens.Black, 100, top + 95, 425, top + 95)
            g.DrawLine(Pens.Black, 100, top + 125, 425, top + 125)
            g.DrawLine(Pens.Black, 100, top + 155, 425, top + 155)

            ' Later checks overwrite earlier ones, so RA wins over NA, and NA wins over FW. If no
            ' flag is set, the label is printed with nothing after it.
            Dim sichter As String = Nothing
            If FW = True Then sichter = "Feuerwehr"
            If NA = True Then sichter = "Notarzt"
            If RA = True Then sichter = "Rettungsassisstent"
            g.DrawString("Gesichtet durch: " & sichter, fontKopfdaten, Brushes.Black, 115, top + 10)
            g.DrawString("Tot: " & schwarz1, fontKopfdaten, Brushes.Black, 115, top + 40)
            g.DrawString("schwer verletzt/erkrankt: " & rot1, fontKopfdaten, Brushes.Black, 115, top + 70)
            g.DrawString("verletzt/erkrankt: " & gelb1, fontKopfdaten, Brushes.Black, 115, top + 100)
            g.DrawString("leicht verletzt/erkrankt: " & grün1, fontKopfdaten, Brushes.Black, 115, top + 130)
            g.DrawString("ohne Überlebenschance, sterbend: " & blau1, fontKopfdaten, Brushes.Black, 115, top + 160)

            g.DrawRectangle(Pens.Black, 475, top, 325, 185)
            g.DrawLine(Pens.White, 485, top, 610, top)
            g.DrawString("zweite Sichtung", fontKopfdaten, Brushes.Black, 490, top - 8)
            g.DrawLine(Pens.Black, 475, top + 35, 800, top + 35)
            g.DrawLine(Pens.Black, 475, top + 65, 800, top + 65)
            g.DrawLine(Pens.Black, 475, top + 95, 800, top + 95)
            g.DrawLine(Pens.Black, 475, top + 125, 800, top + 125)
            g.DrawLine(Pens.Black, 475, top + 155, 800, top + 155)
            ' The second triage records only whether it was done by the LNA.
            If LNA = True Then
                g.DrawString("Gesichtet durch: LNA", fontKopfdaten, Brushes.Black, 490, top + 10)
            Else
                g.DrawString("Gesichtet durch: ", fontKopfdaten, Brushes.Black, 490, top + 10)
            End If

            g.DrawString("Tot: " & schwarz2, fontKopfdaten, Brushes.Black, 490, top + 40)
            g.DrawString("schwer verletzt/erkrankt: " & rot2, fontKopfdaten, Brushes.Black, 490, top + 70)
            g.DrawString("verletzt/erkrankt: " & gelb2, fontKopfdaten, Brushes.Black, 490, top + 100)
            g.DrawString("leicht verletzt/erkrankt: " & grün2, fontKopfdaten, Brushes.Black, 490, top + 130)
            g.DrawString("ohne Überlebenschance, sterbend: " & blau2, fontKopfdaten, Brushes.Black, 490, top + 160)
            ' This skips the 185-unit triage boxes plus a 20-unit gap.
            top += 205

        End If
        If zuDrucken <> "" Then
            Dim font As Font = fontKopfdaten
            Dim format As StringFormat = New StringFormat()
            Dim verfügbaresfeld As RectangleF
            Dim max_Zeichen As Integer
            Dim max_Zeilen As Integer
            ' The text area ends at y=1000. Later pages have no fixed sections, so their text
            ' starts at 220 with 780 units available.
            Dim Verfügbare_Zeilen = 1000 - top
            If nummer > 1 Then
                top = 220
                Verfügbare_Zeilen = 780
            End If
            verfügbaresfeld = New RectangleF(115, top + 15, 690, Verfügbare_Zeilen)
            ' Integer division trims the height to a whole number of lines so the last line is not
            ' cut off. Example: a height of 395 with a line height of 19 gives 395\19 = 20 lines,
            ' which is 380 units.
            verfügbaresfeld.Height = CLng(verfügbaresfeld.Height) \ font.GetHeight(e.Graphics) * font.GetHeight(e.Graphics)

            If zuDrucken.Length >= 0 Then
                format.Trimming = StringTrimming.Word
                g.DrawString(zuDrucken, font, Brushes.Black, verfügbaresfeld, format)
            End If
            format.Trimming = StringTrimming.Word
            ' MeasureString reports how many characters and lines fit in the area. Substring
            ' removes the characters already drawn, and the rest is carried to the next page.
            ' Example: 1500 characters with 900 fitting leaves 600, so HasMorePages becomes True.
            g.MeasureString(zuDrucken, font, verfügbaresfeld.Size, format, max_Zeichen, max_Zeilen)
            zuDrucken = zuDrucken.Substring(max_Zeichen)

            ' The box height estimates 20 units per text line, plus 10.
            g.DrawRectangle(Pens.Black, 100, top, 700, (max_Zeilen * 20) + 10)
            g.DrawLine(Pens.White, 110, top, 190, top)
            g.DrawString("Lagetext", fontKopfdaten, Brushes.Black, 115, top - 8)

            Dim m As New Matrix
            Dim gP As New GraphicsPath
            ' A 30 by 40 polygon shaped like the letter E is moved to the left margin minus 30, 70
            ' units above the bottom of Blatt, and filled red. It is followed by Funkruf.Text, a
            ' timestamp and the page number.
            gP.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
            m.Translate((Printdocument1.DefaultPageSettings.Margins.Left - 30), (Blatt.Height - 70))
            gP.Transform(m)
            e.Graphics.FillPath(Brushes.Red, gP)
            e.Graphics.DrawString(Funkruf.Text, New Font("Arial", 12), Brushes.Black, Printdocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 70)
            e.Graphics.DrawString("Stand: " & Date.Now.ToString, fontKopfdaten, Brushes.Black, Printdocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 50)
            e.Graphics.DrawString("Seite " & nummer.ToString(), New Font("Arial", 12), Brushes.Blue, Blatt.Width - 80, Blatt.Height - 70)
            ' After the first page nummer exceeds 1, so later pages skip the fixed sections and
            ' start the text at 220.
            nummer += 1


            If zuDrucken.Length > 0 Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If

        Else


            ' With no text only the footer is drawn. HasMorePages is not set here, so the document
            ' stays one page.
            Dim m As New Matrix
            Dim gP As New GraphicsPath
            gP.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
            m.Translate((Printdocument1.DefaultPageSettings.Margins.Left - 30), (Blatt.Height - 70))
            gP.Transform(m)
            e.Graphics.FillPath(Brushes.Red, gP)
            e.Graphics.DrawString(Funkruf.Text, New Font("Arial", 12), Brushes.Black, Printdocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 70)
            e.Graphics.DrawString("Stand: " & Date.Now.ToString, fontKopfdaten, Brushes.Black, Printdocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 50)
            e.Graphics.DrawString("Seite " & nummer.ToString(), New Font("Arial", 12), Brushes.Blue, Blatt.Width - 80, Blatt.Height - 70)

        End If
        g = Nothing
    End Sub

    ''' <summary>
    ''' Both fields persist between PrintPage calls. Daten_laden sets them before Print, and
    ''' PrintPage consumes zuDrucken page by page and counts pages in nummer.
    ''' </summary>
    Dim zuDrucken As String
    Dim nummer As Integer

End Class
