''' <summary>
''' Each test loads a sample listing and reference with Sample.Start, sets choices on the option
''' forms getop1 and getop2 or on module flags, runs Check_Packages, and reads the resulting
''' statuses from PackInput, mostly through Pack_of. The forms, the flags and PackInput live at
''' module level and outlive a test, so values one test leaves set, such as RSAT_is_installed or a
''' Shown handler, are seen by later tests. Check_Packages can run again after a choice changes, and
''' its result follows the choices current at that moment.
''' </summary>
Public Class CheckTests

    ''' <summary>
    ''' Scans slots 1 to DataLinesAll, so slot 0 is never counted. It matches with Contains, so
    ''' statuses OK, OK/REMOVE and REMOVE give Count_of("REMOVE") = 2.
    ''' </summary>
    Private Function Count_of(ByVal Text As String) As Integer
        Dim n As Integer = 0
        For K As Integer = 1 To DataLinesAll
            If PackInput(K).StatusOfPack.Contains(Text) Then n += 1
        Next
        Return n
    End Function

    <Fact>
    Public Sub Screen_1_Continue_sets_the_states_and_the_counts()
        Sample.Start()
        getop1.Show()
        Check_Packages()
        getop1.Hide()
        Assert.Equal("BAD", Pack_of(-2795944).StatusOfPack)
        Assert.Equal("OK", Pack_of(2770917).StatusOfPack)
        Assert.Equal("REMOVE", Pack_of(2675614).StatusOfPack)
        Assert.Equal("ADD", Pack_of(2771753).StatusOfPack)
        Assert.Equal(CStr(Count_of("ADD")), getop2.New_NUM.Text)
        Assert.Equal(CStr(Count_of("REMOVE")), getop2.Removed_NUM.Text)
        ' The output line count is the input count plus added minus removed; for example, 20 input
        ' lines, 3 ADD and 2 REMOVE are expected to show "21".
        Assert.Equal(CStr(DataLinesInp + Count_of("ADD") - Count_of("REMOVE")), getop2.DataLinesOut.Text)
        Assert.Equal(CStr(DataLinesRef - Ignored_Ref), getop1.DataLinesRef.Text)
        Assert.Equal("1   +1   -0", getop1.RSAT_TEXT.Text)
    End Sub

    <Fact>
    Public Sub Screen_1_choices_stay_when_screen_2_opens()
        Dim Lines() As String = File.ReadAllLines(Path.Combine(Data, "packages.txt"))
        RSAT_is_installed = False ' left set by the sample, whose KB2782558 is an RSAT package
        ' Lines is zero-based, so Lines(23) is the 24th line of packages.txt.
        Sample.Start(Variant_Listing(23, Lines(23).Replace("2782558", "2770816")), Path.Combine(Data, "reference.txt"))
        Dim Screen_1 As EventHandler = Sub()
                                           ' The handler detaches itself first so that later
                                           ' showings of the shared getop1 are not clicked through
                                           ' automatically.
                                           RemoveHandler getop1.Shown, Screen_1
                                           getop1.Check_for_RSAT.Checked = True
                                           getop1.OK_Button.PerformClick()
                                       End Sub
        AddHandler getop1.Shown, Screen_1
        Assert.Equal(Windows.Forms.DialogResult.OK, getop1.ShowDialog())
        Check_Packages()
        ' This handler is never removed, so it stays on the shared getop2 for any later
        ' ShowDialog.
        AddHandler getop2.Shown, Sub() getop2.OK_Button.PerformClick()
        Assert.Equal(Windows.Forms.DialogResult.OK, getop2.ShowDialog())
        Check_Packages()
        getop1.Hide()
        Assert.True(getop1.Check_for_RSAT.Checked)
        Assert.Equal("ADD", Pack_of(2783122).StatusOfPack)
    End Sub

    <Fact>
    Public Sub Notes_only_for_what_is_not_installed_or_not_wanted()
        Dim Lines() As String = File.ReadAllLines(Path.Combine(Data, "packages.txt"))
        Sample.Start(Variant_Listing(18, Lines(18).Replace("2705129", "2761465") & vbCrLf & Lines(20).Replace("2770917", "2771753")), Path.Combine(Data, "reference.txt"))
        getop1.Show()
        getop1.Hide()
        Check_Packages()
        Assert.DoesNotContain("IE11", Pack_of(2761465).StatusInfoOfPack)
        Assert.Equal("", Pack_of(2770917).StatusInfoOfPack & "")
        Assert.Equal("OK", Pack_of(2771753).StatusOfPack)
        ' The same package moves from OK to OK/REMOVE only because a screen 2 choice changed
        ' before the second check.
        getop2.USE_IIS.Checked = False
        Check_Packages()
        Assert.Equal("OK/REMOVE", Pack_of(2771753).StatusOfPack)
    End Sub

    <Fact>
    Public Sub An_unticked_component_is_removed_and_not_added()
        Sample.Start()
        getop1.Check_for_RSAT.Checked = True
        Check_Packages()
        Assert.Equal("OK", Pack_of(2782558).StatusOfPack)
        Assert.Equal("ADD", Pack_of(2783122).StatusOfPack)
        getop1.Check_for_RSAT.Checked = False
        Check_Packages()
        Assert.Equal("OK/REMOVE", Pack_of(2782558).StatusOfPack)
        ' Once RSAT is unticked, KB2783122 is no longer in the list, so Pack_of fails the test.
        Assert.Throws(Of Xunit.Sdk.XunitException)(Function() Pack_of(2783122))
    End Sub

    <Fact>
    Public Sub Screen_2_superseded_box_and_overview()
        Sample.Start()
        Check_for_superseded = False
        Check_Packages()
        Assert.Equal("OK", Pack_of(2675614).StatusOfPack)
        ' Restored to its declared default of True so that later tests start from the usual
        ' setting.
        Check_for_superseded = True
        Check_Packages()
        Assert.Equal("REMOVE", Pack_of(2675614).StatusOfPack)
        getop2.Show()
        Assert.True(getop1.Visible)
        Assert.Contains("+", getop2.SUA_NUM.Text)
        getop2.ShowTotal.PerformClick()
        Assert.DoesNotContain("+", getop2.SUA_NUM.Text)
        getop2.Hide()
        getop1.Hide()
    End Sub

    <Fact>
    Public Sub Input_rules_version_superseded_and_permanent()
        Sample.Start()
        Check_Packages()
        Dim Older As Package = Pack_of(2784160)
        Assert.Equal("REMOVE", Older.StatusOfPack)
        Assert.True(Older.higher_version_exists)
        ' Two entries share KB2784160: the one Pack_of returns is REMOVE with
        ' higher_version_exists set, and the last one in the array is ADD.
        Assert.Equal("ADD", PackInput(Array.FindLastIndex(PackInput, Function(P) P.KB = 2784160)).StatusOfPack)
        Dim Kept As Package = Pack_of(2705129)
        Assert.Equal("OK", Kept.StatusOfPack)
        Assert.Equal("2781278", Kept.MissingSupersedingUpdates)
        ' The second argument picks among entries with the same KB, as the differing statuses of
        ' "2785094" and "BF_2785094" below show.
        Dim Permanent As Package = Pack_of(2739987, "2739987")
        Assert.True(Permanent.Is_Superseded)
        Assert.Equal("OK", Permanent.StatusOfPack)
    End Sub

    <Fact>
    Public Sub GDR_twin_of_an_installed_LDR_package()
        Sample.Start()
        Check_for_GDR_if_LDR_present = True
        getop2.CheckBox_GDR_LDR_to_keep.Checked = False
        Check_Packages()
        Assert.Equal("REMOVE", Pack_of(2785094, "2785094").StatusOfPack)
        Assert.Equal("OK", Pack_of(2785094, "BF_2785094").StatusOfPack)
        getop2.CheckBox_GDR_LDR_to_keep.Checked = True
        Check_Packages()
        ' With the keep box ticked, both entries of the pair stay, tagged /GDR and /LDR, instead
        ' of the plain one being removed.
        Assert.Equal("OK/GDR", Pack_of(2785094, "2785094").StatusOfPack)
        Assert.Equal("OK/LDR", Pack_of(2785094, "BF_2785094").StatusOfPack)
    End Sub

    <Fact>
    Public Sub Reference_rules_language_KB_1_allways_add_and_image_mode()
        Sample.Start()
        Check_Packages()
        Assert.Equal("de-DE", Pack_of(2802618).Language)
        Assert.Equal(1, Enumerable.Range(1, DataLinesAll).Count(Function(K) PackInput(K).KB = 2802618))
        ' The range covers exactly the lines added after the input; for example, 20 input and 25
        ' total lines check indexes 21 to 25.
        Assert.False(Enumerable.Range(DataLinesInp + 1, DataLinesAll - DataLinesInp).Any(Function(K) PackInput(K).KB <= 1))
        Assert.False(getop1.Check_for_BrowserChoice.Checked)
        Assert.Equal("ADD", Pack_of(976002, "976002").StatusOfPack)
        Assert.Equal("ADD", Pack_of(2770816).StatusOfPack)
        ' The same files run with the image argument must no longer produce KB2770816.
        Sample.Start(Path.Combine(Data, "packages.txt"), Path.Combine(Data, "reference.txt"), "/image:/mnt/image")
        Check_Packages()
        Assert.Throws(Of Xunit.Sdk.XunitException)(Function() Pack_of(2770816))
    End Sub

    <Fact>
    Public Sub super_ADD_lists_ADD_then_BAD_and_keeps_KB2981685_apart()
        Sample.Start()
        Check_Packages()
        Build_super_ADD()
        ' super_ADD is read from index 1: the ADD entries fill slots 1 to Updates_to_Add, then one
        ' BAD entry, then 0. For example, 10 ADD entries give Updates_to_Add 8, super_ADD(9) BAD
        ' and super_ADD(10) = 0.
        Assert.Equal(Count_of("ADD") - 2, Updates_to_Add)
        For I As Integer = 1 To Updates_to_Add
            Assert.Equal("ADD", PackInput(super_ADD(I)).StatusOfPack)
        Next
        Assert.Equal("BAD", PackInput(super_ADD(Updates_to_Add + 1)).StatusOfPack)
        Assert.Equal(0, super_ADD(Updates_to_Add + 2))
        Assert.Equal(2981685, PackInput(0).KB)
    End Sub

End Class
