Imports System.Diagnostics
Imports System.Threading

''' <summary>
''' Opens the main form as the program does, with its devices on their stand-ins: the item list
''' and the reader's tag field in a folder of the test's own, the printer stand-in on a loopback
''' port.
''' </summary>
Friend Class Station
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "lp-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Printer As PrinterStandIn.PrinterStandIn
    Public Form As frmMain
    Private Shared mNextPort As Integer = 19100

    Public Sub New(ByVal items As String, Optional ByVal tags As String = "", Optional ByVal voidLabels As Integer() = Nothing)
        Directory.CreateDirectory(Folder)
        File.WriteAllText(FieldFile, tags)
        File.WriteAllText(Path.Combine(Folder, "items.csv"), items)
        App.Configuration("TagDataFilePath") = Path.Combine(Folder, "items.csv")
        App.Configuration.ReaderPort = FieldFile
        Dim port As Integer = Interlocked.Increment(mNextPort)
        App.Configuration.PrinterName = "localhost:" & port
        ' Saved, as the options dialog would, since opening it reloads the stored settings.
        App.Configuration.Save()
        Printer = New PrinterStandIn.PrinterStandIn(port, If(voidLabels, New Integer() {}))
        Printer.Start()
        Form = New frmMain()
        Form.Show()
        WaitFor(Function() Not Form.ppLoading.Visible)
    End Sub

    Public ReadOnly Property FieldFile As String
        Get
            Return Path.Combine(Folder, "field.txt")
        End Get
    End Property

    ''' <summary>
    ''' Runs the form's messages until the condition holds; fails after ten seconds.
    ''' </summary>
    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
            If watch.Elapsed.TotalSeconds > seconds Then Throw New TimeoutException("The station did not get there in time")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Printer.Stop()
        Directory.Delete(Folder, True)
    End Sub
End Class
