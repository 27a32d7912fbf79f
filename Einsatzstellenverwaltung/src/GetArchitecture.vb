''' <summary>Architecture of the running program, "x86" or "x64" (chooses download and update files).</summary>
Public Class GetArchitecture
    Public Shared Function GetAssemblyArchitecture() As String
        Return If(Environment.Is64BitProcess, "x64", "x86")
    End Function
End Class
