Namespace My

    ''' <summary>
    ''' The program reads some settings under more than one name; each alias below hands on to the
    ''' one stored setting, so a change made under either name is seen under both.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings

        Public ReadOnly Property Settings As MySettings
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property UserSettings As MySettings
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property IsTicklerMode As Boolean
            Get
                Return Not IsLiveMode
            End Get
        End Property

        Public Property RfidComPort As String
            Get
                Return ReaderPort
            End Get
            Set(value As String)
                ReaderPort = value
            End Set
        End Property

        Public ReadOnly Property RfidReadPower As Double
            Get
                Return Reader
            End Get
        End Property

    End Class
End Namespace
