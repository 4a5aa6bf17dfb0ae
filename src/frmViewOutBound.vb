' Shows the scanned outbound entries held in the shared ItemData array (indices 1 to
' OutBoundSummary.TotalScan) in a list box, where the user can remove entries, open the edit form
' or commit. Deletions change only the list box until OK rebuilds ItemData from the remaining
' entries through TempOutBoundData and resets TotalScan. Cancel compares the list count with
' TotalScan to spot uncommitted deletions before returning to the main form. Closing asks three
' confirmations while scans exist and ExitDecision is False, then sets ExitDecision and calls
' CloseAllOutBoundForms.
Option Strict Off
Option Explicit On
Public Class frmViewOutBound

    Private Sub frmView_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Once ExitDecision is True the prompts are skipped, so the close goes straight through.
        If OutBoundSummary.TotalScan > 0 And ExitDecision = False Then
            If MsgBox("Are you sure you wish to Quit?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If

            If MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If

            If MsgBox("Are you positive you want to do this?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Set before CloseAllOutBoundForms so any later pass through this handler skips the
        ' prompts.
        ExitDecision = True
        CloseAllOutBoundForms()

    End Sub

    ''' <summary>
    ''' Also runs on VisibleChanged, so each time the form is shown the list is reloaded from
    ''' ItemData and any uncommitted deletions are dropped.
    ''' </summary>
    Private Sub frmView_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus, MyBase.VisibleChanged
        Try
            cmdOK.Enabled = False
            cmdDelete.Enabled = False
            cmdEdit.Enabled = False

            lstView.Items.Clear()

            Dim i As Integer
            ' ItemData is used from index 1, and a TotalScan of 0 leaves the list empty.
            For i = 1 To OutBoundSummary.TotalScan
                lstView.Items.Add(ItemData(i).strScanData)
            Next i

            cmdCancel.Focus()
            cmdCancel.Text = "Cancel"
        Catch ex As System.Exception

        End Try

    End Sub

    Private Sub frmView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cmdOK.Enabled = False
            cmdDelete.Enabled = False
            cmdEdit.Enabled = False

            lstView.Items.Clear()

            Dim i As Integer
            For i = 1 To OutBoundSummary.TotalScan
                lstView.Items.Add(ItemData(i).strScanData)
            Next i

            ' Centres the form, for example working width 240 and form width 100 gives Left 70.
            ' With Option Strict Off the Double quotient is converted to Integer.
            Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
            Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            ' Removes the entry from the list only, and enabling OK lets the user commit the
            ' removal to ItemData.
            lstView.Items.Remove(lstView.SelectedItem)
            cmdOK.Enabled = True
            cmdDelete.Enabled = False
            cmdEdit.Enabled = False
            cmdCancel.Focus()
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        If lstView.Items.Count = 0 Then
            Beep()
        Else
            ' The form stays disabled while the edit form is open.
            Me.Enabled = False
            frmEditOutBound.Show()
            Initialize_frmEditOutBound()
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim strLocation As String

        Try

            ' Equal counts mean nothing was deleted, so there is nothing to commit.
            If lstView.Items.Count = OutBoundSummary.TotalScan Then Exit Sub

            TempOutBoundData = Nothing

            strLocation = "Start TempArray Manipulation"

            ' ReDim(n) gives indices 0 to n, and slot 0 is left unused, so the upper bound equals
            ' the list count.
            ReDim TempOutBoundData(lstView.Items.Count)

            Dim i As Integer
            Dim j As Integer
            Dim strScan As String
            Dim intTempIndex As Integer = 1
            For i = 1 To lstView.Items.Count
                strLocation = "Start i Array Manipulation -- " & CStr(i)
                strScan = CStr(lstView.Items(i - 1))
                ' Linear search that copies the first ItemData record whose scan text matches. If
                ' two records share the same scan text, both list entries copy the first record's
                ' user, store and time.
                For j = 1 To ItemData.GetUpperBound(0)
                    strLocation = "Start j Array Manipulation -- " & CStr(i) & " " & CStr(j)
                    If ItemData(j).strScanData = strScan Then
                        TempOutBoundData(intTempIndex).strScanData = ItemData(j).strScanData
                        TempOutBoundData(intTempIndex).strUser = ItemData(j).strUser
                        TempOutBoundData(intTempIndex).strStore = ItemData(j).strStore
                        TempOutBoundData(intTempIndex).DatetimeScan = ItemData(j).DatetimeScan
                        TempOutBoundData(intTempIndex).IntSrItemNum = ItemData(j).IntSrItemNum

                        intTempIndex = intTempIndex + 1

                        Exit For
                    End If
                Next j
            Next i

            ' After this, TotalScan equals the list count, so Cancel no longer warns about lost
            ' changes.
            OutBoundSummary.TotalScan = TempOutBoundData.GetUpperBound(0)

            ItemData = Nothing
            ' ItemData is rebuilt at the new size, keeping the same 1-based layout.
            ReDim ItemData(TempOutBoundData.GetUpperBound(0))

            strLocation = "Dump"
            Dim k As Integer
            For k = 1 To TempOutBoundData.GetUpperBound(0)
                ItemData(k).strScanData = TempOutBoundData(k).strScanData
                ItemData(k).strUser = TempOutBoundData(k).strUser
                ItemData(k).strStore = TempOutBoundData(k).strStore
                ItemData(k).DatetimeScan = TempOutBoundData(k).DatetimeScan
                ItemData(k).IntSrItemNum = TempOutBoundData(k).IntSrItemNum
            Next k

            cmdOK.Enabled = False
            cmdEdit.Enabled = False
            cmdCancel.Text = "Done"

        Catch ex As System.Exception
            ' strLocation names the step and the loop indices reached when the exception occurred.
            MsgBox(ex.Message & "  Location : " & strLocation)
        End Try

    End Sub

    Private Sub lstView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.GotFocus
        If lstView.SelectedIndex = -1 Then
            Beep()
            Exit Sub
        End If

    End Sub

    Private Sub lstView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstView.SelectedIndexChanged
        If lstView.SelectedIndex = -1 Then
            Beep()
            Exit Sub
        End If

        If lstView.Items.Count > 0 Then
            cmdDelete.Enabled = True

            ' blnEditEnable decides whether Edit is offered at all, while Delete is enabled for
            ' any selection.
            If blnEditEnable = True Then
                cmdEdit.Enabled = True
            End If

        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' A count that differs from TotalScan means entries were removed from the list but OK was
        ' not pressed.
        If lstView.Items.Count <> OutBoundSummary.TotalScan Then
            If MsgBox("If you cancel, you will lose your changes.  Do you still wish to cancel?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        frmMainOutBound.Show()
        frmMainOutBound.cmdExit.Focus()
        ' Hiding rather than closing keeps the instance, and the VisibleChanged handler reloads
        ' the list on the next show.
        Me.Hide()


    End Sub

End Class
