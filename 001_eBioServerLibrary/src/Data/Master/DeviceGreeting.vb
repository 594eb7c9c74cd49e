' Describes a greeting for one device: its id, type and content, a start time kept as text, and a
' number of minutes it stays valid.
Namespace Data.Master
Public Class DeviceGreeting


    Private mDeviceGreetingId As Integer
    Private mGreetingType As String
    ''' <summary>
    ''' Start time is a String, so the class cannot check it or compute an end time from it.
    ''' </summary>
    Private mStartTime As String
    ''' <summary>
    ''' Integer minutes, 0 until set; no lower or upper bound is enforced.
    ''' </summary>
    Private mValidMinutes As Integer

    Private mDeviceId As Integer
    Private mContent As String


    Public Property DeviceGreetingId() As Integer
        Get
            Return mDeviceGreetingId
        End Get
        Set(ByVal Value As Integer)
            mDeviceGreetingId = Value
        End Set
    End Property
    Public Property GreetingType() As String
        Get
            Return mGreetingType
        End Get
        Set(ByVal Value As String)
            mGreetingType = Value
        End Set
    End Property
    Public Property StartTime() As String
        Get
            Return mStartTime
        End Get
        Set(ByVal Value As String)
            mStartTime = Value
        End Set
    End Property
    Public Property DeviceId() As Integer
        Get
            Return mDeviceId
        End Get
        Set(ByVal Value As Integer)
            mDeviceId = Value
        End Set
    End Property
    Public Property ValidMinutes() As Integer
        Get
            Return mValidMinutes
        End Get
        Set(ByVal Value As Integer)
            mValidMinutes = Value
        End Set
    End Property
    Public Property Content() As String
        Get
            Return mContent
        End Get
        Set(ByVal Value As String)
            mContent = Value
        End Set
    End Property


End Class
End Namespace
