' Declares the designer-generated part of a Windows Forms form, with its component container, an
' event-bound checkbox, OLE DB reader and adapter fields, string and flag state, and column width
' and header arrays.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Einsatzbearbeitung
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to this checkbox's events with Handles clauses.
    ''' </summary>
    Friend WithEvents Koordinaten_ermitteln_CB As CheckBox
    Public reader As System.Data.OleDb.OleDbDataReader

    Public statusöffnen As String
    Dim EinsatzNR As String
    Dim EStatus As String

    Dim gesperrt_id As String
    Dim gesperrt_status As Boolean
    Dim gesperrt_Name As String

    Dim da As OleDbDataAdapter

    Dim zuDruckenRTB As String
    ''' <summary>
    ''' Both arrays stay Nothing until assigned, so they must be allocated before being indexed.
    ''' </summary>
    Private m_arColsWidth() As Integer
    Private m_arHeaderText() As String

    Dim nummer As Integer


End Class
