''' <summary>
''' Runs an inbound scanning screen that records scanned item codes for a trailer. The user,
''' trailer, seal and group boxes copy their trimmed text into shared InBound variables. Each item
''' code, whether read by the barcode reader or typed and entered, goes through AcceptItem.
''' AcceptItem checks the code, looks it up in the InBound table of a local SQL Server CE database,
''' and appends a record to the shared ItemData array. Slot 0 of ItemData is a header, so items
''' start at index 1 and the highest index equals the scan count. The reader is created on Load and
''' again on each re-enable, and it is disposed on disable.
''' </summary>
Public Class frmScanInBound

  Private Sub cmdBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.Click
    ' Go Back to Main Menu ( InBound )


    frmMainInBound.Show()
    ' Disabling before hiding fires EnabledChanged, which stops and disposes the reader, so this
    ' hidden form takes no scans until it is enabled again.
    Me.Enabled = False
    Me.Hide()

  End Sub

  Private Sub txtTrailer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTrailer.TextChanged
    ' Get Trailer Value

    If txtTrailer.Text <> "" Then
      ' Clearing the box keeps the previous trailer value, unlike the user and group boxes, which
      ' reset theirs to empty.
      InBoundTrailer = txtTrailer.Text.Trim
    End If

  End Sub

  Private Sub txtSeal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSeal.TextChanged
    ' Get Seal Value

    If txtSeal.Text <> "" Then
      InBoundSeal = txtSeal.Text.Trim
    End If

  End Sub

  Private Sub frmScan_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing


    ' Confirmation is asked only when at least one item is scanned and no close has been confirmed
    ' yet.
    If InboundSummary.TotalScan > 0 And ExitDecision = False Then

      ' There are three Yes/No prompts in a row, and a No at any of them cancels the close and
      ' keeps the scanned items.
      If MsgBox("Are you sure you wish to Quit?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
        e.Cancel = True
        Exit Sub
      Else
        If MsgBox("Doing so will erase the items you've scanned since the last download.  You sure?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
          e.Cancel = True
          Exit Sub
        Else
          If MsgBox("Are you positive you want to do this?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
            e.Cancel = True
            Exit Sub
          End If
        End If
      End If
    End If

    ' Setting this before CloseAllInBoundForms means later Closing events on this form skip the
    ' prompts.
    ExitDecision = True

    CloseAllInBoundForms()


  End Sub

  Private Sub frmScanInBound_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles MyBase.EnabledChanged

    If Me.Enabled Then
      ' A new reader is needed because the disabled branch below disposes the previous one.
      bcrInBound = New Intermec.DataCollection.BarcodeReader
      bcrInBound.ScannerEnable = True
      bcrInBound.ThreadedRead(True)
      cmdBack.Focus()
      txtTotalScans.Text = InboundSummary.TotalScan
    ElseIf bcrInBound IsNot Nothing Then
      bcrInBound.ScannerEnable = False
      bcrInBound.Dispose()
    End If

  End Sub

  Private Sub frmScan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Initialize All Variables and setup Mobile Computer

    txtUser.Text = ""
    txtTrailer.Text = ""
    txtSeal.Text = ""
    Me.cmbType.SelectedIndex = 0
    txtGroup.Text = ""
    Me.cmbStatus.SelectedIndex = 0
    txtLastScan.Text = ""
    txtTotalScans.Text = 0
    ' ReDim without Preserve drops every earlier scan and keeps only slot 0, and AcceptItem then
    ' grows the array by one slot per accepted item.
    ReDim ItemData(0) ' Resize itemdata so only the header array is left

    ' Centers the form in the working area: a 240-wide area and a 200-wide form give Left = 20.
    Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2


    cmdBack.Focus()

    ' A reader failure is only shown in a message box, and the form stays open without scanning.
    Try
      bcrInBound = New Intermec.DataCollection.BarcodeReader
      bcrInBound.ScannerEnable = True
      bcrInBound.ThreadedRead(True)
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try


  End Sub

  Private Sub txtGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGroup.TextChanged
    ' Get Group Value

    If txtGroup.Text <> "" Then
      InBoundGroup = txtGroup.Text.Trim
    Else
      InBoundGroup = ""
    End If


  End Sub

  ''' <summary>
  ''' Returns True when every character passes Char.IsNumber; an empty string also gives True, and
  ''' "12a" stops at index 2 and returns False.
  ''' </summary>
  Private Function TestForNumber(ByVal StringToTest As String) As Boolean
    ' Test the string for numbers and return true if all numeric 

    Try
      Dim blnAllNumbers As Boolean = True

      For i As Integer = 0 To StringToTest.Length - 1
        ' This will do a test char by char
        If Char.IsNumber(StringToTest, i) = False Then
          ' If at least 1 char is not a number 
          ' then immediatly exit the loop.
          blnAllNumbers = False
          Exit For
        End If
      Next

      ' Return result
      Return blnAllNumbers
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Function

  Private Sub txtUser_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUser.TextChanged
    ' Get User Id 

    If txtUser.Text <> "" Then
      ' User and group reset to empty when their box is cleared, while trailer and seal keep their
      ' last value.
      InBoundUser = txtUser.Text.Trim
    Else
      InBoundUser = ""
    End If

  End Sub

  ''' <summary>
  ''' Takes the item code from TempScandata, which both callers set just before the call.
  ''' </summary>
  Private Sub AcceptItem()
    ' When a scan is deemed good the data is continued to be compared, If Something Went Wrong the Data is reset


    ' DATABASE Setting 
    ' ================
    Dim Myconnection As System.Data.SqlServerCe.SqlCeConnection
    Dim mySelectQuery As String
    Dim mysqlCommand As System.Data.SqlServerCe.SqlCeCommand
    Dim itemstore As String = ""
    Dim match As Boolean = False
    Dim existcount As Integer = 0

    'AcceptItem ===================================================================== 

    Dim i As Integer
    Dim incount As Integer
    Dim upperbound As Integer

    Try

      ' If user, trailer or seal is blank, it only beeps and asks for them, and TempScandata stays
      ' unchanged.
      If txtUser.Text <> "" And txtTrailer.Text <> "" And txtSeal.Text <> "" Then
        If TempScandata.Trim <> "" Then


          ' With intBarcodeLength of 10, a trimmed 9-character code is rejected and discarded.
          If TempScandata.Trim.Length <> intBarcodeLength Then
            Beep()
            MsgBox("Must be " & intBarcodeLength & " characters Long! ..")
            TempScandata = ""
            Exit Sub
          End If


          ' Starts at 1 to skip the header slot and compares the code against every item accepted
          ' since Load.
          For i = 1 To ItemData.GetUpperBound(0) ' Check For Duplicate Scan
            If ItemData(i).strScanData = TempScandata.Trim Then
              Beep()
              MsgBox("Duplicate Scan ! ..")
              TempScandata = ""
              Exit Sub
            End If

          Next


          ' comparing the value in the database with the scanned value 
          ' =======================================================

          '-----database connection string 
          Dim myConnectionString As String = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
          Myconnection = New System.Data.SqlServerCe.SqlCeConnection(myConnectionString)

          mySelectQuery = "SELECT Item,Store from InBound WHERE Item= @Item"
          mysqlCommand = New System.Data.SqlServerCe.SqlCeCommand(mySelectQuery, Myconnection)
          mysqlCommand.Parameters.AddWithValue("@Item", TempScandata.Trim)
          existcount = 0
          '----data reader to read the recordset 
          Myconnection.Open()
          mysqlCommand.CommandType = Data.CommandType.Text
          Dim Data_reader As System.Data.SqlServerCe.SqlCeDataReader = mysqlCommand.ExecuteReader()


          ' Counts the matching rows; if several rows match, itemstore keeps the Store of the last
          ' one read.
          While Data_reader.Read
            existcount = existcount + 1
            itemstore = Data_reader.GetString(1)
          End While

          '--- if recordset is empty /no record is found in the table 
          If existcount = 0 Then
            Beep()
            MessageBox.Show("This is OVER Item ", "Caution !")
            match = False
          Else
            match = True
          End If

          ' ==========================================
          ' If all goes well finish up this procedure
          ' ==========================================

          '--- closing connection  
          Data_reader.Close()
          Myconnection.Close()


          txtLastScan.Text = TempScandata.Trim
          InboundSummary.LastScan = txtLastScan.Text.Trim

          ' Example: with the header plus 3 items the upper bound is 3, so the new item goes into
          ' slot 4, and 4 becomes both its serial number and the total scan count.
          upperbound = ItemData.GetUpperBound(0)
          incount = upperbound + 1

          ReDim Preserve ItemData(incount) ' Boost the size of the array
          With ItemData(incount)
            .strScanData = txtLastScan.Text.Trim
            .strUser = InBoundUser
            .strTrailer = InBoundTrailer
            .strSeal = InBoundSeal
            .strGroup = InBoundGroup
            .strStore = itemstore

            If match = True Then
              ' "C" marks a code found in the InBound table, and "O" marks one that was not.
              .strItemMatch = "C"
            Else
              .strItemMatch = "O"
            End If

            ' Type and status are saved as the combo boxes' selected indexes, not their text.
            .intType = Me.cmbType.SelectedIndex
            .intStatus = Me.cmbStatus.SelectedIndex
            .DatetimeScan = Now
            .IntSrItemNum = incount

          End With
          txtTotalScans.Text = incount
          InboundSummary.TotalScan = incount
          InboundSummary.LastScanTime = Now
          TempScandata = "" ' Clear this var

        Else
          Exit Sub
        End If
      Else
        Beep()
        MsgBox("Enter Necessary Information Like UserID, Trailer..!)")
      End If
    Catch ex As Exception
      MsgBox(ex.ToString)
      ' Closes the connection if one was created and drops the pending code, so the next scan
      ' starts fresh.
      If Myconnection IsNot Nothing Then Myconnection.Close()

      TempScandata = ""
    End Try


  End Sub

  Private Sub cmdEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnter.Click
    ' A code typed into the last-scan box goes through the same checks as a barcode read.
    TempScandata = txtLastScan.Text.Trim
    AcceptItem()

    cmdBack.Focus()

  End Sub


  Private Sub bcrInBound_BarcodeRead(ByVal sender As Object, ByVal bre As Intermec.DataCollection.BarcodeReadEventArgs) _
 Handles bcrInBound.BarcodeRead
    ' If the Particular Text Box is Focused the Mobile computer is Planning to Scan a Group 
    ' Otherwise an Item Has been scanned

    Try


      ' Ignores reads that arrive while the form is disabled, for example after Back has returned
      ' to the main menu.
      If Not Me.Enabled Then Exit Sub


      ' While the group box has focus, a read is handled as a group label and never reaches
      ' AcceptItem.
      If txtGroup.Focused Then
        If bre.strDataBuffer.Trim.Length <> intGroupLength Then
          Beep()
          MsgBox("Group must be " & intGroupLength & " characters Long! ..")
          Exit Sub
        End If

        ' A group must have exactly intGroupLength characters and start with "G"; an accepted
        ' group fills txtGroup, whose TextChanged handler sets InBoundGroup, and moves focus on.
        If bre.strDataBuffer.Trim.Substring(0, 1) = "G" Then
          txtGroup.Text = bre.strDataBuffer.Trim
          txtLastScan.Focus()
        Else
          Beep()
          MsgBox("Group must start with letter G ..")
        End If
        Exit Sub
      End If


      ' Any read made while the group box lacks focus is treated as an item code.
      TempScandata = bre.strDataBuffer.Trim
      AcceptItem()

    Catch ex As Exception
      MsgBox(ex.Message)

    End Try


  End Sub

End Class
