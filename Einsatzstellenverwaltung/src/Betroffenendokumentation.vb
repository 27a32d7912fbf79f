Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Betroffenendokumentation
    Inherits System.Windows.Forms.UserControl

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each field declared WithEvents here can be named in a Handles clause, and assigning a
    ''' different control to such a field moves those handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents Ende_txt As MaskedTextBox
    Friend WithEvents Ende_Datum_Zeit_LBL As Label
    Friend WithEvents Anfang_GB As GroupBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Geb_TXT As MaskedTextBox
    Friend WithEvents weiblich_Zahl_LBL As Label
    Friend WithEvents männlich_Zahl_LBL As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents GeschlUnbekannt As RadioButton
    Friend WithEvents vor_ort_Zahl_LBK As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Betroffenen_DGV As DataGridView
    Friend WithEvents Label19 As Label
    Friend WithEvents Sammelstelle_CB As ComboBox
    Friend WithEvents Mengeneinheit_CB As ComboBox
    Friend WithEvents Verbrauch_DGV As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents Mengeneinheit_CH As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents verbrauch_hinzufügen_BTN As Button
    Friend WithEvents Verbrauch_entf_BTN As Button
    Friend WithEvents unbekannt_Zahl_LBL As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Betr_Nr_PNL As Panel
    Friend WithEvents Nummer_unbekannt_RB As RadioButton
    Friend WithEvents Nummer_automatisch_RB As RadioButton
    Friend WithEvents Wecker_BTN As Button
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents Eingang As DataGridViewTextBoxColumn
    Friend WithEvents Ausgang As DataGridViewTextBoxColumn
    Friend WithEvents Geburtstag As DataGridViewTextBoxColumn
    Friend WithEvents Geschlecht As DataGridViewTextBoxColumn
    ''' <summary>
    ''' This control is a SuggestComboBox from the AutoCompleteComboBox namespace, not a standard
    ''' ComboBox, so its members may differ from the other combo boxes.
    ''' </summary>
    Friend WithEvents Transportfz_CB As AutoCompleteComboBox.SuggestComboBox
    Friend WithEvents Natioanlität_CB As ComboBox
    Friend WithEvents Statistik_Nationalität_PNL As Panel
    Friend WithEvents Statistik_Nationalität_schließen_BTN As Button
    Friend WithEvents Statistik_Nationalität_DGV As DataGridView
    Friend WithEvents Nationalität_Statistik_BTN As Button
    Friend WithEvents DataGridViewTextBoxColumn35 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As DataGridViewTextBoxColumn
    Friend WithEvents M As DataGridViewTextBoxColumn
    Friend WithEvents W As DataGridViewTextBoxColumn
    Friend WithEvents U As DataGridViewTextBoxColumn

    ''' <summary>
    ''' An OleDbConnection serves only one open OleDbDataReader at a time and stays busy until that
    ''' reader is closed. Because this reader is kept in a field, it has to be closed before its
    ''' connection runs another command.
    ''' </summary>
    Private reader As OleDbDataReader
    ''' <summary>
    ''' Dim at class level makes this field and the ones below Private to the class, and a String
    ''' field holds Nothing, not an empty string, until it is first assigned.
    ''' </summary>
    Dim Modus As String

    Dim gesperrt_id As String
    ''' <summary>
    ''' Holds False until it is assigned.
    ''' </summary>
    Dim gesperrt_status As Boolean
    Dim gesperrt_Name As String

    Dim BEMERKUNG_TEXT As String
    Dim VERBRAUCH_TEXT As String
    Dim BENÖTIGT_TEXT As String
    ''' <summary>
    ''' Starts at 0. Visual Basic checks integer overflow by default, so arithmetic that leaves the
    ''' Int32 range throws an OverflowException instead of wrapping.
    ''' </summary>
    Dim Nummer As Integer
    Dim BET_ID As String
    ''' <summary>
    ''' Both page dimensions are whole-number Integers that start at 0. Converting a fractional
    ''' value into them rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Dim m_intPageHeight As Integer
    Dim m_intPageWidth As Integer
End Class
