''' <summary>
''' Fetches one of a fixed set of program files from an update server into the application folder
''' and reports whether it arrived. bo reads the process architecture and picks the x64 or x86 base
''' URL for binaries, plus a common base URL for documents and archives. It then maps the requested
''' enum member to a remote URL and a local path in the startup folder. When the network check
''' passes and both paths are set, a modal downloader dialog does the transfer, and its Result
''' becomes the return value; otherwise bo returns False.
''' </summary>
Public Class Download

    ''' <summary>
    ''' Members with no Case branch in bo (ax_shockwave, shockwave, Tapi) leave both paths empty, so
    ''' asking for them downloads nothing and returns False.
    ''' </summary>
    Public Enum files_vorgabe
        bass = 0
        bass_net = 1
        net_core = 2
        net_forms = 3
        ax_shockwave = 4
        shockwave = 5
        updater = 6
        ftd2xx = 7
        ftd2xx_net = 8
        geoutility = 9
        mysql = 10
        Tapi = 11
        handbuch = 12
        Server = 13
        rettungskarten = 14
        taktische_Zeichen = 15
        Import_Export_DB = 16
        CSVImport = 17
    End Enum

    Public Shared Function bo(ByVal DL_file As files_vorgabe) As Boolean

        Dim Architektur As String = GetArchitecture.GetAssemblyArchitecture
        Dim uri_dll As String
        Dim uri_common As String = XML_Verarbeitung.XML_lesen_Standard("URL_Download_common", "http://update.example/V1/common")
        ' Only x64 and x86 are handled; any other architecture string throws ArgumentException
        ' before a path is built, so callers never get False for it.
        If Architektur = "x64" Then
            uri_dll = XML_Verarbeitung.XML_lesen_Standard("URL_Download_x64", "http://update.example/V1/x64/dll")
        ElseIf Architektur = "x86" Then
            uri_dll = XML_Verarbeitung.XML_lesen_Standard("URL_Download_x86", "http://update.example/V1/x86/dll")
        Else
            Throw New ArgumentException("Architektur nicht bekannt")
        End If

        Dim Remote_uri As String = ""
        Dim local_URI As String = ""

        Select Case DL_file
            Case files_vorgabe.bass
                Remote_uri = uri_dll & "/Bass.dll"
                local_URI = Application.StartupPath & "\bass.dll"

            Case files_vorgabe.bass_net
                Remote_uri = uri_dll & "/Bass.Net.dll"
                local_URI = Application.StartupPath & "\Bass.Net.dll"

            Case files_vorgabe.net_core
                Remote_uri = uri_dll & "/GMap.NET.Core.dll"
                local_URI = Application.StartupPath & "\GMap.NET.Core.dll"

            Case files_vorgabe.net_forms
                Remote_uri = uri_dll & "/GMap.NET.WindowsForms.dll"
                local_URI = Application.StartupPath & "\GMap.NET.WindowsForms.dll"

            Case files_vorgabe.updater
                Remote_uri = uri_dll & "/updateSystemDotNet.Controller.dll"
                local_URI = Application.StartupPath & "\updateSystemDotNet.Controller.dll"

            Case files_vorgabe.mysql
                Remote_uri = uri_dll & "/MySql.Data.dll"
                local_URI = Application.StartupPath & "\MySql.Data.dll"

            Case files_vorgabe.ftd2xx
                Remote_uri = uri_dll & "/ftd2xx.dll"
                local_URI = Application.StartupPath & "\ftd2xx.dll"

            Case files_vorgabe.ftd2xx_net
                Remote_uri = uri_dll & "/FTD2XX_NET.dll"
                local_URI = Application.StartupPath & "\FTD2XX_NET.dll"

            Case files_vorgabe.geoutility
                Remote_uri = uri_dll & "/GeoUtility.dll"
                local_URI = Application.StartupPath & "\GeoUtility.dll"

            Case files_vorgabe.Server
                Remote_uri = uri_dll & "/Einsatzstellenverwaltung Server.exe"
                local_URI = Application.StartupPath & "\Einsatzstellenverwaltung Server.exe"

            Case files_vorgabe.handbuch
                Remote_uri = uri_common & "/Handbuch.pdf"
                local_URI = Application.StartupPath & "\Handbuch.pdf"

            Case files_vorgabe.rettungskarten
                Remote_uri = uri_common & "/Rettungskarten.zip"
                local_URI = Application.StartupPath & "\Rettungskarten.zip"

            Case files_vorgabe.taktische_Zeichen
                Remote_uri = uri_common & "/Zeichen.zip"
                local_URI = Application.StartupPath & "\Zeichen.zip"

            Case files_vorgabe.Import_Export_DB
                ' Remote and local names differ here: the server file uses an underscore and the
                ' saved copy a space, so Import_Export.mdb is stored as Import Export.mdb.
                Remote_uri = uri_common & "/Import_Export.mdb"
                local_URI = Application.StartupPath & "\Import Export.mdb"

            Case files_vorgabe.CSVImport
                Remote_uri = uri_common & "/CSV-Import.xlsx"
                local_URI = Application.StartupPath & "\CSV-Import.xlsx"

            Case Else


        End Select

        ' And does not short-circuit, so Netzwerk.internet(True) is called even for an unmapped
        ' choice; the download starts only when it returns True and both paths are non-empty.
        If Netzwerk.internet(True) And Remote_uri <> "" And local_URI <> "" Then

            ' ShowDialog blocks until the dialog closes itself in DownloadComplete, so Result is
            ' read only after the transfer has succeeded, failed or been cancelled; Using then
            ' disposes the form.
            Using download As New downloader(Remote_uri, local_URI)
                download.ShowDialog()
                Return download.Result
            End Using
        End If

        Return False
    End Function
End Class
