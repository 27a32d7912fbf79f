<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Ticket_anlegen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Neu", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Offen", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Warten auf Erinnerung", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Warten auf schließen", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup5 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Zusammmengeführt", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup6 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Geschlossen", System.Windows.Forms.HorizontalAlignment.Left)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ticket_anlegen))
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtBetreff = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBeschreibung = New System.Windows.Forms.TextBox()
        Me.lblBeschreibung = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblVorname = New System.Windows.Forms.Label()
        Me.txtVorname = New System.Windows.Forms.TextBox()
        Me.txtNachname = New System.Windows.Forms.TextBox()
        Me.lblNachname = New System.Windows.Forms.Label()
        Me.lblEMail = New System.Windows.Forms.Label()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Support_LL = New System.Windows.Forms.LinkLabel()
        Me.Tickets_LV = New System.Windows.Forms.ListView()
        Me.Betreff = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TicketStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TicketID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnAdd.Location = New System.Drawing.Point(488, 432)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(112, 35)
        Me.btnAdd.TabIndex = 8
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "Absenden"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtBetreff
        '
        Me.txtBetreff.Location = New System.Drawing.Point(135, 140)
        Me.txtBetreff.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBetreff.Name = "txtBetreff"
        Me.txtBetreff.Size = New System.Drawing.Size(463, 26)
        Me.txtBetreff.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 140)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Betreff"
        '
        'txtBeschreibung
        '
        Me.txtBeschreibung.Location = New System.Drawing.Point(135, 186)
        Me.txtBeschreibung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBeschreibung.Multiline = True
        Me.txtBeschreibung.Name = "txtBeschreibung"
        Me.txtBeschreibung.Size = New System.Drawing.Size(463, 235)
        Me.txtBeschreibung.TabIndex = 8
        '
        'lblBeschreibung
        '
        Me.lblBeschreibung.AutoSize = True
        Me.lblBeschreibung.Location = New System.Drawing.Point(18, 186)
        Me.lblBeschreibung.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBeschreibung.Name = "lblBeschreibung"
        Me.lblBeschreibung.Size = New System.Drawing.Size(107, 20)
        Me.lblBeschreibung.TabIndex = 4
        Me.lblBeschreibung.Text = "Beschreibung"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.Location = New System.Drawing.Point(135, 432)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 35)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Abbrechen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblVorname
        '
        Me.lblVorname.AutoSize = True
        Me.lblVorname.Location = New System.Drawing.Point(18, 23)
        Me.lblVorname.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVorname.Name = "lblVorname"
        Me.lblVorname.Size = New System.Drawing.Size(74, 20)
        Me.lblVorname.TabIndex = 6
        Me.lblVorname.Text = "Vorname"
        '
        'txtVorname
        '
        Me.txtVorname.Location = New System.Drawing.Point(135, 18)
        Me.txtVorname.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtVorname.Name = "txtVorname"
        Me.txtVorname.Size = New System.Drawing.Size(463, 26)
        Me.txtVorname.TabIndex = 2
        '
        'txtNachname
        '
        Me.txtNachname.Location = New System.Drawing.Point(135, 58)
        Me.txtNachname.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtNachname.Name = "txtNachname"
        Me.txtNachname.Size = New System.Drawing.Size(463, 26)
        Me.txtNachname.TabIndex = 3
        '
        'lblNachname
        '
        Me.lblNachname.AutoSize = True
        Me.lblNachname.Location = New System.Drawing.Point(18, 63)
        Me.lblNachname.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNachname.Name = "lblNachname"
        Me.lblNachname.Size = New System.Drawing.Size(86, 20)
        Me.lblNachname.TabIndex = 8
        Me.lblNachname.Text = "Nachname"
        '
        'lblEMail
        '
        Me.lblEMail.AutoSize = True
        Me.lblEMail.Location = New System.Drawing.Point(18, 103)
        Me.lblEMail.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEMail.Name = "lblEMail"
        Me.lblEMail.Size = New System.Drawing.Size(57, 20)
        Me.lblEMail.TabIndex = 8
        Me.lblEMail.Text = "E-Mail:"
        '
        'txtEMail
        '
        Me.txtEMail.Location = New System.Drawing.Point(135, 98)
        Me.txtEMail.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(463, 26)
        Me.txtEMail.TabIndex = 4
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 2
        Me.LineShape2.X2 = 413
        Me.LineShape2.Y1 = 387
        Me.LineShape2.Y2 = 387
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(609, 848)
        Me.ShapeContainer1.TabIndex = 101
        Me.ShapeContainer1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(130, 488)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(435, 20)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "Ihre vorherigen Tickets finden Sie auf unserer Support Seite:"
        '
        'Support_LL
        '
        Me.Support_LL.AutoSize = True
        Me.Support_LL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Support_LL.Location = New System.Drawing.Point(196, 522)
        Me.Support_LL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Support_LL.Name = "Support_LL"
        Me.Support_LL.Size = New System.Drawing.Size(310, 20)
        Me.Support_LL.TabIndex = 103
        Me.Support_LL.TabStop = True
        Me.Support_LL.Text = "https://portal.helpdesk.example"
        '
        'Tickets_LV
        '
        Me.Tickets_LV.BackColor = System.Drawing.SystemColors.Window
        Me.Tickets_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Betreff, Me.TicketStatus, Me.TicketID})
        Me.Tickets_LV.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tickets_LV.FullRowSelect = True
        ListViewGroup1.Header = "Neu"
        ListViewGroup1.Name = "Neu"
        ListViewGroup2.Header = "Offen"
        ListViewGroup2.Name = "Offen"
        ListViewGroup3.Header = "Warten auf Erinnerung"
        ListViewGroup3.Name = "Warten auf Erinnerung"
        ListViewGroup4.Header = "Warten auf schließen"
        ListViewGroup4.Name = "Warten auf schließen"
        ListViewGroup5.Header = "Zusammmengeführt"
        ListViewGroup5.Name = "Zusammmengeführt"
        ListViewGroup6.Header = "Geschlossen"
        ListViewGroup6.Name = "Geschlossen"
        Me.Tickets_LV.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4, ListViewGroup5, ListViewGroup6})
        Me.Tickets_LV.HideSelection = False
        Me.Tickets_LV.Location = New System.Drawing.Point(0, 581)
        Me.Tickets_LV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Tickets_LV.MultiSelect = False
        Me.Tickets_LV.Name = "Tickets_LV"
        Me.Tickets_LV.Size = New System.Drawing.Size(609, 267)
        Me.Tickets_LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.Tickets_LV.TabIndex = 105
        Me.Tickets_LV.TabStop = False
        Me.Tickets_LV.UseCompatibleStateImageBehavior = False
        Me.Tickets_LV.View = System.Windows.Forms.View.Details
        '
        'Betreff
        '
        Me.Betreff.Text = "Betreff"
        Me.Betreff.Width = 350
        '
        'TicketStatus
        '
        Me.TicketStatus.Text = "TicketStatus"
        Me.TicketStatus.Width = 0
        '
        'TicketID
        '
        Me.TicketID.Text = "TicketID"
        Me.TicketID.Width = 0
        '
        'Ticket_anlegen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(609, 848)
        Me.Controls.Add(Me.Tickets_LV)
        Me.Controls.Add(Me.Support_LL)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.lblEMail)
        Me.Controls.Add(Me.txtNachname)
        Me.Controls.Add(Me.lblNachname)
        Me.Controls.Add(Me.txtVorname)
        Me.Controls.Add(Me.lblVorname)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblBeschreibung)
        Me.Controls.Add(Me.txtBeschreibung)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtBetreff)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ticket_anlegen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Support Anfrage"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnAdd As Button
    Friend WithEvents txtBetreff As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBeschreibung As TextBox
    Friend WithEvents lblBeschreibung As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents lblVorname As Label
    Friend WithEvents txtVorname As TextBox
    Friend WithEvents txtNachname As TextBox
    Friend WithEvents lblNachname As Label
    Friend WithEvents lblEMail As Label
    Friend WithEvents txtEMail As TextBox
    Friend WithEvents LineShape2 As PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    Friend WithEvents Label3 As Label
    Friend WithEvents Support_LL As LinkLabel
    Friend WithEvents Tickets_LV As ListView
    Friend WithEvents Betreff As ColumnHeader
    Friend WithEvents TicketStatus As ColumnHeader
    Friend WithEvents TicketID As ColumnHeader
End Class
