Partial Public Class Funkruf
    Inherits System.Windows.Forms.Form
End Class
