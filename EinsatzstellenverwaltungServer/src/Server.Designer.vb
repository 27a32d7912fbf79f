<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Server
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Server_close_BTN As Button

    Friend WithEvents Tray_icon As NotifyIcon
    Friend WithEvents Notifyicon_CMS As ContextMenuStrip
    Friend WithEvents WiederherstellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Log_LBL As Label
    Friend WithEvents User_LBL As Label
    Friend WithEvents IP_List_CMS As ContextMenuStrip
    Friend WithEvents KopierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents USER_CMS As ContextMenuStrip
    Friend WithEvents LAN_IP_LB As ListBox
    Friend WithEvents LANIP_LBL As Label
    Friend WithEvents BenutzerEntfernenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Server_Meldungen_LV As ListView
    Friend WithEvents user_LV As ListView
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents MenüToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogfileImportierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents VersionLabel As Label
    Friend WithEvents ChangelogToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer_IP As Timer
    Friend WithEvents DatenbankFestlegenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DatenbankpasswortFestlegenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents rtbLog As RichTextBox
    Friend WithEvents User_LB As ListBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Server))
        Me.Server_close_BTN = New System.Windows.Forms.Button()
        Me.Tray_icon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Notifyicon_CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.WiederherstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IP_List_CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.USER_CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BenutzerEntfernenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Log_LBL = New System.Windows.Forms.Label()
        Me.User_LBL = New System.Windows.Forms.Label()
        Me.LAN_IP_LB = New System.Windows.Forms.ListBox()
        Me.LANIP_LBL = New System.Windows.Forms.Label()
        Me.Server_Meldungen_LV = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.user_LV = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenüToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogfileImportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangelogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatenbankFestlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatenbankpasswortFestlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.Timer_IP = New System.Windows.Forms.Timer(Me.components)
        Me.rtbLog = New System.Windows.Forms.RichTextBox()
        Me.User_LB = New System.Windows.Forms.ListBox()
        Me.Notifyicon_CMS.SuspendLayout()
        Me.IP_List_CMS.SuspendLayout()
        Me.USER_CMS.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Server_close_BTN
        '
        Me.Server_close_BTN.BackColor = System.Drawing.Color.Red
        Me.Server_close_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Server_close_BTN.Location = New System.Drawing.Point(755, 330)
        Me.Server_close_BTN.Name = "Server_close_BTN"
        Me.Server_close_BTN.Size = New System.Drawing.Size(137, 29)
        Me.Server_close_BTN.TabIndex = 1
        Me.Server_close_BTN.TabStop = False
        Me.Server_close_BTN.Text = "Server ausschalten"
        Me.Server_close_BTN.UseVisualStyleBackColor = False
        '
        'Tray_icon
        '
        Me.Tray_icon.ContextMenuStrip = Me.Notifyicon_CMS
        Me.Tray_icon.Icon = CType(resources.GetObject("Tray_icon.Icon"), System.Drawing.Icon)
        Me.Tray_icon.Text = "Server"
        Me.Tray_icon.Visible = True
        '
        'Notifyicon_CMS
        '
        Me.Notifyicon_CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WiederherstellenToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.Notifyicon_CMS.Name = "ContextMenuStrip1"
        Me.Notifyicon_CMS.Size = New System.Drawing.Size(172, 48)
        '
        'WiederherstellenToolStripMenuItem
        '
        Me.WiederherstellenToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WiederherstellenToolStripMenuItem.Name = "WiederherstellenToolStripMenuItem"
        Me.WiederherstellenToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.WiederherstellenToolStripMenuItem.Text = "Wiederherstellen"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'IP_List_CMS
        '
        Me.IP_List_CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopierenToolStripMenuItem})
        Me.IP_List_CMS.Name = "IP_List_CMS"
        Me.IP_List_CMS.Size = New System.Drawing.Size(122, 26)
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.KopierenToolStripMenuItem.Text = "Kopieren"
        '
        'USER_CMS
        '
        Me.USER_CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BenutzerEntfernenToolStripMenuItem})
        Me.USER_CMS.Name = "USER_CMS"
        Me.USER_CMS.Size = New System.Drawing.Size(175, 26)
        '
        'BenutzerEntfernenToolStripMenuItem
        '
        Me.BenutzerEntfernenToolStripMenuItem.Name = "BenutzerEntfernenToolStripMenuItem"
        Me.BenutzerEntfernenToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.BenutzerEntfernenToolStripMenuItem.Text = "Benutzer entfernen"
        '
        'Log_LBL
        '
        Me.Log_LBL.AutoSize = True
        Me.Log_LBL.Location = New System.Drawing.Point(12, 28)
        Me.Log_LBL.Name = "Log_LBL"
        Me.Log_LBL.Size = New System.Drawing.Size(59, 13)
        Me.Log_LBL.TabIndex = 5
        Me.Log_LBL.Text = "Server Log"
        '
        'User_LBL
        '
        Me.User_LBL.AutoSize = True
        Me.User_LBL.Location = New System.Drawing.Point(685, 28)
        Me.User_LBL.Name = "User_LBL"
        Me.User_LBL.Size = New System.Drawing.Size(67, 13)
        Me.User_LBL.TabIndex = 6
        Me.User_LBL.Text = "Benutzerliste"
        '
        'LAN_IP_LB
        '
        Me.LAN_IP_LB.ContextMenuStrip = Me.IP_List_CMS
        Me.LAN_IP_LB.FormattingEnabled = True
        Me.LAN_IP_LB.Location = New System.Drawing.Point(12, 312)
        Me.LAN_IP_LB.Name = "LAN_IP_LB"
        Me.LAN_IP_LB.Size = New System.Drawing.Size(305, 43)
        Me.LAN_IP_LB.TabIndex = 7
        '
        'LANIP_LBL
        '
        Me.LANIP_LBL.AutoSize = True
        Me.LANIP_LBL.Location = New System.Drawing.Point(12, 295)
        Me.LANIP_LBL.Name = "LANIP_LBL"
        Me.LANIP_LBL.Size = New System.Drawing.Size(134, 13)
        Me.LANIP_LBL.TabIndex = 8
        Me.LANIP_LBL.Text = "LAN (Local Area Network )"
        '
        'Server_Meldungen_LV
        '
        Me.Server_Meldungen_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.Server_Meldungen_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.Server_Meldungen_LV.Location = New System.Drawing.Point(12, 44)
        Me.Server_Meldungen_LV.Name = "Server_Meldungen_LV"
        Me.Server_Meldungen_LV.Size = New System.Drawing.Size(670, 245)
        Me.Server_Meldungen_LV.TabIndex = 9
        Me.Server_Meldungen_LV.UseCompatibleStateImageBehavior = False
        Me.Server_Meldungen_LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 483
        '
        'user_LV
        '
        Me.user_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.user_LV.ContextMenuStrip = Me.USER_CMS
        Me.user_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.user_LV.Location = New System.Drawing.Point(688, 44)
        Me.user_LV.Name = "user_LV"
        Me.user_LV.Size = New System.Drawing.Size(194, 245)
        Me.user_LV.TabIndex = 10
        Me.user_LV.UseCompatibleStateImageBehavior = False
        Me.user_LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 170
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenüToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(894, 24)
        Me.MenuStrip1.TabIndex = 11
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenüToolStripMenuItem
        '
        Me.MenüToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogfileImportierenToolStripMenuItem, Me.ChangelogToolStripMenuItem, Me.DatenbankFestlegenToolStripMenuItem, Me.DatenbankpasswortFestlegenToolStripMenuItem})
        Me.MenüToolStripMenuItem.Name = "MenüToolStripMenuItem"
        Me.MenüToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.MenüToolStripMenuItem.Text = "Menü"
        '
        'LogfileImportierenToolStripMenuItem
        '
        Me.LogfileImportierenToolStripMenuItem.Name = "LogfileImportierenToolStripMenuItem"
        Me.LogfileImportierenToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.LogfileImportierenToolStripMenuItem.Text = "Logfile importieren"
        '
        'ChangelogToolStripMenuItem
        '
        Me.ChangelogToolStripMenuItem.Name = "ChangelogToolStripMenuItem"
        Me.ChangelogToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ChangelogToolStripMenuItem.Text = "Changelog"
        '
        'DatenbankFestlegenToolStripMenuItem
        '
        Me.DatenbankFestlegenToolStripMenuItem.Name = "DatenbankFestlegenToolStripMenuItem"
        Me.DatenbankFestlegenToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.DatenbankFestlegenToolStripMenuItem.Text = "Datenbank festlegen"
        Me.DatenbankFestlegenToolStripMenuItem.Visible = False
        '
        'DatenbankpasswortFestlegenToolStripMenuItem
        '
        Me.DatenbankpasswortFestlegenToolStripMenuItem.Name = "DatenbankpasswortFestlegenToolStripMenuItem"
        Me.DatenbankpasswortFestlegenToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.DatenbankpasswortFestlegenToolStripMenuItem.Text = "Datenbankpasswort festlegen"
        Me.DatenbankpasswortFestlegenToolStripMenuItem.Visible = False
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VersionLabel.Location = New System.Drawing.Point(342, 338)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(116, 13)
        Me.VersionLabel.TabIndex = 12
        Me.VersionLabel.Text = "Sie verwenden Version"
        '
        'Timer_IP
        '
        Me.Timer_IP.Enabled = True
        Me.Timer_IP.Interval = 5000
        '
        'rtbLog
        '
        Me.rtbLog.HideSelection = False
        Me.rtbLog.Location = New System.Drawing.Point(862, 304)
        Me.rtbLog.MaxLength = 65000
        Me.rtbLog.Name = "rtbLog"
        Me.rtbLog.Size = New System.Drawing.Size(30, 20)
        Me.rtbLog.TabIndex = 13
        Me.rtbLog.Text = ""
        Me.rtbLog.Visible = False
        '
        'User_LB
        '
        Me.User_LB.FormattingEnabled = True
        Me.User_LB.Location = New System.Drawing.Point(818, 310)
        Me.User_LB.Name = "User_LB"
        Me.User_LB.Size = New System.Drawing.Size(38, 17)
        Me.User_LB.TabIndex = 14
        Me.User_LB.Visible = False
        '
        'Server
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 363)
        Me.Controls.Add(Me.User_LB)
        Me.Controls.Add(Me.rtbLog)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Server_Meldungen_LV)
        Me.Controls.Add(Me.Log_LBL)
        Me.Controls.Add(Me.user_LV)
        Me.Controls.Add(Me.LAN_IP_LB)
        Me.Controls.Add(Me.User_LBL)
        Me.Controls.Add(Me.LANIP_LBL)
        Me.Controls.Add(Me.Server_close_BTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Server"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Server"
        Me.Notifyicon_CMS.ResumeLayout(False)
        Me.IP_List_CMS.ResumeLayout(False)
        Me.USER_CMS.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
