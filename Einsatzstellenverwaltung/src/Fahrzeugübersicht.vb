Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Management
Imports System.Runtime.CompilerServices
Imports System.Security.Policy
Imports DGV_gruppieren
Imports ESV1.Core
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Fahrzeugübersicht
    Inherits System.Windows.Forms.UserControl

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on these Friend fields lets methods anywhere in the partial class attach handlers
    ''' with Handles clauses, and assigning a different control to a field moves those handlers to
    ''' the new instance automatically.
    ''' </summary>
    Friend WithEvents StandortToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripTextBox is hosted inside a menu rather than on the control surface, so text entry
    ''' happens directly within the dropdown it belongs to.
    ''' </summary>
    Friend WithEvents StandortändernTSTB As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BesatzungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FunksprücheMarkierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LagemeldungendungAufnehmenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VoranmeldungAufnehmenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ComboBox, Button, Label and the other unqualified control types resolve through a
    ''' project-level import of System.Windows.Forms, since none of the Imports at the top of the
    ''' file supply them.
    ''' </summary>
    Friend WithEvents CB_Gruppierung As ComboBox
    Friend WithEvents BTN_Gruppieren As Button
    Friend WithEvents FZ_TSM As MenuStrip
    Friend WithEvents FahrzeugeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlleBesatzungenLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlleStatus2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents NeuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÄndernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlleEintägeLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents mehrereAnlegenToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' One ToolTip component can serve many controls; its text is attached per control with
    ''' SetToolTip rather than stored on the controls themselves.
    ''' </summary>
    Friend WithEvents ToolTip_Funkruf As ToolTip
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Organisation_Typ_CB As ComboBox
    Friend WithEvents FZ_bearbeitung2_PNL As Panel
    ''' <summary>
    ''' A ColumnHeader declared here shows nothing until it is added to a ListView's Columns
    ''' collection; Alarmadresse, id and Alarmweg below work the same way.
    ''' </summary>
    Friend WithEvents Haupt_Orga As ColumnHeader
    Friend WithEvents WeckerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FMSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FMS_JaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FMS_NeinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FMS_FragenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FMS_GB As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FMS_TXT As System.Windows.Forms.TextBox
    Friend WithEvents FMS_Auswerten_CB As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The Global prefix makes the type resolve from the root namespace instead of relative to the
    ''' enclosing Einsatzstellenverwaltung namespace, which would otherwise be searched first.
    ''' </summary>
    Friend WithEvents Funkruf_CB As Global.Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox
    Friend WithEvents RückmeldungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Alarmadressen_LV As System.Windows.Forms.ListView
    Friend WithEvents Alarmadresse As System.Windows.Forms.ColumnHeader
    Friend WithEvents id As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Bearbeitung_Button_PNL As System.Windows.Forms.Panel
    ''' <summary>
    ''' PageSetupDialog only edits existing settings, so it needs a Document, PageSettings or
    ''' PrinterSettings assigned before ShowDialog, or the call throws.
    ''' </summary>
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents Fahrzeug_PNL As Panel
    Friend WithEvents Alarmweg As System.Windows.Forms.ColumnHeader

    '----------------- SECTION Declarations

    Dim reader As OleDbDataReader

    ''' <summary>
    ''' This field is Private, unlike the Friend controls above, and its declaration creates no
    ''' instance, so it stays Nothing until some method in this class assigns a comparer to it.
    ''' </summary>
    Private cmpFileListViewComparer As ListViewComparer

End Class
