' Stand-in for the handheld's barcode scanner library (datalogic.pdc), which belongs to the device.
' There is no trigger here: each line typed on the program's standard input is one scan. It goes to
' the most recently enabled scanner that is not yet disposed, which keeps the text and calls its
' listener on the thread that enabled it. Reading stops at the end of input and never holds the
' program open.
Imports System.Collections.Generic
Imports System.Threading

Namespace datalogic.pdc

    Public Enum DLScannerEvent
        DLSCANNER_EVENT_READ_SCANNER
    End Enum

    Public Delegate Sub DLScannerListener(ByVal scannerEvent As DLScannerEvent, ByVal sender As DLScanner)

    Public Class DLScanner
        Implements IDisposable

        Private Shared ReadOnly enabledScanners As New List(Of DLScanner)
        Private Shared reader As Thread
        Private context As SynchronizationContext

        Public Property Listeners As DLScannerListener

        Private barcodeText As String = ""
        Public ReadOnly Property BarcodeDataAsText As String
            Get
                Return barcodeText
            End Get
        End Property

        Public Sub scanEnable()
            context = If(SynchronizationContext.Current, New SynchronizationContext())
            SyncLock enabledScanners
                enabledScanners.Remove(Me)
                enabledScanners.Add(Me)
                If reader Is Nothing Then
                    reader = New Thread(AddressOf ReadScans)
                    reader.IsBackground = True
                    reader.Start()
                End If
            End SyncLock
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            SyncLock enabledScanners
                enabledScanners.Remove(Me)
            End SyncLock
        End Sub

        Private Shared Sub ReadScans()
            Dim line As String = Console.In.ReadLine()
            While line IsNot Nothing
                Dim target As DLScanner = Nothing
                SyncLock enabledScanners
                    If enabledScanners.Count > 0 Then target = enabledScanners(enabledScanners.Count - 1)
                End SyncLock
                If target IsNot Nothing Then
                    Dim barcode As String = line
                    target.context.Post(Sub(state) target.Deliver(barcode), Nothing)
                End If
                line = Console.In.ReadLine()
            End While
        End Sub

        Private Sub Deliver(ByVal barcode As String)
            SyncLock enabledScanners
                If Not enabledScanners.Contains(Me) Then Return
            End SyncLock
            barcodeText = barcode
            If Listeners IsNot Nothing Then Listeners.Invoke(DLScannerEvent.DLSCANNER_EVENT_READ_SCANNER, Me)
        End Sub

    End Class

End Namespace
