Imports System.IO
Imports System.IO.Compression
Imports System.Net

''' <summary>
''' Downloads one URL into a temporary file, raising events for the size, each progress step,
''' completion, failure or cancellation, then copies the result to Location plus the given file
''' name. A URL ending in .gz is first gunzipped by Decompress_File, and one ending in _zip.exe is
''' extracted so that only the entry with that file name is copied. Cancellation comes from the
''' CancelDownload setter or from the shared MainProgram.cancel_all_downloads flag, checked after
''' every chunk. Each call overwrites the instance fields, so the read-only properties describe the
''' most recent download.
''' </summary>
Public Class FileDownloader


    ' This class downloads a file from a URL and saves it to the given location.

    Event AmountDownloadedChanged(ByVal iNewProgress As Long)

    Event FileDownloadSizeObtained(ByVal iFileSize As Long)

    Event FileDownloadCompletes()

    Event ALLFileDownloadsCancelled()

    Event FileDownloadFailed(ByVal ex As Exception)

    Private Const BRITENIX_UserAgent As String = "BRITENIX8.0"

    ' Local Variables

    Private myCurrentFilename As String = String.Empty

    ''' <summary>
    ''' Empty until the response arrives, so a failure before that point leaves nothing for the
    ''' catch blocks to delete.
    ''' </summary>
    Private myCurrentFilenameFullPath As String = String.Empty

    Private myCurrentFileSize As Long = 0

    Private myCurrentFileDate As Date = Nothing

    Private myTempFilename As String = String.Empty

    Private myTempFilename2 As String = String.Empty

    Private myTempFolder As String = String.Empty

    ''' <summary>
    ''' Set by CancelDownload or by the shared cancel flag, and reset to False after a cancelled
    ''' download so the instance can be reused.
    ''' </summary>
    Private myDownload_cancelled As Boolean = False

    ReadOnly Property CurrentFile() As String

        Get
            Return myCurrentFilename
        End Get

    End Property

    ReadOnly Property CurrentFileFullPath() As String

        Get
            Return myCurrentFilenameFullPath
        End Get

    End Property

    ReadOnly Property CurrentFileSize() As String

        Get
            Return myCurrentFileSize
        End Get

    End Property

    WriteOnly Property CancelDownload() As Boolean

        Set(ByVal Value As Boolean)
            myDownload_cancelled = Value
        End Set

    End Property

    ''' <summary>
    ''' Returns True only when the file reached its destination; failures raise FileDownloadFailed
    ''' and return False instead of throwing.
    ''' </summary>
    Public Function DownloadFileWithProgress(URL As String, Location As String, Thread_number As Integer, filename As String) As Boolean

        ' Downloads the file to the location specified
        Dim myWebRequest As HttpWebRequest
        Dim myWebResponse As HttpWebResponse
        Dim myFileDownload As FileStream
        Dim myByteBuffer() As Byte
        Dim cancel As Boolean = False
        Dim lBufferSize As Integer
        Dim lBytesRead As Integer
        Dim lBytesSoFar As Long
        Dim success As Boolean

        lBufferSize = 256

        success = False

        ' Clears this thread's slot in the shared rate array, so Thread_number must be a valid
        ' index into it.
        MainProgram.Download_Rates_of_Threads(Thread_number) = 0

        myCurrentFilenameFullPath = String.Empty

        Try

            Dim oReadStream As Stream

            ' ReDim takes an upper bound, so the buffer holds 257 bytes while each Read asks for
            ' at most 256.
            ReDim myByteBuffer(lBufferSize)

            Dim oUri As System.Uri = New System.Uri(URL)

            myWebRequest = DirectCast(WebRequest.Create(oUri), HttpWebRequest)

            ' The 10000 ms timeout applies to GetResponse, which throws a WebException handled
            ' below.
            myWebRequest.Timeout = 10000

            If URL.StartsWith("http://downloads.example/") Then

                myWebRequest.UserAgent = BRITENIX_UserAgent

                myWebRequest.Headers("From") = myWebRequest.UserAgent

            End If

            ' Lets the UI process pending messages before the blocking request.
            Application.DoEvents()
            myWebResponse = DirectCast(myWebRequest.GetResponse(), HttpWebResponse)
            myCurrentFilename = filename
            ' When the server sends no length this is -1, and every progress report below then
            ' carries -1.
            myCurrentFileSize = myWebResponse.ContentLength
            myCurrentFileDate = myWebResponse.LastModified.ToLocalTime()

            myCurrentFilenameFullPath = Location & "\" & myCurrentFilename

            myTempFilename = My.Computer.FileSystem.GetTempFileName

            myFileDownload = New FileStream(myTempFilename, FileMode.Create, FileAccess.Write)

            RaiseEvent FileDownloadSizeObtained(myCurrentFileSize)

            oReadStream = myWebResponse.GetResponseStream

            Do

                lBytesRead = oReadStream.Read(myByteBuffer, 0, lBufferSize)
                myFileDownload.Write(myByteBuffer, 0, lBytesRead)
                lBytesSoFar = lBytesSoFar + lBytesRead

                ' Caps the reported amount at the announced size, for example 1000 bytes announced
                ' and 1024 read reports 1000.
                If myCurrentFileSize <= lBytesSoFar Then

                    RaiseEvent AmountDownloadedChanged(myCurrentFileSize)

                Else

                    RaiseEvent AmountDownloadedChanged(lBytesSoFar)

                End If

                If MainProgram.cancel_all_downloads = 1 Then
                    myDownload_cancelled = True
                End If

            Loop While Not lBytesRead = 0 And Not (myDownload_cancelled = True)

            MainProgram.Download_Rates_of_Threads(Thread_number) = 0
            oReadStream.Close()
            myFileDownload.Close()
            myWebResponse.Close()
            myWebRequest.Abort()

            If myDownload_cancelled = True Then

                ' A cancelled download leaves no file behind; ALLFileDownloadsCancelled fires only
                ' for the shared cancel, not for CancelDownload alone.
                If File.Exists(myTempFilename) Then
                    File.Delete(myTempFilename)
                End If

                If MainProgram.cancel_all_downloads = 1 Then
                    RaiseEvent ALLFileDownloadsCancelled()
                End If

                myDownload_cancelled = False
                Return False

            End If

            If File.Exists(myTempFilename) Then

                ' The compressed temp file is deleted and the names are swapped, so the rest of
                ' the method and Finally work on the decompressed copy.
                If URL.EndsWith(".gz") Then
                    myTempFilename2 = My.Computer.FileSystem.GetTempFileName
                    Decompress_File(myTempFilename, myTempFilename2)
                    If File.Exists(myTempFilename) Then
                        File.Delete(myTempFilename)
                    End If

                    myTempFilename = myTempFilename2
                    myTempFilename2 = String.Empty
                End If

                If URL.EndsWith("_zip.exe") Then

                    Do

                        ' Str puts a leading space before a positive number, so thread 3 appends "
                        ' 3" to the GUID.
                        myTempFolder = System.IO.Path.GetTempPath & Guid.NewGuid.ToString & Str(Thread_number)

                    Loop While My.Computer.FileSystem.DirectoryExists(myTempFolder)

                    If My.Computer.FileSystem.DirectoryExists(myTempFolder) Then

                        My.Computer.FileSystem.DeleteDirectory(myTempFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)

                    End If

                    My.Computer.FileSystem.CreateDirectory(myTempFolder)

                    System.IO.Compression.ZipFile.ExtractToDirectory(myTempFilename, myTempFolder)

                    ' Only the archive entry whose name equals filename is copied; other entries
                    ' are removed with the folder in Finally.
                    System.IO.File.Copy(myTempFolder & "\" & filename, myCurrentFilenameFullPath, True)

                Else

                    System.IO.File.Copy(myTempFilename, myCurrentFilenameFullPath, True)

                    ' Stamps the copy with the server's Last-Modified time; the zip branch keeps
                    ' the time from the copy.
                    System.IO.File.SetLastWriteTime(myCurrentFilenameFullPath, myCurrentFileDate)

                End If

            End If

            RaiseEvent FileDownloadCompletes()

            success = True

        Catch myException As WebException

            ' Closing the error response releases its connection.
            If Not myException.Response Is Nothing Then

                myException.Response.Close()

            End If

            If Not myFileDownload Is Nothing Then

                myFileDownload.Close()
                myFileDownload = Nothing

            End If

            ' Deletes whatever is at the destination path, including an older file that a copy had
            ' not yet replaced.
            If File.Exists(myCurrentFilenameFullPath) Then
                File.Delete(myCurrentFilenameFullPath)
            End If

            RaiseEvent FileDownloadFailed(myException)

            success = False

        Catch myFileException As Exception

            If Not myFileDownload Is Nothing Then

                myFileDownload.Close()
                myFileDownload = Nothing

            End If

            If File.Exists(myCurrentFilenameFullPath) Then
                File.Delete(myCurrentFilenameFullPath)
            End If

            RaiseEvent FileDownloadFailed(myFileException)

            success = False

        Finally

            ' Runs on success, failure and cancellation, removing the extraction folder and both
            ' temp files, so only the destination copy remains.
            If Not myWebResponse Is Nothing Then
                myWebResponse.Close()
            End If

            If Not myTempFolder = String.Empty Then

                If My.Computer.FileSystem.DirectoryExists(myTempFolder) Then
                    My.Computer.FileSystem.DeleteDirectory(myTempFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If

            End If

            If File.Exists(myTempFilename2) Then
                System.IO.File.Delete(myTempFilename2)
            End If

            If File.Exists(myTempFilename) Then
                System.IO.File.Delete(myTempFilename)
            End If

        End Try
        Return success

    End Function

    ''' <summary>
    ''' Streams the gzip file through a GZipStream into a new file; the Using blocks close all three
    ''' streams even if CopyTo throws.
    ''' </summary>
    Private Sub Decompress_File(ByRef Reference_file As String, ByRef newFileName As String)

        Dim CurrentFileInfo As FileInfo = New FileInfo(Reference_file)

        Using originalFileStream As FileStream = CurrentFileInfo.OpenRead()

            Using decompressedFileStream As FileStream = File.Create(newFileName)

                Using decompressionStream As GZipStream = New GZipStream(originalFileStream, CompressionMode.Decompress)

                    decompressionStream.CopyTo(decompressedFileStream)

                End Using

            End Using

        End Using

    End Sub

End Class
