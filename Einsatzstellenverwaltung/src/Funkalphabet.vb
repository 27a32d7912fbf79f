' Shows a radio alphabet table from an OleDb database and looks up the German and international
' words for a chosen letter. On load, every row of the Funkalphabet table fills both the letter
' combo box and the list view. Typing or selecting a letter then runs a parameterised query that
' fills the two result boxes. The fields con, cmd and reader are shared by every query, so each
' query closes the connection before reopening it. The connection string comes from
' Funkruf.con_text and is re-applied whenever Funkruf.update_DB_Pfad fires; the handler is
' attached on load and detached on close.
Imports System.Data.OleDb
Public Class Funkalphabet
    Dim modus As String = "read"
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader

    Private Sub db_connection()
        ' The connection is closed first because OleDbConnection does not accept a new
        ' ConnectionString while it is open.
        con.Close()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    Private Sub Funkalphabet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        cmd.CommandText = "select * from Funkalphabet"
        Try
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader()
            Funkalphabetlist.Items.Clear()
            ' Each row produces one combo entry and one list item, with the columns letter, German
            ' word and international word.
            Do While reader.Read = True
                Such_Buchstabetxt.Items.Add(reader("Buchstabe").ToString)
                Dim listen As New ListViewItem(reader("Buchstabe").ToString)
                listen.SubItems.Add(reader("deutsch").ToString)
                listen.SubItems.Add(reader("international").ToString)
                Funkalphabetlist.Items.Add(listen)
            Loop
        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            If Funkruf.debug Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
            Else
                MsgBox("Fehler beim Lesen der Daten!")
            End If
        Finally
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try
        ' Stripes follow load order: for example, rows 0, 1 and 2 get InactiveBorder, Control and
        ' InactiveBorder. They are set before Sort, so each colour stays with its item.
        Dim i As Integer = 0
        For Each item As ListViewItem In Funkalphabetlist.Items
            If i Mod 2 = 1 Then
                item.SubItems(0).BackColor = SystemColors.Control
            Else
                item.SubItems(0).BackColor = SystemColors.InactiveBorder
            End If
            i += 1
        Next
        Funkalphabetlist.Sort()
        ' Guards against an empty table, where Items(0) would throw.
        If Funkalphabetlist.Items.Count > 0 Then
            Funkalphabetlist.Items(0).Selected = True
        End If
        Funkalphabetlist.[Select]()
    End Sub
    Private Sub Funkalphabet_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    ''' <summary>
    ''' OleDb binds parameters by position, so the "?" name is ignored. Clearing first leaves
    ''' exactly one value bound. If several rows match, the last one wins. If none match, the boxes
    ''' keep their old text. Errors are only logged.
    ''' </summary>
    Public Sub suchen()
        Try
            con.Close()
            con.Open()
            cmd.CommandText = "select * from Funkalphabet where Buchstabe = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Such_Buchstabetxt.Text)
            reader = cmd.ExecuteReader()
            Do While reader.Read = True
                Such_deutschtxt.Text = reader("deutsch").ToString
                Such_internationaltxt.Text = reader("international").ToString
            Loop
        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Finally
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try
    End Sub
    Private Sub Such_Buchstabetxt_KeyDown(sender As Object, e As KeyEventArgs) Handles Such_Buchstabetxt.KeyDown
        ' In VB, comparing a String with Nothing treats Nothing as an empty string, so an empty
        ' box clears the results instead of querying.
        If Such_Buchstabetxt.Text = Nothing Then
            Such_deutschtxt.Text = Nothing
            Such_internationaltxt.Text = Nothing
        Else
            suchen()
        End If
    End Sub

    Private Sub Such_Buchstabetxt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Such_Buchstabetxt.SelectedIndexChanged
        If Such_Buchstabetxt.Text = Nothing Then
            Such_deutschtxt.Text = Nothing
            Such_internationaltxt.Text = Nothing
        Else
            suchen()
        End If
    End Sub

    ''' <summary>
    ''' TextChanged fires on every edit, so each keystroke runs one query.
    ''' </summary>
    Private Sub Such_Buchstabetxt_TextChanged(sender As Object, e As EventArgs) Handles Such_Buchstabetxt.TextChanged
        If Such_Buchstabetxt.Text = Nothing Then
            Such_deutschtxt.Text = Nothing
            Such_internationaltxt.Text = Nothing
        Else
            suchen()
        End If
    End Sub
End Class
