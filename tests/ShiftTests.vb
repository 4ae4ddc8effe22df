''' <summary>
''' Checks a ShiftManager built from a three-shift YAML file whose Night shift runs from 22:00 to
''' 02:00, across midnight. ShiftAt maps a time of day to a shift or to Nothing, and CheckShift, run
''' with an injected Clock, raises OnShiftChange.
''' </summary>
Public Class ShiftTests

    Private Shared Function FromFile() As ShiftManager
        Dim yaml As String = Path.GetTempFileName()
        File.WriteAllText(yaml, "shifts:" & vbLf &
            "  - {id: 1, name: Early, start: ""06:00"", end: ""14:00""}" & vbLf &
            "  - {id: 2, name: Late, start: ""14:00"", end: ""20:00""}" & vbLf &
            "  - {id: 3, name: Night, start: ""22:00"", end: ""02:00""}" & vbLf)
        Dim manager As ShiftManager = ShiftManager.Create(yaml, False, Nothing)
        ' Deleted right after Create, so the tests use only what Create read.
        File.Delete(yaml)
        Return manager
    End Function

    <Fact>
    Public Sub CurrentShiftCoversTheTimeOfDay()
        Dim manager As ShiftManager = FromFile()
        Assert.Equal(1, manager.ShiftAt(New TimeSpan(6, 0, 0)).Id)
        Assert.Equal(2, manager.ShiftAt(New TimeSpan(19, 59, 0)).Id)
        ' Across midnight, on both sides of it.
        Assert.Equal(3, manager.ShiftAt(New TimeSpan(23, 0, 0)).Id)
        Assert.Equal(3, manager.ShiftAt(New TimeSpan(1, 0, 0)).Id)
        ' Between shifts there is none.
        Assert.Null(manager.ShiftAt(New TimeSpan(21, 0, 0)))
        Assert.Null(manager.ShiftAt(New TimeSpan(2, 0, 0)))
    End Sub

    <Fact>
    Public Sub ChangeEventComesWhenTheShiftIsKnownAndWhenItChanges()
        Dim manager As ShiftManager = FromFile()
        Dim seen As New Concurrent.ConcurrentQueue(Of String)
        AddHandler manager.OnShiftChange, Sub(sender) seen.Enqueue(sender.ID & " " & sender.Name)
        manager.Clock = Function() Date.Today.AddHours(13.9)
        manager.CheckShift()
        manager.CheckShift()
        manager.Clock = Function() Date.Today.AddHours(20.5)
        manager.CheckShift()
        ' 13.9 h is 13:54, inside Early; 20.5 h is 20:30, after Late ends, reported as ID 0 named
        ' -. Distinct hides whether the repeated check raised the event again.
        Assert.Equal({"1 Early", "0 -"}, seen.Distinct())
    End Sub

End Class
