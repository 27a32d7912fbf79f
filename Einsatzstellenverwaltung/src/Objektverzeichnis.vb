' Declares the designer-held parts of a user control for browsing an object directory: a list view
' with columns for ID, number, type, name, place and latitude/longitude, combo boxes and a
' checkbox for filtering, text boxes for coordinates and a second phone number, buttons for files
' and tactical symbols, and geocoding menu items. Each control is declared WithEvents, so methods
' of the class can bind to its events through Handles clauses. A database reader and a few working
' values are kept as class-level state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Objektverzeichnis
    Inherits System.Windows.Forms.UserControl

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Telefon2_TXT As TextBox
    Friend WithEvents Label53 As Label


    Friend WithEvents Objekt_LV As ListView
    Friend WithEvents Objekt_ID As ColumnHeader
    Friend WithEvents Objekt_Art As ColumnHeader
    Friend WithEvents Objekt_Name As ColumnHeader
    Friend WithEvents Ort As ColumnHeader
    Friend WithEvents Objektart_CB As ComboBox
    Friend WithEvents Filter_GB As GroupBox
    Friend WithEvents Filter_Art_CB As ComboBox
    Friend WithEvents Filter_Objekt_CB As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents aktueller_Filter_LBL As Label
    Friend WithEvents Dateien_PNL As Panel
    Friend WithEvents Objekt_NR As ColumnHeader
    Friend WithEvents GeocodingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AktuellesObjektToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlleObjekteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÜberprüfungAllerObjekteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lbl_geocode_warning As Label
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents Koordinaten_GB As GroupBox
    Friend WithEvents Lng_TXT As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents Lat_TXT As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents Koordinate_CMS As ContextMenuStrip
    Friend WithEvents AufKoordinateWartenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Datei_hinzufügen_BTN As Button
    Friend WithEvents Datei_löschen_BTN As Button
    Friend WithEvents Lat As ColumnHeader
    Friend WithEvents lng As ColumnHeader
    Friend WithEvents Taktische_Zeichen_BTN As Button
    Friend WithEvents Filter_Notunterkunft_LBL As Label
    Friend WithEvents Filter_Notunterkunft_CB As CheckBox
    Friend WithEvents Label52 As Label
    ''' <summary>
    ''' Dim at class level makes these fields Private, so only code inside this class, including its
    ''' other partial declarations, can reach them.
    ''' </summary>
    Dim reader As Data.OleDb.OleDbDataReader
    Dim ID As String
    Dim zuDruckenRTB As String
    Dim nummer As Integer
End Class
