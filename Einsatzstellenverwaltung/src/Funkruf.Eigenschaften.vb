Imports System.Data.OleDb

Partial Public Class Funkruf
    Inherits Form

    ''' <summary>
    ''' Interface um die IP der Datenbank weiterzugeben
    ''' </summary>
    Public Property DB_IP As String
        Get
            Return _DB_IP
        End Get
        Private Set(value As String)
            _DB_IP = value
        End Set
    End Property

    ''' <summary>
    ''' Interface um die Userliste weiterzugeben
    ''' </summary>
    Public Shared Property Userliste() As List(Of String)
        Get
            ' Returns the stored list itself, not a copy, so a caller that adds or removes entries
            ' changes it for every window.
            Return _userliste
        End Get
        Private Set(value As List(Of String))
            _userliste = value
        End Set
    End Property
    ''' <summary>
    ''' Interface um den Pfad zur Datenbank weiterzugeben
    ''' </summary>
    Public Property DB_Path As String
        Get
            Return _DB_Path
        End Get
        Private Set(value As String)
            _DB_Path = value
        End Set
    End Property
    ''' <summary>
    ''' Interface um das Passwort zur weiterzugeben
    ''' </summary>
    Public Property DB_Password As String
        Get
            Return _DB_Password
        End Get
        Private Set(value As String)
            _DB_Password = value
        End Set
    End Property
    ''' <summary>
    ''' Interface um die aktuelle Einsatz_db zur weiterzugeben
    ''' </summary>
    Public Property DB_Einsatz As String
        Get
            Return _DB_Einsatz
        End Get
        Private Set(value As String)
            _DB_Einsatz = value
        End Set
    End Property
    ''' <summary>
    ''' String welcher für die Verbindung zur Datenbanken genutzt wird
    ''' </summary>
    Public Shared Property con_text() As String
        Get
            Return _con_text
        End Get
        Private Set(value As String)
            _con_text = value
        End Set
    End Property

End Class
