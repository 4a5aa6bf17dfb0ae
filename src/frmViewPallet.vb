Imports System.ComponentModel

Public Class frmViewPallet

#Region " Methods "
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        '***********************************************************************
        'Desc: Delete Record Validation
        '
        'Parms: sender, Event Params
        '
        'Returns: NA
        '
        'Mods: 
        ' when        what
        ' 11/10/06    Creation
        '***********************************************************************

        'Error Trap
        Dim strLocation As String = ""

        ' Errors are reported together with strLocation, which records the step and the i and j
        ' indexes reached.
        Try
            'The Delete function only works 
            'if items have been deleted from the list box.  If 
            'the count of the list box is the same as the 
            'actual count on the device, there have been no
            'deletions.

            If Me.lstView.Items.Count = ModGlobalVariables.PalletSummary.TotalScan Then Exit Sub

            Dim i As Integer
            Dim j As Integer
            Dim k As Integer
            Dim search As String

            'Make a blank array 
            Erase ModGlobalVariables.TempPalletData

            strLocation = "Start TempArray Manipulation"

            'Size it based on ListBox
            ReDim ModGlobalVariables.TempPalletData(Me.lstView.Items.Count)
            ' ItemData and TempPalletData are 1-based: slot 0 is never filled, and the upper bound
            ' equals the record count. With 5 list items, ReDim(5) gives slots 0 to 5, and k fills
            ' 1 to 5.
            k = 1

            'Loop through the ListBox to get desired data
            For i = 1 To Me.lstView.Items.Count
                strLocation = "Start i Array Manipulation -- " & i
                search = Me.lstView.Items(i - 1)

                ' Each list entry is matched to a record by its scan string. Exit For stops at the
                ' first match, so k advances at most once per entry.
                For j = 1 To ModGlobalVariables.ItemData.GetUpperBound(0)
                    strLocation = "Start j Array Manipulation -- " & i & " " & j
                    If ModGlobalVariables.ItemData(j).strScanData = search Then
                        ModGlobalVariables.TempPalletData(k).strScanData = ModGlobalVariables.ItemData(j).strScanData
                        ModGlobalVariables.TempPalletData(k).strUser = ModGlobalVariables.ItemData(j).strUser
                        ModGlobalVariables.TempPalletData(k).strStore = ModGlobalVariables.ItemData(j).strStore
                        ModGlobalVariables.TempPalletData(k).strGroup = ModGlobalVariables.ItemData(j).strGroup
                        ModGlobalVariables.TempPalletData(k).DatetimeScan = ModGlobalVariables.ItemData(j).DatetimeScan
                        ModGlobalVariables.TempPalletData(k).IntSrItemNum = ModGlobalVariables.ItemData(j).IntSrItemNum
                        k = k + 1
                        Exit For
                    End If
                Next
            Next

            ' TotalScan now equals the list count, so a second O.K. click exits at the count
            ' check, and Cancel returns without prompting.
            ModGlobalVariables.PalletSummary.TotalScan = ModGlobalVariables.TempPalletData.GetUpperBound(0)

            Erase ModGlobalVariables.ItemData

            ' ItemData is rebuilt with the same 1-based layout. Its upper bound becomes the new
            ' record count.
            ReDim ModGlobalVariables.ItemData(ModGlobalVariables.TempPalletData.GetUpperBound(0))

            strLocation = "Dump"

            'Dump elements back into ModGlobalVariables.ItemData
            For i = 1 To ModGlobalVariables.TempPalletData.GetUpperBound(0)
                ModGlobalVariables.ItemData(i).strScanData = ModGlobalVariables.TempPalletData(i).strScanData
                ModGlobalVariables.ItemData(i).strUser = ModGlobalVariables.TempPalletData(i).strUser
                ModGlobalVariables.ItemData(i).strStore = ModGlobalVariables.TempPalletData(i).strStore
                ModGlobalVariables.ItemData(i).strGroup = ModGlobalVariables.TempPalletData(i).strGroup
                ModGlobalVariables.ItemData(i).DatetimeScan = ModGlobalVariables.TempPalletData(i).DatetimeScan
                ModGlobalVariables.ItemData(i).IntSrItemNum = ModGlobalVariables.TempPalletData(i).IntSrItemNum
            Next

            ' After saving, the list matches TotalScan, so Cancel now just returns to the main
            ' screen.
            Me.cmdOK.Enabled = False
            Me.cmdCancel.Text = "Done"

        Catch ex As Exception
            MsgBox(ex.Message + "  Location : " + strLocation)
        End Try

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        '***********************************************************************
        'Desc: Delete Record Validation
        '
        'Parms: sender, Event Params
        '
        'Returns: NA
        '
        'Mods: 
        ' when        what
        ' 11/10/06    Creation
        '***********************************************************************
        Try
            'remove the item from listbox
            Me.lstView.Items.Remove(Me.lstView.SelectedItem)
            ' A removal enables O.K. Delete stays disabled until a new selection raises
            ' SelectedIndexChanged.
            Me.cmdOK.Enabled = True
            Me.cmdDelete.Enabled = False
            Me.cmdCancel.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        '***********************************************************************
        'Desc: Delete Record Validation
        '
        'Parms: sender, Event Params
        '
        'Returns: NA
        '
        'Mods: 
        ' when        what
        ' 11/10/06    Creation
        '***********************************************************************

        If Me.lstView.Items.Count = ModGlobalVariables.PalletSummary.TotalScan Then
        Else
            ' The prompt appears only when the list count differs from TotalScan, which means
            ' removals have not been saved. Hiding rather than closing keeps the Closing prompts
            ' from firing.
            If MsgBox("If you cancel, you will lose your changes.  Do you still wish to cancel?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        My.Forms.frmMainPallet.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Closing is only confirmed while scans exist and no exit has been decided. A No at any of the
    ''' three prompts cancels the close. With zero scans, the form closes without asking.
    ''' </summary>
    Private Sub frmView_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        '***********************************************************************
        'Desc: Close Gracefully
        '
        'Parms: sender, Event Params
        '
        'Returns: NA
        '
        'Mods: 
        ' when        what
        ' 11/10/06    Creation
        '***********************************************************************

        If ModGlobalVariables.PalletSummary.TotalScan > 0 And ModGlobalVariables.ExitDecision = False Then
            If MsgBox("Are you sure you wish to Quit?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            ElseIf MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            Else
                If MsgBox("Are you positive you want to do this?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        'set exit decision to true so mods won't attempt to change decision
        ModGlobalVariables.ExitDecision = True

        'close all open forms
        ModInitializeForms.CloseAllFormsPallet()

    End Sub

    ''' <summary>
    ''' This beeps when the list gets focus with nothing selected.
    ''' </summary>
    Private Sub lstView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.GotFocus
        If lstView.SelectedIndex = -1 Then
            Beep()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Every time the form is shown or gets focus, the list is rebuilt from ItemData. Removals not yet saved
    ''' with O.K. are replaced by the full list.
    ''' </summary>
    Private Sub frmView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus, Me.VisibleChanged
        '***********************************************************************
        'Desc: Got Focus event - set button & label info
        '
        'Parms: sender, Event Params
        '
        'Returns: NA
        '
        'Mods: 
        'when        what
        '30-AUG-05   Creation
        '***********************************************************************
        Dim i As Integer

        Try
            'listbox needs cleared in case user is returning
            'from edit mode
            Me.cmdOK.Enabled = False
            Me.cmdDelete.Enabled = False
            Me.lstView.Items.Clear()

            With ModGlobalVariables.ItemData
                ' This assumes ItemData holds at least TotalScan records from index 1 upward.
                For i = 1 To ModGlobalVariables.PalletSummary.TotalScan
                    Me.lstView.Items.Add(ModGlobalVariables.ItemData(i).strScanData)
                Next
            End With

            ' This centres the form in the working area. For example, a width of 240 and a form
            ' width of 238 give Left = 1. Any error here or in the reload is silently ignored.
            Me.Left = ((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
            Me.Top = ((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Load fills the list the same way GotFocus does, so the first display does not wait for a
    ''' focus event.
    ''' </summary>
    Private Sub frmView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '***********************************************************************
        'Desc: Onload event - set button & label info
        '
        'Parms: sender, Event Params
        '
        'Returns: NA
        '
        'Mods: 
        'when        what
        '30-AUG-05   Creation
        '***********************************************************************
        Dim i As Integer

        Try
            'listbox needs cleared in case user is returning
            'from edit mode
            Me.cmdOK.Enabled = False
            Me.cmdDelete.Enabled = False
            Me.lstView.Items.Clear()

            With ModGlobalVariables.ItemData
                For i = 1 To ModGlobalVariables.PalletSummary.TotalScan
                    Me.lstView.Items.Add(ModGlobalVariables.ItemData(i).strScanData)
                Next
            End With

            Me.Left = ((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
            Me.Top = ((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Delete is enabled only while an item is selected. Losing the selection beeps instead.
    ''' </summary>
    Private Sub lstView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.SelectedIndexChanged
        If lstView.SelectedIndex = -1 Then
            Beep()
            Exit Sub
        Else
            If Me.lstView.Items.Count > 0 Then
                Me.cmdDelete.Enabled = True
            End If
        End If
    End Sub


#End Region
End Class
