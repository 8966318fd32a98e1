' Fills the shared PackSpezi array with a fixed catalogue of update, hotfix, feature and language
' packages, each marked as added from the reference, so that later steps have entries for packages
' the reference may lack. The one routine first resets every slot from the template Pack0 and
' stamps the platform, then appends entries in a fixed order, advancing the shared counter
' NumberOfSpezi before each write. Some entries depend on the foundation flags, the edition name
' or an installed language. A final loop over the filled slots derives Version, Identity and file
' name, so it must run after all entries are written.
Partial Module MainProgram

    Sub Get_SpecialUpdates_ThatMayBeMissing_in_Reference(ByVal FoundationType As Integer)

        ' NumberOfSpezi is the count of filled slots and the index of the last one; entries start
        ' at index 1, so slot 0 is never written here.
        NumberOfSpezi = 0

        ' Every slot up to the array's end is reset, not just those used last time, so no field
        ' from an earlier run survives; fields an entry below does not set keep the Pack0 value
        ' from this reset.
        For i = 1 To (PackSpezi.Length - 1)
            PackSpezi(i) = Pack0
            ' Is_added_from_Ref is set on every slot, so each entry built below carries it.
            PackSpezi(i).Is_added_from_Ref = True

            ' The same hex text parsed here as base 16 is also written literally into each
            ' Identity string in the naming loop.
            PackSpezi(i).HexCode = Convert.ToInt64("31bf3856ad364e35", 16)
            ' InstallTime, State and the two status fields start empty; only three SPP entries
            ' below set StatusInfoOfPack.
            PackSpezi(i).InstallTime = ""
            PackSpezi(i).State = ""
            PackSpezi(i).StatusOfPack = ""
            PackSpezi(i).StatusInfoOfPack = ""
            ' If more than one flag were true, the later test wins (x64 over x86 over arm); if
            ' none is true, Plattform keeps the value from Pack0.
            If Foundation_is_arm Then PackSpezi(i).Plattform = "arm"
            If Foundation_is_x86 Then PackSpezi(i).Plattform = "x86"
            If Foundation_is_x64 Then PackSpezi(i).Plattform = "x64"
        Next

        ' Each entry follows the same pattern: advance the counter, then fill the new slot; the
        ' counter must stay below PackSpezi.Length or the index goes out of range.
        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2771431
        ' Name is the KB number as text, which the naming loop recognises and turns into a
        ' Package_for_ identity.
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.3"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        ' allways_add is not set for this entry, so it keeps the value left by the reset loop.
        PackSpezi(NumberOfSpezi).Language = ""

        ' Server, PE and Embedded foundations skip both 976002 entries, so on those the next entry
        ' takes this entry's slot.
        If Not (Foundation_is_Server Or Foundation_is_PE Or Foundation_is_Embedded) Then
            ' ### Add 976002
            NumberOfSpezi += 1
            PackSpezi(NumberOfSpezi).KB = 976002
            PackSpezi(NumberOfSpezi).VersionText = "6.2.1.2"
            PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
            PackSpezi(NumberOfSpezi).Language = ""
            PackSpezi(NumberOfSpezi).ReleaseType = "Update"
            PackSpezi(NumberOfSpezi).Is_Other_Addition_update = True
            ' Is_Other_Addition_name takes BrowserChoice as it stands; the update is tied to that
            ' addition rather than added on version alone.
            PackSpezi(NumberOfSpezi).Is_Other_Addition_name = BrowserChoice
            PackSpezi(NumberOfSpezi).allways_add = True
            ' File name is fixed here because Plattform was already set by the reset loop; on x64
            ' it reads Windows8-RT-KB976002-x64.msu, and the naming loop leaves a non-empty file
            ' name untouched.
            PackSpezi(NumberOfSpezi).filename = "Windows8-RT-KB" & CStr(PackSpezi(NumberOfSpezi).KB) & "-" & PackSpezi(NumberOfSpezi).Plattform & ".msu"

            ' ### Add 976002 LDR version
            NumberOfSpezi += 1
            ' The LDR entry is assigned from the previous slot, so it starts with the same KB,
            ' version, file name and flags, including allways_add True.
            PackSpezi(NumberOfSpezi) = PackSpezi(NumberOfSpezi - 1)
            ' The BF_ prefix is one of the two name forms the naming loop treats as KB-based,
            ' giving Package_for_BF_976002 in the identity.
            PackSpezi(NumberOfSpezi).Name = "BF_" & CStr(PackSpezi(NumberOfSpezi).KB)
            PackSpezi(NumberOfSpezi).LDR_Pack = True
        End If

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2703761
        PackSpezi(NumberOfSpezi).VersionText = "6.2.9200.16384"
        ' Name is not the KB text, so the naming loop builds this identity with the non-package
        ' prefix instead of Package_for_.
        PackSpezi(NumberOfSpezi).Name = "MediaFeaturePack-OOB-Package-TopLevel"
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        '######################## SPP packages
        NumberOfSpezi += 1
        ' KB 1 marks packages without a KB number; the naming loop builds no file name for them,
        ' only an identity from Name.
        PackSpezi(NumberOfSpezi).KB = 1
        PackSpezi(NumberOfSpezi).VersionText = "6.2.9200.16384"
        PackSpezi(NumberOfSpezi).Name = "Security-SPP-Component-SKU-Enterprise-GVLK-Package"
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Feature Pack"
        PackSpezi(NumberOfSpezi).allways_add = False
        ' This text replaces the empty StatusInfoOfPack from the reset and is kept with the entry
        ' for later display.
        PackSpezi(NumberOfSpezi).StatusInfoOfPack = "This is a package for Win8 Enterprise. "

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 1
        PackSpezi(NumberOfSpezi).VersionText = "6.2.9200.16384"
        PackSpezi(NumberOfSpezi).Name = "Security-SPP-Component-SKU-ServerDatacenter-GVLK-Package"
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Feature Pack"
        PackSpezi(NumberOfSpezi).allways_add = False
        PackSpezi(NumberOfSpezi).StatusInfoOfPack = "This is a package for Win Server 2012 DataCenter. "

        '######################## WinPE packages
        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 1
        PackSpezi(NumberOfSpezi).VersionText = "6.2.9200.16384"
        ' The WinPE entries all use the build-style version text 6.2.9200.16384, which also ends
        ' up at the end of each identity.
        PackSpezi(NumberOfSpezi).Name = "WinPE-FontSupport-WinRE-Package"
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Feature Pack"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 1
        PackSpezi(NumberOfSpezi).VersionText = "6.2.9200.16384"
        PackSpezi(NumberOfSpezi).Name = "WinPE-Fonts-Legacy-Package"
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Feature Pack"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 1
        PackSpezi(NumberOfSpezi).VersionText = "6.2.9200.16384"
        PackSpezi(NumberOfSpezi).Name = "WinPE-Rejuv-Package"
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Feature Pack"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 1
        PackSpezi(NumberOfSpezi).VersionText = "6.2.9200.16384"
        ' This name appears three times: once neutral as a Feature Pack and twice as Language
        ' Packs; only the language field of the identity tells them apart, e.g. ~~ versus ~en-US~.
        PackSpezi(NumberOfSpezi).Name = "WinPE-Setup-Server-Package"
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Feature Pack"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 1
        PackSpezi(NumberOfSpezi).VersionText = "6.2.9200.16384"
        PackSpezi(NumberOfSpezi).Name = "WinPE-Setup-Server-Package"
        ' Language goes into the fourth tilde field of the identity, so this entry's identity
        ' contains ~en-US~ before the version text.
        PackSpezi(NumberOfSpezi).Language = "en-US"
        PackSpezi(NumberOfSpezi).ReleaseType = "Language Pack"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 1
        PackSpezi(NumberOfSpezi).VersionText = "6.2.9200.16384"
        PackSpezi(NumberOfSpezi).Name = "WinPE-Setup-Server-Package"
        PackSpezi(NumberOfSpezi).Language = "de-DE"
        PackSpezi(NumberOfSpezi).ReleaseType = "Language Pack"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 1
        PackSpezi(NumberOfSpezi).VersionText = "6.2.9200.16384"
        PackSpezi(NumberOfSpezi).Name = "Security-SPP-Component-SKU-ServerStandard-GVLK-Package"
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Feature Pack"
        PackSpezi(NumberOfSpezi).allways_add = False
        ' This trailing text, like the other two SPP entries, tells the three SKU packages apart
        ' in status output.
        PackSpezi(NumberOfSpezi).StatusInfoOfPack = "This is a package for W2012 std Server. "
        '######################## SPP packages - End
        '######################## WinPE packages - End

        NumberOfSpezi += 1
        ' KB-named entry followed by its BF_ LDR twin; the same two-slot pattern repeats for the
        ' next three KBs.
        PackSpezi(NumberOfSpezi).KB = 2739987
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.1"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False
        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi) = PackSpezi(NumberOfSpezi - 1)
        PackSpezi(NumberOfSpezi).Name = "BF_" & CStr(PackSpezi(NumberOfSpezi).KB)
        PackSpezi(NumberOfSpezi).LDR_Pack = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2740443
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.1"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False
        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi) = PackSpezi(NumberOfSpezi - 1)
        PackSpezi(NumberOfSpezi).Name = "BF_" & CStr(PackSpezi(NumberOfSpezi).KB)
        PackSpezi(NumberOfSpezi).LDR_Pack = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2740446
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.1"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False
        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi) = PackSpezi(NumberOfSpezi - 1)
        PackSpezi(NumberOfSpezi).Name = "BF_" & CStr(PackSpezi(NumberOfSpezi).KB)
        PackSpezi(NumberOfSpezi).LDR_Pack = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2740448
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.1"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False
        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi) = PackSpezi(NumberOfSpezi - 1)
        PackSpezi(NumberOfSpezi).Name = "BF_" & CStr(PackSpezi(NumberOfSpezi).KB)
        PackSpezi(NumberOfSpezi).LDR_Pack = True

        NumberOfSpezi += 1
        ' Single entries from here on have no LDR twin and no file name; the naming loop builds
        ' theirs from KB, version and platform.
        PackSpezi(NumberOfSpezi).KB = 2748646
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2748762
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2750945
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2751148
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2753612
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2753615
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2753676
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2755855
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2753614
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2755076
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2740548
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2741530
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.1"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2742329
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2743798
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2743862
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2744942
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2746662
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False

        ' These eight entries are added only on arm foundations; on x86 and x64 the counter skips
        ' them and later entries move up.
        If Foundation_is_arm Then
            NumberOfSpezi += 1
            PackSpezi(NumberOfSpezi).KB = 2756472
            PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
            PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
            PackSpezi(NumberOfSpezi).ReleaseType = "Update"
            PackSpezi(NumberOfSpezi).allways_add = False

            NumberOfSpezi += 1
            PackSpezi(NumberOfSpezi).KB = 2756474
            PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
            PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
            PackSpezi(NumberOfSpezi).ReleaseType = "Update"
            PackSpezi(NumberOfSpezi).allways_add = False

            NumberOfSpezi += 1
            PackSpezi(NumberOfSpezi).KB = 2756559
            PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
            PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
            ' ReleaseType varies per entry (Update, Hotfix, Security Update) and is stored as
            ' given, with no effect on naming.
            PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
            PackSpezi(NumberOfSpezi).allways_add = False

            NumberOfSpezi += 1
            PackSpezi(NumberOfSpezi).KB = 2756595
            PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
            PackSpezi(NumberOfSpezi).VersionText = "6.2.1.1"
            PackSpezi(NumberOfSpezi).ReleaseType = "Update"
            PackSpezi(NumberOfSpezi).allways_add = False

            NumberOfSpezi += 1
            PackSpezi(NumberOfSpezi).KB = 2758307
            PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
            PackSpezi(NumberOfSpezi).VersionText = "6.2.1.1"
            PackSpezi(NumberOfSpezi).ReleaseType = "Update"
            PackSpezi(NumberOfSpezi).allways_add = False

            NumberOfSpezi += 1
            PackSpezi(NumberOfSpezi).KB = 2761968
            PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
            PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
            PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
            PackSpezi(NumberOfSpezi).allways_add = False

            NumberOfSpezi += 1
            PackSpezi(NumberOfSpezi).KB = 2764954
            PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
            PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
            PackSpezi(NumberOfSpezi).ReleaseType = "Update"
            PackSpezi(NumberOfSpezi).allways_add = False

            NumberOfSpezi += 1
            PackSpezi(NumberOfSpezi).KB = 2755399
            PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
            PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
            PackSpezi(NumberOfSpezi).ReleaseType = "Security Update"
            PackSpezi(NumberOfSpezi).allways_add = False
        End If

        NumberOfSpezi += 1
        ' 2756559 is added here for every platform, after the arm block, with an LDR twin.
        PackSpezi(NumberOfSpezi).KB = 2756559
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        ' x64 gets a different version text than other platforms; the chosen text feeds both the
        ' identity and, through Version.Build, the generated file name.
        If Foundation_is_x64 Then
            PackSpezi(NumberOfSpezi).VersionText = "6.2.2.0"
        Else
            PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        End If
        PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
        PackSpezi(NumberOfSpezi).allways_add = False
        NumberOfSpezi += 1
        ' The twin copies whichever version text the test above chose, so both slots match per
        ' platform.
        PackSpezi(NumberOfSpezi) = PackSpezi(NumberOfSpezi - 1)
        PackSpezi(NumberOfSpezi).Name = "BF_" & CStr(PackSpezi(NumberOfSpezi).KB)
        PackSpezi(NumberOfSpezi).LDR_Pack = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2758306
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).allways_add = False
        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi) = PackSpezi(NumberOfSpezi - 1)
        PackSpezi(NumberOfSpezi).Name = "BF_" & CStr(PackSpezi(NumberOfSpezi).KB)
        PackSpezi(NumberOfSpezi).LDR_Pack = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2784532 'Language Pack  ca-ES
        ' A non-KB name on a KB-numbered entry, so its identity takes the non-package prefix form
        ' with ca-ES in the language field.
        PackSpezi(NumberOfSpezi).Name = "LIP-LanguagePack-Package"
        PackSpezi(NumberOfSpezi).VersionText = "6.2.9200.16384"
        PackSpezi(NumberOfSpezi).ReleaseType = "Language Pack"
        PackSpezi(NumberOfSpezi).Language = "ca-ES"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2774195
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).Language = ""
        ' Is_IE10_update marks this KB, and the BF_ twin below is assigned from this slot so it
        ' starts out marked too.
        PackSpezi(NumberOfSpezi).Is_IE10_update = True
        ' allways_add follows Language_it_IT_is_installed, so this update is forced only when that
        ' language flag is set.
        PackSpezi(NumberOfSpezi).allways_add = Language_it_IT_is_installed
        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi) = PackSpezi(NumberOfSpezi - 1)
        PackSpezi(NumberOfSpezi).Name = "BF_" & CStr(PackSpezi(NumberOfSpezi).KB)
        PackSpezi(NumberOfSpezi).LDR_Pack = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2712101
        PackSpezi(NumberOfSpezi).Name = "CameraCodec-Package"
        PackSpezi(NumberOfSpezi).VersionText = "6.2.9200.16419"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).Language = ""
        ' This file name uses a different prefix from the rest; since it is set here, the naming
        ' loop does not replace it.
        PackSpezi(NumberOfSpezi).filename = "Windows6.2-KB" & CStr(PackSpezi(NumberOfSpezi).KB) & "-" & PackSpezi(NumberOfSpezi).Plattform & ".msu"
        PackSpezi(NumberOfSpezi).allways_add = False
        PackSpezi(NumberOfSpezi).Is_Other_Addition_update = True
        ' Tied to the CameraCodec addition the same way 976002 is tied to BrowserChoice.
        PackSpezi(NumberOfSpezi).Is_Other_Addition_name = CameraCodec

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2823516
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).filename = "Windows8-RT-KB" & CStr(PackSpezi(NumberOfSpezi).KB) & "-" & PackSpezi(NumberOfSpezi).Plattform & ".msu"
        ' Forced only when InputEditionName contains Enterprise, a case-sensitive test;
        ' InputEditionName must already be set before this routine runs.
        PackSpezi(NumberOfSpezi).allways_add = InputEditionName.Contains("Enterprise")

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2675614
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
        PackSpezi(NumberOfSpezi).filename = "Windows8-RT-KB" & CStr(PackSpezi(NumberOfSpezi).KB) & "-" & PackSpezi(NumberOfSpezi).Plattform & ".msu"
        ' The following SUA-flagged hotfixes are forced only on client foundations; on others
        ' allways_add is False.
        PackSpezi(NumberOfSpezi).allways_add = Foundation_is_Client
        PackSpezi(NumberOfSpezi).Is_SUA_update = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2786401
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
        PackSpezi(NumberOfSpezi).filename = "Windows8-RT-KB" & CStr(PackSpezi(NumberOfSpezi).KB) & "-" & PackSpezi(NumberOfSpezi).Plattform & ".msu"
        PackSpezi(NumberOfSpezi).allways_add = Foundation_is_Client
        PackSpezi(NumberOfSpezi).Is_SUA_update = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2934122
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
        PackSpezi(NumberOfSpezi).filename = "Windows8-RT-KB" & CStr(PackSpezi(NumberOfSpezi).KB) & "-" & PackSpezi(NumberOfSpezi).Plattform & ".msu"
        PackSpezi(NumberOfSpezi).allways_add = Foundation_is_Client
        PackSpezi(NumberOfSpezi).Is_SUA_update = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2972024
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
        PackSpezi(NumberOfSpezi).filename = "Windows8-RT-KB" & CStr(PackSpezi(NumberOfSpezi).KB) & "-" & PackSpezi(NumberOfSpezi).Plattform & ".msu"
        PackSpezi(NumberOfSpezi).allways_add = Foundation_is_Client
        PackSpezi(NumberOfSpezi).Is_SUA_update = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2990830
        PackSpezi(NumberOfSpezi).VersionText = "6.2.2.0"
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
        PackSpezi(NumberOfSpezi).allways_add = Foundation_is_Client
        PackSpezi(NumberOfSpezi).Is_SUA_update = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2965702
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
        PackSpezi(NumberOfSpezi).filename = "Windows8-RT-KB" & CStr(PackSpezi(NumberOfSpezi).KB) & "-" & PackSpezi(NumberOfSpezi).Plattform & ".msu"
        PackSpezi(NumberOfSpezi).allways_add = Foundation_is_Client
        ' Is_NFS_update marks this KB; it gets an LDR twin like the other paired entries.
        PackSpezi(NumberOfSpezi).Is_NFS_update = True
        NumberOfSpezi += 1
        ' The twin starts with the same file name and client-dependent allways_add as the previous
        ' slot.
        PackSpezi(NumberOfSpezi) = PackSpezi(NumberOfSpezi - 1)
        PackSpezi(NumberOfSpezi).Name = "BF_" & CStr(PackSpezi(NumberOfSpezi).KB)
        PackSpezi(NumberOfSpezi).LDR_Pack = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2932354
        PackSpezi(NumberOfSpezi).Name = "Embedded-EmbeddedLockdown-Package-TopLevel"
        ' Version text here is unlike the 6.2 ones used elsewhere and is used as given in the
        ' identity.
        PackSpezi(NumberOfSpezi).VersionText = "7.3.9600.16511"
        PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
        PackSpezi(NumberOfSpezi).Language = ""
        ' File name uses the Windows8-KB prefix without -RT; being set here, it is kept by the
        ' naming loop.
        PackSpezi(NumberOfSpezi).filename = "Windows8-KB" & CStr(PackSpezi(NumberOfSpezi).KB) & "-" & PackSpezi(NumberOfSpezi).Plattform & ".msu"
        PackSpezi(NumberOfSpezi).allways_add = False

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2769299
        PackSpezi(NumberOfSpezi).VersionText = "6.2.3.1"
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).filename = "Windows8-RT-KB" & CStr(PackSpezi(NumberOfSpezi).KB) & "-" & PackSpezi(NumberOfSpezi).Plattform & ".msu"
        PackSpezi(NumberOfSpezi).allways_add = False
        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi) = PackSpezi(NumberOfSpezi - 1)
        PackSpezi(NumberOfSpezi).Name = "BF_" & CStr(PackSpezi(NumberOfSpezi).KB)
        PackSpezi(NumberOfSpezi).LDR_Pack = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2821895
        ' allways_add is not set, so it keeps the reset value from Pack0.
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.5"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).Language = ""

        ' Only non-server foundations get 2853772; the two slots are written field by field
        ' instead of copied, and only the first is forced.
        If Not Foundation_is_Server Then
            NumberOfSpezi += 1
            PackSpezi(NumberOfSpezi).KB = 2853772
            PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
            PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
            PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
            PackSpezi(NumberOfSpezi).Language = ""
            PackSpezi(NumberOfSpezi).allways_add = True

            NumberOfSpezi += 1
            PackSpezi(NumberOfSpezi).KB = 2853772
            PackSpezi(NumberOfSpezi).Name = "BF_" & CStr(PackSpezi(NumberOfSpezi).KB)
            PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
            PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
            ' LDR_Pack is set directly here because this slot is not assigned from the previous
            ' one.
            PackSpezi(NumberOfSpezi).LDR_Pack = True
            PackSpezi(NumberOfSpezi).Language = ""
            PackSpezi(NumberOfSpezi).allways_add = False
        End If

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2871777
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.3"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).Language = ""
        ' Forced for every foundation, unlike most entries above.
        PackSpezi(NumberOfSpezi).allways_add = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2981685
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.2"
        PackSpezi(NumberOfSpezi).ReleaseType = "Update"
        PackSpezi(NumberOfSpezi).Language = ""
        ' The BF_ twin below is assigned from this slot, so it is forced as well.
        PackSpezi(NumberOfSpezi).allways_add = True
        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi) = PackSpezi(NumberOfSpezi - 1)
        PackSpezi(NumberOfSpezi).Name = "BF_" & CStr(PackSpezi(NumberOfSpezi).KB)
        PackSpezi(NumberOfSpezi).LDR_Pack = True

        NumberOfSpezi += 1
        PackSpezi(NumberOfSpezi).KB = 2925336
        PackSpezi(NumberOfSpezi).Name = PackSpezi(NumberOfSpezi).KB
        PackSpezi(NumberOfSpezi).VersionText = "6.2.1.0"
        PackSpezi(NumberOfSpezi).ReleaseType = "Hotfix"
        PackSpezi(NumberOfSpezi).Language = ""
        PackSpezi(NumberOfSpezi).filename = "Windows8-RT-KB" & CStr(PackSpezi(NumberOfSpezi).KB) & "-" & PackSpezi(NumberOfSpezi).Plattform & ".msu"
        ' Same Enterprise test as KB 2823516; the file name is set here, so the loop below keeps
        ' it.
        PackSpezi(NumberOfSpezi).allways_add = InputEditionName.Contains("Enterprise")

        'SET NAMES
        For i = 1 To NumberOfSpezi
            'for all versions
            PackSpezi(i).Version = Get_Version(PackSpezi(i).VersionText)
            ' Only entries whose Identity is still empty get one built here; a value already
            ' present from Pack0 is kept.
            If PackSpezi(i).Identity = "" Then
                If PackSpezi(i).KB.ToString = PackSpezi(i).Name Or "BF_" & PackSpezi(i).KB.ToString = PackSpezi(i).Name Then
                    PackSpezi(i).Identity = "Package_for_" & PackSpezi(i).Name & "~31bf3856ad364e35~" & PackSpezi(i).Plattform & "~" & PackSpezi(i).Language & "~" & PackSpezi(i).VersionText
                Else
                    ' Names like MediaFeaturePack-OOB-Package-TopLevel take this prefix; language
                    ' and version fill the last two fields the same way.
                    PackSpezi(i).Identity = "Microsoft-Windows-" & PackSpezi(i).Name & "~31bf3856ad364e35~" & PackSpezi(i).Plattform & "~" & PackSpezi(i).Language & "~" & PackSpezi(i).VersionText
                End If
            End If
            ' Entries that already have a file name keep it, and KB 1 entries never get one
            ' because there is no KB number to put in it.
            If PackSpezi(i).filename = "" And PackSpezi(i).KB <> 1 Then
                ' A Build of 1 or less, or above 1000, gives no version tag: a Build of 9200
                ' yields Windows8-RT-KB…-x64.msu with no -v part.
                If PackSpezi(i).Version.Build <= 1 Or PackSpezi(i).Version.Build > 1000 Then
                    PackSpezi(i).filename = "Windows8-RT-KB" & CStr(PackSpezi(i).KB) & "-" & PackSpezi(i).Plattform & ".msu"
                Else
                    ' A Build from 2 to 1000 adds a tag: a Build of 2 on x64 gives
                    ' Windows8-RT-KB2990830-v2-x64.msu.
                    PackSpezi(i).filename = "Windows8-RT-KB" & CStr(PackSpezi(i).KB) & "-v" & CStr(PackSpezi(i).Version.Build) & "-" & PackSpezi(i).Plattform & ".msu"
                End If
            End If
        Next
    End Sub

End Module
