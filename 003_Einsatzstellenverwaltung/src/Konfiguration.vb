Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports DGV_gruppieren

Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Dim con As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim modus As String = "read"
    Dim exit_ohne_speichern As Boolean = False
    ''' <summary>
    ''' Zum Speichern von manuellen und automatischen Backuppfäden
    ''' </summary>
    Dim Backup_pfad As String = ""
    Dim FMS_Benachrichtigung As Boolean = True
    Dim con2 As New OleDb.OleDbConnection
    Dim cmd2 As New OleDb.OleDbCommand
    Dim DB_Tabelle As String = ""
    'zum einlesen der bestehenden Abschnitte:
    Dim TBL_Name As String = ""
    Dim NutzermeinungString As String = ""

    Dim verzeichnisOrganisation As String = ""
    ''' <summary>
    ''' The relative path resolves against the process's current working directory, not necessarily
    ''' the program folder. It is checked only once, when the form is created, so symbols installed
    ''' while the form is open are not detected.
    ''' </summary>
    Dim verzeichnisWasserrettungVorhanden As Boolean = IO.Directory.Exists("zeichen\einheiten\Wasserrettung\")

    Dim DB_import_Pfad As String = ""
    Dim DB_export_Pfad As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
