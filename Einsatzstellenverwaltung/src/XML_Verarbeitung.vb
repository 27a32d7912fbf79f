Imports System.IO
Imports System.Xml

''' <summary>
''' Settings store: one XML file beside the exe, Einstellungen.xml, with one element per key
''' (&lt;Einstellung Name="key"&gt;value&lt;/Einstellung&gt;). Keys are compared without regard to case,
''' because the code writes and reads several keys in different case (Pfadeb/pfadeb, Karte/karte …);
''' Durchsagen/durchsagen and ip/IP are therefore one setting each.
''' The same module holds the readers and writers of Code128.xml (XPath reader and node writers),
''' because BarcodeKonfig calls them unqualified and VB would find two modules' XML_Lesen ambiguous.
''' </summary>
Module XML_Verarbeitung
    Private ReadOnly Sperre As New Object

    Private ReadOnly Property Einstellungsdatei As String
        Get
            Return Path.Combine(Application.StartupPath, "Einstellungen.xml")
        End Get
    End Property

    ''' <summary>
    ''' Text settings whose value the program uses as a String object (.ToString, .Replace, .ToLower)
    ''' without a first write: the file holds them, empty, from the start.
    ''' </summary>
    Private ReadOnly Texteinstellungen As String() = {"fahrzeugegruppieren", "Stadt", "kartelat", "kartelng"}

    ''' <summary>
    ''' Creates the settings file if it is missing and adds the missing text settings; an
    ''' unreadable file is kept as .defekt and replaced by an empty one. x: the only caller passes
    ''' Nothing.
    ''' </summary>
    Public Sub XML_prüfen(x As Object)
        SyncLock Sperre
            Try
                Dim doc As XDocument = Nothing
                If File.Exists(Einstellungsdatei) Then
                    Try
                        doc = XDocument.Load(Einstellungsdatei)
                    Catch ex As XmlException
                        File.Copy(Einstellungsdatei, Einstellungsdatei & ".defekt", True)
                    End Try
                End If
                If doc Is Nothing Then doc = New XDocument(New XElement("Einstellungen"))
                For Each key In Texteinstellungen
                    If Suchen(doc, key) Is Nothing Then doc.Root.Add(New XElement("Einstellung", New XAttribute("Name", key), ""))
                Next
                doc.Save(Einstellungsdatei)
            Catch ex As Exception When TypeOf ex Is IOException Or TypeOf ex Is UnauthorizedAccessException
                ' A folder without write access is reported by Benutzerrechte, the next step of
                ' Funkruf_Load.
            End Try
        End SyncLock
    End Sub

    Private Function Laden() As XDocument
        If File.Exists(Einstellungsdatei) Then Return XDocument.Load(Einstellungsdatei)
        Return New XDocument(New XElement("Einstellungen"))
    End Function

    Private Function Suchen(doc As XDocument, key As String) As XElement
        Return doc.Root.Elements("Einstellung").FirstOrDefault(Function(e) String.Equals(e.@Name, key, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>
    ''' asBoolean True: the stored "True"/"False" as Boolean, False when missing or not a Boolean.
    ''' asBoolean False: the stored text; Nothing when the key was never written, so that
    ''' CBool/CInt/If give False/0 and comparisons with "" or Nothing are True.
    ''' </summary>
    Public Function XML_lesen(key As String, Optional asBoolean As Boolean = False) As Object
        Dim Wert As String = Nothing
        SyncLock Sperre
            Dim Eintrag As XElement = Suchen(Laden(), key)
            If Eintrag IsNot Nothing Then Wert = Eintrag.Value
        End SyncLock
        If asBoolean Then
            Dim b As Boolean
            Return Boolean.TryParse(Wert, b) AndAlso b
        End If
        Return Wert
    End Function

    ''' <summary>
    ''' The stored text, or Standard when the key is unset or empty: fetched addresses and hosts
    ''' (defaults are the addresses in the code) and the role passwords.
    ''' </summary>
    Public Function XML_lesen_Standard(key As String, Standard As String) As String
        Dim Wert As String = XML_lesen(key, False)
        Return If(Wert = "", Standard, Wert)
    End Function

    Public Sub XML_Speichern(key As String, value As Object)
        SyncLock Sperre
            Dim doc As XDocument = Laden()
            Dim Eintrag As XElement = Suchen(doc, key)
            If Eintrag Is Nothing Then
                Eintrag = New XElement("Einstellung", New XAttribute("Name", key))
                doc.Root.Add(Eintrag)
            End If
            Eintrag.Value = value & ""
            doc.Save(Einstellungsdatei)
        End SyncLock
    End Sub

    ' Same encoding as the barcode configuration (BarcodeKonfig.vb).
    Public Function XML_ENCode(text As String) As String
        Return BarcodeKonfig.XML_ENCode(text)
    End Function

    Public Function XML_DECode(text As String) As String
        Return BarcodeKonfig.XML_DECode(text)
    End Function

#Region "Code128.xml"
    ''' <summary>
    ''' Text of the node at xpath (e.g. "/doc/body/Code1/AnzahlReihe"), Nothing when there is none
    ''' (XML_DECode then throws, which ends BarcodeKonfig's load loop).
    ''' </summary>
    Public Function XML_Lesen(Datei As String, xpath As String) As String
        Dim doc As New XmlDocument
        doc.Load(Datei)
        Dim Knoten As XmlNode = doc.SelectSingleNode(xpath)
        If Knoten Is Nothing Then Return Nothing
        Return Knoten.InnerText
    End Function

    ' Files being written: file name → the element that the next node or item goes into.
    Private ReadOnly Schreiben As New Dictionary(Of String, XElement)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>Starts a new file &lt;doc title="…"&gt;&lt;body&gt;…; saved by XMLWriteEnde.</summary>
    Public Sub XMLWriteStart(Datei As String, Titel As String)
        Dim body As New XElement("body")
        Dim doc As New XDocument(New XElement("doc", New XAttribute("title", Titel), body))
        Schreiben(Datei) = body
    End Sub

    Public Sub Write_knoten(Datei As String, Name As String)
        Dim Knoten As New XElement(Name)
        Schreiben(Datei).Add(Knoten)
        Schreiben(Datei) = Knoten
    End Sub

    Public Sub Write_Item(Datei As String, Name As String, Wert As String)
        Schreiben(Datei).Add(New XElement(Name, Wert & ""))
    End Sub

    Public Sub Close_Knoten(Datei As String, Name As String)
        Schreiben(Datei) = Schreiben(Datei).Parent
    End Sub

    Public Sub XMLWriteEnde(Datei As String)
        Schreiben(Datei).Document.Save(Datei)
        Schreiben.Remove(Datei)
    End Sub
#End Region
End Module
