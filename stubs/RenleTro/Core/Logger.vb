' Stand-in for the RenleTro logging library: a level-filtered logger that appends time-stamped lines to a log file.
Namespace RenleTro

    ''' <summary>Appends log lines to a file, keeping only the levels in its filter. The last one created is the current logger.</summary>
    Public Class Logger

        ''' <summary>Log levels; each is its own bit so a filter can combine them.</summary>
        <Flags> Public Enum LogLevel
            None = 0
            Trace = 1
            Debug = 2
            Info = 4
            Warning = 8
            [Error] = 16
            Fatal = 32
            All = 63
        End Enum

        ' One lock for every logger, since several loggers may share a file.
        Private Shared ReadOnly _lock As New Object()
        Private Shared _current As Logger
        Private _filter As LogLevel
        Private ReadOnly _writer As StreamWriter

        ''' <summary>Opens (appends to) the log file and makes this the current logger.</summary>
        Public Sub New(levelFilter As LogLevel, Optional filePath As String = Nothing)
            _filter = levelFilter
            If filePath Is Nothing Then
                Dim entry = Reflection.Assembly.GetEntryAssembly()
                Dim fileName = If(entry Is Nothing, "RenleTro", entry.GetName().Name) & ".log"
                filePath = Path.Combine(Environment.CurrentDirectory, fileName)
                If entry IsNot Nothing Then
                    Try
                        _writer = Open(Path.Combine(Path.GetDirectoryName(entry.Location), fileName))
                    Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                        ' The program folder is not writable: fall back to the current folder.
                    End Try
                End If
            End If
            If _writer Is Nothing Then _writer = Open(filePath)
            Me.FilePath = CType(_writer.BaseStream, FileStream).Name
            SyncLock _lock
                _current = Me
            End SyncLock
        End Sub

        Private Shared Function Open(filePath As String) As StreamWriter
            ' Shared write access lets a later logger append to the same file.
            Return New StreamWriter(New FileStream(filePath, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)) With {.AutoFlush = True}
        End Function

        ''' <summary>Full path of the log file.</summary>
        Public ReadOnly Property FilePath As String

        ''' <summary>Writes to the current logger; does nothing before a logger was created.</summary>
        Public Shared Sub Log(level As LogLevel, format As String, ParamArray args() As Object)
            Dim current = _current
            If current IsNot Nothing Then current.AddLogEntry(level, format, args)
        End Sub

        ''' <summary>Writes "yyyy-MM-dd HH:mm:ss.fff [Level] text" when the level passes the filter. Text is only formatted when args were given.</summary>
        Public Sub AddLogEntry(level As LogLevel, text As String, ParamArray args() As Object)
            If (level And _filter) = 0 Then Return
            ' Text such as ZPL holds literal braces, so it is only formatted when there are args.
            If args IsNot Nothing AndAlso args.Length > 0 Then text = String.Format(text, args)
            SyncLock _lock
                _writer.WriteLine("{0:yyyy-MM-dd HH:mm:ss.fff} [{1}] {2}", DateTime.Now, level, text)
            End SyncLock
        End Sub

        ''' <summary>Sets the level filter of the current logger.</summary>
        Public Shared Sub SetLevel(filter As LogLevel)
            Dim current = _current
            If current IsNot Nothing Then current._filter = filter
        End Sub

        ''' <summary>The filter holding the given level and every more severe one.</summary>
        Public Shared Function GetLevelFilter(level As LogLevel) As LogLevel
            Return LogLevel.All And Not (level - 1)
        End Function

    End Class

End Namespace
