''' <summary>
''' Main menu form for pallet scanning. It opens the scan and view forms, exports scanned items to a
''' pipe-delimited text file for upload, and resets state after export or delete-all. Quitting via
''' exit or closing while PalletSummary.TotalScan is above zero needs three Yes answers in a row.
''' ExitDecision is set after closing goes ahead, so a later Closing on this form skips the prompts.
''' </summary>
Public Class frmMainPallet

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Prompts appear only when items are pending; any No leaves without resetting or switching
        ' forms.
        If PalletSummary.TotalScan > 0 Then
            If MsgBox("Are you sure you wish to Quit?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                Exit Sub
            End If

            If MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                Exit Sub
            End If

            If MsgBox("Are you positive you want to do this?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                Exit Sub
            End If

        End If

        ' Reached when nothing is pending or all three prompts were answered Yes.
        Initialize_frmScanPallet()

        Me.Hide()
        Form1.Show()
    End Sub

    Private Sub cmdScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScan.Click
        If Not frmScanPallet.Enabled Then
            frmScanPallet.Enabled = True
        End If

        If frmScanPallet.Enabled Then
            ' Clears user and store so each scan session starts empty; focus then goes to the
            ' group field.
            frmScanPallet.txtUser.Text = ""
            frmScanPallet.txtStore.Text = ""
        End If

        frmScanPallet.Show()
        frmScanPallet.txtGroup.Focus()
        Me.Hide()
    End Sub

    Private Sub frmMainPallet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If PalletSummary.TotalScan > 0 And Not ExitDecision Then
            If MsgBox("Are you sure you wish to Quit?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                ' Cancelling keeps the form open, so pending scans are not lost.
                e.Cancel = True
                Exit Sub
            End If

            If MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                e.Cancel = True
                Exit Sub
            End If

            If MsgBox("Are you positive you want to do this?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ExitDecision = True
    End Sub

    ''' <summary>
    ''' Also bound to VisibleChanged, so the refresh runs when the form is shown or hidden, not only
    ''' on focus.
    ''' </summary>
    Private Sub frmMainPallet_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus, Me.VisibleChanged

        Initialize_frmMainPallet()

    End Sub

    Private Sub cmdTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransfer.Click
        Dim i As Integer
        Dim outFile As IO.TextWriter = Nothing

        Try

            If PalletSummary.TotalScan = 0 Then
                MsgBox("No New Items Available For Transfer !")
                Exit Sub
            End If

            ' CreateText replaces any earlier Pallet.txt, so only the current scans are exported.
            outFile = System.IO.File.CreateText("\My Documents\Pallet.txt")

            ' ItemData is read from index 1 to TotalScan; with TotalScan 3, three lines are
            ' written, each with seven fields and each field followed by a pipe.
            For i = 1 To PalletSummary.TotalScan
                outFile.WriteLine(ItemData(i).strUser & "|" & ItemData(i).strStore & "|" & ItemData(i).strGroup & "|" & ItemData(i).strScanData & "|" & ItemData(i).DatetimeScan.ToShortDateString & "|" & ItemData(i).DatetimeScan.ToLongTimeString & "|" & ItemData(i).strType & "|")
            Next

            outFile.Flush()
            outFile.Close()

            ' Overwrite is True, so an older upload copy is replaced.
            IO.File.Copy("\My Documents\Pallet.txt", "\Application Data\Pallet.txt", True)

            MsgBox("Ready to Upload..Put the scanner in cradle !")

            Initialize_frmScanPallet()
            Initialize_frmMainPallet()


        Catch ex As Exception
            ' On any failure the initializers below are skipped, so the scanned items stay in
            ' memory for a retry.
            MsgBox(ex.Message)
            If outFile IsNot Nothing Then outFile.Close()
        End Try
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click

        frmViewPallet.Show()
        frmViewPallet.cmdCancel.Focus()
        frmViewPallet.cmdCancel.Text = ("Cancel")
        Me.Hide()
    End Sub

    Private Sub cmdDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAll.Click
        ' Unlike exit, these prompts appear even when TotalScan is zero.
        If MsgBox("Are you sure you wish to delete ALL Items?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If
        If MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If
        If MsgBox("Are you positive you want to do this?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If

        Initialize_frmScanPallet()
        Initialize_frmMainPallet()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs before Initialize_frmMainPallet on load.
        UpdatePalletDatabase()
        Initialize_frmMainPallet()
    End Sub

End Class
