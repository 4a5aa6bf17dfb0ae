' Collects a freight entry for a store scan: driver initials, freight bill, total items, helpers
' and store. The entry can be typed or read by the barcode reader, and it is handed to the scan
' form through the shared typG fields. Load creates and enables a threaded barcode reader, and
' OnClosing disables and disposes it, so the reader is released when the form closes. Each scan
' writes into the text boxes, whose TextChanged handlers trim the text and enable OK only when
' initials, bill, total and helpers are all nonblank, so the store may stay blank. OK copies the
' entries into typG, closes this form and shows frmScanStoreScan.
Imports Intermec.DataCollection

Public Class frmFreightStorescan

    ''' <summary>
    ''' Shrinks each top-level control of frm on each axis where the form is larger than the
    ''' screen's working area, using the ratio of area to form size. Nested controls and the form
    ''' itself are left unchanged, so every control gets the same ratio. Example: on a 240-wide
    ''' area, a 480-wide form turns a control 100 wide at Left 20 into one 50 wide at Left 10.
    ''' </summary>
    Public Sub ScaleDown(ByVal frm As System.Windows.Forms.Form)

        ' The device resolution.
        Dim dev_wid As Integer = _
            Screen.PrimaryScreen.WorkingArea.Width
        Dim dev_hgt As Integer = _
            Screen.PrimaryScreen.WorkingArea.Height

        ' Scale down if necessary.
        If dev_wid < frm.Width Then
            Dim ctl As Control
            For Each ctl In frm.Controls
                ' The / gives a Double, which is rounded when it is stored back into the Integer
                ' property.
                ctl.Width = ctl.Width * _
                    dev_wid / frm.Width
                ctl.Left = ctl.Left * _
                    dev_wid / frm.Width
            Next ctl
        End If
        If dev_hgt < frm.Height Then
            Dim ctl As Control
            For Each ctl In frm.Controls
                ctl.Height = ctl.Height * _
                    dev_hgt / frm.Height
                ctl.Top = ctl.Top * _
                    dev_hgt / frm.Height
            Next ctl
        End If

    End Sub

    ' Cleanup resources used by this form.
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Disable the barcode reader, unless Load failed to make one.
        If bcrStorescan IsNot Nothing Then
            bcrStorescan.ScannerEnable = False

            ' Release the barcode reader resources.
            bcrStorescan.Dispose()
        End If

        ' Continue closing the form.
        MyBase.OnClosing(e)
    End Sub

    Private Sub frmFreight_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialize any controls contained on the form.
        Try
            lblWait.Visible = False
            ' Create a new BarcodeReader and configure it.
            bcrStorescan = New BarcodeReader
            bcrStorescan.ScannerEnable = True
            ' Starts threaded reading, and scans are delivered through the BarcodeRead handler
            ' below.
            bcrStorescan.ThreadedRead(True)
            ' Seeds OK with the same four-field test the TextChanged handlers use, in case fields
            ' already hold text at load.
            cmdOK.Enabled = txtInitials.Text <> "" And txtFreightBill.Text <> "" And txtTotalItems.Text <> "" And txtHelpers.Text <> ""
        Catch objEx As Exception
            MsgBox(objEx.Message)
        End Try
    End Sub

    Private Sub frmFreight_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtHelpers.Text = typG.intQtyHelp
        txtTotalItems.Text = typG.intQtyTotal
        txtFreightBill.Text = typG.strFBill
        txtInitials.Text = typG.strInitDrv
        txtStore.Text = typG.strStoreNum
        cmdOK.Enabled = txtInitials.Text <> "" And txtFreightBill.Text <> "" And txtTotalItems.Text <> "" And txtHelpers.Text <> ""
    End Sub

    Private Sub txtStore_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStore.TextChanged
        ' Assigning the trimmed text can raise TextChanged again, but that second pass finds
        ' nothing left to trim.
        txtStore.Text = Trim(txtStore.Text)
        cmdOK.Enabled = txtInitials.Text <> "" And txtFreightBill.Text <> "" And txtTotalItems.Text <> "" And txtHelpers.Text <> ""
    End Sub

    Private Sub txtTotalItems_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalItems.TextChanged
        txtTotalItems.Text = Trim(txtTotalItems.Text)
        cmdOK.Enabled = txtInitials.Text <> "" And txtFreightBill.Text <> "" And txtTotalItems.Text <> "" And txtHelpers.Text <> ""
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            lblWait.Visible = True
            ' Update repaints the wait label at once, since the work below runs on the UI thread
            ' before any normal paint.
            lblWait.Update()
            ' Set the globals.
            typG.intQtyHelp = CInt(txtHelpers.Text)
            typG.intQtyScan = 0
            ' CInt throws on blank or non-numeric text, and the first catch below reports it.
            typG.intQtyTotal = CInt(txtTotalItems.Text)
            typG.strFBill = txtFreightBill.Text
            typG.strInitDrv = txtInitials.Text
            typG.strInitMgr = ""
            ' ReDim without Preserve leaves typScan with one empty element. Together with the
            ' zeroed intQtyScan and the cleared strScanLast, this means the next scan session
            ' starts from nothing.
            ReDim typG.typScan(0)
            typG.strScanLast = ""
            typG.strStoreNum = txtStore.Text
            lblWait.Visible = False
            ' Close this form.
            Me.Close()
            Dim x As New frmScanStoreScan
            x.ShowDialog()
            x.Dispose()
        Catch objEx As InvalidCastException
            ' A count that is no number is shown, and the entries stay to be corrected.
            lblWait.Visible = False
            MsgBox(objEx.Message)
        Catch objEx As Exception
            MsgBox(objEx.Message)
            ' Other failures, including ones raised while the scan form runs, go through
            ' CloseAllStorescanForms after the message.
            Call CloseAllStorescanForms()
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub txtHelpers_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHelpers.TextChanged
        txtHelpers.Text = Trim(txtHelpers.Text)
        cmdOK.Enabled = txtInitials.Text <> "" And txtFreightBill.Text <> "" And txtTotalItems.Text <> "" And txtHelpers.Text <> ""
    End Sub

    Private Sub txtInitials_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInitials.TextChanged
        txtInitials.Text = Trim(txtInitials.Text)
        cmdOK.Enabled = txtInitials.Text <> "" And txtFreightBill.Text <> "" And txtTotalItems.Text <> "" And txtHelpers.Text <> ""
    End Sub

    Private Sub txtFreightBill_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFreightBill.TextChanged
        txtFreightBill.Text = Trim(txtFreightBill.Text)
        cmdOK.Enabled = txtInitials.Text <> "" And txtFreightBill.Text <> "" And txtTotalItems.Text <> "" And txtHelpers.Text <> ""
    End Sub

    Private Sub bcrStorescan_BarcodeRead(ByVal sender As Object, ByVal bre As BarcodeReadEventArgs) Handles bcrStorescan.BarcodeRead
        Try
            Dim intDash, intPlus As Integer
            ' With a dash, the data is read as bill-total+store, e.g. "12345-40+17" gives bill
            ' "12345", total "40" and store "17"; "12345-40" leaves the store blank. Without a
            ' dash, it is read as initials.
            Dim strData As String = bre.strDataBuffer.Trim
            intDash = InStr(1, strData, "-")
            intPlus = InStr(1, strData, "+")
            ' Without a plus, the position past the end is used, so the total runs to the end of
            ' the data and the store comes out empty. Example: "12345-40" gives intDash 6 and
            ' intPlus 9, so Mid gives "40" and then "".
            If intPlus = 0 Then intPlus = strData.Length + 1
            If intDash <> 0 Then
                txtFreightBill.Text = strData.Substring(0, intDash - 1)
                ' InStr positions are 1-based.
                txtTotalItems.Text = Mid(strData, intDash + 1, intPlus - intDash - 1)
                txtStore.Text = Mid(strData, intPlus + 1)
            Else
                ' Takes the three characters after the first, so "XABC" gives "ABC". Data shorter
                ' than four characters throws, and the catch below reports it.
                txtInitials.Text = strData.Substring(1, 3)
            End If
        Catch objEx As Exception
            MsgBox(objEx.Message)
        End Try
    End Sub

End Class
