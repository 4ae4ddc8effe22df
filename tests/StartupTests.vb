<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests in this assembly run one at a time, since each Station rewrites and saves the shared
''' App.Configuration.
''' </summary>
Public Class StartupTests

    <Fact>
    Public Sub MainFormShowsVersionAndDeviceStatus()
        Using station As New Station("P1000001,Door,600x400,OLF-1,0" & vbLf, "E200 A8005031303030303031000000000000 1" & vbLf)
            Station.WaitFor(Function() station.Form.lblReaderStatus.Text.Contains("field.txt") AndAlso station.Form.lblPrinterStatus.Text.Contains("Online"))
            Assert.Equal("1.0.0.0", station.Form.lblVersion.Text)
            Assert.Contains("Shift", station.Form.lblCurrentShift.Text)
        End Using
    End Sub

End Class
