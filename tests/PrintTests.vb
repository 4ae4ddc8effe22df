''' <summary>
''' Drives the print tab through whole label runs against the station's printer listener. StartRun
''' fills in the item and quantity, clicks Print and waits for pnlPrintStatusNotification, which
''' each run here shows at its end. The tests then inspect what the printer received, along with the
''' form's progress, status text and colour. Label outcomes come from the voidLabels given to
''' Station, and stopping the printer makes the first command fail.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' One item row; its OLF-1 field is expected in every printed line.
    ''' </summary>
    Private Const Items As String = "P1000001,Door,600x400,OLF-1,0" & vbLf

    Private Shared Sub StartRun(ByVal form As frmMain, ByVal quantity As Integer, Optional ByVal itemNumber As String = "P1000001")
        form.txtPrintItemNumber.Text = itemNumber
        form.txtPrintQty.Text = quantity.ToString()
        form.btnPrintStart.PerformClick()
        Station.WaitFor(Function() form.pnlPrintStatusNotification.Visible)
    End Sub

    <Fact>
    Public Sub RunPrintsEachLabelAfterTheTagBeforeIsConfirmed()
        Using station As New Station(Items)
            Dim form As frmMain = station.Form
            StartRun(form, 3)
            Assert.Equal(3, station.Printer.Printed.Count)
            Assert.All(station.Printer.Printed, Sub(line) Assert.Contains("OLF-1", line))
            Assert.Equal(3, form.ProgressBarControl1.Value)
            Assert.Equal("Label 3 of 3", form.lblPrintingLabels.Text)
            Assert.Equal(App.Configuration.SyviTraLabelPrinter_PrintCommandComplete, form.lblPrintStatus.Text)
            Assert.Equal(7, form.lblIcon.ImageIndex)
            ' The answer closes the run and the tab is ready for the next one, as the form validates.
            form.txtSerialNumberManufacturer.Text = "SN12345"
            form.btnPrintStatusResume.PerformClick()
            Assert.False(form.pnlPrintStatusNotification.Visible)
            Assert.True(form.btnPrintStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ItemNumberWithATrailingSpacePrints()
        Using station As New Station(Items)
            ' The trailing space does not stop the lookup, and exactly one label is printed.
            StartRun(station.Form, 1, "P1000001 ")
            Assert.Single(station.Printer.Printed)
        End Using
    End Sub

    <Fact>
    Public Sub UnconfirmedTagStopsTheRun()
        ' Label 2 is voided, so its tag is not confirmed and the run stops after sending it: two
        ' of three labels reach the printer.
        Using station As New Station(Items, voidLabels:={2})
            StartRun(station.Form, 3)
            Assert.Equal(2, station.Printer.Printed.Count)
            Assert.Equal(Drawing.Color.Red, station.Form.lblPrintStatus.ForeColor)
            Assert.Equal(App.Configuration.SyviTraLabelPrinter_PrintTagFailure, station.Form.lblPrintStatus.Text)
            ' A serial number shorter than four characters keeps Print from being offered again.
            station.Form.txtSerialNumberManufacturer.Text = "SN1"
            station.Form.btnPrintStatusResume.PerformClick()
            Assert.False(station.Form.btnPrintStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FailedCommandShowsItsMessage()
        Using station As New Station(Items)
            Station.WaitFor(Function() station.Form.lblPrinterStatus.Text.Contains("Online"))
            ' The printer is stopped only after it was seen online, so the failure comes from the
            ' print command itself and nothing is printed.
            station.Printer.Stop()
            StartRun(station.Form, 3)
            Assert.Empty(station.Printer.Printed)
            Assert.Equal(App.Configuration.SyviTraLabelPrinter_PrintlCmdFailed, station.Form.lblPrintStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PauseHoldsTheRunUntilResumed()
        Using station As New Station(Items)
            Dim form As frmMain = station.Form
            form.txtPrintItemNumber.Text = "P1000001"
            form.txtPrintQty.Text = "3"
            form.btnPrintStart.PerformClick()
            ' Pause is clicked straight after Start, and its caption switches to the configured
            ' toggle text.
            form.btnPrintPause.PerformClick()
            Assert.Equal(App.Configuration.ConsoleToggleCartonCaption, form.btnPrintPause.Text)
            Station.WaitFor(Function() form.ProgressBarControl1.Value = 1)
            ' Half a second of pumping would let an unpaused run send label 2, so a count still at
            ' 1 shows the pause held after the first label.
            Threading.Thread.Sleep(500)
            Application.DoEvents()
            Assert.Equal(1, station.Printer.Printed.Count)
            ' The second click resumes, and the run finishes all three labels.
            form.btnPrintPause.PerformClick()
            Station.WaitFor(Function() form.pnlPrintStatusNotification.Visible)
            Assert.Equal(3, station.Printer.Printed.Count)
        End Using
    End Sub

End Class
