''' <summary>Entering each module reloads its table from the host's list, and a
''' listed item then takes the listed branch.</summary>
Public Class MasterListTests

    <Fact>
    Public Sub InBoundLoadsItsListAndKeepsAListedItemAsMatched()
        Ui(Sub()
               ' The row is added after the schema, and the listing below shows it gone, so
               ' entering the module replaces the table from the host's list rather than adding to
               ' it.
               Start("INSERT INTO InBound VALUES ('999999', '0909');")
               EnterInBoundScan()
               Assert.Equal({"100001|0101", "100002|0101", "100003|0202"}, Rows("SELECT * FROM InBound"))
               Scan("100001")
               ' A listed item shows no message, is matched C, and takes its store from the list.
               Assert.Empty(Shown)
               Assert.Equal("C", ItemData(1).strItemMatch)
               Assert.Equal("0101", ItemData(1).strStore)
           End Sub)
    End Sub

    <Fact>
    Public Sub OutBoundLoadsItsListAndValidatesTheStore()
        Ui(Sub()
               Start("INSERT INTO OutBound VALUES ('999999', '0909');")
               EnterOutBoundScan("0101")
               Assert.Equal({"200001|0101", "200002|0202", "200003|0202"}, Rows("SELECT * FROM OutBound"))
               ' 200001 is listed for store 0101 and is kept; 200002 is listed for 0202, so it is
               ' refused with Wrong Store and not counted.
               Scan("200001")
               Scan("200002")
               Assert.Equal({"Wrong Store!"}, Shown)
               Assert.Equal(1, OutBoundSummary.TotalScan)
               Assert.Equal("200001", ItemData(1).strScanData)
           End Sub)
    End Sub

    <Fact>
    Public Sub PalletLoadsItsListAndRefusesAnItemOfAnotherStore()
        Ui(Sub()
               Start("INSERT INTO Pallet VALUES ('999999', '0909');")
               ' Pallet reloads its table when its menu opens, before Scan Items.
               Click(App.Forms.Form1.cmdPallet)
               Assert.Equal({"300001|0101", "300002|0202", "300003|0202"}, Rows("SELECT * FROM Pallet"))
               EnterPalletScan("0101")
               ' 300002 is listed for 0202, not the typed 0101, so it is refused and the count
               ' stays 0.
               EnterPalletItem("300002")
               Assert.Equal({"Wrong Store!"}, Shown)
               Assert.Equal(0, PalletSummary.TotalScan)
           End Sub)
    End Sub

    <Fact>
    Public Sub StoreScanLoadsItsListAndAcceptsAnItemOfTheBillsStore()
        Ui(Sub()
               Start("INSERT INTO MasterFBill VALUES ('0909', '999999');")
               Click(App.Forms.Form1.cmdStorescan)
               ' MasterFBill keeps the store before the item, the other way round from the other
               ' tables.
               Assert.Equal({"0101|400001", "0101|400002", "0202|400003"}, Rows("SELECT * FROM MasterFBill"))
               OpenBill("0101", 2)
               OnShown("frmScanStoreScan",
                       Sub(frm)
                           With DirectCast(frm, frmScanStoreScan)
                               .txtLastScan.Text = "400001"
                               Click(.cmdEnter)
                               ' 400001 is listed for the bill's store 0101, so it counts as the
                               ' first of the two items typed as the total.
                               Assert.Equal("1 of 2", .lblItemCount.Text)
                               Click(.cmdCancel)
                           End With
                       End Sub)
               Click(App.Forms.frmMainStoreScan.cmdScanFreight)
               Assert.Empty(Shown)
               ' The accepted scan sits at index 0 of typG.typScan, unlike ItemData, whose first
               ' scan is at 1.
               Assert.Equal("OK", typG.typScan(0).strStatus)
           End Sub)
    End Sub

End Class
