Imports RenleTro.CabineTRACK.AWC
Imports RenleTro.RFID.ThingMagic
Imports RenleTro.RFID.EPCglobal.TDS

''' <summary>
''' Runs an M5eControl whose ComPort is a temporary text file with one line per tag in the field:
''' TID, EPC hex and a number. A test sets the field by rewriting the file and checks writes and
''' kills by reading the file back. Each test gets a fresh file and reader from the constructor, and
''' Dispose stops the reader and deletes the file.
''' </summary>
Public Class ReaderTests
    Implements IDisposable

    Private ReadOnly mField As String = Path.GetTempFileName()
    Private ReadOnly mReader As M5eControl = M5eControl.Create()

    ''' <summary>
    ''' Built with AWCTag, so the expected EPC follows whatever encoding AWCTag produces for
    ''' P1000001.
    ''' </summary>
    Private ReadOnly Door As String = New AWCTag("P1000001", 0).EPCHexString

    Public Sub New()
        mReader.ComPort = mField
        mReader.Antenna = Antennas.IANT_1
        mReader.Start()
    End Sub

    Private Sub Field(ParamArray lines() As String)
        File.WriteAllLines(mField, lines)
        Station.WaitFor(Function() mReader.IsConnected)
    End Sub

    ''' <summary>
    ''' Waits for the first event that the action makes the reader raise.
    ''' </summary>
    Private Shared Function Await(Of T)(ByVal action As Action(Of Action(Of T))) As T
        Dim result As T = Nothing
        Dim raised As New Threading.ManualResetEvent(False)
        ' The callback registers its handler and starts the operation; the handler records the
        ' value and releases the wait.
        action(Sub(value)
                   result = value
                   raised.Set()
               End Sub)
        ' Five seconds without an event fails the test; otherwise the recorded value is returned.
        Assert.True(raised.WaitOne(5000), "The reader raised nothing")
        Return result
    End Function

    Private Function Read() As List(Of C1G2.RFIDTag)
        Return Await(Of List(Of C1G2.RFIDTag))(
            Sub(done)
                ' Handlers stay attached, but each test builds its own reader, so they don't carry
                ' into another test.
                AddHandler mReader.RFIDTagsRead, Sub(sender, list) done(list)
                mReader.ReadTag()
            End Sub)
    End Function

    <Fact>
    Public Sub ReadsTheTagsInItsField()
        Field("T1 " & Door & " 1", "T2 E2001234567890ABCDEF0000 2")
        Dim tags As List(Of C1G2.RFIDTag) = Read()
        ' Sorted so the assertion doesn't depend on the order in which the reader reports tags.
        Assert.Equal({"T1", "T2"}, tags.Select(Function(t) t.TID).OrderBy(Function(t) t))
        ' T1 carries the AWC EPC, so its decoded data casts to IAWCTag and yields the part number.
        Assert.Equal("P1000001", CType(tags.Single(Function(t) t.TID = "T1").EPCData, IAWCTag).PartNumber)
        ' A single tag is reported as well.
        Field("T1 " & Door & " 1")
        tags = Read()
        Assert.Equal("T1", tags.Single().TID)
    End Sub

    <Fact>
    Public Sub WritesAnEpcAndVerifiesIt()
        Field("T1 E2001234567890ABCDEF0000 1")
        Dim request As M5eControl.WriteTagRequest = Await(Of M5eControl.WriteTagRequest)(
            Sub(done)
                ' A failed write passes Nothing, so request.IsSuccess below throws and the test
                ' fails.
                AddHandler mReader.WriteDataResponse, Sub(sender, ok, wtr) done(If(ok, wtr, Nothing))
                mReader.StartWriteTag(2000, New AWCTag("P1000001", 0))
            End Sub)
        Assert.True(request.IsSuccess)
        Assert.Contains("T1 " & Door & " 1", File.ReadAllText(mField))
    End Sub

    <Fact>
    Public Sub RefusesToWriteWithMoreThanOneTag()
        Field("T1 E2001234567890ABCDEF0000 1", "T2 E2001234567890ABCDEF0001 1")
        Dim message As String = Await(Of String)(
            Sub(done)
                AddHandler mReader.WriteDataResponse, Sub(sender, ok, wtr) done(If(ok, "", wtr.ErrorMsg))
                mReader.StartWriteTag(2000, New AWCTag("P1000001", 0))
            End Sub)
        ' With two tags in the field the write is refused up front, and the file gains no Door
        ' EPC.
        Assert.StartsWith("More than 1 Tag", message)
        Assert.DoesNotContain(Door, File.ReadAllText(mField))
        ' Data that is not an AWC tag fails the write.
        Field("T1 E2001234567890ABCDEF0000 1")
        Assert.False(Await(Of Boolean)(
            Sub(done)
                AddHandler mReader.WriteDataResponse, Sub(sender, ok, wtr) done(ok)
                ' An EPCEncoding that isn't an AWCTag is rejected and reported with ok False.
                mReader.StartWriteTag(2000, New EPCEncoding("E2001234567890ABCDEF0001"))
            End Sub))
    End Sub

    <Fact>
    Public Sub KillsTheTagWithTheGivenEpcOnly()
        Field("T1 " & Door & " 1")
        Dim refused As String = Await(Of String)(
            Sub(done)
                AddHandler mReader.KillTagResponse, Sub(sender, tag, ok, msg) done(If(ok, "", msg))
                ' The given EPC differs from T1's, so the kill is refused with a Tag Ids message
                ' and T1 stays in the file.
                mReader.StartKillTag(2000, "E2001234567890ABCDEF0000")
            End Sub)
        Assert.StartsWith("Tag Ids", refused)
        Assert.Contains("T1", File.ReadAllText(mField))
        Dim killed As UInt16() = Await(Of UInt16())(
            Sub(done)
                ' Only a successful kill releases the wait; a failure is ignored until the
                ' five-second timeout.
                AddHandler mReader.KillTagResponse, Sub(sender, tag, ok, msg) If ok Then done(tag)
                mReader.StartKillTag(2000, Door)
            End Sub)
        ' The killed EPC arrives as 16-bit words; each word written as four hex digits, joined
        ' together, must spell Door.
        Assert.Equal(Door, String.Concat(killed.Select(Function(w) w.ToString("X4"))))
        Assert.DoesNotContain("T1", File.ReadAllText(mField))
        ' The killed tag's EPC is rewritten onto the tag that replaces it.
        Field("T2 E2001234567890ABCDEF0000 1")
        Assert.True(Await(Of Boolean)(
            Sub(done)
                AddHandler mReader.WriteDataResponse, Sub(sender, ok, wtr) done(ok)
                ' The killed word array is rewritten onto T2, the only tag now in the field.
                mReader.StartReWriteTag(2000, killed)
            End Sub))
        Assert.Contains("T2 " & Door & " 1", File.ReadAllText(mField))
    End Sub

    <Fact>
    Public Sub ReadingStopsWhenItsTimeRunsOut()
        Field("T1 " & Door & " 1")
        Assert.Same(mReader, Await(Of M5eControl)(
            Sub(done)
                AddHandler mReader.RFIDProcessTimeout, Sub(sender) done(sender)
                ' A 200 ms read window; the sender of RFIDProcessTimeout must be this reader.
                mReader.StartReadTag(200)
            End Sub))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mReader.Stop()
        File.Delete(mField)
    End Sub

End Class
