' A dialog for entering a time and a date, prefilled from the constructor, which stores them in
' read-only properties only after validation. The übernhemenBTN button and Enter in the time field
' both call ausführen. It parses date and time together and, on success, copies both texts to fv
' and Datum and closes the form. Otherwise it shows a message and stays open. abbruchBTN clears
' the fields and closes.
Imports System.Globalization
Imports System.Data.OleDb

Public Class Uhrzeit
    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private reader As OleDbDataReader
    ''' <summary>
    ''' p_uhrzeit and p_datum stay empty unless ausführen accepts the input, so empty values tell
    ''' the caller no valid entry was confirmed.
    ''' </summary>
    Private p_uhrzeit As String = ""
    Private p_datum As String = ""
    Private p_sekunden As Boolean

    Public Property fv As String
        Get
            Return p_uhrzeit
        End Get
        Private Set(ByVal Value As String)
            If Not p_uhrzeit = Value Then
                p_uhrzeit = Value
            End If
        End Set
    End Property
    Public Property Datum As String
        Get
            Return p_datum
        End Get
        Private Set(ByVal Value As String)
            If Not p_datum = Value Then
                p_datum = Value
            End If
        End Set
    End Property
    Public Sub New(ByVal _Uhrzeit As String, ByVal _Datum As String, ByVal _sekunden As Boolean)

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ZeitTXT.Text = _Uhrzeit
        DatumTXT.Text = _Datum
        p_sekunden = _sekunden

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If DatumTXT.Text = "  .  ." Then
            DatumTXT.Text = DateTime.Now.ToString("dd.MM.yyyy")
        End If

        ' Without seconds the mask drops the seconds part, matching the shorter format ausführen
        ' parses.
        If p_sekunden = False Then
            ZeitTXT.Mask = "00:00"

        End If

    End Sub
    Private Sub abbruchBTN_Click(sender As Object, e As EventArgs) Handles abbruchBTN.Click
        Try
            ZeitTXT.Text = ""
            DatumTXT.Text = ""
        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
        End Try
        ' Close sits outside the Try, so the form closes even if clearing a field fails.
        Me.Close()

    End Sub

    Private Sub übernhemenBTN_Click(sender As Object, e As EventArgs) Handles übernhemenBTN.Click

        ausführen()

    End Sub

    Private Sub ZeitTXT_KeyDown(sender As Object, e As KeyEventArgs) Handles ZeitTXT.KeyDown

        If e.KeyCode = Keys.Enter Then
            ausführen()
        End If

    End Sub

    Public Sub ausführen()
        ' The combined text must match exactly; with seconds off, "14:30" passes but "14:30:00"
        ' fails.
        Dim formate As String = "dd.MM.yyyy HH:mm"
        Dim d As DateTime

        If p_sekunden = True Then
            formate = "dd.MM.yyyy HH:mm:ss"
        End If

        ' The de-DE culture makes ":" the required time separator whatever the system settings
        ' are.
        If DateTime.TryParseExact(DatumTXT.Text & " " & ZeitTXT.Text, formate, New CultureInfo("de-DE"), DateTimeStyles.None, d) Then
            fv = ZeitTXT.Text
            Datum = DatumTXT.Text
            Me.Close()
        Else
            MessageBox.Show("Eingaben überprüfen!")
        End If

    End Sub

    Private Sub Uhrzeit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
