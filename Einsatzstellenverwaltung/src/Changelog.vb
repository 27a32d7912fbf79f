''' <summary>
''' Declares a public Changelog class that has no members.
''' </summary>
Public Class Changelog

End Class
