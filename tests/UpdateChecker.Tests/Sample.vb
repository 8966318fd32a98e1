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
        Check_for_superseded = True
        Check_for_GDR_if_LDR_present = False
        If args.Length = 0 Then args = {Path.Combine(Data, "packages.txt"), Path.Combine(Data, "reference.txt")}
        Return Start_Check(args)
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
