' Stand-in for the CSVFileView viewer program, which is not available here. The updater writes
' this program's build output (the CSVFileView resource) as CSVFileView.exe and opens the output
' file with it. It prints which file it was asked to open and that file's first lines.
Module Viewer

    Function Main(ByVal args() As String) As Integer
        If args.Length = 0 Then
            Console.WriteLine("CSVFileView: no file given")
            Return 1
        End If
        Dim file As String = args(args.Length - 1).Trim(""""c)
        Console.WriteLine("CSVFileView: opening " & file)
        If Not IO.File.Exists(file) Then
            Console.WriteLine("CSVFileView: file not found")
            Return 2
        End If
        Dim shown As Integer = 0
        For Each line As String In IO.File.ReadLines(file)
            Console.WriteLine(line)
            shown += 1
            If shown = 10 Then Exit For
        Next
        Return 0
    End Function

End Module
