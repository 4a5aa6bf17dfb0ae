''' <summary>InBound: scan, View Over Items, Transfer, Delete All and Back.</summary>
Public Class InBoundTests

    <Fact>
    Public Sub ScanKeepsTypeConditionAndGroupAndRefusesBadScans()
        Ui(Sub()
               Start()
               Click(App.Forms.Form1.cmdInBound)
               Click(App.Forms.frmMainInBound.cmdScan)
               ' This scan comes before user, trailer and seal are filled, so it gives the first
               ' message and records nothing.
               Scan("100001")
               With App.Forms.frmScanInBound
                   .txtUser.Text = "U1"
                   .txtTrailer.Text = "T1"
                   .txtSeal.Text = "S1"
                   ' Type 1 and status 2 are chosen before scanning, so every accepted row below
                   ' carries 1 and 2.
                   .cmbType.SelectedIndex = 1
                   .cmbStatus.SelectedIndex = 2
                   ' The four scans take four branches in turn: 12345 is one character short,
                   ' 100001 is listed and kept, the repeat is a duplicate, and 777777 is not
                   ' listed, so it warns as an over item but is still kept.
                   For Each strItem As String In {"12345", "100001", "100001", "777777"}
                       Scan(strItem)
                   Next
                   ' Under Mono each message box moves the focus to Back, as the form is enabled again.
                   For Each strGroup As String In {"G12", "X1234", "G1234"}
                       .txtGroup.Focus()
                       Scan(strGroup)
                   Next
                   Assert.Equal("G1234", .txtGroup.Text)
                   ' 100002 is scanned after the group was set, so it alone carries G1234, and the
                   ' rows before it keep an empty group.
                   Scan("100002")
               End With
               Assert.Equal({"Enter Necessary Information Like UserID, Trailer..!)", "Must be 6 characters Long! ..",
                             "Duplicate Scan ! ..", "This is OVER Item ", "Group must be 5 characters Long! ..",
                             "Group must start with letter G .."}, Shown)
               ' Three rows were kept: 100001, 777777 and 100002.
               Assert.Equal(3, InboundSummary.TotalScan)
               ' The scans begin at index 1, so element 0 is skipped; the over item has match O
               ' and no store.
               Assert.Equal({"100001 C 0101 1 2 ", "777777 O  1 2 ", "100002 C 0101 1 2 G1234"},
                            ItemData.Skip(1).Select(Function(typItem) String.Join(" ", typItem.strScanData, typItem.strItemMatch, typItem.strStore, typItem.intType, typItem.intStatus, typItem.strGroup)))
           End Sub)
    End Sub

    <Fact>
    Public Sub BackWithoutAReaderReturnsToTheMenu()
        Ui(Sub()
               Start()
               EnterInBoundScan()
               ' As when Load could not make the reader.
               App.Forms.frmScanInBound.bcrInBound = Nothing
               Click(App.Forms.frmScanInBound.cmdBack)
               ' Back must still leave the scan screen for the menu when the reader field is
               ' Nothing.
               Assert.True(App.Forms.frmMainInBound.Visible And Not App.Forms.frmScanInBound.Visible)
           End Sub)
    End Sub

    <Fact>
    Public Sub ViewOverItemsDeletesEditsAndWarnsOnCancel()
        Ui(Sub()
               Start()
               EnterInBoundScan()
               Scan("777777")
               Scan("888888")
               Click(App.Forms.frmScanInBound.cmdBack)
               Click(App.Forms.frmMainInBound.cmdView)
               With App.Forms.frmViewInBound
                   ' Both scans are over items, so index 0 is 777777.
                   .lstView.SelectedIndex = 0
                   Click(.cmdEdit)
                   With App.Forms.frmEditInBound
                       ' EnterInBoundScan leaves the combo boxes untouched, so the edit screen
                       ' shows type 3 and status 0.
                       Assert.Equal({"777777", "T1", "S1", "3", "0"}, {.txtItem.Text, .txtTrailer.Text, .txtSeal.Text, CStr(.cmbType.SelectedIndex), CStr(.cmbStatus.SelectedIndex)})
                       .txtTrailer.Text = "T9"
                       .txtSeal.Text = "S9"
                       .txtGroup.Text = "G9999"
                       .cmbType.SelectedIndex = 0
                       .cmbStatus.SelectedIndex = 4
                       Click(.cmdOK)
                   End With
                   ' OK writes the edits straight back to the scan held in ItemData.
                   Assert.Equal("777777 T9 S9 G9999 0 4", String.Join(" ", ItemData(1).strScanData, ItemData(1).strTrailer, ItemData(1).strSeal, ItemData(1).strGroup, ItemData(1).intType, ItemData(1).intStatus))
                   .lstView.SelectedIndex = 1
                   Click(.cmdDelete)
                   ' The No is queued after Delete, so it answers the first box that Cancel opens
                   ' and View stays open; the second Cancel gets the default Yes and closes it,
                   ' dropping the delete, so both scans are still counted.
                   Answer(DialogResult.No)
                   Click(.cmdCancel)
                   Assert.True(.Visible)
                   Click(.cmdCancel)
                   Assert.False(.Visible)
                   Assert.Equal("If you cancel, you will lose your changes.  Do you still wish to cancel?", Shown.Last())
               End With
               Assert.Equal(2, InboundSummary.TotalScan)
           End Sub)
    End Sub

    <Fact>
    Public Sub EditIsOfferedOnlyWhenEnabled()
        Ui(Sub()
               ' This text runs after the schema, so EditEnable starts off.
               Start("UPDATE Settings SET EditEnable = 0 WHERE Type = 'Item';")
               EnterInBoundScan()
               Scan("777777")
               Click(App.Forms.frmScanInBound.cmdBack)
               Click(App.Forms.frmMainInBound.cmdView)
               App.Forms.frmViewInBound.lstView.SelectedIndex = 0
               Assert.True(App.Forms.frmViewInBound.cmdDelete.Enabled)
               ' With editing off, a selected row can still be deleted but not edited.
               Assert.False(App.Forms.frmViewInBound.cmdEdit.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub TransferWritesOneLineAScanAndStartsANewBatch()
        Ui(Sub()
               Start()
               EnterInBoundScan()
               Scan("100001")
               Dim datScan As DateTime = ItemData(1).DatetimeScan
               Click(App.Forms.frmScanInBound.cmdBack)
               Click(App.Forms.frmMainInBound.cmdTransfer)
               ' The date and time fields come from the scan's own DatetimeScan, as short date and
               ' long time, so the expected line is built from that value rather than written out.
               Assert.Equal({"U1|T1|S1|3|100001|0|" & datScan.ToShortDateString & "|" & datScan.ToLongTimeString & "||1"},
                            File.ReadAllLines(DocumentsFolder & "ePADIN.txt"))
               Assert.Equal({"Ready to Upload..Put the scanner in cradle !"}, Shown)
               ' Transfer empties the batch: the count goes to 0, the next Scan Items screen opens
               ' with no user, and a scan there again asks for the details first.
               Assert.Equal(0, InboundSummary.TotalScan)
               Click(App.Forms.frmMainInBound.cmdScan)
               Assert.Equal("", App.Forms.frmScanInBound.txtUser.Text)
               Scan("100001")
               Assert.Equal("Enter Necessary Information Like UserID, Trailer..!)", Shown.Last())
           End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAllAndBackDropTheScansOnlyAfterThreeYes()
        Ui(Sub()
               Start()
               EnterInBoundScan()
               Scan("100001")
               Click(App.Forms.frmScanInBound.cmdBack)
               With App.Forms.frmMainInBound
                   ' Delete All needs three Yes answers: here the third box gets No, so the scan
                   ' stays; the next click gets the default Yes for all three and drops it.
                   Answer(DialogResult.Yes, DialogResult.Yes, DialogResult.No)
                   Click(.cmdDeleteAll)
                   Assert.Equal(1, InboundSummary.TotalScan)
                   Click(.cmdDeleteAll)
                   Assert.Equal(0, InboundSummary.TotalScan)
                   Assert.False(.cmdTransfer.Enabled)
                   ' Exit with no scans returns to the menu, since EnterInBoundScan then starts
                   ' from Form1.
                   Click(.cmdExit)
                   EnterInBoundScan()
                   Scan("100002")
                   Click(App.Forms.frmScanInBound.cmdBack)
                   ' Yes then No stops this Exit at its second box, so the screen and the scan
                   ' stay; the next Exit, answered Yes throughout, returns to the menu and drops
                   ' the scan.
                   Answer(DialogResult.Yes, DialogResult.No)
                   Click(.cmdExit)
                   Assert.True(.Visible)
                   Assert.Equal(1, InboundSummary.TotalScan)
                   Click(.cmdExit)
                   Assert.True(App.Forms.Form1.Visible And Not .Visible)
                   Assert.Equal(0, InboundSummary.TotalScan)
               End With
               ' Eleven boxes fit three for each Delete All, two for the Exit stopped by No and
               ' three for the last Exit, which leaves none for the Exit made with no scans.
               Assert.Equal(11, Shown.Count)
           End Sub)
    End Sub

End Class
