''' <summary>
''' Download window of one file. It downloads URL.Text into the folder Download_Dir.Text under the
''' name URL_show.Text through FileDownloader, shows size, progress, rate and time left, and keeps
''' Download_Rates_of_Threads and Download_Ticks_Remaining of its thread current. Diftime.Text
''' holds the state the caller reads: complete, failed, cancelled, search or aborted. Shown as a
''' dialog, it ends at the next change of that state.
''' </summary>
Public Class Download_File
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index of this window's slot in Download_Rates_of_Threads and Download_Ticks_Remaining. It is
    ''' also passed to DownloadFileWithProgress, and its default is 0.
    ''' </summary>
    Public Thread_number As Integer = 0

    ''' <summary>
    ''' Never shown: it only carries the source address that cmdDownload_Direct reads. The visible
    ''' name line is URL_show.
    ''' </summary>
    Friend URL As New Label
    Friend URL_show As New Label
    Friend Download_Dir As New Label
    Friend KBnumber As New Label
    ''' <summary>
    ''' Declared WithEvents so every change of its text reaches Diftime_TextChanged, which closes
    ''' the window when it is modal.
    ''' </summary>
    Friend WithEvents Diftime As New Label
    Friend Size_Text As New Label
    Friend Rate_Text As New Label
    Friend ProgressBar1 As New ProgressBar
    Friend WithEvents cmdDownload As New Button
    Friend WithEvents cmdSearch As New Button
    Friend WithEvents cmdAbort As New Button
    Friend WithEvents Timer1 As New Timer
    Friend ToolTip1 As New ToolTip

    ''' <summary>
    ''' A new instance is created on each cmdDownload_Direct. Because the field is WithEvents, the
    ''' Handles clauses below follow the new instance.
    ''' </summary>
    Private WithEvents Downloader As FileDownloader
    ''' <summary>
    ''' Stays 0 until FileDownloadSizeObtained fires. While it is 0, the progress bar and time left
    ''' are not updated, and every progress event passes the 250 ms throttle. A retry does not reset
    ''' it, so the old size applies until the new one arrives.
    ''' </summary>
    Private File_Size As Long
    Private Start_Time As Date
    ''' <summary>
    ''' Starts at the default Date, far in the past, so the first progress event is always shown.
    ''' </summary>
    Private Last_Shown As Date

    Public Sub New()
        Me.Text = "download"
        Me.ClientSize = New Size(420, 190)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Dim y As Integer = 8
        ' Six lines, each 20 px below the last and starting at y = 8, end with Diftime at y = 108.
        ' y is then 128, where the progress bar goes, and the buttons sit at y = 152 and x = 8,
        ' 116 and 224.
        For Each line As Label In New Label() {KBnumber, URL_show, Download_Dir, Size_Text, Rate_Text, Diftime}
            line.SetBounds(8, y, 404, 18)
            line.AutoEllipsis = True
            Me.Controls.Add(line)
            y += 20
        Next
        URL.Visible = False
        Me.Controls.Add(URL)
        ProgressBar1.SetBounds(8, y, 404, 16)
        Me.Controls.Add(ProgressBar1)
        cmdDownload.Text = "&Retry"
        cmdSearch.Text = "&Search"
        cmdAbort.Text = "&Abort"
        Dim x As Integer = 8
        For Each button As Button In New Button() {cmdDownload, cmdSearch, cmdAbort}
            button.SetBounds(x, y + 24, 100, 26)
            Me.Controls.Add(button)
            x += 108
        Next
    End Sub

    Private Sub cmdDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDownload.Click
        cmdDownload_Direct()
    End Sub

    Public Sub cmdDownload_Direct()
        ' Disabled so Retry cannot start a second download in this window while this call runs. It
        ' is enabled again once DownloadFileWithProgress returns.
        cmdDownload.Enabled = False
        ProgressBar1.Value = 0
        Size_Text.Text = ""
        Rate_Text.Text = ""
        ' Set before the download starts. "downloading" is the one state on which
        ' Diftime_TextChanged does not close the dialog.
        Diftime.Text = "downloading"
        Start_Time = Now
        Downloader = New FileDownloader
        Downloader.DownloadFileWithProgress(URL.Text, Download_Dir.Text, Thread_number, URL_show.Text)
        ' Reset only after DownloadFileWithProgress returns, so readers of the shared arrays see
        ' the last rate and time left until then.
        Download_Rates_of_Threads(Thread_number) = 0
        Download_Ticks_Remaining(Thread_number) = TimeSpan.Zero
        cmdDownload.Enabled = True
    End Sub

    Private Sub Downloader_FileDownloadSizeObtained(ByVal iFileSize As Long) Handles Downloader.FileDownloadSizeObtained
        File_Size = iFileSize
        Size_Text.Text = "Size: " & FormatFileSize(iFileSize, False)
    End Sub

    Private Sub Downloader_AmountDownloadedChanged(ByVal iNewProgress As Long) Handles Downloader.AmountDownloadedChanged
        ' An event within 250 ms of the last one shown is dropped unless it reaches File_Size.
        ' With one event every 100 ms, about every third is shown.
        If (Now - Last_Shown).TotalMilliseconds < 250 And iNewProgress < File_Size Then Exit Sub
        Last_Shown = Now
        ' This is the average rate since Start_Time, not the rate of the latest interval. The
        ' 0.001 s floor keeps the division defined for an event at the very start.
        Dim seconds As Double = Math.Max((Now - Start_Time).TotalSeconds, 0.001)
        Dim bytes_per_second As Double = iNewProgress / seconds
        ' Stored in bits per second: 1,500,000 bytes after 10 s is 150,000 B/s, stored as
        ' 1,200,000.
        Download_Rates_of_Threads(Thread_number) = CLng(bytes_per_second * 8)
        If File_Size > 0 Then
            ' Integer division gives whole percent, so 1,500 of 3,000 bytes is 50. Math.Min caps
            ' it at 100 if more arrives than the reported size.
            ProgressBar1.Value = CInt(Math.Min(100, iNewProgress * 100 \ File_Size))
            If bytes_per_second > 0 Then
                ' Remaining bytes divided by the average rate: 1,500 bytes left at 150 B/s gives
                ' 10 s. When the rate is 0, the previous value stays.
                Download_Ticks_Remaining(Thread_number) = TimeSpan.FromSeconds((File_Size - iNewProgress) / bytes_per_second)
            End If
        End If
        ' hh shows only the hours part of the TimeSpan and drops days, so 25 hours left shows as
        ' 01:00:00.
        Rate_Text.Text = FormatFileSize(iNewProgress, False) & " at " & FormatFileSize(CLng(bytes_per_second * 8), True) & "it/sec, time left: " &
            Download_Ticks_Remaining(Thread_number).ToString("hh\:mm\:ss")
        ' Lets queued window messages, such as a click on Abort or Search, run inside this
        ' handler.
        Application.DoEvents()
    End Sub

    Private Sub Downloader_FileDownloadCompletes() Handles Downloader.FileDownloadCompletes
        ' Fills the bar even when no size was reported and the bar never moved.
        ProgressBar1.Value = 100
        Diftime.Text = "complete"
    End Sub

    Private Sub Downloader_FileDownloadFailed(ByVal ex As Exception) Handles Downloader.FileDownloadFailed
        Rate_Text.Text = ex.Message
        Diftime.Text = "failed"
    End Sub

    Private Sub Downloader_ALLFileDownloadsCancelled() Handles Downloader.ALLFileDownloadsCancelled
        Diftime.Text = "cancelled"
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSearch.Click
        Diftime.Text = "search"
    End Sub

    Private Sub cmdAbort_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAbort.Click
        Diftime.Text = "aborted"
    End Sub

    Private Sub Diftime_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Diftime.TextChanged
        ' A window opened with Show stays open. For a dialog, setting DialogResult ends
        ' ShowDialog. Setting Diftime to the text it already holds raises no TextChanged, so
        ' nothing happens then.
        If Me.Modal And Diftime.Text <> "downloading" Then Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Runs once: the first tick stops the timer and brings a visible window to the front. It
        ' acts again only if the timer is started again.
        Timer1.Stop()
        If Me.Visible Then Me.Activate()
    End Sub

End Class
