''' <summary>
''' Groups three nested data classes, each holding the settings for sending one alarm through a
''' different provider: credentials, a Bezeichnung, targets, vehicle data, an ENr, an AlarmwegID and
''' an Alarmtext_Schema. Nothing here sends or validates. Each class offers a full constructor that
''' stores its arguments as given, and an empty one that leaves properties for later assignment.
''' </summary>
Public Class Alarmierungen
    Public Class GroupAlarmAlarmierung
        ' API Documentation: https://developers.groupalarm.de/#group-alarm-v1-alarm

        Property APIKey As String
        Property OrgaID As String
        Property Bezeichnung As String
        Property LabelIDs As IList(Of String)
        Property Fahrzeuge As IList(Of String)
        ''' <summary>
        ''' Fahrzeuge holds plain strings while Vehicles holds Vehicle objects; the constructor sets
        ''' each separately, and nothing keeps them in step.
        ''' </summary>
        Property Vehicles As List(Of Vehicle)
        Property ENr As String
        Property AlarmwegID As String
        Property Alarmtext_Schema As String

        Public Sub New(APIKey As String, OrgaID As String, Bezeichnung As String, LabelIDs As IList(Of String), Fahrzeuge As IList(Of String), Vehicles As List(Of Vehicle), ENr As String, AlarmwegID As String, Alarmtext_Schema As String)
            Me.APIKey = APIKey
            Me.OrgaID = OrgaID
            Me.Bezeichnung = Bezeichnung
            ' List arguments are stored by reference, so later edits to the caller's lists show up
            ' here.
            Me.LabelIDs = LabelIDs
            Me.Fahrzeuge = Fahrzeuge
            Me.Vehicles = Vehicles
            Me.ENr = ENr
            Me.AlarmwegID = AlarmwegID
            Me.Alarmtext_Schema = Alarmtext_Schema
        End Sub

        ''' <summary>
        ''' Leaves every property Nothing, lists included, so LabelIDs or Vehicles need a Nothing
        ''' check before use.
        ''' </summary>
        Public Sub New()
        End Sub
    End Class

    Public Class DiveraAlarmierung
        ' API Documentation: https://www.divera247.com/api-doc/

        Property AccessKey As String
        Property Bezeichnung As String
        Property RICS As IList(Of String)
        Property Fahrzeuge As IList(Of String)
        Property Vehicles As List(Of Vehicle)
        Property ENr As String
        Property AlarmwegID As String
        Property Alarmtext_Schema As String


        Public Sub New(AccessKey As String, Bezeichnung As String, RICS As IList(Of String), Fahrzeuge As IList(Of String), Vehicles As List(Of Vehicle), ENr As String, AlarmwegID As String, Alarmtext_Schema As String)
            Me.AccessKey = AccessKey
            Me.Bezeichnung = Bezeichnung
            Me.RICS = RICS
            Me.Fahrzeuge = Fahrzeuge
            Me.Vehicles = Vehicles
            Me.ENr = ENr
            Me.AlarmwegID = AlarmwegID
            Me.Alarmtext_Schema = Alarmtext_Schema
        End Sub

        ''' <summary>
        ''' As above, all properties, including RICS, start as Nothing.
        ''' </summary>
        Public Sub New()
        End Sub
    End Class

    Public Class PoweralarmAlarmierung
        ' API Documentation: https://emergentec-pager.powerfolder.com/buy/public-api/

        Property APIKey As String
        Property Bezeichnung As String
        Property GroupShortname As String
        ''' <summary>
        ''' A single vehicle string, unlike the vehicle lists in the other two classes.
        ''' </summary>
        Property Fahrzeug As String
        ''' <summary>
        ''' Starts as an empty list only with the parameterless constructor; the full constructor
        ''' replaces it with whatever is passed, even Nothing.
        ''' </summary>
        Property Alarmwege As New List(Of String)

        Property ENr As String
        Property AlarmwegID As String
        Property Alarmtext_Schema As String


        Public Sub New(APIKey As String, Bezeichnung As String, GroupShortname As String, Fahrzeug As String, Alarmwege As List(Of String), ENr As String, AlarmwegID As String, Alarmtext_Schema As String)
            Me.APIKey = APIKey
            Me.Bezeichnung = Bezeichnung
            Me.GroupShortname = GroupShortname
            Me.Fahrzeug = Fahrzeug
            Me.Alarmwege = Alarmwege
            Me.ENr = ENr
            Me.AlarmwegID = AlarmwegID
            Me.Alarmtext_Schema = Alarmtext_Schema
        End Sub

        Public Sub New()
        End Sub
    End Class

End Class
