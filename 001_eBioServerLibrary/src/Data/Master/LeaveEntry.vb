' Carries one leave entry as plain read/write properties with no logic. It can describe one
' employee through EmployeeId and EmployeeName, or several through EmployeeList. The class keeps
' the two unrelated, so callers decide which one they fill and read. Integers start at 0, strings
' at Nothing, both dates at DateTime.MinValue, and EmployeeList at Nothing.
Imports System.Data.SqlClient
Imports eBioServerLibrary.DataBaseLayer.DataBaseSetting
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.DataBaseLayer.DataBaseAccess


Namespace Data.Master
Public Class LeaveEntry

    Private mLeaveEntryId As Integer
    Private mLeaveTypeId As Integer
    Private mLeaveTypeSName As String
    Private mEmployeeId As Integer
    Private mEmployeeName As String
    ''' <summary>
    ''' An untyped ArrayList, so its items come back as Object and need casting by the reader.
    ''' Nothing here checks what kind of item is added.
    ''' </summary>
    Private mEmployeeList As ArrayList
    Private mLeaveStatus As String
    ''' <summary>
    ''' FromDate and ToDate are never compared. An entry whose ToDate is earlier than its FromDate
    ''' is stored as given.
    ''' </summary>
    Private mFromDate As DateTime
    Private mToDate As DateTime
    ''' <summary>
    ''' IsApproved is a String rather than a Boolean, so the values it may hold are decided by
    ''' callers, not by this class.
    ''' </summary>
    Private mIsApproved As String
    Private mApprovedBy As String
    Private mRemarks As String
    Private mLastModifiedBy As String

    Public Property LeaveEntryId() As Integer
        Get
            Return mLeaveEntryId
        End Get
        Set(ByVal value As Integer)
            mLeaveEntryId = value
        End Set
    End Property

    Public Property LeaveTypeId() As Integer
        Get
            Return mLeaveTypeId
        End Get
        Set(ByVal value As Integer)
            mLeaveTypeId = value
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
    ''' The getter returns the same list object the setter received, not a copy. Adding to or
    ''' removing from the returned list changes this entry's list as well.
    ''' </summary>
    Public Property EmployeeList() As ArrayList
        Get
            Return mEmployeeList
        End Get
        Set(ByVal value As ArrayList)
            mEmployeeList = value
        End Set
    End Property

    ''' <summary>
    ''' LeaveTypeSName is kept next to LeaveTypeId with no link; setting the id does not fill the
    ''' name.
    ''' </summary>
    Public Property LeaveTypeSName() As String
        Get
            Return mLeaveTypeSName
        End Get
        Set(ByVal value As String)
            mLeaveTypeSName = value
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
    Public Property LeaveStatus() As String
        Get
            Return mLeaveStatus
        End Get
        Set(ByVal value As String)
            mLeaveStatus = value
        End Set
    End Property
    Public Property FromDate() As DateTime
        Get
            Return mFromDate
        End Get
        Set(ByVal value As DateTime)
            mFromDate = value
        End Set
    End Property
    Public Property ToDate() As DateTime
        Get
            Return mToDate
        End Get
        Set(ByVal value As DateTime)
            mToDate = value
        End Set
    End Property
    Public Property IsApproved() As String
        Get
            Return mIsApproved
        End Get
        Set(ByVal value As String)
            mIsApproved = value
        End Set
    End Property
    Public Property ApprovedBy() As String
        Get
            Return mApprovedBy
        End Get
        Set(ByVal value As String)
            mApprovedBy = value
        End Set
    End Property
    Public Property Remarks() As String
        Get
            Return mRemarks
        End Get
        Set(ByVal value As String)
            mRemarks = value
        End Set
    End Property
    Public Property LastModifiedBy() As String
        Get
            Return mLastModifiedBy
        End Get
        Set(ByVal value As String)
            mLastModifiedBy = value
        End Set
    End Property

End Class
End Namespace
