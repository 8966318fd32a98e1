''' <summary>
''' Holds one update package as plain data with no methods, so all behaviour lies in the code that
''' fills and reads its public fields. Identity, state, release type, install time, name, platform,
''' language, file name, status and superseding-update details are kept as text. KB and HexCode are
''' two Int64 numbers, and the version is held both as text and as a Version value. Most fields are
''' Boolean flags that sort the package into categories, and two of these flags have a matching name
''' string. Because it is a Structure, assignment copies it, so changing a copy leaves the original
''' unchanged; unset flags read False, numbers read zero and strings read Nothing.
''' </summary>
Public Structure Package
    Public Identity As String
    Public State As String
    Public ReleaseType As String
    Public InstallTime As String
    Public Name As String
    Public KB As Int64
    Public HexCode As Int64
    Public Plattform As String
    Public Language As String
    Public VersionText As String
    Public Version As Version
    Public filename As String
    Public StatusOfPack As String
    Public StatusInfoOfPack As String
    Public LDR_Pack As Boolean
    Public Is_Superseded As Boolean
    Public SupersedingUpdates As String
    Public MissingSupersedingUpdates As String
    Public Is_added_from_Ref As Boolean
    Public Is_IE10_update As Boolean
    Public Is_IE11_update As Boolean
    Public Is_RSAT_update As Boolean
    Public Is_ADLDS_update As Boolean
    Public Is_VPC_update As Boolean
    Public Is_WIF_update As Boolean
    Public Is_WUA_update As Boolean
    Public Is_Other_Addition_update As Boolean
    Public Is_Other_Addition_name As String
    Public Is_Embedded_update As Boolean
    Public Is_RTM_Beta_or_SP1included_update As Boolean
    Public Is_Cluster_update As Boolean
    Public Is_RemoteFx_update As Boolean
    Public Is_HyperV_update As Boolean
    Public Is_ADFS_update As Boolean
    Public Is_MediaServer_update As Boolean
    Public Is_BPA_update As Boolean
    Public Is_BPA_Name As String
    Public Is_Driver_update As Boolean
    Public Is_wmp_Network_sharing_update As Boolean
    Public Is_IIS_update As Boolean
    Public Is_NFS_update As Boolean
    Public Is_MSMQ_update As Boolean
    Public Is_SNMP_update As Boolean
    Public Is_SUA_update As Boolean
    Public Is_NET35_update As Boolean
    Public Is_GroupP_update As Boolean
    Public Is_VMDriver_update As Boolean
    Public Is_DVD_Prohibition_update As Boolean
    Public Do_not_ignore_this As Boolean
    Public is_GDR_LDR_to_KEEP As Boolean
    Public BRITENIX_TYP As String
    Public Down_load_path As String
    Public higher_version_exists As Boolean
    Public allways_add As Boolean
End Structure
