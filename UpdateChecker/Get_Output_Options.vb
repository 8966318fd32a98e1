' Runs an options dialog where the user picks the output-file viewer, the working and repository
' folders, and whether to build a copier, updater or remover; it can also download repository
' files that are missing. Check_Repository, Check_enable_copier, Check_enable_downloader and
' Updates_to_Add_x call one another and are also set off by checkbox and text events, and the
' Iam_in_* flags stop that from recursing. Old_* fields and Static locals keep the user's choices
' while a control is forced off, so the choices can be restored later. Downloads run on background
' threads in slots 1 to 10, which claim package positions from a shared counter and each drive a
' Download_File form. On the UI thread, Timer1 sums the threads' rates and ends the run once no
' thread is alive.
Imports System.Threading

Public Class Get_Output_Options

    ''' <summary>
    ''' The Old_* fields hold the user's last choice for a checkbox while that box is forced off and
    ''' disabled. The Check_enable_* routines and the CheckedChanged handlers write them back once
    ''' the blocking condition is gone.
    ''' </summary>
    Dim Old_Download_missing_updates_Checked As Boolean = True
    Dim Old_CheckBox_Show_download_details_Checked As Boolean = False
    Dim Old_Create_Updater_Checked As Boolean = True
    Dim Old_Limit_to_75_Checked As Boolean = True
    Dim Old_Create_copier_Checked As Boolean = True

    ''' <summary>
    ''' Set to True only in Get_Options_Load, when the package is missing and no pending, BAD or RTM
    ''' condition blocks it. Check_enable_copier re-enables the box only when this is set.
    ''' </summary>
    Dim we_can_enable_Check_for_KB2981685 As Boolean = False
    Dim Old_Check_for_KB2981685_Checked As Boolean = False

    ''' <summary>
    ''' Set by Download_finished. After a download run it keeps Download_missing_updates usable even
    ''' when nothing is missing any more.
    ''' </summary>
    Dim I_have_downloaded_something As Boolean = False

    ''' <summary>
    ''' Last super_ADD position to check or download. It is computed by Updates_to_Add_x, and 0
    ''' means there is nothing to download.
    ''' </summary>
    Dim Index_of_last_Update_to_Download As Integer = 0
    ''' <summary>
    ''' Count of packages with a download path but no acceptable file in the repository folder. The
    ''' value -1 means the repository folder does not exist.
    ''' </summary>
    Dim Number_of_Files_missing_in_Repo As Integer = 0

    ''' <summary>
    ''' Column the ListView was last sorted by. A click on the same column reverses the order, and a
    ''' click on another column starts ascending.
    ''' </summary>
    Dim sortColumn As Int32 = 0

    'Declare Various threads
    Dim downloadthread(10) As Threading.Thread    'length = number of threads
    ''' <summary>
    ''' Each array has indices 0 to 10. CreateThreads fills slots 1 up to the thread limit, and
    ''' Timer1_Tick scans slots 1 to 10.
    ''' </summary>
    Dim downloadthread_id(10) As Integer          'length = number of threads

    ''' <summary>
    ''' Next super_ADD position a worker thread may claim. It starts at 1 and is reset to 1 after
    ''' each run so the next run scans from the start.
    ''' </summary>
    Dim Next_file_to_test As Integer = 1
    Dim Downloading As Boolean = False
    ''' <summary>
    ''' Highest summed download rate seen since the current run started. Start_Stop_Download_Click
    ''' sets it back to 0.
    ''' </summary>
    Dim max_rate As Long = 0
    ''' <summary>
    ''' Used only as the lock object that lets exactly one worker at a time read and advance
    ''' Next_file_to_test.
    ''' </summary>
    Dim mySyncLockValue As String = ""

    ''' <summary>
    ''' Re-entrancy guards. Setting Checked inside these routines raises CheckedChanged handlers
    ''' that would call the same routines again, so each routine sets its flag on entry and clears
    ''' it on exit.
    ''' </summary>
    Dim Iam_in_Check_enable_copier As Boolean = False
    Dim Iam_in_Check_Repository As Boolean = False
    Dim Iam_in_Check_enable_downloader As Boolean = False

    ''' <summary>
    ''' Per-thread window location for the Download_File form. It is empty until that thread's first
    ''' download and later holds wherever the form was left.
    ''' </summary>
    Dim thread_position(10) As Drawing.Point      'length = number of threads

    'Delegate
    Delegate Sub SetTextCallback(ByVal [text] As String)

    ''' <summary>
    ''' Sets up the dialog each time it loads. The "Testlauf" text skips all setup, a text starting
    ''' with "Program End" skips only the option defaults, and exactly "Program End" also locks the
    ''' inputs.
    ''' </summary>
    Private Sub Get_Options_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        Static SizeSet As Boolean = False
        '
        If ((Not SizeSet)) Then
            ' The Static flag makes this run once per form instance. Example: a 600×400 form with
            ' an autoscale height of 13 gives a minimum scroll size of 582 × (400 − 21.25) =
            ' 378.75, which is stored as 379.
            Dim s As System.Drawing.Size
            s = Me.Size
            s.Width = s.Width - 18
            s.Height = s.Height - ((0.25 * Me.CurrentAutoScaleDimensions.Height) + 18)
            Me.AutoScrollMinSize = s
            SizeSet = True
        End If
        '
        'Show Testlauf
        If Testlauf.Text = "Testlauf" Then
            'do nothing
        Else
            '
            'Program_End
            Dim Program_End_String As String = "Program End"
            ShowOverview.Text = "Show Overview"
            '
            '
            Repo_Folder_Check_Button.Visible = My.Computer.FileSystem.DirectoryExists(Repo_Folder.Text)
            '
            'Hide Action text elements
            With getop2
                .ProgressBar1.Visible = False
                .Action_Text.Visible = False
                .Outputfilename.Visible = False
                .Update_Link.Visible = False
                .HideOverview.Visible = True
            End With
            '
            '
            Dim ReadOK As Boolean = MainProgram.Open_in_Excel_possible Or MainProgram.Open_in_Notepad_possible
            If Not ReadOK Then
                OpenFile.Enabled = False
            Else
                OpenFile.Enabled = True
            End If
            '
            ' Wenn nach der anmeldung, also nach mehrmaligem aufrufen, nichts mehr erzeugt wird,
            If Testlauf.Text.StartsWith(Program_End_String) Then
                'do nothing
            Else
                ' Defaults used when CSV viewing is not possible; the block below replaces them
                ' when it is.
                Dim Notepad_text As String = "Notepad"
                Dim Create_out_for_Notepad_text As String = "Create output file for &Notepad"
                '
                'Prepare text for Window File Text
                If MainProgram.Open_in_CSVFileView_possible Then
                    Notepad_text = "CSVView"
                    Create_out_for_Notepad_text = "Create output file for CSVView"
                    Program_to_Open_with_Icon.Image = My.Resources.Resources.CSVview
                End If
                Create_Outputfile_Notepad.Text = Create_out_for_Notepad_text
                '
                If Not MainProgram.Open_in_Excel_possible Then
                    ' With no spreadsheet viewer, the Notepad route becomes the default and
                    ' nothing is pre-checked.
                    OpenFile.Text = "&Open BRITENIX-Output File with " & Notepad_text
                    OpenFile.Checked = False
                    Create_Outputfile_Excel.Enabled = True
                    Create_Outputfile_Excel.Checked = False
                    Create_Outputfile_Notepad.Checked = False
                    Program_to_Open_with_Icon.Image = My.Resources.Resources.Notepad
                Else
                    OpenFile.Checked = True
                    Program_to_Open_with_Icon.Image = My.Resources.Resources.Excel
                End If
                '
                If MainProgram.Open_in_CSVFileView_possible Then
                    ' CSV viewing, when possible, overrides the choice above and pre-checks both
                    ' the Notepad output and opening it.
                    Create_Outputfile_Notepad.Checked = True
                    OpenFile.Checked = True
                    Program_to_Open_with_Icon.Image = My.Resources.Resources.CSVview
                End If
                '
                If MainProgram.DVD_Image Then
                    ' For a DVD image the box is always disabled and unchecked; the label only
                    ' reports whether the package is already present.
                    Check_for_KB2981685.Enabled = False
                    Check_for_KB2981685.Checked = False
                    '
                    If MainProgram.KB2981685_is_Installed Then
                        KB2981685_TEXT.ForeColor = Color.Red
                        KB2981685_TEXT.Text = "prohibited but found"
                        ToolTip1.SetToolTip(KB2981685_TEXT, "KB2981685 found!" & Chr(13) & Chr(10) & "But prohibited for DVD image!")
                    Else
                        KB2981685_TEXT.ForeColor = Color.Green
                        KB2981685_TEXT.Text = "prohibited"
                        ToolTip1.SetToolTip(KB2981685_TEXT, "KB2981685 not found!" & Chr(13) & Chr(10) & "And prohibited for DVD image!")
                    End If
                Else
                    ' Outside a DVD image the box also starts disabled. Only the final "missing"
                    ' branch below enables it.
                    Check_for_KB2981685.Enabled = False
                    Check_for_KB2981685.Checked = False
                    '
                    If MainProgram.KB2981685_is_Installed Then
                        KB2981685_TEXT.ForeColor = Color.Green
                        KB2981685_TEXT.Text = "already installed"
                        ToolTip1.SetToolTip(KB2981685_TEXT, "KB2981685 is already installed!" & Chr(13) & Chr(10) & "Nothing to do here!")
                    Else
                        KB2981685_TEXT.ForeColor = Color.Red
                        ' Blocking reasons are tested in this order and only the first one found
                        ' is shown: pending updates, then BAD packages, then RTM files.
                        If MainProgram.Pending_updates_exists Then
                            KB2981685_TEXT.Text = "pending updates"
                            ToolTip1.SetToolTip(KB2981685_TEXT, "KB2981685 is missing!" & Chr(13) & Chr(10) & "Checking disabled due to pending update operations!")
                        ElseIf MainProgram.Number_of_BAD_input_Packages Then
                            KB2981685_TEXT.Text = "BAD updates to remove"
                            ToolTip1.SetToolTip(KB2981685_TEXT, "KB2981685 is missing!" & Chr(13) & Chr(10) & "Checking disabled due to BAD updates to remove!")
                        ElseIf MainProgram.RTM_FILES_FOUND Then
                            KB2981685_TEXT.Text = "RTM files found"
                            ToolTip1.SetToolTip(KB2981685_TEXT, "KB2981685 is missing!" & Chr(13) & Chr(10) & "Checking disabled due to RTM files found!")
                        Else
                            KB2981685_TEXT.Text = "missing"
                            ToolTip1.SetToolTip(KB2981685_TEXT, "KB2981685 is missing!" & Chr(13) & Chr(10) & "If you check this box only update 2981685 will be installed!")
                            ' The only place that sets we_can_enable_Check_for_KB2981685, which
                            ' Check_enable_copier later uses to decide whether it may re-enable
                            ' the box.
                            Check_for_KB2981685.Enabled = True
                            we_can_enable_Check_for_KB2981685 = Check_for_KB2981685.Enabled
                        End If
                    End If
                End If
                '
                Check_Repo_Folder()
                '
                Set_Updater_Values()
                ' Pre-checks the box when it can be enabled and no other updates are queued, so
                ' that package alone is the default action.
                If we_can_enable_Check_for_KB2981685 And (MainProgram.Updates_to_Add = 0) Then
                    Check_for_KB2981685.Checked = True
                End If
                ' Check_Repo_Folder above has already decided through Check_enable_downloader
                ' whether downloading is possible, so the details option is hidden when it is not.
                If Not Download_missing_updates.Enabled Then
                    CheckBox_Show_download_details.Visible = False
                End If
            End If
            '
            '
            '
            If Testlauf.Text = Program_End_String Then
                ' Uses an exact match, unlike the StartsWith test above, so only a text of exactly
                ' "Program End" locks every input.
                With Me
                    .Working_Folder.Enabled = False
                    .Create_Updater.Enabled = False
                    .Limit_to_75.Enabled = False
                    .OpenFile.Enabled = False
                    .Download_missing_updates.Enabled = False
                    .CheckBox_Show_download_details.Enabled = False
                    .Start_Stop_Download.Visible = False
                    .Repo_Folder_Check_Button.Visible = False
                    .MaxNumberofUpdates.Enabled = False
                    .Browse_Working_Folder.Enabled = False
                    .Create_Outputfile_Excel.Enabled = False
                    .Create_Outputfile_Notepad.Enabled = False
                End With
            End If
        End If
        '
        MainProgram.JaClicked = False
        ' Cleared on every load so that only a later click on OK or Cancel in this session sets a
        ' result.
        MainProgram.NeinClicked = False
        '
    End Sub 'Form1_Load

    ''' <summary>
    ''' Both checks run because Check_Repo_Folder leads to Check_enable_copier, which depends on the
    ''' working folder existing.
    ''' </summary>
    Private Sub Working_Folder_TextChanged(sender As Object, e As EventArgs) Handles Working_Folder.TextChanged
        Check_Working_Folder()
        Check_Repo_Folder()
    End Sub

    ''' <summary>
    ''' The Static colour is captured on the first call per form instance, before anything has
    ''' turned the box red, and is used to undo the red later.
    ''' </summary>
    Private Sub Check_Working_Folder()
        'Initialize the static variable to the color that is normal.
        Static myNormalBackColor As Color = Working_Folder.BackColor
        '
        'If not existant change color
        If Not My.Computer.FileSystem.DirectoryExists(Working_Folder.Text) Then
            Working_Folder.BackColor = Color.Red
            Working_Folder_not_found.Visible = True
        Else
            Working_Folder.BackColor = myNormalBackColor
            Working_Folder_not_found.Visible = False
        End If
    End Sub

    Private Sub Limit_to_75_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Limit_to_75.CheckedChanged
        ' The count box is editable only while the limit is switched on.
        Me.MaxNumberofUpdates.Enabled = Me.Limit_to_75.Checked
    End Sub

    Private Sub Browse_Working_Folder_Click(sender As Object, e As EventArgs) Handles Browse_Working_Folder.Click
        ' The dialog starts at the current working folder only if that folder exists. An empty
        ' selection leaves the text unchanged.
        Dim FolderDiag As New FolderBrowserDialog()
        With FolderDiag
            .ShowNewFolderButton = True
            If My.Computer.FileSystem.DirectoryExists(Working_Folder.Text) Then
                .SelectedPath = Working_Folder.Text
            End If
            .Description = "Select the folder where the updates from the repository are copied to"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not .SelectedPath = "" Then
                    ' Clearing the text first makes TextChanged fire even when the chosen path
                    ' equals the current text, so the folder checks run again.
                    Working_Folder.Text = ""
                    Working_Folder.Text = .SelectedPath
                End If
            End If
        End With
        '
        'Check repo and working folder (enables Download)
        Check_Working_Folder()
        Check_Repo_Folder()
    End Sub

    ''' <summary>
    ''' The Static locals keep the remover, updater and copier states from before the box was
    ''' checked. They are False until the box is first checked on this form instance.
    ''' </summary>
    Private Sub Check_for_KB2981685_CheckedChanged(sender As Object, e As EventArgs) Handles Check_for_KB2981685.CheckedChanged
        Static Old_Create_Remover_Enabled As Boolean
        Static Old_Create_Remover_Checked As Boolean
        Static Old_Create_Updater_Enabled As Boolean
        Static Old_Create_Updater_Checked As Boolean
        Static Old_Create_copier_Enabled As Boolean
        Static Old_Create_copier_Checked As Boolean
        ' Check_Repository reaches Updates_to_Add_x, which reads this box's Checked state, so the
        ' missing count includes or drops that package.
        If Not Iam_in_Check_Repository Then
            Check_Repository()
        End If
        ' Checking the box forces the remover off and the updater and copier on, after saving
        ' their states for a later uncheck.
        If Check_for_KB2981685.Checked Then
            Old_Create_Remover_Enabled = Create_Remover.Enabled
            Create_Remover.Enabled = False
            Old_Create_Remover_Checked = Create_Remover.Checked
            Create_Remover.Checked = False
            '
            Old_Create_Updater_Enabled = Create_Updater.Enabled
            Create_Updater.Enabled = True
            Old_Create_Updater_Checked = Create_Updater.Checked
            Create_Updater.Checked = True
            '
            Old_Create_copier_Enabled = Create_copier.Enabled
            Create_copier.Enabled = True
            Old_Create_copier_Checked = Create_copier.Checked
            Create_copier.Checked = True
        Else
            ' The remover is always restored on uncheck; the updater and copier are restored only
            ' outside Check_enable_copier.
            Create_Remover.Enabled = Old_Create_Remover_Enabled
            Create_Remover.Checked = Old_Create_Remover_Checked
            ' A blocking branch of Check_enable_copier unchecks this box after forcing the copier
            ' and updater off, and they stay off.
            If Not Iam_in_Check_enable_copier Then
                Create_Updater.Enabled = Old_Create_Updater_Enabled
                Create_Updater.Checked = Old_Create_Updater_Checked
                '
                Create_copier.Enabled = Old_Create_copier_Enabled
                Create_copier.Checked = Old_Create_copier_Checked
            End If

        End If
        ' Recomputes the last download position for the new box state, which in turn re-evaluates
        ' the downloader and copier.
        Updates_to_Add_x()
    End Sub

    Private Sub Create_Updater_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_Updater.CheckedChanged
        ' The "Testlauf" text makes every option handler a no-op.
        If Testlauf.Text = "Testlauf" Then Exit Sub
        '
        If Not Iam_in_Check_enable_copier Then
            Check_enable_copier()
        End If
        ' Runs even inside Check_enable_copier, so the limit controls always follow the updater's
        ' current state.
        Set_Updater_Values()
    End Sub

    ''' <summary>
    ''' Shows and enables the limit controls only while the updater is checked and the run is not
    ''' for a DVD image. Otherwise it hides them and saves the limit choice.
    ''' </summary>
    Private Sub Set_Updater_Values()
        'Disable/Enable limit_75
        If Create_Updater.Checked And Not DVD_Image Then
            Limit_to_75.Enabled = True
            Limit_to_75.Checked = Old_Limit_to_75_Checked
            Limit_to_75.Visible = True
            MaxNumberofUpdates.Visible = True
            limit_text.Visible = True
        Else
            ' Saved before unchecking, and only while the box is enabled, so re-enabling the
            ' updater restores the user's limit choice.
            If Limit_to_75.Enabled Then Old_Limit_to_75_Checked = Limit_to_75.Checked
            Limit_to_75.Enabled = False
            Limit_to_75.Checked = False
            Limit_to_75.Visible = False
            MaxNumberofUpdates.Visible = False
            limit_text.Visible = False
        End If

    End Sub

    Private Sub Create_copier_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_copier.CheckedChanged
        If Testlauf.Text = "Testlauf" Then Exit Sub
        ' Skipped when Check_enable_copier itself set Checked, which would otherwise recurse.
        If Not Iam_in_Check_enable_copier Then
            Check_enable_copier()
        End If
    End Sub

    ''' <summary>
    ''' Decides whether the copier, updater and KB box may be used, testing blocking conditions in a
    ''' fixed order. The first match forces all three off and shows its message, and with no match
    ''' the saved user states come back.
    ''' </summary>
    Private Sub Check_enable_copier()
        Iam_in_Check_enable_copier = True
        ' Saves the current choices only while the controls are enabled, so a forced-off state
        ' never overwrites what the user had chosen.
        If Create_copier.Enabled Then
            Old_Create_copier_Checked = Create_copier.Checked
            Old_Create_Updater_Checked = Create_Updater.Checked
        End If
        If Check_for_KB2981685.Enabled Then
            Old_Check_for_KB2981685_Checked = Check_for_KB2981685.Checked
        End If
        '
        '
        '
        '
        Create_Copier_error.Visible = False
        Create_Copier_error.ForeColor = Color.Red

        ' RTM files block everything, whatever the folders or the download count.
        If RTM_FILES_FOUND Then
            Create_Copier_error.Text = "Remove beta packages" & Chr(13) & Chr(10) & "to enable Copier and Updater"
            Create_Copier_error.Visible = True
            '
            Create_copier.Checked = False
            Create_copier.Enabled = False
            '
            Create_Updater.Checked = False
            Create_Updater.Enabled = False
            '
            Check_for_KB2981685.Checked = False
            Check_for_KB2981685.Enabled = False
        ElseIf (Index_of_last_Update_to_Download = 0) And (Not we_can_enable_Check_for_KB2981685) Then
            ' Nothing to download and the KB box cannot be offered: the message is shown in green
            ' because nothing is wrong.
            Create_Copier_error.Text = "Nothing to do here"
            Create_Copier_error.ForeColor = Color.Green
            Create_Copier_error.Visible = True
            '
            Create_copier.Checked = False
            Create_copier.Enabled = False
            '
            Create_Updater.Checked = False
            Create_Updater.Enabled = False
            '
            Check_for_KB2981685.Checked = False
            Check_for_KB2981685.Enabled = False
        ElseIf Number_of_Files_missing_in_Repo = -1 Then
            ' A count of -1 from Check_Repository means the repository folder is missing. The
            ' message also asks for the working folder when that is missing too.
            Create_Copier_error.Visible = True
            ' Wenn der Working Folder nicht vorhanden ist
            If Not My.Computer.FileSystem.DirectoryExists(Working_Folder.Text) Then
                Create_Copier_error.Text = "create working and repo folder" & Chr(13) & Chr(10) & "to enable Copier and Updater"

            Else
                Create_Copier_error.Text = "create repo folder" & Chr(13) & Chr(10) & "to enable Copier and Updater"
            End If
            '
            Create_Copier_error.Visible = True
            '
            Create_copier.Checked = False
            Create_copier.Enabled = False
            '
            Create_Updater.Checked = False
            Create_Updater.Enabled = False
            '
            Check_for_KB2981685.Checked = False
            Check_for_KB2981685.Enabled = False
            ' Wenn kein working folder vorhanden ist
        ElseIf Not My.Computer.FileSystem.DirectoryExists(Working_Folder.Text) Then
            ' The repository exists, but the copier needs a working folder to copy into.
            Create_Copier_error.Visible = True
            Create_Copier_error.Text = "create working folder" & Chr(13) & Chr(10) & "to enable Copier"
            Create_Copier_error.Visible = True
            '
            Create_copier.Checked = False
            Create_copier.Enabled = False
            '
            Create_Updater.Checked = False
            Create_Updater.Enabled = False
            '
            Check_for_KB2981685.Checked = False
            Check_for_KB2981685.Enabled = False
        Else
            ' No blocking condition applies, so the saved choices are restored. The KB box is
            ' touched only when it may be enabled at all.
            Create_copier.Checked = Old_Create_copier_Checked
            Create_copier.Enabled = True
            Create_Updater.Checked = Old_Create_Updater_Checked
            Create_Updater.Enabled = True
            If we_can_enable_Check_for_KB2981685 Then
                Check_for_KB2981685.Checked = Old_Check_for_KB2981685_Checked
                Check_for_KB2981685.Enabled = True
            End If

        End If
        '
        '
        Iam_in_Check_enable_copier = False
    End Sub

    ''' <summary>
    ''' Returns the last super_ADD position to handle and stores it in
    ''' Index_of_last_Update_to_Download. It starts at MainProgram.Updates_to_Add and advances while
    ''' the next entry is nonzero. Example: Updates_to_Add = 3 with super_ADD(4) = 17 and
    ''' super_ADD(5) = 0 gives 4, or 5 when the KB box is checked and the test below matches.
    ''' </summary>
    Private Function Updates_to_Add_x() As Integer
        '
        'Search for last update in ADD position
        Updates_to_Add_x = MainProgram.Updates_to_Add
        Do While MainProgram.super_ADD(Updates_to_Add_x + 1) <> 0
            Updates_to_Add_x += 1
        Loop
        '
        'If Check_for_KB2981685 then increase the Index by 1
        If Check_for_KB2981685.Checked Then
            ' The loop stops only where super_ADD(x+1) is 0, so this reads PackInput(0). One more
            ' position is included when that entry's KB matches.
            If PackInput(MainProgram.super_ADD(Updates_to_Add_x + 1)).KB = 2981685 Then
                Updates_to_Add_x += 1
            End If
        End If
        '
        Index_of_last_Update_to_Download = Updates_to_Add_x
        ' Each caller of this function therefore also refreshes the downloader and copier states,
        ' unless one of them is already running.
        If Not Iam_in_Check_enable_downloader Then
            Check_enable_downloader()
        End If
        If Not Iam_in_Check_enable_copier Then
            Check_enable_copier()
        End If
    End Function

    ''' <summary>
    ''' Setting Repo_Folder.Text raises Repo_Folder_TextChanged, which runs the folder checks, so no
    ''' explicit check follows here.
    ''' </summary>
    Private Sub Browse_Repo_Folder_Click(sender As Object, e As EventArgs) Handles Browse_Repo_Folder.Click
        Dim FolderDiag As New FolderBrowserDialog()
        With FolderDiag
            .ShowNewFolderButton = True
            If My.Computer.FileSystem.DirectoryExists(Repo_Folder.Text) Then
                .SelectedPath = Repo_Folder.Text
            End If
            .Description = "Select the <windows update repository> folder"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not .SelectedPath = "" Then
                    Repo_Folder.Text = .SelectedPath
                End If
            End If
        End With
    End Sub

    Private Sub Repo_Folder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repo_Folder.TextChanged
        Check_Repo_Folder()
    End Sub

    Private Sub Check_Repo_Button_Click(sender As Object, e As EventArgs) Handles Repo_Folder_Check_Button.Click
        Check_Repository()
    End Sub

    ''' <summary>
    ''' Colours the repository box and shows the check button by whether the folder exists, then
    ''' recounts missing files unless a count is already running.
    ''' </summary>
    Private Sub Check_Repo_Folder()
        'Exit routine in testlauf option
        If Testlauf.Text = "Testlauf" Then Exit Sub
        '
        'Initialize the static variable to the color that is normal.
        Static myNormalBackColor As Color = Repo_Folder.BackColor
        Dim old_Working_Folder_text As Integer
        '
        '
        old_Working_Folder_text = 0
        '
        If Not My.Computer.FileSystem.DirectoryExists(Repo_Folder.Text) Then
            Repo_Folder.BackColor = Color.Red
            Repo_Folder_not_found.Visible = True
            Repo_Folder_not_found.Text = "folder does not exist"
            '
            Repo_Folder_Check_Button.Visible = False
        Else
            Repo_Folder.BackColor = myNormalBackColor
            Repo_Folder_not_found.Visible = False
            Repo_Folder_not_found.Text = ""

            'Check missing updates
            Repo_Folder_Check_Button.Visible = True
        End If

        If Not Iam_in_Check_Repository Then
            Check_Repository()
        End If

    End Sub

    ''' <summary>
    ''' Counts the packages at super_ADD positions 1 to the last position that have a download path
    ''' but no acceptable file in the repository folder, shows the count and returns it; -1 means
    ''' the folder is missing. Example: three positions with paths and two files present give 1,
    ''' shown in red as "1 file missing".
    ''' </summary>
    Public Function Check_Repository() As Integer
        Iam_in_Check_Repository = True
        '
        ' Anzahl der Updates
        Dim index As Integer
        Dim index_repo_folder As String
        Dim fileread_Exist As Boolean
        Dim fileread_Exist_down_load As Boolean
        '
        Number_of_Files_missing_in_Repo = 0
        '
        'Search for last update in ADD position
        Index_of_last_Update_to_Download = Updates_to_Add_x()

        'Search for missing updates
        If System.IO.Directory.Exists(Repo_Folder.Text) Then
            '
            For index = 1 To Index_of_last_Update_to_Download
                ' Packages without a download path are never counted as missing, since there is
                ' nothing to download for them.
                If PackInput(super_ADD(index)).Down_load_path <> "" Then
                    '
                    index_repo_folder = PackInput(super_ADD(index)).filename
                    ' With USE_cab_Files set, the file may also sit in the repository under its
                    ' .cab name.
                    If USE_cab_Files Then
                        index_repo_folder = PackInput(super_ADD(index)).filename.Replace(".msu", ".cab")
                    End If
                    ' A package counts as present if either name exists and passes the size check.
                    fileread_Exist = System.IO.File.Exists(Repo_Folder.Text & "\" & PackInput(super_ADD(index)).filename) And File_Size_of_existing_update_is_ok(Repo_Folder.Text & "\" & PackInput(super_ADD(index)).filename, PackInput(super_ADD(index)))
                    fileread_Exist_down_load = System.IO.File.Exists(Repo_Folder.Text & "\" & index_repo_folder) And File_Size_of_existing_update_is_ok(Repo_Folder.Text & "\" & index_repo_folder, PackInput(super_ADD(index)))
                    If Not fileread_Exist And Not fileread_Exist_down_load Then
                        Number_of_Files_missing_in_Repo += 1
                    End If
                End If
            Next
            Select Case Number_of_Files_missing_in_Repo
                Case 0
                    Repo_Folder_not_found.Text = "No files missing"
                    Repo_Folder_not_found.ForeColor = Color.Green
                    ' With nothing missing, confirming is allowed straight away.
                    OK_Button.Enabled = True
                    Check_enable_downloader()
                Case 1
                    Repo_Folder_not_found.Text = "1 file missing"
                    Repo_Folder_not_found.ForeColor = Color.Red
                Case Else
                    Repo_Folder_not_found.Text = Number_of_Files_missing_in_Repo & " files missing"
                    Repo_Folder_not_found.ForeColor = Color.Red

            End Select
            Repo_Folder_not_found.Visible = True
        Else
            Repo_Folder_not_found.Text = "folder does not exist"
            Repo_Folder_not_found.ForeColor = Color.Red
            Repo_Folder_not_found.Visible = True
            ' -1 tells Check_enable_copier and Check_enable_downloader that the repository folder
            ' is missing.
            Number_of_Files_missing_in_Repo = -1
        End If
        '
        Check_Repository = Number_of_Files_missing_in_Repo
        '
        If Not Iam_in_Check_enable_downloader Then
            ' Re-evaluates dependent controls with the fresh count. The nested-call guards prevent
            ' loops back into this function.
            Check_enable_downloader()
        End If
        '
        If Not Iam_in_Check_enable_copier Then
            Check_enable_copier()
        End If
        Iam_in_Check_Repository = False
        '
    End Function

    ''' <summary>
    ''' Decides whether the download option may be used and whether OK is allowed. While downloading
    ''' is chosen and files are missing, OK stays off until a download run finishes.
    ''' </summary>
    Private Sub Check_enable_downloader()
        Iam_in_Check_enable_downloader = True
        Download_missing_updates_error.Visible = False
        ' Saves the user's choice only while the box is enabled, as Check_enable_copier does.
        If Download_missing_updates.Enabled Then
            Old_Download_missing_updates_Checked = Download_missing_updates.Checked
        End If

        ' RTM files block downloading, but OK stays enabled.
        If RTM_FILES_FOUND Then
            OK_Button.Enabled = True
            Download_missing_updates_error.Text = "Remove packages" & Chr(13) & Chr(10) & "to enable downloader"
            Download_missing_updates_error.Visible = True
            '
            Download_missing_updates.Checked = False
            Download_missing_updates.Enabled = False
        ElseIf (Index_of_last_Update_to_Download = 0) Then
            ' Nothing is queued, so there is nothing to download.
            OK_Button.Enabled = True
            '
            Download_missing_updates.Checked = False
            Download_missing_updates.Enabled = False

        ElseIf Number_of_Files_missing_in_Repo = -1 Then
            Download_missing_updates_error.Visible = True
            '
            Download_missing_updates.Checked = False
            Download_missing_updates.Enabled = False
            OK_Button.Enabled = True
        ElseIf Number_of_Files_missing_in_Repo = 0 Then
            ' Nothing is missing. The box is disabled unless a download already happened, so the
            ' user still sees the finished option.
            OK_Button.Enabled = True
            If Not I_have_downloaded_something Then
                Download_missing_updates.Checked = False
                Download_missing_updates.Enabled = False
            End If
        Else
            ' Files are missing: the saved choice returns. OK and the start button are tied so
            ' that exactly one of them is enabled while downloading is chosen.
            Download_missing_updates.Checked = Old_Download_missing_updates_Checked
            Download_missing_updates.Enabled = True
            OK_Button.Enabled = Not Download_missing_updates.Checked
            Start_Stop_Download.Enabled = Download_missing_updates.Checked
        End If
        '
        Iam_in_Check_enable_downloader = False
    End Sub

    Private Sub Download_missing_updates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Download_missing_updates.CheckedChanged
        If Testlauf.Text = "Testlauf" Then Exit Sub
        '
        If Not Iam_in_Check_enable_downloader Then
            Check_enable_downloader()
        End If
        ' Shows the thread, rate, ETA and start controls only while downloading is chosen, and
        ' restores the saved details choice.
        If Download_missing_updates.Checked Then
            CheckBox_Show_download_details.Visible = True
            CheckBox_Show_download_details.Enabled = True
            CheckBox_Show_download_details.Checked = Old_CheckBox_Show_download_details_Checked
            Max_threads_text.Visible = True
            UpDownBox_MaxNumberofThreads.Visible = True
            Threads_text.Visible = True
            Num_of_acitve_thread_text.Visible = True
            Download_rate_text.Visible = True
            Download_Rate.Visible = True
            max_eta_text.Visible = True
            ETA_time.Visible = True
            Start_Stop_Download.Visible = True
            '
        Else
            CheckBox_Show_download_details.Visible = False
            ' Saved before unchecking so the next check brings the user's details choice back.
            Old_CheckBox_Show_download_details_Checked = CheckBox_Show_download_details.Checked
            CheckBox_Show_download_details.Checked = False
            CheckBox_Show_download_details.Enabled = False
            Max_threads_text.Visible = False
            UpDownBox_MaxNumberofThreads.Visible = False
            Threads_text.Visible = False
            Num_of_acitve_thread_text.Visible = False
            Download_rate_text.Visible = False
            Download_Rate.Visible = False
            max_eta_text.Visible = False
            ETA_time.Visible = False
            Start_Stop_Download.Visible = False
            OK_Button.Enabled = True
        End If
    End Sub

    Private Sub CheckBox_Show_download_details_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Show_download_details.CheckedChanged
        ' The shared string is read by worker threads in Download_File_thread, and both sides lock
        ' around it.
        SyncLock (show_download_details)
            If CheckBox_Show_download_details.Checked Then
                show_download_details = "TRUE"
            Else
                show_download_details = "FALSE"
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Applies the spinner value as the new thread limit. While a run is active and the limit rises
    ''' above the running count, CreateThreads starts threads in the empty slots.
    ''' </summary>
    Private Sub UpDownBox_MaxNumberofThreads_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownBox_MaxNumberofThreads.ValueChanged
        Dim Inkrement_number As Integer
        '
        Inkrement_number = Interlocked.Read(MainProgram.MaxNumberofThreads)
        ' Writes the new value only if the limit still equals what was just read, so a change made
        ' in between is not overwritten.
        Interlocked.CompareExchange(MainProgram.MaxNumberofThreads, Convert.ToInt32(Me.UpDownBox_MaxNumberofThreads.Value), Inkrement_number)
        '
        Dim Downloads_running As Boolean = Interlocked.Read(MainProgram.Number_of_Threads_Running) > 0
        Dim Below_thread_limit As Boolean = Interlocked.Read(MainProgram.Number_of_Threads_Running) < Interlocked.Read(MainProgram.MaxNumberofThreads)
        If (Downloads_running And Below_thread_limit) Then
            CreateThreads()
            '
        ElseIf (MainProgram.MaxNumberofThreads = 0) And (Interlocked.Read(MainProgram.Number_of_Threads_Running)) = 0 Then
            Interlocked.CompareExchange(MainProgram.MaxNumberofThreads, 1, 0)
            Me.UpDownBox_MaxNumberofThreads.Value = 1
        End If

    End Sub

    ''' <summary>
    ''' The button text is the run state: "Download" starts a run and "Cancel" stops one.
    ''' </summary>
    Private Sub Start_Stop_Download_Click(sender As Object, e As EventArgs) Handles Start_Stop_Download.Click
        Dim enable_disable As Boolean
        If Start_Stop_Download.Text = "Download" Then
            ' False disables the folder, option and dialog buttons for the duration of the run.
            ' Setting Iam_in_Check_enable_downloader also keeps the downloader checks from
            ' re-enabling them meanwhile.
            enable_disable = False
            '
            Iam_in_Check_enable_downloader = True
            '
            Start_Stop_Download.Enabled = enable_disable
            Repo_Folder.Enabled = enable_disable
            Browse_Repo_Folder.Enabled = enable_disable
            Download_missing_updates.Enabled = enable_disable
            OK_Button.Enabled = enable_disable
            CANCEL_Button.Enabled = enable_disable
            Action_Text.Text = "Downloading ..."
            ' The progress bar spans the current missing-file count;
            ' SetNumberOfDownloadedFilesSave clamps it at this maximum.
            ProgressBar1.Maximum = Number_of_Files_missing_in_Repo
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = 0
            ProgressBar1.Step = 1
            Outputfilename.Text = "number of downloaded files: "
            max_rate = 0
            '
            'Start MainProgram.MaxNumberofThreads times a downloadthread
            If (Interlocked.Read(MainProgram.MaxNumberofThreads) > 0) And (Interlocked.Read(MainProgram.Number_of_Threads_Running)) = 0 Then
                '
                'Start downloads
                CreateThreads()
                '
                'Start timer 1 that checks the downloaded file and change some GUI features
                Timer1.Interval = 200
                ' Threads start, and the timer polls every 200 ms, only if the limit is positive
                ' and no thread is still running. Otherwise the button keeps its "Download" text.
                Timer1.Start()
                Start_Stop_Download.Text = "Cancel"
            End If
            Start_Stop_Download.Enabled = True
        Else
            'Cancel ALL threads
            If (Interlocked.Read(MainProgram.Number_of_Threads_Running)) <> 0 Then
                ' CancelThreads blocks until every worker has ended. The shorter timer interval
                ' then speeds up the UI refresh.
                Start_Stop_Download.Enabled = False
                CancelThreads()
                Timer1.Interval = 40
                Application.DoEvents()
            End If
            '
            Download_finished(True)
            '
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through Invoke from a worker. The text argument is not used, and each
    ''' call adds one finished download.
    ''' </summary>
    Sub SetNumberOfDownloadedFilesSave(ByVal [text] As String)
        ProgressBar1.Value = Math.Min(ProgressBar1.Value + 1, ProgressBar1.Maximum)
        Outputfilename.Text = "# of downloaded files: " & ProgressBar1.Value
    End Sub

    ''' <summary>
    ''' Ends a run: it re-enables the inputs, recounts the repository and decides between OK and
    ''' starting again. It is called on cancel, and by Timer1_Tick when all threads have ended.
    ''' </summary>
    Private Sub Download_finished(enable_disable As Boolean)
        Repo_Folder.Enabled = enable_disable
        ' Keeps Download_missing_updates enabled in Check_enable_downloader even when nothing is
        ' missing afterwards.
        I_have_downloaded_something = True
        Browse_Repo_Folder.Enabled = enable_disable
        CANCEL_Button.Enabled = enable_disable
        Download_missing_updates.Enabled = enable_disable
        Download_missing_updates.Checked = True
        ' Lifts the guard set at start so the checks below can update the download controls again.
        Iam_in_Check_enable_downloader = False
        Start_Stop_Download.Text = "Download"

        ' A fresh recount decides the outcome: with nothing missing only OK is offered, otherwise
        ' downloading again is required before OK.
        If Check_Repository() = 0 Then
            Start_Stop_Download.Enabled = False
            OK_Button.Enabled = True
        Else
            Start_Stop_Download.Enabled = enable_disable
            OK_Button.Enabled = False
        End If
        ' Clears the running count only when the controls are being re-enabled.
        If (enable_disable) Then Interlocked.Exchange(Number_of_Threads_Running, 0)
        ' Raises a limit of 0 to 1 and shows the result in the spinner.
        Interlocked.CompareExchange(MainProgram.MaxNumberofThreads, 1, 0)
        UpDownBox_MaxNumberofThreads.Value = Interlocked.Read(MainProgram.MaxNumberofThreads)
        ' The next run starts claiming from the first position again.
        Interlocked.Exchange(Next_file_to_test, 1)
    End Sub

    Sub SetNumberOfRunningThreadsSave(ByVal [text] As String)
        Num_of_acitve_thread_text.Text = [text]
    End Sub

    ''' <summary>
    ''' Sets the shared cancel flag that workers poll, waits for every thread to end, then resets
    ''' the counters and clears the flag before recounting the repository.
    ''' </summary>
    Private Sub CancelThreads()
        Interlocked.Exchange(cancel_all_downloads, 1)
        UpDownBox_MaxNumberofThreads.Enabled = False
        CheckBox_Show_download_details.Enabled = False
        ' Slots are checked from 10 down to 0, and the loop waits on each live thread in turn.
        For i As Integer = downloadthread.Length - 1 To 0 Step -1
            If downloadthread(i) IsNot Nothing Then
                If downloadthread(i).IsAlive Then
                    ' DoEvents keeps the UI thread pumping messages, so a worker blocked in
                    ' Me.Invoke can finish instead of waiting on this loop forever.
                    Do Until Not downloadthread(i).IsAlive
                        System.Windows.Forms.Application.DoEvents()
                    Loop
                End If
            End If
        Next i
        Number_of_Threads_Running = 0
        Interlocked.Exchange(Next_file_to_test, 1)
        UpDownBox_MaxNumberofThreads.Enabled = True
        CheckBox_Show_download_details.Enabled = True
        ' The flag is cleared only after every thread has ended, so no worker misses the cancel.
        Interlocked.Exchange(cancel_all_downloads, 0)
        'Check number in repository
        If Not Iam_in_Check_Repository Then
            Check_Repository()
        End If
    End Sub

    ''' <summary>
    ''' Fills slots 1 up to the thread limit with new worker threads, replacing only empty or
    ''' finished ones, so calling it again adds threads without duplicating live ones.
    ''' </summary>
    Private Sub CreateThreads()
        Dim next_thread As Threading.Thread
        For i As Long = 1 To Interlocked.Read(MainProgram.MaxNumberofThreads)
            If (downloadthread(i) Is Nothing) OrElse (Not downloadthread(i).IsAlive) Then
                next_thread = New Threading.Thread(AddressOf Me.Create_Thread)
                downloadthread(i) = next_thread
                downloadthread_id(i) = downloadthread(i).ManagedThreadId
                '
                downloadthread(i).IsBackground = True '<- mark your threads as
                ' Lowest priority keeps downloads from competing with the UI thread. The slot
                ' number is passed as the thread argument.
                downloadthread(i).Priority = System.Threading.ThreadPriority.Lowest
                '                                          Background threads will
                '                                          close if the main process closes
                downloadthread(i).Start(i)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Worker loop. It claims the next position under a lock, downloads that package if neither
    ''' filename is present in the repository, and repeats until positions run out, the running
    ''' count exceeds the limit, or cancel is set.
    ''' </summary>
    Public Sub Create_Thread(ByVal Thread_number As Object)
        Try
            ' Counted on entry. The Finally block decrements on every exit, including each Exit
            ' Sub inside the Try.
            Interlocked.Increment(MainProgram.Number_of_Threads_Running)
            '
            Dim s As New URL_Filepath
            Dim Current_Repo_Folder As String = ""
            Dim Current_FileName As String
            '
            Dim Index As Integer
            '
            Dim express As Boolean
            Dim unexpress As Boolean
            '
            Dim Downloaded_successfully As Boolean
            '
            'Do While thread number is <= maximum number of threads
            While Interlocked.Read(MainProgram.Number_of_Threads_Running) <= Interlocked.Read(MainProgram.MaxNumberofThreads)
                '
                If MainProgram.cancel_all_downloads = 1 Then Exit Sub
                '
                Index = CInt(Thread_number)

                ' Reading and advancing the counter under one lock gives each position to exactly
                ' one thread. Example: with a last position of 4, the thread that reads 5 exits.
                SyncLock mySyncLockValue
                    Index = Interlocked.Read(Next_file_to_test)
                    '
                    'Stop when there is no file left to test
                    If Index > Index_of_last_Update_to_Download Then
                        Exit Sub
                    Else
                        Interlocked.Increment(Next_file_to_test)
                    End If
                End SyncLock
                '
                ' read current repo folder text (thread safe)
                SyncLock (Repo_Folder.Text)
                    ' The folder text is copied once per file so both paths below use the same
                    ' folder.
                    Current_Repo_Folder = Repo_Folder.Text
                End SyncLock
                '
                Current_FileName = PackInput(super_ADD(Index)).filename
                ' The second name differs from the first only when USE_cab_Files maps .msu to
                ' .cab.
                If USE_cab_Files Then
                    Current_FileName = PackInput(super_ADD(Index)).filename.Replace(".msu", ".cab")
                End If
                '
                'Get filename
                Dim path_Filename As String
                Dim path_Filename_UnChanged As String
                ' path_Filename uses the package's own filename, and path_Filename_UnChanged uses
                ' the possibly .cab-mapped name.
                path_Filename = Current_Repo_Folder & "\" & PackInput(super_ADD(Index)).filename
                '
                path_Filename_UnChanged = Current_Repo_Folder & "\" & Current_FileName
                '
                express = System.IO.File.Exists(path_Filename) And File_Size_of_existing_update_is_ok(path_Filename, PackInput(super_ADD(Index)))
                unexpress = System.IO.File.Exists(path_Filename_UnChanged) And File_Size_of_existing_update_is_ok(path_Filename_UnChanged, PackInput(super_ADD(Index)))
                'Check if the file (in expanded or unexpanded form) is already existing in repo folder and if URL is existant
                If Not express And Not unexpress And Not (PackInput(super_ADD(Index)).Down_load_path = "") Then

                    ' Download file (ONLY NEW UPDATES)
                    '
                    s.URL = PackInput(super_ADD(Index)).Down_load_path.Trim(""""c)
                    ' The URL above has any surrounding double quotes trimmed. The download is
                    ' saved under path_Filename, and the package filename is what the form shows.
                    s.FilePath = Current_Repo_Folder
                    s.wait_for_close_pressed = False
                    s.InfoText = "KB" & Math.Abs(PackInput(MainProgram.super_ADD(Index)).KB)
                    s.thread_number = CInt(Thread_number)
                    s.FileName = path_Filename
                    s.Name_to_show = PackInput(super_ADD(Index)).filename
                    '
                    'Call form to download the update
                    Downloaded_successfully = Download_File_thread(s)
                    '
                    ' if download was sucessfull increment the downloaded files counter
                    If Downloaded_successfully Then
                        ' Workers run off the UI thread, so the progress update goes through
                        ' Me.Invoke. The direct branch is used only when no marshalling is needed.
                        If Num_of_acitve_thread_text.InvokeRequired Then
                            Dim d As New SetTextCallback(AddressOf SetNumberOfDownloadedFilesSave)
                            Me.Invoke(d, New Object() {""})
                        Else
                            ProgressBar1.Value = Math.Min(ProgressBar1.Value + 1, ProgressBar1.Maximum)
                            Outputfilename.Text = "# of downloaded files: " & ProgressBar1.Value
                        End If
                    End If
                    Application.DoEvents()
                End If
                '
                'Break immediateley when preview thread was already canceld
                If MainProgram.cancel_all_downloads Then
                    ' Polled after each file, so a cancel takes effect once the current download
                    ' has returned.
                    Exit Sub
                End If
                '
            End While
        Catch ex1 As Threading.ThreadAbortException
            ' An abort ends the worker silently. Other exceptions are reported per thread number,
            ' and in both cases Finally still decrements the running count.
            Exit Sub
        Catch ex2 As Exception
            MessageBox.Show("Error: Create_Thread " & CInt(Thread_number) & ControlChars.NewLine & ex2.Message & ControlChars.NewLine)
        Finally
            Interlocked.Decrement(MainProgram.Number_of_Threads_Running)
        End Try
    End Sub

    ''' <summary>
    ''' Thread entry point that takes its argument as Object and unboxes it to URL_Filepath.
    ''' </summary>
    Public Sub Download_updates_thread(ByVal URL_and_filepath As Object)
        Download_File_thread(CType(URL_and_filepath, URL_Filepath))
    End Sub

    ''' <summary>
    ''' Runs one download in a new Download_File form and returns True only if the form ends with
    ''' the "complete" status. The form's position is kept per thread number between files.
    ''' </summary>
    Function Download_File_thread(ByVal URL_and_filepath As URL_Filepath) As Boolean
        Dim Window_position As Drawing.Point
        Dim blDone As Boolean = False
        Dim thread_number As Integer
        '
        'Initialize thread number
        thread_number = URL_and_filepath.thread_number
        '
        'Create and initialize new form download
        Dim myForm As New Download_File
        '
        Try
            'Variable to store reflect the current state of the Window
            Dim Visibility As Boolean = False
            '
            'Disable showing the window
            myForm.Visible = False
            '
            myForm.StartPosition = FormStartPosition.Manual
            ' The thread number selects the saved window position and decides whether the form
            ' gets a tooltip.
            myForm.Thread_number = thread_number
            '
            'Set Window position (stored in thread_position(thread_number))
            If thread_position(thread_number).IsEmpty Then
                ' Windows cascade 20 px left and 30 px down per thread number. Example: on a
                ' 1920×1080 screen with a 400×200 form, thread 3 lands at (1460, 90); a number too
                ' large to fit falls back to 0 on that axis.
                If (Screen.PrimaryScreen.Bounds.Width - myForm.Size.Width - (20 * thread_number)) < 0 Then
                    Window_position.X = 0
                Else
                    Window_position.X = Math.Max(0, Screen.PrimaryScreen.Bounds.Width - myForm.Size.Width - (20 * thread_number))
                End If
                If ((thread_number * 30) + myForm.Size.Height) > Screen.PrimaryScreen.Bounds.Height Then
                    Window_position.Y = 0
                Else
                    Window_position.Y = Math.Min(Screen.PrimaryScreen.Bounds.Height - myForm.Size.Height, (thread_number * 30))
                End If
                ' Saved so later downloads on the same thread open at the same place.
                thread_position(thread_number) = Window_position
            End If
            '
            'Set Window name 
            myForm.Text = URL_and_filepath.FileName & " - download"
            '
            'Set Window location
            myForm.Location = thread_position(thread_number)
            '
            'Set text in elemts of window
            myForm.URL.Text = URL_and_filepath.URL
            myForm.URL_show.Text = URL_and_filepath.Name_to_show
            ' Only thread 0 gets the URL tooltip.
            If thread_number = 0 Then
                myForm.ToolTip1.SetToolTip(myForm, myForm.URL_show.Text)
            End If
            myForm.Download_Dir.Text = URL_and_filepath.FilePath
            myForm.KBnumber.Text = URL_and_filepath.InfoText
            '
            'Start timer with delay of 500 ms
            myForm.Timer1.Interval = 500
            ' The form's own timer is started before the download begins.
            myForm.Timer1.Start()
            '
            'Start form
            Dim show_download_details_bl As Boolean
            ' The shared flag is read under the same lock used by its writer, then the download is
            ' started either visibly or hidden.
            SyncLock (show_download_details)
                show_download_details_bl = (show_download_details = "TRUE")
            End SyncLock
            If show_download_details_bl Then
                myForm.Visible = True
                myForm.Location = thread_position(thread_number)
                ' Shown mode goes through the form's download button. Hidden mode calls
                ' cmdDownload_Direct instead.
                myForm.cmdDownload.PerformClick()
            Else
                myForm.Visible = False
                myForm.cmdDownload_Direct()
            End If
            Application.DoEvents()
            '=============================================================
            'Waiting for download to be completet
            While (1)
                'Wait for complete or cancel or failed
                Select Case myForm.Diftime.Text

                    ' Acts on the final status text the form leaves in Diftime. "cancelled",
                    ' "failed" and "search" show the form modally and then loop to read the status
                    ' again, so the user's action there decides the next step.
                    Case "complete"
                        blDone = True
                        ' The form stays open for the user only when wait_for_close_pressed was
                        ' set. Workers always pass False.
                        If (URL_and_filepath.wait_for_close_pressed) Then
                            myForm.Visible = False
                            myForm.Timer1.Interval = 500
                            myForm.Timer1.Start()
                            myForm.TopMost = True
                            myForm.ShowDialog()
                            myForm.TopMost = False
                        End If
                        Exit While

                    ' A cancelled download is shown modally so the user can decide what happens
                    ' next.
                    Case "cancelled"
                        myForm.Visible = False
                        myForm.Timer1.Interval = 500
                        myForm.Timer1.Start()
                        myForm.ShowDialog()

                    ' A failure is shown centred and topmost so the user notices it.
                    Case "failed"
                        myForm.StartPosition = FormStartPosition.CenterScreen
                        myForm.Visible = False
                        myForm.Timer1.Interval = 500
                        myForm.Timer1.Start()
                        myForm.TopMost = True
                        myForm.ShowDialog()
                        myForm.TopMost = False

                    ' An aborted download ends the wait with a False result.
                    Case "aborted"
                        myForm.Visible = False
                        Exit While

                    ' Opens a search page for the KB text in the default browser, then shows the
                    ' form again.
                    Case "search"
                        System.Diagnostics.Process.Start("http://tools-portal.example/searchapi1.php?pattern=" & myForm.KBnumber.Text)
                        myForm.Visible = False
                        myForm.Timer1.Interval = 500
                        myForm.Timer1.Start()
                        myForm.TopMost = True
                        myForm.ShowDialog()

                    ' Any other status text ends the wait with the result still False.
                    Case Else
                        Exit While

                End Select

            End While
        Catch ex1 As Threading.ThreadAbortException
        Catch ex2 As Exception
            MessageBox.Show("Error: Download_File_thread" & ControlChars.NewLine & ex2.Message & ControlChars.NewLine)
        Finally
            ' The form's last location is stored for this thread's next download, even after an
            ' error.
            thread_position(thread_number) = myForm.Location
            myForm.Close()
        End Try
        ' False unless the status loop saw "complete".
        Return blDone
    End Function

    ''' <summary>
    ''' Refreshes the rate, ETA and thread-count labels from the live threads in slots 1 to 10. It
    ''' also ends the run once no thread is alive while the button still reads "Cancel".
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Show
        Dim ind As Integer
        Dim Kilobytes_per_second As Long = 0
        Dim ETA_time_remaining As New TimeSpan(0)
        Dim read_threads As Integer = 0
        ' Rates are summed across live threads, and the ETA is the largest remaining time among
        ' them.
        For ind = 1 To 10
            If (Not downloadthread(ind) Is Nothing) Then
                If downloadthread(ind).IsAlive Then
                    Kilobytes_per_second += Download_Rates_of_Threads(ind)
                    If ETA_time_remaining < Download_Ticks_Remaining(ind) Then ETA_time_remaining = Download_Ticks_Remaining(ind)
                    read_threads += 1
                End If
            End If
        Next
        ' The peak is kept since the run started, because max_rate is reset on each start.
        If Kilobytes_per_second > max_rate Then
            max_rate = Kilobytes_per_second
        End If
        Download_Rate.Text = FormatFileSize(Kilobytes_per_second, True) & "it/sec  Max: " & FormatFileSize(max_rate, True) & "it/sec"
        ' Total hours are printed before minutes and seconds, so spans longer than a day still
        ' read correctly. Example: 1 day 2 h 5 min 9 s shows as 26:05:09.
        ETA_time.Text = (Int(ETA_time_remaining.TotalHours)).ToString("00:") & ETA_time_remaining.Minutes.ToString("00:") & ETA_time_remaining.Seconds.ToString("00")

        'IF all threads terminated and Cancel_button is visible hence download is still marked as in progress
        'THEN all downloads are canceled
        If read_threads = 0 And Start_Stop_Download.Text = "Cancel" Then
            ' All workers have ended on their own, so the run is finished as if cancelled.
            Download_finished(True)
        End If
        Num_of_acitve_thread_text.Text = CStr(read_threads)
    End Sub

    ''' <summary>
    ''' The two output checkboxes behave as a pair: checking one unchecks the other, and unchecking
    ''' one checks the other. Each change re-points OpenFile to the matching viewer.
    ''' </summary>
    Private Sub Create_file_for_Notepad_CheckedChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_Outputfile_Notepad.CheckedChanged
        If Create_Outputfile_Notepad.Checked Then
            ' This raises the other box's handler, whose Else branch re-checks this box, which is
            ' already checked, so no loop follows.
            Create_Outputfile_Excel.Checked = False
            If MainProgram.Open_in_CSVFileView_possible Then
                OpenFile.Text = "&Open BRITENIX-Output File with CSVView"
                Program_to_Open_with_Icon.Image = My.Resources.Resources.CSVview
            Else
                OpenFile.Text = "&Open BRITENIX-Output File with Notepad"
                Program_to_Open_with_Icon.Image = My.Resources.Resources.Notepad
            End If
            ' Opening is offered and pre-checked only when the chosen viewer is available.
            If Not MainProgram.Open_in_Notepad_possible Then
                OpenFile.Checked = False
                OpenFile.Enabled = False
            Else
                OpenFile.Checked = True
                OpenFile.Enabled = True
            End If
        Else
            ' Unchecking falls back to the spreadsheet output.
            Create_Outputfile_Excel.Checked = True
            OpenFile.Text = "&Open BRITENIX-Output File with Excel"
            Program_to_Open_with_Icon.Image = My.Resources.Resources.Excel
            If Not MainProgram.Open_in_Excel_possible Then
                OpenFile.Checked = False
                OpenFile.Enabled = False
            Else
                OpenFile.Checked = True
                OpenFile.Enabled = True
            End If
        End If
    End Sub

    Private Sub Create_file_for_Excel_CheckedChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_Outputfile_Excel.CheckedChanged
        If Create_Outputfile_Excel.Checked Then
            Create_Outputfile_Notepad.Checked = False
            OpenFile.Text = "&Open BRITENIX-Output File with Excel"
            Program_to_Open_with_Icon.Image = My.Resources.Resources.Excel
            If Not MainProgram.Open_in_Excel_possible Then
                OpenFile.Checked = False
                OpenFile.Enabled = False
            Else
                ' If opening is possible, only Enabled is set here and OpenFile keeps its current
                ' Checked state.
                OpenFile.Enabled = True
            End If
        Else
            Create_Outputfile_Notepad.Checked = True
            If MainProgram.Open_in_CSVFileView_possible Then
                OpenFile.Text = "&Open BRITENIX-Output File with CSVView"
                Program_to_Open_with_Icon.Image = My.Resources.Resources.CSVview
            Else
                OpenFile.Text = "&Open BRITENIX-Output File with Notepad"
                Program_to_Open_with_Icon.Image = My.Resources.Resources.Notepad
            End If
            If Not MainProgram.Open_in_Notepad_possible Then
                OpenFile.Checked = False
                OpenFile.Enabled = False
            Else
                OpenFile.Checked = True
                OpenFile.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when the file exists, its package's KB and Plattform match one of the
    ''' listed pairs, and its length differs from the expected size for its extension. Every other
    ''' case returns True, including a missing file, so callers combine it with File.Exists.
    ''' </summary>
    Private Function File_Size_of_existing_update_is_ok(ByVal tmppath As String, ByRef Pack As Package) As Boolean
        '
        Dim ExpectedFileSize As Long = 0
        File_Size_of_existing_update_is_ok = False
        If My.Computer.FileSystem.FileExists(tmppath) Then
            ' The expected sizes differ between .msu files and any other extension.
            If tmppath.EndsWith(".msu") Then
                Select Case Pack.KB
                    Case 2976978
                        ' For this KB, the size is checked only for filenames that contain "-V2",
                        ' in any letter case.
                        If Pack.filename.ToUpper.Contains("-V2") Then
                            Select Case Pack.Plattform
                                Case "x86"
                                    ExpectedFileSize = 2761489
                                Case "x64"
                                    ExpectedFileSize = 2958010
                            End Select
                        End If
                    Case 2693643
                        Select Case Pack.Plattform
                            Case "x86"
                                ExpectedFileSize = 99918668
                            Case "x64"
                                ExpectedFileSize = 107034814
                        End Select
                End Select
            Else
                Select Case Pack.KB
                    Case 2976978
                        If Pack.filename.ToUpper.Contains("-V2") Then
                            Select Case Pack.Plattform
                                Case "x86"
                                    ExpectedFileSize = 2586267
                                Case "x64"
                                    ExpectedFileSize = 2784925
                            End Select
                        End If
                    Case 2693643
                        Select Case Pack.Plattform
                            Case "x86"
                                ExpectedFileSize = 100302581
                            Case "x64"
                                ExpectedFileSize = 107438181
                        End Select
                End Select
            End If
            '
            If (ExpectedFileSize <> 0) And (My.Computer.FileSystem.GetFileInfo(tmppath).Length <> ExpectedFileSize) Then
                ' Leaving here keeps the result at the False set above.
                Exit Function
            End If
        End If
        ' An unlisted package, or an exact size match, is accepted.
        Return True
        '
    End Function

    ''' <summary>
    ''' The button text doubles as the toggle state. Showing the overview also shows this form again
    ''' along with getop1 and getop2.
    ''' </summary>
    Private Sub ShowOverview_Click(sender As Object, e As EventArgs) Handles ShowOverview.Click
        If ShowOverview.Text = "Show Overview" Then
            ShowOverview.Text = "Hide Overview"
            getop1.Show()
            getop2.Show()
            Me.Show()
        Else
            ShowOverview.Text = "Show Overview"
            getop1.Hide()
            getop2.Hide()
        End If
    End Sub

    Private Sub Linklabel_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Update_Link.Click
        System.Diagnostics.Process.Start("http://tools-portal.example/download")
    End Sub

    ''' <summary>
    ''' Replaces the item sorter with a comparer for the clicked column and direction.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Neue Sortierreihenfolge.
        Dim newSortOrder As SortOrder
        ' Aktuelle Sortierreihenfolge.
        Dim sortOrder As SortOrder = Me.ListView1.Sorting

        ' Spalte bereits sortiert?
        If e.Column <> sortColumn Then

            ' Neue Spalte. Die Sortierreihenfolge auf
            ' aufsteigend festlegen.
            sortColumn = e.Column
            newSortOrder = Windows.Forms.SortOrder.Ascending
            ' For a new column, assigning a differing Sorting first makes the final assignment
            ' below a real change.
            sortOrder = Windows.Forms.SortOrder.Descending
            ' Die gleiche Spalte ein zweites Mal
            ' angeklickt.
            ' Die Sortierreihenfolge umkehren.

        ElseIf sortOrder = Windows.Forms.SortOrder.Ascending Then
            newSortOrder = Windows.Forms.SortOrder.Descending

        Else
            newSortOrder = Windows.Forms.SortOrder.Ascending
        End If

        ' Die Eigenschaft ListViewItemSorter mit einer neuen
        ' ListViewItemComparer festlegen und die angeklickte
        ' Spalte an den Konstruktor übergeben.
        Me.ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column, newSortOrder)
        ' ListView-Items sortieren.
        Me.ListView1.Sorting = sortOrder
        ' Setting Sorting after the sorter is in place makes the list re-sort in the new order.
        Me.ListView1.Sorting = newSortOrder
    End Sub

    ''' <summary>
    ''' Setting DialogResult ends a modal showing of this form. JaClicked and NeinClicked record the
    ''' choice for MainProgram.
    ''' </summary>
    Private Sub YES_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        MainProgram.JaClicked = True
        MainProgram.NeinClicked = False
        ' On the first click the output options are locked and the progress bar is shown; once the
        ' bar is visible, later clicks change nothing here.
        If Me.ProgressBar1.Visible Then
            'do nothing
        Else
            OpenFile.Enabled = False
            Create_Outputfile_Excel.Enabled = False
            Create_Outputfile_Notepad.Enabled = False

            ProgressBar1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Records the refusal and closes without setting DialogResult.
    ''' </summary>
    Private Sub No_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CANCEL_Button.Click
        MainProgram.JaClicked = False
        MainProgram.NeinClicked = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Repaints the whole form on every scroll.
    ''' </summary>
    Private Sub Scrolling(sender As Object, e As System.EventArgs) Handles Me.Scroll
        Me.Refresh()
    End Sub
End Class
