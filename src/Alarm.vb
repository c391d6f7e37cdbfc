''' <summary>
''' Holds the settings of one alarm as public properties, each stored in its own private field with
''' no checks on get or set. The seven-argument constructor fills every field in one call. The empty
''' constructor leaves each field at its default, so the XML loader can assign properties one at a
''' time as it reads them. Range limits on the fade values are applied by that loader, not here.
''' </summary>
Public Class Alarm
    ''' <summary>
    ''' NoRepeat has the value 0 and Continuous the value 1; these integers are what the list file
    ''' stores and what the loader casts back.
    ''' </summary>
    Public Enum RepeatMode
        NoRepeat
        Continuous
    End Enum

    Public Property Music() As String
        Get
            Return MusicValue
        End Get
        Set(ByVal value As String)
            MusicValue = value
        End Set
    End Property
    Private MusicValue As String

    Public Property Time() As DateTime
        Get
            Return TimeValue
        End Get
        Set(ByVal value As DateTime)
            TimeValue = value
        End Set
    End Property
    Private TimeValue As DateTime

    Public Property Message() As String
        Get
            Return MessageValue
        End Get
        Set(ByVal value As String)
            MessageValue = value
        End Set
    End Property
    Private MessageValue As String

    Public Property Icon() As String
        Get
            Return IconValue
        End Get
        Set(ByVal value As String)
            IconValue = value
        End Set
    End Property
    Private IconValue As String

    Public Property Repeat() As RepeatMode
        Get
            Return RepeatModeValue
        End Get
        Set(ByVal value As RepeatMode)
            RepeatModeValue = value
        End Set
    End Property
    Private RepeatModeValue As RepeatMode

    ''' <summary>
    ''' The value is stored as given; the loader keeps it between 10 and 100 and uses 100 when it is
    ''' outside that range.
    ''' </summary>
    Public Property FadeVolume() As Integer
        Get
            Return FadeVolumeValue
        End Get
        Set(ByVal value As Integer)
            FadeVolumeValue = value
        End Set
    End Property
    Private FadeVolumeValue As Integer

    Public Property FadeSeconds() As Integer
        Get
            Return FadeSecondsValue
        End Get
        Set(ByVal value As Integer)
            FadeSecondsValue = value
        End Set
    End Property
    Private FadeSecondsValue As Integer

    ''' <summary>
    ''' The strings stay Nothing, Time is DateTime.MinValue, Repeat is NoRepeat and both fade values
    ''' are 0 until they are set.
    ''' </summary>
    Public Sub New()

    End Sub
    Public Sub New(ByVal Music_Path As String, _
                   ByVal Alert_Time As DateTime, _
                   ByVal Message_String As String, _
                   ByVal Icon_Path As String, _
                   ByVal Repeat_Mode As RepeatMode, _
                   ByVal Fade_Volume As Integer, _
                   ByVal Fade_Seconds As Integer)
        MusicValue = Music_Path
        TimeValue = Alert_Time
        MessageValue = Message_String
        IconValue = Icon_Path
        RepeatModeValue = Repeat_Mode
        FadeVolumeValue = Fade_Volume
        FadeSecondsValue = Fade_Seconds
    End Sub

End Class
