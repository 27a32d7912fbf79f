Partial Public Class Funkruf
    ''' <summary>Event update_DB_Pfad: the database path (con_text) has changed.</summary>
    Public Delegate Sub update_DB_PfadEventHandler()
End Class
