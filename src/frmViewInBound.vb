''' <summary>
''' Lists scanned items marked as overs, lets the user delete or edit them, and copies the kept
''' entries back into ItemData only when O.K. is pressed.
''' </summary>
Public Class frmViewInBound

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        'PURPOSE:       Allows the user to make changes in the overs on inbound. If User select "O.K" the program will keep the changes if and only if the user press on "CANCEL"
        '               the changes will be discarded
        Dim J As Integer
        Dim strMsg As String
        Dim intTempIndex As Integer
        Try

            ' Nothing is rebuilt when the list count still equals TotalScan.
            If Me.lstView.Items.Count = InboundSummary.TotalScan Then
                Exit Sub
            End If

            TempInBoundData = Nothing

            strMsg = "Start TempArray Manipulation"

            ' The arrays are used from index 1, so slot 0 stays empty; the copy keeps at most every
            ' scan and is cut to the kept ones below.
            ReDim TempInBoundData(ItemData.GetUpperBound(0))

            intTempIndex = 1

            For J = 1 To ItemData.GetUpperBound(0)
                strMsg = "Start j Array Manipulation -- " & J
                ' Matched items are not listed here and are kept; an over item is kept while the
                ' list, which shows "scan    store", still holds it.
                If ItemData(J).strItemMatch.Trim.ToUpper <> "O" Or lstView.Items.Contains(ItemData(J).strScanData & "    " & ItemData(J).strStore) Then
                    TempInBoundData(intTempIndex).strScanData = ItemData(J).strScanData
                    TempInBoundData(intTempIndex).strUser = ItemData(J).strUser
                    TempInBoundData(intTempIndex).strTrailer = ItemData(J).strTrailer
                    TempInBoundData(intTempIndex).strSeal = ItemData(J).strSeal
                    TempInBoundData(intTempIndex).intType = ItemData(J).intType
                    TempInBoundData(intTempIndex).strGroup = ItemData(J).strGroup
                    TempInBoundData(intTempIndex).intStatus = ItemData(J).intStatus
                    TempInBoundData(intTempIndex).DatetimeScan = ItemData(J).DatetimeScan
                    TempInBoundData(intTempIndex).IntSrItemNum = ItemData(J).IntSrItemNum
                    TempInBoundData(intTempIndex).strItemMatch = ItemData(J).strItemMatch
                    TempInBoundData(intTempIndex).strStore = ItemData(J).strStore

                    intTempIndex += 1
                End If
            Next J

            ' TotalScan becomes the number of kept scans.
            ReDim Preserve TempInBoundData(intTempIndex - 1)
            InboundSummary.TotalScan = TempInBoundData.GetUpperBound(0)

            ItemData = Nothing
            ReDim ItemData(TempInBoundData.GetUpperBound(0))

            strMsg = "Dump"

            For J = 1 To TempInBoundData.GetUpperBound(0)
                ItemData(J).strScanData = TempInBoundData(J).strScanData
                ItemData(J).strUser = TempInBoundData(J).strUser
                ItemData(J).strTrailer = TempInBoundData(J).strTrailer
                ItemData(J).strSeal = TempInBoundData(J).strSeal
                ItemData(J).intType = TempInBoundData(J).intType
                ItemData(J).strGroup = TempInBoundData(J).strGroup
                ItemData(J).intStatus = TempInBoundData(J).intStatus
                ItemData(J).DatetimeScan = TempInBoundData(J).DatetimeScan
                ItemData(J).IntSrItemNum = TempInBoundData(J).IntSrItemNum
                ItemData(J).strItemMatch = TempInBoundData(J).strItemMatch
                ItemData(J).strStore = TempInBoundData(J).strStore
            Next J

            ' With O.K. and Edit disabled and Cancel shown as Done, the same changes cannot be
            ' applied a second time.
            Me.cmdOK.Enabled = False
            Me.cmdEdit.Enabled = False
            Me.cmdCancel.Text = "Done"
        Catch anError As Exception
            ' strMsg names the last step reached, so the message shows where the rebuild stopped.
            MsgBox(anError.Message & "  Location : " & strMsg)
        End Try

    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        If lstView.Items.Count <> 0 Then
            ' This form stays disabled while the edit form is open.
            Me.Enabled = False
            frmEditInBound.Show()
            Initialize_frmEditInBound()
        Else
            Beep()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        'PURPOSE:       Allows the user to delete line items in the overs on inbound
        Try
            ' Only the list changes here; ItemData is untouched until O.K. is pressed.
            lstView.Items.Remove(Me.lstView.SelectedItem)
            Me.cmdOK.Enabled = True
            ' Delete and Edit stay disabled until a new selection turns them back on.
            Me.cmdDelete.Enabled = False
            Me.cmdEdit.Enabled = False
            Me.cmdCancel.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        'PURPOSE:       This function is totally informational and the function is to invoke the Inbound Screen. If user press "Cancel" with no discrepancy in his scanning
        '               within asking "Are you sure you want to cancel" then the program will invoke the screen right away.
        '               If user press canel, but applying changes then trigger his thoughts on "Are you sure you want to cancel" make sure that the user understand that He
        '               has put a lot do in the possession and he may lost all his data.
        If lstView.Items.Count <> InboundSummary.TotalScan Then
            ' The prompt appears only when the list count differs from TotalScan.
            If MsgBox("If you cancel, you will lose your changes.  Do you still wish to cancel?", vbQuestion + vbYesNo) = vbNo Then Exit Sub
        End If

        ' The form is hidden, not closed, so the Closing prompts do not run.
        frmMainInBound.Show()
        Me.Hide()
    End Sub

    Private Sub frmView_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'PURPOSE:       FEATURE# 4.37   (Case 16)
        '               Puspose : Its ask very important task for the user that really want to close the application
        '               Why very important, when its close(Application), the database will flush all the data that have not downloaded yet.
        '               So very important that we should give the user the final chance to decide whether existing or not or if he won't let the program to exit (Cancel)
        If InboundSummary.TotalScan > 0 And ExitDecision = False Then
            ' Any No among the three prompts cancels the close.
            If MsgBox("Are you sure you wish to Quit?", vbQuestion + vbYesNo) = vbNo Then
                e.Cancel = True
                Exit Sub
            End If

            If MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", vbQuestion + vbYesNo) = vbNo Then
                e.Cancel = True
                Exit Sub
            End If

            If MsgBox("Are you positive you want to do this?", vbQuestion + vbYesNo) = vbNo Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Once this is set, a later Closing skips the prompts.
        ExitDecision = True
        CloseAllInBoundForms()
    End Sub

    Private Sub lstView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.GotFocus
        If Me.lstView.SelectedIndex = -1 Then
            Beep()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The list is rebuilt from ItemData each time the form is shown or gets focus, so deletions not yet
    ''' confirmed with O.K. are dropped.
    ''' </summary>
    Private Sub frmView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus, Me.VisibleChanged
        'PURPOSE:       Allows the user to view the overs on inbound
        Dim ir As Integer
        Try
            cmdOK.Enabled = False
            cmdDelete.Enabled = False
            cmdEdit.Enabled = False


            Me.lstView.Items.Clear()
            With ItemData
                ' ItemData must hold at least TotalScan records, and the match flag is compared
                ' trimmed and upper-cased.
                For ir = 1 To InboundSummary.TotalScan
                    If ItemData(ir).strItemMatch.Trim.ToUpper = "O" Then
                        Me.lstView.Items.Add(ItemData(ir).strScanData & "    " & ItemData(ir).strStore)
                    End If
                Next
            End With

            ' Centers the form; a working width of 240 and a form width of 238 give Left = 1.
            Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
            Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'PURPOSE:       Allows the user to view the overs on inbound
        Dim i As Integer
        Try
            cmdOK.Enabled = False
            cmdDelete.Enabled = False
            cmdEdit.Enabled = False
            Me.lstView.Items.Clear()
            With ItemData
                For i = 1 To InboundSummary.TotalScan
                    If ItemData(i).strItemMatch.Trim.ToUpper = "O" Then
                        Me.lstView.Items.Add(ItemData(i).strScanData & "    " & ItemData(i).strStore)
                    End If
                Next
            End With
            Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
            Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub lstView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstView.SelectedIndexChanged
        If Me.lstView.SelectedIndex = -1 Then
            Beep()
            Exit Sub
        End If

        If lstView.Items.Count > 0 Then
            Me.cmdDelete.Enabled = True
            ' Edit is offered only when blnEditEnable is set.
            If blnEditEnable Then
                Me.cmdEdit.Enabled = True
            End If
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        frmMainInBound.Show()
        Me.Hide()
    End Sub

End Class
