' Declares static state shared by every instance of the form: a private string list and text, two
' public flags, the public status_5 string map and a private flag, each starting empty or False.
Partial Public Class Funkruf
    Inherits Form

    Private Shared _userliste As New List(Of String)
    Private Shared _con_text As String = ""
    Public Shared ErsterAbrufErfolgt As Boolean = False
    Public Shared ExterneAlarmierungenVerfügbar As Boolean = False
    Public Shared status_5 As New Dictionary(Of String, String)
    Private Shared Meldung_Servererror_open As Boolean = False
#Region "untershciedliche verschiedene kleinere Funktionen"
#End Region
End Class
