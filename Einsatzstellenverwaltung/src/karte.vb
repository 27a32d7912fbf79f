' Declares the fields of a Windows Forms user control that shows a GMap.NET map, plus the state
' its code shares. The control fields are held WithEvents, and the variables region holds the
' current and last map marker, two OLE DB data readers, drawing colours, a radius and a
' description. A shared change flag and a native message-queue import complete the declarations.
Option Explicit On
Imports System.ComponentModel

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports GMap.NET.MapProviders
Imports Newtonsoft.Json
Imports Einsatzstellenverwaltung.Karten

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class karte
    Inherits System.Windows.Forms.UserControl

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with a Handles clause on these fields receive the controls'
    ''' events, and assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents TaktischesZeichenLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeheZuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerschiebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TP_Schadenskonten As System.Windows.Forms.TabPage
    Friend WithEvents Schadenskonten_BTN As System.Windows.Forms.RadioButton
    Friend WithEvents Schadenskonto_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Abstand_GB As System.Windows.Forms.GroupBox
    Friend WithEvents LBL_Abstand_Abstand As System.Windows.Forms.Label
    Friend WithEvents LB_Abstand As System.Windows.Forms.ListBox
    Friend WithEvents BTN_Abstand_Punkt_setzen As System.Windows.Forms.CheckBox
    Friend WithEvents LBL_Abstand_Abstand_TXT As System.Windows.Forms.Label
    Friend WithEvents TP_Werkzeuge As System.Windows.Forms.TabPage
    Friend WithEvents GB_Polygon As System.Windows.Forms.GroupBox
    Friend WithEvents BTN_Polygon_Punkt_setzen As System.Windows.Forms.CheckBox
    Friend WithEvents Werkzeuge_BTN As System.Windows.Forms.RadioButton
    Friend WithEvents LV_Kreis As System.Windows.Forms.ListView
    Friend WithEvents Schadenskonto_ENR_col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BTN_Kreis_Löschen As System.Windows.Forms.Button
    Friend WithEvents BTN_Polygon_Löschen As System.Windows.Forms.Button
    Friend WithEvents BTN_Abstand_Löschen As System.Windows.Forms.Button
    Friend WithEvents BTN_Radius As System.Windows.Forms.CheckBox
    Friend WithEvents LV_Polygon As System.Windows.Forms.ListView
    Friend WithEvents GB_Kreis As System.Windows.Forms.GroupBox
    Friend WithEvents GPS_Tracker_GB As System.Windows.Forms.GroupBox
    Friend WithEvents GPS_Tracker_CB As System.Windows.Forms.ComboBox
    Friend WithEvents GPS_Tracker_Datei_wählen_BTN As System.Windows.Forms.Button
    Friend WithEvents GPS_Tracker_OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GPS_tracker_löschen_BTN As System.Windows.Forms.Button
    Friend WithEvents GPS_Tracker_LV As System.Windows.Forms.ListView
    Friend WithEvents CBX_Gitter As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Linie_löschen_BTN As System.Windows.Forms.Button
    Friend WithEvents BTN_Linie As System.Windows.Forms.CheckBox
    Friend WithEvents LV_Linie As System.Windows.Forms.ListView
    Friend WithEvents chk_Linien As CheckBox
    Friend WithEvents cboMapStyle As ComboBox
    Friend WithEvents gbMapStyle As GroupBox

#Region "Variablen"
    ''' <summary>
    ''' PointLatLng is a GMap.NET latitude/longitude value, so this field is a value and never
    ''' Nothing.
    ''' </summary>
    Private point As PointLatLng
    ''' <summary>
    ''' An open OleDbDataReader is forward-only and keeps its connection busy until it is closed, so
    ''' each of the two reader fields must be closed when it is done with.
    ''' </summary>
    Private reader As System.Data.OleDb.OleDbDataReader
    Private reader2 As System.Data.OleDb.OleDbDataReader

    Private currentmarker As GMapMarker
    Private lastmarker As GMapMarker
    ''' <summary>
    ''' Shared, so one flag is read and written by every instance of the control and by any code
    ''' that can reach the class.
    ''' </summary>
    Public Shared Status_changed As Boolean

    ''' <summary>
    ''' Pen and SolidBrush are disposable GDI+ objects, so one held in these fields keeps its native
    ''' resource until it is disposed.
    ''' </summary>
    Private _Forecolor As Pen
    Private _Backcolor As SolidBrush
    Private _Radius As Integer
    Private _Beschreibung As String

    Private move_x As Integer
    Private move_y As Integer

    ''' <summary>
    ''' PeekMessage looks at the calling thread's message queue for a message in the range msgMin to
    ''' msgMax for the given window and copies any match into msg. It returns True when one is
    ''' found, and remove decides whether that message is taken off the queue. HandleRef keeps the
    ''' window's owner alive for the whole call.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Auto)>
    Private Shared Function PeekMessage(<[In], Out> ByRef msg As MSG, hwnd As HandleRef, msgMin As Integer, msgMax As Integer, remove As Integer) As Boolean
    End Function
#End Region

End Class
