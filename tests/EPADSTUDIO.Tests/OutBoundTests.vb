''' <summary>OutBound: scan, View/Edit, Transfer, Delete All and Back.</summary>
Public Class OutBoundTests

    <Fact>
    Public Sub ScanRefusesBadScansAndCartonsOfOtherStores()
        Ui(Sub()
               Start()
               ' The store is left blank, so the first scan is refused with the message asking for
               ' user and store, before any item check runs.
               EnterOutBoundScan("")
               Scan("200001")
               App.Forms.frmScanOutBound.txtStore.Text = "0101"
               ' With the default item length of 6, 2000011 fails on length, the first 200001 is
               ' kept, the second is a duplicate, and 999999 and 200002 each fail a store check,
               ' one message apiece.
               For Each strItem As String In {"2000011", "200001", "200001", "999999", "200002"}
                   Scan(strItem)
               Next
               Assert.Equal({"Enter Necessary Information Like UserID, Store..!)", "Incorrect Item Length ! ..", "Duplicate Scan ! ..",
                             "Make sure carton is for correct store !", "Wrong Store!"}, Shown)
               ' Kept scans start at index 1 of ItemData.
               Assert.Equal("200001 U1 0101", String.Join(" ", ItemData(1).strScanData, ItemData(1).strUser, ItemData(1).strStore))
               Assert.Equal(1, OutBoundSummary.TotalScan)
           End Sub)
    End Sub

    <Fact>
    Public Sub ViewEditsTheStoreAndDeletesOnOK()
        Ui(Sub()
               ' Turning OBValidate off lets 200002 be kept for store 0101, where the test above,
               ' with validation on, got Wrong Store.
               Start("UPDATE Settings SET OBValidate = 0 WHERE Type = 'Item';")
               EnterOutBoundScan("0101")
               Scan("200001")
               Scan("200002")
               Click(App.Forms.frmScanOutBound.cmdBack)
               Click(App.Forms.frmMainOutBound.cmdView)
               With App.Forms.frmViewOutBound
                   ' The first row is edited to store 0303, and the second is deleted and the
                   ' delete confirmed with OK.
                   .lstView.SelectedIndex = 0
                   Click(.cmdEdit)
                   Assert.Equal("200001", App.Forms.frmEditOutBound.txtItem.Text)
                   App.Forms.frmEditOutBound.txtStore.Text = "0303"
                   Click(App.Forms.frmEditOutBound.cmdOK)
                   .lstView.SelectedIndex = 1
                   Click(.cmdDelete)
                   Click(.cmdOK)
                   Click(.cmdCancel)
               End With
               Assert.Equal(1, OutBoundSummary.TotalScan)
               Assert.Equal("200001 0303", ItemData(1).strScanData & " " & ItemData(1).strStore)
           End Sub)
    End Sub

    <Fact>
    Public Sub TransferWritesOneLineAScanAndDeleteAllAndBackDropTheScans()
        Ui(Sub()
               Start()
               EnterOutBoundScan("0101")
               Scan("200001")
               Dim datScan As DateTime = ItemData(1).DatetimeScan
               Click(App.Forms.frmScanOutBound.cmdBack)
               Click(App.Forms.frmMainOutBound.cmdTransfer)
               ' Each scan becomes one line of user, store, item, scan date, scan time and a final
               ' 1, joined by bars.
               Assert.Equal({"U1|0101|200001|" & datScan.ToShortDateString & "|" & datScan.ToLongTimeString & "|1"},
                            File.ReadAllLines(DocumentsFolder & "ePADOUT.txt"))
               Assert.Equal(0, OutBoundSummary.TotalScan)
               With App.Forms.frmMainOutBound
                   Click(.cmdScan)
                   App.Forms.frmScanOutBound.txtUser.Text = "U1"
                   App.Forms.frmScanOutBound.txtStore.Text = "0101"
                   Scan("200001")
                   Click(App.Forms.frmScanOutBound.cmdBack)
                   ' With Yes then No given, the first Delete All keeps the scan; the second,
                   ' given no answers, removes it.
                   Answer(DialogResult.Yes, DialogResult.No)
                   Click(.cmdDeleteAll)
                   Assert.Equal(1, OutBoundSummary.TotalScan)
                   Click(.cmdDeleteAll)
                   Assert.Equal(0, OutBoundSummary.TotalScan)
                   Click(.cmdScan)
                   App.Forms.frmScanOutBound.txtUser.Text = "U1"
                   App.Forms.frmScanOutBound.txtStore.Text = "0101"
                   Scan("200001")
                   Click(App.Forms.frmScanOutBound.cmdBack)
                   Assert.Equal(1, OutBoundSummary.TotalScan)
                   ' Exit also drops scans that were never transferred and brings back the main
                   ' form.
                   Click(.cmdExit)
                   Assert.Equal(0, OutBoundSummary.TotalScan)
                   Assert.True(App.Forms.Form1.Visible And Not .Visible)
               End With
               Assert.Equal(9, Shown.Count)
           End Sub)
    End Sub

End Class
