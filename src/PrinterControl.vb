Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports RenleTro.Logger
Imports RenleTro.Utility

''' <summary>
''' Public methods only enqueue CtrlEvents. The printer link, every label sent and every event
''' raised belong to the ThreadManager thread running ThreadMain. The printer is reached over TCP
''' at the "host:port" address that ComPort names, as networked label printers are.
''' </summary>
Public Class PrinterControl
    Inherits RenleTro.Threading.ThreadManager

    Protected mConfig As ZebraConfig
    Protected mComPort As String
    Protected mClient As TcpClient
    Protected mReader As StreamReader
    Protected mEventQueue As BlockingQueue(Of CtrlEvent)
    Protected mCurrentState As CtrlState
    ''' <summary>True from Create or Connect until Disconnect: the thread keeps the link up.</summary>
    Protected mIsOpen As Boolean = True
    Protected mDisconnected As AutoResetEvent

    Public Delegate Sub ConnectionStatusChangedDelegate(ByVal sender As PrinterControl, ByVal Connected As Boolean)
    Public Delegate Sub LabelPrintedDelegate(ByVal sender As PrinterControl, ByVal Success As Boolean, ByVal Information As String)
    Public Delegate Sub PrintQueueEmptyDelegate(ByVal sender As PrinterControl)
    Public Delegate Sub StatusChangeDelegate(ByVal sender As PrinterControl, ByVal NewState As CtrlState)

    ''' <summary>
    ''' Every event is raised on the controller thread; Windows Forms handlers must marshal to the
    ''' UI thread.
    ''' </summary>
    Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate
    Public Event LabelPrinted As LabelPrintedDelegate
    Public Event PrintQueueEmpty As PrintQueueEmptyDelegate
    Public Event StatusChange As StatusChangeDelegate

    Public Enum CtrlEventId
        Disconnect
        PrintLabel
    End Enum

    Public Enum CtrlState
        Idle
        Connecting
        Printing
        Stopped
        Faulted
    End Enum

    Public Class CtrlEvent
        Public EventId As CtrlEventId
        Public Data As String
        Public Sub New(ByVal EventId As CtrlEventId, ByVal Data As String)
            Me.EventId = EventId
            Me.Data = Data
        End Sub
    End Class

    Public Shared Function Create(ByVal Config As ZebraConfig) As PrinterControl
        Return New PrinterControl(Config)
    End Function

    Protected Sub New(ByVal Config As ZebraConfig)
        mConfig = Config
        mComPort = App.Configuration.PrinterName
        mEventQueue = New BlockingQueue(Of CtrlEvent)()
        mDisconnected = New AutoResetEvent(False)
    End Sub

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Printer Controller Thread"
        End Get
    End Property

    ''' <summary>
    ''' The printer's "host:port"; it takes effect at the next connect.
    ''' </summary>
    Public Property ComPort As String
        Get
            Return mComPort
        End Get
        Set(value As String)
            mComPort = value
        End Set
    End Property

    Public ReadOnly Property IsOpen As Boolean
        Get
            Dim client As TcpClient = mClient
            Return client IsNot Nothing AndAlso client.Connected
        End Get
    End Property

    Public Sub Connect()
        mIsOpen = True
    End Sub

    ''' <summary>
    ''' Closes the link; waits up to Timeout_ms for the controller thread to have closed it.
    ''' </summary>
    Public Function Disconnect(ByVal Timeout_ms As Integer) As Boolean
        mIsOpen = False
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.Disconnect, Nothing))
        Return mDisconnected.WaitOne(Timeout_ms, True)
    End Function

    Public Sub SendString(ByVal Label As String)
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.PrintLabel, Label))
    End Sub

    Protected Overrides Sub ThreadMain()
        Dim WaitForThreads() As WaitHandle = {ThreadExitEvent, mEventQueue.WaitHandle}
        Do
            Try
                If mIsOpen AndAlso Not IsOpen Then ConnectInit()
                Select Case WaitHandle.WaitAny(WaitForThreads, mConfig.WakeupInterval_ms, True)
                    Case 0
                        Exit Do
                    Case 1
                        Do While Not mEventQueue.IsEmpty
                            ProcessEvent(mEventQueue.Dequeue())
                        Loop
                        RaiseEvent PrintQueueEmpty(Me)
                    Case WaitHandle.WaitTimeout
                        ' A printer that closed the link shows as readable with nothing to read.
                        If IsOpen AndAlso mClient.Client.Poll(0, SelectMode.SelectRead) AndAlso mClient.Available = 0 Then CloseLink()
                End Select
            Catch ex As Exception
                SetState(CtrlState.Faulted)
                LogMessage(LogLevel.WARNING, " : ThreadMain " & "Exception - {0}", ex.Message)
            End Try
        Loop
        CloseLink()
        SetState(CtrlState.Stopped)
    End Sub

    Private Sub ProcessEvent(ByVal CtrlEvent As CtrlEvent)
        Select Case CtrlEvent.EventId
            Case CtrlEventId.Disconnect
                ' After a Connect that came in the meantime, the next pass reconnects, at the
                ' address set by then.
                CloseLink()
                mDisconnected.Set()
            Case CtrlEventId.PrintLabel
                If Not IsOpen Then ConnectInit()
                If Not IsOpen Then
                    RaiseEvent LabelPrinted(Me, False, "Printer not connected at " & mComPort)
                    Return
                End If
                SetState(CtrlState.Printing)
                Try
                    Dim data() As Byte = Text.Encoding.ASCII.GetBytes(CtrlEvent.Data)
                    mClient.GetStream().Write(data, 0, data.Length)
                    ' Only a label that asks for host verification (^HV) is answered.
                    Dim answer As String = If(CtrlEvent.Data.Contains("^HV"), mReader.ReadLine(), "")
                    If answer Is Nothing Then Throw New IOException("The printer closed the link")
                    SetState(CtrlState.Idle)
                    RaiseEvent LabelPrinted(Me, True, answer)
                Catch ex As IOException
                    CloseLink()
                    SetState(CtrlState.Faulted)
                    RaiseEvent LabelPrinted(Me, False, ex.Message)
                End Try
        End Select
    End Sub

    Private Sub ConnectInit()
        SetState(CtrlState.Connecting)
        Dim address() As String = mComPort.Split(":"c)
        Dim client As New TcpClient()
        Try
            client.Connect(address(0), Integer.Parse(address(1)))
            client.ReceiveTimeout = mConfig.AnswerTimeout_ms
            mReader = New StreamReader(client.GetStream(), Text.Encoding.ASCII)
            mClient = client
            SetState(CtrlState.Idle)
        Catch ex As Exception
            client.Close()
            SetState(CtrlState.Faulted)
        End Try
        RaiseEvent ConnectionStatusChanged(Me, IsOpen)
    End Sub

    Private Sub CloseLink()
        If mClient Is Nothing Then Return
        mClient.Close()
        mClient = Nothing
        RaiseEvent ConnectionStatusChanged(Me, False)
    End Sub

    ''' <summary>
    ''' StatusChange is raised only on an actual change.
    ''' </summary>
    Protected Sub SetState(ByVal NewState As CtrlState)
        If (mCurrentState <> NewState) Then
            RaiseEvent StatusChange(Me, NewState)
        End If
        mCurrentState = NewState
    End Sub

End Class
