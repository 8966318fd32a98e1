Imports Microsoft.Win32

Partial Module MainProgram
    ''' <summary>
    ''' Appends the fixed catalogue of 51 updates to Direct_Link, starting at slot AnzDirectLinks +
    ''' 1. The counter is not reset here, so each call adds the whole set again after what is
    ''' already there. When AnzDirectLinks starts at 0, the entries fill slots 1 to 51.
    ''' </summary>
    Public Sub Get_Direct_Links_big_not_on_BRITENIX()
        ' Every entry follows the same pattern: increment the counter first, then set the fields
        ' of that slot. A field set before the increment would overwrite the previous entry
        ' instead.
        AnzDirectLinks += 1
        ' This entry, like 2703761 and five later ones, never assigns ver, so that field keeps its
        ' prior value. For a fresh slot that is the type's default, not the explicit "" the other
        ' entries set.
        Direct_Link(AnzDirectLinks).Nr = 2693643
        ' Get_Direct_Links calls this after adding its own two entries, so with AnzDirectLinks at
        ' 2 the entries here take slots 3 to 53 of the 2001 that ReDim Direct_Link(2000) makes. No
        ' entry here assigns arm or cab, so those fields keep the defaults the ReDim gave them.
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/4/3/F/43FAC524-F605-426E-A2AE-EAD03D264FDE/Windows6.2-KB2693643-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/4/3/F/43FAC524-F605-426E-A2AE-EAD03D264FDE/Windows6.2-KB2693643-x86.msu"
        ' Find_in_Direct_Links turns this Nothing ver into "" the first time it visits the slot.
        ' The entry then matches exactly the updates an explicit "" would: those not flagged IE11
        ' whose upper-cased filename contains no "-V".
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2703761
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/7/A/D/7AD12930-3AA6-4040-81CF-350BF1E99076/Windows6.2-KB2703761-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/7/A/D/7AD12930-3AA6-4040-81CF-350BF1E99076/Windows6.2-KB2703761-x86.msu"
        ' Unlike 2779444 below, both links of this entry lie in one download folder and differ
        ' only in the architecture part of the file name.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2742616
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/F/9/9/F9958353-F746-42C0-A6D4-8EC5FA303CD1/Windows8-RT-KB2742616-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/F/9/9/F9958353-F746-42C0-A6D4-8EC5FA303CD1/Windows8-RT-KB2742616-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2779444
        Direct_Link(AnzDirectLinks).ver = ""
        ' The x64 and x86 files sit in different download folders. One link therefore cannot be
        ' derived from the other by swapping the architecture suffix, which is why both are stored
        ' whole.
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/C/B/5/CB5B11F5-FDDB-4877-89E4-18473C3D49BB/Windows6.2-KB2779444-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/5/4/7/5474B849-6D66-4902-A281-832B5443F7CC/Windows6.2-KB2779444-x86.msu"
        ' 2756872 and 2761094 use the same pair of folders, one per architecture. One folder can
        ' therefore hold several updates, and only the KB part of the file name tells their
        ' packages apart.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2756872
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/0/5/6/05696537-A7C5-4CC7-AB36-4A312B56B665/Windows8-RT-KB2756872-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/2/B/A/2BA0BE24-CA5F-4E8E-8FCC-E08DDE80D4B1/Windows8-RT-KB2756872-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2758246
        ' Where ver is set, it matches the -vN part of both file names. Here "2" goes with -v2.
        Direct_Link(AnzDirectLinks).ver = "2"
        ' Only an update whose filename yields Build 2 gets these links. A filename without "-V"
        ' gives Suffix "", and one with "-v3" gives "3"; either one misses this entry. Unless
        ' another 2758246 entry with that ver follows in the sorted list, the search then stops at
        ' the next larger Nr and returns "". The same two folders serve 2770917, 2777166 and
        ' 2780342 of Get_Direct_Links_27.
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/4/9/6/496C09FF-C2CB-4F8F-B941-3860180F50CE/Windows8-RT-KB2758246-v2-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/0/6/D/06DC61A0-15DF-4008-9AAA-0BA361F02751/Windows8-RT-KB2758246-v2-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2761094
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/0/5/6/05696537-A7C5-4CC7-AB36-4A312B56B665/Windows8-RT-KB2761094-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/2/B/A/2BA0BE24-CA5F-4E8E-8FCC-E08DDE80D4B1/Windows8-RT-KB2761094-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2762663
        ' Links on the hotfix server point at _zip.exe archives, not at .msu packages like most
        ' entries, so the file type cannot be assumed from the list.
        Direct_Link(AnzDirectLinks).x64 = "http://hotfixv4.microsoft.com/Windows%20Server%202012%20Essentials/latest/KB2762663/6.2.9200.16384/free/459475_intl_x64_zip.exe"
        ' An empty x86 means no 32-bit package is listed for this update. Code that picks a link
        ' by architecture has to treat the empty string as no download.
        Direct_Link(AnzDirectLinks).x86 = ""
        ' Get_Direct_Links_27 adds 2768703 again, with the same two links and ver "". Array.Sort
        ' does not keep the order of equal keys, so either copy may come first. Both give the same
        ' result, because this copy's Nothing ver becomes "" before it is compared.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2768703
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/2/3/3/233CA96E-8D73-49AD-87FE-2E78C1D67EDB/Windows8-RT-KB2768703-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/F/A/A/FAA7BB5C-AD73-4241-BB43-86778957A34C/Windows8-RT-KB2768703-x86.msu"
        ' This is the last entry here that leaves ver unassigned; every entry from 2770917 on sets
        ' it.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2769165
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/5/5/4/554460AC-68BF-4879-A48E-21AE3F73A60E/Windows8-RT-KB2769165-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/5/B/7/5B78A8E8-3E47-4F4F-97DF-BF9362D9679C/Windows8-RT-KB2769165-x86.msu"
        AnzDirectLinks += 1
        ' ver is "" here rather than Nothing. Find_in_Direct_Links matches both alike, but it
        ' rewrites only Nothing, and that rewrite stays in the Direct_Link slot for later lookups.
        Direct_Link(AnzDirectLinks).Nr = 2770917
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/4/9/6/496C09FF-C2CB-4F8F-B941-3860180F50CE/Windows8-RT-KB2770917-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/0/6/D/06DC61A0-15DF-4008-9AAA-0BA361F02751/Windows8-RT-KB2770917-x86.msu"
        ' This number is smaller than the 2770917 above it. Get_Direct_Links sorts the whole list
        ' by Nr once all helpers have run, so placement within this routine has no effect on
        ' lookups.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2769166
        Direct_Link(AnzDirectLinks).ver = ""
        ' File names on this host carry a suffix after the architecture, so they cannot be built
        ' from Nr either.
        Direct_Link(AnzDirectLinks).x64 = "http://download.windowsupdate.com/msdownload/update/software/crup/2012/11/windows8-rt-kb2769166-x64_2c39208e4fbf5de511c74b4ce6ee43294d76e2a3.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.windowsupdate.com/msdownload/update/software/crup/2012/11/windows8-rt-kb2769166-x86_317e8391c71605a6ce4ba15fd9e493ee6902f416.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2777166
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/4/9/6/496C09FF-C2CB-4F8F-B941-3860180F50CE/Windows8-RT-KB2777166-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/0/6/D/06DC61A0-15DF-4008-9AAA-0BA361F02751/Windows8-RT-KB2777166-x86.msu"
        ' Find_in_Direct_Links keys only on Nr and ver and returns the chosen link text as stored.
        ' The KB number inside a link's file name is never read or checked against Nr.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2779768
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/9/F/6/9F6EC2CC-EF81-4DB7-AFFE-F198D63F42C8/Windows8-RT-KB2779768-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/4/1/6/4166D5DC-2793-4E8B-9D3E-E9DE745E5EE2/Windows8-RT-KB2779768-x86.msu"
        ' Links here come from three hosts: download.microsoft.com, download.windowsupdate.com and
        ' hotfixv4.microsoft.com. No other field of the entry says which host a link uses, so the
        ' host can only be read off the link text.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2785094
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/0/3/7/0373C3B4-D9F0-4DF1-AFC2-31F708E84082/Windows8-RT-KB2785094-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/F/5/5/F5593F1D-410B-48EF-991F-02D5225C4ECF/Windows8-RT-KB2785094-x86.msu"
        ' An update flagged Is_IE11_update gets Suffix "IE11" or "IE11 vN" in
        ' Find_in_Direct_Links. No ver in this routine has that form, so IE11 updates never take a
        ' link from these entries.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2795944
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/E/3/A/E3ABAA90-DC72-4272-82A3-311B2A13DB94/Windows8-RT-KB2795944-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/0/3/1/031757C0-D897-4B7F-B7BD-44464B3A8113/Windows8-RT-KB2795944-x86.msu"
        ' With Foundation_is_x86 set, the lookup returns this entry's empty x86 and looks at no
        ' later entry. Find_in_Direct_Links leaves the loop at the first entry that matches both
        ' Nr and ver.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2799888
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/3/D/6/3D61D262-8549-4769-A660-230B67E15B25/Windows8-RT-KB2799888-x64.msu"
        ' No 32-bit link; the empty string has the same meaning as for 2762663.
        Direct_Link(AnzDirectLinks).x86 = ""
        ' No entry in this routine assigns arm. When Foundation_is_arm is set,
        ' Find_in_Direct_Links returns the unassigned arm field instead of one of these links.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2811660
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/B/7/D/B7DDF7DD-0997-4423-BF7B-0C739E7AB22B/Windows8-RT-KB2811660-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/5/9/3/593693C9-934B-4161-923B-C5337E2E876A/Windows8-RT-KB2811660-x86.msu"
        ' Same x64 and x86 folders as 2823516 in Get_Direct_Links_28.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2822241
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/E/A/8/EA8A3992-370B-4D2C-B90E-2097BDBB94EC/Windows8-RT-KB2822241-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/0/5/1/05138857-81CD-41ED-A6D8-1B6EC315E35D/Windows8-RT-KB2822241-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2836988
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/3/F/E/3FEEF9BA-BFB5-492C-8C08-C5790C1E2346/Windows8-RT-KB2836988-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/7/6/2/762FFFAA-EFAB-433F-8FD7-6DBA11BCF588/Windows8-RT-KB2836988-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2845533
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/0/F/3/0F3AD5A0-6978-48FC-BBF5-94A4F79DEE6B/Windows8-RT-KB2845533-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/E/E/7/EE7C159E-067B-45D0-ACDA-B2FD8D4A0A33/Windows8-RT-KB2845533-x86.msu"
        ' Same x64 folder as 2866029 in Get_Direct_Links_28, which lists no x86 link; this entry
        ' lists both.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2855336
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/5/C/6/5C652B4A-F479-4210-A102-832CD9E48AE6/Windows8-RT-KB2855336-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/5/D/E/5DE936D9-6E59-4709-91BC-3BEA704B7CBD/Windows8-RT-KB2855336-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2862064
        Direct_Link(AnzDirectLinks).ver = ""
        ' Another hotfix-server archive rather than an .msu package, this time for both
        ' architectures.
        Direct_Link(AnzDirectLinks).x64 = "http://hotfixv4.microsoft.com/.NET%20Framework%204.5%20–%20Windows%208/Windows%20Server%208/nosp/DevDiv1011667/50709.19117/free/466767_intl_x64_zip.exe"
        Direct_Link(AnzDirectLinks).x86 = "http://hotfixv4.microsoft.com/.NET%20Framework%204.5%20–%20Windows%208/Windows%20Server%208/nosp/DevDiv1011667/50709.19117/free/466766_intl_i386_zip.exe"
        ' The windows6.2-kb prefix differs from the windows8-rt-kb of its neighbours. Matching
        ' never reads the link, so the prefix has no effect.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2862551
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.windowsupdate.com/c/msdownload/update/software/uprl/2013/10/windows6.2-kb2862551-x64_dd3d78955791410fe0d543e7022158c90f3925a9.msu"
        ' No 32-bit link; the empty string has the same meaning as for 2762663.
        Direct_Link(AnzDirectLinks).x86 = ""
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2862768
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/6/7/E/67E90B20-6AAF-450B-B79B-D4545D769CE2/Windows8-RT-KB2862768-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/3/D/F/3DFF776A-3EB1-4688-905C-16811FF5AB4B/Windows8-RT-KB2862768-x86.msu"
        ' In the hotfix archive pairs, the x86 number is one below the x64 one here (465965 and
        ' 465966), and also for 2862064, 2878635, 2784156 and 2977303. For 2925383 it is two
        ' above, so one link cannot be computed from the other.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2871318
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://hotfixv4.microsoft.com/Windows%208%20RTM/nosp/Fix453278/9200/free/465966_intl_x64_zip.exe"
        Direct_Link(AnzDirectLinks).x86 = "http://hotfixv4.microsoft.com/Windows%208%20RTM/nosp/Fix453278/9200/free/465965_intl_i386_zip.exe"
        ' A KB number with no entry is scanned only up to the first larger Nr in the sorted list.
        ' One above the largest Nr scans all AnzDirectLinks slots and returns "".
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2871389
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/B/2/5/B2562420-9562-406B-9F98-50CF902C232A/Windows8-RT-KB2871389-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/0/C/6/0C67F34D-1F09-429D-B55E-794177982162/Windows8-RT-KB2871389-x86.msu"
        ' A filename with "-v5" yields Suffix "5" and misses this entry. An earlier revision of
        ' this update therefore gets no link from here unless another entry carries that ver.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2871997
        ' "6" matches the -v6 in both file names.
        Direct_Link(AnzDirectLinks).ver = "6"
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/9/9/B/99B8C4B1-8AB5-4756-A3A7-46147559EF7B/Windows8-RT-KB2871997-v6-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/7/9/4/794D41E1-3806-40E2-8ACE-AF2254C6B869/Windows8-RT-KB2871997-v6-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2876415
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/A/F/0/AF0AAFDD-9FE0-48F9-BBA4-DA3371CB3116/Windows8-RT-KB2876415-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/9/2/C/92CED362-1517-4632-9FE8-68CA8E0CDA2A/Windows8-RT-KB2876415-x86.msu"
        ' ver "3" is compared with the Build read from the update's own filename, not with these
        ' links, whose archive names have no "-v" part. To get them, the update must be named with
        ' "-V3" directly before "-" and its platform.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2878635
        ' Suffix is built with CStr(update.Version.Build) and compared exactly with Equals. A ver
        ' therefore has to be written as plain digits, without spaces or leading zeros: "03" would
        ' never match.
        Direct_Link(AnzDirectLinks).ver = "3"
        ' Here x86 is set before x64; the order of field assignments within one entry has no
        ' effect.
        Direct_Link(AnzDirectLinks).x86 = "http://hotfixv4.microsoft.com/Windows%208%20RTM/nosp/Fix474423/9200/free/466681_intl_i386_zip.exe"
        Direct_Link(AnzDirectLinks).x64 = "http://hotfixv4.microsoft.com/Windows%208%20RTM/nosp/Fix474423/9200/free/466682_intl_x64_zip.exe"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2883201
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/C/A/A/CAA19F2F-ED39-4729-BB13-8190290473C1/Windows8-RT-KB2883201-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/8/C/8/8C80EBF6-61C5-4C5E-9823-B3DFFB2D840A/Windows8-RT-KB2883201-x86.msu"
        AnzDirectLinks += 1
        ' The entries are not sorted by Nr. This one follows 2883201, and later 2977303 comes
        ' before 2973113, so a lookup by number cannot rely on order.
        Direct_Link(AnzDirectLinks).Nr = 2784156
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x86 = "http://hotfixv4.microsoft.com/.NET%20Framework%203.5%20–%20Windows%208/Windows%20Server%208/nosp/DevDiv992119/50727.7012/free/456467_intl_i386_zip.exe"
        Direct_Link(AnzDirectLinks).x64 = "http://hotfixv4.microsoft.com/.NET%20Framework%203.5%20–%20Windows%208/Windows%20Server%208/nosp/DevDiv992119/50727.7012/free/456468_intl_x64_zip.exe"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2889784
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/B/5/4/B540CBE4-36C2-4B2F-B102-32EB0845A9FD/Windows8-RT-KB2889784-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/9/C/E/9CE51ACF-FF52-429C-B427-09EA3A3D7C18/Windows8-RT-KB2889784-x86.msu"
        ' ver "2" as for 2758246, but here both links share one folder.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2894855
        Direct_Link(AnzDirectLinks).ver = "2"
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/D/D/0/DD0DB4CC-D3CD-4B7B-94CC-AA3983B338A7/Windows8-RT-KB2894855-v2-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/D/D/0/DD0DB4CC-D3CD-4B7B-94CC-AA3983B338A7/Windows8-RT-KB2894855-v2-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2903938
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/7/A/B/7AB09DBA-BA40-44A5-A1DD-87EBBE9A854C/Windows8-RT-KB2903938-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/7/1/F/71F8244B-41F9-44E4-A010-C15866C5EAFF/Windows8-RT-KB2903938-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2919393
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/4/5/2/452830FF-AE39-44E5-8988-AF0AC50FF28D/Windows8-RT-KB2919393-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/4/5/4/454A7939-345C-4B22-B01F-2C4760C50760/Windows8-RT-KB2919393-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2925383
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://hotfixv4.microsoft.com/.NET%20Framework%204.5%20–%20Windows%208/Windows%20Server%208/sp2/DevDiv1030358/52022.19462/free/473333_intl_x64_zip.exe"
        Direct_Link(AnzDirectLinks).x86 = "http://hotfixv4.microsoft.com/.NET%20Framework%204.5%20–%20Windows%208/Windows%20Server%208/sp2/DevDiv1030358/52022.19462/free/473335_intl_i386_zip.exe"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2926765
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/A/A/1/AA1BCC59-1C39-4BC7-8719-8CF469966A78/Windows8-RT-KB2926765-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/2/2/C/22CBAF0E-FC35-4C02-9694-6CFCF249FAC4/Windows8-RT-KB2926765-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2928678
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/0/6/3/063D11DC-E659-4C36-ACA4-BB57DFDEEC0B/Windows8-RT-KB2928678-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/9/9/D/99D07C8A-C380-43C9-8B77-5FF912A68915/Windows8-RT-KB2928678-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2938066
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/A/8/E/A8E35E3F-9912-4489-9CE7-CD69D871F756/Windows8-RT-KB2938066-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/1/A/0/1A0F18BF-B48C-4A43-8FF7-FE3C08C9269D/Windows8-RT-KB2938066-x86.msu"
        ' 2966825, 2966827, 2972212 and 2973113 each keep both architectures in one folder, like
        ' 2742616.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2966825
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/3/2/0/320D1275-2C84-4C12-8086-0507E8BFC9C4/Windows8-RT-KB2966825-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/3/2/0/320D1275-2C84-4C12-8086-0507E8BFC9C4/Windows8-RT-KB2966825-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2966827
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/2/0/7/207D8128-6E75-48C3-8EC0-5FD92F6DD087/Windows8-RT-KB2966827-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/2/0/7/207D8128-6E75-48C3-8EC0-5FD92F6DD087/Windows8-RT-KB2966827-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2972212
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/E/3/6/E364F036-39DD-43DB-B5FA-6732B925DCE9/Windows8-RT-KB2972212-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/E/3/6/E364F036-39DD-43DB-B5FA-6732B925DCE9/Windows8-RT-KB2972212-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2975331
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/E/E/B/EEB9BFAD-82D1-4EFD-BA3C-EAE61DA1C1BC/Windows8-RT-KB2975331-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/D/C/9/DC9090C3-6D30-4B44-A964-5ACBE3452012/Windows8-RT-KB2975331-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2977303
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://hotfixv4.microsoft.com/.NET%20Framework%204.5%20–%20Windows%208/Windows%20Server%208/nosp/DevDiv1037393/52241.36241/free/477416_intl_x64_zip.exe"
        Direct_Link(AnzDirectLinks).x86 = "http://hotfixv4.microsoft.com/.NET%20Framework%204.5%20–%20Windows%208/Windows%20Server%208/nosp/DevDiv1037393/52241.36241/free/477415_intl_i386_zip.exe"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2973113
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/4/4/7/447CE242-667D-4FEA-BC02-E428475342D2/Windows8-RT-KB2973113-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/4/4/7/447CE242-667D-4FEA-BC02-E428475342D2/Windows8-RT-KB2973113-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2973544
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.windowsupdate.com/d/msdownload/update/software/updt/2014/08/windows8-rt-kb2973544-x64_ab4404dcd0922af7499459c560b67c1da3cde013.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.windowsupdate.com/d/msdownload/update/software/updt/2014/08/windows8-rt-kb2973544-x86_20eaa38b17a4d96ef8c0a27a07a417898932923d.msu"
        ' 2977174 and 2984005 share both folders, the same case as 2756872 and 2761094.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2977174
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/7/9/7/7978541B-57BA-4CBC-9994-F4A33624579C/Windows8-RT-KB2977174-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/4/5/6/456A4338-3221-4C04-9333-EBC480E14A01/Windows8-RT-KB2977174-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2979501
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/8/0/A/80A32F2C-E031-4589-85C0-885FBCE9A973/Windows8-RT-KB2979501-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/F/E/C/FEC8BCB7-5F2A-4024-8F57-05CD30C142AA/Windows8-RT-KB2979501-x86.msu"
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2981685
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/6/0/6/60644642-3AB9-49A4-98E0-DB86D0C41B88/Windows8-RT-KB2981685-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/7/0/2/7026F203-6A7B-4170-951A-44B646B75280/Windows8-RT-KB2981685-x86.msu"
        ' On the call from Get_Direct_Links, AnzDirectLinks ends here at 53, and
        ' Get_Direct_Links_big_on_BRITENIX appends from slot 54.
        AnzDirectLinks += 1
        Direct_Link(AnzDirectLinks).Nr = 2984005
        Direct_Link(AnzDirectLinks).ver = ""
        Direct_Link(AnzDirectLinks).x64 = "http://download.microsoft.com/download/7/9/7/7978541B-57BA-4CBC-9994-F4A33624579C/Windows8-RT-KB2984005-x64.msu"
        Direct_Link(AnzDirectLinks).x86 = "http://download.microsoft.com/download/4/5/6/456A4338-3221-4C04-9333-EBC480E14A01/Windows8-RT-KB2984005-x86.msu"
    End Sub
End Module
