''' <summary>
''' A Windows Forms options screen for an update check, with one checkbox and count label per update
''' category. The Load handler reads the detected foundation flags and type from MainProgram. For
''' each category this foundation can't use, it colours the count label red, disables the checkbox
''' and unchecks it. The YES and NO buttons write the JaClicked/NeinClicked pair back to
''' MainProgram, and YES also writes the superseded and GDR/LDR options. Tooltips on labels and
''' checkboxes are rebuilt by Set_Tooltip_text, whose wording follows the ShowTotal caption. Two
''' timers make warning labels blink. The form works together with the forms held in
''' MainProgram.getop1, getop2 and getout.
''' </summary>
Public Class Get_Check_Options2


    ' ----------------------------------------------------------------
    ' Options Screen erster Schirm Button YES
    ' ----------------------------------------------------------------

    Private Sub YES_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK    ' gefluchte Zeile
        ' The two flags are always set as an opposite pair, so readers in MainProgram see exactly
        ' one button as pressed; Load clears both again.
        MainProgram.JaClicked = True
        MainProgram.NeinClicked = False

        ' The option values reach MainProgram only through YES; pressing NO leaves the previously
        ' stored values untouched.
        MainProgram.Check_for_superseded = CheckBox_superseded.Checked
        MainProgram.Check_for_GDR_if_LDR_present = Check_GDR_LDR.Checked

        ' While the progress area is showing, YES hides it together with the action text and
        ' output name; otherwise YES locks the three option checkboxes so they can't be changed
        ' after confirming.
        If Me.ProgressBar1.Visible Then
            Me.ProgressBar1.Visible = False
            Me.Action_Text.Visible = False
            Me.Outputfilename.Visible = False
        Else
            Me.CheckBox_superseded.Enabled = False
            Me.CheckBox_BF.Enabled = False
            Me.Check_GDR_LDR.Enabled = False
        End If

    End Sub

    ' ----------------------------------------------------------------
    ' Options Screen erster Schirm Button NO
    ' ----------------------------------------------------------------

    Private Sub No_Button_Click(sender As Object, e As EventArgs) Handles CANCEL_Button.Click
        ' NO only flips the flags and closes, and it writes none of the checkbox options to
        ' MainProgram.
        MainProgram.JaClicked = False
        MainProgram.NeinClicked = True
        Me.Close()
    End Sub

    ' ----------------------------------------------------------------
    ' Open Hyperlink with system standard browser
    ' ----------------------------------------------------------------

    Private Sub Linklabel_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Update_Link.Click
        ' Process.Start with a URL hands it to the shell, which opens it in the default browser.
        System.Diagnostics.Process.Start("http://update-tool.example/download")
    End Sub

    ' ------------------------------------------------------------------
    ' Handle Checkbox settings GDR/LDR ----------------------------------
    ' ------------------------------------------------------------------

    Private Sub CheckBox_superseded_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_superseded.CheckedChanged
        ' Check_GDR_LDR is only usable while both superseded and forced LDR are checked. When it
        ' is disabled, its state is saved in Old_Check_GDR_LDR_Checked (unless it was already
        ' disabled) and forced off, then restored when it is enabled again. USE_BF_CheckedChanged
        ' repeats this rule, so keep the two in step.
        If Me.CheckBox_superseded.Checked And Me.CheckBox_BF.Checked _
        Then
            Me.Check_GDR_LDR.Enabled = True
            Me.Check_GDR_LDR.Checked = Old_Check_GDR_LDR_Checked
        Else
            ' The Enabled test stops a second disable from overwriting the saved value. For
            ' example, with both parents checked and GDR/LDR checked, unchecking BF saves True and
            ' forces it off; unchecking superseded next skips the save because the box is already
            ' disabled; rechecking both restores True.
            If Me.Check_GDR_LDR.Enabled Then Old_Check_GDR_LDR_Checked = Me.Check_GDR_LDR.Checked
            Me.Check_GDR_LDR.Enabled = False
            Me.Check_GDR_LDR.Checked = False
        End If
    End Sub

    ' ------------------------------------------------------------------
    ' Handle verious settings -------------------------------------------
    ' ------------------------------------------------------------------

    Dim Old_Check_GDR_LDR_Checked As Boolean
    Dim Old_remoteFX_Checked As Boolean

    ''' <summary>
    ''' Runs on each load of this form and also, through the Static flag, fixes the scroll area once
    ''' per instance. For a 600x400 form with a scale height of 13, the width becomes 582 and the
    ''' height becomes CInt(400 - (3.25 + 18)) = 379.
    ''' </summary>
    Private Sub Get_Options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim minSize As System.Drawing.Size
        Static scrollSizeSet As Boolean = False
        If Not scrollSizeSet Then
            minSize = Size
            minSize.Width = minSize.Width - 18
            minSize.Height = CInt(minSize.Height - (0.25 * Me.CurrentAutoScaleDimensions.Height + 18))
            Me.AutoScrollMinSize = minSize
            scrollSizeSet = True
        End If

        ' The tooltips are built before the checkboxes are disabled or unchecked below; each later
        ' Checked change fires its own handler, which refreshes that category's tooltips again.
        Update_Tooltips()

        ' Mid takes the first eight characters of Testlauf's text. When it starts with "Overview",
        ' all foundation-dependent setup is skipped and only the flag reset and window display at
        ' the end run.
        If (Mid(Testlauf.Text, 1, 8) = "Overview") Then
        Else
            ' These controls belong to the form in MainProgram.getop1, not to Me, so the companion
            ' window's progress area and link start out hidden.
            With MainProgram.getop1
                .ProgressBar1.Visible = False
                .Action_Text.Visible = False
                .Outputfilename.Visible = False
                .Update_Link.Visible = False
            End With

            ' Each block below disables an unsupported category the same way: it marks the count
            ' red, disables the box and unchecks it, which fires the box's CheckedChanged handler.
            If MainProgram.Foundation_is_arm Then
                IIS_NUM.ForeColor = Color.Red
                USE_IIS.Enabled = False
                USE_IIS.Checked = False
            End If

            If MainProgram.FoundationTypeInp = W2012HyperV Then  ' Server 2012
                MSMQ_NUM.ForeColor = Color.Red
                USE_MSMQ.Enabled = False
                USE_MSMQ.Checked = False
            End If


            ' The test is inverted: WMP stays usable only for the two storage types or a client
            ' foundation, and every other type loses it.
            If MainProgram.FoundationTypeInp = W2012StorageStd Or _
               MainProgram.FoundationTypeInp = W2012StorageWG Or _
               MainProgram.Foundation_is_Client Then
            Else
                WMP_NUM.ForeColor = Color.Red
                USE_WMP.Enabled = False
                USE_WMP.Checked = False
            End If


            If MainProgram.Foundation_is_Embedded Then
            Else
                Embedded_NUM.ForeColor = Color.Red
                USE_Embedded.Enabled = False
                USE_Embedded.Checked = False
            End If

            ' Group policy is forced on and locked for every foundation type.
            USE_GroupP.Enabled = False
            USE_GroupP.Checked = True

            If MainProgram.Foundation_is_VMDriver_Possible Then
            Else
                VMdriver_NUM.ForeColor = Color.Red
                USE_VMdriver.Enabled = False
                USE_VMdriver.Checked = False
            End If

            If MainProgram.Foundation_is_Cluster_Server_Possible Then
            Else
                Cluster_NUM.ForeColor = Color.Red
                USE_Cluster.Enabled = False
                USE_Cluster.Checked = False
            End If

            If MainProgram.Foundation_is_HyperV_Possible Then
            Else
                HyperV_NUM.ForeColor = Color.Red
                USE_HyperV.Enabled = False
                USE_HyperV.Checked = False
            End If
            ' This runs after the Hyper-V-possible test, so for W2012HyperV the box ends up
            ' checked and locked even if the block above had unchecked it; the label can stay red.
            If MainProgram.FoundationTypeInp = W2012HyperV Then  ' Server 2012
                USE_HyperV.Enabled = False
                USE_HyperV.Checked = True
            End If


            ' remoteFX stays usable only when the foundation type is W2012server.
            If MainProgram.FoundationTypeInp = W2012server Then
            Else
                remoteFX_NUM.ForeColor = Color.Red
                USE_remoteFX.Enabled = False
                USE_remoteFX.Checked = False
            End If

            ' Setting Checked fires CheckBox_superseded_CheckedChanged, which changes Check_GDR_LDR.
            ' The next lines then recompute its Enabled state from both parents.
            Me.CheckBox_superseded.Checked = MainProgram.Check_for_superseded

            ' Only Enabled is recomputed here; Checked keeps what the handler left. For example,
            ' with superseded and BF both checked but BF disabled, this line enables the box and
            ' the next check disables it again.
            Me.Check_GDR_LDR.Enabled = MainProgram.Check_for_superseded And Me.CheckBox_BF.Checked
            If Me.CheckBox_superseded.Enabled = False Or Me.CheckBox_BF.Enabled = False Then
                Me.Check_GDR_LDR.Enabled = False
            End If


            ' This is the only checkbox tooltip set for CheckBox_superseded, because
            ' Update_Tooltips passes no checkbox for "superseded".
            ToolTip1.SetToolTip(CheckBox_superseded, "If this box is checked all superseded updates will be removed.")
            ' The blinking warning is shown only when MainProgram reports RTM files.
            Me.spsuperseded_NOT_RUN.Visible = MainProgram.RTM_FILES_FOUND
            ' ---------------------------------------------------------------------------
            ' jetzt kommt die originale Vorgehensweise, die aber so toll ist...
            '----------------------------------------------------------------------------

            Select Case MainProgram.FoundationTypeInp
                Case 4  ' WinXPe 2003

                Case 5, 13  ' Windows Embedded Standard 7, Windows Embedded POSReady 7

                Case 14  ' Windows 10

                Case 8  ' Windows 8

                Case 9  ' Windows 8.1

                Case 1  ' Windows 2000

                Case 2  ' Windows XP 

                Case 3  ' Windows Server 2003

                Case 15  ' Windows Server 2016

                Case 16  ' Windows Server 2019

                Case 17

                Case 18  ' Windows Server 2022

            End Select

            'checks
            If MainProgram.Foundation_is_Server Then
                ' On servers the VMdriver box is locked, and its checked state simply follows
                ' Foundation_is_VMDriver_Possible. Because this runs last, it overrides the
                ' earlier VMdriver block.
                USE_VMdriver.Enabled = False
                USE_VMdriver.Checked = MainProgram.Foundation_is_VMDriver_Possible

            End If
        End If

        ' Both flags are cleared on each load, so neither button counts as pressed until the user
        ' acts.
        MainProgram.JaClicked = False
        MainProgram.NeinClicked = False

        If MainProgram.getop1.Visible = False Then
            MainProgram.getop2.TopMost = True        ' dadurch wird ein wegmausen verhindert
            MainProgram.getop1.Show()                   ' first window diplays IN FRONT of second
            MainProgram.getop2.Show()
            ' DoEvents lets pending window messages run so both Show calls take effect before
            ' TopMost is cleared again.
            Application.DoEvents()
            MainProgram.getop2.TopMost = False
        End If

    End Sub

    ''' <summary>
    ''' Clearing the text stops the blinking and hides both labels. Any other text restarts Timer1
    ''' at 1 s and shows both; Timer1_Tick then toggles the number's visibility.
    ''' </summary>
    Private Sub Num_of_Bad_Found_TextChanged(sender As Object, e As EventArgs) Handles Num_of_Bad_Found.TextChanged
        If Me.Num_of_Bad_Found.Text = "" Then
            Me.Timer1.Stop()
            Me.Label14.Visible = False
            Me.Num_of_Bad_Found.Visible = False
        Else
            Me.Timer1.Interval = 1000
            Me.Timer1.Start()
            Me.Label14.Visible = True
            Me.Num_of_Bad_Found.Visible = True
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Me.Num_of_Bad_Found.Text = "" Then
        Else
            If Me.Num_of_Bad_Found.Visible Then
                ' The next interval is chosen before toggling. A visible label gets 100 ms and is
                ' then hidden; a hidden one gets 1000 ms and is then shown. So the number stays
                ' visible about 1 s and disappears for about 0.1 s.
                Me.Timer1.Interval = 100
            Else
                Me.Timer1.Interval = 1000
            End If
            If Me.Num_of_Bad_Found.Text = "" Then
            Else
                Me.Num_of_Bad_Found.Visible = Not Me.Num_of_Bad_Found.Visible
            End If

        End If
    End Sub

    Private Sub spsuperseded_NOT_RUN_TextChanged(sender As Object, e As EventArgs) Handles spsuperseded_NOT_RUN.TextChanged
        ' Text changes restart the blink cycle only while RTM files are reported; otherwise the
        ' label is hidden and Timer2 is stopped.
        If MainProgram.RTM_FILES_FOUND Then
            Me.Timer2.Start()
            Me.Timer2.Interval = 1000
            Me.spsuperseded_NOT_RUN.Visible = True
        Else
            Me.spsuperseded_NOT_RUN.Visible = False
            Me.Timer2.Stop()
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Timer2 uses the same cycle as Timer1, about 1 s shown and 0.1 s hidden. While
        ' RTM_FILES_FOUND is False, a tick changes nothing.
        If MainProgram.RTM_FILES_FOUND Then
            If Me.spsuperseded_NOT_RUN.Visible Then
                Me.Timer2.Interval = 100
            Else
                Me.Timer2.Interval = 1000
            End If
            Me.spsuperseded_NOT_RUN.Visible = Not Me.spsuperseded_NOT_RUN.Visible
        End If
    End Sub

    ''' <summary>
    ''' This refreshes its own tooltip first, then applies the same Check_GDR_LDR rule as
    ''' CheckBox_superseded_CheckedChanged.
    ''' </summary>
    Private Sub USE_BF_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_BF.CheckedChanged
        Set_Tooltip_text("forced LDR", CheckBox_BF, CheckBox_BF.Checked, CheckBox_BF)
        If Me.CheckBox_superseded.Checked And Me.CheckBox_BF.Checked _
        Then
            Me.Check_GDR_LDR.Enabled = True
            Me.Check_GDR_LDR.Checked = Old_Check_GDR_LDR_Checked
        Else
            ' The same saved-state guard as in CheckBox_superseded_CheckedChanged applies here.
            If Me.Check_GDR_LDR.Enabled Then Old_Check_GDR_LDR_Checked = Me.Check_GDR_LDR.Checked
            Me.Check_GDR_LDR.Enabled = False
            Me.Check_GDR_LDR.Checked = False

        End If
    End Sub


    ''' <summary>
    ''' Each category handler from here down refreshes only its own label and checkbox tooltips, so
    ''' the checkbox text matches the new checked state.
    ''' </summary>
    Private Sub USE_IIS_CheckedChanged(sender As Object, e As EventArgs) Handles USE_IIS.CheckedChanged
        Set_Tooltip_text("IIS", IIS_NUM, USE_IIS.Checked, USE_IIS)
    End Sub

    Private Sub USE_MSMQ_CheckedChanged(sender As Object, e As EventArgs) Handles USE_MSMQ.CheckedChanged
        Set_Tooltip_text("MSMQ", MSMQ_NUM, USE_MSMQ.Checked, USE_MSMQ)
    End Sub

    Private Sub USE_NFS_CheckedChanged(sender As Object, e As EventArgs) Handles USE_NFS.CheckedChanged
        Set_Tooltip_text("NFS", NFS_NUM, USE_NFS.Checked, USE_NFS)
    End Sub

    Private Sub USE_SNMP_CheckedChanged(sender As Object, e As EventArgs) Handles USE_SNMP.CheckedChanged
        Set_Tooltip_text("SNMP", SNMP_NUM, USE_SNMP.Checked, USE_SNMP)
    End Sub

    Private Sub USE_SUA_CheckedChanged(sender As Object, e As EventArgs) Handles USE_SUA.CheckedChanged
        Set_Tooltip_text("SUA", SUA_NUM, USE_SUA.Checked, USE_SUA)
    End Sub

    Private Sub USE_NET35_CheckedChanged(sender As Object, e As EventArgs) Handles USE_NET35.CheckedChanged
        Set_Tooltip_text("NET35", NET35_NUM, USE_NET35.Checked, USE_NET35)
    End Sub

    Private Sub USE_GroupP_CheckedChanged(sender As Object, e As EventArgs) Handles USE_GroupP.CheckedChanged
        Set_Tooltip_text("GroupPolicy", GroupP_NUM, USE_GroupP.Checked, USE_GroupP)
    End Sub

    Private Sub USE_VMdriver_CheckedChanged(sender As Object, e As EventArgs) Handles USE_VMdriver.CheckedChanged
        Set_Tooltip_text("VMdriver", VMdriver_NUM, USE_VMdriver.Checked, USE_VMdriver)
    End Sub

    Private Sub USE_Cluster_CheckedChanged(sender As Object, e As EventArgs) Handles USE_Cluster.CheckedChanged
        Set_Tooltip_text("Cluster", Cluster_NUM, USE_Cluster.Checked, USE_Cluster)
    End Sub

    Private Sub USE_HyperV_CheckedChanged(sender As Object, e As EventArgs) Handles USE_HyperV.CheckedChanged
        Set_Tooltip_text("Hyper-V", HyperV_NUM, USE_HyperV.Checked, USE_HyperV)
        If USE_HyperV.Checked Then
        End If

    End Sub
    Private Sub USE_remoteFX_CheckedChanged(sender As Object, e As EventArgs) Handles USE_remoteFX.CheckedChanged
        Set_Tooltip_text("remoteFX", remoteFX_NUM, USE_remoteFX.Checked, USE_remoteFX)

    End Sub

    Private Sub USE_WMP_CheckedChanged(sender As Object, e As EventArgs) Handles USE_WMP.CheckedChanged
        Set_Tooltip_text("WMPNetworkShare / MediaCenter", WMP_NUM, USE_WMP.Checked, USE_WMP)
    End Sub

    Private Sub USE_Embedded_CheckedChanged(sender As Object, e As EventArgs) Handles USE_Embedded.CheckedChanged
        Set_Tooltip_text("Embedded", Embedded_NUM, USE_Embedded.Checked, USE_Embedded)
    End Sub

    Private Sub USE_Driver_CheckedChanged(sender As Object, e As EventArgs) Handles USE_Driver.CheckedChanged
        Set_Tooltip_text("Driver", Driver_NUM, USE_Driver.Checked, USE_Driver)
    End Sub

    Private Sub USE_NoCat_CheckedChanged(sender As Object, e As EventArgs) Handles USE_NoCat.CheckedChanged
        Set_Tooltip_text("'No Category'", NoCat_NUM, USE_NoCat.Checked, USE_NoCat)
    End Sub

    ''' <summary>
    ''' The label tooltip depends on the ShowTotal caption. "Show Details" gives the "remaining
    ''' after cleanup" wording, and any other caption gives the "found in InputFile +added -removed"
    ''' wording. The checkbox tooltip has two sentences separated by a blank line. Checked describes
    ''' installing now and removal on uncheck; unchecked describes marking as removable now and
    ''' installing on check.
    ''' </summary>
    Private Sub Set_Tooltip_text(text As String, ByRef label As Object, Optional ByVal [checked] As Boolean = False, Optional ByRef checkbox As CheckBox = Nothing)
        If ShowTotal.Text = "Show Details" Then
            ToolTip1.SetToolTip(label, text + " packages remaining after cleanup")
        Else
            ToolTip1.SetToolTip(label, text + " packages found in InputFile  +added -removed")
        End If

        ' Calls without a checkbox, such as for the superseded and GDR/LDR labels, stop after
        ' setting the label tooltip.
        If checkbox Is Nothing Then
            Return
        End If

        Dim tooltip_text_1 As String
        Dim tooltip_text_2 As String
        If [checked] Then
            tooltip_text_2 = "If you uncheck this box, all " + text + " packages will be removed."
            tooltip_text_1 = "This box is checked, BRITENIX will install " + text + " packages!"
        Else
            tooltip_text_1 = "This box is unchecked, all " + text + " packages will be marked as removable."
            tooltip_text_2 = "If you check this box, BRITENIX will install " + text + " packages!"
        End If
        ToolTip1.SetToolTip(checkbox, tooltip_text_1 + vbCrLf + vbCrLf + tooltip_text_2)

    End Sub

    ''' <summary>
    ''' Rebuilds the tooltip of every category label and checkbox from current state. It is called
    ''' on Load and after ShowTotal flips its caption.
    ''' </summary>
    Private Sub Update_Tooltips()
        Set_Tooltip_text("superseded", Superseded_NUM)
        Set_Tooltip_text("forced LDR", BF_NUM, CheckBox_BF.Checked, CheckBox_BF)
        Set_Tooltip_text("GDR/LDR", GDRLDR_NUM)
        Set_Tooltip_text("IIS", IIS_NUM, USE_IIS.Checked, USE_IIS)
        Set_Tooltip_text("MSMQ", MSMQ_NUM, USE_MSMQ.Checked, USE_MSMQ)
        Set_Tooltip_text("NFS", NFS_NUM, USE_NFS.Checked, USE_NFS)
        Set_Tooltip_text("SNMP", SNMP_NUM, USE_SNMP.Checked, USE_SNMP)
        Set_Tooltip_text("SUA", SUA_NUM, USE_SUA.Checked, USE_SUA)
        Set_Tooltip_text("NET35", NET35_NUM, USE_NET35.Checked, USE_NET35)
        Set_Tooltip_text("GroupPolicy", GroupP_NUM, USE_GroupP.Checked, USE_GroupP)
        Set_Tooltip_text("WMPNetworkShare / MediaCenter", WMP_NUM, USE_WMP.Checked, USE_WMP)
        Set_Tooltip_text("Embedded", Embedded_NUM, USE_Embedded.Checked, USE_Embedded)
        Set_Tooltip_text("Cluster", Cluster_NUM, USE_Cluster.Checked, USE_Cluster)
        Set_Tooltip_text("Hyper-V", HyperV_NUM, USE_HyperV.Checked, USE_HyperV)
        Set_Tooltip_text("remoteFX", remoteFX_NUM, USE_remoteFX.Checked, USE_remoteFX)
        Set_Tooltip_text("VMdriver", VMdriver_NUM, USE_VMdriver.Checked, USE_VMdriver)
        Set_Tooltip_text("Driver", Driver_NUM, USE_Driver.Checked, USE_Driver)
        Set_Tooltip_text("'No Category'", NoCat_NUM, USE_NoCat.Checked, USE_NoCat)
    End Sub
    Private Sub ShowTotal_Click(sender As Object, e As EventArgs) Handles ShowTotal.Click
        ' The caption itself is the state: it alternates between "Show Totals" and "Show Details",
        ' and Set_Tooltip_text reads it. That is why Update_Tooltips must run after the flip.
        If ShowTotal.Text = "Show Totals" Then
            ShowTotal.Text = "Show Details"
        Else
            ShowTotal.Text = "Show Totals"
        End If
        Update_Tooltips()
        MainProgram.show_counters()
    End Sub

    Private Sub HideOverview_Click(sender As Object, e As EventArgs) Handles HideOverview.Click
        ' Hiding rather than closing keeps both form instances alive. The getout form's
        ' ShowOverview caption is reset to "Show Overview" to match.
        MainProgram.getop1.Hide()
        Me.Hide()
        MainProgram.getout.ShowOverview.Text = "Show Overview"
    End Sub

    Private Sub Scrolling(sender As System.Object, e As System.EventArgs) Handles MyBase.Scroll
        Me.Refresh()
    End Sub


End Class
