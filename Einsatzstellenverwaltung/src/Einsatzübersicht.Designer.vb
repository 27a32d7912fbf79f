Partial Class Einsatzübersicht
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PNL_Einsätze = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DGV_Einsatzlaeuftlst = New System.Windows.Forms.DataGridView()
        Me.COL_L_Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_L_Einsatzort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_L_Priorität = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_L_Aufgabe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_L_Fahrzeuge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_L_Anfang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LäuftLabel = New System.Windows.Forms.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.PNL_offen = New System.Windows.Forms.Panel()
        Me.DGV_Einsatzoffenlst = New System.Windows.Forms.DataGridView()
        Me.Col_o_NR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_O_Einsatzort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_O_Proirität = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_O_Aufgabe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_O_Fahrzeuge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_O_Anfang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OffenLabel = New System.Windows.Forms.Label()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Einsatzübersicht_druck_DGV = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alarmstichwort_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Einsatzabgeschlossenlst = New System.Windows.Forms.DataGridView()
        Me.COL_A_NR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_A_Einsatzort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_A_Priorität = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_A_Aufgabe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_A_Fahrzeuge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_A_Anfang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COL_A_Ende = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AbgeschlossenLabel = New System.Windows.Forms.Label()
        Me.HaupteinsatzLabel = New System.Windows.Forms.Label()
        Me.neuerEinsatz_BTN = New System.Windows.Forms.Button()
        Me.PNL_HE = New System.Windows.Forms.Panel()
        Me.AlarmAusSchnittstelle_BTN = New System.Windows.Forms.Button()
        Me.AlarmUnitsButton = New System.Windows.Forms.Button()
        Me.DGV_Haupteinsatzlst = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alarmstichwort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PNL_rechts = New System.Windows.Forms.Panel()
        Me.PNL_links = New System.Windows.Forms.Panel()
        Me.FZ_Status_6 = New System.Windows.Forms.CheckBox()
        Me.Nur_FZ_über2_CB = New System.Windows.Forms.CheckBox()
        Me.Drucken_BTN = New System.Windows.Forms.Button()
        Me.DGV_Fahrzeuge = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Einsatz_FahrzeugStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EinsatzL_StatusTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_Status1TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_Status2TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_Status3TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_Status4TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_Status5TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_Status6TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_Status7TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_Status8TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_Status9TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_Status0TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_StandortTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_StandortändernTSTB = New System.Windows.Forms.ToolStripTextBox()
        Me.Einsatz_BesatzungTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.RückmeldungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_FunksprücheMarkierenTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_LagemeldungendungAufnehmenTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatz_VoranmeldungAufnehmenTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeckerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.FMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMS_JaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMS_NeinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FMS_FragenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einsatztimer = New System.Windows.Forms.Timer(Me.components)
        Me.EinsatzLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinsatzstatusStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BindingSource_Fahrzeuge = New System.Windows.Forms.BindingSource(Me.components)
        Me.Schnittstelle_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Fahrzeugfilter_CB = New Einsatzstellenverwaltung.AutoCompleteComboBox.SuggestComboBox()
        Me.PNL_Einsätze.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DGV_Einsatzlaeuftlst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PNL_offen.SuspendLayout()
        CType(Me.DGV_Einsatzoffenlst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.Einsatzübersicht_druck_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Einsatzabgeschlossenlst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PNL_HE.SuspendLayout()
        CType(Me.DGV_Haupteinsatzlst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PNL_rechts.SuspendLayout()
        Me.PNL_links.SuspendLayout()
        CType(Me.DGV_Fahrzeuge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Einsatz_FahrzeugStrip.SuspendLayout()
        Me.EinsatzstatusStrip.SuspendLayout()
        CType(Me.BindingSource_Fahrzeuge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PNL_Einsätze
        '
        Me.PNL_Einsätze.Controls.Add(Me.Panel4)
        Me.PNL_Einsätze.Controls.Add(Me.Splitter1)
        Me.PNL_Einsätze.Controls.Add(Me.PNL_offen)
        Me.PNL_Einsätze.Controls.Add(Me.Splitter3)
        Me.PNL_Einsätze.Controls.Add(Me.Panel5)
        Me.PNL_Einsätze.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNL_Einsätze.Location = New System.Drawing.Point(0, 107)
        Me.PNL_Einsätze.Name = "PNL_Einsätze"
        Me.PNL_Einsätze.Size = New System.Drawing.Size(720, 489)
        Me.PNL_Einsätze.TabIndex = 78
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV_Einsatzlaeuftlst)
        Me.Panel4.Controls.Add(Me.LäuftLabel)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 152)
        Me.Panel4.MinimumSize = New System.Drawing.Size(0, 50)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(720, 185)
        Me.Panel4.TabIndex = 6
        '
        'DGV_Einsatzlaeuftlst
        '
        Me.DGV_Einsatzlaeuftlst.AllowDrop = True
        Me.DGV_Einsatzlaeuftlst.AllowUserToAddRows = False
        Me.DGV_Einsatzlaeuftlst.AllowUserToDeleteRows = False
        Me.DGV_Einsatzlaeuftlst.AllowUserToResizeRows = False
        Me.DGV_Einsatzlaeuftlst.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Einsatzlaeuftlst.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Einsatzlaeuftlst.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COL_L_Nr, Me.COL_L_Einsatzort, Me.COL_L_Priorität, Me.DataGridViewTextBoxColumn16, Me.COL_L_Aufgabe, Me.COL_L_Fahrzeuge, Me.COL_L_Anfang})
        Me.DGV_Einsatzlaeuftlst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Einsatzlaeuftlst.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Einsatzlaeuftlst.Location = New System.Drawing.Point(0, 20)
        Me.DGV_Einsatzlaeuftlst.MultiSelect = False
        Me.DGV_Einsatzlaeuftlst.Name = "DGV_Einsatzlaeuftlst"
        Me.DGV_Einsatzlaeuftlst.ReadOnly = True
        Me.DGV_Einsatzlaeuftlst.RowHeadersVisible = False
        Me.DGV_Einsatzlaeuftlst.RowHeadersWidth = 51
        Me.DGV_Einsatzlaeuftlst.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Einsatzlaeuftlst.Size = New System.Drawing.Size(720, 165)
        Me.DGV_Einsatzlaeuftlst.TabIndex = 10
        '
        'COL_L_Nr
        '
        Me.COL_L_Nr.Frozen = True
        Me.COL_L_Nr.HeaderText = "Einsatz Nr"
        Me.COL_L_Nr.MinimumWidth = 6
        Me.COL_L_Nr.Name = "COL_L_Nr"
        Me.COL_L_Nr.ReadOnly = True
        Me.COL_L_Nr.Width = 80
        '
        'COL_L_Einsatzort
        '
        Me.COL_L_Einsatzort.Frozen = True
        Me.COL_L_Einsatzort.HeaderText = "Einsatzort"
        Me.COL_L_Einsatzort.MinimumWidth = 6
        Me.COL_L_Einsatzort.Name = "COL_L_Einsatzort"
        Me.COL_L_Einsatzort.ReadOnly = True
        Me.COL_L_Einsatzort.Width = 125
        '
        'COL_L_Priorität
        '
        Me.COL_L_Priorität.Frozen = True
        Me.COL_L_Priorität.HeaderText = "Proirität"
        Me.COL_L_Priorität.MinimumWidth = 6
        Me.COL_L_Priorität.Name = "COL_L_Priorität"
        Me.COL_L_Priorität.ReadOnly = True
        Me.COL_L_Priorität.Visible = False
        Me.COL_L_Priorität.Width = 60
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Alarmstichwort"
        Me.DataGridViewTextBoxColumn16.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 125
        '
        'COL_L_Aufgabe
        '
        Me.COL_L_Aufgabe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.COL_L_Aufgabe.HeaderText = "Aufgabe"
        Me.COL_L_Aufgabe.MinimumWidth = 6
        Me.COL_L_Aufgabe.Name = "COL_L_Aufgabe"
        Me.COL_L_Aufgabe.ReadOnly = True
        Me.COL_L_Aufgabe.Width = 150
        '
        'COL_L_Fahrzeuge
        '
        Me.COL_L_Fahrzeuge.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.COL_L_Fahrzeuge.HeaderText = "Fahrzeuge"
        Me.COL_L_Fahrzeuge.MinimumWidth = 6
        Me.COL_L_Fahrzeuge.Name = "COL_L_Fahrzeuge"
        Me.COL_L_Fahrzeuge.ReadOnly = True
        '
        'COL_L_Anfang
        '
        DataGridViewCellStyle1.Format = "g"
        Me.COL_L_Anfang.DefaultCellStyle = DataGridViewCellStyle1
        Me.COL_L_Anfang.HeaderText = "Anfang"
        Me.COL_L_Anfang.MinimumWidth = 6
        Me.COL_L_Anfang.Name = "COL_L_Anfang"
        Me.COL_L_Anfang.ReadOnly = True
        Me.COL_L_Anfang.Width = 125
        '
        'LäuftLabel
        '
        Me.LäuftLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.LäuftLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LäuftLabel.Location = New System.Drawing.Point(0, 0)
        Me.LäuftLabel.Name = "LäuftLabel"
        Me.LäuftLabel.Size = New System.Drawing.Size(720, 20)
        Me.LäuftLabel.TabIndex = 6
        Me.LäuftLabel.Text = "Läuft"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 142)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(720, 10)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'PNL_offen
        '
        Me.PNL_offen.Controls.Add(Me.DGV_Einsatzoffenlst)
        Me.PNL_offen.Controls.Add(Me.OffenLabel)
        Me.PNL_offen.Dock = System.Windows.Forms.DockStyle.Top
        Me.PNL_offen.Location = New System.Drawing.Point(0, 0)
        Me.PNL_offen.MinimumSize = New System.Drawing.Size(0, 50)
        Me.PNL_offen.Name = "PNL_offen"
        Me.PNL_offen.Size = New System.Drawing.Size(720, 142)
        Me.PNL_offen.TabIndex = 0
        '
        'DGV_Einsatzoffenlst
        '
        Me.DGV_Einsatzoffenlst.AllowDrop = True
        Me.DGV_Einsatzoffenlst.AllowUserToAddRows = False
        Me.DGV_Einsatzoffenlst.AllowUserToDeleteRows = False
        Me.DGV_Einsatzoffenlst.AllowUserToResizeRows = False
        Me.DGV_Einsatzoffenlst.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Einsatzoffenlst.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Einsatzoffenlst.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_o_NR, Me.col_O_Einsatzort, Me.COL_O_Proirität, Me.DataGridViewTextBoxColumn15, Me.COL_O_Aufgabe, Me.COL_O_Fahrzeuge, Me.Col_O_Anfang})
        Me.DGV_Einsatzoffenlst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Einsatzoffenlst.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Einsatzoffenlst.Location = New System.Drawing.Point(0, 20)
        Me.DGV_Einsatzoffenlst.MultiSelect = False
        Me.DGV_Einsatzoffenlst.Name = "DGV_Einsatzoffenlst"
        Me.DGV_Einsatzoffenlst.ReadOnly = True
        Me.DGV_Einsatzoffenlst.RowHeadersVisible = False
        Me.DGV_Einsatzoffenlst.RowHeadersWidth = 51
        Me.DGV_Einsatzoffenlst.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Einsatzoffenlst.Size = New System.Drawing.Size(720, 122)
        Me.DGV_Einsatzoffenlst.TabIndex = 6
        '
        'Col_o_NR
        '
        Me.Col_o_NR.Frozen = True
        Me.Col_o_NR.HeaderText = "Einsatz Nr"
        Me.Col_o_NR.MinimumWidth = 6
        Me.Col_o_NR.Name = "Col_o_NR"
        Me.Col_o_NR.ReadOnly = True
        Me.Col_o_NR.Width = 80
        '
        'col_O_Einsatzort
        '
        Me.col_O_Einsatzort.Frozen = True
        Me.col_O_Einsatzort.HeaderText = "Einsatzort"
        Me.col_O_Einsatzort.MinimumWidth = 6
        Me.col_O_Einsatzort.Name = "col_O_Einsatzort"
        Me.col_O_Einsatzort.ReadOnly = True
        Me.col_O_Einsatzort.Width = 125
        '
        'COL_O_Proirität
        '
        Me.COL_O_Proirität.Frozen = True
        Me.COL_O_Proirität.HeaderText = "Proirität"
        Me.COL_O_Proirität.MinimumWidth = 6
        Me.COL_O_Proirität.Name = "COL_O_Proirität"
        Me.COL_O_Proirität.ReadOnly = True
        Me.COL_O_Proirität.Visible = False
        Me.COL_O_Proirität.Width = 60
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.Frozen = True
        Me.DataGridViewTextBoxColumn15.HeaderText = "Alarmstichwort"
        Me.DataGridViewTextBoxColumn15.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 125
        '
        'COL_O_Aufgabe
        '
        Me.COL_O_Aufgabe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.COL_O_Aufgabe.HeaderText = "Aufgabe"
        Me.COL_O_Aufgabe.MinimumWidth = 6
        Me.COL_O_Aufgabe.Name = "COL_O_Aufgabe"
        Me.COL_O_Aufgabe.ReadOnly = True
        Me.COL_O_Aufgabe.Width = 150
        '
        'COL_O_Fahrzeuge
        '
        Me.COL_O_Fahrzeuge.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.COL_O_Fahrzeuge.HeaderText = "Fahrzeuge"
        Me.COL_O_Fahrzeuge.MinimumWidth = 6
        Me.COL_O_Fahrzeuge.Name = "COL_O_Fahrzeuge"
        Me.COL_O_Fahrzeuge.ReadOnly = True
        '
        'Col_O_Anfang
        '
        DataGridViewCellStyle2.Format = "g"
        Me.Col_O_Anfang.DefaultCellStyle = DataGridViewCellStyle2
        Me.Col_O_Anfang.HeaderText = "Anfang"
        Me.Col_O_Anfang.MinimumWidth = 6
        Me.Col_O_Anfang.Name = "Col_O_Anfang"
        Me.Col_O_Anfang.ReadOnly = True
        Me.Col_O_Anfang.Width = 125
        '
        'OffenLabel
        '
        Me.OffenLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.OffenLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OffenLabel.Location = New System.Drawing.Point(0, 0)
        Me.OffenLabel.Name = "OffenLabel"
        Me.OffenLabel.Size = New System.Drawing.Size(720, 20)
        Me.OffenLabel.TabIndex = 5
        Me.OffenLabel.Text = "Offen"
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter3.Location = New System.Drawing.Point(0, 337)
        Me.Splitter3.MinExtra = 50
        Me.Splitter3.MinSize = 50
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(720, 10)
        Me.Splitter3.TabIndex = 5
        Me.Splitter3.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Einsatzübersicht_druck_DGV)
        Me.Panel5.Controls.Add(Me.DGV_Einsatzabgeschlossenlst)
        Me.Panel5.Controls.Add(Me.AbgeschlossenLabel)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 347)
        Me.Panel5.MinimumSize = New System.Drawing.Size(0, 50)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(720, 142)
        Me.Panel5.TabIndex = 4
        '
        'Einsatzübersicht_druck_DGV
        '
        Me.Einsatzübersicht_druck_DGV.AllowDrop = True
        Me.Einsatzübersicht_druck_DGV.AllowUserToAddRows = False
        Me.Einsatzübersicht_druck_DGV.AllowUserToDeleteRows = False
        Me.Einsatzübersicht_druck_DGV.AllowUserToResizeRows = False
        Me.Einsatzübersicht_druck_DGV.BackgroundColor = System.Drawing.Color.Orange
        Me.Einsatzübersicht_druck_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Einsatzübersicht_druck_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn9, Me.Alarmstichwort_, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        Me.Einsatzübersicht_druck_DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Einsatzübersicht_druck_DGV.Location = New System.Drawing.Point(116, 55)
        Me.Einsatzübersicht_druck_DGV.MultiSelect = False
        Me.Einsatzübersicht_druck_DGV.Name = "Einsatzübersicht_druck_DGV"
        Me.Einsatzübersicht_druck_DGV.ReadOnly = True
        Me.Einsatzübersicht_druck_DGV.RowHeadersVisible = False
        Me.Einsatzübersicht_druck_DGV.RowHeadersWidth = 51
        Me.Einsatzübersicht_druck_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Einsatzübersicht_druck_DGV.Size = New System.Drawing.Size(373, 62)
        Me.Einsatzübersicht_druck_DGV.TabIndex = 77
        Me.Einsatzübersicht_druck_DGV.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.Frozen = True
        Me.DataGridViewTextBoxColumn8.HeaderText = "ENR"
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 80
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn12.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn12.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Proirität"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 60
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Einsatzort"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 125
        '
        'Alarmstichwort_
        '
        Me.Alarmstichwort_.HeaderText = "Alarmstichwort"
        Me.Alarmstichwort_.MinimumWidth = 6
        Me.Alarmstichwort_.Name = "Alarmstichwort_"
        Me.Alarmstichwort_.ReadOnly = True
        Me.Alarmstichwort_.Width = 125
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn11.HeaderText = "Aufgabe"
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 164
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle3.Format = "g"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn13.HeaderText = "Anfang"
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 125
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle4.Format = "g"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn14.HeaderText = "Ende"
        Me.DataGridViewTextBoxColumn14.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 125
        '
        'DGV_Einsatzabgeschlossenlst
        '
        Me.DGV_Einsatzabgeschlossenlst.AllowDrop = True
        Me.DGV_Einsatzabgeschlossenlst.AllowUserToAddRows = False
        Me.DGV_Einsatzabgeschlossenlst.AllowUserToDeleteRows = False
        Me.DGV_Einsatzabgeschlossenlst.AllowUserToResizeRows = False
        Me.DGV_Einsatzabgeschlossenlst.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Einsatzabgeschlossenlst.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Einsatzabgeschlossenlst.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COL_A_NR, Me.COL_A_Einsatzort, Me.COL_A_Priorität, Me.DataGridViewTextBoxColumn17, Me.COL_A_Aufgabe, Me.COL_A_Fahrzeuge, Me.COL_A_Anfang, Me.COL_A_Ende})
        Me.DGV_Einsatzabgeschlossenlst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Einsatzabgeschlossenlst.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Einsatzabgeschlossenlst.Location = New System.Drawing.Point(0, 20)
        Me.DGV_Einsatzabgeschlossenlst.MultiSelect = False
        Me.DGV_Einsatzabgeschlossenlst.Name = "DGV_Einsatzabgeschlossenlst"
        Me.DGV_Einsatzabgeschlossenlst.ReadOnly = True
        Me.DGV_Einsatzabgeschlossenlst.RowHeadersVisible = False
        Me.DGV_Einsatzabgeschlossenlst.RowHeadersWidth = 51
        Me.DGV_Einsatzabgeschlossenlst.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Einsatzabgeschlossenlst.Size = New System.Drawing.Size(720, 122)
        Me.DGV_Einsatzabgeschlossenlst.TabIndex = 11
        '
        'COL_A_NR
        '
        Me.COL_A_NR.Frozen = True
        Me.COL_A_NR.HeaderText = "Einsatz Nr"
        Me.COL_A_NR.MinimumWidth = 6
        Me.COL_A_NR.Name = "COL_A_NR"
        Me.COL_A_NR.ReadOnly = True
        Me.COL_A_NR.Width = 80
        '
        'COL_A_Einsatzort
        '
        Me.COL_A_Einsatzort.Frozen = True
        Me.COL_A_Einsatzort.HeaderText = "Einsatzort"
        Me.COL_A_Einsatzort.MinimumWidth = 6
        Me.COL_A_Einsatzort.Name = "COL_A_Einsatzort"
        Me.COL_A_Einsatzort.ReadOnly = True
        Me.COL_A_Einsatzort.Width = 125
        '
        'COL_A_Priorität
        '
        Me.COL_A_Priorität.Frozen = True
        Me.COL_A_Priorität.HeaderText = "Proirität"
        Me.COL_A_Priorität.MinimumWidth = 6
        Me.COL_A_Priorität.Name = "COL_A_Priorität"
        Me.COL_A_Priorität.ReadOnly = True
        Me.COL_A_Priorität.Visible = False
        Me.COL_A_Priorität.Width = 60
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.Frozen = True
        Me.DataGridViewTextBoxColumn17.HeaderText = "Alarmstichwort"
        Me.DataGridViewTextBoxColumn17.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 125
        '
        'COL_A_Aufgabe
        '
        Me.COL_A_Aufgabe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.COL_A_Aufgabe.Frozen = True
        Me.COL_A_Aufgabe.HeaderText = "Aufgabe"
        Me.COL_A_Aufgabe.MinimumWidth = 6
        Me.COL_A_Aufgabe.Name = "COL_A_Aufgabe"
        Me.COL_A_Aufgabe.ReadOnly = True
        Me.COL_A_Aufgabe.Width = 125
        '
        'COL_A_Fahrzeuge
        '
        Me.COL_A_Fahrzeuge.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.COL_A_Fahrzeuge.HeaderText = "Fahrzeuge"
        Me.COL_A_Fahrzeuge.MinimumWidth = 6
        Me.COL_A_Fahrzeuge.Name = "COL_A_Fahrzeuge"
        Me.COL_A_Fahrzeuge.ReadOnly = True
        '
        'COL_A_Anfang
        '
        DataGridViewCellStyle5.Format = "g"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.COL_A_Anfang.DefaultCellStyle = DataGridViewCellStyle5
        Me.COL_A_Anfang.HeaderText = "Anfang"
        Me.COL_A_Anfang.MinimumWidth = 6
        Me.COL_A_Anfang.Name = "COL_A_Anfang"
        Me.COL_A_Anfang.ReadOnly = True
        Me.COL_A_Anfang.Width = 125
        '
        'COL_A_Ende
        '
        DataGridViewCellStyle6.Format = "g"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.COL_A_Ende.DefaultCellStyle = DataGridViewCellStyle6
        Me.COL_A_Ende.HeaderText = "Ende"
        Me.COL_A_Ende.MinimumWidth = 6
        Me.COL_A_Ende.Name = "COL_A_Ende"
        Me.COL_A_Ende.ReadOnly = True
        Me.COL_A_Ende.Width = 125
        '
        'AbgeschlossenLabel
        '
        Me.AbgeschlossenLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AbgeschlossenLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbgeschlossenLabel.Location = New System.Drawing.Point(0, 0)
        Me.AbgeschlossenLabel.Name = "AbgeschlossenLabel"
        Me.AbgeschlossenLabel.Size = New System.Drawing.Size(720, 20)
        Me.AbgeschlossenLabel.TabIndex = 7
        Me.AbgeschlossenLabel.Text = "Abgeschlossen"
        '
        'HaupteinsatzLabel
        '
        Me.HaupteinsatzLabel.AutoSize = True
        Me.HaupteinsatzLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HaupteinsatzLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HaupteinsatzLabel.Location = New System.Drawing.Point(0, 0)
        Me.HaupteinsatzLabel.Name = "HaupteinsatzLabel"
        Me.HaupteinsatzLabel.Size = New System.Drawing.Size(138, 25)
        Me.HaupteinsatzLabel.TabIndex = 76
        Me.HaupteinsatzLabel.Text = "Haupteinsatz"
        '
        'neuerEinsatz_BTN
        '
        Me.neuerEinsatz_BTN.BackColor = System.Drawing.Color.Red
        Me.neuerEinsatz_BTN.Cursor = System.Windows.Forms.Cursors.Default
        Me.neuerEinsatz_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.neuerEinsatz_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.neuerEinsatz_BTN.Location = New System.Drawing.Point(0, 77)
        Me.neuerEinsatz_BTN.Name = "neuerEinsatz_BTN"
        Me.neuerEinsatz_BTN.Size = New System.Drawing.Size(217, 23)
        Me.neuerEinsatz_BTN.TabIndex = 75
        Me.neuerEinsatz_BTN.Text = "&Neuen Einsatz erstellen"
        Me.neuerEinsatz_BTN.UseVisualStyleBackColor = False
        '
        'PNL_HE
        '
        Me.PNL_HE.Controls.Add(Me.AlarmAusSchnittstelle_BTN)
        Me.PNL_HE.Controls.Add(Me.AlarmUnitsButton)
        Me.PNL_HE.Controls.Add(Me.DGV_Haupteinsatzlst)
        Me.PNL_HE.Controls.Add(Me.HaupteinsatzLabel)
        Me.PNL_HE.Controls.Add(Me.neuerEinsatz_BTN)
        Me.PNL_HE.Dock = System.Windows.Forms.DockStyle.Top
        Me.PNL_HE.Location = New System.Drawing.Point(0, 0)
        Me.PNL_HE.Name = "PNL_HE"
        Me.PNL_HE.Size = New System.Drawing.Size(720, 107)
        Me.PNL_HE.TabIndex = 82
        '
        'AlarmAusSchnittstelle_BTN
        '
        Me.AlarmAusSchnittstelle_BTN.BackColor = System.Drawing.Color.Snow
        Me.AlarmAusSchnittstelle_BTN.Cursor = System.Windows.Forms.Cursors.Default
        Me.AlarmAusSchnittstelle_BTN.Enabled = False
        Me.AlarmAusSchnittstelle_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.AlarmAusSchnittstelle_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlarmAusSchnittstelle_BTN.Location = New System.Drawing.Point(446, 77)
        Me.AlarmAusSchnittstelle_BTN.Name = "AlarmAusSchnittstelle_BTN"
        Me.AlarmAusSchnittstelle_BTN.Size = New System.Drawing.Size(217, 23)
        Me.AlarmAusSchnittstelle_BTN.TabIndex = 78
        Me.AlarmAusSchnittstelle_BTN.Text = "Einsatz aus &Schnittstelle"
        Me.AlarmAusSchnittstelle_BTN.UseVisualStyleBackColor = False
        Me.AlarmAusSchnittstelle_BTN.Visible = False
        '
        'AlarmUnitsButton
        '
        Me.AlarmUnitsButton.BackColor = System.Drawing.Color.Orange
        Me.AlarmUnitsButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.AlarmUnitsButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.AlarmUnitsButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlarmUnitsButton.Location = New System.Drawing.Point(223, 77)
        Me.AlarmUnitsButton.Name = "AlarmUnitsButton"
        Me.AlarmUnitsButton.Size = New System.Drawing.Size(217, 23)
        Me.AlarmUnitsButton.TabIndex = 77
        Me.AlarmUnitsButton.Text = "&Einheiten alarmieren"
        Me.AlarmUnitsButton.UseVisualStyleBackColor = False
        '
        'DGV_Haupteinsatzlst
        '
        Me.DGV_Haupteinsatzlst.AllowDrop = True
        Me.DGV_Haupteinsatzlst.AllowUserToAddRows = False
        Me.DGV_Haupteinsatzlst.AllowUserToDeleteRows = False
        Me.DGV_Haupteinsatzlst.AllowUserToResizeRows = False
        Me.DGV_Haupteinsatzlst.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Haupteinsatzlst.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Haupteinsatzlst.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Alarmstichwort, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.DGV_Haupteinsatzlst.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV_Haupteinsatzlst.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Haupteinsatzlst.Location = New System.Drawing.Point(0, 25)
        Me.DGV_Haupteinsatzlst.MultiSelect = False
        Me.DGV_Haupteinsatzlst.Name = "DGV_Haupteinsatzlst"
        Me.DGV_Haupteinsatzlst.ReadOnly = True
        Me.DGV_Haupteinsatzlst.RowHeadersVisible = False
        Me.DGV_Haupteinsatzlst.RowHeadersWidth = 51
        Me.DGV_Haupteinsatzlst.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Haupteinsatzlst.Size = New System.Drawing.Size(720, 51)
        Me.DGV_Haupteinsatzlst.TabIndex = 12
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "Einsatz Nr"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "Einsatzort"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 125
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.Frozen = True
        Me.DataGridViewTextBoxColumn3.HeaderText = "Proirität"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'Alarmstichwort
        '
        Me.Alarmstichwort.Frozen = True
        Me.Alarmstichwort.HeaderText = "Alarmstichwort"
        Me.Alarmstichwort.MinimumWidth = 6
        Me.Alarmstichwort.Name = "Alarmstichwort"
        Me.Alarmstichwort.ReadOnly = True
        Me.Alarmstichwort.Width = 125
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn4.Frozen = True
        Me.DataGridViewTextBoxColumn4.HeaderText = "Aufgabe"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 125
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.HeaderText = "Fahrzeuge"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle7.Format = "g"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn6.HeaderText = "Anfang"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 125
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle8.Format = "g"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn7.HeaderText = "Ende"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 125
        '
        'PNL_rechts
        '
        Me.PNL_rechts.Controls.Add(Me.PNL_Einsätze)
        Me.PNL_rechts.Controls.Add(Me.PNL_HE)
        Me.PNL_rechts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNL_rechts.Location = New System.Drawing.Point(275, 0)
        Me.PNL_rechts.Name = "PNL_rechts"
        Me.PNL_rechts.Size = New System.Drawing.Size(720, 596)
        Me.PNL_rechts.TabIndex = 11
        '
        'PNL_links
        '
        Me.PNL_links.Controls.Add(Me.Fahrzeugfilter_CB)
        Me.PNL_links.Controls.Add(Me.FZ_Status_6)
        Me.PNL_links.Controls.Add(Me.Nur_FZ_über2_CB)
        Me.PNL_links.Controls.Add(Me.Drucken_BTN)
        Me.PNL_links.Controls.Add(Me.DGV_Fahrzeuge)
        Me.PNL_links.Controls.Add(Me.Label1)
        Me.PNL_links.Dock = System.Windows.Forms.DockStyle.Left
        Me.PNL_links.Location = New System.Drawing.Point(0, 0)
        Me.PNL_links.Name = "PNL_links"
        Me.PNL_links.Size = New System.Drawing.Size(275, 596)
        Me.PNL_links.TabIndex = 78
        '
        'FZ_Status_6
        '
        Me.FZ_Status_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FZ_Status_6.AutoSize = True
        Me.FZ_Status_6.Location = New System.Drawing.Point(28, 553)
        Me.FZ_Status_6.Name = "FZ_Status_6"
        Me.FZ_Status_6.Size = New System.Drawing.Size(234, 20)
        Me.FZ_Status_6.TabIndex = 80
        Me.FZ_Status_6.Text = "Fahrzeuge im Status 6 ausblenden"
        Me.FZ_Status_6.UseVisualStyleBackColor = True
        '
        'Nur_FZ_über2_CB
        '
        Me.Nur_FZ_über2_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Nur_FZ_über2_CB.AutoSize = True
        Me.Nur_FZ_über2_CB.Location = New System.Drawing.Point(28, 536)
        Me.Nur_FZ_über2_CB.Name = "Nur_FZ_über2_CB"
        Me.Nur_FZ_über2_CB.Size = New System.Drawing.Size(255, 20)
        Me.Nur_FZ_über2_CB.TabIndex = 79
        Me.Nur_FZ_über2_CB.Text = "Nur Fahrzeuge mit Status > 2 anzeigen"
        Me.Nur_FZ_über2_CB.UseVisualStyleBackColor = True
        '
        'Drucken_BTN
        '
        Me.Drucken_BTN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Drucken_BTN.Location = New System.Drawing.Point(0, 573)
        Me.Drucken_BTN.Name = "Drucken_BTN"
        Me.Drucken_BTN.Size = New System.Drawing.Size(275, 23)
        Me.Drucken_BTN.TabIndex = 78
        Me.Drucken_BTN.TabStop = False
        Me.Drucken_BTN.Text = "Einsatzübersicht drucken"
        Me.Drucken_BTN.UseVisualStyleBackColor = True
        '
        'DGV_Fahrzeuge
        '
        Me.DGV_Fahrzeuge.AllowUserToAddRows = False
        Me.DGV_Fahrzeuge.AllowUserToDeleteRows = False
        Me.DGV_Fahrzeuge.AllowUserToOrderColumns = True
        Me.DGV_Fahrzeuge.AllowUserToResizeRows = False
        Me.DGV_Fahrzeuge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGV_Fahrzeuge.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGV_Fahrzeuge.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Fahrzeuge.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Fahrzeuge.Location = New System.Drawing.Point(11, 6)
        Me.DGV_Fahrzeuge.Name = "DGV_Fahrzeuge"
        Me.DGV_Fahrzeuge.ReadOnly = True
        Me.DGV_Fahrzeuge.RowHeadersVisible = False
        Me.DGV_Fahrzeuge.RowHeadersWidth = 51
        Me.DGV_Fahrzeuge.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Fahrzeuge.Size = New System.Drawing.Size(258, 507)
        Me.DGV_Fahrzeuge.TabIndex = 77
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 519)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 16)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "Funkruf"
        '
        'Einsatz_FahrzeugStrip
        '
        Me.Einsatz_FahrzeugStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Einsatz_FahrzeugStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinsatzL_StatusTSMI, Me.Einsatz_StandortTSMI, Me.Einsatz_BesatzungTSMI, Me.ToolStripSeparator10, Me.RückmeldungToolStripMenuItem, Me.Einsatz_FunksprücheMarkierenTSMI, Me.Einsatz_LagemeldungendungAufnehmenTSMI, Me.Einsatz_VoranmeldungAufnehmenTSMI, Me.WeckerToolStripMenuItem, Me.ToolStripSeparator1, Me.FMSToolStripMenuItem})
        Me.Einsatz_FahrzeugStrip.Name = "ContextMenuStrip1"
        Me.Einsatz_FahrzeugStrip.Size = New System.Drawing.Size(254, 232)
        '
        'EinsatzL_StatusTSMI
        '
        Me.EinsatzL_StatusTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Einsatz_Status1TSMI, Me.Einsatz_Status2TSMI, Me.Einsatz_Status3TSMI, Me.Einsatz_Status4TSMI, Me.Einsatz_Status5TSMI, Me.Einsatz_Status6TSMI, Me.Einsatz_Status7TSMI, Me.Einsatz_Status8TSMI, Me.Einsatz_Status9TSMI, Me.Einsatz_Status0TSMI})
        Me.EinsatzL_StatusTSMI.Name = "EinsatzL_StatusTSMI"
        Me.EinsatzL_StatusTSMI.Size = New System.Drawing.Size(253, 24)
        Me.EinsatzL_StatusTSMI.Text = "Status"
        '
        'Einsatz_Status1TSMI
        '
        Me.Einsatz_Status1TSMI.Name = "Einsatz_Status1TSMI"
        Me.Einsatz_Status1TSMI.Size = New System.Drawing.Size(100, 26)
        Me.Einsatz_Status1TSMI.Text = "1"
        '
        'Einsatz_Status2TSMI
        '
        Me.Einsatz_Status2TSMI.Name = "Einsatz_Status2TSMI"
        Me.Einsatz_Status2TSMI.Size = New System.Drawing.Size(100, 26)
        Me.Einsatz_Status2TSMI.Text = "2"
        '
        'Einsatz_Status3TSMI
        '
        Me.Einsatz_Status3TSMI.Name = "Einsatz_Status3TSMI"
        Me.Einsatz_Status3TSMI.Size = New System.Drawing.Size(100, 26)
        Me.Einsatz_Status3TSMI.Text = "3"
        '
        'Einsatz_Status4TSMI
        '
        Me.Einsatz_Status4TSMI.Name = "Einsatz_Status4TSMI"
        Me.Einsatz_Status4TSMI.Size = New System.Drawing.Size(100, 26)
        Me.Einsatz_Status4TSMI.Text = "4"
        '
        'Einsatz_Status5TSMI
        '
        Me.Einsatz_Status5TSMI.Name = "Einsatz_Status5TSMI"
        Me.Einsatz_Status5TSMI.Size = New System.Drawing.Size(100, 26)
        Me.Einsatz_Status5TSMI.Text = "5"
        '
        'Einsatz_Status6TSMI
        '
        Me.Einsatz_Status6TSMI.Name = "Einsatz_Status6TSMI"
        Me.Einsatz_Status6TSMI.Size = New System.Drawing.Size(100, 26)
        Me.Einsatz_Status6TSMI.Text = "6"
        '
        'Einsatz_Status7TSMI
        '
        Me.Einsatz_Status7TSMI.Name = "Einsatz_Status7TSMI"
        Me.Einsatz_Status7TSMI.Size = New System.Drawing.Size(100, 26)
        Me.Einsatz_Status7TSMI.Text = "7"
        '
        'Einsatz_Status8TSMI
        '
        Me.Einsatz_Status8TSMI.Name = "Einsatz_Status8TSMI"
        Me.Einsatz_Status8TSMI.Size = New System.Drawing.Size(100, 26)
        Me.Einsatz_Status8TSMI.Text = "8"
        '
        'Einsatz_Status9TSMI
        '
        Me.Einsatz_Status9TSMI.Name = "Einsatz_Status9TSMI"
        Me.Einsatz_Status9TSMI.Size = New System.Drawing.Size(100, 26)
        Me.Einsatz_Status9TSMI.Text = "9"
        '
        'Einsatz_Status0TSMI
        '
        Me.Einsatz_Status0TSMI.Name = "Einsatz_Status0TSMI"
        Me.Einsatz_Status0TSMI.Size = New System.Drawing.Size(100, 26)
        Me.Einsatz_Status0TSMI.Text = "0"
        '
        'Einsatz_StandortTSMI
        '
        Me.Einsatz_StandortTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Einsatz_StandortändernTSTB})
        Me.Einsatz_StandortTSMI.Name = "Einsatz_StandortTSMI"
        Me.Einsatz_StandortTSMI.Size = New System.Drawing.Size(253, 24)
        Me.Einsatz_StandortTSMI.Text = "Standort"
        '
        'Einsatz_StandortändernTSTB
        '
        Me.Einsatz_StandortändernTSTB.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Einsatz_StandortändernTSTB.Name = "Einsatz_StandortändernTSTB"
        Me.Einsatz_StandortändernTSTB.Size = New System.Drawing.Size(100, 27)
        '
        'Einsatz_BesatzungTSMI
        '
        Me.Einsatz_BesatzungTSMI.Name = "Einsatz_BesatzungTSMI"
        Me.Einsatz_BesatzungTSMI.Size = New System.Drawing.Size(253, 24)
        Me.Einsatz_BesatzungTSMI.Text = "Besatzung"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(250, 6)
        '
        'RückmeldungToolStripMenuItem
        '
        Me.RückmeldungToolStripMenuItem.Name = "RückmeldungToolStripMenuItem"
        Me.RückmeldungToolStripMenuItem.Size = New System.Drawing.Size(253, 24)
        Me.RückmeldungToolStripMenuItem.Text = "Rückmeldung"
        '
        'Einsatz_FunksprücheMarkierenTSMI
        '
        Me.Einsatz_FunksprücheMarkierenTSMI.Name = "Einsatz_FunksprücheMarkierenTSMI"
        Me.Einsatz_FunksprücheMarkierenTSMI.Size = New System.Drawing.Size(253, 24)
        Me.Einsatz_FunksprücheMarkierenTSMI.Text = "Funksprüche anzeigen"
        '
        'Einsatz_LagemeldungendungAufnehmenTSMI
        '
        Me.Einsatz_LagemeldungendungAufnehmenTSMI.Name = "Einsatz_LagemeldungendungAufnehmenTSMI"
        Me.Einsatz_LagemeldungendungAufnehmenTSMI.Size = New System.Drawing.Size(253, 24)
        Me.Einsatz_LagemeldungendungAufnehmenTSMI.Text = "Lagemeldung aufnehmen"
        '
        'Einsatz_VoranmeldungAufnehmenTSMI
        '
        Me.Einsatz_VoranmeldungAufnehmenTSMI.Name = "Einsatz_VoranmeldungAufnehmenTSMI"
        Me.Einsatz_VoranmeldungAufnehmenTSMI.Size = New System.Drawing.Size(253, 24)
        Me.Einsatz_VoranmeldungAufnehmenTSMI.Text = "Voranmeldung aufnehmen"
        Me.Einsatz_VoranmeldungAufnehmenTSMI.Visible = False
        '
        'WeckerToolStripMenuItem
        '
        Me.WeckerToolStripMenuItem.Name = "WeckerToolStripMenuItem"
        Me.WeckerToolStripMenuItem.Size = New System.Drawing.Size(253, 24)
        Me.WeckerToolStripMenuItem.Text = "Wecker"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(250, 6)
        '
        'FMSToolStripMenuItem
        '
        Me.FMSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FMS_JaToolStripMenuItem, Me.FMS_NeinToolStripMenuItem, Me.FMS_FragenToolStripMenuItem})
        Me.FMSToolStripMenuItem.Name = "FMSToolStripMenuItem"
        Me.FMSToolStripMenuItem.Size = New System.Drawing.Size(253, 24)
        Me.FMSToolStripMenuItem.Text = "FMS Auswertung :"
        '
        'FMS_JaToolStripMenuItem
        '
        Me.FMS_JaToolStripMenuItem.Name = "FMS_JaToolStripMenuItem"
        Me.FMS_JaToolStripMenuItem.Size = New System.Drawing.Size(137, 26)
        Me.FMS_JaToolStripMenuItem.Text = "ja"
        '
        'FMS_NeinToolStripMenuItem
        '
        Me.FMS_NeinToolStripMenuItem.Name = "FMS_NeinToolStripMenuItem"
        Me.FMS_NeinToolStripMenuItem.Size = New System.Drawing.Size(137, 26)
        Me.FMS_NeinToolStripMenuItem.Text = "nein"
        '
        'FMS_FragenToolStripMenuItem
        '
        Me.FMS_FragenToolStripMenuItem.Name = "FMS_FragenToolStripMenuItem"
        Me.FMS_FragenToolStripMenuItem.Size = New System.Drawing.Size(137, 26)
        Me.FMS_FragenToolStripMenuItem.Text = "Fragen"
        '
        'Einsatztimer
        '
        Me.Einsatztimer.Interval = 120000
        '
        'EinsatzLöschenToolStripMenuItem
        '
        Me.EinsatzLöschenToolStripMenuItem.Enabled = False
        Me.EinsatzLöschenToolStripMenuItem.Name = "EinsatzLöschenToolStripMenuItem"
        Me.EinsatzLöschenToolStripMenuItem.Size = New System.Drawing.Size(178, 24)
        Me.EinsatzLöschenToolStripMenuItem.Text = "Einsatz löschen"
        '
        'EinsatzstatusStrip
        '
        Me.EinsatzstatusStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.EinsatzstatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinsatzLöschenToolStripMenuItem})
        Me.EinsatzstatusStrip.Name = "ContextMenuStrip2"
        Me.EinsatzstatusStrip.Size = New System.Drawing.Size(179, 28)
        '
        'Schnittstelle_Timer
        '
        Me.Schnittstelle_Timer.Enabled = True
        Me.Schnittstelle_Timer.Interval = 1000
        '
        'Fahrzeugfilter_CB
        '
        Me.Fahrzeugfilter_CB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fahrzeugfilter_CB.FilterRule = Nothing
        Me.Fahrzeugfilter_CB.FormattingEnabled = True
        Me.Fahrzeugfilter_CB.Location = New System.Drawing.Point(88, 519)
        Me.Fahrzeugfilter_CB.Name = "Fahrzeugfilter_CB"
        Me.Fahrzeugfilter_CB.PropertySelector = Nothing
        Me.Fahrzeugfilter_CB.Size = New System.Drawing.Size(181, 24)
        Me.Fahrzeugfilter_CB.SuggestBoxHeight = 96
        Me.Fahrzeugfilter_CB.SuggestListOrderRule = Nothing
        Me.Fahrzeugfilter_CB.TabIndex = 75
        '
        'Einsatzübersicht
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.PNL_rechts)
        Me.Controls.Add(Me.PNL_links)
        Me.Name = "Einsatzübersicht"
        Me.Size = New System.Drawing.Size(995, 596)
        Me.PNL_Einsätze.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.DGV_Einsatzlaeuftlst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PNL_offen.ResumeLayout(False)
        CType(Me.DGV_Einsatzoffenlst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.Einsatzübersicht_druck_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Einsatzabgeschlossenlst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PNL_HE.ResumeLayout(False)
        Me.PNL_HE.PerformLayout()
        CType(Me.DGV_Haupteinsatzlst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PNL_rechts.ResumeLayout(False)
        Me.PNL_links.ResumeLayout(False)
        Me.PNL_links.PerformLayout()
        CType(Me.DGV_Fahrzeuge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Einsatz_FahrzeugStrip.ResumeLayout(False)
        Me.EinsatzstatusStrip.ResumeLayout(False)
        CType(Me.BindingSource_Fahrzeuge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
