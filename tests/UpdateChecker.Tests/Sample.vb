<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's own start routine on the sample listings of tests/data, with new screens.
''' </summary>
Module Sample

    Public ReadOnly Data As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "data"))

    Public Function Start(ByVal ParamArray args() As String) As String
        getop1 = New Get_Check_Options1
        getop2 = New Get_Check_Options2
        getout = New Get_Output_Options
        DVD_Image = False
        DVD_Path = ""
        Working_Folder_Arg = ""
        Repo_Folder_Arg = ""
        Check_for_superseded = True
        Check_for_GDR_if_LDR_present = False
        If args.Length = 0 Then args = {Path.Combine(Data, "packages.txt"), Path.Combine(Data, "reference.txt")}
        Return Start_Check(args)
    End Function

    ''' <summary>
    ''' Runs the program from the start up to the filled output screen, with new working and
    ''' repository folders.
    ''' </summary>
    Public Function Output_Screen(ByVal ParamArray Options() As String) As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(Path.Combine(Folder, "repo"))
        Directory.CreateDirectory(Path.Combine(Folder, "work"))
        Dim args As New List(Of String) From {Path.Combine(Data, "packages.txt"), Path.Combine(Data, "reference.txt"),
            "/up-dir:" & Path.Combine(Folder, "work"), "/repo-dir:" & Path.Combine(Folder, "repo")}
        args.AddRange(Options)
        Assert.Equal("", Start(args.ToArray()))
        Check_Packages()
        Build_super_ADD()
        build_download_links()
        Fill_Output_Screen()
        getout.OpenFile.Checked = False
        Return Folder
    End Function

    ''' <summary>
    ''' A copy of the sample input with one line replaced, as a new file.
    ''' </summary>
    Public Function Variant_Listing(ByVal Line As Integer, ByVal Text As String) As String
        Dim Lines() As String = File.ReadAllText(Path.Combine(Data, "packages.txt")).Split({vbCrLf}, StringSplitOptions.None)
        Lines(Line) = Text
        Dim FileName As String = Path.GetTempFileName()
        File.WriteAllText(FileName, String.Join(vbCrLf, Lines))
        Return FileName
    End Function

    Public Function Pack_of(ByVal KB As Long, Optional ByVal Name As String = Nothing) As Package
        For K As Integer = 1 To DataLinesAll
            If PackInput(K).KB = KB And (Name Is Nothing OrElse PackInput(K).Name = Name) Then Return PackInput(K)
        Next
        Throw New Xunit.Sdk.XunitException("KB" & KB & " not in PackInput")
    End Function

End Module
