''' <summary>Over-item O.K., the status kept by StoreScan View, the Settings check boxes and the helpers count.</summary>
Public Class FaultTests

    <Fact>
    Public Sub OverItemsOKKeepsTheMatchedAndTheListedScansWhole()
        Ui(Sub()
               Start()
               EnterInBoundScan()
               ' 100001 is a listed item and 777777 and 888888 are not, so both of those go to
               ' View as over items.
               For Each strItem As String In {"100001", "777777", "888888"}
                   Scan(strItem)
               Next
               Click(App.Forms.frmScanInBound.cmdBack)
               Click(App.Forms.frmMainInBound.cmdView)
               With App.Forms.frmViewInBound
                   ' The path checked is Delete then OK, and only then Cancel; the reopened list
                   ' holds only 888888, padded with spaces to ten characters.
                   .lstView.SelectedIndex = 0
                   Click(.cmdDelete)
                   Click(.cmdOK)
                   Click(.cmdCancel)
                   Click(App.Forms.frmMainInBound.cmdView)
                   Assert.Equal({"888888    "}, Listed(.lstView))
                   Click(.cmdCancel)
               End With
               Click(App.Forms.frmMainInBound.cmdTransfer)
               Dim strLines() As String = File.ReadAllLines(DocumentsFolder & "ePADIN.txt")
               ' Only the first six fields are compared, since the date and time fields change
               ' with each run; the matched 100001 is written along with the over item that
               ' remains.
               Assert.Equal({"U1|T1|S1|3|100001|0", "U1|T1|S1|3|888888|0"}, strLines.Select(Function(strLine) String.Join("|", strLine.Split("|"c).Take(6))))
               ' The last field is checked on its own: 888888, scanned third, keeps 3 and does not
               ' drop to 2 after the delete.
               Assert.Equal({"|1", "|3"}, strLines.Select(Function(strLine) strLine.Substring(strLine.LastIndexOf("|"c))))
           End Sub)
    End Sub

    <Fact>
    Public Sub StoreScanViewOKKeepsEachScansStatus()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdStorescan)
               OpenBill("0101", 2)
               ' The queue runs first in, first out, so this step fills Scan Items, the View step
               ' runs once its dialog opens, and FinishBill's step waits until Scan Items is again
               ' the newest visible screen.
               OnShown("frmScanStoreScan",
                       Sub(frm)
                           With DirectCast(frm, frmScanStoreScan)
                               For Each strItem As String In {"400001", "999999"}
                                   .txtLastScan.Text = strItem
                                   Click(.cmdEnter)
                               Next
                               Click(.cmdView)
                           End With
                       End Sub)
               OnShown("frmViewStoreScan",
                       Sub(frm)
                           With DirectCast(frm, frmViewStoreScan)
                               .lstView.Items(0).Focused = True
                               .lstView.Items(0).Selected = True
                               Click(.cmdDelete)
                               Click(.cmdOK)
                               Click(.cmdCancel)
                           End With
                       End Sub)
               FinishBill()
               Click(App.Forms.frmMainStoreScan.cmdScanFreight)
               ' 400001 was deleted in View, so Items holds one row, and 999999, which is not
               ' listed for store 0101, keeps the OVER status it was given when scanned.
               Assert.Equal({"FB1|999999|OVER"}, Rows("SELECT strID, strItem, strStatus FROM Items"))
           End Sub)
    End Sub

    <Fact>
    Public Sub SettingsShowsTheStoredFlagsAndSaveKeepsThem()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdSettings)
               With App.Forms.frmSettings
                   ' All three flags are stored set, so each box must show checked before Save.
                   Assert.True(.chkEdit.Checked And .chkValidate.Checked And .chkValidateSD.Checked)
                   Click(.cmdSave)
               End With
               ' Rows reads SQLite's raw values, so True here is the text that Save wrote, where a
               ' stored 1 would read as 1.
               Assert.Equal({"True|True|True"}, Rows("SELECT EditEnable, OBValidate, SDValidate FROM Settings WHERE Type = 'Item'"))
           End Sub)
    End Sub

    <Fact>
    Public Sub FinishWritesABillOf300Helpers()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdStorescan)
               ' Helpers is typed as 300 with a total of one item, so a single scan fills the
               ' bill.
               OpenBill("0101", 1, "300")
               OnShown("frmScanStoreScan",
                       Sub(frm)
                           DirectCast(frm, frmScanStoreScan).txtLastScan.Text = "400001"
                           Click(DirectCast(frm, frmScanStoreScan).cmdEnter)
                       End Sub)
               ' FinishBill's step runs next on the same Scan Items screen, which is still the
               ' newest visible form after the entry step.
               FinishBill()
               Click(App.Forms.frmMainStoreScan.cmdScanFreight)
               ' The row must hold the bill, both sets of initials, the helpers count 300
               ' unchanged, and the signature.
               Assert.Equal({"FB1|AB|MG|300|Sign"}, Rows("SELECT * FROM FBills"))
           End Sub)
    End Sub

End Class
