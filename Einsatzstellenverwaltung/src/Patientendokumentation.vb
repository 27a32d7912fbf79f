Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Patientendokumentation
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being declared WithEvents, each control here is hooked up automatically to any method with a
    ''' matching Handles clause when the field is assigned, and unhooked if the field is later
    ''' reassigned.
    ''' </summary>
    Friend WithEvents Verbrauch_PNL As Panel
    Friend WithEvents Pat_Bearbeitung_re_PNL As Panel
    Friend WithEvents Pat_Bearbeitung_li_PNL As Panel
    Friend WithEvents GeschlUnbekannt As RadioButton
    Friend WithEvents Patienten_DGV As DataGridView
    Friend WithEvents alle_Patienten_drucken_BTN As Button
    Friend WithEvents Ende_GB As GroupBox
    ''' <summary>
    ''' MaskedTextBox.Text may include the mask's literal and prompt characters, depending on
    ''' TextMaskFormat, so parsing a date or time from it depends on that setting and on
    ''' MaskCompleted.
    ''' </summary>
    Friend WithEvents Ende_txt As MaskedTextBox
    Friend WithEvents Ende_Datum_Zeit_LBL As Label
    Friend WithEvents Anfang_GB As GroupBox
    Friend WithEvents Geb_TXT As MaskedTextBox
    Friend WithEvents vor_ort_Zahl_LBK As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Verbrauch_DGV As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents Mengeneinheit_CB As ComboBox
    Friend WithEvents Mengeneinheit_CH As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents Verbrauch_entf_BTN As Button
    Friend WithEvents verbrauch_hinzufügen_BTN As Button
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents Sichtung As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents Eingang As DataGridViewTextBoxColumn
    Friend WithEvents Ausgang As DataGridViewTextBoxColumn
    Friend WithEvents TransportFZ As DataGridViewTextBoxColumn
    Friend WithEvents Transportziel As DataGridViewTextBoxColumn
    Friend WithEvents Pat_Nr_PNL As Panel
    ''' <summary>
    ''' RadioButtons with AutoCheck on uncheck each other within one parent container, so whether
    ''' these interact with GeschlUnbekannt depends only on which container holds them.
    ''' </summary>
    Friend WithEvents Nummer_unbekannt_RB As RadioButton
    Friend WithEvents Nummer_automatisch_RB As RadioButton
    Friend WithEvents Transportauftrag_BTN As Button
    Friend WithEvents Wecker_BTN As Button
    Friend WithEvents Adresse_Einsatzort_Vorlage_BTN As Button
    Friend WithEvents Xenios_BTN As Button
    Friend WithEvents PNL_rechts As Panel
    Friend WithEvents PNL_Links As Panel
    Friend WithEvents gelb_LBL As Label
    ''' <summary>
    ''' These combo boxes are SuggestComboBox from the AutoCompleteComboBox namespace rather than
    ''' the standard ComboBox.
    ''' </summary>
    Friend WithEvents Transportfz_CB As AutoCompleteComboBox.SuggestComboBox
    Friend WithEvents Fzg_CB As AutoCompleteComboBox.SuggestComboBox
    Friend WithEvents Transportziel_TC As TabControl
    Friend WithEvents Krankenhaus As TabPage
    Friend WithEvents UHS_Col As TabPage
    Friend WithEvents UHS_DGV As DataGridView
    Friend WithEvents UHS_zuordnung_leeren_BTN As Button
    Friend WithEvents Label17 As Label
    Friend WithEvents unbekannt_BTN As Button
    Friend WithEvents DiagnoseTB As AutoCompleteComboBox.SuggestComboBox
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents UHS As DataGridViewTextBoxColumn
    Friend WithEvents max As DataGridViewTextBoxColumn
    Friend WithEvents Label19 As Label

    ''' <summary>
    ''' An OleDbConnection allows only one open data reader at a time, so this shared reader must be
    ''' closed before the same connection runs another command.
    ''' </summary>
    Private reader As OleDb.OleDbDataReader

    ''' <summary>
    ''' gesperrt_id and gesperrt_Name are Strings and start as Nothing, unlike gesperrt_status, so a
    ''' lock check cannot assume they hold text before they are assigned.
    ''' </summary>
    Private gesperrt_id As String

    ''' <summary>
    ''' Boolean fields start as False, so both the lock status and the update flags begin cleared
    ''' for each new control instance.
    ''' </summary>
    Private gesperrt_status As Boolean

    Private gesperrt_Name As String

    ''' <summary>
    ''' The number starts at 0 until it is assigned.
    ''' </summary>
    Private nummer As Integer

    ''' <summary>
    ''' Both page dimensions start at 0 until set, so any layout arithmetic that divides by them
    ''' needs them assigned first.
    ''' </summary>
    Private m_intPageHeight As Integer
    Private m_intPageWidth As Integer

    ''' <summary>
    ''' HELFER_TEXT, BEMERKUNG_TEXT and VERBRAUCH_TEXT start as Nothing; string concatenation treats
    ''' Nothing as empty, but calling a method on one before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Private HELFER_TEXT As String

    Private BEMERKUNG_TEXT As String


    Private VERBRAUCH_TEXT As String

    ''' <summary>
    ''' Pat_ID is kept as a String, separate from the Integer nummer, and starts as Nothing until
    ''' assigned.
    ''' </summary>
    Private Pat_ID As String

    ''' <summary>
    ''' zuDruckenRTB is a plain String, not a RichTextBox, and starts as Nothing.
    ''' </summary>
    Private zuDruckenRTB As String


End Class
