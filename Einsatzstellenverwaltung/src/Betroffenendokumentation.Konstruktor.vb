' Declares the shared state of a Windows Forms user control: an OleDb connection and command, two
' update flags, a material list, print counters, column layout arrays and a font, plus its
' constructor and disposal.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Text.Json

Partial Public Class Betroffenendokumentation
    Inherits System.Windows.Forms.UserControl

    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Private Update_aktiv As Boolean = True
    Private ignoriertes_Update As Boolean = False

    Dim betr_verbrauch As New List(Of verbrauchtes_Material)


    'Für den Druck des Rapportes
    Dim zudruckenRow As Integer = 0
    Dim m_intRowsToPrint As Integer = 0

    ''' <summary>
    ''' In Visual Basic the bound 4 gives five elements, indices 0 to 4.
    ''' </summary>
    Private m_arColsWidth(4) As Int32
    Private m_arHeaderText(4) As String

    Dim schrift As Font = New Font("Arial", 12)

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so the base control is disposed even if disposing the component list
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
