' Sets up a user control that gives each instance one OleDb connection and command, an empty ID
' string and a string flag starting at "0"; the constructor builds the designer layout.
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports DGV_gruppieren
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Windows.Forms

Partial Public Class Meldung
    Inherits System.Windows.Forms.UserControl

    'Wird vom Windows Form-Designer benötigt.

    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim Meldung_ID As String = ""
    Dim durchschlag As String = "0"

    ''' <summary>
    ''' InitializeComponent creates the designer-defined child controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, base disposal still runs even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
