Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports ESV1
Imports SystemFunction
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Meldung
    Inherits System.Windows.Forms.UserControl

    'Component-Designer erforderlich.
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls, and WithEvents lets methods
    ''' in any part of this partial class attach to their events with Handles clauses; those
    ''' handlers attach when a control is assigned to the field, and each field stays Nothing until
    ''' then.
    ''' </summary>
    Friend WithEvents Vermerke_LBL As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Quittung_LBL As System.Windows.Forms.Label
    Friend WithEvents Quittung_Zeichen_LBL As System.Windows.Forms.Label
    Friend WithEvents Quittung_Uhrzeit_LBL As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ListViewItem can belong to only one ListView at a time, so an item must be removed from
    ''' one of these two lists, or cloned, before it is added to the other.
    ''' </summary>
    Friend WithEvents zugeteilt_LV As System.Windows.Forms.ListView
    Friend WithEvents verfügbar_LV As System.Windows.Forms.ListView
    Friend WithEvents verschiebenrechts_BTN As System.Windows.Forms.Button
    Friend WithEvents verschiebenlinks_BTN As System.Windows.Forms.Button
    Friend WithEvents verfügbar_LBL As System.Windows.Forms.Label
    Friend WithEvents zugeteilt_LBL As System.Windows.Forms.Label
    Friend WithEvents Zahl_13_LBL As System.Windows.Forms.Label
    Friend WithEvents Vorrangstufe_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Anschrift_TXT As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Funkruf_txt is a ComboBox, so besides Text it carries Items and a selection.
    ''' </summary>
    Friend WithEvents Funkruf_txt As System.Windows.Forms.ComboBox
    Friend WithEvents Spruchkopf_TXT As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A ColumnHeader can sit in only one ListView's Columns collection, so each list needs its own
    ''' header object, such as Funktion and Funktion1.
    ''' </summary>
    Friend WithEvents Funktion As System.Windows.Forms.ColumnHeader
    Friend WithEvents Funktion1 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Controls placed inside a Panel are its children, so hiding or disabling Weitergabe_an_PNL
    ''' hides or disables everything in it at once.
    ''' </summary>
    Friend WithEvents Weitergabe_an_PNL As System.Windows.Forms.Panel
    Friend WithEvents Sichter_LBL As System.Windows.Forms.Label
    ''' <summary>
    ''' Power Packs line and rectangle shapes are not controls and are drawn only inside a
    ''' ShapeContainer, so the LineShape fields and Main_SHP belong to ShapeContainer1.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape19 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape18 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape17 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape16 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape15 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape14 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Main_SHP As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' Click also fires when code calls PerformClick, so handlers on these buttons can run without
    ''' a user pressing them.
    ''' </summary>
    Friend WithEvents Meldung_Drucken_BTN As System.Windows.Forms.Button
    Friend WithEvents Felder_leeren_BTN As System.Windows.Forms.Button
    Friend WithEvents Meldungen_LV As System.Windows.Forms.ListView
    Friend WithEvents Uhrzeit_CH As System.Windows.Forms.ColumnHeader
    Friend WithEvents Meldung_CH As System.Windows.Forms.ColumnHeader
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents neu_BTN As System.Windows.Forms.Button
    ''' <summary>
    ''' CheckedChanged fires both on a user click and when code sets Checked, so any handler on
    ''' gelesen_CB also runs when the value is changed from code.
    ''' </summary>
    Friend WithEvents gelesen_CB As System.Windows.Forms.CheckBox
    Friend WithEvents senden_btn As System.Windows.Forms.Button
    ''' <summary>
    ''' A PrintDocument produces output only through its PrintPage event, which is why it is
    ''' declared WithEvents.
    ''' </summary>
    Friend WithEvents PrintDocument1 As Drawing.Printing.PrintDocument
    Friend WithEvents Übernehmen_BTN As Windows.Forms.Button
    ''' <summary>
    ''' An OleDbDataReader reads forward only, and while it is open its connection cannot run
    ''' another command; as a field it outlives the method that opens it, so it must be closed
    ''' before that connection is used again.
    ''' </summary>
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Dim at class level makes these fields Private to Meldung, so they are shared by all parts of
    ''' this partial class and by nothing outside it.
    ''' </summary>
    Dim Modus As String
    ''' <summary>
    ''' Unassigned String fields hold Nothing rather than an empty string; the &amp; operator treats
    ''' Nothing as empty, but calling a member such as Length on it throws a NullReferenceException.
    ''' </summary>
    Dim Aufnahmevermerk As String
    Dim Beförderungsvermerk As String
    Dim zuDruckenRTB As String
    ''' <summary>
    ''' nummer starts at 0; as an Integer it holds values up to 2,147,483,647, and adding past that
    ''' throws an OverflowException unless overflow checks are turned off.
    ''' </summary>
    Dim nummer As Integer
End Class
