Namespace My
    Partial Friend Class MyApplication
        ' What a VB WinForms project's application settings set here: visual styles on (OnInitialize
        ' calls Application.EnableVisualStyles); Mono draws ListView groups only with them.
        Public Sub New()
            Me.EnableVisualStyles = True
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Einsatzstellenverwaltung.Funkruf
        End Sub
    End Class
End Namespace
