''' <summary>
''' Titles the window with the module name and shows that module's control from Funkruf.
''' </summary>
Public Class Modulaufruf
    Sub New(ByVal strModul As String)
        InitializeComponent()
        Me.Text = strModul
        If strModul <> "Lagekarte" Then
            Me.Controls.Add(Funkruf.get_Usercontrol(strModul))
        Else
            Me.Controls.Add(Funkruf.get_lagekarte)
        End If
    End Sub

End Class
