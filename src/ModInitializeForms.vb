' Prepares the inbound, outbound, pallet and store-scan forms, and loads settings and lookup
' tables from a local SQL Server Compact database. The Initialize_ routines center a form, reset
' or fill its fields from the shared ItemData array and summary counters, and enable its buttons
' only when there are scans to view, delete or transfer. Initialize_Settings must run before
' Initialize_frmEditInBound, because the barcode length it loads decides how much of the selected
' list line is the scan. GetMasterFBill and the Update routines each clear a table, except rows
' marked 'A', and then reload it line by line from a pipe-separated text file. The CloseAll
' routines close each form of one workflow.
Option Explicit On

Module ModInitializeForms

    ''' <summary>
    ''' Fills the inbound edit form for the line selected in frmViewInBound. The first
    ''' intBarcodeLength characters of that line are the scan data, and the first ItemData entry
    ''' with the same scan data supplies trailer, seal, group, type and status. Any failure is
    ''' caught and shown as a message, and whatever was already set stays on the form. Failures
    ''' include no selection or a line shorter than the barcode length.
    ''' </summary>
    Public Sub Initialize_frmEditInBound()
        Dim intOrderCount As Integer
        Dim strScanData As String
        Try

            ' The / operator yields a Double, which is converted back to Integer with banker's
            ' rounding. For example, a 240-wide working area and a 235-wide form give 2.5, which
            ' becomes 2.
            frmEditInBound.Left = (Screen.PrimaryScreen.WorkingArea.Width - frmEditInBound.Width) / 2
            frmEditInBound.Top = (Screen.PrimaryScreen.WorkingArea.Height - frmEditInBound.Height) / 2
            frmEditInBound.cmdCancel.Focus()
            ' intBarcodeLength comes from Initialize_Settings. With a length of 12, a line
            ' "123456789012  T55" gives "123456789012". If the line is shorter than the length,
            ' Substring throws and the Catch reports it.
            strScanData = frmViewInBound.lstView.SelectedItem.ToString.Substring(0, intBarcodeLength)
            frmEditInBound.txtItem.Text = strScanData
            ' Index 0 is skipped, so entries live from 1 upward. After ReDim ItemData(0) the upper
            ' bound is 0 and the loop body never runs. Exit For makes the first match win when
            ' scan data repeats.
            For intOrderCount = 1 To ItemData.GetUpperBound(0)
                If ItemData(intOrderCount).strScanData = strScanData Then
                    frmEditInBound.txtTrailer.Text = ItemData(intOrderCount).strTrailer
                    frmEditInBound.txtSeal.Text = ItemData(intOrderCount).strSeal
                    frmEditInBound.txtGroup.Text = ItemData(intOrderCount).strGroup
                    ' SelectedIndex takes the stored number directly, so intType and intStatus
                    ' must be valid positions in the combo lists. An out-of-range value throws and
                    ' ends the copy here.
                    frmEditInBound.cmbType.SelectedIndex = ItemData(intOrderCount).intType
                    frmEditInBound.cmbStatus.SelectedIndex = ItemData(intOrderCount).intStatus
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as the inbound edit form, but the whole selected line, trimmed, is the scan
    ''' data, so the outbound list line must hold only the scan. Only the store is copied.
    ''' </summary>
    Public Sub Initialize_frmEditOutBound()
        Dim intOrderCount As Integer
        Dim strScanData As String
        Try

            frmEditOutBound.Left = (Screen.PrimaryScreen.WorkingArea.Width - frmEditOutBound.Width) / 2
            frmEditOutBound.Top = (Screen.PrimaryScreen.WorkingArea.Height - frmEditOutBound.Height) / 2
            frmEditOutBound.cmdCancel.Focus()
            strScanData = frmViewOutBound.lstView.SelectedItem.ToString.Trim
            frmEditOutBound.txtItem.Text = strScanData
            For intOrderCount = 1 To ItemData.GetUpperBound(0)
                If ItemData(intOrderCount).strScanData = strScanData Then
                    frmEditOutBound.txtStore.Text = ItemData(intOrderCount).strStore
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new outbound scan session. ItemData is cut to its single unused slot 0, which
    ''' discards earlier scans, and the text boxes and scan total are cleared. Because the edit
    ''' forms search the same ItemData, they find nothing afterwards.
    ''' </summary>
    Public Sub Initialize_frmScanOutBound()

        ReDim ItemData(0)
        frmScanOutBound.txtUser.Text = ""
        frmScanOutBound.txtStore.Text = ""
        frmScanOutBound.txtLastScan.Text = ""
        frmScanOutBound.txtTotalScans.Text = ""

        OutBoundSummary.TotalScan = 0
    End Sub

    ''' <summary>
    ''' Closes each form of the inbound workflow, the edit and view forms before the main and scan
    ''' forms.
    ''' </summary>
    Public Sub CloseAllInBoundForms()
        frmEditInBound.Close()
        frmViewInBound.Close()
        frmViewShortInbound.Close()
        frmMainInBound.Close()
        frmScanInBound.Close()
    End Sub
    Public Sub CloseAllOutBoundForms()
        frmEditOutBound.Close()
        frmViewOutBound.Close()
        frmMainOutBound.Close()
        frmScanOutBound.Close()
    End Sub


    Public Sub CloseAllStorescanForms()
        frmMainStoreScan.Close()
    End Sub
    ''' <summary>
    ''' Centers the outbound main form and enables View, Delete All and Transfer only while
    ''' OutBoundSummary.TotalScan is above zero, so a count of zero or less disables all three.
    ''' ExitDecision is reset to False each time the form is prepared.
    ''' </summary>
    Public Sub Initialize_frmMainOutBound()

        frmMainOutBound.Left = (Screen.PrimaryScreen.WorkingArea.Width - frmMainOutBound.Width) / 2
        frmMainOutBound.Top = (Screen.PrimaryScreen.WorkingArea.Height - frmMainOutBound.Height) / 2

        If OutBoundSummary.TotalScan > 0 Then
            frmMainOutBound.cmdView.Enabled = True
            frmMainOutBound.cmdDeleteAll.Enabled = True
            frmMainOutBound.cmdTransfer.Enabled = True
        Else
            frmMainOutBound.cmdView.Enabled = False
            frmMainOutBound.cmdDeleteAll.Enabled = False
            frmMainOutBound.cmdTransfer.Enabled = False
        End If
        ExitDecision = False

    End Sub


    ''' <summary>
    ''' Loads settings into shared globals. The Settings row of Type 'Item' gives the barcode length
    ''' and three flags, then the row of Type 'Group' gives the group length. If several rows match,
    ''' the last row read wins. If either row is missing, a message is shown and the method returns,
    ''' so values not yet read keep their previous contents; an exception is reported the same way.
    ''' </summary>
    Public Sub Initialize_Settings()
        Dim cmdObj As System.Data.SqlServerCe.SqlCeCommand
        Dim cnDBase As System.Data.SqlServerCe.SqlCeConnection
        Dim intRecCnt As Integer = 0
        Dim drTypeData As SqlServerCe.SqlCeDataReader
        Try
            Dim mstrConnection As String = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
            cnDBase = New System.Data.SqlServerCe.SqlCeConnection(mstrConnection)
            ' Columns are read by position, so the select list must stay in the order Length,
            ' EditEnable, OBValidate, SDValidate to match GetInt32(0) and GetSqlBoolean(1) to (3).
            Dim strSQL As String = "SELECT Length,EditEnable,OBValidate,SDValidate from Settings WHERE Type= 'Item'"
            cmdObj = New System.Data.SqlServerCe.SqlCeCommand(strSQL, cnDBase)
            intRecCnt = 0
            cnDBase.Open()
            cmdObj.CommandType = CommandType.Text
            drTypeData = cmdObj.ExecuteReader
            While drTypeData.Read
                intRecCnt = intRecCnt + 1
                intBarcodeLength = drTypeData.GetInt32(0)
                blnEditEnable = CBool(drTypeData.GetSqlBoolean(1))
                blnOBValidate = CBool(drTypeData.GetSqlBoolean(2))
                blnSDValidate = CBool(drTypeData.GetSqlBoolean(3))
            End While

            If intRecCnt = 0 Then
                MessageBox.Show("Settings Unavailable!")
                drTypeData.Close()
                cnDBase.Close()
                Exit Sub
            End If
            ' This second query reuses the connection opened above and is reached only when an
            ' 'Item' row exists.
            strSQL = "SELECT Length from Settings WHERE Type= 'Group'"
            cmdObj = New System.Data.SqlServerCe.SqlCeCommand(strSQL, cnDBase)
            cmdObj.CommandType = CommandType.Text
            drTypeData = cmdObj.ExecuteReader
            intRecCnt = 0
            While drTypeData.Read
                intRecCnt = intRecCnt + 1
                intGroupLength = drTypeData.GetInt32(0)
            End While
            If intRecCnt = 0 Then
                MessageBox.Show("Settings Unavailable!")
                drTypeData.Close()
                cnDBase.Close()
                Exit Sub
            End If
            drTypeData.Close()
            cnDBase.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' The reader is Nothing when the failure came before ExecuteReader.
            If drTypeData IsNot Nothing Then drTypeData.Close()
            cnDBase.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as Initialize_frmMainOutBound, driven by InboundSummary.TotalScan, with the
    ''' extra View Short button following the same rule.
    ''' </summary>
    Public Sub Initialize_frmMainInBound()

        frmMainInBound.Left = (Screen.PrimaryScreen.WorkingArea.Width - frmMainInBound.Width) / 2
        frmMainInBound.Top = (Screen.PrimaryScreen.WorkingArea.Height - frmMainInBound.Height) / 2
        frmMainInBound.cmdExit.Focus()

        If InboundSummary.TotalScan > 0 Then
            frmMainInBound.cmdView.Enabled = True
            frmMainInBound.cmdViewShort.Enabled = True
            frmMainInBound.cmdDeleteAll.Enabled = True
            frmMainInBound.cmdTransfer.Enabled = True

        Else
            frmMainInBound.cmdView.Enabled = False
            frmMainInBound.cmdViewShort.Enabled = False
            frmMainInBound.cmdDeleteAll.Enabled = False
            frmMainInBound.cmdTransfer.Enabled = False

        End If
        ExitDecision = False
    End Sub

    ''' <summary>
    ''' Resets the inbound scan session. ItemData is cut to slot 0, every field and the scan total
    ''' are cleared, and TempScandata is emptied.
    ''' </summary>
    Public Sub Initialize_frmScanInBound()
        ReDim ItemData(0)
        frmScanInBound.txtUser.Text = ""
        frmScanInBound.txtTrailer.Text = ""
        frmScanInBound.txtSeal.Text = ""
        frmScanInBound.txtGroup.Text = ""
        frmScanInBound.txtLastScan.Text = ""
        frmScanInBound.txtTotalScans.Text = ""
        frmScanInBound.cmbType.SelectedIndex = 0
        frmScanInBound.cmbStatus.SelectedIndex = 0
        InboundSummary.TotalScan = 0
        ' This later assignment replaces the 0 set above, so cmbType starts at index 3. The list
        ' must hold at least four entries, and there is no Try here, so a shorter list throws to
        ' the caller.
        frmScanInBound.cmbType.SelectedIndex = 3
        TempScandata = ""
    End Sub

    ''' <summary>
    ''' Resets the pallet scan session. Unlike the inbound and outbound resets, the totals boxes
    ''' show "0" rather than staying empty, and PalletSummary also loses its store-item count and
    ''' last store.
    ''' </summary>
    Public Sub Initialize_frmScanPallet()
        ReDim ItemData(0)
        frmScanPallet.txtGroup.Text = ""
        frmScanPallet.txtLastScan.Text = ""
        frmScanPallet.txtTotalScans.Text = "0"
        frmScanPallet.txtStoreItems.Text = "0"
        PalletSummary.TotalScan = 0
        PalletSummary.StoreItems = 0
        PalletSummary.strLastStore = ""
        TempScandata = ""
    End Sub


    ''' <summary>
    ''' Pallet counterpart of Initialize_frmMainOutBound, keyed on PalletSummary.TotalScan.
    ''' </summary>
    Public Sub Initialize_frmMainPallet()

        frmMainPallet.Left = (Screen.PrimaryScreen.WorkingArea.Width - frmMainPallet.Width) / 2
        frmMainPallet.Top = (Screen.PrimaryScreen.WorkingArea.Height - frmMainPallet.Height) / 2
        frmMainPallet.cmdExit.Focus()

        If PalletSummary.TotalScan > 0 Then
            frmMainPallet.cmdView.Enabled = True
            frmMainPallet.cmdDeleteAll.Enabled = True
            frmMainPallet.cmdTransfer.Enabled = True
        Else
            frmMainPallet.cmdView.Enabled = False
            frmMainPallet.cmdDeleteAll.Enabled = False
            frmMainPallet.cmdTransfer.Enabled = False

        End If
        ExitDecision = False

    End Sub
    Public Sub CloseAllFormsPallet()
        frmViewPallet.Close()
        frmMainPallet.Close()
        frmEditPallet.Close()
        frmScanPallet.Close()
    End Sub
    '****************************************************************************************************
    '*   Initialize_frmMainStoreScan                                                                     *
    '****************************************************************************************************
    Public Sub Initialize_frmMainStoreScan()
        ' Must run first, because it refreshes ReadyForTransfer, which the Transfer button reads
        ' below.
        CheckStoreScanDatabase()
        frmMainStoreScan.cmdBack.Focus()
        ' Parsed as (typG.strFBill = "") = False, so Scan Items is enabled only when strFBill
        ' holds text.
        frmMainStoreScan.cmdScanItems.Enabled = typG.strFBill = "" = False
        ' Delete All becomes usable only after at least one item has been scanned.
        frmMainStoreScan.cmdDeleteAll.Enabled = typG.intQtyScan > 0
        frmMainStoreScan.cmdTransfer.Enabled = ReadyForTransfer
    End Sub

	' .....................................................................................
	'  Initialize data entry form
	' .....................................................................................
	Public Sub Initialize_frmScanStoreScan()
		' Shows progress as scanned of total, so 3 and 10 give "3 of 10". With a total above zero
		' but nothing scanned, it prompts for the first item instead, and a total of zero or less
		' shows "Not Ready".
		With frmScanStoreScan
			.txtLastScan.Text = typG.strScanLast
			.txtInitials.Text = typG.strInitMgr
			If typG.intQtyTotal > 0 Then
				.lblItemCount.Text = CStr(typG.intQtyScan) & " of " & CStr(typG.intQtyTotal)
				If typG.intQtyScan = 0 Then .lblItemCount.Text = "Scan 1st Item"
			Else
				.lblItemCount.Text = "Not Ready"
			End If

			' Same test as the Scan Items button: the entry boxes are usable only when strFBill
			' holds text, and otherwise the signature box is cleared too.
			Dim blnReady As Boolean = typG.strFBill = "" = False
			.txtLastScan.Enabled = blnReady
			.txtInitials.Enabled = blnReady
			If Not blnReady Then .txtSign.Text = ""
		End With
	End Sub
    '****************************************************************************************************
    '*   CheckStoreScanDatabase - Check to see if store scan are complete                                *
    '****************************************************************************************************
    Private Sub CheckStoreScanDatabase()

		Dim mstrConnection As String = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
		Dim cnDBase As New SqlServerCe.SqlCeConnection(mstrConnection)
		Dim sql As String = "SELECT * from FBills"
		Dim cmdObj As New SqlServerCe.SqlCeCommand(sql, cnDBase)
		Dim intRecCnt As Integer = 0
		Dim drTypeData As SqlServerCe.SqlCeDataReader

		Try
			cnDBase.Open()
			cmdObj.CommandType = CommandType.Text
			drTypeData = cmdObj.ExecuteReader
			' Rows are only counted, so ReadyForTransfer is True when FBills has at least one row.
			' On an exception it keeps its previous value, and the full exception text is shown.
			While drTypeData.Read
				intRecCnt = intRecCnt + 1
			End While

			If intRecCnt > 0 Then
				ReadyForTransfer = True
			Else
				ReadyForTransfer = False
			End If

			drTypeData.Close()
			cnDBase.Close()
			cnDBase.Dispose()
		Catch ex As Exception
			cnDBase.Close()
			cnDBase.Dispose()
			MsgBox(ex.ToString)
		End Try
	End Sub

    '****************************************************************************************************
    '*   GetMasterFBill - Get Master FBill Data to except if the fbill master is there or not           *
    '****************************************************************************************************
    Public Sub GetMasterFBill()

		Dim mstrConnection As String = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
		Dim getData As String()
		Dim strLine As String
		Dim cnDBase As New SqlServerCe.SqlCeConnection(mstrConnection)
		Dim sql As String = "SELECT * from MasterFBill"
		Dim cmdObj As New SqlServerCe.SqlCeCommand(sql, cnDBase)
		Dim intRecCnt As Integer = 0
		Dim sr As System.IO.StreamReader
		Dim drTypeData As SqlServerCe.SqlCeDataReader

		Try
			Dim strStore As String
			Dim strItem As String
			cnDBase.Open()
			cmdObj.CommandType = CommandType.Text
			drTypeData = cmdObj.ExecuteReader
			While drTypeData.Read
				intRecCnt = intRecCnt + 1
			End While

			' The reader has already been read to its end, so the count only decides whether to
			' delete. Rows whose FBILL is exactly 'A' survive. Because <> is never true against
			' NULL, rows with a NULL FBILL survive as well.
			If intRecCnt > 0 Then
				sql = "DELETE FROM MasterFBill WHERE FBILL <> 'A'"

				cmdObj = New SqlServerCe.SqlCeCommand(sql, cnDBase)
				cmdObj.ExecuteNonQuery()
			End If

			drTypeData.Close()
			' Open and Close bracket each insert in the loop below, so the connection must be
			' closed here: opening an already open connection throws.
			cnDBase.Close()

			' Each line must be "Store|Item", e.g. "0101|400001" gives ("0101", "400001"). Fields
			' after the second are ignored. A line with no '|', including a blank line, throws, and
			' rows inserted before it stay because there is no transaction.
			sr = New System.IO.StreamReader("\Program Files\EPAD_STUDIO\Storescan.txt")
			strLine = sr.ReadLine()
			While Not strLine Is Nothing
				cnDBase.Open()
				cmdObj.CommandType = CommandType.Text
				getData = strLine.Split(New Char() {"|"c})
				strStore = getData(0)
				strItem = getData(1)

				' This has no column list, so MasterFBill must have exactly two columns, in the
				' order FBill (the store) then Item.
				sql = "INSERT INTO MasterFBill Values (@Value1, @Value2)"

				cmdObj = New SqlServerCe.SqlCeCommand(sql, cnDBase)
				cmdObj.Parameters.AddWithValue("@Value1", strStore)
				cmdObj.Parameters.AddWithValue("@Value2", strItem)
				cmdObj.ExecuteNonQuery()

				cnDBase.Close()
				strLine = sr.ReadLine()
			End While
			sr.Close()
			cnDBase.Dispose()

		Catch ex As Exception
			' sr is Nothing when the failure came before the file was opened, such as a missing
			' table or file, and the check keeps the handler from failing on Close.
			If sr IsNot Nothing Then sr.Close()
			cnDBase.Close()
			cnDBase.Dispose()
			MsgBox(ex.ToString)
		End Try

	End Sub

    '****************************************************************************************************
    '*   UpdateInboundDatabase - Check InBound Data If Blank and update                                 *
    '****************************************************************************************************
    Public Sub UpdateInboundDatabase()

        Dim mstrConnection As String = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
        Dim getData As String()
        Dim strLine As String
        Dim cnDBase As New SqlServerCe.SqlCeConnection(mstrConnection)
        Dim sql As String = "SELECT * from InBound"
        Dim cmdObj As New SqlServerCe.SqlCeCommand(sql, cnDBase)
        Dim intRecCnt As Integer = 0
        Dim sr As System.IO.StreamReader
        Dim drTypeData As SqlServerCe.SqlCeDataReader

        Try
            Dim strItem As String
            Dim strStore As String
            cnDBase.Open()
            cmdObj.CommandType = CommandType.Text
            drTypeData = cmdObj.ExecuteReader
            While drTypeData.Read
                intRecCnt = intRecCnt + 1
            End While

            ' Same refresh as GetMasterFBill, for the InBound table: rows whose Item is 'A' or
            ' NULL are kept, and every other row is removed before the reload.
            If intRecCnt > 0 Then
                sql = "DELETE FROM InBound WHERE Item  <> 'A'"

                cmdObj = New SqlServerCe.SqlCeCommand(sql, cnDBase)
                cmdObj.ExecuteNonQuery()
            End If

            drTypeData.Close()
            cnDBase.Close()

            ' InBound.txt lines are "Item|Store", so "400001|0101" gives Item "400001" and Store
            ' "0101". A line without '|' throws and stops the load, and rows already inserted
            ' stay.
            sr = New System.IO.StreamReader("\Program Files\EPAD_STUDIO\InBound.txt")
            strLine = sr.ReadLine()
            While Not strLine Is Nothing
                cnDBase.Open()
                cmdObj.CommandType = CommandType.Text
                getData = strLine.Split(New Char() {"|"c})
                strItem = getData(0)
                strStore = getData(1)

                ' There is no column list, so InBound must have exactly two columns, with the item
                ' first, matching @Value1 and @Value2.
                sql = "INSERT INTO InBound Values (@Value1, @Value2)"

                cmdObj = New SqlServerCe.SqlCeCommand(sql, cnDBase)
                cmdObj.Parameters.AddWithValue("@Value1", strItem)
                cmdObj.Parameters.AddWithValue("@Value2", strStore)
                cmdObj.ExecuteNonQuery()

                cnDBase.Close()
                strLine = sr.ReadLine()
            End While
            sr.Close()
            cnDBase.Dispose()

        Catch ex As Exception
            ' The file is opened only after the delete step, so a failure there leaves sr as
            ' Nothing.
            If sr IsNot Nothing Then sr.Close()
            cnDBase.Close()
            cnDBase.Dispose()
            MsgBox(ex.ToString)
        End Try

    End Sub
    '****************************************************************************************************
    '*   UpdateOutBoundDatabase - Check OutBound Data If Blank and update                                 *
    '****************************************************************************************************
    Public Sub UpdateOutBoundDatabase()

        Dim mstrConnection As String = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
        Dim getData As String()
        Dim strLine As String
        Dim cnDBase As New SqlServerCe.SqlCeConnection(mstrConnection)
        Dim sql As String = "SELECT * from OutBound"
        Dim cmdObj As New SqlServerCe.SqlCeCommand(sql, cnDBase)
        Dim intRecCnt As Integer = 0
        Dim sr As System.IO.StreamReader
        Dim drTypeData As SqlServerCe.SqlCeDataReader

        Try
            Dim strItem As String
            Dim strStore As String
            cnDBase.Open()
            cmdObj.CommandType = CommandType.Text
            drTypeData = cmdObj.ExecuteReader
            While drTypeData.Read
                intRecCnt = intRecCnt + 1
            End While

            If intRecCnt > 0 Then
                ' Same keep-'A' rule for the OutBound table, applied only when the table already
                ' has rows.
                sql = "DELETE FROM OutBound WHERE Item  <> 'A'"

                cmdObj = New SqlServerCe.SqlCeCommand(sql, cnDBase)
                cmdObj.ExecuteNonQuery()
            End If

            drTypeData.Close()
            cnDBase.Close()

            ' OutBound.txt uses the same "Item|Store" layout as InBound.txt, and a line without
            ' '|' ends the load the same way.
            sr = New System.IO.StreamReader("\Program Files\EPAD_STUDIO\OutBound.txt")
            strLine = sr.ReadLine()
            While Not strLine Is Nothing
                cnDBase.Open()
                cmdObj.CommandType = CommandType.Text
                getData = strLine.Split(New Char() {"|"c})
                strItem = getData(0)
                strStore = getData(1)

                ' OutBound must likewise have exactly two columns, in the order item then store.
                sql = "INSERT INTO OutBound Values (@Value1, @Value2)"

                cmdObj = New SqlServerCe.SqlCeCommand(sql, cnDBase)
                cmdObj.Parameters.AddWithValue("@Value1", strItem)
                cmdObj.Parameters.AddWithValue("@Value2", strStore)
                cmdObj.ExecuteNonQuery()

                cnDBase.Close()
                strLine = sr.ReadLine()
            End While
            sr.Close()
            cnDBase.Dispose()

        Catch ex As Exception
            If sr IsNot Nothing Then sr.Close()
            cnDBase.Close()
            cnDBase.Dispose()
            MsgBox(ex.ToString)
        End Try

    End Sub
    '****************************************************************************************************
    '*   UpdatePalletDatabase - Check Pallet Data If Blank and update                                 *
    '****************************************************************************************************
    Public Sub UpdatePalletDatabase()

        Dim mstrConnection As String = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
        Dim getData As String()
        Dim strLine As String
        Dim cnDBase As New SqlServerCe.SqlCeConnection(mstrConnection)
        Dim sql As String = "SELECT * from Pallet"
        Dim cmdObj As New SqlServerCe.SqlCeCommand(sql, cnDBase)
        Dim intRecCnt As Integer = 0
        Dim sr As System.IO.StreamReader
        Dim drTypeData As SqlServerCe.SqlCeDataReader

        Try
            Dim strItem As String
            Dim strStore As String
            cnDBase.Open()
            cmdObj.CommandType = CommandType.Text
            drTypeData = cmdObj.ExecuteReader
            While drTypeData.Read
                intRecCnt = intRecCnt + 1
            End While

            If intRecCnt > 0 Then
                ' Same keep-'A' rule for the Pallet table; rows with a NULL Item are also kept.
                sql = "DELETE FROM Pallet WHERE Item  <> 'A'"

                cmdObj = New SqlServerCe.SqlCeCommand(sql, cnDBase)
                cmdObj.ExecuteNonQuery()
            End If

            drTypeData.Close()
            cnDBase.Close()

            ' Pallet.txt lines are "Item|Store" as well. An empty file leaves the table holding
            ' only the kept rows.
            sr = New System.IO.StreamReader("\Program Files\EPAD_STUDIO\Pallet.txt")
            strLine = sr.ReadLine()
            While Not strLine Is Nothing
                cnDBase.Open()
                cmdObj.CommandType = CommandType.Text
                getData = strLine.Split(New Char() {"|"c})
                strItem = getData(0)
                strStore = getData(1)

                ' Pallet must have exactly two columns, in the order item then store, to match the
                ' positional insert.
                sql = "INSERT INTO Pallet Values (@Value1, @Value2)"

                cmdObj = New SqlServerCe.SqlCeCommand(sql, cnDBase)
                cmdObj.Parameters.AddWithValue("@Value1", strItem)
                cmdObj.Parameters.AddWithValue("@Value2", strStore)
                cmdObj.ExecuteNonQuery()

                cnDBase.Close()
                strLine = sr.ReadLine()
            End While
            sr.Close()
            cnDBase.Dispose()

        Catch ex As Exception
            ' As in the other loaders, the reader may never have been opened, so it is closed only
            ' when it exists.
            If sr IsNot Nothing Then sr.Close()
            cnDBase.Close()
            cnDBase.Dispose()
            MsgBox(ex.ToString)
        End Try

    End Sub
End Module
