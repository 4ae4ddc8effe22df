''' <summary>
''' The program's own log entries: an id, the level it is logged at, and its text.
''' </summary>
Friend Class TrackerIDLists

    ''' <summary>
    ''' The fields are ReadOnly, so an entry is fixed at construction; callers pass its LogLevel and
    ''' LogText on to the logger together.
    ''' </summary>
    Friend Class TrackerEntry
        Public ReadOnly TrackerID As Integer
        Public ReadOnly LogLevel As Logger.LogLevel
        Public ReadOnly LogText As String

        Public Sub New(trackerID As Integer, logLevel As Logger.LogLevel, logText As String)
            Me.TrackerID = trackerID
            Me.LogLevel = logLevel
            Me.LogText = logText
        End Sub
    End Class

    ''' <summary>
    ''' The texts of 100 and 101 carry no placeholders; callers append the template or the sent text
    ''' to them instead.
    ''' </summary>
    Public Shared ReadOnly PrintCommand As New TrackerEntry(100, Logger.LogLevel.Debug, "Label template: ")
    Public Shared ReadOnly ParallelPortOut As New TrackerEntry(101, Logger.LogLevel.Debug, "Sent to the printer: ")
    Public Shared ReadOnly RfidPrintLogsLookupFailure As New TrackerEntry(102, Logger.LogLevel.Warning, "The printer's answer [{0}] holds no RFID print log entry")
    Public Shared ReadOnly VerifyPrintingLog As New TrackerEntry(103, Logger.LogLevel.Info, "RFID print log: {0}")
    ''' <summary>
    ''' Id 200 also serves as the load's failure result: OnLoadItemsDoWork sets it first and
    ''' replaces it with 0 only when the load finishes.
    ''' </summary>
    Public Shared ReadOnly ItemLoadOperation As New TrackerEntry(200, Logger.LogLevel.Info, "Item list load")
    Public Shared ReadOnly ItemLoadExecutedId As New TrackerEntry(201, Logger.LogLevel.Info, "Item list loaded: {0} items in {1} ms")
    Public Shared ReadOnly ItemLoadExecutionFailure As New TrackerEntry(202, Logger.LogLevel.Error, "Item list load failed: {0}")

End Class
