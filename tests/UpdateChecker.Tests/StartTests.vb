''' <summary>
''' Runs the program's start routine through Sample.Start on the sample listings, or on copies with
''' one line changed by Variant_Listing, and checks screen 1 and the globals it sets. An empty
''' return means success; a refused listing returns a message naming the reason.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_on_the_sample_listings_fills_screen_1()
        Assert.Equal("", Sample.Start())
        Assert.Equal("W8x64", getop1.FoundationIn.Text)
        Assert.Equal("W8x64", getop1.FoundationRef.Text)
        Assert.Equal("13", getop1.DataLines.Text)
        Assert.Equal(CStr(DataLinesRef), getop1.DataLinesRef.Text)
        Assert.Equal("1", getop1.Num_of_Bad_Found.Text)
        Assert.True(Foundation_is_Client And Foundation_is_x64 And Foundation_is_HyperV_Possible)
        getop1.Show()
        Assert.Equal("IE11 not found", getop1.IE10_TEXT.Text)
        getop1.Hide()
    End Sub

    <Fact>
    Public Sub An_addition_only_in_the_reference_is_not_found_installed()
        Dim Lines() As String = File.ReadAllLines(Path.Combine(Data, "packages.txt"))
        ' Reset first so a True left by an earlier test cannot pass the check.
        Other_Addition_is_installed = False
        ' The changed line goes only into the reference listing, so KB2790621 exists there but not
        ' in the input.
        Assert.Equal("", Sample.Start(Path.Combine(Data, "packages.txt"), Variant_Listing(16, Lines(16).Replace("2675614", "2790621"))))
        Assert.False(Other_Addition_is_installed)
    End Sub

    <Fact>
    Public Sub A_numbered_language_package_gets_its_file_name()
        Dim Lines() As String = File.ReadAllLines(Path.Combine(Data, "packages.txt"))
        ' The replacement has the same width as the text it replaces, keeping the columns aligned;
        ' the language tag must end up as -de-DE in the file name.
        Sample.Start(Variant_Listing(16, Lines(16).Replace("amd64~~6.2.1.0     ", "amd64~de-DE~6.2.1.0")), Path.Combine(Data, "reference.txt"))
        Assert.Equal("Windows8-RT-KB2675614-x64-de-DE.msu", Pack_of(2675614).filename)
    End Sub

    <Fact>
    Public Sub A_listing_with_a_DISM_error_is_refused()
        Assert.Contains("Error: 740", Sample.Start(Variant_Listing(1, "Error: 740"), Path.Combine(Data, "reference.txt")))
    End Sub

    <Fact>
    Public Sub A_missing_reference_listing_is_refused()
        Assert.Contains("missing.txt", Sample.Start(Path.Combine(Data, "packages.txt"), Path.Combine(Data, "missing.txt")))
    End Sub

    <Fact>
    Public Sub A_Windows_8_1_listing_is_refused()
        Dim Listing As String = Variant_Listing(13, File.ReadAllLines(Path.Combine(Data, "packages.txt"))(13).Replace("6.2.9200.16384", "6.3.9600.16384"))
        Assert.Contains("Win8.1 not supported", Sample.Start(Listing, Path.Combine(Data, "reference.txt")))
    End Sub

    <Fact>
    Public Sub A_listing_not_in_English_is_refused()
        Dim Listing As String = Variant_Listing(2, "Tool zur Imageverwaltung fuer die Bereitstellung")
        Assert.Contains("Unsupported Language", Sample.Start(Listing, Path.Combine(Data, "reference.txt")))
    End Sub

End Class
