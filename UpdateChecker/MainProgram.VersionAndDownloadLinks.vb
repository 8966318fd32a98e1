Imports System.Net
Imports System.Threading
Imports System.IO
Imports Microsoft.Win32
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Partial Module MainProgram


    'Declarations of all public variables and functions used in the program


    Public Function ShellWithErrorLevelCode(ByVal ProcessPath As String, ByVal Arguments As String) As Integer
        'Purpose: launches a program using Shell() with a hidden window,
        '         waits for its termination, and returns the process'
        '         termination code (error level) upon exit.

        Dim pro As Process

        Dim ErrorLevel As Integer = -1

        'this value is returned if any error happens while launching the process
        Try
            'creates new process
            pro = New Process

            'sets parameters for new process
            pro.StartInfo.Arguments = Arguments
            pro.StartInfo.FileName = ProcessPath
            pro.StartInfo.WindowStyle = ProcessWindowStyle.Hidden

            'runs process
            'and then waits for its termination
            pro.Start()
            pro.WaitForExit()

            'retrieves error level
            ErrorLevel = pro.ExitCode

            pro.Close()

        Catch
        End Try

        ShellWithErrorLevelCode = ErrorLevel
    End Function
    Public Function Test_if_user_has_admin_rights(ByRef Win8_installed As Boolean, ByRef WinSP1_installed As Boolean, ByRef WinServer_running As Boolean, ByRef Win7_installed As Boolean) As Integer
        'test if the current logged in user of the system has admin rights

        Dim dism_path As String

        Dim admins As Integer = -1

        dism_path = Environment.GetEnvironmentVariable("windir") & "\system32\dism.exe"

        Dim osv As New OSVersionInfoEX
        osv.OSVersionInfoSize = Marshal.SizeOf(osv)

        LibWrap.GetVersionEx2(osv)

        If osv.MajorVersion = 6 And osv.MinorVersion = 1 Then
            Win7_installed = True
        End If

        If osv.MajorVersion = 6 And osv.MinorVersion = 2 Then
            Win8_installed = True

            If osv.ServicePackMajor = 1 Then
                WinSP1_installed = True
            End If

            If osv.ProductType = 2 Or osv.ProductType = 3 Then
                WinServer_running = True
            End If

        End If


        'end test system version

        If HasUserAdminRights() = True Then
            admins = 0
        Else
            admins = 1
        End If

        Test_if_user_has_admin_rights = admins

    End Function

    Public Sub New_version_avalible()

        Dim url As URL_Filepath
        Dim new_ver_http As HttpWebRequest
        Dim new_ver_response As HttpWebResponse
        Dim server_path As Uri
        Dim offset As Integer
        Dim last_mod As Date
        Dim version_file_length As Integer
        Dim new_BRITENIX_version As String
        Dim ex As Exception
        Dim c() As Char
        Dim new_BRITENIX_Update_stream As Stream
        Dim new_BRITENIX_Update_sr As StreamReader
        Dim new_version As Version
        Dim current_version As Version

        Dim rtn As MsgBoxResult
        Dim downl_file As Thread

        new_BRITENIX_version = ""

        Try
            'gets informations of the version file
            server_path = New Uri(BritenixW8VersionFile)
            new_ver_http = CType(HttpWebRequest.Create(server_path), HttpWebRequest)
            new_ver_http.Timeout = 5000

            new_ver_response = CType(new_ver_http.GetResponse(), HttpWebResponse)
            If new_ver_response.StatusCode = HttpStatusCode.OK Then
                last_mod = new_ver_response.LastModified.ToLocalTime
                version_file_length = CType(new_ver_response.ContentLength, Integer)

                'Start downloading file
                new_BRITENIX_Update_stream = new_ver_response.GetResponseStream()

                new_BRITENIX_Update_sr = New StreamReader(new_BRITENIX_Update_stream)

                ReDim c(256)
                offset = new_BRITENIX_Update_sr.Read(c, 0, 256)

                new_BRITENIX_version = New String(c, 0, offset)
                new_BRITENIX_Update_sr.Close()
                new_BRITENIX_Update_stream.Close()
                new_ver_response.Close()

                'Read new version
                new_version = VersionText_to_Version(new_BRITENIX_version)
                current_version = GetProgramVersion()
                'test if new version != current version
                Select Case CompVersion(new_version, current_version)
                    Case 2
                    Case -1
                        Version_Check_text = "version is pre-release"
                    Case 0
                        Version_Check_text = "version is up-to-date"
                    Case 1
                        Version_Check_text = "new version available"
                        GoTo show_new_version
                End Select


            End If

            new_ver_response.Close()
            Exit Sub

show_new_version:

            new_ver_response.Close()

            If new_BRITENIX_version.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then Exit Sub

            If File.Exists((Directory.GetCurrentDirectory & "\" & "BRITENIX W8 UpdateChecker-Beta-v." & new_BRITENIX_version & ".zip")) = False Then


                rtn = MsgBox("New BRITENIX for Win8 version " & new_BRITENIX_version & " available! " & vbNewLine & "Download this version ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "New BRITENIX for Win8")

                If rtn = MsgBoxResult.Yes Then
                    'autmaticly download new version
                    With getout
                        downl_file = New Thread(AddressOf .Download_updates_thread)
                    End With

                    downl_file.Priority = ThreadPriority.Lowest

                    url.URL = "http://updates.example/download/" & "BRITENIX W8 UpdateChecker-Beta-v." & new_BRITENIX_version & ".zip"
                    url.FilePath = Directory.GetCurrentDirectory
                    url.InfoText = "BRITENIX W8 version " & new_BRITENIX_version
                    url.wait_for_close_pressed = True
                    url.thread_number = 0
                    url.FileName = "BRITENIX W8 v." & new_BRITENIX_version & ".zip"
                    url.Name_to_show = "BRITENIX W8 UpdateChecker-Beta-v." & new_BRITENIX_version & ".zip"

                    show_download_details = "TRUE"
                    'Download version updatefile
                    downl_file.Start(url)
                End If
            Else

                MsgBox("You are using an old BRITENIX W8 version!" & vbNewLine & vbNewLine & "You already have downloaded the most recent version! ", MsgBoxStyle.Information)
            End If


        Catch ex
        Finally
            If Not new_ver_response Is Nothing Then new_ver_response.Close()
            getop1.Update_Link.Text = Version_Check_text
            getop2.Update_Link.Text = Version_Check_text
            getout.Update_Link.Text = Version_Check_text

        End Try
    End Sub

    Public Function VersionText_to_Version(ByVal VersionText As String) As Version
        'function converts a text with number and dots into a version structure
        'Version structure is build so:
        '    major.minor.build.revision
        '             MMMM.NNNN.BBBB.RRRR
        'example:
        '1.1.0.2

        'conversion is needed because dim a as version = text
        'causes an error if text is != NNNN.NNNN.NNNN.NNNN

        Dim pos As Integer
        Dim new_version As Version

        pos = VersionText.IndexOf(".")

        If Not pos = -1 Then
            new_version.Major = CType(Val(VersionText.Substring(0, pos)), Integer)
            VersionText = VersionText.Substring(pos + 1)
        Else
            new_version.Major = CType(Val(VersionText), Integer)
            VersionText = ""
        End If

        pos = VersionText.IndexOf(".")

        If Not pos = -1 Then
            new_version.Minor = CType(Val(VersionText.Substring(0, pos)), Integer)
            VersionText = VersionText.Substring(pos + 1)
        Else
            new_version.Minor = CType(Val(VersionText), Integer)
            VersionText = ""
        End If


        pos = VersionText.IndexOf(".")

        If Not pos = -1 Then
            new_version.Build = CType(Val(VersionText.Substring(0, pos)), Integer)
            VersionText = VersionText.Substring(pos + 1)
        Else
            new_version.Build = CType(Val(VersionText), Integer)
            VersionText = ""
        End If

        pos = VersionText.IndexOf(".")

        If Not pos = -1 Then
            new_version.Revision = CType(Val(VersionText.Substring(0, pos)), Integer)
        Else
            new_version.Revision = CType(Val(VersionText), Integer)
        End If

        VersionText_to_Version = new_version

    End Function

    Function GetProgramVersion() As Version
        Dim current_version As Version


        current_version.Major = My.Application.Info.Version.Major
        current_version.Minor = My.Application.Info.Version.Minor
        current_version.Build = My.Application.Info.Version.Build
        current_version.Revision = My.Application.Info.Version.Revision

        GetProgramVersion = current_version
    End Function

    Public Sub build_download_links()
        'funtion build download links for the tool aria2c or curl depending on the users choice.
        'Conditions:
        'architectur must be set
        'update nr must be known aka link file of windowsupdate must be downlaoded and processed
        'mind special links if BRITENIX has missing files as backup like for IE11 W8.1 v15
        Dim i As Integer

        Dim Direct_Download_Link As String

        Dim loc_last_filename As String
        Dim loc_filename As String
        Dim Link_found As Boolean
        Dim is_gz As Boolean

        'get updates links
        Get_Update_Links()
        'get pre_build links
        Get_Direct_Links()

        getop2.Action_Text.Text = "Finishing download links"
        getop2.Update()
        Application.DoEvents()

        'creating sub-path for updates
        If Foundation_is_arm = True Then BRITENIX_path = BRITENIX_path & "/arm/"
        If Foundation_is_x86 = True Then BRITENIX_path = BRITENIX_path & "/x86/"
        If Foundation_is_x64 = True Then BRITENIX_path = BRITENIX_path & "/x64/"

        'create links for updates
        Dim anz_up_total As Integer
        Dim Linked_updates As Integer

        'anz_up starts w +1 so anz points to ehe one before last
        loc_last_filename = ""
        loc_filename = ""
        Linked_updates = 0
        anz_up_total = Updates_to_Add

        While super_ADD(anz_up_total + 1) <> 0
            anz_up_total = anz_up_total + 1
        End While
        For i = 1 To anz_up_total

            With PackInput(super_ADD(i))
                'nun downlaod-link machen

                If .filename = loc_last_filename Then
                    ' no matter if superseded or not the same update nr shares the same srtings for multilang updates. 
                    .filename = loc_filename
                    .Down_load_path = ""
                Else
                    'make link

                    loc_last_filename = .filename
                    loc_filename = PackInput(super_ADD(i)).filename

                    Link_found = False
                    is_gz = False

                    For repeat = 1 To AnzUpdateLinks
                        'find package

                        If Math.Abs(.KB) = Update_Link(repeat).Nr Then
                            'found updates link with given kb-nr

                            'now test if correct arch of updates is avalible
                            If Foundation_is_x86 = True And Update_Link(repeat).x86 = "" Then Exit For
                            If Foundation_is_x64 = True And Update_Link(repeat).x64 = "" Then Exit For
                            If Foundation_is_arm = True And Update_Link(repeat).arm = "" Then Exit For

                            'assuming updates-links is found

                            Link_found = True
                            If Update_Link(repeat).cab = True Then
                                .filename = .filename.Replace(".msu", ".cab")
                            End If
                            '++++
                            'create download link + filename as local save path
                            '++++

                            is_gz = Update_Link(repeat).gz

                            '// main link containing updates
                            If Foundation_is_arm = True Then .Down_load_path = Update_Link(repeat).arm
                            If Foundation_is_x86 = True Then .Down_load_path = Update_Link(repeat).x86
                            If Foundation_is_x64 = True Then .Down_load_path = Update_Link(repeat).x64


                            If UCase(.filename).Contains("OLD") Then
                                .Down_load_path = Set_download_from_folder_to_OLD_for_BAD()
                            End If

                            If .Down_load_path = "" Then Continue For


                            If .Down_load_path.StartsWith("http:") Then
                                GoTo Count_Update
                            End If

                            'set download folder for IE 10 and IE 11 langpacks
                            If .Is_IE11_update = True Then

                                .Down_load_path = .Down_load_path.Replace("IE10", "IE11")
                                If .Language <> "" Then .Down_load_path = .Down_load_path & ("/LP")

                            ElseIf .Is_IE10_update = True Then

                                .Down_load_path = .Down_load_path.Replace("IE11", "IE10")

                            End If

                            .Down_load_path = BRITENIX_path & .Down_load_path & "/"
                            Exit For
                        End If

                        If Math.Abs(.KB) < Update_Link(repeat).Nr Then Exit For
                    Next repeat

                    'if link-path does not exist -> download OLD_for_BAD updates for updates missing in BRITENIX W8 studio
                    'search for missing downloads

                    'must search for missing links even if link exists for wrong architecture!

                    If .StatusOfPack.Contains("BAD") = True And _
                      Link_found = True And _
                      .higher_version_exists = True Then
                        'Package is bad, but an update download link exists.
                        'Package has a newer version of same KB Nr.
                        'set Down_load_path = /Old for BAD folder only
                        .Down_load_path = Set_download_from_folder_to_OLD_for_BAD()
                        .Down_load_path = BRITENIX_path & .Down_load_path & "/"

                    ElseIf Link_found = False And .StatusOfPack.Contains("BAD") = True Then
                        'Package is bad and no download link for a higher version exists.
                        .Down_load_path = Set_download_from_folder_to_OLD_for_BAD()
                        .Down_load_path = BRITENIX_path & .Down_load_path & "/"

                    ElseIf Link_found = False Then

                        'there is no link for a missing package. Therefore skip
                        GoTo Skip_Update_Link
                    End If

                    .Down_load_path = Chr(34) & .Down_load_path & .filename

                    If is_gz = True Then
                        .Down_load_path = .Down_load_path & ".gz"
                    End If

                    .Down_load_path = .Down_load_path & Chr(34)

                    Direct_Download_Link = Find_in_Direct_Links(PackInput(super_ADD(i)))
                    If Direct_Download_Link <> "" Then .Down_load_path = Direct_Download_Link

                End If

Count_Update:

                Linked_updates = Linked_updates + 1

Skip_Update_Link:

                loc_filename = .filename

            End With


        Next i

    End Sub


    Public Function Set_download_from_folder_to_OLD_for_BAD() As String
        'checks Foundation_is_xxxx to set Download_From_Folder for bad updates

        Dim Build_Link As String

        Build_Link = ""


        If Foundation_is_arm = True Then Build_Link = "Client/OLD for BAD"
        If Foundation_is_x86 = True Then Build_Link = "Client/OLD for BAD"
        If Foundation_is_x64 = True Then Build_Link = "Client and Server/OLD for BAD"

        Set_download_from_folder_to_OLD_for_BAD = Build_Link

    End Function

    Public Function FormatFileSize(ByVal Size As Long, ByVal bit As Boolean) As String
        Try
            Dim kilobyte As Integer = 1024
            Dim megabyte As Integer = kilobyte * kilobyte
            Dim gigabyte As Long = kilobyte * megabyte
            Dim terabyte As Long = kilobyte * gigabyte
            Dim bit_byte As Char

            bit_byte = "B"c

            If bit = True Then bit_byte = "b"c

            If Size < kilobyte Then
                Return Size.ToString("D") + " " & bit_byte
            Else
                If Size / kilobyte < kilobyte Then
                    Return (Size / kilobyte).ToString("#") & " K" & bit_byte
                ElseIf Size / kilobyte < megabyte Then
                    Return (Size / megabyte).ToString("#.00") & " M" & bit_byte
                ElseIf Size / kilobyte < gigabyte Then
                    Return (Size / gigabyte).ToString("#.0000") & " G" & bit_byte
                Else
                    Return (Size / terabyte).ToString("#.00000") & " T" & bit_byte
                End If
            End If
        Catch ex As Exception
            Return Size.ToString
        End Try
    End Function

    Public Function build_sonderlink(ByVal kb_num As Long, ByVal version As String, ByVal x86 As Boolean, ByVal x64 As Boolean, ByVal arm As Boolean) As Update_links

        Dim Wup_version_num As String
        Dim extra_ver As String
        Dim current_sonder_link As Update_links

        Wup_version_num = Hex(Melnetia_Update_List_version_DATE)
        extra_ver = ""

        If version = "IE11" Then
            extra_ver = "IE11-"
            version = ""
        End If

        If version <> "" Then version = "-v" & version

        current_sonder_link.x86 = ""
        current_sonder_link.x64 = ""
        current_sonder_link.arm = ""
        current_sonder_link.ver = version
        current_sonder_link.cab = False
        current_sonder_link.gz = False
        current_sonder_link.Nr = kb_num
        If x86 = True Then
            'make x86 link
            current_sonder_link.x86 = britenix_special & Wup_version_num & "/" & extra_ver & "Windows8-RT-KB" & kb_num & version & "-x86.msu"
        End If

        If x64 = True Then
            'make x64 link
            current_sonder_link.x64 = britenix_special & Wup_version_num & "/" & extra_ver & "Windows8-RT-KB" & kb_num & version & "-x64.msu"

        End If

        If arm = True Then
            'make arm link
            current_sonder_link.arm = britenix_special & Wup_version_num & "/" & extra_ver & "Windows8-RT-KB" & kb_num & version & "-arm.msu"

        End If

        build_sonderlink = current_sonder_link

    End Function

    Public Function Convert_Language_Code_to_download_code(ByVal Language_Code As String, ByVal is_long_code As Boolean) As String
        'This function converts Language flags in updatenames to 
        'download directory names. E.g. "en-us" into "en-US"
        'this is to ensure correct naming of updates on BRITENIX-server.
        'If is_long_code = True then "ShortL" = "in LongL", else "LongL" = "in ShortL"

        Dim convert_long As String
        Dim Nr As Integer

        convert_long = ""

        Nr = 0

        If is_long_code = True Then
            'convert into ShortL

            For Nr = 1 To Number_of_Language_Codes
                If Language_Code = Language_codes(Nr).LongL Then
                    convert_long = Language_codes(Nr).ShortL
                    Exit For
                End If
            Next Nr

        Else
            'convert into LongL

            For Nr = 1 To Number_of_Language_Codes
                If Language_Code = Language_codes(Nr).ShortL Then
                    convert_long = Language_codes(Nr).LongL
                    Exit For
                End If
            Next Nr

        End If

        Convert_Language_Code_to_download_code = convert_long

    End Function

End Module
