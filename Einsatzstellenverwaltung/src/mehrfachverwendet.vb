Imports System.Management

Public Class mehrfachverwendet


    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub drucker(ByVal drucker_form As System.Drawing.Printing.PrintDocument)
        If XML_Verarbeitung.XML_lesen("Standarddrucker", False) Then
            drucker_form.Print()
        Else
            Dim print As New System.Windows.Forms.PrintDialog()
            print.Document = drucker_form
            print.AllowSomePages = False
            If print.ShowDialog = DialogResult.OK Then
                drucker_form.Print()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The page a PrintPage handler draws on. Mono's printer Graphics has an empty VisibleClipBounds
    ''' and places text at its coordinates as points, whatever the PageUnit: there the page is drawn
    ''' in points scaled by 0.72, so that text and lines both land in hundredths of an inch, the text
    ''' as large as MeasureString measures it, and the page is the margin bounds and their margins.
    ''' </summary>
    Public Shared Function Druckseite(e As System.Drawing.Printing.PrintPageEventArgs) As RectangleF
        If Not e.Graphics.VisibleClipBounds.IsEmpty Then Return e.Graphics.VisibleClipBounds
        e.Graphics.PageUnit = GraphicsUnit.Point
        e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
        Return New RectangleF(0, 0, e.MarginBounds.Right + e.PageSettings.Margins.Right, e.MarginBounds.Bottom + e.PageSettings.Margins.Bottom)
    End Function
    ''' <summary>
    ''' Mono 6.8's ComboBox hands its keys straight to its auto-complete text box while the typed
    ''' text has matches, and raises no KeyDown then; PreviewKeyDown still comes first. For Enter and
    ''' Escape the auto-complete of these boxes is off until KeyDown has been raised (the forms'
    ''' handlers get the key), and on again before the text box takes the key and closes its list.
    ''' </summary>
    Public Shared Sub Tasten_durchlassen(ParamArray Felder() As ComboBox)
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        For Each Feld In Felder
            Dim Modus As AutoCompleteMode = Feld.AutoCompleteMode
            AddHandler Feld.PreviewKeyDown, Sub(s, e) If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then Feld.AutoCompleteMode = AutoCompleteMode.None
            AddHandler Feld.KeyDown, Sub(s, e) Feld.AutoCompleteMode = Modus
        Next
    End Sub
    Public Class Printers

        ''' <summary>
        ''' Sucht alle Drucker in der lokalen WMI-Datenbank
        ''' </summary>
        Public Shared Function GetPrinters() As Collections.Specialized.StringCollection
            Dim NewStringCollection As New Collections.Specialized.StringCollection()
            Dim SearchScope As String = "ROOT\CIMV2"
            Dim SearchQuery As String = "Select * from Win32_Printer"
            Dim searcher = New ManagementObjectSearcher(SearchScope, SearchQuery)
            For Each WmiItem As ManagementObject In searcher.Get
                Dim PrinterName As String = WmiItem.GetPropertyValue("Name")
                NewStringCollection.Add(PrinterName)
            Next
            Return NewStringCollection
        End Function
    End Class

    Public Class OS

        ''' <summary>
        ''' Gibt zurück, ob auf dem Rechner Windows XP oder höher läuft.
        ''' </summary>
        Public Shared Function IsWindowsXPOrHigher() As Boolean
            If Environment.OSVersion.Platform <> PlatformID.Win32NT OrElse Environment.OSVersion.Version < New Version(5, 1) Then
                Return False
            End If
            Return True
        End Function
    End Class

    Public Class SetPrinter

        ''' <summary>
        ''' Change the standard-printer
        ''' </summary>
        ''' <param name="PrinterName">The Name of the printer which will set as standard-printer</param>
        ''' <returns>True on success, in case of an error False</returns>
        Public Shared Function ChangePrinter(ByVal PrinterName As String) As Boolean
            Dim SearchScope As String = "ROOT\CIMV2"
            Dim SearchQuery As String = "Select * from Win32_Printer"
            Try
                Dim searcher = New ManagementObjectSearcher(SearchScope, SearchQuery)
                For Each WmiItem As ManagementObject In searcher.Get()
                    Dim objPrinter As String = WmiItem.GetPropertyValue("Name")
                    Dim i As Integer = [String].Compare(objPrinter, PrinterName, True)
                    If i = 0 Then
                        ' set this Printer as standard-printer
                        Dim result As ManagementBaseObject = WmiItem.InvokeMethod("SetDefaultPrinter", Nothing, Nothing)
                        If CInt(result.Properties("ReturnValue").Value) = 0 Then
                            Return True
                        End If
                    End If
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString(), "Info")
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Show a Message-Box
        ''' </summary>
        ''' <param name="State">The State of the Function ChangePrinter</param>
        Public Shared Sub OutPutMessage(ByVal State As Boolean)
            Dim Meldung As String = ""
            Select Case State
                Case True
                    Meldung = "Der ausgewählte Drucker wurde als Standarddrucker gesetzt."
                Case Else
                    Meldung = "Der ausgewählte Drucker konnte nicht verwendet werden."
            End Select
            MessageBox.Show(Meldung, "Info")
        End Sub
    End Class
End Class
