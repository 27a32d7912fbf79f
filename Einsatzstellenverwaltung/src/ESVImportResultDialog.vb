Public Class ESVImportResultDialog
    ''' <summary>
    ''' Fills three read-only grids from the import outcome lists. All three lists must be non-null
    ''' because their Count is read unconditionally. csvDataCount only feeds the summary text: 8
    ''' succeeded out of 10 gives "8 von 10 Straßen wurden erfolgreich importiert."
    ''' </summary>
    Public Sub New(ByVal targetTable As String, ByVal succededImports As List(Of String()), ByVal existitingImports As List(Of String()), ByVal failedImports As List(Of String()), ByVal csvDataCount As Integer)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Dim dtSucceded As DataTable = New DataTable() 'DataTable to build and add to data grid
        Dim dtExisting As DataTable = New DataTable() 'DataTable to build and add to data grid
        Dim dtFailed As DataTable = New DataTable() 'DataTable to build and add to data grid
        ' The order of the names added here is the column order, and row arrays are mapped onto it
        ' by position, so reordering the names puts every value into the wrong column.
        Dim columnHeads As List(Of String) = New List(Of String) 'contains the headers of the table

        LBLExisted.Text = "Bereits vorhanden: " & existitingImports.Count
        LBLFailed.Text = "Fehler beim import: " & failedImports.Count
        LBLSuccess.Text = "Erfolgreich importiert: " & succededImports.Count

        ' targetTable must equal one of these seven names. For any other value no columns are
        ' created and the summary label keeps its designer text.
        If targetTable = "Straßenverzeichnis" Then
            LBLSuccessContent.Text = $"{succededImports.Count} von {csvDataCount} Straßen wurden erfolgreich importiert. Weitere Details sind unten aufgelistet."
            columnHeads.Add("Stadt")
            columnHeads.Add("Straße")
            columnHeads.Add("Ortsteil")
            For Each col In columnHeads 'creating table headers for import table and for data grid view tables
                dtSucceded.Columns.Add(col)
                dtExisting.Columns.Add(col)
                dtFailed.Columns.Add(col)
            Next
            ' Only the failed table gets this extra last column, so a failed row array carries one
            ' more entry than the others, with its error message at the end.
            dtFailed.Columns.Add("Fehlermeldung")
        ElseIf targetTable = "Alarmstichworte" Then
            LBLSuccessContent.Text = $"{succededImports.Count} von {csvDataCount} Alarmstichworten wurden erfolgreich importiert. Weitere Details sind unten aufgelistet."
            columnHeads.Add("Alarmstichwort")
            For Each col In columnHeads 'creating table headers for import table and for data grid view tables
                dtSucceded.Columns.Add(col)
                dtExisting.Columns.Add(col)
                dtFailed.Columns.Add(col)
            Next
            dtFailed.Columns.Add("Fehlermeldung")
        ElseIf targetTable = "Telefonbuch" Then
            LBLSuccessContent.Text = $"{succededImports.Count} von {csvDataCount} Telefonbucheinträgen wurden erfolgreich importiert. Weitere Details sind unten aufgelistet."
            columnHeads.Add("Organisation")
            columnHeads.Add("Name")
            columnHeads.Add("Telefon")
            columnHeads.Add("Bemerkung")
            columnHeads.Add("Telefon2")
            columnHeads.Add("Handy")
            columnHeads.Add("Fax")
            columnHeads.Add("EMail")
            columnHeads.Add("Straße")
            columnHeads.Add("Hausnummer")
            columnHeads.Add("PLZ")
            columnHeads.Add("Ort")
            For Each col In columnHeads 'creating table headers for import table and for data grid view tables
                dtSucceded.Columns.Add(col)
                dtExisting.Columns.Add(col)
                dtFailed.Columns.Add(col)
            Next
            dtFailed.Columns.Add("Fehlermeldung")
        ElseIf targetTable = "Objektverzeichnis" Then
            LBLSuccessContent.Text = $"{succededImports.Count} von {csvDataCount} Objekten wurden erfolgreich importiert. Weitere Details sind unten aufgelistet."
            columnHeads.Add("Objekt")
            columnHeads.Add("Objektart")
            columnHeads.Add("Nummer")
            columnHeads.Add("Hinweis")
            columnHeads.Add("Straße")
            columnHeads.Add("Hausnummer")
            columnHeads.Add("Ort")
            columnHeads.Add("Ansprechpartner")
            columnHeads.Add("Telefon")
            columnHeads.Add("Handy")
            columnHeads.Add("FSK")
            columnHeads.Add("Behandlungsplatz")
            columnHeads.Add("Wasserversorgung")
            columnHeads.Add("Photovoltaikanlage")
            columnHeads.Add("Gefahrgut")
            columnHeads.Add("Gefahrgüter")
            columnHeads.Add("Notunterkunft")
            columnHeads.Add("sitzend")
            columnHeads.Add("liegend")
            columnHeads.Add("intensiv")
            columnHeads.Add("Personal")
            columnHeads.Add("Bewohner")
            columnHeads.Add("Patienten")
            columnHeads.Add("PLZ")
            columnHeads.Add("Fax")
            columnHeads.Add("Telefon2")
            columnHeads.Add("lat")
            columnHeads.Add("lng")
            columnHeads.Add("Bemerkung")
            For Each col In columnHeads 'creating table headers for import table and for data grid view tables
                dtSucceded.Columns.Add(col)
                dtExisting.Columns.Add(col)
                dtFailed.Columns.Add(col)
            Next
            dtFailed.Columns.Add("Fehlermeldung")
        ElseIf targetTable = "Fahrzeuge" Then
            LBLSuccessContent.Text = $"{succededImports.Count} von {csvDataCount} Fahrzeugen wurden erfolgreich importiert. Weitere Details sind unten aufgelistet."
            columnHeads.Add("Stadt")
            columnHeads.Add("Ortswehr")
            columnHeads.Add("Typ")
            columnHeads.Add("Funkruf")
            columnHeads.Add("Kennzeichen")
            columnHeads.Add("BOS")
            columnHeads.Add("BOSTyp")
            columnHeads.Add("Zugfahrzeug")
            For Each col In columnHeads 'creating table headers for import table and for data grid view tables
                dtSucceded.Columns.Add(col)
                dtExisting.Columns.Add(col)
                dtFailed.Columns.Add(col)
            Next
            dtFailed.Columns.Add("Fehlermeldung")
        ElseIf targetTable = "Helfer" Then
            LBLSuccessContent.Text = $"{succededImports.Count} von {csvDataCount} Helfern wurden erfolgreich importiert. Weitere Details sind unten aufgelistet."
            columnHeads.Add("Name")
            columnHeads.Add("Funktion")
            columnHeads.Add("Organisation")
            columnHeads.Add("BOSTyp")
            For Each col In columnHeads 'creating table headers for import table and for data grid view tables
                dtSucceded.Columns.Add(col)
                dtExisting.Columns.Add(col)
                dtFailed.Columns.Add(col)
            Next
            dtFailed.Columns.Add("Fehlermeldung")
        ElseIf targetTable = "Verbrauch" Then
            LBLSuccessContent.Text = $"{succededImports.Count} von {csvDataCount} Verbrauchsgütern wurden erfolgreich importiert. Weitere Details sind unten aufgelistet."
            columnHeads.Add("Name")
            columnHeads.Add("Einheit")
            columnHeads.Add("Patienten")
            columnHeads.Add("Betroffene")
            For Each col In columnHeads 'creating table headers for import table and for data grid view tables
                dtSucceded.Columns.Add(col)
                dtExisting.Columns.Add(col)
                dtFailed.Columns.Add(col)
            Next
            dtFailed.Columns.Add("Fehlermeldung")
        End If

        ' Rows.Add takes the array as positional values. An array longer than the table's column
        ' count throws, and a shorter one leaves the remaining cells empty.
        For Each row In succededImports 'adding rows
            dtSucceded.Rows.Add(row)
        Next
        For Each row In existitingImports 'adding rows
            dtExisting.Rows.Add(row)
        Next
        For Each row In failedImports 'adding rows
            dtFailed.Rows.Add(row)
        Next

        'loading the data rows from the datatable into dataview then converting dataview back into datatable to refresh the values passed to datagridview without having to reload the whole datagridview (flicker)
        DGVSucceded.DataSource = New DataView(dtSucceded).ToTable(False)
        DGVExisting.DataSource = New DataView(dtExisting).ToTable(False)
        DGVFailed.DataSource = New DataView(dtFailed).ToTable(False)
    End Sub

    Private Sub BTNOk_Click(sender As Object, e As EventArgs) Handles BTNOk.Click
        DialogResult = DialogResult.OK
    End Sub

    Private Sub BTNOkImportMore_Click(sender As Object, e As EventArgs) Handles BTNOkImportMore.Click
        ' Yes rather than OK lets the caller tell "import more" apart from plain closing. Setting
        ' either result closes a modal dialog.
        DialogResult = DialogResult.Yes
    End Sub
End Class
