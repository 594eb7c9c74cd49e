' Carries one log entry (DeviceId, LogDate, Direction, DeviceSName) as plain read/write properties
' with no logic. LogDate keeps date and time together and reads DateTime.MinValue until set.
' DeviceId reads 0 and the strings read Nothing.
Imports System.Data.SqlClient
Imports eBioServerLibrary.DataBaseLayer.DataBaseSetting
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.DataBaseLayer.DataBaseAccess

Namespace Data.Master
Public Class logs
    Private mDeviceId As Integer
    Private mLogDate As DateTime
    ''' <summary>
    ''' Direction is free text; no set of values is enforced here.
    ''' </summary>
    Private mDirection As String
    Private mDeviceSName As String
    Public Property DeviceId() As Integer
        Get
            Return mDeviceId
        End Get
        Set(ByVal value As Integer)
            mDeviceId = value
        End Set
    End Property
    Public Property LogDate() As DateTime
        Get
            Return mLogDate
        End Get
        Set(ByVal value As DateTime)
            mLogDate = value
        End Set
    End Property
    Public Property Direction() As String
        Get
            Return mDirection
        End Get
        Set(ByVal value As String)
            mDirection = value
        End Set
    End Property
    Public Property DeviceSName() As String
        Get
            Return mDeviceSName
        End Get
        Set(ByVal value As String)
            mDeviceSName = value
        End Set
    End Property
End Class
End Namespace
