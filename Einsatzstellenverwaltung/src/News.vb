Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text

Public Class News
    ''' <summary>
    ''' On load, when the stored "internet" setting is true, one UTF-8 WebClient downloads the plain
    ''' news text and the encrypted beta text, falling back to built-in URLs if none is configured;
    ''' the beta text goes through dekodieren before display. Any exception is logged, and a message
    ''' box appears only in debug mode.
    ''' </summary>
    Private Sub News_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Normalnews As String

            If XML_Verarbeitung.XML_lesen("internet", True) Then
                Dim wc As New WebClient()
                wc.Encoding = Encoding.UTF8
                Normalnews = wc.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_News", "http://news-portal.example/Daten/News.txt"))
                BNormalNewsRTB.Text = Normalnews

                BetanewsRTB.Text = dekodieren(wc.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Beta", "http://news-portal.example/Daten/beta.txt")))
                wc.Dispose()
            End If

            ' Runs whether or not the download branch ran, but is skipped when a download throws,
            ' because control jumps straight to the Catch.
            TabControlNews.TabPages.RemoveAt(1)

        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
            If Funkruf.debug Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodInfo.GetCurrentMethod().Name & """")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each tick closes the form and shows the disconnected icon when there is no connection;
    ''' otherwise it reloads both texts the same way as News_Load.
    ''' </summary>
    Private Sub News_Timer_Tick(sender As Object, e As EventArgs) Handles News_Timer.Tick
        If Not Netzwerk.internet(True) Then
            Funkruf.Internet_status_ico.Image = My.Resources.getrennt
            Me.Close()
        ElseIf Netzwerk.internet(True) Then
            Dim Normalnews As String

            Dim wc As New WebClient()
            wc.Encoding = Encoding.UTF8
            Normalnews = wc.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_News", "http://news-portal.example/Daten/News.txt"))
            BNormalNewsRTB.Text = Normalnews

            ' The beta text is read with the system default encoding. This is harmless for Base64
            ' payloads, since dekodieren only needs the ASCII characters.
            wc.Encoding = Encoding.Default
            BetanewsRTB.Text = dekodieren(wc.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Beta", "http://news-portal.example/Daten/beta.txt")))
            wc.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Expects Base64 whose first 16 decoded bytes are the IV, followed by Rijndael ciphertext
    ''' under a key derived from a fixed string. Returns the UTF-8 plaintext. On any failure it
    ''' logs, closes the form and returns an empty string.
    ''' </summary>
    Public Function dekodieren(betanews As String) As String
        Try
            Dim RM As New RijndaelManaged
            Dim padLength As Integer = 16

            Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
            ' MD5 always yields 16 bytes, so the Rijndael key is 128 bits.
            Dim key() As Byte = md5.ComputeHash(System.Text.Encoding.UTF8.GetBytes("PLACEHOLDER_NEWS_KEY"))
            md5.Clear()

            Dim newtszusammengesetzbytes = System.Text.Encoding.UTF8.GetBytes(betanews)
            ' Re-encodes through UTF-8 and the default code page. For the ASCII characters used in
            ' Base64, the string comes back unchanged.
            betanews = System.Text.Encoding.Default.GetString(newtszusammengesetzbytes)
            Dim readBytes = System.Convert.FromBase64String(betanews)

            Dim encryptedStream As New System.IO.MemoryStream(readBytes)

            Dim llng_bytes(15) As Byte
            ' Reading the IV leaves the stream at position 16, so the CryptoStream below sees only
            ' the ciphertext.
            encryptedStream.Read(llng_bytes, 0, padLength)

            RM.IV = llng_bytes
            RM.Key = key

            Dim reader As New CryptoStream(encryptedStream, RM.CreateDecryptor, CryptoStreamMode.Read)
            ' VB array bounds are inclusive, so 48 decoded bytes give 16 IV bytes, 32 ciphertext
            ' bytes and a 33-element buffer. Padding removal makes the plaintext shorter, and
            ' bytesRead limits what is turned into text.
            Dim decryptedBytes(CType(encryptedStream.Length - padLength, System.Int32)) As Byte
            Dim bytesRead As Int32 = reader.Read(decryptedBytes, 0, decryptedBytes.Length)

            Dim learningcardsTBX = System.Text.Encoding.UTF8.GetString(decryptedBytes, 0, bytesRead)

            Return learningcardsTBX

        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
            If Funkruf.debug Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodInfo.GetCurrentMethod().Name & """")
            End If
            Me.Close()
        End Try
        Return ""
    End Function

    Private Sub BetanewsRTB_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles BetanewsRTB.LinkClicked
        WeblinkOeffnen(e.LinkText)
    End Sub

    Private Sub NormalNewsRTB_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles BNormalNewsRTB.LinkClicked
        WeblinkOeffnen(e.LinkText)
    End Sub

    Private Sub WeblinkOeffnen(link As String)
        Dim ziel As Uri = Nothing
        If Not Uri.TryCreate(link, UriKind.Absolute, ziel) Then
            Uri.TryCreate("http://" & link, UriKind.Absolute, ziel)
        End If
        If ziel IsNot Nothing AndAlso (ziel.Scheme = Uri.UriSchemeHttp OrElse ziel.Scheme = Uri.UriSchemeHttps) Then
            System.Diagnostics.Process.Start(ziel.AbsoluteUri)
        End If
    End Sub

    ''' <summary>
    ''' Compares the date on the first beta line with the stored "NewsOf" date written by
    ''' NewscloseBTN_Click. An unparseable line leaves Date.MinValue, which is never newer, so the
    ''' form simply closes.
    ''' </summary>
    Private Sub BetacloseBTN_Click(sender As Object, e As EventArgs) Handles BetacloseBTN.Click
        Try
            Dim nof As Date = XML_Verarbeitung.XML_lesen("NewsOf", False)

            Dim [of] As Date
            Date.TryParse(BetanewsRTB.Lines(0).ToString, [of])

            If [of] > nof Then
                ' Stores the beta date under its own key, "bnewsof", not "NewsOf".
                XML_Verarbeitung.XML_Speichern("bnewsof", [of].ToString)
                Dim msg As String
                Dim title As String

                msg = "neue News - anzeigen?"
                title = Application.ProductName

                ' Benutzerdefinierte Meldungsbox anzeigen.
                Dim response As DialogResult = MessageBox.Show(msg, title, MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question,
                                   MessageBoxDefaultButton.Button2)

                If response = DialogResult.Yes Then
                    ' Answering Yes switches to the plain-news tab instead of closing. The default
                    ' button is No.
                    TabControlNews.SelectedIndex = 0
                Else     ' Die Aktion abbrechen.
                    Me.Close()
                End If

            Else
                Me.Close()
            End If
        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
            If Funkruf.debug Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodInfo.GetCurrentMethod().Name & """")
            End If
        End Try

    End Sub

    Private Sub NewscloseBTN_Click(sender As Object, e As EventArgs) Handles NewscloseBTN.Click
        Try
            Dim [of] As Date
            ' Empty text makes Lines(0) throw; the Catch logs it and the form stays open. An
            ' unparseable date stores Date.MinValue's text.
            Date.TryParse(BNormalNewsRTB.Lines(0).ToString, [of])

            XML_Verarbeitung.XML_Speichern("NewsOf", [of].ToString)
            Me.Close()
        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
            If Funkruf.debug Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodInfo.GetCurrentMethod().Name & """")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Both update buttons share this handler and call the update check with False.
    ''' </summary>
    Private Sub UpdateBTN_Click(sender As Object, e As EventArgs) Handles UpdateBTN.Click, SpenderUpdateBTN.Click
        Funkruf.Updatesuchen(False)
    End Sub

    Private Sub Facebook_PB_Click(sender As Object, e As EventArgs) Handles Facebook_PB.Click
        ' The page opens only when Netzwerk.internet(False) reports a connection; otherwise the
        ' click does nothing.
        If Netzwerk.internet(False) Then
            System.Diagnostics.Process.Start("https://www.facebook.com/newsportal.example")
        End If
    End Sub
End Class
