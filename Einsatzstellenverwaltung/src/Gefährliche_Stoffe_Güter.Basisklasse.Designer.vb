Partial Class Gefährliche_Stoffe_Güter
    Inherits System.Windows.Forms.Form

End Class
