Imports System.IO
Imports YamlDotNet.Serialization
Imports YamlDotNet.Serialization.NamingConventions

''' <summary>
''' Knows the current shift from the clock and raises OnShiftChange, from its own timer, when the
''' shift is first known and whenever it changes.
''' </summary>
Friend Class ShiftManager

    ''' <summary>
    ''' One shift of the day; a shift whose end is not after its start runs across midnight.
    ''' </summary>
    Public Class Shift
        Public Property Id As Integer
        Public Property Name As String
        Public Property Start As TimeSpan
        Public Property [End] As TimeSpan

        Public Function Covers(ByVal time As TimeSpan) As Boolean
            If [End] > Start Then Return time >= Start AndAlso time < [End]
            Return time >= Start OrElse time < [End]
        End Function
    End Class

    Public Class ShiftsFile
        Public Property Shifts As List(Of Shift)
    End Class

    Public Delegate Sub OnShiftChangeDelegate(ByVal sender As ShiftManager)
    Public Event OnShiftChange As OnShiftChangeDelegate

    Private ReadOnly mShifts As List(Of Shift)
    Private mCurrent As Shift
    Private mRaised As Boolean
    Private ReadOnly mTimer As System.Threading.Timer
    ''' <summary>The clock the shifts are read against.</summary>
    Friend Clock As Func(Of DateTime) = Function() DateTime.Now

    ''' <summary>
    ''' The shifts from the YAML file (id, name, start, end).
    ''' </summary>
    Public Shared Function Create(ByVal yamlPath As String, ByVal isTicklerMode As Boolean, ByVal databasePath As String) As ShiftManager
        Dim deserializer As IDeserializer = New DeserializerBuilder().WithNamingConvention(CamelCaseNamingConvention.Instance).Build()
        Using reader As New StreamReader(yamlPath)
            Return New ShiftManager(deserializer.Deserialize(Of ShiftsFile)(reader).Shifts)
        End Using
    End Function

    ''' <summary>
    ''' Two shifts from the options: the first from start to lunch, the second from lunch to close.
    ''' </summary>
    Public Sub New(ByVal startTime As TimeSpan, ByVal closeTime As TimeSpan, ByVal lunchTime As TimeSpan)
        Me.New(New List(Of Shift) From {
            New Shift With {.Id = 1, .Name = "Morning", .Start = startTime, .End = lunchTime},
            New Shift With {.Id = 2, .Name = "Afternoon", .Start = lunchTime, .End = closeTime}})
    End Sub

    Private Sub New(ByVal shifts As List(Of Shift))
        mShifts = shifts
        mCurrent = ShiftAt(Clock().TimeOfDay)
        mTimer = New System.Threading.Timer(Sub(state) CheckShift(), Nothing, 1000, 1000)
    End Sub

    Public Function ShiftAt(ByVal time As TimeSpan) As Shift
        Return mShifts.FirstOrDefault(Function(s) s.Covers(time))
    End Function

    ''' <summary>
    ''' The timer's tick: raises OnShiftChange the first time and whenever the shift differs.
    ''' </summary>
    Friend Sub CheckShift()
        Dim now As Shift = ShiftAt(Clock().TimeOfDay)
        If mRaised AndAlso now Is mCurrent Then Return
        mCurrent = now
        mRaised = True
        RaiseEvent OnShiftChange(Me)
    End Sub

    ''' <summary>0 between shifts.</summary>
    Public ReadOnly Property ID As Integer
        Get
            Return If(mCurrent Is Nothing, 0, mCurrent.Id)
        End Get
    End Property

    Public ReadOnly Property Name As String
        Get
            Return If(mCurrent Is Nothing, "-", mCurrent.Name)
        End Get
    End Property

    Public ReadOnly Property TagManager As TagManager
        Get
            Return TagManager.Create(Me)
        End Get
    End Property

End Class
