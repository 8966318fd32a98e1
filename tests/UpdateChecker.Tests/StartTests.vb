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
