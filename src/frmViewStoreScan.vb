Imports System.Windows.Forms
Imports System.Data.SqlServerCe
Imports System.ComponentModel

Public Class frmViewStoreScan

#Region "Form Events"
    Private Sub frmView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Call Form Setup to initialize form.
        Setup_frmView()
    End Sub
#End Region

    'End region

#Region "Sub"
    Public Sub Setup_frmView()

        Dim intLocalCounter As Integer
        Dim lviLocalScan As ListViewItem
        Dim dtmLocalStamp As Date
        Dim strLocalScan As String

        'Set up command buttons.
        cmdOK.Enabled = False
        ' OK starts disabled and only Delete enables it, so saving is possible only after at least
        ' one deletion.
        cmdDelete.Enabled = False
        cmdCancel.Text = "Cancel"

        'Set up listview section.
        lstView.Items.Clear()
        lstView.Columns.Clear()
        lstView.View = View.Details

        'Set up columns to look like table layout.
        lstView.Columns.Add("Item", CInt(lstView.Width * 0.6), HorizontalAlignment.Left)
        lstView.Columns.Add("Scan Time", CInt(lstView.Width * 0.4), HorizontalAlignment.Left)


        'Fill the listview with data about items that have been scanned.
        For intLocalCounter = 1 To typG.intQtyScan

            'Load data into local variables for insertion into listview.
            strLocalScan = typG.typScan(intLocalCounter - 1).strScan
            dtmLocalStamp = typG.typScan(intLocalCounter - 1).dtmScan

            'Create a new listview item with the strLocalScan text.
            lviLocalScan = New ListViewItem(strLocalScan)

            'Add a subitem containing scan time of item.
            lviLocalScan.SubItems.Add(dtmLocalStamp)

            'Add the list view item with data to the listiview.
            lstView.Items.Add(lviLocalScan)
        Next

    End Sub
#End Region

#Region "Command Buttons"

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        'Setup a new form to be invoked on closing of this form.
        Dim frm As frmScanStoreScan

        'Display a Do you wish to save changes dialog.
        If lstView.Items.Count <> typG.intQtyScan Then
            If MsgBox("If you cancel, you will lose your changes.  Do you still wish to cancel?", vbQuestion + vbYesNo) = vbNo Then
                Exit Sub
            End If
        End If

        Me.Close()

        ' The scanning screen opens modally from here and is disposed once it returns.
        frm = New frmScanStoreScan
        frm.ShowDialog()

        'Dispose of the Form variable
        frm.Dispose()

    End Sub

    Protected Overloads Overrides Sub OnClosing(ByVal e As CancelEventArgs)
        MyBase.OnClosing(e)
    End Sub

    ' Code  for  OK  button
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim strLocation As String = ""
        Dim strQuery As String
        Dim intLocalScanCounter As Integer
        Dim typLocalTempFBRecord As udtTempFBRecord
        Dim typLocalTempITRecord As udtTempITRecord
        Dim cmdCommand As SqlCeCommand
        Dim conGlobalDB As SqlCeConnection = Nothing

        'This Code is for updating array  with Listview items

        Try

            ' strLocation names the current step so the error box shows where the save stopped, for
            ' example "Dump  " followed by the exception message.
            strLocation = "Array"

            ' The scans as they stood, so that each kept scan keeps its status.
            Dim typOldScan() As udtScan = typG.typScan
            typG.intQtyScan = lstView.Items.Count
            ' ReDim takes an upper bound, so this allocates intQtyScan + 1 entries and clears the
            ' old ones. Only indexes 0 to intQtyScan - 1 are filled below, so 3 items give 4 slots
            ' with the last one empty.
            ReDim typG.typScan(typG.intQtyScan)

            For intLocalScanCounter = 1 To typG.intQtyScan
                ' The scan time text was written from a Date by Setup_frmView and is converted
                ' back to Date here, so it must stay parseable in the device's current culture.
                typG.typScan(intLocalScanCounter - 1).dtmScan = lstView.Items(intLocalScanCounter - 1).SubItems(1).Text
                typG.typScan(intLocalScanCounter - 1).strScan = lstView.Items(intLocalScanCounter - 1).SubItems(0).Text
                typG.typScan(intLocalScanCounter - 1).strStatus = Array.Find(typOldScan, Function(typOld) typOld.strScan = typG.typScan(intLocalScanCounter - 1).strScan).strStatus
            Next

            'This code changes the data in the database
            strLocation = "Table"

            Dim ConnectionString As String = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"

            conGlobalDB = New SqlCeConnection(ConnectionString)

            ' Rows whose strScan is exactly 'A' survive and all others are replaced by the list
            ' below. Rows with a NULL strScan also survive, because the comparison is not true for
            ' NULL.
            strQuery = "DELETE FROM TempIT where strScan <> 'A'"
            cmdCommand = New SqlCeCommand(strQuery, conGlobalDB)
            conGlobalDB.Open()
            cmdCommand.ExecuteNonQuery()

            strLocation = "Dump"
            For intLocalScanCounter = 1 To typG.intQtyScan

                typLocalTempITRecord.dtmScan = typG.typScan(intLocalScanCounter - 1).dtmScan
                typLocalTempITRecord.strScan = typG.typScan(intLocalScanCounter - 1).strScan
                ' No column list is given, so the table's columns must be in the order dtmScan,
                ' strScan.
                strQuery = "INSERT INTO TempIT VALUES (@dtmScan, @strScan)"
                cmdCommand = New SqlCeCommand(strQuery, conGlobalDB)
                cmdCommand.Parameters.AddWithValue("@dtmScan", typLocalTempITRecord.dtmScan)
                ' Nothing becomes an empty string so every parameter carries a value.
                cmdCommand.Parameters.AddWithValue("@strScan", If(typLocalTempITRecord.strScan, ""))
                cmdCommand.ExecuteNonQuery()
            Next

            'Must also remove any data from TempFB since items are deleted...

            strLocation = "Delete TempFB"
            ' Rows with a strFBill of 'A' are kept, and every other row is replaced by one row
            ' built from typG.
            strQuery = "DELETE FROM TempFB where strFBill <>'A'"
            cmdCommand = New SqlCeCommand(strQuery, conGlobalDB)
            cmdCommand.ExecuteNonQuery()

            typLocalTempFBRecord.intQtyHelp = typG.intQtyHelp
            typLocalTempFBRecord.intQtyScan = typG.intQtyScan
            typLocalTempFBRecord.intQtyTotal = typG.intQtyTotal
            typLocalTempFBRecord.strFBill = typG.strFBill
            typLocalTempFBRecord.strInitDrv = typG.strInitDrv
            typLocalTempFBRecord.strInitMgr = typG.strInitMgr
            typLocalTempFBRecord.strScanLast = typG.strScanLast
            typLocalTempFBRecord.strStoreNum = typG.strStoreNum


            strLocation = "Insert TempFB"
            ' Values bind by position, so TempFB's column order must match these eight parameters.
            strQuery = "INSERT INTO TempFB VALUES (@intQtyHelp, @intQtyScan, @intQtyTotal, " & _
                "@strFBill, @strInitDrv, @strInitMgr, @strScanLast, @strStoreNum)"
            cmdCommand = New SqlCeCommand(strQuery, conGlobalDB)
            cmdCommand.Parameters.AddWithValue("@intQtyHelp", typLocalTempFBRecord.intQtyHelp)
            cmdCommand.Parameters.AddWithValue("@intQtyScan", typLocalTempFBRecord.intQtyScan)
            cmdCommand.Parameters.AddWithValue("@intQtyTotal", typLocalTempFBRecord.intQtyTotal)
            cmdCommand.Parameters.AddWithValue("@strFBill", If(typLocalTempFBRecord.strFBill, ""))
            cmdCommand.Parameters.AddWithValue("@strInitDrv", If(typLocalTempFBRecord.strInitDrv, ""))
            cmdCommand.Parameters.AddWithValue("@strInitMgr", If(typLocalTempFBRecord.strInitMgr, ""))
            cmdCommand.Parameters.AddWithValue("@strScanLast", If(typLocalTempFBRecord.strScanLast, ""))
            cmdCommand.Parameters.AddWithValue("@strStoreNum", If(typLocalTempFBRecord.strStoreNum, ""))
            cmdCommand.ExecuteNonQuery()

            strLocation = "Clean"
            conGlobalDB.Close()
            conGlobalDB.Dispose()

            ' After saving, intQtyScan equals the list count, so Cancel no longer warns.
            cmdOK.Enabled = False
            cmdCancel.Text = "Done"

        Catch ex As Exception
            MsgBox(strLocation & "  " & ex.Message)
            If conGlobalDB IsNot Nothing Then conGlobalDB.Close()

        End Try

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        'Perform delete list view item here...
        If MsgBox("Are you sure you wish to delete this item?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If

        'Remove item from listview.
        lstView.Items.Remove(lstView.FocusedItem)

        'Enable OK button, Disable Delete button.
        cmdOK.Enabled = True
        ' Delete stays off until another item is selected, so each delete needs a fresh selection
        ' and confirmation.
        cmdDelete.Enabled = False

    End Sub

#End Region

    Private Sub lstView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstView.ColumnClick

        If lstView.Items.Count = 0 Then
            'No items in the list
            Beep()
            Exit Sub
        End If
        ' Clicking a header enables Delete when a row is selected, while an empty list only
        ' beeps.
        cmdDelete.Enabled = lstView.SelectedItems.Count > 0
    End Sub

    Private Sub lstView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.SelectedIndexChanged
        cmdDelete.Enabled = True
    End Sub
End Class
