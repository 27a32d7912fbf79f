''' <summary>
''' Attaches a handler to the base class's Load event that has an empty body.
''' </summary>
Public Class GPS_Tracker

    Private Sub GPS_Tracker_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
