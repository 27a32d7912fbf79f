' Holds the fields, constructor and disposal of a user control that keeps OLE DB access objects,
' grid data holders and a red brush; Dispose frees the designer components and the brush before
' base cleanup.
Imports System.Data.OleDb
Imports ESV1.Core.Model
Partial Public Class Einsatzübersicht
    Inherits System.Windows.Forms.UserControl

    'Wird vom Windows Form-Designer benötigt.

    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private bs_DGV As New BindingSource()
    Private dt_DGV As New DataTable()
    Private ds_DGV As New DataSet()
    Private SchnittstellenButton_TickCounter As Integer = 0
    'Einstellungen dataGridView
    Dim dataAdapter_FZ As New OleDbDataAdapter()
    ''' <summary>
    ''' Includes every paint-part flag except Background, so painting with this value draws every
    ''' grid part but the background.
    ''' </summary>
    Private _NoBackPaintParts As DataGridViewPaintParts = DataGridViewPaintParts.All And Not DataGridViewPaintParts.Background
    Private _BackBrush As New SolidBrush(Color.Red)

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If disposing Then
                _BackBrush.Dispose()
            End If
        Finally
            ' Placed in Finally so base cleanup still runs if freeing the components or the brush
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
