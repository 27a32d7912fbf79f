<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Funkalphabet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Funkalphabet))
        Me.SuchePanel = New System.Windows.Forms.Panel()
        Me.Such_internationaltxt = New System.Windows.Forms.TextBox()
        Me.Such_Buchstabetxt = New System.Windows.Forms.ComboBox()
        Me.Such_deutschtxt = New System.Windows.Forms.TextBox()
        Me.Such_Name = New System.Windows.Forms.Label()
        Me.suchte = New System.Windows.Forms.Label()
        Me.Funkalphabetlist = New System.Windows.Forms.ListView()
        Me.Buchstabe = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.deutsch = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.international = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuchePanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'SuchePanel
        '
        Me.SuchePanel.Controls.Add(Me.Such_internationaltxt)
        Me.SuchePanel.Controls.Add(Me.Such_Buchstabetxt)
        Me.SuchePanel.Controls.Add(Me.Such_deutschtxt)
        Me.SuchePanel.Controls.Add(Me.Such_Name)
        Me.SuchePanel.Controls.Add(Me.suchte)
        Me.SuchePanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SuchePanel.Location = New System.Drawing.Point(0, 439)
        Me.SuchePanel.Name = "SuchePanel"
        Me.SuchePanel.Size = New System.Drawing.Size(327, 62)
        Me.SuchePanel.TabIndex = 17
        '
        'Such_internationaltxt
        '
        Me.Such_internationaltxt.Location = New System.Drawing.Point(206, 39)
        Me.Such_internationaltxt.Name = "Such_internationaltxt"
        Me.Such_internationaltxt.ReadOnly = True
        Me.Such_internationaltxt.Size = New System.Drawing.Size(74, 20)
        Me.Such_internationaltxt.TabIndex = 113
        Me.Such_internationaltxt.TabStop = False
        '
        'Such_Buchstabetxt
        '
        Me.Such_Buchstabetxt.AllowDrop = True
        Me.Such_Buchstabetxt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.Such_Buchstabetxt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Such_Buchstabetxt.FormattingEnabled = True
        Me.Such_Buchstabetxt.Location = New System.Drawing.Point(3, 38)
        Me.Such_Buchstabetxt.Name = "Such_Buchstabetxt"
        Me.Such_Buchstabetxt.Size = New System.Drawing.Size(95, 21)
        Me.Such_Buchstabetxt.Sorted = True
        Me.Such_Buchstabetxt.TabIndex = 112
        '
        'Such_deutschtxt
        '
        Me.Such_deutschtxt.Location = New System.Drawing.Point(104, 39)
        Me.Such_deutschtxt.Name = "Such_deutschtxt"
        Me.Such_deutschtxt.ReadOnly = True
        Me.Such_deutschtxt.Size = New System.Drawing.Size(74, 20)
        Me.Such_deutschtxt.TabIndex = 10
        Me.Such_deutschtxt.TabStop = False
        '
        'Such_Name
        '
        Me.Such_Name.AutoSize = True
        Me.Such_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Such_Name.Location = New System.Drawing.Point(7, 23)
        Me.Such_Name.Name = "Such_Name"
        Me.Such_Name.Size = New System.Drawing.Size(67, 13)
        Me.Such_Name.TabIndex = 1
        Me.Such_Name.Text = "Buchstabe"
        '
        'suchte
        '
        Me.suchte.AutoSize = True
        Me.suchte.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.suchte.ForeColor = System.Drawing.Color.Red
        Me.suchte.Location = New System.Drawing.Point(157, 6)
        Me.suchte.Name = "suchte"
        Me.suchte.Size = New System.Drawing.Size(51, 16)
        Me.suchte.TabIndex = 0
        Me.suchte.Text = "Suche"
        '
        'Funkalphabetlist
        '
        Me.Funkalphabetlist.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Buchstabe, Me.deutsch, Me.international})
        Me.Funkalphabetlist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Funkalphabetlist.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Funkalphabetlist.FullRowSelect = True
        Me.Funkalphabetlist.GridLines = True
        Me.Funkalphabetlist.Location = New System.Drawing.Point(0, 0)
        Me.Funkalphabetlist.MultiSelect = False
        Me.Funkalphabetlist.Name = "Funkalphabetlist"
        Me.Funkalphabetlist.Size = New System.Drawing.Size(327, 439)
        Me.Funkalphabetlist.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.Funkalphabetlist.TabIndex = 18
        Me.Funkalphabetlist.UseCompatibleStateImageBehavior = False
        Me.Funkalphabetlist.View = System.Windows.Forms.View.Details
        '
        'Buchstabe
        '
        Me.Buchstabe.Tag = "Buchstabe"
        Me.Buchstabe.Text = "Buchstabe"
        Me.Buchstabe.Width = 100
        '
        'deutsch
        '
        Me.deutsch.Tag = "deutsch"
        Me.deutsch.Text = "deutsch"
        Me.deutsch.Width = 100
        '
        'international
        '
        Me.international.Tag = "international"
        Me.international.Text = "international"
        Me.international.Width = 104
        '
        'Funkalphabet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(327, 501)
        Me.Controls.Add(Me.Funkalphabetlist)
        Me.Controls.Add(Me.SuchePanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Funkalphabet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Funkalphabet"
        Me.SuchePanel.ResumeLayout(False)
        Me.SuchePanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SuchePanel As Panel
    Friend WithEvents Such_internationaltxt As TextBox
    Friend WithEvents Such_Buchstabetxt As ComboBox
    Friend WithEvents Such_deutschtxt As TextBox
    Friend WithEvents Such_Name As Label
    Friend WithEvents suchte As Label
    Friend WithEvents Funkalphabetlist As ListView
    Friend WithEvents Buchstabe As ColumnHeader
    Friend WithEvents deutsch As ColumnHeader
    Friend WithEvents international As ColumnHeader
End Class
