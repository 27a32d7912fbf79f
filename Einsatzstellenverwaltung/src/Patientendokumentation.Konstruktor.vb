' Declares the fields that the rest of this user control shares (an OLE DB connection and command,
' mode and update flags, a consumed-material list, print column settings and a font), along with
' its constructor and disposal.
Imports System.Data.OleDb

Partial Public Class Patientendokumentation
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer

    Private con As New OleDbConnection

    Private cmd As New OleDbCommand

    Private Modus As String = ""
    Private Geschlecht As String = ""
    Private Update_aktiv As Boolean = True
    Private ignoriertes_Update As Boolean = False

    Private UHS_ID As String = ""

    Private pat_verbrauch As New List(Of verbrauchtes_Material)
    Private zudruckenRTB_newpage As Boolean = True

    ''' <summary>
    ''' VB array bounds are inclusive, so (4) gives five slots, indices 0 to 4.
    ''' </summary>
    Private m_arColsWidth(4) As Integer
    Private m_arHeaderText(4) As String
    Private schrift As New Font("Arial", 12)

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base control is disposed even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
