''' <summary>Each screen refreshes when it is shown again, without a window manager.</summary>
Public Class RefreshTests

    <Fact>
    Public Sub InBoundScreensRefreshAfterScansAndTransfer()
        Ui(Sub()
               Start()
               EnterInBoundScan()
               Scan("100001")
               Scan("777777")
               Click(App.Forms.frmScanInBound.cmdBack)
               With App.Forms.frmMainInBound
                   ' Once scans exist, each of View, View Short, Delete All and Transfer is
                   ' enabled on return to the menu; after Transfer all four go off again.
                   Assert.True(.cmdView.Enabled And .cmdViewShort.Enabled And .cmdDeleteAll.Enabled And .cmdTransfer.Enabled)
                   Click(.cmdView)
                   Click(App.Forms.frmViewInBound.cmdCancel)
                   Click(.cmdViewShort)
                   ' After 100001 and 777777, the short list still holds 100002 for 0101 and
                   ' 100003 for 0202.
                   Assert.Equal({"100002   0101", "100003   0202"}, Listed(App.Forms.frmViewShortInbound.lstView))
                   Click(App.Forms.frmViewShortInbound.cmdClose)
                   Click(.cmdScan)
                   Scan("100002")
                   Scan("888888")
                   Click(App.Forms.frmScanInBound.cmdBack)
                   ' Reopening View must show the scans made since it was last closed, not the
                   ' list it held before.
                   Click(.cmdView)
                   ' Only 777777 and 888888 appear here, each followed by blanks where a store
                   ' would be.
                   Assert.Equal({"777777    ", "888888    "}, Listed(App.Forms.frmViewInBound.lstView))
                   Click(App.Forms.frmViewInBound.cmdCancel)
                   Click(.cmdViewShort)
                   ' The later 100002 scan has taken that item off the short list, leaving 100003.
                   Assert.Equal({"100003   0202"}, Listed(App.Forms.frmViewShortInbound.lstView))
                   Click(App.Forms.frmViewShortInbound.cmdClose)
                   Click(.cmdTransfer)
                   ' Transfer leaves no scans, so every button that needs them is switched off.
                   Assert.False(.cmdView.Enabled Or .cmdViewShort.Enabled Or .cmdDeleteAll.Enabled Or .cmdTransfer.Enabled)
               End With
           End Sub)
    End Sub

    <Fact>
    Public Sub OutBoundScreensRefreshAfterScansAndTransfer()
        Ui(Sub()
               ' OBValidate is turned off so that 200002 is kept for store 0101.
               Start("UPDATE Settings SET OBValidate = 0 WHERE Type = 'Item';")
               EnterOutBoundScan("0101")
               Scan("200001")
               Click(App.Forms.frmScanOutBound.cmdBack)
               With App.Forms.frmMainOutBound
                   Assert.True(.cmdView.Enabled And .cmdDeleteAll.Enabled And .cmdTransfer.Enabled)
                   Click(.cmdView)
                   Click(App.Forms.frmViewOutBound.cmdCancel)
                   Click(.cmdScan)
                   Scan("200002")
                   Click(App.Forms.frmScanOutBound.cmdBack)
                   Click(.cmdView)
                   ' Both scans appear, the second made after the first visit to View.
                   Assert.Equal({"200001", "200002"}, Listed(App.Forms.frmViewOutBound.lstView))
                   Click(App.Forms.frmViewOutBound.cmdCancel)
                   Click(.cmdTransfer)
                   Assert.False(.cmdView.Enabled Or .cmdDeleteAll.Enabled Or .cmdTransfer.Enabled)
               End With
           End Sub)
    End Sub

    <Fact>
    Public Sub PalletScreensRefreshAfterScansAndTransfer()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdPallet)
               EnterPalletScan("0101")
               EnterPalletItem("300001")
               Click(App.Forms.frmScanPallet.cmdBack)
               With App.Forms.frmMainPallet
                   ' The pallet menu enables View, Delete All and Transfer once a scan exists.
                   Assert.True(.cmdView.Enabled And .cmdDeleteAll.Enabled And .cmdTransfer.Enabled)
                   Click(.cmdView)
                   Click(App.Forms.frmViewPallet.cmdCancel)
                   EnterPalletScan("0101")
                   EnterPalletItem("555555")
                   Click(App.Forms.frmScanPallet.cmdBack)
                   Click(.cmdView)
                   ' 555555 appears beside 300001 though it was entered after View was first
                   ' closed.
                   Assert.Equal({"300001", "555555"}, Listed(App.Forms.frmViewPallet.lstView))
                   Click(App.Forms.frmViewPallet.cmdCancel)
                   Click(.cmdTransfer)
                   Assert.False(.cmdView.Enabled Or .cmdDeleteAll.Enabled Or .cmdTransfer.Enabled)
               End With
           End Sub)
    End Sub

    <Fact>
    Public Sub StoreScanButtonsFollowTheBillAfterCancelAndFinish()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdStorescan)
               OpenBill("0101", 2)
               ' The handler is set up before the click on Scan Freight that opens the scan
               ' screen.
               OnShown("frmScanStoreScan",
                       Sub(frm)
                           With DirectCast(frm, frmScanStoreScan)
                               .txtLastScan.Text = "400001"
                               Click(.cmdEnter)
                               Click(.cmdCancel)
                           End With
                       End Sub)
               With App.Forms.frmMainStoreScan
                   Click(.cmdScanFreight)
                   ' With one of two items scanned and the screen cancelled, the bill stays open:
                   ' items can be scanned or deleted, but no new bill started and nothing
                   ' transferred.
                   Assert.True(.cmdScanItems.Enabled And .cmdDeleteAll.Enabled)
                   Assert.False(.cmdScanFreight.Enabled Or .cmdTransfer.Enabled)
                   ' The second visit enters the last item, then initials and a signature, and
                   ' finishes the bill.
                   OnShown("frmScanStoreScan",
                           Sub(frm)
                               With DirectCast(frm, frmScanStoreScan)
                                   .txtLastScan.Text = "400002"
                                   Click(.cmdEnter)
                                   .txtInitials.Text = "MG"
                                   .txtSign.Text = "Sign"
                                   Click(.cmdFinish)
                               End With
                           End Sub)
                   Click(.cmdScanItems)
                   ' After Finish, Transfer and Scan Freight are on again, ready for the next
                   ' bill.
                   Assert.True(.cmdTransfer.Enabled And .cmdScanFreight.Enabled)
               End With
           End Sub)
    End Sub

End Class
