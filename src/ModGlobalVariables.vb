''' <summary>
''' Holds the program-wide state that the scanning screens share: enums that name database fields,
''' structures shaped like table rows, and globals for the inbound, outbound and pallet-unloading
''' flows. typG carries the freight bill in progress. The view screen lists typG.typScan, rebuilds
''' that array from its list after deletes, and then writes typG back. It writes one row per scan to
''' TempIT and a single summary row to TempFB.
''' </summary>
Module ModGlobalVariables

    Public Enum tFBillsDatabaseFields
        strID_Field
        strinitdrv_field
        strinitmgr_field
        intqtyhelp_field
        strSignature_Field
    End Enum
    ''' <summary>
    ''' Its members count from 0 in the same order as the eight values the view screen inserts into
    ''' TempFB, so reordering them breaks that match.
    ''' </summary>
    Public Enum tTempFBDatabaseFields
        intqtyhelp_temp
        intqtyscan_temp
        intqtytotal_temp
        strfbill_temp
        strinitdrv_temp
        strinitmgr_temp
        strscanlast_temp
        strstorenum_temp
    End Enum
    ''' <summary>
    ''' Its members follow the order of the two values inserted into each TempIT row, dtmScan then
    ''' strScan.
    ''' </summary>
    Public Enum tTempITDatabaseFields
        dtmscan_field
        strscan_field
    End Enum
    Public Enum tSyncDatabaseFields
        strHotSync_Field
    End Enum

    Public InBoundUser As String
    Public InBoundTrailer As String
    Public InBoundSeal As String
    Public InBoundType As Int16
    Public InBoundGroup As String
    Public InBoundStatus As Int16

    Public Structure udtItemData
        Public strUser As String
        Public strTrailer As String
        Public strSeal As String
        Public intType As Int16
        Public strGroup As String
        Public strStore As String
        Public intStatus As Int16
        Public strItemMatch As String
        Public strScanData As String
        Public IntSrItemNum As Integer
        Public strType As String
        Public DatetimeScan As DateTime
    End Structure
    Public ItemData() As udtItemData
    Public ItemOverData() As udtItemData
    Public TempInBoundData() As udtItemData
    Public Structure udtInBoundSummary
        Public TotalScan As Integer
        Public LastScan As String
        Public LastScanTime As DateTime
    End Structure
    Public InboundSummary As udtInBoundSummary

    Public Structure udtItemsRecord
        Public strID As String
        Public strItem As String
        Public dtmStamp As Date
        Public strStatus As String
    End Structure
    Public Structure udtFBillsRecord
        Public strID As String
        Public strInitDrv As String
        Public strInitMgr As String
        ''' <summary>
        ''' Integer, as the matching field in udtTempFBRecord and udtGlobals.
        ''' </summary>
        Public intQtyHelp As Integer
        Public strSignature As String
    End Structure


    ''' <summary>
    ''' These are the udtGlobals fields without the scan array. The save copies each field from typG
    ''' into this record and inserts it as one TempFB row. Before the insert it deletes every row
    ''' whose strFBill is not 'A'. A Nothing string in this record is stored as an empty string.
    ''' </summary>
    Public Structure udtTempFBRecord
        Public intQtyHelp As Integer
        Public intQtyScan As Integer
        Public intQtyTotal As Integer
        Public strFBill As String
        Public strInitDrv As String
        Public strInitMgr As String
        Public strScanLast As String
        Public strStoreNum As String
    End Structure

    ''' <summary>
    ''' The save deletes TempIT rows whose strScan is not 'A' and then inserts one of these records
    ''' for each kept scan. A Nothing strScan is stored as an empty string.
    ''' </summary>
    Public Structure udtTempITRecord
        Public dtmScan As DateTime
        Public strScan As String
    End Structure

    Public TempScandata As String

#Region "OutBound"
    'OUTBOUND - GLOBAL VALUES
    Public OutBoundUser As String
    Public OutBoundStore As String
    Public Structure udtOutBoundItemData
        Public strUser As String
        Public strStore As String
        Public strScanData As String
        Public IntSrItemNum As Integer
        Public DatetimeScan As DateTime
    End Structure

    Public OutBoundItemData() As udtOutBoundItemData
    Public TempOutBoundData() As udtOutBoundItemData
    Public Structure udtOutBoundSummary
        Public TotalScan As Integer
        Public TotalScanStore As Integer
        Public MaxStoreScan As Integer
        Public LastScan As String
        Public LastScanTime As DateTime
    End Structure

    Public OutBoundSummary As udtOutBoundSummary
    ''' <summary>
    ''' When the save finds no old scan whose text matches a kept row, Array.Find returns a default
    ''' udtScan, and strStatus becomes Nothing.
    ''' </summary>
    Public Structure udtScan
        Public dtmScan As DateTime
        Public strScan As String
        ''' <summary>
        ''' OK or OVER. The view screen's save carries it over from the scan of the same item.
        ''' </summary>
        Public strStatus As String
    End Structure
#End Region


#Region "PalletUnloading"
    'Pallet Unloading - Global Variables
    Public PalletUser As String
    Public PalletStore As String
    Public PalletGroup As String
    Public PalletType As String
    Public TempPalletData() As udtItemData

    Public ExitDecision As Boolean
    Public ReadyForTransfer As Boolean
    Public Structure udtPalletSummary
        Public TotalScan As Integer
        Public StoreItems As Integer
        Public strLastStore As String
        Public LastScan As String
        Public LastScanTime As DateTime
    End Structure
    Public PalletSummary As udtPalletSummary


#End Region

    Public bValidate As Boolean 'Item Validated check in BD or Not 

    'Global Variables for Barcode information
    Public intBarcodeLength As Integer

    ''' <summary>
    ''' Both the view screen's listing and its save read and overwrite this record in place, so
    ''' other screens see the edited scan list afterwards.
    ''' </summary>
    Public typG As udtGlobals

    Public Structure udtGlobals
        Public intQtyHelp As Integer
        Public intQtyScan As Integer
        ''' <summary>
        ''' This is the number of valid entries in typScan. The save sets it to the list's row
        ''' count. Cancel compares the list's row count with this value to decide whether unsaved
        ''' deletes exist.
        ''' </summary>
        Public intQtyTotal As Integer
        Public strFBill As String
        Public strInitDrv As String
        Public strInitMgr As String
        Public strScanLast As String
        Public strStoreNum As String
        ''' <summary>
        ''' The valid scans sit in slots 0 to intQtyScan-1. The save's ReDim to intQtyScan gives one
        ''' extra slot, so keeping 3 rows yields slots 0 to 3, and slot 3 stays at its default.
        ''' </summary>
        Public typScan() As udtScan
    End Structure
    Public intGroupLength As Integer

    Public dbFBills As Long
    Public dbItems As Long
    Public dbSync As Long
    Public dbTempFB As Long
    Public dbTempIT As Long
    Public blnEditEnable As Boolean
    Public blnOBValidate As Boolean
    Public blnSDValidate As Boolean
End Module
'End GlobalVariables
