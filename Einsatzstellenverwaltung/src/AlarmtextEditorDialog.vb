''' <summary>
''' Lets the user edit an alarm text template made of placeholder tags and shows a live preview of
''' it. The preview comes from AlarmLib.Alarmtext_Generieren, using a dummy Einsatzdaten record and
''' a fixed vehicle string. Buttons insert tags at the cursor or reset the text, and every text
''' change, typed or inserted, rebuilds the preview through the TextChanged handler. Saving writes
''' the text to the Alarmschema of the Konfiguration given to the constructor and closes the dialog,
''' while cancelling closes it without writing anything back.
''' </summary>
Public Class AlarmtextEditorDialog

    ''' <summary>
    ''' Aufrufendes Konfigurationsobjekt um das Alarmschema nach dem Editieren zu übertragen
    ''' </summary>
    Private calling_obj As Konfiguration

    ''' <summary>
    ''' Dummy-Datensatz zum generieren der Alarmtext-Vorschau
    ''' </summary>
    Private demodaten As New AlarmLib.Einsatzdaten

    ''' <summary>
    ''' Dummy Kfz-Liste zum generieren der Alarmtext-Vorschau
    ''' </summary>
    Private kfzDemoStr As String = "RK Musterstadt 40-83-1, F Musterstadt ELW 1"

    ''' <summary>
    ''' The field initializers for demodaten and kfzDemoStr run before this body, so the dummy data
    ''' exists by the time setting the text raises TextChanged and builds the first preview.
    ''' </summary>
    Sub New(caller As Konfiguration, schema As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.Schema_TextBox.Text = schema
        ' The caller is only used in SaveSchemaBTN_Click, so it must be a real Konfiguration for
        ' saving to work.
        Me.calling_obj = caller
    End Sub

    ''' <summary>
    ''' Inserts the tag at the caret position. A selection is not replaced, because the tag goes in
    ''' front of it. Assigning Text moves the caret, so it is put back just after the tag. Example:
    ''' text "AB", caret 1, tag "$EO" gives "A$EOB" with the caret at 4.
    ''' </summary>
    Private Sub insertTag(tag As String)
        Dim pos As Integer = Me.Schema_TextBox.SelectionStart
        Me.Schema_TextBox.Text = Me.Schema_TextBox.Text.Insert(pos, tag)
        ' The clicked button took the focus, so it is handed back to let the user keep typing.
        Me.Schema_TextBox.Focus()
        Me.Schema_TextBox.SelectionStart = pos + Len(tag)
        Me.Schema_TextBox.SelectionLength = 0

    End Sub

    ''' <summary>
    ''' Runs on every change and regenerates the whole preview from the current template.
    ''' </summary>
    Private Sub Schema_TextBox_TextChanged(sender As Object, e As EventArgs) Handles Schema_TextBox.TextChanged
        Me.Preview_TextBox.Text = AlarmLib.Alarmtext_Generieren(Me.Schema_TextBox.Text, Me.kfzDemoStr, Me.demodaten)
    End Sub

    Private Sub SaveSchemaBTN_Click(sender As Object, e As EventArgs) Handles SaveSchemaBTN.Click
        ' This is the only place the edited template reaches the calling configuration.
        Me.calling_obj.Alarmschema = Me.Schema_TextBox.Text
        Me.Close()
    End Sub

    Private Sub CancelBTN_Click(sender As Object, e As EventArgs) Handles CancelBTN.Click
        ' Edits are discarded and the caller's Alarmschema stays unchanged.
        Me.Close()
    End Sub

    Private Sub EinsatznummerBTN_Click(sender As Object, e As EventArgs) Handles EinsatznummerBTN.Click
        ' Each tag button below inserts one fixed tag string via insertTag. What a tag expands to
        ' is decided by Alarmtext_Generieren.
        Me.insertTag("$ENR")
    End Sub

    Private Sub StichwortBTN_Click(sender As Object, e As EventArgs) Handles StichwortBTN.Click
        Me.insertTag("$STICHWORT")
    End Sub

    Private Sub SRBTN_Click(sender As Object, e As EventArgs) Handles SRBTN.Click
        Me.insertTag("$SR")
    End Sub

    Private Sub SRBoolBTN_Click(sender As Object, e As EventArgs) Handles SRBoolBTN.Click
        Me.insertTag("$SR_WAHR")
    End Sub

    Private Sub PrioBTN_Click(sender As Object, e As EventArgs) Handles PrioBTN.Click
        Me.insertTag("$PRIO")
    End Sub

    Private Sub EOBTN_Click(sender As Object, e As EventArgs) Handles EOBTN.Click
        Me.insertTag("$EO")
    End Sub

    Private Sub BemerkungenBTN_Click(sender As Object, e As EventArgs) Handles BemerkungenBTN.Click
        Me.insertTag("$BEM")
    End Sub

    Private Sub KFZBTN_Click(sender As Object, e As EventArgs) Handles KFZBTN.Click
        Me.insertTag("$FZ")
    End Sub

    Private Sub LonBTN_Click(sender As Object, e As EventArgs) Handles LonBTN.Click
        Me.insertTag("$LON")
    End Sub

    Private Sub LatBTN_Click(sender As Object, e As EventArgs) Handles LatBTN.Click
        Me.insertTag("$LAT")
    End Sub

    Private Sub MelderBTN_Click(sender As Object, e As EventArgs) Handles MelderBTN.Click
        Me.insertTag("$MELDER")
    End Sub

    Private Sub EinsatzartBTN_Click(sender As Object, e As EventArgs) Handles EinsatzartBTN.Click
        Me.insertTag("$ART")
    End Sub

    Private Sub AufgabeBTN_Click(sender As Object, e As EventArgs) Handles AufgabeBTN.Click
        Me.insertTag("$TASK")
    End Sub

    Private Sub EALBTN_Click(sender As Object, e As EventArgs) Handles EALBTN.Click
        Me.insertTag("$EAL")
    End Sub

    Private Sub TZielBTN_Click(sender As Object, e As EventArgs) Handles TZielBTN.Click
        Me.insertTag("$TZIEL")
    End Sub

    Private Sub TOrtBTN_Click(sender As Object, e As EventArgs) Handles TOrtBTN.Click
        Me.insertTag("$TZIELORT")
    End Sub

    Private Sub TStrBTN_Click(sender As Object, e As EventArgs) Handles TStrBTN.Click
        Me.insertTag("$TZIELSTR")
    End Sub

    Private Sub PatNrBTN_Click(sender As Object, e As EventArgs) Handles PatNrBTN.Click
        Me.insertTag("$PATID")
    End Sub

    Private Sub GNameBTN_Click(sender As Object, e As EventArgs) Handles GNameBTN.Click
        Me.insertTag("$SUCHNAME")
    End Sub

    Private Sub GGeschlechtBTN_Click(sender As Object, e As EventArgs) Handles GGeschlechtBTN.Click
        Me.insertTag("$SUCHGESCHLECHT")
    End Sub

    Private Sub GAlterBTN_Click(sender As Object, e As EventArgs) Handles GAlterBTN.Click
        Me.insertTag("$SUCHALTER")
    End Sub

    Private Sub GGrundBTN_Click(sender As Object, e As EventArgs) Handles GGrundBTN.Click
        Me.insertTag("$SUCHGRUND")
    End Sub

    Private Sub GMedBTN_Click(sender As Object, e As EventArgs) Handles GMedBTN.Click
        Me.insertTag("$SUCHMEDIS")
    End Sub

    Private Sub GAnzBTN_Click(sender As Object, e As EventArgs) Handles GAnzBTN.Click
        Me.insertTag("$SUCHANZ")
    End Sub

    Private Sub ResetBTN_Click(sender As Object, e As EventArgs) Handles ResetBTN.Click
        ' Overwrites the whole template with a default one, which also refreshes the preview. The
        ' caller only receives it once the user saves.
        Me.Schema_TextBox.Text = "$STICHWORT, Adresse: $EO, Prio: $PRIO, Meldung: $BEM, Sonderrechte: $SR_WAHR, Fahrzeuge: $FZ"
    End Sub
End Class
