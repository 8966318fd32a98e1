' Builds the shared Superseded table, which pairs each update number (Nr) with a text list of the
' numbers that replace it (Newest), and leaves AnzSuperseded holding the count of filled 1-based
' slots. Foundation_is_arm picks one of two fixed blocks: 540 entries otherwise, 30 on ARM.
' Further entries are then appended with AnzSuperseded += 1, depending on the Foundation_is_x64,
' Foundation_is_Client, Foundation_is_Cluster_Server_Possible, Foundation_is_Server and
' RSAT_is_installed flags, so those flags must be set before this runs; 22 unconditional entries
' follow. Combined x86/x64 tokens in Newest are reduced to the number for the current
' architecture, and the table is finally reordered by ascending Nr. Superseded is not resized
' here, so on non-ARM systems it needs room for index 569.
Partial Module MainProgram
    Public Sub Get_Superseded_Updates()

        ' Starts the count at zero. The fixed blocks below write their slots by explicit index
        ' rather than through this counter, so the counter only becomes meaningful once a fixed
        ' block ends by assigning its own length.
        AnzSuperseded = 0
        ' Slot 0 sits outside the table proper. Every loop below runs from 1 to AnzSuperseded, and
        ' the final sort copies only slots 1 upward, so this value is still in slot 0 after the
        ' call.
        Superseded(AnzSuperseded).Nr = 1
        For W As Integer = 1 To AnzSuperseded
            Superseded(W).Version = 0 '0-unknown 7-W7 8-W8_x86 1-W8_x64
        Next

        ' Exactly one of the two fixed blocks is written per call, and both fill from index 1
        ' upward, so whichever runs defines slots 1 to its own length. Nr is numeric, while Newest
        ' stays text, with several numbers separated by a comma and a space; the text is not
        ' parsed here.
        If Foundation_is_arm = False Then ' KB Nummer, Ersetzt von KB Nummern

            ' Positions are hard-coded. Inserting an entry means renumbering every later index and
            ' raising the count set at the end of the block; otherwise the first conditional
            ' append after the block reuses the new last slot and replaces it.
            Superseded(1).Nr = 2675614 : Superseded(1).Newest = "2990830" 'F6check x86
            ' 2781278 is also the target of 2757014 further down; the same Newest value may recur
            ' for any number of Nr values.
            Superseded(2).Nr = 2705129 : Superseded(2).Newest = "2781278" 'F6check x86
            ' 2870705 is shared with 2763973, so targets are not unique per entry and the table
            ' maps many Nr values onto one target.
            Superseded(3).Nr = 2708585 : Superseded(3).Newest = "2870705" 'F6check x86
            ' A Newest value may list several numbers, here two, written with the same
            ' comma-and-space separator as the other multi-number entries.
            Superseded(4).Nr = 2712101 : Superseded(4).Newest = "2779444, 2979501" 'F6check x86
            Superseded(5).Nr = 2714823 : Superseded(5).Newest = "2953176" 'F6check x86
            Superseded(6).Nr = 2721691 : Superseded(6).Newest = "2758694" 'F6check x86
            ' The ARM block holds the same Nr 2724637 with the same Newest 2734786, so this pair
            ' is present whichever block runs.
            Superseded(7).Nr = 2724637 : Superseded(7).Newest = "2734786" 'F6check x86
            ' Of the two targets, 2972212 recurs with 2966825 as a pair for several later Nr
            ' values, and 2898845 joins them for 2908379 and 2926994.
            Superseded(8).Nr = 2729462 : Superseded(8).Newest = "2972212, 2898845" 'F6check x86
            Superseded(9).Nr = 2736469 : Superseded(9).Newest = "2934106" 'F6check x86

            'W8PE
            Superseded(10).Nr = 2737084 : Superseded(10).Newest = "2977303" 'vorsicht, keine andere Nummer, andere ab MS updater installation
            ' 2820333 is the target here and also for 2774223, 2791338 and 2793216, four Nr values
            ' in all pointing at one target.
            Superseded(11).Nr = 2739459 : Superseded(11).Newest = "2820333" 'vorsicht, keine andere Nummer, andere ab MS updater installation
            ' 2820332 is likewise shared, by 2774225, 2791324, 2793214 and 2939103 as well as this
            ' entry.
            Superseded(12).Nr = 2739971 : Superseded(12).Newest = "2820332" 'vorsicht, keine andere Nummer, andere ab MS updater installation

            'W2012
            Superseded(13).Nr = 2739987 : Superseded(13).Newest = "2770917" 'Branche F6check x86
            Superseded(14).Nr = 2740443 : Superseded(14).Newest = "2836988"

            'W7 update / upgrade nach absturz
            Superseded(15).Nr = 2740446 : Superseded(15).Newest = "2756872"
            Superseded(16).Nr = 2740448 : Superseded(16).Newest = "2977629"
            Superseded(17).Nr = 2742614 : Superseded(17).Newest = "2977303"
            Superseded(18).Nr = 2743978 : Superseded(18).Newest = "2955808"

            'W8EX update / upgrade nach absturz
            Superseded(19).Nr = 2744862 : Superseded(19).Newest = "2758301"
            ' Numbers inside a Newest list are not kept in ascending order (2993651 before 2832478
            ' here). The final sort orders entries by Nr only and leaves each Newest text exactly
            ' as written.
            Superseded(20).Nr = 2744872 : Superseded(20).Newest = "2993651, 2832478"
            Superseded(21).Nr = 2745583 : Superseded(21).Newest = "2977303"
            ' 2748646 also appears in the ARM block but maps to 2756872 there, so the target
            ' recorded for an Nr depends on which fixed block ran.
            Superseded(22).Nr = 2748646 : Superseded(22).Newest = "2977303"
            ' On ARM the same Nr 2748762 keeps only 2756872 and drops 2836988; each block carries
            ' its own complete text.
            Superseded(23).Nr = 2748762 : Superseded(23).Newest = "2836988, 2756872"
            Superseded(24).Nr = 2750149 : Superseded(24).Newest = "2977303" 'F6check x64
            ' Carries the combined token "2777166x86 2901012x64", which the loop after the appends
            ' rewrites: on x64 the value becomes "2855336, 2822241, 2901012", and on x86 "2855336,
            ' 2822241, 2777166". The ARM entry for 2750945 has no such token.
            Superseded(25).Nr = 2750945 : Superseded(25).Newest = "2855336, 2822241, 2777166x86 2901012x64" 'F6check
            ' Eight targets here, while the ARM block gives 2751148 only three: 2778150, 2756872
            ' and 2771821.
            Superseded(26).Nr = 2751148 : Superseded(26).Newest = "2855336, 2876407, 2822241, 2977629, 2979265, 2836988, 2771821, 2883201"
            Superseded(27).Nr = 2751352 : Superseded(27).Newest = "2977174" 'F6check

            'W81 update
            Superseded(28).Nr = 2753612 : Superseded(28).Newest = "2756872, 2987114, 2409615, 2770917, 2771821, 2985485, 2779768, 2795944, 2832478, 2836988, 2845533, 2855336, 2862073, 2862768, 2868038, 2877213, 2981965, 2882780, 2883201, 2973573, 2887069, 2979265, 2977174, 2993651, 2977629, 2965750, 2777166x86 2901012x64"
            Superseded(29).Nr = 2753614 : Superseded(29).Newest = "2887179"
            Superseded(30).Nr = 2753615 : Superseded(30).Newest = "2903025"
            Superseded(31).Nr = 2753676 : Superseded(31).Newest = "2756872, 2855336, 2862768, 2993651"
            Superseded(32).Nr = 2753842 : Superseded(32).Newest = "2847311"
            Superseded(33).Nr = 2755076 : Superseded(33).Newest = "2756872"
            Superseded(34).Nr = 2755399 : Superseded(34).Newest = "2987114"
            ' Seven targets; on ARM the same Nr 2755855 lists only 2756872 and 2761094.
            Superseded(35).Nr = 2755855 : Superseded(35).Newest = "2756872, 2981965, 2930244, 2770917, 2855336, 2964441, 2769034"
            Superseded(36).Nr = 2756472 : Superseded(36).Newest = "2756872, 2954740"
            ' On ARM, 2756474 maps to 2756872 instead of 2863725, another Nr whose target differs
            ' between the two blocks.
            Superseded(37).Nr = 2756474 : Superseded(37).Newest = "2863725"
            Superseded(38).Nr = 2756559 : Superseded(38).Newest = "2975331, 2756872"
            Superseded(39).Nr = 2756570 : Superseded(39).Newest = "2756872"
            Superseded(40).Nr = 2756595 : Superseded(40).Newest = "2862768"
            Superseded(41).Nr = 2756923 : Superseded(41).Newest = "2973113" 'F6 bleibe
            Superseded(42).Nr = 2757014 : Superseded(42).Newest = "2781278"
            Superseded(43).Nr = 2757638 : Superseded(43).Newest = "2968741, 2853556"
            Superseded(44).Nr = 2758307 : Superseded(44).Newest = "2770917" ' F6 Bleibewert
            Superseded(45).Nr = 2758994 : Superseded(45).Newest = "2987114" ' F6 Bleibewert
            Superseded(46).Nr = 2761226 : Superseded(46).Newest = "2993651"
            Superseded(47).Nr = 2761465 : Superseded(47).Newest = "2977629"
            Superseded(48).Nr = 2761967 : Superseded(48).Newest = "2993651"
            Superseded(49).Nr = 2761968 : Superseded(49).Newest = "2855336"
            Superseded(50).Nr = 2761969 : Superseded(50).Newest = "2836988"
            Superseded(51).Nr = 2761972 : Superseded(51).Newest = "2855336, 2779768, 2845533" 'F6 keine Neuinstallation
            Superseded(52).Nr = 2762576 : Superseded(52).Newest = "2770917"
            Superseded(53).Nr = 2763973 : Superseded(53).Newest = "2870705"
            Superseded(54).Nr = 2764462 : Superseded(54).Newest = "2869628"
            Superseded(55).Nr = 2764506 : Superseded(55).Newest = "2925479, 2770917"
            Superseded(56).Nr = 2764530 : Superseded(56).Newest = "2855336"
            Superseded(57).Nr = 2764954 : Superseded(57).Newest = "2862768" 'F6 Bleibewert
            Superseded(58).Nr = 2765317 : Superseded(58).Newest = "2977303"
            Superseded(59).Nr = 2765325 : Superseded(59).Newest = "2975331" 'F6 Bleibewert
            Superseded(60).Nr = 2765809 : Superseded(60).Newest = "2973411"
            Superseded(61).Nr = 2768698 : Superseded(61).Newest = "2926765"
            Superseded(62).Nr = 2768703 : Superseded(62).Newest = "2756872" ' F6 Bleibe nachsehen!! - vorher nur x86
            Superseded(63).Nr = 2769240 : Superseded(63).Newest = "2975331"
            Superseded(64).Nr = 2769287 : Superseded(64).Newest = "2993651"
            Superseded(65).Nr = 2769615 : Superseded(65).Newest = "2862768" 'F6 Bleibewert
            Superseded(66).Nr = 2769674 : Superseded(66).Newest = "2977303"
            Superseded(67).Nr = 2770041 : Superseded(67).Newest = "2987114" 'F6 Bleibewert
            Superseded(68).Nr = 2770397 : Superseded(68).Newest = "2975331"
            Superseded(69).Nr = 2770407 : Superseded(69).Newest = "2926765"
            Superseded(70).Nr = 2770440 : Superseded(70).Newest = "2893986"
            Superseded(71).Nr = 2771431 : Superseded(71).Newest = "2981685"
            Superseded(72).Nr = 2771744 : Superseded(72).Newest = "2977174" 'F6 Bleibewert
            Superseded(73).Nr = 2771770 : Superseded(73).Newest = "2953176"
            Superseded(74).Nr = 2772930 : Superseded(74).Newest = "2975331"
            Superseded(75).Nr = 2774223 : Superseded(75).Newest = "2820333"
            Superseded(76).Nr = 2774225 : Superseded(76).Newest = "2820332"
            Superseded(77).Nr = 2777287 : Superseded(77).Newest = "2977303"
            Superseded(78).Nr = 2777307 : Superseded(78).Newest = "2985485"
            ' 2778150 is an Nr in this block, but in the ARM block it appears only inside Newest
            ' lists (for 2740548, 2741530 and others), never as an Nr.
            Superseded(79).Nr = 2778150 : Superseded(79).Newest = "2855336, 2779768, 2836988"
            Superseded(80).Nr = 2778171 : Superseded(80).Newest = "2855336"
            Superseded(81).Nr = 2778344 : Superseded(81).Newest = "2993651"
            Superseded(82).Nr = 2778930 : Superseded(82).Newest = "2993651"
            Superseded(83).Nr = 2779030 : Superseded(83).Newest = "2993651"
            Superseded(84).Nr = 2779069 : Superseded(84).Newest = "2937350"
            Superseded(85).Nr = 2779562 : Superseded(85).Newest = "2981580"
            ' Four targets. 2996851 among them is also the single target of 2887535, 2887536,
            ' 2887537, 2937636 and 2989540.
            Superseded(86).Nr = 2780342 : Superseded(86).Newest = "2984005, 2889784, 2956042, 2996851"
            Superseded(87).Nr = 2780523 : Superseded(87).Newest = "2973544"
            Superseded(88).Nr = 2780541 : Superseded(88).Newest = "2770917, 2769034" 'F6 BleibeWert
            Superseded(89).Nr = 2781197 : Superseded(89).Newest = "2939153"
            Superseded(90).Nr = 2781267 : Superseded(90).Newest = "2862551"
            Superseded(91).Nr = 2781268 : Superseded(91).Newest = "2862554"
            Superseded(92).Nr = 2781406 : Superseded(92).Newest = "2993651"
            Superseded(93).Nr = 2781498 : Superseded(93).Newest = "2984005"
            Superseded(94).Nr = 2782419 : Superseded(94).Newest = "2973544, 2846602"
            Superseded(95).Nr = 2782560 : Superseded(95).Newest = "2903938"
            Superseded(96).Nr = 2782676 : Superseded(96).Newest = "2846340"
            Superseded(97).Nr = 2782826 : Superseded(97).Newest = "2903938"
            Superseded(98).Nr = 2783251 : Superseded(98).Newest = "2845533, 2876415"
            Superseded(99).Nr = 2783532 : Superseded(99).Newest = "2862330"
            Superseded(100).Nr = 2784153 : Superseded(100).Newest = "2977303"
            Superseded(101).Nr = 2784154 : Superseded(101).Newest = "2856677"
            Superseded(102).Nr = 2784155 : Superseded(102).Newest = "2861704"
            Superseded(103).Nr = 2784205 : Superseded(103).Newest = "2984005"
            Superseded(104).Nr = 2784679 : Superseded(104).Newest = "2990170"
            Superseded(105).Nr = 2785605 : Superseded(105).Newest = "2987114"
            Superseded(106).Nr = 2786401 : Superseded(106).Newest = "2990830"
            Superseded(107).Nr = 2787118 : Superseded(107).Newest = "2977174"
            ' 2795944 is also one of the numbers in the long list given for 2753612 near the top
            ' of this block.
            Superseded(108).Nr = 2788261 : Superseded(108).Newest = "2977174"
            Superseded(109).Nr = 2788350 : Superseded(109).Newest = "2845533, 2993651"
            Superseded(110).Nr = 2788525 : Superseded(110).Newest = "2903938"
            Superseded(111).Nr = 2789649 : Superseded(111).Newest = "2977303"
            Superseded(112).Nr = 2789650 : Superseded(112).Newest = "2966825"
            Superseded(113).Nr = 2790655 : Superseded(113).Newest = "2965750"
            Superseded(114).Nr = 2790831 : Superseded(114).Newest = "2858668"
            Superseded(115).Nr = 2790907 : Superseded(115).Newest = "2869628"
            Superseded(116).Nr = 2790920 : Superseded(116).Newest = "2894077, 2993651"
            Superseded(117).Nr = 2790978 : Superseded(117).Newest = "2846602"
            Superseded(118).Nr = 2791324 : Superseded(118).Newest = "2820332" 'F6 Bleibewert
            Superseded(119).Nr = 2791338 : Superseded(119).Newest = "2820333" 'F6 Bleibewert
            Superseded(120).Nr = 2791372 : Superseded(120).Newest = "2870712"
            Superseded(121).Nr = 2792009 : Superseded(121).Newest = "2822241"
            Superseded(122).Nr = 2792100 : Superseded(122).Newest = "2977629" ' F6 Bleibewert
            Superseded(123).Nr = 2792123 : Superseded(123).Newest = "2877213"
            Superseded(124).Nr = 2792463 : Superseded(124).Newest = "2862768"
            Superseded(125).Nr = 2792476 : Superseded(125).Newest = "2869628"
            Superseded(126).Nr = 2793210 : Superseded(126).Newest = "2869628"
            Superseded(127).Nr = 2793214 : Superseded(127).Newest = "2820332" ' F6 Bleibewert
            Superseded(128).Nr = 2793216 : Superseded(128).Newest = "2820333" ' F6 Bleibewert
            Superseded(129).Nr = 2794119 : Superseded(129).Newest = "2981580"
            Superseded(130).Nr = 2794171 : Superseded(130).Newest = "2795944"
            Superseded(131).Nr = 2794599 : Superseded(131).Newest = "2770917, 2769034"
            Superseded(132).Nr = 2795531 : Superseded(132).Newest = "2954110"
            Superseded(133).Nr = 2795643 : Superseded(133).Newest = "2769588"
            Superseded(134).Nr = 2795719 : Superseded(134).Newest = "2876415"
            Superseded(135).Nr = 2795993 : Superseded(135).Newest = "2803748"
            Superseded(136).Nr = 2795997 : Superseded(136).Newest = "2871438"
            Superseded(137).Nr = 2796000 : Superseded(137).Newest = "2894464"
            Superseded(138).Nr = 2796096 : Superseded(138).Newest = "2987114"
            Superseded(139).Nr = 2796394 : Superseded(139).Newest = "2903938"
            Superseded(140).Nr = 2796995 : Superseded(140).Newest = "2871997, 2929078"
            Superseded(141).Nr = 2797052 : Superseded(141).Newest = "2977629" ' F6 Bleibewert
            Superseded(142).Nr = 2797120 : Superseded(142).Newest = "2868626"
            Superseded(143).Nr = 2797356 : Superseded(143).Newest = "2836988, 2862768"
            Superseded(144).Nr = 2797502 : Superseded(144).Newest = "2981330"
            Superseded(145).Nr = 2798162 : Superseded(145).Newest = "2977174, 2876415, 2926765"
            Superseded(146).Nr = 2799494 : Superseded(146).Newest = "2981965" ' F6 Bleibewert
            Superseded(147).Nr = 2799728 : Superseded(147).Newest = "2973052, 2937350" 'F6 Bleibewert
            Superseded(148).Nr = 2800033 : Superseded(148).Newest = "2770917, 2769034" 'F6 Bleibewert
            Superseded(149).Nr = 2800088 : Superseded(149).Newest = "2984005"
            Superseded(150).Nr = 2800095 : Superseded(150).Newest = "2821230"
            Superseded(151).Nr = 2800945 : Superseded(151).Newest = "2975331" ' F6 Bleibewert
            Superseded(152).Nr = 2801054 : Superseded(152).Newest = "2878635"
            Superseded(153).Nr = 2802311 : Superseded(153).Newest = "2981330"
            Superseded(154).Nr = 2802886 : Superseded(154).Newest = "2985459"
            Superseded(155).Nr = 2803676 : Superseded(155).Newest = "2823372"
            Superseded(156).Nr = 2803755 : Superseded(156).Newest = "2977303"
            Superseded(157).Nr = 2803756 : Superseded(157).Newest = "2972212, 2966825"
            Superseded(158).Nr = 2803821 : Superseded(158).Newest = "2975331"
            Superseded(159).Nr = 2804583 : Superseded(159).Newest = "2977303" ' F6 Bleibewert
            Superseded(160).Nr = 2804584 : Superseded(160).Newest = "2966825"
            Superseded(161).Nr = 2805222 : Superseded(161).Newest = "2977303" ' F6 Bleibewert
            ' 2881468 carries the same two-number list "2977303, 2901982". 2901982 also ends the
            ' shared list of the 22 unconditional entries appended after the flag checks.
            Superseded(162).Nr = 2805227 : Superseded(162).Newest = "2977303, 2901982"
            Superseded(163).Nr = 2805940 : Superseded(163).Newest = "2987114"
            Superseded(164).Nr = 2807654 : Superseded(164).Newest = "2920193"
            Superseded(165).Nr = 2808584 : Superseded(165).Newest = "2965750"
            Superseded(166).Nr = 2808693 : Superseded(166).Newest = "2881993"
            Superseded(167).Nr = 2808735 : Superseded(167).Newest = "2993651"
            Superseded(168).Nr = 2809117 : Superseded(168).Newest = "2975331" ' F6 Bleibewert
            Superseded(169).Nr = 2809153 : Superseded(169).Newest = "2855336"
            Superseded(170).Nr = 2809289 : Superseded(170).Newest = "2977629" ' F6 Bleibewert
            Superseded(171).Nr = 2811522 : Superseded(171).Newest = "2987114"
            Superseded(172).Nr = 2811532 : Superseded(172).Newest = "2883201"
            Superseded(173).Nr = 2811594 : Superseded(173).Newest = "2984005"
            Superseded(174).Nr = 2812263 : Superseded(174).Newest = "2975331"
            Superseded(175).Nr = 2812822 : Superseded(175).Newest = "2977174"
            Superseded(176).Nr = 2812829 : Superseded(176).Newest = "2823372"
            Superseded(177).Nr = 2813170 : Superseded(177).Newest = "2981965"
            Superseded(178).Nr = 2813249 : Superseded(178).Newest = "2993651"
            Superseded(179).Nr = 2813630 : Superseded(179).Newest = "2973052, 2937350, 2929078" ' F6 Bleibewert
            Superseded(180).Nr = 2814085 : Superseded(180).Newest = "2984005" 'F6 failed
            Superseded(181).Nr = 2814198 : Superseded(181).Newest = "2977174" ' F6 Bleibewert
            Superseded(182).Nr = 2815313 : Superseded(182).Newest = "2836988" 'F6 failed
            Superseded(183).Nr = 2815769 : Superseded(183).Newest = "2993651"
            Superseded(184).Nr = 2816159 : Superseded(184).Newest = "2981965"
            Superseded(185).Nr = 2817183 : Superseded(185).Newest = "2977629" ' F6 Bleibewert
            Superseded(186).Nr = 2819372 : Superseded(186).Newest = "2987114" ' F6 Bleibewert
            Superseded(187).Nr = 2820197 : Superseded(187).Newest = "2900986" ' F6 Bleibewert
            Superseded(188).Nr = 2820330 : Superseded(188).Newest = "2869628" 'F6 Bleibewert
            Superseded(189).Nr = 2821052 : Superseded(189).Newest = "2990170"
            Superseded(190).Nr = 2821346 : Superseded(190).Newest = "2981580" 'F6 Bleibewert
            Superseded(191).Nr = 2821663 : Superseded(191).Newest = "2984005" 'F6 Bleibewert
            Superseded(192).Nr = 2821819 : Superseded(192).Newest = "2863725" 'F6 Bleibewert
            Superseded(193).Nr = 2821895 : Superseded(193).Newest = "2981685"
            Superseded(194).Nr = 2822219 : Superseded(194).Newest = "2977303"
            Superseded(195).Nr = 2822311 : Superseded(195).Newest = "2965750"
            Superseded(196).Nr = 2823233 : Superseded(196).Newest = "2836988" ' F6 Bleibewert
            Superseded(197).Nr = 2823516 : Superseded(197).Newest = "2925336"
            Superseded(198).Nr = 2823643 : Superseded(198).Newest = "2989586" 'F6 Bleibewert
            ' Forms a chain: 2861935 is a target here, and on x86 it is itself appended as an Nr
            ' pointing to 2908415. The table stores only direct links, and nothing in this method
            ' follows such chains.
            Superseded(199).Nr = 2823956 : Superseded(199).Newest = "2861935, 2878635"
            Superseded(200).Nr = 2823958 : Superseded(200).Newest = "2862073"
            Superseded(201).Nr = 2824027 : Superseded(201).Newest = "2975331"
            Superseded(202).Nr = 2824160 : Superseded(202).Newest = "2862551"
            Superseded(203).Nr = 2824163 : Superseded(203).Newest = "2862554"
            Superseded(204).Nr = 2824600 : Superseded(204).Newest = "2973052" 'F6 Bleibewert
            Superseded(205).Nr = 2824670 : Superseded(205).Newest = "2987114"
            Superseded(206).Nr = 2825160 : Superseded(206).Newest = "2836988"
            Superseded(207).Nr = 2827157 : Superseded(207).Newest = "2836988"
            Superseded(208).Nr = 2827748 : Superseded(208).Newest = "2989956"
            Superseded(209).Nr = 2828842 : Superseded(209).Newest = "2977303"
            Superseded(210).Nr = 2829069 : Superseded(210).Newest = "2981580"
            Superseded(211).Nr = 2829361 : Superseded(211).Newest = "2981965"
            Superseded(212).Nr = 2829530 : Superseded(212).Newest = "2977629"
            Superseded(213).Nr = 2830154 : Superseded(213).Newest = "2984005"
            Superseded(214).Nr = 2830290 : Superseded(214).Newest = "2979265"
            Superseded(215).Nr = 2830448 : Superseded(215).Newest = "2965750"
            Superseded(216).Nr = 2830507 : Superseded(216).Newest = "2845533"
            Superseded(217).Nr = 2830615 : Superseded(217).Newest = "2984005"
            Superseded(218).Nr = 2832418 : Superseded(218).Newest = "2856677"
            Superseded(219).Nr = 2832957 : Superseded(219).Newest = "2984005"
            Superseded(220).Nr = 2833510 : Superseded(220).Newest = "2987114" 'F6 Bleibewert
            Superseded(221).Nr = 2833586 : Superseded(221).Newest = "2836988"
            Superseded(222).Nr = 2833738 : Superseded(222).Newest = "2870381"
            Superseded(223).Nr = 2833958 : Superseded(223).Newest = "2977303"
            Superseded(224).Nr = 2833959 : Superseded(224).Newest = "2972212" ' F6 Bleibewert
            Superseded(225).Nr = 2834026 : Superseded(225).Newest = "2984005"
            Superseded(226).Nr = 2835364 : Superseded(226).Newest = "2971850"
            Superseded(227).Nr = 2835620 : Superseded(227).Newest = "2984005" 'F6 Bleibewert
            Superseded(228).Nr = 2836121 : Superseded(228).Newest = "2889784"
            Superseded(229).Nr = 2836187 : Superseded(229).Newest = "2979501" ' F6 cleanup Bleibewert
            Superseded(230).Nr = 2836232 : Superseded(230).Newest = "2903938"
            Superseded(231).Nr = 2836380 : Superseded(231).Newest = "2908802, 2855336"
            Superseded(232).Nr = 2836402 : Superseded(232).Newest = "2929078" 'F6 Bleibewert
            Superseded(233).Nr = 2836899 : Superseded(233).Newest = "2876415" 'F6 Bleibewert
            Superseded(234).Nr = 2836946 : Superseded(234).Newest = "2966825" ' F6 Bleibewert
            Superseded(235).Nr = 2836947 : Superseded(235).Newest = "2861704" ' F6 Bleibewert
            Superseded(236).Nr = 2837385 : Superseded(236).Newest = "2987114" ' F6 Bleibewert
            Superseded(237).Nr = 2837407 : Superseded(237).Newest = "2928678"
            Superseded(238).Nr = 2837925 : Superseded(238).Newest = "2845533" 'F6 Bleibewert
            Superseded(239).Nr = 2838024 : Superseded(239).Newest = "2984005"
            Superseded(240).Nr = 2838043 : Superseded(240).Newest = "2894464, 2962407, 2889784"
            ' Seven targets. 2870270 repeats this exact text, and 2848344 lists the same seven
            ' numbers in another order; nothing here normalises the text.
            Superseded(241).Nr = 2838669 : Superseded(241).Newest = "2871997, 2973052, 2842111, 2984005, 2929078, 2937350, 2878635" 'F6 Bleibewert
            Superseded(242).Nr = 2838727 : Superseded(242).Newest = "2977629"
            Superseded(243).Nr = 2838998 : Superseded(243).Newest = "2938066"
            Superseded(244).Nr = 2839229 : Superseded(244).Newest = "2981965"
            Superseded(245).Nr = 2839894 : Superseded(245).Newest = "2975331"
            Superseded(246).Nr = 2840632 : Superseded(246).Newest = "2977303"
            Superseded(247).Nr = 2840681 : Superseded(247).Newest = "2989586"
            Superseded(248).Nr = 2841194 : Superseded(248).Newest = "2975331"
            Superseded(249).Nr = 2842575 : Superseded(249).Newest = "2889784"
            Superseded(250).Nr = 2842590 : Superseded(250).Newest = "2962407"
            Superseded(251).Nr = 2843638 : Superseded(251).Newest = "2989956"
            Superseded(252).Nr = 2843639 : Superseded(252).Newest = "2989956"
            Superseded(253).Nr = 2844033 : Superseded(253).Newest = "2903938"
            Superseded(254).Nr = 2844289 : Superseded(254).Newest = "2972212, 2966825"
            Superseded(255).Nr = 2844296 : Superseded(255).Newest = "2955163"
            Superseded(256).Nr = 2845152 : Superseded(256).Newest = "2849568"
            Superseded(257).Nr = 2845187 : Superseded(257).Newest = "2972280"
            Superseded(258).Nr = 2845204 : Superseded(258).Newest = "2955808"
            Superseded(259).Nr = 2845318 : Superseded(259).Newest = "2984005"
            Superseded(260).Nr = 2845371 : Superseded(260).Newest = "2990170"
            Superseded(261).Nr = 2845690 : Superseded(261).Newest = "2965750"
            Superseded(262).Nr = 2846046 : Superseded(262).Newest = "2977303"
            Superseded(263).Nr = 2846071 : Superseded(263).Newest = "2977629"
            Superseded(264).Nr = 2846618 : Superseded(264).Newest = "2973052"
            Superseded(265).Nr = 2846781 : Superseded(265).Newest = "2845533" 'F6 Bleibewert
            Superseded(266).Nr = 2846833 : Superseded(266).Newest = "2981965"
            Superseded(267).Nr = 2846837 : Superseded(267).Newest = "2965750"
            Superseded(268).Nr = 2846960 : Superseded(268).Newest = "2903938"
            Superseded(269).Nr = 2847928 : Superseded(269).Newest = "2987114" ' F6 Bleibewert
            Superseded(270).Nr = 2848304 : Superseded(270).Newest = "2984005" 'F6 failed
            Superseded(271).Nr = 2848305 : Superseded(271).Newest = "2842111"
            Superseded(272).Nr = 2848322 : Superseded(272).Newest = "2984005" 'F6 failed
            Superseded(273).Nr = 2848344 : Superseded(273).Newest = "2871997, 2973052, 2842111, 2984005, 2878635, 2929078, 2937350"
            Superseded(274).Nr = 2848727 : Superseded(274).Newest = "2878635" 'F6 Bleibewert
            Superseded(275).Nr = 2848799 : Superseded(275).Newest = "2977303"
            Superseded(276).Nr = 2848805 : Superseded(276).Newest = "2972212"
            Superseded(277).Nr = 2849027 : Superseded(277).Newest = "2962142"
            Superseded(278).Nr = 2849342 : Superseded(278).Newest = "2984005"
            Superseded(279).Nr = 2849470 : Superseded(279).Newest = "2975331"
            Superseded(280).Nr = 2850179 : Superseded(280).Newest = "2862768"
            Superseded(281).Nr = 2850674 : Superseded(281).Newest = "2906994"
            Superseded(282).Nr = 2850851 : Superseded(282).Newest = "2993651" 'F6 Bleibewert
            Superseded(283).Nr = 2851234 : Superseded(283).Newest = "2877213"
            Superseded(284).Nr = 2851299 : Superseded(284).Newest = "2862768"
            Superseded(285).Nr = 2851998 : Superseded(285).Newest = "2975331"
            Superseded(286).Nr = 2853418 : Superseded(286).Newest = "2894875"
            Superseded(287).Nr = 2853421 : Superseded(287).Newest = "2894875"
            Superseded(288).Nr = 2853466 : Superseded(288).Newest = "2883201"
            Superseded(289).Nr = 2853915 : Superseded(289).Newest = "2993651" 'F6 Bleibewert
            Superseded(290).Nr = 2854082 : Superseded(290).Newest = "2962407"
            ' A target may be lower than its Nr (2855336 is below 2855919), so the replacement
            ' relation is carried by the pair and not by the size of the numbers.
            Superseded(291).Nr = 2855919 : Superseded(291).Newest = "2855336"
            Superseded(292).Nr = 2856373 : Superseded(292).Newest = "2939153"
            Superseded(293).Nr = 2856657 : Superseded(293).Newest = "2865658"
            Superseded(294).Nr = 2856667 : Superseded(294).Newest = "2856702"
            Superseded(295).Nr = 2856758 : Superseded(295).Newest = "2934016"
            Superseded(296).Nr = 2857645 : Superseded(296).Newest = "2987114"
            Superseded(297).Nr = 2859160 : Superseded(297).Newest = "2862768" 'F6 Bleibewert
            Superseded(298).Nr = 2859347 : Superseded(298).Newest = "2903938"
            Superseded(299).Nr = 2859537 : Superseded(299).Newest = "2981965"
            Superseded(300).Nr = 2859541 : Superseded(300).Newest = "2979501"
            Superseded(301).Nr = 2860157 : Superseded(301).Newest = "2975331"  'F6 Bleibewert
            Superseded(302).Nr = 2860842 : Superseded(302).Newest = "2928678"
            Superseded(303).Nr = 2861168 : Superseded(303).Newest = "2955163"
            Superseded(304).Nr = 2861702 : Superseded(304).Newest = "2977303"
            Superseded(305).Nr = 2862019 : Superseded(305).Newest = "2964832"
            Superseded(306).Nr = 2862069 : Superseded(306).Newest = "2972212, 2966825"
            Superseded(307).Nr = 2862152 : Superseded(307).Newest = "2955808"
            Superseded(308).Nr = 2862304 : Superseded(308).Newest = "2975331"  'F6 Bleibewert
            Superseded(309).Nr = 2862772 : Superseded(309).Newest = "2977629"  'F6 Bleibewert
            Superseded(310).Nr = 2863058 : Superseded(310).Newest = "2981580"
            Superseded(311).Nr = 2863243 : Superseded(311).Newest = "2966825"
            Superseded(312).Nr = 2863663 : Superseded(312).Newest = "2957984"
            Superseded(313).Nr = 2864629 : Superseded(313).Newest = "2862768"
            Superseded(314).Nr = 2864644 : Superseded(314).Newest = "2862768"
            Superseded(315).Nr = 2865197 : Superseded(315).Newest = "2863725"
            Superseded(316).Nr = 2865893 : Superseded(316).Newest = "2862768"
            ' 2911101 is the target here and is itself appended as an Nr with four targets when
            ' Foundation_is_Client is set, so on client systems this target also has an entry of
            ' its own.
            Superseded(317).Nr = 2866029 : Superseded(317).Newest = "2862768"
            Superseded(318).Nr = 2866345 : Superseded(318).Newest = "2917033"
            ' Newest consists of nothing but the combined token, so after resolution it is a
            ' single number: "2901012" on x64, "2777166" on x86. If neither architecture flag is
            ' True, the token text stays unchanged.
            Superseded(319).Nr = 2866485 : Superseded(319).Newest = "2777166x86 2901012x64"
            Superseded(320).Nr = 2867081 : Superseded(320).Newest = "2876415"
            Superseded(321).Nr = 2867116 : Superseded(321).Newest = "2862768"
            Superseded(322).Nr = 2867201 : Superseded(322).Newest = "2928678"
            Superseded(323).Nr = 2867205 : Superseded(323).Newest = "2925479"
            Superseded(324).Nr = 2868560 : Superseded(324).Newest = "2862768"
            Superseded(325).Nr = 2868623 : Superseded(325).Newest = "2965750"
            Superseded(326).Nr = 2868725 : Superseded(326).Newest = "2975331"  'F6 Bleibewert
            Superseded(327).Nr = 2869606 : Superseded(327).Newest = "2990170"
            Superseded(328).Nr = 2869923 : Superseded(328).Newest = "2920193, 2937350, 2929078"
            Superseded(329).Nr = 2870007 : Superseded(329).Newest = "2993651"
            Superseded(330).Nr = 2870270 : Superseded(330).Newest = "2871997, 2973052, 2842111, 2984005, 2929078, 2937350, 2878635"
            Superseded(331).Nr = 2870467 : Superseded(331).Newest = "2889784"
            Superseded(332).Nr = 2870699 : Superseded(332).Newest = "2977629"
            Superseded(333).Nr = 2871085 : Superseded(333).Newest = "2975331"  'F6 Bleibewert
            Superseded(334).Nr = 2871286 : Superseded(334).Newest = "2907622, 2981965"
            Superseded(335).Nr = 2871343 : Superseded(335).Newest = "2876415"
            Superseded(336).Nr = 2871690 : Superseded(336).Newest = "2920189"
            Superseded(337).Nr = 2871777 : Superseded(337).Newest = "2981685"
            Superseded(338).Nr = 2873013 : Superseded(338).Newest = "2953176"
            Superseded(339).Nr = 2873617 : Superseded(339).Newest = "2911101"
            Superseded(340).Nr = 2875783 : Superseded(340).Newest = "2961072"
            Superseded(341).Nr = 2876126 : Superseded(341).Newest = "2883201"
            Superseded(342).Nr = 2876315 : Superseded(342).Newest = "2993651"  'F6 Bleibewert
            Superseded(343).Nr = 2876331 : Superseded(343).Newest = "2993651" 'F6 Bleibewert
            Superseded(344).Nr = 2876419 : Superseded(344).Newest = "2862768"
            Superseded(345).Nr = 2877237 : Superseded(345).Newest = "2981965"
            Superseded(346).Nr = 2877460 : Superseded(346).Newest = "2883201" 'F6 Bleibewert
            Superseded(347).Nr = 2878182 : Superseded(347).Newest = "2984005"
            Superseded(348).Nr = 2878211 : Superseded(348).Newest = "2984005"
            Superseded(349).Nr = 2878224 : Superseded(349).Newest = "2937350" 'F6 failed
            Superseded(350).Nr = 2878604 : Superseded(350).Newest = "2842111" 'F6 cleanup Bleibewert
            Superseded(351).Nr = 2878605 : Superseded(351).Newest = "2984005, 2842111" 'F6 cleanup Bleibewert
            Superseded(352).Nr = 2879017 : Superseded(352).Newest = "2977629"
            Superseded(353).Nr = 2879488 : Superseded(353).Newest = "2977629"
            Superseded(354).Nr = 2880289 : Superseded(354).Newest = "2987114"
            Superseded(355).Nr = 2880390 : Superseded(355).Newest = "2975331" 'F6 Bleibewert
            Superseded(356).Nr = 2881151 : Superseded(356).Newest = "2937350" 'F6 failed
            Superseded(357).Nr = 2881468 : Superseded(357).Newest = "2977303, 2901982" 'F6 Bleibewert
            Superseded(358).Nr = 2883150 : Superseded(358).Newest = "2993651"
            Superseded(359).Nr = 2883658 : Superseded(359).Newest = "2965750"
            Superseded(360).Nr = 2884550 : Superseded(360).Newest = "2975331"
            Superseded(361).Nr = 2884658 : Superseded(361).Newest = "2889784" 'F6 Bleibewert
            Superseded(362).Nr = 2884665 : Superseded(362).Newest = "2984005" 'F6 Bleibewert
            Superseded(363).Nr = 2885465 : Superseded(363).Newest = "2893986"
            Superseded(364).Nr = 2885541 : Superseded(364).Newest = "2989586" 'F6 Bleibewert
            Superseded(365).Nr = 2885557 : Superseded(365).Newest = "2917033, 2962142"
            Superseded(366).Nr = 2885668 : Superseded(366).Newest = "2889784"
            Superseded(367).Nr = 2885699 : Superseded(367).Newest = "2973544"
            Superseded(368).Nr = 2885974 : Superseded(368).Newest = "2973573"
            Superseded(369).Nr = 2885976 : Superseded(369).Newest = "2965750"
            Superseded(370).Nr = 2886439 : Superseded(370).Newest = "2987114"
            Superseded(371).Nr = 2886719 : Superseded(371).Newest = "2906875"
            Superseded(372).Nr = 2887239 : Superseded(372).Newest = "2975331"
            Superseded(373).Nr = 2887526 : Superseded(373).Newest = "2956042" ' F6 Bleibewert
            Superseded(374).Nr = 2887535 : Superseded(374).Newest = "2996851"
            Superseded(375).Nr = 2887536 : Superseded(375).Newest = "2996851"
            Superseded(376).Nr = 2887537 : Superseded(376).Newest = "2996851"
            Superseded(377).Nr = 2888505 : Superseded(377).Newest = "2977629"
            Superseded(378).Nr = 2888853 : Superseded(378).Newest = "2953176"
            Superseded(379).Nr = 2889543 : Superseded(379).Newest = "2987114"
            Superseded(380).Nr = 2889633 : Superseded(380).Newest = "2972212, 2966825"
            Superseded(381).Nr = 2889893 : Superseded(381).Newest = "2977303"
            Superseded(382).Nr = 2890882 : Superseded(382).Newest = "2981580"
            Superseded(383).Nr = 2891709 : Superseded(383).Newest = "2979265"
            Superseded(384).Nr = 2892932 : Superseded(384).Newest = "2887069"
            Superseded(385).Nr = 2893300 : Superseded(385).Newest = "2955808"
            Superseded(386).Nr = 2893301 : Superseded(386).Newest = "2973411"
            Superseded(387).Nr = 2893519 : Superseded(387).Newest = "2977174" 'F6 Bleibewert
            Superseded(388).Nr = 2893984 : Superseded(388).Newest = "2993651" 'F6 cleanup Bleibewert
            Superseded(389).Nr = 2894485 : Superseded(389).Newest = "2922827" 'F6 Bleibewert
            Superseded(390).Nr = 2894513 : Superseded(390).Newest = "2984005"
            Superseded(391).Nr = 2894850 : Superseded(391).Newest = "2977303"
            Superseded(392).Nr = 2894853 : Superseded(392).Newest = "2939153"
            Superseded(393).Nr = 2894893 : Superseded(393).Newest = "2962407"
            Superseded(394).Nr = 2896146 : Superseded(394).Newest = "2965750"
            Superseded(395).Nr = 2896328 : Superseded(395).Newest = "2954110" 'F6 Bleibewert
            Superseded(396).Nr = 2896650 : Superseded(396).Newest = "2889784" 'F6 Bleibewert
            Superseded(397).Nr = 2896660 : Superseded(397).Newest = "2897997" 'F6 Bleibewert
            Superseded(398).Nr = 2896713 : Superseded(398).Newest = "2989956"
            Superseded(399).Nr = 2897028 : Superseded(399).Newest = "2993651"
            Superseded(400).Nr = 2897097 : Superseded(400).Newest = "2889784" 'F6 Bleibewert
            Superseded(401).Nr = 2897602 : Superseded(401).Newest = "2965750"
            Superseded(402).Nr = 2898108 : Superseded(402).Newest = "2987114" 'F6 Bleibewert
            Superseded(403).Nr = 2898785 : Superseded(403).Newest = "2977629" 'F6 cleanup Bleibewert
            Superseded(404).Nr = 2898865 : Superseded(404).Newest = "2977303"
            Superseded(405).Nr = 2898866 : Superseded(405).Newest = "2972212"
            Superseded(406).Nr = 2898870 : Superseded(406).Newest = "2977303" 'F6 cleanup Bleibewert
            Superseded(407).Nr = 2899190 : Superseded(407).Newest = "2979501" 'F6 Bleibewert
            Superseded(408).Nr = 2900635 : Superseded(408).Newest = "2984005"
            Superseded(409).Nr = 2901119 : Superseded(409).Newest = "2977303"
            Superseded(410).Nr = 2901120 : Superseded(410).Newest = "2966825" 'F6 Bleibewert
            Superseded(411).Nr = 2901127 : Superseded(411).Newest = "2977303"
            Superseded(412).Nr = 2901237 : Superseded(412).Newest = "2955163"
            Superseded(413).Nr = 2901834 : Superseded(413).Newest = "2955808"
            Superseded(414).Nr = 2902014 : Superseded(414).Newest = "2922827"
            Superseded(415).Nr = 2902819 : Superseded(415).Newest = "2965750"
            Superseded(416).Nr = 2902821 : Superseded(416).Newest = "2989586" 'F6 Bleibewert
            Superseded(417).Nr = 2904100 : Superseded(417).Newest = "2973052"  'F6 Bleibewert
            Superseded(418).Nr = 2904266 : Superseded(418).Newest = "2981580"
            Superseded(419).Nr = 2904659 : Superseded(419).Newest = "2965750"
            Superseded(420).Nr = 2905249 : Superseded(420).Newest = "2922827" 'F6 Bleibewert
            Superseded(421).Nr = 2905412 : Superseded(421).Newest = "2965750"
            Superseded(422).Nr = 2905600 : Superseded(422).Newest = "2954110" 'F6 Bleibewert
            Superseded(423).Nr = 2907997 : Superseded(423).Newest = "2987114" 'F6 Bleibewert
            Superseded(424).Nr = 2908379 : Superseded(424).Newest = "2972212, 2966825, 2898845"
            Superseded(425).Nr = 2908385 : Superseded(425).Newest = "2977303, 2925383"
            Superseded(426).Nr = 2908783 : Superseded(426).Newest = "2928678"
            Superseded(427).Nr = 2909921 : Superseded(427).Newest = "2977629" 'F6 Bleibewert
            Superseded(428).Nr = 2910718 : Superseded(428).Newest = "2962407"
            Superseded(429).Nr = 2911204 : Superseded(429).Newest = "2934016"
            Superseded(430).Nr = 2913461 : Superseded(430).Newest = "2955163"
            Superseded(431).Nr = 2913695 : Superseded(431).Newest = "2973052" 'F6 Bleibewert
            Superseded(432).Nr = 2913811 : Superseded(432).Newest = "2975331"
            Superseded(433).Nr = 2913877 : Superseded(433).Newest = "2975331"
            Superseded(434).Nr = 2914152 : Superseded(434).Newest = "2917019, 2975331"
            Superseded(435).Nr = 2914743 : Superseded(435).Newest = "2990170"
            Superseded(436).Nr = 2916036 : Superseded(436).Newest = "2968741"
            Superseded(437).Nr = 2916626 : Superseded(437).Newest = "2987114" 'F6 Bleibewert
            Superseded(438).Nr = 2916860 : Superseded(438).Newest = "2990170"
            Superseded(439).Nr = 2916993 : Superseded(439).Newest = "2981965"
            Superseded(440).Nr = 2917302 : Superseded(440).Newest = "2962407" 'F6 Bleibewert
            Superseded(441).Nr = 2917499 : Superseded(441).Newest = "2973544" 'F6 Bleibewert
            Superseded(442).Nr = 2918550 : Superseded(442).Newest = "2965750" 'F6 Bleibewert
            Superseded(443).Nr = 2918614 : Superseded(443).Newest = "2977174" 'F6 Bleibewert
            Superseded(444).Nr = 2920468 : Superseded(444).Newest = "2931973"
            Superseded(445).Nr = 2921056 : Superseded(445).Newest = "2973573"
            Superseded(446).Nr = 2921629 : Superseded(446).Newest = "2937350" ' F6 Bleibewert
            Superseded(447).Nr = 2922229 : Superseded(447).Newest = "2871997, 2934016" ' F6 Bleibewert
            Superseded(448).Nr = 2922514 : Superseded(448).Newest = "2928678"
            Superseded(449).Nr = 2922717 : Superseded(449).Newest = "2981580"
            Superseded(450).Nr = 2925418 : Superseded(450).Newest = "2977629" 'F6 Bleibewert
            Superseded(451).Nr = 2925429 : Superseded(451).Newest = "2964832"
            Superseded(452).Nr = 2925981 : Superseded(452).Newest = "2928678"
            Superseded(453).Nr = 2926661 : Superseded(453).Newest = "2984005"
            Superseded(454).Nr = 2926994 : Superseded(454).Newest = "2972212, 2966825, 2898845"
            Superseded(455).Nr = 2927267 : Superseded(455).Newest = "2975331" ' F6 Bleibewert
            Superseded(456).Nr = 2927725 : Superseded(456).Newest = "2981965"
            Superseded(457).Nr = 2928120 : Superseded(457).Newest = "2962142"
            Superseded(458).Nr = 2928360 : Superseded(458).Newest = "2984005"
            Superseded(459).Nr = 2928414 : Superseded(459).Newest = "2926765"
            Superseded(460).Nr = 2928422 : Superseded(460).Newest = "2962142" 'F6 Bleibewert
            Superseded(461).Nr = 2928427 : Superseded(461).Newest = "2954031"
            Superseded(462).Nr = 2928439 : Superseded(462).Newest = "2989586" 'F6 Bleibewert
            Superseded(463).Nr = 2929094 : Superseded(463).Newest = "2985485"
            ' 2929742 is also one of the targets of the x64-only 2777166 entry appended after the
            ' fixed blocks, which links that entry to this one.
            Superseded(464).Nr = 2929742 : Superseded(464).Newest = "2975331, 2981965"
            Superseded(465).Nr = 2929825 : Superseded(465).Newest = "2987114"
            Superseded(466).Nr = 2929869 : Superseded(466).Newest = "2975331, 2929078"
            Superseded(467).Nr = 2929961 : Superseded(467).Newest = "2972280" 'F6 Bleibewert
            Superseded(468).Nr = 2930275 : Superseded(468).Newest = "2993651"
            Superseded(469).Nr = 2930287 : Superseded(469).Newest = "2928678" 'F6 Bleibewert
            Superseded(470).Nr = 2931129 : Superseded(470).Newest = "2934016" ' F6 Bleibewert
            Superseded(471).Nr = 2931367 : Superseded(471).Newest = "2977303" ' F6 cleanup Bleibewert
            Superseded(472).Nr = 2932354 : Superseded(472).Newest = "2959936" ' F6 Bleibewert
            Superseded(473).Nr = 2932648 : Superseded(473).Newest = "2985485" ' F6 Bleibewert
            Superseded(474).Nr = 2933826 : Superseded(474).Newest = "2975331"
            Superseded(475).Nr = 2934122 : Superseded(475).Newest = "2990830"
            Superseded(476).Nr = 2934249 : Superseded(476).Newest = "2934016" ' F6 Bleibewert
            Superseded(477).Nr = 2934802 : Superseded(477).Newest = "2987114"
            Superseded(478).Nr = 2935092 : Superseded(478).Newest = "2981580" ' F6 Bleibewert
            Superseded(479).Nr = 2935616 : Superseded(479).Newest = "2934016" ' F6 Bleibewert
            Superseded(480).Nr = 2935707 : Superseded(480).Newest = "2977174"
            Superseded(481).Nr = 2935773 : Superseded(481).Newest = "2937350"
            Superseded(482).Nr = 2936068 : Superseded(482).Newest = "2977629"
            Superseded(483).Nr = 2936387 : Superseded(483).Newest = "2977303" ' F6 Bleibewert
            Superseded(484).Nr = 2937044 : Superseded(484).Newest = "2975331"
            Superseded(485).Nr = 2937634 : Superseded(485).Newest = "2984005, 2937350" 'F6 Bleibewert
            Superseded(486).Nr = 2937636 : Superseded(486).Newest = "2996851"
            Superseded(487).Nr = 2937670 : Superseded(487).Newest = "2966825"
            Superseded(488).Nr = 2937675 : Superseded(488).Newest = "2977303" 'F6 Bleibewert
            Superseded(489).Nr = 2937734 : Superseded(489).Newest = "2981965, 2975331"
            Superseded(490).Nr = 2938527 : Superseded(490).Newest = "2987114"
            Superseded(491).Nr = 2939103 : Superseded(491).Newest = "2820332"
            Superseded(492).Nr = 2939576 : Superseded(492).Newest = "2968741"
            Superseded(493).Nr = 2942844 : Superseded(493).Newest = "2987114" 'F6 Bleibewert
            Superseded(494).Nr = 2952379 : Superseded(494).Newest = "2975331"
            Superseded(495).Nr = 2953522 : Superseded(495).Newest = "2977629"
            Superseded(496).Nr = 2955247 : Superseded(496).Newest = "2965750"
            Superseded(497).Nr = 2956037 : Superseded(497).Newest = "2988948"
            Superseded(498).Nr = 2957026 : Superseded(498).Newest = "2973544"
            Superseded(499).Nr = 2957151 : Superseded(499).Newest = "2987114" 'F6 Bleibewert
            Superseded(500).Nr = 2957189 : Superseded(500).Newest = "2965750" 'F6 Bleibewert
            Superseded(501).Nr = 2957560 : Superseded(501).Newest = "2955163"
            Superseded(502).Nr = 2957619 : Superseded(502).Newest = "2989956" 'F6 Bleibewert
            Superseded(503).Nr = 2957689 : Superseded(503).Newest = "2977629" 'F6 Bleibewert
            Superseded(504).Nr = 2958997 : Superseded(504).Newest = "2984005" 'F6 cleanup Bleibewert
            Superseded(505).Nr = 2961042 : Superseded(505).Newest = "2975331"
            Superseded(506).Nr = 2961887 : Superseded(506).Newest = "2987114"
            Superseded(507).Nr = 2962872 : Superseded(507).Newest = "2977629"
            Superseded(508).Nr = 2964090 : Superseded(508).Newest = "2962407"
            Superseded(509).Nr = 2964358 : Superseded(509).Newest = "2977629"
            Superseded(510).Nr = 2964429 : Superseded(510).Newest = "2975331"  'F6 Bleibewert
            Superseded(511).Nr = 2964442 : Superseded(511).Newest = "2962407"
            Superseded(512).Nr = 2964736 : Superseded(512).Newest = "2993651"
            Superseded(513).Nr = 2965350 : Superseded(513).Newest = "2975331" ' F6 cleanup 1/3 Bleibewert
            Superseded(514).Nr = 2965351 : Superseded(514).Newest = "2975331" ' F6 cleanup 2/3 Bleibewert
            Superseded(515).Nr = 2965702 : Superseded(515).Newest = "2967916"
            Superseded(516).Nr = 2965788 : Superseded(516).Newest = "2981330"
            Superseded(517).Nr = 2966072 : Superseded(517).Newest = "2987114" ' F6 cleanup Bleibewert
            Superseded(518).Nr = 2966780 : Superseded(518).Newest = "2972212"
            Superseded(519).Nr = 2967077 : Superseded(519).Newest = "2975331" 'F6 Bleibewert
            Superseded(520).Nr = 2972024 : Superseded(520).Newest = "2990830" 'F6 Bleibewert
            Superseded(521).Nr = 2973055 : Superseded(521).Newest = "2984005" 'F6 cleanup Bleibewert
            Superseded(522).Nr = 2974008 : Superseded(522).Newest = "2987114" 'F6 cleanup Bleibewert
            Superseded(523).Nr = 2974325 : Superseded(523).Newest = "2975331" 'F6 Bleibewert
            Superseded(524).Nr = 2975076 : Superseded(524).Newest = "2975331" 'F6 Bleibewert
            Superseded(525).Nr = 2976627 : Superseded(525).Newest = "2977629" 'F6 Bleibewert
            Superseded(526).Nr = 2976884 : Superseded(526).Newest = "2975331" 'F6 Bleibewert
            Superseded(527).Nr = 2976897 : Superseded(527).Newest = "2979265"
            Superseded(528).Nr = 2977766 : Superseded(528).Newest = "2977303" 'F6 Bleibewert
            Superseded(529).Nr = 2978366 : Superseded(529).Newest = "2981965" 'F6 Bleibewert
            Superseded(530).Nr = 2978668 : Superseded(530).Newest = "2975331" 'F6 Bleibewert
            Superseded(531).Nr = 2980293 : Superseded(531).Newest = "2990170" 'Auswahlbereich
            Superseded(532).Nr = 2980345 : Superseded(532).Newest = "2984005" 'F6 Bleibewert
            Superseded(533).Nr = 2980749 : Superseded(533).Newest = "2984005" 'F6 Bleibewert
            Superseded(534).Nr = 2980751 : Superseded(534).Newest = "2984005" 'F6 Bleibewert
            Superseded(535).Nr = 2982431 : Superseded(535).Newest = "2993651" 'F6 Bleibewert
            Superseded(536).Nr = 2982791 : Superseded(536).Newest = "2993651" 'F6 Bleibewert
            Superseded(537).Nr = 2982794 : Superseded(537).Newest = "2987114" 'F6 Bleibewert
            Superseded(538).Nr = 2987843 : Superseded(538).Newest = "2989956" 'F6 Bleibewert
            Superseded(539).Nr = 2989540 : Superseded(539).Newest = "2996851"
            ' Last entry of this block; its index, 540, must equal the count assigned just below.
            Superseded(540).Nr = 2991509 : Superseded(540).Newest = "2977629" 'F6 Bleibewert

            ' The count must equal the highest index written above. The conditional appends
            ' continue from here with AnzSuperseded += 1, so the first of them goes into slot 541.
            AnzSuperseded = 540

        Else 'W8.1 ARM

            ' ARM block with the same layout but only 30 entries. None of its values use a
            ' combined architecture token, so the later resolution loop leaves them untouched.
            Superseded(1).Nr = 2724637 : Superseded(1).Newest = "2734786" ' F6 Bleibewert
            ' Eight targets. The later entries 2741530, 2746662 and 2753612 repeat this list with
            ' extra numbers, each kept as its own full text.
            Superseded(2).Nr = 2740548 : Superseded(2).Newest = "2756872, 2778150, 2787118, 2770041, 2769287, 2765325, 2761972, 2761094" 'F6 Bleibewert
            Superseded(3).Nr = 2741530 : Superseded(3).Newest = "2756872, 2778150, 2771821, 2787118, 2770041, 2792463, 2769287, 2765325, 2761972, 2761094" 'F6 Bleibewert
            Superseded(4).Nr = 2742329 : Superseded(4).Newest = "2756872" 'F6 Bleibewert
            Superseded(5).Nr = 2743798 : Superseded(5).Newest = "2756872, 2761094" 'F6 Bleibewert
            Superseded(6).Nr = 2743862 : Superseded(6).Newest = "2756872" 'F6 Bleibewert
            Superseded(7).Nr = 2744942 : Superseded(7).Newest = "2761094" 'F6 Bleibewert
            ' Eleven targets, identical character for character to the list given for 2753612
            ' further down in this block.
            Superseded(8).Nr = 2746662 : Superseded(8).Newest = "2756872, 2778150, 2771821, 2787118, 2770041, 2792463, 2769287, 2765325, 2764506, 2761972, 2761094" 'F6 Bleibewert
            Superseded(9).Nr = 2748646 : Superseded(9).Newest = "2756872" 'F6 Bleibewert

            'W8PE
            Superseded(10).Nr = 2748762 : Superseded(10).Newest = "2756872" 'vorsicht, keine andere Nummer, andere ab MS updater installation
            Superseded(11).Nr = 2750945 : Superseded(11).Newest = "2778150, 2756872" 'vorsicht, keine andere Nummer, andere ab MS updater installation
            Superseded(12).Nr = 2751148 : Superseded(12).Newest = "2778150, 2756872, 2771821" 'vorsicht, keine andere Nummer, andere ab MS updater installation

            'W2012
            Superseded(13).Nr = 2753612 : Superseded(13).Newest = "2756872, 2778150, 2771821, 2787118, 2770041, 2792463, 2769287, 2765325, 2764506, 2761972, 2761094" 'F6 Bleibewert
            Superseded(14).Nr = 2753614 : Superseded(14).Newest = "2756872" 'F6 Bleibewert

            'W7 update / upgrade nach absturz
            Superseded(15).Nr = 2753615 : Superseded(15).Newest = "2756872" 'F6 Bleibewert
            Superseded(16).Nr = 2753676 : Superseded(16).Newest = "2756872, 2778150, 2769287" 'F6 Bleibewert
            Superseded(17).Nr = 2755076 : Superseded(17).Newest = "2756872" 'F6 Bleibewert
            Superseded(18).Nr = 2755399 : Superseded(18).Newest = "2770041" 'F6 Bleibewert

            'W8EX update / upgrade nach absturz
            Superseded(19).Nr = 2755855 : Superseded(19).Newest = "2756872, 2761094" 'F6 Bleibewert
            Superseded(20).Nr = 2756472 : Superseded(20).Newest = "2756872"
            ' The same Nr appears in the other block with target 2863725; only the value from the
            ' block that runs is present after the call.
            Superseded(21).Nr = 2756474 : Superseded(21).Newest = "2756872"
            Superseded(22).Nr = 2756559 : Superseded(22).Newest = "2756872, 2765325" 'F6 Bleibewert
            Superseded(23).Nr = 2756595 : Superseded(23).Newest = "2792463"
            Superseded(24).Nr = 2758306 : Superseded(24).Newest = "2756872" 'F6 cleanup Bleibewert
            Superseded(25).Nr = 2758307 : Superseded(25).Newest = "2756872" 'F6 cleanup Bleibewert
            Superseded(26).Nr = 2761968 : Superseded(26).Newest = "2778150"
            ' 2764954 maps to 2792463 here but to 2862768 in the other block.
            Superseded(27).Nr = 2764954 : Superseded(27).Newest = "2792463" 'F6 Bleibewert
            ' Out of Nr order: 2758994 is smaller than 2764954 and 2761968 just before it. The
            ' sort at the end moves it ahead of both, so positions in this block carry no meaning
            ' after the call.
            Superseded(28).Nr = 2758994 : Superseded(28).Newest = "2770041" 'F6 cleanup Bleibewert
            Superseded(29).Nr = 2769615 : Superseded(29).Newest = "2792463" 'F6 Bleibewert
            ' Target 2787118 here, while the other block gives 2771744 the target 2977174.
            Superseded(30).Nr = 2771744 : Superseded(30).Newest = "2787118" 'F6 cleanup 2/2 Bleibewert

            ' Count for the ARM block; the conditional appends that follow start at slot 31.
            AnzSuperseded = 30
        End If

        ' The appends below run whichever fixed block was used. Each first bumps AnzSuperseded and
        ' then writes the new last slot, so an entry's index before sorting depends on how many
        ' earlier flags were True.
        If Foundation_is_x64 = True Then
            'W81_x64
            AnzSuperseded += 1
            ' 2891347 and the client-only 2887281 below both target 2975331, a target that many Nr
            ' values in the non-ARM block also use.
            Superseded(AnzSuperseded).Nr = 2891347 : Superseded(AnzSuperseded).Newest = "2975331" 'F6 Bleibewert
            ' Requires both x64 and client; an x86 or ARM client gets only the unconditional
            ' client entry that follows.
            If Foundation_is_Client Then
                AnzSuperseded += 1
                Superseded(AnzSuperseded).Nr = 2887281 : Superseded(AnzSuperseded).Newest = "2975331" 'F6 Bleibewert
            End If
        End If

        ' Checked independently of architecture, so a client on x86 or ARM also gets this entry.
        ' Its four targets are also targets of many Nr values in the non-ARM block.
        If Foundation_is_Client Then 'W81
            AnzSuperseded += 1
            Superseded(AnzSuperseded).Nr = 2911101 : Superseded(AnzSuperseded).Newest = "2934016, 2965750, 2984005, 2990170" 'F6 Bleibewert (damit MSE immer dabei ist!)
        End If

        ' Exactly one side runs: x64 appends two entries, and any system where Foundation_is_x64
        ' is False, ARM included, takes the Else side and appends one.
        If Foundation_is_x64 = True Then 'W81_x64
            AnzSuperseded += 1
            ' The first target, 2901012, is the same number the combined token resolves to on x64.
            ' 2777166 itself becomes an Nr only in this x64 branch.
            Superseded(AnzSuperseded).Nr = 2777166 : Superseded(AnzSuperseded).Newest = "2901012, 2977629, 2929742" 'vorsicht: immer inkl. (alle userinfos sind eincodiert)
            AnzSuperseded += 1
            ' On x86, 2908415 occurs only as the target of 2861935 in the Else branch; on x64 it
            ' gets an entry of its own here.
            Superseded(AnzSuperseded).Nr = 2908415 : Superseded(AnzSuperseded).Newest = "2878635"
        Else 'W81_x86
            AnzSuperseded += 1
            ' Its Nr, 2861935, is also inside the Newest list of 2823956, so on x86 that entry
            ' leads here, and from here on to 2908415.
            Superseded(AnzSuperseded).Nr = 2861935 : Superseded(AnzSuperseded).Newest = "2908415" 'F6 potential cleanup Bleibewert
        End If

        ' Added only when Foundation_is_Cluster_Server_Possible is False; otherwise this Nr has no
        ' entry at all in the table.
        If Foundation_is_Cluster_Server_Possible = False Then 'ClusterServer Rollup Update
            AnzSuperseded += 1
            Superseded(AnzSuperseded).Nr = 2859546 : Superseded(AnzSuperseded).Newest = "2984005" 'F6
        End If

        ' Both conditions must hold, so a server, or a system with RSAT_is_installed True, skips
        ' this entry. And evaluates both operands, which has no side effect with plain Boolean
        ' flags.
        If Foundation_is_Server = False And RSAT_is_installed = False Then
            AnzSuperseded += 1
            Superseded(AnzSuperseded).Nr = 2838664 : Superseded(AnzSuperseded).Newest = "2894464"
        End If

        ' First of 22 unconditional entries sharing the same three targets. Before sorting they
        ' are always last, so their slots depend on the conditional appends. Example: x86, not
        ' client, cluster possible, server puts 2861935 in slot 541 and these in 542 to 563. x64
        ' client, no cluster, not server, no RSAT fills 541 to 547 first and these in 548 to 569.
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884005 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884006 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884011 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884013 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884014 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884017 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884018 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884024 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884025 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884026 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884027 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884028 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884029 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884031 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884032 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884033 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884034 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884035 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884036 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884037 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        Superseded(AnzSuperseded).Nr = 2884038 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6
        AnzSuperseded += 1
        ' Last append. After it, AnzSuperseded on the non-ARM path lies between 563 and 569,
        ' depending on the flags.
        Superseded(AnzSuperseded).Nr = 2884039 : Superseded(AnzSuperseded).Newest = "2901963, 2977303, 2901982" 'F6

        'selektieren 77166 oder 2901012
        For W As Integer = 1 To AnzSuperseded
            ' The loop runs after every append, so the token is resolved wherever it sits.
            ' String.Contains and Replace compare ordinally and case-sensitively, so only an exact
            ' match with the single space and lowercase x is rewritten.
            If Superseded(W).Newest.Contains("2777166x86 2901012x64") = True Then
                ' x64 is tested first. If both flags were True, the x86 Replace that follows would
                ' find no token left and change nothing, so the x64 number wins.
                If Foundation_is_x64 Then
                    Superseded(W).Newest = Superseded(W).Newest.Replace("2777166x86 2901012x64", "2901012")
                End If
                ' If neither architecture flag is True, both branches are skipped and the entry
                ' keeps the raw combined text.
                If Foundation_is_x86 Then
                    Superseded(W).Newest = Superseded(W).Newest.Replace("2777166x86 2901012x64", "2777166")
                End If
            End If
            ' The same two-way rewrite for a second combined token, 2855336 on x86 and 2923392 on
            ' x64. It is checked separately from the first, so a single Newest value carrying both
            ' tokens would have both resolved.
            If Superseded(W).Newest.Contains("2855336x86 2923392x64") = True Then
                If Foundation_is_x64 Then
                    Superseded(W).Newest = Superseded(W).Newest.Replace("2855336x86 2923392x64", "2923392")
                End If
                If Foundation_is_x86 Then
                    Superseded(W).Newest = Superseded(W).Newest.Replace("2855336x86 2923392x64", "2855336")
                End If
            End If
        Next

        'Sortierung
        Dim dArray(AnzSuperseded - 1) As Long
        ' dArray holds the sort keys (each Nr widened to Long) and dArray2 the original 1-based
        ' slot of each. Both have AnzSuperseded elements, indices 0 to AnzSuperseded - 1.
        Dim dArray2(AnzSuperseded - 1) As Long
        ' Staging array with an unused slot 0, so its indices line up with Superseded. Writing the
        ' sorted order straight into Superseded would overwrite slots whose old content is still
        ' to be read.
        Dim SuperSorted(AnzSuperseded) As Super

        ' Shifts by one: key W comes from slot W + 1, and dArray2(W) records that slot number so
        ' the entry can be found again after sorting.
        For W As Integer = 0 To AnzSuperseded - 1
            dArray(W) = Superseded(W + 1).Nr
            dArray2(W) = W + 1
        Next W
        ' Array.Sort(keys, items) sorts dArray ascending and moves dArray2 in step, so dArray2
        ' becomes the list of original slots in Nr order. On ARM, slots 24 to 30 come out as 24,
        ' 25, 28, 26, 27, 29, 30, because 2758994 in slot 28 is below 2761968 and 2764954.
        ' Array.Sort is not stable, so entries with equal Nr would come out in no guaranteed
        ' order.
        Array.Sort(dArray, dArray2)
        For W As Integer = 1 To AnzSuperseded
            ' CInt converts the saved slot number from Long to the Integer used for indexing. The
            ' values never exceed AnzSuperseded, so the conversion cannot overflow.
            SuperSorted(W) = Superseded(CInt(dArray2(W - 1)))
        Next W
        For W As Integer = 1 To AnzSuperseded
            ' Copies the ordered entries back over slots 1 to AnzSuperseded; slot 0 and any slots
            ' above the count keep whatever they held before.
            Superseded(W) = SuperSorted(W)
        Next W
    End Sub
End Module
