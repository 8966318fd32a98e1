''' <summary>
''' Tests the output stage: each test runs the program through Sample.Output_Screen to a filled
''' output screen with fresh work and repo folders, changes options on getout, then calls
''' Write_Output_Files or Check_Repository and inspects the written files. Sample rebuilds the
''' screens and globals for each test, and the assembly turns off parallel runs, so tests can share
''' the program's global state. Message boxes raised while writing are answered by a UI-thread timer
''' so the call can return.
''' </summary>
Public Class OutputTests

    ''' <summary>
    ''' FindIndex returns -1 when no package matches both KB and name.
    ''' </summary>
    Private Function Position_of(ByVal KB As Long, ByVal Name As String) As Integer
        Return Array.FindIndex(PackInput, Function(P) P.KB = KB And P.Name = Name)
    End Function

    <Fact>
    Public Sub Repository_check_counts_the_missing_files()
        Dim Folder As String = Sample.Output_Screen()
        Dim Missing As Integer = getout.Check_Repository()
        Assert.True(Missing > 0)
        Assert.Equal(Missing & " files missing", getout.Repo_Folder_not_found.Text)
        ' The first addition with a download link is written into the repository, so the count
        ' must drop by exactly one, e.g. 5 missing becomes 4.
        Dim Pack As Package = PackInput(super_ADD(Enumerable.Range(1, Updates_to_Add).First(Function(I) PackInput(super_ADD(I)).Down_load_path <> "")))
        File.WriteAllText(Path.Combine(Folder, "repo", Pack.filename), "update")
        Assert.Equal(Missing - 1, getout.Check_Repository())
    End Sub

    <Fact>
    Public Sub Continue_writes_the_output_and_cmd_files()
        Dim Folder As String = Sample.Output_Screen()
        Dim Work As String = Path.Combine(Folder, "work")
        Write_Output_Files()
        Dim Output As String = File.ReadAllText(Path.Combine(Work, "packages_BRITENIX.csv"))
        ' The expected CSV line is semicolon-separated: action, KB number, package name, state and
        ' type.
        Assert.Contains("REMOVE;2675614;Package_for_KB2675614~31bf3856ad364e35~amd64~~6.2.1.0;Installed;Hotfix", Output)
        Assert.Contains("dism /online /remove-package /packagename:Package_for_KB2675614~31bf3856ad364e35~amd64~~6.2.1.0 /quiet /norestart",
            File.ReadAllText(Path.Combine(Work, "Remove_OLD.cmd")))
        Dim Copier As String = File.ReadAllText(Path.Combine(Work, "Copy_Files_2_add.cmd"))
        ' Each file is copied from the repository into the Normal or LDR subfolder of the work
        ' folder.
        Assert.Contains("copy /y """ & Path.Combine(Folder, "repo") & "\Windows8-RT-KB2771753-x64.msu"" """ & Work & "\Normal\""", Copier)
        Assert.Contains("\Windows8-RT-KB2811660-x64.msu"" """ & Work & "\LDR\""", Copier)
        Dim Updater() As String = File.ReadAllLines(Path.Combine(Work, "update_Normal.cmd"))
        ' Assert.Contains on an array needs an exact element, so the eight leading spaces are part
        ' of the match.
        Assert.Contains("        set Work_Folder=" & Work, Updater)
        Assert.Contains("        set Option=/online", Updater)
        Assert.True(File.Exists(Path.Combine(Work, "update_LDR.cmd")))
    End Sub

    <Fact>
    Public Sub Skip_OK_packages_and_Limit_to()
        Dim Folder As String = Sample.Output_Screen()
        getout.Create_without_OK.Checked = True
        getout.Create_Outputfile_Notepad.Checked = True
        getout.Limit_to_75.Checked = True
        getout.MaxNumberofUpdates.Value = 25
        Write_Output_Files()
        Dim Output() As String = File.ReadAllLines(Path.Combine(Folder, "work", "packages_BRITENIX.txt"))
        ' OK lines must be dropped while REMOVE lines stay, and with the limit checked and set to
        ' 25 exactly 25 copy lines are written.
        Assert.DoesNotContain(Output, Function(Line) Line.StartsWith("OK" & vbTab))
        Assert.Contains(Output, Function(Line) Line.StartsWith("REMOVE" & vbTab))
        Assert.Equal(25, File.ReadAllLines(Path.Combine(Folder, "work", "Copy_Files_2_add.cmd")).Count(Function(Line) Line.StartsWith("copy ")))
    End Sub

    <Fact>
    Public Sub Image_mode_writes_image_lines()
        ' The extra /image: argument makes the DISM lines target the mounted image instead of
        ' /online.
        Dim Folder As String = Sample.Output_Screen("/image:/mnt/image")
        Write_Output_Files()
        Assert.Contains("dism /image:/mnt/image /remove-package", File.ReadAllText(Path.Combine(Folder, "work", "Remove_OLD.cmd")))
        Dim Updater() As String = File.ReadAllLines(Path.Combine(Folder, "work", "update_Normal.cmd"))
        Assert.Contains("        set Option=/image:/mnt/image", Updater)
        Assert.DoesNotContain("        set Option=/online", Updater)
    End Sub

    <Fact>
    Public Sub ADD_2981685_exclusive_copies_PackInput_0_as_one_more_position()
        Dim Folder As String = Sample.Output_Screen()
        ' The limit is off so the copy list is not capped and the one extra line shows in the
        ' count.
        getout.Limit_to_75.Checked = False
        Write_Output_Files()
        Dim Without As Integer = File.ReadAllLines(Path.Combine(Folder, "work", "Copy_Files_2_add.cmd")).Length
        getout.Check_for_KB2981685.Checked = True
        Write_Output_Files()
        Dim Copier() As String = File.ReadAllLines(Path.Combine(Folder, "work", "Copy_Files_2_add.cmd"))
        Assert.Equal(Without + 1, Copier.Length)
        ' The added line is expected second to last, just before the copier's final line.
        Assert.Contains("Windows8-RT-KB2981685-x64.msu", Copier(Copier.Length - 2))
        Directory.Delete(Path.Combine(Folder, "work"), True)
        ' Unchecking Create_Updater is expected to clear the KB2981685 option and leave the copier
        ' and updater boxes unchecked and disabled.
        getout.Create_Updater.Checked = False
        Assert.False(getout.Check_for_KB2981685.Checked)
        Assert.False(getout.Create_copier.Checked Or getout.Create_copier.Enabled Or getout.Create_Updater.Checked Or getout.Create_Updater.Enabled)
    End Sub

    <Fact>
    Public Sub An_updater_file_that_cannot_be_opened_is_reported()
        Dim Folder As String = Sample.Output_Screen()
        ' A directory at the updater's file path makes that file impossible to open for writing.
        Directory.CreateDirectory(Path.Combine(Folder, "work", "update_Normal.cmd"))
        Dim Answer As New Windows.Forms.Timer With {.Interval = 100}
        Dim Reported As Boolean = False
        ' The timer answers the box titled BRITENIX with OK; the copier file must still be written
        ' after the error.
        AddHandler Answer.Tick, Sub()
                                    For Each Message As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToList()
                                        If Message.Text = "BRITENIX" Then
                                            Reported = True
                                            Message.DialogResult = Windows.Forms.DialogResult.OK
                                        End If
                                    Next
                                End Sub
        Answer.Start()
        Write_Output_Files()
        Answer.Stop()
        Assert.True(Reported)
        Assert.True(File.Exists(Path.Combine(Folder, "work", "Copy_Files_2_add.cmd")))
    End Sub

    <Fact>
    Public Sub State_list_sorts_its_Count_column_as_numbers()
        Sample.Output_Screen()
        getout.Show()
        Dim ColumnClick = GetType(Get_Output_Options).GetMethod("ListView1_ColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' The private column-click handler is called by reflection for column 1; a first click
        ' sorts ascending and a second click on the same column reverses it.
        ColumnClick.Invoke(getout, {getout.ListView1, New Windows.Forms.ColumnClickEventArgs(1)})
        ' Counts are compared as integers, so a text sort putting 10 before 9 would fail.
        Dim Counts As List(Of Integer) = getout.ListView1.Items.Cast(Of Windows.Forms.ListViewItem).Select(Function(Item) CInt(Item.SubItems(1).Text)).ToList()
        Assert.Equal(Counts.OrderBy(Function(N) N), Counts)
        ColumnClick.Invoke(getout, {getout.ListView1, New Windows.Forms.ColumnClickEventArgs(1)})
        Counts = getout.ListView1.Items.Cast(Of Windows.Forms.ListViewItem).Select(Function(Item) CInt(Item.SubItems(1).Text)).ToList()
        Assert.Equal(Counts.OrderByDescending(Function(N) N), Counts)
        getout.Hide()
    End Sub

End Class
