' Drives an M5e RFID reader through MercuryComm from a single controller thread. Public methods
' only set fields or post CtrlEvent requests onto a blocking queue. ThreadMain drains that queue,
' keeps the reader connected while it is open, and runs inventory, encode and kill operations when
' their wait handles are signalled. Results come back as events raised on the controller thread,
' after a round trip through the same queue. A one-shot timer bounds each started operation, and
' Stop...WithWait callers block on AutoResetEvents that the thread sets once it has handled the
' stop.
Imports System.Threading
Imports RenleTro.Logger
Imports RenleTro.RFID.ThingMagic
Imports RenleTro.CabineTRACK.AWC
Imports RenleTro.Utility
Imports RenleTro.FTDI
Imports RenleTro.RFID.EPCglobal

''' <summary>
''' ThreadMain overrides the base class's thread body, and ThreadExitEvent comes from the base
''' class. All reader I/O on mMercuryComm happens on that thread. DetectReader is the exception: it
''' uses its own connection.
''' </summary>
Public Class M5eControl
    Inherits RenleTro.Threading.ThreadManager

    ' Wakeup Intervals in ms
    Private Const MAX_TAG_STRING_INDEX As Integer = 6
    Protected Const MIN_WAKEUP_INTERVAL_MS As Integer = 10000
    Protected Const MAX_WAKEUP_INTERVAL_MS As Integer = 60000
    Protected Const DEFAULT_WAKEUP_INTERVAL_MS As Integer = 60000
    ''' <summary>
    ''' Timeout for each WaitAny in ThreadMain. When it runs out with nothing signalled, the reader
    ''' temperature is read as a liveness check. It starts at 60000 ms.
    ''' </summary>
    Protected mWakeupInterval As Integer
    ''' <summary>
    ''' Created by the first detection and reused for every later reconnect, so it is Nothing until
    ''' ConnectInit has run once. IsConnected treats Nothing as not connected.
    ''' </summary>
    Protected mMercuryComm As MercuryComm
    ''' <summary>
    ''' At most one of mComPort and mSerialNumber is set, because each property setter clears the
    ''' other. ConnectInit tries the serial number (FTDI USB device) first.
    ''' </summary>
    Protected mComPort As String
    Protected mSerialNumber As String
    Protected mAntenna As Antennas
    ''' <summary>
    ''' Filled by GetTemperature on each idle wake-up; only whether that call succeeds is used here.
    ''' </summary>
    Protected mTempDegreesC As Byte

    ''' <summary>
    ''' Kept between MinTxPower_dBm and MaxTxPower_dBm by the TxPower setter. It is sent to the
    ''' reader in hundredths of a dBm.
    ''' </summary>
    Protected mTxPower_dBm As Double
    ''' <summary>
    ''' Written into the tag's reserved bank by ProcessReWriteTag just before KillTag is sent for
    ''' that tag.
    ''' </summary>
    Protected Const KILL_PASSWORD As UInt32 = &HDEADC0DEUI
    ' KILL_PASSWORD as the two words of the reserved bank, high word first.
    Protected Shared ReadOnly KILL_PASSWORD_ARRAY() As UInt16 = {CUShort(KILL_PASSWORD >> 16), CUShort(KILL_PASSWORD And &HFFFFUI)}
    ''' <summary>
    ''' Held between 0 and 5 by the setter.
    ''' </summary>
    Protected mGen2StartingQ As Byte
    ''' <summary>
    ''' Session and target reach the reader only through ApplyHardwareParameters, so a change takes
    ''' effect at the next start or reconnect.
    ''' </summary>
    Protected mGen2Session As C1G2.Session
    Protected mGen2Target As C1G2.Target
    ''' <summary>
    ''' mTagToKill and mWriteTagReq hold the payload of the last kill or write start. ThreadMain
    ''' reads them when mKillTagEvent or mWriteTagEvent fires.
    ''' </summary>
    Protected mTagToKill As String
    Protected mWriteTagReq As WriteTagRequest
    ''' <summary>
    ''' Every request and every internal result passes through this queue and is handled in order by
    ''' ProcessEvent on the controller thread. Its WaitHandle wakes ThreadMain.
    ''' </summary>
    Protected mEventQueue As BlockingQueue(Of CtrlEvent)
    Protected mCurrentState As CtrlState
    ''' <summary>
    ''' False while an inventory, write or kill runs. It becomes True again at the matching stop
    ''' (unless a read is still active), at ProcessTimeout and after a successful connect.
    ''' </summary>
    Protected mIsIdle As Boolean
    ''' <summary>
    ''' True from Create or Connect until Disconnect: the controller thread keeps the reader
    ''' connected, reconnecting whenever the link drops.
    ''' </summary>
    Protected mIsOpen As Boolean
    ''' <summary>
    ''' Set by the Disconnect handler in ProcessEvent, which releases the waiting Disconnect caller.
    ''' </summary>
    Protected mDisconnected As AutoResetEvent

    ''' <summary>
    ''' One-shot timer, armed with mProcessTimeOut_ms at each start and disarmed at each stop. Its
    ''' callback only enqueues ProcessTimeout, so the timeout is handled on the controller thread in
    ''' queue order.
    ''' </summary>
    Protected mProcessTimeOutTimer As System.Threading.Timer
    ''' <summary>
    ''' Written by the calling thread in the Start methods before the start event is queued, and
    ''' read when that event is processed. If several starts are queued, they all use the last value
    ''' written.
    ''' </summary>
    Protected mProcessTimeOut_ms As Integer

    ' Events
    Protected mKillTagEvent As ManualResetEvent
    Protected mRecodeTagEvent As ManualResetEvent
    Protected mFinishRecodeTagEvent As ManualResetEvent
    Protected mWriteTagEvent As ManualResetEvent
    ''' <summary>
    ''' Stays set for the whole of a continuous read, so each WaitAny returns it and another
    ''' inventory round runs. Only ReadTagStop, Disconnect, ProcessTimeout or thread exit reset it.
    ''' The write and kill stops test it to decide whether to resume Gen2AutoInventory.
    ''' </summary>
    Protected mPollReaderEvent As ManualResetEvent

    ''' <summary>
    ''' Each is set by the thread after it handles the matching stop event, releasing a
    ''' Stop...WithWait call. An AutoResetEvent set with no waiter stays signalled, so a later
    ''' WithWait call returns at once on that earlier stop.
    ''' </summary>
    Protected mReadTagStopped As AutoResetEvent
    Protected mWriteTagStopped As AutoResetEvent
    Protected mKillTagStopped As AutoResetEvent

    ''' <summary>
    ''' Pause in ms after a failed detection, and between checks while the reader is closed.
    ''' </summary>
    Protected Const ThreadSleep As Integer = 250

    Public Delegate Sub ConnectionStatusChangedDelegate(ByVal IsConnected As Boolean)
    Public Delegate Sub RFIDTagReadDelegate(ByVal sender As M5eControl, ByVal AWCTag As IAWCTag)
    Public Delegate Sub RFIDTagsReadDelegate(ByVal sender As M5eControl, ByVal TagList As List(Of C1G2.RFIDTag))
    Public Delegate Sub StatusChangeDelegate(ByVal sender As M5eControl, ByVal Status As CtrlState)
    Public Delegate Sub WriteDataResponseDelegate(ByVal sender As M5eControl, ByVal Status As Boolean, ByVal WTR As WriteTagRequest)
    Public Delegate Sub KillTagResponseDelegate(ByVal sender As M5eControl, ByVal TagKilled As UInt16(), ByVal Status As Boolean, ByVal FailedMsg As String)
    Public Delegate Sub RFIDProcessTimeoutDelegate(ByVal sender As M5eControl)
    Public Delegate Sub ReaderInformationChangeDelegate(ByVal sender As M5eControl, ByVal ReaderInfo As RenleTro.RFID.ThingMagic.ReaderInformation)

    ''' <summary>
    ''' Every event here is raised from the controller thread, by ProcessEvent or by routines that
    ''' it and ThreadMain call. Handlers therefore run on that thread and hold up the reader loop
    ''' until they return.
    ''' </summary>
    Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate
    Public Event RFIDTagRead As RFIDTagReadDelegate
    Public Event RFIDTagsRead As RFIDTagsReadDelegate
    Public Event StatusChange As StatusChangeDelegate
    Public Event WriteDataResponse As WriteDataResponseDelegate
    ''' <summary>
    ''' On success it carries the killed tag's EPC words; on failure it carries Nothing and a
    ''' message.
    ''' </summary>
    Public Event KillTagResponse As KillTagResponseDelegate
    Public Event RFIDProcessTimeout As RFIDProcessTimeoutDelegate
    Public Event ReaderInformationChange As ReaderInformationChangeDelegate

    Protected BaudRateList As List(Of Integer)
    Private PreviousTID As String

    Public Const MinTxPower_dBm As Double = 5.0
    Public Const MaxTxPower_dBm As Double = 23.0

#Region "  Enum Definitions  "

    ''' <summary>
    ''' Start, Stop, ReadTag and Disconnect ids come from the public methods. TagWritten,
    ''' TagWriteFailed, TagKilled, TagKillFailed and ProcessTimeout are posted back by the thread or
    ''' its timer, so results are reported in queue order.
    ''' </summary>
    Public Enum CtrlEventId
        ReadTagStart
        ReadTagStop
        ReadTag
        TagRead
        WriteTagStart
        WriteTagStop
        ReWriteTagStart
        ReWriteTagStop
        RecodeTagStart
        RecodeTagStop
        FinishRecodeStart
        FinishRecodeStop
        KillTagStart
        KillTagStop
        TagWritten
        TagWriteFailed
        TagKilled
        TagKillFailed
        ProcessTimeout
        GetReaderStatus
        Disconnect
    End Enum

    ''' <summary>
    ''' Reported through StatusChange. The code here moves through Initializing, Gen2AutoInventory,
    ''' WritingTag, KillingTag, Stopped and Faulted; Idle is only the starting value of
    ''' mCurrentState.
    ''' </summary>
    Public Enum CtrlState
        Idle
        Initializing
        ReadingTag
        WritingTag
        Gen2Inventory
        Gen2AutoInventory
        GetReaderStatus
        Gen2WriteEPC
        KillingTag
        Stopped
        Faulted
    End Enum

    ''' <summary>
    ''' One queued request or result. Data holds the payload each id expects: a UInt16 timeout for
    ''' ReadTag, a WriteTagRequest for write starts and write results, the EPC string for
    ''' KillTagStart, and EPC words or a message for kill results.
    ''' </summary>
    Public Class CtrlEvent
        Public EventId As CtrlEventId
        Public Data As Object
        Public Sub New(ByVal EventId As CtrlEventId)
            Me.New(EventId, Nothing)
        End Sub
        Public Sub New(ByVal EventId As CtrlEventId, ByVal Data As Object)
            Me.EventId = EventId
            Me.Data = RenleTro.MiscObjs.NAFunctions.NAFix(Data)

        End Sub
        ''' <summary>
        ''' Gives the id name, followed by " : " and the payload when there is one.
        ''' </summary>
        Public Overrides Function ToString() As String

            Dim str As String = EventId.ToString
            If (Me.Data IsNot Nothing) Then
                str = String.Concat(str, " : ", Me.Data.ToString)
            End If
            Return str
        End Function

    End Class

    ''' <summary>
    ''' Carries one encode request to the thread and its outcome back in WriteDataResponse. The
    ''' thread fills TagToEncode and the three success flags as it reads, writes and verifies.
    ''' </summary>
    Public Class WriteTagRequest
        Public AntennaId As UInt16
        Public ReWrite As Boolean
        Public TagData As RenleTro.RFID.EPCglobal.TDS.EPCEncoding
        Public TagToEncode As C1G2.RFIDTag
        ''' <summary>
        ''' ReadSuccess means one usable tag was found, WriteSuccess means the tag op ran, and
        ''' Verified means the re-read showed the expected TID and EPC.
        ''' </summary>
        Public ReadSuccess As Boolean = False
        Public WriteSuccess As Boolean = False
        Public Verified As Boolean = False
        Public ErrorMsg As String = ""


        Public Timeout_ms As UInt16
        Public Sub New(ByVal AntennaId As UInt16, ByVal TagData As RenleTro.RFID.EPCglobal.TDS.EPCEncoding, ByVal TagToEncode As C1G2.RFIDTag, ByVal ReWrite As Boolean, ByVal Timeout_ms As UInt16)
            Me.AntennaId = AntennaId
            Me.TagData = RenleTro.MiscObjs.NAFunctions.NAFix(TagData)
            Me.TagToEncode = TagToEncode
            Me.ReWrite = ReWrite
            Me.Timeout_ms = Timeout_ms
        End Sub
        ''' <summary>
        ''' TagToEncode starts as Nothing; StartWriteTagRead sets it to the tag found in the field.
        ''' </summary>
        Public Sub New(ByVal AntennaId As UInt16, ByVal TagData As RenleTro.RFID.EPCglobal.TDS.EPCEncoding, ByVal ReWrite As Boolean, ByVal Timeout_ms As UInt16)
            Me.AntennaId = AntennaId
            Me.TagData = RenleTro.MiscObjs.NAFunctions.NAFix(TagData)
            Me.ReWrite = ReWrite
            Me.Timeout_ms = Timeout_ms
            Me.TagToEncode = Nothing
        End Sub
        ''' <summary>
        ''' Copies only the antenna, data, rewrite flag and timeout. TagToEncode, the result flags
        ''' and ErrorMsg start fresh.
        ''' </summary>
        Public Sub New(ByVal NewValue As WriteTagRequest)
            Me.AntennaId = NewValue.AntennaId
            Me.TagData = RenleTro.MiscObjs.NAFunctions.NAFix(NewValue.TagData)
            Me.ReWrite = NewValue.ReWrite
            Me.Timeout_ms = NewValue.Timeout_ms
        End Sub

        ''' <summary>
        ''' True only when all three stages passed. StartWriteTagRead sets all three at once when
        ''' the tag already holds the requested data, and ProcessWriteTag then skips the write.
        ''' </summary>
        Public ReadOnly Property IsSuccess As Boolean
            Get
                Return (ReadSuccess And WriteSuccess And Verified)
            End Get
        End Property

    End Class

#End Region

#Region "  Property Definitions  "

    Public Property ComPort As String
        Get
            Return mComPort
        End Get
        Set(value As String)
            ' Clearing the serial number makes ConnectInit use this port; the change takes effect
            ' at the next connect attempt.
            mComPort = value
            mSerialNumber = Nothing
        End Set

    End Property

    Public Property SerialNumber As String
        Get
            Return mSerialNumber
        End Get
        Set(value As String)
            ' Clearing the port makes ConnectInit search by this serial number instead.
            mSerialNumber = value
            mComPort = Nothing
        End Set
    End Property

    Public ReadOnly Property IsConnected As Boolean
        Get
            If (mMercuryComm IsNot Nothing) Then
                Return mMercuryComm.IsConnected
            Else
                Return False
            End If

        End Get
    End Property

    Public ReadOnly Property IsIdle As Boolean
        Get
            Return mIsIdle
        End Get
    End Property

    Public Property TxPower As Double
        Get
            Return mTxPower_dBm
        End Get
        Set(value As Double)
            ' Clamps rather than rejects, so 30.0 becomes 23.0 and 2.0 becomes 5.0. The value
            ' reaches the reader only when ApplyHardwareParameters next runs.
            If (value < MinTxPower_dBm) Then
                value = MinTxPower_dBm
            ElseIf (value > MaxTxPower_dBm) Then
                value = MaxTxPower_dBm
            End If
            mTxPower_dBm = value
        End Set
    End Property

    Public Property Antenna As Antennas
        Get
            Return (mAntenna)
        End Get
        Set(value As Antennas)
            ' Used as both ends of the antenna search list in ApplyHardwareParameters.
            mAntenna = value
        End Set
    End Property

    Public Property Gen2Session As RenleTro.RFID.ThingMagic.C1G2.Session
        Get
            Return mGen2Session
        End Get
        Set(value As RenleTro.RFID.ThingMagic.C1G2.Session)
            mGen2Session = value
        End Set
    End Property

    Public Property Gen2Target As RenleTro.RFID.ThingMagic.C1G2.Target
        Get
            Return mGen2Target
        End Get
        Set(value As RenleTro.RFID.ThingMagic.C1G2.Target)
            mGen2Target = value
        End Set
    End Property

    Public Property Gen2StartingQ As Byte
        Get
            Return mGen2StartingQ
        End Get
        Set(value As Byte)
            ' A Byte is never negative, so only values above 5 are dropped, and the previous Q
            ' stays.
            If ((value >= 0) AndAlso (value <= 5)) Then
                mGen2StartingQ = value
            Else
                ' Probably do not want to flag an error here
            End If
        End Set

    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "M5e Controller Thread"
        End Get
    End Property

    ''' <summary>
    ''' Lets the same tag be encoded again, since StartWriteTagRead refuses a tag whose TID equals
    ''' the last one encoded.
    ''' </summary>
    Public Sub ClearPreviousTID()
        PreviousTID = Nothing
    End Sub
#End Region

#Region "  Public Method Definitions  "

    ''' <summary>
    ''' The only way to build an instance outside subclasses, because New is Protected.
    ''' </summary>
    Public Shared Function Create() As M5eControl
        Return New M5eControl()
    End Function

    ''' <summary>
    ''' With mIsOpen True, the thread starts connecting on its first pass.
    ''' </summary>
    Protected Sub New()
        mEventQueue = New BlockingQueue(Of CtrlEvent)()
        mKillTagEvent = New ManualResetEvent(False)
        mRecodeTagEvent = New ManualResetEvent(False)
        mFinishRecodeTagEvent = New ManualResetEvent(False)
        mWriteTagEvent = New ManualResetEvent(False)
        mPollReaderEvent = New ManualResetEvent(False)
        mReadTagStopped = New AutoResetEvent(False)
        mWriteTagStopped = New AutoResetEvent(False)
        mKillTagStopped = New AutoResetEvent(False)
        mDisconnected = New AutoResetEvent(False)
        ' The timer stays disarmed until a read, write or kill starts.
        mProcessTimeOutTimer = New System.Threading.Timer(AddressOf ProcessTimeoutCallback, Nothing, Timeout.Infinite, Timeout.Infinite)
        ' 115200 first: ConnectInit switches a reader found at any other rate to it.
        BaudRateList = New List(Of Integer) From {115200, 9600, 19200, 38400, 57600, 230400}
        mWakeupInterval = DEFAULT_WAKEUP_INTERVAL_MS
        ' By default power is at the maximum, 23 dBm, and antenna 1 is used.
        mTxPower_dBm = MaxTxPower_dBm
        mAntenna = Antennas.IANT_1
        mIsIdle = True
        mIsOpen = True
    End Sub

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return mIsOpen
        End Get
    End Property

    ''' <summary>
    ''' Only sets the flag. On its next pass the controller thread sees it and runs ConnectInit
    ''' while the reader is not connected.
    ''' </summary>
    Public Sub Connect()
        mIsOpen = True
    End Sub

    ''' <summary>
    ''' Closes the reader; waits up to Timeout_ms for the controller thread to have closed it.
    ''' </summary>
    Public Function Disconnect(ByVal Timeout_ms As Integer) As Boolean
        ' Cleared first, so the thread does not reconnect once the Disconnect event has closed the
        ' link.
        mIsOpen = False
        ' The event is handled only while connected. If the link is already down, the event stays
        ' queued, mDisconnected is not set, and the call returns False after Timeout_ms.
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.Disconnect))
        Return mDisconnected.WaitOne(Timeout_ms, True)
    End Function

    Public Sub ReadTag()
        ' A single inventory round with a 500 ms read timeout.
        ReadTag(500)
    End Sub

    Public Sub ReadTag(ByVal Timeout_ms As UInt16)
        ' One-shot inventory: the thread runs one ProcessReadTag with this timeout and raises
        ' RFIDTagsRead once. It leaves the state, the idle flag and the timer alone.
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ReadTag, Timeout_ms))
    End Sub

    Public Sub StartReadTag(ByVal TimeOut_ms As Integer)
        mProcessTimeOut_ms = TimeOut_ms
        ' Continuous inventory runs until StopReadTag or the process timeout. The timeout is
        ' stored before queuing because the thread reads it when it arms the timer.
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ReadTagStart))
    End Sub

    Public Function StopReadTagWithWait(Optional ByVal Timeout_ms As Integer = 1500) As Boolean

        Dim rVal As Boolean = False
        ' The stop is queued behind any pending events. The result is True only if the thread
        ' processes the stop within Timeout_ms.
        StopReadTag()

        If (mReadTagStopped.WaitOne(Timeout_ms, True)) Then
            rVal = True
        Else
            LogMessage(LogLevel.WARNING, " : StopReadTagWithWait " & "Thread Did not respond - Aborting Request")
        End If

        Return rVal
    End Function

    Public Sub StopReadTag()
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ReadTagStop))

    End Sub

    Public Sub StartWriteTag(ByVal TimeOut_ms As UInt16, ByVal TagData As RenleTro.RFID.EPCglobal.TDS.EPCEncoding)
        ' Always uses antenna 1 with ReWrite False. StartWriteTagRead sets ReWrite True when it
        ' has to change the tag.
        Dim WTR As New WriteTagRequest(CUShort(Antennas.IANT_1), TagData, False, TimeOut_ms)
        mProcessTimeOut_ms = TimeOut_ms
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.WriteTagStart, WTR))
    End Sub

    Public Sub StartReWriteTag(ByVal TimeOut_ms As Integer, ByVal TagData() As UInt16)
        ' The EPC words, such as those of a killed tag, are written to the tag now in the field.
        Dim WTR As New WriteTagRequest(CUShort(Antennas.IANT_1), AWCTag.Decode(String.Concat(TagData.Select(Function(w) w.ToString("X4")))), True, CUShort(TimeOut_ms))
        mProcessTimeOut_ms = TimeOut_ms
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ReWriteTagStart, WTR))
    End Sub
    Public Function StopWriteTagWithWait(Optional ByVal Timeout_ms As Integer = 1500) As Boolean

        Dim rVal As Boolean = False
        StopWriteTag()

        If (mWriteTagStopped.WaitOne(Timeout_ms, True)) Then
            rVal = True
        Else
            LogMessage(LogLevel.WARNING, " : StopReadTagWithWait " & "Thread Did not respond - Aborting Request")
        End If

        Return rVal
    End Function
    Public Sub StopWriteTag()
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.WriteTagStop))
    End Sub

    ''' <summary>
    ''' TagToKill is the EPC hex string of the target tag, which ProcessReWriteTag compares
    ''' case-sensitively with the EPC it reads.
    ''' </summary>
    Public Sub StartKillTag(ByVal TimeOut_ms As Integer, ByVal TagToKill As String)
        mProcessTimeOut_ms = TimeOut_ms
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.KillTagStart, TagToKill))
    End Sub

    Public Function StopKillTagWithWait(Optional ByVal Timeout_ms As Integer = 1500) As Boolean

        Dim rVal As Boolean = False
        StopKillTag()

        If (mKillTagStopped.WaitOne(Timeout_ms, True)) Then
            rVal = True
        Else
            LogMessage(LogLevel.WARNING, " : StopKillTagWithWait " & "Thread Did not respond - Aborting Request")
        End If

        Return rVal
    End Function

    Public Sub StopKillTag()
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.KillTagStop))
    End Sub

    ''' <summary>
    ''' Probes a port with a separate MercuryComm, independent of the controller's connection, using
    ''' Connect without a baud rate. Any exception counts as no reader.
    ''' </summary>
    Public Shared Function DetectReader(ByVal ComPort As String) As Boolean

        Dim rVal As Boolean = False

        Dim ReaderComm As MercuryComm = New MercuryComm

        Try

            ReaderComm.Connect(ComPort)
            rVal = ReaderComm.IsConnected
            ReaderComm.Disconnect()
        Catch ex As Exception
            rVal = False
        End Try

        Return rVal
    End Function

    ''' <summary>
    ''' The bounds are inclusive: 5.0 and 23.0 are valid, 23.5 is not.
    ''' </summary>
    Public Shared Function TxPowerIsValid(ByVal TxPower As Double) As Boolean
        Return ((TxPower >= MinTxPower_dBm) And (TxPower <= MaxTxPower_dBm))
    End Function

#End Region

#Region "  Thread Main Code  "

    Protected Overrides Sub ThreadMain()

        ' The array order fixes the indices tested in the Select Case below. WaitAny returns the
        ' lowest signalled index, so exit and queued events come before the work events, and a
        ' queued stop is handled before another inventory round or kill attempt.
        Dim WaitForThreads() As WaitHandle = {ThreadExitEvent, mEventQueue.WaitHandle, mWriteTagEvent, mRecodeTagEvent, _
                                              mFinishRecodeTagEvent, mKillTagEvent, mPollReaderEvent}
        Dim ThreadExit As Boolean = False
        Dim WaitForThreadsResult As Integer = -1 ' initial value
        Do

            Try
                ' Exit is checked at the top of every pass; a WaitAny that returned 0 just loops
                ' back here.
                If (ThreadExitEvent.WaitOne(0, True)) Then
                    ThreadExit = True
                    mWriteTagEvent.Reset()
                    mPollReaderEvent.Reset()
                Else
                    If Me.IsConnected Then
                        ' The whole queue is drained before waiting. A result and the stop it
                        ' enqueues, such as TagKilled followed by KillTagStop, are therefore both
                        ' handled in one pass.
                        Do While Not mEventQueue.IsEmpty
                            ProcessEvent(mEventQueue.Dequeue())
                        Loop
                        ' After a Disconnect there is nothing to wait for: the next pass reconnects.
                        If Not Me.IsConnected Then Continue Do
                        WaitForThreadsResult = WaitHandle.WaitAny(WaitForThreads, mWakeupInterval, True)
                        Select Case WaitForThreadsResult
                            Case 0
                                ' exit event has been set
                            Case 1
                                ' Event Queue has new message
                            Case 2 ' mWriteTagEvent
                                ' Runs the read, write and verify cycle synchronously. The outcome
                                ' goes through the queue so that WriteDataResponse is raised from
                                ' ProcessEvent.
                                If (ProcessWriteTag(mWriteTagReq)) Then
                                    mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TagWritten, mWriteTagReq))
                                Else
                                    mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TagWriteFailed, mWriteTagReq))
                                End If
                                ' Reset at once so that a single start writes only once.
                                mWriteTagEvent.Reset()

                            ' The kill event is not reset here. The result posted below makes
                            ' ProcessEvent queue KillTagStop, and the next drain resets the event
                            ' before the next WaitAny.
                            Case 5 ' mKillTagEvent
                                Dim ErrorMsg As String = Nothing
                                Dim TagData() As UInt16 = Nothing
                                If (ProcessReWriteTag(mTagToKill, TagData, ErrorMsg)) Then
                                    mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TagKilled, TagData))
                                Else
                                    mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.TagKillFailed, ErrorMsg))
                                End If
                            Case 6 ' mPollReaderEvent
                                ' Repeats on every wake-up while the poll event stays set, giving
                                ' back-to-back inventory rounds.
                                ProcessReadTag()
                            Case WaitHandle.WaitTimeout
                                ' Nothing was signalled for mWakeupInterval. A failed temperature
                                ' read is taken as a lost reader: the link is closed, and the next
                                ' pass reconnects while mIsOpen is True.
                                If Not Me.mMercuryComm.GetTemperature(mTempDegreesC) Then
                                    SetState(CtrlState.Faulted)
                                    ProcessM5e_Thread_UnInit()
                                End If
                        End Select
                    ElseIf mIsOpen Then
                        ' The reader is open but not connected, so detect and configure it. After
                        ' a failed detection ConnectInit pauses ThreadSleep ms before the next
                        ' try.
                        ConnectInit()
                    Else
                        ' A closed reader keeps its queue until it is connected again.
                        ThreadExitEvent.WaitOne(ThreadSleep, True)
                    End If

                End If

            Catch ex As Exception
                ' An exception marks the controller Faulted but keeps the loop running, so the
                ' next pass tries again.
                SetState(CtrlState.Faulted)
                LogMessage(LogLevel.WARNING, " : ThreadMain " & "Exception - {0}", ex.Message)

            End Try

        Loop While (Not ThreadExit)

        ' After exit the reader is closed and Stopped is reported.
        ProcessM5e_Thread_UnInit()
        SetState(CtrlState.Stopped)

    End Sub

    ''' <summary>
    ''' Start events store their payload, push hardware settings, set the work event and arm the
    ''' timeout. Stop events undo this and signal any waiting Stop...WithWait call.
    ''' </summary>
    Private Sub ProcessEvent(ByVal CtrlEvent As CtrlEvent)

        Select Case CtrlEvent.EventId
            Case CtrlEventId.ReadTagStart
                ' Settings go first, so power and antenna changes made since the last start apply
                ' to this inventory.
                ApplyHardwareParameters()
                mPollReaderEvent.Set()
                mIsIdle = False
                SetState(CtrlState.Gen2AutoInventory)
                mProcessTimeOutTimer.Change(mProcessTimeOut_ms, Timeout.Infinite)

            Case CtrlEventId.ReadTag
                ' Data is the UInt16 queued by ReadTag; DirectCast needs exactly that type.
                ProcessReadTag(DirectCast(CtrlEvent.Data, UInt16))

            Case CtrlEventId.ReadTagStop

                mProcessTimeOutTimer.Change(Timeout.Infinite, Timeout.Infinite)
                mPollReaderEvent.Reset()
                SetState(CtrlState.Stopped)
                mIsIdle = True
                mReadTagStopped.Set()

            Case CtrlEventId.WriteTagStart, CtrlEventId.ReWriteTagStart
                ' Stored for ThreadMain, which reads mWriteTagReq when mWriteTagEvent fires.
                mWriteTagReq = CType(CtrlEvent.Data, WriteTagRequest)
                mIsIdle = False
                SetState(CtrlState.WritingTag)
                ApplyHardwareParameters()
                mWriteTagEvent.Set()
                mProcessTimeOutTimer.Change(mProcessTimeOut_ms, Timeout.Infinite)

            Case CtrlEventId.KillTagStart
                mTagToKill = DirectCast(CtrlEvent.Data, String)
                mIsIdle = False
                SetState(CtrlState.KillingTag)
                ApplyHardwareParameters()
                mKillTagEvent.Set()
                mProcessTimeOutTimer.Change(mProcessTimeOut_ms, Timeout.Infinite)

            Case CtrlEventId.TagKilled
                ' Queues KillTagStop, which the same drain handles just after this response is
                ' raised.
                StopKillTag()
                RaiseEvent KillTagResponse(Me, TryCast(CtrlEvent.Data, UInt16()), True, Nothing)

            Case CtrlEventId.TagKillFailed
                StopKillTag()
                RaiseEvent KillTagResponse(Me, Nothing, False, CtrlEvent.Data.ToString)

            Case CtrlEventId.TagWritten
                ' Queues WriteTagStop, which resets the write event and restores the state once
                ' this response has been raised.
                StopWriteTag()
                RaiseEvent WriteDataResponse(Me, True, TryCast(CtrlEvent.Data, WriteTagRequest))

            Case CtrlEventId.TagWriteFailed
                StopWriteTag()
                RaiseEvent WriteDataResponse(Me, False, TryCast(CtrlEvent.Data, WriteTagRequest))

            Case CtrlEventId.WriteTagStop, CtrlEventId.ReWriteTagStop, CtrlEventId.RecodeTagStop _
                , CtrlEventId.FinishRecodeStop
                mProcessTimeOutTimer.Change(Timeout.Infinite, Timeout.Infinite)
                mWriteTagEvent.Reset()
                mRecodeTagEvent.Reset()
                mFinishRecodeTagEvent.Reset()
                ' If a continuous read is still active, the controller returns to inventory and
                ' stays busy; otherwise it becomes idle.
                If Not mPollReaderEvent.WaitOne(0, True) Then
                    mIsIdle = True
                    SetState(CtrlState.Stopped)
                Else
                    SetState(CtrlState.Gen2AutoInventory)
                End If

                mWriteTagStopped.Set()

            Case CtrlEventId.KillTagStop
                mProcessTimeOutTimer.Change(Timeout.Infinite, Timeout.Infinite)
                mKillTagEvent.Reset()
                If Not mPollReaderEvent.WaitOne(0, True) Then
                    mIsIdle = True
                    SetState(CtrlState.Stopped)
                Else
                    SetState(CtrlState.Gen2AutoInventory)
                End If
                mKillTagStopped.Set()

            Case CtrlEventId.Disconnect
                ' After a Connect that came in the meantime, the next pass reconnects, on the port
                ' set by then.
                mProcessTimeOutTimer.Change(Timeout.Infinite, Timeout.Infinite)
                ' Inventory ends with the link. The Disconnect caller is released only after the
                ' reader has been closed.
                mPollReaderEvent.Reset()
                ProcessM5e_Thread_UnInit()
                mDisconnected.Set()

            ' The timer fired before a stop arrived. Work signals are dropped and
            ' RFIDProcessTimeout is raised, but no Stop...WithWait waiter is released here.
            Case CtrlEventId.ProcessTimeout
                mIsIdle = True
                mPollReaderEvent.Reset()
                mWriteTagEvent.Reset()
                mRecodeTagEvent.Reset()
                SetState(CtrlState.Stopped)
                RaiseEvent RFIDProcessTimeout(Me)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' StatusChange fires only on a real change, so a repeated Faulted during retries is reported
    ''' once.
    ''' </summary>
    Protected Sub SetState(ByVal NewState As CtrlState)
        If (Me.mCurrentState <> NewState) Then
            RaiseEvent StatusChange(Me, NewState)
        End If
        mCurrentState = NewState

    End Sub


    Private Sub ConnectInit()
        Dim ComPort As String = Nothing
        Dim Baudrate As Integer = 0

        SetState(CtrlState.Initializing)

        If Not String.IsNullOrEmpty(mSerialNumber) Then
            ComPort = DetectM5eBySerialNumber(Me.mSerialNumber, Baudrate)
        ElseIf Not String.IsNullOrEmpty(mComPort) Then
            ComPort = DetectM5eComPort(Me.mComPort, Baudrate)
        Else
            ' With no target set, this non-empty text makes the check below treat the attempt as a
            ' failed detection on every pass.
            ComPort = "No SerialNumber or ComPort specified"
        End If

        ' Detection returns Nothing on success and a message on failure, so this branch is the
        ' failure path: Faulted, a pause, then a retry on the next pass.
        If Not String.IsNullOrEmpty(ComPort) Then
            SetState(CtrlState.Faulted)
            Thread.Sleep(ThreadSleep)
            Return
        End If

        ' Baudrate is the rate at which detection succeeded, for example 9600. The reader is moved
        ' to 115200 so the next detection finds it on the first rate tried.
        If Baudrate <> 115200 Then
            mMercuryComm.SetBaudRate(115200)
        End If
        ' If setup fails, the link is closed and the next pass detects from scratch.
        If ConnectionSetup() Then
            RaiseEvent ConnectionStatusChanged(True)
            RaiseEvent ReaderInformationChange(Me, Me.mMercuryComm.ReaderInfo)
            mIsIdle = True
        Else
            If mMercuryComm.IsConnected Then
                mMercuryComm.Disconnect()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tries each rate in BaudRateList order on one port and stops at the first that connects;
    ''' Baudrate stays 0 if none does. An existing link is closed first so a reconnect starts clean.
    ''' </summary>
    Private Function DetectM5eComPort(ByVal ComPort As String, ByRef Baudrate As Integer) As String
        If (mMercuryComm Is Nothing) Then
            mMercuryComm = New MercuryComm
        Else
            mMercuryComm.Disconnect()
        End If
        If (Not String.IsNullOrEmpty(ComPort)) Then
            For Each Baud As Integer In BaudRateList
                mMercuryComm.Connect(ComPort, Baud)
                If (mMercuryComm.IsConnected) Then
                    Baudrate = Baud
                    Exit For
                End If
            Next
        End If
        ' Raised on every attempt, failures included.
        RaiseEvent ConnectionStatusChanged(Me.mMercuryComm.IsConnected)

        If (Me.mMercuryComm.IsConnected) Then
            Return Nothing
        Else
            Return "Failed to connect to M5e Reader on comport : "
        End If
    End Function

    ''' <summary>
    ''' Same search over an FTDI USB device chosen by serial number, building a fresh 8N1 connection
    ''' for each baud rate.
    ''' </summary>
    Private Function DetectM5eBySerialNumber(ByVal SerialNumber As String, ByRef Baudrate As Integer) As String
        If (mMercuryComm Is Nothing) Then
            mMercuryComm = New MercuryComm
        Else
            mMercuryComm.Disconnect()
        End If
        If (Not String.IsNullOrEmpty(SerialNumber)) Then
            For Each Baud As Integer In BaudRateList
                Dim FTDIConn As FTDIUSBConnection = New FTDIUSBConnection(SerialNumber, Baud, FTDI.Data_Bits.EIGHT, FTDI.Parity.NONE, FTDI.Stop_Bits.ONE)
                mMercuryComm.Connect(FTDIConn)
                If (mMercuryComm.IsConnected) Then
                    Baudrate = Baud
                    Exit For
                End If
            Next
        End If
        RaiseEvent ConnectionStatusChanged(Me.mMercuryComm.IsConnected)

        If (Me.mMercuryComm.IsConnected) Then
            Return Nothing
        Else
            Return "Failed to connect to M5e Reader on comport : "
        End If
    End Function


    ''' <summary>
    ''' Closes the link if it is open, and always reports disconnected.
    ''' </summary>
    Private Function ProcessM5e_Thread_UnInit() As Integer
        If (Me.mMercuryComm IsNot Nothing) Then
            If mMercuryComm.IsConnected Then
                mMercuryComm.Disconnect()
            End If
        End If
        RaiseEvent ConnectionStatusChanged(False)
        Return (-1)
    End Function


    ''' <summary>
    ''' Each step runs only if the one before succeeded, so the first failure ends setup and returns
    ''' False.
    ''' </summary>
    Private Function ConnectionSetup() As Boolean

        Dim rVal As Boolean = True

        Dim currentRegion As RegionCodes = RegionCodes.NA
        ' The region starts as NA and falls back to NA if the reader does not report it as
        ' supported. It is then given to GetRegion before SetRegion applies it.
        If (Not Me.mMercuryComm.IsRegionSupported(currentRegion)) Then
            currentRegion = RegionCodes.NA
        End If

        Me.mMercuryComm.GetRegion(currentRegion)
        ' Power mode, region and reader configuration are set only here, once per connect.
        rVal = Me.mMercuryComm.SetPowerMode(CUShort(SR_PowerMode.FULL))
        If (rVal) Then
            rVal = Me.mMercuryComm.SetRegion(currentRegion)
        End If

        If (rVal) Then
            rVal = Me.mMercuryComm.SetReaderConfiguration(ReaderConfigCode.UNIQUE_BY_ANTENNA, 0)
        End If

        If (rVal) Then
            rVal = Me.mMercuryComm.SetReaderConfiguration(ReaderConfigCode.TRANSMIT_POWER_SAVE, 1)
        End If

        If (rVal) Then
            rVal = ApplyHardwareParameters()
        End If

        Return rVal
    End Function


    ''' <summary>
    ''' Pushes the user-settable settings at connect and at each read, write or kill start. Power
    ''' goes in hundredths of a dBm, so 23.0 dBm is sent as 2300 for both reading and writing.
    ''' </summary>
    Private Function ApplyHardwareParameters() As Boolean

        Dim rVal As Boolean = True

        rVal = Me.mMercuryComm.SetReadTxPower(CUShort(Me.mTxPower_dBm * 100))
        If (rVal) Then
            rVal = Me.mMercuryComm.SetWriteTxPower(CUShort(Me.mTxPower_dBm * 100))
        End If
        If (rVal) Then
            rVal = Me.mMercuryComm.SetAntennaSearchList(Me.mAntenna, Me.mAntenna)
        End If
        If (rVal) Then
            ' inventoried flag for target
            rVal = Me.mMercuryComm.SetProtocol(ProtocolValue.GEN_2_t _
                                    , &H1, Nothing, CByte(Me.mGen2Session))
        End If
        If (rVal) Then
            ' defaults for number of blocks to read and blockcount
            rVal = Me.mMercuryComm.SetProtocol(ProtocolValue.GEN_2_t _
                              , &H3, &H2, Nothing)
        End If
        If (rVal) Then
            ' defaults for target
            rVal = Me.mMercuryComm.SetProtocol(ProtocolValue.GEN_2_t _
                              , &H4, &H1, CByte(Me.mGen2Target))
        End If
        If (rVal) Then
            ' inventoried flag for Qbounds
            rVal = Me.mMercuryComm.SetProtocol(ProtocolValue.GEN_2_t _
                              , &HC, Nothing, &HC)
        End If

        Return rVal


    End Function

    Private Sub ValidateTxPower(ByRef value As Double)

        If (value < MinTxPower_dBm) Then
            value = MinTxPower_dBm
        ElseIf (value > MaxTxPower_dBm) Then
            value = MaxTxPower_dBm
        End If

    End Sub

    ''' <summary>
    ''' Runs one inventory round of Timeout_ms, clearing the buffer first so only this round's tags
    ''' are fetched. RFIDTagsRead is always raised, with an empty list when no tag answered or an
    ''' error occurred.
    ''' </summary>
    Private Sub ProcessReadTag(Optional ByVal Timeout_ms As UInt16 = 500)

        Dim TagList As List(Of C1G2.RFIDTag) = New List(Of C1G2.RFIDTag)()
        Dim ValidTagReadList As List(Of C1G2.RFIDTag) = New List(Of C1G2.RFIDTag)

        Dim rVal_TagCount As Byte

        Dim rVal As Boolean = True


        Try

            rVal = Me.mMercuryComm.ClearTagBuffer()
            rVal = Me.mMercuryComm.ReadTagsEpc(Timeout_ms, rVal_TagCount)
            If (rVal) Then
                ' A zero count skips the fetch and leaves the list empty.
                If (rVal_TagCount > 0) Then
                    rVal = Me.mMercuryComm.GetTagsEpc(MetaDataFlags.NONE, TagList)
                End If
            Else
                ' A failed read with error code 0 is not treated as a fault.
                If Me.mMercuryComm.GetLastError() <> 0 Then
                    SetState(CtrlState.Faulted)
                End If

            End If
            ' The event does not filter out BrandManagement Tags , Let receiver of event class filter this out
            ValidTagReadList.AddRange(TagList)
        Catch ex As Exception
            LogMessage(LogLevel.WARNING, " : ProcessReadTag " & "Exception - {0}", ex.Message)
            SetState(CtrlState.Faulted)

        End Try

        RaiseEvent RFIDTagsRead(Me, ValidTagReadList)

    End Sub

    ''' <summary>
    ''' Flags and message are cleared so that a reused request reports only this attempt. The read
    ''' step alone finishes the job when the tag already holds the data; otherwise
    ''' StartWriteTagNewTag writes and verifies. The TID of the tag that ends up encoded is stored
    ''' in PreviousTID.
    ''' </summary>
    Private Function ProcessWriteTag(ByRef WTR As WriteTagRequest) As Boolean
        Dim rVal As Boolean = True

        Try
            WTR.ReadSuccess = False
            WTR.WriteSuccess = False
            WTR.Verified = False
            WTR.ErrorMsg = ""

            WTR.ReadSuccess = StartWriteTagRead(WTR)

            If (WTR.ReadSuccess) Then

                If (WTR.IsSuccess) Then
                    Me.PreviousTID = WTR.TagToEncode.TID
                    rVal = True
                ElseIf (StartWriteTagNewTag(WTR)) Then
                    Me.PreviousTID = WTR.TagToEncode.TID
                Else
                    rVal = False
                End If

            Else
                rVal = False
            End If

        Catch ex As Exception
            rVal = False
        End Try

        Return rVal
    End Function


    ''' <summary>
    ''' Checks that the field holds exactly one usable tag and decides what to write. With these
    ''' arguments WriteTagEpc reports an antenna port: 0 means no tag, and ports above 4 are
    ''' refused. The fetched tag is rejected if it is not alone, its data is not hex, or its TID
    ''' equals PreviousTID.
    ''' </summary>
    Private Function StartWriteTagRead(ByRef WTR As WriteTagRequest) As Boolean

        Dim rVal As Boolean = True
        Dim AntennaPort As Byte
        WTR.ReadSuccess = False
        rVal = Me.mMercuryComm.ClearTagBuffer()

        rVal = Me.mMercuryComm.WriteTagEpc(AntennaSelection.IANT_ALL, C1G2.MemoryBank.EPC, &H2, 4S, 8S, AntennaPort)

        If (Not rVal) Then
            WTR.ErrorMsg = "Failed to convert TagToEncode Data to an RFID Tag."
        ElseIf (AntennaPort = 0) Then

            WTR.ErrorMsg = "Failed to convert TagToEncode Data to an RFID Tag. No antenna Port Tags Detected"
            rVal = False
        ElseIf AntennaPort > 4 Then

            WTR.ErrorMsg = "Failed to convert TagToEncode Data to an RFID Tag. Maximum allowed Antenna port = 4"
            rVal = False
        Else
            Dim TagReadList As List(Of C1G2.RFIDTag) = Nothing
            rVal = Me.mMercuryComm.GetTagsEpc(MetaDataFlags.NONE, TagReadList)

            If (Not rVal) Then
                WTR.ErrorMsg = "Failed to Read data from a RFID Tag before attempting a Write."
            ElseIf (TagReadList Is Nothing) OrElse (TagReadList.Count = 0) Then
                WTR.ErrorMsg = "No Tag Detected on RFID Reader for Tag to Rewrite!"
                rVal = False
            ElseIf TagReadList.Count > 1 Then
                WTR.ErrorMsg = "More than 1 Tag Detected on RFID Reader for Tag to be Rewritten!"
                rVal = False
            ElseIf (Not RenleTro.Utility.NAStringFunctions.IsHexString(TagReadList.Item(0).TagData)) Then
                WTR.ErrorMsg = "Tag ID does not match expectation of Tag to be rewritten!"
                rVal = False
            ElseIf (String.Compare(PreviousTID, TagReadList.Item(0).TID, True) = 0) Then
                WTR.ErrorMsg = "Tag TID does not match expectation of Tag to be rewritten!"
                rVal = False
            Else
                ' This tag becomes the write target. StartWriteTagNewTag filters on its EPC and
                ' checks its TID after writing.
                WTR.TagToEncode = TagReadList.Item(0)

                WTR.ReadSuccess = True
                Dim ReadAwcTag As IAWCTag = Nothing

                ReadAwcTag = TryCast(TagReadList.Item(0).EPCData, IAWCTag)
                ' WTR.TagData must implement IAWCTag. Otherwise CType throws InvalidCastException,
                ' which ProcessWriteTag catches as a failed write.
                Dim RequestedAwcTag As IAWCTag = CType(WTR.TagData, RenleTro.CabineTRACK.AWC.IAWCTag)

                If ReadAwcTag IsNot Nothing Then
                    ' The tag is rewritten unless three things hold: its EPC already equals the
                    ' requested one, it carries new-format data, and its process code is
                    ' LastWaxType. When rewriting, the read tag itself, now holding the requested
                    ' EPC and process code ReWrite, becomes the data to write.
                    If (String.Compare(ReadAwcTag.EPCData, RequestedAwcTag.EPCData, True) <> 0) _
                        OrElse (Not ReadAwcTag.IsNewTagData8 OrElse ReadAwcTag.PC_sProcessCode <> ProcessCodes.LastWaxType) Then
                        ReadAwcTag.SetEPCData(RequestedAwcTag.EPCData)
                        ReadAwcTag.PC_sProcessCode = ProcessCodes.ReWrite
                        WTR.ReWrite = True
                        WTR.TagData = CType(ReadAwcTag, RenleTro.RFID.EPCglobal.TDS.EPCEncoding)
                    Else
                        WTR.ErrorMsg = ""
                        WTR.WriteSuccess = True
                        WTR.Verified = True
                        WTR.ReWrite = True
                        WTR.TagData = CType(ReadAwcTag, RenleTro.RFID.EPCglobal.TDS.EPCEncoding)
                        rVal = True
                        Return rVal
                    End If
                End If
                ' When the read EPC is not an IAWCTag, TagData stays as requested and the write
                ' still goes ahead.
                rVal = WTR.ReadSuccess
            End If
        End If

        Return rVal

    End Function


    ''' <summary>
    ''' Writes TagData's EPC words to word address 2 of the EPC bank of the filtered tag, with a 500
    ''' ms limit, then re-reads the field to verify. WriteSuccess is set as soon as the tag op
    ''' succeeds, so only a TID match with a wrong EPC clears it again.
    ''' </summary>
    Private Function StartWriteTagNewTag(ByRef WTR As WriteTagRequest) As Boolean
        Dim rVal As Boolean = True
        Try
            WTR.WriteSuccess = False
            WTR.Verified = False
            WTR.ErrorMsg = ""

            ' The filter is built from the EPC bits of the tag chosen by StartWriteTagRead, which
            ' aims the write at that tag.
            Dim TagFilter As SelectFilter = RenleTro.RFID.ThingMagic.SelectFilter.CreateEpcMatchFilter(SelectContents.EpcExtended, True, False, &H20, 6S, WTR.TagToEncode.EPCBits)
            rVal = Me.mMercuryComm.ExecuteTagOp(CUInt(AntennaSelection.IANT_ALL), C1G2.MemoryBank.EPC, &H2, TagFilter, WTR.TagData.EPCWords, 500)
            If (rVal) Then
                WTR.WriteSuccess = True
                Me.mMercuryComm.ClearTagBuffer()
                Dim AntennaPort As Byte = 0
                rVal = Me.mMercuryComm.WriteTagEpc(AntennaSelection.IANT_ALL, C1G2.MemoryBank.EPC, &H2, 4S, 8S, AntennaPort)

                If (Not rVal) Then
                    WTR.ErrorMsg = "Failed to convert TagToEncode Data to an RFID Tag."
                    Return False
                ElseIf (AntennaPort = 0) Then

                    WTR.ErrorMsg = "Failed to convert TagToEncode Data to an RFID Tag. No antenna Port Tags Detected"
                    Return False
                ElseIf AntennaPort > 4 Then
                    WTR.ErrorMsg = "Failed to convert TagToEncode Data to an RFID Tag. Maximum allowed Antenna port = 4"
                    Return False
                Else
                    Dim TagReadList As List(Of C1G2.RFIDTag) = Nothing
                    rVal = Me.mMercuryComm.GetTagsEpc(MetaDataFlags.NONE, TagReadList)

                    If (Not rVal) Then
                        WTR.ErrorMsg = "Failed to Read data from a RFID Tag before attempting a Write."
                        Return False

                    ElseIf (TagReadList Is Nothing) OrElse (TagReadList.Count = 0) Then
                        WTR.ErrorMsg = "No Tag Detected on RFID Reader for Tag to Rewrite!"
                        Return False

                    ElseIf TagReadList.Count > 1 Then
                        WTR.ErrorMsg = "More than 1 Tag Detected on RFID Reader for Tag to be Rewritten!"
                        Return False

                    Else
                        Dim TagReadRFID As C1G2.RFIDTag = TagReadList.Item(0)

                        ' The same TID means the written tag itself was read back. Its EPC must
                        ' then equal the requested hex string, compared without case.
                        If (String.Compare(TagReadRFID.TID, WTR.TagToEncode.TID, True) = 0) Then
                            If (String.Compare(WTR.TagData.EPCHexString, TagReadRFID.EPCHexString, True) = 0) Then
                                WTR.Verified = True
                                rVal = True

                            Else
                                WTR.ErrorMsg = "Tid of new Tag: the same tag already exists - writing is replacement!"
                                WTR.WriteSuccess = False
                                rVal = False
                            End If

                        Else
                            ' A different TID means another tag answered the verification read.
                            WTR.ErrorMsg = "Tid of new Tag: Already exists"
                            rVal = False
                        End If
                    End If

                End If

            End If

        Catch ex As Exception
            WTR.ErrorMsg = "Exception - "
            rVal = False

        End Try
        Return rVal
    End Function


    ''' <summary>
    ''' Reads the field for 500 ms and needs exactly one tag whose EPC hex equals TagToKill. It
    ''' writes KILL_PASSWORD_ARRAY into the reserved bank at word 0 through an EPC filter, then
    ''' sends KillTag with the same filter. On success ReWriteEpc holds the killed tag's EPC words
    ''' for KillTagResponse, and a caller can pass them to StartReWriteTag.
    ''' </summary>
    Private Function ProcessReWriteTag(ByVal TagToKill As String, ByRef ReWriteEpc() As UInt16, ByRef rMsg As String) As Boolean
        Dim rVal As Boolean = True
        Dim AntennaPort As Byte
        Try
            ReWriteEpc = Nothing
            rMsg = Nothing

            Me.mMercuryComm.ClearTagBuffer()

            rVal = Me.mMercuryComm.ReadTagsEpc(500, AntennaPort)

            If (Not rVal) Then

                rMsg = "Failed to convert TagToEncode Data to an RFID Tag."

            ElseIf (AntennaPort = 0) Then
                ' If rVal is True but AntennaPort is zero, then the format of the tag to encode is not recognized
                ' but is not considered an error detected by the Thing Magic hardware.
                rMsg = "Failed to convert TagToEncode Data to an RFID Tag. No antenna Port Tags Detected"
                rVal = False

            ElseIf AntennaPort > 4 Then
                rMsg = "Failed to convert TagToEncode Data to an RFID Tag. Maximum allowed Antenna port = 4"
                rVal = False

            Else
                Dim TagReadList As List(Of C1G2.RFIDTag) = Nothing
                rVal = Me.mMercuryComm.GetTagsEpc(MetaDataFlags.NONE, TagReadList)
                If (Not rVal) Then
                    rMsg = "Failed to Read data from a RFID Tag before attempting a Write."
                ElseIf (TagReadList Is Nothing) OrElse (TagReadList.Count = 0) Then
                    rMsg = "No Tag Detected on RFID Reader for Tag to Rewrite!"
                    rVal = False
                ElseIf TagReadList.Count > 1 Then
                    rMsg = "More than 1 Tag Detected on RFID Reader for Tag to be Rewritten!"
                    rVal = False
                Else
                    Dim TagFilter As SelectFilter = Nothing

                    Dim TagToValidate As C1G2.RFIDTag = TagReadList.Item(0)
                    ' The comparison is case-sensitive, so the string given to StartKillTag must
                    ' match the letter case of EPCHexString.
                    If String.Compare(TagToValidate.EPCHexString, TagToKill, False) <> 0 Then
                        rMsg = "Tag Ids don not match : "
                        rVal = False
                    Else
                        ' Filters on the first 96 bits of the tag's EPC bytes, starting at bit 0.
                        TagFilter = SelectFilter.CreateEpcMatchFilter(SelectContents.EpcExtended, True, False, 0, 96, TagToValidate.EPCBytes)
                        ' Write the Kill Password to the reserved Memory Bank of the tag
                        If Not Me.mMercuryComm.ExecuteTagOp(CUInt(AntennaSelection.IANT_ALL), C1G2.MemoryBank.Reserved, 0, TagFilter, KILL_PASSWORD_ARRAY, 500) Then
                            ' GetLastError is appended so that KillTagResponse carries the
                            ' reader's error code.
                            rMsg = "Failed to write the Kill Password to the tag - Error : " & Me.mMercuryComm.GetLastError()
                            rVal = False
                        ElseIf Not Me.mMercuryComm.KillTag(CUInt(AntennaSelection.IANT_ALL), TagFilter) Then
                            rMsg = "Failed to kill the tag - Error : " & Me.mMercuryComm.GetLastError()
                            rVal = False
                        Else
                            ReWriteEpc = TagToValidate.EPCWords
                            rVal = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            rMsg = "Exception - {0}"
            rVal = False
        End Try
        Return rVal

    End Function
    ''' <summary>
    ''' Refreshes the reader information and reports it; a failure marks the controller Faulted.
    ''' </summary>
    Private Sub ProcessReaderInfoChange()
        If (Me.mMercuryComm.GetReaderInfo()) Then
            RaiseEvent ReaderInformationChange(Me, Me.mMercuryComm.ReaderInfo)
        Else
            SetState(CtrlState.Faulted)

        End If
    End Sub


    ''' <summary>
    ''' Runs on a timer thread and only enqueues, so the timeout is handled by ProcessEvent in order
    ''' with the other events.
    ''' </summary>
    Private Sub ProcessTimeoutCallback(ByVal o As Object)
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ProcessTimeout))
    End Sub

#End Region


End Class
