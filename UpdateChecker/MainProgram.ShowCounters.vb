' Shows the result of a cleanup pass as numbers on the controls of getop1 and getop2.
' show_counters reads three parallel arrays, Counters_in, Counters_ADD and Counters_remove, where
' one index is one category and the three entries give its incoming, added and removed counts. The
' caption of getop2.ShowTotal chooses the view. One view lists the three numbers side by side, and
' the other shows only the net count. Both views walk the same slot order with a single counter,
' so a control's slot is fixed by its position in the sequence, and the arrays must be filled in
' that order before the call.
Partial Module MainProgram


    ''' <summary>
    ''' Reads only the three arrays and writes only Text properties. Each call rewrites every field
    ''' of the chosen view from its slot, so it can be called again whenever the counts change.
    ''' </summary>
    Sub show_counters()
        Static ad As Long = 0
        If ad = 0 Then ad = Val(getop2.DataLinesOut.Text)
        ' x walks a fixed slot order that must match how the arrays are filled. The last slot read
        ' is 40, so every array needs an upper bound of at least 40. A shorter array throws an
        ' IndexOutOfRangeException.
        Dim x As Integer = 0
        ' Any ShowTotal caption other than exactly "Show Details", including an empty one, selects
        ' the side-by-side view. The two branches differ only in how slots 1 to 40 are formatted.
        If getop2.ShowTotal.Text <> "Show Details" Then

            getop2.Output_Text.Text = "after Cleanup :"
            ' Slot 0 holds the whole-list totals and is shown as one net number: 500 in, 20 added
            ' and 35 removed gives 485. The added and removed counts also go into their own boxes.
            getop2.DataLinesOut.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            getop2.New_NUM.Text = Counters_ADD(x)
            getop2.Removed_NUM.Text = Counters_remove(x)


            x += 1 'BALLOON_INFO_TEXT
            ' Side-by-side format joins the values with &, so they are turned into text, not
            ' added: 12 in, 3 added and 1 removed shows as "12   +3   -1". A zero still prints its
            ' sign, as "+0".
            getop2.BF_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)


            x += 1 'IE10_TEXT
            ' From here on, fields of getop1 and getop2 are interleaved. The slot a field reads
            ' depends only on how many increments come before it, so inserting, deleting or
            ' reordering a block shifts every later field onto the wrong slot. IE10_TEXT reads
            ' slot 2.
            getop1.IE10_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            x += 1 'IE11_TEXT
            getop1.IE11_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            x += 1 'RSAT_TEXT
            getop1.RSAT_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            x += 1 'ADLDS_TEXT
            getop1.ADLDS_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'VPC_TEXT
            x += 1
            getop1.VPC_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'WIF_TEXT
            x += 1
            getop1.WIF_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'WUA_TEXT
            x += 1
            getop1.WUA_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'ADFS_TEXT
            x += 1
            getop1.ADFS_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            '  MediaServer_TEXT 
            x += 1
            getop1.MediaServer_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'ServerBPA_TEXT
            x += 1
            ' ServerBPA_TEXT reads slot 11, and SystemReadiness_TEXT reads slot 12 next.
            getop1.ServerBPA_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)


            ' SystemReadiness_TEXT
            x += 1
            getop1.SystemReadiness_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'WinHelp_TEXT

            x += 1
            getop1.WinHelp_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'LockDownManager_TEXT
            x += 1
            getop1.LockDownManager_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'EssConnector_TEXT
            x += 1
            getop1.EssConnector_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'NTBackup_TEXT
            x += 1
            getop1.NTBackup_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            ' BrowserChoice_TEXT
            x += 1
            getop1.BrowserChoice_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'WindowsActivation_TEXT
            x += 1
            getop1.WindowsActivation_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'ClientBPA_TEXT
            x += 1
            getop1.ClientBPA_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'WinMan_TEXT
            x += 1
            getop1.WinMan_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'Cluster_NUM
            x += 1
            ' Cluster_NUM is a getop2 field placed between getop1 fields, at slot 21.
            ' CameraCodec_TEXT follows at slot 22.
            getop2.Cluster_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'CameraCodec_TEXT
            x += 1
            getop1.CameraCodec_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'Driver_NUM
            x += 1
            ' Driver_NUM starts the run of getop2 fields at slot 23. The run ends with NET35_NUM
            ' at slot 35, just before DirectAccess20_TEXT at slot 36.
            getop2.Driver_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'Embedded_NUM
            x += 1
            getop2.Embedded_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'HyperV_NUM
            x += 1
            getop2.HyperV_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'IIS_NUM
            x += 1
            getop2.IIS_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'MSMQ_NUM
            x += 1
            getop2.MSMQ_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'nfs_NUM
            x += 1
            getop2.NFS_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'remoteFX_NUM
            x += 1
            getop2.remoteFX_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'SNMP_NUM
            x += 1
            getop2.SNMP_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'SUA_NUM
            x += 1
            getop2.SUA_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'wmp_NUM
            x += 1
            getop2.WMP_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'GroupP_NUM
            x += 1
            getop2.GroupP_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'VMdriver_NUM
            x += 1
            getop2.VMdriver_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'NET35_NUM
            x += 1
            getop2.NET35_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)

            'DirectAccess20_TEXT
            x += 1
            getop1.DirectAccess20_TEXT.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'Superseded_NUM
            x += 1
            ' Superseded_NUM reads slot 37, and NoCat_NUM reads slot 38.
            getop2.Superseded_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'NoCat_NUM
            x += 1
            ' Slot 39 (the GDR/LDR packages to keep) has no field on either form and is stepped
            ' over. GDRLDR_NUM therefore reads slot 40, the GDR/LDR pairs that Cal_counters counts
            ' after the per-package slots.
            getop2.NoCat_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            'FlName_counter
            x += 1

            'LastUpd_counter
            x += 1

            'GDR_NUM
            getop2.GDRLDR_NUM.Text = Counters_in(x) & "   +" & Counters_ADD(x) & "   -" & Counters_remove(x)
            ' This leaves x at 41, and x is not read again.
            x += 1
        Else


            ' Slot 0 is handled exactly as in the side-by-side branch, so switching views never
            ' changes the top-line totals or the New and Removed boxes.
            getop2.Output_Text.Text = "after Cleanup :"
            getop2.DataLinesOut.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            getop2.New_NUM.Text = Counters_ADD(x)
            getop2.Removed_NUM.Text = Counters_remove(x)

            x += 1 'BALLOON_INFO_TEXT
            ' This view uses numeric + and -, so each field shows only the net count: 12 in, 3
            ' added and 1 removed shows 14. Any change to the slot order here must be mirrored in
            ' the other branch, since both must map the same fields to the same slots.
            getop2.BF_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)

            x += 1 'IE10_TEXT
            ' IE10_TEXT again reads slot 2, matching the side-by-side branch.
            getop1.IE10_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)

            x += 1 'IE11_TEXT 
            getop1.IE11_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)

            'RSAT_TEXT
            x += 1
            getop1.RSAT_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)

            'ADLDS_TEXT
            x += 1
            getop1.ADLDS_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)

            'VPC_TEXT
            x += 1
            getop1.VPC_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            'WIF_TEXT
            x += 1
            getop1.WIF_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            'WUA_TEXT
            x += 1
            getop1.WUA_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            'ADFS_TEXT
            x += 1
            getop1.ADFS_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)

            '  MediaServer_TEXT 
            x += 1
            getop1.MediaServer_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            'ServerBPA_TEXT
            x += 1
            getop1.ServerBPA_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)


            ' SystemReadiness_TEXT
            x += 1
            getop1.SystemReadiness_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            'WinHelp_TEXT

            x += 1
            getop1.WinHelp_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            'LockDownManager_TEXT
            x += 1
            getop1.LockDownManager_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            'EssConnector_TEXT
            x += 1
            getop1.EssConnector_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            'NTBackup_TEXT
            x += 1
            getop1.NTBackup_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            ' BrowserChoice_TEXT
            x += 1
            getop1.BrowserChoice_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            'WindowsActivation_TEXT
            x += 1
            getop1.WindowsActivation_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)

            'ClientBPA_TEXT
            x += 1
            getop1.ClientBPA_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)

            'WinMan_TEXT
            x += 1
            getop1.WinMan_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)

            'Cluster_NUM
            x += 1
            getop2.Cluster_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)

            'CameraCodec_TEXT
            x += 1
            getop1.CameraCodec_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)

            ' These unlabelled steps keep the other branch's order: Driver_NUM 23, Embedded_NUM
            ' 24, HyperV_NUM 25, IIS_NUM 26, MSMQ_NUM 27, NFS_NUM 28, remoteFX_NUM 29, SNMP_NUM
            ' 30, SUA_NUM 31, WMP_NUM 32, GroupP_NUM 33, VMdriver_NUM 34, NET35_NUM 35,
            ' DirectAccess20_TEXT 36.
            x += 1
            getop2.Driver_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop2.Embedded_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop2.HyperV_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop2.IIS_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop2.MSMQ_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop2.NFS_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop2.remoteFX_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop2.SNMP_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop2.SUA_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop2.WMP_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop2.GroupP_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop2.VMdriver_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop2.NET35_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
            getop1.DirectAccess20_TEXT.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)

            'Superseded_NUM
            x += 1
            getop2.Superseded_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            'NoCat_NUM
            x += 1
            ' As in the detail branch, slot 39 is skipped so GDRLDR_NUM reads slot 40.
            getop2.NoCat_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            'FlName_counter
            x += 1

            'LastUpd_counter
            x += 1

            'GDR_NUM
            getop2.GDRLDR_NUM.Text = Counters_in(x) + Counters_ADD(x) - Counters_remove(x)
            x += 1
        End If
        ' Control.Update paints each form's invalidated area at once, so the new numbers appear
        ' before the method returns instead of waiting for the message loop. Both forms are
        ' refreshed because each branch writes to fields on both.
        getop1.Update()
        getop2.Update()
    End Sub
End Module
