<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UHS_EVT_Panel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.UHS_EVT_PNL = New System.Windows.Forms.Panel()
        Me.EVT_Name_LBL = New System.Windows.Forms.Label()
        Me.Statusblock_PNL = New System.Windows.Forms.Panel()
        Me.Rueckmeldung_BTN = New System.Windows.Forms.Button()
        Me.Wecker_BTN = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Einsatz_öffnen = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Standort_TXT = New System.Windows.Forms.TextBox()
        Me.BTN_abbrechen = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Status_9_BTN = New System.Windows.Forms.Button()
        Me.Status_8_BTN = New System.Windows.Forms.Button()
        Me.Status_7_BTN = New System.Windows.Forms.Button()
        Me.Status_6_BTN = New System.Windows.Forms.Button()
        Me.Status_4_BTN = New System.Windows.Forms.Button()
        Me.Status_3_BTN = New System.Windows.Forms.Button()
        Me.Status_2_BTN = New System.Windows.Forms.Button()
        Me.Status_1_BTN = New System.Windows.Forms.Button()
        Me.Alarm_Click = New System.Windows.Forms.Button()
        Me.UHS_EVT_PNL.SuspendLayout()
        Me.Statusblock_PNL.SuspendLayout()
        Me.SuspendLayout()
        '
        'UHS_EVT_PNL
        '
        Me.UHS_EVT_PNL.AllowDrop = True
        Me.UHS_EVT_PNL.AutoScroll = True
        Me.UHS_EVT_PNL.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UHS_EVT_PNL.Controls.Add(Me.EVT_Name_LBL)
        Me.UHS_EVT_PNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UHS_EVT_PNL.Location = New System.Drawing.Point(0, 0)
        Me.UHS_EVT_PNL.Name = "UHS_EVT_PNL"
        Me.UHS_EVT_PNL.Size = New System.Drawing.Size(258, 600)
        Me.UHS_EVT_PNL.TabIndex = 2
        '
        'EVT_Name_LBL
        '
        Me.EVT_Name_LBL.AutoSize = True
        Me.EVT_Name_LBL.Location = New System.Drawing.Point(158, 4)
        Me.EVT_Name_LBL.Name = "EVT_Name_LBL"
        Me.EVT_Name_LBL.Size = New System.Drawing.Size(97, 13)
        Me.EVT_Name_LBL.TabIndex = 13
        Me.EVT_Name_LBL.Text = "EVT NAME (intern)"
        Me.EVT_Name_LBL.Visible = False
        '
        'Statusblock_PNL
        '
        Me.Statusblock_PNL.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Statusblock_PNL.Controls.Add(Me.Alarm_Click)
        Me.Statusblock_PNL.Controls.Add(Me.Rueckmeldung_BTN)
        Me.Statusblock_PNL.Controls.Add(Me.Wecker_BTN)
        Me.Statusblock_PNL.Controls.Add(Me.Label2)
        Me.Statusblock_PNL.Controls.Add(Me.Einsatz_öffnen)
        Me.Statusblock_PNL.Controls.Add(Me.Label1)
        Me.Statusblock_PNL.Controls.Add(Me.Standort_TXT)
        Me.Statusblock_PNL.Controls.Add(Me.BTN_abbrechen)
        Me.Statusblock_PNL.Controls.Add(Me.Label3)
        Me.Statusblock_PNL.Controls.Add(Me.Status_9_BTN)
        Me.Statusblock_PNL.Controls.Add(Me.Status_8_BTN)
        Me.Statusblock_PNL.Controls.Add(Me.Status_7_BTN)
        Me.Statusblock_PNL.Controls.Add(Me.Status_6_BTN)
        Me.Statusblock_PNL.Controls.Add(Me.Status_4_BTN)
        Me.Statusblock_PNL.Controls.Add(Me.Status_3_BTN)
        Me.Statusblock_PNL.Controls.Add(Me.Status_2_BTN)
        Me.Statusblock_PNL.Controls.Add(Me.Status_1_BTN)
        Me.Statusblock_PNL.Dock = System.Windows.Forms.DockStyle.Right
        Me.Statusblock_PNL.Location = New System.Drawing.Point(258, 0)
        Me.Statusblock_PNL.Name = "Statusblock_PNL"
        Me.Statusblock_PNL.Size = New System.Drawing.Size(87, 600)
        Me.Statusblock_PNL.TabIndex = 359
        Me.Statusblock_PNL.Visible = False
        '
        'Rueckmeldung_BTN
        '
        Me.Rueckmeldung_BTN.Location = New System.Drawing.Point(1, 394)
        Me.Rueckmeldung_BTN.Name = "Rueckmeldung_BTN"
        Me.Rueckmeldung_BTN.Size = New System.Drawing.Size(84, 24)
        Me.Rueckmeldung_BTN.TabIndex = 17
        Me.Rueckmeldung_BTN.TabStop = False
        Me.Rueckmeldung_BTN.Text = "Rückmeldung"
        Me.Rueckmeldung_BTN.UseVisualStyleBackColor = True
        '
        'Wecker_BTN
        '
        Me.Wecker_BTN.BackColor = System.Drawing.Color.DodgerBlue
        Me.Wecker_BTN.Location = New System.Drawing.Point(0, 423)
        Me.Wecker_BTN.Name = "Wecker_BTN"
        Me.Wecker_BTN.Size = New System.Drawing.Size(84, 20)
        Me.Wecker_BTN.TabIndex = 16
        Me.Wecker_BTN.TabStop = False
        Me.Wecker_BTN.Text = "Wecker"
        Me.Wecker_BTN.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(7, 352)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 18)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Einsatz"
        '
        'Einsatz_öffnen
        '
        Me.Einsatz_öffnen.Location = New System.Drawing.Point(1, 368)
        Me.Einsatz_öffnen.Name = "Einsatz_öffnen"
        Me.Einsatz_öffnen.Size = New System.Drawing.Size(84, 26)
        Me.Einsatz_öffnen.TabIndex = 14
        Me.Einsatz_öffnen.TabStop = False
        Me.Einsatz_öffnen.Text = "Einsatz öffnen"
        Me.Einsatz_öffnen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 315)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 18)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Standort"
        '
        'Standort_TXT
        '
        Me.Standort_TXT.Location = New System.Drawing.Point(0, 332)
        Me.Standort_TXT.Name = "Standort_TXT"
        Me.Standort_TXT.Size = New System.Drawing.Size(87, 20)
        Me.Standort_TXT.TabIndex = 11
        '
        'BTN_abbrechen
        '
        Me.BTN_abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTN_abbrechen.Image = My.Resources.Resources.kreuz
        Me.BTN_abbrechen.Location = New System.Drawing.Point(1, 568)
        Me.BTN_abbrechen.Name = "BTN_abbrechen"
        Me.BTN_abbrechen.Size = New System.Drawing.Size(83, 29)
        Me.BTN_abbrechen.TabIndex = 10
        Me.BTN_abbrechen.TabStop = False
        Me.BTN_abbrechen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, -1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Status"
        '
        'Status_9_BTN
        '
        Me.Status_9_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_9_BTN.Location = New System.Drawing.Point(9, 250)
        Me.Status_9_BTN.Name = "Status_9_BTN"
        Me.Status_9_BTN.Size = New System.Drawing.Size(56, 34)
        Me.Status_9_BTN.TabIndex = 9
        Me.Status_9_BTN.TabStop = False
        Me.Status_9_BTN.Text = "9"
        Me.Status_9_BTN.UseVisualStyleBackColor = True
        '
        'Status_8_BTN
        '
        Me.Status_8_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_8_BTN.Location = New System.Drawing.Point(9, 130)
        Me.Status_8_BTN.Name = "Status_8_BTN"
        Me.Status_8_BTN.Size = New System.Drawing.Size(56, 34)
        Me.Status_8_BTN.TabIndex = 8
        Me.Status_8_BTN.TabStop = False
        Me.Status_8_BTN.Text = "8"
        Me.Status_8_BTN.UseVisualStyleBackColor = True
        '
        'Status_7_BTN
        '
        Me.Status_7_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_7_BTN.Location = New System.Drawing.Point(10, 90)
        Me.Status_7_BTN.Name = "Status_7_BTN"
        Me.Status_7_BTN.Size = New System.Drawing.Size(56, 34)
        Me.Status_7_BTN.TabIndex = 7
        Me.Status_7_BTN.TabStop = False
        Me.Status_7_BTN.Text = "7"
        Me.Status_7_BTN.UseVisualStyleBackColor = True
        '
        'Status_6_BTN
        '
        Me.Status_6_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_6_BTN.Location = New System.Drawing.Point(9, 290)
        Me.Status_6_BTN.Name = "Status_6_BTN"
        Me.Status_6_BTN.Size = New System.Drawing.Size(56, 34)
        Me.Status_6_BTN.TabIndex = 6
        Me.Status_6_BTN.TabStop = False
        Me.Status_6_BTN.Text = "6"
        Me.Status_6_BTN.UseVisualStyleBackColor = True
        '
        'Status_4_BTN
        '
        Me.Status_4_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_4_BTN.Location = New System.Drawing.Point(10, 50)
        Me.Status_4_BTN.Name = "Status_4_BTN"
        Me.Status_4_BTN.Size = New System.Drawing.Size(56, 34)
        Me.Status_4_BTN.TabIndex = 4
        Me.Status_4_BTN.TabStop = False
        Me.Status_4_BTN.Text = "4"
        Me.Status_4_BTN.UseVisualStyleBackColor = True
        '
        'Status_3_BTN
        '
        Me.Status_3_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_3_BTN.Location = New System.Drawing.Point(10, 10)
        Me.Status_3_BTN.Name = "Status_3_BTN"
        Me.Status_3_BTN.Size = New System.Drawing.Size(56, 34)
        Me.Status_3_BTN.TabIndex = 3
        Me.Status_3_BTN.TabStop = False
        Me.Status_3_BTN.Text = "3"
        Me.Status_3_BTN.UseVisualStyleBackColor = True
        '
        'Status_2_BTN
        '
        Me.Status_2_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_2_BTN.Location = New System.Drawing.Point(10, 210)
        Me.Status_2_BTN.Name = "Status_2_BTN"
        Me.Status_2_BTN.Size = New System.Drawing.Size(56, 34)
        Me.Status_2_BTN.TabIndex = 2
        Me.Status_2_BTN.TabStop = False
        Me.Status_2_BTN.Text = "2"
        Me.Status_2_BTN.UseVisualStyleBackColor = True
        '
        'Status_1_BTN
        '
        Me.Status_1_BTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_1_BTN.Location = New System.Drawing.Point(9, 170)
        Me.Status_1_BTN.Name = "Status_1_BTN"
        Me.Status_1_BTN.Size = New System.Drawing.Size(56, 34)
        Me.Status_1_BTN.TabIndex = 1
        Me.Status_1_BTN.TabStop = False
        Me.Status_1_BTN.Text = "1"
        Me.Status_1_BTN.UseVisualStyleBackColor = True
        '
        'Alarm_Click
        '
        Me.Alarm_Click.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Alarm_Click.BackgroundImage = My.Resources.Resources.ALAMIERUNG
        Me.Alarm_Click.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Alarm_Click.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alarm_Click.Location = New System.Drawing.Point(1, 449)
        Me.Alarm_Click.Name = "Alarm_Click"
        Me.Alarm_Click.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Alarm_Click.Size = New System.Drawing.Size(83, 83)
        Me.Alarm_Click.TabIndex = 18
        Me.Alarm_Click.TabStop = False
        Me.Alarm_Click.UseVisualStyleBackColor = True
        '
        'UHS_EVT_Panel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UHS_EVT_PNL)
        Me.Controls.Add(Me.Statusblock_PNL)
        Me.Name = "UHS_EVT_Panel"
        Me.Size = New System.Drawing.Size(345, 600)
        Me.UHS_EVT_PNL.ResumeLayout(False)
        Me.UHS_EVT_PNL.PerformLayout()
        Me.Statusblock_PNL.ResumeLayout(False)
        Me.Statusblock_PNL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UHS_EVT_PNL As Panel
    Friend WithEvents Statusblock_PNL As Panel
    Friend WithEvents BTN_abbrechen As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Status_9_BTN As Button
    Friend WithEvents Status_8_BTN As Button
    Friend WithEvents Status_7_BTN As Button
    Friend WithEvents Status_6_BTN As Button
    Friend WithEvents Status_4_BTN As Button
    Friend WithEvents Status_3_BTN As Button
    Friend WithEvents Status_2_BTN As Button
    Friend WithEvents Status_1_BTN As Button
    Friend WithEvents Standort_TXT As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents EVT_Name_LBL As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Wecker_BTN As Button
    Friend WithEvents Einsatz_öffnen As Button
    Friend WithEvents Rueckmeldung_BTN As Button
    Friend WithEvents Alarm_Click As Button
End Class
