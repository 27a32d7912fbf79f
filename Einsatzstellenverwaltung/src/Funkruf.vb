' Declares the state of the main form Funkruf as one part of a designer-generated partial class:
' its controls, two network stream/writer/reader triples, dispatcher identity shared by every
' instance, asynchronous call handles and a long list of public events. No logic lives here, so
' the behaviour comes from the other parts of the class that assign these fields and raise these
' events. Controls declared WithEvents can have handlers attached with Handles clauses.
' Subscribers of the events receive notifications from inside Funkruf.
Imports System.Data.OleDb
Imports System.Net.Sockets
Imports System.IO
Imports System.ComponentModel
Imports ESV1.Core.Tools
Imports ESV1.Core.Tools.TooltipTool
Imports ESV1.Core.DynamicHelp
Imports ESV1.Core.Connections
Imports ESV1.Core.FullscreenServices
Imports Einsatzstellenverwaltung.LoadServices
Imports Einsatzstellenverwaltung.ExitMethods
Imports Einsatzstellenverwaltung.WindowAction
Imports Einsatzstellenverwaltung.TableStyle
Imports ESV1.Core.GUI_Tools
Imports System.Threading
Imports System.Text.Json

''' <summary>
''' Namespace EinsatzStellenverwaltung - Die Hauptform
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Funkruf
    Inherits System.Windows.Forms.Form


#Region "Components"
    ''' <summary>
    ''' The form's component container, declared without a value, so it stays Nothing until other
    ''' code of the class assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents EST_LBL As System.Windows.Forms.Label
    Friend WithEvents ToolTip_Funkruf As ToolTip
#End Region
#Region "Definitions"
#Region "Hauptfenster"

    ''' <summary>
    ''' Schnittstelle zu FMS32
    ''' </summary>
    Dim stream As NetworkStream
    ''' <summary>
    ''' The writer and reader are separate fields from the stream and start as Nothing, so touching
    ''' any of them before they are assigned throws a NullReferenceException.
    ''' </summary>
    Dim streamw As StreamWriter
    Dim streamr As StreamReader
    ''' <summary>
    ''' Schnittstellen-Netzwerkkommunikation
    ''' </summary>
    Dim stream_DB As NetworkStream
    ''' <summary>
    ''' A second, independent triple, so this connection keeps its own stream and buffers apart from
    ''' the first one.
    ''' </summary>
    Dim streamw_DB As StreamWriter
    Dim streamr_DB As StreamReader

    ''' <summary>
    ''' Despite its name this is the TabControl holding the form's pages, not the form itself.
    ''' </summary>
    Friend WithEvents Hauptform As System.Windows.Forms.TabControl
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Funkruf_status As System.Windows.Forms.StatusStrip
    Friend WithEvents HinweisAngemeldet As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Datumlbl As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Uhrzeitlbl As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Infofeld As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' FMS_connect_ico, FMS_warten_ico and FMS_Sound_ico are plain status labels, so their state
    ''' can only come from text or image set by other code.
    ''' </summary>
    Friend WithEvents FMS_connect_ico As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FMS_warten_ico As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FMS_Sound_ico As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents gesamtstärke_Zahl_LBL As Label
    Friend WithEvents GeStärke_LBL As Label
    Friend WithEvents Stärke_DGV As DataGridView
    Friend WithEvents Stärke_CMS As ContextMenuStrip
    Friend WithEvents GesamtstärkeÄndernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents aktuelletstärke_Zahl_LBL As Label
    Friend WithEvents AkStärke_LBL As Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may update controls such
    ''' as Datumlbl and Uhrzeitlbl directly without Invoke.
    ''' </summary>
    Friend WithEvents Uhrzeittimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' The user-mode button is a drop-down whose three items (server, client, single user) follow
    ''' directly below.
    ''' </summary>
    Friend WithEvents Nutzermodus_icon As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ServerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinzelanwenderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PNL_top As System.Windows.Forms.Panel
    ''' <summary>
    ''' The internet status is also a drop-down, offering activate, deactivate and check items.
    ''' </summary>
    Friend WithEvents Internet_status_ico As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Internet_Aktivieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Internet_Deaktivieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Internet_StatusPrüfenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenüToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NachschlagewerkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FunkalphabetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FunkschlüsselRettungsdienstToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrganisationsbezogeneKennworteBOSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBedeutungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TastenkombinationenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangelogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NachUpdateSiucToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewsAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntwicklungsfortschrittToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#End Region
#Region "Variablen"
    ''' <summary>
    ''' Shared, so one handle is common to all Funkruf instances, and whoever last assigns it
    ''' overwrites it. An IAsyncResult lets callers poll IsCompleted or block on AsyncWaitHandle
    ''' before using results.
    ''' </summary>
    Public Shared CheckOpenAlarmsHandle As IAsyncResult
    Public Shared LoadOpenAlarmsHandle As IAsyncResult
    ''' <summary>
    ''' Unlike the two handles above, this one is per instance and private to the form.
    ''' </summary>
    Private SchnittstellenAbrufTimerHandle As IAsyncResult
    'Konfigurator oder nicht?
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Kürzel des momentan angemeldeten Disponenten
    ''' </summary>
    Public Shared Dispo_Kürzel As String
    ''' <summary>
    ''' Name and function are Shared like the Kürzel, so every open form and any other code sees the
    ''' same logged-in dispatcher. All three are Nothing until set.
    ''' </summary>
    Public Shared Dispo_Name As String
    Public Shared Dispo_Funktion As String
    'Einsatz der Einsatzstellenverwaltung: Ist die Einsatzstellenverwaltung vor Ort (lokal) aktiv oder wird der Einsatz von der Kreisleitstelle bearbeitet?
    'Helfer: Werden nur registrierte Rettungshelfer, angezeigt? True/false
    Public Hintergrundsfarbe As Color


    ''' <summary>
    ''' Debug-Modus
    ''' </summary>

    Public Resttage As Long
#End Region

#End Region
#Region "delegates"
    ''' <summary>
    ''' Each event can only be raised with RaiseEvent from code inside Funkruf. If no handler is
    ''' attached, raising it does nothing, so callers need no null check.
    ''' </summary>
    Public Event update_DB_Pfad As update_DB_PfadEventHandler
    Public Event Update_Fahrzeuge As Update_FahrzeugeEventHandler
    Public Event Update_Fahrzeug As Update_FahrzeugEventHandler
    Public Event Update_Einsätze As Update_EinsätzeEventHandler
    Public Event Update_Event_Funkprotokoll As Update_Event_FunkprotokollEventHandler
    Public Event Update_Event_Meldungen As Update_Event_MeldungenEventHandler
    Public Event Update_Event_Wecker As Update_Event_WeckerEventHandler
    Public Event Wecker_Abfrage As Wecker_AbfrageEventHandler
    Public Event Verweis_Abfrage As Verweis_AbfrageEventHandler

    ''' <summary>
    ''' The Update_Event_* group follows one naming pattern per data area (personnel, patients,
    ''' affected persons, breathing protection, divers, phone book, dogs, map, consumption).
    ''' </summary>
    Public Event Update_Event_Einsatzkräfte As Update_Event_EinsatzkräfteEventHandler

    Public Event Update_Event_Patienten As Update_Event_PatientenEventHandler

    Public Event Update_Event_Betroffene As Update_Event_BetroffeneEventHandler

    Public Event Update_Event_Atemschutzüberwachung As Update_Event_AtemschutzüberwachungEventHandler

    Public Event Update_Event_Taucher As Update_Event_TaucherEventHandler

    Public Event Update_Event_Telefonbuch As Update_Event_TelefonbuchEventHandler

    Public Event Update_Event_Hunde As Update_Event_HundeEventHandler

    Public Event Update_Event_Karte As Update_Event_KarteEventHandler

    Public Event Update_Event_Verbrauch As Update_Event_VerbrauchEventHandler


    ''' <summary>
    ''' Raised from inside the form. Handlers run synchronously on the raising thread, in the order
    ''' they were attached.
    ''' </summary>
    Public Event angemeldet_event As angemeldet_eventEventHandler


    ''' <summary>
    ''' The two map events differ only in their handler types: one is named for an address, the
    ''' other for a coordinate.
    ''' </summary>
    Public Event Karte_GoTo_Adresse As Karte_GoTo_AdresseEventHandler

    Public Event Karte_GoTo_koordinate As Karte_GoTo_koordinateEventHandler
    Public Event Einsatzvorlage As EinsatzvorlageEventHandler
    Public Event Event_get_koordinate As Event_get_koordinateEventHandler
    Public Event Event_Nachforderung As Event_NachforderungEventHandler
    Public Event Betr_zu_Pat As Betr_zu_PatEventHandler
    Public Event Pat_zu_Betr As Pat_zu_BetrEventHandler

    ''' <summary>
    ''' One event that any number of subscribers can attach to, so a single RaiseEvent reaches every
    ''' handler.
    ''' </summary>
    Public Event CLOSE_ALL As CLOSE_ALLEventHandler

    Public Event add_sprechwunsch As add_sprechwunschEventHandler

    Public Event Ansicht As AnsichtEventHandler

    Public Event Fahrzeug_Favoriten As Fahrzeug_FavoritenEventHandler

    Public Event Druckanforderung As DruckanforderungEventHandler

    Public Event Update_Userliste As Update_UserlisteEventHandler

    Public Event Update_Sanitätswachdienst As Update_SanitätswachdienstEventHandler

    ''' <summary>
    ''' The last declared event. Like the others, its handler signature is fixed by its own delegate
    ''' type.
    ''' </summary>
    Public Event Update_Stoffinfo As Update_StoffinfoEventHandler

#End Region

#Region "Variablen"


#End Region
End Class
