' Builds and manages an options dialog in which one checkbox per optional component shows whether
' detection found that component, and whether the user may ask for it to be searched for or
' installed. Get_Options_Load computes per-component *_change_possible flags from
' FoundationTypeInp and the Foundation_is_* flags. It then runs Set_Standard_Values,
' Set_Standard_Values_Other_Additions and Set_Standard_Values_ServerAdditions, which reset each
' box, its status label and its tooltips from the shared *_is_installed flags. Three master boxes
' (Do_not_ignore_any, Check_for_Other_Addition, Check_for_ServerAddition) save their group's
' checked states into OLD_ fields when checked, force every changeable box on and lock it, and
' restore the saved states when unchecked; because setting Checked in code raises CheckedChanged,
' these handlers cascade into one another. The OK and Cancel handlers record the choice in the
' shared JaClicked and NeinClicked flags, and two timers blink warning labels.
Partial Public Class Get_Check_Options1

    ''' <summary>
    ''' Runs each time OK_Button is pressed. It records acceptance in the shared JaClicked and
    ''' NeinClicked pair, and sets DialogResult, which ends the modal loop if the form was opened
    ''' with ShowDialog.
    ''' </summary>
    Private Sub YES_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = DialogResult.OK
        JaClicked = True
        NeinClicked = False
        ' ProgressBar1's visibility tells the first press apart from later ones. The first press
        ' only reveals the bar, and a later press, once the bar is already showing, may record
        ' IE11 as installed.
        If ProgressBar1.Visible Then
            ' Sets the shared IE11_is_installed flag only when Check_for_IE11_CheckedChanged had
            ' set install_IE11 and the IE10 box was left unchecked. Because the Load passes are
            ' skipped once the screen is locked, this form's boxes are not redrawn from the new
            ' value.
            If install_IE11 = True And Check_for_IE10.Checked = False Then IE11_is_installed = True
        Else
            ProgressBar1.Visible = True
        End If
        ' Screen 1's choices are locked after Continue, so that a later Load keeps them.
        For Each Box As CheckBox In Component_Boxes().Values
            Box.Enabled = False
        Next
        Check_for_Other_Addition.Enabled = False
        Check_for_ServerAddition.Enabled = False
        ADD_LP.Enabled = False
        ' Disabling Do_not_ignore_any is the marker that Get_Options_Load tests before running its
        ' reset passes. Re-enabling it would let a later Load overwrite the locked choices.
        Do_not_ignore_any.Enabled = False
    End Sub

    ''' <summary>
    ''' Records refusal in the shared JaClicked and NeinClicked pair and closes the form without
    ''' touching the checkboxes. Load clears both flags again on the next showing.
    ''' </summary>
    Private Sub No_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CANCEL_Button.Click
        JaClicked = False
        NeinClicked = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes the fixed download address to Process.Start, which hands it to the shell's default
    ''' handler for such addresses.
    ''' </summary>
    Private Sub Linklabel_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Update_Link.Click
        System.Diagnostics.Process.Start("http://downloads.example/latest")
    End Sub

    ''' <summary>
    ''' Snapshot of each box's Checked state, taken by a master handler just before it forces its
    ''' group on. The unchecked branch of the same handler copies the snapshot back, but only into
    ''' boxes whose *_change_possible flag is True.
    ''' </summary>
    Private OLD_Check_for_IE10_Checked As Boolean
    Private OLD_Check_for_IE10_Enabled As Boolean
    Private OLD_Check_for_IE11_Checked As Boolean
    Private OLD_Check_for_RSAT_Checked As Boolean
    Private OLD_Check_for_ADLDS_Checked As Boolean
    Private OLD_Check_for_VPC_Checked As Boolean
    Private OLD_Check_for_WIF_Checked As Boolean
    Private OLD_Check_for_WUA_Checked As Boolean
    Private OLD_Check_for_Other_Addition_Checked As Boolean
    Private OLD_Check_for_SystemReadiness_Checked As Boolean
    Private OLD_Check_for_WinHelp_Checked As Boolean
    Private OLD_Check_for_LockDownManager_Checked As Boolean
    Private OLD_Check_for_EssConnector_Checked As Boolean
    Private OLD_Check_for_NTBackup_Checked As Boolean
    Private OLD_Check_for_BrowserChoice_Checked As Boolean
    Private OLD_Check_for_CameraCodec_Checked As Boolean
    Private OLD_Check_for_DirectAccess20_Checked As Boolean
    Private OLD_Check_for_WindowsActivation_Checked As Boolean
    Private OLD_Check_for_ClientBPA_Checked As Boolean
    Private OLD_Check_for_WinMan_Checked As Boolean
    Private OLD_Check_for_Server_Addition_Checked As Boolean
    Private OLD_Check_for_Server_Addition_Enabled As Boolean
    Private OLD_Check_for_ADFS_Checked As Boolean
    Private OLD_Check_for_MediaServer_Checked As Boolean
    Private OLD_Check_for_ServerBPA_Checked As Boolean

    ''' <summary>
    ''' Whether the user may toggle a component's box when that component was not found. All start
    ''' False. Get_Options_Load assigns most of them, and Set_Standard_Values_Other_Additions clears
    ''' SystemReadiness and WinMan on a DVD image.
    ''' </summary>
    Private IE11_change_possible As Boolean = False
    Private RSAT_change_possible As Boolean = False
    Private ADLDS_change_possible As Boolean = False
    Private VPC_change_possible As Boolean = False
    Private WIF_change_possible As Boolean = False
    Private WUA_change_possible As Boolean = False
    Private Other_Addition_change_possible As Boolean = False
    Private SystemReadiness_change_possible As Boolean = False
    Private WinHelp_change_possible As Boolean = False
    Private LockDownManager_change_possible As Boolean = False
    Private EssConnector_change_possible As Boolean = False
    Private NTBackup_change_possible As Boolean = False
    Private BrowserChoice_change_possible As Boolean = False
    Private CameraCodec_change_possible As Boolean = False
    Private DirectAccess20_change_possible As Boolean = False
    Private WindowsActivation_change_possible As Boolean = False
    Private ClientBPA_change_possible As Boolean = False
    Private WinMan_change_possible As Boolean = False
    Private Server_Addition_change_possible As Boolean = False
    Private ADFS_change_possible As Boolean = False
    Private MediaServer_change_possible As Boolean = False
    Private ServerBPA_change_possible As Boolean = False
    ''' <summary>
    ''' Set by Check_for_IE11_CheckedChanged on the DVD-image path when the user ticks IE11 while
    ''' IE11 is not installed. YES_Button_Click reads it to decide whether to set IE11_is_installed.
    ''' </summary>
    Private install_IE11 As Boolean = False

    ''' <summary>
    ''' Handles both directions of the master toggle. Checking it saves the main group, resets that
    ''' group from detection and then forces every changeable box on and locks it. Unchecking it
    ''' resets the group and puts the saved states back into the changeable boxes.
    ''' </summary>
    Private Sub Do_not_ignore_any_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Do_not_ignore_any.CheckedChanged

        If Do_not_ignore_any.Checked = True Then
            ' The snapshot must be taken before Set_Standard_Values runs, because that call
            ' overwrites every box's Checked state with the detection result.
            OLD_Check_for_IE10_Checked = Check_for_IE10.Checked
            OLD_Check_for_IE11_Checked = Check_for_IE11.Checked
            OLD_Check_for_RSAT_Checked = Check_for_RSAT.Checked
            OLD_Check_for_ADLDS_Checked = Check_for_ADLDS.Checked
            OLD_Check_for_VPC_Checked = Check_for_VPC.Checked
            OLD_Check_for_WIF_Checked = Check_for_WIF.Checked
            OLD_Check_for_WUA_Checked = Check_for_WUA.Checked
            OLD_Check_for_Other_Addition_Checked = Check_for_Other_Addition.Checked
            ' Saving the Server Additions master here means the cascade started by forcing it on
            ' can be undone when this master is unchecked.
            OLD_Check_for_Server_Addition_Checked = Check_for_ServerAddition.Checked


            ' The reset comes first, so boxes that are not changeable end up in their detection
            ' state rather than keeping whatever the user left. It also sets
            ' Check_for_Other_Addition to False, which raises Other_Addition_click and restores
            ' that group's own snapshot.
            Call Set_Standard_Values()

            ' IE10 is forced without a change-possible test, unlike the boxes below. Its restore
            ' in the Else branch is likewise unconditional.
            Check_for_IE10.Enabled = False
            Check_for_IE10.Checked = True

            ' Setting Check_for_IE11.Checked raises Check_for_IE11_CheckedChanged. That handler
            ' updates ADD_LP visibility and then exits early, because Do_not_ignore_any is now
            ' checked.
            If IE11_change_possible = True Then
                Check_for_IE11.Enabled = False
                Check_for_IE11.Checked = True
            End If


            If RSAT_change_possible = True Then
                Check_for_RSAT.Enabled = False
                Check_for_RSAT.Checked = True
            End If
            If ADLDS_change_possible = True Then
                Check_for_ADLDS.Enabled = False
                Check_for_ADLDS.Checked = True
            End If
            If VPC_change_possible = True Then
                Check_for_VPC.Enabled = False
                Check_for_VPC.Checked = True
            End If
            If WIF_change_possible = True Then
                Check_for_WIF.Enabled = False
                Check_for_WIF.Checked = True
            End If
            If WUA_change_possible = True Then
                Check_for_WUA.Enabled = False
                Check_for_WUA.Checked = True
            End If
            ' Forcing this master on raises Other_Addition_click, which saves and forces the
            ' eleven other-addition boxes in turn. One tick here therefore locks two groups.
            If Other_Addition_change_possible = True Then
                Check_for_Other_Addition.Enabled = False
                Check_for_Other_Addition.Checked = True
            End If
            ' Forcing this master on raises Server_Addition_click, which saves and forces ADFS,
            ' MediaServer and ServerBPA in the same way.
            If Server_Addition_change_possible = True Then
                Check_for_ServerAddition.Enabled = False
                Check_for_ServerAddition.Checked = True
            End If


        Else
            ' Worked case: WIF not found, WIF_change_possible True, user had ticked WIF. The
            ' snapshot holds True, and checking the master locks WIF on. Unchecking runs this
            ' reset, which sets WIF to False and enables it, and then the line below restores
            ' True.
            Call Set_Standard_Values()

            ' Restores IE10 whatever IE11_change_possible holds, which mirrors the unconditional
            ' force in the checked branch.
            Check_for_IE10.Checked = OLD_Check_for_IE10_Checked
            If IE11_change_possible = True Then
                Check_for_IE11.Checked = OLD_Check_for_IE11_Checked
            End If
            If RSAT_change_possible = True Then Check_for_RSAT.Checked = OLD_Check_for_RSAT_Checked
            If ADLDS_change_possible = True Then Check_for_ADLDS.Checked = OLD_Check_for_ADLDS_Checked
            If VPC_change_possible = True Then Check_for_VPC.Checked = OLD_Check_for_VPC_Checked
            If WIF_change_possible = True Then Check_for_WIF.Checked = OLD_Check_for_WIF_Checked
            If WUA_change_possible = True Then Check_for_WUA.Checked = OLD_Check_for_WUA_Checked
            ' Restoring the master to its saved value raises Other_Addition_click again if the
            ' value changes. That call either re-forces or restores the other-additions group to
            ' match.
            If Other_Addition_change_possible = True Then Check_for_Other_Addition.Checked = OLD_Check_for_Other_Addition_Checked
            If Server_Addition_change_possible = True Then Check_for_ServerAddition.Checked = OLD_Check_for_Server_Addition_Checked

        End If

    End Sub

    ''' <summary>
    ''' Same save, force and restore pattern as Do_not_ignore_any_click, applied to the eleven
    ''' other-addition boxes. It is also raised indirectly whenever Set_Standard_Values or a master
    ''' handler assigns Check_for_Other_Addition.Checked.
    ''' </summary>
    Private Sub Other_Addition_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_for_Other_Addition.CheckedChanged

        If Check_for_Other_Addition.Checked = True Then
            ' The snapshot precedes Set_Standard_Values_Other_Additions, which overwrites every
            ' box in this group.
            OLD_Check_for_SystemReadiness_Checked = Check_for_SystemReadiness.Checked
            OLD_Check_for_WinHelp_Checked = Check_for_WinHelp.Checked
            OLD_Check_for_LockDownManager_Checked = Check_for_LockDownManager.Checked
            OLD_Check_for_EssConnector_Checked = Check_for_EssConnector.Checked
            OLD_Check_for_NTBackup_Checked = Check_for_NTBackup.Checked
            OLD_Check_for_BrowserChoice_Checked = Check_for_BrowserChoice.Checked
            OLD_Check_for_CameraCodec_Checked = Check_for_CameraCodec.Checked
            OLD_Check_for_DirectAccess20_Checked = Check_for_DirectAccess20.Checked
            OLD_Check_for_WindowsActivation_Checked = Check_for_WindowsActivation.Checked
            OLD_Check_for_ClientBPA_Checked = Check_for_ClientBPA.Checked
            OLD_Check_for_WinMan_Checked = Check_for_WinMan.Checked

            ' On a DVD image this reset clears SystemReadiness_change_possible and
            ' WinMan_change_possible. Those two boxes therefore stay unchecked and disabled
            ' instead of being forced on below.
            Call Set_Standard_Values_Other_Additions()

            If SystemReadiness_change_possible = True Then
                Check_for_SystemReadiness.Enabled = False
                Check_for_SystemReadiness.Checked = True
            End If
            If WinHelp_change_possible = True Then
                Check_for_WinHelp.Enabled = False
                Check_for_WinHelp.Checked = True
            End If
            If LockDownManager_change_possible = True Then
                Check_for_LockDownManager.Enabled = False
                Check_for_LockDownManager.Checked = True
            End If
            If EssConnector_change_possible = True Then
                Check_for_EssConnector.Enabled = False
                Check_for_EssConnector.Checked = True
            End If
            If NTBackup_change_possible = True Then
                Check_for_NTBackup.Enabled = False
                Check_for_NTBackup.Checked = True
            End If
            If BrowserChoice_change_possible = True Then
                Check_for_BrowserChoice.Enabled = False
                Check_for_BrowserChoice.Checked = True
            End If
            If CameraCodec_change_possible = True Then
                Check_for_CameraCodec.Enabled = False
                Check_for_CameraCodec.Checked = True
            End If

            If DirectAccess20_change_possible = True Then
                Check_for_DirectAccess20.Enabled = False
                Check_for_DirectAccess20.Checked = True
            End If

            If WindowsActivation_change_possible = True Then
                Check_for_WindowsActivation.Enabled = False
                Check_for_WindowsActivation.Checked = True
            End If
            If ClientBPA_change_possible = True Then
                Check_for_ClientBPA.Enabled = False
                Check_for_ClientBPA.Checked = True
            End If
            If WinMan_change_possible = True Then
                Check_for_WinMan.Enabled = False
                Check_for_WinMan.Checked = True
            End If

        Else
            ' Resets the group from detection, then restores the saved values only where the user
            ' may change the box. Boxes that are not changeable keep their reset state.
            Call Set_Standard_Values_Other_Additions()

            If SystemReadiness_change_possible = True Then Check_for_SystemReadiness.Checked = OLD_Check_for_SystemReadiness_Checked
            If WinHelp_change_possible = True Then Check_for_WinHelp.Checked = OLD_Check_for_WinHelp_Checked
            If LockDownManager_change_possible = True Then Check_for_LockDownManager.Checked = OLD_Check_for_LockDownManager_Checked
            If EssConnector_change_possible = True Then Check_for_EssConnector.Checked = OLD_Check_for_EssConnector_Checked
            If NTBackup_change_possible = True Then Check_for_NTBackup.Checked = OLD_Check_for_NTBackup_Checked
            If BrowserChoice_change_possible = True Then Check_for_BrowserChoice.Checked = OLD_Check_for_BrowserChoice_Checked
            If CameraCodec_change_possible = True Then Check_for_CameraCodec.Checked = OLD_Check_for_CameraCodec_Checked
            If DirectAccess20_change_possible = True Then Check_for_DirectAccess20.Checked = OLD_Check_for_DirectAccess20_Checked

            If WindowsActivation_change_possible = True Then Check_for_WindowsActivation.Checked = OLD_Check_for_WindowsActivation_Checked
            If ClientBPA_change_possible = True Then Check_for_ClientBPA.Checked = OLD_Check_for_ClientBPA_Checked
            If WinMan_change_possible = True Then Check_for_WinMan.Checked = OLD_Check_for_WinMan_Checked

        End If

    End Sub


    ''' <summary>
    ''' Save, force and restore for the three server-addition boxes. It is raised both by user
    ''' clicks and by the code assignments to Check_for_ServerAddition.Checked in
    ''' Set_Standard_Values and Do_not_ignore_any_click.
    ''' </summary>
    Private Sub Server_Addition_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_for_ServerAddition.CheckedChanged

        If Check_for_ServerAddition.Checked = True Then
            OLD_Check_for_ADFS_Checked = Check_for_ADFS.Checked
            OLD_Check_for_MediaServer_Checked = Check_for_MediaServer.Checked
            OLD_Check_for_ServerBPA_Checked = Check_for_ServerBPA.Checked

            ' The reset must come before the forcing loop, or boxes that are not changeable could
            ' keep a state forced earlier.
            Call Set_Standard_Values_ServerAdditions()

            If ADFS_change_possible = True Then
                Check_for_ADFS.Enabled = False
                Check_for_ADFS.Checked = True
            End If
            If MediaServer_change_possible = True Then
                Check_for_MediaServer.Enabled = False
                Check_for_MediaServer.Checked = True
            End If
            If ServerBPA_change_possible = True Then
                Check_for_ServerBPA.Enabled = False
                Check_for_ServerBPA.Checked = True
            End If


        Else
            ' Reset first, then put back the snapshot for each changeable box. With
            ' ADFS_change_possible False, the ADFS box stays in its detection state.
            Call Set_Standard_Values_ServerAdditions()

            If ADFS_change_possible = True Then Check_for_ADFS.Checked = OLD_Check_for_ADFS_Checked
            If MediaServer_change_possible = True Then Check_for_MediaServer.Checked = OLD_Check_for_MediaServer_Checked
            If ServerBPA_change_possible = True Then Check_for_ServerBPA.Checked = OLD_Check_for_ServerBPA_Checked
        End If

    End Sub


    ''' <summary>
    ''' For each of ADFS, MediaServer and ServerBPA, a found component is locked checked with
    ''' "found". A missing one is unchecked, labelled "not found" in red, and enabled only when its
    ''' *_change_possible flag is True. It is called from Load and at the start of both branches of
    ''' Server_Addition_click.
    ''' </summary>
    Private Sub Set_Standard_Values_ServerAdditions()
        ' ################ Server Additions mit Einstellung und Text ###########################################

        If ADFS_is_installed = True Then
            Check_for_ADFS.Checked = True
            Check_for_ADFS.Enabled = False
            ADFS_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_ADFS, "ADFS 2.1 found!" & vbCrLf &
                                   "You cannot uncheck this box!")
        Else
            ADFS_TEXT.ForeColor = Color.Red
            Check_for_ADFS.Checked = False
            ADFS_TEXT.Text = "not found"
            If ADFS_change_possible = False Then
                Check_for_ADFS.Enabled = False
                Me.ToolTip1.SetToolTip(Check_For_ADFS, "Doesn't apply!" & vbCrLf &
                                       "Foundation does not support ADFS 2.1. You cannot check this box!")
            Else
                Check_for_ADFS.Enabled = True
                Me.ToolTip1.SetToolTip(Check_For_ADFS, "ADFS 2.1 not found!" & vbCrLf &
                                       "If this box is unchecked, ADFS 2.1 updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will search for missing ADFS 2.1 updates!")
            End If
        End If
        ' The label gets a copy of the box's tooltip, so this copy must follow every SetToolTip
        ' call on the box above it.
        Me.ToolTip1.SetToolTip(ADFS_TEXT, Me.ToolTip1.GetToolTip(Check_For_ADFS))

        If MediaServer_is_installed = True Then
            Check_for_MediaServer.Checked = True
            Check_for_MediaServer.Enabled = False
            MediaServer_TEXT.Text = "found"
        Else
            MediaServer_TEXT.ForeColor = Color.Red
            Check_for_MediaServer.Checked = False
            MediaServer_TEXT.Text = "not found"
            If MediaServer_change_possible = False Then
                Check_for_MediaServer.Enabled = False
                Me.ToolTip1.SetToolTip(Check_For_MediaServer, "Doesn't apply!" & vbCrLf &
                                               "Foundation does not support Media Server. You cannot check this box!")
            Else
                Check_for_MediaServer.Enabled = True
                Me.ToolTip1.SetToolTip(Check_For_MediaServer, "Media Server not found!" & vbCrLf &
                                               "If this box is unchecked, Media Server updates will be treated as removable!" & vbCrLf &
                                               "If you check this box, BRITENIX will search for missing Media Server updates!")
            End If
        End If
        Me.ToolTip1.SetToolTip(MediaServer_TEXT, Me.ToolTip1.GetToolTip(Check_For_MediaServer))


        If ServerBPA_is_installed = True Then
            Check_for_ServerBPA.Checked = True
            Check_for_ServerBPA.Enabled = False
            ServerBPA_TEXT.Text = "found"
            ' The tooltip starts with a fixed line. ServerBPA_Txt is appended after a blank line
            ' only when it is not empty.
            Dim txt As String = "ServerBPA found! "
            If ServerBPA_Txt <> "" Then txt += vbCrLf & vbCrLf & ServerBPA_Txt
            Me.ToolTip1.SetToolTip(Check_For_ServerBPA, txt)

        Else
            ServerBPA_TEXT.ForeColor = Color.Red
            Check_for_ServerBPA.Checked = False
            ServerBPA_TEXT.Text = "not found"
            If ServerBPA_change_possible = False Then
                Check_for_ServerBPA.Enabled = False
                Me.ToolTip1.SetToolTip(Check_For_ServerBPA, "Doesn't apply!" & vbCrLf &
                                       "Foundation does not support ServerBPA. You cannot check this box!")
            Else
                Check_for_ServerBPA.Enabled = True
                Me.ToolTip1.SetToolTip(Check_For_ServerBPA, "ServerBPA not found!" & vbCrLf &
                                       "If this box is unchecked, ServerBPA updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will search for missing ServerBPA updates!")
            End If
        End If
        ' Copied after both branches so that the label shows whichever tooltip the box received.
        Me.ToolTip1.SetToolTip(ServerBPA_TEXT, Me.ToolTip1.GetToolTip(Check_For_ServerBPA))

        ' ################ Server Additions mit Einstellung und Text ###########################################
    End Sub

    ''' <summary>
    ''' Resets the eleven other-addition boxes from their *_is_installed flags. Applicability is
    ''' decided per box: some boxes test Foundation_is_* or FoundationTypeInp directly,
    ''' DirectAccess20 uses its change-possible flag, and SystemReadiness and WinMan are always
    ''' enabled when missing but can then be overridden for a DVD image.
    ''' </summary>
    Private Sub Set_Standard_Values_Other_Additions()
        ' ################ Other Additions mit Einstellung und Text ###########################################

        If SystemReadiness_is_installed = True Then
            Check_for_SystemReadiness.Checked = True
            Check_for_SystemReadiness.Enabled = False
            SystemReadiness_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_SystemReadiness, "SystemReadiness found!" & vbCrLf &
                                   "You can not uncheck this box!")
        Else
            SystemReadiness_TEXT.ForeColor = Color.Red
            SystemReadiness_TEXT.Text = "not found"
            Check_for_SystemReadiness.Checked = False
            Check_for_SystemReadiness.Enabled = True
            Me.ToolTip1.SetToolTip(Check_For_SystemReadiness, "SystemReadiness not found!" & vbCrLf &
                                   "If this box is unchecked, SystemReadiness updates will be treated as removable!" & vbCrLf &
                                   "If you check this box, BRITENIX will search for missing SystemReadiness updates!")
        End If

        ' The DVD override runs after detection, so it wins even when SystemReadiness was found.
        ' It also clears SystemReadiness_change_possible, which makes the master handlers skip
        ' this box; Load sets the flag True again on a non-PE foundation before its final pass,
        ' where this override clears it once more.
        If DVD_Image = True Then
            SystemReadiness_change_possible = False
            Check_for_SystemReadiness.Enabled = False
            Check_for_SystemReadiness.Checked = False
            SystemReadiness_TEXT.Text = "prohibited"
            SystemReadiness_TEXT.ForeColor = Color.Red
            If SystemReadiness_is_installed = True Then
                Me.ToolTip1.SetToolTip(Check_For_SystemReadiness, "SystemReadiness found!" & vbCrLf &
                    "But prohibited for DVD image!")
            Else
                Me.ToolTip1.SetToolTip(Check_For_SystemReadiness, "SystemReadiness not found!" & vbCrLf &
                    "And prohibited for DVD image!")
            End If
        End If

        ' This copy comes after the DVD override, so the label carries the "prohibited" tooltip
        ' when that override applied.
        Me.ToolTip1.SetToolTip(SystemReadiness_TEXT, Me.ToolTip1.GetToolTip(Check_For_SystemReadiness))

        If WinHelp_is_installed = True Then
            Check_for_WinHelp.Checked = True
            Check_for_WinHelp.Enabled = False
            WinHelp_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_WinHelp, "WinHelp found!" & vbCrLf &
                                   "You can not uncheck this box!")
        Else
            WinHelp_TEXT.ForeColor = Color.Red
            Check_for_WinHelp.Checked = False
            WinHelp_TEXT.Text = "not found"

            ' Tests the same three flags that Load uses for WinHelp_change_possible, so the box's
            ' Enabled state and the master handlers agree for WinHelp.
            If Foundation_is_Embedded Or Foundation_is_PE Or Foundation_is_arm Then
                Check_for_WinHelp.Enabled = False
                Me.ToolTip1.SetToolTip(Check_For_WinHelp, "Doesn't apply!" & vbCrLf &
                                   "You cannot check this box!")
            Else
                Check_for_WinHelp.Enabled = True
                Me.ToolTip1.SetToolTip(Check_For_WinHelp, "WinHelp not found!" & vbCrLf &
                                       "If this box is unchecked, WinHelp updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will search for missing WinHelp updates!")
            End If
        End If
        Me.ToolTip1.SetToolTip(WinHelp_TEXT, Me.ToolTip1.GetToolTip(Check_For_WinHelp))
        WinHelp_TEXT.Visible = True

        If LockDownManager_is_installed = True Then
            Check_for_LockDownManager.Checked = True
            Check_for_LockDownManager.Enabled = False
            LockDownManager_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_LockDownManager, "LockDownManager found!" & vbCrLf &
                                   "You can not uncheck this box!")
        Else
            LockDownManager_TEXT.ForeColor = Color.Red
            Check_for_LockDownManager.Checked = False
            ' This test (PE or arm) differs from the one Load uses for
            ' LockDownManager_change_possible (W2012core, Embedded or arm). The box's Enabled
            ' state and whether the masters force it can therefore differ by foundation.
            If Foundation_is_PE = True Or Foundation_is_arm Then
                Check_for_LockDownManager.Enabled = False
                LockDownManager_TEXT.Text = "not found"
                Me.ToolTip1.SetToolTip(Check_For_LockDownManager, "Doesn't apply!" & vbCrLf &
                                       "You cannot check this box!")
            Else
                Check_for_LockDownManager.Enabled = True
                LockDownManager_TEXT.Text = "not found"
                Me.ToolTip1.SetToolTip(Check_For_LockDownManager, "LockDownManager not found!" & vbCrLf &
                                       "If this box is unchecked, LockDownManager updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will search for missing LockDownManager updates!")
            End If
        End If
        Me.ToolTip1.SetToolTip(LockDownManager_TEXT, Me.ToolTip1.GetToolTip(Check_For_LockDownManager))
        LockDownManager_TEXT.Visible = True

        If EssConnector_is_installed = True Then
            Check_for_EssConnector.Checked = True
            Check_for_EssConnector.Enabled = False
            EssConnector_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_EssConnector, "2012R2 Esssentials Connector found!" & vbCrLf &
                                       "You can not uncheck this box!")
            ' Only the found branch makes the box visible. The label below is shown only when the
            ' box is visible, so a missing connector leaves the label in whatever visibility the
            ' designer gave it.
            Check_for_EssConnector.Visible = True

        Else
            EssConnector_TEXT.ForeColor = Color.Red
            Check_for_EssConnector.Checked = False
            EssConnector_TEXT.Text = "not found"
            ' Load's test for EssConnector_change_possible also includes Foundation_is_arm, so on
            ' arm the box can be enabled here while the masters do not force it.
            If Foundation_is_Embedded Or Foundation_is_PE Or FoundationTypeInp = W2012HyperV Then
                Check_for_EssConnector.Enabled = False
                Me.ToolTip1.SetToolTip(Check_For_EssConnector, "Doesn't apply!" & vbCrLf &
                                       "You cannot check this box!")
            Else
                Check_for_EssConnector.Enabled = True
                Me.ToolTip1.SetToolTip(Check_For_EssConnector, "2012R2 Esssentials Connector not found!" & vbCrLf &
                                       "If this box is unchecked, 2012R2 Esssentials Connector updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will search for missing 2012R2 Esssentials Connector updates!")
            End If
        End If
        Me.ToolTip1.SetToolTip(EssConnector_TEXT, Me.ToolTip1.GetToolTip(Check_For_EssConnector))
        If Check_for_EssConnector.Visible=true Then EssConnector_TEXT.Visible = True

        If NTBackup_is_installed = True Then
            Check_for_NTBackup.Checked = True
            Check_for_NTBackup.Enabled = False
            NTBackup_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_NTBackup, "NTBackup found!" & vbCrLf &
                                   "You can not uncheck this box!")
        Else
            NTBackup_TEXT.ForeColor = Color.Red
            Check_for_NTBackup.Checked = False
            NTBackup_TEXT.Text = "not found"
            ' Load's NTBackup_change_possible test adds Foundation_is_arm to these two flags.
            If Foundation_is_Embedded Or Foundation_is_PE Then
                Check_for_NTBackup.Enabled = False
                Me.ToolTip1.SetToolTip(Check_For_NTBackup, "Doesn't apply!" & vbCrLf &
                                       "You cannot check this box!")
            Else
                Check_for_NTBackup.Enabled = True
                Me.ToolTip1.SetToolTip(Check_For_NTBackup, "NTBackup not found!" & vbCrLf &
                                       "If this box is unchecked, NTBackupupdates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will search for missing NTBackup updates!")
            End If
        End If
        Me.ToolTip1.SetToolTip(NTBackup_TEXT, Me.ToolTip1.GetToolTip(Check_For_NTBackup))

        If BrowserChoice_is_installed = True Then
            Check_for_BrowserChoice.Checked = True
            Check_for_BrowserChoice.Enabled = False
            BrowserChoice_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_BrowserChoice, "BrowserChoice found!" & vbCrLf &
                               "You can not uncheck this box!")
        Else
            BrowserChoice_TEXT.ForeColor = Color.Red
            Check_for_BrowserChoice.Checked = False
            BrowserChoice_TEXT.Text = "not found"
            ' BrowserChoice_change_possible comes from the Select Case in Load rather than from
            ' these flags, so the two decisions are made separately.
            If Foundation_is_Embedded Or Foundation_is_Server Or Foundation_is_PE Or Foundation_is_arm Then
                Check_for_BrowserChoice.Enabled = False
                Me.ToolTip1.SetToolTip(Check_For_BrowserChoice, "Doesn't apply!" & vbCrLf &
                                   "You cannot check this box!")
            Else
                Check_for_BrowserChoice.Enabled = True
                Me.ToolTip1.SetToolTip(Check_For_BrowserChoice, "BrowserChoice not found!" & vbCrLf &
                                       "If this box is unchecked, BrowserChoice updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will search for missing BrowserChoice updates!" & vbCrLf &
                                       "WARNING: This update can not be removed!")
            End If
        End If
        Me.ToolTip1.SetToolTip(BrowserChoice_TEXT, Me.ToolTip1.GetToolTip(Check_For_BrowserChoice))
        BrowserChoice_TEXT.Visible = True

        If WindowsActivation_is_installed = True Then
            Check_for_WindowsActivation.Checked = True
            Check_for_WindowsActivation.Enabled = False
            WindowsActivation_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_WindowsActivation, "WindowsActivation found!" & vbCrLf &
                                   "You can not uncheck this box!")
        Else
            WindowsActivation_TEXT.ForeColor = Color.Red
            Check_for_WindowsActivation.Checked = False
            WindowsActivation_TEXT.Text = "not found"
            ' Load's WindowsActivation_change_possible test uses Foundation_is_arm where this one
            ' uses Foundation_is_PE.
            If FoundationTypeInp = W2012core Or Foundation_is_Embedded Or Foundation_is_PE Then
                Check_for_WindowsActivation.Enabled = False
                Me.ToolTip1.SetToolTip(Check_For_WindowsActivation, "Doesn't apply!" & vbCrLf &
                                       "You cannot check this box!")
            Else
                Check_for_WindowsActivation.Enabled = True
                Me.ToolTip1.SetToolTip(Check_For_WindowsActivation, "WindowsActivationnot found!" & vbCrLf &
                                       "If this box is unchecked, WindowsActivation updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will search for missing WindowsActivation updates!")
            End If
        End If
        Me.ToolTip1.SetToolTip(WindowsActivation_TEXT, Me.ToolTip1.GetToolTip(Check_For_WindowsActivation))

        If ClientBPA_is_installed = True Then
            Check_for_ClientBPA.Checked = True
            Check_for_ClientBPA.Enabled = False
            ClientBPA_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_ClientBPA, "ClientBPA found!" & vbCrLf &
                                   "You can not uncheck this box!")
        Else
            ClientBPA_TEXT.ForeColor = Color.Red
            Check_for_ClientBPA.Checked = False
            ClientBPA_TEXT.Text = "not found"
            ' Matches Load, which sets ClientBPA_change_possible True only for W8x64.
            If FoundationTypeInp <> W8x64 Then
                Check_for_ClientBPA.Enabled = False
                Me.ToolTip1.SetToolTip(Check_For_ClientBPA, "Doesn't apply!" & vbCrLf &
                                       "You cannot check this box!")
            Else
                Check_for_ClientBPA.Enabled = True
                Me.ToolTip1.SetToolTip(Check_For_ClientBPA, "ClientBPA not found!" & vbCrLf &
                                       "If this box is unchecked, ClientBPA updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will search for missing ClientBPA updates!")
            End If
        End If
        Me.ToolTip1.SetToolTip(ClientBPA_TEXT, Me.ToolTip1.GetToolTip(Check_For_ClientBPA))


        If WinMan_is_installed = True Then
            Check_for_WinMan.Checked = True
            Check_for_WinMan.Enabled = False
            WinMan_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_WinMan, "Management Framework preview found!" & vbCrLf &
                                   "You can not uncheck this box!")
        Else
            WinMan_TEXT.ForeColor = Color.Red
            Check_for_WinMan.Checked = False
            ' A missing WinMan is always enabled here. Only the DVD override below can disable it.
            Check_for_WinMan.Enabled = True
            WinMan_TEXT.Text = "not found"
            Me.ToolTip1.SetToolTip(Check_For_WinMan, "Management Framework preview not found!" & vbCrLf &
                                   "If this box is unchecked, Management Framework updates will be treated as removable!" & vbCrLf &
                                   "If you check this box, BRITENIX will search for missing Management Framework updates!")
        End If

        ' Like the SystemReadiness override, this one wins over detection and clears
        ' WinMan_change_possible. Load recomputes that flag from the foundation type before its
        ' final pass, and this override then clears it again.
        If DVD_Image = True Then
            WinMan_change_possible = False
            Check_for_WinMan.Enabled = False
            Check_for_WinMan.Checked = False
            WinMan_TEXT.Text = "prohibited"
            WinMan_TEXT.ForeColor = Color.Red
            If WinMan_is_installed = True Then
                Me.ToolTip1.SetToolTip(Check_For_WinMan, "WinMan found!" & vbCrLf &
                    "But prohibited for DVD image!")
            Else
                Me.ToolTip1.SetToolTip(Check_For_WinMan, "WinMan not found!" & vbCrLf &
                    "And prohibited for DVD image!")
            End If
        End If

        Me.ToolTip1.SetToolTip(WinMan_TEXT, Me.ToolTip1.GetToolTip(Check_For_WinMan))

        If CameraCodec_is_installed = True Then
            Check_for_CameraCodec.Checked = True
            Check_for_CameraCodec.Enabled = False
            CameraCodec_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_CameraCodec, "Microsoft Camera Codec found!" & vbCrLf &
                                   "You can not uncheck this box!")
        Else
            CameraCodec_TEXT.ForeColor = Color.Red
            Check_for_CameraCodec.Checked = False
            CameraCodec_TEXT.Text = "not found"
            ' Load enables CameraCodec_change_possible for W8x64, W8x86 or Foundation_is_arm,
            ' whereas this test names W8arm.
            If Not (FoundationTypeInp = W8x64 Or FoundationTypeInp = W8x86 Or FoundationTypeInp = W8arm) Then
                Check_for_CameraCodec.Enabled = False
                Me.ToolTip1.SetToolTip(Check_For_CameraCodec, "Doesn't apply!" & vbCrLf &
                                       "You cannot check this box!")
            Else
                Check_for_CameraCodec.Enabled = True
                Me.ToolTip1.SetToolTip(Check_For_CameraCodec, "Microsoft Camera Codec not found!" & vbCrLf &
                                       "If this box is unchecked, Microsoft Camera Codec updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will search for missing Microsoft Camera Codec updates!")
            End If
        End If
        Me.ToolTip1.SetToolTip(CameraCodec_TEXT, Me.ToolTip1.GetToolTip(Check_For_CameraCodec))
        CameraCodec_TEXT.Visible = True

        If DirectAccess20_is_installed = True Then
            Check_for_DirectAccess20.Checked = True
            Check_for_DirectAccess20.Enabled = False
            DirectAccess20_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_DirectAccess20, "Direct Access 2.0 found!" & vbCrLf &
                                   "You can not uncheck this box!")
        Else
            DirectAccess20_TEXT.ForeColor = Color.Red
            Check_for_DirectAccess20.Checked = False
            DirectAccess20_TEXT.Text = "not found"
            ' Uses the flag rather than foundation tests. On Load's first pass the flag is still
            ' False, which disables the box; the final pass enables it where Load set it True.
            If DirectAccess20_change_possible = True Then
                Check_for_DirectAccess20.Enabled = True
                Me.ToolTip1.SetToolTip(Check_For_DirectAccess20, "Direct Access 2.0 not found!" & vbCrLf &
                                       "If this box is unchecked, Direct Access 2.0 updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will search for missing Direct Access 2.0 updates!")
            Else
                Check_for_DirectAccess20.Enabled = False
                Me.ToolTip1.SetToolTip(Check_For_DirectAccess20, "Doesn't apply!" & vbCrLf &
                                       "You cannot check this box!")
            End If
        End If
        Me.ToolTip1.SetToolTip(DirectAccess20_TEXT, Me.ToolTip1.GetToolTip(Check_For_DirectAccess20))

        ' ################ Other Additions mit Einstellung und Text ###########################################

    End Sub

    ''' <summary>
    ''' Resets the main group from detection: IE10, IE11, RSAT, ADLDS, WIF, WUA and the two master
    ''' boxes. It is called from Load and from both branches of Do_not_ignore_any_click. Any Checked
    ''' value it changes raises that box's CheckedChanged handler.
    ''' </summary>
    Private Sub Set_Standard_Values()

        ' ################ Updates mit Einstellung und Text ###########################################
        If IE11_is_installed = True Then
            ' The IE10 box works the opposite way to the others. When IE11 is present, IE10
            ' becomes optional and starts unchecked; when IE11 is absent, IE10 is locked checked.
            Me.ToolTip1.SetToolTip(Check_For_IE10, "IE11 found!" & vbCrLf &
                                   "If this box is unchecked, IE10 updates will be treated as removable!" & vbCrLf &
                                   "If you check this box, BRITENIX will search for missing IE11 updates!")
            Check_for_IE10.Checked = False
            Check_for_IE10.Enabled = True
            ' Example: IE11 found but no IE10 packs gives an unchecked, enabled IE10 box with a
            ' red "no IE10 packs found" label.
            If IE10_is_installed = True Then
                IE10_TEXT.Text = "IE10 packs found"
            Else
                IE10_TEXT.Text = "no IE10 packs found"
                IE10_TEXT.ForeColor = Color.Red
            End If
        Else
            Me.ToolTip1.SetToolTip(Check_For_IE10, "IE11 not found. You cannot uncheck this.")
            Check_for_IE10.Checked = True
            Check_for_IE10.Enabled = False
            IE10_TEXT.Text = "IE11 not found"
        End If
        Me.ToolTip1.SetToolTip(IE10_TEXT, Me.ToolTip1.GetToolTip(Check_For_IE10))
        IE10_TEXT.Visible = True

        If IE11_is_installed = True Then
            Check_for_IE11.Checked = True
            Check_for_IE11.Enabled = False
            IE11_TEXT.Text = "IE11 found"
            Me.ToolTip1.SetToolTip(Check_for_IE11, IE11_TEXT.Text & ". You cannot uncheck this box!")
        Else
            IE11_TEXT.ForeColor = Color.Red

            IE11_TEXT.Text = "IE11 not found"
            ' IE11 applicability is decided here from foundation tests, not from
            ' IE11_change_possible. That flag only steers the master handlers.
            If FoundationTypeInp = W2012core Or FoundationTypeInp = W7Ex86I Or FoundationTypeInp = W7Ex64I Or Foundation_is_PE Then
                Me.ToolTip1.SetToolTip(Check_for_IE11, "IE11 cannot be installed!" & vbCrLf &
                                       "You cannot check this box!")
                Check_for_IE11.Checked = False
                Check_for_IE11.Enabled = False
            Else
                Me.ToolTip1.SetToolTip(Check_for_IE11, "IE11 not found!" & vbCrLf &
                                       "If this box is unchecked, IE11 updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will install IE11 and search for missing IE11 updates!")
                Check_for_IE11.Checked = False
                Check_for_IE11.Enabled = True
            End If
        End If
        Me.ToolTip1.SetToolTip(IE11_TEXT, Me.ToolTip1.GetToolTip(Check_For_IE11))

        ' A server foundation counts as having RSAT. The box is locked checked with "Foundation is
        ' Server" whatever RSAT_is_installed says.
        If RSAT_is_installed = True Or Foundation_is_Server = True Then
            Check_for_RSAT.Checked = True
            Check_for_RSAT.Enabled = False
            If Foundation_is_Server = True Then
                RSAT_TEXT.Text = "Foundation is Server"
                Me.ToolTip1.SetToolTip(Check_for_RSAT, "RSAT packages are also normal server packages!" & vbCrLf &
                                       "You cannot uncheck this box!")
            Else
                RSAT_TEXT.Text = "found"
                Me.ToolTip1.SetToolTip(Check_For_RSAT, "RSAT found. You cannot uncheck this box!")
            End If
        Else
            RSAT_TEXT.ForeColor = Color.Red
            RSAT_TEXT.Text = "not found"
            If Foundation_is_Embedded Or Foundation_is_PE Or Foundation_is_arm Then
                Me.ToolTip1.SetToolTip(Check_For_RSAT, "RSAT cannot be installed on this foundation!" & vbCrLf &
                                       "You cannot check this box!")
                Check_for_RSAT.Checked = False
                Check_for_RSAT.Enabled = False
            Else
                Me.ToolTip1.SetToolTip(Check_For_RSAT, "RSAT not found!" & vbCrLf &
                                       "If this box is unchecked, RSAT updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will install RSAT and search for missing RSAT updates!")
                Check_for_RSAT.Checked = False
                Check_for_RSAT.Enabled = True
            End If
        End If
        Me.ToolTip1.SetToolTip(RSAT_TEXT, Me.ToolTip1.GetToolTip(Check_For_RSAT))
        RSAT_TEXT.Visible = True

        If ADLDS_is_installed = True Then
            Check_for_ADLDS.Checked = True
            Check_for_ADLDS.Enabled = False
            ADLDS_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_ADLDS, "AD LDS found. You cannot uncheck this box!")
        Else
            ADLDS_TEXT.ForeColor = Color.Red
            ADLDS_TEXT.Text = "not found"
            If ADLDS_change_possible = False Then
                Me.ToolTip1.SetToolTip(Check_For_ADLDS, "AD LDS cannot be installed on this foundation!" & vbCrLf &
                                       "You cannot check this box!")
                Check_for_ADLDS.Checked = False
                Check_for_ADLDS.Enabled = False
            Else
                Me.ToolTip1.SetToolTip(Check_For_ADLDS, "AD LDS not found!" & vbCrLf &
                                       "If this box is unchecked, AD LDS updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will install AD LDS and search for missing AD LDS updates!")
                Check_for_ADLDS.Checked = False
                Check_for_ADLDS.Enabled = True
            End If
        End If
        Me.ToolTip1.SetToolTip(ADLDS_TEXT, Me.ToolTip1.GetToolTip(Check_For_ADLDS))

        If WIF_is_installed = True Then
            Check_for_WIF.Enabled = False
            Check_for_WIF.Checked = True
            WIF_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_WIF, "WIF found. You cannot uncheck this box!")
        Else
            WIF_TEXT.ForeColor = Color.Red
            WIF_TEXT.Text = "not found"
            If WIF_change_possible = False Then
                Me.ToolTip1.SetToolTip(Check_For_WIF, "WIF cannot be installed on this foundation!" & vbCrLf &
                                       "You cannot check this box!")
                Check_for_WIF.Checked = False
                Check_for_WIF.Enabled = False
            Else
                Me.ToolTip1.SetToolTip(Check_For_WIF, "WIF not found!" & vbCrLf &
                                       "If this box is unchecked, WIF updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will install WIF and search for missing WIF updates!")
                Check_for_WIF.Checked = False
                Check_for_WIF.Enabled = True
            End If
        End If
        Me.ToolTip1.SetToolTip(WIF_TEXT, Me.ToolTip1.GetToolTip(Check_For_WIF))

        If WUA_is_installed = True Then
            Check_for_WUA.Enabled = False
            Check_for_WUA.Checked = True
            WUA_TEXT.Text = "found"
            Me.ToolTip1.SetToolTip(Check_For_WUA, "WUA found. You cannot uncheck this box!")
        Else
            WUA_TEXT.ForeColor = Color.Red
            WUA_TEXT.Text = "not found"
            If WUA_change_possible = False Then
                Me.ToolTip1.SetToolTip(Check_For_WUA, "WUA cannot be installed on this foundation!" & vbCrLf &
                                       "You cannot check this box!")
                Check_for_WUA.Checked = False
                Check_for_WUA.Enabled = False
            Else
                Me.ToolTip1.SetToolTip(Check_For_WUA, "WUA not found!" & vbCrLf &
                                       "If this box is unchecked, WUA updates will be treated as removable!" & vbCrLf &
                                       "If you check this box, BRITENIX will install WUA and search for missing WUA updates!")
                Check_for_WUA.Checked = False
                Check_for_WUA.Enabled = True
            End If
        End If
        Me.ToolTip1.SetToolTip(WUA_TEXT, Me.ToolTip1.GetToolTip(Check_For_WUA))

        ' Setting Checked to False raises Other_Addition_click whenever the master had been
        ' checked. That handler's Else branch resets the other-additions group and restores its
        ' snapshot, so resetting the main group also unwinds the sub-group.
        Check_for_Other_Addition.Enabled = True
        Check_for_Other_Addition.Checked = False
        If Other_Addition_is_installed = True Then
            Other_Addition_TEXT.Text = "Other Additions found"
            Dim txt As String = Other_Addition_TEXT.Text & "! "
            ' The status text and "! " come first, and Other_Addition_Txt is appended after a
            ' blank line only when it is not empty.
            If Other_Addition_Txt <> "" Then txt += vbCrLf & vbCrLf & Other_Addition_Txt
            Me.ToolTip1.SetToolTip(Check_For_Other_Addition, txt)

        Else
            Other_Addition_TEXT.ForeColor = Color.Red
            Other_Addition_TEXT.Text = "No Other Additions found"
            Me.ToolTip1.SetToolTip(Check_For_Other_Addition, "No Other Additions found!" & vbCrLf &
                                   "If you check this box, BRITENIX will search for ALL missing Other Additions updates!")
        End If
        Me.ToolTip1.SetToolTip(Other_Addition_TEXT, Me.ToolTip1.GetToolTip(Check_For_Other_Addition))
        Other_Addition_TEXT.Visible = True
        ' ################ Updates mit Einstellung und Text ###########################################

        ' ################ Server Additions mit Einstellung und Text ###########################################
        If ServerAddition_is_installed = True Then
            Check_for_ServerAddition.Checked = False
            Check_for_ServerAddition.Enabled = True
            ServerAddition_TEXT.Text = "ServerAdditions found"
        Else
            ServerAddition_TEXT.ForeColor = Color.Red
            ServerAddition_TEXT.Text = " not found"
            If Server_Addition_change_possible = False Then
                Me.ToolTip1.SetToolTip(Check_For_ServerAddition, "ServerAdditions cannot be installed on this foundation!" & vbCrLf &
                                       "You cannot check this box!")
                Check_for_ServerAddition.Enabled = False
                Check_for_ServerAddition.Checked = False
            Else
                Me.ToolTip1.SetToolTip(Check_For_ServerAddition, "No ServerAdditions found!" & vbCrLf &
                                       "If you check this box, BRITENIX will install ALL ServerAdditions and search for missing ServerAdditions updates!")
                Check_for_ServerAddition.Checked = False
                Check_for_ServerAddition.Enabled = True
            End If
        End If
        Me.ToolTip1.SetToolTip(ServerAddition_TEXT, Me.ToolTip1.GetToolTip(Check_For_ServerAddition))
        ' ################ Server Additions mit Einstellung und Text ###########################################

    End Sub

    ''' <summary>
    ''' Runs on each Load of this instance. It sets the scroll area once, runs a reset pass unless
    ''' the screen is locked, computes the *_change_possible flags, runs the reset pass again, and
    ''' clears JaClicked and NeinClicked.
    ''' </summary>
    Private Sub Get_Options_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' A Static local persists between calls for this form instance, so the scroll sizing below
        ' is done only on the first Load.
        Static KK As Boolean = False

        If Not KK Then
            ' Example: a Size of 800×600 with an auto-scale height of 13 gives a width of 782 and
            ' a height of 600 − (3.25 + 18) = 578.75. CInt rounds that to 579.
            Dim scrollSize As System.Drawing.Size = Me.Size
            scrollSize.Width -= 18
            scrollSize.Height = CInt(scrollSize.Height - (0.25 * Me.CurrentAutoScaleDimensions.Height + 18))
            ' A non-zero AutoScrollMinSize makes the form show scrollbars once its client area
            ' becomes smaller than this size.
            Me.AutoScrollMinSize = scrollSize

            KK = True

        End If


        ' Visibility is set on each load. Blinking starts only from spsuperseded_NOT_RUN_TextChanged.
        spsuperseded_NOT_RUN.Visible = RTM_FILES_FOUND

        ' This pass runs before the *_change_possible flags below are computed, so on first show
        ' it sees their initial False. The pass at the end of Load then applies the computed flags.
        ' Both are skipped once screen 1's Continue has locked its choices.
        If Do_not_ignore_any.Enabled = True Then
            Call Set_Standard_Values()
            Call Set_Standard_Values_Other_Additions()
            Call Set_Standard_Values_ServerAdditions()
        End If

        ' There is no Else branch. On a PE foundation both flags keep their previous value, which
        ' is the initial False unless a master handler or DVD override changed it.
        If Not Foundation_is_PE Then
            Other_Addition_change_possible = True
            SystemReadiness_change_possible = True
        End If
        ' Each test below sets its flags in both branches, so a repeated Load recomputes them from
        ' the current foundation values.
        If FoundationTypeInp = W2012core Or Foundation_is_Embedded Or Foundation_is_arm Then
            LockDownManager_change_possible = False
            WindowsActivation_change_possible = False
        Else
            LockDownManager_change_possible = True
            WindowsActivation_change_possible = True
        End If
        If FoundationTypeInp = W7Ex64I Or FoundationTypeInp = W7Ex86I Or Foundation_is_arm Then
            WinMan_change_possible = False
        Else
            WinMan_change_possible = True
        End If
        If Foundation_is_Embedded Or Foundation_is_PE Or Foundation_is_arm Then
            WinHelp_change_possible = False
            NTBackup_change_possible = False
        Else
            WinHelp_change_possible = True
            NTBackup_change_possible = True
        End If
        If Foundation_is_Embedded Or Foundation_is_PE Or Foundation_is_arm Or FoundationTypeInp = W2012HyperV Then
            EssConnector_change_possible = False
        Else
            EssConnector_change_possible = True
        End If
        If FoundationTypeInp = W8x64 Then
            ClientBPA_change_possible = True
        Else
            ClientBPA_change_possible = False
        End If
        If FoundationTypeInp = W8x64 Or FoundationTypeInp = W8x86 Or Foundation_is_arm Then
            CameraCodec_change_possible = True
        Else
            CameraCodec_change_possible = False
        End If
        If Foundation_is_Embedded Or FoundationTypeInp = W2012core Or Foundation_is_arm Then
            DirectAccess20_change_possible = False
        Else
            DirectAccess20_change_possible = True
        End If
        ' ################ Updates mögliche Veränderungen entsprechend FoundationtypeInp bestimmen ###################
        Select Case FoundationTypeInp
            Case 4
                Server_Addition_change_possible = True
                ADFS_change_possible = True
                MediaServer_change_possible = False
                ServerBPA_change_possible = True
                RSAT_change_possible = False
                IE11_change_possible = False
                ADLDS_change_possible = False
                VPC_change_possible = False
                WIF_change_possible = False
                WUA_change_possible = True
                BrowserChoice_change_possible = False

            Case 5
                Server_Addition_change_possible = True
                ADFS_change_possible = True
                MediaServer_change_possible = True
                ServerBPA_change_possible = True
                RSAT_change_possible = False
                IE11_change_possible = True
                ADLDS_change_possible = True
                VPC_change_possible = False
                WIF_change_possible = True
                WUA_change_possible = True
                BrowserChoice_change_possible = False

            Case 13
                Server_Addition_change_possible = True
                ADFS_change_possible = True
                MediaServer_change_possible = False
                ServerBPA_change_possible = True
                RSAT_change_possible = False
                IE11_change_possible = True
                ADLDS_change_possible = True
                VPC_change_possible = False
                WIF_change_possible = True
                WUA_change_possible = True
                BrowserChoice_change_possible = False

            Case 14
                Server_Addition_change_possible = True
                ADFS_change_possible = True
                MediaServer_change_possible = False
                ServerBPA_change_possible = True
                RSAT_change_possible = False
                IE11_change_possible = True
                ADLDS_change_possible = True
                VPC_change_possible = False
                WIF_change_possible = True
                WUA_change_possible = True
                BrowserChoice_change_possible = False

            Case 8, 9
                Server_Addition_change_possible = True
                ADFS_change_possible = False
                MediaServer_change_possible = False
                ServerBPA_change_possible = True
                RSAT_change_possible = False
                IE11_change_possible = True
                ADLDS_change_possible = False
                VPC_change_possible = False
                WIF_change_possible = True
                WUA_change_possible = True
                BrowserChoice_change_possible = False

            Case 1, 2
                Server_Addition_change_possible = False
                ADFS_change_possible = False
                MediaServer_change_possible = False
                ServerBPA_change_possible = False
                RSAT_change_possible = True
                IE11_change_possible = True
                ADLDS_change_possible = True
                VPC_change_possible = True
                WIF_change_possible = True
                WUA_change_possible = True
                BrowserChoice_change_possible = True

            Case 3
                Server_Addition_change_possible = False
                ADFS_change_possible = False
                MediaServer_change_possible = False
                ServerBPA_change_possible = False
                RSAT_change_possible = False
                IE11_change_possible = True
                ADLDS_change_possible = False
                VPC_change_possible = False
                WIF_change_possible = False
                WUA_change_possible = True
                BrowserChoice_change_possible = False

            Case 10, 11 , 15, 16, 17, 18
                Server_Addition_change_possible = False
                ADFS_change_possible = False
                MediaServer_change_possible = False
                ServerBPA_change_possible = False
                RSAT_change_possible = False
                ' Inside this shared case, IE11 stays changeable only when FoundationTypeInp
                ' equals W7Ex64 or W7Ex86.
                If FoundationTypeInp = W7Ex64 Or FoundationTypeInp = W7Ex86 Then
                    IE11_change_possible = True
                Else
                    IE11_change_possible = False
                    ' This disable lasts only when the final pass is skipped. Otherwise
                    ' Set_Standard_Values sets Check_for_IE11.Enabled itself in every branch.
                    Check_for_IE11.Enabled = False
                End If
                ADLDS_change_possible = False
                VPC_change_possible = False
                WIF_change_possible = False
                WUA_change_possible = False
                BrowserChoice_change_possible = False

        End Select
        ' ################ Updates mögliche Veränderungen entsprechend FoundationtypeInp bestimmen ###################

        If Do_not_ignore_any.Enabled = True Then
            Call Set_Standard_Values()
            Call Set_Standard_Values_Other_Additions()
            Call Set_Standard_Values_ServerAdditions()
        End If

        ' Clears both flags, so that after this showing a caller sees True in at most the one set
        ' by whichever button ends it.
        JaClicked = False
        NeinClicked = False

    End Sub

    Private Sub Browse_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Opens a modal file picker limited to .txt files with a single selection. The result is
        ' checked for OK and a non-empty file name.
        Dim OpenFileDialog_TXT As New OpenFileDialog
        OpenFileDialog_TXT.Filter = "packages files|*.txt"
        OpenFileDialog_TXT.Title = "select package file"
        OpenFileDialog_TXT.Multiselect = False

        If OpenFileDialog_TXT.ShowDialog() = DialogResult.OK AndAlso OpenFileDialog_TXT.FileName <> "" Then
        End If
    End Sub

    ''' <summary>
    ''' A non-empty count starts blinking with a one-second first interval and shows Label14.
    ''' Clearing the text stops the timer and hides both controls, which is the only way the
    ''' blinking ends.
    ''' </summary>
    Private Sub Num_of_Bad_Found_TextChanged(sender As Object, e As EventArgs) Handles Num_of_Bad_Found.TextChanged
        If Num_of_Bad_Found.Text <> "" Then
            Timer1.Interval = 1000
            Timer1.Start()
            Label14.Visible = True
            Num_of_Bad_Found.Visible = True
        Else
            Timer1.Stop()
            Label14.Visible = False
            Num_of_Bad_Found.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The blink is uneven. A tick that finds the count visible sets 100 ms and hides it, and the
    ''' next tick sets 1000 ms and shows it, so the count is visible about one second and hidden
    ''' about 0.1 second. Label14 does not blink.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Num_of_Bad_Found.Text <> "" Then
            If Num_of_Bad_Found.Visible Then
                Timer1.Interval = 100
            Else
                Timer1.Interval = 1000
            End If

            If Num_of_Bad_Found.Text <> "" Then
                Num_of_Bad_Found.Visible = Not Num_of_Bad_Found.Visible
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blinking is driven by text changes but gated by the shared RTM_FILES_FOUND flag. Load sets
    ''' the label's visibility separately and does not start Timer2.
    ''' </summary>
    Private Sub spsuperseded_NOT_RUN_TextChanged(sender As Object, e As EventArgs) Handles spsuperseded_NOT_RUN.TextChanged
        If RTM_FILES_FOUND = True Then
            Timer2.Start()
            Timer2.Interval = 1000
            spsuperseded_NOT_RUN.Visible = True
        Else
            spsuperseded_NOT_RUN.Visible = False
            Timer2.Stop()

        End If
    End Sub
    ''' <summary>
    ''' Same uneven blink as Timer1_Tick. If RTM_FILES_FOUND turns False, ticks do nothing until the
    ''' next text change stops the timer.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If RTM_FILES_FOUND = True Then
            If spsuperseded_NOT_RUN.Visible Then
                Timer2.Interval = 100
            Else
                Timer2.Interval = 1000
            End If

            spsuperseded_NOT_RUN.Visible = Not spsuperseded_NOT_RUN.Visible
        End If
    End Sub


    ''' <summary>
    ''' Raised by user clicks and by every code assignment that changes the IE11 box, including the
    ''' reset passes and the master handlers. The language-pack list and Label2 are shown only when
    ''' the list has items and IE11 is checked.
    ''' </summary>
    Private Sub Check_for_IE11_CheckedChanged(sender As Object, e As EventArgs) Handles Check_for_IE11.CheckedChanged
        If ADD_LP.Items.Count <> 0 Then
            ADD_LP.Visible = Me.Check_for_IE11.Checked
            Label2.Visible = Me.Check_for_IE11.Checked
        Else
            ADD_LP.Visible = False
            Label2.Visible = False

        End If
        ' The IE10 coupling applies only to a DVD image without IE11 and while Do_not_ignore_any
        ' is unchecked. Under that master, IE10 stays locked on instead.
        If DVD_Image = False Then Exit Sub
        If IE11_is_installed Then Exit Sub
        If Do_not_ignore_any.Checked Then Exit Sub
        ' Example on a DVD image without IE11: ticking IE11 unlocks and unchecks IE10 and sets
        ' install_IE11, and unticking it relocks IE10 as checked and clears install_IE11.
        ' YES_Button_Click reads that flag.
        If Me.Check_for_IE11.Checked = False Then
            Me.Check_for_IE10.Enabled = False
            Me.Check_for_IE10.Checked = True
            install_IE11 = False
        Else
            Me.Check_for_IE10.Enabled = True
            Me.Check_for_IE10.Checked = False
            install_IE11 = True
        End If
    End Sub

    Private Sub Scrolled(sender As Object, e As EventArgs) Handles MyBase.Scroll
        ' Repaints the whole form and its children on every scroll event, so that the labels and
        ' checkboxes are redrawn at their scrolled positions.
        Me.Refresh()
    End Sub
End Class
