' Provides Funkruf with a database-path event trigger, a shortcut that opens the incident editor
' with the next free incident number, and a startup check for write access to the program folder.
' Benutzerrechte probes the folder with TestDirectory. If that fails, it uses IsAdmin only to
' choose the prompt wording before relaunching the executable with elevation. The test method
' shares the form's con and cmd objects, so it closes the connection in every path.
Imports System.Data.OleDb
Imports GMap.NET
Imports ESV1.Core
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Security.Principal
Imports GeoUtility
Imports System.IO

Partial Public Class Funkruf
    Inherits System.Windows.Forms.Form

    Public Sub Raise_update_DB_pfad()
        RaiseEvent update_DB_Pfad()
    End Sub

    Public Sub test(Fahrzeug As String)
        ' Stays 1 if the query throws, including an empty table, where MAX returns DBNull and CInt
        ' fails. With a current maximum of 41, ENR becomes 42.
        Dim ENR As Integer = 1
        Try
            ' Closing first lets Open succeed when an earlier failed call left the shared connection open.
            con.Close()
            con.Open()
            ' The table name is the current incident key plus the "_Einsatz" suffix.
            cmd.CommandText() = "select max(ENR) from " & Einsatz_aktuell & "_Einsatz"
            ENR = CInt(cmd.ExecuteScalar) + 1
        Catch ex As Exception
        Finally
            con.Close()
        End Try
        Dim f3 As New Einsatzbearbeitung(ENR, True, Fahrzeug, "läuft", "Einsatz", "", "", "", "", "", Nothing, "", Nothing, Nothing, Nothing)
        f3.ShowDialog()
    End Sub
    Private Shared Function TestDirectory(ByVal directory As DirectoryInfo) As Boolean

        Console.Write("r/w-Zugriff auf """ & directory.ToString & """: ")

        Dim tempFile = New FileInfo(directory.FullName & "\test.tmp")

        Try
            ' Deleting a leftover probe file proves write access just as well as creating one.
            If tempFile.Exists Then
                tempFile.Delete()
            Else
                Using f = tempFile.CreateText() : End Using
                tempFile.Delete()
            End If

            Return True

        Catch ex As UnauthorizedAccessException
            Return False
        End Try

    End Function

    Friend Shared Function IsAdmin() As Boolean
        Dim identity As WindowsIdentity = WindowsIdentity.GetCurrent()
        Dim principal As New WindowsPrincipal(identity)
        Return principal.IsInRole(WindowsBuiltInRole.Administrator)
    End Function

    Public Function Benutzerrechte() As Boolean
        ' Every path after a failed probe returns False, whether or not the relaunch started.
        If TestDirectory(New DirectoryInfo(Application.StartupPath)) = True Then
            Return True
        Else
            'Really spawn the new process or not ?
            If IsAdmin() Then
                If MessageBox.Show("Zugriff auf erforderliche Programmdateien nicht möglich!" & vbNewLine & "Wollen Sie das Programm als administrator starten?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    MessageBox.Show("Programm wird beendet!")
                    Return False
                End If
            Else
                If MessageBox.Show("Zugriff auf erforderliche Programmdateien nicht möglich!" & vbNewLine & "Wollen Sie sich als Administrator anmelden?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    MessageBox.Show("Programm wird beendet!")
                    Return False
                End If
            End If

            'Launching the new process
            Dim spwn As New ProcessStartInfo()
            spwn.UseShellExecute = True
            spwn.WorkingDirectory = Environment.CurrentDirectory
            spwn.FileName = System.Reflection.Assembly.GetExecutingAssembly().Location
            ' The "runas" verb only takes effect because UseShellExecute is True.
            spwn.Verb = "runas"

            Try
                Dim p As Process = System.Diagnostics.Process.Start(spwn)
            Catch ex As System.ComponentModel.Win32Exception
                'The user refused the elevation.
                If ex.NativeErrorCode = 1223 Then
                    MessageBox.Show("Fehlschlag. (Abbruch durch Benutzer)")
                Else
                    ' Any other Win32 failure is shown with its native code.
                    MessageBox.Show("Fehlschlag. (Fehler " & ex.NativeErrorCode.ToString & ")")
                End If
            End Try

            Return False
        End If
    End Function
End Class
