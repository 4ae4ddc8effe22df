Imports System.IO.Pipes

Public Class ScannerTests

    ''' <summary>
    ''' Opens the station with the scanner stand-in reading a pipe that the test writes scans to,
    ''' once the station takes scans (the shift is known a moment after load).
    ''' </summary>
    Private Shared Function OpenScanning(ByRef scans As StreamWriter) As Station
        Dim pipe As New AnonymousPipeServerStream(PipeDirection.Out)
        Console.SetIn(New StreamReader(New AnonymousPipeClientStream(PipeDirection.In, pipe.ClientSafePipeHandle)))
        scans = New StreamWriter(pipe) With {.AutoFlush = True}
        Dim station As New Station("P1000001,Door,600x400,OLF-1,0" & vbLf)
        Dim ready As Date = Date.Now.AddSeconds(1.5)
        Station.WaitFor(Function() Date.Now > ready)
        Return station
    End Function

    <Fact>
    Public Sub ScanReachesTheItemFieldAndIsChecked()
        Dim scans As StreamWriter = Nothing
        Using station As Station = OpenScanning(scans)
            Assert.Equal("Scanner: Online", station.Form.lblBarcodeStatus.Text)
            scans.WriteLine("CS1P1000001")
            Station.WaitFor(Function() station.Form.txtPrintItemNumber.Text = "P1000001")
            Assert.True(station.Form.btnPrintStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PrefixRulesDecideWhereAScanLands()
        Dim scans As StreamWriter = Nothing
        Using station As Station = OpenScanning(scans)
            Dim form As frmMain = station.Form
            ' Only one prefix is stripped, so the first is neither an item nor a workstation.
            scans.WriteLine("CS1CS0P1000001")
            scans.WriteLine("X123")
            scans.WriteLine("CS0WS42")
            Station.WaitFor(Function() form.txtComputerBarcode.Text = "WS42")
            Assert.Equal("", form.txtPrintItemNumber.Text)
            form.XtraTabControl1.SelectedTabPageIndex = 1
            scans.WriteLine("CS1P1000001")
            Station.WaitFor(Function() form.txtValidateItemNumber.Text = "P1000001")
        End Using
    End Sub

End Class
