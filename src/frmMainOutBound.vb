''' <summary>
''' Serves as the outbound menu and enables view, delete and transfer only while
''' OutBoundSummary.totalscan is above zero. Scanned records live in the shared ItemData array at
''' indices 1 to totalscan. Transfer writes them to a text file for upload. Transfer, delete-all and
''' exit each then run the initialization routines. Navigation hides this form and shows the next
''' one. ExitDecision, shared with the edit form, keeps the closing prompts from repeating.
''' </summary>
Public Class frmMainOutBound

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' The three prompts appear only when unsent scans exist; with none, exit leaves at once.
        If OutBoundSummary.totalscan > 0 Then
            If MsgBox("Are you sure you wish to Quit?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

            If MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

            If MsgBox("Are you positive you want to do this?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

        End If

        Initialize_frmScanOutBound()
        Hide()
        Form1.Show()

    End Sub
    Private Sub cmdScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScan.Click

        If Not (frmScanOutBound.Enabled) Then
            frmScanOutBound.Enabled = True
        End If
        frmScanOutBound.Show()
        frmScanOutBound.cmdBack.Focus()
        Hide()

    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' This repeats the edit form's triple confirmation. Because ExitDecision is set before
        ' CloseAllOutBoundForms, any later close that reaches this handler passes without prompts.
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

    Private Sub cmdTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransfer.Click
        Dim MyFile As System.IO.TextWriter = Nothing
        Try
            If OutBoundSummary.totalscan = 0 Then

                MsgBox("No Items Available For Transfer !")
                cmdExit.Focus()
                Exit Sub
            End If

            Dim i As Integer
            ' CreateText replaces any earlier ePADOUT.txt, so each transfer file holds only the
            ' current records.
            MyFile = System.IO.File.CreateText("\My Documents\ePADOUT.txt")

            ' Each record becomes one pipe-delimited line: user|store|scan|short date|long
            ' time|item number. For example, user A scanning 12345 for store 7 gives "A|7|12345|"
            ' followed by the date, the time and the item number.
            For i = 1 To OutBoundSummary.totalscan
                MyFile.WriteLine(ItemData(i).strUser & "|" & _
                                ItemData(i).strStore & "|" & _
                                ItemData(i).strScanData & "|" & _
                                ItemData(i).datetimescan.ToShortDateString & "|" & _
                                ItemData(i).datetimescan.ToLongTimeString & "|" & _
                                ItemData(i).IntSrItemNum)
            Next
            ' The file is flushed and closed before the cradle message, so it is complete when the
            ' scanner is docked. If writing fails, the catch closes it instead and the
            ' initialization calls are skipped.
            MyFile.Flush()
            MyFile.Close()

            MsgBox("Ready to Upload..Put the scanner in cradle !")

            Initialize_frmScanOutBound()
            Initialize_frmMainOutBound()

        Catch ex As Exception
            MsgBox(ex.Message)
            If MyFile IsNot Nothing Then MyFile.Close()

        End Try
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        frmViewOutBound.Show()
        frmViewOutBound.cmdCancel.Focus()
        ' The view form's cancel button text is reset to "Cancel" each time the form is opened
        ' from here.
        frmViewOutBound.cmdCancel.Text = "Cancel"
        Hide()

    End Sub

    Private Sub cmdDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAll.Click
        If MsgBox("Are you sure you wish to delete ALL Items?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        If MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        If MsgBox("Are you positive you want to do this?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Makes the same two initialization calls as a finished transfer, but only after three
        ' confirmations and without writing any file.
        Initialize_frmScanOutBound()
        Initialize_frmMainOutBound()

    End Sub
    ''' <summary>
    ''' Runs on focus and on every show or hide. It centres the form in the working area; for
    ''' example, a 240-pixel-wide area and a 200-pixel form give Left = 20.
    ''' </summary>
    Private Sub frmMain_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus, Me.VisibleChanged
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
        Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        cmdExit.Focus()
        ' With no scans there is nothing to view, delete or transfer, so those buttons stay
        ' disabled until totalscan rises.
        If OutBoundSummary.totalscan > 0 Then
            cmdView.Enabled = True
            cmdDeleteAll.Enabled = True
            cmdTransfer.Enabled = True
        Else
            cmdView.Enabled = False
            cmdDeleteAll.Enabled = False
            cmdTransfer.Enabled = False
        End If

    End Sub


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The database update runs before the menu state is initialized, once when the form first
        ' loads.
        UpdateOutBoundDatabase()
        Initialize_frmMainOutBound()
    End Sub

End Class
