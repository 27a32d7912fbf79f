<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sprechwunsch_Form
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sprechwunsch_Form))
        Me.Sprechwunsch_LV = New System.Windows.Forms.ListView()
        Me.FZ_Col = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.St5Zeit = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Sprechwunsch_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Sprechwunsch_CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Sprechwunsch_quittiern_TSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinsatzÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RückmeldungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sprechwunsch_CMS.SuspendLayout()
        Me.SuspendLayout()
        '
        'Sprechwunsch_LV
        '
        Me.Sprechwunsch_LV.BackColor = System.Drawing.Color.White
        Me.Sprechwunsch_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FZ_Col, Me.St5Zeit})
        Me.Sprechwunsch_LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Sprechwunsch_LV.FullRowSelect = True
        Me.Sprechwunsch_LV.LabelWrap = False
        Me.Sprechwunsch_LV.Location = New System.Drawing.Point(0, 0)
        Me.Sprechwunsch_LV.MultiSelect = False
        Me.Sprechwunsch_LV.Name = "Sprechwunsch_LV"
        Me.Sprechwunsch_LV.Size = New System.Drawing.Size(303, 213)
        Me.Sprechwunsch_LV.TabIndex = 115
        Me.Sprechwunsch_LV.UseCompatibleStateImageBehavior = False
        Me.Sprechwunsch_LV.View = System.Windows.Forms.View.Details
        '
        'FZ_Col
        '
        Me.FZ_Col.Text = "Fahrzeug"
        Me.FZ_Col.Width = 214
        '
        'St5Zeit
        '
        Me.St5Zeit.Text = "Uhrzeit"
        Me.St5Zeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.St5Zeit.Width = 70
        '
        'Sprechwunsch_Timer
        '
        Me.Sprechwunsch_Timer.Enabled = True
        Me.Sprechwunsch_Timer.Interval = 1000
        '
        'Sprechwunsch_CMS
        '
        Me.Sprechwunsch_CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RückmeldungToolStripMenuItem, Me.Sprechwunsch_quittiern_TSMI, Me.EinsatzÖffnenToolStripMenuItem})
        Me.Sprechwunsch_CMS.Name = "Sprechwunsch_CMS"
        Me.Sprechwunsch_CMS.Size = New System.Drawing.Size(253, 92)
        '
        'Sprechwunsch_quittiern_TSMI
        '
        Me.Sprechwunsch_quittiern_TSMI.Name = "Sprechwunsch_quittiern_TSMI"
        Me.Sprechwunsch_quittiern_TSMI.Size = New System.Drawing.Size(252, 22)
        Me.Sprechwunsch_quittiern_TSMI.Text = "Sprechwunsch von XYZ quittieren"
        '
        'EinsatzÖffnenToolStripMenuItem
        '
        Me.EinsatzÖffnenToolStripMenuItem.Name = "EinsatzÖffnenToolStripMenuItem"
        Me.EinsatzÖffnenToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.EinsatzÖffnenToolStripMenuItem.Text = "Einsatz öffnen"
        '
        'RückmeldungToolStripMenuItem
        '
        Me.RückmeldungToolStripMenuItem.Name = "RückmeldungToolStripMenuItem"
        Me.RückmeldungToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.RückmeldungToolStripMenuItem.Text = "Rückmeldung"
        '
        'Sprechwunsch_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(303, 213)
        Me.Controls.Add(Me.Sprechwunsch_LV)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sprechwunsch_Form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sprechwunsch"
        Me.Sprechwunsch_CMS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Sprechwunsch_LV As System.Windows.Forms.ListView
    Friend WithEvents FZ_Col As System.Windows.Forms.ColumnHeader
    Friend WithEvents St5Zeit As System.Windows.Forms.ColumnHeader
    Friend WithEvents Sprechwunsch_Timer As System.Windows.Forms.Timer
    Friend WithEvents Sprechwunsch_CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Sprechwunsch_quittiern_TSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinsatzÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RückmeldungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
