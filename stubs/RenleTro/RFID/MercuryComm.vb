' Device stand-in for the ThingMagic M5e reader and its FTDI USB link: the field of tags is a text file
' named by the port (or by the FTDI serial number), one tag per line "TID EPC antenna" (antenna 1..4,
' whitespace separated; blank lines and lines starting with # are ignored).
Imports RenleTro.FTDI
Imports RenleTro.RFID.ThingMagic.C1G2

Namespace RenleTro.FTDI

    ''' <summary>FTDI serial line settings.</summary>
    Public Class FTDI
        Public Enum Data_Bits
            EIGHT = 8
        End Enum
        Public Enum Parity
            NONE
        End Enum
        Public Enum Stop_Bits
            ONE
        End Enum
    End Class

    ''' <summary>A USB serial link to the FTDI device with this serial number (the M5e link is always 8N1).</summary>
    Public Class FTDIUSBConnection
        Public ReadOnly SerialNumber As String
        Public ReadOnly Baud As Integer

        Public Sub New(serialNumber As String, baud As Integer, dataBits As FTDI.Data_Bits, parity As FTDI.Parity, stopBits As FTDI.Stop_Bits)
            Me.SerialNumber = serialNumber
            Me.Baud = baud
        End Sub
    End Class

End Namespace

Namespace RenleTro.RFID.ThingMagic

    ''' <summary>
    ''' The reader. The tag file is re-read on every inventory and written back on EPC writes and
    ''' kills (other lines kept as they were). Every call on a disconnected reader fails; the link
    ''' drops once the file is gone.
    ''' </summary>
    Public Class MercuryComm
        Public Const ERROR_NOT_CONNECTED As Integer = 1
        Public Const ERROR_NO_TAG As Integer = 2
        Public Const ERROR_INVALID_ARGUMENT As Integer = 3

        Private mFile As String
        Private mBaud As Integer
        Private mLastError As Integer
        Private mRegion As RegionCodes = RegionCodes.NA
        Private mUniqueByAntenna As Boolean
        Private mReadPower As UShort
        Private mInfo As ReaderInformation
        Private ReadOnly mBuffer As New List(Of RFIDTag)
        ' Reserved bank words (kill password 0-1, access password 2-3) by TID.
        Private ReadOnly mPasswords As New Dictionary(Of String, UInt16())

        ''' <summary>Connects when the file named by the port exists.</summary>
        Private Const ProbeTimeout_ms As Integer = 250

        Public Function Connect(portName As String, Optional baud As Integer = 115200) As Boolean
            Disconnect()
            If File.Exists(portName) AndAlso baud > 0 Then
                mFile = portName
                mBaud = baud
                mInfo = New ReaderInformation(mFile, mBaud, mRegion)
            Else
                ' A reader that does not answer is given up only after the probe's timeout.
                Thread.Sleep(ProbeTimeout_ms)
            End If
            Return Linked()
        End Function

        ''' <summary>Connects when the file named by the FTDI serial number exists.</summary>
        Public Function Connect(conn As FTDIUSBConnection) As Boolean
            Return Connect(conn.SerialNumber, conn.Baud)
        End Function

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return mFile IsNot Nothing AndAlso File.Exists(mFile)
            End Get
        End Property

        Public ReadOnly Property ReaderInfo As ReaderInformation
            Get
                Return mInfo
            End Get
        End Property

        Public Sub Disconnect()
            mFile = Nothing
            mBuffer.Clear()
        End Sub

        ''' <summary>0 when the last call succeeded, else one of the ERROR_ constants.</summary>
        Public Function GetLastError() As Integer
            Return mLastError
        End Function

        Private Function Result(ok As Boolean, Optional errorCode As Integer = ERROR_INVALID_ARGUMENT) As Boolean
            mLastError = If(ok, 0, errorCode)
            Return ok
        End Function

        ' Every call starts here: a vanished file drops the link, as an unplugged reader would.
        Private Function Linked() As Boolean
            If Not IsConnected Then mFile = Nothing
            Return Result(mFile IsNot Nothing, ERROR_NOT_CONNECTED)
        End Function

        Public Function SetBaudRate(baud As Integer) As Boolean
            If Linked() AndAlso Result(baud > 0) Then mBaud = baud
            Return mLastError = 0
        End Function

        Public Function GetReaderInfo() As Boolean
            If Linked() Then mInfo = New ReaderInformation(mFile, mBaud, mRegion)
            Return mLastError = 0
        End Function

        Public Function GetRegion(ByRef region As RegionCodes) As Boolean
            If Linked() Then region = mRegion
            Return mLastError = 0
        End Function

        Public Function IsRegionSupported(region As RegionCodes) As Boolean
            Return Linked() AndAlso Result([Enum].IsDefined(GetType(RegionCodes), region))
        End Function

        Public Function SetRegion(region As RegionCodes) As Boolean
            If IsRegionSupported(region) Then mRegion = region
            Return mLastError = 0
        End Function

        Public Function SetPowerMode(mode As UShort) As Boolean
            Return Linked() AndAlso Result([Enum].IsDefined(GetType(SR_PowerMode), CInt(mode)))
        End Function

        ''' <summary>Values are 0 or 1; UNIQUE_BY_ANTENNA = 1 keeps one buffer entry per tag and antenna.</summary>
        Public Function SetReaderConfiguration(code As ReaderConfigCode, value As Byte) As Boolean
            If Linked() AndAlso Result([Enum].IsDefined(GetType(ReaderConfigCode), code) AndAlso value <= 1) AndAlso code = ReaderConfigCode.UNIQUE_BY_ANTENNA Then mUniqueByAntenna = (value = 1)
            Return mLastError = 0
        End Function

        ''' <summary>Read power in hundredths of a dBm, 500 to 3000.</summary>
        Public Function SetReadTxPower(centi_dBm As UShort) As Boolean
            If Linked() AndAlso Result(centi_dBm >= 500 AndAlso centi_dBm <= 3000) Then mReadPower = centi_dBm
            Return mLastError = 0
        End Function

        ''' <summary>Write power in hundredths of a dBm, 500 to 3000.</summary>
        Public Function SetWriteTxPower(centi_dBm As UShort) As Boolean
            Return Linked() AndAlso Result(centi_dBm >= 500 AndAlso centi_dBm <= 3000)
        End Function

        ''' <summary>Restricts inventories to one port; transmit and receive port must be the same.</summary>
        Public Function SetAntennaSearchList(tx As Antennas, rx As Antennas) As Boolean
            If Linked() Then Result(tx >= 1 AndAlso tx <= 4 AndAlso rx = tx)
            Return mLastError = 0
        End Function

        ''' <summary>Only Gen2 is supported; the parameter values are accepted as given.</summary>
        Public Function SetProtocol(protocol As ProtocolValue, parameter As Byte, value1 As Byte, value2 As Byte) As Boolean
            Return Linked() AndAlso Result(protocol = ProtocolValue.GEN_2_t)
        End Function

        ''' <summary>25 degrees C plus one per dBm of read power, since the radio warms with power.</summary>
        Public Function GetTemperature(ByRef degreesC As Byte) As Boolean
            If Linked() Then degreesC = CByte(25 + mReadPower \ 100)
            Return mLastError = 0
        End Function

        Public Function ClearTagBuffer() As Boolean
            If Linked() Then mBuffer.Clear()
            Return mLastError = 0
        End Function

        ''' <summary>
        ''' Inventories the field for timeout_ms into the tag buffer; tagCount is the number of tags
        ''' seen. The field file names the port of each tag, so every port is inventoried.
        ''' </summary>
        Public Function ReadTagsEpc(timeout_ms As UShort, ByRef tagCount As Byte) As Boolean
            tagCount = 0
            Thread.Sleep(timeout_ms)
            If Linked() Then tagCount = CByte(Math.Min(Inventory(AntennaSelection.IANT_ALL).Count, 255))
            Return mLastError = 0
        End Function

        ''' <summary>
        ''' The program's inventory before a write: inventories the selected antennas into the tag
        ''' buffer and sets antennaPort to the port of the first tag seen, 0 when none. The EPC is
        ''' always read whole, so the bank, address and counts only shape the call.
        ''' </summary>
        Public Function WriteTagEpc(antennas As AntennaSelection, bank As MemoryBank, wordAddress As Integer, wordCount As Short, retries As Short, ByRef antennaPort As Byte) As Boolean
            antennaPort = 0
            If Linked() Then antennaPort = If(Inventory(antennas).FirstOrDefault()?.AntennaId, 0)
            Return mLastError = 0
        End Function

        ''' <summary>Copies the tag buffer into tags, creating the list when Nothing.</summary>
        Public Function GetTagsEpc(flags As MetaDataFlags, ByRef tags As List(Of RFIDTag)) As Boolean
            If Not Linked() Then Return False
            If tags Is Nothing Then tags = New List(Of RFIDTag)
            tags.AddRange(mBuffer)
            Return True
        End Function

        ''' <summary>
        ''' Writes data at wordAddress to every tag the filter matches on the given antennas. EPC bank:
        ''' the EPC starts at word 2 (after CRC and PC) and the new EPC is the old words before the
        ''' address followed by data; the file is updated. Reserved bank: words 0..3 hold the kill and
        ''' access passwords, kept in memory. Fails with ERROR_NO_TAG when no tag matches.
        ''' </summary>
        Public Function ExecuteTagOp(antennas As UInteger, bank As MemoryBank, wordAddress As Integer, filter As SelectFilter, data As UInt16(), timeout_ms As UShort) As Boolean
            Dim lines As List(Of String) = Nothing
            Dim hits = Matching(antennas, filter, lines)
            If hits Is Nothing Then Return False
            Select Case bank
                Case MemoryBank.EPC
                    If Not Result(wordAddress >= 2) Then Return False
                    For Each h In hits
                        Dim epc = h.Tag.EPCWords.Take(wordAddress - 2).Concat(data).Select(Function(w) w.ToString("X4"))
                        lines(h.Line) = String.Join(" ", h.Tag.TID, String.Concat(epc), h.Tag.AntennaId)
                    Next
                    File.WriteAllLines(mFile, lines)
                Case MemoryBank.Reserved
                    If Not Result(wordAddress >= 0 AndAlso wordAddress + data.Length <= 4) Then Return False
                    For Each h In hits
                        If Not mPasswords.ContainsKey(h.Tag.TID) Then mPasswords(h.Tag.TID) = New UInt16(3) {}
                        data.CopyTo(mPasswords(h.Tag.TID), wordAddress)
                    Next
                Case Else
                    ' TID memory is read-only and user memory is not kept.
                    Return Result(False)
            End Select
            Return True
        End Function

        ''' <summary>
        ''' Kills (removes from the file) every tag the filter matches; fails when none does, or when one
        ''' of them has a zero kill password, since a Gen2 tag with a zero kill password cannot be killed.
        ''' </summary>
        Public Function KillTag(antennas As UInteger, filter As SelectFilter) As Boolean
            Dim lines As List(Of String) = Nothing
            Dim hits = Matching(antennas, filter, lines)
            If hits Is Nothing Then Return False
            If Not Result(hits.All(Function(h) mPasswords.ContainsKey(h.Tag.TID) AndAlso mPasswords(h.Tag.TID).Take(2).Any(Function(w) w <> 0))) Then Return False
            For Each h In hits.OrderByDescending(Function(x) x.Line)
                lines.RemoveAt(h.Line)
            Next
            File.WriteAllLines(mFile, lines)
            Return True
        End Function

        ' The tags in the file with their line numbers.
        Private Function Field(lines As List(Of String)) As List(Of (Line As Integer, Tag As RFIDTag))
            Dim tags As New List(Of (Line As Integer, Tag As RFIDTag))
            For i = 0 To lines.Count - 1
                Dim f = lines(i).Split(CType(Nothing, Char()), StringSplitOptions.RemoveEmptyEntries)
                If f.Length >= 3 AndAlso Not f(0).StartsWith("#") Then tags.Add((i, New RFIDTag(f(0), f(1), CByte(f(2)))))
            Next
            Return tags
        End Function

        Private Shared Function OnPort(port As Integer, selection As Integer) As Boolean
            Return selection = AntennaSelection.IANT_ALL OrElse port = selection
        End Function

        ' Reads the file's tags on the selected ports and adds the new ones to the buffer.
        Private Function Inventory(selection As Integer) As List(Of RFIDTag)
            Dim seen = Field(File.ReadAllLines(mFile).ToList()).Select(Function(t) t.Tag).Where(Function(t) OnPort(t.AntennaId, selection)).ToList()
            Dim key As Func(Of RFIDTag, String) = Function(t) t.ToString() & If(mUniqueByAntenna, "@" & t.AntennaId, "")
            For Each t In seen
                If Not mBuffer.Any(Function(b) key(b) = key(t)) Then mBuffer.Add(t)
            Next
            Return seen
        End Function

        ' The matching tags with the file's lines, or Nothing (and the error set) when the link is down or nothing matches.
        Private Function Matching(antennas As UInteger, filter As SelectFilter, ByRef lines As List(Of String)) As List(Of (Line As Integer, Tag As RFIDTag))
            If Not Linked() Then Return Nothing
            lines = File.ReadAllLines(mFile).ToList()
            Dim hits = Field(lines).Where(Function(t) OnPort(t.Tag.AntennaId, antennas) AndAlso (filter Is Nothing OrElse filter.Matches(t.Tag.EPCBytes))).ToList()
            Return If(Result(hits.Count > 0, ERROR_NO_TAG), hits, Nothing)
        End Function
    End Class

End Namespace
