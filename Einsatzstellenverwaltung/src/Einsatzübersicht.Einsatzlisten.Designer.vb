Partial Class Einsatzübersicht
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents PNL_Einsätze As System.Windows.Forms.Panel
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents AbgeschlossenLabel As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents LäuftLabel As System.Windows.Forms.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents PNL_offen As System.Windows.Forms.Panel
    Friend WithEvents OffenLabel As System.Windows.Forms.Label
    Friend WithEvents HaupteinsatzLabel As System.Windows.Forms.Label
    Friend WithEvents neuerEinsatz_BTN As System.Windows.Forms.Button
    Friend WithEvents DGV_Einsatzlaeuftlst As System.Windows.Forms.DataGridView
    Friend WithEvents DGV_Einsatzoffenlst As System.Windows.Forms.DataGridView


    Friend WithEvents DGV_Einsatzabgeschlossenlst As System.Windows.Forms.DataGridView
    Friend WithEvents PNL_HE As System.Windows.Forms.Panel
    Friend WithEvents PNL_rechts As System.Windows.Forms.Panel
    Friend WithEvents PNL_links As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV_Fahrzeuge As System.Windows.Forms.DataGridView
    Friend WithEvents Einsatz_FahrzeugStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EinsatzL_StatusTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_Status1TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_Status2TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_Status3TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_Status4TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_Status5TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_Status6TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_Status7TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_Status8TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_Status9TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_Status0TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_StandortTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_StandortändernTSTB As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Einsatz_BesatzungTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Einsatz_FunksprücheMarkierenTSMI As Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_LagemeldungendungAufnehmenTSMI As Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einsatz_VoranmeldungAufnehmenTSMI As Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV_Haupteinsatzlst As Windows.Forms.DataGridView
    Friend WithEvents Einsatztimer As Windows.Forms.Timer
    Friend WithEvents EinsatzLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EinsatzstatusStrip As ContextMenuStrip
End Class
