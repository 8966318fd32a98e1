' Parses a package listing written by the DISM tool in table form into Package records, checking
' its header and working out each package's KB number, platform, language, version and download
' file name. Get_Data_From_File first reads and decodes the file into ainput, unless a reference
' file's lines are passed in already. It then rejects listings that open with tool error lines and
' walks the thirteen header lines, taking the column positions from the dashed separator line and
' cutting every data row at them. Rows are read up to the first blank line, and known package
' names set the foundation type, edition details and shared installed flags and lists; the shared
' ones change only for non-reference files. Rows go to PackInput from index 1 with DataLines as
' the count, and ErrorText is cleared only after a full pass, otherwise holding the reason or an
' exception message.
Partial Module MainProgram
    '_______________________________________________________________________________________________________________________________________________________
    '                                                        Get_Data_From_File
    Sub Get_Data_From_File(ByVal FileIn As String, ByRef DataLines As Int64, ByRef PackInput As Package(), ByRef FoundationType As Integer, ByRef Language As String, ByRef line11words() As String, ByRef English_lp_installed As Boolean, ByVal FileType As String, ByRef ErrorText As String, ByRef EditionName As String, Optional ByRef ainput As String() = Nothing)
        '_______________________________________________________________________________________________________________________________________________________
        Dim I As Int64
        ' Col(1) to Col(3) hold the 1-based positions of the three "|" signs found in the dashed
        ' header line, and Col(0) holds that line's length. Every data row is cut at these
        ' positions, so all rows must share the header's layout.
        Dim Col(3) As Integer
        ' line and the Line used in the data loop are one variable, because Visual Basic names
        ' ignore case. It first holds lines during the error scans and later the unparsed rest of
        ' a package identity.
        Dim line, TxtPckInfo(30), temp As String
        ' Teiler takes the positions returned by InStr and InStrRev, which are 0 when nothing is
        ' found. It is also reused as the loop counter over the update lists near the end.
        Dim Teiler As Int64
        '_______________________________________________________________________________________________________________________________________________________

        'Initialise :                                                               Reset the Error Text
        '_______________________________________________________________________________________________________________________________________________________
        ErrorText = "Bad File Format" & vbCrLf


        ' Any exception while parsing ends in the Catch below, which puts the exception's message
        ' into ErrorText. Examples are a row too short for the columns, a non-hex token, a
        ' non-numeric version part or a full PackInput.
        Try

            ' Daten is the 0-based index of the next ainput line to read. INILine holds the line
            ' being checked or parsed.
            Dim Finish As Boolean, INILine As String, Daten As Long
            ' EA sends a row through the package-name table below, KB_Package marks an identity
            ' that carries a KB number, and BF marks a name ending in "_BF".
            Dim KB_Package As Boolean, EA As Boolean, BF As Boolean
            Dim TmpPack As Package
            Dim ascii As New System.Text.ASCIIEncoding
            Dim ReadAllText As System.IO.StreamReader
            Dim LengthOfInstallTimeFromOwnFile As Integer

            ' format chooses the encoding for the full read. It stays ASCII unless the first-line
            ' check finds the two byte-order-mark characters of little-endian UTF-16.
            Dim unicode As New System.Text.UnicodeEncoding
            Dim format As System.Text.Encoding

            format = ascii                   ' Set to ANSII as's FP's default format


            ' TxtPckInfo(n) is the expected start of the header line read when I = n, which is
            ' ainput(n-1).
            TxtPckInfo(1) = "Current Edition :"                                      '= No of the line with the Current edition TxT
            TxtPckInfo(2) = ""
            TxtPckInfo(3) = "Deployment Image Servicing and Management tool"
            TxtPckInfo(4) = "Version: 6."
            TxtPckInfo(5) = ""
            TxtPckInfo(6) = "Image Version: 6.2.9200."
            TxtPckInfo(7) = ""
            TxtPckInfo(8) = "Packages listing:"
            TxtPckInfo(9) = ""
            TxtPckInfo(10) = ""
            ' Case 11 and Case 12 replace this dashed line and legend with versions rebuilt from
            ' the file's own "|" positions, so other column widths are accepted.
            TxtPckInfo(11) = "----------------------------------------------------------------------------------------------------------------- | ---------- | --------------- | ----------------"
            TxtPckInfo(12) = "Package Identity                                                                                                  | State      | Release Type    | Install Time"
            TxtPckInfo(13) = TxtPckInfo(9)
            ' Entries 14 and 15 are not header lines. They are the identity prefixes tested on
            ' data rows, 18 and 14 characters long, which is why the data loop cuts identities at
            ' positions 19 and 15.
            TxtPckInfo(14) = "Microsoft-Windows-"
            TxtPckInfo(15) = "Package_for_KB"
            TxtPckInfo(16) = ""
            ' Entries 16 and 17 are never compared, because the header loop stops after I = 13.
            TxtPckInfo(17) = "The operation completed successfully."
            '__________________________________________________________________________________________________________

            'Open file and check if it is written in Unicode
            '_______________________________________________________________________________________________________________________________________________________


            If FileType <> "ReferenceFile " Then

                ' A reference file skips this block, so ainput must already hold its lines. The
                ' test matches "ReferenceFile " only with its trailing space. The file is only read,
                ' so a read-only file opens too.
                FileOpen(1, FileIn, OpenMode.Binary, OpenAccess.Read, OpenShare.LockWrite)
                Daten = 0
                If Not EOF(1) Then 'read the Unicode/ANSI information from line 1
                    ' LineInput reads only up to the first line break. The encoding switches to
                    ' Unicode only when that first line is exactly the characters 255 and 254.
                    line = LineInput(1)
                    If line = Chr(255) & Chr(254) Then
                        format = unicode                        ' If we find this char at the start we use unicode....
                    End If
                End If
                ' File number 1 is closed before the file is opened again with the chosen
                ' encoding.
                FileClose(1)

                'switch to Filesystem (where we can read with encoding data

                ReadAllText = My.Computer.FileSystem.OpenTextFileReader(FileIn, format)

                ' Splitting at vbCr alone leaves the vbLf of each CRLF pair at the start of the
                ' next element. Every line after the first may therefore begin with vbLf, and the
                ' loops below strip that character or allow for it.
                ainput = ReadAllText.ReadToEnd.Split(New Char() {vbCr})       ' read everything into a string and split at vbcr
                ReadAllText.Close()                                            ' and close the file
                '_______________________________________________________________________________________________________________________________________________________
                ' Search *.txt for errors 740,...    
                '
                ' If you get error 740 or any other error vom DISM.exe in the TxT's first Line, (before Current Edition line)  the Dism Output was Redirected
                '_______________________________________________________________________________________________________________________________________________________
                If ainput.Length >= 1 Then
                    line = ainput(0)                                  ' get line zero
                End If

                ' If ainput(1) is exactly "Error: 740", the loop does not leave at Daten 0 and
                ' goes on to Daten 7, adding ainput(1) to ainput(7) to ErrorText. With any other
                ' ainput(1) it leaves at once with Daten still 0.
                Do While (Daten < ainput.Length) And (Daten < 7)                     ' try the next ones until line 7
                    line = ainput(Daten + 1)
                    If Not (line = "Error: 740") And (Daten = 0) Then Exit Do
                    Daten = Daten + 1
                    ErrorText = ErrorText & vbCrLf & line
                Loop

                ' Daten only moves past 0 when that first test saw "Error: 740", so this return
                ' keeps the gathered lines as the message.
                If Daten > 1 Then                                                    ' now we found a line *.txt is not ok
                    Exit Sub                                                          ' and exit
                End If

                EA = False
                ' ErrorText is reset so that lines gathered by the first scan do not appear in the
                ' message of the second.
                ErrorText = "Bad File Format" & vbCrLf

                Daten = 0
                ' Scans ainput(1) to ainput(10) for a line starting with "Error: ". Position 2 is
                ' tested too, because a line may still begin with the vbLf left by the split. Each
                ' line that is neither empty nor a lone vbLf is added to ErrorText, so the message
                ' shows the tool's output around the error.
                Do While ((Not (Daten >= ainput.Length)) And (Daten < 10))        ' now we read the Filedata and skip up to n lines
                    line = ainput(Daten + 1)
                    If (Mid(line, 1, 7) = "Error: ") Or (Mid(line, 2, 7) = "Error: ") Then
                        EA = True
                    End If
                    Daten = Daten + 1
                    If (line <> "") And (line.Length <> 1) Then
                        ErrorText = ErrorText & line
                    End If
                Loop
                ' Returns only when an error line was found. Otherwise the text built above is
                ' replaced during the header checks.
                If EA Then Exit Sub
            End If

            '_______________________________________________________________________________________________________________________________________________________
            'Check if the first line is Current Edition or if this is a Legend

            'Reset the ainput array, make it one bigger and add the legend data as 0 , use the rest of the array as the stanard Input
            If Not ainput(0).StartsWith("Current Edition : ") Then
                ' Without a "Current Edition : " line, the array grows by one element and every
                ' line moves up one place, working from the top down so nothing is overwritten. A
                ' bare "Current Edition : " then fills index 0, so the line expected by
                ' TxtPckInfo(3) moves from index 1 to index 2 and the header numbering holds
                ' either way. EditionName is then left as the caller passed it.
                ReDim Preserve ainput(ainput.Length)                                       ' make it one bigger 
                Daten = ainput.Length - 1                                                   ' set daten to the length
                Do While Daten >= 1
                    ainput(Daten) = ainput(Daten - 1)
                    Daten = Daten - 1
                Loop
                ainput(0) = "Current Edition : "
            Else

                ' For example, "Current Edition : ServerStandard" gives EditionName
                ' "ServerStandard".
                EditionName = ainput(0).Replace("Current Edition : ", "")
            End If

            DataLines = 0
            Daten = 0
            I = 1
            '_______________________________________________________________________________________________________________________________________________________
            'read the header lines of the file and check them
            '________________________________________________________________________________________________________________________________________________________



            Do
                ' INILine takes ainput(I - 1) while Daten runs one ahead. The vbLf strip works on
                ' ainput(I), the line for the next pass, so each line is cleaned before it is
                ' read. ainput(0) needs no strip because it is the first element.
                Finish = (Daten > ainput.Length)
                If Not Finish Then
                    INILine = ainput(Daten)

                    Daten = Daten + 1
                    If Left(ainput(I), 1) = vbLf Then
                        ainput(I) = Mid(ainput(I), 2)
                    End If

                    ' The message is set before the Select, so any Exit Sub in a header check
                    ' reports the header line number and its content.
                    ErrorText = "Bad File Format" & vbCrLf & vbCrLf & "at line " & I & " of inputfile!" & vbCrLf & vbCrLf & "Line content: " & vbCrLf & INILine
                    Select Case I

                        ' TxtPckInfo(6) is never compared, so the image-version line is not
                        ' enforced.
                        Case 0, -1, 6, 8 To 10                                    'lines without check

                        Case 11                                                  ' get the columns of the Legend
                            ' Takes the three "|" positions from the dashed line ainput(10) and
                            ' returns if one is missing. For "---- | -- | --- | -----" this gives
                            ' Col(1) = 6, Col(2) = 11, Col(3) = 17 and Col(0) = 23.
                            Col(1) = InStr(INILine, "|")
                            If Col(1) = 0 Then
                                Exit Sub
                            End If

                            Col(2) = InStr(Col(1) + 1, INILine, "|")
                            If Col(2) = 0 Then
                                Exit Sub
                            End If

                            Col(3) = InStr(Col(2) + 1, INILine, "|")
                            If Col(3) = 0 Then
                                Exit Sub
                            End If

                            Col(0) = Len(INILine)

                            ' Rebuilds the dashed line from the found positions, so the check
                            ' below passes only if each "|" has one space on each side and
                            ' everything else is dashes. With the example above, the widths are 6
                            ' - 2 = 4, 11 - 6 - 3 = 2, 17 - 11 - 3 = 3 and 23 - 17 - 1 = 5, which
                            ' gives back the same line. TxtPckInfo(12) becomes the same text with
                            ' spaces for the dashes, a blank template that keeps the "|" signs.
                            TxtPckInfo(11) = StrDup(Col(1) - 2, "-") & " | " & StrDup(Col(2) - Col(1) - 3, "-") & " | " & StrDup(Col(3) - Col(2) - 3, "-") & " | " & StrDup(Col(0) - Col(3) - 1, "-")
                            ' input of Legend to exiting data to be converted
                            TxtPckInfo(12) = Replace(TxtPckInfo(11), "-", " ")

                            If Mid(INILine, 1, Len(TxtPckInfo(I))) <> TxtPckInfo(I) Then
                                Exit Sub
                            End If


                        Case 12                                                  ' split and Convert the Legend to Line as in Dism

                            ' The four legend captions are cut at the same positions and returned
                            ' in line11words(1) to line11words(4), so the array must reach index
                            ' 4. Each caption is at most its column's width, so writing it into
                            ' the template never covers a "|". The legend therefore passes only
                            ' when its own "|" signs stand at the dashed line's positions,
                            ' whatever the caption text is.
                            line11words(1) = RTrim(Mid(INILine, 1, Col(1) - 1))
                            line11words(2) = RTrim(Mid(INILine, Col(1) + 2, Col(2) - Col(1) - 2))
                            line11words(3) = RTrim(Mid(INILine, Col(2) + 2, Col(3) - Col(2) - 2))
                            line11words(4) = RTrim(Mid(INILine, Col(3) + 2))
                            Mid(TxtPckInfo(12), 1) = line11words(1)
                            Mid(TxtPckInfo(12), Col(1) + 2) = line11words(2)
                            Mid(TxtPckInfo(12), Col(2) + 2) = line11words(3)
                            Mid(TxtPckInfo(12), Col(3) + 2) = line11words(4)
                            TxtPckInfo(12) = RTrim(TxtPckInfo(12))
                            If Mid(INILine, 1, Len(TxtPckInfo(I))) <> TxtPckInfo(I) Then
                                Exit Sub
                            End If


                        ' For I = 1 the original or inserted "Current Edition :" line always
                        ' matches. The real language test is I = 3, where a heading in another
                        ' language fails the English prefix and the sub returns with the language
                        ' message.
                        Case 1, 3                                                 ' Get Language
                            temp = Mid(INILine, 1, Len(TxtPckInfo(I)))
                            If temp = TxtPckInfo(I) Then
                                Language = "English"
                            Else
                                ErrorText = vbCrLf & vbCrLf & vbCrLf & "Unsupported Language or BAD packages.txt format" & vbCrLf & "Use the '/ENGLISH' switch to create Packages.Txt" & vbCrLf & vbCrLf & "Make sure the 1. line starts with 'Current Edition :'" & vbCrLf
                                Exit Sub
                            End If

                        ' Of these, only I = 4 has a non-empty expected prefix, so only a line not
                        ' starting with "Version: 6." can fail here.
                        Case -2, 2, 4, 5, 7, 13
                            If Mid(INILine, 1, Len(TxtPckInfo(I))) = TxtPckInfo(I) Then
                            Else
                                Exit Sub
                            End If


                        Case Else

                    End Select

                    ' The loop ends after I = 13, leaving Daten at 13, the index of the first
                    ' package row. That row was already stripped of its vbLf in the last pass.
                    I = I + 1
                Else
                    ErrorText = "Bad File Format" & vbCrLf & "unexpected end of file in line : " & I
                    Exit Sub
                End If

            Loop While I <= 13
            '_______________________________________________________________________________________________________________________________________________________


            LengthOfInstallTimeFromOwnFile = Col(0) - (Col(3) + 2) + 1                                    ' set the var above to the lenght of Col(3)  and do the +1 the maybe last Digit

            ' The install-time width runs from Col(3) + 2 to the end of the dashed line, so the
            ' example gives 23 - (17 + 2) + 1 = 5. A reference file does not store it, which
            ' leaves the value from the last non-reference file in place.
            If FileType <> "ReferenceFile " Then Install_time_length_of_input_file = LengthOfInstallTimeFromOwnFile

            If FileType <> "ReferenceFile " Then
                ' The Media Center flag is only ever set to True here and never reset.
                If EditionName.Contains("ProfessionalWMC") Then MediaCenter_is_Installed = True
            End If
            '_______________________________________________________________________________________________________________________________________________________
            ' the header was read, now get the data of the packages from the following lines

            I = 13
            Finish = (Daten > ainput.Length)
            Do Until Finish            '_______________________________________________________________________________________________________________________________________________________

                ' Each row starts from Pack0, so any field that no step below sets keeps Pack0's
                ' value.
                TmpPack = Pack0


                ErrorText = "Bad File Format" & vbCrLf & "unexpected end of file in line : " & I + 1

                INILine = ainput(Daten)
                Daten = Daten + 1

                ' This is the same one-ahead strip as in the header loop. The first data line was
                ' already stripped by the last header pass, so a blank CRLF line becomes "" and
                ' ends the list. A last line without a line break has no line after it.
                If Daten < ainput.Length AndAlso Left(ainput(Daten), 1) = vbLf Then
                    ainput(Daten) = Mid(ainput(Daten), 2)
                End If
                ' The list ends at the first empty row, so the lines after it, such as the tool's
                ' closing status line, are not read.
                If Len(INILine) = 0 Then Exit Do


                '_______________________________________________________________________________________________________________________________________________________
                ''Get PackageInfo                       
                TmpPack.Identity = Mid(INILine, 1, Col(1) - 1)
                ' Columns are cut at the header positions. With Col(1) = 6 and Col(2) = 11, State
                ' is Mid(row, 8, 3), the three characters between "| " and the next "|", then
                ' trimmed. Identity keeps its first Col(1) - 1 characters untrimmed, so it ends
                ' with at least the space before the first "|".
                TmpPack.State = (Mid(INILine, Col(1) + 2, Col(2) - Col(1) - 2))
                TmpPack.State = RTrim(TmpPack.State)
                TmpPack.ReleaseType = (Mid(INILine, Col(2) + 2, Col(3) - Col(2) - 2))
                TmpPack.ReleaseType = RTrim(TmpPack.ReleaseType)

                ' The install time is read over the width computed from the dashed line and stored
                ' trimmed, or as "" when that column is blank.
                If RTrim(Mid(INILine, Col(3) + 2, LengthOfInstallTimeFromOwnFile)) <> "" Then
                    temp = RTrim(Mid(INILine, Col(3) + 2, LengthOfInstallTimeFromOwnFile))
                    If LengthOfInstallTimeFromOwnFile <= 16 Then

                        TmpPack.InstallTime = (temp)

                    Else

                        TmpPack.InstallTime = temp
                    End If
                Else
                    TmpPack.InstallTime = ""
                End If

                '__________________________________________________________________________________________________


                EA = False
                ' The three flags are reset for every row, so nothing carries over from the
                ' previous package.
                BF = False
                KB_Package = False

                '_______________________________________________________________________________________________________________________________________________________
                'Check if the Line starts with Microsoft-Windows- We can extract from these 
                Line = ""


                ' Cutting at position 19 drops the 18-character prefix, so an identity such as
                ' "Microsoft-Windows-Foo~..." leaves "Foo~..." in Line.
                If Mid(INILine, 1, Len(TxtPckInfo(14))) = TxtPckInfo(14) Then
                    EA = True
                    Line = Mid(TmpPack.Identity, 19)
                End If


                ' if we find Package_for_KB then line is the rest of the Identity
                If Mid(INILine, 1, Len(TxtPckInfo(15))) = TxtPckInfo(15) Then
                    ' Position 15 skips the 14 characters of "Package_for_KB", so Line starts with
                    ' the KB digits, for example "1234567~...".
                    KB_Package = True
                    Line = Mid(TmpPack.Identity, 15)
                Else
                    ' An identity with "_for_KB" elsewhere also gives the text after it, but it is
                    ' marked BAD at once. The KB step below then stores a negative KB, unless the
                    ' name is the digits followed by "-TopLevel". EA may also be set by the prefix
                    ' test above, and the row then passes through the name table with the digits
                    ' as its name.
                    Teiler = InStr(TmpPack.Identity, "_for_KB")
                    If (Teiler > 0) Then
                        KB_Package = True
                        Line = Mid(TmpPack.Identity, Teiler + Len("_for_KB"))
                        TmpPack.StatusOfPack = "BAD"
                    End If
                End If

                ' An identity matching none of the patterns is treated as a top-level package, and
                ' its whole identity is parsed.
                If (EA = False And KB_Package = False) Then          ' Topleavel packages
                    EA = True
                    Line = Mid(TmpPack.Identity, 1)
                End If

                Microsoft.VisualBasic.RTrim(TmpPack.Identity)

                Teiler = InStr(Line, "~")
                ' Name is the text up to the first "~". An identity without "~" gives Mid a length
                ' of -1, which raises an exception and ends in the Catch.
                TmpPack.Name = Mid(Line, 1, Teiler - 1)
                Line = Mid(Line, Teiler + 1)

                ' A name like "1234567_BF" marks a branch package. Val gives 1234567, and
                ' appending "_BF" rebuilds the name, so it stays good. "12a_BF" rebuilds as
                ' "12_BF" and is marked BAD.
                If Microsoft.VisualBasic.Right(TmpPack.Name, 3) = "_BF" Then
                    BF = True
                    TmpPack.LDR_Pack = True
                    If Val(TmpPack.Name) & "_BF" <> TmpPack.Name Then
                        TmpPack.StatusOfPack = "BAD"
                    End If
                End If


                If (KB_Package) Then


                    If (BF = True And (TmpPack.StatusOfPack <> "BAD")) Then
                        ' A good "_BF" name loses its last three characters: "1234567_BF" gives KB
                        ' 1234567 and the name "BF_1234567".
                        TmpPack.KB = (Val(Mid(TmpPack.Name, 1, Len(TmpPack.Name) - 3)))
                        TmpPack.Name = "BF_" & TmpPack.KB

                    Else
                        ' temp is a String, so Val's number is turned back into text. "1234567"
                        ' comes back equal and becomes the KB. "1234567-TopLevel" gives "1234567",
                        ' matches the TopLevel form, and is moved to the name-table path with KB
                        ' 1234567.
                        temp = Val(TmpPack.Name)
                        If (temp <> TmpPack.Name) Or (TmpPack.StatusOfPack = "BAD") Then

                            If ((temp & "-TopLevel") = TmpPack.Name) Then
                                KB_Package = False
                                EA = True
                                TmpPack.KB = temp
                            Else
                                If BF = True Then TmpPack.Name = "BF_" & temp
                                ' Any other mismatch, or a row already BAD, stores the KB as
                                ' negative, which this routine uses for broken packages. The file
                                ' name below uses Math.Abs, so the number itself is kept.
                                TmpPack.KB = -temp
                                TmpPack.StatusOfPack = "BAD"
                            End If

                        Else
                            TmpPack.KB = TmpPack.Name
                        End If
                    End If
                End If


                'Get Details of Plattform ....
                Teiler = InStr(Line, "~")
                TmpPack.HexCode = Convert.ToInt64(Mid(Line, 1, Teiler - 1), 16)  'HEXA value to Int 64
                Line = Mid(Line, Teiler + 1)

                Teiler = InStr(Line, "~")
                TmpPack.Plattform = Mid(Line, 1, Teiler - 1)
                Line = Mid(Line, Teiler + 1)
                If TmpPack.Plattform = "amd64" Then TmpPack.Plattform = "x64"

                Teiler = InStr(Line, "~")
                ' An empty field ("~~") puts the "~" at position 1 and gives an empty language.
                ' Line then drops that "~" and continues at the version.
                If Teiler <= 1 Then
                    TmpPack.Language = ""
                Else
                    TmpPack.Language = Mid(Line, 1, Teiler - 1)
                End If

                Line = Mid(Line, Teiler + 1)

                Teiler = InStr(Line, " ")
                TmpPack.VersionText = Mid(Line, 1, Teiler - 1)

                Teiler = InStr(Line, ".")
                TmpPack.Version.Major = CInt(Mid(Line, 1, Teiler - 1))
                Line = Mid(Line, Teiler + 1)

                Teiler = InStr(Line, ".")
                TmpPack.Version.Minor = CInt(Mid(Line, 1, Teiler - 1))
                Line = Mid(Line, Teiler + 1)

                Teiler = InStr(Line, ".")
                TmpPack.Version.Build = CInt(Mid(Line, 1, Teiler - 1))
                Line = Mid(Line, Teiler + 1)

                Teiler = InStr(Line, " ")
                TmpPack.Version.Revision = CInt(Mid(Line, 1, Teiler - 1))

                '_______________________________________________________________________________________________________________________________________________________
                'the default Software is in memory, we have to recognize them
                '_______________________________________________________________________________________________________________________________________________________


                If EA Then
                    ' Several cases set KB to 1 only for one listed version text, and others keep
                    ' whatever KB Pack0 gave. The FoundationType a listing ends with depends on
                    ' the order of its rows. Foundation-Package and ServerCore-FullServer-Package
                    ' set it only while it is still 0, while Common-Foundation-Package, the BCD
                    ' template cases and the server SPP cases overwrite it.
                    Select Case TmpPack.Name
                        Case ""                             'do nothing

                            '__________________________________________________________________________________________________
                            'foundations (TopLevel for Directories, we set 1 for any Foundation
                            '__________________________________________________________________________________________________

                        Case "Common-Foundation-Package"

                            If TmpPack.VersionText = "6.2.9200.16384" Then
                                TmpPack.KB = 1

                                'base of the Plattform we set the FoundationType
                                Select Case TmpPack.Plattform
                                    Case "x86"
                                        FoundationType = W8PE_x86
                                    Case "x64"
                                        FoundationType = W8PE_x64
                                    Case "arm"
                                        FoundationType = W8PE_arm
                                End Select

                            End If
                            '__________________________________________________________________________________________________



                        Case "Embedded-EmbeddedLockdown-Package-TopLevel"


                            TmpPack.Is_Other_Addition_update = True
                            ' Other_Addition_Txt holds addition names, each followed by vbCrLf.
                            ' The Contains test adds each name only once.
                            TmpPack.Is_Other_Addition_name = LockdownManager
                            If FileType <> "ReferenceFile " Then
                                Other_Addition_is_installed = True
                                LockDownManager_is_installed = True
                                If Not Other_Addition_Txt.Contains(TmpPack.Is_Other_Addition_name & vbCrLf) Then Other_Addition_Txt = Other_Addition_Txt & TmpPack.Is_Other_Addition_name & vbCrLf
                            End If

                            ' Only these two version texts map to a fixed KB number and a download
                            ' name built from that KB and the platform.
                            If TmpPack.VersionText = "7.3.9600.17116" Then
                                TmpPack.KB = 2959936
                                TmpPack.filename = "Windows8-KB" & TmpPack.KB & "-" & TmpPack.Plattform & ".msu"
                            End If

                            If TmpPack.VersionText = "7.3.9600.16511" Then
                                TmpPack.KB = 2932354
                                TmpPack.filename = "Windows8-KB" & TmpPack.KB & "-" & TmpPack.Plattform & ".msu"
                            End If

                        Case "Client-LanguagePack-Package"                                                                      '
                            ' English_lp_installed is only ever set to True here, so the caller's
                            ' starting value still counts.
                            If TmpPack.Language = "en-US" Then English_lp_installed = True                                     'Check if en-US lp was found
                            If FileType <> "ReferenceFile " Then
                                Add_language_if_not_exists(TmpPack.Language)                                                        'Increace NumberOf_installed Lps
                            End If

                            If TmpPack.VersionText = "6.2.9200.16384" Then
                                TmpPack.KB = 1
                            End If


                        Case "LIP-LanguagePack-Package"

                            If FileType <> "ReferenceFile " Then
                                Add_language_if_not_exists(TmpPack.Language)
                            End If


                            If TmpPack.VersionText = "6.2.9200.16384" Then
                                TmpPack.KB = 2784532
                            End If

                        Case "Server-LanguagePack-Package"                                                                       '
                            If TmpPack.Language = "en-US" Then English_lp_installed = True  'Check if en-US lp was found
                            If FileType <> "ReferenceFile " Then
                                Add_language_if_not_exists(TmpPack.Language)  ' Increace NumberOfInstalledLP's
                            End If
                            If TmpPack.VersionText = "6.2.9200.16384" Then
                                TmpPack.KB = 1
                            End If

                        Case "Foundation-Package"    ' w8 & W2012

                            ' Returns with a message for versions starting "6.1." or "6.3.", and
                            ' with a general message for any other version than the supported one.
                            ' Rows read before this one stay in PackInput and are counted in
                            ' DataLines.
                            If TmpPack.VersionText.StartsWith("6.1.") Then
                                ErrorText = vbCrLf & vbCrLf & vbCrLf & "Win7 not supported! " & vbCrLf & "Use BRITENIX for Win7! "
                                Exit Sub
                            End If

                            If TmpPack.VersionText.StartsWith("6.3.") Then
                                ErrorText = vbCrLf & vbCrLf & vbCrLf & "Win8.1 not supported! " & vbCrLf & "Use BRITENIX for Win8.1! "
                                Exit Sub
                            End If

                            If TmpPack.VersionText <> "6.2.9200.16384" Then
                                ErrorText = vbCrLf & vbCrLf & vbCrLf & "Win8 not found or version not supported! " & vbCrLf & "Send """ & FileIn & """ to Melnetia, if Win8 is installed!"
                                Exit Sub
                            End If

                            ' Set only when no earlier row has set FoundationType, such as a
                            ' Common-Foundation-Package row with the PE value.
                            If (FoundationType = 0) Then


                                Select Case TmpPack.Plattform
                                    Case "x86"
                                        FoundationType = W8x86
                                    Case "x64"
                                        FoundationType = W8x64
                                    Case "arm"
                                        FoundationType = W8arm
                                End Select


                            End If

                            TmpPack.KB = 1

                        Case "ServerCore-FullServer-Package"

                            If TmpPack.VersionText.StartsWith("6.1.") Then
                                ErrorText = vbCrLf & vbCrLf & vbCrLf & "Win7 not supported! " & vbCrLf & "Use BRITENIX for Win7! "
                                Exit Sub
                            End If

                            If TmpPack.VersionText <> "6.2.9200.16384" Then
                                ErrorText = vbCrLf & vbCrLf & vbCrLf & "W2012 server not found or version not supported! " & vbCrLf & "Send """ & FileIn & """ to Melnetia, if Win8 is installed!"
                                Exit Sub
                            End If

                            If FoundationType = 0 Then


                                ' Compares the whole first line. An edition not listed, or the
                                ' bare inserted "Current Edition : ", gives W2012FoundationTest.
                                Select Case ainput(0)
                                    Case "Current Edition : ServerWinFoundation"
                                        FoundationType = W2012Foundation
                                    Case "Current Edition : ServerStorageStandard"
                                        FoundationType = W2012StorageStd
                                    Case "Current Edition : ServerStorageWorkgroup"
                                        FoundationType = W2012StorageWG
                                    Case "Current Edition : ServerDatacenter", "Current Edition : ServerStandard"
                                        FoundationType = W2012core
                                    Case Else
                                        FoundationType = W2012FoundationTest
                                End Select


                            End If

                            TmpPack.KB = 1
                            TmpPack.StatusInfoOfPack = "This is a package for W2012 Server. "

                        Case "BCD-Template-Server-Package"


                            If TmpPack.VersionText = "6.2.9200.16384" Then
                                TmpPack.KB = 1

                            End If

                            ' The 32 characters are the 18 of "Current Edition : " plus 14 of the
                            ' edition, which is exactly the length of "ServerSolution" and
                            ' "ServerMultiPoi". Longer edition names that start with those are
                            ' matched too.
                            temp = Mid(ainput(0), 1, 32)
                            Select Case temp

                                Case "Current Edition : ServerSolution"

                                    FoundationType = W2012EssentialsSBS

                                Case "Current Edition : ServerMultiPoi"

                                    FoundationType = W2012MPS
                                Case Else
                                    FoundationType = W2012FoundationTest

                            End Select

                            TmpPack.StatusInfoOfPack = "This is a package for W2012 MultiPoint and Essentials Servers. "
                            '________________________________________________________________________________________________
                        Case "WSS-Product"                                                                                              '

                            If TmpPack.VersionText = "6.2.9805.0" Then

                                TmpPack.KB = 1

                            End If
                            TmpPack.StatusInfoOfPack = "This is a package for W2012 Essentials Server. "


                        Case "BCD-Template-Hyper-V-Package"

                            If TmpPack.VersionText = "6.2.9200.16384" Then
                                TmpPack.KB = 1

                            End If
                            ' FoundationType is set whatever its previous value and whatever the
                            ' version.
                            FoundationType = W2012HyperV
                            TmpPack.StatusInfoOfPack = "This is a package for W2012 Hyper-V Server. "


                        Case "ServerCore-Package", "ServerCore-SKU-Foundation-Package"

                            If TmpPack.VersionText = "6.2.9200.16384" Then
                                TmpPack.KB = 1

                            End If
                            TmpPack.StatusInfoOfPack = "This is a package for W2012 Server. "

                        Case "Security-SPP-Component-SKU-Enterprise-GVLK-Package"

                            If TmpPack.VersionText = "6.2.9200.16384" Then
                                TmpPack.KB = 1

                            End If
                            TmpPack.StatusInfoOfPack = "This is a package for W8 Enterprise. "


                        Case "Security-SPP-Component-SKU-ServerStandard-GVLK-Package"                                                 ' Server Version

                            If TmpPack.VersionText = "6.2.9200.16384" Then
                                TmpPack.KB = 1

                            End If
                            TmpPack.StatusInfoOfPack = "This is a package for W2012 Standard Server. "
                            FoundationType = W2012core

                        Case "Security-SPP-Component-SKU-ServerDatacenter-GVLK-Package"                                                 ' Server Version

                            If TmpPack.VersionText = "6.2.9200.16384" Then
                                TmpPack.KB = 1

                            End If
                            TmpPack.StatusInfoOfPack = "This is a package for W2012 Datacenter Server. "
                            FoundationType = W2012core
                            '______________________________________________________________________________

                        Case "MediaFeaturePack-OOB-Package-TopLevel"


                            If (TmpPack.VersionText = "6.2.9200.16384") Then

                                TmpPack.KB = 2703761
                                TmpPack.filename = "Windows6.2-KB" & TmpPack.KB & "-" & TmpPack.Plattform & ".msu"

                            End If


                        Case "RemoteServerAdministrationTools-Package-TopLevel"

                            If FileType <> "ReferenceFile " Then
                                RSAT_is_installed = True
                            End If
                            ' Is_RSAT_update is set for reference files too, while
                            ' RSAT_is_installed is set only for the listing being checked.
                            TmpPack.Is_RSAT_update = True

                            If TmpPack.VersionText = "6.2.8250.0" Then
                                TmpPack.KB = 958830
                                TmpPack.filename = "Windows6.2-KB" & TmpPack.KB & "-" & TmpPack.Plattform & ".msu"
                                TmpPack.Is_RTM_Beta_or_SP1included_update = True
                            End If


                            If TmpPack.VersionText = "6.2.9200.16384" Then
                                TmpPack.KB = 2693643
                                TmpPack.filename = "Windows6.2-KB" & TmpPack.KB & "-" & TmpPack.Plattform & ".msu"

                            End If

                        Case "CameraCodec-Package"

                            TmpPack.Is_Other_Addition_update = True
                            TmpPack.Is_Other_Addition_name = CameraCodec


                            If FileType <> "ReferenceFile " Then
                                Other_Addition_is_installed = True
                                CameraCodec_is_installed = True

                                If Not Other_Addition_Txt.Contains(TmpPack.Is_Other_Addition_name & vbCrLf) Then Other_Addition_Txt = Other_Addition_Txt & TmpPack.Is_Other_Addition_name & vbCrLf
                            End If

                            If TmpPack.VersionText = "6.2.9200.16419" Then
                                TmpPack.KB = 2712101
                                TmpPack.filename = "Windows6.2-KB" & TmpPack.KB & "-" & TmpPack.Plattform & ".msu"

                            End If

                            If TmpPack.VersionText = "6.2.9200.16464" Then
                                TmpPack.KB = 2779444
                                TmpPack.filename = "Windows6.2-KB" & TmpPack.KB & "-" & TmpPack.Plattform & ".msu"
                            End If


                        Case "WSEClient-Win8-Package-TopLevel"                                                                    ' Essentials Connector    
                            TmpPack.Is_Other_Addition_name = EssConnector
                            TmpPack.Is_Other_Addition_update = True

                            If FileType <> "ReferenceFile " Then
                                Other_Addition_is_installed = True
                                EssConnector_is_installed = True
                                If Not Other_Addition_Txt.Contains(TmpPack.Is_Other_Addition_name & vbCrLf) Then Other_Addition_Txt = Other_Addition_Txt & TmpPack.Is_Other_Addition_name & vbCrLf
                            End If

                            If TmpPack.VersionText = "7.2.9200.16384" Then
                                TmpPack.KB = 2790621
                                TmpPack.filename = "Windows8-RT-KB" & TmpPack.KB & "-" & TmpPack.Plattform & ".msu"

                            End If


                        Case "Winhelp-Update-Client-TopLevel"                                                                   ' Microsoft Windows windows help

                            TmpPack.Is_Other_Addition_name = WinHelp
                            TmpPack.Is_Other_Addition_update = True

                            If FileType <> "ReferenceFile " Then
                                Other_Addition_is_installed = True
                                WinHelp_is_installed = True
                                If Not Other_Addition_Txt.Contains(TmpPack.Is_Other_Addition_name & vbCrLf) Then Other_Addition_Txt = Other_Addition_Txt & TmpPack.Is_Other_Addition_name & vbCrLf
                            End If

                            If TmpPack.VersionText = "6.2.0.1" Then
                                TmpPack.KB = 917607
                                TmpPack.filename = "Windows8-RT-KB" & TmpPack.KB & "-" & TmpPack.Plattform & ".msu"

                            End If

                            '__________________________________________________________________________________________________
                        Case Else
                            ' Names starting "WinPE-" count as base packages with KB 1, whatever
                            ' their version.
                            If Mid(TmpPack.Name, 1, 6) = "WinPE-" Then

                                TmpPack.KB = 1

                            End If

                            '___________________________________________________________________________________________________
                            'check if we find a Package_for_KB which is corrupt
                            '

                            If Mid(TmpPack.Name, 1, 8) = "Package_" Then

                                ' A name starting "Package_" is marked BAD and gets a negative KB
                                ' from the text two characters after its last "_".
                                ' "Package_for_KB1234567" gives "1234567" and KB -1234567. For a
                                ' "_BF" name, the backward search starts at Length - 3 to skip the
                                ' final "_BF", and Val reads only the leading digits of
                                ' "1234567_BF".
                                TmpPack.StatusOfPack = "BAD"

                                If (BF = True) Then
                                    TmpPack.KB = -Val(Mid(TmpPack.Name, InStrRev(TmpPack.Name, "_", TmpPack.Name.Length - 3) + 3))
                                Else
                                    ' The unary minus relies on the digit text being converted to
                                    ' a number implicitly.
                                    TmpPack.KB = -Mid(TmpPack.Name, InStrRev(TmpPack.Name, "_") + 3)
                                End If
                                TmpPack.StatusInfoOfPack = "A Problem has occurred during the installation of this " & TmpPack.ReleaseType & ". You must remove " & Mid(TmpPack.Name, InStrRev(TmpPack.Name, "_") + 3) & " and then try to add it again!"

                            Else
                                ' Any other unknown name keeps the KB it already has, and a KB
                                ' still at 0 becomes -1.
                                If TmpPack.KB = 0 Then
                                    TmpPack.KB = -1
                                End If
                            End If
                    End Select
                    '___________________________________________________________________________________________________
                Else
                    TmpPack.filename = "Windows8-RT-KB" & Math.Abs(TmpPack.KB)

                    If TmpPack.Version.Build > 1 Then
                        TmpPack.filename = TmpPack.filename & "-v" & TmpPack.Version.Build
                    End If

                    TmpPack.filename = TmpPack.filename & "-" & TmpPack.Plattform
                    If TmpPack.Language <> "" Then
                        TmpPack.filename = TmpPack.filename & "-" & TmpPack.Language & ".msu"
                    Else
                        TmpPack.filename = TmpPack.filename & ".msu"
                    End If


                End If

                '___________________________________________________________________________________________________

                For Teiler = 1 To NumberOfIE11_updates
                    ' A row counts as an IE11 update only when its KB is in the list and its
                    ' version starts 11.4. IE10 needs only the KB, but setting the installed flag
                    ' also requires major version 10.
                    If TmpPack.KB = IE11_Updates(Teiler) And TmpPack.Version.Major = 11 And TmpPack.Version.Minor = 4 Then
                        TmpPack.Is_IE11_update = True
                        Exit For
                    End If
                Next Teiler

                '___________________________________________________________________________________________________

                For Teiler = 1 To NumberOfIE10_updates
                    If TmpPack.KB = IE10_Updates(Teiler) Then
                        TmpPack.Is_IE10_update = True
                        If TmpPack.Version.Major = 10 Then
                            If FileType <> "ReferenceFile " Then
                                IE10_is_installed = True
                            End If
                        End If
                        Exit For
                    End If
                Next Teiler
                '-----------------------------------------------------------------------------------------------------------

                For Teiler = 1 To NumberOfOther_Addition_updates
                    ' The first matching entry wins, and Exit For stops the search.
                    If TmpPack.KB = Other_Addition_Updates(Teiler).kb Then
                        TmpPack.Is_Other_Addition_update = True
                        TmpPack.Is_Other_Addition_name = Other_Addition_Updates(Teiler).name
                        ' For a reference file the package is flagged, but the installed flags and
                        ' Other_Addition_Txt are left alone.
                        If FileType = "ReferenceFile " Then Exit For
                        Other_Addition_is_installed = True
                        Select Case Other_Addition_Updates(Teiler).name
                            Case Is = BrowserChoice
                                BrowserChoice_is_installed = True
                                If Not Other_Addition_Txt.Contains(TmpPack.Is_Other_Addition_name & vbCrLf) Then Other_Addition_Txt = Other_Addition_Txt & TmpPack.Is_Other_Addition_name & vbCrLf
                            Case Is = SystemReadiness
                                SystemReadiness_is_installed = True
                                If Not Other_Addition_Txt.Contains(TmpPack.Is_Other_Addition_name & vbCrLf) Then Other_Addition_Txt = Other_Addition_Txt & TmpPack.Is_Other_Addition_name & vbCrLf
                            Case Is = CameraCodec
                                CameraCodec_is_installed = True
                                If Not Other_Addition_Txt.Contains(TmpPack.Is_Other_Addition_name & vbCrLf) Then Other_Addition_Txt = Other_Addition_Txt & TmpPack.Is_Other_Addition_name & vbCrLf
                            Case Else
                                Teiler = Teiler
                        End Select
                        Exit For
                    End If
                Next Teiler


                '___________________________________________________________________________________________________
                'Now write the Filedata into a Array 
                DataLines = DataLines + 1
                I = I + 1
                PackInput(DataLines) = TmpPack
                '___________________________________________________________________________________________________


                Finish = (Daten >= ainput.Length)
            Loop
            '___________________________________________________________________________________________________________________________________________________
            ErrorText = ""
        Catch ex As Exception
            I = I
            ' Rows stored before the exception stay in PackInput and DataLines. The exception's
            ' text replaces any message, so an empty ErrorText means only a full pass.
            ErrorText = ex.Message

        End Try
        '________________done__________________________________________________________________________________________________________________________________

    End Sub


End Module
