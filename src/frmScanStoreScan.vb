#Region "Notes"
'Progress Notes

'frmScan:2006.03.22
' -intItemCount charactor count setup from general table
' -Current Item is passed to the next Freight Bill so you dont have to rescan the first item
' -acrstorescan barcode read problem fix
'2005.02.26
' add view screen
' fix scan variable pass between forms
' add store length input on wizard and check when scanned by defined length


#End Region

#Region "Imports"
Imports Intermec.DataCollection.BarcodeReadEventArgs
Imports System.Drawing
Imports System.Data.SQLServerCE
#End Region

Public Class frmScanStoreScan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The scanner is turned off and released on every close, whether from Finish, Cancel or View.
    ''' frmScan_Load creates a new reader each time the form loads.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        bcrStorescan.ScannerEnable = False
        bcrStorescan.Dispose()
        MyBase.OnClosing(e)
    End Sub

#Region "Form"
    Private Sub frmScan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A new reader is created and enabled on each load. Threaded reading is switched on so
        ' that scans arrive through bcrStorescan_BarcodeRead.
        bcrStorescan = New Intermec.DataCollection.BarcodeReader
        bcrStorescan.ScannerEnable = True
        bcrStorescan.ThreadedRead(True)
        ' Setup_frmScan fills in the controls from typG before ScaleDown resizes them.
        Setup_frmScan()
        Call ScaleDown(Me)
    End Sub
    Private Sub frmscan_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

#Region "Subroutines"
    Private Sub ItemScan()
        '===========================================================================
        'Old
        'Project: EPAD_Studio
        'Function: ItemScan
        'Created: 10/06/06
        'Purpose: Process the interaction from the scanner module to add
        '         the read store to the freight bill create process.
        ' Start the process here of scanning the store barcode
        ' first check for duplication and then length checking
        'code completes the read and writes the info to the screen
        'Code fail and gives the error message.

        'Modulus:  form click or barcode buttons
        'Scanning item from event
        'Used Variables
        'udtScan(1), strFBill, .intQtyScan, .intQtyHelp, .intQtyTotal
        '.strScanLast, .strInitDrv, .strInitMgr, .strStoreNum
        'Subroutines(internal and external)
        'Form.lblItemCount.Text
        'Variable Database Tables
        'Modifies - TempFB, TempIT
        'Items - TempIT
        'FBills - TempFB
        'Stores - strStoreNum ========NA
        '===========================================================================

        ' Declarations

        'Status of duplicate check
        Dim blnDuplicate As Boolean
        Dim curTempTemp As SqlCeCommand
        Dim curTempStore As SqlCeCommand
        Dim cntTempTemp As Integer
        Dim intItemNum As Integer
        Dim datareadLocal As SqlCeDataReader
        Dim strStoreTest As String

        'Connection String
        Dim conMain As SqlCeConnection = Nothing
        ' This path must match the one used in cmdFinish_Click, because both work on the same
        ' local database.
        Dim strConnectionString As String = _
            "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
        Dim strSQL As String
        Dim strStatusMain As String
        Dim strLocation As String

        ' Variable Initialize
        strSQL = ""
        cntTempTemp = 0
        strStatusMain = ""
        strStoreTest = ""
        '
        ' Length checking
        '
        If typG.strScanLast.Trim.Length <> intBarcodeLength Then
            ' Reached when the trimmed scan is not exactly intBarcodeLength characters long.
            ' Nothing is stored and the count is unchanged.
            Beep()
            MsgBox("Incorrect Item Length ! ..")
            Exit Sub
        End If

        '
        ' Check For Duplicate
        '
        strLocation = "Find Dupe"
        blnDuplicate = False
        ' The duplicate check looks only at scans already in memory for this bill, by exact string
        ' match. When intQtyScan is 0 the loop does not run.
        For intItemNum = 1 To typG.intQtyScan
            If typG.strScanLast = typG.typScan(intItemNum - 1).strScan Then
                blnDuplicate = True
                Exit For
            End If
        Next intItemNum
        '
        ' Duplicate Test
        '
        strLocation = "Note Dupe"
        ' A duplicate is shown only in the count label, with no message box. It never reaches the
        ' database.
        If blnDuplicate = True Then
            lblItemCount.Text = "DUPLICATE"
            Beep()
            Exit Sub
        End If

        Try
            'Start of Main Try Block
            '
            'Open DB for Normal Item Scan Process
            '
            strLocation = "Check Store"
            ' The connection is opened only after the in-memory length and duplicate checks have
            ' passed.
            conMain = New SqlCeConnection(strConnectionString)
            conMain.Open()
            strStatusMain = "OK"
            '
            'Store Check
            '
            If blnSDValidate Then
                ' The store check runs only when blnSDValidate is set. When it is off, every scan
                ' that passes the length and duplicate checks is kept with status "OK". If several
                ' MasterFBill rows match, strStoreTest ends up holding the first column of the
                ' last row read.
                strSQL = "select FBill,Item FROM MasterFBill where Item = @Item"
                curTempStore = New SqlCeCommand(strSQL, conMain)
                curTempStore.Parameters.Add(New SqlCeParameter("@Item", typG.strScanLast))
                datareadLocal = curTempStore.ExecuteReader()
                Do While datareadLocal.Read()
                    strStoreTest = Trim(datareadLocal.Item(0))
                    cntTempTemp += 1
                Loop

                datareadLocal.Close()
                If cntTempTemp = 0 Then
                    Beep()
                    ' An item with no MasterFBill row is rejected if the user answers No. If the
                    ' user answers Yes, it is kept with status "OVER".
                    If MsgBox("Item is OVER, continue ?", vbYesNo) = MsgBoxResult.No Then
                        strStatusMain = ""
                        conMain.Close()
                        Exit Sub
                    End If
                    strStatusMain = "OVER"
                End If
                If cntTempTemp > 0 Then
                    ' The first column of the matching MasterFBill row is compared with
                    ' typG.strStoreNum. On a mismatch the scan is rejected, nothing is stored, and
                    ' the count does not change.
                    If strStoreTest = typG.strStoreNum Then
                        strStatusMain = "OK"
                    ElseIf strStoreTest <> typG.strStoreNum Then
                        Beep()
                        MsgBox("Wrong Store !!")
                        strStatusMain = ""
                        conMain.Close()
                        Exit Sub
                    End If
                End If
            End If ' If blnSDValidate Then
            '

            strLocation = "List.Add"
            ' typScan holds exactly intQtyScan entries at indexes 0 to intQtyScan-1, so the upper
            ' bound is raised to the current count before the count is increased. For example,
            ' after 3 scans the bound becomes 3, the new scan goes into index 3 and the count
            ' becomes 4.
            ReDim Preserve typG.typScan(typG.intQtyScan)
            typG.typScan(typG.intQtyScan).dtmScan = Now()
            typG.typScan(typG.intQtyScan).strScan = typG.strScanLast
            typG.typScan(typG.intQtyScan).strStatus = strStatusMain
            typG.intQtyScan += 1
            lblItemCount.Text = CStr(typG.intQtyScan) & " of " & CStr(typG.intQtyTotal)
            txtLastScan.Text = typG.strScanLast

            '
            ' Save temp data into database SD
            '

            '
            'Delete items in TempFB with not blank = A
            strLocation = "Delete TempFB"
            strSQL = ""
            cntTempTemp = 0
            ' TempFB keeps a single progress row that is replaced on every accepted scan. Rows
            ' whose strFBill is 'A' are never deleted here.
            strSQL = "select * FROM TempFB where strFBill <>'A'"
            curTempTemp = New SqlCeCommand(strSQL, conMain)
            datareadLocal = curTempTemp.ExecuteReader()
            Do While datareadLocal.Read()
                cntTempTemp += 1
            Loop
            datareadLocal.Close()
            If cntTempTemp > 0 Then
                strSQL = "DELETE FROM TempFB where strFBill <>'A'"
                curTempTemp = New SqlCeCommand(strSQL, conMain)
                curTempTemp.ExecuteNonQuery()
            End If
            '
            ' Add temp fb data into database for restart
            '
            Dim udtTempFBTemp As udtTempFBRecord
            udtTempFBTemp.intQtyHelp = typG.intQtyHelp
            udtTempFBTemp.intQtyScan = typG.intQtyScan
            udtTempFBTemp.intQtyTotal = typG.intQtyTotal
            udtTempFBTemp.strFBill = typG.strFBill
            udtTempFBTemp.strInitDrv = typG.strInitDrv
            udtTempFBTemp.strInitMgr = typG.strInitMgr
            udtTempFBTemp.strScanLast = typG.strScanLast
            udtTempFBTemp.strStoreNum = typG.strStoreNum
            strLocation = "Insert TempFB"
            ' No column list is given, so the value order must match the TempFB column order. The
            ' counts are joined into the SQL text as integers, and the strings go in as
            ' parameters.
            strSQL = "INSERT INTO TempFB VALUES " & _
                "(" & udtTempFBTemp.intQtyHelp & ", " & _
                udtTempFBTemp.intQtyScan & ", " & _
                udtTempFBTemp.intQtyTotal & ", " & _
                "@strFBill, @strInitDrv, @strInitMgr, @strScanLast, @strStoreNum)"
            curTempTemp = New SqlCeCommand(strSQL, conMain)
            curTempTemp.Parameters.Add(New SqlCeParameter("@strFBill", If(udtTempFBTemp.strFBill, "")))
            curTempTemp.Parameters.Add(New SqlCeParameter("@strInitDrv", If(udtTempFBTemp.strInitDrv, "")))
            curTempTemp.Parameters.Add(New SqlCeParameter("@strInitMgr", If(udtTempFBTemp.strInitMgr, "")))
            curTempTemp.Parameters.Add(New SqlCeParameter("@strScanLast", If(udtTempFBTemp.strScanLast, "")))
            curTempTemp.Parameters.Add(New SqlCeParameter("@strStoreNum", If(udtTempFBTemp.strStoreNum, "")))
            curTempTemp.ExecuteNonQuery()

            '
            ' Add temp items into database for restart
            '
            Dim udtTempITTemp As udtTempITRecord
            strLocation = "DB.Add"
            ' TempIT gains one row per accepted scan while TempFB is overwritten, so together they
            ' hold the running totals and every scanned item for a restart. intQtyScan was already
            ' increased, so the newest scan is at intQtyScan - 1.
            udtTempITTemp.dtmScan = typG.typScan(typG.intQtyScan - 1).dtmScan
            udtTempITTemp.strScan = typG.typScan(typG.intQtyScan - 1).strScan

            strLocation = "Insert TempIT"
            strSQL = "INSERT INTO TempIT VALUES (@dtmScan, @strScan)"
            curTempTemp = New SqlCeCommand(strSQL, conMain)
            ' The scan's date and time are written to TempIT, as cmdFinish later writes them to Items.
            curTempTemp.Parameters.Add(New SqlCeParameter("@dtmScan", udtTempITTemp.dtmScan))
            curTempTemp.Parameters.Add(New SqlCeParameter("@strScan", If(udtTempITTemp.strScan, "")))
            curTempTemp.ExecuteNonQuery()
            conMain.Close()
            conMain.Dispose()
            cmdView.Enabled = (typG.intQtyScan > 0)
            ' The buttons are refreshed only when a scan is accepted and saved. Early exits leave
            ' them as they were.
            cmdFinish.Enabled = (typG.intQtyScan > 0 And txtInitials.Text <> "")

        Catch ex As Exception ' Freight Bill Read Catch
            'Error Trap
            conMain.Close()
            ' If an exception comes after the list add, the scan stays counted in memory and on
            ' screen even though the TempFB or TempIT write may not have happened.
            conMain.Dispose()
            MsgBox("location=" & strLocation & ex.ToString)
        End Try ' Freight Bill Read Catch
    End Sub
    ''' <summary>
    ''' Called on load and on every change to the initials. A total of 0 shows "Not Ready". Zero
    ''' scans against a total shows "Scan 1st Item" and hides the carried-over last scan.
    ''' </summary>
    Public Sub Setup_frmScan()
        '===========================================================================
        'Project: EPAD_Studio
        'Function: Setup_frmScan
        'Created: 09/09/06
        'Purpose: initialise variables and setup screen after load
        ' or when changes are made to variables on screen

        'Modulus:  form load of frmScan
        'Used Variables
        'typG.intQtyTotal, typG.intQtyScan, typG.strScanLast, typG.strInitMgr
        'Variable Database Tables
        'NA
        'Subroutenes(internal and external)
        'txtLastScan.text, txtInitials.text, lblItemCount.text, txtSign.text
        'txtLastSCan.enabled, txtInitials.enabled, cmdFinish.enabled, cmdView.enabled
        '===========================================================================

        'Initialize the status information screen
        txtLastScan.Text = typG.strScanLast
        txtInitials.Text = typG.strInitMgr

        If typG.intQtyTotal > 0 Then
            lblItemCount.Text = CStr(typG.intQtyScan) & " of " & CStr(typG.intQtyTotal)
            If typG.intQtyScan = 0 Then
                lblItemCount.Text = "Scan 1st Item"
                txtLastScan.Text = ""
            End If
        Else
            lblItemCount.Text = "Not Ready"
        End If

        Dim blnBillNotBlank As Boolean
        blnBillNotBlank = (typG.strFBill <> "")
        ' Scanning and initials stay disabled until a freight bill number is set, and the
        ' signature is cleared when there is none.
        txtLastScan.Enabled = blnBillNotBlank
        txtInitials.Enabled = blnBillNotBlank
        If Not blnBillNotBlank Then txtSign.Text = ""

        'Initialize the sign send button
        cmdFinish.Enabled = typG.intQtyScan > 0 And txtInitials.Text <> ""
        cmdView.Enabled = (typG.intQtyScan > 0)

    End Sub
    ''' <summary>
    ''' Setup_frmScan writes the trimmed initials back into txtInitials, so spaces typed at either
    ''' end are removed.
    ''' </summary>
    Private Sub txtInitials_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInitials.TextChanged
        '===========================================================================
        'Project: EPAD_Studio
        'Function: txtInitials_TextChanged
        'Created: 07/13/06
        'Purpose: when initials are changed on the screen reflect that change in the 
        ' variable typG.strMrg
        'Modulus: Manger initials screen on frmScan
        'Used Variables
        'typG.strInitMgr

        'Variable Database Tables
        'NA
        'Subroutenes(internal and external)
        ' Setup_frmScan()
        '===========================================================================
        'save the intitials when changed on the screen
        typG.strInitMgr = Trim(txtInitials.Text)

        'call setup
        Call Setup_frmScan()
    End Sub
    Private Sub cmdFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFinish.Click
        '===========================================================================
        'Project: EPAD_Studio
        'Function: cmdFinish_Click
        'Created: 07/13/06
        'Modified: 09/09/06
        'Purpose: this function handles
        '1 What happens when the now complete button is pressed
        '2 all the database transfer needed for a complete scan.
        'Modulus:  button click on frmScan
        'Used Variables
        'typG.intQtyScan, typG.intQtyTotal, typG.strFbill, typG.strInitdrv, typG.strInitMgr, typG.typScan
        'Variable Database Tables
        'Items, FBills
        'Subroutenes(internal and external)
        ') 'setup_frmscan()
        '=========================================================================== 
        If txtSign.Text = "" Then
            If MsgBox("Do you want to complete this shipment without a signature?", _
                      MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' Both confirmations must pass before anything is written. Answering No to either leaves
        ' all data and the temp tables untouched.
        If typG.intQtyScan <> typG.intQtyTotal Then
            If MsgBox("The Scanned quantity does not match the Freight Bill quantity.  Do you wish to continue?", _
                      MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        '
        ' Move temp data into database
        '
        Dim strLocation As String
        strLocation = "Init"
        Dim udtFBillsMain As udtFBillsRecord
        Dim udtItemsMain As udtItemsRecord

        'Populate the datatbales using the key values from the
        'freight bills and the barcoded items scanned

        'Freight bills first
        udtFBillsMain.intQtyHelp = typG.intQtyHelp
        udtFBillsMain.strID = typG.strFBill
        udtFBillsMain.strInitDrv = typG.strInitDrv
        udtFBillsMain.strInitMgr = typG.strInitMgr
        udtFBillsMain.strSignature = txtSign.Text
        strLocation = "Master"
        Dim conMain As SqlCeConnection
        Dim strConnectionString As String = _
            "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
        conMain = New SqlCeConnection(strConnectionString)
        Dim curMain As SqlCeCommand
        Dim strSQL As String

        strSQL = "SELECT * FROM FBills WHERE strID=@strID"
        curMain = New SqlCeCommand(strSQL, conMain)
        Try
            conMain.Open()
            'First: write the Freight Bill to the datatable..
            curMain.Parameters.Add(New SqlCeParameter("@strID", If(typG.strFBill, "")))
            Dim datareadLocal As SqlCeDataReader = curMain.ExecuteReader()
            Dim RowCountFBills As Integer = 0
            Do While datareadLocal.Read()
                RowCountFBills += 1
            Loop
            datareadLocal.Close()

            'If there is a value the freight bill already exists and we 
            'are going to update it in the database

            If RowCountFBills > 0 Then
                ' The key and the new strID are the same value, so the bill's ID does not change.
                ' intQtyHelp is joined into the SQL text as an integer.
                strSQL = "UPDATE FBills SET strID=@strID, strInitDrv=@strInitDrv, strInitMgr=@strInitMgr, intQtyHelp=" & _
                udtFBillsMain.intQtyHelp & ", strSignature=@strSignature WHERE strID=@strKey"
                curMain = New SqlCeCommand(strSQL, conMain)
                curMain.Parameters.Add(New SqlCeParameter("@strID", If(udtFBillsMain.strID, "")))
                curMain.Parameters.Add(New SqlCeParameter("@strInitDrv", If(udtFBillsMain.strInitDrv, "")))
                curMain.Parameters.Add(New SqlCeParameter("@strInitMgr", If(udtFBillsMain.strInitMgr, "")))
                curMain.Parameters.Add(New SqlCeParameter("@strSignature", If(udtFBillsMain.strSignature, "")))
                curMain.Parameters.Add(New SqlCeParameter("@strKey", If(udtFBillsMain.strID, "")))
                curMain.ExecuteNonQuery()
                'mark the bill record ready for transer
                ReadyForTransfer = True
                'wrote fbill existing
            ElseIf RowCountFBills = 0 Then
                strSQL = "INSERT INTO FBills VALUES (@strID, @strInitDrv, @strInitMgr, " & _
                udtFBillsMain.intQtyHelp & ", @strSignature)"
                curMain = New SqlCeCommand(strSQL, conMain)
                curMain.Parameters.Add(New SqlCeParameter("@strID", If(udtFBillsMain.strID, "")))
                curMain.Parameters.Add(New SqlCeParameter("@strInitDrv", If(udtFBillsMain.strInitDrv, "")))
                curMain.Parameters.Add(New SqlCeParameter("@strInitMgr", If(udtFBillsMain.strInitMgr, "")))
                curMain.Parameters.Add(New SqlCeParameter("@strSignature", If(udtFBillsMain.strSignature, "")))
                curMain.ExecuteNonQuery()
                'mark the bill record ready for transer
                ReadyForTransfer = True
                'wrote fbill new
            Else
                'unknown condition
                MsgBox("An undefined error occured saving FBill info.Cannot save scanned item information", MsgBoxStyle.Exclamation)
                'did not write fbill
            End If

            strLocation = "DB.Close:FBills"
            'Save the scanned and unscanned items 
            strLocation = "Scanned"
            ' Every scan in memory is written, including those marked "OVER". The status column
            ' carries that mark through to Items.
            For intCounter As Integer = 1 To typG.intQtyScan
                udtItemsMain.dtmStamp = typG.typScan(intCounter - 1).dtmScan
                udtItemsMain.strItem = typG.typScan(intCounter - 1).strScan
                udtItemsMain.strID = typG.strFBill
                udtItemsMain.strStatus = typG.typScan(intCounter - 1).strStatus
                'store it in the database table
                strSQL = "INSERT INTO Items VALUES (@strID, @strItem, @dtmStamp, @strStatus)"
                curMain = New SqlCeCommand(strSQL, conMain)
                curMain.Parameters.Add(New SqlCeParameter("@strID", If(udtItemsMain.strID, "")))
                curMain.Parameters.Add(New SqlCeParameter("@strItem", If(udtItemsMain.strItem, "")))
                ' The stamp is passed as text. Its format follows the device culture setting.
                curMain.Parameters.Add(New SqlCeParameter("@dtmStamp", CStr(udtItemsMain.dtmStamp)))
                curMain.Parameters.Add(New SqlCeParameter("@strStatus", If(udtItemsMain.strStatus, "")))
                curMain.ExecuteNonQuery()
            Next intCounter

            'Save scanned items
            'handle the editing of the items read decide to add update or ignore
            strLocation = "DB.Close:Items"

            'Delete items in TempFB
            strLocation = "Clear Temp"
            ' The temp tables are cleared only after the FBills and Items writes have all run. No
            ' transaction wraps these writes. A failure part way through leaves the FBills row and
            ' any Items already inserted. TempFB, TempIT and the in-memory scans stay as they
            ' were.
            strSQL = "DELETE FROM TempFB where strFBill <>'A'"
            curMain = New SqlCeCommand(strSQL, conMain)
            curMain.ExecuteNonQuery()
            strSQL = "DELETE FROM TempIT where strScan <>'A'"
            curMain = New SqlCeCommand(strSQL, conMain)
            curMain.ExecuteNonQuery()
            strLocation = "Clean"
            conMain.Close()
            conMain.Dispose()
            'finished catching

            '
            ' Initialize the screen
            '
            typG.intQtyHelp = 0
            typG.intQtyScan = 0
            typG.intQtyTotal = 0
            typG.strFBill = ""
            typG.strInitDrv = ""
            typG.strInitMgr = ""
            ReDim typG.typScan(0)
            typG.strScanLast = ""
            typG.strStoreNum = ""
            ' With intQtyTotal at 0 and no bill, this shows "Not Ready" and disables scanning and
            ' initials before the form closes.
            Call Setup_frmScan()
            Me.Close()

        Catch ex As Exception
            conMain.Close()
            conMain.Dispose()
            MsgBox("location=" & strLocation & ex.ToString)
        End Try ' end the general trap for this block of code
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        '===========================================================================
        'Project: EPAD_Studio
        'Function: cmdCancel_Click
        'Created: 07/14/06
        'Purpose: swith control to the form wizard out of frmscan
        'frmScan
        'Modulus:  button click on frmScan
        'Used Variables

        'Variable Database Tables

        'Subroutenes(internal and external)
        ' this form close not logout middle button
        '===========================================================================

        '
        ' Close This Form
        '
        Me.Close()
    End Sub
    ''' <summary>
    ''' Controls are shrunk in proportion when the form is larger than the working area. Controls
    ''' are never enlarged. Only direct children of frm are changed, and the form's own size is not.
    ''' </summary>
    Public Sub ScaleDown(ByVal frm As Form)
        '===========================================================================
        'Project: EPAD_Studio
        'Type: Function: ScaleDown
        'Created: 07/14/06
        'Purpose: make sure the screen can fit on the mobile unit if not 
        'Modulus:  form load on all forms
        'Used Variables
        'ctl                           System.Windows.Forms.Control
        'intScreenWidth                System.Int32 
        'intScreenHeight               System.Int32 
        'Variable Database Tables

        'Subroutenes(internal and external)

        '===========================================================================
        '
        ' Screen Size Control Down
        '
        Dim ctl As Control
        Dim intScreenWidth As Integer
        Dim intScreenHeight As Integer

        intScreenWidth = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
        intScreenHeight = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height

        'Handle width
        If intScreenWidth < frm.Width Then
            For Each ctl In frm.Controls
                ' For example, with a form 240 wide on a 200-wide screen, a control 121 wide at
                ' Left 60 becomes about 101 wide at Left 50. The result is rounded to an integer.
                ctl.Width = (ctl.Width * intScreenWidth) / frm.Width
                ctl.Left = (ctl.Left * intScreenWidth) / frm.Width
            Next
        End If

        'Handle height
        If intScreenHeight < frm.Height Then
            For Each ctl In frm.Controls
                ctl.Height = (ctl.Height * intScreenHeight) / frm.Height
                ctl.Top = (ctl.Top * intScreenHeight) / frm.Height
            Next
        End If
    End Sub
#End Region

#Region "Click events"
    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        '===========================================================================
        'Project: EPAD_Studio
        'Type: Sub:  cmdView_Click
        'Created: 02/25/07
        'Purpose: Handles the view instead of scan button

        'Modulus:  Form click
        'Used Variables
        'NA

        'Variable Database Tables
        'NA
        'Subroutenes(internal and external)
        'Nothing

        ' Called by: Me Controls From The ControlObject
        ' Comments : (None)
        '===========================================================================
        '
        ' Close this form and open the view screen
        '
        Me.Close()
        ' Me.Close has already run OnClosing, so the scanner is disabled and this form gets no
        ' reads while the view screen is open.
        Dim frmDisplay As New frmViewStoreScan
        frmDisplay.ShowDialog()
        frmDisplay.Dispose()
    End Sub
    ''' <summary>
    ''' An empty string returns True because the loop never runs. Char.IsNumber also accepts Unicode
    ''' numeric characters other than 0 to 9.
    ''' </summary>
    Private Function TestForNumber(ByVal StringToTest As String) As Boolean
        '===========================================================================
        'Project: EPAD_Studio
        'Function: TestForNumber
        'Created: 7/14/06
        'Purpose: test to see if a passed in string is made up of all numbers
        'Modulus:  form click
        'Used Variables
        ' charactercount - type integer to hold the current loop charactor
        ' result - holds the final answer of the test procedure is true all numbers

        'Variable Database Tables
        '
        'Subroutenes(internal and external)
        ' is is technically a function

        ' Called by: other procedures in Modname 
        ' Comments : (None)
        '===========================================================================

        Dim intCharCount As Integer
        Dim blnResult As Boolean
        blnResult = True

        For intCharCount = 0 To StringToTest.Length - 1
            If Not Char.IsNumber(StringToTest, intCharCount) Then
                blnResult = False
                Exit For
            End If
        Next

        TestForNumber = blnResult
    End Function
    Private Sub cmdEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnter.Click
        '===========================================================================
        'Project: EPAD_Studio
        'Type: Sub:  cmdEnter_Click
        'Created: 02/25/07
        'Purpose: Handles the enter instead of scan button

        'Modulus:  Form click
        'Used Variables
        'NA

        'Variable Database Tables
        'NA
        'Subroutenes(internal and external)
        'Nothing

        ' Called by: Me Controls From The ControlObject
        ' Comments : (None)
        '===========================================================================
        '
        ' Transfer memory variable: Save from screen to memory
        '
        typG.strScanLast = Trim(txtLastScan.Text)
        '
        ' Process variable item
        '
        ItemScan()
    End Sub
    Private Sub bcrStorescan_BarcodeRead(ByVal sender As System.Object, ByVal bre As Intermec.DataCollection.BarcodeReadEventArgs) Handles bcrStorescan.BarcodeRead
        '===========================================================================
        'Project: EPAD_Studio
        'Type: Sub:  bcrStorescan_BarcodeRead
        'Created: 02/25/07
        'Purpose: Handles the barcode read from the scanner

        'Modulus:  Barcode Read Event
        'Used Variables
        ' Compiled Barcode Read as string         - strDataBuffer
        ' The short form of the datatype info     - strSymbology

        'Variable Database Tables
        'NA
        'Subroutenes(internal and external)
        'Nothing

        ' Called by: Me Controls From The ControlObject
        ' Comments : (None)
        '===========================================================================
        '
        ' Transfer memory variable: Save from scanner to memory
        '
        typG.strScanLast = bre.strDataBuffer.Trim()
        ' Scanned and typed items go through the same checks and saving in ItemScan.
        Call ItemScan()
    End Sub
#End Region

End Class
