Imports System.IO
Imports System.Data.OleDb
''' <summary>
''' The connection and command are module-wide and reused on each Adminlog call, which resets the
''' connection string and the parameters every time.
''' </summary>
Module Log
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader

    Public Sub Updatelog(ByVal Einsatz As String, ByVal Tabelle As String, ByVal Bemerkung As String)
        ' Appends one tab-separated line per call, prefixed with a day-first timestamp; the file
        ' is created on first write and is not trimmed here.
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Updatelog.log", DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss : ") & Einsatz & vbTab & Tabelle & vbTab & Bemerkung & vbNewLine, True)
    End Sub
    ''' <summary>
    ''' Keeps Fehlerlog.log short: with more than 15 lines the first, oldest line is dropped before
    ''' appending, so a 16-line file becomes 15 and then 16 again, holding steady at 16.
    ''' </summary>
    Public Sub Fehlerlog(ByVal Fehler As String, ByVal auslöser As String, ByVal Form As String)

        If File.Exists(Application.StartupPath & "\Fehlerlog.log") Then
            If Zeilenzählen() > 15 Then
                Dim lines() As String = IO.File.ReadAllLines(Application.StartupPath & "\Fehlerlog.log")
                Dim sw As New StreamWriter(Application.StartupPath & "\Fehlerlog.log")

                Dim am As Integer = 1
                For Each zeile As String In lines
                    If Not am = 1 Then
                        sw.WriteLine(zeile)
                    End If
                    am = am + 1
                Next
                sw.Close()
            End If
        End If
        ' Line breaks are stripped from the message so each entry stays on one line, which
        ' Zeilenzählen and loglesen depend on.
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Fehlerlog.log", DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss : ") & Fehler.Replace(vbNewLine, "") & " @ " & auslöser.ToString & " in " & Form.ToString & vbNewLine, True)
    End Sub
    ''' <summary>
    ''' Counts lines by reading until ReadLine returns Nothing; a missing file counts as 0.
    ''' </summary>
    Public Function Zeilenzählen() As Integer
        Dim line As String
        Dim i As Integer
        If File.Exists(Application.StartupPath & "\Fehlerlog.log") Then
            Dim sr As New StreamReader(Application.StartupPath & "\Fehlerlog.log")
            Do
                line = sr.ReadLine
                If IsNothing(line) Then Exit Do
                i = i + 1
            Loop
            sr.Close()
            Return i
        Else
            Return 0
        End If
    End Function
    Public Sub loglöschen()
        If File.Exists(Application.StartupPath & "\Fehlerlog.log") Then
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Fehlerlog.log", "", False)
        End If
    End Sub
    ''' <summary>
    ''' Returns the newest entry, the last line, or Nothing when the file is missing or empty.
    ''' </summary>
    Public Function loglesen() As String
        If File.Exists(Application.StartupPath & "\Fehlerlog.log") Then

            Dim Zeilenanzahl = Zeilenzählen()
            If Not Zeilenanzahl = 0 Then
                Dim lines() As String = IO.File.ReadAllLines(Application.StartupPath & "\Fehlerlog.log")

                Return lines(Zeilenanzahl - 1)
            End If
        End If
        Return Nothing
    End Function

    Public Sub Adminlog(ByVal Form As String, ByVal Info As String)
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        con.Close()
        ' Closing first lets the shared connection be reopened even if an earlier call left it
        ' open.
        con.Open()
        Try
            cmd.CommandText = "insert into Adminlog (Form, Info, Dispo, Datum ) values (?, ?, ?, ? )"
            ' OleDb binds ? placeholders by position, so the AddWithValue order must match the
            ' column list; & "" turns Nothing into an empty string.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("Form", Form & "")
            cmd.Parameters.AddWithValue("Info", Info & "")
            cmd.Parameters.AddWithValue("Dispo", Funkruf.Dispo_Kürzel & "")
            cmd.Parameters.AddWithValue("Datum", Date.Now.ToString("dd.MM.yyyy"))
            cmd.ExecuteNonQuery()
        Finally
            con.Close()
        End Try
        ' Once the Konfiguration form has been created, its admin log and statistics are reloaded
        ' after the insert.
        If Konfiguration.Created = True Then
            Konfiguration.Adminlog_laden()
            Konfiguration.statistik_auslesen()
        End If
    End Sub
End Module
