Imports System.Data.OleDb
Imports ESV1.Core
Imports System.Data.SqlClient
Imports System.Text.Json
Imports System.IO.Ports


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Einsatzübersicht
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The grid, button, menu items, check boxes and columns below are declared WithEvents, so any
    ''' method with a Handles clause on one of them is attached when the designer assigns the
    ''' instance, and replacing the instance at run time moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents Einsatzübersicht_druck_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Drucken_BTN As System.Windows.Forms.Button
    Friend WithEvents WeckerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FMSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FMS_JaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FMS_NeinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FMS_FragenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Nur_FZ_über2_CB As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' BindingSource between a data source and its bound controls; changing its DataSource rebinds
    ''' every control attached to it without touching the controls themselves.
    ''' </summary>
    Friend WithEvents BindingSource_Fahrzeuge As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Three column sets follow, prefixed L, O and A. The L and O sets have seven columns each,
    ''' while the A set adds COL_A_Ende as an eighth, so code that addresses columns by index must
    ''' not assume the sets line up after the Anfang column.
    ''' </summary>
    Friend WithEvents COL_L_Nr As DataGridViewTextBoxColumn
    Friend WithEvents COL_L_Einsatzort As DataGridViewTextBoxColumn
    Friend WithEvents COL_L_Priorität As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend WithEvents COL_L_Aufgabe As DataGridViewTextBoxColumn
    Friend WithEvents COL_L_Fahrzeuge As DataGridViewTextBoxColumn
    Friend WithEvents COL_L_Anfang As DataGridViewTextBoxColumn
    Friend WithEvents Col_o_NR As DataGridViewTextBoxColumn
    Friend WithEvents col_O_Einsatzort As DataGridViewTextBoxColumn
    Friend WithEvents COL_O_Proirität As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents COL_O_Aufgabe As DataGridViewTextBoxColumn
    Friend WithEvents COL_O_Fahrzeuge As DataGridViewTextBoxColumn
    Friend WithEvents Col_O_Anfang As DataGridViewTextBoxColumn
    Friend WithEvents COL_A_NR As DataGridViewTextBoxColumn
    Friend WithEvents COL_A_Einsatzort As DataGridViewTextBoxColumn
    Friend WithEvents COL_A_Priorität As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents COL_A_Aufgabe As DataGridViewTextBoxColumn
    Friend WithEvents COL_A_Fahrzeuge As DataGridViewTextBoxColumn
    Friend WithEvents COL_A_Anfang As DataGridViewTextBoxColumn
    Friend WithEvents COL_A_Ende As DataGridViewTextBoxColumn
    ''' <summary>
    ''' These generically numbered columns and the two Alarmstichwort columns have no set prefix, so
    ''' the grid each one belongs to can only be found from the designer's column assignments, not
    ''' from these names.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents Alarmstichwort As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents Alarmstichwort_ As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents FZ_Status_6 As CheckBox
    Friend WithEvents Fahrzeugfilter_CB As AutoCompleteComboBox.SuggestComboBox
    Friend WithEvents RückmeldungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlarmUnitsButton As System.Windows.Forms.Button
    Friend WithEvents AlarmAusSchnittstelle_BTN As Button
    ''' <summary>
    ''' Declared WithEvents, so its events reach handlers through Handles clauses and not through
    ''' AddHandler calls.
    ''' </summary>
    Friend WithEvents Schnittstelle_Timer As Timer

    ''' <summary>
    ''' Held at class level rather than locally, so an open reader outlives the method that opened
    ''' it and keeps its OleDb connection busy until Close is called on it.
    ''' </summary>
    Private reader As OleDbDataReader
    ''' <summary>
    ''' One adapter is shared across calls, so whatever SelectCommand was last assigned is reused by
    ''' the next Fill unless it is replaced first.
    ''' </summary>
    Private da_DGV As OleDbDataAdapter


    ''' <summary>
    ''' Starts as Nothing, not an empty string, so any check made before its first assignment has to
    ''' handle Nothing.
    ''' </summary>
    Private tempEinsatz As String

End Class
