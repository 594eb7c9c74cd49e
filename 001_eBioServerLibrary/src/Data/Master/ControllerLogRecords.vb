' Holds one event row from a controller's log. It records the device and door, the card, user and
' employee codes, how the person was verified, the event and in/out state, and when the event
' happened and was downloaded. Every property maps to one field with no conversion. Both
' timestamps are text, so ordering or date arithmetic needs parsing by the caller.
Namespace Data.Master
Public Class ControllerLogRecords
    Private m_DeviceName As String
    ''' <summary>
    ''' CardNo, UserId and EmployeeCode are independent strings; none is looked up or filled in from
    ''' another here.
    ''' </summary>
    Private m_CardNo As String
    Private m_UserId As String
    Private m_VerifyType As String
    Private m_DoorNo As Integer
    ''' <summary>
    ''' EventType and Events are separate fields, each returned exactly as set.
    ''' </summary>
    Private m_EventType As String
    Private m_InOutState As String
    ''' <summary>
    ''' Timestamps are Strings, so comparing two of them compares text, not times.
    ''' </summary>
    Private m_LogDateTime As String
    Private m_DownloadDateTime As String
    ''' <summary>
    ''' ControllerLogId and ControllerId default to 0 until assigned.
    ''' </summary>
    Private m_ControllerLogId As Integer
    Private m_ControllerId As Integer
    ''' <summary>
    ''' Integer row number, 0 unless the caller sets it; the class never assigns it.
    ''' </summary>
    Private m_RowNumber1 As Integer
    Private m_EmployeeCode As String
    Private m_Events As String

    Public Property Events() As String
        Get

            Return Me.m_Events
        End Get
        Set(ByVal value As String)

            Me.m_Events = value
        End Set
    End Property

    Public Property EmployeeCode() As String
        Get

            Return Me.m_EmployeeCode
        End Get
        Set(ByVal value As String)

            Me.m_EmployeeCode = value
        End Set
    End Property

    Public Property RowNumber1() As Integer
        Get

            Return Me.m_RowNumber1
        End Get
        Set(ByVal value As Integer)

            Me.m_RowNumber1 = value
        End Set
    End Property
    Public Property ControllerId() As Integer
        Get

            Return Me.m_ControllerId
        End Get
        Set(ByVal value As Integer)

            Me.m_ControllerId = value
        End Set
    End Property
    Public Property ControllerLogId() As Integer
        Get

            Return Me.m_ControllerLogId
        End Get
        Set(ByVal value As Integer)

            Me.m_ControllerLogId = value
        End Set
    End Property

    Public Property DownloadDateTime() As String
        Get

            Return Me.m_DownloadDateTime
        End Get
        Set(ByVal value As String)

            Me.m_DownloadDateTime = value
        End Set
    End Property


    Public Property DeviceName() As String

        Get

            Return Me.m_DeviceName
        End Get
        Set(ByVal value As String)

            Me.m_DeviceName = value
        End Set
    End Property

    Public Property DoorNo() As Integer

        Get

            Return Me.m_DoorNo
        End Get
        Set(ByVal value As Integer)

            Me.m_DoorNo = value
        End Set
    End Property

    Public Property CardNo() As String

        Get

            Return Me.m_CardNo
        End Get
        Set(ByVal value As String)

            Me.m_CardNo = value
        End Set
    End Property


    Public Property UserId() As String

        Get

            Return Me.m_UserId
        End Get
        Set(ByVal value As String)

            Me.m_UserId = value
        End Set
    End Property

    Public Property VerifyType() As String

        Get

            Return Me.m_VerifyType
        End Get
        Set(ByVal value As String)

            Me.m_VerifyType = value
        End Set
    End Property


    Public Property EventType() As String

        Get

            Return Me.m_EventType
        End Get
        Set(ByVal value As String)

            Me.m_EventType = value
        End Set
    End Property

    Public Property LogDateTime() As String

        Get

            Return Me.m_LogDateTime
        End Get
        Set(ByVal value As String)

            Me.m_LogDateTime = value
        End Set
    End Property


    Public Property InOutState() As String

        Get

            Return Me.m_InOutState
        End Get
        Set(ByVal value As String)

            Me.m_InOutState = value
        End Set
    End Property


End Class
End Namespace
