<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wecker_alarm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Wecker_alarm))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Bemerkungen_RTB = New System.Windows.Forms.RichTextBox()
        Me.Modul_öffnen_BTN = New System.Windows.Forms.Button()
        Me.Wecker_quittieren_BTN = New System.Windows.Forms.Button()
        Me.Timer_LBL = New System.Windows.Forms.Label()
        Me.Globaler_Alarm_LBL = New System.Windows.Forms.Label()
        Me.erstellt_von_TXT = New System.Windows.Forms.Label()
        Me.Uhrzeittimer = New System.Windows.Forms.Timer(Me.components)
        Me.Betrifft_TXT = New System.Windows.Forms.Label()
        Me.Global_PNL = New System.Windows.Forms.Panel()
        Me.Global_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Betrifft:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Erstellt von:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Bemerkung:"
        '
        'Bemerkungen_RTB
        '
        Me.Bemerkungen_RTB.BackColor = System.Drawing.SystemColors.Window
        Me.Bemerkungen_RTB.Location = New System.Drawing.Point(12, 60)
        Me.Bemerkungen_RTB.Name = "Bemerkungen_RTB"
        Me.Bemerkungen_RTB.ReadOnly = True
        Me.Bemerkungen_RTB.Size = New System.Drawing.Size(374, 56)
        Me.Bemerkungen_RTB.TabIndex = 323
        Me.Bemerkungen_RTB.TabStop = False
        Me.Bemerkungen_RTB.Text = ""
        '
        'Modul_öffnen_BTN
        '
        Me.Modul_öffnen_BTN.Location = New System.Drawing.Point(412, 4)
        Me.Modul_öffnen_BTN.Name = "Modul_öffnen_BTN"
        Me.Modul_öffnen_BTN.Size = New System.Drawing.Size(104, 23)
        Me.Modul_öffnen_BTN.TabIndex = 324
        Me.Modul_öffnen_BTN.Text = "Modul öffnen"
        Me.Modul_öffnen_BTN.UseVisualStyleBackColor = True
        Me.Modul_öffnen_BTN.Visible = False
        '
        'Wecker_quittieren_BTN
        '
        Me.Wecker_quittieren_BTN.BackColor = System.Drawing.Color.Lime
        Me.Wecker_quittieren_BTN.Location = New System.Drawing.Point(388, 93)
        Me.Wecker_quittieren_BTN.Name = "Wecker_quittieren_BTN"
        Me.Wecker_quittieren_BTN.Size = New System.Drawing.Size(128, 23)
        Me.Wecker_quittieren_BTN.TabIndex = 325
        Me.Wecker_quittieren_BTN.Text = "Wecker quittieren"
        Me.Wecker_quittieren_BTN.UseVisualStyleBackColor = False
        '
        'Timer_LBL
        '
        Me.Timer_LBL.BackColor = System.Drawing.Color.Black
        Me.Timer_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Timer_LBL.ForeColor = System.Drawing.Color.Red
        Me.Timer_LBL.Location = New System.Drawing.Point(7, 18)
        Me.Timer_LBL.Name = "Timer_LBL"
        Me.Timer_LBL.Size = New System.Drawing.Size(88, 37)
        Me.Timer_LBL.TabIndex = 347
        Me.Timer_LBL.Text = "0:00"
        '
        'Globaler_Alarm_LBL
        '
        Me.Globaler_Alarm_LBL.AutoSize = True
        Me.Globaler_Alarm_LBL.Location = New System.Drawing.Point(6, 3)
        Me.Globaler_Alarm_LBL.Name = "Globaler_Alarm_LBL"
        Me.Globaler_Alarm_LBL.Size = New System.Drawing.Size(89, 13)
        Me.Globaler_Alarm_LBL.TabIndex = 348
        Me.Globaler_Alarm_LBL.Text = "Globaler Alarm in:"
        '
        'erstellt_von_TXT
        '
        Me.erstellt_von_TXT.AutoSize = True
        Me.erstellt_von_TXT.Location = New System.Drawing.Point(84, 28)
        Me.erstellt_von_TXT.Name = "erstellt_von_TXT"
        Me.erstellt_von_TXT.Size = New System.Drawing.Size(10, 13)
        Me.erstellt_von_TXT.TabIndex = 349
        Me.erstellt_von_TXT.Text = "-"
        '
        'Uhrzeittimer
        '
        Me.Uhrzeittimer.Enabled = True
        Me.Uhrzeittimer.Interval = 1000
        '
        'Betrifft_TXT
        '
        Me.Betrifft_TXT.AutoSize = True
        Me.Betrifft_TXT.Location = New System.Drawing.Point(84, 6)
        Me.Betrifft_TXT.Name = "Betrifft_TXT"
        Me.Betrifft_TXT.Size = New System.Drawing.Size(10, 13)
        Me.Betrifft_TXT.TabIndex = 350
        Me.Betrifft_TXT.Text = "-"
        '
        'Global_PNL
        '
        Me.Global_PNL.Controls.Add(Me.Timer_LBL)
        Me.Global_PNL.Controls.Add(Me.Globaler_Alarm_LBL)
        Me.Global_PNL.Location = New System.Drawing.Point(412, 30)
        Me.Global_PNL.Name = "Global_PNL"
        Me.Global_PNL.Size = New System.Drawing.Size(103, 60)
        Me.Global_PNL.TabIndex = 351
        '
        'Wecker_alarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(518, 118)
        Me.Controls.Add(Me.Global_PNL)
        Me.Controls.Add(Me.Betrifft_TXT)
        Me.Controls.Add(Me.erstellt_von_TXT)
        Me.Controls.Add(Me.Wecker_quittieren_BTN)
        Me.Controls.Add(Me.Modul_öffnen_BTN)
        Me.Controls.Add(Me.Bemerkungen_RTB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Wecker_alarm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wecker"
        Me.Global_PNL.ResumeLayout(False)
        Me.Global_PNL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Bemerkungen_RTB As RichTextBox
    Friend WithEvents Modul_öffnen_BTN As Button
    Friend WithEvents Wecker_quittieren_BTN As Button
    Friend WithEvents Timer_LBL As Label
    Friend WithEvents Globaler_Alarm_LBL As Label
    Friend WithEvents erstellt_von_TXT As Label
    Friend WithEvents Uhrzeittimer As Timer
    Friend WithEvents Betrifft_TXT As Label
    Friend WithEvents Global_PNL As Panel
End Class
