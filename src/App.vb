''' <summary>
''' The program's settings and its one logger, reachable from every form and control.
''' </summary>
Friend Module App

    ''' <summary>
    ''' Set by frmMain when it loads; every logging call of the program ends here.
    ''' </summary>
    Public Property Logger As Logger

    Public ReadOnly Property Configuration As My.MySettings
        Get
            Return My.Settings
        End Get
    End Property

    Public Sub Log(ByVal level As Logger.LogLevel, ByVal format As String, ParamArray args() As Object)
        Logger.Log(level, format, args)
    End Sub

    ''' <summary>
    ''' The logger itself, for callers that add entries to it directly.
    ''' </summary>
    Public Function Log() As Logger
        Return Logger
    End Function

    Public Sub LogException(ByVal level As Logger.LogLevel, ByVal format As String, ParamArray args() As Object)
        Logger.Log(level, format, args)
    End Sub

End Module
