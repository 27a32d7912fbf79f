' Adds a public printed flag, initially False, to the nested verbrauchtes_Material class.
Partial Public Class Betroffenendokumentation
    Inherits System.Windows.Forms.UserControl

    Partial Public Class verbrauchtes_Material

        Public printed As Boolean = False

    End Class

End Class
