''' <summary>
''' Plain data holder for one Alarmweg: Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext and a
''' list of IDs.
''' </summary>
Public Class Alarmweg
    Property IDs As List(Of String)
    Property Anbieter As String
    Property Bezeichnung As String
    Property APIKey As String
    Property LizenzID As String
    Property Alarmtext As String

    ''' <summary>
    ''' Every property, including IDs, stays Nothing until assigned.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(IDs As List(Of String), Anbieter As String, Bezeichnung As String, APIKey As String, LizenzID As String, Alarmtext As String)
        Me.IDs = IDs
        Me.Anbieter = Anbieter
        Me.Bezeichnung = Bezeichnung
        Me.APIKey = APIKey
        Me.LizenzID = LizenzID
        Me.Alarmtext = Alarmtext
    End Sub

End Class
