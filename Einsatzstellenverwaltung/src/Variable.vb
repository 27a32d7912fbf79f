''' <summary>
''' Program-wide shared string Einsatz_aktuell, Nothing until some code assigns it.
''' </summary>
Module Variable
    Public Einsatz_aktuell As String = Nothing
End Module
