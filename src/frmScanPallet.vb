''' <summary>
''' A pallet scanning form that takes item codes from a handheld barcode reader, or from the Enter
''' button, through TempScandata into AcceptItem. AcceptItem checks each code, looks it up in the
''' local SQL CE Pallet table and appends it to the ItemData array. The user, store and group text
''' boxes copy their trimmed text into the Pallet* values that each new record takes. The reader is
''' created on Load and whenever the form is re-enabled, and disposed whenever it is disabled, so
''' Back and Main (which disable and hide the form) force a fresh reader on return. Closing with
''' scans pending needs three confirmations.
''' </summary>
Public Class frmScanPallet
  Friend WithEvents bcrPallet As Intermec.DataCollection.BarcodeReader

  Private Sub frmScanPallet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    ' The prompts run only while scans exist and ExitDecision is False; once it is set True, later
    ' closes skip them and go straight to CloseAllFormsPallet.
    If PalletSummary.TotalScan > 0 And ExitDecision = False Then
      If (MsgBox("Are you sure you wish to Quit?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
        e.Cancel = True
        Exit Sub
      End If
      If (MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo) Then
        e.Cancel = True
        Exit Sub
      End If
      If (MsgBox("Are you positive you want to do this?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo) Then
        e.Cancel = True
        Exit Sub
      End If
    End If
    ExitDecision = True
    CloseAllFormsPallet()
  End Sub


  Private Sub frmScanPallet_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
    ' A new reader is needed on each enable because the disable branch disposes the old one. The
    ' scan total is also reloaded here, since it may have changed while the form was hidden.
    If Me.Enabled = True Then
      bcrPallet = New Intermec.DataCollection.BarcodeReader
      bcrPallet.ScannerEnable = True
      bcrPallet.ThreadedRead(True)
      cmdBack.Focus()
      txtTotalScans.Text = PalletSummary.TotalScan
    Else
      bcrPallet.ScannerEnable = False
      bcrPallet.Dispose()
    End If
  End Sub

  Private Sub frmScanPallet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Initialize_frmScanPallet()
    ' Centers the form in the primary screen's working area.
    Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
    bcrPallet = New Intermec.DataCollection.BarcodeReader
    bcrPallet.ScannerEnable = True
    bcrPallet.ThreadedRead(True)
    cmdBack.Focus()

  End Sub

  Private Sub txtGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGroup.TextChanged
    If txtGroup.Text <> "" Then
      PalletGroup = txtGroup.Text.Trim
    Else
      PalletGroup = ""
    End If
  End Sub

  ''' <summary>
  ''' Returns True for an empty string, because the loop never runs. Char.IsNumber accepts any
  ''' Unicode numeric character, not only 0-9. Example: "0123" gives True, while "12A4" stops at
  ''' index 2 and gives False. If an exception is caught, the function returns its default, False.
  ''' </summary>
  Private Function TestForNumber(ByVal StringToTest As String) As Boolean
    Try

      Dim Index As Integer
      Dim ReturnValue As Boolean

      ' Iterate over each char in string
      ReturnValue = True
      For Index = 0 To StringToTest.Length - 1
        If (Char.IsNumber(StringToTest, Index) = False) Then
          ReturnValue = False
          Exit For
        End If
      Next

      TestForNumber = ReturnValue
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Function


  Private Sub AcceptItem()

    Dim j As Integer
    Dim i As Integer
    Dim UpperBound As Integer
    Dim MyConnection As SqlServerCe.SqlCeConnection
    Dim MyCommand As SqlServerCe.SqlCeCommand
    Dim cntItems As Integer = 0
    Dim MyReader As SqlServerCe.SqlCeDataReader
    Dim PalletTempStore As String = ""
    Try

      If TempScandata.Trim <> "" Then
        'Check Validity of Data

        If TempScandata.Trim.Length <> intBarcodeLength Then
          Beep()
          MsgBox("Must be " & intBarcodeLength & " characters Long! ..")
          TempScandata = ""
          Exit Sub
        End If

        If (TestForNumber(TempScandata.Trim) = False) Then
          Beep()
          MsgBox("Item should only be numeric ! ..")
          TempScandata = ""
          Exit Sub
        End If

        ' Index 0 of ItemData is skipped, so the duplicate check covers only slots 1 and up.
        For j = 1 To ItemData.GetUpperBound(0)
          If ItemData(j).strScanData = TempScandata.Trim Then
            Beep()
            MsgBox("Duplicate Scan ! ..")
            TempScandata = ""
            Exit Sub
          End If
        Next

        Dim ConString As String = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
        MyConnection = New SqlServerCe.SqlCeConnection(ConString)

        Dim SQLString As String = "SELECT Item,Store FROM Pallet WHERE Item= @Item"

        MyCommand = New SqlServerCe.SqlCeCommand(SQLString, MyConnection)
        MyCommand.Parameters.Add(New SqlServerCe.SqlCeParameter("@Item", TempScandata.Trim))

        cntItems = 0
        MyConnection.Open()
        MyCommand.CommandType = CommandType.Text
        MyReader = MyCommand.ExecuteReader()
        ' Counts the matching rows. PalletTempStore keeps the store of the last row read.
        While MyReader.Read()
          cntItems += 1

          PalletTempStore = MyReader.GetSqlString(1)
        End While
        MyReader.Close()


        ' An unknown item can still be added if the user answers Yes, in which case it falls
        ' through to the append below. A known item must belong to the current store, compared
        ' trimmed and case-insensitively.
        If cntItems = 0 Then
          Beep()
          If MessageBox.Show("Add Item?", "Caution", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then
            MyConnection.Close()
            Exit Sub
          End If


        Else
          If PalletTempStore.Trim.ToUpper <> PalletStore.Trim.ToUpper Then
            MessageBox.Show("Wrong Store!", "Error!")
            MyConnection.Close()
            Exit Sub
          End If


        End If
        MyConnection.Close()


        txtLastScan.Text = TempScandata.Trim

        PalletSummary.LastScan = txtLastScan.Text.Trim

        UpperBound = ItemData.GetUpperBound(0)
        ' The new item takes the next slot. Example: if the upper bound is 3, the item is stored
        ' at 4, and both TotalScan and the total box become 4.
        i = UpperBound + 1
        ' StoreItems is a per-store count, reset by txtStore_TextChanged when a different store is
        ' typed.
        PalletSummary.StoreItems = PalletSummary.StoreItems + 1
        ReDim Preserve ItemData(i)

        With ItemData(i)

          .strScanData = txtLastScan.Text.Trim
          .strUser = PalletUser
          .strStore = PalletStore
          .strGroup = PalletGroup
          .strType = PalletType
          .DatetimeScan = Now
          .IntSrItemNum = i
        End With

        txtTotalScans.Text = i
        txtStoreItems.Text = PalletSummary.StoreItems
        PalletSummary.TotalScan = i
        PalletSummary.LastScanTime = Now
        TempScandata = ""
      End If
    Catch ex As Exception
      ' Releases the reader and connection on any failure and clears TempScandata, so the next
      ' scan starts clean.
      If MyReader IsNot Nothing AndAlso Not MyReader.IsClosed Then
        MyReader.Close()
      End If
      If MyConnection IsNot Nothing Then
        MyConnection.Close()
      End If
      MsgBox(ex.ToString)
      TempScandata = ""
    End Try
  End Sub

  Private Sub cmdEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnter.Click

    ' `And` evaluates both tests. strLastStore is updated before AcceptItem, so a later store
    ' change can be compared against it.
    If txtUser.Text <> "" And txtStore.Text <> "" Then
      PalletSummary.strLastStore = PalletStore
    Else
      Beep()
      MsgBox("Enter Both User and Store !..")
      txtUser.Focus()
      Exit Sub
    End If


    ' Manual entry: whatever was typed in the last-scan box goes through the same checks as a
    ' scanned code.
    TempScandata = txtLastScan.Text.Trim
    AcceptItem()
    cmdBack.Focus()

  End Sub

  Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click

    frmMainPallet.Show()
    Me.Enabled = False
    Me.Hide()

  End Sub

  Private Sub cmdMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMain.Click
    ' Clearing txtGroup also clears PalletGroup through its TextChanged handler.
    txtGroup.Text = ""
    txtLastScan.Text = ""
    frmMainPallet.Show()
    Me.Enabled = False
    Me.Hide()
  End Sub

  Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
    txtGroup.Text = ""
    txtLastScan.Text = ""
    ' Clearing the store empties PalletStore but leaves StoreItems alone. The count resets only
    ' when a different non-empty store is typed.
    txtStore.Text = ""
    txtStoreItems.Text = ""

  End Sub


  Private Sub txtStore_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStore.TextChanged
    If txtStore.Text <> "" Then
      PalletStore = txtStore.Text.Trim
      ' Re-entering the last store keeps its count. Example: after scanning for "s01", typing
      ' "S01" keeps StoreItems, while "S02" resets it to 0.
      If PalletStore.ToUpper = PalletSummary.strLastStore.ToUpper Then
      Else
        PalletSummary.StoreItems = 0
      End If
    Else
      PalletStore = ""
    End If
  End Sub

  Private Sub txtUser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUser.TextChanged
    If txtUser.Text <> "" Then
      PalletUser = txtUser.Text.Trim

    Else
      PalletUser = ""
    End If
  End Sub


  Private Sub bcrPallet_BarcodeRead(ByVal sender As System.Object, ByVal bre As Intermec.DataCollection.BarcodeReadEventArgs) Handles bcrPallet.BarcodeRead
    Try
      ' Reads that arrive while the form is disabled are ignored.
      If Me.Enabled = False Then Exit Sub
      If txtUser.Text <> "" And txtStore.Text <> "" Then
        PalletSummary.strLastStore = PalletStore
      Else
        Beep()
        MsgBox("Enter Both User and Store !..")
        txtUser.Focus()
        Exit Sub
      End If

      ' While the group box has focus, a scan is treated as a group code and not as an item. It
      ' must be intGroupLength long and start with G. Setting txtGroup.Text then updates
      ' PalletGroup through its handler and moves focus to the last-scan box.
      If txtGroup.Focused = True Then
        If bre.strDataBuffer.Trim.Length <> intGroupLength Then
          Beep()
          MsgBox("Group length must be " & intGroupLength & " ! ..")
        Else
          If bre.strDataBuffer.Trim.Substring(0, 1).ToUpper = "G" Then txtGroup.Text = bre.strDataBuffer.Trim : txtLastScan.Focus() Else Beep() : MsgBox("Group Must start with G ..")
        End If
        Exit Sub
      End If
      TempScandata = bre.strDataBuffer.Trim
      AcceptItem()
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

End Class
