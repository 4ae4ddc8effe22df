' Stand-in for the RenleTro utility library: a blocking queue, a hex-string test and the database-null fix-up.
Namespace RenleTro.Utility

    ''' <summary>Thread-safe FIFO queue whose WaitHandle is signalled while it holds items.</summary>
    Public Class BlockingQueue(Of T)

        Private ReadOnly _items As New Queue(Of T)
        Private ReadOnly _hasItems As New ManualResetEvent(False)

        ''' <summary>Signalled while the queue is not empty.</summary>
        Public ReadOnly Property WaitHandle As Global.System.Threading.WaitHandle
            Get
                Return _hasItems
            End Get
        End Property

        Public Sub Enqueue(item As T)
            SyncLock _items
                _items.Enqueue(item)
                _hasItems.Set()
            End SyncLock
        End Sub

        ''' <summary>Removes the oldest item, waiting until there is one.</summary>
        Public Function Dequeue() As T
            Do
                _hasItems.WaitOne()
                SyncLock _items
                    ' Another consumer may have taken the item between the wait and the lock.
                    If _items.Count > 0 Then
                        Dim item = _items.Dequeue()
                        If _items.Count = 0 Then _hasItems.Reset()
                        Return item
                    End If
                End SyncLock
            Loop
        End Function

        Public ReadOnly Property Count As Integer
            Get
                SyncLock _items
                    Return _items.Count
                End SyncLock
            End Get
        End Property

        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return Count = 0
            End Get
        End Property

    End Class

    Public NotInheritable Class NAStringFunctions
        ''' <summary>True when s is non-empty and holds only hex digits.</summary>
        Public Shared Function IsHexString(s As String) As Boolean
            Return Not String.IsNullOrEmpty(s) AndAlso s.All(AddressOf Uri.IsHexDigit)
        End Function
    End Class

End Namespace

Namespace RenleTro.MiscObjs

    Public NotInheritable Class NAFunctions
        ''' <summary>Nothing for a database null (DBNull), otherwise the value unchanged.</summary>
        Public Shared Function NAFix(Of T)(value As T) As T
            Return If(Convert.IsDBNull(value), Nothing, value)
        End Function
    End Class

End Namespace
