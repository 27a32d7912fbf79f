' Replaces OleDbException, OleDbErrorCollection, OleDbError and OleDbSchemaGuid of the Access
' engine's OleDb provider (Microsoft.ACE.OLEDB.12.0), whose work SQLite does here through
' Mono.Data.Sqlite. Every error of the engine reaches the program as OleDbException.
Namespace Global.System.Data.OleDb

    Public Class OleDbException
        Inherits Common.DbException

        Public ReadOnly Property Errors As OleDbErrorCollection

        Public Sub New(message As String, Optional inner As Exception = Nothing)
            MyBase.New(message, inner)
            Errors = New OleDbErrorCollection(New List(Of OleDbError) From {New OleDbError With {.Message = message}})
        End Sub
    End Class

    Public Class OleDbErrorCollection
        Inherits Collections.ObjectModel.ReadOnlyCollection(Of OleDbError)

        Friend Sub New(liste As IList(Of OleDbError))
            MyBase.New(liste)
        End Sub
    End Class

    Public Class OleDbError
        Public Property Message As String
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

End Namespace
