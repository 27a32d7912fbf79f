<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AlarmAusSchnittstelleDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AlarmAusSchnittstelleDialog))
        Me.offene_Alarmierungen_LV = New System.Windows.Forms.ListView()
        Me.AlarmId = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AlarmadresseID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Datum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AlarmZeit = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Stichwort = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Einsatzort = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Einsatz_uebernahme_BTN = New System.Windows.Forms.Button()
        Me.Alarm_ausblenden_BTN = New System.Windows.Forms.Button()
        Me.Alarmdialog_TP = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Alarm_einblenden_BTN = New System.Windows.Forms.Button()
        Me.bearbeitete_Alarmierungen_LV = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Alarmdialog_TP.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'offene_Alarmierungen_LV
        '
        Me.offene_Alarmierungen_LV.CausesValidation = False
        Me.offene_Alarmierungen_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AlarmId, Me.AlarmadresseID, Me.Datum, Me.AlarmZeit, Me.Stichwort, Me.Einsatzort})
        Me.offene_Alarmierungen_LV.Dock = System.Windows.Forms.DockStyle.Top
        Me.offene_Alarmierungen_LV.FullRowSelect = True
        Me.offene_Alarmierungen_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.offene_Alarmierungen_LV.HideSelection = False
        Me.offene_Alarmierungen_LV.Location = New System.Drawing.Point(3, 3)
        Me.offene_Alarmierungen_LV.MultiSelect = False
        Me.offene_Alarmierungen_LV.Name = "offene_Alarmierungen_LV"
        Me.offene_Alarmierungen_LV.ShowItemToolTips = True
        Me.offene_Alarmierungen_LV.Size = New System.Drawing.Size(1159, 340)
        Me.offene_Alarmierungen_LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.offene_Alarmierungen_LV.TabIndex = 368
        Me.offene_Alarmierungen_LV.UseCompatibleStateImageBehavior = False
        Me.offene_Alarmierungen_LV.View = System.Windows.Forms.View.Details
        '
        'AlarmId
        '
        Me.AlarmId.Text = "Alarm-ID"
        Me.AlarmId.Width = 93
        '
        'AlarmadresseID
        '
        Me.AlarmadresseID.Text = "Alarmadresse"
        Me.AlarmadresseID.Width = 126
        '
        'Datum
        '
        Me.Datum.Text = "Datum"
        Me.Datum.Width = 72
        '
        'AlarmZeit
        '
        Me.AlarmZeit.Text = "Alarm-Zeit"
        Me.AlarmZeit.Width = 104
        '
        'Stichwort
        '
        Me.Stichwort.Text = "Alarmstichwort"
        Me.Stichwort.Width = 128
        '
        'Einsatzort
        '
        Me.Einsatzort.Text = "Einsatzort"
        Me.Einsatzort.Width = 224
        '
        'Einsatz_uebernahme_BTN
        '
        Me.Einsatz_uebernahme_BTN.Enabled = False
        Me.Einsatz_uebernahme_BTN.Location = New System.Drawing.Point(4, 351)
        Me.Einsatz_uebernahme_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Einsatz_uebernahme_BTN.Name = "Einsatz_uebernahme_BTN"
        Me.Einsatz_uebernahme_BTN.Size = New System.Drawing.Size(231, 40)
        Me.Einsatz_uebernahme_BTN.TabIndex = 370
        Me.Einsatz_uebernahme_BTN.Text = "Als Einsatz übernehmen"
        Me.Einsatz_uebernahme_BTN.UseVisualStyleBackColor = True
        '
        'Alarm_ausblenden_BTN
        '
        Me.Alarm_ausblenden_BTN.Enabled = False
        Me.Alarm_ausblenden_BTN.Location = New System.Drawing.Point(940, 351)
        Me.Alarm_ausblenden_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Alarm_ausblenden_BTN.Name = "Alarm_ausblenden_BTN"
        Me.Alarm_ausblenden_BTN.Size = New System.Drawing.Size(216, 40)
        Me.Alarm_ausblenden_BTN.TabIndex = 371
        Me.Alarm_ausblenden_BTN.Text = "Alarm ausblenden"
        Me.Alarm_ausblenden_BTN.UseVisualStyleBackColor = True
        '
        'Alarmdialog_TP
        '
        Me.Alarmdialog_TP.Controls.Add(Me.TabPage1)
        Me.Alarmdialog_TP.Controls.Add(Me.TabPage2)
        Me.Alarmdialog_TP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Alarmdialog_TP.Location = New System.Drawing.Point(0, 0)
        Me.Alarmdialog_TP.Name = "Alarmdialog_TP"
        Me.Alarmdialog_TP.SelectedIndex = 0
        Me.Alarmdialog_TP.Size = New System.Drawing.Size(1173, 434)
        Me.Alarmdialog_TP.TabIndex = 372
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.offene_Alarmierungen_LV)
        Me.TabPage1.Controls.Add(Me.Einsatz_uebernahme_BTN)
        Me.TabPage1.Controls.Add(Me.Alarm_ausblenden_BTN)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1165, 401)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "offene Alarme"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Alarm_einblenden_BTN)
        Me.TabPage2.Controls.Add(Me.bearbeitete_Alarmierungen_LV)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1165, 401)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "bearbeitete Alarme"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Alarm_einblenden_BTN
        '
        Me.Alarm_einblenden_BTN.Enabled = False
        Me.Alarm_einblenden_BTN.Location = New System.Drawing.Point(942, 351)
        Me.Alarm_einblenden_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Alarm_einblenden_BTN.Name = "Alarm_einblenden_BTN"
        Me.Alarm_einblenden_BTN.Size = New System.Drawing.Size(216, 40)
        Me.Alarm_einblenden_BTN.TabIndex = 374
        Me.Alarm_einblenden_BTN.Text = "Alarm einblenden"
        Me.Alarm_einblenden_BTN.UseVisualStyleBackColor = True
        '
        'bearbeitete_Alarmierungen_LV
        '
        Me.bearbeitete_Alarmierungen_LV.CausesValidation = False
        Me.bearbeitete_Alarmierungen_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader10})
        Me.bearbeitete_Alarmierungen_LV.Dock = System.Windows.Forms.DockStyle.Top
        Me.bearbeitete_Alarmierungen_LV.FullRowSelect = True
        Me.bearbeitete_Alarmierungen_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.bearbeitete_Alarmierungen_LV.HideSelection = False
        Me.bearbeitete_Alarmierungen_LV.Location = New System.Drawing.Point(3, 3)
        Me.bearbeitete_Alarmierungen_LV.MultiSelect = False
        Me.bearbeitete_Alarmierungen_LV.Name = "bearbeitete_Alarmierungen_LV"
        Me.bearbeitete_Alarmierungen_LV.ShowItemToolTips = True
        Me.bearbeitete_Alarmierungen_LV.Size = New System.Drawing.Size(1159, 340)
        Me.bearbeitete_Alarmierungen_LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.bearbeitete_Alarmierungen_LV.TabIndex = 373
        Me.bearbeitete_Alarmierungen_LV.UseCompatibleStateImageBehavior = False
        Me.bearbeitete_Alarmierungen_LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Alarm-ID"
        Me.ColumnHeader1.Width = 93
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Alarmadresse"
        Me.ColumnHeader2.Width = 126
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Datum"
        Me.ColumnHeader3.Width = 72
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Alarm-Zeit"
        Me.ColumnHeader4.Width = 104
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Alarmstichwort"
        Me.ColumnHeader5.Width = 128
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Grund"
        Me.ColumnHeader8.Width = 123
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Bearbeitet durch"
        Me.ColumnHeader7.Width = 165
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Ausblendung um"
        Me.ColumnHeader10.Width = 143
        '
        'AlarmAusSchnittstelleDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1173, 434)
        Me.Controls.Add(Me.Alarmdialog_TP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "AlarmAusSchnittstelleDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alarm aus Schnittstelle"
        Me.Alarmdialog_TP.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents offene_Alarmierungen_LV As ListView
    Friend WithEvents AlarmId As ColumnHeader
    Friend WithEvents AlarmadresseID As ColumnHeader
    Friend WithEvents Datum As ColumnHeader
    Friend WithEvents AlarmZeit As ColumnHeader
    Friend WithEvents Stichwort As ColumnHeader
    Friend WithEvents Einsatzort As ColumnHeader
    Friend WithEvents Einsatz_uebernahme_BTN As Button
    Friend WithEvents Alarm_ausblenden_BTN As Button
    Friend WithEvents Alarmdialog_TP As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents bearbeitete_Alarmierungen_LV As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents Alarm_einblenden_BTN As Button
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
End Class
