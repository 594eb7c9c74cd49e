' Stores one attendance device's settings: ids, names, serial number, direction, connection and
' device type, network and serial-port details, communication key, last log date, download type,
' time zone, timeout and location. Apart from DownLoadType, every property passes its field
' through unchanged. All settings except the two ids are text, so callers parse ports, baud rates
' and dates themselves.
Namespace Data.Master
Public Class Device

    Private mDeviceId As Integer
    Private mCompanyId As Integer
    Private mDeviceFName As String
    Private mDeviceSName As String
    Private mSerialNumber As String
    Private mDeviceDirection As String
    ''' <summary>
    ''' ConnectionType sits beside both IpAddress and the BaudRate and ComPort pair; this class
    ''' keeps all of them whichever connection is chosen.
    ''' </summary>
    Private mConnectionType As String
    Private mDeviceType As String
    Private mIpAddress As String
    Private mBaudRate As String
    Private mComPort As String
    ''' <summary>
    ''' Exposed through the property CommKey, whose name differs from this field's.
    ''' </summary>
    Private mComKey As String
    ''' <summary>
    ''' Date kept as text; the class does not parse it or update it when logs are read.
    ''' </summary>
    Private mLastLogDate As String
    ''' <summary>
    ''' Read through DownLoadType, which supplies "1" when blank.
    ''' </summary>
    Private mDownLoadType As String
    Private mTimeZone As String
    Private mTimeOut As String
    Private mDeviceLocation As String

    Public Property DeviceId() As Integer
        Get
            Return mDeviceId
        End Get
        Set(ByVal Value As Integer)
            mDeviceId = Value
        End Set
    End Property
    Public Property CompanyId() As Integer
        Get
            Return mCompanyId
        End Get
        Set(ByVal Value As Integer)
            mCompanyId = Value
        End Set
    End Property

    Public Property DeviceFName() As String
        Get
            Return mDeviceFName
        End Get
        Set(ByVal Value As String)
            mDeviceFName = Value
        End Set
    End Property
    Public Property TimeZone() As String
        Get
            Return mTimeZone
        End Get
        Set(ByVal Value As String)
            mTimeZone = Value
        End Set
    End Property
    Public Property TimeOut() As String
        Get
            Return mTimeOut
        End Get
        Set(ByVal Value As String)
            mTimeOut = Value
        End Set
    End Property


    Public Property DeviceSName() As String
        Get
            Return mDeviceSName
        End Get
        Set(ByVal Value As String)
            mDeviceSName = Value
        End Set
    End Property

    Public Property DeviceType() As String
        Get
            Return mDeviceType
        End Get
        Set(ByVal Value As String)
            mDeviceType = Value
        End Set
    End Property

    ''' <summary>
    ''' An unset or "" field gets the Integer 1, which VB stores as "1", and that default is kept
    ''' for later reads. Example: a value never set reads "1", a value set to "2" reads "2", and " "
    ''' is returned as it is because there is no Trim.
    ''' </summary>
    Public Property DownLoadType() As String
        Get
            If mDownLoadType = "" Then
                mDownLoadType = 1
            End If
            Return mDownLoadType
        End Get
        Set(ByVal Value As String)
            mDownLoadType = Value
        End Set
    End Property
    Public Property SerialNumber() As String
        Get
            Return mSerialNumber
        End Get
        Set(ByVal Value As String)
            mSerialNumber = Value
        End Set
    End Property
    Public Property DeviceDirection() As String
        Get
            Return mDeviceDirection
        End Get
        Set(ByVal Value As String)
            mDeviceDirection = Value
        End Set
    End Property
    Public Property ConnectionType() As String
        Get
            Return mConnectionType
        End Get
        Set(ByVal Value As String)
            mConnectionType = Value
        End Set
    End Property
    Public Property IpAddress() As String
        Get
            Return mIpAddress
        End Get
        Set(ByVal Value As String)
            mIpAddress = Value
        End Set
    End Property
    Public Property BaudRate() As String
        Get
            Return mBaudRate
        End Get
        Set(ByVal Value As String)
            mBaudRate = Value
        End Set
    End Property
    Public Property ComPort() As String
        Get
            Return mComPort
        End Get
        Set(ByVal Value As String)
            mComPort = Value
        End Set
    End Property
    Public Property CommKey() As String
        Get
            Return mComKey
        End Get
        Set(ByVal Value As String)
            mComKey = Value
        End Set
    End Property
    Public Property LastLogDate() As String
        Get
            Return mLastLogDate
        End Get
        Set(ByVal Value As String)
            mLastLogDate = Value
        End Set
    End Property
    Public Property DeviceLocation() As String
        Get
            Return mDeviceLocation
        End Get
        Set(ByVal Value As String)
            mDeviceLocation = Value
        End Set
    End Property
End Class
End Namespace
