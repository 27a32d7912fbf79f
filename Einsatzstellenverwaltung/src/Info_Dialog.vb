Public Class Info_Dialog

    ''' <summary>
    ''' Stays 0 until Shown, so ticks from the already enabled timer do nothing before then.
    ''' </summary>
    Dim Zeit As Integer

    'Lädt das Info-Form und schreibt die Nachricht in das Label
    Sub New(Info As String, Hintergrundfarbe As Color)

        InitializeComponent()

        Info_LBL.Text = Info

        ' The passed colour sets the text, not the background.
        Info_LBL.ForeColor = Hintergrundfarbe


        Using G As Graphics = Graphics.FromHwnd(Handle)

            'Die Länge der Zeichenfolge in Pixel messen
            Dim SIZE As Size
            Using MessFont As New Font("Microsoft Sans Serife", 12, FontStyle.Bold)
                SIZE = G.MeasureString(Info, MessFont).ToSize()
            End Using


            'Das Form an die Länge der Meldung anpassen

            Width = SIZE.Width + 50

            ' Text measuring 300 x 20 gives a 350 x 70 form.
            Height = SIZE.Height + 50

        End Using

    End Sub


    'Form soll nach Ablauf der Zeit wieder geschlossen werden
    Private Sub Uhrzeittimer_Tick(sender As Object, e As EventArgs) Handles timer.Tick


        'Zeitzähler verringern, bis 0 erreicht ist
        If Zeit > 0 Then

            Zeit -= 1


            'Form schließen, wenn die Null erreicht wurde
            If Zeit = 0 Then

                Close()

            End If

        End If

    End Sub


    'Form anklicken um es zu schließen
    Private Sub Info_LBL_Click(sender As Object, e As EventArgs) Handles Info_LBL.Click

        Close()

    End Sub


    'Dialog 2 Sekunden zeigen
    Private Sub Info_Dialog_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        TopMost = True

        ' With the 1000 ms interval, two ticks pass before closing, which is about two seconds.
        Zeit = 2
        timer.Enabled = True

        timer.Start()

    End Sub

End Class
