' Holds the configuration and runtime handle for one access controller. This covers its identity,
' door layout, network or serial connection settings, anti-passback and interlock options, and the
' clock-sync and two-door switch flags. Each property reads or writes only its own field. Related
' values, such as the door text, door count and door id list, or the current and previous names,
' therefore stay in step only if callers update them together. The native device handle is kept
' here between calls, but this class never opens or releases it.
Namespace Data.Master
Public Class Controller

    Private mControllerId As Integer
    Private mControllerName As String
    Private mType As String
    Private mDoors As String
    Private mBuildingLocationId As Integer
    Private mRecordStatus As Integer
    ''' <summary>
    ''' DoorIdList is Nothing until assigned. The getter hands back the same ArrayList object, so a
    ''' caller that adds to it changes this controller's list.
    ''' </summary>
    Private mDoorIdList As ArrayList
    ''' <summary>
    ''' Door count is text, separate from Doors and DoorIdList; none of the three is derived from
    ''' the others.
    ''' </summary>
    Private mDoorCount As String
    ''' <summary>
    ''' IP address and port are stored alongside BaudRate and SerialPortNo; the class keeps both
    ''' sets whichever connection is used.
    ''' </summary>
    Private mIPAddress As String
    Private mIPPortNo As String
    ''' <summary>
    ''' AntiPassBack is an Integer, while its extra settings are free text in
    ''' AntiPassBackSettingsInfo.
    ''' </summary>
    Private mAntiPassBack As Integer
    Private mAntiPassBackSettingsInfo As String
    Private mBaudRate As String
    Private mSerialPortNo As String
    Private mIsTCTIP As Boolean
    Private mAutoSynchronizeDeviceTime As Boolean
    Private mSwitchTwoDoorTwoWay As Boolean
    ''' <summary>
    ''' Native handle, IntPtr.Zero until a caller stores one; the class never opens, checks or frees
    ''' it.
    ''' </summary>
    Private mdevhandle As IntPtr
    ''' <summary>
    ''' Not updated when ControllerName changes. Callers that rename a controller must set it
    ''' themselves if they need the old name.
    ''' </summary>
    Private mPreviousControllerName As String
    ''' <summary>
    ''' Integer option read through InterLock; 0 until set.
    ''' </summary>
    Private mInterLock As Integer

    Public Property InterLock() As Integer
        Get
            Return mInterLock
        End Get
        Set(ByVal Value As Integer)
            mInterLock = Value
        End Set
    End Property
    Public Property PreviousControllerName() As String
        Get
            Return mPreviousControllerName
        End Get
        Set(ByVal Value As String)
            mPreviousControllerName = Value
        End Set
    End Property
    Public Property devhandle() As IntPtr

        Get
            Return mdevhandle
        End Get
        Set(ByVal Value As IntPtr)
            mdevhandle = Value
        End Set
    End Property
    Public Property AutoSynchronizeDeviceTime() As Boolean
        Get
            Return mAutoSynchronizeDeviceTime
        End Get
        Set(ByVal Value As Boolean)
            mAutoSynchronizeDeviceTime = Value
        End Set
    End Property
    Public Property SwitchTwoDoorTwoWay() As Boolean
        Get
            Return mSwitchTwoDoorTwoWay
        End Get
        Set(ByVal Value As Boolean)
            mSwitchTwoDoorTwoWay = Value
        End Set
    End Property
    Public Property IsTCTIP() As Boolean
        Get
            Return mIsTCTIP
        End Get
        Set(ByVal Value As Boolean)
            mIsTCTIP = Value
        End Set
    End Property
    Public Property IPAddress() As String
        Get
            Return mIPAddress
        End Get
        Set(ByVal Value As String)
            mIPAddress = Value
        End Set
    End Property
    Public Property IPPortNo() As String
        Get
            Return mIPPortNo
        End Get
        Set(ByVal Value As String)
            mIPPortNo = Value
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
    Public Property SerialPortNo() As String
        Get
            Return mSerialPortNo
        End Get
        Set(ByVal Value As String)
            mSerialPortNo = Value
        End Set
    End Property
    Public Property AntiPassBack() As Integer
        Get
            Return mAntiPassBack
        End Get
        Set(ByVal Value As Integer)
            mAntiPassBack = Value
        End Set
    End Property
    Public Property AntiPassBackSettingsInfo() As String
        Get
            Return mAntiPassBackSettingsInfo
        End Get
        Set(ByVal Value As String)
            mAntiPassBackSettingsInfo = Value
        End Set
    End Property
    Public Property DoorCount() As String
        Get
            Return mDoorCount
        End Get
        Set(ByVal Value As String)
            mDoorCount = Value
        End Set
    End Property
    Public Property DoorIdList() As ArrayList
        Get
            Return mDoorIdList
        End Get
        Set(ByVal Value As ArrayList)
            mDoorIdList = Value
        End Set
    End Property
    Public Property ControllerId() As Integer
        Get
            Return mControllerId
        End Get
        Set(ByVal Value As Integer)
            mControllerId = Value
        End Set
    End Property
    Public Property ControllerName() As String
        Get
            Return mControllerName
        End Get
        Set(ByVal Value As String)
            mControllerName = Value
        End Set
    End Property
    Public Property Doors() As String
        Get
            Return mDoors
        End Get
        Set(ByVal Value As String)
            mDoors = Value
        End Set
    End Property
    Public Property Type() As String
        Get
            Return mType
        End Get
        Set(ByVal Value As String)
            mType = Value
        End Set
    End Property
    Public Property RecordStatus() As Integer
        Get
            Return mRecordStatus
        End Get
        Set(ByVal Value As Integer)
            mRecordStatus = Value
        End Set
    End Property
    Public Property BuildingLocationId() As Integer
        Get
            Return mBuildingLocationId
        End Get
        Set(ByVal Value As Integer)
            mBuildingLocationId = Value
        End Set
    End Property


End Class
End Namespace
