' Declares the fields behind a Windows Forms user control: its text boxes, buttons, masked time
' inputs, a context menu, and a grid with team, status and timing columns. It also holds one
' shared OleDb connection, command and reader, plus string, integer and Boolean fields that carry
' state between calls. The constructor builds the controls, and Dispose releases the component
' container before handing off to the base class.
Imports System.Data.OleDb
Imports System.Threading
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Hundeübersicht
    Inherits System.Windows.Forms.UserControl

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls with Handles clauses, and VB rewires those
    ''' handlers whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents Pause_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Pausenzeit_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Zeit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dauer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dispo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bearbeitung_PNL As System.Windows.Forms.Panel
    Friend WithEvents Person_gefunden_TXT As System.Windows.Forms.TextBox
    Friend WithEvents Person_gefunden_BTN As System.Windows.Forms.Button
    Friend WithEvents Hund_zeigt_an_BTN As System.Windows.Forms.Button
    Friend WithEvents Hund_zeigt_an_MB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents sonstiger_Helfer_CB As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Löschen_BTN As System.Windows.Forms.Button
    Friend WithEvents Sucheabgeschlossen_MB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents suche_abeschlossen_LB As System.Windows.Forms.Label
    Friend WithEvents Person_gefunden_Zeit_MB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Wecker_BTN As System.Windows.Forms.Button
    Friend WithEvents Teamname As DataGridViewTextBoxColumn
    Friend WithEvents Status As DataGridViewTextBoxColumn
    Friend WithEvents Hund As DataGridViewTextBoxColumn
    Friend WithEvents Beginn_col As DataGridViewTextBoxColumn
    Friend WithEvents zum_Suchgebiet As DataGridViewTextBoxColumn
    Friend WithEvents läuft As DataGridViewTextBoxColumn
    Friend WithEvents Suche_Ende As DataGridViewTextBoxColumn
    Friend WithEvents Rückmarsch As DataGridViewTextBoxColumn
    Friend WithEvents Ende As DataGridViewTextBoxColumn
    Friend WithEvents but_GPS_Tracker As Button
    Friend WithEvents Hunde_Strip As ContextMenuStrip
    Friend WithEvents TruppdatenAlsVorlageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Funkruftxt As AutoCompleteComboBox.SuggestComboBox

    ''' <summary>
    ''' The connection, command and reader are single fields shared across the control, so an open
    ''' reader has to be closed before the same connection runs another command.
    ''' </summary>
    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private reader As OleDbDataReader

    ''' <summary>
    ''' These state fields start as empty strings rather than Nothing.
    ''' </summary>
    Dim Speichermodus As String = ""
    Dim alter_Einsatzstatus As String = ""
    Dim läuftzeit As String = ""
    Dim Suchende As String = ""
    Dim Endezeit As String = ""
    Dim zumSuchgebiet As String = ""
    Dim vomSuchgebiet As String = ""
    Dim zeigtan As String = ""
    Dim Person_gefunden As String = ""
    ''' <summary>
    ''' nummer and zeilen begin at 0. The gesperrt_ fields have no initializer, so the strings start
    ''' as Nothing and the Boolean as False.
    ''' </summary>
    Dim nummer As Integer
    Dim zudruckenRTB As String = ""
    Dim zeilen As Integer = 0
    Dim gesperrt_id As String
    Dim gesperrt_status As Boolean
    Dim gesperrt_Name As String
    Dim Update_aktiv As Boolean = True
    Dim ignoriertes_Update As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because the control fields are Nothing until it has
    ''' built them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Steuerelement überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True) and only when
            ' it was actually created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
