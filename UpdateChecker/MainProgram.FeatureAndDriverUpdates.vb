' Fills a set of module-level number lists, one per Get_ sub, each paired with a counter variable
' that ends holding how many entries were added. Every sub follows the same shape: it zeroes its
' counter, puts 1 in slot 0, then repeatedly increments the counter and writes the next number at
' the new index, so real data occupies indices 1 through the counter. All but Get_BPA_Updates then
' sort just that range ascending with Array.Sort, leaving slot 0 untouched; Get_Embedded_Updates
' sorts only when it adds an entry. The subs share no state with each other, but the embedded list
' depends on Foundation_is_Embedded being set before it runs.
Imports System.Net.NetworkInformation
Imports System.IO

Partial Module MainProgram


    ''' <summary>
    ''' Rebuilds the list from scratch on every call. Because the counter is reset first, a second
    ''' call overwrites indices 1 to 41 with the same values rather than appending. NET35_Updates
    ''' needs at least 42 slots (0 to 41), or the last assignment raises IndexOutOfRangeException.
    ''' </summary>
    Public Sub Get_NET35_Updates()
        NumberOfNET35_updates = 0
        ' Slot 0 gets 1 while the counter is still 0, so it is never counted or sorted; the
        ' counter therefore ends equal to the number of real entries, not to the array length
        ' used.
        NET35_Updates(NumberOfNET35_updates) = 1
        ' The colon joins two statements on one line, and the increment runs first, so the first
        ' real entry lands at index 1 and the counter reads 1 after this line. Keeping that order
        ' on every line is what keeps index and count in step.
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2784154
        ' Entries are not added in numeric order: 2729462 is written after 2784154, which is why
        ' the closing sort is needed.
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2729462
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2736693
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2742616
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2756923
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2769166
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2784155
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2784156
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2803760
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2803756
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2789650
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2829263
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2829538
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2804584
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2836946
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2836947
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2848805
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2844289
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2840633
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2833959
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2832418
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2856677
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2862069
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2861194
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2861704
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2863243
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2889633
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2894851
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2908379
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2898866
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2901120
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2926994
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2898845
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2931357
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2937670
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2966780
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2966825
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2966827
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2972212
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2973113
        ' Last of 41 entries, so the counter now reads 41 and the filled range is indices 1 to 41.
        NumberOfNET35_updates = NumberOfNET35_updates + 1 : NET35_Updates(NumberOfNET35_updates) = 2977296

        ' Array.Sort with a start index and a length sorts only indices 1 to 41, so slot 0 keeps
        ' its 1. Traced: 2729462, added second, moves to index 1, and 2977296 moves to index 41.
        ' Starting at 0 with the same length would sort indices 0 to 40 and leave index 41 out of
        ' the sorted range.
        Array.Sort(NET35_Updates, 1, NumberOfNET35_updates)
    End Sub

    ''' <summary>
    ''' Same build pattern with six entries, ending with NumberOfGroupP_updates at 6, so
    ''' GroupP_Updates needs at least seven slots.
    ''' </summary>
    Public Sub Get_GroupP_Updates()
        NumberOfGroupP_updates = 0
        GroupP_Updates(NumberOfGroupP_updates) = 1
        NumberOfGroupP_updates = NumberOfGroupP_updates + 1 : GroupP_Updates(NumberOfGroupP_updates) = 2791372
        NumberOfGroupP_updates = NumberOfGroupP_updates + 1 : GroupP_Updates(NumberOfGroupP_updates) = 2866345
        NumberOfGroupP_updates = NumberOfGroupP_updates + 1 : GroupP_Updates(NumberOfGroupP_updates) = 2870712
        NumberOfGroupP_updates = NumberOfGroupP_updates + 1 : GroupP_Updates(NumberOfGroupP_updates) = 2871343
        NumberOfGroupP_updates = NumberOfGroupP_updates + 1 : GroupP_Updates(NumberOfGroupP_updates) = 2901876
        NumberOfGroupP_updates = NumberOfGroupP_updates + 1 : GroupP_Updates(NumberOfGroupP_updates) = 2917033

        ' These six are written in ascending order already, so the sort leaves them where they
        ' are; it is still what keeps the range ordered if a new entry is inserted out of
        ' sequence.
        Array.Sort(GroupP_Updates, 1, NumberOfGroupP_updates)
    End Sub

    ''' <summary>
    ''' Three entries, so the counter ends at 3 and the sorted range is indices 1 to 3; the values
    ''' are written ascending, so the sort changes nothing.
    ''' </summary>
    Public Sub Get_VMdriver_Updates()
        NumberOfVMdriver_updates = 0
        VMdriver_Updates(NumberOfVMdriver_updates) = 1
        NumberOfVMdriver_updates = NumberOfVMdriver_updates + 1 : VMdriver_Updates(NumberOfVMdriver_updates) = 2795531
        NumberOfVMdriver_updates = NumberOfVMdriver_updates + 1 : VMdriver_Updates(NumberOfVMdriver_updates) = 2806542
        NumberOfVMdriver_updates = NumberOfVMdriver_updates + 1 : VMdriver_Updates(NumberOfVMdriver_updates) = 2905600
        Array.Sort(VMdriver_Updates, 1, NumberOfVMdriver_updates)

    End Sub

    ''' <summary>
    ''' Single entry: the counter ends at 1, and the sort covers a one-element range at index 1,
    ''' which leaves the array unchanged.
    ''' </summary>
    Public Sub Get_SNMP_Updates()
        NumberOfSNMP_updates = 0
        SNMP_Updates(NumberOfSNMP_updates) = 1
        NumberOfSNMP_updates = NumberOfSNMP_updates + 1 : SNMP_Updates(NumberOfSNMP_updates) = 2786454
        Array.Sort(SNMP_Updates, 1, NumberOfSNMP_updates)

    End Sub

    ''' <summary>
    ''' Two entries, written ascending, so the counter ends at 2 and the sort over indices 1 to 2
    ''' moves nothing.
    ''' </summary>
    Public Sub Get_MSMQ_Updates()
        NumberOfMSMQ_updates = 0
        MSMQ_Updates(NumberOfMSMQ_updates) = 1
        NumberOfMSMQ_updates = NumberOfMSMQ_updates + 1 : MSMQ_Updates(NumberOfMSMQ_updates) = 2824770
        NumberOfMSMQ_updates = NumberOfMSMQ_updates + 1 : MSMQ_Updates(NumberOfMSMQ_updates) = 2840622
        Array.Sort(MSMQ_Updates, 1, NumberOfMSMQ_updates)


    End Sub

    ''' <summary>
    ''' Four entries written ascending; the counter ends at 4 and MSMQ-style one-line increments
    ''' keep each value at the index the counter names.
    ''' </summary>
    Public Sub Get_NFS_Updates()
        NumberOfNFS_updates = 0
        NFS_Updates(NumberOfNFS_updates) = 1
        NumberOfNFS_updates = NumberOfNFS_updates + 1 : NFS_Updates(NumberOfNFS_updates) = 2790978
        NumberOfNFS_updates = NumberOfNFS_updates + 1 : NFS_Updates(NumberOfNFS_updates) = 2846602
        NumberOfNFS_updates = NumberOfNFS_updates + 1 : NFS_Updates(NumberOfNFS_updates) = 2934249
        NumberOfNFS_updates = NumberOfNFS_updates + 1 : NFS_Updates(NumberOfNFS_updates) = 2965702

        Array.Sort(NFS_Updates, 1, NumberOfNFS_updates)

    End Sub

    ''' <summary>
    ''' Seven entries, already ascending, so the counter ends at 7 and the sort over indices 1 to 7
    ''' leaves the order as written; ADFS_Updates needs at least eight slots.
    ''' </summary>
    Public Sub Get_ADFS_Updates()
        NumberOfADFS_updates = 0
        ADFS_Updates(NumberOfADFS_updates) = 1
        NumberOfADFS_updates = NumberOfADFS_updates + 1 : ADFS_Updates(NumberOfADFS_updates) = 2827748
        NumberOfADFS_updates = NumberOfADFS_updates + 1 : ADFS_Updates(NumberOfADFS_updates) = 2843638
        NumberOfADFS_updates = NumberOfADFS_updates + 1 : ADFS_Updates(NumberOfADFS_updates) = 2843639
        NumberOfADFS_updates = NumberOfADFS_updates + 1 : ADFS_Updates(NumberOfADFS_updates) = 2896713
        NumberOfADFS_updates = NumberOfADFS_updates + 1 : ADFS_Updates(NumberOfADFS_updates) = 2957619
        NumberOfADFS_updates = NumberOfADFS_updates + 1 : ADFS_Updates(NumberOfADFS_updates) = 2987843
        NumberOfADFS_updates = NumberOfADFS_updates + 1 : ADFS_Updates(NumberOfADFS_updates) = 2989956
        Array.Sort(ADFS_Updates, 1, NumberOfADFS_updates)

    End Sub


    ''' <summary>
    ''' Unlike the other lists, each slot carries a kb number and a name, and no sort runs, so
    ''' readers see entries in the order written here. The counter ends at 2; slot 0 gets only kb =
    ''' 1 and its name is left as whatever it already held.
    ''' </summary>
    Public Sub Get_BPA_Updates()
        NumberOfBPA_updates = 0
        BPA_Updates(NumberOfBPA_updates).kb = 1
        ' The increment sits on its own line before both fields are written, so the kb and name of
        ' one entry always share an index; moving a field assignment above the increment would
        ' pair it with the previous entry.
        NumberOfBPA_updates = NumberOfBPA_updates + 1
        BPA_Updates(NumberOfBPA_updates).kb = 2832338
        BPA_Updates(NumberOfBPA_updates).name = "BPA for Active Directory Domain Services (AD DS) (update)"
        NumberOfBPA_updates = NumberOfBPA_updates + 1
        ' Written after 2832338, so insertion order and numeric order agree for both entries even
        ' without a sort.
        BPA_Updates(NumberOfBPA_updates).kb = 2896496
        BPA_Updates(NumberOfBPA_updates).name = "BPA for Direct Access (update)"


    End Sub

    ''' <summary>
    ''' Builds the largest list in this module, 58 entries, so Driver_Updates needs at least 59
    ''' slots. Entries are grouped loosely rather than by value, and the blank-line groups carry no
    ''' meaning to the code; only the final sort puts them in sequence.
    ''' </summary>
    Public Sub Get_Driver_Updates()
        NumberOfDriver_updates = 0
        Driver_Updates(NumberOfDriver_updates) = 1
        ' First real entry goes to index 1; the trailing remarks on these lines are ignored by the
        ' code and do not affect sorting or lookup.
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2753614 'Dell PERC
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2756595 'Dell LSI
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2756570 'Lenovo Thinkpad
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2756474 'Dell Win 8
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2762576 'HP
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2764954 'HP DL980
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2769615 'Lenovo x3650 M4
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2783532 'Dell LSI
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2784679 'Lenovo x3650 M4
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2809153 'Lenovo Mirage
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2821819 'Lenovo Mirage
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2800095
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2821230
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2821052
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2830154
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2836121
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2842575
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2845371

        ' 2736469 is lower than every entry written above it, so although it is the 19th value
        ' added, the sort moves it to index 1.
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2736469 'Lenovo
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2865197 'HP

        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2871085
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2876213
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2862330 'Lenovo
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2862335 'Lenovo
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2863725 'Lenovo

        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2868038 'Lenovo

        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2878211

        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2884256
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2884658
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2885668
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2886719
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2887179
        ' This value is written again further down; both writes advance the counter, so each copy
        ' occupies its own index.
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2894513
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2869606
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2887069
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2892932
        ' Same value as the one added earlier in this list. Both copies count toward the 58, and
        ' after sorting they sit at adjacent indices.
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2894513
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2896650
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2906875
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2907622
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2900635
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2905407

        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2916860 'HP 
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2921629 'HP
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2929094 'Lenovo
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2929869 'HP

        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2911204
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2914743

        ' Entries from here on are mostly ascending, but earlier ones such as 2869606 and 2900635
        ' still fall between them numerically, so the sort interleaves groups.
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2926991 'Fujitsu iRMC
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2927008

        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2931129

        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2932648
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2934106
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2957560
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2958997
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2974325
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2980293

        ' Final entry; the counter now reads 58.
        NumberOfDriver_updates = NumberOfDriver_updates + 1 : Driver_Updates(NumberOfDriver_updates) = 2985485


        ' Sorts indices 1 to 58 ascending while slot 0 keeps its 1; with both copies of the
        ' repeated value kept, the range holds 57 distinct numbers.
        Array.Sort(Driver_Updates, 1, NumberOfDriver_updates)

    End Sub

    ''' <summary>
    ''' The only list that depends on outside state: Foundation_is_Embedded must already hold its
    ''' final value when this runs, since it is read once here. When it is False the counter stays 0
    ''' and only the 1 in slot 0 is written.
    ''' </summary>
    Public Sub Get_Embedded_Updates()
        NumberOfEmbedded_updates = 0
        Embedded_Updates(NumberOfEmbedded_updates) = 1
        ' With the flag True the list gets one entry and the counter ends at 1.
        If (Foundation_is_Embedded = True) Then
            NumberOfEmbedded_updates = NumberOfEmbedded_updates + 1 : Embedded_Updates(NumberOfEmbedded_updates) = 2879967


            ' The sort sits inside the If; with one entry it covers only index 1 and changes
            ' nothing, and in the False case there is no range to sort.
            Array.Sort(Embedded_Updates, 1, NumberOfEmbedded_updates)
        End If

    End Sub

    ''' <summary>
    ''' 51 entries, so the counter ends at 51 and Beta_Updates needs at least 52 slots.
    ''' </summary>
    Public Sub Get_Beta_Updates()
        NumberOfBeta_updates = 0
        ' Uses the literal 0 rather than the counter; it is the same slot, since the counter was
        ' zeroed on the line above.
        Beta_Updates(0) = 1
        ' Smallest value in this list and written first, so the sort leaves it at index 1.
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 958830

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2633869

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2633877

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2653956
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2656371
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2656380
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2658846



        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2676562

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2680328

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2680330

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2680336
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2680354
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2680358
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2680376
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2680826

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2683430
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2683474
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2683482
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2683483

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2684735

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2684754

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2685194
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2686837
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2686868
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2687198
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2687994

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2689861

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2690653
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2691252


        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2693205
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2693665


        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2695413
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2695869
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2699059
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2699988

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2705003
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2705009

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2713435
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2716368
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2717246
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2718704
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2718791
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2719177
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2719985

        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2721976
        ' From here the entries leave ascending order: 2730450 is written before 2729457 and
        ' 2729459.
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2727113
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2728973
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2730450
        ' 2729457 is smaller than the entry before it, and 2729459 two lines down is too; after
        ' sorting the run reads 2728973, 2729457, 2729459, 2730450, 2737082.
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2729457
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2737082
        NumberOfBeta_updates = NumberOfBeta_updates + 1 : Beta_Updates(NumberOfBeta_updates) = 2729459
        ' Sorts indices 1 to 51 ascending, leaving Beta_Updates(0) at 1, the same closing step as
        ' the other lists.
        Array.Sort(Beta_Updates, 1, NumberOfBeta_updates)

    End Sub
End Module
