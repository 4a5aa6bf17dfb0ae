' Records outbound carton scans from an Intermec barcode reader or typed entry, checks each one
' and appends accepted scans to the ItemData array while keeping OutBoundSummary's count, last
' scan and time current. Both the reader's BarcodeRead event and the Enter button funnel into
' AcceptItem, which rejects scans of the wrong length or duplicates and, when blnOBValidate is
' set, rejects cartons whose OutBound row is missing or names another store. The reader is created
' on Load and again each time the form is re-enabled, and disposed when it is disabled. The Back
' button disables and hides the form, so the reader is released while frmMainOutBound is in use.
Imports System.Data.SqlServerCe 'used for Sql Ce connection
Imports Intermec.DataCollection 'Used for Barcode reader


Public Class frmScanOutBound

    ''' <summary>
    ''' Only a non-empty box updates OutBoundUser, so clearing the box leaves the previous user in
    ''' place; AcceptItem still refuses scans while the box is empty.
    ''' </summary>
    Private Sub txtUser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUser.TextChanged
        If Me.txtUser.Text <> "" Then
            OutBoundUser = txtUser.Text.Trim
        End If
    End Sub

    Private Sub txtStore_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStore.TextChanged
        If Me.txtStore.Text <> "" Then
            OutBoundStore = txtStore.Text.Trim
        End If
    End Sub

    Private Sub frmScanOutBound_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The three prompts run only when scans are held and no exit has been decided; answering
        ' No to any of them cancels the close and keeps the scans.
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

        'set the ExitDecision flag since the operator is exiting the application 
        ExitDecision = True
        ' ExitDecision is set before CloseAllOutBoundForms, so if this handler runs again during
        ' that call the prompts are skipped.
        CloseAllOutBoundForms()

    End Sub


    Private Sub frmScanOutBound_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Re-enabling builds a fresh reader because disabling disposes the old one; the scan count
        ' is reloaded from OutBoundSummary.
        If Me.Enabled = True Then
            bcrOutBound = New BarcodeReader
            bcrOutBound.ScannerEnable = True
            bcrOutBound.ThreadedRead(True)
            cmdBack.Focus()

            txtTotalScans.Text = OutBoundSummary.TotalScan

        Else
            bcrOutBound.ScannerEnable = False
            bcrOutBound.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Load resets ItemData to a single slot, index 0, which stays empty; scans are stored from
    ''' index 1.
    ''' </summary>
    Private Sub frmScanOutBound_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUser.Text = ""
        txtStore.Text = ""
        txtLastScan.Text = ""

        txtTotalScans.Text = 0
        ReDim ItemData(0)


        Me.Left = ((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
        Me.Top = ((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        ' Load creates the reader directly, the same way the Enabled handler does.
        bcrOutBound = New BarcodeReader
        bcrOutBound.ScannerEnable = True
        bcrOutBound.ThreadedRead(True)
        cmdBack.Focus()

    End Sub

    ''' <summary>
    ''' Returns True only if every character is numeric; an empty string returns True because the
    ''' loop never runs.
    ''' </summary>
    Private Function TestForNumber(ByVal StringToTest As String) As Boolean
        Dim intIndex As Integer
        Dim blnIsNumber As Boolean = True

        For intIndex = 0 To StringToTest.Length - 1
            If Not Char.IsNumber(StringToTest, intIndex) Then
                blnIsNumber = False
                Exit For
            End If
        Next intIndex

        Return blnIsNumber
    End Function

    Private Sub AcceptItem()
        Dim sqlConnection As SqlCeConnection = Nothing
        Try
            Dim intIndex As Integer
            Dim intUBound As Integer
            Dim intNewIndex As Integer

            ' Scans arriving while the form is disabled are ignored.
            If Me.Enabled = False Then
                Exit Sub
            End If

            If Me.txtUser.Text <> "" And Me.txtStore.Text <> "" Then
                If txtLastScan.Text.Trim = "" Then
                    Exit Sub
                Else
                    ' The trimmed scan must be exactly intBarcodeLength characters long.
                    If txtLastScan.Text.Trim.Length <> intBarcodeLength Then
                        Beep()
                        MsgBox("Incorrect Item Length ! ..")
                        Exit Sub
                    Else
                        'check if the latest scan is already scanned
                        For intIndex = 1 To ItemData.GetUpperBound(0)
                            If ItemData(intIndex).strScanData = txtLastScan.Text.Trim Then
                                Beep()
                                MsgBox("Duplicate Scan ! ..")
                                Exit Sub
                            End If

                        Next intIndex

                        'Check if the Scanned item is for the correct store
                        If blnOBValidate = True Then

                            ' The store check reads the OutBound table in a local SQL Server CE
                            ' database file.
                            Dim conString As String = _
                            "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
                            sqlConnection = New SqlCeConnection(conString)
                            Dim strSql As String
                            Dim sqlCmd As SqlCeCommand
                            Dim Dtr As SqlCeDataReader
                            Dim iCount As Integer = 0
                            Dim strStore As String = ""

                            strSql = "SELECT Item, Store FROM OutBound WHERE Item= @Item"
                            sqlCmd = New SqlCeCommand(strSql, sqlConnection)
                            sqlCmd.Parameters.Add(New SqlCeParameter("@Item", txtLastScan.Text.Trim))
                            iCount = 0
                            sqlConnection.Open()
                            sqlCmd.CommandType = CommandType.Text
                            Dtr = sqlCmd.ExecuteReader
                            ' Every matching row is counted, and strStore ends up holding the
                            ' store of the last row read.
                            While Dtr.Read
                                iCount += 1
                                strStore = Dtr.GetSqlString(1)
                            End While

                            If iCount = 0 Then
                                Beep()
                                MessageBox.Show("Make sure carton is for correct store !", "Caution !")
                                Dtr.Close()
                                sqlConnection.Close()
                                Exit Sub
                            End If

                            ' Comparison ignores case and surrounding spaces, so a row store of
                            ' "st01 " matches an entered "ST01".
                            If strStore.Trim.ToUpper <> OutBoundStore.Trim.ToUpper Then
                                Beep()
                                MessageBox.Show("Wrong Store!", "Caution!")
                                Dtr.Close()
                                sqlConnection.Close()
                                Exit Sub
                            End If

                            Dtr.Close()
                            sqlConnection.Close()

                        End If

                        'OutBound verification end here
                        txtLastScan.Text = txtLastScan.Text.Trim
                        OutBoundSummary.LastScan = txtLastScan.Text.Trim

                        ' Because slot 0 is empty, the upper bound equals the number of scans;
                        ' with scans in slots 1 to 3 the new index is 4, and 4 becomes TotalScan.
                        intUBound = ItemData.GetUpperBound(0)
                        intNewIndex = intUBound + 1

                        ReDim Preserve ItemData(intNewIndex)
                        With ItemData
                            ItemData(intNewIndex).strScanData = txtLastScan.Text.Trim
                            ItemData(intNewIndex).strUser = OutBoundUser
                            ItemData(intNewIndex).strStore = OutBoundStore
                            ItemData(intNewIndex).DatetimeScan = Now
                            ItemData(intNewIndex).IntSrItemNum = intNewIndex

                        End With

                        'update the Summary
                        txtTotalScans.Text = intNewIndex
                        OutBoundSummary.TotalScan = intNewIndex
                        OutBoundSummary.LastScanTime = Now

                    End If 'check if last scan if of correct length

                End If 'check if last scan is not empty

            Else 'check if userid and store number have been entered
                Beep()
                MsgBox("Enter Necessary Information Like UserID, Store..!)")
            End If 'check if userid and store number have been entered

        Catch ex As Exception
            ' Any failure is shown to the operator and the connection is closed if it was created;
            ' the scan is not stored.
            MsgBox(ex.Message)
            If sqlConnection IsNot Nothing Then sqlConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Enter accepts whatever is in txtLastScan, allowing a typed barcode, then moves focus back to
    ''' the Back button.
    ''' </summary>
    Private Sub cmdEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnter.Click
        AcceptItem()
        cmdBack.Focus()
    End Sub

    ''' <summary>
    ''' Disabling the form raises EnabledChanged, which disposes the reader before the form is
    ''' hidden.
    ''' </summary>
    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        frmMainOutBound.Show()
        Me.Enabled = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The reader is started with a threaded read; a scan overwrites txtLastScan and goes through
    ''' the same checks as a typed entry.
    ''' </summary>
    Private Sub bcrOutBound_BarcodeRead(ByVal sender As System.Object, ByVal bre As Intermec.DataCollection.BarcodeReadEventArgs) Handles bcrOutBound.BarcodeRead
        Try
            If Me.Enabled = False Then
                Exit Sub
            End If

            txtLastScan.Text = bre.strDataBuffer.Trim
            AcceptItem()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
