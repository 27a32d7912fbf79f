' Shows the radio messages of one operation in a grid, filtered to those sent by or to the given
' vehicle text. On load it takes the connection string from Funkruf, and it re-reads that string
' whenever Funkruf raises update_DB_Pfad. lesen fills the grid ordered by time, adds grey
' separator rows at each change of day and strikes out rows whose del column is filled. Preview
' and print are passed on to Funkruf.Meldungen_Drucken with the same vehicle filter.
Imports System.Data.OleDb

Public Class Funkmeldungen
    Dim con As OleDbConnection = New OleDbConnection
    Dim cmd As OleDbCommand = New OleDbCommand
    Dim reader As OleDbDataReader
    Dim tabs As Integer
    ''' <summary>
    ''' Vehicle filter used in the LIKE patterns; when it is Nothing the pattern becomes "%%", which
    ''' matches every row whose Von or An is not null.
    ''' </summary>
    Dim Fahrzeug As String
    Private Sub Funkmeldungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The connection must be set before lesen, because cmd has no connection until
        ' db_connection runs.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        lesen()
    End Sub

    Private Sub Funkmeldungen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Detaches the handler so the shared event no longer calls into a closed form.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub

    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Sub New(Optional ByVal Fahrzeug As String = Nothing)
        InitializeComponent()
        Me.Fahrzeug = Fahrzeug
    End Sub

    Sub lesen()
        ' Closing first keeps Open from failing if an earlier call left the connection open.
        con.Close()
        con.Open()
        Meldungen_DGV.Rows.Clear()
        Dim vgl As String
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & " Where Von like ? or An like ? order by zeit"
        cmd.Parameters.Clear()
        ' OleDb binds "?" placeholders by position, so these two must stay in the order Von, An.
        cmd.Parameters.AddWithValue("@von", "%" & Fahrzeug & "%")
        cmd.Parameters.AddWithValue("@an", "%" & Fahrzeug & "%")
        reader = cmd.ExecuteReader
        While reader.Read
            Meldungen_DGV.Rows.Add(reader("Von").ToString(), reader("An").ToString(), reader("Meldung").ToString(), CDate(reader("Zeit")).ToString("HH:mm:ss"), reader("ENR").ToString, reader("Disponent").ToString, CDate(reader("Zeit")).ToString("dd.MM.yyyy"), reader("edit").ToString, reader("del").ToString, reader("created").ToString)
        End While
        reader.Close()
        con.Close()
        ' vgl holds the date of the last dated row; empty means no row has been seen yet, so no
        ' separator goes before the first day.
        vgl = ""
        ' Mono's row collection refuses to go on after the day rows were inserted: the rows are walked as a list.
        For Each zeile As DataGridViewRow In Meldungen_DGV.Rows.Cast(Of DataGridViewRow).ToList()
            If Not zeile.Cells(6).Value Is Nothing Then
                If Not zeile.Cells(6).Value.ToString = vgl Then
                    If vgl = "" Then
                        vgl = zeile.Cells(6).Value.ToString
                    Else
                        ' Each insert at zeile.Index pushes zeile down by one, leaving blank,
                        ' label, blank directly above it, which is why Index-3 to Index-1 are
                        ' coloured.
                        Meldungen_DGV.Rows.Insert(zeile.Index, "", "", "")
                        Meldungen_DGV.Rows.Insert(zeile.Index, "", "", "Tageswechsel " & vgl & " (" & CDate(vgl).ToString("dddd") & ") -> " & zeile.Cells(6).Value.ToString & " (" & CDate(zeile.Cells(6).Value.ToString).ToString("dddd") & ")")
                        Meldungen_DGV.Rows.Insert(zeile.Index, "", "", "")
                        Meldungen_DGV.Rows(zeile.Index - 3).DefaultCellStyle.BackColor = Color.LightGray
                        Meldungen_DGV.Rows(zeile.Index - 2).DefaultCellStyle.BackColor = Color.LightGray
                        Meldungen_DGV.Rows(zeile.Index - 1).DefaultCellStyle.BackColor = Color.LightGray
                        vgl = zeile.Cells(6).Value.ToString
                    End If
                End If
            End If
            ' Column 8 holds the del value; any non-empty text marks the message as struck out.
            If Not zeile.Cells(8).Value Is Nothing Then
                If Not zeile.Cells(8).Value.ToString = "" Then
                    zeile.DefaultCellStyle.Font = New Font(Meldungen_DGV.DefaultCellStyle.Font.FontFamily, Meldungen_DGV.DefaultCellStyle.Font.Size, FontStyle.Strikeout)
                End If
            End If
        Next
    End Sub

    Private Sub VorschauToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorschauToolStripMenuItem.Click
        ' True opens a preview, False in the handler below prints directly.
        Funkruf.Meldungen_Drucken(True, Fahrzeug)
    End Sub

    Private Sub DruckenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DruckenToolStripMenuItem1.Click
        Funkruf.Meldungen_Drucken(False, Fahrzeug)
    End Sub

    Private Sub SchließenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchließenToolStripMenuItem.Click
        Close()
    End Sub
End Class
