' Stand-in for the handheld's scanner (Intermec.DataCollection), a device that is not here.
' Each line on the program's standard input is one barcode. It is raised as BarcodeRead on the
' UI thread for the newest reader that is enabled and reading; a disposed reader gets nothing.
Imports System.Collections.Generic
Imports System.Threading

Namespace Intermec.DataCollection

    Public Class BarcodeReadEventArgs
        Inherits EventArgs

        Public strDataBuffer As String

        Public Sub New(ByVal strData As String)
            strDataBuffer = strData
        End Sub
    End Class

    Public Class BarcodeReader
        Implements IDisposable

        Private Shared ReadOnly mlstReaders As New List(Of BarcodeReader)
        Private Shared mthdInput As Thread
        Private Shared mscUi As SynchronizationContext

        Private mblnReading As Boolean
        Public Property ScannerEnable As Boolean

        Public Event BarcodeRead(ByVal sender As Object, ByVal bre As BarcodeReadEventArgs)

        Public Sub New()
            SyncLock mlstReaders
                mlstReaders.Add(Me)
            End SyncLock
        End Sub

        ''' <summary>Starts reading; the first call also starts the one thread that reads standard input.</summary>
        Public Sub ThreadedRead(ByVal blnOn As Boolean)
            mblnReading = blnOn
            If mscUi Is Nothing Then mscUi = SynchronizationContext.Current
            If mthdInput Is Nothing Then
                mthdInput = New Thread(AddressOf ReadInput)
                mthdInput.IsBackground = True
                mthdInput.Start()
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            SyncLock mlstReaders
                mlstReaders.Remove(Me)
            End SyncLock
        End Sub

        Private Shared Sub ReadInput()
            Dim strLine As String = Console.In.ReadLine()
            While strLine IsNot Nothing
                mscUi.Post(AddressOf Deliver, strLine)
                strLine = Console.In.ReadLine()
            End While
        End Sub

        ''' <summary>Runs on the UI thread, so the reader is chosen after any form has swapped its own.</summary>
        Private Shared Sub Deliver(ByVal objLine As Object)
            Dim bcrTarget As BarcodeReader = Nothing
            SyncLock mlstReaders
                For Each bcrReader As BarcodeReader In mlstReaders
                    If bcrReader.ScannerEnable AndAlso bcrReader.mblnReading Then bcrTarget = bcrReader
                Next
            End SyncLock
            If bcrTarget IsNot Nothing Then bcrTarget.Raise(CStr(objLine))
        End Sub

        Private Sub Raise(ByVal strLine As String)
            RaiseEvent BarcodeRead(Me, New BarcodeReadEventArgs(strLine))
        End Sub
    End Class

End Namespace
