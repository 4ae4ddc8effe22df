''' <summary>
''' Checks the validate tab, which reads tags from the field file and compares them with the entered
''' item. StartLabelMode opens a station, enters the known P-item and starts label mode, after which
''' the reader rereads the field file continuously. Field can therefore change the tags seen mid-run
''' simply by rewriting that file. Results show in the pass and fail counters, the back colour of
''' pnlObsInfo and lblTagData.
''' </summary>
Public Class ValidationTests

    Private Const Items As String = "P1000001,Door,600x400,OLF-1,0" & vbLf & "A1000002,Shelf,800x300,OLF-2,0" & vbLf
    Private Const Door As String = "A8005031303030303031000000000000"
    Private Const Shelf As String = "A8004131303030303032000000000000"

    ''' <summary>
    ''' Validates the P-item and starts label mode; the reader then reads the field continuously.
    ''' </summary>
    Private Shared Function StartLabelMode() As Station
        Dim station As New Station(Items)
        Dim form As frmMain = station.Form
        form.XtraTabControl1.SelectedTabPageIndex = 1
        form.txtValidateItemNumber.Text = "P1000001"
        Assert.Equal("Door", form.lblValidateItemDescription.Text)
        Station.WaitFor(Function() form.btnValidateTagsStartStop.Enabled)
        form.btnValidateTagsStartStop.PerformClick()
        ' Label mode hides the Start/Stop button.
        Assert.False(form.btnValidateTagsStartStop.Visible)
        Return station
    End Function

    Private Shared Sub Field(ByVal station As Station, ParamArray lines() As String)
        ' Rewritten while the reader reads continuously, so the next read sees the new tags.
        File.WriteAllLines(station.FieldFile, lines)
    End Sub

    <Fact>
    Public Sub OnlyAKnownPItemMakesStartUsable()
        Using station As New Station(Items)
            Dim form As frmMain = station.Form
            ' Waiting for the reader first means a disabled Start below reflects the item, not a
            ' reader that is still connecting.
            Station.WaitFor(Function() form.lblReaderStatus.Text.Contains("field.txt"))
            ' A listed A-item, an unlisted P-item and an empty field each leave the description
            ' blank and Start disabled.
            For Each invalid As String In {"A1000002", "P9999999", ""}
                form.txtValidateItemNumber.Text = invalid
                Assert.Equal("", form.lblValidateItemDescription.Text)
                Assert.False(form.btnValidateTagsStartStop.Enabled)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ReprintRangeStartsReprintModeInstead()
        Using station As New Station(Items)
            Dim form As frmMain = station.Form
            form.XtraTabControl1.SelectedTabPageIndex = 1
            ' Filled-in from and to labels make Start begin reprint mode, which clears both range
            ' fields and locks the item field.
            form.txtFromLabel.Text = "1"
            form.txtToLabel.Text = "5"
            form.txtValidateItemNumber.Text = "P1000001"
            Station.WaitFor(Function() form.btnValidateTagsStartStop.Enabled)
            form.btnValidateTagsStartStop.PerformClick()
            Assert.Equal("", form.txtFromLabel.Text & form.txtToLabel.Text)
            Assert.False(form.txtValidateItemNumber.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MatchingPairPassesAndCountsARepeatOnce()
        Using station As Station = StartLabelMode()
            Dim form As frmMain = station.Form
            Field(station, "T1 " & Door & " 1", "T2 " & Door & " 2")
            ' The counter jumps from 0 to 2, because one matching pair counts both tags.
            Station.WaitFor(Function() form.lblValidatePassCount.Text <> "0")
            Assert.Equal("2", form.lblValidatePassCount.Text)
            Assert.Equal(Drawing.Color.Green, form.pnlObsInfo.BackColor)
            Assert.Equal("P1000001", form.lblTagData.Text)
            ' The same pair read again adds one.
            Station.WaitFor(Function() form.lblValidatePassCount.Text <> "2")
            Assert.Equal("3", form.lblValidatePassCount.Text)
            Assert.Equal("0", form.lblValidateFailCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OtherPartNumberOrWrongTagTypeFails()
        Using station As Station = StartLabelMode()
            Dim form As frmMain = station.Form
            ' A Shelf tag paired with a Door tag fails both tags, giving 2, and turns the panel
            ' red.
            Field(station, "T1 " & Shelf & " 1", "T2 " & Door & " 2")
            Station.WaitFor(Function() form.lblValidateFailCount.Text <> "0")
            Assert.Equal("2", form.lblValidateFailCount.Text)
            Assert.Equal(Drawing.Color.Red, form.pnlObsInfo.BackColor)
            ' An EPC of another type, read with a Door tag, is flagged WRONG TAG TYPE, and nothing
            ' passes.
            Field(station, "T3 E2001234567890ABCDEF0000 1", "T2 " & Door & " 2")
            Station.WaitFor(Function() form.lblTagData.Text.Contains("WRONG TAG TYPE"))
            Assert.Equal("0", form.lblValidatePassCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MoreThanTwoTagsOnlyWarns()
        Using station As Station = StartLabelMode()
            Dim form As frmMain = station.Form
            ' Three tags in the field only produce a warning with the count: the panel turns red
            ' and neither counter moves.
            Field(station, "T1 " & Door & " 1", "T2 " & Door & " 2", "T3 " & Door & " 2")
            Station.WaitFor(Function() form.lblTagData.Text.StartsWith("More than 2 tags detected (3)"))
            Assert.Equal(Drawing.Color.Red, form.pnlObsInfo.BackColor)
            Assert.Equal("0", form.lblValidatePassCount.Text)
            Assert.Equal("0", form.lblValidateFailCount.Text)
        End Using
    End Sub

End Class
