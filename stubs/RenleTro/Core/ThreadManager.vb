' Stand-in for the RenleTro threading library: a base class that runs ThreadMain on its own worker thread.
Namespace RenleTro.Threading

    ''' <summary>Runs ThreadMain on a background thread; Stop sets ThreadExitEvent and waits for the thread to end.</summary>
    Public MustInherit Class ThreadManager

        ''' <summary>Set by Stop; ThreadMain polls it or waits on it to know when to return.</summary>
        Protected ReadOnly ThreadExitEvent As New ManualResetEvent(False)
        Private _thread As Thread

        ''' <summary>Thread name, also used as the log prefix.</summary>
        Public Overridable ReadOnly Property Name As String
            Get
                Return Me.GetType().Name
            End Get
        End Property

        ''' <summary>The worker body; it should return once ThreadExitEvent is set.</summary>
        Protected MustOverride Sub ThreadMain()

        ''' <summary>Starts the worker thread.</summary>
        Public Sub Start()
            ThreadExitEvent.Reset()
            _thread = New Thread(AddressOf Run) With {.IsBackground = True, .Name = Name}
            _thread.Start()
        End Sub

        Private Sub Run()
            Try
                ThreadMain()
            Catch ex As Exception
                ' An escaping exception would end the process; it is logged instead.
                LogMessage(Logger.LogLevel.Fatal, " : ThreadMain exception - {0}", ex)
            End Try
        End Sub

        ''' <summary>Asks the thread to exit and waits for it; True when it ended (or never ran).</summary>
        Public Function [Stop](Optional timeout_ms As Integer = 5000) As Boolean
            ThreadExitEvent.Set()
            Return _thread Is Nothing OrElse _thread.Join(timeout_ms)
        End Function

        ''' <summary>True while the worker thread is alive.</summary>
        Public ReadOnly Property IsRunning As Boolean
            Get
                Return _thread IsNot Nothing AndAlso _thread.IsAlive
            End Get
        End Property

        ''' <summary>Logs through the current Logger with Name as prefix.</summary>
        Protected Sub LogMessage(level As Logger.LogLevel, format As String, ParamArray args() As Object)
            Logger.Log(level, Name & format, args)
        End Sub

    End Class

End Namespace
