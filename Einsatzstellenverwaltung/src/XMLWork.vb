''' <summary>
''' Reader of Code128.xml as BarcodeDrucken calls it (XMLWork.XML_Lesen); a Class, not a Module, so
''' that unqualified XML_Lesen stays XML_Verarbeitung's.
''' </summary>
Public Class XMLWork
    Public Shared Function XML_Lesen(Datei As String, xpath As String) As String
        Return XML_Verarbeitung.XML_Lesen(Datei, xpath)
    End Function
End Class
