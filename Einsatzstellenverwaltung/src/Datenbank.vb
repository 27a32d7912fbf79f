''' <summary>
''' Keeps an OleDb database schema in step with the program. DB_Update reads the stored version from
''' the System table. When that version is older than the target, it runs upgrade steps that add
''' tables and columns, both shared ones and per-operation tables named after each Einsatznummer,
''' and then stores the new version. Each step checks existing columns through
''' Spalte_vorhanden_in_Tabelle and ends by calling the next one, so V0510 runs on through V1210;
''' that chain passes V10, which first deletes all recorded operations. Three connection fields
''' share Funkruf.con_text: con iterates Einsatz, con_work runs statements meanwhile, and con2 reads
''' the schema.
''' </summary>
Public Class Datenbank
    ''' <summary>
    ''' Carries the shared cmd. get_version, set_version, DropTable and the outer loops of the
    ''' upgrade steps all run on it. Each of them calls Close before Open, because Open on a
    ''' connection that is already open throws InvalidOperationException.
    ''' </summary>
    Private con As New OleDb.OleDbConnection
    ''' <summary>
    ''' Used only by Spalte_vorhanden_in_Tabelle. Schema lookups can therefore run while con holds
    ''' an open reader over Einsatz, without disturbing that reader or the statements on con_work.
    ''' </summary>
    Private con2 As New OleDb.OleDbConnection
    ''' <summary>
    ''' Bound to con in initialisieren. Each method that uses it overwrites its CommandText, and
    ''' set_version also fills and clears its Parameters, so no two of these methods may use it at
    ''' the same time.
    ''' </summary>
    Private cmd As New OleDb.OleDbCommand
    ''' <summary>
    ''' Shared reader over Einsatz, assigned afresh at the start of each upgrade step's loop and
    ''' read through reader.Item("Einsatznummer") to build the per-operation table names.
    ''' </summary>
    Private reader As OleDb.OleDbDataReader
    ''' <summary>
    ''' The statements inside the loops run here, because an OleDb connection with an open
    ''' DataReader cannot execute another command. Each statement opens and closes this connection
    ''' around itself.
    ''' </summary>
    Private con_work As New OleDb.OleDbConnection
    Private cmd_work As New OleDb.OleDbCommand
    Private reader_work As OleDb.OleDbDataReader

    Dim exreport As String = Nothing
    ''' <summary>
    ''' Holds the column list of the table checked last. Each check replaces it with the fresh list
    ''' from Spalte_vorhanden_in_Tabelle. That list is empty when the table does not exist, so a
    ''' missing "ID" also serves as the test for a missing table.
    ''' </summary>
    Dim oColumns As New ArrayList
    ''' <summary>
    ''' Set only by initialisieren. The public entry points call initialisieren lazily while this is
    ''' False. The upgrade steps do not check it and depend on DB_Update having initialised the
    ''' instance first.
    ''' </summary>
    Private init As Boolean = False

    ''' <summary>
    ''' Raised from the progress setter with the new value, after the progress form has already
    ''' received it.
    ''' </summary>
    Public Event progress_changed(Progress As Integer)

    Private _progress As Integer = 0

    ''' <summary>
    ''' Created once per Datenbank instance as the object is constructed. This includes the
    ''' temporary instance that Alle_Einsätze_löschen creates for each row.
    ''' </summary>
    Private Progress_form As New Progress

    ''' <summary>
    ''' Setting this pushes the value to the progress form and then raises progress_changed, so
    ''' handlers see the form already updated. The upgrade steps set it to 1 after their
    ''' shared-table work and to products such as 2 * (i \ Anzahl) inside their loops.
    ''' </summary>
    Property progress As Integer
        Get
            Return _progress
        End Get
        Set(value As Integer)
            _progress = value
            Progress_form.progress = value
            RaiseEvent progress_changed(_progress)
        End Set
    End Property

    ''' <summary>
    ''' Points all three connections at Funkruf.con_text and binds the two commands to con and
    ''' con_work. Each connection is closed before its ConnectionString is assigned, because ADO.NET
    ''' does not allow changing the string of an open connection. Subscribing to update_DB_Pfad
    ''' makes a changed database path re-run this method, so later calls address the new file.
    ''' </summary>
    Public Sub initialisieren()
        ' Runs again as that handler: without the removal each path change doubled the handlers.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf initialisieren
        AddHandler Funkruf.update_DB_Pfad, AddressOf initialisieren
        con.Close()
        con.ConnectionString = Funkruf.con_text
        ' cmd_work is bound further down to con_work. con2 gets no command because
        ' Spalte_vorhanden_in_Tabelle only calls GetSchema on it.
        cmd.Connection = con

        con2.Close()
        con2.ConnectionString = Funkruf.con_text

        con_work.Close()
        con_work.ConnectionString = Funkruf.con_text

        cmd_work.Connection = con_work

        init = True
    End Sub


    ''' <summary>
    ''' Brings the schema up to targetVer, or up to Application.ProductVersion when targetVer is the
    ''' default "-1". Like with the pattern "-1" contains no wildcard characters, so it matches only
    ''' that exact text. The flow is: ensure the System table exists, read the stored version, stop
    ''' when the database is newer than the software, otherwise run every step whose threshold lies
    ''' above the stored version, then store the new version.
    ''' </summary>
    Public Sub DB_Update(Optional targetVer As String = "-1")
        If Not init Then
            initialisieren()
        End If

        Dim systemColumns As ArrayList = Spalte_vorhanden_in_Tabelle("System")
        If Not systemColumns.Contains("Version") Then
            con.Close()
            con.Open()
            cmd.CommandText = "CREATE TABLE System (Version Varchar(50))"
            cmd.ExecuteNonQuery()
            con.Close()
        End If

        ' Funkruf.Version receives the version read here, before any step runs. This method does
        ' not assign it again after the update.
        Dim DBVersion As String = get_version()
        Funkruf.Version = DBVersion
        If DBVersion.ToString > Application.ProductVersion.ToString And targetVer Like "-1" Then
            MsgBox("Softwareversion veraltet." & vbNewLine & vbNewLine & "Datenbank: " & DBVersion.ToString & vbNewLine & "Software: " & Application.ProductVersion.ToString & vbNewLine & "Auf Updates überprüfen.")
            Return
        End If
        Dim Softwareversion As New Version(Application.ProductVersion)
        Dim OldDBVersion As New Version(DBVersion)

        If Not targetVer Like "-1" Then
            Softwareversion = New Version(targetVer)
        End If

        ' When the stored version equals or exceeds the target, no step runs and set_version is
        ' not called, so the stored value stays as it is.
        If OldDBVersion.CompareTo(Softwareversion) < 0 Then
            Progress_form.meldung = "Datenbank Update wird durchgeführt"
            Log.Updatelog(" ", " ", "aktuelle Datenbankversion: " & DBVersion)
            ' Only OleDbException is caught; its message is shown and the call then returns
            ' normally. When one escapes a step, set_version is skipped, so the stored version stays
            ' at its old value and the next call starts again from the same threshold. Other
            ' exception types reach the caller.
            Try
                If OldDBVersion < New Version("1.0.0.0") Then V0510()
                If OldDBVersion < New Version("1.1.0.0") Then V110()
                If OldDBVersion < New Version("1.1.2.0") Then V112()
                If OldDBVersion < New Version("1.1.3.0") Then V113()
                If OldDBVersion < New Version("1.2.0.0") Then V120()
                If OldDBVersion < New Version("1.2.1.0") Then V1210()
                If OldDBVersion < New Version("1.2.1.1") Then V1211()
                If Not targetVer Like "-1" Then
                    set_version(Softwareversion.ToString)
                Else
                    set_version(Application.ProductVersion.ToString)
                End If

            Catch ex As OleDb.OleDbException
                Dim myerror As OleDb.OleDbErrorCollection = ex.Errors
                MsgBox(ex.Message)
            End Try
        End If

    End Sub
    Public Function get_version() As String
        If Not init Then
            initialisieren()
        End If
        Dim version As String = "0.5.2.0"
        con.Close()
        con.Open()
        cmd.CommandText = "select Version from  System"
        reader = cmd.ExecuteReader()
        While reader.Read
            version = reader.Item("Version").ToString
        End While

        reader.Close()
        con.Close()

        Return version
    End Function
    Public Sub set_version(version As String)
        If Not init Then
            initialisieren()
        End If
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "update System set Version = ?"
        cmd.Parameters.AddWithValue("@Version", version)
        ' A System table without a row (as DB_Update creates it) gets its row here, else the
        ' version is never stored and every start runs the whole chain again.
        If cmd.ExecuteNonQuery() = 0 Then
            ' The insert reuses the parameter still in the collection, so the same version fills
            ' its single placeholder.
            cmd.CommandText = "insert into System (Version) values (?)"
            cmd.ExecuteNonQuery()
        End If
        cmd.Parameters.Clear()
        con.Close()
        Log.Updatelog(" ", " ", "neue Datenbankversion: " & version)
        Log.Updatelog("", "", "")
    End Sub


    ''' <summary>
    ''' Adds koord_abfrage to Einsatz and to every per-operation "&lt;n&gt;_Einsatz" table, setting
    ''' it to 1 everywhere. The two statements on Einsatz run on every call without a column check;
    ''' the per-operation tables are checked first. All statements go through DbHelper.DBConnection
    ''' instead of this class's own connection fields.
    ''' </summary>
    Public Sub V1211()
        Log.Updatelog(" ", " ", "Beginn Datenbankupdate auf Version 1.2.1.1")
        ' DB holds the reader over Einsatz for the whole loop, while DB1, a separate instance,
        ' runs the per-operation statements.
        Dim DB As New DbHelper.DBConnection
        Dim DB1 As New DbHelper.DBConnection

        DB.ExecStatement("Alter TABLE Einsatz ADD COLUMN koord_abfrage BIT NOT NULL Default 1", True)
        ' Has no WHERE clause, so every row of Einsatz gets 1, including rows changed to 0 since
        ' an earlier run.
        DB.ExecStatement("Update Einsatz Set koord_abfrage = 1", True)
        Log.Updatelog(" ", "Haupteinsätze", "koord_abfrage hinzugefügt")

        Dim reader As OleDb.OleDbDataReader = DB.ExecQuery("Select * from Einsatz")

        While reader.Read
            oColumns.Clear()
            ' The table name is the operation number plus a suffix; Einsatznummer 7, for example,
            ' gives 7_Einsatz.
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatz")
            If Not oColumns.Contains("koord_abfrage") Then
                ' Unlike the Einsatz column above, this column is added without a default, so the
                ' update on the next line supplies the 1 for existing rows.
                DB1.ExecStatement("Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatz ADD COLUMN koord_abfrage BIT NOT NULL", True)
                DB1.ExecStatement("Update " & reader.Item("Einsatznummer").ToString & "_Einsatz Set koord_abfrage = 1", True)
            End If
        End While

        reader.Close()

        DB.FreeDB()

        Log.Updatelog(" ", "Einsätze", "koord_abfrage hinzugefügt")
        Log.Updatelog(" ", " ", "### Ende Datenbankupdate Version 1.2.1.1 ###")
    End Sub

    ''' <summary>
    ''' Adds the Alarmierungen and ExterneAlarmierungen tables, the Alarmtext and ExterneAlarmierung
    ''' columns, and a standard alarm text. It calls no further step, so it ends the chain that
    ''' starts at V0510. DB_Update can reach it up to three times in one update, once through each
    ''' of V113, V120 and its own threshold.
    ''' </summary>
    Sub V1210()
        Log.Updatelog(" ", " ", "Beginn Datenbankupdate auf Version 1.2.1.0")
        Dim DB As New DbHelper.DBConnection
        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Alarmierungen")
        ' No ID means the table does not exist, so it is created with EventID already included.
        ' Only an existing table that lacks EventID gets the column added, which is why the two
        ' branches exclude each other.
        If Not oColumns.Contains("ID") Then
            DB.ExecStatement("CREATE TABLE Alarmierungen (ID AUTOINCREMENT primary Key, AlarmwegID integer NOT NULL, EventID varchar(64), AlarmID varchar(64) NOT NULL, ESV_ENR integer NOT NULL, Offen bit NOT NULL, HaupteinsatzID SmallInt NOT NULL, ExterneQuelle BIT NOT NULL DEFAULT false )", True)
            ' Indexes the pair HaupteinsatzID, ESV_ENR; ExterneAlarmierungen gets the same pair
            ' plus single-column indexes on AlarmwegID, AlarmID and EventID below.
            DB.ExecStatement("CREATE INDEX HAUPTEINSATZ_ENR_IDX ON Alarmierungen (HaupteinsatzID,ESV_ENR)", True)
            Log.Updatelog(" ", "Alarmierungen", "Tabelle hinzugefügt")
        ElseIf Not oColumns.Contains("EventID") Then
            DB.ExecStatement("ALTER TABLE Alarmierungen ADD COLUMN EventID VARCHAR(64);", True)
            Log.Updatelog(" ", "Alarmierungen", "EventID hinzugefügt")
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Alarmweg")
        If Not oColumns.Contains("Alarmtext") Then
            DB.ExecStatement("Alter TABLE Alarmweg ADD COLUMN Alarmtext Varchar(255);", True)
            Log.Updatelog(" ", "Alarmweg", "Alarmtext hinzugefügt")
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("ExterneAlarmierungen")
        ' ExterneAlarmierungen is only ever created here, never altered, so an existing table
        ' keeps whatever columns it already has.
        If Not oColumns.Contains("ID") Then
            DB.ExecStatement("CREATE TABLE ExterneAlarmierungen (ID AUTOINCREMENT PRIMARY KEY, AlarmwegID INTEGER NOT NULL, AlarmID VARCHAR(100) NOT NULL, EventID VARCHAR(100) NOT NULL, ESV_ENR INTEGER NOT NULL, HaupteinsatzID SMALLINT NOT NULL, Alarmmeldung NTEXT, EO VARCHAR(100), Lat VARCHAR(100), Lon VARCHAR(100), Alarmadressen NTEXT, Offen BIT NOT NULL, StartDate VARCHAR(100) NOT NULL, AbrufDate VARCHAR(100) NOT NULL, IgnoreDate VARCHAR(100), Ignoredby VARCHAR(100), Grund VARCHAR(100), Ignored BIT NOT NULL DEFAULT 0);", True)
            DB.ExecStatement("CREATE Index ExterneAlarmierungen_HaupteinsatzID_IDX On ExterneAlarmierungen (HaupteinsatzID, ESV_ENR);", True)
            DB.ExecStatement("CREATE Index ExterneAlarmierungen_AlarmwegID_IDX ON ExterneAlarmierungen (AlarmwegID);", True)
            DB.ExecStatement("CREATE Index ExterneAlarmierungen_AlarmID_IDX ON ExterneAlarmierungen (AlarmID);", True)
            DB.ExecStatement("CREATE Index ExterneAlarmierungen_EventID_IDX ON ExterneAlarmierungen (EventID);", True)
            Log.Updatelog(" ", "ExterneAlarmierungen", "Tabelle hinzugefügt")
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Alarmadresse")
        If Not oColumns.Contains("ExterneAlarmierung") Then
            DB.ExecStatement("Alter TABLE Alarmadresse ADD COLUMN ExterneAlarmierung bit;", True)
            Log.Updatelog(" ", "Alarmadresse", "ExterneAlarmierung hinzugefügt")
        End If

        ' Runs without a WHERE clause or a column check, so every pass through V1210 writes this
        ' template into every Alarmweg row and replaces any text stored there. The $ tokens are
        ' stored as literal text.
        DB.ExecStatement("update Alarmweg set Alarmtext = '$STICHWORT, Adresse: $EO, Prio: $PRIO, Meldung: $BEM, Sonderrechte: $SR_WAHR, Fahrzeuge: $FZ'", True)

        Log.Updatelog(" ", "Alarmweg", "Standardalarmtext hinzugefügt")

        DB.FreeDB()

        Log.Updatelog(" ", " ", "### Ende Datenbankupdate Version 1.2.1.0 ###")
    End Sub

    ''' <summary>
    ''' Creates Alarmweg and Alarmadresse, adds Alarmadresse to Funkruf and San_UHS_EVT and Email to
    ''' Disponent, then adds Alarmadresse to each "&lt;n&gt;_Fahrzeuge" table and calls V1210.
    ''' </summary>
    Public Sub V120()
        Log.Updatelog(" ", " ", "Beginn Datenbankupdate auf Version 1.2.0.0")
        con.Close()
        con.Open()
        Dim Anzahl As Integer = 1
        Dim i As Integer = 1
        ' Anzahl, the number of operations, only feeds the progress value. Zero is raised to 1
        ' because integer division by zero throws DivideByZeroException.
        cmd.CommandText = "SELECT COUNT(*) FROM Einsatz"
        Anzahl = CInt(cmd.ExecuteScalar)
        If Anzahl = 0 Then
            Anzahl = 1
        End If
        oColumns.Clear()

        oColumns = Spalte_vorhanden_in_Tabelle("Alarmweg")
        ' Spalte_vorhanden_in_Tabelle returns an empty list for a table that does not exist, so a
        ' missing ID here is taken to mean the table itself is missing.
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Alarmweg (ID AUTOINCREMENT primary Key, Anbieter Varchar(255), Bezeichnung Varchar(255), APIKey Varchar(255), LizenzID integer)"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "Alarmweg", "Tabelle hinzugefügt")
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Alarmadresse")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Alarmadresse (ID AUTOINCREMENT primary Key, Alarmweg integer, Alarmlabel Varchar(255), Bezeichnung Varchar(255))"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "Alarmadresse", "Tabelle hinzugefügt")
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Funkruf")
        If Not oColumns.Contains("Alarmadresse") Then
            con_work.Open()
            cmd_work.CommandText = "Alter TABLE Funkruf ADD COLUMN Alarmadresse Varchar(255);"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "Funkruf", "Alarmadresse hinzugefügt")
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("San_UHS_EVT")
        If Not oColumns.Contains("Alarmadresse") Then
            con_work.Open()
            cmd_work.CommandText = "Alter TABLE San_UHS_EVT ADD COLUMN Alarmadresse Varchar(255);"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "San_UHS_EVT", "Alarmadresse hinzugefügt")
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Disponent")
        If Not oColumns.Contains("Email") Then
            con_work.Open()
            cmd_work.CommandText = "Alter TABLE Disponent ADD COLUMN Email Varchar(255);"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "Disponent", "Email hinzugefügt")
        End If


        ' con is still open from ExecuteScalar above; closing and reopening it gives the reader a
        ' fresh connection.
        con.Close()
        con.Open()

        cmd.CommandText = "select * from Einsatz"
        reader = cmd.ExecuteReader

        While reader.Read

            oColumns.Clear()
            ' Einsatznummer 12, for example, addresses the table 12_Fahrzeuge.
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Fahrzeuge")
            If Not oColumns.Contains("Alarmadresse") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Fahrzeuge ADD COLUMN Alarmadresse Varchar(255) "
                cmd_work.ExecuteNonQuery()

                Log.Updatelog(reader.Item("Einsatznummer").ToString, "_Fahrzeuge", "Alarmadresse hinzugefügt")

                con_work.Close()
            End If
            ' i stays at 1 in this loop, so the integer division gives 1 only when Anzahl is 1.
            ' Example: with 5 operations, 1 \ 5 is 0 and progress is set to 0 on every row; with a
            ' single operation it is set to 2.
            progress = 2 * (i \ Anzahl)

        End While
        con.Close()
        Log.Updatelog(" ", " ", "### Ende Datenbankupdate Version 1.2.0.0 ###")

        ' The next step is called directly, so V120 returns only after V1210 has finished.
        V1210()

    End Sub

    ''' <summary>
    ''' Adds Bemerkung to Objektverzeichnis and Patienten and Betroffene to Verbrauch, creates
    ''' Arbeitsdiagnosen, then calls V120. It has no loop over operations; Anzahl is counted but
    ''' only the fixed progress value 1 is set.
    ''' </summary>
    Public Sub V113()
        Log.Updatelog(" ", " ", "Beginn Datenbankupdate auf Version 1.1.3.0")
        con.Close()
        con.Open()
        Dim Anzahl As Integer = 1
        Dim i As Integer = 1
        cmd.CommandText = "SELECT COUNT(*) FROM Einsatz"
        Anzahl = CInt(cmd.ExecuteScalar)
        If Anzahl = 0 Then
            Anzahl = 1
        End If
        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Objektverzeichnis")
        If Not oColumns.Contains("Bemerkung") Then
            con_work.Open()
            cmd_work.CommandText = "Alter TABLE Objektverzeichnis ADD COLUMN Bemerkung ntext;"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "Objektverzeichnis", "Bemerkung hinzugefügt")
        End If
        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Verbrauch")
        ' Both columns are added in one statement, and only Patienten is checked, so the two are
        ' expected to appear together.
        If Not oColumns.Contains("Patienten") Then
            con_work.Open()
            cmd_work.CommandText = "Alter TABLE Verbrauch ADD COLUMN Patienten bit, Betroffene bit;"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "Verbrauch", "Patienten / Betroffene hinzugefügt")
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Arbeitsdiagnosen")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Arbeitsdiagnosen (ID AUTOINCREMENT primary Key, Diagnose Varchar(255))"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "Arbeitsdiagnosen", "Tabelle hinzugefügt")
        End If


        progress = 1

        Log.Updatelog(" ", " ", "### Ende Datenbankupdate Version 1.1.3.0 ###")

        V120()
    End Sub

    ''' <summary>
    ''' Creates BarcodeHelfer, BarcodeVerbrauch and BarcodeGruppen, adds Helfer_ID to each
    ''' "&lt;n&gt;_Einsatzkräfte" table, then calls V113.
    ''' </summary>
    Public Sub V112()
        Log.Updatelog(" ", " ", "Beginn Datenbankupdate auf Version 1.1.2.0")
        con.Close()
        con.Open()
        Dim Anzahl As Integer = 1
        Dim i As Integer = 1
        cmd.CommandText = "SELECT COUNT(*) FROM Einsatz"
        Anzahl = CInt(cmd.ExecuteScalar)
        If Anzahl = 0 Then
            Anzahl = 1
        End If
        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("BarcodeHelfer")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE BarcodeHelfer (ID AUTOINCREMENT primary Key, Gruppen_ID Integer, Helfer_ID Integer)"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "BarcodeHelfer", "Tabelle hinzugefügt")
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("BarcodeVerbrauch")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE BarcodeVerbrauch (ID AUTOINCREMENT primary Key, Gruppen_ID Integer, Verbrauch_ID Integer)"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "BarcodeVerbrauch", "Tabelle hinzugefügt")
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("BarcodeGruppen")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE BarcodeGruppen (ID AUTOINCREMENT primary Key, GruppenID Integer, GruppenName Varchar(255), Gruppenfreigabe Varchar(255))"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "BarcodeGruppen", "Tabelle hinzugefügt")
        End If

        progress = 1

        con.Close()
        con.Open()

        ' This loop ends without closing the reader or con; V113 starts with con.Close() before
        ' reusing the connection.
        cmd.CommandText = "select * from Einsatz"
        reader = cmd.ExecuteReader

        While reader.Read

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatzkräfte")
            If Not oColumns.Contains("Helfer_ID") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatzkräfte ADD COLUMN Helfer_ID integer "
                cmd_work.ExecuteNonQuery()

                Log.Updatelog(reader.Item("Einsatznummer").ToString, "_Einsatzkräfte", "Helfer_ID hinzugefügt")

                con_work.Close()
            End If

            ' Same computation as in V120: 2 with a single operation, 0 when there are more.
            progress = 2 * (i \ Anzahl)
        End While

        Log.Updatelog(" ", " ", "### Ende Datenbankupdate Version 1.1.2.0 ###")

        V113()
    End Sub

    ''' <summary>
    ''' Creates BesatzungTyp and the San_ tables and replaces an old-layout Stichworte table. For
    ''' every operation it then extends "&lt;n&gt;_Lagemeldung", creates "&lt;n&gt;_Stoffinfo", and
    ''' adds columns to "&lt;n&gt;", "&lt;n&gt;_Patientendokumentation" and "&lt;n&gt;_Einsatz",
    ''' before calling V112.
    ''' </summary>
    Public Sub V110()
        Log.Updatelog(" ", " ", "Beginn Datenbankupdate auf Version 1.1.0.0")
        con.Close()
        con.Open()
        Dim Anzahl As Integer = 1
        Dim i As Integer = 1
        cmd.CommandText = "SELECT COUNT(*) FROM Einsatz"
        Anzahl = CInt(cmd.ExecuteScalar)
        If Anzahl = 0 Then
            Anzahl = 1
        End If
        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("BesatzungTyp")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE BesatzungTyp (ID AUTOINCREMENT primary Key, Typ Varchar(255), Staerke1 Varchar(10), Staerke2 Varchar(10), Staerke3 Varchar(10), Staerke4 Varchar(10))"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "BesatzungTyp", "Tabelle hinzugefügt")
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Stichworte")
        ' IDlist exists only in the flat Stichworte layout that V0540 creates, so its presence
        ' marks the old table, which is dropped together with its rows.
        If oColumns.Contains("IDlist") Then
            ' die alte Stichworttabelle löschen
            con_work.Open()
            cmd_work.CommandText = "DROP TABLE Stichworte"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "Stichworte", "Tabelle gelöscht")
        End If

        oColumns.Clear()
        ' The list is read again because the one above describes the table just dropped, and its
        ' ID column would skip the CREATE below. After the drop the list is empty and the new
        ' layout with Parent is created.
        oColumns = Spalte_vorhanden_in_Tabelle("Stichworte")
        If Not oColumns.Contains("ID") Then
            ' und eine durch ein Baumstruktur ersetzen
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Stichworte (ID AUTOINCREMENT primary Key, Parent Varchar(255), Bezeichnung Varchar(255), Kategorie bit, Stichwort Varchar(255), Freitext ntext, Farbe Varchar(255))"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "Stichworte", "Tabelle hinzugefügt")
        End If
        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("San_Fahrzeuge")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE San_Fahrzeuge (ID AUTOINCREMENT primary Key, Einsatz_ID Varchar(255), FZ_ID Varchar(255))"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "San_Fahrzeuge", "Tabelle hinzugefügt")
        End If
        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("San_Personen")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE San_Personen (ID AUTOINCREMENT primary Key, Obj_ID Varchar(255), Pers_Name Varchar(255), Qualifikation Varchar(255), Einsatz_ID Varchar(255))"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "San_Personen", "Tabelle hinzugefügt")
        End If
        oColumns.Clear()
        ' A table created here already has Qualifikation, so the check that follows only adds that
        ' column to a San_UHS_EVT table that existed before this step.
        oColumns = Spalte_vorhanden_in_Tabelle("San_UHS_EVT")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE San_UHS_EVT (ID AUTOINCREMENT primary Key, Typ Varchar(255), Rufname Varchar(255), Kommunikation Varchar(255), Abschnitt Varchar(255), Anfang Varchar(255), Ende Varchar(255), Art Varchar(255), max_pat Varchar(255), Einsatz_ID Varchar(255), Abschnittsleiter Varchar(255), Status Varchar(255), Standort Varchar(255), Qualifikation Varchar(255))"
            cmd_work.ExecuteNonQuery()

            con_work.Close()
            Log.Updatelog(" ", "San_UHS_EVT", "Tabelle hinzugefügt")
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("San_UHS_EVT")
        If Not oColumns.Contains("Qualifikation") Then
            con_work.Open()
            cmd_work.CommandText = "Alter TABLE San_UHS_EVT ADD COLUMN Qualifikation Varchar(255)"
            cmd_work.ExecuteNonQuery()
            Log.Updatelog(" ", "San_UHS_EVT", "Qualifikation hinzugefügt")
            con_work.Close()
        End If

        progress = 1
        con.Close()
        con.Open()

        cmd.CommandText = "select * from Einsatz"
        reader = cmd.ExecuteReader

        While reader.Read
            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Lagemeldung")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Lagemeldung ADD COLUMN ID AUTOINCREMENT primary Key "
                cmd_work.ExecuteNonQuery()

                Log.Updatelog(reader.Item("Einsatznummer").ToString, "Lagemeldung", "ID hinzugefügt")

                con_work.Close()

            End If
            ' The factors 2, 3, 4 and 5 mark stages within one operation. With Anzahl 1 the value
            ' climbs 2, 3, 4, 5 on each row; with more operations each product is 0, since i stays
            ' 1.
            progress = 2 * (i \ Anzahl)

            oColumns.Clear()
            ' Each check reads the schema again, so it sees the column that the previous statement
            ' added to the same table.
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Lagemeldung")
            If Not oColumns.Contains("Zeit") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Lagemeldung ADD COLUMN Zeit DATETIME ;"
                cmd_work.ExecuteNonQuery()

                Log.Updatelog(reader.Item("Einsatznummer").ToString, "Lagemeldung", "Zeit hinzugefügt")

                con_work.Close()

            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Lagemeldung")
            If Not oColumns.Contains("GSGtext") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Lagemeldung ADD COLUMN GSGtext ntext ;"
                cmd_work.ExecuteNonQuery()

                Log.Updatelog(reader.Item("Einsatznummer").ToString, "Lagemeldung", "GSGtext hinzugefügt")

                con_work.Close()

            End If

            oColumns.Clear()
            ' ENR is checked, so a missing table gets the full CREATE under the name
            ' "<n>_Stoffinfo", for example 12_Stoffinfo.
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Stoffinfo")
            If Not oColumns.Contains("ENR") Then
                con_work.Open()
                cmd_work.CommandText = "Create TABLE " & reader.Item("Einsatznummer").ToString & "_Stoffinfo (ID AUTOINCREMENT primary Key, ENR varchar(10), Datum Date, Gefahrennummer varchar(10), UNNummer varchar(10),Stoffname ntext, AGWWert varchar(255), TRKWert varchar(255), ETWWert varchar(255), Hautresorptiv bit, Sensiblisierend bit, Geruchswelle varchar(255), HazchemCode varchar(255), Hommel varchar(255), Nuessler varchar(255), KuehnBirett varchar(255), Sonstiger1Name varchar(255), Sonstiger1Wert varchar(255), Sonstiger2Name varchar(255), Sonstiger2Wert varchar(255), Sonstiger3Name varchar(255), Sonstiger3Wert varchar(255), Fachberater bit, TUIS bit, FSD bit, WSPOL bit, Begleitpapier bit, Zuendtemperatur varchar(255), Flammpunkt varchar(255), VBFKlasse varchar(255), Gemischvon varchar(255), Gemischbis varchar(255), giftig varchar(255), gesundheitsschaedlich bit, aetzend bit, reizend bit, explosionsgefaehrlich bit ,brandfoerdernd bit,  entzuendlich varchar(255), radioaktiv bit, krebserzeugend bit, fortpfplanzungsgefaehrdend bit, ergbutveraendernd bit, umweltgefaehrlich bit, infektioes bit, ReaktionWasser bit, wassergefaehrdend bit, WGK varchar(255),  Wasser varchar(255), Stoffart varchar(255), Menge varchar(255), Erstelltvon varchar(255), Gesundheitsgefahr varchar(255), Brandgefahr varchar(255), Reaktionsgefahr varchar(255),BesondereAnweisungen varchar(255))"
                cmd_work.ExecuteNonQuery()
                Log.Updatelog(reader.Item("Einsatznummer").ToString, "Stoffinfo", "Tabelle hinzugefügt")
                con_work.Close()

            End If

            progress = 3 * (i \ Anzahl)
            oColumns.Clear()
            ' The bare Einsatznummer names the operation's main table, for example 12; the log
            ' entry below calls it Funkprotokoll.
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString)
            If Not oColumns.Contains("Verweis") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & " ADD COLUMN Verweis varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()

                Log.Updatelog(reader.Item("Einsatznummer").ToString, "Funkprotokoll", "Verweis hinzugefügt")

                con_work.Close()

            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Patientendokumentation")
            If Not oColumns.Contains("UHS") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Patientendokumentation ADD COLUMN UHS varchar(255);"
                cmd_work.ExecuteNonQuery()

                Log.Updatelog(reader.Item("Einsatznummer").ToString, "Patientendokumentation", "UHS hinzugefügt")

                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatz")
            If Not oColumns.Contains("Patienten") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatz ADD COLUMN Patienten varchar(255);"
                cmd_work.ExecuteNonQuery()

                Log.Updatelog(reader.Item("Einsatznummer").ToString, "Einsatz", "Patienten hinzugefügt")

                con_work.Close()
            End If
            progress = 4 * (i \ Anzahl)

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatz")
            If Not oColumns.Contains("EVT") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatz ADD COLUMN EVT ntext;"
                cmd_work.ExecuteNonQuery()

                Log.Updatelog(reader.Item("Einsatznummer").ToString, "Einsatz", "EVT hinzugefügt")

                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatz")
            If Not oColumns.Contains("alteEVT") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatz ADD COLUMN alteEVT ntext;"
                cmd_work.ExecuteNonQuery()

                Log.Updatelog(reader.Item("Einsatznummer").ToString, "Einsatz", "alte EVT hinzugefügt")

                con_work.Close()
            End If

            progress = 5 * (i \ Anzahl)

        End While

        Log.Updatelog(" ", " ", "### Ende Datenbankupdate Version 1.1.1.0 ###")

        V112()
    End Sub
    ''' <summary>
    ''' Reached only from V0700. It begins by deleting all operations through Alle_Einsätze_löschen,
    ''' then extends shared tables and, for any Einsatz rows still present, the per-operation
    ''' tables, before calling V110. Unlike the later steps, it writes nothing to the update log.
    ''' </summary>
    Public Sub V10()
        ' Alle_Einsätze_löschen works on its own connection and its own Datenbank instances, so
        ' con and reader here are untouched. DropTable deletes the Einsatz row first, so a row
        ' remains only when that delete threw, and the loop below sees only such rows.
        Alle_Einsätze_löschen()

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Telefon")
        If Not oColumns.Contains("Straße") Then
            con_work.Open()
            ' One guard on Straße covers all five columns added together.
            cmd_work.CommandText = "Alter TABLE Telefon ADD COLUMN Straße Varchar(255), Ort Varchar(255), Hausnummer Varchar(255), PLZ Varchar(255), EMail Varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Objektzeichen")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Objektzeichen (ID AUTOINCREMENT primary Key, Objektid Varchar(255), Name Varchar(255), Bild Varchar(255), lat Varchar(255), lng Varchar(255))"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Straßenverzeichnis")
        If Not oColumns.Contains("Ortsteil") Then
            con_work.Open()
            cmd_work.CommandText = "Alter TABLE Straßenverzeichnis ADD COLUMN Ortsteil Varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("KachelnFavoriten")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE KachelnFavoriten (ID AUTOINCREMENT primary Key, Typ Varchar(255), Bezeichnung Varchar(255), Daten ntext)"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("FahrzeugKacheln")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE FahrzeugKacheln (ID AUTOINCREMENT primary Key, SiteID Integer, Typ Varchar(255), Bezeichnung Varchar(255), x Integer, y Integer)"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Funkruf")
        If Not oColumns.Contains("FMSAuswertung") Then
            con_work.Open()
            cmd_work.CommandText = "Alter TABLE Funkruf ADD COLUMN FMSAuswertung Varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        ' con may still be open from an earlier call, hence Close before Open.
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Einsatz"
        reader = cmd.ExecuteReader

        While reader.Read

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Taucher")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "Create TABLE " & reader.Item("Einsatznummer").ToString & "_Taucher (ID AUTOINCREMENT primary Key, ENR varchar(255), Funkruf Varchar(255), Beginn Date, Boot varchar(255), Kanal varchar(255), Gewässer varchar(255), Aufgabe varchar(255), Truppname varchar(255), Taucheinsatzführer varchar(255), Lufttemperatur varchar(255), Wassertemperatur varchar(255), Strömung varchar(255), Tauchtiefe varchar(255), ET1Name varchar(255), ET1Signalmann varchar(255), ET1Tauchgerät varchar(255), ET1Bar varchar(255), ET1Tauchdauer varchar(255), ET1Einstiegszeit varchar(255), ET1Ausstiegszeit varchar(255),  ET1Status varchar(255), ET1Druckende varchar(255), ET2Name varchar(255), ET2Signalmann varchar(255), ET2Bar varchar(255), ET2Tauchgerät varchar(255), ET2Tauchdauer varchar(255), ET2Einstiegszeit varchar(255), ET2Ausstiegszeit varchar(255),  ET2Status varchar(255), ET2Druckende varchar(255), STName varchar(255), STSignalmann varchar(255), STBar varchar(255), STTauchgerät varchar(255),  STTauchdauer varchar(255), STEinstiegszeit varchar(255), STAusstiegszeit varchar(255),  STStatus varchar(255), STDruckende varchar(255), Bemerkung ntext, Einsatzstatus varchar(255), Anfang varchar(255), Zielerreicht varchar(255), Ende varchar(255))"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If


            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Voranmeldung")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "Create TABLE " & reader.Item("Einsatznummer").ToString & "_Voranmeldung (ID AUTOINCREMENT primary Key, Funkrufname Varchar(255), Typ Varchar(255), Krankenhaus Varchar(255), Ort Varchar(255), Straße Varchar(255), Telefonnummer1 Varchar(255), Telefonnummer2 Varchar(255), eintreffenin Varchar(255), eintreffenum Varchar(255), Bereich Varchar(255), PatNR Varchar(255), PersonName Varchar(255), Geschlecht Varchar(255),PatAlter Varchar(255), Geburtstag Varchar(255), Funkschlüssel Varchar(255), Diagnose Varchar(255), beatmet Varchar(255), intensivpflichtig bit, KHinformiert Date, KHAntwort Varchar(255), RDinformiert Date, erstelltvon Varchar(255), Uhrzeit Date)"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If


            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Wecker")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "Create TABLE " & reader.Item("Einsatznummer").ToString & "_Wecker (ID AUTOINCREMENT primary Key, WeckerID Varchar(255), Zeit Date, Bemerkung ntext, Status Varchar(255), Dispo Varchar(255), gelöscht bit, bearbeitet_um Date, bearbeitet_von Varchar(255))"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Atemschutz")
            If Not oColumns.Contains("Teamname") Then
                con_work.Open()
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Atemschutz ADD COLUMN Teamname Varchar(255), Bar Varchar(3);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Lagemeldung")
            If Not oColumns.Contains("Betroffene") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Lagemeldung ADD COLUMN Betroffene Varchar(5), Rettungshundestaffel bit, Wasserwacht bit, Nachforderung ntext;"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Hunde")
            If Not oColumns.Contains("zeigtan") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Hunde ADD COLUMN zeigtan Varchar(255), Persongefunden Varchar(255), sonstigerHelfer Varchar(255), Suchende Varchar(255), Personzeit Varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatz")
            If Not oColumns.Contains("Einsatzart") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatz ADD COLUMN Einsatzart Varchar(255), Transportziel Varchar(255), Zielort Varchar(255), Zielstraße Varchar(255), Vorname Varchar(255), Nachname Varchar(255), PersonName Varchar(255), Geschlecht Varchar(255), PatAlter Varchar(3), Suchgrund Varchar(255), Medis ntext, Anzahlvermisste Varchar(3);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Verbrauch")
            If Not oColumns.Contains("Bemerkung") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Verbrauch ADD COLUMN Bemerkung ntext;"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Gesperrt")
            ' _Gesperrt gets a plain text ID without a key, so the ID check only tests whether the
            ' table exists.
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "Create TABLE " & reader.Item("Einsatznummer").ToString & "_Gesperrt (ID Varchar(255), Bezeichnung Varchar(255), Status bit)"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_tblTaktZeichen")
            ' AutoID is checked; the statement adds AutoID, Polygon_ID, Forecolor, Backcolor and
            ' Radius together.
            If Not oColumns.Contains("AutoID") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_tblTaktZeichen ADD COLUMN AutoID AUTOINCREMENT primary Key, Polygon_ID short,Forecolor Varchar(255), Backcolor Varchar(255), Radius Varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Fahrzeuge")
            If Not oColumns.Contains("Bemerkung") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Fahrzeuge ADD COLUMN FMSAuswertung Varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If
        End While
        ' The reader and con are closed before V110 starts its own loop on the same fields.
        reader.Close()
        con.Close()

        V110()

    End Sub
    ''' <summary>
    ''' Adds BOSTyp, an ID key with Home, and the columns del, edit and created to per-operation
    ''' tables, and creates "&lt;n&gt;_Hunde" and "&lt;n&gt;_Schäden". It then makes the matching
    ''' changes on the shared Helfer, AB and Hunde tables before calling V10.
    ''' </summary>
    Public Sub V0700()
        'version 0.7.0.0 -> version 1.0
        'Helper für Übergang zu Version 1.0
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Einsatz"
        reader = cmd.ExecuteReader

        While reader.Read
            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatzkräfte")
            If Not oColumns.Contains("BOSTyp") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatzkräfte ADD COLUMN BOSTyp Varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_AB")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_AB ADD COLUMN ID AUTOINCREMENT primary Key, Home varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Hunde")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "CREATE TABLE " & reader.Item("Einsatznummer").ToString & "_Hunde (ID AUTOINCREMENT primary Key, ENR varchar(10), Beginn Date, Teamname varchar(255), Hundeführer varchar(255),  Einsatzhelfer varchar(255), Hund varchar(255), Kanal varchar(255), Auftrag varchar(255), Hundeart varchar(255), Bemerkung ntext, Ende varchar(255), Einsatzstatus varchar(255), Funkruf varchar(255), Pausen varchar(255), Suchgebiet ntext, läuft varchar(255), Suchzone varchar(255), zumSuchgebiet varchar(255), vomSuchgebiet varchar(255));"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Schäden")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "CREATE TABLE " & reader.Item("Einsatznummer").ToString & "_Schäden (ID AUTOINCREMENT primary Key, Schadenskonto varchar(255), Schaden varchar(255),Bemerkung varchar(255), erstellt_von varchar(255));"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            ' Three lookups on the same table, because each statement adds one column and
            ' therefore needs its own check.
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString)
            If Not oColumns.Contains("del") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & " ADD COLUMN del varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString)
            If Not oColumns.Contains("edit") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & " ADD COLUMN edit varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString)
            If Not oColumns.Contains("created") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & " ADD COLUMN created varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

        End While
        ' The loop over operations finishes before the shared tables are changed, and the reader
        ' is closed first.
        reader.Close()
        con.Close()

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Helfer")
        If Not oColumns.Contains("BOSTyp") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Helfer ADD COLUMN BOSTyp varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("AB")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE AB ADD COLUMN ID AUTOINCREMENT primary Key, Home varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Hunde")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Hunde (ID AUTOINCREMENT primary Key, Teamname varchar(255), Hund varchar(255), Hundeführer varchar(255))"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        V10()
    End Sub

    ''' <summary>
    ''' Extends the per-operation _Fahrzeuge, _Lagemeldung, _Einsatz and _Betroffenendokumentation
    ''' tables and creates _Verbrauch. It then adds an ID key to Alarmstichworte and BOSTyp to
    ''' Funkruf, creates Marker, adds Einsheit to Verbrauch, and calls V0700.
    ''' </summary>
    Public Sub V0600()
        'version 0.6.0.0 -> version 0.7.0.0
        'Helper für Übergang zu Version 0.7
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Einsatz"
        reader = cmd.ExecuteReader

        While reader.Read

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Fahrzeuge")
            If Not oColumns.Contains("BOSTyp") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Fahrzeuge ADD COLUMN BOSTyp Varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Lagemeldung")
            If Not oColumns.Contains("gesamtStärke") Then
                con_work.Open()
                ' gesamtStärke is checked; aktuelleStärke is added in the same statement.
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Lagemeldung ADD COLUMN gesamtStärke Varchar(255), aktuelleStärke Varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatz")
            If Not oColumns.Contains("Lat") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatz ADD COLUMN Lat varchar(255), Lng varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Betroffenendokumentation")
            If Not oColumns.Contains("Transportfz") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Betroffenendokumentation ADD COLUMN Transportfz varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Verbrauch")
            ' A missing ID means "<n>_Verbrauch" does not exist, so the table is created whole.
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "CREATE TABLE " & reader.Item("Einsatznummer").ToString & "_Verbrauch (ID AUTOINCREMENT primary Key, ENR varchar(255), Anzahl varchar(255), Mengeneinheit varchar(255), Material varchar(255),  FZ varchar(255), Datum Date, Organisation varchar(255), Dispo varchar(255));"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

        End While
        reader.Close()
        con.Close()

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Alarmstichworte")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Alarmstichworte ADD COLUMN ID AUTOINCREMENT primary Key;"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Funkruf")
        If Not oColumns.Contains("BOSTyp") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Funkruf ADD COLUMN BOSTyp varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Marker")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Marker (ID AUTOINCREMENT primary Key, lat varchar(255), lng varchar(255), Name varchar(255), Bild varchar(255), Beschreibung ntext)"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Verbrauch")
        If Not oColumns.Contains("Einheit") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Verbrauch ADD COLUMN Einheit varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        V0700()
    End Sub

    ''' <summary>
    ''' Drops the per-operation _tblMarker tables that V0510 created, extends _Einsatz and
    ''' _Patientendokumentation, then reshapes shared tables. Checklist gains an ELFZ column and
    ''' Einsatz loses its own; no data is copied between them. Calls V0600 at the end.
    ''' </summary>
    Public Sub V0590()
        'version 0.5.9.1 -> version 0.6.0.0
        'Helper für Übergang zu Version 0.6
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Einsatz"
        reader = cmd.ExecuteReader

        While reader.Read
            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_tblMarker")

            ' Marker is the column V0510 gives these tables, so its presence identifies the table
            ' to drop.
            If oColumns.Contains("Marker") Then
                con_work.Open()
                cmd_work.CommandText = "DROP TABLE " & reader.Item("Einsatznummer").ToString & "_tblMarker"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatz")
            If Not oColumns.Contains("Melder") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatz ADD COLUMN Melder varchar(255), Telefonnummer varchar(255), Abschnittsleiter varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Patientendokumentation")
            If Not oColumns.Contains("Transportfz") Then
                con_work.Open()
                cmd_work.CommandText = "Alter TABLE " & reader.Item("Einsatznummer").ToString & "_Patientendokumentation ADD COLUMN Transportfz varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

        End While
        reader.Close()
        con.Close()

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Disponent")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Disponent ADD COLUMN ID AUTOINCREMENT primary Key;"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Adminlog")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Adminlog (ID AUTOINCREMENT primary Key, Form varchar(255), Info varchar(255), Dispo varchar(255), Datum varchar(255))"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Fahrzeugtypen")
        ' A Fahrzeugtypen table with an Organisation column is dropped with its rows and is not
        ' recreated in this step.
        If oColumns.Contains("Organisation") Then
            con_work.Open()
            cmd_work.CommandText = "DROP TABLE Fahrzeugtypen;"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Hydranten")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            ' ID is checked; Info and the autonumber key are added in one statement.
            cmd_work.CommandText = "ALTER TABLE Hydranten ADD COLUMN Info varchar(255), ID AUTOINCREMENT primary Key;"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Checklist")
        If Not oColumns.Contains("ELFZ") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Checklist ADD COLUMN ELFZ varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Einsatz")
        If oColumns.Contains("ELFZ") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Einsatz DROP COLUMN ELFZ;"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        V0600()
    End Sub

    ''' <summary>
    ''' Creates "&lt;n&gt;_Einsatzkräfte" for each operation, adds Organisation to Helfer, Objekt_ID
    ''' to Verweise and letzte_Funktion to Disponent, then drops the column Obejekt_ID from Verweise
    ''' and calls V0590.
    ''' </summary>
    Public Sub V0580()
        'version 0.5.8.0 -> version 0.5.9.0
        'Helper für Übergang zu Version 0.5.8.0
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Einsatz"
        reader = cmd.ExecuteReader


        While reader.Read
            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatzkräfte")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "CREATE TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatzkräfte (ID AUTOINCREMENT primary Key, Name varchar(255), Funktion varchar(255), Fahrzeug varchar(255), Wehr varchar(255), Stadt varchar(255), Bereitschaft varchar(255), Organisation varchar(255), Disponent varchar(255), Zeit date, Endzeit date);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If
        End While


        reader.Close()
        con.Close()

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Helfer")
        If Not oColumns.Contains("Organisation") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Helfer ADD COLUMN Organisation varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Verweise")
        ' Objekt_ID is added before Obejekt_ID is dropped further down; no values are copied from
        ' one to the other.
        If Not oColumns.Contains("Objekt_ID") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Verweise ADD COLUMN Objekt_ID varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If


        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Disponent")
        If Not oColumns.Contains("letzte_Funktion") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Disponent ADD COLUMN letzte_Funktion varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If


        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Verweise")

        If oColumns.Contains("Obejekt_ID") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Verweise DROP Column Obejekt_ID"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        V0590()
    End Sub

    ''' <summary>
    ''' Adds Ende to the per-operation documentation tables, drops Objekt from Straßenverzeichnis,
    ''' adds Gesamtstärke to Einsatz and lat and lng to Objektverzeichnis, then calls V0580.
    ''' </summary>
    Public Sub V0570()
        'version 0.5.7.5 -> version 0.5.8.0
        'Helper für Übergang zu Version 0.5.8.0
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Einsatz"
        reader = cmd.ExecuteReader


        While reader.Read
            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Betroffenendokumentation")
            If Not oColumns.Contains("Ende") Then

                con_work.Open()
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Betroffenendokumentation ADD COLUMN Ende varchar(30);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Patientendokumentation")
            If Not oColumns.Contains("Ende") Then

                con_work.Open()
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Patientendokumentation ADD COLUMN Ende varchar(30);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

        End While
        reader.Close()
        con.Close()


        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Straßenverzeichnis")
        ' Dropping Objekt discards its data; nothing in this step copies it elsewhere.
        If oColumns.Contains("Objekt") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Straßenverzeichnis DROP COLUMN Objekt"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Einsatz")
        If Not oColumns.Contains("Gesamtstärke") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Einsatz ADD COLUMN Gesamtstärke varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Objektverzeichnis")
        If Not oColumns.Contains("lat") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Objektverzeichnis ADD COLUMN lat varchar(255), lng varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If
        V0580()
    End Sub

    ''' <summary>
    ''' Extends per-operation tables, creates "&lt;n&gt;_Status", and removes "&lt;n&gt;_Disponent"
    ''' and several obsolete columns. It then extends Funkruf, Objektverzeichnis and Telefon,
    ''' creates Verbrauch and Verweise, and calls V0570.
    ''' </summary>
    Public Sub V0560()
        'version 0.5.6.0 -> version 0.5.7.0
        'Helper für Übergang zu Version 0.5.7
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Einsatz"
        reader = cmd.ExecuteReader


        While reader.Read
            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Fahrzeuge")
            If Not oColumns.Contains("Trägerfahrzeug") Then
                con_work.Open()
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Fahrzeuge ADD COLUMN Trägerfahrzeug bit, TrägerfahrzeugAnhänger bit;"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Status")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                ' Example: Einsatznummer 3 gives the table 3_Status.
                cmd_work.CommandText = "CREATE TABLE " & reader.Item("Einsatznummer").ToString & "_Status (ID AUTOINCREMENT primary Key, Funkrufname varchar(20), Status varchar(1), Uhrzeit varchar(10), ENR varchar(3))"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString)
            ' ENR goes into the operation's main table, named by the bare number.
            If Not oColumns.Contains("ENR") Then
                con_work.Open()
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & " ADD COLUMN ENR varchar(3);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatz")
            If Not oColumns.Contains("altefz") Then
                con_work.Open()
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatz ADD COLUMN altefz memo;"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Atemschutz")
            If Not oColumns.Contains("Atemschutznotfall") Then
                con_work.Open()
                ' The command text is set while con_work is still closed, and the connection is
                ' closed and reopened before ExecuteNonQuery. The ADD therefore runs on the
                ' reopened connection, followed by dropping Visible; both happen only when
                ' Atemschutznotfall is missing.
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Atemschutz ADD COLUMN Atemschutznotfall bit;"
                con_work.Close()
                oColumns.Clear()
                con_work.Open()
                cmd_work.ExecuteNonQuery()
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Atemschutz DROP COLUMN Visible"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If


            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Disponent")
            ' The whole per-operation Disponent table is dropped with its rows whenever it has an
            ' ID column.
            If oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "DROP TABLE " & reader.Item("Einsatznummer").ToString & "_Disponent"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Fahrzeuge")
            If oColumns.Contains("AGT") Then
                con_work.Open()
                ' One statement drops both AGT and Führer, with only AGT checked.
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Fahrzeuge DROP COLUMN AGT, Führer"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatz")
            If oColumns.Contains("Disponent") Then
                con_work.Open()
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatz DROP COLUMN Disponent"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

        End While
        reader.Close()
        con.Close()

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Funkruf")
        If Not oColumns.Contains("Trägerfahrzeug") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Funkruf ADD COLUMN Trägerfahrzeug bit, TrägerfahrzeugAnhänger bit;"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Objektverzeichnis")
        If Not oColumns.Contains("Notunterkunft") Then

            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Objektverzeichnis ADD COLUMN Notunterkunft bit, sitzend varchar(5), liegend varchar(5), intensiv varchar(5), Personal varchar(5), Bewohner varchar(5), Patienten varchar(5), PLZ varchar(7), Fax varchar(30), Telefon2 varchar(30);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Verbrauch")
        If Not oColumns.Contains("ID") Then

            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Verbrauch (ID AUTOINCREMENT primary Key, Name varchar(255))"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Verweise")
        If Not oColumns.Contains("ID") Then

            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Verweise (ID AUTOINCREMENT primary Key, Name varchar(255), Objekt_ID varchar(255), Pfad varchar(255))"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Telefon")
        If Not oColumns.Contains("Telefon2") Then


            con_work.Open()
            ' Telefon2 guards adding ID, Telefon2, Handy and Fax together.
            cmd_work.CommandText = "ALTER TABLE Telefon ADD COLUMN ID AUTOINCREMENT primary Key, Telefon2 varchar(30), Handy varchar(30), Fax varchar(30);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Funkruf")
        If oColumns.Contains("AGT") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Funkruf DROP COLUMN AGT, Führer"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If
        V0570()
    End Sub

    ''' <summary>
    ''' Adds erstelltvon and further columns to per-operation tables and creates
    ''' "&lt;n&gt;_Meldung", "&lt;n&gt;_Patientendokumentation" and
    ''' "&lt;n&gt;_Betroffenendokumentation". It then extends Einsatz and Disponent, creates Helfer,
    ''' Funktion and Objektverzeichnis, and calls V0560.
    ''' </summary>
    Public Sub V0550()
        'version 0.5.5.0 -> version 0.5.6.0
        'Helper für Übergang zu Version 0.5.6
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Einsatz"
        reader = cmd.ExecuteReader


        While reader.Read
            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatz")
            If Not oColumns.Contains("erstelltvon") Then
                con_work.Open()
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatz ADD COLUMN erstelltvon varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Lagemeldung")
            If Not oColumns.Contains("Blau1") Then
                con_work.Open()
                ' Blau1 is checked; Blau2 and erstelltvon come in the same statement.
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Lagemeldung ADD COLUMN Blau1 varchar(5),Blau2 varchar(5), erstelltvon varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Meldung")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "CREATE TABLE " & reader.Item("Einsatznummer").ToString & "_Meldung (ID AUTOINCREMENT primary Key, Aufnahmevermerk varchar(255), Beförderungsvermerk varchar(255), Eingang_RB bit, Eingang_NR varchar(255), Ausgang_RB bit, Ausgang_NR varchar(255), Funkruf varchar(255), Spruchkopf varchar(255), Vorrangstufe varchar(255), Anschrift varchar(255), Gesprächsnotiz bit, Inhalt ntext, Abfassungszeit varchar(255), Absender varchar(255), Quittung varchar(255), Quittung_Uhrzeit varchar(255), Quittung_Zeichen varchar(255), vermerke ntext, Meldung_an ntext, gelesen ntext, Zeichen varchar(255), Funktion varchar(255));"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Patientendokumentation")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "CREATE TABLE " & reader.Item("Einsatznummer").ToString & "_Patientendokumentation (ID AUTOINCREMENT primary Key, ENR varchar(5), Anfang varchar(255), Helfer ntext, Fahrzeug varchar(255), PatID varchar(255), nachname varchar(255), vorname varchar(255), geb varchar(255), geschlecht varchar(255), Straße varchar(255), Ort varchar(255), PLZ varchar(255), Diagnose varchar(255), Sichtung varchar(255), Bemerkung ntext, Transportziel varchar(255), verbrauch ntext, erstelltvon varchar(255));"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Betroffenendokumentation")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "CREATE TABLE " & reader.Item("Einsatznummer").ToString & "_Betroffenendokumentation (ID AUTOINCREMENT primary Key, ENR varchar(5), Anfang varchar(255), Fundort  varchar(255), Sammelstelle  varchar(255), PatID varchar(255), nachname varchar(255), vorname varchar(255), geb varchar(255), geschlecht varchar(255), Straße varchar(255), Ort varchar(255), PLZ varchar(255), nat ntext, Transportziel varchar(255), verbleib varchar(255), Bemerkung ntext, benötigt ntext, verbrauch ntext, u18 bit, erstelltvon varchar(255));"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

        End While
        reader.Close()
        con.Close()

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Einsatz")
        If Not oColumns.Contains("erstelltvon") Then
            con_work.Open()
            cmd_work.CommandText = "ALTER TABLE Einsatz ADD COLUMN erstelltvon varchar(255);"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Disponent")
        If Not oColumns.Contains("Modul") Then
            con_work.Open()
            ' Modul is added and Disponiert dropped under the same check, in that order, on the
            ' one open con_work connection.
            cmd_work.CommandText = "ALTER TABLE Disponent ADD COLUMN Modul ntext;"
            cmd_work.ExecuteNonQuery()
            cmd_work.CommandText = "ALTER TABLE Disponent DROP COLUMN Disponiert"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If


        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Helfer")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Helfer (ID AUTOINCREMENT primary Key, Name varchar(255), Funktion varchar(255));"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Funktion")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Funktion (ID AUTOINCREMENT primary Key, Funktion varchar(255));"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        oColumns.Clear()
        oColumns = Spalte_vorhanden_in_Tabelle("Objektverzeichnis")
        If Not oColumns.Contains("ID") Then
            con_work.Open()
            cmd_work.CommandText = "CREATE TABLE Objektverzeichnis (ID AUTOINCREMENT primary Key, Objekt varchar(255), Objektart varchar(255), Nummer varchar(255), Hinweis varchar(255), Straße varchar(255), Hausnummer varchar(255), Ort varchar(255), Ansprechpartner varchar(255), Telefon varchar(255), Handy varchar(255), FSK bit, Behandlungsplatz bit, Wasserversorgung varchar(255), Photovoltaikanlage bit, Gefahrgut bit, Gefahrgüter ntext, erstellt varchar(255), Datum varchar(255));"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
        End If

        V0560()

    End Sub

    ''' <summary>
    ''' The whole body sits in one Try: any exception shows its message, skips the rest of this
    ''' step, and still lets V0550 and the later steps run. DB_Update therefore still reaches
    ''' set_version after a failure here.
    ''' </summary>
    Public Sub V0540()
        'version 0.5.4.0 -> version 0.5.5.0
        Try
            con_work.Open()
            ' Runs on every call without a column check and changes the type of Einsatznummer to
            ' short.
            cmd_work.CommandText = "ALTER TABLE Einsatz ALTER COLUMN Einsatznummer short;"
            cmd_work.ExecuteNonQuery()
            con_work.Close()
            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle("Checklist")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                cmd_work.CommandText = "CREATE TABLE Checklist (ID integer, Leitstelle bit, Leitstelle_Zeit Varchar(20), Einsatzleiter bit, Einsatzleiter_Zeit Varchar(20), Stärke bit, Stärke_Zeit Varchar(20), Lagemeldung bit, Lagemeldung_Zeit Varchar(20), farbig bit, Funker ntext)"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If
            con.Close()
            con.Open()
            cmd.CommandText = "select * from Einsatz"
            reader = cmd.ExecuteReader

            While reader.Read
                con_work.Open()
                ' Also runs without a check, once for each operation.
                cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatz ALTER COLUMN ENR short;"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
                oColumns.Clear()
                oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Einsatz")
                If Not oColumns.Contains("Bemerkungen") Then
                    con_work.Open()
                    cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Einsatz ADD COLUMN Bemerkungen ntext;"
                    cmd_work.ExecuteNonQuery()
                    con_work.Close()
                End If
                oColumns.Clear()
                oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Fahrzeuge")
                If Not oColumns.Contains("Bereitschaft") Then
                    con_work.Open()
                    cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Fahrzeuge ADD COLUMN Bereitschaft varchar(255);"
                    cmd_work.ExecuteNonQuery()
                    con_work.Close()
                End If

                oColumns.Clear()
                oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Atemschutz")
                If Not oColumns.Contains("ID") Then
                    con_work.Open()
                    cmd_work.CommandText = "CREATE TABLE " & reader.Item("Einsatznummer").ToString & "_Atemschutz (ID AUTOINCREMENT primary Key, Trupp_ID integer, Trupp Varchar(255),Einsatz integer,Kanal Varchar(255), Beginn Varchar(255),Truppführer Varchar(255),TFAnfangsdruck Varchar(20),TFZiel Varchar(20),TFRückmarsch Varchar(20),TFEnde Varchar(20),Truppmann1 Varchar(255),TM1Anfangsdruck Varchar(20),TM1Ziel Varchar(20),TM1Rückmarsch Varchar(20),TM1Ende Varchar(20),Truppmann2 Varchar(255), TM2Anfangsdruck Varchar(20),TM2Ziel Varchar(20), TM2Rückmarsch Varchar(20), TM2Ende Varchar(20),Bemerkung ntext, Richtung Varchar(255), niedrigsterWert Varchar(20), Fahrzeug Varchar(255), AnfangZeit Varchar(30), ZielZeit Varchar(30), RückZeit Varchar(30), EndeZeit Varchar(30), Aufgabe ntext, Einsatzziel ntext, WeckerZeit Varchar(30), Wecker bit, visible bit) ;"
                    cmd_work.ExecuteNonQuery()
                    con_work.Close()
                End If

                oColumns.Clear()
                ' Einsatz still having Datum marks the old layout. The check repeats for each row,
                ' although its answer cannot change inside the loop.
                oColumns = Spalte_vorhanden_in_Tabelle("Einsatz")
                If oColumns.Contains("Datum") Then
                    'wenn alte Tabelle vorhanden
                    con_work.Open()
                    ' Joins the row's Datum and Einsatzbeginn texts with a space, so "D" and "T"
                    ' become "D T". That value is written into Einsatz.Einsatzbeginn and into
                    ' "<n>_Einsatz".Anfang. Both values come from the reader row, which is why
                    ' Datum is dropped only after the loop.
                    cmd_work.CommandText = "Update Einsatz set Einsatzbeginn = '" & reader.Item("Datum").ToString _
                        & " " & reader.Item("Einsatzbeginn").ToString & "' where Einsatznummer = " & reader.Item("Einsatznummer").ToString

                    cmd_work.ExecuteNonQuery()

                    cmd_work.CommandText = "Update " & reader.Item("Einsatznummer").ToString & "_Einsatz set Anfang = '" & reader.Item("Datum").ToString _
                        & " " & reader.Item("Einsatzbeginn").ToString & "' where ENR = " & reader.Item("Einsatznummer").ToString

                    cmd_work.ExecuteNonQuery()
                    con_work.Close()

                End If
                ' This inner Try keeps a failure on one operation's _tblTaktZeichen from ending
                ' the loop; the message is shown and the next row follows.
                Try
                    oColumns.Clear()
                    oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_tblTaktZeichen")
                    If Not oColumns.Contains("ID") Then
                        con_work.Open()
                        cmd_work.CommandText = "Alter Table " & reader.Item("Einsatznummer").ToString & "_tblTaktZeichen ADD COLUMN ID short"
                        cmd_work.ExecuteNonQuery()
                        con_work.Close()
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End While
            reader.Close()
            con.Close()

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle("Funkruf")
            If Not oColumns.Contains("Bereitschaft") Then
                con_work.Open()
                cmd_work.CommandText = "ALTER TABLE Funkruf ADD COLUMN Bereitschaft varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle("Telefon")
            If Not oColumns.Contains("Bemerkung") Then
                con_work.Open()
                cmd_work.CommandText = "ALTER TABLE Telefon ADD COLUMN Bemerkung varchar(255);"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle("Einsatz")
            If Not oColumns.Contains("gesperrt") Then
                con_work.Open()
                cmd_work.CommandText = "ALTER TABLE Einsatz ADD COLUMN gesperrt bit;"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle("Stichworte")
            If Not oColumns.Contains("ID") Then
                con_work.Open()
                ' The flat layout with IDlist that V110 later detects and replaces.
                cmd_work.CommandText = "CREATE TABLE Stichworte (ID AUTOINCREMENT primary Key, Kategorie varchar(255), Gruppe varchar(255), Stichwort varchar(255), Freitext ntext, Farbe varchar(255), IDlist varchar(255))"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If

            oColumns.Clear()
            oColumns = Spalte_vorhanden_in_Tabelle("Einsatz")
            ' Dropped last, after the loop that reads it; once it is gone, the Datum branch above
            ' no longer runs on later calls.
            If oColumns.Contains("Datum") Then
                con_work.Open()
                cmd_work.CommandText = "ALTER TABLE Einsatz Drop COLUMN Datum"
                cmd_work.ExecuteNonQuery()
                con_work.Close()
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        V0550()

    End Sub

    ''' <summary>
    ''' Adds editable to each operation's main table, named by the bare number. Errors are shown and
    ''' swallowed, and V0540 runs either way.
    ''' </summary>
    Public Sub V0530()
        'version 0.5.3.0 -> version 0.5.4.0
        'Helper für Übergang zu Version 0.5.3

        Try
            con.Close()
            con.Open()
            cmd.CommandText = "select Einsatznummer from Einsatz"
            reader = cmd.ExecuteReader

            While reader.Read

                oColumns.Clear()
                oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString)
                If Not oColumns.Contains("editable") Then
                    con_work.Open()
                    cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & " ADD COLUMN editable bit;"
                    cmd_work.ExecuteNonQuery()
                    con_work.Close()
                End If

            End While
            reader.Close()
            con.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        V0540()
    End Sub

    ''' <summary>
    ''' Adds Datum to "&lt;n&gt;_Lagemeldung" and Typ to "&lt;n&gt;", and creates
    ''' "&lt;n&gt;_alarmierteSchleifen". Errors are shown and swallowed, and V0530 runs either way.
    ''' </summary>
    Public Sub V0520()
        'version 0.5.2.0 -> version 0.5.3.0
        'Helper für Übergang zu Version 0.5.3

        Try
            con.Close()
            con.Open()
            cmd.CommandText = "select Einsatznummer from Einsatz"
            reader = cmd.ExecuteReader

            While reader.Read
                oColumns.Clear()
                oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_Lagemeldung")
                If Not oColumns.Contains("Datum") Then
                    con_work.Open()

                    cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & "_Lagemeldung ADD COLUMN Datum Varchar(20);"
                    cmd_work.ExecuteNonQuery()
                    con_work.Close()
                End If

                oColumns.Clear()
                oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString)
                If Not oColumns.Contains("Typ") Then
                    con_work.Open()
                    cmd_work.CommandText = "ALTER TABLE " & reader.Item("Einsatznummer").ToString & " ADD COLUMN Typ Varchar(50);"
                    cmd_work.ExecuteNonQuery()
                    con_work.Close()
                End If
                oColumns.Clear()
                oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_alarmierteSchleifen")
                If Not oColumns.Contains("ID") Then
                    con_work.Open()
                    cmd_work.CommandText = "CREATE TABLE " & reader.Item("Einsatznummer").ToString & "_alarmierteSchleifen (ID AUTOINCREMENT primary Key, Name Varchar(255), Schleife Varchar(255), Uhrzeit Varchar(20), Datum Varchar(20))"
                    cmd_work.ExecuteNonQuery()
                    con_work.Close()
                End If

            End While
            reader.Close()
            con.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        V0530()
    End Sub

    ''' <summary>
    ''' First step of the chain, called by DB_Update for stored versions below 1.0.0.0. It creates
    ''' _tblTaktZeichen and _tblMarker for each operation, then calls V0520. It depends on
    ''' initialisieren having run, which DB_Update ensures.
    ''' </summary>
    Public Sub V0510()
        'version 0.5.0.x -> version 0.5.2.0
        'Helper für Übergang zu Version 0.5.2.x

        Try
            con.Close()
            con.Open()
            cmd.CommandText = "select Einsatznummer from Einsatz"
            ' Only Einsatznummer is selected, as the loop needs nothing else.
            reader = cmd.ExecuteReader

            While reader.Read

                oColumns.Clear()
                oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_tblTaktZeichen")
                If Not oColumns.Contains("Typ") Then
                    con_work.Open()
                    cmd_work.CommandText = "CREATE TABLE " & reader.Item("Einsatznummer").ToString & "_tblTaktZeichen (Typ Varchar(255), Name Varchar(255), Bild Varchar(255), lat Varchar(255), lng Varchar(255))"

                    cmd_work.ExecuteNonQuery()
                    con_work.Close()
                End If

                oColumns.Clear()
                oColumns = Spalte_vorhanden_in_Tabelle(reader.Item("Einsatznummer").ToString & "_tblMarker")
                If Not oColumns.Contains("Marker") Then
                    con_work.Open()
                    cmd_work.CommandText = "CREATE TABLE " & reader.Item("Einsatznummer").ToString & "_tblMarker (Marker Varchar(255), Beschreibung Varchar(255), lat Varchar(255), lng Varchar(255))"
                    cmd_work.ExecuteNonQuery()
                    con_work.Close()
                End If
            End While
            reader.Close()
            con.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        V0520()


    End Sub

    ''' <summary>
    ''' Deletes one operation: its rows in Einsatz, Checklist and the San_ tables, and every
    ''' per-operation table named from ID; ID 12, for example, drops 12, 12_Fahrzeuge and so on
    ''' through 12_Stoffinfo. ID is placed in the SQL unquoted for Einsatz and Checklist and in
    ''' quotes for the San_ tables, so it must be the plain number text. An exception from any
    ''' statement ends the method there, and the statements after it do not run.
    ''' </summary>
    Public Sub DropTable(ByRef ID As String)
        If Not init Then initialisieren()
        con.Close()
        con.Open()
        ' The Einsatz row goes first, so the operation is gone from Einsatz even when a later DROP
        ' throws.
        cmd.CommandText = "delete from Einsatz where Einsatznummer = " & ID & ""
        cmd.ExecuteNonQuery()

        cmd.CommandText = "delete from Checklist where ID = " & ID & ""
        cmd.ExecuteNonQuery()

        cmd.CommandText = " DROP TABLE " & ID
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Fahrzeuge"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Einsatzkräfte"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Einsatz"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Lagemeldung"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_tblTaktZeichen"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_AB"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Atemschutz"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_alarmierteSchleifen"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Meldung"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Patientendokumentation"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Betroffenendokumentation"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Status"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Verbrauch"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Hunde"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Schäden"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Gesperrt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Wecker"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Voranmeldung"
        cmd.ExecuteNonQuery()
        cmd.CommandText = " DROP TABLE " & ID & "_Taucher"
        cmd.ExecuteNonQuery()

        ' Einsatz_ID in the San_ tables is text, hence the quotes around ID.
        cmd.CommandText = "delete * from San_Fahrzeuge where Einsatz_ID = '" & ID & "'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "delete * from San_UHS_EVT where Einsatz_ID = '" & ID & "'"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "delete * from San_Personen where Einsatz_ID = '" & ID & "'"
        cmd.ExecuteNonQuery()

        cmd.CommandText = " DROP TABLE " & ID & "_Stoffinfo"
        cmd.ExecuteNonQuery()
        con.Close()

    End Sub
    ''' <summary>
    ''' Returns the column names of sTable by reading the provider's Columns schema on con2 and
    ''' keeping the rows whose TABLE_NAME equals sTable. A missing table gives an empty list. On an
    ''' error a message box is shown, and whatever was collected so far is returned. Callers use
    ''' ArrayList.Contains, which compares with String.Equals, so a name only matches when its case
    ''' matches too.
    ''' </summary>
    Public Function Spalte_vorhanden_in_Tabelle(sTable As String) As ArrayList
        Dim list As New ArrayList
        Try
            con2.Open()
            ' Each call fetches the column rows of every table in the database, and the upgrade
            ' steps call this several times for each operation.
            Dim table As DataTable = con2.GetSchema("Columns")
            For Each C As DataRow In table.Rows
                If CStr(C("TABLE_NAME")) = sTable Then
                    list.Add(C("COLUMN_NAME"))
                End If
            Next
            con2.Close()
        Catch ex As Exception
            MsgBox("Fehler beim Ermitteln der Access-Tabellenfelder!" & vbNewLine _
            & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Return list
    End Function

    ''' <summary>
    ''' Tests a connection string without touching this instance's connections. It first reads
    ''' System.Version, then writes the same value back, and returns False with a message if either
    ''' step fails. The write runs only after a successful read. When System has no rows, Version
    ''' stays empty and the update matches no rows, which still counts as success.
    ''' </summary>
    Public Shared Function Try_connect(con_string As String) As Boolean
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim reader As OleDb.OleDbDataReader
        Dim returnvalue As Boolean = True
        Dim Version As String = ""
        Try
            con.ConnectionString = con_string
            cmd.Connection = con
            con.Open()
            cmd.CommandText = "select Version from  System"
            reader = cmd.ExecuteReader()
            While reader.Read
                Version = reader.Item("Version").ToString
            End While

            reader.Close()
        Catch ex As Exception
            returnvalue = False
            MessageBox.Show("Kein Lesezugriff auf die Datenbank!" & vbNewLine _
            & "Datenbank-Zugriffsberechtigungen prüfen!" & vbNewLine _
            & "Multiuse? -> Netzwerkfreigabe?")
        Finally
            ' Closes after either outcome, so the write test can open the same connection again.
            con.Close()
        End Try
        If returnvalue = True Then
            Try
                con.Open()
                cmd.CommandText = "update System set Version = ?"
                ' Writing back the value just read leaves the stored version unchanged; only
                ' whether the write is permitted is tested.
                cmd.Parameters.AddWithValue("@Version", Version)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                returnvalue = False
                MsgBox("Kein Schreibzugriff auf die Datenbank!" & vbNewLine &
                       "Datenbank-Zugriffsberechtigungen prüfen!" & vbNewLine &
                       "Multiuse? -> Netzwerkfreigabe?")
            Finally
                con.Close()
            End Try
        End If
        ' Both objects are disposed whichever path was taken, since every failure above is caught.
        con.Dispose()
        cmd.Dispose()

        Return returnvalue
    End Function

    ''' <summary>
    ''' Builds an insert from the parameters. Each ParameterName becomes a column name and each
    ''' parameter a positional "?", because OleDb text commands bind by order. Example: parameters
    ''' named Name and Typ for table Helfer give "insert into Helfer (Name,Typ) values (? ,? );".
    ''' Names must therefore be bare column names. The connection is _con when given, otherwise
    ''' Funkruf.con_text, and is local to this call.
    ''' </summary>
    Public Sub Insert_into(Table As String, Parameter As OleDb.OleDbParameter(), Optional _con As String = "")
        Dim con As New OleDb.OleDbConnection
        If Not _con = "" Then
            con.ConnectionString = _con
        Else
            con.ConnectionString = Funkruf.con_text
        End If
        ' A command of its own on the local connection: the shared cmd stays on con for
        ' get_version, set_version and DropTable.
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = con
        Dim pars_string As String = ""
        Dim vals_string As String = ""
        For Each par As OleDb.OleDbParameter In Parameter
            pars_string = pars_string & par.ParameterName & ","
            vals_string = vals_string & "? ,"
        Next

        'Ein überflüssiges Komma abschneiden
        pars_string = pars_string.Trim(","c)
        vals_string = vals_string.Trim(","c)

        con.Close()
        con.Open()

        cmd.Parameters.Clear()
        ' Table is placed into the SQL text as given, so it must be a valid table name.
        cmd.CommandText = "insert into " & Table & " (" & pars_string & ") values (" & vals_string & ");"
        ' The caller's parameter objects stay in this command's Parameters. ADO.NET refuses to
        ' add a parameter that already belongs to another collection, so each call takes new ones.
        cmd.Parameters.AddRange(Parameter)
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub

    ''' <summary>
    ''' Deletes every operation. It reads Einsatz on its own connection and, for each row, passes
    ''' the Einsatznummer to DropTable on a new Datenbank instance. An exception from one DropTable
    ''' is swallowed, so the loop moves on to the next row. The admin log entry is written after the
    ''' loop in every case that reaches it.
    ''' </summary>
    Public Shared Sub Alle_Einsätze_löschen()
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim reader As OleDb.OleDbDataReader

        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con

        con.Close()
        con.Open()

        cmd.CommandText = "select * from Einsatz"
        reader = cmd.ExecuteReader
        While reader.Read
            Try
                ' A new instance starts with init False, so DropTable initialises fresh
                ' connections for it and leaves the caller's con and reader untouched.
                Dim db As New Datenbank
                db.DropTable(reader.Item("Einsatznummer").ToString)
            Catch
            End Try
        End While
        reader.Close()
        con.Close()
        Log.Adminlog("Admin - System", "Alle Einsätze gelöscht.")

    End Sub

End Class
