Partial Module MainProgram

    ''' <summary>
    ''' Rebuilds Permanent_update from scratch and leaves indices 1 to NumberOfPermanent_updates in
    ''' ascending order. A second call overwrites from index 1. If it adds fewer entries, older
    ''' values stay in the array beyond the new count.
    ''' </summary>
    Sub Get_Permanent_Updates()

        NumberOfPermanent_updates = 0

        ' Index 0 holds 1 and is kept out of the count and the sort. Real entries always start at
        ' index 1.
        Permanent_update(NumberOfPermanent_updates) = 1

        ' Every entry needs both lines, the increment and then the store. Leaving out the
        ' increment overwrites the previous entry. Entries can go in any order because the list is
        ' sorted at the end. A value entered twice is kept twice.
        NumberOfPermanent_updates += 1
        ' 976002 is kept here on every machine. The GDR list adds it only when the browser choice
        ' screen is installed.
        Permanent_update(NumberOfPermanent_updates) = 976002

        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2703761 '-- Default Font BSOD and Display Failure at Startup on Windows 8 and Windows Server 2012
        '-- hands on: source: https://blogs.technet.com/askpfeplat/2012/12/04/bsod-opening-gdi-for-os-objects-exception-at-startup-on-windows-7-and-w8/
        ' Please see update KB2703761 only for the specific symptoms of the issue.
        '   It does not replace the updates that were released previously.
        '   Note This update supersedes the MS13-024 update. For more information, see Microsoft Security Bulletin MS13-024.
        '-- Important: KB 2727528 is declared obsolete by KB 2753676 2753612 2753676
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2739987
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2740443 'Windows Device Management Overview is updated to Patch List
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2740446 'Windows Device Management Overview is updated to Patch List
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2740448 'Windows Device Management Overview is updated to Patch List
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2748646 '-- Hotfix for OCSP stapling issue in the Cryptography API: November 2013
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2748762 '-- Hotfix for Data Type Renames in WSUS 4.0
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2750945 '-- Changes to Windows Store behavior in Windows Server 2012
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2751148 '-- Updates that enable deployment to Windows RT devices in Windows Server 2012 R2 Update
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2753612 '-- Colaborative Declares 2727528 as obsolete
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2753614 ' Thread issue with the Cryptography API 2013: December 10, 2013
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2753615 '-- WinINetTimeout Class Is Created for IE-These registry settings have been retired: https://msdn.microsoft.com/en-us/library/ie/dn451634(v=vs.85).aspx
        '-- MS KB2753615: Updates the schema for the IE policy settings
        '-- Update includes classes that can are used to control the State of WinInet Timeout
        '-- Contents were installed with hotfix 2859537
        '-- Contents were also included in IE10 W7
        '-- Works also on server 2008 R2 with IE10
        '-- See Notes in  http://download.microsoft.com/download/1/a/b/1abf14b2-4628-4852-be5c-19190fa29638/IE10_Release_Notes.htm
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2753676 ' Prevent cache-related security vulnerability
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2755076 '-- Merge hfs_winrt.exe compatibilities update for Windows 8.1 and Windows Server 2012 R2 (https://support.microsoft.com/en-us/kb/2755076)
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2755855 '-- October 2013 update rollup for Windows RT (https://support.microsoft.com/en-us/kb/2755855)
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2771431
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2821895
        NumberOfPermanent_updates += 1
        ' 2871777 and, below, 2981685 are also in the GDR list. Each list is built on its own, so
        ' removing a number from one leaves the other unchanged.
        Permanent_update(NumberOfPermanent_updates) = 2871777 '-- Cumulative Update Rollup 1 for Remote Desktop Services for Windows RT and Windows with KB 2846340 (April 2014) (https://technet.microsoft.com/en-us/library/security/3026556.aspx)
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2884256 '-- July 2014 update rollup for Windows RT, Windows 8.1, Windows Server 2012, and Windows Server 2012 R2 (https://support.microsoft.com/en-us/kb/2884256)
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2981685 '-- Update group Policy UI in Windows 8 and Windows Server 2012 (https://support.microsoft.com/en-us/kb/2981685)
        NumberOfPermanent_updates += 1
        Permanent_update(NumberOfPermanent_updates) = 2920189 '--  Update to reduce downtime for servicing Windows RT, Windows 8.1, Windows Server 2012, and Windows Server 2012 R2
        ' These 7 entries are added after the common 22 and hold lower numbers than some of them.
        ' For example, 2740548 is stored after 2920189 and ends up before it once the list is
        ' sorted.
        If Foundation_is_arm Then
            NumberOfPermanent_updates += 1
            Permanent_update(NumberOfPermanent_updates) = 2740548
            NumberOfPermanent_updates += 1
            Permanent_update(NumberOfPermanent_updates) = 2741530 '-- Update supports Windows's printing from WOA devices to PCL/ESC-P/NPDL printers.
            NumberOfPermanent_updates += 1
            Permanent_update(NumberOfPermanent_updates) = 2742329 '-- Hotfix for WinHttp issue in Windows RT 8.1
            NumberOfPermanent_updates += 1
            Permanent_update(NumberOfPermanent_updates) = 2743798
            NumberOfPermanent_updates += 1
            Permanent_update(NumberOfPermanent_updates) = 2743862 '-- Update Rollup 1 for Windows RT 8.1 (link updated)
            NumberOfPermanent_updates += 1
            Permanent_update(NumberOfPermanent_updates) = 2744942 '-- Hotfix for the Euro character in Windows RT 8.1
            NumberOfPermanent_updates += 1
            Permanent_update(NumberOfPermanent_updates) = 2746662 '-- Hotfix for the Euro error when you make an HTTP request in Windows RT 8.1-
        End If
        ' Sorts NumberOfPermanent_updates elements starting at index 1, which is exactly indices 1
        ' to the count. Index 0 is left in place. If the array is shorter than count + 1, this
        ' throws ArgumentException.
        Array.Sort(Permanent_update, 1, NumberOfPermanent_updates)

    End Sub


    ''' <summary>
    ''' Rebuilds the GDR list from scratch and leaves it sorted ascending from index 1. The same
    ''' rules apply as for Permanent_update: slot 0 holds 1, the count equals the last index, and
    ''' values from an earlier, longer run remain beyond the count.
    ''' </summary>
    Sub Get_GDR_Updates_to_keep()

        NumberOfGDR_Updates_to_Keep = 0
        ' Slot 0 is set before the first increment, so the first real entry lands at index 1.
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 1

        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2887535

        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2887536

        ' Of the 84 possible entries, 10 depend on a flag: browser choice 1, Media Center 1,
        ' client 1, server 4, x86 2, x64 1. The other 74 are always added.
        If BrowserChoice_is_installed Then
            NumberOfGDR_Updates_to_Keep += 1
            GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 976002
        End If
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2779444

        If MediaCenter_is_Installed Then
            NumberOfGDR_Updates_to_Keep += 1
            GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2978742   '-- Media Pack Update for Windows 8.1
        End If
        If Foundation_is_Client Then
            '-- Windows Service Management Frame 4
            NumberOfGDR_Updates_to_Keep += 1
            GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2772501
        End If
        '-- Cumulative Update Rollup 1 for Remote Desktop Services for Windows RT and Windows with KB 2846340 (April 2014): 
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2871777
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2981685

        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2977629 '-- Collaborative March 2015: KB2961072 Supersedes 2977629?
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2981580 '-- Collaborative Declares 2974242 and 2981580 as superseeded
        '-- June 2015 update rollup (2993651) for Windows RT, Windows 8.1, Windows Server 2012, and Windows Server 2012 R2
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2993651
        ' Server-only entries are spread through the list instead of grouped. The final sort makes
        ' their position irrelevant, so a new server entry can go in any Foundation_is_Server
        ' block.
        If Foundation_is_Server Then
            NumberOfGDR_Updates_to_Keep += 1
            GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2881468
        End If

        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2764870

        ' x86 has two separate blocks, here and for 2777166 below. Both must be kept in mind when
        ' counting the entries for an x86 machine.
        If Foundation_is_x86 Then
            ' Error 0x80240020
            NumberOfGDR_Updates_to_Keep += 1
            GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2769165
        End If
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2770917 ' Colaborative Update "MS14-010: Description of the security update in Internet Explorer for August 12 2014" Supersedes  2770917
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2769034
        If Foundation_is_x86 Then
            '-- Certificates
            NumberOfGDR_Updates_to_Keep += 1
            GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2777166

        End If
        '-- Certification Update (CTL 1.0311) (KB 2780342)
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2780342
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2771821 '-- Collaborative Update for Version Annotation Update 1.0.260 (KB 2771821)
        If Foundation_is_Server Then
            '-- Active MQ failure if TCP (query on reboot after failure)
            '-- https://support.microsoft.com/en-us/kb/2749302
            NumberOfGDR_Updates_to_Keep += 1
            GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2758246 '-- Windows model and symbol fill updates for opt-in programs
        End If
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2779768 ' June 2014 update rollup for Windows RT, Windows 8.1, Windows Server 2012, and Windows Server 2012 R2
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2785094 ' Colaborative 2860719 and 2772927 are superseeded by 2939576 (KB2785094): Description of the security update for Internet Explorer 10 for Windows 8, for Windows 7, and for Windows Server 2008 R2: July 8, 2014
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2795944 ' https://support.microsoft.com/nl-nl/kb/2795944  Impact of the expiration and revalidation of Windows Trusted Root Certificate Authorities
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2822241 ' Security Update for Internet Explorer 10 for Windows 8, for Windows 7, and for Windows Server 2008 R2: September 2014
        If Foundation_is_Server Then
            NumberOfGDR_Updates_to_Keep += 1
            GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2823516
        End If
        NumberOfGDR_Updates_to_Keep += 1
        ' Each update number is compared as a whole value. The list contains no rule that covers
        ' lower-numbered updates, so each one to keep needs its own entry.
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2851234 '********* And all other KB's with lower number (you can only keep the latest patch in a patchfamily)
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2800033
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2768703 ' Updated ActiveXObject Initialization Opt-in Configuration
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2836988 ' MS Security Bulletin for october 2014
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2798162
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2829254 ' Security Update for Internet Explorer 10 for Windows 8, for Windows 7, and for Windows Server 2008 R2: February 10, 2015
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2845533
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2808679
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2855336 ' MS14-072 Vulnerability in Microsoft .NET Framework Could Allow Elevation of Privilege: October 14, 2014
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2835361
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2862073 ' MS Security Bulletin Decembern 2014
        If Foundation_is_Server Then
            NumberOfGDR_Updates_to_Keep += 1
            GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2866029 'December 2014 update rollup for Windows Embedded Standard 2009, Windows Server 2008 R2 Service Pack 1, Windows Server 2012 (CU2), and Windows Server 2012 R2 (CU2)
        End If
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2862768 '* December 2014 security update rollup for Internet Explorer for Windows 8.1 for x64-based systems" (Please also In-Install KB 2862772)
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2862966
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2876415 ' January 2015 security update rollup for Internet Explorer for Windows for x64-based systems
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2871389
        '-- MS KB2883201: Update for Root Certificates
        '-- Note KB2983201 Is superseeded by KB 2947338
        '-- Update to enable the use of larger 2048-bit RSA Root Certificates in non-English versions of Windows 7 SP1 and Windows Server 2008 R2 S1
        '-- Update to enable 2 newly aggregated Root Certificates for each supported Operating System.
        '-- Further improves security by enhancing capabilities that make detecting compromised certificates easier
        '-- Collaborative Superseeds 2883201
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2883201
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2862330 ' In January 2015 there was also a general Flash update 2862330 in: https://technet.microsoft.com/en-us/library/security/3021674.aspx
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2862335 ' Monthly Roll-up https://technet.microsoft.com/en-us/library/security/3021674.aspx
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2863725
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2864202
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2868038
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2869628 ' Security Update for Internet Explorer 10 for Windows 8, for Windows 7, and for Windows Server 2008 R2: April 14, 2015
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2889784 ' MS KB in May 2015: Description of the Microsoft .NET Framework 3.5 Service Pack 1 and Microsoft .NET Framework 4 update (2889784)
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2882780 'Enhancement to enable App-V 5.0 SP3 in pre-SP1 environments
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2868626
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2903938
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2877213
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2887069
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2919393
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2912390 ' 2912390 SHA-2 code signing infrastructure is supported by the operating system
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2928678 ' June 2015 security update rollup for Internet Explorer for x64-based systems
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2929755
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2934016
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2955163
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2871997 ' Security update for Microsoft .NET Framework 4.5.1, 4, 3.5.1, 3.5, and 2.0 on Windows 8.1, Windows Server 2012 R2, Windows 8, Windows Server 2012, Windows 7 SP1, and Windows Server 2008 R2 SP1: July 14, 2015
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2926765 ' July 2015 security update rollup for Internet Explorer for x64-based systems (KB 2926765)
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2962407
        ' -- Security update for Windows RT, Windows 8.1, and Windows Server 2012 R2: October 13, 2015
        ' https://support.microsoft.com/en-us/kb/2985485
        '-- Superseeds: 4495663, 4493473, 4343255, 3086255, 2986475, 2979573, 2962488 
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2985485
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2967916 ' September 2015 security update rollup for Internet Explorer for x64-based systems
        '-- in 2955087 the highest known patch can found  is 2967916 at September 2015
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2960837
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2961072 ' Update to include the November 2015 time zone changes
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2973351
        '-- https://support.microsoft.com/nl-nl/kb/2862973 January 2016 security update rollup for Internet Explorer
        '-- Superseeds install of: 2862572, 2829435, 2804649, 2800039, 2798162 and 2777166
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2862973
        If Foundation_is_x64 Then
            NumberOfGDR_Updates_to_Keep += 1
            GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2938066 ' Update to make sure that Windows notifies users who run earlier Windows versions are no longer supported
        End If
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2975331 '-Windows Root Certificate Program Updates
        '-- Note: This supersedes 4559002
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2918614
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2966825 ' https://support.microsoft.com/en-us/kb/2966825 January 2016 security update rollup for Internet Explorer >> Note: Supersedes KB 2987107 and KB 2976627
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2966827 ' https://support.microsoft.com/en-us/kb/2966827 January 2016 security update rollup for Internet Explorer for x64-based systems
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2984005
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2977174
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2988948
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2996851
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2977766
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2894855
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2973544
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2972212
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2973113
        NumberOfGDR_Updates_to_Keep += 1
        GDR_Updates_to_Keep(NumberOfGDR_Updates_to_Keep) = 2894851
        ' With no flags set, this sorts 74 entries at indices 1 through 74. With all flags set, it
        ' sorts 84 entries. Index 0 is never moved.
        Array.Sort(GDR_Updates_to_Keep, 1, NumberOfGDR_Updates_to_Keep)
    End Sub

    ''' <summary>
    ''' No limited-release updates are listed yet, so the list ends with only the slot-0 value and a
    ''' count of 0.
    ''' </summary>
    Sub Get_LDR_Updates_to_keep()

        NumberOfLDR_Updates_to_Keep = 0
        ' Index 0 must exist, so LDR_Updates_to_Keep needs at least one element before this runs.
        LDR_Updates_to_Keep(NumberOfLDR_Updates_to_Keep) = 1

        ' A length of 0 makes this a no-op. It is still valid on a one-element array because start
        ' index 1 plus length 0 does not exceed the length. New entries must follow the
        ' increment-then-store pattern above, placed before this line.
        Array.Sort(LDR_Updates_to_Keep, 1, NumberOfLDR_Updates_to_Keep)

    End Sub

End Module
