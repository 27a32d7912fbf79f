' Declares the field half of a partial Windows Forms class: a public event, designer-managed
' controls, and class-level state for a database reader, a status string and a number that the
' class's methods share.
Imports System.Drawing.Printing
Imports ESV1

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Lagemeldung
    Inherits System.Windows.Forms.Form

    Public Event event_meldung As event_meldungEventHandler

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Editieren_BTN As Button
    Friend WithEvents Meldeinfo_GB As GroupBox
    Friend WithEvents Datum_MB As MaskedTextBox
    Friend WithEvents Datum_lbl As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents GSG_Freitext_TXT As TextBox
    Friend WithEvents gefahrstoffblatt_BTN As Button
    Friend WithEvents Meldungvon_CB As AutoCompleteComboBox.SuggestComboBox

    ''' <summary>
    ''' One field per form instance, so it holds at most one reader at a time.
    ''' </summary>
    Dim reader As OleDb.OleDbDataReader

    'Aufgenommen als Klassen-Global statt als Public
    Dim Manv_status As String

    ''' <summary>
    ''' An Integer field, so it reads 0 until assigned.
    ''' </summary>
    Dim EinsatzNR As Integer

    'Daten zum bearbeiten:

End Class
