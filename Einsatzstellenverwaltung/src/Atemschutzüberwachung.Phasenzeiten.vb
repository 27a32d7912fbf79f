' Adds three private String fields to the partial Atemschutzüberwachung user control, so each time
' value is stored as text, not as a date or time type.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Runtime.Remoting.Messaging
Imports System.Deployment.Application
Imports System.Text.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Atemschutzüberwachung
    Inherits System.Windows.Forms.UserControl

    ' Für die Datenbank

    Dim Anfangzeit As String
    Dim Zielzeit As String
    Dim Rückmarschzeit As String

End Class
