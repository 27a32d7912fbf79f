<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class News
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(News))
        Me.News_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Beta = New System.Windows.Forms.TabPage()
        Me.SpenderUpdateBTN = New System.Windows.Forms.Button()
        Me.BetacloseBTN = New System.Windows.Forms.Button()
        Me.BetanewsRTB = New System.Windows.Forms.RichTextBox()
        Me.BetanewsLBL = New System.Windows.Forms.Label()
        Me.TabControlNews = New System.Windows.Forms.TabControl()
        Me.normal = New System.Windows.Forms.TabPage()
        Me.Facebook_PB = New System.Windows.Forms.PictureBox()
        Me.UpdateBTN = New System.Windows.Forms.Button()
        Me.BNormalNewsRTB = New System.Windows.Forms.RichTextBox()
        Me.NormalNewsLBL = New System.Windows.Forms.Label()
        Me.NewscloseBTN = New System.Windows.Forms.Button()
        Me.Beta.SuspendLayout()
        Me.TabControlNews.SuspendLayout()
        Me.normal.SuspendLayout()
        CType(Me.Facebook_PB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'News_Timer
        '
        Me.News_Timer.Interval = 30000
        '
        'Beta
        '
        Me.Beta.Controls.Add(Me.SpenderUpdateBTN)
        Me.Beta.Controls.Add(Me.BetacloseBTN)
        Me.Beta.Controls.Add(Me.BetanewsRTB)
        Me.Beta.Controls.Add(Me.BetanewsLBL)
        Me.Beta.Location = New System.Drawing.Point(4, 22)
        Me.Beta.Name = "Beta"
        Me.Beta.Padding = New System.Windows.Forms.Padding(3)
        Me.Beta.Size = New System.Drawing.Size(626, 561)
        Me.Beta.TabIndex = 1
        Me.Beta.Text = "Betatester"
        Me.Beta.UseVisualStyleBackColor = True
        '
        'SpenderUpdateBTN
        '
        Me.SpenderUpdateBTN.Location = New System.Drawing.Point(18, 515)
        Me.SpenderUpdateBTN.Name = "SpenderUpdateBTN"
        Me.SpenderUpdateBTN.Size = New System.Drawing.Size(128, 27)
        Me.SpenderUpdateBTN.TabIndex = 8
        Me.SpenderUpdateBTN.Text = "nach Updates suchen"
        Me.SpenderUpdateBTN.UseVisualStyleBackColor = True
        '
        'BetacloseBTN
        '
        Me.BetacloseBTN.Location = New System.Drawing.Point(475, 515)
        Me.BetacloseBTN.Name = "BetacloseBTN"
        Me.BetacloseBTN.Size = New System.Drawing.Size(125, 27)
        Me.BetacloseBTN.TabIndex = 5
        Me.BetacloseBTN.Text = "schließen"
        Me.BetacloseBTN.UseVisualStyleBackColor = True
        '
        'BetanewsRTB
        '
        Me.BetanewsRTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BetanewsRTB.Location = New System.Drawing.Point(6, 29)
        Me.BetanewsRTB.Name = "BetanewsRTB"
        Me.BetanewsRTB.ReadOnly = True
        Me.BetanewsRTB.Size = New System.Drawing.Size(592, 477)
        Me.BetanewsRTB.TabIndex = 4
        Me.BetanewsRTB.Text = ""
        '
        'BetanewsLBL
        '
        Me.BetanewsLBL.AutoSize = True
        Me.BetanewsLBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BetanewsLBL.Location = New System.Drawing.Point(3, 3)
        Me.BetanewsLBL.Name = "BetanewsLBL"
        Me.BetanewsLBL.Size = New System.Drawing.Size(403, 18)
        Me.BetanewsLBL.TabIndex = 3
        Me.BetanewsLBL.Text = "Die neuesten Betanews zur Einsatzstellenverwaltung"
        '
        'TabControlNews
        '
        Me.TabControlNews.Controls.Add(Me.normal)
        Me.TabControlNews.Controls.Add(Me.Beta)
        Me.TabControlNews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlNews.Location = New System.Drawing.Point(0, 0)
        Me.TabControlNews.Name = "TabControlNews"
        Me.TabControlNews.SelectedIndex = 0
        Me.TabControlNews.Size = New System.Drawing.Size(634, 587)
        Me.TabControlNews.TabIndex = 8
        '
        'normal
        '
        Me.normal.Controls.Add(Me.Facebook_PB)
        Me.normal.Controls.Add(Me.UpdateBTN)
        Me.normal.Controls.Add(Me.BNormalNewsRTB)
        Me.normal.Controls.Add(Me.NormalNewsLBL)
        Me.normal.Controls.Add(Me.NewscloseBTN)
        Me.normal.Location = New System.Drawing.Point(4, 22)
        Me.normal.Name = "normal"
        Me.normal.Padding = New System.Windows.Forms.Padding(3)
        Me.normal.Size = New System.Drawing.Size(626, 561)
        Me.normal.TabIndex = 0
        Me.normal.Text = "Normal"
        Me.normal.UseVisualStyleBackColor = True
        '
        'Facebook_PB
        '
        Me.Facebook_PB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Facebook_PB.Image = My.Resources.Resources.facebook
        Me.Facebook_PB.Location = New System.Drawing.Point(226, 512)
        Me.Facebook_PB.Name = "Facebook_PB"
        Me.Facebook_PB.Size = New System.Drawing.Size(131, 43)
        Me.Facebook_PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Facebook_PB.TabIndex = 23
        Me.Facebook_PB.TabStop = False
        Me.Facebook_PB.Tag = ""
        '
        'UpdateBTN
        '
        Me.UpdateBTN.Location = New System.Drawing.Point(18, 515)
        Me.UpdateBTN.Name = "UpdateBTN"
        Me.UpdateBTN.Size = New System.Drawing.Size(128, 27)
        Me.UpdateBTN.TabIndex = 7
        Me.UpdateBTN.Text = "nach Updates suchen"
        Me.UpdateBTN.UseVisualStyleBackColor = True
        '
        'BNormalNewsRTB
        '
        Me.BNormalNewsRTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BNormalNewsRTB.Location = New System.Drawing.Point(6, 29)
        Me.BNormalNewsRTB.Name = "BNormalNewsRTB"
        Me.BNormalNewsRTB.ReadOnly = True
        Me.BNormalNewsRTB.Size = New System.Drawing.Size(592, 477)
        Me.BNormalNewsRTB.TabIndex = 6
        Me.BNormalNewsRTB.Text = ""
        '
        'NormalNewsLBL
        '
        Me.NormalNewsLBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NormalNewsLBL.Location = New System.Drawing.Point(3, 3)
        Me.NormalNewsLBL.Name = "NormalNewsLBL"
        Me.NormalNewsLBL.Size = New System.Drawing.Size(438, 23)
        Me.NormalNewsLBL.TabIndex = 5
        Me.NormalNewsLBL.Text = "Die neuesten News zur Einsatzstellenverwaltung"
        '
        'NewscloseBTN
        '
        Me.NewscloseBTN.Location = New System.Drawing.Point(475, 515)
        Me.NewscloseBTN.Name = "NewscloseBTN"
        Me.NewscloseBTN.Size = New System.Drawing.Size(125, 27)
        Me.NewscloseBTN.TabIndex = 4
        Me.NewscloseBTN.Text = "schließen"
        Me.NewscloseBTN.UseVisualStyleBackColor = True
        '
        'News
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(634, 587)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControlNews)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "News"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "News"
        Me.Beta.ResumeLayout(False)
        Me.Beta.PerformLayout()
        Me.TabControlNews.ResumeLayout(False)
        Me.normal.ResumeLayout(False)
        CType(Me.Facebook_PB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents News_Timer As Timer
    Friend WithEvents Beta As TabPage
    Friend WithEvents BetacloseBTN As Button
    Friend WithEvents BetanewsRTB As RichTextBox
    Friend WithEvents BetanewsLBL As Label
    Friend WithEvents TabControlNews As TabControl
    Friend WithEvents SpenderUpdateBTN As Button
    Friend WithEvents normal As TabPage
    Friend WithEvents UpdateBTN As Button
    Friend WithEvents BNormalNewsRTB As RichTextBox
    Friend WithEvents NormalNewsLBL As Label
    Friend WithEvents NewscloseBTN As Button
    Friend WithEvents Facebook_PB As PictureBox
End Class
