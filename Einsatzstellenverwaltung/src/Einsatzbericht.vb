' A form that builds a plain-text summary of counts for one incident, or for all incidents when
' the number passed in is "0". The constructor stores that number, binds the shared OleDb command
' to Funkruf's connection string and enables the print options that match Funkruf's menu items.
' The print button passes the seven section checkboxes to Druck_Daten_laden. That method fills one
' text block per section, from COUNT queries on tables named after Einsatz_aktuell or from
' Pat_Betr, then joins the blocks into the text box and registers print requests with Funkruf. All
' queries reuse one connection and one command, so each step closes, reopens and clears parameters
' first.
Imports System.Data.OleDb

Public Class Einsatzbericht
    ''' <summary>
    ''' One connection and one command serve every query in the form, so query steps must run one
    ''' after another.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader

    ''' <summary>
    ''' "0" selects the summary over all incidents; any other value filters the queries to that
    ''' incident.
    ''' </summary>
    Dim ENR As String

    ''' <summary>
    ''' Each section text is rebuilt on every print click and set to an empty string when its
    ''' section is not selected.
    ''' </summary>
    Dim Helfer_Text As String
    Dim Fahrzeuge_text As String
    Dim ASÜ_text As String
    Dim Betroffene_Text As String
    Dim Patienten_Text As String
    Dim HundeTeams_text As String
    Dim Taucher_text As String
    Dim Einsätze_text As String

    ''' <summary>
    ''' Triage and patient totals are kept as strings because they are only concatenated into the
    ''' report text.
    ''' </summary>
    Dim rot As String
    Dim gelb As String
    Dim grün As String
    Dim blau As String
    Dim Pat_gesamt As String

    Dim weiblich As String
    Dim unbekannt As String
    Dim Männlich As String
    Dim Betr_gesamt As String

    ''' <summary>
    ''' The title gets the incident number appended, the connection is bound before anything can
    ''' query, and the print options are enabled from the main window's current menu state.
    ''' </summary>
    Sub New(ByVal _ENR As String) 'Übergabeparameter: ENR
        InitializeComponent()

        ENR = _ENR 'Einsatznummer wird zugewiesen
        Me.Text = Me.Text & " Einsatz " & ENR

        db_connection()
        Druck_Ansicht_aktualisieren()
    End Sub
    ''' <summary>
    ''' Binds the connection again when the form is shown, which reapplies Funkruf.con_text.
    ''' </summary>
    Private Sub Einsatzbericht_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        db_connection()
    End Sub
    ''' <summary>
    ''' Only assigns the connection string and binds the command; the connection is not opened here,
    ''' because each query opens and closes it itself.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con


        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con


    End Sub
    ''' <summary>
    ''' Shared by the seven section checkboxes: a selected section is highlighted red and returns to
    ''' the default control colour when cleared.
    ''' </summary>
    Private Sub CB_CheckedChanged(sender As Object, e As EventArgs) Handles Patienten_CB.CheckedChanged, Taucher_CB.CheckedChanged, Hunde_CB.CheckedChanged, Helfer_CB.CheckedChanged, Betroffene_CB.CheckedChanged, ASÜ_CB.CheckedChanged, Fahrzeuge_CB.CheckedChanged

        Dim CBtemp As CheckBox
        CBtemp = CType(sender, CheckBox)
        If CBtemp.Checked = True Then
            CBtemp.BackColor = Color.Red
        Else
            CBtemp.BackColor = SystemColors.Control
        End If

    End Sub
    Private Sub Drucken_BTN_Click(sender As Object, e As EventArgs) Handles Drucken_BTN.Click
        ' CheckState converts to Boolean, so Unchecked becomes False and both Checked and
        ' Indeterminate become True.
        Druck_Daten_laden(Fahrzeuge_CB.CheckState, ASÜ_CB.CheckState, Betroffene_CB.CheckState, Helfer_CB.CheckState, Hunde_CB.CheckState, Patienten_CB.CheckState, Taucher_CB.CheckState)
    End Sub
    Private Sub Übersichtsdrücke()


    End Sub
    ''' <summary>
    ''' Every flag is tested separately, so any mix of sections can be produced. Each query section
    ''' repeats the same sequence: close, open, clear parameters, set SQL, ExecuteScalar, close.
    ''' </summary>
    Private Sub Druck_Daten_laden(ByVal Fahrzeuge As Boolean, ByVal Atemschutzüberwachung As Boolean, ByVal Betroffene As Boolean, ByVal Helfer As Boolean, ByVal Hunde As Boolean, ByVal Patienten As Boolean, ByVal Taucher As Boolean)

        Dim Helfer_Gesamt As String
        Dim ASÜ_gesamt As String
        If Helfer = True Then
            ' Close comes first because Open throws if the connection is already open, while Close
            ' on a closed connection does nothing.
            con.Close()
            con.Open()
            ' The shared command may still hold a parameter from an earlier section, and OleDb
            ' binds "?" markers by position, so leftovers would shift the values.
            cmd.Parameters.Clear()
            cmd.CommandText = "select COUNT (*) from " & Einsatz_aktuell & "_Einsatzkräfte"
            Helfer_Gesamt = cmd.ExecuteScalar
            con.Close()
            Helfer_Text = "Einsatzkräfte" & vbNewLine & "Einsatzkräfte gesamt: " & Helfer_Gesamt & vbNewLine
        Else
            Helfer_Text = ""
        End If
        If Atemschutzüberwachung = True Then
            con.Close()
            con.Open()
            cmd.Parameters.Clear()

            ' The breathing-protection table is filtered on its Einsatz column, while the dog and
            ' diver tables below filter on ENR.
            If ENR = "0" Then
                cmd.CommandText = "select COUNT (*) from " & Einsatz_aktuell & "_Atemschutz"
            Else
                cmd.CommandText = "select COUNT (*) from " & Einsatz_aktuell & "_Atemschutz where Einsatz = ?"
                cmd.Parameters.AddWithValue("@Einsatz", ENR)
            End If

            ASÜ_gesamt = cmd.ExecuteScalar
            con.Close()
            ASÜ_text = "Atemschutztrupps" & vbNewLine & "Atemschutztrupps gesamt: " & ASÜ_gesamt & vbNewLine
        Else
            ASÜ_text = ""
        End If

        If Betroffene = True Then
            If ENR = "0" Then
                ' For the all-incident case Pat_Betr receives an empty string instead of "0".
                Betr_gesamt = Pat_Betr.Betroffene_Gesamt("")
            Else
                Betr_gesamt = Pat_Betr.Betroffene_Gesamt(ENR)
            End If

            If ENR = "0" Then
                Männlich = Pat_Betr.Betroffene_Geschlecht_Statistik("männlich", "")
            Else
                Männlich = Pat_Betr.Betroffene_Geschlecht_Statistik("männlich", ENR)
            End If

            If ENR = "0" Then
                weiblich = Pat_Betr.Betroffene_Geschlecht_Statistik("weiblich", "")
            Else
                weiblich = Pat_Betr.Betroffene_Geschlecht_Statistik("weiblich", ENR)
            End If

            If ENR = "0" Then
                unbekannt = Pat_Betr.Betroffene_Geschlecht_Statistik("unbekannt", "")
            Else
                unbekannt = Pat_Betr.Betroffene_Geschlecht_Statistik("unbekannt", ENR)
            End If
            ' With totals 5, 2, 2 and 1, this yields "Betroffene", "Betr. gesamt: 5", "Männlich:
            ' 2", "Weiblich: 2" and "Unbekannt:1", one per line.
            Betroffene_Text = "Betroffene" & vbNewLine & "Betr. gesamt: " & Betr_gesamt.ToString & vbNewLine & "Männlich: " & Männlich.ToString & vbNewLine & "Weiblich: " & weiblich.ToString & vbNewLine & "Unbekannt:" & unbekannt.ToString & vbNewLine
        Else
            Betroffene_Text = ""
        End If

        If Patienten = True Then

            ' Four triage colours and the total are each fetched with a separate Pat_Betr call,
            ' using the same "0"-to-empty-string mapping as for the affected persons.
            If ENR = "0" Then
                rot = Pat_Betr.Patienten_Triage("rot", "")
            Else
                rot = Pat_Betr.Patienten_Triage("rot", ENR)
            End If

            If ENR = "0" Then
                gelb = Pat_Betr.Patienten_Triage("gelb", "")
            Else
                gelb = Pat_Betr.Patienten_Triage("gelb", ENR)
            End If

            If ENR = "0" Then
                grün = Pat_Betr.Patienten_Triage("grün", "")
            Else
                grün = Pat_Betr.Patienten_Triage("grün", ENR)
            End If

            If ENR = "0" Then
                blau = Pat_Betr.Patienten_Triage("blau", "")
            Else
                blau = Pat_Betr.Patienten_Triage("blau", ENR)
            End If

            If ENR = "0" Then
                Pat_gesamt = Pat_Betr.Patienten_Gesamt("")
            Else
                Pat_gesamt = Pat_Betr.Patienten_Gesamt(ENR)
            End If
            Patienten_Text = "Patienten" & vbNewLine & "Pat gesamt: " & Pat_gesamt.ToString & vbNewLine & "Rot: " & rot.ToString & vbNewLine & "Gelb: " & gelb.ToString & vbNewLine & "Grün:" & grün.ToString & vbNewLine & "Blau: " & blau.ToString & vbNewLine
        Else
            Patienten_Text = ""
        End If

        If Hunde = True Then
            Dim Hunde_Teams As String
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            If ENR = "0" Then
                cmd.CommandText = "SELECT COUNT (*) FROM " & Einsatz_aktuell & "_Hunde"
            Else
                cmd.CommandText = "SELECT COUNT (*) FROM " & Einsatz_aktuell & "_Hunde where ENR = ?"
                cmd.Parameters.AddWithValue("@ENR", ENR)
            End If
            Hunde_Teams = cmd.ExecuteScalar
            con.Close()
            HundeTeams_text = "Hunde Teams" & vbNewLine & "Hunde Teams gesamt: " & Hunde_Teams & vbNewLine
        Else
            HundeTeams_text = ""
        End If
        If Taucher = True Then
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            If ENR = "0" Then
                cmd.CommandText = "SELECT COUNT (*) FROM " & Einsatz_aktuell & "_Taucher"
            Else
                cmd.CommandText = "SELECT COUNT (*) FROM " & Einsatz_aktuell & "_Taucher  where ENR = ?"
                cmd.Parameters.AddWithValue("@ENR", ENR)
            End If
            Dim Taucher_gesamt As String
            Taucher_gesamt = cmd.ExecuteScalar
            con.Close()
            Taucher_text = "Tauchtrupps" & vbNewLine & "Taucher Teams gesamt: " & Taucher_gesamt & vbNewLine
        Else
            Taucher_text = ""
        End If
        ' The connection is opened here before the branch, so both branches close it again.
        con.Close()
        con.Open()

        ' The incident count appears only in the all-incident summary; for a single incident that
        ' section stays empty.
        If ENR = "0" Then
            cmd.CommandText = "SELECT COUNT (*) FROM " & Einsatz_aktuell & "_Einsatz"
            Dim Einsätze As String
            Einsätze = cmd.ExecuteScalar
            con.Close()
            Einsätze_text = "Einsätze" & vbNewLine & "Einsätze gesamt: " & Einsätze & vbNewLine
        Else
            con.Close()
            Einsätze_text = ""
        End If


        ' The section order is fixed: incidents, affected persons, patients, dog teams, helpers,
        ' divers, breathing protection. The blank-line separators are always added, so unselected
        ' sections still leave empty lines.
        Einsatzbericht_TXT.Text = Einsätze_text & vbNewLine & Betroffene_Text & vbNewLine & Patienten_Text & vbNewLine & HundeTeams_text & vbNewLine & Helfer_Text & vbNewLine & Taucher_text & vbNewLine & ASÜ_text


        ' Print requests are sent only for checked print options, after the text box has been
        ' filled, one call per option.
        If Druck_Helfer_CB.Checked = True Then
            Funkruf.set_Druckanforderung("Helfer")
        End If
        If Druck_Patienten_CB.Checked = True Then
            Funkruf.set_Druckanforderung("Patienten")
        End If
        If Druck_Betroffene_CB.Checked = True Then
            Funkruf.set_Druckanforderung("Betroffene")
        End If
        If Druck_Hunde_CB.Checked = True Then
            Funkruf.set_Druckanforderung("Hunde")
        End If
        If Druck_Taucher_CB.Checked = True Then
            Funkruf.set_Druckanforderung("Taucher")
        End If
        If Druck_ASÜ_CB.Checked = True Then
            Funkruf.set_Druckanforderung("ASÜ")
        End If
        If Druck_Einsatzübersicht_CB.Checked = True Then
            Funkruf.set_Druckanforderung("Einsätze")
        End If
    End Sub

    Private Sub Einsatzbericht_BTN_Click(sender As Object, e As EventArgs) Handles Einsatzbericht_BTN.Click
        Dim Frage As DialogResult
        ' The default button is No, so pressing Enter keeps the text; Yes clears only the text box
        ' and leaves the database unchanged.
        Frage = MessageBox.Show("Soll der ""Einsatzbericht"" gelöscht werden ?", "Einsatzbericht löschen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If Frage = DialogResult.Yes Then

            Einsatzbericht_TXT.Text = Nothing

        End If
    End Sub

    Private Sub Druck_Ansicht_ak_BTN_Click(sender As Object, e As EventArgs) Handles Druck_Ansicht_ak_BTN.Click
        Druck_Ansicht_aktualisieren()
    End Sub
    ''' <summary>
    ''' Each print option is enabled only when the matching menu item in Funkruf is checked; Checked
    ''' itself is not changed. The refresh button repeats this after menu changes.
    ''' </summary>
    Private Sub Druck_Ansicht_aktualisieren()
        Druck_Helfer_CB.Enabled = Funkruf.EinsatzkräfteRegistrierungTSMI.Checked

        Druck_Patienten_CB.Enabled = Funkruf.Patientendokumentation_TSMI.Checked
        Druck_Betroffene_CB.Enabled = Funkruf.Betroffenendokumentation_TSMI.Checked

        Druck_Hunde_CB.Enabled = Funkruf.Hunde_TSMI.Checked
        Druck_Taucher_CB.Enabled = Funkruf.TaucherToolStripMenuItem.Checked
        Druck_ASÜ_CB.Enabled = Funkruf.ASÜ_TSMI.Checked
        Druck_Einsatzübersicht_CB.Enabled = Funkruf.Einsatzübersicht_TSMI.Checked
    End Sub
End Class
