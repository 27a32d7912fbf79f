<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fahrzeugpanel_Fahrzeug
    Inherits System.Windows.Forms.UserControl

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
        Me.LBLStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UmbenennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LBLLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LBLStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'LBLStrip
        '
        Me.LBLStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UmbenennenToolStripMenuItem, Me.LBLLöschenToolStripMenuItem})
        Me.LBLStrip.Name = "LBLStrip"
        Me.LBLStrip.Size = New System.Drawing.Size(153, 70)
        '
        'UmbenennenToolStripMenuItem
        '
        Me.UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        Me.UmbenennenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UmbenennenToolStripMenuItem.Text = "Umbenennen"
        '
        'LBLLöschenToolStripMenuItem
        '
        Me.LBLLöschenToolStripMenuItem.Name = "LBLLöschenToolStripMenuItem"
        Me.LBLLöschenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LBLLöschenToolStripMenuItem.Text = "Löschen"
        '
        'Fahrzeugpanel_Fahrzeug
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Name = "Fahrzeugpanel_Fahrzeug"
        Me.Size = New System.Drawing.Size(150, 50)
        Me.LBLStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBLStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents UmbenennenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LBLLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
