<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Admin
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Admin))
        Me.EinsatzleitungPW = New System.Windows.Forms.TextBox()
        Me.Admin_BG_PB = New System.Windows.Forms.PictureBox()
        Me.KonfigPW = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Version_BTN = New System.Windows.Forms.Button()
        Me.Konfi_LB = New System.Windows.Forms.Label()
        Me.EL_PW_LBL = New System.Windows.Forms.Label()
        Me.DB_Version_LBL = New System.Windows.Forms.Label()
        Me.Konfig_BTN = New System.Windows.Forms.Button()
        Me.Alle_Einsätze_löschen_BTN = New System.Windows.Forms.Button()
        CType(Me.Admin_BG_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EinsatzleitungPW
        '
        Me.EinsatzleitungPW.BackColor = System.Drawing.Color.Red
        Me.EinsatzleitungPW.Location = New System.Drawing.Point(105, 257)
        Me.EinsatzleitungPW.Name = "EinsatzleitungPW"
        Me.EinsatzleitungPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.EinsatzleitungPW.Size = New System.Drawing.Size(100, 20)
        Me.EinsatzleitungPW.TabIndex = 0
        Me.EinsatzleitungPW.TabStop = False
        Me.ToolTip1.SetToolTip(Me.EinsatzleitungPW, "Einsatzleitungpasswort")
        '
        'Admin_BG_PB
        '
        Me.Admin_BG_PB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Admin_BG_PB.Image = CType(resources.GetObject("Admin_BG_PB.Image"), System.Drawing.Image)
        Me.Admin_BG_PB.Location = New System.Drawing.Point(0, 0)
        Me.Admin_BG_PB.Name = "Admin_BG_PB"
        Me.Admin_BG_PB.Size = New System.Drawing.Size(378, 300)
        Me.Admin_BG_PB.TabIndex = 2
        Me.Admin_BG_PB.TabStop = False
        '
        'KonfigPW
        '
        Me.KonfigPW.BackColor = System.Drawing.Color.Red
        Me.KonfigPW.Location = New System.Drawing.Point(103, 19)
        Me.KonfigPW.Name = "KonfigPW"
        Me.KonfigPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.KonfigPW.Size = New System.Drawing.Size(100, 20)
        Me.KonfigPW.TabIndex = 3
        Me.KonfigPW.TabStop = False
        Me.ToolTip1.SetToolTip(Me.KonfigPW, "Konfigurationspasswort")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        '
        'Version_BTN
        '
        Me.Version_BTN.Location = New System.Drawing.Point(300, 174)
        Me.Version_BTN.Name = "Version_BTN"
        Me.Version_BTN.Size = New System.Drawing.Size(75, 37)
        Me.Version_BTN.TabIndex = 4
        Me.Version_BTN.TabStop = False
        Me.Version_BTN.Text = "DB Version setzen"
        Me.Version_BTN.UseVisualStyleBackColor = True
        '
        'Konfi_LB
        '
        Me.Konfi_LB.AutoSize = True
        Me.Konfi_LB.BackColor = System.Drawing.Color.Transparent
        Me.Konfi_LB.Location = New System.Drawing.Point(4, 22)
        Me.Konfi_LB.Name = "Konfi_LB"
        Me.Konfi_LB.Size = New System.Drawing.Size(93, 13)
        Me.Konfi_LB.TabIndex = 5
        Me.Konfi_LB.Text = "Konfiguration PW:"
        '
        'EL_PW_LBL
        '
        Me.EL_PW_LBL.AutoSize = True
        Me.EL_PW_LBL.BackColor = System.Drawing.Color.Transparent
        Me.EL_PW_LBL.Location = New System.Drawing.Point(4, 260)
        Me.EL_PW_LBL.Name = "EL_PW_LBL"
        Me.EL_PW_LBL.Size = New System.Drawing.Size(96, 13)
        Me.EL_PW_LBL.TabIndex = 6
        Me.EL_PW_LBL.Text = "Einsatzleitung PW:"
        '
        'DB_Version_LBL
        '
        Me.DB_Version_LBL.AutoSize = True
        Me.DB_Version_LBL.BackColor = System.Drawing.Color.Transparent
        Me.DB_Version_LBL.Location = New System.Drawing.Point(4, 227)
        Me.DB_Version_LBL.Name = "DB_Version_LBL"
        Me.DB_Version_LBL.Size = New System.Drawing.Size(60, 13)
        Me.DB_Version_LBL.TabIndex = 7
        Me.DB_Version_LBL.Text = "DB Version"
        '
        'Konfig_BTN
        '
        Me.Konfig_BTN.Location = New System.Drawing.Point(300, 217)
        Me.Konfig_BTN.Name = "Konfig_BTN"
        Me.Konfig_BTN.Size = New System.Drawing.Size(75, 38)
        Me.Konfig_BTN.TabIndex = 8
        Me.Konfig_BTN.TabStop = False
        Me.Konfig_BTN.Text = "Konfig öffnen"
        Me.Konfig_BTN.UseVisualStyleBackColor = True
        '
        'Alle_Einsätze_löschen_BTN
        '
        Me.Alle_Einsätze_löschen_BTN.Location = New System.Drawing.Point(300, 260)
        Me.Alle_Einsätze_löschen_BTN.Name = "Alle_Einsätze_löschen_BTN"
        Me.Alle_Einsätze_löschen_BTN.Size = New System.Drawing.Size(75, 39)
        Me.Alle_Einsätze_löschen_BTN.TabIndex = 9
        Me.Alle_Einsätze_löschen_BTN.TabStop = False
        Me.Alle_Einsätze_löschen_BTN.Text = "Alle Einsätze löschen"
        Me.Alle_Einsätze_löschen_BTN.UseVisualStyleBackColor = True
        '
        'Admin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(378, 300)
        Me.Controls.Add(Me.Alle_Einsätze_löschen_BTN)
        Me.Controls.Add(Me.Konfig_BTN)
        Me.Controls.Add(Me.DB_Version_LBL)
        Me.Controls.Add(Me.EL_PW_LBL)
        Me.Controls.Add(Me.Konfi_LB)
        Me.Controls.Add(Me.Version_BTN)
        Me.Controls.Add(Me.KonfigPW)
        Me.Controls.Add(Me.EinsatzleitungPW)
        Me.Controls.Add(Me.Admin_BG_PB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Admin"
        Me.ShowInTaskbar = False
        Me.Text = "Admin"
        Me.TopMost = True
        CType(Me.Admin_BG_PB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents EinsatzleitungPW As TextBox
    Friend WithEvents Admin_BG_PB As PictureBox
    Friend WithEvents KonfigPW As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Version_BTN As Button
    Friend WithEvents Konfi_LB As Label
    Friend WithEvents EL_PW_LBL As Label
    Friend WithEvents DB_Version_LBL As Label
    Friend WithEvents Konfig_BTN As Button
    Friend WithEvents Alle_Einsätze_löschen_BTN As Button
End Class
