''' <summary>Pallet: scan, View Items, Transfer, Delete All and Back.</summary>
Public Class PalletTests

    <Fact>
    Public Sub ScanChecksItemsAsksToAddUnknownOnesAndCountsPerStore()
        Ui(Sub()
               Start()
               ' Pallet is opened from the main form before its scan screen is entered.
               Click(App.Forms.Form1.cmdPallet)
               EnterPalletScan("")
               ' With the store still blank, the first scan asks for both user and store.
               Scan("300001")
               With App.Forms.frmScanPallet
                   .txtStore.Text = "0101"
                   ' Under Mono each message box moves the focus to Back, as the form is enabled again.
                   For Each strGroup As String In {"G12", "X1234", "G1234"}
                       .txtGroup.Focus()
                       Scan(strGroup)
                   Next
                   ' With the default group length of 5, G12 fails on length, X1234 on its first
                   ' letter, and only G1234 is kept in the box.
                   Assert.Equal("G1234", .txtGroup.Text)
                   ' 30000 is too short, 30000A is not numeric, 300001 is kept, its repeat is a
                   ' duplicate, 555555 is unknown and refused by the No answer, and 555556 is
                   ' unknown and added, giving two scans.
                   For Each strItem As String In {"30000", "30000A", "300001", "300001", "555555", "555556"}
                       If strItem = "555555" Then Answer(DialogResult.No)
                       Scan(strItem)
                   Next
                   Assert.Equal({"2", "2"}, {.txtTotalScans.Text, .txtStoreItems.Text})
                   ' Next clears store, group and last scan; after 300002 for store 0202, the
                   ' total runs on to 3 while the store count starts again at 1.
                   Click(.cmdNext)
                   Assert.Equal({"", "", ""}, {.txtStore.Text, .txtGroup.Text, .txtLastScan.Text})
                   .txtStore.Text = "0202"
                   Scan("300002")
                   Assert.Equal({"3", "1"}, {.txtTotalScans.Text, .txtStoreItems.Text})
                   Click(.cmdMain)
               End With
               Assert.True(App.Forms.frmMainPallet.Visible)
               Assert.Equal({"Enter Both User and Store !..", "Group length must be 5 ! ..", "Group Must start with G ..",
                             "Must be 6 characters Long! ..", "Item should only be numeric ! ..", "Duplicate Scan ! ..",
                             "Add Item?", "Add Item?"}, Shown)
               ' 300002 has no group because Next cleared it and none was scanned afterwards.
               Assert.Equal({"300001 0101 G1234", "555556 0101 G1234", "300002 0202 "},
                            ItemData.Skip(1).Select(Function(typItem) String.Join(" ", typItem.strScanData, typItem.strStore, typItem.strGroup)))
           End Sub)
    End Sub

    <Fact>
    Public Sub ViewDeletesOnOK()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdPallet)
               EnterPalletScan("0101")
               EnterPalletItem("300001")
               EnterPalletItem("555555")
               Click(App.Forms.frmScanPallet.cmdBack)
               Click(App.Forms.frmMainPallet.cmdView)
               With App.Forms.frmViewPallet
                   ' Deleting the first row removes 300001, so 555555 moves into the first kept
                   ' slot.
                   .lstView.SelectedIndex = 0
                   Click(.cmdDelete)
                   Click(.cmdOK)
                   Click(.cmdCancel)
               End With
               Assert.Equal(1, PalletSummary.TotalScan)
               Assert.Equal("555555", ItemData(1).strScanData)
           End Sub)
    End Sub

    <Fact>
    Public Sub TransferWritesAndCopiesTheFileAndDeleteAllAndBackDropTheScans()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdPallet)
               EnterPalletScan("0101")
               EnterPalletItem("300001")
               Dim datScan As DateTime = ItemData(1).DatetimeScan
               Click(App.Forms.frmScanPallet.cmdBack)
               With App.Forms.frmMainPallet
                   Click(.cmdTransfer)
                   ' A pallet line holds user, store, an empty group, item, scan date and time,
                   ' and two more empty fields.
                   Assert.Equal({"U1|0101||300001|" & datScan.ToShortDateString & "|" & datScan.ToLongTimeString & "||"},
                                File.ReadAllLines(DocumentsFolder & "Pallet.txt"))
                   ' Transfer also copies the file to /Application Data, with the same lines.
                   Assert.Equal(File.ReadAllLines(DocumentsFolder & "Pallet.txt"), File.ReadAllLines("/Application Data/Pallet.txt"))
                   Assert.Equal(0, PalletSummary.TotalScan)
                   EnterPalletScan("0101")
                   EnterPalletItem("300001")
                   Click(App.Forms.frmScanPallet.cmdBack)
                   ' A single No keeps the scans on the first Delete All; the second, given no
                   ' answer, clears them.
                   Answer(DialogResult.No)
                   Click(.cmdDeleteAll)
                   Assert.Equal(1, PalletSummary.TotalScan)
                   Click(.cmdDeleteAll)
                   Assert.Equal(0, PalletSummary.TotalScan)
                   EnterPalletScan("0101")
                   EnterPalletItem("300001")
                   Click(App.Forms.frmScanPallet.cmdBack)
                   Click(.cmdExit)
                   Assert.Equal(0, PalletSummary.TotalScan)
                   Assert.True(App.Forms.Form1.Visible And Not .Visible)
               End With
               Assert.Equal(8, Shown.Count)
           End Sub)
    End Sub

End Class
