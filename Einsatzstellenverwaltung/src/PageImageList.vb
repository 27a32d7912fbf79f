''' <summary>
''' Holds Image objects as a List(Of Image), adding no members of its own.
''' </summary>
Class PageImageList
    Inherits List(Of Image)
End Class
