Imports System.Data.OleDb

''' <summary>
''' Module profile of the current dispatcher: the modules checked here are stored in
''' Disponent.Modul as "Name/Name/…", which Funkruf.Dispo_Module opens at the dispatcher's login.
''' </summary>
Public Class Dispo_Profil
    Private Sub Dispo_Profil_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Disponent_LBL.Text = "Module, die beim Anmelden von " & Funkruf.Dispo_Name & " geöffnet werden:"
        Dim Modul As String = ""
        Using con As New OleDbConnection(Funkruf.con_text)
            Dim cmd As New OleDbCommand("select Modul from Disponent where Name = ?", con)
            cmd.Parameters.AddWithValue("?", If(Funkruf.Dispo_Name, ""))
            con.Open()
            Using reader As OleDbDataReader = cmd.ExecuteReader
                ' If several rows share this name, the last one read decides which modules get
                ' checked.
                While reader.Read
                    Modul = reader("Modul").ToString
                End While
            End Using
        End Using
        ' Each "/" segment must match an item's text exactly, so "A/C" checks items A and C and
        ' leaves B unchecked.
        Dim Gewählt() As String = Split(Modul, "/")
        For i As Integer = 0 To Module_CLB.Items.Count - 1
            Module_CLB.SetItemChecked(i, Gewählt.Contains(Module_CLB.Items(i).ToString))
        Next
    End Sub

    Private Sub Speichern_BTN_Click(sender As Object, e As EventArgs) Handles Speichern_BTN.Click
        Using con As New OleDbConnection(Funkruf.con_text)
            Dim cmd As New OleDbCommand("update Disponent set Modul = ? where Name = ?", con)
            ' Checked items are joined in list order into the same "/" format that loading splits.
            ' Every item must be a String, or the cast throws.
            cmd.Parameters.AddWithValue("?", String.Join("/", Module_CLB.CheckedItems.Cast(Of String)))
            cmd.Parameters.AddWithValue("?", If(Funkruf.Dispo_Name, ""))
            con.Open()
            ' A name with no row updates nothing and raises no error, so the confirmation still
            ' appears.
            cmd.ExecuteNonQuery()
        End Using
        Dim info As New Info_Dialog("Profil gespeichert", Color.Green)
        info.Show()
        Close()
    End Sub
End Class
