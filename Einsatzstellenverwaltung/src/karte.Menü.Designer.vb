Partial Class karte
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents labStatus_3 As System.Windows.Forms.Label
    Friend WithEvents LV_FzgVorauswahl_Status3 As Windows.Forms.ListView
    Friend WithEvents labStatus_4 As System.Windows.Forms.Label
    Friend WithEvents LV_FzgVorauswahl_Status4 As Windows.Forms.ListView

    Friend WithEvents FzgVorauswahl_PNL As Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As SplitContainer


    Friend WithEvents Split_Hilfs_PNL As Windows.Forms.SplitContainer
    Friend WithEvents FzgVorauswahl_Hilfs_PNL As Windows.Forms.Panel

    Friend WithEvents TP_Ansicht As Windows.Forms.TabPage
    Friend WithEvents Anzeige_GB As Windows.Forms.GroupBox
    Friend WithEvents chkSchadenskonten As Windows.Forms.CheckBox
    Friend WithEvents MENU_Ein_Aus_PNL As Windows.Forms.Panel
    Friend WithEvents PNL_GEO_MGRS As Windows.Forms.Panel
    Friend WithEvents CB_Koordinaten As Windows.Forms.ComboBox
    Friend WithEvents PNL_GEO_UTM As Windows.Forms.Panel
    Friend WithEvents Label10 As Windows.Forms.Label
    Friend WithEvents MTB_UTM_ZONE As Windows.Forms.MaskedTextBox
    Friend WithEvents Label11 As Windows.Forms.Label
    Friend WithEvents Label12 As Windows.Forms.Label
    Friend WithEvents PNL_GEO_DMS As Windows.Forms.Panel
    Friend WithEvents PNL_GEO_DMM As Windows.Forms.Panel
    Friend WithEvents PNL_GEO_DDD As Windows.Forms.Panel
    Friend WithEvents MTB_DDD_DE As Windows.Forms.MaskedTextBox
    Friend WithEvents MTB_DDD_DN As Windows.Forms.MaskedTextBox
    Friend WithEvents MTB_DMS_ME As Windows.Forms.MaskedTextBox
    Friend WithEvents MTB_DMS_MN As Windows.Forms.MaskedTextBox
    Friend WithEvents MTB_DMS_DE As Windows.Forms.MaskedTextBox
    Friend WithEvents MTB_DMS_DN As Windows.Forms.MaskedTextBox
    Friend WithEvents MTB_DMM_ME As Windows.Forms.MaskedTextBox
    Friend WithEvents MTB_DMM_MN As Windows.Forms.MaskedTextBox
    Friend WithEvents MTB_DMM_DE As Windows.Forms.MaskedTextBox
    Friend WithEvents MTB_DMM_DN As Windows.Forms.MaskedTextBox
    Friend WithEvents MTB_DMS_SE As Windows.Forms.MaskedTextBox
    Friend WithEvents MTB_DMS_SN As Windows.Forms.MaskedTextBox
    Friend WithEvents UPDOWN_DMS_EW As Windows.Forms.DomainUpDown
    Friend WithEvents UPDOWN_DMS_NS As Windows.Forms.DomainUpDown
    Friend WithEvents UPDOWN_DMM_EW As Windows.Forms.DomainUpDown
    Friend WithEvents UPDOWN_DMM_NS As Windows.Forms.DomainUpDown
    Friend WithEvents UPDOWN_DDD_EW As Windows.Forms.DomainUpDown
    Friend WithEvents UPDOWN_DDD_NS As Windows.Forms.DomainUpDown
    Friend WithEvents MTB_UTM_NORTH As Windows.Forms.MaskedTextBox
    Friend WithEvents MTB_UTM_EAST As Windows.Forms.MaskedTextBox
    Friend WithEvents Hintergrunds_PNL As System.Windows.Forms.Panel
    Friend WithEvents Funktion_BTN As Windows.Forms.RadioButton
    Friend WithEvents Ansicht_BTN As Windows.Forms.RadioButton
    Friend WithEvents Zeichen_BTN As Windows.Forms.RadioButton
    Friend WithEvents Koordinaten_BTN As Windows.Forms.RadioButton
    Friend WithEvents GB_Zoom_Einstellungen As Windows.Forms.GroupBox
    Friend WithEvents CBX_Objekte_ausblenden As Windows.Forms.CheckBox
    Friend WithEvents NUPDOWN_Zoom_Grenze As Windows.Forms.NumericUpDown
    Friend WithEvents ColumnHeader1 As Windows.Forms.ColumnHeader
    Friend WithEvents CMS_Marker As Windows.Forms.ContextMenuStrip
    Friend WithEvents InfoToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaktischeZeichenAnzeigenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObjektÖffnenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchadenskontoÖffnenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinsatzÖffnenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaktischesZeichenUmbenennenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
End Class
