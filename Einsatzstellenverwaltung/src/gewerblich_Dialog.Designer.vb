<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gewerblich_Dialog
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lizenz_LBL = New System.Windows.Forms.Label()
        Me.OK_BTN = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lizenz_LBL
        '
        Me.Lizenz_LBL.Location = New System.Drawing.Point(12, 9)
        Me.Lizenz_LBL.Name = "Lizenz_LBL"
        Me.Lizenz_LBL.Size = New System.Drawing.Size(380, 110)
        Me.Lizenz_LBL.Text = "-"
        '
        'OK_BTN
        '
        Me.OK_BTN.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_BTN.Location = New System.Drawing.Point(262, 126)
        Me.OK_BTN.Name = "OK_BTN"
        Me.OK_BTN.Size = New System.Drawing.Size(130, 23)
        Me.OK_BTN.TabIndex = 0
        Me.OK_BTN.Text = "OK"
        '
        'gewerblich_Dialog
        '
        Me.AcceptButton = Me.OK_BTN
        Me.ClientSize = New System.Drawing.Size(404, 161)
        Me.Controls.Add(Me.Lizenz_LBL)
        Me.Controls.Add(Me.OK_BTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "gewerblich_Dialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lizenz"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Lizenz_LBL As System.Windows.Forms.Label
    Friend WithEvents OK_BTN As System.Windows.Forms.Button
End Class
