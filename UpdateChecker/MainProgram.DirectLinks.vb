' Builds an in-memory table of direct download links for update packages, keyed by KB number, and
' finds the link that matches a package and the running platform. Get_Direct_Links resets the
' shared Direct_Link array and the AnzDirectLinks counter, adds its own entries, lets the other
' Get_Direct_Links_* subs append theirs, then sorts the table ascending by number.
' Find_in_Direct_Links scans that sorted table and stops early once numbers pass the wanted KB, so
' its results are only right after Get_Direct_Links has run. The table is 1-based: slot 0 is never
' filled, and AnzDirectLinks is the index of the last entry.
Imports System.Net.Mail
Imports Microsoft.VisualBasic.CompilerServices

Partial Module MainProgram

    Public Sub Get_Direct_Links_09_26()
    End Sub

    ''' <summary>
    ''' Appends entries to the shared table. It depends on Get_Direct_Links having sized Direct_Link
    ''' already and must run before the sort there. Each entry first advances AnzDirectLinks and
    ''' then fills that slot, so the counter always equals the last used index.
    ''' </summary>
    Public Sub Get_Direct_Links_27()

        AnzDirectLinks = AnzDirectLinks + 1
        'http://download.microsoft.com/download/2/3/3/233CA96E-8D73-49AD-87FE-2E78C1D67EDB/Windows8-RT-KB2768703-x64.msu
        Direct_Link(AnzDirectLinks).Nr = 2768703
        ' An empty ver means the entry matches only packages that are not IE11 updates and whose
        ' file name has no -v version marker; see how Find_in_Direct_Links builds its suffix.
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/2/3/3/233CA96E-8D73-49AD-87FE-2E78C1D67EDB/Windows8-RT-KB2768703-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/F/A/A/FAA7BB5C-AD73-4241-BB43-86778957A34C/Windows8-RT-KB2768703-x86.msu"

        AnzDirectLinks = AnzDirectLinks + 1
        'http://download.microsoft.com/download/3/8/B/38BB6830-BD1E-44CA-B640-272543AFD7CC/Windows8-RT-KB2750149-x64.msu
        'http://download.microsoft.com/download/3/8/B/38BB6830-BD1E-44CA-B640-272543AFD7CC/Windows8-RT-KB2750149-x86.msu
        Direct_Link(AnzDirectLinks).Nr = 2750149
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/3/8/B/38BB6830-BD1E-44CA-B640-272543AFD7CC/Windows8-RT-KB2750149-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/3/8/B/38BB6830-BD1E-44CA-B640-272543AFD7CC/Windows8-RT-KB2750149-x86.msu"

        AnzDirectLinks = AnzDirectLinks + 1
        'http://download.microsoft.com/download/4/9/6/496C09FF-C2CB-4F8F-B941-3860180F50CE/Windows8-RT-KB2780342-x64.msu
        'http://download.microsoft.com/download/0/6/D/06DC61A0-15DF-4008-9AAA-0BA361F02751/Windows8-RT-KB2780342-x86.msu
        Direct_Link(AnzDirectLinks).Nr = 2780342
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/4/9/6/496C09FF-C2CB-4F8F-B941-3860180F50CE/Windows8-RT-KB2780342-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/0/6/D/06DC61A0-15DF-4008-9AAA-0BA361F02751/Windows8-RT-KB2780342-x86.msu"

        AnzDirectLinks = AnzDirectLinks + 1
        Direct_Link(AnzDirectLinks).Nr = 2798162
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/7/C/8/7C8BD3EF-A43F-4725-A2CC-E57E9530CDD5/Windows8-RT-KB2798162-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/D/3/8/D38241B0-4C5E-4FC1-BCB6-905DC9800909/Windows8-RT-KB2798162-x86.msu"

    End Sub

    Public Sub Get_Direct_Links_28()

        AnzDirectLinks = AnzDirectLinks + 1
        'http://download.microsoft.com/download/F/1/B/F1B17DFE-0FEB-46D9-B10D-FC6E58500FE3/Windows8-RT-KB2800033-x64.msu
        'http://download.microsoft.com/download/2/9/6/2968D327-2EF8-41F7-9E41-7832F773A48E/Windows8-RT-KB2800033-x86.msu
        Direct_Link(AnzDirectLinks).Nr = 2800033
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/F/1/B/F1B17DFE-0FEB-46D9-B10D-FC6E58500FE3/Windows8-RT-KB2800033-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/2/9/6/2968D327-2EF8-41F7-9E41-7832F773A48E/Windows8-RT-KB2800033-x86.msu"

        AnzDirectLinks = AnzDirectLinks + 1
        'http://download.microsoft.com/download/E/A/8/EA8A3992-370B-4D2C-B90E-2097BDBB94EC/Windows8-RT-KB2823516-x64.msu
        'http://download.microsoft.com/download/0/5/1/05138857-81CD-41ED-A6D8-1B6EC315E35D/Windows8-RT-KB2823516-x86.msu
        Direct_Link(AnzDirectLinks).Nr = 2823516
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/E/A/8/EA8A3992-370B-4D2C-B90E-2097BDBB94EC/Windows8-RT-KB2823516-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/0/5/1/05138857-81CD-41ED-A6D8-1B6EC315E35D/Windows8-RT-KB2823516-x86.msu"

        AnzDirectLinks = AnzDirectLinks + 1
        'http://www.microsoft.com/de-AT/download/details.aspx?id=41009
        'http://download.windowsupdate.com/c/msdownload/update/software/crup/2013/07/windows8-rt-kb2851234-x64_a40fd5e3c0138f414d153e43ff1f94fcf84f2425.msu
        'http://download.windowsupdate.com/c/msdownload/update/software/crup/2013/07/windows8-rt-kb2851234-x86_dc770f6b353cd63343b061c252c293c8a80a813a.msu
        Direct_Link(AnzDirectLinks).Nr = 2851234
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.windowsupdate.com/c/msdownload/update/software/crup/2013/07/windows8-rt-kb2851234-x64_a40fd5e3c0138f414d153e43ff1f94fcf84f2425.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.windowsupdate.com/c/msdownload/update/software/crup/2013/07/windows8-rt-kb2851234-x86_dc770f6b353cd63343b061c252c293c8a80a813a.msu"

        AnzDirectLinks = AnzDirectLinks + 1
        'http://technet.microsoft.com/en-us/library/jj574204.aspx
        Direct_Link(AnzDirectLinks).Nr = 2866029
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/5/C/6/5C652B4A-F479-4210-A102-832CD9E48AE6/Windows8-RT-KB2866029-x64.msu"
        ' An empty x86 link makes the lookup return an empty string on x86 machines, which looks
        ' the same as no entry found.
        Direct_Link(AnzDirectLinks).x86 = ""

        'Fehlermeldungen bei Neustart nach Update Advertisement
        AnzDirectLinks = AnzDirectLinks + 1
        Direct_Link(AnzDirectLinks).Nr = 2871690
        ' Matches the suffix "2" that Find_in_Direct_Links reads from a file name with "-v2-"
        ' before the platform marker, such as windows8-rt-kb2871690-v2-x64_....msu.
        Direct_Link(AnzDirectLinks).ver = "2"
        Direct_Link(AnzDirectLinks).x64 = "http://download.windowsupdate.com/c/msdownload/update/software/secu/2014/02/windows8-rt-kb2871690-v2-x64_3cb63aca31b477da90e87402d0ae3bc90c0eafb6.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.windowsupdate.com/c/msdownload/update/software/secu/2014/02/windows8-rt-kb2871690-v2-x86_c0f78cdc9dde9a009d94179cb313def16cbbc4ae.msu"

        AnzDirectLinks = AnzDirectLinks + 1
        Direct_Link(AnzDirectLinks).Nr = 2871777
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.windowsupdate.com/d/msdownload/update/software/crup/2013/08/windows8-rt-kb2871777-x64_68b73ffc1a3efec11c252f76f9e90e6de65a2c9c.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.windowsupdate.com/d/msdownload/update/software/crup/2013/08/windows8-rt-kb2871777-x86_0ceab3ca2262dee298db757ae591b6a8c120ccf2.msu"

        'Unternehmens-Update WSUS3
        AnzDirectLinks = AnzDirectLinks + 1
        'hotfix- bitte nicht deinstallieren---- Windows-Updates werden nicht installiert an Error 80072efe
        Direct_Link(AnzDirectLinks).Nr = 2887535
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://ds.download.windowsupdate.com/v11/3/windowsupdate/selfupdate/WSUS3/x64/Win8/Package_for_KB2887535~31bf3856ad364e35~amd64~~6.2.1.10.cab"
        Direct_Link(AnzDirectLinks).x86 = "http://ds.download.windowsupdate.com/v11/3/windowsupdate/selfupdate/WSUS3/x86/Win8/Package_for_KB2887535~31bf3856ad364e35~x86~~6.2.1.10.cab"
        ' Marks that this entry's links point to .cab packages rather than the .msu files used by
        ' most entries.
        Direct_Link(AnzDirectLinks).cab = True

        AnzDirectLinks = AnzDirectLinks + 1
        'Fehler bei Windows Update
        Direct_Link(AnzDirectLinks).Nr = 2887536
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://ds.download.windowsupdate.com/v11/3/windowsupdate/selfupdate/WSUS3/x64/Win8/Package_for_KB2887536~31bf3856ad364e35~amd64~~6.2.1.6.cab"
        Direct_Link(AnzDirectLinks).x86 = "http://ds.download.windowsupdate.com/v11/3/windowsupdate/selfupdate/WSUS3/x86/Win8/Package_for_KB2887536~31bf3856ad364e35~x86~~6.2.1.6.cab"
        Direct_Link(AnzDirectLinks).cab = True

        AnzDirectLinks = AnzDirectLinks + 1
        'Fehler Update Hinweis beim Start
        Direct_Link(AnzDirectLinks).Nr = 2887537

        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://ds.download.windowsupdate.com/v11/3/windowsupdate/selfupdate/WSUS3/x64/Win8/Package_for_KB2887537~31bf3856ad364e35~amd64~~6.2.1.6.cab"
        Direct_Link(AnzDirectLinks).x86 = "http://ds.download.windowsupdate.com/v11/3/windowsupdate/selfupdate/WSUS3/x86/Win8/Package_for_KB2887537~31bf3856ad364e35~x86~~6.2.1.6.cab"
        Direct_Link(AnzDirectLinks).cab = True

        AnzDirectLinks = AnzDirectLinks + 1
        ' No ver is set here. Find_in_Direct_Links turns a Nothing ver into an empty string before
        ' comparing, so this entry behaves like ver = "".
        Direct_Link(AnzDirectLinks).Nr = 2881468
        Direct_Link(AnzDirectLinks).x64 = "http://download.windowsupdate.com/c/msdownload/update/software/ftpk/2013/11/windows8-rt-kb2881468-x64_3d5df046b3bc0c80e66cd2f84084afd6a80ace45.msu"
        Direct_Link(AnzDirectLinks).x86 = ""

    End Sub

    Public Sub Get_Direct_Links_29()
        AnzDirectLinks = AnzDirectLinks + 1
        'http://download.microsoft.com/download/2/7/8/2789BD2E-F870-4EF3-AE15-6C6D568C249A/Windows8-RT-KB2977766-x64.msu
        'http://download.microsoft.com/download/2/7/8/2789BD2E-F870-4EF3-AE15-6C6D568C249A/Windows8-RT-KB2977766-x86.msu
        Direct_Link(AnzDirectLinks).Nr = 2977766
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/2/7/8/2789BD2E-F870-4EF3-AE15-6C6D568C249A/Windows8-RT-KB2977766-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/2/7/8/2789BD2E-F870-4EF3-AE15-6C6D568C249A/Windows8-RT-KB2977766-x86.msu"

        AnzDirectLinks = AnzDirectLinks + 1
        'x64    http://download.windowsupdate.com/c/msdownload/update/software/secu/2014/07/windows8-rt-kb2918614-x64_7349232d7f9816e95777a83c6c62cec5f2471e78.msu
        'x86    http://download.windowsupdate.com/c/msdownload/update/software/secu/2014/07/windows8-rt-kb2918614-x86_246cf9a5950fe72735a8bff9d14a2edb0d9fd7c6.msu
        Direct_Link(AnzDirectLinks).Nr = 2918614
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.windowsupdate.com/d/msdownload/update/software/secu/2014/07/windows8-rt-kb2918614-x64_7349232d7f9816e95777a83c6c62cec5f2471e78.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.windowsupdate.com/d/msdownload/update/software/secu/2014/07/windows8-rt-kb2918614-x86_246cf9a5950fe72735a8bff9d14a2edb0d9fd7c6.msu"

    End Sub

    ''' <summary>
    ''' Rebuilds the whole link table and leaves it sorted ascending by Nr, trimmed to the used
    ''' slots 1..AnzDirectLinks. Resetting first means a repeated call starts from an empty table.
    ''' </summary>
    Public Sub Get_Direct_Links()

        ' Reset to 0 and cleared so a repeated call rebuilds the list instead of appending to it,
        ' and no field keeps a value from the sorted list of the call before.
        AnzDirectLinks = 0
        ' Indices 0 to 2000 exist, so at most 2000 entries fit across this sub and every sub it
        ' calls; one more would raise an index-out-of-range error.
        ReDim Direct_Link(2000)
        AnzDirectLinks = AnzDirectLinks + 1
        'http://download.microsoft.com/download/3/8/E/38EF224C-337A-455C-9D9E-2385E7F31175/Windows8-RT-KB2977629-x64.msu
        'http://download.microsoft.com/download/E/A/C/EAC807F1-9E02-4CD7-9465-7A3E10B02E86/Windows8-RT-KB2977629-x86.msu
        Direct_Link(AnzDirectLinks).Nr = 2977629
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/3/8/E/38EF224C-337A-455C-9D9E-2385E7F31175/Windows8-RT-KB2977629-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/E/A/C/EAC807F1-9E02-4CD7-9465-7A3E10B02E86/Windows8-RT-KB2977629-x86.msu"

        'Windows 8.1 for x64-based Systems KB2987114
        'Windows 8.1 for 32-bit Systems KB2987114

        AnzDirectLinks = AnzDirectLinks + 1
        'http://download.microsoft.com/download/8/9/A/89AF5A76-24E2-4280-924C-BEF4CEB13878/Windows8-RT-KB2987114-x64.msu
        'http://download.microsoft.com/download/F/0/4/F0432DF6-E99E-48F8-8D03-56C250B6D3BA/Windows8-RT-KB2987114-x86.msu
        Direct_Link(AnzDirectLinks).Nr = 2987114
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/8/9/A/89AF5A76-24E2-4280-924C-BEF4CEB13878/Windows8-RT-KB2987114-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/F/0/4/F0432DF6-E99E-48F8-8D03-56C250B6D3BA/Windows8-RT-KB2987114-x86.msu"

        ' The order of these calls only sets each entry's position before sorting; the sort below
        ' reorders all entries by number.
        Call Get_Direct_Links_big_not_on_BRITENIX()
        Call Get_Direct_Links_big_on_BRITENIX()
        Call Get_Direct_Links_09_26()
        Call Get_Direct_Links_27()
        Call Get_Direct_Links_28()
        Call Get_Direct_Links_29()

        '------------------------------------------------------------------------------
        'Sort in greater Number
        '------------------------------------------------------------------------------
        Dim intArray(AnzDirectLinks - 1) As Long
        ' intArray holds the keys (Nr) and posArray the original 1-based index of each entry, both
        ' stored 0-based; sortArray is 1-based like Direct_Link.
        Dim posArray(AnzDirectLinks - 1) As Long
        Dim sortArray(AnzDirectLinks) As Update_links


        For x As Integer = 0 To AnzDirectLinks - 1

            ' Example: if Nr values 2977629, 2987114 and 2768703 sit in slots 1 to 3, the keys are
            ' [2977629, 2987114, 2768703] and the positions [1, 2, 3]. Sorting the keys carries
            ' the positions along, giving [2768703, 2977629, 2987114] and [3, 1, 2].
            intArray(x) = Direct_Link(x + 1).Nr
            posArray(x) = (x + 1)
        Next

        ' Sort the two arrays concurrently
        Array.Sort(Of Long, Long)(intArray, posArray)

        ' Copies entries in key order; in the example above, sortArray(1) gets Direct_Link(3) and
        ' sortArray(2) gets Direct_Link(1).
        For x As Integer = 1 To AnzDirectLinks
            sortArray(x) = Direct_Link(CInt(posArray(x - 1)))
        Next

        ' Shrinks the array from 2001 slots to AnzDirectLinks + 1, dropping the empty tail.
        ' Without Preserve the old contents are cleared, which is why the sorted copy was made
        ' first.
        ReDim Direct_Link(AnzDirectLinks)

        For x As Integer = 1 To AnzDirectLinks
            Direct_Link(x) = sortArray(x)
        Next

    End Sub

    ''' <summary>
    ''' Returns the direct link for the package's KB number and version suffix on the running
    ''' platform, or an empty string when nothing matches. It may overwrite update.Version.Build
    ''' with the version read from the file name.
    ''' </summary>
    Public Function Find_in_Direct_Links(update As Package) As String

        Dim Found_Link As String = ""
        Dim Suffix As String = ""

        Dim posIN, posV, vVersion, posPlattform As Integer
        ' Suffix ends up "IE11" or "IE11 vN" for IE11 updates, "N" for other files with a -v
        ' marker, and empty otherwise. It must equal an entry's ver exactly.
        If update.Is_IE11_update = True Then Suffix = "IE11"
        ' Both searches run on the uppercased name, so a lowercase "-v2-" or "-x64" is still
        ' found; the positions are 0-based.
        posV = UCase(update.filename).IndexOf("-V")
        posPlattform = UCase(update.filename).IndexOf("-" & update.Plattform.ToUpper)
        If posV >= 0 Then

            ' Requires at least one character between "-V" and the platform marker, so a missing
            ' platform marker (-1) or one placed before the V skips reading a number.
            If posPlattform - 2 - posV > 0 Then
                ' Mid is 1-based, so posV + 3 is the first character after "V". Example:
                ' "WINDOWS8-RT-KB2871690-V2-X64_..." gives posV = 21 and posPlattform = 24, so
                ' Mid(name, 24, 1) = "2" and vVersion = 2. Val reads only leading digits, and a
                ' result of 0 leaves Build unchanged.
                vVersion = CInt(Val(Mid(update.filename, posV + 3, posPlattform - posV - 2)))
                If vVersion <> 0 Then update.Version.Build = vVersion
            End If
            If Suffix = "" Then
                ' If a -V marker exists but no number could be read, the existing Build value
                ' still forms the suffix.
                Suffix = CStr(update.Version.Build)
            Else
                Suffix = Suffix & " v" & CStr(update.Version.Build)
            End If
        End If

        For posIN = 1 To AnzDirectLinks
            With Direct_Link(posIN)
                ' Suffix.Equals(Nothing) is False, so without this an entry that never set ver
                ' could not match the empty suffix.
                If IsNothing(.ver) Then .ver = ""
                Select Case .Nr
                ' The KB is compared by absolute value, so a negative KB finds the same entry.
                ' Several entries may share a number with different ver values; they sit next to
                ' each other after the sort, and the loop keeps going until one has a ver equal to
                ' Suffix.
                Case Math.Abs(update.KB)
                    If Suffix.Equals(.ver) Then
                        ' The three platform checks run in order, so if more than one flag is set,
                        ' the last true one decides the link.
                        If Foundation_is_x64 Then Found_Link = .x64
                        If Foundation_is_x86 Then Found_Link = .x86
                        If Foundation_is_arm Then Found_Link = .arm
                        Exit For
                    End If
                ' Because the table is sorted ascending, the first number above the wanted KB
                ' means no later entry can match. This shortcut relies on Get_Direct_Links having
                ' sorted the table.
                Case Is > Math.Abs(update.KB)
                    Exit For
                End Select
            End With
        Next
        ' Empty when the KB is absent, when no entry with that KB has a matching ver, or when the
        ' matching entry has no link for the current platform.
        Return Found_Link
    End Function

End Module
