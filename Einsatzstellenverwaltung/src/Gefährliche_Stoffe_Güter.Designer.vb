Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Gefährliche_Stoffe_Güter
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As Label
    Friend WithEvents Datenblatt_GB As GroupBox
    Friend WithEvents Geruchswelle_LBL As Label
    Friend WithEvents Sensiblisierend_CB As CheckBox
    Friend WithEvents Hautresorptiv_CB As CheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Stoffname_RTB As RichTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Gefahrennummer As Label
    Friend WithEvents UNnr As Label
    Friend WithEvents Uhrzeit As Label
    Friend WithEvents Geruchswelle_TXT As TextBox
    Friend WithEvents ETW_Wert As TextBox
    Friend WithEvents TRK_Wert_TXT As TextBox
    Friend WithEvents AGW_Wert_TXT As TextBox
    Friend WithEvents ShapeContainer2 As PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As PowerPacks.LineShape
    Friend WithEvents LineShape5 As PowerPacks.LineShape
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Fachberater_CB As CheckBox
    Friend WithEvents TUIS_CB As CheckBox
    Friend WithEvents FSD_CB As CheckBox
    Friend WithEvents WS_POL_CB As CheckBox
    Friend WithEvents Begleitpapier_CB As CheckBox
    Friend WithEvents Erfassunsgbericht_GB As GroupBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents brandfördernd_CB As CheckBox
    Friend WithEvents explosionsgefährlich_CB As CheckBox
    Friend WithEvents reizend_CB As CheckBox
    Friend WithEvents ätzend_CB As CheckBox
    Friend WithEvents gesundheitsschädlich_CB As CheckBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As PowerPacks.LineShape
    Friend WithEvents LineShape3 As PowerPacks.LineShape
    Friend WithEvents LineShape2 As PowerPacks.LineShape
    Friend WithEvents Drucken_BTN As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents gasförmig_RB As RadioButton
    Friend WithEvents flüssig_RB As RadioButton
    Friend WithEvents fest_RB As RadioButton
    Friend WithEvents WGK_PNL As Panel
    Friend WithEvents Label28 As Label
    Friend WithEvents WGK_2_RB As RadioButton
    Friend WithEvents WGK_3_RB As RadioButton
    Friend WithEvents WGK_1_RB As RadioButton
    Friend WithEvents Wassergefährdend_CB As CheckBox
    Friend WithEvents Reaktion_mit_Wasser_CB As CheckBox
    Friend WithEvents infektiös_CB As CheckBox
    Friend WithEvents umweltgefährlich_CB As CheckBox
    Friend WithEvents erbgutverändernd_CB As CheckBox
    Friend WithEvents LineShape8 As PowerPacks.LineShape
    Friend WithEvents LineShape7 As PowerPacks.LineShape
    Friend WithEvents LineShape6 As PowerPacks.LineShape
    Friend WithEvents Sonstiger3_Name_TXT As TextBox
    Friend WithEvents Sonstiger3_Wert_TXT As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Sonstiger2_Name_TXT As TextBox
    Friend WithEvents Sonstiger2_Wert_TXT As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents KühnBirett_TXT As TextBox
    Friend WithEvents Sonstiger1_Name_TXT As TextBox
    Friend WithEvents Sonstiger1_Wert_TXT As TextBox
    Friend WithEvents Nüßler_TXT As TextBox
    Friend WithEvents Hommel_TXT As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Menge_über_1000kg As RadioButton
    Friend WithEvents Menge_100kg_bis_1000kg_RB As RadioButton
    Friend WithEvents Menge_10kg_bis_100kg_RB As RadioButton
    Friend WithEvents Menge_10kg_RB As RadioButton
    Friend WithEvents Label35 As Label
    Friend WithEvents fortpfplanzungsgefährdend_CB As CheckBox
    Friend WithEvents krebserzeugend_CB As CheckBox
    Friend WithEvents radioaktiv_CB As CheckBox
    Friend WithEvents LineShape10 As PowerPacks.LineShape
    Friend WithEvents LineShape9 As PowerPacks.LineShape
    Friend WithEvents Erstellt_von_LBL As Label
    Friend WithEvents Erstellt_von_TXT As TextBox
    Friend WithEvents Übersicht_DGV As DataGridView
    Friend WithEvents Felder_leeren_BTN As Button
    Friend WithEvents speichern_BTN As Button
    Friend WithEvents Neu_BTN As Button
    Friend WithEvents Gefahrstoffdatenbank_öffnen_BTN As Button
    Friend WithEvents Datum_Zeit_MB As MaskedTextBox
    Friend WithEvents Einsatz_CB As ComboBox
    Friend WithEvents UnNummer_txt As TextBox
    Friend WithEvents Gefahrstoffnummer_txt As TextBox
    Friend WithEvents brennbares_gemisch_bis_TXT As TextBox
    Friend WithEvents brennbares_gemisch_von_TXT As TextBox
    Friend WithEvents VBF_Klasse_TXT As TextBox
    Friend WithEvents Flammpunkt_TXT As TextBox
    Friend WithEvents Zündtemperatur_TXT As TextBox
    Friend WithEvents Hazchem_Code_TXT As TextBox
    Friend WithEvents Wasser_PNL As Panel
    Friend WithEvents mischbar_mit_wasser_RB As RadioButton
    Friend WithEvents leichter_als_wasser_RB As RadioButton
    Friend WithEvents schwerer_als_wasser_RB As RadioButton
    Friend WithEvents giftig_PNL As Panel
    Friend WithEvents giftig_RB As RadioButton
    Friend WithEvents sehr_giftig_RB As RadioButton
    Friend WithEvents entzündlich_PNL As Panel
    Friend WithEvents entzündlich_RB As RadioButton
    Friend WithEvents leichtentzündlich_RB As RadioButton
    Friend WithEvents hochentzündlich_RB As RadioButton
    Friend WithEvents Gefahrendiamant1 As Gefahrendiamant
    Friend WithEvents Gefahrendiamant_Bearbeitung_PNL As Panel
    Friend WithEvents Besondere_Anweisungen_DGV As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents Reaktionsgefahr_DGV As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents Brandgefahr_DGV As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents Gesundheitsgefahr_DGV As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents Gefahrendiamant_übernehmen_BTN As Button
    Friend WithEvents Gefahrendiamant_abbruch_BTN As Button
    Friend WithEvents Label56 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents LineShape23 As PowerPacks.LineShape
    Friend WithEvents LineShape22 As PowerPacks.LineShape
    Friend WithEvents LineShape21 As PowerPacks.LineShape
    Friend WithEvents LineShape20 As PowerPacks.LineShape
    Friend WithEvents LineShape19 As PowerPacks.LineShape
    Friend WithEvents LineShape18 As PowerPacks.LineShape
    Friend WithEvents LineShape16 As PowerPacks.LineShape
    Friend WithEvents LineShape15 As PowerPacks.LineShape
    Friend WithEvents LineShape14 As PowerPacks.LineShape
    Friend WithEvents LineShape13 As PowerPacks.LineShape
    Friend WithEvents LineShape11 As PowerPacks.LineShape
    Friend WithEvents LineShape12 As PowerPacks.LineShape
    Friend WithEvents LineShape17 As PowerPacks.LineShape
    Friend WithEvents LineShape24 As PowerPacks.LineShape
    Friend WithEvents ID_Col As DataGridViewTextBoxColumn
    Friend WithEvents info_col As DataGridViewTextBoxColumn
    Friend WithEvents ldf_Nummer_TXT As Label
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private reader As OleDbDataReader
    Private EinsatzNR As Integer
    Private zuDruckenRTB As String
    Private nummer As Integer
    Private zeilen As Integer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Gefahrendiamant_Bearbeitung_PNL = New System.Windows.Forms.Panel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Gesundheitsgefahr_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Brandgefahr_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Reaktionsgefahr_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Besondere_Anweisungen_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gefahrendiamant_übernehmen_BTN = New System.Windows.Forms.Button()
        Me.Gefahrendiamant_abbruch_BTN = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Einsatz_CB = New System.Windows.Forms.ComboBox()
        Me.Uhrzeit = New System.Windows.Forms.Label()
        Me.Datum_Zeit_MB = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ldf_Nummer_TXT = New System.Windows.Forms.Label()
        Me.Erstellt_von_LBL = New System.Windows.Forms.Label()
        Me.Erstellt_von_TXT = New System.Windows.Forms.TextBox()
        Me.Übersicht_DGV = New System.Windows.Forms.DataGridView()
        Me.ID_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.info_col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Neu_BTN = New System.Windows.Forms.Button()
        Me.speichern_BTN = New System.Windows.Forms.Button()
        Me.Felder_leeren_BTN = New System.Windows.Forms.Button()
        Me.Drucken_BTN = New System.Windows.Forms.Button()
        Me.Gefahrstoffdatenbank_öffnen_BTN = New System.Windows.Forms.Button()
        Me.Datenblatt_GB = New System.Windows.Forms.GroupBox()
        Me.Gefahrennummer = New System.Windows.Forms.Label()
        Me.Gefahrstoffnummer_txt = New System.Windows.Forms.TextBox()
        Me.UNnr = New System.Windows.Forms.Label()
        Me.UnNummer_txt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Stoffname_RTB = New System.Windows.Forms.RichTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AGW_Wert_TXT = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TRK_Wert_TXT = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ETW_Wert = New System.Windows.Forms.TextBox()
        Me.Geruchswelle_LBL = New System.Windows.Forms.Label()
        Me.Geruchswelle_TXT = New System.Windows.Forms.TextBox()
        Me.Hautresorptiv_CB = New System.Windows.Forms.CheckBox()
        Me.Sensiblisierend_CB = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Hazchem_Code_TXT = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Hommel_TXT = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Nüßler_TXT = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.KühnBirett_TXT = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Sonstiger1_Name_TXT = New System.Windows.Forms.TextBox()
        Me.Sonstiger1_Wert_TXT = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Sonstiger2_Name_TXT = New System.Windows.Forms.TextBox()
        Me.Sonstiger2_Wert_TXT = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Sonstiger3_Name_TXT = New System.Windows.Forms.TextBox()
        Me.Sonstiger3_Wert_TXT = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Fachberater_CB = New System.Windows.Forms.CheckBox()
        Me.TUIS_CB = New System.Windows.Forms.CheckBox()
        Me.FSD_CB = New System.Windows.Forms.CheckBox()
        Me.WS_POL_CB = New System.Windows.Forms.CheckBox()
        Me.Begleitpapier_CB = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Zündtemperatur_TXT = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Flammpunkt_TXT = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VBF_Klasse_TXT = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.brennbares_gemisch_von_TXT = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.brennbares_gemisch_bis_TXT = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Erfassunsgbericht_GB = New System.Windows.Forms.GroupBox()
        Me.giftig_PNL = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.giftig_RB = New System.Windows.Forms.RadioButton()
        Me.sehr_giftig_RB = New System.Windows.Forms.RadioButton()
        Me.entzündlich_PNL = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.entzündlich_RB = New System.Windows.Forms.RadioButton()
        Me.leichtentzündlich_RB = New System.Windows.Forms.RadioButton()
        Me.hochentzündlich_RB = New System.Windows.Forms.RadioButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.gesundheitsschädlich_CB = New System.Windows.Forms.CheckBox()
        Me.ätzend_CB = New System.Windows.Forms.CheckBox()
        Me.reizend_CB = New System.Windows.Forms.CheckBox()
        Me.explosionsgefährlich_CB = New System.Windows.Forms.CheckBox()
        Me.brandfördernd_CB = New System.Windows.Forms.CheckBox()
        Me.radioaktiv_CB = New System.Windows.Forms.CheckBox()
        Me.krebserzeugend_CB = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.fortpfplanzungsgefährdend_CB = New System.Windows.Forms.CheckBox()
        Me.erbgutverändernd_CB = New System.Windows.Forms.CheckBox()
        Me.umweltgefährlich_CB = New System.Windows.Forms.CheckBox()
        Me.infektiös_CB = New System.Windows.Forms.CheckBox()
        Me.Reaktion_mit_Wasser_CB = New System.Windows.Forms.CheckBox()
        Me.Wassergefährdend_CB = New System.Windows.Forms.CheckBox()
        Me.Wasser_PNL = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.schwerer_als_wasser_RB = New System.Windows.Forms.RadioButton()
        Me.leichter_als_wasser_RB = New System.Windows.Forms.RadioButton()
        Me.mischbar_mit_wasser_RB = New System.Windows.Forms.RadioButton()
        Me.WGK_PNL = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.WGK_1_RB = New System.Windows.Forms.RadioButton()
        Me.WGK_2_RB = New System.Windows.Forms.RadioButton()
        Me.WGK_3_RB = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.fest_RB = New System.Windows.Forms.RadioButton()
        Me.flüssig_RB = New System.Windows.Forms.RadioButton()
        Me.gasförmig_RB = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Menge_10kg_RB = New System.Windows.Forms.RadioButton()
        Me.Menge_10kg_bis_100kg_RB = New System.Windows.Forms.RadioButton()
        Me.Menge_100kg_bis_1000kg_RB = New System.Windows.Forms.RadioButton()
        Me.Menge_über_1000kg = New System.Windows.Forms.RadioButton()
        Me.Gefahrendiamant1 = New Gefahrendiamant()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape13 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape14 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape15 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape16 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape17 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape18 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape19 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape20 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape21 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape22 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape23 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape24 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Gefahrendiamant_Bearbeitung_PNL.SuspendLayout()
        Me.Datenblatt_GB.SuspendLayout()
        Me.Erfassunsgbericht_GB.SuspendLayout()
        Me.giftig_PNL.SuspendLayout()
        Me.entzündlich_PNL.SuspendLayout()
        Me.Wasser_PNL.SuspendLayout()
        Me.WGK_PNL.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintDocument1
        '
        '
        'Gefahrendiamant_Bearbeitung_PNL
        '
        Me.Gefahrendiamant_Bearbeitung_PNL.Location = New System.Drawing.Point(270, 40)
        Me.Gefahrendiamant_Bearbeitung_PNL.Name = "Gefahrendiamant_Bearbeitung_PNL"
        Me.Gefahrendiamant_Bearbeitung_PNL.Size = New System.Drawing.Size(990, 600)
        Me.Gefahrendiamant_Bearbeitung_PNL.TabIndex = 0
        Me.Gefahrendiamant_Bearbeitung_PNL.BackColor = System.Drawing.SystemColors.Control
        Me.Gefahrendiamant_Bearbeitung_PNL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Gefahrendiamant_Bearbeitung_PNL.Visible = False
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label36)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Gesundheitsgefahr_DGV)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label37)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Brandgefahr_DGV)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label38)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Reaktionsgefahr_DGV)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label39)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Besondere_Anweisungen_DGV)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Gefahrendiamant_übernehmen_BTN)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Gefahrendiamant_abbruch_BTN)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label40)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label52)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label53)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label55)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label56)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label41)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label42)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label43)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label44)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label45)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label46)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label47)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label48)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label49)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label50)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label51)
        Me.Gefahrendiamant_Bearbeitung_PNL.Controls.Add(Me.Label58)
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(10, 10)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(300, 18)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Gesundheitsgefahr (blau)"
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Gesundheitsgefahr_DGV
        '
        Me.Gesundheitsgefahr_DGV.Location = New System.Drawing.Point(10, 30)
        Me.Gesundheitsgefahr_DGV.Name = "Gesundheitsgefahr_DGV"
        Me.Gesundheitsgefahr_DGV.Size = New System.Drawing.Size(480, 200)
        Me.Gesundheitsgefahr_DGV.TabIndex = 1
        Me.Gesundheitsgefahr_DGV.AllowUserToAddRows = False
        Me.Gesundheitsgefahr_DGV.AllowUserToDeleteRows = False
        Me.Gesundheitsgefahr_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Gesundheitsgefahr_DGV.MultiSelect = False
        Me.Gesundheitsgefahr_DGV.ReadOnly = True
        Me.Gesundheitsgefahr_DGV.RowHeadersVisible = False
        Me.Gesundheitsgefahr_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Gesundheitsgefahr_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.Gesundheitsgefahr_DGV.Rows.Add("", "keine Angabe")
        Me.Gesundheitsgefahr_DGV.Rows.Add("0", "keine Gefahr")
        Me.Gesundheitsgefahr_DGV.Rows.Add("1", "leichte Reizung, geringe bleibende Schäden")
        Me.Gesundheitsgefahr_DGV.Rows.Add("2", "längere Einwirkung kann zu Arbeitsunfähigkeit oder bleibenden Schäden führen")
        Me.Gesundheitsgefahr_DGV.Rows.Add("3", "kurze Einwirkung kann zu ernsten Schäden führen")
        Me.Gesundheitsgefahr_DGV.Rows.Add("4", "sehr kurze Einwirkung kann tödlich sein")
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Wert"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.HeaderText = "Bedeutung"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(500, 10)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(300, 18)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Brandgefahr (rot)"
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Brandgefahr_DGV
        '
        Me.Brandgefahr_DGV.Location = New System.Drawing.Point(500, 30)
        Me.Brandgefahr_DGV.Name = "Brandgefahr_DGV"
        Me.Brandgefahr_DGV.Size = New System.Drawing.Size(480, 200)
        Me.Brandgefahr_DGV.TabIndex = 3
        Me.Brandgefahr_DGV.AllowUserToAddRows = False
        Me.Brandgefahr_DGV.AllowUserToDeleteRows = False
        Me.Brandgefahr_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Brandgefahr_DGV.MultiSelect = False
        Me.Brandgefahr_DGV.ReadOnly = True
        Me.Brandgefahr_DGV.RowHeadersVisible = False
        Me.Brandgefahr_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Brandgefahr_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.Brandgefahr_DGV.Rows.Add("", "keine Angabe")
        Me.Brandgefahr_DGV.Rows.Add("0", "brennt nicht")
        Me.Brandgefahr_DGV.Rows.Add("1", "brennt erst nach Vorwärmen (Flammpunkt über 93 °C)")
        Me.Brandgefahr_DGV.Rows.Add("2", "brennt bei mäßiger Erwärmung (Flammpunkt unter 93 °C)")
        Me.Brandgefahr_DGV.Rows.Add("3", "entzündet sich bei Raumtemperatur (Flammpunkt unter 38 °C)")
        Me.Brandgefahr_DGV.Rows.Add("4", "entzündet sich sehr leicht (Flammpunkt unter 23 °C)")
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Wert"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.HeaderText = "Bedeutung"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 270)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(300, 18)
        Me.Label38.TabIndex = 4
        Me.Label38.Text = "Reaktionsgefahr (gelb)"
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Reaktionsgefahr_DGV
        '
        Me.Reaktionsgefahr_DGV.Location = New System.Drawing.Point(10, 290)
        Me.Reaktionsgefahr_DGV.Name = "Reaktionsgefahr_DGV"
        Me.Reaktionsgefahr_DGV.Size = New System.Drawing.Size(480, 200)
        Me.Reaktionsgefahr_DGV.TabIndex = 5
        Me.Reaktionsgefahr_DGV.AllowUserToAddRows = False
        Me.Reaktionsgefahr_DGV.AllowUserToDeleteRows = False
        Me.Reaktionsgefahr_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Reaktionsgefahr_DGV.MultiSelect = False
        Me.Reaktionsgefahr_DGV.ReadOnly = True
        Me.Reaktionsgefahr_DGV.RowHeadersVisible = False
        Me.Reaktionsgefahr_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Reaktionsgefahr_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.Reaktionsgefahr_DGV.Rows.Add("", "keine Angabe")
        Me.Reaktionsgefahr_DGV.Rows.Add("0", "stabil, auch bei Feuer")
        Me.Reaktionsgefahr_DGV.Rows.Add("1", "bei höherer Temperatur und Druck instabil")
        Me.Reaktionsgefahr_DGV.Rows.Add("2", "heftige Reaktion bei höherer Temperatur und Druck")
        Me.Reaktionsgefahr_DGV.Rows.Add("3", "kann bei starker Zündung oder Erwärmung explodieren")
        Me.Reaktionsgefahr_DGV.Rows.Add("4", "kann bei Normalbedingungen explodieren")
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Wert"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 50
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.HeaderText = "Bedeutung"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(500, 270)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(300, 18)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "Besondere Hinweise (weiß)"
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Besondere_Anweisungen_DGV
        '
        Me.Besondere_Anweisungen_DGV.Location = New System.Drawing.Point(500, 290)
        Me.Besondere_Anweisungen_DGV.Name = "Besondere_Anweisungen_DGV"
        Me.Besondere_Anweisungen_DGV.Size = New System.Drawing.Size(480, 200)
        Me.Besondere_Anweisungen_DGV.TabIndex = 7
        Me.Besondere_Anweisungen_DGV.AllowUserToAddRows = False
        Me.Besondere_Anweisungen_DGV.AllowUserToDeleteRows = False
        Me.Besondere_Anweisungen_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Besondere_Anweisungen_DGV.MultiSelect = False
        Me.Besondere_Anweisungen_DGV.ReadOnly = True
        Me.Besondere_Anweisungen_DGV.RowHeadersVisible = False
        Me.Besondere_Anweisungen_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Besondere_Anweisungen_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.Besondere_Anweisungen_DGV.Rows.Add("", "keine Angabe")
        Me.Besondere_Anweisungen_DGV.Rows.Add("W", "reagiert mit Wasser")
        Me.Besondere_Anweisungen_DGV.Rows.Add("ATOM", "radioaktiv")
        Me.Besondere_Anweisungen_DGV.Rows.Add("OX", "oxidierend")
        Me.Besondere_Anweisungen_DGV.Rows.Add("COR", "ätzend")
        Me.Besondere_Anweisungen_DGV.Rows.Add("ACID", "Säure")
        Me.Besondere_Anweisungen_DGV.Rows.Add("ALK", "Lauge")
        Me.Besondere_Anweisungen_DGV.Rows.Add("BIO", "biologische Gefahr")
        Me.Besondere_Anweisungen_DGV.Rows.Add("POI", "giftig")
        Me.Besondere_Anweisungen_DGV.Rows.Add("CRY", "tiefkalt")
        Me.Besondere_Anweisungen_DGV.Rows.Add("SA", "erstickendes Gas")
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Wert"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 50
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn8.HeaderText = "Bedeutung"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'Gefahrendiamant_übernehmen_BTN
        '
        Me.Gefahrendiamant_übernehmen_BTN.Location = New System.Drawing.Point(10, 510)
        Me.Gefahrendiamant_übernehmen_BTN.Name = "Gefahrendiamant_übernehmen_BTN"
        Me.Gefahrendiamant_übernehmen_BTN.Size = New System.Drawing.Size(150, 30)
        Me.Gefahrendiamant_übernehmen_BTN.TabIndex = 8
        Me.Gefahrendiamant_übernehmen_BTN.Text = "Übernehmen"
        Me.Gefahrendiamant_übernehmen_BTN.UseVisualStyleBackColor = True
        '
        'Gefahrendiamant_abbruch_BTN
        '
        Me.Gefahrendiamant_abbruch_BTN.Location = New System.Drawing.Point(170, 510)
        Me.Gefahrendiamant_abbruch_BTN.Name = "Gefahrendiamant_abbruch_BTN"
        Me.Gefahrendiamant_abbruch_BTN.Size = New System.Drawing.Size(150, 30)
        Me.Gefahrendiamant_abbruch_BTN.TabIndex = 9
        Me.Gefahrendiamant_abbruch_BTN.Text = "Abbrechen"
        Me.Gefahrendiamant_abbruch_BTN.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(340, 500)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(640, 18)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "Werte: 0 = keine Gefahr bis 4 = höchste Gefahr"
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(340, 520)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(158, 18)
        Me.Label52.TabIndex = 11
        Me.Label52.Text = "blau = Gesundheit"
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(500, 520)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(158, 18)
        Me.Label53.TabIndex = 12
        Me.Label53.Text = "rot = Brand"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(660, 520)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(158, 18)
        Me.Label55.TabIndex = 13
        Me.Label55.Text = "gelb = Reaktion"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(820, 520)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(158, 18)
        Me.Label56.TabIndex = 14
        Me.Label56.Text = "weiß = Besonderes"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(340, 538)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(158, 18)
        Me.Label41.TabIndex = 15
        Me.Label41.Text = "Besondere Hinweise:"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(500, 538)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(158, 18)
        Me.Label42.TabIndex = 16
        Me.Label42.Text = "W = reagiert mit Wasser"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(660, 538)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(158, 18)
        Me.Label43.TabIndex = 17
        Me.Label43.Text = "ATOM = radioaktiv"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(820, 538)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(158, 18)
        Me.Label44.TabIndex = 18
        Me.Label44.Text = "OX = oxidierend"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(340, 556)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(158, 18)
        Me.Label45.TabIndex = 19
        Me.Label45.Text = "COR = ätzend"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(500, 556)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(158, 18)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "ACID = Säure"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(660, 556)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(158, 18)
        Me.Label47.TabIndex = 21
        Me.Label47.Text = "ALK = Lauge"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(820, 556)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(158, 18)
        Me.Label48.TabIndex = 22
        Me.Label48.Text = "BIO = biologische Gefahr"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(340, 574)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(158, 18)
        Me.Label49.TabIndex = 23
        Me.Label49.Text = "CRY = tiefkalt"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(500, 574)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(158, 18)
        Me.Label50.TabIndex = 24
        Me.Label50.Text = "SA = erstickendes Gas"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(660, 574)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(158, 18)
        Me.Label51.TabIndex = 25
        Me.Label51.Text = "POI = giftig"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(820, 574)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(158, 18)
        Me.Label58.TabIndex = 26
        Me.Label58.Text = "Zeile wählen, dann übernehmen"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Einsatz:"
        '
        'Einsatz_CB
        '
        Me.Einsatz_CB.Location = New System.Drawing.Point(65, 8)
        Me.Einsatz_CB.Name = "Einsatz_CB"
        Me.Einsatz_CB.Size = New System.Drawing.Size(340, 21)
        Me.Einsatz_CB.TabIndex = 2
        Me.Einsatz_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Uhrzeit
        '
        Me.Uhrzeit.Location = New System.Drawing.Point(415, 12)
        Me.Uhrzeit.Name = "Uhrzeit"
        Me.Uhrzeit.Size = New System.Drawing.Size(100, 18)
        Me.Uhrzeit.TabIndex = 3
        Me.Uhrzeit.Text = "Datum / Uhrzeit:"
        '
        'Datum_Zeit_MB
        '
        Me.Datum_Zeit_MB.Location = New System.Drawing.Point(520, 8)
        Me.Datum_Zeit_MB.Name = "Datum_Zeit_MB"
        Me.Datum_Zeit_MB.Size = New System.Drawing.Size(110, 20)
        Me.Datum_Zeit_MB.TabIndex = 4
        Me.Datum_Zeit_MB.Mask = "00\.00\.0000 00:00"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(640, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 18)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "lfd. Nr.:"
        '
        'ldf_Nummer_TXT
        '
        Me.ldf_Nummer_TXT.Location = New System.Drawing.Point(695, 12)
        Me.ldf_Nummer_TXT.Name = "ldf_Nummer_TXT"
        Me.ldf_Nummer_TXT.Size = New System.Drawing.Size(50, 18)
        Me.ldf_Nummer_TXT.TabIndex = 6
        Me.ldf_Nummer_TXT.Text = ""
        '
        'Erstellt_von_LBL
        '
        Me.Erstellt_von_LBL.Location = New System.Drawing.Point(760, 12)
        Me.Erstellt_von_LBL.Name = "Erstellt_von_LBL"
        Me.Erstellt_von_LBL.Size = New System.Drawing.Size(80, 18)
        Me.Erstellt_von_LBL.TabIndex = 7
        Me.Erstellt_von_LBL.Text = "erstellt von:"
        '
        'Erstellt_von_TXT
        '
        Me.Erstellt_von_TXT.Location = New System.Drawing.Point(845, 8)
        Me.Erstellt_von_TXT.Name = "Erstellt_von_TXT"
        Me.Erstellt_von_TXT.Size = New System.Drawing.Size(180, 20)
        Me.Erstellt_von_TXT.TabIndex = 8
        Me.Erstellt_von_TXT.ReadOnly = True
        '
        'Übersicht_DGV
        '
        Me.Übersicht_DGV.Location = New System.Drawing.Point(10, 40)
        Me.Übersicht_DGV.Name = "Übersicht_DGV"
        Me.Übersicht_DGV.Size = New System.Drawing.Size(250, 556)
        Me.Übersicht_DGV.TabIndex = 9
        Me.Übersicht_DGV.AllowUserToAddRows = False
        Me.Übersicht_DGV.AllowUserToDeleteRows = False
        Me.Übersicht_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Übersicht_DGV.MultiSelect = False
        Me.Übersicht_DGV.ReadOnly = True
        Me.Übersicht_DGV.RowHeadersVisible = False
        Me.Übersicht_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Übersicht_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_Col, Me.info_col})
        '
        'ID_Col
        '
        Me.ID_Col.Name = "ID_Col"
        Me.ID_Col.HeaderText = "ID"
        Me.ID_Col.ReadOnly = True
        Me.ID_Col.Width = 40
        '
        'info_col
        '
        Me.info_col.Name = "info_col"
        Me.info_col.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.info_col.HeaderText = "Stoff"
        Me.info_col.ReadOnly = True
        '
        'Neu_BTN
        '
        Me.Neu_BTN.Location = New System.Drawing.Point(10, 604)
        Me.Neu_BTN.Name = "Neu_BTN"
        Me.Neu_BTN.Size = New System.Drawing.Size(120, 30)
        Me.Neu_BTN.TabIndex = 10
        Me.Neu_BTN.Text = "Neu"
        Me.Neu_BTN.UseVisualStyleBackColor = True
        '
        'speichern_BTN
        '
        Me.speichern_BTN.Location = New System.Drawing.Point(140, 604)
        Me.speichern_BTN.Name = "speichern_BTN"
        Me.speichern_BTN.Size = New System.Drawing.Size(120, 30)
        Me.speichern_BTN.TabIndex = 11
        Me.speichern_BTN.Text = "Speichern"
        Me.speichern_BTN.UseVisualStyleBackColor = True
        '
        'Felder_leeren_BTN
        '
        Me.Felder_leeren_BTN.Location = New System.Drawing.Point(10, 640)
        Me.Felder_leeren_BTN.Name = "Felder_leeren_BTN"
        Me.Felder_leeren_BTN.Size = New System.Drawing.Size(120, 30)
        Me.Felder_leeren_BTN.TabIndex = 12
        Me.Felder_leeren_BTN.Text = "Felder leeren"
        Me.Felder_leeren_BTN.UseVisualStyleBackColor = True
        '
        'Drucken_BTN
        '
        Me.Drucken_BTN.Location = New System.Drawing.Point(140, 640)
        Me.Drucken_BTN.Name = "Drucken_BTN"
        Me.Drucken_BTN.Size = New System.Drawing.Size(120, 30)
        Me.Drucken_BTN.TabIndex = 13
        Me.Drucken_BTN.Text = "Drucken"
        Me.Drucken_BTN.UseVisualStyleBackColor = True
        '
        'Gefahrstoffdatenbank_öffnen_BTN
        '
        Me.Gefahrstoffdatenbank_öffnen_BTN.Location = New System.Drawing.Point(10, 676)
        Me.Gefahrstoffdatenbank_öffnen_BTN.Name = "Gefahrstoffdatenbank_öffnen_BTN"
        Me.Gefahrstoffdatenbank_öffnen_BTN.Size = New System.Drawing.Size(250, 30)
        Me.Gefahrstoffdatenbank_öffnen_BTN.TabIndex = 14
        Me.Gefahrstoffdatenbank_öffnen_BTN.Text = "Gefahrstoffdatenbank öffnen"
        Me.Gefahrstoffdatenbank_öffnen_BTN.UseVisualStyleBackColor = True
        '
        'Datenblatt_GB
        '
        Me.Datenblatt_GB.Location = New System.Drawing.Point(270, 40)
        Me.Datenblatt_GB.Name = "Datenblatt_GB"
        Me.Datenblatt_GB.Size = New System.Drawing.Size(480, 666)
        Me.Datenblatt_GB.TabIndex = 15
        Me.Datenblatt_GB.Text = "Datenblatt"
        Me.Datenblatt_GB.Controls.Add(Me.Gefahrennummer)
        Me.Datenblatt_GB.Controls.Add(Me.Gefahrstoffnummer_txt)
        Me.Datenblatt_GB.Controls.Add(Me.UNnr)
        Me.Datenblatt_GB.Controls.Add(Me.UnNummer_txt)
        Me.Datenblatt_GB.Controls.Add(Me.Label2)
        Me.Datenblatt_GB.Controls.Add(Me.Stoffname_RTB)
        Me.Datenblatt_GB.Controls.Add(Me.Label3)
        Me.Datenblatt_GB.Controls.Add(Me.AGW_Wert_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label4)
        Me.Datenblatt_GB.Controls.Add(Me.TRK_Wert_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label5)
        Me.Datenblatt_GB.Controls.Add(Me.ETW_Wert)
        Me.Datenblatt_GB.Controls.Add(Me.Geruchswelle_LBL)
        Me.Datenblatt_GB.Controls.Add(Me.Geruchswelle_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Hautresorptiv_CB)
        Me.Datenblatt_GB.Controls.Add(Me.Sensiblisierend_CB)
        Me.Datenblatt_GB.Controls.Add(Me.Label6)
        Me.Datenblatt_GB.Controls.Add(Me.Hazchem_Code_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label29)
        Me.Datenblatt_GB.Controls.Add(Me.Hommel_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label30)
        Me.Datenblatt_GB.Controls.Add(Me.Nüßler_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label31)
        Me.Datenblatt_GB.Controls.Add(Me.KühnBirett_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label27)
        Me.Datenblatt_GB.Controls.Add(Me.Label32)
        Me.Datenblatt_GB.Controls.Add(Me.Sonstiger1_Name_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Sonstiger1_Wert_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label33)
        Me.Datenblatt_GB.Controls.Add(Me.Sonstiger2_Name_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Sonstiger2_Wert_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label34)
        Me.Datenblatt_GB.Controls.Add(Me.Sonstiger3_Name_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Sonstiger3_Wert_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label17)
        Me.Datenblatt_GB.Controls.Add(Me.Fachberater_CB)
        Me.Datenblatt_GB.Controls.Add(Me.TUIS_CB)
        Me.Datenblatt_GB.Controls.Add(Me.FSD_CB)
        Me.Datenblatt_GB.Controls.Add(Me.WS_POL_CB)
        Me.Datenblatt_GB.Controls.Add(Me.Begleitpapier_CB)
        Me.Datenblatt_GB.Controls.Add(Me.Label16)
        Me.Datenblatt_GB.Controls.Add(Me.Label8)
        Me.Datenblatt_GB.Controls.Add(Me.Zündtemperatur_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label13)
        Me.Datenblatt_GB.Controls.Add(Me.Label9)
        Me.Datenblatt_GB.Controls.Add(Me.Flammpunkt_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label14)
        Me.Datenblatt_GB.Controls.Add(Me.Label10)
        Me.Datenblatt_GB.Controls.Add(Me.VBF_Klasse_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label11)
        Me.Datenblatt_GB.Controls.Add(Me.brennbares_gemisch_von_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label15)
        Me.Datenblatt_GB.Controls.Add(Me.Label12)
        Me.Datenblatt_GB.Controls.Add(Me.brennbares_gemisch_bis_TXT)
        Me.Datenblatt_GB.Controls.Add(Me.Label26)
        Me.Datenblatt_GB.Controls.Add(Me.ShapeContainer2)
        '
        'Gefahrennummer
        '
        Me.Gefahrennummer.Location = New System.Drawing.Point(10, 24)
        Me.Gefahrennummer.Name = "Gefahrennummer"
        Me.Gefahrennummer.Size = New System.Drawing.Size(110, 18)
        Me.Gefahrennummer.TabIndex = 0
        Me.Gefahrennummer.Text = "Gefahrennummer"
        '
        'Gefahrstoffnummer_txt
        '
        Me.Gefahrstoffnummer_txt.Location = New System.Drawing.Point(125, 21)
        Me.Gefahrstoffnummer_txt.Name = "Gefahrstoffnummer_txt"
        Me.Gefahrstoffnummer_txt.Size = New System.Drawing.Size(100, 20)
        Me.Gefahrstoffnummer_txt.TabIndex = 1
        '
        'UNnr
        '
        Me.UNnr.Location = New System.Drawing.Point(240, 24)
        Me.UNnr.Name = "UNnr"
        Me.UNnr.Size = New System.Drawing.Size(80, 18)
        Me.UNnr.TabIndex = 2
        Me.UNnr.Text = "UN-Nummer"
        '
        'UnNummer_txt
        '
        Me.UnNummer_txt.Location = New System.Drawing.Point(325, 21)
        Me.UnNummer_txt.Name = "UnNummer_txt"
        Me.UnNummer_txt.Size = New System.Drawing.Size(100, 20)
        Me.UnNummer_txt.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Stoffname"
        '
        'Stoffname_RTB
        '
        Me.Stoffname_RTB.Location = New System.Drawing.Point(125, 48)
        Me.Stoffname_RTB.Name = "Stoffname_RTB"
        Me.Stoffname_RTB.Size = New System.Drawing.Size(340, 50)
        Me.Stoffname_RTB.TabIndex = 5
        Me.Stoffname_RTB.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "AGW-Wert"
        '
        'AGW_Wert_TXT
        '
        Me.AGW_Wert_TXT.Location = New System.Drawing.Point(125, 105)
        Me.AGW_Wert_TXT.Name = "AGW_Wert_TXT"
        Me.AGW_Wert_TXT.Size = New System.Drawing.Size(100, 20)
        Me.AGW_Wert_TXT.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(240, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "TRK-Wert"
        '
        'TRK_Wert_TXT
        '
        Me.TRK_Wert_TXT.Location = New System.Drawing.Point(325, 105)
        Me.TRK_Wert_TXT.Name = "TRK_Wert_TXT"
        Me.TRK_Wert_TXT.Size = New System.Drawing.Size(100, 20)
        Me.TRK_Wert_TXT.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 18)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "ETW-Wert"
        '
        'ETW_Wert
        '
        Me.ETW_Wert.Location = New System.Drawing.Point(125, 131)
        Me.ETW_Wert.Name = "ETW_Wert"
        Me.ETW_Wert.Size = New System.Drawing.Size(100, 20)
        Me.ETW_Wert.TabIndex = 11
        '
        'Geruchswelle_LBL
        '
        Me.Geruchswelle_LBL.Location = New System.Drawing.Point(236, 134)
        Me.Geruchswelle_LBL.Name = "Geruchswelle_LBL"
        Me.Geruchswelle_LBL.Size = New System.Drawing.Size(98, 18)
        Me.Geruchswelle_LBL.TabIndex = 12
        Me.Geruchswelle_LBL.Text = "Geruchsschwelle"
        '
        'Geruchswelle_TXT
        '
        Me.Geruchswelle_TXT.Location = New System.Drawing.Point(336, 131)
        Me.Geruchswelle_TXT.Name = "Geruchswelle_TXT"
        Me.Geruchswelle_TXT.Size = New System.Drawing.Size(89, 20)
        Me.Geruchswelle_TXT.TabIndex = 13
        '
        'Hautresorptiv_CB
        '
        Me.Hautresorptiv_CB.Location = New System.Drawing.Point(125, 158)
        Me.Hautresorptiv_CB.Name = "Hautresorptiv_CB"
        Me.Hautresorptiv_CB.Size = New System.Drawing.Size(120, 20)
        Me.Hautresorptiv_CB.TabIndex = 14
        Me.Hautresorptiv_CB.Text = "hautresorptiv"
        Me.Hautresorptiv_CB.UseVisualStyleBackColor = True
        '
        'Sensiblisierend_CB
        '
        Me.Sensiblisierend_CB.Location = New System.Drawing.Point(250, 158)
        Me.Sensiblisierend_CB.Name = "Sensiblisierend_CB"
        Me.Sensiblisierend_CB.Size = New System.Drawing.Size(150, 20)
        Me.Sensiblisierend_CB.TabIndex = 15
        Me.Sensiblisierend_CB.Text = "sensibilisierend"
        Me.Sensiblisierend_CB.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 18)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Hazchem-Code"
        '
        'Hazchem_Code_TXT
        '
        Me.Hazchem_Code_TXT.Location = New System.Drawing.Point(125, 187)
        Me.Hazchem_Code_TXT.Name = "Hazchem_Code_TXT"
        Me.Hazchem_Code_TXT.Size = New System.Drawing.Size(100, 20)
        Me.Hazchem_Code_TXT.TabIndex = 17
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(10, 216)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 18)
        Me.Label29.TabIndex = 18
        Me.Label29.Text = "Hommel"
        '
        'Hommel_TXT
        '
        Me.Hommel_TXT.Location = New System.Drawing.Point(125, 213)
        Me.Hommel_TXT.Name = "Hommel_TXT"
        Me.Hommel_TXT.Size = New System.Drawing.Size(100, 20)
        Me.Hommel_TXT.TabIndex = 19
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(240, 216)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 18)
        Me.Label30.TabIndex = 20
        Me.Label30.Text = "Nüßler"
        '
        'Nüßler_TXT
        '
        Me.Nüßler_TXT.Location = New System.Drawing.Point(325, 213)
        Me.Nüßler_TXT.Name = "Nüßler_TXT"
        Me.Nüßler_TXT.Size = New System.Drawing.Size(100, 20)
        Me.Nüßler_TXT.TabIndex = 21
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(10, 242)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(110, 18)
        Me.Label31.TabIndex = 22
        Me.Label31.Text = "Kühn-Birett"
        '
        'KühnBirett_TXT
        '
        Me.KühnBirett_TXT.Location = New System.Drawing.Point(125, 239)
        Me.KühnBirett_TXT.Name = "KühnBirett_TXT"
        Me.KühnBirett_TXT.Size = New System.Drawing.Size(100, 20)
        Me.KühnBirett_TXT.TabIndex = 23
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(240, 242)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(225, 18)
        Me.Label27.TabIndex = 24
        Me.Label27.Text = "Sonstige: Name / Wert"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(10, 271)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 18)
        Me.Label32.TabIndex = 25
        Me.Label32.Text = "Sonstiger 1"
        '
        'Sonstiger1_Name_TXT
        '
        Me.Sonstiger1_Name_TXT.Location = New System.Drawing.Point(125, 268)
        Me.Sonstiger1_Name_TXT.Name = "Sonstiger1_Name_TXT"
        Me.Sonstiger1_Name_TXT.Size = New System.Drawing.Size(150, 20)
        Me.Sonstiger1_Name_TXT.TabIndex = 26
        '
        'Sonstiger1_Wert_TXT
        '
        Me.Sonstiger1_Wert_TXT.Location = New System.Drawing.Point(285, 268)
        Me.Sonstiger1_Wert_TXT.Name = "Sonstiger1_Wert_TXT"
        Me.Sonstiger1_Wert_TXT.Size = New System.Drawing.Size(140, 20)
        Me.Sonstiger1_Wert_TXT.TabIndex = 27
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(10, 297)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 18)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "Sonstiger 2"
        '
        'Sonstiger2_Name_TXT
        '
        Me.Sonstiger2_Name_TXT.Location = New System.Drawing.Point(125, 294)
        Me.Sonstiger2_Name_TXT.Name = "Sonstiger2_Name_TXT"
        Me.Sonstiger2_Name_TXT.Size = New System.Drawing.Size(150, 20)
        Me.Sonstiger2_Name_TXT.TabIndex = 29
        '
        'Sonstiger2_Wert_TXT
        '
        Me.Sonstiger2_Wert_TXT.Location = New System.Drawing.Point(285, 294)
        Me.Sonstiger2_Wert_TXT.Name = "Sonstiger2_Wert_TXT"
        Me.Sonstiger2_Wert_TXT.Size = New System.Drawing.Size(140, 20)
        Me.Sonstiger2_Wert_TXT.TabIndex = 30
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(10, 323)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(110, 18)
        Me.Label34.TabIndex = 31
        Me.Label34.Text = "Sonstiger 3"
        '
        'Sonstiger3_Name_TXT
        '
        Me.Sonstiger3_Name_TXT.Location = New System.Drawing.Point(125, 320)
        Me.Sonstiger3_Name_TXT.Name = "Sonstiger3_Name_TXT"
        Me.Sonstiger3_Name_TXT.Size = New System.Drawing.Size(150, 20)
        Me.Sonstiger3_Name_TXT.TabIndex = 32
        '
        'Sonstiger3_Wert_TXT
        '
        Me.Sonstiger3_Wert_TXT.Location = New System.Drawing.Point(285, 320)
        Me.Sonstiger3_Wert_TXT.Name = "Sonstiger3_Wert_TXT"
        Me.Sonstiger3_Wert_TXT.Size = New System.Drawing.Size(140, 20)
        Me.Sonstiger3_Wert_TXT.TabIndex = 33
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 352)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(300, 18)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Hinzugezogen / vorhanden:"
        '
        'Fachberater_CB
        '
        Me.Fachberater_CB.Location = New System.Drawing.Point(10, 374)
        Me.Fachberater_CB.Name = "Fachberater_CB"
        Me.Fachberater_CB.Size = New System.Drawing.Size(100, 20)
        Me.Fachberater_CB.TabIndex = 35
        Me.Fachberater_CB.Text = "Fachberater"
        Me.Fachberater_CB.UseVisualStyleBackColor = True
        '
        'TUIS_CB
        '
        Me.TUIS_CB.Location = New System.Drawing.Point(115, 374)
        Me.TUIS_CB.Name = "TUIS_CB"
        Me.TUIS_CB.Size = New System.Drawing.Size(70, 20)
        Me.TUIS_CB.TabIndex = 36
        Me.TUIS_CB.Text = "TUIS"
        Me.TUIS_CB.UseVisualStyleBackColor = True
        '
        'FSD_CB
        '
        Me.FSD_CB.Location = New System.Drawing.Point(190, 374)
        Me.FSD_CB.Name = "FSD_CB"
        Me.FSD_CB.Size = New System.Drawing.Size(70, 20)
        Me.FSD_CB.TabIndex = 37
        Me.FSD_CB.Text = "FSD"
        Me.FSD_CB.UseVisualStyleBackColor = True
        '
        'WS_POL_CB
        '
        Me.WS_POL_CB.Location = New System.Drawing.Point(265, 374)
        Me.WS_POL_CB.Name = "WS_POL_CB"
        Me.WS_POL_CB.Size = New System.Drawing.Size(80, 20)
        Me.WS_POL_CB.TabIndex = 38
        Me.WS_POL_CB.Text = "WS-Pol"
        Me.WS_POL_CB.UseVisualStyleBackColor = True
        '
        'Begleitpapier_CB
        '
        Me.Begleitpapier_CB.Location = New System.Drawing.Point(350, 374)
        Me.Begleitpapier_CB.Name = "Begleitpapier_CB"
        Me.Begleitpapier_CB.Size = New System.Drawing.Size(115, 20)
        Me.Begleitpapier_CB.TabIndex = 39
        Me.Begleitpapier_CB.Text = "Begleitpapier"
        Me.Begleitpapier_CB.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 410)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(200, 18)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "Technische Daten"
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 439)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 18)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Zündtemperatur"
        '
        'Zündtemperatur_TXT
        '
        Me.Zündtemperatur_TXT.Location = New System.Drawing.Point(125, 436)
        Me.Zündtemperatur_TXT.Name = "Zündtemperatur_TXT"
        Me.Zündtemperatur_TXT.Size = New System.Drawing.Size(70, 20)
        Me.Zündtemperatur_TXT.TabIndex = 42
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(197, 439)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 18)
        Me.Label13.TabIndex = 43
        Me.Label13.Text = "°C"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(240, 439)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 18)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Flammpunkt"
        '
        'Flammpunkt_TXT
        '
        Me.Flammpunkt_TXT.Location = New System.Drawing.Point(325, 436)
        Me.Flammpunkt_TXT.Name = "Flammpunkt_TXT"
        Me.Flammpunkt_TXT.Size = New System.Drawing.Size(70, 20)
        Me.Flammpunkt_TXT.TabIndex = 45
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(397, 439)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 18)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "°C"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 465)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 18)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "VbF-Klasse"
        '
        'VBF_Klasse_TXT
        '
        Me.VBF_Klasse_TXT.Location = New System.Drawing.Point(125, 462)
        Me.VBF_Klasse_TXT.Name = "VBF_Klasse_TXT"
        Me.VBF_Klasse_TXT.Size = New System.Drawing.Size(70, 20)
        Me.VBF_Klasse_TXT.TabIndex = 48
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 491)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 18)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "Gemisch von"
        '
        'brennbares_gemisch_von_TXT
        '
        Me.brennbares_gemisch_von_TXT.Location = New System.Drawing.Point(125, 488)
        Me.brennbares_gemisch_von_TXT.Name = "brennbares_gemisch_von_TXT"
        Me.brennbares_gemisch_von_TXT.Size = New System.Drawing.Size(70, 20)
        Me.brennbares_gemisch_von_TXT.TabIndex = 50
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(197, 491)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(33, 18)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "Vol-%"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(240, 491)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 18)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "bis"
        '
        'brennbares_gemisch_bis_TXT
        '
        Me.brennbares_gemisch_bis_TXT.Location = New System.Drawing.Point(325, 488)
        Me.brennbares_gemisch_bis_TXT.Name = "brennbares_gemisch_bis_TXT"
        Me.brennbares_gemisch_bis_TXT.Size = New System.Drawing.Size(70, 20)
        Me.brennbares_gemisch_bis_TXT.TabIndex = 53
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(397, 491)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 18)
        Me.Label26.TabIndex = 54
        Me.Label26.Text = "Vol-%"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Size = New System.Drawing.Size(480, 666)
        Me.ShapeContainer2.TabIndex = 99
        Me.ShapeContainer2.TabStop = False
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape5, Me.LineShape11, Me.LineShape12, Me.LineShape13, Me.LineShape14, Me.LineShape15, Me.LineShape16, Me.LineShape17, Me.LineShape18, Me.LineShape19, Me.LineShape20, Me.LineShape21, Me.LineShape22, Me.LineShape23, Me.LineShape24})
        '
        'Erfassunsgbericht_GB
        '
        Me.Erfassunsgbericht_GB.Location = New System.Drawing.Point(760, 40)
        Me.Erfassunsgbericht_GB.Name = "Erfassunsgbericht_GB"
        Me.Erfassunsgbericht_GB.Size = New System.Drawing.Size(500, 666)
        Me.Erfassunsgbericht_GB.TabIndex = 16
        Me.Erfassunsgbericht_GB.Text = "Eigenschaften"
        Me.Erfassunsgbericht_GB.Controls.Add(Me.giftig_PNL)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.entzündlich_PNL)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.Label24)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.gesundheitsschädlich_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.ätzend_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.reizend_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.explosionsgefährlich_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.brandfördernd_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.radioaktiv_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.krebserzeugend_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.Label25)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.fortpfplanzungsgefährdend_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.erbgutverändernd_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.umweltgefährlich_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.infektiös_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.Reaktion_mit_Wasser_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.Wassergefährdend_CB)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.Wasser_PNL)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.WGK_PNL)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.Panel1)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.Panel2)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.Gefahrendiamant1)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.Label22)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.Label23)
        Me.Erfassunsgbericht_GB.Controls.Add(Me.ShapeContainer1)
        '
        'giftig_PNL
        '
        Me.giftig_PNL.Location = New System.Drawing.Point(10, 20)
        Me.giftig_PNL.Name = "giftig_PNL"
        Me.giftig_PNL.Size = New System.Drawing.Size(230, 48)
        Me.giftig_PNL.TabIndex = 0
        Me.giftig_PNL.Controls.Add(Me.Label18)
        Me.giftig_PNL.Controls.Add(Me.giftig_RB)
        Me.giftig_PNL.Controls.Add(Me.sehr_giftig_RB)
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(2, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(200, 18)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Toxizität"
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'giftig_RB
        '
        Me.giftig_RB.Location = New System.Drawing.Point(4, 22)
        Me.giftig_RB.Name = "giftig_RB"
        Me.giftig_RB.Size = New System.Drawing.Size(90, 20)
        Me.giftig_RB.TabIndex = 1
        Me.giftig_RB.Text = "giftig"
        Me.giftig_RB.UseVisualStyleBackColor = True
        '
        'sehr_giftig_RB
        '
        Me.sehr_giftig_RB.Location = New System.Drawing.Point(100, 22)
        Me.sehr_giftig_RB.Name = "sehr_giftig_RB"
        Me.sehr_giftig_RB.Size = New System.Drawing.Size(110, 20)
        Me.sehr_giftig_RB.TabIndex = 2
        Me.sehr_giftig_RB.Text = "sehr giftig"
        Me.sehr_giftig_RB.UseVisualStyleBackColor = True
        '
        'entzündlich_PNL
        '
        Me.entzündlich_PNL.Location = New System.Drawing.Point(250, 20)
        Me.entzündlich_PNL.Name = "entzündlich_PNL"
        Me.entzündlich_PNL.Size = New System.Drawing.Size(240, 68)
        Me.entzündlich_PNL.TabIndex = 1
        Me.entzündlich_PNL.Controls.Add(Me.Label19)
        Me.entzündlich_PNL.Controls.Add(Me.entzündlich_RB)
        Me.entzündlich_PNL.Controls.Add(Me.leichtentzündlich_RB)
        Me.entzündlich_PNL.Controls.Add(Me.hochentzündlich_RB)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(2, 2)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(200, 18)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Entzündbarkeit"
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'entzündlich_RB
        '
        Me.entzündlich_RB.Location = New System.Drawing.Point(4, 22)
        Me.entzündlich_RB.Name = "entzündlich_RB"
        Me.entzündlich_RB.Size = New System.Drawing.Size(110, 20)
        Me.entzündlich_RB.TabIndex = 1
        Me.entzündlich_RB.Text = "entzündlich"
        Me.entzündlich_RB.UseVisualStyleBackColor = True
        '
        'leichtentzündlich_RB
        '
        Me.leichtentzündlich_RB.Location = New System.Drawing.Point(118, 22)
        Me.leichtentzündlich_RB.Name = "leichtentzündlich_RB"
        Me.leichtentzündlich_RB.Size = New System.Drawing.Size(118, 20)
        Me.leichtentzündlich_RB.TabIndex = 2
        Me.leichtentzündlich_RB.Text = "leichtentzündlich"
        Me.leichtentzündlich_RB.UseVisualStyleBackColor = True
        '
        'hochentzündlich_RB
        '
        Me.hochentzündlich_RB.Location = New System.Drawing.Point(4, 44)
        Me.hochentzündlich_RB.Name = "hochentzündlich_RB"
        Me.hochentzündlich_RB.Size = New System.Drawing.Size(130, 20)
        Me.hochentzündlich_RB.TabIndex = 3
        Me.hochentzündlich_RB.Text = "hochentzündlich"
        Me.hochentzündlich_RB.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(10, 96)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(230, 18)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Gesundheit / Brand"
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'gesundheitsschädlich_CB
        '
        Me.gesundheitsschädlich_CB.Location = New System.Drawing.Point(10, 116)
        Me.gesundheitsschädlich_CB.Name = "gesundheitsschädlich_CB"
        Me.gesundheitsschädlich_CB.Size = New System.Drawing.Size(220, 20)
        Me.gesundheitsschädlich_CB.TabIndex = 3
        Me.gesundheitsschädlich_CB.Text = "gesundheitsschädlich"
        Me.gesundheitsschädlich_CB.UseVisualStyleBackColor = True
        '
        'ätzend_CB
        '
        Me.ätzend_CB.Location = New System.Drawing.Point(10, 136)
        Me.ätzend_CB.Name = "ätzend_CB"
        Me.ätzend_CB.Size = New System.Drawing.Size(220, 20)
        Me.ätzend_CB.TabIndex = 4
        Me.ätzend_CB.Text = "ätzend"
        Me.ätzend_CB.UseVisualStyleBackColor = True
        '
        'reizend_CB
        '
        Me.reizend_CB.Location = New System.Drawing.Point(10, 156)
        Me.reizend_CB.Name = "reizend_CB"
        Me.reizend_CB.Size = New System.Drawing.Size(220, 20)
        Me.reizend_CB.TabIndex = 5
        Me.reizend_CB.Text = "reizend"
        Me.reizend_CB.UseVisualStyleBackColor = True
        '
        'explosionsgefährlich_CB
        '
        Me.explosionsgefährlich_CB.Location = New System.Drawing.Point(10, 176)
        Me.explosionsgefährlich_CB.Name = "explosionsgefährlich_CB"
        Me.explosionsgefährlich_CB.Size = New System.Drawing.Size(220, 20)
        Me.explosionsgefährlich_CB.TabIndex = 6
        Me.explosionsgefährlich_CB.Text = "explosionsgefährlich"
        Me.explosionsgefährlich_CB.UseVisualStyleBackColor = True
        '
        'brandfördernd_CB
        '
        Me.brandfördernd_CB.Location = New System.Drawing.Point(10, 196)
        Me.brandfördernd_CB.Name = "brandfördernd_CB"
        Me.brandfördernd_CB.Size = New System.Drawing.Size(220, 20)
        Me.brandfördernd_CB.TabIndex = 7
        Me.brandfördernd_CB.Text = "brandfördernd"
        Me.brandfördernd_CB.UseVisualStyleBackColor = True
        '
        'radioaktiv_CB
        '
        Me.radioaktiv_CB.Location = New System.Drawing.Point(10, 216)
        Me.radioaktiv_CB.Name = "radioaktiv_CB"
        Me.radioaktiv_CB.Size = New System.Drawing.Size(220, 20)
        Me.radioaktiv_CB.TabIndex = 8
        Me.radioaktiv_CB.Text = "radioaktiv"
        Me.radioaktiv_CB.UseVisualStyleBackColor = True
        '
        'krebserzeugend_CB
        '
        Me.krebserzeugend_CB.Location = New System.Drawing.Point(10, 236)
        Me.krebserzeugend_CB.Name = "krebserzeugend_CB"
        Me.krebserzeugend_CB.Size = New System.Drawing.Size(220, 20)
        Me.krebserzeugend_CB.TabIndex = 9
        Me.krebserzeugend_CB.Text = "krebserzeugend"
        Me.krebserzeugend_CB.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(250, 96)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(230, 18)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Weitere Eigenschaften"
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'fortpfplanzungsgefährdend_CB
        '
        Me.fortpfplanzungsgefährdend_CB.Location = New System.Drawing.Point(250, 116)
        Me.fortpfplanzungsgefährdend_CB.Name = "fortpfplanzungsgefährdend_CB"
        Me.fortpfplanzungsgefährdend_CB.Size = New System.Drawing.Size(230, 20)
        Me.fortpfplanzungsgefährdend_CB.TabIndex = 11
        Me.fortpfplanzungsgefährdend_CB.Text = "fortpflanzungsgefährdend"
        Me.fortpfplanzungsgefährdend_CB.UseVisualStyleBackColor = True
        '
        'erbgutverändernd_CB
        '
        Me.erbgutverändernd_CB.Location = New System.Drawing.Point(250, 136)
        Me.erbgutverändernd_CB.Name = "erbgutverändernd_CB"
        Me.erbgutverändernd_CB.Size = New System.Drawing.Size(230, 20)
        Me.erbgutverändernd_CB.TabIndex = 12
        Me.erbgutverändernd_CB.Text = "erbgutverändernd"
        Me.erbgutverändernd_CB.UseVisualStyleBackColor = True
        '
        'umweltgefährlich_CB
        '
        Me.umweltgefährlich_CB.Location = New System.Drawing.Point(250, 156)
        Me.umweltgefährlich_CB.Name = "umweltgefährlich_CB"
        Me.umweltgefährlich_CB.Size = New System.Drawing.Size(230, 20)
        Me.umweltgefährlich_CB.TabIndex = 13
        Me.umweltgefährlich_CB.Text = "umweltgefährlich"
        Me.umweltgefährlich_CB.UseVisualStyleBackColor = True
        '
        'infektiös_CB
        '
        Me.infektiös_CB.Location = New System.Drawing.Point(250, 176)
        Me.infektiös_CB.Name = "infektiös_CB"
        Me.infektiös_CB.Size = New System.Drawing.Size(230, 20)
        Me.infektiös_CB.TabIndex = 14
        Me.infektiös_CB.Text = "infektiös"
        Me.infektiös_CB.UseVisualStyleBackColor = True
        '
        'Reaktion_mit_Wasser_CB
        '
        Me.Reaktion_mit_Wasser_CB.Location = New System.Drawing.Point(250, 196)
        Me.Reaktion_mit_Wasser_CB.Name = "Reaktion_mit_Wasser_CB"
        Me.Reaktion_mit_Wasser_CB.Size = New System.Drawing.Size(230, 20)
        Me.Reaktion_mit_Wasser_CB.TabIndex = 15
        Me.Reaktion_mit_Wasser_CB.Text = "Reaktion mit Wasser"
        Me.Reaktion_mit_Wasser_CB.UseVisualStyleBackColor = True
        '
        'Wassergefährdend_CB
        '
        Me.Wassergefährdend_CB.Location = New System.Drawing.Point(250, 216)
        Me.Wassergefährdend_CB.Name = "Wassergefährdend_CB"
        Me.Wassergefährdend_CB.Size = New System.Drawing.Size(230, 20)
        Me.Wassergefährdend_CB.TabIndex = 16
        Me.Wassergefährdend_CB.Text = "wassergefährdend"
        Me.Wassergefährdend_CB.UseVisualStyleBackColor = True
        '
        'Wasser_PNL
        '
        Me.Wasser_PNL.Location = New System.Drawing.Point(10, 262)
        Me.Wasser_PNL.Name = "Wasser_PNL"
        Me.Wasser_PNL.Size = New System.Drawing.Size(230, 84)
        Me.Wasser_PNL.TabIndex = 17
        Me.Wasser_PNL.Controls.Add(Me.Label20)
        Me.Wasser_PNL.Controls.Add(Me.schwerer_als_wasser_RB)
        Me.Wasser_PNL.Controls.Add(Me.leichter_als_wasser_RB)
        Me.Wasser_PNL.Controls.Add(Me.mischbar_mit_wasser_RB)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(2, 2)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(200, 18)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Verhalten in Wasser"
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'schwerer_als_wasser_RB
        '
        Me.schwerer_als_wasser_RB.Location = New System.Drawing.Point(4, 20)
        Me.schwerer_als_wasser_RB.Name = "schwerer_als_wasser_RB"
        Me.schwerer_als_wasser_RB.Size = New System.Drawing.Size(200, 20)
        Me.schwerer_als_wasser_RB.TabIndex = 1
        Me.schwerer_als_wasser_RB.Text = "schwerer als Wasser"
        Me.schwerer_als_wasser_RB.UseVisualStyleBackColor = True
        '
        'leichter_als_wasser_RB
        '
        Me.leichter_als_wasser_RB.Location = New System.Drawing.Point(4, 40)
        Me.leichter_als_wasser_RB.Name = "leichter_als_wasser_RB"
        Me.leichter_als_wasser_RB.Size = New System.Drawing.Size(200, 20)
        Me.leichter_als_wasser_RB.TabIndex = 2
        Me.leichter_als_wasser_RB.Text = "leichter als Wasser"
        Me.leichter_als_wasser_RB.UseVisualStyleBackColor = True
        '
        'mischbar_mit_wasser_RB
        '
        Me.mischbar_mit_wasser_RB.Location = New System.Drawing.Point(4, 60)
        Me.mischbar_mit_wasser_RB.Name = "mischbar_mit_wasser_RB"
        Me.mischbar_mit_wasser_RB.Size = New System.Drawing.Size(200, 20)
        Me.mischbar_mit_wasser_RB.TabIndex = 3
        Me.mischbar_mit_wasser_RB.Text = "mischbar mit Wasser"
        Me.mischbar_mit_wasser_RB.UseVisualStyleBackColor = True
        '
        'WGK_PNL
        '
        Me.WGK_PNL.Location = New System.Drawing.Point(250, 262)
        Me.WGK_PNL.Name = "WGK_PNL"
        Me.WGK_PNL.Size = New System.Drawing.Size(240, 46)
        Me.WGK_PNL.TabIndex = 18
        Me.WGK_PNL.Enabled = False
        Me.WGK_PNL.Controls.Add(Me.Label28)
        Me.WGK_PNL.Controls.Add(Me.WGK_1_RB)
        Me.WGK_PNL.Controls.Add(Me.WGK_2_RB)
        Me.WGK_PNL.Controls.Add(Me.WGK_3_RB)
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(2, 2)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(200, 18)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Wassergefährdungsklasse (WGK)"
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'WGK_1_RB
        '
        Me.WGK_1_RB.Location = New System.Drawing.Point(4, 22)
        Me.WGK_1_RB.Name = "WGK_1_RB"
        Me.WGK_1_RB.Size = New System.Drawing.Size(50, 20)
        Me.WGK_1_RB.TabIndex = 1
        Me.WGK_1_RB.Text = "1"
        Me.WGK_1_RB.UseVisualStyleBackColor = True
        '
        'WGK_2_RB
        '
        Me.WGK_2_RB.Location = New System.Drawing.Point(60, 22)
        Me.WGK_2_RB.Name = "WGK_2_RB"
        Me.WGK_2_RB.Size = New System.Drawing.Size(50, 20)
        Me.WGK_2_RB.TabIndex = 2
        Me.WGK_2_RB.Text = "2"
        Me.WGK_2_RB.UseVisualStyleBackColor = True
        '
        'WGK_3_RB
        '
        Me.WGK_3_RB.Location = New System.Drawing.Point(116, 22)
        Me.WGK_3_RB.Name = "WGK_3_RB"
        Me.WGK_3_RB.Size = New System.Drawing.Size(50, 20)
        Me.WGK_3_RB.TabIndex = 3
        Me.WGK_3_RB.Text = "3"
        Me.WGK_3_RB.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(10, 356)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(230, 84)
        Me.Panel1.TabIndex = 19
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.fest_RB)
        Me.Panel1.Controls.Add(Me.flüssig_RB)
        Me.Panel1.Controls.Add(Me.gasförmig_RB)
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(2, 2)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(200, 18)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Stoffart"
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'fest_RB
        '
        Me.fest_RB.Location = New System.Drawing.Point(4, 20)
        Me.fest_RB.Name = "fest_RB"
        Me.fest_RB.Size = New System.Drawing.Size(200, 20)
        Me.fest_RB.TabIndex = 1
        Me.fest_RB.Text = "fest"
        Me.fest_RB.UseVisualStyleBackColor = True
        '
        'flüssig_RB
        '
        Me.flüssig_RB.Location = New System.Drawing.Point(4, 40)
        Me.flüssig_RB.Name = "flüssig_RB"
        Me.flüssig_RB.Size = New System.Drawing.Size(200, 20)
        Me.flüssig_RB.TabIndex = 2
        Me.flüssig_RB.Text = "flüssig"
        Me.flüssig_RB.UseVisualStyleBackColor = True
        '
        'gasförmig_RB
        '
        Me.gasförmig_RB.Location = New System.Drawing.Point(4, 60)
        Me.gasförmig_RB.Name = "gasförmig_RB"
        Me.gasförmig_RB.Size = New System.Drawing.Size(200, 20)
        Me.gasförmig_RB.TabIndex = 3
        Me.gasförmig_RB.Text = "gasförmig"
        Me.gasförmig_RB.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(250, 356)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(240, 108)
        Me.Panel2.TabIndex = 20
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.Menge_10kg_RB)
        Me.Panel2.Controls.Add(Me.Menge_10kg_bis_100kg_RB)
        Me.Panel2.Controls.Add(Me.Menge_100kg_bis_1000kg_RB)
        Me.Panel2.Controls.Add(Me.Menge_über_1000kg)
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(2, 2)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(200, 18)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Menge"
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Menge_10kg_RB
        '
        Me.Menge_10kg_RB.Location = New System.Drawing.Point(4, 20)
        Me.Menge_10kg_RB.Name = "Menge_10kg_RB"
        Me.Menge_10kg_RB.Size = New System.Drawing.Size(220, 20)
        Me.Menge_10kg_RB.TabIndex = 1
        Me.Menge_10kg_RB.Text = "bis 10 kg"
        Me.Menge_10kg_RB.UseVisualStyleBackColor = True
        '
        'Menge_10kg_bis_100kg_RB
        '
        Me.Menge_10kg_bis_100kg_RB.Location = New System.Drawing.Point(4, 42)
        Me.Menge_10kg_bis_100kg_RB.Name = "Menge_10kg_bis_100kg_RB"
        Me.Menge_10kg_bis_100kg_RB.Size = New System.Drawing.Size(220, 20)
        Me.Menge_10kg_bis_100kg_RB.TabIndex = 2
        Me.Menge_10kg_bis_100kg_RB.Text = "von 10 kg bis 100 kg"
        Me.Menge_10kg_bis_100kg_RB.UseVisualStyleBackColor = True
        '
        'Menge_100kg_bis_1000kg_RB
        '
        Me.Menge_100kg_bis_1000kg_RB.Location = New System.Drawing.Point(4, 64)
        Me.Menge_100kg_bis_1000kg_RB.Name = "Menge_100kg_bis_1000kg_RB"
        Me.Menge_100kg_bis_1000kg_RB.Size = New System.Drawing.Size(220, 20)
        Me.Menge_100kg_bis_1000kg_RB.TabIndex = 3
        Me.Menge_100kg_bis_1000kg_RB.Text = "von 100 kg bis 1.000 kg"
        Me.Menge_100kg_bis_1000kg_RB.UseVisualStyleBackColor = True
        '
        'Menge_über_1000kg
        '
        Me.Menge_über_1000kg.Location = New System.Drawing.Point(4, 86)
        Me.Menge_über_1000kg.Name = "Menge_über_1000kg"
        Me.Menge_über_1000kg.Size = New System.Drawing.Size(220, 20)
        Me.Menge_über_1000kg.TabIndex = 4
        Me.Menge_über_1000kg.Text = "über 1.000 kg"
        Me.Menge_über_1000kg.UseVisualStyleBackColor = True
        '
        'Gefahrendiamant1
        '
        Me.Gefahrendiamant1.Location = New System.Drawing.Point(10, 480)
        Me.Gefahrendiamant1.Name = "Gefahrendiamant1"
        Me.Gefahrendiamant1.Size = New System.Drawing.Size(120, 120)
        Me.Gefahrendiamant1.TabIndex = 21
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(140, 484)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(350, 18)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "Gefahrendiamant (NFPA 704)"
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(140, 504)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(350, 18)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Zum Bearbeiten auf den Diamanten klicken"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Size = New System.Drawing.Size(500, 666)
        Me.ShapeContainer1.TabIndex = 99
        Me.ShapeContainer1.TabStop = False
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape3, Me.LineShape4, Me.LineShape6, Me.LineShape7, Me.LineShape8, Me.LineShape9, Me.LineShape10})
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 5
        Me.LineShape1.X2 = 475
        Me.LineShape1.Y1 = 45
        Me.LineShape1.Y2 = 45
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 5
        Me.LineShape5.X2 = 475
        Me.LineShape5.Y1 = 102
        Me.LineShape5.Y2 = 102
        '
        'LineShape11
        '
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = 5
        Me.LineShape11.X2 = 475
        Me.LineShape11.Y1 = 128
        Me.LineShape11.Y2 = 128
        '
        'LineShape12
        '
        Me.LineShape12.Name = "LineShape12"
        Me.LineShape12.X1 = 5
        Me.LineShape12.X2 = 475
        Me.LineShape12.Y1 = 154
        Me.LineShape12.Y2 = 154
        '
        'LineShape13
        '
        Me.LineShape13.Name = "LineShape13"
        Me.LineShape13.X1 = 5
        Me.LineShape13.X2 = 475
        Me.LineShape13.Y1 = 182
        Me.LineShape13.Y2 = 182
        '
        'LineShape14
        '
        Me.LineShape14.Name = "LineShape14"
        Me.LineShape14.X1 = 5
        Me.LineShape14.X2 = 475
        Me.LineShape14.Y1 = 210
        Me.LineShape14.Y2 = 210
        '
        'LineShape15
        '
        Me.LineShape15.Name = "LineShape15"
        Me.LineShape15.X1 = 5
        Me.LineShape15.X2 = 475
        Me.LineShape15.Y1 = 236
        Me.LineShape15.Y2 = 236
        '
        'LineShape16
        '
        Me.LineShape16.Name = "LineShape16"
        Me.LineShape16.X1 = 5
        Me.LineShape16.X2 = 475
        Me.LineShape16.Y1 = 262
        Me.LineShape16.Y2 = 262
        '
        'LineShape17
        '
        Me.LineShape17.Name = "LineShape17"
        Me.LineShape17.X1 = 5
        Me.LineShape17.X2 = 475
        Me.LineShape17.Y1 = 348
        Me.LineShape17.Y2 = 348
        '
        'LineShape18
        '
        Me.LineShape18.Name = "LineShape18"
        Me.LineShape18.X1 = 5
        Me.LineShape18.X2 = 475
        Me.LineShape18.Y1 = 404
        Me.LineShape18.Y2 = 404
        '
        'LineShape19
        '
        Me.LineShape19.Name = "LineShape19"
        Me.LineShape19.X1 = 5
        Me.LineShape19.X2 = 475
        Me.LineShape19.Y1 = 432
        Me.LineShape19.Y2 = 432
        '
        'LineShape20
        '
        Me.LineShape20.Name = "LineShape20"
        Me.LineShape20.X1 = 5
        Me.LineShape20.X2 = 475
        Me.LineShape20.Y1 = 459
        Me.LineShape20.Y2 = 459
        '
        'LineShape21
        '
        Me.LineShape21.Name = "LineShape21"
        Me.LineShape21.X1 = 5
        Me.LineShape21.X2 = 475
        Me.LineShape21.Y1 = 485
        Me.LineShape21.Y2 = 485
        '
        'LineShape22
        '
        Me.LineShape22.Name = "LineShape22"
        Me.LineShape22.X1 = 5
        Me.LineShape22.X2 = 475
        Me.LineShape22.Y1 = 512
        Me.LineShape22.Y2 = 512
        '
        'LineShape23
        '
        Me.LineShape23.Name = "LineShape23"
        Me.LineShape23.X1 = 232
        Me.LineShape23.X2 = 232
        Me.LineShape23.Y1 = 102
        Me.LineShape23.Y2 = 262
        '
        'LineShape24
        '
        Me.LineShape24.Name = "LineShape24"
        Me.LineShape24.X1 = 232
        Me.LineShape24.X2 = 232
        Me.LineShape24.Y1 = 432
        Me.LineShape24.Y2 = 512
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 5
        Me.LineShape2.X2 = 495
        Me.LineShape2.Y1 = 92
        Me.LineShape2.Y2 = 92
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 5
        Me.LineShape3.X2 = 495
        Me.LineShape3.Y1 = 259
        Me.LineShape3.Y2 = 259
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 5
        Me.LineShape4.X2 = 495
        Me.LineShape4.Y1 = 351
        Me.LineShape4.Y2 = 351
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 5
        Me.LineShape6.X2 = 495
        Me.LineShape6.Y1 = 472
        Me.LineShape6.Y2 = 472
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 245
        Me.LineShape7.X2 = 245
        Me.LineShape7.Y1 = 18
        Me.LineShape7.Y2 = 92
        '
        'LineShape8
        '
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 245
        Me.LineShape8.X2 = 245
        Me.LineShape8.Y1 = 92
        Me.LineShape8.Y2 = 259
        '
        'LineShape9
        '
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 245
        Me.LineShape9.X2 = 245
        Me.LineShape9.Y1 = 259
        Me.LineShape9.Y2 = 472
        '
        'LineShape10
        '
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = 5
        Me.LineShape10.X2 = 495
        Me.LineShape10.Y1 = 606
        Me.LineShape10.Y2 = 606
        '
        'Gefährliche_Stoffe_Güter
        '
        Me.Controls.Add(Me.Gefahrendiamant_Bearbeitung_PNL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Einsatz_CB)
        Me.Controls.Add(Me.Uhrzeit)
        Me.Controls.Add(Me.Datum_Zeit_MB)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ldf_Nummer_TXT)
        Me.Controls.Add(Me.Erstellt_von_LBL)
        Me.Controls.Add(Me.Erstellt_von_TXT)
        Me.Controls.Add(Me.Übersicht_DGV)
        Me.Controls.Add(Me.Neu_BTN)
        Me.Controls.Add(Me.speichern_BTN)
        Me.Controls.Add(Me.Felder_leeren_BTN)
        Me.Controls.Add(Me.Drucken_BTN)
        Me.Controls.Add(Me.Gefahrstoffdatenbank_öffnen_BTN)
        Me.Controls.Add(Me.Datenblatt_GB)
        Me.Controls.Add(Me.Erfassunsgbericht_GB)
        Me.ClientSize = New System.Drawing.Size(1270, 716)
        Me.Name = "Gefährliche_Stoffe_Güter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gefährliche Stoffe und Güter"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.WGK_PNL.ResumeLayout(False)
        Me.WGK_PNL.PerformLayout()
        Me.Wasser_PNL.ResumeLayout(False)
        Me.Wasser_PNL.PerformLayout()
        Me.entzündlich_PNL.ResumeLayout(False)
        Me.entzündlich_PNL.PerformLayout()
        Me.giftig_PNL.ResumeLayout(False)
        Me.giftig_PNL.PerformLayout()
        Me.Erfassunsgbericht_GB.ResumeLayout(False)
        Me.Erfassunsgbericht_GB.PerformLayout()
        Me.Datenblatt_GB.ResumeLayout(False)
        Me.Datenblatt_GB.PerformLayout()
        Me.Gefahrendiamant_Bearbeitung_PNL.ResumeLayout(False)
        Me.Gefahrendiamant_Bearbeitung_PNL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
