''' <summary>
''' Displays a status message and a progress value: each property setter stores the value in its
''' backing field and immediately pushes it to Label1 or ProgressBar1, keeping getter and control in
''' step.
''' </summary>
Public Class Progress
    Private _meldung As String
    Public Property meldung() As String
        Get
            Return _meldung
        End Get
        Set(ByVal value As String)
            _meldung = value
            Label1.Text = value
        End Set
    End Property

    Private _progress As Integer
    Public Property progress() As Integer
        Get
            Return _progress
        End Get
        Set(ByVal value As Integer)
            _progress = value
            ProgressBar1.Value = value
        End Set
    End Property


End Class
