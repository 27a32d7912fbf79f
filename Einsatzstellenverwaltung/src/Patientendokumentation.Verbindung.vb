' Sets con's connection string from Funkruf.con_text and binds cmd to con, so commands run over
' it.
Partial Public Class Patientendokumentation
    Inherits System.Windows.Forms.UserControl

    Private Sub db_connection()
        Me.con.ConnectionString = Funkruf.con_text
        Me.cmd.Connection = Me.con
    End Sub
End Class
