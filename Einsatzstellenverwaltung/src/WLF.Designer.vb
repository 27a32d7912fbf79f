<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WLF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WLF))
        Me.varriableBTN = New System.Windows.Forms.Button()
        Me.schließenBTN = New System.Windows.Forms.Button()
        Me.ABCB = New System.Windows.Forms.ComboBox()
        Me.FZCB = New System.Windows.Forms.ComboBox()
        Me.standorttxt = New System.Windows.Forms.TextBox()
        Me.TrägerfahrzeugLBL = New System.Windows.Forms.Label()
        Me.AbrollbehälterLBL = New System.Windows.Forms.Label()
        Me.StandortLBL = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'varriableBTN
        '
        Me.varriableBTN.Enabled = False
        Me.varriableBTN.Location = New System.Drawing.Point(12, 149)
        Me.varriableBTN.Name = "varriableBTN"
        Me.varriableBTN.Size = New System.Drawing.Size(75, 23)
        Me.varriableBTN.TabIndex = 8
        Me.varriableBTN.Text = "var."
        Me.varriableBTN.UseVisualStyleBackColor = True
        '
        'schließenBTN
        '
        Me.schließenBTN.Location = New System.Drawing.Point(197, 149)
        Me.schließenBTN.Name = "schließenBTN"
        Me.schließenBTN.Size = New System.Drawing.Size(75, 23)
        Me.schließenBTN.TabIndex = 6
        Me.schließenBTN.Text = "schließen"
        Me.schließenBTN.UseVisualStyleBackColor = True
        '
        'ABCB
        '
        Me.ABCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ABCB.FormattingEnabled = True
        Me.ABCB.Location = New System.Drawing.Point(12, 73)
        Me.ABCB.MaxDropDownItems = 100
        Me.ABCB.Name = "ABCB"
        Me.ABCB.Size = New System.Drawing.Size(260, 21)
        Me.ABCB.Sorted = True
        Me.ABCB.TabIndex = 5
        '
        'FZCB
        '
        Me.FZCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FZCB.Enabled = False
        Me.FZCB.FormattingEnabled = True
        Me.FZCB.Location = New System.Drawing.Point(12, 28)
        Me.FZCB.Name = "FZCB"
        Me.FZCB.Size = New System.Drawing.Size(260, 21)
        Me.FZCB.Sorted = True
        Me.FZCB.TabIndex = 9
        '
        'standorttxt
        '
        Me.standorttxt.Location = New System.Drawing.Point(12, 119)
        Me.standorttxt.Name = "standorttxt"
        Me.standorttxt.Size = New System.Drawing.Size(260, 20)
        Me.standorttxt.TabIndex = 10
        '
        'TrägerfahrzeugLBL
        '
        Me.TrägerfahrzeugLBL.AutoSize = True
        Me.TrägerfahrzeugLBL.Location = New System.Drawing.Point(12, 12)
        Me.TrägerfahrzeugLBL.Name = "TrägerfahrzeugLBL"
        Me.TrägerfahrzeugLBL.Size = New System.Drawing.Size(79, 13)
        Me.TrägerfahrzeugLBL.TabIndex = 11
        Me.TrägerfahrzeugLBL.Text = "Trägerfahrzeug"
        '
        'AbrollbehälterLBL
        '
        Me.AbrollbehälterLBL.AutoSize = True
        Me.AbrollbehälterLBL.Location = New System.Drawing.Point(12, 57)
        Me.AbrollbehälterLBL.Name = "AbrollbehälterLBL"
        Me.AbrollbehälterLBL.Size = New System.Drawing.Size(71, 13)
        Me.AbrollbehälterLBL.TabIndex = 12
        Me.AbrollbehälterLBL.Text = "Abrollbehälter"
        '
        'StandortLBL
        '
        Me.StandortLBL.AutoSize = True
        Me.StandortLBL.Location = New System.Drawing.Point(12, 103)
        Me.StandortLBL.Name = "StandortLBL"
        Me.StandortLBL.Size = New System.Drawing.Size(108, 13)
        Me.StandortLBL.TabIndex = 13
        Me.StandortLBL.Text = "momentaner Standort"
        '
        'WLF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 186)
        Me.Controls.Add(Me.StandortLBL)
        Me.Controls.Add(Me.AbrollbehälterLBL)
        Me.Controls.Add(Me.TrägerfahrzeugLBL)
        Me.Controls.Add(Me.standorttxt)
        Me.Controls.Add(Me.FZCB)
        Me.Controls.Add(Me.varriableBTN)
        Me.Controls.Add(Me.schließenBTN)
        Me.Controls.Add(Me.ABCB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WLF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abrollbehälter-/ Anhängerverwaltung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents varriableBTN As Button
    Friend WithEvents schließenBTN As Button
    Friend WithEvents ABCB As ComboBox
    Friend WithEvents FZCB As ComboBox
    Friend WithEvents standorttxt As TextBox
    Friend WithEvents TrägerfahrzeugLBL As Label
    Friend WithEvents AbrollbehälterLBL As Label
    Friend WithEvents StandortLBL As Label
End Class
