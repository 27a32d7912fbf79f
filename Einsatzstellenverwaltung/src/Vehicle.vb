''' <summary>
''' Holds a Funkruf string and an Alarmwege list that starts empty.
''' </summary>
Public Class Vehicle
    Public Sub New()
    End Sub

    Property Funkruf As String
    Property Alarmwege As New List(Of String)

End Class
