' Stand-in for the Zebra barcode scanner SDK: a plain device stand-in with one scanner whose scans are the lines of standard input.
Namespace RenleTro.Zebra.BarcodeEngine

    ''' <summary>An attached scanner.</summary>
    Public Class scanner
        Public Property scannerID As String
        Public Property serialnumber As String
        Public Property modelnumber As String
    End Class

    ''' <summary>One scan.</summary>
    Public Class BarcodeScanData
        Public Property Barcode As String
    End Class

    ''' <summary>Scanner engine. Open attaches one scanner fed by Console.In; its events come from a background thread, as with a real SDK.</summary>
    Public Class BarcodeEngine

        Public Delegate Sub ScannerConnectionChangeDelegate(scanner As scanner, connected As Boolean)
        Public Delegate Sub BarcodeReadDelegate(scanner As scanner, scanData As BarcodeScanData)

        Public Event ScannerConnectionChanged As ScannerConnectionChangeDelegate
        Public Event BarcodeRead As BarcodeReadDelegate

        Private ReadOnly _scanners As New List(Of scanner)
        Private _killed As Boolean

        Public Shared Function Create() As BarcodeEngine
            Return New BarcodeEngine()
        End Function

        ''' <summary>Attaches the standard-input scanner and starts reading it; returns 0 (success).</summary>
        Public Function Open() As Integer
            Dim s As New scanner With {.scannerID = "1", .serialnumber = "STDIN", .modelnumber = "Console"}
            SyncLock _scanners
                _scanners.Add(s)
            End SyncLock
            Dim input = Console.In
            Dim t As New Thread(Sub() ReadScans(s, input)) With {.IsBackground = True, .Name = "Barcode scanner"}
            t.Start()
            Return 0
        End Function

        Private Sub ReadScans(s As scanner, input As TextReader)
            ' The delay lets the caller attach its handlers after Open returns.
            Thread.Sleep(250)
            If Volatile.Read(_killed) Then Return
            RaiseEvent ScannerConnectionChanged(s, True)
            Dim line = input.ReadLine()
            Do While line IsNot Nothing
                If Volatile.Read(_killed) Then Return
                RaiseEvent BarcodeRead(s, New BarcodeScanData With {.Barcode = line})
                line = input.ReadLine()
            Loop
            ' End of input: the scanner detaches.
            SyncLock _scanners
                _scanners.Remove(s)
            End SyncLock
            If Not Volatile.Read(_killed) Then RaiseEvent ScannerConnectionChanged(s, False)
        End Sub

        Public ReadOnly Property ScannerCount As Integer
            Get
                SyncLock _scanners
                    Return _scanners.Count
                End SyncLock
            End Get
        End Property

        ''' <summary>A snapshot of the attached scanners.</summary>
        Public ReadOnly Property Scanners As IEnumerable(Of scanner)
            Get
                SyncLock _scanners
                    Return _scanners.ToArray()
                End SyncLock
            End Get
        End Property

        ''' <summary>Shuts the engine down: scanners detach and no further events are raised.</summary>
        Public Sub Kill()
            Volatile.Write(_killed, True)
            SyncLock _scanners
                _scanners.Clear()
            End SyncLock
        End Sub

    End Class

End Namespace
