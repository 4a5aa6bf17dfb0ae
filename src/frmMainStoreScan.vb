Public Class frmMainStoreScan

    Private Sub cmdScanFreight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScanFreight.Click

        Dim f As New frmFreightStorescan

        ScaleDown(f)
        ' ShowDialog blocks until the dialog closes. The form must then be disposed explicitly.
        f.ShowDialog()

        f.Dispose()          'free up resources 

    End Sub

    Public Sub ScaleDown(ByVal frm As Form)

        'Scale the form's controls to fit on displays of various sizes (like the QuadEngine or SE2020)

        Dim screenWidth As Integer
        Dim screenHeight As Integer

        'get the screen size for the primary screen (usually only one anyway)
        screenWidth = Screen.PrimaryScreen.WorkingArea.Width
        ' The working area excludes the taskbar, so it is smaller than the full screen.
        screenHeight = Screen.PrimaryScreen.WorkingArea.Height

        'resize the controls if the form is too wide
        If screenWidth < frm.Width Then
            'adjust all the controls so they look OK on the desired screen size/device
            For Each ctl As Control In frm.Controls
                ' Only direct children of the form are scaled, not controls nested in panels. The
                ' form's outer width is the divisor, so a 157-wide button on a 320-wide form with
                ' a 240-wide screen becomes 157*240/320 = 117.75, stored as 118.
                ctl.Width = (ctl.Width * screenWidth) / frm.Width
                ctl.Left = (ctl.Left * screenWidth) / frm.Width
            Next
        End If

        'resize the controls if the form is too tall
        If screenHeight < frm.Height Then
            'adjust all the controls so they look OK on the desired screen size/device
            For Each ctl As Control In frm.Controls
                ctl.Height = (ctl.Height * screenHeight) / frm.Height
                ctl.Top = (ctl.Top * screenHeight) / frm.Height
            Next
        End If


    End Sub

    Private Sub cmdScanItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScanItems.Click
        Dim f As New frmScanStoreScan

        ScaleDown(f)
        f.ShowDialog()
        f.Dispose()

    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.VisibleChanged, MyBase.EnabledChanged

        ' Exactly one of the two scan buttons is enabled: freight first, then items once a bill is
        ' set.
        Me.cmdScanItems.Enabled = (typG.strFBill <> "")
        Me.cmdScanFreight.Enabled = (typG.strFBill = "")
        Me.cmdDeleteAll.Enabled = (typG.intQtyScan > 0)
        Me.cmdTransfer.Enabled = ReadyForTransfer
        Me.cmdBack.Focus()

    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Used for starting new session w/driver.
        GetMasterFBill()

        Initialize_frmMainStoreScan()

        ' Activated, and VisibleChanged and EnabledChanged where Activated does not fire, run it each
        ' time this form returns from a dialog or from Back, so the buttons are re-evaluated after
        ' every change to the session.
        AddHandler Me.Activated, AddressOf frmMain_Activated

    End Sub

    Private Sub cmdDeleteAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeleteAll.Click

        'Kill all the items currently in the database (do this when driver in hurry and not want to wait for download of past items)

        If MsgBox("Are you sure you wish to delete ALL scanned items?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        If MsgBox("Doing so will erase the items for ALL the freight bills you've scanned since the last download.  You sure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        If MsgBox("Are you positive you want to do this?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        ' The last prompt is inverted: Yes here keeps the items and No goes on to delete them.
        If MsgBox("This is your last chance!  Would you like to STOP NOW and keep the scanned items?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then Exit Sub

        pItemKill()

    End Sub

    Private Sub pItemKill()

        'delete all items in the database and reset to blank (except the first record)

        Dim db As SqlServerCe.SqlCeConnection
        Dim sql As String
        Dim dbCmd As SqlServerCe.SqlCeCommand
        Dim errLoc As String = ""
        'Specifying the Connection String 
        Dim sConnection As String = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"

        db = New SqlServerCe.SqlCeConnection(sConnection)

        sql = ""
        Try

            ' Each step is labelled so the error message shows which table failed. There is no
            ' transaction, so tables deleted before the failure stay empty.
            errLoc = "Open Database"

            db.Open()

            errLoc = "FBills"

            ' Rows whose key is 'A' are kept. Rows with a NULL key also survive, since NULL <> 'A'
            ' is not true.
            sql = "DELETE FROM FBills where strID <> 'A'"

            dbCmd = New SqlServerCe.SqlCeCommand(sql, db)
            dbCmd.ExecuteNonQuery()

            errLoc = "Items"
            sql = "DELETE FROM Items where strID <> 'A'"

            dbCmd = New SqlServerCe.SqlCeCommand(sql, db)
            dbCmd.ExecuteNonQuery()

            errLoc = "TempFB"

            sql = "DELETE FROM TempFB where strFBill <> 'A'"

            dbCmd = New SqlServerCe.SqlCeCommand(sql, db)
            dbCmd.ExecuteNonQuery()

            errLoc = "TempIT"
            sql = "DELETE FROM TempIT where strScan <> 'A'"

            dbCmd = New SqlServerCe.SqlCeCommand(sql, db)
            dbCmd.ExecuteNonQuery()

            db.Close()
            db.Dispose()

            'Set Global Structure

            typG.intQtyHelp = 0
            typG.intQtyScan = 0
            typG.intQtyTotal = 0
            typG.strFBill = ""
            typG.strInitDrv = ""
            typG.strInitMgr = ""
            ' This leaves a one-element array, not an empty one.
            ReDim typG.typScan(0)
            typG.strScanLast = ""
            typG.strStoreNum = ""

            MsgBox("All records removed successfully.")

        Catch ex As Exception

            db.Close()
            db.Dispose()

            MsgBox(errLoc & "  " & ex.Message)

        End Try

    End Sub

    Private Sub cmdTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransfer.Click

        'Export to text files, then upload to Headoffice laptops and put on CD.  CD then given to Accounting.

        If MsgBox("Are You Sure ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        'Specifying the Connection String 
        Dim sConnection As String = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
        Dim myCon As New SqlServerCe.SqlCeConnection(sConnection)

        'Declaring a SQL Command object 
        Dim dbCmd As SqlServerCe.SqlCeCommand

        'Declaring a SQL Data reader 
        Dim dbRead As SqlServerCe.SqlCeDataReader = Nothing
        Dim file1 As System.IO.TextWriter = Nothing

        Dim sqlSelect As String
        Dim Status As String

        'Selecting the records from the FBills table

        Status = "Master"

        sqlSelect = "SELECT * FROM FBills"

        'Create the Command object  
        dbCmd = New SqlServerCe.SqlCeCommand(sqlSelect, myCon)

        'Open the connection and perfrom Try Catch. 
        Try

            'Open the database Connection 
            myCon.Open()

            'Execute the sql query 
            dbRead = dbCmd.ExecuteReader()

            ' CreateText overwrites the file from any earlier transfer.
            file1 = System.IO.File.CreateText("\My Documents\FBills.txt")

            While dbRead.Read()
                ' Columns are taken by position from SELECT *, so this depends on the table's
                ' column order. The kept 'A' row is exported too.
                file1.WriteLine(dbRead.GetValue(tFBillsDatabaseFields.strID_Field) & "|" & _
                                dbRead.GetValue(tFBillsDatabaseFields.strinitdrv_field) & "|" & _
                                dbRead.GetValue(tFBillsDatabaseFields.strinitmgr_field) & "|" & _
                                dbRead.GetValue(tFBillsDatabaseFields.intqtyhelp_field) & "|" & _
                                dbRead.GetValue(tFBillsDatabaseFields.strSignature_Field))

            End While

            'Flush the output file and close
            file1.Flush()
            file1.Close()

            dbRead.Close()

            sqlSelect = "SELECT * FROM Items"

            dbCmd = New SqlServerCe.SqlCeCommand(sqlSelect, myCon)
            dbRead = dbCmd.ExecuteReader()

            file1 = System.IO.File.CreateText("\My Documents\Items.txt")

            While dbRead.Read()

                file1.WriteLine(dbRead.GetValue(0) & "|" & dbRead.GetValue(1) & "|" & dbRead.GetValue(2) & "|" & dbRead.GetValue(3))
            End While

            'Flush the output file and close
            file1.Flush()
            file1.Close()

            dbRead.Close()

            ' The deletes run only after both export files are written and closed, so a failed
            ' export leaves the database untouched.
            Status = "Delete FBills"

            sqlSelect = "DELETE FROM FBills where strID <> 'A'"

            dbCmd = New SqlServerCe.SqlCeCommand(sqlSelect, myCon)
            dbCmd.ExecuteNonQuery()

            Status = "Delete Items"
            sqlSelect = "DELETE FROM Items where strID <> 'A'"

            dbCmd = New SqlServerCe.SqlCeCommand(sqlSelect, myCon)
            dbCmd.ExecuteNonQuery()

            Status = "Delete TempFB"

            sqlSelect = "DELETE FROM TempFB where strFBill <> 'A'"

            dbCmd = New SqlServerCe.SqlCeCommand(sqlSelect, myCon)
            dbCmd.ExecuteNonQuery()

            Status = "Delete TempIT"
            sqlSelect = "DELETE FROM TempIT where strScan <> 'A'"

            dbCmd = New SqlServerCe.SqlCeCommand(sqlSelect, myCon)
            dbCmd.ExecuteNonQuery()

            Status = "Delete MasterFBill"
            ' MasterFBill is cleared only here on transfer, never by Delete Items.
            sqlSelect = "DELETE FROM MasterFBill WHERE FBill <> 'A'"

            dbCmd = New SqlServerCe.SqlCeCommand(sqlSelect, myCon)
            dbCmd.ExecuteNonQuery()

            myCon.Close()
            myCon.Dispose()

            'Set Global Structure

            typG.intQtyHelp = 0
            typG.intQtyScan = 0
            typG.intQtyTotal = 0
            typG.strFBill = ""
            typG.strInitDrv = ""
            typG.strInitMgr = ""
            ReDim typG.typScan(0)
            typG.strScanLast = ""
            typG.strStoreNum = ""

            MsgBox("Ready to Upload..Put the scanner in cradle !")

            ' Both screens reset their state so the next session starts blank.
            Initialize_frmScanStoreScan()
            Initialize_frmMainStoreScan()

        Catch ex As Exception

            If file1 IsNot Nothing Then file1.Close()
            If dbRead IsNot Nothing Then dbRead.Close()
            myCon.Close()
            myCon.Dispose()

            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click

        ' The form is hidden rather than closed, so Load runs only once and later returns go
        ' through Activated.
        Call Me.Hide()
        Form1.Show()

    End Sub

End Class
