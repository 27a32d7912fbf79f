' Declares fields of a designer-generated user control: controls and a print document that raise
' events, OleDb connection, command and reader objects, and string, integer and boolean state kept
' per instance so every method of the partial class can share it.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Taucherübersicht
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of the class bind to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents E1_einstieg_RB As RadioButton
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Felder_leeren_BTN As Button
    Friend WithEvents Löschen_BTN As Button
    Friend WithEvents Funkruf_CB As AutoCompleteComboBox.SuggestComboBox

    ''' <summary>
    ''' Created together with the control, so one connection and command can be reused across the
    ''' class's methods; reader stays Nothing until assigned.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    Dim Speichermodus As String
    Dim alter_Einsatzstatus As String
    Dim AnfangZeit As String
    Dim ZielerreichtZeit As String
    Dim EndeZeit As String
    Dim E1Status As String
    Dim E2Status As String
    Dim STStatus As String
    Dim zuDruckenRTB As String

    Dim nummer As Integer
    Dim zeilen As Integer
    Dim gesperrt_id As String
    Dim gesperrt_status As Boolean
    Dim gesperrt_Name As String
    ''' <summary>
    ''' Refreshes are applied from the start, so Load fills the overview; ignoriertes_Update starts
    ''' as False.
    ''' </summary>
    Dim Update_aktiv As Boolean = True
    Dim ignoriertes_Update As Boolean

End Class
