Imports System.Net        '< Required - for HttpWebRequest

''' <summary>
''' Modal dialog that downloads one URL to a file on a BackgroundWorker started in the constructor,
''' shows progress in its labels and closes itself when done.
''' </summary>
Public Class downloader
    Dim URL As String
    Dim whereToSave As String
    ''' <summary>
    ''' Only DownloadComplete sets this, so FormClosing refuses every close, the user's included,
    ''' until the transfer has ended.
    ''' </summary>
    Dim form_close As Boolean = False

    ''' <summary>
    ''' True only after a transfer that ran to the end without cancellation or error; read through
    ''' Result.
    ''' </summary>
    Dim formResult As Boolean = False
    Public Function Result() As String
        Return formResult
    End Function
    'Thread-safe Method update form controls
    'Do not update controls directly, due to cross-threading
    Public Delegate Sub ChangeTextsSafe(length As Long, position As Integer, percent As Integer, speed As Double)
    Public Delegate Sub DownloadCompleteSafe(cancelled As Boolean)

    ''' <summary>
    ''' Every exit path of DoWork ends here; closing the form ends ShowDialog in the caller, which
    ''' then reads Result.
    ''' </summary>
    Public Sub DownloadComplete(cancelled As Boolean)
        btnCancel.Enabled = False

        If cancelled = True Then
            Label4.Text = "Abgebrochen!"
            formResult = False
            MessageBox.Show("Download abgebrochen", "Abgebrochen", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Label4.Text = "Download erfolgreich!"
            formResult = True
            Dim Info As New Info_Dialog("Download erfolgreich", Color.Green)
            Info.Show()
        End If
        form_close = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Byte counts are shown in KB with two decimals, so a length of 10240 gives 10 KB; a speed of
    ''' -1 means nothing has been measured yet.
    ''' </summary>
    Public Sub ChangeTexts(length As Long, position As Integer, percent As Integer, speed As Double)
        Label3.Text = "Dateigröße: " & Math.Round(length / 1024, 2) & " KB"
        Label4.Text = "Heruntergeladen " & Math.Round(position / 1024, 2) & " KB of " & Math.Round(length / 1024, 2) & "KB" & " (" & ProgressBar1.Value & "%)"
        If (speed = -1) Then
            Label2.Text = "Geschwindigkeit: berechne..."
        Else
            Label2.Text = "Geschwindigkeit: " & Math.Round(speed / 1024, 2) & " KB/s"
        End If
        ProgressBar1.Value = percent
    End Sub

    Public Sub New(ByVal _URL As String, ByVal _save_to As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.whereToSave = _save_to
        Me.URL = _URL
        Label6.Text = "Ziel: " & Me.whereToSave
        Me.btnCancel.Enabled = True
        ' The worker reports through Invoke, which needs the window's handle: a quick server answers
        ' before ShowDialog has made it.
        CreateHandle()
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and changes the UI only through Invoke; errors are reported as a
    ''' cancellation, so formResult stays False.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' You must create a WebRequest and WebResponse object for most HTTP file operations
        Dim request As HttpWebRequest
        Dim response As HttpWebResponse
        ' Fire a web request with the given URL in the constructor of this class
        Try
            request = WebRequest.Create(URL)
            response = request.GetResponse()
        Catch ex As Exception
            MessageBox.Show("Fehler beim Herunterladen von Dateien. Mögliche Gründe:" & vbNewLine & "1) Datei existiert nicht" & vbNewLine & "2) Verbindung zum Server fehlgeschlagen", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim a As New downloader.DownloadCompleteSafe(AddressOf DownloadComplete)
            Me.Invoke(a, {True})
            Exit Sub
        End Try

        ' Get the size of file
        Dim length As Long = response.ContentLength
        Dim file As System.IO.FileStream = Nothing

        ' Initialize the labels so we have an initial value to work with
        Dim ChangeTextCallback As New ChangeTextsSafe(AddressOf ChangeTexts)
        ' The first update passes speed 0, not -1, so the label reads 0 KB/s at the start and
        ' "berechne..." at the first batch update.
        Me.Invoke(ChangeTextCallback, length, 0, 0, 0)

        ' FileMode.Create replaces any existing file at the target path.
        Try
        ' Create a stream to write to
        file = New System.IO.FileStream(whereToSave, System.IO.FileMode.Create)

        ' Read bytes from web stream and write to file
        Dim position As Integer = 0
        ' The stopwatch times only each chunk's read and write and is reset every 30 chunks, so
        ' speed is bytes per second of that active time.
        Dim stopWatch As New Stopwatch()
        Dim speed As Double = -1
        Dim timer As Integer = 0
        Dim lastPosition As Integer = 0

        While 1
            ' if the user clicked 'cancel' the program checks the CancellationPending property periodically
            If BackgroundWorker1.CancellationPending Then
                Exit While
            End If

            stopWatch.Start()
            Dim reader(4095) As Byte
            Dim bytesRead As Integer = response.GetResponseStream().Read(reader, 0, 4096)
            position += bytesRead
            ' Percent of the announced length, so 8192 of 16384 bytes gives 50; without a positive
            ' ContentLength it stays 0.
            Dim percent As Int16 = If(length > 0, ((position / length) * 100), 0)

            If (bytesRead = 0) Then
                Exit While
            End If

            file.Write(reader, 0, bytesRead)
            stopWatch.Stop()
            timer += 1
            ' The UI is updated every 30 chunks of 4096 bytes, about 120 KB. Speed is computed
            ' after the Invoke, so each update shows the previous batch's rate: 122880 bytes in
            ' 0.5 s gives 245760 B/s, displayed next time as 240 KB/s.
            If timer >= 30 Then
                Me.Invoke(ChangeTextCallback, length, position, percent, speed)
                speed = (position - lastPosition) / (stopWatch.ElapsedMilliseconds / 1000)
                lastPosition = position
                stopWatch.Reset()
                timer = 0
            End If


        End While
        response.GetResponseStream().Close()
        file.Close()
        Catch ex As Exception
            ' On a read or write failure the file and response are closed and the outcome reported
            ' as cancelled; the partly written file stays on disk.
            If file IsNot Nothing Then file.Close()
            response.Close()
            Dim a As New DownloadCompleteSafe(AddressOf DownloadComplete)
            Me.Invoke(a, {True})
            Exit Sub
        End Try

        ' A cancelled transfer deletes the partial file before reporting; a finished one reports
        ' success.
        If BackgroundWorker1.CancellationPending Then
            System.IO.File.Delete(whereToSave)
            Dim a As New DownloadCompleteSafe(AddressOf DownloadComplete)
            Me.Invoke(a, {True})
        Else
            Dim a As New DownloadCompleteSafe(AddressOf DownloadComplete)
            Me.Invoke(a, {False})
        End If
    End Sub

    ''' <summary>
    ''' CancelAsync only sets CancellationPending, which the loop checks before each chunk, so the
    ''' download stops after the chunk in progress.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Dim dr = MessageBox.Show("Download wirklich abbrechen?", "Download abbrechen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If dr = Windows.Forms.DialogResult.Yes Then
            BackgroundWorker1.CancelAsync()
        End If

    End Sub

    Private Sub downloader_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If form_close = False Then
            MessageBox.Show("Schließen nicht möglich!" & vbNewLine & "Erst Download abbrechen", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            e.Cancel = True
        End If
    End Sub

End Class
