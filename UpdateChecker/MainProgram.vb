' Holds the program-wide shared state for the update checker as module-level globals: version
' constants, the site locations, fixed-size arrays of update numbers and packages, counters, and
' flags that describe the target edition and what is installed. No procedures live here. The other
' code reads and writes these fields directly, so the module has no logic and no order of calls of
' its own. Most arrays come with a separate count variable that starts at 0, and that count is the
' only record of how many slots are filled.
Imports Microsoft.Win32
Imports System.Math
Imports System.Security.Cryptography
Imports System.IO.Compression
Imports System.IO.Compression.ZipFile


Partial Module MainProgram

    Public Const Melnetia_Update_List_version As String = "Update 2014-09-09"
    ''' <summary>
    ''' Because this is a Double and not an Int64, any Long value compared with it is widened to
    ''' Double first, so both sides must use the same 100-nanosecond scale.
    ''' </summary>
    Public Const Melnetia_Update_List_version_DATE As Double = 149284109886837200.0 ' in 100 Nano Seconds

    ''' <summary>
    ''' ChrW(7) is the BEL control character, so putting this string in text output can make the
    ''' console beep.
    ''' </summary>
    Public Const vbBell As String = ChrW(7)

    Public Version_Check_text As String = "check for new version"

    Public Version0 As Version
    Public Pack0 As Package
    Public Const BritenixDownloadUrl As String = "http://software-site.example/download"
    ''' <summary>
    ''' The search term is appended straight after the trailing "pattern=", so callers must supply
    ''' text that is already valid in a query string.
    ''' </summary>
    Public Const BritenixSearchUrl As String = "http://software-site.example/searchapi1.php?pattern="
    Public Const BritenixW8VersionFile As String = "http://software-site.example/version/BRITENIX_W8.txt"
    Public Const britenix_special As String = "http://software-site.example/"
    ''' <summary>
    ''' Unlike the constants above it, this location is a variable, so code can repoint it at run
    ''' time.
    ''' </summary>
    Public BRITENIX_path As String = "http://software-site.example/win8"

    ''' <summary>
    ''' These counters have no initializer, so each starts at 0 and presumably tracks how many
    ''' entries of the matching array further down are in use.
    ''' </summary>
    Public NumberOfBeta_updates As Integer
    Public NumberOfIE10_updates As Integer
    Public NumberOfIE11_updates As Integer
    Public NumberOfRSAT_updates As Integer
    Public NumberOfADLDS_updates As Integer
    Public NumberOfWIF_updates As Integer
    Public NumberOfWUA_updates As Integer
    Public NumberOfEmbedded_updates As Integer
    Public NumberOfOther_Addition_updates As Integer
    Public NumberOfCluster_updates As Integer
    Public NumberOfMediaServer_updates As Integer
    Public NumberOfremoteFX_updates As Integer
    Public NumberOfwmp_Network_sharing_updates As Integer
    Public NumberOfHyperV_updates As Integer
    Public NumberOfADFS_updates As Integer
    Public NumberOfBPA_updates As Integer
    Public NumberOfDriver_updates As Integer
    Public NumberOfIIS_updates As Integer
    Public NumberOfNFS_updates As Integer
    Public NumberOfMSMQ_updates As Integer
    Public NumberOfSNMP_updates As Integer
    Public NumberOfSUA_updates As Integer
    Public NumberOfNET35_updates As Integer
    Public NumberOfGroupP_updates As Integer
    Public NumberOfVMdriver_updates As Integer
    Public Number_Of_DVD_Prohibition_updates As Integer

    ''' <summary>
    ''' In VB the number in the declaration is the upper bound, so this array has 1001 slots
    ''' (indices 0 to 1000), and AnzSuperseded tracks how many of them are filled.
    ''' </summary>
    Public Superseded(1000) As Super
    Public AnzSuperseded As Integer = 0

    ''' <summary>
    ''' Index range is 0 to 600, so 601 link entries fit before an index goes out of bounds.
    ''' </summary>
    Public Update_Link(600) As Update_links
    Public AnzUpdateLinks As Integer = 0

    Public PackSpezi(300) As Package
    Public NumberOfSpezi As Integer = 0

    ''' <summary>
    ''' The three keep and permanent lists hold 101, 51 and 11 KB numbers respectively, indices 0 up
    ''' to the declared bound.
    ''' </summary>
    Public GDR_Updates_to_Keep(100) As Int64
    Public NumberOfGDR_Updates_to_Keep As Integer = 0
    Public Permanent_update(50) As Int64
    Public NumberOfPermanent_updates As Integer = 0
    Public LDR_Updates_to_Keep(10) As Int64
    Public NumberOfLDR_Updates_to_Keep As Integer = 0
    Public Beta_Updates(100) As Int64
    Public IE10_Updates(30) As Int64
    Public IE11_Updates(30) As Int64
    Public RSAT_Updates(30) As Int64
    Public ADLDS_Updates(30) As Int64
    Public WIF_Updates(30) As Int64
    Public WUA_Updates(30) As Int64
    Public Embedded_Updates(30) As Int64
    ''' <summary>
    ''' Other_Addition_Updates and BPA_Updates hold KB_and_Name records, while the neighbouring
    ''' lists hold bare Int64 numbers.
    ''' </summary>
    Public Other_Addition_Updates(30) As KB_and_Name
    Public Cluster_Updates(30) As Int64
    Public MediaServer_Updates(30) As Int64
    Public remoteFX_Updates(10) As Int64
    Public wmp_Network_sharing_Updates(30) As Int64
    Public HyperV_Updates(30) As Int64
    Public ADFS_Updates(30) As Int64
    Public BPA_Updates(30) As KB_and_Name
    Public Driver_Updates(100) As Int64
    Public IIS_Updates(30) As Int64
    Public NFS_Updates(30) As Int64
    Public MSMQ_Updates(30) As Int64
    Public SNMP_Updates(30) As Int64
    Public SUA_Updates(30) As Int64
    Public NET35_Updates(50) As Int64
    Public GroupP_Updates(30) As Int64
    Public VMdriver_Updates(100) As Int64
    Public DVD_Prohibition_updates(20) As Int64

    ''' <summary>
    ''' Private, so this link table and its count are visible only inside MainProgram. Its 2001
    ''' slots make it the largest link store here.
    ''' </summary>
    Private Direct_Link(2000) As Update_links
    Private AnzDirectLinks As Integer

    Public KB_Pending As Integer
    Public Install_time_length_of_input_file As Integer


    ''' <summary>
    ''' All four click flags are declared in one statement and start as False.
    ''' </summary>
    Public CancelClicked, OKClicked, JaClicked, NeinClicked As Boolean

    Public KB2771431_is_Installed As Boolean = False
    ''' <summary>
    ''' These are compile-time constants, so any If that tests one of them always takes the same
    ''' branch. KB2981685 is the only one set to False.
    ''' </summary>
    Private Const KB2771431_is_Superseded As Boolean = True
    Public KB2821895_is_Installed As Boolean = False
    Private Const KB2821895_is_Superseded As Boolean = True
    Public KB2871777_is_Installed As Boolean = False
    Private Const KB2871777_is_Superseded As Boolean = True
    Public KB2981685_is_Installed As Boolean = False
    Private Const KB2981685_is_Superseded As Boolean = False
    Public MediaCenter_is_Installed As Boolean = False
    Public Language_it_IT_is_installed As Boolean = False
    Public Language_de_DE_is_installed As Boolean = False


    ''' <summary>
    ''' Each of the four counter arrays has 51 Int32 slots, indices 0 to 50.
    ''' </summary>
    Private Counters_in(50) As Int32
    Private Counters_new(50) As Int32
    Private Counters_remove(50) As Int32
    Private Counters_ADD(50) As Int32
    Public Check_for_superseded As Boolean = True
    Public Check_for_GDR_if_LDR_present As Boolean = False

    Public Open_in_Excel_possible As Boolean = False
    Public Open_in_Notepad_possible As Boolean = False
    Public Open_in_CSVFileView_possible As Boolean = False

    ''' <summary>
    ''' Starting at 0 matches none of the edition codes below, whose values run from 1 to 18 plus
    ''' -7.
    ''' </summary>
    Public FoundationTypeInp As Integer = 0
    Public Foundation_is_Server As Boolean = False
    Public Foundation_is_PE As Boolean = False
    Public Foundation_is_Client As Boolean = False
    Public Foundation_is_arm As Boolean = False
    Public Foundation_is_x86 As Boolean = False
    Public Foundation_is_x64 As Boolean = False
    Public Foundation_is_Enterprise As Boolean = False
    Public Foundation_is_Embedded As Boolean = False

    Public Foundation_is_Domain_Controller_Possible As Boolean = False
    Public Foundation_is_Cluster_Server_Possible As Boolean = False
    Public Foundation_is_VMDriver_Possible As Boolean = False
    Public Foundation_is_HyperV_Possible As Boolean = False
    Public Foundation_is_WMP_Possible As Boolean = False

    Public IE11_is_installed As Boolean = False
    Public IE10_is_installed As Boolean = False
    Public RSAT_is_installed As Boolean = False
    Public ADLDS_is_installed As Boolean = False
    Public VPC_is_installed As Boolean = False
    Public WIF_is_installed As Boolean = False
    Public WUA_is_installed As Boolean = False

    Public Other_Addition_is_installed As Boolean = False

    Public Other_Addition_Txt As String = ""
    Public SystemReadiness_is_installed As Boolean = False

    Public WinHelp_is_installed As Boolean = False
    Public LockDownManager_is_installed As Boolean = False
    Public EssConnector_is_installed As Boolean = False
    Public NTBackup_is_installed As Boolean = False
    Public BrowserChoice_is_installed As Boolean = False
    Public CameraCodec_is_installed As Boolean = False
    Public DirectAccess20_is_installed As Boolean = False
    Public WindowsActivation_is_installed As Boolean = False
    Public WinMan_is_installed As Boolean = False
    Public ClientBPA_is_installed As Boolean = False
    Public ServerAddition_is_installed As Boolean = False
    Public ADFS_is_installed As Boolean = False
    Public MediaServer_is_installed As Boolean = False
    Public ServerBPA_is_installed As Boolean = False
    Public ServerBPA_Txt As String = ""
    Public RTM_FILES_FOUND As Boolean = False

    ''' <summary>
    ''' Edition codes. Each product variant gets a distinct integer, and W2012FoundationTest reuses
    ''' the Foundation value 7 with a negative sign.
    ''' </summary>
    Public Const W8x64 As Integer = 1
    Public Const W8x86 As Integer = 2
    Public Const W8arm As Integer = 3
    Public Const W2012core As Integer = 4
    Public Const W2012server As Integer = 5
    Public Const W2012HyperV As Integer = 6
    Public Const W2012Foundation As Integer = 7
    Public Const W2012FoundationTest As Integer = -7
    Public Const W2012StorageStd As Integer = 8
    Public Const W2012StorageWG As Integer = 9
    Public Const W8PE_x86 As Integer = 10
    Public Const W8PE_x64 As Integer = 11
    Public Const W8PE_arm As Integer = 12
    Public Const W2012MPS As Integer = 13
    Public Const W2012EssentialsSBS As Integer = 14
    Public Const W7Ex64 As Integer = 15
    Public Const W7Ex86 As Integer = 16
    Public Const W7Ex64I As Integer = 17
    Public Const W7Ex86I As Integer = 18

    Public Const Win8_SP1_KB_number As Integer = 1 ' value to tell that SP1 is the Service Pack

    ''' <summary>
    ''' Fixed display and identifier strings for optional components. They are compared and shown
    ''' exactly as written here.
    ''' </summary>
    Public Const SystemReadiness As String = "SystemReadiness"
    Public Const WinHelp As String = "WinHelp"
    Public Const LockdownManager As String = "LockDown Manager"
    Public Const EssConnector As String = "2012R2 Esssentials Connector"
    Public Const NTBackup As String = "NTBackup"
    Public Const BrowserChoice As String = "BrowserChoice"
    Public Const CameraCodec As String = "Microsoft Camera Codec"
    Public Const DirectAccess20 As String = "Direct Access 2.0"
    Public Const WindowsActivation As String = "WindowsActivation"
    Public Const WinMan As String = "WinMan"
    Public Const ClientBPA As String = "ClientBPA"
    Public Const ServerAdditions As String = "ServerAdditions"
    Public Const ServerBPA As String = "ServerBPA"

    ''' <summary>
    ''' WinType has 21 slots (0 to 20), counted by anztyps. TYPEN has 101 slots.
    ''' </summary>
    Public WinType(20) As String
    Public anztyps As Integer = 0
    Public TYPEN(100) As BRITENIX_TYPE
    Public Updates_to_Add As Integer = 0
    ''' <summary>
    ''' 3001 slots (0 to 3000) for the packages read from the input list.
    ''' </summary>
    Public PackInput(3000) As Package                                              'data from the input list
    ''' <summary>
    ''' The per-thread arrays below have indices 0 to 10, so at most 11 threads can each have their
    ''' own rate and remaining-time slot.
    ''' </summary>
    Public MaxNumberofThreads As Integer = 3
    ''' <summary>
    ''' An Integer and not a Boolean. It starts at 0, so any nonzero value has to be tested as an
    ''' integer.
    ''' </summary>
    Public cancel_all_downloads As Integer = 0
    ''' <summary>
    ''' This is the text "FALSE" and not a Boolean, so checks on it must compare strings.
    ''' </summary>
    Public show_download_details As String = "FALSE"
    Public Number_of_Threads_Running As Integer = 0
    Public Download_Rates_of_Threads(10) As Int64
    Public Download_Ticks_Remaining(10) As TimeSpan

    Public Do_not_check_for_new_version As Boolean = False
    Public USE_cab_Files As Boolean = False
    Public DVD_Image As Boolean = False
    Public VHD_Drive As Boolean = False


    ''' <summary>
    ''' Declared with no bounds, so this array is Nothing until it is ReDim'd, and indexing it
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Public super_ADD() As Integer

    ''' <summary>
    ''' Each language list has 101 slots, paired with its own count starting at 0.
    ''' </summary>
    Public Language_codes(100) As Language_type
    Public Number_of_Language_Codes As Integer = 0
    Public Language_installed(100) As Language_type
    Public Number_of_Language_installed As Integer = 0
    Public IE11_Language_installed(100) As Language_type
    Public IE11_Number_of_Language_installed As Integer = 0


    Public Number_of_LIPPacks As Integer = 0
    Public Pending_updates_exists As Boolean = False
    ''' <summary>
    ''' Both bad-package counters start at 0 and are separate from the good-package counts above.
    ''' </summary>
    Public Number_of_BAD_input_Packages As Integer = 0
    Public Number_of_BAD_RTM_input_Packages As Integer = 0

    Public InputEditionName As String = ""

    ''' <summary>
    ''' These option objects are created once when the module is first accessed and are then shared
    ''' by all code that uses them.
    ''' </summary>
    Public getop1 As New Get_Check_Options1
    Public getop2 As New Get_Check_Options2
    Public getout As New Get_Output_Options

End Module
