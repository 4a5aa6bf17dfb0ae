''' <summary>
''' Edits the inbound record selected in frmViewInBound's list, then re-enables that form and hides
''' itself. OK copies the trailer, seal, group, type and status fields into the ItemData entry whose
''' scan data matches the selected item's barcode. Cancel drops the edits after a confirmation.
''' Closing the form asks for up to three confirmations when scans exist and ExitDecision is False,
''' then closes all inbound forms.
''' </summary>
Public Class frmEditInBound

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Dim intAnswer As Integer

        intAnswer = MsgBox("If you cancel, you will lose your changes.  Do you still wish to cancel?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If intAnswer = MsgBoxResult.No Then
            Exit Sub
        Else
            frmViewInBound.Enabled = True
            frmViewInBound.BringToFront()
            Me.Hide()
        End If

    End Sub


    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim intAnswer As Integer
        Dim strItemBarcode As String
        Dim intCnt As Integer

        intAnswer = MsgBox("Are You Sure, you want to save your changes?  ", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If intAnswer = MsgBoxResult.No Then
            Exit Sub
        Else

            ' The barcode is the first intBarcodeLength characters of the selected list line, so
            ' each list line is assumed to start with the barcode.
            strItemBarcode = frmViewInBound.lstView.SelectedItem.ToString.Substring(0, intBarcodeLength)

            Try

                ' The search starts at index 1, so element 0 is never matched. Exit For means only
                ' the first match is updated. If nothing matches, no data changes but the form
                ' still hides.
                For intCnt = 1 To ItemData.GetUpperBound(0)
                    If ItemData(intCnt).strScanData = strItemBarcode Then
                        ItemData(intCnt).strTrailer = Me.txtTrailer.Text
                        ItemData(intCnt).strSeal = Me.txtSeal.Text
                        ItemData(intCnt).strGroup = Me.txtGroup.Text
                        ' The combo positions are stored directly as the type and status codes, so
                        ' an empty selection would store -1.
                        ItemData(intCnt).intType = CShort(Me.cmbType.SelectedIndex)
                        ItemData(intCnt).intStatus = CShort(Me.cmbStatus.SelectedIndex)
                        Exit For
                    End If
                Next

                frmViewInBound.Enabled = True
                frmViewInBound.BringToFront()
                Me.Hide()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub frmEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Any No answer sets e.Cancel, which keeps the form open and skips the shutdown below.
        If InboundSummary.TotalScan > 0 And ExitDecision = False Then
            If MsgBox("Are you sure you wish to Quit?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            Else
                If MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                Else
                    If MsgBox("Are you positive you want to do this?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' With ExitDecision set, a later Closing of this form skips the prompts because the check
        ' above fails.
        ExitDecision = True
        CloseAllInBoundForms()
    End Sub
End Class
