Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms

''' <summary>
''' Starts the download mirror stand-in on a free port of 127.0.0.1 with an empty root folder, and
''' points the program's web requests at it through http_proxy.
''' </summary>
Public Class Mirror
    Implements IDisposable

    ''' <summary>
    ''' A GUID-named folder under the temp path gives each fixture its own empty root, so files from
    ''' earlier runs cannot answer requests.
    ''' </summary>
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
    Private ReadOnly Server As Process

    Public Sub New()
        Directory.CreateDirectory(Root)
        ' Port 0 lets the operating system pick an unused loopback port; the listener is stopped
        ' at once so the mirror process can bind that same port.
        Dim Free As New TcpListener(IPAddress.Loopback, 0)
        Free.Start()
        Dim Port As Integer = CType(Free.LocalEndpoint, IPEndPoint).Port
        Free.Stop()
        Dim Info As New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DownloadMirror.exe"), """" & Root & """ " & Port)
        Info.UseShellExecute = False
        Info.RedirectStandardOutput = True
        Server = Process.Start(Info)
        ' Reading the first output line blocks until the mirror reports it is serving, so no test
        ' sends a request before the server listens.
        Assert.StartsWith("DownloadMirror: serving", Server.StandardOutput.ReadLine())
        ' Requests from this process that honour http_proxy then go to the mirror port instead of
        ' the named host.
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & Port)
    End Sub

    ''' <summary>
    ''' Puts a file on the mirror under the address the program asks for.
    ''' </summary>
    Public Sub Put(ByVal URL As String, ByVal Content As String)
        ' Download paths may carry surrounding double quotes, which would not parse as an address,
        ' so they are trimmed first.
        Dim Address As New Uri(URL.Trim(""""c))
        Dim File_Path As String = Path.Combine(Root, Address.Host, Uri.UnescapeDataString(Address.AbsolutePath).TrimStart("/"c))
        Directory.CreateDirectory(Path.GetDirectoryName(File_Path))
        File.WriteAllText(File_Path, Content)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
    End Sub

End Class

''' <summary>
''' IClassFixture makes xUnit build one Mirror for all tests here and dispose it after the last, so
''' files put by one test stay on the mirror.
''' </summary>
Public Class DownloadTests
    Implements IClassFixture(Of Mirror)

    Private ReadOnly Mirror As Mirror

    Public Sub New(ByVal Mirror As Mirror)
        Me.Mirror = Mirror
    End Sub

    <Fact>
    Public Sub Download_fetches_the_missing_files_from_the_mirror()
        Dim Repo As String = Path.Combine(Sample.Output_Screen(), "repo")
        ' Only additions with a download link are used; the first two stay missing and are served
        ' by the mirror, and the rest are written into the repository as present.
        Dim Positions = Enumerable.Range(1, Updates_to_Add).Select(Function(I) PackInput(super_ADD(I))).Where(Function(P) P.Down_load_path <> "").ToList()
        For Each Pack As Package In Positions.Skip(2)
            File.WriteAllText(Path.Combine(Repo, Pack.filename), "in place")
        Next
        ' The file just past the counted additions is placed too, so Check_Repository is expected
        ' to report exactly the two left out.
        File.WriteAllText(Path.Combine(Repo, PackInput(super_ADD(Updates_to_Add + 1)).filename), "in place")
        For Each Pack As Package In Positions.Take(2)
            Mirror.Put(Pack.Down_load_path, "mirror " & Pack.filename)
        Next
        getout.Show()
        Assert.Equal(2, getout.Check_Repository())
        getout.Start_Stop_Download.PerformClick()
        Assert.Equal("Cancel", getout.Start_Stop_Download.Text)
        Dim Until As Date = Now.AddSeconds(60)
        ' Window messages are pumped every 20 ms so the download can run and finish; after 60
        ' seconds the loop gives up, so a stalled download fails the asserts instead of hanging.
        Do While getout.Start_Stop_Download.Text = "Cancel" And Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.Equal("# of downloaded files: 2", getout.Outputfilename.Text)
        Assert.Equal("No files missing", getout.Repo_Folder_not_found.Text)
        For Each Pack As Package In Positions.Take(2)
            Assert.Equal("mirror " & Pack.filename, File.ReadAllText(Path.Combine(Repo, Pack.filename)))
        Next
        getout.Hide()
    End Sub

    <Fact>
    Public Sub A_file_the_mirror_lacks_fails_and_leaves_no_file()
        Dim Folder As String = Path.Combine(Mirror.Root, "repo")
        Directory.CreateDirectory(Folder)
        Dim Window As New Download_File
        ' This address is never put on the mirror, so the download must fail and leave no partial
        ' file.
        Window.URL.Text = "http://download.windowsupdate.com/missing/Windows8-RT-KB1234567-x64.msu"
        Window.Download_Dir.Text = Folder
        Window.URL_show.Text = "Windows8-RT-KB1234567-x64.msu"
        Window.cmdDownload_Direct()
        Assert.Equal("failed", Window.Diftime.Text)
        Assert.Empty(Directory.GetFiles(Folder))
    End Sub

    <Fact>
    Public Sub A_downloader_used_again_keeps_the_earlier_file_and_no_cancel()
        Dim Folder As String = Path.Combine(Mirror.Root, "again")
        Directory.CreateDirectory(Folder)
        Mirror.Put("http://download.windowsupdate.com/again/first.msu", "first")
        Mirror.Put("http://download.windowsupdate.com/again/second.msu", "second")
        Dim Downloader As New FileDownloader
        Assert.True(Downloader.DownloadFileWithProgress("http://download.windowsupdate.com/again/first.msu", Folder, 1, "first.msu"))
        ' A failed download by the same instance must not remove the file it fetched before.
        Assert.False(Downloader.DownloadFileWithProgress("http://download.windowsupdate.com/again/missing.msu", Folder, 1, "missing.msu"))
        Assert.Equal("first", File.ReadAllText(Path.Combine(Folder, "first.msu")))
        ' CancelDownload makes the next call give up; the call after it succeeds, so the flag must
        ' not outlast one cancelled download.
        Downloader.CancelDownload = True
        Assert.False(Downloader.DownloadFileWithProgress("http://download.windowsupdate.com/again/second.msu", Folder, 1, "second.msu"))
        Assert.True(Downloader.DownloadFileWithProgress("http://download.windowsupdate.com/again/second.msu", Folder, 1, "second.msu"))
        Assert.Equal("second", File.ReadAllText(Path.Combine(Folder, "second.msu")))
    End Sub

    <Fact>
    Public Sub Version_check_compares_the_version_file()
        Sample.Start()
        Dim Current As Version = GetProgramVersion()
        Dim Text As String = Current.Major & "." & Current.Minor & "." & Current.Build & "." & Current.Revision
        ' The timer ticks on the UI thread while the modal question box runs its own message loop,
        ' so it can answer the box with No and let New_version_avalible return.
        Dim Answer As New Timer With {.Interval = 100}
        Dim Asked As Boolean = False
        AddHandler Answer.Tick, Sub()
                                    For Each Question As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If Question.Text = "New BRITENIX for Win8" Then
                                            Asked = True
                                            Question.DialogResult = DialogResult.No
                                        End If
                                    Next
                                End Sub
        Answer.Start()
        For Each Check In {Tuple.Create((Current.Major + 1) & ".0.0.0", "new version available"),
                           Tuple.Create(Text, "version is up-to-date"),
                           Tuple.Create("0.0.0.0", "version is pre-release")}
            Mirror.Put(BritenixW8VersionFile, Check.Item1)
            New_version_avalible()
            Assert.Equal(Check.Item2, getop1.Update_Link.Text)
            Assert.Equal(Check.Item2, getout.Update_Link.Text)
        Next
        Answer.Stop()
        Assert.True(Asked)
    End Sub

End Class
