' Imports a delimited text file into one of several database tables through a dialog that works in
' three steps. Opening a file parses it into a DataTable and adds one mapping row per file column.
' Choosing an import target fills columnList with that table's field names and type labels, which
' become the choices in the mapping combo cells. The check step renames the mapped DataTable
' columns to their chosen fields, projects them into DGVDataCheck and validates each non-empty
' cell, and it enables the import button only when no cell is marked red. The import step runs one
' routine per target: it looks up each row, inserts the rows not yet stored through the shared
' connection, and passes the imported, existing and faulty rows to a result dialog.
Imports System.Data.OleDb
Imports ESV1.Core.Helper

''' <summary>
''' All state lives in form fields, so the steps must run in order (file, target, check, import).
''' Each step reads what the one before it left in dt, columnList or DGVDataCheck.
''' </summary>
Public Class DataImportDialog


    ' database connectivity
    Dim con As New OleDbConnection()
    ''' <summary>
    ''' Replaced with con.CreateCommand() before each query in the import routines, so parameters
    ''' from one query never reach the next. The instance created here only gets its connection in
    ''' DBConnection.
    ''' </summary>
    Dim cmd As New OleDbCommand()
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Rebuilt whenever the import target changes. The keys are the target's field names and the
    ''' choices offered in the mapping combo. The values are type labels that CheckType reads. The
    ''' empty key stands for a file column that is not imported.
    ''' </summary>
    Dim columnList As New Dictionary(Of String, String)    '(Variable aus Datenbank, Datentyp)
    ''' <summary>
    ''' Holds the parsed file. The check step renames its columns in place, so after a check the
    ''' mapped columns carry database field names while unmapped ones keep their names from the
    ''' file.
    ''' </summary>
    Dim dt As Data.DataTable
    Private _datei As String
    ''' <summary>
    ''' Set during the check step whenever any cell fails. It decides whether the import button is
    ''' enabled.
    ''' </summary>
    Private isError As Boolean = False
    ''' <summary>
    ''' Exact, case-sensitive list used in three places: the BOS content check during validation,
    ''' the BOS field in ImportFahrzeuge and the Organisation field in ImportHelfer. Contains
    ''' compares whole strings, so "feuerwehr" or "Feuerwehr " with a trailing space fails.
    ''' </summary>
    Private allowedBOS() As String = {"Bergwacht", "Bundeswehr", "DLRG", "Feuerwehr", "Polizei", "Rettungsdienst", "Rettungshundestaffel", "THW", "Wasserwacht"}

    ''' <summary>
    ''' The connection string must be in place before any import routine opens con, so it is
    ''' assigned as soon as the form loads.
    ''' </summary>
    Private Sub DataImportDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DBConnection()
    End Sub

    ''' <summary>
    ''' Loads the chosen file and fills the mapping grid. The delimiter is required before the file
    ''' dialog opens because parsing starts as soon as a file is picked.
    ''' </summary>
    Private Sub BTNOpenFile_Click(sender As Object, e As EventArgs) Handles BTNOpenFile.Click
        If String.IsNullOrEmpty(TXBOXDelimiter.Text) Then
            MsgBox("Bitte geben Sie ein Trennzeichen an.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Using openFileDialog As New OpenFileDialog()
            openFileDialog.DefaultExt = ".csv"
            If openFileDialog.ShowDialog() = DialogResult.OK Then
                ' Resets the previous file, mappings, grids and import target before the new file
                ' is read. A parse that returns nothing therefore leaves a fully cleared dialog,
                ' not the mappings of the earlier file.
                ClearData()
                _datei = openFileDialog.FileName
                TXBOXSelectedFile.Text = _datei

                Dim csvHelper = New CSVHelper()

                ' CChar takes only the first character of the delimiter box, so entering "; "
                ' parses with ';'. A Nothing result is handled in the Else branch below.
                dt = csvHelper.ConvertCSVToDataTable(openFileDialog.FileName, CChar(TXBOXDelimiter.Text))

                If Not dt Is Nothing Then
                    ' und das kannst du nun anzeigen!
                    DGVCSVFileView.DataSource = dt

                    ' Spaltentitel in neue Grid übertragen
                    For Each c As DataColumn In dt.Columns
                        ' One mapping row per CSV column. The first cell holds the CSV column
                        ' name; the check step finds the column in dt by the row's position.
                        DGVAllocateCSVToDatabase.Rows.Add(c.ColumnName)
                    Next
                Else
                    ' No table was produced, so the path shown above is removed again. The grids
                    ' were already emptied by ClearData.
                    TXBOXSelectedFile.Text = ""
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Copies the shared connection string onto con and binds cmd to it. The connection is not
    ''' opened here.
    ''' </summary>
    Private Sub DBConnection()
        'DB CONNECTION
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    ''' <summary>
    ''' Builds the field list for the chosen target and offers it in the mapping combo column.
    ''' Existing selections are blanked first because a field name valid for the old target may not
    ''' exist for the new one. Any exception, such as a duplicate key passed to Add, ends the method
    ''' silently with whatever part of columnList was already built.
    ''' </summary>
    Private Sub CMBBOXSelectImportTarget_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CMBBOXSelectImportTarget.SelectedIndexChanged
        Try
            columnList.Clear()
            For Each r As DataGridViewRow In DGVAllocateCSVToDatabase.Rows
                r.Cells("COLDatabaseField").Value = ""
            Next

            Dim importTarget As String = CMBBOXSelectImportTarget.Text
            ' The empty key comes first, so the combo always offers a blank choice meaning "not
            ' imported". Its label "Platzhalter" would fail CheckType, but rows left blank are
            ' dropped before checking, so no cell is ever tested against it.
            columnList.Add("", "Platzhalter")

            ' These target names must match the combo text exactly, as must the Select Case in
            ' BTNStartImport_Click and the test in CheckCellContent. The type labels must match
            ' the Case labels in CheckType, or every cell of that field fails the check.
            Select Case importTarget
                Case "Straßenverzeichnis"
                    columnList.Add("Straße", "Varchar(255)")
                    columnList.Add("Ortsteil", "Varchar(255)")
                    columnList.Add("Stadt", "Varchar(255)")
                Case "Alarmstichworte"
                    columnList.Add("Alarmstichwort", "Varchar(255)")
                Case "Telefonbuch"
                    columnList.Add("Organisation", "Varchar(255)")
                    columnList.Add("Name", "Varchar(255)")
                    columnList.Add("Telefon", "Varchar(255)")
                    columnList.Add("Bemerkung", "Varchar(255)")
                    columnList.Add("Telefon2", "Varchar(255)")
                    columnList.Add("Handy", "Varchar(255)")
                    columnList.Add("Fax", "Varchar(255)")
                    columnList.Add("EMail", "Varchar(255)")
                    columnList.Add("Straße", "Varchar(255)")
                    columnList.Add("Hausnummer", "Varchar(255)")
                    columnList.Add("PLZ", "Varchar(255)")
                    columnList.Add("Ort", "Varchar(255)")
                Case "Objektverzeichnis"
                    columnList.Add("Objekt", "Varchar(255)")
                    columnList.Add("Objektart", "Varchar(255)")
                    columnList.Add("Nummer", "Varchar(255)")
                    columnList.Add("Hinweis", "Varchar(255)")
                    columnList.Add("Straße", "Varchar(255)")
                    columnList.Add("Hausnummer", "Varchar(255)")
                    columnList.Add("Ort", "Varchar(255)")
                    columnList.Add("Ansprechpartner", "Varchar(255)")
                    columnList.Add("Telefon", "Varchar(255)")
                    columnList.Add("Handy", "Varchar(255)")
                    ' Boolean fields accept only what Boolean.TryParse reads: True or False in any
                    ' letter case, with surrounding spaces allowed. Values such as 1, 0 or ja are
                    ' marked red.
                    columnList.Add("FSK", "Boolean")
                    columnList.Add("Behandlungsplatz", "Boolean")
                    columnList.Add("Wasserversorgung", "Varchar(255)")
                    columnList.Add("Photovoltaikanlage", "Boolean")
                    columnList.Add("Gefahrgut", "Boolean")
                    ' Varchar(MAX) has no length limit in CheckType. Varchar(255) fields reject
                    ' any value of 255 characters or more.
                    columnList.Add("Gefahrgüter", "Varchar(MAX)")
                    columnList.Add("Notunterkunft", "Boolean")
                    columnList.Add("sitzend", "Varchar(255)")
                    columnList.Add("liegend", "Varchar(255)")
                    columnList.Add("intensiv", "Varchar(255)")
                    columnList.Add("Personal", "Varchar(255)")
                    columnList.Add("Bewohner", "Varchar(255)")
                    columnList.Add("Patienten", "Varchar(255)")
                    columnList.Add("PLZ", "Varchar(255)")
                    columnList.Add("Fax", "Varchar(255)")
                    columnList.Add("Telefon2", "Varchar(255)")
                    columnList.Add("lat", "Varchar(255)")
                    columnList.Add("lng", "Varchar(255)")
                    columnList.Add("Bemerkung", "Varchar(MAX)")
                Case "Fahrzeuge"
                    columnList.Add("Stadt", "Varchar(255)")
                    columnList.Add("Ortswehr", "Varchar(255)")
                    columnList.Add("Typ", "Varchar(255)")
                    columnList.Add("Funkruf", "Varchar(255)")
                    columnList.Add("Kennzeichen", "Varchar(255)")
                    columnList.Add("BOS", "Varchar(255)")
                    columnList.Add("BOSTyp", "Varchar(255)")
                    columnList.Add("Zugfahrzeug", "Boolean")
                Case "Helfer"
                    columnList.Add("Name", "Varchar(255)")
                    columnList.Add("Funktion", "Varchar(255)")
                    columnList.Add("Organisation", "Varchar(255)")
                    columnList.Add("BOSTyp", "Varchar(255)")
                Case "Verbrauch"
                    columnList.Add("Name", "Varchar(255)")
                    columnList.Add("Einheit", "Varchar(255)")
                    columnList.Add("Patienten", "Boolean")
                    columnList.Add("Betroffene", "Boolean")
            End Select

            ' Adds each key to the item list of the combo column. The editing handler then narrows
            ' the list that each row actually shows.
            For Each s As String In columnList.Keys
                COLDatabaseField.Items.Add(s)
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turns the mapping into a check table and validates it. Mapping row n renames dt column n, so
    ''' the link is by position, not by name. Example: file columns A, B and C, mapped to Stadt,
    ''' blank and Straße, rename A to Stadt and C to Straße, leave B untouched, and project only
    ''' Stadt and Straße, in that order, into DGVDataCheck.
    ''' </summary>
    Private Sub BTNCheckData_Click(sender As Object, e As EventArgs) Handles BTNCheckData.Click
        Dim columnsName As New List(Of String)
        isError = False

        For Each r As DataGridViewRow In DGVAllocateCSVToDatabase.Rows
            ' Convert.ToString turns Nothing into an empty string, so unset and blank mappings are
            ' both skipped and their file columns are not imported.
            If Not String.IsNullOrEmpty(Convert.ToString(r.Cells(1).Value)) Then
                ' DataTable column names must be unique. The editing handler keeps one field from
                ' being picked by two rows, which would otherwise make the second rename throw.
                ' Because rows are matched by position, running the check again after a rename
                ' still reaches the same columns.
                dt.Columns.Item(r.Index).ColumnName = r.Cells(1).Value.ToString
                columnsName.Add(r.Cells(1).Value.ToString)
            End If
        Next

        ' ToTable with distinct set to False keeps every row but only the listed columns, in list
        ' order. The grid builds its columns from that table, so each grid column's Name and
        ' header are the database field name that the import routines switch on.
        DGVDataCheck.DataSource = New DataView(dt).ToTable(False, columnsName.ToArray())

        ' Each projected column is checked cell by cell, using the content rule of the target and
        ' the type label of its field.
        For Each c As DataGridViewColumn In DGVDataCheck.Columns
            Dim datatype As String = "Varchar(255)"
            ' TryGetValue writes datatype even when the key is missing, setting it to Nothing.
            ' Nothing matches no Case in CheckType, so every cell of such a column would fail the
            ' type check.
            columnList.TryGetValue(c.Name.ToString, datatype)
            For Each r As DataGridViewRow In DGVDataCheck.Rows
                ' Cells holding Nothing are skipped. DBNull values from the table pass this test
                ' and are checked as an empty string.
                If r.Cells(c.Index).Value IsNot Nothing Then
                    ' Inhaltsspezifische Überprüfung
                    If Not CheckCellContent(CMBBOXSelectImportTarget.Text, c.HeaderCell.Value.ToString, r.Cells(c.Index).Value.ToString) Then
                        r.Cells(c.Index).Style.BackColor = Color.Red
                        isError = True
                    End If

                    ' Typüberprüfung
                    If Not CheckType(datatype, r.Cells(c.Index).Value.ToString) Then
                        r.Cells(c.Index).Style.BackColor = Color.Red
                        isError = True
                    End If
                End If
            Next
        Next

        ' Only a run with no red cells enables the import. ClearData is the other place that
        ' disables the button.
        If isError = False Then
            BTNStartImport.Enabled = True
        Else
            BTNStartImport.Enabled = False
            MsgBox("Die zu importierenden Daten sind Fehlerhaft. Die fehlerhaften Daten sind Rot markiert!", MsgBoxStyle.Exclamation, "Fehlerhafte Daten")
        End If
    End Sub

    ''' <summary>
    ''' Only the Fahrzeuge target has content rules. Cells of every other target pass here and are
    ''' judged by CheckType alone.
    ''' </summary>
    Private Function CheckCellContent(importTarget As String, cellHeader As String, cellValue As String) As Boolean
        If importTarget = "Fahrzeuge" Then
            Return CheckFahrzeugData(cellHeader, cellValue)
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Starts as passing, and only the BOS column can turn it to False, so any other header, known
    ''' or not, returns True. For BOS the value must equal an entry of allowedBOS exactly: "THW"
    ''' passes, "thw" fails.
    ''' </summary>
    Private Function CheckFahrzeugData(cellHeader As String, cellValue As String) As Boolean
        Dim isFullFilled As Boolean = True

        Select Case cellHeader
            Case "BOS"
                If allowedBOS.Contains(cellValue) Then
                    isFullFilled = True
                Else
                    isFullFilled = False
                End If

        End Select

        Return isFullFilled
    End Function

    ''' <summary>
    ''' Validates a cell's text against a type label from columnList. Example: a text of 254
    ''' characters passes Varchar(255) and one of 255 fails; "true" passes Boolean and "1" fails.
    ''' Platzhalter, and any label not listed here, leaves success False, so every value is
    ''' rejected.
    ''' </summary>
    Public Function CheckType(typ As String, value As String) As Boolean
        Dim success As Boolean = False

        Select Case typ
            Case "Varchar(255)"
                If value.Length < 255 Then success = True
            Case "Varchar(MAX)"
                success = True
            Case "Boolean"
                Dim x As Boolean
                If Boolean.TryParse(value, x) Then success = True
            Case "Platzhalter"
                success = False
        End Select

        Return success
    End Function

    ''' <summary>
    ''' Runs the routine of the selected target and acts on its reply. "yes" clears the dialog for
    ''' another file and "no" closes it. "error", or the empty default when no target matches,
    ''' leaves the dialog and its data as they are so the user can try again.
    ''' </summary>
    Private Sub BTNStartImport_Click(sender As Object, e As EventArgs) Handles BTNStartImport.Click
        Dim customMsg As String = ""

        Select Case CMBBOXSelectImportTarget.Text
            Case "Straßenverzeichnis"
                customMsg = ImportStreets()
            Case "Alarmstichworte"
                customMsg = ImportAlarmstichworte()
            Case "Telefonbuch"
                customMsg = ImportTelefonbuch()
            Case "Objektverzeichnis"
                customMsg = ImportObjektverzeichnis()
            Case "Fahrzeuge"
                customMsg = ImportFahrzeuge()
            Case "Helfer"
                customMsg = ImportHelfer()
            Case "Verbrauch"
                customMsg = ImportVerbrauch()
        End Select

        If customMsg = "yes" Then
            ClearData()
        ElseIf customMsg = "no" Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Imports consumables, one per check row, keyed on Name alone. Each row is looked up first: a
    ''' match goes to existingList, otherwise the row is inserted, and an insert that affects no row
    ''' goes to faultyList. The three lists and the row count go to the result dialog, whose Yes
    ''' answer becomes "yes" and any other answer "no". An exception closes the connection and
    ''' returns "error", and rows inserted before it stay in the table because no transaction wraps
    ''' the loop.
    ''' </summary>
    Private Function ImportVerbrauch() As String
        Try
            Dim dataExistMessage As Boolean = False
            Dim existingList As New List(Of String()) ' Vidualschema: (Name, Einheit, Patienten, Betroffene)
            Dim importedList As New List(Of String()) ' Vidualschema: (Name, Einheit, Patienten, Betroffene)
            Dim faultyList As New List(Of String()) ' Vidualschema: (Name, Einheit, Patienten, Betroffene [, Grund])

            ' Declared once for the whole loop, so a row whose cell is Nothing keeps the value
            ' read from the previous row.
            Dim name As String = ""
            Dim einheit As String = ""
            Dim patienten As Boolean = False
            Dim betroffene As Boolean = False

            ProgBarImportProgress.Maximum = DGVDataCheck.Rows.Count
            ProgBarImportProgress.Minimum = 0
            ProgBarImportProgress.Step = 1

            For Each r As DataGridViewRow In DGVDataCheck.Rows
                Dim rowHasError As Boolean = False
                Dim errorMsg As New Text.StringBuilder(String.Empty)

                For Each c As DataGridViewColumn In DGVDataCheck.Columns
                    If r.Cells(c.Index).Value IsNot Nothing Then
                        Dim cellValue As String = r.Cells(c.Index).Value.ToString
                        Dim cellHeader As String = c.Name.ToString

                        Select Case cellHeader
                            Case "Name"
                                name = r.Cells(c.Index).Value.ToString
                            Case "Einheit"
                                einheit = r.Cells(c.Index).Value.ToString
                            Case "Patienten"
                                ' TryParse writes False when parsing fails, so an unreadable value
                                ' would be stored as False. The check step already rejects such
                                ' values for this Boolean field.
                                Boolean.TryParse(r.Cells(c.Index).Value.ToString, patienten)
                            Case "Betroffene"
                                Boolean.TryParse(r.Cells(c.Index).Value.ToString, betroffene)
                        End Select
                    End If
                Next

                ' Abfragen, ob Verbrauchsmittel bereits eingetragen ist. Wenn Ja - Nachricht, wenn Nein: Eintragen der verbrauchsmittel.
                If rowHasError = True Then ' wenn fehler in der reihe
                    ' fehlerimportliste array mit den werten füllen
                    faultyList.Add({name, einheit, patienten.ToString, betroffene.ToString, "Folgende Fehler: " & errorMsg.ToString})
                Else ' wenn keine fehler in der reihe
                    ' check ob Verbrauchsmittel schon existiert
                    con.Open()
                    ' A fresh command for each query. OleDb binds parameters in the order they are
                    ' added, so the parameter name only serves as a label.
                    cmd = con.CreateCommand
                    cmd.CommandText = "SELECT * FROM Verbrauch WHERE Name = @VERBRAUCHNAME"
                    cmd.Parameters.AddWithValue("@VERBRAUCHNAME", name)
                    ' HasRows only tells whether any stored row has this Name. The reader is not
                    ' read any further.
                    dataExistMessage = cmd.ExecuteReader().HasRows
                    cmd.Parameters.Clear()
                    con.Close()

                    If dataExistMessage = True Then ' wenn bereits in db
                        'fehlerliste array mit den werten füllen
                        existingList.Add({name, einheit, patienten.ToString, betroffene.ToString})
                    Else ' wenn es Verbrauchsmittel noch nicht gibt
                        con.Open()
                        cmd = con.CreateCommand()
                        ' Patienten and Betroffene are passed as Boolean values, so AddWithValue
                        ' gives them a Boolean parameter type, while Name and Einheit go in as
                        ' text.
                        cmd.CommandText = "INSERT INTO Verbrauch (Name, Einheit, Patienten, Betroffene) VALUES(@veName, @veEinheit, @vePatDok, @veBetDok);"
                        cmd.Parameters.AddWithValue("@veName", name)
                        cmd.Parameters.AddWithValue("@veEinheit", einheit)
                        cmd.Parameters.AddWithValue("@vePatDok", patienten)
                        cmd.Parameters.AddWithValue("@veBetDok", betroffene)

                        ' ExecuteNonQuery returns the number of rows the insert affected. A return
                        ' of zero without an exception is the only way a row reaches faultyList on
                        ' this path.
                        Dim i As Integer = cmd.ExecuteNonQuery

                        ' Import erfolgreichliste array mit den Werten füllen
                        If i = 0 Then
                            faultyList.Add({name, einheit, patienten.ToString, betroffene.ToString, "Unbekannt"}) ' Unbekannt, da es keine Fehlermeldung gab aber dennoch nicht importiert wurde.
                        Else
                            importedList.Add({name, einheit, patienten.ToString, betroffene.ToString})
                        End If
                        con.Close()
                    End If
                    con.Close()
                End If
            Next

            Dim importResult As New ESVImportResultDialog("Verbrauch", importedList, existingList, faultyList, DGVDataCheck.Rows.Count)
            If importResult.ShowDialog() = DialogResult.Yes Then
                Return "yes"
            Else
                Return "no"
            End If
        Catch ex As Exception
            con.Close()
            MsgBox("Beim importieren der Helfer gab es einen Fehler: " & Environment.NewLine & ex.Message)
            Return "error"
        End Try
    End Function

    ''' <summary>
    ''' Imports helpers keyed on Name alone. Organisation has a content rule: a value outside
    ''' allowedBOS marks the row faulty but still keeps the value for the faulty list. Faulty rows
    ''' are never looked up or inserted. The lookup, insert and result handling follow the same
    ''' pattern as ImportVerbrauch.
    ''' </summary>
    Private Function ImportHelfer() As String
        Try
            Dim dataExistMessage As Boolean = False
            Dim existingList As New List(Of String()) ' Vidualschema: (Name, Funktion, Organisation, BOSTyp)
            Dim importedList As New List(Of String()) ' Vidualschema: (Name, Funktion, Organisation, BOSTyp)
            Dim faultyList As New List(Of String()) ' Vidualschema: (Name, Funktion, Organisation, BOSTyp [, Grund])

            ' Declared outside the row loop, so a value persists into the next row unless that
            ' row's cell overwrites it.
            Dim name As String = ""
            Dim funktion As String = ""
            Dim organisation As String = ""
            Dim bosTyp As String = ""

            ProgBarImportProgress.Maximum = DGVDataCheck.Rows.Count
            ProgBarImportProgress.Minimum = 0
            ProgBarImportProgress.Step = 1

            For Each r As DataGridViewRow In DGVDataCheck.Rows
                ' Reset for every row, so a reason collected for one row never carries over to the
                ' next.
                Dim rowHasError As Boolean = False
                Dim errorMsg As New Text.StringBuilder(String.Empty)

                For Each c As DataGridViewColumn In DGVDataCheck.Columns
                    If r.Cells(c.Index).Value IsNot Nothing Then
                        Dim cellValue As String = r.Cells(c.Index).Value.ToString
                        Dim cellHeader As String = c.Name.ToString

                        Select Case cellHeader
                            Case "Name"
                                name = r.Cells(c.Index).Value.ToString
                            Case "Funktion"
                                funktion = r.Cells(c.Index).Value.ToString
                            Case "Organisation"
                                ' Same exact match as the BOS rule, applied here to the
                                ' Organisation field. A helper with "Polizei" passes, while
                                ' "Feuerwehr X" lands in faultyList.
                                If allowedBOS.Contains(cellValue) Then
                                    organisation = cellValue
                                Else
                                    organisation = cellValue
                                    rowHasError = True
                                    ' Reasons are joined with ", " and the first has no leading
                                    ' comma. With one reason, the faulty row's last entry reads
                                    ' "Folgende Fehler: " followed by that single message.
                                    If String.IsNullOrEmpty(errorMsg.ToString) Then
                                        errorMsg.Append("Organisation entspricht nicht den Vorgaben. (Feuerwehr, THW, Polizei etc.)")
                                    Else
                                        errorMsg.Append(", Organisation entspricht nicht den Vorgaben. (Feuerwehr, THW, Polizei etc.)")
                                    End If
                                End If
                            Case "BOSTyp"
                                bosTyp = r.Cells(c.Index).Value.ToString
                        End Select
                    End If
                Next

                ' Abfragen, ob Helfer bereits eingetragen ist. Wenn Ja - Nachricht, wenn Nein: Eintragen der Helfer.
                If rowHasError = True Then ' wenn fehler in der reihe
                    ' fehlerimportliste array mit den werten füllen
                    faultyList.Add({name, funktion, organisation, bosTyp, "Folgende Fehler: " & errorMsg.ToString})
                Else ' wenn keine fehler in der reihe
                    ' check ob Helfer schon existiert
                    con.Open()
                    cmd = con.CreateCommand
                    ' Existence is decided by Name alone, so two helpers with the same name but
                    ' different Funktion count as one, and the second is reported as existing.
                    cmd.CommandText = "SELECT * FROM Helfer WHERE Name = @HELFERNAME"
                    cmd.Parameters.AddWithValue("@HELFERNAME", name)
                    dataExistMessage = cmd.ExecuteReader().HasRows
                    cmd.Parameters.Clear()
                    con.Close()

                    If dataExistMessage = True Then ' wenn bereits in db
                        'fehlerliste array mit den werten füllen
                        existingList.Add({name, funktion, organisation, bosTyp})
                    Else ' wenn es den Helfer noch nicht gibt
                        con.Open()
                        cmd = con.CreateCommand()
                        ' The four placeholders are added below in the same order as the VALUES
                        ' list, which is what OleDb's positional binding requires.
                        cmd.CommandText = "INSERT INTO Helfer (Name, Funktion, Organisation, BOSTyp) VALUES(@heName, @heFunktion, @heOrganisation, @heBOSTyp);"
                        cmd.Parameters.AddWithValue("@heName", name)
                        cmd.Parameters.AddWithValue("@heFunktion", funktion)
                        cmd.Parameters.AddWithValue("@heOrganisation", organisation)
                        cmd.Parameters.AddWithValue("@heBOSTyp", bosTyp)

                        Dim i As Integer = cmd.ExecuteNonQuery

                        ' Import erfolgreichliste array mit den Werten füllen
                        If i = 0 Then
                            faultyList.Add({name, funktion, organisation, bosTyp, "Unbekannt"}) ' Unbekannt, da es keine Fehlermeldung gab aber dennoch nicht importiert wurde.
                        Else
                            importedList.Add({name, funktion, organisation, bosTyp})
                        End If
                        con.Close()
                    End If
                    con.Close()
                End If
            Next

            Dim importResult As New ESVImportResultDialog("Helfer", importedList, existingList, faultyList, DGVDataCheck.Rows.Count)
            If importResult.ShowDialog() = DialogResult.Yes Then
                Return "yes"
            Else
                Return "no"
            End If
        Catch ex As Exception
            con.Close()
            MsgBox("Beim importieren der Helfer gab es einen Fehler: " & Environment.NewLine & ex.Message)
            Return "error"
        End Try
    End Function

    ''' <summary>
    ''' Imports vehicles into the Funkruf table, keyed on the Funkruf value alone. BOS carries the
    ''' same content rule as CheckFahrzeugData and ImportHelfer's Organisation. A failing row is
    ''' listed as faulty with its reasons and is never inserted. Lookup, insert and result handling
    ''' follow the pattern of the other routines, with extra fixed columns on insert.
    ''' </summary>
    Private Function ImportFahrzeuge() As String
        Try
            Dim dataExistMessage As Boolean = False
            Dim existingList As New List(Of String()) ' (Stadt, Ortswehr, Typ, Funkruf, Kennzeichen, BOS, BOSTyp, Zugfahrzeug)
            Dim importedList As New List(Of String()) ' (Stadt, Ortswehr, Typ, Funkruf, Kennzeichen, BOS, BOSTyp, Zugfahrzeug)
            Dim faultyList As New List(Of String()) ' (Stadt, Ortswehr, Typ, Funkruf, Kennzeichen, BOS, BOSTyp, Zugfahrzeug [, Grund])

            ' Shared across loop passes, so an empty cell (Nothing) in one row leaves the previous
            ' row's value in place.
            Dim stadt As String = ""
            Dim ortswehr As String = ""
            Dim typ As String = ""
            Dim funkruf As String = ""
            Dim kennzeichen As String = ""
            Dim bos As String = ""
            Dim bosTyp As String = ""
            Dim zugfahrzeug As Boolean = False

            ProgBarImportProgress.Maximum = DGVDataCheck.Rows.Count
            ProgBarImportProgress.Minimum = 0
            ProgBarImportProgress.Step = 1

            For Each r As DataGridViewRow In DGVDataCheck.Rows
                Dim rowHasError As Boolean = False
                Dim errorMsg As New Text.StringBuilder(String.Empty)

                For Each c As DataGridViewColumn In DGVDataCheck.Columns
                    If r.Cells(c.Index).Value IsNot Nothing Then
                        Dim cellValue As String = r.Cells(c.Index).Value.ToString
                        Dim cellName As String = c.Name.ToString

                        Select Case cellName
                            Case "Stadt"
                                stadt = r.Cells(c.Index).Value.ToString
                            Case "Ortswehr"
                                ortswehr = r.Cells(c.Index).Value.ToString
                            Case "Typ"
                                typ = r.Cells(c.Index).Value.ToString
                            Case "Funkruf"
                                ' Slashes become dashes before both the lookup and the insert, so
                                ' a file value "1/44-1" is searched and stored as "1-44-1".
                                funkruf = r.Cells(c.Index).Value.ToString.Replace("/", "-")
                            Case "Kennzeichen"
                                kennzeichen = r.Cells(c.Index).Value.ToString
                            ' Repeats the BOS check of the check step, so a row that reaches
                            ' import with an unlisted BOS still stays out of the table and shows
                            ' up in faultyList with its reason.
                            Case "BOS"
                                ' Inhaltsspezifische Überprüfung
                                If allowedBOS.Contains(cellValue) Then
                                    bos = cellValue
                                Else
                                    bos = cellValue
                                    rowHasError = True
                                    If String.IsNullOrEmpty(errorMsg.ToString) Then
                                        errorMsg.Append("BOS entspricht nicht den Vorgaben. (Feuerwehr, THW, Polizei etc.)")
                                    Else
                                        errorMsg.Append(", BOS entspricht nicht den Vorgaben. (Feuerwehr, THW, Polizei etc.)")
                                    End If
                                End If
                            Case "BOSTyp"
                                bosTyp = r.Cells(c.Index).Value.ToString
                            Case "Zugfahrzeug"
                                ' An unparsable value leaves zugfahrzeug False; the check step
                                ' already marks such cells red for this Boolean field.
                                Boolean.TryParse(r.Cells(c.Index).Value.ToString, zugfahrzeug)
                        End Select
                    End If
                Next

                ' Abfragen, ob Fahrzeug bereits eingetragen ist. Wenn Ja - Nachricht, wenn Nein: Eintragen der Fahrzeuge.
                If rowHasError = True Then ' wenn fehler in der reihe
                    ' fehlerimportliste array mit den werten füllen
                    faultyList.Add({stadt, ortswehr, typ, funkruf, kennzeichen, bos, bosTyp, zugfahrzeug.ToString, "Folgende Fehler: " & errorMsg.ToString})
                Else ' wenn keine fehler in der reihe
                    ' check ob Funkruf schon existiert
                    con.Open()
                    cmd = con.CreateCommand
                    ' Only Funkruf is compared. A stored vehicle with the same call name but a
                    ' different Kennzeichen or Stadt still counts as existing.
                    cmd.CommandText = "SELECT * FROM Funkruf WHERE Funkruf = @FUNKRUF"
                    cmd.Parameters.AddWithValue("@FUNKRUF", funkruf)
                    dataExistMessage = cmd.ExecuteReader().HasRows
                    cmd.Parameters.Clear()
                    con.Close()

                    If dataExistMessage = True Then ' wenn bereits in db
                        'fehlerliste array mit den werten füllen
                        existingList.Add({stadt, ortswehr, typ, funkruf, kennzeichen, bos, bosTyp, zugfahrzeug.ToString})
                    Else ' wenn es Funkruf noch nicht gibt
                        con.Open()
                        cmd = con.CreateCommand()
                        ' Only the mapped fields are parameters. Status, Standort,
                        ' TrägerfahrzeugAnhänger and the empty text columns get fixed literals for
                        ' every imported vehicle, and the Zugfahrzeug value is stored in the
                        ' Trägerfahrzeug column. OleDb binds by position, so the AddWithValue
                        ' calls below must stay in the order their placeholders appear.
                        cmd.CommandText = "INSERT INTO Funkruf (Stadt, Ortswehr, Typ, Funkruf, Kennzeichen, Status, Besatzung, Standort, BOS, FMSKennung, Bereitschaft, Trägerfahrzeug, TrägerfahrzeugAnhänger, BOSTYP, FMSAuswertung, Alarmadresse) VALUES(@fzStadt, @fzOrtswehr, @fzTyp, @fzFunkruf, @fzKennzeichen, '2', '', 'Wache', @fzBOS, '', '', @fzTraegerfahrzeug, FALSE, @fzBOSTyp, '', '');"
                        cmd.Parameters.AddWithValue("@fzStadt", stadt)
                        cmd.Parameters.AddWithValue("@fzOrtswehr", ortswehr)
                        cmd.Parameters.AddWithValue("@fzTyp", typ)
                        cmd.Parameters.AddWithValue("@fzFunkruf", funkruf)
                        cmd.Parameters.AddWithValue("@fzKennzeichen", kennzeichen)
                        cmd.Parameters.AddWithValue("@fzBOS", bos)
                        cmd.Parameters.AddWithValue("@fzTraegerfahrzeug", zugfahrzeug)
                        cmd.Parameters.AddWithValue("@fzBOSTyp", bosTyp)

                        Dim i As Integer = cmd.ExecuteNonQuery

                        ' Import erfolgreichliste array mit den Werten füllen
                        If i = 0 Then
                            faultyList.Add({stadt, ortswehr, typ, funkruf, kennzeichen, bos, bosTyp, zugfahrzeug.ToString, "Unbekannt"}) ' Unbekannt, da es keine Fehlermeldung gab aber dennoch nicht importiert wurde.
                        Else
                            importedList.Add({stadt, ortswehr, typ, funkruf, kennzeichen, bos, bosTyp, zugfahrzeug.ToString})
                        End If
                        con.Close()
                    End If
                    con.Close()
                End If
            Next

            Dim importResult As New ESVImportResultDialog("Fahrzeuge", importedList, existingList, faultyList, DGVDataCheck.Rows.Count)
            If importResult.ShowDialog() = DialogResult.Yes Then
                Return "yes"
            Else
                Return "no"
            End If
        Catch ex As Exception
            con.Close()
            MsgBox("Beim importieren der Straßen gab es einen Fehler: " & Environment.NewLine & ex.Message)
            Return "error"
        End Try
    End Function

    ''' <summary>
    ''' Imports objects keyed on Objekt, Objektart and Nummer together. Besides the 29 mapped
    ''' fields, each insert also stores a creator text and a timestamp that do not come from the
    ''' file. These two are left out of the result lists, so list entries hold 29 values, or 30 in
    ''' faultyList with the reason.
    ''' </summary>
    Private Function ImportObjektverzeichnis() As String
        Try
            Dim dataExistMessage As Boolean = False
            Dim existingList As New List(Of String()) ' (Objekt, Objektart, Nummer, Hinweis, Straße, Hausnummer, Ort, Ansprechpartner, Telefon, Handy, FSK, Behandlungsplatz, Wasserversorgung, Photovoltaikanlage, Gefahrgut, Gefahrgüter, Notunterkunft, sitzend, liegend, intensiv, Personal, Bewohner, Patienten, PLZ, Fax, Telefon2, lat, lng, Bemerkung)
            Dim importedList As New List(Of String()) ' wie existingList
            Dim faultyList As New List(Of String()) ' wie existingList, zusätzlich Grund

            ' All field variables are declared outside the row loop, so an empty cell (Nothing)
            ' leaves the value of the previous row in place.
            Dim obj As String = ""
            Dim objArt As String = ""
            Dim nr As String = ""
            Dim hinw As String = ""
            Dim str As String = ""
            Dim hausNr As String = ""
            Dim ort As String = ""
            Dim ansprechP As String = ""
            Dim tel As String = ""
            Dim handy As String = ""
            Dim fsk As Boolean = False
            Dim behandlu As Boolean = False
            Dim wasserV As String = ""
            Dim photoV As Boolean = False
            Dim gefahrgut As Boolean = False
            Dim gefahrgueter As String = ""
            ' erstellt and datum are not in columnList; they are filled anew for every row just
            ' before the lookup.
            Dim erstellt As String = ""
            Dim datum As String = ""
            Dim notU As Boolean = False
            Dim sitzend As String = ""
            Dim liegend As String = ""
            Dim intensiv As String = ""
            Dim pers As String = ""
            Dim bewohn As String = ""
            Dim pat As String = ""
            Dim plz As String = ""
            Dim fax As String = ""
            Dim tel2 As String = ""
            Dim lati As String = ""
            Dim longi As String = ""
            Dim bem As String = ""

            For Each r As DataGridViewRow In DGVDataCheck.Rows
                For Each c As DataGridViewColumn In DGVDataCheck.Columns
                    If r.Cells(c.Index).Value IsNot Nothing Then
                        Dim cellName As String = c.Name.ToString

                        Select Case cellName
                            Case "Objekt"
                                obj = r.Cells(c.Index).Value.ToString
                            Case "Objektart"
                                objArt = r.Cells(c.Index).Value.ToString
                            Case "Nummer"
                                nr = r.Cells(c.Index).Value.ToString
                            Case "Hinweis"
                                hinw = r.Cells(c.Index).Value.ToString
                            Case "Straße"
                                str = r.Cells(c.Index).Value.ToString
                            Case "Hausnummer"
                                hausNr = r.Cells(c.Index).Value.ToString
                            Case "Ort"
                                ort = r.Cells(c.Index).Value.ToString
                            Case "Ansprechpartner"
                                ansprechP = r.Cells(c.Index).Value.ToString
                            Case "Telefon"
                                tel = r.Cells(c.Index).Value.ToString
                            Case "Handy"
                                handy = r.Cells(c.Index).Value.ToString
                            Case "FSK"
                                Boolean.TryParse(r.Cells(c.Index).Value.ToString, fsk)
                            Case "Behandlungsplatz"
                                Boolean.TryParse(r.Cells(c.Index).Value.ToString, behandlu)
                            Case "Wasserversorgung"
                                wasserV = r.Cells(c.Index).Value.ToString
                            Case "Photovoltaikanlage"
                                Boolean.TryParse(r.Cells(c.Index).Value.ToString, photoV)
                            Case "Gefahrgut"
                                Boolean.TryParse(r.Cells(c.Index).Value.ToString, gefahrgut)
                            Case "Gefahrgüter"
                                gefahrgueter = r.Cells(c.Index).Value.ToString
                            Case "Notunterkunft"
                                Boolean.TryParse(r.Cells(c.Index).Value.ToString, notU)
                            Case "sitzend"
                                sitzend = r.Cells(c.Index).Value.ToString
                            Case "liegend"
                                liegend = r.Cells(c.Index).Value.ToString
                            Case "intensiv"
                                intensiv = r.Cells(c.Index).Value.ToString
                            Case "Personal"
                                pers = r.Cells(c.Index).Value.ToString
                            Case "Bewohner"
                                bewohn = r.Cells(c.Index).Value.ToString
                            Case "Patienten"
                                pat = r.Cells(c.Index).Value.ToString
                            Case "PLZ"
                                plz = r.Cells(c.Index).Value.ToString
                            Case "Fax"
                                fax = r.Cells(c.Index).Value.ToString
                            Case "Telefon2"
                                tel2 = r.Cells(c.Index).Value.ToString
                            Case "lat"
                                lati = r.Cells(c.Index).Value.ToString
                            Case "lng"
                                longi = r.Cells(c.Index).Value.ToString
                            Case "Bemerkung"
                                bem = r.Cells(c.Index).Value.ToString
                        End Select
                    End If
                Next

                ' Listenmerkmal hinzufügen
                erstellt = Funkruf.Dispo_Name.ToString & " (Dateiimporter)"
                ' The creator text is the current dispatcher name with a fixed suffix.
                ' Date.Now.ToString formats with the current culture, so the stored Datum text
                ' follows the machine's regional settings, and each row gets its own timestamp.
                datum = Date.Now.ToString

                ' Abfragen, ob Objekt bereits eingetragen ist. Wenn Ja - Nachricht, wenn Nein: Eintragen des Objekts.
                ' check ob schon existiert
                con.Close()
                ' Closing an already closed connection does nothing, so con is in a known state
                ' before it opens. This query gets a new command, so no earlier parameters carry
                ' over.
                con.Open()
                cmd = con.CreateCommand()
                ' All three key fields must match. An object with the same name but a different
                ' Objektart or Nummer is inserted as a new one.
                cmd.CommandText = "SELECT * FROM Objektverzeichnis WHERE Objekt = @objObjekt AND Objektart = @objObjektArt AND Nummer = @objNummer"
                cmd.Parameters.AddWithValue("@objObjekt", obj)
                cmd.Parameters.AddWithValue("@objObjektArt", objArt)
                cmd.Parameters.AddWithValue("@objNummer", nr)
                dataExistMessage = cmd.ExecuteReader().HasRows
                cmd.Parameters.Clear()
                con.Close()

                If dataExistMessage = True Then 'Wert existiert schon
                    ' The existing list records the values from the file, not the stored row.
                    existingList.Add({obj, objArt, nr, hinw, str, hausNr, ort, ansprechP, tel, handy, fsk.ToString, behandlu.ToString, wasserV, photoV.ToString, gefahrgut.ToString, gefahrgueter, notU.ToString, sitzend, liegend, intensiv, pers, bewohn, pat, plz, fax, tel2, lati, longi, bem})
                Else
                    con.Open()
                    cmd = con.CreateCommand()
                    ' OleDb binds by position, so the 31 AddWithValue calls below follow the
                    ' column and VALUES lists one for one; adding or moving a column means
                    ' changing all three together. Boolean fields go in as Boolean values and
                    ' everything else as text, including the counts and coordinates.
                    cmd.CommandText = "INSERT INTO Objektverzeichnis (Objekt, Objektart, Nummer, Hinweis, Straße, Hausnummer, Ort, Ansprechpartner, Telefon, Handy, FSK," &
                        "Behandlungsplatz,Wasserversorgung,Photovoltaikanlage,Gefahrgut,Gefahrgüter,erstellt,Datum,Notunterkunft,sitzend,liegend,intensiv,Personal,Bewohner,Patienten,PLZ,Fax,Telefon2,lat,lng,Bemerkung)" &
                        "VALUES(@objObjekt, @objObjektArt,@objNummer,@objHinweis,@objStraße,@objHausnummer,@objOrt,@objAnsprechpartner,@objTelefon,@objHandy,@objFSK," &
                        "@objBehandlungsplatz,@objWasserversorgung,@objPhotovoltaikanlage,@objGefahrgut,@objGefahrgüter,@objerstellt,@objDatum,@objNotunterkunft,@objsitzend,@objliegend,@objintensiv,@objPersonal,@objBewohner,@objPatienten,@objPLZ,@objFax,@objTelefon2,@objlat,@objlng,@objBemerkung);"
                    cmd.Parameters.AddWithValue("@objObjekt", obj)
                    cmd.Parameters.AddWithValue("@objObjektArt", objArt)
                    cmd.Parameters.AddWithValue("@objNummer", nr)
                    cmd.Parameters.AddWithValue("@objHinweis", hinw)
                    cmd.Parameters.AddWithValue("@objStraße", str)
                    cmd.Parameters.AddWithValue("@objHausnummer", hausNr)
                    cmd.Parameters.AddWithValue("@objOrt", ort)
                    cmd.Parameters.AddWithValue("@objAnsprechpartner", ansprechP)
                    cmd.Parameters.AddWithValue("@objTelefon", tel)
                    cmd.Parameters.AddWithValue("@objHandy", handy)
                    cmd.Parameters.AddWithValue("@objFSK", fsk)
                    cmd.Parameters.AddWithValue("@objBehandlungsplatz", behandlu)
                    cmd.Parameters.AddWithValue("@objWasserversorgung", wasserV)
                    cmd.Parameters.AddWithValue("@objPhotovoltaikanlage", photoV)
                    cmd.Parameters.AddWithValue("@objGefahrgut", gefahrgut)
                    cmd.Parameters.AddWithValue("@objGefahrgüter", gefahrgueter)
                    cmd.Parameters.AddWithValue("@objerstellt", erstellt)
                    cmd.Parameters.AddWithValue("@objDatum", datum)
                    cmd.Parameters.AddWithValue("@objNotunterkunft", notU)
                    cmd.Parameters.AddWithValue("@objsitzend", sitzend)
                    cmd.Parameters.AddWithValue("@objliegend", liegend)
                    cmd.Parameters.AddWithValue("@objintensiv", intensiv)
                    cmd.Parameters.AddWithValue("@objPersonal", pers)
                    cmd.Parameters.AddWithValue("@objBewohner", bewohn)
                    cmd.Parameters.AddWithValue("@objPatienten", pat)
                    cmd.Parameters.AddWithValue("@objPLZ", plz)
                    cmd.Parameters.AddWithValue("@objFax", fax)
                    cmd.Parameters.AddWithValue("@objTelefon2", tel2)
                    cmd.Parameters.AddWithValue("@objlat", lati)
                    cmd.Parameters.AddWithValue("@objlng", longi)
                    cmd.Parameters.AddWithValue("@objBemerkung", bem)

                    Dim i As Integer = cmd.ExecuteNonQuery

                    If i = 0 Then
                        faultyList.Add({obj, objArt, nr, hinw, str, hausNr, ort, ansprechP, tel, handy, fsk.ToString, behandlu.ToString, wasserV, photoV.ToString, gefahrgut.ToString, gefahrgueter, notU.ToString, sitzend, liegend, intensiv, pers, bewohn, pat, plz, fax, tel2, lati, longi, bem, "Unbekannt"}) ' Unbekannt, da es keine Fehlermeldung gab aber dennoch nicht importiert wurde.
                    Else
                        importedList.Add({obj, objArt, nr, hinw, str, hausNr, ort, ansprechP, tel, handy, fsk.ToString, behandlu.ToString, wasserV, photoV.ToString, gefahrgut.ToString, gefahrgueter, notU.ToString, sitzend, liegend, intensiv, pers, bewohn, pat, plz, fax, tel2, lati, longi, bem})
                    End If
                    con.Close()
                End If
                con.Close()
            Next

            Dim importResult As New ESVImportResultDialog("Objektverzeichnis", importedList, existingList, faultyList, DGVDataCheck.Rows.Count)
            If importResult.ShowDialog() = DialogResult.Yes Then
                Return "yes"
            Else
                Return "no"
            End If
        Catch ex As Exception
            con.Close()
            MsgBox("Beim importieren der Alarmstichworte gab es einen Fehler: " & Environment.NewLine & ex.Message)
            Return "error"
        End Try
    End Function

    ''' <summary>
    ''' Imports phone book entries. There are no content rules, so every row goes to the lookup. An
    ''' entry counts as existing when Organisation, Name, Straße, Hausnummer, PLZ and Ort all match,
    ''' so a row that differs only in a phone number or e-mail is reported as existing and the
    ''' stored row is left unchanged.
    ''' </summary>
    Private Function ImportTelefonbuch() As String
        Try
            Dim dataExistMessage As Boolean = False
            Dim existingList As New List(Of String()) ' Vidualschema: (Organisation, Name, Telefon, Bemerkung, Telefon2, Handy, Fax, EMail, Straße, Hausnummer, PLZ, Ort)
            Dim importedList As New List(Of String()) ' Vidualschema: (Organisation, Name, Telefon, Bemerkung, Telefon2, Handy, Fax, EMail, Straße, Hausnummer, PLZ, Ort)
            Dim faultyList As New List(Of String()) ' Vidualschema: (Organisation, Name, Telefon, Bemerkung, Telefon2, Handy, Fax, EMail, Straße, Hausnummer, PLZ, Ort [, Grund])

            ' Kept across rows: a cell holding Nothing in one row leaves the previous row's value
            ' in that field.
            Dim organisation As String = ""
            Dim name As String = ""
            Dim telefon As String = ""
            Dim bemerkung As String = ""
            Dim telefon2 As String = ""
            Dim handy As String = ""
            Dim fax As String = ""
            Dim email As String = ""
            Dim straße As String = ""
            Dim hausnummer As String = ""
            Dim plz As String = ""
            Dim ort As String = ""

            ' The range runs from 0 to the number of check rows with a step of 1. PerformStep at
            ' the end of each pass, whether the row existed or was inserted, fills the bar exactly
            ' when the loop ends.
            ProgBarImportProgress.Maximum = DGVDataCheck.Rows.Count
            ProgBarImportProgress.Minimum = 0
            ProgBarImportProgress.Step = 1

            For Each r As DataGridViewRow In DGVDataCheck.Rows
                For Each c As DataGridViewColumn In DGVDataCheck.Columns
                    If r.Cells(c.Index).Value IsNot Nothing Then
                        Dim cellHeader As String = c.Name.ToString

                        Select Case cellHeader
                            Case "Organisation"
                                organisation = r.Cells(c.Index).Value.ToString
                            Case "Name"
                                name = r.Cells(c.Index).Value.ToString
                            Case "Telefon"
                                telefon = r.Cells(c.Index).Value.ToString
                            Case "Bemerkung"
                                bemerkung = r.Cells(c.Index).Value.ToString
                            Case "Telefon2"
                                telefon2 = r.Cells(c.Index).Value.ToString
                            Case "Handy"
                                handy = r.Cells(c.Index).Value.ToString
                            Case "Fax"
                                fax = r.Cells(c.Index).Value.ToString
                            Case "EMail"
                                email = r.Cells(c.Index).Value.ToString
                            Case "Straße"
                                straße = r.Cells(c.Index).Value.ToString
                            Case "Hausnummer"
                                hausnummer = r.Cells(c.Index).Value.ToString
                            Case "PLZ"
                                plz = r.Cells(c.Index).Value.ToString
                            Case "Ort"
                                ort = r.Cells(c.Index).Value.ToString
                        End Select
                    End If
                Next

                ' check ob Eintrag schon existiert
                con.Open()
                cmd = con.CreateCommand
                ' The six parameters below are added in the order their placeholders appear in the
                ' WHERE clause, as OleDb's positional binding requires.
                cmd.CommandText = "SELECT * FROM Telefon WHERE Organisation = @ORGANISATION AND NAME = @NAME AND Straße = @STRASSE AND Hausnummer = @HAUSNUMMER AND PLZ = @PLZ AND Ort = @ORT"
                cmd.Parameters.AddWithValue("@ORGANISATION", organisation)
                cmd.Parameters.AddWithValue("@NAME", name)
                cmd.Parameters.AddWithValue("@STRASSE", straße)
                cmd.Parameters.AddWithValue("@HAUSNUMMER", hausnummer)
                cmd.Parameters.AddWithValue("@PLZ", plz)
                cmd.Parameters.AddWithValue("@ORT", ort)
                dataExistMessage = cmd.ExecuteReader().HasRows
                cmd.Parameters.Clear()
                con.Close()

                If dataExistMessage = True Then
                    existingList.Add({organisation, name, telefon, bemerkung, telefon2, handy, fax, email, straße, hausnummer, plz, ort})
                Else
                    con.Open()
                    cmd = con.CreateCommand()
                    ' The twelve parameters below follow the column order of this VALUES list one
                    ' for one. The insert command is new, so the parameters of the lookup are not
                    ' reused.
                    cmd.CommandText = "INSERT INTO Telefon (Organisation, Name, Telefon, Bemerkung, Telefon2, Handy, Fax, EMail, Straße, Hausnummer, PLZ, Ort) VALUES(@ORGANISATION,@NAME,@TELEFON,@BEMERKUNG,@TELEFON2,@HANDY,@FAX,@EMAIL,@STRASSE,@HAUSNUMMER,@PLZ,@ORT);"
                    cmd.Parameters.AddWithValue("@ORGANISATION", organisation)
                    cmd.Parameters.AddWithValue("@NAME", name)
                    cmd.Parameters.AddWithValue("@TELEFON", telefon)
                    cmd.Parameters.AddWithValue("@BEMERKUNG", bemerkung)
                    cmd.Parameters.AddWithValue("@TELEFON2", telefon2)
                    cmd.Parameters.AddWithValue("@HANDY", handy)
                    cmd.Parameters.AddWithValue("@FAX", fax)
                    cmd.Parameters.AddWithValue("@EMAIL", email)
                    cmd.Parameters.AddWithValue("@STRASSE", straße)
                    cmd.Parameters.AddWithValue("@HAUSNUMMER", hausnummer)
                    cmd.Parameters.AddWithValue("@PLZ", plz)
                    cmd.Parameters.AddWithValue("@ORT", ort)

                    Dim i As Integer = cmd.ExecuteNonQuery

                    If i = 0 Then
                        faultyList.Add({organisation, name, telefon, bemerkung, telefon2, handy, fax, email, straße, hausnummer, plz, ort, "Unbekannt"})
                    Else
                        importedList.Add({organisation, name, telefon, bemerkung, telefon2, handy, fax, email, straße, hausnummer, plz, ort})
                    End If

                    con.Close()
                    cmd.Parameters.Clear()
                End If
                ProgBarImportProgress.PerformStep()
            Next

            Dim importResult As New ESVImportResultDialog("Telefonbuch", importedList, existingList, faultyList, DGVDataCheck.Rows.Count)
            If importResult.ShowDialog() = DialogResult.Yes Then
                Return "yes"
            Else
                Return "no"
            End If
        Catch ex As Exception
            con.Close()
            MsgBox("Beim importieren der Telefonbucheinträge gab es einen Fehler: " & Environment.NewLine & ex.Message)
            Return "error"
        End Try
    End Function

    ''' <summary>
    ''' Imports single alarm keywords. A keyword counts as existing when the stored text is equal
    ''' under the database's comparison. New keywords are inserted one at a time, and each row
    ''' advances the progress bar.
    ''' </summary>
    Private Function ImportAlarmstichworte() As String
        Try
            Dim dataExistMessage As Boolean = False
            Dim existingList As New List(Of String()) ' Inhaltsvariable: (Alarmstichwort)
            Dim importedList As New List(Of String()) ' Inhaltsvariable: (Alarmstichwort)
            Dim faultyList As New List(Of String()) ' Inhaltsvariable: (Alarmstichwort [, Grund])

            Dim alarmstichwort As String = ""
            ProgBarImportProgress.Maximum = DGVDataCheck.Rows.Count
            ProgBarImportProgress.Minimum = 0
            ProgBarImportProgress.Step = 1

            For Each r As DataGridViewRow In DGVDataCheck.Rows
                For Each c As DataGridViewColumn In DGVDataCheck.Columns
                    If r.Cells(c.Index).Value IsNot Nothing Then
                        Dim cellHeader As String = c.Name.ToString

                        Select Case cellHeader
                            Case "Alarmstichwort"
                                alarmstichwort = r.Cells(c.Index).Value.ToString
                        End Select
                    End If
                Next

                ' check ob Alarmstichwort schon existiert
                con.Open()
                cmd = con.CreateCommand
                ' The same parameter name serves the lookup and, on a new command, the insert
                ' below, each with one placeholder.
                cmd.CommandText = "SELECT * FROM Alarmstichworte WHERE Alarmstichwort = @STICHWORT"
                cmd.Parameters.AddWithValue("@STICHWORT", alarmstichwort)
                dataExistMessage = cmd.ExecuteReader().HasRows
                cmd.Parameters.Clear()
                con.Close()

                If dataExistMessage = True Then
                    existingList.Add({alarmstichwort})
                Else
                    con.Open()
                    cmd = con.CreateCommand()
                    cmd.CommandText = "INSERT INTO Alarmstichworte (Alarmstichwort) VALUES(@STICHWORT);"
                    cmd.Parameters.AddWithValue("@STICHWORT", alarmstichwort)
                    Dim i As Integer = cmd.ExecuteNonQuery

                    If i = 0 Then
                        faultyList.Add({alarmstichwort, "Unbekannt"})
                    Else
                        importedList.Add({alarmstichwort})
                    End If

                    con.Close()
                    cmd.Parameters.Clear()
                End If
                ProgBarImportProgress.PerformStep()
            Next

            Dim importResult As New ESVImportResultDialog("Alarmstichworte", importedList, existingList, faultyList, DGVDataCheck.Rows.Count)
            If importResult.ShowDialog() = DialogResult.Yes Then
                Return "yes"
            Else
                Return "no"
            End If
        Catch ex As Exception
            con.Close()
            MsgBox("Beim importieren der Alarmstichworte gab es einen Fehler: " & Environment.NewLine & ex.Message)
            Return "error"
        End Try
    End Function

    ''' <summary>
    ''' Imports streets keyed on Straße, Stadt and Ortsteil together. The result lists order them
    ''' Stadt, Straße, Ortsteil, unlike the SQL column order, so code that reads these arrays must
    ''' use the indices given in the declarations.
    ''' </summary>
    Private Function ImportStreets() As String
        Try
            Dim dataExistMessage As Boolean = False
            Dim existingList As New List(Of String()) '0 Stadt, 1 Straße, 2 Ortsteil
            Dim importedList As New List(Of String()) '0 Stadt, 1 Straße, 2 Ortsteil
            Dim faultyList As New List(Of String()) '0 Stadt, 1 Straße, 2 Ortsteil, 3 Grund

            ' Shared across rows: a cell holding Nothing keeps the previous row's value.
            Dim stadt As String = ""
            Dim ortsteil As String = ""
            Dim straße As String = ""
            ProgBarImportProgress.Maximum = DGVDataCheck.Rows.Count
            ProgBarImportProgress.Minimum = 0
            ProgBarImportProgress.Step = 1

            For Each r As DataGridViewRow In DGVDataCheck.Rows
                For Each c As DataGridViewColumn In DGVDataCheck.Columns
                    If r.Cells(c.Index).Value IsNot Nothing Then
                        Dim cellHeader As String = c.Name.ToString

                        Select Case cellHeader
                            Case "Straße"
                                straße = r.Cells(c.Index).Value.ToString
                            Case "Ortsteil"
                                ortsteil = r.Cells(c.Index).Value.ToString
                            Case "Stadt"
                                stadt = r.Cells(c.Index).Value.ToString
                        End Select
                    End If
                Next

                ' Abfragen, ob Straße bereits eingetragen ist. Wenn Ja - Nachricht, wenn Nein: Eintragen der Straße.
                con.Open()
                cmd = con.CreateCommand
                ' A street name that exists in a different Ortsteil or Stadt does not match and is
                ' inserted as a new row.
                cmd.CommandText = "SELECT * FROM Straßenverzeichnis WHERE Straße = @STRASSE AND Stadt = @STADT AND Ortsteil = @ORTSTEIL"
                cmd.Parameters.AddWithValue("@STRASSE", straße)
                cmd.Parameters.AddWithValue("@STADT", stadt)
                cmd.Parameters.AddWithValue("@ORTSTEIL", ortsteil)
                dataExistMessage = cmd.ExecuteReader().HasRows
                cmd.Parameters.Clear()
                con.Close()

                If dataExistMessage = True Then
                    existingList.Add({stadt, straße, ortsteil})
                Else
                    con.Open()
                    cmd = con.CreateCommand()
                    ' Parameters are added in the order Straße, Stadt, Ortsteil, matching this
                    ' column list for OleDb's positional binding.
                    cmd.CommandText = "INSERT INTO Straßenverzeichnis (Straße, Stadt, Ortsteil) VALUES(@STRASSE, @STADT, @ORTSTEIL);"
                    cmd.Parameters.AddWithValue("@STRASSE", straße)
                    cmd.Parameters.AddWithValue("@STADT", stadt)
                    cmd.Parameters.AddWithValue("@ORTSTEIL", ortsteil)
                    Dim i As Integer = cmd.ExecuteNonQuery

                    If i = 0 Then
                        faultyList.Add({stadt, straße, ortsteil, "Unbekannt"})
                    Else
                        importedList.Add({stadt, straße, ortsteil})
                    End If

                    con.Close()
                    cmd.Parameters.Clear()
                End If
                ' Runs once per check row, existing or inserted, so the bar reaches its maximum
                ' when the loop ends.
                ProgBarImportProgress.PerformStep()
            Next

            Dim importResult As New ESVImportResultDialog("Straßenverzeichnis", importedList, existingList, faultyList, DGVDataCheck.Rows.Count)
            If importResult.ShowDialog() = DialogResult.Yes Then
                Return "yes"
            Else
                Return "no"
            End If
        Catch ex As Exception
            con.Close()
            MsgBox("Beim importieren der Straßen gab es einen Fehler: " & Environment.NewLine & ex.Message)
            Return "error"
        End Try
    End Function

    ''' <summary>
    ''' Returns the dialog to its starting state. Import stays disabled until a new check passes,
    ''' and the file path, mapping rows and field list are dropped, both preview grids are unbound
    ''' and the target is blanked. Called before each new file and after a confirmed import.
    ''' </summary>
    Private Sub ClearData()
        BTNStartImport.Enabled = False
        _datei = ""
        TXBOXSelectedFile.Text = ""
        DGVAllocateCSVToDatabase.Rows.Clear()
        columnList.Clear()
        DGVCSVFileView.DataSource = Nothing
        DGVDataCheck.DataSource = Nothing
        CMBBOXSelectImportTarget.Text = ""
        isError = False
    End Sub

    ''' <summary>
    ''' Runs each time a cell enters edit mode and rebuilds the item list of that one combo, so it
    ''' reflects the current choices of every other mapping row.
    ''' </summary>
    Private Sub DGVAllocateCSVToDatabase_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGVAllocateCSVToDatabase.EditingControlShowing
        ' Prevent the same value to be selected multiple times in a column.
        If DGVAllocateCSVToDatabase.CurrentCell.ColumnIndex = COLDatabaseField.DisplayIndex Then
            ' The column test comes first because only the field column produces a ComboBox
            ' editing control; the cast would fail for any other column.
            Dim combo As ComboBox = CType(e.Control, ComboBox)

            ' Get the database fields of the import target.
            Dim selectedValues As New List(Of String)
            For Each s As String In columnList.Keys
                selectedValues.Add(s)
            Next

            ' ToList makes a separate copy, so removing values below leaves columnList and
            ' selectedValues unchanged.
            Dim allValues As List(Of String) = selectedValues.ToList

            ' Set the selected item in the ComboBox.
            Dim currentValue As String = Nothing

            ' Loop through each row. Get the combo value for the row.
            ' Remove values used in other rows.
            ' If the combo is for the current row, remember the selected item.
            For i As Integer = 0 To DGVAllocateCSVToDatabase.Rows.Count - 1
                ' Example: the fields are "", Stadt, Straße and Ortsteil; row 0 holds Stadt, row 1
                ' is being edited and holds Straße, and row 2 is blank. Stadt is removed, Straße
                ' is remembered, and row 1's combo offers "", Straße and Ortsteil.
                If DGVAllocateCSVToDatabase.Rows(i).Cells("COLDatabaseField").Value IsNot Nothing Then
                    Dim value As Object = DGVAllocateCSVToDatabase.Rows(i).Cells("COLDatabaseField").Value
                    ' Empty values are never removed, so the blank choice stays available to every
                    ' row and any number of file columns can stay unmapped.
                    If Not String.IsNullOrEmpty(value) Then
                        If i = DGVAllocateCSVToDatabase.CurrentRow.Index Then
                            currentValue = value
                        Else
                            ' Remove the value used by another row.
                            allValues.Remove(value)
                        End If
                    End If
                End If
            Next

            ' Rebind the combo to the list.
            Dim customProperty As String() = New String() {combo.DisplayMember, combo.ValueMember}
            ' Items cannot be changed while DataSource is set, so the binding is dropped before
            ' the list is replaced. The display and value members captured just above are written
            ' back afterwards, and the remembered value is selected again, or nothing if this row
            ' had no choice.
            combo.DataSource = Nothing
            combo.Items.Clear()
            combo.Items.AddRange(allValues.ToArray())

            ' Set the display and value members.
            combo.DisplayMember = customProperty(0)     ' Display
            combo.ValueMember = customProperty(1)       ' Value

            ' Set the selected item.
            combo.SelectedItem = currentValue
        End If
    End Sub

End Class
