' Runs the program's forms for the tests on one UI thread with a message loop, answers its message
' boxes, feeds barcodes to the scanner stand-in through standard input, and lays out the device
' folders as the README's start does.
Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Device
    Friend Const DeviceFolder As String = "/Program Files/EPAD_STUDIO/"
    Friend Const DocumentsFolder As String = "/My Documents/"

    ''' <summary>The text of every message box shown since Start, in order.</summary>
    Friend ReadOnly Shown As New List(Of String)
    Private ReadOnly mqueAnswers As New Queue(Of DialogResult)
    Private ReadOnly mqueSteps As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private mexStep As ExceptionDispatchInfo
    Private ReadOnly mscnInput As New ScanInput
    Private mfrmHost As Form

    ''' <summary>Runs the step on the UI thread and throws here what it threw there.</summary>
    Friend Sub Ui(ByVal actStep As Action)
        If mfrmHost Is Nothing Then StartUiThread()
        Dim exThrown As ExceptionDispatchInfo = Nothing
        mfrmHost.Invoke(New MethodInvoker(
            Sub()
                Try
                    actStep()
                Catch ex As Exception
                    exThrown = ExceptionDispatchInfo.Capture(ex)
                End Try
            End Sub))
        ' A step that failed in a dialog comes first, as what followed it fails for that.
        If mexStep IsNot Nothing Then exThrown = mexStep
        mexStep = Nothing
        If exThrown IsNot Nothing Then exThrown.Throw()
        Assert.True(mqueSteps.Count = 0, "a screen the test waited for was not shown")
    End Sub

    Private Sub StartUiThread()
        Console.SetIn(mscnInput)
        Dim evtReady As New ManualResetEvent(False)
        Dim thdUi As New Thread(
            Sub()
                mfrmHost = New Form
                Dim intHandle As IntPtr = mfrmHost.Handle
                Dim tmrAnswer As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler tmrAnswer.Tick, AddressOf AnswerOpenBoxes
                tmrAnswer.Start()
                evtReady.Set()
                Application.Run()
            End Sub)
        thdUi.IsBackground = True
        thdUi.SetApartmentState(ApartmentState.STA)
        thdUi.Start()
        evtReady.WaitOne()
    End Sub

    ''' <summary>Answers each open message box with the next queued answer, else Yes.</summary>
    Private Sub AnswerOpenBoxes(ByVal sender As Object, ByVal e As EventArgs)
        ' Newest first, so that a step meets the dialog just opened and not one that is closing.
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            If frmOpen.GetType().Name = "MessageBoxForm" AndAlso frmOpen.Visible Then
                Shown.Add(CStr(frmOpen.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frmOpen)))
                frmOpen.DialogResult = If(mqueAnswers.Count > 0, mqueAnswers.Dequeue(), DialogResult.Yes)
            ElseIf mqueSteps.Count > 0 AndAlso frmOpen.Visible AndAlso frmOpen.GetType().Name = mqueSteps.Peek().Key Then
                ' Posted, so that the step runs outside Tick and the timer goes on in its dialogs.
                Dim actStep As Action(Of Form) = mqueSteps.Dequeue().Value
                mfrmHost.BeginInvoke(New MethodInvoker(
                    Sub()
                        Try
                            actStep(frmOpen)
                        Catch ex As Exception
                            mexStep = ExceptionDispatchInfo.Capture(ex)
                            mqueSteps.Clear()
                            frmOpen.Close()
                        End Try
                    End Sub))
            End If
        Next
    End Sub

    ''' <summary>Queues a step to run on the next screen of that form type when it is shown, as in
    ''' a dialog, whose ShowDialog holds up the step that opened it.</summary>
    Friend Sub OnShown(ByVal strFormType As String, ByVal actStep As Action(Of Form))
        mqueSteps.Enqueue(New KeyValuePair(Of String, Action(Of Form))(strFormType, actStep))
    End Sub

    ''' <summary>Queues the answers for the next message boxes.</summary>
    Friend Sub Answer(ByVal ParamArray dlgAnswers() As DialogResult)
        For Each dlgAnswer As DialogResult In dlgAnswers
            mqueAnswers.Enqueue(dlgAnswer)
        Next
    End Sub

    ''' <summary>Starts the program afresh: closes its screens, resets what it holds, lays out a
    ''' new database and the host's lists (kept on a restart), and shows the menu. Runs on the UI
    ''' thread.</summary>
    Friend Sub Start(Optional ByVal strSettingsChange As String = "", Optional ByVal blnRestart As Boolean = False)
        ExitDecision = True
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToList()
            If frmOpen IsNot mfrmHost Then frmOpen.Dispose()
        Next
        ExitDecision = False
        InboundSummary = Nothing
        OutBoundSummary = Nothing
        PalletSummary = Nothing
        typG = Nothing
        ItemData = Nothing
        TempScandata = Nothing
        ReadyForTransfer = False
        mqueAnswers.Clear()
        mqueSteps.Clear()

        Shown.Clear()
        If blnRestart Then
            App.Forms.Form1.Show()
            Return
        End If
        Directory.CreateDirectory(DeviceFolder)
        Directory.CreateDirectory(DocumentsFolder)
        Directory.CreateDirectory("/Application Data")
        File.Delete(DeviceFolder & "DB_Studio.sdf")
        Dim strRoot As String = RepositoryRoot()
        Execute(File.ReadAllText(Path.Combine(strRoot, "src/DB_Studio.sql")) & strSettingsChange, True)
        For Each strList As String In Directory.GetFiles(Path.Combine(strRoot, "stubs/host"))
            File.Copy(strList, DeviceFolder & Path.GetFileName(strList), True)
        Next
        App.Forms.Form1.Show()
    End Sub

    Private Function RepositoryRoot() As String
        Dim strFolder As String = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(strFolder, "src/DB_Studio.sql"))
            strFolder = Path.GetDirectoryName(strFolder.TrimEnd("/"c))
        End While
        Return strFolder
    End Function

    ''' <summary>Runs SQL on the device database; the file is made when blnCreate is set.</summary>
    Friend Sub Execute(ByVal strSql As String, Optional ByVal blnCreate As Boolean = False)
        Using cnDevice As New SqliteConnection("Data Source=" & DeviceFolder & "DB_Studio.sdf;FailIfMissing=" & (Not blnCreate))
            cnDevice.Open()
            Using cmdSql As New SqliteCommand(strSql, cnDevice)
                cmdSql.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The rows of a query, each as its columns joined by "|".</summary>
    Friend Function Rows(ByVal strSql As String) As List(Of String)
        Dim lstRows As New List(Of String)
        Using cnDevice As New SqliteConnection("Data Source=" & DeviceFolder & "DB_Studio.sdf;FailIfMissing=True")
            cnDevice.Open()
            Using drRows As SqliteDataReader = New SqliteCommand(strSql, cnDevice).ExecuteReader()
                While drRows.Read()
                    Dim objValues(drRows.FieldCount - 1) As Object
                    drRows.GetValues(objValues)
                    lstRows.Add(String.Join("|", objValues))
                End While
            End Using
        End Using
        Return lstRows
    End Function

    ''' <summary>One barcode on the program's standard input; returns once the scanner stand-in
    ''' has handed it on and the UI thread has run it. Runs on the UI thread.</summary>
    Friend Sub Scan(ByVal strBarcode As String)
        mscnInput.Feed(strBarcode)
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks the button as a person would; it must be visible and enabled.</summary>
    Friend Sub Click(ByVal cmdButton As Button)
        Assert.True(cmdButton.Visible AndAlso cmdButton.Enabled, cmdButton.Name & " can't be clicked")
        cmdButton.PerformClick()
    End Sub

    ''' <summary>Standard input whose lines the tests write.</summary>
    Private Class ScanInput
        Inherits TextReader

        Private ReadOnly mqueLines As New BlockingCollection(Of String)
        Private ReadOnly mevtAsked As New AutoResetEvent(False)

        Friend Sub Feed(ByVal strLine As String)
            mevtAsked.Reset()
            mqueLines.Add(strLine)
            ' The reader asks for the next line only after it has posted this one.
            Assert.True(mevtAsked.WaitOne(5000), "the scanner stand-in did not take the barcode")
        End Sub

        Public Overrides Function ReadLine() As String
            mevtAsked.Set()
            Return mqueLines.Take()
        End Function
    End Class
End Module

Friend Module StoreScanSteps
    ''' <summary>Queues the Scan Freight Bill step: initials AB, one helper, bill FB1, the store and
    ''' the total typed, then O.K.</summary>
    Friend Sub OpenBill(ByVal strStore As String, ByVal intTotal As Integer, Optional ByVal strHelpers As String = "1")
        OnShown("frmFreightStorescan",
                Sub(frm)
                    With DirectCast(frm, frmFreightStorescan)
                        .txtInitials.Text = "AB"
                        .txtHelpers.Text = strHelpers
                        .txtFreightBill.Text = "FB1"
                        .txtTotalItems.Text = CStr(intTotal)
                        .txtStore.Text = strStore
                        Click(.cmdOK)
                    End With
                End Sub)
    End Sub

    ''' <summary>Queues a step on the next Scan Items screen: initials MG, signature Sign, Finish.</summary>
    Friend Sub FinishBill()
        OnShown("frmScanStoreScan",
                Sub(frm)
                    With DirectCast(frm, frmScanStoreScan)
                        .txtInitials.Text = "MG"
                        .txtSign.Text = "Sign"
                        Click(.cmdFinish)
                    End With
                End Sub)
    End Sub
End Module

Friend Module ModuleSteps
    ''' <summary>From the menu into InBound's Scan Items, with user U1, trailer T1 and seal S1.</summary>
    Friend Sub EnterInBoundScan()
        Click(App.Forms.Form1.cmdInBound)
        Click(App.Forms.frmMainInBound.cmdScan)
        With App.Forms.frmScanInBound
            .txtUser.Text = "U1"
            .txtTrailer.Text = "T1"
            .txtSeal.Text = "S1"
        End With
    End Sub

    ''' <summary>From the menu into OutBound's Scan Items, with user U1 and the store.</summary>
    Friend Sub EnterOutBoundScan(ByVal strStore As String)
        Click(App.Forms.Form1.cmdOutBound)
        Click(App.Forms.frmMainOutBound.cmdScan)
        App.Forms.frmScanOutBound.txtUser.Text = "U1"
        App.Forms.frmScanOutBound.txtStore.Text = strStore
    End Sub

    ''' <summary>From Pallet's menu into Scan Items, with user U1 and the store.</summary>
    Friend Sub EnterPalletScan(ByVal strStore As String)
        Click(App.Forms.frmMainPallet.cmdScan)
        App.Forms.frmScanPallet.txtUser.Text = "U1"
        App.Forms.frmScanPallet.txtStore.Text = strStore
    End Sub

    ''' <summary>Types the item into Last Scan and enters it with the ">" button.</summary>
    Friend Sub EnterPalletItem(ByVal strItem As String)
        App.Forms.frmScanPallet.txtLastScan.Text = strItem
        Click(App.Forms.frmScanPallet.cmdEnter)
    End Sub

    Friend Function Listed(ByVal lstView As ListBox) As String()
        Return lstView.Items.Cast(Of Object).Select(Function(objItem) CStr(objItem)).ToArray()
    End Function
End Module
