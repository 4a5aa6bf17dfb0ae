''' <summary>StoreScan: freight bill, Scan Items, View, Finish, Transfer and Delete Items.</summary>
Public Class StoreScanTests

    ''' <summary>
    ''' One finished bill, FB1 with one item, sits in FBills and Items, and a bill FB2 with one scan
    ''' of 400002 for store 0101 sits in TempFB and TempIT, so these tests start with both kinds of
    ''' data.
    ''' </summary>
    Private Const FilledTables As String =
        "INSERT INTO FBills VALUES ('FB1', 'AB', 'MG', 1, 'Sig'); INSERT INTO Items VALUES ('FB1', '400001', 'stamp', 'OK');" &
        "INSERT INTO TempFB VALUES (1, 1, 2, 'FB2', 'AB', '', '400002', '0101'); INSERT INTO TempIT VALUES ('2026-01-01', '400002');"

    <Fact>
    Public Sub FreightBillIsScannedOrTypedAndOKOpensScanItems()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdStorescan)
               OnShown("frmFreightStorescan",
                       Sub(frm)
                           With DirectCast(frm, frmFreightStorescan)
                               ' One scan of FB9-3+0202 fills bill FB9, total 3 and store 0202 at
                               ' once, and XJKL fills the initials as JKL, without its leading X.
                               For Each strBarcode As String In {"FB9-3+0202", "AB", "XJKL"}
                                   Scan(strBarcode)
                               Next
                               Assert.Equal({"FB9", "3", "0202", "JKL"}, {.txtFreightBill.Text, .txtTotalItems.Text, .txtStore.Text, .txtInitials.Text})
                               ' OK is still off at this point, with the helpers box empty; it is
                               ' clicked once 2 is typed there.
                               Assert.False(.cmdOK.Enabled)
                               .txtHelpers.Text = "2"
                               Click(.cmdOK)
                           End With
                       End Sub)
               OnShown("frmScanStoreScan",
                       Sub(frm)
                           ' A new bill with no scans labels the screen for its first item.
                           Assert.Equal("Scan 1st Item", DirectCast(frm, frmScanStoreScan).lblItemCount.Text)
                           Click(DirectCast(frm, frmScanStoreScan).cmdCancel)
                       End Sub)
               Click(App.Forms.frmMainStoreScan.cmdScanFreight)
               Assert.Single(Shown)
               ' The bill's values reach typG: 2 helpers, total 3, bill FB9, initials JKL and
               ' store 0202.
               Assert.Equal("2 3 FB9 JKL 0202", String.Join(" ", typG.intQtyHelp, typG.intQtyTotal, typG.strFBill, typG.strInitDrv, typG.strStoreNum))
           End Sub)
    End Sub

    <Fact>
    Public Sub FreightBillWithoutAReaderStillCloses()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdStorescan)
               OnShown("frmFreightStorescan",
                       Sub(frm)
                           ' As when Load could not make the reader.
                           DirectCast(frm, frmFreightStorescan).bcrStorescan = Nothing
                           ' Cancel must still close the screen without any message, though the
                           ' reader is gone.
                           Click(DirectCast(frm, frmFreightStorescan).cmdCancel)
                       End Sub)
               Click(App.Forms.frmMainStoreScan.cmdScanFreight)
               Assert.Empty(Shown)
           End Sub)
    End Sub

    <Fact>
    Public Sub ScanItemsChecksEachItemAndKeepsTheProgress()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdStorescan)
               OpenBill("0101", 3)
               OnShown("frmScanStoreScan",
                       Sub(frm)
                           With DirectCast(frm, frmScanStoreScan)
                               ' 40000 is one character short, 400001 is kept, and the repeat of
                               ' 400001 only sets the label to DUPLICATE, as no message for it is
                               ' expected.
                               For Each strItem As String In {"40000", "400001", "400001"}
                                   Scan(strItem)
                               Next
                               Assert.Equal("DUPLICATE", .lblItemCount.Text)
                               ' 400003 is refused as Wrong Store !!; the No given next answers
                               ' the OVER prompt for 999999, which is dropped, while 999998 is
                               ' kept as OVER, so 2 of 3 are counted.
                               Scan("400003")
                               Answer(DialogResult.No)
                               Scan("999999")
                               Scan("999998")
                               Assert.Equal("2 of 3", .lblItemCount.Text)
                               Click(.cmdCancel)
                           End With
                       End Sub)
               Click(App.Forms.frmMainStoreScan.cmdScanFreight)
               Assert.Equal({"Incorrect Item Length ! ..", "Wrong Store !!", "Item is OVER, continue ?", "Item is OVER, continue ?"}, Shown)
               ' typScan holds the kept scans in the order they were made, each with its status.
               Assert.Equal({"400001 OK", "999998 OVER"}, typG.typScan.Take(2).Select(Function(typScan) typScan.strScan & " " & typScan.strStatus))
               ' TempFB holds a single row for the bill, with 999998 as its last scan and 0101 as
               ' its store.
               Assert.Equal({"1|2|3|FB1|AB||999998|0101"}, Rows("SELECT * FROM TempFB"))
               ' TempIT keeps one row per kept scan, and its times match those in typScan to the
               ' second.
               Assert.Equal(typG.typScan.Take(2).Select(Function(typScan) typScan.strScan & " " & typScan.dtmScan.ToString("HH:mm:ss")),
                            Rows("SELECT strScan || ' ' || strftime('%H:%M:%S', dtmScan) FROM TempIT"))
           End Sub)
    End Sub

    <Fact>
    Public Sub ViewListsTheScansAndDeletesOnlyConfirmedOnes()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdStorescan)
               OpenBill("0101", 2)
               OnShown("frmScanStoreScan",
                       Sub(frm)
                           Scan("400001")
                           Scan("400002")
                           Click(DirectCast(frm, frmScanStoreScan).cmdView)
                       End Sub)
               OnShown("frmViewStoreScan",
                       Sub(frm)
                           With DirectCast(frm, frmViewStoreScan)
                               ' Each row shows the item and, in its second column, the scan time
                               ' as CStr formats it.
                               Assert.Equal("400001 " & CStr(typG.typScan(0).dtmScan), .lstView.Items(0).Text & " " & .lstView.Items(0).SubItems(1).Text)
                               ' A header click with no row selected leaves Delete off.
                               GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(.lstView, {New ColumnClickEventArgs(0)})
                               Assert.False(.cmdDelete.Enabled)
                               ' Row 0, item 400001, is focused and selected as a user would pick
                               ' it.
                               .lstView.Items(0).Focused = True
                               .lstView.Items(0).Selected = True
                               ' With No given, Delete keeps both rows; the second Delete,
                               ' confirmed with OK, removes 400001.
                               Answer(DialogResult.No)
                               Click(.cmdDelete)
                               Assert.Equal(2, .lstView.Items.Count)
                               Click(.cmdDelete)
                               Click(.cmdOK)
                               Click(.cmdCancel)
                           End With
                       End Sub)
               OnShown("frmScanStoreScan",
                       Sub(frm)
                           ' Removing one of two scans takes the count back to 1 of 2.
                           Assert.Equal("1 of 2", DirectCast(frm, frmScanStoreScan).lblItemCount.Text)
                           Click(DirectCast(frm, frmScanStoreScan).cmdCancel)
                       End Sub)
               Click(App.Forms.frmMainStoreScan.cmdScanFreight)
               ' The deletion reaches the tables: TempIT keeps only 400002, and TempFB counts 1
               ' scan with 400002 as its last.
               Assert.Equal({"400002 " & typG.typScan(0).dtmScan.ToString("HH:mm:ss")}, Rows("SELECT strScan || ' ' || strftime('%H:%M:%S', dtmScan) FROM TempIT"))
               Assert.Equal({"1|400002"}, Rows("SELECT intQtyScan, strScanLast FROM TempFB"))
           End Sub)
    End Sub

    <Fact>
    Public Sub FinishAsksForSignatureAndCountThenUpdatesTheBill()
        Ui(Sub()
               ' An old FB1 row is put in first, so the check after Finish shows it replaced
               ' rather than joined by a second row.
               Start("INSERT INTO FBills VALUES ('FB1', 'OLD', 'OLD', 9, 'OLD');")
               Click(App.Forms.Form1.cmdStorescan)
               OpenBill("0101", 2)
               OnShown("frmScanStoreScan",
                       Sub(frm)
                           With DirectCast(frm, frmScanStoreScan)
                               .txtLastScan.Text = "400001"
                               Click(.cmdEnter)
                               .txtInitials.Text = "MG"
                               ' The first Finish is answered No and the second Yes then No; after
                               ' both, the old FB1 row and the empty Items table are unchanged.
                               Answer(DialogResult.No)
                               Click(.cmdFinish)
                               Answer(DialogResult.Yes, DialogResult.No)
                               Click(.cmdFinish)
                               Assert.Equal({"FB1|OLD|OLD|9|OLD"}, Rows("SELECT * FROM FBills"))
                               Assert.Empty(Rows("SELECT * FROM Items"))
                               ' The third Finish, given no answers, writes the bill.
                               Click(.cmdFinish)
                           End With
                       End Sub)
               Click(App.Forms.frmMainStoreScan.cmdScanFreight)
               Assert.Equal(5, Shown.Count)
               ' FB1 now holds initials MG, 1 where it had 9, and an empty last field, as no
               ' signature was entered; the one scanned item is stored as OK.
               Assert.Equal({"FB1|AB|MG|1|"}, Rows("SELECT * FROM FBills"))
               Assert.Equal({"FB1|400001|OK"}, Rows("SELECT strID, strItem, strStatus FROM Items"))
               ' The UNION ALL gives each TempIT row eight constant columns to match TempFB's
               ' eight, so one empty result shows that Finish emptied both tables.
               Assert.Empty(Rows("SELECT * FROM TempFB UNION ALL SELECT 1, 2, 3, 4, 5, 6, 7, 8 FROM TempIT"))
               Assert.True(App.Forms.frmMainStoreScan.cmdTransfer.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub TransferWritesBillsAndItemsAndEmptiesTheTables()
        Ui(Sub()
               Start(FilledTables)
               Click(App.Forms.Form1.cmdStorescan)
               With App.Forms.frmMainStoreScan
                   ' The first Transfer is answered No and leaves FBills as it was; the second,
                   ' given no answer, writes both files, empties the tables and switches Transfer
                   ' off.
                   Answer(DialogResult.No)
                   Click(.cmdTransfer)
                   Assert.Single(Rows("SELECT * FROM FBills"))
                   Click(.cmdTransfer)
                   Assert.False(.cmdTransfer.Enabled)
               End With
               Assert.Equal({"FB1|AB|MG|1|Sig"}, File.ReadAllLines(DocumentsFolder & "FBills.txt"))
               Assert.Equal({"FB1|400001|stamp|OK"}, File.ReadAllLines(DocumentsFolder & "Items.txt"))
               ' After Transfer, MasterFBill is empty too, along with FBills, Items, TempFB and
               ' TempIT.
               Assert.Equal({"0|0|0|0|0"}, Rows("SELECT (SELECT COUNT(*) FROM FBills), (SELECT COUNT(*) FROM Items), (SELECT COUNT(*) FROM TempFB), (SELECT COUNT(*) FROM TempIT), (SELECT COUNT(*) FROM MasterFBill)"))
           End Sub)
    End Sub

    <Fact>
    Public Sub DeleteItemsEmptiesTheTablesOnlyWhenTheLastPromptIsNo()
        Ui(Sub()
               Start(FilledTables)
               Click(App.Forms.Form1.cmdStorescan)
               OpenBill("0101", 2)
               OnShown("frmScanStoreScan",
                       Sub(frm)
                           Scan("400001")
                           Click(DirectCast(frm, frmScanStoreScan).cmdCancel)
                       End Sub)
               With App.Forms.frmMainStoreScan
                   Click(.cmdScanFreight)
                   ' Delete All given no answers removes nothing: TempIT holds two rows, the
                   ' preloaded 400002 and the new 400001.
                   Click(.cmdDeleteAll)
                   Assert.Equal({"1|1|1|2"}, Rows("SELECT (SELECT COUNT(*) FROM FBills), (SELECT COUNT(*) FROM Items), (SELECT COUNT(*) FROM TempFB), (SELECT COUNT(*) FROM TempIT)"))
                   ' Only with three Yes answers and a final No are the four tables emptied, while
                   ' MasterFBill is left with three rows.
                   Answer(DialogResult.Yes, DialogResult.Yes, DialogResult.Yes, DialogResult.No)
                   Click(.cmdDeleteAll)
                   Assert.Equal("All records removed successfully.", Shown.Last())
                   Assert.Equal({"0|0|0|0|3"}, Rows("SELECT (SELECT COUNT(*) FROM FBills), (SELECT COUNT(*) FROM Items), (SELECT COUNT(*) FROM TempFB), (SELECT COUNT(*) FROM TempIT), (SELECT COUNT(*) FROM MasterFBill)"))
                   ' With the tables empty, Scan Freight is on and Scan Items off, as before any
                   ' bill.
                   Assert.True(.cmdScanFreight.Enabled And Not .cmdScanItems.Enabled)
               End With
           End Sub)
    End Sub

End Class
