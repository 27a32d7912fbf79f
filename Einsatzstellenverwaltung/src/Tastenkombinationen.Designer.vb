<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tastenkombinationen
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"F1", "es öffnet sich das Handbuch"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"F5 ", "es öffnet sich das Fenster " & Global.Microsoft.VisualBasic.ChrW(8222) & "Abrollbehälter / Anhänger"""}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"F6 ", "es öffnet sich die " & Global.Microsoft.VisualBasic.ChrW(8222) & "Gefahrenstoffdatenbank"""}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"F7 ", "es öffnet sich das Fenster " & Global.Microsoft.VisualBasic.ChrW(8222) & "Lagemeldung"""}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"F8 ", "es öffnet sich das Fenster " & Global.Microsoft.VisualBasic.ChrW(8222) & "Voranmeldung RD"""}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"F9 ", "es öffnet sich das Fenster "" Telefonnummern"""}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"F11", "es öffnet sich das Fenster " & Global.Microsoft.VisualBasic.ChrW(8222) & "Unwetterwarnung"""}, -1)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"F12", "es öffnet sich das Fenster ""Rettungskarten"""}, -1)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"STRG + M", "es wird im ""Von"" & ""An"" Feld das ELFZ eingetragen"}, -1)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"STRG + P", "Drucken (Lagemeldung / ASÜ)"}, -1)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"STRG + S", "Speichern (Lagemeldung / ASÜ)"}, -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tastenkombinationen))
        Me.TastenkombinationenLV = New System.Windows.Forms.ListView()
        Me.Tastenkürzel = New System.Windows.Forms.ColumnHeader()
        Me.Bedeutung = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'TastenkombinationenLV
        '
        Me.TastenkombinationenLV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Tastenkürzel, Me.Bedeutung})
        Me.TastenkombinationenLV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TastenkombinationenLV.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TastenkombinationenLV.FullRowSelect = True
        Me.TastenkombinationenLV.GridLines = True
        ListViewItem1.Tag = "F1"
        ListViewItem2.Tag = "F5 "
        ListViewItem3.Tag = "F6 "
        ListViewItem4.Tag = "F7 "
        ListViewItem5.Tag = "F8 "
        ListViewItem6.Tag = "F9 "
        ListViewItem7.Tag = "F11"
        ListViewItem8.Tag = "F12"
        ListViewItem9.Tag = "STRG + M"
        ListViewItem10.Tag = "STRG + P"
        ListViewItem11.Tag = "STRG + S"
        Me.TastenkombinationenLV.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11})
        Me.TastenkombinationenLV.Location = New System.Drawing.Point(0, 0)
        Me.TastenkombinationenLV.MultiSelect = False
        Me.TastenkombinationenLV.Name = "TastenkombinationenLV"
        Me.TastenkombinationenLV.Size = New System.Drawing.Size(618, 341)
        Me.TastenkombinationenLV.TabIndex = 16
        Me.TastenkombinationenLV.UseCompatibleStateImageBehavior = False
        Me.TastenkombinationenLV.View = System.Windows.Forms.View.Details
        '
        'Tastenkürzel
        '
        Me.Tastenkürzel.Text = "Tastenkürzel"
        Me.Tastenkürzel.Width = 168
        '
        'Bedeutung
        '
        Me.Bedeutung.Text = "Bedeutung"
        Me.Bedeutung.Width = 426
        '
        'Tastenkombinationen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(618, 341)
        Me.Controls.Add(Me.TastenkombinationenLV)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Tastenkombinationen"
        Me.Text = "Tastenkombinationen"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TastenkombinationenLV As ListView
    Friend WithEvents Tastenkürzel As ColumnHeader
    Friend WithEvents Bedeutung As ColumnHeader
End Class
