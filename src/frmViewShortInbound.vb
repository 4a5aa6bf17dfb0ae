' Lists the inbound shorts: database rows whose Item is not 'A' and whose scan matches no entry in
' the shared ItemData array. The Load and VisibleChanged handlers do the same work. Each one
' clears the list, opens the device's SQL CE database, reads Item and Store, and checks each Item
' against ItemData from index 1 up. Only rows with no match are added. Close goes back to the main
' inbound form and hides this one, so the next show rebuilds the list.
Imports System.Data.SqlServerCe

Public Class frmViewShortInbound

    ''' <summary>
    ''' Runs each time the form is shown or hidden; the body is the same as the Load handler.
    ''' </summary>
    Private Sub frmViewShortInbound_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        'PURPOSE:       Allows the user to view the shorts on inbound
        Dim intList As Integer
        Dim cmdInBound As SqlCeCommand
        Dim cnnInBound As SqlCeConnection
        Dim dtrInBound As SqlCeDataReader
        Dim strConnection As String
        Dim sqlString As String
        Dim strScanData As String = ""
        Dim strStoreData As String = ""
        Dim blnSwitch As Boolean = False

        Try
            Me.lstView.Items.Clear()

            'Create connection
            strConnection = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
            cnnInBound = New SqlCeConnection(strConnection)

            'Create Command
            sqlString = "SELECT Item,Store from InBound WHERE Item <> 'A'"
            cmdInBound = New SqlCeCommand(sqlString, cnnInBound)

            'Open Connection
            cnnInBound.Open()

            'Run Command
            cmdInBound.CommandType = CommandType.Text
            dtrInBound = cmdInBound.ExecuteReader()

            ' Each row is checked against ItemData, from slot 1 to the upper bound, until the
            ' first match. The check trims both values and ignores case, so " ab1" read from the
            ' table matches "AB1" in ItemData.
            While dtrInBound.Read()
                strScanData = dtrInBound.GetSqlString(0)
                strStoreData = dtrInBound.GetSqlString(1)

                For intList = 1 To ItemData.GetUpperBound(0)
                    If strScanData.Trim.ToUpper = ItemData(intList).strScanData.Trim.ToUpper Then
                        blnSwitch = True
                        Exit For
                    Else
                        blnSwitch = False
                    End If
                Next


                ' blnSwitch is left True only when some ItemData entry matched, so only unmatched
                ' rows, the shorts, reach the list.
                If Not blnSwitch Then
                    ' The list shows "scan   store", with three spaces between the two values.
                    lstView.Items.Add(strScanData & "   " & strStoreData)
                End If
            End While

            ' The reader is closed before the connection it reads through.
            dtrInBound.Close()
            cnnInBound.Close()

            ' Centres the form in the screen's working area; for example, a 240-wide area and a
            ' 200-wide form give Left = 20.
            Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
            Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        Catch anError As Exception
            ' An error can come before the reader or connection has been created, so each is
            ' checked for Nothing before it is closed.
            If dtrInBound IsNot Nothing AndAlso Not dtrInBound.IsClosed Then
                dtrInBound.Close()
            End If
            If cnnInBound IsNot Nothing Then cnnInBound.Close()
            MessageBox.Show(anError.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as the VisibleChanged handler, so any change to the query or matching must be
    ''' made in both.
    ''' </summary>
    Private Sub frmViewShortInbound_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'PURPOSE:       Allows the user to view the shorts on inbound
        Dim intList As Integer
        Dim cmdInBound As SqlCeCommand
        Dim cnnInBound As SqlCeConnection
        Dim dtrInBound As SqlCeDataReader
        Dim strConnection As String
        Dim sqlString As String
        Dim strScanData As String = ""
        Dim strStoreData As String = ""
        Dim blnSwitch As Boolean = False

        Try
            Me.lstView.Items.Clear()

            'Create connection
            strConnection = "Datasource=\Program Files\EPAD_STUDIO\DB_Studio.sdf"
            cnnInBound = New SqlCeConnection(strConnection)

            'Create Command
            sqlString = "SELECT Item,Store from InBound WHERE Item <> 'A'"
            cmdInBound = New SqlCeCommand(sqlString, cnnInBound)

            'Open Connection
            cnnInBound.Open()

            'Run Command
            cmdInBound.CommandType = CommandType.Text
            dtrInBound = cmdInBound.ExecuteReader()

            While dtrInBound.Read()
                strScanData = dtrInBound.GetSqlString(0)
                strStoreData = dtrInBound.GetSqlString(1)

                For intList = 1 To ItemData.GetUpperBound(0)
                    If strScanData.Trim.ToUpper = ItemData(intList).strScanData.Trim.ToUpper Then
                        blnSwitch = True
                        Exit For
                    Else
                        blnSwitch = False
                    End If
                Next


                If Not blnSwitch Then
                    lstView.Items.Add(strScanData & "   " & strStoreData)
                End If
            End While

            dtrInBound.Close()
            cnnInBound.Close()

            Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
            Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        Catch anError As Exception
            If dtrInBound IsNot Nothing AndAlso Not dtrInBound.IsClosed Then
                dtrInBound.Close()
            End If
            If cnnInBound IsNot Nothing Then cnnInBound.Close()
            MessageBox.Show(anError.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The form is hidden rather than closed, so it is reused and its VisibleChanged handler
    ''' refills the list when it is shown again.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        frmMainInBound.Show()
        Me.Hide()
    End Sub
End Class
