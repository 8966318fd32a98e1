Partial Module MainProgram

    'The start, the check and the output of the program

    Public PackRef(3000) As Package                                                'data from the reference list
    ''' <summary>
    ''' The input packages as read, with their category flags. Each run of the check starts from
    ''' them again.
    ''' </summary>
    Public PackRead(3000) As Package
    ''' <summary>
    ''' Count of input packages held in PackInput(1..DataLinesInp) and PackRead; index 0 is not a
    ''' package of the listing, and Build_super_ADD uses PackInput(0) as a spare slot.
    ''' </summary>
    Public DataLinesInp As Long = 0
    ''' <summary>
    ''' Count of reference packages in PackRef(1..DataLinesRef), including the special packages that
    ''' Start_Check appends after reading the reference listing.
    ''' </summary>
    Public DataLinesRef As Long = 0
    ''' <summary>
    ''' Input packages plus the reference packages that the check added to PackInput.
    ''' </summary>
    Public DataLinesAll As Long = 0
    ''' <summary>
    ''' Foundation type read from the reference listing; in this module it is only shown on the
    ''' screens.
    ''' </summary>
    Public FoundationTypeRef As Integer = 0
    ''' <summary>
    ''' Set once by Start_Check: the number of reference packages for which Present_in_Input is
    ''' false, shown as "MissingPackages" on both screens.
    ''' </summary>
    Public Missing_in_Input As Integer = 0
    ''' <summary>
    ''' Reset by each Check_Packages run: reference packages missing from the input that Ref_to_add
    ''' refused. It is subtracted from DataLinesRef for the "DataLinesRef" label.
    ''' </summary>
    Public Ignored_Ref As Integer = 0
    ''' <summary>
    ''' Path of the input listing; Write_Output_Files takes the output file name from it, and
    ''' Fill_Output_Screen takes the default working folder from it.
    ''' </summary>
    Public Packages_File As String = ""
    ''' <summary>
    ''' Text after "/image:". It becomes the dism target in the remove script and is passed to
    ''' Create_Updater_cmd.
    ''' </summary>
    Public DVD_Path As String = ""
    ''' <summary>
    ''' Set from "/up-dir:" and "/repo-dir:". An empty working folder makes Fill_Output_Screen fall
    ''' back to the input file's folder.
    ''' </summary>
    Public Working_Folder_Arg As String = ""
    Public Repo_Folder_Arg As String = ""

    ''' <summary>
    ''' Indexed directly by foundation type in Foundation_Name, so the order must follow the type
    ''' numbers. Set_Foundation_Flags reads "arm", "x86" and "x64" out of these texts, so the
    ''' spelling matters too.
    ''' </summary>
    Private ReadOnly Foundation_Names() As String = {"unknown", "W8x64", "W8x86", "W8arm", "W2012core", "W2012server",
        "W2012HyperV", "W2012Foundation", "W2012StorageStd", "W2012StorageWG", "W8PE_x86", "W8PE_x64", "W8PE_arm",
        "W2012MPS", "W2012EssentialsSBS", "W7Ex64", "W7Ex86", "W7Ex64I", "W7Ex86I"}

    ''' <summary>
    ''' The screen-2 categories, named as in Get_Check_Options2.Set_Tooltip_text.
    ''' </summary>
    Public ReadOnly Category_Texts() As String = {"IIS", "MSMQ", "NFS", "SNMP", "SUA", "NET35", "GroupPolicy", "VMdriver",
        "Cluster", "Hyper-V", "remoteFX", "WMPNetworkShare / MediaCenter", "Embedded", "Driver", "'No Category'"}

    '_______________________________________________________________________________________________________________________________________________________
    '                                                        Main
    Public Sub Main(ByVal args() As String)
        ' Must run before the first form is created or shown.
        Application.EnableVisualStyles()
        ' Start_Check returns "" on success, so any other text is an error message and ends the
        ' program.
        Dim ErrorText As String = Start_Check(args)
        If ErrorText <> "" Then
            MsgBox(ErrorText, MsgBoxStyle.Critical, "BRITENIX")
            Exit Sub
        End If
        New_version_avalible()
        ' Cancelling any dialog leaves Main at once, and nothing is written.
        If getop1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The first check runs after screen 1, so the counters and labels on screen 2 already
        ' follow the screen-1 choices.
        Check_Packages()
        If getop2.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The check runs again because Ref_to_add and Check_Packages also read the screen-2 boxes
        ' (categories, CheckBox_BF, CheckBox_GDR_LDR_to_keep). Check_Packages restarts from
        ' PackRead, so running it twice does not pile up results.
        Check_Packages()
        ' Build_super_ADD needs the final states from the last check. Write_Output_Files later
        ' walks super_ADD, so this order must hold.
        Build_super_ADD()
        build_download_links()
        Fill_Output_Screen()
        If getout.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' A failed write is only reported; the program-end screen is still shown afterwards.
        Try
            Write_Output_Files()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "BRITENIX")
        End Try
        getout.Testlauf.Text = "Program End"
        getout.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the command line and both listings, sets the foundation and category flags and fills
    ''' screen 1. Returns the text that refuses a listing, or "".
    ''' </summary>
    Public Function Start_Check(ByVal args() As String) As String
        Dim ErrorText As String = ""
        Dim Files As New List(Of String)
        Dim Language As String = ""
        Dim line11words(4) As String
        Dim English_lp_installed As Boolean
        Dim RefEditionName As String = ""
        Dim ainput() As String
        Dim K, R As Long

        ' Prefixes are matched case-insensitively, and each Substring length equals its prefix
        ' length (8, 10, 7). A repeated switch overwrites the earlier value. Every other argument
        ' is a listing: the first is the input and the second the reference, and any further ones
        ' are never read.
        For Each arg As String In args
            If arg.StartsWith("/up-dir:", StringComparison.OrdinalIgnoreCase) Then
                Working_Folder_Arg = arg.Substring(8)
            ElseIf arg.StartsWith("/repo-dir:", StringComparison.OrdinalIgnoreCase) Then
                Repo_Folder_Arg = arg.Substring(10)
            ElseIf arg.StartsWith("/image:", StringComparison.OrdinalIgnoreCase) Then
                DVD_Image = True
                DVD_Path = arg.Substring(7)
            Else
                Files.Add(arg)
            End If
        Next
        ' Missing listings are asked for one at a time. The dialog title depends on how many are
        ' already known, so a single argument gets only the reference dialog. Cancelling returns
        ' an error text, which Main shows before quitting.
        Do While Files.Count < 2
            Dim OpenFileDialog_TXT As New OpenFileDialog
            OpenFileDialog_TXT.Filter = "packages files|*.txt"
            OpenFileDialog_TXT.Title = If(Files.Count = 0, "select package file", "select reference package file")
            OpenFileDialog_TXT.Multiselect = False
            If OpenFileDialog_TXT.ShowDialog() <> DialogResult.OK OrElse OpenFileDialog_TXT.FileName = "" Then Return "No package file selected!"
            Files.Add(OpenFileDialog_TXT.FileName)
        Loop
        Packages_File = Files(0)

        Get_Language_Codes()
        Get_IE10_Updates()
        Get_IE11_Updates()
        Get_Other_Addition_Updates()

        ' Fills PackInput, DataLinesInp, FoundationTypeInp and InputEditionName; a problem is
        ' reported through ErrorText. Set_Foundation_Flags needs both the type and the edition
        ' name, so it can only follow this call.
        Get_Data_From_File(Files(0), DataLinesInp, PackInput, FoundationTypeInp, Language, line11words, English_lp_installed, "InputFile", ErrorText, InputEditionName)
        If ErrorText <> "" Then Return ErrorText
        Set_Foundation_Flags()

        ' The category and component lists are loaded after the input listing has been read.
        ' Get_SpecialUpdates_ThatMayBeMissing_in_Reference takes FoundationTypeInp, so it must
        ' come after the foundation is known.
        Get_RSAT_Updates() : Get_ADLDS_Updates() : Get_WIF_Updates() : Get_WUA_Updates()
        Get_Cluster_Updates() : Get_MediaServer_Updates() : Get_remoteFx_Updates() : Get_wmp_Network_sharing_Updates()
        Get_HyperV_Updates() : Get_IIS_Updates() : Get_SUA_Updates() : Get_NET35_Updates() : Get_GroupP_Updates()
        Get_VMdriver_Updates() : Get_SNMP_Updates() : Get_MSMQ_Updates() : Get_NFS_Updates() : Get_ADFS_Updates()
        Get_BPA_Updates() : Get_Driver_Updates() : Get_Embedded_Updates() : Get_Beta_Updates()
        Get_Superseded_Updates()
        Get_Permanent_Updates()
        Get_GDR_Updates_to_keep()
        Get_LDR_Updates_to_keep()
        Get_DVD_Prohibition_Updates()
        Get_SpecialUpdates_ThatMayBeMissing_in_Reference(FoundationTypeInp)

        Try
            ' The reference text is split on CR only, so with CRLF endings every piece after the
            ' first starts with an LF. A read failure returns the exception message as the error
            ' text.
            ainput = System.IO.File.ReadAllText(Files(1)).Split(New Char() {vbCr})
        Catch ex As Exception
            Return ex.Message
        End Try
        Get_Data_From_File(Files(1), DataLinesRef, PackRef, FoundationTypeRef, Language, line11words, English_lp_installed, "ReferenceFile ", ErrorText, RefEditionName, ainput)
        If ErrorText <> "" Then Return ErrorText

        ' Appends each special package to PackRef unless one with the same KB and Name is already
        ' there. When no match is found the inner loop ends with R = DataLinesRef + 1. For
        ' example, with 500 reference lines and no match, R is 501, so the package goes into slot
        ' 501.
        For K = 1 To NumberOfSpezi
            For R = 1 To DataLinesRef
                If PackRef(R).KB = PackSpezi(K).KB And PackRef(R).Name = PackSpezi(K).Name Then Exit For
            Next
            If R > DataLinesRef Then
                DataLinesRef += 1
                PackRef(DataLinesRef) = PackSpezi(K)
            End If
        Next
        ' Sorting happens after the append, so the special packages are ordered together with the
        ' rest.
        SortPack(DataLinesInp, PackInput)
        SortPack(DataLinesRef, PackRef)

        ' Input packages are flagged with Own = True, so only they set the global "is_installed"
        ' flags and the addition texts. Reference packages below use False.
        Number_of_BAD_input_Packages = 0
        For K = 1 To DataLinesInp
            Set_Category_Flags(PackInput(K), True)
            If PackInput(K).StatusOfPack = "BAD" Then Number_of_BAD_input_Packages += 1
        Next
        Missing_in_Input = 0
        For R = 1 To DataLinesRef
            Set_Category_Flags(PackRef(R), False)
            If Not Present_in_Input(PackRef(R)) Then Missing_in_Input += 1
        Next
        ' The copy includes slot 0, hence the +1. PackRead keeps the flagged input as read, and
        ' every Check_Packages run starts from it.
        Array.Copy(PackInput, PackRead, DataLinesInp + 1)
        DataLinesAll = DataLinesInp

        Pending_updates_exists = Check_for_pending_updates(PackInput, DataLinesInp)
        Create_CSVFileView_if_not_exists()
        ' CSVFileView.exe is looked up by relative path, so it is checked in the current
        ' directory. Notepad and Excel are searched through Program_found.
        Open_in_CSVFileView_possible = System.IO.File.Exists("CSVFileView.exe")
        Open_in_Notepad_possible = Program_found("notepad.exe")
        Open_in_Excel_possible = Program_found("excel.exe")

        ' Both screens carry labels with the same control names. Numbers are converted to String
        ' for Set_Label's Text parameter.
        For Each Screen As Form In New Form() {getop1, getop2}
            Set_Label(Screen, "FoundationIn", Foundation_Name(FoundationTypeInp))
            Set_Label(Screen, "FoundationRef", Foundation_Name(FoundationTypeRef))
            Set_Label(Screen, "DataLines", DataLinesInp)
            Set_Label(Screen, "DataLinesRef", DataLinesRef)
            Set_Label(Screen, "MissingPackages", Missing_in_Input)
            ' The BAD count shows as an empty label when it is zero.
            Set_Label(Screen, "Num_of_Bad_Found", If(Number_of_BAD_input_Packages = 0, "", CStr(Number_of_BAD_input_Packages)))
        Next
        ' On an x64 foundation only x64 language codes are offered; otherwise every code is
        ' listed. Languages already installed start selected.
        getop1.ADD_LP.Items.Clear()
        For K = 1 To Number_of_Language_Codes
            If Language_codes(K).is_x64 Or Not Foundation_is_x64 Then
                getop1.ADD_LP.Items.Add(Language_codes(K).LongName)
                If Language_is_installed(Language_codes(K).LongL) Then getop1.ADD_LP.SetSelected(getop1.ADD_LP.Items.Count - 1, True)
            End If
        Next
        Return ""
    End Function

    Sub Set_Label(ByVal Screen As Form, ByVal Name As String, ByVal Text As String)
        ' Find searches nested containers too, and the first match wins. If no control has that
        ' name, indexing (0) throws.
        Screen.Controls.Find(Name, True)(0).Text = Text
    End Sub

    Function Foundation_Name(ByVal FoundationType As Integer) As String
        ' Checked before the range test, so W2012FoundationTest gets its own name whatever its
        ' number. Any other type outside the array gives "unknown"; for example, 25 is at least
        ' the array length of 19.
        If FoundationType = W2012FoundationTest Then Return "W2012FoundationTest"
        If FoundationType < 0 Or FoundationType >= Foundation_Names.Length Then Return Foundation_Names(0)
        Return Foundation_Names(FoundationType)
    End Function

    ''' <summary>
    ''' Looks in windir itself and then in each PATH entry. Appending "" turns a missing PATH into
    ''' an empty string, and empty entries are skipped. A subfolder of windir is searched only if
    ''' PATH names it.
    ''' </summary>
    Function Program_found(ByVal FileName As String) As Boolean
        Dim Folders As New List(Of String)
        Folders.Add(Environment.GetEnvironmentVariable("windir"))
        Folders.AddRange((Environment.GetEnvironmentVariable("PATH") & "").Split(System.IO.Path.PathSeparator))
        For Each Folder As String In Folders
            If Folder <> "" AndAlso System.IO.File.Exists(System.IO.Path.Combine(Folder, FileName)) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' The group flags (Client, Server, PE, Embedded) are only ever set to True here, never reset.
    ''' The Select ranges rely on the type constants being numbered in Foundation_Names order.
    ''' </summary>
    Sub Set_Foundation_Flags()
        Dim Name As String = Foundation_Name(FoundationTypeInp)
        Select Case FoundationTypeInp
            Case W8x64 To W8arm
                Foundation_is_Client = True
            Case W2012core To W2012StorageWG, W2012MPS, W2012EssentialsSBS, W2012FoundationTest
                Foundation_is_Server = True
            Case W8PE_x86 To W8PE_arm
                Foundation_is_PE = True
            Case W7Ex64 To W7Ex86I
                Foundation_is_Embedded = True
        End Select
        ' The architecture flags come from the name text. "W7Ex64I" contains "x64", and "W8PE_arm"
        ' ends with "arm". A server foundation counts as x64 even though a name like "W2012core"
        ' has no "x64" in it.
        Foundation_is_arm = Name.EndsWith("arm")
        Foundation_is_x86 = Name.Contains("x86")
        Foundation_is_x64 = Name.Contains("x64") Or Foundation_is_Server
        Foundation_is_Enterprise = InputEditionName.Contains("Enterprise")
        ' The Hyper-V range W2012core..W2012HyperV covers core, server and HyperV in name order.
        ' Cluster servers also allow W2012StorageStd. VM drivers are allowed unless the foundation
        ' is arm or PE.
        Foundation_is_HyperV_Possible = (FoundationTypeInp = W8x64) Or (FoundationTypeInp >= W2012core And FoundationTypeInp <= W2012HyperV)
        Foundation_is_Cluster_Server_Possible = (FoundationTypeInp >= W2012core And FoundationTypeInp <= W2012HyperV) Or FoundationTypeInp = W2012StorageStd
        Foundation_is_VMDriver_Possible = Not (Foundation_is_arm Or Foundation_is_PE)
    End Sub

    Function In_List(ByVal KB As Long, ByRef List() As Long, ByVal Count As Integer) As Boolean
        ' Searches only List(1..Count), so slot 0 is never a match. The KB is compared as its
        ' absolute value. A miss returns -1. For example, with List = {0, 123, 456} and Count 2,
        ' KB -456 is found at index 2 and gives True. Count larger than List.Length - 1 throws.
        Return Array.IndexOf(List, Math.Abs(KB), 1, Count) > 0
    End Function

    ''' <summary>
    ''' Sets the category flags of a package from the lists. A package of the input (Own) also sets
    ''' the installed flag of its component.
    ''' </summary>
    Sub Set_Category_Flags(ByRef Pack As Package, ByVal Own As Boolean)
        With Pack
            ' RSAT, NFS, SUA and Beta are ORed with their current value, so a True already set on
            ' the package survives. The other flags are overwritten from their lists every time.
            .Is_RSAT_update = .Is_RSAT_update Or In_List(.KB, RSAT_Updates, NumberOfRSAT_updates)
            .Is_ADLDS_update = In_List(.KB, ADLDS_Updates, NumberOfADLDS_updates)
            .Is_WIF_update = In_List(.KB, WIF_Updates, NumberOfWIF_updates)
            .Is_WUA_update = In_List(.KB, WUA_Updates, NumberOfWUA_updates)
            .Is_Embedded_update = In_List(.KB, Embedded_Updates, NumberOfEmbedded_updates)
            .Is_Cluster_update = In_List(.KB, Cluster_Updates, NumberOfCluster_updates)
            .Is_MediaServer_update = In_List(.KB, MediaServer_Updates, NumberOfMediaServer_updates)
            .Is_RemoteFx_update = In_List(.KB, remoteFX_Updates, NumberOfremoteFX_updates)
            .Is_wmp_Network_sharing_update = In_List(.KB, wmp_Network_sharing_Updates, NumberOfwmp_Network_sharing_updates)
            .Is_HyperV_update = In_List(.KB, HyperV_Updates, NumberOfHyperV_updates)
            .Is_ADFS_update = In_List(.KB, ADFS_Updates, NumberOfADFS_updates)
            .Is_Driver_update = In_List(.KB, Driver_Updates, NumberOfDriver_updates)
            .Is_IIS_update = In_List(.KB, IIS_Updates, NumberOfIIS_updates)
            .Is_NFS_update = .Is_NFS_update Or In_List(.KB, NFS_Updates, NumberOfNFS_updates)
            .Is_MSMQ_update = In_List(.KB, MSMQ_Updates, NumberOfMSMQ_updates)
            .Is_SNMP_update = In_List(.KB, SNMP_Updates, NumberOfSNMP_updates)
            .Is_SUA_update = .Is_SUA_update Or In_List(.KB, SUA_Updates, NumberOfSUA_updates)
            .Is_NET35_update = In_List(.KB, NET35_Updates, NumberOfNET35_updates)
            .Is_GroupP_update = In_List(.KB, GroupP_Updates, NumberOfGroupP_updates)
            .Is_VMDriver_update = In_List(.KB, VMdriver_Updates, NumberOfVMdriver_updates)
            .Is_DVD_Prohibition_update = In_List(.KB, DVD_Prohibition_updates, Number_Of_DVD_Prohibition_updates)
            .Is_RTM_Beta_or_SP1included_update = .Is_RTM_Beta_or_SP1included_update Or In_List(.KB, Beta_Updates, NumberOfBeta_updates)
            ' The loop does not stop at the first match, so if a KB appears twice the last BPA
            ' name is kept.
            For I As Integer = 1 To NumberOfBPA_updates
                If BPA_Updates(I).kb = Math.Abs(.KB) Then
                    .Is_BPA_update = True
                    .Is_BPA_Name = BPA_Updates(I).name
                End If
            Next
            ' Reference packages stop here, so they never mark anything as installed.
            If Not Own Then Exit Sub
            If .KB = 2981685 Then KB2981685_is_Installed = True
            If .Is_RTM_Beta_or_SP1included_update Then RTM_FILES_FOUND = True
            If .Is_IE11_update Then IE11_is_installed = True
            If .Is_RSAT_update Then RSAT_is_installed = True
            If .Is_ADLDS_update Then ADLDS_is_installed = True
            If .Is_VPC_update Then VPC_is_installed = True
            If .Is_WIF_update Then WIF_is_installed = True
            If .Is_WUA_update Then WUA_is_installed = True
            If .Is_ADFS_update Then ADFS_is_installed = True
            If .Is_MediaServer_update Then MediaServer_is_installed = True
            ' A Server BPA counts only on a server foundation. Each name is stored once, each
            ' followed by CrLf, and the Contains test on "name & CrLf" keeps out duplicates.
            If .Is_BPA_update And Foundation_is_Server Then
                ServerBPA_is_installed = True
                If Not ServerBPA_Txt.Contains(.Is_BPA_Name & vbCrLf) Then ServerBPA_Txt = ServerBPA_Txt & .Is_BPA_Name & vbCrLf
            End If
            ' Recomputed after every input package, so it always holds the OR of the three flags
            ' seen so far.
            ServerAddition_is_installed = ADFS_is_installed Or MediaServer_is_installed Or ServerBPA_is_installed
            If Not .Is_Other_Addition_update Then Exit Sub
            Other_Addition_is_installed = True
            If Not Other_Addition_Txt.Contains(.Is_Other_Addition_name & vbCrLf) Then Other_Addition_Txt = Other_Addition_Txt & .Is_Other_Addition_name & vbCrLf
            ' Names that match none of these constants only set Other_Addition_is_installed and
            ' the text.
            Select Case .Is_Other_Addition_name
                Case SystemReadiness : SystemReadiness_is_installed = True
                Case WinHelp : WinHelp_is_installed = True
                Case LockdownManager : LockDownManager_is_installed = True
                Case EssConnector : EssConnector_is_installed = True
                Case NTBackup : NTBackup_is_installed = True
                Case BrowserChoice : BrowserChoice_is_installed = True
                Case CameraCodec : CameraCodec_is_installed = True
                Case DirectAccess20 : DirectAccess20_is_installed = True
                Case WindowsActivation : WindowsActivation_is_installed = True
                Case WinMan : WinMan_is_installed = True
                Case ClientBPA : ClientBPA_is_installed = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' True for the packages of one screen-2 category.
    ''' </summary>
    Function In_Category(ByRef Pack As Package, ByVal XX_text As String) As Boolean
        With Pack
            ' The texts must equal Category_Texts, since callers pass them from there. An unknown
            ' text falls through to False.
            Select Case XX_text
                Case "IIS" : Return .Is_IIS_update
                Case "MSMQ" : Return .Is_MSMQ_update
                Case "NFS" : Return .Is_NFS_update
                Case "SNMP" : Return .Is_SNMP_update
                Case "SUA" : Return .Is_SUA_update
                Case "NET35" : Return .Is_NET35_update
                Case "GroupPolicy" : Return .Is_GroupP_update
                Case "VMdriver" : Return .Is_VMDriver_update
                Case "Cluster" : Return .Is_Cluster_update
                Case "Hyper-V" : Return .Is_HyperV_update
                Case "remoteFX" : Return .Is_RemoteFx_update
                Case "WMPNetworkShare / MediaCenter" : Return .Is_wmp_Network_sharing_update
                Case "Embedded" : Return .Is_Embedded_update
                Case "Driver" : Return .Is_Driver_update
                Case "'No Category'"
                    ' 'No Category' is true only when none of these flags is set, and this
                    ' includes the component flags (IE, RSAT, additions, and so on), not just the
                    ' screen-2 categories.
                    Return Not (.Is_IE10_update Or .Is_IE11_update Or .Is_RSAT_update Or .Is_ADLDS_update Or .Is_VPC_update Or
                        .Is_WIF_update Or .Is_WUA_update Or .Is_ADFS_update Or .Is_MediaServer_update Or .Is_BPA_update Or
                        .Is_Other_Addition_update Or .Is_Cluster_update Or .Is_Driver_update Or .Is_Embedded_update Or
                        .Is_HyperV_update Or .Is_IIS_update Or .Is_MSMQ_update Or .Is_NFS_update Or .Is_RemoteFx_update Or
                        .Is_SNMP_update Or .Is_SUA_update Or .Is_wmp_Network_sharing_update Or .Is_GroupP_update Or
                        .Is_VMDriver_update Or .Is_NET35_update)
            End Select
        End With
        Return False
    End Function

    Function Category_Boxes() As CheckBox()
        ' The box order must match Category_Texts index for index, because Ref_to_add and
        ' Check_Packages pair Boxes(I) with Category_Texts(I).
        With getop2
            Return New CheckBox() {.USE_IIS, .USE_MSMQ, .USE_NFS, .USE_SNMP, .USE_SUA, .USE_NET35, .USE_GroupP, .USE_VMdriver,
                .USE_Cluster, .USE_HyperV, .USE_remoteFX, .USE_WMP, .USE_Embedded, .USE_Driver, .USE_NoCat}
        End With
    End Function

    ''' <summary>
    ''' Screen 1's component boxes with the Check_XX_State text of each.
    ''' </summary>
    Function Component_Boxes() As Dictionary(Of String, CheckBox)
        ' A new dictionary is built on every call. Its keys are the Check_XX_State texts, and a
        ' duplicate key would make Add throw.
        Dim Boxes As New Dictionary(Of String, CheckBox)
        With getop1
            Boxes.Add("IE10", .Check_for_IE10) : Boxes.Add("IE11", .Check_for_IE11) : Boxes.Add("RSAT", .Check_for_RSAT)
            Boxes.Add("ADLDS", .Check_for_ADLDS) : Boxes.Add("VPC", .Check_for_VPC) : Boxes.Add("WIF", .Check_for_WIF)
            Boxes.Add("WUA", .Check_for_WUA) : Boxes.Add("ADFS 2.1", .Check_for_ADFS) : Boxes.Add("MediaServer", .Check_for_MediaServer)
            Boxes.Add(ServerBPA, .Check_for_ServerBPA) : Boxes.Add(SystemReadiness, .Check_for_SystemReadiness)
            Boxes.Add(WinHelp, .Check_for_WinHelp) : Boxes.Add(LockdownManager, .Check_for_LockDownManager)
            Boxes.Add(EssConnector, .Check_for_EssConnector) : Boxes.Add(NTBackup, .Check_for_NTBackup)
            Boxes.Add(BrowserChoice, .Check_for_BrowserChoice) : Boxes.Add(CameraCodec, .Check_for_CameraCodec)
            Boxes.Add(DirectAccess20, .Check_for_DirectAccess20) : Boxes.Add(WindowsActivation, .Check_for_WindowsActivation)
            Boxes.Add(ClientBPA, .Check_for_ClientBPA) : Boxes.Add(WinMan, .Check_for_WinMan)
        End With
        Return Boxes
    End Function

    Function Component_Ticked(ByRef Pack As Package) As Boolean
        Dim Boxes As Dictionary(Of String, CheckBox) = Component_Boxes()
        With Pack
            ' A package that belongs to any unticked component is rejected. Every BPA package is
            ' tested against the ServerBPA box.
            If .Is_IE10_update And Not Boxes("IE10").Checked Then Return False
            If .Is_IE11_update And Not Boxes("IE11").Checked Then Return False
            If .Is_RSAT_update And Not Boxes("RSAT").Checked Then Return False
            If .Is_ADLDS_update And Not Boxes("ADLDS").Checked Then Return False
            If .Is_VPC_update And Not Boxes("VPC").Checked Then Return False
            If .Is_WIF_update And Not Boxes("WIF").Checked Then Return False
            If .Is_WUA_update And Not Boxes("WUA").Checked Then Return False
            If .Is_ADFS_update And Not Boxes("ADFS 2.1").Checked Then Return False
            If .Is_MediaServer_update And Not Boxes("MediaServer").Checked Then Return False
            If .Is_BPA_update And Not Boxes(ServerBPA).Checked Then Return False
            ' An addition that has a box returns that box's state directly. An addition name
            ' without a box falls through to True.
            If .Is_Other_Addition_update AndAlso Boxes.ContainsKey(.Is_Other_Addition_name) Then Return Boxes(.Is_Other_Addition_name).Checked
        End With
        Return True
    End Function

    Function Language_is_installed(ByVal Language As String) As Boolean
        For n As Integer = 1 To Number_of_Language_installed
            ' The comparison ignores case. Entries marked do_not_show do not count as installed.
            If String.Equals(Language_installed(n).LongL, Language, StringComparison.OrdinalIgnoreCase) And Not Language_installed(n).do_not_show Then Return True
        Next
        Return False
    End Function

    Function Language_is_picked(ByVal Language As String) As Boolean
        For n As Integer = 1 To Number_of_Language_Codes
            ' The first language code with a matching LongL decides, by whether its LongName is
            ' selected in ADD_LP. A language with no code gives False.
            If String.Equals(Language_codes(n).LongL, Language, StringComparison.OrdinalIgnoreCase) Then Return getop1.ADD_LP.SelectedItems.Contains(Language_codes(n).LongName)
        Next
        Return False
    End Function

    ''' <summary>
    ''' True when the input holds the reference package's KB and Name in the same or a higher version.
    ''' </summary>
    Function Present_in_Input(ByRef Pack As Package) As Boolean
        For K As Long = 1 To DataLinesInp
            ' Scans PackRead rather than PackInput, so packages added by a check and the states it
            ' sets never count. Only the input KB is taken as its absolute value. A reference
            ' package whose input copy is older makes this false, and the package becomes a
            ' candidate to add.
            If Math.Abs(PackRead(K).KB) = Pack.KB And PackRead(K).Name = Pack.Name Then
                If CompVersion(PackRead(K).Version, Pack.Version) >= 0 Then Return True
            End If
        Next
        Return False
    End Function

    Function Ref_to_add(ByRef Pack As Package) As Boolean
        ' Order matters here. Language and image rules apply before allways_add, so even a forced
        ' package is dropped when it fails them. For example, a package whose language is not
        ' installed and is not a picked IE11 language returns False. The LDR, component and
        ' category boxes come after allways_add and are skipped for it.
        If Pack.KB <= 1 Then Return False
        If Pack.Language <> "" And Not Language_is_installed(Pack.Language) And Not (Pack.Is_IE11_update And Language_is_picked(Pack.Language)) Then Return False
        If DVD_Image And Pack.Is_DVD_Prohibition_update Then Return False
        If Pack.allways_add Then Return True
        If Pack.LDR_Pack And Not getop2.CheckBox_BF.Checked Then Return False
        If Not Component_Ticked(Pack) Then Return False
        Dim Boxes() As CheckBox = Category_Boxes()
        For I As Integer = 0 To Category_Texts.Length - 1
            ' One unticked category of the package is enough to refuse it.
            If In_Category(Pack, Category_Texts(I)) And Not Boxes(I).Checked Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' The check: sets the BRITENIX-State of every input package, adds the missing reference
    ''' packages that the boxes of both screens allow, and counts them per component and category.
    ''' </summary>
    Public Sub Check_Packages()
        Dim K, R, Last, Found As Long
        Dim Missing As String = ""

        Number_of_BAD_input_Packages = 0
        For K = 1 To DataLinesInp
            ' Each run restores the input from PackRead, so states from an earlier run do not
            ' carry over. BAD packages keep their state and are only counted.
            PackInput(K) = PackRead(K)
            With PackInput(K)
                If .StatusOfPack = "BAD" Then
                    Number_of_BAD_input_Packages += 1
                    Continue For
                End If
                ' Looks up the reference package by KB and Name. Not found gives "unknown". A
                ' higher reference version (CompVersion = 1) gives "REMOVE". An equal or older
                ' reference version gives "OK".
                R = FindFirst(.KB, .Name, "nocheck", "nocheck", PackRef, 1, DataLinesRef, Last, Found)
                If Found = 0 Then
                    .StatusOfPack = "unknown"
                ElseIf CompVersion(PackRef(R).Version, .Version) = 1 Then
                    .StatusOfPack = "REMOVE"
                    .higher_version_exists = True
                Else
                    .StatusOfPack = "OK"
                End If
                For S As Integer = 1 To AnzSuperseded
                    If Superseded(S).Nr = .KB Then
                        ' When every superseding update is installed, the package is marked as
                        ' superseded. It is set to REMOVE only if that option is on, no RTM/Beta
                        ' files were found, and the KB is not in the permanent list. Otherwise the
                        ' list of missing superseding updates is recorded.
                        If test_if_all_newest_updates_are_installed(PackRead, DataLinesInp, Superseded(S).Newest, Missing) = 1 Then
                            .Is_Superseded = True
                            .SupersedingUpdates = Superseded(S).Newest
                            If Check_for_superseded And Not RTM_FILES_FOUND And Not In_List(.KB, Permanent_update, NumberOfPermanent_updates) Then .StatusOfPack = "REMOVE"
                        Else
                            .MissingSupersedingUpdates = Missing
                        End If
                    End If
                Next
            End With
        Next

        For K = 1 To DataLinesInp
            ' For a non-BAD LDR package, the entry R found in PackInput decides. If R is OK and
            ' the keep box is ticked with the KB in the keep list, R becomes OK/GDR and the LDR
            ' package becomes OK/LDR (when it was OK). Otherwise R is set to REMOVE.
            If PackInput(K).LDR_Pack And PackInput(K).StatusOfPack <> "BAD" And Check_for_GDR_if_LDR_present Then
                R = FindFirst(PackInput(K).KB, CStr(PackInput(K).KB), "nocheck", "nocheck", PackInput, 1, DataLinesInp, Last, Found)
                If Found > 0 AndAlso PackInput(R).StatusOfPack = "OK" Then
                    If getop2.CheckBox_GDR_LDR_to_keep.Checked And In_List(PackInput(K).KB, GDR_Updates_to_Keep, NumberOfGDR_Updates_to_Keep) Then
                        PackInput(R).is_GDR_LDR_to_KEEP = True
                        PackInput(R).StatusOfPack = "OK/GDR"
                        PackInput(K).is_GDR_LDR_to_KEEP = True
                        If PackInput(K).StatusOfPack = "OK" Then PackInput(K).StatusOfPack = "OK/LDR"
                    Else
                        PackInput(R).StatusOfPack = "REMOVE"
                    End If
                End If
            End If
        Next

        ' The additions are rebuilt from scratch on every run and placed after the input lines, so
        ' PackInput needs room for DataLinesInp plus every added reference.
        DataLinesAll = DataLinesInp
        Ignored_Ref = 0
        For R = 1 To DataLinesRef
            If Not Present_in_Input(PackRef(R)) Then
                If Ref_to_add(PackRef(R)) Then
                    DataLinesAll += 1
                    PackInput(DataLinesAll) = PackRef(R)
                    PackInput(DataLinesAll).Is_added_from_Ref = True
                    PackInput(DataLinesAll).StatusOfPack = "ADD"
                Else
                    Ignored_Ref += 1
                End If
            End If
        Next

        ' A screen-1 box that is ticked and locked (found or forced) and a ticked category get no
        ' Check_XX_State, whose texts are written for what is not installed or not wanted.
        For Each Box As KeyValuePair(Of String, CheckBox) In Component_Boxes()
            If Box.Value.Enabled Or Not Box.Value.Checked Then Check_XX_State(Box.Key, Box.Value.Checked, PackInput, DataLinesAll, getop2, getop1)
        Next
        Dim Boxes() As CheckBox = Category_Boxes()
        For I As Integer = 0 To Category_Texts.Length - 1
            ' Only unticked categories are passed, always with False.
            If Not Boxes(I).Checked Then Check_XX_State(Category_Texts(I), False, PackInput, DataLinesAll, getop2, getop1)
        Next
        ' The counters cover all lines, the added ones included.
        Cal_counters(PackInput, DataLinesAll)
        show_counters()
        For Each Screen As Form In New Form() {getop1, getop2}
            ' The reference label shows only the references that were not ignored.
            Set_Label(Screen, "DataLinesRef", DataLinesRef - Ignored_Ref)
            Set_Label(Screen, "Num_of_Bad_Found", If(Number_of_BAD_input_Packages = 0, "", CStr(Number_of_BAD_input_Packages)))
        Next
    End Sub

    ''' <summary>
    ''' super_ADD lists the positions of the ADD packages (their count is Updates_to_Add), then of
    ''' the BAD ones to add again, then 0. A missing KB 2981685 is kept out of it and stands in
    ''' PackInput(0).
    ''' </summary>
    Public Sub Build_super_ADD()
        ' Positions hold DataLinesAll entries at most, so the two extra slots keep at least one 0
        ' after the list. For example, with 10 lines, 3 ADD and 2 BAD, slots 1-3 hold the ADD
        ' lines, 4-5 the BAD lines, and slot 6 is 0.
        ReDim super_ADD(DataLinesAll + 2)
        ' Pack0 resets slot 0, so a KB of 0 there means no KB 2981685 to add. Only the first ADD
        ' line with that KB is stored.
        PackInput(0) = Pack0
        Updates_to_Add = 0
        For K As Integer = 1 To DataLinesAll
            If PackInput(K).StatusOfPack = "ADD" Then
                If PackInput(K).KB = 2981685 Then
                    If PackInput(0).KB = 0 Then PackInput(0) = PackInput(K)
                Else
                    Updates_to_Add += 1
                    super_ADD(Updates_to_Add) = K
                End If
            End If
        Next
        Dim n As Integer = Updates_to_Add
        ' Only input lines can be BAD, so the scan stops at DataLinesInp.
        For K As Integer = 1 To DataLinesInp
            If PackInput(K).StatusOfPack = "BAD" Then
                n += 1
                super_ADD(n) = K
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills the output screen: counts, the BRITENIX-State list and the folders of the command line.
    ''' </summary>
    Public Sub Fill_Output_Screen()
        ' Groups the lines by state in the order first seen, using a linear search. For example,
        ' the states OK, ADD, OK give TYPEN(1) = OK with 2 and TYPEN(2) = ADD with 1.
        anztyps = 0
        For K As Integer = 1 To DataLinesAll
            Dim T As Integer = 1
            Do While T <= anztyps AndAlso TYPEN(T).Text <> PackInput(K).StatusOfPack
                T += 1
            Loop
            If T > anztyps Then
                anztyps = T
                TYPEN(T).Text = PackInput(K).StatusOfPack
                TYPEN(T).Anz = 0
            End If
            TYPEN(T).Anz += 1
        Next
        With getout
            .Testlauf.Text = "Select Output Options"
            .FoundationIn.Text = Foundation_Name(FoundationTypeInp)
            .DataLines.Text = DataLinesInp
            ' Contains counts every state that holds the word, not just exact matches.
            .num_to_Add.Text = Enumerable.Range(1, DataLinesAll).Count(Function(K) PackInput(K).StatusOfPack.Contains("ADD"))
            .num_to_Remove.Text = Enumerable.Range(1, DataLinesAll).Count(Function(K) PackInput(K).StatusOfPack.Contains("REMOVE"))
            .DataLinesOut.Text = getop2.DataLinesOut.Text
            .ListView1.Items.Clear()
            For T As Integer = 1 To anztyps
                .ListView1.Items.Add(New ListViewItem(New String() {TYPEN(T).Text, CStr(TYPEN(T).Anz)}))
            Next
            .Repo_Folder.Text = Repo_Folder_Arg
            ' With no /up-dir: argument, the output goes to the input listing's folder.
            .Working_Folder.Text = If(Working_Folder_Arg <> "", Working_Folder_Arg, System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(Packages_File)))
        End With
    End Sub

    ''' <summary>
    ''' Writes what the output screen has ticked into the working folder and opens the output file.
    ''' </summary>
    Public Sub Write_Output_Files()
        Dim Folder As String = getout.Working_Folder.Text
        Dim System_Option As String = If(DVD_Image, "/image:" & DVD_Path, "/online")
        ' Ticking Excel means ";" and a .csv file; otherwise the file is tab-separated .txt. The
        ' name is built from the input listing's base name plus "_BRITENIX".
        Dim Separator As String = If(getout.Create_Outputfile_Excel.Checked, ";", vbTab)
        Dim Output_File As String = Folder & "\" & System.IO.Path.GetFileNameWithoutExtension(Packages_File) & "_BRITENIX" & If(getout.Create_Outputfile_Excel.Checked, ".csv", ".txt")
        Dim Lines As New List(Of String)
        If Not System.IO.Directory.Exists(Folder) Then System.IO.Directory.CreateDirectory(Folder)

        getout.ProgressBar1.Visible = True
        getout.ProgressBar1.Maximum = DataLinesAll
        getout.ProgressBar1.Value = 0
        getout.Action_Text.Text = "Creating BRITENIX-Outputfile:"
        getout.Outputfilename.Text = Output_File
        Lines.Add(String.Join(Separator, {"BRITENIX-State", "KB", "Package Identity", "State", "Release Type", "Install Time", "Version",
            "Platform", "Language", "File name", "Download link", "Superseded by", "Missing superseding updates", "Info"}))
        For K As Integer = 1 To DataLinesAll
            getout.ProgressBar1.Value = K
            With PackInput(K)
                ' Skips every state starting with "OK" (OK/GDR, OK/LDR as well) unless it also
                ' contains REMOVE.
                If getout.Create_without_OK.Checked And .StatusOfPack.StartsWith("OK") And Not .StatusOfPack.Contains("REMOVE") Then Continue For
                ' The KB is written as its absolute value, and quotes are stripped from the
                ' download path. Appending "" turns Nothing into an empty string.
                Lines.Add(String.Join(Separator, {.StatusOfPack, CStr(Math.Abs(.KB)), Trim(.Identity), .State, .ReleaseType, .InstallTime, .VersionText,
                    .Plattform, .Language, .filename, Replace(.Down_load_path & "", """", ""), .SupersedingUpdates, .MissingSupersedingUpdates, .StatusInfoOfPack}))
            End With
        Next
        System.IO.File.WriteAllLines(Output_File, Lines)

        If getout.Create_Remover.Checked Then
            getout.Action_Text.Text = "Creating BRITENIX-Remove.cmd :"
            getout.Outputfilename.Text = Folder & "\Remove_OLD.cmd"
            Lines.Clear()
            Lines.Add("@echo off")
            For K As Integer = 1 To DataLinesInp
                ' Only input lines are scanned. Each REMOVE or BAD package gets a quiet dism
                ' removal, run against the running system or the /image: path.
                If PackInput(K).StatusOfPack.Contains("REMOVE") Or PackInput(K).StatusOfPack.Contains("BAD") Then
                    Lines.Add("dism " & System_Option & " /remove-package /packagename:" & Trim(PackInput(K).Identity) & " /quiet /norestart")
                End If
            Next
            Lines.Add("pause")
            System.IO.File.WriteAllText(getout.Outputfilename.Text, String.Join(vbCrLf, Lines) & vbCrLf)
        End If

        Dim Positions As Integer = Updates_to_Add
        ' Walks past the ADD entries and then the BAD entries to the first 0. Positions then
        ' counts both groups.
        Do While super_ADD(Positions + 1) <> 0
            Positions += 1
        Loop
        ' Here super_ADD(Positions + 1) is the 0 terminator, so the test reads PackInput(0), which
        ' holds KB 2981685 when Build_super_ADD kept one. Incrementing Positions makes the last
        ' position 0, which points to that slot.
        If getout.Check_for_KB2981685.Checked AndAlso PackInput(super_ADD(Positions + 1)).KB = 2981685 Then Positions += 1
        ' The limit cuts from the end, so BAD re-adds and KB 2981685 go first.
        If getout.Limit_to_75.Checked Then Positions = Math.Min(Positions, CInt(getout.MaxNumberofUpdates.Value))
        Dim LDR_added As Boolean = False
        If getout.Create_copier.Checked Then
            getout.Action_Text.Text = "Creating BRITENIX-Copier.cmd :"
            getout.Outputfilename.Text = Folder & "\Copy_Files_2_add.cmd"
            Lines.Clear()
            Lines.Add("@echo off")
            For I As Integer = 1 To Positions
                With PackInput(super_ADD(I))
                    ' LDR_added is set only while the copier lines are written, and it decides
                    ' whether an LDR updater is created below.
                    LDR_added = LDR_added Or .LDR_Pack
                    Lines.Add("copy /y """ & getout.Repo_Folder.Text & "\" & .filename & """ """ & Folder & "\" & If(.LDR_Pack, "LDR", "Normal") & "\""")
                End With
            Next
            Lines.Add("pause")
            System.IO.File.WriteAllText(getout.Outputfilename.Text, String.Join(vbCrLf, Lines) & vbCrLf)
        End If

        If getout.Create_Updater.Checked Then
            Create_Updater_cmd("Normal", DVD_Path)
            If LDR_added Then Create_Updater_cmd("LDR", DVD_Path)
        End If

        If getout.OpenFile.Checked Then
            ' Excel opens a .csv file; otherwise CSVFileView is used when present, or Notepad. A
            ' start failure is only reported.
            Dim Viewer As String = "notepad.exe"
            If getout.Create_Outputfile_Excel.Checked Then
                Viewer = "excel.exe"
            ElseIf Open_in_CSVFileView_possible Then
                Viewer = System.IO.Path.GetFullPath("CSVFileView.exe")
            End If
            Try
                Process.Start(Viewer, """" & Output_File & """")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "BRITENIX")
            End Try
        End If
        ' Sets the label back to the main output file after the script names that may have been
        ' shown.
        getout.Outputfilename.Text = Output_File
    End Sub

End Module
