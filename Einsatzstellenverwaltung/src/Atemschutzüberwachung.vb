' Partial UserControl part that holds the control's state: printing text and line count, a save
' mode, an OleDb connection and command created with the control, and two update flags. The
' constructor builds the designer UI.
Imports System.Data.OleDb
Partial Public Class Atemschutzüberwachung
    Inherits System.Windows.Forms.UserControl

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Private zuDruckenRTB As String = Nothing
    Private zeilen As Integer = 0
    Private speichernmodus As String = Nothing

    Private con As New OleDbConnection
    Private cmd As New OleDbCommand

    Private Update_aktiv As Boolean = True


    Private ignoriertes_Update As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base class dispose even if disposing the component container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
