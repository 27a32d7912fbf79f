' A settings form for label sheet layouts. It keeps up to ten layouts in an XML file, and each
' stored value is encrypted by XML_ENCode and Base64-encoded. On load, the DataTable columns are
' built, and Daten_laden fills the grid and four combo boxes from the file, or writes a default
' file if none exists. Saving rewrites the whole file from the grid, the combo selections and the
' scanner language, then reloads. Row Ids double as the Code<Id> node names and as combo indexes,
' so adding and deleting keep them numbered 1..n.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Public Class BarcodeKonfig
    Dim KonfigFile As String = Application.StartupPath + "\Code128.xml"
    Dim dt1 As New DataTable("BarcodeKonfig")
    ''' <summary>
    ''' Upper bound shared by the read loop in Daten_laden and the add button.
    ''' </summary>
    Dim MaxEtiketten As Integer = 10
    Private Sub Konfig_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        dt1.Columns.Add("Id", GetType(String))
        dt1.Columns.Add("Etikettenbezeichnung", GetType(String))
        dt1.Columns.Add("Anzahl Reihe", GetType(Int32))
        dt1.Columns.Add("Anzahl Spalte", GetType(Int32))
        dt1.Columns.Add("Etiketten Breite", GetType(Int32))
        dt1.Columns.Add("Etiketten Höhe", GetType(Int32))
        dt1.Columns.Add("Abstand Rechts Links", GetType(Int32))
        dt1.Columns.Add("Abstand Oben Unten", GetType(Int32))
        dt1.Columns.Add("Links Rand", GetType(Int32))
        dt1.Columns.Add("Oben Rand", GetType(Int32))
        ' Columns from index 2 on are integer fields and may not be null. Id and the label name
        ' stay nullable.
        For c As Integer = 2 To dt1.Columns.Count - 1
            dt1.Columns(c).AllowDBNull = False
        Next
        Daten_laden()
    End Sub
    ''' <summary>
    ''' Every field is read through XML_Lesen and then XML_DECode, because the file only holds
    ''' encrypted values.
    ''' </summary>
    Private Sub Daten_laden()
        With DataGridView1
            .DataSource = dt1
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeRows = True
        End With
        DataGridView1.Columns(0).Width = 60
        DataGridView1.Columns(1).Width = 130
        DataGridView1.Columns(2).Width = 60
        DataGridView1.Columns(3).Width = 60
        DataGridView1.Columns(4).Width = 60
        DataGridView1.Columns(5).Width = 60
        DataGridView1.Columns(6).Width = 60
        DataGridView1.Columns(7).Width = 60
        DataGridView1.Columns(8).Width = 60
        DataGridView1.Columns(9).Width = 60
        DataGridView1.Columns("Id").Visible = False
        ' Index 0 of each combo is a blank entry, so the template with Id n sits at index n.
        cb_helfer.Items.Clear()
        cb_helfer.Items.Add("")
        cb_fahrzeuge.Items.Clear()
        cb_fahrzeuge.Items.Add("")
        cb_patienten.Items.Clear()
        cb_patienten.Items.Add("")
        cb_verbrauch.Items.Clear()
        cb_verbrauch.Items.Add("")
        If My.Computer.FileSystem.FileExists(KonfigFile) Then
            dt1.Rows.Clear()
            ' The loop reads Code1 to Code10 in order. As soon as any read, decode or row insert
            ' throws, the loop ends, so no templates after that point are loaded.
            For i As Integer = 1 To MaxEtiketten
                Try
                    ' The decoded strings are converted to Int32 by the typed columns; a
                    ' non-numeric value throws and ends the loop.
                    dt1.Rows.Add(i, XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/Etikettenbezeichnung")), XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/AnzahlReihe")), XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/AnzahlSpalte")), XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/EtikettenBreite")), XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/EtikettenHöhe")), XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/AbstandRechtsLinks")), XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/AbstandObenUnten")), XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/LinksRand")), XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/ObenRand")))
                    cb_helfer.Items.Add(XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/Etikettenbezeichnung")))
                    cb_fahrzeuge.Items.Add(XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/Etikettenbezeichnung")))
                    cb_patienten.Items.Add(XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/Etikettenbezeichnung")))
                    cb_verbrauch.Items.Add(XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Code" & i & "/Etikettenbezeichnung")))
                Catch ex As Exception
                    Exit For
                End Try
            Next
        Else
            ' With no file, one default template is created. Its string values are converted to
            ' the column types.
            dt1.Rows.Add("1", "Siegel LA210", "3", "9", "63", "29", "2", "0", "14", "20")
            cb_helfer.Items.Add("Siegel LA210")
            cb_fahrzeuge.Items.Add("Siegel LA210")
            cb_patienten.Items.Add("Siegel LA210")
            cb_verbrauch.Items.Add("Siegel LA210")
            ' Writes a fresh file with the same node layout the read loop and the preselection
            ' reads expect.
            XMLWriteStart(KonfigFile, "Code128")
            Write_knoten(KonfigFile, "Code1")
            Write_Item(KonfigFile, "Etikettenbezeichnung", XML_ENCode("Siegel LA210"))
            Write_Item(KonfigFile, "AnzahlReihe", XML_ENCode("3"))
            Write_Item(KonfigFile, "AnzahlSpalte", XML_ENCode("9"))
            Write_Item(KonfigFile, "EtikettenBreite", XML_ENCode("63"))
            Write_Item(KonfigFile, "EtikettenHöhe", XML_ENCode("29"))
            Write_Item(KonfigFile, "AbstandRechtsLinks", XML_ENCode("2"))
            Write_Item(KonfigFile, "AbstandObenUnten", XML_ENCode("0"))
            Write_Item(KonfigFile, "LinksRand", XML_ENCode("14"))
            Write_Item(KonfigFile, "ObenRand", XML_ENCode("20"))
            Close_Knoten(KonfigFile, "Code1")

            Write_knoten(KonfigFile, "Vorwahlen")
            Write_Item(KonfigFile, "Helfer", XML_ENCode("1"))
            Write_Item(KonfigFile, "Fahrzeuge", XML_ENCode("1"))
            Write_Item(KonfigFile, "Patienten", XML_ENCode("1"))
            Write_Item(KonfigFile, "Verbrauch", XML_ENCode("1"))

            Close_Knoten(KonfigFile, "Vorwahlen")

            Write_knoten(KonfigFile, "ScannerSprache")
            ' The language index is stored unencrypted, matching the read below, which skips
            ' XML_DECode.
            Write_Item(KonfigFile, "Sprache", "0")
            Close_Knoten(KonfigFile, "ScannerSprache")
            XMLWriteEnde(KonfigFile)
        End If
        ' The decoded string is converted implicitly to an index. The default 1 selects the first
        ' template, because 0 is the blank entry.
        cb_helfer.SelectedIndex = XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Vorwahlen/Helfer"))
        cb_fahrzeuge.SelectedIndex = XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Vorwahlen/Fahrzeuge"))
        cb_patienten.SelectedIndex = XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Vorwahlen/Patienten"))
        cb_verbrauch.SelectedIndex = XML_DECode(XML_Lesen(KonfigFile, "/doc/body/Vorwahlen/Verbrauch"))

        cb_scanner_sprache.Items.Clear()
        For Each lang As InputLanguage In InputLanguage.InstalledInputLanguages()
            cb_scanner_sprache.Items.Add(lang.LayoutName)
        Next
        ' The stored value is an index into the installed input languages and must be below their
        ' count when loaded.
        cb_scanner_sprache.SelectedIndex = XML_Lesen(KonfigFile, "/doc/body/ScannerSprache/Sprache")

        ' Editing templates and preselections is allowed only when this flag is True. Otherwise
        ' the grid and controls are locked.
        If Funkruf.gültige_Mitgliedschaft = True Then
            btn_vorlage_hinzufügen.Enabled = True
            btn_vorlage_löschen.Enabled = True
            cb_helfer.Enabled = True
            cb_fahrzeuge.Enabled = True
            cb_patienten.Enabled = True
            cb_verbrauch.Enabled = True
            DataGridView1.ReadOnly = False
        Else
            btn_vorlage_hinzufügen.Enabled = False
            btn_vorlage_löschen.Enabled = False
            cb_helfer.Enabled = False
            cb_fahrzeuge.Enabled = False
            cb_patienten.Enabled = False
            cb_verbrauch.Enabled = False
            DataGridView1.ReadOnly = True
        End If
    End Sub

    Private Sub btn_Speichern_Click(sender As System.Object, e As System.EventArgs) Handles btn_Speichern.Click
        ' The file is rewritten completely, so rows that were deleted in the grid disappear from
        ' it.
        XMLWriteStart(KonfigFile, "Code128")
        For i = 0 To DataGridView1.RowCount - 1
            ' The node name comes from the row's Id. Because the load loop stops at the first
            ' failure, Ids must run 1..n without gaps.
            Write_knoten(KonfigFile, "Code" & CType(DataGridView1.Rows(i).Cells("Id").Value, String))
            Write_Item(KonfigFile, "Etikettenbezeichnung", XML_ENCode(Convert.ToString(DataGridView1.Rows(i).Cells("Etikettenbezeichnung").Value)))
            Write_Item(KonfigFile, "AnzahlReihe", XML_ENCode(CType(DataGridView1.Rows(i).Cells("Anzahl Reihe").Value, String)))
            Write_Item(KonfigFile, "AnzahlSpalte", XML_ENCode(CType(DataGridView1.Rows(i).Cells("Anzahl Spalte").Value, String)))
            Write_Item(KonfigFile, "EtikettenBreite", XML_ENCode(CType(DataGridView1.Rows(i).Cells("Etiketten Breite").Value, String)))
            Write_Item(KonfigFile, "EtikettenHöhe", XML_ENCode(CType(DataGridView1.Rows(i).Cells("Etiketten Höhe").Value, String)))
            Write_Item(KonfigFile, "AbstandRechtsLinks", XML_ENCode(CType(DataGridView1.Rows(i).Cells("Abstand Rechts Links").Value, String)))
            Write_Item(KonfigFile, "AbstandObenUnten", XML_ENCode(CType(DataGridView1.Rows(i).Cells("Abstand Oben Unten").Value, String)))
            Write_Item(KonfigFile, "LinksRand", XML_ENCode(CType(DataGridView1.Rows(i).Cells("Links Rand").Value, String)))
            Write_Item(KonfigFile, "ObenRand", XML_ENCode(CType(DataGridView1.Rows(i).Cells("Oben Rand").Value, String)))
            Close_Knoten(KonfigFile, "Code" & CType(DataGridView1.Rows(i).Cells("Id").Value, String))
        Next

        Write_knoten(KonfigFile, "Vorwahlen")
        Write_Item(KonfigFile, "Helfer", XML_ENCode(CType(cb_helfer.SelectedIndex, String)))
        Write_Item(KonfigFile, "Fahrzeuge", XML_ENCode(CType(cb_fahrzeuge.SelectedIndex, String)))
        Write_Item(KonfigFile, "Patienten", XML_ENCode(CType(cb_patienten.SelectedIndex, String)))
        Write_Item(KonfigFile, "Verbrauch", XML_ENCode(CType(cb_verbrauch.SelectedIndex, String)))
        Close_Knoten(KonfigFile, "Vorwahlen")

        Write_knoten(KonfigFile, "ScannerSprache")
        ' Left unencrypted to match the read in Daten_laden.
        Write_Item(KonfigFile, "Sprache", CType(cb_scanner_sprache.SelectedIndex, String))
        Close_Knoten(KonfigFile, "ScannerSprache")
        XMLWriteEnde(KonfigFile)
        Dim oInfoDialog As New Info_Dialog("Daten erfolgreich gespeichert", Color.Green)
        oInfoDialog.Show()
        ' Reloading rebuilds the grid and the combo lists from the file just written.
        Daten_laden()
    End Sub

    Private Sub btn_vorlage_hinzufügen_Click(sender As System.Object, e As System.EventArgs) Handles btn_vorlage_hinzufügen.Click
        If DataGridView1.RowCount = MaxEtiketten Then
            MsgBox("Max Erreicht")
            Exit Sub
        End If
        ' The new Id is count+1, which keeps the sequence unbroken. Its fields start at zero with
        ' an empty name. The combos pick the row up only after saving.
        dt1.Rows.Add(DataGridView1.RowCount + 1, "", "0", "0", "0", "0", "0", "0", "0", "0")
    End Sub

    Private Sub btn_vorlage_löschen_Click(sender As System.Object, e As System.EventArgs) Handles btn_vorlage_löschen.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' The Id is read before the row is deleted, because it gives the combo index to remove.
        Dim delId As Integer = CInt(DataGridView1.CurrentRow.Cells("Id").Value)
        ' Mono: Rows.Remove on the bound grid keeps the table's row and drops the grid's last one,
        ' so the bound row itself is deleted.
        CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Delete()
        For Each cb As ComboBox In New ComboBox() {cb_helfer, cb_fahrzeuge, cb_patienten, cb_verbrauch}
            ' Template n is at combo index n. For example, deleting Id 2 removes index 2 and
            ' leaves the blank entry at 0.
            If delId < cb.Items.Count Then cb.Items.RemoveAt(delId)
        Next
        ' Renumbers the remaining rows to 1..n. For example, deleting Id 2 from Ids 1, 2, 3 leaves
        ' Ids 1 and 2.
        For j As Integer = 0 To dt1.Rows.Count - 1
            dt1.Rows(j)("Id") = (j + 1).ToString
        Next
    End Sub
    ''' <summary>
    ''' Raised when a cell value cannot be converted to its column type, such as text in an Int32
    ''' column.
    ''' </summary>
    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        MessageBox.Show("Fehler bei der Eingabe! Es sind nur Zahlen erlaubt!", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Question)
    End Sub
    Private Sub BarcodeKonfig_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The default button is No. Either answer disposes the form, and Yes saves first through
        ' the save button's handler.
        Select Case MsgBox("Änderungen Speichern?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "Änderungen Speichern?")
            Case vbYes
                btn_Speichern.PerformClick()
                Me.Dispose()
            Case vbNo
                Me.Dispose()
        End Select
    End Sub
    ''' <summary>
    ''' The key is the MD5 hash of a fixed passphrase, which gives 16 bytes, so AES-128 is used. A
    ''' new random IV is made on each call, so equal text encrypts differently on each save.
    ''' </summary>
    Public Shared Function XML_ENCode(text As String) As String 'Verschlüsselt XML Documente
        Dim myRijndael As New RijndaelManaged()
        Dim myMD5 = New MD5CryptoServiceProvider
        Dim key As Byte() = myMD5.ComputeHash(Encoding.UTF8.GetBytes("Code128ConfigDatei")) 'Passwort Byte Array erstellen
        myMD5.Clear()

        myRijndael.Key = key
        myRijndael.GenerateIV()
        Dim EncryptionKey As Byte() = myRijndael.IV

        Dim encryptor As ICryptoTransform = myRijndael.CreateEncryptor()
        Dim msEncrypt As MemoryStream = New MemoryStream()
        ' The 16-byte IV is written ahead of the ciphertext so XML_DECode can recover it from the
        ' first block.
        msEncrypt.Write(EncryptionKey, 0, EncryptionKey.Length)
        Dim csEncrypt As CryptoStream = New CryptoStream(msEncrypt, encryptor, CryptoStreamMode.Write)
        Dim toEncrypt As Byte() = Encoding.UTF8.GetBytes(text)
        csEncrypt.Write(toEncrypt, 0, toEncrypt.Length)
        ' Adds PKCS7 padding. For example, "63" is 2 bytes, padded to one 16-byte block; with the
        ' IV that makes 32 bytes, or 44 Base64 characters.
        csEncrypt.FlushFinalBlock()

        Dim encrypted As Byte() = msEncrypt.ToArray()

        Return Convert.ToBase64String(encrypted)
    End Function
    ''' <summary>
    ''' Reverses XML_ENCode with the same MD5-derived key. The first 16 bytes are taken as the IV
    ''' and the rest is decrypted.
    ''' </summary>
    Public Shared Function XML_DECode(text As String) As String
        Dim myRijndael As New RijndaelManaged()
        Dim Blocksize As Integer = 16
        Dim myMD5 = New MD5CryptoServiceProvider
        Dim key As Byte() = myMD5.ComputeHash(Encoding.UTF8.GetBytes("Code128ConfigDatei")) 'Passwort Byte Array erstellen
        myMD5.Clear()
        Dim cryptedBytes As Byte()
        cryptedBytes = Convert.FromBase64String(text)

        Dim EncryptedStream As MemoryStream = New MemoryStream(cryptedBytes)
        Dim IV(15) As Byte
        ' Reading the IV moves the stream past it, so the CryptoStream starts at the ciphertext.
        Dim read As Integer = EncryptedStream.Read(IV, 0, Blocksize)

        myRijndael.IV = IV
        myRijndael.Key = key

        Dim decrptor As CryptoStream = New CryptoStream(EncryptedStream, myRijndael.CreateDecryptor(), CryptoStreamMode.Read)

        ' In VB, an array declared with upper bound n has n+1 elements, which is enough for the
        ' padded ciphertext. For example, 32 bytes give a 17-byte buffer.
        Dim decryptedBytes(CInt(EncryptedStream.Length - Blocksize)) As Byte
        Dim blocksize_Neu As Integer = decrptor.Read(decryptedBytes, 0, decryptedBytes.Length)
        ' Only the byte count returned by Read is decoded, so unused buffer bytes are not part of
        ' the result.
        Return UTF8Encoding.UTF8.GetString(decryptedBytes, 0, blocksize_Neu).ToString
    End Function
End Class
