' Parses and compares four-part version numbers, marks packages that belong to a named component,
' and tallies package counts per category. Check_XX_State walks the 1-based package array and
' decides for each entry whether it belongs to the component named by XX_text. For each match it
' appends text to StatusInfoOfPack and may extend StatusOfPack with "/REMOVE", then calls
' Cal_counters so the tallies reflect the new states. Cal_counters clears the four shared
' module-level counter arrays and refills them through add_counters, one slot per category, then
' adds a slot for BF_-named LDR package pairs and calls show_counters. The status strings are the
' shared state: counting reads back the substrings "ADD" and "REMOVE" that the checking writes.
Imports System.Security.Principal
Imports System.IO.Compression.ZipFile
Imports System.IO
Imports System.Xml.XPath

Partial Module MainProgram
    'Define global variables

    Public Function CompVersion(ByRef Version1 As Version, ByRef Version2 As Version) As Integer

        Dim RetCompVersion = 2

        If Version1.Major > Version2.Major Then RetCompVersion = 1 : GoTo L0
        If Version1.Major < Version2.Major Then RetCompVersion = -1 : GoTo L0


        If Version1.Minor > Version2.Minor Then RetCompVersion = 1 : GoTo L0
        If Version1.Minor < Version2.Minor Then RetCompVersion = -1 : GoTo L0


        If Version1.Build > Version2.Build Then RetCompVersion = 1 : GoTo L0
        If Version1.Build < Version2.Build Then RetCompVersion = -1 : GoTo L0


        If Version1.Revision > Version2.Revision Then RetCompVersion = 1 : GoTo L0
        If Version1.Revision < Version2.Revision Then RetCompVersion = -1 : GoTo L0

        ' Reached only when every component tied.
        RetCompVersion = 0


L0:
        Return RetCompVersion

    End Function

    ''' <summary>
    ''' Splits the text at dots into Major, Minor and Build, then takes Revision up to the first
    ''' space, so text after the fourth number is ignored. Tracing "6.1.7601.17514 (sp1)": a dot at
    ''' 2 gives Major 6, a dot at 2 of the rest gives Minor 1, a dot at 5 gives Build 7601, and a
    ''' space at 6 gives Revision 17514.
    ''' </summary>
    Public Function Get_Version(ByVal TextVersion As String) As Version

        Dim Parsed_Version As Version
        ' Parts the parse does not reach keep whatever Version0 holds; for example, "10" sets only
        ' Major.
        Parsed_Version = Version0
        Dim CharPos As Integer


        ' With no dot left, the whole remainder is assigned to the current part by implicit
        ' conversion and parsing ends; a non-numeric remainder raises a conversion exception.
        CharPos = InStr(TextVersion, ".") : If CharPos = 0 Then Parsed_Version.Major = TextVersion : GoTo L0
        ' InStr is 1-based, so CharPos = 1 means an empty segment, which becomes 0; "..5"
        ' therefore gives Major 0, Minor 0, Build 5.
        If CharPos = 1 Then Parsed_Version.Major = 0 Else Parsed_Version.Major = CInt(Mid(TextVersion, 1, CharPos - 1))

        ' Drops the consumed segment and its dot so the next InStr searches only the remainder.
        TextVersion = Mid(TextVersion, CharPos + 1)

        CharPos = InStr(TextVersion, ".") : If CharPos = 0 Then Parsed_Version.Minor = TextVersion : GoTo L0
        If CharPos = 1 Then Parsed_Version.Minor = 0 Else Parsed_Version.Minor = CInt(Mid(TextVersion, 1, CharPos - 1))

        TextVersion = Mid(TextVersion, CharPos + 1)

        CharPos = InStr(TextVersion, ".") : If CharPos = 0 Then Parsed_Version.Build = TextVersion : GoTo L0
        If CharPos = 1 Then Parsed_Version.Build = 0 Else Parsed_Version.Build = CInt(Mid(TextVersion, 1, CharPos - 1))

        TextVersion = Mid(TextVersion, CharPos + 1)

        ' Revision ends at a space rather than a dot, so "17514 (sp1)" yields 17514; with no space
        ' the whole remainder is used.
        CharPos = InStr(TextVersion, " ") : If CharPos = 0 Then Parsed_Version.Revision = TextVersion : GoTo L0
        If CharPos = 1 Then Parsed_Version.Revision = 0 Else Parsed_Version.Revision = CInt(Mid(TextVersion, 1, CharPos - 1))

        TextVersion = Mid(TextVersion, CharPos + 1)

L0:
        Return Parsed_Version
    End Function

    ''' <summary>
    ''' Packinput is read from index 1 to DataLines, so element 0 is not touched here and the array
    ''' needs at least DataLines + 1 elements. Check_for_XX_checked selects which of the two
    ''' handling branches below runs, and getop2 supplies the progress display.
    ''' </summary>
    Public Sub Check_XX_State(XX_text As String, Check_for_XX_checked As Boolean, ByRef Packinput() As Package, ByVal DataLines As Long, ByRef getop2 As Get_Check_Options2, ByRef getop1 As Get_Check_Options1)

        Dim XX_bool As Boolean = False
        ' Wording used in messages; it equals XX_text except for IE10, where it becomes "IE11",
        ' and the two BPA cases, where it becomes the package's BPA name.
        Dim XX_isnot_text As String = XX_text
        Dim AddText As String
        Dim RelText As String




        getop2.Action_Text.Text = "Checking " & XX_text & " updates"
        getop2.ProgressBar1.Visible = True
        getop2.ProgressBar1.Maximum = DataLines
        getop2.ProgressBar1.Minimum = 0
        getop2.ProgressBar1.Value = 0
        ' Step is twice one percent of DataLines, with a minimum of 2: 1000 lines give 20, and 50
        ' lines give 2.
        getop2.ProgressBar1.Step = Math.Max(DataLines / 100, 1) * 2
        getop2.Update()
        Dim K As Long
        For K = 1 To DataLines
            With Packinput(K)
                ' Redraws only on the first and last package and whenever K has moved a full Step
                ' past the shown value, so with Step 20 the bar moves at 1, 21, 41 and so on, and
                ' at DataLines.
                If K >= getop2.ProgressBar1.Value + getop2.ProgressBar1.Step Or K = 1 Or K = DataLines Then
                    getop2.ProgressBar1.Value = K
                    getop2.Update()
                End If
                ' The first Case whose value equals XX_text wins; the unquoted Cases compare
                ' against module-level values, and any other text falls through to In_Category.
                Select Case XX_text
                    Case "IE10"
                        XX_bool = .Is_IE10_update
                        XX_isnot_text = "IE11"
                    Case "IE11"
                        XX_bool = .Is_IE11_update
                    Case "RSAT"
                        XX_bool = .Is_RSAT_update
                    Case "ADLDS"
                        XX_bool = .Is_ADLDS_update
                    Case "VPC"
                        XX_bool = .Is_VPC_update
                    Case "WIF"
                        XX_bool = .Is_WIF_update
                    Case "WUA"
                        XX_bool = .Is_WUA_update
                    Case "ADFS 2.1"
                        XX_bool = .Is_ADFS_update
                    Case "MediaServer"
                        XX_bool = .Is_MediaServer_update
                    Case ServerBPA
                        XX_bool = .Is_BPA_update
                        XX_isnot_text = .Is_BPA_Name
                    Case SystemReadiness
                        ' These additions match only when the package is flagged as an
                        ' other-addition and its addition name equals XX_text exactly.
                        XX_bool = .Is_Other_Addition_update And .Is_Other_Addition_name = XX_text
                    Case WinHelp
                        XX_bool = .Is_Other_Addition_update And .Is_Other_Addition_name = XX_text
                    Case LockdownManager
                        XX_bool = .Is_Other_Addition_update And .Is_Other_Addition_name = XX_text
                    Case EssConnector
                        XX_bool = .Is_Other_Addition_update And .Is_Other_Addition_name = XX_text
                    Case NTBackup
                        XX_bool = .Is_Other_Addition_update And .Is_Other_Addition_name = XX_text
                    Case BrowserChoice
                        XX_bool = .Is_Other_Addition_update And .Is_Other_Addition_name = XX_text
                    Case CameraCodec
                        XX_bool = .Is_Other_Addition_update And .Is_Other_Addition_name = XX_text
                    Case DirectAccess20
                        XX_bool = .Is_Other_Addition_update And .Is_Other_Addition_name = XX_text
                    Case WindowsActivation
                        XX_bool = .Is_Other_Addition_update And .Is_Other_Addition_name = XX_text
                    Case ClientBPA
                        XX_bool = .Is_Other_Addition_update And .Is_Other_Addition_name = XX_text
                        ' Like ServerBPA, the client case words its messages with the package's
                        ' BPA name.
                        XX_isnot_text = .Is_BPA_Name
                    Case WinMan
                        XX_bool = .Is_Other_Addition_update And .Is_Other_Addition_name = XX_text
                    Case Else
                        XX_bool = In_Category(Packinput(K), XX_text)
                End Select
                If XX_bool Then
                    ' For IE10 the messages are inverted: the package is for IE10, while IE11 is
                    ' the one said to be present.
                    If XX_text = "IE10" Then
                        AddText = XX_isnot_text & " present. You can remove this package for " & XX_text & "! "
                        RelText = "Nevertheless, this is a package for " & XX_text & ", but " & XX_isnot_text & " is/are installed! "
                        ' When DVD_Image is set and KB = 1, the text is replaced with one saying
                        ' the package cannot be removed offline.
                        If DVD_Image And Packinput(K).KB = 1 Then AddText = XX_isnot_text & " present. You can NOT remove this package for " & XX_text & " offline! You must uninstall IE11 first or remove it online! "

                    Else
                        ' Packages added from the reference get an empty removal text, so in the
                        ' not-checked branch their status may still change while nothing is
                        ' appended.
                        If Not Packinput(K).Is_added_from_Ref Then AddText = XX_text & " not present. You can remove this package for " & XX_isnot_text & "! " Else AddText = ""
                        RelText = "Nevertheless, this is a package for " & XX_isnot_text & ", but " & XX_text & " is/are not installed! "
                    End If


                    ' When Check_for_XX_checked is False, only packages in state "OK" or "unknown"
                    ' gain "/REMOVE" (for example, "OK" becomes "OK/REMOVE"); other states keep
                    ' their status and only get the text.
                    If Not (Check_for_XX_checked) Then
                        Select Case Packinput(K).StatusOfPack
                            Case "OK"
                                Packinput(K).StatusOfPack += ("/REMOVE")
                                ' Overwrites the "OK/REMOVE" just built with "REMOVEONLINE";
                                ' Cal_counters still counts it as a removal because the string
                                ' contains "REMOVE".
                                If DVD_Image And Packinput(K).KB = 1 Then Packinput(K).StatusOfPack = "REMOVEONLINE"
                            Case "unknown"
                                Packinput(K).StatusOfPack += ("/REMOVE")
                        End Select
                        ' Text is appended, never replaced, so messages from several component
                        ' checks accumulate on one package.
                        Packinput(K).StatusInfoOfPack += AddText
                    Else
                        ' When Check_for_XX_checked is True the status never changes; states
                        ' listed here get the "Nevertheless" explanation, and all others get the
                        ' removal text.
                        Select Case Packinput(K).StatusOfPack
                            Case "OK", "OK/GDR", "OK/ADD", "OK/LDR", "ADD"
                                Packinput(K).StatusInfoOfPack += (RelText)
                            Case Else
                                Packinput(K).StatusInfoOfPack += AddText
                        End Select
                    End If
                End If
            End With

        Next K

        ' Recounts every tally from the updated status strings, so it must run after all status
        ' edits above.
        Cal_counters(Packinput, DataLines)

    End Sub
    ''' <summary>
    ''' Adds one package's four 0/1 flags into slot index of the shared arrays; index must lie
    ''' within the bounds of all four arrays.
    ''' </summary>
    Public Sub add_counters(index As Integer, count_in As Integer, count_ref As Integer, count_Add As Integer, count_remove As Integer)
        Counters_in(index) += count_in
        Counters_new(index) += count_ref
        Counters_ADD(index) += count_Add
        Counters_remove(index) += count_remove
    End Sub
    ''' <summary>
    ''' Rebuilds every tally from zero on each call, so repeated calls after status changes never
    ''' double count. Slots 0 to 39 are filled per package in the fixed block order below, and slot
    ''' 40 by the second loop; inserting or moving a block shifts every later slot.
    ''' </summary>
    Public Sub Cal_counters(ByRef PackInput() As Package, ByVal Datalines As Long)
        ' Count for
        'title new lines
        '   "in present","added from ref", "to add", "a ref remove"
        ' Packages:
        'Total Number of Packages
        '   ----
        'Latest Developer Release
        'IE10 Updates
        'IE11 Updates
        'RSAT Updates
        'AD LDS Updates
        'MED V-1 Updates
        'WIF Updates
        'WUA Updates
        'ADFS 2.1 updates
        'Server Rollup Updates
        'Cluster Updates (Montreal Updates)
        'Camera Codec Updates
        'Driver Updates
        'Embedded Updates
        'Hyper-V Updates
        'IIS Updates
        'MSMQ Updates
        'NFS Updates
        'RemoteFX Updates
        'SNMP Updates
        'SUA Updates
        'WMP Updates
        'Group Policy Updates
        'VMDrivers Updates
        'N-3.5 Updates
        'Direct Access Updates

        Dim index As Integer
        Dim K As Long
        Dim Inst As Boolean


        Dim added As Integer
        Dim ref_added As Integer
        Dim remove As Integer
        Dim in_present As Integer
        index = 0

        ' Clears all four arrays using the length of Counters_ADD, so the other three must be at
        ' least as long.
        For K = 0 To Counters_ADD.Length - 1
            Counters_ADD(K) = 0
            Counters_in(K) = 0
            Counters_new(K) = 0
            Counters_remove(K) = 0
        Next

        For K = 1 To Datalines
            With PackInput(K)
                Inst = False
                ' These are substring tests: "REMOVE/ADD" sets both flags, "OK/ADD" sets only
                ' added, and "OK/REMOVE" and "REMOVEONLINE" set only remove.
                If .StatusOfPack.Contains("ADD") Then added = 1 Else added = 0
                If .StatusOfPack.Contains("REMOVE") Then remove = 1 Else remove = 0
                ' Exactly one of in_present and ref_added is 1 per package, so Counters_in(0) plus
                ' Counters_new(0) equals the number of packages.
                If .Is_added_from_Ref Then in_present = 0 : ref_added = 1 Else in_present = 1 : ref_added = 0

                ' Total Number of Packages
                index = 0
                add_counters(index, in_present, ref_added, added, remove)
                ' ----

                'Latest Developer Release 
                index += 1
                ' LDR packages are counted in slot 1 but do not set Inst, so they can also land in
                ' the Other slot.
                If .LDR_Pack Then
                    add_counters(index, in_present, ref_added, added, remove)
                End If

                'IE10 Updates
                index += 1
                If .Is_IE10_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    ' Inst records that some category block claimed the package; only these blocks
                    ' set it.
                    Inst = True
                End If
                'IE11 Updates
                index += 1
                If .Is_IE11_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'RSAT Updates
                index += 1
                ' RSAT is counted only when the foundation is not a server, while the ADFS, server
                ' rollup, ServerBPA and cluster blocks require a server.
                If .Is_RSAT_update And Not Foundation_is_Server Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'AD LDS Updates
                index += 1
                If .Is_ADLDS_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'MED V-1 Updates
                index += 1
                If .Is_VPC_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'WIF Updates
                index += 1
                If .Is_WIF_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'WUA Updates
                index += 1
                If .Is_WUA_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'ADFS 2.1 updates 
                index += 1
                If .Is_ADFS_update And Foundation_is_Server Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'Server Rollup Updates
                index += 1
                If .Is_MediaServer_update And Foundation_is_Server Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If


                'ServerBPA
                index += 1
                If .Is_BPA_update And Foundation_is_Server Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'SystemReadiness
                index += 1
                ' Additions here match on name alone, without the other-addition flag that
                ' Check_XX_State also tests.
                If .Is_Other_Addition_name = SystemReadiness Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'WinHelp
                index += 1
                If .Is_Other_Addition_name = WinHelp Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'LockdownManager
                index += 1
                If .Is_Other_Addition_name = LockdownManager Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'EssConnector
                index += 1
                If .Is_Other_Addition_name = EssConnector Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'NTBackup
                index += 1
                If .Is_Other_Addition_name = NTBackup Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'BrowserChoice
                index += 1
                If .Is_Other_Addition_name = BrowserChoice Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'WindowsActivation
                index += 1
                If .Is_Other_Addition_name = WindowsActivation Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'ClientBPA
                index += 1
                ' Uses the same BPA flag as slot 11 but counts only on a client foundation.
                If .Is_BPA_update And Foundation_is_Client Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'WinMan
                index += 1
                If .Is_Other_Addition_name = WinMan Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If

                'Cluster Updates (Montreal Updates)
                index += 1
                If .Is_Cluster_update And Foundation_is_Server Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'CameraCodec
                index += 1
                If .Is_Other_Addition_name = CameraCodec Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'Driver Updates
                index += 1
                If .Is_Driver_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'Embedded Updates
                index += 1
                If .Is_Embedded_update And Foundation_is_Embedded Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'Hyper-V Updates
                index += 1
                If .Is_HyperV_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'IIS Updates
                index += 1
                If .Is_IIS_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'MSMQ Updates
                index += 1
                If .Is_MSMQ_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'NFS  Updates
                index += 1
                If .Is_NFS_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'RemoteFX  Updates
                index += 1
                ' RemoteFX is counted only for the two FoundationTypeInp values named here.
                If .Is_RemoteFx_update And (FoundationTypeInp = W2012server Or FoundationTypeInp = W2012core) Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'SNMP  Updates
                index += 1
                If .Is_SNMP_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'SUA  Updates
                index += 1
                If .Is_SUA_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'WMP  Updates (wmp_Network_sharing_update)
                index += 1
                If .Is_wmp_Network_sharing_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'Group Policy Updates
                index += 1
                If .Is_GroupP_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                ' VMDrivers Updates
                index += 1
                If .Is_VMDriver_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'NET3.5 Updates
                index += 1
                If .Is_NET35_update Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'Direct Access Updates
                index += 1
                If .Is_Other_Addition_name = DirectAccess20 Then
                    add_counters(index, in_present, ref_added, added, remove)
                    Inst = True
                End If
                'Superseded Updates
                index += 1
                ' Superseded is a cross-cutting slot and does not set Inst.
                If .Is_Superseded Then
                    add_counters(index, in_present, ref_added, added, remove)
                End If
                'Other Updates
                index += 1
                ' Other counts packages claimed by no category block; the LDR, Superseded and last
                ' slots never prevent this.
                If Not Inst Then
                    add_counters(index, in_present, ref_added, added, remove)
                End If
                index += 1
                ' This is the last per-package slot, 39, and it is also independent of Inst.
                If .is_GDR_LDR_to_KEEP Then
                    add_counters(index, in_present, ref_added, added, remove)
                End If

            End With
        Next

        ' After the loop index is 39 whenever Datalines >= 1, so this makes 40; with no packages
        ' the loop below does not run either.
        index += 1

        'Add Update statistics about REFERENZ Packages that are to remove


        Dim unten_bekannt As Long
        Dim Found_Count As Long
        Dim pos_bekannt As Long
        Dim Pack_in_List_mit_h As Long
        Dim ref_remove As String
        Dim ref_add As String

        ' Second pass: each LDR package whose name contains "BF_" is paired with the entry found
        ' under the name without it, and the pair adds one tally.
        For K = 1 To Datalines
            With PackInput(K)
                'ldr has to be present in referenze and list, so we must search only one file!
                If .LDR_Pack Then
                    ref_remove = ""
                    pos_bekannt = InStr(.Name, "BF_")
                    If pos_bekannt > 0 Then
                        ' InStr is 1-based and String.Remove is 0-based, hence pos_bekannt - 1;
                        ' "ABC_BF_x" gives position 5 and becomes "ABC_x".
                        ref_remove = .Name.Remove(pos_bekannt - 1, 3)

                        ' Passes Math.Max(1, K - 30) and Datalines as bounds, so K = 10 starts at
                        ' 1 and K = 100 starts at 70; the return value is used as the partner's
                        ' index.
                        Pack_in_List_mit_h = FindFirst(.KB, ref_remove, .VersionText, .ReleaseType, PackInput, Math.Max(1, K - 30), Datalines, unten_bekannt, Found_Count)
                        ' Pairs without a match add nothing to slot 40.
                        If Found_Count > 0 Then
                            ref_add = .StatusOfPack
                            ref_remove = PackInput(Pack_in_List_mit_h).StatusOfPack

                            in_present = 0
                            ref_added = 0
                            added = 0
                            remove = 0

                            ' When both sides are "REMOVE/ADD", all four flags are set; the checks
                            ' below only ever set flags to 1, so such a pair is counted in every
                            ' array.
                            If ref_add = "REMOVE/ADD" And ref_remove = "REMOVE/ADD" Then
                                ref_added = 1
                                in_present = 1
                                added = 1
                                remove = 1
                            End If

                            ' Treats "REMOVE/ADD" as "OK" so the REMOVE tests below ignore it.
                            If ref_add = "REMOVE/ADD" Then ref_add = "OK"
                            If ref_remove = "REMOVE/ADD" Then ref_remove = "OK"

                            ' When neither side came from the reference, the pair counts as
                            ' reference-added, and as removed if either status contains REMOVE;
                            ' "OK/REMOVE" with "OK" gives ref_added 1 and remove 1.
                            If Not (.Is_added_from_Ref) And Not (PackInput(Pack_in_List_mit_h).Is_added_from_Ref) Then
                                ref_added = 1
                                If ref_add.Contains("REMOVE") Or ref_remove.Contains("REMOVE") Then remove = 1
                            End If
                            ' When both sides came from the reference, the pair counts as present,
                            ' and as added when neither status contains REMOVE.
                            If .Is_added_from_Ref And PackInput(Pack_in_List_mit_h).Is_added_from_Ref Then
                                in_present = 1
                                If Not ref_add.Contains("REMOVE") And Not ref_remove.Contains("REMOVE") Then added = 1
                            End If
                            ' Mixed pairs, with one side from the reference, arrive here with both
                            ' flags 0 and are counted only as added, and only if neither status
                            ' contains REMOVE.
                            If in_present = 0 And ref_added = 0 Then
                                If Not ref_add.Contains("REMOVE") And Not ref_remove.Contains("REMOVE") Then added = 1
                            End If

                            ' The argument order is ref_added then in_present, the reverse of the
                            ' first loop, so Counters_in(40) receives ref_added and
                            ' Counters_new(40) receives in_present.
                            add_counters(index, ref_added, in_present, added, remove)

                        End If

                    End If
                End If

            End With
        Next
        ' Called once, after every slot has been filled.
        show_counters()

    End Sub
End Module
