Imports System.Windows.Forms

''' <summary>
''' Dialog for editing a keyword's label and free text: the caller sets Bezeichnung and Freitext
''' before showing it and reads them back afterwards, and they change only when both fields are
''' filled and confirmed.
''' </summary>
Public Class Lagemeldung_Stichwortbearbeitung

    Private _Freitext As String = "" 'Freitext aus der Stichwort Tabelle
    Private _Bezeichnung As String = ""

    Public Property Freitext As String
        Get
            Return _Freitext
        End Get
        Set(ByVal value As String)
            _Freitext = value
        End Set
    End Property

    Public Property Bezeichnung As String
        Get
            Return _Bezeichnung
        End Get
        Set(ByVal Value As String)
            _Bezeichnung = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning Stichwort_TXT.Text here raises TextChanged, so braced placeholders in the loaded
    ''' text are formatted straight away.
    ''' </summary>
    Private Sub Lagemeldung_Stichwortbearbeitung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Stichwort_TXT.Text = Freitext
        Stichwort_bezeichnung_TXT.Text = Bezeichnung

    End Sub

    Private Sub Einfügen_BTN_Click(sender As Object, e As EventArgs) Handles Einfügen_BTN.Click
        Dim Freitext As String = ""

        ' Any other choice leaves Freitext empty, so the current selection is replaced by nothing.
        Select Case Auswahl_CB.Text

            Case "Freitext"
                ' If the input box is cancelled it returns an empty string, which inserts "{}".
                Freitext = "{" & InputBox("Bitte Freitext eingeben") & "}"

            Case "Verletzte"
                Freitext = "{Wie viele Verletzte gibt es?}"

            Case "Vermisste"
                Freitext = "{Wie viele Vermisste gibt es?}"

            Case "Tote"
                Freitext = "{Wie viele Tote gibt es?}"

        End Select

        ' Replaces the selection, or inserts at the caret, which fires TextChanged to reformat the
        ' whole text.
        Stichwort_TXT.SelectedText = Freitext

    End Sub

    Private Sub Stichwort_TXT_TextChanged(sender As Object, e As EventArgs) Handles Stichwort_TXT.TextChanged
        ' Text and caret position are saved first, because the rebuild below clears the box and
        ' AppendText moves the caret to the end.
        Dim txt As String = Stichwort_TXT.Text
        Dim start As Integer = Stichwort_TXT.SelectionStart

        ' Mono's RichTextBox raises TextChanged for every AppendText below, which would rebuild the text without end.
        RemoveHandler Stichwort_TXT.TextChanged, AddressOf Stichwort_TXT_TextChanged
        Stichwort_TXT.Text = String.Empty
        ' The bold font is set just after each '{' and reset to regular just before each '}', so
        ' for "a{b}c" the switches fall on either side of 'b'.
        For i = 0 To txt.Length - 1
            If txt(i) <> "{" AndAlso txt(i) <> "}" Then
                Stichwort_TXT.AppendText(txt(i).ToString())
            Else
                If txt(i) = "{" Then
                    Stichwort_TXT.AppendText("{")
                    Stichwort_TXT.SelectionFont = New Drawing.Font(Stichwort_TXT.Font, Drawing.FontStyle.Bold)
                ElseIf txt(i) = "}" Then
                    Stichwort_TXT.SelectionFont = New Drawing.Font(Stichwort_TXT.Font, Drawing.FontStyle.Regular)
                    Stichwort_TXT.AppendText("}")
                End If
            End If
        Next
        AddHandler Stichwort_TXT.TextChanged, AddressOf Stichwort_TXT_TextChanged
        ' Restores the caret saved before the rebuild.
        Stichwort_TXT.SelectionStart = start
    End Sub

    Private Sub abbrechen_BTN_Click(sender As Object, e As EventArgs) Handles abbrechen_BTN.Click
        ' Closing here leaves Bezeichnung and Freitext as they were loaded.
        Me.Close()
    End Sub

    Private Sub übernehmen_BTN_Click(sender As Object, e As EventArgs) Handles übernehmen_BTN.Click
        ' If either field is empty, a red, non-modal hint is shown and the dialog stays open with
        ' its properties unchanged.
        If Stichwort_bezeichnung_TXT.Text = "" Or Stichwort_TXT.Text = "" Then
            Dim FAIL As New Info_Dialog("Eingaben überprüfen", System.Drawing.Color.Red)
            FAIL.Show()
        Else
            Bezeichnung = Stichwort_bezeichnung_TXT.Text
            Freitext = Stichwort_TXT.Text
            Me.Close()

        End If

    End Sub
End Class
