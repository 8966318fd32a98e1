' Checks update lists, deletes files, writes update batch scripts and orders the package table.
' Each routine treats Pack as 1-based: entries run from index 1 to the count passed in. SortPack
' orders the table by KB number, then by name within each KB, then by version and release type
' within each KB and name. It relies on FindFirst to find each run of equal entries. FindFirst
' stops early once it passes the searched KB, so it needs the table already sorted by KB.
' Create_Updater_cmd builds a .cmd script from an embedded template and writes the output path
' into the getout form.
Option Explicit On
Imports System.io

Partial Module MainProgram

    ''' <summary>
    ''' Function to test if all updates from "NEW" are in "Data"
    ''' </summary>
    ''' <param name="Pack">Array of packages</param>
    ''' <param name="DataLines">Number of lines in pack</param>
    ''' <param name="New_updates">String with list of new updated</param>
    Function test_if_all_newest_updates_are_installed(ByRef Pack() As Package,
ByVal DataLines As Long,
ByVal New_updates As String, ByRef Not_updated As String) As Integer
        ' Returns 1 when every listed KB is installed, -1 when Not_updated equals the original
        ' input text, and 0 otherwise. Example: New_updates "100,200" with only KB 100 in Pack
        ' gives Updates(1)=100, Updates(2)=200 and Not_updated "200", so the result is 0.
        Dim counter As Integer
        Dim pos As Integer
        Dim new_u As String
        Dim Updates(40) As Long
        Dim found As Boolean
        Dim loop_counter As Long
        Dim result As Integer
        Dim countlimit As Long

        '40 hardcoded, because I don't expect more than 40 KB per month

        new_u = New_updates
        result = -1
        counter = 0
        Not_updated = ""
        ' Numbers are stored from Updates(1) upward, and Val turns each comma-separated piece into
        ' a number. An empty input skips the loop, leaves counter at 0 and returns 1.
        Do Until Len(New_updates) = 0
            pos = InStr(New_updates, ",")
            counter = counter + 1
            If pos = 0 Then
                Updates(counter) = Val(New_updates)
                Exit Do
            End If
            Updates(counter) = Val(Mid$(New_updates, 1, pos - 1))
            New_updates = Mid$(New_updates, pos + 1)
        Loop
        For loop_counter = 1 To counter
            found = False
            For countlimit = 1 To DataLines
                ' A package only counts as installed if its KB matches and it was not added from
                ' the reference list.
                If Pack(countlimit).KB = Updates(loop_counter) And _
                        Pack(countlimit).Is_added_from_Ref = False Then
                    found = True
                    Exit For
                End If
            Next
            If found = False Then
                If Not_updated = "" Then
                    Not_updated = Updates(loop_counter)
                Else
                    ' The missing KBs are joined with ", ", a comma and a space, while the input
                    ' list uses bare commas.
                    Not_updated = Not_updated & ", " & Updates(loop_counter)
                End If
            End If
        Next
        Select Case Not_updated
            Case ""
                result = 1
            Case new_u
                result = -1
            Case Else
                result = 0
        End Select
        Return result
    End Function
    ''' <summary>
    ''' Deletes the file if it exists and retries for as long as the user answers Retry.
    ''' </summary>
    Public Sub delete_file(ByVal filename_and_path As String)
        Dim answer As Integer
        Do
            Try
                If My.Computer.FileSystem.FileExists(filename_and_path) Then
                    My.Computer.FileSystem.DeleteFile(filename_and_path)
                End If
            Catch ex As Exception
                ' Other exceptions are ignored and the loop exits. For error 57, the YesNo (4) and
                ' OkCancel (1) flags add up to 5, the RetryCancel button set, which is why the
                ' answer is compared with vbRetry.
                If Err.Number = 57 Then
                    answer = MsgBox(Err.Description & vbNewLine & vbNewLine,
                                               MsgBoxStyle.YesNo + MsgBoxStyle.Question +
                                         MsgBoxStyle.OkCancel)
                    If answer = vbRetry Then
                        Continue Do
                    Else
                        End
                    End If
                End If
            End Try
            Exit Do
        Loop
    End Sub

    ''' <summary>
    ''' Any type other than "Normal" uses the LDR template. The output script is named
    ''' update_&lt;type&gt;.cmd and placed in the working folder.
    ''' </summary>
    Public Sub Create_Updater_cmd(ByVal type As String, ByVal DVD_PATH As String)
        Dim lines As Integer
        Dim totallines As Integer
        Dim strfile_content() As String
        Dim fileout As StreamWriter = Nothing
        Dim sAscii As New System.Text.ASCIIEncoding
        Dim e As Exception
        getout.Outputfilename.Text = getout.Working_Folder.Text & "\" & "update_" &
            type & ".cmd"
        If type = "Normal" Then
            ' Converting vbNewLine to Char keeps only its first character, so the template is
            ' split on carriage returns.
            strfile_content = My.Resources.Update_Normal.Split(CType(vbNewLine, Char))
        Else
            strfile_content = My.Resources.Update_LDR.Split(CType(vbNewLine, Char))
        End If
        totallines = strfile_content.Length
        If totallines = 0 Then Exit Sub
        If Not My.Computer.FileSystem.DirectoryExists(getout.Working_Folder.Text) Then
            My.Computer.FileSystem.CreateDirectory(getout.Working_Folder.Text)
        End If
        ' A subfolder named after the type is also created under the working folder.
        If Not My.Computer.FileSystem.DirectoryExists(
                    getout.Working_Folder.Text & "\" & type) Then
            My.Computer.FileSystem.CreateDirectory(getout.Working_Folder.Text & "\" & type)
        End If
        Do
            Try
                ' False overwrites any existing script, and the file is written as ASCII.
                fileout = My.Computer.FileSystem.OpenTextFileWriter(getout.Outputfilename.Text,
                                                                False, sAscii)
            Catch ex As Exception
                e = ex
                ' Error 57 gets the same Retry/Cancel prompt as delete_file. Any other error shows
                ' its message and returns without writing anything.
                If Err.Number = 57 Then
                    lines = MsgBox(Err.Description & vbNewLine & vbNewLine,
                                           MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.OkCancel)
                    If lines = vbRetry Then
                        Continue Do
                    Else
                        End
                    End If
                Else
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "BRITENIX")
                    Exit Sub
                End If
            End Try
            Exit Do
        Loop
        For lines = 0 To 5
            fileout.WriteLine(strfile_content(lines))
        Next
        fileout.WriteLine("        set Work_Folder=" & getout.Working_Folder.Text)
        If DVD_Image = False Then
            For lines = 7 To totallines - 1
                fileout.WriteLine(strfile_content(lines))
            Next
        Else
            fileout.WriteLine("        set Option=/image:" & DVD_PATH)
            For lines = 13 To totallines - 1
                fileout.WriteLine(strfile_content(lines))
            Next
        End If
        ' The closing echo includes a bell character, followed by a pause.
        fileout.WriteLine("        echo    " & type & " updates are installed" & vbBell)
        fileout.WriteLine("        pause")


        fileout.Close()
    End Sub

    ''' <summary>
    ''' Pack is sorted in place over indices 1 to datalines. tmp_Pack(0) is used only as the swap
    ''' slot for the group sorts.
    ''' </summary>
    Public Sub SortPack(ByRef datalines As Long, ByRef Pack() As Package)

        Dim array_of_KB(datalines - 1) As Long
        Dim array_of_index(datalines - 1) As Long
        Dim start_search As Long
        Dim EndIndex As Long
        Dim num_found As Long
        Dim tmp_Pack(datalines) As Package
        Dim loop_counter1 As Long
        Dim loop_counter_kb As Long
        Dim loop_counter_kb_internal As Long
        Dim loop_counter_jr_internal As Long

        ' Keys go into a 0-based array, paired with each entry's 1-based position, so that
        ' Array.Sort can reorder the positions by KB.
        For loop_counter1 = 0 To datalines - 1
            array_of_KB(loop_counter1) = Pack(loop_counter1 + 1).KB
            array_of_index(loop_counter1) = loop_counter1 + 1
        Next
        ' Array.Sort is not stable, so entries with equal KB can come out in any order. The name
        ' pass below sets their order again.
        Array.Sort(array_of_KB, array_of_index)
        For loop_counter1 = 1 To datalines
            tmp_Pack(loop_counter1) = Pack(array_of_index(loop_counter1 - 1))
        Next
        For loop_counter1 = 1 To datalines
            Pack(loop_counter1) = tmp_Pack(loop_counter1)
        Next
        For loop_counter_kb = 1 To datalines - 1
            ' FindFirst with KB only returns the run of entries sharing this KB, from start_search
            ' to EndIndex. Because the table is sorted, start_search equals loop_counter_kb.
            start_search = FindFirst(Pack(loop_counter_kb).KB, "nocheck", "nocheck", "nocheck",
                                     Pack, loop_counter_kb, datalines, EndIndex, num_found)
            If num_found > 1 Then
                For loop_counter_kb_internal =
                    start_search To EndIndex - 1
                    For loop_counter_jr_internal =
                        loop_counter_kb_internal + 1 To EndIndex
                        ' This is an exchange sort that puts names in ascending order within one
                        ' KB group.
                        Select Case Pack(loop_counter_jr_internal).Name
                            Case Is < Pack(loop_counter_kb_internal).Name
                                tmp_Pack(0) = Pack(loop_counter_jr_internal)
                                Pack(loop_counter_jr_internal) =
                                    Pack(loop_counter_kb_internal)
                                Pack(loop_counter_kb_internal) = tmp_Pack(0)
                        End Select
                    Next
                Next
                ' Setting the counter to EndIndex lets Next move on to the first entry after the
                ' group, so each group is sorted only once.
                loop_counter_kb = EndIndex ' must be removed, if sort on
            End If
        Next
        For loop_counter_kb = 1 To datalines - 1
            ' Second pass: runs sharing both KB and name are ordered by version.
            start_search = FindFirst(Pack(loop_counter_kb).KB, Pack(loop_counter_kb).Name,
                                     "nocheck", "nocheck", Pack, loop_counter_kb, datalines, EndIndex, num_found)
            If num_found > 1 Then
                For loop_counter_kb_internal =
                    start_search To EndIndex - 1
                    For loop_counter_jr_internal =
                        loop_counter_kb_internal + 1 To EndIndex
                        Select Case CompVersion(Pack(loop_counter_jr_internal).Version,
                                                 Pack(loop_counter_kb_internal).Version)
                            ' When CompVersion returns 1 for the later entry against the earlier
                            ' one, the two are swapped. On equal versions (0), the entry with the
                            ' larger ReleaseType is moved forward.
                            Case 1
                                tmp_Pack(0) = Pack(loop_counter_jr_internal)
                                Pack(loop_counter_jr_internal) =
                                    Pack(loop_counter_kb_internal)
                                Pack(loop_counter_kb_internal) = tmp_Pack(0)
                            Case 0
                                Select Case Pack(loop_counter_jr_internal).ReleaseType
                                    Case Is > Pack(loop_counter_kb_internal).ReleaseType

                                        tmp_Pack(0) = Pack(loop_counter_jr_internal)
                                        Pack(loop_counter_jr_internal) =
                                            Pack(loop_counter_kb_internal)
                                        Pack(loop_counter_kb_internal) = tmp_Pack(0)

                                End Select
                        End Select
                    Next
                Next
                loop_counter_kb = EndIndex ' must be removed, if sort on
            End If
        Next

    End Sub

    ''' <summary>
    ''' Scans StartIndex to EndIndex for entries matching the KB. Any text field set to "nocheck" is
    ''' ignored in the match. It returns the first matching index, sets LastFound to the last match
    ''' and NumFound to the number of matches. The return value is 0 when nothing matches, which
    ''' only works because indices start at 1.
    ''' </summary>
    Public Function FindFirst(ByVal KBsearch As Long, ByVal NameSearch As String,
                              ByVal VersionSearch As String, ByVal ReleaseTypeSearch As String,
                              ByRef Pack() As Package, ByVal StartIndex As Long,
                              ByVal EndIndex As Long, ByRef LastFound As Long,
                              ByRef NumFound As Long) As Long


        FindFirst = 0
        LastFound = 0
        NumFound = 0
        For loop_counter_kb_internal As Long =
                    StartIndex To EndIndex
            If Pack(loop_counter_kb_internal).KB = KBsearch And
                    (Pack(loop_counter_kb_internal).ReleaseType = ReleaseTypeSearch Or
                     ReleaseTypeSearch = "nocheck") And
                    (Pack(loop_counter_kb_internal).VersionText = VersionSearch Or
                     VersionSearch = "nocheck") Then
                If NameSearch = "nocheck" Then
                    If FindFirst = 0 Then
                        FindFirst = loop_counter_kb_internal
                    End If
                    LastFound = loop_counter_kb_internal
                    NumFound = NumFound + 1
                Else
                    If Pack(loop_counter_kb_internal).Name = NameSearch Then
                        If FindFirst = 0 Then
                            FindFirst = loop_counter_kb_internal
                        End If
                        LastFound = loop_counter_kb_internal
                        NumFound = NumFound + 1
                    End If
                End If
            End If
            ' The scan stops at the first larger KB, so matches after it are never seen unless
            ' Pack is sorted by KB in ascending order.
            If Pack(loop_counter_kb_internal).KB > KBsearch Then Exit For
        Next
    End Function
End Module
