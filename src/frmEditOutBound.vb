''' <summary>
''' Lets the user change the store recorded for the scan selected in frmViewOutBound. OK writes
''' txtStore into the matching ItemData entry, and Cancel discards the change; both then re-enable
''' and raise the view form and hide this one. Closing this form instead shuts every outbound form,
''' asking for confirmation first while scans are held.
''' </summary>
Public Class frmEditOutBound

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        ' Only the first prompt guards against losing the edit. The view form is re-enabled here
        ' because it is expected to have been disabled while this form was open.
        If MsgBox("If you cancel, you will lose your changes.  Do you still wish to cancel?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        frmViewOutBound.Enabled = True
        frmViewOutBound.BringToFront()
        Hide()

    End Sub

    ''' <summary>
    ''' There are three confirmations, and answering No to any of them cancels the close.
    ''' ExitDecision is set before CloseAllOutBoundForms, so a Closing handler that checks it, as
    ''' frmMainOutBound's does, does not ask again.
    ''' </summary>
    Private Sub frmEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If (OutBoundSummary.totalscan > 0 And Not ExitDecision) Then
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

        ExitDecision = True
        CloseAllOutBoundForms()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If MsgBox("Are You Sure, you want to save your changes?  ", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim i As Integer
        'Capture the data item first
        Dim strSelectedItem As String
        strSelectedItem = frmViewOutBound.lstView.SelectedItem.ToString.Trim

        Try
            ' Records are matched by scan text starting at index 1, so slot 0 is never read. Only
            ' the first match is changed, so a duplicate scan value leaves its later copies as
            ' they were.
            For i = 1 To ItemData.GetUpperBound(0)
                If ItemData(i).strScanData = strSelectedItem Then
                    ItemData(i).strStore = txtStore.Text
                    Exit For
                End If
            Next i

            ' If the update throws, the message is shown and this form stays open with the view
            ' form still disabled.
            frmViewOutBound.Enabled = True
            frmViewOutBound.BringToFront()
            Hide()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
