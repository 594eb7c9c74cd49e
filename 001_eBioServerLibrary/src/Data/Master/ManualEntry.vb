' Carries one manual attendance entry as plain read/write properties with no logic. It can name
' one employee through EmployeeId, UserId, EmployeeName and EmpDeviceId, or several through
' EmployeeList, and the class keeps these unrelated. ManualEntryDate starts at DateTime.MinValue,
' Integers at 0, and Strings and the list at Nothing.
Imports System.Data.SqlClient
Imports eBioServerLibrary.DataBaseLayer.DataBaseSetting
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.DataBaseLayer.DataBaseAccess


Namespace Data.Master

Public Class ManualEntry

    Private mEmployeeId As Integer
    Private mUserId As String
    Private mManualEntryId As Integer
    Private mEmployeeName As String
    Private mManualEntryDate As DateTime
    ''' <summary>
    ''' Direction is free text; the class does not restrict it to particular values.
    ''' </summary>
    Private mDirection As String
    Private mWorkCode As String
    ''' <summary>
    ''' DeviceId is an Integer while EmpDeviceId is a String. They are separate values, and neither
    ''' is derived from the other.
    ''' </summary>
    Private mDeviceId As Integer

    ''' <summary>
    ''' An untyped ArrayList whose items come back as Object. The getter returns the same list
    ''' instance the setter stored, so changes made through the returned list show up here.
    ''' </summary>
    Private mEmployeeList As ArrayList
    Private mEntryBy As String
    Private mEntryStatus As String
    ''' <summary>
    ''' EntryTableName is a plain String that the class passes through unchanged.
    ''' </summary>
    Private mEntryTableName As String
    Private mEmpDeviceId As String

    Public Property ManualEntryId() As Integer
        Get
            Return mManualEntryId
        End Get
        Set(ByVal value As Integer)
            mManualEntryId = value
        End Set
    End Property

    Public Property DeviceId() As Integer
        Get
            Return mDeviceId
        End Get
        Set(ByVal value As Integer)
            mDeviceId = value
        End Set
    End Property

    Public Property EmployeeName() As String
        Get
            Return mEmployeeName
        End Get
        Set(ByVal value As String)
            mEmployeeName = value
        End Set
    End Property
    Public Property WorkCode() As String
        Get
            Return mWorkCode
        End Get
        Set(ByVal value As String)
            mWorkCode = value
        End Set
    End Property
    Public Property EmployeeList() As ArrayList
        Get
            Return mEmployeeList
        End Get
        Set(ByVal value As ArrayList)
            mEmployeeList = value
        End Set
    End Property

    ''' <summary>
    ''' Keeps the full DateTime, date and time together; no rounding is done here.
    ''' </summary>
    Public Property ManualEntryDate() As DateTime
        Get
            Return mManualEntryDate
        End Get
        Set(ByVal value As DateTime)
            mManualEntryDate = value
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

    Public Property EmployeeId() As Integer
        Get
            Return mEmployeeId
        End Get
        Set(ByVal value As Integer)
            mEmployeeId = value
        End Set
    End Property

    ''' <summary>
    ''' UserId is a String, separate from the Integer EmployeeId; neither is looked up from the
    ''' other.
    ''' </summary>
    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal value As String)
            mUserId = value
        End Set
    End Property
    Public Property EntryBy() As String
        Get
            Return mEntryBy
        End Get
        Set(ByVal value As String)
            mEntryBy = value
        End Set
    End Property
    Public Property EntryStatus() As String
        Get
            Return mEntryStatus
        End Get
        Set(ByVal value As String)
            mEntryStatus = value
        End Set
    End Property
    Public Property EntryTableName() As String
        Get
            Return mEntryTableName
        End Get
        Set(ByVal value As String)
            mEntryTableName = value
        End Set
    End Property

    Public Property EmpDeviceId() As String
        Get
            Return mEmpDeviceId
        End Get
        Set(ByVal value As String)
            mEmpDeviceId = value
        End Set
    End Property

End Class
End Namespace
