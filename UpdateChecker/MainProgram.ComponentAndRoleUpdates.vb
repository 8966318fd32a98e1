' Fills module-level arrays with fixed lists of numeric update identifiers, one list per component
' or role, each paired with a count variable. Every Get_ routine resets its count to 0, writes 1
' into index 0, and then appends entries. Each append bumps the count before writing, so the count
' always equals both the number of real entries and the last used index. All routines except the
' one filling Other_Addition_Updates then sort only slots 1 to count, leaving index 0 untouched.
' Some lists depend on the edition name and the Foundation_is_ flags, and the DVD prohibition list
' rebuilds the SUA and NFS lists and merges them in.
Partial Module MainProgram

    ''' <summary>
    ''' Ends with NumberOfIE10_updates at 28, holding entries in slots 1 to 28 of IE10_Updates.
    ''' </summary>
    Public Sub Get_IE10_Updates()
        NumberOfIE10_updates = 0
        ' Index 0 is written while the count is still 0. Every later pair of lines increments
        ' first and assigns second, so slot 0 is never overwritten.
        IE10_Updates(NumberOfIE10_updates) = 1
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2740448
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2761465
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2774195
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2792100
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2797052
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2809289
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2817183
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2829530
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2838727
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2846071
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2846774
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2862772
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2879488
        NumberOfIE10_updates += 1
        ' 2870699 is entered after the larger 2879488, so the list is out of order until the sort
        ' below runs.
        IE10_Updates(NumberOfIE10_updates) = 2870699
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2879017
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2888505
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2898785
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2909210
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2909921
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2925418
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2936068
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2953522
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2957689
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2962872
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2964358
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2976627
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2977629
        NumberOfIE10_updates += 1
        IE10_Updates(NumberOfIE10_updates) = 2991509
        ' Array.Sort(array, index, length) sorts length elements starting at index. Passing 1 and
        ' the count therefore sorts exactly slots 1 to 28 and never moves the value in slot 0.
        Array.Sort(IE10_Updates, 1, NumberOfIE10_updates)
    End Sub

    Public Sub Get_IE11_Updates()
        NumberOfIE11_updates = 0
        ' No entries follow, so the count stays 0 and the sort gets a length of 0, which leaves
        ' the array unchanged; callers see an empty list with only slot 0 set.
        IE11_Updates(NumberOfIE11_updates) = 1
        ' I don't know IE11 updates. So make dummy data
        Array.Sort(IE11_Updates, 1, NumberOfIE11_updates)
    End Sub

    ''' <summary>
    ''' Holds 26 entries for an Enterprise edition name and 27 otherwise. The count is forced to 0
    ''' when the server or PE flag is set.
    ''' </summary>
    Public Sub Get_RSAT_Updates()
        NumberOfRSAT_updates = 0
        RSAT_Updates(NumberOfRSAT_updates) = 1
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2693643
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2783122
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2782558
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2788525
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2795993
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2795997
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2796394
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2803748
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2819484
        NumberOfRSAT_updates += 1
        ' 2769588 is smaller than several entries before it, so after sorting it lands in slot 2,
        ' just after 2693643.
        RSAT_Updates(NumberOfRSAT_updates) = 2769588
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2833586
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2836232
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2844033
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2855919
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2849027
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2871438
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2876126
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2838664
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2928422
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2928427
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2919393
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2928120
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2938066
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2954031
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2962142
        NumberOfRSAT_updates += 1
        RSAT_Updates(NumberOfRSAT_updates) = 2966797
        ' String.Contains with a string argument is an ordinal, case-sensitive match. A name
        ' containing only "enterprise" in lower case would therefore still get the extra entry.
        If InputEditionName.Contains("Enterprise") = False Then
            NumberOfRSAT_updates += 1
            RSAT_Updates(NumberOfRSAT_updates) = 2862077
        End If
        ' The count is zeroed after the array is filled, so the values stay in the array, but the
        ' sort gets a length of 0 and anything bounded by the count treats the list as empty.
        ' Because Or evaluates both flags, either one alone is enough.
        If Foundation_is_Server = True Or Foundation_is_PE = True Then NumberOfRSAT_updates = 0
        Array.Sort(RSAT_Updates, 1, NumberOfRSAT_updates)
    End Sub

    ''' <summary>
    ''' Builds six entries in slots 1 to 6, or an empty list when the server flag is set.
    ''' </summary>
    Public Sub Get_ADLDS_Updates()
        NumberOfADLDS_updates = 0
        ADLDS_Updates(NumberOfADLDS_updates) = 1
        NumberOfADLDS_updates += 1
        ADLDS_Updates(NumberOfADLDS_updates) = 2772930
        NumberOfADLDS_updates += 1
        ADLDS_Updates(NumberOfADLDS_updates) = 2800945
        NumberOfADLDS_updates += 1
        ADLDS_Updates(NumberOfADLDS_updates) = 2853587
        NumberOfADLDS_updates += 1
        ADLDS_Updates(NumberOfADLDS_updates) = 2862304
        NumberOfADLDS_updates += 1
        ADLDS_Updates(NumberOfADLDS_updates) = 2862304
        NumberOfADLDS_updates += 1
        ADLDS_Updates(NumberOfADLDS_updates) = 2975076
        ' Only Foundation_is_Server is checked here. Foundation_is_PE, which also empties the RSAT
        ' list, has no effect on this one.
        If Foundation_is_Server = True Then NumberOfADLDS_updates = 0
        Array.Sort(ADLDS_Updates, 1, NumberOfADLDS_updates)
    End Sub

    Public Sub Get_WIF_Updates()
        NumberOfWIF_updates = 0
        ' Writing to literal index 0 has the same effect as indexing with the count, because the
        ' count was just set to 0.
        WIF_Updates(0) = 1
        ' My PC is not Foundation. So I don't know Foundation Update. So make dummy data.
        Array.Sort(WIF_Updates, 1, NumberOfWIF_updates)
    End Sub

    Public Sub Get_WUA_Updates()
        NumberOfWUA_updates = 0
        ' As with the WIF list, only slot 0 is set, and the zero-length sort does nothing.
        WUA_Updates(0) = 1
        ' My PC is not Server. So I don't know Windows Update Agent. So make dummy data.
        Array.Sort(WUA_Updates, 1, NumberOfWUA_updates)
    End Sub

    ''' <summary>
    ''' Fills records with a kb number and a name instead of bare numbers, and ends with a count of
    ''' 10. No sort runs, so the entries keep the order written here and each kb stays beside its
    ''' own name.
    ''' </summary>
    Public Sub Get_Other_Addition_Updates()
        NumberOfOther_Addition_updates = 0
        ' Only kb is set on slot 0; its name keeps whatever value the record already held.
        Other_Addition_Updates(NumberOfOther_Addition_updates).kb = 1
        NumberOfOther_Addition_updates += 1
        Other_Addition_Updates(NumberOfOther_Addition_updates).kb = 976002
        ' Names are not unique. CameraCodec is assigned to five different kb values and
        ' LockdownManager to two, so a lookup by name can match several entries.
        Other_Addition_Updates(NumberOfOther_Addition_updates).name = BrowserChoice
        NumberOfOther_Addition_updates += 1
        Other_Addition_Updates(NumberOfOther_Addition_updates).kb = 2712101
        Other_Addition_Updates(NumberOfOther_Addition_updates).name = CameraCodec
        NumberOfOther_Addition_updates += 1
        Other_Addition_Updates(NumberOfOther_Addition_updates).kb = 917607
        Other_Addition_Updates(NumberOfOther_Addition_updates).name = WinHelp
        NumberOfOther_Addition_updates += 1
        Other_Addition_Updates(NumberOfOther_Addition_updates).kb = 2836187
        Other_Addition_Updates(NumberOfOther_Addition_updates).name = CameraCodec
        NumberOfOther_Addition_updates += 1
        Other_Addition_Updates(NumberOfOther_Addition_updates).kb = 2859541
        Other_Addition_Updates(NumberOfOther_Addition_updates).name = CameraCodec
        NumberOfOther_Addition_updates += 1
        Other_Addition_Updates(NumberOfOther_Addition_updates).kb = 2899190
        Other_Addition_Updates(NumberOfOther_Addition_updates).name = CameraCodec
        NumberOfOther_Addition_updates += 1
        Other_Addition_Updates(NumberOfOther_Addition_updates).kb = 2790621
        Other_Addition_Updates(NumberOfOther_Addition_updates).name = EssConnector
        NumberOfOther_Addition_updates += 1
        Other_Addition_Updates(NumberOfOther_Addition_updates).kb = 2932354
        Other_Addition_Updates(NumberOfOther_Addition_updates).name = LockdownManager
        NumberOfOther_Addition_updates += 1
        Other_Addition_Updates(NumberOfOther_Addition_updates).kb = 2959936
        Other_Addition_Updates(NumberOfOther_Addition_updates).name = LockdownManager
        NumberOfOther_Addition_updates += 1
        Other_Addition_Updates(NumberOfOther_Addition_updates).kb = 2979501
        Other_Addition_Updates(NumberOfOther_Addition_updates).name = CameraCodec
    End Sub

    ''' <summary>
    ''' Ends with 10 entries in slots 1 to 10 of Cluster_Updates.
    ''' </summary>
    Public Sub Get_Cluster_Updates()
        NumberOfCluster_updates = 0
        Cluster_Updates(0) = 1
        NumberOfCluster_updates += 1
        Cluster_Updates(NumberOfCluster_updates) = 2836402
        NumberOfCluster_updates += 1
        Cluster_Updates(NumberOfCluster_updates) = 2854082
        NumberOfCluster_updates += 1
        Cluster_Updates(NumberOfCluster_updates) = 2859546
        NumberOfCluster_updates += 1
        Cluster_Updates(NumberOfCluster_updates) = 2878224
        NumberOfCluster_updates += 1
        ' 2779069 is the smallest value in this list although it is entered fifth, so after the
        ' sort it sits in slot 1.
        Cluster_Updates(NumberOfCluster_updates) = 2779069
        NumberOfCluster_updates += 1
        Cluster_Updates(NumberOfCluster_updates) = 2881151
        NumberOfCluster_updates += 1
        Cluster_Updates(NumberOfCluster_updates) = 2929078
        NumberOfCluster_updates += 1
        Cluster_Updates(NumberOfCluster_updates) = 2935616
        NumberOfCluster_updates += 1
        Cluster_Updates(NumberOfCluster_updates) = 2935773
        NumberOfCluster_updates += 1
        Cluster_Updates(NumberOfCluster_updates) = 2976884
        Array.Sort(Cluster_Updates, 1, NumberOfCluster_updates)
    End Sub

    Public Sub Get_MediaServer_Updates()
        NumberOfMediaServer_updates = 0
        ' Only slot 0 is set. With a count of 0 the sort is a no-op, and the list is empty.
        MediaServer_Updates(0) = 1
        Array.Sort(MediaServer_Updates, 1, NumberOfMediaServer_updates)
    End Sub

    Public Sub Get_remoteFx_Updates()
        NumberOfremoteFX_updates = 0
        ' Same empty shape as the media server list: slot 0 holds 1 and the count is 0.
        remoteFX_Updates(0) = 1
        Array.Sort(remoteFX_Updates, 1, NumberOfremoteFX_updates)
    End Sub

    Public Sub Get_wmp_Network_sharing_Updates()
        NumberOfwmp_Network_sharing_updates = 0
        ' One entry follows, so the count ends at 1 and the sort covers a single element, leaving
        ' it as is.
        wmp_Network_sharing_Updates(NumberOfwmp_Network_sharing_updates) = 1
        NumberOfwmp_Network_sharing_updates += 1
        wmp_Network_sharing_Updates(NumberOfwmp_Network_sharing_updates) = 2746119
        Array.Sort(wmp_Network_sharing_Updates, 1, NumberOfwmp_Network_sharing_updates)
    End Sub

    ''' <summary>
    ''' Ends with 22 entries. Several are out of order, for example 2776366 after 2823956 and
    ''' 2901237 after 2905249, so the closing sort is what puts them in ascending order.
    ''' </summary>
    Public Sub Get_HyperV_Updates()
        NumberOfHyperV_updates = 0
        HyperV_Updates(NumberOfHyperV_updates) = 1
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2770440
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2785638
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2823643
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2823956
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2776366
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2844296
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2840681
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2861168
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2861935
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2885465
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2885541
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2893986
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2894032
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2894485
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2902014
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2902821
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2905249
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2901237
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2913461
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2922827
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2928439
        NumberOfHyperV_updates += 1
        HyperV_Updates(NumberOfHyperV_updates) = 2989586
        Array.Sort(HyperV_Updates, 1, NumberOfHyperV_updates)
    End Sub

    ''' <summary>
    ''' Ends with 13 entries. After sorting, slot 1 holds 2708585, which is entered fifth, and slot
    ''' 13 holds 2953176.
    ''' </summary>
    Public Sub Get_IIS_Updates()
        NumberOfIIS_updates = 0
        IIS_Updates(NumberOfIIS_updates) = 1
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2763973
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2714823
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2771753
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2771770
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2708585
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2829173
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2870719
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2879488
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2873013
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2870705
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2897066
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2917011
        NumberOfIIS_updates += 1
        IIS_Updates(NumberOfIIS_updates) = 2953176
        Array.Sort(IIS_Updates, 1, NumberOfIIS_updates)
    End Sub

    ''' <summary>
    ''' Starts with seven fixed entries. On client foundations it appends the SUA and NFS lists
    ''' before sorting the combined range.
    ''' </summary>
    Public Sub Get_DVD_Prohibition_Updates()
        Number_Of_DVD_Prohibition_updates = 0
        DVD_Prohibition_updates(Number_Of_DVD_Prohibition_updates) = 1
        Number_Of_DVD_Prohibition_updates += 1
        DVD_Prohibition_updates(Number_Of_DVD_Prohibition_updates) = 2770816
        Number_Of_DVD_Prohibition_updates += 1
        DVD_Prohibition_updates(Number_Of_DVD_Prohibition_updates) = 2771431
        Number_Of_DVD_Prohibition_updates += 1
        DVD_Prohibition_updates(Number_Of_DVD_Prohibition_updates) = 2780342
        Number_Of_DVD_Prohibition_updates += 1
        DVD_Prohibition_updates(Number_Of_DVD_Prohibition_updates) = 2821895
        Number_Of_DVD_Prohibition_updates += 1
        DVD_Prohibition_updates(Number_Of_DVD_Prohibition_updates) = 2853772
        Number_Of_DVD_Prohibition_updates += 1
        DVD_Prohibition_updates(Number_Of_DVD_Prohibition_updates) = 2871777
        Number_Of_DVD_Prohibition_updates += 1
        DVD_Prohibition_updates(Number_Of_DVD_Prohibition_updates) = 2981685
        ' The merge happens only under Foundation_is_Client; otherwise the list keeps its seven
        ' fixed entries.
        If Foundation_is_Client = True Then
            ' Get_SUA_Updates resets and rebuilds SUA_Updates and its count. Calling this routine
            ' therefore also overwrites those shared values as a side effect.
            Get_SUA_Updates()
            ' The loop starts at 1 so that SUA's slot-0 value is not copied. With five SUA entries
            ' the count goes from 7 to 12.
            For kari As Integer = 1 To NumberOfSUA_updates
                Number_Of_DVD_Prohibition_updates += 1
                DVD_Prohibition_updates(Number_Of_DVD_Prohibition_updates) = SUA_Updates(kari)
            Next
            ' The NFS list is rebuilt the same way and its slots 1 to NumberOfNFS_updates are
            ' appended after the SUA entries, raising the count by that number.
            Get_NFS_Updates()
            For kari As Integer = 1 To NumberOfNFS_updates
                Number_Of_DVD_Prohibition_updates += 1
                DVD_Prohibition_updates(Number_Of_DVD_Prohibition_updates) = NFS_Updates(kari)
            Next
        End If
        ' One sort over the merged range orders the fixed, SUA and NFS entries together. Any value
        ' present in more than one source list stays as repeated entries.
        Array.Sort(DVD_Prohibition_updates, 1, Number_Of_DVD_Prohibition_updates)
    End Sub

    ''' <summary>
    ''' Ends with five entries that are already ascending, so the sort leaves them unchanged.
    ''' Get_DVD_Prohibition_Updates calls this routine to merge them.
    ''' </summary>
    Public Sub Get_SUA_Updates()
        NumberOfSUA_updates = 0
        SUA_Updates(NumberOfSUA_updates) = 1
        NumberOfSUA_updates += 1
        SUA_Updates(NumberOfSUA_updates) = 2675614
        NumberOfSUA_updates += 1
        SUA_Updates(NumberOfSUA_updates) = 2786401
        NumberOfSUA_updates += 1
        SUA_Updates(NumberOfSUA_updates) = 2934122
        NumberOfSUA_updates += 1
        SUA_Updates(NumberOfSUA_updates) = 2972024
        NumberOfSUA_updates += 1
        SUA_Updates(NumberOfSUA_updates) = 2990830
        Array.Sort(SUA_Updates, 1, NumberOfSUA_updates)
    End Sub
End Module
