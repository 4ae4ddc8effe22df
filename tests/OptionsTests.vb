Imports System.Reflection
Imports RenleTro.Threading

''' <summary>
''' Each test opens the options dialog with mnuOptions.PerformClick, so AnswerOptions arms a Windows
''' Forms timer beforehand; its ticks run on the UI thread while the dialog pumps messages, and they
''' finish the dialog with OK.
''' </summary>
Public Class OptionsTests

    ''' <summary>
    ''' Answers the options dialog, once it shows, with the edit and then OK.
    ''' </summary>
    Private Shared Sub AnswerOptions(ByVal edit As Action(Of frmOptions))
        ' Ticks that come before the dialog exists return early without stopping the timer, so it
        ' keeps polling every 100 ms until a frmOptions is open.
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    Dim options As frmOptions = Application.OpenForms.OfType(Of frmOptions)().FirstOrDefault()
                                    If options Is Nothing Then Return
                                    ' The timer is stopped before the edit so that no later tick
                                    ' answers a dialog a second time.
                                    answer.Stop()
                                    edit(options)
                                    options.btnOK.PerformClick()
                                End Sub
        answer.Start()
    End Sub

    <Fact>
    Public Sub ChangedReaderPortAndPrinterReconnectThere()
        Using station As New Station("P1000001,Door,600x400,OLF-1,0" & vbLf)
            Dim form As frmMain = station.Form
            Dim otherField As String = Path.Combine(station.Folder, "other.txt")
            File.WriteAllText(otherField, "")
            ' Port 19099 is below the range Station hands out, which starts above 19100, so this
            ' second printer can't share the station printer's port; the empty array voids no
            ' labels.
            Dim otherPrinter As New PrinterStandIn.PrinterStandIn(19099, {})
            otherPrinter.Start()
            Station.WaitFor(Function() form.lblPrinterStatus.Text.Contains("Online"))
            AnswerOptions(Sub(options)
                              options.txtReaderPort.Text = otherField
                              options.txtPrinterName.Text = "localhost:19099"
                          End Sub)
            form.mnuOptions.PerformClick()
            ' By the time the click returns, OK has written the new reader port into the shared
            ' configuration.
            Assert.Equal(otherField, App.Configuration.ReaderPort)
            Station.WaitFor(Function() form.lblReaderStatus.Text.Contains("other.txt") AndAlso Not form.Timer1.Enabled)
            Station.WaitFor(Function() form.lblPrinterStatus.Text.Contains("Online"))
            form.txtPrintItemNumber.Text = "P1000001"
            form.btnPrintStart.PerformClick()
            Station.WaitFor(Function() otherPrinter.Printed.Count = 1)
            ' The station's original printer received nothing, so the label went only to the new
            ' address.
            Assert.Empty(station.Printer.Printed)
            otherPrinter.Stop()
        End Using
    End Sub

    <Fact>
    Public Sub StationWhoseLoadStoppedStillTakesOptionsAndCloses()
        ' The host reports the failed load and keeps the form open, as Windows does on 64 bits.
        Dim failures As New List(Of Exception)
        ' ThreadException receives the failed load so it doesn't escape the test, and the previous
        ' shifts path is kept so Finally can restore the shared configuration.
        Dim report As New Threading.ThreadExceptionEventHandler(Sub(sender, e) failures.Add(e.Exception))
        Dim shifts As String = App.Configuration.ShiftsYamlPath
        AddHandler Application.ThreadException, report
        ' A missing shifts file makes the load fail, and the test expects exactly one
        ' FileNotFoundException from it.
        App.Configuration("ShiftsYamlPath") = "missing.yaml"
        Try
            Using station As New Station("P1000001,Door,600x400,OLF-1,0" & vbLf)
                Dim printer As ThreadManager = CType(GetType(frmMain).GetField("_printerControl", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(station.Form), ThreadManager)
                AnswerOptions(Sub(options) Return)
                station.Form.mnuOptions.PerformClick()
                station.Form.Close()
                ' Closing must stop the printer's thread even though the load never finished.
                Assert.False(printer.IsRunning)
                Assert.IsType(Of FileNotFoundException)(failures.Single())
            End Using
        Finally
            App.Configuration("ShiftsYamlPath") = shifts
            RemoveHandler Application.ThreadException, report
        End Try
    End Sub

    <Fact>
    Public Sub ClosingStopsTheReaderAndThePrinter()
        Using station As New Station("P1000001,Door,600x400,OLF-1,0" & vbLf)
            ' Both device managers are private fields read by reflection; if a field is renamed,
            ' GetField returns Nothing and the test fails.
            Dim controls As ThreadManager() = {"_readerControl", "_printerControl"}.Select(
                Function(name) CType(GetType(frmMain).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(station.Form), ThreadManager)).ToArray()
            Assert.All(controls, Sub(control) Assert.True(control.IsRunning))
            station.Form.Close()
            Assert.All(controls, Sub(control) Assert.False(control.IsRunning))
        End Using
    End Sub

End Class
