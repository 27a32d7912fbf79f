Partial Class Funkruf
    Inherits System.Windows.Forms.Form

    Friend WithEvents LagemeldungendungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VoranmeldungRDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TelNRToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RettungskarteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ResetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SprechwunschToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuStrip As MenuStrip
    Friend WithEvents DisponentenwechselToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents funkprotokoll_DGV As DataGridView
    Friend WithEvents Hunde_TSMI As ToolStripMenuItem
    Friend WithEvents DruckenFuProHundeToolStripMenuItemToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlleSperrenAufhebenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WeckerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Wecker_timer As Timer
    Friend WithEvents TaucherToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DruckenFuProTaucherToolStripMenuItemToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DatenbankUpdatdeAusführenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ModulverwaltungProfilToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChecklistToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents NurRegistrierteHelferAnzeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NachtAnsichtToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KachelnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Dispo_LBL As Label
    Friend WithEvents PG_Datenbank As ToolStripProgressBar
    Friend WithEvents Sanitätswachdienst_TSMI As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents SpendenDonateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BarcodeKonfigurierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DruckTestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KonfigurierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelferToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FahrzeugeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerbrauchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LagemeldungDruckenTSMI As ToolStripMenuItem
    Friend WithEvents AlleLagemeldungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UntereinsätzeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SupportAnfragenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StammdatenverwaltungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LizenzToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlarmadressenVerwaltungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DatenimporterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TelefonToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SchnittstelleAbrufen_Timer As Timer
End Class
