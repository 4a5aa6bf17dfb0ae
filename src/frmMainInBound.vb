' Serves as the inbound menu: it opens the scan, full view and short view forms, exports scanned
' records to a pipe-delimited text file, and discards them after repeated confirmation. All of
' this works on module-level state, chiefly InboundSummary.TotalScan and the ItemData array, which
' the handlers read but never fill themselves. Whenever the form gets focus or changes visibility,
' the buttons that need data are enabled or disabled from TotalScan. ExitDecision records that
' quitting was confirmed, so the Closing prompts are not asked again.
Imports System.IO

Public Class frmMainInBound

    Private Sub cmdScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdScan.Click

        ' The scan form may have been disabled elsewhere, so it is re-enabled before it is shown.
        If frmScanInBound.Enabled = False Then
            frmScanInBound.Enabled = True
        End If

        frmScanInBound.Show()
        ' Preselects the fourth type entry (index 3) each time the scan form is opened from here.
        frmScanInBound.cmbType.SelectedIndex = 3
        frmScanInBound.cmdBack.Focus()
        Me.Hide()

    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Prompts only while unsent items exist and no exit was confirmed yet. All three questions
        ' must be answered Yes, and a No at any step cancels the close.
        If InboundSummary.TotalScan > 0 And ExitDecision = False Then
            If MsgBox("Are you sure you wish to Quit?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                e.Cancel = True
                Exit Sub
            Else
                If MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                    e.Cancel = True
                    Exit Sub
                Else
                    If MsgBox("Are you positive you want to do this?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' Reached only when the close goes ahead, so later Closing events skip the prompts.
        ExitDecision = True

    End Sub

    ''' <summary>
    ''' Also handles VisibleChanged, so the form re-centres and refreshes its buttons when a child
    ''' form hides and it reappears. For example, a 240-wide working area and a 200-wide form give
    ''' Left = 20.
    ''' </summary>
    Private Sub frmMain_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus, MyBase.VisibleChanged
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
        Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        cmdExit.Focus()

        ' View, delete and transfer make sense only when at least one item is scanned.
        If InboundSummary.TotalScan > 0 Then
            cmdView.Enabled = True
            cmdViewShort.Enabled = True
            cmdDeleteAll.Enabled = True
            cmdTransfer.Enabled = True
        Else
            cmdView.Enabled = False
            cmdViewShort.Enabled = False
            cmdDeleteAll.Enabled = False
            cmdTransfer.Enabled = False
        End If

    End Sub

    Private Sub cmdTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransfer.Click
        Dim filExport As TextWriter = Nothing
        Try
            Dim X As Integer
            If InboundSummary.TotalScan = 0 Then
                MsgBox("No New Items Available For Transfer !")
                Exit Sub
            Else
                ' CreateText replaces any earlier export, so each transfer writes only the current
                ' items.
                filExport = File.CreateText("\My Documents\ePADIN.txt")
                ' ItemData is read from index 1 to TotalScan. Each line has ten fields: user,
                ' trailer, seal, type, scan data, status, date, time, group and item number.
                For X = 1 To InboundSummary.TotalScan
                    filExport.WriteLine(ItemData(X).strUser & _
                        "|" & ItemData(X).strTrailer & "|" & ItemData(X).strSeal & "|" & _
                        ItemData(X).intType & "|" & ItemData(X).strScanData & "|" & _
                        ItemData(X).intStatus & "|" & ItemData(X).DatetimeScan.ToShortDateString & "|" & _
                        ItemData(X).DatetimeScan.ToLongTimeString & "|" & ItemData(X).strGroup & "|" & ItemData(X).IntSrItemNum)
                Next X

                filExport.Flush()
                filExport.Close()
            End If


            MsgBox("Ready to Upload..Put the scanner in cradle !")
            ' The resets run only after a successful write. If an exception occurs, the Catch
            ' skips them and the scanned items remain.
            Initialize_frmScanInBound()
            Initialize_frmMainInBound()


        Catch excep As Exception
            MsgBox(excep.Message)
            ' Closes a file that was opened before the failure, so it is not left open.
            If filExport IsNot Nothing Then filExport.Close()
        End Try

    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click

        frmViewInBound.Show()
        frmViewInBound.cmdCancel.Focus()
        frmViewInBound.cmdCancel.Text = "Cancel"
        Me.Hide()
    End Sub

    Private Sub cmdDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAll.Click
        '  Do you want to delete everything ?
        If MsgBox("Are you sure you wish to delete ALL Items?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        Else
            If MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                Exit Sub
            Else
                If MsgBox("Are you positive you want to do this?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                    Exit Sub
                Else

                    ' Resets run only after three Yes answers in a row.
                    Initialize_frmScanInBound()
                    Initialize_frmMainInBound()
                End If
            End If
        End If

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The database update runs before the form state is initialised on load.
        UpdateInboundDatabase()
        Initialize_frmMainInBound()

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        If InboundSummary.TotalScan > 0 Then
            If MsgBox("Are you sure you wish to Quit?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                Exit Sub
            Else
                If MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                    Exit Sub
                Else
                    If MsgBox("Are you positive you want erase items?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' Only the scan form is reset here, and ExitDecision is left unchanged. The menu is then
        ' hidden and Form1 is shown.
        Initialize_frmScanInBound()
        Me.Hide()
        Form1.Show()

    End Sub

    Private Sub cmdViewShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewShort.Click
        frmViewShortInbound.Show()
        frmViewShortInbound.cmdClose.Focus()
        Me.Hide()
    End Sub
End Class
