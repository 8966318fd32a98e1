Partial Module MainProgram

    ''' <summary>
    ''' Fills Update_Link with one entry per known update: its number and a download folder category
    ''' for x64, x86 or arm, chosen by Foundation_is_arm. Entries from the local override table
    ''' Update_ are then merged in, and the table is sorted ascending by Nr into slots 1 to
    ''' AnzUpdateLinks. Update_Link must already have at least AnzUpdateLinks + 1 elements (360
    ''' without ARM, 40 on ARM). Every entry is written by index, and the array is only resized at
    ''' the very end.
    ''' </summary>
    Sub Get_Update_Links()
        ' Override table. Entries live at 1 to iy, and slot 0 stays unused because iy is raised
        ' before each write. It has room for 100 overrides.
        Dim Update_(100) As Update_links

        ' ix walks the override table during the merge. Its starting value of 0 is never read,
        ' because the For loop there assigns it from 1 on each pass.
        Dim ix As Integer = 0
        ' iy counts the overrides written so far and is also the upper bound of the merge scan.
        ' Each addition raises it first and then writes Update_(iy). After both branches it is 4
        ' without ARM (2772501 and the three cab entries) and 2 on ARM (2772501 and 2712101).
        Dim iy As Integer = 0

        ' updates holds the Nr keys for the final sort. It stays unallocated until the ReDim after
        ' the merge loop, once AnzUpdateLinks is known.
        Dim updates() As Long
        ' links travels with updates through Array.Sort, so after the sort each element still
        ' names the Update_Link slot its key came from.
        Dim links() As Long
        ' Links_ is filled in sorted order by the gather loop, then copied back into Update_Link
        ' slot by slot.
        Dim Links_() As Update_links

        ' iy goes from 0 to 1, so this first override fills slot 1 of the override table.
        iy += 1
        ' This override is added before the platform branch, so both platforms carry it. It holds
        ' full download addresses instead of folder categories. Where its Nr matches a table
        ' entry, it replaces that whole entry during the merge.
        Update_(iy).Nr = 2772501
        ' Because x64 is not empty, the merge replaces the whole matching entry instead of only
        ' setting a flag. On ARM no table entry, including the shared ones, carries 2772501. The
        ' override is still scanned for every slot but never applied there.
        Update_(iy).x64 = "http://www.downloads.example/win8/x64/Client%20and%20Server/Additions%20(NON%20.msu)/KB2772501_amd64-all-fixiepropschema.exe"
        ' This override never assigns arm. After it replaces slot 48, that slot's arm is whatever
        ' the override's arm field holds, not the "" the reset loop wrote. The stripping for slot
        ' 48 has already run by then, so the replaced text is never passed through Replace in this
        ' run.
        Update_(iy).x86 = "http://www.downloads.example/win8/x86/Client/Additions%20(NON%20.msu)/KB2772501_x86-all-fixiepropschema.exe"

        ' Reset every slot first. The fills below set only some fields of each entry: server-only
        ' updates set just x64, and ARM entries set just arm. Without the reset, an entry could
        ' keep values from an earlier run. A field left as Nothing would also make the .Replace
        ' calls in the merge loop throw NullReferenceException.
        For i = 0 To Update_Link.Length - 1

            ' Update_Link.Length is read here, so the array must already exist before the first
            ' call. The loop covers every element: slot 0 and any slots beyond the last one this
            ' run fills.
            Update_Link(i).Nr = 0
            Update_Link(i).x86 = ""
            Update_Link(i).x64 = ""
            Update_Link(i).arm = ""

            ' The final sort moves entries to other slots than the ones they are filled into. A
            ' cab flag left from an earlier run would therefore attach to whatever number is
            ' written into that slot next time. The reset clears it for every slot.
            Update_Link(i).cab = False

        Next

        ' Each branch writes its own table from slot 1 upward and sets AnzUpdateLinks to its last
        ' slot. The shared appends, tag stripping, merge, sort and copy-back after the branch work
        ' the same way for both.
        If Not Foundation_is_arm Then

            ' Slot 0 lies outside the 1 to AnzUpdateLinks range that the merge and sort use. The
            ' final ReDim resets it, so this value of 1 does not survive. On ARM it stays 0.
            Update_Link(0).Nr = 1
            ' Slot numbers are written out by hand. If an index is used twice, each field keeps
            ' the value from the later assignment, and fields the later one does not set keep the
            ' earlier values. The two entries would then blend into one slot.
            Update_Link(1).Nr = 269155
            ' For most entries the x64 folder starts with "Client and Server" and the x86 folder
            ' with "Client", followed by the same subfolder tag. The stripping only removes three
            ' specific tags, so these prefixes are kept.
            Update_Link(1).x64 = "Client and Server/Fixit"
            Update_Link(1).x86 = "Client/Fixit"
            Update_Link(2).Nr = 816042
            Update_Link(2).x64 = "Client and Server/Fixit"
            Update_Link(2).x86 = "Client/Fixit"
            Update_Link(3).Nr = 820729
            Update_Link(3).x64 = "Client and Server/Fixit"
            Update_Link(3).x86 = "Client/Fixit"
            Update_Link(4).Nr = 917607
            Update_Link(4).x64 = "Client and Server/Additions"
            Update_Link(4).x86 = "Client/Additions"
            Update_Link(5).Nr = 931125
            Update_Link(5).x64 = "Client and Server/Additions (NON .msu)"
            Update_Link(5).x86 = "Client/Additions (NON .msu)"
            Update_Link(6).Nr = 973817
            Update_Link(6).x64 = "Client and Server"
            Update_Link(6).x86 = "Client"
            ' Some entries, like this one, use the same folder for x64 and x86 instead of the
            ' "Client and Server" and "Client" pair.
            Update_Link(7).Nr = 976002
            Update_Link(7).x64 = "Client/Additions"
            Update_Link(7).x86 = "Client/Additions"
            Update_Link(8).Nr = 2328240
            Update_Link(8).x64 = "Client and Server/Fixit"
            Update_Link(8).x86 = "Client/Fixit"
            Update_Link(9).Nr = 2409615
            Update_Link(9).x64 = "Client and Server"
            Update_Link(9).x86 = "Client"

            ' Any slot in 1 to AnzUpdateLinks that is never assigned keeps Nr 0 from the reset and
            ' would sort ahead of every real update.
            Update_Link(10).Nr = 2638243
            Update_Link(10).x64 = "Client and Server/Fixit"
            Update_Link(10).x86 = "Client/Fixit"
            Update_Link(11).Nr = 2693643
            ' "/RSAT" is not one of the tags the merge loop strips, so "Client/RSAT" stays as
            ' written on both fields.
            Update_Link(11).x64 = "Client/RSAT"
            Update_Link(11).x86 = "Client/RSAT"
            Update_Link(12).Nr = 2703761
            Update_Link(12).x64 = "Client/Additions"
            Update_Link(12).x86 = "Client/Additions"
            Update_Link(13).Nr = 2711727
            Update_Link(13).x64 = "Client and Server/Fixit"
            Update_Link(13).x86 = "Client/Fixit"
            Update_Link(14).Nr = 2716529
            Update_Link(14).x64 = "Client and Server/Fixit"
            Update_Link(14).x86 = "Client/Fixit"
            Update_Link(15).Nr = 2723161
            Update_Link(15).x64 = "Client and Server/Additions (NON .msu)"
            Update_Link(15).x86 = "Client/Additions (NON .msu)"
            Update_Link(16).Nr = 2727528
            Update_Link(16).x64 = "Client and Server"
            Update_Link(16).x86 = "Client"
            Update_Link(17).Nr = 2732814
            Update_Link(17).x64 = "Client and Server/Fixit"
            Update_Link(17).x86 = "Client/Fixit"
            Update_Link(18).Nr = 2736693
            ' "/Net35" is also left in place by the stripping. Both paths of this entry reach the
            ' sort unchanged.
            Update_Link(18).x64 = "Client and Server/Net35"
            Update_Link(18).x86 = "Client/Net35"

            ' Entries such as this one set only x64, so their x86 stays "" from the reset.
            Update_Link(19).Nr = 2740017
            Update_Link(19).x64 = "Server"
            Update_Link(20).Nr = 2742616
            Update_Link(20).x64 = "Client and Server/Net35"
            Update_Link(20).x86 = "Client/Net35"
            Update_Link(21).Nr = 2743127
            Update_Link(21).x64 = "Client and Server/Fixit"
            Update_Link(21).x86 = "Client/Fixit"
            Update_Link(22).Nr = 2746119
            Update_Link(22).x64 = "Client/WMPNetShare MediaCenter"
            Update_Link(22).x86 = "Client/WMPNetShare MediaCenter"
            Update_Link(23).Nr = 2748266
            Update_Link(23).x64 = "Client and Server/Fixit"
            Update_Link(23).x86 = "Client/Fixit"
            ' No folder is set for this entry, so all three paths stay "" and the stripping below
            ' leaves them unchanged.
            Update_Link(24).Nr = 2748309

            Update_Link(25).Nr = 2753596
            Update_Link(25).x64 = "Server"
            Update_Link(26).Nr = 2754708
            Update_Link(26).x64 = "Client/Additions (NON .msu)"
            Update_Link(26).x86 = "Client/Additions (NON .msu)"
            Update_Link(27).Nr = 2756872
            Update_Link(27).x64 = "Client and Server"
            Update_Link(27).x86 = "Client"
            Update_Link(28).Nr = 2758246
            Update_Link(28).x64 = "Client and Server"
            Update_Link(28).x86 = "Client"
            Update_Link(29).Nr = 2758301
            Update_Link(29).x64 = "Client and Server/Additions (NON .msu)"
            Update_Link(29).x86 = "Client/Additions (NON .msu)"
            Update_Link(30).Nr = 2758694
            Update_Link(30).x64 = "Client and Server/Additions (NON .msu)"
            Update_Link(30).x86 = "Client/Additions (NON .msu)"
            Update_Link(31).Nr = 2761094
            Update_Link(31).x64 = "Client and Server"
            Update_Link(31).x86 = "Client"
            Update_Link(32).Nr = 2761936
            Update_Link(32).x64 = "Client and Server/Additions"
            Update_Link(32).x86 = "Client/Additions"
            Update_Link(33).Nr = 2762663
            ' Server-only entries set just x64. Here the path has two levels below "Server", and
            ' none of them is stripped.
            Update_Link(33).x64 = "Server/small server/SBS"
            Update_Link(34).Nr = 2763342
            Update_Link(34).x64 = "Client and Server"
            Update_Link(34).x86 = "Client"
            Update_Link(35).Nr = 2764432
            Update_Link(35).x64 = "Server"
            Update_Link(36).Nr = 2764870
            Update_Link(36).x64 = "Client and Server"
            Update_Link(36).x86 = "Client"
            Update_Link(37).Nr = 2767671
            Update_Link(37).x64 = "Client and Server"
            Update_Link(37).x86 = "Client"
            Update_Link(38).Nr = 2768703
            Update_Link(38).x64 = "Client and Server/Satisfy WU"
            Update_Link(38).x86 = "Client/Satisfy WU"
            Update_Link(39).Nr = 2769034
            Update_Link(39).x64 = "Client and Server"
            Update_Link(39).x86 = "Client"
            Update_Link(40).Nr = 2769165
            Update_Link(40).x64 = "Client and Server"
            Update_Link(40).x86 = "Client"
            Update_Link(41).Nr = 2769166
            Update_Link(41).x64 = "Client and Server/Net35"
            Update_Link(41).x86 = "Client/Net35"
            Update_Link(42).Nr = 2769588
            ' Unlike slot 81, this entry has no x86 folder. Its x64 keeps "/server or RSAT",
            ' because only the longer "/server or AD LDS" pattern is removed from x64.
            Update_Link(42).x64 = "Client and Server/server or RSAT"
            Update_Link(43).Nr = 2770660
            Update_Link(43).x64 = "Client and Server"
            Update_Link(43).x86 = "Client"
            Update_Link(44).Nr = 2770816
            Update_Link(44).x64 = "Client and Server/not integratable"
            Update_Link(44).x86 = "Client/not integratable"
            Update_Link(45).Nr = 2770917
            Update_Link(45).x64 = "Client and Server"
            Update_Link(45).x86 = "Client"
            Update_Link(46).Nr = 2771753
            Update_Link(46).x64 = "Client and Server/IIS"
            Update_Link(46).x86 = "Client/IIS"
            Update_Link(47).Nr = 2771821
            Update_Link(47).x64 = "Client and Server"
            Update_Link(47).x86 = "Client"
            Update_Link(48).Nr = 2772501
            ' This is the slot the override 2772501 replaces during the merge. Both folder paths
            ' here are discarded before the sort.
            Update_Link(48).x64 = "Client and Server/Additions (NON .msu)/Satisfy WU"
            Update_Link(48).x86 = "Client/Additions (NON .msu)/Satisfy WU"

            Update_Link(49).Nr = 2774195
            ' A language subfolder such as "/it-it" is not stripped, so the final path keeps
            ' "IE10/it-it".
            Update_Link(49).x64 = "Client and Server/IE10/it-it"
            Update_Link(49).x86 = "Client/IE10/it-it"
            Update_Link(50).Nr = 2776366
            Update_Link(50).x64 = "Client and Server/Hyper-V"
            Update_Link(51).Nr = 2777294
            Update_Link(51).x64 = "Client"
            Update_Link(51).x86 = "Client"
            Update_Link(52).Nr = 2779444
            Update_Link(52).x64 = "Client/Additions"
            Update_Link(52).x86 = "Client/Additions"
            Update_Link(53).Nr = 2779569
            Update_Link(53).x64 = "Server/Additions (NON .msu)"
            ' Assigning "" explicitly gives the same result as the reset. The entry behaves like
            ' the other x64-only entries.
            Update_Link(53).x86 = ""
            Update_Link(54).Nr = 2779768
            Update_Link(54).x64 = "Client and Server"
            Update_Link(54).x86 = "Client"
            Update_Link(55).Nr = 2780342
            Update_Link(55).x64 = "Client and Server/Satisfy WU"
            Update_Link(55).x86 = "Client/Satisfy WU"
            Update_Link(56).Nr = 2781278
            ' The "/" inside "2008/2011" is only part of the folder text. None of the Replace
            ' patterns in the merge loop match it, so it stays.
            Update_Link(56).x64 = "Client/Client Connector for SBS WSS WHS 2008/2011"
            Update_Link(56).x86 = "Client/Client Connector for SBS WSS WHS 2008/2011"
            Update_Link(57).Nr = 2782558
            Update_Link(57).x64 = "Client and Server/server or RSAT"
            Update_Link(58).Nr = 2783122
            Update_Link(58).x64 = "Client and Server/server or RSAT"
            Update_Link(59).Nr = 2784156
            Update_Link(59).x64 = "Client and Server/Net35"
            Update_Link(59).x86 = "Client/Net35"
            Update_Link(60).Nr = 2784160
            Update_Link(60).x64 = "Client and Server"
            Update_Link(60).x86 = "Client"
            Update_Link(61).Nr = 2785094
            Update_Link(61).x64 = "Client and Server"
            Update_Link(61).x86 = "Client"
            Update_Link(62).Nr = 2785220
            Update_Link(62).x64 = "Client and Server"
            Update_Link(62).x86 = "Client"
            Update_Link(63).Nr = 2785638
            Update_Link(63).x64 = "Client and Server/Hyper-V"
            Update_Link(64).Nr = 2786454
            Update_Link(64).x64 = "Client and Server/SNMP"
            Update_Link(64).x86 = "Client/SNMP"

            Update_Link(65).Nr = 2787651
            Update_Link(65).x64 = "Server"
            Update_Link(66).Nr = 2789962
            Update_Link(66).x64 = "Server"

            Update_Link(67).Nr = 2790621
            Update_Link(67).x64 = "Client and Server/Additions"
            Update_Link(67).x86 = "Client/Additions"
            Update_Link(68).Nr = 2791647
            Update_Link(68).x64 = "Server/small server/WMS"
            Update_Link(69).Nr = 2792931
            Update_Link(69).x64 = "Client and Server"
            Update_Link(69).x86 = "Client"
            Update_Link(70).Nr = 2793072
            Update_Link(70).x64 = "Server"
            Update_Link(71).Nr = 2794861
            ' This "Client and Server" entry sets no x86, unlike most entries with that x64
            ' prefix, so its x86 stays "" from the reset.
            Update_Link(71).x64 = "Client and Server"
            Update_Link(72).Nr = 2795944
            Update_Link(72).x64 = "Client and Server"
            Update_Link(72).x86 = "Client"
            Update_Link(73).Nr = 2797789
            Update_Link(73).x64 = "Client and Server"
            Update_Link(73).x86 = "Client"
            Update_Link(74).Nr = 2798162
            Update_Link(74).x64 = "Client and Server/Satisfy WU"
            Update_Link(74).x86 = "Client/Satisfy WU"
            Update_Link(75).Nr = 2799888
            Update_Link(75).x64 = "Server"
            Update_Link(76).Nr = 2799960
            Update_Link(76).x64 = "Client and Server"
            Update_Link(76).x86 = "Client"
            Update_Link(77).Nr = 2800033
            Update_Link(77).x64 = "Client and Server/Satisfy WU"
            Update_Link(77).x86 = "Client/Satisfy WU"
            Update_Link(78).Nr = 2801679
            Update_Link(78).x64 = "Server/Fixit"
            ' Like slot 53, x86 is set to "" explicitly, matching what the reset already wrote.
            Update_Link(78).x86 = ""
            Update_Link(79).Nr = 2802148
            Update_Link(79).x64 = "Client and Server"
            Update_Link(79).x86 = "Client"
            Update_Link(80).Nr = 2802618
            Update_Link(80).x64 = "Client and Server"
            Update_Link(80).x86 = "Client"
            Update_Link(81).Nr = 2803748
            Update_Link(81).x64 = "Client and Server/server or RSAT"
            ' After stripping, x64 keeps "Client and Server/server or RSAT" and x86 keeps
            ' "Client/RSAT". Only "/server or AD LDS" is removed from x64, and no RSAT tag is
            ' removed from either field.
            Update_Link(81).x86 = "Client/RSAT"
            Update_Link(82).Nr = 2803760
            Update_Link(82).x64 = "Client and Server/Net35"
            Update_Link(82).x86 = "Client/Net35"
            Update_Link(83).Nr = 2805966
            Update_Link(83).x64 = "Client and Server"
            Update_Link(83).x86 = "Client"
            Update_Link(84).Nr = 2806542
            ' Slot 84 is one of the two entries carrying "/VMdriver". The merge loop strips its
            ' x64 to "Client and Server".
            Update_Link(84).x64 = "Client and Server/VMdriver"
            Update_Link(85).Nr = 2807849
            Update_Link(85).x64 = "Client and Server"
            Update_Link(85).x86 = "Client"
            Update_Link(86).Nr = 2807986
            Update_Link(86).x64 = "Client and Server"
            Update_Link(86).x86 = "Client"
            Update_Link(87).Nr = 2808679
            Update_Link(87).x64 = "Client and Server"
            Update_Link(87).x86 = "Client"
            Update_Link(88).Nr = 2810203
            Update_Link(88).x64 = "Client and Server"
            Update_Link(88).x86 = "Client"
            Update_Link(89).Nr = 2811660
            Update_Link(89).x64 = "Client and Server"
            Update_Link(89).x86 = "Client"
            Update_Link(90).Nr = 2812260
            Update_Link(90).x64 = "Server"
            Update_Link(91).Nr = 2813237
            Update_Link(91).x64 = "Client and Server"
            Update_Link(91).x86 = "Client"
            Update_Link(92).Nr = 2813430
            Update_Link(92).x64 = "Client and Server"
            Update_Link(92).x86 = "Client"
            Update_Link(93).Nr = 2813621
            Update_Link(93).x64 = "Client and Server"
            Update_Link(93).x86 = "Client"
            Update_Link(94).Nr = 2818604
            Update_Link(94).x64 = "Client and Server"
            Update_Link(94).x86 = "Client"
            Update_Link(95).Nr = 2819484
            Update_Link(95).x64 = "Client and Server/server or RSAT"
            Update_Link(95).x86 = "Client/RSAT"
            Update_Link(96).Nr = 2820332
            Update_Link(96).x64 = "Client and Server/DVD"
            Update_Link(96).x86 = "Client/DVD"
            Update_Link(97).Nr = 2820470
            Update_Link(97).x64 = "Client and Server"
            Update_Link(97).x86 = "Client"
            Update_Link(98).Nr = 2821230
            Update_Link(98).x64 = "Client and Server"
            Update_Link(98).x86 = "Client"
            Update_Link(99).Nr = 2822241
            Update_Link(99).x64 = "Client and Server"
            Update_Link(99).x86 = "Client"
            Update_Link(100).Nr = 2823372
            Update_Link(100).x64 = "Client and Server"
            Update_Link(100).x86 = "Client"
            Update_Link(101).Nr = 2824770
            Update_Link(101).x64 = "Client and Server/MSMQ"
            Update_Link(101).x86 = "Client/MSMQ"
            Update_Link(102).Nr = 2825135
            Update_Link(102).x64 = "Server"
            Update_Link(103).Nr = 2827759
            Update_Link(103).x64 = "Client and Server"
            Update_Link(103).x86 = "Client"
            Update_Link(104).Nr = 2828649
            Update_Link(104).x64 = "Client and Server"
            Update_Link(104).x86 = "Client"
            Update_Link(105).Nr = 2829173
            Update_Link(105).x64 = "Client and Server/IIS"
            Update_Link(105).x86 = "Client/IIS"
            Update_Link(106).Nr = 2829254
            Update_Link(106).x64 = "Client and Server"
            Update_Link(106).x86 = "Client"
            Update_Link(107).Nr = 2829263
            Update_Link(107).x64 = "Client and Server/Net35"
            Update_Link(107).x86 = "Client/Net35"
            Update_Link(108).Nr = 2829538
            Update_Link(108).x64 = "Client and Server/Net35"
            Update_Link(108).x86 = "Client/Net35"
            Update_Link(109).Nr = 2831091
            Update_Link(109).x64 = "Client and Server"
            Update_Link(109).x86 = "Client"
            Update_Link(110).Nr = 2832338
            Update_Link(110).x64 = "Server/BPA"
            Update_Link(111).Nr = 2832478
            Update_Link(111).x64 = "Client and Server"
            Update_Link(111).x86 = "Client"
            Update_Link(112).Nr = 2835361
            Update_Link(112).x64 = "Client and Server"
            Update_Link(112).x86 = "Client"
            Update_Link(113).Nr = 2836988
            Update_Link(113).x64 = "Client and Server"
            Update_Link(113).x86 = "Client"
            Update_Link(114).Nr = 2838988
            Update_Link(114).x64 = "Server"
            Update_Link(115).Nr = 2840622
            Update_Link(115).x64 = "Client and Server/MSMQ"
            Update_Link(115).x86 = "Client/MSMQ"
            Update_Link(116).Nr = 2840633
            Update_Link(116).x64 = "Client and Server/Net35"
            Update_Link(116).x86 = "Client/Net35"
            Update_Link(117).Nr = 2841306
            Update_Link(117).x64 = "Server"
            Update_Link(118).Nr = 2842111
            Update_Link(118).x64 = "Client and Server"
            Update_Link(118).x86 = "Client"
            Update_Link(119).Nr = 2842230
            Update_Link(119).x64 = "Client and Server"
            Update_Link(119).x86 = "Client"
            Update_Link(120).Nr = 2843376
            Update_Link(120).x64 = "Client and Server"
            Update_Link(120).x86 = "Client"
            Update_Link(121).Nr = 2843630
            Update_Link(121).x64 = "Client and Server"
            Update_Link(121).x86 = "Client"
            Update_Link(122).Nr = 2845533
            Update_Link(122).x64 = "Client and Server"
            Update_Link(122).x86 = "Client"
            Update_Link(123).Nr = 2845592
            Update_Link(123).x64 = "Client and Server"
            Update_Link(123).x86 = "Client"
            Update_Link(124).Nr = 2846340
            Update_Link(124).x64 = "Client and Server"
            Update_Link(124).x86 = "Client"
            Update_Link(125).Nr = 2846602
            Update_Link(125).x64 = "Server/NFS"
            Update_Link(126).Nr = 2846774
            Update_Link(126).x64 = "Client and Server/IE10"
            Update_Link(126).x86 = "Client/IE10"
            Update_Link(127).Nr = 2846838
            Update_Link(127).x64 = "Client and Server/Additions (NON .msu)"
            Update_Link(127).x86 = "Client/Additions (NON .msu)"
            Update_Link(128).Nr = 2847311
            Update_Link(128).x64 = "Client and Server"
            Update_Link(128).x86 = "Client"
            Update_Link(129).Nr = 2848061
            Update_Link(129).x64 = "Client and Server"
            Update_Link(129).x86 = "Client"
            Update_Link(130).Nr = 2849568
            Update_Link(130).x64 = "Server"
            Update_Link(131).Nr = 2851234
            Update_Link(131).x64 = "Client and Server/Satisfy WU"
            Update_Link(131).x86 = "Client/Satisfy WU"
            Update_Link(132).Nr = 2852222
            Update_Link(132).x64 = "Client and Server"
            Update_Link(132).x86 = "Client"
            Update_Link(133).Nr = 2853422
            Update_Link(133).x64 = "Client and Server"
            Update_Link(133).x86 = "Client"
            Update_Link(134).Nr = 2853556
            Update_Link(134).x64 = "Client and Server"
            Update_Link(134).x86 = "Client"
            Update_Link(135).Nr = 2853587
            ' Slot 135 is the only entry with an AD LDS tag. The two AD LDS patterns in the merge
            ' loop exist for these two fields.
            Update_Link(135).x64 = "Client and Server/server or AD LDS"
            Update_Link(135).x86 = "Client/AD LDS"
            Update_Link(136).Nr = 2853772
            Update_Link(136).x64 = "Client/not integratable"
            Update_Link(136).x86 = "Client/not integratable"
            Update_Link(137).Nr = 2855269
            Update_Link(137).x64 = "Client and Server"
            Update_Link(137).x86 = "Client"
            Update_Link(138).Nr = 2855336
            Update_Link(138).x64 = "Client and Server"
            Update_Link(138).x86 = "Client"
            Update_Link(139).Nr = 2856677
            Update_Link(139).x64 = "Client and Server/Net35"
            Update_Link(139).x86 = "Client/Net35"
            Update_Link(140).Nr = 2856702
            Update_Link(140).x64 = "Server"
            Update_Link(141).Nr = 2858668
            Update_Link(141).x64 = "Client and Server"
            Update_Link(141).x86 = "Client"
            Update_Link(142).Nr = 2859413
            Update_Link(142).x64 = "Client and Server"
            Update_Link(142).x86 = "Client"
            Update_Link(143).Nr = 2859791
            Update_Link(143).x64 = "Client"
            Update_Link(143).x86 = "Client"
            Update_Link(144).Nr = 2861194
            Update_Link(144).x64 = "Client and Server/Net35"
            Update_Link(144).x86 = "Client/Net35"
            Update_Link(145).Nr = 2861704
            Update_Link(145).x64 = "Client and Server/Net35"
            Update_Link(145).x86 = "Client/Net35"
            Update_Link(146).Nr = 2862064
            Update_Link(146).x64 = "Client and Server"
            Update_Link(146).x86 = "Client"
            Update_Link(147).Nr = 2862073
            Update_Link(147).x64 = "Client and Server"
            Update_Link(147).x86 = "Client"
            Update_Link(148).Nr = 2862330
            Update_Link(148).x64 = "Client and Server"
            Update_Link(148).x86 = "Client"
            Update_Link(149).Nr = 2862335
            Update_Link(149).x64 = "Client and Server"
            Update_Link(149).x86 = "Client"
            Update_Link(150).Nr = 2862551
            Update_Link(150).x64 = "Server/small server/SBS"
            Update_Link(151).Nr = 2862554
            ' As with slot 56, the long folder name contains no stripped tag and reaches the
            ' sorted table as written.
            Update_Link(151).x64 = "Client/Client Connector for SBS WSS WFS 2012"
            Update_Link(151).x86 = "Client/Client Connector for SBS WSS WFS 2012"
            Update_Link(152).Nr = 2862768
            Update_Link(152).x64 = "Client and Server"
            Update_Link(152).x86 = "Client"
            Update_Link(153).Nr = 2862966
            Update_Link(153).x64 = "Client and Server"
            Update_Link(153).x86 = "Client"
            Update_Link(154).Nr = 2862973
            Update_Link(154).x64 = "Client and Server"
            Update_Link(154).x86 = "Client"
            Update_Link(155).Nr = 2863339
            Update_Link(155).x64 = "Client and Server"
            Update_Link(155).x86 = "Client"
            Update_Link(156).Nr = 2863725
            Update_Link(156).x64 = "Client and Server"
            Update_Link(156).x86 = "Client"
            Update_Link(157).Nr = 2864058
            Update_Link(157).x64 = "Client and Server"
            Update_Link(157).x86 = "Client"
            Update_Link(158).Nr = 2864202
            Update_Link(158).x64 = "Client and Server"
            Update_Link(158).x86 = "Client"
            Update_Link(159).Nr = 2864237
            Update_Link(159).x64 = "Server"
            Update_Link(160).Nr = 2864239
            Update_Link(160).x64 = "Server/small server/WMS"
            Update_Link(161).Nr = 2865658
            Update_Link(161).x64 = "Client and Server"
            Update_Link(161).x86 = "Client"
            Update_Link(162).Nr = 2868038
            Update_Link(162).x64 = "Client and Server"
            Update_Link(162).x86 = "Client"
            Update_Link(163).Nr = 2868626
            Update_Link(163).x64 = "Client and Server"
            Update_Link(163).x86 = "Client"
            Update_Link(164).Nr = 2869628
            Update_Link(164).x64 = "Client and Server"
            Update_Link(164).x86 = "Client"
            Update_Link(165).Nr = 2870248
            Update_Link(165).x64 = "Client and Server"
            Update_Link(165).x86 = "Client"
            Update_Link(166).Nr = 2870381
            Update_Link(166).x64 = "Client and Server"
            Update_Link(166).x86 = "Client"
            Update_Link(167).Nr = 2870705
            Update_Link(167).x64 = "Client and Server/IIS"
            Update_Link(167).x86 = "Client/IIS"
            Update_Link(168).Nr = 2870712
            ' "/GroupPolicy" is stripped in the merge loop. This entry ends as "Client and Server"
            ' for x64 and "Client" for x86, and so do slots 223 and 246.
            Update_Link(168).x64 = "Client and Server/GroupPolicy"
            Update_Link(168).x86 = "Client/GroupPolicy"
            Update_Link(169).Nr = 2870719
            Update_Link(169).x64 = "Client and Server/IIS"
            Update_Link(169).x86 = "Client/IIS"
            Update_Link(170).Nr = 2871280
            Update_Link(170).x64 = "Client and Server"
            Update_Link(170).x86 = "Client"
            Update_Link(171).Nr = 2871318
            Update_Link(171).x64 = "Client and Server"
            Update_Link(171).x86 = "Client"
            Update_Link(172).Nr = 2871389
            Update_Link(172).x64 = "Client and Server"
            Update_Link(172).x86 = "Client"
            Update_Link(173).Nr = 2871438
            Update_Link(173).x64 = "Client and Server/server or RSAT"
            Update_Link(173).x86 = "Client/RSAT"
            Update_Link(174).Nr = 2871997
            Update_Link(174).x64 = "Client and Server"
            Update_Link(174).x86 = "Client"
            Update_Link(175).Nr = 2872151
            Update_Link(175).x64 = "Server/Fixit"
            Update_Link(176).Nr = 2876213
            Update_Link(176).x64 = "Client and Server"
            Update_Link(176).x86 = "Client"
            Update_Link(177).Nr = 2876407
            Update_Link(177).x64 = "Client and Server"
            Update_Link(177).x86 = "Client"
            Update_Link(178).Nr = 2876415
            Update_Link(178).x64 = "Client and Server"
            Update_Link(178).x86 = "Client"
            Update_Link(179).Nr = 2877114
            Update_Link(179).x64 = "Client and Server"
            Update_Link(179).x86 = "Client"
            Update_Link(180).Nr = 2877211
            Update_Link(180).x64 = "Client and Server"
            Update_Link(180).x86 = "Client"
            Update_Link(181).Nr = 2877213
            Update_Link(181).x64 = "Client and Server"
            Update_Link(181).x86 = "Client"
            Update_Link(182).Nr = 2877816
            Update_Link(182).x64 = "Client and Server"
            Update_Link(182).x86 = "Client"
            Update_Link(183).Nr = 2878635
            Update_Link(183).x64 = "Client and Server/cluster"
            Update_Link(183).x86 = "Client/cluster"
            Update_Link(184).Nr = 2879967
            Update_Link(184).x64 = "Client/embedded"
            Update_Link(184).x86 = "Client/embedded"
            Update_Link(185).Nr = 2881993
            Update_Link(185).x64 = "Client and Server"
            Update_Link(185).x86 = "Client"
            Update_Link(186).Nr = 2882780
            Update_Link(186).x64 = "Client and Server"
            Update_Link(186).x86 = "Client"
            Update_Link(187).Nr = 2883201
            Update_Link(187).x64 = "Client and Server"
            Update_Link(187).x86 = "Client"
            Update_Link(188).Nr = 2884256
            Update_Link(188).x64 = "Client and Server"
            Update_Link(188).x86 = "Client"
            Update_Link(189).Nr = 2884597
            Update_Link(189).x64 = "Server"

            Update_Link(190).Nr = 2885616
            Update_Link(190).x64 = "Client and Server"
            Update_Link(190).x86 = "Client"
            Update_Link(191).Nr = 2885698
            Update_Link(191).x64 = "Client and Server"
            Update_Link(191).x86 = "Client"
            Update_Link(192).Nr = 2887069
            Update_Link(192).x64 = "Client and Server"
            Update_Link(192).x86 = "Client"
            Update_Link(193).Nr = 2887179
            Update_Link(193).x64 = "Client"
            Update_Link(193).x86 = "Client"
            Update_Link(194).Nr = 2887505
            Update_Link(194).x64 = "Client and Server/Fixit"
            Update_Link(194).x86 = "Client/Fixit"
            Update_Link(195).Nr = 2887535
            ' Slots 195 and 196 are matched by the cab-only overrides. They keep these "Satisfy
            ' WU" folders and only gain cab = True.
            Update_Link(195).x64 = "Client and Server/Satisfy WU"
            Update_Link(195).x86 = "Client/Satisfy WU"
            Update_Link(196).Nr = 2887536
            Update_Link(196).x64 = "Client and Server/Satisfy WU"
            Update_Link(196).x86 = "Client/Satisfy WU"

            Update_Link(197).Nr = 2889784
            Update_Link(197).x64 = "Client and Server"
            Update_Link(197).x86 = "Client"
            Update_Link(198).Nr = 2891338
            Update_Link(198).x64 = "Server"
            Update_Link(199).Nr = 2891804
            Update_Link(199).x64 = "Client and Server"
            Update_Link(199).x86 = "Client"
            Update_Link(200).Nr = 2892074
            Update_Link(200).x64 = "Client and Server"
            Update_Link(200).x86 = "Client"
            Update_Link(201).Nr = 2893294
            Update_Link(201).x64 = "Client and Server"
            Update_Link(201).x86 = "Client"
            Update_Link(202).Nr = 2893986
            Update_Link(202).x64 = "Client and Server/Hyper-V"
            Update_Link(203).Nr = 2894032
            Update_Link(203).x64 = "Client and Server/Hyper-V"
            Update_Link(204).Nr = 2894077
            Update_Link(204).x64 = "Client and Server"
            Update_Link(204).x86 = "Client"
            Update_Link(205).Nr = 2894464
            Update_Link(205).x64 = "Client and Server"
            Update_Link(205).x86 = "Client"
            Update_Link(206).Nr = 2894851
            Update_Link(206).x64 = "Client and Server/Net35"
            Update_Link(206).x86 = "Client/Net35"
            Update_Link(207).Nr = 2894855
            Update_Link(207).x64 = "Client and Server"
            Update_Link(207).x86 = "Client"
            Update_Link(208).Nr = 2894862
            Update_Link(208).x64 = "Client"
            Update_Link(208).x86 = "Client"
            Update_Link(209).Nr = 2894875
            Update_Link(209).x64 = "Server"
            Update_Link(210).Nr = 2895312
            Update_Link(210).x64 = "Client and Server"
            Update_Link(210).x86 = "Client"
            Update_Link(211).Nr = 2895504
            Update_Link(211).x64 = "Client and Server/Additions (NON .msu)"
            Update_Link(211).x86 = "Client/Additions (NON .msu)"
            Update_Link(212).Nr = 2895559
            Update_Link(212).x64 = "Server"
            Update_Link(213).Nr = 2895930
            Update_Link(213).x64 = "Server"
            Update_Link(214).Nr = 2896325
            Update_Link(214).x64 = "Server"
            Update_Link(215).Nr = 2896496
            Update_Link(215).x64 = "Server/BPA"
            Update_Link(216).Nr = 2897066
            Update_Link(216).x64 = "Client and Server/IIS"
            Update_Link(216).x86 = "Client/IIS"
            Update_Link(217).Nr = 2897917
            Update_Link(217).x64 = "Client and Server"
            Update_Link(217).x86 = "Client"
            Update_Link(218).Nr = 2897997
            Update_Link(218).x64 = "Server"
            Update_Link(219).Nr = 2898845
            Update_Link(219).x64 = "Client and Server/Net35"
            Update_Link(219).x86 = "Client/Net35"
            Update_Link(220).Nr = 2898849
            Update_Link(220).x64 = "Client and Server"
            Update_Link(220).x86 = "Client"
            Update_Link(221).Nr = 2900986
            Update_Link(221).x64 = "Client and Server"
            Update_Link(221).x86 = "Client"
            Update_Link(222).Nr = 2901012
            Update_Link(222).x64 = "Client and Server"
            Update_Link(223).Nr = 2901876
            Update_Link(223).x64 = "Client and Server/GroupPolicy"
            Update_Link(223).x86 = "Client/GroupPolicy"
            Update_Link(224).Nr = 2901896
            Update_Link(224).x64 = "Server"
            Update_Link(225).Nr = 2901963
            Update_Link(225).x64 = "Client and Server"
            Update_Link(225).x86 = "Client"
            Update_Link(226).Nr = 2901982
            Update_Link(226).x64 = "Client and Server"
            Update_Link(226).x86 = "Client"
            Update_Link(227).Nr = 2903025
            Update_Link(227).x64 = "Client and Server"
            Update_Link(227).x86 = "Client"
            Update_Link(228).Nr = 2903938
            Update_Link(228).x64 = "Client and Server"
            Update_Link(228).x86 = "Client"
            Update_Link(229).Nr = 2905035
            Update_Link(229).x64 = "Client and Server"
            Update_Link(229).x86 = "Client"
            Update_Link(230).Nr = 2905407
            Update_Link(230).x64 = "Client and Server"
            Update_Link(230).x86 = "Client"
            Update_Link(231).Nr = 2905454
            Update_Link(231).x64 = "Client and Server"
            Update_Link(231).x86 = "Client"
            Update_Link(232).Nr = 2906875
            Update_Link(232).x64 = "Client"
            Update_Link(232).x86 = "Client"
            Update_Link(233).Nr = 2906994
            Update_Link(233).x64 = "Client and Server"
            Update_Link(233).x86 = "Client"
            Update_Link(234).Nr = 2907622
            Update_Link(234).x64 = "Client and Server"
            Update_Link(234).x86 = "Client"
            Update_Link(235).Nr = 2908243
            Update_Link(235).x64 = "Client and Server"
            Update_Link(235).x86 = "Client"
            Update_Link(236).Nr = 2908754
            Update_Link(236).x64 = "Client and Server"
            Update_Link(236).x86 = "Client"
            Update_Link(237).Nr = 2908802
            Update_Link(237).x64 = "Client and Server"
            Update_Link(237).x86 = "Client"
            Update_Link(238).Nr = 2909210
            Update_Link(238).x64 = "Client and Server/IE10"
            Update_Link(238).x86 = "Client/IE10"
            Update_Link(239).Nr = 2912390
            Update_Link(239).x64 = "Client and Server"
            Update_Link(239).x86 = "Client"
            Update_Link(240).Nr = 2912574
            Update_Link(240).x64 = "Client and Server"
            Update_Link(240).x86 = "Client"
            Update_Link(241).Nr = 2912883
            Update_Link(241).x64 = "Client and Server"
            Update_Link(241).x86 = "Client"
            Update_Link(242).Nr = 2913152
            Update_Link(242).x64 = "Client and Server"
            Update_Link(242).x86 = "Client"
            Update_Link(243).Nr = 2916846
            Update_Link(243).x64 = "Client and Server"
            Update_Link(243).x86 = "Client"
            Update_Link(244).Nr = 2917011
            Update_Link(244).x64 = "Client and Server/IIS"
            Update_Link(244).x86 = "Client/IIS"
            Update_Link(245).Nr = 2917019
            Update_Link(245).x64 = "Client and Server"
            Update_Link(245).x86 = "Client"
            Update_Link(246).Nr = 2917033
            Update_Link(246).x64 = "Client and Server/GroupPolicy"
            Update_Link(246).x86 = "Client/GroupPolicy"
            Update_Link(247).Nr = 2917500
            Update_Link(247).x64 = "Client and Server/Additions (NON .msu)"
            Update_Link(247).x86 = "Client/Additions (NON .msu)"
            Update_Link(248).Nr = 2918371
            Update_Link(248).x64 = "Client and Server"
            Update_Link(248).x86 = "Client"
            Update_Link(249).Nr = 2918614
            Update_Link(249).x64 = "Client and Server/Satisfy WU"
            Update_Link(249).x86 = "Client/Satisfy WU"
            Update_Link(250).Nr = 2919393
            Update_Link(250).x64 = "Client and Server/server or RSAT"
            Update_Link(250).x86 = "Client/RSAT"
            Update_Link(251).Nr = 2920006
            Update_Link(251).x64 = "Client and Server"
            Update_Link(251).x86 = "Client"
            Update_Link(252).Nr = 2920189
            Update_Link(252).x64 = "Client and Server"
            Update_Link(252).x86 = "Client"
            Update_Link(253).Nr = 2920193
            Update_Link(253).x64 = "Client and Server"
            Update_Link(253).x86 = "Client"
            Update_Link(254).Nr = 2922827
            Update_Link(254).x64 = "Client and Server/Hyper-V"
            Update_Link(255).Nr = 2923392
            ' Another x64-only entry with a "Client and Server" path and an empty x86.
            Update_Link(255).x64 = "Client and Server"
            Update_Link(256).Nr = 2925383
            Update_Link(256).x64 = "Client and Server"
            Update_Link(256).x86 = "Client"
            Update_Link(257).Nr = 2925479
            Update_Link(257).x64 = "Client and Server"
            Update_Link(257).x86 = "Client"
            Update_Link(258).Nr = 2926658
            Update_Link(258).x64 = "Server"

            Update_Link(259).Nr = 2926765
            Update_Link(259).x64 = "Client and Server"
            Update_Link(259).x86 = "Client"
            Update_Link(260).Nr = 2926991
            Update_Link(260).x64 = "Client and Server"
            Update_Link(260).x86 = "Client"
            Update_Link(261).Nr = 2927008
            Update_Link(261).x64 = "Client and Server"
            Update_Link(261).x86 = "Client"
            Update_Link(262).Nr = 2928248
            Update_Link(262).x64 = "Client and Server"
            Update_Link(262).x86 = "Client"
            Update_Link(263).Nr = 2928678
            Update_Link(263).x64 = "Client and Server"
            Update_Link(263).x86 = "Client"
            Update_Link(264).Nr = 2929078
            Update_Link(264).x64 = "Server/cluster"
            Update_Link(265).Nr = 2929755
            Update_Link(265).x64 = "Client and Server"
            Update_Link(265).x86 = "Client"
            Update_Link(266).Nr = 2930244
            Update_Link(266).x64 = "Client and Server"
            Update_Link(266).x86 = "Client"
            Update_Link(267).Nr = 2931357
            Update_Link(267).x64 = "Client and Server/Net35"
            Update_Link(267).x86 = "Client/Net35"
            Update_Link(268).Nr = 2931973
            Update_Link(268).x64 = "Server"
            Update_Link(269).Nr = 2931974
            Update_Link(269).x64 = "Server"
            Update_Link(270).Nr = 2932722
            Update_Link(270).x64 = "Client and Server"
            Update_Link(270).x86 = "Client"
            Update_Link(271).Nr = 2934016
            Update_Link(271).x64 = "Client and Server"
            Update_Link(271).x86 = "Client"
            Update_Link(272).Nr = 2934106
            Update_Link(272).x64 = "Client and Server"
            Update_Link(272).x86 = "Client"
            Update_Link(273).Nr = 2934957
            Update_Link(273).x64 = "Server/small server"
            Update_Link(274).Nr = 2937350
            Update_Link(274).x64 = "Server"
            Update_Link(275).Nr = 2938013
            Update_Link(275).x64 = "Client and Server"
            Update_Link(275).x86 = "Client"
            Update_Link(276).Nr = 2938066
            Update_Link(276).x64 = "Client and Server/server or RSAT"
            Update_Link(276).x86 = "Client/RSAT"
            Update_Link(277).Nr = 2938412
            Update_Link(277).x64 = "Server"
            Update_Link(278).Nr = 2938459
            Update_Link(278).x64 = "Client/Additions (NON .msu)"
            Update_Link(278).x86 = "Client/Additions (NON .msu)"
            Update_Link(279).Nr = 2939153
            Update_Link(279).x64 = "Client"
            Update_Link(279).x86 = "Client"
            Update_Link(280).Nr = 2953176
            Update_Link(280).x64 = "Client and Server/IIS"
            Update_Link(280).x86 = "Client/IIS"
            Update_Link(281).Nr = 2953212
            Update_Link(281).x64 = "Client and Server"
            Update_Link(281).x86 = "Client"
            Update_Link(282).Nr = 2953997
            Update_Link(282).x64 = "Client and Server"
            Update_Link(282).x86 = "Client"
            Update_Link(283).Nr = 2954031
            Update_Link(283).x64 = "Client and Server/server or RSAT"
            Update_Link(283).x86 = "Client/RSAT"
            Update_Link(284).Nr = 2954110
            Update_Link(284).x64 = "Client and Server"
            Update_Link(284).x86 = "Client"
            Update_Link(285).Nr = 2954740
            Update_Link(285).x64 = "Client and Server"
            Update_Link(285).x86 = "Client"
            Update_Link(286).Nr = 2955163
            Update_Link(286).x64 = "Client and Server"
            Update_Link(286).x86 = "Client"
            Update_Link(287).Nr = 2955808
            Update_Link(287).x64 = "Client and Server"
            Update_Link(287).x86 = "Client"
            Update_Link(288).Nr = 2956042
            Update_Link(288).x64 = "Client and Server"
            Update_Link(288).x86 = "Client"
            Update_Link(289).Nr = 2957971
            Update_Link(289).x64 = "Client and Server"
            Update_Link(289).x86 = "Client"
            Update_Link(290).Nr = 2957979
            Update_Link(290).x64 = "Client and Server"
            Update_Link(290).x86 = "Client"
            Update_Link(291).Nr = 2957984
            Update_Link(291).x64 = "Server"
            Update_Link(292).Nr = 2959936
            Update_Link(292).x64 = "Client and Server/Additions"
            Update_Link(292).x86 = "Client/Additions"
            Update_Link(293).Nr = 2960837
            Update_Link(293).x64 = "Client and Server"
            Update_Link(293).x86 = "Client"
            Update_Link(294).Nr = 2961072
            Update_Link(294).x64 = "Client and Server"
            Update_Link(294).x86 = "Client"
            Update_Link(295).Nr = 2962142
            Update_Link(295).x64 = "Client and Server/server or RSAT"
            Update_Link(295).x86 = "Client/RSAT"
            Update_Link(296).Nr = 2962407
            Update_Link(296).x64 = "Client and Server"
            Update_Link(296).x86 = "Client"
            Update_Link(297).Nr = 2962774
            Update_Link(297).x64 = "Client and Server"
            Update_Link(297).x86 = "Client"
            Update_Link(298).Nr = 2964441
            Update_Link(298).x64 = "Client and Server"
            Update_Link(298).x86 = "Client"
            Update_Link(299).Nr = 2964832
            Update_Link(299).x64 = "Client and Server"
            Update_Link(299).x86 = "Client"
            Update_Link(300).Nr = 2965750
            Update_Link(300).x64 = "Client and Server"
            Update_Link(300).x86 = "Client"
            Update_Link(301).Nr = 2966797
            Update_Link(301).x64 = "Client and Server/server or RSAT"
            Update_Link(301).x86 = "Client/RSAT"
            Update_Link(302).Nr = 2966825
            Update_Link(302).x64 = "Client and Server/Net35"
            Update_Link(302).x86 = "Client/Net35"
            Update_Link(303).Nr = 2966827
            Update_Link(303).x64 = "Client and Server/Net35"
            Update_Link(303).x86 = "Client/Net35"
            Update_Link(304).Nr = 2967456
            Update_Link(304).x64 = "Client and Server"
            Update_Link(304).x86 = "Client"
            Update_Link(305).Nr = 2967916
            Update_Link(305).x64 = "Client and Server"
            Update_Link(305).x86 = "Client"
            Update_Link(306).Nr = 2968741
            Update_Link(306).x64 = "Client and Server"
            Update_Link(306).x86 = "Client"
            Update_Link(307).Nr = 2970215
            ' Slot 307 sets x64 only, so its x86 stays "" despite the "Client and Server" prefix.
            Update_Link(307).x64 = "Client and Server"
            Update_Link(308).Nr = 2971677
            Update_Link(308).x64 = "Server"

            Update_Link(309).Nr = 2971850
            Update_Link(309).x64 = "Client and Server"
            Update_Link(309).x86 = "Client"
            Update_Link(310).Nr = 2972212
            Update_Link(310).x64 = "Client and Server/Net35"
            Update_Link(310).x86 = "Client/Net35"
            Update_Link(311).Nr = 2972280
            Update_Link(311).x64 = "Client and Server"
            Update_Link(311).x86 = "Client"
            Update_Link(312).Nr = 2972621
            ' Several tags in one path stay together. None of "Additions (NON .msu)" or "server"
            ' is stripped, so this text reaches the sorted table unchanged.
            Update_Link(312).x64 = "Server/Additions (NON .msu)/server"
            Update_Link(313).Nr = 2973052
            Update_Link(313).x64 = "Client and Server"
            Update_Link(313).x86 = "Client"
            Update_Link(314).Nr = 2973113
            Update_Link(314).x64 = "Client and Server/Net35"
            Update_Link(314).x86 = "Client/Net35"
            Update_Link(315).Nr = 2973201
            Update_Link(315).x64 = "Client and Server"
            Update_Link(315).x86 = "Client"
            Update_Link(316).Nr = 2973351
            Update_Link(316).x64 = "Client and Server"
            Update_Link(316).x86 = "Client"
            Update_Link(317).Nr = 2973411
            Update_Link(317).x64 = "Client and Server"
            Update_Link(317).x86 = "Client"
            Update_Link(318).Nr = 2973544
            Update_Link(318).x64 = "Client and Server"
            Update_Link(318).x86 = "Client"
            Update_Link(319).Nr = 2973573
            Update_Link(319).x64 = "Client and Server"
            Update_Link(319).x86 = "Client"
            Update_Link(320).Nr = 2973940
            Update_Link(320).x64 = "Client and Server"
            Update_Link(320).x86 = "Client"
            Update_Link(321).Nr = 2975331
            Update_Link(321).x64 = "Client and Server"
            Update_Link(321).x86 = "Client"
            Update_Link(322).Nr = 2976978
            Update_Link(322).x64 = "Client and Server"
            Update_Link(322).x86 = "Client"
            Update_Link(323).Nr = 2977174
            Update_Link(323).x64 = "Client and Server"
            Update_Link(323).x86 = "Client"
            Update_Link(324).Nr = 2977296
            Update_Link(324).x64 = "Client and Server/Net35"
            Update_Link(324).x86 = "Client/Net35"
            Update_Link(325).Nr = 2977303
            Update_Link(325).x64 = "Client and Server"
            Update_Link(325).x86 = "Client"
            Update_Link(326).Nr = 2977629
            Update_Link(326).x64 = "Client and Server/IE10"
            Update_Link(326).x86 = "Client/IE10"
            Update_Link(327).Nr = 2977766
            Update_Link(327).x64 = "Client and Server/Satisfy WU"
            Update_Link(327).x86 = "Client/Satisfy WU"
            Update_Link(328).Nr = 2978742
            Update_Link(328).x64 = "Client/WMC"
            Update_Link(328).x86 = "Client/WMC"
            Update_Link(329).Nr = 2979265
            Update_Link(329).x64 = "Client and Server"
            Update_Link(329).x86 = "Client"
            Update_Link(330).Nr = 2979501
            Update_Link(330).x64 = "Client/Additions"
            Update_Link(330).x86 = "Client/Additions"
            Update_Link(331).Nr = 2981330
            Update_Link(331).x64 = "Client and Server"
            Update_Link(331).x86 = "Client"
            Update_Link(332).Nr = 2981580
            Update_Link(332).x64 = "Client and Server"
            Update_Link(332).x86 = "Client"
            Update_Link(333).Nr = 2981685
            Update_Link(333).x64 = "Client and Server/not integratable"
            Update_Link(333).x86 = "Client/not integratable"
            Update_Link(334).Nr = 2981965
            Update_Link(334).x64 = "Client and Server"
            Update_Link(334).x86 = "Client"
            Update_Link(335).Nr = 2984005
            Update_Link(335).x64 = "Client and Server"
            Update_Link(335).x86 = "Client"

            Update_Link(336).Nr = 2985459
            Update_Link(336).x64 = "Client and Server"
            Update_Link(336).x86 = "Client"
            Update_Link(337).Nr = 2985485
            Update_Link(337).x64 = "Client and Server"
            Update_Link(337).x86 = "Client"
            Update_Link(338).Nr = 2987114
            Update_Link(338).x64 = "Client and Server"
            Update_Link(338).x86 = "Client"
            Update_Link(339).Nr = 2988948
            Update_Link(339).x64 = "Client and Server"
            Update_Link(339).x86 = "Client"
            Update_Link(340).Nr = 2989586
            Update_Link(340).x64 = "Client and Server/Hyper-V"
            Update_Link(341).Nr = 2989956
            Update_Link(341).x64 = "Server/ADFS"
            Update_Link(342).Nr = 2990170
            Update_Link(342).x64 = "Server"
            Update_Link(343).Nr = 2990830
            Update_Link(343).x64 = "Client and Server/SUA"
            Update_Link(343).x86 = "Client/SUA"
            Update_Link(344).Nr = 2993651
            Update_Link(344).x64 = "Client and Server"
            Update_Link(344).x86 = "Client"
            Update_Link(345).Nr = 2996851
            Update_Link(345).x64 = "Client and Server"
            Update_Link(345).x86 = "Client"

            ' These four are not in numeric order. The sort at the end places them; for example,
            ' 2823516 ends up between 2823372 (slot 100) and 2824770 (slot 101).
            Update_Link(346).Nr = 2871777
            ' Two tags in a row, "not integratable" and "Satisfy WU", both stay in the path after
            ' stripping.
            Update_Link(346).x64 = "Client and Server/not integratable/Satisfy WU"
            Update_Link(346).x86 = "Client/not integratable/Satisfy WU"
            Update_Link(347).Nr = 2881468
            Update_Link(347).x64 = "Client and Server/Satisfy WU"
            Update_Link(348).Nr = 2823516
            Update_Link(348).x64 = "Client and Server/Satisfy WU"
            Update_Link(349).Nr = 2866029
            Update_Link(349).x64 = "Server/Satisfy WU"

            ' The count equals the highest filled slot because the table is 1-based. It must be
            ' raised whenever an entry is added in this branch, because the shared entries below
            ' are appended after it, at slots 350 through 359.
            AnzUpdateLinks = 349

            ' These are cab-only overrides and carry no paths. A matching table entry therefore
            ' keeps its folders and only gains cab = True; for example, 2887535 and 2887536 match
            ' slots 195 and 196. The merge only changes entries whose Nr is already in the table
            ' and never adds one.
            iy += 1
            ' The three cab overrides fill slots 2 to 4 of the override table, after 2772501 in
            ' slot 1.
            Update_(iy).Nr = 2887535
            Update_(iy).cab = True
            iy += 1
            Update_(iy).Nr = 2887536
            Update_(iy).cab = True
            iy += 1
            ' No table slot holds 2887537, not even among the shared entries, so this override
            ' never matches during the merge and changes nothing.
            Update_(iy).Nr = 2887537
            Update_(iy).cab = True
        Else
            ' ARM entries set only .arm, so x64 and x86 stay "". Slots 4 and 7 carry a number with
            ' no folder at all.
            Update_Link(1).Nr = 2712101
            ' "Client/Additions" contains none of the three stripped tags, so slot 1 keeps it and
            ' only gains cab from its override.
            Update_Link(1).arm = "Client/Additions"
            Update_Link(2).Nr = 2723161
            Update_Link(2).arm = "Client"
            Update_Link(3).Nr = 2729462
            Update_Link(3).arm = "Client"
            Update_Link(4).Nr = 2734786
            ' Slot 4 has Nr 2734786 with all three paths "". It still takes part in the sort like
            ' any other entry.
            Update_Link(5).Nr = 2737084
            Update_Link(5).arm = "Client"
            Update_Link(6).Nr = 2742614
            Update_Link(6).arm = "Client"
            Update_Link(7).Nr = 2748309
            Update_Link(8).Nr = 2750149
            Update_Link(8).arm = "Client"
            Update_Link(9).Nr = 2756872
            Update_Link(9).arm = "Client"

            Update_Link(10).Nr = 2758246
            Update_Link(10).arm = "Client"
            Update_Link(11).Nr = 2761094
            Update_Link(11).arm = "Client"
            Update_Link(12).Nr = 2761226
            Update_Link(12).arm = "Client"
            Update_Link(13).Nr = 2761969
            Update_Link(13).arm = "Client"
            Update_Link(14).Nr = 2761972
            Update_Link(14).arm = "Client"
            Update_Link(15).Nr = 2763342
            Update_Link(15).arm = "Client"
            Update_Link(16).Nr = 2764506
            Update_Link(16).arm = "Client"
            Update_Link(17).Nr = 2764530
            Update_Link(17).arm = "Client"
            Update_Link(18).Nr = 2764870
            Update_Link(18).arm = "Client"
            Update_Link(19).Nr = 2765325
            Update_Link(19).arm = "Client"
            Update_Link(20).Nr = 2768698
            Update_Link(20).arm = "Client"
            Update_Link(21).Nr = 2769240
            Update_Link(21).arm = "Client"
            Update_Link(22).Nr = 2769287
            Update_Link(22).arm = "Client"
            Update_Link(23).Nr = 2770041
            Update_Link(23).arm = "Client"
            Update_Link(24).Nr = 2771821
            Update_Link(24).arm = "Client"
            Update_Link(25).Nr = 2778150
            Update_Link(25).arm = "Client"
            Update_Link(26).Nr = 2782560
            Update_Link(26).arm = "Client"
            Update_Link(27).Nr = 2787118
            Update_Link(27).arm = "Client"
            Update_Link(28).Nr = 2792463
            Update_Link(28).arm = "Client"
            Update_Link(29).Nr = 2795719
            Update_Link(29).arm = "Client"

            ' Same rule as in the other branch: the shared entries below go to slots 30 through
            ' 39.
            AnzUpdateLinks = 29

            ' Matches slot 1 (2712101), which keeps its "Client/Additions" folder and gains cab =
            ' True.
            iy += 1
            Update_(iy).Nr = 2712101
            Update_(iy).cab = True

        End If


        ' These entries are appended for both platforms, after whichever branch ran. They set only
        ' x64 and x86, so on ARM their arm field stays "". The final count is 359 without ARM and
        ' 39 on ARM.
        AnzUpdateLinks += 1

        ' Shared entries fill slot 350 onward without ARM and slot 30 onward on ARM. This first
        ' one, 2859546, is x64-only and keeps "Server/cluster" after stripping.
        Update_Link(AnzUpdateLinks).Nr = 2859546
        Update_Link(AnzUpdateLinks).x64 = "Server/cluster"

        AnzUpdateLinks += 1

        ' 2838664 lands at slot 351 (31 on ARM). Its x64 keeps "/server or RSAT" and its x86 keeps
        ' "/RSAT", as in slot 81.
        Update_Link(AnzUpdateLinks).Nr = 2838664
        Update_Link(AnzUpdateLinks).x64 = "Client and Server/server or RSAT"
        Update_Link(AnzUpdateLinks).x86 = "Client/RSAT"

        AnzUpdateLinks += 1

        ' 2777166 sets only x86, so its x64 stays "", the reverse of the server-only entries. It
        ' is written to slot 352 without ARM and slot 32 on ARM.
        Update_Link(AnzUpdateLinks).Nr = 2777166
        Update_Link(AnzUpdateLinks).x86 = "Client"

        AnzUpdateLinks += 1

        ' 2891347 is also x86-only and goes to slot 353, or 33 on ARM.
        Update_Link(AnzUpdateLinks).Nr = 2891347
        Update_Link(AnzUpdateLinks).x86 = "Client"

        AnzUpdateLinks += 1

        ' 2861935 at slot 354 (34 on ARM) sets only x64, like the other Hyper-V entries.
        Update_Link(AnzUpdateLinks).Nr = 2861935
        Update_Link(AnzUpdateLinks).x64 = "Client and Server/Hyper-V"

        AnzUpdateLinks += 1

        ' 2908415 at slot 355 (35 on ARM) is the second "/VMdriver" entry. Its x86 becomes
        ' "Client" in the merge loop.
        Update_Link(AnzUpdateLinks).Nr = 2908415
        Update_Link(AnzUpdateLinks).x86 = "Client/VMdriver"

        AnzUpdateLinks += 1

        ' 2862077 goes to slot 356 (36 on ARM) with the usual "Client and Server" and "Client"
        ' pair.
        Update_Link(AnzUpdateLinks).Nr = 2862077
        Update_Link(AnzUpdateLinks).x64 = "Client and Server"
        Update_Link(AnzUpdateLinks).x86 = "Client"


        AnzUpdateLinks += 1

        ' 2925336 goes to slot 357 (37 on ARM). On ARM it is the largest number in the table, so
        ' it ends in the last slot after the sort.
        Update_Link(AnzUpdateLinks).Nr = 2925336
        Update_Link(AnzUpdateLinks).x64 = "Client"
        Update_Link(AnzUpdateLinks).x86 = "Client"

        AnzUpdateLinks += 1

        ' 2887281 goes to slot 358 (38 on ARM) and is x64-only.
        Update_Link(AnzUpdateLinks).Nr = 2887281
        Update_Link(AnzUpdateLinks).x64 = "Server"

        AnzUpdateLinks += 1

        ' 2911101 is the last shared entry. Its slot, 359 without ARM and 39 on ARM, is the final
        ' value of AnzUpdateLinks.
        Update_Link(AnzUpdateLinks).Nr = 2911101
        Update_Link(AnzUpdateLinks).x64 = "Server"


        ' Runs over slots 1 to AnzUpdateLinks only, so slot 0 is never stripped or merged.
        For i = 1 To AnzUpdateLinks

            ' Each slot goes through two steps in order. First three subfolder tags are stripped
            ' from its paths, then at most one override is applied. Other tags, such as Fixit,
            ' Net35, RSAT, IIS and Satisfy WU, stay in the paths.
            With Update_Link(i)

                ' Strip subfolder tags so the path names only the main category. For example,
                ' "Client and Server/VMdriver" becomes "Client and Server" and
                ' "Client/GroupPolicy" becomes "Client". String.Replace is case-sensitive, so the
                ' tag text must match exactly.
                .x86 = .x86.Replace("/VMdriver", "")
                ' Two entries carry this tag: slot 84 (2806542) on x64, and the shared 2908415 on
                ' x86, whose "Client/VMdriver" becomes "Client".
                .x64 = .x64.Replace("/VMdriver", "")
                ' Every arm folder in the table is "Client" or "Client/Additions", or is left "".
                ' None contains these tags, so the arm calls here and below leave the current
                ' values unchanged.
                .arm = .arm.Replace("/VMdriver", "")

                ' The x86 paths "Client/GroupPolicy" in slots 168, 223 and 246 all become "Client"
                ' here.
                .x86 = .x86.Replace("/GroupPolicy", "")
                ' The x64 counterparts "Client and Server/GroupPolicy" become "Client and Server".
                .x64 = .x64.Replace("/GroupPolicy", "")
                .arm = .arm.Replace("/GroupPolicy", "")

                ' Slot 135 (2853587) is the only x86 path with this tag, and "Client/AD LDS"
                ' becomes "Client".
                .x86 = .x86.Replace("/AD LDS", "")
                ' x64 uses the longer pattern because its text is "Client and Server/server or AD
                ' LDS". Removing only "/AD LDS" would leave "Client and Server/server or". With
                ' the full pattern it becomes "Client and Server", in line with x86, where
                ' "Client/AD LDS" becomes "Client".
                .x64 = .x64.Replace("/server or AD LDS", "")
                ' No arm path contains this tag, so the call changes nothing for the current data.
                .arm = .arm.Replace("/AD LDS", "")

                ' Only the first override with a matching Nr is applied, because both branches
                ' below leave the loop. The stripping above has already run for this entry, so
                ' text taken from an override is never stripped.
                For ix = 1 To iy

                    ' Only slots 1 to iy are compared, so unused slots of the override table, all
                    ' with Nr 0, are never scanned. Without ARM, slot 48 matches override 1, and
                    ' slots 195 and 196 match overrides 2 and 3.
                    If .Nr = Update_(ix).Nr Then

                        ' An override with any path replaces the entire entry, not just its paths.
                        ' The folder category is dropped, including tags such as "Satisfy WU", and
                        ' cab takes the override's value. For 2772501 without ARM, slot 48 loses
                        ' "Client and Server/Additions (NON .msu)/Satisfy WU" and gets the full
                        ' download addresses, with cab False. VB string comparison treats a field
                        ' left as Nothing as equal to "", so unset override fields count as empty
                        ' in this test.
                        If Update_(ix).x64 <> "" Or Update_(ix).x86 <> "" Or Update_(ix).arm <> "" Then Update_Link(i) = Update_(ix)

                        ' An override without cab stops here. One with cab keeps the entry's own
                        ' folders (unless they were replaced above) and only sets the flag.
                        If Not Update_(ix).cab Then Exit For

                        ' This line is reached only for an override with cab set. For slot 195
                        ' (2887535), the entry keeps "Client and Server/Satisfy WU" and
                        ' "Client/Satisfy WU" and only gains the flag.
                        Update_Link(i).cab = True
                        ' This leaves only the override loop. The With block ends and the outer
                        ' loop moves on to the next slot.
                        Exit For

                    End If

                Next

            End With

        Next


        ' updates and links are 0-based with AnzUpdateLinks elements each. Links_ is 1-based with
        ' AnzUpdateLinks + 1 elements, and its slot 0 is unused.
        ReDim updates(AnzUpdateLinks - 1)
        ' Array.Sort pairs keys with items by position, so links must be at least as long as
        ' updates. Both get exactly AnzUpdateLinks elements here.
        ReDim links(AnzUpdateLinks - 1)
        ' A separate array is needed for gathering. Writing the sorted entries straight into
        ' Update_Link would overwrite slots that later positions still have to read from.
        ReDim Links_(AnzUpdateLinks)

        ' Without ARM, the first pass reads slot 1 (269155) into updates(0) and records 1 in
        ' links(0). The last pass reads slot 359 (2911101) into updates(358).
        For i = 0 To AnzUpdateLinks - 1

            ' links(i) records the table slot each number came from, so the entries can be
            ' regathered in sorted order after the keys are sorted.
            updates(i) = Update_Link(i + 1).Nr
            ' Storing slot i + 1 instead of i lets the gather loop index Update_Link directly with
            ' the sorted value.
            links(i) = i + 1

        Next

        ' Sorts updates ascending and moves each links element along with its key. Array.Sort is
        ' not stable, so if two entries share a Nr, their order afterwards is not fixed.
        Array.Sort(updates, links)

        ' Entries appended out of order move into place here. Without ARM, 2777166 from slot 352
        ' lands right after 2776366 and before 2777294, which were slots 50 and 51 before the
        ' sort.
        For i = 1 To AnzUpdateLinks

            ' links(i - 1) is the original slot of the i-th smallest number. The largest such slot
            ' is 359, well inside the range CInt accepts.
            Links_(i) = Update_Link(CInt(links(i - 1)))

        Next

        ' ReDim without Preserve drops the old contents and sizes the array to exactly
        ' AnzUpdateLinks + 1 elements (360 without ARM, 40 on ARM). Slots 1 to AnzUpdateLinks are
        ' refilled below, and slot 0 holds a default Update_links value. A later run therefore
        ' starts with this length, and the reset loop covers only these elements.
        ReDim Update_Link(AnzUpdateLinks)

        ' ReDim has just emptied Update_Link, so this copy is what fills it again. On ARM, 2777166
        ' from slot 32 ends at slot 25, and 2778150 moves from slot 25 to slot 26.
        For i = 1 To AnzUpdateLinks

            ' After this loop, slot 1 holds the smallest number (269155 without ARM, 2712101 on
            ' ARM). Slot AnzUpdateLinks holds the largest (2996851 without ARM, 2925336 on ARM).
            Update_Link(i) = Links_(i)

        Next

    End Sub

End Module
