' Holds the shared state of the karte map UserControl: two OleDb connection and command pairs, a
' set of GMap overlays that each hold one group of map items, a measuring route, the startup path,
' and two drag flags. Field initializers run as each instance is created, and the constructor then
' builds the designer controls. On disposal, designer components are released before the base
' control.
Imports DGV_gruppieren
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Partial Public Class karte
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' not touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base disposal run even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

    Private con As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    Private con2 As New OleDb.OleDbConnection
    Private cmd2 As New OleDb.OleDbCommand
    ''' <summary>
    ''' Read once when the instance is created, so it is the application folder at startup.
    ''' </summary>
    Dim Startpfad As String = Application.StartupPath

    Private isDraggingMarker As Boolean = False


    Dim overlayTaktZeichen As New GMapOverlay("taktzeichen")
    Dim overlaySchadenskonten As New GMapOverlay("schaden")
    Dim overlayMarker As New GMapOverlay("marker")
    Dim overlayObjekte As New GMapOverlay("objekte")
    Dim overlayHydranten As New GMapOverlay("Hydranten")
    Dim overlayEinsätze As New GMapOverlay("Hydranten")


    Dim overlayUTM As New GMapOverlay("overlayUTM")
    Dim overlayPOI As New GMapOverlay("ovaerlayPOI")
    Dim overlayMessen As New GMapOverlay("overlayMessen")
    Dim overlayPolygon As New GMapOverlay("overlayPolygon")
    Dim overlayKreis As New GMapOverlay("overlayKreis")
    Dim overlayLinie As New GMapOverlay("overlayLinie")
    ''' <summary>
    ''' A route rather than an overlay; the shown code does not add it to any overlay.
    ''' </summary>
    Dim messroute As New GMapRoute("messroute")
    Dim overlayTaktZeichenObjekt As New GMapOverlay("ovaerlayTZ_Objekte")


    ''' <summary>
    ''' Ends with a backslash, so a file name can be appended directly.
    ''' </summary>
    Dim Taktzeichen_path As String = Application.StartupPath & "\zeichen\einheiten\"

    Dim dragmap As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before the control's designer parts are used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
