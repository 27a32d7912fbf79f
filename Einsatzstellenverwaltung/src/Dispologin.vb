Imports System.Data.OleDb
Partial Public Class Dispologin
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The connection and command live for the whole form and are reused on every OK click;
    ''' db_connection sets them to Funkruf.con_text.
    ''' </summary>
    Private con As New OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    Private reader As OleDb.OleDbDataReader

    ''' <summary>
    ''' Stays False unless a password matched, so closing by Cancel or the window button makes
    ''' Result return False.
    ''' </summary>
    Private formResult As Boolean = False

    Public Function Result() As Boolean
        Return formResult
    End Function

    Public Sub New(ByVal Benutzer As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        UsernameTextBox.Text = Benutzer
        ' The caller fixes the user name, so only the password can be entered.
        UsernameTextBox.Enabled = False
    End Sub

    Private Sub Dispologin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PasswordTextBox.Text = Nothing
        ' Subscribing means a changed database path updates the connection before the next login
        ' attempt; FormClosed removes the handler again.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
    End Sub

    Private Sub Dispologin_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim Passwort As String = Nothing
        con.Open()
        cmd.Parameters.Clear()
        ' OleDb binds parameters by position to the "?" placeholder, so the name "@Name" is not
        ' what matches it.
        cmd.CommandText = "select Passwort from Disponent where Name = ?"
        cmd.Parameters.AddWithValue("@Name", UsernameTextBox.Text)
        reader = cmd.ExecuteReader()
        ' If several rows share the name, the last row's password wins; no row leaves Passwort as
        ' Nothing, which fails the check below.
        While reader.Read()
            Passwort = reader("Passwort").ToString()
        End While
        reader.Close()
        cmd.Parameters.Clear()
        con.Close()
        ' Ordinal comparison is exact and case-sensitive, so "abc" does not match "ABC".
        If Passwort IsNot Nothing AndAlso String.Equals(PasswordTextBox.Text, Passwort, StringComparison.Ordinal) Then
            formResult = True
            Me.Close()
        Else
            Dim nachricht As New Info_Dialog("Login fehlgeschlagen", Color.Red)
            nachricht.Show()
            PasswordTextBox.Text = Nothing
            PasswordTextBox.Focus()
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub
End Class
